' Duplicates a MachiningItem. Copy transfers the settings field by field and calls Copy on the
' contours, arc lists, bridges and the optional clearing and dowel data. Text_ID_Translate gives a
' non-temporary duplicate a text record of its own. The map Item_Copy.Text_ID_OLD_NEW is shared
' across calls, so every item copied while the map holds an entry for an old text ID gets the same
' new ID. Items that shared one text before the copy therefore share one new text after it.
Namespace Calleza
Partial Public Class MachiningItem
    ''' <summary>
    ''' Returns the new ID for Old and creates it on first use. The c_Text whose Id is Old is copied
    ''' under a fresh GUID, appended to Globale_Variablen.Texte and recorded in the map. When no
    ''' text has that ID, the result is an empty string and nothing is recorded, so each later call
    ''' for that ID searches again.
    ''' </summary>
    Private Function Text_ID_Translate(Old As String) As String
        If Item_Copy.Text_ID_OLD_NEW.ContainsKey(Old) = False Then 'Zielitem hat noch keine neue Text_ID
            Dim Text As c_Text = Globale_Variablen.Texte.Find(Function(x) x.Id = Old)
            If Text Is Nothing Then Return ""

            Dim NewID As String = Make_GUID()
            Globale_Variablen.Texte.Add(Text.Copy(NewID))

            Item_Copy.Text_ID_OLD_NEW.Add(Old, NewID)
        End If
        Return Item_Copy.Text_ID_OLD_NEW(Old)
    End Function
    Public Function Copy(SEL As Boolean, TMP As Boolean) As MachiningItem
        Copy = New MachiningItem
        With Copy
            ' ItemIndex gets the source's position in Globale_Variablen.OBJ.Items, the same value
            ' Serialize writes for an item; it is -1 when the source is not in that list.
            .ItemIndex = Globale_Variablen.OBJ.Items.IndexOf(Me)
            .Kind = Kind
            .Name = Name
            .Selected = SEL
            .TMP = TMP
            .No_Machining = No_Machining
            .Locked = Locked

            .RoughTool = RoughTool
            .FinishTool = FinishTool
            .ChamferTool = ChamferTool
            .ReserveTool = ReserveTool
            .Tiefe_Soll = Tiefe_Soll
            .Tiefe_Start = Tiefe_Start
            .Order_Soll = Order_Soll
            .Schlichtzugabe_Soll = Schlichtzugabe_Soll
            .Fase = Fase
            .Fase_Z = Fase_Z
            .Gravuroffsetrichtung = Gravuroffsetrichtung
            .Has_Startpunkt = Has_Startpunkt
            .Has_Anfahrpunkt = Has_Anfahrpunkt
            .Anfahrpunkt = Anfahrpunkt.Copy(False, False)
            .Durchmesser = Durchmesser
            .Carve_Breite = Carve_Breite
            .Carve_Locked = Carve_Locked

            .Code_Start = Code_Start
            .Code_Ende = Code_Ende

            ' A temporary copy keeps the empty default Text_ID, so it never adds entries to
            ' Globale_Variablen.Texte or to the shared map.
            If Not TMP Then
                .Text_ID = Text_ID_Translate(Text_ID)
            End If

            ' Integer and Double lists are appended into the new item's own lists, so later edits
            ' of one list leave the other unchanged; the copied Inseln and Is_Insel_Of still hold
            ' the source's OBJ.Items indices.
            .Freifräsungen.AddRange(Freifräsungen)
            .Start_Pos = Start_Pos

            .Bridges = Bridges.Copy(False, False)
            .BridgeLength = BridgeLength
            .BridgeHeight = BridgeHeight
            .AB_Inv = AB_Inv

            .P_Ref = P_Ref

            .Outline = Outline.Copy(False, False)
            .OffsetOutline = OffsetOutline.Copy(False, False)
            .FinishOutline = FinishOutline.Copy(False, False)
            .ChamferOutline = ChamferOutline.Copy(False, False)

            .RoughSegments = Kopieren.Copy_Bogenkonturliste(RoughSegments)
            .FinishSegments = Kopieren.Copy_Bogenkonturliste(FinishSegments)
            .ChamferSegments = Kopieren.Copy_Bogenkonturliste(ChamferSegments)

            .Räumen = Räumen
            .Räumstrategie = Räumstrategie
            .Is_Insel_Of = Is_Insel_Of
            .Inseln.AddRange(Inseln)

            .Innengewinde = Innengewinde
            .Rechtsgewinde = Rechtsgewinde

            .Machining_ID = Machining_ID
            .FlyLow = FlyLow

            If MultiToolClearing IsNot Nothing Then .MultiToolClearing = MultiToolClearing.Copy()

            .HalfpipeAxis = HalfpipeAxis.Copy(False, False)
            .HP_Hex_ST.AddRange(HP_Hex_ST)
            .HP_Hex_ED.AddRange(HP_Hex_ED)
            .HP_Hex_R.AddRange(HP_Hex_R)

            If Dowel IsNot Nothing Then
                ' The dowel copy receives the new item, not Me, as its argument.
                .Dowel = Dowel.Copy(Copy)
            End If

        End With
    End Function
End Class
End Namespace
