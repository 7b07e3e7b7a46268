' Contains most of MachiningItem's behaviour, organised around one cycle. The constructor or an
' edit sets fields, and Neuberechnen rebuilds OffsetOutline, FinishOutline and ChamferOutline.
' Create_Segments then cuts each of them at the bridges via Anbindungsliste into alternating cut
' and tab arc segments. The Prog_* methods turn these into moves on the shared Gcode object, with
' depth passes from Z_Levels. Transforms move every member GTK lists and mark the item for
' recalculation, and Serialize reads and writes the persistent fields in one fixed order. Edits to
' tools, bridges or Freifräsungen call Neuberechnen themselves, so the segments follow the
' settings.
Namespace Calleza
Partial Public Class MachiningItem
    ''' <summary>
    ''' True when Strings.ContainsAnyOf matches T against the four tool slots; empty slots are in
    ''' the list as well.
    ''' </summary>
    Public Function Tool_Used(T As String) As Boolean
        Return Strings.ContainsAnyOf(T, {RoughTool, FinishTool, ChamferTool, ReserveTool})
    End Function
    ''' <summary>
    ''' Replaces A by B in each tool slot through Strings.Exchange, then recomputes outlines,
    ''' segments, pocket and carve, because offsets and paths depend on the tools.
    ''' </summary>
    Public Sub Tool_Exchange(A As String, B As String)
        Strings.Exchange(RoughTool, A, B)
        Strings.Exchange(FinishTool, A, B)
        Strings.Exchange(ChamferTool, A, B)
        Strings.Exchange(ReserveTool, A, B)
        Neuberechnen(True, True, True, True)
    End Sub
    ''' <summary>
    ''' O rebuilds the outlines, S the bridge segments, P the pocket clearing and C the carve path;
    ''' which flags take effect depends on Kind. Segments are cut from the stored outlines, so a
    ''' caller that changed geometry passes O together with S.
    ''' </summary>
    Public Sub Neuberechnen(O As Boolean, S As Boolean, P As Boolean, C As Boolean)
        ' Dropping the cached area makes Bereich rebuild it from the new geometry.
        _Bereich = Nothing

        Select Case Kind
            Case ContourKind.Part, ContourKind.Hole, ContourKind.Engraving
                If O Then
                    ' The roughing offset is T_R_Final plus the finish allowance from
                    ' Offsetradius; chamfer and profile tools use T_Fasenabstand instead.
                    Dim R As Double = Offsetradius(RoughTool)
                    If Enum_Extensions.Contains(T_Typ(RoughTool, False), {ToolType.Fase, ToolType.Profil}) Then R = T_Fasenabstand(RoughTool)

                    OffsetOutline = Calc_Kontur(R)

                End If
                ' Calc_Kontur resets Too_Tight on every call. The roughing result is therefore
                ' saved here before the finish and chamfer offsets overwrite it, and merged back
                ' afterwards.
                Dim Rough_Too_Tight As Boolean = Too_Tight

                If O AndAlso FinishTool <> "" Then FinishOutline = Calc_Kontur(T_R(FinishTool))

                If O AndAlso ChamferTool <> "" Then
                    ' Umdrehen is True for a hole cut with Gleichlauf, for a part cut without it,
                    ' and for any engraving. It is passed to Calc_Kontur when the chamfer is
                    ' offset from the base contour.
                    Dim Umdrehen As Boolean = (Gleichlauf AndAlso Kind = ContourKind.Hole) OrElse (Not Gleichlauf AndAlso Kind = ContourKind.Part) OrElse Kind = ContourKind.Engraving
                    ' The chamfer builds on the finish contour when a finish tool is set,
                    ' otherwise on the roughing offset, together with the radius that contour was
                    ' offset by.
                    Dim Rbasis As Double = PickDouble(FinishTool <> "", T_R(FinishTool), Offsetradius(RoughTool))
                    Dim Grundkontur As Contour = PickItem(FinishTool <> "", FinishOutline.Copy(Kind <> ContourKind.Engraving, False), OffsetOutline.Copy(Kind <> ContourKind.Engraving, False))
                    ' When the chamfer distance exceeds that radius, the chamfer is offset from
                    ' Outline itself; otherwise the base contour is offset by the difference. With
                    ' a base radius of 3, a chamfer distance of 5 gives Calc_Kontur(5) on Outline,
                    ' and a distance of 2 gives Calc_Kontur(1) on the base contour.
                    If T_Fasenabstand(ChamferTool) > Rbasis Then
                        ChamferOutline = Calc_Kontur(T_Fasenabstand(ChamferTool), , False, True)
                    Else
                        ChamferOutline = Calc_Kontur(Rbasis - T_Fasenabstand(ChamferTool), Grundkontur, Umdrehen, True)
                    End If
                    ' Whatever direction the offset produced, a hole's chamfer ends with
                    ' Is_Uhrzeigersinn opposite to Gleichlauf, and other kinds end with it equal
                    ' to Gleichlauf.
                    If (Kind = ContourKind.Hole AndAlso Gleichlauf = ChamferOutline.Is_Uhrzeigersinn()) OrElse (Kind <> ContourKind.Hole AndAlso Gleichlauf <> ChamferOutline.Is_Uhrzeigersinn()) Then
                        ChamferOutline.Umdrehen_Me()
                    End If
                    ' Check_Fase compares the chamfer with OffsetOutline, so it runs only after
                    ' both are final.
                    Check_Fase()
                End If
                Too_Tight = Too_Tight OrElse Rough_Too_Tight

                ' Segments are cut from each outline separately; finish and chamfer segments are
                ' rebuilt only when their tool slot is set.
                If S Then RoughSegments = Create_Segments(OffsetOutline)
                If S AndAlso FinishTool <> "" Then FinishSegments = Create_Segments(FinishOutline)
                If S AndAlso ChamferTool <> "" Then ChamferSegments = Create_Segments(ChamferOutline)

                ' Islands (Is_Insel_Of other than -1) never compute a pocket clearing here.
                If P AndAlso Is_Insel_Of = -1 Then Calc_Räumen()

            Case ContourKind.Carve
                If C Then
                    ' A locked carve takes its outline as the path; otherwise c_Carve computes the
                    ' path from Outline and Carve_Breite and is also given Previous_Carve_Result.
                    If Carve_Locked Then
                        OffsetOutline = Outline.Copy(False, False)
                    Else
                        OffsetOutline = New c_Carve().Carve(Outline, Carve_Breite, 0.5, Nothing, True, Previous_Carve_Result)
                    End If

                    ' Carve_Paint is left unchanged in text work mode and while
                    ' Arbeitsmodusmodul.QR_DLG_Open is set.
                    If Arbeitsmodusmodul.WorkMode <> MachiningMode.Text AndAlso Arbeitsmodusmodul.QR_DLG_Open = False Then
                        Carve_Paint = OffsetOutline.Carve_Paint_Convert(-1)
                    End If
                End If

            Case ContourKind.Circular_Pocket
                ' A circular pocket is too tight when T_D(RoughTool) exceeds Durchmesser by more
                ' than 0.02; at Durchmesser 10, a value of 10.01 passes and 10.03 does not.
                Too_Tight = T_D(RoughTool) > Durchmesser + 0.02

        End Select

        Recalc_Required = False

        ' Only items with Is_Insel_Of = -1 request a repaint here.
        If Is_Insel_Of = -1 Then Suggest_Repaint(False)

    End Sub
    ''' <summary>
    ''' The allowance comes from Schlichtzugabe_Ist, so a finish tool with no set allowance still
    ''' adds 5 percent of its T_D.
    ''' </summary>
    Public Function Offsetradius(T As String) As Double
        Return T_R_Final(T) + Schlichtzugabe_Ist()
    End Function
    ''' <summary>
    ''' Sets Fase_Incomplete when the gap between OffsetOutline and ChamferOutline varies. Points
    ''' sampled along OffsetOutline are measured against ChamferOutline, and the first distance
    ''' becomes the reference. The scan stops at the first point that differs from the reference by
    ''' more than the tolerance. An empty sample leaves the flag False.
    ''' </summary>
    Public Sub Check_Fase()
        Dim DIFF As Double = Double.MinValue
        Fase_Incomplete = False
        ' The tolerance is 5 percent of Fase but at least 0.1: Fase 1 gives 0.1, and Fase 4 gives
        ' 0.2.
        Dim TOL As Double = Max(Fase * 0.05, 0.1)

        ' The sample spacing is a tenth of T_Fasenabstand(ChamferTool), but not below 0.25.
        Dim SPL As _Punkt.Point4D() = OffsetOutline.Interpolationskontur(Max(T_Fasenabstand(ChamferTool) / 10, 0.25), 0, False, False).Points
        For Each P As _Punkt.Point4D In SPL
            Dim D As Double = ChamferOutline.Abstand(P, Double.MaxValue)
            If DIFF = Double.MinValue Then
                DIFF = D
            Else
                If Math.Abs(DIFF - D) > TOL Then
                    Fase_Incomplete = True
                    Exit For
                End If
            End If
        Next
    End Sub
    Public Sub New()
    End Sub
    ''' <summary>
    ''' The default name is the localized KT_ text for the kind plus the count OBJ.Konturtypenzähler
    ''' returns for that text.
    ''' </summary>
    Private Function Def_Name(Typ As String) As String
        Return M_Sprache.Ü("KT_" & Typ) & " " & OBJ.Konturtypenzähler(M_Sprache.Ü("KT_" & Typ))
    End Function
    ''' <summary>
    ''' Creates an item from contour K. For parts and holes, Delete_Rückfahrwege is applied to K
    ''' itself. The roughing tool defaults to the current TLS.Tool. A clockwise K is stored through
    ''' Umdrehen except for carves, engravings and Gehrung. Neuberechnen runs at once unless
    ''' Berechnen is False.
    ''' </summary>
    Public Sub New(Typ As ContourKind, K As Contour, Optional Berechnen As Boolean = True, Optional Durchmesser As Double = 0, Optional Bitmapcarve As Boolean = False, Optional Räumen As Boolean = False, Optional Name As String = "", Optional Tiefe As Double = Double.MinValue, Optional Tool As String = "") 'DXF-Integration

        If Enum_Extensions.Contains(Typ, {ContourKind.Part, ContourKind.Hole}) Then K.Delete_Rückfahrwege()

        Me.Kind = Typ
        Me.Name = Strings.Alt(Name, Def_Name(Typ.ToString()))

        ' Thread hand and side follow the work mode at creation: Thread_IR and Thread_OR set
        ' Rechtsgewinde, and Thread_IR and Thread_IL set Innengewinde.
        Rechtsgewinde = Enum_Extensions.Contains(WorkMode, {MachiningMode.Thread_IR, MachiningMode.Thread_OR}) 'False = Linksgewinde
        Innengewinde = Enum_Extensions.Contains(WorkMode, {MachiningMode.Thread_IR, MachiningMode.Thread_IL}) 'False = Aussengewinde

        RoughTool = Strings.Alt(Tool, Globale_Variablen.TLS.Tool)
        Tiefe_Soll = Tiefe
        ' A default bridge length is set only for items Anbindbar accepts; the others keep
        ' Double.MinValue.
        BridgeLength = PickDouble(Anbindbar(), Einstellungen.Def_Anbindungslänge, Double.MinValue)
        Gravuroffsetrichtung = CType(PickInt(GM = LeftRight.None, LeftRight.Direct, CInt(GM)), LeftRight)

        If K.Is_Uhrzeigersinn() AndAlso Enum_Extensions.Contains(Typ, {ContourKind.Carve, ContourKind.Engraving, ContourKind.Gehrung}) = False Then
            Outline = K.Umdrehen()
        Else
            Outline = K.Copy(False, False)
        End If
        Me.Durchmesser = Durchmesser
        Carve_Locked = Bitmapcarve
        Selected = True
        TMP = False
        No_Machining = False
        ' When KEY_SHIFT() is true, a new carve gets Carve_Breite = T_D(TLS.Tool) for the
        ' Neuberechnen call below. Right after that call, Carve_Breite is replaced by twice the
        ' P_Max().Radius of the computed path, so the order of these lines matters.
        If Typ = ContourKind.Carve AndAlso KEY_SHIFT() Then Carve_Breite = T_D(TLS.Tool)
        Me.Räumen = Räumen
        ' Check_Knots runs on K with a tolerance of a tenth of T_D(RoughTool), capped at 0.5.
        If Enum_Extensions.Contains(Typ, {ContourKind.Part, ContourKind.Hole}) Then K.Check_Knots(Min(T_D(RoughTool) / 10, 0.5))
        ' The pocket clearing is computed only when Räumen is requested, and the carve path only
        ' for carves.
        If Berechnen Then Neuberechnen(True, True, Räumen, Typ = ContourKind.Carve)
        If Typ = ContourKind.Carve Then Carve_Breite = OffsetOutline.P_Max().Radius * 2
        ' For a laser tool with a lead-in, a part or hole gets a bridge and lead-in point at
        ' Maus.EndPoint. This needs the OffsetOutline that Neuberechnen has just built.
        If T_Laser(RoughTool) AndAlso T_Lead_In(RoughTool) > 0 AndAlso Enum_Extensions.Contains(Typ, {ContourKind.Part, ContourKind.Hole}) Then Add_Anbindung(Maus.EndPoint, T_Lead_In(RoughTool))
    End Sub
    ''' <summary>
    ''' Loads an item through Serialize, which reads while F.IsReading is set; the loaded item
    ''' starts selected.
    ''' </summary>
    Public Sub New(F As BinaryFile)
        Serialize(F)
        Selected = True
    End Sub
    ''' <summary>
    ''' Reads or writes every persistent field through the same calls, so the order of the calls is
    ''' the file format. Moving, adding or removing a field here changes where every later field is
    ''' read from. Fields added after the first format sit behind F.Version gates, and a new field
    ''' needs a new gate so that older files still load.
    ''' </summary>
    Public Sub Serialize(F As BinaryFile)
        With F
            If .IsReading Then
                ' On reading, the stored index goes to ItemIndex. On writing, the item's current
                ' position in OBJ.Items is stored, not ItemIndex.
                .IOInt(ItemIndex)
            Else
                .IOInt(OBJ.Items.IndexOf(Me))
            End If
            .IOEnum(Kind, Nothing)
            .IOString(Name)
            .IOBool(Selected)
            .IOBool(TMP)
            .IOBool(No_Machining)
            .IOBool(Locked)

            If .Version >= 12009 Then .IOBool(Too_Tight)
            If .Version >= 12115 Then .IOBool(Konturverletzung)

            .IOString(RoughTool)
            .IOString(FinishTool)
            .IOString(ChamferTool)
            .IOString(ReserveTool)
            ' A retired tool string still holds its slot in the format; it is read into a local
            ' and discarded, and written as an empty string.
            Dim Legacy_Tool As String = ""
            .IOString(Legacy_Tool)

            .IODouble(Tiefe_Soll)
            .IODouble(Tiefe_Start)
            .IODouble(Order_Soll)
            .IODouble(Schlichtzugabe_Soll)
            .IODouble(Fase)
            If .Version >= 12027 Then .IODouble(Fase_Z)
            If .Version >= 12001 Then .IOBool(Fase_Incomplete)

            .IOEnum(Gravuroffsetrichtung, Nothing)
            .IOBool(Has_Startpunkt)
            .IOBool(Has_Anfahrpunkt)
            .IOContour(Anfahrpunkt)
            .IODouble(Durchmesser)
            .IODouble(Carve_Breite)
            .IOBool(Carve_Locked)
            .IOContour(Previous_Carve_Result)
            .IOString(Code_Start)
            .IOString(Code_Ende)

            .IOString(Text_ID)
            .IOIntList(Groups)
            .IOIntList(Freifräsungen)

            .IODouble(Start_Pos)
            .IOContour(Bridges)
            .IODouble(BridgeLength)
            .IODouble(BridgeHeight)
            .IOBool(AB_Inv)
            .IOPoint(P_Ref)

            .IOContour(Outline)
            .IOContour(OffsetOutline)
            .IOContour(FinishOutline)
            .IOContour(ChamferOutline)

            .IOArcContours(RoughSegments, False)
            .IOArcContours(FinishSegments, False)
            .IOArcContours(ChamferSegments, False)

            .IOBool(Räumen)
            .IOByte(Räumstrategie)
            ' Files older than this gate stored the strategy one lower, so the value is raised by
            ' one after reading.
            If .Version < 12013 Then Räumstrategie = CType(Räumstrategie + 1, PocketKind)
            .IOInt(Is_Insel_Of)
            .IOIntList(Inseln)

            .IOBool(Innengewinde)
            .IOBool(Rechtsgewinde)

            If .Version >= 12022 Then .IOContours(Carve_Paint)
            If .Version >= 12054 Then .IOInt(Machining_ID)

            If .Version >= 12147 Then
                .IOContour(HalfpipeAxis)
                .IODoubleList(HP_Hex_ST)
                .IODoubleList(HP_Hex_ED)
                .IODoubleList(HP_Hex_R)
            End If

            ' Render.LoadFrom is called at this point of the stream in both directions.
            Render.LoadFrom(F)

            ' Dowel and Gehrung come last, each behind its own version gate.
            If .Version >= 12153 Then .IOObject(Dowel, New _Dowel(), Me)
            If .Version >= Version.Gehrung_ab Then .IOObject(Gehrung, New _Gehrung(), Me)
        End With
    End Sub
    ''' <summary>
    ''' Starts the thread operation with RoughTool and branches on Innengewinde.
    ''' </summary>
    Public Sub Prog_Thread()
        Gcode.Object_Start(RoughTool, False, False, M_Sprache.Ü("OP_Thread"), 2, Name, False)
        If Innengewinde Then Prog_IG() Else Prog_AG()
    End Sub
    ''' <summary>
    ''' Mills an internal thread by widening the cut diameter DT pass by pass. DT starts at the
    ''' smaller of IT_D1 and IT_D2 and moves toward the larger minus TH_Finish. In each pass, each
    ''' of the TH_Starts starts is cut by helices from Tiefe_End toward Tiefe_Start. A positive
    ''' TH_Finish adds one more pass at the full larger diameter.
    ''' </summary>
    Public Sub Prog_IG()
        Dim D As Double = T_D(RoughTool)
        Dim P As Double = TLS.GetValue(ToolProperty.Pitch, RoughTool)
        Dim SP As Integer = CInt(TLS.GetValue(ToolProperty.TH_Starts, RoughTool))
        Dim F As Double = TLS.GetValue(ToolProperty.TH_Finish, RoughTool)
        Dim T1 As Double = TLS.GetValue(ToolProperty.IT_D1, RoughTool)
        Dim T2 As Double = TLS.GetValue(ToolProperty.IT_D2, RoughTool)
        If T1 > T2 Then Swap(T1, T2)
        Dim Di As Double = T2 - F
        Dim DT As Double = T1
        ' Z grows with depth here, and the helix covers the thread depth plus 0.5. With Tiefe_Ist
        ' 10 and pitch 2, H = 10.5, HL = 1890 degrees and CYCLES = 6. Each of the 6 helix moves
        ' then turns 315 degrees and moves 1.75 in Z, which is 2 per full turn, and the last one
        ' ends at Tiefe_Start - 0.5.
        Dim H As Double = Tiefe_Ist + 0.5
        Dim HL As Double = H / P * 360
        Dim CYCLES As Double = Math.Ceiling(HL / 360)
        Dim HZ As Double = H / CYCLES
        Dim LZ As Double = HL / CYCLES
        With Gcode
            .Anfahren(Startpunkt(), False, False)
            Do While DT < Di
                ' DT grows by twice T_DPP per pass and is clamped at Di, so the last pass lands
                ' exactly on Di. From 8 toward 9.5 with T_DPP 0.5, the passes are at 9 and then
                ' 9.5.
                DT = Min(DT + 2 * T_DPP(RoughTool, False, False), Di)
                ' The feed is scaled by (DT - D) / DT, the programmed circle's diameter over the
                ' cut diameter.
                .Change_F(T_F(RoughTool, False, False) * (DT - T_D(RoughTool)) / DT, -1)
                For TP As Integer = 1 To SP
                    .LinearMoveZ(Tiefe_End(), False)
                    ' The starts are spread evenly: with 2 starts, the entry angles are 180 and
                    ' 360 degrees.
                    Dim IA As Double = 360 / SP * TP
                    .LinearMoveXY(_Punkt.Winkel_Abstand(Startpunkt(), IA, (DT - D) / 2), True)
                    For RP As Integer = 0 To CInt(CYCLES - 1)
                        ' Each helix continues from the tool's current angle around Startpunkt,
                        ' turns LZ degrees and moves Z by -HZ; its direction flag is the negation
                        ' of Rechtsgewinde.
                        .G23_Kreis(Startpunkt(), (DT - D) / 2, LZ, Not Rechtsgewinde, .Pos.Z - HZ, True, Winkel(Startpunkt(), .Pos))
                    Next
                    .G00_XY(Startpunkt())
                Next
            Loop
            ' The finish pass runs only when TH_Finish is positive and roughing did not already
            ' end on T2. With TH_Finish 0, Di equals T2, so the loop ends on T2 and this pass is
            ' skipped.
            If F > 0 AndAlso DT <> T2 Then
                DT = T2
                .Change_F(T_F(RoughTool, False, False) * (DT - T_D(RoughTool)) / DT, -1)
                For TP As Integer = 1 To SP
                    .LinearMoveZ(Tiefe_End(), False)
                    Dim IA As Double = 360 / SP * TP
                    .LinearMoveXY(_Punkt.Winkel_Abstand(Startpunkt(), IA, (DT - D) / 2), True)
                    For RP As Integer = 0 To CInt(CYCLES - 1)
                        .G23_Kreis(Startpunkt(), (DT - D) / 2, LZ, Not Rechtsgewinde, .Pos.Z - HZ, True, Winkel(Startpunkt(), .Pos))
                    Next
                    .G00_XY(Startpunkt())
                Next
            End If
            .G00_Sicher(False)
        End With
    End Sub
    ''' <summary>
    ''' Mills an external thread by shrinking DT from the larger of OT_D1 and OT_D2 toward the
    ''' smaller plus TH_Finish. Each start is approached at (T1 + D) / 2 + 0.1 from Startpunkt,
    ''' outside the largest diameter. The tool then drops to Tiefe_Start - 0.5, moves in to the cut
    ''' radius and helixes down to Tiefe_Start - 0.5 + H, which equals Tiefe_End, before moving
    ''' straight back out.
    ''' </summary>
    Public Sub Prog_AG()
        Dim D As Double = T_D(RoughTool)
        Dim P As Double = TLS.GetValue(ToolProperty.Pitch, RoughTool)
        Dim SP As Integer = CInt(TLS.GetValue(ToolProperty.TH_Starts, RoughTool))
        Dim F As Double = TLS.GetValue(ToolProperty.TH_Finish, RoughTool)
        Dim T1 As Double = TLS.GetValue(ToolProperty.OT_D1, RoughTool)
        Dim T2 As Double = TLS.GetValue(ToolProperty.OT_D2, RoughTool)
        If T1 < T2 Then Swap(T1, T2)
        Dim Di As Double = T2 + F
        Dim DT As Double = T1
        Dim H As Double = Tiefe_Ist + 0.5
        Dim HL As Double = H / P * 360
        Dim CYCLES As Double = Math.Ceiling(HL / 360)
        Dim HZ As Double = H / CYCLES
        Dim LZ As Double = HL / CYCLES
        Do While DT > Di
            DT = Max(DT - 2 * T_DPP(RoughTool, False, False), Di)
            ' The feed is scaled by (DT + D) / DT, the programmed circle's diameter over the cut
            ' diameter.
            Gcode.Change_F(T_F(RoughTool, False, False) * (DT + D) / DT, -1)
            For TP As Integer = 1 To SP
                Dim IA As Double = 360 / SP * TP
                Gcode.Anfahren(_Punkt.Winkel_Abstand(Startpunkt(), IA, (T1 + D) / 2 + 0.1), False, False)
                Gcode.RapidMoveZ(Tiefe_Start - 0.5)
                Gcode.LinearMoveXY(_Punkt.Winkel_Abstand(Startpunkt(), IA, (DT + D) / 2), True)
                For RP As Integer = 0 To CInt(CYCLES - 1)
                    ' The direction flag is Rechtsgewinde itself, where Prog_IG passes its
                    ' negation; this helix moves Z by +HZ, while Prog_IG's moves it by -HZ.
                    Gcode.G23_Kreis(Startpunkt(), (DT + D) / 2, LZ, Rechtsgewinde, Gcode.Pos.Z + HZ, True, Winkel(Startpunkt(), Gcode.Pos))
                Next
                Gcode.LinearMoveXY(_Punkt.Winkel_Abstand(Startpunkt(), Winkel(Startpunkt(), Gcode.Pos), (T1 + D) / 2 + 0.1), True)
            Next
        Loop
        ' As in Prog_IG, a positive TH_Finish adds a last pass at T2 unless roughing already ended
        ' there.
        If F > 0 AndAlso DT <> T2 Then
            DT = T2
            Gcode.Change_F(T_F(RoughTool, False, False) * (DT + D) / DT, -1)
            For TP As Integer = 1 To SP
                Dim IA As Double = 360 / SP * TP
                Gcode.Anfahren(_Punkt.Winkel_Abstand(Startpunkt(), IA, (T1 + D) / 2 + 0.1), False, False)
                Gcode.RapidMoveZ(Tiefe_Start - 0.5)
                Gcode.LinearMoveXY(_Punkt.Winkel_Abstand(Startpunkt(), IA, (DT + D) / 2), True)
                For RP As Integer = 0 To CInt(CYCLES - 1)
                    Gcode.G23_Kreis(Startpunkt(), (DT + D) / 2, LZ, Rechtsgewinde, Gcode.Pos.Z + HZ, True, Winkel(Startpunkt(), Gcode.Pos))
                Next
                Gcode.LinearMoveXY(_Punkt.Winkel_Abstand(Startpunkt(), Winkel(Startpunkt(), Gcode.Pos), (T1 + D) / 2 + 0.1), True)
            Next
        End If
        Gcode.G00_Sicher(False)
    End Sub
    ''' <summary>
    ''' A closed contour without lead-in point and without tabs can be ramped in one piece.
    ''' </summary>
    Private Function Is_Simple() As Boolean
        ' With a start point set, a single bridge (the start itself) still counts as simple. Any
        ' further bridge, an open path or a lead-in point sends the contour to the segment-based
        ' routines.
        Return OffsetOutline.Is_Closed(0.01) AndAlso Has_Anfahrpunkt = False AndAlso Bridges.Count <= PickInt(Start_Bridge(), 1, 0)
    End Function
    ''' <summary>
    ''' True when the first bridge is the start or lead-in point, not a tab; an engraving's bridges
    ''' are all tabs.
    ''' </summary>
    Private Function Start_Bridge() As Boolean
        Return Kind <> ContourKind.Engraving AndAlso (Has_Startpunkt OrElse Has_Anfahrpunkt) AndAlso Bridges.Count > 0
    End Function
    ''' <summary>
    ''' Rounded tabs apply only to a closed contour with tabs but no start or lead-in point, with
    ''' Z_Anbindung() not negative, a tool with T_Tab_Rounded, and no laser.
    ''' </summary>
    Private Function IS_Rounded_Tab(T As String) As Boolean
        Return T_Tab_Rounded(T) AndAlso OffsetOutline.Is_Closed(0.01) AndAlso Bridges.Count > 0 AndAlso Has_Startpunkt = False AndAlso Has_Anfahrpunkt = False AndAlso Z_Anbindung() >= 0 AndAlso T_Laser(T) = False
    End Function
    ''' <summary>
    ''' Chooses one of three routines: Prog_Simple_Kontur ramps along the whole contour,
    ''' Prog_Sin_Tab_Kontur cuts rounded tabs, and Prog_Normale_Kontur follows the bridge segments.
    ''' All three are followed by Before_Up and a safe retract here.
    ''' </summary>
    Public Sub Prog_Kontur(T As String, Schlichten As Boolean)
        If Is_Simple() Then
            Prog_Simple_Kontur(T, Schlichten)
        Else
            If IS_Rounded_Tab(T) Then
                Prog_Sin_Tab_Kontur(T, Schlichten)
            Else
                Prog_Normale_Kontur(T, Schlichten)
            End If
        End If
        Gcode.Before_Up(T)

        Gcode.G00_Sicher(FlyLow)
    End Sub
    ''' <summary>
    ''' Cuts a tab-free closed contour level by level, ramping in with Dive_Forward. With a start
    ''' point, Anfahroptimierung arranges the path against the first bridge; otherwise it uses the
    ''' current position. A roughing pass whose tool also finishes calls itself once with Schlichten
    ''' and Direkt_Schlichten set, so the finish pass skips the approach and starts where roughing
    ''' ended.
    ''' </summary>
    Public Sub Prog_Simple_Kontur(T As String, Schlichten As Boolean, Optional Direkt_Schlichten As Boolean = False)
        Gcode.Set_FS(T, Schlichten, False)

        Dim KF As c_Bogenkontur = PickItem(Schlichten, FinishOutline, OffsetOutline).Anfahroptimierung(PickPoint(Has_Startpunkt, Bridges.First(), Gcode.Pos)).Simplify_2_Bogen(0.01)

        ' Flooper is started only for roughing passes.
        If Schlichten = False Then Flooper.Start()
        If Direkt_Schlichten = False Then Gcode.Anfahren(KF.First(), False, FlyLow)

        For Each Tiefe As _Tiefe In Z_Levels(T, Schlichten)
            Dive_Forward(KF, Tiefe, T)
        Next

        Flooper.Stoppen(FlyLow)
        If Schlichten = False AndAlso Finishing_Same_Tool() Then
            Prog_Simple_Kontur(T, True, True)
        End If
        Gcode.G00_Sicher(FlyLow)
    End Sub
    ''' <summary>
    ''' Cuts along the alternating segment list from Create_Segments, where even indices are cut
    ''' segments and odd indices are tabs. With a lead-in point, each level plunges at Startpunkt,
    ''' moves in to the first segment, and returns to the lead-in point at the end. For engravings,
    ''' each level either reverses the segments so the next level runs back the other way, or
    ''' returns to the start point when one is set.
    ''' </summary>
    Public Sub Prog_Normale_Kontur(T As String, Schlichten As Boolean)
        Dim G As c_Gcode = Gcode
        G.Set_FS(T, Schlichten, False)
        Dim SX As List(Of c_Bogenkontur) = If(Schlichten, FinishSegments, RoughSegments)

        Dim First_Level As Boolean = True

        If Schlichten = False Then Flooper.Start()
        G.Anfahren(Startpunkt(), False, FlyLow)
        For Each Tiefe As _Tiefe In Z_Levels(T, Schlichten)
            ' An escape returns from the level loop at once; the calling Prog_Kontur still adds
            ' Before_Up and the safe retract.
            If G.Escape Then Exit Sub
            If Has_Anfahrpunkt Then
                G.Before_Down(T)
                ' Only the first level rapids to 0.5 short of its PreviousZ; later levels feed
                ' straight down from the current depth.
                If ReadAndClearFlag(First_Level) Then G.RapidMoveZ(Tiefe.PreviousZ - 0.5)
                G.LinearMoveZ(Tiefe.ZPosition, False)
                G.After_Down(T)
                G.LinearMoveXY(SX.First().First(), True)
            End If
            For I As Integer = 0 To SX.Count - 1
                If I Mod 2 = 0 Then
                    G.Before_Down(T)
                    ' A cut segment gets its own dive only when it is the first segment or when
                    ' the level lies deeper than the tab top. Otherwise the tab before it has
                    ' already been cut at this level's depth.
                    If Tiefe.ZPosition > Z_Anbindung() OrElse I = 0 Then
                        G.Dive_In(SX(I), Tiefe, T)
                    End If
                    G.After_Down(T)
                    SX(I).Prog(Tiefe.ZPosition)
                Else
                    ' A tab is skipped only for the last segment of the final level and only when
                    ' no BridgeHeight is set; every other tab segment is traced.
                    If Tiefe.ZPosition <> Tiefe_End() OrElse I <> SX.Count - 1 OrElse BridgeHeight <> Double.MinValue Then
                        If T_Tab_Rounded(T) Then
                            Dim KG As Contour = SX(I).To_Kontur(ContourKind.Engraving)
                            ' A rounded tab is sampled in 50 steps of its length. Where the level
                            ' lies below the tab top (LX negative), each point's Z rises by (1 -
                            ' cos(360 p)) / 2 of the tab height, with p the point's share of the
                            ' tab. This gives 0 at both ends and the full height at the middle.
                            Dim K As Contour = KG.Interpolationskontur(KG.Länge() / 50, 0, True, True)
                            For Each PL As _Punkt.Point4D In K.Points
                                Dim LX As Double = Z_Anbindung() - Tiefe.ZPosition
                                If LX < 0 Then
                                    G.G01_XYZ(PL, Tiefe.ZPosition + LX * ((-Cos(K.P_Pos_Proz(PL, True, 0) * 360) + 1) * 0.5), True)
                                Else
                                    G.G01_XYZ(PL, Tiefe.ZPosition, True)
                                End If
                            Next
                        Else
                            ' Square tabs lift the tool to the tab top when the level is deeper.
                            ' If the tab top is negative the tool then rapids across; otherwise
                            ' the tab is cut at the shallower of the level and the tab top.
                            If Tiefe.ZPosition > Z_Anbindung() Then
                                G.Before_Up(T)
                                G.RapidMoveZ(Z_Anbindung())
                                G.After_Up(T)
                            End If
                            If Z_Anbindung() < 0 Then
                                G.G00_XY(SX(I).Last())
                            Else
                                SX(I).Prog(Min(Tiefe.ZPosition, Z_Anbindung()))
                            End If
                        End If
                    End If
                End If
            Next
            If Has_Anfahrpunkt Then
                G.LinearMoveXY(Anfahrpunkt.First(), True)
            End If
            If Kind = ContourKind.Engraving Then
                If Has_Startpunkt = False Then
                    ' Segmente_Umdrehen reverses RoughSegments and FinishSegments in place, so the
                    ' next level, and any later use of these lists, runs the other way.
                    Segmente_Umdrehen()
                Else
                    If Tiefe.Last = False Then G.Anfahren(Startpunkt(), False, FlyLow)
                End If
            End If
        Next

        Flooper.Stoppen(FlyLow)
        ' When the same tool finishes, the whole routine repeats on FinishSegments right after
        ' roughing.
        If Schlichten = False AndAlso Finishing_Same_Tool() Then Prog_Normale_Kontur(T, True)

        G = Nothing
    End Sub
    ''' <summary>
    ''' Cuts a closed contour with rounded tabs and no start point, entering and leaving on the last
    ''' segment of SX. The second half of that segment, R0, is a cosine ramp down into each level,
    ''' and its first half, R1, is a ramp back up at the end of the level. In between, segments 0
    ''' through Count - 2 alternate between flat cuts and cosine-shaped tabs.
    ''' </summary>
    Public Sub Prog_Sin_Tab_Kontur(T As String, Schlichten As Boolean)
        Dim G As c_Gcode = Gcode
        G.Set_FS(T, Schlichten, False)
        Dim SX As List(Of c_Bogenkontur) = If(Schlichten, FinishSegments, RoughSegments)
        If Schlichten = False Then Flooper.Start()
        ' Both halves are sampled in 25 steps of their length.
        Dim R0 As Contour = SX.Last().To_Kontur(ContourKind.Engraving).Segment_Von_Bis(0.5, 1)
        R0 = R0.Interpolationskontur(R0.Länge() / 25, 0, True, True)
        Dim R1 As Contour = SX.Last().To_Kontur(ContourKind.Engraving).Segment_Von_Bis(0, 0.5)
        R1 = R1.Interpolationskontur(R1.Länge() / 25, 0, True, True)
        G.Anfahren(R0.First(), False, FlyLow)
        Dim ZL As List(Of _Tiefe) = Z_Levels(T, Schlichten)
        For Each Tiefe As _Tiefe In ZL
            If G.Escape Then Exit Sub
            For Each PL As _Punkt.Point4D In R0.Points
                ' The factor (1 - cos(180 + 180 p)) / 2 falls from 1 at p = 0 to 0 at p = 1. R0
                ' therefore descends from the previous level, or from the tab top when that is
                ' shallower, down to ZPosition.
                G.G01_XYZ(PL, Tiefe.ZPosition + (Min(Tiefe.PreviousZ, Z_Anbindung()) - Tiefe.ZPosition) * ((-Cos(180 + R0.P_Pos_Proz(PL, True, 0) * 180) + 1) * 0.5), True)
            Next
            For I As Integer = 0 To SX.Count - 2
                If I Mod 2 = 0 Then
                    SX(I).Prog(Tiefe.ZPosition)
                Else
                    Dim KG As Contour = SX(I).To_Kontur(ContourKind.Engraving)
                    Dim LX As Double = KG.Länge()
                    Dim K As Contour = KG.Interpolationskontur(LX / 50, 0, True, True)
                    For Each PL As _Punkt.Point4D In K.Points
                        Dim LY As Double = Z_Anbindung() - Tiefe.ZPosition
                        If LY < 0 Then
                            G.G01_XYZ(PL, Tiefe.ZPosition + LY * ((-Cos(K.P_Pos_Proz(PL, True, 0) * 360) + 1) * 0.5), True)
                        Else
                            G.G01_XYZ(PL, Tiefe.ZPosition, True)
                        End If
                    Next
                End If
            Next
            For Each PL As _Punkt.Point4D In R1.Points
                ' R1 rises by (1 - cos(180 p)) / 2, from ZPosition at p = 0 to the shallower of
                ' PreviousZ + DepthPerPass and the tab top at p = 1. A level above the tab top
                ' (ZPosition less than Z_Anbindung) stays flat.
                Dim LZ As Double = Min(Tiefe.PreviousZ + Tiefe.DepthPerPass, Z_Anbindung()) - Tiefe.ZPosition
                If Tiefe.ZPosition < Z_Anbindung() Then LZ = 0
                G.G01_XYZ(PL, Tiefe.ZPosition + LZ * ((-Cos(R1.P_Pos_Proz(PL, True, 0) * 180) + 1) * 0.5), True)
            Next
        Next
        ' With a single level, R0 is cut once more, descending from the tab top to that level.
        If ZL.Count = 1 Then
            For Each PL As _Punkt.Point4D In R0.Points
                G.G01_XYZ(PL, ZL.First().ZPosition + (Z_Anbindung() - ZL.First().ZPosition) * ((-Cos(180 + R0.P_Pos_Proz(PL, True, 0) * 180) + 1) * 0.5), True)
            Next
        End If
        Flooper.Stoppen(FlyLow)

        If Schlichten = False AndAlso Finishing_Same_Tool() Then Prog_Sin_Tab_Kontur(T, True)

        G = Nothing
    End Sub
    ''' <summary>
    ''' Ramps into one level along the contour instead of plunging. If the tool is already at or
    ''' deeper than ZPosition, it is set there by a rapid move and the contour is cut flat.
    ''' Otherwise Z rises linearly with the distance travelled up to EL, the T_Eintauchstrecke ramp
    ''' length capped at the contour length. The arc that reaches EL is split, and the rest of the
    ''' contour is cut at ZPosition.
    ''' </summary>
    Public Sub Dive_Forward(Kontur As c_Bogenkontur, Tiefe As _Tiefe, T As String)
        Dim Last As Boolean = False
        Dim EL As Double = Min(T_Eintauchstrecke(T, Tiefe.DeltaZ()), Kontur.Länge())
        Gcode.Before_Down(T)
        ' A tool more than 0.5 above the previous level first rapids down to 0.5 above it.
        If Gcode.Pos.Z < Tiefe.PreviousZ - 0.5 Then Gcode.RapidMoveZ(Tiefe.PreviousZ - 0.5)
        If Gcode.Pos.Z < Tiefe.ZPosition Then
            Gcode.LinearMoveZ(Tiefe.PreviousZ, False)
        Else
            Gcode.RapidMoveZ(Tiefe.ZPosition)
            EL = 0
        End If
        If EL = 0 Then
            Gcode.LinearMoveZ(Tiefe.ZPosition, False)
            Gcode.After_Down(T)
            For Each L As c_Bogen In Kontur.Arcs
                L.Prog(Tiefe.ZPosition, True)
            Next
        Else
            Do
                Dim X As Double = 0
                For I As Integer = 0 To Kontur.Count() - 1
                    Dim L As c_Bogen = Kontur.Arcs(I)
                    X += L.Länge()
                    If X < EL Then
                        ' Example with PreviousZ 4, ZPosition 6, DeltaZ 2, EL 10 and arcs of
                        ' length 3, 4 and 5. The first arc ends at Z 4.6, the second at 5.4, and
                        ' the third is split 3 into its length, where Z reaches 6.
                        L.Prog(Min(Tiefe.PreviousZ + (X * Tiefe.DeltaZ() / EL), Tiefe.ZPosition), Last)
                    Else
                        Dim ES As Double = EL - X + L.Länge()
                        Dim ST As s_Teilbogen = L.Teilen(ES)
                        ST.EndArc.Prog(Tiefe.ZPosition, Last)
                        Gcode.After_Down(T)
                        ' On the repeat run, the loop ends at the split point where the first
                        ' run's ramp ended.
                        If Last Then Exit Do
                        ST.Nach.Prog(Tiefe.ZPosition, True)
                        For Each LX As c_Bogen In Kontur.Arcs.GetRange(I + 1, Kontur.Count() - I - 1)
                            LX.Prog(Tiefe.ZPosition, True)
                        Next
                        ' Only the final level gets a second run. PreviousZ is set to ZPosition
                        ' and the ramp stretch is cut again, with each arc's Z limited to
                        ' ZPosition by the Min above.
                        If Tiefe.ZPosition <> Tiefe_End() Then Exit Do
                        Tiefe.PreviousZ = Tiefe.ZPosition : Last = True : GoTo Next_Level
                    End If
                Next
                Exit Do
Next_Level:
            Loop
        End If
    End Sub
    ''' <summary>
    ''' Reverses the order of both segment lists and each segment within them, so engravings
    ''' alternate direction between levels.
    ''' </summary>
    Private Sub Segmente_Umdrehen()
        RoughSegments.Reverse()
        For I As Integer = 0 To RoughSegments.Count - 1
            RoughSegments(I) = RoughSegments(I).Umdrehen()
        Next
        FinishSegments.Reverse()
        For I As Integer = 0 To FinishSegments.Count - 1
            FinishSegments(I) = FinishSegments(I).Umdrehen()
        Next
    End Sub
    ''' <summary>
    ''' Splits the cut from its start Z to Tiefe_End into levels DPP apart; each level carries its
    ''' own Z and the previous one. Z grows with depth here, and retracts go to Tiefe_Start - 0.5.
    ''' The last level is flagged and set exactly to Tiefe_End. A DPP of -1 takes the value from
    ''' T_DPP.
    ''' </summary>
    Public Function Z_Levels(T As String, Optional Schlichten As Boolean = False, Optional Drill As Boolean = False, Optional DPP As Double = -1) As List(Of _Tiefe)
        Z_Levels = New List(Of _Tiefe)

        Dim Z_Start As Double = Tiefe_Start
        ' Roughing a part or hole that has a chamfer with an engraving, chamfer or profile tool
        ' starts at Fase_Starttiefe instead of Tiefe_Start.
        If T = RoughTool AndAlso Enum_Extensions.Contains(T_Typ(T, False), {ToolType.Gravur, ToolType.Fase, ToolType.Profil}) AndAlso Enum_Extensions.Contains(Kind, {ContourKind.Part, ContourKind.Hole}) AndAlso Fase > 0 Then Z_Start = Fase_Starttiefe(T)

        Dim LZ As Double = Z_Start
        If DPP = -1 Then DPP = T_DPP(T, Schlichten, Drill)
        Dim ZA As Double = Z_Start + DPP
        Dim ZE As Double = Tiefe_End()

        ' With a start of 0, DPP 2 and Tiefe_End 5, the loop gives 2 and 4, and the check below
        ' adds 5. With Tiefe_End 6, it gives 2, 4 and 6 and nothing is added. With Tiefe_End 1,
        ' the loop is empty and a single level at 1 is added.
        For I As Double = ZA To ZE Step DPP
            Z_Levels.Add(New _Tiefe(I, LZ, DPP))
            LZ = I
        Next

        ' The 0.01 margin keeps a floating-point last step that lies just short of Tiefe_End from
        ' getting a second level almost on top of it. The small gap closes when the last level is
        ' set to Tiefe_End below.
        If Z_Levels.Count = 0 OrElse Z_Levels.Last().ZPosition < Tiefe_End() - 0.01 Then Z_Levels.Add(New _Tiefe(Tiefe_End(), LZ, DPP))

        Z_Levels.Last().Last = True
        Z_Levels.Last().ZPosition = Tiefe_End()

        ' More than 25 levels raises the excessive depth-per-pass message, guarded by
        ' Gcode.DPP_Excessive through ReadInvertedAndSetFlag.
        If Z_Levels.Count > 25 AndAlso ReadInvertedAndSetFlag(Gcode.DPP_Excessive) Then
            MessageDialog.MSG("MSG_DPP_Excessive", {Name, T, CStr(Z_Levels.Count), FormatValue(Tiefe_End() - Z_Start, Einstellungen.Length_Calleza, "", True, -1, False, False, ""), FormatValue(DPP, Einstellungen.Length_Calleza, "", True, -1, False, False, "")}, True)
        End If

    End Function
    ''' <summary>
    ''' The same level scheme for a depth given relative to Tiefe_Start, without tool lookups or the
    ''' warning; Prog_Halfpipe uses it for its roughing levels.
    ''' </summary>
    Public Function Z_Levels(Tiefe As Double, DPP As Double) As List(Of _Tiefe) 'Surrogat für Carves

        Dim Z_Start As Double = Tiefe_Start
        Z_Levels = New List(Of _Tiefe)

        Dim LZ As Double = Z_Start
        Dim ZA As Double = Z_Start + DPP
        Dim ZE As Double = Z_Start + Tiefe

        For I As Double = ZA To ZE Step DPP
            Z_Levels.Add(New _Tiefe(I, LZ, DPP))
            LZ = I
        Next

        If Z_Levels.Count = 0 OrElse Z_Levels.Last().ZPosition < ZE - 0.01 Then Z_Levels.Add(New _Tiefe(ZE, LZ, DPP))

        Z_Levels.Last().Last = True
        Z_Levels.Last().ZPosition = ZE
    End Function
    ''' <summary>
    ''' Levels for a chamfer from Fase_Starttiefe to Fase_Endtiefe, DPP apart by the tool's T_DPP,
    ''' built like Z_Levels.
    ''' </summary>
    Private Function Fasen_Levels(T As String) As List(Of _Tiefe)
        Fasen_Levels = New List(Of _Tiefe)

        Dim ZA As Double = Fase_Starttiefe(T)
        Dim ZE As Double = Fase_Endtiefe(T)

        Dim LZ As Double = ZA
        For I As Double = ZA + T_DPP(T, False, False) To ZE Step T_DPP(T, False, False)
            Fasen_Levels.Add(New _Tiefe(I, LZ, T_DPP(T, False, False)))
            LZ = I
        Next

        If Fasen_Levels.Count = 0 OrElse Fasen_Levels.Last().ZPosition < ZE - 0.01 Then Fasen_Levels.Add(New _Tiefe(ZE, LZ, T_DPP(T, False, False)))

        Fasen_Levels.Last().Last = True
        Fasen_Levels.Last().ZPosition = ZE
    End Function
    ''' <summary>
    ''' Engraving and chamfer tools start T_R2Z of T_Fasenabstand deeper than Tiefe_Start; other
    ''' tools start at Tiefe_Start.
    ''' </summary>
    Public Function Fase_Starttiefe(T As String) As Double
        If Enum_Extensions.Contains(T_Typ(T, False), {ToolType.Gravur, ToolType.Fase}) Then
            Return Tiefe_Start + T_R2Z(T, T_Fasenabstand(T), False, True, True)
        Else
            Return Tiefe_Start
        End If
    End Function
    ''' <summary>
    ''' Engraving and chamfer tools end T_R2Z of T_Fasenabstand plus Fase deeper than Tiefe_Start;
    ''' other tools end the tool's H_Cut value deeper.
    ''' </summary>
    Public Function Fase_Endtiefe(T As String) As Double
        If Enum_Extensions.Contains(T_Typ(T, False), {ToolType.Gravur, ToolType.Fase}) Then
            Return Tiefe_Start + T_R2Z(T, T_Fasenabstand(T) + Fase, False, True, True)
        Else
            Return Tiefe_Start + TLS.GetValue(ToolProperty.H_Cut, T)
        End If
    End Function
    ''' <summary>
    ''' Lists every member that must follow a shift, rotation, scale or mirror, including the
    ''' clearing paint contours and the parallel clearing paths when they exist. A new geometric
    ''' member must be added here, or transforms will leave it behind.
    ''' </summary>
    Private Function GTK() As List(Of Interfaces.i_Transformable)
        GTK = New List(Of Interfaces.i_Transformable)
        With GTK
            .AddRange({Outline, OffsetOutline, FinishOutline, ChamferOutline, Bridges, Anfahrpunkt, HalfpipeAxis, HP_Screen})
            If MultiToolClearing IsNot Nothing Then
                For Each RK As c_Räumkontur In MultiToolClearing.Contours
                    If RK.PaintWalls IsNot Nothing Then .AddRange(RK.PaintWalls)
                    If RK.PaintContours IsNot Nothing Then .AddRange(RK.PaintContours)
                    If RK.PaintLanes IsNot Nothing Then .AddRange(RK.PaintLanes)
                Next
            End If
            If Parallelräumer IsNot Nothing Then
                .AddRange(Parallelräumer.ClearingContours)
                .AddRange(Parallelräumer.ArcClearingContours)
                .AddRange(Parallelräumer.Boundaries)
                .AddRange(Parallelräumer.Boundaysegments)
                .Add(Parallelräumer.Eintauchpunkt)
            End If
            .AddRange(RoughSegments)
            .AddRange(FinishSegments)
            .AddRange(ChamferSegments)
        End With
    End Function
    Public Sub T_Shift(P As _Punkt.Point4D)
        T_Shift(P.X, P.Y)
    End Sub
    Public Sub T_Shift(DX As Double, DY As Double)
        _Bereich = Nothing
        Recalc_Required = True
        ' A carve is frozen before any transform: its computed path becomes the outline, and
        ' Carve_Locked stops Neuberechnen from computing the path again from the moved outline.
        Lock_Carve()
        For Each O As Interfaces.i_Transformable In GTK()
            O.T_Shift(DX, DY)
        Next
    End Sub
    Public Sub T_Rotate(RM As Rotation2D)
        _Bereich = Nothing
        Recalc_Required = True
        Lock_Carve()
        For Each O As Interfaces.i_Transformable In GTK()
            O.T_Rotate(RM)
        Next
    End Sub
    Public Sub T_Scale(F As Double)
        _Bereich = Nothing
        Recalc_Required = True
        Lock_Carve()
        ' Durchmesser scales with the geometry; the depth fields do not.
        Durchmesser *= F
        For Each O As Interfaces.i_Transformable In GTK()
            O.T_Scale(F, Transform.P_Ref)
        Next
    End Sub
    Public Sub T_Mirror(DX As Double, DY As Double)
        _Bereich = Nothing
        Recalc_Required = True
        Lock_Carve()
        For Each O As Interfaces.i_Transformable In GTK()
            O.T_Mirror(DX, DY, Transform.P_Ref)
        Next
        ' The indices are remapped as for a reversed point list: with 10 outline points, index 2
        ' becomes 7.
        For I As Integer = 0 To Freifräsungen.Count - 1
            Freifräsungen(I) = Outline.Count - Freifräsungen(I) - 1
        Next
        ' HP_Hex positions are measured from the axis start, so each becomes the axis length minus
        ' itself. The start and end lists are then swapped so each start stays the smaller value;
        ' along an axis of 100, the range 20 to 30 becomes 70 to 80.
        For I As Integer = 0 To HP_Hex_ST.Count - 1
            HP_Hex_ST(I) = _Linie.Length2D(HalfpipeAxis.Line(0)) - HP_Hex_ST(I)
            HP_Hex_ED(I) = _Linie.Length2D(HalfpipeAxis.Line(0)) - HP_Hex_ED(I)
        Next
        Swap(HP_Hex_ST, HP_Hex_ED)
    End Sub
    Public Sub Lock_Carve()
        If Kind = ContourKind.Carve Then
            Outline = OffsetOutline.Copy(False, False)
            Carve_Locked = True
        End If
    End Sub
    Private Sub Prog_Drill_KT(T As String, Schlichten As Boolean)
        Order_Ist = -1 'Nach Ende ausgeführt werden!
        Dim SZ As Double = PickDouble(Schlichten, 0, Schlichtzugabe_Ist()) 'Schlichtzugabe
        ' R is the room left for the tool centre. For example, Ist_Durchmesser 20, T_R 3 and
        ' allowance 0.2 give R = 6.8 and XX = min(2.25, 6.8) = 2.25. An R of 0.05 or less is
        ' drilled straight. An XX within 0.01 of R, or any finishing pass, gives a single helix at
        ' R. Otherwise the cut spirals out from XX to R.
        Dim R As Double = (Ist_Durchmesser(T) / 2) - T_R(T) - SZ
        Dim XX As Double = Min(T_R(T) * 0.75, R)
        If R <= 0.05 Then
            Drill(T, Schlichten)
        ElseIf XX + 0.01 >= R OrElse Schlichten Then
            Helixbohrung(T, Schlichten, R, Tiefe_End(), True)
        Else
            ' When the gap from XX to R is less than one spiral step, XX is pulled in by that
            ' step, but not below 85 percent of itself.
            If R - XX < Spiralzustellung(T) Then
                XX = Max(XX - Spiralzustellung(T), XX * 0.85)
            End If 'sonst bleibt kein Platz für die letzte Zustellung
            Spiralbohrung(T, Schlichten, XX, R)
        End If

        ' When the roughing tool also finishes, the routine calls itself once with Schlichten,
        ' which takes the helix branch at the full radius without allowance.
        If Schlichten = False AndAlso Finishing_Same_Tool() Then
            Prog_Drill_KT(T, True)
        End If
        ' The step chamfer follows roughing only; Prog_KTD_Stufenfase checks for itself whether it
        ' applies.
        If Schlichten = False Then Prog_KTD_Stufenfase(False)

        Gcode.Before_Up(T)
        Gcode.G00_Sicher(FlyLow)
    End Sub
    ''' <summary>
    ''' Cuts the chamfer of a drill or circular pocket with the roughing tool, as a series of arcs
    ''' that step outward by Z_Aufmaß while rising by Aufmaß, from the chamfer depth up to Z1. It
    ''' does nothing without a chamfer, for other kinds, or when a separate chamfer tool is set.
    ''' Chamfer and engraving roughing tools are passed on to Prog_Bohrloch_Fase.
    ''' </summary>
    Public Sub Prog_KTD_Stufenfase(Standalone As Boolean)
        If Fase = 0 Then Exit Sub
        If Enum_Extensions.DoesNotContain(Kind, {ContourKind.Drill, ContourKind.Circular_Pocket}) Then Exit Sub
        If ChamferTool <> "" AndAlso ChamferTool <> RoughTool Then Exit Sub
        If Enum_Extensions.Contains(T_Typ(RoughTool, False), {ToolType.Fase, ToolType.Gravur}) Then Prog_Bohrloch_Fase() : Exit Sub

        With Gcode
            If Standalone Then
                .Object_Start(RoughTool, False, False, M_Sprache.Ü(PickString(T_Typ(ChamferTool, False) = ToolType.Profil, "OP_Profile", "OP_Chamfer")), 2, Name, False)
            Else
                .Set_FS(RoughTool, False, False)
            End If
            Dim Aufmaß As Double = T_Step_Height(RoughTool)
            ' The radial step per Z step follows the chamfer's shape: Fase 2 over Fase_Z 1 with a
            ' step height of 0.1 gives 0.2 outward per 0.1 up. An unset Fase_Z makes the ratio 1
            ' to 1.
            Dim Z_Aufmaß As Double = Aufmaß * (Fase / Double_Extensions.OrIfUndefined(Fase_Z, Fase))
            Dim RB As Double = (Ist_Durchmesser(RoughTool) / 2) - T_R(RoughTool)
            Dim Z0 As Double = Double_Extensions.OrIfUndefined(Fase_Z, Fase) + Tiefe_Start
            ' At Tiefe_Start 0 the arcs continue three steps past it; otherwise they stop at
            ' Tiefe_Start.
            Dim Z1 As Double = PickDouble(Tiefe_Start = 0, Tiefe_Start - (3 * Aufmaß), Tiefe_Start)
            If Standalone Then
                .Anfahren(Startpunkt() + New _Punkt.Point4D(RB, 0, 0, 0), False, False)
            Else
                .RapidMoveZ(Z0)
            End If

            .After_Down(RoughTool)
            KTD_Start(RB, RoughTool)
            ' RB and Z0 are changed before each call, so the first arc already sits one step out
            ' and one step up.
            Do While Z0 > Z1
                Bogenüberleitung(Startpunkt(), Double_Extensions.Pre_Inc(RB, Z_Aufmaß), Double_Extensions.Pre_Dec(Z0, Math.Abs(Aufmaß)))
            Loop
        End With
    End Sub
    ''' <summary>
    ''' Positions the tool R in +X from Startpunkt at Z_Start, which defaults to Tiefe_Start. A tool
    ''' at Z 0 or more goes to Z_Start and moves across at that height. Otherwise it approaches and
    ''' drops to 0.5 short of Z_Start.
    ''' </summary>
    Private Sub KTD_Start(R As Double, T As String, Optional Z_Start As Double = Double.MinValue)
        Dim PS As _Punkt.Point4D = Startpunkt() + New _Punkt.Point4D(R, 0, 0, 0)
        If Z_Start = Double.MinValue Then Z_Start = Tiefe_Start
        With Gcode
            If .Pos.Z >= 0 Then
                .RapidMoveZ(Z_Start)
                .LinearMoveXY(PS, True)
            Else
                .Anfahren(PS, False, FlyLow)
                .RapidMoveZ(Z_Start - 0.5)
            End If
            .Before_Down(T)
        End With
    End Sub
    Private Function Spiralzustellung(T As String) As Double
        Return PickDouble(T_Wirbeln(T), T_Wirbel_Stepover(T), T_Räumzustellung_ohne_Wirbeln(T))
    End Function
    ''' <summary>
    ''' Opens a hole by spiralling. At each level the tool helixes down at R_S, spirals out to R_E
    ''' with Prog_Spirale, cuts one full circle at R_E, and returns to R_S for the next level. At
    ''' the final depth a full circle at R_S comes first, and no return is made.
    ''' </summary>
    Private Sub Spiralbohrung(T As String, Schlichten As Boolean, R_S As Double, R_E As Double)
        With Gcode
            .Set_FS(T, Schlichten, False)
            Dim P As _Punkt.Point4D = Startpunkt()

            KTD_Start(R_S, T)
            Helix_2_Level(T, Schlichten, P, R_S, Tiefe_Start, 180, False, 1000)
            .After_Down(T)
            Do Until .Pos.Z >= Tiefe_End()
                Helix_2_Level(T, Schlichten, P, R_S, Min(.Pos.Z + T_DPP(T, Schlichten, False), Tiefe_End()), 180, False, 1000)
                ' At the final depth, a full circle at R_S flattens the bottom before the tool
                ' spirals out.
                If .Pos.Z = Tiefe_End() Then .G23_Kreis(P, R_S, 360, Not Gleichlauf, Double.MinValue, True, Double.MinValue)
                Prog_Spirale(P, R_S, R_E, Spiralzustellung(T))
                .G23_Kreis(P, R_E, 360, Not Gleichlauf, Double.MinValue, True, Double.MinValue)
                ' Between levels the tool returns to R_S, so the next helix starts on its radius.
                If .Pos.Z <> Tiefe_End() Then Bogenüberleitung(P, R_S)
            Loop
            Flüchten(T, False)
        End With
    End Sub
    Private Sub Helixbohrung(T As String, Schlichten As Boolean, R As Double, Z_End As Double, Wegfahren As Boolean, Optional Flucht_nach_Aussen As Boolean = False, Optional Z_Start As Double = Double.MinValue)
        With Gcode
            .Set_FS(T, Schlichten, False)
            ' Small helix radii get a slower feed: below half of T_R, the feed is scaled by the
            ' square root of R / T_R, so a radius of a quarter of T_R runs at half feed.
            If R < T_R(T) * 0.5 Then .Change_F(-1, T_F(T, Schlichten, False) * Math.Sqrt(R / T_R(T)))
            KTD_Start(R, T, Z_Start)
            Helix_2_Level(T, Schlichten, Startpunkt(), R, Z_End, 0, True, 1000)
            .After_Down(T)
            If Wegfahren Then Flüchten(T, Flucht_nach_Aussen)
        End With
    End Sub
    ''' <summary>
    ''' Drills at Startpunkt. A laser plunges once to Tiefe_End. Other tools peck through the
    ''' Z_Levels drilling levels, rapiding back to Tiefe_Start - 0.5 after every group of Peck
    ''' levels and backing off slightly in between.
    ''' </summary>
    Private Sub Drill(T As String, Schlichten As Boolean)
        With Gcode
            .Set_FS(T, Schlichten, True)
            If T_Laser(T) Then
                .Anfahren(Startpunkt(), False, FlyLow)
                .Before_Down(T)
                If Sicherheitshöhe > 0.5 Then .RapidMoveZ(Tiefe_Start - 0.5)
                .LinearMoveZ(Tiefe_End(), False)
                .After_Down(T)
                .Before_Up(T)
                .G00_Sicher(FlyLow)
            Else

                ' PC counts down from the Peck value. When it reaches 0, the tool retracts unless
                ' this is the last level, and the count restarts; the first level of each group
                ' enters with Eintauchen.
                Dim Pecks As Integer = CInt(TLS.GetValue(ToolProperty.Peck, T))
                Dim PC As Integer = Pecks
                KTD_Start(0, T)

                For Each Tiefe As _Tiefe In Z_Levels(T, Schlichten, True)
                    If PC = Pecks Then '1. Durchgang
                        .Eintauchen(Tiefe)
                    Else '2. bis n. Durchgang
                        .LinearMoveZ(Tiefe.ZPosition, False)
                    End If
                    .After_Down(T)
                    If IntHelpers.Pre_Dec(PC, 1) = 0 Then
                        If Tiefe.Last = False Then .RapidMoveZ(Tiefe_Start - 0.5)
                        PC = Pecks
                    Else
                        ' The back-off is a tenth of the depth per pass, clamped to 0.05 through
                        ' 0.2: a depth per pass of 1 gives 0.1, 3 gives 0.2, and 0.3 gives 0.05.
                        .LinearMoveZ(Tiefe.ZPosition - Clamp(Tiefe.DepthPerPass / 10, 0.05, 0.2), False) 'Bohrmehl raus
                    End If
                Next

            End If
        End With
    End Sub
    ''' <summary>
    ''' Helixes down to Z around P at radius R in whole turns of DZ each, then one partial turn that
    ''' ends exactly at Z. Winkelgrenze 180 rounds that last turn up to 180 or 360 degrees, 0 makes
    ''' it the exact remaining angle, and any other value makes it a full turn. Boden_Ebnen adds a
    ''' flat full circle at Z.
    ''' </summary>
    Public Sub Helix_2_Level(T As String, Schlichten As Boolean, P As _Punkt.Point4D, R As Double, Z As Double, Winkelgrenze As Double, Boden_Ebnen As Boolean, Optional Zustellimit As Double = 1000)
        Dim DZ As Double = Min(PickDouble(T_Wirbeln(T), T_Wirbel_Stepover(T), T_DPP(T, Schlichten, False)), Zustellimit)

        If T_Plunge_Angle(T) < 90 AndAlso Schlichten = False Then
            ' A plunge angle below 90 limits the Z step per turn to the circumference times its
            ' tangent, kept between 0.05 and DZ.
            DZ = Clamp(R * 2 * Math.PI * Tan(T_Plunge_Angle(T)), 0.05, DZ)
        End If

        Dim DP As Double = Z - Gcode.Pos.Z
        ' With 5 to go at DZ 2, there are two full turns and WT = 0.5, so the last move is a half
        ' turn under Winkelgrenze 180 and 180 degrees under 0. With 1.5 to go and Winkelgrenze
        ' 180, WT = 0.75 and the last move is a full turn.
        Dim DI As Double = DP / DZ
        Dim WT As Double
        For I As Integer = 1 To CInt(Math.Floor(DI))
            Gcode.G23_Kreis(P, R, 360, Not Gleichlauf, Gcode.Pos.Z + DZ, False, Double.MinValue)
        Next
        WT = (DP / DZ) Mod 1
        Dim WR As Double = 360
        If Winkelgrenze = 180 AndAlso WT <= 0.5 Then WR = 180
        If Winkelgrenze = 0 Then WR = 360 * WT
        Gcode.G23_Kreis(P, R, WR, Not Gleichlauf, Z, False, Double.MinValue)
        If Boden_Ebnen Then Gcode.G23_Kreis(P, R, 360, Not Gleichlauf, Z, False, Double.MinValue)
    End Sub
    ''' <summary>
    ''' Spirals from R_S to R_E in Bogenüberleitung arcs. Each arc changes the radius by half of
    ''' Zustellung, and the last arc is clamped to R_E; equal radii produce no move.
    ''' </summary>
    Public Sub Prog_Spirale(P As _Punkt.Point4D, R_S As Double, R_E As Double, Zustellung As Double)
        Dim R As Double = R_S
        If R_E > R_S Then
            Do Until R >= R_E
                Double_Extensions.Post_Inc_Limited(R, Zustellung / 2, R_E)
                Bogenüberleitung(P, R)
            Loop
        End If
        If R_E < R_S Then
            Do Until R <= R_E
                Double_Extensions.Post_Dec_Limited(R, Zustellung / 2, R_E)
                Bogenüberleitung(P, R)
            Loop
        End If
    End Sub
    ''' <summary>
    ''' A drill uses T_D of the tool as its diameter; other kinds use Durchmesser.
    ''' </summary>
    Private Function Ist_Durchmesser(T As String) As Double
        Return PickDouble(Kind = ContourKind.Drill, T_D(T), Durchmesser)
    End Function
    ''' <summary>
    ''' Leaves the wall after a helix. By default the tool moves on an arc toward the centre, sized
    ''' by the smaller of T_R and the distance to Startpunkt, ending at Tiefe_End - R / 8. With
    ''' Nach_Aussen, it moves on an arc outward beyond the current radius by half to a full T_R.
    ''' </summary>
    Private Sub Flüchten(T As String, Optional Nach_Aussen As Boolean = False)
        If Nach_Aussen = False Then
            Dim R As Double = Min(T_R(T), _Punkt.Distance2D(Gcode.Pos, Startpunkt()))
            Dim L As New _Linie.Segment2(Gcode.Pos, Startpunkt())
            Dim P1 As _Punkt.Point4D = _Linie.Interp_P2D(L, R / 2)
            Dim P2 As _Punkt.Point4D = _Punkt.Winkel_Abstand(P1, Winkel(L) + (90 * PickDouble(Gleichlauf, -1, 1)), R / 2)
            Gcode.G23(P1, P2, Not Gleichlauf, Tiefe_End() - (R / 8), True)
        Else
            Dim R As Double = T_R(T)
            Dim L As New _Linie.Segment2(Startpunkt(), Gcode.Pos)
            Dim D As Double = _Linie.Length2D(L)
            Gcode.G23(_Linie.Interp_P2D(L, D + (R / 2)), _Linie.Interp_P2D(L, D + R), Gleichlauf, Tiefe_End() - (R / 8), True)
        End If
    End Sub
    ''' <summary>
    ''' Items failing the Strings.Enthält check for Braille Dome return at once. Otherwise the tool
    ''' starts on the rim of OffsetOutline's full circle at Tiefe_End and cuts arcs along a quarter
    ''' circle toward the centre.
    ''' </summary>
    Public Sub Prog_Braille_Dome()
        If Strings.Enthält(Name, "Braille Dome") = False Then Exit Sub
        Gcode.Set_FS(RoughTool, True, False)
        Dim CC As _Punkt.Point4D = OffsetOutline.Is_Vollkreis(0.1, 0.1)
        With Gcode
            .Anfahren(CC + New _Punkt.Point4D(CC.Radius, 0, 0, 0), False, FlyLow)
            .RapidMoveZ(Tiefe_End() - 0.5)
            .LinearMoveZ(Tiefe_End(), True)
            Dim R As Double = T_R(RoughTool) * 0.95
            ' N is twice the larger of 10 and Tiefe_Ist over the step height, so Tiefe_Ist 2 with
            ' a step of 0.1 gives 40 arcs, and shallow domes still get 20.
            Dim N As Integer = CInt(Max(10, Tiefe_Ist / T_Step_Height(RoughTool)) * 2)
            For I As Integer = 1 To N
                Dim W As Double = (90 / N) * I
                ' With W = 90·I/N, the radius lies cos(W) of the way from R out to the rim, and Z
                ' is Tiefe_End minus sin(W)·Tiefe_Ist. The last arc therefore ends at radius R at
                ' Tiefe_Start.
                Bogenüberleitung(CC, Cos(W) * (CC.Radius - R) + R, Tiefe_End() - (Sin(W) * Tiefe_Ist))
            Next
            .G00_Sicher(FlyLow)
        End With
    End Sub
    ''' <summary>
    ''' Makes a half-circle move from the current position to a point R_E from P on the far side. V
    ''' lies on the line from the tool through P, R_E beyond P, and the arc's centre is midway
    ''' between the tool and V. With the tool 3 from P and R_E 5, the arc spans 8 and ends 5 from P;
    ''' when the tool is on P, V lies R_E in +X.
    ''' </summary>
    Public Sub Bogenüberleitung(P As _Punkt.Point4D, R_E As Double, Optional Z As Double = Double.MinValue)
        Dim L As _Linie.Segment2 = New _Linie.Segment2(Gcode.Pos, P)
        Dim V As _Punkt.Point4D = _Linie.Interp_P2D(L, _Linie.Length2D(L) + R_E)
        If _Linie.Length2D(L) = 0 Then V = Gcode.Pos + New _Punkt.Point4D(R_E, 0, 0, 0)
        Gcode.G23(_Punkt.Center(Gcode.Pos, V), V, Not Gleichlauf, Z, True)
    End Sub

    ''' <summary>
    ''' Runs the separate-tool chamfer pass for items of this Order: contours use ChamferSegments,
    ''' and drills and circular pockets use a helix. Afterwards the item's islands are called with
    ''' order -1, so only those with Order_Ist -1 are cut.
    ''' </summary>
    Public Sub Prog_Fasen(Order As Integer)
        If No_Machining OrElse Order_Ist <> Order OrElse Gcode.Escape Then Exit Sub
        ' Only a separate ChamferTool runs here.
        If ChamferTool = "" OrElse ChamferTool = RoughTool Then Exit Sub
        Gcode.Object_Start(ChamferTool, False, False, M_Sprache.Ü(PickString(T_Typ(ChamferTool, False) = ToolType.Profil, "OP_Profile", "OP_Chamfer")), 2, Name, False)
        If Enum_Extensions.Contains(Kind, {ContourKind.Part, ContourKind.Hole, ContourKind.Engraving}) Then Prog_Kontur_Fase(ChamferTool)
        If Enum_Extensions.Contains(Kind, {ContourKind.Drill, ContourKind.Circular_Pocket}) Then Prog_Bohrloch_Fase()
        Gcode.G00_Sicher(False)
        For Each I As Integer In Inseln
            OBJ.Items(I).Prog_Fasen(-1)
        Next
    End Sub
    Public Sub Prog_Kontur_Fase(T As String)
        Gcode.Anfahren(ChamferSegments(0).First(), False, False)
        For Each Tiefe As _Tiefe In Fasen_Levels(T)

            For I As Integer = 0 To ChamferSegments.Count - 1
                If I Mod 2 = 0 Then
                    ' As in Prog_Normale_Kontur, a cut segment dives only when it is the first
                    ' segment or the level lies deeper than the tab top; tabs are cut at the
                    ' shallower of the two.
                    If Tiefe.ZPosition > Z_Anbindung() OrElse I = 0 Then Gcode.Dive_In(ChamferSegments(I), Tiefe, T)
                    ChamferSegments(I).Prog(Tiefe.ZPosition)
                Else
                    Gcode.RapidMoveZ(Min(Tiefe.ZPosition, Z_Anbindung()))
                    ChamferSegments(I).Prog(Min(Tiefe.ZPosition, Z_Anbindung()))
                End If
            Next
            ' Engravings return to the first segment between levels.
            If Kind = ContourKind.Engraving AndAlso Tiefe.Last = False Then Gcode.Anfahren(ChamferSegments(0).First(), False, False)
        Next
    End Sub
    Public Sub Prog_Bohrloch_Fase()
        ' The helix runs at half of Ist_Durchmesser(RoughTool) less T_Fasenabstand(ChamferTool),
        ' from Fase_Starttiefe to Fase_Endtiefe, without the closing retract arc.
        Helixbohrung(ChamferTool, False, Ist_Durchmesser(RoughTool) / 2 - T_Fasenabstand(ChamferTool), Fase_Endtiefe(ChamferTool), False, False, Fase_Starttiefe(ChamferTool))
    End Sub
    ''' <summary>
    ''' The carve depth is 90 percent of T_R2Z for an unlimited radius, or Tiefe_Soll when that is
    ''' set and smaller.
    ''' </summary>
    Public Function Carve_Tiefe() As Double
        Dim CT As Double = T_R2Z(RoughTool, Double.MaxValue, False, True, True) * 0.9
        Return PickDouble(Tiefe_Soll = Double.MinValue, CT, Min(Tiefe_Soll, CT))
    End Function
    ''' <summary>
    ''' Programs this carve together with every compatible carve from OBJ.List_Compatible_Carves.
    ''' Pocket clearing comes first when needed, then each roughing path goes to c_Carveprogger, and
    ''' finishing paths follow with Z relative to Tiefe_Start.
    ''' </summary>
    Private Sub Prog_Carve(T As String, Schlichten As Boolean)
        If Selected Then Exit Sub
        Dim CO As List(Of MachiningItem) = OBJ.List_Compatible_Carves(Me)
        If Schlichten = False Then
            ' Clearing runs when any carve in the group asks for it, with one PocketToolpath over
            ' the whole group.
            If CO.Any(Function(x) x.Carve_Req_Räumen) Then
                Dim C As New PocketToolpath(CO)
                C.Prog(RoughTool)
            End If
        End If
        ' With an allowance and the same finishing tool, roughing and finishing run in one
        ' operation, named with _Rough_and_Finish.
        Dim Raumdazwischen As Boolean = Schlichten = False AndAlso Schlichtzugabe_Soll > 0 AndAlso FinishTool = RoughTool

        Dim MT As String = ""
        If CO.Count > 1 Then MT = "_Collection"

        Dim SL As String = ""
        If Schlichten Then
            SL = "_Finish"
        ElseIf Raumdazwischen Then
            SL = "_Rough_and_Finish"
        End If

        Dim NM As String = Name
        If CO.Count > 1 Then NM = M_Sprache.Ü("Multiple")
        Gcode.Object_Start(T, Schlichten, False, M_Sprache.Ü("OP_Carve" & MT & SL), 2, NM, False)

        Dim LZ As Double = T_DPP(RoughTool, False, False)
        If Schlichten = False Then
            Dim CL As List(Of Contour) = Del_Doppelwege(OBJ_Hilfsfunktionen.List_Carvekonturen(CO, T, False))
            Do
                Dim K As Contour = Next_Carve(CL)
                If K Is Nothing Then Exit Do
                Dim CP As New c_Carveprogger(K, LZ, Tiefe_Start - Schlichtzugabe_Soll)
            Loop
        End If
        ' Finishing paths are cut nearest-first; each is traced point by point with Z relative to
        ' Tiefe_Start and followed by a safe retract.
        If Schlichten OrElse Raumdazwischen Then
            Gcode.Set_FS(FinishTool, True, False)
            Dim CL As List(Of Contour) = Del_Doppelwege(OBJ_Hilfsfunktionen.List_Carvekonturen(CO, T, False))
            Do
                Dim K As Contour = Next_Carve(CL)
                If K Is Nothing Then Exit Do
                Gcode.Anfahren(K.First(), False, False)
                For I As Integer = 0 To K.Count - 1
                    Gcode.G01_XYZ(K.Points(I), Tiefe_Start + K.Points(I).Z, True)
                Next
                Gcode.G00_Sicher(False)
            Loop
        End If
    End Sub
    ''' <summary>
    ''' Picks the path whose start or end lies nearest the current position, removes it from L and
    ''' returns it turned by Anfahrdrehung toward that position; it returns Nothing when L is empty.
    ''' </summary>
    Private Function Next_Carve(L As List(Of Contour)) As Contour
        Dim MD As Double = Double.MaxValue
        Dim C As Contour = Nothing
        For Each K As Contour In L
            Dim D As Double = _Punkt.Distance2D(Gcode.Pos_DEF(), K.First())
            IIF_L(D, MD, C, K)
            D = _Punkt.Distance2D(Gcode.Pos_DEF(), K.Last())
            IIF_L(D, MD, C, K)
        Next
        If C Is Nothing Then Return Nothing
        L.Remove(C)
        Return C.Anfahrdrehung(Gcode.Pos_DEF())
    End Function
    ''' <summary>
    ''' Thins carve paths in several steps. Points whose Radius exceeds Carve_T_Breite + 0.2, or
    ''' that repeat a segment already kept, are flagged, and short interior flagged runs are
    ''' unflagged again. Paths are then split at the flagged points. Short pieces are attached to a
    ''' nearby long path, and ends beyond Carve_T_Breite are trimmed.
    ''' </summary>
    Private Function Del_Doppelwege(L As List(Of Contour)) As List(Of Contour)
        Dim LX As New List(Of Contour)
        ' Flagged runs shorter than SW are kept: SW is twice the stepover, but at least 5.
        Dim SW As Double = Max(2 * T_Stepover(RoughTool, 100, 1), 5)
        ' RF collects the segments kept so far. A point counts as repeated when both it and the
        ' midpoint of the segment before it lie within the larger of 0.05 and 0.2 percent of their
        ' Radius of a collected segment.
        Dim RF As New _Lima(New BoundingBox(L, True), 100)

        For Each K As Contour In L
            Dim DP(K.Count - 1) As Boolean
            For I As Integer = 1 To K.Count - 1
                DP(I) = K.Points(I).Radius > Carve_T_Breite + 0.2 OrElse (RF.Abstand(K.Points(I), 0.05) < Max(0.05, K.Points(I).Radius * 0.002) AndAlso RF.Abstand(_Linie.Mitte(K.Line(I - 1)), 0.05) < Max(0.05, _Linie.Mitte(K.Line(I - 1)).Radius * 0.002))
                If I > 0 AndAlso DP(I) = False Then RF.Einsortieren(K.Line(I - 1))
            Next
            ' The two sweeps clear the flag on the neighbours of every kept point, so each kept
            ' stretch keeps the points at both of its ends.
            For I As Integer = 1 To K.Count - 1
                SetIfTrue(DP(I - 1), DP(I) = False, False)
            Next
            For I As Integer = K.Count - 2 To 0 Step -1
                SetIfTrue(DP(I + 1), DP(I) = False, False)
            Next
            ' SI and EI skip the flagged points at both ends; only interior flagged runs are
            ' measured.
            Dim SI As Integer = 0
            Do While DP(SI) AndAlso SI < K.Count - 1
                SI += 1
            Loop
            Dim EI As Integer = K.Count - 1
            Do While DP(EI) AndAlso EI > 0
                EI -= 1
            Loop
            For I As Integer = SI To EI
                If DP(I) = False Then Continue For
                Dim II As Integer = I
                Dim LD As Double = 0
                Do Until II >= EI OrElse DP(II) = False
                    LD += _Linie.Length2D(K.Line(IntHelpers.Post_Inc(II, 1, Integer.MaxValue)))
                Loop
                ' An interior flagged run shorter than SW is unflagged, so the path stays
                ' continuous there.
                If LD < SW Then
                    For III As Integer = I To II
                        DP(III) = False
                    Next
                End If
                I = II
            Next

            ' ASP splits each path at its flagged points into unflagged pieces.
            Dim KN As New Contour
            For I As Integer = 0 To K.Count - 1
                ASP(LX, KN, K.Points(I), DP(I))
            Next
            ASP(LX, KN, Nothing, True)
        Next

        ' From here on, SW is the length below which a piece counts as short: twice
        ' T_D(RoughTool), but at least 10.
        SW = Max(T_D(RoughTool) * 2, 10)

        Dim LS As New List(Of Contour)
        Dim LL As New List(Of Contour)
        For Each K As Contour In LX
            If K.Länge() < SW Then LS.Add(K) Else LL.Add(K)
        Next

        For I As Integer = LS.Count - 1 To 0 Step -1
            Dim LC As Contour = LS(I)
            Dim idx As Double = Max(LC.First().Radius, LC.Last().Radius)
            For Each K As Contour In LL
                Dim KW As Contour = Nothing
                ' A short piece is attached to the first long path that passes within 5 percent of
                ' the larger end Radius of either of its ends. An open piece is doubled back on
                ' itself, so the tool returns to where it joined.
                If K.Abstand(LC.Last(), idx) < idx * 0.05 Then KW = LC.Umdrehen()
                If K.Abstand(LC.First(), idx) < idx * 0.05 Then KW = LC
                If KW IsNot Nothing Then
                    If _Punkt.Distance2D(KW.First(), KW.Last()) > idx * 0.05 Then KW.Add(KW.Umdrehen())
                    K.Insert(K.Nearest_P_IDX(KW.First()), KW)
                    LS.RemoveAt(I)
                    GoTo Next_lc
                End If
            Next
Next_lc:
        Next

        ' Short pieces that no long path took stay as paths of their own.
        LL.AddRange(LS)
        For Each LK As Contour In LL
            ' A path loses its last point when both of its last two points lie beyond
            ' Carve_T_Breite; its first point is dropped in the same case at the start.
            If LK.Last().Radius > Carve_T_Breite AndAlso LK.S_Last().Radius > Carve_T_Breite - 0.01 Then LK.Count -= 1
            If LK.First().Radius > Carve_T_Breite AndAlso LK.Second().Radius > Carve_T_Breite - 0.01 Then LK.Delete(0, 1)
        Next

        Return LL
    End Function
    ''' <summary>
    ''' Adds P to K while D is False. On a True D, a non-empty K is moved into L and replaced by a
    ''' new contour; a call with Nothing and True closes the last piece.
    ''' </summary>
    Private Sub ASP(ByRef L As List(Of Contour), ByRef K As Contour, P As _Punkt.Point4D, D As Boolean)
        If D = False Then
            K.Add(P)
            Exit Sub
        End If
        If K.Count > 0 Then
            L.Add(K)
            K = New Contour
        End If
    End Sub
    ''' <summary>
    ''' Linear strategies use MultiToolClearing, Parallel and the Peel variants use Parallelräumer,
    ''' and Halfpipe uses the HP_ routines; all three checks require Räumen.
    ''' </summary>
    Public Function Linear_Räumen() As Boolean
        Return Räumen AndAlso (Räumstrategie = PocketKind.Linear OrElse Räumstrategie = PocketKind.Linear_X OrElse Räumstrategie = PocketKind.Linear_Y OrElse Räumstrategie = PocketKind.Linear_XY OrElse Räumstrategie = PocketKind.Linear_YX)
    End Function
    Public Function Parallel_Räumen() As Boolean
        Return Räumen AndAlso (Räumstrategie = PocketKind.Parallel OrElse Räumstrategie = PocketKind.Peel OrElse Räumstrategie = PocketKind.Peel_I OrElse Räumstrategie = PocketKind.Peel_O)
    End Function
    Public Function Halfpipe_Räumen() As Boolean
        Return Räumen AndAlso (Räumstrategie = PocketKind.Halfpipe)
    End Function
    ''' <summary>
    ''' Rebuilds the clearing for a base pocket only. Both clearing fields are cleared first, so an
    ''' island or a pocket that is switched off ends with neither.
    ''' </summary>
    Public Sub Calc_Räumen()
        MultiToolClearing = Nothing
        Parallelräumer = Nothing
        If Räumen AndAlso Is_Insel_Of = -1 Then
            If Linear_Räumen() Then MultiToolClearing = New PocketToolpath(Me)
            If Parallel_Räumen() Then Parallelräumer = New _Parallelräumer(Me)
            If Halfpipe_Räumen() Then HP_Calc()
        End If
    End Sub

    ''' <summary>
    ''' Switches pocketing on or off and renames the item to match. The islands take over the base's
    ''' tools, depths, order, allowance and Fase. Switching off also releases every island and
    ''' empties Inseln. Bridges are reset because Anbindbar excludes pockets.
    ''' </summary>
    Public Sub Change_Räumstatus(B As Boolean)
        Räumen = B
        Name = Def_Name(PickString(B, "Pocket", Kind.ToString()))
        For Each I As Integer In Inseln 'Inseln Kopieren!
            With OBJ.Items(I)
                .RoughTool = RoughTool
                .FinishTool = FinishTool
                .ChamferTool = ChamferTool
                .ReserveTool = ReserveTool
                .Tiefe_Soll = Tiefe_Soll
                .Tiefe_Start = Tiefe_Start
                .Order_Soll = Order_Soll
                .Schlichtzugabe_Soll = Schlichtzugabe_Soll
                .Fase = Fase
                If B = False Then .Is_Insel_Of = -1
            End With
        Next
        If B = False Then Inseln.Clear()
        Reset_Anbindungen()
        Neuberechnen(False, False, True, False)
    End Sub
    ''' <summary>
    ''' Returns the factor for a clearing offset: 1 + Abstand for islands of kind Part and for base
    ''' holes, and 1 - Abstand otherwise; with Abstand 0.1 that is 1.1 or 0.9.
    ''' </summary>
    Public Function Räumoffsetmultiplikator(Abstand As Double) As Double
        Return PickDouble(Kind = ContourKind.Part AndAlso Is_Insel_Of > -1 OrElse Kind = ContourKind.Hole AndAlso Is_Insel_Of = -1, 1 + Abstand, 1 - Abstand) 'Insel & Externer Offset
    End Function
    Public Function List_Inseln(Inc_Base As Boolean) As List(Of MachiningItem)
        Dim LI As New List(Of MachiningItem)
        ' An Is_Insel_Of for which IntHelpers.O_Range returns True against OBJ.Items is reset to
        ' -1 before use.
        If Is_Insel_Of <> -1 AndAlso IntHelpers.O_Range(Is_Insel_Of, OBJ.Items) Then
            Is_Insel_Of = -1
        End If
        If Inc_Base Then
            ' With Inc_Base, an island delegates to its base, so every member of a group returns
            ' the same list: the base first, then its islands in Inseln order.
            If Is_Insel_Of = -1 Then
                LI.Add(Me)
            Else
                Return OBJ.Items(Is_Insel_Of).List_Inseln(True)
            End If
        End If
        For Each I As Integer In Inseln
            LI.Add(OBJ.Items(I))
        Next
        Return LI
    End Function
    Public Function List_Fräsbahnen() As List(Of Contour)
        List_Fräsbahnen = New List(Of Contour)
        For Each Itm As MachiningItem In List_Inseln(True)
            List_Fräsbahnen.Add(Itm.OffsetOutline.Copy(False, False))
        Next
    End Function
    Public Function List_Offsetkonturen(Abstand As Double, T As String) As List(Of Contour)
        List_Offsetkonturen = New List(Of Contour)
        For Each Itm As MachiningItem In List_Inseln(True)
            ' Each group member is offset by Offsetradius(T) times its own
            ' Räumoffsetmultiplikator.
            List_Offsetkonturen.Add(Itm.Calc_Kontur(Offsetradius(T) * Itm.Räumoffsetmultiplikator(Abstand)))
        Next
    End Function
    Public Function Tiefe_Gesamt() As Double
        Return Tiefe_Start + Tiefe_Ist
    End Function
    ''' <summary>
    ''' Linear clearing follows the outline's dominant direction. Edges with a rounded angle from -5
    ''' to 5 count as angle 0 with 1.5 times their length, and SetTrackedHigher keeps the angle of
    ''' the longest weighted edge. That angle is used, negated, when its weighted length exceeds
    ''' twice T_D(RoughTool); otherwise the result is 0. The fixed strategies map X, Y, XY and YX to
    ''' 0, 90, 45 and -45.
    ''' </summary>
    Public Function Räumwinkel() As Double
        If Räumstrategie = PocketKind.Linear Then
            Dim HL As Double = Double.MinValue
            Dim WK As Integer = 0
            For Each L As _Linie.Segment2 In Outline.Lines(True)
                Dim X As Double = _Linie.Length2D(L)
                Dim A As Double = Runden(Winkel(L), 5)
                If Double_Extensions.I_Range(A, -5, 5) Then A = 0 : X *= 1.5
                IntHelpers.SetTrackedHigher(WK, X, HL, CInt(A))
            Next
            If HL > T_D(RoughTool) * 2 Then Return -WK Else Return 0
        Else
            Return Räumstrategie.Translate({PocketKind.Linear_X, PocketKind.Linear_Y, PocketKind.Linear_XY, PocketKind.Linear_YX}, {0.0, 90.0, 45.0, -45.0}, 0)
        End If
    End Function
    Public Function Can_Have_MTR_Tools() As Boolean
        Return (Räumen AndAlso Is_Insel_Of = -1) OrElse Kind = ContourKind.Carve
    End Function
    ''' <summary>
    ''' A carve uses its allowance as set. Elsewhere, a finish tool with no set allowance gets 5
    ''' percent of its T_D, so a T_D of 6 gives 0.3.
    ''' </summary>
    Public Function Schlichtzugabe_Ist() As Double
        If Kind = ContourKind.Carve Then Return Schlichtzugabe_Soll
        If FinishTool <> "" AndAlso Schlichtzugabe_Soll = 0 Then Return T_D(FinishTool) * 0.05 Else Return Schlichtzugabe_Soll
    End Function
    ''' <summary>
    ''' With Tiefe_Soll unset, Autovalue is returned; otherwise Tiefe_Start + Tiefe_Soll, not below
    ''' 0.
    ''' </summary>
    Public Function Painttiefe(Autovalue As Double) As Double
        If Tiefe_Soll = Double.MinValue Then Return Autovalue Else Return Max(Tiefe_Soll + Tiefe_Start, 0)
    End Function
    ''' <summary>
    ''' Offsets K, which defaults to Outline, by R. With R = 0 the contour itself is returned,
    ''' closed first unless it is a direct engraving. Otherwise _Offset computes the offset. A
    ''' result below 2 points for engravings, or below 3 for other kinds, falls back to a copy of K
    ''' and sets Too_Tight. NeedsReversal then decides the direction.
    ''' </summary>
    Public Function Calc_Kontur(R As Double, Optional K As Contour = Nothing, Optional Umdrehen As Boolean = False, Optional Fase As Boolean = False) As Contour
        If K Is Nothing Then K = Outline
        If R = 0 Then
            If K.Is_Closed(0.01) = False Then
                ' K is Outline by default, so closing it here changes the stored outline.
                If Kind <> ContourKind.Engraving OrElse Gravuroffsetrichtung <> LeftRight.Direct Then K.Add(K.First())
            End If
            If NeedsReversal() Then Return K.Umdrehen() Else Return K.Copy(False, False)
        Else
            Dim Offset As New _Offset(Kind, Gravuroffsetrichtung, R, K, Umdrehen, Fase)
            Dim KC As Contour = Offset.Offset
            Too_Tight = False
            If Kind = ContourKind.Engraving AndAlso KC.Count < 2 Then KC = K.Copy(False, False) : Too_Tight = True
            If Kind <> ContourKind.Engraving AndAlso KC.Count < 3 Then KC = K.Copy(False, False) : KC.Close() : Too_Tight = True
            ' The last point of a part or hole offset is set onto its first, which closes it
            ' exactly.
            If Kind = ContourKind.Part OrElse Kind = ContourKind.Hole Then KC.Points(KC.Count - 1) = KC.First()
            ' Freifräsungen are inserted with T_R_Final(RoughTool) for every offset, including the
            ' finish and chamfer offsets.
            Add_Freifräsungen(KC, T_R_Final(RoughTool))
            KC.Kill_Rückfahrwege()
            If NeedsReversal() Then Return KC.Umdrehen() Else Return KC
        End If
    End Function
    ''' <summary>
    ''' Parts cut with Gleichlauf and holes cut without it are reversed.
    ''' </summary>
    Public Function NeedsReversal() As Boolean
        Return (Kind = ContourKind.Part AndAlso Gleichlauf) OrElse (Kind = ContourKind.Hole AndAlso Not Gleichlauf)
    End Function
    Public Function Umschließt(K As Contour) As Boolean
        Return Outline.Is_Inside(K.First())
    End Function
    Public Function Tiefe_Setzbar() As Boolean
        Return Enum_Extensions.DoesNotContain(Kind, {ContourKind.Dowel, ContourKind.Gehrung})
    End Function
    ''' <summary>
    ''' Bridges are allowed on parts, holes and engravings that are not pockets.
    ''' </summary>
    Public Function Anbindbar() As Boolean
        Return Enum_Extensions.Contains(Kind, {ContourKind.Part, ContourKind.Hole, ContourKind.Engraving}) AndAlso Räumen = False
    End Function
    Public Function Schlichtbar() As Boolean
        Return Enum_Extensions.DoesNotContain(Kind, {ContourKind.Drill, ContourKind.Thread, ContourKind.Dowel, ContourKind.Gehrung})
    End Function
    ''' <summary>
    ''' Type of the roughing tool (T1).
    ''' </summary>
    Public Function T1_Typ() As ToolType
        Return T_Typ(RoughTool, False)
    End Function
    ''' <summary>
    ''' Engravings qualify only with an offset side other than Direct, and no halfpipe pocket can be
    ''' chamfered.
    ''' </summary>
    Public Function Anfasbar() As Boolean
        Return (Enum_Extensions.DoesNotContain(Kind, {ContourKind.Carve, ContourKind.Thread, ContourKind.Engraving, ContourKind.Dowel, ContourKind.Gehrung}) OrElse (Kind = ContourKind.Engraving AndAlso Gravuroffsetrichtung <> LeftRight.Direct)) AndAlso Halfpipe_Räumen() = False
    End Function
    Public Function Freifräsbar() As Boolean
        Return (Kind = ContourKind.Part OrElse Kind = ContourKind.Hole OrElse Kind = ContourKind.Engraving) AndAlso Halfpipe_Räumen() = False
    End Function
    Public Function Automatisch_Freifräsbar() As Boolean
        Return (Kind = ContourKind.Part OrElse Kind = ContourKind.Hole) AndAlso Halfpipe_Räumen() = False
    End Function
    ''' <summary>
    ''' AndAlso binds tighter than OrElse, so parts and holes always qualify, and the closed-path
    ''' and pocket checks apply to engravings only.
    ''' </summary>
    Public Function Startpunkt_Möglich() As Boolean
        Return Kind = ContourKind.Part OrElse Kind = ContourKind.Hole OrElse Kind = ContourKind.Engraving AndAlso Outline.Is_Closed(0.01) = False AndAlso Räumen = False
    End Function
    Public Function Räumbar() As Boolean
        Return Kind = ContourKind.Part OrElse Kind = ContourKind.Hole
    End Function
    Public Function Vorräumbar() As Boolean
        Return (Kind = ContourKind.Part OrElse Kind = ContourKind.Hole OrElse Kind = ContourKind.Carve) AndAlso Halfpipe_Räumen() = False
    End Function
    Public Sub Reset_Anbindungen()
        Has_Anfahrpunkt = False
        Has_Startpunkt = False
        Bridges.Clear()
    End Sub
    ''' <summary>
    ''' Sets the cache to a square of half-width D around the first outline point; _Bereich must
    ''' already exist, as Bereich ensures.
    ''' </summary>
    Private Sub Set_Area(D As Double)
        _Bereich.MinCorner = Outline.First() - New _Punkt.Point4D(D)
        _Bereich.MaxCorner = Outline.First() + New _Punkt.Point4D(D)
    End Sub
    ''' <summary>
    ''' Returns the cached area for hit tests: threads and drills use T_R(RoughTool) around the
    ''' centre point, circular pockets use half Durchmesser, and other kinds use Outline's extent.
    ''' </summary>
    Public Function Bereich() As BoundingBox
        If _Bereich IsNot Nothing Then Return _Bereich
        _Bereich = New BoundingBox()
        Select Case Kind
            Case ContourKind.Thread : Set_Area(T_R(RoughTool))
            Case ContourKind.Drill : Set_Area(T_R(RoughTool))
            Case ContourKind.Circular_Pocket : Set_Area(Durchmesser / 2)
            Case Else : _Bereich.Check(Outline)
        End Select
        Return _Bereich
    End Function
    ''' <summary>
    ''' Returns the distance to the nearer of the circle's centre and its rim. For radius 5, a point
    ''' 1 from the centre gives 1, one 6 away gives 1, and one 3 away gives 2.
    ''' </summary>
    Private Function Kreisabstand(Mitte As _Punkt.Point4D, Radius As Double, P As _Punkt.Point4D) As Double
        Return Min(_Punkt.Distance2D(Mitte, P), Math.Abs(_Punkt.Distance2D(Mitte, P) - Radius))
    End Function
    ''' <summary>
    ''' Gives the hit-test distance by kind: circles for drills, circular pockets and threads;
    ''' OffsetOutline or the halfpipe axis for contours; Outline for STL areas; and the dowel or
    ''' Gehrung object when one is present.
    ''' </summary>
    Public Function Abstand(P As _Punkt.Point4D, Optional Vorfilterabstand As Double = Double.MaxValue) As Double
        Select Case Kind
            Case ContourKind.Drill : Return Kreisabstand(Outline.First(), T_R(RoughTool), P)
            Case ContourKind.Circular_Pocket : Return Kreisabstand(Outline.First(), Durchmesser / 2, P)
            Case ContourKind.Thread
                If Innengewinde Then Return Kreisabstand(Outline.First(), TLS.GetValue(ToolProperty.IT_D2, RoughTool) / 2, P) Else Return Kreisabstand(Outline.First(), TLS.GetValue(ToolProperty.OT_D2, RoughTool) / 2, P)
            Case ContourKind.Part, ContourKind.Hole, ContourKind.Engraving, ContourKind.Carve : Return Min(OffsetOutline.Abstand(P, Vorfilterabstand), HalfpipeAxis.Abstand(P, Vorfilterabstand))
            Case ContourKind.STL_Selected_Area, ContourKind.STL_Deselected_Area : Return Outline.Abstand(P, Vorfilterabstand)
            Case ContourKind.Dowel : If Dowel IsNot Nothing Then Return Dowel.Abstand(P, Vorfilterabstand)
            Case ContourKind.Gehrung : If Gehrung IsNot Nothing Then Return Gehrung.Abstand(P, Vorfilterabstand)
        End Select
    End Function
    Public Function Anfahrabstand(P As _Punkt.Point4D) As c_Anfahrinfo
        Select Case Kind
            Case ContourKind.Drill, ContourKind.Circular_Pocket, ContourKind.Thread, ContourKind.Dowel, ContourKind.Gehrung : Return New c_Anfahrinfo(Me, P, Startpunkt(), Startpunkt())
            Case ContourKind.Engraving : Return New c_Anfahrinfo(Me, P, Startpunkt(), OffsetOutline.Last())
            Case ContourKind.Carve
                ' A carve is turned so that the end nearer P becomes its start, and the reversal
                ' is stored in OffsetOutline.
                If _Punkt.Distance2D(OffsetOutline.Last(), P) < _Punkt.Distance2D(OffsetOutline.First(), P) Then OffsetOutline = OffsetOutline.Umdrehen()
                Return New c_Anfahrinfo(Me, P, Startpunkt(), OffsetOutline.Last())
            Case ContourKind.Part, ContourKind.Hole
                ' A part or hole whose first roughing segment is empty has no approach point.
                If RoughSegments(0).Count() = 0 Then Return New c_Anfahrinfo(Me, P, Nothing, Nothing)
                If Has_Anfahrpunkt Then
                    Return New c_Anfahrinfo(Me, P, Anfahrpunkt.First(), Anfahrpunkt.First())
                Else
                    Return New c_Anfahrinfo(Me, P, Startpunkt(), Startpunkt())
                End If
            Case Else : Return New c_Anfahrinfo
        End Select
    End Function
    ''' <summary>
    ''' Shifts a set order by I. An unset order starts at I, or at I + 5 for parts, so with I = 1 a
    ''' part gets 6 and a hole gets 1.
    ''' </summary>
    Public Sub Inc_Reihenfolge(I As Integer)
        If Order_Soll <> Double.MinValue Then Order_Soll += I
        If Order_Soll = Double.MinValue Then
            If Kind = ContourKind.Part Then Order_Soll = I + 5 Else Order_Soll = I
        End If
    End Sub
    Public Function Schlichtfräser() As String
        Return Strings.Alt(FinishTool, RoughTool)
    End Function
    Public Function Gewinde_Paint_Durchmesser(D1 As Boolean) As Double
        If Innengewinde Then
            If D1 Then Return TLS.GetValue(ToolProperty.IT_D1, RoughTool) Else Return TLS.GetValue(ToolProperty.IT_D2, RoughTool)
        ElseIf Innengewinde = False Then
            If D1 Then Return TLS.GetValue(ToolProperty.OT_D1, RoughTool) Else Return TLS.GetValue(ToolProperty.OT_D2, RoughTool)
        End If
    End Function
    ''' <summary>
    ''' Parts that are not pockets rank 1, threads rank 2, and everything else ranks 0.
    ''' </summary>
    Public Function Order_Level() As Integer
        Dim R As Integer = 0
        If Kind = ContourKind.Part AndAlso Räumen = False Then R = 1
        If Kind = ContourKind.Thread Then R = 2
        Return R
    End Function
    Public Function List_Preview_Connected() As List(Of MachiningItem)
        Dim CC As List(Of MachiningItem)
        If Groups.Count > 0 And Not KEY_CTRL2() Then
            CC = Gruppierungen.GRP_Get_Items(Groups.Last())
        Else
            CC = List_Inseln(True)
        End If
        If Text_ID <> "" Then
            For Each Item As MachiningItem In OBJ.Items
                Lists.AddIfTrue(CC, Item.Text_ID = Text_ID, Item)
            Next
        End If
        Return CC
    End Function
    Public Sub Print()
        DebugPrint("", "", "", "", "", "", "", "", "", "", "", "")
        DebugPrint("Item ", Name, "", "", "", "", "", "", "", "", "", "")
        If Is_Insel_Of <> -1 Then DebugPrint("Inselof ", CStr(Is_Insel_Of), "Räumen", CStr(Räumen), "", "", "", "", "", "", "", "")
        If Inseln.Count > 0 Then
            DebugPrint("Inseln", "Räumen", CStr(Räumen), "", "", "", "", "", "", "", "", "")
            Lists.Print(Inseln.ConvertAll(Function(x) CDbl(x)), "", "0")
        End If
    End Sub
    ''' <summary>
    ''' Splits the outline along line L into pieces, tagging each with the offset side to use:
    ''' Inside for parts, Outside for holes, and the engraving's own side otherwise. Other kinds,
    ''' islands and items with islands return an empty list.
    ''' </summary>
    Public Function Split_Kontur(L As _Linie.Segment2) As List(Of Contour)

        Dim LX As New List(Of Contour)

        If Enum_Extensions.DoesNotContain(Kind, {ContourKind.Part, ContourKind.Hole, ContourKind.Engraving}) Then Return LX
        If Inseln.Count > 0 OrElse Is_Insel_Of <> -1 Then Return LX
        ' L is extended by 1000000 so that it crosses the whole outline.
        L = _Linie.Erweitern(L, 1000000)
        Dim DIR As Integer = Gravuroffsetrichtung
        If Kind = ContourKind.Part Then DIR = LeftRight.Inside
        If Kind = ContourKind.Hole Then DIR = LeftRight.Outside
        Dim KB As Contour = New Contour(Outline.First()) With {
            .Tag_I = DIR
        }

        ' Parts and holes run one index further than engravings, so Outline.PointAt(Outline.Count)
        ' is included for them.
        For I As Integer = 1 To Outline.Count - PickInt(Kind = ContourKind.Engraving, 1, 0)
            Dim SP As _Punkt.Point4D = _Linie.Linienschnitt_Alt(New _Linie.Segment2(KB.Last(), Outline.PointAt(I)), L, False)
            If SP.X <> Double.MaxValue Then
                Modul_Paint_Debug.Debugpunkte.Add(SP)
                KB.Add(SP)
                LX.Add(KB)
                ' At a crossing, the current piece ends at the crossing point, and the next piece
                ' starts there and continues to the same outline point.
                KB = New Contour({SP, Outline.PointAt(I)}) With {.Tag_I = DIR}
            Else
                KB.Add(Outline.PointAt(I))
            End If
        Next
        If KB.Count > 1 Then LX.Add(KB)
        ' When the last piece ends where the first begins, the two are joined, so the starting
        ' point of the outline does not split it.
        If LX.Count > 1 AndAlso LX.Last().Last() = LX.First().First() Then
            LX.Last().Add_C(LX.First(), 0.01, True)
            LX.RemoveAt(0)
        End If
        Return LX
    End Function
    ''' <summary>
    ''' Toggles a bridge at the point of OffsetOutline nearest P and optionally sets a lead-in. A
    ''' click within 2 × BridgeLength, in P_Pos units, of an existing tab removes that tab.
    ''' Otherwise P is added, and in lead-in work mode candidate points around it are written to
    ''' PS.Präferenzpunkte.
    ''' </summary>
    Public Sub Add_Anbindung(P As _Punkt.Point4D, Optional Lead_In As Double = 0)

        If Kind = ContourKind.Hole AndAlso Lead_In > 0 Then
            Dim C As _Punkt.Point4D = OffsetOutline.Is_Vollkreis(0.1, 0.1)
            ' A hole whose offset is a full circle caps the lead-in at its radius: a radius of 3
            ' turns a lead-in of 5 into 3.
            If C.Radius <> Double.MinValue AndAlso C.Radius < Lead_In Then Lead_In = C.Radius
        End If

        P = OffsetOutline.Nearest_Coordinate(P)
        ' A lead-in of a given length replaces the start point before; a tab click never removes it.
        If Lead_In > 0 AndAlso Start_Bridge() Then Bridges.Delete(0, 1)
        For I As Integer = Bridges.Count - 1 To PickInt(Start_Bridge(), 1, 0) Step -1
            If Math.Abs(OffsetOutline.P_Pos(P, True, 0) - OffsetOutline.P_Pos(Bridges.Points(I), True, 0)) < (2 * BridgeLength) Then
                Bridges.Delete(I, 1) : GoTo clear_AB_Punkt
            End If
        Next
        Bridges.Add(P)
        If WorkMode = MachiningMode.Lead_In OrElse Lead_In > 0 Then

            Dim PX As Double = OffsetOutline.P_Pos(P, True, 0)
            Dim WB As Double = _Punkt.Winkelhalbierende(OffsetOutline.Interpolationspunkt_Absolut(PX - 0.1), P, OffsetOutline.Interpolationspunkt_Absolut(PX + 0.1))

            If WorkMode = MachiningMode.Lead_In Then
                PS.Präferenzpunkte.Clear()
                ' Two directions, three spacings and 21 steps give 126 points along and across the
                ' bisector, up to 10 steps each way at spacings of 0.1, 1 and 10.
                For Each A As Integer In {0, 90}
                    For Each DST As Double In {0.1, 1.0, 10.0}
                        For I As Integer = -10 To 10
                            PS.Präferenzpunkte.Add(_Punkt.Winkel_Abstand(P, WB + A, I * DST))
                        Next
                    Next
                Next
            End If

            If Lead_In > 0 Then
                ' The lead-in point lies Lead_In from P along the bisector, with its sign chosen
                ' by Gleichlauf.
                Anfahrpunkt = New Contour(_Punkt.Winkel_Abstand(P, WB, Lead_In * PickDouble(Gleichlauf, -1, 1)))
                Has_Anfahrpunkt = True
            End If
        End If
clear_AB_Punkt:
        ' Segments are rebuilt on every path through this method, including a tab removal.
        Neuberechnen(False, True, False, False)
    End Sub
    ''' <summary>
    ''' Turns the bridges into cut positions on contour K, as fractions from 0 to 1, in pairs around
    ''' each tab. Consecutive values then alternate between cut spans and tab spans for
    ''' Create_Segments.
    ''' </summary>
    Public Function Anbindungsliste(K As Contour) As List(Of Double)
        Dim ERG As New List(Of Double)
        Dim AL As New List(Of Double)
        ' HI is half a tab span as a fraction of K's length: BridgeLength 4 plus T_D_Final 6 (plus
        ' 0.2 with AB_Inv) over a length of 200 gives 0.025.
        Dim HI As Double = ((BridgeLength + PickDouble(AB_Inv, 0.2, 0) + T_D_Final(RoughTool)) / K.Länge()) / 2
        ' With a start point S (Start_Bridge) the tabs follow it in order from S on; a tab S lies
        ' on is left out.
        Dim Mit_Start As Boolean = Start_Bridge()
        Dim S As Double = If(Mit_Start, K.P_Pos_Proz(Bridges.First(), True, 0), 0)
        For I As Integer = PickInt(Mit_Start, 1, 0) To Bridges.Count - 1
            Dim AV As Double = K.P_Pos_Proz(Bridges.Points(I), True, 0)
            If Not Mit_Start OrElse Min(Math.Abs(AV - S), 1 - Math.Abs(AV - S)) > HI Then AL.Add(AV)
        Next
        If AL.Count > 0 Then
            ' Positions below S sort as one lap further: with S 0.8 and tabs at 0.2 and 0.9, the
            ' order is 0.9, then 0.2.
            AL = AL.OrderBy(Function(AV) If(AV < S, AV + 1, AV)).ToList
            If Kind = ContourKind.Engraving Then ERG.Add(0)
            For Each AV As Double In AL
                ' Each tab adds its start and end, wrapped into 0 through 1. With tabs at 0.3 and
                ' 0.7 and no start, this gives 0.275, 0.325, 0.675, 0.725, and the insert below
                ' puts 0.725 in front. The spans are then 0.725 to 0.275 cut, then tab, cut, tab.
                If AV - HI < 0 Then ERG.Add(1 + AV - HI) Else ERG.Add(AV - HI)
                If AV + HI > 1 Then ERG.Add(AV + HI - 1) Else ERG.Add(AV + HI)
            Next

            ' Engravings run from 0 to 1 with the tab spans between; closed kinds begin at the
            ' last tab's end and wrap around.
            If Kind = ContourKind.Engraving Then ERG.Add(1) Else ERG.Insert(0, ERG(ERG.Count - 1))
            ' The cut runs from the start to the first tab and from the last tab back to the start.
            If Mit_Start AndAlso Not AB_Inv Then ERG(0) = S : ERG.Add(S)
        Else
            ' Without tabs, an engraving runs from 0 to 1, a closed contour with only a start
            ' point runs once round from S, and anything else runs once round from Start_Pos.
            If Kind = ContourKind.Engraving Then
                ERG.AddRange({0.0, 1.0})
            ElseIf Bridges.Count > 0 Then
                ERG.AddRange({S, S})
            Else
                ERG.AddRange({Start_Pos, Start_Pos})
            End If
        End If
        ' AB_Inv drops the first value and repeats the new first value at the end. This shifts
        ' parity by one, so the tab spans land on even indices and become the cut spans; for the
        ' positions above, the list becomes 0.275, 0.325, 0.675, 0.725, 0.275.
        If AB_Inv AndAlso Bridges.Count > 0 Then
            ERG.RemoveAt(0)
            ERG.Add(ERG.First())
        End If
        Return ERG
    End Function
    ''' <summary>
    ''' The arc-fitting tolerance is 1 percent of T_D(RoughTool), capped at 0.01; a T_D of 0.5 gives
    ''' 0.005.
    ''' </summary>
    Public Function Simplify_Bogentoleranz() As Double
        Return Min(T_D(RoughTool) * 0.01, 0.01)
    End Function
    ''' <summary>
    ''' Cuts K at each pair of consecutive Anbindungsliste values and fits arcs to each piece; an
    ''' empty K gives no segments.
    ''' </summary>
    Public Function Create_Segments(K As Contour) As List(Of c_Bogenkontur)
        Dim LX As New List(Of c_Bogenkontur)
        If K.Count < 1 Then Return LX

        Dim AL As List(Of Double) = Anbindungsliste(K)
        For I As Integer = 0 To AL.Count - 2
            LX.Add(K.Segment_Von_Bis(AL(I), AL(I + 1)).Simplify_2_Bogen(Simplify_Bogentoleranz()))
        Next

        ' For closed kinds, the list is rotated so that, among the cut segments at even indices,
        ' the one starting nearest the first bridge comes first; stepping by 2 keeps the cut and
        ' tab parity.
        If Bridges.Count > 0 AndAlso Kind <> ContourKind.Engraving Then
            Dim MD As Double = Double.MaxValue
            Dim IDX As Integer = 0
            For I As Integer = 0 To LX.Count - 1 Step 2
                SetIfLowerInt(_Punkt.Distance2D(LX(I).First(), Bridges.First()), MD, IDX, I)
            Next
            If IDX <> 0 Then
                Dim SL As New List(Of c_Bogenkontur)
                For I As Integer = IDX To LX.Count - 1
                    SL.Add(LX(I))
                Next
                For I As Integer = 0 To IDX - 1
                    SL.Add(LX(I))
                Next
                Return SL
            End If
        End If
        Return LX
    End Function
    ''' <summary>
    ''' Handles a bridge edit on an item that is not a pocket. Clear empties the bridges first. For
    ''' engravings, Startpunkt toggles Has_Startpunkt. If P is nearer the path end, Outline is
    ''' reversed, Gravuroffsetrichtung is negated, and the item is fully recalculated. Other kinds
    ''' take Has_Startpunkt as given and rebuild the bridges from P when Add is set.
    ''' </summary>
    Public Sub Modify_Anbindung(Clear As Boolean, Anfahrpunkt As Boolean, Startpunkt As Boolean, Add As Boolean, P As _Punkt.Point4D)
        If Räumen Then Exit Sub
        If Clear Then Bridges.Clear()
        ' P replaces the start point set before, the first bridge; the tabs after it stay.
        Dim Tabs As Contour = Bridges
        If Start_Bridge() Then Tabs.Delete(0, 1)
        Has_Anfahrpunkt = Anfahrpunkt
        If Kind = ContourKind.Engraving AndAlso Startpunkt Then
            Has_Startpunkt = Not Has_Startpunkt
            ' Squared distances are enough to choose the nearer end.
            If _Punkt.SquaredDistance2D(P, OffsetOutline.First()) > _Punkt.SquaredDistance2D(P, OffsetOutline.Last()) Then
                Outline.Umdrehen_Me()
                Gravuroffsetrichtung = CType(Gravuroffsetrichtung * -1, LeftRight)
                Has_Startpunkt = True
            End If
            Neuberechnen(True, True, False, False)
        Else
            Has_Startpunkt = Startpunkt
            If Add Then
                Bridges = New Contour
                Add_Anbindung(P)
                ' The remaining tabs are appended only after Add_Anbindung has placed P, and the
                ' segments are then rebuilt from the full list.
                Bridges.Add(Tabs)
                Neuberechnen(False, True, False, False)
            End If
        End If
    End Sub
    Private Sub Add_Freifräsungen(K As Contour, R As Double)
        ' Direct engravings drop all Freifräsungen.
        If Kind = ContourKind.Engraving AndAlso Gravuroffsetrichtung = LeftRight.Direct Then Freifräsungen.Clear()
        For Each Freifräsung As Integer In Freifräsungen
            Dim P As _Punkt.Point4D = Outline.Points(Freifräsung)
            Dim IDX As Integer = K.Nearest_P_IDX(P)
            Dim Pn As _Punkt.Point4D = K.Points(IDX)
            ' Each Freifräsung inserts a spike into K, from the offset point nearest the outline
            ' corner toward the corner and back, stopping R short of the corner. With the corner 5
            ' from Pn and R 3, the tip lies 0.4 of the way, that is 2 from Pn.
            K.Insert(IDX + 1, _Linie.Interp_3D(New _Linie.Segment2(Pn, P), 1 - (R / _Punkt.Distance2D(P, Pn))))
            K.Insert(IDX + 2, Pn)
        Next
    End Sub
    ''' <summary>
    ''' A click close enough to an outline point toggles that point's index in Freifräsungen, then
    ''' recomputes.
    ''' </summary>
    Public Sub Add_Freifräsung(P As _Punkt.Point4D)
        If Freifräsbar() AndAlso Umrechnungen.Click_OK(_Punkt.Distance2D(Outline.Nearest_P(P), P)) Then
            Dim IDX As Integer = Outline.Nearest_P_IDX(P)
            If Freifräsungen.Remove(IDX) = False Then Freifräsungen.Add(IDX)
            Neuberechnen(True, True, True, False)
        End If
    End Sub
    ''' <summary>
    ''' Returns the start point of the machining: the lead-in point when one is set, otherwise a
    ''' point chosen by kind.
    ''' </summary>
    Public Function Startpunkt() As _Punkt.Point4D

        If Has_Anfahrpunkt Then
            Return Anfahrpunkt.First()
        Else
            Select Case Kind
                Case ContourKind.Drill, ContourKind.Circular_Pocket, ContourKind.Thread
                    Return Outline.First()
                Case ContourKind.Carve
                    Return OffsetOutline.First()
                Case ContourKind.Part, ContourKind.Hole, ContourKind.Engraving
                    ' For contours this is the start of the first roughing segment, so it follows
                    ' the segment order Create_Segments set.
                    Return RoughSegments(0).First()
                Case ContourKind.Dowel
                    Return Dowel.Preview.First()
                Case ContourKind.Gehrung
                    Return Outline.First()
                Case Else

            End Select
        End If
    End Function
    Public Function Tiefe_End() As Double
        Return Tiefe_Start + Tiefe_Ist
    End Function
    ''' <summary>
    ''' Returns the tab top Z. If BridgeHeight is unset, this is Tiefe_Start. A non-negative
    ''' BridgeHeight is measured back from Tiefe_End and kept no shallower than Tiefe_Start: with
    ''' Tiefe_Start 0 and Tiefe_End 12, a height of 3 gives 9 and a height of 20 gives 0. A negative
    ''' value is used as an absolute Z.
    ''' </summary>
    Private Function Z_Anbindung() As Double
        If BridgeHeight = Double.MinValue Then Return Tiefe_Start
        If BridgeHeight >= 0 Then Return Max(Tiefe_End() - BridgeHeight, Tiefe_Start)
        Return BridgeHeight
    End Function

    Public Function Finishing_Required() As Boolean
        Return FinishTool <> ""
    End Function
    ''' <summary>
    ''' Compares both tool names after Tool_Wrapper.T_No_Klammer_Name, so names that differ only in
    ''' what it strips count as the same tool.
    ''' </summary>
    Public Function Finishing_Same_Tool() As Boolean
        Return Tool_Wrapper.T_No_Klammer_Name(FinishTool) = Tool_Wrapper.T_No_Klammer_Name(RoughTool)
    End Function
    Public Function Finishing_Extra_Tool() As Boolean
        Return FinishTool <> "" AndAlso Finishing_Same_Tool() = False
    End Function
    ''' <summary>
    ''' A drill whose name passes Strings.Begins_With for Pause is a program pause, not a cut.
    ''' </summary>
    Public Function Is_Pause() As Boolean
        Return Kind = ContourKind.Drill AndAlso Strings.Begins_With(Name, "Pause")
    End Function
End Class
End Namespace
