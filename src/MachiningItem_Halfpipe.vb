' Produces the Halfpipe pocket strategy around a symmetry axis of the outline. HP_Analyze chooses
' the axis and appends the HP_Hex_ST/ED/R ranges along it. HP_Calc rotates the outline into a
' frame where the axis runs along X from the origin, asks StlBitmap for rough and finish paths
' there, and keeps a contour for the screen. Prog_Halfpipe turns those paths into G-code, mapping
' every contour back through HP_Rotate, and HP_Paint draws the fill, the axis and the HP_Hex
' lines. Paths are computed lazily: Prog_Halfpipe calls HP_Calc when a path list is Nothing, and
' HP_Calc calls HP_Analyze when no axis is stored.
Namespace Calleza
Partial Public Class MachiningItem
    ''' <summary>
    ''' Maps a contour from HP_Calc's working frame back to drawing coordinates. A copy is shifted
    ''' by the axis start and then unrotated about it, which reverses HP_Calc's rotate-then-shift.
    ''' </summary>
    Private Function HP_Rotate(K As Contour) As Contour
        Dim RM As New Rotation2D(-Winkel(HalfpipeAxis.Line(0)), HalfpipeAxis.First())
        K = K.Copy(False, False)
        K.T_Shift(HalfpipeAxis.First().X, HalfpipeAxis.First().Y)
        Return RM.Unrotate(K)
    End Function
    Public Sub HP_Calc()
        ' The axis is analysed only when none is stored; when HP_Analyze finds none, both path
        ' lists keep their previous value.
        If HalfpipeAxis.Count = 0 AndAlso Not HP_Analyze() Then Return
        Outline.Resize()
        ' The halfpipe pocket has no offset of its own: OffsetOutline is a plain copy of the
        ' outline, and Abstand measures against it.
        OffsetOutline = Outline.Copy(False, False)
        ' Rotating by minus the axis angle about the axis start turns the axis parallel to X.
        Dim RM As New Rotation2D(-Winkel(HalfpipeAxis.Line(0)), HalfpipeAxis.First())
        Dim K As Contour = RM.Rotate(Outline)

        Dim MM As New BoundingBox(K, True)
        ' Shifting by the box's minimum X and mid-height puts the axis start at the origin and
        ' centres the outline on Y = 0. Point Y values then become signed distances from the axis,
        ' which the allowance step and the mirrored strokes rely on.
        K.T_Shift(-MM.MinCorner.X, -MM.MinCorner.Y - (MM.Height() / 2))
        For I As Integer = 0 To K.Count - 1
            ' Each point moves toward the axis by Schlichtzugabe_Soll, leaving the finishing
            ' allowance on both walls. With an allowance of 0.5, Y = 10 becomes 9.5 and Y = -10
            ' becomes -9.5, while a point on the axis stays put because Math.Sign(0) is 0.
            K.Points(I) += New _Punkt.Point4D(0, -Schlichtzugabe_Soll * Math.Sign(K.Points(I).Y), 0, 0)
        Next

        Dim STL As New StlBitmap()
        ' Roughing uses RoughTool's stepover; finishing uses the finish tool, with RoughTool as
        ' Strings.Alt's alternative, and that tool's Step_Height value.
        HalfpipeRoughPaths = STL.Calc_Halfpipe(K, RoughTool, T_Stepover(RoughTool, 100, 1), T_D(RoughTool) * 0.1, HP_Hex_ST, HP_Hex_ED)
        HalfpipeFinishPaths = STL.Calc_Halfpipe(K, Strings.Alt(FinishTool, RoughTool), Globale_Variablen.TLS.GetValue(ToolProperty.Step_Height, Strings.Alt(FinishTool, RoughTool)), 0, HP_Hex_ST, HP_Hex_ED)

        ' Undoing the shift and the rotation returns K, with the allowance applied, to drawing
        ' coordinates for HP_Screen, which HP_Paint fills.
        K.T_Shift(MM.MinCorner.X, MM.MinCorner.Y + (MM.Height() / 2))
        K = RM.Unrotate(K)

        K.Resize()
        HP_Screen = K
    End Sub
    ''' <summary>
    ''' Cuts one roughing contour at one level: the contour is mapped back to the drawing, fitted
    ''' with arcs at tolerance 0.01, approached, dived into and cut at Tiefe.ZPosition. Fly_Low is
    ''' ByRef and set True afterwards, so the first approach of a Prog_Halfpipe run gets False and
    ''' every later one gets True.
    ''' </summary>
    Public Sub HP_Prog_R(K As Contour, Tiefe As _Tiefe, T As String, ByRef Fly_Low As Boolean)
        Dim KF As c_Bogenkontur = HP_Rotate(K).Simplify_2_Bogen(0.01)
        Gcode.Anfahren(KF.First(), True, Fly_Low)
        Gcode.Dive_In(KF, Tiefe, T)
        KF.Prog(Tiefe.ZPosition)
        Fly_Low = True
    End Sub
    Public Sub Prog_Halfpipe(Finishing As Boolean)
        ' Paths come from HP_Calc whenever either list is still missing.
        If HalfpipeRoughPaths Is Nothing OrElse HalfpipeFinishPaths Is Nothing Then HP_Calc()
        ' Without a symmetry axis HP_Calc leaves both lists unset, so there is nothing to cut.
        If HalfpipeRoughPaths Is Nothing OrElse HalfpipeFinishPaths Is Nothing Then Exit Sub
        Dim Fly_Low As Boolean = False
        With Globale_Variablen.Gcode
            If Finishing Then

                .Object_Start(Strings.Alt(FinishTool, RoughTool), True, False, M_Sprache.Ü("OP_Halfpipe_Finish"), 2, Name, False)

                ' The approach targets the first point of the first finish path, already in
                ' drawing coordinates.
                .Anfahren(HP_Rotate(HalfpipeFinishPaths.First()).First(), False, False)

                For Each K As Contour In HalfpipeFinishPaths
                    ' Each finish path is taken from wherever the tool is, through
                    ' Anfahroptimierung on Globale_Variablen.Gcode.Pos. Path Z values are
                    ' relative, so Tiefe_Start is added to each point.
                    K = HP_Rotate(K).Anfahroptimierung(Globale_Variablen.Gcode.Pos)
                    For I As Integer = 0 To K.Count - 1
                        .G01_XYZ(K.Points(I), K.Points(I).Z + Tiefe_Start, True)
                    Next
                Next

            Else

                Dim MaxZ As Double = 0
                ' MaxZ is the deepest Z on any rough path, starting from 0. The levels run from
                ' Tiefe_Start to Tiefe_Start + MaxZ through the Z_Levels overload that takes a
                ' depth.
                For Each K As Contour In HalfpipeRoughPaths : Double_Extensions.SetHigher(MaxZ, K.P_Max().Z) : Next
                For Each Tiefe As _Tiefe In Z_Levels(MaxZ, T_DPP(RoughTool, False, False))

                    Dim KF As New Contour
                    ' Last_Line starts with Tag_I = Integer.MinValue, so path 0 never counts as
                    ' the successor of an earlier stroke.
                    Dim Last_Line As New _Linie.Segment2(Double.MinValue) : Last_Line.Tag_I = Integer.MinValue
                    For J As Integer = 0 To HalfpipeRoughPaths.Count - 1
                        Dim K As Contour = HalfpipeRoughPaths(J)
                        For I As Integer = 0 To K.Count - 1
                            ' At each level, each rough path contributes at most one stroke. At
                            ' the path's first point deep enough for the level (point Z +
                            ' Tiefe_Start at least ZPosition), the stroke is a line from (X, Y) to
                            ' its mirror (X, -Y) across the axis, and the search in that path
                            ' stops.
                            If K.Points(I).Z + Tiefe_Start >= Tiefe.ZPosition Then
                                Dim Line As New _Linie.Segment2(K.Points(I).X, K.Points(I).Y, K.Points(I).X, -K.Points(I).Y)
                                Line.Tag_I = J
                                ' Strokes join into one zigzag only while their paths are
                                ' consecutive in HalfpipeRoughPaths. A jump in path index, for
                                ' example from 3 to 5 because path 4 does not reach this level,
                                ' ends the current contour and cuts it first.
                                If Line.Tag_I <> Last_Line.Tag_I + 1 Then
                                    If KF.Count > 0 Then
                                        HP_Prog_R(KF, Tiefe, RoughTool, Fly_Low)
                                        KF = New Contour
                                    End If
                                End If
                                If KF.Count > 0 Then
                                    ' The link between two strokes runs along the side where KF
                                    ' ends, at the lesser of the two start Y values times that
                                    ' side's sign. The new stroke is then added in the orientation
                                    ' _Linie.Anfahroptimieren gives it against KF's last point.
                                    Dim X As Double = Min(Last_Line.StartPoint.Y, Line.StartPoint.Y) * Math.Sign(KF.Last().Y)
                                    KF.Add(New _Punkt.Point4D(Last_Line.StartPoint.X, X, 0, 0))
                                    KF.Add(New _Punkt.Point4D(Line.StartPoint.X, X, 0, 0))
                                End If
                                KF.Add(_Linie.Anfahroptimieren(Line, KF.Last()))
                                Last_Line = Line : Exit For
                            End If
                        Next
                    Next
                    ' The contour still open after the last path is cut as well.
                    If KF.Count > 0 Then HP_Prog_R(KF, Tiefe, RoughTool, Fly_Low)

                Next

            End If
            .G00_Sicher(False)
        End With
    End Sub
    ''' <summary>
    ''' Scores each candidate axis in AL by mirroring every outline segment across it; a mirror
    ''' image that matches k outline segments within 0.001 adds k. The highest score wins, and an
    ''' equal score goes to the longer axis. Tag_I on the result carries the score. The work grows
    ''' with the number of candidates times the square of the segment count.
    ''' </summary>
    Private Function HP_Eval_Axis(KL As List(Of _Linie.Segment2), AL As List(Of _Linie.Segment2)) As _Linie.Segment2
        Dim Bestline As New _Linie.Segment2(Double.MinValue)
        For Each TestAxis As _Linie.Segment2 In AL
            Dim Hit As Integer = 0
            For Each KLine As _Linie.Segment2 In KL
                Dim SP As _Linie.Segment2 = _Linie.Mirror(TestAxis, KLine)
                For Each KLine2 As _Linie.Segment2 In KL
                    IntHelpers.IncrementIf(Hit, _Linie.XY_Identisch(KLine2, SP, 0.001, False))
                Next
            Next
            If (Hit = Bestline.Tag_I AndAlso _Linie.Length2D(TestAxis) > _Linie.Length2D(Bestline)) OrElse Hit > Bestline.Tag_I Then Bestline = TestAxis : Bestline.Tag_I = Hit
        Next
        Return Bestline
    End Function
    ''' <summary>
    ''' Finds the symmetry axis, stores it in HalfpipeAxis and appends the HP_Hex ranges. It returns
    ''' False and leaves HalfpipeAxis as it was when no axis is defined. The HP_Hex lists are
    ''' appended to, never cleared, here.
    ''' </summary>
    Public Function HP_Analyze() As Boolean
        Outline.Resize()
        Dim KL As List(Of _Linie.Segment2) = Outline.Lines(True)
        ' The first candidates come from DXF.Matrix.Get_L around the centre of the outline's
        ' bounding box.
        Dim AL As List(Of _Linie.Segment2) = DXF.Matrix.Get_L(New BoundingBox(Outline, True).Mitte(), 1)

        Dim BestLine As _Linie.Segment2 = HP_Eval_Axis(KL, AL)

        ' More candidates are built when the best score covers less than 80 percent of the
        ' segments; an outline of 21 points has 20 segments, so a score under 16 starts the
        ' search. Each pair of different segments of about equal length yields its mirror axis. An
        ' axis longer than 0.01 replaces the first candidate it merges with collinearly, or is
        ' added as a new one.
        If _Linie.NDEF(BestLine) OrElse BestLine.Tag_I / (Outline.Count - 1) < 0.8 Then
            For Each KL1 As _Linie.Segment2 In KL
                For Each KL2 As _Linie.Segment2 In KL
                    If KL1 <> KL2 AndAlso Ungefähr(_Linie.Length2D(KL1), _Linie.Length2D(KL2)) Then
                        Dim SA As _Linie.Segment2 = _Linie.Spiegelachse(KL1, KL2)
                        If _Linie.Length2D(SA) > 0.01 Then
                            For I As Integer = 0 To AL.Count - 1
                                Dim M As _Linie.Segment2 = _Linie.Kolinear_Merge(AL(I), _Linie.Spiegelachse(KL1, KL2), 0.01)
                                If _Linie.DEF(M) Then AL(I) = M : GoTo next_kl2
                            Next
                            AL.Add(SA)
                        End If
                    End If
next_kl2:
                Next
            Next
            ' The candidates are scored again over the extended list.
            BestLine = HP_Eval_Axis(KL, AL)
        End If

        If _Linie.DEF(BestLine) Then
            Dim RM As New Rotation2D(-Winkel(BestLine), BestLine.StartPoint)
            Dim KROT As Contour = RM.Rotate(Outline)
            KROT.Close()
            Dim MM As New BoundingBox(KROT, True)
            ' The axis is rebuilt from the rotated outline's bounding box as a line at mid-height
            ' across its full X extent, then unrotated. The stored axis therefore spans the whole
            ' outline, however short the chosen segment was.
            BestLine = New _Linie.Segment2(MM.MinCorner.X, MM.Mitte().Y, MM.MaxCorner.X, MM.Mitte().Y)
            HalfpipeAxis = New Contour(RM.Unrotate(BestLine, True))

            AL = DXF.Matrix.Get_Lines(Outline, True, True)
            Dim HEX_X1 As New List(Of Double)
            Dim HEX_X2 As New List(Of Double)
            Dim HEX_A As New List(Of Double)
            For Each L As _Linie.Segment2 In AL
                L = RM.Rotate(L, True)
                ' A line counts for HP_Hex when, in the axis frame, it is horizontal within 0.001,
                ' longer than 0.1 and more than 0.1 by A2D from the axis. Its midpoint must also
                ' lie inside the outline and more than 0.1 from it.
                If _Linie.AbsDeltaY(L) < 0.001 AndAlso _Linie.Length2D(L) > 0.1 AndAlso _Linie.A2D(L, BestLine) > 0.1 AndAlso KROT.Is_Inside(_Linie.Mitte(L)) AndAlso KROT.Abstand(_Linie.Mitte(L), Double.MaxValue) > 0.1 Then
                    ' The line's X range is taken relative to the axis start and clamped to 0
                    ' through the axis length, the units HP_Paint later interpolates along the
                    ' axis.
                    HEX_X1.Add(Max(Min(L.StartPoint.X, L.EndPoint.X) - BestLine.StartPoint.X, 0))
                    HEX_X2.Add(Min(Max(L.StartPoint.X, L.EndPoint.X) - BestLine.StartPoint.X, _Linie.Length2D(BestLine)))
                    HEX_A.Add(_Linie.A2D(L, BestLine))
                End If
            Next
            ' Two lines with the same range within 0.01 form an entry, taking the earlier line's
            ' start, end and A2D value; each matching pair adds one entry.
            For I As Integer = 0 To HEX_X1.Count - 1
                For II As Integer = I + 1 To HEX_X1.Count - 1
                    If Math.Abs(HEX_X1(I) - HEX_X1(II)) < 0.01 AndAlso Math.Abs(HEX_X2(I) - HEX_X2(II)) < 0.01 Then
                        HP_Hex_ST.Add(HEX_X1(I))
                        HP_Hex_ED.Add(HEX_X2(I))
                        HP_Hex_R.Add(HEX_A(I))
                    End If
                Next
            Next

            Return True
        End If
        Return False
    End Function
    Public Sub HP_Paint(G As Graphics)
        If HalfpipeAxis.Count = 0 Then Exit Sub

        ' The gradient runs across the axis, along the perpendicular at its start. The triangular
        ' blend at 0.5 puts the second colour at the middle of that line and the first at both
        ' ends.
        Dim AX As _Linie.Segment2 = _Linie.Senkrechte(HalfpipeAxis.Line(0), HalfpipeAxis.First())
        Using GB As New System.Drawing.Drawing2D.LinearGradientBrush(Umrechnungen.P2SS(AX.StartPoint), Umrechnungen.P2SS(AX.EndPoint), PickColor(Selected, Color.LightSalmon, Color.LightGray), PickColor(Selected, Color_Rot, Color.DimGray))
        GB.SetBlendTriangularShape(0.5F)
        m_Paint.Fill_Polygon(G, GB, HP_Screen.Points)
        End Using

        HalfpipeAxis.Paint(G, Pen_Thick_Dashed_Blau, False)

        AX = HalfpipeAxis.Line(0)
        ' Each HP_Hex entry is drawn as two lines parallel to the axis, at plus and minus
        ' HP_Hex_R, between the positions HP_Hex_ST and HP_Hex_ED measured along the axis.
        For I As Integer = 0 To HP_Hex_ST.Count - 1
            Dim HL As _Linie.Segment2 = New _Linie.Segment2(_Linie.Interp_P2D(AX, HP_Hex_ST(I)), _Linie.Interp_P2D(AX, HP_Hex_ED(I)))
            m_Paint.Draw_L(G, _Linie.Offset(HL, HP_Hex_R(I)), Pen_Verythick_Blue, False)
            m_Paint.Draw_L(G, _Linie.Offset(HL, -HP_Hex_R(I)), Pen_Verythick_Blue, False)
        Next

    End Sub
End Class
End Namespace
