Namespace Calleza
''' <summary>
''' Holds this computer's licence state: the key in force, the ID it is bound to, and the user list
''' parsed from the server's last answer. Every change goes through UPD.
''' </summary>
Public Class c_Lizenz
    ''' <summary>
    ''' Key is the licence currently applied here. Entered_Key is the last key typed into Check_Key,
    ''' and it is the key that Enable, Disable and Change_Mail send to the server.
    ''' </summary>
    Dim Key As String = ""
    Dim Entered_Key As String = ""
    Public ID As String = ""
    Public Status As LicenseInfo = New LicenseInfo
    ''' <summary>
    ''' Only UPD changes this: OK stores False and Not_OK stores True.
    ''' </summary>
    Public IsValid As Boolean = True
    Public Last_Check As DateTime
    Public Do_Not_Open As Boolean = False
    Public Prog_Counter As Int32
    Public Hashcode As Int32 = 0

    Private S_Key As String = "Key"
    Private MSG_Offline = "MSG_License_Offline"
    Private MSG_Unknown = "MSG_License_Unknown"
    Private MSG_Online = "MSG_License_Online"
    Private MSG_Disabled = "MSG_License_Disabled"
    Private MSG_OK = "MSG_License_OK"
    Private MSG_Old = "MSG_License_Old"

    ''' <summary>
    ''' The thread in Async_WC_Fred only starts the download; the answer arrives in Async_WC_DLC
    ''' through the DownloadStringCompleted event.
    ''' </summary>
    Friend WithEvents Async_WC As Net.WebClient = New Net.WebClient
    Dim Async_WC_Fred As Threading.Thread

    ''' <summary>
    ''' Guards the single background retry in Async_WC_DLC's error path.
    ''' </summary>
    Dim TLS_Retry As Boolean = False

    ''' <summary>
    ''' The action letters used in this file are I (info), D, E and M. Returns "" without any
    ''' request when offline or when no ID is given, and "" never equals a Valid_Response token.
    ''' </summary>
    Private Function Send_Request(ByVal K As String, ByVal I As String, ByVal A As String, Optional ByVal M As String = "") As String
        If Not Internet.Available Then Return ""
        If I Is Nothing OrElse I = "" Then Return ""
        Dim R_Adr As String = Strings.Replace("reg_v12_srv.php?k=<K>&v=12&i=<I>&a=<A>&m=<M>", {"<K>", "<I>", "<A>", "<M>"}, {K, I, A, M})
        Return Internet.Download_Str(R_Adr, 5000)
    End Function

    ''' <summary>
    ''' Arguments are passed to TH_REQ through fields because the thread start takes none. A second
    ''' call before the thread reads them overwrites them.
    ''' </summary>
    Dim TH_K As String
    Dim TH_I As String
    Dim TH_A As String
    Dim TH_M As String
    Private Sub Send_Request_Async(ByVal K As String, ByVal I As String, ByVal A As String, Optional ByVal M As String = "")
        Try
            TH_K = K
            TH_I = I
            TH_A = A
            TH_M = M
            Async_WC_Fred = New Threading.Thread(AddressOf TH_REQ)
            Async_WC_Fred.Start()
        Catch ex As Exception

        End Try
    End Sub

    ''' <summary>
    ''' Sends the same query as Send_Request, but with Internet.Horst() prepended and without
    ''' waiting.
    ''' </summary>
    Private Sub TH_REQ()
        Try
            Async_WC.DownloadStringAsync(New Uri(Internet.Horst() + Strings.Replace("reg_v12_srv.php?k=<K>&v=12&i=<I>&a=<A>&m=<M>", {"<K>", "<I>", "<A>", "<M>"}, {TH_K, TH_I, TH_A, TH_M})))
        Catch ex As Exception

        End Try
    End Sub

    ''' <summary>
    ''' An OK answer stamps Last_Check but still revokes the licence if this computer is not active.
    ''' Unknown or Old answers revoke silently, Disabled revokes with a message, and Offline leaves
    ''' the licence untouched.
    ''' </summary>
    Private Sub Async_WC_DLC(ByVal o As Object, ByVal e As Net.DownloadStringCompletedEventArgs) Handles Async_WC.DownloadStringCompleted
        Try
            Parse_Status(e.Result, Key)
            Select Case Status.State
                Case LoadStatus.OK
                    Last_Check = Now
                    If Not ID_Aktiv(Computer_ID()) Then Not_OK(False)
                Case LoadStatus.Unknown, LoadStatus.Old
                    Not_OK(False)
                Case LoadStatus.Disabled
                    Not_OK(True)
            End Select
        Catch ex1 As Exception
            ' Reading e.Result throws when the download failed, so this path also covers network
            ' errors. It switches to TLS 1.2 and reissues the "I" request, subject to TLS_Retry.
            Try
                Net.ServicePointManager.Expect100Continue = True
                Net.ServicePointManager.SecurityProtocol = Net.SecurityProtocolType.Tls12
                If TLS_Retry.ReadInvertedAndSetFlag Then
                    Send_Request_Async(Key, Computer_ID(), "I")
                End If
            Catch ex2 As Exception

            End Try
        End Try
    End Sub


    ''' <summary>
    ''' Returns False for an empty ID, for any state other than OK, and for IDs absent from the log.
    ''' </summary>
    Public Function ID_Aktiv(ByVal ID) As Boolean
        If ID Is Nothing OrElse ID = "" Then Return False
        If Not Status.State = LoadStatus.OK Then Return False
        If Not Status.Users.ContainsKey(ID) Then Return False
        Return Status.Users(ID).Aktiv
    End Function

    Public Sub Disable(ByVal ID As String)
        If Not ID_Aktiv(ID) Then Exit Sub
        ' From three reactivations on, the user must first confirm a warning that receives 180, 4,
        ' 3 and the remaining days as message arguments.
        If Reactivations(ID) >= 3 AndAlso MessageDialog.Yes_No("MSG_License_Reactivation_Warning", {"180", "4", "3", CStr(Reactivations_Resttage())}) = False Then Exit Sub
        ' The server confirms only when its first "#" field equals Valid_Response of the key. The
        ' local licence is dropped only when the disabled ID is this computer.
        If Not Strings.SplitPart(Send_Request(Entered_Key, ID, "D"), 0, "#"c, "") = Valid_Response(Entered_Key) Then Exit Sub
        Get_Status(Entered_Key)
        If Not ID = Computer_ID() Then Exit Sub
        Not_OK(False)
    End Sub

    ''' <summary>
    ''' Refuses when all seats are taken or the ID has four or more reactivations. After a confirmed
    ''' "E" request and a fresh OK status, it installs Entered_Key if the ID is this computer.
    ''' </summary>
    Public Sub Enable(ByVal ID As String)
        If ID_Aktiv(ID) Then Exit Sub
        If Active_Users() >= Status.Max_Users Then MessageDialog.MSG("MSG_License_Usercount", {CStr(Active_Users), CStr(Status.Max_Users)}, True) : Exit Sub
        If Reactivations(ID) >= 4 Then MessageDialog.MSG("MSG_License_Reactivation_Limit", {"180", "4"}, True) : Exit Sub
        If Not Strings.SplitPart(Send_Request(Entered_Key, ID, "E"), 0, "#"c, "") = Valid_Response(Entered_Key) Then Exit Sub
        Get_Status(Entered_Key)
        If Not Status.State = LoadStatus.OK Then Exit Sub
        If Not ID = Computer_ID() Then Exit Sub
        OK(Entered_Key)
    End Sub

    ''' <summary>
    ''' Unknown IDs return 0, the function's default value.
    ''' </summary>
    Public Function Reactivations(Optional ByVal ID As String = "") As Int32
        If ID = "" Then ID = Computer_ID()
        If Status.Users.ContainsKey(ID) Then Return Status.Users(ID).Reaktivierungen
    End Function

    ''' <summary>
    ''' Days left in a 180-day window that starts at ReferenceDate. For example, a ReferenceDate
    ''' 30.5 days ago gives 180 − 30.5 = 149.5, which the Int32 result rounds to 150. Unknown IDs
    ''' give 0.
    ''' </summary>
    Public Function Reactivations_Resttage(Optional ByVal ID As String = "") As Int32
        If ID = "" Then ID = Computer_ID()
        If Status.Users.ContainsKey(ID) Then
            Dim US As LicenseUser = Status.Users(ID)
            Reactivations_Resttage = 180 - (Now.ToOADate - US.ReferenceDate.ToOADate)
        End If
    End Function

    ''' <summary>
    ''' The LongCount is narrowed to Int32 on return.
    ''' </summary>
    Public Function Active_Users() As Int32
        Return (From x As KeyValuePair(Of String, LicenseUser) In Status.Users Where x.Value.Aktiv).LongCount
    End Function

    Public Sub Change_Mail(ByVal Mail As String)
        Send_Request(Entered_Key, Computer_ID(), "M", Mail)
    End Sub

    ''' <summary>
    ''' Replaces Status with the result of a synchronous "I" query for this computer.
    ''' </summary>
    Private Sub Get_Status(ByVal Key As String)
        Parse_Status(Send_Request(Key, Computer_ID(), "I"), Key)
    End Sub

    ''' <summary>
    ''' Answer layout is "#"-separated: field 0 holds the confirmation token or a status name, 1 the
    ''' maximum users (default 1), 2 the log and 3 the mail. Log entries are separated by
    ''' "&lt;br&gt;"; each entry is ";"-separated, with 0 the compressed date, 1 the action letter
    ''' and 3 the user ID.
    ''' </summary>
    Private Sub Parse_Status(ByVal S As String, ByVal Key As String)
        ' Status is reset first, so an answer without "#", including "" from Send_Request, leaves
        ' an empty LicenseInfo.
        Status = New LicenseInfo
        With Status
            If Not S.Contains("#") Then Exit Sub
            If Strings.SplitPart(S, 0, "#"c, "") = Valid_Response(Key) Then
                .State = LoadStatus.OK
            Else
                ' A first field that is not the token is converted to a LoadStatus by name, with
                ' Offline as the fallback.
                .State = Strings.To_E(Strings.SplitPart(S, 0, "#"c, ""), LoadStatus.Offline)
            End If
            .Max_Users = Strings.SplitPartAsDouble(S, 1, "#"c, 1)
            .Log = Strings.SplitPart(S, 2, "#"c, "")
            .Mail = Strings.SplitPart(S, 3, "#"c, "")
            Dim US As LicenseUser
            ' Entries are replayed in order, so the last entry for an ID decides whether it is
            ' active.
            For Each Z As String In Strings.Split_Str(.Log, "<br>", False, True)
                Dim ID As String = Strings.SplitPart(Z, 3, ";"c, "")
                If .Users.ContainsKey(ID) Then US = .Users(ID) Else US = Nothing
                US.Last_Datum = Strings.Compressed_Date(Strings.SplitPart(Z, 0, ";"c, ""))
                US.Aktiv = Strings.SplitPart(Z, 1, ";"c, "") = "E"
                ' A deactivation for which Date_Extensions.Tage gives less than 1 counts as a
                ' reactivation. The first such entry sets ReferenceDate, which starts the window
                ' used by Reactivations_Resttage.
                If Not US.Aktiv AndAlso Date_Extensions.Tage(US.Last_Datum) < 1 Then
                    If US.Reaktivierungen = 0 Then US.ReferenceDate = US.Last_Datum
                    US.Reaktivierungen += 1
                End If
                .Users(ID) = US
            Next
        End With
    End Sub

    Public Function Computer_ID() As String
        Dim ID As New _Hash
        ' Stored in the data file and sent to the server, so any change to this formula unbinds
        ' existing licences.
        Return "A2_" + ID.H_R_Str(mod_management.GetDiskSerialNumber(), 4, True)
    End Function

    ''' <summary>
    ''' Each number encodes one character as (E Mod 1000) − (E \ 1000). For example, 2067 gives 67 −
    ''' 2 = 65, which is "A".
    ''' </summary>
    Public Function DecodeCharCodes(ByVal I() As Int32) As String
        DecodeCharCodes = ""
        For Each E As Int32 In I
            DecodeCharCodes += ChrW(E Mod 1000 - E \ 1000)
        Next
    End Function

    Public Sub New()
        MyBase.New()
        ' The registry copy is decoded up front. It is used only when the data file is missing or
        ' belongs to another ID.
        Dim TK As String = Dec_Hex_Str(Hilfsfunktionen.Get_Reg_Key(S_Key))
        If IO_funktionen.File_Exists(Datei) Then
            OS(True)
            If Not ID = Computer_ID() Then GoTo Mach_D_Registry
            OK(Key)
        Else 'Wenn Schlüssel im Ordner fehlt
Mach_D_Registry:
            ' A registry key is accepted only after the server reports it OK and this computer
            ' active; otherwise the registry entry is cleared. Keys containing "Reg_" are not
            ' checked here.
            If Not TK = "" AndAlso Not TK.Enthält("Reg_") AndAlso Internet.Available Then
                Get_Status(TK)
                If Status.State = LoadStatus.OK AndAlso ID_Aktiv(Computer_ID()) Then
                    OK(TK)
                Else
                    Hilfsfunktionen.Set_Reg_Key(S_Key, "")
                End If
            End If
        End If
        ' Every start queues a background check, which can later revoke a licence the server no
        ' longer confirms.
        Send_Request_Async(Key, Computer_ID(), "I")
        Hashcode = Computer_ID.GetHashCode
    End Sub

    Public Sub Check_Key(ByVal K As String)
        ' Spaces and dashes become underscores before the empty, length and "Offline" checks.
        Key = Strings.Replace(K, {" ", "-"}, {"_", "_"})
        If Key = "" Then Exit Sub
        If Key Is Nothing OrElse Key.Length < 4 Then MessageDialog.MSG(MSG_Unknown, {Key}, True) : Exit Sub
        If Key.Gleich("Offline") Then MessageDialog.MSG(MSG_Offline, {Key, Computer_ID()}, True) : Exit Sub
        Entered_Key = Key

        Dim Reg As String = Strings.Replace(Key.ToUpperInvariant(), {"-", " ", "o", "O", "i", "I"}, {"_", "_", "0", "0", "1", "1"})

        If Reg.StartsWith("REG_") Then
            ' Offline REG_ keys are checked only when online.php does not answer "online";
            ' otherwise the user is sent to the online path.
            If Not Internet.Download_Str("online.php", 2000) = "online" Then
                Dim H As New _Hash
                H.H("s~65")
                H.H(Computer_ID)
                ' The expected key is "REG_" plus a hash of a fixed string followed by
                ' Computer_ID, so it matches only on this computer.
                If Reg = "REG_" + H.To_R_Str(4, False) Then
                    OK(Reg)
                    MessageDialog.MSG(MSG_OK, Nothing, True)
                Else
                    MessageDialog.MSG(MSG_Unknown, {Key}, True)
                End If
                mw.Set_Lizenzinfo()
            Else
                MessageDialog.MSG(MSG_Online, {Key}, True)
            End If
        Else
            Get_Status(Key)
            Select Case Status.State
                Case LoadStatus.OK
                    ' A computer absent from the log is enabled only while seats remain. A listed
                    ' but inactive computer is not re-enabled here.
                    If Not Status.Users.ContainsKey(Computer_ID) Then
                        If Active_Users() < Status.Max_Users Then
                            Enable(Computer_ID)
                            MessageDialog.MSG(MSG_OK, Nothing, True)
                        End If
                    End If
                    If ID_Aktiv(Computer_ID) Then OK(Key)
                    dlg_LI.Anzeigen(mw, True, True)
                Case LoadStatus.Unknown
                    MessageDialog.MSG(MSG_Unknown, {Key}, True)
                Case LoadStatus.Disabled
                    MessageDialog.MSG(MSG_Disabled, Nothing, True)
                Case LoadStatus.Old
                    MessageDialog.MSG(MSG_Old, {Key}, True)
                Case LoadStatus.Offline
                    MessageDialog.MSG(MSG_Offline, {Key, Computer_ID()}, True)
            End Select
        End If
    End Sub

    ''' <summary>
    ''' The token is the decimal character codes of the key, concatenated. For example, "AB" gives
    ''' "6566". An empty or null key gives "-----".
    ''' </summary>
    Private Function Valid_Response(ByVal S As String) As String
        If S Is Nothing OrElse S = "" Then Return "-----"
        Dim R As String = ""
        For Each C As Char In S : R &= AscW(C) : Next
        Return R
    End Function

    Private Sub OK(ByVal Key As String)
        ' The ID stored is this computer's, which the constructor later compares to accept the
        ' data file.
        UPD(Key, False, Computer_ID, False)
        OS(False)
    End Sub

    Private Sub Not_OK(ByVal Do_Not_Open As Boolean)
        ' Clears key and ID and deletes the data file; the message appears only for a disabled
        ' licence.
        UPD("", True, "", Do_Not_Open)
        File_Delete(Datei)
        If Do_Not_Open Then MessageDialog.MSG(MSG_Disabled, Nothing, True)
    End Sub

    Private Sub UPD(ByVal Key As String, ByVal SW As Boolean, ByVal ID As String, ByVal Do_Not_Open As Boolean)
        Me.Key = Key
        Me.IsValid = SW
        Me.ID = ID
        Me.Do_Not_Open = Do_Not_Open
        ' The registry mirrors every key change in encoded form, and an empty key writes "".
        Set_Reg_Key(S_Key, Enc_Hex_Str(Key))
    End Sub

    ''' <summary>
    ''' Output is "#" followed by four hex digits per character, each code offset by values from
    ''' ZE.Post_Inc. With a first offset of 5739, "A" becomes 65 + 5739 = 5804, written 16AC.
    ''' </summary>
    Private Function Enc_Hex_Str(ByVal S As String) As String
        If S Is Nothing OrElse S = "" Then Return ""
        Dim ZE As Int32 = 5739
        Dim SB As String = "#"
        For Each C As Char In S
            SB += Hex(AscW(C) + ZE.Post_Inc(1, Integer.MaxValue))
        Next
        Return SB
    End Function

    Private Function Dec_Hex_Str(ByVal S As String) As String
        Try
            ' Accepts only a "#" plus whole groups of four hex digits, that is, length 1 + 4n.
            ' Anything malformed or throwing yields "", which callers treat as no key.
            If S.Contains("#") AndAlso S.Length Mod 4 = 1 Then
                Dim ZE As Int32 = 5739
                Dim SB As String = ""
                For B = 0 To S.Length \ 4 - 1
                    ' Subtracts the same offset sequence that Enc_Hex_Str added, group by group.
                    SB += Chr(Extract_Hex(S, B * 4 + 1, 4) - ZE.Post_Inc(1, Integer.MaxValue))
                Next
                Return SB
            End If
            Return ""
        Catch Ex As Exception
            Return ""
        End Try
    End Function

    Private Function Datei() As String
        ' The file name comes from DecodeCharCodes and sits under AppPaths.Dir.Data.
        Return AppPaths.Dir.Data + DecodeCharCodes({622698, 552657, 787886, 487588, 127237, 224339, 389490, 406452, 174274, 141238, 634750})
    End Function

    ''' <summary>
    ''' With R True the file is read, with False it is written, both in the same order: the encoded
    ''' key, then the plain ID. A read error keeps whatever was read before it.
    ''' </summary>
    Private Sub OS(ByVal R As Boolean)
        Dim F As New BinaryFile(Datei, R, True, False, True)
        If F.Invalid Then Exit Sub
        Try
            If F.IsReading Then Key = Dec_Hex_Str(F.ReadString) Else F.IOString(Enc_Hex_Str(Key))
            F.IOString(ID)
        Catch Ex As Exception

        End Try
        ' A failed write leaves the licence as it is; Close reports it, and it is ignored here as before.
        Try
            F.Close()
        Catch Ex As Exception
        End Try
    End Sub

    Public Sub Read(ByVal F As BinaryFile)
        Dim ID_ As String = F.ReadString
        Dim PC As Int32 = F.ReadInt
        ' A counter saved by another machine is skipped. SetHigher means the counter is raised
        ' only.
        If ID_ = Computer_ID() Then Prog_Counter.SetHigher(PC)
    End Sub

    Public Sub Write(ByVal F As BinaryFile)
        ' Field order must match Read.
        F.IOString(Computer_ID)
        F.IOInt(Prog_Counter)
    End Sub
End Class
End Namespace
