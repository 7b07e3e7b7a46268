' Maps IDX to a socket letter (0 gives A, 2 gives C) and persists the socket's tool, writing only
' once a tool is set.
Namespace Calleza
Public Class c_ATC_Socket
    Public IDX As Integer = 0
    Public Tool As Double = Double.MinValue
    Public Function Name() As String
        Return Chr(65 + IDX)
    End Function
    Public Sub Persist(S As c_Setting)
        If S.Reading OrElse Tool <> Double.MinValue Then S.ReadWriteDouble(Tool, "ATC Socket " & Name() & " tool", Double.MinValue, Double.MaxValue, False)
    End Sub
End Class
End Namespace
