' Holds one triangle facet: three corners plus a normal. It is read from or written to a
' BinaryFile, sliced by a horizontal Z plane into a segment, measured for area from its side
' lengths, and exported as ASCII STL facet text. Calc_N recomputes the normal from the corners.
Namespace Calleza
Public Class _Vertex
    Public First As Point4D
    Public Second As Point4D
    Public Third As Point4D
    Public Normal As Point4D
    Public Sub New(ByVal N As Point4D, ByVal P As Point4D, ByVal Q As Point4D, ByVal R As Point4D)
        Me.Normal = N
        Me.First = P
        Me.Second = Q
        Me.Third = R
    End Sub
    Public Sub New(ByVal F As BinaryFile)
        Serialize(F)
    End Sub
    ''' <summary>
    ''' Reads or writes the three corners first and the normal last, so the file layout must follow
    ''' this order.
    ''' </summary>
    Public Sub Serialize(ByVal F As BinaryFile)
        F.IOPoint(First)
        F.IOPoint(Second)
        F.IOPoint(Third)
        F.IOPoint(Normal)
    End Sub
    ''' <summary>
    ''' Gathers the edges that _Linie.Cuts_Z reports as crossing the plane and interpolates a point
    ''' on each edge that is not flat. The first two points form the result; with fewer than two, a
    ''' Segment2 built from Double.MinValue is returned.
    ''' </summary>
    Public Function Cut(ByVal Z As Double) As Segment2
        Dim Ls As New List(Of Segment2)
        Dim Ps As New List(Of Point4D)

        For Each L As Segment2 In Lines()
            Lists.AddIfTrue(Ls, _Linie.Cuts_Z(L, Z), L)
        Next
        For Each L As Segment2 In Ls
            If Math.Abs(_Linie.DeltaZ(L)) > 0 Then
                L.StartPoint.Radius = 0
                L.EndPoint.Radius = 0
                ' Example: an edge from Z 0 to Z 10 cut at Z 4 gives the fraction (4 - 0) / 10 =
                ' 0.4 along the edge.
                Ps.Add(_Linie.Interp_3D(L, (Z - L.StartPoint.Z) / _Linie.DeltaZ(L)))
            End If
        Next

        If Ps.Count > 1 Then
            Return New Segment2(Ps(0), Ps(1))
        Else
            Return New Segment2(Double.MinValue)
        End If
    End Function
    Public Function Lines() As List(Of Segment2)
        Return New List(Of Segment2) From {New Segment2(First, Second), New Segment2(Second, Third), New Segment2(Third, First)}
    End Function
    Public Function Fläche() As Double
        Dim A, B, C As Double

        A = _Punkt.Distance2D(First, Second)
        B = _Punkt.Distance2D(Second, Third)
        C = _Punkt.Distance2D(First, Third)
        ' Heron's formula with a zero-length side returns 0. Sides 3, 4 and 5 give
        ' sqrt(12*6*4*2)/4 = 24/4 = 6.
        If A > 0 AndAlso B > 0 AndAlso C > 0 Then
            Return Math.Sqrt((A + B + C) * (A + B - C) * (B + C - A) * (C + A - B)) / 4
        Else
            Return 0
        End If
    End Function
    Public Sub Calc_N()
        ' The result is the negated cross product of the two edges from First, and it is not
        ' scaled to unit length.
        Normal = -_Punkt.CrossProduct(First - Second, First - Third)
    End Sub
    Public Function Copy() As _Vertex
        ' The constructor takes the normal first, unlike the corner-first order in Serialize.
        Return New _Vertex(Normal, First, Second, Third)
    End Function
    Public Sub Export(ByVal T As Textfile_Writer)
        ' Format follows the current culture, so commas become points to keep dot decimals. Each
        ' value is rounded to two places.
        T.WriteLine("facet normal " & Format(Normal.X, "0.00").Replace(",", ".") & " " & Format(Normal.Y, "0.00").Replace(",", ".") & " " & Format(Normal.Z, "0.00").Replace(",", "."))
        T.WriteLine("outer loop")
        T.WriteLine("vertex " & Format(First.X, "0.00").Replace(",", ".") & " " & Format(First.Y, "0.00").Replace(",", ".") & " " & Format(First.Z, "0.00").Replace(",", "."))
        T.WriteLine("vertex " & Format(Second.X, "0.00").Replace(",", ".") & " " & Format(Second.Y, "0.00").Replace(",", ".") & " " & Format(Second.Z, "0.00").Replace(",", "."))
        T.WriteLine("vertex " & Format(Third.X, "0.00").Replace(",", ".") & " " & Format(Third.Y, "0.00").Replace(",", ".") & " " & Format(Third.Z, "0.00").Replace(",", "."))
        T.WriteLine("endloop")
        T.WriteLine("endfacet")
    End Sub
End Class
End Namespace
