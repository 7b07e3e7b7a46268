Namespace Calleza
<Global.Microsoft.VisualBasic.CompilerServices.DesignerGenerated()> _
Partial Class dlg_SVG_Unit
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
        Dim resources As System.ComponentModel.ComponentResourceManager = New System.ComponentModel.ComponentResourceManager(GetType(dlg_SVG_Unit))
        Me.SU_CHK_m = New Calleza.ImageCheckBox()
        Me.SU_CHK_cm = New Calleza.ImageCheckBox()
        Me.SU_CHK_Inch = New Calleza.ImageCheckBox()
        Me.SU_CHK_mm = New Calleza.ImageCheckBox()
        Me.SU_CHK_ft = New Calleza.ImageCheckBox()
        Me.SU_CHK_pc = New Calleza.ImageCheckBox()
        Me.SU_CHK_pt = New Calleza.ImageCheckBox()
        Me.SU_CHK_px = New Calleza.ImageCheckBox()
        Me.SU_BTN_OK = New Calleza.PictureButton()
        Me.SU_UD_DPI = New Calleza.NumericUpDownControl()
        Me.SU_UD_Width = New Calleza.NumericUpDownControl()
        Me.SU_CHK_Scale = New Calleza.ImageCheckBox()
        Me.SU_CT_Info = New Calleza.LinkedTextView()
        CType(Me.SU_BTN_OK, System.ComponentModel.ISupportInitialize).BeginInit()
        Me.SuspendLayout()
        '
        'SU_CHK_m
        '
        Me.SU_CHK_m.AutoSize = True
        Me.SU_CHK_m.BackColor = System.Drawing.Color.White
        Me.SU_CHK_m.ControlText = ""
        Me.SU_CHK_m.DefaultValue = False
        Me.SU_CHK_m.Font = New System.Drawing.Font("Arial", 11.25!, System.Drawing.FontStyle.Bold)
        Me.SU_CHK_m.LayoutName = "X=1;Y=3"
        Me.SU_CHK_m.Location = New System.Drawing.Point(0, 40)
        Me.SU_CHK_m.Margin = New System.Windows.Forms.Padding(4)
        Me.SU_CHK_m.Name = "SU_CHK_m"
        Me.SU_CHK_m.Size = New System.Drawing.Size(80, 20)
        Me.SU_CHK_m.ToolTipText = "Unit_m"
        Me.SU_CHK_m.DefaultSize = New System.Drawing.Size(80, 20)
        Me.SU_CHK_m.TabIndex = 0
        '
        'SU_CHK_cm
        '
        Me.SU_CHK_cm.AutoSize = True
        Me.SU_CHK_cm.BackColor = System.Drawing.Color.White
        Me.SU_CHK_cm.ControlText = ""
        Me.SU_CHK_cm.DefaultValue = False
        Me.SU_CHK_cm.Font = New System.Drawing.Font("Arial", 11.25!, System.Drawing.FontStyle.Bold)
        Me.SU_CHK_cm.LayoutName = "X=1;Y=2"
        Me.SU_CHK_cm.Location = New System.Drawing.Point(0, 20)
        Me.SU_CHK_cm.Margin = New System.Windows.Forms.Padding(4)
        Me.SU_CHK_cm.Name = "SU_CHK_cm"
        Me.SU_CHK_cm.Size = New System.Drawing.Size(80, 20)
        Me.SU_CHK_cm.ToolTipText = "Unit_cm"
        Me.SU_CHK_cm.DefaultSize = New System.Drawing.Size(80, 20)
        Me.SU_CHK_cm.TabIndex = 0
        '
        'SU_CHK_Inch
        '
        Me.SU_CHK_Inch.AutoSize = True
        Me.SU_CHK_Inch.BackColor = System.Drawing.Color.White
        Me.SU_CHK_Inch.ControlText = ""
        Me.SU_CHK_Inch.DefaultValue = False
        Me.SU_CHK_Inch.Font = New System.Drawing.Font("Arial", 11.25!, System.Drawing.FontStyle.Bold)
        Me.SU_CHK_Inch.LayoutName = "X=1;Y=4"
        Me.SU_CHK_Inch.Location = New System.Drawing.Point(0, 60)
        Me.SU_CHK_Inch.Margin = New System.Windows.Forms.Padding(4)
        Me.SU_CHK_Inch.Name = "SU_CHK_Inch"
        Me.SU_CHK_Inch.Size = New System.Drawing.Size(80, 20)
        Me.SU_CHK_Inch.ToolTipText = "Unit_Inch"
        Me.SU_CHK_Inch.DefaultSize = New System.Drawing.Size(80, 20)
        Me.SU_CHK_Inch.TabIndex = 0
        '
        'SU_CHK_mm
        '
        Me.SU_CHK_mm.AutoSize = True
        Me.SU_CHK_mm.BackColor = System.Drawing.Color.White
        Me.SU_CHK_mm.ControlText = ""
        Me.SU_CHK_mm.DefaultValue = False
        Me.SU_CHK_mm.Font = New System.Drawing.Font("Arial", 11.25!, System.Drawing.FontStyle.Bold)
        Me.SU_CHK_mm.LayoutName = "X=1;Y=1"
        Me.SU_CHK_mm.Location = New System.Drawing.Point(0, 0)
        Me.SU_CHK_mm.Margin = New System.Windows.Forms.Padding(4)
        Me.SU_CHK_mm.Name = "SU_CHK_mm"
        Me.SU_CHK_mm.Size = New System.Drawing.Size(80, 20)
        Me.SU_CHK_mm.ToolTipText = "Unit_mm"
        Me.SU_CHK_mm.DefaultSize = New System.Drawing.Size(80, 20)
        Me.SU_CHK_mm.TabIndex = 0
        '
        'SU_CHK_ft
        '
        Me.SU_CHK_ft.AutoSize = True
        Me.SU_CHK_ft.BackColor = System.Drawing.Color.White
        Me.SU_CHK_ft.ControlText = ""
        Me.SU_CHK_ft.DefaultValue = False
        Me.SU_CHK_ft.Font = New System.Drawing.Font("Arial", 11.25!, System.Drawing.FontStyle.Bold)
        Me.SU_CHK_ft.LayoutName = "X=1;Y=5"
        Me.SU_CHK_ft.Location = New System.Drawing.Point(0, 80)
        Me.SU_CHK_ft.Margin = New System.Windows.Forms.Padding(4)
        Me.SU_CHK_ft.Name = "SU_CHK_ft"
        Me.SU_CHK_ft.Size = New System.Drawing.Size(80, 20)
        Me.SU_CHK_ft.ToolTipText = "Unit_ft"
        Me.SU_CHK_ft.DefaultSize = New System.Drawing.Size(80, 20)
        Me.SU_CHK_ft.TabIndex = 0
        '
        'SU_CHK_pc
        '
        Me.SU_CHK_pc.AutoSize = True
        Me.SU_CHK_pc.BackColor = System.Drawing.Color.White
        Me.SU_CHK_pc.ControlText = ""
        Me.SU_CHK_pc.DefaultValue = False
        Me.SU_CHK_pc.Font = New System.Drawing.Font("Arial", 11.25!, System.Drawing.FontStyle.Bold)
        Me.SU_CHK_pc.LayoutName = "X=1;Y=6"
        Me.SU_CHK_pc.Location = New System.Drawing.Point(0, 100)
        Me.SU_CHK_pc.Margin = New System.Windows.Forms.Padding(4)
        Me.SU_CHK_pc.Name = "SU_CHK_pc"
        Me.SU_CHK_pc.Size = New System.Drawing.Size(80, 20)
        Me.SU_CHK_pc.ToolTipText = "Unit_pc"
        Me.SU_CHK_pc.DefaultSize = New System.Drawing.Size(80, 20)
        Me.SU_CHK_pc.TabIndex = 0
        '
        'SU_CHK_pt
        '
        Me.SU_CHK_pt.AutoSize = True
        Me.SU_CHK_pt.BackColor = System.Drawing.Color.White
        Me.SU_CHK_pt.ControlText = ""
        Me.SU_CHK_pt.DefaultValue = False
        Me.SU_CHK_pt.Font = New System.Drawing.Font("Arial", 11.25!, System.Drawing.FontStyle.Bold)
        Me.SU_CHK_pt.LayoutName = "X=1;Y=7"
        Me.SU_CHK_pt.Location = New System.Drawing.Point(0, 120)
        Me.SU_CHK_pt.Margin = New System.Windows.Forms.Padding(4)
        Me.SU_CHK_pt.Name = "SU_CHK_pt"
        Me.SU_CHK_pt.Size = New System.Drawing.Size(80, 20)
        Me.SU_CHK_pt.ToolTipText = "Unit_pt"
        Me.SU_CHK_pt.DefaultSize = New System.Drawing.Size(80, 20)
        Me.SU_CHK_pt.TabIndex = 0
        '
        'SU_CHK_px
        '
        Me.SU_CHK_px.AutoSize = True
        Me.SU_CHK_px.BackColor = System.Drawing.Color.White
        Me.SU_CHK_px.ControlText = "DPI"
        Me.SU_CHK_px.DefaultValue = True
        Me.SU_CHK_px.Font = New System.Drawing.Font("Arial", 11.25!, System.Drawing.FontStyle.Bold)
        Me.SU_CHK_px.LayoutName = "X=1;Y=8"
        Me.SU_CHK_px.Location = New System.Drawing.Point(0, 140)
        Me.SU_CHK_px.Margin = New System.Windows.Forms.Padding(4)
        Me.SU_CHK_px.Name = "SU_CHK_px"
        Me.SU_CHK_px.Size = New System.Drawing.Size(80, 20)
        Me.SU_CHK_px.ToolTipText = "Unit_px"
        Me.SU_CHK_px.DefaultSize = New System.Drawing.Size(80, 20)
        Me.SU_CHK_px.TabIndex = 0
        '
        'SU_BTN_OK
        '
        Me.SU_BTN_OK.PictureSpec = "Yes"
        Me.SU_BTN_OK.Align = Global.Calleza.Alignment2.Center2
        Me.SU_BTN_OK.ControlText = "OK"
        Me.SU_BTN_OK.Font = New System.Drawing.Font("Segoe UI", 12.0!, System.Drawing.FontStyle.Regular, System.Drawing.GraphicsUnit.Pixel)
        Me.SU_BTN_OK.LayoutName = "X=1;Y=10;L=2"
        Me.SU_BTN_OK.Location = New System.Drawing.Point(0, 180)
        Me.SU_BTN_OK.Name = "SU_BTN_OK"
        Me.SU_BTN_OK.Size = New System.Drawing.Size(80, 30)
        Me.SU_BTN_OK.ToolTipText = "OK"
        Me.SU_BTN_OK.DefaultSize = New System.Drawing.Size(80, 30)
        Me.SU_BTN_OK.TabIndex = 0
        Me.SU_BTN_OK.TabStop = False
        Me.SU_BTN_OK.Tag = ""
        '
        'SU_UD_DPI
        '
        Me.SU_UD_DPI.Auto = False
        Me.SU_UD_DPI.BackColor = System.Drawing.Color.White
        Me.SU_UD_DPI.ControlText = ""
        Me.SU_UD_DPI.Def = 90.0R
        Me.SU_UD_DPI.Inc = -1.0R
        Me.SU_UD_DPI.LayoutName = "X=2;Y=8"
        Me.SU_UD_DPI.Location = New System.Drawing.Point(80, 140)
        Me.SU_UD_DPI.Margin = New System.Windows.Forms.Padding(5)
        Me.SU_UD_DPI.Max = 100000.0R
        Me.SU_UD_DPI.Min = 1.0R
        Me.SU_UD_DPI.Name = "SU_UD_DPI"
        Me.SU_UD_DPI.OPS = ""
        Me.SU_UD_DPI.Size = New System.Drawing.Size(80, 20)
        Me.SU_UD_DPI.ToolTipText = "SU_UD_DPI"
        Me.SU_UD_DPI.Stellen = -1
        Me.SU_UD_DPI.Steps = False
        Me.SU_UD_DPI.DefaultSize = New System.Drawing.Size(80, 20)
        Me.SU_UD_DPI.TabIndex = 0
        Me.SU_UD_DPI.Tag = ""
        Me.SU_UD_DPI.Unit = Calleza.Unit2.DPI
        '
        'SU_UD_Width
        '
        Me.SU_UD_Width.Auto = False
        Me.SU_UD_Width.BackColor = System.Drawing.Color.White
        Me.SU_UD_Width.ControlText = ""
        Me.SU_UD_Width.Def = 1.0R
        Me.SU_UD_Width.Inc = -1.0R
        Me.SU_UD_Width.LayoutName = "X=2;Y=9"
        Me.SU_UD_Width.Location = New System.Drawing.Point(80, 160)
        Me.SU_UD_Width.Margin = New System.Windows.Forms.Padding(5)
        Me.SU_UD_Width.Max = 100000.0R
        Me.SU_UD_Width.Min = 0.01R
        Me.SU_UD_Width.Name = "SU_UD_Width"
        Me.SU_UD_Width.OPS = ""
        Me.SU_UD_Width.Size = New System.Drawing.Size(80, 20)
        Me.SU_UD_Width.ToolTipText = "SU_CHK_Scale"
        Me.SU_UD_Width.Stellen = -1
        Me.SU_UD_Width.Steps = False
        Me.SU_UD_Width.DefaultSize = New System.Drawing.Size(80, 20)
        Me.SU_UD_Width.TabIndex = 0
        Me.SU_UD_Width.Tag = ""
        Me.SU_UD_Width.Unit = Calleza.Unit2.Length
        '
        'SU_CHK_Scale
        '
        Me.SU_CHK_Scale.AutoSize = True
        Me.SU_CHK_Scale.BackColor = System.Drawing.Color.White
        Me.SU_CHK_Scale.ControlText = "Scale"
        Me.SU_CHK_Scale.DefaultValue = False
        Me.SU_CHK_Scale.Font = New System.Drawing.Font("Arial", 11.25!, System.Drawing.FontStyle.Bold)
        Me.SU_CHK_Scale.LayoutName = "X=1;Y=9"
        Me.SU_CHK_Scale.Location = New System.Drawing.Point(0, 160)
        Me.SU_CHK_Scale.Margin = New System.Windows.Forms.Padding(4)
        Me.SU_CHK_Scale.Name = "SU_CHK_Scale"
        Me.SU_CHK_Scale.Size = New System.Drawing.Size(80, 20)
        Me.SU_CHK_Scale.ToolTipText = "SU_CHK_Scale"
        Me.SU_CHK_Scale.DefaultSize = New System.Drawing.Size(80, 20)
        Me.SU_CHK_Scale.TabIndex = 0
        '
        'SU_CT_Info
        '
        Me.SU_CT_Info.ControlText = ""
        Me.SU_CT_Info.LayoutName = "X=4;Y=1;H=11"
        Me.SU_CT_Info.Location = New System.Drawing.Point(160, 0)
        Me.SU_CT_Info.Name = "SU_CT_Info"
        Me.SU_CT_Info.Scrollbars = False
        Me.SU_CT_Info.Size = New System.Drawing.Size(700, 210)
        Me.SU_CT_Info.ToolTipText = "SU_CT_Info"
        Me.SU_CT_Info.DefaultSize = New System.Drawing.Size(700, 250)
        Me.SU_CT_Info.TabIndex = 0
        Me.SU_CT_Info.Tag = ""
        '
        'dlg_SVG_Unit
        '
        Me.AutoScaleMode = System.Windows.Forms.AutoScaleMode.None
        Me.BackColor = System.Drawing.Color.White
        Me.ClientSize = New System.Drawing.Size(867, 210)
        Me.Controls.Add(Me.SU_CT_Info)
        Me.Controls.Add(Me.SU_UD_Width)
        Me.Controls.Add(Me.SU_CHK_Scale)
        Me.Controls.Add(Me.SU_UD_DPI)
        Me.Controls.Add(Me.SU_BTN_OK)
        Me.Controls.Add(Me.SU_CHK_px)
        Me.Controls.Add(Me.SU_CHK_pt)
        Me.Controls.Add(Me.SU_CHK_pc)
        Me.Controls.Add(Me.SU_CHK_ft)
        Me.Controls.Add(Me.SU_CHK_m)
        Me.Controls.Add(Me.SU_CHK_cm)
        Me.Controls.Add(Me.SU_CHK_Inch)
        Me.Controls.Add(Me.SU_CHK_mm)
        Me.Name = "dlg_SVG_Unit"
        Me.ST = "dlg_SVG_Unit"
        Me.Text = "SVG Einheit?"
        Me.TopMost = True
        CType(Me.SU_BTN_OK, System.ComponentModel.ISupportInitialize).EndInit()
        Me.ResumeLayout(False)
        Me.PerformLayout()

    End Sub
    Friend WithEvents SU_CHK_m As ImageCheckBox
    Friend WithEvents SU_CHK_cm As ImageCheckBox
    Friend WithEvents SU_CHK_Inch As ImageCheckBox
    Friend WithEvents SU_CHK_mm As ImageCheckBox
    Friend WithEvents SU_CHK_ft As ImageCheckBox
    Friend WithEvents SU_CHK_pc As ImageCheckBox
    Friend WithEvents SU_CHK_pt As ImageCheckBox
    Friend WithEvents SU_CHK_px As ImageCheckBox
    Friend WithEvents SU_BTN_OK As PictureButton
    Friend WithEvents SU_UD_DPI As NumericUpDownControl
    Friend WithEvents SU_UD_Width As NumericUpDownControl
    Friend WithEvents SU_CHK_Scale As ImageCheckBox
    Friend WithEvents SU_CT_Info As LinkedTextView
End Class
End Namespace
