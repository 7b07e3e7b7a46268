' Turns the lines of an imported DXF drawing into machining items, in one of two ways. Layermode
' reads the kind, depth and tool from each chained contour's layer name, then places template
' files on insertion layers. SearchAndCreateObjects ignores layer names and classifies contours by
' geometry and caller flags, using nesting depth to tell parts from holes. Both routines start by
' clearing the Used marks and then walk every unused, active line, call Automatik.Automatik for it
' and read the resulting contour from Vorschau. Both end by clearing Highlight_Kontur, the
' selection and the progress message, and by restoring the cursor and Updating.
Namespace Calleza
Public Module Autosearch

    ''' <summary>
    ''' Prefixes for a second naming scheme, which Layermode handles separately: the depth and tool
    ''' follow the prefix directly instead of being separated fields.
    ''' </summary>
    Public Pytha As String() = {"V_BohrLS_", "V_BohrLSL_", "V_Fraes_", "F_Tasche_", "V_Saeg0D_"}
    ''' <summary>
    ''' Layer prefixes that Layermode maps to a machining kind, each in a German and an English
    ''' form; the Select Case in Layermode accepts both spellings.
    ''' </summary>
    Public Calleza_Layers As String() = {"TEIL", "PART",
                                         "AUSSCHNITT", "HOLE",
                                         "TASCHE", "POCKET",
                                         "GRAVUR", "ENGRAVING",
                                         "KREISTASCHE", "HELICALDRILL",
                                         "BOHRUNG", "DRILL",
                                         "CARVE",
                                         "DÜBEL OBEN", "DUEBEL OBEN", "DÜBEL SEITE", "DUEBEL SEITE",
                                         "DOWEL TOP", "DOWEL SIDE"}
    ''' <summary>
    ''' Prefixes of layers whose lines mark insertion points; the rest of the layer name, after one
    ''' separator character, names the template file.
    ''' </summary>
    Public Inserts As String() = {"VORLAGE", "TEMPLATE",
                                         "STEMPEL", "STAMP"}
    ''' <summary>
    ''' Prefixes that mark the layer whose name carries the material thickness read by
    ''' DXF_Thickness.
    ''' </summary>
    Public Dicke As String() = {"Dicke", "Thickness", "Werkstk"}

    ''' <summary>
    ''' Offers the layer-driven recognition only while no machining item exists and some layer
    ''' starts with one of the known prefixes; in every other case it returns False.
    ''' </summary>
    Public Function Check(ByVal DXF As DxfDocument)
        For Each L As _Layer In DXF.Layers
            If OBJ.Items.Count = 0 Then
                If L.Name.Begins_With(Calleza_Layers) OrElse L.Name.Begins_With(Inserts) OrElse L.Name.Begins_With(Pytha) Then
                    Return MessageDialog.Yes_No("MSG_Autolayer")
                End If
            End If
        Next
        Return False
    End Function

    ''' <summary>
    ''' Parses the number from the first layer whose name starts with a Dicke entry, and returns -1
    ''' when no layer does; it reads DXF from the enclosing scope, not a parameter.
    ''' </summary>
    Public Function DXF_Thickness() As Double
        For Each Layer As _Layer In DXF.Layers
            Dim L As String = Layer.Name
            If L.Begins_With_S(Dicke, 1) <> "" Then
                Return L.ParseValue(, -1)
            End If
        Next
        Return -1
    End Function

    'Layermode
    Public Sub Layermode(DXF As DxfDocument)
        Updating = True
        ESC = False
        Set_Cursor(True)
        DXF.Redim_Lines()
        ' Clearing the Used marks lets every line be picked up once more by the loop below.
        DXF.Unuse_All()
        Dim Meckerliste As New List(Of String)
        ' Used only as the fallback for field 5 of side dowels when the layer name does not supply
        ' it.
        Dim Dick As Double = DXF_Thickness()
        ' Replaced by whatever character follows a recognised prefix; it is not reset between
        ' lines, so a layer named exactly like its prefix keeps the previous separator.
        Dim Spacer As Char = ";"
        For i As Integer = 0 To DXF.C_Lines - 1

            If DXF.Lines(i).Used = False AndAlso DXF.Lines(i).Aktiv Then

                ' The branches below read the contour chained from this line out of Vorschau.
                Automatik.Automatik(DXF, DXF.Lines(i).StartPoint, True, i)
                Dim l As String = DXF.Layers(DXF.Lines(i).Layer).Name
                Dim Ty As String = "", D As Double = Double.MinValue, T As String = ""
                ' In the prefix scheme the kind comes from the prefix and from the letters in the
                ' remaining text; any name without L, R or N is treated as an engraving.
                If l.Enthält(Pytha) Then
                    If l.Enthält("V_BohrLS_", "V_BohrLSL_") Then
                        Ty = "BOHRUNG"
                    End If
                    If l.Enthält("V_Fraes_", "V_Saeg0D_") Then
                        l = l.Remove("V_Fraes_")
                        If l.Enthält("L") Then
                            Ty = "AUSSCHNITT"
                        ElseIf l.Enthält("R") Then
                            Ty = "TEIL"
                        ElseIf l.Enthält("N") Then
                            Ty = "GRAVUR"
                        Else
                            Ty = "GRAVUR"
                        End If
                    End If
                    If l.Enthält("F_Tasche_") Then
                        Ty = "TASCHE"
                        ' A pocket that is a full circle becomes a circular pocket, with the
                        ' tolerance of Kreis below, so the circle is defined there.
                        If Vorschau.Is_Vollkreis(0.01, 0.1).IsDefined Then Ty = "KREISTASCHE"
                    End If
                    l = l.Remove(Pytha)
                    ' D is the text before the first "T", with underscores turned into commas
                    ' before parsing; T is the text after the first "T" once R, L and N are
                    ' removed.
                    D = l.Bis_First("T", False).Replace("_", ",").ParseValue
                    T = l.Remove("R", "L", "N").Ab_First("T", True)
                Else
                    ' Begins_With_S yields the matched prefix, or "" when there is none. With
                    ' zero-based fields, a layer named TASCHE;3;12 gives Spacer ";", tool "3" and
                    ' depth 12.
                    Ty = l.Begins_With_S(Calleza_Layers)
                    If Ty <> "" Then
                        If l.Length > Ty.Length Then Spacer = l.Chars(Ty.Length)
                        T = l.SplitPart(1, Spacer)
                        D = l.SplitPartAsDouble(2, Spacer, Double.MinValue)
                    End If
                End If
                If Ty <> "" Then
                    ' A tool name that is not in the list is retried as a tool number. If that
                    ' also fails, a message is queued and the current tool TLS.Tool is used
                    ' instead.
                    If T <> "" AndAlso Not TLS.Tool_Exists(T) Then
                        If TLS.Tool_Exists(TLS.Number_2_Name(T.ParseValue)) Then
                            T = TLS.Number_2_Name(T.ParseValue)
                        Else
                            Meckerliste.AddIfUnique("[-][br]Werkzeug """ & T.Alt(TLS.Tool) & """ ist nicht in der Werktzeugliste vorhanden![]")
                            T = TLS.Tool
                        End If
                    End If
                    ' This circle fit uses a tighter second tolerance than the pocket test above;
                    ' the drill and circular-pocket cases read it through IsDefined.
                    Dim Kreis As _Punkt.Point4D = Vorschau.Is_Vollkreis(0.01, 0.025)
                    Dim K As MachiningItem = Nothing
                    Select Case Ty.ToUpperInvariant
                        Case "TEIL", "PART",
                             "AUSSCHNITT", "HOLE",
                             "TASCHE", "POCKET"
                            ' Only closed contours become part or hole items. Translate maps TEIL
                            ' and PART to Part and the other four names to Hole, falling back to
                            ' Hole; pockets are then flagged through Change_Räumstatus.
                            If Vorschau.Is_Closed(0.01) Then K = OBJ.Neu(Vorschau, Strings.Translate(Ty, {"TEIL", "PART", "AUSSCHNITT", "HOLE", "TASCHE", "POCKET"},
                                                             {ContourKind.Part, ContourKind.Part, ContourKind.Hole, ContourKind.Hole, ContourKind.Hole, ContourKind.Hole},
                                                             ContourKind.Hole), , , , D, T)
                            If Ty.ContainsAnyOf({"TASCHE", "POCKET"}) AndAlso K IsNot Nothing Then K.Change_Räumstatus(True)
                        Case "GRAVUR", "ENGRAVING"
                            OBJ.Neu(Vorschau, ContourKind.Engraving, , , , D, T)
                        Case "KREISTASCHE", "HELICALDRILL"
                            ' A circular pocket is created only when the circle fit succeeded, and
                            ' its diameter is passed as width.
                            If Kreis.IsDefined Then OBJ.Neu(New Contour(Kreis), ContourKind.Circular_Pocket, Kreis.Radius * 2, , , D, T)
                        Case "CARVE"
                            ' Carve contours are given one winding direction before they are
                            ' created.
                            If Vorschau.Is_Uhrzeigersinn Then Vorschau.Umdrehen_Me()
                            OBJ.Neu(Vorschau, ContourKind.Carve, , , , D, T)
                        Case "BOHRUNG", "DRILL"
                            ' Without a circle fit the diameter is undefined and no drill item is
                            ' made.
                            Dim Dia As Double = Kreis.Radius * 2
                            If Dia.IsDefined Then
                                Dim ts As String = "Bohrung ⌀" & Dia.FormatValue(Length_Calleza)
                                Dim Typ As ContourKind = ContourKind.Drill
                                ' With no tool given, the search accepts only drill tools whose
                                ' T_D value is within 0.1 of Dia, and tracks the smallest
                                ' deviation in gd; an empty T afterwards is reported as no match.
                                If T = "" Then
                                    Dim gd As Double = Double.MaxValue
                                    For Each WZ As Tool2 In TLS.Items
                                        T.SITL(WZ.GetKind = ToolType.Bohrer AndAlso Abs_Diff(T_D(WZ.Name), Dia) < 0.1, Abs_Diff(T_D(WZ.Name), Dia), gd, WZ.Name)
                                    Next
                                End If
                                If T = "" Then Meckerliste.AddIfUnique("[-][b]" & ts & ": kein exakt passender Bohrer in Werkzeugliste gefunden...[]")
                                If T = "" AndAlso T_D(T) > Dia + 0.1 Then Meckerliste.AddIfUnique("[-][br]" & ts & ": wird mit aktuell in Werkzeugliste ausgewähltem Werkzeug """ & TLS.Tool & """ zu groß![]")
                                If T <> "" AndAlso T_D(T) > Dia + 0.1 Then Meckerliste.AddIfUnique("[-][br]" & ts & ": wird mit angegebenem Werkzeug """ & T & """ zu groß![]")
                                ' A tool more than 0.2 below the hole diameter mills the hole as a
                                ' circular pocket. For example, Dia 10 with T_D 8 gives 8 < 9.8,
                                ' so Circular_Pocket; T_D 9.9 stays a Drill.
                                If T_D(T) < Dia - 0.2 Then
                                    Typ = ContourKind.Circular_Pocket
                                    Meckerliste.AddIfUnique("[-][bb]" & ts & ": Herstellung als Kreistasche mit Werkzeug """ & T.Alt(TLS.Tool) & """...[]")
                                End If
                                OBJ.Neu(New Contour(Kreis), Typ, Dia, , , D, T)
                            End If
                        Case "DÜBEL OBEN", "DUEBEL OBEN", "DOWEL TOP"
                            ' The top dowel axis is a 10-unit segment from the bounding-box centre
                            ' along the longest line. Name fields 2 to 4 give its parameters, and
                            ' field 2 is halved.
                            Dim MIMA As New BoundingBox(Vorschau, True)
                            Dim Winkel As Double = Vorschau.Longest_Line.Winkel
                            Dim HK As New _Linie.Segment2(MIMA.Mitte, MIMA.Mitte.Winkel_Abstand(Winkel, 10))
                            K = New MachiningItem(ContourKind.Dowel, New Contour(HK), True, , , , , , T)
                            OBJ.Items.Add(K)
                            K.Dowel = New _Dowel(K, True, HK, l.SplitPartAsDouble(2, Spacer, 0) / 2, l.SplitPartAsDouble(3, Spacer), l.SplitPartAsDouble(4, Spacer), 1, 0, T)
                        Case "DÜBEL SEITE", "DUEBEL SEITE", "DOWEL SIDE"
                            ' With exactly two elements, the reversed first line is the axis.
                            ' Otherwise the axis is built from the preview line that lies on
                            ' another drawing line.
                            If Vorschau.Count = 2 Then
                                Dim HK As _Linie.Segment2 = Vorschau.Line(0).Umdrehen
                                K = New MachiningItem(ContourKind.Dowel, New Contour(HK), True, , , , , , T)
                                OBJ.Items.Add(K)
                                K.Dowel = New _Dowel(K, False, HK, l.SplitPartAsDouble(2, Spacer, 0) / 2, l.SplitPartAsDouble(3, Spacer), l.SplitPartAsDouble(4, Spacer), 1, l.SplitPartAsDouble(5, Spacer, Double.MinValue).OrIfUndefined(Dick), T)
                            Else
                                Dim Dist As Double = Double.MaxValue
                                Dim L2 As New _Linie.Segment2(Double.MinValue)
                                For Each Line As _Linie.Segment2 In Vorschau.Lines(False)
                                    For Each LDXF As _Linie.Segment2 In DXF.Lines
                                        ' Lines identical to the preview line are excluded so it
                                        ' does not match itself. SIL keeps the line with the
                                        ' smallest sum of squared endpoint distances, which must
                                        ' stay below 0.01.
                                        If Not Line.XY_Identisch(LDXF, 0.001, True) Then
                                            L2.SIL(LDXF.SquaredDistance2D(Line.StartPoint) + LDXF.SquaredDistance2D(Line.EndPoint), Dist, Line)
                                        End If
                                    Next
                                Next
                                If Dist < 0.01 Then

                                    Dim WinkelND As Double = 0
                                    For Each Line As _Linie.Segment2 In Vorschau.Lines(False)
                                        ' The neighbour that touches L2 decides the direction: one
                                        ' starting at L2 gives its own angle, one ending there
                                        ' gives its reversed angle, so the axis points away from
                                        ' L2. The last match wins.
                                        If Line <> L2 AndAlso L2.Endpunktabstand(Line.StartPoint) < 0.001 Then
                                            WinkelND = Line.Winkel
                                        End If
                                        If Line <> L2 AndAlso L2.Endpunktabstand(Line.EndPoint) < 0.001 Then
                                            WinkelND = Line.Umdrehen.Winkel
                                        End If
                                    Next

                                    ' The side dowel axis starts at the middle of the matched line
                                    ' and runs 10 units in the direction found above.
                                    Dim HK As New _Linie.Segment2(L2.Mitte, L2.Mitte.Winkel_Abstand(WinkelND, 10))

                                    K = New MachiningItem(ContourKind.Dowel, New Contour(HK), True, , , , , , T)
                                    OBJ.Items.Add(K)
                                    K.Dowel = New _Dowel(K, False, HK, l.SplitPartAsDouble(2, Spacer, 0) / 2, l.SplitPartAsDouble(3, Spacer), l.SplitPartAsDouble(4, Spacer), 1, l.SplitPartAsDouble(5, Spacer, Double.MinValue).OrIfUndefined(Dick), T)
                                End If
                            End If
                    End Select
                End If

            End If

        Next
        ' Each line on a template layer is one insertion point. A layer named VORLAGE_abc inserts
        ' template "abc" once per line on it, with redraws suppressed throughout.
        Screen.Suppress = True
        For i As Integer = 0 To DXF.Layers.Count - 1
            Dim s As String = DXF.Layers(i).Name
            Dim Pre As String = s.Begins_With_S(Inserts)
            If Pre <> "" AndAlso s.Length > Pre.Length + 1 Then
                Pre = s.Substring(Pre.Length + 1)
                For j As Integer = 0 To DXF.C_Lines - 1
                    If DXF.Lines(j).Layer = i Then Insert_Template(Pre, DXF.Lines(j), Meckerliste)
                Next
            End If
        Next
        Screen.Suppress = False

        Highlight_Kontur = New Contour
        OBJ.Deselect_All()
        CAM_MSG_CLR("OBJ_Autosearch")
        AM_Start(MachiningMode.Selektieren)
        Set_Cursor(False)
        Updating = False
        ' Messages are collected without duplicates and shown in one dialog after all processing.
        If Meckerliste.Count > 0 Then MessageDialog.MSG(Meckerliste.To_Str)
    End Sub

    ''' <summary>
    ''' Appends the items of the template file, then moves and rotates only the items added from
    ''' index Start on. Each item is shifted by L.StartPoint minus P_Ref and its Bereich centre,
    ''' then rotated about L.StartPoint by the line's angle. A missing file queues a message and
    ''' inserts nothing.
    ''' </summary>
    Public Sub Insert_Template(ByVal S As String, ByVal L As _Linie.Segment2, ByRef Meckerliste As List(Of String))

        S = Dir.Templates & S & ".e12"
        If Not File_Exists(S) Then
            Meckerliste.AddIfUnique("[-][br]Vorlagendatei """ & S & """ nicht gefunden![]")
            Exit Sub
        End If
        Dim Start As Integer = OBJ.Items.Count
        Open_Save.TransferProjectFile(New BinaryFile(S, True, False, False, True), True, False, True)
        For k As Integer = Start To OBJ.Items.Count - 1
            With OBJ.Items(k)
                .T_Shift(-.P_Ref - .Bereich.Mitte + L.StartPoint)
                .T_Rotate(New Rotation2D(L.Winkel, L.StartPoint))
            End With
        Next

    End Sub

    ''' <summary>
    ''' DR and KT accept circles whose diameter is in BA..BB or PA..PB. CE engraves closed contours.
    ''' C1, C2, CV, CVI and CVA collect closed contours for nesting. OE and OV handle open ones, and
    ''' Frame means the outermost contour is a frame.
    ''' </summary>
    Public Sub SearchAndCreateObjects(ByVal DR As Boolean, ByVal KT As Boolean, ByVal C1 As Boolean, ByVal C2 As Boolean, ByVal CE As Boolean, ByVal CV As Boolean, ByVal CVI As Boolean, ByVal CVA As Boolean, ByVal OE As Boolean, ByVal OV As Boolean, ByVal BA As Double, ByVal BB As Double, ByVal PA As Double, ByVal PB As Double, ByVal Frame As Boolean)

        Updating = True
        ESC = False
        Set_Cursor(True)
        DXF.Unuse_All()

        Dim Timer As Date = Now
        ' T tracks the item count so redraws happen only when items were added and half a second
        ' has passed; c counts redraws so every fifth one is a full redraw.
        Dim T As Integer = OBJ.Items.Count, c As Integer = 0
        Dim KS As New List(Of Contour)
        For n As Integer = 0 To DXF.C_Lines - 1

            If DXF.Lines(n).Used = False AndAlso DXF.Lines(n).Aktiv Then

                Automatik.Automatik(DXF, DXF.Lines(n).StartPoint, True, n)

                If Vorschau.Is_Closed(0.1) Then

                    Dim Kreis As _Punkt.Point4D = Vorschau.Is_Vollkreis(0.01, 0.025)
                    ' Each closed contour falls into the first branch that applies: drill range,
                    ' then pocket range, then engraving, then collection for nesting.
                    If DR AndAlso (Kreis.Radius * 2).I_Range(BA, BB) Then
                        OBJ.Neu(New Contour(Kreis), ContourKind.Drill)
                    ElseIf KT AndAlso (Kreis.Radius * 2).I_Range(PA, PB) Then
                        OBJ.Neu(New Contour(Kreis), ContourKind.Circular_Pocket, Kreis.Radius * 2)
                    ElseIf CE Then
                        OBJ.Neu(Vorschau, ContourKind.Engraving)
                    ElseIf C1 OrElse C2 OrElse CV OrElse CVI OrElse CVA Then
                        KS.Add(Vorschau.Copy(False, False))
                    End If

                Else
                    If OE Then OBJ.Neu(Vorschau, ContourKind.Engraving)
                    If OV Then
                        OBJ.Neu(Vorschau, ContourKind.Carve)
                        ' Open contours are carved in both directions.
                        OBJ.Neu(Vorschau.Umdrehen, ContourKind.Carve)
                    End If
                End If

            End If

            If IntHelpers.AssignIfDifferent(T, OBJ.Items.Count) AndAlso Timer.Sekunden > 0.5 Then
                ' The line scan fills the first half of the progress bar, from 0 to 0.5.
                CAM_MSG("OBJ_Autosearch", , n / (DXF.C_Lines - 1) * 0.5)
                Screen.Suppress = False
                Neuzeichnen(PickEnum(IntHelpers.Post_Inc(c) Mod 5 = 0, PreviewOptimization.Normal, PreviewOptimization.Overlay))
                Screen.Suppress = True
                Timer = Now
                If ESC Then GoTo Finish
            End If

        Next
        ' N counts the other contours that contain K1's first point. With Frame, contours at N = 0
        ' are skipped and the others have N reduced by one. For example, frame, part and hole
        ' inside the part give part N = 0 and hole N = 1.
        KS = KS.OrderBy(Function(x) x.Länge).ToList
        Dim First = True
        For Each K1 As Contour In KS
            Dim N As Integer = 0
            For Each K2 As Contour In KS
                N.IncrementIf(K1 IsNot K2 AndAlso K2.Is_Inside(K1.First))
            Next
            If N > 0 OrElse Not Frame Then

                Highlight_Kontur = K1.Copy(False, False)
                If First.ReadAndClearFlag Then
                    CAM_MSG("OBJ_Autosearch", , 0.5 + KS.IndexOf(K1) / KS.Count * 0.5)
                    Screen.Suppress = False
                    Neuzeichnen()
                    Screen.Suppress = True
                End If
                If Frame Then N -= 1
                N = N Mod 2
                ' C1 makes odd depths holes and C2 makes even depths holes; every other depth
                ' becomes a part.
                If C1 OrElse C2 Then OBJ.Neu(K1, If(C1 AndAlso N = 1 OrElse C2 AndAlso N = 0, ContourKind.Hole, ContourKind.Part))
                If CV OrElse CVI OrElse CVA Then
                    ' Reverses when exactly one or all three of odd depth, clockwise and CVA hold.
                    ' For example, N = 0, counter-clockwise and no CVA keeps the direction, while
                    ' N = 1 reverses it. CV adds the reversed copy too.
                    If N.IsOne Xor K1.Is_Uhrzeigersinn Xor CVA Then K1.Umdrehen_Me()
                    OBJ.Neu(K1, ContourKind.Carve)
                    If CV Then OBJ.Neu(K1.Umdrehen, ContourKind.Carve)
                End If
                If Timer.Sekunden > 0.5 Then
                    CAM_MSG("OBJ_Autosearch", , 0.5 + KS.IndexOf(K1) / KS.Count * 0.5)
                    Screen.Suppress = False
                    Neuzeichnen(PickEnum(IntHelpers.Post_Inc(c) Mod 5 = 0, PreviewOptimization.Normal, PreviewOptimization.Overlay))
                    Screen.Suppress = True
                    Timer = Now
                    If ESC Then GoTo Finish
                End If

            End If
        Next

        ' For laser tools with a lead-in, each part or hole gets a lead-in tried at the corner and
        ' mid points of its offset outline's bounding box. The search stops at the first point
        ' whose segment from bridge to approach point meets no other item's outline; an X of
        ' Double.MaxValue counts as no intersection.
        If T_Laser(TLS.Tool) AndAlso T_Lead_In(TLS.Tool) > 0 Then

            For Each b As MachiningItem In OBJ.Items

                If b.Kind.Contains({ContourKind.Part, ContourKind.Hole}) Then
                    b.Bridges.Clear()
                    Dim MiMa As New BoundingBox(b.OffsetOutline, True)
                    For Each P As _Punkt.Point4D In MiMa.Eck_und_Mitten_Punkte
                        b.Add_Anbindung(P, T_Lead_In(TLS.Tool))
                        Dim l1 As New _Linie.Segment2(b.Bridges.First, b.Anfahrpunkt.First)
                        Dim Valid As Boolean = True
                        For Each b2 As MachiningItem In OBJ.Items
                            If b2 IsNot b AndAlso b2.OffsetOutline.Schnittpunkt(l1).X <> Double.MaxValue Then
                                Valid = False
                            End If
                        Next
                        If Valid Then Exit For
                    Next
                End If

            Next

        End If

' Reached either at the end or by ESC, which skips the remaining contours and the lead-ins; both
' paths restore the same state.
Finish:
        Highlight_Kontur = New Contour
        OBJ.Deselect_All()
        CAM_MSG_CLR("OBJ_Autosearch")
        AM_Start(MachiningMode.Selektieren)
        Set_Cursor(False)
        Updating = False

    End Sub

End Module
End Namespace
