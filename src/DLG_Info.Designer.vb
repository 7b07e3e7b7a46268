Namespace Calleza
<Global.Microsoft.VisualBasic.CompilerServices.DesignerGenerated()> _
Partial Class DLG_Info
    Inherits DialogBase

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
        Me.components = New System.ComponentModel.Container()
        Dim resources As System.ComponentModel.ComponentResourceManager = New System.ComponentModel.ComponentResourceManager(GetType(DLG_Info))
        Me.IN_EDT = New CellEditor()
        Me.IN_Yes = New PictureButton()
        Me.IN_UD = New NumericUpDownControl()
        Me.IN_CT = New LinkedTextView()
        Me.IN_No = New PictureButton()
        Me.IN_Cancel = New PictureButton()
        Me.IN_OK = New PictureButton()
        Me.IN_EDT_Multi = New CellEditor()
        CType(Me.IN_Yes, System.ComponentModel.ISupportInitialize).BeginInit()
        CType(Me.IN_No, System.ComponentModel.ISupportInitialize).BeginInit()
        CType(Me.IN_Cancel, System.ComponentModel.ISupportInitialize).BeginInit()
        CType(Me.IN_OK, System.ComponentModel.ISupportInitialize).BeginInit()
        Me.SuspendLayout()
        '
        'IN_EDT
        '
        Me.IN_EDT.BackColor = System.Drawing.Color.White
        Me.IN_EDT.BorderStyle = System.Windows.Forms.BorderStyle.FixedSingle
        Me.IN_EDT.CT = "EDT"
        Me.IN_EDT.Font = New System.Drawing.Font("Segoe UI", 24.0!, System.Drawing.FontStyle.Bold, System.Drawing.GraphicsUnit.Pixel)
        Me.IN_EDT.Linecount = 1
        Me.IN_EDT.LYO = "Scale=2;FWD"
        Me.IN_EDT.Location = New System.Drawing.Point(0, 480)
        Me.IN_EDT.Name = "IN_EDT"
        Me.IN_EDT.OPS = ""
        Me.IN_EDT.Size = New System.Drawing.Size(400, 39)
        Me.IN_EDT.ST = ""
        Me.IN_EDT.SZ = New System.Drawing.Size(400, 20)
        Me.IN_EDT.TabIndex = 0
        Me.IN_EDT.Tag = ""
        Me.IN_EDT.TextAlign = System.Windows.Forms.HorizontalAlignment.Right
        '
        'IN_Yes
        '
        Me.IN_Yes.PictureSpec = "Yes"
        Me.IN_Yes.Align = Calleza.Alignment2.Center2
        Me.IN_Yes.ControlText = "Yes"
        Me.IN_Yes.Font = New System.Drawing.Font("Segoe UI", 30.0!, System.Drawing.FontStyle.Regular, System.Drawing.GraphicsUnit.Pixel)
        Me.IN_Yes.LayoutName = "Scale=2"
        Me.IN_Yes.Location = New System.Drawing.Point(0, 280)
        Me.IN_Yes.Name = "IN_Yes"
        Me.IN_Yes.Size = New System.Drawing.Size(200, 40)
        Me.IN_Yes.ToolTipText = "Yes"
        Me.IN_Yes.DefaultSize = New System.Drawing.Size(200, 40)
        Me.IN_Yes.TabIndex = 0
        Me.IN_Yes.TabStop = False
        Me.IN_Yes.Tag = ""
        '
        'IN_UD
        '
        Me.IN_UD.Auto = False
        Me.IN_UD.BackColor = System.Drawing.Color.White
        Me.IN_UD.ControlText = ""
        Me.IN_UD.Custom_Format = ""
        Me.IN_UD.Def = 5.0R
        Me.IN_UD.Inc = -1.0R
        Me.IN_UD.LayoutName = "Scale=2;FWD"
        Me.IN_UD.Location = New System.Drawing.Point(0, 441)
        Me.IN_UD.Margin = New System.Windows.Forms.Padding(5)
        Me.IN_UD.Max = 1000000.0R
        Me.IN_UD.Min = 0.01R
        Me.IN_UD.Name = "IN_UD"
        Me.IN_UD.OPS = ""
        Me.IN_UD.Size = New System.Drawing.Size(200, 40)
        Me.IN_UD.ToolTipText = ""
        Me.IN_UD.Stellen = -1
        Me.IN_UD.Steps = True
        Me.IN_UD.DefaultSize = New System.Drawing.Size(200, 40)
        Me.IN_UD.TabIndex = 0
        Me.IN_UD.Tag = ""
        Me.IN_UD.Unit = Calleza.Unit2.Length
        '
        'IN_CT
        '
        Me.IN_CT.BackColor = System.Drawing.Color.White
        Me.IN_CT.ControlText = ""
        Me.IN_CT.Font = New System.Drawing.Font("Segoe UI", 200.0!, System.Drawing.FontStyle.Bold, System.Drawing.GraphicsUnit.Pixel)
        Me.IN_CT.LayoutName = ""
        Me.IN_CT.Location = New System.Drawing.Point(0, 0)
        Me.IN_CT.Name = "IN_CT"
        Me.IN_CT.Scrollbars = False
        Me.IN_CT.Size = New System.Drawing.Size(800, 200)
        Me.IN_CT.ToolTipText = ""
        Me.IN_CT.DefaultSize = New System.Drawing.Size(800, 800)
        Me.IN_CT.TabIndex = 0
        Me.IN_CT.Tag = ""
        '
        'IN_No
        '
        Me.IN_No.PictureSpec = "No"
        Me.IN_No.Align = Calleza.Alignment2.Center2
        Me.IN_No.ControlText = "No"
        Me.IN_No.Font = New System.Drawing.Font("Segoe UI", 30.0!, System.Drawing.FontStyle.Regular, System.Drawing.GraphicsUnit.Pixel)
        Me.IN_No.LayoutName = "Scale=2"
        Me.IN_No.Location = New System.Drawing.Point(0, 320)
        Me.IN_No.Name = "IN_No"
        Me.IN_No.Size = New System.Drawing.Size(200, 40)
        Me.IN_No.ToolTipText = "No"
        Me.IN_No.DefaultSize = New System.Drawing.Size(200, 40)
        Me.IN_No.TabIndex = 0
        Me.IN_No.TabStop = False
        Me.IN_No.Tag = ""
        '
        'IN_Cancel
        '
        Me.IN_Cancel.PictureSpec = "No"
        Me.IN_Cancel.Align = Calleza.Alignment2.Center2
        Me.IN_Cancel.ControlText = "Cancel"
        Me.IN_Cancel.Font = New System.Drawing.Font("Segoe UI", 30.0!, System.Drawing.FontStyle.Regular, System.Drawing.GraphicsUnit.Pixel)
        Me.IN_Cancel.LayoutName = "Scale=2"
        Me.IN_Cancel.Location = New System.Drawing.Point(0, 240)
        Me.IN_Cancel.Name = "IN_Cancel"
        Me.IN_Cancel.Size = New System.Drawing.Size(200, 40)
        Me.IN_Cancel.ToolTipText = "Cancel"
        Me.IN_Cancel.DefaultSize = New System.Drawing.Size(200, 40)
        Me.IN_Cancel.TabIndex = 0
        Me.IN_Cancel.TabStop = False
        Me.IN_Cancel.Tag = ""
        '
        'IN_OK
        '
        Me.IN_OK.PictureSpec = "Yes"
        Me.IN_OK.Align = Calleza.Alignment2.Center2
        Me.IN_OK.ControlText = "OK"
        Me.IN_OK.Font = New System.Drawing.Font("Segoe UI", 30.0!, System.Drawing.FontStyle.Regular, System.Drawing.GraphicsUnit.Pixel)
        Me.IN_OK.LayoutName = "Scale=2"
        Me.IN_OK.Location = New System.Drawing.Point(0, 200)
        Me.IN_OK.Name = "IN_OK"
        Me.IN_OK.Size = New System.Drawing.Size(200, 40)
        Me.IN_OK.ToolTipText = "OK"
        Me.IN_OK.DefaultSize = New System.Drawing.Size(200, 40)
        Me.IN_OK.TabIndex = 4
        Me.IN_OK.TabStop = False
        Me.IN_OK.Tag = ""
        '
        'IN_EDT_Multi
        '
        Me.IN_EDT_Multi.BackColor = System.Drawing.Color.White
        Me.IN_EDT_Multi.BorderStyle = System.Windows.Forms.BorderStyle.FixedSingle
        Me.IN_EDT_Multi.CT = "EDT_Multi"
        Me.IN_EDT_Multi.Font = New System.Drawing.Font("Segoe UI", 24.0!, System.Drawing.FontStyle.Bold, System.Drawing.GraphicsUnit.Pixel)
        Me.IN_EDT_Multi.Linecount = 20
        Me.IN_EDT_Multi.LYO = ""
        Me.IN_EDT_Multi.Location = New System.Drawing.Point(0, 525)
        Me.IN_EDT_Multi.Multiline = True
        Me.IN_EDT_Multi.Name = "IN_EDT_Multi"
        Me.IN_EDT_Multi.OPS = ""
        Me.IN_EDT_Multi.ScrollBars = System.Windows.Forms.ScrollBars.Both
        Me.IN_EDT_Multi.Size = New System.Drawing.Size(400, 39)
        Me.IN_EDT_Multi.ST = ""
        Me.IN_EDT_Multi.SZ = New System.Drawing.Size(600, 600)
        Me.IN_EDT_Multi.TabIndex = 5
        Me.IN_EDT_Multi.Tag = ""
        '
        'DLG_Info
        '
        Me.BackColor = System.Drawing.Color.White
        Me.ClientSize = New System.Drawing.Size(804, 894)
        Me.Controls.Add(Me.IN_EDT_Multi)
        Me.Controls.Add(Me.IN_OK)
        Me.Controls.Add(Me.IN_CT)
        Me.Controls.Add(Me.IN_UD)
        Me.Controls.Add(Me.IN_Cancel)
        Me.Controls.Add(Me.IN_No)
        Me.Controls.Add(Me.IN_EDT)
        Me.Controls.Add(Me.IN_Yes)
        Me.Name = "DLG_Info"
        Me.ST = "DLG_Info"
        Me.Text = "Calleza"
        Me.TopMost = True
        CType(Me.IN_Yes, System.ComponentModel.ISupportInitialize).EndInit()
        CType(Me.IN_No, System.ComponentModel.ISupportInitialize).EndInit()
        CType(Me.IN_Cancel, System.ComponentModel.ISupportInitialize).EndInit()
        CType(Me.IN_OK, System.ComponentModel.ISupportInitialize).EndInit()
        Me.ResumeLayout(False)

    End Sub

    Friend WithEvents IN_EDT As CellEditor
    Friend WithEvents IN_CT As LinkedTextView
    Friend WithEvents IN_UD As NumericUpDownControl
    Friend WithEvents IN_Yes As PictureButton
    Friend WithEvents IN_No As PictureButton
    Friend WithEvents IN_Cancel As PictureButton
    Friend WithEvents IN_OK As PictureButton
    Friend WithEvents IN_EDT_Multi As CellEditor
End Class
End Namespace
