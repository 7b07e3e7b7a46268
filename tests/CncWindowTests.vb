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
        Return F
    End Function

    Private Shared Sub Close_Window(F As CncDialog)
        ESC = False
        F.Close()
        Pump(50)
        CNC.Stoppen(True)
    End Sub

    Private Shared Sub Pump(MS As Integer)
        Dim T As Stopwatch = Stopwatch.StartNew()
        While T.ElapsedMilliseconds < MS
            Application.DoEvents()
            Thread.Sleep(10)
        End While
    End Sub

    <Fact> Public Sub SettingsWrittenAndReadBackKeepEachSubSetting()
        ProgramStart.Ensure()
        Dim D As String = Path.Combine(ProgramStart.Temp_Dir(), "CNC.txt")
        Dim Alt As String = Path.Combine(ProgramStart.Temp_Dir(), "Alt.txt")
        Dim Old_Save As Boolean = CNC.Save_Settings
        Try
            CNC.Save_Settings = True
            CNC.OS_Settings(Alt, False, "", "")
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
        Finally
            CNC.OS_Settings(Alt, True, "", "")
            CNC.Save_Settings = Old_Save
        End Try
    End Sub

    <Fact> Public Sub WindowSetsATypedPositionAndSwitchesTheSpindle()
        Using Stub As New ControllerStubProcess("E_328B_PB", , Port_Link)
            Dim F As CncDialog = Open_Window()
            Try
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
            Finally
                Close_Window(F)
            End Try
        End Using
    End Sub

    <Fact> Public Sub FirmwareImageIsFlashedAndHeldByTheController()
        ' Issue 34: an Uno (M328 bootloader) takes a 16-byte image through the flasher and holds it.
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
