' Shows a message, built from a number table, in the info dialog when the license's SW flag is set
' and the count is at least 20.
Namespace Calleza
Module dialoge
    Public Sub Clear_Circles(Anzahl As Int32)
        ' Below 20 or without the flag, nothing is shown.
        If Globale_Variablen.Lizenz.SW AndAlso Anzahl >= 20 Then
            Dim s As String = "", K As Int32
            Dim z() As Int32 = {300409,
                     348463,
                     401504,
                     660755,
                     508623,
                     446550,
                     216313,
                     356470,
                     668769,
                     297416,
                     548645,
                     585699,
                     688789,
                     393443}
            For Each K In z
                ' Each entry yields one character whose code is its last three digits minus its
                ' thousands part, so 100250 would give 150.
                s = s & ChrW((K Mod 1000) - (K \ 1000))
            Next
            DLG_Info.NC = mathematik.LO(Anzahl, 600)
            DLG_Info.Anzeigen(s, IDT.NG, True, Nothing)
        End If

    End Sub
End Module
End Namespace
