' Plans height probing over the area cut by the loaded NC program, then turns the measured heights
' into a grid for interpolation. The constructor lays a grid over the bounds of the non-rapid XY
' moves. For each grid node it keeps the nearest point on the path, unless that point lies close
' to one already kept. Fetch_Next_Point hands out points whose Z is still Double.MinValue. Once
' their Z values are filled in, Create_Grid must run before Interpolate.
Namespace Calleza
Public Class c_S_Scan
    Public Points As New List(Of Point4D)

    Public Punkte()() As Double

    Public Raster As Double

    Private Min_X As Double
    Private Min_Y As Double

    Private RX As Double
    Private RY As Double

    Private LX As Integer
    Private LY As Integer

    Public Sub New(Raster As Double)
        Me.Raster = Raster
        With CNC
            CNC_MSG_CLR("Scan_Too_Many_Points", RunState.None)
            Dim LIMA As New _Lima
            For Each NC As NcCommand In .NC
                LIMA.Add_IT(Not NC.G00 AndAlso (NC.Delta.X <> 0 OrElse NC.Delta.Y <> 0), New _Linie.Segment2(NC.L_Pos, NC.P))
            Next
            LIMA.Init(2 * Raster, -1)
            If LIMA.Bounds.IS_Empty Then Exit Sub

            Min_X = LIMA.Bounds.MinCorner.X
            Min_Y = LIMA.Bounds.MinCorner.Y

            ' Cell counts round up, so no cell is wider than Raster: width 95 with Raster 10 gives
            ' LX 10 and RX 9.5. Nodes run from 0 to LX inclusive.
            LX = Math.Ceiling(LIMA.Bounds.Width / Raster)
            LY = Math.Ceiling(LIMA.Bounds.Height / Raster)

            RX = LIMA.Bounds.Width / LX
            RY = LIMA.Bounds.Height / LY

            ReDim_Double_2D(Punkte, LX, LY, 0)

            For X = 0 To LX
                For Y As Integer = 0 To LY
                    Add_P(LIMA.Nearest_P(Punkt(X, Y)))

                    ' Once more than 1000 points are kept, all of them are discarded and a locking
                    ' message is raised.
                    If Points.Count > 1000 Then
                        Points.Clear()
                        CNC_MSG("Scan_Too_Many_Points", Nothing, RunState.Lock, False, 0)
                        Exit Sub
                    End If
                Next
            Next
        End With
    End Sub

    Private Sub Add_P(P As Point4D)
        If Not _Punkt.IsDefined(P) Then Exit Sub
        ' Z = Double.MinValue marks the point as not yet measured. A point within 0.3 * Raster in
        ' XY of a kept one is dropped.
        P.Z = Double.MinValue
        Dim D As Double = Double.MaxValue
        For Each LP In Points
            SetLowerIfDefined(D, _Punkt.Distance2D(LP, P))
        Next
        If D <= Raster * 0.3 Then Exit Sub
        Points.Add(P)
    End Sub
    Public Function Fetch_Next_Point(P As Point4D) As Integer
        Dim I As Integer = -1
        Dim D As Double = Double.MaxValue

        For K = 0 To Points.Count - 1
            ' Only unmeasured points compete. The index with the lowest SA_XPref value against P
            ' wins, or -1 when none remain.
            SetIfLowerConditional(Points(K).Z = Double.MinValue, SA_XPref(Points(K), P), D, I, K)
        Next
        Return I
    End Function

    Private Function Punkt(X As Integer, Y As Integer) As Point4D
        Return New Point4D(Min_X + X * RX, Min_Y + Y * RY, 0, 0)
    End Function
    Public Sub Create_Grid()
        For X = 0 To LX
            For Y As Integer = 0 To LY
                Punkte(X)(Y) = Nearest_Measurement(Punkt(X, Y))
            Next
        Next
    End Sub

    Private Function Nearest_Measurement(P As Point4D) As Double
        Dim R As Double
        Dim D As Double = Double.MaxValue

        For Each LP In Points
            IIF_L(_Punkt.SquaredDistance2D(P, LP), D, R, LP.Z)
        Next
        Return R
    End Function

    Public Function Interpolate(P As Point4D) As Double
        ' The cell index is clamped to 0 .. LX-1 so the +1 neighbours stay inside Punkte. Z is
        ' then interpolated along X on both cell edges, and those two results along Y.
        Dim X As Integer = Clamp(Math.Floor((P.X - Min_X) / RX), 0, LX - 1)
        Dim Y As Integer = Clamp(Math.Floor((P.Y - Min_Y) / RY), 0, LY - 1)

        Dim P1 As Point4D = Punkt(X, Y) + New Point4D(Axis.Z, Punkte(X)(Y))
        Dim P2 As Point4D = Punkt(X + 1, Y) + New Point4D(Axis.Z, Punkte(X + 1)(Y))
        Dim P3 As Point4D = Punkt(X, Y + 1) + New Point4D(Axis.Z, Punkte(X)(Y + 1))
        Dim P4 As Point4D = Punkt(X + 1, Y + 1) + New Point4D(Axis.Z, Punkte(X + 1)(Y + 1))

        Dim DX As Double = (P.X - P1.X) / RX

        Dim PX1 As Point4D = _Linie.Interp_3D(New _Linie.Segment2(P1, P2), DX)
        Dim PX2 As Point4D = _Linie.Interp_3D(New _Linie.Segment2(P3, P4), DX)

        Dim DY As Double = (P.Y - P1.Y) / RY
        Return _Linie.Interp_3D(New _Linie.Segment2(PX1, PX2), DY).Z
    End Function
End Class
End Namespace
