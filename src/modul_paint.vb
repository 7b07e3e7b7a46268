' Paints the CAM view. Neuzeichnen chooses a time budget and paint mode for the next paint,
' restarts the shared stopwatch and refreshes the display control. Zeichnen draws into the
' Graphics it is given. It rebuilds the cached background bitmap BMP_Komplett only for Normal
' paints, otherwise reuses it, then draws per-mode details, the corner boxes and messages, and
' finally resets Paint_Options to None. RedrawTimer polls the Repaint_Needed flag set by
' Suggest_Repaint, t_Repaint follows a slow fast-paint with a complete one, and t_Caret blinks the
' text caret. Item painters call P_Timeout to stop drawing once the budget is spent.
Imports System.Drawing.Drawing2D

Namespace Calleza

Friend Module modul_paint

    Public ScaleFactor As Double = 1 'Derzeitiger Paintskalierungsfaktor (Printvorschau)

    ''' <summary>
    ''' Shared view state read by every painter here; while Suppress is set, Neuzeichnen does
    ''' nothing and Zeichnen skips all content except the corner boxes and messages.
    ''' </summary>
    Public Screen As s_Anzeige
    Public SCR_Temp As s_Anzeige

    Public Paint_Options As PreviewOptimization

    ''' <summary>
    ''' Time budget in milliseconds for the current paint. Neuzeichnen sets it to the fast or the
    ''' slow value, and P_Timeout compares it with Paint_Watch.
    ''' </summary>
    Public Paint_TO As Integer = 150
    Private Paint_TO_Fast As Integer = 150
    Private Paint_TO_Slow As Integer = 10000
    ''' <summary>
    ''' Restarted by every Neuzeichnen, so it measures time since the repaint request, not since
    ''' Zeichnen began.
    ''' </summary>
    Private Paint_Watch As New Stopwatch
    ''' <summary>
    ''' Cached background. A Normal paint disposes and replaces it. While the view is shifted it is
    ''' drawn offset instead of being rebuilt.
    ''' </summary>
    Public BMP_Komplett As New Bitmap(1, 1) 'Bitmap des kompletten bildes

    ''' <summary>
    ''' Filled by the automatic contour search. Vorschau_Valid picks green or orange in
    ''' Paint_Vorschau.
    ''' </summary>
    Public Vorschau As New Contour
    Public Vorschau_Valid As Boolean = False

    ''' <summary>
    ''' Zeichnen draws the four non-CNC boxes in gray. The bounds of Box_LU and Box_RU also limit
    ''' the width of the message area.
    ''' </summary>
    Public Box_LO As New GraphicsPath
    Public Box_LU As New GraphicsPath
    Public Box_RU As New GraphicsPath
    Public Box_RO As New GraphicsPath
    Public Box_CNC_LO As New GraphicsPath
    Public Box_CNC_LU As New GraphicsPath
    Public Box_CNC_RO As New GraphicsPath
    Public Box_CNC_RU As New GraphicsPath

    Public Caret_Blink As Boolean = True

    Public Carve_Precision_Draw As Boolean = False

    Public Last_Repaint As DateTime = Now
    Public Highlight_Kontur As New Contour
    ''' <summary>
    ''' Read and cleared by T_RP_Tick. The Quick value from the last Suggest_Repaint decides how far
    ''' the timer interval may grow.
    ''' </summary>
    Public Repaint_Needed As Boolean = False
    Public Repaint_Quick As Boolean = False

    Friend WithEvents RedrawTimer As New Timer
    ''' <summary>
    ''' Call counter for P_Timeout_F, so that the stopwatch is read only now and then.
    ''' </summary>
    Private TOC As Integer = 0
    Friend WithEvents t_Repaint As New Timer
    Private Paintcounter As Integer = 0
    ''' <summary>
    ''' Guards Paint_Options between the merge in Neuzeichnen and the reset at the end of Zeichnen.
    ''' </summary>
    Private Paint_Options_Lock As New Object

    ''' <summary>
    ''' Besides the cursor, this toggles Screen.Suppress, so no view content is repainted while the
    ''' wait cursor shows.
    ''' </summary>
    Public Sub Set_Cursor(ByVal Wait As Boolean)
        If Wait Then
            Cursor.Current = Cursors.WaitCursor
        Else
            Cursor.Current = Cursors.Default
        End If
        Screen.Suppress = Wait
    End Sub

    ''' <summary>
    ''' Only marks the request. The paint happens on a later RedrawTimer tick, and several requests
    ''' before that tick give one paint.
    ''' </summary>
    Public Sub Suggest_Repaint(Optional ByVal Quick As Boolean = False)
        Repaint_Needed = True
        Repaint_Quick = Quick
    End Sub

    'Prüft ob ein Repaint nötig ist, und aktiviert den Anforderungsregler
    Private Sub T_RP_Tick() Handles RedrawTimer.Tick
        ' Stopped first so the new interval takes effect on the restart below.
        RedrawTimer.Stop()
        If ReadAndClearFlag(Repaint_Needed) Then
            ' Back-off while repaints keep coming: each tick that paints raises the interval by
            ' 25% up to 50 ms (quick) or 2000 ms. Example with quick: 25 → 31 → 39 → 49 → 50,
            ' since 49 × 1.25 = 61.25 is capped at 50.
            RedrawTimer.Interval = CInt(Min(RedrawTimer.Interval * 1.25, PickDouble(Repaint_Quick, 50, 2000)))
            Neuzeichnen()
        Else
            ' With nothing to paint, the interval drops back to 25 ms so the next request is
            ' answered promptly.
            RedrawTimer.Interval = 25
        End If
        RedrawTimer.Start()
    End Sub

    ''' <summary>
    ''' Cheap timeout check for tight loops: TOC grows on each call, and only when the counter value
    ''' reaches 5000 is it reset and the stopwatch read. All other calls return False at once.
    ''' </summary>
    Public Function P_Timeout_F() As Boolean
        If IntHelpers.Post_Inc(TOC, 1, Integer.MaxValue) >= 5000 Then
            TOC = 0
            Return Paint_Watch.ElapsedMilliseconds > Paint_TO
        Else
            Return False
        End If
    End Function

    'Gibt zurück ob das Zeitlimit für das Paint überschritten wurde
    Public Function P_Timeout() As Boolean
        ' Used by Paint_Carve, Paint_Carve_Centerline and Paint_Konturen to skip further drawing
        ' once the budget set by Neuzeichnen is spent.
        Return Paint_Watch.ElapsedMilliseconds > Paint_TO
    End Function

    ''' <summary>
    ''' One-shot: it stops itself, then redraws at Complete quality. Zeichnen schedules it when a
    ''' fast paint ran over its budget.
    ''' </summary>
    Private Sub t_Repaint_Tick(ByVal o As Object, ByVal e As EventArgs) Handles t_Repaint.Tick
        t_Repaint.Stop()
        If PM = PathMode.SIM Then
            Complete_Simrepaint(PreviewOptimization.Complete)
        Else
            Neuzeichnen(PreviewOptimization.Complete)
        End If
    End Sub

    ''' <summary>
    ''' Raises Gcode.Sim_Repaint before repainting, but only when the simulation has entries;
    ''' otherwise nothing happens.
    ''' </summary>
    Public Sub Complete_Simrepaint(ByVal PO As PreviewOptimization)
        If Gcode.Sim.Count > 0 Then
            Gcode.Sim_Repaint = True
            Neuzeichnen(PO)
        End If
    End Sub

    ''' <summary>
    ''' Entry point for repaint requests. Caller is not used here.
    ''' </summary>
    Public Sub Neuzeichnen(Optional ByVal PO As PreviewOptimization = PreviewOptimization.Normal, Optional ByVal Caller As String = "")
        If Screen.Suppress Then Exit Sub
        ' Fast and Fast_Update get the 150 ms budget; every other option gets 10000 ms.
        If Enum_Extensions.Contains(PO, PreviewOptimization.Fast, PreviewOptimization.Fast_Update) Then
            Paint_TO = Paint_TO_Fast
        Else
            Paint_TO = Paint_TO_Slow
        End If
        SyncLock Paint_Options_Lock
            ' Merges with a request not yet painted: unless both the new and the pending option
            ' are among Overlay and None, the result is Normal, which rebuilds the bitmap.
            ' Example: pending None plus new Overlay stays Overlay, while pending Overlay plus new
            ' Fast becomes Normal with the fast budget kept.
            If Enum_Extensions.DoesNotContain(PO, PreviewOptimization.Overlay, PreviewOptimization.None) OrElse Enum_Extensions.DoesNotContain(Paint_Options, PreviewOptimization.Overlay, PreviewOptimization.None) Then
                Paint_Options = PreviewOptimization.Normal
            Else
                Paint_Options = PO
            End If
        End SyncLock
        ' The stopwatch is restarted before the refresh so the budget counts from this request.
        Paint_Watch.Reset()
        Paint_Watch.Start()
        mw.MW_Anzeige.Refresh()
    End Sub
    Friend WithEvents t_Caret As New Timer
    Public Markierpunkte As New List(Of Point4D)
    Public DRW_Errors As New List(Of Point4D) 'Knotenstellen aus Contour.Check_Knots

    ''' <summary>
    ''' Outside text mode the timer stops and the caret stays hidden. Inside, it toggles every 600
    ''' ms with an Overlay paint, which reuses the cached bitmap.
    ''' </summary>
    Private Sub t_Caret_Tick(ByVal o As Object, ByVal e As EventArgs) Handles t_Caret.Tick
        If WorkMode <> MachiningMode.Text Then
            t_Caret.Stop()
            Caret_Blink = False
            Return
        End If
        Caret_Blink = Not Caret_Blink
        t_Caret.Interval = 600
        Neuzeichnen(PreviewOptimization.Overlay)
    End Sub

    ''' <summary>
    ''' Shows the caret at once and resets t_Caret with 1200, so the caret stays solid longer after
    ''' an edit before the 600 ms blinking resumes.
    ''' </summary>
    Public Sub Cursor_Repaint()
        Caret_Blink = True
        Neuzeichnen(PreviewOptimization.Overlay)
        Reset(t_Caret, 1200)

    End Sub

    ''' <summary>Paint Anzeigefeldinhalt</summary>
    Public Sub Zeichnen(ByVal E As Graphics)
        Try
            If Not Screen.Suppress Then

                Last_Repaint = Now()
                Make_HQ(E) 'Anti Alias einstellen

                AlternatingPenCounter = 0 'Counter zurücksetzen

                ' Snapshot of the merged option. A resize forces Normal because the cached bitmap
                ' no longer matches the view size.
                Dim PO As PreviewOptimization = Paint_Options
                If ReadAndClearFlag(Screen.Resized) Then PO = PreviewOptimization.Normal

                ' While panning, only the old bitmap is drawn, moved by the negative shift; a
                ' shift of (30, −10) draws it at (−30, 10). No details are drawn and nothing is
                ' rebuilt.
                If Not Null(Screen.Shift) Then
                    E.DrawImage(BMP_Komplett, CInt(-Screen.Shift.X), CInt(-Screen.Shift.Y))
                Else

                    ' Only Normal paints outside measuring rebuild the background; Overlay and
                    ' None only redraw the details over it. Bitmap needs a size of at least 1,
                    ' hence the Max with 1.
                    If PO = PreviewOptimization.Normal AndAlso Not Screen.Measure Then
                        BMP_Komplett.Dispose()
                        BMP_Komplett = New Bitmap(Max(Screen.W, 1), Max(Screen.H, 1))
                        Dim G2 As Graphics = Graphics.FromImage(BMP_Komplett)

                        Make_HQ(G2)

                        Select Case PM
                            Case PathMode.DXF
                                Paint_Buffer_DXF(G2)
                            Case PathMode.PIC
                                Modul_Paint_Halftoner.Paint_Buffer_Halftoner(G2)
                            Case PathMode.SIM
                                Gcode.Paint(G2, mw.MW_CHK_SIM_G00.Checked)
                            Case PathMode.STL_FREI, PathMode.STL_BLOCK, PathMode.STL_PREVIEW
                                STL.Paint(G2)
                            Case PathMode.Rotationskörper
                                Rota.Paint(G2)
                        End Select
                        G2.Dispose()

                    End If
                    ' Details are drawn over the bitmap on every non-shifted paint, including
                    ' Overlay paints, so caret, selection and measuring stay current without a
                    ' rebuild.
                    E.DrawImage(BMP_Komplett, 0, 0)

                    Select Case PM
                        Case PathMode.DXF
                            Paint_Details_DXF(E)
                        Case PathMode.PIC
                            Modul_Paint_Halftoner.Paint_Details_Halftoner(E)
                        Case PathMode.SIM
                            If Screen.Measure Then Paint_Wegmessung(E)
                        Case PathMode.STL_FREI
                            STL.Paint_Mask_Detail(E)
                    End Select
                End If
            End If

            ' Drawn outside the Suppress check, so the boxes appear even while painting is
            ' suppressed.
            For Each Box As GraphicsPath In {Box_LO, Box_LU, Box_RU, Box_RO}
                Draw_Path(E, Box, Brush_Ctrl_Box_Gray, Pens.DimGray)
            Next

            SyncLock CAM_MSG_SL
                If CAM_MSG_List.Count > 0 Then Paint_Messages(E)
            End SyncLock

            ' A fast paint that used up its 150 ms may have had items skipped through P_Timeout,
            ' so a complete repaint is scheduled 500 ms later.
            If Not Screen.Suppress AndAlso Paint_TO = Paint_TO_Fast AndAlso Paint_Watch.ElapsedMilliseconds >= Paint_TO_Fast Then
                Reset(t_Repaint, 500)
            End If

            ' Cleared so that the next paint without a fresh Neuzeichnen, or an Overlay-only
            ' request, does not rebuild the bitmap.
            SyncLock Paint_Options_Lock
                Paint_Options = PreviewOptimization.None
            End SyncLock

        Catch ex As Exception

        End Try
    End Sub

    ''' <summary>
    ''' The bottom of the stack is 10 px above the view bottom. The message band runs from the right
    ''' edge of Box_LU to the left edge of Box_RU when that edge lies beyond 100 px, otherwise to
    ''' the view's right side. Example: view 800 wide, Box_LU right 120, Box_RU left 680 → LO 120, W
    ''' 560.
    ''' </summary>
    Private Sub Paint_Messages(ByVal G As Graphics)
        Dim X As Integer = Screen.H - 10
        Dim LO As Integer = 0
        Dim Bereich As RectangleF
        If Box_LU IsNot Nothing Then
            Bereich = Box_LU.GetBounds()
            LO = CInt(Bereich.Right)
        End If
        Dim W As Integer = Screen.W - LO
        If Box_RU IsNot Nothing Then
            Bereich = Box_RU.GetBounds()
            If Bereich.Left > 100 Then
                Bereich = Box_RU.GetBounds()
                W = CInt(Bereich.Left - LO)
            End If
        End If
        SyncLock CAM_MSG_SL
            Draw_Messages(G, CAM_MSG_List.Select(Function(CM) CM.Translated).ToList, LO, W, X)
        End SyncLock
    End Sub

    ''' <summary>
    ''' Draws the texts T stacked upward from Y, the last one first, at the bottom, each centred in
    ''' the width W from LO: the messages of the CAM view and of the CNC window (CncDialog.Anzeige_P).
    ''' </summary>
    Public Sub Draw_Messages(G As Graphics, T As List(Of String), LO As Integer, W As Integer, Y As Integer)
        ' Last text first, so the newest message ends up at the bottom and older ones stack above
        ' it.
        For I As Integer = T.Count - 1 To 0 Step -1
            ' Tries zoom 2, then 1.5, then 1. At zooms above 1 the width is unlimited so the
            ' measured size shows whether the text fits on one line. Zoom 1 is always accepted and
            ' is bounded by W.
            For Each Zoom As Double In {2, 1.5, 1}
                Dim S As Point4D = Renderer.Render(G, Nothing, PickInt(Zoom = 1, W, Integer.MaxValue), Integer.MaxValue, T(I), True, 0, 0, Nothing, Zoom).Size
                If S.X <= W OrElse Zoom = 1 Then
                    Y = CInt(Y - S.Y)
                    ' Centred in the band: with LO 120, W 560 and a text 300 wide, it starts at
                    ' 120 + 130 = 250.
                    Renderer.Render(G, Nothing, PickInt(Zoom = 1, W, Integer.MaxValue), Integer.MaxValue, T(I), False, CInt(LO + (W - S.X) / 2), Y, Nothing, Zoom)
                    Exit For
                End If
            Next
        Next
    End Sub

    Public Sub Paint_Markierpunkte(ByVal G As Graphics)
        For Each P As Point4D In Markierpunkte
            Draw_K(G, P, 20, Pen_Thick_Green)
        Next
    End Sub

    'Pfad zeichnen
    Public Sub Paint_Tempkontur(ByVal G As Graphics)
        ' TK points are joined by lines. Start and end dots are drawn except in Auto mode. With a
        ' single point, the line loop does nothing.
        If TK.Count = 0 OrElse OM = OperationMode.None Then Exit Sub

        For I As Integer = 0 To TK.Count - 2
            Draw_L(G, TK.Line(I), Pen_Thick_Red, True)
        Next
        If OM <> OperationMode.Auto Then Fill_K(G, TK.First, 8, Brush_CallezaRot)
        If OM <> OperationMode.Auto Then Fill_K(G, TK.Last, 8, Brushes.CornflowerBlue)

        ' Dotted line from the last point to PS.P, only in manual mode with an active PS mode and
        ' outside an intermediate step.
        If OM = OperationMode.Manual AndAlso Not PS.Zwischenschritt AndAlso PS.Modus <> 0 Then
            Draw_L(G, TK.Last, PS.P, Pen_Thick_Dotted_Blau, False) 'Linie zur Cursorposition
        End If
    End Sub

    'Vorschau der Konturautomatik zeichnen
    Public Sub Paint_Vorschau(ByVal G As Graphics)
        ' Only the automatic contour search fills Vorschau. A preview the current kind may not
        ' take (open where it must close) is drawn in orange.
        If Vorschau.Count = 0 OrElse OM <> OperationMode.Auto Then Exit Sub
        Vorschau.Paint(G, PickPen(Vorschau_Valid, Pen_Thick_Green, Pen_Thick_Orange), False)
    End Sub

    ''' <summary>Background bitmap in drawing mode: work area, grid, items and the drawing.</summary>
    Public Sub Paint_Buffer_DXF(ByVal G As Graphics)
        Paint_Arbeitsbereich(G)
        Paint_Raster(G)
        ' Locked items lie under the drawing, the others on top of it.
        Paint_Konturen(G, True)
        DXF.Paint(G)
        Paint_Konturen(G, False)
        Paint_Nullpunkt(G, Nullpunkt)
    End Sub

    ''' <summary>Drawn over the background bitmap on every paint in drawing mode.</summary>
    Public Sub Paint_Details_DXF(ByVal G As Graphics)
        ' Call order sets the stacking: order labels lowest, the measuring overlay on top.
        Paint_Reihenfolge(G)
        If Highlight_Kontur.Count > 0 Then Highlight_Kontur.Paint(G, Pen_Thick_Orange, False)
        Paint_Vorschau(G)
        Paint_Tempkontur(G)
        If WorkMode = MachiningMode.Text AndAlso TXT IsNot Nothing Then TXT.Paint(G)
        Transform.Paint(G)
        PS.Paint(G)
        Paint_Markierpunkte(G)
        Paint_Selected_Area(G)
        If Screen.Measure Then Paint_Wegmessung(G)
    End Sub

    Public Sub Paint_Selected_Area(ByVal g As Graphics)   'Auswahlbereich anzeigen
        ' The selection rectangle runs from the mouse start point to the end point and is not
        ' shown in text mode.
        If Not Screen.Area_Select OrElse WorkMode = MachiningMode.Text Then Exit Sub

        Draw_Rect(g, Maus.StartPoint, Maus.EndPoint, Pens.Gray, 0)
    End Sub

    Public Sub Paint_Wegmessung(ByVal G As Graphics)
        With Maus
            For Each P As Point4D In {.StartPoint, .EndPoint}
                DRF_Kreis(G, P, 6, Brushes.CornflowerBlue, Pens.Black)
            Next
            Draw_L(G, .StartPoint, .EndPoint, Pens.Crimson, False) 'Linie Start -> Ende
            ' V carries DX and DY. Its Z is replaced by the 2D length so that Paint_Wegmessinfo
            ' can show it as a third value.
            Dim V As Point4D = .EndPoint - .StartPoint
            V.Z = _Punkt.Distance2D(.StartPoint, .EndPoint)
            ' Under 3 screen pixels of drag counts as a click: X and Y of the start point relative
            ' to Nullpunkt are shown instead of differences.
            If SCR_Dist(.StartPoint, .EndPoint) < 3 Then
                Paint_Wegmessinfo(G, .EndPoint, .StartPoint - Nullpunkt, 1, {"  X:", "  Y:"}) 'X, Y anzeigen
            Else
                Paint_Wegmessinfo(G, .EndPoint, V, 2, {" DX:", " DY:", "  L:"}) 'Differenz, Länge anzeigen
            End If
        End With
    End Sub

    ''' <summary>
    ''' Two passes: the first finds the widest formatted value, the second pads every value to that
    ''' width so the numbers right-align under the labels. Bis is the last index used, so TXT needs
    ''' Bis + 1 entries. The block is right-aligned 5 px left of Q.
    ''' </summary>
    Private Sub Paint_Wegmessinfo(ByVal G As Graphics, ByVal Q As Point4D, ByVal D As Point4D, ByVal Bis As Integer, ByVal TXT() As String)
        Dim P As Integer = 0
        For I As Integer = 0 To Bis
            IntHelpers.SetHigher(P, FormatValue(D(I), Unit2.Length, "", True, -1, False, False, "").Length)
        Next

        Dim ST As String = ""
        For I As Integer = 0 To Bis
            ST &= TXT(I) & FormatValue(D(I), Unit2.Length, "", True, -1, False, False, "").PadLeft(P, " "c) & vbNewLine
        Next
        Draw_Str(G, Q, ST, ControlFactory.Font_MLB, Brushes.Black, Str_Align_R, New Point4D(-5, 0, 0, 0))
    End Sub

    'Arbeitsbereich anzeigen
    Public Sub Paint_Arbeitsbereich(ByVal G As Graphics)
        ' With no work area size, nothing is drawn. Otherwise the whole view is grayed and only
        ' the work area, from Nullpunkt to Nullpunkt plus its size, is white. As the first layer
        ' of the buffer, everything else is drawn over it.
        If Screen.Arbeitsbereich.X = 0 OrElse Screen.Arbeitsbereich.Y = 0 Then Exit Sub

        G.FillRectangle(Brush_Gray_200, 0, 0, Screen.W, Screen.H)
        Fill_Rect(G, Nullpunkt, Nullpunkt + Screen.Arbeitsbereich, Brushes.White)
    End Sub

    Public Sub Paint_Nullpunkt(ByVal G As Graphics, ByVal P As Point4D)   'Ausgabe Nullpunkt
        If WorkMode = MachiningMode.Zero Then   'Marker auf null-Passpunkt
            ' In zero-point mode an oversized dashed cross also marks the point across the whole
            ' view.
            Draw_Kreuz_US(G, P, Pen_Dashed_Blau, 100000)
        End If
        Draw_Kreuz_US(G, P, Pen_Thick_Blue, 20) 'Nullpunkt einzeichnen
        Draw_S(G, P, "0", ControlFactory.Font_Def, Brushes.Black, 5, False)
    End Sub

    Public Sub Paint_Raster(ByVal G As Graphics)
        ' The grid is left out when its spacing would be under 6 px on screen in either direction.
        If SCR_Dist(Screen.Grid.X) < 6 OrElse SCR_Dist(Screen.Grid.Y) < 6 Then Exit Sub

        'Raster zeichnen
        Dim L As Double = Math.Floor(S2X(0) / Screen.Grid.X) * Screen.Grid.X + Rasterverschiebung.X   'Gitter links bis zur aktuellen anzeige zeichnen
        Dim R As Double = Math.Floor(S2X(Screen.W) / Screen.Grid.X) * Screen.Grid.X   'Gitter rechts bis zur aktuellen anzeige zeichnen
        Dim O As Double = Math.Floor(S2Y(0) / Screen.Grid.Y) * Screen.Grid.Y + Rasterverschiebung.Y   'Gitter oben bis zur aktuellen anzeige zeichnen
        Dim U As Double = Math.Floor(S2Y(Screen.H) / Screen.Grid.Y) * Screen.Grid.Y   'Gitter unten bis zur aktuellen anzeige zeichnen

        For C = L To R Step Screen.Grid.X          'Rasterlinien senkrecht
            G.DrawLine(Pen_Dotted_Gray, X2SS(C), 0, X2SS(C), Screen.H)
        Next C
        ' Runs from O down to U with a negative step, since O comes from the view's top edge and U
        ' from its bottom edge.
        For C = O To U Step -Screen.Grid.Y         'Rasterlinien waagerecht
            G.DrawLine(Pen_Dotted_Gray, 0, Y2SS(C), Screen.W, Y2SS(C))
        Next C
    End Sub

    'Gewindebildchen zeichnen
    Public Sub Paint_Gewinde(ByVal G As Graphics, ByVal I As MachiningItem)
        ' Width 2, in the active color when selected, otherwise in the item's color.
        Paint_Gewinde(G, I, PickPen(I.Selected, Rounded_Pen(Color_Active, 2), Rounded_Pen(Farbe(I), 2)))
    End Sub
    ''' <summary>
    ''' The symbol is built from crosses of two sizes, a circle of half diameter M, and a partial
    ''' arc of half diameter A, all centred on the outline's first point.
    ''' </summary>
    Public Sub Paint_Gewinde(ByVal G As Graphics, ByVal I As MachiningItem, ByVal P As Pen)
        Dim M As Double = I.Gewinde_Paint_Durchmesser(True)
        Dim A As Double = I.Gewinde_Paint_Durchmesser(False)

        Draw_Kreuz(G, I.Outline.First, P, M * 0.3, 0)
        Draw_Kreuz(G, I.Outline.First, P, M * 0.8, A / 2)
        Draw_K(G, I.Outline.First, SCR_Dist(M / 2), P)
        Draw_B(G, New c_Bogen(I.Outline.First, A / 2, -10, 260), P)
    End Sub

    ''' <summary>
    ''' With a given depth (not the MinValue marker) and a tool angle under 180°, the radius comes
    ''' from T_Z2R at that depth, capped at the tool radius. Otherwise the full tool radius is used.
    ''' </summary>
    Public Function Drill_Paint_Radius(ByVal Tiefe As Double, ByVal T As String) As Double
        If Tiefe <> Double.MinValue AndAlso TLS.GetValue(ToolProperty.Angle, T) < 180R Then
            Return Min(T_Z2R(T, Tiefe), T_R(T))
        Else
            Return T_R(T)
        End If
    End Function

    'Bohrung zeichnen
    ''' <param name="Dick">TRUE: Dick zeichnen; FALSE: nur Umriss</param>
    Public Sub Paint_Drill(ByVal G As Graphics, ByVal I As MachiningItem, ByVal Dick As Boolean)
        With I
            ' Painted from outside in, so later discs cover earlier ones: chamfer ring, then
            ' finishing, then roughing. A profile chamfer tool widens the ring by half its
            ' diameter minus tip diameter; otherwise Fase is added to the radius.
            If Dick Then
                If .ChamferTool <> "" OrElse .Fase > 0 Then
                    If T_Typ(.ChamferTool, False) = ToolType.Profil Then
                        Fill_KZ(G, .Outline.First, Drill_Paint_Radius(.Tiefe_Soll, .RoughTool) + (T_D(.ChamferTool) - T_Tip_Dia(.ChamferTool)) / 2R, Brushes.Gray, 0)
                    Else
                        Fill_KZ(G, .Outline.First, Drill_Paint_Radius(.Tiefe_Soll, .RoughTool) + .Fase, Brushes.Gray, 0)
                    End If
                End If
                If .Finishing_Extra_Tool() Then
                    Fill_KZ(G, .Outline.First, Drill_Paint_Radius(.Tiefe_Soll, .FinishTool), Create_Brush(I, True), 0)
                End If
                Fill_KZ(G, .Outline.First, Drill_Paint_Radius(.Tiefe_Soll, .RoughTool), Create_Brush(I, False), 0)
            Else 'Umriss zeichnen
                If .Finishing_Extra_Tool() Then
                    Draw_KZ(G, .Outline.First, Drill_Paint_Radius(.Tiefe_Soll, .FinishTool), PickPen(.Locked, Pens.LightGray, Pens.Black), 0)
                End If
                ' Outline mode uses light gray for locked items and adds a small white centre dot.
                Draw_KZ(G, .Outline.First, Drill_Paint_Radius(.Tiefe_Soll, .RoughTool), PickPen(.Locked, Pens.LightGray, Pens.Black), 0)
                Draw_K(G, .Outline.First, 2, Pens.White)
            End If
        End With
    End Sub

    Public Sub Paint_Kreistasche(ByVal G As Graphics, ByVal Item As MachiningItem, ByVal Dick As Boolean)
        With Item
            ' The pocket is drawn at least as wide as the roughing tool. Example: diameter 10,
            ' finishing allowance 0.5 → roughing disc radius 4.5, finishing ring from 4.5 to 5.
            Dim D As Double = Max(.Durchmesser, T_D(.RoughTool))
            If Dick Then
                If .ChamferTool <> "" OrElse .Fase > 0 Then
                    If T_Typ(.ChamferTool, False) = ToolType.Profil Then
                        Fill_KZ(G, .Outline.First, (D + T_D(.ChamferTool) - T_Tip_Dia(.ChamferTool)) / 2, Brushes.Gray, 0)
                    Else
                        Fill_KZ(G, .Outline.First, D / 2 + .Fase, Brushes.Gray, 0)
                    End If
                End If
                If .Finishing_Required() Then Fill_KZ(G, .Outline.First, D / 2, Create_Brush(Item, True), 0)
                Fill_KZ(G, .Outline.First, D / 2 - .Schlichtzugabe_Ist, Create_Brush(Item, False), 0)

            Else 'Umriss zeichnen
                If .Finishing_Required() Then Draw_KZ(G, .Outline.First, D / 2, PickPen(.Locked, Pens.LightGray, Pens.Black), 0)
                Draw_KZ(G, .Outline.First, D / 2 - .Schlichtzugabe_Ist, PickPen(.Locked, Pens.LightGray, Pens.Black), 0)
                Draw_K(G, .Outline.First, 2, Pens.White)
            End If
        End With
    End Sub

    'Kontur zeichnen
    ''' <param name="Dick">TRUE: Dick zeichnen; FALSE: nur Umriss</param>
    Public Sub Paint_Kontur(ByVal G As Graphics, ByVal Item As MachiningItem, ByVal Dick As Boolean)
        ' Halfpipe clearing items are drawn by HP_Paint through Paint_Item instead.
        If Item.Halfpipe_Räumen Then Exit Sub

        With Item
            If .ChamferTool <> "" Then
                ' Pen width in pixels: 1 in outline mode; otherwise (chamfer distance + Fase) × 2
                ' for a chamfer tool under 180°, else the chamfer tool's diameter, each scaled by
                ' Screen.Z.
                Dim L As Integer = SelectByCondition({Not Dick, T_Angle(.ChamferTool) < 180R}, {1, CInt((T_Fasenabstand(.ChamferTool) + .Fase) * 2 * Screen.Z)}, CInt(T_D(.ChamferTool) * Screen.Z))

                'Fasen: Bei Dick von 0, 2, usw.; bei Umriss von 0, 1, 2 ...
                For F As Integer = 0 To .ChamferSegments.Count - 1 Step PickInt(Dick, 2, 1)
                    .ChamferSegments(F).Paint(G, Rounded_Pen(PickColor(Dick, Color.Gray, Color.DimGray), L))
                Next
            End If

            If .FinishTool <> "" Then
                For S As Integer = 0 To .FinishSegments.Count - 1 Step PickInt(Dick, 2, 1)
                    .FinishSegments(S).Paint(G, Create_Pen(Item, Dick, True))
                Next
            End If

            ' With multi-tool clearing, Paint_Item draws the clearing itself instead of the rough
            ' segments.
            If .MultiToolClearing Is Nothing Then
                For O As Integer = 0 To .RoughSegments.Count - 1 Step PickInt(Dick, 2, 1)
                    .RoughSegments(O).Paint(G, Create_Pen(Item, Dick, False))
                Next
            End If

            If .Kind = ContourKind.Engraving Then
                ' End dots mark the engraving's ends, only in thick mode and above a diameter of
                ' 20.
                If Dick AndAlso Paint_Diameter(Item, False) > 20 Then
                    Fill_K(G, Item.OffsetOutline.First, 5, Brushes.Black)
                    Fill_K(G, Item.OffsetOutline.Last, 5, Brushes.Black)
                End If
            End If
        End With
    End Sub

    'Taschen zeichnen
    ''' <param name="Dick">TRUE: Dick zeichnen; FALSE: nur Umriss</param>
    Public Sub Paint_Carve(ByVal G As Graphics, ByVal I As MachiningItem, ByVal Dick As Boolean)
        ' Drawn only when its bounds are on screen, its size plus first radius is at least 6 px at
        ' the current zoom, and the paint budget is not spent.
        If On_SCR(I.OffsetOutline.Bereich) AndAlso (VEC_LXY(I.OffsetOutline.Bereich.Size()) + I.OffsetOutline.First.Radius) * Screen.Z >= 6 AndAlso Not P_Timeout() Then
            ' Precision mode samples about every 5 px and draws each point's full radius. The
            ' normal path samples about every 20 px.
            If Carve_Precision_Draw AndAlso I.Selected Then
                For Each P As Point4D In I.OffsetOutline.Cached_Carve_Anzeigeninterpolation(5 / Screen.Z).Points
                    Fill_K(G, P, CSng(P.Radius * Screen.Z), Brush_Callezablau)
                Next
            Else

                Dim TR As Double = T_Tip_Dia(I.RoughTool) / 2

                Dim Kon As Contour = I.OffsetOutline.Cached_Carve_Anzeigeninterpolation(20 / Screen.Z)

                If Dick Then
                    ' Precomputed Carve_Paint polygons are used when present; otherwise circles.
                    ' The finishing allowance is subtracted only when no finishing tool is set.
                    If I.Carve_Paint.Count > 0 Then
                        For Each Kon2 In I.Carve_Paint
                            Using Br As New SolidBrush(Create_Color(I, True))
                                G.FillPolygon(Br, Kon2.To_Scr_Polygon())
                            End Using
                        Next
                    Else
                        Using Br As New SolidBrush(Create_Color(I, True))
                            Fill_Carvekontur(G, Br, Kon, PickDouble(I.FinishTool <> "", 0, I.Schlichtzugabe_Ist), TR)
                        End Using
                    End If
                ElseIf I.Selected Then
                    Using Br As New HatchBrush(HatchStyle.ForwardDiagonal, Color.Gray, Create_Color(I, True))
                        Fill_Carvekontur(G, Br, Kon, T_Z2R(I.RoughTool, I.Carve_Tiefe), TR)
                    End Using
                End If
            End If
        End If
    End Sub

    Public Sub Paint_Carve_Centerline(ByVal G As Graphics, ByVal I As MachiningItem)
        If On_SCR(I.OffsetOutline.Bereich) AndAlso (VEC_LXY(I.OffsetOutline.Bereich.Size()) + I.OffsetOutline.First.Radius) * Screen.Z >= 6 AndAlso Not P_Timeout() Then
            Dim Pen As System.Drawing.Pen = New System.Drawing.Pen(Color.DimGray, 4)
            ' Tag_I = 1 switches the centre line to light gray. Each pen is disposed after use.
            If I.OffsetOutline.Tag_I = 1 Then
                Pen.Dispose()
                Pen = New Pen(Color.LightGray, 4)
            End If
            I.OffsetOutline.Paint(G, Pen, False)
            Pen.Dispose()
        End If
    End Sub

    'Carvekontur füllen
    Public Sub Fill_Carvekontur(ByVal G As Graphics, ByVal B As Brush, ByVal K As Contour, ByVal R_Minus As Double, ByVal TR As Double)
        ' Each point gets a circle of its radius minus R_Minus, in pixels, drawn only above TR.
        ' Large circles overlap their neighbours, so points are skipped: over 50 px skips one,
        ' over 100 px skips two; a radius of 120 px advances P by 3.
        For P As Integer = 0 To K.Count - 1
            Dim R As Double = (K.Points(P).Radius - R_Minus) * Screen.Z
            If R > TR Then Fill_K(G, K.Points(P), R, B)
            If R > 50 Then P += 1
            If R > 100 Then P += 1
        Next
    End Sub

    'Item zeichnen
    ''' <param name="Dick">TRUE: Dick zeichnen; FALSE: nur Umriss</param>
    Public Sub Paint_Item(ByVal G As Graphics, ByVal I As MachiningItem, ByVal Dick As Boolean)
        ' Thread items have only an outline form, so nothing is drawn for them in thick mode.
        Select Case I.Kind
            Case ContourKind.Part, ContourKind.Hole, ContourKind.Engraving
                Paint_Kontur(G, I, Dick)
            Case ContourKind.Carve
                Paint_Carve(G, I, Dick)
            Case ContourKind.Drill
                Paint_Drill(G, I, Dick)
            Case ContourKind.Circular_Pocket
                Paint_Kreistasche(G, I, Dick)
            Case ContourKind.Thread
                If Not Dick Then Paint_Gewinde(G, I) 'Gibt derzeitig keinen Dicken Modus
            Case Else
                'unbebildet
        End Select

        'Mäander übermalen
        If I.Räumen AndAlso Dick AndAlso I.MultiToolClearing IsNot Nothing Then
            I.MultiToolClearing.Paint(G)
        End If

        If I.Räumen AndAlso Dick AndAlso I.Parallelräumer IsNot Nothing Then
            I.Parallelräumer.Paint(G)
        End If

        If I.Räumen AndAlso Dick AndAlso I.Halfpipe_Räumen Then
            I.HP_Paint(G)
        End If
    End Sub

    'Konturen zeichnen
    Public Sub Paint_Konturen(ByVal G As Graphics, ByVal Locked As Boolean)

        ' Thick pass per paint level in the order of OBJ.Paintlevels, for unselected,
        ' non-temporary items. Selected and temporary items follow on top, then the outlines of
        ' every item with the same lock state.
        Screen.Z_Max = OBJ.Deepest_Paintlevel

        For Each PL As Double In OBJ.Paintlevels
            For Each I As MachiningItem In OBJ.Items
                If I.Painttiefe(Double.MaxValue) = PL AndAlso Not I.Selected AndAlso Not I.TMP AndAlso I.Locked = Locked Then
                    Paint_Item(G, I, True) 'Dick zeichnen
                End If
            Next
        Next

        For Each I As MachiningItem In OBJ.Items.Where(Function(x) (x.Selected OrElse x.TMP) AndAlso x.Locked = Locked)
            Paint_Item(G, I, True) 'Dick zeichnen
        Next

        For Each I As MachiningItem In OBJ.Items.Where(Function(x) x.Locked = Locked)
            Paint_Item(G, I, False) 'Umriss zeichnen
        Next

        ' Not filtered by Locked, so carve centre lines are drawn in both the locked and the
        ' unlocked call.
        For Each I As MachiningItem In OBJ.Items.Where(Function(x) x.Kind = ContourKind.Carve)
            Paint_Carve_Centerline(G, I) 'Taschen Mittellinien einfärben
        Next

        ' Approach lines, direction arrows, outlines and labels are drawn only in the unlocked
        ' call, covering all items, and skipped once the budget is spent.
        If Not Locked AndAlso Not P_Timeout() Then
            For Each I As MachiningItem In OBJ.Items
                If I.Has_Anfahrpunkt Then
                    Draw_L(G, I.Anfahrpunkt.First, I.RoughSegments(0).First, Create_Pen(I, True, False), False) 'Anfahrlinie
                End If
                ' AndAlso binds tighter than OrElse: an arrow shows for non-engravings with
                ' bridges, or for engravings with a start point.
                If I.Kind <> ContourKind.Engraving AndAlso I.Bridges.Count > 0 OrElse I.Kind = ContourKind.Engraving AndAlso I.Has_Startpunkt Then
                    Draw_Pfeil(G, I.RoughSegments(0).First, I.RoughSegments(0).Startrichtung, T_D(I.RoughTool), Brushes.Gray)
                End If
                If I.Has_Anfahrpunkt Then
                    Fill_KZ(G, I.Anfahrpunkt.First, T_R(I.RoughTool), Brushes.Gray, 0)
                End If
                I.Outline.Paint(G, Pens.Black, Enum_Extensions.Contains(I.Kind, ContourKind.Part, ContourKind.Hole))
                If I.Too_Tight Then
                    Draw_S(G, I.Startpunkt, Ü("MSG_Item_Too_Tight"), ControlFactory.Font_L, Brushes.Black, 0, False)
                End If
            Next

            For Each P As Point4D In DRW_Errors
                Draw_S(G, P, "<" & Ü("MSG_DRW_Error"), ControlFactory.Font_L, Brushes.Black, 0, False)
            Next
        End If
    End Sub

    Public Sub Paint_Reihenfolge(ByVal G As Graphics)
        ' Only in order mode, and only for items that are not islands. The label is Order_Soll, or
        ' "A" while no order is set.
        If WorkMode <> MachiningMode.Order Then Exit Sub

        For Each I As MachiningItem In OBJ.Items
            If I.Is_Insel_Of = -1 Then
                Dim S As String = PickString(I.Order_Soll = Double.MinValue, "A", I.Order_Soll.ToString)

                ' Single-point items get one label at the start point. Circular pockets instead go
                ' on to get a full circle of their diameter, so their label can repeat along it.
                If I.OffsetOutline.Count = 1 OrElse I.Outline.Count = 1 Then   'Einpunktkontur
                    If I.Kind <> ContourKind.Circular_Pocket Then
                        Draw_S(G, I.Startpunkt, S, ControlFactory.Font_LB, Brushes.Crimson, 0, True)
                        Continue For
                    Else
                        'For Einpunktkreistasche
                    End If
                End If

                Dim K As Contour
                If I.Kind = ContourKind.Circular_Pocket Then
                    K = New Contour(Bogen(0, 360, I.Startpunkt, I.Durchmesser / 2, I.Durchmesser / 2, True, 0, 0, 5)) 'Kreistasche
                Else
                    K = I.OffsetOutline
                End If

                Dim L As Double = K.Länge
                ' One more label for each 500 px of on-screen length, spread evenly from the
                ' start. Example: 1200 px → J = 2 → labels at 0, 1/3 and 2/3 of the length.
                Dim J As Integer = CInt(SCR_Dist(L) / 500)
                For P As Integer = 0 To J
                    Draw_S(G, K.Interpolationspunkt_Absolut(CDbl(P) / (J + 1) * L), S, ControlFactory.Font_LB, PickBrush(I.Highlight, Brushes.LimeGreen, Brushes.Crimson), 0, True)
                Next
            End If
        Next
    End Sub

    ''' <summary>
    ''' Offset of Nullpunkt from the nearest grid multiple, which can be negative. Example: X 27
    ''' with grid 10 → 27 − 30 = −3.
    ''' </summary>
    Public Function Rasterverschiebung() As Point4D
        Return New Point4D(Nullpunkt.X - Math.Round(Nullpunkt.X / Screen.Grid.X) * Screen.Grid.X, Nullpunkt.Y - Math.Round(Nullpunkt.Y / Screen.Grid.Y) * Screen.Grid.Y, 0, 0)
    End Function

End Module


End Namespace
