' Turns an edited text object into machining items: the text being edited is finished, its old
' items are removed, and new items are built from each glyph's contours according to the text's
' style (inside or outside cut, pocket, carve, engraving or DXF layer). The items made by one
' conversion are the index range from the item count taken before adding up to the end of
' OBJ.Items. All of them then share the text's depth, the TMP flag, one new group and one
' machining id. Text_Beenden must run while the global TXT still holds the text, and it clears TXT
' afterwards.
Namespace Calleza
Module Beschriftungsfunktionen

    Public Sub Text_Beenden(ByVal AM_Sel As Boolean, Optional ByVal Explode As Boolean = False)
        If TXT Is Nothing Then Exit Sub
        ' A text with fewer than two entries is replaced by the saved text, so ending an edit that
        ' emptied the text restores it instead of letting Text_Convert drop it.
        If TXT.Text.Count < 2 AndAlso Old_Txt.Old_Text IsNot Nothing Then TXT.Text = Old_Txt.Old_Text

        ' Previous_TXT keeps the finished text, except in tutorial mode.
        Previous_TXT = TXT : If ControlFactory.Tutorial_Mode Then Previous_TXT = Nothing
        Text_Convert(TXT, False, Explode)
        TXT = Nothing

        If AM_Sel Then AM_Start(MachiningMode.Selektieren)
    End Sub

    ''' <summary>
    ''' TMP marks the new items as temporary and skips the steps with effects beyond the items:
    ''' frame building, carve-outside items, layer output and the outside pocket frame. Explode
    ''' leaves the items without a Text_ID and keeps the text out of Texte, so the items no longer
    ''' belong to a text.
    ''' </summary>
    Public Sub Text_Convert(ByVal TXT As c_Text, ByVal TMP As Boolean, Optional ByVal Explode As Boolean = False)

        ' Taken before TMP_Del and Del_Txt, so the id is one above the largest id present before
        ' the old items go.
        Dim Machining_ID As Integer = OBJ.Max_Machining_ID + 1

        OBJ.TMP_Del()

        TLS.Tool = Alt(OBJ.TXT_Tool(TXT.Id), TLS.Tool)

        ' Old items of this text are deleted before the emptiness check, so an empty text ends
        ' with no items at all.
        OBJ.Del_Txt(TXT.Id)

        If TXT Is Nothing OrElse TXT.Text Is Nothing OrElse TXT.Text.Count <= 1 Then Exit Sub 'Leerer Text, return


        ' Removed here and added again at the end unless Explode, so Texte does not hold it twice.
        Texte.Remove(TXT)

        ' Braille is checked second, so a text with both kinds of glyph ends as Pocket_Outside.
        If TXT.Text.Any(Function(x) x.IS_Einlinienschrift) Then TXT.Style = SearchSide.Engraving ' schon generierte Einlinienfonts umwandeln!
        If TXT.Text.Any(Function(x) x.Is_Braille) Then TXT.Style = SearchSide.Pocket_Outside

        Set_Cursor(True)

        Dim CO0 As Integer = OBJ.Items.Count 'Beginn der folgenden Datensätze
        Dim F As Contour = TXT.Frame

        ' Outside pockets and carves need a surrounding boundary. Without a user frame, one is
        ' made from the text area, widened by T_D(TLS.Tool) * 3, for example 6 when T_D gives 2.
        If Not TMP AndAlso F.Count = 0 AndAlso Enum_Extensions.Contains(TXT.Style, SearchSide.Pocket_Outside, SearchSide.Carve_Outside) Then
            F = TXT.Bereich.To_Kontur(T_D(TLS.Tool) * 3)
        End If

        Dim Items As List(Of MachiningItem) = OBJ.Items
        ' The frame and every glyph contour, with holes reversed, form one set NK. Each member is
        ' carved reversed against the whole set, then locked, with its outline and paint data
        ' fixed.
        If Not TMP AndAlso TXT.Style = SearchSide.Carve_Outside Then
            Dim NK As New List(Of Contour)
            NK.Add(F)
            For Each NS In TXT.Text
                For Each KK In NS.Contours
                    If KK.Type = ContourKind.Hole Then NK.Add(KK.Umdrehen) Else NK.Add(KK)
                Next
            Next
            For Each KK In NK : OBJ.Items.Add(New MachiningItem(ContourKind.Carve, New c_Carve().Carve(KK.Umdrehen, Double.MaxValue, 1 / 2, NK, False, Nothing), False, 0, False, False, "", Double.MinValue, "")) : OBJ.Items.Last.Carve_Locked = True : OBJ.Items.Last.OffsetOutline = OBJ.Items.Last.Outline.Copy(False, False) : OBJ.Items.Last.Carve_Paint = OBJ.Items.Last.OffsetOutline.Carve_Paint_Convert(-1) : Next
        End If

        Dim Layer_ID As Integer
        ' Each conversion to a layer gets a new layer whose name carries a running counter. For
        ' other styles Layer_ID stays 0.
        If Not TMP AndAlso TXT.Style = SearchSide.Layer Then Layer_ID = DXF.Add_Layer("Text layer " & IntHelpers.Post_Inc(Textlayer_Count, 1, Integer.MaxValue), Nothing, 0)

        For Each NS As _Char In TXT.Text
            ' Carve_Inside copies each glyph's prepared carves and their paint lists instead of
            ' using its contours.
            If TXT.Style = SearchSide.Carve_Inside Then
                For x = 0 To NS.Carves.Count - 1
                    OBJ.Items.Add(New MachiningItem(ContourKind.Carve, NS.Carves(x).Copy(False, False), False, 0, False, False, "", Double.MinValue, ""))
                    OBJ.Items.Last.Carve_Locked = True
                    OBJ.Items.Last.OffsetOutline = OBJ.Items.Last.Outline.Copy(False, False)
                    OBJ.Items.Last.Carve_Paint = Lists.Copy(NS.Carve_Paint(x))
                Next
            Else
                ' Engraving and drill contours are left for the second pass below.
                For Each KK In NS.Contours.Where(Function(x) Enum_Extensions.DoesNotContain(x.Type, ContourKind.Engraving, ContourKind.Drill))
                    Select Case TXT.Style
                        ' Inside cuts keep the contour's kind and use the contour up to index
                        ' Count - 2, as the outside cases do.
                        Case SearchSide.Inside, SearchSide.Pocket_Inside : Items.Add(New MachiningItem(KK.Type, KK.SubRange(0, KK.Count - 2), False, 0, False, False, "", Double.MinValue, ""))
                        Case SearchSide.Engraving : Items.Add(New MachiningItem(ContourKind.Engraving, KK, False, 0, False, False, "", Double.MinValue, ""))
                        ' Outside cuts swap roles: a glyph hole becomes a Part and every other
                        ' contour a Hole, which flips the cut side compared with Inside.
                        Case SearchSide.Outside : Items.Add(New MachiningItem(PickEnum(KK.Type = ContourKind.Hole, ContourKind.Part, ContourKind.Hole), KK.SubRange(0, KK.Count - 2), False, 0, False, False, "", Double.MinValue, ""))
                        Case SearchSide.Pocket_Outside
                            If Not TMP Then
                                Items.Add(New MachiningItem(PickEnum(KK.Type = ContourKind.Hole, ContourKind.Part, ContourKind.Hole), KK.SubRange(0, KK.Count - 2), False, 0, False, False, "", Double.MinValue, ""))


                                ' Items from the glyphs' Part contours, now of kind Hole, are
                                ' pocketed linearly along X.
                                If KK.Type = ContourKind.Part Then
                                    Items.Last.Räumen = True
                                    Items.Last.Räumstrategie = PocketKind.Linear_X
                                End If


                            End If
                        Case SearchSide.Layer
                            If Not TMP Then
                                ' Each segment between consecutive points goes to the layer.
                                ' Obj_Nr rises once per contour, so each contour is its own DXF
                                ' object.
                                For d = 0 To KK.Count - 2
                                    DXF.Add_Line(New _Linie.Segment2(KK.Points(d), KK.Points(d + 1)), Layer_ID, True, -1)
                                Next
                                DXF.Obj_Nr += 1
                            End If
                    End Select
                Next
            End If
        Next
        Items = Nothing

        ' Engraving and drill contours are added after all cut items, for every style. Braille
        ' ones become Part items named Braille Dome.
        For Each NS In TXT.Text
            For Each KK In NS.Contours.Where(Function(x) Enum_Extensions.Contains(x.Type, ContourKind.Engraving, ContourKind.Drill))
                OBJ.Items.Add(New MachiningItem(PickEnum(NS.Is_Braille, ContourKind.Part, KK.Type), KK, True, 0, False, False, PickString(NS.Is_Braille = True, "Braille Dome", ""), Double.MinValue, ""))
            Next
        Next

        Select Case TXT.Style
            Case SearchSide.Pocket_Inside
                ' The For bound is read once, so the hole copies appended here are not visited
                ' again. Del_SEL then works on the selected original holes, while the pocketing
                ' copies stay.
                For i = CO0 To OBJ.Items.Count - 1
                    With OBJ.Items(i)
                        .Selected = (.Kind = ContourKind.Hole)
                        .Räumstrategie = PocketKind.Linear_X
                        If .Kind = ContourKind.Hole Then .Räumen = True : OBJ.Items.Add(.Copy(False, False))
                    End With
                Next
                OBJ.Del_SEL()

                ' Each Part item is registered as an island of every new item that encloses its
                ' outline. If several items enclose it, all of them list it in Inseln, but
                ' Is_Insel_Of keeps the last index found.
                For i = CO0 To OBJ.Items.Count - 1
                    With OBJ.Items(i)
                        If .Kind = ContourKind.Part Then
                            For x = CO0 To OBJ.Items.Count - 1
                                With OBJ.Items(x)
                                    If i <> x AndAlso .Umschließt(OBJ.Items(i).Outline) Then
                                        OBJ.Items(i).Is_Insel_Of = x
                                        .Inseln.Add(i)
                                    End If
                                End With
                            Next
                        End If
                    End With
                Next
            Case SearchSide.Pocket_Outside
                If Not TMP Then
                    ' The frame becomes a pocketed Hole item. Every Part item created above is
                    ' made an island of it, and the bound Count - 2 leaves out the frame itself.
                    OBJ.Items.Add(New MachiningItem(ContourKind.Hole, F.SubRange(0, F.Count - 2), False, 0, False, False, "", Double.MinValue, ""))
                    For i = CO0 To OBJ.Items.Count - 2
                        If OBJ.Items(i).Kind = ContourKind.Part Then OBJ.Make_Island(OBJ.Items.Count - 1, i)
                    Next
                    OBJ.Items.Last.Räumen = True
                End If
            Case SearchSide.Layer
                If Not TMP Then DXF.Tidy_Up(False, True)
        End Select

        Dim GRP_ID As Integer = GRP_Next()
        ' A text whose first character is < produces items flagged No_Machining.
        Dim No_Machining As Boolean = (TXT.Text.First.Character = "<")

        For i = CO0 To OBJ.Items.Count - 1
            With OBJ.Items(i)
                .Tiefe_Soll = TXT.Tiefe
                .TMP = TMP
                .Groups.Add(GRP_ID)
                ' Carve items were already built and locked above, so only the other styles are
                ' recalculated here.
                If Enum_Extensions.DoesNotContain(TXT.Style, SearchSide.Carve_Inside, SearchSide.Carve_Outside) Then .Neuberechnen(True, True, True, True) 'Bei Inside/Outsite noch nicht berechnen
                If Not Explode Then .Text_ID = TXT.Id
                .Machining_ID = Machining_ID
                .No_Machining = No_Machining
            End With
        Next

        If Not Explode Then Texte.Add(TXT)
        Set_Cursor(False)
    End Sub

End Module
End Namespace
