Imports System.Runtime.InteropServices
Namespace Calleza
Public Module DLLImports
    ''' <summary>
    ''' Units are 100 ns, so 10000 requests 1 ms. alt returns the resolution in effect.
    ''' </summary>
    <DllImport("ntdll.dll", EntryPoint:="NtSetTimerResolution")> Public Sub NtSetTimerResolution(ByVal neu As UInteger, ByVal ändern As Boolean, ByRef alt As UInteger)
    End Sub

End Module
End Namespace
