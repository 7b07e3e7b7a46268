' Builds a raster height model of the loaded STL mesh and derives tool paths from it. Heights are
' Int16 hundredths of a unit, and -32768 marks an empty pixel. The constructor sizes the grids and
' rasterizes every triangle into TopHeights through Triangle and Teilstrecke. It then applies
' block offset, work-area mask and holding tabs. Calc clamps heights to the minimum level and
' fills FinalHeights (tool-tip heights found by sweeping the cutter footprint over TopHeights),
' one row per worker thread, and then extracts or smooths contours into
' Globale_Variablen.STL.Rohkonturen. Calc_Halfpipe reuses the same fields for an unrelated profile
' calculation, replacing the mesh data.
Namespace Calleza
Public Class StlBitmap
    ''' <summary>
    ''' Pixel to world: subtract the Rand margin and scale by Präzision, and turn Z from hundredths
    ''' into units; e.g. Rand 25, Präzision 0.1, pixel X 35 and Z 1250 give X 1.0 and Z 12.5.
    ''' </summary>
    Public Function B2P(ByRef P As _Punkt.Point4D) As _Punkt.Point4D
        Return New _Punkt.Point4D((P.X - Rand) * Job.Präzision, (P.Y - Rand) * Job.Präzision, P.Z * 0.01, 0)
    End Function
    ''' <summary>
    ''' Same XY mapping as B2P, but Z passes through unchanged, for points whose Z Add_Traces has
    ''' already set in world units.
    ''' </summary>
    Public Function BitmapToWorldXY(ByRef P As _Punkt.Point4D) As _Punkt.Point4D
        Return New _Punkt.Point4D((P.X - Rand) * Job.Präzision, (P.Y - Rand) * Job.Präzision, P.Z, 0)
    End Function

    ''' <summary>
    ''' Integer overload used when scanning FinalHeights rows, so a row pixel can be turned straight
    ''' into a world point.
    ''' </summary>
    Public Function B2P(X As Int32, Y As Int32, Z As Int16) As _Punkt.Point4D
        Return New _Punkt.Point4D((X - Rand) * Job.Präzision, (Y - Rand) * Job.Präzision, Z * 0.01, 0)
    End Function

    ''' <summary>
    ''' World to pixel, the inverse of B2P: round to the nearest pixel, then add the margin; Z goes
    ''' to hundredths. E.g. X 1.04 with Präzision 0.1 and Rand 25 gives round(10.4)+25 = 35.
    ''' </summary>
    Public Function P2B(P As _Punkt.Point4D) As _Punkt.Point4D
        Return New _Punkt.Point4D(Math.Round(P.X / Job.Präzision) + Rand, Math.Round(P.Y / Job.Präzision) + Rand, P.Z * 100, 0)
    End Function
    Public Function P2B(L As _Linie.Segment2) As _Linie.Segment2
        Return New _Linie.Segment2(P2B(L.StartPoint), P2B(L.EndPoint))
    End Function

    ''' <summary>
    ''' Half-width table for disk rows: for row offset D2, SinAcos(D2) is how far the disk stamp in
    ''' Add_Rand extends sideways.
    ''' </summary>
    Dim SinAcos As Int32() ' Array zur geschwinden Ermittlung des Umfangs von DBB_Kreisen
    ''' <summary>
    ''' Compared with the absolute border radius to decide whether SinAcos must be fetched again.
    ''' </summary>
    Dim Last_SinAcos As Int32 = -1     ' Merker für neue Abfrage
    ''' <summary>Maske (unbearbeiteter bereich), um nicht zu zerstören, was subtrahiert wird (subtrahieren kann kein Material im Nullpunkt)</summary>
    Private Mask As PocketRasterizer = Nothing

    ''' <summary>Erzeugt die Maske anhand der geladenen Objektepfade</summary>
    Public Sub Create_Mask(ByVal R As Double)
        ' A fresh mask is made on every call, so a previous mask is discarded.
        Mask = New PocketRasterizer(WidthPx, HeightPx)
        CAM_Status_Messages.CAM_MSG("STL_Mask", Nothing, Double.MinValue, False)
        For Each OBJ As MachiningItem In Globale_Variablen.OBJ.Items
            ' Selected-area objects paint Pocket and all other objects paint Empty, so an object
            ' later in the list overwrites earlier ones where they overlap.
            Dim EP As EdgePolicy = Boolean_Extensions.PickEnum(OBJ.Kind = ContourKind.STL_Selected_Area, EdgePolicy.Pocket, EdgePolicy.Empty)
            ' The outline is brought into bitmap pixel coordinates of this instance so that
            ' scanline Y values are pixel rows.
            Dim SC As Contour = OBJ.Outline.To_STL_Polygon(Me)
            ' Schleife durch alle Zeilen im Pocket
            Dim MiMa As New BoundingBox(SC, True)
            ' Rows are clamped to keep a 10-pixel frame around the bitmap untouched.
            For Y As Int32 = mathematik.Clamp(MiMa.MinCorner.Y, 10, HeightPx - 11) To mathematik.Clamp(MiMa.MaxCorner.Y - 1, 10, HeightPx - 11)
                ' Crossings are sampled at the row centre Y+0.5. Once sorted, they pair up as
                ' enter/exit, and the pixels between each pair are painted (even-odd fill).
                Dim Schnittpunkte As List(Of Double) = SC.Schnittpunktliste(Y + 0.5)
                Schnittpunkte.Sort()
                For I = 0 To Schnittpunkte.Count - 1 Step 2
                    For X As Int32 = mathematik.Clamp(Schnittpunkte(I), 10, WidthPx - 11) To mathematik.Clamp(Schnittpunkte(I + 1), 10, WidthPx - 11)
                        Mask.SetPixel(X, Y, EP)
                    Next
                Next
            Next
        Next
        ' A radius of 1 or less leaves the scanned mask as is. Otherwise a band of width |R| is
        ' painted along the empty-region boundary: positive R grows the pocket, negative R erases
        ' into it.
        If Math.Abs(R) > 1 Then
            Mask.Dummysort(Mask.Get_Randpixelliste(EdgePolicy.Empty, False))
            Mask.Paint_Sortedrandpixel(Math.Abs(R), Boolean_Extensions.PickEnum(R > 0, EdgePolicy.Pocket, EdgePolicy.Empty))
        End If
        CAM_Status_Messages.CAM_MSG_CLR("STL_Mask", RunState.None)
    End Sub
    ''' <summary>
    ''' Fills the rectangle from Rand-R to size-(Rand-R) on both axes, in pixels, so positive R
    ''' widens it; e.g. Rand 185 and R 100 fill from 85 to WidthPx-85.
    ''' </summary>
    Public Sub Add_Rect(ByVal R As Double)
        Mask = New PocketRasterizer(WidthPx, HeightPx)
        For X As Int32 = Rand - R To WidthPx - (Rand - R)
            For Y As Int32 = Rand - R To HeightPx - (Rand - R)
                Mask.SetPixel(X, Y, EdgePolicy.Pocket)
            Next
        Next
    End Sub
    ''' <summary>
    ''' The mask starts as the model footprint (each non-empty TopHeights pixel) and is then grown
    ''' or shrunk by stamping a disk of radius |R| around each boundary pixel.
    ''' </summary>
    Public Sub Add_Rand(ByVal R As Int32)
        Mask = New PocketRasterizer(WidthPx, HeightPx)
        For X As Int32 = 0 To WidthPx - 1
            For Y As Int32 = 0 To HeightPx - 1
                If TopHeights(X)(Y) <> -32768 Then Mask.SetPixel(X, Y, EdgePolicy.Pocket)
            Next
        Next
        If R <> 0 Then
            Dim EP As EdgePolicy = Boolean_Extensions.PickEnum(R > 0, EdgePolicy.Pocket, EdgePolicy.Empty)
            ' Boundary pixels are empty pixels with a filled 4-neighbour (Randpixel), so stamps
            ' are centred just outside the footprint.
            Dim Liste As List(Of PointLineHelpers.IntPoint) = Get_Randpixelliste()
            Dim I_D1 As New c_Intpuma(WidthPx, HeightPx)
            If Math.Abs(R) <> Last_SinAcos Then SinAcos = Geometrietabellen.Get_SinAcos(Math.Abs(R))
            Dim Rundmodell As New c_Kreispixelliste(R, SinAcos)
            Dim C As Int32 = 0
            For Each P1 As PointLineHelpers.IntPoint In Liste
                ' Progress is reported once every 1000 boundary pixels, as the fraction C /
                ' Liste.Count.
                If IntHelpers.Post_Inc(C, 1, Integer.MaxValue) Mod 1000 = 0 Then CAM_Status_Messages.CAM_MSG("STL_Border", Nothing, C / Liste.Count, False)
                Dim P2 As PointLineHelpers.IntPoint = I_D1.Closest(P1)
                Dim XM As Int32 = P1.X - P2.X    ' Vorbereitet für Rechteck und Rund
                Dim YM As Int32 = P1.Y - P2.Y    ' Vorbereitet für Rechteck und Rund
                ' Only offsets of at most one pixel have a ready-made stamp in Rundmodell. Larger
                ' offsets fall through to the full disk drawn from SinAcos.
                If Math.Abs(XM) < 2 AndAlso Math.Abs(YM) < 2 Then ' Können die Maximale Verfärbung nicht rechnen, wenn xm,ym > 1
                    Dim L As c_Kreispixelliste.PixelBucket = Rundmodell.Get_Liste(XM, YM)
                    For K = 0 To L.Count - 1
                        Mask.SetPixel(P1.X + L.OffsetsX(K), P1.Y + L.OffsetsY(K), EP)
                    Next
                Else ' Extrem-Rundmodell für niedrige Werte (prop. zu näher Zeit bei hohen Werten)
                    ' Full disk: each row offset D2 up to |R| spans ±SinAcos(D2) columns, mirrored
                    ' into all four quadrants.
                    For D2 = 0 To Math.Abs(R)
                        For D1 = 0 To SinAcos(Math.Abs(D2))
                            Mask.SetPixel(P1.X + D1, P1.Y - D2, EP)
                            Mask.SetPixel(P1.X + D1, P1.Y + D2, EP)
                            Mask.SetPixel(P1.X - D1, P1.Y - D2, EP)
                            Mask.SetPixel(P1.X - D1, P1.Y + D2, EP)
                        Next
                    Next
                End If
            Next
            CAM_Status_Messages.CAM_MSG_CLR("STL_Border", RunState.None)
        End If
    End Sub

    Public Sub Add_Tabs()
        ' Tab height: two-sided machining uses half the tab thickness plus half the gap between
        ' block top and model top; one-sided uses the full Tab_T. Preview forces zero.
        Dim DH As Double = If(Globale_Variablen.STL.Beidseitig, Globale_Variablen.STL.Tab_T / 2 + (Globale_Variablen.STL.Block.Z - Globale_Variablen.STL.Bereich.MaxCorner.Z) / 2, Globale_Variablen.STL.Tab_T)
        If Job.Preview Then DH = 0
        For Each T As _Linie.Segment2 In Globale_Variablen.STL.Tabs
            Dim ZZ As Double = If(Globale_Variablen.STL.Beidseitig, T.StartPoint.Z, 0) ' Haltebrücke auf die Ober- oder Unterseite des Objekts?

            ' With rotated stock, the tab is rotated and shifted into the same frame as the
            ' rotated mesh before it is rasterized.
            If Not Preview AndAlso Not Globale_Variablen.STL.Rotation.Angle = 0 Then ' Bei drehendem Rohmaterial werden die Halteküsten vor dem drehen aufs Objekt gesetzt. Punkte der Haltebrücke sind Mittelpunkt und Endpunkt. Drehen!
                T = Globale_Variablen.STL.Rotation.Rotate(T, True)
                T.StartPoint -= Globale_Variablen.STL.R_Shift
                T.EndPoint -= Globale_Variablen.STL.R_Shift
            End If

            ' A perpendicular through the tab start is converted to pixels. M steps along it in
            ' half pixels from minus to plus half the tab length, e.g. Tab_L 4 and Präzision 0.1
            ' give M from -20 to 20 and 81 tab lines, each drawn along the tab direction at height
            ' (ZZ+DH) in hundredths.
            Dim S As _Linie.Segment2 = _Linie.Senkrechte(T, T.StartPoint)
            S.StartPoint = P2B(S.StartPoint)
            S.EndPoint = P2B(S.EndPoint)
            For M = -(Globale_Variablen.STL.Tab_L / 2 / Job.Präzision) To Globale_Variablen.STL.Tab_L / 2 / Job.Präzision Step 0.5 ' Abstand entlang der Haltebrücke in Richtung Haltebrückenzentrum messen
                Tabline(_Punkt.Interp_Pos(S.StartPoint, S.EndPoint, M), _Punkt.E_Vec(T.EndPoint - T.StartPoint), (ZZ + DH) * 100, 2)
            Next
        Next
    End Sub
    ''' <summary>
    ''' Walks from Basis along Dir in half-pixel steps while the surface is above tab height Z,
    ''' stopping at the bitmap edge. It draws one line from there, then a second line from Basis
    ''' with the XY direction reversed by the (-1,-1,1) factor.
    ''' </summary>
    Public Sub Tabline(Basis As _Punkt.Point4D, Dir As _Punkt.Point4D, Z As Int16, Eindringtiefe As Double)
        Dim P1 As _Punkt.Point4D = Basis
        While TopHeights(P1.X)(P1.Y) > Z
            P1 += Dir * 0.5
            If Not Double_Extensions.I_Range(P1.X, 0, WidthPx - 1) OrElse Not Double_Extensions.I_Range(P1.Y, 0, HeightPx - 1) Then Exit While
        End While
        Line(P1, Dir, Eindringtiefe, Z)
        Line(Basis, Dir * New _Punkt.Point4D(-1, -1, 1, 0), Eindringtiefe, Z)
    End Sub
    ''' <summary>
    ''' Overwrites non-empty pixels at or below Z with the tab height and marks FinalHeights as
    ''' -32767, one above the empty marker. Only pixels above I_Min_Level that actually change count
    ''' toward the depth, so the line stops after Eindringtiefe world units of model, not of empty
    ''' area.
    ''' </summary>
    Private Sub Line(P As _Punkt.Point4D, Dir As _Punkt.Point4D, Eindringtiefe As Double, Z As Int16)
        Dim I As Double = 0
        While TopHeights(P.X)(P.Y) <= Z AndAlso TopHeights(P.X)(P.Y) > -32768 AndAlso I * Job.Präzision < Eindringtiefe ' Berücksichtigung von leeren Bereichen für schmale Tabs
            If TopHeights(P.X)(P.Y) > I_Min_Level AndAlso TopHeights(P.X)(P.Y) <> Z Then I += 1
            TopHeights(P.X)(P.Y) = Z
            FinalHeights(P.X)(P.Y) = -32767
            P += Dir
            If Not Double_Extensions.I_Range(P.X, 0, WidthPx - 1) OrElse Not Double_Extensions.I_Range(P.Y, 0, HeightPx - 1) Then Exit While
        End While
    End Sub
    ''' <summary>
    ''' Keeps only contours with more than 3 points, tagged with the row. K is ByRef and always
    ''' reset, so the caller continues with an empty segment.
    ''' </summary>
    Private Sub Add_Rohkontur(ByRef K As Contour, Tag As Int32)
        If K.Count > 3 Then
            K.Tag_I = Tag
            Globale_Variablen.STL.Rohkonturen.Add(K)
        End If
        K = New Contour
    End Sub

    ''' <summary>
    ''' Returns the midpoint between the highest top and lowest bottom in a 7×7 neighbourhood, in
    ''' world units; e.g. Max 1500 and Min 500 give 2000/200 = 10. Needs BottomHeights, which the
    ''' constructor fills only for preview jobs. Returns 0 near the border or when no data is found.
    ''' </summary>
    Public Function Get_Anbindungshöhe(P As _Punkt.Point4D) As Single
        Dim Max As Single = -32768
        Dim Min As Single = 32767
        P = P2B(P)
        If Not Double_Extensions.I_Range(P.X, 3, WidthPx - 3) OrElse Not Double_Extensions.I_Range(P.Y, 3, HeightPx - 3) Then Return 0
        For X = -3 To 3
            For Y As Integer = -3 To 3
                mathematik.SetIfHigher(TopHeights(P.X + X)(P.Y + Y), Max)
                mathematik.SetIfLower(BottomHeights(P.X + X)(P.Y + Y), Min)
            Next
        Next
        If Max = -32768 OrElse Min = 32767 Then Return 0
        Return (Max + Min) / 200
    End Function

    ''' <summary>Erzeugt die später zu räumende Fläche (aller mehrmals zu berandenden Linien)</summary>
    Public Sub Berechne_XY()
        ' Stepover in pixels, and the number of strips on each side of the centre row; e.g.
        ' HeightPx 400, radius 20 and step 10 give floor(180/10) = 18, so 37 rows at 200±k·10.
        Dim I_Schrittweite As Int32 = Job.Schrittweite_Ist / Job.Präzision
        Dim I_Offset As Int32 = Math.Floor((HeightPx / 2 - Fräser.Radius) / I_Schrittweite)

        ' BMP freundliche Konturen erzeugen
        Dim I As Int32 = -I_Offset
        While I <= I_Offset
            CAM_Status_Messages.CAM_MSG("STL_Offset", Nothing, (I + I_Offset) / (I_Offset * 2), False)
            ' One thread per strip row. Each writes only its own FinalHeights row, and Wait must
            ' finish before the rows are read below.
            Dim Thread As New Calc_Fred(Me, HeightPx / 2 + I * I_Schrittweite)
            Freds.Add(New System.Threading.Thread(AddressOf Thread.Calc), Nothing)
            I += 1
        End While
        Freds.Wait(True)

        ' XYZ Konturen erzeugen
        I = -I_Offset
        While I <= I_Offset
            Dim Y As Int32 = HeightPx / 2 + I * I_Schrittweite
            Dim Kontur As New Contour                        ' Konturen tasten sich als Höhenprofil ab und finden dabei mitfahrende Abschnitte
            ' The row is scanned inside the cutter-radius margin. Each empty pixel closes the
            ' current segment through Add_Rohkontur, and the call after the loop flushes the last
            ' one.
            For X As Int32 = Fräser.Radius + 1 To WidthPx - Fräser.Radius - 2
                If FinalHeights(X)(Y) > -32768 Then Kontur.Add(B2P(X, Y, FinalHeights(X)(Y))) Else Add_Rohkontur(Kontur, Y)
            Next
            Add_Rohkontur(Kontur, Y)
            I += 1
        End While
        CAM_Status_Messages.CAM_MSG_CLR("STL_Offset", RunState.None)
    End Sub

    ''' <summary>
    ''' Computes every row for the Z-oriented strategy and extracts no contours; those come later
    ''' from the Extract_ level methods.
    ''' </summary>
    Public Sub Berechne_Z()
        For Y As Integer = Fräser.Radius + 1 To HeightPx - Fräser.Radius - 2
            CAM_Status_Messages.CAM_MSG("STL_Offset", Nothing, Y / HeightPx, False)
            Dim Thread As New Calc_Fred(Me, Y)
            Freds.Add(New System.Threading.Thread(AddressOf Thread.Calc), Nothing)
        Next
        Freds.Wait(True)
        CAM_Status_Messages.CAM_MSG_CLR("STL_Offset", RunState.None)
    End Sub

    ''' <summary>
    ''' Flat cutter as a two-pass max filter. Tmp(X)(YY) holds the running maximum of column X over
    ''' rows Y-YY..Y+YY, so the second pass needs only one lookup per column offset, at half-height
    ''' Halbbreiten(XX). Rows must lie at least Radius from the top and bottom edges.
    ''' </summary>
    Public Sub Calc_Line_Flach_XY(Y As Int32)
        ' Optimierung gegen doppelte Messung aller Pixel
        Dim Tmp As Int16()() = Nothing
        Arrayfunktionen.ReDim_I16_2D(Tmp, WidthPx, Fräser.Radius, 0)
        For X As Int32 = 0 To WidthPx - 1
            Dim Max As Int16 = -32768
            For YY = 0 To Fräser.Radius
                If TopHeights(X)(Y + YY) > Max Then Max = TopHeights(X)(Y + YY)
                If TopHeights(X)(Y - YY) > Max Then Max = TopHeights(X)(Y - YY)
                Tmp(X)(YY) = Max
            Next
        Next
        For X As Int32 = Fräser.Radius + 1 To WidthPx - Fräser.Radius - 2
            ' Pixels outside the mask keep their current FinalHeights value.
            If Mask Is Nothing OrElse Mask.GetPixelState(X, Y) <> 0 Then
                Dim Max As Int16 = -32768
                For XX = 0 To Fräser.Radius
                    Dim H As Int32 = Fräser.Halbbreiten(XX)
                    If Tmp(X + XX)(H) > Max Then Max = Tmp(X + XX)(H)
                    If Tmp(X - XX)(H) > Max Then Max = Tmp(X - XX)(H)
                Next
                ' Allowance is added only when some footprint pixel had material, so an empty
                ' result keeps the -32768 marker.
                If Not Job Is Nothing AndAlso Max > -32768 Then
                    FinalHeights(X)(Y) = Max + Job.Aufmass * 100
                Else
                    FinalHeights(X)(Y) = Max
                End If
            End If
        Next
    End Sub

    Public Sub Calc_Line_Rund_XY(Y As Int32)
        For X As Int32 = Fräser.Radius + 1 To WidthPx - Fräser.Radius - 2
            Calc_Block(X, Y)
        Next
    End Sub

    ''' <summary>
    ''' Shaped cutter: for every footprint offset, the surface height minus the tool profile
    ''' HeightMap gives the tip height at which that point touches, and the maximum wins; e.g.
    ''' surface 1000 and profile 200 give 800. Int32 sums avoid Int16 overflow, and empty pixels
    ''' minus profile fall below the start value, so an all-empty footprint stays -32768.
    ''' </summary>
    Public Sub Calc_Block(X As Int32, Y As Int32)
        If Mask Is Nothing OrElse Mask.GetPixelState(X, Y) <> 0 Then
            Dim Max2 As Int32 = -32768
            Dim XM As Int16()
            Dim XP As Int16()
            For XX = 0 To Fräser.Radius
                XM = TopHeights(X - XX)
                XP = TopHeights(X + XX)
                Dim M As Int16() = Fräser.HeightMap(XX)
                For YY = 0 To Fräser.Halbbreiten(XX)
                    Dim S As Int32 = M(YY)
                    Dim S10 As Int32 = XM(Y - YY) - S
                    If S10 > Max2 Then Max2 = S10
                    S10 = XM(Y + YY) - S
                    If S10 > Max2 Then Max2 = S10
                    S10 = XP(Y - YY) - S
                    If S10 > Max2 Then Max2 = S10
                    S10 = XP(Y + YY) - S
                    If S10 > Max2 Then Max2 = S10
                Next
            Next
            If Job IsNot Nothing AndAlso Max2 > -32768 Then
                FinalHeights(X)(Y) = Max2 + Job.Aufmass * 100
            Else
                FinalHeights(X)(Y) = Max2
            End If
        End If
    End Sub

    Public Sub Smooth_Me()
        ' Points that dip below the lower of the two ends of a Breite-point window are marked.
        ' Each marked run is then replaced by a straight ramp between its unmarked neighbours;
        ' e.g. Z 4,2,2,6 with Breite 3 becomes 4, 4.67, 5.33, 6.
        Dim Breite As Int32 = mathematik.Min(Fräser.Radius / 2, 50)
        For Each K As Contour In Globale_Variablen.STL.Rohkonturen
            Dim R(K.Count) As Boolean
            Dim I As Int32
            For I = 0 To K.Count - Breite - 1
                Dim H As Double = mathematik.Min(K.Points(I).Z, K.Points(I + Breite).Z)
                For J = 1 To Breite - 1
                    If K.Points(I + J).Z < H Then R(I + J) = True
                Next
            Next
            I = 0
            While I < K.Count
                If Not R(I) Then
                    I += 1
                Else
                    Dim A As Int32 = I
                    While R(A + 1) : A += 1 : End While
                    ' Marking starts at window offset 1, so I-1 is never below 0 here.
                    Dim Z0 As Double = K.Points(I - 1).Z
                    Dim Dz As Double = K.Points(A + 1).Z - Z0
                    Dim SW As Double = A - I + 2
                    For J = I To A
                        K.Points(J).Z = Z0 + (J - I + 1) / SW * Dz
                    Next
                    I = A + 1
                End If
            End While
        Next
    End Sub

    ''' <summary>
    ''' P is in pixel coordinates. Outside the radius margin, or where no height can be computed,
    ''' the total height Gesamthöhe is returned; a missing pixel is computed on demand with
    ''' Calc_Block.
    ''' </summary>
    Public Function Get_Z(P As _Punkt.Point4D) As Double
        Dim X As Int32 = P.X
        Dim Y As Int32 = P.Y

        If Not IntHelpers.I_Range(X, Fräser.Radius, WidthPx - Fräser.Radius - 1) OrElse Not IntHelpers.I_Range(Y, Fräser.Radius, HeightPx - Fräser.Radius - 1) Then Return Globale_Variablen.STL.Gesamthöhe
        If FinalHeights(X)(Y) = -32768 Then Calc_Block(X, Y)
        If FinalHeights(X)(Y) = -32768 Then Return Globale_Variablen.STL.Gesamthöhe
        Return FinalHeights(X)(Y) * 0.01
    End Function

    ''' <summary>
    ''' Sets pixels whose tool-tip height lies below level Z and are not empty. Räume_BMP then peels
    ''' them ring by ring at distance Zustellung, all at the fixed height Z.
    ''' </summary>
    Public Sub Extract_Schrupplevel(Z As Double, Zustellung As Int32)
        Globale_Variablen.STL.Rohkonturen.Clear()
        Dim I_Z As Int16 = Z * 100
        Dim GD As New BitRaster(WidthPx, HeightPx, False)
        For X As Int32 = Fräser.Radius To WidthPx - Fräser.Radius - 1
            For Y As Int32 = Fräser.Radius To HeightPx - Fräser.Radius - 1
                Dim B As Int16 = FinalHeights(X)(Y)
                If B < I_Z AndAlso B > -32768 Then GD.SetBit(X, Y)
            Next
        Next
        Räume_BMP(GD, Zustellung, Z, True, True)
    End Sub

    ''' <summary>
    ''' BMP starts full and loses pixels above Z and empty pixels; its outline is traced at Z. GD
    ''' marks the band above Z up to and including LZ, which is cleared with per-pixel heights.
    ''' </summary>
    Public Sub Extract_Schlichtlevel(LZ As Double, Z As Double, Zustellung As Int32)
        Dim I_Z As Int16 = Z * 100
        Dim LI_Z As Int16 = LZ * 100
        Dim BMP As New BitRaster(WidthPx, HeightPx, True)
        Dim GD As New BitRaster(WidthPx, HeightPx, False)
        For X As Int32 = 0 To WidthPx - 1
            For Y As Int32 = 0 To HeightPx - 1
                Dim B2_B As Int16 = FinalHeights(X)(Y)
                If B2_B > I_Z Then
                    BMP.ClearBit(X, Y)
                    If B2_B <= LI_Z Then GD.SetBit(X, Y)
                End If
                If TopHeights(X)(Y) = -32768 Then BMP.ClearBit(X, Y)
            Next
        Next
        Add_Traces(BMP.Trace(False, False), Z)
        Räume_BMP(GD, Zustellung, Z, False, False)
    End Sub

    ''' <summary>
    ''' Repeatedly traces the remaining area and clears a Zustellung-wide band along each outline
    ''' until nothing is left, producing rings from the outside inward. With Roughing off, Z becomes
    ''' -1 so Add_Traces uses per-pixel heights.
    ''' </summary>
    Public Sub Räume_BMP(BMP As BitRaster, Zustellung As Int32, Z As Double, Include_First As Boolean, Roughing As Boolean)
        Dim First As Boolean = True
        Dim RK As List(Of Contour)
        Do
            RK = BMP.Trace(False, False)
            If RK.Count = 0 Then Exit Do
            If Not Roughing Then Z = -1
            If Boolean_Extensions.ReadInvertedAndClearFlag(First) OrElse Include_First Then Add_Traces(RK, Z)
            For Each K As Contour In RK
                BMP.Clear_Kontur(K, Zustellung)
            Next
        Loop
    End Sub

    ''' <summary>
    ''' Splits each traced contour wherever it touches empty pixels, unless Ignore_Rand. Pieces with
    ''' more than 20 points are simplified with tolerance 2·Präzision and stored. Z above -1 sets a
    ''' flat height; otherwise FinalHeights/100 is used per point.
    ''' </summary>
    Public Function Add_Traces(L As List(Of Contour), Z As Double) As Boolean
        Dim Added As Boolean
        Dim TK As Contour
        For Each K As Contour In L
            TK = New Contour
            For I = 0 To K.Count - 1
                Dim P As _Punkt.Point4D = K.Points(I)
                If Not Ignore_Rand AndAlso Rand_P(P) Then 'Den Rand hat mittlerweile der Anwender im Griff
                    If TK.Count > 20 Then Globale_Variablen.STL.Rohkonturen.Add(TK.Simplify(Job.Präzision * 2, False))
                    TK = New Contour
                Else
                    If Z > -1 Then P.Z = Z Else P.Z = FinalHeights(P.X)(P.Y) * 0.01
                    TK.Add(BitmapToWorldXY(P))
                End If
            Next
            If TK.Count > 20 Then Globale_Variablen.STL.Rohkonturen.Add(TK.Simplify(Job.Präzision * 2, False))
        Next
        Return Added
    End Function

    ''' <summary>
    ''' True as soon as any in-bounds pixel of the 3×3 block is empty. Out-of-bounds neighbours are
    ''' ignored, and the function ends with False otherwise.
    ''' </summary>
    Public Function Rand_P(P As _Punkt.Point4D) As Boolean 'Testet einen 3x3 rand, weil tiefere gleiche Höhen rausgefiltert werden
        For XX As Int32 = P.X - 1 To P.X + 1
            For YY As Int32 = P.Y - 1 To P.Y + 1
                If XX >= 0 AndAlso XX < WidthPx AndAlso YY >= 0 AndAlso YY < HeightPx AndAlso FinalHeights(XX)(YY) = -32768 Then Return True
            Next
        Next
    End Function

    ''' <summary>
    ''' Traces the footprint of all non-empty FinalHeights pixels and converts the outlines to world
    ''' coordinates.
    ''' </summary>
    Public Function Extract_Umriss() As List(Of Contour)
        Dim Liste As New List(Of Contour)
        Dim BMP As New BitRaster(WidthPx, HeightPx, False)
        For X = 0 To WidthPx - 1
            For Y As Integer = 0 To HeightPx - 1
                If FinalHeights(X)(Y) > -32768 Then BMP.SetBit(X, Y)
            Next
        Next

        For Each U As Contour In BMP.Trace(False, False)
            For I = 0 To U.Count - 1
                U.Points(I) = B2P(U.Points(I))
            Next
            Liste.Add(U.Simplify(Job.Präzision * 2, False))
        Next
        Return Liste
    End Function

    Public Preview As Boolean = False
    Private Ignore_Rand As Boolean = False
    Public Sub New()
    End Sub
    ''' <summary>
    ''' Reinitialises Rand, the grid sizes, TopHeights, FinalHeights and Fräser for a 2D profile, so
    ''' afterwards this instance no longer holds mesh data. The pixel size M is the smaller of tool
    ''' diameter/50 and the tool's step height.
    ''' </summary>
    Public Function Calc_Halfpipe(K As Contour, T As String, STP As Double, Zugabe As Double, HEX_ST As List(Of Double), Hex_ED As List(Of Double)) As List(Of Contour)
        K.Close()
        Dim L As New List(Of Contour)
        Dim M As Double = mathematik.Min(Tool_Wrapper.T_D(T) / 50, Globale_Variablen.TLS.GetValue(ToolProperty.Step_Height, T)) ' Stufenhöhe steht auf kleinem Lagerrad-Durchmesser in der Tabelle
        Zugabe = Zugabe / M

        Rand = Tool_Wrapper.T_R(T) / M + 20

        Dim MiMa As New BoundingBox(K, True)
        WidthPx = Math.Ceiling(MiMa.Width() / M) + Rand * 2
        ' Only half the cross-section height is modelled; the other half is produced later by
        ' mirroring Y.
        HeightPx = Math.Ceiling(MiMa.Height() / M / 2) + Rand * 2
        Arrayfunktionen.ReDim_I16_2D(TopHeights, WidthPx, HeightPx, 0)
        Arrayfunktionen.ReDim_I16_2D(FinalHeights, WidthPx, HeightPx, 0)

        Dim BFY As Int32 = HeightPx - Rand
        Dim GT As Int32 = 0

        For I = 0 To K.Count - 1
            Dim Li As _Linie.Segment2 = K.Line(I) / M
            Li.StartPoint.X = Math.Round(Li.StartPoint.X)
            Li.EndPoint.X = Math.Round(Li.EndPoint.X)
            For X As Int32 = _Linie.Min_X(Li) To _Linie.Max_X(Li)
                Dim ZS As Int32 = -1
                For HX = 0 To HEX_ST.Count - 1
                    ' ZS keeps the last hex range containing X, each range shrunk by one pixel at
                    ' both ends.
                    If IntHelpers.I_Range(X, HEX_ST(HX) / M + 1, Hex_ED(HX) / M - 1) Then ZS = HX
                Next
                Dim ZL As Int32 = mathematik.Max(_Linie.Interp_X(Li, X).Y - Zugabe, 0)
                IntHelpers.SetHigher(GT, ZL)
                ' Depth profile written upward from row BFY. Inside a hex range the depth is
                ' 0.87·ZL for the lower half and then falls linearly to 0 at T1 = ZL; elsewhere it
                ' follows the spherical shape of Kugel_R2Z. Values are negative hundredths.
                For T1 = 0 To ZL
                    If ZS > -1 Then
                        If T1 < ZL / 2 Then
                            TopHeights(X + Rand)(BFY - T1) = -(ZL * 0.87) * M * 100
                        Else
                            TopHeights(X + Rand)(BFY - T1) = -((ZL * 0.87) * (1 - ((T1 - ZL / 2) / (ZL / 2)))) * M * 100
                        End If
                    Else
                        TopHeights(X + Rand)(BFY - T1) = -(ZL - Winkelfunktionen.Kugel_R2Z(T1, ZL)) * M * 100
                    End If
                Next
            Next
        Next

        ' Rows below BFY get the deepest depth GT found over all columns.
        For Y As Integer = HeightPx - Rand To HeightPx - 1
            For X = 0 To WidthPx - 1
                TopHeights(X)(Y) = -GT * M * 100
            Next
        Next

        Fräser = New _Fräser(T, M, 0)
        For Y As Integer = Rand To HeightPx - Rand
            If Fräser.Flach Then Calc_Line_Flach_XY(Y) Else Calc_Line_Rund_XY(Y)
        Next

        ' Each column is walked from BFY upward until FinalHeights reaches 0. A reversed copy with
        ' Y negated, followed by the original, gives a full symmetric cross-section.
        For X = Rand To WidthPx - Rand
            Dim N As New Contour
            For Y As Integer = BFY To 0 Step -1
                N.Add(New _Punkt.Point4D((X - Rand) * M, (Y - BFY) * M, -FinalHeights(X)(Y) / 100, 0))
                If FinalHeights(X)(Y) = 0 Then Exit For
            Next
            If N.Count > 2 Then
                Dim U As Contour = N.Umdrehen
                For I = 0 To U.Count - 1
                    U.Points(I).Y *= -1
                Next
                U.Add(N)
                L.Add(U)
            End If
        Next

        ' Breakpoints mark the start and end of runs longer than 5 sections whose last-segment
        ' lengths differ by less than M. Between breakpoints, Verteilen picks sections spaced by
        ' STP pixels, and the final section is always added.
        Dim BR As New List(Of Int32)
        BR.Add(0)
        For K1 = 0 To L.Count - 2
            If Math.Abs(_Linie.Length2D(L(K1).Line(-1)) - _Linie.Length2D(L(K1 + 1).Line(-1))) < M Then
                For K2 = K1 + 1 To L.Count - 2
                    If Math.Abs(_Linie.Length2D(L(K2).Line(-1)) - _Linie.Length2D(L(K2 + 1).Line(-1))) > M Then
                        If K2 - K1 > 5 Then Lists.AddIfUnique(BR, K1) : Lists.AddIfUnique(BR, K2)
                        K1 = K2
                        Exit For
                    End If
                Next
            End If
        Next
        Lists.AddIfUnique(BR, L.Count - 1)

        STP = Math.Ceiling(STP / M)
        Dim L2 As New List(Of Contour)
        For I = 0 To BR.Count - 2
            For Each IT In mathematik.Verteilen(BR(I), BR(I + 1), STP, True, False)
                L2.Add(L(IT))
            Next
        Next
        L2.Add(L(L.Count - 1))
        For I = 0 To L2.Count - 1
            ' Each section has constant X, so swapping X and Z lets Simplify work on Y and Z; the
            ' second swap restores the layout.
            L2(I).Swap_XZ()
            L2(I) = L2(I).Simplify(0.01, False)
            L2(I).Swap_XZ()
        Next
        Return L2
    End Function


    Public Min_Level As Double
    ''' <summary>
    ''' Minimum level in hundredths, comparable with the height grids.
    ''' </summary>
    Public I_Min_Level As Int16
    Public Rand As Int32
    ''' <summary>
    ''' Highest rasterized surface per pixel; -32768 means no material.
    ''' </summary>
    Public TopHeights As Int16()()
    ''' <summary>
    ''' Lowest surface per pixel, filled only for preview jobs, starting at 32767 so any real height
    ''' is lower.
    ''' </summary>
    Public BottomHeights As Int16()()
    ''' <summary>
    ''' Tool-tip height per pixel, or the preview shade value during preview rasterization.
    ''' </summary>
    Public FinalHeights As Int16()()
    Public WidthPx As Int32
    Public HeightPx As Int32
    Public Job As c_Arbeitsgang
    Public Fräser As _Fräser
    Public Freds As New C_Fredpool(6)

    Public Sub New(AG As c_Arbeitsgang, Min_Level As Double, Border As Double,
                       Add_Border As Boolean, Preview As Boolean)

#Region "Bereich bestimmen"
        ' Z-oriented jobs ignore the empty-border split, except when the work area is a mask. The
        ' margin is twice the radius plus |Border| plus 25 pixels, e.g. 30 px radius and Border 10
        ' at Präzision 0.1 give 60+100+25 = 185.
        Me.Job = AG
        Me.Min_Level = Min_Level
        Me.I_Min_Level = Min_Level * 100
        Me.Preview = Preview
        Fräser = New _Fräser(AG.Tool, AG.Präzision, AG.Aufmass)
        Ignore_Rand = AG.Strategie = ToolOrientation.AlongZ
        If Globale_Variablen.STL.Arbeitsbereich = ClipMode.Mask Then Ignore_Rand = False
        Border = Border / AG.Präzision
        Rand = If(Add_Border, CInt(Fräser.Radius * 2 + Math.Abs(Border)), 0) + 25
        WidthPx = Math.Ceiling(Globale_Variablen.STL.Bereich.MaxCorner.X / AG.Präzision) + Rand * 2
        HeightPx = Math.Ceiling(Globale_Variablen.STL.Bereich.MaxCorner.Y / AG.Präzision) + Rand * 2
        Arrayfunktionen.ReDim_I16_2D(TopHeights, WidthPx, HeightPx, -32768)
        Arrayfunktionen.ReDim_I16_2D(FinalHeights, WidthPx, HeightPx, -32768)
        If AG.Preview Then Arrayfunktionen.ReDim_I16_2D(BottomHeights, WidthPx, HeightPx, 32767)

        For I = 0 To Globale_Variablen.STL.Vertices.Count - 1
            If I Mod 500 = 0 Then CAM_Status_Messages.CAM_MSG("STL_Triangle", Nothing, I / Globale_Variablen.STL.Vertices.Count, False)
            Triangle(Globale_Variablen.STL.Vertices(I))
        Next
        CAM_Status_Messages.CAM_MSG_CLR("STL_Triangle", RunState.None)

        ' Block machining shifts every non-empty height by the negated block zero Z, in
        ' hundredths.
        If Globale_Variablen.STL.Blockbearbeitung AndAlso Not AG.Preview Then
            Dim BH As UInt16 = -Globale_Variablen.STL.Blocknullpunkt().Z * 100
            For X = 0 To WidthPx - 1
                For Y As Integer = 0 To HeightPx - 1
                    If TopHeights(X)(Y) > -32768 Then TopHeights(X)(Y) += BH
                Next
            Next
        End If

        If Add_Border Then
            If Globale_Variablen.STL.Arbeitsbereich = ClipMode.Rect Then Add_Rect(Border)
            If Globale_Variablen.STL.Arbeitsbereich = ClipMode.Shape Then Add_Rand(Border)
            If Globale_Variablen.STL.Arbeitsbereich = ClipMode.Mask Then
                If Globale_Variablen.OBJ.Items.Count = 0 Then Add_Rand(Border) Else Create_Mask(Border)
            End If
            ' Empty pixels inside the mask are raised to the minimum level so the cutter treats
            ' them as floor. Preview then clears everything outside the mask.
            For X = 0 To WidthPx - 1
                For Y As Integer = 0 To HeightPx - 1
                    If Mask.GetPixelState(X, Y) <> 0 AndAlso TopHeights(X)(Y) = -32768 Then TopHeights(X)(Y) = I_Min_Level
                Next
            Next
            If Preview Then
                For X = 0 To WidthPx - 1
                    For Y As Integer = 0 To HeightPx - 1
                        If Mask.GetPixelState(X, Y) = 0 Then TopHeights(X)(Y) = -32768
                    Next
                Next
            End If

            If Preview AndAlso Globale_Variablen.STL.Umrisse.Count = 0 Then Globale_Variablen.STL.Umrisse = Extract_Umriss()

            ' Tabs are added after the mask so they write into the final surface.
            Add_Tabs()
        End If

#End Region

    End Sub
    Public Sub Calc()
        ' The minimum level must be applied before tool heights are computed, since they derive
        ' from TopHeights.
        Apply_Minlevel()

        If Job.Strategie = ToolOrientation.AlongZ Then Berechne_Z() : Exit Sub
        Berechne_XY()
        Smooth_Me()
        Smooth_Me()
    End Sub
    ''' <summary>
    ''' Far moves, over four stepovers, retract and rapid. Near moves sample the pixel line between
    ''' P and Q, take the lowest Get_Z of each 3×3 block, and travel at the highest such value, at
    ''' least max(P.Z, Q.Z). 0.5 is added beyond two stepovers, and Slow plunges with a feed stop
    ''' just above Q.
    ''' </summary>
    Public Sub Punkt_Anfahren(P As _Punkt.Point4D, Q As _Punkt.Point4D, Slow As Boolean, Z_Schritt As Double) ' Z_Schritt = Vorschub in Z
        Dim ZZZ As Double = mathematik.Max(Globale_Variablen.STL.Bereich.MaxCorner.Z + 0.5, Globale_Variablen.STL.Block.Z + 0.5)
        If _Punkt.Distance2D(P, Q) > Job.Schrittweite_Ist * 4 Then
            Globale_Variablen.Gcode.G00_Sicher(False)
            Globale_Variablen.STL.RapidXY(Q)
        Else
            ZZZ = mathematik.Max(P.Z, Q.Z)
            For I = 1 To _Punkt.Distance3D(P2B(P), P2B(Q)) - 1
                Dim PP As _Punkt.Point4D = _Punkt.Interp_Pos(P2B(P), P2B(Q), I)
                Dim RAH As Double = Double.MaxValue
                For XX = -1 To 1
                    For YY = -1 To 1
                        mathematik.SetIfLower(Get_Z(PP + New _Punkt.Point4D(XX, YY, 0, 0)), RAH)
                    Next
                Next
                mathematik.SetIfHigher(RAH, ZZZ)
            Next
            If _Punkt.Distance2D(P, Q) > Job.Schrittweite_Ist * 2 Then ZZZ += 0.5
            Globale_Variablen.STL.FeedZ(ZZZ, True)
            Globale_Variablen.STL.FeedXYZAt(Q, ZZZ)
        End If
        If Slow Then
            Globale_Variablen.STL.FeedZ(mathematik.Min(Q.Z + 0.5 + Z_Schritt, ZZZ), True)
            Globale_Variablen.STL.FeedZ(Q.Z, False)
        End If
    End Sub

#Region "Bodenauflösung"
    Public Sub Triangle(V As _Vertex)
        ' The shade runs from 50 for vertical faces to 100 for horizontal ones. The triangle is
        ' filled as two spans: edge First–Second against First–Third, then Second–Third against
        ' First–Third.
        Dim T As New _Vertex(V.Normal, P2B(V.First), P2B(V.Second), P2B(V.Third))
        Dim S As Int16 = (0.5 + Math.Abs(V.Normal.Z) / 2) * 100
        Teilstrecke(T.First, T.Second, T.First, T.Third, S)
        Teilstrecke(T.Second, T.Third, T.First, T.Third, S)
    End Sub
    ''' <summary>
    ''' Steps X by 0.999 toward S1P2.X and Y by ±0.999 between the two edges, so no pixel column or
    ''' row is skipped. Z is interpolated along each span, and only higher values overwrite
    ''' TopHeights, like a z-buffer.
    ''' </summary>
    Public Sub Teilstrecke(S1P1 As _Punkt.Point4D, S1P2 As _Punkt.Point4D, S2P1 As _Punkt.Point4D, S2P2 As _Punkt.Point4D, Shade As Int16)
        Dim X As Double = S1P1.X
        Dim I_X As Int32 = X
        If Not IntHelpers.I_Range(I_X, 0, WidthPx) Then Exit Sub
        Do
            Dim S1 As _Punkt.Point4D = Get_YZ(X, S1P1, S1P2)
            Dim S2 As _Punkt.Point4D = Get_YZ(X, S2P1, S2P2)
            Dim DF As Double = S2.Y - S1.Y
            Dim SchrittY As Double = If(S2.Y > S1.Y, 0.999, -0.999)
            Dim Y As Double = S1.Y
            Dim I_Y As Int32 = Y
            Do
                Dim Z As Double
                If DF = 0 Then Z = S1.Z Else Z = S1.Z + (Y - S1.Y) / DF * (S2.Z - S1.Z)
                If TopHeights(I_X)(I_Y) < Z Then
                    TopHeights(I_X)(I_Y) = Z : If Preview Then FinalHeights(I_X)(I_Y) = Shade
                End If
                If Preview AndAlso BottomHeights(I_X)(I_Y) > Z Then BottomHeights(I_X)(I_Y) = Z
                If Y <> S2.Y Then
                    Y += SchrittY
                    If (SchrittY > 0 AndAlso Y > S2.Y) OrElse (SchrittY < 0 AndAlso Y < S2.Y) Then Y = S2.Y
                    I_Y = Y
                Else
                    Exit Do
                End If
            Loop
            If X = S1P2.X Then Exit Do Else X = mathematik.Min(X + 0.999, S1P2.X)
            I_X = X
        Loop
    End Sub
    ''' <summary>
    ''' Point at X on segment P–Q by linear interpolation in 3D; a vertical segment, with DX 0,
    ''' returns P.
    ''' </summary>
    Public Function Get_YZ(X As Double, P As _Punkt.Point4D, Q As _Punkt.Point4D) As _Punkt.Point4D
        Dim DX As Double = Q.X - P.X
        If DX = 0 Then
            Return P
        Else
            Return _Linie.Interp_3D(New _Linie.Segment2(P, Q), (X - P.X) / DX)
        End If
    End Function

    ''' <summary>
    ''' Skips the outermost frame so that Randpixel can read all four neighbours without leaving the
    ''' grid.
    ''' </summary>
    Public Function Get_Randpixelliste() As List(Of PointLineHelpers.IntPoint)
        Dim L As New List(Of PointLineHelpers.IntPoint)
        For X = 1 To WidthPx - 2
            For Y As Integer = 1 To HeightPx - 2
                If Randpixel(X, Y) Then L.Add(New PointLineHelpers.IntPoint(X, Y))
            Next
        Next
        Return L
    End Function
    Public Function Randpixel(X As Int32, Y As Int32) As Boolean
        If TopHeights(X)(Y) <> -32768 Then Return False
        Return (TopHeights(X + 1)(Y) <> -32768 OrElse TopHeights(X - 1)(Y) <> -32768 OrElse TopHeights(X)(Y + 1) <> -32768 OrElse TopHeights(X)(Y - 1) <> -32768) AndAlso Y <> 0
    End Function

    ''' <summary>
    ''' Raises heights below the minimum level and leaves empty pixels empty.
    ''' </summary>
    Public Sub Apply_Minlevel()
        For X = 0 To WidthPx - 1
            For Y As Integer = 0 To HeightPx - 1
                If TopHeights(X)(Y) > -32768 AndAlso TopHeights(X)(Y) < I_Min_Level Then TopHeights(X)(Y) = I_Min_Level
            Next
        Next
    End Sub
    ''' <summary>
    ''' Returns the raw TopHeights value in hundredths at the clamped pixel, without converting to
    ''' world units.
    ''' </summary>
    Public Function Get_Pixel(P As _Punkt.Point4D) As Single
        Return TopHeights(mathematik.Clamp(P2B(P).X, 0, WidthPx - 1))(mathematik.Clamp(P2B(P).Y, 0, HeightPx - 1))
    End Function


#End Region

    ''' <summary>
    ''' Carries one row index to a worker thread, which runs the flat or shaped-cutter kernel for
    ''' that row of the parent bitmap.
    ''' </summary>
    Public Class Calc_Fred
        Private Parent As StlBitmap
        Private Y As Int32
        Public Sub New(Parent As StlBitmap, Y As Int32)
            Me.Parent = Parent
            Me.Y = Y
        End Sub
        Public Sub Calc()
            If Parent.Fräser.Flach Then Parent.Calc_Line_Flach_XY(Y) Else Parent.Calc_Line_Rund_XY(Y)
        End Sub
    End Class
End Class
End Namespace
