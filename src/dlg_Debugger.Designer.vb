Namespace Calleza
<Global.Microsoft.VisualBasic.CompilerServices.DesignerGenerated()> _
Partial Class dlg_Debugger
    Inherits System.Windows.Forms.Form

    'Das Formular überschreibt den Löschvorgang, um die Komponentenliste zu bereinigen.
    <System.Diagnostics.DebuggerNonUserCode()> _
    Protected Overrides Sub Dispose(ByVal disposing As Boolean)
        Try
            If disposing AndAlso components IsNot Nothing Then
                components.Dispose()
            End If
        Finally
            MyBase.Dispose(disposing)
        End Try
    End Sub

    'Wird vom Windows Form-Designer benötigt.
    Private components As System.ComponentModel.IContainer

    'Hinweis: Die folgende Prozedur ist für den Windows Form-Designer erforderlich.
    'Das Bearbeiten ist mit dem Windows Form-Designer möglich.  
    'Das Bearbeiten mit dem Code-Editor ist nicht möglich.
    <System.Diagnostics.DebuggerStepThrough()> _
    Private Sub InitializeComponent()
        Me.btn_1 = New System.Windows.Forms.Button()
        Me.btn_5 = New System.Windows.Forms.Button()
        Me.btn_10 = New System.Windows.Forms.Button()
        Me.btn_50 = New System.Windows.Forms.Button()
        Me.btn_250 = New System.Windows.Forms.Button()
        Me.btn_1000 = New System.Windows.Forms.Button()
        Me.Button1 = New System.Windows.Forms.Button()
        Me.Button2 = New System.Windows.Forms.Button()
        Me.Button3 = New System.Windows.Forms.Button()
        Me.Button4 = New System.Windows.Forms.Button()
        Me.Button5 = New System.Windows.Forms.Button()
        Me.Button6 = New System.Windows.Forms.Button()
        Me.Button7 = New System.Windows.Forms.Button()
        Me.ud_debug = New Calleza.NumericUpDownControl()
        Me.Btn_Test = New System.Windows.Forms.Button()
        Me.SuspendLayout()
        '
        'btn_1
        '
        Me.btn_1.Location = New System.Drawing.Point(5, 5)
        Me.btn_1.Name = "btn_1"
        Me.btn_1.Size = New System.Drawing.Size(83, 38)
        Me.btn_1.TabIndex = 0
        Me.btn_1.Text = "1 Schritt"
        Me.btn_1.UseVisualStyleBackColor = True
        '
        'btn_5
        '
        Me.btn_5.Location = New System.Drawing.Point(5, 49)
        Me.btn_5.Name = "btn_5"
        Me.btn_5.Size = New System.Drawing.Size(83, 38)
        Me.btn_5.TabIndex = 0
        Me.btn_5.Text = "5 Schritt"
        Me.btn_5.UseVisualStyleBackColor = True
        '
        'btn_10
        '
        Me.btn_10.Location = New System.Drawing.Point(5, 93)
        Me.btn_10.Name = "btn_10"
        Me.btn_10.Size = New System.Drawing.Size(83, 38)
        Me.btn_10.TabIndex = 0
        Me.btn_10.Text = "10 Schritt"
        Me.btn_10.UseVisualStyleBackColor = True
        '
        'btn_50
        '
        Me.btn_50.Location = New System.Drawing.Point(5, 137)
        Me.btn_50.Name = "btn_50"
        Me.btn_50.Size = New System.Drawing.Size(83, 38)
        Me.btn_50.TabIndex = 0
        Me.btn_50.Text = "50 Schritt"
        Me.btn_50.UseVisualStyleBackColor = True
        '
        'btn_250
        '
        Me.btn_250.Location = New System.Drawing.Point(5, 181)
        Me.btn_250.Name = "btn_250"
        Me.btn_250.Size = New System.Drawing.Size(83, 38)
        Me.btn_250.TabIndex = 0
        Me.btn_250.Text = "250 Schritt"
        Me.btn_250.UseVisualStyleBackColor = True
        '
        'btn_1000
        '
        Me.btn_1000.Location = New System.Drawing.Point(5, 225)
        Me.btn_1000.Name = "btn_1000"
        Me.btn_1000.Size = New System.Drawing.Size(83, 38)
        Me.btn_1000.TabIndex = 0
        Me.btn_1000.Text = "1000 Schritt"
        Me.btn_1000.UseVisualStyleBackColor = True
        '
        'Button1
        '
        Me.Button1.Location = New System.Drawing.Point(125, 10)
        Me.Button1.Name = "Button1"
        Me.Button1.Size = New System.Drawing.Size(50, 38)
        Me.Button1.TabIndex = 0
        Me.Button1.Text = "+"
        Me.Button1.UseVisualStyleBackColor = True
        '
        'Button2
        '
        Me.Button2.Location = New System.Drawing.Point(125, 50)
        Me.Button2.Name = "Button2"
        Me.Button2.Size = New System.Drawing.Size(50, 38)
        Me.Button2.TabIndex = 0
        Me.Button2.Text = "-"
        Me.Button2.UseVisualStyleBackColor = True
        '
        'Button3
        '
        Me.Button3.Location = New System.Drawing.Point(95, 185)
        Me.Button3.Name = "Button3"
        Me.Button3.Size = New System.Drawing.Size(50, 38)
        Me.Button3.TabIndex = 0
        Me.Button3.Text = "+"
        Me.Button3.UseVisualStyleBackColor = True
        '
        'Button4
        '
        Me.Button4.Location = New System.Drawing.Point(150, 185)
        Me.Button4.Name = "Button4"
        Me.Button4.Size = New System.Drawing.Size(50, 38)
        Me.Button4.TabIndex = 0
        Me.Button4.Text = "+"
        Me.Button4.UseVisualStyleBackColor = True
        '
        'Button5
        '
        Me.Button5.Location = New System.Drawing.Point(125, 145)
        Me.Button5.Name = "Button5"
        Me.Button5.Size = New System.Drawing.Size(50, 38)
        Me.Button5.TabIndex = 0
        Me.Button5.Text = "+"
        Me.Button5.UseVisualStyleBackColor = True
        '
        'Button6
        '
        Me.Button6.Location = New System.Drawing.Point(125, 225)
        Me.Button6.Name = "Button6"
        Me.Button6.Size = New System.Drawing.Size(50, 38)
        Me.Button6.TabIndex = 0
        Me.Button6.Text = "+"
        Me.Button6.UseVisualStyleBackColor = True
        '
        'Button7
        '
        Me.Button7.Location = New System.Drawing.Point(95, 95)
        Me.Button7.Name = "Button7"
        Me.Button7.Size = New System.Drawing.Size(105, 38)
        Me.Button7.TabIndex = 0
        Me.Button7.Text = "Zoom to Debugpunkt"
        Me.Button7.UseVisualStyleBackColor = True
        '
        'ud_debug
        '
        Me.ud_debug.Auto = False
        Me.ud_debug.BackColor = System.Drawing.Color.White
        Me.ud_debug.CT = ""
        Me.ud_debug.Def = 0.0R
        Me.ud_debug.Inc = -1.0R
        Me.ud_debug.LayoutName = ""
        Me.ud_debug.Location = New System.Drawing.Point(5, 271)
        Me.ud_debug.Margin = New System.Windows.Forms.Padding(5)
        Me.ud_debug.Max = 1.7976931348623157E+308R
        Me.ud_debug.Min = 0.0R
        Me.ud_debug.Name = "ud_debug"
        Me.ud_debug.OPS = ""
        Me.ud_debug.Size = New System.Drawing.Size(1, 1)
        Me.ud_debug.ST = ""
        Me.ud_debug.Stellen = -1
        Me.ud_debug.Steps = True
        Me.ud_debug.SZ = New System.Drawing.Size(1, 1)
        Me.ud_debug.TabIndex = 0
        Me.ud_debug.Tag = ""
        Me.ud_debug.Unit = Calleza.Unit2.None
        '
        'Btn_Test
        '
        Me.Btn_Test.Location = New System.Drawing.Point(5, 269)
        Me.Btn_Test.Name = "Btn_Test"
        Me.Btn_Test.Size = New System.Drawing.Size(195, 38)
        Me.Btn_Test.TabIndex = 1
        Me.Btn_Test.Text = "Test"
        Me.Btn_Test.UseVisualStyleBackColor = True
        '
        'dlg_Debugger
        '
        Me.AutoScaleMode = System.Windows.Forms.AutoScaleMode.None
        Me.BackColor = System.Drawing.Color.White
        Me.ClientSize = New System.Drawing.Size(203, 317)
        Me.Controls.Add(Me.Btn_Test)
        Me.Controls.Add(Me.ud_debug)
        Me.Controls.Add(Me.Button7)
        Me.Controls.Add(Me.Button6)
        Me.Controls.Add(Me.Button5)
        Me.Controls.Add(Me.Button4)
        Me.Controls.Add(Me.Button3)
        Me.Controls.Add(Me.Button2)
        Me.Controls.Add(Me.Button1)
        Me.Controls.Add(Me.btn_1000)
        Me.Controls.Add(Me.btn_250)
        Me.Controls.Add(Me.btn_50)
        Me.Controls.Add(Me.btn_10)
        Me.Controls.Add(Me.btn_5)
        Me.Controls.Add(Me.btn_1)
        Me.FormBorderStyle = System.Windows.Forms.FormBorderStyle.FixedDialog
        Me.MaximizeBox = False
        Me.MinimizeBox = False
        Me.Name = "dlg_Debugger"
        Me.ShowInTaskbar = False
        Me.StartPosition = System.Windows.Forms.FormStartPosition.Manual
        Me.Text = "Debugger"
        Me.TopMost = True
        Me.ResumeLayout(False)

    End Sub

    Friend WithEvents btn_1 As Button
    Friend WithEvents btn_5 As Button
    Friend WithEvents btn_10 As Button
    Friend WithEvents btn_50 As Button
    Friend WithEvents btn_250 As Button
    Friend WithEvents btn_1000 As Button
    Friend WithEvents Button1 As Button
    Friend WithEvents Button2 As Button
    Friend WithEvents Button3 As Button
    Friend WithEvents Button4 As Button
    Friend WithEvents Button5 As Button
    Friend WithEvents Button6 As Button
    Friend WithEvents Button7 As Button
    Friend WithEvents ud_debug As NumericUpDownControl
    Friend WithEvents Btn_Test As Button
End Class
End Namespace
