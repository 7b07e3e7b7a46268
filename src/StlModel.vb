' Holds a triangle mesh imported from ASCII or binary STL or from an XYZ point grid, and turns it
' into a shaded height preview and into roughing and finishing toolpaths. Import fills Vertices,
' and Normalisieren shifts them so the bounding box starts at zero, records that shift in R_Shift
' and refreshes Bereich; Rotate, Scale and Z_Betonen each end with the same call. Create_Preview
' builds a StlBitmap and a flipped PreviewImage that Paint draws. Prog runs roughing and then
' finishing, each on its own thread through Exec_Fred and Exec, which rotate the model for
' diagonal strategies, walk Rohkonturen from nearest to nearest and emit moves through RapidXY and
' FeedXYZ. Two-sided block jobs write one file per side, flipping the model and mirroring Tabs in
' between.
Namespace Calleza
Public Class StlModel
    Public Vertices As New List(Of _Vertex)
    ''' <summary>
    ''' Snapshot of the mesh taken on the first Z_Betonen call; later calls rebuild Vertices from
    ''' it, so the exaggeration does not compound.
    ''' </summary>
    Public STL_Copy As List(Of _Vertex)
    ''' <summary>
    ''' Extents after Normalisieren: MinCorner sits at zero and MaxCorner holds the model size.
    ''' </summary>
    Public Bereich As New BoundingBox
    Public OriginPosition As LeftCenterRight = LeftCenterRight.Left2
    Public Arbeitsbereich As ClipMode = ClipMode.Shape
    Public Border As Double = 10
    ''' <summary>
    ''' Zero means machine down to the bottom; any other value sets the lowest level in Prog as top
    ''' height minus Z_Limit.
    ''' </summary>
    Public Z_Limit As Double = 0
    Public Beidseitig As Boolean = False
    Public Block As Point4D
    Public Tab_L As Double = 5
    Public Tab_T As Double = 5
    Public Z_Down As Double = 0
    Public Präzision As Double = 0.2
    Public Strict As Boolean = True
    Public Schlichten As New c_Arbeitsgang(False)
    Public Schruppen As New c_Arbeitsgang(True)
    Public Blockbearbeitung As Boolean = False
    Public Umrisse As New List(Of Contour)
    Public Tabs As New List(Of Segment2)
    Public Rohkonturen As New List(Of Contour)
    ''' <summary>
    ''' Set in Prog; every output Z is Gesamthöhe minus a model height, so model heights become
    ''' machine depths.
    ''' </summary>
    Public Gesamthöhe As Double = 0
    Public Preview As StlBitmap
    Public PreviewImage As Bitmap
    ''' <summary>
    ''' Replaced per operation in Exec; the output methods unrotate each point through it.
    ''' </summary>
    Public Rotation As New Rotation2D(90)
    ''' <summary>
    ''' End of the last emitted contour, used to pick the nearest next one; reset far away before
    ''' each phase.
    ''' </summary>
    Private Last_XY_Prog_Pos As Point4D
    ''' <summary>
    ''' MinCorner removed by the last Normalisieren; added back to every output point.
    ''' </summary>
    Public R_Shift As Point4D

    ''' <summary>
    ''' Sentinel stored in the preview's FinalHeights for tab cells, drawn dim gray.
    ''' </summary>
    Public Const c_Tab As Short = -32767
    Public Const c_Border As Short = 0

#Region "Preview"
    ''' <summary>
    ''' Draws the height image scaled to the view, covers everything outside the block with white in
    ''' block mode, then overlays the origin, model extents, outlines, DXF geometry and items.
    ''' </summary>
    Public Sub Paint(G As Graphics)
        If Preview Is Nothing = False Then
            If PM = PathMode.STL_BLOCK Then Fill_Rect(G, Blocknullpunkt, Block + Blocknullpunkt, System.Drawing.Brushes.Gray)
            ' Preview.Rand border pixels in model units, e.g. 10 pixels at Präzision 0.2 puts the
            ' bitmap origin 2 units left of and below the model origin.
            Dim Offset As Double = -Preview.Rand * Preview.Job.Präzision
            ' Screen pixels per bitmap pixel, the zoom times Präzision; zoom 5 at Präzision 0.2
            ' gives 1.
            Dim F As Double = modul_paint.Screen.Z / (1 / Preview.Job.Präzision)
            Try
                ' The top edge is Y2SS(Offset) minus the scaled height because screen Y grows
                ' downward; a failed draw is caught so the rest of the paint still runs.
                G.DrawImage(PreviewImage, New RectangleF(X2SS(Offset), Y2SS(Offset) - PreviewImage.Height * F, PreviewImage.Width * F, PreviewImage.Height * F))
            Catch pEx As Exception
            End Try
            If PM = PathMode.STL_BLOCK Then
                ' The four white rectangles mask above, below, left and right of the block.
                G.FillRectangle(System.Drawing.Brushes.White, 0, 0, modul_paint.Screen.W, Y2SS(Blocknullpunkt.Y + Block.Y))
                G.FillRectangle(System.Drawing.Brushes.White, 0, Y2SS(Blocknullpunkt.Y), modul_paint.Screen.W, modul_paint.Screen.H)
                G.FillRectangle(System.Drawing.Brushes.White, 0, 0, X2SS(Blocknullpunkt.X), modul_paint.Screen.H)
                G.FillRectangle(System.Drawing.Brushes.White, X2SS(Blocknullpunkt.X + Block.X), 0, modul_paint.Screen.W, modul_paint.Screen.H)
            End If
            Draw_Kreuz_US(G, Nullpunkt, Pen_Thick_Red, 20)
            Draw_Str(G, Nullpunkt, "0", ControlFactory.Font_Def, System.Drawing.Brushes.Black, Nothing, Nothing)
            Draw_Rect(G, Nothing, New Point4D(Bereich.MaxCorner.X, Bereich.MaxCorner.Y, 0, 0), Pen_Dashed_Gray, 0)
            ' Outlines stay hidden while selecting or deselecting.
            If WorkMode.DoesNotContain({MachiningMode.STL_Select, MachiningMode.STL_Deselect}) Then
                For Each K As Contour In Umrisse : K.Paint(G, Pen_Thick_Crimson, False) : Next
            End If
            DXF.Paint(G)
            For Each I As MachiningItem In OBJ.Items : I.Outline.Paint(G, Pen_Thick_Gray, False) : Next
            For Each I As MachiningItem In (From x In OBJ.Items Where x.Selected) : I.Outline.Paint(G, Pen_Thick_Crimson, False) : Next
        End If
    End Sub
    Public Sub Paint_Mask_Detail(G As Graphics)
        PS.Paint(G)
        Paint_Tempkontur(G)
        Paint_Vorschau(G)
    End Sub
    ''' <summary>
    ''' Maps the mouse to a bitmap pixel assuming the image is centred on screen, with Y flipped,
    ''' and shows the remaining depth there; e.g. screen width 800 and image width 600 leave a 100
    ''' pixel margin, so P.X 150 becomes x 50.
    ''' </summary>
    Public Sub Maus_Move(P As Point4D)
        Dim x As Integer = CInt(P.X - CInt((modul_paint.Screen.W - PreviewImage.Width) / 2))
        Dim y As Integer = CInt(PreviewImage.Height - (P.Y - CInt((modul_paint.Screen.H - PreviewImage.Height) / 2)))
        If x.I_Range(0, Preview.WidthPx) AndAlso y.I_Range(0, Preview.HeightPx) Then
            ' Top of the model minus the stored height converted by B2P, clamped at zero so empty
            ' cells show the full depth.
            mw.Text = FormatValue(Bereich.MaxCorner.Z - Max(Preview.B2P(0, 0, Preview.TopHeights(x)(y)).Z, 0), Length_Calleza, "", True, -1, False, False, "")
        End If
    End Sub
    ''' <summary>
    ''' Mirrors each tab about the model's centre X and turns Z into MaxCorner.Z minus Z, matching
    ''' the 180 degree flip about Y; e.g. Mitte.X 50 and X 30 give 70, Z 4 with top 20 gives 16, so
    ''' a second call with the same Bereich restores the tabs.
    ''' </summary>
    Public Sub Mirror_Tabs()
        For i As Integer = 0 To Tabs.Count - 1
            Tabs(i) = New Segment2(New Point4D(Bereich.Mitte.X + (Bereich.Mitte.X - Tabs(i).StartPoint.X), Tabs(i).StartPoint.Y, Bereich.MaxCorner.Z - Tabs(i).StartPoint.Z, 0),
                                    New Point4D(Bereich.Mitte.X + (Bereich.Mitte.X - Tabs(i).EndPoint.X), Tabs(i).EndPoint.Y, Bereich.MaxCorner.Z - Tabs(i).EndPoint.Z, 0))
        Next
    End Sub
    ''' <summary>
    ''' Lower-left corner of the block when centred over the model; Block.X 120 over a 100 wide
    ''' model gives X -10.
    ''' </summary>
    Public Function Blocknullpunkt() As Point4D
        Return -(Block - Bereich.MaxCorner) / 2
    End Function
    ''' <summary>
    ''' Toggles a tab at P: a click within 10 bitmap pixels of a tab removes it, otherwise a short
    ''' segment is built across the nearest outline within 40 pixels, and the preview is rebuilt
    ''' when anything changes.
    ''' </summary>
    Public Sub Add_Tab(P As Point4D)
        For Each T As Segment2 In Tabs
            ' Exit Sub right after Remove keeps the loop from going on over the changed list.
            If _Linie.Distance2D(T, P) / Preview.Job.Präzision < 10 Then Tabs.Remove(T) : Create_Preview(True, False) : Exit Sub
        Next
        Dim Min As Double = Double.MaxValue
        Dim K_Nearest As New Contour
        ' Scans every outline for the one closest to P, leaving its distance in Min.
        For Each K As Contour In Umrisse : IIF_L(K.Abstand(P, Double.MaxValue), Min, K_Nearest, K) : Next
        If Min / Preview.Job.Präzision <= 40 Then
            ' Starts from the perpendicular from P to the nearest contour line, snaps its
            ' direction to 11.25 degree steps and puts its start back on that line.
            Dim L As Segment2 = _Linie.Senkrechte(K_Nearest.Nearest_Line(P), P)
            L.EndPoint = _Punkt.Winkel_Abstand(L.StartPoint, Runden(Winkel(L), 11.25), 1)
            L.StartPoint = _Linie.Geradenschnitt_Alt(L, K_Nearest.Nearest_Line(P))
            ' Stretches the segment to 20 bitmap pixels; if that end lands on a set pixel it is
            ' flipped to the other side of the contour.
            L.EndPoint = _Punkt.Interp_Pos(L.StartPoint, L.EndPoint, 20 * Preview.Job.Präzision)
            If Preview.Get_Pixel(L.EndPoint) Then L.EndPoint = _Punkt.Interp_Pos(L.StartPoint, L.EndPoint, -20 * Preview.Job.Präzision)
            L.StartPoint.Z = Preview.Get_Anbindungshöhe(L.StartPoint)
            ' A zero attach height from Get_Anbindungshöhe means no tab is added.
            If L.StartPoint.Z Then Tabs.Add(L) : Create_Preview(True, False)
        End If
    End Sub
#End Region
#Region "Prog"
    Public Sub Prog()
        If Schruppen.Exec OrElse Schlichten.Exec Then
            GC.Collect()
            ' Block height in block mode, otherwise model height plus Z_Down.
            Gesamthöhe = If(Blockbearbeitung, Block.Z, Bereich.MaxCorner.Z + Z_Down)
            If Z0_Unten Then Nullpunkt.Z = Gesamthöhe
            Dim Max_Diam As Double = 0
            ' Max_Diam ends as the larger T_R2Z value of the two tools whose type is one of those
            ' listed, or 0.
            For Each S As String In {Schruppen.Tool, Schlichten.Tool}
                If T_Typ(S, False).Contains({ToolType.Radius, ToolType.Kugel, ToolType.Kegel, ToolType.Gravur, ToolType.Fase}) Then Max_Diam.SetHigher(T_R2Z(S, Double.MaxValue, False, True, True))
            Next
            ' Passed to Exec as the lowest level; with Z_Limit 0 a negative value lets the tool go
            ' below the bottom unless the user declines, which resets it to 0.
            Dim Z_Minus_Max_Diam As Double = -Max_Diam
            If Z_Limit = 0 Then 'Ganz unten
                If Z_Minus_Max_Diam < 0 Then If MessageDialog.Yes_No("MSG_STL_Cut_Below_Bottom", {FormatValue(Math.Abs(Z_Minus_Max_Diam), Unit2.Length, "", True, -1, False, False, "")}) = False Then Z_Minus_Max_Diam = 0
            Else
                ' E.g. Block.Z 30 and Z_Limit 20 give a lowest level of 10.
                Z_Minus_Max_Diam = If(Blockbearbeitung, Block.Z - Z_Limit, Bereich.MaxCorner.Z - Z_Limit)
            End If
            Dim Border_Rough As Double = Border
            ' Finishing keeps 80% of the border; in block path mode it is cut to tool radius plus
            ' twice the precision plus one step, never above roughing, e.g. Border 10, diameter 6,
            ' precision 0.2, step 0.5 give 3.9.
            Dim Border_Finish As Double = Border * 0.8
            If PM = PathMode.STL_BLOCK Then Border_Finish = Min(Border_Rough, Schlichten.Durchmesser / 2 + Schlichten.Präzision * 2 + Schlichten.Schrittweite_Ist)

            ' Cleared so an earlier cancel does not stop this run; checked after every pass.
            ESC = False
            CAM_MSG("STL_Start", Nothing, Double.MinValue, False)
            Dim Fred As Exec_Fred
            Try
                ' Exec_Fred carries Exec's arguments because a thread start routine takes none;
                ' each pass runs to completion before the next starts.
                Fred = New Exec_Fred(Me, Schruppen, Z_Minus_Max_Diam, Border_Rough, False)
                Threads.Run_Escapable(New System.Threading.Thread(AddressOf Fred.Run))
                If ESC Then Exit Sub
                Fred = New Exec_Fred(Me, Schlichten, Z_Minus_Max_Diam, Border_Finish, True)
                Threads.Run_Escapable(New System.Threading.Thread(AddressOf Fred.Run))
                If ESC Then Exit Sub
            Catch ex As Exception
                Throw
            End Try
            '2nd Side
            If Blockbearbeitung AndAlso Beidseitig Then
                ' The first side's program is closed and written as file 1, and a fresh Gcode
                ' collects the second side.
                Gcode.Prog_End()
                Write_Textdatei(Block_Filename(1), Gcode.Code, PP.Encoder)
                Gcode = New c_Gcode(True)
                If Z0_Unten Then Nullpunkt.Z = Gesamthöhe
                ' The model is flipped and the tabs mirrored so the second pass machines the
                ' underside. Both steps are undone after the second file is written, or when the
                ' second side is cancelled or fails.
                Rotate(0, 180, 0)
                Mirror_Tabs()
                Try
                    Fred = New Exec_Fred(Me, Schruppen, Z_Minus_Max_Diam, Border_Rough, False)
                    Threads.Run_Escapable(New System.Threading.Thread(AddressOf Fred.Run))
                    If ESC Then Exit Sub
                    Fred = New Exec_Fred(Me, Schlichten, Z_Minus_Max_Diam, Border_Finish, True)
                    Threads.Run_Escapable(New System.Threading.Thread(AddressOf Fred.Run))
                    If ESC Then Exit Sub
                    Gcode.Prog_End()
                    Write_Textdatei(Block_Filename(2), Gcode.Code, PP.Encoder)
                    MessageDialog.MSG("MSG_3D_Beidseitig", {Block_Filename(1), Block_Filename(2)}, True)
                Finally
                    ' Undoes the flip and mirror even on cancel or error, so the model returns to
                    ' its first-side state.
                    Rotate(0, 180, 0)
                    Mirror_Tabs()
                End Try
            End If
            CAM_MSG_CLR("", RunState.All)
        End If
    End Sub
    ''' <summary>
    ''' D_Save.FileName up to its last dot plus "_Nr" and the extension, e.g. "part.nc" with Endung
    ''' "nc" and Nr 1 gives "part_1.nc".
    ''' </summary>
    Private Function Block_Filename(Nr As Integer) As String
        Return Bis_Last(D_Save.FileName, "."c, False) & "_" & Nr.ToString & "." & PP.Endung
    End Function
    ''' <summary>
    ''' Argument holder that lets a Thread run Parent.Exec for one operation.
    ''' </summary>
    Public Class Exec_Fred
        Public Parent As StlModel
        Public Operation As c_Arbeitsgang
        Public Minlevel As Double
        Public Border As Double
        Public Schlichten As Boolean
        Public Sub New(Parent As StlModel, AG As c_Arbeitsgang, Minlevel As Double, Border As Double, Schlichten As Boolean)
            Me.Parent = Parent : Me.Operation = AG : Me.Minlevel = Minlevel : Me.Border = Border : Me.Schlichten = Schlichten
        End Sub
        Public Sub Run()
            Parent.Exec(Operation, Minlevel, Border, Schlichten)
        End Sub
    End Class
    Private Sub Exec(AG As c_Arbeitsgang, Minlevel As Double, Border As Double, Schlichten As Boolean)
        If AG.Exec Then
            ' Diagonal 45, 90 and 135 strategies turn into -45, 90 and -135 degrees, any other
            ' into 0.
            Me.Rotation = New Rotation2D(AG.Strategie.Translate({ToolOrientation.Diagonal45, ToolOrientation.Diagonal90, ToolOrientation.Diagonal135}, {-45, 90, -135}, 0))
            ' Cleared so an unrotated pass adds no shift to output points.
            R_Shift = Nothing
            If Rotation.Angle Then
                ' Rotate re-normalizes and sets R_Shift; the items are then rotated the same way
                ' and shifted by -R_Shift so they line up with the moved model.
                Rotate(0, 0, Rotation.Angle)
                OBJ.Select_All()
                OBJ.Rotate_Selected(Rotation)
                OBJ.Shift_Selected(-R_Shift.X, -R_Shift.Y)
            End If
            Rohkonturen.Clear()
            Gcode.Object_Start(AG.Tool, Schlichten, False, Ü("OP_3D" & PickString(Schlichten, "_F", "_R")), 2, "", False)

            ' Height bitmap for this operation, computed by Calc before any contour is taken.
            Dim BMP As New StlBitmap(AG, Minlevel, Border, True, False)
            BMP.Calc()

            ' A far-away start makes the first contour choice depend on distance from outside the
            ' part.
            Last_XY_Prog_Pos = New Point4D(-1000)
            If Schlichten = False Then
                If AG.Strategie = ToolOrientation.AlongZ Then
                    Prog_Schruppen_Z(BMP)
                Else
                    Prog_Schruppen_XY(BMP)
                End If
            End If
            Last_XY_Prog_Pos = New Point4D(-1000)
            If Schlichten Then
                If AG.Strategie = ToolOrientation.AlongZ Then
                    Prog_Schlichten_Z(BMP)
                Else
                    Prog_Schlichten_XY(BMP)
                End If
            End If
            Gcode.G00_Sicher(False)
            ' RapidXY adds R_Shift back, so this returns to the unrotated origin.
            RapidXY(-R_Shift)
            ' Undoes the rotation in reverse order: shift items back, rotate them back, then
            ' rotate the model.
            If Rotation.Angle Then
                OBJ.Select_All()
                OBJ.Shift_Selected(R_Shift.X, R_Shift.Y)
                OBJ.Rotate_Selected(New Rotation2D(-Rotation.Angle))
                Rotate(0, 0, -Rotation.Angle)
            End If
            CAM_MSG_CLR("STL_Prog", RunState.None)
        End If
    End Sub
    Public Sub RapidXY(P As Point4D)
        Gcode.G00_XY(Rotation.Unrotate(P + R_Shift, True))
    End Sub
    ''' <summary>
    ''' Z is a model height; with Gesamthöhe 30, Z 25 gives a machine Z of 5.
    ''' </summary>
    Public Sub FeedZ(Z As Double, Fast As Boolean)
        Gcode.LinearMoveZ(Gesamthöhe - Z, Fast)
    End Sub
    Public Sub FeedXYZ(P As Point4D)
        Gcode.G01_XYZ(Rotation.Unrotate(P + R_Shift, True), Gesamthöhe - P.Z, True)
    End Sub
    Public Sub FeedXYZAt(P As Point4D, Z As Double)
        Gcode.G01_XYZ(Rotation.Unrotate(P + R_Shift, True), Gesamthöhe - Z, True)
    End Sub

#Region "Z"
    ''' <summary>
    ''' Returns the Rohkontur nearest to the current Gcode position, or Nothing when the list is
    ''' empty; strict mode only considers contours whose first point has the highest Z.
    ''' </summary>
    Public Function Find_Nearest_Rohkontur(Streng As Boolean) As Contour
        Dim K_Nearest As Contour = Nothing
        If Rohkonturen.Count Then
            Dim MaxZ As Double = 0
            If Streng Then MaxZ = Rohkonturen.Max(Function(x) x.First.Z)
            Dim LastMin As Double = Double.MaxValue
            For Each K As Contour In Rohkonturen
                If Streng = False OrElse K.First.Z = MaxZ Then
                    If SetIfLower(K.Abstand(Gcode.Pos_DEF, Double.MaxValue), LastMin) Then K_Nearest = K
                End If
            Next
        End If
        Return K_Nearest
    End Function
    ''' <summary>
    ''' Steps down by Tiefenzustellung, clamped at Min_Level, and programs the slice at each level;
    ''' height 30, step 4 and minimum 5 give 26, 22, 18, 14, 10, 6 and 5.
    ''' </summary>
    Public Sub Prog_Schruppen_Z(BMP As StlBitmap)
        Dim LastMin As Double = Gesamthöhe
        Do
            ' Progress is the share of the depth from Gesamthöhe to Min_Level already passed.
            CAM_MSG("STL_Prog", Nothing, (Gesamthöhe - LastMin) / (Gesamthöhe - BMP.Min_Level), False)
            LastMin = Max(LastMin - Schruppen.Tiefenzustellung, BMP.Min_Level)
            BMP.Extract_Schrupplevel(LastMin, Schruppen.Intschrittweite)
            For Each K As Contour In Rohkonturen
                ' Points below Min_Level are raised to it so no move goes under the lowest level.
                For i As Integer = 0 To K.Count - 1
                    If K.Points(i).Z < BMP.Min_Level Then K.Points(i).Z = BMP.Min_Level
                Next
            Next
            Prog_Z_Konturen(BMP, False, Schruppen.Durchmesser, Schruppen.Tiefenzustellung)
        Loop Until LastMin <= BMP.Min_Level
    End Sub
    ''' <summary>
    ''' Collects every finishing slice from the top down, each spanning the previous and the new
    ''' level, and programs them all only after the loop.
    ''' </summary>
    Public Sub Prog_Schlichten_Z(BMP As StlBitmap)
        ' The extra 0.001 makes the first slice include the top surface.
        Dim LastMin As Double = Gesamthöhe + 0.001
        Dim LastMax As Double = LastMin
        Do
            CAM_MSG("STL_Prog", Nothing, (Gesamthöhe - LastMin) / (Gesamthöhe - BMP.Min_Level), False)
            BMP.Extract_Schlichtlevel(LastMax, LastMin, Schlichten.Intschrittweite)
            LastMax = LastMin
            If LastMin < BMP.Min_Level Then Exit Do
            ' The last level is Min_Level minus 0.001, so the bottom slice is taken and the next
            ' test ends the loop; e.g. minimum 5 ends with a slice at 4.999.
            LastMin = Max(LastMin - Schlichten.Schrittweite_Ist, BMP.Min_Level - 0.001)
        Loop
        For Each K As Contour In Rohkonturen
            For i As Integer = 0 To K.Count - 1
                If K.Points(i).Z < BMP.Min_Level Then K.Points(i).Z = BMP.Min_Level
            Next
        Next
        Prog_Z_Konturen(BMP, Strict, Schlichten.Durchmesser, Schlichten.Schrittweite_Ist)
    End Sub
    ''' <summary>
    ''' Programs contours nearest first, taking each off the list; shorter ones than Mindestlänge
    ''' are dropped unmachined, and the loop ends once the list is empty.
    ''' </summary>
    Private Sub Prog_Z_Konturen(BMP As StlBitmap, Strict As Boolean, Mindestlänge As Double, Schrittweite As Double)
Again:
        Dim K_Nearest As Contour = Find_Nearest_Rohkontur(Strict)
        If K_Nearest Is Nothing Then Exit Sub
        Rohkonturen.Remove(K_Nearest)
        If K_Nearest.Länge > Mindestlänge Then Prog_Kontur(K_Nearest, BMP, True, Schrittweite)
        GoTo Again
    End Sub
#End Region
#Region "XY"
    ''' <summary>
    ''' Roughs in bands of Tiefenzustellung from the top down, splitting every Rohkontur into pieces
    ''' in the band and cutting the first piece strictly, the rest nearest first.
    ''' </summary>
    Public Sub Prog_Schruppen_XY(BMP As StlBitmap)
        Dim LastMax As Double = Gesamthöhe
        Dim LastMin As Double
        Dim Rest As New List(Of Contour)
        Dim Akt As Contour
        Do
            LastMin = Clamp(LastMax - Schruppen.Tiefenzustellung, BMP.Min_Level, Double.MaxValue)
            CAM_MSG("STL_Prog", Nothing, (Gesamthöhe - LastMin) / (Gesamthöhe - BMP.Min_Level), False)
            Rest = New List(Of Contour)
            ' With diameter 6 and precision 0.2 the last argument is 150.
            For Each K As Contour In Rohkonturen : K.Extract_Z_Level(LastMax, LastMin, Rest, Schruppen.Präzision, Schruppen.Durchmesser / Schruppen.Präzision * 5) : Next
            Akt = Find_Nearest_Kontur_XY(Rest, True)
            Do Until Akt Is Nothing
                Prog_Kontur(Akt, BMP, False, Schruppen.Tiefenzustellung)
                Rest.Remove(Akt)
                Akt = Find_Nearest_Kontur_XY(Rest, False)
            Loop
            LastMax = LastMin
        Loop Until LastMin <= BMP.Min_Level
    End Sub
    ''' <summary>
    ''' Finishes each Rohkontur once, simplified to the job precision, in nearest-first order;
    ''' progress is contours done over the count at the start.
    ''' </summary>
    Public Sub Prog_Schlichten_XY(BMP As StlBitmap)
        Dim K_Count As Integer = Rohkonturen.Count
        Dim K_Curr As Integer = 0
        Dim K_Akt As Contour
Again:
        CAM_MSG("STL_Prog", Nothing, IntHelpers.Post_Inc(K_Curr, 1, Integer.MaxValue) / K_Count, False)
        K_Akt = Find_Nearest_Kontur_XY(Rohkonturen, Strict)
        If K_Akt Is Nothing Then Exit Sub
        Prog_Kontur(K_Akt.Simplify_XY(BMP.Job.Präzision), BMP, False, BMP.Job.Schrittweite_Ist)
        Rohkonturen.Remove(K_Akt)
        GoTo Again
    End Sub
    ''' <summary>
    ''' Distance is from the last emitted point to the chord between a contour's first and last
    ''' points; strict mode only considers contours with the lowest Tag_I, and an empty list gives
    ''' Nothing.
    ''' </summary>
    Public Function Find_Nearest_Kontur_XY(Items As List(Of Contour), Streng As Boolean) As Contour
        Dim K_Nearest As Contour = Nothing
        If Items.Count Then
            Dim MinZ As Integer = 0
            If Streng Then MinZ = Items.Min(Function(x) x.Tag_I)
            Dim LastMin As Double = Double.MaxValue
            For Each K As Contour In Items
                If Streng = False OrElse K.Tag_I = MinZ Then
                    If SetIfLower(_Linie.Distance2D(New Segment2(K.First, K.Last), Last_XY_Prog_Pos), LastMin) Then K_Nearest = K
                End If
            Next
        End If
        Return K_Nearest
    End Function
#End Region
    ''' <summary>
    ''' STL_Anfahroptimieren reorders the contour for Last_XY_Prog_Pos, Punkt_Anfahren moves to its
    ''' start, every point is fed, and the end becomes the new last position.
    ''' </summary>
    Public Sub Prog_Kontur(K As Contour, BMP As StlBitmap, Slow As Boolean, Z As Double)
        Dim K2 As Contour = K.STL_Anfahroptimieren(Last_XY_Prog_Pos)
        BMP.Punkt_Anfahren(Last_XY_Prog_Pos, K2.First, Slow, Z)
        For i As Integer = 0 To K2.Count - 1 : FeedXYZ(K2.Points(i)) : Next
        Last_XY_Prog_Pos = K2.Last
    End Sub
#End Region

    ''' <summary>
    ''' Reads or writes in one fixed field order, so both directions must keep the same sequence; on
    ''' reading, the mesh is normalized right after the vertices load.
    ''' </summary>
    Public Sub Serialize(F As BinaryFile)
        F.IOVertices(Vertices) : If F.IsReading Then Normalisieren()
        F.IOEnum(OriginPosition, Nothing) : F.IOEnum(Arbeitsbereich, Nothing)
        F.IODouble(Border) : F.IODouble(Z_Limit) : F.IOBool(Beidseitig) : F.IOPoint(Block) : F.IODouble(Tab_L) : F.IODouble(Tab_T)
        F.IODouble(Z_Down) : F.IODouble(Präzision) : F.IODouble(Strict) : Schlichten.SerializeState(F) : Schruppen.SerializeState(F) : F.IOBool(Blockbearbeitung) : F.IOContours(Umrisse) : F.IOLines(Tabs)
    End Sub
    Public Sub New()
    End Sub
    Public Sub New(F As BinaryFile)
        Serialize(F)
    End Sub
    ''' <summary>
    ''' Box over all three corners of every triangle.
    ''' </summary>
    Private Function Get_Bereich() As BoundingBox
        Dim BB As New BoundingBox
        For Each V As _Vertex In Vertices
            BB.Check(V.First) : BB.Check(V.Second) : BB.Check(V.Third)
        Next
        Return BB
    End Function
    ''' <summary>
    ''' Shifts the mesh so its minimum corner is zero, orders each triangle's corners by X with
    ''' three compare-swaps, makes the normal a unit vector and refreshes Bereich; X values 5, 1, 3
    ''' become 1, 5, 3 and then 1, 3, 5.
    ''' </summary>
    Private Sub Normalisieren()
        Dim r As BoundingBox = Get_Bereich()
        R_Shift = r.MinCorner
        For Each V As _Vertex In Vertices
            V.First -= r.MinCorner
            V.Second -= r.MinCorner
            V.Third -= r.MinCorner
            If V.First.X > V.Second.X Then Swap(V.First, V.Second)
            If V.Second.X > V.Third.X Then Swap(V.Second, V.Third)
            If V.First.X > V.Second.X Then Swap(V.First, V.Second)
            V.Normal = _Punkt.E_Vec(V.Normal)
        Next
        Bereich = Get_Bereich()
    End Sub
#Region "Transforms"
    ''' <summary>
    ''' Applies the rotation to corners and normal, then re-normalizes so the box starts at zero
    ''' again.
    ''' </summary>
    Public Sub Rotate(X As Double, Y As Double, Z As Double)
        Dim RM As New RotationMatrix3D(X, Y, Z, Nothing)
        For Each V As _Vertex In Vertices
            V.First = RM.Transform(V.First) : V.Second = RM.Transform(V.Second) : V.Third = RM.Transform(V.Third)
            V.Normal = RM.Transform(V.Normal)
        Next
        Normalisieren()
    End Sub
    ''' <summary>
    ''' Uniform scaling through the per-axis overload.
    ''' </summary>
    Public Sub Scale(F As Double)
        Scale(F, F, F)
    End Sub
    Public Sub Scale(X As Double, Y As Double, Z As Double)
        Dim V2 As New Point4D(X, Y, Z, 0)
        For Each V As _Vertex In Vertices
            V.First *= V2 : V.Second *= V2 : V.Third *= V2
        Next
        Normalisieren()
    End Sub
    ''' <summary>
    ''' Blends each Z with a square-root curve by F percent; a point at Z equal to Bereich.Depth
    ''' maps to itself, e.g. Depth 16 and F 50 give F1 0.5 and F2 2, so Z 4 becomes 6 and Z 16 stays
    ''' 16.
    ''' </summary>
    Public Sub Z_Betonen(F As Double)
        If STL_Copy Is Nothing Then
            STL_Copy = New List(Of _Vertex)
            For Each V As _Vertex In Vertices : STL_Copy.Add(V) : Next
        End If
        Vertices = New List(Of _Vertex)
        F /= 100
        Dim F1 As Double = 1 - F
        Dim F2 As Double = (Bereich.Depth / Math.Sqrt(Bereich.Depth)) * F
        For Each V As _Vertex In STL_Copy
            Dim V2 As _Vertex = V.Copy
            V2.First.Z = V2.First.Z * F1 + Math.Sqrt(V2.First.Z) * F2
            V2.Second.Z = V2.Second.Z * F1 + Math.Sqrt(V2.Second.Z) * F2
            V2.Third.Z = V2.Third.Z * F1 + Math.Sqrt(V2.Third.Z) * F2
            V2.Calc_N()
            Vertices.Add(V2)
        Next
        Normalisieren()
    End Sub
#End Region
#Region "Extract Outline"
    ''' <summary>
    ''' Finds the main flat levels from a histogram of first-corner Z values rounded to two places,
    ''' most common first, and cuts the mesh just below each to build DXF outlines.
    ''' </summary>
    Public Sub Extract_Outline()
        DXF = New DxfDocument(Nothing)
        Dim Präzision As Double = 0.02
        Dim D As New Dictionary(Of Double, Integer)
        For Each V As _Vertex In Vertices : D.Inc(Math.Round(V.First.Z, 2)) : Next
        Dim D_Count As Integer = 0
        For Each KV As KeyValuePair(Of Double, Integer) In D : D_Count += KV.Value : Next
        D = (From I In D Order By I.Value Descending).ToDictionary(Function(I) I.Key, Function(I) I.Value)
        Dim LastLevels As New List(Of Double)
        For Each KVP As KeyValuePair(Of Double, Integer) In D
            With KVP
                ' Once one layer exists, levels with under 1% of the triangles end the scan; with
                ' 1000 triangles and counts 600 at 0, 300 at 5, 50 at 5.01 and 5 at 2.37, 0 and 5
                ' get layers, 5.01 is skipped as within 0.02 of 5, and 2.37 ends it.
                If LastLevels.Count AndAlso .Value / D_Count < 0.01 Then Exit For
                If LastLevels.Any(Function(x) Math.Abs(x - .Key) < Präzision) = False Then
                    DXF.Layer = DXF.Add_Layer("Level " & FormatValue(.Key, Unit2.Length, "", True, -1, False, False, ""), Nothing, 0)
                    Dim Z As Double = .Key - Präzision
                    ' Cuts 0.02 below the level, or at 0.02 when the level is lower.
                    If .Key < Präzision Then Z = Präzision
                    For Each V As _Vertex In Vertices
                        Dim L As Segment2 = V.Cut(Z)
                        If _Linie.DEF(L) Then DXF.Add_Line(L.StartPoint, L.EndPoint) : DXF.Obj_Nr += 1
                    Next
                    LastLevels.Add(.Key)
                End If
            End With
        Next
        If DXF.C_Lines Then DXF.Tidy_Up(False, True)
        mw.PM_Start(PathMode.DXF) : AM_Start(MachiningMode.Part)
    End Sub
#End Region
#Region "Import / Export"
    ''' <summary>
    ''' Rejects 2D controllers, resets the scene, picks the reader by extension and normalizes; a
    ''' mesh with no triangles or zero size on any axis is refused.
    ''' </summary>
    Public Sub Import(D As String)
        If PP.Is2D Then MessageDialog.MSG("MSG_No_3D_Controller", {Einstellungen.Steuerungspreset}, True) : Exit Sub
        DXF = New DxfDocument(Nothing)
        Nullpunkt = Nothing
        OBJ.Reset()
        If File_Ext(D) = "stl" Then Import_STL(D) Else Import_XYZ(D)
        Normalisieren()
        If Vertices.Count = 0 OrElse Bereich.MaxCorner.X = 0 OrElse Bereich.MaxCorner.Y = 0 OrElse Bereich.MaxCorner.Z = 0 Then MessageDialog.MSG("MSG_STL_Invalid", Nothing, True) : Exit Sub
        Border = 2 * T_D(TLS.Tool)
        mw.PM_Start(PathMode.STL_PREVIEW)
    End Sub
    ''' <summary>
    ''' Percentage of area on triangles whose normal Z magnitude lies within 0.01 to 0.99; flat and
    ''' vertical faces count as flat, e.g. 30 curved and 70 flat give 30.0.
    ''' </summary>
    Public Function Anteil_Gewölbt() As Double
        Dim F_Eben As Double = 0, F_Gewölbt As Double = 0
        For Each V As _Vertex In Vertices
            If Math.Abs(V.Normal.Z).I_Range(0.01, 0.99) Then F_Gewölbt += V.Fläche Else F_Eben += V.Fläche
        Next
        Return Math.Round((F_Gewölbt / (F_Eben + F_Gewölbt)) * 100, 1)
    End Function
#Region "ASCII"
    ''' <summary>
    ''' Collapses repeated spaces, splits on single spaces and parses the trailing tokens with unit
    ''' U; facet and vertex lines share it.
    ''' </summary>
    Public Function Extract(ByRef S As String, U As Unit2) As Point4D
        Dim Token As String() = Remove_Doppelleerzeichen(S).Trim.Split(" "c)
        Dim I As Integer = CNT(Token)
        If I > 2 Then Return New Point4D(ParseValue(Token(I - 2), U, 0), ParseValue(Token(I - 1), U, 0), ParseValue(Token(I), U, 0), 0)
    End Function
#End Region
#Region "Bin"
    ''' <summary>
    ''' Three 32-bit floats, read little-endian by BinaryReader and converted from U to base units.
    ''' </summary>
    Public Function Read_Bin(BR As IO.BinaryReader, U As Unit2) As Point4D
        Return New Point4D(EH.To_Base(BR.ReadSingle, U), EH.To_Base(BR.ReadSingle, U), EH.To_Base(BR.ReadSingle, U), 0)
    End Function
#End Region
    ''' <summary>
    ''' Writes an ASCII STL: a solid header, each triangle through its own Export, then endsolid.
    ''' </summary>
    Public Sub Export()
        Dim TW As New Textfile_Writer("D:\temp\Test.STL", TextEncoding.ASCII)
        TW.WriteLine("solid ascii")
        For Each V As _Vertex In Vertices : V.Export(TW) : Next
        TW.WriteLine("endsolid") : TW.WriteLine("")
        TW.Close()
    End Sub
    ''' <summary>
    ''' Reads ASCII STL first: a facet normal line sets N, and a vertex line plus the next two lines
    ''' make one triangle.
    ''' </summary>
    Private Sub Import_STL(D As String)
        Dim U As Unit2 = dlg_Unit.Get_Unit(Length_STL, True)
        Dim TR As New Textfile_Reader(D, TextEncoding.ASCII)
        If TR.INV Then Exit Sub
        Dim S As String
        Dim N As Point4D
        Do Until TR.EOF
            S = TR.Read_Line.ToLowerInvariant
            If S.Contains("facet normal") Then
                N = Extract(S, U)
            End If
            If S.Contains("vertex") Then
                Vertices.Add(New _Vertex(N, Extract(S, U), Extract(TR.Read_Line, U), Extract(TR.Read_Line, U)))
            End If
        Loop
        TR.Close()
        If Vertices.Count = 0 Then
            ' Binary STL has an 84-byte header and 50 bytes per triangle (normal and three corners
            ' as floats plus 2 attribute bytes), so 5 triangles make 334 bytes.
            If (File_Size(D) - 84) Mod 50 = 0 Then
                Dim FS As New IO.FileStream(D, IO.FileMode.Open, IO.FileAccess.Read, IO.FileShare.ReadWrite)
                Dim BR As New IO.BinaryReader(FS)
                BR.ReadBytes(84)
                For i As Integer = 0 To (FS.Length - 84) \ 50 - 1
                    Vertices.Add(New _Vertex(Read_Bin(BR, U), Read_Bin(BR, U), Read_Bin(BR, U), Read_Bin(BR, U)))
                    BR.ReadBytes(2)
                Next
                BR.Close() : FS.Close()
            End If
        End If
    End Sub
    ''' <summary>
    ''' Builds a grid from unique X and Y values in order of first appearance, stores each point at
    ''' its grid cell and splits each filled cell into two triangles.
    ''' </summary>
    Public Sub Import_XYZ(D As String)
        Dim L As New List(Of Point4D)
        Dim LX As New List(Of Double)
        Dim LY As New List(Of Double)
        Dim MinZ As Double = Double.MaxValue
        Dim TR As New Textfile_Reader(D, TextEncoding.ASCII) : TR.Analyze()
        Do Until TR.EOF
            Dim N As Point4D = TR.Read_Point
            L.Add(N)
            LX.AddIfUnique(N.X) : LY.AddIfUnique(N.Y) : MinZ.SetLowerIfDefined(N.Z)
        Loop
        TR.Close()
        Dim XMin As Double = LX.First
        Dim YMin As Double = LY.First
        Dim XMax As Double = LX.Last
        Dim YMax As Double = LY.Last
        Dim StX As Double = LX(1) - LX(0)
        Dim StY As Double = LY(1) - LY(0)
        Dim PA(LX.Count, LY.Count) As Point4D
        Dim LastX As Double = Double.MinValue
        Dim Last_X As Integer = -1
        Dim LastY As Double = Double.MinValue
        Dim Last_Y As Integer = -1
        Dim NP As New Point4D(0, 0, -MinZ, 0)
        For i As Integer = 0 To L.Count - 1
            Dim AP As Point4D = L(i) - NP
            ' While points arrive in row order the next index matches and IndexOf is skipped.
            If AP.X <> LastX Then
                If Last_X < LX.Count - 1 AndAlso LX(Last_X + 1) = AP.X Then Last_X += 1 Else Last_X = LX.IndexOf(AP.X)
            End If
            If AP.Y <> LastY Then
                If Last_Y < LY.Count - 1 AndAlso LY(Last_Y + 1) = AP.Y Then Last_Y += 1 Else Last_Y = LY.IndexOf(AP.Y)
            End If
            PA(Last_X, Last_Y) = AP
        Next
        For X As Integer = 0 To LX.Count - 2
            For Y As Integer = 0 To LY.Count - 2
                Dim V As _Vertex = New _Vertex(Nothing, PA(X, Y), PA(X + 1, Y), PA(X, Y + 1))
                ' A triangle with any missing corner is left out, so holes in the grid stay open.
                If _Punkt.Null(V.First) = False AndAlso _Punkt.Null(V.Second) = False AndAlso _Punkt.Null(V.Third) = False Then V.Calc_N() : Vertices.Add(V)
                V = New _Vertex(Nothing, PA(X + 1, Y + 1), PA(X + 1, Y), PA(X, Y + 1))
                If _Punkt.Null(V.First) = False AndAlso _Punkt.Null(V.Second) = False AndAlso _Punkt.Null(V.Third) = False Then V.Calc_N() : Vertices.Add(V)
            Next
        Next
    End Sub
#End Region
    ''' <summary>
    ''' Builds the preview bitmap at a resolution that fits the model and block on screen, shades
    ''' it, and optionally resets zoom and pan to centre it.
    ''' </summary>
    Public Sub Create_Preview(Add_Border As Boolean, Optional Reset_Screen As Boolean = True)
        If modul_paint.Screen.W < 1 Then Exit Sub
        Calc_Nullpunkt()
        ' View border is the largest of Border and 20% of either model size.
        Dim View_Border As Double = Max(Border, Bereich.MaxCorner.X * 0.2, Bereich.MaxCorner.Y * 0.2, Double.MinValue)
        Dim Super As Double = 1
        ' Model units per screen pixel; model 100 by 50 with border 20 on an 800 by 600 screen
        ' gives max(0.175, 0.15) = 0.175.
        Dim STZ As Double = Max((Bereich.MaxCorner.X + 2 * View_Border) / modul_paint.Screen.W, (Bereich.MaxCorner.Y + 2 * View_Border) / modul_paint.Screen.H, Block.X / modul_paint.Screen.W, Block.Y / modul_paint.Screen.H) / Super
        Preview = New StlBitmap(New c_Arbeitsgang(STZ), 0, Border, Add_Border, True)
        Dim B As New PixelBitmap(Preview.WidthPx, Preview.HeightPx, Imaging.PixelFormat.Format24bppRgb, PickInt(Blockbearbeitung, 128, 255))
        For X As Integer = 0 To Preview.WidthPx - 1
            For Y As Integer = 0 To Preview.HeightPx - 1
                ' Heights above zero are shaded, zero is light gray and tab cells are dim gray.
                If Preview.TopHeights(X)(Y) > 0 Then B.SetPixel(X, Y, Farbton(Preview.TopHeights(X)(Y), Preview.FinalHeights(X)(Y)))
                If Preview.TopHeights(X)(Y) = 0 Then B.SetPixel(X, Y, Color.LightGray)
                If Preview.FinalHeights(X)(Y) = StlModel.c_Tab Then B.SetPixel(X, Y, Color.DimGray)
            Next
        Next
        PreviewImage = B.ToBitmap
        ' Flipped because bitmap rows run downward while model Y runs upward.
        PreviewImage.RotateFlip(RotateFlipType.RotateNoneFlipY)
        If Reset_Screen Then
            modul_paint.Screen.Z = 1 / STZ / Super
            modul_paint.Screen.S.X = (PreviewImage.Width / 2 / Super) - Preview.P2B(CType(Nothing, _Punkt.Point4D)).X
            modul_paint.Screen.S.Y = -((PreviewImage.Height / 2 / Super) - Preview.P2B(CType(Nothing, _Punkt.Point4D)).Y)
        End If
        Neuzeichnen(PreviewOptimization.Normal, "")
    End Sub
    ''' <summary>
    ''' Places the origin at the left, centre or right of the model, or of the block in block mode;
    ''' Block.X 120 over a 100 wide model puts left at -10 and right at 110.
    ''' </summary>
    Private Sub Calc_Nullpunkt()
        Select Case OriginPosition
            Case LeftCenterRight.Left2
                If Blockbearbeitung Then
                    Nullpunkt = New Point4D(-(Block.X - Bereich.MaxCorner.X) / 2, -(Block.Y - Bereich.MaxCorner.Y) / 2, 0, 0)
                Else
                    Nullpunkt = New Point4D(0, 0, 0, 0)
                End If
            Case LeftCenterRight.Center2
                Nullpunkt = Bereich.Mitte
            Case LeftCenterRight.Right2
                If Blockbearbeitung Then
                    Nullpunkt = New Point4D(Bereich.MaxCorner.X + (Block.X - Bereich.MaxCorner.X) / 2, -(Block.Y - Bereich.MaxCorner.Y) / 2, 0, 0)
                Else
                    Nullpunkt = New Point4D(Bereich.MaxCorner.X, 0, 0, 0)
                End If
        End Select
    End Sub

    ''' <summary>
    ''' Scales a base from (70,130,180) to (135,206,250) by normalized height, then by S/100 as
    ''' brightness; Z is multiplied by 0.01 before dividing by MaxCorner.Z and clamped to 0..1.
    ''' </summary>
    Public Function Farbton(Z As Short, S As Short) As Color
        If S = c_Tab Then Return Color.DimGray
        Dim F As Single = S * 0.01
        Dim Z2 As Double = Clamp(Z * 0.01 / Bereich.MaxCorner.Z, 0, 1)
        Return Color.FromArgb((70 + Z2 * 65) * F, (130 + Z2 * 76) * F, (180 + Z2 * 70) * F)
    End Function
End Class
End Namespace
