' Provides 2D line-segment geometry on the Segment2 structure, with some Z and Radius handling:
' intersections, distances, perpendicular feet, mirroring, interpolation and merging. Most tests
' follow one path. Geradenschnitt intersects the infinite lines, with Senkrechte supplying a
' perpendicular when a foot point is needed, and P_Auf_L_Schnell then limits that point to the
' segments by bounding box. The plain intersection functions mostly signal failure with a point
' filled with Double.MinValue, which this module's NDEF looks for, while the _Alt family signals
' with Double.MaxValue, so each result has to be checked against its own family's marker. SIH and
' SIL keep the running maximum or minimum in the endpoint-pair searches.
Option Strict Off
Option Explicit On
Imports System.Math
Imports System.Drawing

Namespace Calleza
Public Module _Linie

    ''' <summary>
    ''' Holds two end points plus layer, grouping and display flags; the geometry below reads only
    ''' the points, except XY_Identisch, which also reads Layer. Copying the structure copies the
    ''' Groups reference, so copies share one list.
    ''' </summary>
    Structure Segment2

        Dim StartPoint As Point4D
        Dim EndPoint As Point4D
        Dim OBJ As Integer
        Dim Layer As Integer
        Dim Tag_I As Integer
        Dim Kreis As Integer
        Dim Paint As Boolean
        Dim Used As Boolean
        Dim Selected As Boolean
        Dim Highlighted As Boolean
        Dim Aktiv As Boolean
        Dim Visible As Boolean
        Dim Groups As List(Of Integer)

        ''' <summary>
        ''' Defined through the equality operator, so it carries the same ordered, points-only
        ''' meaning.
        ''' </summary>
        Public Overloads Shared Operator <>(A As Segment2, B As Segment2) As Boolean
            Return Not A = B
        End Operator
        ''' <summary>
        ''' Compares only the points and in order, so a reversed copy from Umdrehen is unequal;
        ''' Layer and flags are ignored. XY_Identisch is the order-free, tolerant test.
        ''' </summary>
        Public Overloads Shared Operator =(A As Segment2, B As Segment2) As Boolean
            Return A.StartPoint = B.StartPoint AndAlso A.EndPoint = B.EndPoint
        End Operator
        ''' <summary>
        ''' Divides both points; the new segment takes none of A's layer or flag fields, which fall
        ''' back to their defaults.
        ''' </summary>
        Public Overloads Shared Operator /(A As Segment2, B As Double) As Segment2
            Return New Segment2(A.StartPoint / B, A.EndPoint / B)
        End Operator

        Sub New(P As Point4D, Q As Point4D)
            Me.StartPoint = P
            Me.EndPoint = Q
        End Sub
        Sub New(D As Double)
            ' Fills both ends with one value; New Segment2(Double.MinValue) is the undefined
            ' segment that NDEF recognises.
            Me.New(New Point4D(D), New Point4D(D))
        End Sub
        Sub New(PX As Double, PY As Double, QX As Double, QY As Double)
            ' Only X and Y are set; Z and Radius of both points stay at their default values.
            StartPoint.X = PX : EndPoint.X = QX : StartPoint.Y = PY : EndPoint.Y = QY
        End Sub
        Sub New(PX As Double, PY As Double, PZ As Double, QX As Double, QY As Double, QZ As Double)
            StartPoint.X = PX : EndPoint.X = QX : StartPoint.Y = PY : EndPoint.Y = QY : StartPoint.Z = PZ : EndPoint.Z = QZ
        End Sub
        Sub New(PX As Double, QX As Double, Y As Double, K1 As Integer, K2 As Integer)
            ' Builds a horizontal segment at height Y and stores K1 and K2 in the Radius fields of
            ' the start and end.
            StartPoint.X = PX : EndPoint.X = QX : StartPoint.Y = Y : EndPoint.Y = Y : StartPoint.Radius = K1 : EndPoint.Radius = K2
        End Sub
        Sub New(P As PointF, Q As PointF)
            Me.StartPoint = New Point4D(P) : Me.EndPoint = New Point4D(Q)
        End Sub
    End Structure

    Public Function Delta(L As Segment2) As Point4D
        ' The fourth component is 0, so Radius differences are not part of the vector.
        Return New Point4D(L.EndPoint.X - L.StartPoint.X, L.EndPoint.Y - L.StartPoint.Y, L.EndPoint.Z - L.StartPoint.Z, 0)
    End Function

    <Runtime.CompilerServices.Extension()>
    Public Function XY_Identisch(L As Segment2, M As Segment2, Optional T As Double = 0.001, Optional Ignore_Layer As Boolean = False) As Boolean
        ' Segments on different layers never match unless Ignore_Layer is set, even when they lie
        ' on top of each other.
        If L.Layer <> M.Layer AndAlso Not Ignore_Layer Then Return False
        ' Accepts either orientation: start-to-start and end-to-end, or crossed.
        Return (XY_Gleich(L.StartPoint, M.StartPoint, T) AndAlso XY_Gleich(L.EndPoint, M.EndPoint, T)) OrElse (XY_Gleich(L.StartPoint, M.EndPoint, T) AndAlso XY_Gleich(L.EndPoint, M.StartPoint, T))
    End Function

    <Runtime.CompilerServices.Extension()>
    Public Function Mitte(L As Segment2) As Point4D
        ' Averages Z and Radius as well as X and Y.
        Return New Point4D((L.StartPoint.X + L.EndPoint.X) / 2, (L.StartPoint.Y + L.EndPoint.Y) / 2, (L.StartPoint.Z + L.EndPoint.Z) / 2, (L.StartPoint.Radius + L.EndPoint.Radius) / 2)
    End Function

    <Runtime.CompilerServices.Extension()>
    Public Function P_Auf_L_Schnell(L As Segment2, P As Point4D, Optional T As Double = 1E-06) As Boolean
        ' Checks only the tolerance-widened bounding box, not collinearity, so it is exact only
        ' for a point already known to lie on L's infinite line, as an intersection or
        ' perpendicular foot is.
        If P.X > L.StartPoint.X + T AndAlso P.X > L.EndPoint.X + T Then Return False
        If P.X < L.StartPoint.X - T AndAlso P.X < L.EndPoint.X - T Then Return False
        If P.Y > L.StartPoint.Y + T AndAlso P.Y > L.EndPoint.Y + T Then Return False
        If P.Y < L.StartPoint.Y - T AndAlso P.Y < L.EndPoint.Y - T Then Return False
        Return True
    End Function

    Function P_auf_L(L As Segment2, P As Point4D, Optional T As Double = 0.000001) As Boolean
        ' Strictly below T, so a point exactly T away counts as off the segment.
        Return Distance2D(L, P) < T
    End Function

    Public Function Linienschnitt(L As Segment2, M As Segment2, Optional Kolinear As Boolean = False) As Point4D
        ' S lies on both infinite lines, so passing both box tests means it lies on both segments;
        ' a zero determinant or an out-of-range point fails.
        Linienschnitt = Geradenschnitt(L, M)
        If _Punkt.NDEF(Linienschnitt) OrElse Not P_Auf_L_Schnell(L, Linienschnitt) OrElse Not P_Auf_L_Schnell(M, Linienschnitt) Then
            If Kolinear Then
                ' Parallel or collinear lines give no single crossing; the collinear case is
                ' handed to Schnitt_Kolinear.
                Linienschnitt = Schnitt_Kolinear(L, M, 0.00001)
            Else
                Linienschnitt = New Point4D(Double.MinValue)
            End If
        End If
    End Function

    Public Function Schneidet(L As Segment2, M As Segment2) As Boolean
        ' Kolinear stays False, so overlapping collinear segments get the MinValue result.
        Return _Punkt.IsDefined(Linienschnitt(L, M))
    End Function

    <Runtime.CompilerServices.Extension()>
    Public Function Schneidet_Innen(L As Segment2, M As Segment2) As Boolean
        Dim S As Point4D
        S = Geradenschnitt(L, M)
        ' Touches within 0.00001 of M's endpoints are excluded, but touches at L's endpoints still
        ' count, so the test is not symmetric in L and M.
        Return _Punkt.IsDefined(S) AndAlso P_Auf_L_Schnell(L, S) AndAlso P_Auf_L_Schnell(M, S) AndAlso _Punkt.Distance2D(M.StartPoint, S) > 0.00001 AndAlso _Punkt.Distance2D(M.EndPoint, S) > 0.00001
    End Function

    Public Function Schneidet_Alt(L As Segment2, M As Segment2) As Boolean
        ' Tests only X against the MaxValue marker of the _Alt family.
        Return Not Linienschnitt_Alt(L, M).X = Double.MaxValue
    End Function

    <Runtime.CompilerServices.Extension()>
    Public Function Linienschnitt_Alt(L As Segment2, M As Segment2, Optional Kolinear As Boolean = False) As Point4D
        Linienschnitt_Alt = Geradenschnitt_Alt(L, M)
        ' Mirrors Linienschnitt step for step but uses the MaxValue marker throughout.
        If Linienschnitt_Alt.X = Double.MaxValue OrElse Not P_Auf_L_Schnell(L, Linienschnitt_Alt) OrElse Not P_Auf_L_Schnell(M, Linienschnitt_Alt) Then
            If Kolinear Then
                Linienschnitt_Alt = Schnitt_Kolinear_Alt(L, M, 0.00001)
            Else
                Linienschnitt_Alt = New Point4D(Double.MaxValue)
            End If
        End If
    End Function

    Public Function Schnitt_Kolinear(L As Segment2, M As Segment2, Optional T As Double = 0.00001) As Point4D
        ' A zero-length segment returns MinValue; non-collinear pairs fall through to MaxValue at
        ' the end.
        If (DeltaX(L) = 0 AndAlso DeltaY(L) = 0) OrElse (DeltaX(M) = 0 AndAlso DeltaY(M) = 0) Then Return New Point4D(Double.MinValue)
        ' The axis is chosen from L's dominant direction, so L's own ratio below never divides by
        ' zero once the zero-length case is excluded.
        Dim B As Boolean = AbsDeltaX(L) > AbsDeltaY(L)
        Dim K1 As Double = SlopeRatio(L, B, 1.0)
        ' If M's denominator is zero, MaxValue makes the ratio test fail.
        Dim K2 As Double = SlopeRatio(M, B, Double.MaxValue)
        If Math.Abs(K1 - K2) < 0.00001 Then
            ' Equal ratios only show the lines are parallel; the longest endpoint link must have
            ' the same ratio for both to share one line.
            Dim LL = Longest_Endpoint_Connection(L, M)
            If DeltaX(LL) = 0 AndAlso DeltaY(LL) = 0 Then Return New Point4D(Double.MinValue)
            Dim K3 = SlopeRatio(LL, B, -K1)
            ' Example: L (0,0)-(2,0) and M (1,0)-(3,0): the first closest pair is (0,0)-(1,0), so
            ' the result is (0.5,0).
            If Math.Abs(K1 - K3) < 0.00001 Then Return Mitte(Shortest_Endpoint_Connection(L, M))
        End If
        Return New Point4D(Double.MaxValue)
    End Function

    Public Function Schnitt_Kolinear_Alt(L As Segment2, M As Segment2, Optional T As Double = 0.00001) As Point4D
        ' Same steps as Schnitt_Kolinear, but every failure returns MaxValue.
        If DeltaX(L) = 0 AndAlso DeltaY(L) = 0 Then Return New Point4D(Double.MaxValue)
        If DeltaX(M) = 0 AndAlso DeltaY(M) = 0 Then Return New Point4D(Double.MaxValue)
        Dim B As Boolean = AbsDeltaX(L) > AbsDeltaY(L)
        Dim D1 As Double = SlopeRatio(L, B, 1.0)
        Dim D2 As Double = SlopeRatio(M, B, Double.MaxValue)
        If Math.Abs(D1 - D2) < 0.00001 Then
            Dim LL As Segment2 = Longest_Endpoint_Connection(L, M)
            If DeltaX(LL) = 0 AndAlso DeltaY(LL) = 0 Then Return New Point4D(Double.MaxValue)
            Dim DX_A As Double = SlopeRatio(LL, B, -D1)
            If Math.Abs(D1 - DX_A) < 0.00001 Then Return Mitte(Shortest_Endpoint_Connection(L, M))
        End If
        Return New Point4D(Double.MaxValue)
    End Function

    Public Function Longest_Endpoint_Connection(L As Segment2, M As Segment2) As Segment2
        ' Starting at MinValue makes the first pair win at once; SIH replaces only on a strictly
        ' larger value, so ties keep the earlier pair.
        Dim G As Double = Double.MinValue
        Longest_Endpoint_Connection = Nothing
        For Each PL In {L.StartPoint, L.EndPoint}
            For Each PM As Point4D In {M.StartPoint, M.EndPoint}
                SIH(Longest_Endpoint_Connection, _Punkt.SquaredDistance2D(PL, PM), G, New Segment2(PL, PM))
            Next
        Next
    End Function

    Public Function Shortest_Endpoint_Connection(L As Segment2, M As Segment2) As Segment2
        ' Same search for the minimum; on ties the first pair in start-then-end order is kept.
        Dim G As Double = Double.MaxValue
        Shortest_Endpoint_Connection = Nothing
        For Each PL In {L.StartPoint, L.EndPoint}
            For Each PM As Point4D In {M.StartPoint, M.EndPoint}
                SIL(Shortest_Endpoint_Connection, _Punkt.SquaredDistance2D(PL, PM), G, New Segment2(PL, PM))
            Next
        Next
    End Function

    ''' <summary>
    ''' With DX set it returns dy/dx, otherwise dx/dy; a zero denominator yields the caller's
    ''' DIV_Null in place of a division.
    ''' </summary>
    Public Function SlopeRatio(L As Segment2, Optional DX As Boolean = True, Optional DIV_Null As Double = 0) As Double
        If DX Then
            If DeltaX(L) <> 0 Then
                SlopeRatio = DeltaY(L) / DeltaX(L)
            Else
                SlopeRatio = DIV_Null
            End If
        ElseIf Not DX Then
            If DeltaY(L) <> 0 Then
                SlopeRatio = DeltaX(L) / DeltaY(L)
            Else
                SlopeRatio = DIV_Null
            End If
        End If
    End Function

    <Runtime.CompilerServices.Extension()>
    Public Function Geradenschnitt(L As Segment2, M As Segment2) As Point4D
        Dim Nenner As Double
        Dim A1 As Double
        Dim A2 As Double
        ' Cross-product determinant of the two directions; zero for parallel or zero-length input.
        ' Example: L (0,0)-(2,2), M (0,2)-(2,0) give Nenner -8, A1 0, A2 4, so the result is
        ' (1,1).
        Nenner = (L.EndPoint.Y - L.StartPoint.Y) * (M.StartPoint.X - M.EndPoint.X) - (M.EndPoint.Y - M.StartPoint.Y) * (L.StartPoint.X - L.EndPoint.X)
        ' Only an exact zero is rejected; nearly parallel lines give a far-off point that the
        ' callers' box tests then reject.
        If Nenner = 0 Then Return New Point4D(Double.MinValue)
        A1 = L.EndPoint.X * L.StartPoint.Y - L.StartPoint.X * L.EndPoint.Y
        A2 = M.EndPoint.X * M.StartPoint.Y - M.StartPoint.X * M.EndPoint.Y
        ' Z and Radius of the result are always 0.
        Return New Point4D(((L.StartPoint.X - L.EndPoint.X) * A2 - (M.StartPoint.X - M.EndPoint.X) * A1) / Nenner, ((M.EndPoint.Y - M.StartPoint.Y) * A1 - (L.EndPoint.Y - L.StartPoint.Y) * A2) / Nenner, 0, 0)
    End Function

    <Runtime.CompilerServices.Extension()>
    Public Function Geradenschnitt_Alt(L As Segment2, M As Segment2) As Point4D
        Dim A1 As Double = L.EndPoint.Y - L.StartPoint.Y
        Dim A2 As Double = M.EndPoint.Y - M.StartPoint.Y
        Dim A3 As Double = L.StartPoint.X - L.EndPoint.X
        Dim A4 As Double = M.StartPoint.X - M.EndPoint.X
        ' Same determinant as Geradenschnitt with the terms named; parallel lines yield the
        ' MaxValue marker.
        Dim NENNER As Double = A1 * A4 - A2 * A3
        If NENNER = 0 Then Return New Point4D(Double.MaxValue)
        Dim A5 As Double = L.EndPoint.X * L.StartPoint.Y - L.StartPoint.X * L.EndPoint.Y
        Dim A6 As Double = M.EndPoint.X * M.StartPoint.Y - M.StartPoint.X * M.EndPoint.Y
        Return New Point4D((A3 * A6 - A4 * A5) / NENNER, (A2 * A5 - A1 * A6) / NENNER, 0, 0)
    End Function

    Public Function Erweitern(L As Segment2, Länge As Double) As Segment2
        ' Each end is passed to Interp_Pos against the opposite end with the length negated.
        Return New Segment2(Interp_Pos(L.StartPoint, L.EndPoint, -Länge), Interp_Pos(L.EndPoint, L.StartPoint, -Länge))
    End Function

    <Runtime.CompilerServices.Extension()>
    Public Function Senkrechte(L As Segment2, P As Point4D) As Segment2
        ' Starts at P and runs along L's direction turned a quarter turn, (dx,dy) to (dy,-dx),
        ' with L's length; for example, (1,0) becomes (0,-1).
        Return New Segment2(P.X, P.Y, P.X + DeltaY(L), P.Y - DeltaX(L))
    End Function

    Public Function Mirror(L As Segment2, P As Point4D) As Point4D
        ' S is the foot of the perpendicular from P; S + (S - P) reflects P across L. L needs
        ' nonzero length, or S is the MinValue marker.
        Dim S As Point4D = Geradenschnitt(L, Senkrechte(L, P))
        Return S + (S - P)
    End Function

    Public Function Mirror(L As Segment2, L2 As Segment2) As Segment2
        Return New Segment2(Mirror(L, L2.StartPoint), Mirror(L, L2.EndPoint))
    End Function

    Public Function Spiegelachse(L1 As Segment2, L2 As Segment2) As Segment2
        ' S1 pairs start with start and S2 start with end; S1 is kept only if mirroring L1 across
        ' it reproduces L2, otherwise S2 is returned without a check.
        Dim S1 As New Segment2((L1.StartPoint + L2.StartPoint) / 2, (L1.EndPoint + L2.EndPoint) / 2)
        Dim S2 As New Segment2((L1.StartPoint + L2.EndPoint) / 2, (L1.EndPoint + L2.StartPoint) / 2)
        If XY_Identisch(Mirror(S1, L1), L2) Then Return S1
        Return S2
    End Function

    Public Function Parallele(L As Segment2, P As Point4D) As Segment2
        ' Copy of L's 2D direction and length, moved to start at P.
        Return New Segment2(P.X, P.Y, P.X + DeltaX(L), P.Y + DeltaY(L))
    End Function

    <Runtime.CompilerServices.Extension()>
    Public Function Interp_X(L As Segment2, X As Double) As Point4D
        ' A vertical L returns its start unchanged. Example: L (0,0)-(4,2) and X 1 give Y = 1/4 *
        ' 2 = 0.5.
        If L.EndPoint.X - L.StartPoint.X = 0 Then Return L.StartPoint
        Return New Point4D(X, L.StartPoint.Y + (X - L.StartPoint.X) / (L.EndPoint.X - L.StartPoint.X) * (L.EndPoint.Y - L.StartPoint.Y), 0, 0)
    End Function

    Public Function Interp_Y(L As Segment2, Y As Double) As Point4D
        ' Same as Interp_X with the axes swapped; a horizontal L returns its start.
        If L.EndPoint.Y - L.StartPoint.Y = 0 Then Return L.StartPoint
        Return New Point4D(L.StartPoint.X + (Y - L.StartPoint.Y) / (L.EndPoint.Y - L.StartPoint.Y) * (L.EndPoint.X - L.StartPoint.X), Y, 0, 0)
    End Function

    Public Function Interp_2D(L As Segment2, F As Double) As Point4D
        ' F is a fraction: 0 gives the start, 1 the end, and values outside 0..1 extend the line;
        ' Z and Radius are 0.
        Return New Point4D(L.StartPoint.X + (L.EndPoint.X - L.StartPoint.X) * F, L.StartPoint.Y + (L.EndPoint.Y - L.StartPoint.Y) * F, 0, 0)
    End Function

    Public Function Interp_P2D(L As Segment2, Pos As Double) As Point4D
        ' Pos is a distance along the segment; the zero-length guard avoids dividing by zero.
        If Length2D(L) = 0 Then Return L.StartPoint
        Return Interp_2D(L, Pos / Length2D(L))
    End Function

    <Runtime.CompilerServices.Extension()>
    Public Function Interp_3D(L As Segment2, F As Double) As Point4D
        Return New Point4D(L.StartPoint.X + (L.EndPoint.X - L.StartPoint.X) * F, L.StartPoint.Y + (L.EndPoint.Y - L.StartPoint.Y) * F, L.StartPoint.Z + (L.EndPoint.Z - L.StartPoint.Z) * F, L.StartPoint.Radius + (L.EndPoint.Radius - L.StartPoint.Radius) * F)
    End Function

    <Runtime.CompilerServices.Extension()>
    Public Function Interp_P3D(L As Segment2, Pos As Double) As Point4D
        ' Unlike Interp_P2D there is no zero-length guard, and Z and Radius are interpolated.
        Return Interp_3D(L, Pos / Length3D(L))
    End Function

    Public Sub Shift_Me(ByRef L As Segment2, P As Point4D)
        ' Moves the caller's segment in place, in X and Y only.
        L.StartPoint.X += P.X : L.StartPoint.Y += P.Y : L.EndPoint.X += P.X : L.EndPoint.Y += P.Y
    End Sub

    Public Function Shift(ByRef L As Segment2, P As Point4D) As Segment2
        ' Builds a new segment with the four-value constructor, so Z, Radius, Layer and flags are
        ' not carried over.
        Return New Segment2(L.StartPoint.X + P.X, L.StartPoint.Y + P.Y, L.EndPoint.X + P.X, L.EndPoint.Y + P.Y)
    End Function

    Public Sub Scale_Mirror_Me(ByRef L As Segment2, X As Double, Y As Double, C As Point4D)
        _Punkt.Scale_Mirror_Me(L.StartPoint, X, Y, C) : _Punkt.Scale_Mirror_Me(L.EndPoint, X, Y, C)
    End Sub

    Public Function Min_X(L As Segment2) As Double
        If L.StartPoint.X < L.EndPoint.X Then Return L.StartPoint.X
        Return L.EndPoint.X
    End Function

    Public Function Max_X(L As Segment2) As Double
        If L.StartPoint.X > L.EndPoint.X Then Return L.StartPoint.X
        Return L.EndPoint.X
    End Function

    Public Function Min_Y(L As Segment2) As Double
        If L.StartPoint.Y < L.EndPoint.Y Then Return L.StartPoint.Y
        Return L.EndPoint.Y
    End Function

    Public Function Max_Y(L As Segment2) As Double
        If L.StartPoint.Y > L.EndPoint.Y Then Return L.StartPoint.Y
        Return L.EndPoint.Y
    End Function

    <Runtime.CompilerServices.Extension()>
    Public Function SquaredLength2D(L As Segment2) As Double
        Return (L.StartPoint.X - L.EndPoint.X) * (L.StartPoint.X - L.EndPoint.X) + (L.StartPoint.Y - L.EndPoint.Y) * (L.StartPoint.Y - L.EndPoint.Y)
    End Function

    Public Function Length2D(L As Segment2) As Double
        Return Sqrt((L.StartPoint.X - L.EndPoint.X) * (L.StartPoint.X - L.EndPoint.X) + (L.StartPoint.Y - L.EndPoint.Y) * (L.StartPoint.Y - L.EndPoint.Y))
    End Function

    <Runtime.CompilerServices.Extension()>
    Public Function Length3D(L As Segment2) As Double
        Return Sqrt((L.StartPoint.X - L.EndPoint.X) * (L.StartPoint.X - L.EndPoint.X) + (L.StartPoint.Y - L.EndPoint.Y) * (L.StartPoint.Y - L.EndPoint.Y) + (L.StartPoint.Z - L.EndPoint.Z) * (L.StartPoint.Z - L.EndPoint.Z))
    End Function

    Public Function Dir_Vec(L As Segment2, Optional Länge As Double = 1) As Point4D
        Dim P As Point4D = Delta(L)
        ' Delta keeps the Z difference, so the scaled vector has a Z part too.
        Return P * (Länge / VEC_L(P))
    End Function

    Public Function Winkeldifferenz(L As Segment2, M As Segment2) As Double
        ' Moves M so its start sits on L's end before P_Linienwinkel measures the angle at that
        ' shared point.
        Return P_Linienwinkel(L.StartPoint, L.EndPoint, M.EndPoint - (M.StartPoint - L.EndPoint))
    End Function

    <Runtime.CompilerServices.Extension()>
    Public Function Distance2D(L As Segment2, P As Point4D) As Double
        Return Sqrt(SquaredDistance2D(L, P))
    End Function

    Public Function A2D(L As Segment2, M As Segment2) As Double
        ' Takes the minimum over the four endpoint-to-segment distances, so two segments that
        ' cross in their interiors do not report 0.
        Return mathematik.Min(Sqrt(SquaredDistance2D(L, M.StartPoint)), Sqrt(SquaredDistance2D(L, M.EndPoint)), Sqrt(SquaredDistance2D(M, L.StartPoint)), Sqrt(SquaredDistance2D(M, L.EndPoint)))
    End Function

    <Runtime.CompilerServices.Extension()>
    Public Function SA2D(L As Segment2, M As Segment2) As Double
        ' Squared form of A2D, for comparing without square roots.
        Return mathematik.Min(SquaredDistance2D(L, M.StartPoint), SquaredDistance2D(L, M.EndPoint), SquaredDistance2D(M, L.StartPoint), SquaredDistance2D(M, L.EndPoint))
    End Function

    <Runtime.CompilerServices.Extension()>
    Public Function SquaredDistance2D(L As Segment2, P As Point4D) As Double
        ' Example: L (0,0)-(4,0), P (2,3) gives foot (2,0) and 9; P (6,3) gives a foot outside, so
        ' the nearer endpoint gives 13. A zero-length L yields the MinValue foot and falls to the
        ' endpoints.
        Dim S As Point4D = Geradenschnitt(L, Senkrechte(L, P))
        If P_Auf_L_Schnell(L, S) Then
            Return Calleza._Punkt.SquaredDistance2D(P, S)
        Else
            Return mathematik.Min(Calleza._Punkt.SquaredDistance2D(P, L.StartPoint), Calleza._Punkt.SquaredDistance2D(P, L.EndPoint))
        End If
    End Function

    <Runtime.CompilerServices.Extension()>
    Public Function Endpunktabstand(L As Segment2, P As Point4D) As Double
        ' Measures to the nearer endpoint only, not to the segment interior.
        Return mathematik.Min(_Punkt.Distance2D(L.StartPoint, P), _Punkt.Distance2D(L.EndPoint, P))
    End Function

    Public Function S_Endpunktabstand(L As Segment2, P As Point4D) As Double
        Return mathematik.Min(_Punkt.SquaredDistance2D(L.StartPoint, P), _Punkt.SquaredDistance2D(L.EndPoint, P))
    End Function

    Public Function Überlappend(L As Segment2, M As Segment2) As Boolean
        ' Compares X spans only through I_Range; Y is not considered.
        Return L.StartPoint.X.I_Range(M.StartPoint.X, M.EndPoint.X) OrElse L.EndPoint.X.I_Range(M.StartPoint.X, M.EndPoint.X) OrElse M.StartPoint.X.I_Range(L.StartPoint.X, L.EndPoint.X) OrElse M.EndPoint.X.I_Range(L.StartPoint.X, L.EndPoint.X)
    End Function

    Public Function Überlappend_X(L As Segment2, P As Point4D) As Boolean
        Return P.X.I_Range(L.StartPoint.X, L.EndPoint.X)
    End Function

    <Runtime.CompilerServices.Extension()>
    Public Function Umdrehen(L As Segment2) As Segment2
        Return New Segment2(L.EndPoint, L.StartPoint)
    End Function

    Public Function Anfahroptimieren(L As Segment2, P As Point4D) As Segment2
        ' On equal distances the segment keeps its direction.
        If _Punkt.SquaredDistance2D(P, L.StartPoint) <= _Punkt.SquaredDistance2D(P, L.EndPoint) Then Return L
        Return Umdrehen(L)
    End Function

    Public Function DX_CMP(L As Segment2) As Double
        ' The result is always the lower-Y endpoint's X minus the other's X, so reversing the
        ' segment does not change it.
        If L.EndPoint.Y < L.StartPoint.Y Then Return L.EndPoint.X - L.StartPoint.X
        Return L.StartPoint.X - L.EndPoint.X
    End Function

    Public Function DY_CMP(L As Segment2) As Double
        ' The result is the smaller-X endpoint's Y minus the other's Y, so it does not depend on
        ' direction.
        If L.EndPoint.X < L.StartPoint.X Then Return L.EndPoint.Y - L.StartPoint.Y
        Return L.StartPoint.Y - L.EndPoint.Y
    End Function

    Public Function DeltaX(L As Segment2) As Double
        Return L.EndPoint.X - L.StartPoint.X
    End Function

    Public Function AbsDeltaX(L As Segment2) As Double
        Return Math.Abs(L.EndPoint.X - L.StartPoint.X)
    End Function

    Public Function DeltaY(L As Segment2) As Double
        Return L.EndPoint.Y - L.StartPoint.Y
    End Function

    Public Function AbsDeltaY(L As Segment2) As Double
        Return Math.Abs(L.EndPoint.Y - L.StartPoint.Y)
    End Function

    Public Function DeltaZ(L As Segment2) As Double
        Return L.EndPoint.Z - L.StartPoint.Z
    End Function

    Public Sub Print_XY(L As Segment2)
        ' DebugPrint is given twelve fields; the empty strings fill the unused columns.
        Debugging.DebugPrint(Format(L.StartPoint.X, "000.0000"), Format(L.StartPoint.Y, "000.0000"), Format(L.EndPoint.X, "000.0000"), Format(L.EndPoint.Y, "000.0000"), "", "", "", "", "", "", "", "")
    End Sub

    Public Sub Print_XYZ(L As Segment2)
        Debugging.DebugPrint(Format(L.StartPoint.X, "X000.0000"), Format(L.StartPoint.Y, "Y000.0000"), Format(L.StartPoint.Z, "Z000.0000"), Format(L.EndPoint.X, "X000.0000"), Format(L.EndPoint.Y, "Y000.0000"), Format(L.EndPoint.Z, "Z000.0000"), "", "", "", "", "", "")
    End Sub

    Public Function Dir_PQ(L As Segment2, Dir As Integer) As Point4D
        ' Only 1 selects the end; every other value selects the start.
        If Dir = 1 Then Return L.EndPoint
        Return L.StartPoint
    End Function

    Public Function Horizontal(L As Segment2) As Boolean
        ' Uses exact equality; a zero-length segment is neither horizontal nor vertical.
        Return L.StartPoint.Y = L.EndPoint.Y AndAlso Not L.StartPoint.X = L.EndPoint.X
    End Function

    Public Function Vertikal(L As Segment2) As Boolean
        Return L.StartPoint.X = L.EndPoint.X AndAlso Not L.StartPoint.Y = L.EndPoint.Y
    End Function

    Public Function Nearest_2D_P(L As Segment2, P As Point4D) As Point4D
        ' Segments shorter than 0.001 are treated as a point.
        If Length2D(L) < 0.001 Then Return L.StartPoint

        ' Foot of the perpendicular; if it falls outside L, the nearer endpoint is taken, with
        ' ties giving the start.
        Nearest_2D_P = Geradenschnitt_Alt(L, Senkrechte(L, P))
        If Not P_Auf_L_Schnell(L, Nearest_2D_P) Then Nearest_2D_P = Anfahroptimieren(L, P).StartPoint
    End Function

    Public Function PQ_Nearest(L As Segment2, P As Point4D) As Point4D
        ' Uses a strict comparison, so a tie returns EndPoint, unlike Anfahroptimieren.
        If Calleza._Punkt.SquaredDistance2D(L.StartPoint, P) < Calleza._Punkt.SquaredDistance2D(L.EndPoint, P) Then Return L.StartPoint
        Return L.EndPoint
    End Function

    Public Function NDEF(L As Segment2) As Boolean
        ' Looks only for MinValue in X or Y; Z and the MaxValue marker of the _Alt family are not
        ' detected.
        Return L.StartPoint.X = Double.MinValue OrElse L.StartPoint.Y = Double.MinValue OrElse L.EndPoint.X = Double.MinValue OrElse L.EndPoint.Y = Double.MinValue
    End Function

    Public Function DEF(L As Segment2) As Boolean
        Return Not NDEF(L)
    End Function

    Public Function Shortest_Connection(L1 As Segment2, L2 As Segment2) As Segment2
        Dim G As Double = Double.MaxValue
        Shortest_Connection = Nothing
        Dim LL As New List(Of Segment2)
        ' The candidates are the four endpoint pairs plus each endpoint's perpendicular foot on
        ' the other segment.
        LL.Add(New Segment2(L1.StartPoint, L2.StartPoint)) : LL.Add(New Segment2(L1.StartPoint, L2.EndPoint)) : LL.Add(New Segment2(L1.EndPoint, L2.StartPoint)) : LL.Add(New Segment2(L1.EndPoint, L2.EndPoint))
        LL.Add(New Segment2(Geradenschnitt_Alt(L1, Senkrechte(L1, L2.StartPoint)), L2.StartPoint))
        LL.Add(New Segment2(Geradenschnitt_Alt(L1, Senkrechte(L1, L2.EndPoint)), L2.EndPoint))
        LL.Add(New Segment2(Geradenschnitt_Alt(L2, Senkrechte(L2, L1.StartPoint)), L1.StartPoint))
        LL.Add(New Segment2(Geradenschnitt_Alt(L2, Senkrechte(L2, L1.EndPoint)), L1.EndPoint))
        For Each LS In LL
            ' A candidate counts only if one end lies on L1 and one on L2, which drops feet that
            ' fall beyond a segment.
            If P_auf_L(L1, LS.StartPoint) OrElse P_auf_L(L1, LS.EndPoint) Then
                If P_auf_L(L2, LS.StartPoint) OrElse P_auf_L(L2, LS.EndPoint) Then
                    ' If no candidate passes, the default Segment2 is returned.
                    If mathematik.SetIfLower(Length2D(LS), G) Then Shortest_Connection = LS
                End If
            End If
        Next
    End Function

    Public Sub SIH(ByRef L As Segment2, T As Double, ByRef M As Double, S As Segment2)
        ' Strictly greater, so among equal values the first one offered is kept.
        If T > M Then
            M = T : L = S
        End If
    End Sub

    <Runtime.CompilerServices.Extension()>
    Public Function SIL(ByRef L As Segment2, T As Double, ByRef M As Double, S As Segment2) As Boolean
        ' Returns whether L was replaced.
        If T < M Then
            M = T : L = S
            Return True
        End If
        Return False
    End Function
    Public Function Cuts_Z(L As Segment2, Z As Double) As Boolean
        ' Inclusive range check that works whichever endpoint has the higher Z.
        Return (Z >= L.StartPoint.Z AndAlso Z <= L.EndPoint.Z) OrElse (Z >= L.EndPoint.Z AndAlso Z <= L.StartPoint.Z)
    End Function
    Public Function Offset(L As Segment2, V As Double) As Segment2
        ' The end point is computed from the reversed segment, with the factor passed as -1.0
        ' instead of 1.0.
        Return New Segment2(Offset_2P(L, V, 1.0), Offset_2P(Umdrehen(L), V, -1.0))
    End Function
    Public Function Kolinear_Merge(L1 As Segment2, L2 As Segment2, Optional T As Double = 0.01) As Segment2
        Dim P() As Point4D = {L1.StartPoint, L1.EndPoint, L2.StartPoint, L2.EndPoint}
        Dim L As Segment2 = Nothing
        Dim S As Double = Double.MinValue
        ' The farthest of the six endpoint pairs becomes the merged segment; gaps are bridged, so
        ' (0,0)-(1,0) and (2,0)-(3,0) give (0,0)-(3,0).
        For N As Integer = 0 To 3
            For M = N + 1 To 3
                SIH(L, _Punkt.SquaredDistance2D(P(N), P(M)), S, New Segment2(P(N), P(M)))
            Next
        Next
        For N As Integer = 0 To 3
            ' Every endpoint must lie within T of the merged segment; otherwise the MinValue
            ' segment is returned, which NDEF detects.
            If Not P_auf_L(L, P(N), T) Then Return New Segment2(Double.MinValue)
        Next
        Return L
    End Function

End Module
End Namespace
