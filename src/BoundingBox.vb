' Keeps an axis-aligned box as two corner points that grow to cover whatever is passed to Check:
' points, segments, contours or other boxes, optionally widened by a radius or border. The corners
' start at Double.MaxValue and Double.MinValue, so the first checked point sets both. IS_Empty and
' Check(BoundingBox) test for that sentinel to find an unset box. The query methods derive size,
' centre and containment from the two corners, mostly in X and Y only, and build outline contours,
' edge segments and sample points from them.
Namespace Calleza
Public Class BoundingBox

    ''' <summary>
    ''' While MinCorner.X still holds this value, the box counts as empty.
    ''' </summary>
    Public MinCorner As New Point4D(Double.MaxValue)
    Public MaxCorner As New Point4D(Double.MinValue)

    Public Sub New()

    End Sub

    Public Sub New(ByVal F As BinaryFile)
        Load(F)
    End Sub

    Public Sub New(ByVal P() As Point4D)
        For Each Pt As Point4D In P
            Check(Pt)
        Next
    End Sub

    Public Sub New(ByVal P As List(Of Point4D))
        For Each Pt As Point4D In P
            Check(Pt)
        Next
    End Sub

    Public Sub New(ByVal L As Segment2)
        Check(L)
    End Sub

    Public Sub New(ByVal L As List(Of Segment2))
        For Each Line As Segment2 In L
            Check(Line)
        Next
    End Sub

    ''' <summary>
    ''' With Ignore_R left True the points are taken bare; False widens X and Y by each point's
    ''' Radius through Check_with_R.
    ''' </summary>
    Public Sub New(ByVal K As Contour, Optional ByVal Ignore_R As Boolean = True)
        If Ignore_R Then
            Check(K)
        Else
            Check_with_R(K)
        End If
    End Sub

    Public Sub New(ByVal K() As Contour)
        For Each k2 As Contour In K
            Check(k2)
        Next
    End Sub

    Public Sub New(ByVal K As List(Of Contour), Optional ByVal Ignore_R As Boolean = True)
        If Ignore_R Then
            For Each k2 As Contour In K
                Check(k2)
            Next
        Else
            For Each k2 As Contour In K
                Check_with_R(k2)
            Next
        End If
    End Sub

    Public Sub New(ByVal B() As BoundingBox)
        For Each B2 As BoundingBox In B
            Check(B2)
        Next
    End Sub

    ''' <summary>
    ''' MinCorner is handled before MaxCorner, so the stored layout is min first.
    ''' </summary>
    Public Sub Load(ByVal F As BinaryFile)
        F.IOPoint(MinCorner)
        F.IOPoint(MaxCorner)
    End Sub

    ''' <summary>
    ''' Grows every side by R, and a negative R shrinks the box. Example: X 0..10 with R = 2 becomes
    ''' -2..12.
    ''' </summary>
    Public Sub Add_Rand(ByVal R As Double)
        MinCorner -= New Point4D(R)
        MaxCorner += New Point4D(R)
    End Sub

    ''' <summary>
    ''' Each axis is widened on its own, so the corners need not be points that were checked. Both
    ''' corners' Radius is reset to 0 after every point.
    ''' </summary>
    Public Sub Check(ByVal P As Point4D)

        mathematik.SetIfHigher(P.X, MaxCorner.X)
        mathematik.SetIfHigher(P.Y, MaxCorner.Y)
        mathematik.SetIfHigher(P.Z, MaxCorner.Z)

        mathematik.SetIfLower(P.X, MinCorner.X)
        mathematik.SetIfLower(P.Y, MinCorner.Y)
        mathematik.SetIfLower(P.Z, MinCorner.Z)

        MaxCorner.Radius = 0
        MinCorner.Radius = 0

    End Sub

    Public Sub Check(ByVal P() As Point4D)
        For Each x As Point4D In P
            Check(x)
        Next
    End Sub

    ''' <summary>
    ''' A negative radius counts as 0. X and Y are widened by the radius but Z is not, and the
    ''' corners' Radius is left as it is. Example: P = (10, 5, 2) with Radius 3 covers X 7..13, Y
    ''' 2..8 and only Z 2.
    ''' </summary>
    Public Sub Check_with_R(ByVal P As Point4D)

        Dim R As Double = mathematik.Max(P.Radius, 0)
        mathematik.SetIfHigher(P.X + R, MaxCorner.X)
        mathematik.SetIfHigher(P.Y + R, MaxCorner.Y)
        mathematik.SetIfHigher(P.Z, MaxCorner.Z)

        mathematik.SetIfLower(P.X - R, MinCorner.X)
        mathematik.SetIfLower(P.Y - R, MinCorner.Y)
        mathematik.SetIfLower(P.Z, MinCorner.Z)

    End Sub

    Public Sub Check(ByVal L As Segment2)
        Check(L.StartPoint)
        Check(L.EndPoint)
    End Sub

    Public Sub Check(ByVal L As List(Of Contour))
        For Each Kontur As Contour In L
            Check(Kontur)
        Next
    End Sub

    ''' <summary>
    ''' An unset B still holds the sentinels, and the test skips it so they never spread into this
    ''' box. R grows B's contribution on each side.
    ''' </summary>
    Public Sub Check(ByVal B As BoundingBox, Optional ByVal R As Double = 0)
        If B.MinCorner.X <> Double.MaxValue Then
            Check(B.MinCorner - New Point4D(R))
            Check(B.MaxCorner + New Point4D(R))
        End If
    End Sub

    Public Sub Check(ByVal K As Contour)
        For P As Int32 = 0 To K.Count - 1
            Check(K.Points(P))
        Next
    End Sub

    ''' <summary>
    ''' Each point is shifted both ways by New Point4D(R), so a border of R is added around every
    ''' point, not only the outermost ones.
    ''' </summary>
    Public Sub Check_With_Border(ByVal K As Contour, ByVal R As Double)
        Dim B As New Point4D(R)
        For P As Int32 = 0 To K.Count - 1
            Check(K.Points(P) + B)
            Check(K.Points(P) - B)
        Next
    End Sub

    Public Sub Check_with_R(ByVal K As Contour)
        For P As Int32 = 0 To K.Count - 1
            Check_with_R(K.Points(P))
        Next
    End Sub

    Public Sub Check(ByVal X1 As Double, ByVal Y1 As Double, ByVal X2 As Double, ByVal Y2 As Double)
        Check(New Point4D(X1, Y1, 0, 0))
        Check(New Point4D(X2, Y2, 0, 0))
    End Sub

    Public Sub Check_IT(ByVal B As Boolean, ByVal X1 As Double, ByVal Y1 As Double, ByVal X2 As Double, ByVal Y2 As Double)
        If B Then Check(X1, Y1, X2, Y2)
    End Sub

    ''' <summary>Returns True if empty, False if dims set</summary>
    Public Function IS_Empty() As Boolean
        ' Only MinCorner is tested, because one Check moves X and Y of both corners together.
        Return MinCorner.X = Double.MaxValue OrElse MinCorner.Y = Double.MaxValue
    End Function

    ''' <summary>
    ''' On an empty box this and the methods below work on the sentinels, so test IS_Empty first.
    ''' </summary>
    Public Function Size() As Point4D
        Return MaxCorner - MinCorner
    End Function

    Public Function Width() As Double
        Return MaxCorner.X - MinCorner.X
    End Function

    Public Function Height() As Double
        Return MaxCorner.Y - MinCorner.Y
    End Function

    Public Function Depth() As Double
        Return MaxCorner.Z - MinCorner.Z
    End Function

    Public Function Fläche() As Double
        Return Width() * Height()
    End Function

    ''' <summary>
    ''' Example: MinCorner (2, 4) and MaxCorner (6, 10) give a centre of (4, 7).
    ''' </summary>
    Public Function Mitte() As Point4D
        Return (MaxCorner + MinCorner) / 2
    End Function

    ''' <summary>
    ''' Compares X and Y only. Equal edges pass, so a box is inside itself.
    ''' </summary>
    Public Function Inside(ByVal B As BoundingBox) As Boolean
        Return B.MinCorner.X >= MinCorner.X AndAlso B.MinCorner.Y >= MinCorner.Y AndAlso B.MaxCorner.X <= MaxCorner.X AndAlso B.MaxCorner.Y <= MaxCorner.Y
    End Function

    ''' <summary>
    ''' Tol widens the box on every side for this test. Example: box X 0..10, P.X = -0.5, Tol = 1
    ''' gives 0.5 &gt;= 0, so X passes.
    ''' </summary>
    Public Function Inside(ByVal P As Point4D, Optional ByVal Tol As Double = 0) As Boolean
        Return P.X + Tol >= MinCorner.X AndAlso P.Y + Tol >= MinCorner.Y AndAlso P.X - Tol <= MaxCorner.X AndAlso P.Y - Tol <= MaxCorner.Y
    End Function

    Public Function Inside(ByVal L As Segment2) As Boolean
        Return Inside(L.StartPoint) AndAlso Inside(L.EndPoint)
    End Function

    ''' <summary>
    ''' Quick reject when both endpoints lie beyond the same edge. Segments passing diagonally
    ''' beside a corner are not caught here and go on to the edge tests.
    ''' </summary>
    Private Function Garantiert_Outside(ByVal L As Segment2) As Boolean
        If (L.StartPoint.X < MinCorner.X AndAlso L.EndPoint.X < MinCorner.X) OrElse
           (L.StartPoint.Y < MinCorner.Y AndAlso L.EndPoint.Y < MinCorner.Y) OrElse
           (L.StartPoint.X > MaxCorner.X AndAlso L.EndPoint.X > MaxCorner.X) OrElse
           (L.StartPoint.Y > MaxCorner.Y AndAlso L.EndPoint.Y > MaxCorner.Y) Then Return True
        Return False
    End Function

    ''' <summary>
    ''' Edges in the order left, top, right, bottom, taken from the corners as they stand when
    ''' Create_Box_Lines runs.
    ''' </summary>
    Private _Box_Lines() As Segment2
    Private Box_Lines_Created As Boolean = False

    Public Sub Create_Box_Lines()
        _Box_Lines = {New Segment2(New Point4D(MinCorner.X, MinCorner.Y, 0, 0), New Point4D(MinCorner.X, MaxCorner.Y, 0, 0)),
                      New Segment2(New Point4D(MinCorner.X, MaxCorner.Y, 0, 0), New Point4D(MaxCorner.X, MaxCorner.Y, 0, 0)),
                      New Segment2(New Point4D(MaxCorner.X, MaxCorner.Y, 0, 0), New Point4D(MaxCorner.X, MinCorner.Y, 0, 0)),
                      New Segment2(New Point4D(MaxCorner.X, MinCorner.Y, 0, 0), New Point4D(MinCorner.X, MinCorner.Y, 0, 0))}
    End Sub

    ''' <summary>
    ''' Tests run from cheap to costly: fully inside gives True, beyond one edge gives False, and
    ''' only the remaining segments are intersected with the four edges.
    ''' </summary>
    Public Function Inside_or_Touching(ByVal L As Segment2) As Boolean
        If Inside(L) Then Return True
        If Garantiert_Outside(L) Then Return False
        ' Box_Lines_Created gates building _Box_Lines here. A direct call to Create_Box_Lines
        ' rebuilds them from the current corners.
        If Box_Lines_Created.ReadInvertedAndSetFlag Then Create_Box_Lines()
        For Each M As Segment2 In _Box_Lines
            If _Linie.Schneidet_Alt(M, L) Then Return True
        Next
        Return False
    End Function

    ''' <summary>
    ''' Closes the outline by repeating the first point, grown by R. Example: X 0..10, Y 0..5 with R
    ''' = 1 gives (-1,-1), (-1,6), (11,6), (11,-1), (-1,-1).
    ''' </summary>
    Public Function To_Kontur(Optional ByVal R As Double = 0) As Contour
        Return New Contour({New Point4D(MinCorner.X - R, MinCorner.Y - R, 0, 0),
                       New Point4D(MinCorner.X - R, MaxCorner.Y + R, 0, 0),
                       New Point4D(MaxCorner.X + R, MaxCorner.Y + R, 0, 0),
                       New Point4D(MaxCorner.X + R, MinCorner.Y - R, 0, 0),
                       New Point4D(MinCorner.X - R, MinCorner.Y - R, 0, 0)})
    End Function

    ''' <summary>
    ''' Eight points going round in To_Kontur's order, alternating edge midpoints and corners,
    ''' starting at the left edge's midpoint.
    ''' </summary>
    Public Function Eck_und_Mitten_Punkte() As Point4D()
        Return {New Point4D(MinCorner.X, Mitte.Y, 0, 0),
                New Point4D(MinCorner.X, MaxCorner.Y, 0, 0),
                New Point4D(Mitte.X, MaxCorner.Y, 0, 0),
                New Point4D(MaxCorner.X, MaxCorner.Y, 0, 0),
                New Point4D(MaxCorner.X, Mitte.Y, 0, 0),
                New Point4D(MaxCorner.X, MinCorner.Y, 0, 0),
                New Point4D(Mitte.X, MinCorner.Y, 0, 0),
                New Point4D(MinCorner.X, MinCorner.Y, 0, 0)}
    End Function

    Public Sub Print(Optional ByVal S As String = "")
        DebugPrint("c_MinMax", S, "", "", "", "", "", "", "", "", "", "")
        DebugPrint("Min", MinCorner.X.To_Str("0.000"), MinCorner.Y.To_Str("0.000"), MinCorner.Z.To_Str("0.000"), "", "", "", "", "", "", "", "")
        DebugPrint("Max", MaxCorner.X.To_Str("0.000"), MaxCorner.Y.To_Str("0.000"), MaxCorner.Z.To_Str("0.000"), "", "", "", "", "", "", "", "")
    End Sub

End Class
End Namespace
