Namespace Calleza
Module Hilfsfunktionen
    ''' <summary>
    ''' Once set, this flag is never cleared here, so a single file error stops settings from being
    ''' saved at program exit for the rest of the session.
    ''' </summary>
    Public Dont_Save As Boolean = False
    Public Sub Dontsave(ByVal Datei As String)
        Dont_Save = True
        If Not Prog_Is_Closing Then
            MsgBox("Beim öffnen oder speichern der Datei " + Datei + " ist ein Fehler aufgetreten..." + vbCrLf + "Du kannst zwar erst mal weiterarbeiten, Calleza wird am Programmende allerdings keine Einstellungsänderungen speichern um beschädigte Einstellungsdateien zu vermeiden...")
        End If
    End Sub
    ''' <summary>
    ''' Pumps the message loop between sleeps of at most 10 ms, e.g. Zeit = 25 sleeps 10, 10 and 5
    ''' ms with four DoEvents calls. Zeit &lt;= 0 gives a single DoEvents.
    ''' </summary>
    Public Sub DoEvents_Sleep(Optional ByVal Zeit As Integer = 10)
        Application.DoEvents()
        Do While Zeit > 0
            Sleep(Min(Zeit, 10))
            Zeit -= 10
            Application.DoEvents()
        Loop
    End Sub
    Public Sub DoEvents()
        Application.DoEvents()
    End Sub
    Public Sub Sleep(Optional ByVal Zeit As Integer = 10)
        System.Threading.Thread.Sleep(Zeit)
    End Sub
    ''' <summary>
    ''' Returns "" both for a missing key and for any read failure, so callers cannot tell the two
    ''' apart.
    ''' </summary>
    Public Function Get_Reg_Key(ByVal Key As String) As String
        Try
            Return GetSetting("Calleza", "V12", Key, "")
        Catch ex As Exception
            Return ""
        End Try
    End Function
    Public Sub Set_Reg_Key(ByVal Key As String, ByVal S As String)
        Try : SaveSetting("Calleza", "V12", Key, S) : Catch ex As Exception : End Try
    End Sub
    Public Sub Check_Registry()
        ' The stored counter is read and merged before writing it back, so the registry value
        ' takes part instead of being overwritten blindly.
        IntHelpers.SetHigher(Lizenz.Prog_Counter, ParseInteger(Get_Reg_Key("PC12"), 0))
        Set_Reg_Key("PC12", Lizenz.Prog_Counter)
    End Sub
    Public Function CNC_Process_Count() As Integer
        ' Under Mono every program's process is named after the runtime ("mono-sgen"), so there the
        ' companion is recognised by its assembly on the process's command line.
        If Runs_Under_Mono() Then Return Process.GetProcesses.Count(Function(x) Runs_CNC_Assembly(x))
        Return Process.GetProcesses.Count(Function(x) x.ProcessName = "Calleza12_CNC")
    End Function
    Private Function Runs_Under_Mono() As Boolean
        Return Type.GetType("Mono.Runtime") IsNot Nothing
    End Function
    ''' <summary>
    ''' True when one of the process's command line arguments (/proc/&lt;pid&gt;/cmdline, Linux) is
    ''' the companion's assembly; False for processes that ended or cannot be read.
    ''' </summary>
    Private Function Runs_CNC_Assembly(P As Process) As Boolean
        Try
            Return IO.File.ReadAllText("/proc/" & P.Id & "/cmdline").Split(ChrW(0)).Any(Function(x) Strings.Gleich(IO.Path.GetFileName(x), "Calleza12_CNC.exe"))
        Catch ex As Exception
            Return False
        End Try
    End Function
    Public Sub CNC_Process_Start(D As String)
        Try
            ' The autoload file is written even when the companion program is already running. In
            ' that case no process is started and the arguments below go unused.
            If D <> "" Then Textfiles.Write_Textdatei(AppPaths.Datei.CNC_Autoload, D, TextEncoding.UTF8)
            If AppPaths.Profile <> "" Then D = "Profile=""" + AppPaths.Profile + """ """ + D + """" Else D = """" + D + """"
            If CNC_Process_Count() = 0 Then
                Dim Exe As String = PickString(False, "C:\Program Files (x86)\Calleza12\Calleza12_CNC.exe", AppPaths.Dir.Exec + "Calleza12_CNC.exe")
                ' Under Mono the companion runs in the runtime that runs this program, with the path
                ' of its assembly (built beside this one) before the arguments.
                If Runs_Under_Mono() Then D = """" + IO.Path.Combine(IO.Path.GetDirectoryName(Reflection.Assembly.GetExecutingAssembly.Location), "Calleza12_CNC.exe") + """ " + D : Exe = Process.GetCurrentProcess.MainModule.FileName
                Process.Start(New ProcessStartInfo(Exe, D) With {.WindowStyle = ProcessWindowStyle.Normal})
            End If
        Catch ex As Exception
            MsgBox("Das CNC-Programm konnte nicht gestartet werden..." + vbCrLf + ex.Message)
        End Try
    End Sub
    ''' <summary>
    ''' Looks in the FTDIBUS enumeration for the device whose PortName equals CNC.Port. Returns True
    ''' only if its LatencyTimer reads 2 at the end. It returns False when there is no FTDIBUS key,
    ''' no matching port or any exception.
    ''' </summary>
    Public Function SET_FTDI_Latency() As Boolean
        ' Linux has no registry; there the latency of the port is in sysfs.
        If Environment.OSVersion.Platform = PlatformID.Unix Then Return SET_FTDI_Latency_Sysfs()
        Try
            Dim RK = Microsoft.Win32.Registry.LocalMachine.OpenSubKey("SYSTEM\CurrentControlSet\Enum")
            If Not RK.GetSubKeyNames.Contains("FTDIBUS") Then Return False
            RK = RK.OpenSubKey("FTDIBUS")
            For Each S In RK.GetSubKeyNames
                Dim RK2 = RK.OpenSubKey(S + "\0000\Device Parameters")
                If RK2 IsNot Nothing AndAlso CStr(RK2.GetValue("PortName")) = CNC.Port Then
                    DebugPrint("FTDI PORT Latency is " & RK2.GetValue("LatencyTimer") & "ms")
                    If RK2.GetValue("LatencyTimer").ToString <> "2" Then
                        ' The machine connection is stopped around the change and reinitialised
                        ' afterwards.
                        CNC.Stoppen(False)
                        Try
                            ' The key is under HKLM, so the write goes through reg.exe with the
                            ' "runas" verb, which needs elevation. WaitForExit keeps the re-read below
                            ' from running early.
                            Process.Start(New ProcessStartInfo With {.Verb = "runas", .FileName = "reg.exe", .Arguments = "ADD """ + RK2.ToString + """ /v LatencyTimer /t REG_DWORD /d 0x02 /f"}).WaitForExit()
                            DebugPrint("FTDI PORT Latency changed to " & RK2.GetValue("LatencyTimer") & "ms")
                        Finally
                            CNC.Init()
                        End Try
                    End If
                    Return RK2.GetValue("LatencyTimer").ToString = "2"
                End If
            Next
        Catch ex As Exception
        End Try
    End Function
    ''' <summary>
    ''' SET_FTDI_Latency on Linux: the latency_timer of the USB serial device of CNC.Port (e.g.
    ''' /dev/ttyUSB0) is set to 2 ms. Writing it needs root rights; refused, it stays as it is. Returns
    ''' True only if it reads 2 at the end, False when the port has no such file or on any exception.
    ''' </summary>
    Private Function SET_FTDI_Latency_Sysfs() As Boolean
        Try
            Dim D As String = "/sys/bus/usb-serial/devices/" & IO.Path.GetFileName(CNC.Port) & "/latency_timer"
            If CNC.Port = "" OrElse Not IO.File.Exists(D) Then Return False
            DebugPrint("FTDI PORT Latency is " & IO.File.ReadAllText(D).Trim & "ms")
            If IO.File.ReadAllText(D).Trim <> "2" Then
                IO.File.WriteAllText(D, "2")
                DebugPrint("FTDI PORT Latency changed to " & IO.File.ReadAllText(D).Trim & "ms")
            End If
            Return IO.File.ReadAllText(D).Trim = "2"
        Catch ex As Exception
            Return False
        End Try
    End Function
End Module
End Namespace
