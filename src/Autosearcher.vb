' Two ways of turning the active DXF lines into machining objects in OBJ. Both trace a contour
' from each active line not yet marked Used and then read the result from Vorschau.
' Autosearch_Layermode takes the object type, the value D and the tool from the line's layer name.
' Autosearch classifies contours by shape and by the flags it is given. Circles go by diameter
' range, and other closed contours are collected and then typed by how deeply they are nested.
' Both set Updating and the wait cursor at the start and finish by clearing the highlight,
' deselecting, clearing the progress message and returning to selection mode.
Namespace Calleza
Public Module Autosearcher

    Public Sub Autosearch_Layermode()

        ' Layer prefixes that mark CAM objects; a layer without any of them is read as plain
        ' fields instead.
        Dim CamObjectLayers() As String = {"V_BohrLS_", "V_BohrLSL_", "V_Fraes_", "F_Tasche_", "V_Saeg0D_"}

        Updating = True
        ESC = False
        Set_Cursor(True)
        ' Clears the Used flags tested in the loop below, so the search starts again over every
        ' active line.
        DXF.Unuse_All()
        Dim Message As New List(Of String)
        For n As Integer = 0 To DXF.C_Lines - 1
            If Not DXF.Lines(n).Used AndAlso DXF.Lines(n).Aktiv Then
                ' The steps below work on the contour traced into Vorschau from this line.
                Automatik.Automatik(DXF, DXF.Lines(n).P, True, n)
                Dim Ln As String = DXF.Layers(DXF.Lines(n).Layer).Name
                Dim T As String = ""
                Dim D As Double = Double.MinValue
                Dim W As String = ""

                If Ln.Enthält(CamObjectLayers) Then
                    If Ln.Enthält({"V_BohrLS_", "V_BohrLSL_"}) Then T = "BOHRUNG"
                    If Ln.Enthält({"V_Fraes_", "V_Saeg0D_"}) Then
                        Ln = Ln.Remove("V_Fraes_")
                        ' L is tested before R and N, so a remainder holding several of these
                        ' letters becomes AUSSCHNITT.
                        If Ln.Enthält("L") Then
                            T = "AUSSCHNITT"
                        ElseIf Ln.Enthält("R") Then
                            T = "TEIL"
                        ElseIf Ln.Enthält("N") Then
                            T = "GRAVUR"
                        Else ' Darf eigentlich nicht passieren, laut Definitionsstandards...
                            T = "GRAVUR"
                        End If
                    End If
                    If Ln.Enthält("F_Tasche_") Then
                        T = "TASCHE"
                        ' A pocket layer becomes KREISTASCHE when Vorschau passes the full-circle
                        ' test with the tolerances 0.02 and 0.1.
                        If Vorschau.Is_Vollkreis(0.02, 0.1).DEF Then T = "KREISTASCHE"
                    End If
                    Ln = Ln.Remove(CamObjectLayers)
                    ' The text before the first T, with underscores turned into commas, becomes D.
                    ' For example, "V_BohrLS_3_5T12" leaves "3_5T12", and "3,5" is converted.
                    D = Ln.Bis_First("T"c).Replace("_", ",").S2D
                    ' The tool text is taken at the first T after the letters R, L and N have been
                    ' removed, so in the example above it refers to 12.
                    W = Ln.Remove({"R", "L", "N"}).Ab_First("T"c, True)
                Else
                    ' Layers without a CAM prefix are read as fields: 0 is the type, 1 is the
                    ' number D and 2 is the tool.
                    T = Ln.S(0)
                    D = Ln.D(1)
                    W = Ln.S(2)
                End If
                If W <> "" AndAlso Not TLS.Tool_Exists(W) Then
                    ' An unknown tool text is tried as a tool number. If that fails too, a message
                    ' is queued and the currently selected tool is used.
                    If TLS.Tool_Exists(TLS.Number_2_Name(CInt(W.S2D))) Then
                        W = TLS.Number_2_Name(CInt(W.S2D))
                    Else
                        Message.AIU("[-][br]Werkzeug """ & W.Alt(TLS.Tool) & """ ist nicht in der Werktzeugliste vorhanden![]")
                        W = TLS.Tool
                    End If
                End If
                Dim Vollkreis As _P = Vorschau.Is_Vollkreis
                Dim Neues_Objekt As _I = Nothing
                Select Case T.ToUpperInvariant
                    Case "TEIL", "PART", "AUSSCHNITT", "HOLE", "TASCHE", "POCKET"
                        ' Parts, holes and pockets are only created from contours closed within
                        ' 0.01. TEIL and PART map to Part, and every other name maps to Hole.
                        If Vorschau.Is_Closed(0.01) Then
                            Neues_Objekt = OBJ.Neu(Vorschau, Translate(T, {"TEIL", "PART", "AUSSCHNITT", "HOLE", "TASCHE", "POCKET"}, {_KT.Part, _KT.Part, _KT.Hole, _KT.Hole, _KT.Hole, _KT.Hole}, _KT.Hole), 0, False, False, D, W)
                        End If
                        If T.OO({"TASCHE", "POCKET"}) AndAlso Neues_Objekt IsNot Nothing Then Neues_Objekt.Change_Räumstatus(True)
                    Case "GRAVUR", "ENGRAVING"
                        OBJ.Neu(Vorschau, _KT.Engraving, , , , D, W)
                    Case "KREISTASCHE", "HELICALDRILL"
                        ' A circular pocket is built from the fitted circle, and its diameter is
                        ' twice the radius.
                        OBJ.Neu(New _K(Vollkreis), _KT.Circular_Pocket, Vollkreis.R * 2, , , D, W)
                    Case "BOHRUNG", "DRILL"
                        Dim Du As Double = Vollkreis.R * 2
                        ' A drill is only created when the fitted circle gives a defined diameter.
                        If Du.DEF Then
                            Dim D2 As String = "Bohrung ⌀" & Du.D2S(Length_Calleza)
                            Dim LT As _KT = _KT.Drill
                            If W = "" Then
                                Dim MD As Double = Double.MaxValue
                                ' Without a tool, each drill within 0.1 of Du is passed to SITL
                                ' with its difference and the running minimum MD, so W can take
                                ' the closest match.
                                For Each T2 In TLS.Items
                                    Strings.SITL(W, T2.Typ = _TT.Bohrer AndAlso (Abs_Diff(T2.Name.T_D, Du) < 0.1), Abs_Diff(T2.Name.T_D, Du), MD, T2.Name)
                                Next
                            End If
                            If W = "" Then Message.AIU("[-][b]" & D2 & ": kein exakt passender Bohrer in Werkzeugliste gefunden...[]")
                            If W = "" AndAlso TLS.Tool.T_D > Du + 0.1 Then Message.AIU("[-][br]" & D2 & ": wird mit aktuell in Werkzeugliste ausgewähltem Werkzeug """ & TLS.Tool & """ zu groß![]")
                            If W <> "" AndAlso W.T_D > Du + 0.1 Then Message.AIU("[-][br]" & D2 & ": wird mit angegebenem Werkzeug """ & W & """ zu groß![]")

                            ' If the tool that will be used is more than 0.2 smaller than the
                            ' hole, the hole is milled as a circular pocket instead. For example,
                            ' Du 8 with a 6 tool gives 6 < 7.8, so the hole becomes a pocket.
                            If W.Alt(TLS.Tool).T_D < Du - 0.2 Then
                                LT = _KT.Circular_Pocket
                                Message.AIU("[-][bb]" & D2 & ": Herstellung als Kreistasche mit Werkzeug """ & W.Alt(TLS.Tool) & """...[]")
                            End If
                            OBJ.Neu(New _K(Vollkreis), LT, Du, , , D, W)
                        End If
                End Select

            End If

        Next
        Highlight_Kontur = New _K
        OBJ.Deselect_All()
        Call CAM_MSG_CLR("OBJ_Autosearch", RS.None)
        Call AM_Start(_AM.Selektieren)
        Set_Cursor(False)
        Updating = False
        ' Messages are gathered during the loop and shown once at the end.
        If Message.Count > 0 Then MSG(Message.To_Str, , True)
    End Sub

    Public Sub Autosearch(DR As Boolean, KT As Boolean, C1 As Boolean, C2 As Boolean, CE As Boolean, CV As Boolean, CVI As Boolean, CVA As Boolean, OE As Boolean, OV As Boolean, BA As Double, BB As Double, PA As Double, PB As Double, Frame As Boolean)

        ' Holding Shift switches to layer-driven recognition and ignores every flag.
        If KEY_SHIFT() Then
            Autosearch_Layermode()
            DP("LAYERMODE ON!!!!")
            Exit Sub
        End If

        Updating = True
        ESC = False
        Set_Cursor(True)
        DXF.Unuse_All()

        Dim Start As DateTime = Now
        Dim IC As Integer = OBJ.Items.Count
        Dim SC As Integer = 0
        Dim C As New List(Of _K)

        For n As Integer = 0 To DXF.C_Lines - 1
            If Not DXF.Lines(n).Used AndAlso DXF.Lines(n).Aktiv Then
                Automatik.Automatik(DXF, DXF.Lines(n).P, True, n)
                ' Closed contours (tolerance 0.1) are checked in order: drill range BA–BB, then
                ' pocket range PA–PB, then engraving. Only a contour that none of these take is
                ' kept in C for nesting.
                If Vorschau.Is_Closed(0.1) Then
                    Dim Vollkreis As _P = Vorschau.Is_Vollkreis
                    If DR AndAlso (Vollkreis.R * 2).I_Range(BA, BB) Then
                        OBJ.Neu(New _K(Vollkreis), _KT.Drill)
                    ElseIf KT AndAlso (Vollkreis.R * 2).I_Range(PA, PB) Then
                        OBJ.Neu(New _K(Vollkreis), _KT.Circular_Pocket, Vollkreis.R * 2)
                    ElseIf CE Then
                        OBJ.Neu(Vorschau, _KT.Engraving)
                    ElseIf C1 OrElse C2 OrElse CV OrElse CVI OrElse CVA Then
                        ' A copy is stored because Vorschau is refilled by the next trace.
                        C.Add(Vorschau.Copy)
                    End If
                Else
                    If OE Then OBJ.Neu(Vorschau, _KT.Engraving)
                    ' Open contours can be carved in both directions, so two Carve objects are
                    ' made.
                    If OV Then
                        OBJ.Neu(Vorschau, _KT.Carve)
                        OBJ.Neu(Vorschau.Umdrehen, _KT.Carve)
                    End If
                End If
            End If
            ' Progress and redraws happen at most about every half second. The first phase fills
            ' the lower half of the progress bar, and Suppress is lifted only while redrawing.
            If IC.ID(OBJ.Items.Count) AndAlso Start.Sekunden > 0.5 Then
                Call CAM_MSG("OBJ_Autosearch", , (n / (DXF.C_Lines - 1)) * 0.5)
                SCR.Suppress = False
                Neuzeichnen((SC.Post_Inc Mod 5 = 0).E(_PO.Normal, _PO.Overlay))
                SCR.Suppress = True
                Start = Now
                ' Escape jumps to the cleanup and skips the rest of the search and the lead-in
                ' placement.
                If ESC Then GoTo Fertig
            End If
        Next
        ' Contours are sorted by length before the nesting pass.
        C = C.OrderBy(Function(x) x.Länge).ToList
        Dim FR As Boolean = True
        For Each K As _K In C
            Dim CC As Integer = 0
            For Each R As _K In C
                ' CC is meant to count the other collected contours that contain K's first point.
                CC.IIT(K IsNot R AndAlso R.Is_Inside(K.First))
            Next
            ' With Frame set, a contour inside no other contour is taken as the frame and skipped.
            If CC > 0 OrElse Not Frame Then
                Highlight_Kontur = K.Copy
                If FR.W_T Then Call CAM_MSG("OBJ_Autosearch", , 0.5 + (C.IndexOf(K) / C.Count) * 0.5) : SCR.Suppress = False : Neuzeichnen(_PO.Normal) : SCR.Suppress = True
                ' The frame itself is not counted. Parity then gives the level: with C1, a contour
                ' directly inside the frame (2→1→1) becomes Hole and the next level down becomes
                ' Part, and C2 inverts this.
                If Frame Then CC -= 1
                CC = CC Mod 2
                If C1 OrElse C2 Then _
                    OBJ.Neu(K, If(C1 AndAlso CC = 1 OrElse C2 AndAlso CC = 0, _KT.Hole, _KT.Part))
                If CV OrElse CVI OrElse CVA Then
                    ' The parity, K's turning direction and CVA together decide whether K is
                    ' reversed in place before carving.
                    If CC.To_B Xor K.Is_Uhrzeigersinn Xor CVA Then K.Umdrehen_Me()
                    OBJ.Neu(K, _KT.Carve)
                    If CV Then OBJ.Neu(K.Umdrehen, _KT.Carve)
                End If
                If Start.Sekunden > 0.5 Then
                    Call CAM_MSG("OBJ_Autosearch", , 0.5 + (C.IndexOf(K) / C.Count) * 0.5)
                    SCR.Suppress = False
                    Neuzeichnen((SC.Post_Inc Mod 5 = 0).E(_PO.Normal, _PO.Overlay))
                    SCR.Suppress = True
                    Start = Now
                    If ESC Then GoTo Fertig
                End If
            End If
        Next
        ' Lead-ins are placed only for a laser tool with a positive lead-in, and on every Part and
        ' Hole in OBJ, including objects that existed before this search.
        If Tool_Wrapper.T_Laser(TLS.Tool) AndAlso Tool_Wrapper.T_Lead_In(TLS.Tool) > 0 Then
            For Each I As _I In OBJ.Items
                If I.Typ.OO({_KT.Part, _KT.Hole}) Then
                    I.AB.Clear()

                    Dim MiMa As New _MiMa(I.KO, True)
                    ' Each corner or middle point is tried in turn. The first lead-in whose line
                    ' to the approach point crosses no other contour is kept, and if none
                    ' qualifies the last one tried remains.
                    For Each EP As _P In MiMa.Eck_und_Mitten_Punkte
                        I.AB.Clear()
                        I.Add_Anbindung(EP, Tool_Wrapper.T_Lead_In(TLS.Tool))
                        Dim Lfa As New _L(I.AB.First, I.Anfahrpunkt.First)

                        Dim F As Boolean = True
                        For Each II As _I In OBJ.Items
                            ' Schnittpunkt reports no crossing with X = Double.MaxValue.
                            If II IsNot I AndAlso II.KO.Schnittpunkt(Lfa).X <> Double.MaxValue Then F = False
                        Next
                        If F Then Exit For
                    Next
                End If
            Next

        End If

Fertig:
        Highlight_Kontur = New _K
        OBJ.Deselect_All()
        Call CAM_MSG_CLR("OBJ_Autosearch", RS.None)
        Call AM_Start(_AM.Selektieren)
        Set_Cursor(False)
        Updating = False
    End Sub

End Module
End Namespace
