Imports System.Runtime.InteropServices
Namespace Calleza
Public Module DLLImports
    ''' <summary>
    ''' Units are 100 ns, so 10000 requests 1 ms. alt returns the resolution in effect. ntdll is not
    ''' called (no Windows library here); the system timers are fine enough already, so this does
    ''' nothing and returns the resolution asked for.
    ''' </summary>
    Public Sub NtSetTimerResolution(ByVal neu As UInteger, ByVal ändern As Boolean, ByRef alt As UInteger)
        alt = neu
    End Sub

End Module
End Namespace
