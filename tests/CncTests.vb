Imports System.IO
Imports System.Text.RegularExpressions
Imports System.Threading
Imports Calleza

''' <summary>
''' The CNC side against the stand-in controller (ControllerStubProcess): the link, the command line, a program run and
''' probing. With the default mechanics 1 mm is 320 steps (1600 steps per 5 mm).
''' </summary>
Public Class CncTests
    Private Const Steps_MM As Double = 320
    Private Shared Old_Port As String = ""

    Private Shared Sub Connect()
        ProgramStart.Ensure()
        Old_Port = CNC.Port
        CNC.Port = ControllerStubProcess.Link
        Assert.True(CNC.Init())
    End Sub

    Private Shared Sub Disconnect()
        CNC.Stoppen(True)
        CNC.Port = Old_Port
    End Sub

    ''' <summary>A line as CncDialog.Exec_CMD hands on what is typed into CNC_EDT_CMD and its status timer runs it.</summary>
    Private Shared Sub Typed(Line As String)
        CNC.CMD_Queue.Add(Line)
        CNC.CMD_Queue_Run()
    End Sub

    ''' <summary>The lines as the CNC window opens them (CncDialog.Open_File) and starts them (Play, then its status timer).</summary>
    Private Shared Sub Run_Program(Lines As IEnumerable(Of String))
        Dim L As New List(Of c_Code_Line)
        For Each S As String In Lines
            L.Add(New c_Code_Line(S, False, L.Count, Double.MinValue))
        Next
        CNC.Load_Program(L)
        CNC.Aktuelle_Zeile = 0
        CNC.Req_Prog_Start = True
        CNC.Prog_Check()
    End Sub

    <Fact> Public Sub LinkIdentifiesTheControllerReadsItsStatusAndShutsDownWhenItStopsAnswering()
        ProgramStart.Ensure()
        Dim Old_Type As InputType = CNC.IP.InputTypes(0)
        Dim Stub As New ControllerStubProcess("AVR64DB", 300)
        Try
            CNC.IP.InputTypes(0) = InputType.Probe
            Connect()
            ' The settings name E_328B_PB; the identity makes it the DB64 firmware, whose status frame has 41 bytes.
            Assert.Equal(FirmwareVariant.AVR64DB, CNC.FW.Firmware)
            Assert.Equal(300, CNC.State.Buffer_Free)
            Assert.False(CNC.State.E_SNS)
            Assert.Equal("OK", Stub.Cmd("IN 1 0"))
            Assert.True(CNC.Get_State())
            Assert.True(CNC.State.E_SNS)

            Stub.Dispose()
            Assert.False(CNC.Get_State())
            Assert.True(CNC._Shutdown)
            Assert.Contains(CNC_MSG_List, Function(M) M.MSG = "USB_Error")
        Finally
            Disconnect()
            Stub.Dispose()
            CNC.IP.InputTypes(0) = Old_Type
            CNC.FW = New FirmwareConfig(CNC.MECH.Firmware)
        End Try
    End Sub

    <Fact> Public Sub TypedCommandsMoveSwitchAnOutputAndIgnoreAMisspelling()
        Using Stub As New ControllerStubProcess("E_328B_PB")
            Try
                Connect()
                Typed("NULL")
                Typed("X10 Y-5")
                Assert.Equal({3200L, -1600L, 0L}, Stub.Pos().Take(3))
                ' Absolute, from the origin NULL set.
                Typed("AX2 AY3 AZ1")
                Assert.Equal({640L, 960L, 320L}, Stub.Pos().Take(3))
                ' Output 2 of the E_328B boards is PC1; PORTC is at data address 0x28.
                Typed("OUTPUT 2 ON")
                ' Write_IO has no reply: a status request after it returns once the stand-in has taken it.
                Assert.True(CNC.Get_State())
                Assert.Equal("REG 40 2", Stub.Cmd("REG 0x28"))
                Typed("XX10")
                Assert.Equal({640L, 960L, 320L}, Stub.Pos().Take(3))
                Assert.False(ESC)
            Finally
                Disconnect()
            End Try
        End Using
    End Sub

    <Fact> Public Sub WaitForAnInputEndsWhenItComesOrAtItsTimeoutWithAMessage()
        ProgramStart.Ensure()
        Dim Old_Type As InputType = CNC.IP.InputTypes(3)
        Dim Old_Timeout As Double = CNC.ATC.Sensor_Timeouts
        Using Stub As New ControllerStubProcess("E_328B_PB")
            Try
                Connect()
                ' Typed, it has no timeout: it waits until input 3 closes.
                Dim T As Stopwatch = Stopwatch.StartNew()
                Dim Schliessen As Tasks.Task = Tasks.Task.Run(Sub()
                                                                   Thread.Sleep(500)
                                                                   Stub.Cmd("IN 3 0")
                                                               End Sub)
                Typed("WAIT INPUT 3 ON")
                Assert.True(T.ElapsedMilliseconds >= 450)
                Assert.True(Schliessen.Wait(5000))
                Assert.False(ESC)

                ' The tool changer waits for its clamp sensor (input 4, left open) Sensor_Timeouts seconds.
                CNC.IP.InputTypes(3) = InputType.ATC_Unlocked
                CNC.ATC.Sensor_Timeouts = 0.5
                CNC.ATC.Error_Messages = ""
                T.Restart()
                CNC.ATC.Clamp_Open()
                Assert.InRange(T.ElapsedMilliseconds, 450, 3000)
                Assert.True(ESC)
                Assert.Equal(Ü("MSG_ATC_Wait_Clamp_Open_Fail"), CNC.ATC.Error_Messages)
            Finally
                Disconnect()
                CNC.IP.InputTypes(3) = Old_Type
                CNC.ATC.Sensor_Timeouts = Old_Timeout
            End Try
        End Using
    End Sub

    <Fact> Public Sub ProgramOfThePostProcessorRunsToItsEnd()
        ProgramStart.Ensure()
        OBJ = New c_Fräsobjekte
        PM = PathMode.DXF
        Dim K As New Contour
        K.Add(New Point4D(0, 0, 0, 0)) : K.Add(New Point4D(6, 0, 0, 0)) : K.Add(New Point4D(6, 4, 0, 0)) : K.Add(New Point4D(0, 4, 0, 0))
        K.Close()
        OBJ.Neu(K, ContourKind.Part)
        ' What Programmieren writes to the file when it does not simulate, without its save dialog.
        Simulating = False
        Gcode = New c_Gcode(True)
        OBJ.Prog()
        Gcode.Prog_End()
        Gcode.Special_Formatter()
        Dim D As String = Path.Combine(ProgramStart.Temp_Dir(), "Rechteck.nc")
        Textfiles.Write_Textdatei(D, Gcode.Code, PP.Encoder)
        ' A stop for the operator (M0, M1) would wait for a key.
        Assert.DoesNotMatch("(^|\s)M0?[01](\s|$)", File.ReadAllText(D))
        ' Where the program ends: the last X, Y and Z it names.
        Dim Ende(2) As Double
        For Each M As Match In Regex.Matches(File.ReadAllText(D), "([XYZ])(-?[0-9.]+)")
            Ende("XYZ".IndexOf(M.Groups(1).Value)) = Double.Parse(M.Groups(2).Value, Globalization.CultureInfo.InvariantCulture)
        Next

        Using Stub As New ControllerStubProcess("E_328B_PB")
            Try
                Connect()
                Typed("NULL")
                Run_Program(Textfiles.Read_Textdatei_Lines(D))

                Assert.False(ESC)
                Assert.False(CNC.Prog_Running)
                ' Ended at M30: the next run starts from the top.
                Assert.Equal(0, CNC.Aktuelle_Zeile)
                Dim P As Long() = Stub.Pos()
                For A As Integer = 0 To 2
                    Assert.InRange(P(A), CLng(Math.Round(Ende(A) * Steps_MM)) - 1, CLng(Math.Round(Ende(A) * Steps_MM)) + 1)
                Next
            Finally
                Disconnect()
            End Try
        End Using
    End Sub

    <Fact> Public Sub FirstMoveOfAProgramRunsAtItsFeed()
        ' The way to the first move's end (X 1 from X 0) once went at rapid; at F30 (0.5 mm/s) it takes 2 s.
        Using Stub As New ControllerStubProcess("E_328B_PB")
            Try
                Connect()
                Typed("NULL")
                Dim T As Stopwatch = Stopwatch.StartNew()
                Run_Program({"G21 G90", "G1 X1 F30", "M30"})
                Assert.InRange(T.ElapsedMilliseconds, 1800, 6000)
                Assert.Equal(CLng(Steps_MM), Stub.Pos()(0))
            Finally
                Disconnect()
            End Try
        End Using
    End Sub

    <Fact> Public Sub ZProbeSetsZeroOnThePlateLessItsThicknessAndEndsWithoutContact()
        ProgramStart.Ensure()
        Dim Old_Type As InputType = CNC.IP.InputTypes(0)
        Dim Old_Limit As Point4D = CNC.REF.TravelLimit
        Dim Old_Enabled As Boolean = CNC.REF.TravelLimitEnabled
        Dim Old_Homed As Boolean = CNC.REF.Homed
        Dim Old_Plate As Double = CNC.AT_Plate
        Using Stub As New ControllerStubProcess("E_328B_PB")
            Try
                CNC.IP.InputTypes(0) = InputType.Probe
                Connect()
                ' The plate's top 3 mm below the tool; 2 mm thick, as the probing panel hands it on (CNC_UD_AT_H).
                Assert.Equal("OK", Stub.Cmd("TRIGGER 1 Z BELOW -960"))
                CNC.AT_Plate = 2
                ' The AT_Z button.
                Assert.True(CNC.Antasten(Axis.Z, False, True, True))
                ' Backed off to where it started, 3 mm above the top: 5 mm above Z 0.
                Assert.Equal(0L, Stub.Pos()(2))
                Assert.Equal(5, CNC.Pos.InMillimeters.Z, 2)

                ' Without the plate it goes down to the travel limit, machine Z 0, here 2 mm below (REF).
                Assert.Equal("OK", Stub.Cmd("TRIGGER 1 OFF"))
                CNC.REF.TravelLimitEnabled = True
                CNC.REF.TravelLimit.Z = 2
                Typed("REF")
                Dim Z0 As Double = CNC.Nullpunkt.Z
                Assert.False(CNC.Antasten(Axis.Z, False, True, True))
                Assert.True(ESC)
                Assert.Contains(CNC_MSG_List, Function(M) M.MSG = "AT_No_Contact")
                Assert.Equal(-640L, Stub.Pos()(2))
                Assert.Equal(Z0, CNC.Nullpunkt.Z)
            Finally
                Disconnect()
                CNC.IP.InputTypes(0) = Old_Type
                CNC.REF.TravelLimitEnabled = Old_Enabled
                CNC.REF.TravelLimit = Old_Limit
                CNC.REF.Homed = Old_Homed
                CNC.AT_Plate = Old_Plate
            End Try
        End Using
    End Sub
End Class
