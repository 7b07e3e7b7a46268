Namespace Calleza
<Global.Microsoft.VisualBasic.CompilerServices.DesignerGenerated()>
Partial Class dlg_3D
    Inherits Calleza.DialogBase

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
        Dim resources As System.ComponentModel.ComponentResourceManager = New System.ComponentModel.ComponentResourceManager(GetType(dlg_3D))
        Me.D3_UD_Z_Limit = New Calleza.NumericUpDownControl()
        Me.D3_BTN_F_Z = New Calleza.PictureButton()
        Me.D3_BTN_F_X = New Calleza.PictureButton()
        Me.D3_BTN_R_Z = New Calleza.PictureButton()
        Me.D3_BTN_R_X = New Calleza.PictureButton()
        Me.FinishEnableCheck = New Calleza.ImageCheckBox()
        Me.D3_UD_Zugabe_F = New Calleza.NumericUpDownControl()
        Me.D3_UD_Stepover_F = New Calleza.NumericUpDownControl()
        Me.D3_UD_Zugabe_R = New Calleza.NumericUpDownControl()
        Me.RoughEnableCheck = New Calleza.ImageCheckBox()
        Me.D3_UD_Stepover_R = New Calleza.NumericUpDownControl()
        Me.D3_UD_Z_Down = New Calleza.NumericUpDownControl()
        Me.D3_BTN_R_Y = New Calleza.PictureButton()
        Me.D3_BTN_F_Y = New Calleza.PictureButton()
        Me.D3_CHK_Strict = New Calleza.ImageCheckBox()
        Me.D3_UD_Precision = New Calleza.NumericUpDownControl()
        Me.D3_UD_Border = New Calleza.NumericUpDownControl()
        Me.D3_BTN_Prog = New Calleza.PictureButton()
        Me.FinishToolList = New Calleza.DropDown2()
        Me.RoughToolList = New Calleza.DropDown2()
        Me.RoughButtonPanel = New Calleza.LayoutPanel()
        Me.D3_BTN_R_XY_135 = New Calleza.PictureButton()
        Me.D3_BTN_R_XY_45 = New Calleza.PictureButton()
        Me.D3_BTN_F_XY_135 = New Calleza.PictureButton()
        Me.D3_BTN_F_XY_45 = New Calleza.PictureButton()
        Me.D3_LBL_Zugabe_R = New Calleza.LabelControl()
        Me.D3_LBL_Stepover_R = New Calleza.LabelControl()
        Me.RoughToolLabel = New Calleza.LabelControl()
        Me.D3_LBL_Precision = New Calleza.LabelControl()
        Me.D3_LBL_Z_Down = New Calleza.LabelControl()
        Me.D3_LBL_Z_Limit = New Calleza.LabelControl()
        Me.BlockPanel = New Calleza.LayoutPanel()
        Me.D3_BTN_Back = New Calleza.PictureButton()
        Me.D3_LST_Arbeitsbereich = New Calleza.DropDown2()
        Me.D3_LBL_Arbeitsbereich = New Calleza.LabelControl()
        Me.D3_LBL_Border = New Calleza.LabelControl()
        Me.D3_LBL_Block_X = New Calleza.LabelControl()
        Me.D3_CHK_Beidseitig = New Calleza.ImageCheckBox()
        Me.D3_UD_Tab_T = New Calleza.NumericUpDownControl()
        Me.D3_LBL_Block_Y = New Calleza.LabelControl()
        Me.D3_UD_Block_X = New Calleza.NumericUpDownControl()
        Me.D3_LBL_Tab_T = New Calleza.LabelControl()
        Me.D3_UD_Block_Y = New Calleza.NumericUpDownControl()
        Me.D3_UD_Tab_L = New Calleza.NumericUpDownControl()
        Me.D3_LBL_Block_Z = New Calleza.LabelControl()
        Me.D3_UD_Block_Z = New Calleza.NumericUpDownControl()
        Me.D3_LBL_Tab_L = New Calleza.LabelControl()
        Me.FinishButtonPanel = New Calleza.LayoutPanel()
        Me.RoughSettingsPanel = New Calleza.LayoutPanel()
        Me.FinishSettingsPanel = New Calleza.LayoutPanel()
        Me.FinishToolLabel = New Calleza.LabelControl()
        Me.D3_LBL_Stepover_F = New Calleza.LabelControl()
        Me.D3_LBL_Zugabe_F = New Calleza.LabelControl()
        Me.D3_BTN_N_L = New Calleza.PictureButton()
        Me.D3_BTN_N_C = New Calleza.PictureButton()
        Me.D3_BTN_N_R = New Calleza.PictureButton()
        Me.NestPanel = New Calleza.LayoutPanel()
        CType(Me.D3_BTN_F_Z, System.ComponentModel.ISupportInitialize).BeginInit()
        CType(Me.D3_BTN_F_X, System.ComponentModel.ISupportInitialize).BeginInit()
        CType(Me.D3_BTN_R_Z, System.ComponentModel.ISupportInitialize).BeginInit()
        CType(Me.D3_BTN_R_X, System.ComponentModel.ISupportInitialize).BeginInit()
        CType(Me.D3_BTN_R_Y, System.ComponentModel.ISupportInitialize).BeginInit()
        CType(Me.D3_BTN_F_Y, System.ComponentModel.ISupportInitialize).BeginInit()
        CType(Me.D3_BTN_Prog, System.ComponentModel.ISupportInitialize).BeginInit()
        Me.RoughButtonPanel.SuspendLayout()
        CType(Me.D3_BTN_R_XY_135, System.ComponentModel.ISupportInitialize).BeginInit()
        CType(Me.D3_BTN_R_XY_45, System.ComponentModel.ISupportInitialize).BeginInit()
        CType(Me.D3_BTN_F_XY_135, System.ComponentModel.ISupportInitialize).BeginInit()
        CType(Me.D3_BTN_F_XY_45, System.ComponentModel.ISupportInitialize).BeginInit()
        Me.BlockPanel.SuspendLayout()
        CType(Me.D3_BTN_Back, System.ComponentModel.ISupportInitialize).BeginInit()
        Me.FinishButtonPanel.SuspendLayout()
        Me.RoughSettingsPanel.SuspendLayout()
        Me.FinishSettingsPanel.SuspendLayout()
        CType(Me.D3_BTN_N_L, System.ComponentModel.ISupportInitialize).BeginInit()
        CType(Me.D3_BTN_N_C, System.ComponentModel.ISupportInitialize).BeginInit()
        CType(Me.D3_BTN_N_R, System.ComponentModel.ISupportInitialize).BeginInit()
        Me.NestPanel.SuspendLayout()
        Me.SuspendLayout()
        '
        'D3_UD_Z_Limit
        '
        Me.D3_UD_Z_Limit.AccessibleDescription = ""
        Me.D3_UD_Z_Limit.Auto = True
        Me.D3_UD_Z_Limit.BackColor = System.Drawing.Color.White
        Me.D3_UD_Z_Limit.ControlText = ""
        Me.D3_UD_Z_Limit.Custom_Format = ""
        Me.D3_UD_Z_Limit.Def = 0.0R
        Me.D3_UD_Z_Limit.Inc = -1.0R
        Me.D3_UD_Z_Limit.LayoutName = "X=2;Y=3"
        Me.D3_UD_Z_Limit.Location = New System.Drawing.Point(50, 40)
        Me.D3_UD_Z_Limit.Margin = New System.Windows.Forms.Padding(5)
        Me.D3_UD_Z_Limit.Max = 1000.0R
        Me.D3_UD_Z_Limit.Min = 0.0R
        Me.D3_UD_Z_Limit.Name = "D3_UD_Z_Limit"
        Me.D3_UD_Z_Limit.OPS = ""
        Me.D3_UD_Z_Limit.Size = New System.Drawing.Size(80, 20)
        Me.D3_UD_Z_Limit.ToolTipText = "D3_UD_Z_Limit"
        Me.D3_UD_Z_Limit.Stellen = -1
        Me.D3_UD_Z_Limit.Steps = True
        Me.D3_UD_Z_Limit.DefaultSize = New System.Drawing.Size(80, 20)
        Me.D3_UD_Z_Limit.TabIndex = 4105
        Me.D3_UD_Z_Limit.TabStop = False
        Me.D3_UD_Z_Limit.Tag = ""
        Me.D3_UD_Z_Limit.Unit = Calleza.Unit2.Length
        '
        'D3_BTN_F_Z
        '
        Me.D3_BTN_F_Z.PictureSpec = "Konturfolgend"
        Me.D3_BTN_F_Z.AccessibleDescription = ""
        Me.D3_BTN_F_Z.Align = Calleza.Alignment2.Center2
        Me.D3_BTN_F_Z.ControlText = "B;AlongZ;F"
        Me.D3_BTN_F_Z.Font = New System.Drawing.Font("Segoe UI", 12.0!, System.Drawing.FontStyle.Regular, System.Drawing.GraphicsUnit.Pixel)
        Me.D3_BTN_F_Z.LayoutName = "X=5;Y=2"
        Me.D3_BTN_F_Z.Location = New System.Drawing.Point(160, 20)
        Me.D3_BTN_F_Z.Name = "D3_BTN_F_Z"
        Me.D3_BTN_F_Z.Size = New System.Drawing.Size(40, 40)
        Me.D3_BTN_F_Z.ToolTipText = "D3_BTN_Z"
        Me.D3_BTN_F_Z.DefaultSize = New System.Drawing.Size(40, 40)
        Me.D3_BTN_F_Z.TabIndex = 0
        Me.D3_BTN_F_Z.TabStop = False
        Me.D3_BTN_F_Z.Tag = ""
        '
        'D3_BTN_F_X
        '
        Me.D3_BTN_F_X.PictureSpec = "HT_Lines"
        Me.D3_BTN_F_X.AccessibleDescription = ""
        Me.D3_BTN_F_X.Align = Calleza.Alignment2.Center2
        Me.D3_BTN_F_X.ControlText = "B;XY_0;F"
        Me.D3_BTN_F_X.Font = New System.Drawing.Font("Segoe UI", 12.0!, System.Drawing.FontStyle.Regular, System.Drawing.GraphicsUnit.Pixel)
        Me.D3_BTN_F_X.LayoutName = "X=1;Y=2"
        Me.D3_BTN_F_X.Location = New System.Drawing.Point(0, 20)
        Me.D3_BTN_F_X.Name = "D3_BTN_F_X"
        Me.D3_BTN_F_X.Size = New System.Drawing.Size(40, 40)
        Me.D3_BTN_F_X.ToolTipText = "D3_BTN_0"
        Me.D3_BTN_F_X.DefaultSize = New System.Drawing.Size(40, 40)
        Me.D3_BTN_F_X.TabIndex = 0
        Me.D3_BTN_F_X.TabStop = False
        Me.D3_BTN_F_X.Tag = ""
        '
        'D3_BTN_R_Z
        '
        Me.D3_BTN_R_Z.PictureSpec = "Konturfolgend"
        Me.D3_BTN_R_Z.AccessibleDescription = ""
        Me.D3_BTN_R_Z.Align = Calleza.Alignment2.Center2
        Me.D3_BTN_R_Z.ControlText = "B;AlongZ;R"
        Me.D3_BTN_R_Z.Font = New System.Drawing.Font("Segoe UI", 12.0!, System.Drawing.FontStyle.Regular, System.Drawing.GraphicsUnit.Pixel)
        Me.D3_BTN_R_Z.LayoutName = "X=5;Y=2"
        Me.D3_BTN_R_Z.Location = New System.Drawing.Point(160, 20)
        Me.D3_BTN_R_Z.Name = "D3_BTN_R_Z"
        Me.D3_BTN_R_Z.Size = New System.Drawing.Size(40, 40)
        Me.D3_BTN_R_Z.ToolTipText = "D3_BTN_Z"
        Me.D3_BTN_R_Z.DefaultSize = New System.Drawing.Size(40, 40)
        Me.D3_BTN_R_Z.TabIndex = 0
        Me.D3_BTN_R_Z.TabStop = False
        Me.D3_BTN_R_Z.Tag = ""
        '
        'D3_BTN_R_X
        '
        Me.D3_BTN_R_X.PictureSpec = "HT_Lines"
        Me.D3_BTN_R_X.AccessibleDescription = ""
        Me.D3_BTN_R_X.Align = Calleza.Alignment2.Center2
        Me.D3_BTN_R_X.ControlText = "B;XY_0;R"
        Me.D3_BTN_R_X.Font = New System.Drawing.Font("Segoe UI", 12.0!, System.Drawing.FontStyle.Regular, System.Drawing.GraphicsUnit.Pixel)
        Me.D3_BTN_R_X.LayoutName = "X=1;Y=2"
        Me.D3_BTN_R_X.Location = New System.Drawing.Point(0, 20)
        Me.D3_BTN_R_X.Name = "D3_BTN_R_X"
        Me.D3_BTN_R_X.Size = New System.Drawing.Size(40, 40)
        Me.D3_BTN_R_X.ToolTipText = "D3_BTN_0"
        Me.D3_BTN_R_X.DefaultSize = New System.Drawing.Size(40, 40)
        Me.D3_BTN_R_X.TabIndex = 0
        Me.D3_BTN_R_X.TabStop = False
        Me.D3_BTN_R_X.Tag = ""
        '
        'FinishEnableCheck
        '
        Me.FinishEnableCheck.AccessibleDescription = ""
        Me.FinishEnableCheck.BackColor = System.Drawing.Color.White
        Me.FinishEnableCheck.ControlText = ""
        Me.FinishEnableCheck.DefaultValue = True
        Me.FinishEnableCheck.Font = New System.Drawing.Font("Arial", 9.0!, System.Drawing.FontStyle.Bold, System.Drawing.GraphicsUnit.Point, CType(0, Byte))
        Me.FinishEnableCheck.LayoutName = "X=1;Y=1;L=5;Align=L"
        Me.FinishEnableCheck.Location = New System.Drawing.Point(0, 0)
        Me.FinishEnableCheck.Margin = New System.Windows.Forms.Padding(4)
        Me.FinishEnableCheck.Name = "D3_CHK_F"
        Me.FinishEnableCheck.Size = New System.Drawing.Size(200, 20)
        Me.FinishEnableCheck.ToolTipText = "D3_CHK_F"
        Me.FinishEnableCheck.DefaultSize = New System.Drawing.Size(180, 20)
        Me.FinishEnableCheck.TabIndex = 0
        Me.FinishEnableCheck.TabStop = False
        '
        'D3_UD_Zugabe_F
        '
        Me.D3_UD_Zugabe_F.AccessibleDescription = ""
        Me.D3_UD_Zugabe_F.Auto = False
        Me.D3_UD_Zugabe_F.BackColor = System.Drawing.Color.White
        Me.D3_UD_Zugabe_F.ControlText = ""
        Me.D3_UD_Zugabe_F.Custom_Format = ""
        Me.D3_UD_Zugabe_F.Def = 0.0R
        Me.D3_UD_Zugabe_F.Inc = -1.0R
        Me.D3_UD_Zugabe_F.LayoutName = "X=2;Y=3"
        Me.D3_UD_Zugabe_F.Location = New System.Drawing.Point(50, 40)
        Me.D3_UD_Zugabe_F.Margin = New System.Windows.Forms.Padding(5)
        Me.D3_UD_Zugabe_F.Max = 10.0R
        Me.D3_UD_Zugabe_F.Min = 0.0R
        Me.D3_UD_Zugabe_F.Name = "D3_UD_Zugabe_F"
        Me.D3_UD_Zugabe_F.OPS = ""
        Me.D3_UD_Zugabe_F.Size = New System.Drawing.Size(80, 20)
        Me.D3_UD_Zugabe_F.ToolTipText = "D3_UD_Zugabe"
        Me.D3_UD_Zugabe_F.Stellen = -1
        Me.D3_UD_Zugabe_F.Steps = True
        Me.D3_UD_Zugabe_F.DefaultSize = New System.Drawing.Size(80, 20)
        Me.D3_UD_Zugabe_F.TabIndex = 4103
        Me.D3_UD_Zugabe_F.TabStop = False
        Me.D3_UD_Zugabe_F.Tag = ""
        Me.D3_UD_Zugabe_F.Unit = Calleza.Unit2.Length
        '
        'D3_UD_Stepover_F
        '
        Me.D3_UD_Stepover_F.AccessibleDescription = ""
        Me.D3_UD_Stepover_F.Auto = False
        Me.D3_UD_Stepover_F.BackColor = System.Drawing.Color.White
        Me.D3_UD_Stepover_F.ControlText = ""
        Me.D3_UD_Stepover_F.Custom_Format = ""
        Me.D3_UD_Stepover_F.Def = 15.0R
        Me.D3_UD_Stepover_F.Inc = -1.0R
        Me.D3_UD_Stepover_F.LayoutName = "X=2;Y=2"
        Me.D3_UD_Stepover_F.Location = New System.Drawing.Point(50, 20)
        Me.D3_UD_Stepover_F.Margin = New System.Windows.Forms.Padding(5)
        Me.D3_UD_Stepover_F.Max = 95.0R
        Me.D3_UD_Stepover_F.Min = 2.0R
        Me.D3_UD_Stepover_F.Name = "D3_UD_Stepover_F"
        Me.D3_UD_Stepover_F.OPS = ""
        Me.D3_UD_Stepover_F.Size = New System.Drawing.Size(80, 20)
        Me.D3_UD_Stepover_F.ToolTipText = "D3_UD_Stepover"
        Me.D3_UD_Stepover_F.Stellen = -1
        Me.D3_UD_Stepover_F.Steps = True
        Me.D3_UD_Stepover_F.DefaultSize = New System.Drawing.Size(80, 20)
        Me.D3_UD_Stepover_F.TabIndex = 4102
        Me.D3_UD_Stepover_F.TabStop = False
        Me.D3_UD_Stepover_F.Tag = ""
        Me.D3_UD_Stepover_F.Unit = Calleza.Unit2.Prozent
        '
        'D3_UD_Zugabe_R
        '
        Me.D3_UD_Zugabe_R.AccessibleDescription = ""
        Me.D3_UD_Zugabe_R.Auto = False
        Me.D3_UD_Zugabe_R.BackColor = System.Drawing.Color.White
        Me.D3_UD_Zugabe_R.ControlText = ""
        Me.D3_UD_Zugabe_R.Custom_Format = ""
        Me.D3_UD_Zugabe_R.Def = 0.5R
        Me.D3_UD_Zugabe_R.Inc = -1.0R
        Me.D3_UD_Zugabe_R.LayoutName = "X=2;Y=3"
        Me.D3_UD_Zugabe_R.Location = New System.Drawing.Point(50, 40)
        Me.D3_UD_Zugabe_R.Margin = New System.Windows.Forms.Padding(5)
        Me.D3_UD_Zugabe_R.Max = 10.0R
        Me.D3_UD_Zugabe_R.Min = 0.0R
        Me.D3_UD_Zugabe_R.Name = "D3_UD_Zugabe_R"
        Me.D3_UD_Zugabe_R.OPS = ""
        Me.D3_UD_Zugabe_R.Size = New System.Drawing.Size(80, 20)
        Me.D3_UD_Zugabe_R.ToolTipText = "D3_UD_Zugabe"
        Me.D3_UD_Zugabe_R.Stellen = -1
        Me.D3_UD_Zugabe_R.Steps = True
        Me.D3_UD_Zugabe_R.DefaultSize = New System.Drawing.Size(80, 20)
        Me.D3_UD_Zugabe_R.TabIndex = 4101
        Me.D3_UD_Zugabe_R.TabStop = False
        Me.D3_UD_Zugabe_R.Tag = ""
        Me.D3_UD_Zugabe_R.Unit = Calleza.Unit2.Length
        '
        'RoughEnableCheck
        '
        Me.RoughEnableCheck.AccessibleDescription = ""
        Me.RoughEnableCheck.BackColor = System.Drawing.Color.White
        Me.RoughEnableCheck.ControlText = ""
        Me.RoughEnableCheck.DefaultValue = True
        Me.RoughEnableCheck.Font = New System.Drawing.Font("Arial", 9.0!, System.Drawing.FontStyle.Bold, System.Drawing.GraphicsUnit.Point, CType(0, Byte))
        Me.RoughEnableCheck.LayoutName = "X=1;Y=1;L=5;Align=L"
        Me.RoughEnableCheck.Location = New System.Drawing.Point(0, 0)
        Me.RoughEnableCheck.Margin = New System.Windows.Forms.Padding(4)
        Me.RoughEnableCheck.Name = "D3_CHK_R"
        Me.RoughEnableCheck.Size = New System.Drawing.Size(200, 20)
        Me.RoughEnableCheck.ToolTipText = "D3_CHK_R"
        Me.RoughEnableCheck.DefaultSize = New System.Drawing.Size(180, 20)
        Me.RoughEnableCheck.TabIndex = 0
        Me.RoughEnableCheck.TabStop = False
        '
        'D3_UD_Stepover_R
        '
        Me.D3_UD_Stepover_R.AccessibleDescription = ""
        Me.D3_UD_Stepover_R.Auto = False
        Me.D3_UD_Stepover_R.BackColor = System.Drawing.Color.White
        Me.D3_UD_Stepover_R.ControlText = ""
        Me.D3_UD_Stepover_R.Custom_Format = ""
        Me.D3_UD_Stepover_R.Def = 80.0R
        Me.D3_UD_Stepover_R.Inc = -1.0R
        Me.D3_UD_Stepover_R.LayoutName = "X=2;Y=2"
        Me.D3_UD_Stepover_R.Location = New System.Drawing.Point(50, 20)
        Me.D3_UD_Stepover_R.Margin = New System.Windows.Forms.Padding(5)
        Me.D3_UD_Stepover_R.Max = 95.0R
        Me.D3_UD_Stepover_R.Min = 5.0R
        Me.D3_UD_Stepover_R.Name = "D3_UD_Stepover_R"
        Me.D3_UD_Stepover_R.OPS = ""
        Me.D3_UD_Stepover_R.Size = New System.Drawing.Size(80, 20)
        Me.D3_UD_Stepover_R.ToolTipText = "D3_UD_Stepover"
        Me.D3_UD_Stepover_R.Stellen = -1
        Me.D3_UD_Stepover_R.Steps = True
        Me.D3_UD_Stepover_R.DefaultSize = New System.Drawing.Size(80, 20)
        Me.D3_UD_Stepover_R.TabIndex = 4100
        Me.D3_UD_Stepover_R.TabStop = False
        Me.D3_UD_Stepover_R.Tag = ""
        Me.D3_UD_Stepover_R.Unit = Calleza.Unit2.Prozent
        '
        'D3_UD_Z_Down
        '
        Me.D3_UD_Z_Down.AccessibleDescription = ""
        Me.D3_UD_Z_Down.Auto = True
        Me.D3_UD_Z_Down.BackColor = System.Drawing.Color.White
        Me.D3_UD_Z_Down.ControlText = ""
        Me.D3_UD_Z_Down.Custom_Format = ""
        Me.D3_UD_Z_Down.Def = 0.0R
        Me.D3_UD_Z_Down.Inc = -1.0R
        Me.D3_UD_Z_Down.LayoutName = "X=2;Y=10"
        Me.D3_UD_Z_Down.Location = New System.Drawing.Point(50, 180)
        Me.D3_UD_Z_Down.Margin = New System.Windows.Forms.Padding(5)
        Me.D3_UD_Z_Down.Max = 1000.0R
        Me.D3_UD_Z_Down.Min = 0.0R
        Me.D3_UD_Z_Down.Name = "D3_UD_Z_Down"
        Me.D3_UD_Z_Down.OPS = ""
        Me.D3_UD_Z_Down.Size = New System.Drawing.Size(80, 20)
        Me.D3_UD_Z_Down.ToolTipText = "D3_UD_Z_Down"
        Me.D3_UD_Z_Down.Stellen = -1
        Me.D3_UD_Z_Down.Steps = True
        Me.D3_UD_Z_Down.DefaultSize = New System.Drawing.Size(80, 20)
        Me.D3_UD_Z_Down.TabIndex = 4111
        Me.D3_UD_Z_Down.TabStop = False
        Me.D3_UD_Z_Down.Tag = ""
        Me.D3_UD_Z_Down.Unit = Calleza.Unit2.Length
        '
        'D3_BTN_R_Y
        '
        Me.D3_BTN_R_Y.PictureSpec = "HT_Lines;90"
        Me.D3_BTN_R_Y.AccessibleDescription = ""
        Me.D3_BTN_R_Y.Align = Calleza.Alignment2.Center2
        Me.D3_BTN_R_Y.ControlText = "B;Diagonal90;R"
        Me.D3_BTN_R_Y.Font = New System.Drawing.Font("Segoe UI", 12.0!, System.Drawing.FontStyle.Regular, System.Drawing.GraphicsUnit.Pixel)
        Me.D3_BTN_R_Y.LayoutName = "X=2;Y=2"
        Me.D3_BTN_R_Y.Location = New System.Drawing.Point(40, 20)
        Me.D3_BTN_R_Y.Name = "D3_BTN_R_Y"
        Me.D3_BTN_R_Y.Size = New System.Drawing.Size(40, 40)
        Me.D3_BTN_R_Y.ToolTipText = "D3_BTN_90"
        Me.D3_BTN_R_Y.DefaultSize = New System.Drawing.Size(40, 40)
        Me.D3_BTN_R_Y.TabIndex = 0
        Me.D3_BTN_R_Y.TabStop = False
        Me.D3_BTN_R_Y.Tag = ""
        '
        'D3_BTN_F_Y
        '
        Me.D3_BTN_F_Y.PictureSpec = "HT_Lines;90"
        Me.D3_BTN_F_Y.AccessibleDescription = ""
        Me.D3_BTN_F_Y.Align = Calleza.Alignment2.Center2
        Me.D3_BTN_F_Y.ControlText = "B;Diagonal90;F"
        Me.D3_BTN_F_Y.Font = New System.Drawing.Font("Segoe UI", 12.0!, System.Drawing.FontStyle.Regular, System.Drawing.GraphicsUnit.Pixel)
        Me.D3_BTN_F_Y.LayoutName = "X=2;Y=2"
        Me.D3_BTN_F_Y.Location = New System.Drawing.Point(40, 20)
        Me.D3_BTN_F_Y.Name = "D3_BTN_F_Y"
        Me.D3_BTN_F_Y.Size = New System.Drawing.Size(40, 40)
        Me.D3_BTN_F_Y.ToolTipText = "D3_BTN_90"
        Me.D3_BTN_F_Y.DefaultSize = New System.Drawing.Size(40, 40)
        Me.D3_BTN_F_Y.TabIndex = 0
        Me.D3_BTN_F_Y.TabStop = False
        Me.D3_BTN_F_Y.Tag = ""
        '
        'D3_CHK_Strict
        '
        Me.D3_CHK_Strict.AccessibleDescription = ""
        Me.D3_CHK_Strict.AutoSize = True
        Me.D3_CHK_Strict.BackColor = System.Drawing.Color.White
        Me.D3_CHK_Strict.ControlText = ""
        Me.D3_CHK_Strict.DefaultValue = True
        Me.D3_CHK_Strict.Font = New System.Drawing.Font("Arial", 9.0!, System.Drawing.FontStyle.Bold, System.Drawing.GraphicsUnit.Point, CType(0, Byte))
        Me.D3_CHK_Strict.LayoutName = "X=1;Y=12;L=2"
        Me.D3_CHK_Strict.Location = New System.Drawing.Point(50, 220)
        Me.D3_CHK_Strict.Margin = New System.Windows.Forms.Padding(4)
        Me.D3_CHK_Strict.Name = "D3_CHK_Strict"
        Me.D3_CHK_Strict.Size = New System.Drawing.Size(80, 20)
        Me.D3_CHK_Strict.ToolTipText = "D3_CHK_Strict"
        Me.D3_CHK_Strict.DefaultSize = New System.Drawing.Size(80, 20)
        Me.D3_CHK_Strict.TabIndex = 0
        Me.D3_CHK_Strict.TabStop = False
        '
        'D3_UD_Precision
        '
        Me.D3_UD_Precision.AccessibleDescription = ""
        Me.D3_UD_Precision.Auto = False
        Me.D3_UD_Precision.BackColor = System.Drawing.Color.White
        Me.D3_UD_Precision.ControlText = ""
        Me.D3_UD_Precision.Custom_Format = ""
        Me.D3_UD_Precision.Def = 0.2R
        Me.D3_UD_Precision.Inc = 0.02R
        Me.D3_UD_Precision.LayoutName = "X=2;Y=11"
        Me.D3_UD_Precision.Location = New System.Drawing.Point(50, 200)
        Me.D3_UD_Precision.Margin = New System.Windows.Forms.Padding(5)
        Me.D3_UD_Precision.Max = 0.5R
        Me.D3_UD_Precision.Min = 0.01R
        Me.D3_UD_Precision.Name = "D3_UD_Precision"
        Me.D3_UD_Precision.OPS = ""
        Me.D3_UD_Precision.Size = New System.Drawing.Size(80, 20)
        Me.D3_UD_Precision.ToolTipText = "D3_UD_Precision"
        Me.D3_UD_Precision.Stellen = -1
        Me.D3_UD_Precision.Steps = False
        Me.D3_UD_Precision.DefaultSize = New System.Drawing.Size(80, 20)
        Me.D3_UD_Precision.TabIndex = 4112
        Me.D3_UD_Precision.TabStop = False
        Me.D3_UD_Precision.Tag = ""
        Me.D3_UD_Precision.Unit = Calleza.Unit2.Length
        '
        'D3_UD_Border
        '
        Me.D3_UD_Border.AccessibleDescription = ""
        Me.D3_UD_Border.Auto = False
        Me.D3_UD_Border.BackColor = System.Drawing.Color.White
        Me.D3_UD_Border.ControlText = "Border"
        Me.D3_UD_Border.Custom_Format = ""
        Me.D3_UD_Border.Def = 0.0R
        Me.D3_UD_Border.Inc = -1.0R
        Me.D3_UD_Border.LayoutName = "X=2;Y=2"
        Me.D3_UD_Border.Location = New System.Drawing.Point(50, 20)
        Me.D3_UD_Border.Margin = New System.Windows.Forms.Padding(5)
        Me.D3_UD_Border.Max = 100.0R
        Me.D3_UD_Border.Min = -100.0R
        Me.D3_UD_Border.Name = "D3_UD_Border"
        Me.D3_UD_Border.OPS = ""
        Me.D3_UD_Border.Size = New System.Drawing.Size(80, 20)
        Me.D3_UD_Border.ToolTipText = "D3_UD_Border"
        Me.D3_UD_Border.Stellen = -1
        Me.D3_UD_Border.Steps = True
        Me.D3_UD_Border.DefaultSize = New System.Drawing.Size(80, 20)
        Me.D3_UD_Border.TabIndex = 4104
        Me.D3_UD_Border.TabStop = False
        Me.D3_UD_Border.Tag = ""
        Me.D3_UD_Border.Unit = Calleza.Unit2.Length
        '
        'D3_BTN_Prog
        '
        Me.D3_BTN_Prog.PictureSpec = "img_arrow"
        Me.D3_BTN_Prog.AccessibleDescription = ""
        Me.D3_BTN_Prog.Align = Calleza.Alignment2.Center2
        Me.D3_BTN_Prog.ControlText = "Prog"
        Me.D3_BTN_Prog.Font = New System.Drawing.Font("Segoe UI", 12.0!, System.Drawing.FontStyle.Regular, System.Drawing.GraphicsUnit.Pixel)
        Me.D3_BTN_Prog.LayoutName = "X=1;Y=6;L=12"
        Me.D3_BTN_Prog.Location = New System.Drawing.Point(120, 126)
        Me.D3_BTN_Prog.Name = "D3_BTN_Prog"
        Me.D3_BTN_Prog.Size = New System.Drawing.Size(200, 40)
        Me.D3_BTN_Prog.ToolTipText = "D3_BTN_Prog"
        Me.D3_BTN_Prog.DefaultSize = New System.Drawing.Size(200, 40)
        Me.D3_BTN_Prog.TabIndex = 0
        Me.D3_BTN_Prog.TabStop = False
        Me.D3_BTN_Prog.Tag = ""
        '
        'FinishToolList
        '
        Me.FinishToolList.AccessibleDescription = ""
        Me.FinishToolList.BackColor = System.Drawing.Color.White
        Me.FinishToolList.ControlText = "T_F"
        Me.FinishToolList.Font = New System.Drawing.Font("Segoe UI", 12.0!, System.Drawing.FontStyle.Regular, System.Drawing.GraphicsUnit.Pixel)
        Me.FinishToolList.Items = ""
        Me.FinishToolList.LayoutName = "X=2;Y=1"
        Me.FinishToolList.Location = New System.Drawing.Point(50, 0)
        Me.FinishToolList.Name = "D3_LST_T_F"
        Me.FinishToolList.Size = New System.Drawing.Size(80, 20)
        Me.FinishToolList.ToolTipText = "D3_LST_T"
        Me.FinishToolList.DefaultSize = New System.Drawing.Size(80, 20)
        Me.FinishToolList.TabIndex = 0
        Me.FinishToolList.TabStop = False
        Me.FinishToolList.Tag = ""
        Me.FinishToolList.DropType = Calleza.DataDialogType.Tools
        '
        'RoughToolList
        '
        Me.RoughToolList.AccessibleDescription = ""
        Me.RoughToolList.BackColor = System.Drawing.Color.White
        Me.RoughToolList.ControlText = "T_R"
        Me.RoughToolList.Font = New System.Drawing.Font("Segoe UI", 12.0!, System.Drawing.FontStyle.Regular, System.Drawing.GraphicsUnit.Pixel)
        Me.RoughToolList.Items = ""
        Me.RoughToolList.LayoutName = "X=2;Y=1"
        Me.RoughToolList.Location = New System.Drawing.Point(50, 0)
        Me.RoughToolList.Name = "D3_LST_T_R"
        Me.RoughToolList.Size = New System.Drawing.Size(80, 20)
        Me.RoughToolList.ToolTipText = "D3_LST_T"
        Me.RoughToolList.DefaultSize = New System.Drawing.Size(80, 20)
        Me.RoughToolList.TabIndex = 0
        Me.RoughToolList.TabStop = False
        Me.RoughToolList.Tag = ""
        Me.RoughToolList.DropType = Calleza.DataDialogType.Tools
        '
        'RoughButtonPanel
        '
        Me.RoughButtonPanel.Controls.Add(Me.D3_BTN_R_XY_135)
        Me.RoughButtonPanel.Controls.Add(Me.D3_BTN_R_XY_45)
        Me.RoughButtonPanel.Controls.Add(Me.RoughEnableCheck)
        Me.RoughButtonPanel.Controls.Add(Me.D3_BTN_R_X)
        Me.RoughButtonPanel.Controls.Add(Me.D3_BTN_R_Y)
        Me.RoughButtonPanel.Controls.Add(Me.D3_BTN_R_Z)
        Me.RoughButtonPanel.LayoutName = ""
        Me.RoughButtonPanel.Location = New System.Drawing.Point(0, 0)
        Me.RoughButtonPanel.Name = "D3_PNL1A"
        Me.RoughButtonPanel.Size = New System.Drawing.Size(200, 60)
        Me.RoughButtonPanel.TabIndex = 1
        '
        'D3_BTN_R_XY_135
        '
        Me.D3_BTN_R_XY_135.PictureSpec = "HT_Lines_XY;90"
        Me.D3_BTN_R_XY_135.AccessibleDescription = ""
        Me.D3_BTN_R_XY_135.Align = Calleza.Alignment2.Center2
        Me.D3_BTN_R_XY_135.ControlText = "B;Diagonal135;R"
        Me.D3_BTN_R_XY_135.Font = New System.Drawing.Font("Segoe UI", 12.0!, System.Drawing.FontStyle.Regular, System.Drawing.GraphicsUnit.Pixel)
        Me.D3_BTN_R_XY_135.LayoutName = "X=4;Y=2"
        Me.D3_BTN_R_XY_135.Location = New System.Drawing.Point(120, 20)
        Me.D3_BTN_R_XY_135.Name = "D3_BTN_R_XY_135"
        Me.D3_BTN_R_XY_135.Size = New System.Drawing.Size(40, 40)
        Me.D3_BTN_R_XY_135.ToolTipText = "D3_BTN_-45"
        Me.D3_BTN_R_XY_135.DefaultSize = New System.Drawing.Size(40, 40)
        Me.D3_BTN_R_XY_135.TabIndex = 6
        Me.D3_BTN_R_XY_135.TabStop = False
        Me.D3_BTN_R_XY_135.Tag = ""
        '
        'D3_BTN_R_XY_45
        '
        Me.D3_BTN_R_XY_45.PictureSpec = "HT_Lines_XY"
        Me.D3_BTN_R_XY_45.AccessibleDescription = ""
        Me.D3_BTN_R_XY_45.Align = Calleza.Alignment2.Center2
        Me.D3_BTN_R_XY_45.ControlText = "B;Diagonal45;R"
        Me.D3_BTN_R_XY_45.Font = New System.Drawing.Font("Segoe UI", 12.0!, System.Drawing.FontStyle.Regular, System.Drawing.GraphicsUnit.Pixel)
        Me.D3_BTN_R_XY_45.LayoutName = "X=3;Y=2"
        Me.D3_BTN_R_XY_45.Location = New System.Drawing.Point(80, 20)
        Me.D3_BTN_R_XY_45.Name = "D3_BTN_R_XY_45"
        Me.D3_BTN_R_XY_45.Size = New System.Drawing.Size(40, 40)
        Me.D3_BTN_R_XY_45.ToolTipText = "D3_BTN_45"
        Me.D3_BTN_R_XY_45.DefaultSize = New System.Drawing.Size(40, 40)
        Me.D3_BTN_R_XY_45.TabIndex = 5
        Me.D3_BTN_R_XY_45.TabStop = False
        Me.D3_BTN_R_XY_45.Tag = ""
        '
        'D3_BTN_F_XY_135
        '
        Me.D3_BTN_F_XY_135.PictureSpec = "HT_Lines_XY;90"
        Me.D3_BTN_F_XY_135.AccessibleDescription = ""
        Me.D3_BTN_F_XY_135.Align = Calleza.Alignment2.Center2
        Me.D3_BTN_F_XY_135.ControlText = "B;Diagonal135;F"
        Me.D3_BTN_F_XY_135.Font = New System.Drawing.Font("Segoe UI", 12.0!, System.Drawing.FontStyle.Regular, System.Drawing.GraphicsUnit.Pixel)
        Me.D3_BTN_F_XY_135.LayoutName = "X=4;Y=2"
        Me.D3_BTN_F_XY_135.Location = New System.Drawing.Point(120, 20)
        Me.D3_BTN_F_XY_135.Name = "D3_BTN_F_XY_135"
        Me.D3_BTN_F_XY_135.Size = New System.Drawing.Size(40, 40)
        Me.D3_BTN_F_XY_135.ToolTipText = "D3_BTN_-45"
        Me.D3_BTN_F_XY_135.DefaultSize = New System.Drawing.Size(40, 40)
        Me.D3_BTN_F_XY_135.TabIndex = 3
        Me.D3_BTN_F_XY_135.TabStop = False
        Me.D3_BTN_F_XY_135.Tag = ""
        '
        'D3_BTN_F_XY_45
        '
        Me.D3_BTN_F_XY_45.PictureSpec = "HT_Lines_XY"
        Me.D3_BTN_F_XY_45.AccessibleDescription = ""
        Me.D3_BTN_F_XY_45.Align = Calleza.Alignment2.Center2
        Me.D3_BTN_F_XY_45.ControlText = "B;Diagonal45;F"
        Me.D3_BTN_F_XY_45.Font = New System.Drawing.Font("Segoe UI", 12.0!, System.Drawing.FontStyle.Regular, System.Drawing.GraphicsUnit.Pixel)
        Me.D3_BTN_F_XY_45.LayoutName = "X=3;Y=2"
        Me.D3_BTN_F_XY_45.Location = New System.Drawing.Point(80, 20)
        Me.D3_BTN_F_XY_45.Name = "D3_BTN_F_XY_45"
        Me.D3_BTN_F_XY_45.Size = New System.Drawing.Size(40, 40)
        Me.D3_BTN_F_XY_45.ToolTipText = "D3_BTN_45"
        Me.D3_BTN_F_XY_45.DefaultSize = New System.Drawing.Size(40, 40)
        Me.D3_BTN_F_XY_45.TabIndex = 7
        Me.D3_BTN_F_XY_45.TabStop = False
        Me.D3_BTN_F_XY_45.Tag = ""
        '
        'D3_LBL_Zugabe_R
        '
        Me.D3_LBL_Zugabe_R.ControlText = ""
        Me.D3_LBL_Zugabe_R.Font = New System.Drawing.Font("Segoe UI", 12.0!, System.Drawing.FontStyle.Regular, System.Drawing.GraphicsUnit.Pixel)
        Me.D3_LBL_Zugabe_R.LayoutName = "X=1;Y=3"
        Me.D3_LBL_Zugabe_R.Location = New System.Drawing.Point(0, 40)
        Me.D3_LBL_Zugabe_R.Name = "D3_LBL_Zugabe_R"
        Me.D3_LBL_Zugabe_R.Size = New System.Drawing.Size(50, 20)
        Me.D3_LBL_Zugabe_R.ToolTipText = "D3_UD_Zugabe"
        Me.D3_LBL_Zugabe_R.DefaultSize = New System.Drawing.Size(50, 20)
        Me.D3_LBL_Zugabe_R.TabIndex = 0
        Me.D3_LBL_Zugabe_R.Tag = ""
        Me.D3_LBL_Zugabe_R.Text = "Aufmaß:"
        Me.D3_LBL_Zugabe_R.TextAlign = System.Drawing.ContentAlignment.TopRight
        '
        'D3_LBL_Stepover_R
        '
        Me.D3_LBL_Stepover_R.ControlText = ""
        Me.D3_LBL_Stepover_R.Font = New System.Drawing.Font("Segoe UI", 12.0!, System.Drawing.FontStyle.Regular, System.Drawing.GraphicsUnit.Pixel)
        Me.D3_LBL_Stepover_R.LayoutName = "X=1;Y=2"
        Me.D3_LBL_Stepover_R.Location = New System.Drawing.Point(0, 20)
        Me.D3_LBL_Stepover_R.Name = "D3_LBL_Stepover_R"
        Me.D3_LBL_Stepover_R.Size = New System.Drawing.Size(50, 20)
        Me.D3_LBL_Stepover_R.ToolTipText = "D3_UD_Stepover"
        Me.D3_LBL_Stepover_R.DefaultSize = New System.Drawing.Size(50, 20)
        Me.D3_LBL_Stepover_R.TabIndex = 0
        Me.D3_LBL_Stepover_R.Tag = ""
        Me.D3_LBL_Stepover_R.Text = "Zustellung:"
        Me.D3_LBL_Stepover_R.TextAlign = System.Drawing.ContentAlignment.TopRight
        '
        'RoughToolLabel
        '
        Me.RoughToolLabel.ControlText = ""
        Me.RoughToolLabel.Font = New System.Drawing.Font("Segoe UI", 12.0!, System.Drawing.FontStyle.Regular, System.Drawing.GraphicsUnit.Pixel)
        Me.RoughToolLabel.LayoutName = "X=1;Y=1"
        Me.RoughToolLabel.Location = New System.Drawing.Point(0, 0)
        Me.RoughToolLabel.Name = "D3_LBL_T_R"
        Me.RoughToolLabel.Size = New System.Drawing.Size(50, 20)
        Me.RoughToolLabel.ToolTipText = "D3_LST_T"
        Me.RoughToolLabel.DefaultSize = New System.Drawing.Size(50, 20)
        Me.RoughToolLabel.TabIndex = 0
        Me.RoughToolLabel.Tag = ""
        Me.RoughToolLabel.Text = "Werkzeug:"
        Me.RoughToolLabel.TextAlign = System.Drawing.ContentAlignment.TopRight
        '
        'D3_LBL_Precision
        '
        Me.D3_LBL_Precision.ControlText = ""
        Me.D3_LBL_Precision.Font = New System.Drawing.Font("Segoe UI", 12.0!, System.Drawing.FontStyle.Regular, System.Drawing.GraphicsUnit.Pixel)
        Me.D3_LBL_Precision.LayoutName = "X=1;Y=11"
        Me.D3_LBL_Precision.Location = New System.Drawing.Point(0, 200)
        Me.D3_LBL_Precision.Name = "D3_LBL_Precision"
        Me.D3_LBL_Precision.Size = New System.Drawing.Size(50, 20)
        Me.D3_LBL_Precision.ToolTipText = "D3_UD_Precision"
        Me.D3_LBL_Precision.DefaultSize = New System.Drawing.Size(50, 20)
        Me.D3_LBL_Precision.TabIndex = 0
        Me.D3_LBL_Precision.Tag = ""
        Me.D3_LBL_Precision.Text = "Berechnungspräzision:"
        Me.D3_LBL_Precision.TextAlign = System.Drawing.ContentAlignment.TopRight
        '
        'D3_LBL_Z_Down
        '
        Me.D3_LBL_Z_Down.ControlText = ""
        Me.D3_LBL_Z_Down.Font = New System.Drawing.Font("Segoe UI", 12.0!, System.Drawing.FontStyle.Regular, System.Drawing.GraphicsUnit.Pixel)
        Me.D3_LBL_Z_Down.LayoutName = "X=1;Y=10"
        Me.D3_LBL_Z_Down.Location = New System.Drawing.Point(0, 180)
        Me.D3_LBL_Z_Down.Name = "D3_LBL_Z_Down"
        Me.D3_LBL_Z_Down.Size = New System.Drawing.Size(50, 20)
        Me.D3_LBL_Z_Down.ToolTipText = "D3_UD_Z_Down"
        Me.D3_LBL_Z_Down.DefaultSize = New System.Drawing.Size(50, 20)
        Me.D3_LBL_Z_Down.TabIndex = 0
        Me.D3_LBL_Z_Down.Tag = ""
        Me.D3_LBL_Z_Down.Text = "Nach unten verschieben:"
        Me.D3_LBL_Z_Down.TextAlign = System.Drawing.ContentAlignment.TopRight
        '
        'D3_LBL_Z_Limit
        '
        Me.D3_LBL_Z_Limit.ControlText = ""
        Me.D3_LBL_Z_Limit.Font = New System.Drawing.Font("Segoe UI", 12.0!, System.Drawing.FontStyle.Regular, System.Drawing.GraphicsUnit.Pixel)
        Me.D3_LBL_Z_Limit.LayoutName = "X=1;Y=3"
        Me.D3_LBL_Z_Limit.Location = New System.Drawing.Point(0, 40)
        Me.D3_LBL_Z_Limit.Name = "D3_LBL_Z_Limit"
        Me.D3_LBL_Z_Limit.Size = New System.Drawing.Size(50, 20)
        Me.D3_LBL_Z_Limit.ToolTipText = "D3_UD_Z_Limit"
        Me.D3_LBL_Z_Limit.DefaultSize = New System.Drawing.Size(50, 20)
        Me.D3_LBL_Z_Limit.TabIndex = 0
        Me.D3_LBL_Z_Limit.Tag = ""
        Me.D3_LBL_Z_Limit.Text = "Tiefenlimit:"
        Me.D3_LBL_Z_Limit.TextAlign = System.Drawing.ContentAlignment.TopRight
        '
        'BlockPanel
        '
        Me.BlockPanel.Controls.Add(Me.D3_BTN_Back)
        Me.BlockPanel.Controls.Add(Me.D3_LST_Arbeitsbereich)
        Me.BlockPanel.Controls.Add(Me.D3_LBL_Arbeitsbereich)
        Me.BlockPanel.Controls.Add(Me.D3_LBL_Border)
        Me.BlockPanel.Controls.Add(Me.D3_UD_Border)
        Me.BlockPanel.Controls.Add(Me.D3_LBL_Block_X)
        Me.BlockPanel.Controls.Add(Me.D3_CHK_Beidseitig)
        Me.BlockPanel.Controls.Add(Me.D3_UD_Precision)
        Me.BlockPanel.Controls.Add(Me.D3_UD_Tab_T)
        Me.BlockPanel.Controls.Add(Me.D3_LBL_Block_Y)
        Me.BlockPanel.Controls.Add(Me.D3_LBL_Z_Down)
        Me.BlockPanel.Controls.Add(Me.D3_UD_Block_X)
        Me.BlockPanel.Controls.Add(Me.D3_UD_Z_Down)
        Me.BlockPanel.Controls.Add(Me.D3_LBL_Precision)
        Me.BlockPanel.Controls.Add(Me.D3_LBL_Tab_T)
        Me.BlockPanel.Controls.Add(Me.D3_UD_Block_Y)
        Me.BlockPanel.Controls.Add(Me.D3_UD_Tab_L)
        Me.BlockPanel.Controls.Add(Me.D3_LBL_Block_Z)
        Me.BlockPanel.Controls.Add(Me.D3_UD_Z_Limit)
        Me.BlockPanel.Controls.Add(Me.D3_CHK_Strict)
        Me.BlockPanel.Controls.Add(Me.D3_LBL_Z_Limit)
        Me.BlockPanel.Controls.Add(Me.D3_UD_Block_Z)
        Me.BlockPanel.Controls.Add(Me.D3_LBL_Tab_L)
        Me.BlockPanel.LayoutName = ""
        Me.BlockPanel.Location = New System.Drawing.Point(400, 0)
        Me.BlockPanel.Name = "D3_PNL3"
        Me.BlockPanel.Size = New System.Drawing.Size(130, 279)
        Me.BlockPanel.TabIndex = 0
        '
        'D3_BTN_Back
        '
        Me.D3_BTN_Back.PictureSpec = "img_arrow;180"
        Me.D3_BTN_Back.AccessibleDescription = ""
        Me.D3_BTN_Back.Align = Calleza.Alignment2.Center2
        Me.D3_BTN_Back.ControlText = "Back"
        Me.D3_BTN_Back.Font = New System.Drawing.Font("Segoe UI", 12.0!, System.Drawing.FontStyle.Regular, System.Drawing.GraphicsUnit.Pixel)
        Me.D3_BTN_Back.LayoutName = "X=2;Y=13"
        Me.D3_BTN_Back.Location = New System.Drawing.Point(0, 240)
        Me.D3_BTN_Back.Name = "D3_BTN_Back"
        Me.D3_BTN_Back.Size = New System.Drawing.Size(130, 40)
        Me.D3_BTN_Back.ToolTipText = "D3_BTN_Back"
        Me.D3_BTN_Back.DefaultSize = New System.Drawing.Size(130, 40)
        Me.D3_BTN_Back.TabIndex = 15
        Me.D3_BTN_Back.TabStop = False
        Me.D3_BTN_Back.Tag = ""
        '
        'D3_LST_Arbeitsbereich
        '
        Me.D3_LST_Arbeitsbereich.AccessibleDescription = ""
        Me.D3_LST_Arbeitsbereich.BackColor = System.Drawing.Color.White
        Me.D3_LST_Arbeitsbereich.ControlText = "A"
        Me.D3_LST_Arbeitsbereich.Font = New System.Drawing.Font("Segoe UI", 12.0!, System.Drawing.FontStyle.Regular, System.Drawing.GraphicsUnit.Pixel)
        Me.D3_LST_Arbeitsbereich.Items = "AB_Rect;AB_Shape;AB_Mask"
        Me.D3_LST_Arbeitsbereich.LayoutName = "X=2;Y=1"
        Me.D3_LST_Arbeitsbereich.Location = New System.Drawing.Point(50, 0)
        Me.D3_LST_Arbeitsbereich.Name = "D3_LST_Arbeitsbereich"
        Me.D3_LST_Arbeitsbereich.Size = New System.Drawing.Size(80, 20)
        Me.D3_LST_Arbeitsbereich.ToolTipText = "D3_LST_Arbeitsbereich"
        Me.D3_LST_Arbeitsbereich.DefaultSize = New System.Drawing.Size(80, 20)
        Me.D3_LST_Arbeitsbereich.TabIndex = 1
        Me.D3_LST_Arbeitsbereich.TabStop = False
        Me.D3_LST_Arbeitsbereich.Tag = ""
        Me.D3_LST_Arbeitsbereich.DropType = Calleza.DataDialogType.Presets
        '
        'D3_LBL_Arbeitsbereich
        '
        Me.D3_LBL_Arbeitsbereich.ControlText = ""
        Me.D3_LBL_Arbeitsbereich.Font = New System.Drawing.Font("Segoe UI", 12.0!, System.Drawing.FontStyle.Regular, System.Drawing.GraphicsUnit.Pixel)
        Me.D3_LBL_Arbeitsbereich.LayoutName = "X=1;Y=1"
        Me.D3_LBL_Arbeitsbereich.Location = New System.Drawing.Point(0, 0)
        Me.D3_LBL_Arbeitsbereich.Name = "D3_LBL_Arbeitsbereich"
        Me.D3_LBL_Arbeitsbereich.Size = New System.Drawing.Size(50, 20)
        Me.D3_LBL_Arbeitsbereich.ToolTipText = "D3_LST_Arbeitsbereich"
        Me.D3_LBL_Arbeitsbereich.DefaultSize = New System.Drawing.Size(50, 20)
        Me.D3_LBL_Arbeitsbereich.TabIndex = 0
        Me.D3_LBL_Arbeitsbereich.Tag = ""
        Me.D3_LBL_Arbeitsbereich.Text = "Arbeitsbereich:"
        Me.D3_LBL_Arbeitsbereich.TextAlign = System.Drawing.ContentAlignment.TopRight
        '
        'D3_LBL_Border
        '
        Me.D3_LBL_Border.ControlText = ""
        Me.D3_LBL_Border.Font = New System.Drawing.Font("Segoe UI", 12.0!, System.Drawing.FontStyle.Regular, System.Drawing.GraphicsUnit.Pixel)
        Me.D3_LBL_Border.LayoutName = "X=1;Y=2"
        Me.D3_LBL_Border.Location = New System.Drawing.Point(0, 20)
        Me.D3_LBL_Border.Name = "D3_LBL_Border"
        Me.D3_LBL_Border.Size = New System.Drawing.Size(50, 20)
        Me.D3_LBL_Border.ToolTipText = "D3_UD_Border"
        Me.D3_LBL_Border.DefaultSize = New System.Drawing.Size(50, 20)
        Me.D3_LBL_Border.TabIndex = 0
        Me.D3_LBL_Border.Tag = ""
        Me.D3_LBL_Border.Text = "Rand:"
        Me.D3_LBL_Border.TextAlign = System.Drawing.ContentAlignment.TopRight
        '
        'D3_LBL_Block_X
        '
        Me.D3_LBL_Block_X.ControlText = ""
        Me.D3_LBL_Block_X.Font = New System.Drawing.Font("Segoe UI", 12.0!, System.Drawing.FontStyle.Regular, System.Drawing.GraphicsUnit.Pixel)
        Me.D3_LBL_Block_X.LayoutName = "X=1;Y=5"
        Me.D3_LBL_Block_X.Location = New System.Drawing.Point(0, 80)
        Me.D3_LBL_Block_X.Name = "D3_LBL_Block_X"
        Me.D3_LBL_Block_X.Size = New System.Drawing.Size(50, 20)
        Me.D3_LBL_Block_X.ToolTipText = "D3_UD_Block_X"
        Me.D3_LBL_Block_X.DefaultSize = New System.Drawing.Size(50, 20)
        Me.D3_LBL_Block_X.TabIndex = 0
        Me.D3_LBL_Block_X.Tag = ""
        Me.D3_LBL_Block_X.Text = "Rohmaterial Breite:"
        Me.D3_LBL_Block_X.TextAlign = System.Drawing.ContentAlignment.TopRight
        '
        'D3_CHK_Beidseitig
        '
        Me.D3_CHK_Beidseitig.AutoSize = True
        Me.D3_CHK_Beidseitig.BackColor = System.Drawing.Color.White
        Me.D3_CHK_Beidseitig.ControlText = ""
        Me.D3_CHK_Beidseitig.DefaultValue = True
        Me.D3_CHK_Beidseitig.Font = New System.Drawing.Font("Arial", 11.25!, System.Drawing.FontStyle.Bold)
        Me.D3_CHK_Beidseitig.LayoutName = "X=1;Y=4;L=2"
        Me.D3_CHK_Beidseitig.Location = New System.Drawing.Point(50, 60)
        Me.D3_CHK_Beidseitig.Margin = New System.Windows.Forms.Padding(4)
        Me.D3_CHK_Beidseitig.Name = "D3_CHK_Beidseitig"
        Me.D3_CHK_Beidseitig.Size = New System.Drawing.Size(80, 20)
        Me.D3_CHK_Beidseitig.ToolTipText = "D3_CHK_Beidseitig"
        Me.D3_CHK_Beidseitig.DefaultSize = New System.Drawing.Size(80, 20)
        Me.D3_CHK_Beidseitig.TabIndex = 8
        Me.D3_CHK_Beidseitig.TabStop = False
        '
        'D3_UD_Tab_T
        '
        Me.D3_UD_Tab_T.Auto = False
        Me.D3_UD_Tab_T.BackColor = System.Drawing.Color.White
        Me.D3_UD_Tab_T.ControlText = ""
        Me.D3_UD_Tab_T.Custom_Format = ""
        Me.D3_UD_Tab_T.Def = 2.0R
        Me.D3_UD_Tab_T.Inc = -1.0R
        Me.D3_UD_Tab_T.LayoutName = "X=2;Y=9"
        Me.D3_UD_Tab_T.Location = New System.Drawing.Point(50, 160)
        Me.D3_UD_Tab_T.Margin = New System.Windows.Forms.Padding(5)
        Me.D3_UD_Tab_T.Max = 100.0R
        Me.D3_UD_Tab_T.Min = 0.1R
        Me.D3_UD_Tab_T.Name = "D3_UD_Tab_T"
        Me.D3_UD_Tab_T.OPS = ""
        Me.D3_UD_Tab_T.Size = New System.Drawing.Size(80, 20)
        Me.D3_UD_Tab_T.ToolTipText = "D3_UD_Tab_T"
        Me.D3_UD_Tab_T.Stellen = -1
        Me.D3_UD_Tab_T.Steps = True
        Me.D3_UD_Tab_T.DefaultSize = New System.Drawing.Size(80, 20)
        Me.D3_UD_Tab_T.TabIndex = 4110
        Me.D3_UD_Tab_T.TabStop = False
        Me.D3_UD_Tab_T.Tag = ""
        Me.D3_UD_Tab_T.Unit = Calleza.Unit2.Length
        '
        'D3_LBL_Block_Y
        '
        Me.D3_LBL_Block_Y.ControlText = ""
        Me.D3_LBL_Block_Y.Font = New System.Drawing.Font("Segoe UI", 12.0!, System.Drawing.FontStyle.Regular, System.Drawing.GraphicsUnit.Pixel)
        Me.D3_LBL_Block_Y.LayoutName = "X=1;Y=6"
        Me.D3_LBL_Block_Y.Location = New System.Drawing.Point(0, 100)
        Me.D3_LBL_Block_Y.Name = "D3_LBL_Block_Y"
        Me.D3_LBL_Block_Y.Size = New System.Drawing.Size(50, 20)
        Me.D3_LBL_Block_Y.ToolTipText = "D3_UD_Block_Y"
        Me.D3_LBL_Block_Y.DefaultSize = New System.Drawing.Size(50, 20)
        Me.D3_LBL_Block_Y.TabIndex = 0
        Me.D3_LBL_Block_Y.Tag = ""
        Me.D3_LBL_Block_Y.Text = "Rohmaterial Länge:"
        Me.D3_LBL_Block_Y.TextAlign = System.Drawing.ContentAlignment.TopRight
        '
        'D3_UD_Block_X
        '
        Me.D3_UD_Block_X.Auto = False
        Me.D3_UD_Block_X.BackColor = System.Drawing.Color.White
        Me.D3_UD_Block_X.ControlText = "Block"
        Me.D3_UD_Block_X.Custom_Format = ""
        Me.D3_UD_Block_X.Def = 0.0R
        Me.D3_UD_Block_X.Inc = -1.0R
        Me.D3_UD_Block_X.LayoutName = "X=2;Y=5"
        Me.D3_UD_Block_X.Location = New System.Drawing.Point(50, 80)
        Me.D3_UD_Block_X.Margin = New System.Windows.Forms.Padding(5)
        Me.D3_UD_Block_X.Max = 5000.0R
        Me.D3_UD_Block_X.Min = 0.1R
        Me.D3_UD_Block_X.Name = "D3_UD_Block_X"
        Me.D3_UD_Block_X.OPS = ""
        Me.D3_UD_Block_X.Size = New System.Drawing.Size(80, 20)
        Me.D3_UD_Block_X.ToolTipText = "D3_UD_Block_X"
        Me.D3_UD_Block_X.Stellen = -1
        Me.D3_UD_Block_X.Steps = True
        Me.D3_UD_Block_X.DefaultSize = New System.Drawing.Size(80, 20)
        Me.D3_UD_Block_X.TabIndex = 4106
        Me.D3_UD_Block_X.TabStop = False
        Me.D3_UD_Block_X.Tag = ""
        Me.D3_UD_Block_X.Unit = Calleza.Unit2.Length
        '
        'D3_LBL_Tab_T
        '
        Me.D3_LBL_Tab_T.ControlText = ""
        Me.D3_LBL_Tab_T.Font = New System.Drawing.Font("Segoe UI", 12.0!, System.Drawing.FontStyle.Regular, System.Drawing.GraphicsUnit.Pixel)
        Me.D3_LBL_Tab_T.LayoutName = "X=1;Y=9"
        Me.D3_LBL_Tab_T.Location = New System.Drawing.Point(0, 160)
        Me.D3_LBL_Tab_T.Name = "D3_LBL_Tab_T"
        Me.D3_LBL_Tab_T.Size = New System.Drawing.Size(50, 20)
        Me.D3_LBL_Tab_T.ToolTipText = "D3_UD_Tab_T"
        Me.D3_LBL_Tab_T.DefaultSize = New System.Drawing.Size(50, 20)
        Me.D3_LBL_Tab_T.TabIndex = 0
        Me.D3_LBL_Tab_T.Tag = ""
        Me.D3_LBL_Tab_T.Text = "Anbindungsdicke:"
        Me.D3_LBL_Tab_T.TextAlign = System.Drawing.ContentAlignment.TopRight
        '
        'D3_UD_Block_Y
        '
        Me.D3_UD_Block_Y.Auto = False
        Me.D3_UD_Block_Y.BackColor = System.Drawing.Color.White
        Me.D3_UD_Block_Y.ControlText = "Block"
        Me.D3_UD_Block_Y.Custom_Format = ""
        Me.D3_UD_Block_Y.Def = 0.0R
        Me.D3_UD_Block_Y.Inc = -1.0R
        Me.D3_UD_Block_Y.LayoutName = "X=2;Y=6"
        Me.D3_UD_Block_Y.Location = New System.Drawing.Point(50, 100)
        Me.D3_UD_Block_Y.Margin = New System.Windows.Forms.Padding(5)
        Me.D3_UD_Block_Y.Max = 5000.0R
        Me.D3_UD_Block_Y.Min = 0.1R
        Me.D3_UD_Block_Y.Name = "D3_UD_Block_Y"
        Me.D3_UD_Block_Y.OPS = ""
        Me.D3_UD_Block_Y.Size = New System.Drawing.Size(80, 20)
        Me.D3_UD_Block_Y.ToolTipText = "D3_UD_Block_Y"
        Me.D3_UD_Block_Y.Stellen = -1
        Me.D3_UD_Block_Y.Steps = True
        Me.D3_UD_Block_Y.DefaultSize = New System.Drawing.Size(80, 20)
        Me.D3_UD_Block_Y.TabIndex = 4107
        Me.D3_UD_Block_Y.TabStop = False
        Me.D3_UD_Block_Y.Tag = ""
        Me.D3_UD_Block_Y.Unit = Calleza.Unit2.Length
        '
        'D3_UD_Tab_L
        '
        Me.D3_UD_Tab_L.Auto = False
        Me.D3_UD_Tab_L.BackColor = System.Drawing.Color.White
        Me.D3_UD_Tab_L.ControlText = "Tab"
        Me.D3_UD_Tab_L.Custom_Format = ""
        Me.D3_UD_Tab_L.Def = 5.0R
        Me.D3_UD_Tab_L.Inc = -1.0R
        Me.D3_UD_Tab_L.LayoutName = "X=2;Y=8"
        Me.D3_UD_Tab_L.Location = New System.Drawing.Point(50, 140)
        Me.D3_UD_Tab_L.Margin = New System.Windows.Forms.Padding(5)
        Me.D3_UD_Tab_L.Max = 100.0R
        Me.D3_UD_Tab_L.Min = 0.1R
        Me.D3_UD_Tab_L.Name = "D3_UD_Tab_L"
        Me.D3_UD_Tab_L.OPS = ""
        Me.D3_UD_Tab_L.Size = New System.Drawing.Size(80, 20)
        Me.D3_UD_Tab_L.ToolTipText = "D3_UD_Tab_L"
        Me.D3_UD_Tab_L.Stellen = -1
        Me.D3_UD_Tab_L.Steps = True
        Me.D3_UD_Tab_L.DefaultSize = New System.Drawing.Size(80, 20)
        Me.D3_UD_Tab_L.TabIndex = 4109
        Me.D3_UD_Tab_L.TabStop = False
        Me.D3_UD_Tab_L.Tag = ""
        Me.D3_UD_Tab_L.Unit = Calleza.Unit2.Length
        '
        'D3_LBL_Block_Z
        '
        Me.D3_LBL_Block_Z.ControlText = ""
        Me.D3_LBL_Block_Z.Font = New System.Drawing.Font("Segoe UI", 12.0!, System.Drawing.FontStyle.Regular, System.Drawing.GraphicsUnit.Pixel)
        Me.D3_LBL_Block_Z.LayoutName = "X=1;Y=7"
        Me.D3_LBL_Block_Z.Location = New System.Drawing.Point(0, 120)
        Me.D3_LBL_Block_Z.Name = "D3_LBL_Block_Z"
        Me.D3_LBL_Block_Z.Size = New System.Drawing.Size(50, 20)
        Me.D3_LBL_Block_Z.ToolTipText = "D3_UD_Block_Z"
        Me.D3_LBL_Block_Z.DefaultSize = New System.Drawing.Size(50, 20)
        Me.D3_LBL_Block_Z.TabIndex = 0
        Me.D3_LBL_Block_Z.Tag = ""
        Me.D3_LBL_Block_Z.Text = "Rohmaterial Höhe:"
        Me.D3_LBL_Block_Z.TextAlign = System.Drawing.ContentAlignment.TopRight
        '
        'D3_UD_Block_Z
        '
        Me.D3_UD_Block_Z.Auto = False
        Me.D3_UD_Block_Z.BackColor = System.Drawing.Color.White
        Me.D3_UD_Block_Z.ControlText = "Block"
        Me.D3_UD_Block_Z.Custom_Format = ""
        Me.D3_UD_Block_Z.Def = 0.0R
        Me.D3_UD_Block_Z.Inc = -1.0R
        Me.D3_UD_Block_Z.LayoutName = "X=2;Y=7"
        Me.D3_UD_Block_Z.Location = New System.Drawing.Point(50, 120)
        Me.D3_UD_Block_Z.Margin = New System.Windows.Forms.Padding(5)
        Me.D3_UD_Block_Z.Max = 5000.0R
        Me.D3_UD_Block_Z.Min = 0.1R
        Me.D3_UD_Block_Z.Name = "D3_UD_Block_Z"
        Me.D3_UD_Block_Z.OPS = ""
        Me.D3_UD_Block_Z.Size = New System.Drawing.Size(80, 20)
        Me.D3_UD_Block_Z.ToolTipText = "D3_UD_Block_Z"
        Me.D3_UD_Block_Z.Stellen = -1
        Me.D3_UD_Block_Z.Steps = True
        Me.D3_UD_Block_Z.DefaultSize = New System.Drawing.Size(80, 20)
        Me.D3_UD_Block_Z.TabIndex = 4108
        Me.D3_UD_Block_Z.TabStop = False
        Me.D3_UD_Block_Z.Tag = ""
        Me.D3_UD_Block_Z.Unit = Calleza.Unit2.Length
        '
        'D3_LBL_Tab_L
        '
        Me.D3_LBL_Tab_L.ControlText = ""
        Me.D3_LBL_Tab_L.Font = New System.Drawing.Font("Segoe UI", 12.0!, System.Drawing.FontStyle.Regular, System.Drawing.GraphicsUnit.Pixel)
        Me.D3_LBL_Tab_L.LayoutName = "X=1;Y=8"
        Me.D3_LBL_Tab_L.Location = New System.Drawing.Point(0, 140)
        Me.D3_LBL_Tab_L.Name = "D3_LBL_Tab_L"
        Me.D3_LBL_Tab_L.Size = New System.Drawing.Size(50, 20)
        Me.D3_LBL_Tab_L.ToolTipText = "D3_UD_Tab_L"
        Me.D3_LBL_Tab_L.DefaultSize = New System.Drawing.Size(50, 20)
        Me.D3_LBL_Tab_L.TabIndex = 0
        Me.D3_LBL_Tab_L.Tag = ""
        Me.D3_LBL_Tab_L.Text = "Anbindungslänge:"
        Me.D3_LBL_Tab_L.TextAlign = System.Drawing.ContentAlignment.TopRight
        '
        'FinishButtonPanel
        '
        Me.FinishButtonPanel.Controls.Add(Me.D3_BTN_F_XY_135)
        Me.FinishButtonPanel.Controls.Add(Me.FinishEnableCheck)
        Me.FinishButtonPanel.Controls.Add(Me.D3_BTN_F_XY_45)
        Me.FinishButtonPanel.Controls.Add(Me.D3_BTN_F_Y)
        Me.FinishButtonPanel.Controls.Add(Me.D3_BTN_F_X)
        Me.FinishButtonPanel.Controls.Add(Me.D3_BTN_F_Z)
        Me.FinishButtonPanel.LayoutName = ""
        Me.FinishButtonPanel.Location = New System.Drawing.Point(200, 0)
        Me.FinishButtonPanel.Name = "D3_PNL2A"
        Me.FinishButtonPanel.Size = New System.Drawing.Size(200, 60)
        Me.FinishButtonPanel.TabIndex = 8
        '
        'RoughSettingsPanel
        '
        Me.RoughSettingsPanel.Controls.Add(Me.RoughToolList)
        Me.RoughSettingsPanel.Controls.Add(Me.RoughToolLabel)
        Me.RoughSettingsPanel.Controls.Add(Me.D3_UD_Stepover_R)
        Me.RoughSettingsPanel.Controls.Add(Me.D3_LBL_Stepover_R)
        Me.RoughSettingsPanel.Controls.Add(Me.D3_UD_Zugabe_R)
        Me.RoughSettingsPanel.Controls.Add(Me.D3_LBL_Zugabe_R)
        Me.RoughSettingsPanel.LayoutName = ""
        Me.RoughSettingsPanel.Location = New System.Drawing.Point(70, 60)
        Me.RoughSettingsPanel.Name = "D3_PNL1B"
        Me.RoughSettingsPanel.Size = New System.Drawing.Size(130, 60)
        Me.RoughSettingsPanel.TabIndex = 9
        '
        'FinishSettingsPanel
        '
        Me.FinishSettingsPanel.Controls.Add(Me.FinishToolLabel)
        Me.FinishSettingsPanel.Controls.Add(Me.D3_LBL_Stepover_F)
        Me.FinishSettingsPanel.Controls.Add(Me.D3_LBL_Zugabe_F)
        Me.FinishSettingsPanel.Controls.Add(Me.FinishToolList)
        Me.FinishSettingsPanel.Controls.Add(Me.D3_UD_Stepover_F)
        Me.FinishSettingsPanel.Controls.Add(Me.D3_UD_Zugabe_F)
        Me.FinishSettingsPanel.LayoutName = ""
        Me.FinishSettingsPanel.Location = New System.Drawing.Point(270, 60)
        Me.FinishSettingsPanel.Name = "D3_PNL2B"
        Me.FinishSettingsPanel.Size = New System.Drawing.Size(130, 60)
        Me.FinishSettingsPanel.TabIndex = 10
        '
        'FinishToolLabel
        '
        Me.FinishToolLabel.ControlText = ""
        Me.FinishToolLabel.Font = New System.Drawing.Font("Segoe UI", 12.0!, System.Drawing.FontStyle.Regular, System.Drawing.GraphicsUnit.Pixel)
        Me.FinishToolLabel.LayoutName = "X=1;Y=1"
        Me.FinishToolLabel.Location = New System.Drawing.Point(0, 0)
        Me.FinishToolLabel.Name = "D3_LBL_T_F"
        Me.FinishToolLabel.Size = New System.Drawing.Size(50, 20)
        Me.FinishToolLabel.ToolTipText = "D3_LST_T"
        Me.FinishToolLabel.DefaultSize = New System.Drawing.Size(50, 20)
        Me.FinishToolLabel.TabIndex = 0
        Me.FinishToolLabel.Tag = ""
        Me.FinishToolLabel.Text = "Werkzeug:"
        Me.FinishToolLabel.TextAlign = System.Drawing.ContentAlignment.TopRight
        '
        'D3_LBL_Stepover_F
        '
        Me.D3_LBL_Stepover_F.ControlText = ""
        Me.D3_LBL_Stepover_F.Font = New System.Drawing.Font("Segoe UI", 12.0!, System.Drawing.FontStyle.Regular, System.Drawing.GraphicsUnit.Pixel)
        Me.D3_LBL_Stepover_F.LayoutName = "X=1;Y=2"
        Me.D3_LBL_Stepover_F.Location = New System.Drawing.Point(0, 20)
        Me.D3_LBL_Stepover_F.Name = "D3_LBL_Stepover_F"
        Me.D3_LBL_Stepover_F.Size = New System.Drawing.Size(50, 20)
        Me.D3_LBL_Stepover_F.ToolTipText = "D3_UD_Stepover"
        Me.D3_LBL_Stepover_F.DefaultSize = New System.Drawing.Size(50, 20)
        Me.D3_LBL_Stepover_F.TabIndex = 0
        Me.D3_LBL_Stepover_F.Tag = ""
        Me.D3_LBL_Stepover_F.Text = "Zustellung:"
        Me.D3_LBL_Stepover_F.TextAlign = System.Drawing.ContentAlignment.TopRight
        '
        'D3_LBL_Zugabe_F
        '
        Me.D3_LBL_Zugabe_F.ControlText = ""
        Me.D3_LBL_Zugabe_F.Font = New System.Drawing.Font("Segoe UI", 12.0!, System.Drawing.FontStyle.Regular, System.Drawing.GraphicsUnit.Pixel)
        Me.D3_LBL_Zugabe_F.LayoutName = "X=1;Y=3"
        Me.D3_LBL_Zugabe_F.Location = New System.Drawing.Point(0, 40)
        Me.D3_LBL_Zugabe_F.Name = "D3_LBL_Zugabe_F"
        Me.D3_LBL_Zugabe_F.Size = New System.Drawing.Size(50, 20)
        Me.D3_LBL_Zugabe_F.ToolTipText = "D3_UD_Zugabe"
        Me.D3_LBL_Zugabe_F.DefaultSize = New System.Drawing.Size(50, 20)
        Me.D3_LBL_Zugabe_F.TabIndex = 0
        Me.D3_LBL_Zugabe_F.Tag = ""
        Me.D3_LBL_Zugabe_F.Text = "Aufmaß:"
        Me.D3_LBL_Zugabe_F.TextAlign = System.Drawing.ContentAlignment.TopRight
        '
        'D3_BTN_N_L
        '
        Me.D3_BTN_N_L.PictureSpec = "NP_L"
        Me.D3_BTN_N_L.AccessibleDescription = ""
        Me.D3_BTN_N_L.Align = Calleza.Alignment2.Center2
        Me.D3_BTN_N_L.ControlText = "N;Left2"
        Me.D3_BTN_N_L.Font = New System.Drawing.Font("Segoe UI", 12.0!, System.Drawing.FontStyle.Regular, System.Drawing.GraphicsUnit.Pixel)
        Me.D3_BTN_N_L.LayoutName = "X=1;Y=1"
        Me.D3_BTN_N_L.Location = New System.Drawing.Point(0, 0)
        Me.D3_BTN_N_L.Name = "D3_BTN_N_L"
        Me.D3_BTN_N_L.Size = New System.Drawing.Size(40, 40)
        Me.D3_BTN_N_L.ToolTipText = "D3_BTN_N_L"
        Me.D3_BTN_N_L.DefaultSize = New System.Drawing.Size(40, 40)
        Me.D3_BTN_N_L.TabIndex = 11
        Me.D3_BTN_N_L.TabStop = False
        Me.D3_BTN_N_L.Tag = ""
        '
        'D3_BTN_N_C
        '
        Me.D3_BTN_N_C.PictureSpec = "NP_C"
        Me.D3_BTN_N_C.AccessibleDescription = ""
        Me.D3_BTN_N_C.Align = Calleza.Alignment2.Center2
        Me.D3_BTN_N_C.ControlText = "N;Center2"
        Me.D3_BTN_N_C.Font = New System.Drawing.Font("Segoe UI", 12.0!, System.Drawing.FontStyle.Regular, System.Drawing.GraphicsUnit.Pixel)
        Me.D3_BTN_N_C.LayoutName = "X=2;Y=1"
        Me.D3_BTN_N_C.Location = New System.Drawing.Point(40, 0)
        Me.D3_BTN_N_C.Name = "D3_BTN_N_C"
        Me.D3_BTN_N_C.Size = New System.Drawing.Size(40, 40)
        Me.D3_BTN_N_C.ToolTipText = "D3_BTN_N_C"
        Me.D3_BTN_N_C.DefaultSize = New System.Drawing.Size(40, 40)
        Me.D3_BTN_N_C.TabIndex = 12
        Me.D3_BTN_N_C.TabStop = False
        Me.D3_BTN_N_C.Tag = ""
        '
        'D3_BTN_N_R
        '
        Me.D3_BTN_N_R.PictureSpec = "NP_R"
        Me.D3_BTN_N_R.AccessibleDescription = ""
        Me.D3_BTN_N_R.Align = Calleza.Alignment2.Center2
        Me.D3_BTN_N_R.ControlText = "N;Right2"
        Me.D3_BTN_N_R.Font = New System.Drawing.Font("Segoe UI", 12.0!, System.Drawing.FontStyle.Regular, System.Drawing.GraphicsUnit.Pixel)
        Me.D3_BTN_N_R.LayoutName = "X=3;Y=1"
        Me.D3_BTN_N_R.Location = New System.Drawing.Point(80, 0)
        Me.D3_BTN_N_R.Name = "D3_BTN_N_R"
        Me.D3_BTN_N_R.Size = New System.Drawing.Size(40, 40)
        Me.D3_BTN_N_R.ToolTipText = "D3_BTN_N_R"
        Me.D3_BTN_N_R.DefaultSize = New System.Drawing.Size(40, 40)
        Me.D3_BTN_N_R.TabIndex = 13
        Me.D3_BTN_N_R.TabStop = False
        Me.D3_BTN_N_R.Tag = ""
        '
        'NestPanel
        '
        Me.NestPanel.Controls.Add(Me.D3_BTN_N_L)
        Me.NestPanel.Controls.Add(Me.D3_BTN_N_R)
        Me.NestPanel.Controls.Add(Me.D3_BTN_N_C)
        Me.NestPanel.LayoutName = ""
        Me.NestPanel.Location = New System.Drawing.Point(0, 126)
        Me.NestPanel.Name = "D3_PNL_N"
        Me.NestPanel.Size = New System.Drawing.Size(120, 40)
        Me.NestPanel.TabIndex = 14
        '
        'dlg_3D
        '
        Me.AccessibleDescription = ""
        Me.ClientSize = New System.Drawing.Size(531, 280)
        Me.Controls.Add(Me.NestPanel)
        Me.Controls.Add(Me.FinishSettingsPanel)
        Me.Controls.Add(Me.RoughSettingsPanel)
        Me.Controls.Add(Me.FinishButtonPanel)
        Me.Controls.Add(Me.BlockPanel)
        Me.Controls.Add(Me.RoughButtonPanel)
        Me.Controls.Add(Me.D3_BTN_Prog)
        Me.Name = "dlg_3D"
        Me.ST = "dlg_3D"
        Me.Text = "3D Freie Bearbeitung"
        Me.TopMost = True
        CType(Me.D3_BTN_F_Z, System.ComponentModel.ISupportInitialize).EndInit()
        CType(Me.D3_BTN_F_X, System.ComponentModel.ISupportInitialize).EndInit()
        CType(Me.D3_BTN_R_Z, System.ComponentModel.ISupportInitialize).EndInit()
        CType(Me.D3_BTN_R_X, System.ComponentModel.ISupportInitialize).EndInit()
        CType(Me.D3_BTN_R_Y, System.ComponentModel.ISupportInitialize).EndInit()
        CType(Me.D3_BTN_F_Y, System.ComponentModel.ISupportInitialize).EndInit()
        CType(Me.D3_BTN_Prog, System.ComponentModel.ISupportInitialize).EndInit()
        Me.RoughButtonPanel.ResumeLayout(False)
        CType(Me.D3_BTN_R_XY_135, System.ComponentModel.ISupportInitialize).EndInit()
        CType(Me.D3_BTN_R_XY_45, System.ComponentModel.ISupportInitialize).EndInit()
        CType(Me.D3_BTN_F_XY_135, System.ComponentModel.ISupportInitialize).EndInit()
        CType(Me.D3_BTN_F_XY_45, System.ComponentModel.ISupportInitialize).EndInit()
        Me.BlockPanel.ResumeLayout(False)
        Me.BlockPanel.PerformLayout()
        CType(Me.D3_BTN_Back, System.ComponentModel.ISupportInitialize).EndInit()
        Me.FinishButtonPanel.ResumeLayout(False)
        Me.RoughSettingsPanel.ResumeLayout(False)
        Me.FinishSettingsPanel.ResumeLayout(False)
        CType(Me.D3_BTN_N_L, System.ComponentModel.ISupportInitialize).EndInit()
        CType(Me.D3_BTN_N_C, System.ComponentModel.ISupportInitialize).EndInit()
        CType(Me.D3_BTN_N_R, System.ComponentModel.ISupportInitialize).EndInit()
        Me.NestPanel.ResumeLayout(False)
        Me.ResumeLayout(False)

    End Sub

    Friend WithEvents RoughEnableCheck As ImageCheckBox
    Friend WithEvents D3_UD_Stepover_R As NumericUpDownControl
    Friend WithEvents D3_UD_Zugabe_R As NumericUpDownControl
    Friend WithEvents D3_UD_Zugabe_F As NumericUpDownControl
    Friend WithEvents D3_UD_Stepover_F As NumericUpDownControl
    Friend WithEvents FinishEnableCheck As ImageCheckBox
    Friend WithEvents D3_BTN_R_Z As PictureButton
    Friend WithEvents D3_BTN_R_X As PictureButton
    Friend WithEvents D3_BTN_F_Z As PictureButton
    Friend WithEvents D3_BTN_F_X As PictureButton
    Friend WithEvents D3_UD_Z_Limit As NumericUpDownControl
    Friend WithEvents D3_UD_Z_Down As NumericUpDownControl
    Friend WithEvents D3_BTN_R_Y As PictureButton
    Friend WithEvents D3_BTN_F_Y As PictureButton
    Friend WithEvents D3_CHK_Strict As ImageCheckBox
    Friend WithEvents D3_UD_Precision As NumericUpDownControl
    Friend WithEvents D3_UD_Border As NumericUpDownControl
    Friend WithEvents D3_BTN_Prog As PictureButton
    Friend WithEvents FinishToolList As DropDown2
    Friend WithEvents RoughToolList As DropDown2
    Friend WithEvents RoughButtonPanel As LayoutPanel
    Friend WithEvents D3_LBL_Precision As LabelControl
    Friend WithEvents D3_LBL_Z_Down As LabelControl
    Friend WithEvents D3_LBL_Z_Limit As LabelControl
    Friend WithEvents D3_LBL_Zugabe_R As LabelControl
    Friend WithEvents D3_LBL_Stepover_R As LabelControl
    Friend WithEvents RoughToolLabel As LabelControl
    Friend WithEvents BlockPanel As LayoutPanel
    Friend WithEvents D3_UD_Tab_T As NumericUpDownControl
    Friend WithEvents D3_UD_Tab_L As NumericUpDownControl
    Friend WithEvents D3_UD_Block_Z As NumericUpDownControl
    Friend WithEvents D3_UD_Block_Y As NumericUpDownControl
    Friend WithEvents D3_UD_Block_X As NumericUpDownControl
    Friend WithEvents D3_CHK_Beidseitig As ImageCheckBox
    Friend WithEvents D3_LBL_Block_X As LabelControl
    Friend WithEvents D3_LBL_Block_Y As LabelControl
    Friend WithEvents D3_LBL_Block_Z As LabelControl
    Friend WithEvents D3_LBL_Tab_L As LabelControl
    Friend WithEvents D3_LBL_Tab_T As LabelControl
    Friend WithEvents D3_LBL_Border As LabelControl
    Friend WithEvents D3_BTN_F_XY_135 As PictureButton
    Friend WithEvents D3_BTN_F_XY_45 As PictureButton
    Friend WithEvents D3_BTN_R_XY_135 As PictureButton
    Friend WithEvents D3_BTN_R_XY_45 As PictureButton
    Friend WithEvents FinishButtonPanel As LayoutPanel
    Friend WithEvents RoughSettingsPanel As LayoutPanel
    Friend WithEvents FinishSettingsPanel As LayoutPanel
    Friend WithEvents FinishToolLabel As LabelControl
    Friend WithEvents D3_LBL_Stepover_F As LabelControl
    Friend WithEvents D3_LBL_Zugabe_F As LabelControl
    Friend WithEvents D3_BTN_N_L As PictureButton
    Friend WithEvents D3_BTN_N_C As PictureButton
    Friend WithEvents D3_BTN_N_R As PictureButton
    Friend WithEvents NestPanel As LayoutPanel
    Friend WithEvents D3_LST_Arbeitsbereich As DropDown2
    Friend WithEvents D3_LBL_Arbeitsbereich As LabelControl
    Friend WithEvents D3_BTN_Back As PictureButton
End Class
End Namespace
