Imports System.IO

''' <summary>
''' The stand-in controller (stubs/ControllerStub) in a process of its own, driven through its standard input (the
''' commands at the top of ControllerStub.vb). It links its pseudo-terminal to Link under /dev, which needs root; the test
''' process opens it through the preload library stubs/bin/pty_ioctl_shim.so (.ci/run builds both and sets LD_PRELOAD).
''' </summary>
Public Class ControllerStubProcess
    Implements IDisposable

    ''' <summary>A link name that no other test uses.</summary>
    Public Const Link As String = "/dev/ttyUSB7"
    ''' <summary>The link this one serves: Link, or the one a test gives it.</summary>
    Public ReadOnly Port As String
    Private ReadOnly P As Process

    ''' <param name="Port_Link">A link of its own (e.g. /dev/ttyUSB8).</param>
    ''' <param name="Args">More arguments for the stand-in, e.g. "--bootloader M328".</param>
    Public Sub New(Firmware As String, Optional Queue As Integer = 255, Optional Port_Link As String = Link, Optional Args As String = "")
        Port = Port_Link
        Dim Here As String = Path.GetDirectoryName(New Uri(GetType(ControllerStubProcess).Assembly.CodeBase).LocalPath)
        Dim Exe As String = Path.GetFullPath(Path.Combine(Here, "..", "..", "..", "..", "stubs", "ControllerStub", "bin", "Debug", "net48", "ControllerStub.exe"))
        Assert.True(File.Exists(Exe), "The stand-in is not built (see .ci/run): " & Exe)
        Assert.True(File.ReadAllText("/proc/self/maps").Contains("pty_ioctl_shim.so"), "The test host runs without LD_PRELOAD=stubs/bin/pty_ioctl_shim.so (see .ci/run).")
        P = Process.Start(New ProcessStartInfo("mono", """" & Exe & """ --link " & Port & " --variant " & Firmware & " --queue " & Queue & " " & Args) With {
            .UseShellExecute = False, .RedirectStandardInput = True, .RedirectStandardOutput = True, .RedirectStandardError = True})
        Dim Ready As String = Answer(10000)
        If Ready <> "READY " & Port Then
            Dispose()
            Assert.Fail("The stand-in did not start (its link under /dev needs root): " & P.StandardError.ReadToEnd())
        End If
    End Sub

    Private Function Answer(Timeout As Integer) As String
        Dim T As Threading.Tasks.Task(Of String) = P.StandardOutput.ReadLineAsync()
        Return If(T.Wait(Timeout), T.Result, Nothing)
    End Function

    ''' <summary>One command line; returns the stand-in's answer line.</summary>
    Public Function Cmd(Line As String) As String
        P.StandardInput.WriteLine(Line)
        P.StandardInput.Flush()
        Return Answer(5000)
    End Function

    ''' <summary>The simulated machine position in steps (POS).</summary>
    Public Function Pos() As Long()
        Return Cmd("POS").Split(" "c).Skip(1).Select(Function(S) Long.Parse(S)).ToArray()
    End Function

    ''' <summary>QUIT, or Kill when it does not end.</summary>
    Public Sub Dispose() Implements IDisposable.Dispose
        If P.HasExited Then Return
        Try
            P.StandardInput.WriteLine("QUIT")
            P.StandardInput.Flush()
        Catch ex As IOException
        End Try
        If Not P.WaitForExit(5000) Then P.Kill()
    End Sub
End Class
