Namespace Calleza
Public Module ShutdownHelper
    Public Sub Shutdown()
        For Each O As Object In GetObject("winmgmts:{(Shutdown)}//./root/cimv2").ExecQuery("select * from Win32_OperatingSystem where Primary=true")
            ' Flag 5 combines shutdown (1) with force (4).
            O.Win32ShutDown(5)
        Next
    End Sub
End Module
End Namespace
