' Stores a polyline of Point4D vertices and supplies editing, length-based resampling,
' simplification into lines and arcs, transforms, intersection and proximity queries, and drawing.
' Only the first Count entries of Points are live: Check_Bounds grows the array ahead of writes
' and Resize trims it afterwards. A cached bounding box (Bereich) and grid index (Lima) are
' rebuilt on demand; many mutators drop them through Is_Dirty. Several queries treat the contour
' as closed by wrapping indices (PointAt, Line(-1)), and Is_Closed snaps point 0 onto the last
' point whenever it reports closure. Arc simplification and raster conversion keep slow results in
' a disk cache keyed by a hash of the points.
Imports System.Math
Imports System.Drawing.Drawing2D

Namespace Calleza
Public Class Contour
  Implements Interfaces.i_Transformable
  ''' <summary>
  ''' Points may hold more slots than Count; entries at index Count and above are spare capacity and
  ''' are never read by the geometry methods.
  ''' </summary>
  Public Points(0) As Point4D
  Public Count As Int32
  Public [Type] As ContourKind
  Public Tag_I As Int32 = 0
  Public Used As Boolean = False
  Public Randbahn As Boolean = False
  Public Direkt_Eintauchbar As Boolean = False

  ''' <summary>
  ''' Result and step width of the last Cached_Carve_Anzeigeninterpolation call; Double.MinValue
  ''' marks that no step width has been used yet.
  ''' </summary>
  Public Last_CIPK As Contour = Nothing
  Public Last_CIPK_SW As Double = Double.MinValue

  Public Function CNT() As Int32
    Return Count - 1
  End Function
  ''' <summary>
  ''' Clones the whole array, including spare slots, and copies Count, Type and Tag_I only; Used,
  ''' Randbahn and the other flags keep their defaults. Shorten drops the last point, and Close
  ''' appends this contour's first point when Is_Closed fails; Resize then trims the copy to Count.
  ''' </summary>
  Public Function Copy(Optional Shorten As Boolean = False, Optional Close As Boolean = False) As Contour
    Copy = New Contour With {
      .Points = CType(Points.Clone, Point4D()),
      .Count = Count,
      .[Type] = [Type],
      .Tag_I = Tag_I
    }
    If Shorten Then Copy.Count -= 1
    If Close AndAlso Not Is_Closed(0.01) Then Copy.Add(First)
    Copy.Resize()
  End Function

  Public Sub New()
  End Sub
  Public Sub New(P As Point4D)
    Add(P)
  End Sub
  ''' <summary>
  ''' The array is read as X,Y pairs: {1,2,3,4} gives the points (1,2) and (3,4), each with Z and
  ''' Radius 0.
  ''' </summary>
  Public Sub New(D() As Double)
    For I = 0 To D.CNT Step 2 : Add(New Point4D(D(I), D(I + 1), 0, 0)) : Next I
  End Sub
  Public Sub New(P As List(Of Point4D))
    For Each _P As Point4D In P : Add(_P) : Next _P
  End Sub
  Public Sub New(P As Point4D())
    For Each _P As Point4D In P : Add(_P) : Next _P
  End Sub
  Public Sub New(Tag_I As Int32)
    Me.Tag_I = Tag_I
  End Sub
  Public Sub New(L As Segment2)
    Add(L)
  End Sub
  Public Sub New(P As Point4D, Q As Point4D)
    Add(P) : Add(Q)
  End Sub
  Public Sub New(F As BinaryFile)
    Load(F)
  End Sub
  ''' <summary>
  ''' Points with Count, then Type, then Tag_I go through the same BinaryFile calls, so this
  ''' sequence is the on-disk layout and must stay in step with whatever wrote the file.
  ''' </summary>
  Public Sub Load(F As BinaryFile)
    F.IOPointArray(Points, Count) : F.IOInt([Type]) : F.IOInt(Tag_I)
  End Sub
  ''' <summary>
  ''' Compact form: points through I_P_Small followed by Type, without Tag_I.
  ''' </summary>
  Public Sub OS_Small(F As BinaryFile)
    F.I_P_Small(Points, Count) : F.IOInt([Type])
  End Sub

  Public Sub Clear()
    Is_Dirty()
    Count = 0
  End Sub
  ''' <summary>
  ''' Appends five points, the last repeating the first, so the rectangle is already closed for
  ''' Is_Closed and Lines.
  ''' </summary>
  Public Sub Create_Rect(X As Double, Y As Double, W As Double, H As Double)
    Add({New Point4D(X, Y, 0, 0), New Point4D(X + W, Y, 0, 0), New Point4D(X + W, Y + H, 0, 0), New Point4D(X, Y + H, 0, 0), New Point4D(X, Y, 0, 0)})
  End Sub
  Public Function First() As Point4D
    If Count > 0 Then First = Points(0)
  End Function
  Public Function Second() As Point4D
    If Count > 1 Then Second = Points(1)
  End Function
  ''' <summary>
  ''' CInt rounds halves to even: Count 5 gives index 2 (2.5 → 2), Count 7 gives index 4 (3.5 → 4).
  ''' An empty contour returns the default Point4D.
  ''' </summary>
  Public Function Mitte() As Point4D
    If Count > 0 Then Mitte = Points(CInt(Count / 2))
  End Function
  Public Function S_Last() As Point4D
    If Count > 1 Then S_Last = Points(Count - 2)
  End Function
  Public Function Last() As Point4D
    If Count > 0 Then Last = Points(Count - 1)
  End Function
  ''' <summary>
  ''' Wraps only once: I = -1 gives Count-1 and I = Count gives 0, so neighbour lookups at either
  ''' end read the opposite end.
  ''' </summary>
  Public Function PointAt(I As Int32) As Point4D
    If Count < 1 Then Return Nothing
    If I < 0 Then I += Count
    If I >= Count Then I -= Count
    Return Points(I)
  End Function
  ''' <summary>
  ''' I = -1 or I = Count-1 yields the closing segment Last→First; any other out-of-range index, or
  ''' fewer than two points, yields a zero segment rather than an error.
  ''' </summary>
  Public Function Line(Optional I As Int32 = 0) As Segment2
    If Count < 2 Then Return New Segment2(0, 0, 0, 0)
    If I >= 0 AndAlso I < Count - 1 Then : Return New Segment2(Points(I), Points(I + 1))
    ElseIf I = -1 OrElse I = Count - 1 Then : Return New Segment2(Last, First)
    Else : Return New Segment2(0, 0, 0, 0)
    End If
  End Function
  Public Function L_Line() As Segment2
    Return New Segment2(S_Last, Last)
  End Function
  ''' <summary>
  ''' The closing segment is added only when First and Last differ exactly; a near-closed contour
  ''' gets a tiny closing segment.
  ''' </summary>
  Public Function Lines(Optional Close As Boolean = False) As List(Of Segment2)
    Lines = New List(Of Segment2)
    For I = 0 To Count - 2 : Lines.Add(New Segment2(Points(I), Points(I + 1))) : Next I
    If Close AndAlso Me.First <> Last Then Lines.Add(New Segment2(Last, First))
  End Function

  ''' <summary>
  ''' Clears the cached bounding box and grid index so Bereich and Lima rebuild from the current
  ''' points; the interpolation cache in Last_CIPK is not touched here.
  ''' </summary>
  Public Sub Is_Dirty()
    _Bereich = Nothing
    _Lima = Nothing
  End Sub
  ''' <summary>
  ''' Every growing write passes through here, which also invalidates the caches. Capacity is
  ''' roughly doubled: with Count 10 and I 1 the array is redimensioned to upper index 21 once its
  ''' upper index reaches 11 or less.
  ''' </summary>
  Private Sub Check_Bounds(Optional I As Int32 = 1)
    Is_Dirty()
    If Points.CNT <= Count + I Then ReDim Preserve Points(Count + Count + I)
  End Sub
  ''' <summary>
  ''' Trims the array to exactly Count slots, keeping one slot for an empty contour so Points(0)
  ''' stays addressable.
  ''' </summary>
  Public Sub Resize()
    If Count <= 0 Then : ReDim Preserve Points(0) : Return : End If
    If Count > 0 AndAlso Points.CNT <> CNT() Then ReDim Preserve Points(CNT())
  End Sub

  Public Sub Add(Q As Point4D)
    Check_Bounds(1)
    Points(Count.Post_Inc) = Q
  End Sub
  Public Sub Add(DX As Double, DY As Double, Optional DZ As Double = 0)
    Add(New Point4D(DX, DY, DZ, 0))
  End Sub
  ''' <summary>
  ''' Skips invalid points. A point closer than L_Min to the last one replaces it (only if ULP is
  ''' set), and a point continuing the direction of the last segment replaces the last point instead
  ''' of adding a collinear vertex. With Last (0,0) and L_Min 0.01, adding (0.005,0) overwrites the
  ''' last point.
  ''' </summary>
  Public Sub Add_C(Q As Point4D, Optional L_Min As Double = 0.01, Optional ULP As Boolean = True)
    If Not Q.Valid Then Return
    If Count > 0 AndAlso Q.Distance2D(Last) < L_Min Then : If ULP Then Points(Count - 1) = Q
    ElseIf Count > 1 AndAlso Q.Winkel(Last) = Last.Winkel(S_Last) Then : Points(Count - 1) = Q
    Else : Add(Q)
    End If
  End Sub
  Public Sub Add(Q() As Point4D)
    For Each _P As Point4D In Q : Add(_P) : Next _P
  End Sub
  ''' <summary>
  ''' Reserves space for the whole list once and then writes directly, instead of checking capacity
  ''' per point as the array overload does.
  ''' </summary>
  Public Sub Add(Q As List(Of Point4D))
    Check_Bounds(Q.Count)
    For Each _P As Point4D In Q : Points(Count.Post_Inc) = _P : Next _P
  End Sub
  Public Sub Add_C(Q As List(Of Point4D))
    For Each _P As Point4D In Q : Add_C(_P) : Next _P
  End Sub
  Public Sub Add(P As PointLineHelpers.IntPoint)
    Add(New Point4D(P))
  End Sub
  Public Sub Add(L As Segment2)
    Add(L.StartPoint)
    Add(L.EndPoint)
  End Sub
  Public Sub Add(K As Contour)
    Check_Bounds(K.Count)
    For I = 0 To K.CNT : Points(Count.Post_Inc) = K.Points(I) : Next I
  End Sub
  Public Sub Add_C(K As Contour, Optional L_Min As Double = 0.01, Optional ULP As Boolean = True)
    For I = 0 To K.CNT : Add_C(K.Points(I), L_Min, ULP) : Next I
  End Sub
  Public Sub Close()
    If Not Is_Closed(0.01) Then Add(First)
  End Sub
  Public Sub Insert(I As Int32, Q As Point4D)
    If Not Q.Valid Then Return
    Check_Bounds(1)
    Array.Copy(Points, I, Points, I + 1, Count - I) : Points(I) = Q : Count += 1
  End Sub
  Public Sub Insert(I As Int32, K As Contour)
    Check_Bounds(K.Count)
    Array.Copy(Points, I, Points, I + K.Count, Count - I) : Array.Copy(K.Points, 0, Points, I, K.Count) : Count += K.Count
  End Sub

  ''' <summary>
  ''' The tail starting at I+Range is moved down over the deleted block. With Count 10, I 3 and
  ''' Range 2, Count becomes 8 and the five points from index 5 move to index 3.
  ''' </summary>
  Public Sub Delete(I As Int32, Optional Range As Int32 = 1)
    If I < 0 OrElse I >= Count Then Return
    Is_Dirty()
    Array.Copy(Points, I + Range, Points, I, Count.Pre_Dec(Range) - I)
  End Sub
  ''' <summary>
  ''' Removes vertices where the path turns back on itself. Walking backwards keeps the indices of
  ''' unvisited points valid after each Delete, and PointAt lets the end vertices use the opposite
  ''' end as their neighbour.
  ''' </summary>
  Public Sub Delete_Rückfahrwege()
    For I = CNT() To 0 Step -1
      If Math.Abs(P_Linienwinkel(PointAt(I - 1), PointAt(I), PointAt(I + 1))) > 179.99 Then Delete(I)
    Next I
  End Sub
  Public Function Interpolationskontur(SW As Double, Optional ST As Double = 0, Optional Add_Last As Boolean = False, Optional Add_Original As Boolean = False) As Contour
    If Count < 2 Then Return Copy()
    Dim ERG As New Contour, I As Int32 = 0, DP As Double = 0, DC As Double = ST, L As Double = Länge, IW As Double = SW, Plus As Boolean = IW >= 0
    Do While If(Plus, DC <= L, DC >= L)
      Dim D As Double = Line(I).Length3D
      If DP + D <= DC Then
        DP += D
        If Add_Original Then ERG.Add(Points(I + 1))
        ' I.Post_Inc returns the old index: after the final segment has been passed the last point
        ' is appended and the result returned at once, so the loop never reads past the last
        ' segment.
        If I.Post_Inc <> Count - 2 Then Continue Do
        ERG.Add(Last) : ERG.Resize() : Return ERG
      End If
      ERG.Add(Line(I).Interp_P3D(DC - DP))
      DC += IW
    Loop
    If Add_Last Then ERG.Add(Last)
    ERG.Resize()
    Interpolationskontur = ERG
  End Function
  ''' <summary>
  ''' Recomputes only when Last_CIPK_SW.Was_Diff reports a new step width; edits to the points alone
  ''' do not refresh the cached result. Contours under four points return this instance itself, not
  ''' a copy.
  ''' </summary>
  Public Function Cached_Carve_Anzeigeninterpolation(SW As Double) As Contour
    If Last_CIPK_SW.Was_Diff(SW) Then
      If Count < 4 Then
        Last_CIPK = Me
      Else
        Last_CIPK = Interpolationskontur(SW)
      End If
    End If
    Return Last_CIPK
  End Function
  Public Function Interpolationspunkt_Prozentual(Pos As Double) As Point4D
    Return Interpolationspunkt(Pos * Länge).Point
  End Function
  Public Function Interpolationspunkt_Absolut(Pos As Double) As Point4D
    Return Interpolationspunkt(Pos).Point
  End Function
  ''' <summary>
  ''' Walks segments until the one containing Pos, never past the last segment, so a Pos beyond the
  ''' total length is measured along that final segment. The result carries the segment index, the
  ''' length before it and the point.
  ''' </summary>
  Public Function Interpolationspunkt(Pos As Double) As IndexedPoint
    If Count < 2 Then Return New IndexedPoint(0, 0, First)
    Dim DL As Double = 0, L As Int32 = 0
    Do While DL + Line(L).Length3D <= Pos AndAlso L < Count - 2
      DL += Line(L.Post_Inc).Length3D
    Loop
    Interpolationspunkt = New IndexedPoint(L, DL, Interp_Pos(Points(L), Points(L + 1), Pos - DL))
  End Function
  ''' <summary>
  ''' Returns Y on the first segment whose X range contains X, or Double.MinValue when no segment
  ''' spans X.
  ''' </summary>
  Public Function Interpolate_Y(X As Double) As Double
    For I = 0 To Count - 2
      Dim L As Segment2 = Line(I)
      If X.I_Range(L.StartPoint.X, L.EndPoint.X) Then Return L.Interp_X(X).Y
    Next I
    Return Double.MinValue
  End Function
  ''' <summary>
  ''' B &lt; A wraps around the end. With Count 10, A 8 and B 2 the result has 10-8+2+1 = 5 points:
  ''' indices 8, 9, 0, 1, 2. Both indices are inclusive.
  ''' </summary>
  Public Function SubRange(A As Int32, B As Int32) As Contour
    Dim CNT As Int32 = If(B < A, Count - A + B + 1, B - A + 1)
    SubRange = New Contour With {.Points = New Point4D(CNT) {}, .Count = CNT}
    If B < A Then
      Array.Copy(Points, A, SubRange.Points, 0, Count - A) : Array.Copy(Points, 0, SubRange.Points, Count - A, B + 1)
    Else : Array.Copy(Points, A, SubRange.Points, 0, CNT)
    End If
  End Function
  ''' <summary>
  ''' A and B are fractions of the total length. If both are 0 or 1 this instance itself is
  ''' returned. Otherwise the piece runs from the point at A to the point at B, including the
  ''' original vertices between them.
  ''' </summary>
  Public Function Segment_Von_Bis(A As Double, B As Double) As Contour
    If A = 0 OrElse A = 1 Then If B = 0 OrElse B = 1 Then Return Me
    Dim ERG As New Contour : Dim L As Double = Länge
    If L = 0 Then Return ERG

    A *= L : B *= L

    Dim IPI As IndexedPoint = Interpolationspunkt(A)
    ERG.Add(IPI.Point)
    ' When B is not after A the piece wraps: the remaining vertices to the end are appended and
    ' the walk restarts at index 0. With A = B this yields the whole closed contour starting and
    ' ending at that position.
    If B <= A Then
      IPI.Index += 1
      While IPI.Index <= Count - 1 : ERG.Add(Points(IPI.Index)) : IPI.Index += 1 : End While
      IPI.Index = 0 : IPI.Pos = 0
    End If
    Do While IPI.Pos + Line(IPI.Index).Length3D < B
      IPI.Pos += Line(IPI.Index).Length3D : IPI.Index += 1
      If IPI.Index >= Count Then Exit Do
      ERG.Add(Points(IPI.Index))
    Loop
    ERG.Add(Interpolationspunkt(B).Point)
    ERG.Resize()
    Segment_Von_Bis = ERG
  End Function
  ''' <summary>
  ''' Returns the last L units of length by reversing, cutting the first L and reversing back; a
  ''' contour no longer than L is returned as is.
  ''' </summary>
  Public Function Endstück(Optional L As Double = 1) As Contour
    If Länge() <= L Then Return Me
    Return Umdrehen.Segment_Von_Bis(0, L / Länge).Umdrehen
  End Function
  ''' <summary>
  ''' Finds the lowest point, preferring a smaller X among points up to 0.02 above the lowest Y so
  ''' far. Example: (5, 0.01) then (3, 0.015) gives index 1, since 0.015 is within 0.02 of 0.01 and
  ''' X 3 &lt; 5.
  ''' </summary>
  Public Function Most_LF_P_Index() As Int32
    Dim X, Y As Double : Y = Double.MaxValue : X = Double.MaxValue
    For I = 0 To Count - 1
      If Points(I).Y < Y + 0.02 AndAlso Points(I).X < X Then Most_LF_P_Index = I : X = Points(I).X
      If Points(I).Y < Y Then Most_LF_P_Index = I : Y = Points(I).Y : X = Points(I).X
    Next I
  End Function
  ''' <summary>
  ''' Rotates the point order so the point found by Most_LF_P_Index comes first; Type and Tag_I are
  ''' not carried over.
  ''' </summary>
  Public Function Order() As Contour
    Order = New Contour With {.Count = Count} : Order.Points = New Point4D(Count) {}
    Dim MIn As Int32 = Me.Most_LF_P_Index
    Array.Copy(Points, MIn, Order.Points, 0, Count - MIn)
    Array.Copy(Points, 0, Order.Points, Count - MIn, MIn)
  End Function
  ''' <summary>
  ''' Subtracts DX and DY and rounds to 8 decimals, so equal geometry shifted by the same offset
  ''' produces bit-equal coordinates; Z and Radius are kept.
  ''' </summary>
  Public Function Rounded_Shift_To(DX As Double, DY As Double) As Contour
    Rounded_Shift_To = New Contour With {.Count = Count} : Rounded_Shift_To.Points = New Point4D(Count) {}
    For I = 0 To Count - 1
      Dim P As Point4D = Points(I)
      P.X = Math.Round(P.X - DX, 8)
      P.Y = Math.Round(P.Y - DY, 8)
      Rounded_Shift_To.Points(I) = P
    Next I
  End Function
  Public Function Shift(Q As Point4D) As Contour
    Shift = Copy()
    Shift.Shift_Me(Q)
  End Function
  Public Sub Shift_Me(Q As Point4D)
    Is_Dirty()
    For I = 0 To Count - 1 : Points(I) += Q : Next I
  End Sub
  Public Sub T_Shift(DX As Double, DY As Double) Implements Interfaces.i_Transformable.T_Shift
    Is_Dirty()
    For I = 0 To Count - 1 : Points(I).X += DX : Points(I).Y += DY : Next I
  End Sub
  Public Sub T_Rotate(RM As Rotation2D) Implements Interfaces.i_Transformable.T_Rotate
    Is_Dirty()
    For I = 0 To Count - 1 : RM.RotateInPlace(Points(I)) : Next I
  End Sub
  Public Sub T_Scale(F As Double, Ref As Point4D) Implements Interfaces.i_Transformable.T_Scale
    Is_Dirty()
    For I = 0 To Count - 1
      Points(I).X = (Points(I).X - Ref.X) * F + Ref.X
      Points(I).Y = (Points(I).Y - Ref.Y) * F + Ref.Y
    Next I
  End Sub
  Public Sub X_Scale(F As Double)
    Is_Dirty()
    For I = 0 To Count - 1 : Points(I).X *= F : Next I
  End Sub
  ''' <summary>
  ''' Unlike Mirror, this in-place form also reverses the point order after mirroring.
  ''' </summary>
  Public Sub T_Mirror(X As Double, Y As Double, Ref As Point4D) Implements Interfaces.i_Transformable.T_Mirror
    Is_Dirty()
    For I = 0 To Count - 1 : _Punkt.Scale_Mirror_Me(Points(I), X, Y, Ref) : Next I
    Umdrehen_Me()
  End Sub
  ''' <summary>
  ''' Mirrors a copy without reversing its point order.
  ''' </summary>
  Public Function Mirror(X As Double, Y As Double, Ref As Point4D) As Contour
    Mirror = Copy()
    For I = 0 To Count - 1 : _Punkt.Scale_Mirror_Me(Mirror.Points(I), X, Y, Ref) : Next I
  End Function
  Public Sub T_Scale_Shift_XYR(F As Double, Q As Point4D)
    Is_Dirty()
    For I = 0 To Count - 1
      Points(I).X = Points(I).X * F + Q.X
      Points(I).Y = Points(I).Y * F + Q.Y
      Points(I).Radius *= F
    Next I
  End Sub
  Public Sub T_Shift_Scale(Q As Point4D, F As Double)
    Is_Dirty()
    For I = 0 To Count - 1
      Points(I).X = (Points(I).X + Q.X) * F
      Points(I).Y = (Points(I).Y + Q.Y) * F
    Next I
  End Sub
  ''' <summary>
  ''' X = (X-Shift)·F and Y = -(Y-Height-Shift)·F, with Radius scaled by F. For F 2, Height 10,
  ''' Shift 1 the point (3,4) becomes (4,14).
  ''' </summary>
  Public Sub T_Carvescale(F As Double, Height As Double, Shift As Double)
    Is_Dirty()
    For I = 0 To Count - 1
      Points(I).X = (Points(I).X - Shift) * F
      Points(I).Y = (Points(I).Y - Height - Shift) * -F
      Points(I).Radius *= F
    Next I
  End Sub
  ''' <summary>
  ''' Both axes are scaled by 1/height of B so the aspect ratio is kept and Y spans a unit range;
  ''' SVG chooses the Y offset and sign through PickDouble.
  ''' </summary>
  Public Sub Normalize_Y(B As BoundingBox, SVG As Boolean)
    Is_Dirty()
    Dim F As Double = 1 / B.Size.Y
    For I = 0 To Count - 1
      Points(I).X = (Points(I).X - B.MinCorner.X) * F
      Points(I).Y = SVG.PickDouble(1, 0) + (((Points(I).Y - B.MinCorner.Y) * F) * (SVG.PickDouble(-1, 1)))
    Next I
  End Sub
  Public Sub Swap_YZ()
    For I = 0 To Count - 1 : Swap(Points(I).Y, Points(I).Z) : Next I
  End Sub
  Public Sub Swap_XZ()
    For I = 0 To Count - 1 : Swap(Points(I).X, Points(I).Z) : Next I
  End Sub
  ''' <summary>
  ''' Temporarily swaps Y and Z on this contour so Simplify works in the X-Z plane, then swaps back
  ''' here and on the result. The order matters: until the second Swap_YZ this contour's own
  ''' coordinates are exchanged.
  ''' </summary>
  Public Function Simplify_XY(Präzision As Double) As Contour
    Swap_YZ()
    Simplify_XY = Simplify(Präzision * 2, False)
    Swap_YZ()
    Simplify_XY.Swap_YZ()
    Simplify_XY.Tag_I = Tag_I
  End Function

  ''' <summary>
  ''' Splits the contour into runs lying below LZ and adds each run of more than three points,
  ''' simplified, to L. Short excursions above LZ stay in the current run, and kept points have
  ''' their Z raised to at least Z.
  ''' </summary>
  Public Sub Extract_Z_Level(LZ As Double, Z As Double, L As List(Of Contour), Präzision As Double, Min_Unterbrechung As Int32)
    Dim ERG As New Contour(Tag_I)
    For I = 0 To Count - 1
      Dim P As Point4D = Points(I)
      ' AndAlso binds tighter than OrElse: a point is kept when it is below LZ, or when the run is
      ' already open and a point below LZ follows within Min_Unterbrechung points.
      If P.Z < LZ OrElse Not Lange_Unterbrechung(LZ, I, Min_Unterbrechung) AndAlso ERG.Count > 0 Then
        P.Z = mathematik.Clamp(P.Z, Z, Double.MaxValue) : ERG.Add(P)
      Else
        If ERG.Count > 3 Then L.Add(ERG.Simplify_XY(Präzision))
        ERG = New Contour(Tag_I)
      End If
    Next I
    If ERG.Count > 3 Then L.Add(ERG.Simplify_XY(Präzision))
  End Sub
  ''' <summary>
  ''' True when none of the next Min_Unterbrechung points, limited to the contour's end, lies below
  ''' LZ. With Min_Unterbrechung 3 a point below LZ at Index+2 makes it False.
  ''' </summary>
  Private Function Lange_Unterbrechung(LZ As Double, Index As Int32, Min_Unterbrechung As Int32) As Boolean
    For I = Index + 1 To mathematik.Min(Count - 1, Index + Min_Unterbrechung)
      If Points(I).Z < LZ Then Return False
    Next I
    Return True
  End Function

  ''' <summary>
  ''' An open contour is returned in the direction whose start is nearer to P. A closed contour is
  ''' rotated to start at its vertex nearest P.
  ''' </summary>
  Public Function STL_Anfahroptimieren(P As Point4D) As Contour
    If Not Is_Closed() Then
      Return If(Me.First.Distance2D(P) <= Last.Distance2D(P), Copy(), Umdrehen)
    End If
    STL_Anfahroptimieren = New Contour(Tag_I)
    Dim I As Int32 = Nearest_P_IDX(P)
    For J = I To Count - 1 : STL_Anfahroptimieren.Add(Points(J)) : Next J
    ' Index 0 is skipped because Is_Closed has just copied the last point onto it, so the rotated
    ' contour does not repeat that vertex.
    For J = 1 To I : STL_Anfahroptimieren.Add(Points(J)) : Next J
  End Function

  ''' <summary>
  ''' Compares squared 2D distances; an empty contour returns index 0.
  ''' </summary>
  Public Function Nearest_P_IDX(Q As Point4D) As Int32
    Dim ERG As Int32, I_L As Double = Double.MaxValue
    For I = 0 To Count - 1 : IntHelpers.SetTrackedLower(ERG, Q.SquaredDistance2D(Points(I)), I_L, I) : Next I
    Return ERG
  End Function
  Public Function Nearest_P(Q As Point4D) As Point4D
    If Count = 0 Then Return Nothing
    Return Points(Nearest_P_IDX(Q))
  End Function
  ''' <summary>
  ''' FWD selects the scan direction over the segments 0..Count-2. HYST is added to every candidate
  ''' distance.
  ''' </summary>
  Public Function Nearest_L_IDX(Q As Point4D, Optional FWD As Boolean = True, Optional HYST As Double = 0) As Int32
    Dim LA As Double = Double.MaxValue, ERG As Int32 = 0
    For I = FWD.PickInt(0, Count - 2) To FWD.PickInt(Count - 2, 0) Step FWD.PickInt(1, -1)
      IntHelpers.SetTrackedLower(ERG, Line(I).SquaredDistance2D(Q) + HYST, LA, I)
    Next I
    Return ERG
  End Function
  Public Function Nearest_Line(Q As Point4D) As Segment2
    Return Line(Nearest_L_IDX(Q))
  End Function
  ''' <summary>
  ''' Projects Q perpendicularly onto the nearest segment. If the foot lies outside that segment
  ''' (tolerance 1e-6), the nearest vertex is returned instead.
  ''' </summary>
  Public Function Nearest_Coordinate(Q As Point4D) As Point4D
    Dim Nearest_L As Segment2 = Nearest_Line(Q), SCHNITT As Point4D = Nearest_L.Geradenschnitt_Alt(Nearest_L.Senkrechte(Q))
    If Not Nearest_L.P_Auf_L_Schnell(SCHNITT, 0.000001) Then SCHNITT = Nearest_P(Q)
    Return SCHNITT
  End Function
  Public Sub Hash(ByRef H As _Hash)
    For I = 0 To Count - 1 : H.H(Points(I)) : Next I
  End Sub
  Public Function Hash_Str() As String
    Dim H As New _Hash : Hash(H)
    Return H.To_Str
  End Function
  ''' <summary>
  ''' Starts with the first point; the recursion appends the end of each accepted piece, and Add_C
  ''' merges the final Last if it coincides with the point already there.
  ''' </summary>
  Public Function Simplify(Max_Abweichung As Double, Optional Kreise As Boolean = True) As Contour
    Dim ERG As New Contour(Tag_I) : ERG.Add(First)
    Seg_Trennen(Me, ERG, Max_Abweichung, Kreise)
    ERG.Add_C(Last)
    Return ERG
  End Function
  ''' <summary>
  ''' Recursive split in the manner of Ramer–Douglas–Peucker: the piece is rotated so its chord lies
  ''' on the X axis, the point with the largest |Y| is found, and the piece is accepted as a
  ''' straight line when that deviation is within Max_Abweichung; otherwise it is split at that
  ''' point.
  ''' </summary>
  Private Sub Seg_Trennen(Segment As Contour, Neu As Contour, Max_Abweichung As Double, Kreise As Boolean)
    Dim C As New Rotation2D(-Segment.First.Winkel(Segment.Last), Segment.First)
    Dim Lokal As New Contour
    For I = 0 To Segment.Count - 1 : Lokal.Add(C.Rotate(Segment.Points(I), False)) : Next I
    Dim Index_Out As Int32 = Lokal.Largest_Y_Index()
    If Math.Abs(Lokal.Points(Index_Out).Y) <= Max_Abweichung Then : Neu.Add_C(Segment.Last) : Return
    ElseIf Kreise AndAlso Segment.Count > 5 AndAlso Math.Abs(Lokal.Mitte.Y) > Max_Abweichung * 10 Then
      Dim M As Point4D = Kreismitte(Lokal.First, Lokal.Mitte, Lokal.Last)
      If M.Radius < 10000 Then
        For I = 1 To Lokal.Count - 2 : If Math.Abs(Lokal.Points(I).Distance2D(M) - M.Radius) > (1.5 * Max_Abweichung) Then GoTo Passt
        Next I
        For I = 1 To Lokal.Count - 1 : If Math.Abs(Center(Lokal.Points(I), Lokal.Points(I - 1)).Distance2D(M) - M.Radius) > (3 * Max_Abweichung) Then GoTo Passt
        Next I
        ' The arc is accepted only with radius below 10000, all points within 1.5× tolerance of
        ' the radius and all chord midpoints within 3×; its points are rotated back into place.
        ' The last argument gives the arc's sense from the signs of the middle's Y and the end's
        ' X.
        For Each P As Point4D In Bogen(Lokal.First, Lokal.Last, M, Math.Sign(Lokal.Mitte.Y) <> Math.Sign(Lokal.Last.X))
          Neu.Add_C(C.Unrotate(P, False))
        Next P
        Return
      End If
    End If
' Reached when the piece is neither straight nor a fitting arc: both halves share the split
' vertex, so it is emitted once by the first half.
Passt:
    Seg_Trennen(Segment.SubRange(0, Index_Out), Neu, Max_Abweichung, Kreise)
    Seg_Trennen(Segment.SubRange(Index_Out, Segment.Count - 1), Neu, Max_Abweichung, Kreise)
  End Sub
  ''' <summary>
  ''' Converts the polyline into a c_Bogenkontur of lines and arcs. A cached result for the same
  ''' points and tolerance is loaded under File_Access_Lock. A full circle becomes three 120° arcs;
  ''' otherwise points are collected greedily until they stop forming a valid arc.
  ''' </summary>
  Public Function Simplify_2_Bogen(Optional Toleranz As Double = 0.01) As c_Bogenkontur
    Dim Hash As New _Hash : Me.Hash(Hash) : Hash.H(Toleranz)
    SyncLock File_Access_Lock
      If File_Exists(Hash.Cachefile) Then Return New c_Bogenkontur(New BinaryFile(Hash.Cachefile, True, False, False, True), True, False)
    End SyncLock
    Dim S As System.DateTime = Now
    Dim ERG As New c_Bogenkontur(First), Vollkreis As Point4D = Is_Vollkreis(Toleranz, 0.1)
    ' Is_Vollkreis signals failure with Radius Double.MinValue. The three arcs step ±120° from the
    ' first point depending on Is_Uhrzeigersinn; this path returns before the cache write.
    If Vollkreis.Radius <> Double.MinValue Then
      For I = 1 To 3 : ERG.Add(Vollkreis.Winkel_Abstand(Vollkreis.Winkel(First) + I * If(Is_Uhrzeigersinn, -120, 120), Vollkreis.Radius), Vollkreis, Is_Uhrzeigersinn) : Next I
      Return ERG
    End If
    Dim LOKAL As New Contour
    For I = 0 To Count - 1
      LOKAL.Add_C(Points(I), 0.001, False)
      ' Add_C with 0.001 and ULP False drops points closer than 0.001 without replacing the last
      ' one. An arc is tested only from four points on.
      If LOKAL.Count > 3 AndAlso Not LOKAL.Bogen_Valid(Toleranz) Then
        ' With just four points nothing usable forms an arc, so a straight line to the second
        ' point is emitted and the first point discarded, leaving three points to continue.
        If LOKAL.Count <= 4 Then
          ERG.Add(LOKAL.Second) : LOKAL.Delete(0)
        Else
          ' Drops the point that broke the arc, emits the arc up to the previous point, and
          ' restarts collection from that endpoint and the current point.
          LOKAL.Count -= 1
          ERG.Add(LOKAL.Last, Kreismitte(LOKAL.First, LOKAL.Mitte, LOKAL.Last), LOKAL.Segment_Uhrzeigersinn)
          LOKAL = New Contour({LOKAL.Last, Points(I)})
        End If
      End If
    Next I
    ' At most three leftover points are emitted as straight lines (skipping the first, already in
    ' ERG); more become a final arc.
    If LOKAL.Count <= 3 Then
      For I = 1 To LOKAL.Count - 1 : ERG.Add(LOKAL.Points(I)) : Next I
    Else
      ERG.Add(LOKAL.Last, Kreismitte(LOKAL.First, LOKAL.Mitte, LOKAL.Last), LOKAL.Segment_Uhrzeigersinn)
    End If
    ' Only results that took more than 0.1 s are written to the disk cache, which is keyed by the
    ' point hash and the tolerance.
    If Sekunden(S) > 0.1 Then
      Write_Cachefile(Hash.Cachefile, Sub(F) ERG.Serialize(F))
    End If
    Return ERG
  End Function
  ''' <summary>
  ''' An arc is valid with radius up to 1000, all points fitting the circle through first, middle
  ''' and last point, and spanning no more than half a circle.
  ''' </summary>
  Private Function Bogen_Valid(Tol As Double) As Boolean
    Dim M As Point4D = Kreismitte(First, Mitte, Last)
    If M.Radius > 1000 Then Return False
    If Not Bogen_Sauber(Tol, M) Then Return False
    Return Not Mehr_als_Halbkreis()
  End Function
  ''' <summary>
  ''' Requires at least ten points, a circle through points at 0, 1/3 and 2/3 of the indices with
  ''' radius in R_Min..1000, and a total length within 0.5 % of the circumference. For radius 10 the
  ''' circumference is about 62.83, so the length must lie within about ±0.31 of it.
  ''' </summary>
  Public Function Is_Vollkreis(Tol As Double, Optional R_Min As Double = 0.1) As Point4D
    If Count < 10 Then Return New Point4D(Double.MinValue)
    Dim M As Point4D = Kreismitte(First, Points(CInt(Count / 3)), Points(CInt(Count / 3 * 2)))
    If Not M.Radius.I_Range(R_Min, 1000) Then Return New Point4D(Double.MinValue)
    Dim dU As Double = 2 * M.Radius * Math.PI
    If Math.Abs((dU - Länge) / dU) > 0.005 Then Return New Point4D(Double.MinValue)
    If Not Bogen_Sauber(Tol, M) Then Return New Point4D(Double.MinValue)
    Dim DL As Double = Länge / (Count - 1)
    ' Rejects contours where any gap, including the wrap from the last point to the first, exceeds
    ' three times the mean spacing.
    For I = 0 To Count - 1 : If PointAt(I).Distance2D(PointAt(I + 1)) > (3 * DL) Then Return New Point4D(Double.MinValue)
    Next I
    Return M
  End Function
  ''' <summary>
  ''' Besides distance checks against radius (1.5·Tol for points, 3·Tol for chord midpoints), all
  ''' turning angles must share one sign and stay within 20°, which rules out S-curves and sharp
  ''' corners.
  ''' </summary>
  Private Function Bogen_Sauber(Tol As Double, M As Point4D) As Boolean
    Dim L_SIGN As Double = 0 : Dim LP As Point4D, P As Point4D = Points(0)
    For I = 1 To Count - 1
      LP = P : P = Points(I)
      If Math.Abs(P.Distance2D(M) - M.Radius) > (1.5 * Tol) Then Return False
      If Math.Abs(Center(P, LP).Distance2D(M) - M.Radius) > (3 * Tol) Then Return False
      If I < Count - 1 Then
        Dim W As Double = P_Linienwinkel(LP, P, Points(I + 1))
        If L_SIGN = 0 Then L_SIGN = Math.Sign(W)
        If L_SIGN <> Math.Sign(W) Then Return False
        If Math.Abs(W) > 20 Then Return False
      End If
    Next I
    Return True
  End Function
  ''' <summary>
  ''' Rotates about First so the chord First→Last lies along the X axis; if the second point then
  ''' lies at a smaller X than the first, the path starts by heading away from Last, which the
  ''' method reports as more than a half circle.
  ''' </summary>
  Private Function Mehr_als_Halbkreis() As Boolean
    Dim M As New Rotation2D(-First.Winkel(Last), First)
    Dim A As Double = M.Rotate(Second, False).X
    Dim B As Double = M.Rotate(First, False).X
    Return A < B
  End Function

  ''' <summary>
  ''' Grid index built lazily by Lima with parameter 10 and discarded by Is_Dirty.
  ''' </summary>
  Private _Lima As _Lima
  Public Function Lima() As _Lima
    If _Lima Is Nothing Then _Lima = New _Lima(Me, 10)
    Return _Lima
  End Function

  ''' <summary>
  ''' Below 100 points a direct segment scan is used; larger contours go through the grid index.
  ''' Either way the threshold is 0.001.
  ''' </summary>
  Public Function Punkt_auf_Kontur(P As Point4D) As Boolean
    If Count < 100 Then Return Abstand(P) < 0.001
    Return Lima.Abstand(P, 0.00099) <= 0.001
  End Function
  ''' <summary>
  ''' An undefined Q is replaced by Nullpunkt. Closed contours are rotated to start at the nearest
  ''' position on them; open ones are only reversed if needed.
  ''' </summary>
  Public Function Anfahroptimierung(Q As Point4D) As Contour
    If Not Q.IsDefined Then Q = Nullpunkt
    If Is_Closed() Then
      Dim STEP_POS As Double = P_Pos_Proz(Nearest_Coordinate(Q))
      Return Segment_Von_Bis(STEP_POS, STEP_POS)
    Else
      Return Anfahrdrehung(Q)
    End If
  End Function
  Public Function Anfahrdrehung(Q As Point4D) As Contour
    Return If(First.SquaredDistance2D(Q) < Last.SquaredDistance2D(Q), Copy, Umdrehen)
  End Function

  ''' <summary>
  ''' Needs more than three points, ends no farther apart than Toleranz, and a length over
  ''' 3·Toleranz. On success point 0 is overwritten with the last point so the ends coincide
  ''' exactly; a 10×10 rectangle from Create_Rect passes.
  ''' </summary>
  Public Function Is_Closed(Optional Toleranz As Double = 0.01) As Boolean
    If Count <= 3 OrElse First.Distance2D(Last) > Toleranz OrElse Länge() <= 3 * Toleranz Then Return False
    Points(0) = Last
    Return True
  End Function
  ''' <summary>
  ''' Each end of the given contours that lies within Toleranz of a vertex of this contour marks a
  ''' cut index; the sorted cuts split this contour into simplified pieces. With cuts 2, 7 and 12 on
  ''' 20 points the pieces are 2–7, 7–12 and 12 wrapping to 2.
  ''' </summary>
  Public Function Get_Boundary_Segments(Konturen As List(Of Contour), Toleranz As Double) As List(Of Contour)
    Dim ERG As New List(Of Contour), SEG As New List(Of Int32)
    For Each K As Contour In Konturen
      Dim IDX As Int32 = Nearest_P_IDX(K.First)
      If Points(IDX).Distance2D(K.First) < Toleranz Then SEG.Add(IDX)
      IDX = Nearest_P_IDX(K.Last)
      If Points(IDX).Distance2D(K.Last) < Toleranz Then SEG.Add(IDX)
    Next K
    If SEG.Count <= 1 Then Return ERG
    SEG.Sort()
    For I = 0 To SEG.Count - 2 : ERG.Add(SubRange(SEG(I), SEG(I + 1)).Simplify(Toleranz)) : Next I
    ' The final piece wraps from the highest cut index back to the lowest through SubRange's B < A
    ' branch.
    ERG.Add(SubRange(SEG(SEG.Count - 1), SEG(0)).Simplify(Toleranz))
    Return ERG
  End Function

  ''' <summary>
  ''' Each segment is drawn with a pen as wide as its start point's Radius times the screen zoom Z,
  ''' only when the start point is on screen.
  ''' </summary>
  Public Sub Halftonerpaint(G As Graphics)
    Dim S As Pen = Rounded_Pen(Color.Black, 1)
    For I = 0 To Count - 2
      If On_SCR(Points(I)) Then
        S.Width = CSng(Points(I).Radius * modul_paint.Screen.Z)
        Draw_L(G, Points(I), Points(I + 1), S, False)
      End If
    Next I
  End Sub
  ''' <summary>
  ''' Exact XY match with zero tolerance; returns False when no point matches.
  ''' </summary>
  Public Function Incl_P(Q As Point4D) As Boolean
    For I = 0 To Count - 1 : If XY_Gleich(Points(I), Q, 0) Then Return True
    Next I
  End Function
  ''' <summary>
  ''' Treats the contour as straight when every inner point lies within 0.01 (squared 0.0001) of the
  ''' chord First–Last.
  ''' </summary>
  Public Function Is_Gerade() As Boolean
    If Count < 2 Then Return True
    Dim G As New Segment2(First, Last)
    For I = 1 To Count - 2 : If G.SquaredDistance2D(Points(I)) > 0.0001 Then Return False
    Next I
    Return True
  End Function
  ''' <summary>
  ''' Ray casting with a vertical ray upward from Q, after a quick bounding-box rejection. The loop
  ''' includes Line(Count-1), the closing segment, so open contours are treated as closed. Vertical
  ''' segments and those entirely left or right of X are skipped.
  ''' </summary>
  Public Function Is_Inside(Q As Point4D) As Boolean
    If Not Bereich.Inside(Q, 0) Then Return False
    Dim IN_KONTUR As Boolean = False
    Dim X As Double = Q.X, Y As Double = Q.Y
    For I = 0 To Count - 1
      Dim L As Segment2 = Line(I), L1X As Double = L.StartPoint.X, L2X As Double = L.EndPoint.X
      If L1X < X AndAlso L2X < X Then Continue For
      If L1X > X AndAlso L2X > X Then Continue For
      If L1X = L2X Then Continue For
      ' A vertex exactly at X counts only for the segment whose other end lies to the right, so a
      ' ray through a vertex is counted once, not twice.
      If L1X = X AndAlso L2X < X Then Continue For
      If L2X = X AndAlso L1X < X Then Continue For
      Dim P As Point4D = L.Geradenschnitt(New Segment2(Q, New Point4D(X, Y + 1000000.0, 0, 0)))
      If P.IsDefined AndAlso P.Y > Q.Y Then IN_KONTUR = Not IN_KONTUR
    Next I
    Return IN_KONTUR
  End Function
  Public Function Is_Inside(L As Segment2) As Boolean
    Return Is_Inside(L.StartPoint) AndAlso Is_Inside(L.EndPoint)
  End Function
  ''' <summary>
  ''' Compares absolute Y values, as Seg_Trennen needs after rotating the chord onto the X axis.
  ''' </summary>
  Public Function Largest_Y_Index() As Int32
    Dim ERG As Int32, LY As Double = -1
    For I = 0 To Count - 1 : IntHelpers.SetTrackedHigher(ERG, Math.Abs(Points(I).Y), LY, I) : Next I
    Return ERG
  End Function
  Public Function Longest_Line() As Segment2
    Dim FU As New Segment2, LL As Double = Double.MinValue
    For Each L As Segment2 In Lines() : _Linie.SIH(FU, L.SquaredLength2D, LL, L) : Next L
    Return FU
  End Function
  Public Function P_Max() As Point4D
    P_Max = New Point4D(Double.MinValue)
    For I = 0 To Count - 1
      Double_Extensions.SetHigher(P_Max.X, Points(I).X) : Double_Extensions.SetHigher(P_Max.Y, Points(I).Y) : Double_Extensions.SetHigher(P_Max.Z, Points(I).Z) : Double_Extensions.SetHigher(P_Max.Radius, Points(I).Radius)
    Next I
  End Function
  ''' <summary>
  ''' Uses SetLowerIfDefined, unlike P_Max, so values that helper treats as undefined do not lower
  ''' the minimum.
  ''' </summary>
  Public Function P_Min() As Point4D
    P_Min = New Point4D(Double.MaxValue)
    For I = 0 To Count - 1
      Double_Extensions.SetLowerIfDefined(P_Min.X, Points(I).X) : Double_Extensions.SetLowerIfDefined(P_Min.Y, Points(I).Y) : Double_Extensions.SetLowerIfDefined(P_Min.Z, Points(I).Z) : Double_Extensions.SetLowerIfDefined(P_Min.Radius, Points(I).Radius)
    Next I
  End Function
  Private _Länge As Double = Double.MinValue
  ''' <summary>
  ''' Total length as the sum of 3D distances between consecutive points; a closing segment is not
  ''' included.
  ''' </summary>
  Public Function Länge() As Double
    Return Länge(Count - 1)
  End Function
  Private Function Länge_Static() As Double
    If _Länge = Double.MinValue Then _Länge = Länge()
    Return _Länge
  End Function
  ''' <summary>
  ''' Length of the first IDX segments, which is the arc-length position of point IDX.
  ''' </summary>
  Private Function Länge(IDX As Int32) As Double
    Länge = 0
    For I = 0 To IDX - 1 : Länge += Points(I).Distance3D(Points(I + 1)) : Next I
  End Function
  Public Function AngleAt(I As Int32) As Double
    Return P_Linienwinkel(PointAt(I - 1), PointAt(I), PointAt(I + 1))
  End Function
  ''' <summary>
  ''' Builds a grid index over K with cells sized from 1.1·Abstand and reports whether any point of
  ''' this contour lies within Abstand of K.
  ''' </summary>
  Public Function Nachbar(K As Contour, Abstand As Double) As Boolean
    Dim L As New _Lima : L.Add(K, False) : L.Init(Abstand * 1.1, -1)
    For I = 0 To Count - 1 : If L.Abstand(Points(I), 0) <= Abstand Then Return True
    Next I
  End Function

  ''' <summary>
  ''' Segments shorter than 2 pixels (squared 4) are not drawn; LP then stays put, so the next drawn
  ''' segment starts at the last drawn point and no gaps appear. A single point is drawn as a small
  ''' circle.
  ''' </summary>
  Public Sub Paint(G As Graphics, S As Pen, Optional Close As Boolean = False)
    Dim LP As PointF = P2SS(Points(0))
    For I = 1 To Count - 1
      Dim P As PointF = P2SS(Points(I))
      If Sonstige.SquaredDistance(LP, P) > 4 Then G.DrawLine(S, LP, P) : LP = P
    Next I
    If Count = 1 Then Draw_K(G, First, 2, S)
    If Close Then Draw_L(G, Last, First, S, False)
  End Sub
  ''' <summary>
  ''' Each index label gets a random offset of up to 20, which separates labels of coincident
  ''' points.
  ''' </summary>
  Public Sub Paint_Numbers(G As Graphics, Optional B As Brush = Nothing)
    For I = 0 To Count - 1 : Draw_S(G, Points(I), CStr(I), ControlFactory.Font_Def, B, Rnd() * 20, False) : Next I
  End Sub
  ''' <summary>
  ''' Labels inner vertices whose turning angle, rounded to 0.1, is at least Min_A in magnitude.
  ''' </summary>
  Public Sub Paint_Angles(G As Graphics, Min_A As Double)
    For I = 1 To Count - 2
      Dim A As Double = Runden(P_Linienwinkel(Points(I - 1), Points(I), Points(I + 1)), 1)
      If mathematik.Abs(A) < Min_A Then Continue For
      Draw_S(G, Points(I), CStr(A), ControlFactory.Font_Def, Brushes.Black, 5, False)
    Next I
  End Sub
  Public Function Pixelliste() As List(Of PointLineHelpers.IntPoint)
    Pixelliste = New List(Of PointLineHelpers.IntPoint)
    For I = 0 To Count - 1 : Pixelliste.Add(New PointLineHelpers.IntPoint(Points(I))) : Next I
  End Function

  ''' <summary>
  ''' Compares P's distance to points one unit either side of the end of the nearest segment, at
  ''' +90° and -90° from its direction.
  ''' </summary>
  Public Function Punkt_Links(P As Point4D) As Boolean
    Dim N_L As Segment2 = Nearest_Line(P)
    Return P.Distance2D(N_L.EndPoint.Winkel_Abstand(N_L.Winkel + 90, 1)) < P.Distance2D(N_L.EndPoint.Winkel_Abstand(N_L.Winkel - 90, 1))
  End Function
  ''' <summary>
  ''' Arc-length position of Q: length to the start of the nearest segment plus the segment length
  ''' split in the ratio of Q's distances to both ends. Segment start at 10, length 4, A 1 and B 3
  ''' give 11.
  ''' </summary>
  Public Function P_Pos(Q As Point4D, Optional FWD As Boolean = True, Optional HYST As Double = 0) As Double
    Dim I As Int32 = Nearest_L_IDX(Q, FWD, HYST), L As Double = Points(I).Distance3D(Points(I + 1)), A As Double = Points(I).Distance3D(Q), B As Double = Points(I + 1).Distance3D(Q)
    If A + B = 0 Then Return Länge(I)
    Return Länge(I) + L * A / (A + B)
  End Function
  Public Function P_Pos_Proz(Q As Point4D, Optional FWD As Boolean = True, Optional HYST As Double = 0) As Double
    Return P_Pos(Q, FWD, HYST) / Länge()
  End Function

  ''' <summary>
  ''' Overwrites Z of this contour's points from the tool's radius via T_R2Z, then returns a copy
  ''' with extra points wherever a segment crosses Z_Max.
  ''' </summary>
  Public Function AssignZFromTool(T As String, Z_Max As Double) As Contour
    For I = 0 To Count - 1 : Points(I).Z = T_R2Z(T, Points(I).Radius, True, False, True) : Next I
    AssignZFromTool = New Contour(First)
    For I = 1 To Count - 1
      Dim PA As Point4D = Points(I), PE As Point4D = Points(I - 1)
      ' The fraction is measured from PE. With PE.Z 0, PA.Z 4 and Z_Max 1 the crossing lies 0.25
      ' along the segment.
      If PA.Z > Z_Max AndAlso PE.Z < Z_Max Then AssignZFromTool.Add(New Segment2(PE, PA).Interp_3D((Z_Max - PE.Z) / (PA.Z - PE.Z)))
      If PA.Z < Z_Max AndAlso PE.Z > Z_Max Then AssignZFromTool.Add(New Segment2(PE, PA).Interp_3D((PE.Z - Z_Max) / (PE.Z - PA.Z)))
      AssignZFromTool.Add(PA)
    Next I
    ' After the crossings are inserted all Z values are capped at Z_Max, so the parts above become
    ' flat at that level.
    For I = 0 To AssignZFromTool.Count - 1 : mathematik.LowerToAtMost(AssignZFromTool.Points(I).Z, Z_Max) : Next I
  End Function
  ''' <summary>
  ''' Returns the first crossing with L in point order; X = Double.MaxValue in the result means no
  ''' crossing, matching Linienschnitt_Alt.
  ''' </summary>
  Public Function Schnittpunkt(L As Segment2) As Point4D
    For I = 0 To Count - 2
      Dim S As Point4D = L.Linienschnitt_Alt(Line(I), False)
      If S.X <> Double.MaxValue Then Return S
    Next I
    Return New Point4D(Double.MaxValue)
  End Function
  ''' <summary>
  ''' Sorts the segments of both contours into two 20-cell grids over their common bounding box and
  ''' tests only pairs sharing a cell.
  ''' </summary>
  Public Function Schnittpunkte(K As Contour) As List(Of Point4D)
    Schnittpunkte = New List(Of Point4D)
    Dim MI As New BoundingBox({Me, K}), H As New _Lima(MI, 20), T As New _Lima(MI, 20)
    For Each _L As Segment2 In Lines() : H.Einsortieren(_L) : Next _L
    For Each _L As Segment2 In K.Lines() : T.Einsortieren(_L) : Next _L
    For Y As Integer = 0 To H.Size - 1
      For X = 0 To H.Size - 1
        For I = 0 To H.Matrix(X, Y).Count - 1
          For J = 0 To T.Matrix(X, Y).Count - 1
            Dim S As Point4D = H.Lines(H.Matrix(X, Y)(I)).Linienschnitt_Alt(T.Lines(T.Matrix(X, Y)(J)), False)
            If S.X <> Double.MaxValue Then Schnittpunkte.Add(S)
          Next J
        Next I
      Next X
    Next Y
  End Function

  ''' <summary>
  ''' Finds the closest pair of segments using 200-cell grids; returns this contour's segment then
  ''' K's, and both are Nothing when nothing was compared.
  ''' </summary>
  Public Function Nearest_Lines(K As Contour) As List(Of Segment2)
    Nearest_Lines = New List(Of Segment2)
    Dim N_L As Segment2 = Nothing, N_K As Segment2 = Nothing, LD As Double = Double.MaxValue, CNT As Int32 = 0
    Dim MI As New BoundingBox({Me, K}), H As New _Lima(MI, 200), T As New _Lima(MI, 200)
    For Each _L As Segment2 In Lines() : H.Einsortieren(_L) : Next _L
    For Each _L As Segment2 In K.Lines() : T.Einsortieren(_L) : Next _L
    For Y As Integer = 0 To H.Size - 1
      For X = 0 To H.Size - 1
        If H.Matrix(X, Y).Count <= 0 OrElse T.Matrix(X, Y).Count <= 0 Then Continue For
        For I = 0 To H.Matrix(X, Y).Count - 1
          Dim L_H As Segment2 = H.Lines(H.Matrix(X, Y)(I))
          For J = 0 To T.Matrix(X, Y).Count - 1
            Dim L_T As Segment2 = T.Lines(T.Matrix(X, Y)(J))
            If mathematik.SetIfLower(L_H.SA2D(L_T), LD) Then N_L = L_H : N_K = L_T
            CNT += 1
          Next J
        Next I
      Next X
    Next Y
    ' When no cell holds segments of both contours, the smallest squared distance between occupied
    ' cells of each grid, in cell units, is found first and only cell pairs at exactly that
    ' distance are compared.
    If CNT = 0 Then
      Dim VLD As Double = Double.MaxValue
      For Y As Integer = 0 To H.Size - 1 : For X = 0 To H.Size - 1
          If H.Matrix(X, Y).Count <= 0 Then Continue For
          For YY = 0 To H.Size - 1 : For XX = 0 To H.Size - 1
              If T.Matrix(XX, YY).Count <= 0 Then Continue For
              Double_Extensions.SetLowerIfDefined(VLD, New Point4D(X, Y, 0, 0).SquaredDistance2D(New Point4D(XX, YY, 0, 0)))
            Next XX : Next YY
        Next X : Next Y
      For Y As Integer = 0 To H.Size - 1 : For X = 0 To H.Size - 1
          If H.Matrix(X, Y).Count <= 0 Then Continue For
          For YY = 0 To H.Size - 1 : For XX = 0 To H.Size - 1
              If T.Matrix(XX, YY).Count <= 0 Then Continue For
              If New Point4D(X, Y, 0, 0).SquaredDistance2D(New Point4D(XX, YY, 0, 0)) <> VLD Then Continue For
              For I = 0 To H.Matrix(X, Y).Count - 1
                Dim L_H As Segment2 = H.Lines(H.Matrix(X, Y)(I))
                For J = 0 To T.Matrix(XX, YY).Count - 1
                  Dim L_T As Segment2 = T.Lines(T.Matrix(XX, YY)(J))
                  If mathematik.SetIfLower(L_H.SA2D(L_T), LD) Then N_L = L_H : N_K = L_T
                  CNT += 1
                Next J
              Next I
            Next XX : Next YY
        Next X : Next Y
    End If
    Nearest_Lines.Add(N_L)
    Nearest_Lines.Add(N_K)
  End Function
  ''' <summary>
  ''' For each crossing, joins this contour up to the crossing point with K walked backwards from
  ''' the crossed segment to its start. Later crossings overwrite earlier results, so the last one
  ''' found in loop order wins; without any crossing the result is empty.
  ''' </summary>
  Public Function Schnittpunkt(K As Contour) As Contour
    Schnittpunkt = New Contour
    For I = 0 To Count - 2
      For J = 0 To K.Count - 2
        Dim S As Point4D = Line(I).Linienschnitt_Alt(K.Line(J), False)
        If S.X <> Double.MaxValue Then
          Schnittpunkt = Copy()
          Schnittpunkt.Count = I + 2
          Schnittpunkt.Points(I + 1) = S
          For L = J To 0 Step -1 : Schnittpunkt.Add(K.Points(L)) : Next L
        End If
      Next J
    Next I
  End Function
  ''' <summary>
  ''' Like Schnittpunkt(K) but triggered by a point of K within 0.005 of a segment: keeps points
  ''' 0..I, then K from that point back to its start.
  ''' </summary>
  Public Function NearPoint(K As Contour) As Contour
    NearPoint = New Contour
    For I = 0 To Count - 2
      For J = 0 To K.Count - 1
        If Line(I).Distance2D(K.Points(J)) < 0.005 Then
          NearPoint = Copy()
          NearPoint.Count = I + 1
          For L = J To 0 Step -1 : NearPoint.Add(K.Points(L)) : Next L
        End If
      Next J
    Next I
  End Function
  ''' <summary>
  ''' X values where the horizontal line at Y crosses segments, in segment order.
  ''' </summary>
  Public Function Schnittpunktliste(Y As Double) As List(Of Double)
Erneut:
    Schnittpunktliste = New List(Of Double)
    Dim PA As Point4D = Points(0), PE As Point4D = PA
    For I = 0 To Count - 2
      PA = PE : PE = Points(I + 1)
      ' A vertex exactly on Y would be counted by both adjacent segments, so Y is nudged by 1e-6
      ' and the scan restarts from the beginning.
      If PA.Y = Y OrElse PE.Y = Y Then Y += 0.000001 : GoTo Erneut
      If (PA.Y >= Y AndAlso PE.Y <= Y) OrElse (PA.Y <= Y AndAlso PE.Y >= Y) Then
        Schnittpunktliste.Add(PA.X + (Y - PA.Y) / (PE.Y - PA.Y) * (PE.X - PA.X))
      End If
    Next I
  End Function

  Public Function To_Polygon() As PointF()
    Dim ERG As PointF() = New PointF(Count - 1) {}
    For I = 0 To Count - 1 : ERG(I) = New PointF(CSng(Points(I).X), CSng(Points(I).Y)) : Next I
    Return ERG
  End Function
  Public Function To_Scr_Polygon() As PointF()
    Dim ERG As PointF() = New PointF(Count - 1) {}
    For I = 0 To Count - 1 : ERG(I) = P2SS(Points(I)) : Next I
    Return ERG
  End Function
  Public Function To_STL_Polygon(BMP As StlBitmap) As Contour
    To_STL_Polygon = New Contour()
    For I = 0 To Count - 1 : To_STL_Polygon.Add(BMP.P2B(Points(I))) : Next I
  End Function
  ''' <summary>
  ''' Sums turning angles at every vertex, using wrapped neighbours; when First and Last coincide
  ''' the first vertex is skipped so the shared corner is counted once. A non-negative sum counts as
  ''' clockwise.
  ''' </summary>
  Public Function Is_Uhrzeigersinn() As Boolean
    Dim WINKELSUMME As Double = 0
    For I = If(XYZ_Gleich(First, Last, 0), 1, 0) To Count - 1 : WINKELSUMME += P_Linienwinkel(PointAt(I - 1), PointAt(I), PointAt(I + 1)) : Next I
    Return WINKELSUMME >= 0
  End Function
  ''' <summary>
  ''' The segment's sense is the side of the chord First→Last on which Mitte lies after rotating the
  ''' chord onto the X axis.
  ''' </summary>
  Public Function Segment_Uhrzeigersinn() As Boolean
    Dim R As New Rotation2D(-First.Winkel(Last), First)
    Return R.Rotate(Mitte, False).Y >= 0
  End Function
  Public Function Umdrehen() As Contour
    Umdrehen = Copy()
    Umdrehen.Umdrehen_Me()
  End Function
  ''' <summary>
  ''' Reverses only the live points; spare capacity is untouched.
  ''' </summary>
  Public Sub Umdrehen_Me()
    Array.Reverse(Points, 0, Count)
  End Sub

  Public Function Kollision(L As Segment2) As Boolean
    For I = 0 To Count - 2 : If L.Linienschnitt_Alt(Line(I), False).X <> Double.MaxValue Then Return True
    Next I
  End Function

  ''' <summary>
  ''' Angles are computed for all inner vertices before anything is deleted, so every decision uses
  ''' the original geometry. A vertex is removed when both it and its predecessor turn by more than
  ''' 178°.
  ''' </summary>
  Public Sub Kill_Rückfahrwege()
    Dim LW(Count - 1) As Double
    For I = 1 To Count - 2 : LW(I) = P_Linienwinkel(Points(I - 1), Points(I), Points(I + 1))
    Next I
    For I = Count - 2 To 2 Step -1 : If Math.Abs(LW(I)) > 178 AndAlso Math.Abs(LW(I - 1)) > 178 Then Delete(I)
    Next I
  End Sub
  ''' <summary>
  ''' Compacts runs of exactly equal consecutive points in place: Z is the write index and Count
  ''' becomes Z+1.
  ''' </summary>
  Public Sub Kill_Doubles()
    Dim Z As Int32 = 0
    For I = 1 To Count - 1
      If Points(Z) <> Points(I) Then Z += 1 : Points(Z) = Points(I)
    Next I
    If Count > 0 Then Count = Z + 1
  End Sub

  Private _Bereich As BoundingBox
  ''' <summary>
  ''' Bounding box built lazily and discarded by Is_Dirty.
  ''' </summary>
  Public Function Bereich() As BoundingBox
    If _Bereich Is Nothing Then _Bereich = New BoundingBox(Me, True)
    Return _Bereich
  End Function

  Public Function Inv_Z() As Contour
    Inv_Z = New Contour
    For I = 0 To Count - 1 : Inv_Z.Add(New Point4D(Points(I), Points(I).Z * -1, 0)) : Next I
  End Function
  Public Sub Set_R(R As Double)
    For I = 0 To Count - 1 : Points(I).Radius = R : Next I
  End Sub
  Public Sub Print()
    For I = 0 To Count - 1
      DebugPrint(CStr(I), Format(Points(I).X, "X000.00"), Format(Points(I).Y, "Y000.00"), Format(Points(I).Z, "Z000.00"), Format(Points(I).Radius, "R000.00"), Format(PointAt(I).Distance2D(PointAt(I - 1)), "L000.000"), "", "", "", "", "", "")
    Next I
  End Sub
  ''' <summary>
  ''' Splits the contour into chunks, rasterises each with Carve_2_Polygon and collects the traced
  ''' outlines; results are cached on disk under the same rules as Simplify_2_Bogen.
  ''' </summary>
  Public Function Carve_Paint_Convert(Optional Resolution As Int32 = -1) As List(Of Contour)
    Dim ERG As New List(Of Contour)
    If Count <= 0 Then Return ERG
    Resize()

    Dim S As System.DateTime = Now : Dim Hash As New _Hash : Me.Hash(Hash) : Hash.H(Resolution)
    SyncLock File_Access_Lock
      If File_Exists(Hash.Cachefile) Then
        Dim F As New BinaryFile(Hash.Cachefile, True, False, False, True) : F.IOContours(ERG) : F.Close() : Return ERG
      End If
    End SyncLock

    Dim TODO As New Stack(Of Contour)
    ' Example: length 1000 gives Limit 4, and 101 points give SIZE CInt(26.25) = 26, so chunks
    ' start at 0, 26, 52 and 78, each sharing its end point with the next.
    Dim Limit As Int32 = CInt(mathematik.Max(Länge() / 250, 1))
    Dim SIZE As Int32 = CInt(Count / Limit + 1)
    Dim I As Int32 = 0
    Do While I < Count - 1 : TODO.Push(SubRange(I, mathematik.Min(I + SIZE, Count - 1))) : I += SIZE : Loop
    Do While TODO.Count > 0
      Dim K As Contour = TODO.Pop, _K_Res As Contour = Carve_2_Polygon(K, Resolution)
      If Not _K_Res Is Nothing Then : ERG.Add(_K_Res)
      Else
        ' A chunk whose trace gives no single outline is halved and both halves go back on the
        ' stack.
        Dim Half As Int32 = CInt(K.Count / 2)
        TODO.Push(K.SubRange(0, Half)) : TODO.Push(K.SubRange(Half, K.Count - 1))
      End If
      ' Gives up with an empty list once more than 100 chunks are pending, which bounds the work
      ' when tracing keeps failing.
      If TODO.Count > 100 Then Return (New List(Of Contour))
    Loop

    If Sekunden(S) > 0.1 Then
      Write_Cachefile(Hash.Cachefile, Sub(F) F.IOContours(ERG))
    End If
    Return (ERG)
  End Function
  ''' <summary>
  ''' Resolution -1 chooses the raster density from the largest point Radius: 20 by default, 40
  ''' below 50, 80 below 5, 160 below 1 and 200 below 0.5. A chunk with PMax 3 uses 80.
  ''' </summary>
  Private Function Carve_2_Polygon(K As Contour, Resolution As Int32) As Contour
    If K.Count = 0 Then Return Nothing
    Dim MI As New BoundingBox(K, False), PMax As Double = K.P_Max.Radius
    If Resolution = -1 Then
      Resolution = 20 : If PMax < 50 Then Resolution = 40
      If PMax < 5 Then Resolution = 80
      If PMax < 1 Then Resolution = 160
      If PMax < 0.5 Then Resolution = 200
    End If
    Dim BMP As New BitRaster(MI, Resolution, 1)
    BMP.Draw_Carve(K, -1 / Resolution)
    Dim KL As List(Of Contour) = BMP.Trace(True, True)
    ' Only a trace producing exactly one outline is accepted; otherwise Nothing makes the caller
    ' split the chunk.
    If KL.Count = 1 Then Return KL(0) Else Return Nothing
  End Function
  ''' <summary>
  ''' With A_Min given, points farther than A_Min outside the bounding box skip the scan. The scan
  ''' keeps squared distances, so the no-result value comes back as √Double.MaxValue, about
  ''' 1.34e154, not Double.MaxValue; a single point has no segments and gives the same value.
  ''' </summary>
  Public Function Abstand(P As Point4D, Optional A_Min As Double = Double.MaxValue) As Double
    If Count = 0 Then Return Double.MaxValue
    Abstand = Double.MaxValue
    If A_Min = Double.MaxValue OrElse Bereich.Inside(P, A_Min) Then
      For I = 0 To Count - 2 : mathematik.SetIfLower(Line(I).SquaredDistance2D(P), Abstand) : Next I
    End If
    Return Math.Sqrt(Abstand)
  End Function
  Public Sub ExportDxf()
    Dim LA As Int32 = DXF.Add_Layer("Offsets", "Calleza", 0)
    For Each L As Segment2 In Lines() : DXF.Add_Line(L, LA, True, -1) : Next L
  End Sub
  Public Function Krümmung(I As Int32) As Double
    Return New Segment2(Points(I - 1), Points(I + 1)).Distance2D(Points(I))
  End Function
  Public Function Krümmung_Mitte() As Double
    Return New Segment2(First, Last).Distance2D(Mitte)
  End Function
  ''' <summary>
  ''' Largest such distance over all inner points, returning early once it exceeds Min.
  ''' </summary>
  Public Function Krümmung_Lokal(Optional Min As Double = Double.MaxValue) As Double
    Krümmung_Lokal = Double.MinValue
    For I = 1 To Count - 2 : Double_Extensions.SetHigher(Krümmung_Lokal, Krümmung(I)) : If Krümmung_Lokal > Min Then Return Krümmung_Lokal
    Next I
  End Function
  ''' <summary>
  ''' Marks places where many segments crowd together: for each segment a perpendicular through its
  ''' midpoint, reaching Range to both sides, is tested against nearby segments from a grid index.
  ''' Three or more distinct crossings record the midpoint in DRW_Errors, unless an entry already
  ''' lies within 1.
  ''' </summary>
  Public Sub Check_Knots(Range As Double)
    DRW_Errors.Clear()
    Dim Lima As New _Lima(Me, 25)
    For L = 0 To Count - 3
      Dim C As Int32 = 0
      Dim LN As Segment2 = Line(L).Senkrechte(Line(L).Mitte)
      LN = New Segment2(LN.StartPoint.Interp_Pos(LN.EndPoint, -Range), LN.StartPoint.Interp_Pos(LN.EndPoint, Range))
      Dim CUT_LN As New List(Of Segment2)
      For Each L1 As Segment2 In Lima.Get_Umfeld(LN.Mitte, Range)
        If LN.Schneidet_Innen(L1) AndAlso Not CUT_LN.Contains(L1) Then
          CUT_LN.Add(L1) : C += 1
        End If
      Next L1
      If C >= 3 Then
        Dim MIN_A As Double = Double.MaxValue
        For Each _P As Point4D In DRW_Errors : Double_Extensions.SetLowerIfDefined(MIN_A, _P.Distance2D(LN.Mitte)) : Next _P
        If MIN_A > 1 Then DRW_Errors.Add(LN.Mitte)
      End If
    Next L
  End Sub
End Class
End Namespace
