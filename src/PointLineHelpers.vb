' Provides integer points and lines, a squared distance between points, and conversion of an
' IntPoint to a Point4D, whose last two constructor arguments are set to 0.
Namespace Calleza
Public Module PointLineHelpers

    ''' <summary>
    ''' Squaring avoids a square root; e.g. (1,2) to (4,6) gives 9+16 = 25. The products are
    ''' Integer, so a coordinate difference above 46340 exceeds the Integer range.
    ''' </summary>
    Public Function SquaredDistance(P As IntPoint, Q As IntPoint) As Integer
        Return ((P.X - Q.X) * (P.X - Q.X) + (P.Y - Q.Y) * (P.Y - Q.Y))
    End Function


    Structure IntPoint
        Public X As Integer
        Public Y As Integer

        Sub New(X As Integer, Y As Integer)
            Me.X = X
            Me.Y = Y
        End Sub

        Sub New(P As Point4D)
            X = P.X
            Y = P.Y
        End Sub

        Public Overloads Shared Operator +(A As IntPoint, B As IntPoint) As IntPoint
            Return (New IntPoint(A.X + B.X, A.Y + B.Y))
        End Operator
    End Structure

    Structure IntLine
        Public StartPoint As IntPoint
        Public EndPoint As IntPoint

        Sub New(P As IntPoint, Q As IntPoint)
            Me.StartPoint = P
            Me.EndPoint = Q
        End Sub

        Sub New(X1 As Integer, Y1 As Integer, X2 As Integer, Y2 As Integer)
            StartPoint.X = X1
            StartPoint.Y = Y1
            EndPoint.X = X2
            EndPoint.Y = Y2
        End Sub
    End Structure


    Public Function ToDoublePoint(A As IntPoint) As Point4D
        Return (New Point4D(A.X, A.Y, 0, 0))
    End Function
End Module
End Namespace
