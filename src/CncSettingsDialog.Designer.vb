Namespace Calleza
Partial Class CncSettingsDialog
    Inherits DialogBase

    'Hinweis: Die folgende Prozedur ist für den Windows Form-Designer erforderlich.
    'Das Bearbeiten ist mit dem Windows Form-Designer möglich.  
    'Das Bearbeiten mit dem Code-Editor ist nicht möglich.
    <System.Diagnostics.DebuggerStepThrough()>
    Private Sub InitializeComponent()
        Me.components = New System.ComponentModel.Container()
        Dim resources As System.ComponentModel.ComponentResourceManager = New System.ComponentModel.ComponentResourceManager(GetType(CncSettingsDialog))
        Me.CS_LBL_I_Status = New Calleza.LabelControl()
        Me.CS_LBL_I_Invertieren = New Calleza.LabelControl()
        Me.CS_LBL_I_Funktion = New Calleza.LabelControl()
        Me.CS_LBL_I_Name = New Calleza.LabelControl()
        Me.CS_LBL_PWM_Max = New Calleza.LabelControl()
        Me.CS_LBL_PWM_Min = New Calleza.LabelControl()
        Me.CS_LBL_PWM_Prescaler = New Calleza.LabelControl()
        Me.CS_LBL_Spindle_Delay = New Calleza.LabelControl()
        Me.CS_LBL_Spindle_Max = New Calleza.LabelControl()
        Me.CS_LBL_Spindle_Min = New Calleza.LabelControl()
        Me.CS_LBL_Spindle_Preset = New Calleza.LabelControl()
        Me.CS_CHK_Spindle_F = New Calleza.ImageCheckBox()
        Me.CS_CHK_Spindle_On_Off = New Calleza.ImageCheckBox()
        Me.CS_LST_Spindle_Preset = New Calleza.DropDown2()
        Me.CS_UD_PWM_Min = New Calleza.NumericUpDownControl()
        Me.CS_UD_PWM_Max = New Calleza.NumericUpDownControl()
        Me.CS_LST_PWM_Prescaler = New Calleza.DropDown2()
        Me.CS_CHK_Spindle_Invert = New Calleza.ImageCheckBox()
        Me.CS_UD_Spindle_Min = New Calleza.NumericUpDownControl()
        Me.CS_UD_Spindle_Max = New Calleza.NumericUpDownControl()
        Me.CS_UD_Spindle_Delay = New Calleza.NumericUpDownControl()
        Me.CS_CT_Info = New Calleza.LinkedTextView()
        Me.CS_TAB = New Calleza.TabStrip()
        Me.CS_PNL_Spindle = New Calleza.LayoutPanel()
        Me.CS_LBL_RPM_CAL = New Calleza.LabelControl()
        Me.CS_UD_RPM_CAL = New Calleza.NumericUpDownControl()
        Me.CS_PNL_Inputs = New Calleza.LayoutPanel()
        Me.CS_LBL_I_Nr = New Calleza.LabelControl()
        Me.CS_PNL_Outputs_A = New Calleza.LayoutPanel()
        Me.CS_PNL_Outputs_I = New Calleza.LayoutPanel()
        Me.CS_CHK_O_CNC_Lock = New Calleza.ImageCheckBox()
        Me.CS_CHK_O_Autostop_End = New Calleza.ImageCheckBox()
        Me.CS_CHK_O_Autostop_Pause = New Calleza.ImageCheckBox()
        Me.CS_UD_O_Spindle_Lock = New Calleza.NumericUpDownControl()
        Me.CS_EDT_O_Description = New Calleza.CellEditor()
        Me.CS_CHK_O_Autostart_CNC = New Calleza.ImageCheckBox()
        Me.CS_EDT_O_Hotkey = New Calleza.CellEditor()
        Me.CS_EDT_O_Text = New Calleza.CellEditor()
        Me.CS_CHK_O_Autostart_Calleza = New Calleza.ImageCheckBox()
        Me.CS_BTN_O_Picture = New Calleza.PictureButton()
        Me.CS_EDT_O_Name = New Calleza.CellEditor()
        Me.CS_LBL_O_Spindle_Lock = New Calleza.LabelControl()
        Me.CS_LBL_O_Hotkey = New Calleza.LabelControl()
        Me.CS_LBL_O_Description = New Calleza.LabelControl()
        Me.CS_LBL_O_Text = New Calleza.LabelControl()
        Me.CS_LBL_O_Picture = New Calleza.LabelControl()
        Me.CS_LBL_O_Name = New Calleza.LabelControl()
        Me.CS_TAB_Outputs = New Calleza.TabStrip()
        Me.CS_LBL_OK = New Calleza.LabelControl()
        Me.CS_LED_OK = New Calleza.LedIndicator()
        Me.CS_LBL_EB = New Calleza.LabelControl()
        Me.CS_LBL_EA = New Calleza.LabelControl()
        Me.CS_LED_EB = New Calleza.LedIndicator()
        Me.CS_LED_EA = New Calleza.LedIndicator()
        Me.CS_SLD_Joy_Z = New Calleza._Slider()
        Me.CS_SLD_Joy_Y = New Calleza._Slider()
        Me.CS_SLD_Joy_X = New Calleza._Slider()
        Me.CS_LED_S = New Calleza.LedIndicator()
        Me.CS_SLD_Poti_S = New Calleza._Slider()
        Me.CS_LED_F = New Calleza.LedIndicator()
        Me.CS_SLD_Poti_F = New Calleza._Slider()
        Me.CS_BTN_Joy_Calib = New Calleza.PictureButton()
        Me.CS_LST_ENC_Multiplier = New Calleza.DropDown2()
        Me.CS_LBL_ENC_Multiplier = New Calleza.LabelControl()
        Me.CS_LBL_ENC_Dir_Change = New Calleza.LabelControl()
        Me.CS_CHK_ENC_Dir_Z = New Calleza.ImageCheckBox()
        Me.CS_CHK_ENC_Dir_X = New Calleza.ImageCheckBox()
        Me.CS_CHK_ENC_Dir_Y = New Calleza.ImageCheckBox()
        Me.CS_CHK_Poti_F = New Calleza.ImageCheckBox()
        Me.CS_CHK_Poti_S = New Calleza.ImageCheckBox()
        Me.CS_BTN_Poti_Calib = New Calleza.PictureButton()
        Me.CS_CHK_ENC = New Calleza.ImageCheckBox()
        Me.CS_LBL_Joy_Exp = New Calleza.LabelControl()
        Me.CS_UD_Joy_Exp = New Calleza.NumericUpDownControl()
        Me.CS_LST_Joy_Mode = New Calleza.DropDown2()
        Me.CS_LBL_Joy_Mode = New Calleza.LabelControl()
        Me.CS_LBL_Joy_Sens = New Calleza.LabelControl()
        Me.CS_CHK_Joy = New Calleza.ImageCheckBox()
        Me.CS_UD_Joy_Sens = New Calleza.NumericUpDownControl()
        Me.CS_LBL_Joy_Dir_Change = New Calleza.LabelControl()
        Me.CS_CHK_Joy_Dir_Z = New Calleza.ImageCheckBox()
        Me.CS_CHK_Joy_Dir_X = New Calleza.ImageCheckBox()
        Me.CS_CHK_Joy_Dir_Y = New Calleza.ImageCheckBox()
        Me.CS_LBL_GP_Sens = New Calleza.LabelControl()
        Me.CS_LBL_GP_Exp = New Calleza.LabelControl()
        Me.CS_LBL_GP_F2 = New Calleza.LabelControl()
        Me.CS_LBL_GP_F1 = New Calleza.LabelControl()
        Me.CS_UD_GP_Exp = New Calleza.NumericUpDownControl()
        Me.CS_UD_GP_Sens = New Calleza.NumericUpDownControl()
        Me.CS_CHK_GP_Singleaxis = New Calleza.ImageCheckBox()
        Me.CS_UD_GP_F2 = New Calleza.NumericUpDownControl()
        Me.CS_UD_GP_F1 = New Calleza.NumericUpDownControl()
        Me.CS_CHK_GP_ENA = New Calleza.ImageCheckBox()
        Me.CS_LBL_Begrenzung_Z = New Calleza.LabelControl()
        Me.CS_LBL_Begrenzung_Y = New Calleza.LabelControl()
        Me.CS_LBL_Begrenzung_X = New Calleza.LabelControl()
        Me.CS_LBL_Ref_Back_Off = New Calleza.LabelControl()
        Me.CS_LBL_Ref_F2 = New Calleza.LabelControl()
        Me.CS_LBL_Ref_F1 = New Calleza.LabelControl()
        Me.CS_LBL_Ref_Z = New Calleza.LabelControl()
        Me.CS_LBL_Ref_Y = New Calleza.LabelControl()
        Me.CS_LBL_Ref_X = New Calleza.LabelControl()
        Me.CS_UD_Ref_Back_Off = New Calleza.NumericUpDownControl()
        Me.CS_CHK_Ref_Switch_Precise = New Calleza.ImageCheckBox()
        Me.CS_BTN_Parkpos = New Calleza.PictureButton()
        Me.CS_CHK_Park_Unterbrechung = New Calleza.ImageCheckBox()
        Me.CS_CHK_Park_Ende = New Calleza.ImageCheckBox()
        Me.CS_CHK_Park_Start = New Calleza.ImageCheckBox()
        Me.CS_CHK_Ref_Auto = New Calleza.ImageCheckBox()
        Me.CS_CHK_Park_Home = New Calleza.ImageCheckBox()
        Me.CS_LST_Ref_Z = New Calleza.DropDown2()
        Me.CS_LST_Ref_Y = New Calleza.DropDown2()
        Me.CS_LST_Ref_X = New Calleza.DropDown2()
        Me.CS_CHK_Limits_ENA = New Calleza.ImageCheckBox()
        Me.CS_UD_Ref_F2 = New Calleza.NumericUpDownControl()
        Me.CS_UD_Ref_F1 = New Calleza.NumericUpDownControl()
        Me.CS_UD_Begrenzung_Z = New Calleza.NumericUpDownControl()
        Me.CS_UD_Begrenzung_Y = New Calleza.NumericUpDownControl()
        Me.CS_UD_Begrenzung_X = New Calleza.NumericUpDownControl()
        Me.CS_PNL_Controls = New Calleza.LayoutPanel()
        Me.CS_PNL_Gamepad = New Calleza.LayoutPanel()
        Me.CS_LBL_GP_Leer = New Calleza.LabelControl()
        Me.CS_UD_GP_Leer = New Calleza.NumericUpDownControl()
        Me.CS_CT_Gamepad = New Calleza.LinkedTextView()
        Me.CS_PNL_Softlimits = New Calleza.LayoutPanel()
        Me.CS_PNL_Makros_A = New Calleza.LayoutPanel()
        Me.CS_PNL_Makros_I = New Calleza.LayoutPanel()
        Me.CS_EDT_M_Repeat = New Calleza.CellEditor()
        Me.CS_EDT_M_Release = New Calleza.CellEditor()
        Me.CS_EDT_M_Macro = New Calleza.CellEditor()
        Me.CS_EDT_M_Description = New Calleza.CellEditor()
        Me.CS_EDT_M_Hotkey = New Calleza.CellEditor()
        Me.CS_EDT_M_Text = New Calleza.CellEditor()
        Me.CS_BTN_M_Picture = New Calleza.PictureButton()
        Me.CS_EDT_M_Name = New Calleza.CellEditor()
        Me.CS_LBL_M_Repeat = New Calleza.LabelControl()
        Me.CS_LBL_M_Release = New Calleza.LabelControl()
        Me.CS_LBL_M_Macro = New Calleza.LabelControl()
        Me.CS_LBL_M_Hotkey = New Calleza.LabelControl()
        Me.CS_LBL_M_Description = New Calleza.LabelControl()
        Me.CS_LBL_M_Text = New Calleza.LabelControl()
        Me.CS_LBL_M_Picture = New Calleza.LabelControl()
        Me.CS_LBL_M_Name = New Calleza.LabelControl()
        Me.CS_TAB_Makros = New Calleza.TabStrip()
        Me.CS_PNL_TC = New Calleza.LayoutPanel()
        Me.CS_CHK_ATC_T1_Probe = New Calleza.ImageCheckBox()
        Me.CS_UD_ATC_Air_Pressure_Min = New Calleza.NumericUpDownControl()
        Me.CS_LBL_ATC_Air_Pressure_Min = New Calleza.LabelControl()
        Me.CS_LBL_ATC_Air_Pressure_In = New Calleza.LabelControl()
        Me.CS_LST_ATC_Air_Pressure_In = New Calleza.DropDown2()
        Me.CS_UD_ATC_Out_Tool_Release_Delay = New Calleza.NumericUpDownControl()
        Me.CS_LBL_ATC_Out_Tool_Release_Delay = New Calleza.LabelControl()
        Me.CS_LBL_ATC_Out_Cleaning = New Calleza.LabelControl()
        Me.CS_LST_ATC_Out_Cleaning = New Calleza.DropDown2()
        Me.CS_LBL_ATC_Out_Tool_Release = New Calleza.LabelControl()
        Me.CS_LST_ATC_Out_Tool_Release = New Calleza.DropDown2()
        Me.CS_LBL_ATC_Mag_Cover_Out = New Calleza.LabelControl()
        Me.CS_LST_ATC_Mag_Cover_Out = New Calleza.DropDown2()
        Me.CS_UD_ATC_XY_In_Out = New Calleza.NumericUpDownControl()
        Me.CS_LBL_ATC_XY_In_Out = New Calleza.LabelControl()
        Me.CS_UD_ATC_Z_Clear = New Calleza.NumericUpDownControl()
        Me.CS_LBL_ATC_Z_Clear = New Calleza.LabelControl()
        Me.CS_UD_ATC_Z_Lift = New Calleza.NumericUpDownControl()
        Me.CS_LBL_ATC_Z_Lift = New Calleza.LabelControl()
        Me.CS_UD_ATC_Z_Approach = New Calleza.NumericUpDownControl()
        Me.CS_LBL_ATC_Z_Approach = New Calleza.LabelControl()
        Me.CS_LBL_ATC_Location = New Calleza.LabelControl()
        Me.CS_LST_ATC_Location = New Calleza.DropDown2()
        Me.CS_UD_ATC_Socket_Spacing = New Calleza.NumericUpDownControl()
        Me.CS_LBL_ATC_Socket_Spacing = New Calleza.LabelControl()
        Me.CS_BTN_ATC_Pos = New Calleza.PictureButton()
        Me.AtcEnableCheck = New Calleza.ImageCheckBox()
        Me.CS_UD_ATC_Sockets = New Calleza.NumericUpDownControl()
        Me.CS_LBL_ATC_Sockets = New Calleza.LabelControl()
        Me.CS_CHK_TC_Pos_EN = New Calleza.ImageCheckBox()
        Me.CS_BTN_TC_Pos = New Calleza.PictureButton()
        Me.CS_PNL_TLS = New Calleza.LayoutPanel()
        Me.CS_LBL_TLS_Active = New Calleza.LabelControl()
        Me.CS_LST_TLS_Active = New Calleza.DropDown2()
        Me.CS_LBL_TLS_Remeasure_Tolerance = New Calleza.LabelControl()
        Me.CS_UD_TLS_Remeasure_Tolerance = New Calleza.NumericUpDownControl()
        Me.CS_LBL_TLS_Remeasure_Height = New Calleza.LabelControl()
        Me.CS_UD_TLS_Remeasure_Height = New Calleza.NumericUpDownControl()
        Me.CS_LBL_TLS_Remeasure_Freqency = New Calleza.LabelControl()
        Me.CS_LST_TLS_Remeasure_Freqency = New Calleza.DropDown2()
        Me.CS_UD_TLS_Z_Approach = New Calleza.NumericUpDownControl()
        Me.CS_LBL_TLS_Z_Approach = New Calleza.LabelControl()
        Me.CS_LBL_TLS_Mode = New Calleza.LabelControl()
        Me.CS_LST_TLS_Mode = New Calleza.DropDown2()
        Me.CS_LBL_TLS_Out_Blow = New Calleza.LabelControl()
        Me.CS_LST_TLS_Out_Blow = New Calleza.DropDown2()
        Me.CS_LBL_TLS_Out_Cover = New Calleza.LabelControl()
        Me.CS_LST_TLS_Out_Cover = New Calleza.DropDown2()
        Me.CS_LBL_TLS_Height = New Calleza.LabelControl()
        Me.TlsFLabel = New Calleza.LabelControl()
        Me.CS_LBL_TLS_Back_Off = New Calleza.LabelControl()
        Me.TlsFUpDown = New Calleza.NumericUpDownControl()
        Me.CS_UD_TLS_Back_Off = New Calleza.NumericUpDownControl()
        Me.CS_BTN_TLS_Pos = New Calleza.PictureButton()
        Me.CS_UD_TLS_Height = New Calleza.NumericUpDownControl()
        Me.CS_PNL_Misc = New Calleza.LayoutPanel()
        Me.CS_CHK_Sound = New Calleza.ImageCheckBox()
        Me.CS_CHK_Tooltips = New Calleza.ImageCheckBox()
        Me.GE_LST_Scale = New Calleza.LabelControl()
        Me.CS_UD_Scale = New Calleza.NumericUpDownControl()
        Me.CS_CHK_Stop_BTN = New Calleza.ImageCheckBox()
        Me.CS_LBL_Visible_BTNs = New Calleza.LabelControl()
        Me.CS_LBL_Surface_F = New Calleza.LabelControl()
        Me.CS_UD_Back_Off_Dist = New Calleza.NumericUpDownControl()
        Me.CS_LBL_Back_Off_Dist = New Calleza.LabelControl()
        Me.CS_UD_Surface_F = New Calleza.NumericUpDownControl()
        Me.CS_CHK_TLS_BTN = New Calleza.ImageCheckBox()
        Me.CS_CHK_Surfacescan_BTN = New Calleza.ImageCheckBox()
        Me.CS_CHK_Home_BTN = New Calleza.ImageCheckBox()
        Me.CS_CHK_Dragknife_BTN = New Calleza.ImageCheckBox()
        Me.GePanel = New Calleza.LayoutPanel()
        Me.CS_BTN_HW_Prog = New Calleza.PictureButton()
        Me.CS_LBL_Preset = New Calleza.LabelControl()
        Me.CS_LST_Preset = New Calleza.DropDown2()
        Me.CS_BTN_Prog = New Calleza.PictureButton()
        Me.CS_LBL_Controller = New Calleza.LabelControl()
        Me.CS_UD_Min_F = New Calleza.NumericUpDownControl()
        Me.CS_UD_Max_Feed_Z = New Calleza.NumericUpDownControl()
        Me.CS_LBL_Ports = New Calleza.LabelControl()
        Me.CS_UD_Max_Feed_Y = New Calleza.NumericUpDownControl()
        Me.CS_LBL_Pulse_Pause = New Calleza.LabelControl()
        Me.CS_UD_Max_Feed_X = New Calleza.NumericUpDownControl()
        Me.CS_LBL_Pulse_Length = New Calleza.LabelControl()
        Me.CS_UD_Acc_Dist = New Calleza.NumericUpDownControl()
        Me.CS_LBL_Min_F = New Calleza.LabelControl()
        Me.CS_LBL_Acc_Dist = New Calleza.LabelControl()
        Me.CS_UD_Distance_Rev_X = New Calleza.NumericUpDownControl()
        Me.CT_Status = New Calleza.LinkedTextView()
        Me.CS_UD_Steps_Rev_X = New Calleza.NumericUpDownControl()
        Me.CS_CHK_Pulse_Invert = New Calleza.ImageCheckBox()
        Me.CS_BTN_Save = New Calleza.PictureButton()
        Me.CS_BTN_Open = New Calleza.PictureButton()
        Me.CS_LST_Ports = New Calleza.DropDown2()
        Me.CS_UD_Pulse_Pause = New Calleza.NumericUpDownControl()
        Me.CS_LST_Controller = New Calleza.DropDown2()
        Me.CS_UD_Current_Z = New Calleza.NumericUpDownControl()
        Me.CS_UD_Current_Y = New Calleza.NumericUpDownControl()
        Me.CS_UD_Current_X = New Calleza.NumericUpDownControl()
        Me.CS_UD_Steps_Rev_Y = New Calleza.NumericUpDownControl()
        Me.CS_LBL_Current = New Calleza.LabelControl()
        Me.CS_UD_Distance_Rev_Z = New Calleza.NumericUpDownControl()
        Me.CS_UD_Pulse_Length = New Calleza.NumericUpDownControl()
        Me.CS_UD_Distance_Rev_Y = New Calleza.NumericUpDownControl()
        Me.CS_CHK_ENA_Invert = New Calleza.ImageCheckBox()
        Me.CS_LBL_X_Axis = New Calleza.LabelControl()
        Me.CS_BTN_Restore = New Calleza.PictureButton()
        Me.CS_LBL_Y_Axis = New Calleza.LabelControl()
        Me.CS_LBL_Invert = New Calleza.LabelControl()
        Me.CS_UD_Steps_Rev_Z = New Calleza.NumericUpDownControl()
        Me.CS_LBL_Inertia = New Calleza.LabelControl()
        Me.CS_UD_Inertia_Z = New Calleza.NumericUpDownControl()
        Me.CS_LBL_Max_Feed = New Calleza.LabelControl()
        Me.CS_CHK_Invert_X = New Calleza.ImageCheckBox()
        Me.CS_LBL_Distance_Rev = New Calleza.LabelControl()
        Me.CS_UD_Inertia_Y = New Calleza.NumericUpDownControl()
        Me.CS_LBL_Steps_Rev = New Calleza.LabelControl()
        Me.CS_CHK_Invert_Y = New Calleza.ImageCheckBox()
        Me.CS_LBL_Z_Axis = New Calleza.LabelControl()
        Me.CS_UD_Inertia_X = New Calleza.NumericUpDownControl()
        Me.CS_CHK_Invert_Z = New Calleza.ImageCheckBox()
        Me.LptPanel = New Calleza.LayoutPanel()
        Me.CS_LBL_Pin_17 = New Calleza.LabelControl()
        Me.CS_LBL_Pin_16 = New Calleza.LabelControl()
        Me.CS_LBL_Pin_14 = New Calleza.LabelControl()
        Me.CS_LBL_Pin_9 = New Calleza.LabelControl()
        Me.CS_LBL_Pin_8 = New Calleza.LabelControl()
        Me.CS_LBL_Pin_7 = New Calleza.LabelControl()
        Me.CS_LBL_Pin_6 = New Calleza.LabelControl()
        Me.CS_LBL_Pin_5 = New Calleza.LabelControl()
        Me.CS_LBL_Pin_4 = New Calleza.LabelControl()
        Me.CS_LBL_Pin_3 = New Calleza.LabelControl()
        Me.CS_LBL_Pin_2 = New Calleza.LabelControl()
        Me.CS_LBL_Pin_1 = New Calleza.LabelControl()
        Me.CS_LST_Pin_17 = New Calleza.DropDown2()
        Me.CS_LST_Pin_16 = New Calleza.DropDown2()
        Me.CS_LST_Pin_14 = New Calleza.DropDown2()
        Me.CS_LST_Pin_9 = New Calleza.DropDown2()
        Me.CS_LST_Pin_8 = New Calleza.DropDown2()
        Me.CS_LST_Pin_7 = New Calleza.DropDown2()
        Me.CS_LST_Pin_6 = New Calleza.DropDown2()
        Me.CS_LST_Pin_5 = New Calleza.DropDown2()
        Me.CS_LST_Pin_4 = New Calleza.DropDown2()
        Me.CS_LST_Pin_3 = New Calleza.DropDown2()
        Me.CS_LST_Pin_2 = New Calleza.DropDown2()
        Me.CS_LST_Pin_1 = New Calleza.DropDown2()
        Me.CS_PNL_Tastblock = New Calleza.LayoutPanel()
        Me.CS_LBL_TP_Back_Off = New Calleza.LabelControl()
        Me.CS_UD_TP_Back_Off = New Calleza.NumericUpDownControl()
        Me.CS_LBL_TP_Touch_Dist = New Calleza.LabelControl()
        Me.CS_LBL_TP_F = New Calleza.LabelControl()
        Me.CS_LBL_TP_Margin_X = New Calleza.LabelControl()
        Me.CS_UD_TP_F = New Calleza.NumericUpDownControl()
        Me.CS_LBL_TP_Margin_Y = New Calleza.LabelControl()
        Me.CS_UD_TP_Margin_X = New Calleza.NumericUpDownControl()
        Me.CS_LBL_TP_Margin_Z = New Calleza.LabelControl()
        Me.CS_UD_TP_Margin_Y = New Calleza.NumericUpDownControl()
        Me.CS_LBL_TP_Angle_Dist = New Calleza.LabelControl()
        Me.CS_UD_TP_Margin_Z = New Calleza.NumericUpDownControl()
        Me.CS_UD_TP_Touch_Dist = New Calleza.NumericUpDownControl()
        Me.CS_UD_TP_Angle_Dist = New Calleza.NumericUpDownControl()
        Me.CS_PNL_Keys = New Calleza.LayoutPanel()
        Me.CS_BTN_KEY_STD_NEW = New Calleza.PictureButton()
        Me.CS_BTN_KEY_STD_OLD = New Calleza.PictureButton()
        Me.CS_CHK_MW_Speed_LVL_Lock = New Calleza.ImageCheckBox()
        Me.CS_CHK_MW_DIR = New Calleza.ImageCheckBox()
        Me.CS_LBL_Key_CNC_Start = New Calleza.LabelControl()
        Me.CS_EDT_Key_CNC_Start = New Calleza.CellEditor()
        Me.CS_LBL_Key_Spindle_Start = New Calleza.LabelControl()
        Me.CS_EDT_Key_Spindle_Start = New Calleza.CellEditor()
        Me.CS_LBL_Key_WLS = New Calleza.LabelControl()
        Me.CS_EDT_Key_WLS = New Calleza.CellEditor()
        Me.CS_LBL_Key_OK = New Calleza.LabelControl()
        Me.CS_EDT_Key_OK = New Calleza.CellEditor()
        Me.CS_EDT_Key_S_1 = New Calleza.CellEditor()
        Me.CS_LBL_Mausrad = New Calleza.LabelControl()
        Me.MouseWheelUpDown2 = New Calleza.NumericUpDownControl()
        Me.MouseWheelUpDown3 = New Calleza.NumericUpDownControl()
        Me.MouseWheelUpDown5 = New Calleza.NumericUpDownControl()
        Me.MouseWheelUpDown1 = New Calleza.NumericUpDownControl()
        Me.MouseWheelUpDown4 = New Calleza.NumericUpDownControl()
        Me.CS_LBL_Key_OVR = New Calleza.LabelControl()
        Me.CS_EDT_Key_OVR = New Calleza.CellEditor()
        Me.CS_pic_Key_D_NW = New Calleza.RenderedPicture()
        Me.CS_CHK_Mouse_ENA = New Calleza.ImageCheckBox()
        Me.CS_pic_Key_D_SW = New Calleza.RenderedPicture()
        Me.CS_CHK_Touch_ENA = New Calleza.ImageCheckBox()
        Me.CS_EDT_Key_D_S = New Calleza.CellEditor()
        Me.CS_pic_Key_D_S = New Calleza.RenderedPicture()
        Me.CS_EDT_Key_D_N = New Calleza.CellEditor()
        Me.CS_pic_Key_D_W = New Calleza.RenderedPicture()
        Me.CS_EDT_Key_D_SE = New Calleza.CellEditor()
        Me.CS_pic_Key_D_UP = New Calleza.RenderedPicture()
        Me.CS_EDT_Key_D_W = New Calleza.CellEditor()
        Me.CS_pic_Key_D_DN = New Calleza.RenderedPicture()
        Me.CS_EDT_Key_D_E = New Calleza.CellEditor()
        Me.CS_pic_Key_D_E = New Calleza.RenderedPicture()
        Me.CS_EDT_Key_D_UP = New Calleza.CellEditor()
        Me.CS_pic_Key_D_SE = New Calleza.RenderedPicture()
        Me.CS_EDT_Key_D_NW = New Calleza.CellEditor()
        Me.CS_pic_Key_D_NE = New Calleza.RenderedPicture()
        Me.CS_EDT_Key_D_DN = New Calleza.CellEditor()
        Me.CS_pic_Key_D_N = New Calleza.RenderedPicture()
        Me.CS_EDT_Key_D_NE = New Calleza.CellEditor()
        Me.CS_LBL_Key_KB_EN = New Calleza.LabelControl()
        Me.CS_EDT_Key_D_SW = New Calleza.CellEditor()
        Me.CS_LBL_Key_S_DN = New Calleza.LabelControl()
        Me.CS_EDT_Key_KB_EN = New Calleza.CellEditor()
        Me.CS_LBL_Key_S_UP = New Calleza.LabelControl()
        Me.CS_EDT_Key_F_UP = New Calleza.CellEditor()
        Me.CS_LBL_Key_F_DN = New Calleza.LabelControl()
        Me.CS_EDT_Key_F_DN = New Calleza.CellEditor()
        Me.CS_LBL_Key_F_UP = New Calleza.LabelControl()
        Me.CS_EDT_Key_S_UP = New Calleza.CellEditor()
        Me.CS_LBL_Key_D_NW = New Calleza.LabelControl()
        Me.CS_EDT_Key_S_DN = New Calleza.CellEditor()
        Me.CS_LBL_Key_D_W = New Calleza.LabelControl()
        Me.CS_LBL_Key_SS = New Calleza.LabelControl()
        Me.CS_LBL_Key_D_SW = New Calleza.LabelControl()
        Me.CS_LBL_Key = New Calleza.LabelControl()
        Me.CS_LBL_Key_D_S = New Calleza.LabelControl()
        Me.CS_LBL_Feed = New Calleza.LabelControl()
        Me.CS_LBL_Key_D_DN = New Calleza.LabelControl()
        Me.CS_LBL_Key_S_1 = New Calleza.LabelControl()
        Me.CS_LBL_Key_D_UP = New Calleza.LabelControl()
        Me.CS_LBL_Key_S_2 = New Calleza.LabelControl()
        Me.CS_LBL_Key_D_SE = New Calleza.LabelControl()
        Me.CS_EDT_Key_SS = New Calleza.CellEditor()
        Me.CS_LBL_Key_D_E = New Calleza.LabelControl()
        Me.CS_EDT_Key_S_2 = New Calleza.CellEditor()
        Me.CS_LBL_Key_D_NE = New Calleza.LabelControl()
        Me.CS_UD_S_2 = New Calleza.NumericUpDownControl()
        Me.CS_LBL_Key_D_N = New Calleza.LabelControl()
        Me.CS_UD_S_3 = New Calleza.NumericUpDownControl()
        Me.CS_UD_S_5 = New Calleza.NumericUpDownControl()
        Me.CS_CHK_Keyboard_ENA = New Calleza.ImageCheckBox()
        Me.CS_UD_S_1 = New Calleza.NumericUpDownControl()
        Me.CS_UD_S_4 = New Calleza.NumericUpDownControl()
        Me.CS_LBL_Key_S_5 = New Calleza.LabelControl()
        Me.CS_EDT_Key_S_3 = New Calleza.CellEditor()
        Me.CS_LBL_Key_S_4 = New Calleza.LabelControl()
        Me.CS_EDT_Key_S_4 = New Calleza.CellEditor()
        Me.CS_LBL_Key_S_3 = New Calleza.LabelControl()
        Me.CS_EDT_Key_S_5 = New Calleza.CellEditor()
        Me.CS_PNL_Webcam = New Calleza.LayoutPanel()
        Me.CS_CHK_WC_Crosshairs = New Calleza.ImageCheckBox()
        Me.CS_LBL_WC_Y = New Calleza.LabelControl()
        Me.CS_LBL_WC_Path = New Calleza.LabelControl()
        Me.CS_LBL_WC_X = New Calleza.LabelControl()
        Me.CS_BTN_WC_Path = New Calleza.PictureButton()
        Me.CS_LBL_WC_M_Bottom = New Calleza.LabelControl()
        Me.CS_UD_WC_M_Left = New Calleza.NumericUpDownControl()
        Me.CS_LBL_WC_M_Top = New Calleza.LabelControl()
        Me.CS_UD_WC_M_Right = New Calleza.NumericUpDownControl()
        Me.CS_LBL_WC_M_Right = New Calleza.LabelControl()
        Me.CS_UD_WC_M_Top = New Calleza.NumericUpDownControl()
        Me.CS_LBL_WC_M_Left = New Calleza.LabelControl()
        Me.CS_UD_WC_M_Bottom = New Calleza.NumericUpDownControl()
        Me.CS_UD_WC_X = New Calleza.NumericUpDownControl()
        Me.CS_CHK_WC_Align = New Calleza.ImageCheckBox()
        Me.CS_UD_WC_Y = New Calleza.NumericUpDownControl()
        Me.CS_EDT_WC_Path = New Calleza.CellEditor()
        Me.CS_PNL_Sensors = New Calleza.LayoutPanel()
        Me.CS_PNL_Sensor = New Calleza.LayoutPanel()
        Me.CS_LST_S_Ignore = New Calleza.DropDown2()
        Me.CS_UD_S_Value_CP = New Calleza.NumericUpDownControl()
        Me.CS_UD_S_Value_CA = New Calleza.NumericUpDownControl()
        Me.CS_LBL_S_Ignore = New Calleza.LabelControl()
        Me.CS_LBL_S_Show = New Calleza.LabelControl()
        Me.CS_UD_S_Raw_CP = New Calleza.NumericUpDownControl()
        Me.CS_UD_S_Raw_CA = New Calleza.NumericUpDownControl()
        Me.CS_EDT_S_Unit = New Calleza.CellEditor()
        Me.CS_LBL_S_Unit = New Calleza.LabelControl()
        Me.CS_LBL_S_Conversion = New Calleza.LabelControl()
        Me.CS_LBL_S_Preset = New Calleza.LabelControl()
        Me.CS_LST_S_Preset = New Calleza.DropDown2()
        Me.CS_UD_S_Value = New Calleza.NumericUpDownControl()
        Me.CS_LBL_S_Value = New Calleza.LabelControl()
        Me.CS_UD_S_Raw = New Calleza.NumericUpDownControl()
        Me.CS_LBL_S_Raw = New Calleza.LabelControl()
        Me.CS_LBL_S_Typ = New Calleza.LabelControl()
        Me.CS_LST_S_Typ = New Calleza.DropDown2()
        Me.CS_UD_S_OK_Max = New Calleza.NumericUpDownControl()
        Me.CS_UD_S_OK_Min = New Calleza.NumericUpDownControl()
        Me.CS_LBL_S_OK_Range = New Calleza.LabelControl()
        Me.CS_UD_S_View_Max = New Calleza.NumericUpDownControl()
        Me.CS_UD_S_View_Min = New Calleza.NumericUpDownControl()
        Me.CS_LBL_S_View_Range = New Calleza.LabelControl()
        Me.CS_EDT_S_Name = New Calleza.CellEditor()
        Me.CS_LBL_S_Name = New Calleza.LabelControl()
        Me.CS_CHK_S_Show = New Calleza.ImageCheckBox()
        Me.CS_LST_S_Conversion = New Calleza.GridList()
        Me.CS_TAB_Sensors = New Calleza.TabStrip()
        Me.CS_PNL_MMS1 = New Calleza.LayoutPanel()
        Me.CS_PNL_MMS2 = New Calleza.LayoutPanel()
        Me.CS_CHK_MMS_Spindle_Link = New Calleza.ImageCheckBox()
        Me.CS_LST_MMS_Out_Blow = New Calleza.DropDown2()
        Me.CS_LBL_MMS_Out = New Calleza.LabelControl()
        Me.CS_LBL_MMS_Blow_Length = New Calleza.LabelControl()
        Me.CS_UD_MMS_Blow_Length = New Calleza.NumericUpDownControl()
        Me.CS_LBL_MMS_Blow_Interval = New Calleza.LabelControl()
        Me.CS_UD_MMS_Blow_Interval = New Calleza.NumericUpDownControl()
        Me.CS_LBL_MMS_Out_Blow = New Calleza.LabelControl()
        Me.CS_LBL_MMS_Pulse_Length = New Calleza.LabelControl()
        Me.CS_UD_MMS_Pulse_Length = New Calleza.NumericUpDownControl()
        Me.CS_LBL_MMS_Pulse_Freq = New Calleza.LabelControl()
        Me.CS_UD_MMS_Pulse_Freq = New Calleza.NumericUpDownControl()
        Me.CS_EDT_MMS_Text = New Calleza.CellEditor()
        Me.CS_BTN_MMS_Picture = New Calleza.PictureButton()
        Me.CS_EDT_MMS_Name = New Calleza.CellEditor()
        Me.CS_LBL_MMS_Text = New Calleza.LabelControl()
        Me.CS_LBL_MMS_Picture = New Calleza.LabelControl()
        Me.CS_LBL_MMS_Name = New Calleza.LabelControl()
        Me.CS_TAB_MMS = New Calleza.TabStrip()
        Me.CS_PNL_Spindle.SuspendLayout()
        Me.CS_PNL_Inputs.SuspendLayout()
        Me.CS_PNL_Outputs_A.SuspendLayout()
        Me.CS_PNL_Outputs_I.SuspendLayout()
        CType(Me.CS_BTN_O_Picture, System.ComponentModel.ISupportInitialize).BeginInit()
        CType(Me.CS_SLD_Joy_Z, System.ComponentModel.ISupportInitialize).BeginInit()
        CType(Me.CS_SLD_Joy_Y, System.ComponentModel.ISupportInitialize).BeginInit()
        CType(Me.CS_SLD_Joy_X, System.ComponentModel.ISupportInitialize).BeginInit()
        CType(Me.CS_SLD_Poti_S, System.ComponentModel.ISupportInitialize).BeginInit()
        CType(Me.CS_SLD_Poti_F, System.ComponentModel.ISupportInitialize).BeginInit()
        CType(Me.CS_BTN_Joy_Calib, System.ComponentModel.ISupportInitialize).BeginInit()
        CType(Me.CS_BTN_Poti_Calib, System.ComponentModel.ISupportInitialize).BeginInit()
        CType(Me.CS_BTN_Parkpos, System.ComponentModel.ISupportInitialize).BeginInit()
        Me.CS_PNL_Controls.SuspendLayout()
        Me.CS_PNL_Gamepad.SuspendLayout()
        Me.CS_PNL_Softlimits.SuspendLayout()
        Me.CS_PNL_Makros_A.SuspendLayout()
        Me.CS_PNL_Makros_I.SuspendLayout()
        CType(Me.CS_BTN_M_Picture, System.ComponentModel.ISupportInitialize).BeginInit()
        Me.CS_PNL_TC.SuspendLayout()
        CType(Me.CS_BTN_ATC_Pos, System.ComponentModel.ISupportInitialize).BeginInit()
        CType(Me.CS_BTN_TC_Pos, System.ComponentModel.ISupportInitialize).BeginInit()
        Me.CS_PNL_TLS.SuspendLayout()
        CType(Me.CS_BTN_TLS_Pos, System.ComponentModel.ISupportInitialize).BeginInit()
        Me.CS_PNL_Misc.SuspendLayout()
        Me.GePanel.SuspendLayout()
        CType(Me.CS_BTN_HW_Prog, System.ComponentModel.ISupportInitialize).BeginInit()
        CType(Me.CS_BTN_Prog, System.ComponentModel.ISupportInitialize).BeginInit()
        CType(Me.CS_BTN_Save, System.ComponentModel.ISupportInitialize).BeginInit()
        CType(Me.CS_BTN_Open, System.ComponentModel.ISupportInitialize).BeginInit()
        CType(Me.CS_BTN_Restore, System.ComponentModel.ISupportInitialize).BeginInit()
        Me.LptPanel.SuspendLayout()
        Me.CS_PNL_Tastblock.SuspendLayout()
        Me.CS_PNL_Keys.SuspendLayout()
        CType(Me.CS_BTN_KEY_STD_NEW, System.ComponentModel.ISupportInitialize).BeginInit()
        CType(Me.CS_BTN_KEY_STD_OLD, System.ComponentModel.ISupportInitialize).BeginInit()
        CType(Me.CS_pic_Key_D_NW, System.ComponentModel.ISupportInitialize).BeginInit()
        CType(Me.CS_pic_Key_D_SW, System.ComponentModel.ISupportInitialize).BeginInit()
        CType(Me.CS_pic_Key_D_S, System.ComponentModel.ISupportInitialize).BeginInit()
        CType(Me.CS_pic_Key_D_W, System.ComponentModel.ISupportInitialize).BeginInit()
        CType(Me.CS_pic_Key_D_UP, System.ComponentModel.ISupportInitialize).BeginInit()
        CType(Me.CS_pic_Key_D_DN, System.ComponentModel.ISupportInitialize).BeginInit()
        CType(Me.CS_pic_Key_D_E, System.ComponentModel.ISupportInitialize).BeginInit()
        CType(Me.CS_pic_Key_D_SE, System.ComponentModel.ISupportInitialize).BeginInit()
        CType(Me.CS_pic_Key_D_NE, System.ComponentModel.ISupportInitialize).BeginInit()
        CType(Me.CS_pic_Key_D_N, System.ComponentModel.ISupportInitialize).BeginInit()
        Me.CS_PNL_Webcam.SuspendLayout()
        CType(Me.CS_BTN_WC_Path, System.ComponentModel.ISupportInitialize).BeginInit()
        Me.CS_PNL_Sensors.SuspendLayout()
        Me.CS_PNL_Sensor.SuspendLayout()
        Me.CS_PNL_MMS1.SuspendLayout()
        Me.CS_PNL_MMS2.SuspendLayout()
        CType(Me.CS_BTN_MMS_Picture, System.ComponentModel.ISupportInitialize).BeginInit()
        Me.SuspendLayout()
        '
        'CS_LBL_I_Status
        '
        Me.CS_LBL_I_Status.ControlText = ""
        Me.CS_LBL_I_Status.Font = New System.Drawing.Font("Segoe UI", 12.0!, System.Drawing.FontStyle.Regular, System.Drawing.GraphicsUnit.Pixel)
        Me.CS_LBL_I_Status.LayoutName = "X=5;Y=1"
        Me.CS_LBL_I_Status.Location = New System.Drawing.Point(240, 0)
        Me.CS_LBL_I_Status.Name = "CS_LBL_I_Status"
        Me.CS_LBL_I_Status.Size = New System.Drawing.Size(60, 20)
        Me.CS_LBL_I_Status.ToolTipText = "CS_LED_I_Status"
        Me.CS_LBL_I_Status.DefaultSize = New System.Drawing.Size(60, 20)
        Me.CS_LBL_I_Status.TabIndex = 100
        Me.CS_LBL_I_Status.Tag = ""
        Me.CS_LBL_I_Status.Text = "An:"
        Me.CS_LBL_I_Status.Visible = False
        '
        'CS_LBL_I_Invertieren
        '
        Me.CS_LBL_I_Invertieren.ControlText = ""
        Me.CS_LBL_I_Invertieren.Font = New System.Drawing.Font("Segoe UI", 12.0!, System.Drawing.FontStyle.Regular, System.Drawing.GraphicsUnit.Pixel)
        Me.CS_LBL_I_Invertieren.LayoutName = "X=4;Y=1"
        Me.CS_LBL_I_Invertieren.Location = New System.Drawing.Point(180, 0)
        Me.CS_LBL_I_Invertieren.Name = "CS_LBL_I_Invertieren"
        Me.CS_LBL_I_Invertieren.Size = New System.Drawing.Size(60, 20)
        Me.CS_LBL_I_Invertieren.ToolTipText = "CS_CHK_I_Invertieren"
        Me.CS_LBL_I_Invertieren.DefaultSize = New System.Drawing.Size(60, 20)
        Me.CS_LBL_I_Invertieren.TabIndex = 100
        Me.CS_LBL_I_Invertieren.Tag = ""
        Me.CS_LBL_I_Invertieren.Text = "Inv:"
        Me.CS_LBL_I_Invertieren.Visible = False
        '
        'CS_LBL_I_Funktion
        '
        Me.CS_LBL_I_Funktion.ControlText = ""
        Me.CS_LBL_I_Funktion.Font = New System.Drawing.Font("Segoe UI", 12.0!, System.Drawing.FontStyle.Regular, System.Drawing.GraphicsUnit.Pixel)
        Me.CS_LBL_I_Funktion.LayoutName = "X=3;Y=1"
        Me.CS_LBL_I_Funktion.Location = New System.Drawing.Point(120, 0)
        Me.CS_LBL_I_Funktion.Name = "CS_LBL_I_Funktion"
        Me.CS_LBL_I_Funktion.Size = New System.Drawing.Size(60, 20)
        Me.CS_LBL_I_Funktion.ToolTipText = "CS_LST_I_Funktion"
        Me.CS_LBL_I_Funktion.DefaultSize = New System.Drawing.Size(60, 20)
        Me.CS_LBL_I_Funktion.TabIndex = 100
        Me.CS_LBL_I_Funktion.Tag = ""
        Me.CS_LBL_I_Funktion.Text = "Funktion:"
        Me.CS_LBL_I_Funktion.Visible = False
        '
        'CS_LBL_I_Name
        '
        Me.CS_LBL_I_Name.ControlText = ""
        Me.CS_LBL_I_Name.Font = New System.Drawing.Font("Segoe UI", 12.0!, System.Drawing.FontStyle.Regular, System.Drawing.GraphicsUnit.Pixel)
        Me.CS_LBL_I_Name.LayoutName = "X=2;Y=1"
        Me.CS_LBL_I_Name.Location = New System.Drawing.Point(60, 0)
        Me.CS_LBL_I_Name.Name = "CS_LBL_I_Name"
        Me.CS_LBL_I_Name.Size = New System.Drawing.Size(60, 20)
        Me.CS_LBL_I_Name.ToolTipText = "CS_EDT_I_Name"
        Me.CS_LBL_I_Name.DefaultSize = New System.Drawing.Size(60, 20)
        Me.CS_LBL_I_Name.TabIndex = 100
        Me.CS_LBL_I_Name.Tag = ""
        Me.CS_LBL_I_Name.Text = "Name:"
        Me.CS_LBL_I_Name.Visible = False
        '
        'CS_LBL_PWM_Max
        '
        Me.CS_LBL_PWM_Max.ControlText = ""
        Me.CS_LBL_PWM_Max.Font = New System.Drawing.Font("Segoe UI", 12.0!, System.Drawing.FontStyle.Regular, System.Drawing.GraphicsUnit.Pixel)
        Me.CS_LBL_PWM_Max.LayoutName = "X=1;Y=9"
        Me.CS_LBL_PWM_Max.Location = New System.Drawing.Point(0, 160)
        Me.CS_LBL_PWM_Max.Name = "CS_LBL_PWM_Max"
        Me.CS_LBL_PWM_Max.Size = New System.Drawing.Size(80, 20)
        Me.CS_LBL_PWM_Max.ToolTipText = "CS_UD_PWM_Max"
        Me.CS_LBL_PWM_Max.DefaultSize = New System.Drawing.Size(80, 20)
        Me.CS_LBL_PWM_Max.TabIndex = 100
        Me.CS_LBL_PWM_Max.Tag = ""
        Me.CS_LBL_PWM_Max.Text = "PWM Maximalwert:"
        Me.CS_LBL_PWM_Max.TextAlign = System.Drawing.ContentAlignment.TopRight
        Me.CS_LBL_PWM_Max.Visible = False
        '
        'CS_LBL_PWM_Min
        '
        Me.CS_LBL_PWM_Min.ControlText = ""
        Me.CS_LBL_PWM_Min.Font = New System.Drawing.Font("Segoe UI", 12.0!, System.Drawing.FontStyle.Regular, System.Drawing.GraphicsUnit.Pixel)
        Me.CS_LBL_PWM_Min.LayoutName = "X=1;Y=8"
        Me.CS_LBL_PWM_Min.Location = New System.Drawing.Point(0, 140)
        Me.CS_LBL_PWM_Min.Name = "CS_LBL_PWM_Min"
        Me.CS_LBL_PWM_Min.Size = New System.Drawing.Size(80, 20)
        Me.CS_LBL_PWM_Min.ToolTipText = "CS_UD_PWM_Min"
        Me.CS_LBL_PWM_Min.DefaultSize = New System.Drawing.Size(80, 20)
        Me.CS_LBL_PWM_Min.TabIndex = 100
        Me.CS_LBL_PWM_Min.Tag = ""
        Me.CS_LBL_PWM_Min.Text = "PWM Mindestwert:"
        Me.CS_LBL_PWM_Min.TextAlign = System.Drawing.ContentAlignment.TopRight
        Me.CS_LBL_PWM_Min.Visible = False
        '
        'CS_LBL_PWM_Prescaler
        '
        Me.CS_LBL_PWM_Prescaler.ControlText = ""
        Me.CS_LBL_PWM_Prescaler.Font = New System.Drawing.Font("Segoe UI", 12.0!, System.Drawing.FontStyle.Regular, System.Drawing.GraphicsUnit.Pixel)
        Me.CS_LBL_PWM_Prescaler.LayoutName = "X=1;Y=7"
        Me.CS_LBL_PWM_Prescaler.Location = New System.Drawing.Point(0, 120)
        Me.CS_LBL_PWM_Prescaler.Name = "CS_LBL_PWM_Prescaler"
        Me.CS_LBL_PWM_Prescaler.Size = New System.Drawing.Size(80, 20)
        Me.CS_LBL_PWM_Prescaler.ToolTipText = "CS_LST_PWM_Prescaler"
        Me.CS_LBL_PWM_Prescaler.DefaultSize = New System.Drawing.Size(80, 20)
        Me.CS_LBL_PWM_Prescaler.TabIndex = 100
        Me.CS_LBL_PWM_Prescaler.Tag = ""
        Me.CS_LBL_PWM_Prescaler.Text = "PWM Frequenz:"
        Me.CS_LBL_PWM_Prescaler.TextAlign = System.Drawing.ContentAlignment.TopRight
        Me.CS_LBL_PWM_Prescaler.Visible = False
        '
        'CS_LBL_Spindle_Delay
        '
        Me.CS_LBL_Spindle_Delay.ControlText = ""
        Me.CS_LBL_Spindle_Delay.Font = New System.Drawing.Font("Segoe UI", 12.0!, System.Drawing.FontStyle.Regular, System.Drawing.GraphicsUnit.Pixel)
        Me.CS_LBL_Spindle_Delay.LayoutName = "X=1;Y=4"
        Me.CS_LBL_Spindle_Delay.Location = New System.Drawing.Point(0, 60)
        Me.CS_LBL_Spindle_Delay.Name = "CS_LBL_Spindle_Delay"
        Me.CS_LBL_Spindle_Delay.Size = New System.Drawing.Size(80, 20)
        Me.CS_LBL_Spindle_Delay.ToolTipText = "CS_UD_Spindle_Delay"
        Me.CS_LBL_Spindle_Delay.DefaultSize = New System.Drawing.Size(80, 20)
        Me.CS_LBL_Spindle_Delay.TabIndex = 100
        Me.CS_LBL_Spindle_Delay.Tag = ""
        Me.CS_LBL_Spindle_Delay.Text = "Beschleunigungszeit:"
        Me.CS_LBL_Spindle_Delay.TextAlign = System.Drawing.ContentAlignment.TopRight
        Me.CS_LBL_Spindle_Delay.Visible = False
        '
        'CS_LBL_Spindle_Max
        '
        Me.CS_LBL_Spindle_Max.ControlText = ""
        Me.CS_LBL_Spindle_Max.Font = New System.Drawing.Font("Segoe UI", 12.0!, System.Drawing.FontStyle.Regular, System.Drawing.GraphicsUnit.Pixel)
        Me.CS_LBL_Spindle_Max.LayoutName = "X=1;Y=6"
        Me.CS_LBL_Spindle_Max.Location = New System.Drawing.Point(0, 101)
        Me.CS_LBL_Spindle_Max.Name = "CS_LBL_Spindle_Max"
        Me.CS_LBL_Spindle_Max.Size = New System.Drawing.Size(80, 20)
        Me.CS_LBL_Spindle_Max.ToolTipText = "CS_UD_Spindle_Max"
        Me.CS_LBL_Spindle_Max.DefaultSize = New System.Drawing.Size(80, 20)
        Me.CS_LBL_Spindle_Max.TabIndex = 100
        Me.CS_LBL_Spindle_Max.Tag = ""
        Me.CS_LBL_Spindle_Max.Text = "Maximaldrehzahl:"
        Me.CS_LBL_Spindle_Max.TextAlign = System.Drawing.ContentAlignment.TopRight
        Me.CS_LBL_Spindle_Max.Visible = False
        '
        'CS_LBL_Spindle_Min
        '
        Me.CS_LBL_Spindle_Min.ControlText = ""
        Me.CS_LBL_Spindle_Min.Font = New System.Drawing.Font("Segoe UI", 12.0!, System.Drawing.FontStyle.Regular, System.Drawing.GraphicsUnit.Pixel)
        Me.CS_LBL_Spindle_Min.LayoutName = "X=1;Y=5"
        Me.CS_LBL_Spindle_Min.Location = New System.Drawing.Point(0, 81)
        Me.CS_LBL_Spindle_Min.Name = "CS_LBL_Spindle_Min"
        Me.CS_LBL_Spindle_Min.Size = New System.Drawing.Size(80, 20)
        Me.CS_LBL_Spindle_Min.ToolTipText = "CS_UD_Spindle_Min"
        Me.CS_LBL_Spindle_Min.DefaultSize = New System.Drawing.Size(80, 20)
        Me.CS_LBL_Spindle_Min.TabIndex = 100
        Me.CS_LBL_Spindle_Min.Tag = ""
        Me.CS_LBL_Spindle_Min.Text = "Mindestdrehzahl:"
        Me.CS_LBL_Spindle_Min.TextAlign = System.Drawing.ContentAlignment.TopRight
        Me.CS_LBL_Spindle_Min.Visible = False
        '
        'CS_LBL_Spindle_Preset
        '
        Me.CS_LBL_Spindle_Preset.ControlText = ""
        Me.CS_LBL_Spindle_Preset.Font = New System.Drawing.Font("Segoe UI", 12.0!, System.Drawing.FontStyle.Regular, System.Drawing.GraphicsUnit.Pixel)
        Me.CS_LBL_Spindle_Preset.LayoutName = "X=1;Y=1"
        Me.CS_LBL_Spindle_Preset.Location = New System.Drawing.Point(0, 0)
        Me.CS_LBL_Spindle_Preset.Name = "CS_LBL_Spindle_Preset"
        Me.CS_LBL_Spindle_Preset.Size = New System.Drawing.Size(80, 20)
        Me.CS_LBL_Spindle_Preset.ToolTipText = "CS_LST_Spindle_Preset"
        Me.CS_LBL_Spindle_Preset.DefaultSize = New System.Drawing.Size(80, 20)
        Me.CS_LBL_Spindle_Preset.TabIndex = 100
        Me.CS_LBL_Spindle_Preset.Tag = ""
        Me.CS_LBL_Spindle_Preset.Text = "Voreinstellung:"
        Me.CS_LBL_Spindle_Preset.TextAlign = System.Drawing.ContentAlignment.TopRight
        Me.CS_LBL_Spindle_Preset.Visible = False
        '
        'CS_CHK_Spindle_F
        '
        Me.CS_CHK_Spindle_F.BackColor = System.Drawing.Color.White
        Me.CS_CHK_Spindle_F.ControlText = ""
        Me.CS_CHK_Spindle_F.DefaultValue = False
        Me.CS_CHK_Spindle_F.Font = New System.Drawing.Font("Segoe UI", 12.0!, System.Drawing.FontStyle.Bold, System.Drawing.GraphicsUnit.Pixel)
        Me.CS_CHK_Spindle_F.LayoutName = "X=1;Y=3;L=2"
        Me.CS_CHK_Spindle_F.Location = New System.Drawing.Point(0, 40)
        Me.CS_CHK_Spindle_F.Margin = New System.Windows.Forms.Padding(4)
        Me.CS_CHK_Spindle_F.Name = "CS_CHK_Spindle_F"
        Me.CS_CHK_Spindle_F.Size = New System.Drawing.Size(80, 20)
        Me.CS_CHK_Spindle_F.ToolTipText = "CS_CHK_Spindle_F"
        Me.CS_CHK_Spindle_F.DefaultSize = New System.Drawing.Size(80, 20)
        Me.CS_CHK_Spindle_F.TabIndex = 100
        Me.CS_CHK_Spindle_F.TabStop = False
        Me.CS_CHK_Spindle_F.Visible = False
        '
        'CS_CHK_Spindle_On_Off
        '
        Me.CS_CHK_Spindle_On_Off.BackColor = System.Drawing.Color.White
        Me.CS_CHK_Spindle_On_Off.ControlText = ""
        Me.CS_CHK_Spindle_On_Off.DefaultValue = False
        Me.CS_CHK_Spindle_On_Off.Font = New System.Drawing.Font("Segoe UI", 12.0!, System.Drawing.FontStyle.Bold, System.Drawing.GraphicsUnit.Pixel)
        Me.CS_CHK_Spindle_On_Off.LayoutName = "X=1;Y=2;L=2"
        Me.CS_CHK_Spindle_On_Off.Location = New System.Drawing.Point(0, 20)
        Me.CS_CHK_Spindle_On_Off.Margin = New System.Windows.Forms.Padding(4)
        Me.CS_CHK_Spindle_On_Off.Name = "CS_CHK_Spindle_On_Off"
        Me.CS_CHK_Spindle_On_Off.Size = New System.Drawing.Size(80, 20)
        Me.CS_CHK_Spindle_On_Off.ToolTipText = "CS_CHK_Spindle_On_Off"
        Me.CS_CHK_Spindle_On_Off.DefaultSize = New System.Drawing.Size(80, 20)
        Me.CS_CHK_Spindle_On_Off.TabIndex = 100
        Me.CS_CHK_Spindle_On_Off.TabStop = False
        Me.CS_CHK_Spindle_On_Off.Visible = False
        '
        'CS_LST_Spindle_Preset
        '
        Me.CS_LST_Spindle_Preset.BackColor = System.Drawing.Color.White
        Me.CS_LST_Spindle_Preset.ControlText = "Spindle Preset"
        Me.CS_LST_Spindle_Preset.Font = New System.Drawing.Font("Segoe UI", 12.0!, System.Drawing.FontStyle.Regular, System.Drawing.GraphicsUnit.Pixel)
        Me.CS_LST_Spindle_Preset.Items = ""
        Me.CS_LST_Spindle_Preset.LayoutName = "X=2;Y=1"
        Me.CS_LST_Spindle_Preset.Location = New System.Drawing.Point(80, 0)
        Me.CS_LST_Spindle_Preset.Margin = New System.Windows.Forms.Padding(5)
        Me.CS_LST_Spindle_Preset.Name = "CS_LST_Spindle_Preset"
        Me.CS_LST_Spindle_Preset.Size = New System.Drawing.Size(80, 20)
        Me.CS_LST_Spindle_Preset.ToolTipText = "CS_LST_Spindle_Preset"
        Me.CS_LST_Spindle_Preset.DefaultSize = New System.Drawing.Size(80, 20)
        Me.CS_LST_Spindle_Preset.TabIndex = 100
        Me.CS_LST_Spindle_Preset.TabStop = False
        Me.CS_LST_Spindle_Preset.Tag = ""
        Me.CS_LST_Spindle_Preset.DropType = Calleza.DataDialogType.Normal
        Me.CS_LST_Spindle_Preset.Visible = False
        '
        'CS_UD_PWM_Min
        '
        Me.CS_UD_PWM_Min.Auto = False
        Me.CS_UD_PWM_Min.BackColor = System.Drawing.Color.White
        Me.CS_UD_PWM_Min.ControlText = ""
        Me.CS_UD_PWM_Min.Custom_Format = ""
        Me.CS_UD_PWM_Min.Def = 0R
        Me.CS_UD_PWM_Min.Inc = -1.0R
        Me.CS_UD_PWM_Min.LayoutName = "X=2;Y=8"
        Me.CS_UD_PWM_Min.Location = New System.Drawing.Point(80, 139)
        Me.CS_UD_PWM_Min.Margin = New System.Windows.Forms.Padding(5)
        Me.CS_UD_PWM_Min.Max = 99.0R
        Me.CS_UD_PWM_Min.Min = 0R
        Me.CS_UD_PWM_Min.Name = "CS_UD_PWM_Min"
        Me.CS_UD_PWM_Min.OPS = ""
        Me.CS_UD_PWM_Min.Size = New System.Drawing.Size(80, 20)
        Me.CS_UD_PWM_Min.ToolTipText = "CS_UD_PWM_Min"
        Me.CS_UD_PWM_Min.Stellen = -1
        Me.CS_UD_PWM_Min.Steps = True
        Me.CS_UD_PWM_Min.DefaultSize = New System.Drawing.Size(80, 20)
        Me.CS_UD_PWM_Min.TabIndex = 100
        Me.CS_UD_PWM_Min.Tag = ""
        Me.CS_UD_PWM_Min.Unit = Calleza.Unit2.Prozent
        Me.CS_UD_PWM_Min.Visible = False
        '
        'CS_UD_PWM_Max
        '
        Me.CS_UD_PWM_Max.Auto = False
        Me.CS_UD_PWM_Max.BackColor = System.Drawing.Color.White
        Me.CS_UD_PWM_Max.ControlText = ""
        Me.CS_UD_PWM_Max.Custom_Format = ""
        Me.CS_UD_PWM_Max.Def = 100.0R
        Me.CS_UD_PWM_Max.Inc = -1.0R
        Me.CS_UD_PWM_Max.LayoutName = "X=2;Y=9"
        Me.CS_UD_PWM_Max.Location = New System.Drawing.Point(80, 160)
        Me.CS_UD_PWM_Max.Margin = New System.Windows.Forms.Padding(5)
        Me.CS_UD_PWM_Max.Max = 100.0R
        Me.CS_UD_PWM_Max.Min = 1.0R
        Me.CS_UD_PWM_Max.Name = "CS_UD_PWM_Max"
        Me.CS_UD_PWM_Max.OPS = ""
        Me.CS_UD_PWM_Max.Size = New System.Drawing.Size(80, 20)
        Me.CS_UD_PWM_Max.ToolTipText = "CS_UD_PWM_Max"
        Me.CS_UD_PWM_Max.Stellen = -1
        Me.CS_UD_PWM_Max.Steps = True
        Me.CS_UD_PWM_Max.DefaultSize = New System.Drawing.Size(80, 20)
        Me.CS_UD_PWM_Max.TabIndex = 100
        Me.CS_UD_PWM_Max.Tag = ""
        Me.CS_UD_PWM_Max.Unit = Calleza.Unit2.Prozent
        Me.CS_UD_PWM_Max.Visible = False
        '
        'CS_LST_PWM_Prescaler
        '
        Me.CS_LST_PWM_Prescaler.BackColor = System.Drawing.Color.White
        Me.CS_LST_PWM_Prescaler.ControlText = "PWM Prescaler"
        Me.CS_LST_PWM_Prescaler.Font = New System.Drawing.Font("Segoe UI", 12.0!, System.Drawing.FontStyle.Regular, System.Drawing.GraphicsUnit.Pixel)
        Me.CS_LST_PWM_Prescaler.Items = ""
        Me.CS_LST_PWM_Prescaler.LayoutName = "X=2;Y=7;ALIGN=R"
        Me.CS_LST_PWM_Prescaler.Location = New System.Drawing.Point(80, 120)
        Me.CS_LST_PWM_Prescaler.Margin = New System.Windows.Forms.Padding(5)
        Me.CS_LST_PWM_Prescaler.Name = "CS_LST_PWM_Prescaler"
        Me.CS_LST_PWM_Prescaler.Size = New System.Drawing.Size(80, 20)
        Me.CS_LST_PWM_Prescaler.ToolTipText = "CS_LST_PWM_Prescaler"
        Me.CS_LST_PWM_Prescaler.DefaultSize = New System.Drawing.Size(80, 20)
        Me.CS_LST_PWM_Prescaler.TabIndex = 100
        Me.CS_LST_PWM_Prescaler.TabStop = False
        Me.CS_LST_PWM_Prescaler.Tag = ""
        Me.CS_LST_PWM_Prescaler.DropType = Calleza.DataDialogType.Normal
        Me.CS_LST_PWM_Prescaler.Visible = False
        '
        'CS_CHK_Spindle_Invert
        '
        Me.CS_CHK_Spindle_Invert.BackColor = System.Drawing.Color.White
        Me.CS_CHK_Spindle_Invert.ControlText = ""
        Me.CS_CHK_Spindle_Invert.DefaultValue = False
        Me.CS_CHK_Spindle_Invert.Font = New System.Drawing.Font("Segoe UI", 12.0!, System.Drawing.FontStyle.Bold, System.Drawing.GraphicsUnit.Pixel)
        Me.CS_CHK_Spindle_Invert.LayoutName = "X=1;Y=11;L=2"
        Me.CS_CHK_Spindle_Invert.Location = New System.Drawing.Point(0, 200)
        Me.CS_CHK_Spindle_Invert.Margin = New System.Windows.Forms.Padding(4)
        Me.CS_CHK_Spindle_Invert.Name = "CS_CHK_Spindle_Invert"
        Me.CS_CHK_Spindle_Invert.Size = New System.Drawing.Size(80, 20)
        Me.CS_CHK_Spindle_Invert.ToolTipText = "CS_CHK_Spindle_Invert"
        Me.CS_CHK_Spindle_Invert.DefaultSize = New System.Drawing.Size(80, 20)
        Me.CS_CHK_Spindle_Invert.TabIndex = 100
        Me.CS_CHK_Spindle_Invert.TabStop = False
        Me.CS_CHK_Spindle_Invert.Visible = False
        '
        'CS_UD_Spindle_Min
        '
        Me.CS_UD_Spindle_Min.Auto = False
        Me.CS_UD_Spindle_Min.BackColor = System.Drawing.Color.White
        Me.CS_UD_Spindle_Min.ControlText = ""
        Me.CS_UD_Spindle_Min.Custom_Format = ""
        Me.CS_UD_Spindle_Min.Def = 8000.0R
        Me.CS_UD_Spindle_Min.Inc = -1.0R
        Me.CS_UD_Spindle_Min.LayoutName = "X=2;Y=5"
        Me.CS_UD_Spindle_Min.Location = New System.Drawing.Point(80, 80)
        Me.CS_UD_Spindle_Min.Margin = New System.Windows.Forms.Padding(5)
        Me.CS_UD_Spindle_Min.Max = 100000.0R
        Me.CS_UD_Spindle_Min.Min = 0R
        Me.CS_UD_Spindle_Min.Name = "CS_UD_Spindle_Min"
        Me.CS_UD_Spindle_Min.OPS = ""
        Me.CS_UD_Spindle_Min.Size = New System.Drawing.Size(80, 20)
        Me.CS_UD_Spindle_Min.ToolTipText = "CS_UD_Spindle_Min"
        Me.CS_UD_Spindle_Min.Stellen = -1
        Me.CS_UD_Spindle_Min.Steps = True
        Me.CS_UD_Spindle_Min.DefaultSize = New System.Drawing.Size(80, 20)
        Me.CS_UD_Spindle_Min.TabIndex = 100
        Me.CS_UD_Spindle_Min.Tag = ""
        Me.CS_UD_Spindle_Min.Unit = Calleza.Unit2.rpm
        Me.CS_UD_Spindle_Min.Visible = False
        '
        'CS_UD_Spindle_Max
        '
        Me.CS_UD_Spindle_Max.Auto = False
        Me.CS_UD_Spindle_Max.BackColor = System.Drawing.Color.White
        Me.CS_UD_Spindle_Max.ControlText = ""
        Me.CS_UD_Spindle_Max.Custom_Format = ""
        Me.CS_UD_Spindle_Max.Def = 24000.0R
        Me.CS_UD_Spindle_Max.Inc = -1.0R
        Me.CS_UD_Spindle_Max.LayoutName = "X=2;Y=6"
        Me.CS_UD_Spindle_Max.Location = New System.Drawing.Point(80, 100)
        Me.CS_UD_Spindle_Max.Margin = New System.Windows.Forms.Padding(5)
        Me.CS_UD_Spindle_Max.Max = 100000.0R
        Me.CS_UD_Spindle_Max.Min = 0R
        Me.CS_UD_Spindle_Max.Name = "CS_UD_Spindle_Max"
        Me.CS_UD_Spindle_Max.OPS = ""
        Me.CS_UD_Spindle_Max.Size = New System.Drawing.Size(80, 20)
        Me.CS_UD_Spindle_Max.ToolTipText = "CS_UD_Spindle_Max"
        Me.CS_UD_Spindle_Max.Stellen = -1
        Me.CS_UD_Spindle_Max.Steps = True
        Me.CS_UD_Spindle_Max.DefaultSize = New System.Drawing.Size(80, 20)
        Me.CS_UD_Spindle_Max.TabIndex = 100
        Me.CS_UD_Spindle_Max.Tag = ""
        Me.CS_UD_Spindle_Max.Unit = Calleza.Unit2.rpm
        Me.CS_UD_Spindle_Max.Visible = False
        '
        'CS_UD_Spindle_Delay
        '
        Me.CS_UD_Spindle_Delay.Auto = False
        Me.CS_UD_Spindle_Delay.BackColor = System.Drawing.Color.White
        Me.CS_UD_Spindle_Delay.ControlText = ""
        Me.CS_UD_Spindle_Delay.Custom_Format = ""
        Me.CS_UD_Spindle_Delay.Def = 0.5R
        Me.CS_UD_Spindle_Delay.Inc = -1.0R
        Me.CS_UD_Spindle_Delay.LayoutName = "X=2;Y=4"
        Me.CS_UD_Spindle_Delay.Location = New System.Drawing.Point(80, 60)
        Me.CS_UD_Spindle_Delay.Margin = New System.Windows.Forms.Padding(5)
        Me.CS_UD_Spindle_Delay.Max = 20.0R
        Me.CS_UD_Spindle_Delay.Min = 0R
        Me.CS_UD_Spindle_Delay.Name = "CS_UD_Spindle_Delay"
        Me.CS_UD_Spindle_Delay.OPS = ""
        Me.CS_UD_Spindle_Delay.Size = New System.Drawing.Size(80, 20)
        Me.CS_UD_Spindle_Delay.ToolTipText = "CS_UD_Spindle_Delay"
        Me.CS_UD_Spindle_Delay.Stellen = -1
        Me.CS_UD_Spindle_Delay.Steps = True
        Me.CS_UD_Spindle_Delay.DefaultSize = New System.Drawing.Size(80, 20)
        Me.CS_UD_Spindle_Delay.TabIndex = 100
        Me.CS_UD_Spindle_Delay.Tag = ""
        Me.CS_UD_Spindle_Delay.Unit = Calleza.Unit2.s
        Me.CS_UD_Spindle_Delay.Visible = False
        '
        'CS_CT_Info
        '
        Me.CS_CT_Info.BackColor = System.Drawing.Color.White
        Me.CS_CT_Info.ControlText = ""
        Me.CS_CT_Info.Font = New System.Drawing.Font("Segoe UI", 13.0!, System.Drawing.FontStyle.Bold, System.Drawing.GraphicsUnit.Pixel)
        Me.CS_CT_Info.LayoutName = ""
        Me.CS_CT_Info.Location = New System.Drawing.Point(692, 1)
        Me.CS_CT_Info.Name = "CS_CT_Info"
        Me.CS_CT_Info.Scrollbars = True
        Me.CS_CT_Info.Size = New System.Drawing.Size(120, 100)
        Me.CS_CT_Info.ToolTipText = ""
        Me.CS_CT_Info.DefaultSize = New System.Drawing.Size(600, 300)
        Me.CS_CT_Info.TabIndex = 100
        Me.CS_CT_Info.TabStop = False
        Me.CS_CT_Info.Tag = ""
        Me.CS_CT_Info.Visible = False
        '
        'CS_TAB
        '
        Me.CS_TAB.BackColor = System.Drawing.Color.LightGray
        Me.CS_TAB.ControlText = "TAB"
        Me.CS_TAB.Font = New System.Drawing.Font("Segoe UI", 12.0!, System.Drawing.FontStyle.Regular, System.Drawing.GraphicsUnit.Pixel)
        Me.CS_TAB.LayoutName = ""
        Me.CS_TAB.Location = New System.Drawing.Point(0, 0)
        Me.CS_TAB.Margin = New System.Windows.Forms.Padding(2, 2, 2, 2)
        Me.CS_TAB.Name = "CS_TAB"
        Me.CS_TAB.Size = New System.Drawing.Size(300, 300)
        Me.CS_TAB.ToolTipText = ""
        Me.CS_TAB.DefaultSize = New System.Drawing.Size(800, 600)
        Me.CS_TAB.Tabcolor = System.Drawing.Color.White
        Me.CS_TAB.TabIndex = 100
        Me.CS_TAB.Tabs = resources.GetString("CS_TAB.Tabs")
        '
        'CS_PNL_Spindle
        '
        Me.CS_PNL_Spindle.BackColor = System.Drawing.Color.White
        Me.CS_PNL_Spindle.Controls.Add(Me.CS_LBL_RPM_CAL)
        Me.CS_PNL_Spindle.Controls.Add(Me.CS_UD_RPM_CAL)
        Me.CS_PNL_Spindle.Controls.Add(Me.CS_LBL_PWM_Max)
        Me.CS_PNL_Spindle.Controls.Add(Me.CS_LBL_Spindle_Preset)
        Me.CS_PNL_Spindle.Controls.Add(Me.CS_LBL_PWM_Min)
        Me.CS_PNL_Spindle.Controls.Add(Me.CS_UD_Spindle_Delay)
        Me.CS_PNL_Spindle.Controls.Add(Me.CS_LBL_PWM_Prescaler)
        Me.CS_PNL_Spindle.Controls.Add(Me.CS_UD_Spindle_Max)
        Me.CS_PNL_Spindle.Controls.Add(Me.CS_LBL_Spindle_Delay)
        Me.CS_PNL_Spindle.Controls.Add(Me.CS_UD_Spindle_Min)
        Me.CS_PNL_Spindle.Controls.Add(Me.CS_LST_Spindle_Preset)
        Me.CS_PNL_Spindle.Controls.Add(Me.CS_LBL_Spindle_Max)
        Me.CS_PNL_Spindle.Controls.Add(Me.CS_CHK_Spindle_Invert)
        Me.CS_PNL_Spindle.Controls.Add(Me.CS_LBL_Spindle_Min)
        Me.CS_PNL_Spindle.Controls.Add(Me.CS_LST_PWM_Prescaler)
        Me.CS_PNL_Spindle.Controls.Add(Me.CS_UD_PWM_Max)
        Me.CS_PNL_Spindle.Controls.Add(Me.CS_UD_PWM_Min)
        Me.CS_PNL_Spindle.Controls.Add(Me.CS_CHK_Spindle_F)
        Me.CS_PNL_Spindle.Controls.Add(Me.CS_CHK_Spindle_On_Off)
        Me.CS_PNL_Spindle.LayoutName = ""
        Me.CS_PNL_Spindle.Location = New System.Drawing.Point(389, 903)
        Me.CS_PNL_Spindle.Name = "CS_PNL_Spindle"
        Me.CS_PNL_Spindle.Size = New System.Drawing.Size(160, 220)
        Me.CS_PNL_Spindle.TabIndex = 100
        Me.CS_PNL_Spindle.Visible = False
        '
        'CS_LBL_RPM_CAL
        '
        Me.CS_LBL_RPM_CAL.ControlText = ""
        Me.CS_LBL_RPM_CAL.Font = New System.Drawing.Font("Segoe UI", 12.0!, System.Drawing.FontStyle.Regular, System.Drawing.GraphicsUnit.Pixel)
        Me.CS_LBL_RPM_CAL.LayoutName = "X=1;Y=10"
        Me.CS_LBL_RPM_CAL.Location = New System.Drawing.Point(0, 180)
        Me.CS_LBL_RPM_CAL.Name = "CS_LBL_RPM_CAL"
        Me.CS_LBL_RPM_CAL.Size = New System.Drawing.Size(80, 20)
        Me.CS_LBL_RPM_CAL.ToolTipText = "CS_UD_RPM_CAL"
        Me.CS_LBL_RPM_CAL.DefaultSize = New System.Drawing.Size(80, 20)
        Me.CS_LBL_RPM_CAL.TabIndex = 101
        Me.CS_LBL_RPM_CAL.Tag = ""
        Me.CS_LBL_RPM_CAL.Text = "RPM 10V Kalibrierung:"
        Me.CS_LBL_RPM_CAL.TextAlign = System.Drawing.ContentAlignment.TopRight
        Me.CS_LBL_RPM_CAL.Visible = False
        '
        'CS_UD_RPM_CAL
        '
        Me.CS_UD_RPM_CAL.Auto = False
        Me.CS_UD_RPM_CAL.BackColor = System.Drawing.Color.White
        Me.CS_UD_RPM_CAL.ControlText = "RPM_CAL"
        Me.CS_UD_RPM_CAL.Custom_Format = ""
        Me.CS_UD_RPM_CAL.Def = 0R
        Me.CS_UD_RPM_CAL.Inc = -1.0R
        Me.CS_UD_RPM_CAL.LayoutName = "X=2;Y=10"
        Me.CS_UD_RPM_CAL.Location = New System.Drawing.Point(80, 180)
        Me.CS_UD_RPM_CAL.Margin = New System.Windows.Forms.Padding(5)
        Me.CS_UD_RPM_CAL.Max = 500.0R
        Me.CS_UD_RPM_CAL.Min = -500.0R
        Me.CS_UD_RPM_CAL.Name = "CS_UD_RPM_CAL"
        Me.CS_UD_RPM_CAL.OPS = ""
        Me.CS_UD_RPM_CAL.Size = New System.Drawing.Size(80, 20)
        Me.CS_UD_RPM_CAL.ToolTipText = "CS_UD_RPM_CAL"
        Me.CS_UD_RPM_CAL.Stellen = -1
        Me.CS_UD_RPM_CAL.Steps = False
        Me.CS_UD_RPM_CAL.DefaultSize = New System.Drawing.Size(80, 20)
        Me.CS_UD_RPM_CAL.TabIndex = 102
        Me.CS_UD_RPM_CAL.Tag = ""
        Me.CS_UD_RPM_CAL.Unit = Calleza.Unit2.None
        Me.CS_UD_RPM_CAL.Visible = False
        '
        'CS_PNL_Inputs
        '
        Me.CS_PNL_Inputs.BackColor = System.Drawing.Color.White
        Me.CS_PNL_Inputs.Controls.Add(Me.CS_LBL_I_Nr)
        Me.CS_PNL_Inputs.Controls.Add(Me.CS_LBL_I_Status)
        Me.CS_PNL_Inputs.Controls.Add(Me.CS_LBL_I_Invertieren)
        Me.CS_PNL_Inputs.Controls.Add(Me.CS_LBL_I_Name)
        Me.CS_PNL_Inputs.Controls.Add(Me.CS_LBL_I_Funktion)
        Me.CS_PNL_Inputs.LayoutName = ""
        Me.CS_PNL_Inputs.Location = New System.Drawing.Point(690, 309)
        Me.CS_PNL_Inputs.Name = "CS_PNL_Inputs"
        Me.CS_PNL_Inputs.Size = New System.Drawing.Size(300, 40)
        Me.CS_PNL_Inputs.TabIndex = 100
        Me.CS_PNL_Inputs.Visible = False
        '
        'CS_LBL_I_Nr
        '
        Me.CS_LBL_I_Nr.ControlText = ""
        Me.CS_LBL_I_Nr.Font = New System.Drawing.Font("Segoe UI", 12.0!, System.Drawing.FontStyle.Regular, System.Drawing.GraphicsUnit.Pixel)
        Me.CS_LBL_I_Nr.LayoutName = "X=1;Y=1"
        Me.CS_LBL_I_Nr.Location = New System.Drawing.Point(0, 0)
        Me.CS_LBL_I_Nr.Name = "CS_LBL_I_Nr"
        Me.CS_LBL_I_Nr.Size = New System.Drawing.Size(60, 20)
        Me.CS_LBL_I_Nr.ToolTipText = "CS_LBL_I_Nr"
        Me.CS_LBL_I_Nr.DefaultSize = New System.Drawing.Size(60, 20)
        Me.CS_LBL_I_Nr.TabIndex = 100
        Me.CS_LBL_I_Nr.Tag = ""
        Me.CS_LBL_I_Nr.Text = "Nr.:"
        Me.CS_LBL_I_Nr.Visible = False
        '
        'CS_PNL_Outputs_A
        '
        Me.CS_PNL_Outputs_A.BackColor = System.Drawing.Color.WhiteSmoke
        Me.CS_PNL_Outputs_A.Controls.Add(Me.CS_PNL_Outputs_I)
        Me.CS_PNL_Outputs_A.Controls.Add(Me.CS_TAB_Outputs)
        Me.CS_PNL_Outputs_A.LayoutName = ""
        Me.CS_PNL_Outputs_A.Location = New System.Drawing.Point(400, 536)
        Me.CS_PNL_Outputs_A.Name = "CS_PNL_Outputs_A"
        Me.CS_PNL_Outputs_A.Size = New System.Drawing.Size(180, 280)
        Me.CS_PNL_Outputs_A.TabIndex = 100
        Me.CS_PNL_Outputs_A.Visible = False
        '
        'CS_PNL_Outputs_I
        '
        Me.CS_PNL_Outputs_I.BackColor = System.Drawing.Color.White
        Me.CS_PNL_Outputs_I.Controls.Add(Me.CS_CHK_O_CNC_Lock)
        Me.CS_PNL_Outputs_I.Controls.Add(Me.CS_CHK_O_Autostop_End)
        Me.CS_PNL_Outputs_I.Controls.Add(Me.CS_CHK_O_Autostop_Pause)
        Me.CS_PNL_Outputs_I.Controls.Add(Me.CS_UD_O_Spindle_Lock)
        Me.CS_PNL_Outputs_I.Controls.Add(Me.CS_EDT_O_Description)
        Me.CS_PNL_Outputs_I.Controls.Add(Me.CS_CHK_O_Autostart_CNC)
        Me.CS_PNL_Outputs_I.Controls.Add(Me.CS_EDT_O_Hotkey)
        Me.CS_PNL_Outputs_I.Controls.Add(Me.CS_EDT_O_Text)
        Me.CS_PNL_Outputs_I.Controls.Add(Me.CS_CHK_O_Autostart_Calleza)
        InitializeComponentPart2()
        InitializeComponentPart3()
        InitializeComponentPart4()
        InitializeComponentPart5()
        InitializeComponentPart6()
        InitializeComponentPart7()
        InitializeComponentPart8()
        InitializeComponentPart9()
        InitializeComponentPart10()
    End Sub
End Class
End Namespace
