' Checks online whether a build newer than c_Build exists, throttled by Last_Update_Check, and if
' so shows a modal message with the version and a reformatted changelog.
Namespace Calleza
Module update

    Public Last_Update_Check As Date

    Function Check_Update_Version() As Double

        ' Returns -1 without a connection.
        If Not Internet.Available() Then Return -1
        Return S2D(Internet.Download_Str("version12.txt", 500), _U.none, -1)

    End Function


    Sub Check_Update()
        Dim vers As Double
        Dim changed As String

        Try

            If Tage(Last_Update_Check) < 0.5 OrElse Not Internet.Available() Then Exit Sub

            ' Set before downloading, so a failed download still counts as a check.
            Last_Update_Check = Now
            vers = Check_Update_Version()
            If vers <= c_Build Then Exit Sub

            changed = Zwischen(Internet.Download_Str("changelog12.php", 500), "<a id=""start"">", "<a id=""ende"">", 0, 0)
            ' Converts the changelog's HTML list and bold markup into bracket tags, then strips
            ' any remaining tags.
            changed = Remove(changed, {"<ul>" & vbCrLf, "</ul>" & vbCrLf, "<br>"})
            changed = Replace(changed, {"<b>", "<b class=""red"">", "</b>", "<li>", "</li>"}, {"[b]", "[br]", "[]", "[-]", "[]"})
            changed = Remove_Zwischen(changed, "<"c, ">"c)
            changed = changed.Replace(vbLf, vbCrLf)

            MSG_Modal("MSG_Update", {CStr(vers), changed})

        Catch ex As Exception
        End Try

    End Sub


End Module
End Namespace
