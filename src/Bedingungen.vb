' Returns W at the first index whose flag in B is true, otherwise F.
Namespace Calleza
Public Module Bedingungen
    Function SelectByCondition(B() As Boolean, W() As Integer, Optional F As Integer = 0) As Integer
        For I = 0 To UBound(W)
            If B(I) Then Return W(I)
        Next
        Return F
    End Function
End Module
End Namespace
