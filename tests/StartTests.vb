Imports System.IO
Imports System.Threading

''' <summary>Both programs started as their users start them (README), each until its window is up.</summary>
Public Class StartTests
    Private Shared Function Window_Title_Shown(Exe As String, Title As String) As Boolean
        ' tests/bin/Debug/net48 -> src/bin/Debug/net48, where both programs are built side by side.
        Dim Here As String = Path.GetDirectoryName(New Uri(GetType(StartTests).Assembly.CodeBase).LocalPath)
        Dim Bin As String = Path.GetFullPath(Path.Combine(Here, "..", "..", "..", "..", "src", "bin", "Debug", "net48"))
        Assert.True(File.Exists(Path.Combine(Bin, Exe)), Bin)
        Dim P As Process = Process.Start(New ProcessStartInfo("mono", """" & Path.Combine(Bin, Exe) & """") With {.UseShellExecute = False})
        Try
            For I As Integer = 1 To 120
                Thread.Sleep(500)
                If P.HasExited Then Return False
                Dim X As Process = Process.Start(New ProcessStartInfo("xwininfo", "-root -tree") With {.UseShellExecute = False, .RedirectStandardOutput = True})
                Dim Tree As String = X.StandardOutput.ReadToEnd()
                X.WaitForExit()
                If Tree.Contains("""" & Title & """") Then Return Not P.HasExited
            Next
            Return False
        Finally
            If Not P.HasExited Then P.Kill()
        End Try
    End Function

    <Fact> Public Sub CamProgramReachesItsMainWindow()
        ' The caption Set_Caption gives the idle main window; unlicensed, as every test runs.
        Assert.True(Window_Title_Shown("Calleza12.exe", "Calleza - Shareware"))
    End Sub

    <Fact> Public Sub CncProgramOpensItsWindow()
        Assert.True(Window_Title_Shown("Calleza12_CNC.exe", "CNC Steuerung"))
    End Sub
End Class
