' ControllerStub.vb - the stand-in controller board, for tests only; it is not part of the program.
'
' The CNC program talks to a controller board over a serial port. This console program stands in for that board: it
' follows only stubs/PROTOCOL.md and the program's code, answers each request with exactly the bytes the protocol
' defines, never sends anything unasked, keeps simulated axis positions from the motion blocks and jog speeds it is
' sent, and lets a test set its inputs (probe contact, tool setter, limit switches) and analogue values.
'
' Start (Linux, mono, as root when the link is under /dev):
'   dotnet build stubs/ControllerStub/ControllerStub.vbproj
'   mono stubs/ControllerStub/bin/Debug/net48/ControllerStub.exe [--link /dev/ttyUSB9] [--variant E_328B] [--queue 255] [--verbose]
'        [--bootloader M328|M2560|Calleza|None]
' It makes a pseudo-terminal, links its terminal side to --link (default /dev/ttyUSB9, a name that Mono's
' SerialPort.GetPortNames lists; a stale link of that name is replaced, anything else there is left alone), prints
' "READY <link>" and serves. --variant is the FirmwareVariant it reports on Identify (the DB64 family, AVR64DB and
' LPT64DB, has the 41-byte status frame with TIME, FREQ and ADC; the others the 22-byte one). --bootloader is the
' bootloader it starts on Start_Bootloader (PROTOCOL.md §8; by default the one of its variant's controllers, see
' BootLoader.vb). --verbose logs each request on standard error. The program then opens that port (CNC.Port = the link); under mono it needs the preload
' library stubs/pty_ioctl_shim.c:
'   gcc -shared -fPIC -O2 -o stubs/bin/pty_ioctl_shim.so stubs/pty_ioctl_shim.c -ldl
'   LD_PRELOAD=$PWD/stubs/bin/pty_ioctl_shim.so MONO_IOMAP=all mono src/bin/Debug/net48/Calleza12.exe
'
' A test drives it through its standard input, one command a line, and reads one answer line per command from its
' standard output: "OK", a value line, or "ERR <why>". Numbers are decimal or 0x-hex; positions are in steps.
'   IN <n> <0|1>             level of input n (1-16). Inputs are pulled up: 1 = open (the start value), 0 = closed,
'                            which is active unless the program's Config marks the input inverted
'   HR <n> <0|1>             level of pendant input n (1-16), the same way
'   ANALOG <name> <0-65535>  OVR_FEED, OVR_SPINDLE, JOY_X, JOY_Y or JOY_Z (start value 32768)
'   ADC <n> <0-65535>        analogue input n (1-7; in the DB64 status frame only; start value 0)
'   FREQ <hz>                pulse frequency on the frequency input (DB64 status frame only)
'   TRIGGER <n> <axis> <BELOW|ABOVE> <steps>
'                            input n reads active while the position of the axis (X, Y, Z or A) is at or below / at
'                            or above the value: a touch plate, tool setter or limit switch in its place
'   BOX <n> <x0> <y0> <z0> <x1> <y1> <z1>
'                            input n reads active while X, Y and Z are all within the box (steps): a plate or a
'                            workpiece that the probe touches from any side
'   TRIGGER <n> OFF          removes the triggers and boxes of input n
'   SETPOS <x> <y> <z> <a>   puts the machine there by hand (no motion; R is not changed)
'   POS                      -> POS <x> <y> <z> <a>
'   STATE                    -> STATE busy= paused= contact= err= inp_err= queue= ovr= pwm= inp= jog=x,y,z,a rest=x,y,z,a
'   REG <address>            -> REG <address> <value>: the register file that Write_IO writes
'   BOOT                     -> BOOT <kind> <ON|OFF> writes=<n>: the bootloader kind, whether it runs now, and the
'                            blocks written into the flash since the start
'   FLASH <address> <count>  -> FLASH <address> <hex bytes>: the simulated flash (count at most 1024; 0xFF unwritten)
'   QUIT                     answers OK, removes the link and ends
' The end of standard input does not end it (it can run with stdin from /dev/null): QUIT, Ctrl+C or a signal does.

Option Strict On
Option Explicit On

Imports System.Collections.Generic
Imports System.Globalization
Imports System.IO
Imports System.Runtime.InteropServices
Imports System.Text
Imports System.Threading

Module ControllerStub

    <DllImport("libc", SetLastError:=True)>
    Private Function posix_openpt(flags As Integer) As Integer
    End Function
    <DllImport("libc", SetLastError:=True)>
    Private Function grantpt(fd As Integer) As Integer
    End Function
    <DllImport("libc", SetLastError:=True)>
    Private Function unlockpt(fd As Integer) As Integer
    End Function
    <DllImport("libc", SetLastError:=True)>
    Private Function ptsname(fd As Integer) As IntPtr
    End Function
    <DllImport("libc", SetLastError:=True)>
    Private Function tcgetattr(fd As Integer, termios As IntPtr) As Integer
    End Function
    <DllImport("libc", SetLastError:=True)>
    Private Function tcsetattr(fd As Integer, optional_actions As Integer, termios As IntPtr) As Integer
    End Function
    <DllImport("libc")>
    Private Sub cfmakeraw(termios As IntPtr)
    End Sub
    <DllImport("libc", SetLastError:=True)>
    Private Function read(fd As Integer, buf As Byte(), count As IntPtr) As IntPtr
    End Function
    <DllImport("libc", SetLastError:=True)>
    Private Function write(fd As Integer, buf As Byte(), count As IntPtr) As IntPtr
    End Function
    <DllImport("libc", SetLastError:=True)>
    Private Function symlink(target As String, linkpath As String) As Integer
    End Function
    <DllImport("libc", SetLastError:=True)>
    Private Function unlink(path As String) As Integer
    End Function
    <DllImport("libc", SetLastError:=True)>
    Private Function readlink(path As String, buf As Byte(), size As IntPtr) As IntPtr
    End Function

    Private Const O_RDWR As Integer = 2
    Private Const O_NOCTTY As Integer = &H100
    Private Const EINTR As Integer = 4
    Private Const EIO As Integer = 5
    Private Const EAGAIN As Integer = 11

    Private M As Machine
    Private Master As Integer = -1
    Private LinkPath As String = "/dev/ttyUSB9"
    Private PtsPath As String = ""
    Private Verbose As Boolean = False
    Private ReadOnly Clock As Stopwatch = Stopwatch.StartNew()

    Function Main(args As String()) As Integer
        Dim VariantName As String = "E_328B"
        Dim Capacity As Integer = 255
        Dim BootKind As String = ""
        Dim I As Integer = 0
        While I < args.Length
            Select Case args(I)
                Case "--link" : I += 1 : LinkPath = args(I)
                Case "--variant" : I += 1 : VariantName = args(I)
                Case "--queue" : I += 1 : Capacity = Integer.Parse(args(I), CultureInfo.InvariantCulture)
                Case "--verbose" : Verbose = True
                Case "--bootloader" : I += 1 : BootKind = args(I)
                Case Else
                    Console.Error.WriteLine("usage: ControllerStub.exe [--link /dev/ttyUSB9] [--variant E_328B] [--queue 255] [--verbose] [--bootloader M328|M2560|Calleza|None]")
                    Return 2
            End Select
            I += 1
        End While

        Master = posix_openpt(O_RDWR Or O_NOCTTY)
        If Master < 0 OrElse grantpt(Master) <> 0 OrElse unlockpt(Master) <> 0 Then
            Console.Error.WriteLine("ControllerStub: no pseudo-terminal (errno " & Marshal.GetLastWin32Error() & ")")
            Return 1
        End If
        PtsPath = Marshal.PtrToStringAnsi(ptsname(Master))
        ' Raw until the program opens the port and sets its own mode: no echo, no line editing.
        Dim T As IntPtr = Marshal.AllocHGlobal(1024)
        If tcgetattr(Master, T) = 0 Then
            cfmakeraw(T)
            tcsetattr(Master, 0, T)
        End If
        Marshal.FreeHGlobal(T)

        If LinkTarget(LinkPath) IsNot Nothing Then
            unlink(LinkPath)
        ElseIf File.Exists(LinkPath) OrElse Directory.Exists(LinkPath) Then
            Console.Error.WriteLine("ControllerStub: " & LinkPath & " exists and is not a link")
            Return 1
        End If
        If symlink(PtsPath, LinkPath) <> 0 Then
            Console.Error.WriteLine("ControllerStub: cannot make the link " & LinkPath & " (errno " & Marshal.GetLastWin32Error() & ")")
            Return 1
        End If
        AddHandler Console.CancelKeyPress, Sub(s, e) RemoveLink()

        M = New Machine(VariantName, Capacity)
        M.Boot = New BootLoader(VariantName, BootKind)
        Dim Serial As New Thread(AddressOf SerialLoop) With {.IsBackground = True}
        Serial.Start()

        Console.Out.WriteLine("READY " & LinkPath)
        Console.Out.Flush()

        If Not ControlLoop() Then Serial.Join()
        RemoveLink()
        Return 0
    End Function

    Private Function ClockSeconds() As Double
        Return Clock.Elapsed.TotalSeconds
    End Function

    Private Function LinkTarget(Path As String) As String
        Dim B(4095) As Byte
        Dim N As Integer = readlink(Path, B, New IntPtr(B.Length)).ToInt32()
        If N < 0 Then Return Nothing
        Return Encoding.ASCII.GetString(B, 0, N)
    End Function

    Private Sub RemoveLink()
        If LinkTarget(LinkPath) = PtsPath Then unlink(LinkPath)
    End Sub

    '---------------------------------------------------------------- serial side

    Private Sub SerialLoop()
        Dim C(0) As Byte
        Do
            If M.Boot.Active Then
                BootRequest()
                Continue Do
            End If
            ReadExact(C)
            Dim P(Machine.PayloadLength(C(0)) - 1) As Byte
            ReadExact(P)
            Dim Reply As Byte()
            SyncLock M
                Reply = M.Handle(C(0), P, ClockSeconds())
            End SyncLock
            If Verbose Then
                Console.Error.WriteLine("ControllerStub: " & C(0).ToString() & If(P.Length > 0, " [" & BitConverter.ToString(P) & "]", "") &
                                        If(Reply Is Nothing, "", " -> " & Reply.Length & " bytes"))
            End If
            If Reply IsNot Nothing Then WriteAll(Reply)
        Loop
    End Sub

    ''' <summary>
    ''' One request in bootloader mode (PROTOCOL.md §8). Leaving the bootloader starts the firmware anew, as after Reset.
    ''' </summary>
    Private Sub BootRequest()
        Dim Q As Byte() = M.Boot.ReadRequest(AddressOf ReadExact)
        Dim Reply As Byte()
        SyncLock M
            Reply = M.Boot.Answer(Q)
            If Not M.Boot.Active Then M.Handle(0, New Byte() {}, ClockSeconds())
        End SyncLock
        If Verbose Then
            Console.Error.WriteLine("ControllerStub: bootloader " & If(Q Is Nothing, "-", Q.Length & " bytes") & If(Reply Is Nothing, "", " -> " & Reply.Length & " bytes"))
        End If
        If Reply IsNot Nothing Then WriteAll(Reply)
    End Sub

    ''' <summary>
    ''' Fills B from the pseudo-terminal. While no program has the port open the terminal reads fail with EIO; it waits
    ''' and tries again.
    ''' </summary>
    Private Sub ReadExact(B As Byte())
        Dim Got As Integer = 0
        Dim Tmp(Math.Max(B.Length, 1) - 1) As Byte
        While Got < B.Length
            Dim N As Integer = read(Master, Tmp, New IntPtr(B.Length - Got)).ToInt32()
            If N > 0 Then
                Array.Copy(Tmp, 0, B, Got, N)
                Got += N
            Else
                Dim E As Integer = Marshal.GetLastWin32Error()
                If N = 0 OrElse E = EIO OrElse E = EAGAIN Then
                    Thread.Sleep(20)
                ElseIf E <> EINTR Then
                    Throw New IOException("read errno " & E)
                End If
            End If
        End While
    End Sub

    Private Sub WriteAll(B As Byte())
        Dim Done As Integer = 0
        While Done < B.Length
            Dim Part(B.Length - Done - 1) As Byte
            Array.Copy(B, Done, Part, 0, Part.Length)
            Dim N As Integer = write(Master, Part, New IntPtr(Part.Length)).ToInt32()
            If N > 0 Then
                Done += N
            ElseIf Marshal.GetLastWin32Error() <> EINTR Then
                Exit While
            End If
        End While
    End Sub

    '---------------------------------------------------------------- test control side

    ''' <summary>
    ''' Returns True on QUIT and False at the end of standard input.
    ''' </summary>
    Private Function ControlLoop() As Boolean
        Do
            Dim Line As String = Console.In.ReadLine()
            If Line Is Nothing Then Return False
            Line = Line.Trim()
            If Line = "" OrElse Line.StartsWith("#", StringComparison.Ordinal) Then Continue Do
            Dim W As String() = Line.Split(New Char() {" "c, ControlChars.Tab}, StringSplitOptions.RemoveEmptyEntries)
            Dim Answer As String
            Try
                SyncLock M
                    M.Advance(ClockSeconds())
                    Answer = M.Control(W)
                    M.Advance(ClockSeconds())
                End SyncLock
            Catch ex As Exception
                Answer = "ERR " & ex.Message
            End Try
            If Answer = "QUIT" Then
                Console.Out.WriteLine("OK")
                Console.Out.Flush()
                Return True
            End If
            Console.Out.WriteLine(Answer)
            Console.Out.Flush()
        Loop
    End Function

End Module

''' <summary>
''' One motion block (PROTOCOL.md §4) and how far it has run.
''' </summary>
Friend Class Block
    Public D(3) As Long
    Public Duration As Long
    Public Flags As Byte
    Public PWM As Byte
    Public Done(3) As Long
    Public Progress As Double
End Class

''' <summary>
''' An input that reads active while an axis is at or beyond a position, or (Box) while X, Y and Z are within Min to Max.
''' </summary>
Friend Class Trigger
    Public Bit As Integer
    Public Axis As Integer
    Public Below As Boolean
    Public Value As Long
    Public Box As Boolean
    Public Min(2) As Long
    Public Max(2) As Long
End Class

''' <summary>
''' The simulated board: the command handling of PROTOCOL.md, the motion queue, the jog, the inputs and the registers.
''' Time is in seconds; the machine is brought up to the time of each request (Advance) in steps of at most 0.1 ms.
''' </summary>
Friend Class Machine

    Private Const StepTime As Double = 0.0001
    Private Const WatchdogTime As Double = 0.5

    Public ReadOnly VariantName As String
    Public ReadOnly Db64 As Boolean
    Public ReadOnly Capacity As Integer
    ''' <summary>
    ''' The flash and the bootloader (BootLoader.vb).
    ''' </summary>
    Public Boot As BootLoader

    Public Pos(3) As Long
    ''' <summary>
    ''' Steps received in blocks minus steps made (PROTOCOL.md, Get_Kommandorest).
    ''' </summary>
    Public R(3) As Long
    Public JogV(3) As Double
    Private ReadOnly JogFrac(3) As Double
    Private ReadOnly Blocks As New Queue(Of Block)
    Private Cur As Block
    Private Paused As Boolean
    Private Ovr As Integer = 100
    Private PWM As Byte
    Private ReadOnly Regs(65535) As Byte

    Private Inp As Integer = &HFFFF
    Private InpHR As Integer = &HFFFF
    Private ReadOnly Analog As Integer() = {32768, 32768, 32768, 32768, 32768}
    Private Shared ReadOnly AnalogNames As String() = {"OVR_FEED", "OVR_SPINDLE", "JOY_X", "JOY_Y", "JOY_Z"}
    Private ReadOnly Adc(6) As Integer
    Private FreqHz As Double
    Private FreqAcc As Double
    Private LastState As Double
    Private ReadOnly Triggers As New List(Of Trigger)

    Private LimMask, PrbMask, InvMask As Integer
    Private PrevActive As Integer
    Private Contact As Boolean
    Private Err As Integer
    Private InpErr As Integer

    Private SimTime As Double
    Private LastRequest As Double

    Public Sub New(VariantName As String, Capacity As Integer)
        Me.VariantName = VariantName
        Me.Db64 = VariantName = "AVR64DB" OrElse VariantName = "LPT64DB"
        Me.Capacity = Capacity
        PrevActive = Active(Levels())
    End Sub

    ''' <summary>
    ''' Payload length of each command (PROTOCOL.md §2); commands not listed have none.
    ''' </summary>
    Public Shared Function PayloadLength(C As Byte) As Integer
        Select Case C
            Case 6 : Return 22
            Case 9 : Return 16
            Case 10, 17 : Return 1
            Case 12 : Return 6
            Case 13 : Return 2
            Case 14 : Return 3
            Case Else : Return 0
        End Select
    End Function

    ''' <summary>
    ''' Handles one request at time T and returns the reply, or Nothing for requests without one.
    ''' </summary>
    Public Function Handle(C As Byte, P As Byte(), T As Double) As Byte()
        Advance(T)
        LastRequest = T
        Select Case C
            Case 0 ' Reset
                StopAll()
                Paused = False
                Err = 0
                InpErr = 0
                Contact = False
                Ovr = 100
                PWM = 0
                Array.Clear(Regs, 0, Regs.Length)
            Case 1 ' Identify
                Return Encoding.ASCII.GetBytes((VariantName & " ControllerStub").PadRight(32).Substring(0, 32))
            Case 3 ' Clear_Errors
                Err = 0
                InpErr = 0
                Contact = False
            Case 4 ' Cleanup
                StopAll()
                Paused = False
            Case 5 ' Get_Kommandorest
                Dim B(15) As Byte
                For A As Integer = 0 To 3
                    PutI32(B, 4 * A, R(A))
                Next
                Return B
            Case 6 ' Prog_data
                AddBlock(P)
            Case 7 ' Prog_start
                Paused = False
            Case 8 ' Prog_pause
                Paused = True
            Case 9 ' Motion_Update
                For A As Integer = 0 To 3
                    JogV(A) = GetI32(P, 4 * A)
                    If JogV(A) = 0 Then JogFrac(A) = 0
                Next
            Case 10 ' Set_Feed_Override
                Ovr = P(0)
            Case 11 ' Get_State
                Return StateFrame(T)
            Case 12 ' Config
                LimMask = GetU16(P, 0)
                PrbMask = GetU16(P, 2)
                InvMask = GetU16(P, 4)
                PrevActive = Active(Levels())
            Case 13 ' Read_IO
                Return New Byte() {Regs(GetU16(P, 0))}
            Case 14 ' Write_IO
                Regs(GetU16(P, 0)) = P(2)
            Case 17 ' Spindleconfig
                PWM = P(0)
            Case 31 ' Start_Bootloader
                If Boot.Kind <> "None" Then
                    StopAll()
                    Boot.Active = True
                End If
        End Select
        Return Nothing
    End Function

    Private Sub AddBlock(P As Byte())
        Dim B As New Block
        For A As Integer = 0 To 3
            B.D(A) = GetI32(P, 4 * A)
            R(A) += B.D(A)
        Next
        B.Duration = GetU32(P, 16)
        B.Flags = P(20)
        B.PWM = P(21)
        If Blocks.Count + If(Cur Is Nothing, 0, 1) >= Capacity Then
            Err = Err Or 4
            Return
        End If
        If (B.Flags And 7) <> 0 Then Contact = False
        Blocks.Enqueue(B)
    End Sub

    Private Sub StopAll()
        Blocks.Clear()
        Cur = Nothing
        Array.Clear(JogV, 0, 4)
        Array.Clear(JogFrac, 0, 4)
    End Sub

    Private Function JogActive() As Boolean
        Return JogV(0) <> 0 OrElse JogV(1) <> 0 OrElse JogV(2) <> 0 OrElse JogV(3) <> 0
    End Function

    Private Function Busy() As Boolean
        Return Cur IsNot Nothing OrElse Blocks.Count > 0 OrElse JogActive()
    End Function

    Private Function Moving() As Boolean
        Return JogActive() OrElse (Not Paused AndAlso Ovr > 0 AndAlso (Cur IsNot Nothing OrElse Blocks.Count > 0))
    End Function

    ''' <summary>
    ''' Brings the machine up to time T.
    ''' </summary>
    Public Sub Advance(T As Double)
        While SimTime < T
            If Not Moving() Then
                SimTime = T
            ElseIf JogActive() AndAlso SimTime - LastRequest >= WatchdogTime Then
                Array.Clear(JogV, 0, 4)
                Array.Clear(JogFrac, 0, 4)
                Err = Err Or 2
            Else
                Dim H As Double = Math.Min(StepTime, T - SimTime)
                StepJog(H)
                StepBlocks(H)
                SimTime += H
                CheckInputs()
            End If
        End While
        CheckInputs()
    End Sub

    Private Sub StepJog(H As Double)
        For A As Integer = 0 To 3
            If JogV(A) <> 0 Then
                JogFrac(A) += JogV(A) * H
                Dim S As Long = CLng(Math.Truncate(JogFrac(A)))
                Pos(A) += S
                R(A) -= S
                JogFrac(A) -= S
            End If
        Next
    End Sub

    Private Sub StepBlocks(H As Double)
        Dim Budget As Double = H
        While Budget > 0 AndAlso Not Paused AndAlso Ovr > 0
            If Cur Is Nothing Then
                If Blocks.Count = 0 Then Exit While
                Cur = Blocks.Dequeue()
                PWM = Cur.PWM
                If StopCondition(Cur, Active(Levels())) Then
                    EndOnContact()
                    Exit While
                End If
            End If
            Dim Rate As Double = Ovr / 100.0
            Dim Need As Double = If(Cur.Duration = 0, 0.0, (1.0 - Cur.Progress) * Cur.Duration / 1000000.0 / Rate)
            If Need <= Budget Then
                Cur.Progress = 1.0
                Budget -= Need
            Else
                Cur.Progress += Budget * Rate * 1000000.0 / Cur.Duration
                Budget = 0
            End If
            For A As Integer = 0 To 3
                Dim Target As Long = CLng(Math.Round(Cur.D(A) * Cur.Progress, MidpointRounding.AwayFromZero))
                Dim S As Long = Target - Cur.Done(A)
                Pos(A) += S
                R(A) -= S
                Cur.Done(A) = Target
            Next
            Dim HasStop As Boolean = (Cur.Flags And 7) <> 0
            If Cur.Progress >= 1.0 Then Cur = Nothing
            ' A block that can stop on an input lets the inputs be checked at its new position first.
            If HasStop Then Exit While
        End While
    End Sub

    Private Function StopCondition(B As Block, Act As Integer) As Boolean
        If (B.Flags And 1) <> 0 AndAlso (Act And PrbMask) <> 0 Then Return True
        If (B.Flags And 2) <> 0 AndAlso (Act And PrbMask) = 0 Then Return True
        If (B.Flags And 4) <> 0 AndAlso (Act And LimMask) <> 0 Then Return True
        Return False
    End Function

    Private Sub EndOnContact()
        Blocks.Clear()
        Cur = Nothing
        Contact = True
    End Sub

    Private Sub CheckInputs()
        Dim Act As Integer = Active(Levels())
        Dim Reference As Boolean = Cur IsNot Nothing AndAlso (Cur.Flags And 4) <> 0
        If Cur IsNot Nothing AndAlso StopCondition(Cur, Act) Then EndOnContact()
        Dim NewLimits As Integer = Act And LimMask And Not PrevActive
        If NewLimits <> 0 AndAlso Not Reference Then
            StopAll()
            Err = Err Or 1
            InpErr = InpErr Or NewLimits
        End If
        PrevActive = Act
    End Sub

    ''' <summary>
    ''' Input levels as on the wire: the levels set by the test, with the triggers that hold pulling their input to its
    ''' active level.
    ''' </summary>
    Private Function Levels() As Integer
        Dim L As Integer = Inp
        For Each Tr As Trigger In Triggers
            Dim P As Long = Pos(Tr.Axis)
            Dim Hit As Boolean = If(Tr.Below, P <= Tr.Value, P >= Tr.Value)
            If Tr.Box Then
                Hit = True
                For A As Integer = 0 To 2
                    If Pos(A) < Tr.Min(A) OrElse Pos(A) > Tr.Max(A) Then Hit = False
                Next
            End If
            If Hit Then
                Dim Bit As Integer = 1 << Tr.Bit
                If (InvMask And Bit) <> 0 Then L = L Or Bit Else L = L And Not Bit
            End If
        Next
        Return L And &HFFFF
    End Function

    Private Function Active(L As Integer) As Integer
        Return ((Not L) Xor InvMask) And &HFFFF
    End Function

    Private Function StatusByte() As Integer
        Return If(Busy(), 1, 0) Or If(Paused, 2, 0) Or If(Contact, 4, 0)
    End Function

    Private Function StateFrame(T As Double) As Byte()
        Dim O As Integer = If(Db64, 1, 0)
        Dim F(If(Db64, 40, 21)) As Byte
        F(0) = CByte(StatusByte())
        Dim Free As Integer = Capacity - Blocks.Count - If(Cur Is Nothing, 0, 1)
        If Db64 Then
            PutU16(F, 1, Free)
        Else
            F(1) = CByte(Math.Min(Math.Max(Free, 0), 255))
        End If
        F(2 + O) = CByte(Err)
        PutU16(F, 3 + O, InpErr)
        PutU16(F, 5 + O, Levels())
        PutU16(F, 7 + O, InpHR)
        For I As Integer = 0 To 4
            PutU16(F, 9 + O + 2 * I, Analog(I))
        Next
        ' TWI_Mode, TWI_Frame and TWI_Check stay 0: there is no pendant bus.
        If Db64 Then
            Dim Elapsed As Double = T - LastState
            LastState = T
            FreqAcc += FreqHz * Elapsed
            Dim Pulses As Double = Math.Truncate(FreqAcc)
            FreqAcc -= Pulses
            PutU16(F, 23, CInt(Math.Min(65535.0, Math.Round(Elapsed * 10000.0))))
            PutU16(F, 25, CInt(Math.Min(65535.0, Pulses)))
            For I As Integer = 0 To 6
                PutU16(F, 27 + 2 * I, Adc(I))
            Next
        End If
        Return F
    End Function

    '---------------------------------------------------------------- test control

    Public Function Control(W As String()) As String
        Select Case W(0).ToUpperInvariant()
            Case "IN", "HR"
                Dim Bit As Integer = 1 << (Index(W(1), 16) - 1)
                Dim High As Boolean = Num(W(2)) <> 0
                If W(0).ToUpperInvariant() = "IN" Then
                    Inp = If(High, Inp Or Bit, Inp And Not Bit)
                Else
                    InpHR = If(High, InpHR Or Bit, InpHR And Not Bit)
                End If
            Case "ANALOG"
                Dim I As Integer = Array.IndexOf(AnalogNames, W(1).ToUpperInvariant())
                If I < 0 Then Return "ERR unknown analogue value " & W(1)
                Analog(I) = Value16(W(2))
            Case "ADC"
                Adc(Index(W(1), 7) - 1) = Value16(W(2))
            Case "FREQ"
                FreqHz = Double.Parse(W(1), CultureInfo.InvariantCulture)
            Case "TRIGGER"
                Dim Bit As Integer = Index(W(1), 16) - 1
                If W(2).ToUpperInvariant() = "OFF" Then
                    Triggers.RemoveAll(Function(x) x.Bit = Bit)
                Else
                    Dim A As Integer = "XYZA".IndexOf(W(2).ToUpperInvariant(), StringComparison.Ordinal)
                    If A < 0 OrElse W(2).Length <> 1 Then Return "ERR unknown axis " & W(2)
                    Dim Dir As String = W(3).ToUpperInvariant()
                    If Dir <> "BELOW" AndAlso Dir <> "ABOVE" Then Return "ERR BELOW or ABOVE expected"
                    Triggers.Add(New Trigger With {.Bit = Bit, .Axis = A, .Below = Dir = "BELOW", .Value = Num(W(4))})
                End If
            Case "BOX"
                Dim T As New Trigger With {.Bit = Index(W(1), 16) - 1, .Box = True}
                For A As Integer = 0 To 2
                    T.Min(A) = Math.Min(Num(W(2 + A)), Num(W(5 + A)))
                    T.Max(A) = Math.Max(Num(W(2 + A)), Num(W(5 + A)))
                Next
                Triggers.Add(T)
            Case "SETPOS"
                For A As Integer = 0 To 3
                    Pos(A) = Num(W(1 + A))
                Next
            Case "POS"
                Return "POS " & Pos(0) & " " & Pos(1) & " " & Pos(2) & " " & Pos(3)
            Case "STATE"
                Return "STATE busy=" & If(Busy(), 1, 0) & " paused=" & If(Paused, 1, 0) & " contact=" & If(Contact, 1, 0) &
                       " err=" & Err & " inp_err=0x" & InpErr.ToString("X4") &
                       " queue=" & (Blocks.Count + If(Cur Is Nothing, 0, 1)) & " ovr=" & Ovr & " pwm=" & PWM &
                       " inp=0x" & Levels().ToString("X4") &
                       " jog=" & JogV(0) & "," & JogV(1) & "," & JogV(2) & "," & JogV(3) &
                       " rest=" & R(0) & "," & R(1) & "," & R(2) & "," & R(3)
            Case "REG"
                Dim Address As Integer = CInt(Num(W(1)))
                Return "REG " & Address & " " & Regs(Address)
            Case "BOOT"
                Return "BOOT " & Boot.Kind & " " & If(Boot.Active, "ON", "OFF") & " writes=" & Boot.Writes
            Case "FLASH"
                Dim Address As Integer = CInt(Num(W(1)))
                Dim Count As Integer = CInt(Num(W(2)))
                If Count < 1 OrElse Count > 1024 Then Return "ERR count 1 to 1024 expected"
                Return "FLASH " & Address & " " & BitConverter.ToString(Boot.Read(Address, Count)).Replace("-", "")
            Case "QUIT"
                Return "QUIT"
            Case Else
                Return "ERR unknown command " & W(0)
        End Select
        Return "OK"
    End Function

    Private Shared Function Num(S As String) As Long
        If S.StartsWith("0x", StringComparison.OrdinalIgnoreCase) Then Return Convert.ToInt64(S.Substring(2), 16)
        Return Long.Parse(S, CultureInfo.InvariantCulture)
    End Function

    Private Shared Function Index(S As String, Count As Integer) As Integer
        Dim I As Long = Num(S)
        If I < 1 OrElse I > Count Then Throw New ArgumentException("number 1 to " & Count & " expected")
        Return CInt(I)
    End Function

    Private Shared Function Value16(S As String) As Integer
        Dim V As Long = Num(S)
        If V < 0 OrElse V > 65535 Then Throw New ArgumentException("value 0 to 65535 expected")
        Return CInt(V)
    End Function

    '---------------------------------------------------------------- little-endian fields

    Private Shared Function GetU16(B As Byte(), I As Integer) As Integer
        Return B(I) Or (CInt(B(I + 1)) << 8)
    End Function

    Private Shared Function GetU32(B As Byte(), I As Integer) As Long
        Return CLng(GetU16(B, I)) Or (CLng(GetU16(B, I + 2)) << 16)
    End Function

    Private Shared Function GetI32(B As Byte(), I As Integer) As Integer
        Return CInt(B(I)) Or (CInt(B(I + 1)) << 8) Or (CInt(B(I + 2)) << 16) Or (CInt(B(I + 3)) << 24)
    End Function

    Private Shared Sub PutU16(B As Byte(), I As Integer, V As Integer)
        B(I) = CByte(V And &HFF)
        B(I + 1) = CByte((V >> 8) And &HFF)
    End Sub

    ''' <summary>
    ''' Writes the low 32 bits, so R wraps as an Int32.
    ''' </summary>
    Private Shared Sub PutI32(B As Byte(), I As Integer, V As Long)
        For K As Integer = 0 To 3
            B(I + K) = CByte((V >> (8 * K)) And &HFF)
        Next
    End Sub

End Class
