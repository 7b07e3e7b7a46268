Imports System.IO
Imports System.Threading
Imports Calleza

''' <summary>Both programs started as their users start them (README), each until its window is up.</summary>
Public Class StartTests
    Private Shared Function Window_Title_Shown(Exe As String, Title As String) As Boolean
        ' tests/bin/Debug/net48 -> src/bin/Debug/net48, where both programs are built side by side.
        Dim Here As String = Path.GetDirectoryName(New Uri(GetType(StartTests).Assembly.CodeBase).LocalPath)
        Dim Bin As String = Path.GetFullPath(Path.Combine(Here, "..", "..", "..", "..", "src", "bin", "Debug", "net48"))
        Assert.True(File.Exists(Path.Combine(Bin, Exe)), Bin)
        Dim P As Process = Process.Start(New ProcessStartInfo("mono", """" & Path.Combine(Bin, Exe) & """") With {.UseShellExecute = False})
        Try
            Return Window_Up(P, Title)
        Finally
            If Not P.HasExited Then P.Kill()
        End Try
    End Function

    ''' <summary>Waits up to a minute for a window titled Title; False when P ends first.</summary>
    Private Shared Function Window_Up(P As Process, Title As String) As Boolean
        For I As Integer = 1 To 120
            Thread.Sleep(500)
            If P.HasExited Then Return False
            Dim X As Process = Process.Start(New ProcessStartInfo("xwininfo", "-root -tree") With {.UseShellExecute = False, .RedirectStandardOutput = True})
            Dim Tree As String = X.StandardOutput.ReadToEnd()
            X.WaitForExit()
            If Tree.Contains("""" & Title & """") Then Return Not P.HasExited
        Next
        Return False
    End Function

    <Fact> Public Sub CamProgramReachesItsMainWindow()
        ' The caption Set_Caption gives the idle main window; unlicensed, as every test runs.
        Assert.True(Window_Title_Shown("Calleza12.exe", "Calleza - Shareware"))
    End Sub

    <Fact> Public Sub CncProgramOpensItsWindow()
        Assert.True(Window_Title_Shown("Calleza12_CNC.exe", "CNC Steuerung"))
    End Sub

    <Fact> Public Sub ControllerMenuStartsTheCncProgram()
        ' The CAM program's menu entry starts the companion beside its own assembly, as Mono runs it.
        ProgramStart.Ensure()
        Assert.Equal(0, CNC_Process_Count())
        Jobs.Command(Jobs.W.MW_MNU_Controller)
        ' Started through the shell, the process may show a moment later.
        Dim P As Process = Nothing
        For I As Integer = 1 To 50
            P = Process.GetProcesses().FirstOrDefault(Function(x) Command_Line(x).Contains("Calleza12_CNC.exe"))
            If P IsNot Nothing Then Exit For
            Thread.Sleep(100)
        Next
        Assert.NotNull(P)
        Try
            Assert.Equal(1, CNC_Process_Count())
            Assert.True(Window_Up(P, "CNC Steuerung"))
        Finally
            If Not P.HasExited Then P.Kill()
            P.WaitForExit(5000)
        End Try
    End Sub

    Private Shared Function Command_Line(P As Process) As String
        Try
            Return File.ReadAllText("/proc/" & P.Id & "/cmdline")
        Catch ex As Exception
            Return ""
        End Try
    End Function
End Class
