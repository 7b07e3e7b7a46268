Namespace Calleza
<Global.Microsoft.VisualBasic.CompilerServices.DesignerGenerated()> _
Partial Class dlg_3DP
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
		Dim resources As System.ComponentModel.ComponentResourceManager = New System.ComponentModel.ComponentResourceManager(GetType(dlg_3DP))
		Me.P3_UD_Width = New Calleza.NumericUpDownControl()
		Me.P3_BTN_D = New Calleza.PictureButton()
		Me.P3_BTN_L = New Calleza.PictureButton()
		Me.P3_BTN_U = New Calleza.PictureButton()
		Me.P3_BTN_R = New Calleza.PictureButton()
		Me.P3_BTN_Z = New Calleza.PictureButton()
		Me.P3_UD_Length = New Calleza.NumericUpDownControl()
		Me.P3_UD_Height = New Calleza.NumericUpDownControl()
		Me.P3_BTN_MH = New Calleza.PictureButton()
		Me.P3_BTN_MV = New Calleza.PictureButton()
		Me.P3_LBL_Width = New Calleza.LabelControl()
		Me.P3_LBL_Length = New Calleza.LabelControl()
		Me.P3_LBL_Height = New Calleza.LabelControl()
		Me.P3_PNL1 = New Calleza.LayoutPanel()
		Me.P3_PNL2 = New Calleza.LayoutPanel()
		Me.P3_LBL_Log = New Calleza.LabelControl()
		Me.P3_UD_Log = New Calleza.NumericUpDownControl()
		Me.P3_CHK_Proportional = New Calleza.ImageCheckBox()
		Me.P3_BTN_Block = New Calleza.PictureButton()
		Me.P3_BTN_Frei = New Calleza.PictureButton()
		Me.P3_CT_Info = New Calleza.LinkedTextView()
		Me.P3_BTN_Umriss = New Calleza.PictureButton()
		Me.P3_PNL3 = New Calleza.LayoutPanel()
		CType(Me.P3_BTN_D, System.ComponentModel.ISupportInitialize).BeginInit()
		CType(Me.P3_BTN_L, System.ComponentModel.ISupportInitialize).BeginInit()
		CType(Me.P3_BTN_U, System.ComponentModel.ISupportInitialize).BeginInit()
		CType(Me.P3_BTN_R, System.ComponentModel.ISupportInitialize).BeginInit()
		CType(Me.P3_BTN_Z, System.ComponentModel.ISupportInitialize).BeginInit()
		CType(Me.P3_BTN_MH, System.ComponentModel.ISupportInitialize).BeginInit()
		CType(Me.P3_BTN_MV, System.ComponentModel.ISupportInitialize).BeginInit()
		Me.P3_PNL1.SuspendLayout()
		Me.P3_PNL2.SuspendLayout()
		CType(Me.P3_BTN_Block, System.ComponentModel.ISupportInitialize).BeginInit()
		CType(Me.P3_BTN_Frei, System.ComponentModel.ISupportInitialize).BeginInit()
		CType(Me.P3_BTN_Umriss, System.ComponentModel.ISupportInitialize).BeginInit()
		Me.P3_PNL3.SuspendLayout()
		Me.SuspendLayout()
		'
		'P3_UD_Width
		'
		Me.P3_UD_Width.Auto = False
		Me.P3_UD_Width.BackColor = System.Drawing.Color.White
		Me.P3_UD_Width.ControlText = "X"
		Me.P3_UD_Width.Custom_Format = ""
		Me.P3_UD_Width.Def = 70.0R
		Me.P3_UD_Width.Inc = -1.0R
		Me.P3_UD_Width.LayoutName = "X=2;Y=1"
		Me.P3_UD_Width.Location = New System.Drawing.Point(80, 0)
		Me.P3_UD_Width.Margin = New System.Windows.Forms.Padding(5)
		Me.P3_UD_Width.Max = 5000.0R
		Me.P3_UD_Width.Min = 1.0R
		Me.P3_UD_Width.Name = "P3_UD_Width"
		Me.P3_UD_Width.OPS = ""
		Me.P3_UD_Width.Size = New System.Drawing.Size(100, 20)
		Me.P3_UD_Width.ToolTipText = "P3_UD_Width"
		Me.P3_UD_Width.Stellen = -1
		Me.P3_UD_Width.Steps = True
		Me.P3_UD_Width.DefaultSize = New System.Drawing.Size(100, 20)
		Me.P3_UD_Width.TabIndex = 4000
		Me.P3_UD_Width.Tag = ""
		Me.P3_UD_Width.Unit = Calleza.Unit2.Length
		'
		'P3_BTN_D
		'
		Me.P3_BTN_D.PictureSpec = "Arrow;-90"
		Me.P3_BTN_D.Align = Calleza.Alignment2.Center2
		Me.P3_BTN_D.ControlText = "R;90;0;0"
		Me.P3_BTN_D.Font = New System.Drawing.Font("Segoe UI", 12.0!, System.Drawing.FontStyle.Regular, System.Drawing.GraphicsUnit.Pixel)
		Me.P3_BTN_D.LayoutName = "X=2;Y=3"
		Me.P3_BTN_D.Location = New System.Drawing.Point(60, 120)
		Me.P3_BTN_D.Name = "P3_BTN_D"
		Me.P3_BTN_D.Size = New System.Drawing.Size(60, 60)
		Me.P3_BTN_D.ToolTipText = "P3_BTN_R"
		Me.P3_BTN_D.DefaultSize = New System.Drawing.Size(60, 60)
		Me.P3_BTN_D.TabIndex = 0
		Me.P3_BTN_D.TabStop = False
		Me.P3_BTN_D.Tag = ""
		'
		'P3_BTN_L
		'
		Me.P3_BTN_L.PictureSpec = "Arrow;180"
		Me.P3_BTN_L.Align = Calleza.Alignment2.Center2
		Me.P3_BTN_L.ControlText = "R;0;-90;0"
		Me.P3_BTN_L.Font = New System.Drawing.Font("Segoe UI", 12.0!, System.Drawing.FontStyle.Regular, System.Drawing.GraphicsUnit.Pixel)
		Me.P3_BTN_L.LayoutName = "X=1;Y=2"
		Me.P3_BTN_L.Location = New System.Drawing.Point(0, 60)
		Me.P3_BTN_L.Name = "P3_BTN_L"
		Me.P3_BTN_L.Size = New System.Drawing.Size(60, 60)
		Me.P3_BTN_L.ToolTipText = "P3_BTN_R"
		Me.P3_BTN_L.DefaultSize = New System.Drawing.Size(60, 60)
		Me.P3_BTN_L.TabIndex = 0
		Me.P3_BTN_L.TabStop = False
		Me.P3_BTN_L.Tag = ""
		'
		'P3_BTN_U
		'
		Me.P3_BTN_U.PictureSpec = "Arrow;90"
		Me.P3_BTN_U.Align = Calleza.Alignment2.Center2
		Me.P3_BTN_U.ControlText = "R;-90;0;0"
		Me.P3_BTN_U.Font = New System.Drawing.Font("Segoe UI", 12.0!, System.Drawing.FontStyle.Regular, System.Drawing.GraphicsUnit.Pixel)
		Me.P3_BTN_U.LayoutName = "X=2;Y=1"
		Me.P3_BTN_U.Location = New System.Drawing.Point(60, 0)
		Me.P3_BTN_U.Name = "P3_BTN_U"
		Me.P3_BTN_U.Size = New System.Drawing.Size(60, 60)
		Me.P3_BTN_U.ToolTipText = "P3_BTN_R"
		Me.P3_BTN_U.DefaultSize = New System.Drawing.Size(60, 60)
		Me.P3_BTN_U.TabIndex = 0
		Me.P3_BTN_U.TabStop = False
		Me.P3_BTN_U.Tag = ""
		'
		'P3_BTN_R
		'
		Me.P3_BTN_R.PictureSpec = "Arrow"
		Me.P3_BTN_R.Align = Calleza.Alignment2.Center2
		Me.P3_BTN_R.ControlText = "R;0;90;0"
		Me.P3_BTN_R.Font = New System.Drawing.Font("Segoe UI", 12.0!, System.Drawing.FontStyle.Regular, System.Drawing.GraphicsUnit.Pixel)
		Me.P3_BTN_R.LayoutName = "X=3;Y=2"
		Me.P3_BTN_R.Location = New System.Drawing.Point(120, 60)
		Me.P3_BTN_R.Name = "P3_BTN_R"
		Me.P3_BTN_R.Size = New System.Drawing.Size(60, 60)
		Me.P3_BTN_R.ToolTipText = "P3_BTN_R"
		Me.P3_BTN_R.DefaultSize = New System.Drawing.Size(60, 60)
		Me.P3_BTN_R.TabIndex = 0
		Me.P3_BTN_R.TabStop = False
		Me.P3_BTN_R.Tag = ""
		'
		'P3_BTN_Z
		'
		Me.P3_BTN_Z.PictureSpec = "Rotate"
		Me.P3_BTN_Z.Align = Calleza.Alignment2.Center2
		Me.P3_BTN_Z.ControlText = "R;0;0;-90"
		Me.P3_BTN_Z.Font = New System.Drawing.Font("Segoe UI", 12.0!, System.Drawing.FontStyle.Regular, System.Drawing.GraphicsUnit.Pixel)
		Me.P3_BTN_Z.LayoutName = "X=2;Y=2"
		Me.P3_BTN_Z.Location = New System.Drawing.Point(60, 60)
		Me.P3_BTN_Z.Name = "P3_BTN_Z"
		Me.P3_BTN_Z.Size = New System.Drawing.Size(60, 60)
		Me.P3_BTN_Z.ToolTipText = "P3_BTN_R"
		Me.P3_BTN_Z.DefaultSize = New System.Drawing.Size(60, 60)
		Me.P3_BTN_Z.TabIndex = 0
		Me.P3_BTN_Z.TabStop = False
		Me.P3_BTN_Z.Tag = ""
		'
		'P3_UD_Length
		'
		Me.P3_UD_Length.Auto = False
		Me.P3_UD_Length.BackColor = System.Drawing.Color.White
		Me.P3_UD_Length.ControlText = "Y"
		Me.P3_UD_Length.Custom_Format = ""
		Me.P3_UD_Length.Def = 70.0R
		Me.P3_UD_Length.Inc = -1.0R
		Me.P3_UD_Length.LayoutName = "X=2;Y=2"
		Me.P3_UD_Length.Location = New System.Drawing.Point(80, 20)
		Me.P3_UD_Length.Margin = New System.Windows.Forms.Padding(5)
		Me.P3_UD_Length.Max = 5000.0R
		Me.P3_UD_Length.Min = 1.0R
		Me.P3_UD_Length.Name = "P3_UD_Length"
		Me.P3_UD_Length.OPS = ""
		Me.P3_UD_Length.Size = New System.Drawing.Size(100, 20)
		Me.P3_UD_Length.ToolTipText = "P3_UD_Length"
		Me.P3_UD_Length.Stellen = -1
		Me.P3_UD_Length.Steps = True
		Me.P3_UD_Length.DefaultSize = New System.Drawing.Size(100, 20)
		Me.P3_UD_Length.TabIndex = 4001
		Me.P3_UD_Length.Tag = ""
		Me.P3_UD_Length.Unit = Calleza.Unit2.Length
		'
		'P3_UD_Height
		'
		Me.P3_UD_Height.Auto = False
		Me.P3_UD_Height.BackColor = System.Drawing.Color.White
		Me.P3_UD_Height.ControlText = "Z"
		Me.P3_UD_Height.Custom_Format = ""
		Me.P3_UD_Height.Def = 70.0R
		Me.P3_UD_Height.Inc = -1.0R
		Me.P3_UD_Height.LayoutName = "X=2;Y=3"
		Me.P3_UD_Height.Location = New System.Drawing.Point(80, 40)
		Me.P3_UD_Height.Margin = New System.Windows.Forms.Padding(5)
		Me.P3_UD_Height.Max = 5000.0R
		Me.P3_UD_Height.Min = 1.0R
		Me.P3_UD_Height.Name = "P3_UD_Height"
		Me.P3_UD_Height.OPS = ""
		Me.P3_UD_Height.Size = New System.Drawing.Size(100, 20)
		Me.P3_UD_Height.ToolTipText = "P3_UD_Height"
		Me.P3_UD_Height.Stellen = -1
		Me.P3_UD_Height.Steps = True
		Me.P3_UD_Height.DefaultSize = New System.Drawing.Size(100, 20)
		Me.P3_UD_Height.TabIndex = 4002
		Me.P3_UD_Height.Tag = ""
		Me.P3_UD_Height.Unit = Calleza.Unit2.Length
		'
		'P3_BTN_MH
		'
		Me.P3_BTN_MH.PictureSpec = "Mirror"
		Me.P3_BTN_MH.Align = Calleza.Alignment2.Center2
		Me.P3_BTN_MH.ControlText = "M;1;-1"
		Me.P3_BTN_MH.Font = New System.Drawing.Font("Segoe UI", 12.0!, System.Drawing.FontStyle.Regular, System.Drawing.GraphicsUnit.Pixel)
		Me.P3_BTN_MH.LayoutName = "X=1;Y=3"
		Me.P3_BTN_MH.Location = New System.Drawing.Point(0, 120)
		Me.P3_BTN_MH.Name = "P3_BTN_MH"
		Me.P3_BTN_MH.Size = New System.Drawing.Size(60, 60)
		Me.P3_BTN_MH.ToolTipText = "P3_BTN_M"
		Me.P3_BTN_MH.DefaultSize = New System.Drawing.Size(60, 60)
		Me.P3_BTN_MH.TabIndex = 0
		Me.P3_BTN_MH.TabStop = False
		Me.P3_BTN_MH.Tag = ""
		'
		'P3_BTN_MV
		'
		Me.P3_BTN_MV.PictureSpec = "Mirror;90"
		Me.P3_BTN_MV.Align = Calleza.Alignment2.Center2
		Me.P3_BTN_MV.ControlText = "M;-1;1"
		Me.P3_BTN_MV.Font = New System.Drawing.Font("Segoe UI", 12.0!, System.Drawing.FontStyle.Regular, System.Drawing.GraphicsUnit.Pixel)
		Me.P3_BTN_MV.LayoutName = "X=1;Y=1"
		Me.P3_BTN_MV.Location = New System.Drawing.Point(0, 0)
		Me.P3_BTN_MV.Name = "P3_BTN_MV"
		Me.P3_BTN_MV.Size = New System.Drawing.Size(60, 60)
		Me.P3_BTN_MV.ToolTipText = "P3_BTN_M"
		Me.P3_BTN_MV.DefaultSize = New System.Drawing.Size(60, 60)
		Me.P3_BTN_MV.TabIndex = 0
		Me.P3_BTN_MV.TabStop = False
		Me.P3_BTN_MV.Tag = ""
		'
		'P3_LBL_Width
		'
		Me.P3_LBL_Width.ControlText = ""
		Me.P3_LBL_Width.Font = New System.Drawing.Font("Segoe UI", 12.0!, System.Drawing.FontStyle.Regular, System.Drawing.GraphicsUnit.Pixel)
		Me.P3_LBL_Width.LayoutName = "X=1;Y=1"
		Me.P3_LBL_Width.Location = New System.Drawing.Point(0, 0)
		Me.P3_LBL_Width.Name = "P3_LBL_Width"
		Me.P3_LBL_Width.Size = New System.Drawing.Size(80, 20)
		Me.P3_LBL_Width.ToolTipText = "P3_UD_Width"
		Me.P3_LBL_Width.DefaultSize = New System.Drawing.Size(80, 20)
		Me.P3_LBL_Width.TabIndex = 0
		Me.P3_LBL_Width.Tag = ""
		Me.P3_LBL_Width.Text = "Breite:"
		Me.P3_LBL_Width.TextAlign = System.Drawing.ContentAlignment.TopRight
		'
		'P3_LBL_Length
		'
		Me.P3_LBL_Length.ControlText = ""
		Me.P3_LBL_Length.Font = New System.Drawing.Font("Segoe UI", 12.0!, System.Drawing.FontStyle.Regular, System.Drawing.GraphicsUnit.Pixel)
		Me.P3_LBL_Length.LayoutName = "X=1;Y=2"
		Me.P3_LBL_Length.Location = New System.Drawing.Point(0, 20)
		Me.P3_LBL_Length.Name = "P3_LBL_Length"
		Me.P3_LBL_Length.Size = New System.Drawing.Size(80, 20)
		Me.P3_LBL_Length.ToolTipText = "P3_UD_Length"
		Me.P3_LBL_Length.DefaultSize = New System.Drawing.Size(80, 20)
		Me.P3_LBL_Length.TabIndex = 0
		Me.P3_LBL_Length.Tag = ""
		Me.P3_LBL_Length.Text = "Länge:"
		Me.P3_LBL_Length.TextAlign = System.Drawing.ContentAlignment.TopRight
		'
		'P3_LBL_Height
		'
		Me.P3_LBL_Height.ControlText = ""
		Me.P3_LBL_Height.Font = New System.Drawing.Font("Segoe UI", 12.0!, System.Drawing.FontStyle.Regular, System.Drawing.GraphicsUnit.Pixel)
		Me.P3_LBL_Height.LayoutName = "X=1;Y=3"
		Me.P3_LBL_Height.Location = New System.Drawing.Point(0, 40)
		Me.P3_LBL_Height.Name = "P3_LBL_Height"
		Me.P3_LBL_Height.Size = New System.Drawing.Size(80, 20)
		Me.P3_LBL_Height.ToolTipText = "P3_UD_Height"
		Me.P3_LBL_Height.DefaultSize = New System.Drawing.Size(80, 20)
		Me.P3_LBL_Height.TabIndex = 0
		Me.P3_LBL_Height.Tag = ""
		Me.P3_LBL_Height.Text = "Höhe:"
		Me.P3_LBL_Height.TextAlign = System.Drawing.ContentAlignment.TopRight
		'
		'P3_PNL1
		'
		Me.P3_PNL1.Controls.Add(Me.P3_BTN_MV)
		Me.P3_PNL1.Controls.Add(Me.P3_BTN_Z)
		Me.P3_PNL1.Controls.Add(Me.P3_BTN_R)
		Me.P3_PNL1.Controls.Add(Me.P3_BTN_U)
		Me.P3_PNL1.Controls.Add(Me.P3_BTN_L)
		Me.P3_PNL1.Controls.Add(Me.P3_BTN_D)
		Me.P3_PNL1.Controls.Add(Me.P3_BTN_MH)
		Me.P3_PNL1.LayoutName = ""
		Me.P3_PNL1.Location = New System.Drawing.Point(0, 0)
		Me.P3_PNL1.Name = "P3_PNL1"
		Me.P3_PNL1.Size = New System.Drawing.Size(180, 180)
		Me.P3_PNL1.TabIndex = 0
		'
		'P3_PNL2
		'
		Me.P3_PNL2.Controls.Add(Me.P3_LBL_Log)
		Me.P3_PNL2.Controls.Add(Me.P3_UD_Log)
		Me.P3_PNL2.Controls.Add(Me.P3_CHK_Proportional)
		Me.P3_PNL2.Controls.Add(Me.P3_LBL_Width)
		Me.P3_PNL2.Controls.Add(Me.P3_UD_Width)
		Me.P3_PNL2.Controls.Add(Me.P3_UD_Length)
		Me.P3_PNL2.Controls.Add(Me.P3_LBL_Height)
		Me.P3_PNL2.Controls.Add(Me.P3_UD_Height)
		Me.P3_PNL2.Controls.Add(Me.P3_LBL_Length)
		Me.P3_PNL2.LayoutName = ""
		Me.P3_PNL2.Location = New System.Drawing.Point(0, 180)
		Me.P3_PNL2.Name = "P3_PNL2"
		Me.P3_PNL2.Size = New System.Drawing.Size(180, 162)
		Me.P3_PNL2.TabIndex = 0
		'
		'P3_LBL_Log
		'
		Me.P3_LBL_Log.ControlText = ""
		Me.P3_LBL_Log.Font = New System.Drawing.Font("Segoe UI", 12.0!, System.Drawing.FontStyle.Regular, System.Drawing.GraphicsUnit.Pixel)
		Me.P3_LBL_Log.LayoutName = "X=1;Y=5"
		Me.P3_LBL_Log.Location = New System.Drawing.Point(0, 80)
		Me.P3_LBL_Log.Name = "P3_LBL_Log"
		Me.P3_LBL_Log.Size = New System.Drawing.Size(80, 20)
		Me.P3_LBL_Log.ToolTipText = "P3_UD_Log"
		Me.P3_LBL_Log.DefaultSize = New System.Drawing.Size(80, 20)
		Me.P3_LBL_Log.TabIndex = 4003
		Me.P3_LBL_Log.Tag = ""
		Me.P3_LBL_Log.Text = "Logarithmische Höhe:"
		Me.P3_LBL_Log.TextAlign = System.Drawing.ContentAlignment.TopRight
		'
		'P3_UD_Log
		'
		Me.P3_UD_Log.Auto = False
		Me.P3_UD_Log.BackColor = System.Drawing.Color.White
		Me.P3_UD_Log.ControlText = "Log"
		Me.P3_UD_Log.Custom_Format = ""
		Me.P3_UD_Log.Def = 0.0R
		Me.P3_UD_Log.Inc = -1.0R
		Me.P3_UD_Log.LayoutName = "X=2;Y=5"
		Me.P3_UD_Log.Location = New System.Drawing.Point(80, 80)
		Me.P3_UD_Log.Margin = New System.Windows.Forms.Padding(5)
		Me.P3_UD_Log.Max = 100.0R
		Me.P3_UD_Log.Min = 0.0R
		Me.P3_UD_Log.Name = "P3_UD_Log"
		Me.P3_UD_Log.OPS = ""
		Me.P3_UD_Log.Size = New System.Drawing.Size(100, 20)
		Me.P3_UD_Log.ToolTipText = "P3_UD_Log"
		Me.P3_UD_Log.Stellen = -1
		Me.P3_UD_Log.Steps = True
		Me.P3_UD_Log.DefaultSize = New System.Drawing.Size(100, 20)
		Me.P3_UD_Log.TabIndex = 4004
		Me.P3_UD_Log.Tag = ""
		Me.P3_UD_Log.Unit = Calleza.Unit2.Prozent
		'
		'P3_CHK_Proportional
		'
		Me.P3_CHK_Proportional.AccessibleDescription = ""
		Me.P3_CHK_Proportional.BackColor = System.Drawing.Color.White
		Me.P3_CHK_Proportional.ControlText = ""
		Me.P3_CHK_Proportional.DefaultValue = True
		Me.P3_CHK_Proportional.Font = New System.Drawing.Font("Arial", 9.0!, System.Drawing.FontStyle.Bold, System.Drawing.GraphicsUnit.Point, CType(0, Byte))
		Me.P3_CHK_Proportional.LayoutName = "X=1;Y=4;L=2"
		Me.P3_CHK_Proportional.Location = New System.Drawing.Point(0, 60)
		Me.P3_CHK_Proportional.Margin = New System.Windows.Forms.Padding(4)
		Me.P3_CHK_Proportional.Name = "P3_CHK_Proportional"
		Me.P3_CHK_Proportional.Size = New System.Drawing.Size(177, 20)
		Me.P3_CHK_Proportional.ToolTipText = "P3_CHK_Proportional"
		Me.P3_CHK_Proportional.DefaultSize = New System.Drawing.Size(180, 20)
		Me.P3_CHK_Proportional.TabIndex = 2
		Me.P3_CHK_Proportional.TabStop = False
		'
		'P3_BTN_Block
		'
		Me.P3_BTN_Block.PictureSpec = "Arrow"
		Me.P3_BTN_Block.Align = Calleza.Alignment2.Center2
		Me.P3_BTN_Block.ControlText = "Block"
		Me.P3_BTN_Block.Font = New System.Drawing.Font("Segoe UI", 12.0!, System.Drawing.FontStyle.Regular, System.Drawing.GraphicsUnit.Pixel)
		Me.P3_BTN_Block.LayoutName = "X=2;Y=1"
		Me.P3_BTN_Block.Location = New System.Drawing.Point(200, 0)
		Me.P3_BTN_Block.Name = "P3_BTN_Block"
		Me.P3_BTN_Block.Size = New System.Drawing.Size(200, 40)
		Me.P3_BTN_Block.ToolTipText = "P3_BTN_Block"
		Me.P3_BTN_Block.DefaultSize = New System.Drawing.Size(200, 40)
		Me.P3_BTN_Block.TabIndex = 0
		Me.P3_BTN_Block.TabStop = False
		Me.P3_BTN_Block.Tag = ""
		'
		'P3_BTN_Frei
		'
		Me.P3_BTN_Frei.PictureSpec = "Arrow"
		Me.P3_BTN_Frei.Align = Calleza.Alignment2.Center2
		Me.P3_BTN_Frei.ControlText = "Frei"
		Me.P3_BTN_Frei.Font = New System.Drawing.Font("Segoe UI", 12.0!, System.Drawing.FontStyle.Regular, System.Drawing.GraphicsUnit.Pixel)
		Me.P3_BTN_Frei.LayoutName = "X=1;Y=1"
		Me.P3_BTN_Frei.Location = New System.Drawing.Point(0, 0)
		Me.P3_BTN_Frei.Name = "P3_BTN_Frei"
		Me.P3_BTN_Frei.Size = New System.Drawing.Size(200, 40)
		Me.P3_BTN_Frei.ToolTipText = "P3_BTN_Frei"
		Me.P3_BTN_Frei.DefaultSize = New System.Drawing.Size(200, 40)
		Me.P3_BTN_Frei.TabIndex = 0
		Me.P3_BTN_Frei.TabStop = False
		Me.P3_BTN_Frei.Tag = ""
		'
		'P3_CT_Info
		'
		Me.P3_CT_Info.ControlText = ""
		Me.P3_CT_Info.LayoutName = "X=1;Y=1;L=3;Fixed_H"
		Me.P3_CT_Info.Location = New System.Drawing.Point(180, 0)
		Me.P3_CT_Info.Name = "P3_CT_Info"
		Me.P3_CT_Info.Scrollbars = False
		Me.P3_CT_Info.Size = New System.Drawing.Size(650, 210)
		Me.P3_CT_Info.ToolTipText = "P3_CT_Info"
		Me.P3_CT_Info.DefaultSize = New System.Drawing.Size(650, 210)
		Me.P3_CT_Info.TabIndex = 0
		Me.P3_CT_Info.Tag = ""
		'
		'P3_BTN_Umriss
		'
		Me.P3_BTN_Umriss.PictureSpec = ""
		Me.P3_BTN_Umriss.Align = Calleza.Alignment2.Center2
		Me.P3_BTN_Umriss.ControlText = "Umriss"
		Me.P3_BTN_Umriss.Font = New System.Drawing.Font("Segoe UI", 12.0!, System.Drawing.FontStyle.Regular, System.Drawing.GraphicsUnit.Pixel)
		Me.P3_BTN_Umriss.LayoutName = "X=3;Y=1"
		Me.P3_BTN_Umriss.Location = New System.Drawing.Point(400, 0)
		Me.P3_BTN_Umriss.Name = "P3_BTN_Umriss"
		Me.P3_BTN_Umriss.Size = New System.Drawing.Size(200, 40)
		Me.P3_BTN_Umriss.ToolTipText = "P3_BTN_Umriss"
		Me.P3_BTN_Umriss.DefaultSize = New System.Drawing.Size(200, 40)
		Me.P3_BTN_Umriss.TabIndex = 0
		Me.P3_BTN_Umriss.TabStop = False
		Me.P3_BTN_Umriss.Tag = ""
		'
		'P3_PNL3
		'
		Me.P3_PNL3.Controls.Add(Me.P3_BTN_Frei)
		Me.P3_PNL3.Controls.Add(Me.P3_BTN_Umriss)
		Me.P3_PNL3.Controls.Add(Me.P3_BTN_Block)
		Me.P3_PNL3.LayoutName = ""
		Me.P3_PNL3.Location = New System.Drawing.Point(180, 200)
		Me.P3_PNL3.Name = "P3_PNL3"
		Me.P3_PNL3.Size = New System.Drawing.Size(600, 40)
		Me.P3_PNL3.TabIndex = 1
		'
		'dlg_3DP
		'
		Me.ClientSize = New System.Drawing.Size(806, 429)
		Me.Controls.Add(Me.P3_PNL3)
		Me.Controls.Add(Me.P3_CT_Info)
		Me.Controls.Add(Me.P3_PNL2)
		Me.Controls.Add(Me.P3_PNL1)
		Me.Name = "dlg_3DP"
		Me.ST = "dlg_3DP"
		Me.Text = "3D Vorschau"
		CType(Me.P3_BTN_D, System.ComponentModel.ISupportInitialize).EndInit()
		CType(Me.P3_BTN_L, System.ComponentModel.ISupportInitialize).EndInit()
		CType(Me.P3_BTN_U, System.ComponentModel.ISupportInitialize).EndInit()
		CType(Me.P3_BTN_R, System.ComponentModel.ISupportInitialize).EndInit()
		CType(Me.P3_BTN_Z, System.ComponentModel.ISupportInitialize).EndInit()
		CType(Me.P3_BTN_MH, System.ComponentModel.ISupportInitialize).EndInit()
		CType(Me.P3_BTN_MV, System.ComponentModel.ISupportInitialize).EndInit()
		Me.P3_PNL1.ResumeLayout(False)
		Me.P3_PNL2.ResumeLayout(False)
		CType(Me.P3_BTN_Block, System.ComponentModel.ISupportInitialize).EndInit()
		CType(Me.P3_BTN_Frei, System.ComponentModel.ISupportInitialize).EndInit()
		CType(Me.P3_BTN_Umriss, System.ComponentModel.ISupportInitialize).EndInit()
		Me.P3_PNL3.ResumeLayout(False)
		Me.ResumeLayout(False)

	End Sub
	Friend WithEvents P3_BTN_Z As PictureButton
	Friend WithEvents P3_BTN_L As PictureButton
	Friend WithEvents P3_BTN_D As PictureButton
	Friend WithEvents P3_BTN_U As PictureButton
	Friend WithEvents P3_BTN_R As PictureButton
	Friend WithEvents P3_UD_Width As NumericUpDownControl
	Friend WithEvents P3_UD_Length As NumericUpDownControl
	Friend WithEvents P3_UD_Height As NumericUpDownControl
	Friend WithEvents P3_BTN_MH As PictureButton
	Friend WithEvents P3_BTN_MV As PictureButton
	Friend WithEvents P3_LBL_Width As LabelControl
	Friend WithEvents P3_LBL_Length As LabelControl
	Friend WithEvents P3_LBL_Height As LabelControl
	Friend WithEvents P3_PNL1 As LayoutPanel
	Friend WithEvents P3_PNL2 As LayoutPanel
	Friend WithEvents P3_BTN_Block As PictureButton
	Friend WithEvents P3_BTN_Frei As PictureButton
	Friend WithEvents P3_CT_Info As LinkedTextView
	Friend WithEvents P3_BTN_Umriss As PictureButton
	Friend WithEvents P3_PNL3 As LayoutPanel
	Friend WithEvents P3_CHK_Proportional As ImageCheckBox
	Friend WithEvents P3_LBL_Log As LabelControl
	Friend WithEvents P3_UD_Log As NumericUpDownControl
End Class
End Namespace
