' Computes a carving toolpath along a contour. Each output point is the centre of the largest
' circle, capped at a working radius, that touches the contour on its left side without crossing
' walls or nearby drawing lines, and the point's Radius holds that circle's radius. Carve first
' samples the contour with CP against the line list PL to size the working radius R. It then fills
' the grid M and samples again with CC to build the path, which it filters and thins. CP and CC
' share Max_R, which solves the touching circle for one segment in a rotated frame, and each keeps
' its own cache of nearby lines, while PR carries per-point results from one call to the next.
Namespace Calleza
Public Class c_Carve
    ''' <summary>
    ''' Working radius: half of Breite, possibly reduced in Carve; CC caps every circle at it.
    ''' </summary>
    Private R As Double
    ''' <summary>
    ''' Grid of wall and drawing lines that CC scans by cell; Carve fills it and calls Init before
    ''' CC runs.
    ''' </summary>
    Private M As New _Lima
    ''' <summary>
    ''' Lines CP checks: the walls (or the contour itself) plus drawing lines when Inc_Drw.
    ''' </summary>
    Private PL As New List(Of Segment2)

    ''' <summary>
    ''' Cache of the last full CP scan: its centre, the neighbourhood radius around it and the PL
    ''' lines within it.
    ''' </summary>
    Private CP_P As Point4D
    Private CP_R As Double = -1
    Private CP_L As New List(Of Segment2)
    ''' <summary>
    ''' The same cache for CC, filled from M instead of PL.
    ''' </summary>
    Private CC_P As Point4D
    Private CC_R As Double = -1
    Private CC_L As New List(Of Segment2)

    Public Function Carve(ByVal K As Contour, ByVal Breite As Double, ByVal STP As Double, ByVal Walls As List(Of Contour), ByVal Inc_Drw As Boolean, ByRef PR As Contour) As Contour
        ' Cancellation returns an empty contour, here and inside each loop below.
        If Flag_ESC Then Return New Contour

        Dim O As New Contour

        ' This runs on the caller's K, before the copy made below.
        K.Set_R(0)              'Löschen von Radien und Tags

        ' Caps the sampling step at 0.075, so each contour line gets at least one point per 0.075
        ' of length.
        STP = Min(STP, 0.075)

        Dim Closed As Boolean = K.Is_Closed(0.01)

        ' Counter-clockwise contours are inside contours, and CC's circles lie left of the travel
        ' direction, which is their interior.
        Dim Inside As Boolean = Not K.Is_Uhrzeigersinn()

        R = Breite / 2

        If Closed AndAlso Inside Then
            Dim VK As Point4D = K.Is_Vollkreis(0.025, 0.1)                   'Verhindern von Fehlern bei kleinen Vollkreisen in nicht geschlossener Aussenkontur
            ' Is_Vollkreis reports a full circle through a Radius other than Double.MinValue.
            If VK.Radius <> Double.MinValue Then
                Dim All_Walls As Boolean = True
                If Walls IsNot Nothing Then
                    For Each KM In Walls
                        ' Any wall nearer to the centre than about the circle radius rules out the
                        ' shortcut.
                        If VK.Radius > _Punkt.Distance2D(VK, KM.Nearest_P(VK)) * 1.01 Then All_Walls = False
                    Next
                End If
                ' The shortcut also needs the nearest drawing point to be at least about the
                ' radius away from the centre.
                If All_Walls AndAlso VK.Radius < _Punkt.Distance2D(VK, DXF.Matrix.Nearest_Point(VK, False)) * 1.01 Then
                    ' A circle no wider than the tool plus 0.02 is cut by a line from one side
                    ' through the centre to the other.
                    If VK.Radius <= R + 0.02 Then
                        O.Add({New Point4D(VK.X - VK.Radius, VK.Y, 0, 0), VK, New Point4D(VK.X + VK.Radius, VK.Y, 0, 0)})
                    Else
                        O.Tag_I = 1
                        ' Otherwise the tool runs a full circle of radius VK.Radius - R with every
                        ' point at radius R; e.g. circle radius 3 and Breite 4 give an arc of
                        ' radius 1.
                        Dim Z As Double = VK.Radius - R
                        O.Add(Bogen(0, 360, VK, Z, Z, True, 0, 0, 5))
                        O.Set_R(R)
                    End If
                    Return O
                End If
            End If
        End If

        K = K.Copy(False, False)

        ' Appending the second point makes the start vertex a bend between the last and first
        ' lines, so its corner is handled like any other.
        If Closed Then K.Add(K.Second())
        If PR Is Nothing Then PR = New Contour

        ' Above this KO_R counts as unbounded, both for sizing R and for the final tag.
        Dim wall_max As Double = 100
        If Walls IsNot Nothing Then
            For Each LK In Walls
                PL.AddRange(LK.Lines(True))
            Next
        Else
            PL.AddRange(K.Lines(False))
        End If

        If Inc_Drw Then
            If Closed Then
                PL.AddRange(DXF.Matrix.Get_Lines(K, Inside, False))
            Else
                PL.AddRange(DXF.Get_Active_Lines())
            End If
        End If

        ' Sample spacing for sizing: a hundredth of the contour length, at most 5; e.g. length 200
        ' gives 2.
        Dim drw_max As Double = Min(K.Länge() / 100, 5)
        Dim Reference As Point4D = New Point4D(-10000)
        Dim KO_R As Double = 0
        ' KO_R collects the largest CP circle at both ends and along the contour; Double.MaxValue
        ' means no line bounds the circle and ends sampling.
        Call SetIfHigher(CP(K.First(), Winkel(K.Line(0))).Radius, KO_R)
        Call SetIfHigher(CP(K.Last(), Winkel(K.Line(K.Count - 2))).Radius, KO_R)

        For I = 0 To K.Count - 2                    'Kollisionsobjekte, wenn Länge entspricht
            If Flag_ESC Then Return New Contour
            Dim L = K.Line(I)

            If _Punkt.Distance2D(L.StartPoint, Reference) >= drw_max Then                                            'Kollisionspunkte, entlang der Objektlinie
                Call SetIfHigher(CP(Mitte(L), Winkel(L)).Radius, KO_R)
                Reference = L.StartPoint
                If KO_R = Double.MaxValue Then Exit For
            End If

            If Length2D(L) > drw_max Then
                ' Long lines get extra samples at the middles of T equal parts, each about drw_max
                ' long.
                Dim T As Integer = Clamp(CInt(Length2D(L) / drw_max), 1, Integer.MaxValue)
                For J As Double = 0 To T - 1
                    Call SetIfHigher(CP(Interp_2D(L, (J + 0.5) / T), Winkel(L)).Radius, KO_R)
                    If KO_R = Double.MaxValue Then Exit For
                Next
            End If
        Next

        ' With unlimited Breite and open space R falls back to the active tool's radius; otherwise
        ' R shrinks to 1.5 × KO_R when that is smaller, e.g. Breite 10 and KO_R 2 give R 3.
        If KO_R > wall_max AndAlso Breite = Double.MaxValue Then
            R = T_R(TLS.Tool)
        ElseIf KO_R * 1.5 < R Then
            R = KO_R * 1.5
        End If

        If Walls IsNot Nothing Then
            M.Add(Walls, True)                                                                              'Aussteifungslinien
        Else
            M.Add(K, False)
        End If

        If Inc_Drw Then                                                                             'Linien im Bereich des Teils, welche zum Drawing gehören
            Dim Bereich As BoundingBox = K.Bereich()
            ' For outside or open contours the box grows by just over a tool diameter, so drawing
            ' lines the circles can reach are included.
            If Not (Closed AndAlso Inside) Then Bereich.Add_Rand(R * 2.05)

            If Closed Then
                For Each L In DXF.Matrix.Get_Lines(K, Inside, False)                                'Kollisionspunkte innerhalb/ausserhalb der Kontur
                    M.Add_IT(Bereich.Inside_or_Touching(L), L)
                Next
            Else
                For Each L In DXF.Get_Active_Lines()
                    M.Add_IT(Bereich.Inside_or_Touching(L), L)
                Next
            End If
        End If



        Dim PU As New Contour                                                                            'Fräsbahn erstellen
        ' M.Init takes a value just over the tool diameter and must run before the first CC call
        ' reads M's cells.
        M.Init(R * 2.05, -1)
        ' Si numbers every generated point, so PR from the previous call is matched by position.
        Dim Si As Integer = 0
        For I = 0 To K.Count - 2
            If Flag_ESC Then Return New Contour

            Dim KLine = K.Line(I)                                                       'Original Kontur
            Dim BW As Double = 0

            If I > 0 Then BW = P_Linienwinkel(K.Points(I - 1), KLine.StartPoint, KLine.EndPoint)
            Dim WI As Double = Winkel(KLine)

            ' At an outer bend above 20, CC is swept around the corner vertex in steps of 0.5 from
            ' WI + BW down to WI, giving a fan of circles.
            If BW > 20 Then                                                         'Ecke aussenrum
                Dim A_End As Double = WI + BW
                For A = A_End To WI Step -0.5
                    ' A PR point is reused when it is not a marker and its circle is smaller than
                    ' the current R.
                    If Si < PR.Count AndAlso PR.Points(Si).Radius <> Double.MinValue AndAlso PR.Points(Si).Radius < R Then
                        PU.Add(PR.Points(Si))
                    Else

                        PU.Add(CC(KLine.StartPoint, A))
                    End If
                    Si += 1
                Next
            End If

            ' A sharp inner bend below -45 adds the corner vertex itself instead of a circle
            ' centre.
            If BW < -45 Then                                                        'Ecke reindrücken
                If Si < PR.Count AndAlso PR.Points(Si).Radius <> Double.MinValue AndAlso PR.Points(Si).Radius < R Then
                    PU.Add(PR.Points(Si))
                Else
                    PU.Add(KLine.StartPoint)

                End If
                Si += 1
            End If

            'Für alle Linien, zusätzliche Punkte einfügen
            Dim T As Integer = Clamp(CInt(Length2D(KLine) / STP), 3, Integer.MaxValue)            'Aufpunktung
            ' Samples sit at the middles of T equal parts, at least 3; e.g. a line of length 1
            ' with STP 0.075 gives T = 13.
            For A As Double = 0 To T - 1
                If Si < PR.Count AndAlso PR.Points(Si).Radius <> Double.MinValue AndAlso PR.Points(Si).Radius < R Then
                    PU.Add(PR.Points(Si))
                Else
                    PU.Add(CC(Interp_2D(KLine, (A + 0.5) / T), WI))

                End If
                Si += 1
            Next
        Next
        PR = New Contour
        ' PR keeps only points whose circle was limited below R; the rest become markers with
        ' Radius Double.MinValue, so the next call computes them again.
        For I = 0 To PU.Count - 1                                           'Kollisionsobjekte löschen, wenn Punkt zur Kontur gehört, 
            If PU.Points(I).Radius < R Then
                PR.Add(PU.Points(I))
            Else
                PR.Add(New Point4D(0, 0, 0, Double.MinValue))
            End If
            If PU.Points(I).Radius > R Then PU.Points(I).Radius = R
        Next

        Dim PU_A As New Contour(PU.First())                                        'Filtern und auswerten
        Dim RefP As Point4D = PU.First()

        For I = 1 To PU.Count - 1                                               'Alle Punkte, welche in Bilaufrichtung stehen... interessant?
            Dim Nxt As Point4D = PU.Points(I)
            Dim d As Double = _Punkt.Distance2D(RefP, Nxt)
            ' A point is kept on the contour's working side (always for open contours), more than
            ' 0.025 from the last kept point, when dR exceeds 5 % of the larger radius or 1.5 ×
            ' STP, or its radius is 0; e.g. d 0.03 with radii 1.0 then 0.98 gives dR 0.01, which
            ' is dropped with STP 0.075.
            Dim dR As Double = d + Nxt.Radius - RefP.Radius
            If Not Closed OrElse K.Is_Inside(Nxt) = Inside Then             'Offene Konturen immer, geschlossen nur wenn Punkt auf gleicher Seite liegt
                If d > 0.025 Then                                   'Minimaler Abstand, nächster Punkt
                    If dR > 0.05 * Max(Nxt.Radius, RefP.Radius) OrElse dR > 1.5 * STP OrElse Nxt.Radius = 0 Then    'Minimaler Abstand R
                        PU_A.Add(Nxt)
                        RefP = Nxt
                    End If
                End If
            End If
        Next

        ' With fewer than 3 points there is nothing to thin, so they are output directly.
        If PU_A.Count < 3 Then O = PU_A.Copy(False, False) : GoTo WRITE_TAG

        Dim DstL(PU_A.Count) As Double
        For I = 1 To PU_A.Count - 1                         'Distanzen zum Vorgänger berechnen
            DstL(I) = Distance4D(PU_A.Points(I), PU_A.Points(I - 1))
        Next
        Dim P1 As Integer = 0
        Dim P2 As Integer = 2
        ' Grows a window P1..P2 while the path between them stays within 1.00001 of the chord or
        ' is shorter than 0.02; when it bends, the inner points except P2 - 1 are marked and the
        ' window restarts there; e.g. five collinear points keep 0, 3 and 4.
        While True
            Dim D As Double = Distance4D(PU_A.Points(P1), PU_A.Points(P2))
            Dim dL As Double = 0
            For I = P1 + 1 To P2                    ' Länge der Linier Punkt zu Punkt
                dL += DstL(I)
            Next
            If dL / D < 1.00001 OrElse dL < 0.02 Then
                If P2 < PU_A.Count - 1 Then P2 += 1 : Continue While            'Wenn in Toleranz, springen
            End If
            For I = P1 + 1 To P2 - 2
                PU_A.Points(I).Radius = Double.MinValue
            Next
            P1 = P2 - 1
            P2 = P1 + 2                                 'Startpunkte neu Positionieren
            If P2 >= PU_A.Count - 1 Then Exit While
        End While
        For I = 0 To PU_A.Count - 1                         'Punkte, welche als Kollisionpunkte gekennzeichnet sind löschen
            If PU_A.Points(I).Radius <> Double.MinValue Then O.Add(PU_A.Points(I))
        Next

WRITE_TAG:
        ' Tag_I 1, as in the larger full-circle case, marks unbounded space or a path whose P_Max
        ' radius reaches half of Breite within 0.01.
        If KO_R > wall_max OrElse O.P_Max().Radius > Breite / 2 - 0.01 Then O.Tag_I = 1

        Return O
    End Function

    Private Function CP(ByVal P As Point4D, ByVal A As Double) As Point4D                 'Koordinatensystem mit Winkel verschieben
        ' Rotating by -A about P puts P at the origin with direction A along +X, so Max_R can test
        ' circles centred on +Y.
        Dim RM As New Rotation2D(-A, P)

        ' Starting unbounded, the circle is limited only by lines, so the Radius can stay
        ' Double.MaxValue when nothing bounds it.
        Dim R As Double = Double.MaxValue
        ' A fast pass over the cached lines gives a candidate circle for the cache test below.
        If CP_L.Count > 0 Then
            For Each L In CP_L
                SetIfLower(Max_R(RM.Rotate(L, False)), R)
            Next
            CP = RM.Unrotate(New Point4D(0, R, 0, R), False)
        End If

        ' The cached neighbourhood is reused while the found circle stays at least 0.1 inside it.
        ' CP_R starts at -1, so the first call always scans every line in PL and then caches the
        ' lines of PL within R·4 + 10 of the new centre.
        If CP_R - _Punkt.Distance2D(CP, CP_P) - R < 0.1 Then                     'Umfeld des zu suchenden Punktes neu ermitteln, wenn neben der halben MaxR liegt
            For Each L In PL
                SetIfLower(Max_R(RM.Rotate(L, False)), R)
            Next
            CP = RM.Unrotate(New Point4D(0, R, 0, R), False)

            CP_P = CP
            CP_R = R * 4 + 10
            CP_L = PL.FindAll(Function(L) _Linie.Distance2D(L, CP_P) <= CP_R)
        End If
    End Function

    Private Function CC(ByVal P As Point4D, ByVal A As Double) As Point4D                 'Koordinatensystem mit Winkel verschieben
        Dim RM As New Rotation2D(-A, P)
        ' Unlike CP, the search starts at the working radius, so no circle is larger than R.
        Dim R As Double = Me.R
        If CC_L.Count > 0 Then
            For Each L In CC_L
                SetIfLower(Max_R(RM.Rotate(L, False)), R)
            Next
            CC = RM.Unrotate(New Point4D(0, R, 0, R), False)
        End If

        ' Outside the cached neighbourhood it rescans only M's cells one step around P, then
        ' caches the lines within R·4 + 5 of the new centre.
        If CC_R - _Punkt.Distance2D(CC, CC_P) - R < 0.1 Then                     'Umfeld des zu suchenden Punktes neu ermitteln, wenn neben der halben MaxR liegt
            For X = M.SegmentX(P.X, -1) To M.SegmentX(P.X, +1)
                For Y As Integer = M.SegmentY(P.Y, -1) To M.SegmentY(P.Y, +1)
                    For Each I In M.Matrix(X, Y)
                        SetIfLower(Max_R(RM.Rotate(M.Lines(I), False)), R)
                    Next
                Next
            Next
            CC = RM.Unrotate(New Point4D(0, R, 0, R), False)

            CC_P = CC
            CC_R = R * 4 + 5
            CC_L = M.Get_Umfeld(CC_P, CC_R)
        End If
    End Function

    Private Function Max_R(ByVal L As Segment2) As Double
        ' With the circle touching the X axis at the origin and centred at (0, r), returns the
        ' largest r that keeps it clear of L, or Double.MaxValue when L cannot limit it.
        Const minY As Double = 0.001
        Dim Result As Double = Double.MaxValue

        ' A segment wholly on or below the X axis (within 0.001) never meets a circle above it.
        If L.StartPoint.Y <= minY AndAlso L.EndPoint.Y <= minY Then Return Result

        ' The circle through an endpoint (x, y) has r = (x² + y²) / (2y); e.g. (3, 1) gives r = 5.
        If L.StartPoint.Y > minY Then SetIfLower((L.StartPoint.X * L.StartPoint.X + L.StartPoint.Y * L.StartPoint.Y) / (2 * L.StartPoint.Y), Result)
        If L.EndPoint.Y > minY Then SetIfLower((L.EndPoint.X * L.EndPoint.X + L.EndPoint.Y * L.EndPoint.Y) / (2 * L.EndPoint.Y), Result)

        Dim DX As Double = L.EndPoint.X - L.StartPoint.X
        Dim DY As Double = L.EndPoint.Y - L.StartPoint.Y
        Dim Ratio As Double = Double.MaxValue

        If Math.Abs(DY) > 0 Then Ratio = Math.Abs(DX / DY)

        ' Nearly vertical segments touch the circle's side, r = |x|, only when their Y range
        ' reaches that height; e.g. x = 2 from y 0 to 5 gives 2.
        If Ratio < 0.0001 Then
            Dim x = Math.Abs(L.StartPoint.X)
            If Max(L.StartPoint.Y, L.EndPoint.Y) >= x AndAlso Min(L.StartPoint.Y, L.EndPoint.Y) <= x AndAlso x < Result Then
                Result = x
            End If
            Return Result
        ElseIf Ratio > 10000 Then
            Dim Y = L.StartPoint.Y / 2
            If Max(L.StartPoint.X, L.EndPoint.X) > 0 AndAlso Min(L.StartPoint.X, L.EndPoint.X) < 0 AndAlso L.StartPoint.Y > 0 AndAlso Y < Result Then Result = Y
            Return Result
        End If

        ' Otherwise L lies on y = m·x + c; the normal through its point at x meets the Y axis at
        ' x·n + c, and equating that radius with the distance to the point gives the quadratic
        ' below.
        Dim m As Double = (DY / DX)
        Dim c As Double = L.StartPoint.Y - m * L.StartPoint.X
        Dim n As Double = m + 1 / m

        Dim A As Double = 1 + m * m - 2 * m * n
        Dim B As Double = -2 * c * n
        Dim C0 As Double = -c * c

        Dim W As Double = Math.Sqrt(B * B - 4 * A * C0)

        ' Each root is the X of a touching point and counts only within the segment's X range with
        ' r ≥ 0; e.g. y = x + 2 gives roots -3.41 and -0.59, the second yielding r ≈ 0.83.
        Dim x_1 As Double = (-B + W) / (2 * A)
        If x_1 >= Min(L.StartPoint.X, L.EndPoint.X) AndAlso x_1 <= Max(L.StartPoint.X, L.EndPoint.X) Then
            Dim R0_1 As Double = x_1 * n + c
            If R0_1 >= 0 AndAlso R0_1 < Result Then Result = R0_1
        End If

        Dim x_2 As Double = (-B - W) / (2 * A)
        If x_2 >= Min(L.StartPoint.X, L.EndPoint.X) AndAlso x_2 <= Max(L.StartPoint.X, L.EndPoint.X) Then
            Dim R0_2 As Double = x_2 * n + c
            If R0_2 >= 0 AndAlso R0_2 < Result Then Result = R0_2
        End If

        Return Result
    End Function


End Class
End Namespace
