Namespace Calleza
Partial Class CncDialog
    Inherits DialogBase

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

    ' The controls that InitializeComponent (CncDialog.Designer.vb) creates and that
    ' CncDialog.Fields.Designer.vb does not declare.
    Friend WithEvents CNC_PNL_TLM As LayoutPanel
    Friend WithEvents CNC_LST_TLM_Missing As GridList
    Friend WithEvents CNC_LBL_Tool_2 As LabelControl
    Friend WithEvents CNC_LST_TLM_Sockets As GridList
    Friend WithEvents CNC_LST_TLM As GridList
    Friend WithEvents CNC_BTN_Load_Spindle As PictureButton
    Friend WithEvents CNC_BTN_Unload_Spindle As PictureButton
    Friend WithEvents CNC_LBL_Tool_1 As LabelControl
    Friend WithEvents CNC_BTN_ATC_Measure As PictureButton
    Friend WithEvents CNC_LBL_TLM As LabelControl
    Friend WithEvents CNC_BTN_LVL_R As PictureButton
    Friend WithEvents CNC_LBL_LVL_Z As LabelControl
    Friend WithEvents CNC_LBL_LVL_D As LabelControl
    Friend WithEvents CNC_LBL_LVL_Y As LabelControl
    Friend WithEvents CNC_LBL_LVL_X As LabelControl
    Friend WithEvents CNC_pnl_Planen As LayoutPanel
    Friend WithEvents CNC_BTN_LVL_LP As PictureButton
    Friend WithEvents CNC_BTN_LVL_Add_Point As PictureButton
    Friend WithEvents CNC_LBL_LVL_XY As LabelControl
    Friend WithEvents CNC_UD_LVL_XY As NumericUpDownControl
    Friend WithEvents CNC_LBL_LVL_DPP As LabelControl
    Friend WithEvents CNC_UD_LVL_DPP As NumericUpDownControl
    Friend WithEvents CNC_BTN_LVL_C As PictureButton
    Friend WithEvents CNC_LBL_LVL As LabelControl
    Friend WithEvents CNC_BTN_LVL As PictureButton
    Friend WithEvents CNC_BTN_Setup As PictureButton
    Friend WithEvents CNC_PIC_Stop As CustomPictureBox
    Friend WithEvents CNC_PNL_EPP As LayoutPanel
    Friend WithEvents CNC_CHK_Shutdown As ImageCheckBox
    Friend WithEvents CNC_BTN_RG60 As PictureButton
    Friend WithEvents CNC_BTN_RG45 As PictureButton
    Friend WithEvents CNC_BTN_RG As PictureButton
    Friend WithEvents CNC_CHK_EPP_Halten As ImageCheckBox
    Friend WithEvents CNC_BTN_RG20 As PictureButton
    Friend WithEvents CNC_UD_EPP_Länge As NumericUpDownControl
    Friend WithEvents CNC_EDT_EPP_Blöcke As CellEditor
    Friend WithEvents CNC_BTN_AT_IS As PictureButton
    Friend WithEvents CNC_BTN_AT_DC As PictureButton
    Friend WithEvents CNC_BTN_Touch As PictureButton
    Friend WithEvents CNC_SLD_MMS As _Slider
End Class
End Namespace
