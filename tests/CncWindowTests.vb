Imports System.IO
Imports System.Reflection
Imports System.Threading
Imports System.Windows.Forms
Imports Calleza

''' <summary>
''' The CNC window (CncDialog) and the CNC settings against the stand-in controller on a link of their own
''' (/dev/ttyUSB8): the window's own handlers (Global_Events.Change as its controls send it, keyboard jogging through
''' the managed key table), the settings file, the settings dialog, plate cutting, a sensor gauge and flashing. With
''' the default mechanics 1 mm is 320 steps.
''' </summary>
Public Class CncWindowTests
    Private Const Port_Link As String = "/dev/ttyUSB8"
    Private Const Steps_MM As Double = 320

    ''' <summary>The window as the program shows it; its Shown handler connects to CNC.Port.</summary>
    Private Shared Function Open_Window() As CncDialog
        ProgramStart.Ensure()
        CNC.Port = Port_Link
        ESC = False
        Dim F As New CncDialog
        F.Show()
        F.Activate()
        Pump(300)
        Assert.True(CNC.Ready)
        ' The work zero where the new stand-in's axes start.
        For Each E As CellEditor In {F.CNC_EDT_Pos_X, F.CNC_EDT_Pos_Y, F.CNC_EDT_Pos_Z}
            Global_Events.Send_Change(New eInfo(E, 0, 0, "0"))
        Next
        Return F
    End Function

    Private Shared Sub Close_Window(F As CncDialog)
        ESC = False
        F.Close()
        Pump(50)
        CNC.Stoppen(True)
    End Sub

    ''' <summary>Body with the window open on a new stand-in of that firmware; the window is closed after it.</summary>
    Private Shared Sub With_Window(Firmware As String, Body As Action(Of CncDialog, ControllerStubProcess))
        Using Stub As New ControllerStubProcess(Firmware, , Port_Link)
            Dim F As CncDialog = Open_Window()
            Try
                Body(F, Stub)
            Finally
                Close_Window(F)
            End Try
        End Using
    End Sub

    Private Shared Sub Pump(MS As Integer)
        Dim T As Stopwatch = Stopwatch.StartNew()
        While T.ElapsedMilliseconds < MS
            Application.DoEvents()
            Thread.Sleep(10)
        End While
    End Sub

    ''' <summary>
    ''' Body with a settings file of its own (D) to write and read; the settings are as before afterwards.
    ''' </summary>
    Private Shared Sub With_Settings_File(Body As Action(Of String))
        ProgramStart.Ensure()
        Dim D As String = Path.Combine(ProgramStart.Temp_Dir(), "Settings CNC.txt")
        Dim Alt As String = Path.Combine(ProgramStart.Temp_Dir(), "Alt.txt")
        Dim Old_Save As Boolean = CNC.Save_Settings
        CNC.Save_Settings = True
        CNC.OS_Settings(Alt, False, "", "")
        Try
            Body(D)
        Finally
            CNC.OS_Settings(Alt, True, "", "")
            CNC.Save_Settings = Old_Save
        End Try
    End Sub

    <Fact> Public Sub SettingsWrittenAndReadBackKeepEachSubSetting()
        With_Settings_File(
            Sub(D)
                CNC.MECH.Steps_Rev.Y = 2000
                CNC.FM.RPM_Max = 18000
                CNC.IP.InputTypes(2) = InputType.Probe
                CNC.ATC.Socket_Count = 8
                CNC.OS_Settings(D, False, "", "")
                CNC.MECH.Steps_Rev.Y = 1 : CNC.FM.RPM_Max = 1 : CNC.IP.InputTypes(2) = InputType.ATC_Unlocked : CNC.ATC.Socket_Count = 1
                CNC.OS_Settings(D, True, "", "")
                Assert.Equal(2000, CNC.MECH.Steps_Rev.Y)
                Assert.Equal(18000, CNC.FM.RPM_Max)
                Assert.Equal(InputType.Probe, CNC.IP.InputTypes(2))
                Assert.Equal(8, CNC.ATC.Socket_Count)
            End Sub)
    End Sub

    <Fact> Public Sub WindowSetsATypedPositionAndSwitchesTheSpindle()
        With_Window("E_328B_PB",
            Sub(F, Stub)
                ' A position typed into the X field sets it without moving.
                Global_Events.Send_Change(New eInfo(F.CNC_EDT_Pos_X, 0, 0, "12.5"))
                Assert.Equal(12.5, CNC.Pos.InMillimeters.X, 3)
                Assert.Equal(0L, Stub.Pos()(0))

                Global_Events.Send_Change(New eInfo(F.CNC_BTN_Spindle))
                Assert.True(CNC.SPINDLE_ON)
                Assert.True(CNC.Get_State())
                Assert.DoesNotContain(" pwm=0 ", Stub.Cmd("STATE"))
                Global_Events.Send_Change(New eInfo(F.CNC_BTN_Spindle))
                Assert.False(CNC.SPINDLE_ON)
                Assert.True(CNC.Get_State())
                Assert.Contains(" pwm=0 ", Stub.Cmd("STATE"))
            End Sub)
    End Sub

    <Fact> Public Sub ButtonColumnShowsWholeTextsInsideTheWindow()
        With_Window("E_328B_PB",
            Sub(F, Stub)
                For Each B As PictureButton In {F.CNC_BTN_Open, F.CNC_BTN_AT, F.CNC_BTN_LVL, F.CNC_BTN_Setup, F.CNC_BTN_CNC, F.CNC_BTN_Spindle}
                    Assert.True(B.Visible AndAlso B.Width >= CInt(B.Suggest_Width), B.Name & " " & B.Width)
                    Assert.True(F.ClientRectangle.Contains(B.Bounds), B.Name)
                Next
            End Sub)
    End Sub

    ''' <summary>The position the window shows in C, in mm (two decimals).</summary>
    Private Shared Function Shown(C As CellEditor) As Double
        Return Val(C.Text.Replace(",", "."))
    End Function

    <Fact> Public Sub KeyboardJogMovesXWhileTheKeyIsHeld()
        With_Window("E_328B_PB",
            Sub(F, Stub)
                ' The standard keys, as the settings dialog's KEY_STD_NEW sets them: Right jogs +X.
                OS_Hotkeys(New c_Setting("", True, Get_Res_Str("CNC_Keyboard_STD_NEW"), "", False))
                Global_Events.Send_Change(New eInfo(F.CNC_BTN_Keyboard))
                Assert.True(F.Keyboard_Active)
                ' Right held for 0.6 s, as the X server gives it to the focused window (xdotool).
                Process.Start("xdotool", "windowfocus " & F.Handle.ToInt64).WaitForExit()
                Pump(300)
                Assert.NotNull(Windows.Forms.Form.ActiveForm)
                Process.Start("xdotool", "keydown Right sleep 0.6 keyup Right")
                Pump(1500)
                Dim X As Long = Stub.Pos()(0)
                Assert.True(X > 0)
                Pump(300)
                Assert.Equal(X, Stub.Pos()(0))
                Assert.Equal(X / Steps_MM, Shown(F.CNC_EDT_Pos_X), 0.006)
            End Sub)
    End Sub

    <Fact> Public Sub WindowStartsTheGamepadPollerAndDrawsItsMessage()
        ' No joystick can be read here, so the poller posts Gamepad_Inactive; the view draws it at its bottom.
        ProgramStart.Ensure()
        Dim Old_GP As Boolean = CNC.GP.Enabled
        CNC.GP.Enabled = True
        CNC_MSG_CLR(, RunState.All)
        Try
            With_Window("E_328B_PB",
                Sub(F, Stub)
                    Assert.Contains(CNC_MSG_List, Function(M) M.MSG = "Gamepad_Inactive")
                    Dim V As Control = F.CNC_Anzeige
                    Using B As New Bitmap(V.Width, V.Height)
                        V.DrawToBitmap(B, New Rectangle(0, 0, V.Width, V.Height))
                        Assert.True(Enumerable.Range(0, B.Width).Any(Function(X) Enumerable.Range(B.Height - 60, 50).Any(Function(Y) B.GetPixel(X, Y).GetBrightness() < 0.3)))
                    End Using
                End Sub)
        Finally
            CNC.GP.Enabled = Old_GP
        End Try
    End Sub

    <Fact> Public Sub HotkeysSwitchAnOutputAndRunAMacroAfterATypedCommand()
        ' Escape leaves the command line for the view (Mono ignores ActiveControl = Nothing), and its press
        ' must not stop the macro that F6 starts next.
        ProgramStart.Ensure()
        OS_Hotkeys(New c_Setting("", True, "Key O1 1=F5" & vbCrLf & "Key M1 1=F6", "", False))
        CNC.MA.Makro(0) = "AX0 AY0"
        Try
            With_Window("E_328B_PB",
                Sub(F, Stub)
                    Process.Start("xdotool", "windowfocus " & F.Handle.ToInt64).WaitForExit()
                    F.CNC_EDT_CMD.Focus()
                    Pump(300)
                    Process.Start("xdotool", "type X3").WaitForExit()
                    Process.Start("xdotool", "key Return")
                    Pump(1500)
                    Assert.Equal(CLng(3 * Steps_MM), Stub.Pos()(0))
                    Process.Start("xdotool", "key Escape")
                    Pump(500)
                    Assert.Same(F.CNC_Anzeige, F.ActiveControl)
                    For Each K As String In {"F5", "F6"}
                        Process.Start("xdotool", "keydown " & K & " sleep 0.3 keyup " & K)
                        Pump(1500)
                    Next
                    ' Output 1 of the E_328B boards is PC0 (PORTC at 0x28).
                    Assert.Equal("REG 40 1", Stub.Cmd("REG 0x28"))
                    Assert.Equal(0L, Stub.Pos()(0))
                End Sub)
        Finally
            OS_Hotkeys(New c_Setting("", True, "Key O1 1=None" & vbCrLf & "Key M1 1=None", "", False))
            CNC.MA.Makro(0) = ""
        End Try
    End Sub

    <Fact> Public Sub MousePadJogsTowardsThePointerWhileTheButtonIsHeld()
        With_Window("E_328B_PB",
            Sub(F, Stub)
                Assert.True(F.CNC_PIC_MM.Visible)
                ' A press right of the pad's middle, held for half a second, through the X server (xdotool).
                Dim P As Point = F.CNC_PIC_MM.PointToScreen(New Point(F.CNC_PIC_MM.Width * 9 \ 10, F.CNC_PIC_MM.Height \ 2))
                Process.Start("xdotool", "mousemove " & P.X & " " & P.Y & " mousedown 1 sleep 0.5 mouseup 1")
                Pump(2000)
                Dim X As Long = Stub.Pos()(0)
                Assert.True(X > 0)
                Assert.Equal(0L, Stub.Pos()(1))
                Pump(300)
                Assert.Equal(X / Steps_MM, Shown(F.CNC_EDT_Pos_X), 0.006)
            End Sub)
    End Sub

    <Fact> Public Sub MousePadJogsAfterAProbeThatFoundNoContact()
        ' The probe's no-contact stop once left ESC set, and the pad's jog ended before it began.
        Dim Old_Limit As Point4D = CNC.REF.TravelLimit
        Dim Old_Enabled As Boolean = CNC.REF.TravelLimitEnabled
        Dim Old_Homed As Boolean = CNC.REF.Homed
        Try
            With_Window("E_328B_PB",
                Sub(F, Stub)
                    ' No probe input; the probe goes down to the travel limit, machine Z 0, 2 mm below (REF).
                    CNC.REF.TravelLimitEnabled = True
                    CNC.REF.TravelLimit.Z = 2
                    CNC.CMD_Execute("REF")
                    Global_Events.Send_Change(New eInfo(F.CNC_BTN_Autotouch_XYZ))
                    Assert.Contains(CNC_MSG_List, Function(M) M.MSG = "AT_No_Contact")
                    Assert.True(CNC.Ready)
                    Dim P As Point = F.CNC_PIC_MM.PointToScreen(New Point(F.CNC_PIC_MM.Width * 9 \ 10, F.CNC_PIC_MM.Height \ 2))
                    Process.Start("xdotool", "mousemove " & P.X & " " & P.Y & " mousedown 1 sleep 0.5 mouseup 1")
                    Pump(2000)
                    Assert.True(Stub.Pos()(0) > 0)
                End Sub)
        Finally
            CNC.REF.TravelLimitEnabled = Old_Enabled
            CNC.REF.TravelLimit = Old_Limit
            CNC.REF.Homed = Old_Homed
        End Try
    End Sub

    <Fact> Public Sub OpenedProgramIsDrawnBetweenTheReadoutsAndTheButtonColumn()
        ' The program was once fitted to the whole view, under the left column and the button column.
        With_Window("E_328B_PB",
            Sub(F, Stub)
                Dim D As String = Path.Combine(ProgramStart.Temp_Dir(), "Breit.nc")
                File.WriteAllLines(D, {"G21 G90", "G1 X200 F600", "G1 Y20", "G1 X0", "G1 Y0", "M30"})
                F.Open_File(D)
                Pump(300)
                Dim V As Control = F.CNC_Anzeige
                Using B As New Bitmap(V.Width, V.Height)
                    V.DrawToBitmap(B, New Rectangle(0, 0, V.Width, V.Height))
                    ' The columns where the feed moves (blue) are drawn.
                    Dim Blau As List(Of Integer) = Enumerable.Range(0, B.Width).Where(Function(X) Enumerable.Range(0, B.Height).Any(Function(Y) CInt(B.GetPixel(X, Y).B) - B.GetPixel(X, Y).R > 100)).ToList()
                    Assert.NotEmpty(Blau)
                    Assert.True(Blau.Min() > F.CNC_EDT_Pos_X.Right, Blau.Min() & " " & F.CNC_EDT_Pos_X.Right)
                    Assert.True(Blau.Max() < F.CNC_BTN_Open.Left, Blau.Max() & " " & F.CNC_BTN_Open.Left)
                End Using
            End Sub)
    End Sub

    ''' <summary>Act after MS, from the message loop: a program runs inside the status timer's tick.</summary>
    Private Shared Sub After(MS As Integer, Act As Action)
        Dim T As New Windows.Forms.Timer With {.Interval = MS}
        AddHandler T.Tick, Sub()
                               T.Stop()
                               Act()
                           End Sub
        T.Start()
    End Sub

    ''' <summary>
    ''' A program of one slow move of 100 mm along X from X 0, opened and started as the window's Open and Play do;
    ''' Stop_Run comes a second into the run and must end it within the first 60 mm.
    ''' </summary>
    Private Shared Sub Run_Stopped_By(F As CncDialog, Stub As ControllerStubProcess, Stop_Run As Action)
        Dim D As String = Path.Combine(ProgramStart.Temp_Dir(), "Lang.nc")
        File.WriteAllLines(D, {"G21 G90", "G1 X100 F0.5", "M30"})
        F.Open_File(D)
        Global_Events.Send_Change(New eInfo(F.CNC_BTN_Play))
        Dim Running As Boolean = False
        After(1000, Sub()
                        Running = CNC.Prog_Running
                        Stop_Run()
                    End Sub)
        Pump(4000)
        Assert.True(Running)
        Assert.False(CNC.Prog_Running)
        Assert.InRange(Stub.Pos()(0), 1L, CLng(60 * Steps_MM))
    End Sub

    <Fact> Public Sub EscapeKeyStopsARunningProgram()
        With_Window("E_328B_PB",
            Sub(F, Stub)
                Process.Start("xdotool", "windowfocus " & F.Handle.ToInt64).WaitForExit()
                Run_Stopped_By(F, Stub, Sub() Process.Start("xdotool", "key Escape"))
            End Sub)
    End Sub

    <Fact> Public Sub SensorOutOfRangeStopsARunningProgram()
        ' A controller of the DB64 family reports analogue input 1; its gauge stops a run when it leaves 0 to 100.
        Dim Old_SNS As SensorSettings = CNC.SNS
        CNC.SNS = New SensorSettings
        CNC.SNS.Show(1) = True
        CNC.SNS.Ignore(1) = ConfirmMode.Yes
        Try
            With_Window("AVR64DB",
                Sub(F, Stub)
                    Pump(1500)
                    Assert.True(F.Controls.Find("CNC_SNS_1", True).Single().Visible)
                    Run_Stopped_By(F, Stub, Sub() Stub.Cmd("ADC 1 65535"))
                    Assert.Contains(CNC_MSG_List, Function(M) M.MSG = "ESC_by_SNS_High")
                End Sub)
        Finally
            CNC.SNS = Old_SNS
        End Try
    End Sub

    <Fact> Public Sub PlateCuttingWithTwoBlocksSendsItsPasses()
        Dim Old_Feed As Double = CNC.EDM.FeedRg30
        Try
            With_Window("E_328B_PB",
                Sub(F, Stub)
                    ' RG30 foam at 35 mm/s, the shortest block (150 mm) and two plates of 10 and 20 mm, the wire at
                    ' Z 100.
                    CNC.EDM.FeedRg30 = 35
                    Global_Events.Send_Change(New eInfo(F.CNC_EDT_Pos_Z, 0, 0, "100"))
                    F.CNC_UD_EPP_Länge.Value = 150
                    ' Lines typed into Mono's box end in LF only; the plate list shows their sum in the title.
                    F.CNC_EDT_EPP_Blöcke.Text = "10" & vbLf & "20"
                    Global_Events.Send_Change(New eInfo(F.CNC_EDT_EPP_Blöcke))
                    Assert.EndsWith(": " & CSng(10 + CNC.EDM.Abbrand) + CSng(20 + CNC.EDM.Abbrand) & " mm", F.Text)
                    F.CNC_CHK_EPP_Halten.Checked = False
                    F.CNC_CHK_Shutdown.Checked = False
                    Global_Events.Send_Change(New eInfo(F.CNC_BTN_RG))
                    Pump(300)
                    ' 200 mm (the block and 50) diagonally forth; the first plate (10 mm and the wire's burn-off) down and
                    ' back; the second down and forth again. The wire is cold at the end.
                    Dim P As Long() = Stub.Pos()
                    Assert.Equal(CLng(200 * Steps_MM), P(0))
                    Assert.Equal(CLng(200 * Steps_MM), P(1))
                    Assert.Equal(-Math.Round((10 + CNC.EDM.Abbrand) * Steps_MM) - Math.Round((20 + CNC.EDM.Abbrand) * Steps_MM), CDbl(P(2)))
                    Assert.Contains(" pwm=0 ", Stub.Cmd("STATE"))
                End Sub)
        Finally
            CNC.EDM.FeedRg30 = Old_Feed
        End Try
    End Sub

    <Fact> Public Sub ProgramChangingToAnUnmeasuredToolLoadsAndMeasuresIt()
        ' Tool 1, in socket A at machine X 10 Y 10 Z -2 and never measured, with no tool loaded: the change
        ' loads it and measures it on the tool setter (input 1, its top at the stand-in's Z -960), and the run goes on.
        Dim Old_ATC As ToolChanger = CNC.ATC, Old_TLS As ToolLengthSensorSettings = CNC.TLS, Old_Type As InputType = CNC.IP.InputTypes(0)
        CNC.ATC = New ToolChanger With {.EN = True, .Pos = New Point4D(10, 10, -2, 0), .Z_Clear = 0}
        CNC.ATC.Sockets(0).Tool = 1
        CNC.TLS = New ToolLengthSensorSettings With {.Pos = New Point4D(5, 5, 0, 0)}
        CNC.IP.InputTypes(0) = InputType.Probe_TLS
        ' An error in the run goes where the program's error handler takes it.
        Dim Fehler As Exception = Nothing
        Dim H As New Threading.ThreadExceptionEventHandler(Sub(o, e) Fehler = e.Exception)
        AddHandler Application.ThreadException, H
        Try
            With_Window("E_328B_PB",
                Sub(F, Stub)
                    Assert.Equal("OK", Stub.Cmd("TRIGGER 1 Z BELOW -960"))
                    Dim D As String = Path.Combine(ProgramStart.Temp_Dir(), "Werkzeug.nc")
                    File.WriteAllLines(D, {"G21 G90", "T1 M6", "G0 X20", "M30"})
                    F.Open_File(D)
                    Global_Events.Send_Change(New eInfo(F.CNC_BTN_Play))
                    Dim T As Stopwatch = Stopwatch.StartNew()
                    Do
                        Pump(200)
                    Loop Until (Not CNC.Prog_Running AndAlso Not CNC.Req_Prog_Start) OrElse Fehler IsNot Nothing OrElse T.ElapsedMilliseconds > 30000
                    Assert.Null(Fehler)
                    Assert.False(CNC.Prog_Running)
                    Assert.Equal(1.0, CNC.ATC.Tool)
                    ' Machine Z (mm) where the stand-in's Z is -960, as the window counts it.
                    Assert.Equal((CNC.Abs_Pos().Z - Stub.Pos()(2) - 960) / Steps_MM, CNC.ATC.Tool_Length(1), 2)
                    Assert.Equal(20, CNC.Pos.InMillimeters.X, 2)
                End Sub)
        Finally
            RemoveHandler Application.ThreadException, H
            CNC.ATC = Old_ATC
            CNC.TLS = Old_TLS
            CNC.IP.InputTypes(0) = Old_Type
            ' The window wrote the tools into the state file.
            CNC.OS_State(AppPaths.Datei.State_CNC, False)
        End Try
    End Sub

    ''' <summary>A row chosen in a drop-down list as the user chooses it: the list opened, the row clicked.</summary>
    Private Shared Sub Choose(L As DropDown2, Tag As String)
        L.Drop_Down()
        L.ItemList.Set_Tag_S(Tag, True)
    End Sub

    <Fact> Public Sub SettingsDialogChangesAreSavedAndAPresetLoads()
        With_Settings_File(
            Sub(D)
                Dim S As New CncSettingsDialog
                Try
                    S.Show()
                    Pump(300)
                    Jobs.Type_Value(S.CS_UD_Steps_Rev_X, 2400)
                    Choose(CType(S.Controls.Find("CS_LST_I_3", True).Single(), DropDown2), InputType.Probe.ToString)
                    S.Hide()
                    Pump(100)
                    ' What the CNC window writes when it closes, and the CNC program reads when it starts.
                    CNC.OS_Settings(D, False, "", "")
                    CNC.MECH.Steps_Rev.X = 1 : CNC.IP.InputTypes(2) = InputType.ATC_Unlocked
                    CNC.OS_Settings(D, True, "", "")
                    Assert.Equal(2400, CNC.MECH.Steps_Rev.X)
                    Assert.Equal(InputType.Probe, CNC.IP.InputTypes(2))

                    S.Show()
                    Pump(300)
                    Choose(S.CS_LST_Preset, "CNC_Preset_Standard")
                    Assert.Equal(3200, CNC.MECH.Steps_Rev.X)
                    Assert.Equal(3200, S.CS_UD_Steps_Rev_X.Value)
                Finally
                    S.Close()
                End Try
            End Sub)
    End Sub

    <Fact> Public Sub FirmwareImageIsFlashedAndHeldByTheController()
        ' An Uno (M328 bootloader) takes a 16-byte image through the flasher and holds it.
        ProgramStart.Ensure()
        Using Stub As New ControllerStubProcess("E_328", 255, Port_Link, "--bootloader M328")
            Dim Old_Port As String = CNC.Port
            Try
                CNC.Port = Port_Link
                ESC = False
                Assert.True(CNC.Init())
                Assert.True(CNC.Firmware_Program(Hardware.Uno, FirmwareVariant.E_328, ":100000000102030405060708090A0B0C0D0E0F1068" & vbLf & ":00000001FF"))
                Assert.Equal("FLASH 0 0102030405060708090A0B0C0D0E0F10", Stub.Cmd("FLASH 0 16"))
            Finally
                CNC.Stoppen(True)
                CNC.Port = Old_Port
                ESC = False
            End Try
        End Using
    End Sub
End Class
