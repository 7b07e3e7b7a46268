' Holds one CNC status message with its parameters, reset mode, blink flag and time, translated
' and timestamped once at construction.
Namespace Calleza


Public Class c_CNC_Status_MSG

    Public MSG As String
    Public Parameters() As String = Nothing
    Public Reset As RunState = RunState.Manual
    Public Blink As Boolean = False
    Public Time As Double = 0

    Public Timestamp As Date

    Public Translated As String = ""

    Public Sub New(MSG As String, P() As String, Reset As RunState, Blink As Boolean, Time As Double)
        Me.MSG = MSG
        Me.Parameters = P
        Me.Reset = Reset
        Me.Blink = Blink
        Me.Time = Time

        ' The lookup key is the message prefixed with CNC_MSG_C_, filled with the same parameters.
        Translated = Ü("CNC_MSG_C_" & MSG, P)

        Timestamp = Now

    End Sub


End Class
End Namespace
