Namespace Calleza
Module offsetberechnung
    ''' <summary>
    ''' Offsets the segment's start point using its own endpoints.
    ''' </summary>
    Public Function Offset_2P(ByVal L As _Linie.Segment2, ByVal R As Double, Optional ByVal D As Double = 1) As _Punkt.Point4D
        Return Offset_2P(L.StartPoint, L.EndPoint, R, D)
    End Function

    ''' <summary>
    ''' Shifts P by R perpendicular to PQ. D = 1 gives the right-hand side of P→Q and −1 the left.
    ''' For example, P(0,0), Q(10,0) and R = 2 give (0,−2).
    ''' </summary>
    Public Function Offset_2P(ByVal P As _Punkt.Point4D, ByVal Q As _Punkt.Point4D, ByVal R As Double, Optional ByVal D As Double = 1) As _Punkt.Point4D
        Dim Teiler As Double = _Punkt.Distance2D(Q, P)
        Return New _Punkt.Point4D(P.X + R / Teiler * (Q.Y - P.Y) * D,
                                  P.Y - R / Teiler * (Q.X - P.X) * D, 0, 0)
    End Function

    ''' <summary>
    ''' Computes the corner of the offset polyline A–B–C at distance R. Returns Nothing when R is 0
    ''' or a segment has zero length, because K1 or K2 then becomes 0 or infinite.
    ''' </summary>
    Public Function Offset_3P(ByVal A As _Punkt.Point4D, ByVal B As _Punkt.Point4D, ByVal C As _Punkt.Point4D, ByVal R As Double, ByVal D As Double) As _Punkt.Point4D
        Dim K1 As Double = R / _Punkt.Distance2D(A, B) * D : If K1 = 0 OrElse Double.IsInfinity(K1) Then Return Nothing
        Dim K2 As Double = R / _Punkt.Distance2D(B, C) * D : If K2 = 0 OrElse Double.IsInfinity(K2) Then Return Nothing
        ' Points a fraction K along each segment lie R from its ends. The following steps rotate
        ' them 90° about A, B and C, so that L1 and L2 lie parallel to AB and BC at distance R.
        Dim L1 As New _Linie.Segment2(B.X + K1 * (A.X - B.X), B.Y + K1 * (A.Y - B.Y), A.X + K1 * (B.X - A.X), A.Y + K1 * (B.Y - A.Y))
        Dim L2 As New _Linie.Segment2(B.X + K2 * (C.X - B.X), B.Y + K2 * (C.Y - B.Y), C.X + K2 * (B.X - C.X), C.Y + K2 * (B.Y - C.Y))
        Dim DX As Double = L1.EndPoint.X - A.X
        Dim DY As Double = L1.EndPoint.Y - A.Y
        L1.EndPoint.X = A.X - DY
        L1.EndPoint.Y = A.Y + DX
        DX = L1.StartPoint.X - B.X
        DY = L1.StartPoint.Y - B.Y
        L1.StartPoint.X = B.X + DY
        L1.StartPoint.Y = B.Y - DX
        DX = L2.EndPoint.X - C.X
        DY = L2.EndPoint.Y - C.Y
        L2.EndPoint.X = C.X + DY
        L2.EndPoint.Y = C.Y - DX
        DX = L2.StartPoint.X - B.X
        DY = L2.StartPoint.Y - B.Y
        L2.StartPoint.X = B.X - DY
        L2.StartPoint.Y = B.Y + DX
        ' Endpoints become direction vectors, the form Schnittpunkt expects.
        L1.EndPoint -= L1.StartPoint : L2.EndPoint -= L2.StartPoint
        ' Equal slope ratios mean AB and BC are collinear, so the offset point at B is the corner.
        If (A.X - B.X) / (A.Y - B.Y) = (B.X - C.X) / (B.Y - C.Y) Then Return L1.StartPoint
        Return Schnittpunkt(L1, L2)
    End Function

    Private Function Determinante(ByVal P As _Punkt.Point4D, ByVal Q As _Punkt.Point4D) As Double
        Return P.X * -Q.Y - P.Y * -Q.X
    End Function

    ''' <summary>
    ''' Solves L.Start + t·L.dir = M.Start + s·M.dir for t with determinants. A zero denominator
    ''' (parallel lines) or t = 0 returns L's start point.
    ''' </summary>
    Private Function Schnittpunkt(ByVal L As _Linie.Segment2, ByVal M As _Linie.Segment2) As _Punkt.Point4D
        Dim Zähler As Double = Determinante(M.StartPoint - L.StartPoint, M.EndPoint)
        Dim Nenner As Double = Determinante(L.EndPoint, M.EndPoint)
        If Zähler = 0 OrElse Nenner = 0 Then Return New _Punkt.Point4D(L.StartPoint.X, L.StartPoint.Y, 0, 0)
        Return L.StartPoint + L.EndPoint * (Zähler / Nenner)
    End Function
End Module
End Namespace
