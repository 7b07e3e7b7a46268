' Holds a message code, its parameters, and the text looked up for them once at construction.
Namespace Calleza
Public Class c_CAM_Status_MSG
    Public MSG As String
    Public P() As String = Nothing
    Public Translated As String = ""


    Public Sub New(MSG As String, P() As String)
        Me.MSG = MSG
        Me.P = P
        ' Computed only here, so later changes to the public MSG or P leave Translated stale.
        Translated = M_Sprache.Ü("CAM_MSG_C_" & MSG, P)
    End Sub

End Class
End Namespace
