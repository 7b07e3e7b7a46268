' Uploads files and fetches text from the host given by Horst, and opens links in the browser or
' mail client. Uploads and downloads both go through my_WebClient. Send_File keeps a list of
' H_File keys in Sent and skips a file it has already uploaded in this process. CT_Link maps short
' link codes to full URLs.
Namespace Calleza
Public Class Internet

    Public Shared Host_HTTPS As String = ""
    Public Shared Sent As New Generic.List(Of String)

    Private Shared Pass As Integer = 1234567

    ''' <summary>
    ''' The environment variable CALLEZA_SERVER, when it names a server on this machine in plain form
    ''' (e.g. http://127.0.0.1:8765/, the stand-in stubs/ServerStub), is the host; otherwise the
    ''' code's own host.
    ''' </summary>
    Public Shared Function Horst() As String
        Dim Local_Server As String = Environment.GetEnvironmentVariable("CALLEZA_SERVER")
        ' Only an absolute http URL whose host is loopback is accepted; the added trailing slash
        ' lets callers append a script name directly.
        If Local_Server <> "" AndAlso Has_Scheme(Local_Server, Uri.UriSchemeHttp) AndAlso New Uri(Local_Server.Trim()).IsLoopback Then Return Set_Last_Char(Local_Server.Trim(), "/"c)
        Return DecodeSerial(Host_HTTPS)
    End Function

    Shared Function Available() As Boolean
        Return My.Computer.Network.IsAvailable
    End Function


    Shared Sub Browser(URL As String)
        Try
            Process.Start(URL)
        Catch ex As Exception

        End Try
    End Sub

    Shared Function File_Sent(D As String) As Boolean
        Return Sent.Contains(H_File(D))
    End Function


    Shared Function Send_File(D As String, Target_File As String, Target_Script As String, Optional ID As String = "", Optional Del As Boolean = False) As String

        ' Missing files and files over 10 MiB (10,485,760 bytes) return an empty string without
        ' contacting the server.
        If Not File_Exists(D) OrElse File_Size(D) > 1024 * 1024 * 10 Then Return ""

        If File_Sent(D) Then Return True

        Try

            ' With no target name given, the name is taken from D through Ab_Last at the
            ' backslash.
            If Target_File = "" Then Target_File = Ab_Last(D, "\"c, False)

            Dim myWebClient = New my_WebClient(Filetransfer:=True)


            ' The query carries the build numbers, ID and target name; the server's reply bytes
            ' are decoded as ASCII and become the result.
            Send_File = System.Text.Encoding.ASCII.GetString(myWebClient.UploadFile(New Uri(Horst() & Target_Script &
                                                                                             "?version=" & Version.c_Build_Int &
                                                                                             "&subbuild=" & Version.c_Sub_Build &
                                                                                             "&pass=" & Pass * 3.ToString() &
                                                                                             "&id=" & ID &
                                                                                             "&ziel=" &
                                                                                             Target_File), D))
            If Del Then
                File_Delete(D)
            End If

            ' Recorded only after the upload call returns, so a failed upload leaves the file open
            ' to another attempt.
            Sent.Add(H_File(D))

        Catch ex As Exception
            Return ""
        End Try

    End Function

    Shared Function Download_Str(Target_Script As String, Optional Timeout As Integer = 500) As String
        ' No network gives an empty string before any request is made; Timeout is in milliseconds.
        If Not Available() Then Return ""

        Dim myWebClient = New my_WebClient(Timeout)

        Download_Str = myWebClient.DL_Str(Horst() & Target_Script)

        Return Download_Str
    End Function

    Shared Sub CT_Link(S As String)
        Try

            If S = "" Then Exit Sub

            ' Branch order decides the target: a string containing both v= and e= takes the video
            ' branch, and a string matching none of the markers is appended to the fixed site
            ' base.
            If Strings.Enthält(S, "com_latency.php") Then
                If Not SET_FTDI_Latency() Then Browser("https://www.cnc-vendor.example/" & S)
                Exit Sub
            End If

            If Strings.Enthält(S, "mailto:") Then
                If Has_Scheme(S, Uri.UriSchemeMailto) Then Process.Start(S)
            Else
                If Strings.Enthält(S, "v=") Then
                    Browser("https://www.youtube.com/watch?" & S)
                Else
                    If Strings.Enthält(S, "e=") Then
                        ' After e= is removed, only an absolute http or https address is opened.
                        Dim Link As String = Remove(S, "e=")
                        If Has_Scheme(Link, Uri.UriSchemeHttp, Uri.UriSchemeHttps) Then Browser(Link)
                    Else
                        If Strings.Enthält(S, "d=") Then
                            Browser("https://www.cnc-vendor.example/downloads/" & Remove(S, "d="))
                        Else
                            Browser("https://www.cnc-vendor.example/" & S)
                        End If
                    End If
                End If
            End If
        Catch ex As Exception

        End Try
    End Sub

    Private Shared Function Has_Scheme(S As String, ParamArray Schemes() As String) As Boolean
        Dim U As Uri = Nothing
        ' The input is trimmed first; Uri.Scheme is lowercase, so it matches the Uri scheme
        ' constants whatever case the input used.
        Return Uri.TryCreate(S.Trim(), UriKind.Absolute, U) AndAlso Array.IndexOf(Schemes, U.Scheme) >= 0
    End Function

End Class
End Namespace
