' Holds two points, P and D; the file constructor fills them through IO, which handles P and then
' D in that order.
Namespace Calleza
Public Class c_PR_P
    Public P As _Punkt.Point4D
    Public D As _Punkt.Point4D

    Public Sub New(P As _Punkt.Point4D, D As _Punkt.Point4D, Optional Log As Boolean = False)
        Me.P = P
        Me.D = D
    End Sub

    Public Sub New(F As BinaryFile)
        IO(F)
    End Sub

    Public Sub IO(F As BinaryFile)
        F.IOPoint(P)
        F.IOPoint(D)
    End Sub

End Class
End Namespace
