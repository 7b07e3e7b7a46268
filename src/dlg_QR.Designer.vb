Namespace Calleza
<Global.Microsoft.VisualBasic.CompilerServices.DesignerGenerated()> _
Partial Class dlg_QR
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
        Me.QR_BTN_Drill = New Calleza.PictureButton()
        Me.QR_BTN_Engrave = New Calleza.PictureButton()
        Me.QR_BTN_Pocket = New Calleza.PictureButton()
        Me.QR_BTN_Carve = New Calleza.PictureButton()
        Me.QR_UD_Size = New Calleza.NumericUpDownControl()
        Me.QR_LBL_Size = New Calleza.LabelControl()
        Me.QR_UD_Overlap = New Calleza.NumericUpDownControl()
        Me.QR_LBL_Overlap = New Calleza.LabelControl()
        Me.QR_UD_Depth = New Calleza.NumericUpDownControl()
        Me.QR_LBL_Depth = New Calleza.LabelControl()
        Me.QR_CHK_Invert = New Calleza.ImageCheckBox()
        Me.QR_BTN_OK = New Calleza.PictureButton()
        CType(Me.QR_BTN_Drill, System.ComponentModel.ISupportInitialize).BeginInit()
        CType(Me.QR_BTN_Engrave, System.ComponentModel.ISupportInitialize).BeginInit()
        CType(Me.QR_BTN_Pocket, System.ComponentModel.ISupportInitialize).BeginInit()
        CType(Me.QR_BTN_Carve, System.ComponentModel.ISupportInitialize).BeginInit()
        CType(Me.QR_BTN_OK, System.ComponentModel.ISupportInitialize).BeginInit()
        Me.SuspendLayout()
        '
        'QR_BTN_Drill
        '
        Me.QR_BTN_Drill.PictureSpec = "Fräser_Bohrer"
        Me.QR_BTN_Drill.Align = Calleza.Alignment2.BC
        Me.QR_BTN_Drill.ControlText = "Drill"
        Me.QR_BTN_Drill.Font = New System.Drawing.Font("Segoe UI", 12.0!, System.Drawing.FontStyle.Regular, System.Drawing.GraphicsUnit.Pixel)
        Me.QR_BTN_Drill.LayoutName = "X=1;Y=1"
        Me.QR_BTN_Drill.Location = New System.Drawing.Point(0, 0)
        Me.QR_BTN_Drill.Name = "QR_BTN_Drill"
        Me.QR_BTN_Drill.Size = New System.Drawing.Size(60, 60)
        Me.QR_BTN_Drill.ToolTipText = "QR_BTN_Drill"
        Me.QR_BTN_Drill.DefaultSize = New System.Drawing.Size(60, 60)
        Me.QR_BTN_Drill.TabIndex = 0
        Me.QR_BTN_Drill.TabStop = False
        Me.QR_BTN_Drill.Tag = ""
        '
        'QR_BTN_Engrave
        '
        Me.QR_BTN_Engrave.PictureSpec = "Fräser_Gravur"
        Me.QR_BTN_Engrave.Align = Calleza.Alignment2.BC
        Me.QR_BTN_Engrave.ControlText = "Engrave"
        Me.QR_BTN_Engrave.Font = New System.Drawing.Font("Segoe UI", 12.0!, System.Drawing.FontStyle.Regular, System.Drawing.GraphicsUnit.Pixel)
        Me.QR_BTN_Engrave.LayoutName = "X=2;Y=1"
        Me.QR_BTN_Engrave.Location = New System.Drawing.Point(60, 0)
        Me.QR_BTN_Engrave.Name = "QR_BTN_Engrave"
        Me.QR_BTN_Engrave.Size = New System.Drawing.Size(60, 60)
        Me.QR_BTN_Engrave.ToolTipText = "QR_BTN_Engrave"
        Me.QR_BTN_Engrave.DefaultSize = New System.Drawing.Size(60, 60)
        Me.QR_BTN_Engrave.TabIndex = 0
        Me.QR_BTN_Engrave.TabStop = False
        Me.QR_BTN_Engrave.Tag = ""
        '
        'QR_BTN_Pocket
        '
        Me.QR_BTN_Pocket.PictureSpec = "Planen"
        Me.QR_BTN_Pocket.Align = Calleza.Alignment2.BC
        Me.QR_BTN_Pocket.ControlText = "Pocket"
        Me.QR_BTN_Pocket.Font = New System.Drawing.Font("Segoe UI", 12.0!, System.Drawing.FontStyle.Regular, System.Drawing.GraphicsUnit.Pixel)
        Me.QR_BTN_Pocket.LayoutName = "X=3;Y=1"
        Me.QR_BTN_Pocket.Location = New System.Drawing.Point(120, 0)
        Me.QR_BTN_Pocket.Name = "QR_BTN_Pocket"
        Me.QR_BTN_Pocket.Size = New System.Drawing.Size(60, 60)
        Me.QR_BTN_Pocket.ToolTipText = "QR_BTN_Pocket"
        Me.QR_BTN_Pocket.DefaultSize = New System.Drawing.Size(60, 60)
        Me.QR_BTN_Pocket.TabIndex = 0
        Me.QR_BTN_Pocket.TabStop = False
        Me.QR_BTN_Pocket.Tag = ""
        '
        'QR_BTN_Carve
        '
        Me.QR_BTN_Carve.PictureSpec = "Carve"
        Me.QR_BTN_Carve.Align = Calleza.Alignment2.BC
        Me.QR_BTN_Carve.ControlText = "Carve"
        Me.QR_BTN_Carve.Font = New System.Drawing.Font("Segoe UI", 12.0!, System.Drawing.FontStyle.Regular, System.Drawing.GraphicsUnit.Pixel)
        Me.QR_BTN_Carve.LayoutName = "X=4;Y=1"
        Me.QR_BTN_Carve.Location = New System.Drawing.Point(180, 0)
        Me.QR_BTN_Carve.Name = "QR_BTN_Carve"
        Me.QR_BTN_Carve.Size = New System.Drawing.Size(60, 60)
        Me.QR_BTN_Carve.ToolTipText = "QR_BTN_Carve"
        Me.QR_BTN_Carve.DefaultSize = New System.Drawing.Size(60, 60)
        Me.QR_BTN_Carve.TabIndex = 0
        Me.QR_BTN_Carve.TabStop = False
        Me.QR_BTN_Carve.Tag = ""
        '
        'QR_LBL_Size
        '
        Me.QR_LBL_Size.ControlText = ""
        Me.QR_LBL_Size.Font = New System.Drawing.Font("Segoe UI", 12.0!, System.Drawing.FontStyle.Regular, System.Drawing.GraphicsUnit.Pixel)
        Me.QR_LBL_Size.LayoutName = "X=1;Y=2;L=2"
        Me.QR_LBL_Size.Location = New System.Drawing.Point(0, 60)
        Me.QR_LBL_Size.Name = "QR_LBL_Size"
        Me.QR_LBL_Size.Size = New System.Drawing.Size(120, 20)
        Me.QR_LBL_Size.ToolTipText = "QR_UD_Size"
        Me.QR_LBL_Size.DefaultSize = New System.Drawing.Size(120, 20)
        Me.QR_LBL_Size.TabIndex = 0
        Me.QR_LBL_Size.Tag = ""
        Me.QR_LBL_Size.Text = "Größe:"
        Me.QR_LBL_Size.TextAlign = System.Drawing.ContentAlignment.TopRight
        '
        'QR_UD_Size
        '
        Me.QR_UD_Size.Auto = False
        Me.QR_UD_Size.BackColor = System.Drawing.Color.White
        Me.QR_UD_Size.ControlText = "Size"
        Me.QR_UD_Size.Def = 30.0R
        Me.QR_UD_Size.Inc = -1.0R
        Me.QR_UD_Size.LayoutName = "X=3;Y=2;L=2"
        Me.QR_UD_Size.Location = New System.Drawing.Point(120, 60)
        Me.QR_UD_Size.Margin = New System.Windows.Forms.Padding(5)
        Me.QR_UD_Size.Max = 1000.0R
        Me.QR_UD_Size.Min = 1.0R
        Me.QR_UD_Size.Name = "QR_UD_Size"
        Me.QR_UD_Size.OPS = ""
        Me.QR_UD_Size.Size = New System.Drawing.Size(120, 20)
        Me.QR_UD_Size.ToolTipText = "QR_UD_Size"
        Me.QR_UD_Size.Stellen = -1
        Me.QR_UD_Size.Steps = True
        Me.QR_UD_Size.DefaultSize = New System.Drawing.Size(120, 20)
        Me.QR_UD_Size.TabIndex = 1
        Me.QR_UD_Size.Tag = ""
        Me.QR_UD_Size.Unit = Calleza.Unit2.Length
        '
        'QR_LBL_Overlap
        '
        Me.QR_LBL_Overlap.ControlText = ""
        Me.QR_LBL_Overlap.Font = New System.Drawing.Font("Segoe UI", 12.0!, System.Drawing.FontStyle.Regular, System.Drawing.GraphicsUnit.Pixel)
        Me.QR_LBL_Overlap.LayoutName = "X=1;Y=3;L=2"
        Me.QR_LBL_Overlap.Location = New System.Drawing.Point(0, 80)
        Me.QR_LBL_Overlap.Name = "QR_LBL_Overlap"
        Me.QR_LBL_Overlap.Size = New System.Drawing.Size(120, 20)
        Me.QR_LBL_Overlap.ToolTipText = "QR_UD_Overlap"
        Me.QR_LBL_Overlap.DefaultSize = New System.Drawing.Size(120, 20)
        Me.QR_LBL_Overlap.TabIndex = 0
        Me.QR_LBL_Overlap.Tag = ""
        Me.QR_LBL_Overlap.Text = "Überlappung:"
        Me.QR_LBL_Overlap.TextAlign = System.Drawing.ContentAlignment.TopRight
        '
        'QR_UD_Overlap
        '
        Me.QR_UD_Overlap.Auto = False
        Me.QR_UD_Overlap.BackColor = System.Drawing.Color.White
        Me.QR_UD_Overlap.ControlText = "Overlap"
        Me.QR_UD_Overlap.Def = 0.0R
        Me.QR_UD_Overlap.Inc = -1.0R
        Me.QR_UD_Overlap.LayoutName = "X=3;Y=3;L=2"
        Me.QR_UD_Overlap.Location = New System.Drawing.Point(120, 80)
        Me.QR_UD_Overlap.Margin = New System.Windows.Forms.Padding(5)
        Me.QR_UD_Overlap.Max = 90.0R
        Me.QR_UD_Overlap.Min = -100.0R
        Me.QR_UD_Overlap.Name = "QR_UD_Overlap"
        Me.QR_UD_Overlap.OPS = ""
        Me.QR_UD_Overlap.Size = New System.Drawing.Size(120, 20)
        Me.QR_UD_Overlap.ToolTipText = "QR_UD_Overlap"
        Me.QR_UD_Overlap.Stellen = -1
        Me.QR_UD_Overlap.Steps = True
        Me.QR_UD_Overlap.DefaultSize = New System.Drawing.Size(120, 20)
        Me.QR_UD_Overlap.TabIndex = 2
        Me.QR_UD_Overlap.Tag = ""
        Me.QR_UD_Overlap.Unit = Calleza.Unit2.Prozent
        '
        'QR_LBL_Depth
        '
        Me.QR_LBL_Depth.ControlText = ""
        Me.QR_LBL_Depth.Font = New System.Drawing.Font("Segoe UI", 12.0!, System.Drawing.FontStyle.Regular, System.Drawing.GraphicsUnit.Pixel)
        Me.QR_LBL_Depth.LayoutName = "X=1;Y=4;L=2"
        Me.QR_LBL_Depth.Location = New System.Drawing.Point(0, 100)
        Me.QR_LBL_Depth.Name = "QR_LBL_Depth"
        Me.QR_LBL_Depth.Size = New System.Drawing.Size(120, 20)
        Me.QR_LBL_Depth.ToolTipText = "QR_UD_Depth"
        Me.QR_LBL_Depth.DefaultSize = New System.Drawing.Size(120, 20)
        Me.QR_LBL_Depth.TabIndex = 0
        Me.QR_LBL_Depth.Tag = ""
        Me.QR_LBL_Depth.Text = "Tiefe:"
        Me.QR_LBL_Depth.TextAlign = System.Drawing.ContentAlignment.TopRight
        '
        'QR_UD_Depth
        '
        Me.QR_UD_Depth.Auto = False
        Me.QR_UD_Depth.BackColor = System.Drawing.Color.White
        Me.QR_UD_Depth.ControlText = "Depth"
        Me.QR_UD_Depth.Def = 1.0R
        Me.QR_UD_Depth.Inc = -1.0R
        Me.QR_UD_Depth.LayoutName = "X=3;Y=4;L=2"
        Me.QR_UD_Depth.Location = New System.Drawing.Point(120, 100)
        Me.QR_UD_Depth.Margin = New System.Windows.Forms.Padding(5)
        Me.QR_UD_Depth.Max = 100.0R
        Me.QR_UD_Depth.Min = 0.0R
        Me.QR_UD_Depth.Name = "QR_UD_Depth"
        Me.QR_UD_Depth.OPS = ""
        Me.QR_UD_Depth.Size = New System.Drawing.Size(120, 20)
        Me.QR_UD_Depth.ToolTipText = "QR_UD_Depth"
        Me.QR_UD_Depth.Stellen = -1
        Me.QR_UD_Depth.Steps = True
        Me.QR_UD_Depth.DefaultSize = New System.Drawing.Size(120, 20)
        Me.QR_UD_Depth.TabIndex = 3
        Me.QR_UD_Depth.Tag = ""
        Me.QR_UD_Depth.Unit = Calleza.Unit2.Length
        '
        'QR_CHK_Invert
        '
        Me.QR_CHK_Invert.BackColor = System.Drawing.Color.White
        Me.QR_CHK_Invert.ControlText = "Invert"
        Me.QR_CHK_Invert.DefaultValue = False
        Me.QR_CHK_Invert.Font = New System.Drawing.Font("Arial", 11.25!, System.Drawing.FontStyle.Bold)
        Me.QR_CHK_Invert.LayoutName = "X=1;Y=5;L=4"
        Me.QR_CHK_Invert.Location = New System.Drawing.Point(0, 120)
        Me.QR_CHK_Invert.Margin = New System.Windows.Forms.Padding(4)
        Me.QR_CHK_Invert.Name = "QR_CHK_Invert"
        Me.QR_CHK_Invert.Size = New System.Drawing.Size(100, 20)
        Me.QR_CHK_Invert.ToolTipText = "QR_CHK_Invert"
        Me.QR_CHK_Invert.DefaultSize = New System.Drawing.Size(100, 20)
        Me.QR_CHK_Invert.TabIndex = 4
        '
        'QR_BTN_OK
        '
        Me.QR_BTN_OK.PictureSpec = "Yes"
        Me.QR_BTN_OK.Align = Calleza.Alignment2.Center2
        Me.QR_BTN_OK.ControlText = "OK"
        Me.QR_BTN_OK.Font = New System.Drawing.Font("Segoe UI", 12.0!, System.Drawing.FontStyle.Regular, System.Drawing.GraphicsUnit.Pixel)
        Me.QR_BTN_OK.LayoutName = "X=3;Y=6;L=2"
        Me.QR_BTN_OK.Location = New System.Drawing.Point(120, 140)
        Me.QR_BTN_OK.Name = "QR_BTN_OK"
        Me.QR_BTN_OK.Size = New System.Drawing.Size(100, 30)
        Me.QR_BTN_OK.ToolTipText = "OK"
        Me.QR_BTN_OK.DefaultSize = New System.Drawing.Size(100, 30)
        Me.QR_BTN_OK.TabIndex = 0
        Me.QR_BTN_OK.TabStop = False
        Me.QR_BTN_OK.Tag = ""
        '
        'dlg_QR
        '
        Me.ClientSize = New System.Drawing.Size(240, 170)
        Me.Controls.Add(Me.QR_BTN_OK)
        Me.Controls.Add(Me.QR_CHK_Invert)
        Me.Controls.Add(Me.QR_LBL_Depth)
        Me.Controls.Add(Me.QR_UD_Depth)
        Me.Controls.Add(Me.QR_LBL_Overlap)
        Me.Controls.Add(Me.QR_UD_Overlap)
        Me.Controls.Add(Me.QR_LBL_Size)
        Me.Controls.Add(Me.QR_UD_Size)
        Me.Controls.Add(Me.QR_BTN_Carve)
        Me.Controls.Add(Me.QR_BTN_Pocket)
        Me.Controls.Add(Me.QR_BTN_Engrave)
        Me.Controls.Add(Me.QR_BTN_Drill)
        Me.Name = "dlg_QR"
        Me.ST = "dlg_QR"
        Me.Text = "QR-Code"
        Me.TopMost = True
        CType(Me.QR_BTN_Drill, System.ComponentModel.ISupportInitialize).EndInit()
        CType(Me.QR_BTN_Engrave, System.ComponentModel.ISupportInitialize).EndInit()
        CType(Me.QR_BTN_Pocket, System.ComponentModel.ISupportInitialize).EndInit()
        CType(Me.QR_BTN_Carve, System.ComponentModel.ISupportInitialize).EndInit()
        CType(Me.QR_BTN_OK, System.ComponentModel.ISupportInitialize).EndInit()
        Me.ResumeLayout(False)

    End Sub
    Friend WithEvents QR_BTN_Drill As PictureButton
    Friend WithEvents QR_BTN_Engrave As PictureButton
    Friend WithEvents QR_BTN_Pocket As PictureButton
    Friend WithEvents QR_BTN_Carve As PictureButton
    Friend WithEvents QR_UD_Size As NumericUpDownControl
    Friend WithEvents QR_UD_Overlap As NumericUpDownControl
    Friend WithEvents QR_UD_Depth As NumericUpDownControl
    Friend WithEvents QR_LBL_Size As LabelControl
    Friend WithEvents QR_LBL_Overlap As LabelControl
    Friend WithEvents QR_LBL_Depth As LabelControl
    Friend WithEvents QR_CHK_Invert As ImageCheckBox
    Friend WithEvents QR_BTN_OK As PictureButton
End Class
End Namespace
