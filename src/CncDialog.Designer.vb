Namespace Calleza
Partial Class CncDialog
    Inherits DialogBase

    'Hinweis: Die folgende Prozedur ist für den Windows Form-Designer erforderlich.
    'Das Bearbeiten ist mit dem Windows Form-Designer möglich.  
    'Das Bearbeiten mit dem Code-Editor ist nicht möglich.
    <System.Diagnostics.DebuggerStepThrough()>
    Private Sub InitializeComponent()
        Me.components = New System.ComponentModel.Container()
        Dim resources As ComponentModel.ComponentResourceManager = New ComponentModel.ComponentResourceManager(GetType(CncDialog))
        Me.CNC_BTN_Play = New Calleza.PictureButton()
        Me.CNC_EDT_CMD = New Calleza.CellEditor()
        Me.CNC_EDT_S = New Calleza.CellEditor()
        Me.CNC_EDT_F = New Calleza.CellEditor()
        Me.CNC_EDT_Pos_Z = New Calleza.CellEditor()
        Me.CNC_EDT_Pos_Y = New Calleza.CellEditor()
        Me.CNC_EDT_Pos_X = New Calleza.CellEditor()
        Me.CNC_PIC_MM = New Calleza.CustomPictureBox()
        Me.CNC_LST_Code = New Calleza._Code_List()
        Me.CNC_Anzeige = New Calleza._Viewport()
        Me.CNC_BTN_Open = New Calleza.PictureButton()
        Me.CNC_BTN_AT = New Calleza.PictureButton()
        Me.CNC_BTN_Längensensor = New Calleza.PictureButton()
        Me.CNC_BTN_Surfacescan = New Calleza.PictureButton()
        Me.CNC_BTN_Schleppmesser = New Calleza.PictureButton()
        Me.CNC_BTN_Home = New Calleza.PictureButton()
        Me.CNC_BTN_Keyboard = New Calleza.PictureButton()
        Me.CNC_BTN_Spindle = New Calleza.PictureButton()
        Me.CNC_LBL_AT_Title = New Calleza.LabelControl()
        Me.CNC_BTN_CNC = New Calleza.PictureButton()
        Me.CNC_SLD_F = New Calleza._Slider()
        Me.CNC_SLD_S = New Calleza._Slider()
        Me.CNC_LBL_Pos_Y = New Calleza.CellEditor()
        Me.CNC_LBL_Pos_Z = New Calleza.CellEditor()
        Me.CNC_LBL_F = New Calleza.CellEditor()
        Me.CNC_LBL_S = New Calleza.CellEditor()
        Me.CNC_LBL_Pos_X = New Calleza.CellEditor()
        Me.CNC_UD_Tasttiefe = New Calleza.NumericUpDownControl()
        Me.CNC_BTN_AT_P = New Calleza.PictureButton()
        Me.CNC_UD_AT_H = New Calleza.NumericUpDownControl()
        Me.CNC_UD_AT_D = New Calleza.NumericUpDownControl()
        Me.CNC_BTN_AT_Z = New Calleza.PictureButton()
        Me.CNC_BTN_AT_Y1 = New Calleza.PictureButton()
        Me.CNC_BTN_AT_Y2 = New Calleza.PictureButton()
        Me.CNC_BTN_AT_X2 = New Calleza.PictureButton()
        Me.CNC_BTN_AT_X1 = New Calleza.PictureButton()
        Me.CNC_CT_AT_Info = New Calleza.LinkedTextView()
        Me.CNC_BTN_Webcam = New Calleza.PictureButton()
        Me.CNC_BTN_AT_XYZ = New Calleza.PictureButton()
        Me.CNC_BTN_AT_EA = New Calleza.PictureButton()
        Me.CNC_BTN_AT_CR = New Calleza.PictureButton()
        Me.CNC_BTN_AT_CRA = New Calleza.PictureButton()
        Me.CNC_BTN_AT_CC = New Calleza.PictureButton()
        Me.CNC_BTN_AT_Auto = New Calleza.PictureButton()
        Me.CNC_BTN_Autotouch_XYZ = New Calleza.PictureButton()
        Me.CNC_BTN_Autotouch_XYZA = New Calleza.PictureButton()
        Me.CNC_UD_Grid = New Calleza.NumericUpDownControl()
        Me.CNC_UD_Retract = New Calleza.NumericUpDownControl()
        Me.CNC_BTN_Scan = New Calleza.PictureButton()
        Me.CNC_BTN_TLM = New Calleza.PictureButton()
        Me.CNC_UD_LVL_X = New Calleza.NumericUpDownControl()
        Me.CNC_UD_LVL_Y = New Calleza.NumericUpDownControl()
        Me.CNC_UD_LVL_D = New Calleza.NumericUpDownControl()
        Me.CNC_UD_LVL_Z = New Calleza.NumericUpDownControl()
        Me.CNC_LBL_AT_D = New Calleza.LabelControl()
        Me.CNC_LBL_AT_H = New Calleza.LabelControl()
        Me.CNC_LBL_Tasttiefe = New Calleza.LabelControl()
        Me.CNC_LBL_Raster = New Calleza.LabelControl()
        Me.CNC_LBL_Rückzug = New Calleza.LabelControl()
        Me.CNC_PNL_AT = New Calleza.LayoutPanel()
        Me.CNC_PNL_AT_XYZ = New Calleza.LayoutPanel()
        Me.CNC_PNL_TLM = New Calleza.LayoutPanel()
        Me.CNC_LST_TLM_Missing = New Calleza.GridList()
        Me.CNC_LBL_Tool_2 = New Calleza.LabelControl()
        Me.CNC_LST_TLM_Sockets = New Calleza.GridList()
        Me.CNC_LST_TLM = New Calleza.GridList()
        Me.CNC_BTN_Load_Spindle = New Calleza.PictureButton()
        Me.CNC_BTN_Unload_Spindle = New Calleza.PictureButton()
        Me.CNC_LBL_Tool_1 = New Calleza.LabelControl()
        Me.CNC_BTN_ATC_Measure = New Calleza.PictureButton()
        Me.CNC_LBL_TLM = New Calleza.LabelControl()
        Me.CNC_BTN_LVL_R = New Calleza.PictureButton()
        Me.CNC_LBL_LVL_Z = New Calleza.LabelControl()
        Me.CNC_LBL_LVL_D = New Calleza.LabelControl()
        Me.CNC_LBL_LVL_Y = New Calleza.LabelControl()
        Me.CNC_LBL_LVL_X = New Calleza.LabelControl()
        Me.CNC_pnl_Planen = New Calleza.LayoutPanel()
        Me.CNC_BTN_LVL_LP = New Calleza.PictureButton()
        Me.CNC_BTN_LVL_Add_Point = New Calleza.PictureButton()
        Me.CNC_LBL_LVL_XY = New Calleza.LabelControl()
        Me.CNC_UD_LVL_XY = New Calleza.NumericUpDownControl()
        Me.CNC_LBL_LVL_DPP = New Calleza.LabelControl()
        Me.CNC_UD_LVL_DPP = New Calleza.NumericUpDownControl()
        Me.CNC_BTN_LVL_C = New Calleza.PictureButton()
        Me.CNC_LBL_LVL = New Calleza.LabelControl()
        Me.CNC_BTN_LVL = New Calleza.PictureButton()
        Me.CNC_BTN_Setup = New Calleza.PictureButton()
        Me.CNC_PIC_Stop = New Calleza.CustomPictureBox()
        Me.CNC_PNL_EPP = New Calleza.LayoutPanel()
        Me.CNC_CHK_Shutdown = New Calleza.ImageCheckBox()
        Me.CNC_BTN_RG60 = New Calleza.PictureButton()
        Me.CNC_BTN_RG45 = New Calleza.PictureButton()
        Me.CNC_BTN_RG = New Calleza.PictureButton()
        Me.CNC_CHK_EPP_Halten = New Calleza.ImageCheckBox()
        Me.CNC_BTN_RG20 = New Calleza.PictureButton()
        Me.CNC_UD_EPP_Länge = New Calleza.NumericUpDownControl()
        Me.CNC_EDT_EPP_Blöcke = New Calleza.CellEditor()
        Me.CNC_BTN_AT_IS = New Calleza.PictureButton()
        Me.CNC_BTN_AT_DC = New Calleza.PictureButton()
        Me.CNC_BTN_Touch = New Calleza.PictureButton()
        Me.CNC_SLD_MMS = New Calleza._Slider()
        CType(Me.CNC_BTN_Play, System.ComponentModel.ISupportInitialize).BeginInit()
        CType(Me.CNC_PIC_MM, System.ComponentModel.ISupportInitialize).BeginInit()
        CType(Me.CNC_Anzeige, System.ComponentModel.ISupportInitialize).BeginInit()
        CType(Me.CNC_BTN_Open, System.ComponentModel.ISupportInitialize).BeginInit()
        CType(Me.CNC_BTN_AT, System.ComponentModel.ISupportInitialize).BeginInit()
        CType(Me.CNC_BTN_Längensensor, System.ComponentModel.ISupportInitialize).BeginInit()
        CType(Me.CNC_BTN_Surfacescan, System.ComponentModel.ISupportInitialize).BeginInit()
        CType(Me.CNC_BTN_Schleppmesser, System.ComponentModel.ISupportInitialize).BeginInit()
        CType(Me.CNC_BTN_Home, System.ComponentModel.ISupportInitialize).BeginInit()
        CType(Me.CNC_BTN_Keyboard, System.ComponentModel.ISupportInitialize).BeginInit()
        CType(Me.CNC_BTN_Spindle, System.ComponentModel.ISupportInitialize).BeginInit()
        CType(Me.CNC_BTN_CNC, System.ComponentModel.ISupportInitialize).BeginInit()
        CType(Me.CNC_SLD_F, System.ComponentModel.ISupportInitialize).BeginInit()
        CType(Me.CNC_SLD_S, System.ComponentModel.ISupportInitialize).BeginInit()
        CType(Me.CNC_BTN_AT_P, System.ComponentModel.ISupportInitialize).BeginInit()
        CType(Me.CNC_BTN_AT_Z, System.ComponentModel.ISupportInitialize).BeginInit()
        CType(Me.CNC_BTN_AT_Y1, System.ComponentModel.ISupportInitialize).BeginInit()
        CType(Me.CNC_BTN_AT_Y2, System.ComponentModel.ISupportInitialize).BeginInit()
        CType(Me.CNC_BTN_AT_X2, System.ComponentModel.ISupportInitialize).BeginInit()
        CType(Me.CNC_BTN_AT_X1, System.ComponentModel.ISupportInitialize).BeginInit()
        CType(Me.CNC_BTN_Webcam, System.ComponentModel.ISupportInitialize).BeginInit()
        CType(Me.CNC_BTN_AT_XYZ, System.ComponentModel.ISupportInitialize).BeginInit()
        CType(Me.CNC_BTN_AT_EA, System.ComponentModel.ISupportInitialize).BeginInit()
        CType(Me.CNC_BTN_AT_CR, System.ComponentModel.ISupportInitialize).BeginInit()
        CType(Me.CNC_BTN_AT_CRA, System.ComponentModel.ISupportInitialize).BeginInit()
        CType(Me.CNC_BTN_AT_CC, System.ComponentModel.ISupportInitialize).BeginInit()
        CType(Me.CNC_BTN_AT_Auto, System.ComponentModel.ISupportInitialize).BeginInit()
        CType(Me.CNC_BTN_Autotouch_XYZ, System.ComponentModel.ISupportInitialize).BeginInit()
        CType(Me.CNC_BTN_Autotouch_XYZA, System.ComponentModel.ISupportInitialize).BeginInit()
        CType(Me.CNC_BTN_Scan, System.ComponentModel.ISupportInitialize).BeginInit()
        CType(Me.CNC_BTN_TLM, System.ComponentModel.ISupportInitialize).BeginInit()
        Me.CNC_PNL_AT.SuspendLayout()
        Me.CNC_PNL_AT_XYZ.SuspendLayout()
        Me.CNC_PNL_TLM.SuspendLayout()
        CType(Me.CNC_BTN_Load_Spindle, System.ComponentModel.ISupportInitialize).BeginInit()
        CType(Me.CNC_BTN_Unload_Spindle, System.ComponentModel.ISupportInitialize).BeginInit()
        CType(Me.CNC_BTN_ATC_Measure, System.ComponentModel.ISupportInitialize).BeginInit()
        CType(Me.CNC_BTN_LVL_R, System.ComponentModel.ISupportInitialize).BeginInit()
        Me.CNC_pnl_Planen.SuspendLayout()
        CType(Me.CNC_BTN_LVL_LP, System.ComponentModel.ISupportInitialize).BeginInit()
        CType(Me.CNC_BTN_LVL_Add_Point, System.ComponentModel.ISupportInitialize).BeginInit()
        CType(Me.CNC_BTN_LVL_C, System.ComponentModel.ISupportInitialize).BeginInit()
        CType(Me.CNC_BTN_LVL, System.ComponentModel.ISupportInitialize).BeginInit()
        CType(Me.CNC_BTN_Setup, System.ComponentModel.ISupportInitialize).BeginInit()
        CType(Me.CNC_PIC_Stop, System.ComponentModel.ISupportInitialize).BeginInit()
        Me.CNC_PNL_EPP.SuspendLayout()
        CType(Me.CNC_BTN_RG60, System.ComponentModel.ISupportInitialize).BeginInit()
        CType(Me.CNC_BTN_RG45, System.ComponentModel.ISupportInitialize).BeginInit()
        CType(Me.CNC_BTN_RG, System.ComponentModel.ISupportInitialize).BeginInit()
        CType(Me.CNC_BTN_RG20, System.ComponentModel.ISupportInitialize).BeginInit()
        CType(Me.CNC_BTN_AT_IS, System.ComponentModel.ISupportInitialize).BeginInit()
        CType(Me.CNC_BTN_AT_DC, System.ComponentModel.ISupportInitialize).BeginInit()
        CType(Me.CNC_BTN_Touch, System.ComponentModel.ISupportInitialize).BeginInit()
        CType(Me.CNC_SLD_MMS, System.ComponentModel.ISupportInitialize).BeginInit()
        Me.SuspendLayout()
        'CNC_BTN_Play
        Me.CNC_BTN_Play.PictureSpec = "Play;Pause"
        Me.CNC_BTN_Play.Align = Calleza.Alignment2.Center2
        Me.CNC_BTN_Play.BackColor = System.Drawing.Color.LightSteelBlue
        Me.CNC_BTN_Play.ControlText = "Play"
        Me.CNC_BTN_Play.Font = New System.Drawing.Font("Segoe UI", 30.0!, System.Drawing.FontStyle.Regular, System.Drawing.GraphicsUnit.Pixel)
        Me.CNC_BTN_Play.LayoutName = "SCALE=2"
        Me.CNC_BTN_Play.Location = New System.Drawing.Point(636, 565)
        Me.CNC_BTN_Play.Name = "CNC_BTN_Play"
        Me.CNC_BTN_Play.Size = New System.Drawing.Size(390, 60)
        Me.CNC_BTN_Play.ToolTipText = "CNC_BTN_Play"
        Me.CNC_BTN_Play.DefaultSize = New System.Drawing.Size(390, 60)
        Me.CNC_BTN_Play.TabIndex = 0
        Me.CNC_BTN_Play.TabStop = False
        Me.CNC_BTN_Play.Tag = ""
        Me.CNC_BTN_Play.Visible = False
        'CNC_EDT_CMD
        Me.CNC_EDT_CMD.BackColor = System.Drawing.Color.White
        Me.CNC_EDT_CMD.BorderStyle = System.Windows.Forms.BorderStyle.FixedSingle
        Me.CNC_EDT_CMD.ControlText = ""
        Me.CNC_EDT_CMD.Font = New System.Drawing.Font("Segoe UI", 24.0!, System.Drawing.FontStyle.Bold, System.Drawing.GraphicsUnit.Pixel)
        Me.CNC_EDT_CMD.Linecount = 1
        Me.CNC_EDT_CMD.LayoutName = "SCALE=2"
        Me.CNC_EDT_CMD.Location = New System.Drawing.Point(0, 300)
        Me.CNC_EDT_CMD.Name = "CNC_EDT_CMD"
        Me.CNC_EDT_CMD.OPS = ""
        Me.CNC_EDT_CMD.Size = New System.Drawing.Size(200, 39)
        Me.CNC_EDT_CMD.ToolTipText = "CNC_EDT_CMD"
        Me.CNC_EDT_CMD.DefaultSize = New System.Drawing.Size(200, 20)
        Me.CNC_EDT_CMD.TabIndex = 0
        Me.CNC_EDT_CMD.TabStop = False
        Me.CNC_EDT_CMD.Tag = ""
        Me.CNC_EDT_CMD.Visible = False
        'CNC_EDT_S
        Me.CNC_EDT_S.BackColor = System.Drawing.Color.FromArgb(CType(CType(176, Byte), Integer), CType(CType(196, Byte), Integer), CType(CType(222, Byte), Integer))
        Me.CNC_EDT_S.BorderStyle = System.Windows.Forms.BorderStyle.None
        Me.CNC_EDT_S.ControlText = "S"
        Me.CNC_EDT_S.Font = New System.Drawing.Font("Segoe UI", 39.0!, System.Drawing.FontStyle.Bold, System.Drawing.GraphicsUnit.Pixel)
        Me.CNC_EDT_S.ForeColor = System.Drawing.Color.Black
        Me.CNC_EDT_S.Linecount = 1
        Me.CNC_EDT_S.LayoutName = "SCALE=2,5;TB_Color=176,196,222;BOLD"
        Me.CNC_EDT_S.Location = New System.Drawing.Point(20, 220)
        Me.CNC_EDT_S.Name = "CNC_EDT_S"
        Me.CNC_EDT_S.OPS = "Touchable"
        Me.CNC_EDT_S.ShortcutsEnabled = False
        Me.CNC_EDT_S.Size = New System.Drawing.Size(250, 52)
        Me.CNC_EDT_S.ToolTipText = "CNC_LBL_S"
        Me.CNC_EDT_S.DefaultSize = New System.Drawing.Size(250, 20)
        Me.CNC_EDT_S.TabIndex = 1101
        Me.CNC_EDT_S.TabStop = False
        Me.CNC_EDT_S.Tag = ""
        Me.CNC_EDT_S.Text = "0"
        Me.CNC_EDT_S.TextAlign = System.Windows.Forms.HorizontalAlignment.Right
        Me.CNC_EDT_S.Visible = False
        'CNC_EDT_F
        Me.CNC_EDT_F.BackColor = System.Drawing.Color.FromArgb(CType(CType(176, Byte), Integer), CType(CType(196, Byte), Integer), CType(CType(222, Byte), Integer))
        Me.CNC_EDT_F.BorderStyle = System.Windows.Forms.BorderStyle.None
        Me.CNC_EDT_F.ControlText = "F"
        Me.CNC_EDT_F.Font = New System.Drawing.Font("Segoe UI", 39.0!, System.Drawing.FontStyle.Bold, System.Drawing.GraphicsUnit.Pixel)
        Me.CNC_EDT_F.ForeColor = System.Drawing.Color.Black
        Me.CNC_EDT_F.Linecount = 1
        Me.CNC_EDT_F.LayoutName = "SCALE=2,5;TB_Color=176,196,222;BOLD"
        Me.CNC_EDT_F.Location = New System.Drawing.Point(20, 180)
        Me.CNC_EDT_F.Name = "CNC_EDT_F"
        Me.CNC_EDT_F.OPS = "Touchable"
        Me.CNC_EDT_F.ShortcutsEnabled = False
        Me.CNC_EDT_F.Size = New System.Drawing.Size(250, 52)
        Me.CNC_EDT_F.ToolTipText = "CNC_LBL_F"
        Me.CNC_EDT_F.DefaultSize = New System.Drawing.Size(250, 20)
        Me.CNC_EDT_F.TabIndex = 1100
        Me.CNC_EDT_F.TabStop = False
        Me.CNC_EDT_F.Tag = ""
        Me.CNC_EDT_F.Text = "0"
        Me.CNC_EDT_F.TextAlign = System.Windows.Forms.HorizontalAlignment.Right
        Me.CNC_EDT_F.Visible = False
        'CNC_EDT_Pos_Z
        Me.CNC_EDT_Pos_Z.BackColor = System.Drawing.Color.FromArgb(CType(CType(176, Byte), Integer), CType(CType(196, Byte), Integer), CType(CType(222, Byte), Integer))
        Me.CNC_EDT_Pos_Z.BorderStyle = System.Windows.Forms.BorderStyle.None
        Me.CNC_EDT_Pos_Z.ControlText = "Z"
        Me.CNC_EDT_Pos_Z.Font = New System.Drawing.Font("Segoe UI", 54.0!, System.Drawing.FontStyle.Bold, System.Drawing.GraphicsUnit.Pixel)
        Me.CNC_EDT_Pos_Z.ForeColor = System.Drawing.Color.Black
        Me.CNC_EDT_Pos_Z.Linecount = 1
        Me.CNC_EDT_Pos_Z.LayoutName = "SCALE=3;TB_Color=176,196,222;BOLD"
        Me.CNC_EDT_Pos_Z.Location = New System.Drawing.Point(50, 120)
        Me.CNC_EDT_Pos_Z.Name = "CNC_EDT_Pos_Z"
        Me.CNC_EDT_Pos_Z.OPS = "Touchable"
        Me.CNC_EDT_Pos_Z.ShortcutsEnabled = False
        Me.CNC_EDT_Pos_Z.Size = New System.Drawing.Size(250, 72)
        Me.CNC_EDT_Pos_Z.ToolTipText = "CNC_LBL_Pos_Z"
        Me.CNC_EDT_Pos_Z.DefaultSize = New System.Drawing.Size(270, 20)
        Me.CNC_EDT_Pos_Z.TabIndex = 1002
        Me.CNC_EDT_Pos_Z.TabStop = False
        Me.CNC_EDT_Pos_Z.Tag = ""
        Me.CNC_EDT_Pos_Z.Text = "0"
        Me.CNC_EDT_Pos_Z.TextAlign = System.Windows.Forms.HorizontalAlignment.Right
        Me.CNC_EDT_Pos_Z.Visible = False
        'CNC_EDT_Pos_Y
        Me.CNC_EDT_Pos_Y.BackColor = System.Drawing.Color.FromArgb(CType(CType(176, Byte), Integer), CType(CType(196, Byte), Integer), CType(CType(222, Byte), Integer))
        Me.CNC_EDT_Pos_Y.BorderStyle = System.Windows.Forms.BorderStyle.None
        Me.CNC_EDT_Pos_Y.ControlText = "Y"
        Me.CNC_EDT_Pos_Y.Font = New System.Drawing.Font("Segoe UI", 54.0!, System.Drawing.FontStyle.Bold, System.Drawing.GraphicsUnit.Pixel)
        Me.CNC_EDT_Pos_Y.ForeColor = System.Drawing.Color.Black
        Me.CNC_EDT_Pos_Y.Linecount = 1
        Me.CNC_EDT_Pos_Y.LayoutName = "SCALE=3;TB_Color=176,196,222;BOLD"
        Me.CNC_EDT_Pos_Y.Location = New System.Drawing.Point(50, 60)
        Me.CNC_EDT_Pos_Y.Name = "CNC_EDT_Pos_Y"
        Me.CNC_EDT_Pos_Y.OPS = "Touchable"
        Me.CNC_EDT_Pos_Y.ShortcutsEnabled = False
        Me.CNC_EDT_Pos_Y.Size = New System.Drawing.Size(250, 72)
        Me.CNC_EDT_Pos_Y.ToolTipText = "CNC_LBL_Pos_Y"
        Me.CNC_EDT_Pos_Y.DefaultSize = New System.Drawing.Size(270, 20)
        Me.CNC_EDT_Pos_Y.TabIndex = 1001
        Me.CNC_EDT_Pos_Y.TabStop = False
        Me.CNC_EDT_Pos_Y.Tag = ""
        Me.CNC_EDT_Pos_Y.Text = "0"
        Me.CNC_EDT_Pos_Y.TextAlign = System.Windows.Forms.HorizontalAlignment.Right
        Me.CNC_EDT_Pos_Y.Visible = False
        'CNC_EDT_Pos_X
        Me.CNC_EDT_Pos_X.BackColor = System.Drawing.Color.FromArgb(CType(CType(176, Byte), Integer), CType(CType(196, Byte), Integer), CType(CType(222, Byte), Integer))
        Me.CNC_EDT_Pos_X.BorderStyle = System.Windows.Forms.BorderStyle.None
        Me.CNC_EDT_Pos_X.ControlText = "X"
        Me.CNC_EDT_Pos_X.Font = New System.Drawing.Font("Segoe UI", 54.0!, System.Drawing.FontStyle.Bold, System.Drawing.GraphicsUnit.Pixel)
        Me.CNC_EDT_Pos_X.ForeColor = System.Drawing.Color.Black
        Me.CNC_EDT_Pos_X.Linecount = 1
        Me.CNC_EDT_Pos_X.LayoutName = "SCALE=3;TB_Color=176,196,222;BOLD"
        Me.CNC_EDT_Pos_X.Location = New System.Drawing.Point(50, 0)
        Me.CNC_EDT_Pos_X.Name = "CNC_EDT_Pos_X"
        Me.CNC_EDT_Pos_X.OPS = "Touchable"
        Me.CNC_EDT_Pos_X.ShortcutsEnabled = False
        Me.CNC_EDT_Pos_X.Size = New System.Drawing.Size(250, 72)
        Me.CNC_EDT_Pos_X.ToolTipText = "CNC_LBL_Pos_X"
        Me.CNC_EDT_Pos_X.DefaultSize = New System.Drawing.Size(270, 20)
        Me.CNC_EDT_Pos_X.TabIndex = 1000
        Me.CNC_EDT_Pos_X.TabStop = False
        Me.CNC_EDT_Pos_X.Tag = ""
        Me.CNC_EDT_Pos_X.Text = "0"
        Me.CNC_EDT_Pos_X.TextAlign = System.Windows.Forms.HorizontalAlignment.Right
        Me.CNC_EDT_Pos_X.Visible = False
        'CNC_PIC_MM
        Me.CNC_PIC_MM.BackColor = System.Drawing.Color.LightSteelBlue
        Me.CNC_PIC_MM.BackgroundImageLayout = System.Windows.Forms.ImageLayout.Center
        Me.CNC_PIC_MM.Location = New System.Drawing.Point(300, 0)
        Me.CNC_PIC_MM.Name = "CNC_PIC_MM"
        Me.CNC_PIC_MM.Size = New System.Drawing.Size(20, 20)
        Me.CNC_PIC_MM.TabIndex = 0
        Me.CNC_PIC_MM.TabStop = False
        Me.CNC_PIC_MM.Visible = False
        'CNC_LST_Code
        Me.CNC_LST_Code.BackColor = System.Drawing.Color.White
        Me.CNC_LST_Code.ControlText = "GCode"
        Me.CNC_LST_Code.LayoutName = ""
        Me.CNC_LST_Code.Location = New System.Drawing.Point(612, 0)
        Me.CNC_LST_Code.Name = "CNC_LST_Code"
        Me.CNC_LST_Code.Size = New System.Drawing.Size(390, 50)
        Me.CNC_LST_Code.ToolTipText = "CNC_LST_Code"
        Me.CNC_LST_Code.DefaultSize = New System.Drawing.Size(390, 50)
        Me.CNC_LST_Code.TabIndex = 0
        Me.CNC_LST_Code.Visible = False
        'CNC_Anzeige
        Me.CNC_Anzeige.BackColor = System.Drawing.Color.White
        Me.CNC_Anzeige.Location = New System.Drawing.Point(300, 1)
        Me.CNC_Anzeige.Name = "CNC_Anzeige"
        Me.CNC_Anzeige.Size = New System.Drawing.Size(100, 100)
        Me.CNC_Anzeige.TabIndex = 0
        Me.CNC_Anzeige.TabStop = False
        Me.CNC_Anzeige.Visible = False
        'CNC_BTN_Open
        Me.CNC_BTN_Open.PictureSpec = "Fileopen"
        Me.CNC_BTN_Open.Align = Calleza.Alignment2.Center2
        Me.CNC_BTN_Open.BackColor = System.Drawing.Color.LightSteelBlue
        Me.CNC_BTN_Open.ControlText = "Open"
        Me.CNC_BTN_Open.Font = New System.Drawing.Font("Segoe UI", 12.0!, System.Drawing.FontStyle.Regular, System.Drawing.GraphicsUnit.Pixel)
        Me.CNC_BTN_Open.LayoutName = ""
        Me.CNC_BTN_Open.Location = New System.Drawing.Point(1035, 0)
        Me.CNC_BTN_Open.Name = "CNC_BTN_Open"
        Me.CNC_BTN_Open.Size = New System.Drawing.Size(60, 60)
        Me.CNC_BTN_Open.ToolTipText = "CNC_BTN_Open"
        Me.CNC_BTN_Open.DefaultSize = New System.Drawing.Size(60, 60)
        Me.CNC_BTN_Open.TabIndex = 0
        Me.CNC_BTN_Open.TabStop = False
        Me.CNC_BTN_Open.Tag = ""
        Me.CNC_BTN_Open.Visible = False
        'CNC_BTN_AT
        Me.CNC_BTN_AT.PictureSpec = "Antasten"
        Me.CNC_BTN_AT.Align = Calleza.Alignment2.Center2
        Me.CNC_BTN_AT.BackColor = System.Drawing.Color.LightSteelBlue
        Me.CNC_BTN_AT.ControlText = "AT"
        Me.CNC_BTN_AT.Font = New System.Drawing.Font("Segoe UI", 12.0!, System.Drawing.FontStyle.Regular, System.Drawing.GraphicsUnit.Pixel)
        Me.CNC_BTN_AT.LayoutName = ""
        Me.CNC_BTN_AT.Location = New System.Drawing.Point(1035, 60)
        Me.CNC_BTN_AT.Name = "CNC_BTN_AT"
        Me.CNC_BTN_AT.Size = New System.Drawing.Size(60, 60)
        Me.CNC_BTN_AT.ToolTipText = "CNC_BTN_AT"
        Me.CNC_BTN_AT.DefaultSize = New System.Drawing.Size(60, 60)
        Me.CNC_BTN_AT.TabIndex = 0
        Me.CNC_BTN_AT.TabStop = False
        Me.CNC_BTN_AT.Tag = ""
        Me.CNC_BTN_AT.Visible = False
        'CNC_BTN_Längensensor
        Me.CNC_BTN_Längensensor.PictureSpec = "Toolsensor"
        Me.CNC_BTN_Längensensor.Align = Calleza.Alignment2.Center2
        Me.CNC_BTN_Längensensor.BackColor = System.Drawing.Color.LightSteelBlue
        Me.CNC_BTN_Längensensor.ControlText = "Tool Measure"
        Me.CNC_BTN_Längensensor.Font = New System.Drawing.Font("Segoe UI", 12.0!, System.Drawing.FontStyle.Regular, System.Drawing.GraphicsUnit.Pixel)
        Me.CNC_BTN_Längensensor.LayoutName = ""
        Me.CNC_BTN_Längensensor.Location = New System.Drawing.Point(1035, 300)
        Me.CNC_BTN_Längensensor.Name = "CNC_BTN_Längensensor"
        Me.CNC_BTN_Längensensor.Size = New System.Drawing.Size(60, 60)
        Me.CNC_BTN_Längensensor.ToolTipText = "CNC_BTN_Längensensor"
        Me.CNC_BTN_Längensensor.DefaultSize = New System.Drawing.Size(60, 60)
        Me.CNC_BTN_Längensensor.TabIndex = 0
        Me.CNC_BTN_Längensensor.TabStop = False
        Me.CNC_BTN_Längensensor.Tag = ""
        Me.CNC_BTN_Längensensor.Visible = False
        'CNC_BTN_Surfacescan
        Me.CNC_BTN_Surfacescan.PictureSpec = "img_surfacescan"
        Me.CNC_BTN_Surfacescan.Align = Calleza.Alignment2.Center2
        Me.CNC_BTN_Surfacescan.BackColor = System.Drawing.Color.LightSteelBlue
        Me.CNC_BTN_Surfacescan.ControlText = "Surfacescan"
        Me.CNC_BTN_Surfacescan.Font = New System.Drawing.Font("Segoe UI", 12.0!, System.Drawing.FontStyle.Regular, System.Drawing.GraphicsUnit.Pixel)
        Me.CNC_BTN_Surfacescan.LayoutName = ""
        Me.CNC_BTN_Surfacescan.Location = New System.Drawing.Point(1035, 360)
        Me.CNC_BTN_Surfacescan.Name = "CNC_BTN_Surfacescan"
        Me.CNC_BTN_Surfacescan.Size = New System.Drawing.Size(60, 60)
        Me.CNC_BTN_Surfacescan.ToolTipText = "CNC_BTN_Surfacescan"
        Me.CNC_BTN_Surfacescan.DefaultSize = New System.Drawing.Size(60, 60)
        Me.CNC_BTN_Surfacescan.TabIndex = 0
        Me.CNC_BTN_Surfacescan.TabStop = False
        Me.CNC_BTN_Surfacescan.Tag = ""
        Me.CNC_BTN_Surfacescan.Visible = False
        'CNC_BTN_Schleppmesser
        Me.CNC_BTN_Schleppmesser.PictureSpec = "img_dragknife"
        Me.CNC_BTN_Schleppmesser.Align = Calleza.Alignment2.Center2
        Me.CNC_BTN_Schleppmesser.BackColor = System.Drawing.Color.LightSteelBlue
        Me.CNC_BTN_Schleppmesser.ControlText = "Schleppmesser"
        Me.CNC_BTN_Schleppmesser.Font = New System.Drawing.Font("Segoe UI", 12.0!, System.Drawing.FontStyle.Regular, System.Drawing.GraphicsUnit.Pixel)
        Me.CNC_BTN_Schleppmesser.LayoutName = ""
        Me.CNC_BTN_Schleppmesser.Location = New System.Drawing.Point(1035, 240)
        Me.CNC_BTN_Schleppmesser.Name = "CNC_BTN_Schleppmesser"
        Me.CNC_BTN_Schleppmesser.Size = New System.Drawing.Size(60, 60)
        Me.CNC_BTN_Schleppmesser.ToolTipText = "CNC_BTN_Schleppmesser"
        Me.CNC_BTN_Schleppmesser.DefaultSize = New System.Drawing.Size(60, 60)
        Me.CNC_BTN_Schleppmesser.TabIndex = 0
        Me.CNC_BTN_Schleppmesser.TabStop = False
        Me.CNC_BTN_Schleppmesser.Tag = ""
        Me.CNC_BTN_Schleppmesser.Visible = False
        'CNC_BTN_Home
        Me.CNC_BTN_Home.PictureSpec = "img_home"
        Me.CNC_BTN_Home.Align = Calleza.Alignment2.Center2
        Me.CNC_BTN_Home.BackColor = System.Drawing.Color.LightSteelBlue
        Me.CNC_BTN_Home.ControlText = "Home"
        Me.CNC_BTN_Home.Font = New System.Drawing.Font("Segoe UI", 12.0!, System.Drawing.FontStyle.Regular, System.Drawing.GraphicsUnit.Pixel)
        Me.CNC_BTN_Home.LayoutName = ""
        Me.CNC_BTN_Home.Location = New System.Drawing.Point(1035, 420)
        Me.CNC_BTN_Home.Name = "CNC_BTN_Home"
        Me.CNC_BTN_Home.Size = New System.Drawing.Size(60, 60)
        Me.CNC_BTN_Home.ToolTipText = "CNC_BTN_Home"
        Me.CNC_BTN_Home.DefaultSize = New System.Drawing.Size(60, 60)
        Me.CNC_BTN_Home.TabIndex = 0
        Me.CNC_BTN_Home.TabStop = False
        Me.CNC_BTN_Home.Tag = ""
        Me.CNC_BTN_Home.Visible = False
        'CNC_BTN_Keyboard
        Me.CNC_BTN_Keyboard.PictureSpec = "img_tastatur"
        Me.CNC_BTN_Keyboard.Align = Calleza.Alignment2.Center2
        Me.CNC_BTN_Keyboard.BackColor = System.Drawing.Color.LightSteelBlue
        Me.CNC_BTN_Keyboard.ControlText = "Keyboard"
        Me.CNC_BTN_Keyboard.Font = New System.Drawing.Font("Segoe UI", 12.0!, System.Drawing.FontStyle.Regular, System.Drawing.GraphicsUnit.Pixel)
        Me.CNC_BTN_Keyboard.LayoutName = ""
        Me.CNC_BTN_Keyboard.Location = New System.Drawing.Point(1035, 660)
        Me.CNC_BTN_Keyboard.Name = "CNC_BTN_Keyboard"
        Me.CNC_BTN_Keyboard.Size = New System.Drawing.Size(60, 60)
        Me.CNC_BTN_Keyboard.ToolTipText = "CNC_BTN_Keyboard"
        Me.CNC_BTN_Keyboard.DefaultSize = New System.Drawing.Size(60, 60)
        Me.CNC_BTN_Keyboard.TabIndex = 0
        Me.CNC_BTN_Keyboard.TabStop = False
        Me.CNC_BTN_Keyboard.Tag = ""
        Me.CNC_BTN_Keyboard.Visible = False
        'CNC_BTN_Spindle
        Me.CNC_BTN_Spindle.PictureSpec = "img_spindle"
        Me.CNC_BTN_Spindle.Align = Calleza.Alignment2.Center2
        Me.CNC_BTN_Spindle.BackColor = System.Drawing.Color.LightSteelBlue
        Me.CNC_BTN_Spindle.ControlText = "Spindle"
        Me.CNC_BTN_Spindle.Font = New System.Drawing.Font("Segoe UI", 12.0!, System.Drawing.FontStyle.Regular, System.Drawing.GraphicsUnit.Pixel)
        Me.CNC_BTN_Spindle.LayoutName = ""
        Me.CNC_BTN_Spindle.Location = New System.Drawing.Point(0, 340)
        Me.CNC_BTN_Spindle.Name = "CNC_BTN_Spindle"
        Me.CNC_BTN_Spindle.Size = New System.Drawing.Size(60, 60)
        Me.CNC_BTN_Spindle.ToolTipText = "CNC_BTN_Spindle"
        Me.CNC_BTN_Spindle.DefaultSize = New System.Drawing.Size(60, 60)
        Me.CNC_BTN_Spindle.TabIndex = 0
        Me.CNC_BTN_Spindle.TabStop = False
        Me.CNC_BTN_Spindle.Tag = ""
        Me.CNC_BTN_Spindle.Visible = False
        'CNC_LBL_AT_Title
        Me.CNC_LBL_AT_Title.BackColor = System.Drawing.Color.Transparent
        Me.CNC_LBL_AT_Title.ControlText = ""
        Me.CNC_LBL_AT_Title.Font = New System.Drawing.Font("Segoe UI", 30.0!, System.Drawing.FontStyle.Regular, System.Drawing.GraphicsUnit.Pixel)
        Me.CNC_LBL_AT_Title.ForeColor = System.Drawing.Color.White
        Me.CNC_LBL_AT_Title.LayoutName = "SCALE=2;X=1;Y=1;L=2"
        Me.CNC_LBL_AT_Title.Location = New System.Drawing.Point(0, 0)
        Me.CNC_LBL_AT_Title.Name = "CNC_LBL_AT_Title"
        Me.CNC_LBL_AT_Title.Size = New System.Drawing.Size(160, 40)
        Me.CNC_LBL_AT_Title.ToolTipText = ""
        Me.CNC_LBL_AT_Title.DefaultSize = New System.Drawing.Size(160, 20)
        Me.CNC_LBL_AT_Title.TabIndex = 0
        Me.CNC_LBL_AT_Title.Tag = ""
        Me.CNC_LBL_AT_Title.Text = "Title:"
        Me.CNC_LBL_AT_Title.TextAlign = System.Drawing.ContentAlignment.TopCenter
        Me.CNC_LBL_AT_Title.Visible = False
        'CNC_BTN_CNC
        Me.CNC_BTN_CNC.PictureSpec = "img_arrow"
        Me.CNC_BTN_CNC.Align = Calleza.Alignment2.Center2
        Me.CNC_BTN_CNC.BackColor = System.Drawing.Color.LightSteelBlue
        Me.CNC_BTN_CNC.ControlText = "CNC"
        Me.CNC_BTN_CNC.Font = New System.Drawing.Font("Segoe UI", 12.0!, System.Drawing.FontStyle.Regular, System.Drawing.GraphicsUnit.Pixel)
        Me.CNC_BTN_CNC.LayoutName = ""
        Me.CNC_BTN_CNC.Location = New System.Drawing.Point(1035, 720)
        Me.CNC_BTN_CNC.Name = "CNC_BTN_CNC"
        Me.CNC_BTN_CNC.Size = New System.Drawing.Size(60, 60)
        Me.CNC_BTN_CNC.ToolTipText = "CNC_BTN_CNC"
        Me.CNC_BTN_CNC.DefaultSize = New System.Drawing.Size(60, 60)
        Me.CNC_BTN_CNC.TabIndex = 0
        Me.CNC_BTN_CNC.TabStop = False
        Me.CNC_BTN_CNC.Tag = ""
        Me.CNC_BTN_CNC.Visible = False
        'CNC_SLD_F
        Me.CNC_SLD_F.BackColor = System.Drawing.Color.LightSteelBlue
        Me.CNC_SLD_F.ControlText = "Feed Override"
        Me.CNC_SLD_F.Font = New System.Drawing.Font("Segoe UI", 12.0!, System.Drawing.FontStyle.Regular, System.Drawing.GraphicsUnit.Pixel)
        Me.CNC_SLD_F.LayoutName = "SCALE=4"
        Me.CNC_SLD_F.Location = New System.Drawing.Point(0, 260)
        Me.CNC_SLD_F.Max = 100.0R
        Me.CNC_SLD_F.Min = 0.0R
        Me.CNC_SLD_F.Name = "CNC_SLD_F"
        Me.CNC_SLD_F.Size = New System.Drawing.Size(285, 20)
        Me.CNC_SLD_F.ToolTipText = "CNC_SLD_F"
        Me.CNC_SLD_F.DefaultSize = New System.Drawing.Size(285, 20)
        Me.CNC_SLD_F.TabIndex = 0
        Me.CNC_SLD_F.TabStop = False
        Me.CNC_SLD_F.Tag = ""
        Me.CNC_SLD_F.Visible = False
        'CNC_SLD_S
        Me.CNC_SLD_S.BackColor = System.Drawing.Color.LightSteelBlue
        Me.CNC_SLD_S.ControlText = "Speed Override"
        Me.CNC_SLD_S.Font = New System.Drawing.Font("Segoe UI", 12.0!, System.Drawing.FontStyle.Regular, System.Drawing.GraphicsUnit.Pixel)
        Me.CNC_SLD_S.LayoutName = "SCALE=4"
        Me.CNC_SLD_S.Location = New System.Drawing.Point(0, 280)
        Me.CNC_SLD_S.Max = 200.0R
        Me.CNC_SLD_S.Min = 0.0R
        Me.CNC_SLD_S.Name = "CNC_SLD_S"
        Me.CNC_SLD_S.Size = New System.Drawing.Size(210, 20)
        Me.CNC_SLD_S.ToolTipText = "CNC_SLD_S"
        Me.CNC_SLD_S.DefaultSize = New System.Drawing.Size(210, 20)
        Me.CNC_SLD_S.TabIndex = 0
        Me.CNC_SLD_S.TabStop = False
        Me.CNC_SLD_S.Tag = ""
        Me.CNC_SLD_S.Visible = False
        'CNC_LBL_Pos_Y
        Me.CNC_LBL_Pos_Y.BackColor = System.Drawing.Color.FromArgb(CType(CType(176, Byte), Integer), CType(CType(196, Byte), Integer), CType(CType(222, Byte), Integer))
        Me.CNC_LBL_Pos_Y.BorderStyle = System.Windows.Forms.BorderStyle.None
        Me.CNC_LBL_Pos_Y.ControlText = "Y"
        Me.CNC_LBL_Pos_Y.Font = New System.Drawing.Font("Segoe UI", 54.0!, System.Drawing.FontStyle.Bold, System.Drawing.GraphicsUnit.Pixel)
        Me.CNC_LBL_Pos_Y.ForeColor = System.Drawing.Color.Black
        Me.CNC_LBL_Pos_Y.Linecount = 1
        Me.CNC_LBL_Pos_Y.LayoutName = "SCALE=3;TB_Color=176,196,222;BOLD"
        Me.CNC_LBL_Pos_Y.Location = New System.Drawing.Point(0, 60)
        Me.CNC_LBL_Pos_Y.Name = "CNC_LBL_Pos_Y"
        Me.CNC_LBL_Pos_Y.OPS = ""
        Me.CNC_LBL_Pos_Y.ReadOnly = True
        Me.CNC_LBL_Pos_Y.ShortcutsEnabled = False
        Me.CNC_LBL_Pos_Y.Size = New System.Drawing.Size(50, 72)
        Me.CNC_LBL_Pos_Y.ToolTipText = "CNC_LBL_Pos_Y"
        Me.CNC_LBL_Pos_Y.DefaultSize = New System.Drawing.Size(50, 20)
        Me.CNC_LBL_Pos_Y.TabIndex = 0
        Me.CNC_LBL_Pos_Y.TabStop = False
        Me.CNC_LBL_Pos_Y.Tag = ""
        Me.CNC_LBL_Pos_Y.Text = "Y"
        Me.CNC_LBL_Pos_Y.TextAlign = System.Windows.Forms.HorizontalAlignment.Right
        Me.CNC_LBL_Pos_Y.Visible = False
        'CNC_LBL_Pos_Z
        Me.CNC_LBL_Pos_Z.BackColor = System.Drawing.Color.FromArgb(CType(CType(176, Byte), Integer), CType(CType(196, Byte), Integer), CType(CType(222, Byte), Integer))
        Me.CNC_LBL_Pos_Z.BorderStyle = System.Windows.Forms.BorderStyle.None
        Me.CNC_LBL_Pos_Z.ControlText = "Z"
        Me.CNC_LBL_Pos_Z.Font = New System.Drawing.Font("Segoe UI", 54.0!, System.Drawing.FontStyle.Bold, System.Drawing.GraphicsUnit.Pixel)
        Me.CNC_LBL_Pos_Z.ForeColor = System.Drawing.Color.Black
        Me.CNC_LBL_Pos_Z.Linecount = 1
        Me.CNC_LBL_Pos_Z.LayoutName = "SCALE=3;TB_Color=176,196,222;BOLD"
        Me.CNC_LBL_Pos_Z.Location = New System.Drawing.Point(0, 120)
        Me.CNC_LBL_Pos_Z.Name = "CNC_LBL_Pos_Z"
        Me.CNC_LBL_Pos_Z.OPS = ""
        Me.CNC_LBL_Pos_Z.ReadOnly = True
        Me.CNC_LBL_Pos_Z.ShortcutsEnabled = False
        Me.CNC_LBL_Pos_Z.Size = New System.Drawing.Size(50, 72)
        Me.CNC_LBL_Pos_Z.ToolTipText = "CNC_LBL_Pos_Z"
        Me.CNC_LBL_Pos_Z.DefaultSize = New System.Drawing.Size(50, 20)
        Me.CNC_LBL_Pos_Z.TabIndex = 0
        Me.CNC_LBL_Pos_Z.TabStop = False
        Me.CNC_LBL_Pos_Z.Tag = ""
        Me.CNC_LBL_Pos_Z.Text = "Z"
        Me.CNC_LBL_Pos_Z.TextAlign = System.Windows.Forms.HorizontalAlignment.Right
        Me.CNC_LBL_Pos_Z.Visible = False
        'CNC_LBL_F
        Me.CNC_LBL_F.BackColor = System.Drawing.Color.FromArgb(CType(CType(176, Byte), Integer), CType(CType(196, Byte), Integer), CType(CType(222, Byte), Integer))
        Me.CNC_LBL_F.BorderStyle = System.Windows.Forms.BorderStyle.None
        Me.CNC_LBL_F.ControlText = "F"
        Me.CNC_LBL_F.Font = New System.Drawing.Font("Segoe UI", 39.0!, System.Drawing.FontStyle.Bold, System.Drawing.GraphicsUnit.Pixel)
        Me.CNC_LBL_F.ForeColor = System.Drawing.Color.Black
        Me.CNC_LBL_F.Linecount = 1
        Me.CNC_LBL_F.LayoutName = "SCALE=2,5;TB_Color=176,196,222;BOLD"
        Me.CNC_LBL_F.Location = New System.Drawing.Point(0, 180)
        Me.CNC_LBL_F.Name = "CNC_LBL_F"
        Me.CNC_LBL_F.OPS = ""
        Me.CNC_LBL_F.ReadOnly = True
        Me.CNC_LBL_F.ShortcutsEnabled = False
        Me.CNC_LBL_F.Size = New System.Drawing.Size(50, 52)
        Me.CNC_LBL_F.ToolTipText = "CNC_LBL_F"
        Me.CNC_LBL_F.DefaultSize = New System.Drawing.Size(50, 20)
        Me.CNC_LBL_F.TabIndex = 0
        Me.CNC_LBL_F.Tag = ""
        Me.CNC_LBL_F.Text = "F"
        Me.CNC_LBL_F.Visible = False
        'CNC_LBL_S
        Me.CNC_LBL_S.BackColor = System.Drawing.Color.FromArgb(CType(CType(176, Byte), Integer), CType(CType(196, Byte), Integer), CType(CType(222, Byte), Integer))
        Me.CNC_LBL_S.BorderStyle = System.Windows.Forms.BorderStyle.None
        Me.CNC_LBL_S.ControlText = "S"
        Me.CNC_LBL_S.Font = New System.Drawing.Font("Segoe UI", 39.0!, System.Drawing.FontStyle.Bold, System.Drawing.GraphicsUnit.Pixel)
        Me.CNC_LBL_S.ForeColor = System.Drawing.Color.Black
        Me.CNC_LBL_S.Linecount = 1
        Me.CNC_LBL_S.LayoutName = "SCALE=2,5;TB_Color=176,196,222;BOLD"
        Me.CNC_LBL_S.Location = New System.Drawing.Point(0, 220)
        Me.CNC_LBL_S.Name = "CNC_LBL_S"
        Me.CNC_LBL_S.OPS = ""
        Me.CNC_LBL_S.ReadOnly = True
        Me.CNC_LBL_S.ShortcutsEnabled = False
        Me.CNC_LBL_S.Size = New System.Drawing.Size(50, 52)
        Me.CNC_LBL_S.ToolTipText = "CNC_LBL_S"
        Me.CNC_LBL_S.DefaultSize = New System.Drawing.Size(50, 20)
        Me.CNC_LBL_S.TabIndex = 0
        Me.CNC_LBL_S.Tag = ""
        Me.CNC_LBL_S.Text = "S"
        Me.CNC_LBL_S.Visible = False
        'CNC_LBL_Pos_X
        Me.CNC_LBL_Pos_X.BackColor = System.Drawing.Color.FromArgb(CType(CType(176, Byte), Integer), CType(CType(196, Byte), Integer), CType(CType(222, Byte), Integer))
        Me.CNC_LBL_Pos_X.BorderStyle = System.Windows.Forms.BorderStyle.None
        Me.CNC_LBL_Pos_X.ControlText = "X"
        Me.CNC_LBL_Pos_X.Font = New System.Drawing.Font("Segoe UI", 54.0!, System.Drawing.FontStyle.Bold, System.Drawing.GraphicsUnit.Pixel)
        Me.CNC_LBL_Pos_X.ForeColor = System.Drawing.Color.Black
        Me.CNC_LBL_Pos_X.Linecount = 1
        Me.CNC_LBL_Pos_X.LayoutName = "SCALE=3;TB_Color=176,196,222;BOLD"
        Me.CNC_LBL_Pos_X.Location = New System.Drawing.Point(0, 0)
        Me.CNC_LBL_Pos_X.Name = "CNC_LBL_Pos_X"
        Me.CNC_LBL_Pos_X.OPS = ""
        Me.CNC_LBL_Pos_X.ReadOnly = True
        Me.CNC_LBL_Pos_X.ShortcutsEnabled = False
        Me.CNC_LBL_Pos_X.Size = New System.Drawing.Size(50, 72)
        Me.CNC_LBL_Pos_X.ToolTipText = "CNC_LBL_Pos_X"
        Me.CNC_LBL_Pos_X.DefaultSize = New System.Drawing.Size(50, 20)
        Me.CNC_LBL_Pos_X.TabIndex = 0
        Me.CNC_LBL_Pos_X.TabStop = False
        Me.CNC_LBL_Pos_X.Tag = ""
        Me.CNC_LBL_Pos_X.Text = "X"
        Me.CNC_LBL_Pos_X.TextAlign = System.Windows.Forms.HorizontalAlignment.Right
        Me.CNC_LBL_Pos_X.Visible = False
        'CNC_UD_Tasttiefe
        Me.CNC_UD_Tasttiefe.Auto = False
        Me.CNC_UD_Tasttiefe.BackColor = System.Drawing.Color.LightSteelBlue
        Me.CNC_UD_Tasttiefe.ControlText = ""
        Me.CNC_UD_Tasttiefe.Custom_Format = ""
        Me.CNC_UD_Tasttiefe.Def = 3.0R
        Me.CNC_UD_Tasttiefe.Font = New System.Drawing.Font("Segoe UI", 13.0!, System.Drawing.FontStyle.Bold, System.Drawing.GraphicsUnit.Pixel)
        Me.CNC_UD_Tasttiefe.Inc = -1.0R
        Me.CNC_UD_Tasttiefe.LayoutName = "X=2;Y=4;Fixed_W"
        Me.CNC_UD_Tasttiefe.Location = New System.Drawing.Point(60, 80)
        Me.CNC_UD_Tasttiefe.Margin = New System.Windows.Forms.Padding(5)
        Me.CNC_UD_Tasttiefe.Max = 100.0R
        Me.CNC_UD_Tasttiefe.Min = 0.0R
        Me.CNC_UD_Tasttiefe.Name = "CNC_UD_Tasttiefe"
        Me.CNC_UD_Tasttiefe.OPS = "Touchable"
        Me.CNC_UD_Tasttiefe.Size = New System.Drawing.Size(100, 20)
        Me.CNC_UD_Tasttiefe.ToolTipText = "CNC_UD_Tasttiefe"
        Me.CNC_UD_Tasttiefe.Stellen = -1
        Me.CNC_UD_Tasttiefe.Steps = True
        Me.CNC_UD_Tasttiefe.DefaultSize = New System.Drawing.Size(100, 20)
        Me.CNC_UD_Tasttiefe.TabIndex = 1302
        Me.CNC_UD_Tasttiefe.Tag = ""
        Me.CNC_UD_Tasttiefe.Unit = Calleza.Unit2.Length
        Me.CNC_UD_Tasttiefe.Visible = False
        'CNC_BTN_AT_P
        Me.CNC_BTN_AT_P.PictureSpec = "Plus"
        Me.CNC_BTN_AT_P.Align = Calleza.Alignment2.Center2
        Me.CNC_BTN_AT_P.BackColor = System.Drawing.Color.LightSteelBlue
        Me.CNC_BTN_AT_P.ControlText = "AT_P"
        Me.CNC_BTN_AT_P.Font = New System.Drawing.Font("Segoe UI", 12.0!, System.Drawing.FontStyle.Regular, System.Drawing.GraphicsUnit.Pixel)
        Me.CNC_BTN_AT_P.LayoutName = "X=1;Y=7;L=2"
        Me.CNC_BTN_AT_P.Location = New System.Drawing.Point(0, 140)
        Me.CNC_BTN_AT_P.Name = "CNC_BTN_AT_P"
        Me.CNC_BTN_AT_P.Size = New System.Drawing.Size(160, 60)
        Me.CNC_BTN_AT_P.ToolTipText = "CNC_BTN_AT_P"
        Me.CNC_BTN_AT_P.DefaultSize = New System.Drawing.Size(160, 60)
        Me.CNC_BTN_AT_P.TabIndex = 0
        Me.CNC_BTN_AT_P.TabStop = False
        Me.CNC_BTN_AT_P.Tag = ""
        Me.CNC_BTN_AT_P.Visible = False
        'CNC_UD_AT_H
        Me.CNC_UD_AT_H.Auto = False
        Me.CNC_UD_AT_H.BackColor = System.Drawing.Color.LightSteelBlue
        Me.CNC_UD_AT_H.ControlText = ""
        Me.CNC_UD_AT_H.Custom_Format = ""
        Me.CNC_UD_AT_H.Def = 0.0R
        Me.CNC_UD_AT_H.Font = New System.Drawing.Font("Segoe UI", 13.0!, System.Drawing.FontStyle.Bold, System.Drawing.GraphicsUnit.Pixel)
        Me.CNC_UD_AT_H.Inc = -1.0R
        Me.CNC_UD_AT_H.LayoutName = "X=2;Y=3;Fixed_W"
        Me.CNC_UD_AT_H.Location = New System.Drawing.Point(60, 60)
        Me.CNC_UD_AT_H.Margin = New System.Windows.Forms.Padding(5)
        Me.CNC_UD_AT_H.Max = 100.0R
        Me.CNC_UD_AT_H.Min = 0.0R
        Me.CNC_UD_AT_H.Name = "CNC_UD_AT_H"
        Me.CNC_UD_AT_H.OPS = "Touchable"
        Me.CNC_UD_AT_H.Size = New System.Drawing.Size(100, 20)
        Me.CNC_UD_AT_H.ToolTipText = "CNC_UD_AT_H"
        Me.CNC_UD_AT_H.Stellen = -1
        Me.CNC_UD_AT_H.Steps = True
        Me.CNC_UD_AT_H.DefaultSize = New System.Drawing.Size(100, 20)
        Me.CNC_UD_AT_H.TabIndex = 1301
        Me.CNC_UD_AT_H.Tag = ""
        Me.CNC_UD_AT_H.Unit = Calleza.Unit2.Length
        Me.CNC_UD_AT_H.Visible = False
        'CNC_UD_AT_D
        Me.CNC_UD_AT_D.Auto = False
        Me.CNC_UD_AT_D.BackColor = System.Drawing.Color.LightSteelBlue
        Me.CNC_UD_AT_D.ControlText = ""
        Me.CNC_UD_AT_D.Custom_Format = ""
        Me.CNC_UD_AT_D.Def = 3.0R
        Me.CNC_UD_AT_D.Font = New System.Drawing.Font("Segoe UI", 13.0!, System.Drawing.FontStyle.Bold, System.Drawing.GraphicsUnit.Pixel)
        Me.CNC_UD_AT_D.Inc = -1.0R
        Me.CNC_UD_AT_D.LayoutName = "X=2;Y=2;Fixed_W"
        Me.CNC_UD_AT_D.Location = New System.Drawing.Point(60, 40)
        Me.CNC_UD_AT_D.Margin = New System.Windows.Forms.Padding(5)
        Me.CNC_UD_AT_D.Max = 100.0R
        Me.CNC_UD_AT_D.Min = 0.0R
        Me.CNC_UD_AT_D.Name = "CNC_UD_AT_D"
        Me.CNC_UD_AT_D.OPS = "Touchable"
        Me.CNC_UD_AT_D.Size = New System.Drawing.Size(100, 20)
        Me.CNC_UD_AT_D.ToolTipText = "CNC_UD_AT_D"
        Me.CNC_UD_AT_D.Stellen = -1
        Me.CNC_UD_AT_D.Steps = True
        Me.CNC_UD_AT_D.DefaultSize = New System.Drawing.Size(100, 20)
        Me.CNC_UD_AT_D.TabIndex = 1300
        Me.CNC_UD_AT_D.Tag = ""
        Me.CNC_UD_AT_D.Unit = Calleza.Unit2.Length
        Me.CNC_UD_AT_D.Visible = False
        'CNC_BTN_AT_Z
        Me.CNC_BTN_AT_Z.PictureSpec = "Antasten_Z"
        Me.CNC_BTN_AT_Z.Align = Calleza.Alignment2.Center2
        Me.CNC_BTN_AT_Z.BackColor = System.Drawing.Color.LightSkyBlue
        Me.CNC_BTN_AT_Z.ControlText = "AT_Z"
        Me.CNC_BTN_AT_Z.Font = New System.Drawing.Font("Segoe UI", 12.0!, System.Drawing.FontStyle.Regular, System.Drawing.GraphicsUnit.Pixel)
        Me.CNC_BTN_AT_Z.LayoutName = "X=2;Y=2"
        Me.CNC_BTN_AT_Z.Location = New System.Drawing.Point(60, 60)
        Me.CNC_BTN_AT_Z.Name = "CNC_BTN_AT_Z"
        Me.CNC_BTN_AT_Z.Size = New System.Drawing.Size(60, 60)
        Me.CNC_BTN_AT_Z.ToolTipText = "CNC_BTN_AT_Z"
        Me.CNC_BTN_AT_Z.DefaultSize = New System.Drawing.Size(60, 60)
        Me.CNC_BTN_AT_Z.TabIndex = 0
        Me.CNC_BTN_AT_Z.TabStop = False
        Me.CNC_BTN_AT_Z.Tag = ""
        Me.CNC_BTN_AT_Z.Visible = False
        'CNC_BTN_AT_Y1
        Me.CNC_BTN_AT_Y1.PictureSpec = "Antasten_Y1"
        Me.CNC_BTN_AT_Y1.Align = Calleza.Alignment2.Center2
        Me.CNC_BTN_AT_Y1.BackColor = System.Drawing.Color.LightSkyBlue
        Me.CNC_BTN_AT_Y1.ControlText = "AT_XY;1;-1"
        Me.CNC_BTN_AT_Y1.Font = New System.Drawing.Font("Segoe UI", 12.0!, System.Drawing.FontStyle.Regular, System.Drawing.GraphicsUnit.Pixel)
        Me.CNC_BTN_AT_Y1.LayoutName = "X=2;Y=3"
        Me.CNC_BTN_AT_Y1.Location = New System.Drawing.Point(60, 120)
        Me.CNC_BTN_AT_Y1.Name = "CNC_BTN_AT_Y1"
        Me.CNC_BTN_AT_Y1.Size = New System.Drawing.Size(60, 60)
        Me.CNC_BTN_AT_Y1.ToolTipText = "CNC_BTN_AT_Y1"
        Me.CNC_BTN_AT_Y1.DefaultSize = New System.Drawing.Size(60, 60)
        Me.CNC_BTN_AT_Y1.TabIndex = 0
        Me.CNC_BTN_AT_Y1.TabStop = False
        Me.CNC_BTN_AT_Y1.Tag = ""
        Me.CNC_BTN_AT_Y1.Visible = False
        'CNC_BTN_AT_Y2
        Me.CNC_BTN_AT_Y2.PictureSpec = "Antasten_Y2"
        Me.CNC_BTN_AT_Y2.Align = Calleza.Alignment2.Center2
        Me.CNC_BTN_AT_Y2.BackColor = System.Drawing.Color.LightSkyBlue
        Me.CNC_BTN_AT_Y2.ControlText = "AT_XY;1;1"
        Me.CNC_BTN_AT_Y2.Font = New System.Drawing.Font("Segoe UI", 12.0!, System.Drawing.FontStyle.Regular, System.Drawing.GraphicsUnit.Pixel)
        Me.CNC_BTN_AT_Y2.LayoutName = "X=2;Y=1"
        Me.CNC_BTN_AT_Y2.Location = New System.Drawing.Point(60, 0)
        Me.CNC_BTN_AT_Y2.Name = "CNC_BTN_AT_Y2"
        Me.CNC_BTN_AT_Y2.Size = New System.Drawing.Size(60, 60)
        Me.CNC_BTN_AT_Y2.ToolTipText = "CNC_BTN_AT_Y2"
        Me.CNC_BTN_AT_Y2.DefaultSize = New System.Drawing.Size(60, 60)
        Me.CNC_BTN_AT_Y2.TabIndex = 0
        Me.CNC_BTN_AT_Y2.TabStop = False
        Me.CNC_BTN_AT_Y2.Tag = ""
        Me.CNC_BTN_AT_Y2.Visible = False
        'CNC_BTN_AT_X2
        Me.CNC_BTN_AT_X2.PictureSpec = "Antasten_X2"
        Me.CNC_BTN_AT_X2.Align = Calleza.Alignment2.Center2
        Me.CNC_BTN_AT_X2.BackColor = System.Drawing.Color.LightSkyBlue
        Me.CNC_BTN_AT_X2.ControlText = "AT_XY;0;1"
        Me.CNC_BTN_AT_X2.Font = New System.Drawing.Font("Segoe UI", 12.0!, System.Drawing.FontStyle.Regular, System.Drawing.GraphicsUnit.Pixel)
        Me.CNC_BTN_AT_X2.LayoutName = "X=3;Y=2"
        Me.CNC_BTN_AT_X2.Location = New System.Drawing.Point(120, 60)
        Me.CNC_BTN_AT_X2.Name = "CNC_BTN_AT_X2"
        Me.CNC_BTN_AT_X2.Size = New System.Drawing.Size(60, 60)
        Me.CNC_BTN_AT_X2.ToolTipText = "CNC_BTN_AT_X2"
        Me.CNC_BTN_AT_X2.DefaultSize = New System.Drawing.Size(60, 60)
        Me.CNC_BTN_AT_X2.TabIndex = 0
        Me.CNC_BTN_AT_X2.TabStop = False
        Me.CNC_BTN_AT_X2.Tag = ""
        Me.CNC_BTN_AT_X2.Visible = False
        'CNC_BTN_AT_X1
        Me.CNC_BTN_AT_X1.PictureSpec = "Antasten_X1"
        Me.CNC_BTN_AT_X1.Align = Calleza.Alignment2.Center2
        Me.CNC_BTN_AT_X1.BackColor = System.Drawing.Color.LightSkyBlue
        Me.CNC_BTN_AT_X1.ControlText = "AT_XY;0;-1"
        Me.CNC_BTN_AT_X1.Font = New System.Drawing.Font("Segoe UI", 12.0!, System.Drawing.FontStyle.Regular, System.Drawing.GraphicsUnit.Pixel)
        Me.CNC_BTN_AT_X1.LayoutName = "X=1;Y=2"
        Me.CNC_BTN_AT_X1.Location = New System.Drawing.Point(0, 60)
        Me.CNC_BTN_AT_X1.Name = "CNC_BTN_AT_X1"
        Me.CNC_BTN_AT_X1.Size = New System.Drawing.Size(60, 60)
        Me.CNC_BTN_AT_X1.ToolTipText = "CNC_BTN_AT_X1"
        Me.CNC_BTN_AT_X1.DefaultSize = New System.Drawing.Size(60, 60)
        Me.CNC_BTN_AT_X1.TabIndex = 0
        Me.CNC_BTN_AT_X1.TabStop = False
        Me.CNC_BTN_AT_X1.Tag = ""
        Me.CNC_BTN_AT_X1.Visible = False
        'CNC_CT_AT_Info
        Me.CNC_CT_AT_Info.BackColor = System.Drawing.Color.LightSteelBlue
        Me.CNC_CT_AT_Info.ControlText = ""
        Me.CNC_CT_AT_Info.Font = New System.Drawing.Font("Segoe UI", 13.0!, System.Drawing.FontStyle.Bold, System.Drawing.GraphicsUnit.Pixel)
        Me.CNC_CT_AT_Info.LayoutName = "X=1;Y=11;L=2"
        Me.CNC_CT_AT_Info.Location = New System.Drawing.Point(0, 380)
        Me.CNC_CT_AT_Info.Name = "CNC_CT_AT_Info"
        Me.CNC_CT_AT_Info.Scrollbars = False
        Me.CNC_CT_AT_Info.Size = New System.Drawing.Size(160, 100)
        Me.CNC_CT_AT_Info.ToolTipText = ""
        Me.CNC_CT_AT_Info.DefaultSize = New System.Drawing.Size(800, 500)
        Me.CNC_CT_AT_Info.TabIndex = 0
        Me.CNC_CT_AT_Info.Tag = ""
        Me.CNC_CT_AT_Info.Visible = False
        'CNC_BTN_Webcam
        Me.CNC_BTN_Webcam.PictureSpec = "img_cam"
        Me.CNC_BTN_Webcam.Align = Calleza.Alignment2.Center2
        Me.CNC_BTN_Webcam.BackColor = System.Drawing.Color.LightSteelBlue
        Me.CNC_BTN_Webcam.ControlText = "Webcam"
        Me.CNC_BTN_Webcam.Font = New System.Drawing.Font("Segoe UI", 12.0!, System.Drawing.FontStyle.Regular, System.Drawing.GraphicsUnit.Pixel)
        Me.CNC_BTN_Webcam.LayoutName = ""
        Me.CNC_BTN_Webcam.Location = New System.Drawing.Point(1035, 480)
        Me.CNC_BTN_Webcam.Name = "CNC_BTN_Webcam"
        Me.CNC_BTN_Webcam.Size = New System.Drawing.Size(60, 60)
        Me.CNC_BTN_Webcam.ToolTipText = "CNC_BTN_Webcam"
        Me.CNC_BTN_Webcam.DefaultSize = New System.Drawing.Size(60, 60)
        Me.CNC_BTN_Webcam.TabIndex = 0
        Me.CNC_BTN_Webcam.TabStop = False
        Me.CNC_BTN_Webcam.Tag = ""
        Me.CNC_BTN_Webcam.Visible = False
        'CNC_BTN_AT_XYZ
        Me.CNC_BTN_AT_XYZ.PictureSpec = "AT_XYZ"
        Me.CNC_BTN_AT_XYZ.Align = Calleza.Alignment2.Center2
        Me.CNC_BTN_AT_XYZ.BackColor = System.Drawing.Color.LightSteelBlue
        Me.CNC_BTN_AT_XYZ.ControlText = "AT_XYZ"
        Me.CNC_BTN_AT_XYZ.Font = New System.Drawing.Font("Segoe UI", 12.0!, System.Drawing.FontStyle.Regular, System.Drawing.GraphicsUnit.Pixel)
        Me.CNC_BTN_AT_XYZ.LayoutName = ""
        Me.CNC_BTN_AT_XYZ.Location = New System.Drawing.Point(972, 72)
        Me.CNC_BTN_AT_XYZ.Name = "CNC_BTN_AT_XYZ"
        Me.CNC_BTN_AT_XYZ.Size = New System.Drawing.Size(60, 60)
        Me.CNC_BTN_AT_XYZ.ToolTipText = "CNC_BTN_AT_XYZ"
        Me.CNC_BTN_AT_XYZ.DefaultSize = New System.Drawing.Size(60, 60)
        Me.CNC_BTN_AT_XYZ.TabIndex = 0
        Me.CNC_BTN_AT_XYZ.TabStop = False
        Me.CNC_BTN_AT_XYZ.Tag = ""
        Me.CNC_BTN_AT_XYZ.Visible = False
        'CNC_BTN_AT_EA
        Me.CNC_BTN_AT_EA.PictureSpec = "AT_EA"
        Me.CNC_BTN_AT_EA.Align = Calleza.Alignment2.Center2
        Me.CNC_BTN_AT_EA.BackColor = System.Drawing.Color.LightSteelBlue
        Me.CNC_BTN_AT_EA.ControlText = "AT_EA"
        Me.CNC_BTN_AT_EA.Font = New System.Drawing.Font("Segoe UI", 12.0!, System.Drawing.FontStyle.Regular, System.Drawing.GraphicsUnit.Pixel)
        Me.CNC_BTN_AT_EA.LayoutName = ""
        Me.CNC_BTN_AT_EA.Location = New System.Drawing.Point(972, 132)
        Me.CNC_BTN_AT_EA.Name = "CNC_BTN_AT_EA"
        Me.CNC_BTN_AT_EA.Size = New System.Drawing.Size(60, 60)
        Me.CNC_BTN_AT_EA.ToolTipText = "CNC_BTN_AT_EA"
        Me.CNC_BTN_AT_EA.DefaultSize = New System.Drawing.Size(60, 60)
        Me.CNC_BTN_AT_EA.TabIndex = 0
        Me.CNC_BTN_AT_EA.TabStop = False
        Me.CNC_BTN_AT_EA.Tag = ""
        Me.CNC_BTN_AT_EA.Visible = False
        'CNC_BTN_AT_CR
        Me.CNC_BTN_AT_CR.PictureSpec = "Antasten_Rechteckmitte_Button"
        Me.CNC_BTN_AT_CR.Align = Calleza.Alignment2.Center2
        Me.CNC_BTN_AT_CR.BackColor = System.Drawing.Color.LightSteelBlue
        Me.CNC_BTN_AT_CR.ControlText = "AT_CR"
        Me.CNC_BTN_AT_CR.Font = New System.Drawing.Font("Segoe UI", 12.0!, System.Drawing.FontStyle.Regular, System.Drawing.GraphicsUnit.Pixel)
        Me.CNC_BTN_AT_CR.LayoutName = ""
        Me.CNC_BTN_AT_CR.Location = New System.Drawing.Point(972, 252)
        Me.CNC_BTN_AT_CR.Name = "CNC_BTN_AT_CR"
        Me.CNC_BTN_AT_CR.Size = New System.Drawing.Size(60, 60)
        Me.CNC_BTN_AT_CR.ToolTipText = "CNC_BTN_AT_CR"
        Me.CNC_BTN_AT_CR.DefaultSize = New System.Drawing.Size(60, 60)
        Me.CNC_BTN_AT_CR.TabIndex = 0
        Me.CNC_BTN_AT_CR.TabStop = False
        Me.CNC_BTN_AT_CR.Tag = ""
        Me.CNC_BTN_AT_CR.Visible = False
        'CNC_BTN_AT_CRA
        Me.CNC_BTN_AT_CRA.PictureSpec = "AT_CRA"
        Me.CNC_BTN_AT_CRA.Align = Calleza.Alignment2.Center2
        Me.CNC_BTN_AT_CRA.BackColor = System.Drawing.Color.LightSteelBlue
        Me.CNC_BTN_AT_CRA.ControlText = "AT_CRA"
        Me.CNC_BTN_AT_CRA.Font = New System.Drawing.Font("Segoe UI", 12.0!, System.Drawing.FontStyle.Regular, System.Drawing.GraphicsUnit.Pixel)
        Me.CNC_BTN_AT_CRA.LayoutName = ""
        Me.CNC_BTN_AT_CRA.Location = New System.Drawing.Point(972, 312)
        Me.CNC_BTN_AT_CRA.Name = "CNC_BTN_AT_CRA"
        Me.CNC_BTN_AT_CRA.Size = New System.Drawing.Size(60, 60)
        Me.CNC_BTN_AT_CRA.ToolTipText = "CNC_BTN_AT_CRA"
        Me.CNC_BTN_AT_CRA.DefaultSize = New System.Drawing.Size(60, 60)
        Me.CNC_BTN_AT_CRA.TabIndex = 0
        Me.CNC_BTN_AT_CRA.TabStop = False
        Me.CNC_BTN_AT_CRA.Tag = ""
        Me.CNC_BTN_AT_CRA.Visible = False
        'CNC_BTN_AT_CC
        Me.CNC_BTN_AT_CC.PictureSpec = "Antasten_Kreismitte_Button"
        Me.CNC_BTN_AT_CC.Align = Calleza.Alignment2.Center2
        Me.CNC_BTN_AT_CC.BackColor = System.Drawing.Color.LightSteelBlue
        Me.CNC_BTN_AT_CC.ControlText = "AT_CC"
        Me.CNC_BTN_AT_CC.Font = New System.Drawing.Font("Segoe UI", 12.0!, System.Drawing.FontStyle.Regular, System.Drawing.GraphicsUnit.Pixel)
        Me.CNC_BTN_AT_CC.LayoutName = ""
        Me.CNC_BTN_AT_CC.Location = New System.Drawing.Point(972, 372)
        Me.CNC_BTN_AT_CC.Name = "CNC_BTN_AT_CC"
        Me.CNC_BTN_AT_CC.Size = New System.Drawing.Size(60, 60)
        Me.CNC_BTN_AT_CC.ToolTipText = "CNC_BTN_AT_CC"
        Me.CNC_BTN_AT_CC.DefaultSize = New System.Drawing.Size(60, 60)
        Me.CNC_BTN_AT_CC.TabIndex = 0
        Me.CNC_BTN_AT_CC.TabStop = False
        Me.CNC_BTN_AT_CC.Tag = ""
        Me.CNC_BTN_AT_CC.Visible = False
        'CNC_BTN_AT_Auto
        Me.CNC_BTN_AT_Auto.PictureSpec = "Tastplatte_Button"
        Me.CNC_BTN_AT_Auto.Align = Calleza.Alignment2.Center2
        Me.CNC_BTN_AT_Auto.BackColor = System.Drawing.Color.LightSteelBlue
        Me.CNC_BTN_AT_Auto.ControlText = "AT_Auto"
        Me.CNC_BTN_AT_Auto.Font = New System.Drawing.Font("Segoe UI", 12.0!, System.Drawing.FontStyle.Regular, System.Drawing.GraphicsUnit.Pixel)
        Me.CNC_BTN_AT_Auto.LayoutName = ""
        Me.CNC_BTN_AT_Auto.Location = New System.Drawing.Point(972, 492)
        Me.CNC_BTN_AT_Auto.Name = "CNC_BTN_AT_Auto"
        Me.CNC_BTN_AT_Auto.Size = New System.Drawing.Size(60, 60)
        Me.CNC_BTN_AT_Auto.ToolTipText = "CNC_BTN_AT_Auto"
        Me.CNC_BTN_AT_Auto.DefaultSize = New System.Drawing.Size(60, 60)
        Me.CNC_BTN_AT_Auto.TabIndex = 0
        Me.CNC_BTN_AT_Auto.TabStop = False
        Me.CNC_BTN_AT_Auto.Tag = ""
        Me.CNC_BTN_AT_Auto.Visible = False
        'CNC_BTN_Autotouch_XYZ
        Me.CNC_BTN_Autotouch_XYZ.PictureSpec = "Autoantasten_XYZ"
        Me.CNC_BTN_Autotouch_XYZ.Align = Calleza.Alignment2.Center2
        Me.CNC_BTN_Autotouch_XYZ.BackColor = System.Drawing.Color.LightSteelBlue
        Me.CNC_BTN_Autotouch_XYZ.ControlText = "Autotouch XYZ"
        Me.CNC_BTN_Autotouch_XYZ.Font = New System.Drawing.Font("Segoe UI", 12.0!, System.Drawing.FontStyle.Regular, System.Drawing.GraphicsUnit.Pixel)
        Me.CNC_BTN_Autotouch_XYZ.LayoutName = "X=1;Y=8;L=2"
        Me.CNC_BTN_Autotouch_XYZ.Location = New System.Drawing.Point(0, 200)
        Me.CNC_BTN_Autotouch_XYZ.Name = "CNC_BTN_Autotouch_XYZ"
        Me.CNC_BTN_Autotouch_XYZ.Size = New System.Drawing.Size(160, 60)
        Me.CNC_BTN_Autotouch_XYZ.ToolTipText = "CNC_BTN_Autotouch_XYZ"
        Me.CNC_BTN_Autotouch_XYZ.DefaultSize = New System.Drawing.Size(160, 60)
        Me.CNC_BTN_Autotouch_XYZ.TabIndex = 0
        Me.CNC_BTN_Autotouch_XYZ.TabStop = False
        Me.CNC_BTN_Autotouch_XYZ.Tag = ""
        Me.CNC_BTN_Autotouch_XYZ.Visible = False
        'CNC_BTN_Autotouch_XYZA
        Me.CNC_BTN_Autotouch_XYZA.PictureSpec = "Autoantasten_XYZA"
        Me.CNC_BTN_Autotouch_XYZA.Align = Calleza.Alignment2.Center2
        Me.CNC_BTN_Autotouch_XYZA.BackColor = System.Drawing.Color.LightSteelBlue
        Me.CNC_BTN_Autotouch_XYZA.ControlText = "Autotouch XYZA"
        Me.CNC_BTN_Autotouch_XYZA.Font = New System.Drawing.Font("Segoe UI", 12.0!, System.Drawing.FontStyle.Regular, System.Drawing.GraphicsUnit.Pixel)
        Me.CNC_BTN_Autotouch_XYZA.LayoutName = "X=1;Y=9;L=2"
        Me.CNC_BTN_Autotouch_XYZA.Location = New System.Drawing.Point(0, 260)
        Me.CNC_BTN_Autotouch_XYZA.Name = "CNC_BTN_Autotouch_XYZA"
        Me.CNC_BTN_Autotouch_XYZA.Size = New System.Drawing.Size(160, 60)
        Me.CNC_BTN_Autotouch_XYZA.ToolTipText = "CNC_BTN_Autotouch_XYZA"
        Me.CNC_BTN_Autotouch_XYZA.DefaultSize = New System.Drawing.Size(160, 60)
        Me.CNC_BTN_Autotouch_XYZA.TabIndex = 0
        Me.CNC_BTN_Autotouch_XYZA.TabStop = False
        Me.CNC_BTN_Autotouch_XYZA.Tag = ""
        Me.CNC_BTN_Autotouch_XYZA.Visible = False
        'CNC_UD_Grid
        Me.CNC_UD_Grid.Auto = False
        Me.CNC_UD_Grid.BackColor = System.Drawing.Color.LightSteelBlue
        Me.CNC_UD_Grid.ControlText = "Scan_Gridchange"
        Me.CNC_UD_Grid.Custom_Format = ""
        Me.CNC_UD_Grid.Def = 10.0R
        Me.CNC_UD_Grid.Font = New System.Drawing.Font("Segoe UI", 13.0!, System.Drawing.FontStyle.Bold, System.Drawing.GraphicsUnit.Pixel)
        Me.CNC_UD_Grid.Inc = -1.0R
        Me.CNC_UD_Grid.LayoutName = "X=2;Y=5;Fixed_W"
        Me.CNC_UD_Grid.Location = New System.Drawing.Point(60, 100)
        Me.CNC_UD_Grid.Margin = New System.Windows.Forms.Padding(5)
        Me.CNC_UD_Grid.Max = 100.0R
        Me.CNC_UD_Grid.Min = 0.1R
        Me.CNC_UD_Grid.Name = "CNC_UD_Grid"
        Me.CNC_UD_Grid.OPS = "Touchable"
        Me.CNC_UD_Grid.Size = New System.Drawing.Size(100, 20)
        Me.CNC_UD_Grid.ToolTipText = "CNC_UD_Grid"
        Me.CNC_UD_Grid.Stellen = -1
        Me.CNC_UD_Grid.Steps = True
        Me.CNC_UD_Grid.DefaultSize = New System.Drawing.Size(100, 20)
        Me.CNC_UD_Grid.TabIndex = 1303
        Me.CNC_UD_Grid.Tag = ""
        Me.CNC_UD_Grid.Unit = Calleza.Unit2.Length
        Me.CNC_UD_Grid.Visible = False
        'CNC_UD_Retract
        Me.CNC_UD_Retract.Auto = False
        Me.CNC_UD_Retract.BackColor = System.Drawing.Color.LightSteelBlue
        Me.CNC_UD_Retract.ControlText = ""
        Me.CNC_UD_Retract.Custom_Format = ""
        Me.CNC_UD_Retract.Def = 2.0R
        Me.CNC_UD_Retract.Font = New System.Drawing.Font("Segoe UI", 13.0!, System.Drawing.FontStyle.Bold, System.Drawing.GraphicsUnit.Pixel)
        Me.CNC_UD_Retract.Inc = -1.0R
        Me.CNC_UD_Retract.LayoutName = "X=2;Y=6;Fixed_W"
        Me.CNC_UD_Retract.Location = New System.Drawing.Point(60, 120)
        Me.CNC_UD_Retract.Margin = New System.Windows.Forms.Padding(5)
        Me.CNC_UD_Retract.Max = 100.0R
        Me.CNC_UD_Retract.Min = 0.1R
        Me.CNC_UD_Retract.Name = "CNC_UD_Retract"
        Me.CNC_UD_Retract.OPS = "Touchable"
        Me.CNC_UD_Retract.Size = New System.Drawing.Size(100, 20)
        Me.CNC_UD_Retract.ToolTipText = "CNC_UD_Retract"
        Me.CNC_UD_Retract.Stellen = -1
        Me.CNC_UD_Retract.Steps = True
        Me.CNC_UD_Retract.DefaultSize = New System.Drawing.Size(100, 20)
        Me.CNC_UD_Retract.TabIndex = 1304
        Me.CNC_UD_Retract.Tag = ""
        Me.CNC_UD_Retract.Unit = Calleza.Unit2.Length
        Me.CNC_UD_Retract.Visible = False
        'CNC_BTN_Scan
        Me.CNC_BTN_Scan.PictureSpec = "Surfacescan"
        Me.CNC_BTN_Scan.Align = Calleza.Alignment2.Center2
        Me.CNC_BTN_Scan.BackColor = System.Drawing.Color.LightSteelBlue
        Me.CNC_BTN_Scan.ControlText = "Scan"
        Me.CNC_BTN_Scan.Font = New System.Drawing.Font("Segoe UI", 12.0!, System.Drawing.FontStyle.Regular, System.Drawing.GraphicsUnit.Pixel)
        Me.CNC_BTN_Scan.LayoutName = "X=1;Y=10;L=2"
        Me.CNC_BTN_Scan.Location = New System.Drawing.Point(0, 320)
        Me.CNC_BTN_Scan.Name = "CNC_BTN_Scan"
        Me.CNC_BTN_Scan.Size = New System.Drawing.Size(160, 60)
        Me.CNC_BTN_Scan.ToolTipText = "CNC_BTN_Scan"
        Me.CNC_BTN_Scan.DefaultSize = New System.Drawing.Size(160, 60)
        Me.CNC_BTN_Scan.TabIndex = 0
        Me.CNC_BTN_Scan.TabStop = False
        Me.CNC_BTN_Scan.Tag = ""
        Me.CNC_BTN_Scan.Visible = False
        'CNC_BTN_TLM
        Me.CNC_BTN_TLM.PictureSpec = "Tool_Library"
        Me.CNC_BTN_TLM.Align = Calleza.Alignment2.Center2
        Me.CNC_BTN_TLM.BackColor = System.Drawing.Color.LightSteelBlue
        Me.CNC_BTN_TLM.ControlText = "TLM"
        Me.CNC_BTN_TLM.Font = New System.Drawing.Font("Segoe UI", 12.0!, System.Drawing.FontStyle.Regular, System.Drawing.GraphicsUnit.Pixel)
        Me.CNC_BTN_TLM.LayoutName = ""
        Me.CNC_BTN_TLM.Location = New System.Drawing.Point(1035, 120)
        Me.CNC_BTN_TLM.Name = "CNC_BTN_TLM"
        Me.CNC_BTN_TLM.Size = New System.Drawing.Size(60, 60)
        Me.CNC_BTN_TLM.ToolTipText = "CNC_BTN_TLM"
        Me.CNC_BTN_TLM.DefaultSize = New System.Drawing.Size(60, 60)
        Me.CNC_BTN_TLM.TabIndex = 0
        Me.CNC_BTN_TLM.TabStop = False
        Me.CNC_BTN_TLM.Tag = ""
        Me.CNC_BTN_TLM.Visible = False
        'CNC_UD_LVL_X
        Me.CNC_UD_LVL_X.Auto = False
        Me.CNC_UD_LVL_X.BackColor = System.Drawing.Color.LightSteelBlue
        Me.CNC_UD_LVL_X.ControlText = ""
        Me.CNC_UD_LVL_X.Custom_Format = ""
        Me.CNC_UD_LVL_X.Def = 100.0R
        Me.CNC_UD_LVL_X.Font = New System.Drawing.Font("Segoe UI", 13.0!, System.Drawing.FontStyle.Bold, System.Drawing.GraphicsUnit.Pixel)
        Me.CNC_UD_LVL_X.Inc = -1.0R
        Me.CNC_UD_LVL_X.LayoutName = "X=2;Y=7"
        Me.CNC_UD_LVL_X.Location = New System.Drawing.Point(40, 160)
        Me.CNC_UD_LVL_X.Margin = New System.Windows.Forms.Padding(5)
        Me.CNC_UD_LVL_X.Max = 10000.0R
        Me.CNC_UD_LVL_X.Min = 1.0R
        Me.CNC_UD_LVL_X.Name = "CNC_UD_LVL_X"
        Me.CNC_UD_LVL_X.OPS = "Touchable"
        Me.CNC_UD_LVL_X.Size = New System.Drawing.Size(80, 20)
        Me.CNC_UD_LVL_X.ToolTipText = "CNC_UD_LVL_X"
        Me.CNC_UD_LVL_X.Stellen = -1
        Me.CNC_UD_LVL_X.Steps = True
        Me.CNC_UD_LVL_X.DefaultSize = New System.Drawing.Size(80, 20)
        Me.CNC_UD_LVL_X.TabIndex = 1203
        Me.CNC_UD_LVL_X.Tag = ""
        Me.CNC_UD_LVL_X.Unit = Calleza.Unit2.Length
        Me.CNC_UD_LVL_X.Visible = False
        'CNC_UD_LVL_Y
        Me.CNC_UD_LVL_Y.Auto = False
        Me.CNC_UD_LVL_Y.BackColor = System.Drawing.Color.LightSteelBlue
        Me.CNC_UD_LVL_Y.ControlText = ""
        Me.CNC_UD_LVL_Y.Custom_Format = ""
        Me.CNC_UD_LVL_Y.Def = 100.0R
        Me.CNC_UD_LVL_Y.Font = New System.Drawing.Font("Segoe UI", 13.0!, System.Drawing.FontStyle.Bold, System.Drawing.GraphicsUnit.Pixel)
        Me.CNC_UD_LVL_Y.Inc = -1.0R
        Me.CNC_UD_LVL_Y.LayoutName = "X=2;Y=8"
        Me.CNC_UD_LVL_Y.Location = New System.Drawing.Point(40, 180)
        Me.CNC_UD_LVL_Y.Margin = New System.Windows.Forms.Padding(5)
        Me.CNC_UD_LVL_Y.Max = 10000.0R
        Me.CNC_UD_LVL_Y.Min = 1.0R
        Me.CNC_UD_LVL_Y.Name = "CNC_UD_LVL_Y"
        Me.CNC_UD_LVL_Y.OPS = "Touchable"
        Me.CNC_UD_LVL_Y.Size = New System.Drawing.Size(80, 20)
        Me.CNC_UD_LVL_Y.ToolTipText = "CNC_UD_LVL_Y"
        Me.CNC_UD_LVL_Y.Stellen = -1
        Me.CNC_UD_LVL_Y.Steps = True
        Me.CNC_UD_LVL_Y.DefaultSize = New System.Drawing.Size(80, 20)
        Me.CNC_UD_LVL_Y.TabIndex = 1204
        Me.CNC_UD_LVL_Y.Tag = ""
        Me.CNC_UD_LVL_Y.Unit = Calleza.Unit2.Length
        Me.CNC_UD_LVL_Y.Visible = False
        'CNC_UD_LVL_D
        Me.CNC_UD_LVL_D.Auto = False
        Me.CNC_UD_LVL_D.BackColor = System.Drawing.Color.LightSteelBlue
        Me.CNC_UD_LVL_D.ControlText = ""
        Me.CNC_UD_LVL_D.Custom_Format = ""
        Me.CNC_UD_LVL_D.Def = 100.0R
        Me.CNC_UD_LVL_D.Font = New System.Drawing.Font("Segoe UI", 13.0!, System.Drawing.FontStyle.Bold, System.Drawing.GraphicsUnit.Pixel)
        Me.CNC_UD_LVL_D.Inc = -1.0R
        Me.CNC_UD_LVL_D.LayoutName = "X=2;Y=11"
        Me.CNC_UD_LVL_D.Location = New System.Drawing.Point(40, 260)
        Me.CNC_UD_LVL_D.Margin = New System.Windows.Forms.Padding(5)
        Me.CNC_UD_LVL_D.Max = 10000.0R
        Me.CNC_UD_LVL_D.Min = 1.0R
        Me.CNC_UD_LVL_D.Name = "CNC_UD_LVL_D"
        Me.CNC_UD_LVL_D.OPS = "Touchable"
        Me.CNC_UD_LVL_D.Size = New System.Drawing.Size(80, 20)
        Me.CNC_UD_LVL_D.ToolTipText = "CNC_UD_LVL_D"
        Me.CNC_UD_LVL_D.Stellen = -1
        Me.CNC_UD_LVL_D.Steps = True
        Me.CNC_UD_LVL_D.DefaultSize = New System.Drawing.Size(80, 20)
        Me.CNC_UD_LVL_D.TabIndex = 1205
        Me.CNC_UD_LVL_D.Tag = ""
        Me.CNC_UD_LVL_D.Unit = Calleza.Unit2.Length
        Me.CNC_UD_LVL_D.Visible = False
        'CNC_UD_LVL_Z
        Me.CNC_UD_LVL_Z.Auto = False
        Me.CNC_UD_LVL_Z.BackColor = System.Drawing.Color.LightSteelBlue
        Me.CNC_UD_LVL_Z.ControlText = ""
        Me.CNC_UD_LVL_Z.Custom_Format = ""
        Me.CNC_UD_LVL_Z.Def = 1.0R
        Me.CNC_UD_LVL_Z.Font = New System.Drawing.Font("Segoe UI", 13.0!, System.Drawing.FontStyle.Bold, System.Drawing.GraphicsUnit.Pixel)
        Me.CNC_UD_LVL_Z.Inc = -1.0R
        Me.CNC_UD_LVL_Z.LayoutName = "X=2;Y=2"
        Me.CNC_UD_LVL_Z.Location = New System.Drawing.Point(42, 39)
        Me.CNC_UD_LVL_Z.Margin = New System.Windows.Forms.Padding(5)
        Me.CNC_UD_LVL_Z.Max = 100.0R
        Me.CNC_UD_LVL_Z.Min = 0.0R
        Me.CNC_UD_LVL_Z.Name = "CNC_UD_LVL_Z"
        Me.CNC_UD_LVL_Z.OPS = "Touchable"
        Me.CNC_UD_LVL_Z.Size = New System.Drawing.Size(80, 20)
        Me.CNC_UD_LVL_Z.ToolTipText = "CNC_UD_LVL_Z"
        Me.CNC_UD_LVL_Z.Stellen = -1
        Me.CNC_UD_LVL_Z.Steps = True
        Me.CNC_UD_LVL_Z.DefaultSize = New System.Drawing.Size(80, 20)
        Me.CNC_UD_LVL_Z.TabIndex = 1200
        Me.CNC_UD_LVL_Z.Tag = ""
        Me.CNC_UD_LVL_Z.Unit = Calleza.Unit2.Length
        Me.CNC_UD_LVL_Z.Visible = False
        'CNC_LBL_AT_D
        Me.CNC_LBL_AT_D.ControlText = ""
        Me.CNC_LBL_AT_D.Font = New System.Drawing.Font("Segoe UI", 12.0!, System.Drawing.FontStyle.Regular, System.Drawing.GraphicsUnit.Pixel)
        Me.CNC_LBL_AT_D.LayoutName = "X=1;Y=2"
        Me.CNC_LBL_AT_D.Location = New System.Drawing.Point(0, 40)
        Me.CNC_LBL_AT_D.Name = "CNC_LBL_AT_D"
        Me.CNC_LBL_AT_D.Size = New System.Drawing.Size(60, 20)
        Me.CNC_LBL_AT_D.ToolTipText = "CNC_UD_AT_D"
        Me.CNC_LBL_AT_D.DefaultSize = New System.Drawing.Size(60, 20)
        Me.CNC_LBL_AT_D.TabIndex = 0
        Me.CNC_LBL_AT_D.Tag = ""
        Me.CNC_LBL_AT_D.Text = "Ø Fräser oder Taster:"
        Me.CNC_LBL_AT_D.TextAlign = System.Drawing.ContentAlignment.TopRight
        Me.CNC_LBL_AT_D.Visible = False
        'CNC_LBL_AT_H
        Me.CNC_LBL_AT_H.ControlText = ""
        Me.CNC_LBL_AT_H.Font = New System.Drawing.Font("Segoe UI", 12.0!, System.Drawing.FontStyle.Regular, System.Drawing.GraphicsUnit.Pixel)
        Me.CNC_LBL_AT_H.LayoutName = "X=1;Y=3"
        Me.CNC_LBL_AT_H.Location = New System.Drawing.Point(0, 60)
        Me.CNC_LBL_AT_H.Name = "CNC_LBL_AT_H"
        Me.CNC_LBL_AT_H.Size = New System.Drawing.Size(60, 20)
        Me.CNC_LBL_AT_H.ToolTipText = "CNC_UD_AT_H"
        Me.CNC_LBL_AT_H.DefaultSize = New System.Drawing.Size(60, 20)
        Me.CNC_LBL_AT_H.TabIndex = 0
        Me.CNC_LBL_AT_H.Tag = ""
        Me.CNC_LBL_AT_H.Text = "Hilfsmitteldicke:"
        Me.CNC_LBL_AT_H.TextAlign = System.Drawing.ContentAlignment.TopRight
        Me.CNC_LBL_AT_H.Visible = False
        'CNC_LBL_Tasttiefe
        Me.CNC_LBL_Tasttiefe.ControlText = ""
        Me.CNC_LBL_Tasttiefe.Font = New System.Drawing.Font("Segoe UI", 12.0!, System.Drawing.FontStyle.Regular, System.Drawing.GraphicsUnit.Pixel)
        Me.CNC_LBL_Tasttiefe.LayoutName = "X=1;Y=4"
        Me.CNC_LBL_Tasttiefe.Location = New System.Drawing.Point(0, 80)
        Me.CNC_LBL_Tasttiefe.Name = "CNC_LBL_Tasttiefe"
        Me.CNC_LBL_Tasttiefe.Size = New System.Drawing.Size(60, 20)
        Me.CNC_LBL_Tasttiefe.ToolTipText = "CNC_UD_Tasttiefe"
        Me.CNC_LBL_Tasttiefe.DefaultSize = New System.Drawing.Size(60, 20)
        Me.CNC_LBL_Tasttiefe.TabIndex = 3
        Me.CNC_LBL_Tasttiefe.Tag = ""
        Me.CNC_LBL_Tasttiefe.Text = "Tasttiefe:"
        Me.CNC_LBL_Tasttiefe.TextAlign = System.Drawing.ContentAlignment.TopRight
        Me.CNC_LBL_Tasttiefe.Visible = False
        'CNC_LBL_Raster
        Me.CNC_LBL_Raster.ControlText = ""
        Me.CNC_LBL_Raster.Font = New System.Drawing.Font("Segoe UI", 12.0!, System.Drawing.FontStyle.Regular, System.Drawing.GraphicsUnit.Pixel)
        Me.CNC_LBL_Raster.LayoutName = "X=1;Y=5"
        Me.CNC_LBL_Raster.Location = New System.Drawing.Point(0, 100)
        Me.CNC_LBL_Raster.Name = "CNC_LBL_Raster"
        Me.CNC_LBL_Raster.Size = New System.Drawing.Size(60, 20)
        Me.CNC_LBL_Raster.ToolTipText = "CNC_UD_Grid"
        Me.CNC_LBL_Raster.DefaultSize = New System.Drawing.Size(60, 20)
        Me.CNC_LBL_Raster.TabIndex = 4
        Me.CNC_LBL_Raster.Tag = ""
        Me.CNC_LBL_Raster.Text = "Raster:"
        Me.CNC_LBL_Raster.TextAlign = System.Drawing.ContentAlignment.TopRight
        Me.CNC_LBL_Raster.Visible = False
        'CNC_LBL_Rückzug
        Me.CNC_LBL_Rückzug.ControlText = ""
        Me.CNC_LBL_Rückzug.Font = New System.Drawing.Font("Segoe UI", 12.0!, System.Drawing.FontStyle.Regular, System.Drawing.GraphicsUnit.Pixel)
        Me.CNC_LBL_Rückzug.LayoutName = "X=1;Y=6"
        Me.CNC_LBL_Rückzug.Location = New System.Drawing.Point(0, 120)
        Me.CNC_LBL_Rückzug.Name = "CNC_LBL_Rückzug"
        Me.CNC_LBL_Rückzug.Size = New System.Drawing.Size(60, 20)
        Me.CNC_LBL_Rückzug.ToolTipText = "CNC_UD_Retract"
        Me.CNC_LBL_Rückzug.DefaultSize = New System.Drawing.Size(60, 20)
        Me.CNC_LBL_Rückzug.TabIndex = 5
        Me.CNC_LBL_Rückzug.Tag = ""
        Me.CNC_LBL_Rückzug.Text = "Rückzugshöhe:"
        Me.CNC_LBL_Rückzug.TextAlign = System.Drawing.ContentAlignment.TopRight
        Me.CNC_LBL_Rückzug.Visible = False
        'CNC_PNL_AT
        Me.CNC_PNL_AT.Controls.Add(Me.CNC_CT_AT_Info)
        Me.CNC_PNL_AT.Controls.Add(Me.CNC_UD_AT_D)
        Me.CNC_PNL_AT.Controls.Add(Me.CNC_LBL_Rückzug)
        Me.CNC_PNL_AT.Controls.Add(Me.CNC_UD_AT_H)
        Me.CNC_PNL_AT.Controls.Add(Me.CNC_LBL_Raster)
        Me.CNC_PNL_AT.Controls.Add(Me.CNC_UD_Tasttiefe)
        Me.CNC_PNL_AT.Controls.Add(Me.CNC_LBL_Tasttiefe)
        Me.CNC_PNL_AT.Controls.Add(Me.CNC_UD_Grid)
        Me.CNC_PNL_AT.Controls.Add(Me.CNC_LBL_AT_H)
        Me.CNC_PNL_AT.Controls.Add(Me.CNC_UD_Retract)
        Me.CNC_PNL_AT.Controls.Add(Me.CNC_LBL_AT_D)
        Me.CNC_PNL_AT.Controls.Add(Me.CNC_BTN_AT_P)
        Me.CNC_PNL_AT.Controls.Add(Me.CNC_BTN_Autotouch_XYZ)
        Me.CNC_PNL_AT.Controls.Add(Me.CNC_BTN_Autotouch_XYZA)
        Me.CNC_PNL_AT.Controls.Add(Me.CNC_BTN_Scan)
        Me.CNC_PNL_AT.Controls.Add(Me.CNC_LBL_AT_Title)
        Me.CNC_PNL_AT.LayoutName = ""
        Me.CNC_PNL_AT.Location = New System.Drawing.Point(612, 60)
        Me.CNC_PNL_AT.Name = "CNC_PNL_AT"
        Me.CNC_PNL_AT.Size = New System.Drawing.Size(160, 480)
        Me.CNC_PNL_AT.TabIndex = 0
        Me.CNC_PNL_AT.Visible = False
        'CNC_PNL_AT_XYZ
        Me.CNC_PNL_AT_XYZ.Controls.Add(Me.CNC_BTN_AT_X2)
        Me.CNC_PNL_AT_XYZ.Controls.Add(Me.CNC_BTN_AT_X1)
        Me.CNC_PNL_AT_XYZ.Controls.Add(Me.CNC_BTN_AT_Y2)
        Me.CNC_PNL_AT_XYZ.Controls.Add(Me.CNC_BTN_AT_Y1)
        Me.CNC_PNL_AT_XYZ.Controls.Add(Me.CNC_BTN_AT_Z)
        Me.CNC_PNL_AT_XYZ.LayoutName = ""
        Me.CNC_PNL_AT_XYZ.Location = New System.Drawing.Point(778, 60)
        Me.CNC_PNL_AT_XYZ.Name = "CNC_PNL_AT_XYZ"
        Me.CNC_PNL_AT_XYZ.Size = New System.Drawing.Size(180, 180)
        Me.CNC_PNL_AT_XYZ.TabIndex = 7
        Me.CNC_PNL_AT_XYZ.Visible = False
        'CNC_PNL_TLM
        Me.CNC_PNL_TLM.Controls.Add(Me.CNC_LST_TLM_Missing)
        Me.CNC_PNL_TLM.Controls.Add(Me.CNC_LBL_Tool_2)
        Me.CNC_PNL_TLM.Controls.Add(Me.CNC_LST_TLM_Sockets)
        Me.CNC_PNL_TLM.Controls.Add(Me.CNC_LST_TLM)
        Me.CNC_PNL_TLM.Controls.Add(Me.CNC_BTN_Load_Spindle)
        Me.CNC_PNL_TLM.Controls.Add(Me.CNC_BTN_Unload_Spindle)
        Me.CNC_PNL_TLM.Controls.Add(Me.CNC_LBL_Tool_1)
        Me.CNC_PNL_TLM.Controls.Add(Me.CNC_BTN_ATC_Measure)
        Me.CNC_PNL_TLM.Controls.Add(Me.CNC_LBL_TLM)
        Me.CNC_PNL_TLM.LayoutName = ""
        Me.CNC_PNL_TLM.Location = New System.Drawing.Point(1139, 99)
        Me.CNC_PNL_TLM.Name = "CNC_PNL_TLM"
        Me.CNC_PNL_TLM.Size = New System.Drawing.Size(400, 501)
        Me.CNC_PNL_TLM.TabIndex = 8
        Me.CNC_PNL_TLM.Visible = False
        'CNC_LST_TLM_Missing
        Me.CNC_LST_TLM_Missing.AllowDrop = True
        Me.CNC_LST_TLM_Missing.BackColor = System.Drawing.Color.White
        Me.CNC_LST_TLM_Missing.ControlText = "Missing List"
        Me.CNC_LST_TLM_Missing.Has_Header = False
        Me.CNC_LST_TLM_Missing.Leftalign = True
        Me.CNC_LST_TLM_Missing.Linecount = 10
        Me.CNC_LST_TLM_Missing.LayoutName = "X=1;Y=5;FWD"
        Me.CNC_LST_TLM_Missing.Location = New System.Drawing.Point(0, 220)
        Me.CNC_LST_TLM_Missing.Name = "CNC_LST_TLM_Missing"
        Me.CNC_LST_TLM_Missing.Options = ""
        Me.CNC_LST_TLM_Missing.Size = New System.Drawing.Size(200, 100)
        Me.CNC_LST_TLM_Missing.ToolTipText = "CNC_LST_TLM_Missing"
        Me.CNC_LST_TLM_Missing.DefaultSize = New System.Drawing.Size(200, 20)
        Me.CNC_LST_TLM_Missing.TabIndex = 20
        Me.CNC_LST_TLM_Missing.Tag = ""
        Me.CNC_LST_TLM_Missing.Visible = False
        'CNC_LBL_Tool_2
        Me.CNC_LBL_Tool_2.BackColor = System.Drawing.Color.Transparent
        Me.CNC_LBL_Tool_2.ControlText = ""
        Me.CNC_LBL_Tool_2.Font = New System.Drawing.Font("Segoe UI", 30.0!, System.Drawing.FontStyle.Regular, System.Drawing.GraphicsUnit.Pixel)
        Me.CNC_LBL_Tool_2.ForeColor = System.Drawing.Color.Black
        Me.CNC_LBL_Tool_2.LayoutName = "SCALE=2;X=1;Y=3;L=2"
        Me.CNC_LBL_Tool_2.Location = New System.Drawing.Point(0, 80)
        Me.CNC_LBL_Tool_2.Name = "CNC_LBL_Tool_2"
        Me.CNC_LBL_Tool_2.Size = New System.Drawing.Size(200, 40)
        Me.CNC_LBL_Tool_2.ToolTipText = ""
        Me.CNC_LBL_Tool_2.DefaultSize = New System.Drawing.Size(200, 20)
        Me.CNC_LBL_Tool_2.TabIndex = 19
        Me.CNC_LBL_Tool_2.Tag = ""
        Me.CNC_LBL_Tool_2.Text = "T=Tool / <>:"
        Me.CNC_LBL_Tool_2.Visible = False
        'CNC_LST_TLM_Sockets
        Me.CNC_LST_TLM_Sockets.AllowDrop = True
        Me.CNC_LST_TLM_Sockets.BackColor = System.Drawing.Color.White
        Me.CNC_LST_TLM_Sockets.ControlText = "Socket List"
        Me.CNC_LST_TLM_Sockets.Has_Header = False
        Me.CNC_LST_TLM_Sockets.Leftalign = True
        Me.CNC_LST_TLM_Sockets.Linecount = 10
        Me.CNC_LST_TLM_Sockets.LayoutName = "X=1;Y=4;FWD"
        Me.CNC_LST_TLM_Sockets.Location = New System.Drawing.Point(0, 120)
        Me.CNC_LST_TLM_Sockets.Name = "CNC_LST_TLM_Sockets"
        Me.CNC_LST_TLM_Sockets.Options = "Touchable"
        Me.CNC_LST_TLM_Sockets.Size = New System.Drawing.Size(200, 100)
        Me.CNC_LST_TLM_Sockets.ToolTipText = "CNC_LST_TLM_Sockets"
        Me.CNC_LST_TLM_Sockets.DefaultSize = New System.Drawing.Size(200, 20)
        Me.CNC_LST_TLM_Sockets.TabIndex = 12
        Me.CNC_LST_TLM_Sockets.Tag = ""
        Me.CNC_LST_TLM_Sockets.Visible = False
        'CNC_LST_TLM
        Me.CNC_LST_TLM.AllowDrop = True
        Me.CNC_LST_TLM.BackColor = System.Drawing.Color.White
        Me.CNC_LST_TLM.ControlText = "Tool List"
        Me.CNC_LST_TLM.Has_Header = False
        Me.CNC_LST_TLM.Leftalign = True
        Me.CNC_LST_TLM.Linecount = 20
        Me.CNC_LST_TLM.LayoutName = "X=2;Y=4;FWD;H=2"
        Me.CNC_LST_TLM.Location = New System.Drawing.Point(200, 120)
        Me.CNC_LST_TLM.Name = "CNC_LST_TLM"
        Me.CNC_LST_TLM.Options = "Touchable"
        Me.CNC_LST_TLM.Size = New System.Drawing.Size(200, 100)
        Me.CNC_LST_TLM.ToolTipText = "CNC_LST_TLM"
        Me.CNC_LST_TLM.DefaultSize = New System.Drawing.Size(200, 20)
        Me.CNC_LST_TLM.TabIndex = 0
        Me.CNC_LST_TLM.Tag = ""
        Me.CNC_LST_TLM.Visible = False
        'CNC_BTN_Load_Spindle
        Me.CNC_BTN_Load_Spindle.PictureSpec = "img_arrow;180"
        Me.CNC_BTN_Load_Spindle.Align = Calleza.Alignment2.Center2
        Me.CNC_BTN_Load_Spindle.BackColor = System.Drawing.Color.LightSteelBlue
        Me.CNC_BTN_Load_Spindle.ControlText = "ATC LOAD TOOL"
        Me.CNC_BTN_Load_Spindle.Font = New System.Drawing.Font("Segoe UI", 12.0!, System.Drawing.FontStyle.Regular, System.Drawing.GraphicsUnit.Pixel)
        Me.CNC_BTN_Load_Spindle.LayoutName = "X=1;Y=7;L=2"
        Me.CNC_BTN_Load_Spindle.Location = New System.Drawing.Point(0, 380)
        Me.CNC_BTN_Load_Spindle.Name = "CNC_BTN_Load_Spindle"
        Me.CNC_BTN_Load_Spindle.Size = New System.Drawing.Size(200, 60)
        Me.CNC_BTN_Load_Spindle.ToolTipText = "CNC_BTN_Load_Spindle"
        Me.CNC_BTN_Load_Spindle.DefaultSize = New System.Drawing.Size(200, 60)
        Me.CNC_BTN_Load_Spindle.TabIndex = 15
        Me.CNC_BTN_Load_Spindle.TabStop = False
        Me.CNC_BTN_Load_Spindle.Tag = ""
        Me.CNC_BTN_Load_Spindle.Visible = False
        'CNC_BTN_Unload_Spindle
        Me.CNC_BTN_Unload_Spindle.PictureSpec = "img_arrow"
        Me.CNC_BTN_Unload_Spindle.Align = Calleza.Alignment2.Center2
        Me.CNC_BTN_Unload_Spindle.BackColor = System.Drawing.Color.LightSteelBlue
        Me.CNC_BTN_Unload_Spindle.ControlText = "ATC UNLOAD TOOL"
        Me.CNC_BTN_Unload_Spindle.Font = New System.Drawing.Font("Segoe UI", 12.0!, System.Drawing.FontStyle.Regular, System.Drawing.GraphicsUnit.Pixel)
        Me.CNC_BTN_Unload_Spindle.LayoutName = "X=1;Y=6;L=2"
        Me.CNC_BTN_Unload_Spindle.Location = New System.Drawing.Point(0, 320)
        Me.CNC_BTN_Unload_Spindle.Name = "CNC_BTN_Unload_Spindle"
        Me.CNC_BTN_Unload_Spindle.Size = New System.Drawing.Size(200, 60)
        Me.CNC_BTN_Unload_Spindle.ToolTipText = "CNC_BTN_Unload_Spindle"
        Me.CNC_BTN_Unload_Spindle.DefaultSize = New System.Drawing.Size(200, 60)
        Me.CNC_BTN_Unload_Spindle.TabIndex = 14
        Me.CNC_BTN_Unload_Spindle.TabStop = False
        Me.CNC_BTN_Unload_Spindle.Tag = ""
        Me.CNC_BTN_Unload_Spindle.Visible = False
        'CNC_LBL_Tool_1
        Me.CNC_LBL_Tool_1.BackColor = System.Drawing.Color.Transparent
        Me.CNC_LBL_Tool_1.ControlText = ""
        Me.CNC_LBL_Tool_1.Font = New System.Drawing.Font("Segoe UI", 30.0!, System.Drawing.FontStyle.Regular, System.Drawing.GraphicsUnit.Pixel)
        Me.CNC_LBL_Tool_1.ForeColor = System.Drawing.Color.Black
        Me.CNC_LBL_Tool_1.LayoutName = "SCALE=2;X=1;Y=2;L=2;DEBUG"
        Me.CNC_LBL_Tool_1.Location = New System.Drawing.Point(0, 40)
        Me.CNC_LBL_Tool_1.Name = "CNC_LBL_Tool_1"
        Me.CNC_LBL_Tool_1.Size = New System.Drawing.Size(200, 40)
        Me.CNC_LBL_Tool_1.ToolTipText = ""
        Me.CNC_LBL_Tool_1.DefaultSize = New System.Drawing.Size(200, 20)
        Me.CNC_LBL_Tool_1.TabIndex = 13
        Me.CNC_LBL_Tool_1.Tag = ""
        Me.CNC_LBL_Tool_1.Text = "T=Tool / <>:"
        Me.CNC_LBL_Tool_1.Visible = False
        'CNC_BTN_ATC_Measure
        Me.CNC_BTN_ATC_Measure.PictureSpec = "Tool_Measure"
        Me.CNC_BTN_ATC_Measure.Align = Calleza.Alignment2.Center2
        Me.CNC_BTN_ATC_Measure.BackColor = System.Drawing.Color.LightSteelBlue
        Me.CNC_BTN_ATC_Measure.ControlText = "Tool Measure ATC"
        Me.CNC_BTN_ATC_Measure.Font = New System.Drawing.Font("Segoe UI", 12.0!, System.Drawing.FontStyle.Regular, System.Drawing.GraphicsUnit.Pixel)
        Me.CNC_BTN_ATC_Measure.LayoutName = "X=1;Y=8;L=2"
        Me.CNC_BTN_ATC_Measure.Location = New System.Drawing.Point(0, 440)
        Me.CNC_BTN_ATC_Measure.Name = "CNC_BTN_ATC_Measure"
        Me.CNC_BTN_ATC_Measure.Size = New System.Drawing.Size(200, 60)
        Me.CNC_BTN_ATC_Measure.ToolTipText = "CNC_BTN_ATC_Measure"
        Me.CNC_BTN_ATC_Measure.DefaultSize = New System.Drawing.Size(200, 60)
        Me.CNC_BTN_ATC_Measure.TabIndex = 11
        Me.CNC_BTN_ATC_Measure.TabStop = False
        Me.CNC_BTN_ATC_Measure.Tag = ""
        Me.CNC_BTN_ATC_Measure.Visible = False
        'CNC_LBL_TLM
        Me.CNC_LBL_TLM.BackColor = System.Drawing.Color.Transparent
        Me.CNC_LBL_TLM.ControlText = ""
        Me.CNC_LBL_TLM.Font = New System.Drawing.Font("Segoe UI", 30.0!, System.Drawing.FontStyle.Regular, System.Drawing.GraphicsUnit.Pixel)
        Me.CNC_LBL_TLM.ForeColor = System.Drawing.Color.White
        Me.CNC_LBL_TLM.LayoutName = "SCALE=2;X=1;Y=1;L=2"
        Me.CNC_LBL_TLM.Location = New System.Drawing.Point(0, 0)
        Me.CNC_LBL_TLM.Name = "CNC_LBL_TLM"
        Me.CNC_LBL_TLM.Size = New System.Drawing.Size(200, 40)
        Me.CNC_LBL_TLM.ToolTipText = "CNC_LBL_TLM"
        Me.CNC_LBL_TLM.DefaultSize = New System.Drawing.Size(200, 20)
        Me.CNC_LBL_TLM.TabIndex = 1
        Me.CNC_LBL_TLM.Tag = ""
        Me.CNC_LBL_TLM.Text = "Werkzeugverwaltung:"
        Me.CNC_LBL_TLM.TextAlign = System.Drawing.ContentAlignment.TopCenter
        Me.CNC_LBL_TLM.Visible = False
        'CNC_BTN_LVL_R
        Me.CNC_BTN_LVL_R.PictureSpec = "Planen_Rect;Pause"
        Me.CNC_BTN_LVL_R.Align = Calleza.Alignment2.Center2
        Me.CNC_BTN_LVL_R.BackColor = System.Drawing.Color.LightSteelBlue
        Me.CNC_BTN_LVL_R.ControlText = "LVL R"
        Me.CNC_BTN_LVL_R.Font = New System.Drawing.Font("Segoe UI", 12.0!, System.Drawing.FontStyle.Regular, System.Drawing.GraphicsUnit.Pixel)
        Me.CNC_BTN_LVL_R.LayoutName = "X=1;Y=9;L=2"
        Me.CNC_BTN_LVL_R.Location = New System.Drawing.Point(0, 200)
        Me.CNC_BTN_LVL_R.Name = "CNC_BTN_LVL_R"
        Me.CNC_BTN_LVL_R.Size = New System.Drawing.Size(120, 60)
        Me.CNC_BTN_LVL_R.ToolTipText = "CNC_BTN_LVL_R"
        Me.CNC_BTN_LVL_R.DefaultSize = New System.Drawing.Size(120, 60)
        Me.CNC_BTN_LVL_R.TabIndex = 9
        Me.CNC_BTN_LVL_R.TabStop = False
        Me.CNC_BTN_LVL_R.Tag = ""
        Me.CNC_BTN_LVL_R.Visible = False
        'CNC_LBL_LVL_Z
        Me.CNC_LBL_LVL_Z.ControlText = ""
        Me.CNC_LBL_LVL_Z.Font = New System.Drawing.Font("Segoe UI", 12.0!, System.Drawing.FontStyle.Regular, System.Drawing.GraphicsUnit.Pixel)
        Me.CNC_LBL_LVL_Z.LayoutName = "X=1;Y=2"
        Me.CNC_LBL_LVL_Z.Location = New System.Drawing.Point(0, 40)
        Me.CNC_LBL_LVL_Z.Name = "CNC_LBL_LVL_Z"
        Me.CNC_LBL_LVL_Z.Size = New System.Drawing.Size(40, 20)
        Me.CNC_LBL_LVL_Z.ToolTipText = "CNC_UD_LVL_Z"
        Me.CNC_LBL_LVL_Z.DefaultSize = New System.Drawing.Size(40, 20)
        Me.CNC_LBL_LVL_Z.TabIndex = 12
        Me.CNC_LBL_LVL_Z.Tag = ""
        Me.CNC_LBL_LVL_Z.Text = "Tiefe:"
        Me.CNC_LBL_LVL_Z.TextAlign = System.Drawing.ContentAlignment.TopRight
        Me.CNC_LBL_LVL_Z.Visible = False
        'CNC_LBL_LVL_D
        Me.CNC_LBL_LVL_D.ControlText = ""
        Me.CNC_LBL_LVL_D.Font = New System.Drawing.Font("Segoe UI", 12.0!, System.Drawing.FontStyle.Regular, System.Drawing.GraphicsUnit.Pixel)
        Me.CNC_LBL_LVL_D.LayoutName = "X=1;Y=11"
        Me.CNC_LBL_LVL_D.Location = New System.Drawing.Point(0, 260)
        Me.CNC_LBL_LVL_D.Name = "CNC_LBL_LVL_D"
        Me.CNC_LBL_LVL_D.Size = New System.Drawing.Size(40, 20)
        Me.CNC_LBL_LVL_D.ToolTipText = "CNC_UD_LVL_D"
        Me.CNC_LBL_LVL_D.DefaultSize = New System.Drawing.Size(40, 20)
        Me.CNC_LBL_LVL_D.TabIndex = 11
        Me.CNC_LBL_LVL_D.Tag = ""
        Me.CNC_LBL_LVL_D.Text = "Durchmesser:"
        Me.CNC_LBL_LVL_D.TextAlign = System.Drawing.ContentAlignment.TopRight
        Me.CNC_LBL_LVL_D.Visible = False
        'CNC_LBL_LVL_Y
        Me.CNC_LBL_LVL_Y.ControlText = ""
        Me.CNC_LBL_LVL_Y.Font = New System.Drawing.Font("Segoe UI", 12.0!, System.Drawing.FontStyle.Regular, System.Drawing.GraphicsUnit.Pixel)
        Me.CNC_LBL_LVL_Y.LayoutName = "X=1;Y=8"
        Me.CNC_LBL_LVL_Y.Location = New System.Drawing.Point(0, 180)
        Me.CNC_LBL_LVL_Y.Name = "CNC_LBL_LVL_Y"
        Me.CNC_LBL_LVL_Y.Size = New System.Drawing.Size(40, 20)
        Me.CNC_LBL_LVL_Y.ToolTipText = "CNC_UD_LVL_Y"
        Me.CNC_LBL_LVL_Y.DefaultSize = New System.Drawing.Size(40, 20)
        Me.CNC_LBL_LVL_Y.TabIndex = 10
        Me.CNC_LBL_LVL_Y.Tag = ""
        Me.CNC_LBL_LVL_Y.Text = "Länge (Y):"
        Me.CNC_LBL_LVL_Y.TextAlign = System.Drawing.ContentAlignment.TopRight
        Me.CNC_LBL_LVL_Y.Visible = False
        'CNC_LBL_LVL_X
        Me.CNC_LBL_LVL_X.ControlText = ""
        Me.CNC_LBL_LVL_X.Font = New System.Drawing.Font("Segoe UI", 12.0!, System.Drawing.FontStyle.Regular, System.Drawing.GraphicsUnit.Pixel)
        Me.CNC_LBL_LVL_X.LayoutName = "X=1;Y=7"
        Me.CNC_LBL_LVL_X.Location = New System.Drawing.Point(0, 160)
        Me.CNC_LBL_LVL_X.Name = "CNC_LBL_LVL_X"
        Me.CNC_LBL_LVL_X.Size = New System.Drawing.Size(40, 20)
        Me.CNC_LBL_LVL_X.ToolTipText = "CNC_UD_LVL_X"
        Me.CNC_LBL_LVL_X.DefaultSize = New System.Drawing.Size(40, 20)
        Me.CNC_LBL_LVL_X.TabIndex = 9
        Me.CNC_LBL_LVL_X.Tag = ""
        Me.CNC_LBL_LVL_X.Text = "Breite (X):"
        Me.CNC_LBL_LVL_X.TextAlign = System.Drawing.ContentAlignment.TopRight
        Me.CNC_LBL_LVL_X.Visible = False
        'CNC_pnl_Planen
        Me.CNC_pnl_Planen.Controls.Add(Me.CNC_BTN_LVL_LP)
        Me.CNC_pnl_Planen.Controls.Add(Me.CNC_BTN_LVL_Add_Point)
        Me.CNC_pnl_Planen.Controls.Add(Me.CNC_LBL_LVL_XY)
        Me.CNC_pnl_Planen.Controls.Add(Me.CNC_UD_LVL_XY)
        Me.CNC_pnl_Planen.Controls.Add(Me.CNC_LBL_LVL_DPP)
        Me.CNC_pnl_Planen.Controls.Add(Me.CNC_UD_LVL_DPP)
        Me.CNC_pnl_Planen.Controls.Add(Me.CNC_BTN_LVL_C)
        Me.CNC_pnl_Planen.Controls.Add(Me.CNC_BTN_LVL_R)
        Me.CNC_pnl_Planen.Controls.Add(Me.CNC_UD_LVL_X)
        Me.CNC_pnl_Planen.Controls.Add(Me.CNC_LBL_LVL_Z)
        Me.CNC_pnl_Planen.Controls.Add(Me.CNC_UD_LVL_Z)
        Me.CNC_pnl_Planen.Controls.Add(Me.CNC_UD_LVL_D)
        Me.CNC_pnl_Planen.Controls.Add(Me.CNC_LBL_LVL_D)
        Me.CNC_pnl_Planen.Controls.Add(Me.CNC_UD_LVL_Y)
        Me.CNC_pnl_Planen.Controls.Add(Me.CNC_LBL_LVL_Y)
        Me.CNC_pnl_Planen.Controls.Add(Me.CNC_LBL_LVL_X)
        Me.CNC_pnl_Planen.Controls.Add(Me.CNC_LBL_LVL)
        Me.CNC_pnl_Planen.LayoutName = ""
        Me.CNC_pnl_Planen.Location = New System.Drawing.Point(300, 280)
        Me.CNC_pnl_Planen.Name = "CNC_pnl_Planen"
        Me.CNC_pnl_Planen.Size = New System.Drawing.Size(120, 402)
        Me.CNC_pnl_Planen.TabIndex = 0
        Me.CNC_pnl_Planen.Visible = False
        'CNC_BTN_LVL_LP
        Me.CNC_BTN_LVL_LP.PictureSpec = ""
        Me.CNC_BTN_LVL_LP.Align = Calleza.Alignment2.Center2
        Me.CNC_BTN_LVL_LP.BackColor = System.Drawing.Color.LightSteelBlue
        Me.CNC_BTN_LVL_LP.ControlText = "LVL LP"
        Me.CNC_BTN_LVL_LP.Font = New System.Drawing.Font("Segoe UI", 12.0!, System.Drawing.FontStyle.Regular, System.Drawing.GraphicsUnit.Pixel)
        Me.CNC_BTN_LVL_LP.LayoutName = "X=1;Y=13;L=2"
        Me.CNC_BTN_LVL_LP.Location = New System.Drawing.Point(0, 340)
        Me.CNC_BTN_LVL_LP.Name = "CNC_BTN_LVL_LP"
        Me.CNC_BTN_LVL_LP.Size = New System.Drawing.Size(120, 60)
        Me.CNC_BTN_LVL_LP.ToolTipText = "CNC_BTN_LVL_LP"
        Me.CNC_BTN_LVL_LP.DefaultSize = New System.Drawing.Size(120, 60)
        Me.CNC_BTN_LVL_LP.TabIndex = 20
        Me.CNC_BTN_LVL_LP.TabStop = False
        Me.CNC_BTN_LVL_LP.Tag = ""
        Me.CNC_BTN_LVL_LP.Visible = False
        'CNC_BTN_LVL_Add_Point
        Me.CNC_BTN_LVL_Add_Point.PictureSpec = "Plus"
        Me.CNC_BTN_LVL_Add_Point.Align = Calleza.Alignment2.Center2
        Me.CNC_BTN_LVL_Add_Point.BackColor = System.Drawing.Color.LightSteelBlue
        Me.CNC_BTN_LVL_Add_Point.ControlText = "AT_P"
        Me.CNC_BTN_LVL_Add_Point.Font = New System.Drawing.Font("Segoe UI", 12.0!, System.Drawing.FontStyle.Regular, System.Drawing.GraphicsUnit.Pixel)
        Me.CNC_BTN_LVL_Add_Point.LayoutName = "X=1;Y=5;L=2"
        Me.CNC_BTN_LVL_Add_Point.Location = New System.Drawing.Point(0, 100)
        Me.CNC_BTN_LVL_Add_Point.Name = "CNC_BTN_LVL_Add_Point"
        Me.CNC_BTN_LVL_Add_Point.Size = New System.Drawing.Size(120, 60)
        Me.CNC_BTN_LVL_Add_Point.ToolTipText = "CNC_BTN_LVL_Add_Point"
        Me.CNC_BTN_LVL_Add_Point.DefaultSize = New System.Drawing.Size(120, 60)
        Me.CNC_BTN_LVL_Add_Point.TabIndex = 18
        Me.CNC_BTN_LVL_Add_Point.TabStop = False
        Me.CNC_BTN_LVL_Add_Point.Tag = ""
        Me.CNC_BTN_LVL_Add_Point.Visible = False
        'CNC_LBL_LVL_XY
        Me.CNC_LBL_LVL_XY.ControlText = ""
        Me.CNC_LBL_LVL_XY.Font = New System.Drawing.Font("Segoe UI", 12.0!, System.Drawing.FontStyle.Regular, System.Drawing.GraphicsUnit.Pixel)
        Me.CNC_LBL_LVL_XY.LayoutName = "X=1;Y=4"
        Me.CNC_LBL_LVL_XY.Location = New System.Drawing.Point(0, 80)
        Me.CNC_LBL_LVL_XY.Name = "CNC_LBL_LVL_XY"
        Me.CNC_LBL_LVL_XY.Size = New System.Drawing.Size(40, 20)
        Me.CNC_LBL_LVL_XY.ToolTipText = "CNC_UD_LVL_XY"
        Me.CNC_LBL_LVL_XY.DefaultSize = New System.Drawing.Size(40, 20)
        Me.CNC_LBL_LVL_XY.TabIndex = 17
        Me.CNC_LBL_LVL_XY.Tag = ""
        Me.CNC_LBL_LVL_XY.Text = "XY+:"
        Me.CNC_LBL_LVL_XY.TextAlign = System.Drawing.ContentAlignment.TopRight
        Me.CNC_LBL_LVL_XY.Visible = False
        'CNC_UD_LVL_XY
        Me.CNC_UD_LVL_XY.Auto = False
        Me.CNC_UD_LVL_XY.BackColor = System.Drawing.Color.LightSteelBlue
        Me.CNC_UD_LVL_XY.ControlText = ""
        Me.CNC_UD_LVL_XY.Custom_Format = ""
        Me.CNC_UD_LVL_XY.Def = 5.0R
        Me.CNC_UD_LVL_XY.Font = New System.Drawing.Font("Segoe UI", 13.0!, System.Drawing.FontStyle.Bold, System.Drawing.GraphicsUnit.Pixel)
        Me.CNC_UD_LVL_XY.Inc = -1.0R
        Me.CNC_UD_LVL_XY.LayoutName = "X=2;Y=4"
        Me.CNC_UD_LVL_XY.Location = New System.Drawing.Point(42, 79)
        Me.CNC_UD_LVL_XY.Margin = New System.Windows.Forms.Padding(5)
        Me.CNC_UD_LVL_XY.Max = 100.0R
        Me.CNC_UD_LVL_XY.Min = 0.1R
        Me.CNC_UD_LVL_XY.Name = "CNC_UD_LVL_XY"
        Me.CNC_UD_LVL_XY.OPS = "Touchable"
        Me.CNC_UD_LVL_XY.Size = New System.Drawing.Size(80, 20)
        Me.CNC_UD_LVL_XY.ToolTipText = "CNC_UD_LVL_XY"
        Me.CNC_UD_LVL_XY.Stellen = -1
        Me.CNC_UD_LVL_XY.Steps = True
        Me.CNC_UD_LVL_XY.DefaultSize = New System.Drawing.Size(80, 20)
        Me.CNC_UD_LVL_XY.TabIndex = 1202
        Me.CNC_UD_LVL_XY.Tag = ""
        Me.CNC_UD_LVL_XY.Unit = Calleza.Unit2.Length
        Me.CNC_UD_LVL_XY.Visible = False
        'CNC_LBL_LVL_DPP
        Me.CNC_LBL_LVL_DPP.ControlText = ""
        Me.CNC_LBL_LVL_DPP.Font = New System.Drawing.Font("Segoe UI", 12.0!, System.Drawing.FontStyle.Regular, System.Drawing.GraphicsUnit.Pixel)
        Me.CNC_LBL_LVL_DPP.LayoutName = "X=1;Y=3"
        Me.CNC_LBL_LVL_DPP.Location = New System.Drawing.Point(0, 60)
        Me.CNC_LBL_LVL_DPP.Name = "CNC_LBL_LVL_DPP"
        Me.CNC_LBL_LVL_DPP.Size = New System.Drawing.Size(40, 20)
        Me.CNC_LBL_LVL_DPP.ToolTipText = "CNC_UD_LVL_DPP"
        Me.CNC_LBL_LVL_DPP.DefaultSize = New System.Drawing.Size(40, 20)
        Me.CNC_LBL_LVL_DPP.TabIndex = 15
        Me.CNC_LBL_LVL_DPP.Tag = ""
        Me.CNC_LBL_LVL_DPP.Text = "Z+:"
        Me.CNC_LBL_LVL_DPP.TextAlign = System.Drawing.ContentAlignment.TopRight
        Me.CNC_LBL_LVL_DPP.Visible = False
        'CNC_UD_LVL_DPP
        Me.CNC_UD_LVL_DPP.Auto = False
        Me.CNC_UD_LVL_DPP.BackColor = System.Drawing.Color.LightSteelBlue
        Me.CNC_UD_LVL_DPP.ControlText = ""
        Me.CNC_UD_LVL_DPP.Custom_Format = ""
        Me.CNC_UD_LVL_DPP.Def = 0.1R
        Me.CNC_UD_LVL_DPP.Font = New System.Drawing.Font("Segoe UI", 13.0!, System.Drawing.FontStyle.Bold, System.Drawing.GraphicsUnit.Pixel)
        Me.CNC_UD_LVL_DPP.Inc = -1.0R
        Me.CNC_UD_LVL_DPP.LayoutName = "X=2;Y=3"
        Me.CNC_UD_LVL_DPP.Location = New System.Drawing.Point(42, 59)
        Me.CNC_UD_LVL_DPP.Margin = New System.Windows.Forms.Padding(5)
        Me.CNC_UD_LVL_DPP.Max = 100.0R
        Me.CNC_UD_LVL_DPP.Min = 0.01R
        Me.CNC_UD_LVL_DPP.Name = "CNC_UD_LVL_DPP"
        Me.CNC_UD_LVL_DPP.OPS = "Touchable"
        Me.CNC_UD_LVL_DPP.Size = New System.Drawing.Size(80, 20)
        Me.CNC_UD_LVL_DPP.ToolTipText = "CNC_UD_LVL_DPP"
        Me.CNC_UD_LVL_DPP.Stellen = -1
        Me.CNC_UD_LVL_DPP.Steps = True
        Me.CNC_UD_LVL_DPP.DefaultSize = New System.Drawing.Size(80, 20)
        Me.CNC_UD_LVL_DPP.TabIndex = 1201
        Me.CNC_UD_LVL_DPP.Tag = ""
        Me.CNC_UD_LVL_DPP.Unit = Calleza.Unit2.Length
        Me.CNC_UD_LVL_DPP.Visible = False
        'CNC_BTN_LVL_C
        Me.CNC_BTN_LVL_C.PictureSpec = "Planen_Circ;Pause"
        Me.CNC_BTN_LVL_C.Align = Calleza.Alignment2.Center2
        Me.CNC_BTN_LVL_C.BackColor = System.Drawing.Color.LightSteelBlue
        Me.CNC_BTN_LVL_C.ControlText = "LVL C"
        Me.CNC_BTN_LVL_C.Font = New System.Drawing.Font("Segoe UI", 12.0!, System.Drawing.FontStyle.Regular, System.Drawing.GraphicsUnit.Pixel)
        Me.CNC_BTN_LVL_C.LayoutName = "X=1;Y=12;L=2"
        Me.CNC_BTN_LVL_C.Location = New System.Drawing.Point(0, 280)
        Me.CNC_BTN_LVL_C.Name = "CNC_BTN_LVL_C"
        Me.CNC_BTN_LVL_C.Size = New System.Drawing.Size(120, 60)
        Me.CNC_BTN_LVL_C.ToolTipText = "CNC_BTN_LVL_C"
        Me.CNC_BTN_LVL_C.DefaultSize = New System.Drawing.Size(120, 60)
        Me.CNC_BTN_LVL_C.TabIndex = 13
        Me.CNC_BTN_LVL_C.TabStop = False
        Me.CNC_BTN_LVL_C.Tag = ""
        Me.CNC_BTN_LVL_C.Visible = False
        'CNC_LBL_LVL
        Me.CNC_LBL_LVL.BackColor = System.Drawing.Color.Transparent
        Me.CNC_LBL_LVL.ControlText = ""
        Me.CNC_LBL_LVL.Font = New System.Drawing.Font("Segoe UI", 30.0!, System.Drawing.FontStyle.Regular, System.Drawing.GraphicsUnit.Pixel)
        Me.CNC_LBL_LVL.ForeColor = System.Drawing.Color.White
        Me.CNC_LBL_LVL.LayoutName = "Scale=2;X=1;Y=1;L=2"
        Me.CNC_LBL_LVL.Location = New System.Drawing.Point(0, 0)
        Me.CNC_LBL_LVL.Name = "CNC_LBL_LVL"
        Me.CNC_LBL_LVL.Size = New System.Drawing.Size(120, 40)
        Me.CNC_LBL_LVL.ToolTipText = "CNC_LBL_LVL"
        Me.CNC_LBL_LVL.DefaultSize = New System.Drawing.Size(120, 20)
        Me.CNC_LBL_LVL.TabIndex = 19
        Me.CNC_LBL_LVL.Tag = ""
        Me.CNC_LBL_LVL.Text = "Planfräsen:"
        Me.CNC_LBL_LVL.TextAlign = System.Drawing.ContentAlignment.TopCenter
        Me.CNC_LBL_LVL.Visible = False
        'CNC_BTN_LVL
        Me.CNC_BTN_LVL.PictureSpec = "Planen"
        Me.CNC_BTN_LVL.Align = Calleza.Alignment2.Center2
        Me.CNC_BTN_LVL.BackColor = System.Drawing.Color.LightSteelBlue
        Me.CNC_BTN_LVL.ControlText = "LVL"
        Me.CNC_BTN_LVL.Font = New System.Drawing.Font("Segoe UI", 12.0!, System.Drawing.FontStyle.Regular, System.Drawing.GraphicsUnit.Pixel)
        Me.CNC_BTN_LVL.LayoutName = ""
        Me.CNC_BTN_LVL.Location = New System.Drawing.Point(1035, 180)
        Me.CNC_BTN_LVL.Name = "CNC_BTN_LVL"
        Me.CNC_BTN_LVL.Size = New System.Drawing.Size(60, 60)
        Me.CNC_BTN_LVL.ToolTipText = "CNC_BTN_LVL"
        Me.CNC_BTN_LVL.DefaultSize = New System.Drawing.Size(60, 60)
        Me.CNC_BTN_LVL.TabIndex = 10
        Me.CNC_BTN_LVL.TabStop = False
        Me.CNC_BTN_LVL.Tag = ""
        Me.CNC_BTN_LVL.Visible = False
        'CNC_BTN_Setup
        Me.CNC_BTN_Setup.PictureSpec = "Edit"
        Me.CNC_BTN_Setup.Align = Calleza.Alignment2.Center2
        Me.CNC_BTN_Setup.BackColor = System.Drawing.Color.LightSteelBlue
        Me.CNC_BTN_Setup.ControlText = "Setup"
        Me.CNC_BTN_Setup.Font = New System.Drawing.Font("Segoe UI", 12.0!, System.Drawing.FontStyle.Regular, System.Drawing.GraphicsUnit.Pixel)
        Me.CNC_BTN_Setup.LayoutName = ""
        Me.CNC_BTN_Setup.Location = New System.Drawing.Point(1035, 540)
        Me.CNC_BTN_Setup.Name = "CNC_BTN_Setup"
        Me.CNC_BTN_Setup.Size = New System.Drawing.Size(60, 60)
        Me.CNC_BTN_Setup.ToolTipText = "CNC_BTN_Setup"
        Me.CNC_BTN_Setup.DefaultSize = New System.Drawing.Size(60, 60)
        Me.CNC_BTN_Setup.TabIndex = 11
        Me.CNC_BTN_Setup.TabStop = False
        Me.CNC_BTN_Setup.Tag = ""
        Me.CNC_BTN_Setup.Visible = False
        'CNC_PIC_Stop
        Me.CNC_PIC_Stop.BackColor = System.Drawing.Color.LightSteelBlue
        Me.CNC_PIC_Stop.BackgroundImageLayout = System.Windows.Forms.ImageLayout.Center
        Me.CNC_PIC_Stop.Location = New System.Drawing.Point(320, 0)
        Me.CNC_PIC_Stop.Name = "CNC_PIC_Stop"
        Me.CNC_PIC_Stop.Size = New System.Drawing.Size(20, 20)
        Me.CNC_PIC_Stop.TabIndex = 12
        Me.CNC_PIC_Stop.TabStop = False
        Me.CNC_PIC_Stop.Visible = False
        'CNC_PNL_EPP
        Me.CNC_PNL_EPP.Controls.Add(Me.CNC_CHK_Shutdown)
        Me.CNC_PNL_EPP.Controls.Add(Me.CNC_BTN_RG60)
        Me.CNC_PNL_EPP.Controls.Add(Me.CNC_BTN_RG45)
        Me.CNC_PNL_EPP.Controls.Add(Me.CNC_BTN_RG)
        Me.CNC_PNL_EPP.Controls.Add(Me.CNC_CHK_EPP_Halten)
        Me.CNC_PNL_EPP.Controls.Add(Me.CNC_BTN_RG20)
        Me.CNC_PNL_EPP.Controls.Add(Me.CNC_UD_EPP_Länge)
        Me.CNC_PNL_EPP.Controls.Add(Me.CNC_EDT_EPP_Blöcke)
        Me.CNC_PNL_EPP.LayoutName = ""
        Me.CNC_PNL_EPP.Location = New System.Drawing.Point(456, 267)
        Me.CNC_PNL_EPP.Name = "CNC_PNL_EPP"
        Me.CNC_PNL_EPP.Size = New System.Drawing.Size(150, 420)
        Me.CNC_PNL_EPP.TabIndex = 0
        Me.CNC_PNL_EPP.Visible = False
        'CNC_CHK_Shutdown
        Me.CNC_CHK_Shutdown.BackColor = System.Drawing.Color.White
        Me.CNC_CHK_Shutdown.ControlText = ""
        Me.CNC_CHK_Shutdown.DefaultValue = False
        Me.CNC_CHK_Shutdown.LayoutName = "X=1;Y=4"
        Me.CNC_CHK_Shutdown.Location = New System.Drawing.Point(0, 240)
        Me.CNC_CHK_Shutdown.Name = "CNC_CHK_Shutdown"
        Me.CNC_CHK_Shutdown.Size = New System.Drawing.Size(150, 20)
        Me.CNC_CHK_Shutdown.ToolTipText = """Ausschalten"""
        Me.CNC_CHK_Shutdown.DefaultSize = New System.Drawing.Size(150, 20)
        Me.CNC_CHK_Shutdown.TabIndex = 7
        Me.CNC_CHK_Shutdown.Visible = False
        'CNC_BTN_RG60
        Me.CNC_BTN_RG60.PictureSpec = ""
        Me.CNC_BTN_RG60.Align = Calleza.Alignment2.Center2
        Me.CNC_BTN_RG60.ControlText = "RG60"
        Me.CNC_BTN_RG60.Font = New System.Drawing.Font("Segoe UI", 12.0!, System.Drawing.FontStyle.Regular, System.Drawing.GraphicsUnit.Pixel)
        Me.CNC_BTN_RG60.LayoutName = "X=1;Y=8"
        Me.CNC_BTN_RG60.Location = New System.Drawing.Point(0, 380)
        Me.CNC_BTN_RG60.Name = "CNC_BTN_RG60"
        Me.CNC_BTN_RG60.Size = New System.Drawing.Size(150, 40)
        Me.CNC_BTN_RG60.ToolTipText = """RG60"""
        Me.CNC_BTN_RG60.DefaultSize = New System.Drawing.Size(150, 40)
        Me.CNC_BTN_RG60.TabIndex = 6
        Me.CNC_BTN_RG60.TabStop = False
        Me.CNC_BTN_RG60.Tag = ""
        Me.CNC_BTN_RG60.Visible = False
        'CNC_BTN_RG45
        Me.CNC_BTN_RG45.PictureSpec = ""
        Me.CNC_BTN_RG45.Align = Calleza.Alignment2.Center2
        Me.CNC_BTN_RG45.ControlText = "RG45"
        Me.CNC_BTN_RG45.Font = New System.Drawing.Font("Segoe UI", 12.0!, System.Drawing.FontStyle.Regular, System.Drawing.GraphicsUnit.Pixel)
        Me.CNC_BTN_RG45.LayoutName = "X=1;Y=7"
        Me.CNC_BTN_RG45.Location = New System.Drawing.Point(0, 340)
        Me.CNC_BTN_RG45.Name = "CNC_BTN_RG45"
        Me.CNC_BTN_RG45.Size = New System.Drawing.Size(150, 40)
        Me.CNC_BTN_RG45.ToolTipText = """RG45"""
        Me.CNC_BTN_RG45.DefaultSize = New System.Drawing.Size(150, 40)
        Me.CNC_BTN_RG45.TabIndex = 5
        Me.CNC_BTN_RG45.TabStop = False
        Me.CNC_BTN_RG45.Tag = ""
        Me.CNC_BTN_RG45.Visible = False
        'CNC_BTN_RG
        Me.CNC_BTN_RG.PictureSpec = ""
        Me.CNC_BTN_RG.Align = Calleza.Alignment2.Center2
        Me.CNC_BTN_RG.ControlText = "RG30"
        Me.CNC_BTN_RG.Font = New System.Drawing.Font("Segoe UI", 12.0!, System.Drawing.FontStyle.Regular, System.Drawing.GraphicsUnit.Pixel)
        Me.CNC_BTN_RG.LayoutName = "X=1;Y=6"
        Me.CNC_BTN_RG.Location = New System.Drawing.Point(0, 300)
        Me.CNC_BTN_RG.Name = "CNC_BTN_RG"
        Me.CNC_BTN_RG.Size = New System.Drawing.Size(150, 40)
        Me.CNC_BTN_RG.ToolTipText = """RG30"""
        Me.CNC_BTN_RG.DefaultSize = New System.Drawing.Size(150, 40)
        Me.CNC_BTN_RG.TabIndex = 4
        Me.CNC_BTN_RG.TabStop = False
        Me.CNC_BTN_RG.Tag = ""
        Me.CNC_BTN_RG.Visible = False
        'CNC_CHK_EPP_Halten
        Me.CNC_CHK_EPP_Halten.BackColor = System.Drawing.Color.White
        Me.CNC_CHK_EPP_Halten.ControlText = ""
        Me.CNC_CHK_EPP_Halten.DefaultValue = False
        Me.CNC_CHK_EPP_Halten.LayoutName = "X=1;Y=3"
        Me.CNC_CHK_EPP_Halten.Location = New System.Drawing.Point(0, 220)
        Me.CNC_CHK_EPP_Halten.Name = "CNC_CHK_EPP_Halten"
        Me.CNC_CHK_EPP_Halten.Size = New System.Drawing.Size(150, 20)
        Me.CNC_CHK_EPP_Halten.ToolTipText = """Halten"""
        Me.CNC_CHK_EPP_Halten.DefaultSize = New System.Drawing.Size(150, 20)
        Me.CNC_CHK_EPP_Halten.TabIndex = 3
        Me.CNC_CHK_EPP_Halten.Visible = False
        'CNC_BTN_RG20
        Me.CNC_BTN_RG20.PictureSpec = ""
        Me.CNC_BTN_RG20.Align = Calleza.Alignment2.Center2
        Me.CNC_BTN_RG20.ControlText = "RG20"
        Me.CNC_BTN_RG20.Font = New System.Drawing.Font("Segoe UI", 12.0!, System.Drawing.FontStyle.Regular, System.Drawing.GraphicsUnit.Pixel)
        Me.CNC_BTN_RG20.LayoutName = "X=1;Y=5"
        Me.CNC_BTN_RG20.Location = New System.Drawing.Point(0, 260)
        Me.CNC_BTN_RG20.Name = "CNC_BTN_RG20"
        Me.CNC_BTN_RG20.Size = New System.Drawing.Size(150, 40)
        Me.CNC_BTN_RG20.ToolTipText = """RG20"""
        Me.CNC_BTN_RG20.DefaultSize = New System.Drawing.Size(150, 40)
        Me.CNC_BTN_RG20.TabIndex = 0
        Me.CNC_BTN_RG20.TabStop = False
        Me.CNC_BTN_RG20.Tag = ""
        Me.CNC_BTN_RG20.Visible = False
        'CNC_UD_EPP_Länge
        Me.CNC_UD_EPP_Länge.Auto = False
        Me.CNC_UD_EPP_Länge.BackColor = System.Drawing.Color.White
        Me.CNC_UD_EPP_Länge.ControlText = ""
        Me.CNC_UD_EPP_Länge.Custom_Format = ""
        Me.CNC_UD_EPP_Länge.Def = 910.0R
        Me.CNC_UD_EPP_Länge.Inc = -1.0R
        Me.CNC_UD_EPP_Länge.LayoutName = "X=1;Y=2"
        Me.CNC_UD_EPP_Länge.Location = New System.Drawing.Point(0, 200)
        Me.CNC_UD_EPP_Länge.Margin = New System.Windows.Forms.Padding(5)
        Me.CNC_UD_EPP_Länge.Max = 1900.0R
        Me.CNC_UD_EPP_Länge.Min = 150.0R
        Me.CNC_UD_EPP_Länge.Name = "CNC_UD_EPP_Länge"
        Me.CNC_UD_EPP_Länge.OPS = ""
        Me.CNC_UD_EPP_Länge.Size = New System.Drawing.Size(150, 20)
        Me.CNC_UD_EPP_Länge.ToolTipText = ""
        Me.CNC_UD_EPP_Länge.Stellen = -1
        Me.CNC_UD_EPP_Länge.Steps = True
        Me.CNC_UD_EPP_Länge.DefaultSize = New System.Drawing.Size(150, 20)
        Me.CNC_UD_EPP_Länge.TabIndex = 1
        Me.CNC_UD_EPP_Länge.Tag = ""
        Me.CNC_UD_EPP_Länge.Unit = Calleza.Unit2.mm
        Me.CNC_UD_EPP_Länge.Visible = False
        'CNC_EDT_EPP_Blöcke
        Me.CNC_EDT_EPP_Blöcke.BorderStyle = System.Windows.Forms.BorderStyle.FixedSingle
        Me.CNC_EDT_EPP_Blöcke.ControlText = "EPP Blöcke"
        Me.CNC_EDT_EPP_Blöcke.Linecount = 20
        Me.CNC_EDT_EPP_Blöcke.LayoutName = "X=1;Y=1"
        Me.CNC_EDT_EPP_Blöcke.Location = New System.Drawing.Point(0, 0)
        Me.CNC_EDT_EPP_Blöcke.Multiline = True
        Me.CNC_EDT_EPP_Blöcke.Name = "CNC_EDT_EPP_Blöcke"
        Me.CNC_EDT_EPP_Blöcke.OPS = ""
        Me.CNC_EDT_EPP_Blöcke.Size = New System.Drawing.Size(150, 200)
        Me.CNC_EDT_EPP_Blöcke.ToolTipText = ""
        Me.CNC_EDT_EPP_Blöcke.DefaultSize = New System.Drawing.Size(150, 20)
        Me.CNC_EDT_EPP_Blöcke.TabIndex = 0
        Me.CNC_EDT_EPP_Blöcke.Visible = False
        'CNC_BTN_AT_IS
        Me.CNC_BTN_AT_IS.PictureSpec = "AT_IS"
        Me.CNC_BTN_AT_IS.Align = Calleza.Alignment2.Center2
        Me.CNC_BTN_AT_IS.BackColor = System.Drawing.Color.LightSteelBlue
        Me.CNC_BTN_AT_IS.ControlText = "AT_IS"
        Me.CNC_BTN_AT_IS.Font = New System.Drawing.Font("Segoe UI", 12.0!, System.Drawing.FontStyle.Regular, System.Drawing.GraphicsUnit.Pixel)
        Me.CNC_BTN_AT_IS.LayoutName = ""
        Me.CNC_BTN_AT_IS.Location = New System.Drawing.Point(972, 192)
        Me.CNC_BTN_AT_IS.Name = "CNC_BTN_AT_IS"
        Me.CNC_BTN_AT_IS.Size = New System.Drawing.Size(60, 60)
        Me.CNC_BTN_AT_IS.ToolTipText = "CNC_BTN_AT_IS"
        Me.CNC_BTN_AT_IS.DefaultSize = New System.Drawing.Size(60, 60)
        Me.CNC_BTN_AT_IS.TabIndex = 1102
        Me.CNC_BTN_AT_IS.TabStop = False
        Me.CNC_BTN_AT_IS.Tag = ""
        Me.CNC_BTN_AT_IS.Visible = False
        'CNC_BTN_AT_DC
        Me.CNC_BTN_AT_DC.PictureSpec = "AT_DC"
        Me.CNC_BTN_AT_DC.Align = Calleza.Alignment2.Center2
        Me.CNC_BTN_AT_DC.BackColor = System.Drawing.Color.LightSteelBlue
        Me.CNC_BTN_AT_DC.ControlText = "AT_DC"
        Me.CNC_BTN_AT_DC.Font = New System.Drawing.Font("Segoe UI", 12.0!, System.Drawing.FontStyle.Regular, System.Drawing.GraphicsUnit.Pixel)
        Me.CNC_BTN_AT_DC.LayoutName = ""
        Me.CNC_BTN_AT_DC.Location = New System.Drawing.Point(972, 432)
        Me.CNC_BTN_AT_DC.Name = "CNC_BTN_AT_DC"
        Me.CNC_BTN_AT_DC.Size = New System.Drawing.Size(60, 60)
        Me.CNC_BTN_AT_DC.ToolTipText = "CNC_BTN_AT_DC"
        Me.CNC_BTN_AT_DC.DefaultSize = New System.Drawing.Size(60, 60)
        Me.CNC_BTN_AT_DC.TabIndex = 1103
        Me.CNC_BTN_AT_DC.TabStop = False
        Me.CNC_BTN_AT_DC.Tag = ""
        Me.CNC_BTN_AT_DC.Visible = False
        'CNC_BTN_Touch
        Me.CNC_BTN_Touch.PictureSpec = "Hand"
        Me.CNC_BTN_Touch.Align = Calleza.Alignment2.Center2
        Me.CNC_BTN_Touch.BackColor = System.Drawing.Color.LightSteelBlue
        Me.CNC_BTN_Touch.ControlText = "Touch"
        Me.CNC_BTN_Touch.Font = New System.Drawing.Font("Segoe UI", 12.0!, System.Drawing.FontStyle.Regular, System.Drawing.GraphicsUnit.Pixel)
        Me.CNC_BTN_Touch.LayoutName = ""
        Me.CNC_BTN_Touch.Location = New System.Drawing.Point(1035, 600)
        Me.CNC_BTN_Touch.Name = "CNC_BTN_Touch"
        Me.CNC_BTN_Touch.Size = New System.Drawing.Size(60, 60)
        Me.CNC_BTN_Touch.ToolTipText = "CNC_BTN_Touch"
        Me.CNC_BTN_Touch.DefaultSize = New System.Drawing.Size(60, 60)
        Me.CNC_BTN_Touch.TabIndex = 1104
        Me.CNC_BTN_Touch.TabStop = False
        Me.CNC_BTN_Touch.Tag = ""
        Me.CNC_BTN_Touch.Visible = False
        'CNC_SLD_MMS
        Me.CNC_SLD_MMS.BackColor = System.Drawing.Color.LightSteelBlue
        Me.CNC_SLD_MMS.ControlText = "MMS OVR"
        Me.CNC_SLD_MMS.Font = New System.Drawing.Font("Segoe UI", 12.0!, System.Drawing.FontStyle.Regular, System.Drawing.GraphicsUnit.Pixel)
        Me.CNC_SLD_MMS.LayoutName = "SCALE=4"
        Me.CNC_SLD_MMS.Location = New System.Drawing.Point(0, 400)
        Me.CNC_SLD_MMS.Max = 400.0R
        Me.CNC_SLD_MMS.Min = 25.0R
        Me.CNC_SLD_MMS.Name = "CNC_SLD_MMS"
        Me.CNC_SLD_MMS.Size = New System.Drawing.Size(285, 20)
        Me.CNC_SLD_MMS.ToolTipText = "CNC_SLD_MMS"
        Me.CNC_SLD_MMS.DefaultSize = New System.Drawing.Size(285, 20)
        Me.CNC_SLD_MMS.TabIndex = 1105
        Me.CNC_SLD_MMS.TabStop = False
        Me.CNC_SLD_MMS.Tag = ""
        Me.CNC_SLD_MMS.Visible = False
        'CncDialog
        Me.AllowDrop = True
        Me.BackColor = System.Drawing.Color.LightSteelBlue
        Me.ClientSize = New System.Drawing.Size(1585, 962)
        Me.Controls.Add(Me.CNC_SLD_MMS)
        Me.Controls.Add(Me.CNC_BTN_Touch)
        Me.Controls.Add(Me.CNC_BTN_AT_DC)
        Me.Controls.Add(Me.CNC_BTN_AT_IS)
        Me.Controls.Add(Me.CNC_PNL_EPP)
        Me.Controls.Add(Me.CNC_PIC_Stop)
        Me.Controls.Add(Me.CNC_BTN_Setup)
        Me.Controls.Add(Me.CNC_BTN_LVL)
        Me.Controls.Add(Me.CNC_pnl_Planen)
        Me.Controls.Add(Me.CNC_PNL_TLM)
        Me.Controls.Add(Me.CNC_PNL_AT_XYZ)
        Me.Controls.Add(Me.CNC_PNL_AT)
        Me.Controls.Add(Me.CNC_EDT_CMD)
        Me.Controls.Add(Me.CNC_SLD_S)
        Me.Controls.Add(Me.CNC_SLD_F)
        Me.Controls.Add(Me.CNC_PIC_MM)
        Me.Controls.Add(Me.CNC_EDT_Pos_X)
        Me.Controls.Add(Me.CNC_EDT_Pos_Y)
        Me.Controls.Add(Me.CNC_EDT_Pos_Z)
        Me.Controls.Add(Me.CNC_LBL_Pos_X)
        Me.Controls.Add(Me.CNC_LBL_Pos_Y)
        Me.Controls.Add(Me.CNC_LBL_Pos_Z)
        Me.Controls.Add(Me.CNC_BTN_Spindle)
        Me.Controls.Add(Me.CNC_BTN_TLM)
        Me.Controls.Add(Me.CNC_LBL_S)
        Me.Controls.Add(Me.CNC_LBL_F)
        Me.Controls.Add(Me.CNC_EDT_F)
        Me.Controls.Add(Me.CNC_EDT_S)
        Me.Controls.Add(Me.CNC_BTN_AT_Auto)
        Me.Controls.Add(Me.CNC_BTN_AT_CC)
        Me.Controls.Add(Me.CNC_BTN_AT_CRA)
        Me.Controls.Add(Me.CNC_BTN_AT_CR)
        Me.Controls.Add(Me.CNC_BTN_AT_EA)
        Me.Controls.Add(Me.CNC_BTN_AT_XYZ)
        Me.Controls.Add(Me.CNC_BTN_Längensensor)
        Me.Controls.Add(Me.CNC_BTN_Surfacescan)
        Me.Controls.Add(Me.CNC_BTN_Home)
        Me.Controls.Add(Me.CNC_BTN_Schleppmesser)
        Me.Controls.Add(Me.CNC_BTN_Play)
        Me.Controls.Add(Me.CNC_BTN_AT)
        Me.Controls.Add(Me.CNC_BTN_Webcam)
        Me.Controls.Add(Me.CNC_BTN_CNC)
        Me.Controls.Add(Me.CNC_BTN_Keyboard)
        Me.Controls.Add(Me.CNC_BTN_Open)
        Me.Controls.Add(Me.CNC_LST_Code)
        Me.Controls.Add(Me.CNC_Anzeige)
        Me.FormBorderStyle = System.Windows.Forms.FormBorderStyle.Sizable
        Me.Icon = CType(resources.GetObject("$this.Icon"), System.Drawing.Icon)
        Me.MaximizeBox = True
        Me.MinimizeBox = True
        Me.MinimumSize = New System.Drawing.Size(1000, 680)
        Me.Name = "dlg_CNC"
        Me.ShowInTaskbar = True
        Me.Text = "CNC Steuerung"
        Me.WindowState = System.Windows.Forms.FormWindowState.Maximized
        CType(Me.CNC_BTN_Play, System.ComponentModel.ISupportInitialize).EndInit()
        CType(Me.CNC_PIC_MM, System.ComponentModel.ISupportInitialize).EndInit()
        CType(Me.CNC_Anzeige, System.ComponentModel.ISupportInitialize).EndInit()
        CType(Me.CNC_BTN_Open, System.ComponentModel.ISupportInitialize).EndInit()
        CType(Me.CNC_BTN_AT, System.ComponentModel.ISupportInitialize).EndInit()
        CType(Me.CNC_BTN_Längensensor, System.ComponentModel.ISupportInitialize).EndInit()
        CType(Me.CNC_BTN_Surfacescan, System.ComponentModel.ISupportInitialize).EndInit()
        CType(Me.CNC_BTN_Schleppmesser, System.ComponentModel.ISupportInitialize).EndInit()
        CType(Me.CNC_BTN_Home, System.ComponentModel.ISupportInitialize).EndInit()
        CType(Me.CNC_BTN_Keyboard, System.ComponentModel.ISupportInitialize).EndInit()
        CType(Me.CNC_BTN_Spindle, System.ComponentModel.ISupportInitialize).EndInit()
        CType(Me.CNC_BTN_CNC, System.ComponentModel.ISupportInitialize).EndInit()
        CType(Me.CNC_SLD_F, System.ComponentModel.ISupportInitialize).EndInit()
        CType(Me.CNC_SLD_S, System.ComponentModel.ISupportInitialize).EndInit()
        CType(Me.CNC_BTN_AT_P, System.ComponentModel.ISupportInitialize).EndInit()
        CType(Me.CNC_BTN_AT_Z, System.ComponentModel.ISupportInitialize).EndInit()
        CType(Me.CNC_BTN_AT_Y1, System.ComponentModel.ISupportInitialize).EndInit()
        CType(Me.CNC_BTN_AT_Y2, System.ComponentModel.ISupportInitialize).EndInit()
        CType(Me.CNC_BTN_AT_X2, System.ComponentModel.ISupportInitialize).EndInit()
        CType(Me.CNC_BTN_AT_X1, System.ComponentModel.ISupportInitialize).EndInit()
        CType(Me.CNC_BTN_Webcam, System.ComponentModel.ISupportInitialize).EndInit()
        CType(Me.CNC_BTN_AT_XYZ, System.ComponentModel.ISupportInitialize).EndInit()
        CType(Me.CNC_BTN_AT_EA, System.ComponentModel.ISupportInitialize).EndInit()
        CType(Me.CNC_BTN_AT_CR, System.ComponentModel.ISupportInitialize).EndInit()
        CType(Me.CNC_BTN_AT_CRA, System.ComponentModel.ISupportInitialize).EndInit()
        CType(Me.CNC_BTN_AT_CC, System.ComponentModel.ISupportInitialize).EndInit()
        CType(Me.CNC_BTN_AT_Auto, System.ComponentModel.ISupportInitialize).EndInit()
        CType(Me.CNC_BTN_Autotouch_XYZ, System.ComponentModel.ISupportInitialize).EndInit()
        CType(Me.CNC_BTN_Autotouch_XYZA, System.ComponentModel.ISupportInitialize).EndInit()
        CType(Me.CNC_BTN_Scan, System.ComponentModel.ISupportInitialize).EndInit()
        CType(Me.CNC_BTN_TLM, System.ComponentModel.ISupportInitialize).EndInit()
        Me.CNC_PNL_AT.ResumeLayout(False)
        Me.CNC_PNL_AT_XYZ.ResumeLayout(False)
        Me.CNC_PNL_TLM.ResumeLayout(False)
        CType(Me.CNC_BTN_Load_Spindle, System.ComponentModel.ISupportInitialize).EndInit()
        CType(Me.CNC_BTN_Unload_Spindle, System.ComponentModel.ISupportInitialize).EndInit()
        CType(Me.CNC_BTN_ATC_Measure, System.ComponentModel.ISupportInitialize).EndInit()
        CType(Me.CNC_BTN_LVL_R, System.ComponentModel.ISupportInitialize).EndInit()
        Me.CNC_pnl_Planen.ResumeLayout(False)
        CType(Me.CNC_BTN_LVL_LP, System.ComponentModel.ISupportInitialize).EndInit()
        CType(Me.CNC_BTN_LVL_Add_Point, System.ComponentModel.ISupportInitialize).EndInit()
        CType(Me.CNC_BTN_LVL_C, System.ComponentModel.ISupportInitialize).EndInit()
        CType(Me.CNC_BTN_LVL, System.ComponentModel.ISupportInitialize).EndInit()
        CType(Me.CNC_BTN_Setup, System.ComponentModel.ISupportInitialize).EndInit()
        CType(Me.CNC_PIC_Stop, System.ComponentModel.ISupportInitialize).EndInit()
        Me.CNC_PNL_EPP.ResumeLayout(False)
        CType(Me.CNC_BTN_RG60, System.ComponentModel.ISupportInitialize).EndInit()
        CType(Me.CNC_BTN_RG45, System.ComponentModel.ISupportInitialize).EndInit()
        CType(Me.CNC_BTN_RG, System.ComponentModel.ISupportInitialize).EndInit()
        CType(Me.CNC_BTN_RG20, System.ComponentModel.ISupportInitialize).EndInit()
        CType(Me.CNC_BTN_AT_IS, System.ComponentModel.ISupportInitialize).EndInit()
        CType(Me.CNC_BTN_AT_DC, System.ComponentModel.ISupportInitialize).EndInit()
        CType(Me.CNC_BTN_Touch, System.ComponentModel.ISupportInitialize).EndInit()
        CType(Me.CNC_SLD_MMS, System.ComponentModel.ISupportInitialize).EndInit()
        Me.ResumeLayout(False)

    End Sub

End Class
End Namespace
