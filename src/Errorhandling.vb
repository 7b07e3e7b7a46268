' Collects diagnostic data and uploads it through Send_File. Error_Str assembles a text report
' from the OS string, memory, run time, the UI events in Event_History, optional CNC state, the
' exception and Debug_Text. Report_Error writes that report to a temporary file and can add
' configuration, state, project and listed files, all under one Error_ID. Send_Errors uploads the
' accumulated Debug_Report instead. Both consult the shared Report_Sent flag before sending
' anything.
Namespace Calleza
Public Module Errorhandling

    'Enthält die letzten 10 Aktionen auf dem Benutzerinterface
    Public Event_History As New Ring_Buffer(10)

    ''' <summary>
    ''' Report_Error passes this flag to ReadAndSetFlag and Send_Errors passes it to
    ''' ReadInvertedAndSetFlag; both use it to decide whether to send.
    ''' </summary>
    Private Report_Sent As Boolean = False

    ''' <summary>
    ''' The first matching substring wins. For example, "MICROSOFT WINDOWS 10 PRO" on a 64-bit
    ''' system gives "WIN 10 64". Server names without a desktop tag give "WIN SERVER", and any
    ''' other name is returned whole after "WIN ".
    ''' </summary>
    Public Function Win_Version() As String

        Try

            Dim B As String = PickString(Environment.Is64BitOperatingSystem, " 64", " 32")

            Dim OS As String = My.Computer.Info.OSFullName.ToUpperInvariant.Trim

            If Strings.Enthält(OS, "WINDOWS XP") Then Return "WIN XP" & B
            If Strings.Enthält(OS, "VISTA") Then Return "WIN VISTA" & B
            If Strings.Enthält(OS, "WINDOWS 7") Then Return "WIN 7" & B
            If Strings.Enthält(OS, "WINDOWS 8") Then Return "WIN 8" & B
            If Strings.Enthält(OS, "WINDOWS 10") Then Return "WIN 10" & B
            If Strings.Enthält(OS, "WINDOWS 11") Then Return "WIN 11" & B
            If Strings.Enthält(OS, "SERVER") Then Return "WIN SERVER" & B

            Return "WIN " & OS & B

        Catch ex As Exception
            ' Any failure while reading the OS information yields this fixed marker instead of an
            ' exception.
            Return "WIN EX!"
        End Try

    End Function

    ''' <summary>
    ''' Ties the ID to the disk serial and to the hash of the stack trace text. Without an
    ''' exception, the hash of the current time is used instead, so each call gives a different
    ''' value.
    ''' </summary>
    Public Function Error_ID(E As Exception) As String

        If E Is Nothing Then
            Return GetDiskSerialNumber() & "_" & Math.Abs(Now.GetHashCode)
        Else
            Return GetDiskSerialNumber() & "_" & Math.Abs(E.StackTrace.GetHashCode)
        End If

    End Function

    Public Function Error_Str(E As Exception, Optional Comment As String = "") As String

        Dim Q As String = ""

        Q &= "Kommentar: " & Comment & Separatorline
        Q &= "OS: " & Win_Version() & ControlChars.NewLine
        ' Available physical memory, converted from bytes to megabytes and shown without decimals.
        Q &= "Mem: " & Format(My.Computer.Info.AvailablePhysicalMemory / 1024 / 1024, "0") & ControlChars.NewLine
        Q &= "Time: " & Format(Sekunden(Process.GetCurrentProcess.StartTime), "0.00") & Separatorline

        ' The firmware and CNC mode log are added only when CNC_Only is set.
        If CNC_Only Then
            Q &= "Firmware: " & CNC.FW.Firmware.ToString & ControlChars.NewLine
            Q &= "CNC Modes: " & CNC.CM_Log.ToString & Separatorline
        End If

        Q &= "Events: " & Event_History.ToString & Separatorline

        If E IsNot Nothing Then
            Q &= "Exception: " & E.Message & Separatorline
            Q &= "Source: " & E.Source & Separatorline
            Q &= "Trace: " & E.StackTrace & Separatorline
        End If

        Q &= "Debug: " & ControlChars.NewLine & Debug_Text

        Return Q

    End Function

    Public Sub Report_Error(E As Exception, Kommentar As String, Comment As Boolean, Optional Config As Boolean = False, Optional Project As Boolean = False, Optional Files As Boolean = False)

        Try

            If E IsNot Nothing Then
                ' Out-of-memory errors are recognised by their message text and are never
                ' reported.
                If Strings.Enthält(E.Message, {"System.OutOfMemoryException"}) Then Exit Sub
            End If

            ' Report_Sent is read and set in one call; when ReadAndSetFlag returns True, nothing
            ' is sent.
            If ReadAndSetFlag(Report_Sent) Then Exit Sub

            Dim ID As String
            Dim Q As String

            ID = Error_ID(E)
            Q = DecodeSerial("")

            ' Every upload below reuses the same Q and ID, which ties the parts to this one
            ' report.
            If Comment Then Send_File(Write_Textdatei(Temp_File(), Error_Str(E, Kommentar), TextEncoding.UTF8), "Fehlerbericht.txt", Q, ID, True)
            If Config Then Send_File(AppPaths.Datei.Settings_CAM, "", Q, ID, False)
            If Config Then Send_File(AppPaths.Datei.Settings_CNC, "", Q, ID, False)
            If Config Then Send_File(AppPaths.Datei.Settings_PP, "", Q, ID, False)
            If Config Then Send_File(AppPaths.Datei.Tools, "", Q, ID, False)
            If Config Then Send_File(AppPaths.Datei.State_CAM, "", Q, ID, False)
            If Config Then Send_File(AppPaths.Datei.State_CNC, "", Q, ID, False)

            ' The project is saved to a temporary file and sent, but only in PathMode.DXF.
            If Project AndAlso (PM = PathMode.DXF) Then
                Dim F As String = Temp_File()
                Projekt_Speichern(F, False)
                Send_File(F, "Projekt.e12", Q, ID, False)
            End If

            If Files Then
                ' File_List is walked from its last entry to its first.
                For i As Integer = File_List.Count - 1 To 0 Step -1
                    Send_File(File_List(i), "", Q, ID, False)
                Next
            End If

        Catch ex As Exception
            'Dit Send kann einfach nicht klappen
        End Try

    End Sub

    ''' <summary>
    ''' Stops when Debug_Report is empty, when the flag check fails, or when Version_Aktuell returns
    ''' False. The checks run in that order, so Report_Sent is touched only when there is something
    ''' to send.
    ''' </summary>
    Public Sub Send_Errors()

        If Debug_Report.Count = 0 Then Exit Sub

        If Not ReadInvertedAndSetFlag(Report_Sent) Then Exit Sub
        If Not Version_Aktuell() Then Exit Sub

        Send_File(Write_Textdatei(Temp_File(), Debug_Report, TextEncoding.UTF8), "Debug_Report.txt", DecodeSerial(""), Error_ID(Nothing), True)

    End Sub

End Module
End Namespace
