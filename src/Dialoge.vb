' Shows a fixed message with a countdown in DLG_Info, but only when Lizenz.IsValid is true and
' Anzahl is at least 20; otherwise it does nothing.
Namespace Calleza
Module Dialoge

    Public Sub Clear_Circles(Anzahl As Integer)

        If Lizenz.IsValid AndAlso (Anzahl >= 20) Then
            ' The message text is assembled at run time from computed character codes.
            Dim Q As String = ChrW(300409 Mod 1000 - 300409 \ 1000) & ChrW(348463 Mod 1000 - 348463 \ 1000) & ChrW(401504 Mod 1000 - 401504 \ 1000) & ChrW(660755 Mod 1000 - 660755 \ 1000) & ChrW(508623 Mod 1000 - 508623 \ 1000) & ChrW(446550 Mod 1000 - 446550 \ 1000) & ChrW(216313 Mod 1000 - 216313 \ 1000) & ChrW(356470 Mod 1000 - 356470 \ 1000) & ChrW(668769 Mod 1000 - 668769 \ 1000) & ChrW(297416 Mod 1000 - 297416 \ 1000) & ChrW(548645 Mod 1000 - 548645 \ 1000) & ChrW(585699 Mod 1000 - 585699 \ 1000) & ChrW(688789 Mod 1000 - 688789 \ 1000)

            ' The countdown is Anzahl capped at 900; for example, 35 stays 35 and 2000 becomes
            ' 900.
            DLG_Info.CountdownSeconds = mathematik.Min(Anzahl, 900)
            DLG_Info.Anzeigen(Q, InputDialogType.NG, True, Nothing)
        End If

    End Sub

End Module
End Namespace
