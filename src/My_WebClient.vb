' A WebClient whose requests all use the given timeout in milliseconds, with an optional binary
' content type for uploads. DL_Str downloads text and returns an empty string if both of its
' attempts fail.
Imports System.Net

Namespace Calleza
Public Class my_WebClient
    Inherits WebClient
    Private Timeout As Integer = 5000

    Public Sub New(Optional Timeout As Integer = 5000, Optional Filetransfer As Boolean = False)
        Me.Timeout = Timeout
        If Filetransfer Then
            Headers.Add("Content-Type", "binary/octet-stream")
        End If
    End Sub

    Protected Overrides Function GetWebRequest(ByVal URL As Uri) As WebRequest
        Dim w As WebRequest = MyBase.GetWebRequest(URL)
        w.Timeout = Timeout
        Return w
    End Function


    Public Function DL_Str(S As String) As String
        DL_Str = ""
        Try
            Headers.Add("user-agent", "Mozilla/4.0 (compatible; MSIE 6.0; Windows NT 5.2; .NET CLR 1.0.3705;)")
            Return DownloadString(S)
        Catch ex As Exception
            Try
                ' These ServicePointManager settings are process-wide, so after one failed
                ' download, every later request in the process also uses TLS 1.2.
                ServicePointManager.Expect100Continue = True
                ServicePointManager.SecurityProtocol = SecurityProtocolType.Tls12
                Return DownloadString(S)
            Catch

            End Try
        End Try

    End Function

End Class
End Namespace
