Namespace Calleza
Partial Class PostProcessorDialog
    Inherits Calleza.DialogBase

    'Hinweis: Die folgende Prozedur ist für den Windows Form-Designer erforderlich.
    'Das Bearbeiten ist mit dem Windows Form-Designer möglich.  
    'Das Bearbeiten mit dem Code-Editor ist nicht möglich.
    <System.Diagnostics.DebuggerStepThrough()>
    Private Sub InitializeComponent()
        Me.components = New System.ComponentModel.Container()
        Dim resources As System.ComponentModel.ComponentResourceManager = New System.ComponentModel.ComponentResourceManager(GetType(PostProcessorDialog))
        Me.PP_BTN_OK_1 = New Calleza.PictureButton()
        Me.ExtPpLabel = New Calleza.LabelControl()
        Me.PP_LBL_Extension = New Calleza.LabelControl()
        Me.PP_BTN_Save = New Calleza.PictureButton()
        Me.LeftCncLabel = New Calleza.LabelControl()
        Me.PP_BTN_Open = New Calleza.PictureButton()
        Me.FrontCncLabel = New Calleza.LabelControl()
        Me.ExtPpTextBox = New Calleza.CellEditor()
        Me.PP_CT_Preset = New Calleza.LinkedTextView()
        Me.FrontCncList = New Calleza.DropDown2()
        Me.PP_LST_Presets = New Calleza.GridList()
        Me.LeftCncList = New Calleza.DropDown2()
        Me.PP_CHK_Z_Invert = New Calleza.ImageCheckBox()
        Me.PP_EDT_Extension = New Calleza.CellEditor()
        Me.PP_CHK_IJ_Relative = New Calleza.ImageCheckBox()
        Me.PP_CHK_Use_Arcs = New Calleza.ImageCheckBox()
        Me.PP_BTN_OK_5 = New Calleza.PictureButton()
        Me.PP_LBL_Special_Formatter = New Calleza.LabelControl()
        Me.PP_LBL_Line_End = New Calleza.LabelControl()
        Me.PP_LBL_Decimal = New Calleza.LabelControl()
        Me.PP_LBL_Encoder = New Calleza.LabelControl()
        Me.PP_LST_Special_Formatter = New Calleza.DropDown2()
        Me.PP_LST_Encoder = New Calleza.DropDown2()
        Me.PP_EDT_Char_Replace = New Calleza.CellEditor()
        Me.PP_LBL_Char_Replace = New Calleza.LabelControl()
        Me.PP_EDT_Line_End = New Calleza.CellEditor()
        Me.PP_EDT_Decimal = New Calleza.CellEditor()
        Me.PP_EDT_Delimiter = New Calleza.CellEditor()
        Me.PP_LBL_Delimiter = New Calleza.LabelControl()
        Me.PP_TAB = New Calleza.TabStrip()
        Me.PP_PNL_Presets = New Calleza.LayoutPanel()
        Me.PP_PNL_Texts = New Calleza.LayoutPanel()
        Me.PP_CHK_Laser_B_DN = New Calleza.ImageCheckBox()
        Me.PP_BTN_OK_2 = New Calleza.PictureButton()
        Me.PP_LBL_Prog_Start = New Calleza.LabelControl()
        Me.PP_LBL_Tool_Change = New Calleza.LabelControl()
        Me.PP_LBL_Laser_B_UP = New Calleza.LabelControl()
        Me.PP_LBL_Operation_Start = New Calleza.LabelControl()
        Me.PP_LBL_Laser_A_UP = New Calleza.LabelControl()
        Me.PP_LBL_Prog_End = New Calleza.LabelControl()
        Me.PP_LBL_Laser_B_DN = New Calleza.LabelControl()
        Me.PP_EDT_Prog_Start = New Calleza.CellEditor()
        Me.PP_LBL_Laser_A_DN = New Calleza.LabelControl()
        Me.PP_EDT_Prog_End = New Calleza.CellEditor()
        Me.PP_EDT_Laser_A_DN = New Calleza.CellEditor()
        Me.PP_EDT_Laser_B_UP = New Calleza.CellEditor()
        Me.PP_EDT_Laser_B_DN = New Calleza.CellEditor()
        Me.PP_EDT_Operation_Start = New Calleza.CellEditor()
        Me.PP_EDT_Tool_Change = New Calleza.CellEditor()
        Me.PP_EDT_Laser_A_UP = New Calleza.CellEditor()
        Me.PP_PNL_Values = New Calleza.LayoutPanel()
        Me.PP_BTN_OK_3 = New Calleza.PictureButton()
        Me.LabelX = New Calleza.LabelControl()
        Me.FrontG00ZLabel = New Calleza.LabelControl()
        Me.LabelY = New Calleza.LabelControl()
        Me.FrontG00ZTextBox = New Calleza.CellEditor()
        Me.LabelZ = New Calleza.LabelControl()
        Me.FrontG00TextBox = New Calleza.CellEditor()
        Me.LabelI = New Calleza.LabelControl()
        Me.PP_EDT_Format_N = New Calleza.CellEditor()
        Me.LabelJ = New Calleza.LabelControl()
        Me.PP_EDT_Name_N = New Calleza.CellEditor()
        Me.LabelF = New Calleza.LabelControl()
        Me.PP_EDT_Down_Z = New Calleza.CellEditor()
        Me.LabelS = New Calleza.LabelControl()
        Me.UpZTextBox = New Calleza.CellEditor()
        Me.PP_LBL_Name = New Calleza.LabelControl()
        Me.PP_EDT_Format_S = New Calleza.CellEditor()
        Me.PP_LBL_Format = New Calleza.LabelControl()
        Me.PP_EDT_Format_F = New Calleza.CellEditor()
        Me.PP_LBL_Scale = New Calleza.LabelControl()
        Me.PP_EDT_Format_J = New Calleza.CellEditor()
        Me.PP_LBL_Start_N = New Calleza.LabelControl()
        Me.PP_EDT_Format_I = New Calleza.CellEditor()
        Me.PP_LBL_Repeat = New Calleza.LabelControl()
        Me.PP_EDT_Format_Z = New Calleza.CellEditor()
        Me.PP_LBL_Enable = New Calleza.LabelControl()
        Me.PP_EDT_Format_Y = New Calleza.CellEditor()
        Me.PP_LBL_Order = New Calleza.LabelControl()
        Me.PP_EDT_Format_X = New Calleza.CellEditor()
        Me.PP_CHK_Enable_X = New Calleza.ImageCheckBox()
        Me.PP_EDT_Name_S = New Calleza.CellEditor()
        Me.PP_CHK_Enable_Y = New Calleza.ImageCheckBox()
        Me.PP_EDT_Name_F = New Calleza.CellEditor()
        Me.PP_CHK_Enable_Z = New Calleza.ImageCheckBox()
        Me.PP_EDT_Name_J = New Calleza.CellEditor()
        Me.PP_CHK_Enable_I = New Calleza.ImageCheckBox()
        Me.PP_EDT_Name_I = New Calleza.CellEditor()
        Me.PP_CHK_Enable_J = New Calleza.ImageCheckBox()
        Me.PP_EDT_Name_Z = New Calleza.CellEditor()
        Me.PP_CHK_Enable_F = New Calleza.ImageCheckBox()
        Me.PP_EDT_Name_Y = New Calleza.CellEditor()
        Me.PP_CHK_Enable_S = New Calleza.ImageCheckBox()
        Me.PP_EDT_Name_X = New Calleza.CellEditor()
        Me.PP_UD_Order_X = New Calleza.NumericUpDownControl()
        Me.PP_UD_Start_N = New Calleza.NumericUpDownControl()
        Me.PP_UD_Order_Y = New Calleza.NumericUpDownControl()
        Me.ProgramLabelFG00 = New Calleza.LabelControl()
        Me.PP_UD_Order_Z = New Calleza.NumericUpDownControl()
        Me.PP_CHK_Repeat_N = New Calleza.ImageCheckBox()
        Me.PP_UD_Order_I = New Calleza.NumericUpDownControl()
        Me.PP_UD_Order_N = New Calleza.NumericUpDownControl()
        Me.PP_UD_Order_J = New Calleza.NumericUpDownControl()
        Me.PP_UD_Scale_N = New Calleza.NumericUpDownControl()
        Me.PP_UD_Order_F = New Calleza.NumericUpDownControl()
        Me.PP_CHK_Enable_N = New Calleza.ImageCheckBox()
        Me.PP_UD_Order_S = New Calleza.NumericUpDownControl()
        Me.LabelN = New Calleza.LabelControl()
        Me.PP_UD_Scale_X = New Calleza.NumericUpDownControl()
        Me.PP_LBL_Down_Z = New Calleza.LabelControl()
        Me.PP_UD_Scale_Y = New Calleza.NumericUpDownControl()
        Me.ProgramLabelUpZ = New Calleza.LabelControl()
        Me.PP_UD_Scale_Z = New Calleza.NumericUpDownControl()
        Me.PP_LBL_Up_Down_Z = New Calleza.LabelControl()
        Me.PP_UD_Scale_I = New Calleza.NumericUpDownControl()
        Me.PP_CHK_Up_Down_Z = New Calleza.ImageCheckBox()
        Me.PP_UD_Scale_J = New Calleza.NumericUpDownControl()
        Me.PP_CHK_Repeat_S = New Calleza.ImageCheckBox()
        Me.PP_UD_Scale_F = New Calleza.NumericUpDownControl()
        Me.PP_CHK_Repeat_F = New Calleza.ImageCheckBox()
        Me.PP_UD_Scale_S = New Calleza.NumericUpDownControl()
        Me.PP_CHK_Repeat_J = New Calleza.ImageCheckBox()
        Me.PP_CHK_Repeat_X = New Calleza.ImageCheckBox()
        Me.PP_CHK_Repeat_I = New Calleza.ImageCheckBox()
        Me.PP_CHK_Repeat_Y = New Calleza.ImageCheckBox()
        Me.PP_CHK_Repeat_Z = New Calleza.ImageCheckBox()
        Me.CommandsPanel = New Calleza.LayoutPanel()
        Me.PP_LBL_CMD_Repeat = New Calleza.LabelControl()
        Me.PP_LBL_CMD_G00 = New Calleza.LabelControl()
        Me.PP_BTN_OK_4 = New Calleza.PictureButton()
        Me.PP_UD_CMD_Order = New Calleza.NumericUpDownControl()
        Me.PP_LBL_Cool_Flood_Off = New Calleza.LabelControl()
        Me.PP_CHK_CMD_Repeat = New Calleza.ImageCheckBox()
        Me.PP_LBL_Cool_Flood_On = New Calleza.LabelControl()
        Me.PP_LBL_CMD_G01 = New Calleza.LabelControl()
        Me.PP_LBL_Cool_Mist_On = New Calleza.LabelControl()
        Me.PP_LBL_CMD_G02 = New Calleza.LabelControl()
        Me.PP_LBL_Cool_Mist_Off = New Calleza.LabelControl()
        Me.PP_LBL_CMD_G03 = New Calleza.LabelControl()
        Me.PP_EDT_Cool_Mist_Off = New Calleza.CellEditor()
        Me.PP_LBL_CMD_Order = New Calleza.LabelControl()
        Me.PP_EDT_Cool_Mist_On = New Calleza.CellEditor()
        Me.PP_EDT_CMD_G00 = New Calleza.CellEditor()
        Me.PP_EDT_Cool_Flood_Off = New Calleza.CellEditor()
        Me.PP_EDT_CMD_G01 = New Calleza.CellEditor()
        Me.PP_EDT_Cool_Flood_On = New Calleza.CellEditor()
        Me.PP_EDT_CMD_G02 = New Calleza.CellEditor()
        Me.PP_EDT_CMD_G03 = New Calleza.CellEditor()
        Me.PP_PNL_Format = New Calleza.LayoutPanel()
        Me.PP_CHK_Laser_A_DN = New Calleza.ImageCheckBox()
        Me.PP_CHK_Laser_B_UP = New Calleza.ImageCheckBox()
        Me.PP_CHK_Laser_A_UP = New Calleza.ImageCheckBox()
        CType(Me.PP_BTN_OK_1, System.ComponentModel.ISupportInitialize).BeginInit()
        CType(Me.PP_BTN_Save, System.ComponentModel.ISupportInitialize).BeginInit()
        CType(Me.PP_BTN_Open, System.ComponentModel.ISupportInitialize).BeginInit()
        CType(Me.PP_BTN_OK_5, System.ComponentModel.ISupportInitialize).BeginInit()
        Me.PP_PNL_Presets.SuspendLayout()
        Me.PP_PNL_Texts.SuspendLayout()
        CType(Me.PP_BTN_OK_2, System.ComponentModel.ISupportInitialize).BeginInit()
        Me.PP_PNL_Values.SuspendLayout()
        CType(Me.PP_BTN_OK_3, System.ComponentModel.ISupportInitialize).BeginInit()
        Me.CommandsPanel.SuspendLayout()
        CType(Me.PP_BTN_OK_4, System.ComponentModel.ISupportInitialize).BeginInit()
        Me.PP_PNL_Format.SuspendLayout()
        Me.SuspendLayout()
        '
        'PP_BTN_OK_1
        '
        Me.PP_BTN_OK_1.PictureSpec = "Yes"
        Me.PP_BTN_OK_1.Align = Calleza.Alignment2.Center2
        Me.PP_BTN_OK_1.ControlText = "OK"
        Me.PP_BTN_OK_1.Font = New System.Drawing.Font("Segoe UI", 12.0!, System.Drawing.FontStyle.Regular, System.Drawing.GraphicsUnit.Pixel)
        Me.PP_BTN_OK_1.LayoutName = "X=1;Y=11;L=3"
        Me.PP_BTN_OK_1.Location = New System.Drawing.Point(0, 220)
        Me.PP_BTN_OK_1.Name = "PP_BTN_OK_1"
        Me.PP_BTN_OK_1.Size = New System.Drawing.Size(200, 30)
        Me.PP_BTN_OK_1.ToolTipText = "OK"
        Me.PP_BTN_OK_1.DefaultSize = New System.Drawing.Size(200, 30)
        Me.PP_BTN_OK_1.TabIndex = 0
        Me.PP_BTN_OK_1.TabStop = False
        Me.PP_BTN_OK_1.Tag = ""
        '
        'ExtPpLabel
        '
        Me.ExtPpLabel.CT = ""
        Me.ExtPpLabel.Font = New System.Drawing.Font("Segoe UI", 12.0!, System.Drawing.FontStyle.Regular, System.Drawing.GraphicsUnit.Pixel)
        Me.ExtPpLabel.LYO = "X=1;Y=5"
        Me.ExtPpLabel.Location = New System.Drawing.Point(0, 80)
        Me.ExtPpLabel.Name = "PP_LBL_Ext_PP"
        Me.ExtPpLabel.Size = New System.Drawing.Size(100, 20)
        Me.ExtPpLabel.ST = "PP_EDT_Ext_PP"
        Me.ExtPpLabel.SZ = New System.Drawing.Size(100, 20)
        Me.ExtPpLabel.TabIndex = 12
        Me.ExtPpLabel.Tag = ""
        Me.ExtPpLabel.Text = "Ext. Postprozessor:"
        Me.ExtPpLabel.TextAlign = System.Drawing.ContentAlignment.TopRight
        '
        'PP_LBL_Extension
        '
        Me.PP_LBL_Extension.CT = ""
        Me.PP_LBL_Extension.Font = New System.Drawing.Font("Segoe UI", 12.0!, System.Drawing.FontStyle.Regular, System.Drawing.GraphicsUnit.Pixel)
        Me.PP_LBL_Extension.LYO = "X=1;Y=4"
        Me.PP_LBL_Extension.Location = New System.Drawing.Point(0, 60)
        Me.PP_LBL_Extension.Name = "PP_LBL_Extension"
        Me.PP_LBL_Extension.Size = New System.Drawing.Size(100, 20)
        Me.PP_LBL_Extension.ST = "PP_EDT_Extension"
        Me.PP_LBL_Extension.SZ = New System.Drawing.Size(100, 20)
        Me.PP_LBL_Extension.TabIndex = 11
        Me.PP_LBL_Extension.Tag = ""
        Me.PP_LBL_Extension.Text = "Dateiendung:"
        Me.PP_LBL_Extension.TextAlign = System.Drawing.ContentAlignment.TopRight
        '
        'PP_BTN_Save
        '
        Me.PP_BTN_Save.PictureSpec = ""
        Me.PP_BTN_Save.Align = Calleza.Alignment2.Center2
        Me.PP_BTN_Save.ControlText = "Save"
        Me.PP_BTN_Save.Font = New System.Drawing.Font("Segoe UI", 12.0!, System.Drawing.FontStyle.Regular, System.Drawing.GraphicsUnit.Pixel)
        Me.PP_BTN_Save.LayoutName = "X=1;Y=10;L=2"
        Me.PP_BTN_Save.Location = New System.Drawing.Point(0, 190)
        Me.PP_BTN_Save.Name = "PP_BTN_Save"
        Me.PP_BTN_Save.Size = New System.Drawing.Size(200, 30)
        Me.PP_BTN_Save.ToolTipText = "PP_BTN_Save"
        Me.PP_BTN_Save.DefaultSize = New System.Drawing.Size(200, 30)
        Me.PP_BTN_Save.TabIndex = 0
        Me.PP_BTN_Save.TabStop = False
        Me.PP_BTN_Save.Tag = ""
        '
        'LeftCncLabel
        '
        Me.LeftCncLabel.CT = ""
        Me.LeftCncLabel.Font = New System.Drawing.Font("Segoe UI", 12.0!, System.Drawing.FontStyle.Regular, System.Drawing.GraphicsUnit.Pixel)
        Me.LeftCncLabel.LYO = "X=1;Y=2"
        Me.LeftCncLabel.Location = New System.Drawing.Point(0, 20)
        Me.LeftCncLabel.Name = "PP_LBL_L_CNC"
        Me.LeftCncLabel.Size = New System.Drawing.Size(100, 20)
        Me.LeftCncLabel.ST = "PP_LST_L_CNC"
        Me.LeftCncLabel.SZ = New System.Drawing.Size(100, 20)
        Me.LeftCncLabel.TabIndex = 10
        Me.LeftCncLabel.Tag = ""
        Me.LeftCncLabel.Text = "Längeneinheit:"
        Me.LeftCncLabel.TextAlign = System.Drawing.ContentAlignment.TopRight
        '
        'PP_BTN_Open
        '
        Me.PP_BTN_Open.PictureSpec = ""
        Me.PP_BTN_Open.Align = Calleza.Alignment2.Center2
        Me.PP_BTN_Open.ControlText = "Open"
        Me.PP_BTN_Open.Font = New System.Drawing.Font("Segoe UI", 12.0!, System.Drawing.FontStyle.Regular, System.Drawing.GraphicsUnit.Pixel)
        Me.PP_BTN_Open.LayoutName = "X=1;Y=9;L=2"
        Me.PP_BTN_Open.Location = New System.Drawing.Point(0, 160)
        Me.PP_BTN_Open.Name = "PP_BTN_Open"
        Me.PP_BTN_Open.Size = New System.Drawing.Size(200, 30)
        Me.PP_BTN_Open.ToolTipText = "PP_BTN_Open"
        Me.PP_BTN_Open.DefaultSize = New System.Drawing.Size(200, 30)
        Me.PP_BTN_Open.TabIndex = 0
        Me.PP_BTN_Open.TabStop = False
        Me.PP_BTN_Open.Tag = ""
        '
        'FrontCncLabel
        '
        Me.FrontCncLabel.CT = ""
        Me.FrontCncLabel.Font = New System.Drawing.Font("Segoe UI", 12.0!, System.Drawing.FontStyle.Regular, System.Drawing.GraphicsUnit.Pixel)
        Me.FrontCncLabel.LYO = "X=1;Y=3"
        Me.FrontCncLabel.Location = New System.Drawing.Point(0, 40)
        Me.FrontCncLabel.Name = "PP_LBL_F_CNC"
        Me.FrontCncLabel.Size = New System.Drawing.Size(100, 20)
        Me.FrontCncLabel.ST = "PP_LST_F_CNC"
        Me.FrontCncLabel.SZ = New System.Drawing.Size(100, 20)
        Me.FrontCncLabel.TabIndex = 9
        Me.FrontCncLabel.Tag = ""
        Me.FrontCncLabel.Text = "Vorschubeinheit:"
        Me.FrontCncLabel.TextAlign = System.Drawing.ContentAlignment.TopRight
        '
        'ExtPpTextBox
        '
        Me.ExtPpTextBox.BackColor = System.Drawing.Color.White
        Me.ExtPpTextBox.BorderStyle = System.Windows.Forms.BorderStyle.FixedSingle
        Me.ExtPpTextBox.CT = ""
        Me.ExtPpTextBox.Font = New System.Drawing.Font("Segoe UI", 10.0!, System.Drawing.FontStyle.Bold, System.Drawing.GraphicsUnit.Pixel)
        Me.ExtPpTextBox.Linecount = 1
        Me.ExtPpTextBox.LYO = "X=2;Y=5;W_MAX=200"
        Me.ExtPpTextBox.Location = New System.Drawing.Point(100, 80)
        Me.ExtPpTextBox.Name = "PP_EDT_Ext_PP"
        Me.ExtPpTextBox.OPS = ""
        Me.ExtPpTextBox.Size = New System.Drawing.Size(100, 21)
        Me.ExtPpTextBox.ST = "PP_EDT_Ext_PP"
        Me.ExtPpTextBox.SZ = New System.Drawing.Size(100, 20)
        Me.ExtPpTextBox.TabIndex = 0
        Me.ExtPpTextBox.TabStop = False
        Me.ExtPpTextBox.Tag = ""
        '
        'PP_CT_Preset
        '
        Me.PP_CT_Preset.BackColor = System.Drawing.Color.WhiteSmoke
        Me.PP_CT_Preset.ControlText = ""
        Me.PP_CT_Preset.Font = New System.Drawing.Font("Segoe UI", 13.0!, System.Drawing.FontStyle.Bold, System.Drawing.GraphicsUnit.Pixel)
        Me.PP_CT_Preset.LayoutName = "X=3;Y=1;H=10"
        Me.PP_CT_Preset.Location = New System.Drawing.Point(200, 0)
        Me.PP_CT_Preset.Name = "PP_CT_Preset"
        Me.PP_CT_Preset.Scrollbars = False
        Me.PP_CT_Preset.Size = New System.Drawing.Size(250, 250)
        Me.PP_CT_Preset.ToolTipText = "PP_CT_Preset"
        Me.PP_CT_Preset.DefaultSize = New System.Drawing.Size(650, 600)
        Me.PP_CT_Preset.TabIndex = 0
        Me.PP_CT_Preset.Tag = ""
        '
        'FrontCncList
        '
        Me.FrontCncList.BackColor = System.Drawing.Color.White
        Me.FrontCncList.ControlText = "F"
        Me.FrontCncList.Font = New System.Drawing.Font("Segoe UI", 12.0!, System.Drawing.FontStyle.Regular, System.Drawing.GraphicsUnit.Pixel)
        Me.FrontCncList.Items = ""
        Me.FrontCncList.LayoutName = "X=2;Y=3;Align=L"
        Me.FrontCncList.Location = New System.Drawing.Point(100, 40)
        Me.FrontCncList.Margin = New System.Windows.Forms.Padding(5)
        Me.FrontCncList.Name = "PP_LST_F_CNC"
        Me.FrontCncList.Size = New System.Drawing.Size(100, 20)
        Me.FrontCncList.ToolTipText = "PP_LST_F_CNC"
        Me.FrontCncList.DefaultSize = New System.Drawing.Size(100, 20)
        Me.FrontCncList.TabIndex = 0
        Me.FrontCncList.TabStop = False
        Me.FrontCncList.Tag = ""
        Me.FrontCncList.DropType = Calleza.DataDialogType.Feeds
        '
        'PP_LST_Presets
        '
        Me.PP_LST_Presets.BackColor = System.Drawing.Color.White
        Me.PP_LST_Presets.ControlText = "Preset"
        Me.PP_LST_Presets.Font = New System.Drawing.Font("Segoe UI", 12.0!, System.Drawing.FontStyle.Bold, System.Drawing.GraphicsUnit.Pixel)
        Me.PP_LST_Presets.Has_Header = False
        Me.PP_LST_Presets.Leftalign = True
        Me.PP_LST_Presets.Linecount = 10
        Me.PP_LST_Presets.LayoutName = "X=1;Y=1;L=2"
        Me.PP_LST_Presets.Location = New System.Drawing.Point(0, 0)
        Me.PP_LST_Presets.Margin = New System.Windows.Forms.Padding(5)
        Me.PP_LST_Presets.Name = "PP_LST_Presets"
        Me.PP_LST_Presets.Options = ""
        Me.PP_LST_Presets.Size = New System.Drawing.Size(200, 20)
        Me.PP_LST_Presets.ToolTipText = "PP_LST_Presets"
        Me.PP_LST_Presets.DefaultSize = New System.Drawing.Size(200, 20)
        Me.PP_LST_Presets.TabIndex = 0
        Me.PP_LST_Presets.TabStop = False
        Me.PP_LST_Presets.Tag = ""
        '
        'LeftCncList
        '
        Me.LeftCncList.BackColor = System.Drawing.Color.White
        Me.LeftCncList.ControlText = "L"
        Me.LeftCncList.Font = New System.Drawing.Font("Segoe UI", 12.0!, System.Drawing.FontStyle.Regular, System.Drawing.GraphicsUnit.Pixel)
        Me.LeftCncList.Items = ""
        Me.LeftCncList.LayoutName = "X=2;Y=2;Align=L"
        Me.LeftCncList.Location = New System.Drawing.Point(100, 20)
        Me.LeftCncList.Margin = New System.Windows.Forms.Padding(5)
        Me.LeftCncList.Name = "PP_LST_L_CNC"
        Me.LeftCncList.Size = New System.Drawing.Size(100, 20)
        Me.LeftCncList.ToolTipText = "PP_LST_L_CNC"
        Me.LeftCncList.DefaultSize = New System.Drawing.Size(100, 20)
        Me.LeftCncList.TabIndex = 0
        Me.LeftCncList.TabStop = False
        Me.LeftCncList.Tag = ""
        Me.LeftCncList.DropType = Calleza.DataDialogType.Lengths
        '
        'PP_CHK_Z_Invert
        '
        Me.PP_CHK_Z_Invert.BackColor = System.Drawing.Color.White
        Me.PP_CHK_Z_Invert.ControlText = "Invert Z"
        Me.PP_CHK_Z_Invert.DefaultValue = False
        Me.PP_CHK_Z_Invert.Font = New System.Drawing.Font("Segoe UI", 13.0!, System.Drawing.FontStyle.Bold, System.Drawing.GraphicsUnit.Pixel)
        Me.PP_CHK_Z_Invert.LayoutName = "X=1;Y=8;L=2"
        Me.PP_CHK_Z_Invert.Location = New System.Drawing.Point(0, 140)
        Me.PP_CHK_Z_Invert.Name = "PP_CHK_Z_Invert"
        Me.PP_CHK_Z_Invert.Size = New System.Drawing.Size(100, 20)
        Me.PP_CHK_Z_Invert.ToolTipText = "PP_CHK_Z_Invert"
        Me.PP_CHK_Z_Invert.DefaultSize = New System.Drawing.Size(100, 20)
        Me.PP_CHK_Z_Invert.TabIndex = 0
        Me.PP_CHK_Z_Invert.TabStop = False
        '
        'PP_EDT_Extension
        '
        Me.PP_EDT_Extension.BackColor = System.Drawing.Color.White
        Me.PP_EDT_Extension.BorderStyle = System.Windows.Forms.BorderStyle.FixedSingle
        Me.PP_EDT_Extension.CT = ""
        Me.PP_EDT_Extension.Font = New System.Drawing.Font("Segoe UI", 10.0!, System.Drawing.FontStyle.Bold, System.Drawing.GraphicsUnit.Pixel)
        Me.PP_EDT_Extension.Linecount = 1
        Me.PP_EDT_Extension.LYO = "X=2;Y=4"
        Me.PP_EDT_Extension.Location = New System.Drawing.Point(100, 60)
        Me.PP_EDT_Extension.Name = "PP_EDT_Extension"
        Me.PP_EDT_Extension.OPS = ""
        Me.PP_EDT_Extension.Size = New System.Drawing.Size(100, 21)
        Me.PP_EDT_Extension.ST = "PP_EDT_Extension"
        Me.PP_EDT_Extension.SZ = New System.Drawing.Size(100, 20)
        Me.PP_EDT_Extension.TabIndex = 0
        Me.PP_EDT_Extension.TabStop = False
        Me.PP_EDT_Extension.Tag = ""
        '
        'PP_CHK_IJ_Relative
        '
        Me.PP_CHK_IJ_Relative.BackColor = System.Drawing.Color.White
        Me.PP_CHK_IJ_Relative.ControlText = ""
        Me.PP_CHK_IJ_Relative.DefaultValue = False
        Me.PP_CHK_IJ_Relative.Font = New System.Drawing.Font("Segoe UI", 13.0!, System.Drawing.FontStyle.Bold, System.Drawing.GraphicsUnit.Pixel)
        Me.PP_CHK_IJ_Relative.LayoutName = "X=1;Y=7;L=2"
        Me.PP_CHK_IJ_Relative.Location = New System.Drawing.Point(0, 120)
        Me.PP_CHK_IJ_Relative.Name = "PP_CHK_IJ_Relative"
        Me.PP_CHK_IJ_Relative.Size = New System.Drawing.Size(100, 20)
        Me.PP_CHK_IJ_Relative.ToolTipText = "PP_CHK_IJ_Relative"
        Me.PP_CHK_IJ_Relative.DefaultSize = New System.Drawing.Size(100, 20)
        Me.PP_CHK_IJ_Relative.TabIndex = 0
        Me.PP_CHK_IJ_Relative.TabStop = False
        '
        'PP_CHK_Use_Arcs
        '
        Me.PP_CHK_Use_Arcs.BackColor = System.Drawing.Color.White
        Me.PP_CHK_Use_Arcs.ControlText = ""
        Me.PP_CHK_Use_Arcs.DefaultValue = False
        Me.PP_CHK_Use_Arcs.Font = New System.Drawing.Font("Segoe UI", 13.0!, System.Drawing.FontStyle.Bold, System.Drawing.GraphicsUnit.Pixel)
        Me.PP_CHK_Use_Arcs.LayoutName = "X=1;Y=6;L=2"
        Me.PP_CHK_Use_Arcs.Location = New System.Drawing.Point(0, 100)
        Me.PP_CHK_Use_Arcs.Name = "PP_CHK_Use_Arcs"
        Me.PP_CHK_Use_Arcs.Size = New System.Drawing.Size(100, 20)
        Me.PP_CHK_Use_Arcs.ToolTipText = "PP_CHK_Use_Arcs"
        Me.PP_CHK_Use_Arcs.DefaultSize = New System.Drawing.Size(100, 20)
        Me.PP_CHK_Use_Arcs.TabIndex = 0
        Me.PP_CHK_Use_Arcs.TabStop = False
        '
        'PP_BTN_OK_5
        '
        Me.PP_BTN_OK_5.PictureSpec = "Yes"
        Me.PP_BTN_OK_5.Align = Calleza.Alignment2.Center2
        Me.PP_BTN_OK_5.ControlText = "OK"
        Me.PP_BTN_OK_5.Font = New System.Drawing.Font("Segoe UI", 12.0!, System.Drawing.FontStyle.Regular, System.Drawing.GraphicsUnit.Pixel)
        Me.PP_BTN_OK_5.LayoutName = "X=1;Y=6;L=4"
        Me.PP_BTN_OK_5.Location = New System.Drawing.Point(0, 100)
        Me.PP_BTN_OK_5.Name = "PP_BTN_OK_5"
        Me.PP_BTN_OK_5.Size = New System.Drawing.Size(200, 30)
        Me.PP_BTN_OK_5.ToolTipText = "OK"
        Me.PP_BTN_OK_5.DefaultSize = New System.Drawing.Size(200, 30)
        Me.PP_BTN_OK_5.TabIndex = 6
        Me.PP_BTN_OK_5.TabStop = False
        Me.PP_BTN_OK_5.Tag = ""
        '
        'PP_LBL_Special_Formatter
        '
        Me.PP_LBL_Special_Formatter.CT = ""
        Me.PP_LBL_Special_Formatter.Font = New System.Drawing.Font("Segoe UI", 12.0!, System.Drawing.FontStyle.Regular, System.Drawing.GraphicsUnit.Pixel)
        Me.PP_LBL_Special_Formatter.LYO = "X=1;Y=5"
        Me.PP_LBL_Special_Formatter.Location = New System.Drawing.Point(0, 80)
        Me.PP_LBL_Special_Formatter.Name = "PP_LBL_Special_Formatter"
        Me.PP_LBL_Special_Formatter.Size = New System.Drawing.Size(100, 20)
        Me.PP_LBL_Special_Formatter.ST = "PP_LST_Special_Formatter"
        Me.PP_LBL_Special_Formatter.SZ = New System.Drawing.Size(100, 20)
        Me.PP_LBL_Special_Formatter.TabIndex = 4
        Me.PP_LBL_Special_Formatter.Tag = ""
        Me.PP_LBL_Special_Formatter.Text = "Spezialformatierer:"
        Me.PP_LBL_Special_Formatter.TextAlign = System.Drawing.ContentAlignment.TopRight
        '
        'PP_LBL_Line_End
        '
        Me.PP_LBL_Line_End.CT = ""
        Me.PP_LBL_Line_End.Font = New System.Drawing.Font("Segoe UI", 12.0!, System.Drawing.FontStyle.Regular, System.Drawing.GraphicsUnit.Pixel)
        Me.PP_LBL_Line_End.LYO = "X=1;Y=4"
        Me.PP_LBL_Line_End.Location = New System.Drawing.Point(0, 60)
        Me.PP_LBL_Line_End.Name = "PP_LBL_Line_End"
        Me.PP_LBL_Line_End.Size = New System.Drawing.Size(100, 20)
        Me.PP_LBL_Line_End.ST = "PP_EDT_Line_End"
        Me.PP_LBL_Line_End.SZ = New System.Drawing.Size(100, 20)
        Me.PP_LBL_Line_End.TabIndex = 3
        Me.PP_LBL_Line_End.Tag = ""
        Me.PP_LBL_Line_End.Text = "Zeilenende:"
        Me.PP_LBL_Line_End.TextAlign = System.Drawing.ContentAlignment.TopRight
        '
        'PP_LBL_Decimal
        '
        Me.PP_LBL_Decimal.CT = ""
        Me.PP_LBL_Decimal.Font = New System.Drawing.Font("Segoe UI", 12.0!, System.Drawing.FontStyle.Regular, System.Drawing.GraphicsUnit.Pixel)
        Me.PP_LBL_Decimal.LYO = "X=1;Y=3"
        Me.PP_LBL_Decimal.Location = New System.Drawing.Point(0, 40)
        Me.PP_LBL_Decimal.Name = "PP_LBL_Decimal"
        Me.PP_LBL_Decimal.Size = New System.Drawing.Size(100, 20)
        Me.PP_LBL_Decimal.ST = "PP_EDT_Decimal"
        Me.PP_LBL_Decimal.SZ = New System.Drawing.Size(100, 20)
        Me.PP_LBL_Decimal.TabIndex = 2
        Me.PP_LBL_Decimal.Tag = ""
        Me.PP_LBL_Decimal.Text = "Dezimalpunkt:"
        Me.PP_LBL_Decimal.TextAlign = System.Drawing.ContentAlignment.TopRight
        '
        'PP_LBL_Encoder
        '
        Me.PP_LBL_Encoder.CT = ""
        Me.PP_LBL_Encoder.Font = New System.Drawing.Font("Segoe UI", 12.0!, System.Drawing.FontStyle.Regular, System.Drawing.GraphicsUnit.Pixel)
        Me.PP_LBL_Encoder.LYO = "X=1;Y=1"
        Me.PP_LBL_Encoder.Location = New System.Drawing.Point(0, 0)
        Me.PP_LBL_Encoder.Name = "PP_LBL_Encoder"
        Me.PP_LBL_Encoder.Size = New System.Drawing.Size(100, 20)
        Me.PP_LBL_Encoder.ST = "PP_LST_Encoder"
        Me.PP_LBL_Encoder.SZ = New System.Drawing.Size(100, 20)
        Me.PP_LBL_Encoder.TabIndex = 1
        Me.PP_LBL_Encoder.Tag = ""
        Me.PP_LBL_Encoder.Text = "Zeichensatz:"
        Me.PP_LBL_Encoder.TextAlign = System.Drawing.ContentAlignment.TopRight
        '
        'PP_LST_Special_Formatter
        '
        Me.PP_LST_Special_Formatter.BackColor = System.Drawing.Color.White
        Me.PP_LST_Special_Formatter.ControlText = ""
        Me.PP_LST_Special_Formatter.Font = New System.Drawing.Font("Segoe UI", 12.0!, System.Drawing.FontStyle.Regular, System.Drawing.GraphicsUnit.Pixel)
        Me.PP_LST_Special_Formatter.Items = ""
        Me.PP_LST_Special_Formatter.LayoutName = "X=2;Y=5"
        Me.PP_LST_Special_Formatter.Location = New System.Drawing.Point(100, 80)
        Me.PP_LST_Special_Formatter.Margin = New System.Windows.Forms.Padding(5)
        Me.PP_LST_Special_Formatter.Name = "PP_LST_Special_Formatter"
        Me.PP_LST_Special_Formatter.Size = New System.Drawing.Size(100, 20)
        Me.PP_LST_Special_Formatter.ToolTipText = "PP_LST_Special_Formatter"
        Me.PP_LST_Special_Formatter.DefaultSize = New System.Drawing.Size(100, 20)
        Me.PP_LST_Special_Formatter.TabIndex = 100
        Me.PP_LST_Special_Formatter.Tag = ""
        Me.PP_LST_Special_Formatter.DropType = Calleza.DataDialogType.Normal
        '
        'PP_LST_Encoder
        '
        Me.PP_LST_Encoder.BackColor = System.Drawing.Color.White
        Me.PP_LST_Encoder.ControlText = "encoder"
        Me.PP_LST_Encoder.Font = New System.Drawing.Font("Segoe UI", 12.0!, System.Drawing.FontStyle.Regular, System.Drawing.GraphicsUnit.Pixel)
        Me.PP_LST_Encoder.Items = ""
        Me.PP_LST_Encoder.LayoutName = "X=2;Y=1"
        Me.PP_LST_Encoder.Location = New System.Drawing.Point(100, 0)
        Me.PP_LST_Encoder.Margin = New System.Windows.Forms.Padding(5)
        Me.PP_LST_Encoder.Name = "PP_LST_Encoder"
        Me.PP_LST_Encoder.Size = New System.Drawing.Size(100, 20)
        Me.PP_LST_Encoder.ToolTipText = "PP_LST_Encoder"
        Me.PP_LST_Encoder.DefaultSize = New System.Drawing.Size(100, 20)
        Me.PP_LST_Encoder.TabIndex = 100
        Me.PP_LST_Encoder.Tag = ""
        Me.PP_LST_Encoder.DropType = Calleza.DataDialogType.Encoders
        '
        'PP_EDT_Char_Replace
        '
        Me.PP_EDT_Char_Replace.BorderStyle = System.Windows.Forms.BorderStyle.FixedSingle
        Me.PP_EDT_Char_Replace.CT = ""
        Me.PP_EDT_Char_Replace.Font = New System.Drawing.Font("Segoe UI", 10.0!, System.Drawing.FontStyle.Bold, System.Drawing.GraphicsUnit.Pixel)
        Me.PP_EDT_Char_Replace.Linecount = 4
        Me.PP_EDT_Char_Replace.LYO = "X=4;Y=2;H=4"
        Me.PP_EDT_Char_Replace.Location = New System.Drawing.Point(200, 20)
        Me.PP_EDT_Char_Replace.Multiline = True
        Me.PP_EDT_Char_Replace.Name = "PP_EDT_Char_Replace"
        Me.PP_EDT_Char_Replace.OPS = ""
        Me.PP_EDT_Char_Replace.ScrollBars = System.Windows.Forms.ScrollBars.Vertical
        Me.PP_EDT_Char_Replace.Size = New System.Drawing.Size(100, 80)
        Me.PP_EDT_Char_Replace.ST = "PP_EDT_Char_Replace"
        Me.PP_EDT_Char_Replace.SZ = New System.Drawing.Size(100, 20)
        Me.PP_EDT_Char_Replace.TabIndex = 0
        Me.PP_EDT_Char_Replace.WordWrap = False
        '
        'PP_LBL_Char_Replace
        '
        Me.PP_LBL_Char_Replace.CT = ""
        Me.PP_LBL_Char_Replace.Font = New System.Drawing.Font("Segoe UI", 12.0!, System.Drawing.FontStyle.Regular, System.Drawing.GraphicsUnit.Pixel)
        Me.PP_LBL_Char_Replace.LYO = "X=4;Y=1"
        Me.PP_LBL_Char_Replace.Location = New System.Drawing.Point(200, 0)
        Me.PP_LBL_Char_Replace.Name = "PP_LBL_Char_Replace"
        Me.PP_LBL_Char_Replace.Size = New System.Drawing.Size(100, 20)
        Me.PP_LBL_Char_Replace.ST = "PP_EDT_Char_Replace"
        Me.PP_LBL_Char_Replace.SZ = New System.Drawing.Size(100, 20)
        Me.PP_LBL_Char_Replace.TabIndex = 0
        Me.PP_LBL_Char_Replace.Tag = ""
        Me.PP_LBL_Char_Replace.Text = "Zeichenersetzungstabelle:"
        Me.PP_LBL_Char_Replace.TextAlign = System.Drawing.ContentAlignment.MiddleLeft
        '
        'PP_EDT_Line_End
        '
        Me.PP_EDT_Line_End.BackColor = System.Drawing.Color.White
        Me.PP_EDT_Line_End.BorderStyle = System.Windows.Forms.BorderStyle.FixedSingle
        Me.PP_EDT_Line_End.CT = ""
        Me.PP_EDT_Line_End.Font = New System.Drawing.Font("Segoe UI", 10.0!, System.Drawing.FontStyle.Bold, System.Drawing.GraphicsUnit.Pixel)
        Me.PP_EDT_Line_End.Linecount = 1
        Me.PP_EDT_Line_End.LYO = "X=2;Y=4"
        Me.PP_EDT_Line_End.Location = New System.Drawing.Point(100, 60)
        Me.PP_EDT_Line_End.Name = "PP_EDT_Line_End"
        Me.PP_EDT_Line_End.OPS = ""
        Me.PP_EDT_Line_End.Size = New System.Drawing.Size(100, 21)
        Me.PP_EDT_Line_End.ST = "PP_EDT_Line_End"
        Me.PP_EDT_Line_End.SZ = New System.Drawing.Size(100, 20)
        Me.PP_EDT_Line_End.TabIndex = 100
        '
        'PP_EDT_Decimal
        '
        Me.PP_EDT_Decimal.BackColor = System.Drawing.Color.White
        Me.PP_EDT_Decimal.BorderStyle = System.Windows.Forms.BorderStyle.FixedSingle
        Me.PP_EDT_Decimal.CT = ""
        Me.PP_EDT_Decimal.Font = New System.Drawing.Font("Segoe UI", 10.0!, System.Drawing.FontStyle.Bold, System.Drawing.GraphicsUnit.Pixel)
        Me.PP_EDT_Decimal.Linecount = 1
        Me.PP_EDT_Decimal.LYO = "X=2;Y=3"
        Me.PP_EDT_Decimal.Location = New System.Drawing.Point(100, 40)
        Me.PP_EDT_Decimal.Name = "PP_EDT_Decimal"
        Me.PP_EDT_Decimal.OPS = ""
        Me.PP_EDT_Decimal.Size = New System.Drawing.Size(100, 21)
        Me.PP_EDT_Decimal.ST = "PP_EDT_Decimal"
        Me.PP_EDT_Decimal.SZ = New System.Drawing.Size(100, 20)
        Me.PP_EDT_Decimal.TabIndex = 100
        '
        'PP_EDT_Delimiter
        '
        Me.PP_EDT_Delimiter.BackColor = System.Drawing.Color.White
        Me.PP_EDT_Delimiter.BorderStyle = System.Windows.Forms.BorderStyle.FixedSingle
        Me.PP_EDT_Delimiter.CT = ""
        Me.PP_EDT_Delimiter.Font = New System.Drawing.Font("Segoe UI", 10.0!, System.Drawing.FontStyle.Bold, System.Drawing.GraphicsUnit.Pixel)
        Me.PP_EDT_Delimiter.Linecount = 1
        Me.PP_EDT_Delimiter.LYO = "X=2;Y=2"
        Me.PP_EDT_Delimiter.Location = New System.Drawing.Point(100, 20)
        Me.PP_EDT_Delimiter.Name = "PP_EDT_Delimiter"
        Me.PP_EDT_Delimiter.OPS = ""
        Me.PP_EDT_Delimiter.Size = New System.Drawing.Size(100, 21)
        Me.PP_EDT_Delimiter.ST = "PP_EDT_Delimiter"
        Me.PP_EDT_Delimiter.SZ = New System.Drawing.Size(100, 20)
        Me.PP_EDT_Delimiter.TabIndex = 100
        '
        'PP_LBL_Delimiter
        '
        Me.PP_LBL_Delimiter.CT = ""
        Me.PP_LBL_Delimiter.Font = New System.Drawing.Font("Segoe UI", 12.0!, System.Drawing.FontStyle.Regular, System.Drawing.GraphicsUnit.Pixel)
        Me.PP_LBL_Delimiter.LYO = "X=1;Y=2"
        Me.PP_LBL_Delimiter.Location = New System.Drawing.Point(0, 20)
        Me.PP_LBL_Delimiter.Name = "PP_LBL_Delimiter"
        Me.PP_LBL_Delimiter.Size = New System.Drawing.Size(100, 20)
        Me.PP_LBL_Delimiter.ST = "PP_EDT_Delimiter"
        Me.PP_LBL_Delimiter.SZ = New System.Drawing.Size(100, 20)
        Me.PP_LBL_Delimiter.TabIndex = 0
        Me.PP_LBL_Delimiter.Tag = ""
        Me.PP_LBL_Delimiter.Text = "Trennzeichen:"
        Me.PP_LBL_Delimiter.TextAlign = System.Drawing.ContentAlignment.TopRight
        '
        'PP_TAB
        '
        Me.PP_TAB.ControlText = "TAB"
        Me.PP_TAB.Font = New System.Drawing.Font("Segoe UI", 12.0!, System.Drawing.FontStyle.Regular, System.Drawing.GraphicsUnit.Pixel)
        Me.PP_TAB.LayoutName = ""
        Me.PP_TAB.Location = New System.Drawing.Point(0, 0)
        Me.PP_TAB.Margin = New System.Windows.Forms.Padding(2, 2, 2, 2)
        Me.PP_TAB.Name = "PP_TAB"
        Me.PP_TAB.Size = New System.Drawing.Size(200, 200)
        Me.PP_TAB.ToolTipText = ""
        Me.PP_TAB.DefaultSize = New System.Drawing.Size(200, 200)
        Me.PP_TAB.Tabcolor = System.Drawing.Color.White
        Me.PP_TAB.TabIndex = 1
        Me.PP_TAB.Tabs = "PP_TAB_Preset;PP_TAB_Texts;PP_TAB_Values;PP_TAB_CMDs;PP_TAB_Format"
        '
        'PP_PNL_Presets
        '
        Me.PP_PNL_Presets.Controls.Add(Me.PP_BTN_OK_1)
        Me.PP_PNL_Presets.Controls.Add(Me.PP_LST_Presets)
        Me.PP_PNL_Presets.Controls.Add(Me.ExtPpLabel)
        Me.PP_PNL_Presets.Controls.Add(Me.PP_CHK_Use_Arcs)
        Me.PP_PNL_Presets.Controls.Add(Me.PP_LBL_Extension)
        Me.PP_PNL_Presets.Controls.Add(Me.PP_CHK_IJ_Relative)
        Me.PP_PNL_Presets.Controls.Add(Me.PP_BTN_Save)
        Me.PP_PNL_Presets.Controls.Add(Me.PP_EDT_Extension)
        Me.PP_PNL_Presets.Controls.Add(Me.LeftCncLabel)
        Me.PP_PNL_Presets.Controls.Add(Me.PP_CHK_Z_Invert)
        Me.PP_PNL_Presets.Controls.Add(Me.PP_BTN_Open)
        Me.PP_PNL_Presets.Controls.Add(Me.LeftCncList)
        Me.PP_PNL_Presets.Controls.Add(Me.FrontCncLabel)
        Me.PP_PNL_Presets.Controls.Add(Me.FrontCncList)
        Me.PP_PNL_Presets.Controls.Add(Me.ExtPpTextBox)
        Me.PP_PNL_Presets.Controls.Add(Me.PP_CT_Preset)
        Me.PP_PNL_Presets.LayoutName = ""
        Me.PP_PNL_Presets.Location = New System.Drawing.Point(200, 0)
        Me.PP_PNL_Presets.Name = "PP_PNL_Presets"
        Me.PP_PNL_Presets.Size = New System.Drawing.Size(450, 250)
        Me.PP_PNL_Presets.TabIndex = 2
        '
        'PP_PNL_Texts
        '
        Me.PP_PNL_Texts.Controls.Add(Me.PP_CHK_Laser_A_UP)
        Me.PP_PNL_Texts.Controls.Add(Me.PP_CHK_Laser_B_UP)
        Me.PP_PNL_Texts.Controls.Add(Me.PP_CHK_Laser_A_DN)
        Me.PP_PNL_Texts.Controls.Add(Me.PP_CHK_Laser_B_DN)
        Me.PP_PNL_Texts.Controls.Add(Me.PP_BTN_OK_2)
        Me.PP_PNL_Texts.Controls.Add(Me.PP_LBL_Prog_Start)
        Me.PP_PNL_Texts.Controls.Add(Me.PP_LBL_Tool_Change)
        Me.PP_PNL_Texts.Controls.Add(Me.PP_LBL_Laser_B_UP)
        Me.PP_PNL_Texts.Controls.Add(Me.PP_LBL_Operation_Start)
        Me.PP_PNL_Texts.Controls.Add(Me.PP_LBL_Laser_A_UP)
        Me.PP_PNL_Texts.Controls.Add(Me.PP_LBL_Prog_End)
        Me.PP_PNL_Texts.Controls.Add(Me.PP_LBL_Laser_B_DN)
        Me.PP_PNL_Texts.Controls.Add(Me.PP_EDT_Prog_Start)
        Me.PP_PNL_Texts.Controls.Add(Me.PP_LBL_Laser_A_DN)
        Me.PP_PNL_Texts.Controls.Add(Me.PP_EDT_Prog_End)
        Me.PP_PNL_Texts.Controls.Add(Me.PP_EDT_Laser_A_DN)
        Me.PP_PNL_Texts.Controls.Add(Me.PP_EDT_Laser_B_UP)
        Me.PP_PNL_Texts.Controls.Add(Me.PP_EDT_Laser_B_DN)
        Me.PP_PNL_Texts.Controls.Add(Me.PP_EDT_Operation_Start)
        Me.PP_PNL_Texts.Controls.Add(Me.PP_EDT_Tool_Change)
        Me.PP_PNL_Texts.Controls.Add(Me.PP_EDT_Laser_A_UP)
        Me.PP_PNL_Texts.LayoutName = ""
        Me.PP_PNL_Texts.Location = New System.Drawing.Point(0, 260)
        Me.PP_PNL_Texts.Name = "PP_PNL_Texts"
        Me.PP_PNL_Texts.Size = New System.Drawing.Size(600, 310)
        Me.PP_PNL_Texts.TabIndex = 3
        '
        'PP_CHK_Laser_B_DN
        '
        Me.PP_CHK_Laser_B_DN.BackColor = System.Drawing.Color.White
        Me.PP_CHK_Laser_B_DN.ControlText = ""
        Me.PP_CHK_Laser_B_DN.DefaultValue = False
        Me.PP_CHK_Laser_B_DN.Font = New System.Drawing.Font("Segoe UI", 13.0!, System.Drawing.FontStyle.Bold, System.Drawing.GraphicsUnit.Pixel)
        Me.PP_CHK_Laser_B_DN.LayoutName = "X=2;Y=3;Align=L"
        Me.PP_CHK_Laser_B_DN.Location = New System.Drawing.Point(300, 50)
        Me.PP_CHK_Laser_B_DN.Name = "PP_CHK_Laser_B_DN"
        Me.PP_CHK_Laser_B_DN.Size = New System.Drawing.Size(80, 20)
        Me.PP_CHK_Laser_B_DN.ToolTipText = "PP_CHK_Laser_B_DN"
        Me.PP_CHK_Laser_B_DN.DefaultSize = New System.Drawing.Size(80, 20)
        Me.PP_CHK_Laser_B_DN.TabIndex = 101
        '
        'PP_BTN_OK_2
        '
        Me.PP_BTN_OK_2.PictureSpec = "Yes"
        Me.PP_BTN_OK_2.Align = Calleza.Alignment2.Center2
        Me.PP_BTN_OK_2.ControlText = "OK"
        Me.PP_BTN_OK_2.Font = New System.Drawing.Font("Segoe UI", 12.0!, System.Drawing.FontStyle.Regular, System.Drawing.GraphicsUnit.Pixel)
        Me.PP_BTN_OK_2.LayoutName = "X=1;Y=13;L=2"
        Me.PP_BTN_OK_2.Location = New System.Drawing.Point(0, 280)
        Me.PP_BTN_OK_2.Name = "PP_BTN_OK_2"
        Me.PP_BTN_OK_2.Size = New System.Drawing.Size(200, 30)
        Me.PP_BTN_OK_2.ToolTipText = "OK"
        Me.PP_BTN_OK_2.DefaultSize = New System.Drawing.Size(200, 30)
        Me.PP_BTN_OK_2.TabIndex = 5
        Me.PP_BTN_OK_2.TabStop = False
        Me.PP_BTN_OK_2.Tag = ""
        '
        'PP_LBL_Prog_Start
        '
        Me.PP_LBL_Prog_Start.CT = ""
        Me.PP_LBL_Prog_Start.Font = New System.Drawing.Font("Segoe UI", 12.0!, System.Drawing.FontStyle.Regular, System.Drawing.GraphicsUnit.Pixel)
        Me.PP_LBL_Prog_Start.LYO = "X=1;Y=1"
        Me.PP_LBL_Prog_Start.Location = New System.Drawing.Point(0, 0)
        Me.PP_LBL_Prog_Start.Name = "PP_LBL_Prog_Start"
        Me.PP_LBL_Prog_Start.Size = New System.Drawing.Size(300, 20)
        Me.PP_LBL_Prog_Start.ST = "PP_EDT_Prog_Start"
        Me.PP_LBL_Prog_Start.SZ = New System.Drawing.Size(300, 20)
        Me.PP_LBL_Prog_Start.TabIndex = 1
        Me.PP_LBL_Prog_Start.Tag = ""
        Me.PP_LBL_Prog_Start.Text = "Programm Start:"
        Me.PP_LBL_Prog_Start.TextAlign = System.Drawing.ContentAlignment.MiddleLeft
        '
        'PP_LBL_Tool_Change
        '
        Me.PP_LBL_Tool_Change.CT = ""
        Me.PP_LBL_Tool_Change.Font = New System.Drawing.Font("Segoe UI", 12.0!, System.Drawing.FontStyle.Regular, System.Drawing.GraphicsUnit.Pixel)
        Me.PP_LBL_Tool_Change.LYO = "X=1;Y=10"
        Me.PP_LBL_Tool_Change.Location = New System.Drawing.Point(0, 210)
        Me.PP_LBL_Tool_Change.Name = "PP_LBL_Tool_Change"
        Me.PP_LBL_Tool_Change.Size = New System.Drawing.Size(300, 20)
        Me.PP_LBL_Tool_Change.ST = "PP_EDT_Tool_Change"
        Me.PP_LBL_Tool_Change.SZ = New System.Drawing.Size(300, 20)
        Me.PP_LBL_Tool_Change.TabIndex = 4
        Me.PP_LBL_Tool_Change.Tag = ""
        Me.PP_LBL_Tool_Change.Text = "Werkzeugwechsel:"
        Me.PP_LBL_Tool_Change.TextAlign = System.Drawing.ContentAlignment.MiddleLeft
        '
        'PP_LBL_Laser_B_UP
        '
        Me.PP_LBL_Laser_B_UP.CT = ""
        Me.PP_LBL_Laser_B_UP.Font = New System.Drawing.Font("Segoe UI", 12.0!, System.Drawing.FontStyle.Regular, System.Drawing.GraphicsUnit.Pixel)
        Me.PP_LBL_Laser_B_UP.LYO = "X=2;Y=7"
        Me.PP_LBL_Laser_B_UP.Location = New System.Drawing.Point(300, 140)
        Me.PP_LBL_Laser_B_UP.Name = "PP_LBL_Laser_B_UP"
        Me.PP_LBL_Laser_B_UP.Size = New System.Drawing.Size(300, 20)
        Me.PP_LBL_Laser_B_UP.ST = "PP_EDT_Laser_B_UP"
        Me.PP_LBL_Laser_B_UP.SZ = New System.Drawing.Size(300, 20)
        Me.PP_LBL_Laser_B_UP.TabIndex = 0
        Me.PP_LBL_Laser_B_UP.Tag = ""
        Me.PP_LBL_Laser_B_UP.Text = "Laser etc. vor Z hoch:"
        Me.PP_LBL_Laser_B_UP.TextAlign = System.Drawing.ContentAlignment.MiddleLeft
        '
        'PP_LBL_Operation_Start
        '
        Me.PP_LBL_Operation_Start.CT = ""
        Me.PP_LBL_Operation_Start.Font = New System.Drawing.Font("Segoe UI", 12.0!, System.Drawing.FontStyle.Regular, System.Drawing.GraphicsUnit.Pixel)
        Me.PP_LBL_Operation_Start.LYO = "X=1;Y=7"
        Me.PP_LBL_Operation_Start.Location = New System.Drawing.Point(0, 140)
        Me.PP_LBL_Operation_Start.Name = "PP_LBL_Operation_Start"
        Me.PP_LBL_Operation_Start.Size = New System.Drawing.Size(300, 20)
        Me.PP_LBL_Operation_Start.ST = "PP_EDT_Operation_Start"
        Me.PP_LBL_Operation_Start.SZ = New System.Drawing.Size(300, 20)
        Me.PP_LBL_Operation_Start.TabIndex = 3
        Me.PP_LBL_Operation_Start.Tag = ""
        Me.PP_LBL_Operation_Start.Text = "Arbeitsgang Start:"
        Me.PP_LBL_Operation_Start.TextAlign = System.Drawing.ContentAlignment.MiddleLeft
        '
        'PP_LBL_Laser_A_UP
        '
        Me.PP_LBL_Laser_A_UP.CT = ""
        Me.PP_LBL_Laser_A_UP.Font = New System.Drawing.Font("Segoe UI", 12.0!, System.Drawing.FontStyle.Regular, System.Drawing.GraphicsUnit.Pixel)
        Me.PP_LBL_Laser_A_UP.LYO = "X=2;Y=10"
        Me.PP_LBL_Laser_A_UP.Location = New System.Drawing.Point(300, 210)
        Me.PP_LBL_Laser_A_UP.Name = "PP_LBL_Laser_A_UP"
        Me.PP_LBL_Laser_A_UP.Size = New System.Drawing.Size(300, 20)
        Me.PP_LBL_Laser_A_UP.ST = "PP_EDT_Laser_A_UP"
        Me.PP_LBL_Laser_A_UP.SZ = New System.Drawing.Size(300, 20)
        Me.PP_LBL_Laser_A_UP.TabIndex = 0
        Me.PP_LBL_Laser_A_UP.Tag = ""
        Me.PP_LBL_Laser_A_UP.Text = "Laser etc. nach Z hoch:"
        Me.PP_LBL_Laser_A_UP.TextAlign = System.Drawing.ContentAlignment.MiddleLeft
        '
        'PP_LBL_Prog_End
        '
        Me.PP_LBL_Prog_End.CT = ""
        Me.PP_LBL_Prog_End.Font = New System.Drawing.Font("Segoe UI", 12.0!, System.Drawing.FontStyle.Regular, System.Drawing.GraphicsUnit.Pixel)
        Me.PP_LBL_Prog_End.LYO = "X=1;Y=4"
        Me.PP_LBL_Prog_End.Location = New System.Drawing.Point(0, 70)
        Me.PP_LBL_Prog_End.Name = "PP_LBL_Prog_End"
        Me.PP_LBL_Prog_End.Size = New System.Drawing.Size(300, 20)
        Me.PP_LBL_Prog_End.ST = "PP_EDT_Prog_End"
        Me.PP_LBL_Prog_End.SZ = New System.Drawing.Size(300, 20)
        Me.PP_LBL_Prog_End.TabIndex = 2
        Me.PP_LBL_Prog_End.Tag = ""
        Me.PP_LBL_Prog_End.Text = "Programm Ende:"
        Me.PP_LBL_Prog_End.TextAlign = System.Drawing.ContentAlignment.MiddleLeft
        '
        'PP_LBL_Laser_B_DN
        '
        Me.PP_LBL_Laser_B_DN.CT = ""
        Me.PP_LBL_Laser_B_DN.Font = New System.Drawing.Font("Segoe UI", 12.0!, System.Drawing.FontStyle.Regular, System.Drawing.GraphicsUnit.Pixel)
        Me.PP_LBL_Laser_B_DN.LYO = "X=2;Y=1"
        Me.PP_LBL_Laser_B_DN.Location = New System.Drawing.Point(300, 0)
        Me.PP_LBL_Laser_B_DN.Name = "PP_LBL_Laser_B_DN"
        Me.PP_LBL_Laser_B_DN.Size = New System.Drawing.Size(300, 20)
        Me.PP_LBL_Laser_B_DN.ST = "PP_EDT_Laser_B_DN"
        Me.PP_LBL_Laser_B_DN.SZ = New System.Drawing.Size(300, 20)
        Me.PP_LBL_Laser_B_DN.TabIndex = 0
        Me.PP_LBL_Laser_B_DN.Tag = ""
        Me.PP_LBL_Laser_B_DN.Text = "Laser etc. vor Z runter:"
        Me.PP_LBL_Laser_B_DN.TextAlign = System.Drawing.ContentAlignment.MiddleLeft
        '
        'PP_EDT_Prog_Start
        '
        Me.PP_EDT_Prog_Start.BorderStyle = System.Windows.Forms.BorderStyle.FixedSingle
        Me.PP_EDT_Prog_Start.CT = ""
        Me.PP_EDT_Prog_Start.Font = New System.Drawing.Font("Segoe UI", 10.0!, System.Drawing.FontStyle.Bold, System.Drawing.GraphicsUnit.Pixel)
        Me.PP_EDT_Prog_Start.Linecount = 8
        Me.PP_EDT_Prog_Start.LYO = "X=1;Y=2;H=2;W_MIN=300;W_MAX=500"
        Me.PP_EDT_Prog_Start.Location = New System.Drawing.Point(0, 20)
        Me.PP_EDT_Prog_Start.Multiline = True
        Me.PP_EDT_Prog_Start.Name = "PP_EDT_Prog_Start"
        Me.PP_EDT_Prog_Start.OPS = ""
        Me.PP_EDT_Prog_Start.Size = New System.Drawing.Size(300, 50)
        Me.PP_EDT_Prog_Start.ST = "PP_EDT_Prog_Start"
        Me.PP_EDT_Prog_Start.SZ = New System.Drawing.Size(300, 20)
        Me.PP_EDT_Prog_Start.TabIndex = 0
        Me.PP_EDT_Prog_Start.WordWrap = False
        '
        'PP_LBL_Laser_A_DN
        '
        Me.PP_LBL_Laser_A_DN.CT = ""
        Me.PP_LBL_Laser_A_DN.Font = New System.Drawing.Font("Segoe UI", 12.0!, System.Drawing.FontStyle.Regular, System.Drawing.GraphicsUnit.Pixel)
        Me.PP_LBL_Laser_A_DN.LYO = "X=2;Y=4"
        Me.PP_LBL_Laser_A_DN.Location = New System.Drawing.Point(300, 70)
        Me.PP_LBL_Laser_A_DN.Name = "PP_LBL_Laser_A_DN"
        Me.PP_LBL_Laser_A_DN.Size = New System.Drawing.Size(300, 20)
        Me.PP_LBL_Laser_A_DN.ST = "PP_EDT_Laser_A_DN"
        Me.PP_LBL_Laser_A_DN.SZ = New System.Drawing.Size(300, 20)
        Me.PP_LBL_Laser_A_DN.TabIndex = 0
        Me.PP_LBL_Laser_A_DN.Tag = ""
        Me.PP_LBL_Laser_A_DN.Text = "Laser etc. nach Z runter:"
        Me.PP_LBL_Laser_A_DN.TextAlign = System.Drawing.ContentAlignment.MiddleLeft
        '
        'PP_EDT_Prog_End
        '
        Me.PP_EDT_Prog_End.BorderStyle = System.Windows.Forms.BorderStyle.FixedSingle
        Me.PP_EDT_Prog_End.CT = ""
        Me.PP_EDT_Prog_End.Font = New System.Drawing.Font("Segoe UI", 10.0!, System.Drawing.FontStyle.Bold, System.Drawing.GraphicsUnit.Pixel)
        Me.PP_EDT_Prog_End.Linecount = 5
        Me.PP_EDT_Prog_End.LYO = "X=1;Y=5;H=2;W_MIN=300;W_MAX=500"
        Me.PP_EDT_Prog_End.Location = New System.Drawing.Point(0, 90)
        Me.PP_EDT_Prog_End.Multiline = True
        Me.PP_EDT_Prog_End.Name = "PP_EDT_Prog_End"
        Me.PP_EDT_Prog_End.OPS = ""
        Me.PP_EDT_Prog_End.Size = New System.Drawing.Size(300, 50)
        Me.PP_EDT_Prog_End.ST = "PP_EDT_Prog_End"
        Me.PP_EDT_Prog_End.SZ = New System.Drawing.Size(300, 20)
        Me.PP_EDT_Prog_End.TabIndex = 0
        Me.PP_EDT_Prog_End.WordWrap = False
        '
        'PP_EDT_Laser_A_DN
        '
        Me.PP_EDT_Laser_A_DN.BorderStyle = System.Windows.Forms.BorderStyle.FixedSingle
        Me.PP_EDT_Laser_A_DN.CT = ""
        Me.PP_EDT_Laser_A_DN.Font = New System.Drawing.Font("Segoe UI", 10.0!, System.Drawing.FontStyle.Bold, System.Drawing.GraphicsUnit.Pixel)
        Me.PP_EDT_Laser_A_DN.Linecount = 4
        Me.PP_EDT_Laser_A_DN.LYO = "X=2;Y=5;W_MIN=300;W_MAX=500"
        Me.PP_EDT_Laser_A_DN.Location = New System.Drawing.Point(300, 90)
        Me.PP_EDT_Laser_A_DN.Multiline = True
        Me.PP_EDT_Laser_A_DN.Name = "PP_EDT_Laser_A_DN"
        Me.PP_EDT_Laser_A_DN.OPS = ""
        Me.PP_EDT_Laser_A_DN.Size = New System.Drawing.Size(300, 30)
        Me.PP_EDT_Laser_A_DN.ST = "PP_EDT_Laser_A_DN"
        Me.PP_EDT_Laser_A_DN.SZ = New System.Drawing.Size(300, 20)
        Me.PP_EDT_Laser_A_DN.TabIndex = 0
        Me.PP_EDT_Laser_A_DN.WordWrap = False
        '
        'PP_EDT_Laser_B_UP
        '
        Me.PP_EDT_Laser_B_UP.BorderStyle = System.Windows.Forms.BorderStyle.FixedSingle
        Me.PP_EDT_Laser_B_UP.CT = ""
        Me.PP_EDT_Laser_B_UP.Font = New System.Drawing.Font("Segoe UI", 10.0!, System.Drawing.FontStyle.Bold, System.Drawing.GraphicsUnit.Pixel)
        Me.PP_EDT_Laser_B_UP.Linecount = 4
        Me.PP_EDT_Laser_B_UP.LYO = "X=2;Y=8;W_MIN=300;W_MAX=500"
        Me.PP_EDT_Laser_B_UP.Location = New System.Drawing.Point(300, 160)
        Me.PP_EDT_Laser_B_UP.Multiline = True
        Me.PP_EDT_Laser_B_UP.Name = "PP_EDT_Laser_B_UP"
        Me.PP_EDT_Laser_B_UP.OPS = ""
        Me.PP_EDT_Laser_B_UP.Size = New System.Drawing.Size(300, 30)
        Me.PP_EDT_Laser_B_UP.ST = "PP_EDT_Laser_B_UP"
        Me.PP_EDT_Laser_B_UP.SZ = New System.Drawing.Size(300, 20)
        Me.PP_EDT_Laser_B_UP.TabIndex = 0
        Me.PP_EDT_Laser_B_UP.WordWrap = False
        '
        'PP_EDT_Laser_B_DN
        '
        Me.PP_EDT_Laser_B_DN.BorderStyle = System.Windows.Forms.BorderStyle.FixedSingle
        Me.PP_EDT_Laser_B_DN.CT = ""
        Me.PP_EDT_Laser_B_DN.Font = New System.Drawing.Font("Segoe UI", 10.0!, System.Drawing.FontStyle.Bold, System.Drawing.GraphicsUnit.Pixel)
        Me.PP_EDT_Laser_B_DN.Linecount = 7
        Me.PP_EDT_Laser_B_DN.LYO = "X=2;Y=2;W_MIN=300;W_MAX=500"
        Me.PP_EDT_Laser_B_DN.Location = New System.Drawing.Point(300, 20)
        Me.PP_EDT_Laser_B_DN.Multiline = True
        Me.PP_EDT_Laser_B_DN.Name = "PP_EDT_Laser_B_DN"
        Me.PP_EDT_Laser_B_DN.OPS = ""
        Me.PP_EDT_Laser_B_DN.Size = New System.Drawing.Size(300, 30)
        Me.PP_EDT_Laser_B_DN.ST = "PP_EDT_Laser_B_DN"
        Me.PP_EDT_Laser_B_DN.SZ = New System.Drawing.Size(300, 20)
        Me.PP_EDT_Laser_B_DN.TabIndex = 0
        Me.PP_EDT_Laser_B_DN.WordWrap = False
        '
        'PP_EDT_Operation_Start
        '
        Me.PP_EDT_Operation_Start.BorderStyle = System.Windows.Forms.BorderStyle.FixedSingle
        Me.PP_EDT_Operation_Start.CT = ""
        Me.PP_EDT_Operation_Start.Font = New System.Drawing.Font("Segoe UI", 10.0!, System.Drawing.FontStyle.Bold, System.Drawing.GraphicsUnit.Pixel)
        Me.PP_EDT_Operation_Start.Linecount = 5
        Me.PP_EDT_Operation_Start.LYO = "X=1;Y=8;H=2;W_MIN=300;W_MAX=500"
        Me.PP_EDT_Operation_Start.Location = New System.Drawing.Point(0, 160)
        Me.PP_EDT_Operation_Start.Multiline = True
        Me.PP_EDT_Operation_Start.Name = "PP_EDT_Operation_Start"
        Me.PP_EDT_Operation_Start.OPS = ""
        Me.PP_EDT_Operation_Start.Size = New System.Drawing.Size(300, 50)
        Me.PP_EDT_Operation_Start.ST = "PP_EDT_Operation_Start"
        Me.PP_EDT_Operation_Start.SZ = New System.Drawing.Size(300, 20)
        Me.PP_EDT_Operation_Start.TabIndex = 0
        Me.PP_EDT_Operation_Start.WordWrap = False
        '
        'PP_EDT_Tool_Change
        '
        Me.PP_EDT_Tool_Change.BorderStyle = System.Windows.Forms.BorderStyle.FixedSingle
        Me.PP_EDT_Tool_Change.CT = ""
        Me.PP_EDT_Tool_Change.Font = New System.Drawing.Font("Segoe UI", 10.0!, System.Drawing.FontStyle.Bold, System.Drawing.GraphicsUnit.Pixel)
        Me.PP_EDT_Tool_Change.Linecount = 5
        Me.PP_EDT_Tool_Change.LYO = "X=1;Y=11;H=2;W_MIN=300;W_MAX=500"
        Me.PP_EDT_Tool_Change.Location = New System.Drawing.Point(0, 230)
        Me.PP_EDT_Tool_Change.Multiline = True
        Me.PP_EDT_Tool_Change.Name = "PP_EDT_Tool_Change"
        Me.PP_EDT_Tool_Change.OPS = ""
        Me.PP_EDT_Tool_Change.Size = New System.Drawing.Size(300, 50)
        Me.PP_EDT_Tool_Change.ST = "PP_EDT_Tool_Change"
        Me.PP_EDT_Tool_Change.SZ = New System.Drawing.Size(300, 20)
        Me.PP_EDT_Tool_Change.TabIndex = 0
        Me.PP_EDT_Tool_Change.WordWrap = False
        '
        'PP_EDT_Laser_A_UP
        '
        Me.PP_EDT_Laser_A_UP.BorderStyle = System.Windows.Forms.BorderStyle.FixedSingle
        Me.PP_EDT_Laser_A_UP.CT = ""
        Me.PP_EDT_Laser_A_UP.Font = New System.Drawing.Font("Segoe UI", 10.0!, System.Drawing.FontStyle.Bold, System.Drawing.GraphicsUnit.Pixel)
        Me.PP_EDT_Laser_A_UP.Linecount = 4
        Me.PP_EDT_Laser_A_UP.LYO = "X=2;Y=11;W_MIN=300;W_MAX=500"
        Me.PP_EDT_Laser_A_UP.Location = New System.Drawing.Point(300, 230)
        Me.PP_EDT_Laser_A_UP.Multiline = True
        Me.PP_EDT_Laser_A_UP.Name = "PP_EDT_Laser_A_UP"
        Me.PP_EDT_Laser_A_UP.OPS = ""
        Me.PP_EDT_Laser_A_UP.Size = New System.Drawing.Size(300, 30)
        Me.PP_EDT_Laser_A_UP.ST = "PP_EDT_Laser_A_UP"
        Me.PP_EDT_Laser_A_UP.SZ = New System.Drawing.Size(300, 20)
        Me.PP_EDT_Laser_A_UP.TabIndex = 0
        Me.PP_EDT_Laser_A_UP.WordWrap = False
        '
        'PP_PNL_Values
        '
        Me.PP_PNL_Values.Controls.Add(Me.PP_BTN_OK_3)
        Me.PP_PNL_Values.Controls.Add(Me.LabelX)
        Me.PP_PNL_Values.Controls.Add(Me.FrontG00ZLabel)
        Me.PP_PNL_Values.Controls.Add(Me.LabelY)
        Me.PP_PNL_Values.Controls.Add(Me.FrontG00ZTextBox)
        Me.PP_PNL_Values.Controls.Add(Me.LabelZ)
        Me.PP_PNL_Values.Controls.Add(Me.FrontG00TextBox)
        Me.PP_PNL_Values.Controls.Add(Me.LabelI)
        Me.PP_PNL_Values.Controls.Add(Me.PP_EDT_Format_N)
        Me.PP_PNL_Values.Controls.Add(Me.LabelJ)
        Me.PP_PNL_Values.Controls.Add(Me.PP_EDT_Name_N)
        Me.PP_PNL_Values.Controls.Add(Me.LabelF)
        Me.PP_PNL_Values.Controls.Add(Me.PP_EDT_Down_Z)
        Me.PP_PNL_Values.Controls.Add(Me.LabelS)
        Me.PP_PNL_Values.Controls.Add(Me.UpZTextBox)
        Me.PP_PNL_Values.Controls.Add(Me.PP_LBL_Name)
        Me.PP_PNL_Values.Controls.Add(Me.PP_EDT_Format_S)
        Me.PP_PNL_Values.Controls.Add(Me.PP_LBL_Format)
        Me.PP_PNL_Values.Controls.Add(Me.PP_EDT_Format_F)
        Me.PP_PNL_Values.Controls.Add(Me.PP_LBL_Scale)
        Me.PP_PNL_Values.Controls.Add(Me.PP_EDT_Format_J)
        Me.PP_PNL_Values.Controls.Add(Me.PP_LBL_Start_N)
        Me.PP_PNL_Values.Controls.Add(Me.PP_EDT_Format_I)
        Me.PP_PNL_Values.Controls.Add(Me.PP_LBL_Repeat)
        Me.PP_PNL_Values.Controls.Add(Me.PP_EDT_Format_Z)
        Me.PP_PNL_Values.Controls.Add(Me.PP_LBL_Enable)
        Me.PP_PNL_Values.Controls.Add(Me.PP_EDT_Format_Y)
        Me.PP_PNL_Values.Controls.Add(Me.PP_LBL_Order)
        Me.PP_PNL_Values.Controls.Add(Me.PP_EDT_Format_X)
        Me.PP_PNL_Values.Controls.Add(Me.PP_CHK_Enable_X)
        Me.PP_PNL_Values.Controls.Add(Me.PP_EDT_Name_S)
        Me.PP_PNL_Values.Controls.Add(Me.PP_CHK_Enable_Y)
        Me.PP_PNL_Values.Controls.Add(Me.PP_EDT_Name_F)
        Me.PP_PNL_Values.Controls.Add(Me.PP_CHK_Enable_Z)
        Me.PP_PNL_Values.Controls.Add(Me.PP_EDT_Name_J)
        Me.PP_PNL_Values.Controls.Add(Me.PP_CHK_Enable_I)
        Me.PP_PNL_Values.Controls.Add(Me.PP_EDT_Name_I)
        Me.PP_PNL_Values.Controls.Add(Me.PP_CHK_Enable_J)
        Me.PP_PNL_Values.Controls.Add(Me.PP_EDT_Name_Z)
        Me.PP_PNL_Values.Controls.Add(Me.PP_CHK_Enable_F)
        Me.PP_PNL_Values.Controls.Add(Me.PP_EDT_Name_Y)
        Me.PP_PNL_Values.Controls.Add(Me.PP_CHK_Enable_S)
        Me.PP_PNL_Values.Controls.Add(Me.PP_EDT_Name_X)
        Me.PP_PNL_Values.Controls.Add(Me.PP_UD_Order_X)
        Me.PP_PNL_Values.Controls.Add(Me.PP_UD_Start_N)
        Me.PP_PNL_Values.Controls.Add(Me.PP_UD_Order_Y)
        Me.PP_PNL_Values.Controls.Add(Me.ProgramLabelFG00)
        Me.PP_PNL_Values.Controls.Add(Me.PP_UD_Order_Z)
        Me.PP_PNL_Values.Controls.Add(Me.PP_CHK_Repeat_N)
        Me.PP_PNL_Values.Controls.Add(Me.PP_UD_Order_I)
        Me.PP_PNL_Values.Controls.Add(Me.PP_UD_Order_N)
        Me.PP_PNL_Values.Controls.Add(Me.PP_UD_Order_J)
        Me.PP_PNL_Values.Controls.Add(Me.PP_UD_Scale_N)
        Me.PP_PNL_Values.Controls.Add(Me.PP_UD_Order_F)
        Me.PP_PNL_Values.Controls.Add(Me.PP_CHK_Enable_N)
        Me.PP_PNL_Values.Controls.Add(Me.PP_UD_Order_S)
        Me.PP_PNL_Values.Controls.Add(Me.LabelN)
        Me.PP_PNL_Values.Controls.Add(Me.PP_UD_Scale_X)
        Me.PP_PNL_Values.Controls.Add(Me.PP_LBL_Down_Z)
        Me.PP_PNL_Values.Controls.Add(Me.PP_UD_Scale_Y)
        Me.PP_PNL_Values.Controls.Add(Me.ProgramLabelUpZ)
        Me.PP_PNL_Values.Controls.Add(Me.PP_UD_Scale_Z)
        Me.PP_PNL_Values.Controls.Add(Me.PP_LBL_Up_Down_Z)
        Me.PP_PNL_Values.Controls.Add(Me.PP_UD_Scale_I)
        Me.PP_PNL_Values.Controls.Add(Me.PP_CHK_Up_Down_Z)
        Me.PP_PNL_Values.Controls.Add(Me.PP_UD_Scale_J)
        Me.PP_PNL_Values.Controls.Add(Me.PP_CHK_Repeat_S)
        Me.PP_PNL_Values.Controls.Add(Me.PP_UD_Scale_F)
        Me.PP_PNL_Values.Controls.Add(Me.PP_CHK_Repeat_F)
        Me.PP_PNL_Values.Controls.Add(Me.PP_UD_Scale_S)
        Me.PP_PNL_Values.Controls.Add(Me.PP_CHK_Repeat_J)
        Me.PP_PNL_Values.Controls.Add(Me.PP_CHK_Repeat_X)
        Me.PP_PNL_Values.Controls.Add(Me.PP_CHK_Repeat_I)
        Me.PP_PNL_Values.Controls.Add(Me.PP_CHK_Repeat_Y)
        Me.PP_PNL_Values.Controls.Add(Me.PP_CHK_Repeat_Z)
        Me.PP_PNL_Values.LayoutName = ""
        Me.PP_PNL_Values.Location = New System.Drawing.Point(0, 580)
        Me.PP_PNL_Values.Name = "PP_PNL_Values"
        Me.PP_PNL_Values.Size = New System.Drawing.Size(720, 230)
        Me.PP_PNL_Values.TabIndex = 3
        '
        'PP_BTN_OK_3
        '
        Me.PP_BTN_OK_3.PictureSpec = "Yes"
        Me.PP_BTN_OK_3.Align = Calleza.Alignment2.Center2
        Me.PP_BTN_OK_3.ControlText = "OK"
        Me.PP_BTN_OK_3.Font = New System.Drawing.Font("Segoe UI", 12.0!, System.Drawing.FontStyle.Regular, System.Drawing.GraphicsUnit.Pixel)
        Me.PP_BTN_OK_3.LayoutName = "X=1;Y=11;L=9"
        Me.PP_BTN_OK_3.Location = New System.Drawing.Point(0, 200)
        Me.PP_BTN_OK_3.Name = "PP_BTN_OK_3"
        Me.PP_BTN_OK_3.Size = New System.Drawing.Size(200, 30)
        Me.PP_BTN_OK_3.ToolTipText = "OK"
        Me.PP_BTN_OK_3.DefaultSize = New System.Drawing.Size(200, 30)
        Me.PP_BTN_OK_3.TabIndex = 6
        Me.PP_BTN_OK_3.TabStop = False
        Me.PP_BTN_OK_3.Tag = ""
        '
        'LabelX
        '
        Me.LabelX.CT = ""
        Me.LabelX.Font = New System.Drawing.Font("Segoe UI", 12.0!, System.Drawing.FontStyle.Regular, System.Drawing.GraphicsUnit.Pixel)
        Me.LabelX.LYO = "Y=1;X=2"
        Me.LabelX.Location = New System.Drawing.Point(80, 0)
        Me.LabelX.Name = "lbl_X"
        Me.LabelX.Size = New System.Drawing.Size(80, 20)
        Me.LabelX.ST = """X:"""
        Me.LabelX.SZ = New System.Drawing.Size(80, 20)
        Me.LabelX.TabIndex = 0
        Me.LabelX.Tag = ""
        Me.LabelX.Text = "X:"
        Me.LabelX.TextAlign = System.Drawing.ContentAlignment.MiddleCenter
        '
        'FrontG00ZLabel
        '
        Me.FrontG00ZLabel.CT = ""
        Me.FrontG00ZLabel.Font = New System.Drawing.Font("Segoe UI", 12.0!, System.Drawing.FontStyle.Regular, System.Drawing.GraphicsUnit.Pixel)
        Me.FrontG00ZLabel.LYO = "Y=9;X=5;L=2"
        Me.FrontG00ZLabel.Location = New System.Drawing.Point(400, 160)
        Me.FrontG00ZLabel.Name = "PP_LBL_F_G00Z"
        Me.FrontG00ZLabel.Size = New System.Drawing.Size(80, 20)
        Me.FrontG00ZLabel.ST = "PP_EDT_F_G00Z"
        Me.FrontG00ZLabel.SZ = New System.Drawing.Size(80, 20)
        Me.FrontG00ZLabel.TabIndex = 0
        Me.FrontG00ZLabel.Tag = ""
        Me.FrontG00ZLabel.Text = "Eilgang Z:"
        Me.FrontG00ZLabel.TextAlign = System.Drawing.ContentAlignment.TopRight
        '
        'LabelY
        '
        Me.LabelY.CT = ""
        Me.LabelY.Font = New System.Drawing.Font("Segoe UI", 12.0!, System.Drawing.FontStyle.Regular, System.Drawing.GraphicsUnit.Pixel)
        Me.LabelY.LYO = "Y=1;X=3"
        Me.LabelY.Location = New System.Drawing.Point(160, 0)
        Me.LabelY.Name = "lbl_Y"
        Me.LabelY.Size = New System.Drawing.Size(80, 20)
        Me.LabelY.ST = """Y:"""
        Me.LabelY.SZ = New System.Drawing.Size(80, 20)
        Me.LabelY.TabIndex = 0
        Me.LabelY.Tag = ""
        Me.LabelY.Text = "Y:"
        Me.LabelY.TextAlign = System.Drawing.ContentAlignment.MiddleCenter
        '
        'FrontG00ZTextBox
        '
        Me.FrontG00ZTextBox.BorderStyle = System.Windows.Forms.BorderStyle.FixedSingle
        Me.FrontG00ZTextBox.CT = ""
        Me.FrontG00ZTextBox.Font = New System.Drawing.Font("Segoe UI", 10.0!, System.Drawing.FontStyle.Bold, System.Drawing.GraphicsUnit.Pixel)
        Me.FrontG00ZTextBox.Linecount = 1
        Me.FrontG00ZTextBox.LYO = "Y=9;X=7"
        Me.FrontG00ZTextBox.Location = New System.Drawing.Point(480, 160)
        Me.FrontG00ZTextBox.Name = "PP_EDT_F_G00Z"
        Me.FrontG00ZTextBox.OPS = ""
        Me.FrontG00ZTextBox.Size = New System.Drawing.Size(80, 21)
        Me.FrontG00ZTextBox.ST = "PP_EDT_F_G00Z"
        Me.FrontG00ZTextBox.SZ = New System.Drawing.Size(80, 20)
        Me.FrontG00ZTextBox.TabIndex = 100
        '
        'LabelZ
        '
        Me.LabelZ.CT = ""
        Me.LabelZ.Font = New System.Drawing.Font("Segoe UI", 12.0!, System.Drawing.FontStyle.Regular, System.Drawing.GraphicsUnit.Pixel)
        Me.LabelZ.LYO = "Y=1;X=4"
        Me.LabelZ.Location = New System.Drawing.Point(240, 0)
        Me.LabelZ.Name = "lbl_Z"
        Me.LabelZ.Size = New System.Drawing.Size(80, 20)
        Me.LabelZ.ST = """Z:"""
        Me.LabelZ.SZ = New System.Drawing.Size(80, 20)
        Me.LabelZ.TabIndex = 0
        Me.LabelZ.Tag = ""
        Me.LabelZ.Text = "Z:"
        Me.LabelZ.TextAlign = System.Drawing.ContentAlignment.MiddleCenter
        '
        'FrontG00TextBox
        '
        Me.FrontG00TextBox.BorderStyle = System.Windows.Forms.BorderStyle.FixedSingle
        Me.FrontG00TextBox.CT = ""
        Me.FrontG00TextBox.Font = New System.Drawing.Font("Segoe UI", 10.0!, System.Drawing.FontStyle.Bold, System.Drawing.GraphicsUnit.Pixel)
        Me.FrontG00TextBox.Linecount = 1
        Me.FrontG00TextBox.LYO = "Y=8;X=7"
        Me.FrontG00TextBox.Location = New System.Drawing.Point(480, 140)
        Me.FrontG00TextBox.Name = "PP_EDT_F_G00"
        Me.FrontG00TextBox.OPS = ""
        Me.FrontG00TextBox.Size = New System.Drawing.Size(80, 21)
        Me.FrontG00TextBox.ST = "PP_EDT_F_G00"
        Me.FrontG00TextBox.SZ = New System.Drawing.Size(80, 20)
        Me.FrontG00TextBox.TabIndex = 100
        '
        'LabelI
        '
        Me.LabelI.CT = ""
        Me.LabelI.Font = New System.Drawing.Font("Segoe UI", 12.0!, System.Drawing.FontStyle.Regular, System.Drawing.GraphicsUnit.Pixel)
        Me.LabelI.LYO = "Y=1;X=5"
        Me.LabelI.Location = New System.Drawing.Point(320, 0)
        Me.LabelI.Name = "lbl_I"
        Me.LabelI.Size = New System.Drawing.Size(80, 20)
        Me.LabelI.ST = """I:"""
        Me.LabelI.SZ = New System.Drawing.Size(80, 20)
        Me.LabelI.TabIndex = 0
        Me.LabelI.Tag = ""
        Me.LabelI.Text = "I:"
        Me.LabelI.TextAlign = System.Drawing.ContentAlignment.MiddleCenter
        '
        'PP_EDT_Format_N
        '
        Me.PP_EDT_Format_N.BorderStyle = System.Windows.Forms.BorderStyle.FixedSingle
        Me.PP_EDT_Format_N.CT = ""
        Me.PP_EDT_Format_N.Font = New System.Drawing.Font("Segoe UI", 10.0!, System.Drawing.FontStyle.Bold, System.Drawing.GraphicsUnit.Pixel)
        Me.PP_EDT_Format_N.Linecount = 1
        Me.PP_EDT_Format_N.LYO = "Y=3;X=9"
        Me.PP_EDT_Format_N.Location = New System.Drawing.Point(640, 40)
        Me.PP_EDT_Format_N.Name = "PP_EDT_Format_N"
        Me.PP_EDT_Format_N.OPS = ""
        Me.PP_EDT_Format_N.Size = New System.Drawing.Size(80, 21)
        Me.PP_EDT_Format_N.ST = "PP_EDT_Format"
        Me.PP_EDT_Format_N.SZ = New System.Drawing.Size(80, 20)
        Me.PP_EDT_Format_N.TabIndex = 100
        '
        'LabelJ
        '
        Me.LabelJ.CT = ""
        Me.LabelJ.Font = New System.Drawing.Font("Segoe UI", 12.0!, System.Drawing.FontStyle.Regular, System.Drawing.GraphicsUnit.Pixel)
        Me.LabelJ.LYO = "Y=1;X=6"
        Me.LabelJ.Location = New System.Drawing.Point(400, 0)
        Me.LabelJ.Name = "lbl_J"
        Me.LabelJ.Size = New System.Drawing.Size(80, 20)
        Me.LabelJ.ST = """J:"""
        Me.LabelJ.SZ = New System.Drawing.Size(80, 20)
        Me.LabelJ.TabIndex = 0
        Me.LabelJ.Tag = ""
        Me.LabelJ.Text = "J:"
        Me.LabelJ.TextAlign = System.Drawing.ContentAlignment.MiddleCenter
        '
        'PP_EDT_Name_N
        '
        Me.PP_EDT_Name_N.BorderStyle = System.Windows.Forms.BorderStyle.FixedSingle
        Me.PP_EDT_Name_N.CT = ""
        Me.PP_EDT_Name_N.Font = New System.Drawing.Font("Segoe UI", 10.0!, System.Drawing.FontStyle.Bold, System.Drawing.GraphicsUnit.Pixel)
        Me.PP_EDT_Name_N.Linecount = 1
        Me.PP_EDT_Name_N.LYO = "Y=2;X=9"
        Me.PP_EDT_Name_N.Location = New System.Drawing.Point(640, 20)
        Me.PP_EDT_Name_N.Name = "PP_EDT_Name_N"
        Me.PP_EDT_Name_N.OPS = ""
        Me.PP_EDT_Name_N.Size = New System.Drawing.Size(80, 21)
        Me.PP_EDT_Name_N.ST = "PP_EDT_Name"
        Me.PP_EDT_Name_N.SZ = New System.Drawing.Size(80, 20)
        Me.PP_EDT_Name_N.TabIndex = 100
        '
        'LabelF
        '
        Me.LabelF.CT = ""
        Me.LabelF.Font = New System.Drawing.Font("Segoe UI", 12.0!, System.Drawing.FontStyle.Regular, System.Drawing.GraphicsUnit.Pixel)
        Me.LabelF.LYO = "Y=1;X=7"
        Me.LabelF.Location = New System.Drawing.Point(480, 0)
        Me.LabelF.Name = "lbl_F"
        Me.LabelF.Size = New System.Drawing.Size(80, 20)
        Me.LabelF.ST = """F:"""
        Me.LabelF.SZ = New System.Drawing.Size(80, 20)
        Me.LabelF.TabIndex = 0
        Me.LabelF.Tag = ""
        Me.LabelF.Text = "F:"
        Me.LabelF.TextAlign = System.Drawing.ContentAlignment.MiddleCenter
        '
        'PP_EDT_Down_Z
        '
        Me.PP_EDT_Down_Z.BorderStyle = System.Windows.Forms.BorderStyle.FixedSingle
        Me.PP_EDT_Down_Z.CT = ""
        Me.PP_EDT_Down_Z.Font = New System.Drawing.Font("Segoe UI", 10.0!, System.Drawing.FontStyle.Bold, System.Drawing.GraphicsUnit.Pixel)
        Me.PP_EDT_Down_Z.Linecount = 1
        Me.PP_EDT_Down_Z.LYO = "Y=10;X=4"
        Me.PP_EDT_Down_Z.Location = New System.Drawing.Point(240, 180)
        Me.PP_EDT_Down_Z.Name = "PP_EDT_Down_Z"
        Me.PP_EDT_Down_Z.OPS = ""
        Me.PP_EDT_Down_Z.Size = New System.Drawing.Size(80, 21)
        Me.PP_EDT_Down_Z.ST = "PP_EDT_Down_Z"
        Me.PP_EDT_Down_Z.SZ = New System.Drawing.Size(80, 20)
        Me.PP_EDT_Down_Z.TabIndex = 100
        '
        'LabelS
        '
        Me.LabelS.CT = ""
        Me.LabelS.Font = New System.Drawing.Font("Segoe UI", 12.0!, System.Drawing.FontStyle.Regular, System.Drawing.GraphicsUnit.Pixel)
        Me.LabelS.LYO = "Y=1;X=8"
        Me.LabelS.Location = New System.Drawing.Point(560, 0)
        Me.LabelS.Name = "lbl_S"
        Me.LabelS.Size = New System.Drawing.Size(80, 20)
        Me.LabelS.ST = """S:"""
        Me.LabelS.SZ = New System.Drawing.Size(80, 20)
        Me.LabelS.TabIndex = 0
        Me.LabelS.Tag = ""
        Me.LabelS.Text = "S:"
        Me.LabelS.TextAlign = System.Drawing.ContentAlignment.MiddleCenter
        '
        'UpZTextBox
        '
        Me.UpZTextBox.BorderStyle = System.Windows.Forms.BorderStyle.FixedSingle
        Me.UpZTextBox.CT = ""
        Me.UpZTextBox.Font = New System.Drawing.Font("Segoe UI", 10.0!, System.Drawing.FontStyle.Bold, System.Drawing.GraphicsUnit.Pixel)
        Me.UpZTextBox.Linecount = 1
        Me.UpZTextBox.LYO = "Y=9;X=4"
        Me.UpZTextBox.Location = New System.Drawing.Point(240, 160)
        Me.UpZTextBox.Name = "PP_EDT_Up_Z"
        Me.UpZTextBox.OPS = ""
        Me.UpZTextBox.Size = New System.Drawing.Size(80, 21)
        Me.UpZTextBox.ST = "PP_EDT_Up_Z"
        Me.UpZTextBox.SZ = New System.Drawing.Size(80, 20)
        Me.UpZTextBox.TabIndex = 100
        '
        'PP_LBL_Name
        '
        Me.PP_LBL_Name.CT = ""
        Me.PP_LBL_Name.Font = New System.Drawing.Font("Segoe UI", 12.0!, System.Drawing.FontStyle.Regular, System.Drawing.GraphicsUnit.Pixel)
        Me.PP_LBL_Name.LYO = "Y=2;X=1"
        Me.PP_LBL_Name.Location = New System.Drawing.Point(0, 20)
        Me.PP_LBL_Name.Name = "PP_LBL_Name"
        Me.PP_LBL_Name.Size = New System.Drawing.Size(80, 20)
        Me.PP_LBL_Name.ST = "PP_EDT_Name"
        Me.PP_LBL_Name.SZ = New System.Drawing.Size(80, 20)
        Me.PP_LBL_Name.TabIndex = 0
        Me.PP_LBL_Name.Tag = ""
        Me.PP_LBL_Name.Text = "Name:"
        Me.PP_LBL_Name.TextAlign = System.Drawing.ContentAlignment.TopRight
        '
        'PP_EDT_Format_S
        '
        Me.PP_EDT_Format_S.BorderStyle = System.Windows.Forms.BorderStyle.FixedSingle
        Me.PP_EDT_Format_S.CT = ""
        Me.PP_EDT_Format_S.Font = New System.Drawing.Font("Segoe UI", 10.0!, System.Drawing.FontStyle.Bold, System.Drawing.GraphicsUnit.Pixel)
        Me.PP_EDT_Format_S.Linecount = 1
        Me.PP_EDT_Format_S.LYO = "Y=3;X=8"
        Me.PP_EDT_Format_S.Location = New System.Drawing.Point(560, 40)
        Me.PP_EDT_Format_S.Name = "PP_EDT_Format_S"
        Me.PP_EDT_Format_S.OPS = ""
        Me.PP_EDT_Format_S.Size = New System.Drawing.Size(80, 21)
        Me.PP_EDT_Format_S.ST = "PP_EDT_Format"
        Me.PP_EDT_Format_S.SZ = New System.Drawing.Size(80, 20)
        Me.PP_EDT_Format_S.TabIndex = 100
        '
        'PP_LBL_Format
        '
        Me.PP_LBL_Format.CT = ""
        Me.PP_LBL_Format.Font = New System.Drawing.Font("Segoe UI", 12.0!, System.Drawing.FontStyle.Regular, System.Drawing.GraphicsUnit.Pixel)
        Me.PP_LBL_Format.LYO = "Y=3;X=1"
        Me.PP_LBL_Format.Location = New System.Drawing.Point(0, 40)
        Me.PP_LBL_Format.Name = "PP_LBL_Format"
        Me.PP_LBL_Format.Size = New System.Drawing.Size(80, 20)
        Me.PP_LBL_Format.ST = "PP_EDT_Format"
        Me.PP_LBL_Format.SZ = New System.Drawing.Size(80, 20)
        Me.PP_LBL_Format.TabIndex = 0
        Me.PP_LBL_Format.Tag = ""
        Me.PP_LBL_Format.Text = "Formatierung:"
        Me.PP_LBL_Format.TextAlign = System.Drawing.ContentAlignment.TopRight
        '
        'PP_EDT_Format_F
        '
        Me.PP_EDT_Format_F.BorderStyle = System.Windows.Forms.BorderStyle.FixedSingle
        Me.PP_EDT_Format_F.CT = ""
        Me.PP_EDT_Format_F.Font = New System.Drawing.Font("Segoe UI", 10.0!, System.Drawing.FontStyle.Bold, System.Drawing.GraphicsUnit.Pixel)
        Me.PP_EDT_Format_F.Linecount = 1
        Me.PP_EDT_Format_F.LYO = "Y=3;X=7"
        Me.PP_EDT_Format_F.Location = New System.Drawing.Point(480, 40)
        Me.PP_EDT_Format_F.Name = "PP_EDT_Format_F"
        Me.PP_EDT_Format_F.OPS = ""
        Me.PP_EDT_Format_F.Size = New System.Drawing.Size(80, 21)
        Me.PP_EDT_Format_F.ST = "PP_EDT_Format"
        Me.PP_EDT_Format_F.SZ = New System.Drawing.Size(80, 20)
        Me.PP_EDT_Format_F.TabIndex = 100
        '
        'PP_LBL_Scale
        '
        Me.PP_LBL_Scale.CT = ""
        Me.PP_LBL_Scale.Font = New System.Drawing.Font("Segoe UI", 12.0!, System.Drawing.FontStyle.Regular, System.Drawing.GraphicsUnit.Pixel)
        Me.PP_LBL_Scale.LYO = "Y=5;X=1"
        Me.PP_LBL_Scale.Location = New System.Drawing.Point(0, 80)
        Me.PP_LBL_Scale.Name = "PP_LBL_Scale"
        Me.PP_LBL_Scale.Size = New System.Drawing.Size(80, 20)
        Me.PP_LBL_Scale.ST = "PP_UD_Scale"
        Me.PP_LBL_Scale.SZ = New System.Drawing.Size(80, 20)
        Me.PP_LBL_Scale.TabIndex = 0
        Me.PP_LBL_Scale.Tag = ""
        Me.PP_LBL_Scale.Text = "Skalierung:"
        Me.PP_LBL_Scale.TextAlign = System.Drawing.ContentAlignment.TopRight
        '
        'PP_EDT_Format_J
        '
        Me.PP_EDT_Format_J.BorderStyle = System.Windows.Forms.BorderStyle.FixedSingle
        Me.PP_EDT_Format_J.CT = ""
        Me.PP_EDT_Format_J.Font = New System.Drawing.Font("Segoe UI", 10.0!, System.Drawing.FontStyle.Bold, System.Drawing.GraphicsUnit.Pixel)
        Me.PP_EDT_Format_J.Linecount = 1
        Me.PP_EDT_Format_J.LYO = "Y=3;X=6"
        Me.PP_EDT_Format_J.Location = New System.Drawing.Point(400, 40)
        Me.PP_EDT_Format_J.Name = "PP_EDT_Format_J"
        Me.PP_EDT_Format_J.OPS = ""
        Me.PP_EDT_Format_J.Size = New System.Drawing.Size(80, 21)
        Me.PP_EDT_Format_J.ST = "PP_EDT_Format"
        Me.PP_EDT_Format_J.SZ = New System.Drawing.Size(80, 20)
        Me.PP_EDT_Format_J.TabIndex = 100
        '
        'PP_LBL_Start_N
        '
        Me.PP_LBL_Start_N.CT = ""
        Me.PP_LBL_Start_N.Font = New System.Drawing.Font("Segoe UI", 12.0!, System.Drawing.FontStyle.Regular, System.Drawing.GraphicsUnit.Pixel)
        Me.PP_LBL_Start_N.LYO = "Y=8;X=8"
        Me.PP_LBL_Start_N.Location = New System.Drawing.Point(560, 140)
        Me.PP_LBL_Start_N.Name = "PP_LBL_Start_N"
        Me.PP_LBL_Start_N.Size = New System.Drawing.Size(80, 20)
        Me.PP_LBL_Start_N.ST = "PP_UD_Start_N"
        Me.PP_LBL_Start_N.SZ = New System.Drawing.Size(80, 20)
        Me.PP_LBL_Start_N.TabIndex = 0
        Me.PP_LBL_Start_N.Tag = ""
        Me.PP_LBL_Start_N.Text = "Start:"
        Me.PP_LBL_Start_N.TextAlign = System.Drawing.ContentAlignment.TopRight
        '
        'PP_EDT_Format_I
        '
        Me.PP_EDT_Format_I.BorderStyle = System.Windows.Forms.BorderStyle.FixedSingle
        Me.PP_EDT_Format_I.CT = ""
        Me.PP_EDT_Format_I.Font = New System.Drawing.Font("Segoe UI", 10.0!, System.Drawing.FontStyle.Bold, System.Drawing.GraphicsUnit.Pixel)
        Me.PP_EDT_Format_I.Linecount = 1
        Me.PP_EDT_Format_I.LYO = "Y=3;X=5"
        Me.PP_EDT_Format_I.Location = New System.Drawing.Point(320, 40)
        Me.PP_EDT_Format_I.Name = "PP_EDT_Format_I"
        Me.PP_EDT_Format_I.OPS = ""
        Me.PP_EDT_Format_I.Size = New System.Drawing.Size(80, 21)
        Me.PP_EDT_Format_I.ST = "PP_EDT_Format"
        Me.PP_EDT_Format_I.SZ = New System.Drawing.Size(80, 20)
        Me.PP_EDT_Format_I.TabIndex = 100
        '
        'PP_LBL_Repeat
        '
        Me.PP_LBL_Repeat.CT = ""
        Me.PP_LBL_Repeat.Font = New System.Drawing.Font("Segoe UI", 12.0!, System.Drawing.FontStyle.Regular, System.Drawing.GraphicsUnit.Pixel)
        Me.PP_LBL_Repeat.LYO = "Y=7;X=1"
        Me.PP_LBL_Repeat.Location = New System.Drawing.Point(0, 120)
        Me.PP_LBL_Repeat.Name = "PP_LBL_Repeat"
        Me.PP_LBL_Repeat.Size = New System.Drawing.Size(80, 20)
        Me.PP_LBL_Repeat.ST = "PP_CHK_Repeat"
        Me.PP_LBL_Repeat.SZ = New System.Drawing.Size(80, 20)
        Me.PP_LBL_Repeat.TabIndex = 0
        Me.PP_LBL_Repeat.Tag = ""
        Me.PP_LBL_Repeat.Text = "Wiederholen:"
        Me.PP_LBL_Repeat.TextAlign = System.Drawing.ContentAlignment.TopRight
        '
        'PP_EDT_Format_Z
        '
        Me.PP_EDT_Format_Z.BorderStyle = System.Windows.Forms.BorderStyle.FixedSingle
        Me.PP_EDT_Format_Z.CT = ""
        Me.PP_EDT_Format_Z.Font = New System.Drawing.Font("Segoe UI", 10.0!, System.Drawing.FontStyle.Bold, System.Drawing.GraphicsUnit.Pixel)
        Me.PP_EDT_Format_Z.Linecount = 1
        Me.PP_EDT_Format_Z.LYO = "Y=3;X=4"
        Me.PP_EDT_Format_Z.Location = New System.Drawing.Point(240, 40)
        Me.PP_EDT_Format_Z.Name = "PP_EDT_Format_Z"
        Me.PP_EDT_Format_Z.OPS = ""
        Me.PP_EDT_Format_Z.Size = New System.Drawing.Size(80, 21)
        Me.PP_EDT_Format_Z.ST = "PP_EDT_Format"
        Me.PP_EDT_Format_Z.SZ = New System.Drawing.Size(80, 20)
        Me.PP_EDT_Format_Z.TabIndex = 100
        '
        'PP_LBL_Enable
        '
        Me.PP_LBL_Enable.CT = ""
        Me.PP_LBL_Enable.Font = New System.Drawing.Font("Segoe UI", 12.0!, System.Drawing.FontStyle.Regular, System.Drawing.GraphicsUnit.Pixel)
        Me.PP_LBL_Enable.LYO = "Y=6;X=1"
        Me.PP_LBL_Enable.Location = New System.Drawing.Point(0, 100)
        Me.PP_LBL_Enable.Name = "PP_LBL_Enable"
        Me.PP_LBL_Enable.Size = New System.Drawing.Size(80, 20)
        Me.PP_LBL_Enable.ST = "PP_CHK_Enable"
        Me.PP_LBL_Enable.SZ = New System.Drawing.Size(80, 20)
        Me.PP_LBL_Enable.TabIndex = 0
        Me.PP_LBL_Enable.Tag = ""
        Me.PP_LBL_Enable.Text = "Ausgeben:"
        Me.PP_LBL_Enable.TextAlign = System.Drawing.ContentAlignment.TopRight
        '
        'PP_EDT_Format_Y
        '
        Me.PP_EDT_Format_Y.BorderStyle = System.Windows.Forms.BorderStyle.FixedSingle
        Me.PP_EDT_Format_Y.CT = ""
        Me.PP_EDT_Format_Y.Font = New System.Drawing.Font("Segoe UI", 10.0!, System.Drawing.FontStyle.Bold, System.Drawing.GraphicsUnit.Pixel)
        Me.PP_EDT_Format_Y.Linecount = 1
        Me.PP_EDT_Format_Y.LYO = "Y=3;X=3"
        Me.PP_EDT_Format_Y.Location = New System.Drawing.Point(160, 40)
        Me.PP_EDT_Format_Y.Name = "PP_EDT_Format_Y"
        Me.PP_EDT_Format_Y.OPS = ""
        Me.PP_EDT_Format_Y.Size = New System.Drawing.Size(80, 21)
        Me.PP_EDT_Format_Y.ST = "PP_EDT_Format"
        Me.PP_EDT_Format_Y.SZ = New System.Drawing.Size(80, 20)
        Me.PP_EDT_Format_Y.TabIndex = 100
        '
        'PP_LBL_Order
        '
        Me.PP_LBL_Order.CT = ""
        Me.PP_LBL_Order.Font = New System.Drawing.Font("Segoe UI", 12.0!, System.Drawing.FontStyle.Regular, System.Drawing.GraphicsUnit.Pixel)
        Me.PP_LBL_Order.LYO = "Y=4;X=1"
        Me.PP_LBL_Order.Location = New System.Drawing.Point(0, 60)
        Me.PP_LBL_Order.Name = "PP_LBL_Order"
        Me.PP_LBL_Order.Size = New System.Drawing.Size(80, 20)
        Me.PP_LBL_Order.ST = "PP_UD_Order"
        Me.PP_LBL_Order.SZ = New System.Drawing.Size(80, 20)
        Me.PP_LBL_Order.TabIndex = 0
        Me.PP_LBL_Order.Tag = ""
        Me.PP_LBL_Order.Text = "Reihenfolge:"
        Me.PP_LBL_Order.TextAlign = System.Drawing.ContentAlignment.TopRight
        '
        'PP_EDT_Format_X
        '
        Me.PP_EDT_Format_X.BorderStyle = System.Windows.Forms.BorderStyle.FixedSingle
        Me.PP_EDT_Format_X.CT = ""
        Me.PP_EDT_Format_X.Font = New System.Drawing.Font("Segoe UI", 10.0!, System.Drawing.FontStyle.Bold, System.Drawing.GraphicsUnit.Pixel)
        Me.PP_EDT_Format_X.Linecount = 1
        Me.PP_EDT_Format_X.LYO = "Y=3;X=2"
        Me.PP_EDT_Format_X.Location = New System.Drawing.Point(80, 40)
        Me.PP_EDT_Format_X.Name = "PP_EDT_Format_X"
        Me.PP_EDT_Format_X.OPS = ""
        Me.PP_EDT_Format_X.Size = New System.Drawing.Size(80, 21)
        Me.PP_EDT_Format_X.ST = "PP_EDT_Format"
        Me.PP_EDT_Format_X.SZ = New System.Drawing.Size(80, 20)
        Me.PP_EDT_Format_X.TabIndex = 100
        '
        'PP_CHK_Enable_X
        '
        Me.PP_CHK_Enable_X.BackColor = System.Drawing.Color.White
        Me.PP_CHK_Enable_X.ControlText = ""
        Me.PP_CHK_Enable_X.DefaultValue = True
        Me.PP_CHK_Enable_X.Font = New System.Drawing.Font("Segoe UI", 13.0!, System.Drawing.FontStyle.Bold, System.Drawing.GraphicsUnit.Pixel)
        Me.PP_CHK_Enable_X.LayoutName = "Y=6;X=2;No_Text;Align=C"
        Me.PP_CHK_Enable_X.Location = New System.Drawing.Point(80, 100)
        Me.PP_CHK_Enable_X.Name = "PP_CHK_Enable_X"
        Me.PP_CHK_Enable_X.Size = New System.Drawing.Size(80, 20)
        Me.PP_CHK_Enable_X.ToolTipText = "PP_CHK_Enable"
        Me.PP_CHK_Enable_X.DefaultSize = New System.Drawing.Size(80, 20)
        Me.PP_CHK_Enable_X.TabIndex = 100
        '
        'PP_EDT_Name_S
        '
        Me.PP_EDT_Name_S.BorderStyle = System.Windows.Forms.BorderStyle.FixedSingle
        Me.PP_EDT_Name_S.CT = ""
        Me.PP_EDT_Name_S.Font = New System.Drawing.Font("Segoe UI", 10.0!, System.Drawing.FontStyle.Bold, System.Drawing.GraphicsUnit.Pixel)
        Me.PP_EDT_Name_S.Linecount = 1
        Me.PP_EDT_Name_S.LYO = "Y=2;X=8"
        Me.PP_EDT_Name_S.Location = New System.Drawing.Point(560, 20)
        Me.PP_EDT_Name_S.Name = "PP_EDT_Name_S"
        Me.PP_EDT_Name_S.OPS = ""
        Me.PP_EDT_Name_S.Size = New System.Drawing.Size(80, 21)
        Me.PP_EDT_Name_S.ST = "PP_EDT_Name"
        Me.PP_EDT_Name_S.SZ = New System.Drawing.Size(80, 20)
        Me.PP_EDT_Name_S.TabIndex = 100
        '
        'PP_CHK_Enable_Y
        '
        Me.PP_CHK_Enable_Y.BackColor = System.Drawing.Color.White
        Me.PP_CHK_Enable_Y.ControlText = ""
        Me.PP_CHK_Enable_Y.DefaultValue = True
        Me.PP_CHK_Enable_Y.Font = New System.Drawing.Font("Segoe UI", 13.0!, System.Drawing.FontStyle.Bold, System.Drawing.GraphicsUnit.Pixel)
        Me.PP_CHK_Enable_Y.LayoutName = "Y=6;X=3;No_Text;Align=C"
        Me.PP_CHK_Enable_Y.Location = New System.Drawing.Point(160, 100)
        Me.PP_CHK_Enable_Y.Name = "PP_CHK_Enable_Y"
        Me.PP_CHK_Enable_Y.Size = New System.Drawing.Size(80, 20)
        Me.PP_CHK_Enable_Y.ToolTipText = "PP_CHK_Enable"
        Me.PP_CHK_Enable_Y.DefaultSize = New System.Drawing.Size(80, 20)
        Me.PP_CHK_Enable_Y.TabIndex = 100
        '
        'PP_EDT_Name_F
        '
        Me.PP_EDT_Name_F.BorderStyle = System.Windows.Forms.BorderStyle.FixedSingle
        Me.PP_EDT_Name_F.CT = ""
        Me.PP_EDT_Name_F.Font = New System.Drawing.Font("Segoe UI", 10.0!, System.Drawing.FontStyle.Bold, System.Drawing.GraphicsUnit.Pixel)
        Me.PP_EDT_Name_F.Linecount = 1
        Me.PP_EDT_Name_F.LYO = "Y=2;X=7"
        Me.PP_EDT_Name_F.Location = New System.Drawing.Point(480, 20)
        Me.PP_EDT_Name_F.Name = "PP_EDT_Name_F"
        Me.PP_EDT_Name_F.OPS = ""
        Me.PP_EDT_Name_F.Size = New System.Drawing.Size(80, 21)
        Me.PP_EDT_Name_F.ST = "PP_EDT_Name"
        Me.PP_EDT_Name_F.SZ = New System.Drawing.Size(80, 20)
        Me.PP_EDT_Name_F.TabIndex = 100
        '
        'PP_CHK_Enable_Z
        '
        Me.PP_CHK_Enable_Z.BackColor = System.Drawing.Color.White
        Me.PP_CHK_Enable_Z.ControlText = ""
        Me.PP_CHK_Enable_Z.DefaultValue = True
        Me.PP_CHK_Enable_Z.Font = New System.Drawing.Font("Segoe UI", 13.0!, System.Drawing.FontStyle.Bold, System.Drawing.GraphicsUnit.Pixel)
        Me.PP_CHK_Enable_Z.LayoutName = "Y=6;X=4;No_Text;Align=C"
        Me.PP_CHK_Enable_Z.Location = New System.Drawing.Point(240, 100)
        Me.PP_CHK_Enable_Z.Name = "PP_CHK_Enable_Z"
        Me.PP_CHK_Enable_Z.Size = New System.Drawing.Size(80, 20)
        Me.PP_CHK_Enable_Z.ToolTipText = "PP_CHK_Enable"
        Me.PP_CHK_Enable_Z.DefaultSize = New System.Drawing.Size(80, 20)
        Me.PP_CHK_Enable_Z.TabIndex = 100
        '
        'PP_EDT_Name_J
        '
        Me.PP_EDT_Name_J.BorderStyle = System.Windows.Forms.BorderStyle.FixedSingle
        Me.PP_EDT_Name_J.CT = ""
        Me.PP_EDT_Name_J.Font = New System.Drawing.Font("Segoe UI", 10.0!, System.Drawing.FontStyle.Bold, System.Drawing.GraphicsUnit.Pixel)
        Me.PP_EDT_Name_J.Linecount = 1
        Me.PP_EDT_Name_J.LYO = "Y=2;X=6"
        Me.PP_EDT_Name_J.Location = New System.Drawing.Point(400, 20)
        Me.PP_EDT_Name_J.Name = "PP_EDT_Name_J"
        Me.PP_EDT_Name_J.OPS = ""
        Me.PP_EDT_Name_J.Size = New System.Drawing.Size(80, 21)
        Me.PP_EDT_Name_J.ST = "PP_EDT_Name"
        Me.PP_EDT_Name_J.SZ = New System.Drawing.Size(80, 20)
        Me.PP_EDT_Name_J.TabIndex = 100
        '
        'PP_CHK_Enable_I
        '
        Me.PP_CHK_Enable_I.BackColor = System.Drawing.Color.White
        Me.PP_CHK_Enable_I.ControlText = ""
        Me.PP_CHK_Enable_I.DefaultValue = True
        Me.PP_CHK_Enable_I.Font = New System.Drawing.Font("Segoe UI", 13.0!, System.Drawing.FontStyle.Bold, System.Drawing.GraphicsUnit.Pixel)
        Me.PP_CHK_Enable_I.LayoutName = "Y=6;X=5;No_Text;Align=C"
        Me.PP_CHK_Enable_I.Location = New System.Drawing.Point(320, 100)
        Me.PP_CHK_Enable_I.Name = "PP_CHK_Enable_I"
        Me.PP_CHK_Enable_I.Size = New System.Drawing.Size(80, 20)
        Me.PP_CHK_Enable_I.ToolTipText = "PP_CHK_Enable"
        Me.PP_CHK_Enable_I.DefaultSize = New System.Drawing.Size(80, 20)
        Me.PP_CHK_Enable_I.TabIndex = 100
        '
        'PP_EDT_Name_I
        '
        Me.PP_EDT_Name_I.BorderStyle = System.Windows.Forms.BorderStyle.FixedSingle
        Me.PP_EDT_Name_I.CT = ""
        Me.PP_EDT_Name_I.Font = New System.Drawing.Font("Segoe UI", 10.0!, System.Drawing.FontStyle.Bold, System.Drawing.GraphicsUnit.Pixel)
        Me.PP_EDT_Name_I.Linecount = 1
        Me.PP_EDT_Name_I.LYO = "Y=2;X=5"
        Me.PP_EDT_Name_I.Location = New System.Drawing.Point(320, 20)
        Me.PP_EDT_Name_I.Name = "PP_EDT_Name_I"
        Me.PP_EDT_Name_I.OPS = ""
        Me.PP_EDT_Name_I.Size = New System.Drawing.Size(80, 21)
        Me.PP_EDT_Name_I.ST = "PP_EDT_Name"
        Me.PP_EDT_Name_I.SZ = New System.Drawing.Size(80, 20)
        Me.PP_EDT_Name_I.TabIndex = 100
        '
        'PP_CHK_Enable_J
        '
        Me.PP_CHK_Enable_J.BackColor = System.Drawing.Color.White
        Me.PP_CHK_Enable_J.ControlText = ""
        Me.PP_CHK_Enable_J.DefaultValue = True
        Me.PP_CHK_Enable_J.Font = New System.Drawing.Font("Segoe UI", 13.0!, System.Drawing.FontStyle.Bold, System.Drawing.GraphicsUnit.Pixel)
        Me.PP_CHK_Enable_J.LayoutName = "Y=6;X=6;No_Text;Align=C"
        Me.PP_CHK_Enable_J.Location = New System.Drawing.Point(400, 100)
        Me.PP_CHK_Enable_J.Name = "PP_CHK_Enable_J"
        Me.PP_CHK_Enable_J.Size = New System.Drawing.Size(80, 20)
        Me.PP_CHK_Enable_J.ToolTipText = "PP_CHK_Enable"
        Me.PP_CHK_Enable_J.DefaultSize = New System.Drawing.Size(80, 20)
        Me.PP_CHK_Enable_J.TabIndex = 100
        '
        'PP_EDT_Name_Z
        '
        Me.PP_EDT_Name_Z.BorderStyle = System.Windows.Forms.BorderStyle.FixedSingle
        Me.PP_EDT_Name_Z.CT = ""
        Me.PP_EDT_Name_Z.Font = New System.Drawing.Font("Segoe UI", 10.0!, System.Drawing.FontStyle.Bold, System.Drawing.GraphicsUnit.Pixel)
        Me.PP_EDT_Name_Z.Linecount = 1
        Me.PP_EDT_Name_Z.LYO = "Y=2;X=4"
        Me.PP_EDT_Name_Z.Location = New System.Drawing.Point(240, 20)
        Me.PP_EDT_Name_Z.Name = "PP_EDT_Name_Z"
        Me.PP_EDT_Name_Z.OPS = ""
        Me.PP_EDT_Name_Z.Size = New System.Drawing.Size(80, 21)
        Me.PP_EDT_Name_Z.ST = "PP_EDT_Name"
        Me.PP_EDT_Name_Z.SZ = New System.Drawing.Size(80, 20)
        Me.PP_EDT_Name_Z.TabIndex = 100
        '
        'PP_CHK_Enable_F
        '
        Me.PP_CHK_Enable_F.BackColor = System.Drawing.Color.White
        Me.PP_CHK_Enable_F.ControlText = ""
        Me.PP_CHK_Enable_F.DefaultValue = True
        Me.PP_CHK_Enable_F.Font = New System.Drawing.Font("Segoe UI", 13.0!, System.Drawing.FontStyle.Bold, System.Drawing.GraphicsUnit.Pixel)
        Me.PP_CHK_Enable_F.LayoutName = "Y=6;X=7;No_Text;Align=C"
        Me.PP_CHK_Enable_F.Location = New System.Drawing.Point(480, 100)
        Me.PP_CHK_Enable_F.Name = "PP_CHK_Enable_F"
        Me.PP_CHK_Enable_F.Size = New System.Drawing.Size(80, 20)
        Me.PP_CHK_Enable_F.ToolTipText = "PP_CHK_Enable"
        Me.PP_CHK_Enable_F.DefaultSize = New System.Drawing.Size(80, 20)
        Me.PP_CHK_Enable_F.TabIndex = 100
        '
        'PP_EDT_Name_Y
        '
        Me.PP_EDT_Name_Y.BorderStyle = System.Windows.Forms.BorderStyle.FixedSingle
        Me.PP_EDT_Name_Y.CT = ""
        Me.PP_EDT_Name_Y.Font = New System.Drawing.Font("Segoe UI", 10.0!, System.Drawing.FontStyle.Bold, System.Drawing.GraphicsUnit.Pixel)
        Me.PP_EDT_Name_Y.Linecount = 1
        Me.PP_EDT_Name_Y.LYO = "Y=2;X=3"
        Me.PP_EDT_Name_Y.Location = New System.Drawing.Point(160, 20)
        Me.PP_EDT_Name_Y.Name = "PP_EDT_Name_Y"
        Me.PP_EDT_Name_Y.OPS = ""
        Me.PP_EDT_Name_Y.Size = New System.Drawing.Size(80, 21)
        Me.PP_EDT_Name_Y.ST = "PP_EDT_Name"
        Me.PP_EDT_Name_Y.SZ = New System.Drawing.Size(80, 20)
        Me.PP_EDT_Name_Y.TabIndex = 100
        '
        'PP_CHK_Enable_S
        '
        Me.PP_CHK_Enable_S.BackColor = System.Drawing.Color.White
        Me.PP_CHK_Enable_S.ControlText = ""
        Me.PP_CHK_Enable_S.DefaultValue = True
        Me.PP_CHK_Enable_S.Font = New System.Drawing.Font("Segoe UI", 13.0!, System.Drawing.FontStyle.Bold, System.Drawing.GraphicsUnit.Pixel)
        Me.PP_CHK_Enable_S.LayoutName = "Y=6;X=8;No_Text;Align=C"
        Me.PP_CHK_Enable_S.Location = New System.Drawing.Point(560, 100)
        Me.PP_CHK_Enable_S.Name = "PP_CHK_Enable_S"
        Me.PP_CHK_Enable_S.Size = New System.Drawing.Size(80, 20)
        Me.PP_CHK_Enable_S.ToolTipText = "PP_CHK_Enable"
        Me.PP_CHK_Enable_S.DefaultSize = New System.Drawing.Size(80, 20)
        Me.PP_CHK_Enable_S.TabIndex = 100
        '
        'PP_EDT_Name_X
        '
        Me.PP_EDT_Name_X.BorderStyle = System.Windows.Forms.BorderStyle.FixedSingle
        Me.PP_EDT_Name_X.CT = ""
        Me.PP_EDT_Name_X.Font = New System.Drawing.Font("Segoe UI", 10.0!, System.Drawing.FontStyle.Bold, System.Drawing.GraphicsUnit.Pixel)
        Me.PP_EDT_Name_X.Linecount = 1
        Me.PP_EDT_Name_X.LYO = "Y=2;X=2"
        Me.PP_EDT_Name_X.Location = New System.Drawing.Point(80, 20)
        Me.PP_EDT_Name_X.Name = "PP_EDT_Name_X"
        Me.PP_EDT_Name_X.OPS = ""
        Me.PP_EDT_Name_X.Size = New System.Drawing.Size(80, 21)
        Me.PP_EDT_Name_X.ST = "PP_EDT_Name"
        Me.PP_EDT_Name_X.SZ = New System.Drawing.Size(80, 20)
        Me.PP_EDT_Name_X.TabIndex = 100
        '
        'PP_UD_Order_X
        '
        Me.PP_UD_Order_X.Auto = False
        Me.PP_UD_Order_X.BackColor = System.Drawing.Color.White
        Me.PP_UD_Order_X.ControlText = ""
        Me.PP_UD_Order_X.Custom_Format = ""
        Me.PP_UD_Order_X.Def = 2.0R
        Me.PP_UD_Order_X.Inc = -1.0R
        Me.PP_UD_Order_X.LayoutName = "Y=4;X=2;ALIGN=L"
        Me.PP_UD_Order_X.Location = New System.Drawing.Point(80, 60)
        Me.PP_UD_Order_X.Margin = New System.Windows.Forms.Padding(5)
        Me.PP_UD_Order_X.Max = 10.0R
        Me.PP_UD_Order_X.Min = 1.0R
        Me.PP_UD_Order_X.Name = "PP_UD_Order_X"
        Me.PP_UD_Order_X.OPS = ""
        Me.PP_UD_Order_X.Size = New System.Drawing.Size(80, 20)
        Me.PP_UD_Order_X.ToolTipText = "PP_UD_Order"
        Me.PP_UD_Order_X.Stellen = -1
        Me.PP_UD_Order_X.Steps = False
        Me.PP_UD_Order_X.DefaultSize = New System.Drawing.Size(80, 20)
        Me.PP_UD_Order_X.TabIndex = 100
        Me.PP_UD_Order_X.Tag = ""
        Me.PP_UD_Order_X.Unit = Calleza.Unit2.[Integer]
        '
        'PP_UD_Start_N
        '
        Me.PP_UD_Start_N.Auto = False
        Me.PP_UD_Start_N.BackColor = System.Drawing.Color.White
        Me.PP_UD_Start_N.ControlText = ""
        Me.PP_UD_Start_N.Custom_Format = ""
        Me.PP_UD_Start_N.Def = 1.0R
        Me.PP_UD_Start_N.Inc = -1.0R
        Me.PP_UD_Start_N.LayoutName = "Y=8;X=9;ALIGN=L"
        Me.PP_UD_Start_N.Location = New System.Drawing.Point(640, 140)
        Me.PP_UD_Start_N.Margin = New System.Windows.Forms.Padding(5)
        Me.PP_UD_Start_N.Max = 100000.0R
        Me.PP_UD_Start_N.Min = 0.0R
        Me.PP_UD_Start_N.Name = "PP_UD_Start_N"
        Me.PP_UD_Start_N.OPS = ""
        Me.PP_UD_Start_N.Size = New System.Drawing.Size(80, 20)
        Me.PP_UD_Start_N.ToolTipText = "PP_UD_Start_N"
        Me.PP_UD_Start_N.Stellen = -1
        Me.PP_UD_Start_N.Steps = False
        Me.PP_UD_Start_N.DefaultSize = New System.Drawing.Size(80, 20)
        Me.PP_UD_Start_N.TabIndex = 100
        Me.PP_UD_Start_N.Tag = ""
        Me.PP_UD_Start_N.Unit = Calleza.Unit2.[Integer]
        '
        'PP_UD_Order_Y
        '
        Me.PP_UD_Order_Y.Auto = False
        Me.PP_UD_Order_Y.BackColor = System.Drawing.Color.White
        Me.PP_UD_Order_Y.ControlText = ""
        Me.PP_UD_Order_Y.Custom_Format = ""
        Me.PP_UD_Order_Y.Def = 3.0R
        Me.PP_UD_Order_Y.Inc = -1.0R
        Me.PP_UD_Order_Y.LayoutName = "Y=4;X=3;ALIGN=L"
        Me.PP_UD_Order_Y.Location = New System.Drawing.Point(160, 60)
        Me.PP_UD_Order_Y.Margin = New System.Windows.Forms.Padding(5)
        Me.PP_UD_Order_Y.Max = 10.0R
        Me.PP_UD_Order_Y.Min = 1.0R
        Me.PP_UD_Order_Y.Name = "PP_UD_Order_Y"
        Me.PP_UD_Order_Y.OPS = ""
        Me.PP_UD_Order_Y.Size = New System.Drawing.Size(80, 20)
        Me.PP_UD_Order_Y.ToolTipText = "PP_UD_Order"
        Me.PP_UD_Order_Y.Stellen = -1
        Me.PP_UD_Order_Y.Steps = False
        Me.PP_UD_Order_Y.DefaultSize = New System.Drawing.Size(80, 20)
        Me.PP_UD_Order_Y.TabIndex = 100
        Me.PP_UD_Order_Y.Tag = ""
        Me.PP_UD_Order_Y.Unit = Calleza.Unit2.[Integer]
        '
        'ProgramLabelFG00
        '
        Me.ProgramLabelFG00.CT = ""
        Me.ProgramLabelFG00.Font = New System.Drawing.Font("Segoe UI", 12.0!, System.Drawing.FontStyle.Regular, System.Drawing.GraphicsUnit.Pixel)
        Me.ProgramLabelFG00.LYO = "Y=8;X=5;L=2"
        Me.ProgramLabelFG00.Location = New System.Drawing.Point(400, 140)
        Me.ProgramLabelFG00.Name = "PP_LBL_F_G00"
        Me.ProgramLabelFG00.Size = New System.Drawing.Size(80, 20)
        Me.ProgramLabelFG00.ST = "PP_EDT_F_G00"
        Me.ProgramLabelFG00.SZ = New System.Drawing.Size(80, 20)
        Me.ProgramLabelFG00.TabIndex = 0
        Me.ProgramLabelFG00.Tag = ""
        Me.ProgramLabelFG00.Text = "Eilgang XY:"
        Me.ProgramLabelFG00.TextAlign = System.Drawing.ContentAlignment.TopRight
        '
        'PP_UD_Order_Z
        '
        Me.PP_UD_Order_Z.Auto = False
        Me.PP_UD_Order_Z.BackColor = System.Drawing.Color.White
        Me.PP_UD_Order_Z.ControlText = ""
        Me.PP_UD_Order_Z.Custom_Format = ""
        Me.PP_UD_Order_Z.Def = 4.0R
        Me.PP_UD_Order_Z.Inc = -1.0R
        Me.PP_UD_Order_Z.LayoutName = "Y=4;X=4;ALIGN=L"
        Me.PP_UD_Order_Z.Location = New System.Drawing.Point(240, 60)
        Me.PP_UD_Order_Z.Margin = New System.Windows.Forms.Padding(5)
        Me.PP_UD_Order_Z.Max = 10.0R
        Me.PP_UD_Order_Z.Min = 1.0R
        Me.PP_UD_Order_Z.Name = "PP_UD_Order_Z"
        Me.PP_UD_Order_Z.OPS = ""
        Me.PP_UD_Order_Z.Size = New System.Drawing.Size(80, 20)
        Me.PP_UD_Order_Z.ToolTipText = "PP_UD_Order"
        Me.PP_UD_Order_Z.Stellen = -1
        Me.PP_UD_Order_Z.Steps = False
        Me.PP_UD_Order_Z.DefaultSize = New System.Drawing.Size(80, 20)
        Me.PP_UD_Order_Z.TabIndex = 100
        Me.PP_UD_Order_Z.Tag = ""
        Me.PP_UD_Order_Z.Unit = Calleza.Unit2.[Integer]
        '
        'PP_CHK_Repeat_N
        '
        Me.PP_CHK_Repeat_N.BackColor = System.Drawing.Color.White
        Me.PP_CHK_Repeat_N.ControlText = ""
        Me.PP_CHK_Repeat_N.DefaultValue = False
        Me.PP_CHK_Repeat_N.Font = New System.Drawing.Font("Segoe UI", 13.0!, System.Drawing.FontStyle.Bold, System.Drawing.GraphicsUnit.Pixel)
        Me.PP_CHK_Repeat_N.LayoutName = "Y=7;X=9;No_Text;Align=C"
        Me.PP_CHK_Repeat_N.Location = New System.Drawing.Point(640, 120)
        Me.PP_CHK_Repeat_N.Name = "PP_CHK_Repeat_N"
        Me.PP_CHK_Repeat_N.Size = New System.Drawing.Size(80, 20)
        Me.PP_CHK_Repeat_N.ToolTipText = "PP_CHK_Repeat"
        Me.PP_CHK_Repeat_N.DefaultSize = New System.Drawing.Size(80, 20)
        Me.PP_CHK_Repeat_N.TabIndex = 100
        Me.PP_CHK_Repeat_N.Visible = False
        '
        'PP_UD_Order_I
        '
        Me.PP_UD_Order_I.Auto = False
        Me.PP_UD_Order_I.BackColor = System.Drawing.Color.White
        Me.PP_UD_Order_I.ControlText = ""
        Me.PP_UD_Order_I.Custom_Format = ""
        Me.PP_UD_Order_I.Def = 5.0R
        Me.PP_UD_Order_I.Inc = -1.0R
        Me.PP_UD_Order_I.LayoutName = "Y=4;X=5;ALIGN=L"
        Me.PP_UD_Order_I.Location = New System.Drawing.Point(320, 60)
        Me.PP_UD_Order_I.Margin = New System.Windows.Forms.Padding(5)
        Me.PP_UD_Order_I.Max = 10.0R
        Me.PP_UD_Order_I.Min = 1.0R
        Me.PP_UD_Order_I.Name = "PP_UD_Order_I"
        Me.PP_UD_Order_I.OPS = ""
        Me.PP_UD_Order_I.Size = New System.Drawing.Size(80, 20)
        Me.PP_UD_Order_I.ToolTipText = "PP_UD_Order"
        Me.PP_UD_Order_I.Stellen = -1
        Me.PP_UD_Order_I.Steps = False
        Me.PP_UD_Order_I.DefaultSize = New System.Drawing.Size(80, 20)
        Me.PP_UD_Order_I.TabIndex = 100
        Me.PP_UD_Order_I.Tag = ""
        Me.PP_UD_Order_I.Unit = Calleza.Unit2.[Integer]
        '
        'PP_UD_Order_N
        '
        Me.PP_UD_Order_N.Auto = False
        Me.PP_UD_Order_N.BackColor = System.Drawing.Color.White
        Me.PP_UD_Order_N.ControlText = ""
        Me.PP_UD_Order_N.Custom_Format = ""
        Me.PP_UD_Order_N.Def = 1.0R
        Me.PP_UD_Order_N.Inc = -1.0R
        Me.PP_UD_Order_N.LayoutName = "Y=4;X=9;ALIGN=L"
        Me.PP_UD_Order_N.Location = New System.Drawing.Point(640, 60)
        Me.PP_UD_Order_N.Margin = New System.Windows.Forms.Padding(5)
        Me.PP_UD_Order_N.Max = 10.0R
        Me.PP_UD_Order_N.Min = 1.0R
        Me.PP_UD_Order_N.Name = "PP_UD_Order_N"
        Me.PP_UD_Order_N.OPS = ""
        Me.PP_UD_Order_N.Size = New System.Drawing.Size(80, 20)
        Me.PP_UD_Order_N.ToolTipText = "PP_UD_Order"
        Me.PP_UD_Order_N.Stellen = -1
        Me.PP_UD_Order_N.Steps = False
        Me.PP_UD_Order_N.DefaultSize = New System.Drawing.Size(80, 20)
        Me.PP_UD_Order_N.TabIndex = 100
        Me.PP_UD_Order_N.Tag = ""
        Me.PP_UD_Order_N.Unit = Calleza.Unit2.[Integer]
        '
        'PP_UD_Order_J
        '
        Me.PP_UD_Order_J.Auto = False
        Me.PP_UD_Order_J.BackColor = System.Drawing.Color.White
        Me.PP_UD_Order_J.ControlText = ""
        Me.PP_UD_Order_J.Custom_Format = ""
        Me.PP_UD_Order_J.Def = 6.0R
        Me.PP_UD_Order_J.Inc = -1.0R
        Me.PP_UD_Order_J.LayoutName = "Y=4;X=6;ALIGN=L"
        Me.PP_UD_Order_J.Location = New System.Drawing.Point(400, 60)
        Me.PP_UD_Order_J.Margin = New System.Windows.Forms.Padding(5)
        Me.PP_UD_Order_J.Max = 10.0R
        Me.PP_UD_Order_J.Min = 1.0R
        Me.PP_UD_Order_J.Name = "PP_UD_Order_J"
        Me.PP_UD_Order_J.OPS = ""
        Me.PP_UD_Order_J.Size = New System.Drawing.Size(80, 20)
        Me.PP_UD_Order_J.ToolTipText = "PP_UD_Order"
        Me.PP_UD_Order_J.Stellen = -1
        Me.PP_UD_Order_J.Steps = False
        Me.PP_UD_Order_J.DefaultSize = New System.Drawing.Size(80, 20)
        Me.PP_UD_Order_J.TabIndex = 100
        Me.PP_UD_Order_J.Tag = ""
        Me.PP_UD_Order_J.Unit = Calleza.Unit2.[Integer]
        '
        'PP_UD_Scale_N
        '
        Me.PP_UD_Scale_N.Auto = False
        Me.PP_UD_Scale_N.BackColor = System.Drawing.Color.White
        Me.PP_UD_Scale_N.ControlText = ""
        Me.PP_UD_Scale_N.Custom_Format = ""
        Me.PP_UD_Scale_N.Def = 1.0R
        Me.PP_UD_Scale_N.Inc = -1.0R
        Me.PP_UD_Scale_N.LayoutName = "Y=5;X=9;ALIGN=L"
        Me.PP_UD_Scale_N.Location = New System.Drawing.Point(640, 80)
        Me.PP_UD_Scale_N.Margin = New System.Windows.Forms.Padding(5)
        Me.PP_UD_Scale_N.Max = 1000.0R
        Me.PP_UD_Scale_N.Min = -1000.0R
        Me.PP_UD_Scale_N.Name = "PP_UD_Scale_N"
        Me.PP_UD_Scale_N.OPS = ""
        Me.PP_UD_Scale_N.Size = New System.Drawing.Size(80, 20)
        Me.PP_UD_Scale_N.ToolTipText = "PP_UD_Scale"
        Me.PP_UD_Scale_N.Stellen = -1
        Me.PP_UD_Scale_N.Steps = False
        Me.PP_UD_Scale_N.DefaultSize = New System.Drawing.Size(80, 20)
        Me.PP_UD_Scale_N.TabIndex = 100
        Me.PP_UD_Scale_N.Tag = ""
        Me.PP_UD_Scale_N.Unit = Calleza.Unit2.Float_Faktor
        '
        'PP_UD_Order_F
        '
        Me.PP_UD_Order_F.Auto = False
        Me.PP_UD_Order_F.BackColor = System.Drawing.Color.White
        Me.PP_UD_Order_F.ControlText = ""
        Me.PP_UD_Order_F.Custom_Format = ""
        Me.PP_UD_Order_F.Def = 7.0R
        Me.PP_UD_Order_F.Inc = -1.0R
        Me.PP_UD_Order_F.LayoutName = "Y=4;X=7;ALIGN=L"
        Me.PP_UD_Order_F.Location = New System.Drawing.Point(480, 60)
        Me.PP_UD_Order_F.Margin = New System.Windows.Forms.Padding(5)
        Me.PP_UD_Order_F.Max = 10.0R
        Me.PP_UD_Order_F.Min = 1.0R
        Me.PP_UD_Order_F.Name = "PP_UD_Order_F"
        Me.PP_UD_Order_F.OPS = ""
        Me.PP_UD_Order_F.Size = New System.Drawing.Size(80, 20)
        Me.PP_UD_Order_F.ToolTipText = "PP_UD_Order"
        Me.PP_UD_Order_F.Stellen = -1
        Me.PP_UD_Order_F.Steps = False
        Me.PP_UD_Order_F.DefaultSize = New System.Drawing.Size(80, 20)
        Me.PP_UD_Order_F.TabIndex = 100
        Me.PP_UD_Order_F.Tag = ""
        Me.PP_UD_Order_F.Unit = Calleza.Unit2.[Integer]
        '
        'PP_CHK_Enable_N
        '
        Me.PP_CHK_Enable_N.BackColor = System.Drawing.Color.White
        Me.PP_CHK_Enable_N.ControlText = ""
        Me.PP_CHK_Enable_N.DefaultValue = True
        Me.PP_CHK_Enable_N.Font = New System.Drawing.Font("Segoe UI", 13.0!, System.Drawing.FontStyle.Bold, System.Drawing.GraphicsUnit.Pixel)
        Me.PP_CHK_Enable_N.LayoutName = "Y=6;X=9;No_Text;Align=C"
        Me.PP_CHK_Enable_N.Location = New System.Drawing.Point(640, 100)
        Me.PP_CHK_Enable_N.Name = "PP_CHK_Enable_N"
        Me.PP_CHK_Enable_N.Size = New System.Drawing.Size(80, 20)
        Me.PP_CHK_Enable_N.ToolTipText = "PP_CHK_Enable"
        Me.PP_CHK_Enable_N.DefaultSize = New System.Drawing.Size(80, 20)
        Me.PP_CHK_Enable_N.TabIndex = 100
        '
        'PP_UD_Order_S
        '
        Me.PP_UD_Order_S.Auto = False
        Me.PP_UD_Order_S.BackColor = System.Drawing.Color.White
        Me.PP_UD_Order_S.ControlText = ""
        Me.PP_UD_Order_S.Custom_Format = ""
        Me.PP_UD_Order_S.Def = 8.0R
        Me.PP_UD_Order_S.Inc = -1.0R
        Me.PP_UD_Order_S.LayoutName = "Y=4;X=8;ALIGN=L"
        Me.PP_UD_Order_S.Location = New System.Drawing.Point(560, 60)
        Me.PP_UD_Order_S.Margin = New System.Windows.Forms.Padding(5)
        Me.PP_UD_Order_S.Max = 10.0R
        Me.PP_UD_Order_S.Min = 1.0R
        Me.PP_UD_Order_S.Name = "PP_UD_Order_S"
        Me.PP_UD_Order_S.OPS = ""
        Me.PP_UD_Order_S.Size = New System.Drawing.Size(80, 20)
        Me.PP_UD_Order_S.ToolTipText = "PP_UD_Order"
        Me.PP_UD_Order_S.Stellen = -1
        Me.PP_UD_Order_S.Steps = False
        Me.PP_UD_Order_S.DefaultSize = New System.Drawing.Size(80, 20)
        Me.PP_UD_Order_S.TabIndex = 100
        Me.PP_UD_Order_S.Tag = ""
        Me.PP_UD_Order_S.Unit = Calleza.Unit2.[Integer]
        '
        'LabelN
        '
        Me.LabelN.CT = ""
        Me.LabelN.Font = New System.Drawing.Font("Segoe UI", 12.0!, System.Drawing.FontStyle.Regular, System.Drawing.GraphicsUnit.Pixel)
        Me.LabelN.LYO = "Y=1;X=9"
        Me.LabelN.Location = New System.Drawing.Point(640, 0)
        Me.LabelN.Name = "lbl_N"
        Me.LabelN.Size = New System.Drawing.Size(80, 20)
        Me.LabelN.ST = """N:"""
        Me.LabelN.SZ = New System.Drawing.Size(80, 20)
        Me.LabelN.TabIndex = 0
        Me.LabelN.Tag = ""
        Me.LabelN.Text = "N:"
        Me.LabelN.TextAlign = System.Drawing.ContentAlignment.MiddleCenter
        '
        'PP_UD_Scale_X
        '
        Me.PP_UD_Scale_X.Auto = False
        Me.PP_UD_Scale_X.BackColor = System.Drawing.Color.White
        Me.PP_UD_Scale_X.ControlText = ""
        Me.PP_UD_Scale_X.Custom_Format = ""
        Me.PP_UD_Scale_X.Def = 1.0R
        Me.PP_UD_Scale_X.Inc = -1.0R
        Me.PP_UD_Scale_X.LayoutName = "Y=5;X=2;ALIGN=L"
        Me.PP_UD_Scale_X.Location = New System.Drawing.Point(80, 80)
        Me.PP_UD_Scale_X.Margin = New System.Windows.Forms.Padding(5)
        Me.PP_UD_Scale_X.Max = 1000.0R
        Me.PP_UD_Scale_X.Min = -1000.0R
        Me.PP_UD_Scale_X.Name = "PP_UD_Scale_X"
        Me.PP_UD_Scale_X.OPS = ""
        Me.PP_UD_Scale_X.Size = New System.Drawing.Size(80, 20)
        Me.PP_UD_Scale_X.ToolTipText = "PP_UD_Scale"
        Me.PP_UD_Scale_X.Stellen = -1
        Me.PP_UD_Scale_X.Steps = False
        Me.PP_UD_Scale_X.DefaultSize = New System.Drawing.Size(80, 20)
        Me.PP_UD_Scale_X.TabIndex = 100
        Me.PP_UD_Scale_X.Tag = ""
        Me.PP_UD_Scale_X.Unit = Calleza.Unit2.Float_Faktor
        '
        'PP_LBL_Down_Z
        '
        Me.PP_LBL_Down_Z.CT = ""
        Me.PP_LBL_Down_Z.Font = New System.Drawing.Font("Segoe UI", 12.0!, System.Drawing.FontStyle.Regular, System.Drawing.GraphicsUnit.Pixel)
        Me.PP_LBL_Down_Z.LYO = "Y=10;X=1;L=3"
        Me.PP_LBL_Down_Z.Location = New System.Drawing.Point(160, 180)
        Me.PP_LBL_Down_Z.Name = "PP_LBL_Down_Z"
        Me.PP_LBL_Down_Z.Size = New System.Drawing.Size(80, 20)
        Me.PP_LBL_Down_Z.ST = "PP_EDT_Down_Z"
        Me.PP_LBL_Down_Z.SZ = New System.Drawing.Size(80, 20)
        Me.PP_LBL_Down_Z.TabIndex = 0
        Me.PP_LBL_Down_Z.Tag = ""
        Me.PP_LBL_Down_Z.Text = "Runter:"
        Me.PP_LBL_Down_Z.TextAlign = System.Drawing.ContentAlignment.TopRight
        '
        'PP_UD_Scale_Y
        '
        Me.PP_UD_Scale_Y.Auto = False
        Me.PP_UD_Scale_Y.BackColor = System.Drawing.Color.White
        Me.PP_UD_Scale_Y.ControlText = ""
        Me.PP_UD_Scale_Y.Custom_Format = ""
        Me.PP_UD_Scale_Y.Def = 1.0R
        Me.PP_UD_Scale_Y.Inc = -1.0R
        Me.PP_UD_Scale_Y.LayoutName = "Y=5;X=3;ALIGN=L"
        Me.PP_UD_Scale_Y.Location = New System.Drawing.Point(160, 80)
        Me.PP_UD_Scale_Y.Margin = New System.Windows.Forms.Padding(5)
        Me.PP_UD_Scale_Y.Max = 1000.0R
        Me.PP_UD_Scale_Y.Min = -1000.0R
        Me.PP_UD_Scale_Y.Name = "PP_UD_Scale_Y"
        Me.PP_UD_Scale_Y.OPS = ""
        Me.PP_UD_Scale_Y.Size = New System.Drawing.Size(80, 20)
        Me.PP_UD_Scale_Y.ToolTipText = "PP_UD_Scale"
        Me.PP_UD_Scale_Y.Stellen = -1
        Me.PP_UD_Scale_Y.Steps = False
        Me.PP_UD_Scale_Y.DefaultSize = New System.Drawing.Size(80, 20)
        Me.PP_UD_Scale_Y.TabIndex = 100
        Me.PP_UD_Scale_Y.Tag = ""
        Me.PP_UD_Scale_Y.Unit = Calleza.Unit2.Float_Faktor
        '
        'ProgramLabelUpZ
        '
        Me.ProgramLabelUpZ.CT = ""
        Me.ProgramLabelUpZ.Font = New System.Drawing.Font("Segoe UI", 12.0!, System.Drawing.FontStyle.Regular, System.Drawing.GraphicsUnit.Pixel)
        Me.ProgramLabelUpZ.LYO = "Y=9;X=1;L=3"
        Me.ProgramLabelUpZ.Location = New System.Drawing.Point(160, 160)
        Me.ProgramLabelUpZ.Name = "PP_LBL_Up_Z"
        Me.ProgramLabelUpZ.Size = New System.Drawing.Size(80, 20)
        Me.ProgramLabelUpZ.ST = "PP_EDT_Up_Z"
        Me.ProgramLabelUpZ.SZ = New System.Drawing.Size(80, 20)
        Me.ProgramLabelUpZ.TabIndex = 0
        Me.ProgramLabelUpZ.Tag = ""
        Me.ProgramLabelUpZ.Text = "Hoch:"
        Me.ProgramLabelUpZ.TextAlign = System.Drawing.ContentAlignment.TopRight
        '
        'PP_UD_Scale_Z
        '
        Me.PP_UD_Scale_Z.Auto = False
        Me.PP_UD_Scale_Z.BackColor = System.Drawing.Color.White
        Me.PP_UD_Scale_Z.ControlText = "Scale Z"
        Me.PP_UD_Scale_Z.Custom_Format = ""
        Me.PP_UD_Scale_Z.Def = 1.0R
        Me.PP_UD_Scale_Z.Inc = -1.0R
        Me.PP_UD_Scale_Z.LayoutName = "Y=5;X=4;ALIGN=L"
        Me.PP_UD_Scale_Z.Location = New System.Drawing.Point(240, 80)
        Me.PP_UD_Scale_Z.Margin = New System.Windows.Forms.Padding(5)
        Me.PP_UD_Scale_Z.Max = 1000.0R
        Me.PP_UD_Scale_Z.Min = -1000.0R
        Me.PP_UD_Scale_Z.Name = "PP_UD_Scale_Z"
        Me.PP_UD_Scale_Z.OPS = ""
        Me.PP_UD_Scale_Z.Size = New System.Drawing.Size(80, 20)
        Me.PP_UD_Scale_Z.ToolTipText = "PP_UD_Scale"
        Me.PP_UD_Scale_Z.Stellen = -1
        Me.PP_UD_Scale_Z.Steps = False
        Me.PP_UD_Scale_Z.DefaultSize = New System.Drawing.Size(80, 20)
        Me.PP_UD_Scale_Z.TabIndex = 100
        Me.PP_UD_Scale_Z.Tag = ""
        Me.PP_UD_Scale_Z.Unit = Calleza.Unit2.Float_Faktor
        '
        'PP_LBL_Up_Down_Z
        '
        Me.PP_LBL_Up_Down_Z.CT = ""
        Me.PP_LBL_Up_Down_Z.Font = New System.Drawing.Font("Segoe UI", 12.0!, System.Drawing.FontStyle.Regular, System.Drawing.GraphicsUnit.Pixel)
        Me.PP_LBL_Up_Down_Z.LYO = "Y=8;X=1;L=3"
        Me.PP_LBL_Up_Down_Z.Location = New System.Drawing.Point(160, 140)
        Me.PP_LBL_Up_Down_Z.Name = "PP_LBL_Up_Down_Z"
        Me.PP_LBL_Up_Down_Z.Size = New System.Drawing.Size(80, 20)
        Me.PP_LBL_Up_Down_Z.ST = "PP_CHK_Up_Down_Z"
        Me.PP_LBL_Up_Down_Z.SZ = New System.Drawing.Size(80, 20)
        Me.PP_LBL_Up_Down_Z.TabIndex = 0
        Me.PP_LBL_Up_Down_Z.Tag = ""
        Me.PP_LBL_Up_Down_Z.Text = "Plotterachse:"
        Me.PP_LBL_Up_Down_Z.TextAlign = System.Drawing.ContentAlignment.TopRight
        '
        'PP_UD_Scale_I
        '
        Me.PP_UD_Scale_I.Auto = False
        Me.PP_UD_Scale_I.BackColor = System.Drawing.Color.White
        Me.PP_UD_Scale_I.ControlText = ""
        Me.PP_UD_Scale_I.Custom_Format = ""
        Me.PP_UD_Scale_I.Def = 1.0R
        Me.PP_UD_Scale_I.Inc = -1.0R
        Me.PP_UD_Scale_I.LayoutName = "Y=5;X=5;ALIGN=L"
        Me.PP_UD_Scale_I.Location = New System.Drawing.Point(320, 80)
        Me.PP_UD_Scale_I.Margin = New System.Windows.Forms.Padding(5)
        Me.PP_UD_Scale_I.Max = 1000.0R
        Me.PP_UD_Scale_I.Min = -1000.0R
        Me.PP_UD_Scale_I.Name = "PP_UD_Scale_I"
        Me.PP_UD_Scale_I.OPS = ""
        Me.PP_UD_Scale_I.Size = New System.Drawing.Size(80, 20)
        Me.PP_UD_Scale_I.ToolTipText = "PP_UD_Scale"
        Me.PP_UD_Scale_I.Stellen = -1
        Me.PP_UD_Scale_I.Steps = False
        Me.PP_UD_Scale_I.DefaultSize = New System.Drawing.Size(80, 20)
        Me.PP_UD_Scale_I.TabIndex = 100
        Me.PP_UD_Scale_I.Tag = ""
        Me.PP_UD_Scale_I.Unit = Calleza.Unit2.Float_Faktor
        '
        'PP_CHK_Up_Down_Z
        '
        Me.PP_CHK_Up_Down_Z.BackColor = System.Drawing.Color.White
        Me.PP_CHK_Up_Down_Z.ControlText = ""
        Me.PP_CHK_Up_Down_Z.DefaultValue = False
        Me.PP_CHK_Up_Down_Z.Font = New System.Drawing.Font("Segoe UI", 13.0!, System.Drawing.FontStyle.Bold, System.Drawing.GraphicsUnit.Pixel)
        Me.PP_CHK_Up_Down_Z.LayoutName = "Y=8;X=4;No_Text;Align=C"
        Me.PP_CHK_Up_Down_Z.Location = New System.Drawing.Point(240, 140)
        Me.PP_CHK_Up_Down_Z.Name = "PP_CHK_Up_Down_Z"
        Me.PP_CHK_Up_Down_Z.Size = New System.Drawing.Size(80, 20)
        Me.PP_CHK_Up_Down_Z.ToolTipText = "PP_CHK_Up_Down_Z"
        Me.PP_CHK_Up_Down_Z.DefaultSize = New System.Drawing.Size(80, 20)
        Me.PP_CHK_Up_Down_Z.TabIndex = 100
        '
        'PP_UD_Scale_J
        '
        Me.PP_UD_Scale_J.Auto = False
        Me.PP_UD_Scale_J.BackColor = System.Drawing.Color.White
        Me.PP_UD_Scale_J.ControlText = ""
        Me.PP_UD_Scale_J.Custom_Format = ""
        Me.PP_UD_Scale_J.Def = 1.0R
        Me.PP_UD_Scale_J.Inc = -1.0R
        Me.PP_UD_Scale_J.LayoutName = "Y=5;X=6;ALIGN=L"
        Me.PP_UD_Scale_J.Location = New System.Drawing.Point(400, 80)
        Me.PP_UD_Scale_J.Margin = New System.Windows.Forms.Padding(5)
        Me.PP_UD_Scale_J.Max = 1000.0R
        Me.PP_UD_Scale_J.Min = -1000.0R
        Me.PP_UD_Scale_J.Name = "PP_UD_Scale_J"
        Me.PP_UD_Scale_J.OPS = ""
        Me.PP_UD_Scale_J.Size = New System.Drawing.Size(80, 20)
        Me.PP_UD_Scale_J.ToolTipText = "PP_UD_Scale"
        Me.PP_UD_Scale_J.Stellen = -1
        Me.PP_UD_Scale_J.Steps = False
        Me.PP_UD_Scale_J.DefaultSize = New System.Drawing.Size(80, 20)
        Me.PP_UD_Scale_J.TabIndex = 100
        Me.PP_UD_Scale_J.Tag = ""
        Me.PP_UD_Scale_J.Unit = Calleza.Unit2.Float_Faktor
        '
        'PP_CHK_Repeat_S
        '
        Me.PP_CHK_Repeat_S.BackColor = System.Drawing.Color.White
        Me.PP_CHK_Repeat_S.ControlText = ""
        Me.PP_CHK_Repeat_S.DefaultValue = False
        Me.PP_CHK_Repeat_S.Font = New System.Drawing.Font("Segoe UI", 13.0!, System.Drawing.FontStyle.Bold, System.Drawing.GraphicsUnit.Pixel)
        Me.PP_CHK_Repeat_S.LayoutName = "Y=7;X=8;No_Text;Align=C"
        Me.PP_CHK_Repeat_S.Location = New System.Drawing.Point(560, 120)
        Me.PP_CHK_Repeat_S.Name = "PP_CHK_Repeat_S"
        Me.PP_CHK_Repeat_S.Size = New System.Drawing.Size(80, 20)
        Me.PP_CHK_Repeat_S.ToolTipText = "PP_CHK_Repeat"
        Me.PP_CHK_Repeat_S.DefaultSize = New System.Drawing.Size(80, 20)
        Me.PP_CHK_Repeat_S.TabIndex = 100
        '
        'PP_UD_Scale_F
        '
        Me.PP_UD_Scale_F.Auto = False
        Me.PP_UD_Scale_F.BackColor = System.Drawing.Color.White
        Me.PP_UD_Scale_F.ControlText = ""
        Me.PP_UD_Scale_F.Custom_Format = ""
        Me.PP_UD_Scale_F.Def = 1.0R
        Me.PP_UD_Scale_F.Inc = -1.0R
        Me.PP_UD_Scale_F.LayoutName = "Y=5;X=7;ALIGN=L"
        Me.PP_UD_Scale_F.Location = New System.Drawing.Point(480, 80)
        Me.PP_UD_Scale_F.Margin = New System.Windows.Forms.Padding(5)
        Me.PP_UD_Scale_F.Max = 1000.0R
        Me.PP_UD_Scale_F.Min = -1000.0R
        Me.PP_UD_Scale_F.Name = "PP_UD_Scale_F"
        Me.PP_UD_Scale_F.OPS = ""
        Me.PP_UD_Scale_F.Size = New System.Drawing.Size(80, 20)
        Me.PP_UD_Scale_F.ToolTipText = "PP_UD_Scale"
        Me.PP_UD_Scale_F.Stellen = -1
        Me.PP_UD_Scale_F.Steps = False
        Me.PP_UD_Scale_F.DefaultSize = New System.Drawing.Size(80, 20)
        Me.PP_UD_Scale_F.TabIndex = 100
        Me.PP_UD_Scale_F.Tag = ""
        Me.PP_UD_Scale_F.Unit = Calleza.Unit2.Float_Faktor
        '
        'PP_CHK_Repeat_F
        '
        Me.PP_CHK_Repeat_F.BackColor = System.Drawing.Color.White
        Me.PP_CHK_Repeat_F.ControlText = ""
        Me.PP_CHK_Repeat_F.DefaultValue = False
        Me.PP_CHK_Repeat_F.Font = New System.Drawing.Font("Segoe UI", 13.0!, System.Drawing.FontStyle.Bold, System.Drawing.GraphicsUnit.Pixel)
        Me.PP_CHK_Repeat_F.LayoutName = "Y=7;X=7;No_Text;Align=C"
        Me.PP_CHK_Repeat_F.Location = New System.Drawing.Point(480, 120)
        Me.PP_CHK_Repeat_F.Name = "PP_CHK_Repeat_F"
        Me.PP_CHK_Repeat_F.Size = New System.Drawing.Size(80, 20)
        Me.PP_CHK_Repeat_F.ToolTipText = "PP_CHK_Repeat"
        Me.PP_CHK_Repeat_F.DefaultSize = New System.Drawing.Size(80, 20)
        Me.PP_CHK_Repeat_F.TabIndex = 100
        '
        'PP_UD_Scale_S
        '
        Me.PP_UD_Scale_S.Auto = False
        Me.PP_UD_Scale_S.BackColor = System.Drawing.Color.White
        Me.PP_UD_Scale_S.ControlText = ""
        Me.PP_UD_Scale_S.Custom_Format = ""
        Me.PP_UD_Scale_S.Def = 1.0R
        Me.PP_UD_Scale_S.Inc = -1.0R
        Me.PP_UD_Scale_S.LayoutName = "Y=5;X=8;ALIGN=L"
        Me.PP_UD_Scale_S.Location = New System.Drawing.Point(560, 80)
        Me.PP_UD_Scale_S.Margin = New System.Windows.Forms.Padding(5)
        Me.PP_UD_Scale_S.Max = 1000.0R
        Me.PP_UD_Scale_S.Min = -1000.0R
        Me.PP_UD_Scale_S.Name = "PP_UD_Scale_S"
        Me.PP_UD_Scale_S.OPS = ""
        Me.PP_UD_Scale_S.Size = New System.Drawing.Size(80, 20)
        Me.PP_UD_Scale_S.ToolTipText = "PP_UD_Scale"
        Me.PP_UD_Scale_S.Stellen = -1
        Me.PP_UD_Scale_S.Steps = False
        Me.PP_UD_Scale_S.DefaultSize = New System.Drawing.Size(80, 20)
        Me.PP_UD_Scale_S.TabIndex = 100
        Me.PP_UD_Scale_S.Tag = ""
        Me.PP_UD_Scale_S.Unit = Calleza.Unit2.Float_Faktor
        '
        'PP_CHK_Repeat_J
        '
        Me.PP_CHK_Repeat_J.BackColor = System.Drawing.Color.White
        Me.PP_CHK_Repeat_J.ControlText = ""
        Me.PP_CHK_Repeat_J.DefaultValue = False
        Me.PP_CHK_Repeat_J.Font = New System.Drawing.Font("Segoe UI", 13.0!, System.Drawing.FontStyle.Bold, System.Drawing.GraphicsUnit.Pixel)
        Me.PP_CHK_Repeat_J.LayoutName = "Y=7;X=6;No_Text;Align=C"
        Me.PP_CHK_Repeat_J.Location = New System.Drawing.Point(400, 120)
        Me.PP_CHK_Repeat_J.Name = "PP_CHK_Repeat_J"
        Me.PP_CHK_Repeat_J.Size = New System.Drawing.Size(80, 20)
        Me.PP_CHK_Repeat_J.ToolTipText = "PP_CHK_Repeat"
        Me.PP_CHK_Repeat_J.DefaultSize = New System.Drawing.Size(80, 20)
        Me.PP_CHK_Repeat_J.TabIndex = 100
        '
        'PP_CHK_Repeat_X
        '
        Me.PP_CHK_Repeat_X.BackColor = System.Drawing.Color.White
        Me.PP_CHK_Repeat_X.ControlText = ""
        Me.PP_CHK_Repeat_X.DefaultValue = False
        Me.PP_CHK_Repeat_X.Font = New System.Drawing.Font("Segoe UI", 13.0!, System.Drawing.FontStyle.Bold, System.Drawing.GraphicsUnit.Pixel)
        Me.PP_CHK_Repeat_X.LayoutName = "Y=7;X=2;No_Text;Align=C"
        Me.PP_CHK_Repeat_X.Location = New System.Drawing.Point(80, 120)
        Me.PP_CHK_Repeat_X.Name = "PP_CHK_Repeat_X"
        Me.PP_CHK_Repeat_X.Size = New System.Drawing.Size(80, 20)
        Me.PP_CHK_Repeat_X.ToolTipText = "PP_CHK_Repeat"
        Me.PP_CHK_Repeat_X.DefaultSize = New System.Drawing.Size(80, 20)
        Me.PP_CHK_Repeat_X.TabIndex = 100
        '
        'PP_CHK_Repeat_I
        '
        Me.PP_CHK_Repeat_I.BackColor = System.Drawing.Color.White
        Me.PP_CHK_Repeat_I.ControlText = ""
        Me.PP_CHK_Repeat_I.DefaultValue = False
        Me.PP_CHK_Repeat_I.Font = New System.Drawing.Font("Segoe UI", 13.0!, System.Drawing.FontStyle.Bold, System.Drawing.GraphicsUnit.Pixel)
        Me.PP_CHK_Repeat_I.LayoutName = "Y=7;X=5;No_Text;Align=C"
        Me.PP_CHK_Repeat_I.Location = New System.Drawing.Point(320, 120)
        Me.PP_CHK_Repeat_I.Name = "PP_CHK_Repeat_I"
        Me.PP_CHK_Repeat_I.Size = New System.Drawing.Size(80, 20)
        Me.PP_CHK_Repeat_I.ToolTipText = "PP_CHK_Repeat"
        Me.PP_CHK_Repeat_I.DefaultSize = New System.Drawing.Size(80, 20)
        Me.PP_CHK_Repeat_I.TabIndex = 100
        '
        'PP_CHK_Repeat_Y
        '
        Me.PP_CHK_Repeat_Y.BackColor = System.Drawing.Color.White
        Me.PP_CHK_Repeat_Y.ControlText = ""
        Me.PP_CHK_Repeat_Y.DefaultValue = False
        Me.PP_CHK_Repeat_Y.Font = New System.Drawing.Font("Segoe UI", 13.0!, System.Drawing.FontStyle.Bold, System.Drawing.GraphicsUnit.Pixel)
        Me.PP_CHK_Repeat_Y.LayoutName = "Y=7;X=3;No_Text;Align=C"
        Me.PP_CHK_Repeat_Y.Location = New System.Drawing.Point(160, 120)
        Me.PP_CHK_Repeat_Y.Name = "PP_CHK_Repeat_Y"
        Me.PP_CHK_Repeat_Y.Size = New System.Drawing.Size(80, 20)
        Me.PP_CHK_Repeat_Y.ToolTipText = "PP_CHK_Repeat"
        Me.PP_CHK_Repeat_Y.DefaultSize = New System.Drawing.Size(80, 20)
        Me.PP_CHK_Repeat_Y.TabIndex = 100
        '
        'PP_CHK_Repeat_Z
        '
        Me.PP_CHK_Repeat_Z.BackColor = System.Drawing.Color.White
        Me.PP_CHK_Repeat_Z.ControlText = ""
        Me.PP_CHK_Repeat_Z.DefaultValue = False
        Me.PP_CHK_Repeat_Z.Font = New System.Drawing.Font("Segoe UI", 13.0!, System.Drawing.FontStyle.Bold, System.Drawing.GraphicsUnit.Pixel)
        Me.PP_CHK_Repeat_Z.LayoutName = "Y=7;X=4;No_Text;Align=C"
        Me.PP_CHK_Repeat_Z.Location = New System.Drawing.Point(240, 120)
        Me.PP_CHK_Repeat_Z.Name = "PP_CHK_Repeat_Z"
        Me.PP_CHK_Repeat_Z.Size = New System.Drawing.Size(80, 20)
        Me.PP_CHK_Repeat_Z.ToolTipText = "PP_CHK_Repeat"
        Me.PP_CHK_Repeat_Z.DefaultSize = New System.Drawing.Size(80, 20)
        Me.PP_CHK_Repeat_Z.TabIndex = 100
        '
        'CommandsPanel
        '
        Me.CommandsPanel.Controls.Add(Me.PP_LBL_CMD_Repeat)
        Me.CommandsPanel.Controls.Add(Me.PP_LBL_CMD_G00)
        Me.CommandsPanel.Controls.Add(Me.PP_BTN_OK_4)
        Me.CommandsPanel.Controls.Add(Me.PP_UD_CMD_Order)
        Me.CommandsPanel.Controls.Add(Me.PP_LBL_Cool_Flood_Off)
        Me.CommandsPanel.Controls.Add(Me.PP_CHK_CMD_Repeat)
        Me.CommandsPanel.Controls.Add(Me.PP_LBL_Cool_Flood_On)
        Me.CommandsPanel.Controls.Add(Me.PP_LBL_CMD_G01)
        Me.CommandsPanel.Controls.Add(Me.PP_LBL_Cool_Mist_On)
        Me.CommandsPanel.Controls.Add(Me.PP_LBL_CMD_G02)
        Me.CommandsPanel.Controls.Add(Me.PP_LBL_Cool_Mist_Off)
        Me.CommandsPanel.Controls.Add(Me.PP_LBL_CMD_G03)
        Me.CommandsPanel.Controls.Add(Me.PP_EDT_Cool_Mist_Off)
        Me.CommandsPanel.Controls.Add(Me.PP_LBL_CMD_Order)
        Me.CommandsPanel.Controls.Add(Me.PP_EDT_Cool_Mist_On)
        Me.CommandsPanel.Controls.Add(Me.PP_EDT_CMD_G00)
        Me.CommandsPanel.Controls.Add(Me.PP_EDT_Cool_Flood_Off)
        Me.CommandsPanel.Controls.Add(Me.PP_EDT_CMD_G01)
        Me.CommandsPanel.Controls.Add(Me.PP_EDT_Cool_Flood_On)
        Me.CommandsPanel.Controls.Add(Me.PP_EDT_CMD_G02)
        Me.CommandsPanel.Controls.Add(Me.PP_EDT_CMD_G03)
        Me.CommandsPanel.LayoutName = ""
        Me.CommandsPanel.Location = New System.Drawing.Point(660, 0)
        Me.CommandsPanel.Name = "PP_PNL_CMDs"
        Me.CommandsPanel.Size = New System.Drawing.Size(400, 150)
        Me.CommandsPanel.TabIndex = 3
        '
        'PP_LBL_CMD_Repeat
        '
        Me.PP_LBL_CMD_Repeat.CT = ""
        Me.PP_LBL_CMD_Repeat.Font = New System.Drawing.Font("Segoe UI", 12.0!, System.Drawing.FontStyle.Regular, System.Drawing.GraphicsUnit.Pixel)
        Me.PP_LBL_CMD_Repeat.LYO = "Y=6;X=1"
        Me.PP_LBL_CMD_Repeat.Location = New System.Drawing.Point(0, 100)
        Me.PP_LBL_CMD_Repeat.Name = "PP_LBL_CMD_Repeat"
        Me.PP_LBL_CMD_Repeat.Size = New System.Drawing.Size(100, 20)
        Me.PP_LBL_CMD_Repeat.ST = "PP_CHK_CMD_Repeat"
        Me.PP_LBL_CMD_Repeat.SZ = New System.Drawing.Size(100, 20)
        Me.PP_LBL_CMD_Repeat.TabIndex = 19
        Me.PP_LBL_CMD_Repeat.Tag = ""
        Me.PP_LBL_CMD_Repeat.Text = "Wiederholen:"
        Me.PP_LBL_CMD_Repeat.TextAlign = System.Drawing.ContentAlignment.TopRight
        '
        'PP_LBL_CMD_G00
        '
        Me.PP_LBL_CMD_G00.CT = ""
        Me.PP_LBL_CMD_G00.Font = New System.Drawing.Font("Segoe UI", 12.0!, System.Drawing.FontStyle.Regular, System.Drawing.GraphicsUnit.Pixel)
        Me.PP_LBL_CMD_G00.LYO = "X=1;Y=1"
        Me.PP_LBL_CMD_G00.Location = New System.Drawing.Point(0, 0)
        Me.PP_LBL_CMD_G00.Name = "PP_LBL_CMD_G00"
        Me.PP_LBL_CMD_G00.Size = New System.Drawing.Size(100, 20)
        Me.PP_LBL_CMD_G00.ST = "PP_EDT_CMD_G00"
        Me.PP_LBL_CMD_G00.SZ = New System.Drawing.Size(100, 20)
        Me.PP_LBL_CMD_G00.TabIndex = 6
        Me.PP_LBL_CMD_G00.Tag = ""
        Me.PP_LBL_CMD_G00.Text = "Positionieren:"
        Me.PP_LBL_CMD_G00.TextAlign = System.Drawing.ContentAlignment.TopRight
        '
        'PP_BTN_OK_4
        '
        Me.PP_BTN_OK_4.PictureSpec = "Yes"
        Me.PP_BTN_OK_4.Align = Calleza.Alignment2.Center2
        Me.PP_BTN_OK_4.ControlText = "OK"
        Me.PP_BTN_OK_4.Font = New System.Drawing.Font("Segoe UI", 12.0!, System.Drawing.FontStyle.Regular, System.Drawing.GraphicsUnit.Pixel)
        Me.PP_BTN_OK_4.LayoutName = "X=1;Y=7;L=5"
        Me.PP_BTN_OK_4.Location = New System.Drawing.Point(0, 120)
        Me.PP_BTN_OK_4.Name = "PP_BTN_OK_4"
        Me.PP_BTN_OK_4.Size = New System.Drawing.Size(200, 30)
        Me.PP_BTN_OK_4.ToolTipText = "OK"
        Me.PP_BTN_OK_4.DefaultSize = New System.Drawing.Size(200, 30)
        Me.PP_BTN_OK_4.TabIndex = 18
        Me.PP_BTN_OK_4.TabStop = False
        Me.PP_BTN_OK_4.Tag = ""
        '
        'PP_UD_CMD_Order
        '
        Me.PP_UD_CMD_Order.Auto = False
        Me.PP_UD_CMD_Order.BackColor = System.Drawing.Color.White
        Me.PP_UD_CMD_Order.ControlText = ""
        Me.PP_UD_CMD_Order.Custom_Format = ""
        Me.PP_UD_CMD_Order.Def = 2.0R
        Me.PP_UD_CMD_Order.Inc = -1.0R
        Me.PP_UD_CMD_Order.LayoutName = "X=2;Y=5"
        Me.PP_UD_CMD_Order.Location = New System.Drawing.Point(100, 80)
        Me.PP_UD_CMD_Order.Margin = New System.Windows.Forms.Padding(5)
        Me.PP_UD_CMD_Order.Max = 10.0R
        Me.PP_UD_CMD_Order.Min = 1.0R
        Me.PP_UD_CMD_Order.Name = "PP_UD_CMD_Order"
        Me.PP_UD_CMD_Order.OPS = ""
        Me.PP_UD_CMD_Order.Size = New System.Drawing.Size(100, 20)
        Me.PP_UD_CMD_Order.ToolTipText = "PP_UD_CMD_Order"
        Me.PP_UD_CMD_Order.Stellen = -1
        Me.PP_UD_CMD_Order.Steps = False
        Me.PP_UD_CMD_Order.DefaultSize = New System.Drawing.Size(100, 20)
        Me.PP_UD_CMD_Order.TabIndex = 100
        Me.PP_UD_CMD_Order.Tag = ""
        Me.PP_UD_CMD_Order.Unit = Calleza.Unit2.[Integer]
        '
        'PP_LBL_Cool_Flood_Off
        '
        Me.PP_LBL_Cool_Flood_Off.CT = ""
        Me.PP_LBL_Cool_Flood_Off.Font = New System.Drawing.Font("Segoe UI", 12.0!, System.Drawing.FontStyle.Regular, System.Drawing.GraphicsUnit.Pixel)
        Me.PP_LBL_Cool_Flood_Off.LYO = "X=4;Y=4"
        Me.PP_LBL_Cool_Flood_Off.Location = New System.Drawing.Point(200, 60)
        Me.PP_LBL_Cool_Flood_Off.Name = "PP_LBL_Cool_Flood_Off"
        Me.PP_LBL_Cool_Flood_Off.Size = New System.Drawing.Size(100, 20)
        Me.PP_LBL_Cool_Flood_Off.ST = "PP_EDT_Cool_Flood_Off"
        Me.PP_LBL_Cool_Flood_Off.SZ = New System.Drawing.Size(100, 20)
        Me.PP_LBL_Cool_Flood_Off.TabIndex = 17
        Me.PP_LBL_Cool_Flood_Off.Tag = ""
        Me.PP_LBL_Cool_Flood_Off.Text = "Flutkühlung aus:"
        Me.PP_LBL_Cool_Flood_Off.TextAlign = System.Drawing.ContentAlignment.TopRight
        '
        'PP_CHK_CMD_Repeat
        '
        Me.PP_CHK_CMD_Repeat.BackColor = System.Drawing.Color.White
        Me.PP_CHK_CMD_Repeat.ControlText = ""
        Me.PP_CHK_CMD_Repeat.DefaultValue = False
        Me.PP_CHK_CMD_Repeat.Font = New System.Drawing.Font("Segoe UI", 13.0!, System.Drawing.FontStyle.Bold, System.Drawing.GraphicsUnit.Pixel)
        Me.PP_CHK_CMD_Repeat.LayoutName = "X=2;Y=6;No_Text;Align=C"
        Me.PP_CHK_CMD_Repeat.Location = New System.Drawing.Point(100, 100)
        Me.PP_CHK_CMD_Repeat.Name = "PP_CHK_CMD_Repeat"
        Me.PP_CHK_CMD_Repeat.Size = New System.Drawing.Size(100, 20)
        Me.PP_CHK_CMD_Repeat.ToolTipText = "PP_CHK_CMD_Repeat"
        Me.PP_CHK_CMD_Repeat.DefaultSize = New System.Drawing.Size(100, 20)
        Me.PP_CHK_CMD_Repeat.TabIndex = 100
        '
        'PP_LBL_Cool_Flood_On
        '
        Me.PP_LBL_Cool_Flood_On.CT = ""
        Me.PP_LBL_Cool_Flood_On.Font = New System.Drawing.Font("Segoe UI", 12.0!, System.Drawing.FontStyle.Regular, System.Drawing.GraphicsUnit.Pixel)
        Me.PP_LBL_Cool_Flood_On.LYO = "X=4;Y=3"
        Me.PP_LBL_Cool_Flood_On.Location = New System.Drawing.Point(200, 40)
        Me.PP_LBL_Cool_Flood_On.Name = "PP_LBL_Cool_Flood_On"
        Me.PP_LBL_Cool_Flood_On.Size = New System.Drawing.Size(100, 20)
        Me.PP_LBL_Cool_Flood_On.ST = "PP_EDT_Cool_Flood_On"
        Me.PP_LBL_Cool_Flood_On.SZ = New System.Drawing.Size(100, 20)
        Me.PP_LBL_Cool_Flood_On.TabIndex = 16
        Me.PP_LBL_Cool_Flood_On.Tag = ""
        Me.PP_LBL_Cool_Flood_On.Text = "Flutkühlung ein:"
        Me.PP_LBL_Cool_Flood_On.TextAlign = System.Drawing.ContentAlignment.TopRight
        '
        'PP_LBL_CMD_G01
        '
        Me.PP_LBL_CMD_G01.CT = ""
        Me.PP_LBL_CMD_G01.Font = New System.Drawing.Font("Segoe UI", 12.0!, System.Drawing.FontStyle.Regular, System.Drawing.GraphicsUnit.Pixel)
        Me.PP_LBL_CMD_G01.LYO = "X=1;Y=2"
        Me.PP_LBL_CMD_G01.Location = New System.Drawing.Point(0, 20)
        Me.PP_LBL_CMD_G01.Name = "PP_LBL_CMD_G01"
        Me.PP_LBL_CMD_G01.Size = New System.Drawing.Size(100, 20)
        Me.PP_LBL_CMD_G01.ST = "PP_EDT_CMD_G01"
        Me.PP_LBL_CMD_G01.SZ = New System.Drawing.Size(100, 20)
        Me.PP_LBL_CMD_G01.TabIndex = 5
        Me.PP_LBL_CMD_G01.Tag = ""
        Me.PP_LBL_CMD_G01.Text = "Lineare Bewegung:"
        Me.PP_LBL_CMD_G01.TextAlign = System.Drawing.ContentAlignment.TopRight
        '
        'PP_LBL_Cool_Mist_On
        '
        Me.PP_LBL_Cool_Mist_On.CT = ""
        Me.PP_LBL_Cool_Mist_On.Font = New System.Drawing.Font("Segoe UI", 12.0!, System.Drawing.FontStyle.Regular, System.Drawing.GraphicsUnit.Pixel)
        Me.PP_LBL_Cool_Mist_On.LYO = "X=4;Y=1"
        Me.PP_LBL_Cool_Mist_On.Location = New System.Drawing.Point(200, 0)
        Me.PP_LBL_Cool_Mist_On.Name = "PP_LBL_Cool_Mist_On"
        Me.PP_LBL_Cool_Mist_On.Size = New System.Drawing.Size(100, 20)
        Me.PP_LBL_Cool_Mist_On.ST = "PP_EDT_Cool_Mist_On"
        Me.PP_LBL_Cool_Mist_On.SZ = New System.Drawing.Size(100, 20)
        Me.PP_LBL_Cool_Mist_On.TabIndex = 15
        Me.PP_LBL_Cool_Mist_On.Tag = ""
        Me.PP_LBL_Cool_Mist_On.Text = "Sprühkühlung ein:"
        Me.PP_LBL_Cool_Mist_On.TextAlign = System.Drawing.ContentAlignment.TopRight
        '
        'PP_LBL_CMD_G02
        '
        Me.PP_LBL_CMD_G02.CT = ""
        Me.PP_LBL_CMD_G02.Font = New System.Drawing.Font("Segoe UI", 12.0!, System.Drawing.FontStyle.Regular, System.Drawing.GraphicsUnit.Pixel)
        Me.PP_LBL_CMD_G02.LYO = "X=1;Y=3"
        Me.PP_LBL_CMD_G02.Location = New System.Drawing.Point(0, 40)
        Me.PP_LBL_CMD_G02.Name = "PP_LBL_CMD_G02"
        Me.PP_LBL_CMD_G02.Size = New System.Drawing.Size(100, 20)
        Me.PP_LBL_CMD_G02.ST = "PP_EDT_CMD_G02"
        Me.PP_LBL_CMD_G02.SZ = New System.Drawing.Size(100, 20)
        Me.PP_LBL_CMD_G02.TabIndex = 7
        Me.PP_LBL_CMD_G02.Tag = ""
        Me.PP_LBL_CMD_G02.Text = "Bogen Uhrzeigersinn:"
        Me.PP_LBL_CMD_G02.TextAlign = System.Drawing.ContentAlignment.TopRight
        '
        'PP_LBL_Cool_Mist_Off
        '
        Me.PP_LBL_Cool_Mist_Off.CT = ""
        Me.PP_LBL_Cool_Mist_Off.Font = New System.Drawing.Font("Segoe UI", 12.0!, System.Drawing.FontStyle.Regular, System.Drawing.GraphicsUnit.Pixel)
        Me.PP_LBL_Cool_Mist_Off.LYO = "X=4;Y=2"
        Me.PP_LBL_Cool_Mist_Off.Location = New System.Drawing.Point(200, 20)
        Me.PP_LBL_Cool_Mist_Off.Name = "PP_LBL_Cool_Mist_Off"
        Me.PP_LBL_Cool_Mist_Off.Size = New System.Drawing.Size(100, 20)
        Me.PP_LBL_Cool_Mist_Off.ST = "PP_EDT_Cool_Mist_Off"
        Me.PP_LBL_Cool_Mist_Off.SZ = New System.Drawing.Size(100, 20)
        Me.PP_LBL_Cool_Mist_Off.TabIndex = 14
        Me.PP_LBL_Cool_Mist_Off.Tag = ""
        Me.PP_LBL_Cool_Mist_Off.Text = "Sprühkühlung aus:"
        Me.PP_LBL_Cool_Mist_Off.TextAlign = System.Drawing.ContentAlignment.TopRight
        '
        'PP_LBL_CMD_G03
        '
        Me.PP_LBL_CMD_G03.CT = ""
        Me.PP_LBL_CMD_G03.Font = New System.Drawing.Font("Segoe UI", 12.0!, System.Drawing.FontStyle.Regular, System.Drawing.GraphicsUnit.Pixel)
        Me.PP_LBL_CMD_G03.LYO = "X=1;Y=4"
        Me.PP_LBL_CMD_G03.Location = New System.Drawing.Point(0, 60)
        Me.PP_LBL_CMD_G03.Name = "PP_LBL_CMD_G03"
        Me.PP_LBL_CMD_G03.Size = New System.Drawing.Size(100, 20)
        Me.PP_LBL_CMD_G03.ST = "PP_EDT_CMD_G03"
        Me.PP_LBL_CMD_G03.SZ = New System.Drawing.Size(100, 20)
        Me.PP_LBL_CMD_G03.TabIndex = 8
        Me.PP_LBL_CMD_G03.Tag = ""
        Me.PP_LBL_CMD_G03.Text = "Bogen Gegenuhrzeigersinn:"
        Me.PP_LBL_CMD_G03.TextAlign = System.Drawing.ContentAlignment.TopRight
        '
        'PP_EDT_Cool_Mist_Off
        '
        Me.PP_EDT_Cool_Mist_Off.BackColor = System.Drawing.Color.White
        Me.PP_EDT_Cool_Mist_Off.BorderStyle = System.Windows.Forms.BorderStyle.FixedSingle
        Me.PP_EDT_Cool_Mist_Off.CT = ""
        Me.PP_EDT_Cool_Mist_Off.Font = New System.Drawing.Font("Segoe UI", 10.0!, System.Drawing.FontStyle.Bold, System.Drawing.GraphicsUnit.Pixel)
        Me.PP_EDT_Cool_Mist_Off.Linecount = 1
        Me.PP_EDT_Cool_Mist_Off.LYO = "X=5;Y=2"
        Me.PP_EDT_Cool_Mist_Off.Location = New System.Drawing.Point(300, 20)
        Me.PP_EDT_Cool_Mist_Off.Name = "PP_EDT_Cool_Mist_Off"
        Me.PP_EDT_Cool_Mist_Off.OPS = ""
        Me.PP_EDT_Cool_Mist_Off.Size = New System.Drawing.Size(100, 21)
        Me.PP_EDT_Cool_Mist_Off.ST = "PP_EDT_Cool_Mist_Off"
        Me.PP_EDT_Cool_Mist_Off.SZ = New System.Drawing.Size(100, 20)
        Me.PP_EDT_Cool_Mist_Off.TabIndex = 100
        '
        'PP_LBL_CMD_Order
        '
        Me.PP_LBL_CMD_Order.CT = ""
        Me.PP_LBL_CMD_Order.Font = New System.Drawing.Font("Segoe UI", 12.0!, System.Drawing.FontStyle.Regular, System.Drawing.GraphicsUnit.Pixel)
        Me.PP_LBL_CMD_Order.LYO = "X=1;Y=5"
        Me.PP_LBL_CMD_Order.Location = New System.Drawing.Point(0, 80)
        Me.PP_LBL_CMD_Order.Name = "PP_LBL_CMD_Order"
        Me.PP_LBL_CMD_Order.Size = New System.Drawing.Size(100, 20)
        Me.PP_LBL_CMD_Order.ST = "PP_UD_CMD_Order"
        Me.PP_LBL_CMD_Order.SZ = New System.Drawing.Size(100, 20)
        Me.PP_LBL_CMD_Order.TabIndex = 9
        Me.PP_LBL_CMD_Order.Tag = ""
        Me.PP_LBL_CMD_Order.Text = "Reihenfolge:"
        Me.PP_LBL_CMD_Order.TextAlign = System.Drawing.ContentAlignment.TopRight
        '
        'PP_EDT_Cool_Mist_On
        '
        Me.PP_EDT_Cool_Mist_On.BackColor = System.Drawing.Color.White
        Me.PP_EDT_Cool_Mist_On.BorderStyle = System.Windows.Forms.BorderStyle.FixedSingle
        Me.PP_EDT_Cool_Mist_On.CT = ""
        Me.PP_EDT_Cool_Mist_On.Font = New System.Drawing.Font("Segoe UI", 10.0!, System.Drawing.FontStyle.Bold, System.Drawing.GraphicsUnit.Pixel)
        Me.PP_EDT_Cool_Mist_On.Linecount = 1
        Me.PP_EDT_Cool_Mist_On.LYO = "X=5;Y=1"
        Me.PP_EDT_Cool_Mist_On.Location = New System.Drawing.Point(300, 0)
        Me.PP_EDT_Cool_Mist_On.Name = "PP_EDT_Cool_Mist_On"
        Me.PP_EDT_Cool_Mist_On.OPS = ""
        Me.PP_EDT_Cool_Mist_On.Size = New System.Drawing.Size(100, 21)
        Me.PP_EDT_Cool_Mist_On.ST = "PP_EDT_Cool_Mist_On"
        Me.PP_EDT_Cool_Mist_On.SZ = New System.Drawing.Size(100, 20)
        Me.PP_EDT_Cool_Mist_On.TabIndex = 100
        '
        'PP_EDT_CMD_G00
        '
        Me.PP_EDT_CMD_G00.BackColor = System.Drawing.Color.White
        Me.PP_EDT_CMD_G00.BorderStyle = System.Windows.Forms.BorderStyle.FixedSingle
        Me.PP_EDT_CMD_G00.CT = ""
        Me.PP_EDT_CMD_G00.Font = New System.Drawing.Font("Segoe UI", 10.0!, System.Drawing.FontStyle.Bold, System.Drawing.GraphicsUnit.Pixel)
        Me.PP_EDT_CMD_G00.Linecount = 1
        Me.PP_EDT_CMD_G00.LYO = "X=2;Y=1"
        Me.PP_EDT_CMD_G00.Location = New System.Drawing.Point(100, 0)
        Me.PP_EDT_CMD_G00.Name = "PP_EDT_CMD_G00"
        Me.PP_EDT_CMD_G00.OPS = ""
        Me.PP_EDT_CMD_G00.Size = New System.Drawing.Size(100, 21)
        Me.PP_EDT_CMD_G00.ST = "PP_EDT_CMD_G00"
        Me.PP_EDT_CMD_G00.SZ = New System.Drawing.Size(100, 20)
        Me.PP_EDT_CMD_G00.TabIndex = 100
        '
        'PP_EDT_Cool_Flood_Off
        '
        Me.PP_EDT_Cool_Flood_Off.BackColor = System.Drawing.Color.White
        Me.PP_EDT_Cool_Flood_Off.BorderStyle = System.Windows.Forms.BorderStyle.FixedSingle
        Me.PP_EDT_Cool_Flood_Off.CT = ""
        Me.PP_EDT_Cool_Flood_Off.Font = New System.Drawing.Font("Segoe UI", 10.0!, System.Drawing.FontStyle.Bold, System.Drawing.GraphicsUnit.Pixel)
        Me.PP_EDT_Cool_Flood_Off.Linecount = 1
        Me.PP_EDT_Cool_Flood_Off.LYO = "X=5;Y=4"
        Me.PP_EDT_Cool_Flood_Off.Location = New System.Drawing.Point(300, 60)
        Me.PP_EDT_Cool_Flood_Off.Name = "PP_EDT_Cool_Flood_Off"
        Me.PP_EDT_Cool_Flood_Off.OPS = ""
        Me.PP_EDT_Cool_Flood_Off.Size = New System.Drawing.Size(100, 21)
        Me.PP_EDT_Cool_Flood_Off.ST = "PP_EDT_Cool_Flood_Off"
        Me.PP_EDT_Cool_Flood_Off.SZ = New System.Drawing.Size(100, 20)
        Me.PP_EDT_Cool_Flood_Off.TabIndex = 100
        '
        'PP_EDT_CMD_G01
        '
        Me.PP_EDT_CMD_G01.BackColor = System.Drawing.Color.White
        Me.PP_EDT_CMD_G01.BorderStyle = System.Windows.Forms.BorderStyle.FixedSingle
        Me.PP_EDT_CMD_G01.CT = ""
        Me.PP_EDT_CMD_G01.Font = New System.Drawing.Font("Segoe UI", 10.0!, System.Drawing.FontStyle.Bold, System.Drawing.GraphicsUnit.Pixel)
        Me.PP_EDT_CMD_G01.Linecount = 1
        Me.PP_EDT_CMD_G01.LYO = "X=2;Y=2"
        Me.PP_EDT_CMD_G01.Location = New System.Drawing.Point(100, 20)
        Me.PP_EDT_CMD_G01.Name = "PP_EDT_CMD_G01"
        Me.PP_EDT_CMD_G01.OPS = ""
        Me.PP_EDT_CMD_G01.Size = New System.Drawing.Size(100, 21)
        Me.PP_EDT_CMD_G01.ST = "PP_EDT_CMD_G01"
        Me.PP_EDT_CMD_G01.SZ = New System.Drawing.Size(100, 20)
        Me.PP_EDT_CMD_G01.TabIndex = 100
        '
        'PP_EDT_Cool_Flood_On
        '
        Me.PP_EDT_Cool_Flood_On.BackColor = System.Drawing.Color.White
        Me.PP_EDT_Cool_Flood_On.BorderStyle = System.Windows.Forms.BorderStyle.FixedSingle
        Me.PP_EDT_Cool_Flood_On.CT = ""
        Me.PP_EDT_Cool_Flood_On.Font = New System.Drawing.Font("Segoe UI", 10.0!, System.Drawing.FontStyle.Bold, System.Drawing.GraphicsUnit.Pixel)
        Me.PP_EDT_Cool_Flood_On.Linecount = 1
        Me.PP_EDT_Cool_Flood_On.LYO = "X=5;Y=3"
        Me.PP_EDT_Cool_Flood_On.Location = New System.Drawing.Point(300, 40)
        Me.PP_EDT_Cool_Flood_On.Name = "PP_EDT_Cool_Flood_On"
        Me.PP_EDT_Cool_Flood_On.OPS = ""
        Me.PP_EDT_Cool_Flood_On.Size = New System.Drawing.Size(100, 21)
        Me.PP_EDT_Cool_Flood_On.ST = "PP_EDT_Cool_Flood_On"
        Me.PP_EDT_Cool_Flood_On.SZ = New System.Drawing.Size(100, 20)
        Me.PP_EDT_Cool_Flood_On.TabIndex = 100
        '
        'PP_EDT_CMD_G02
        '
        Me.PP_EDT_CMD_G02.BackColor = System.Drawing.Color.White
        Me.PP_EDT_CMD_G02.BorderStyle = System.Windows.Forms.BorderStyle.FixedSingle
        Me.PP_EDT_CMD_G02.CT = ""
        Me.PP_EDT_CMD_G02.Font = New System.Drawing.Font("Segoe UI", 10.0!, System.Drawing.FontStyle.Bold, System.Drawing.GraphicsUnit.Pixel)
        Me.PP_EDT_CMD_G02.Linecount = 1
        Me.PP_EDT_CMD_G02.LYO = "X=2;Y=3"
        Me.PP_EDT_CMD_G02.Location = New System.Drawing.Point(100, 40)
        Me.PP_EDT_CMD_G02.Name = "PP_EDT_CMD_G02"
        Me.PP_EDT_CMD_G02.OPS = ""
        Me.PP_EDT_CMD_G02.Size = New System.Drawing.Size(100, 21)
        Me.PP_EDT_CMD_G02.ST = "PP_EDT_CMD_G02"
        Me.PP_EDT_CMD_G02.SZ = New System.Drawing.Size(100, 20)
        Me.PP_EDT_CMD_G02.TabIndex = 100
        '
        'PP_EDT_CMD_G03
        '
        Me.PP_EDT_CMD_G03.BackColor = System.Drawing.Color.White
        Me.PP_EDT_CMD_G03.BorderStyle = System.Windows.Forms.BorderStyle.FixedSingle
        Me.PP_EDT_CMD_G03.CT = ""
        Me.PP_EDT_CMD_G03.Font = New System.Drawing.Font("Segoe UI", 10.0!, System.Drawing.FontStyle.Bold, System.Drawing.GraphicsUnit.Pixel)
        Me.PP_EDT_CMD_G03.Linecount = 1
        Me.PP_EDT_CMD_G03.LYO = "X=2;Y=4"
        Me.PP_EDT_CMD_G03.Location = New System.Drawing.Point(100, 60)
        Me.PP_EDT_CMD_G03.Name = "PP_EDT_CMD_G03"
        Me.PP_EDT_CMD_G03.OPS = ""
        Me.PP_EDT_CMD_G03.Size = New System.Drawing.Size(100, 21)
        Me.PP_EDT_CMD_G03.ST = "PP_EDT_CMD_G03"
        Me.PP_EDT_CMD_G03.SZ = New System.Drawing.Size(100, 20)
        Me.PP_EDT_CMD_G03.TabIndex = 100
        '
        'PP_PNL_Format
        '
        Me.PP_PNL_Format.Controls.Add(Me.PP_BTN_OK_5)
        Me.PP_PNL_Format.Controls.Add(Me.PP_LBL_Encoder)
        Me.PP_PNL_Format.Controls.Add(Me.PP_LBL_Special_Formatter)
        Me.PP_PNL_Format.Controls.Add(Me.PP_LBL_Delimiter)
        Me.PP_PNL_Format.Controls.Add(Me.PP_LBL_Line_End)
        Me.PP_PNL_Format.Controls.Add(Me.PP_EDT_Delimiter)
        Me.PP_PNL_Format.Controls.Add(Me.PP_LBL_Decimal)
        Me.PP_PNL_Format.Controls.Add(Me.PP_EDT_Decimal)
        Me.PP_PNL_Format.Controls.Add(Me.PP_EDT_Line_End)
        Me.PP_PNL_Format.Controls.Add(Me.PP_LST_Special_Formatter)
        Me.PP_PNL_Format.Controls.Add(Me.PP_LBL_Char_Replace)
        Me.PP_PNL_Format.Controls.Add(Me.PP_LST_Encoder)
        Me.PP_PNL_Format.Controls.Add(Me.PP_EDT_Char_Replace)
        Me.PP_PNL_Format.LayoutName = ""
        Me.PP_PNL_Format.Location = New System.Drawing.Point(610, 260)
        Me.PP_PNL_Format.Name = "PP_PNL_Format"
        Me.PP_PNL_Format.Size = New System.Drawing.Size(300, 130)
        Me.PP_PNL_Format.TabIndex = 3
        '
        'PP_CHK_Laser_A_DN
        '
        Me.PP_CHK_Laser_A_DN.BackColor = System.Drawing.Color.White
        Me.PP_CHK_Laser_A_DN.ControlText = ""
        Me.PP_CHK_Laser_A_DN.DefaultValue = False
        Me.PP_CHK_Laser_A_DN.Font = New System.Drawing.Font("Segoe UI", 13.0!, System.Drawing.FontStyle.Bold, System.Drawing.GraphicsUnit.Pixel)
        Me.PP_CHK_Laser_A_DN.LayoutName = "X=2;Y=6;Align=L"
        Me.PP_CHK_Laser_A_DN.Location = New System.Drawing.Point(300, 120)
        Me.PP_CHK_Laser_A_DN.Name = "PP_CHK_Laser_A_DN"
        Me.PP_CHK_Laser_A_DN.Size = New System.Drawing.Size(80, 20)
        Me.PP_CHK_Laser_A_DN.ToolTipText = "PP_CHK_Laser_A_DN"
        Me.PP_CHK_Laser_A_DN.DefaultSize = New System.Drawing.Size(80, 20)
        Me.PP_CHK_Laser_A_DN.TabIndex = 102
        '
        'PP_CHK_Laser_B_UP
        '
        Me.PP_CHK_Laser_B_UP.BackColor = System.Drawing.Color.White
        Me.PP_CHK_Laser_B_UP.ControlText = ""
        Me.PP_CHK_Laser_B_UP.DefaultValue = False
        Me.PP_CHK_Laser_B_UP.Font = New System.Drawing.Font("Segoe UI", 13.0!, System.Drawing.FontStyle.Bold, System.Drawing.GraphicsUnit.Pixel)
        Me.PP_CHK_Laser_B_UP.LayoutName = "X=2;Y=9;Align=L"
        Me.PP_CHK_Laser_B_UP.Location = New System.Drawing.Point(300, 187)
        Me.PP_CHK_Laser_B_UP.Name = "PP_CHK_Laser_B_UP"
        Me.PP_CHK_Laser_B_UP.Size = New System.Drawing.Size(80, 20)
        Me.PP_CHK_Laser_B_UP.ToolTipText = "PP_CHK_Laser_B_UP"
        Me.PP_CHK_Laser_B_UP.DefaultSize = New System.Drawing.Size(80, 20)
        Me.PP_CHK_Laser_B_UP.TabIndex = 103
        '
        'PP_CHK_Laser_A_UP
        '
        Me.PP_CHK_Laser_A_UP.BackColor = System.Drawing.Color.White
        Me.PP_CHK_Laser_A_UP.ControlText = ""
        Me.PP_CHK_Laser_A_UP.DefaultValue = False
        Me.PP_CHK_Laser_A_UP.Font = New System.Drawing.Font("Segoe UI", 13.0!, System.Drawing.FontStyle.Bold, System.Drawing.GraphicsUnit.Pixel)
        Me.PP_CHK_Laser_A_UP.LayoutName = "X=2;Y=12;Align=L"
        Me.PP_CHK_Laser_A_UP.Location = New System.Drawing.Point(300, 260)
        Me.PP_CHK_Laser_A_UP.Name = "PP_CHK_Laser_A_UP"
        Me.PP_CHK_Laser_A_UP.Size = New System.Drawing.Size(80, 20)
        Me.PP_CHK_Laser_A_UP.ToolTipText = "PP_CHK_Laser_A_UP"
        Me.PP_CHK_Laser_A_UP.DefaultSize = New System.Drawing.Size(80, 20)
        Me.PP_CHK_Laser_A_UP.TabIndex = 104
        '
        'PostProcessorDialog
        '
        Me.AutoScaleMode = System.Windows.Forms.AutoScaleMode.None
        Me.ClientSize = New System.Drawing.Size(1061, 811)
        Me.Controls.Add(Me.PP_PNL_Format)
        Me.Controls.Add(Me.CommandsPanel)
        Me.Controls.Add(Me.PP_PNL_Values)
        Me.Controls.Add(Me.PP_PNL_Texts)
        Me.Controls.Add(Me.PP_PNL_Presets)
        Me.Controls.Add(Me.PP_TAB)
        Me.Name = "DLG_PP"
        Me.ST = "DLG_PP"
        Me.Text = "DLG_PP"
        Me.TopMost = True
        CType(Me.PP_BTN_OK_1, System.ComponentModel.ISupportInitialize).EndInit()
        CType(Me.PP_BTN_Save, System.ComponentModel.ISupportInitialize).EndInit()
        CType(Me.PP_BTN_Open, System.ComponentModel.ISupportInitialize).EndInit()
        CType(Me.PP_BTN_OK_5, System.ComponentModel.ISupportInitialize).EndInit()
        Me.PP_PNL_Presets.ResumeLayout(False)
        Me.PP_PNL_Texts.ResumeLayout(False)
        CType(Me.PP_BTN_OK_2, System.ComponentModel.ISupportInitialize).EndInit()
        Me.PP_PNL_Values.ResumeLayout(False)
        CType(Me.PP_BTN_OK_3, System.ComponentModel.ISupportInitialize).EndInit()
        Me.CommandsPanel.ResumeLayout(False)
        CType(Me.PP_BTN_OK_4, System.ComponentModel.ISupportInitialize).EndInit()
        Me.PP_PNL_Format.ResumeLayout(False)
        Me.ResumeLayout(False)

    End Sub
End Class
End Namespace
