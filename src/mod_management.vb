' Reads the volume serial number of the system drive through WMI on a worker thread and keeps it
' for the session. The thread stores the value under a key name made by DecodeSerial, and
' GetDiskSerialNumber waits for it and reads it back. LicenseInfo holds the licence state, user
' limit, users, log and mail text.
Imports System.Management
Namespace Calleza
Public Module mod_management

    Private DR_Fred As System.Threading.Thread
    Public Const Myself As Boolean = False
    Private _DiskSerialNumber As String = ""
    Private CharOffset1 As Integer = 40
    Private CharOffset2 As Integer = 30

    ''' <summary>
    ''' Polls every 50 ms while the thread runs and either Sekunden(SD) is below 5 or nothing is
    ''' stored yet. The result is read back from the stored key, so an empty value is not cached and
    ''' the next call tries again.
    ''' </summary>
    Public Function GetDiskSerialNumber() As String
        If _DiskSerialNumber <> "" Then Return _DiskSerialNumber
        DR_Fred = New System.Threading.Thread(AddressOf ReadDiskSerial)
        DR_Fred.Start()
        Dim SD As Date
        SD = Now
        While DR_Fred.ThreadState = Threading.ThreadState.Running AndAlso (Sekunden(SD) < 5 OrElse Get_Reg_Key(DecodeSerial("0Z+n")) = "")
            Sleep(50)
        End While
        _DiskSerialNumber = Get_Reg_Key(DecodeSerial("0Z+n"))
        Return _DiskSerialNumber
    End Function

    Private Sub ReadDiskSerial()
        Try
            ' The first two characters of the system directory give the drive name, such as "C:".
            ' Errors are swallowed, and the stored value is left unchanged.
            Dim moS As New ManagementObjectSearcher("SELECT VolumeSerialNumber FROM Win32_LogicalDisk Where Name = '" & Environment.SystemDirectory.Substring(0, 2) & "'")
            Dim moC As ManagementObjectCollection = moS.Get()
            Dim mo As ManagementObject
            For Each mo In moC
                Set_Reg_Key(DecodeSerial("0Z+n"), mo.Properties("VolumeSerialNumber").Value.ToString)
            Next mo
        Catch e As Exception

        End Try
    End Sub


    ''' <summary>
    ''' Each pair of characters gives one character: the first code minus CharOffset1 minus the pair
    ''' index, plus the second code minus CharOffset2. Codes 100 and 50 in the second pair give 100
    ''' - 40 - 1 + 50 - 30 = 79. S needs an even length, or S.Chars(I + 1) fails.
    ''' </summary>
    Public Function DecodeSerial(ByVal S As String) As String
        Dim R As String = ""
        For I = 0 To S.Length - 1 Step 2
            R &= ChrW(CInt(AscW(S.Chars(I)) - CharOffset1 - I / 2 + AscW(S.Chars(I + 1)) - CharOffset2))
        Next
        Return R
    End Function


End Module

Public Class LicenseInfo
    Public State As LoadStatus = LoadStatus.Offline
    Public Max_Users As Integer = 0
    Public Users As New Dictionary(Of String, LicenseUser)
    Public Log As String = ""
    Public Mail As String = ""
End Class
End Namespace
