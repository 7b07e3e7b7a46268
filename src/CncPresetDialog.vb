' Lets the user set the CNC length and feed and apply presets. Shown copies the stored settings
' into the dropdowns, and the shared change handler writes the user's choices back.
Namespace Calleza
Public Class CncPresetDialog : Inherits DialogBase
    Private Sub _L() Handles MyBase.Load
        Einstellungen.CAM_Setup_Changed = True
        AddHandler Global_Events.Change, AddressOf _C
    End Sub
    Private Sub _SN() Handles MyBase.Shown
        LengthDropDown.Set_Tag_I(Einstellungen.Length_CNC)
        FeedDropDown.Set_Tag_I(Einstellungen.Feed_CNC)
        List_PPs(PPP_LST_Presets)
        Grid_Layout(Me, "RS", Nothing)
        Adjust_ClientSize(Me, False)
    End Sub
    Private Sub _C(ByVal e As eInfo)
        ' Events for which EV_Filter with the "PPP_" prefix returns True are dropped; the rest are
        ' routed by the sending control's text.
        If EV_Filter(e, "PPP_") Then Exit Sub
        Select Case e.ControlText
            Case "Preset" : PP.Preset(e.Text, e.Tag_S)
            Case "L" : Einstellungen.Length_CNC = e.Tag_I
            Case "F" : Einstellungen.Feed_CNC = e.Tag_I
            Case "OK" : Visible = False
        End Select
    End Sub
End Class
End Namespace
