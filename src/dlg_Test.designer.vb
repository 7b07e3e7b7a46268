Namespace Calleza
<Global.Microsoft.VisualBasic.CompilerServices.DesignerGenerated()>
Partial Class dlg_Test
    Inherits DialogBase

    'Das Formular überschreibt den Löschvorgang, um die Komponentenliste zu bereinigen.
    <System.Diagnostics.DebuggerNonUserCode()>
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
    <System.Diagnostics.DebuggerStepThrough()>
    Private Sub InitializeComponent()
        Me.TST_Pic = New Calleza.CustomPictureBox()
        CType(Me.TST_Pic, System.ComponentModel.ISupportInitialize).BeginInit()
        Me.SuspendLayout()
        '
        'TST_Pic
        '
        Me.TST_Pic.BackColor = System.Drawing.Color.White
        Me.TST_Pic.ControlText = ""
        Me.TST_Pic.Location = New System.Drawing.Point(12, 12)
        Me.TST_Pic.LayoutName = ""
        Me.TST_Pic.Name = "TST_Pic"
        Me.TST_Pic.Size = New System.Drawing.Size(600, 1000)
        Me.TST_Pic.ToolTipText = ""
        Me.TST_Pic.DefaultSize = New System.Drawing.Size(600, 1000)
        Me.TST_Pic.TabIndex = 1
        Me.TST_Pic.TabStop = False
        '
        'dlg_Test
        '
        Me.AutoScaleDimensions = New System.Drawing.SizeF(7.0!, 17.0!)
        Me.AutoScaleMode = System.Windows.Forms.AutoScaleMode.Font
        Me.ClientSize = New System.Drawing.Size(619, 1033)
        Me.Controls.Add(Me.TST_Pic)
        Me.Name = "dlg_Test"
        Me.Text = "dlg_Test"
        CType(Me.TST_Pic, System.ComponentModel.ISupportInitialize).EndInit()
        Me.ResumeLayout(False)

    End Sub

    Friend WithEvents TST_Pic As CustomPictureBox
End Class
End Namespace
