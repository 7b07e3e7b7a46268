' Fetches the published version number once per run (-1 when offline or unreadable). At most twice
' a day, it sends errors and shows the changelog of a newer build.
Namespace Calleza
Module Update
    Public Last_Version_Check As Date
    Private Current_Version As Double = Double.MinValue
    Public Function Version_Get() As Double
        If Current_Version.NDEF Then
            If Internet.Available Then
                Current_Version = ParseValue(Internet.Download_Str("version12.txt", 500), Nothing, -1)
            Else
                Current_Version = -1
            End If
        End If
        Return Current_Version
    End Function

    Public Function Version_Aktuell() As Boolean
        Return Version_Get() = Version.c_Build
    End Function

    Public Sub Update_Check()
        Try
            If Tage(Last_Version_Check) >= 1 / 2 AndAlso Internet.Available Then
                ' The time is stored before downloading, so a failed check also waits half a day.
                Last_Version_Check = Now
                Dim akt = Version_Get()
                Errorhandling.Send_Errors()
                If akt > Version.c_Build Then
                    Dim C = Zwischen(Internet.Download_Str("changelog12.php", 500), "<a id=""start"">", "<a id=""ende"">", 0, 0)
                    C = Remove(C, {"<ul>" + vbCrLf, "</ul>" + vbCrLf, "<br>"})
                    C = Strings.Replace(C, {"<b>", "<b class=""red"">", "</b>", "<li>", "</li>"}, {"[b]", "[br]", "[]", "[-]", "[]"})
                    C = Remove_Zwischen(C, "<"c, ">"c)
                    ' Converting to LF first makes both lone LF and CRLF become single CRLFs.
                    C = C.Replace(vbCrLf, vbLf).Replace(vbLf, vbCrLf)
                    MessageDialog.MSG_Modal("MSG_Update", {CStr(akt), C})
                End If
            End If
        Catch ex As Exception
        End Try
    End Sub
End Module
End Namespace
