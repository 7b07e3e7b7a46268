' Turns a pocket machining item into a raster with 2 bits per pixel and derives roughing paths
' from it. The constructor scales the item's bounding box into pixels and adds a margin.
' Paint_Objekt scan-fills the outline and islands, then shrinks or grows regions by stamping
' discs, depending on the clearing strategy, and passes the traced wall lines to Räumer. Räumen
' then repeats one pass per level: it collects pocket pixels that border cleared ones, traces them
' into ordered contours and converts them to world coordinates. It then erases a stepover-wide
' band along those contours, so each pass moves one ring further. All raster access goes through
' SetPixel and GetPixelState, and the Rand state marks pixels that have been collected but not yet
' traced.
Namespace Calleza
Public Class PocketRasterizer

    ''' <summary>
    ''' Indexed (X &gt;&gt; 3)(Y &gt;&gt; 2), so each ULong holds an 8×4 pixel tile. Pixel (X And 7,
    ''' Y And 3) occupies bit pair 2 * ((X And 7) + 8 * (Y And 3)).
    ''' </summary>
    Public PixelBits()() As ULong

    ''' <summary>
    ''' Tile counts, each two tiles larger than the pixel size needs (see Resize).
    ''' </summary>
    Public BlockCountX, BlockCountY As Integer
    Public WidthPx, HeightPx As Integer
    ''' <summary>
    ''' World-space box around the outline, its offset and the approach point. Its MinCorner maps to
    ''' pixel (Rand, Rand).
    ''' </summary>
    Public Bereich As BoundingBox

    ''' <summary>
    ''' Margin in pixels between Bereich and each raster border.
    ''' </summary>
    Public Rand As Integer

    ''' <summary>
    ''' World units per pixel.
    ''' </summary>
    Public Auflösung As Double
    ''' <summary>
    ''' Stepover in pixels. Räumen also uses it as the radius of the band erased between levels.
    ''' </summary>
    Public Zustellung As Integer

    ''' <summary>
    ''' Edge length in pixels of the tiles tracked in Active_Blocks. It is independent of the 8×4
    ''' storage tiles.
    ''' </summary>
    Public Blocksize As Integer

    Public Objekt As MachiningItem

    ''' <summary>
    ''' Upper bit of every pair set. Tile And Block_Pocket is nonzero only if some pixel in the tile
    ''' has state 2 or 3.
    ''' </summary>
    Public Block_Pocket As ULong

    Public Räumer As _Parallelräumer

    ''' <summary>
    ''' Row half-widths of the disc radius last requested from Geometrietabellen, indexed by row
    ''' offset dy.
    ''' </summary>
    Private SinAcos() As Integer
    Private Last_SinAcos As Integer = -1

    ''' <summary>
    ''' ORs(state)(slot) is the bit pattern of a 2-bit state at pixel slot 0..31. ANDs(slot) clears
    ''' that slot's two bits.
    ''' </summary>
    Private ORs()() As ULong
    Private ANDs(32) As ULong

    ''' <summary>
    ''' One bit per Blocksize tile, set where the last Get_Randpixelliste_Fast found boundary
    ''' pixels. It starts all set, so the first pass scans every tile.
    ''' </summary>
    Private Active_Blocks As BitRaster

    ''' <summary>
    ''' Rand pixels in the order that Trace or Dummysort walked them.
    ''' </summary>
    Public Sortedrandpixel As List(Of PointLineHelpers.IntPoint)

    ''' <summary>
    ''' Follow's search order: the four direct neighbours, then the four diagonals, then the 16
    ''' pixels of the ring at distance 2 going round. The outer ring lets a chain bridge a one-pixel
    ''' gap.
    ''' </summary>
    Public FX() As Integer = {+1, 0, -1, 0, +1, -1, -1, +1, +2, +2, +2, +1, 0, -1, -2, -2, -2, -2, -2, -1, 0, +1, +2, +2}
    Public FY() As Integer = {0, +1, 0, -1, +1, +1, -1, -1, 0, +1, +2, +2, +2, +2, +2, +1, 0, -1, -2, -2, -2, -2, -2, -1}

    ''' <summary>
    ''' The eight neighbour directions in ring order. Index 0 repeats index 8 and index 9 repeats
    ''' index 1, so Check_Gleichlauf can read i - 1 and i + 1 for every i from 1 to 8.
    ''' </summary>
    Public Nachbar_X() As Integer = {0, 1, 1, 1, 0, -1, -1, -1, 0, 1}
    Public Nachbar_Y() As Integer = {1, 1, 0, -1, -1, -1, 0, 1, 1, 1}


    Public Sub New()

        ' Example for slot 5: ORs(1) = bit 10, ORs(2) = bit 11, ORs(3) = both bits, and ANDs(5)
        ' clears bits 10 and 11.
        ReDim_UI64_2D(ORs, 4, 32)

        For MulXY As UInt64 = 0 To 31

            ORs(0)(MulXY) = 0
            ORs(1)(MulXY) = B_64(MulXY * 2)
            ORs(2)(MulXY) = B_64(MulXY * 2 + 1)
            ORs(3)(MulXY) = ORs(1)(MulXY) + ORs(2)(MulXY)

            ANDs(MulXY) = &HFFFFFFFFFFFFFFFFUL - ORs(3)(MulXY)

            Block_Pocket = Block_Pocket Or B_64(MulXY * 2 + 1)

        Next

    End Sub

    ''' <summary>
    ''' Sets the scale, margin and raster size for one item. Paint_Objekt or Räumen must follow.
    ''' </summary>
    Public Sub New(Räumer As _Parallelräumer, Objekt As MachiningItem, Zustellung As Double, Präzisionsfaktor As Double)

        Me.New
        Me.Räumer = Räumer
        Me.Objekt = Objekt

        ' Example: Zustellung 2 and Präzisionsfaktor 8 give 0.25 units per pixel and a stepover of
        ' 8 pixels. The pixel stepover always equals Präzisionsfaktor, rounded to an Integer.
        Auflösung = Zustellung / Präzisionsfaktor
        Me.Zustellung = Zustellung / Auflösung

        Bereich = New BoundingBox({Objekt.OffsetOutline, Objekt.Outline})
        If Objekt.Has_Anfahrpunkt Then
            Bereich.Check(Objekt.Anfahrpunkt)
        End If

        ' Twice the sum of stepover and tool radius in pixels, plus 2. Example: 8 px stepover and
        ' tool radius 3 at 0.25 give (8 + 12) * 2 + 2 = 42.
        Rand = (Me.Zustellung + T_R(Objekt.RoughTool) / Auflösung) * 2 + 2

        ' The Double sizes are rounded to Integer when they are passed.
        Me.Resize(Bereich.Size.X / Auflösung + 2 * Rand, Bereich.Size.Y / Auflösung + 2 * Rand)
        ' With the 8 px stepover from the example this is 18.
        Me.Blocksize = Me.Zustellung + 10

        Active_Blocks = New BitRaster(Me.WidthPx \ Me.Blocksize + 2, Me.HeightPx \ Me.Blocksize + 2, True)

    End Sub

    Public Sub New(LX As Integer, LY As Integer)

        Me.New
        Me.Resize(LX, LY)

    End Sub

    ''' <summary>
    ''' Reallocates PixelBits and drops earlier content. The two spare tiles per axis leave room for
    ''' reads slightly beyond the last pixel.
    ''' </summary>
    Public Sub Resize(LX As Integer, LY As Integer)

        Me.WidthPx = LX
        Me.HeightPx = LY

        BlockCountX = (LX >> 3) + 2
        BlockCountY = (LY >> 2) + 2

        ReDim_UI64_2D(PixelBits, BlockCountX, BlockCountY)

    End Sub

    ''' <summary>
    ''' Paints the initial region states for the item's Räumstrategie. Where walls exist, it also
    ''' traces them into Räumer.Boundaries in world coordinates.
    ''' </summary>
    Public Sub Paint_Objekt()

        Dim Innenliste As New List(Of Contour)
        For Each Insel In Objekt.Inseln
            Innenliste.Add(ContourToBitmap(OBJ.Items(Insel).OffsetOutline))
        Next

        Dim Auspolygonliste As New List(Of Contour)
        Auspolygonliste.Add(ContourToBitmap(Objekt.OffsetOutline))
        ' The outer outline comes first, then the islands. The scan fill pairs crossings by
        ' even-odd order, so islands become holes.
        Auspolygonliste.AddRange(Innenliste)

        Dim Räumstrategie As PocketKind = Objekt.Räumstrategie

        ' Without islands, inner and outer peeling fall back to plain Peel.
        If Innenliste.Count = 0 Then
            Select Case Räumstrategie
                Case PocketKind.Peel_I, PocketKind.Peel_O
                    Räumstrategie = PocketKind.Peel
            End Select
        End If

        Select Case Räumstrategie

            Case PocketKind.Parallel

                ' Parallel: the pocket is filled, then every Pocket pixel next to Empty (after
                ' sliver removal) gets an Empty disc of radius Zustellung / 2, so the pocket
                ' shrinks by half a stepover.
                Me.Paint_Polygons(Auspolygonliste, EdgePolicy.Pocket)
                Me.Paint_Randpixel(Get_Randpixelliste_Fast(True), Zustellung / 2, EdgePolicy.Empty)

            Case PocketKind.Peel

                ' Block_All puts state 1 in every pixel, then the pocket is carved out. Pocket
                ' pixels touching Blocked receive Blocked discs, which pulls the pocket back half
                ' a stepover from the wall.
                Me.Block_All()
                Me.Paint_Polygons(Auspolygonliste, EdgePolicy.Pocket)

                Me.Paint_Randpixel(Get_Randpixelliste(EdgePolicy.Blocked), Zustellung / 2, EdgePolicy.Blocked)

                Dim IAussenliste As New List(Of Contour)
                IAussenliste.Add(Objekt.Outline)
                For Each Innensel In Objekt.Inseln
                    IAussenliste.Add(OBJ.Items(Innensel).OffsetOutline)
                Next

                ' A second collection yields the pulled-back wall line. Trace turns those pixels
                ' back to Pocket, and the reversed world contours become Boundaries.
                Dim RP = Get_Randpixelliste(EdgePolicy.Blocked)
                For Each Kontur In Trace(RP, 0)
                    Räumer.Boundaries.Add(BitmapToContour(Kontur).Umdrehen)
                Next

                If Objekt.Has_Anfahrpunkt Then

                    ' Line from the approach point to the start of the first roughing segment, in
                    ' pixel coordinates.
                    Dim Ek As New Contour(PointToBitmap(Objekt.Anfahrpunkt.First), PointToBitmap(Objekt.RoughSegments(0).First))
                    Dim Sek = Ek.Interpolationskontur(1, 0, True, False)

                    ' Pocket discs of tool radius + 2 px along the whole line open a channel, even
                    ' through Blocked pixels.
                    Me.Paint_Randpixel(Sek.Pixelliste, T_R(Objekt.RoughTool) / Auflösung + 2, EdgePolicy.Pocket)

                    ' Drops tool diameter × 2 in pixels from the point list but keeps at least
                    ' tool radius in pixels. Example with D 6, R 3 at 0.25: 100 points become 52,
                    ' and 30 points become 12.
                    Sek.Count = Clamp(CInt(Sek.Count - T_D(Objekt.RoughTool) / Auflösung * 2), CInt(T_R(Objekt.RoughTool) / Auflösung), Integer.MaxValue)

                    ' Empty along the shortened part seeds the cleared region from the approach
                    ' side, while the last part of the channel stays Pocket.
                    Me.Paint_Randpixel(Sek.Pixelliste, T_R(Objekt.RoughTool) / Auflösung + 2, EdgePolicy.Empty)

                Else

                    ' With no approach point, the plunge goes where the largest disc fitting
                    ' inside Pocket is found. The radius starts at 1.
                    Dim bestkreis As New _Punkt.Point4D(0, 0, 0, 1)

                    ' Coarse 20 px grid. The best radius is shared, so a grid point is grown only
                    ' while it beats the current best by one more pixel.
                    For x = 1 To WidthPx - 2 Step 20
                        For y As Integer = 1 To HeightPx - 2 Step 20
                            If GetPixelState(x, y) = EdgePolicy.Pocket Then
                                While Check_Radius(x, y, bestkreis.Radius + 1)
                                    bestkreis = New _Punkt.Point4D(x, y, 0, bestkreis.Radius + 1)
                                End While
                            End If
                        Next
                    Next

                    ' Refines within ±20 px of the coarse best, testing each position only for
                    ' best radius + 1. The x bounds are fixed when the loop starts, while the y
                    ' bounds are reread for each x. G_Safe treats outside positions as Empty,
                    ' which rejects them.
                    For x = bestkreis.X - 20 To bestkreis.X + 20
                        For y As Double = bestkreis.Y - 20 To bestkreis.Y + 20
                            If G_Safe(x, y) = EdgePolicy.Pocket AndAlso Check_Radius(x, y, bestkreis.Radius + 1) Then
                                bestkreis = New _Punkt.Point4D(x, y, 0, bestkreis.Radius + 1)
                            End If
                        Next
                    Next

                    ' Clears a disc one pixel smaller than the one found. The plunge point is
                    ' stored in world units, with its radius scaled by Auflösung.
                    Me.Fill_Kreis(bestkreis.X, bestkreis.Y, bestkreis.Radius - 1, EdgePolicy.Empty)
                    Räumer.Eintauchpunkt = BitmapToContour(New Contour(bestkreis))

                End If

            Case PocketKind.Peel_I

                ' Only the outer outline is carved from Blocked and pulled back. Islands are then
                ' painted Empty, and Pocket discs around pixels bordering Empty turn each island
                ' rim back into Pocket. In this case Empty exists only inside islands.
                If Innenliste.Count Then

                    Me.Block_All()
                    Me.Paint_Polygons(ContourToBitmap(Objekt.OffsetOutline), EdgePolicy.Pocket)
                    Me.Paint_Randpixel(Get_Randpixelliste(EdgePolicy.Blocked), Zustellung / 2, EdgePolicy.Blocked)
                    Me.Paint_Polygons(Innenliste, EdgePolicy.Empty)
                    Me.Paint_Randpixel(Get_Randpixelliste(EdgePolicy.Empty), Zustellung / 2, EdgePolicy.Pocket)

                    Dim RP = Get_Randpixelliste(EdgePolicy.Blocked)
                    For Each Kontur In Trace(RP, 0)
                        Räumer.Boundaries.Add(BitmapToContour(Kontur).Umdrehen)
                    Next

                End If

            Case PocketKind.Peel_O

                If Innenliste.Count Then

                    ' The area outside the outline keeps its initial state. The outline is filled
                    ' and grown by Pocket discs around pixels bordering Empty, without sliver
                    ' removal. Islands are then painted Blocked and the pocket is pulled back from
                    ' them, so only island walls become Boundaries.
                    Me.Paint_Polygons(ContourToBitmap(Objekt.OffsetOutline), EdgePolicy.Pocket)
                    Me.Paint_Randpixel(Get_Randpixelliste_Fast(False), Zustellung / 2, EdgePolicy.Pocket)
                    Me.Paint_Polygons(Innenliste, EdgePolicy.Blocked)
                    Me.Paint_Randpixel(Get_Randpixelliste(EdgePolicy.Blocked), Zustellung / 2, EdgePolicy.Blocked)

                    Dim RP = Get_Randpixelliste(EdgePolicy.Blocked)
                    For Each Kontur In Trace(RP, 0)
                        Räumer.Boundaries.Add(BitmapToContour(Kontur).Umdrehen)
                    Next

                End If

        End Select

    End Sub

    ''' <summary>
    ''' Runs Paint_Objekt, then one pass per level until no boundary pixels remain or the same
    ''' boundary repeats.
    ''' </summary>
    Public Sub Räumen()

        Paint_Objekt()

        Dim Lastrand As New List(Of PointLineHelpers.IntPoint)
        Dim Level = 0
        Do

            ' Sliver removal runs only for Parallel.
            Dim Randpixel = Get_Randpixelliste_Fast(Objekt.Räumstrategie = PocketKind.Parallel)

            If Randpixel.Count = 0 Then Exit Sub

            ' The same count with the same points in the same order means the last erase changed
            ' nothing, so the loop stops instead of repeating forever.
            If Randpixel.Count = Lastrand.Count Then
                Dim Neuerrand = False
                For i = 0 To Randpixel.Count - 1
                    If Randpixel(i).X <> Lastrand(i).X OrElse Randpixel(i).Y <> Lastrand(i).Y Then
                        Neuerrand = True
                        Exit For
                    End If
                Next
                If Neuerrand = False Then Exit Sub
            End If

            Lastrand = Randpixel

            Dim RKL As New List(Of Contour)
            ' Each traced contour is converted to world units and simplified with a 1.5 px
            ' tolerance, then fitted with arcs at 2.5 px. The arc form is stored, and a flattened
            ' copy with Tag_I kept is stored if it has at least 2 points.
            For Each Kontur In Trace(Randpixel, Level)
                Kontur = BitmapToContour(Kontur).Simplify(Auflösung * 1.5, True)
                Dim Bogenkontur = Kontur.Simplify_2_Bogen(Auflösung * 2.5)
                Räumer.ArcClearingContours.Add(Bogenkontur)

                Dim RK = Bogenkontur.To_Kontur(ContourKind.None)
                RK.Tag_I = Kontur.Tag_I

                If RK.Count >= 2 Then Räumer.ClearingContours.Add(RK)

                RKL.Add(RK)
            Next

            ' Erases discs of radius Zustellung along the simplified paths rather than the raw
            ' pixels, so the next ring is measured from the path actually emitted.
            Me.Paint_Refinedrandpixel(RKL, Zustellung, EdgePolicy.Empty)

            Level += 1

        Loop While Level <= 10000

        For Each Kontur In Räumer.Boundaries
            ' Collects boundary segments against all clearing contours with a 2 px tolerance in
            ' world units.
            Räumer.Boundaysegments.AddRange(Kontur.Get_Boundary_Segments(Räumer.ClearingContours, Auflösung * 2))
        Next

        Neuzeichnen(PreviewOptimization.Normal, "")

    End Sub

    Private Sub Paint_Polygons(K As Contour, P As EdgePolicy)

        Dim KL As New List(Of Contour)
        KL.Add(K)
        Paint_Polygons(KL, P)

    End Sub

    ''' <summary>
    ''' Even-odd scanline fill at pixel centres (Y + 0.5). Example: crossings 3.2, 10.7, 5 and 8
    ''' sort to 3.2, 5, 8, 10.7, which fills x 3..5 and 8..11 because CInt rounds.
    ''' </summary>
    Private Sub Paint_Polygons(K As List(Of Contour), F As EdgePolicy)

        For Y As Integer = 0 To HeightPx - 1

            Dim XL As New List(Of Double)

            For Each Kontur In K
                XL.AddRange(Kontur.Schnittpunktliste(Y + 0.5))
            Next
            XL.Sort()

            ' A row with an odd number of crossings is left unchanged.
            If XL.Count Mod 2 = 0 Then

                For i = 0 To XL.Count - 1 Step 2
                    For x As Integer = CInt(XL(i)) To CInt(XL(i + 1))
                        Me.SetPixel(x, Y, F)
                    Next
                Next

            End If
        Next

    End Sub

    ''' <summary>
    ''' Sweeps a disc of radius R along each contour. Steps of at most one pixel stamp only the
    ''' offset list that Kpl gives for that step, while larger jumps stamp a full disc.
    ''' </summary>
    Public Sub Paint_Refinedrandpixel(K As List(Of Contour), R As Integer, F As EdgePolicy)

        Me.SinAcos = Geometrietabellen.Get_SinAcos(R)
        Dim Kpl As New c_Kreispixelliste(R, Me.SinAcos)

        Dim LPI As New PointLineHelpers.IntPoint

        For Each Kontur In K

            ' Resamples at 0.25 px so consecutive rounded points rarely differ by more than one
            ' pixel.
            Kontur = Me.ContourToBitmap(Kontur).Interpolationskontur(0.25, 0, False, False)

            For i = 0 To Kontur.Count - 1

                Dim AktPI As New PointLineHelpers.IntPoint(Kontur.Points(i))

                Dim dX = AktPI.X - LPI.X
                Dim dY = AktPI.Y - LPI.Y

                ' LPI is kept from the end of the previous contour, so a new contour's first point
                ' usually takes the full disc. Points that round to the same pixel are skipped.
                If Math.Abs(dX) < 2 AndAlso Math.Abs(dY) < 2 Then

                    If dX = 0 AndAlso dY = 0 Then Continue For

                    Dim M = Kpl.Get_Liste(dX, dY)

                    For j = 0 To M.Count - 1
                        Me.SetPixel(AktPI.X + M.OffsetsX(j), AktPI.Y + M.OffsetsY(j), F)
                    Next

                Else

                    Me.Fill_Kreis(AktPI.X, AktPI.Y, R, F)

                End If

                LPI = AktPI

            Next

        Next

    End Sub

    ''' <summary>
    ''' Same sweep over Sortedrandpixel. A repeated pixel is not skipped, so Get_Liste(0, 0) is used
    ''' for it.
    ''' </summary>
    Public Sub Paint_Sortedrandpixel(R As Integer, F As EdgePolicy)

        Me.SinAcos = Geometrietabellen.Get_SinAcos(R)
        Dim Kpl As New c_Kreispixelliste(R, Me.SinAcos)

        Dim LPI As New PointLineHelpers.IntPoint

        For Each AktPI In Sortedrandpixel

            Dim dX = AktPI.X - LPI.X
            Dim dY = AktPI.Y - LPI.Y

            If Math.Abs(dX) < 2 AndAlso Math.Abs(dY) < 2 Then

                Dim M = Kpl.Get_Liste(dX, dY)

                For j = 0 To M.Count - 1
                    Me.SetPixel(AktPI.X + M.OffsetsX(j), AktPI.Y + M.OffsetsY(j), F)
                Next

            Else

                Me.Fill_Kreis(AktPI.X, AktPI.Y, R, F)

            End If

            LPI = AktPI

        Next

    End Sub

    ''' <summary>
    ''' Like the sweep above, but the step is measured against the point Intpuma.Closest returns
    ''' rather than the previous list entry.
    ''' </summary>
    Public Sub Paint_Randpixel(L As List(Of PointLineHelpers.IntPoint), R As Integer, F As EdgePolicy)

        Dim Intpuma As New c_Intpuma(WidthPx, HeightPx)

        Me.SinAcos = Geometrietabellen.Get_SinAcos(R)
        Dim Kpl As New c_Kreispixelliste(R, Me.SinAcos)

        For Each AktPI In L

            Dim MinPI = Intpuma.Closest(AktPI)

            Dim dX = AktPI.X - MinPI.X
            Dim dY = AktPI.Y - MinPI.Y

            If Math.Abs(dX) < 2 AndAlso Math.Abs(dY) < 2 Then

                Dim M = Kpl.Get_Liste(dX, dY)

                For j = 0 To M.Count - 1
                    Me.SetPixel(AktPI.X + M.OffsetsX(j), AktPI.Y + M.OffsetsY(j), F)
                Next

            Else

                Me.Fill_Kreis(AktPI.X, AktPI.Y, R, F)

            End If

        Next

    End Sub

    ''' <summary>
    ''' Writes outside the image are ignored. Example: (13, 6) goes to tile (1, 1), slot 5 + 16 =
    ''' 21, bits 42 and 43.
    ''' </summary>
    Public Sub SetPixel(X As Integer, Y As Integer, P As EdgePolicy)

        If X < 0 OrElse Y < 0 OrElse X >= WidthPx OrElse Y >= HeightPx Then Exit Sub

        Dim BX As Integer = X >> 3
        Dim BY As Integer = Y >> 2

        Dim MulXY = (X And &H7) + ((Y And &H3) << 3)

        PixelBits(BX)(BY) = (PixelBits(BX)(BY) And ANDs(MulXY)) Or ORs(P)(MulXY)

    End Sub

    ''' <summary>
    ''' No bounds check, so callers must keep X and Y inside the allocated tiles.
    ''' </summary>
    Public Function GetPixelState(X As Integer, Y As Integer) As Integer
        Return (PixelBits(X >> 3)(Y >> 2) >> (((X And &H7) + ((Y And &H3) << 3)) << 1)) And &H3UL
    End Function

    ''' <summary>
    ''' Outside the image it reports Empty.
    ''' </summary>
    Public Function G_Safe(X As Integer, Y As Integer) As Integer
        If X < 0 OrElse Y < 0 OrElse X >= WidthPx OrElse Y >= HeightPx Then Return EdgePolicy.Empty
        Return (PixelBits(X >> 3)(Y >> 2) >> (((X And &H7) + ((Y And &H3) << 3)) << 1)) And &H3UL
    End Function

    ''' <summary>
    ''' 0x55 per byte sets the low bit of every pair, which gives every pixel, padding included,
    ''' state 1.
    ''' </summary>
    Public Sub Block_All()

        For BBX = 0 To Me.BlockCountX
            For BBY = 0 To Me.BlockCountY
                Me.PixelBits(BBX)(BBY) = &H5555555555555555
            Next
        Next

    End Sub

    ''' <summary>
    ''' Uses the half-width table per row and mirrors it into four quadrants. Axis pixels are
    ''' written twice, and R below 1 paints nothing.
    ''' </summary>
    Public Sub Fill_Kreis(X As Integer, Y As Integer, R As Integer, P As EdgePolicy)

        If R < 1 Then Exit Sub

        If R <> Last_SinAcos Then Me.SinAcos = Geometrietabellen.Get_SinAcos(R)

        For dy = 0 To R
            For dx = 0 To Me.SinAcos(dy)
                Me.SetPixel(X + dx, Y - dy, P)
                Me.SetPixel(X + dx, Y + dy, P)
                Me.SetPixel(X - dx, Y - dy, P)
                Me.SetPixel(X - dx, Y + dy, P)
            Next
        Next

    End Sub

    ''' <summary>
    ''' True only if R &gt;= 2, the disc lies inside the image and its outline pixels are all
    ''' Pocket. Rows go from dy = R down to 0, and each row tests only from the previous row's
    ''' half-width to its own, so interior pixels are not read.
    ''' </summary>
    Public Function Check_Radius(PX As Integer, PY As Integer, R As Integer) As Boolean

        If R < 2 OrElse PX - R < 0 OrElse PY - R < 0 OrElse PX + R > WidthPx - 1 OrElse PY + R > HeightPx - 1 Then Return False

        If R <> Last_SinAcos Then Me.SinAcos = Geometrietabellen.Get_SinAcos(R)

        Dim Letztepixel = 0

        For dy = R To 0 Step -1

            For dx = Letztepixel To Me.SinAcos(dy)
                If Me.GetPixelState(PX + dx, PY - dy) <> EdgePolicy.Pocket OrElse Me.GetPixelState(PX + dx, PY + dy) <> EdgePolicy.Pocket OrElse Me.GetPixelState(PX - dx, PY - dy) <> EdgePolicy.Pocket OrElse Me.GetPixelState(PX - dx, PY + dy) <> EdgePolicy.Pocket Then Return False
            Next

            Letztepixel = Me.SinAcos(dy)

        Next

        Return True

    End Function

    ''' <summary>
    ''' Scans only Blocksize tiles whose 3×3 neighbourhood was active in the last pass. It marks
    ''' Pocket pixels bordering Empty as Rand and makes the tiles that produced any the new active
    ''' set.
    ''' </summary>
    Public Function Get_Randpixelliste_Fast(Verfeinern As Boolean) As List(Of PointLineHelpers.IntPoint)

        Dim Randpixelliste As New List(Of PointLineHelpers.IntPoint)
        Dim Active_Blocks_New As New BitRaster(Active_Blocks.Width, Active_Blocks.Height, False)

        For BX = 0 To Active_Blocks.Width
            For BY = 0 To Active_Blocks.Height

                Dim Neuerblock = False
                For dx = -1 To 1
                    For dy = -1 To 1
                        If BX + dx >= 0 AndAlso BY + dy >= 0 AndAlso BX + dx < Active_Blocks.Width AndAlso BY + dy < Active_Blocks.Height AndAlso Active_Blocks.GetBit(BX + dx, BY + dy) = 1 Then
                            Neuerblock = True
                            GoTo weiter
                        End If
                    Next
                Next
weiter:

                If Neuerblock Then

                    If Verfeinern Then
                        ' Sliver removal: a non-Empty pixel with Empty at x - 1 and x + 2 (or at y
                        ' - 1 and y + 2) becomes Empty. In Empty,P,P,Empty the first P is cleared
                        ' and the second then sees Empty on its left. The 2..size - 3 clamp keeps
                        ' those probes inside the image.
                        For x = Max(BX * Blocksize, 2) To Min(BX * Blocksize + Blocksize - 1, WidthPx - 3)
                            For y As Integer = Max(BY * Blocksize, 2) To Min(BY * Blocksize + Blocksize - 1, HeightPx - 3)
                                If GetPixelState(x, y) <> EdgePolicy.Empty Then
                                    If GetPixelState(x - 1, y) = EdgePolicy.Empty AndAlso GetPixelState(x + 2, y) = EdgePolicy.Empty Then
                                        SetPixel(x, y, EdgePolicy.Empty)
                                    ElseIf GetPixelState(x, y - 1) = EdgePolicy.Empty AndAlso GetPixelState(x, y + 2) = EdgePolicy.Empty Then
                                        SetPixel(x, y, EdgePolicy.Empty)
                                    End If
                                End If
                            Next
                        Next
                    End If

                    For x = BX * Blocksize To BX * Blocksize + Blocksize - 1
                        For y As Integer = BY * Blocksize To BY * Blocksize + Blocksize - 1
                            If x < WidthPx AndAlso y < HeightPx AndAlso Randpixel(x, y, EdgePolicy.Empty) Then
                                Randpixelliste.Add(New PointLineHelpers.IntPoint(x, y))
                                SetPixel(x, y, EdgePolicy.Rand)

                                ' Neuerblock is reused as a once-per-tile flag for marking the
                                ' tile active.
                                If Neuerblock Then
                                    Active_Blocks_New.SetBit(BX, BY)
                                    Neuerblock = False
                                End If

                            End If
                        Next
                    Next

                End If

            Next
        Next

        ' Tiles that found nothing drop out, so finished areas stop being scanned.
        Active_Blocks = Active_Blocks_New

        Return Randpixelliste

    End Function

    ''' <summary>
    ''' Full scan over 8×4 tiles 1..BlockCountX - 1 that contain a state 2 or 3 pixel. It marks
    ''' Pocket pixels with a 4-neighbour of state Typ as Rand, after optional sliver removal.
    ''' </summary>
    Public Function Get_Randpixelliste(Typ As EdgePolicy, Optional Verfeinern As Boolean = False) As List(Of PointLineHelpers.IntPoint)

        Dim Randpixelliste As New List(Of PointLineHelpers.IntPoint)

        If Verfeinern Then

            For BX = 1 To Me.BlockCountX - 1
                For BY = 1 To Me.BlockCountY - 1

                    If Me.PixelBits(BX)(BY) <> 0 AndAlso (Me.PixelBits(BX)(BY) And Block_Pocket) <> 0 Then
                        For x = BX * 8 To BX * 8 + 7
                            For y As Integer = BY * 4 To BY * 4 + 3
                                If GetPixelState(x, y) <> EdgePolicy.Empty Then
                                    If GetPixelState(x - 1, y) = EdgePolicy.Empty AndAlso GetPixelState(x + 2, y) = EdgePolicy.Empty Then
                                        SetPixel(x, y, EdgePolicy.Empty)
                                    ElseIf GetPixelState(x, y - 1) = EdgePolicy.Empty AndAlso GetPixelState(x, y + 2) = EdgePolicy.Empty Then
                                        SetPixel(x, y, EdgePolicy.Empty)
                                    End If
                                End If
                            Next
                        Next
                    End If

                Next
            Next
        End If

        For BX = 1 To Me.BlockCountX - 1
            For BY = 1 To Me.BlockCountY - 1

                If (Me.PixelBits(BX)(BY) And Block_Pocket) <> 0 Then
                    For x = BX * 8 To BX * 8 + 7
                        For y As Integer = BY * 4 To BY * 4 + 3
                            If Randpixel(x, y, Typ) Then
                                Randpixelliste.Add(New PointLineHelpers.IntPoint(x, y))
                                SetPixel(x, y, EdgePolicy.Rand)
                            End If
                        Next
                    Next
                End If

            Next
        Next

        Return Randpixelliste

    End Function

    ''' <summary>
    ''' Pocket pixel with at least one of its four direct neighbours in state Typ.
    ''' </summary>
    Public Function Randpixel(IX As Integer, IY As Integer, Typ As EdgePolicy) As Boolean

        If GetPixelState(IX, IY) <> EdgePolicy.Pocket Then Return False

        If GetPixelState(IX + 1, IY) = Typ OrElse GetPixelState(IX - 1, IY) = Typ OrElse GetPixelState(IX, IY + 1) = Typ OrElse GetPixelState(IX, IY - 1) = Typ Then Return True

        Return False

    End Function

    ''' <summary>
    ''' Chains Rand pixels with Follow into Sortedrandpixel and turns each one back to Pocket, so it
    ''' is taken only once.
    ''' </summary>
    Public Sub Dummysort(L As List(Of PointLineHelpers.IntPoint))

        Me.Sortedrandpixel = New List(Of PointLineHelpers.IntPoint)

        For Each PI1 In L

            If GetPixelState(PI1.X, PI1.Y) <> EdgePolicy.Rand Then Continue For

            SetPixel(PI1.X, PI1.Y, EdgePolicy.Pocket)
            Sortedrandpixel.Add(PI1)

            Do While True
                PI1 = Follow(PI1)
                ' Follow returns X = 0 when no Rand pixel is within reach.
                If PI1.X = 0 Then Exit Do
                SetPixel(PI1.X, PI1.Y, EdgePolicy.Pocket)
                Sortedrandpixel.Add(PI1)
            Loop

        Next

    End Sub

    ''' <summary>
    ''' Links Rand pixels into contours and turns each visited pixel back to Pocket. Dead ends are
    ''' handled by reversing once and then backtracking, and the longest chain seen is kept.
    ''' </summary>
    Public Function Trace(RPL As List(Of PointLineHelpers.IntPoint), Optional Level As Integer = 0) As List(Of Contour)

        Me.Sortedrandpixel = New List(Of PointLineHelpers.IntPoint)

        Dim L As New List(Of Contour)
        Dim K As New Contour(Level)

        For Each PI1 In RPL

            If GetPixelState(PI1.X, PI1.Y) <> EdgePolicy.Rand Then Continue For

            Dim Längsteskontur As New Contour(Level)

            Dim auf1 = True

            SetPixel(PI1.X, PI1.Y, EdgePolicy.Pocket)
            K.Add(PI1)
            Sortedrandpixel.Add(PI1)

            Do While True
                PI1 = Follow(PI1)
                If PI1.X = 0 Then
                    ' A chain of more than 10 points whose ends lie within 3 px is taken as closed
                    ' and not extended further.
                    If Not (K.Count > 10 AndAlso _Punkt.Distance2D(K.First, K.Last) < 3) Then
                        If K.Count > Längsteskontur.Count Then Längsteskontur = K.Copy(False, False)
                        If K.Count > 1 Then
                            ' While auf1.ReadAndClearFlag yields True, the chain is reversed and
                            ' the walk continues from the start pixel. Otherwise the last point is
                            ' dropped and the search resumes from the point before it.
                            If auf1.ReadAndClearFlag Then
                                K = K.Umdrehen
                                PI1 = New PointLineHelpers.IntPoint(K.Last)
                            Else
                                PI1 = New PointLineHelpers.IntPoint(K.S_Last)
                                K.Count -= 1
                            End If
                            Continue Do
                        End If
                    End If
                Else
                    SetPixel(PI1.X, PI1.Y, EdgePolicy.Pocket)
                    K.Add(PI1)
                    Sortedrandpixel.Add(PI1)
                    Continue Do
                End If

                ' When backtracking has shortened K below the longest copy, that copy may be
                ' reversed and extended from its far end.
                If Längsteskontur.Count > K.Count Then
                    If auf1.ReadAndClearFlag Then
                        K = Längsteskontur.Umdrehen
                        PI1 = New PointLineHelpers.IntPoint(K.Last)
                    Else
                        Exit Do
                    End If
                Else
                    Exit Do
                End If

            Loop

            ' Ends within 8 px are joined by repeating the first point. Contours with 8 points or
            ' fewer are discarded.
            If Längsteskontur.Count > K.Count Then

                If _Punkt.Distance2D(Längsteskontur.First, Längsteskontur.Last) < 8 Then
                    Längsteskontur.Add(Längsteskontur.First)
                End If

                If Längsteskontur.Count > 8 Then
                    L.Add(Längsteskontur)
                End If

            Else

                If _Punkt.Distance2D(K.First, K.Last) < 8 Then
                    K.Add(K.First)
                End If

                If K.Count > 8 Then
                    L.Add(K)
                End If

            End If

            K = New Contour(Level)

        Next

        ' Reversed wherever Check_Gleichlauf differs from the setting Gleichlauf.
        For Each Kontur In L
            If Check_Gleichlauf(Kontur) <> Gleichlauf Then
                Kontur.Umdrehen_Me()
            End If
            Kontur.Resize()
        Next

        Return L

    End Function

    ''' <summary>
    ''' Returns the first Rand pixel in FX/FY order, or (0, 0).
    ''' </summary>
    Public Function Follow(P As PointLineHelpers.IntPoint) As PointLineHelpers.IntPoint

        For i = 0 To 23
            If GetPixelState(P.X + FX(i), P.Y + FY(i)) = EdgePolicy.Rand Then
                Return New PointLineHelpers.IntPoint(P.X + FX(i), P.Y + FY(i))
            End If
        Next

        Return New PointLineHelpers.IntPoint(0, 0)

    End Function

    ''' <summary>
    ''' For each step it checks the pixels one direction before and after the step in the ring.
    ''' Example: step (1, 0) matches i = 2, tests (+1, +1) for Gegenlauf and (+1, -1) for
    ''' Gleichlauf, and counts whichever is Pocket. True when the Gleichlauf side wins.
    ''' </summary>
    Public Function Check_Gleichlauf(K As Contour) As Boolean

        Dim Gegenlauf = 0, Gleichlauf = 0

        For j = 1 To K.Count - 1

            Dim IX As Integer = K.Points(j).X
            Dim IY As Integer = K.Points(j).Y

            Dim DX As Integer = IX - K.Points(j - 1).X
            Dim DY As Integer = IY - K.Points(j - 1).Y

            For i = 1 To 8
                If DX = Nachbar_X(i) AndAlso DY = Nachbar_Y(i) Then
                    If Me.GetPixelState(IX + Nachbar_X(i - 1), IY + Nachbar_Y(i - 1)) = EdgePolicy.Pocket Then Gegenlauf += 1
                    If Me.GetPixelState(IX + Nachbar_X(i + 1), IY + Nachbar_Y(i + 1)) = EdgePolicy.Pocket Then Gleichlauf += 1
                End If
            Next

        Next

        Return Gegenlauf < Gleichlauf

    End Function

    ''' <summary>
    ''' Example: MinCorner.X 10, Auflösung 0.25 and Rand 42 map 12.3 to 9.2 + 42 = 51.2, which CInt
    ''' rounds to 51. The radius is scaled too.
    ''' </summary>
    Public Function PointToBitmap(P As _Punkt.Point4D) As _Punkt.Point4D

        Return New _Punkt.Point4D(CInt((P.X - Me.Bereich.MinCorner.X) / Auflösung + Me.Rand), CInt((P.Y - Me.Bereich.MinCorner.Y) / Auflösung + Me.Rand), 0, P.Radius / Auflösung)

    End Function

    Public Function ContourToBitmap(K As Contour) As Contour

        Dim Bitmap As New Contour

        For j = 0 To K.Count - 1
            Bitmap.Add(Me.PointToBitmap(K.Points(j)))
        Next

        Return Bitmap

    End Function

    ''' <summary>
    ''' The inverse without rounding: 51 maps back to 9 * 0.25 + 10 = 12.25.
    ''' </summary>
    Public Function BitmapToPoint(P As _Punkt.Point4D) As _Punkt.Point4D

        Return New _Punkt.Point4D((P.X - Me.Rand) * Auflösung + Me.Bereich.MinCorner.X, (P.Y - Me.Rand) * Auflösung + Me.Bereich.MinCorner.Y, 0, P.Radius * Auflösung)

    End Function

    ''' <summary>
    ''' Passes Tag_I into the new contour, while ContourToBitmap builds its contour from the points
    ''' only.
    ''' </summary>
    Public Function BitmapToContour(K As Contour) As Contour

        Dim Bitmap As New Contour(K.Tag_I)

        For j = 0 To K.Count - 1
            Bitmap.Add(Me.BitmapToPoint(K.Points(j)))
        Next

        Return Bitmap

    End Function

End Class
End Namespace
