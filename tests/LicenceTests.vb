Imports System.IO
Imports System.Reflection
Imports Calleza

''' <summary>
''' The shareware limits and the maker's server, against the stand-in stubs/ServerStub (built beside the
''' program by .ci/run), which the program reaches through CALLEZA_SERVER.
''' </summary>
Public Class LicenceTests
    ''' <summary>Starts the server stand-in and points the program at it; Stop_Server ends both.</summary>
    Private Shared Function Start_Server(Args As String) As Process
        Dim Here As String = Path.GetDirectoryName(New Uri(GetType(LicenceTests).Assembly.CodeBase).LocalPath)
        Dim Exe As String = Path.GetFullPath(Path.Combine(Here, "..", "..", "..", "..", "stubs", "ServerStub", "bin", "Debug", "net48", "ServerStub.exe"))
        Assert.True(File.Exists(Exe), Exe)
        Dim P As Process = Process.Start(New ProcessStartInfo("mono", """" & Exe & """ --max-seconds 120 " & Args) With {.UseShellExecute = False, .RedirectStandardInput = True, .RedirectStandardOutput = True})
        Dim Ready As String = P.StandardOutput.ReadLine()
        Assert.StartsWith("READY ", Ready)
        Environment.SetEnvironmentVariable("CALLEZA_SERVER", Ready.Split(" "c)(1))
        Return P
    End Function
    Private Shared Sub Stop_Server(P As Process)
        Environment.SetEnvironmentVariable("CALLEZA_SERVER", Nothing)
        P.StandardInput.WriteLine("QUIT")
        If Not P.WaitForExit(5000) Then P.Kill()
    End Sub
    ''' <summary>Update.Version_Get asks the server once a session; this forgets the answer.</summary>
    Private Shared Sub Forget_Version()
        GetType(Calleza.Update).GetField("Current_Version", BindingFlags.NonPublic Or BindingFlags.Static).SetValue(Nothing, Double.MinValue)
    End Sub

    <Fact> Public Sub SimulationDoesNotCountAsAProgram()
        ProgramStart.Ensure()
        Dim Keep As Integer = Lizenz.Prog_Counter
        Try
            ' Below 20, so a count could not bring up the countdown (Clear_Circles).
            Lizenz.Prog_Counter = 3
            OBJ = New c_Fräsobjekte
            PM = PathMode.DXF
            Dim K As New Contour
            K.Add(New Point4D(0, 0, 0, 0)) : K.Add(New Point4D(20, 0, 0, 0)) : K.Add(New Point4D(20, 10, 0, 0))
            K.Close()
            OBJ.Neu(K, ContourKind.Part)
            Programmieren(True, False)
            Assert.True(Gcode.Sim.Count > 0)
            Assert.Equal(3, Lizenz.Prog_Counter)
        Finally
            Lizenz.Prog_Counter = Keep
        End Try
    End Sub

    <Fact> Public Sub NewerVersionOnTheServerIsReported()
        ProgramStart.Ensure()
        Dim P As Process = Start_Server("--version 12.200")
        Try
            Forget_Version()
            Assert.Equal(12.2, Calleza.Update.Version_Get(), 6)
            Assert.True(Calleza.Update.Version_Get() > Calleza.Version.c_Build)
        Finally
            Stop_Server(P)
            Forget_Version()
        End Try
    End Sub

    <Fact> Public Sub KeyRefusedByTheServerLeavesTheProgramUnlicensed()
        ProgramStart.Ensure()
        Dim P As Process = Start_Server("")
        ' The refusal is told by a queued message; it would come up at the next message loop.
        MessageDialog.Suppress_MSG = True
        Try
            Lizenz.Check_Key("ABCD-1234-EFGH-5678")
            Assert.Equal(LoadStatus.Unknown, Lizenz.Status.State)
            Assert.True(Lizenz.IsValid)
        Finally
            MessageDialog.Suppress_MSG = False
            Stop_Server(P)
        End Try
    End Sub

    <Fact> Public Sub ProgramCountIsKeptWhenTheMainWindowCloses()
        ProgramStart.Ensure()
        Dim Keep As Integer = Lizenz.Prog_Counter, Kept_Dont_Save As Boolean = Dont_Save
        ' The closing writes the tool list and the controls beside the settings; they are put back as they were.
        Dim Files = {AppPaths.Datei.Tools, AppPaths.Datei.Settings_Controls}.ToDictionary(Function(D) D, Function(D) If(File.Exists(D), File.ReadAllBytes(D), Nothing))
        Try
            ' Two programs written in this session, counted in memory.
            Lizenz.Prog_Counter = ParseInteger(Get_Reg_Key("PC12"), 0) + 2
            Dont_Save = True
            GetType(mw).GetMethod("MW_FC", BindingFlags.NonPublic Or BindingFlags.Instance).Invoke(W, {W, New FormClosingEventArgs(CloseReason.UserClosing, False)})
            Assert.Equal(CStr(Lizenz.Prog_Counter), Get_Reg_Key("PC12"))
        Finally
            Lizenz.Prog_Counter = Keep
            Dont_Save = Kept_Dont_Save : Einstellungen.Prog_Is_Closing = False
            For Each F In Files
                If F.Value Is Nothing Then File.Delete(F.Key) Else File.WriteAllBytes(F.Key, F.Value)
            Next
        End Try
    End Sub
End Class
