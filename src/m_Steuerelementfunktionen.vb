' Declares a module with one Boolean function taking any object and optional mouse-event
' arguments.
Namespace Calleza
Public Module m_Steuerelementfunktionen
    Public Function Translatorservice(O As Object, Optional e As MouseEventArgs = Nothing) As Boolean

    End Function


End Module
End Namespace
