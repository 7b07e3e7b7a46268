Namespace Calleza
Partial Class mw
    Inherits System.Windows.Forms.Form


    Friend WithEvents MW_UD_T_Scale_Height As NumericUpDownControl
    Friend WithEvents MW_UD_T_Scale_Width As NumericUpDownControl
    Friend WithEvents MW_MNU_Tabs_Reverse As TipMenuItem
    Friend WithEvents ToolStripSeparator1 As System.Windows.Forms.ToolStripSeparator
    Friend WithEvents MW_BTN_T_Tile_XY As PictureButton
    Friend WithEvents MW_BTN_T_Tile_R As PictureButton
    Friend WithEvents MW_CHK_T_Tile_Group As ImageCheckBox
    Friend WithEvents MW_CHK_T_Tile_Verteilen As ImageCheckBox
    Friend WithEvents MW_UD_T_Tile_A As NumericUpDownControl
    Friend WithEvents MW_Edit_btn_Group As PictureButton
    Friend WithEvents MW_Edit_btn_Ungroup As PictureButton
    Friend WithEvents MW_Edit_btn_Delete As PictureButton
    Friend WithEvents MW_Edit_btn_Paste As PictureButton
    Friend WithEvents MW_Edit_btn_Copy As PictureButton
    Friend WithEvents MW_BTN_Pocket As PictureButton
    Friend WithEvents MW_BTN_Island As PictureButton
    Friend WithEvents MW_BTN_Overcut As PictureButton
    Friend WithEvents MW_BTN_Start As PictureButton
    Friend WithEvents MW_BTN_Lead_In As PictureButton
    Friend WithEvents MW_BTN_Tabs As PictureButton
    Friend WithEvents MW_LST_Pocket_Strategy As DropDown2
    Friend WithEvents MW_LST_Fasenwerkzeug As DropDown2
    Friend WithEvents MW_UD_Fasenbreite As NumericUpDownControl
    Friend WithEvents MW_EDT_Name As CellEditor
    Friend WithEvents MW_UD_Carve_Width As NumericUpDownControl
    Friend WithEvents MW_UD_Depth As NumericUpDownControl
    Friend WithEvents MW_UD_Tab_Length As NumericUpDownControl
    Friend WithEvents MW_UD_Start_Depth As NumericUpDownControl
    Friend WithEvents MW_UD_Tab_Height As NumericUpDownControl
    Friend WithEvents MW_UD_Allowance As NumericUpDownControl
    Friend WithEvents MW_UD_Order As NumericUpDownControl
    Friend WithEvents MW_LST_Schlichtwerkzeug As DropDown2
    Friend WithEvents MW_LST_Parametersatz As DropDown2
    Friend WithEvents MW_MNU_Tools As TipMenuItem
    Friend WithEvents MW_MNU_Tools_Open As TipMenuItem
    Friend WithEvents MW_MNU_Tools_Add As TipMenuItem
    Friend WithEvents MW_MNU_Tools_Save As TipMenuItem
    Friend WithEvents MW_MNU_Tools_View As TipMenuItem
    Friend WithEvents MW_MNU_Tools_Setup As TipMenuItem
    Friend WithEvents MW_BTN_AM_T_Ref As PictureButton
    Friend WithEvents MW_UD_T_Stamp_Angle As NumericUpDownControl
    Friend WithEvents MW_UD_Text_Size As NumericUpDownControl
    Friend WithEvents MW_LST_Text_Font As DropDown2
    Friend WithEvents MW_BTN_Text_Italic As PictureButton
    Friend WithEvents MW_BTN_Text_Bold As PictureButton
    Friend WithEvents MW_BTN_Text_Justify As PictureButton
    Friend WithEvents MW_BTN_Text_Right As PictureButton
    Friend WithEvents MW_BTN_Text_Center As PictureButton
    Friend WithEvents MW_BTN_Text_Left As PictureButton
    Friend WithEvents MW_BTN_Text_Border As PictureButton
    Friend WithEvents MW_BTN_Text_OK As PictureButton
    Friend WithEvents MW_LST_Tools As ToolList
    Friend WithEvents MW_MNU_Licenses As TipMenuItem
    Public WithEvents MW_Anzeige As System.Windows.Forms.PictureBox

End Class
End Namespace
