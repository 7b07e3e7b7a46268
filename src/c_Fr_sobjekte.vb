Namespace Calleza
''' <summary>
''' The machining items of the drawing (OBJ) and everything done with them as a whole: creating,
''' selecting, editing, transforming, ordering, programming and saving.
''' </summary>
''' <remarks>
''' Island links (Is_Insel_Of, Inseln) are indices into Items. Every change of the list order or
''' length goes through Neu_Ordnen, which carries the links over item by item.
''' </remarks>
Public Class c_Fräsobjekte

    Public Items As New List(Of MachiningItem)

    ''' <summary>
    ''' Undo steps of the transform modes; AM_Start discards them on entering any other mode.
    ''' </summary>
    Public Undo As New List(Of List(Of MachiningItem))

    ''' <summary>
    ''' Items from this index on were created since the last mode start (AM_Reset); Select_New
    ''' selects them.
    ''' </summary>
    Private Neu_Start As Integer = 0

#Region "Erzeugen"

    ''' <summary>
    ''' Creates an item the way MachiningItem.New does (computed and selected) and appends it.
    ''' </summary>
    Public Function Neu(K As Contour, Kind As ContourKind, Optional Dia As Double = 0, Optional Bitmapcarve As Boolean = False, Optional Räumen As Boolean = False, Optional Tiefe As Double = Double.MinValue, Optional Tool As String = "") As MachiningItem
        ' Parts and holes keep their outline without the closing point, as Text_Convert hands them
        ' over; the offset treats the points as a ring and closes the toolpath itself.
        If Enum_Extensions.Contains(Kind, ContourKind.Part, ContourKind.Hole) AndAlso K.Is_Closed(0.01) Then K = K.Copy(True, False)
        Neu = New MachiningItem(Kind, K, True, Dia, Bitmapcarve, Räumen, "", Tiefe, Tool)
        Items.Add(Neu)
    End Function

    ''' <summary>
    ''' Turns a finished contour (the automatic preview or the manual TK) into items. In text mode it
    ''' starts a new text at the contour or click point instead. Links is False for the right mouse
    ''' button, which keeps the current selection.
    ''' </summary>
    Public Sub Fertig(K As Contour, Kind As ContourKind, Links As Boolean)
        Dim KK As Contour = K.Copy(False, False)
        Vorschau = New Contour
        TK = New Contour
        Automatik.AM_Reset()

        If WorkMode = MachiningMode.Text Then
            If KK.Count > 0 Then TXT = New c_Text(KK)
            Exit Sub
        End If
        If KK.Count < 2 Then Exit Sub

        ' Everything but engravings and carves is a closed contour.
        If Enum_Extensions.DoesNotContain(Kind, ContourKind.Engraving, ContourKind.Carve) Then KK.Close()
        If Links Then Deselect_All()
        If Kind = ContourKind.Carve Then
            ' m_Carve.Carvemode tells the side: left of the contour, right of it (reversed), or both.
            If Carvemode <> LeftRight.Right Then Neu(KK, Kind)
            If Enum_Extensions.Contains(Carvemode, LeftRight.Right, LeftRight.Both) Then Neu(KK.Umdrehen, Kind)
        Else
            Neu(KK, Kind)
        End If
    End Sub

#End Region

#Region "Auswahl"

    Public Function Any_Selected() As Boolean
        Return Items.Any(Function(x) x.Selected)
    End Function
    Public Function Count_Selected() As Integer
        Return Items.Where(Function(x) x.Selected).Count
    End Function
    ''' <summary>
    ''' The first selected item, or Nothing.
    ''' </summary>
    Public Function SEL_Item() As MachiningItem
        Return Items.FirstOrDefault(Function(x) x.Selected)
    End Function
    Public Function SEL_Items() As List(Of MachiningItem)
        Return Items.Where(Function(x) x.Selected).ToList
    End Function
    ''' <summary>
    ''' Hidden (locked) items are never selected.
    ''' </summary>
    Public Sub Select_All()
        For Each I As MachiningItem In Items : I.Selected = Not I.Locked : Next
    End Sub
    Public Sub Select_Inv()
        For Each I As MachiningItem In Items : I.Selected = Not I.Selected AndAlso Not I.Locked : Next
    End Sub
    Public Sub Select_New()
        For N As Integer = 0 To Items.Count - 1
            Items(N).Selected = N >= Neu_Start AndAlso Not Items(N).Locked
        Next
    End Sub
    Public Sub Deselect_All()
        For Each I As MachiningItem In Items : I.Selected = False : Next
    End Sub
    ''' <summary>
    ''' Selects the item nearest to P within click distance, together with its group, pocket or
    ''' text (List_Preview_Connected). Without Shift the selection is replaced; with Shift the
    ''' clicked items are added, or removed when already selected.
    ''' </summary>
    Public Sub Select_Nearest(P As Point4D)
        Dim N As c_Anfahrinfo = Nearest_Item(P, True, True, False, False)
        Dim Treffer As Boolean = N.Item IsNot Nothing AndAlso Click_OK(N.Abstand)
        Dim B As Boolean = Not (KEY_SHIFT() AndAlso Treffer AndAlso N.Item.Selected)
        If Not KEY_SHIFT() Then Deselect_All()
        If Treffer Then
            For Each I As MachiningItem In N.Item.List_Preview_Connected()
                I.Selected = B
            Next
        End If
    End Sub
    ''' <summary>
    ''' Selects exactly the items that use tool T in any slot.
    ''' </summary>
    Public Sub Select_by_Tool(T As String)
        For Each I As MachiningItem In Items : I.Selected = I.Tool_Used(T) AndAlso Not I.Locked : Next
    End Sub
    ''' <summary>
    ''' The item nearest to P among unselected, selected, temporary and locked items as the flags
    ''' allow. Item stays Nothing and Abstand Double.MaxValue when none qualifies.
    ''' </summary>
    Public Function Nearest_Item(P As Point4D, Unselektierte As Boolean, Selektierte As Boolean, Temporäre As Boolean, Gesperrte As Boolean) As c_Anfahrinfo
        Nearest_Item = New c_Anfahrinfo
        For Each I As MachiningItem In Items
            If I.Locked AndAlso Not Gesperrte Then Continue For
            If Not ((I.TMP AndAlso Temporäre) OrElse (I.Selected AndAlso Selektierte) OrElse (Not I.Selected AndAlso Not I.TMP AndAlso Unselektierte)) Then Continue For
            ' The best distance so far prefilters the search.
            Dim A As Double = I.Abstand(P, Nearest_Item.Abstand)
            If A < Nearest_Item.Abstand Then
                Nearest_Item.Abstand = A
                Nearest_Item.Item = I
            End If
        Next
    End Function
    ''' <summary>
    ''' The group all items share as their outermost group, or -1.
    ''' </summary>
    Public Function Is_Same_Group(L As List(Of MachiningItem)) As Integer
        If L.Count = 0 OrElse L(0).Groups.Count = 0 Then Return -1
        Dim G As Integer = L(0).Groups.Last
        If L.All(Function(x) x.Groups.Count > 0 AndAlso x.Groups.Last = G) Then Return G
        Return -1
    End Function
    ''' <summary>
    ''' True when all items belong to one pocket with islands: its base item and its islands.
    ''' </summary>
    Public Function Is_Same_Pocket(L As List(Of MachiningItem)) As Boolean
        If L.Count = 0 Then Return False
        Dim B As Integer = Basisindex(L(0))
        If Not IntHelpers.I_Range(B, Items) OrElse Items(B).Inseln.Count = 0 Then Return False
        Return L.All(Function(x) Basisindex(x) = B)
    End Function
    Private Function Basisindex(I As MachiningItem) As Integer
        If I.Is_Insel_Of <> -1 Then Return I.Is_Insel_Of
        Return Items.IndexOf(I)
    End Function
    ''' <summary>
    ''' The pocket base of the first selected item: the item itself, or the pocket it is an island
    ''' of.
    ''' </summary>
    Public Function Inselbasisobjekt() As MachiningItem
        Dim I As MachiningItem = SEL_Item()
        If I IsNot Nothing AndAlso IntHelpers.I_Range(I.Is_Insel_Of, Items) Then Return Items(I.Is_Insel_Of)
        Return I
    End Function

#End Region

#Region "Bearbeiten"

    ''' <summary>
    ''' Rebuilds Items in the order of Neu. Island links follow their items; links to items no
    ''' longer in the list are dropped.
    ''' </summary>
    Private Sub Neu_Ordnen(Neu As List(Of MachiningItem))
        Dim Basis As New Dictionary(Of MachiningItem, MachiningItem)
        Dim Inseln As New Dictionary(Of MachiningItem, List(Of MachiningItem))
        For Each I As MachiningItem In Items
            Basis(I) = If(IntHelpers.I_Range(I.Is_Insel_Of, Items), Items(I.Is_Insel_Of), Nothing)
            Inseln(I) = (From X In I.Inseln Where IntHelpers.I_Range(X, Items) Select Items(X)).ToList
        Next
        ' Items stays the same list object, since callers keep references to it.
        Items.Clear()
        Items.AddRange(Neu)
        For Each I As MachiningItem In Items
            If Not Basis.ContainsKey(I) Then Continue For
            I.Is_Insel_Of = If(Basis(I) Is Nothing, -1, Items.IndexOf(Basis(I)))
            I.Inseln = (From X In Inseln(I) Where Items.Contains(X) Select Items.IndexOf(X)).ToList
        Next
        Neu_Start = mathematik.Min(Neu_Start, Items.Count)
    End Sub
    Public Sub Del_SEL()
        Neu_Ordnen(Items.Where(Function(x) Not x.Selected).ToList)
    End Sub
    ''' <summary>
    ''' Removes the temporary items (tile and stamp copies, text previews).
    ''' </summary>
    Public Sub TMP_Del()
        Neu_Ordnen(Items.Where(Function(x) Not x.TMP).ToList)
    End Sub
    ''' <summary>
    ''' Recalculates every item a transform left marked with Recalc_Required; islands first, then
    ''' the pockets that clear around them.
    ''' </summary>
    Public Sub Tidy_Up()
        For Each I As MachiningItem In Items.Where(Function(x) x.Recalc_Required AndAlso x.Is_Insel_Of <> -1).ToList
            I.Neuberechnen(True, True, True, True)
        Next
        For Each I As MachiningItem In Items.Where(Function(x) x.Recalc_Required).ToList
            I.Neuberechnen(True, True, True, True)
        Next
    End Sub
    Public Sub Reset()
        Items.Clear()
        Undo.Clear()
        Neu_Start = 0
    End Sub
    Public Sub Clear_Undo()
        Undo.Clear()
    End Sub
    ''' <summary>
    ''' Mode start: highlights are cleared, and items created from now on count as new.
    ''' </summary>
    Public Sub AM_Reset()
        For Each I As MachiningItem In Items : I.Highlight = False : Next
        Neu_Start = Items.Count
    End Sub
    Public Sub Untemp_All()
        For Each I As MachiningItem In Items : I.TMP = False : Next
    End Sub
    Public Sub Unlock_All()
        For Each I As MachiningItem In Items : I.Locked = False : Next
    End Sub
    Public Sub Hide_Lock_Selected()
        For Each I As MachiningItem In SEL_Items()
            I.Locked = True
            I.Selected = False
        Next
    End Sub
    ''' <summary>
    ''' Moves item N to the end of the list, so it is drawn and written last.
    ''' </summary>
    Public Sub Move_2_End(N As Integer)
        Dim L As List(Of MachiningItem) = Items.ToList
        Dim I As MachiningItem = L(N)
        L.RemoveAt(N)
        L.Add(I)
        Neu_Ordnen(L)
    End Sub
    ''' <summary>
    ''' Makes item Insel an island of the pocket item Basis (both indices into Items).
    ''' </summary>
    Public Sub Make_Island(Basis As Integer, Insel As Integer)
        Items(Insel).Is_Insel_Of = Basis
        Lists.AddIfUnique(Items(Basis).Inseln, Insel)
    End Sub
    ''' <summary>
    ''' Pocket button: switches clearing on for the selected parts and holes, or off when all of
    ''' them clear already. Islands are left to their pocket.
    ''' </summary>
    Public Sub Räumen()
        Dim L As List(Of MachiningItem) = SEL_Items().Where(Function(x) x.Räumbar() AndAlso x.Is_Insel_Of = -1).ToList
        If L.Count = 0 Then Exit Sub
        Dim B As Boolean = Not L.All(Function(x) x.Räumen)
        For Each I As MachiningItem In L : I.Change_Räumstatus(B) : Next
    End Sub
    ''' <summary>
    ''' Island button: the selected part or hole that encloses all other selected ones becomes a
    ''' pocket with these as its islands. If they are its islands already, they are released.
    ''' </summary>
    Public Sub Insel()
        Dim L As List(Of MachiningItem) = SEL_Items().Where(Function(x) x.Räumbar()).ToList
        If L.Count < 2 Then Exit Sub
        Dim Basis As MachiningItem = L.FirstOrDefault(Function(B) L.All(Function(x) x Is B OrElse B.Umschließt(x.Outline)))
        If Basis Is Nothing Then Exit Sub
        Dim BI As Integer = Items.IndexOf(Basis)
        If L.All(Function(x) x Is Basis OrElse x.Is_Insel_Of = BI) Then
            For Each I As MachiningItem In L
                If I Is Basis Then Continue For
                I.Is_Insel_Of = -1
                Basis.Inseln.Remove(Items.IndexOf(I))
                I.Neuberechnen(True, True, True, False)
            Next
            Basis.Neuberechnen(False, False, True, False)
        Else
            For Each I As MachiningItem In L
                If I IsNot Basis Then Make_Island(BI, Items.IndexOf(I))
            Next
            ' Also hands the pocket's tools and depths to the islands.
            Basis.Change_Räumstatus(True)
        End If
    End Sub
    Public Sub Set_Räumstrategie(S As Integer)
        For Each I As MachiningItem In SEL_Items().Where(Function(x) x.Räumbar())
            I.Räumstrategie = CType(S, PocketKind)
            If I.Räumen Then I.Neuberechnen(False, False, True, False)
        Next
    End Sub
    Public Sub Set_Carve_Breite(V As Double)
        For Each I As MachiningItem In SEL_Items().Where(Function(x) x.Kind = ContourKind.Carve)
            I.Carve_Breite = V
            I.Neuberechnen(False, False, False, True)
        Next
    End Sub
    ''' <summary>
    ''' Sets the offset side of the selected engravings; None means on the line, as in
    ''' MachiningItem.New.
    ''' </summary>
    Public Sub Set_Gravurrichtung(R As LeftRight)
        For Each I As MachiningItem In SEL_Items().Where(Function(x) x.Kind = ContourKind.Engraving)
            I.Gravuroffsetrichtung = CType(PickInt(R = LeftRight.None, LeftRight.Direct, CInt(R)), LeftRight)
            I.Neuberechnen(True, True, True, False)
        Next
    End Sub
    ''' <summary>
    ''' Gives the selected items T as their roughing tool.
    ''' </summary>
    Public Sub Set_T1(T As String)
        For Each I As MachiningItem In SEL_Items()
            I.RoughTool = T
            I.Neuberechnen(True, True, True, True)
        Next
    End Sub
    ''' <summary>
    ''' Every item using tool A gets N in its place (Tool_Exchange recalculates it).
    ''' </summary>
    Public Sub Tool_Replace(A As String, N As String)
        For Each I As MachiningItem In Items.Where(Function(x) x.Tool_Used(A)).ToList
            I.Tool_Exchange(A, N)
        Next
    End Sub
    ''' <summary>
    ''' Recomputes the half-pipe paths, e.g. after the step height changed.
    ''' </summary>
    Public Sub HP_Reset()
        For Each I As MachiningItem In Items.Where(Function(x) x.Halfpipe_Räumen())
            I.HP_Calc()
        Next
    End Sub
    Public Sub Anbindungen_Umdrehen()
        For Each I As MachiningItem In SEL_Items().Where(Function(x) x.Anbindbar())
            I.AB_Inv = Not I.AB_Inv
            I.Neuberechnen(False, True, False, False)
        Next
    End Sub
    ''' <summary>
    ''' Shows the tabs of the selected items as marker points.
    ''' </summary>
    Public Sub Anbindungen_Markieren()
        Markierpunkte.Clear()
        For Each I As MachiningItem In SEL_Items()
            For N As Integer = 0 To I.Bridges.Count - 1
                Markierpunkte.Add(I.Bridges.Points(N))
            Next
        Next
    End Sub

#End Region

#Region "Geometrie"

    ''' <summary>
    ''' Area of all items, or of the selected ones, of one kind or of all kinds (ContourKind.All).
    ''' Temporary items count only with TMP.
    ''' </summary>
    Public Function Get_Bereich(Sel As Boolean, Optional Kind As ContourKind = ContourKind.All, Optional TMP As Boolean = False) As BoundingBox
        Get_Bereich = New BoundingBox
        For Each I As MachiningItem In Items
            If Sel AndAlso Not I.Selected Then Continue For
            If Kind <> ContourKind.All AndAlso I.Kind <> Kind Then Continue For
            If I.TMP AndAlso Not TMP Then Continue For
            Get_Bereich.Check(I.Bereich())
        Next
    End Function
    ''' <summary>
    ''' Area of the selected items. For scaling only the drawn geometry counts; otherwise the
    ''' toolpaths are included, so that tiles keep clear of each other.
    ''' </summary>
    Public Function Get_Selected_Area(Scale_Bereich As Boolean) As BoundingBox
        Get_Selected_Area = New BoundingBox
        For Each I As MachiningItem In SEL_Items()
            Get_Selected_Area.Check(I.Bereich())
            If Not Scale_Bereich AndAlso I.OffsetOutline.Count > 0 Then Get_Selected_Area.Check(I.OffsetOutline)
        Next
    End Function
    Public Sub Shift_Selected(X As Double, Y As Double)
        For Each I As MachiningItem In SEL_Items() : I.T_Shift(X, Y) : Next
    End Sub
    Public Sub Rotate_Selected(R As Rotation2D)
        For Each I As MachiningItem In SEL_Items() : I.T_Rotate(R) : Next
    End Sub
    ''' <summary>
    ''' Stores P as the reference point of the selected items, relative to each item's centre (see
    ''' Transform.Get_P_Ref).
    ''' </summary>
    Public Sub Set_Referenzpunkt(P As Point4D)
        For Each I As MachiningItem In SEL_Items()
            I.P_Ref = P - I.Bereich().Mitte
        Next
    End Sub
    ''' <summary>
    ''' Puts the origin Rand below and left of the items, or in their centre for Double.MinValue.
    ''' </summary>
    Public Sub NP_Rand(Rand As Double, Text As String)
        Dim B As BoundingBox = Get_Bereich(False)
        If B.IS_Empty Then Exit Sub
        If Rand = Double.MinValue Then
            Nullpunkt.X = B.Mitte.X
            Nullpunkt.Y = B.Mitte.Y
        Else
            Nullpunkt.X = B.MinCorner.X - Rand
            Nullpunkt.Y = B.MinCorner.Y - Rand
        End If
    End Sub

#End Region

#Region "Abfragen"

    ''' <summary>
    ''' Removes the items of text ID.
    ''' </summary>
    Public Sub Del_Txt(ID As String)
        If ID = "" Then Exit Sub
        Neu_Ordnen(Items.Where(Function(x) x.Text_ID <> ID).ToList)
    End Sub
    ''' <summary>
    ''' The roughing tool of the first item of text ID, or "".
    ''' </summary>
    Public Function TXT_Tool(ID As String) As String
        Dim I As MachiningItem = Items.FirstOrDefault(Function(x) ID <> "" AndAlso x.Text_ID = ID)
        If I Is Nothing Then Return ""
        Return I.RoughTool
    End Function
    ''' <summary>
    ''' The highest Machining_ID in use, -1 when there is none.
    ''' </summary>
    Public Function Max_Machining_ID() As Integer
        Max_Machining_ID = -1
        For Each I As MachiningItem In Items : IntHelpers.SetHigher(Max_Machining_ID, I.Machining_ID) : Next
    End Function
    ''' <summary>
    ''' Next number for a default name: one more than the highest N of the names "S N".
    ''' </summary>
    Public Function Konturtypenzähler(S As String) As Integer
        Dim N As Integer = 0
        For Each I As MachiningItem In Items
            If I.Name IsNot Nothing AndAlso I.Name.StartsWith(S & " ") Then N = mathematik.Max(N, ParseInteger(I.Name.Substring(S.Length + 1), 0))
        Next
        Return N + 1
    End Function
    Public Function List_Items(Kind As ContourKind, Sel As Boolean) As List(Of MachiningItem)
        Return Items.Where(Function(x) x.Kind = Kind AndAlso (x.Selected OrElse Not Sel)).ToList
    End Function
    ''' <summary>
    ''' The carves that are programmed together with I: same tools, start depth, allowance and set
    ''' order, not yet done. They are marked Selected, so Prog_Carve skips them afterwards.
    ''' </summary>
    Public Function List_Compatible_Carves(I As MachiningItem) As List(Of MachiningItem)
        List_Compatible_Carves = Items.Where(Function(x) x.Kind = ContourKind.Carve AndAlso Not x.Selected AndAlso Not x.No_Machining AndAlso x.RoughTool = I.RoughTool AndAlso x.FinishTool = I.FinishTool AndAlso x.Tiefe_Start = I.Tiefe_Start AndAlso x.Schlichtzugabe_Soll = I.Schlichtzugabe_Soll AndAlso x.Order_Soll = I.Order_Soll).ToList
        For Each C As MachiningItem In List_Compatible_Carves : C.Selected = True : Next
    End Function
    ''' <summary>
    ''' True when a selected item belongs to a text with placeholders such as &lt;A1&gt;.
    ''' </summary>
    Public Function Is_Serienbrief() As Boolean
        Return Serienbrieftexte().Count > 0
    End Function
    Private Function Serienbrieftexte() As List(Of c_Text)
        Dim L As New List(Of c_Text)
        For Each T As c_Text In Texte
            If Items.Any(Function(x) x.Selected AndAlso x.Text_ID = T.Id) AndAlso T.Serienbrief_Get_Klammern().Count > 0 Then L.Add(T)
        Next
        Return L
    End Function
    ''' <summary>
    ''' Mail merge: S is a table (rows by line, columns by tab). Each selected placeholder text is
    ''' copied once per block of rows, &lt;B2&gt; taking column B of the block's second row, and the
    ''' copies are stacked below the text.
    ''' </summary>
    Public Sub Serienbrief_Paste(S As String)
        Dim Zeilen As List(Of String) = S.Replace(vbCr, "").Split(ControlChars.Lf).Where(Function(x) x <> "").ToList
        For Each T As c_Text In Serienbrieftexte()
            Dim MZ As Integer = mathematik.Max(T.Serienbrief_Max_Zeile(), 1)
            Dim DY As Double = T.Bereich.Size.Y * 1.5
            For N As Integer = 0 To Zeilen.Count \ MZ - 1
                Dim NT As c_Text = T.Copy(Make_GUID())
                For Each K As String In NT.Serienbrief_Get_Klammern()
                    Dim Z As Integer = N * MZ + Serienbrief_Zeile(K) - 1
                    Dim Spalten() As String = If(Z < Zeilen.Count, Zeilen(Z).Split(ControlChars.Tab), New String() {})
                    Dim SP As Integer = Serienbrief_Spalte(K) - 1
                    NT.Serienbrief_Replace_Klammer(K, If(SP < Spalten.Length, Spalten(SP), ""))
                Next
                For Each KK As Contour In {NT.K_Base, NT.Contour, NT.Frame} : KK.T_Shift(0, -DY * (N + 1)) : Next
                NT.Update(False)
            Next
        Next
    End Sub
    ''' <summary>
    ''' Copies the toolpaths of the selected items into the drawing, on the layer "Offsets".
    ''' </summary>
    Public Sub To_DXF()
        Dim LA As Integer = DXF.Add_Layer("Offsets", "Calleza", 0)
        For Each I As MachiningItem In SEL_Items()
            If I.OffsetOutline.Count < 2 Then Continue For
            For Each L As Segment2 In I.OffsetOutline.Lines() : DXF.Add_Line(L, LA, True, -1) : Next
            DXF.Obj_Nr += 1
        Next
        DXF.Tidy_Up(False, True)
    End Sub
    ''' <summary>
    ''' The distinct paint depths, deepest first; items without a set depth come first of all
    ''' (Painttiefe(Double.MaxValue)).
    ''' </summary>
    Public Function Paintlevels() As List(Of Double)
        Return Items.Select(Function(x) x.Painttiefe(Double.MaxValue)).Distinct.OrderByDescending(Function(x) x).ToList
    End Function
    ''' <summary>
    ''' The deepest set depth of all items, 0 when none is set.
    ''' </summary>
    Public Function Deepest_Paintlevel() As Double
        Deepest_Paintlevel = 0
        For Each I As MachiningItem In Items : Deepest_Paintlevel = mathematik.Max(Deepest_Paintlevel, I.Painttiefe(0)) : Next
    End Function

#End Region

#Region "Berechnen und Programmieren"

    ''' <summary>
    ''' Recalculates all items, or the selected ones, or only those using Tool.
    ''' </summary>
    Public Sub Neuberechnen(Optional O As Boolean = True, Optional S As Boolean = True, Optional P As Boolean = True, Optional C As Boolean = True, Optional Nur_Selektierte As Boolean = False, Optional Tool As String = "")
        For Each I As MachiningItem In Items
            If Nur_Selektierte AndAlso Not I.Selected Then Continue For
            If Tool <> "" AndAlso Not I.Tool_Used(Tool) Then Continue For
            I.Neuberechnen(O, S, P, C)
        Next
    End Sub

    Private Sub Auswahl_Sichern()
        For Each I As MachiningItem In Items : I.SEL_Save = I.Selected : Next
    End Sub
    Private Sub Auswahl_Wiederherstellen()
        For Each I As MachiningItem In Items : I.Selected = I.SEL_Save : Next
    End Sub

    ''' <summary>
    ''' Sets Tiefe_Ist. Items without a set depth go as deep as the deepest set one, the level the
    ''' paint shows them on, or through the material thickness when no depth is set at all. Carves
    ''' use Carve_Tiefe.
    ''' </summary>
    Private Sub Tiefen_Setzen()
        Dim Auto As Double = Deepest_Paintlevel()
        If Auto = 0 Then Auto = Standards.GetDouble("MSG_Thickness", 3)
        For Each I As MachiningItem In Items
            If I.Kind = ContourKind.Carve Then
                I.Tiefe_Ist = I.Carve_Tiefe()
                ' The carve tool reaches Carve_T_Breite from the centre line at that depth; wider
                ' parts of the carve are cleared as a pocket (Prog_Carve).
                I.Carve_T_Breite = T_Z2R(I.RoughTool, I.Tiefe_Ist)
                I.Carve_Req_Räumen = I.OffsetOutline.P_Max().Radius > I.Carve_T_Breite
            ElseIf I.Tiefe_Soll = Double.MinValue Then
                I.Tiefe_Ist = mathematik.Max(Auto - I.Tiefe_Start, 0)
            Else
                I.Tiefe_Ist = I.Tiefe_Soll
            End If
        Next
    End Sub

    ''' <summary>
    ''' Numbers the items in machining order (Order_Ist from 0) with c_Reihenfolgensucher: first the
    ''' items with a set order, ascending, then the rest level by level (Order_Level), grouped by
    ''' tool, start depth and total depth. Islands keep Order_Ist -1, since their pocket machines
    ''' them (Prog_Fasen calls them with -1). The search marks items Selected; the selection is
    ''' saved before and left cleared.
    ''' </summary>
    Private Sub Reihenfolge_Berechnen()
        Tiefen_Setzen()
        Auswahl_Sichern()
        For Each I As MachiningItem In Items
            I.Order_Ist = -1
            ' Kinds that MachiningItem.Prog has no output for stay out of the order as well.
            I.Selected = I.Is_Insel_Of <> -1 OrElse Enum_Extensions.Contains(I.Kind, ContourKind.None, ContourKind.STL_Selected_Area, ContourKind.STL_Deselected_Area, ContourKind.Text_Border)
        Next
        Dim RS As New c_Reihenfolgensucher
        For Each O As Double In Items.Where(Function(x) Not x.Selected AndAlso x.Order_Soll <> Double.MinValue).Select(Function(x) x.Order_Soll).Distinct.OrderBy(Function(x) x).ToList
            RS.Search(O)
        Next
        For Level As Integer = 0 To 2
            ' One representative per tool, start depth and total depth, shallowest first.
            Dim Gruppen As New List(Of MachiningItem)
            For Each I As MachiningItem In Items.Where(Function(x) Not x.Selected AndAlso x.Order_Soll = Double.MinValue AndAlso x.Order_Level = Level).OrderBy(Function(x) x.Tiefe_Start).ThenBy(Function(x) x.Tiefe_Gesamt)
                If Not Gruppen.Any(Function(G) G.RoughTool = I.RoughTool AndAlso G.Tiefe_Start = I.Tiefe_Start AndAlso G.Tiefe_Gesamt = I.Tiefe_Gesamt) Then Gruppen.Add(I)
            Next
            For Each G As MachiningItem In Gruppen
                RS.Search(Double.MinValue, G.RoughTool, G.Tiefe_Start, Level, G.Tiefe_Gesamt)
            Next
        Next
        Deselect_All()
    End Sub

    ''' <summary>
    ''' Writes the found machining order back as set orders, numbered from 1; islands take their
    ''' pocket's order (as "As Created" in dlg_Order does).
    ''' </summary>
    Public Sub Reihenfolgeoptimierung()
        Reihenfolge_Berechnen()
        For Each I As MachiningItem In Items.Where(Function(x) x.Is_Insel_Of = -1 AndAlso x.Order_Ist >= 0)
            I.Order_Soll = I.Order_Ist + 1
        Next
        For Each I As MachiningItem In Items.Where(Function(x) IntHelpers.I_Range(x.Is_Insel_Of, Items))
            I.Order_Soll = Items(I.Is_Insel_Of).Order_Soll
        Next
        Auswahl_Wiederherstellen()
    End Sub

    ''' <summary>
    ''' Programs all items in machining order: roughing (Item.Prog), then threads, then separate
    ''' finishing. Selected marks carves already programmed with a collection, so it is cleared
    ''' before each pass. Drillings set Order_Ist to -1 while roughing; their finishing runs last.
    ''' </summary>
    Public Sub Prog()
        Reihenfolge_Berechnen()
        Dim Folge As List(Of MachiningItem) = Items.Where(Function(x) x.Order_Ist >= 0).OrderBy(Function(x) x.Order_Ist).ToList
        Dim Nr As List(Of Integer) = Folge.Select(Function(x) x.Order_Ist).ToList
        For K As Integer = 0 To Folge.Count - 1
            With Folge(K)
                ' Prog_Räumen leaves multi-tool pockets to here: the reserve tool clears first, then
                ' the main tool.
                If Not .No_Machining AndAlso .Linear_Räumen() AndAlso .MultiToolClearing IsNot Nothing AndAlso .MultiToolClearing.Multitool() Then
                    .MultiToolClearing.Prog(.ReserveTool)
                    .MultiToolClearing.Prog(.RoughTool)
                End If
                .Prog(Nr(K))
            End With
        Next
        Deselect_All()
        For K As Integer = 0 To Folge.Count - 1 : Folge(K).Prog_Threads(Nr(K)) : Next
        Deselect_All()
        For K As Integer = 0 To Folge.Count - 1 : Folge(K).Prog_Schlichten(Nr(K)) : Next
        For Each I As MachiningItem In Folge : I.Prog_Schlichten(-1) : Next
        Auswahl_Wiederherstellen()
    End Sub

    ''' <summary>
    ''' Chamfers all items in machining order, or in reverse order with Rückwärts. The pockets
    ''' chamfer their islands themselves.
    ''' </summary>
    Public Sub Prog_Fasen(Rückwärts As Boolean)
        Reihenfolge_Berechnen()
        Dim Folge As List(Of MachiningItem) = Items.Where(Function(x) x.Order_Ist >= 0).OrderBy(Function(x) x.Order_Ist).ToList
        If Rückwärts Then Folge.Reverse()
        For Each I As MachiningItem In Folge : I.Prog_Fasen(I.Order_Ist) : Next
        Auswahl_Wiederherstellen()
    End Sub

#End Region

#Region "Lesen und Schreiben"

    ''' <summary>
    ''' Reads the items written by Write. Without Add they replace the current ones; with Add they
    ''' are appended and only they are selected. Island links and group numbers are mapped to the
    ''' new positions.
    ''' </summary>
    Public Sub Read(F As BinaryFile, Add As Boolean)
        If Add Then Deselect_All() Else Reset()
        Dim Start As Integer = Items.Count
        Dim G0 As Integer = PickInt(Add, Gruppierungen.Groups.Count, 0)
        For N As Integer = 1 To F.ReadInt
            Items.Add(New MachiningItem(F))
        Next
        If Not Add Then Gruppierungen.Groups.Clear()
        F.IO_S(Gruppierungen.Groups)

        ' The file holds the writer's list positions (ItemIndex).
        Dim Pos As New Dictionary(Of Integer, Integer)
        For N As Integer = Start To Items.Count - 1 : Pos(Items(N).ItemIndex) = N : Next
        For N As Integer = Start To Items.Count - 1
            With Items(N)
                .Is_Insel_Of = If(Pos.ContainsKey(.Is_Insel_Of), Pos(.Is_Insel_Of), -1)
                .Inseln = (From X In .Inseln Where Pos.ContainsKey(X) Select Pos(X)).ToList
                If .Groups Is Nothing Then .Groups = New List(Of Integer)
                For G As Integer = 0 To .Groups.Count - 1 : .Groups(G) += G0 : Next
            End With
        Next
    End Sub
    ''' <summary>
    ''' Writes all items, or only the selected ones (copy to the paste file), and the group names.
    ''' </summary>
    Public Sub Write(F As BinaryFile, Nur_Selektierte As Boolean)
        Dim L As List(Of MachiningItem) = If(Nur_Selektierte, SEL_Items(), Items)
        F.IOInt(L.Count)
        For Each I As MachiningItem In L : I.Serialize(F) : Next
        F.IO_S(Gruppierungen.Groups)
    End Sub

#End Region

End Class
End Namespace
