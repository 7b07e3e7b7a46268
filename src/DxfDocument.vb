Namespace Calleza
''' <summary>
''' The program's own drawing model: layers, line segments, circles and texts of the imported
''' drawings, their spatial index (Matrix), selection state and painting. Consecutive lines with
''' the same OBJ form one entity and run end to start. A point Radius of 1 marks a real vertex, 0
''' an interpolated arc point. The file formats (Import, SVG_Import, HPGL_Import, CSV_Import,
''' Export) build on these members.
''' </summary>
Partial Public Class DxfDocument

    ''' <summary>
    ''' Only the first C_Lines entries are in use; the array may be longer while lines are added,
    ''' Redim_Lines fits it. An array, so callers can set fields of its elements in place.
    ''' </summary>
    Public Lines() As Segment2 = New Segment2(-1) {}
    Public C_Lines As Integer = 0

    Public Layers As New List(Of _Layer)
    ''' <summary>Current layer index, used by Add_Line(P, Q) and Create_Rectangle.</summary>
    Public Layer As Integer = 0
    Public Kreise As New List(Of _Kreis)
    Public Texts As New List(Of c_DXF_Text)

    ''' <summary>Nothing while the drawing has no lines.</summary>
    Public Matrix As c_DXF_Matrix
    Public Bereich As New BoundingBox

    ''' <summary>Entity counter; callers add 1 after each entity built from Add_Line.</summary>
    Public Obj_Nr As Integer = 0

    Public Render_Items As New List(Of c_Renderitem)

    ''' <summary>
    ''' Temporary copies (tile, stamp) carry this Tag_I; TMP_Del removes them.
    ''' </summary>
    Private Const TMP_Tag As Integer = -1

    ''' <summary>C_Lines at the last index build, so Check_One_Line sees added or removed lines.</summary>
    Private Index_C_Lines As Integer = 0

    ''' <summary>
    ''' Without F an empty drawing; with F the drawing is read from a project (OS writes it).
    ''' </summary>
    Public Sub New(Optional F As BinaryFile = Nothing)
        If F Is Nothing Then Exit Sub
        Serialize(F)
        Update_Layers()
        Tidy_Up(False, True)
    End Sub

#Region "Storage"
    ''' <summary>Writes the drawing into a project; the constructor reads the same order back.</summary>
    Public Sub OS(F As BinaryFile)
        Serialize(F)
    End Sub

    Private Sub Serialize(F As BinaryFile)
        F.IOInt(Obj_Nr)
        F.IOInt(Layer)

        Dim C As Integer = Layers.Count
        F.IOInt(C)
        For I = 0 To C - 1
            If F.IsReading Then Layers.Add(New _Layer(F)) Else Layers(I).Serialize(F)
        Next

        F.IOInt(C_Lines)
        If F.IsReading Then ReDim Lines(C_Lines - 1)
        For I = 0 To C_Lines - 1
            F.IOLine(Lines(I))
        Next

        C = Kreise.Count
        F.IOInt(C)
        For I = 0 To C - 1
            ' ReadFromBinary reads and writes the same fields.
            If F.IsReading Then Kreise.Add(New _Kreis(F)) Else Kreise(I).ReadFromBinary(F)
        Next

        C = Texts.Count
        F.IOInt(C)
        For I = 0 To C - 1
            Dim S As String = "", P As New Point4D, L As String = ""
            If F.IsWriting Then S = Texts(I).Content : P = Texts(I).Position : L = Texts(I).Label
            F.IOString(S)
            F.IOPoint(P)
            F.IOString(L)
            If F.IsReading Then Texts.Add(New c_DXF_Text(S, P, L))
        Next
    End Sub
#End Region

#Region "Building"
    ''' <summary>
    ''' Returns the index of the layer Name of file Datei, adding it if new. Datei Nothing means the
    ''' file being opened (File_ID). Flags are the DXF layer flags; bit 1 (frozen) adds it hidden.
    ''' </summary>
    Public Function Add_Layer(Name As String, Datei As String, Flags As Integer) As Integer
        If Datei Is Nothing Then Datei = File_ID
        Dim I As Integer = Layers.FindIndex(Function(x) x.Name = Name AndAlso x.Datei = Datei)
        If I > -1 Then Return I
        Layers.Add(New _Layer(Datei, Name, (Flags And 1) = 0))
        Return Layers.Count - 1
    End Function

    ''' <summary>Adds a line on the current Layer and entity Obj_Nr; both ends are vertices.</summary>
    Public Sub Add_Line(P As Point4D, Q As Point4D)
        Add_Line(New Segment2(P, Q), Layer, True, -1)
    End Sub

    ''' <summary>
    ''' Adds L to entity Obj_Nr. Kreis is the index in Kreise of the arc L approximates, -1 for a
    ''' straight line, whose ends are then marked as vertices.
    ''' </summary>
    Public Sub Add_Line(L As Segment2, Layer As Integer, Aktiv As Boolean, Kreis As Integer)
        ' Drawings built without a layer get the DXF default layer "0".
        If Layers.Count = 0 Then Add_Layer("0", Nothing, 0)
        L.Layer = Layer
        L.Aktiv = Aktiv
        L.Visible = True
        L.Kreis = Kreis
        L.OBJ = Obj_Nr
        L.Used = False
        L.Selected = False
        L.Highlighted = False
        If Kreis = -1 Then
            L.StartPoint.Radius = 1
            L.EndPoint.Radius = 1
        End If
        If C_Lines > UBound(Lines) Then ReDim Preserve Lines(Math.Max(C_Lines * 2, 64) - 1)
        Lines(C_Lines) = L
        C_Lines += 1
    End Sub

    ''' <summary>Adds the contour's lines as one entity.</summary>
    Public Sub Add_Kontur(K As Contour, Layer As Integer)
        For I = 0 To K.Count - 2
            Add_Line(New Segment2(K.Points(I), K.Points(I + 1)), Layer, True, -1)
        Next
        Obj_Nr += 1
    End Sub

    ''' <summary>
    ''' Adds an arc around X, Y with radius R from angle SA to EA (degrees, counterclockwise) as a
    ''' Kreis and as one entity of lines; only the arc's two ends are vertices.
    ''' </summary>
    Public Sub Create_Kreissegment(X As Double, Y As Double, R As Double, SA As Double, EA As Double, Layer As Integer, Mitte As Boolean)
        Dim C As New Point4D(X, Y, 0, 0)
        Dim PL As List(Of Point4D) = Bögen.Bogen(SA, EA, C, R, R, True)
        If PL.Count < 2 Then Exit Sub

        Dim P As Point4D = PL(0) : P.Radius = 1 : PL(0) = P
        P = PL(PL.Count - 1) : P.Radius = 1 : PL(PL.Count - 1) = P

        ' _Kreis takes the diameter.
        Dim K As New _Kreis(C, R * 2, SA, EA, Mitte, Layer, 0)
        K.Aktiv = True
        K.Visible = True
        Kreise.Add(K)

        For I = 0 To PL.Count - 2
            Add_Line(New Segment2(PL(I), PL(I + 1)), Layer, True, Kreise.Count - 1)
        Next
        Obj_Nr += 1
    End Sub

    ''' <summary>Adds a W by L rectangle from corner X, Y at height Z on the current layer.</summary>
    Public Sub Create_Rectangle(X As Double, Y As Double, Z As Double, W As Double, L As Double)
        Dim P() As Point4D = {New Point4D(X, Y, Z, 0), New Point4D(X + W, Y, Z, 0), New Point4D(X + W, Y + L, Z, 0), New Point4D(X, Y + L, Z, 0)}
        For I = 0 To 3
            Add_Line(P(I), P((I + 1) Mod 4))
        Next
        Obj_Nr += 1
    End Sub

    ''' <summary>
    ''' Finishes building a drawing: layer states to the lines, arrays fitted, Bereich and Matrix
    ''' built. If DxfModule.Flag_Set_Nullpunkt asks, the origin goes to the drawing's lower left
    ''' corner, once. Flag is handed to Tidy_Up.
    ''' </summary>
    Public Sub Import_Abschließen(Flag As Boolean)
        Update_Layers()
        Tidy_Up(Flag, True)
        If DxfModule.Flag_Set_Nullpunkt AndAlso Not Bereich.IS_Empty Then
            Nullpunkt = New Point4D(Bereich.MinCorner.X, Bereich.MinCorner.Y, 0, 0)
            DxfModule.Flag_Set_Nullpunkt = False
        End If
    End Sub

    ''' <summary>
    ''' Fits the line array; with Rebuild also Bereich and the spatial index, which moved, added
    ''' or removed lines need. Flag: every caller passes False; it changes nothing here.
    ''' </summary>
    Public Sub Tidy_Up(Flag As Boolean, Rebuild As Boolean)
        Redim_Lines()
        If Not Rebuild Then Exit Sub

        Bereich = New BoundingBox
        For I = 0 To C_Lines - 1
            Bereich.Check(Lines(I))
        Next

        Index_C_Lines = C_Lines
        Matrix = Nothing
        If C_Lines = 0 Then Exit Sub
        Dim B As BoundingBox = Bereich
        ' c_DXF_Matrix divides by both extents, so a flat drawing (a single line, say) is indexed
        ' on a box widened by 1; Bereich itself stays exact.
        If B.Size().X = 0 OrElse B.Size().Y = 0 Then
            Bereich = New BoundingBox({B})
            Bereich.Add_Rand(1)
        End If
        Matrix = New c_DXF_Matrix(Me)
        Bereich = B
    End Sub

    ''' <summary>Fits the line array to C_Lines, so For Each over Lines sees only lines in use.</summary>
    Public Sub Redim_Lines()
        If UBound(Lines) <> C_Lines - 1 Then ReDim Preserve Lines(C_Lines - 1)
    End Sub

    Public Sub Unuse_All()
        For I = 0 To C_Lines - 1
            Lines(I).Used = False
        Next
    End Sub

    ''' <summary>
    ''' Appends the other drawing's layers, circles, texts and lines, moved by Offset in X and Y.
    ''' Its entities get numbers above the existing ones.
    ''' </summary>
    Public Sub Merge(Other As DxfDocument, Offset As Point4D)
        Dim LO As Integer = Layers.Count
        Dim KO As Integer = Kreise.Count
        Dim OO As Integer = Obj_Nr
        For I = 0 To C_Lines - 1
            OO = Math.Max(OO, Lines(I).OBJ + 1)
        Next

        Layers.AddRange(Other.Layers)
        For Each K As _Kreis In Other.Kreise
            K.Shift_Me_XY(Offset)
            K.Layer += LO
            Kreise.Add(K)
        Next
        For Each T As c_DXF_Text In Other.Texts
            Dim P As Point4D = T.Position
            P.X += Offset.X
            P.Y += Offset.Y
            Texts.Add(New c_DXF_Text(T.Content, P, T.Label))
        Next

        Obj_Nr = OO
        For I = 0 To Other.C_Lines - 1
            Dim L As Segment2 = Other.Lines(I)
            _Linie.Shift_Me(L, Offset)
            L.Layer += LO
            If L.Kreis >= 0 Then L.Kreis += KO
            L.OBJ += OO
            If C_Lines > UBound(Lines) Then ReDim Preserve Lines(Math.Max(C_Lines * 2, 64) - 1)
            Lines(C_Lines) = L
            C_Lines += 1
            Obj_Nr = Math.Max(Obj_Nr, L.OBJ + 1)
        Next

        Update_Layers()
        Tidy_Up(False, True)
    End Sub

    Public Function Get_Active_Lines() As List(Of Segment2)
        Get_Active_Lines = New List(Of Segment2)
        For I = 0 To C_Lines - 1
            If Lines(I).Aktiv Then Get_Active_Lines.Add(Lines(I))
        Next
    End Function

    ''' <summary>Indexes of the lines that belong to at least one group.</summary>
    Public Function Get_Grouped_Line_Indexes() As List(Of Integer)
        Get_Grouped_Line_Indexes = New List(Of Integer)
        For I = 0 To C_Lines - 1
            If Lines(I).Groups IsNot Nothing AndAlso Lines(I).Groups.Count > 0 Then Get_Grouped_Line_Indexes.Add(I)
        Next
    End Function

    Public Function Get_Grouped_Lines() As List(Of Segment2)
        Get_Grouped_Lines = New List(Of Segment2)
        For Each I As Integer In Get_Grouped_Line_Indexes()
            Get_Grouped_Lines.Add(Lines(I))
        Next
    End Function

    Public Function Sel_Lines() As List(Of Segment2)
        Sel_Lines = New List(Of Segment2)
        For I = 0 To C_Lines - 1
            If Lines(I).Selected Then Sel_Lines.Add(Lines(I))
        Next
    End Function
#End Region

#Region "Interaction"
    ''' <summary>
    ''' Index of the active, visible line nearest to P, or -1 when none lies within the click
    ''' tolerance. A plain scan, because Matrix is not rebuilt while a selection is moved.
    ''' </summary>
    Private Function Nearest_Line_Index(P As Point4D) As Integer
        Dim NI As Integer = -1
        Dim BA As Double = Double.MaxValue
        For I = 0 To C_Lines - 1
            IntHelpers.SITL(NI, Lines(I).Aktiv AndAlso Lines(I).Visible, _Linie.SquaredDistance2D(Lines(I), P), BA, I)
        Next
        If NI = -1 OrElse Not Click_OK(Math.Sqrt(BA)) Then Return -1
        Return NI
    End Function

    ''' <summary>Sets Selected to B on every active line that Which accepts.</summary>
    Private Sub Set_Selected(Which As Func(Of Segment2, Boolean), B As Boolean)
        For I = 0 To C_Lines - 1
            If Lines(I).Aktiv AndAlso Which(Lines(I)) Then Lines(I).Selected = B
        Next
    End Sub

    ''' <summary>
    ''' Toggles the entity nearest to P; a line in a group toggles its outermost group instead.
    ''' </summary>
    Public Sub Select_Nearest(P As Point4D)
        Dim I As Integer = Nearest_Line_Index(P)
        If I = -1 Then Exit Sub
        Dim B As Boolean = Not Lines(I).Selected
        If Lines(I).Groups IsNot Nothing AndAlso Lines(I).Groups.Count > 0 Then
            GRP_Select(Lines(I).Groups.Last, B)
        Else
            Dim O As Integer = Lines(I).OBJ
            Set_Selected(Function(x) x.OBJ = O, B)
        End If
    End Sub

    ''' <summary>Toggles all lines on the layer of the line nearest to P.</summary>
    Public Sub Select_Layer(P As Point4D)
        Dim I As Integer = Nearest_Line_Index(P)
        If I = -1 Then Exit Sub
        Dim LA As Integer = Lines(I).Layer
        Set_Selected(Function(x) x.Layer = LA, Not Lines(I).Selected)
    End Sub

    ''' <summary>Selects all active lines on Layer; Exklusiv deselects everything else first.</summary>
    Public Sub Select_Layer(Layer As _Layer, Exklusiv As Boolean)
        If Exklusiv Then Deselect_All()
        Dim LA As Integer = Layers.IndexOf(Layer)
        Set_Selected(Function(x) x.Layer = LA, True)
    End Sub

    ''' <summary>Toggles all lines from the file of the line nearest to P.</summary>
    Public Sub Select_File(P As Point4D)
        Dim I As Integer = Nearest_Line_Index(P)
        If I = -1 Then Exit Sub
        Dim D As String = Layers(Lines(I).Layer).Datei
        Set_Selected(Function(x) Layers(x.Layer).Datei = D, Not Lines(I).Selected)
    End Sub

    ''' <summary>Selects all active lines from the file Layer belongs to.</summary>
    Public Sub Select_File(Layer As _Layer)
        Set_Selected(Function(x) Layers(x.Layer).Datei = Layer.Datei, True)
    End Sub

    ''' <summary>Highlights the visible lines on Layer; Exklusiv clears other highlights first.</summary>
    Public Sub Highlight_Layer(Layer As _Layer, Exklusiv As Boolean)
        If Exklusiv Then Unhighlight_All()
        Dim LA As Integer = Layers.IndexOf(Layer)
        For I = 0 To C_Lines - 1
            If Lines(I).Visible AndAlso Lines(I).Layer = LA Then Lines(I).Highlighted = True
        Next
    End Sub

    Public Sub Highlight_File(Layer As _Layer)
        For I = 0 To C_Lines - 1
            If Lines(I).Visible AndAlso Layers(Lines(I).Layer).Datei = Layer.Datei Then Lines(I).Highlighted = True
        Next
    End Sub

    Public Sub Unhighlight_All()
        For I = 0 To C_Lines - 1
            Lines(I).Highlighted = False
        Next
    End Sub

    ''' <summary>
    ''' Passes each layer's Enabled and Visible to its lines and circles; lines that become
    ''' inactive are deselected.
    ''' </summary>
    Public Sub Update_Layers()
        For I = 0 To C_Lines - 1
            With Lines(I)
                If .Layer >= 0 AndAlso .Layer < Layers.Count Then
                    .Aktiv = Layers(.Layer).Enabled
                    .Visible = Layers(.Layer).Visible
                    If Not .Aktiv Then .Selected = False
                End If
            End With
        Next
        For Each K As _Kreis In Kreise
            If K.Layer >= 0 AndAlso K.Layer < Layers.Count Then
                K.Aktiv = Layers(K.Layer).Enabled
                K.Visible = Layers(K.Layer).Visible
            End If
        Next
    End Sub

    ''' <summary>
    ''' Removes the layer with its lines and circles; later layer indexes move down by one. Tidy
    ''' rebuilds Bereich and Matrix at once.
    ''' </summary>
    Public Sub Delete_Layer(Index As Integer, Tidy As Boolean)
        Remove_Lines(Function(x) x.Layer = Index)
        Dim Entfernt As New HashSet(Of Integer)
        For K = 0 To Kreise.Count - 1
            If Kreise(K).Layer = Index Then Entfernt.Add(K)
        Next
        Kreise_Bereinigen(Entfernt)

        For I = 0 To C_Lines - 1
            If Lines(I).Layer > Index Then Lines(I).Layer -= 1
        Next
        For Each K As _Kreis In Kreise
            If K.Layer > Index Then K.Layer -= 1
        Next
        Layers.RemoveAt(Index)
        If Layer > Index OrElse Layer >= Layers.Count Then Layer = Math.Max(Layer - 1, 0)

        If Tidy Then Tidy_Up(False, True)
    End Sub

    Public Function Any_Selected() As Boolean
        For I = 0 To C_Lines - 1
            If Lines(I).Selected Then Return True
        Next
        Return False
    End Function

    ''' <summary>Box of the selected lines; empty when none is selected.</summary>
    Public Function Selected_Area() As BoundingBox
        Selected_Area = New BoundingBox
        For I = 0 To C_Lines - 1
            If Lines(I).Selected Then Selected_Area.Check(Lines(I))
        Next
    End Function

    ''' <summary>Circles any selected line belongs to, so each is moved once.</summary>
    Private Function Selected_Kreise() As HashSet(Of Integer)
        Selected_Kreise = New HashSet(Of Integer)
        For I = 0 To C_Lines - 1
            If Lines(I).Selected AndAlso Lines(I).Kreis >= 0 AndAlso Lines(I).Kreis < Kreise.Count Then Selected_Kreise.Add(Lines(I).Kreis)
        Next
    End Function

    Public Sub Shift_Selected(X As Double, Y As Double)
        Dim D As New Point4D(X, Y, 0, 0)
        For Each K As Integer In Selected_Kreise()
            Kreise(K).Shift_Me_XY(D)
        Next
        For I = 0 To C_Lines - 1
            If Lines(I).Selected Then _Linie.Shift_Me(Lines(I), D)
        Next
    End Sub

    Public Sub Rotate_Selected(R As Rotation2D)
        For Each K As Integer In Selected_Kreise()
            Kreise(K).Rotate_Me(R)
        Next
        For I = 0 To C_Lines - 1
            If Lines(I).Selected Then Lines(I) = R.Rotate(Lines(I), True)
        Next
    End Sub

    ''' <summary>Scales the selected lines and their circles by F about C.</summary>
    Public Sub Scale_Selected(F As Double, C As Point4D)
        For Each K As Integer In Selected_Kreise()
            Kreise(K).Scale_Me(F, F, C)
        Next
        For I = 0 To C_Lines - 1
            If Lines(I).Selected Then _Linie.Scale_Mirror_Me(Lines(I), F, F, C)
        Next
    End Sub

    ''' <summary>Mirrors the selected lines and their circles about C; X or Y is -1 for the mirrored axis.</summary>
    Public Sub Mirror_Selected(X As Double, Y As Double, C As Point4D)
        For Each K As Integer In Selected_Kreise()
            Kreise(K).Mirror_Me(X, Y, C)
        Next
        For I = 0 To C_Lines - 1
            If Lines(I).Selected Then _Linie.Scale_Mirror_Me(Lines(I), X, Y, C)
        Next
    End Sub

    ''' <summary>
    ''' Appends copies of the selected lines and their circles, turned by R (Nothing: not turned)
    ''' and then moved by D. Each copied entity gets a new number; the copies are unselected and in
    ''' no group. With TMP they carry TMP_Tag, so TMP_Del removes them again.
    ''' </summary>
    Public Sub Copy_Selected(D As Point4D, R As Rotation2D, TMP As Boolean)
        Dim KM As New Dictionary(Of Integer, Integer)
        For Each K As Integer In Selected_Kreise()
            Dim NK As _Kreis = Kreise(K).Copy(K)
            NK.Selected = False
            If R IsNot Nothing Then NK.Rotate_Me(R)
            NK.Shift_Me_XY(D)
            KM(K) = Kreise.Count
            Kreise.Add(NK)
        Next
        Dim Nummer As New Dictionary(Of Integer, Integer)
        Dim N As Integer = C_Lines
        For I = 0 To N - 1
            If Not Lines(I).Selected Then Continue For
            Dim L As Segment2 = Lines(I)
            If R IsNot Nothing Then L = R.Rotate(L, True)
            _Linie.Shift_Me(L, D)
            If Not Nummer.ContainsKey(L.OBJ) Then Nummer(L.OBJ) = Obj_Nr : Obj_Nr += 1
            L.OBJ = Nummer(L.OBJ)
            If KM.ContainsKey(L.Kreis) Then L.Kreis = KM(L.Kreis)
            L.Selected = False
            L.Highlighted = False
            L.Used = False
            L.Groups = Nothing
            If TMP Then L.Tag_I = TMP_Tag
            If C_Lines > UBound(Lines) Then ReDim Preserve Lines(Math.Max(C_Lines * 2, 64) - 1)
            Lines(C_Lines) = L
            C_Lines += 1
        Next
        ' Previews are dropped again by TMP_Del, which rebuilds the index; real copies need it now.
        If TMP Then Redim_Lines() Else Tidy_Up(False, True)
    End Sub

    ''' <summary>Distance from P to the nearest selected line; Double.MaxValue when none is selected.</summary>
    Public Function Abstand_Closest_Selected_Line(P As Point4D) As Double
        Dim A As Double = Double.MaxValue
        For I = 0 To C_Lines - 1
            If Lines(I).Selected Then mathematik.SetIfLower(_Linie.SquaredDistance2D(Lines(I), P), A)
        Next
        If A = Double.MaxValue Then Return A
        Return Math.Sqrt(A)
    End Function

    Public Sub Delete_Selected()
        If Remove_Lines(Function(x) x.Selected) Then Tidy_Up(False, True)
    End Sub

    Public Sub Deselect_All()
        For I = 0 To C_Lines - 1
            Lines(I).Selected = False
        Next
        For Each K As _Kreis In Kreise
            K.Selected = False
        Next
    End Sub

    ''' <summary>Removes the temporary copies (Tag_I = TMP_Tag).</summary>
    Public Sub TMP_Del()
        If Remove_Lines(Function(x) x.Tag_I = TMP_Tag) Then Tidy_Up(False, True)
    End Sub

    ''' <summary>Clears the per-mode marks: contour tracing's Used and the highlights.</summary>
    Public Sub AM_Reset()
        Unuse_All()
        Unhighlight_All()
    End Sub

    ''' <summary>
    ''' Rebuilds Bereich and Matrix when lines were added or removed since the last build, e.g.
    ''' by Contour.ExportDxf, which adds lines without Tidy_Up.
    ''' </summary>
    Public Sub Check_One_Line()
        If C_Lines <> Index_C_Lines OrElse (Matrix Is Nothing AndAlso C_Lines > 0) Then Tidy_Up(False, True)
    End Sub

    ''' <summary>
    ''' Drops the lines Which accepts, keeping the order, and the circles only they belonged to.
    ''' Returns whether any line was removed. Bereich and Matrix are left to the caller.
    ''' </summary>
    Private Function Remove_Lines(Which As Func(Of Segment2, Boolean)) As Boolean
        Dim Entfernt As New HashSet(Of Integer)
        Dim N As Integer = 0
        For I = 0 To C_Lines - 1
            If Which(Lines(I)) Then
                If Lines(I).Kreis >= 0 Then Entfernt.Add(Lines(I).Kreis)
            Else
                Lines(N) = Lines(I)
                N += 1
            End If
        Next
        Remove_Lines = N < C_Lines
        C_Lines = N
        For I = 0 To C_Lines - 1
            If Lines(I).Kreis >= 0 Then Entfernt.Remove(Lines(I).Kreis)
        Next
        Kreise_Bereinigen(Entfernt)
    End Function

    ''' <summary>Removes the circles with the given indexes and renumbers the lines' Kreis.</summary>
    Private Sub Kreise_Bereinigen(Entfernt As HashSet(Of Integer))
        If Entfernt.Count = 0 Then Exit Sub
        Dim Neu(Kreise.Count - 1) As Integer
        Dim Behalten As New List(Of _Kreis)
        For K = 0 To Kreise.Count - 1
            If Entfernt.Contains(K) Then
                Neu(K) = -1
            Else
                Neu(K) = Behalten.Count
                Behalten.Add(Kreise(K))
            End If
        Next
        For I = 0 To C_Lines - 1
            If Lines(I).Kreis >= 0 AndAlso Lines(I).Kreis < Kreise.Count Then Lines(I).Kreis = Neu(Lines(I).Kreis)
        Next
        Kreise = Behalten
    End Sub
#End Region

#Region "Paint"
    ''' <summary>
    ''' Circles are drawn as arcs in place of their lines; selected and highlighted lines are drawn
    ''' on their own in the Pen_DXF_* pens. A fast paint stops at its time limit.
    ''' </summary>
    Public Sub Paint(G As Graphics)
        For Each K As _Kreis In Kreise
            If K.Visible Then Draw_B(G, K, PickPen(K.Aktiv, Pen_DXF_Active, Pen_DXF_Inactive))
        Next
        For I = 0 To C_Lines - 1
            If P_Timeout_F() Then Exit Sub
            With Lines(I)
                If .Visible Then
                    If .Selected Then
                        Draw_L(G, Lines(I), Pen_DXF_Selected)
                    ElseIf .Highlighted Then
                        Draw_L(G, Lines(I), Pen_DXF_Highlight)
                    ElseIf .Kreis < 0 OrElse .Kreis >= Kreise.Count Then
                        Draw_L(G, Lines(I), PickPen(.Aktiv, Pen_DXF_Active, Pen_DXF_Inactive))
                    End If
                End If
            End With
        Next
    End Sub
#End Region

End Class
End Namespace
