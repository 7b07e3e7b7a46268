Namespace Calleza
Partial Public Class CncCommands

#Region "Firmware update (bootloader)"
    ''' <summary>
    ''' Sequence number of the last STK500v2 message.
    ''' </summary>
    Private BL_Seq As Byte = 0
    ''' <summary>
    ''' The identity text that the Calleza bootloader gave on the sync.
    ''' </summary>
    Private BL_Identity As String = ""

    ''' <summary>
    ''' The maker's image of firmware V (Intel HEX text, resource FW_&lt;variant&gt;_hex); Nothing when this build has
    ''' none.
    ''' </summary>
    Public Function Firmware_Image(V As FirmwareVariant) As String
        Return Get_Res_Str("FW_" & V.ToString & "_hex")
    End Function

    ''' <summary>
    ''' Writes the firmware image IHX (Intel HEX text) of variant V into the controller HW through its bootloader, as
    ''' stubs/PROTOCOL.md §8 describes: start the bootloader, sync, check its identity against BL_Kennung, write every
    ''' block of the image that holds data (Flash_Block_Size of V, unwritten bytes 0xFF), read them all back, leave the
    ''' bootloader, and open the link to the new firmware (Init). True when every block was written and read back the
    ''' same. Progress and failures show as status messages; ESC stops between blocks.
    ''' </summary>
    Public Function Firmware_Program(HW As Hardware, V As FirmwareVariant, IHX As String) As Boolean
        Dim HI As New c_HW_Info(HW)
        If HI.BootloaderType = Bootloader.None Then
            CNC_MSG("BL_None", {HW.ToString})
            Return False
        End If
        Dim Ziel As New FirmwareConfig(V)
        Dim Image() As Byte = Nothing
        Dim Blöcke As New List(Of Integer)
        Dim Fehler As String = Hex_Image(IHX, Ziel, Image, Blöcke)
        If Fehler <> "" Then
            CNC_MSG("BL_Image_Invalid", {Fehler})
            Return False
        End If
        If Prog_Running OrElse Not Lock(ControlMessage.Bootloader) Then Return False
        ESC = False
        Dim OK As Boolean = BL_Programm(HI, Ziel, Image, Blöcke)
        USB.Close()
        _Shutdown = True
        Unlock()
        If Not OK Then Return False
        ' The new firmware starts when the bootloader is left.
        Sleep(HI.BL_Wait_Time)
        Init()
        CNC_MSG("BL_Done", {V.ToString}, RunState.Manual, False, 10)
        Return True
    End Function

    ''' <summary>
    ''' Reads the Intel HEX text IHX into Image, the flash of Ziel with every byte not given 0xFF, and lists in Blöcke
    ''' the blocks (of Flash_Block_Size, by number) that hold data. Data outside the flash or in the bootloader's own
    ''' area (at the start of the flash on the DB64 family, at its end otherwise) is refused. Returns "" or what is
    ''' wrong.
    ''' </summary>
    Private Function Hex_Image(IHX As String, Ziel As FirmwareConfig, ByRef Image() As Byte, Blöcke As List(Of Integer)) As String
        If IHX Is Nothing OrElse IHX.Trim = "" Then Return "no image"
        Dim BS As Integer = Ziel.Flash_Block_Size
        If Ziel.Flash_Size <= 0 OrElse BS <= 0 Then Return "no flash size for " & Ziel.Firmware.ToString
        ReDim Image(Ziel.Flash_Size - 1)
        For I As Integer = 0 To Image.Length - 1
            Image(I) = &HFF
        Next
        Dim BL_Von As Integer = PickInt(Ziel.IsDb64Family, 0, Ziel.Flash_Size - Ziel.Bootloader_Size)
        Dim BL_Bis As Integer = BL_Von + Ziel.Bootloader_Size
        Dim Basis As Integer = 0, Nr As Integer = 0
        For Each Z As String In IHX.Split({ControlChars.Cr, ControlChars.Lf}, StringSplitOptions.RemoveEmptyEntries)
            Nr += 1
            Z = Z.Trim
            If Z = "" Then Continue For
            If Not Z.StartsWith(":") OrElse Z.Length < 11 OrElse Z.Length Mod 2 = 0 Then Return "line " & Nr
            Dim B(Z.Length \ 2 - 1) As Byte
            Try
                For I As Integer = 0 To B.Length - 1
                    B(I) = Convert.ToByte(Z.Substring(1 + 2 * I, 2), 16)
                Next
            Catch ex As Exception
                Return "line " & Nr
            End Try
            Dim N As Integer = B(0)
            If B.Length <> N + 5 Then Return "line " & Nr
            ' The bytes of a record, its check sum included, add up to 0 (mod 256).
            Dim Summe As Integer = 0
            For Each X As Byte In B
                Summe += X
            Next
            If (Summe And 255) <> 0 Then Return "check sum, line " & Nr
            Dim Adr As Integer = B(1) * 256 + B(2)
            Select Case B(3)
                Case 0
                    For I As Integer = 0 To N - 1
                        Dim A As Integer = Basis + Adr + I
                        If A >= Ziel.Flash_Size OrElse (A >= BL_Von AndAlso A < BL_Bis) Then Return "address 0x" & Conversion.Hex(A) & ", line " & Nr
                        Image(A) = B(4 + I)
                        If Not Blöcke.Contains(A \ BS) Then Blöcke.Add(A \ BS)
                    Next
                Case 1
                    Exit For
                Case 2
                    Basis = (B(4) * 256 + B(5)) * 16
                Case 4
                    Basis = (B(4) * 256 + B(5)) * 65536
                    ' 3 and 5, the start address, are not needed.
            End Select
        Next
        If Blöcke.Count = 0 Then Return "no data"
        Blöcke.Sort()
        Return ""
    End Function

    ''' <summary>
    ''' The steps of Firmware_Program on the link; the caller holds the lock as Bootloader.
    ''' </summary>
    Private Function BL_Programm(HI As c_HW_Info, Ziel As FirmwareConfig, Image() As Byte, Blöcke As List(Of Integer)) As Boolean
        Dim Typ As Bootloader = HI.BootloaderType
        Dim BS As Integer = Ziel.Flash_Block_Size
        CNC_MSG("BL_Start", {Port})
        ' A running firmware starts its bootloader on Start_Bootloader (it answers nothing) within BL_Reset_Time.
        If USB.Init(Port, FW.Baud) Then USB.Send(CMD.Start_Bootloader)
        Sleep(HI.BL_Reset_Time)
        If Not USB.Init(Port, HI.BL_Baudrate) Then Return False
        ' A board whose bootloader starts on a reset (the Arduino's) is reset through DTR.
        Try
            USB.USB.DtrEnable = True
            Sleep(HI.BL_Reset_Time)
            USB.USB.DtrEnable = False
        Catch ex As Exception
        End Try

        If Not BL_Sync(Typ, HI.BL_Wait_Time) Then
            CNC_MSG("BL_No_Answer", {Port})
            Return False
        End If
        Dim ID As String = BL_ID(Typ)
        If Not ID.StartsWith(HI.BL_Kennung) Then
            CNC_MSG("BL_Wrong_ID", {ID, HI.BL_Kennung})
            Return False
        End If
        If Not BL_Enter(Typ) Then
            CNC_MSG("BL_No_Answer", {Port})
            Return False
        End If

        Dim D(BS - 1) As Byte
        For Lesen As Integer = 0 To 1
            For K As Integer = 0 To Blöcke.Count - 1
                If ESC Then Return False
                Dim A As Integer = Blöcke(K) * BS
                Array.Copy(Image, A, D, 0, BS)
                If Lesen = 0 Then
                    If Not BL_Write(Typ, Ziel, A, D) Then
                        CNC_MSG("BL_Write_Failed", {"0x" & Conversion.Hex(A)})
                        Return False
                    End If
                Else
                    If Not BL_Verify(Typ, Ziel, A, D) Then
                        CNC_MSG("BL_Verify_Failed", {"0x" & Conversion.Hex(A)})
                        Return False
                    End If
                End If
                CNC_MSG(PickString(Lesen = 0, "BL_Write", "BL_Verify"), {CStr(CInt(100 * (K + 1) / Blöcke.Count))})
                DoEvents_Sleep(0)
            Next
        Next
        CNC_MSG_CLR("BL_Verify")
        CNC_MSG_CLR("BL_Write")
        CNC_MSG_CLR("BL_Start")
        If Not BL_Leave(Typ) Then
            CNC_MSG("BL_No_Answer", {Port})
            Return False
        End If
        Return True
    End Function

    ''' <summary>
    ''' Sends the sync request of the bootloader, waiting up to 50 ms for the answer and 50 ms before the next try,
    ''' until it answers, for at most Wait_ms (BL_Wait_Time).
    ''' </summary>
    Private Function BL_Sync(Typ As Bootloader, Wait_ms As Integer) As Boolean
        Dim T As Date = Now
        Do
            USB.USB.DiscardInBuffer()
            Dim OK As Boolean
            Select Case Typ
                Case Bootloader.M328
                    OK = STK1({&H30}, 0, 0.05)
                Case Bootloader.M2560
                    OK = STK2({&H1}, 11, 0.05) AndAlso USB.Str(8, 15) = "AVRISP_2"
                Case Else
                    USB.Send(CByte(AscW("I"c)))
                    OK = USB.Read(CMD.Reset, 32, Nothing, 0.05, True)
                    If OK Then BL_Identity = USB.Str(0, 31).Trim
            End Select
            If OK Then
                ' Answers of earlier tries that come late are dropped.
                Sleep(50)
                USB.USB.DiscardInBuffer()
                Return True
            End If
            If ESC Then Return False
            Sleep(50)
        Loop While T.Millisekunden < Wait_ms
        Return False
    End Function

    ''' <summary>
    ''' The bootloader's identity, compared with BL_Kennung: the chip's signature as hex text (e.g. "1E950F") for the
    ''' STK500 bootloaders, the identity text for the Calleza bootloader; "" when it does not answer.
    ''' </summary>
    Private Function BL_ID(Typ As Bootloader) As String
        Select Case Typ
            Case Bootloader.M328
                If STK1({&H75}, 3) Then Return USB.Hex(1, 3)
            Case Bootloader.M2560
                Dim S As String = ""
                For I As Integer = 0 To 2
                    If Not STK2({&H1B, 4, &H30, 0, CByte(I), 0}, 4) Then Return ""
                    S &= USB.Hex(7, 7)
                Next
                Return S
            Case Else
                Return BL_Identity
        End Select
        Return ""
    End Function

    Private Function BL_Enter(Typ As Bootloader) As Boolean
        Select Case Typ
            Case Bootloader.M328
                Return STK1({&H50}, 0)
            Case Bootloader.M2560
                ' Time-out, delays, sync loops and the ISP "programming enable" instruction, as for an ATmega2560.
                Return STK2({&H10, 200, 100, 25, 32, 0, &H53, 3, &HAC, &H53, 0, 0}, 2)
            Case Else
                Return True
        End Select
    End Function

    Private Function BL_Leave(Typ As Bootloader) As Boolean
        Select Case Typ
            Case Bootloader.M328
                Return STK1({&H51}, 0)
            Case Bootloader.M2560
                Return STK2({&H11, 1, 1}, 2)
            Case Else
                USB.Send(CByte(AscW("X"c)))
                Return USB.Read(CMD.Reset, 1, Nothing, 1, True) AndAlso USB.Buffer(0) = AscW("K"c)
        End Select
    End Function

    ''' <summary>
    ''' Writes block D to the byte address A.
    ''' </summary>
    Private Function BL_Write(Typ As Bootloader, Ziel As FirmwareConfig, A As Integer, D() As Byte) As Boolean
        Dim L As Integer = D.Length
        Select Case Typ
            Case Bootloader.M328
                Return STK1_Address(A) AndAlso STK1(Concat_B_A({&H64, CByte(L >> 8), CByte(L And 255), &H46}, D), 0)
            Case Bootloader.M2560
                ' Mode, delay, the ISP instructions (load page low, write page, read) and the poll values.
                Return STK2_Address(Ziel, A) AndAlso STK2(Concat_B_A({&H13, CByte(L >> 8), CByte(L And 255), &HC1, &HA, &H40, &H4C, &H20, 0, 0}, D), 2)
            Case Else
                USB.Send(Concat_B_A(Concat_B_A({CByte(AscW("W"c))}, BL_Address_Length(A, L)), D))
                Return USB.Read(CMD.Reset, 1, Nothing, 1, True) AndAlso USB.Buffer(0) = AscW("K"c)
        End Select
    End Function

    ''' <summary>
    ''' Reads the block at the byte address A back and compares it with D.
    ''' </summary>
    Private Function BL_Verify(Typ As Bootloader, Ziel As FirmwareConfig, A As Integer, D() As Byte) As Boolean
        Dim L As Integer = D.Length, O As Integer
        Select Case Typ
            Case Bootloader.M328
                If Not (STK1_Address(A) AndAlso STK1({&H74, CByte(L >> 8), CByte(L And 255), &H46}, L)) Then Return False
                O = 1
            Case Bootloader.M2560
                If Not (STK2_Address(Ziel, A) AndAlso STK2({&H14, CByte(L >> 8), CByte(L And 255), &H20}, L + 3)) Then Return False
                O = 7
            Case Else
                USB.Send(Concat_B_A({CByte(AscW("R"c))}, BL_Address_Length(A, L)))
                If Not USB.Read(CMD.Reset, L, Nothing, 1, True) Then Return False
                O = 0
        End Select
        For I As Integer = 0 To L - 1
            If USB.Buffer(O + I) <> D(I) Then Return False
        Next
        Return True
    End Function

    ''' <summary>
    ''' The address (UInt32) and the length (UInt16) of a Calleza bootloader request, little-endian.
    ''' </summary>
    Private Function BL_Address_Length(A As Integer, L As Integer) As Byte()
        Return {CByte(A And 255), CByte((A >> 8) And 255), CByte((A >> 16) And 255), CByte((A >> 24) And 255), CByte(L And 255), CByte((L >> 8) And 255)}
    End Function

    ''' <summary>
    ''' One STK500 (version 1) request: the bytes of Daten and Sync_CRC_EOP (0x20). The answer is Resp_STK_INSYNC
    ''' (0x14), Antwort bytes (from USB.Buffer(1) on) and Resp_STK_OK (0x10), within Timeout seconds.
    ''' </summary>
    Private Function STK1(Daten() As Byte, Antwort As Integer, Optional Timeout As Double = 1) As Boolean
        USB.Send(Concat_B_A(Daten, {&H20}))
        If Not USB.Read(CMD.Reset, Antwort + 2, Nothing, Timeout, True) Then Return False
        Return USB.Buffer(0) = &H14 AndAlso USB.Buffer(Antwort + 1) = &H10
    End Function

    ''' <summary>
    ''' Load_Address: STK500 takes the address in words, low byte first.
    ''' </summary>
    Private Function STK1_Address(A As Integer) As Boolean
        Return STK1({&H55, CByte((A \ 2) And 255), CByte((A \ 2) >> 8 And 255)}, 0)
    End Function

    ''' <summary>
    ''' One STK500v2 message: Message_Start (0x1B), sequence number, body length (two bytes, high first), Token (0x0E),
    ''' the body, and a check sum that makes the XOR of all bytes 0. The answer has the same frame with a body of
    ''' Antwort bytes, the command and Status_Cmd_OK (0) first (from USB.Buffer(5) on), within Timeout seconds.
    ''' </summary>
    Private Function STK2(Body() As Byte, Antwort As Integer, Optional Timeout As Double = 1) As Boolean
        BL_Seq = CByte((BL_Seq + 1) And 255)
        Dim M As Byte() = Concat_B_A({&H1B, BL_Seq, CByte(Body.Length >> 8), CByte(Body.Length And 255), &HE}, Body)
        Dim S As Byte = 0
        For Each X As Byte In M
            S = S Xor X
        Next
        USB.Send(Concat_B_A(M, {S}))
        If Not USB.Read(CMD.Reset, Antwort + 6, Nothing, Timeout, True) Then Return False
        S = 0
        For I As Integer = 0 To Antwort + 5
            S = S Xor USB.Buffer(I)
        Next
        Return S = 0 AndAlso USB.Buffer(0) = &H1B AndAlso USB.Buffer(1) = BL_Seq AndAlso USB.Buffer(2) * 256 + USB.Buffer(3) = Antwort AndAlso USB.Buffer(4) = &HE AndAlso USB.Buffer(5) = Body(0) AndAlso USB.Buffer(6) = 0
    End Function

    ''' <summary>
    ''' Load_Address: STK500v2 takes the address in words, high byte first; bit 31 asks for the extended address
    ''' (flash above 128 KiB).
    ''' </summary>
    Private Function STK2_Address(Ziel As FirmwareConfig, A As Integer) As Boolean
        Dim W As Long = A \ 2
        If Ziel.Flash_Size > 131072 Then W = W Or &H80000000L
        Return STK2({&H6, CByte((W >> 24) And 255), CByte((W >> 16) And 255), CByte((W >> 8) And 255), CByte(W And 255)}, 2)
    End Function
#End Region

End Class
End Namespace
