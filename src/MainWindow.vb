' Declares fields of the Windows Forms main form in namespace Calleza: a public external Process
' reference, a pair of integer mouse coordinates, a public keypress flag, and WithEvents
' references to menu items, separators, picture buttons, labels, numeric up-down controls and an
' image checkbox. Because each control field is WithEvents, Handles clauses in this class bind to
' whatever control the field currently holds, and assigning a different control to a field moves
' those handlers with it.
Imports System.ComponentModel
Imports System.Security.Permissions
Imports System.Runtime.InteropServices

Namespace Calleza
<Global.Microsoft.VisualBasic.CompilerServices.DesignerGenerated()> _
Partial Public Class mw
    Inherits System.Windows.Forms.Form

    ''' <summary>
    ''' Public, so other classes can read or replace it; it is Nothing until assigned, so any use of
    ''' its members needs a Nothing check first.
    ''' </summary>
    Public DXF_Edit_Process As Process
    ''' <summary>
    ''' Both coordinates are declared together as Integer and start at 0 until code stores a
    ''' position in them; being Private, only this class sets them.
    ''' </summary>
    Private AnchorMouseX, AnchorMouseY As Integer
    ''' <summary>
    ''' Public Boolean that starts as False; any class can set it, so every place that tests it must
    ''' also decide when to reset it.
    ''' </summary>
    Public Ignore_1_Keypress As Boolean

    'Wird vom Windows Form-Designer benötigt.
    Private components As System.ComponentModel.IContainer

    ''' <summary>
    ''' Friend scope lets any code in the same assembly reach these controls, not just this form.
    ''' </summary>
    Friend WithEvents ToolStripSeparator2 As ToolStripSeparator
    Friend WithEvents STDOpenToolStripMenuItem As ToolStripMenuItem
    Friend WithEvents STDSaveToolStripMenuItem As ToolStripMenuItem
    ''' <summary>
    ''' Items typed TipMenuItem sit alongside plain ToolStripMenuItem fields, so code that handles
    ''' menu items generically must allow for both types.
    ''' </summary>
    Friend WithEvents MW_MNU_Tools_Def_Open As TipMenuItem
    Friend WithEvents MW_MNU_Tools_Def_Save As TipMenuItem
    Friend WithEvents ToolStripSeparator4 As ToolStripSeparator
    Friend WithEvents TabmarkToolStripMenuItem As ToolStripMenuItem
    Friend WithEvents ToolStripSeparator6 As ToolStripSeparator
    Friend WithEvents MW_MNU_Tabs_Mark As TipMenuItem
    Friend WithEvents MWMNUDXFEditToolStripMenuItem As ToolStripMenuItem
    Friend WithEvents MW_MNU_DXF_Edit As TipMenuItem
    Friend WithEvents MW_CHK_T_Grid_Align As ImageCheckBox
    Friend WithEvents MW_MNU_Tools_Import As TipMenuItem
    Friend WithEvents MW_MNU_Tools_Export As TipMenuItem
    Friend WithEvents ToolStripSeparator7 As ToolStripSeparator
    Friend WithEvents MW_BTN_Text_Carve_Inside As PictureButton
    Friend WithEvents MW_BTN_Text_Pocket_Outside As PictureButton
    Friend WithEvents MW_BTN_Text_Carve_Outside As PictureButton
    Friend WithEvents MW_BTN_Text_Layer As PictureButton
    Friend WithEvents MW_BTN_Text_Outside As PictureButton
    Friend WithEvents MW_BTN_Text_Inside As PictureButton
    Friend WithEvents MW_BTN_Text_Engraving As PictureButton
    Friend WithEvents MW_BTN_Text_Pocket_Inside As PictureButton
    ''' <summary>
    ''' Each LabelControl here is declared directly before a NumericUpDownControl with the same
    ''' suffix, giving six label and value pairs.
    ''' </summary>
    Friend WithEvents MW_LBL_Text_Line_Space As LabelControl
    Friend WithEvents MW_UD_Text_Line_Space As NumericUpDownControl
    Friend WithEvents MW_LBL_Text_Char_Space As LabelControl
    Friend WithEvents MW_UD_Text_Char_Space As NumericUpDownControl
    Friend WithEvents MW_LBL_Text_Word_Space As LabelControl
    Friend WithEvents MW_UD_Text_Word_Space As NumericUpDownControl
    Friend WithEvents MW_LBL_Text_Base_Space As LabelControl
    Friend WithEvents MW_UD_Text_Base_Space As NumericUpDownControl
    Friend WithEvents MW_LBL_Text_Start_Space As LabelControl
    Friend WithEvents MW_UD_Text_Start_Space As NumericUpDownControl
    Friend WithEvents MW_MNU_Add As TipMenuItem
    Friend WithEvents MW_LBL_Text_Char_Width As LabelControl
    Friend WithEvents MW_UD_Text_Char_Width As NumericUpDownControl
    Friend WithEvents MW_MNU_Last_Files As TipMenuItem
    Friend WithEvents MW_MNU_Setup_Save As TipMenuItem
    Friend WithEvents MW_MNU_Setup_Restore As TipMenuItem
    Friend WithEvents ToolStripSeparator8 As ToolStripSeparator
    Friend WithEvents MW_MNU_Auto_RO As TipMenuItem
    Friend WithEvents HilfeToolStripMenuItem As ToolStripMenuItem
    Friend WithEvents MW_MNU_Help As TipMenuItem
    Friend WithEvents ToolStripSeparator9 As ToolStripSeparator
    Friend WithEvents MW_MNU_Translate As TipMenuItem
    Friend WithEvents ToolStripSeparator10 As ToolStripSeparator
    Friend WithEvents MW_MNU_OBJ_2_DRW As TipMenuItem
    Friend WithEvents MW_BTN_SM_OBJ As PictureButton
    Friend WithEvents MW_BTN_SM_DRW As PictureButton
    Friend WithEvents MW_BTN_SM_LAYER As PictureButton
    Friend WithEvents MW_BTN_SM_FILE As PictureButton
    Friend WithEvents ToolStripSeparator11 As ToolStripSeparator
    Friend WithEvents MW_MNU_Anfasen As TipMenuItem
    Friend WithEvents MW_MNU_Dowel As TipMenuItem
    Friend WithEvents MW_MNU_Gehrung As TipMenuItem
    Friend WithEvents MW_MNU_Auto_Separator1 As ToolStripSeparator
    Friend WithEvents MW_MNU_Template_Open As TipMenuItem
    Friend WithEvents MW_MNU_Template_Save As TipMenuItem
    Friend WithEvents ToolStripSeparator13 As ToolStripSeparator
    Friend WithEvents MW_MNU_Setup_Preset As TipMenuItem
End Class
End Namespace
