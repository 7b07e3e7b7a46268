Namespace Calleza
Public Class dlg_Preset
    Private Sub _L() Handles Me.Load
        ' Remove first so repeated loads never subscribe _C twice.
        RemoveHandler Global_Events.Change, AddressOf _C
        AddHandler Global_Events.Change, AddressOf _C
    End Sub
    Private Sub _C(ByVal e As eInfo)
        If Updating Then Return
        EV_Filter(e, "PST_")
    End Sub
    Private Sub _VC(ByVal o As Object, ByVal e As EventArgs) Handles Me.VisibleChanged
        ' VisibleChanged also fires when hiding; lay out only on show.
        If Me.Visible = False Then Return
        ControlFactory.Grid_Layout(PST_PNL, "RS", Nothing)
        ControlFactory.U(PST_PNL, 0, 0, -1, -1, TriState.UseDefault, TriState.UseDefault, Nothing, Nothing, "NONE")
        ControlFactory.Adjust_ClientSize(Me, False)
    End Sub
End Class
End Namespace
