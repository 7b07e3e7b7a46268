' A dialog that collects options for an automatic search and passes them to SearchAndCreateObjects
' when confirmed. Load seeds four paired up/down range bounds and subscribes to
' Global_Events.Change. _C then routes button clicks, bound edits and checkbox groups through that
' subscription. Shown runs the stacked panel layout.
Namespace Calleza
Public Class dlg_Auto
    Inherits DialogBase

#Region "- Init"

    Private Sub _L() Handles Me.Load
        ControlFactory.Set_UD_Values({AU_UD_Drill_A, AU_UD_Drill_B, AU_UD_CP_A, AU_UD_CP_B}, {T_D("") * 0.95, T_D("") * 1.05, T_D("") * 1.05, T_D("") * 10})
        AU_CHK_Frame.Checked = False
        ' Removing before adding keeps a single subscription if Load runs more than once on this
        ' instance.
        RemoveHandler Global_Events.Change, AddressOf _C
        AddHandler Global_Events.Change, AddressOf _C
    End Sub

    Private Sub _KD(o As Object, e As KeyEventArgs) Handles Me.KeyDown
        If e.KeyCode = Keys.Enter Then OK()
        If e.KeyCode = Keys.Escape Then Me.Close()
    End Sub

    Private Sub _C(e As eInfo)
        If Updating OrElse EV_Filter(e, "AU_") Then Exit Sub
        Select Case e.ControlText
            Case "OK" : OK()
            Case "Cancel" : Me.Close()
            ' Each bound edit passes the new value to the paired control's bound: A edits go
            ' through RaiseToAtLeast on B, and B edits through LowerToAtMost on A.
            Case "DA" : RaiseToAtLeast(AU_UD_Drill_B.Value, e.Value)
            Case "DB" : LowerToAtMost(AU_UD_Drill_A.Value, e.Value)
            Case "PA" : RaiseToAtLeast(AU_UD_CP_B.Value, e.Value)
            Case "PB" : LowerToAtMost(AU_UD_CP_A.Value, e.Value)
            Case "C", "O"
                Dim iAr() As Control = ControlFactory.Find_GRP(AU_PNL_2, e.ControlText)
                ' Only one box in the group stays checked. If the sender reports Aktiv, it alone
                ' is checked; if not, every box in the group is cleared.
                For Each d As ImageCheckBox In iAr
                    d.Checked = d Is e.Sender AndAlso e.Aktiv
                Next
        End Select
    End Sub

    Private Sub OK()
        Me.Close()
        SearchAndCreateObjects(AU_CHK_drill.Checked, AU_CHK_CP.Checked,
           AU_CHK_C1.Checked, AU_CHK_C2.Checked, AU_CHK_CE.Checked, AU_CHK_CC.Checked, AU_CHK_CCI.Checked, AU_CHK_CCA.Checked,
           AU_CHK_OE.Checked, AU_CHK_OC.Checked, AU_UD_Drill_A.Value, AU_UD_Drill_B.Value, AU_UD_CP_A.Value, AU_UD_CP_B.Value, AU_CHK_Frame.Checked)
    End Sub

    Private Sub _SN() Handles Me.Shown
        ' In VB a single-line If covers every colon-separated statement, so both checkboxes are
        ' cleared only when the condition holds.
        If T_Laser(TLS.Tool) Then AU_CHK_drill.Checked = False : AU_CHK_CP.Checked = False
        ControlFactory.Grid_Layout(AU_PNL_1, "RS", Nothing) : ControlFactory.U(AU_PNL_1, 0, 0, -1, -1, TriState.UseDefault, TriState.UseDefault, Nothing, Nothing, "NONE")
        ' Each panel is placed at the previous panel's Bottom, so the panels must be laid out top
        ' to bottom in this order.
        ControlFactory.Grid_Layout(AU_PNL_2, "RS", Nothing) : ControlFactory.U(AU_PNL_2, 0, AU_PNL_1.Bottom, -1, -1, TriState.UseDefault, TriState.UseDefault, Nothing, Nothing, "NONE")
        ControlFactory.Grid_Layout(AU_PNL_3, "RS", Nothing) : ControlFactory.U(AU_PNL_3, 0, AU_PNL_2.Bottom, -1, -1, TriState.UseDefault, TriState.UseDefault, Nothing, Nothing, "NONE")
        ControlFactory.Adjust_ClientSize(Me, False)
    End Sub

#End Region

End Class
End Namespace
