Namespace Calleza
Partial Class mw
    Inherits System.Windows.Forms.Form

    'Hinweis: Die folgende Prozedur ist für den Windows Form-Designer erforderlich.
    'Das Bearbeiten ist mit dem Windows Form-Designer möglich.  
    'Das Bearbeiten mit dem Code-Editor ist nicht möglich.
    <System.Diagnostics.DebuggerStepThrough()>
    Private Sub InitializeComponent()
        Me.MW_Menu = New System.Windows.Forms.MenuStrip()
        Me.MW_MNU_File = New Calleza.TipMenuItem()
        Me.MW_MNU_Open = New Calleza.TipMenuItem()
        Me.MW_MNU_Update = New Calleza.TipMenuItem()
        Me.MW_MNU_Add = New Calleza.TipMenuItem()
        Me.MW_MNU_DXF_Edit = New Calleza.TipMenuItem()
        Me.MW_MNU_Last_Files = New Calleza.TipMenuItem()
        Me.ToolStripSeparator4 = New System.Windows.Forms.ToolStripSeparator()
        Me.MW_MNU_Save_Project = New Calleza.TipMenuItem()
        Me.MW_MNU_Save_Project_as = New Calleza.TipMenuItem()
        Me.ToolStripSeparator1 = New System.Windows.Forms.ToolStripSeparator()
        Me.MW_MNU_Save_CNC = New Calleza.TipMenuItem()
        Me.MW_MNU_Machine = New Calleza.TipMenuItem()
        Me.MW_MNU_Edit = New Calleza.TipMenuItem()
        Me.MW_MNU_Copy = New Calleza.TipMenuItem()
        Me.MW_MNU_Paste = New Calleza.TipMenuItem()
        Me.ToolStripSeparator5 = New System.Windows.Forms.ToolStripSeparator()
        Me.MW_MNU_Delete = New Calleza.TipMenuItem()
        Me.GroupSeparator = New System.Windows.Forms.ToolStripSeparator()
        Me.MW_MNU_Group = New Calleza.TipMenuItem()
        Me.MW_MNU_Ungroup = New Calleza.TipMenuItem()
        Me.ToolStripSeparator3 = New System.Windows.Forms.ToolStripSeparator()
        Me.MW_MNU_Items_Hide = New Calleza.TipMenuItem()
        Me.MW_MNU_Items_Show = New Calleza.TipMenuItem()
        Me.OrderSeparator = New System.Windows.Forms.ToolStripSeparator()
        Me.MW_MNU_Tabs_Reverse = New Calleza.TipMenuItem()
        Me.MW_MNU_Tabs_Mark = New Calleza.TipMenuItem()
        Me.ToolStripSeparator10 = New System.Windows.Forms.ToolStripSeparator()
        Me.MW_MNU_Anfasen = New Calleza.TipMenuItem()
        Me.ToolStripSeparator11 = New System.Windows.Forms.ToolStripSeparator()
        Me.MW_MNU_OBJ_2_DRW = New Calleza.TipMenuItem()
        Me.ToolStripSeparator6 = New System.Windows.Forms.ToolStripSeparator()
        Me.MW_MNU_Order = New Calleza.TipMenuItem()
        Me.MW_MNU_View = New Calleza.TipMenuItem()
        Me.MW_MNU_Zoom_In = New Calleza.TipMenuItem()
        Me.MW_MNU_Zoom_Out = New Calleza.TipMenuItem()
        Me.MW_MNU_Layers = New Calleza.TipMenuItem()
        Me.MW_MNU_Controller = New Calleza.TipMenuItem()
        Me.MW_MNU_Auto = New Calleza.TipMenuItem()
        Me.MW_MNU_Auto_Objects = New Calleza.TipMenuItem()
        Me.MW_MNU_Auto_Tabs = New Calleza.TipMenuItem()
        Me.MW_MNU_Auto_Overcut = New Calleza.TipMenuItem()
        Me.MW_MNU_Auto_RO = New Calleza.TipMenuItem()
        Me.MW_MNU_Dowel = New Calleza.TipMenuItem()
        Me.MW_MNU_Gehrung = New Calleza.TipMenuItem()
        Me.MW_MNU_Auto_Separator1 = New System.Windows.Forms.ToolStripSeparator()
        Me.MW_MNU_Template_Open = New Calleza.TipMenuItem()
        Me.MW_MNU_Template_Save = New Calleza.TipMenuItem()
        Me.MW_MNU_Tools = New Calleza.TipMenuItem()
        Me.MW_MNU_Tools_Open = New Calleza.TipMenuItem()
        Me.MW_MNU_Tools_Add = New Calleza.TipMenuItem()
        Me.MW_MNU_Tools_Save = New Calleza.TipMenuItem()
        Me.MW_MNU_Tools_View = New Calleza.TipMenuItem()
        Me.MW_MNU_Tools_Setup = New Calleza.TipMenuItem()
        Me.ToolStripSeparator2 = New System.Windows.Forms.ToolStripSeparator()
        Me.MW_MNU_Tools_Import = New Calleza.TipMenuItem()
        Me.MW_MNU_Tools_Export = New Calleza.TipMenuItem()
        Me.ToolStripSeparator7 = New System.Windows.Forms.ToolStripSeparator()
        Me.MW_MNU_Tools_Def_Open = New Calleza.TipMenuItem()
        Me.MW_MNU_Tools_Def_Save = New Calleza.TipMenuItem()
        Me.MW_MNU_Setup = New Calleza.TipMenuItem()
        Me.MW_MNU_Basic_Setup = New Calleza.TipMenuItem()
        Me.MW_MNU_PP_Setup = New Calleza.TipMenuItem()
        Me.MW_MNU_CNC_Setup = New Calleza.TipMenuItem()
        Me.MW_MNU_Tools_Setup2 = New Calleza.TipMenuItem()
        Me.ToolStripSeparator9 = New System.Windows.Forms.ToolStripSeparator()
        Me.MW_MNU_Translate = New Calleza.TipMenuItem()
        Me.ToolStripSeparator8 = New System.Windows.Forms.ToolStripSeparator()
        Me.MW_MNU_Setup_Save = New Calleza.TipMenuItem()
        Me.MW_MNU_Setup_Restore = New Calleza.TipMenuItem()
        Me.ToolStripSeparator13 = New System.Windows.Forms.ToolStripSeparator()
        Me.MW_MNU_Setup_Preset = New Calleza.TipMenuItem()
        Me.MW_MNU_Licenses = New Calleza.TipMenuItem()
        Me.MW_MNU_Help = New Calleza.TipMenuItem()
        Me.MW_Anzeige = New System.Windows.Forms.PictureBox()
        Me.MW_BTN_SM_FILE = New Calleza.PictureButton()
        Me.MW_BTN_SM_LAYER = New Calleza.PictureButton()
        Me.MW_BTN_SM_DRW = New Calleza.PictureButton()
        Me.MW_BTN_SM_OBJ = New Calleza.PictureButton()
        Me.MW_LST_Tools = New Calleza.ToolList()
        Me.MW_LBL_Parametersatz = New Calleza.LabelControl()
        Me.MW_LST_Parametersatz = New Calleza.DropDown2()
        Me.MW_PNL_NP = New Calleza.LayoutPanel()
        Me.MW_BTN_NP_Center = New Calleza.PictureButton()
        Me.MW_LBL_NP_Margin = New Calleza.LabelControl()
        Me.MW_UD_NP_Margin = New Calleza.NumericUpDownControl()
        Me.MW_PNL_SIM = New Calleza.LayoutPanel()
        Me.MW_BTN_SIM_UP = New Calleza.PictureButton()
        Me.MW_BTN_SIM_Play = New Calleza.PictureButton()
        Me.MW_BTN_SIM_Faster = New Calleza.PictureButton()
        Me.MW_BTN_SIM_Slower = New Calleza.PictureButton()
        Me.MW_BTN_SIM_OK = New Calleza.PictureButton()
        Me.MW_BTN_SIM_Rotate = New Calleza.PictureButton()
        Me.MW_BTN_SIM_R = New Calleza.PictureButton()
        Me.MW_BTN_SIM_L = New Calleza.PictureButton()
        Me.MW_BTN_SIM_DN = New Calleza.PictureButton()
        Me.MW_CHK_SIM_G00 = New Calleza.ImageCheckBox()
        Me.MW_LST_SIM = New Calleza.GridList()
        Me.MW_PNL_Text = New Calleza.LayoutPanel()
        Me.MW_LBL_Text_Char_Width = New Calleza.LabelControl()
        Me.MW_UD_Text_Char_Width = New Calleza.NumericUpDownControl()
        Me.MW_LBL_Text_Start_Space = New Calleza.LabelControl()
        Me.MW_UD_Text_Start_Space = New Calleza.NumericUpDownControl()
        Me.MW_LBL_Text_Base_Space = New Calleza.LabelControl()
        Me.MW_UD_Text_Base_Space = New Calleza.NumericUpDownControl()
        Me.MW_LBL_Text_Char_Space = New Calleza.LabelControl()
        Me.MW_UD_Text_Char_Space = New Calleza.NumericUpDownControl()
        Me.MW_LBL_Text_Word_Space = New Calleza.LabelControl()
        Me.MW_UD_Text_Word_Space = New Calleza.NumericUpDownControl()
        Me.MW_LBL_Text_Line_Space = New Calleza.LabelControl()
        Me.MW_UD_Text_Line_Space = New Calleza.NumericUpDownControl()
        Me.MW_LBL_Text_Depth = New Calleza.LabelControl()
        Me.MW_LBL_Text_Size = New Calleza.LabelControl()
        Me.MW_LBL_Text_Font = New Calleza.LabelControl()
        Me.MW_LST_Text_Font = New Calleza.DropDown2()
        Me.MW_UD_Text_Size = New Calleza.NumericUpDownControl()
        Me.MW_UD_Text_Depth = New Calleza.NumericUpDownControl()
        Me.MW_PNL_Text_Btns = New Calleza.LayoutPanel()
        Me.MW_BTN_Text_Pocket_Outside = New Calleza.PictureButton()
        Me.MW_BTN_Text_Carve_Outside = New Calleza.PictureButton()
        Me.MW_BTN_Text_Layer = New Calleza.PictureButton()
        Me.MW_BTN_Text_Outside = New Calleza.PictureButton()
        Me.MW_BTN_Text_Inside = New Calleza.PictureButton()
        Me.MW_BTN_Text_Engraving = New Calleza.PictureButton()
        Me.MW_BTN_Text_Pocket_Inside = New Calleza.PictureButton()
        Me.MW_BTN_Text_OK = New Calleza.PictureButton()
        Me.MW_BTN_Text_Left = New Calleza.PictureButton()
        Me.MW_BTN_Text_Center = New Calleza.PictureButton()
        Me.MW_BTN_Text_Right = New Calleza.PictureButton()
        Me.MW_BTN_Text_Justify = New Calleza.PictureButton()
        Me.MW_BTN_Text_Carve_Inside = New Calleza.PictureButton()
        Me.MW_BTN_Text_Bold = New Calleza.PictureButton()
        Me.MW_BTN_Text_Italic = New Calleza.PictureButton()
        Me.MW_BTN_Text_Border = New Calleza.PictureButton()
        Me.MW_PNL_LU1 = New Calleza.LayoutPanel()
        Me.MW_Edit_btn_Copy = New Calleza.PictureButton()
        Me.MW_Edit_btn_Group = New Calleza.PictureButton()
        Me.MW_Edit_btn_Ungroup = New Calleza.PictureButton()
        Me.MW_Edit_btn_Delete = New Calleza.PictureButton()
        Me.MW_Edit_btn_Paste = New Calleza.PictureButton()
        Me.MW_PNL_LU = New Calleza.LayoutPanel()
        Me.MW_UD_Grid_X = New Calleza.NumericUpDownControl()
        Me.MW_PIC_Arbeitsbereich = New Calleza.RenderedPicture()
        Me.MW_UD_Grid_Y = New Calleza.NumericUpDownControl()
        Me.MW_PIC_Grid = New Calleza.RenderedPicture()
        Me.MW_UD_Arbeitsbereich_X = New Calleza.NumericUpDownControl()
        Me.MW_UD_Arbeitsbereich_Y = New Calleza.NumericUpDownControl()
        Me.MW_PNL_Stamp = New Calleza.LayoutPanel()
        Me.MW_UD_T_Stamp_Angle = New Calleza.NumericUpDownControl()
        Me.MW_PIC_T_Stamp_Angle = New Calleza.RenderedPicture()
        Me.MW_PNL_Tile = New Calleza.LayoutPanel()
        Me.MW_UD_T_Tile_AA = New Calleza.NumericUpDownControl()
        Me.MW_PIC_T_Tile_R = New Calleza.RenderedPicture()
        Me.MW_PIC_T_Tile_Y = New Calleza.RenderedPicture()
        Me.MW_PIC_T_Tile_X = New Calleza.RenderedPicture()
        Me.MW_UD_T_Tile_AX = New Calleza.NumericUpDownControl()
        Me.MW_UD_T_Tile_AY = New Calleza.NumericUpDownControl()
        Me.MW_CHK_T_Tile_Einzeln = New Calleza.ImageCheckBox()
        Me.MW_BTN_T_Tile_Confirm = New Calleza.PictureButton()
        Me.MW_UD_T_Tile_X = New Calleza.NumericUpDownControl()
        Me.MW_UD_T_Tile_Y = New Calleza.NumericUpDownControl()
        Me.MW_CHK_T_Tile_Group = New Calleza.ImageCheckBox()
        Me.MW_UD_T_Tile_A = New Calleza.NumericUpDownControl()
        Me.MW_CHK_T_Tile_Verteilen = New Calleza.ImageCheckBox()
        Me.MW_PNL_Scale = New Calleza.LayoutPanel()
        Me.MW_LBL_T_Scale_Faktor = New Calleza.LabelControl()
        Me.MW_LBL_T_Scale_Height = New Calleza.LabelControl()
        Me.MW_LBL_T_Scale_Width = New Calleza.LabelControl()
        Me.MW_UD_T_Scale_Width = New Calleza.NumericUpDownControl()
        Me.MW_UD_T_Scale_Faktor = New Calleza.NumericUpDownControl()
        Me.MW_UD_T_Scale_Height = New Calleza.NumericUpDownControl()
        Me.MW_BTN_AM_Drill = New Calleza.PictureButton()
        Me.MW_BTN_AM_Thread = New Calleza.PictureButton()
        Me.MW_BTN_T_Tile_XY = New Calleza.PictureButton()
        Me.MW_BTN_AM_Grp_T_Selektieren = New Calleza.PictureButton()
        Me.MW_BTN_AM_Circular_Pocket = New Calleza.PictureButton()
        Me.MW_BTN_AM_Carve = New Calleza.PictureButton()
        Me.MW_BTN_AM_Grp_Drill = New Calleza.PictureButton()
        Me.MW_PNL_Move = New Calleza.LayoutPanel()
        Me.MW_CHK_T_Grid_Align = New Calleza.ImageCheckBox()
        Me.MW_pic_T_Move_A = New Calleza.RenderedPicture()
        Me.MW_pic_T_Move_Y = New Calleza.RenderedPicture()
        Me.MW_pic_T_Move_X = New Calleza.RenderedPicture()
        Me.MW_UD_T_Move_X = New Calleza.NumericUpDownControl()
        Me.MW_UD_T_Move_Y = New Calleza.NumericUpDownControl()
        Me.MW_UD_T_Move_A = New Calleza.NumericUpDownControl()
        Me.MW_BTN_T_Tile_R = New Calleza.PictureButton()
        Me.MW_BTN_Preview = New Calleza.PictureButton()
        Me.MW_BTN_AM_Zero = New Calleza.PictureButton()
        Me.MW_PNL_Objekteigenschaften = New Calleza.LayoutPanel()
        Me.MW_LST_Räumwerkzeug = New Calleza.DropDown2()
        Me.MW_LBL_Räumwerkzeug = New Calleza.LabelControl()
        Me.MW_LBL_Fasenwerkzeug = New Calleza.LabelControl()
        Me.MW_LBL_Schlichtwerkzeug = New Calleza.LabelControl()
        Me.MW_LBL_Tab_Height = New Calleza.LabelControl()
        Me.MW_LBL_Carve_Width = New Calleza.LabelControl()
        Me.MW_LBL_Start_Depth = New Calleza.LabelControl()
        Me.MW_LBL_Order = New Calleza.LabelControl()
        Me.MW_LBL_Pocket_Strategy = New Calleza.LabelControl()
        Me.MW_LBL_Fasenbreite = New Calleza.LabelControl()
        Me.MW_LBL_Allowance = New Calleza.LabelControl()
        Me.MW_LBL_Tab_Length = New Calleza.LabelControl()
        Me.MW_LBL_Depth = New Calleza.LabelControl()
        Me.MW_EDT_Name = New Calleza.CellEditor()
        Me.MW_LST_Schlichtwerkzeug = New Calleza.DropDown2()
        Me.MW_UD_Order = New Calleza.NumericUpDownControl()
        Me.MW_UD_Allowance = New Calleza.NumericUpDownControl()
        Me.MW_UD_Tab_Height = New Calleza.NumericUpDownControl()
        Me.MW_UD_Start_Depth = New Calleza.NumericUpDownControl()
        Me.MW_UD_Tab_Length = New Calleza.NumericUpDownControl()
        Me.MW_UD_Depth = New Calleza.NumericUpDownControl()
        Me.MW_UD_Carve_Width = New Calleza.NumericUpDownControl()
        Me.MW_UD_Fasenbreite = New Calleza.NumericUpDownControl()
        Me.MW_LST_Fasenwerkzeug = New Calleza.DropDown2()
        Me.MW_LST_Pocket_Strategy = New Calleza.DropDown2()
        Me.MW_BTN_AM_Text = New Calleza.PictureButton()
        Me.MW_PNL_OP_Btns = New Calleza.LayoutPanel()
        Me.MW_BTN_Tabs = New Calleza.PictureButton()
        Me.MW_BTN_Lead_In = New Calleza.PictureButton()
        Me.MW_BTN_Start = New Calleza.PictureButton()
        Me.MW_BTN_Overcut = New Calleza.PictureButton()
        Me.MW_BTN_Island = New Calleza.PictureButton()
        Me.MW_BTN_Pocket = New Calleza.PictureButton()
        Me.MW_BTN_AM_Hole = New Calleza.PictureButton()
        Me.MW_BTN_AM_Engraving = New Calleza.PictureButton()
        Me.MW_BTN_AM_Part = New Calleza.PictureButton()
        Me.MW_BTN_AM_STL_Select = New Calleza.PictureButton()
        Me.MW_BTN_AM_STL_Deselect = New Calleza.PictureButton()
        Me.MW_BTN_STL_OK = New Calleza.PictureButton()
        Me.MW_BTN_AM_Thread_OL = New Calleza.PictureButton()
        Me.MW_BTN_AM_Thread_IL = New Calleza.PictureButton()
        Me.MW_BTN_AM_Thread_OR = New Calleza.PictureButton()
        Me.MW_BTN_AM_Thread_IR = New Calleza.PictureButton()
        Me.MW_BTN_AM_T_Ref = New Calleza.PictureButton()
        Me.MW_BTN_AM_T_Selektieren = New Calleza.PictureButton()
        Me.MW_BTN_AM_T_Flip = New Calleza.PictureButton()
        Me.MW_BTN_AM_T_Stamp = New Calleza.PictureButton()
        Me.MW_BTN_AM_T_Tile = New Calleza.PictureButton()
        Me.MW_BTN_GM_Left = New Calleza.PictureButton()
        Me.MW_BTN_GM_Direct = New Calleza.PictureButton()
        Me.MW_BTN_GM_Right = New Calleza.PictureButton()
        Me.MW_BTN_OM_Auto = New Calleza.PictureButton()
        Me.MW_BTN_OM_Manual = New Calleza.PictureButton()
        Me.MW_BTN_Complete = New Calleza.PictureButton()
        Me.MW_BTN_PS_Auto = New Calleza.PictureButton()
        Me.MW_BTN_PS_Intersection = New Calleza.PictureButton()
        Me.MW_BTN_PS_Center = New Calleza.PictureButton()
        Me.MW_BTN_AM_T_Move = New Calleza.PictureButton()
        Me.MW_BTN_AM_T_Scale = New Calleza.PictureButton()
        Me.MW_Menu.SuspendLayout()
        CType(Me.MW_Anzeige, System.ComponentModel.ISupportInitialize).BeginInit()
        CType(Me.MW_BTN_SM_FILE, System.ComponentModel.ISupportInitialize).BeginInit()
        CType(Me.MW_BTN_SM_LAYER, System.ComponentModel.ISupportInitialize).BeginInit()
        CType(Me.MW_BTN_SM_DRW, System.ComponentModel.ISupportInitialize).BeginInit()
        CType(Me.MW_BTN_SM_OBJ, System.ComponentModel.ISupportInitialize).BeginInit()
        Me.MW_PNL_NP.SuspendLayout()
        CType(Me.MW_BTN_NP_Center, System.ComponentModel.ISupportInitialize).BeginInit()
        Me.MW_PNL_SIM.SuspendLayout()
        CType(Me.MW_BTN_SIM_UP, System.ComponentModel.ISupportInitialize).BeginInit()
        CType(Me.MW_BTN_SIM_Play, System.ComponentModel.ISupportInitialize).BeginInit()
        CType(Me.MW_BTN_SIM_Faster, System.ComponentModel.ISupportInitialize).BeginInit()
        CType(Me.MW_BTN_SIM_Slower, System.ComponentModel.ISupportInitialize).BeginInit()
        CType(Me.MW_BTN_SIM_OK, System.ComponentModel.ISupportInitialize).BeginInit()
        CType(Me.MW_BTN_SIM_Rotate, System.ComponentModel.ISupportInitialize).BeginInit()
        CType(Me.MW_BTN_SIM_R, System.ComponentModel.ISupportInitialize).BeginInit()
        CType(Me.MW_BTN_SIM_L, System.ComponentModel.ISupportInitialize).BeginInit()
        CType(Me.MW_BTN_SIM_DN, System.ComponentModel.ISupportInitialize).BeginInit()
        Me.MW_PNL_Text.SuspendLayout()
        Me.MW_PNL_Text_Btns.SuspendLayout()
        CType(Me.MW_BTN_Text_Pocket_Outside, System.ComponentModel.ISupportInitialize).BeginInit()
        CType(Me.MW_BTN_Text_Carve_Outside, System.ComponentModel.ISupportInitialize).BeginInit()
        CType(Me.MW_BTN_Text_Layer, System.ComponentModel.ISupportInitialize).BeginInit()
        CType(Me.MW_BTN_Text_Outside, System.ComponentModel.ISupportInitialize).BeginInit()
        CType(Me.MW_BTN_Text_Inside, System.ComponentModel.ISupportInitialize).BeginInit()
        CType(Me.MW_BTN_Text_Engraving, System.ComponentModel.ISupportInitialize).BeginInit()
        CType(Me.MW_BTN_Text_Pocket_Inside, System.ComponentModel.ISupportInitialize).BeginInit()
        CType(Me.MW_BTN_Text_OK, System.ComponentModel.ISupportInitialize).BeginInit()
        CType(Me.MW_BTN_Text_Left, System.ComponentModel.ISupportInitialize).BeginInit()
        CType(Me.MW_BTN_Text_Center, System.ComponentModel.ISupportInitialize).BeginInit()
        CType(Me.MW_BTN_Text_Right, System.ComponentModel.ISupportInitialize).BeginInit()
        CType(Me.MW_BTN_Text_Justify, System.ComponentModel.ISupportInitialize).BeginInit()
        CType(Me.MW_BTN_Text_Carve_Inside, System.ComponentModel.ISupportInitialize).BeginInit()
        CType(Me.MW_BTN_Text_Bold, System.ComponentModel.ISupportInitialize).BeginInit()
        CType(Me.MW_BTN_Text_Italic, System.ComponentModel.ISupportInitialize).BeginInit()
        CType(Me.MW_BTN_Text_Border, System.ComponentModel.ISupportInitialize).BeginInit()
        Me.MW_PNL_LU1.SuspendLayout()
        CType(Me.MW_Edit_btn_Copy, System.ComponentModel.ISupportInitialize).BeginInit()
        CType(Me.MW_Edit_btn_Group, System.ComponentModel.ISupportInitialize).BeginInit()
        CType(Me.MW_Edit_btn_Ungroup, System.ComponentModel.ISupportInitialize).BeginInit()
        CType(Me.MW_Edit_btn_Delete, System.ComponentModel.ISupportInitialize).BeginInit()
        CType(Me.MW_Edit_btn_Paste, System.ComponentModel.ISupportInitialize).BeginInit()
        Me.MW_PNL_LU.SuspendLayout()
        CType(Me.MW_PIC_Arbeitsbereich, System.ComponentModel.ISupportInitialize).BeginInit()
        CType(Me.MW_PIC_Grid, System.ComponentModel.ISupportInitialize).BeginInit()
        Me.MW_PNL_Stamp.SuspendLayout()
        CType(Me.MW_PIC_T_Stamp_Angle, System.ComponentModel.ISupportInitialize).BeginInit()
        Me.MW_PNL_Tile.SuspendLayout()
        CType(Me.MW_PIC_T_Tile_R, System.ComponentModel.ISupportInitialize).BeginInit()
        CType(Me.MW_PIC_T_Tile_Y, System.ComponentModel.ISupportInitialize).BeginInit()
        CType(Me.MW_PIC_T_Tile_X, System.ComponentModel.ISupportInitialize).BeginInit()
        CType(Me.MW_BTN_T_Tile_Confirm, System.ComponentModel.ISupportInitialize).BeginInit()
        Me.MW_PNL_Scale.SuspendLayout()
        CType(Me.MW_BTN_AM_Drill, System.ComponentModel.ISupportInitialize).BeginInit()
        CType(Me.MW_BTN_AM_Thread, System.ComponentModel.ISupportInitialize).BeginInit()
        CType(Me.MW_BTN_T_Tile_XY, System.ComponentModel.ISupportInitialize).BeginInit()
        CType(Me.MW_BTN_AM_Grp_T_Selektieren, System.ComponentModel.ISupportInitialize).BeginInit()
        CType(Me.MW_BTN_AM_Circular_Pocket, System.ComponentModel.ISupportInitialize).BeginInit()
        CType(Me.MW_BTN_AM_Carve, System.ComponentModel.ISupportInitialize).BeginInit()
        CType(Me.MW_BTN_AM_Grp_Drill, System.ComponentModel.ISupportInitialize).BeginInit()
        Me.MW_PNL_Move.SuspendLayout()
        CType(Me.MW_pic_T_Move_A, System.ComponentModel.ISupportInitialize).BeginInit()
        CType(Me.MW_pic_T_Move_Y, System.ComponentModel.ISupportInitialize).BeginInit()
        CType(Me.MW_pic_T_Move_X, System.ComponentModel.ISupportInitialize).BeginInit()
        CType(Me.MW_BTN_T_Tile_R, System.ComponentModel.ISupportInitialize).BeginInit()
        CType(Me.MW_BTN_Preview, System.ComponentModel.ISupportInitialize).BeginInit()
        CType(Me.MW_BTN_AM_Zero, System.ComponentModel.ISupportInitialize).BeginInit()
        Me.MW_PNL_Objekteigenschaften.SuspendLayout()
        CType(Me.MW_BTN_AM_Text, System.ComponentModel.ISupportInitialize).BeginInit()
        Me.MW_PNL_OP_Btns.SuspendLayout()
        CType(Me.MW_BTN_Tabs, System.ComponentModel.ISupportInitialize).BeginInit()
        CType(Me.MW_BTN_Lead_In, System.ComponentModel.ISupportInitialize).BeginInit()
        CType(Me.MW_BTN_Start, System.ComponentModel.ISupportInitialize).BeginInit()
        CType(Me.MW_BTN_Overcut, System.ComponentModel.ISupportInitialize).BeginInit()
        CType(Me.MW_BTN_Island, System.ComponentModel.ISupportInitialize).BeginInit()
        CType(Me.MW_BTN_Pocket, System.ComponentModel.ISupportInitialize).BeginInit()
        CType(Me.MW_BTN_AM_Hole, System.ComponentModel.ISupportInitialize).BeginInit()
        CType(Me.MW_BTN_AM_Engraving, System.ComponentModel.ISupportInitialize).BeginInit()
        CType(Me.MW_BTN_AM_Part, System.ComponentModel.ISupportInitialize).BeginInit()
        CType(Me.MW_BTN_AM_STL_Select, System.ComponentModel.ISupportInitialize).BeginInit()
        CType(Me.MW_BTN_AM_STL_Deselect, System.ComponentModel.ISupportInitialize).BeginInit()
        CType(Me.MW_BTN_STL_OK, System.ComponentModel.ISupportInitialize).BeginInit()
        CType(Me.MW_BTN_AM_Thread_OL, System.ComponentModel.ISupportInitialize).BeginInit()
        CType(Me.MW_BTN_AM_Thread_IL, System.ComponentModel.ISupportInitialize).BeginInit()
        CType(Me.MW_BTN_AM_Thread_OR, System.ComponentModel.ISupportInitialize).BeginInit()
        CType(Me.MW_BTN_AM_Thread_IR, System.ComponentModel.ISupportInitialize).BeginInit()
        CType(Me.MW_BTN_AM_T_Ref, System.ComponentModel.ISupportInitialize).BeginInit()
        CType(Me.MW_BTN_AM_T_Selektieren, System.ComponentModel.ISupportInitialize).BeginInit()
        CType(Me.MW_BTN_AM_T_Flip, System.ComponentModel.ISupportInitialize).BeginInit()
        CType(Me.MW_BTN_AM_T_Stamp, System.ComponentModel.ISupportInitialize).BeginInit()
        CType(Me.MW_BTN_AM_T_Tile, System.ComponentModel.ISupportInitialize).BeginInit()
        CType(Me.MW_BTN_GM_Left, System.ComponentModel.ISupportInitialize).BeginInit()
        CType(Me.MW_BTN_GM_Direct, System.ComponentModel.ISupportInitialize).BeginInit()
        CType(Me.MW_BTN_GM_Right, System.ComponentModel.ISupportInitialize).BeginInit()
        CType(Me.MW_BTN_OM_Auto, System.ComponentModel.ISupportInitialize).BeginInit()
        CType(Me.MW_BTN_OM_Manual, System.ComponentModel.ISupportInitialize).BeginInit()
        CType(Me.MW_BTN_Complete, System.ComponentModel.ISupportInitialize).BeginInit()
        CType(Me.MW_BTN_PS_Auto, System.ComponentModel.ISupportInitialize).BeginInit()
        CType(Me.MW_BTN_PS_Intersection, System.ComponentModel.ISupportInitialize).BeginInit()
        CType(Me.MW_BTN_PS_Center, System.ComponentModel.ISupportInitialize).BeginInit()
        CType(Me.MW_BTN_AM_T_Move, System.ComponentModel.ISupportInitialize).BeginInit()
        CType(Me.MW_BTN_AM_T_Scale, System.ComponentModel.ISupportInitialize).BeginInit()
        Me.SuspendLayout()
        '
        'MW_Menu
        '
        Me.MW_Menu.BackColor = System.Drawing.Color.LightGray
        Me.MW_Menu.ImageScalingSize = New System.Drawing.Size(24, 24)
        Me.MW_Menu.Items.AddRange(New System.Windows.Forms.ToolStripItem() {Me.MW_MNU_File, Me.MW_MNU_Edit, Me.MW_MNU_View, Me.MW_MNU_Auto, Me.MW_MNU_Tools, Me.MW_MNU_Setup, Me.MW_MNU_Licenses, Me.MW_MNU_Help})
        Me.MW_Menu.Location = New System.Drawing.Point(0, 0)
        Me.MW_Menu.Name = "MW_Menu"
        Me.MW_Menu.Padding = New System.Windows.Forms.Padding(7, 2, 0, 2)
        Me.MW_Menu.Size = New System.Drawing.Size(1124, 24)
        Me.MW_Menu.TabIndex = 0
        '
        'MW_MNU_File
        '
        Me.MW_MNU_File.CaptionText = ""
        Me.MW_MNU_File.DropDownItems.AddRange(New System.Windows.Forms.ToolStripItem() {Me.MW_MNU_Open, Me.MW_MNU_Update, Me.MW_MNU_Add, Me.MW_MNU_DXF_Edit, Me.MW_MNU_Last_Files, Me.ToolStripSeparator4, Me.MW_MNU_Save_Project, Me.MW_MNU_Save_Project_as, Me.ToolStripSeparator1, Me.MW_MNU_Save_CNC, Me.MW_MNU_Machine})
        Me.MW_MNU_File.Name = "MW_MNU_File"
        Me.MW_MNU_File.Size = New System.Drawing.Size(46, 20)
        Me.MW_MNU_File.TipText = "MW_MNU_File"
        Me.MW_MNU_File.Text = "Datei"
        '
        'MW_MNU_Open
        '
        Me.MW_MNU_Open.CaptionText = "Open"
        Me.MW_MNU_Open.Name = "MW_MNU_Open"
        Me.MW_MNU_Open.Size = New System.Drawing.Size(213, 22)
        Me.MW_MNU_Open.TipText = "MW_MNU_Open"
        Me.MW_MNU_Open.Text = "Öffnen"
        '
        'MW_MNU_Update
        '
        Me.MW_MNU_Update.CaptionText = "Update"
        Me.MW_MNU_Update.Name = "MW_MNU_Update"
        Me.MW_MNU_Update.Size = New System.Drawing.Size(213, 22)
        Me.MW_MNU_Update.TipText = "MW_MNU_Update"
        Me.MW_MNU_Update.Text = "Zeichnung aktualisieren"
        '
        'MW_MNU_Add
        '
        Me.MW_MNU_Add.CaptionText = ""
        Me.MW_MNU_Add.Name = "MW_MNU_Add"
        Me.MW_MNU_Add.Size = New System.Drawing.Size(213, 22)
        Me.MW_MNU_Add.TipText = "MW_MNU_Add"
        Me.MW_MNU_Add.Text = "MW_MNU_Add"
        '
        'MW_MNU_DXF_Edit
        '
        Me.MW_MNU_DXF_Edit.CaptionText = ""
        Me.MW_MNU_DXF_Edit.Name = "MW_MNU_DXF_Edit"
        Me.MW_MNU_DXF_Edit.Size = New System.Drawing.Size(213, 22)
        Me.MW_MNU_DXF_Edit.TipText = "MW_MNU_DXF_Edit"
        Me.MW_MNU_DXF_Edit.Text = "MW_MNU_DXF_Edit"
        '
        'MW_MNU_Last_Files
        '
        Me.MW_MNU_Last_Files.CaptionText = ""
        Me.MW_MNU_Last_Files.Name = "MW_MNU_Last_Files"
        Me.MW_MNU_Last_Files.Size = New System.Drawing.Size(213, 22)
        Me.MW_MNU_Last_Files.TipText = "MW_MNU_Last_Files"
        Me.MW_MNU_Last_Files.Text = "MW_MNU_Last_Files"
        '
        'ToolStripSeparator4
        '
        Me.ToolStripSeparator4.Name = "ToolStripSeparator4"
        Me.ToolStripSeparator4.Size = New System.Drawing.Size(210, 6)
        '
        'MW_MNU_Save_Project
        '
        Me.MW_MNU_Save_Project.CaptionText = "Save"
        Me.MW_MNU_Save_Project.Name = "MW_MNU_Save_Project"
        Me.MW_MNU_Save_Project.Size = New System.Drawing.Size(213, 22)
        Me.MW_MNU_Save_Project.TipText = "MW_MNU_Save_Project"
        Me.MW_MNU_Save_Project.Text = "Projekt speichern"
        '
        'MW_MNU_Save_Project_as
        '
        Me.MW_MNU_Save_Project_as.CaptionText = "Save as"
        Me.MW_MNU_Save_Project_as.Name = "MW_MNU_Save_Project_as"
        Me.MW_MNU_Save_Project_as.Size = New System.Drawing.Size(213, 22)
        Me.MW_MNU_Save_Project_as.TipText = "MW_MNU_Save_Project_as"
        Me.MW_MNU_Save_Project_as.Text = "Projekt speichern als"
        '
        'ToolStripSeparator1
        '
        Me.ToolStripSeparator1.Name = "ToolStripSeparator1"
        Me.ToolStripSeparator1.Size = New System.Drawing.Size(210, 6)
        '
        'MW_MNU_Save_CNC
        '
        Me.MW_MNU_Save_CNC.CaptionText = "Save CNC"
        Me.MW_MNU_Save_CNC.Name = "MW_MNU_Save_CNC"
        Me.MW_MNU_Save_CNC.Size = New System.Drawing.Size(213, 22)
        Me.MW_MNU_Save_CNC.TipText = "MW_MNU_Save_CNC"
        Me.MW_MNU_Save_CNC.Text = "CNC Programm speichern"
        '
        'MW_MNU_Machine
        '
        Me.MW_MNU_Machine.CaptionText = "Machine"
        Me.MW_MNU_Machine.Name = "MW_MNU_Machine"
        Me.MW_MNU_Machine.Size = New System.Drawing.Size(213, 22)
        Me.MW_MNU_Machine.TipText = "MW_MNU_Machine"
        Me.MW_MNU_Machine.Text = "Projekt fräsen"
        '
        'MW_MNU_Edit
        '
        Me.MW_MNU_Edit.CaptionText = ""
        Me.MW_MNU_Edit.DropDownItems.AddRange(New System.Windows.Forms.ToolStripItem() {Me.MW_MNU_Copy, Me.MW_MNU_Paste, Me.ToolStripSeparator5, Me.MW_MNU_Delete, Me.GroupSeparator, Me.MW_MNU_Group, Me.MW_MNU_Ungroup, Me.ToolStripSeparator3, Me.MW_MNU_Items_Hide, Me.MW_MNU_Items_Show, Me.OrderSeparator, Me.MW_MNU_Tabs_Reverse, Me.MW_MNU_Tabs_Mark, Me.ToolStripSeparator10, Me.MW_MNU_Anfasen, Me.ToolStripSeparator11, Me.MW_MNU_OBJ_2_DRW, Me.ToolStripSeparator6, Me.MW_MNU_Order})
        Me.MW_MNU_Edit.Name = "MW_MNU_Edit"
        Me.MW_MNU_Edit.Size = New System.Drawing.Size(75, 20)
        Me.MW_MNU_Edit.TipText = "MW_MNU_Edit"
        Me.MW_MNU_Edit.Text = "Bearbeiten"
        '
        'MW_MNU_Copy
        '
        Me.MW_MNU_Copy.CaptionText = "Copy"
        Me.MW_MNU_Copy.Name = "MW_MNU_Copy"
        Me.MW_MNU_Copy.Size = New System.Drawing.Size(214, 22)
        Me.MW_MNU_Copy.TipText = "MW_MNU_Copy"
        Me.MW_MNU_Copy.Text = "Kopieren"
        '
        'MW_MNU_Paste
        '
        Me.MW_MNU_Paste.CaptionText = "Paste"
        Me.MW_MNU_Paste.Name = "MW_MNU_Paste"
        Me.MW_MNU_Paste.Size = New System.Drawing.Size(214, 22)
        Me.MW_MNU_Paste.TipText = "MW_MNU_Paste"
        Me.MW_MNU_Paste.Text = "Einfügen"
        '
        'ToolStripSeparator5
        '
        Me.ToolStripSeparator5.Name = "ToolStripSeparator5"
        Me.ToolStripSeparator5.Size = New System.Drawing.Size(211, 6)
        '
        'MW_MNU_Delete
        '
        Me.MW_MNU_Delete.CaptionText = "Delete"
        Me.MW_MNU_Delete.Name = "MW_MNU_Delete"
        Me.MW_MNU_Delete.ShortcutKeyDisplayString = ""
        Me.MW_MNU_Delete.Size = New System.Drawing.Size(214, 22)
        Me.MW_MNU_Delete.TipText = "MW_MNU_Delete"
        Me.MW_MNU_Delete.Text = "Löschen"
        '
        'GroupSeparator
        '
        Me.GroupSeparator.Name = "mnu_sb1"
        Me.GroupSeparator.Size = New System.Drawing.Size(211, 6)
        '
        'MW_MNU_Group
        '
        Me.MW_MNU_Group.CaptionText = "Group"
        Me.MW_MNU_Group.Name = "MW_MNU_Group"
        Me.MW_MNU_Group.Size = New System.Drawing.Size(214, 22)
        Me.MW_MNU_Group.TipText = "MW_MNU_Group"
        Me.MW_MNU_Group.Text = "Gruppieren"
        '
        'MW_MNU_Ungroup
        '
        Me.MW_MNU_Ungroup.CaptionText = "Ungroup"
        Me.MW_MNU_Ungroup.Name = "MW_MNU_Ungroup"
        Me.MW_MNU_Ungroup.Size = New System.Drawing.Size(214, 22)
        Me.MW_MNU_Ungroup.TipText = "MW_MNU_Ungroup"
        Me.MW_MNU_Ungroup.Text = "Gruppierung auflösen"
        '
        'ToolStripSeparator3
        '
        Me.ToolStripSeparator3.Name = "ToolStripSeparator3"
        Me.ToolStripSeparator3.Size = New System.Drawing.Size(211, 6)
        '
        'MW_MNU_Items_Hide
        '
        Me.MW_MNU_Items_Hide.CaptionText = "Hide"
        Me.MW_MNU_Items_Hide.Name = "MW_MNU_Items_Hide"
        Me.MW_MNU_Items_Hide.Size = New System.Drawing.Size(214, 22)
        Me.MW_MNU_Items_Hide.TipText = "MW_MNU_Items_Hide"
        Me.MW_MNU_Items_Hide.Text = "Ausblenden"
        '
        'MW_MNU_Items_Show
        '
        Me.MW_MNU_Items_Show.CaptionText = "Show"
        Me.MW_MNU_Items_Show.Name = "MW_MNU_Items_Show"
        Me.MW_MNU_Items_Show.Size = New System.Drawing.Size(214, 22)
        Me.MW_MNU_Items_Show.TipText = "MW_MNU_Items_Show"
        Me.MW_MNU_Items_Show.Text = "Alle einblenden"
        '
        'OrderSeparator
        '
        Me.OrderSeparator.Name = "mnu_sb2"
        Me.OrderSeparator.Size = New System.Drawing.Size(211, 6)
        '
        'MW_MNU_Tabs_Reverse
        '
        Me.MW_MNU_Tabs_Reverse.CaptionText = "Tab Reverse"
        Me.MW_MNU_Tabs_Reverse.Name = "MW_MNU_Tabs_Reverse"
        Me.MW_MNU_Tabs_Reverse.Size = New System.Drawing.Size(214, 22)
        Me.MW_MNU_Tabs_Reverse.TipText = "MW_MNU_Tabs_Reverse"
        Me.MW_MNU_Tabs_Reverse.Text = "Anbindung umdrehen"
        '
        'MW_MNU_Tabs_Mark
        '
        Me.MW_MNU_Tabs_Mark.CaptionText = ""
        Me.MW_MNU_Tabs_Mark.Name = "MW_MNU_Tabs_Mark"
        Me.MW_MNU_Tabs_Mark.Size = New System.Drawing.Size(214, 22)
        Me.MW_MNU_Tabs_Mark.TipText = "MW_MNU_Tabs_Mark"
        Me.MW_MNU_Tabs_Mark.Text = "Anbindungen markieren"
        '
        'ToolStripSeparator10
        '
        Me.ToolStripSeparator10.Name = "ToolStripSeparator10"
        Me.ToolStripSeparator10.Size = New System.Drawing.Size(211, 6)
        '
        'MW_MNU_Anfasen
        '
        Me.MW_MNU_Anfasen.CaptionText = ""
        Me.MW_MNU_Anfasen.Name = "MW_MNU_Anfasen"
        Me.MW_MNU_Anfasen.Size = New System.Drawing.Size(214, 22)
        Me.MW_MNU_Anfasen.TipText = "MW_MNU_Anfasen"
        Me.MW_MNU_Anfasen.Text = "Anfasen"
        '
        'ToolStripSeparator11
        '
        Me.ToolStripSeparator11.Name = "ToolStripSeparator11"
        Me.ToolStripSeparator11.Size = New System.Drawing.Size(211, 6)
        '
        'MW_MNU_OBJ_2_DRW
        '
        Me.MW_MNU_OBJ_2_DRW.CaptionText = ""
        Me.MW_MNU_OBJ_2_DRW.Name = "MW_MNU_OBJ_2_DRW"
        Me.MW_MNU_OBJ_2_DRW.Size = New System.Drawing.Size(214, 22)
        Me.MW_MNU_OBJ_2_DRW.TipText = "MW_MNU_OBJ_2_DRW"
        Me.MW_MNU_OBJ_2_DRW.Text = "Fräsbahn zu Zeichnung"
        '
        'ToolStripSeparator6
        '
        Me.ToolStripSeparator6.Name = "ToolStripSeparator6"
        Me.ToolStripSeparator6.Size = New System.Drawing.Size(211, 6)
        '
        'MW_MNU_Order
        '
        Me.MW_MNU_Order.CaptionText = "Order"
        Me.MW_MNU_Order.Name = "MW_MNU_Order"
        Me.MW_MNU_Order.Size = New System.Drawing.Size(214, 22)
        Me.MW_MNU_Order.TipText = "MW_MNU_Order"
        Me.MW_MNU_Order.Text = "Fräsreihenfolge bearbeiten"
        '
        'MW_MNU_View
        '
        Me.MW_MNU_View.CaptionText = ""
        Me.MW_MNU_View.DropDownItems.AddRange(New System.Windows.Forms.ToolStripItem() {Me.MW_MNU_Zoom_In, Me.MW_MNU_Zoom_Out, Me.MW_MNU_Layers, Me.MW_MNU_Controller})
        Me.MW_MNU_View.Name = "MW_MNU_View"
        Me.MW_MNU_View.Size = New System.Drawing.Size(59, 20)
        Me.MW_MNU_View.TipText = "MW_MNU_View"
        Me.MW_MNU_View.Text = "Ansicht"
        '
        'MW_MNU_Zoom_In
        '
        Me.MW_MNU_Zoom_In.CaptionText = ""
        Me.MW_MNU_Zoom_In.Name = "MW_MNU_Zoom_In"
        Me.MW_MNU_Zoom_In.Size = New System.Drawing.Size(156, 22)
        Me.MW_MNU_Zoom_In.TipText = "MW_MNU_Zoom_In"
        Me.MW_MNU_Zoom_In.Text = "View_Inc"
        '
        'MW_MNU_Zoom_Out
        '
        Me.MW_MNU_Zoom_Out.CaptionText = ""
        Me.MW_MNU_Zoom_Out.Name = "MW_MNU_Zoom_Out"
        Me.MW_MNU_Zoom_Out.Size = New System.Drawing.Size(156, 22)
        Me.MW_MNU_Zoom_Out.TipText = "MW_MNU_Zoom_Out"
        Me.MW_MNU_Zoom_Out.Text = "View_Dec"
        '
        'MW_MNU_Layers
        '
        Me.MW_MNU_Layers.CaptionText = ""
        Me.MW_MNU_Layers.Name = "MW_MNU_Layers"
        Me.MW_MNU_Layers.Size = New System.Drawing.Size(156, 22)
        Me.MW_MNU_Layers.TipText = "MW_MNU_Layers"
        Me.MW_MNU_Layers.Text = "Layerliste"
        '
        'MW_MNU_Controller
        '
        Me.MW_MNU_Controller.CaptionText = ""
        Me.MW_MNU_Controller.Name = "MW_MNU_Controller"
        Me.MW_MNU_Controller.Size = New System.Drawing.Size(156, 22)
        Me.MW_MNU_Controller.TipText = "MW_MNU_Controller"
        Me.MW_MNU_Controller.Text = "CNC Steuerung"
        '
        'MW_MNU_Auto
        '
        Me.MW_MNU_Auto.CaptionText = ""
        Me.MW_MNU_Auto.DropDownItems.AddRange(New System.Windows.Forms.ToolStripItem() {Me.MW_MNU_Auto_Objects, Me.MW_MNU_Auto_Tabs, Me.MW_MNU_Auto_Overcut, Me.MW_MNU_Auto_RO, Me.MW_MNU_Dowel, Me.MW_MNU_Gehrung, Me.MW_MNU_Auto_Separator1, Me.MW_MNU_Template_Open, Me.MW_MNU_Template_Save})
        Me.MW_MNU_Auto.Name = "MW_MNU_Auto"
        Me.MW_MNU_Auto.Size = New System.Drawing.Size(156, 20)
        Me.MW_MNU_Auto.TipText = "MW_MNU_Auto"
        Me.MW_MNU_Auto.Text = "Automatische Funktionen"
        '
        'MW_MNU_Auto_Objects
        '
        Me.MW_MNU_Auto_Objects.CaptionText = ""
        Me.MW_MNU_Auto_Objects.Name = "MW_MNU_Auto_Objects"
        Me.MW_MNU_Auto_Objects.Size = New System.Drawing.Size(198, 22)
        Me.MW_MNU_Auto_Objects.TipText = "MW_MNU_Auto_Objects"
        Me.MW_MNU_Auto_Objects.Text = "Fräsbahnen erzeugen"
        '
        'MW_MNU_Auto_Tabs
        '
        Me.MW_MNU_Auto_Tabs.CaptionText = ""
        Me.MW_MNU_Auto_Tabs.Name = "MW_MNU_Auto_Tabs"
        Me.MW_MNU_Auto_Tabs.Size = New System.Drawing.Size(198, 22)
        Me.MW_MNU_Auto_Tabs.TipText = "MW_MNU_Auto_Tabs"
        Me.MW_MNU_Auto_Tabs.Text = "Anbindungen erzeugen"
        '
        'MW_MNU_Auto_Overcut
        '
        Me.MW_MNU_Auto_Overcut.CaptionText = ""
        Me.MW_MNU_Auto_Overcut.Name = "MW_MNU_Auto_Overcut"
        Me.MW_MNU_Auto_Overcut.Size = New System.Drawing.Size(198, 22)
        Me.MW_MNU_Auto_Overcut.TipText = "MW_MNU_Auto_Overcut"
        Me.MW_MNU_Auto_Overcut.Text = "Freifräsungen erzeugen"
        '
        'MW_MNU_Auto_RO
        '
        Me.MW_MNU_Auto_RO.CaptionText = ""
        Me.MW_MNU_Auto_RO.Name = "MW_MNU_Auto_RO"
        Me.MW_MNU_Auto_RO.Size = New System.Drawing.Size(198, 22)
        Me.MW_MNU_Auto_RO.TipText = "MW_MNU_Auto_RO"
        Me.MW_MNU_Auto_RO.Text = "Rotationskörper"
        '
        'MW_MNU_Dowel
        '
        Me.MW_MNU_Dowel.CaptionText = ""
        Me.MW_MNU_Dowel.Name = "MW_MNU_Dowel"
        Me.MW_MNU_Dowel.Size = New System.Drawing.Size(198, 22)
        Me.MW_MNU_Dowel.TipText = "MW_MNU_Dowel"
        Me.MW_MNU_Dowel.Text = "Flachduebel"
        '
        'MW_MNU_Gehrung
        '
        Me.MW_MNU_Gehrung.CaptionText = ""
        Me.MW_MNU_Gehrung.Name = "MW_MNU_Gehrung"
        Me.MW_MNU_Gehrung.Size = New System.Drawing.Size(198, 22)
        Me.MW_MNU_Gehrung.TipText = "MW_MNU_Gehrung"
        Me.MW_MNU_Gehrung.Text = "Gehrung"
        '
        'MW_MNU_Auto_Separator1
        '
        Me.MW_MNU_Auto_Separator1.Name = "MW_MNU_Auto_Separator1"
        Me.MW_MNU_Auto_Separator1.Size = New System.Drawing.Size(195, 6)
        '
        'MW_MNU_Template_Open
        '
        Me.MW_MNU_Template_Open.CaptionText = ""
        Me.MW_MNU_Template_Open.Name = "MW_MNU_Template_Open"
        Me.MW_MNU_Template_Open.Size = New System.Drawing.Size(198, 22)
        Me.MW_MNU_Template_Open.TipText = "MW_MNU_Template_Open"
        Me.MW_MNU_Template_Open.Text = "Vorlage öffnen"
        '
        'MW_MNU_Template_Save
        '
        Me.MW_MNU_Template_Save.CaptionText = ""
        Me.MW_MNU_Template_Save.Name = "MW_MNU_Template_Save"
        Me.MW_MNU_Template_Save.Size = New System.Drawing.Size(198, 22)
        Me.MW_MNU_Template_Save.TipText = "MW_MNU_Template_Save"
        Me.MW_MNU_Template_Save.Text = "Vorlage speichern"
        '
        'MW_MNU_Tools
        '
        Me.MW_MNU_Tools.CaptionText = ""
        Me.MW_MNU_Tools.DropDownItems.AddRange(New System.Windows.Forms.ToolStripItem() {Me.MW_MNU_Tools_Open, Me.MW_MNU_Tools_Add, Me.MW_MNU_Tools_Save, Me.MW_MNU_Tools_View, Me.MW_MNU_Tools_Setup, Me.ToolStripSeparator2, Me.MW_MNU_Tools_Import, Me.MW_MNU_Tools_Export, Me.ToolStripSeparator7, Me.MW_MNU_Tools_Def_Open, Me.MW_MNU_Tools_Def_Save})
        Me.MW_MNU_Tools.Name = "MW_MNU_Tools"
        Me.MW_MNU_Tools.Size = New System.Drawing.Size(92, 20)
        Me.MW_MNU_Tools.TipText = "MW_MNU_Tools"
        Me.MW_MNU_Tools.Text = "Werkzeugliste"
        '
        'MW_MNU_Tools_Open
        '
        Me.MW_MNU_Tools_Open.CaptionText = ""
        Me.MW_MNU_Tools_Open.Name = "MW_MNU_Tools_Open"
        Me.MW_MNU_Tools_Open.Size = New System.Drawing.Size(180, 22)
        Me.MW_MNU_Tools_Open.TipText = "MW_MNU_Tools_Open"
        Me.MW_MNU_Tools_Open.Text = "Öffnen"
        '
        'MW_MNU_Tools_Add
        '
        Me.MW_MNU_Tools_Add.CaptionText = ""
        Me.MW_MNU_Tools_Add.Name = "MW_MNU_Tools_Add"
        Me.MW_MNU_Tools_Add.Size = New System.Drawing.Size(180, 22)
        Me.MW_MNU_Tools_Add.TipText = "MW_MNU_Tools_Add"
        Me.MW_MNU_Tools_Add.Text = "Hinzufügen"
        '
        'MW_MNU_Tools_Save
        '
        Me.MW_MNU_Tools_Save.CaptionText = ""
        Me.MW_MNU_Tools_Save.Name = "MW_MNU_Tools_Save"
        Me.MW_MNU_Tools_Save.Size = New System.Drawing.Size(180, 22)
        Me.MW_MNU_Tools_Save.TipText = "MW_MNU_Tools_Save"
        Me.MW_MNU_Tools_Save.Text = "Speichern"
        '
        'MW_MNU_Tools_View
        '
        Me.MW_MNU_Tools_View.CaptionText = ""
        Me.MW_MNU_Tools_View.Name = "MW_MNU_Tools_View"
        Me.MW_MNU_Tools_View.Size = New System.Drawing.Size(180, 22)
        Me.MW_MNU_Tools_View.TipText = "MW_MNU_Tools_View"
        Me.MW_MNU_Tools_View.Text = "Ansicht"
        '
        'MW_MNU_Tools_Setup
        '
        Me.MW_MNU_Tools_Setup.CaptionText = ""
        Me.MW_MNU_Tools_Setup.Name = "MW_MNU_Tools_Setup"
        Me.MW_MNU_Tools_Setup.Size = New System.Drawing.Size(180, 22)
        Me.MW_MNU_Tools_Setup.TipText = "MW_MNU_Tools_Setup"
        Me.MW_MNU_Tools_Setup.Text = "Einstellungen"
        '
        'ToolStripSeparator2
        '
        Me.ToolStripSeparator2.Name = "ToolStripSeparator2"
        Me.ToolStripSeparator2.Size = New System.Drawing.Size(177, 6)
        '
        'MW_MNU_Tools_Import
        '
        Me.MW_MNU_Tools_Import.CaptionText = ""
        Me.MW_MNU_Tools_Import.Name = "MW_MNU_Tools_Import"
        Me.MW_MNU_Tools_Import.Size = New System.Drawing.Size(180, 22)
        Me.MW_MNU_Tools_Import.TipText = "MW_MNU_Tools_Import"
        Me.MW_MNU_Tools_Import.Text = "Import"
        '
        'MW_MNU_Tools_Export
        '
        Me.MW_MNU_Tools_Export.CaptionText = ""
        Me.MW_MNU_Tools_Export.Name = "MW_MNU_Tools_Export"
        Me.MW_MNU_Tools_Export.Size = New System.Drawing.Size(180, 22)
        Me.MW_MNU_Tools_Export.TipText = "MW_MNU_Tools_Export"
        Me.MW_MNU_Tools_Export.Text = "Export"
        '
        'ToolStripSeparator7
        '
        Me.ToolStripSeparator7.Name = "ToolStripSeparator7"
        Me.ToolStripSeparator7.Size = New System.Drawing.Size(177, 6)
        '
        'MW_MNU_Tools_Def_Open
        '
        Me.MW_MNU_Tools_Def_Open.CaptionText = ""
        Me.MW_MNU_Tools_Def_Open.Name = "MW_MNU_Tools_Def_Open"
        Me.MW_MNU_Tools_Def_Open.Size = New System.Drawing.Size(180, 22)
        Me.MW_MNU_Tools_Def_Open.TipText = "MW_MNU_Tools_Def_Open"
        Me.MW_MNU_Tools_Def_Open.Text = "STD Open"
        '
        'MW_MNU_Tools_Def_Save
        '
        Me.MW_MNU_Tools_Def_Save.CaptionText = ""
        Me.MW_MNU_Tools_Def_Save.Name = "MW_MNU_Tools_Def_Save"
        Me.MW_MNU_Tools_Def_Save.Size = New System.Drawing.Size(180, 22)
        Me.MW_MNU_Tools_Def_Save.TipText = "MW_MNU_Tools_Def_Save"
        Me.MW_MNU_Tools_Def_Save.Text = "STD Save"
        '
        'MW_MNU_Setup
        '
        Me.MW_MNU_Setup.CaptionText = ""
        Me.MW_MNU_Setup.DropDownItems.AddRange(New System.Windows.Forms.ToolStripItem() {Me.MW_MNU_Basic_Setup, Me.MW_MNU_PP_Setup, Me.MW_MNU_CNC_Setup, Me.MW_MNU_Tools_Setup2, Me.ToolStripSeparator9, Me.MW_MNU_Translate, Me.ToolStripSeparator8, Me.MW_MNU_Setup_Save, Me.MW_MNU_Setup_Restore, Me.ToolStripSeparator13, Me.MW_MNU_Setup_Preset})
        Me.MW_MNU_Setup.Name = "MW_MNU_Setup"
        Me.MW_MNU_Setup.Size = New System.Drawing.Size(49, 20)
        Me.MW_MNU_Setup.TipText = "MW_MNU_Setup"
        Me.MW_MNU_Setup.Text = "Setup"
        '
        'MW_MNU_Basic_Setup
        '
        Me.MW_MNU_Basic_Setup.CaptionText = ""
        Me.MW_MNU_Basic_Setup.Name = "MW_MNU_Basic_Setup"
        Me.MW_MNU_Basic_Setup.Size = New System.Drawing.Size(208, 22)
        Me.MW_MNU_Basic_Setup.TipText = "MW_MNU_Basic_Setup"
        Me.MW_MNU_Basic_Setup.Text = "Grundeinstellungen"
        '
        'MW_MNU_PP_Setup
        '
        Me.MW_MNU_PP_Setup.CaptionText = ""
        Me.MW_MNU_PP_Setup.Name = "MW_MNU_PP_Setup"
        Me.MW_MNU_PP_Setup.Size = New System.Drawing.Size(208, 22)
        Me.MW_MNU_PP_Setup.TipText = "MW_MNU_PP_Setup"
        Me.MW_MNU_PP_Setup.Text = "CNC Programme"
        '
        'MW_MNU_CNC_Setup
        '
        Me.MW_MNU_CNC_Setup.CaptionText = ""
        Me.MW_MNU_CNC_Setup.Name = "MW_MNU_CNC_Setup"
        Me.MW_MNU_CNC_Setup.Size = New System.Drawing.Size(208, 22)
        Me.MW_MNU_CNC_Setup.TipText = "MW_MNU_CNC_Setup"
        Me.MW_MNU_CNC_Setup.Text = "CNC Controller"
        '
        'MW_MNU_Tools_Setup2
        '
        Me.MW_MNU_Tools_Setup2.CaptionText = ""
        Me.MW_MNU_Tools_Setup2.Name = "MW_MNU_Tools_Setup2"
        Me.MW_MNU_Tools_Setup2.Size = New System.Drawing.Size(208, 22)
        Me.MW_MNU_Tools_Setup2.TipText = "MW_MNU_Tools_Setup2"
        Me.MW_MNU_Tools_Setup2.Text = "Werkzeugliste"
        '
        'ToolStripSeparator9
        '
        Me.ToolStripSeparator9.Name = "ToolStripSeparator9"
        Me.ToolStripSeparator9.Size = New System.Drawing.Size(205, 6)
        '
        'MW_MNU_Translate
        '
        Me.MW_MNU_Translate.CaptionText = ""
        Me.MW_MNU_Translate.Name = "MW_MNU_Translate"
        Me.MW_MNU_Translate.Size = New System.Drawing.Size(208, 22)
        Me.MW_MNU_Translate.TipText = "MW_MNU_Translate"
        Me.MW_MNU_Translate.Text = "ToolStripMenuItem1"
        '
        'ToolStripSeparator8
        '
        Me.ToolStripSeparator8.Name = "ToolStripSeparator8"
        Me.ToolStripSeparator8.Size = New System.Drawing.Size(205, 6)
        '
        'MW_MNU_Setup_Save
        '
        Me.MW_MNU_Setup_Save.CaptionText = ""
        Me.MW_MNU_Setup_Save.Name = "MW_MNU_Setup_Save"
        Me.MW_MNU_Setup_Save.Size = New System.Drawing.Size(208, 22)
        Me.MW_MNU_Setup_Save.TipText = "MW_MNU_Setup_Save"
        Me.MW_MNU_Setup_Save.Text = "MW_MNU_Setup_Save"
        '
        'MW_MNU_Setup_Restore
        '
        Me.MW_MNU_Setup_Restore.CaptionText = ""
        Me.MW_MNU_Setup_Restore.Name = "MW_MNU_Setup_Restore"
        Me.MW_MNU_Setup_Restore.Size = New System.Drawing.Size(208, 22)
        Me.MW_MNU_Setup_Restore.TipText = "MW_MNU_Setup_Restore"
        Me.MW_MNU_Setup_Restore.Text = "MW_MNU_Setup_Restore"
        '
        'ToolStripSeparator13
        '
        Me.ToolStripSeparator13.Name = "ToolStripSeparator13"
        Me.ToolStripSeparator13.Size = New System.Drawing.Size(205, 6)
        '
        'MW_MNU_Setup_Preset
        '
        Me.MW_MNU_Setup_Preset.CaptionText = ""
        Me.MW_MNU_Setup_Preset.Name = "MW_MNU_Setup_Preset"
        Me.MW_MNU_Setup_Preset.Size = New System.Drawing.Size(208, 22)
        Me.MW_MNU_Setup_Preset.TipText = "MW_MNU_Setup_Preset"
        Me.MW_MNU_Setup_Preset.Text = "Create Preset"
        '
        'MW_MNU_Licenses
        '
        Me.MW_MNU_Licenses.CaptionText = ""
        Me.MW_MNU_Licenses.Name = "MW_MNU_Licenses"
        Me.MW_MNU_Licenses.Size = New System.Drawing.Size(110, 20)
        Me.MW_MNU_Licenses.TipText = "MW_MNU_Licenses"
        Me.MW_MNU_Licenses.Text = "Lizenzverwaltung"
        '
        'MW_MNU_Help
        '
        Me.MW_MNU_Help.CaptionText = ""
        Me.MW_MNU_Help.Name = "MW_MNU_Help"
        Me.MW_MNU_Help.Size = New System.Drawing.Size(44, 20)
        Me.MW_MNU_Help.TipText = "MW_MNU_Help"
        Me.MW_MNU_Help.Text = "Hilfe"
        '
        'MW_Anzeige
        '
        Me.MW_Anzeige.BackColor = System.Drawing.Color.White
        Me.MW_Anzeige.BackgroundImageLayout = System.Windows.Forms.ImageLayout.Center
        Me.MW_Anzeige.ImageLocation = ""
        Me.MW_Anzeige.Location = New System.Drawing.Point(920, 90)
        Me.MW_Anzeige.Margin = New System.Windows.Forms.Padding(0)
        Me.MW_Anzeige.Name = "MW_Anzeige"
        Me.MW_Anzeige.Size = New System.Drawing.Size(200, 150)
        Me.MW_Anzeige.TabIndex = 0
        Me.MW_Anzeige.TabStop = False
        Me.MW_Anzeige.Visible = False
        '
        'MW_BTN_SM_FILE
        '
        Me.MW_BTN_SM_FILE.PictureSpec = "SM_FILE"
        Me.MW_BTN_SM_FILE.Align = Calleza.Alignment2.Center2
        Me.MW_BTN_SM_FILE.BackColor = System.Drawing.Color.LightGray
        Me.MW_BTN_SM_FILE.ControlText = "FILE"
        Me.MW_BTN_SM_FILE.Font = New System.Drawing.Font("Segoe UI", 12.0!, System.Drawing.FontStyle.Regular, System.Drawing.GraphicsUnit.Pixel)
        Me.MW_BTN_SM_FILE.Location = New System.Drawing.Point(220, 400)
        Me.MW_BTN_SM_FILE.LayoutName = "GRP=LO"
        Me.MW_BTN_SM_FILE.Name = "MW_BTN_SM_FILE"
        Me.MW_BTN_SM_FILE.Size = New System.Drawing.Size(40, 40)
        Me.MW_BTN_SM_FILE.ToolTipText = "MW_BTN_SM_FILE"
        Me.MW_BTN_SM_FILE.DefaultSize = New System.Drawing.Size(40, 40)
        Me.MW_BTN_SM_FILE.TabIndex = 18
        Me.MW_BTN_SM_FILE.TabStop = False
        Me.MW_BTN_SM_FILE.Tag = ""
        Me.MW_BTN_SM_FILE.Visible = False
        '
        'MW_BTN_SM_LAYER
        '
        Me.MW_BTN_SM_LAYER.PictureSpec = "SM_LAYER"
        Me.MW_BTN_SM_LAYER.Align = Calleza.Alignment2.Center2
        Me.MW_BTN_SM_LAYER.BackColor = System.Drawing.Color.LightGray
        Me.MW_BTN_SM_LAYER.ControlText = "lAYER"
        Me.MW_BTN_SM_LAYER.Font = New System.Drawing.Font("Segoe UI", 12.0!, System.Drawing.FontStyle.Regular, System.Drawing.GraphicsUnit.Pixel)
        Me.MW_BTN_SM_LAYER.Location = New System.Drawing.Point(220, 360)
        Me.MW_BTN_SM_LAYER.LayoutName = "GRP=LO"
        Me.MW_BTN_SM_LAYER.Name = "MW_BTN_SM_LAYER"
        Me.MW_BTN_SM_LAYER.Size = New System.Drawing.Size(40, 40)
        Me.MW_BTN_SM_LAYER.ToolTipText = "MW_BTN_SM_LAYER"
        Me.MW_BTN_SM_LAYER.DefaultSize = New System.Drawing.Size(40, 40)
        Me.MW_BTN_SM_LAYER.TabIndex = 17
        Me.MW_BTN_SM_LAYER.TabStop = False
        Me.MW_BTN_SM_LAYER.Tag = ""
        Me.MW_BTN_SM_LAYER.Visible = False
        '
        'MW_BTN_SM_DRW
        '
        Me.MW_BTN_SM_DRW.PictureSpec = "SM_DRW"
        Me.MW_BTN_SM_DRW.Align = Calleza.Alignment2.Center2
        Me.MW_BTN_SM_DRW.BackColor = System.Drawing.Color.LightGray
        Me.MW_BTN_SM_DRW.ControlText = "DRW"
        Me.MW_BTN_SM_DRW.Font = New System.Drawing.Font("Segoe UI", 12.0!, System.Drawing.FontStyle.Regular, System.Drawing.GraphicsUnit.Pixel)
        Me.MW_BTN_SM_DRW.Location = New System.Drawing.Point(220, 320)
        Me.MW_BTN_SM_DRW.LayoutName = "GRP=LO"
        Me.MW_BTN_SM_DRW.Name = "MW_BTN_SM_DRW"
        Me.MW_BTN_SM_DRW.Size = New System.Drawing.Size(40, 40)
        Me.MW_BTN_SM_DRW.ToolTipText = "MW_BTN_SM_DRW"
        Me.MW_BTN_SM_DRW.DefaultSize = New System.Drawing.Size(40, 40)
        Me.MW_BTN_SM_DRW.TabIndex = 16
        Me.MW_BTN_SM_DRW.TabStop = False
        Me.MW_BTN_SM_DRW.Tag = ""
        Me.MW_BTN_SM_DRW.Visible = False
        '
        'MW_BTN_SM_OBJ
        '
        Me.MW_BTN_SM_OBJ.PictureSpec = "SM_OBJ"
        Me.MW_BTN_SM_OBJ.Align = Calleza.Alignment2.Center2
        Me.MW_BTN_SM_OBJ.BackColor = System.Drawing.Color.LightGray
        Me.MW_BTN_SM_OBJ.ControlText = "OBJ"
        Me.MW_BTN_SM_OBJ.Font = New System.Drawing.Font("Segoe UI", 12.0!, System.Drawing.FontStyle.Regular, System.Drawing.GraphicsUnit.Pixel)
        Me.MW_BTN_SM_OBJ.Location = New System.Drawing.Point(220, 280)
        Me.MW_BTN_SM_OBJ.LayoutName = "GRP=LO"
        Me.MW_BTN_SM_OBJ.Name = "MW_BTN_SM_OBJ"
        Me.MW_BTN_SM_OBJ.Size = New System.Drawing.Size(40, 40)
        Me.MW_BTN_SM_OBJ.ToolTipText = "MW_BTN_SM_OBJ"
        Me.MW_BTN_SM_OBJ.DefaultSize = New System.Drawing.Size(40, 40)
        Me.MW_BTN_SM_OBJ.TabIndex = 15
        Me.MW_BTN_SM_OBJ.TabStop = False
        Me.MW_BTN_SM_OBJ.Tag = ""
        Me.MW_BTN_SM_OBJ.Visible = False
        '
        'MW_LST_Tools
        '
        Me.MW_LST_Tools.BackColor = System.Drawing.Color.White
        Me.MW_LST_Tools.Location = New System.Drawing.Point(920, 40)
        Me.MW_LST_Tools.Layout = ""
        Me.MW_LST_Tools.Name = "MW_LST_Tools"
        Me.MW_LST_Tools.Size = New System.Drawing.Size(200, 50)
        Me.MW_LST_Tools.TabIndex = 0
        Me.MW_LST_Tools.Visible = False
        '
        'MW_LBL_Parametersatz
        '
        Me.MW_LBL_Parametersatz.BackColor = System.Drawing.Color.LightGray
        Me.MW_LBL_Parametersatz.ControlText = ""
        Me.MW_LBL_Parametersatz.Font = New System.Drawing.Font("Segoe UI", 12.0!, System.Drawing.FontStyle.Regular, System.Drawing.GraphicsUnit.Pixel)
        Me.MW_LBL_Parametersatz.ForeColor = System.Drawing.Color.Black
        Me.MW_LBL_Parametersatz.Location = New System.Drawing.Point(280, 40)
        Me.MW_LBL_Parametersatz.LayoutName = ""
        Me.MW_LBL_Parametersatz.Name = "MW_LBL_Parametersatz"
        Me.MW_LBL_Parametersatz.Size = New System.Drawing.Size(50, 20)
        Me.MW_LBL_Parametersatz.ToolTipText = "MW_LST_Parametersatz"
        Me.MW_LBL_Parametersatz.DefaultSize = New System.Drawing.Size(50, 20)
        Me.MW_LBL_Parametersatz.TabIndex = 10
        Me.MW_LBL_Parametersatz.Tag = ""
        Me.MW_LBL_Parametersatz.Text = "Parametersatz:"
        Me.MW_LBL_Parametersatz.TextAlign = System.Drawing.ContentAlignment.TopRight
        Me.MW_LBL_Parametersatz.Visible = False
        '
        'MW_LST_Parametersatz
        '
        Me.MW_LST_Parametersatz.BackColor = System.Drawing.Color.LightGray
        Me.MW_LST_Parametersatz.ControlText = ""
        Me.MW_LST_Parametersatz.Font = New System.Drawing.Font("Segoe UI", 12.0!, System.Drawing.FontStyle.Regular, System.Drawing.GraphicsUnit.Pixel)
        Me.MW_LST_Parametersatz.ForeColor = System.Drawing.Color.Black
        Me.MW_LST_Parametersatz.Items = ""
        Me.MW_LST_Parametersatz.Location = New System.Drawing.Point(330, 40)
        Me.MW_LST_Parametersatz.LayoutName = "ALIGN=L;FWD"
        Me.MW_LST_Parametersatz.Name = "MW_LST_Parametersatz"
        Me.MW_LST_Parametersatz.Size = New System.Drawing.Size(100, 20)
        Me.MW_LST_Parametersatz.ToolTipText = "MW_LST_Parametersatz"
        Me.MW_LST_Parametersatz.DefaultSize = New System.Drawing.Size(100, 20)
        Me.MW_LST_Parametersatz.TabIndex = 0
        Me.MW_LST_Parametersatz.TabStop = False
        Me.MW_LST_Parametersatz.Tag = ""
        Me.MW_LST_Parametersatz.DropType = Calleza.DataDialogType.Paramset
        Me.MW_LST_Parametersatz.Visible = False
        '
        'MW_PNL_NP
        '
        Me.MW_PNL_NP.BackColor = System.Drawing.Color.LightGray
        Me.MW_PNL_NP.Controls.Add(Me.MW_BTN_NP_Center)
        Me.MW_PNL_NP.Controls.Add(Me.MW_LBL_NP_Margin)
        Me.MW_PNL_NP.Controls.Add(Me.MW_UD_NP_Margin)
        Me.MW_PNL_NP.Location = New System.Drawing.Point(280, 365)
        Me.MW_PNL_NP.LayoutName = "GRP=LO"
        Me.MW_PNL_NP.Name = "MW_PNL_NP"
        Me.MW_PNL_NP.Size = New System.Drawing.Size(131, 51)
        Me.MW_PNL_NP.TabIndex = 14
        Me.MW_PNL_NP.Visible = False
        '
        'MW_BTN_NP_Center
        '
        Me.MW_BTN_NP_Center.PictureSpec = ""
        Me.MW_BTN_NP_Center.Align = Calleza.Alignment2.Center2
        Me.MW_BTN_NP_Center.BackColor = System.Drawing.Color.LightGray
        Me.MW_BTN_NP_Center.ControlText = ""
        Me.MW_BTN_NP_Center.Font = New System.Drawing.Font("Segoe UI", 12.0!, System.Drawing.FontStyle.Regular, System.Drawing.GraphicsUnit.Pixel)
        Me.MW_BTN_NP_Center.Location = New System.Drawing.Point(0, 20)
        Me.MW_BTN_NP_Center.LayoutName = "X=1;Y=2;L=2"
        Me.MW_BTN_NP_Center.Name = "MW_BTN_NP_Center"
        Me.MW_BTN_NP_Center.Size = New System.Drawing.Size(50, 30)
        Me.MW_BTN_NP_Center.ToolTipText = "MW_BTN_NP_Center"
        Me.MW_BTN_NP_Center.DefaultSize = New System.Drawing.Size(50, 30)
        Me.MW_BTN_NP_Center.TabIndex = 4
        Me.MW_BTN_NP_Center.TabStop = False
        Me.MW_BTN_NP_Center.Tag = ""
        '
        'MW_LBL_NP_Margin
        '
        Me.MW_LBL_NP_Margin.ControlText = ""
        Me.MW_LBL_NP_Margin.Font = New System.Drawing.Font("Segoe UI", 12.0!, System.Drawing.FontStyle.Regular, System.Drawing.GraphicsUnit.Pixel)
        Me.MW_LBL_NP_Margin.ForeColor = System.Drawing.Color.Black
        Me.MW_LBL_NP_Margin.Location = New System.Drawing.Point(0, 0)
        Me.MW_LBL_NP_Margin.LayoutName = "X=1;Y=1"
        Me.MW_LBL_NP_Margin.Name = "MW_LBL_NP_Margin"
        Me.MW_LBL_NP_Margin.Size = New System.Drawing.Size(50, 20)
        Me.MW_LBL_NP_Margin.ToolTipText = "MW_UD_NP_Margin"
        Me.MW_LBL_NP_Margin.DefaultSize = New System.Drawing.Size(50, 20)
        Me.MW_LBL_NP_Margin.TabIndex = 3
        Me.MW_LBL_NP_Margin.Tag = ""
        Me.MW_LBL_NP_Margin.Text = "Rand:"
        Me.MW_LBL_NP_Margin.TextAlign = System.Drawing.ContentAlignment.TopRight
        '
        'MW_UD_NP_Margin
        '
        Me.MW_UD_NP_Margin.Auto = True
        Me.MW_UD_NP_Margin.BackColor = System.Drawing.Color.LightGray
        Me.MW_UD_NP_Margin.ControlText = ""
        Me.MW_UD_NP_Margin.Custom_Format = ""
        Me.MW_UD_NP_Margin.Def = 0.0R
        Me.MW_UD_NP_Margin.Font = New System.Drawing.Font("Segoe UI", 13.0!, System.Drawing.FontStyle.Bold, System.Drawing.GraphicsUnit.Pixel)
        Me.MW_UD_NP_Margin.Inc = -1.0R
        Me.MW_UD_NP_Margin.Location = New System.Drawing.Point(50, 0)
        Me.MW_UD_NP_Margin.LayoutName = "X=2;Y=1"
        Me.MW_UD_NP_Margin.Margin = New System.Windows.Forms.Padding(5)
        Me.MW_UD_NP_Margin.Max = 100.0R
        Me.MW_UD_NP_Margin.Min = -100.0R
        Me.MW_UD_NP_Margin.Name = "MW_UD_NP_Margin"
        Me.MW_UD_NP_Margin.OPS = ""
        Me.MW_UD_NP_Margin.Size = New System.Drawing.Size(80, 20)
        Me.MW_UD_NP_Margin.ToolTipText = "MW_UD_NP_Margin"
        Me.MW_UD_NP_Margin.Stellen = -1
        Me.MW_UD_NP_Margin.Steps = False
        Me.MW_UD_NP_Margin.DefaultSize = New System.Drawing.Size(80, 20)
        Me.MW_UD_NP_Margin.TabIndex = 0
        Me.MW_UD_NP_Margin.Tag = ""
        Me.MW_UD_NP_Margin.Unit = Calleza.Unit2.Length
        '
        'MW_PNL_SIM
        '
        Me.MW_PNL_SIM.BackColor = System.Drawing.Color.LightGray
        Me.MW_PNL_SIM.Controls.Add(Me.MW_BTN_SIM_UP)
        Me.MW_PNL_SIM.Controls.Add(Me.MW_BTN_SIM_Play)
        Me.MW_PNL_SIM.Controls.Add(Me.MW_BTN_SIM_Faster)
        Me.MW_PNL_SIM.Controls.Add(Me.MW_BTN_SIM_Slower)
        Me.MW_PNL_SIM.Controls.Add(Me.MW_BTN_SIM_OK)
        Me.MW_PNL_SIM.Controls.Add(Me.MW_BTN_SIM_Rotate)
        Me.MW_PNL_SIM.Controls.Add(Me.MW_BTN_SIM_R)
        Me.MW_PNL_SIM.Controls.Add(Me.MW_BTN_SIM_L)
        Me.MW_PNL_SIM.Controls.Add(Me.MW_BTN_SIM_DN)
        Me.MW_PNL_SIM.Controls.Add(Me.MW_CHK_SIM_G00)
        Me.MW_PNL_SIM.Controls.Add(Me.MW_LST_SIM)
        Me.MW_PNL_SIM.Location = New System.Drawing.Point(430, 40)
        Me.MW_PNL_SIM.LayoutName = "GRP=LO"
        Me.MW_PNL_SIM.Name = "MW_PNL_SIM"
        Me.MW_PNL_SIM.Size = New System.Drawing.Size(230, 270)
        Me.MW_PNL_SIM.TabIndex = 9
        Me.MW_PNL_SIM.Visible = False
        '
        'MW_BTN_SIM_UP
        '
        Me.MW_BTN_SIM_UP.PictureSpec = "img_arrow;90"
        Me.MW_BTN_SIM_UP.Align = Calleza.Alignment2.Center2
        Me.MW_BTN_SIM_UP.BackColor = System.Drawing.Color.LightGray
        Me.MW_BTN_SIM_UP.ControlText = "VC;-22.5;0;0"
        Me.MW_BTN_SIM_UP.Font = New System.Drawing.Font("Segoe UI", 12.0!, System.Drawing.FontStyle.Regular, System.Drawing.GraphicsUnit.Pixel)
        Me.MW_BTN_SIM_UP.Location = New System.Drawing.Point(130, 0)
        Me.MW_BTN_SIM_UP.LayoutName = "X=3;Y=1"
        Me.MW_BTN_SIM_UP.Name = "MW_BTN_SIM_UP"
        Me.MW_BTN_SIM_UP.Size = New System.Drawing.Size(50, 50)
        Me.MW_BTN_SIM_UP.ToolTipText = "MW_BTN_SIM_Rotate"
        Me.MW_BTN_SIM_UP.DefaultSize = New System.Drawing.Size(50, 50)
        Me.MW_BTN_SIM_UP.TabIndex = 0
        Me.MW_BTN_SIM_UP.TabStop = False
        Me.MW_BTN_SIM_UP.Tag = ""
        '
        'MW_BTN_SIM_Play
        '
        Me.MW_BTN_SIM_Play.PictureSpec = "img_play"
        Me.MW_BTN_SIM_Play.Align = Calleza.Alignment2.R
        Me.MW_BTN_SIM_Play.BackColor = System.Drawing.Color.LightGray
        Me.MW_BTN_SIM_Play.ControlText = "Play"
        Me.MW_BTN_SIM_Play.Font = New System.Drawing.Font("Segoe UI", 12.0!, System.Drawing.FontStyle.Regular, System.Drawing.GraphicsUnit.Pixel)
        Me.MW_BTN_SIM_Play.Location = New System.Drawing.Point(130, 150)
        Me.MW_BTN_SIM_Play.LayoutName = "X=3;Y=4"
        Me.MW_BTN_SIM_Play.Name = "MW_BTN_SIM_Play"
        Me.MW_BTN_SIM_Play.Size = New System.Drawing.Size(50, 50)
        Me.MW_BTN_SIM_Play.ToolTipText = "MW_BTN_SIM_Play"
        Me.MW_BTN_SIM_Play.DefaultSize = New System.Drawing.Size(50, 50)
        Me.InitializeComponentPart2()
        Me.InitializeComponentPart3()
        Me.InitializeComponentPart4()
        Me.InitializeComponentPart5()
    End Sub

End Class
End Namespace
