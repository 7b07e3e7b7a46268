' Holds the shared counter from which each eInfo takes its ID, starting at 1.
Namespace Calleza
Public Module EVID

    Public Event_Counter As Integer = 1
End Module
End Namespace
