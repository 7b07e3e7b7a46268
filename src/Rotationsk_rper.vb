' Derives tool paths for a part that is symmetric about the line X = 0, with X used as radius. The
' constructor traces two closed contours from the drawing: the lower one becomes the part and the
' other the half profile F of the cutter. Aktualisieren stores the cutting parameters and runs
' Calc. Calc lowers the mirrored cutter onto the part along X, stores the reachable contour in
' Offset_R and Offset_F, and slices it into clearing lines. Prog_Schruppen and Prog_Schlichten
' turn these results into G-code.
Namespace Calleza
Public Class c_Rotationskörper

    ''' <summary>
    ''' Step in X for sampling in Calc; also the vertical step and the three-step jump threshold
    ''' used when filling steep walls.
    ''' </summary>
    Public Schrittweite As Double = 0.1
    Public Valid As Boolean = False

    Public RoughTool As String = "", FinishTool As String = ""
    Public Shift_Down As Double = 0
    Public Stepover_R As Double = 0, Stepover_F As Double = 0


    Private Räumlinien As New List(Of _Linie.Segment2)
    Public Tiefe As Double = 0, H_Fräser As Double = 0
    Public OuterRadius, FinishRadius As Double ' Selbst berechnet, bleibt
    Private Objekt_Original, O_Paint_R, O_Paint_L, O_R, O_F As Contour
    Private F As Contour
    Private A_R As Double = 0, A_F As Double = 0
    Private DPP_R As Double = 0, DPP_F As Double = 0 ' Schrittweite Offsetting
    ''' <summary>
    ''' ZLimit is capped at Tiefe by Aktualisieren; Z_Add lowers the part, so -(ZLimit + Z_Add) is
    ''' the deepest Y a path may reach.
    ''' </summary>
    Public R_Min As Double = 0, R_Max As Double = 0, ZLimit As Double = 0, Z_Add As Double = 0
    Public Offset_R, Offset_F As Contour
    Private printed As Boolean = False
    Dim Calc_Run As Boolean = False
    Public Sub New()
        Nullpunkt = Nothing
        OBJ.Items.Clear()
        Dim Konturen As New List(Of Contour)
        With DXF
            If .C_Lines = 0 Then Exit Sub
            ' All lines are marked unused first; each line still unused and active starts a trace,
            ' and its closed result in Vorschau is copied. An empty or open trace aborts with
            ' Valid still False.
            .Unuse_All()
            For i = 0 To .C_Lines - 1
                If .Lines(i).Used = False AndAlso .Lines(i).Aktiv Then
                    Automatik.Automatik(DXF, .Lines(i).StartPoint, True, i)
                    If Vorschau.Count = 0 Then DebugPrint("Nichts gefunden", "", "", "", "", "", "", "", "", "", "", "") : Exit Sub
                    If Not Vorschau.Is_Closed(0.01) Then DebugPrint("Kontur nicht geschlossen", "", "", "", "", "", "", "", "", "", "", "") : Exit Sub
                    Konturen.Add(Vorschau.Copy(False, False))
                End If
            Next
        End With
        ' Exactly two contours are needed: with more a message is printed, with fewer the object
        ' just stays invalid.
        If Konturen.Count > 2 Then DebugPrint("Zu viele Konturen", "", "", "", "", "", "", "", "", "", "", "") : Exit Sub
        If Konturen.Count < 2 Then Exit Sub
        Objekt_Original = Konturen.First
        If Konturen.Count = 2 Then F = Konturen.Last
        If Konturen.Count = 2 AndAlso New BoundingBox(Konturen.First, True).MinCorner.Y > New BoundingBox(Konturen.Last, True).MinCorner.Y Then
            Objekt_Original = Konturen.Last
            F = Konturen.First
        End If
        Dim MM = New BoundingBox(Objekt_Original, True)
        ' Shifting by the negated maximum Y places the part at X from 0 to OuterRadius and Y from
        ' -Tiefe to 0.
        Objekt_Original.Shift_Me(New Point4D(-MM.MinCorner.X, -MM.MinCorner.Y - MM.Size.Y, 0, 0))
        MM = New BoundingBox(Objekt_Original, True)
        Tiefe = MM.Size.Y : OuterRadius = MM.MaxCorner.X
        Dim MMF = New BoundingBox(F, True)
        ' The cutter gets its minimum corner at the origin, so it rests on the part top with its
        ' axis at X = 0.
        F.Shift_Me(New Point4D(-MMF.MinCorner.X, -MMF.MinCorner.Y, 0, 0))
        MMF = New BoundingBox(F, True)
        FinishRadius = MMF.MaxCorner.X : H_Fräser = MMF.MaxCorner.Y

        If Objekt_Original.Is_Uhrzeigersinn Then Objekt_Original.Umdrehen_Me()
        Objekt_Original.Count -= 1
        ' Aktualisieren and Calc rely on the F and Objekt_Original prepared above.
        Valid = True

    End Sub

    Public Sub Paint(G As Graphics)
        Fill_Rect(G, New Point4D(-1000, -1000, 0, 0), New Point4D(1000, 0, 0, 0), Brushes.Gray)
        If F IsNot Nothing Then F.Paint(G, Pens.Red, False)
        If O_Paint_L IsNot Nothing AndAlso O_Paint_R IsNot Nothing Then
            For Each K In {O_Paint_L, O_Paint_R}
                G.FillPolygon(Brush_Callezablau, K.To_Scr_Polygon)
                K.Paint(G, Pens.Black, False)
            Next
        End If
        If O_R IsNot Nothing Then O_R.Paint(G, Pens.Black, False)
        If O_F IsNot Nothing Then O_F.Paint(G, Pens.Gray, False)
        For Each L In Räumlinien
            Draw_L(G, L, Pens.Crimson, True)
        Next
        Draw_L(G, New Segment2(0, -1000, 0, 1000), Pen_Thick_Dashed_Black, False)
        ' For each point of Offset_R, the cutter and its mirror about that point are filled white,
        ' showing the material it sweeps away.
        If Offset_R IsNot Nothing Then
            Offset_R.Paint(G, Pen_Thick_Crimson, False)
            For i = 0 To Offset_R.Count - 1
                Dim Copy = F.Copy(False, False)
                Copy.T_Shift(Offset_R.Points(i).X, Offset_R.Points(i).Y)
                G.FillPolygon(Brushes.White, Copy.To_Scr_Polygon)
                G.FillPolygon(Brushes.White, Copy.Mirror(-1, 1, Offset_R.Points(i)).To_Scr_Polygon)
            Next
        End If

        If F IsNot Nothing Then
            G.FillPolygon(Brushes.DimGray, F.To_Scr_Polygon)
            G.FillPolygon(Brushes.DimGray, F.Mirror(-1, 1, Nothing).To_Scr_Polygon)
        End If
    End Sub

    Public Sub Aktualisieren(AR As Double, AF As Double, DPP_R As Double, DPP_F As Double, R_Min As Double, R_Max As Double, Z_Lim As Double, Z_Add As Double)
        A_R = AR : A_F = AF : Me.DPP_R = DPP_R : Me.DPP_F = DPP_F : Me.R_Min = R_Min : Me.R_Max = R_Max : Me.ZLimit = Min(Z_Lim, Tiefe) : Me.Z_Add = Z_Add
        ' Rough and finish offsets and the painted copies are all lowered by Z_Add, and the left
        ' copy is mirrored about X = 0; only O_R feeds Calc.
        O_R = New _Offset(ContourKind.Part, LeftRight.Direct, A_R, Objekt_Original, False, False).Offset
        O_R.T_Shift(0, -Z_Add)
        O_F = New _Offset(ContourKind.Part, LeftRight.Direct, A_F, Objekt_Original, False, False).Offset
        O_F.T_Shift(0, -Z_Add)
        O_Paint_R = Objekt_Original.Copy(False, False) : O_Paint_R.T_Shift(0, -Z_Add)
        O_Paint_L = O_Paint_R.Copy(False, False)
        O_Paint_L.T_Mirror(-1, 1, Nothing)


        ' Repainting first shows the new offsets while Calc runs, since Calc pauses at every
        ' sample.
        Neuzeichnen(PreviewOptimization.Normal, "")
        Calc(O_R)
    End Sub

    ''' <summary>
    ''' Smallest vertical gap from any shifted point to a segment that spans its X, with each
    ''' segment ordered left to right first; Double.MaxValue if none spans. E.g. point (2,5) and
    ''' segment (0,0)-(4,4) give 3.
    ''' </summary>
    Public Function MinDistanceY(PL() As Point4D, LL() As Segment2, Shift As Point4D) As Double
        MinDistanceY = Double.MaxValue
        For Each P In PL
            P += Shift
            For Each L In LL
                If L.StartPoint.X > L.EndPoint.X Then L = New Segment2(L.EndPoint, L.StartPoint)
                If P.X >= L.StartPoint.X AndAlso P.X <= L.EndPoint.X Then
                    SetLowerIfDefined(MinDistanceY, Math.Abs(P.Y - Interp_X(L, P.X).Y))
                End If
            Next
        Next
    End Function

    ''' <summary>
    ''' Same as MinDistanceY with the axes swapped: horizontal gap to segments that span the point's
    ''' Y.
    ''' </summary>
    Public Function MinDistanceX(PL() As Point4D, LL() As Segment2, Shift As Point4D) As Double
        MinDistanceX = Double.MaxValue
        For Each P In PL
            P += Shift
            For Each L In LL
                If L.StartPoint.Y > L.EndPoint.Y Then L = New Segment2(L.EndPoint, L.StartPoint)
                If P.Y >= L.StartPoint.Y AndAlso P.Y <= L.EndPoint.Y Then
                    SetLowerIfDefined(MinDistanceX, Math.Abs(P.X - Interp_Y(L, P.Y).X))
                End If
            Next
        Next
    End Function

    Sub Calc(O As Contour)
        Calc_Run = True
        Dim Z_LL = ZLimit + Z_Add
        ' Kontur verdoppeln
        Dim FC(F.Count * 2 - 1) As Point4D
        For i = 0 To F.Count - 1
            FC(i * 2) = F.Points(i)
            FC(i * 2 + 1) = Scale_Mirror(F.Points(i), -1, 1, Nothing)
        Next
        Dim FL(F.Count * 2 - 3) As Segment2
        For i = 0 To F.Count - 2
            FL(i * 2) = F.Line(i)
            FL(i * 2 + 1) = F.Line(i)
            _Linie.Scale_Mirror_Me(FL(i * 2 + 1), -1, 1, Nothing)
        Next
        Dim OC(O.Count - 1) As Point4D
        For i = 0 To O.Count - 1
            OC(i) = O.Points(i)
        Next
        Dim OL(O.Count - 2) As Segment2
        For i = 0 To O.Count - 2
            OL(i) = O.Line(i)
        Next


        ' At each X the cutter starts at Y 10000 and drops by the smaller of two gaps: cutter
        ' points to part edges, and part points to cutter edges with the shift negated. A gap of
        ' 10002 gives Y -2; no overlap gives Double.MaxValue, and the -Z_LL floor then applies.
        Dim Y_Anfang As Double = 10000
        Dim Schnitte As New Contour
        For x = R_Min To R_Max Step Schrittweite
            Dim P As New Point4D(x, Y_Anfang, 0, 0)
            Dim AbY = Min(MinDistanceY(FC, OL, P), MinDistanceY(OC, FL, -P))
            Schnitte.Add(New Point4D(x, Max(Y_Anfang - AbY, -Z_LL), 0, 0))
            Debugpunkte.Add(Schnitte.Last)
            Suggest_Repaint(False)
            DoEvents_Sleep(10)
        Next
        For i = 0 To Schnitte.Count - 1
            ClampInPlace(Schnitte.Points(i).Y, -Z_LL, Double.MaxValue)
        Next

        ' O2 starts and ends at height Tiefe above R_Min and R_Max, enclosing the samples.
        Dim O2 As New Contour(New Point4D(R_Min, Tiefe, 0, 0))
        For i = 0 To Schnitte.Count - 2
            Dim P1 = Schnitte.Points(i), P2 = Schnitte.Points(i + 1)
            O2.Add(P1)
            ' A jump of more than three steps between neighbours marks a steep wall. Y is walked
            ' from the lower sample toward the higher one, ends excluded, and the cutter is pushed
            ' sideways toward the higher side by the horizontal gap. E.g. step 0.1 from Y -2 to -1
            ' visits -1.9 to -1.1; the walk stops above Y 0.
            If Math.Abs(P1.Y - P2.Y) > 3 * Schrittweite Then
                Dim Add = Math.Sign(P2.Y - P1.Y), X = P1.X
                If P2.Y < P1.Y Then X = P2.X
                For Y As Double = P1.Y + Add * Schrittweite To P2.Y - Add * Schrittweite Step Add * Schrittweite
                    If Y > 0 Then Exit For
                    Dim P As New Point4D(X, Y, 0, 0)
                    Dim AbX = Min(MinDistanceX(FC, OL, P), MinDistanceX(OC, FL, -P))
                    O2.Add(New Point4D(X + AbX * Add, Y, 0, 0))
                    Debugpunkte2.Add(O2.Last)
                    Suggest_Repaint(False)
                    DoEvents_Sleep(10)
                Next
            End If

        Next
        O2.Add(Schnitte.Last)
        O2.Add_C(New Point4D(R_Max, O2.Last.Y, 0, 0), 0.01, True)
        O2.Add(New Point4D(R_Max, Tiefe, 0, 0))
        For i = 0 To O2.Count - 1
            ClampInPlace(O2.Points(i).Y, -Z_LL, Double.MaxValue)
        Next
        ' Offset_R and Offset_F both receive O2; O_F plays no part in it.
        Calc_Räumlinien(O2)
        Debugkonturen2.Add(O2)

        Offset_R = O2.Copy(False, False)
        Offset_F = O2.Copy(False, False)


        Neuzeichnen(PreviewOptimization.Normal, "")
        Calc_Run = False
    End Sub

    Sub Load()
        IO(New BinaryFile("d:\temp\SOR.dat", True, False, False, True))
        Debugkonturen2.Add(Offset_R)
        Calc_Räumlinien(Offset_R)
    End Sub

    ''' <summary>
    ''' The call order fixes the file layout: both radii, the depth, then both contours; the file is
    ''' closed here.
    ''' </summary>
    Sub IO(F As BinaryFile)
        F.IODouble(OuterRadius)
        F.IODouble(FinishRadius)
        F.IODouble(Tiefe)
        F.IOContour(Offset_R)
        F.IOContour(Offset_F)
        F.Close()
    End Sub
    ''' <summary>
    ''' Cuts K at each level from one DPP_R step above the deepest Y up to 0, pairing the sorted
    ''' crossings into inside spans; levels with an odd crossing count are skipped. E.g. ZLimit 3,
    ''' Z_Add 0, DPP_R 1 gives levels -2, -1 and 0.
    ''' </summary>
    Sub Calc_Räumlinien(K As Contour)
        Räumlinien.Clear()
        For Y As Double = -ZLimit - Z_Add + DPP_R To 0 Step DPP_R
            Dim LL = K.Schnittpunktliste(Y)
            LL.Sort()
            If LL.Count Mod 2 = 0 Then
                For i = 0 To LL.Count - 1 Step 2
                    Räumlinien.Add(New Segment2(LL(i), Y, LL(i + 1), Y))
                Next
            End If
        Next
    End Sub

    ''' <summary>
    ''' Picks and removes the next line. First choice: among lines overlapping LL exactly one DPP_R
    ''' below it, the one ending furthest in X. Otherwise: on the highest level, the largest end X.
    ''' L must not be empty.
    ''' </summary>
    Public Function Next_Räumlinie(L As List(Of Segment2), LL As Segment2) As Segment2
        Dim JMAX As Double = Double.MinValue, J As Integer = -1
        For i = 0 To L.Count - 1
            If Überlappend(L(i), LL) AndAlso Ungefähr(LL.StartPoint.Y - L(i).StartPoint.Y, DPP_R) Then
                SetTrackedHigher(J, L(i).EndPoint.X, JMAX, i)
            End If
        Next

        If J = -1 Then
            JMAX = Double.MinValue
            Dim YMAX As Double = Double.MinValue
            For Each LLL In L
                Double_Extensions.SetHigher(YMAX, LLL.EndPoint.Y)
            Next
            For i = 0 To L.Count - 1
                If Ungefähr(YMAX, L(i).StartPoint.Y) Then
                    SetTrackedHigher(J, L(i).EndPoint.X, JMAX, i)
                End If
            Next
        End If
        Next_Räumlinie = L(J)
        L.RemoveAt(J)
    End Function

    ''' <summary>
    ''' Steps from P.X in Dir by 0.05 while a vertical probe just beside it, from just above P up to
    ''' Y 10000, hits Offset_R; returns the first X with a free column.
    ''' </summary>
    Public Function Dive_X(P As Point4D, Dir As Double) As Double
        Dive_X = P.X
        While Offset_R.Kollision(New Segment2(Dive_X + Dir * 0.01, P.Y + 0.01, Dive_X + Dir * 0.01, 10000))
            Dive_X += Dir * 0.05
        End While
    End Function
    Sub Prog_Schruppen()
        Dim L = Lists.Copy(Räumlinien)
        If L.Count = 0 Then Exit Sub
        Dim P0 As New Point4D
        Dim I As New MachiningItem

        ' YPL holds the previous depth, 0 before the first line; LSR holds the previous line,
        ' starting far left at Y 0.
        Dim YPL As Double = 0, LSR As New Segment2(Double.MinValue, 0, Double.MinValue, 0)
        With Gcode
            .Set_FS(RoughTool, False, False)
            While L.Count > 0

                Dim LR = Next_Räumlinie(L, LSR)
                Dim MY As Double = -LR.StartPoint.Y, MXe = LR.EndPoint.X, MXa = LR.StartPoint.X, MX_Dive = Dive_X(LR.EndPoint, -1)
                ' The first line, or one no deeper than the previous, needs repositioning: move
                ' sideways to a free column, approach above the dive point, then rapid and feed
                ' down to YPL.
                If YPL >= MY OrElse YPL = 0 Then
                    If YPL <> 0 Then .LinearMoveX(Dive_X(LSR.StartPoint, 1) * Math.Sign(.Pos.X), True)
                    .Anfahren(New Point4D(MX_Dive, 0, 0, 0), False, False)
                    .RapidMoveZ(YPL - 0.5)
                    .LinearMoveZ(YPL, True)
                End If
                ' X keeps the sign of the current position, so the tool stays on its side of the
                ' axis; then a helix to depth MY, and spirals out to the end and back to the
                ' start, each closed by a full circle.
                .LinearMoveX(MX_Dive * Math.Sign(.Pos.X), True)
                I.Helix_2_Level(TLS.Tool, False, P0, MX_Dive, MY, 360, True, 1000)
                If MXe - MX_Dive > 0.01 Then
                    I.Prog_Spirale(P0, MX_Dive, MXe, T_Stepover(RoughTool, 100, 1))
                    .G23_Kreis(P0, MXe, 360, Not Gleichlauf, Double.MinValue, True, Double.MinValue)
                End If
                I.Prog_Spirale(P0, MXe, MXa, T_Stepover(RoughTool, 100, 1))
                .G23_Kreis(P0, MXa, 360, Not Gleichlauf, Double.MinValue, True, Double.MinValue)
                YPL = MY
                LSR = LR
            End While
            .LinearMoveX(Dive_X(LSR.StartPoint, 1) * Math.Sign(.Pos.X), True)
            .G00_Sicher(False)
        End With
    End Sub

    Sub Prog_Schlichten()
        Dim I As New MachiningItem
        With Gcode
            .Set_FS(FinishTool, True, False)
            ' A point at X 0 and height Tiefe is put in front, so the pass starts at the axis;
            ' each interpolated point becomes a move at radius X and depth Tiefe - Y.
            Offset_F.Insert(0, New Point4D(0, Tiefe, 0, 0))
            .Anfahren(New Point4D(Offset_F.First.X, 0, 0, 0), False, False)
            .RapidMoveZ(Shift_Down - 0.5)
            .LinearMoveZ(Shift_Down, True)
            For Each PI In Offset_F.Interpolationskontur(Stepover_F / 2, 0, True, False).Points
                I.Bogenüberleitung(Nothing, PI.X, Tiefe - PI.Y)
            Next
            .G00_Sicher(False)
        End With
    End Sub

End Class
End Namespace
