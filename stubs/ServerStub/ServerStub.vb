' ServerStub.vb - the stand-in web server, for tests only; it is not part of the program.
'
' The program calls its maker's web server for four jobs: the update check (version12.txt, changelog12.php), the error
' report and the translation upload (file uploads that are answered "OK"), and the licence check (reg_v12_srv.php,
' online.php). This console program stands in for that server on this machine only (an HttpListener on 127.0.0.1):
'   GET  .../version12.txt     the text given with --version (404 when none is given)
'   GET  .../changelog12.php   the file given with --changelog, read anew on each request (404 when none is given)
'   GET  .../online.php        "online", so the program refuses offline REG_ keys as well
'   GET  .../reg_v12_srv.php   always "Unknown#0##": every licence request is refused, no key ever passes
'   POST or PUT to any other path: an upload; its file (the part of a multipart/form-data body, or the whole body) is
'                              saved into the --uploads folder under the name in the query's "ziel" (or the part's
'                              file name; a number is added rather than overwrite a file) and answered "OK".
'                              Bodies over 16 MB are refused (413).
'   anything else              404
' The program is pointed at it by the environment variable CALLEZA_SERVER (a plain URL, e.g. http://127.0.0.1:8765/;
' see Internet.Horst in src/Internet.vb).
'
' Start (Linux, mono):
'   dotnet build stubs/ServerStub/ServerStub.vbproj
'   mono stubs/ServerStub/bin/Debug/net48/ServerStub.exe [--port 8765] [--version 12.200] [--changelog FILE]
'        [--uploads DIR] [--max-seconds 3600] [--verbose]
' --port 0 (the default) takes a free port. --uploads defaults to a new folder under the temp folder. When it listens
' it prints one line "READY http://127.0.0.1:<port>/ <uploads folder>" on standard output. It ends on a line "QUIT" on
' its standard input (answered "OK"), at the end of its standard input, or after --max-seconds (default 3600).
' --verbose logs each request (method, answer, and the saved file name of an upload) on standard error.

Option Strict On
Option Explicit On

Imports System.Globalization
Imports System.IO
Imports System.Net
Imports System.Net.Sockets
Imports System.Text
Imports System.Threading

Module ServerStub

    Private Const Max_Body As Integer = 16 * 1024 * 1024
    Private Const Licence_Refusal As String = "Unknown#0##"

    Private Version_Text As String = Nothing
    Private Changelog_File As String = Nothing
    Private Upload_Dir As String = Nothing
    Private Verbose As Boolean = False
    Private ReadOnly Done As New ManualResetEvent(False)
    Private ReadOnly Upload_Lock As New Object

    Function Main(Args() As String) As Integer
        Dim Port As Integer = 0
        Dim Max_Seconds As Integer = 3600
        Dim i As Integer = 0
        While i < Args.Length
            Dim A As String = Args(i).ToLowerInvariant()
            If A = "--verbose" Then
                Verbose = True
            ElseIf i + 1 < Args.Length AndAlso (A = "--port" OrElse A = "--version" OrElse A = "--changelog" OrElse A = "--uploads" OrElse A = "--max-seconds") Then
                Dim V As String = Args(i + 1)
                i += 1
                Select Case A
                    Case "--port"
                        If Not Integer.TryParse(V, NumberStyles.Integer, CultureInfo.InvariantCulture, Port) OrElse Port < 0 OrElse Port > 65535 Then Return Usage("bad port " & V)
                    Case "--version"
                        Version_Text = V
                    Case "--changelog"
                        Changelog_File = Path.GetFullPath(V)
                    Case "--uploads"
                        Upload_Dir = Path.GetFullPath(V)
                    Case "--max-seconds"
                        If Not Integer.TryParse(V, NumberStyles.Integer, CultureInfo.InvariantCulture, Max_Seconds) OrElse Max_Seconds < 1 Then Return Usage("bad max-seconds " & V)
                End Select
            Else
                Return Usage("unknown argument " & Args(i))
            End If
            i += 1
        End While

        If Upload_Dir Is Nothing Then Upload_Dir = Path.Combine(Path.GetTempPath(), "ServerStub_uploads_" & Process.GetCurrentProcess().Id.ToString(CultureInfo.InvariantCulture))
        Directory.CreateDirectory(Upload_Dir)

        If Port = 0 Then Port = Free_Port()
        Dim Prefix As String = "http://127.0.0.1:" & Port.ToString(CultureInfo.InvariantCulture) & "/"
        Dim Listener As New HttpListener
        Listener.Prefixes.Add(Prefix)
        Try
            Listener.Start()
        Catch ex As Exception
            Console.Error.WriteLine("ServerStub: cannot listen on " & Prefix & ": " & ex.Message)
            Return 2
        End Try

        Dim Serve_Thread As New Thread(Sub() Serve(Listener)) With {.IsBackground = True}
        Serve_Thread.Start()
        Dim Input_Thread As New Thread(AddressOf Read_Input) With {.IsBackground = True}
        Input_Thread.Start()

        Console.Out.WriteLine("READY " & Prefix & " " & Upload_Dir)
        Console.Out.Flush()

        Done.WaitOne(TimeSpan.FromSeconds(Max_Seconds))
        Try
            Listener.Stop()
            Listener.Close()
        Catch
        End Try
        Return 0
    End Function

    Private Function Usage(Why As String) As Integer
        Console.Error.WriteLine("ServerStub: " & Why)
        Console.Error.WriteLine("usage: ServerStub.exe [--port N] [--version TEXT] [--changelog FILE] [--uploads DIR] [--max-seconds N] [--verbose]")
        Return 1
    End Function

    Private Function Free_Port() As Integer
        Dim L As New TcpListener(IPAddress.Loopback, 0)
        L.Start()
        Free_Port = CType(L.LocalEndpoint, IPEndPoint).Port
        L.Stop()
    End Function

    Private Sub Read_Input()
        Try
            Do
                Dim Line As String = Console.In.ReadLine()
                If Line Is Nothing Then Exit Do
                If Line.Trim().ToUpperInvariant() = "QUIT" Then
                    Console.Out.WriteLine("OK")
                    Console.Out.Flush()
                    Exit Do
                End If
                Console.Out.WriteLine("ERR only QUIT is understood")
                Console.Out.Flush()
            Loop
        Catch
        End Try
        Done.Set()
    End Sub

    Private Sub Serve(Listener As HttpListener)
        Do
            Dim C As HttpListenerContext
            Try
                C = Listener.GetContext()
            Catch
                Exit Do
            End Try
            Try
                Handle(C)
            Catch ex As Exception
                Log("error " & ex.Message)
                Try
                    C.Response.Abort()
                Catch
                End Try
            End Try
        Loop
    End Sub

    Private Sub Handle(C As HttpListenerContext)
        Dim Req As HttpListenerRequest = C.Request
        If Not IPAddress.IsLoopback(Req.RemoteEndPoint.Address) Then
            Answer(C, 403, "")
            Return
        End If
        Dim Name As String = Req.Url.AbsolutePath
        Name = Name.Substring(Name.LastIndexOf("/"c) + 1).ToLowerInvariant()
        Dim Method As String = Req.HttpMethod.ToUpperInvariant()

        If Method = "POST" OrElse Method = "PUT" Then
            If Name = "version12.txt" OrElse Name = "changelog12.php" OrElse Name = "online.php" OrElse Name = "reg_v12_srv.php" Then
                Answer(C, 405, "")
            Else
                Take_Upload(C)
            End If
            Return
        End If

        If Method <> "GET" AndAlso Method <> "HEAD" Then
            Answer(C, 405, "")
            Return
        End If

        Select Case Name
            Case "version12.txt"
                If Version_Text Is Nothing Then Answer(C, 404, "") Else Answer(C, 200, Version_Text)
            Case "changelog12.php"
                If Changelog_File Is Nothing OrElse Not File.Exists(Changelog_File) Then
                    Answer(C, 404, "")
                Else
                    Answer(C, 200, File.ReadAllText(Changelog_File, Encoding.UTF8))
                End If
            Case "online.php"
                Answer(C, 200, "online")
            Case "reg_v12_srv.php"
                Answer(C, 200, Licence_Refusal)
            Case Else
                Answer(C, 404, "")
        End Select
    End Sub

    Private Sub Take_Upload(C As HttpListenerContext)
        Dim Req As HttpListenerRequest = C.Request
        If Req.ContentLength64 > Max_Body Then
            Answer(C, 413, "")
            Return
        End If
        Dim Body As Byte()
        Using M As New MemoryStream
            Dim Buf(65535) As Byte
            Do
                Dim N As Integer = Req.InputStream.Read(Buf, 0, Buf.Length)
                If N <= 0 Then Exit Do
                If M.Length + N > Max_Body Then
                    Answer(C, 413, "")
                    Return
                End If
                M.Write(Buf, 0, N)
            Loop
            Body = M.ToArray()
        End Using

        Dim Part_Name As String = ""
        Dim Data As Byte() = Body
        Dim CT As String = If(Req.ContentType, "")
        If CT.ToLowerInvariant().StartsWith("multipart/form-data", StringComparison.Ordinal) Then
            Dim B As Integer = CT.IndexOf("boundary=", StringComparison.OrdinalIgnoreCase)
            If B < 0 Then
                Answer(C, 400, "")
                Return
            End If
            Dim Boundary As String = CT.Substring(B + 9).Split(";"c)(0).Trim().Trim(""""c)
            If Not First_Part(Body, Boundary, Data, Part_Name) Then
                Answer(C, 400, "")
                Return
            End If
        End If

        Dim Target As String = Safe_Name(If(Req.QueryString("ziel"), ""))
        If Target = "" Then Target = Safe_Name(Part_Name)
        If Target = "" Then Target = "upload"

        Dim Saved As String
        SyncLock Upload_Lock
            Saved = Path.Combine(Upload_Dir, Target)
            Dim K As Integer = 1
            While File.Exists(Saved)
                Saved = Path.Combine(Upload_Dir, Path.GetFileNameWithoutExtension(Target) & "_" & K.ToString(CultureInfo.InvariantCulture) & Path.GetExtension(Target))
                K += 1
            End While
            File.WriteAllBytes(Saved, Data)
        End SyncLock
        Log("UPLOAD " & Path.GetFileName(Saved) & " " & Data.Length.ToString(CultureInfo.InvariantCulture) & " bytes")
        Answer(C, 200, "OK")
    End Sub

    ''' <summary>
    ''' The data and file name of the first part of a multipart/form-data body.
    ''' </summary>
    Private Function First_Part(Body As Byte(), Boundary As String, ByRef Data As Byte(), ByRef File_Name As String) As Boolean
        Dim Delim As Byte() = Encoding.ASCII.GetBytes("--" & Boundary)
        Dim Start As Integer = Find(Body, Delim, 0)
        If Start < 0 Then Return False
        Dim Head_End As Integer = Find(Body, Encoding.ASCII.GetBytes(vbCrLf & vbCrLf), Start)
        If Head_End < 0 Then Return False
        Dim Head As String = Encoding.UTF8.GetString(Body, Start, Head_End - Start)
        Dim F As Integer = Head.IndexOf("filename=""", StringComparison.OrdinalIgnoreCase)
        If F >= 0 Then
            Dim E As Integer = Head.IndexOf(""""c, F + 10)
            If E > F Then File_Name = Head.Substring(F + 10, E - F - 10)
        End If
        Dim Data_Start As Integer = Head_End + 4
        Dim Data_End As Integer = Find(Body, Encoding.ASCII.GetBytes(vbCrLf & "--" & Boundary), Data_Start)
        If Data_End < 0 Then Return False
        Data = New Byte(Data_End - Data_Start - 1) {}
        Array.Copy(Body, Data_Start, Data, 0, Data.Length)
        Return True
    End Function

    Private Function Find(Hay As Byte(), Needle As Byte(), From As Integer) As Integer
        For i As Integer = From To Hay.Length - Needle.Length
            Dim j As Integer = 0
            While j < Needle.Length AndAlso Hay(i + j) = Needle(j)
                j += 1
            End While
            If j = Needle.Length Then Return i
        Next
        Return -1
    End Function

    ''' <summary>
    ''' Only a plain file name stays: folders (either slash) are dropped and invalid characters become "_".
    ''' </summary>
    Private Function Safe_Name(S As String) As String
        S = S.Substring(Math.Max(S.LastIndexOf("/"c), S.LastIndexOf("\"c)) + 1)
        For Each Ch As Char In Path.GetInvalidFileNameChars()
            S = S.Replace(Ch, "_"c)
        Next
        S = S.Trim()
        If S = "." OrElse S = ".." Then S = ""
        Return S
    End Function

    Private Sub Answer(C As HttpListenerContext, Status As Integer, Text As String)
        Dim B As Byte() = Encoding.UTF8.GetBytes(Text)
        C.Response.StatusCode = Status
        C.Response.ContentType = "text/plain; charset=utf-8"
        C.Response.ContentLength64 = B.Length
        If C.Request.HttpMethod.ToUpperInvariant() <> "HEAD" Then C.Response.OutputStream.Write(B, 0, B.Length)
        C.Response.Close()
        Log(C.Request.HttpMethod & " " & Status.ToString(CultureInfo.InvariantCulture))
    End Sub

    Private Sub Log(S As String)
        If Verbose Then Console.Error.WriteLine("ServerStub: " & S)
    End Sub

End Module
