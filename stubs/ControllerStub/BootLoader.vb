' BootLoader.vb - the bootloader mode of the stand-in controller (PROTOCOL.md §8), for tests only.

Option Strict On
Option Explicit On

Imports System.Collections.Generic
Imports System.Text

''' <summary>
''' The simulated flash and bootloader of the board. Start_Bootloader (31) sets Active (unless the kind is None); while
''' it is set the serial side reads requests of the kind's protocol with ReadRequest and answers them with Answer, and
''' leaving the bootloader clears it. Addresses are byte addresses.
''' </summary>
Friend Class BootLoader

    ''' <summary>
    ''' None, M328 (STK500 version 1), M2560 (STK500v2) or Calleza.
    ''' </summary>
    Public ReadOnly Kind As String
    Public Active As Boolean
    ''' <summary>
    ''' Blocks written since the start.
    ''' </summary>
    Public Writes As Integer
    Public ReadOnly Flash As Byte()
    Public ReadOnly PageSize As Integer
    Public ReadOnly BootSize As Integer
    ''' <summary>
    ''' The bootloader's own area is at the start of the flash (DB64 family), else at its end.
    ''' </summary>
    Public ReadOnly BootAtStart As Boolean
    Private ReadOnly VariantName As String
    Private Address As Integer

    Public Sub New(VariantName As String, Kind As String)
        Me.VariantName = VariantName
        Dim Size As Integer = 32768
        PageSize = 128
        BootSize = 2048
        Select Case VariantName
            Case "E_328", "G_08", "G_PWM", "G_Safe"
                BootSize = 512
            Case "E_2560", "Ramps"
                Size = 262144 : PageSize = 256 : BootSize = 8192
            Case "AVR64DB", "LPT64DB"
                Size = 65536 : PageSize = 512 : BootSize = 4096 : BootAtStart = True
        End Select
        ReDim Flash(Size - 1)
        For I As Integer = 0 To Size - 1
            Flash(I) = &HFF
        Next
        If Kind = "" Then
            Select Case VariantName
                Case "E_328B", "E_328B_PB", "C_328", "C_328_PB", "AVR64DB", "LPT64DB" : Kind = "Calleza"
                Case "E_2560", "Ramps" : Kind = "M2560"
                Case Else : Kind = "M328"
            End Select
        End If
        If Array.IndexOf(New String() {"None", "M328", "M2560", "Calleza"}, Kind) < 0 Then Throw New ArgumentException("bootloader None, M328, M2560 or Calleza expected")
        Me.Kind = Kind
    End Sub

    Private Function Signature() As Byte()
        If Kind = "M2560" Then Return New Byte() {&H1E, &H98, &H1}
        Return New Byte() {&H1E, &H95, &HF}
    End Function

    Private Function InBootArea(A As Integer) As Boolean
        If BootAtStart Then Return A < BootSize
        Return A >= Flash.Length - BootSize
    End Function

    ''' <summary>
    ''' Writes D at A; bytes beyond the flash or in the bootloader's area are left out, as the lock bits of a chip do.
    ''' </summary>
    Private Sub Write(A As Integer, D As Byte(), Offset As Integer, N As Integer)
        For I As Integer = 0 To N - 1
            If A + I < Flash.Length AndAlso Not InBootArea(A + I) Then Flash(A + I) = D(Offset + I)
        Next
        Writes += 1
    End Sub

    Public Function Read(A As Integer, N As Integer) As Byte()
        Dim B(N - 1) As Byte
        For I As Integer = 0 To N - 1
            B(I) = If(A + I >= 0 AndAlso A + I < Flash.Length, Flash(A + I), CByte(&HFF))
        Next
        Return B
    End Function

    '---------------------------------------------------------------- reading a request

    ''' <summary>
    ''' Reads one whole request of the kind's protocol from the link (ReadExact fills a buffer); Nothing when the
    ''' bytes were not a request.
    ''' </summary>
    Public Function ReadRequest(ReadExact As Action(Of Byte())) As Byte()
        Dim Q As New List(Of Byte)
        Dim Take = Function(N As Integer) As Byte()
                       Dim B(N - 1) As Byte
                       If N > 0 Then ReadExact(B)
                       Q.AddRange(B)
                       Return B
                   End Function
        Dim C As Byte = Take(1)(0)
        Select Case Kind
            Case "M328"
                Select Case C
                    Case &H30, &H50, &H51, &H75 : Take(1)
                    Case &H55 : Take(3)
                    Case &H74 : Take(4)
                    Case &H64
                        Dim H As Byte() = Take(3)
                        Take(((CInt(H(0)) << 8) Or H(1)) + 1)
                End Select
            Case "M2560"
                ' Bytes before a Message_Start are dropped.
                If C <> &H1B Then Return Nothing
                Dim H As Byte() = Take(4)
                If H(3) <> &HE Then Return Nothing
                Take(((CInt(H(1)) << 8) Or H(2)) + 1)
            Case Else
                Select Case C
                    Case &H57
                        Dim H As Byte() = Take(6)
                        Take(H(4) Or (CInt(H(5)) << 8))
                    Case &H52 : Take(6)
                End Select
        End Select
        Return Q.ToArray()
    End Function

    '---------------------------------------------------------------- answering it

    ''' <summary>
    ''' The answer to request Q, or Nothing for none.
    ''' </summary>
    Public Function Answer(Q As Byte()) As Byte()
        If Q Is Nothing Then Return Nothing
        Select Case Kind
            Case "M328" : Return AnswerStk1(Q)
            Case "M2560" : Return AnswerStk2(Q)
            Case Else : Return AnswerCalleza(Q)
        End Select
    End Function

    Private Function AnswerStk1(Q As Byte()) As Byte()
        Dim Ok As Byte() = {&H14, &H10}
        ' A request not ending in Sync_CRC_EOP, or not known: Resp_STK_NOSYNC.
        If Q.Length < 2 OrElse Q(Q.Length - 1) <> &H20 Then Return New Byte() {&H15}
        Select Case Q(0)
            Case &H30, &H50
                Return Ok
            Case &H75
                Dim S As Byte() = Signature()
                Return New Byte() {&H14, S(0), S(1), S(2), &H10}
            Case &H55
                Address = (Q(1) Or (CInt(Q(2)) << 8)) * 2
                Return Ok
            Case &H64
                Write(Address, Q, 4, (CInt(Q(1)) << 8) Or Q(2))
                Return Ok
            Case &H74
                Dim L As New List(Of Byte) From {&H14}
                L.AddRange(Read(Address, (CInt(Q(1)) << 8) Or Q(2)))
                L.Add(&H10)
                Return L.ToArray()
            Case &H51
                Active = False
                Return Ok
        End Select
        Return New Byte() {&H15}
    End Function

    Private Function AnswerStk2(Q As Byte()) As Byte()
        Dim X As Byte = 0
        For Each B As Byte In Q
            X = X Xor B
        Next
        Dim Body As Byte() = New Byte(Q.Length - 7) {}
        Array.Copy(Q, 5, Body, 0, Body.Length)
        Dim R As New List(Of Byte) From {Body(0), 0}
        If X <> 0 Then
            ' Status_Cksum_Error.
            R(1) = &HC1
        Else
            Select Case Body(0)
                Case &H1
                    R.Add(8)
                    R.AddRange(Encoding.ASCII.GetBytes("AVRISP_2"))
                Case &H1B
                    R.Add(Signature()(Math.Min(CInt(Body(4)), 2)))
                    R.Add(0)
                Case &H10
                Case &H6
                    Address = CInt(((CLng(Body(1)) << 24 Or CLng(Body(2)) << 16 Or CLng(Body(3)) << 8 Or Body(4)) And &H7FFFFFFFL) * 2)
                Case &H13
                    Dim N As Integer = (CInt(Body(1)) << 8) Or Body(2)
                    Write(Address, Body, 10, N)
                    Address += N
                Case &H14
                    Dim N As Integer = (CInt(Body(1)) << 8) Or Body(2)
                    R.AddRange(Read(Address, N))
                    R.Add(0)
                    Address += N
                Case &H11
                    Active = False
                Case Else
                    ' Status_Cmd_Unknown.
                    R(1) = &HC9
            End Select
        End If
        Dim F As New List(Of Byte) From {&H1B, Q(1), CByte(R.Count >> 8), CByte(R.Count And &HFF), &HE}
        F.AddRange(R)
        Dim S As Byte = 0
        For Each B As Byte In F
            S = S Xor B
        Next
        F.Add(S)
        Return F.ToArray()
    End Function

    Private Function AnswerCalleza(Q As Byte()) As Byte()
        Select Case Q(0)
            Case &H49
                Return Encoding.ASCII.GetBytes(("Calleza BL " & VariantName).PadRight(32).Substring(0, 32))
            Case &H57
                Dim A As Integer = Q(1) Or (CInt(Q(2)) << 8) Or (CInt(Q(3)) << 16) Or (CInt(Q(4)) << 24)
                Dim N As Integer = Q(5) Or (CInt(Q(6)) << 8)
                If A Mod PageSize <> 0 OrElse N <> PageSize OrElse A < 0 OrElse A + N > Flash.Length OrElse InBootArea(A) OrElse InBootArea(A + N - 1) Then Return New Byte() {&H45}
                Write(A, Q, 7, N)
                Return New Byte() {&H4B}
            Case &H52
                Dim A As Integer = Q(1) Or (CInt(Q(2)) << 8) Or (CInt(Q(3)) << 16) Or (CInt(Q(4)) << 24)
                Return Read(A, Q(5) Or (CInt(Q(6)) << 8))
            Case &H58
                Active = False
                Return New Byte() {&H4B}
        End Select
        Return Nothing
    End Function

End Class
