Namespace Calleza
<Global.Microsoft.VisualBasic.CompilerServices.DesignerGenerated()> _
Partial Public Class CncSettingsDialog
    Inherits DialogBase

    'Wird vom Windows Form-Designer benötigt.
    Private components As System.ComponentModel.IContainer

    ''' <summary>
    ''' The pin labels run from 1 to 8, but the pin dropdowns below are numbered 1 to 9, 14, 16 and
    ''' 17. Dropdowns 9, 14, 16 and 17 have no label field with the same number, so code that pairs
    ''' a label with a dropdown by number must allow for a missing label.
    ''' </summary>
    Friend WithEvents CS_LBL_Pin_8 As LabelControl
    Friend WithEvents CS_LBL_Pin_7 As LabelControl
    Friend WithEvents CS_LBL_Pin_6 As LabelControl
    Friend WithEvents CS_LBL_Pin_5 As LabelControl
    Friend WithEvents CS_LBL_Pin_4 As LabelControl
    Friend WithEvents CS_LBL_Pin_3 As LabelControl
    Friend WithEvents CS_LBL_Pin_2 As LabelControl
    Friend WithEvents CS_LBL_Pin_1 As LabelControl
    ''' <summary>
    ''' The pin numbers skip 10 to 13 and 15, so a loop that builds these field names from a
    ''' continuous range of numbers would miss some dropdowns and reach names that are not declared.
    ''' Because each field is declared WithEvents, any Handles clause naming it receives the events
    ''' of whatever instance it currently holds, and assigning a new instance moves those handlers
    ''' to the new one.
    ''' </summary>
    Friend WithEvents CS_LST_Pin_17 As DropDown2
    Friend WithEvents CS_LST_Pin_16 As DropDown2
    Friend WithEvents CS_LST_Pin_14 As DropDown2
    Friend WithEvents CS_LST_Pin_9 As DropDown2
    Friend WithEvents CS_LST_Pin_8 As DropDown2
    Friend WithEvents CS_LST_Pin_7 As DropDown2
    Friend WithEvents CS_LST_Pin_6 As DropDown2
    Friend WithEvents CS_LST_Pin_5 As DropDown2
    Friend WithEvents CS_LST_Pin_4 As DropDown2
    Friend WithEvents CS_LST_Pin_3 As DropDown2
    Friend WithEvents CS_LST_Pin_2 As DropDown2
    Friend WithEvents CS_LST_Pin_1 As DropDown2
    Friend WithEvents CS_CHK_O_CNC_Lock As ImageCheckBox
    ''' <summary>
    ''' The TP fields that follow come in pairs of one LabelControl and one NumericUpDownControl,
    ''' for F, Margin_X, Margin_Y, Margin_Z, Touch_Dist and Angle_Dist, six pairs in all. They are
    ''' interleaved rather than grouped, so find a pair's partner by its suffix, not by its
    ''' position.
    ''' </summary>
    Friend WithEvents CS_PNL_Tastblock As LayoutPanel
    Friend WithEvents CS_LBL_TP_Touch_Dist As LabelControl
    Friend WithEvents CS_LBL_TP_F As LabelControl
    Friend WithEvents CS_LBL_TP_Margin_X As LabelControl
    Friend WithEvents CS_UD_TP_F As NumericUpDownControl
    Friend WithEvents CS_LBL_TP_Margin_Y As LabelControl
    Friend WithEvents CS_UD_TP_Margin_X As NumericUpDownControl
    Friend WithEvents CS_LBL_TP_Margin_Z As LabelControl
    Friend WithEvents CS_UD_TP_Margin_Y As NumericUpDownControl
    Friend WithEvents CS_LBL_TP_Angle_Dist As LabelControl
    Friend WithEvents CS_UD_TP_Margin_Z As NumericUpDownControl
    Friend WithEvents CS_UD_TP_Touch_Dist As NumericUpDownControl
    Friend WithEvents CS_UD_TP_Angle_Dist As NumericUpDownControl
    Friend WithEvents CS_PNL_Keys As LayoutPanel
    Friend WithEvents CS_LBL_Key_OVR As LabelControl
    Friend WithEvents CS_EDT_Key_OVR As CellEditor
    ''' <summary>
    ''' The D_ fields form ten triples of picture, editor and label, with the suffixes N, NE, E, SE,
    ''' S, SW, W, NW, UP and DN. Each suffix appears once in each of the three kinds, so adding or
    ''' renaming one direction means changing all three fields together.
    ''' </summary>
    Friend WithEvents CS_pic_Key_D_NW As RenderedPicture
    Friend WithEvents CS_CHK_Mouse_ENA As ImageCheckBox
    Friend WithEvents CS_pic_Key_D_SW As RenderedPicture
    Friend WithEvents CS_CHK_Touch_ENA As ImageCheckBox
    Friend WithEvents CS_EDT_Key_D_S As CellEditor
    Friend WithEvents CS_pic_Key_D_S As RenderedPicture
    Friend WithEvents CS_EDT_Key_D_N As CellEditor
    Friend WithEvents CS_pic_Key_D_W As RenderedPicture
    Friend WithEvents CS_EDT_Key_D_SE As CellEditor
    Friend WithEvents CS_pic_Key_D_UP As RenderedPicture
    Friend WithEvents CS_EDT_Key_D_W As CellEditor
    Friend WithEvents CS_pic_Key_D_DN As RenderedPicture
    Friend WithEvents CS_EDT_Key_D_E As CellEditor
    Friend WithEvents CS_pic_Key_D_E As RenderedPicture
    Friend WithEvents CS_EDT_Key_D_UP As CellEditor
    Friend WithEvents CS_pic_Key_D_SE As RenderedPicture
    Friend WithEvents CS_EDT_Key_D_NW As CellEditor
    Friend WithEvents CS_pic_Key_D_NE As RenderedPicture
    Friend WithEvents CS_EDT_Key_D_DN As CellEditor
    Friend WithEvents CS_pic_Key_D_N As RenderedPicture
    Friend WithEvents CS_EDT_Key_D_NE As CellEditor
    ''' <summary>
    ''' KB_EN, S_UP, S_DN, F_UP and F_DN each pair one LabelControl with one CellEditor, as do OVR
    ''' and SS above and below. CS_LBL_Key and CS_LBL_Feed have no editor of the same suffix.
    ''' </summary>
    Friend WithEvents CS_LBL_Key_KB_EN As LabelControl
    Friend WithEvents CS_EDT_Key_D_SW As CellEditor
    Friend WithEvents CS_LBL_Key_S_DN As LabelControl
    Friend WithEvents CS_EDT_Key_KB_EN As CellEditor
    Friend WithEvents CS_LBL_Key_S_UP As LabelControl
    Friend WithEvents CS_EDT_Key_F_UP As CellEditor
    Friend WithEvents CS_LBL_Key_F_DN As LabelControl
    Friend WithEvents CS_EDT_Key_F_DN As CellEditor
    Friend WithEvents CS_LBL_Key_F_UP As LabelControl
    Friend WithEvents CS_EDT_Key_S_UP As CellEditor
    Friend WithEvents CS_LBL_Key_D_NW As LabelControl
    Friend WithEvents CS_EDT_Key_S_DN As CellEditor
    Friend WithEvents CS_LBL_Key_D_W As LabelControl
    Friend WithEvents CS_LBL_Key_SS As LabelControl
    Friend WithEvents CS_LBL_Key_D_SW As LabelControl
    Friend WithEvents CS_LBL_Key As LabelControl
    Friend WithEvents CS_LBL_Key_D_S As LabelControl
    Friend WithEvents CS_LBL_Feed As LabelControl
    Friend WithEvents CS_LBL_Key_D_DN As LabelControl
    Friend WithEvents CS_LBL_Key_S_1 As LabelControl
    Friend WithEvents CS_LBL_Key_D_UP As LabelControl
    Friend WithEvents CS_LBL_Key_S_2 As LabelControl
    Friend WithEvents CS_LBL_Key_D_SE As LabelControl
    Friend WithEvents CS_EDT_Key_SS As CellEditor
    Friend WithEvents CS_LBL_Key_D_E As LabelControl
    Friend WithEvents CS_EDT_Key_S_2 As CellEditor
    Friend WithEvents CS_LBL_Key_D_NE As LabelControl
    ''' <summary>
    ''' CS_UD_S_1 to CS_UD_S_5, CS_EDT_Key_S_1 to CS_EDT_Key_S_5 and MouseWheelUpDown1 to
    ''' MouseWheelUpDown5 form three sets of five numbered fields. Code matching them by number
    ''' needs all three sets to keep the same count.
    ''' </summary>
    Friend WithEvents CS_UD_S_2 As NumericUpDownControl
    Friend WithEvents CS_LBL_Key_D_N As LabelControl
    Friend WithEvents CS_UD_S_3 As NumericUpDownControl
    Friend WithEvents CS_UD_S_5 As NumericUpDownControl
    ''' <summary>
    ''' This checkbox, together with CS_CHK_Mouse_ENA and CS_CHK_Touch_ENA above, gives three
    ''' separate ImageCheckBox fields. Nothing declared here links their checked states to one
    ''' another.
    ''' </summary>
    Friend WithEvents CS_CHK_Keyboard_ENA As ImageCheckBox
    Friend WithEvents CS_UD_S_1 As NumericUpDownControl
    Friend WithEvents CS_UD_S_4 As NumericUpDownControl
    Friend WithEvents CS_LBL_Key_S_5 As LabelControl
    Friend WithEvents CS_EDT_Key_S_3 As CellEditor
    Friend WithEvents CS_LBL_Key_S_4 As LabelControl
    Friend WithEvents CS_EDT_Key_S_4 As CellEditor
    Friend WithEvents CS_LBL_Key_S_3 As LabelControl
    Friend WithEvents CS_EDT_Key_S_5 As CellEditor
    Friend WithEvents CS_CT_Gamepad As LinkedTextView
    ''' <summary>
    ''' The WC fields pair a label with a NumericUpDownControl for X, Y and each of the four margins
    ''' (Left, Right, Top and Bottom). The path uses three controls: a label, a CellEditor and a
    ''' PictureButton.
    ''' </summary>
    Friend WithEvents CS_PNL_Webcam As LayoutPanel
    Friend WithEvents CS_LBL_WC_Y As LabelControl
    Friend WithEvents CS_LBL_WC_Path As LabelControl
    Friend WithEvents CS_LBL_WC_X As LabelControl
    Friend WithEvents CS_BTN_WC_Path As PictureButton
    Friend WithEvents CS_LBL_WC_M_Bottom As LabelControl
    Friend WithEvents CS_UD_WC_M_Left As NumericUpDownControl
    Friend WithEvents CS_LBL_WC_M_Top As LabelControl
    Friend WithEvents CS_UD_WC_M_Right As NumericUpDownControl
    Friend WithEvents CS_LBL_WC_M_Right As LabelControl
    Friend WithEvents CS_UD_WC_M_Top As NumericUpDownControl
    Friend WithEvents CS_LBL_WC_M_Left As LabelControl
    Friend WithEvents CS_UD_WC_M_Bottom As NumericUpDownControl
    Friend WithEvents CS_UD_WC_X As NumericUpDownControl
    Friend WithEvents CS_CHK_WC_Align As ImageCheckBox
    Friend WithEvents CS_UD_WC_Y As NumericUpDownControl
    Friend WithEvents CS_EDT_WC_Path As CellEditor
    Friend WithEvents CS_PNL_Sensors As LayoutPanel
    ''' <summary>
    ''' This is a GridList, not a DropDown2 like the other CS_LST_ fields.
    ''' </summary>
    Friend WithEvents CS_LST_S_Conversion As GridList
    ''' <summary>
    ''' Only one CS_PNL_Sensor and one set of S_ controls are declared next to this tab strip.
    ''' Whatever a tab selects therefore has to be shown through these same controls, not through a
    ''' separate set of fields for each tab.
    ''' </summary>
    Friend WithEvents CS_TAB_Sensors As TabStrip
    Friend WithEvents CS_PNL_Sensor As LayoutPanel
    Friend WithEvents CS_CHK_S_Show As ImageCheckBox
    ''' <summary>
    ''' The view range and the OK range each split into a _Min and a _Max NumericUpDownControl under
    ''' a single range label. Any rule that keeps the lower bound below the upper one has to read
    ''' both controls together, because neither field holds the pair alone.
    ''' </summary>
    Friend WithEvents CS_UD_S_View_Min As NumericUpDownControl
    Friend WithEvents CS_LBL_S_View_Range As LabelControl
    Friend WithEvents CS_EDT_S_Name As CellEditor
    Friend WithEvents CS_LBL_S_Name As LabelControl
    Friend WithEvents CS_UD_S_View_Max As NumericUpDownControl
    Friend WithEvents CS_UD_S_OK_Max As NumericUpDownControl
    Friend WithEvents CS_UD_S_OK_Min As NumericUpDownControl
    Friend WithEvents CS_LBL_S_OK_Range As LabelControl
    Friend WithEvents CS_LBL_S_Typ As LabelControl
    Friend WithEvents CS_LST_S_Typ As DropDown2
    ''' <summary>
    ''' Raw and Value each pair a NumericUpDownControl with a label. Preset and Typ pair a DropDown2
    ''' with a label, and Conversion pairs the GridList with a label.
    ''' </summary>
    Friend WithEvents CS_UD_S_Raw As NumericUpDownControl
    Friend WithEvents CS_LBL_S_Raw As LabelControl
    Friend WithEvents CS_UD_S_Value As NumericUpDownControl
    Friend WithEvents CS_LBL_S_Value As LabelControl
    Friend WithEvents CS_LBL_S_Preset As LabelControl
    Friend WithEvents CS_LST_S_Preset As DropDown2
    Friend WithEvents CS_LBL_S_Conversion As LabelControl
    ''' <summary>
    ''' Two MMS panels share one tab strip, and CS_UD_MMS_Pulse_Length is the only MMS value control
    ''' declared here.
    ''' </summary>
    Friend WithEvents CS_PNL_MMS1 As LayoutPanel
    Friend WithEvents CS_PNL_MMS2 As LayoutPanel
    Friend WithEvents CS_TAB_MMS As TabStrip
    Friend WithEvents CS_LBL_MMS_Pulse_Length As LabelControl
    Friend WithEvents CS_UD_MMS_Pulse_Length As NumericUpDownControl
    ''' <summary>
    ''' The ATC and TLS fields pair each label with the control of the same suffix. Choices use
    ''' DropDown2, and numeric settings use NumericUpDownControl. Renaming any of these fields
    ''' breaks every Handles clause that names it.
    ''' </summary>
    Friend WithEvents CS_LBL_ATC_Out_Tool_Release As LabelControl
    Friend WithEvents CS_LST_ATC_Out_Tool_Release As DropDown2
    Friend WithEvents CS_LBL_ATC_Out_Cleaning As LabelControl
    Friend WithEvents CS_LST_ATC_Out_Cleaning As DropDown2
    Friend WithEvents CS_LBL_TLS_Out_Blow As LabelControl
    Friend WithEvents CS_LST_TLS_Out_Blow As DropDown2
    Friend WithEvents CS_LBL_TLS_Out_Cover As LabelControl
    Friend WithEvents CS_LST_TLS_Out_Cover As DropDown2
    Friend WithEvents CS_LBL_TLS_Mode As LabelControl
    Friend WithEvents CS_LST_TLS_Mode As DropDown2
    Friend WithEvents CS_UD_TLS_Z_Approach As NumericUpDownControl
    Friend WithEvents CS_LBL_TLS_Z_Approach As LabelControl
    Friend WithEvents CS_LBL_TLS_Remeasure_Freqency As LabelControl
    Friend WithEvents CS_LST_TLS_Remeasure_Freqency As DropDown2
    Friend WithEvents CS_LBL_TLS_Remeasure_Height As LabelControl
    Friend WithEvents CS_UD_TLS_Remeasure_Height As NumericUpDownControl
    Friend WithEvents CS_LBL_TLS_Remeasure_Tolerance As LabelControl
    Friend WithEvents CS_UD_TLS_Remeasure_Tolerance As NumericUpDownControl
    Friend WithEvents CS_LBL_TLS_Active As LabelControl
    Friend WithEvents CS_LST_TLS_Active As DropDown2
    Friend WithEvents CS_UD_ATC_Out_Tool_Release_Delay As NumericUpDownControl
    Friend WithEvents CS_LBL_ATC_Out_Tool_Release_Delay As LabelControl
    Friend WithEvents CS_UD_ATC_Air_Pressure_Min As NumericUpDownControl
    Friend WithEvents CS_LBL_ATC_Air_Pressure_Min As LabelControl
    Friend WithEvents CS_LBL_ATC_Air_Pressure_In As LabelControl
    Friend WithEvents CS_LST_ATC_Air_Pressure_In As DropDown2
    ''' <summary>
    ''' Neither CS_CHK_ATC_T1_Probe nor CS_LST_S_Ignore has a label field with the same suffix,
    ''' unlike the controls around them.
    ''' </summary>
    Friend WithEvents CS_CHK_ATC_T1_Probe As ImageCheckBox
    Friend WithEvents CS_LST_S_Ignore As DropDown2
    Friend WithEvents CS_BTN_HW_Prog As PictureButton
    ''' <summary>
    ''' This WC checkbox is declared apart from the other WC fields. Code that collects the WC
    ''' controls by prefix must also include this one.
    ''' </summary>
    Friend WithEvents CS_CHK_WC_Crosshairs As ImageCheckBox
    ''' <summary>
    ''' RPM_CAL follows the same label and NumericUpDownControl pairing as the other numeric
    ''' settings.
    ''' </summary>
    Friend WithEvents CS_LBL_RPM_CAL As LabelControl
    Friend WithEvents CS_UD_RPM_CAL As NumericUpDownControl

    ''' <summary>
    ''' The array is Nothing until assigned. Reading Length or indexing it before then throws a
    ''' NullReferenceException.
    ''' </summary>
    Dim Portlist() As String
    ''' <summary>
    ''' A DateTime field starts at DateTime.MinValue. The first comparison against the current time
    ''' therefore reads as a very long elapsed interval.
    ''' </summary>
    Dim Port_Check As DateTime

End Class
End Namespace
