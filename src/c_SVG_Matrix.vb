' Builds a 2D affine matrix from one SVG transform command and its numbers, then applies it to
' points or to both ends of a line segment. An unknown command, an empty number list or missing
' parameters leave the identity entries in place.
Namespace Calleza
Public Class c_SVG_Matrix
    'https://www.w3.org/TR/SVG11/coords.html#TransformMatrixDefined
    'Each transformation is represented internally by a 3x2 matrix of the form:
    '        [ M00  M01  M02 ]
    '        [ M10  M11  M12 ]

    Private M00 As Double = 1
    Private M01 As Double = 0
    Private M02 As Double = 0
    Private M10 As Double = 0
    Private M11 As Double = 1
    Private M12 As Double = 0

    Private CMD As String = ""

    Public Sub New(CMD As String)
        Me.CMD = CMD
    End Sub

    Public Sub New(CMD As String, P As List(Of Double))
        Me.New(CMD)
        If P.Count < 1 Then Exit Sub
        Select Case CMD
            ' Numbers a to f fill the matrix column by column: a and b form the first column, c
            ' and d the second, e and f the translation.
            Case "matrix"
                M00 = ParseValue(CStr(P(0)))
                If P.Count > 1 Then M10 = ParseValue(CStr(P(1)))
                If P.Count > 2 Then M01 = ParseValue(CStr(P(2)))
                If P.Count > 3 Then M11 = ParseValue(CStr(P(3)))
                If P.Count > 4 Then M02 = ParseValue(CStr(P(4)))
                If P.Count > 5 Then M12 = ParseValue(CStr(P(5)))
            Case "translate"
                M02 = P(0)
                If P.Count > 1 Then M12 = P(1)
            Case "rotate"
                M00 = Cos(P(0))
                M01 = -Sin(P(0))
                M10 = Sin(P(0))
                M11 = Cos(P(0))
            Case "scale"
                ' A single scale value scales both axes equally.
                M00 = P(0)
                M11 = P(0)
                If P.Count > 1 Then M11 = P(1)
            Case "skewx"
                M01 = Tan(P(0))
            Case "skewy"
                M10 = Tan(P(0))
        End Select
    End Sub

    Function Transform(P As _Punkt.Point4D) As _Punkt.Point4D
        'Page 60 https://www.w3.org/TR/SVG11/SVG11.pdf
        Return New _Punkt.Point4D(P.X * M00 + P.Y * M01 + M02, P.X * M10 + P.Y * M11 + M12, 0, 0)
    End Function

    Sub Transform_Me(ByRef L As _Linie.Segment2)
        L.StartPoint = Transform(L.StartPoint)
        L.EndPoint = Transform(L.EndPoint)
    End Sub

End Class
End Namespace
