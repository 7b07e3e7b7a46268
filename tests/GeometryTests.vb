Imports Calleza

''' <summary>
''' Checks of geometry helpers: turning a point about a centre and back, hashing contours, and
''' tracing a bit raster into outlines.
''' </summary>
Public Class GeometryTests
    <Fact> Public Sub RotationLaysALineOntoXAndBack()
        Dim L As New Segment2(New Point4D(3, 4, 0, 0), New Point4D(6, 8, 0, 0))
        ' L is the 3-4-5 line from (3, 4) to (6, 8). Turning it by minus its own angle about its
        ' start lays it on the X axis, and the expected (5, 0) is its length 5 measured from that
        ' start. Unrotate gives back the absolute end (6, 8).
        Dim R As New Rotation2D(-L.Winkel(), L.StartPoint)
        Dim E As Point4D = R.Rotate(L.EndPoint, False)
        Assert.Equal(5, E.X, 6)
        Assert.Equal(0, E.Y, 6)
        Dim Back As Point4D = R.Unrotate(E, False)
        Assert.Equal(6, Back.X, 6)
        Assert.Equal(8, Back.Y, 6)
    End Sub

    <Fact> Public Sub EqualContoursHashEqualAndMovedOnesNot()
        Dim A As New Contour(New Point4D(0, 0, 0, 0), New Point4D(10, 0, 0, 0))
        Dim B As New Contour(New Point4D(0, 0, 0, 0), New Point4D(10, 0, 0, 0))
        Dim C As New Contour(New Point4D(1, 0, 0, 0), New Point4D(11, 0, 0, 0))
        ' A and B have equal points, so their hashes must match; C is A shifted by 1 in X and must
        ' hash differently.
        Dim HA As New _Hash : HA.H(A)
        Dim HB As New _Hash : HB.H(B)
        Dim HC As New _Hash : HC.H(C)
        Assert.Equal(HA.To_Str(), HB.To_Str())
        Assert.NotEqual(HA.To_Str(), HC.To_Str())
    End Sub

    <Fact> Public Sub TracingAFilledRectangleGivesOneLoopOfItsSize()
        Dim R As New BitRaster(30, 20, False)
        For X As Integer = 5 To 14
            For Y As Integer = 4 To 9
                R.SetBit(X, Y)
            Next
        Next
        ' The set bits cover columns 5..14 and rows 4..9, 10 by 6 cells. The traced loop's box is
        ' 9 by 5, the distance from the first to the last set column (14 − 5) and row (9 − 4).
        Dim Loops As List(Of Contour) = R.Trace(False, False)
        Assert.Single(Loops)
        Dim Box As New BoundingBox(Loops(0), False)
        Assert.Equal(9, Box.Width, 6)
        Assert.Equal(5, Box.Height, 6)
    End Sub
End Class
