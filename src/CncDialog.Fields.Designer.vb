Namespace Calleza
Partial Class CncDialog
    Inherits DialogBase

    Friend WithEvents CNC_EDT_S As CellEditor
    Friend WithEvents CNC_EDT_F As CellEditor
    Friend WithEvents CNC_EDT_Pos_Z As CellEditor
    Friend WithEvents CNC_EDT_Pos_Y As CellEditor
    Friend WithEvents CNC_EDT_Pos_X As CellEditor
    Friend WithEvents CNC_EDT_CMD As CellEditor
    Friend WithEvents CNC_BTN_Play As PictureButton
    Friend WithEvents CNC_PIC_MM As CustomPictureBox
    Friend WithEvents CNC_LST_Code As _Code_List
    Friend WithEvents CNC_Anzeige As _Viewport
    Friend WithEvents CNC_BTN_Open As PictureButton
    Friend WithEvents CNC_BTN_AT As PictureButton
    Friend WithEvents CNC_BTN_Längensensor As PictureButton
    Friend WithEvents CNC_BTN_Surfacescan As PictureButton
    Friend WithEvents CNC_BTN_Schleppmesser As PictureButton
    Friend WithEvents CNC_BTN_Home As PictureButton
    Friend WithEvents CNC_BTN_Keyboard As PictureButton
    Friend WithEvents CNC_BTN_Spindle As PictureButton
    Friend WithEvents CNC_LBL_AT_Title As LabelControl
    Friend WithEvents CNC_BTN_CNC As PictureButton
    Friend WithEvents CNC_BTN_Webcam As PictureButton
    Friend WithEvents CNC_SLD_F As _Slider
    Friend WithEvents CNC_SLD_S As _Slider
    Friend WithEvents CNC_LBL_Pos_X As CellEditor
    Friend WithEvents CNC_LBL_Pos_Y As CellEditor
    Friend WithEvents CNC_LBL_Pos_Z As CellEditor
    Friend WithEvents CNC_LBL_F As CellEditor
    Friend WithEvents CNC_LBL_S As CellEditor
    Friend WithEvents CNC_BTN_AT_X1 As PictureButton
    Friend WithEvents CNC_BTN_AT_Z As PictureButton
    Friend WithEvents CNC_BTN_AT_Y1 As PictureButton
    Friend WithEvents CNC_BTN_AT_Y2 As PictureButton
    Friend WithEvents CNC_BTN_AT_X2 As PictureButton
    Friend WithEvents CNC_UD_AT_D As NumericUpDownControl
    Friend WithEvents CNC_UD_AT_H As NumericUpDownControl
    Friend WithEvents CNC_BTN_AT_P As PictureButton
    Friend WithEvents CNC_CT_AT_Info As LinkedTextView
    Friend WithEvents CNC_UD_Tasttiefe As NumericUpDownControl
    Friend WithEvents CNC_BTN_AT_XYZ As PictureButton
    Friend WithEvents CNC_BTN_AT_EA As PictureButton
    Friend WithEvents CNC_BTN_AT_CR As PictureButton
    Friend WithEvents CNC_BTN_AT_CRA As PictureButton
    Friend WithEvents CNC_BTN_AT_CC As PictureButton
    Friend WithEvents CNC_BTN_AT_Auto As PictureButton
    Friend WithEvents CNC_BTN_Autotouch_XYZ As PictureButton
    Friend WithEvents CNC_BTN_Autotouch_XYZA As PictureButton
    Friend WithEvents CNC_UD_Grid As NumericUpDownControl
    Friend WithEvents CNC_UD_Retract As NumericUpDownControl
    Friend WithEvents CNC_BTN_Scan As PictureButton
    Friend WithEvents CNC_BTN_TLM As PictureButton
    Friend WithEvents CNC_UD_LVL_X As NumericUpDownControl
    Friend WithEvents CNC_UD_LVL_Y As NumericUpDownControl
    Friend WithEvents CNC_UD_LVL_D As NumericUpDownControl
    Friend WithEvents CNC_UD_LVL_Z As NumericUpDownControl
    Friend WithEvents CNC_LBL_AT_D As LabelControl
    Friend WithEvents CNC_LBL_AT_H As LabelControl
    Friend WithEvents CNC_LBL_Tasttiefe As LabelControl
    Friend WithEvents CNC_LBL_Raster As LabelControl
    Friend WithEvents CNC_LBL_Rückzug As LabelControl
    Friend WithEvents CNC_PNL_AT As LayoutPanel
    Friend WithEvents CNC_PNL_AT_XYZ As LayoutPanel
End Class
End Namespace
