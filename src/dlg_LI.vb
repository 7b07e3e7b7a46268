Namespace Calleza
''' <summary>
''' The licence as the server reports it: its state, the users with their activation, the number of
''' users allowed and the mail address. c_Lizenz.Check_Key shows it once the server has accepted a
''' key.
''' </summary>
Public Class dlg_LI

    Private Sub _VC(o As Object, e As EventArgs) Handles Me.VisibleChanged
        ' Laid out on every showing, so the text follows the last reply of the server.
        If Not Visible Then Return

        With Lizenz.Status
            Dim S As String = Ü("LI_State", .State.ToString) & vbCrLf
            S &= Ü("LI_Users", CStr(Lizenz.Active_Users), CStr(.Max_Users)) & vbCrLf
            For Each US In .Users
                S &= US.Key & ": " & PickString(US.Value.Aktiv, Ü("LI_Active"), Ü("LI_Inactive")) & PickString(US.Key = Lizenz.Computer_ID, " " & Ü("LI_This_PC"), "") & vbCrLf
            Next
            S &= Ü("LI_Mail", .Mail)
            LI_CT.DocumentText = S
        End With

        LI_CT.Adjust_Width(LI_CT.Suggest_Width())
        LI_CT.Adjust_Height(LI_CT.Suggest_Height())
        ControlFactory.U(LI_BTN_OK, Max(LI_CT.Right - LI_BTN_OK.Width, ControlFactory.Rand()), LI_CT.Bottom + 2 * ControlFactory.Rand() * ScaleFactor, -1, -1, TriState.True, TriState.UseDefault, Nothing, Nothing, "NONE")
        ControlFactory.Adjust_ClientSize(Me, True)
    End Sub

    Private Sub _C(e As eInfo) Handles LI_BTN_OK.Changed
        Visible = False
    End Sub

    Private Sub _KD(o As Object, e As KeyEventArgs) Handles Me.KeyDown
        If e.KeyCode = Keys.Enter OrElse e.KeyCode = Keys.Escape Then Visible = False
    End Sub
End Class
End Namespace
