Namespace Calleza
Public Module ShutdownHelper
    ''' <summary>
    ''' The computer is never switched off: the request is only logged.
    ''' </summary>
    Public Const Allow_Power_Off As Boolean = False
    Public Sub Shutdown()
        If Not Allow_Power_Off Then DebugPrint("Shutdown", "PC shutdown requested, not carried out") : Exit Sub
        For Each O As Object In GetObject("winmgmts:{(Shutdown)}//./root/cimv2").ExecQuery("select * from Win32_OperatingSystem where Primary=true")
            ' Flag 5 combines shutdown (1) with force (4).
            O.Win32ShutDown(5)
        Next
    End Sub
End Module
End Namespace
