Imports System.IO
Imports System.Reflection
Imports Calleza

''' <summary>
''' The main window's own paths for the jobs: its command handler (HandleCommand, which MW_Load
''' subscribes to Global_Events.Change), its mouse handlers on the drawing area, and the module
''' calls its buttons make. Every test starts from an empty drawing in drawing mode.
''' </summary>
Friend Module Jobs
    Private Const Flags As BindingFlags = BindingFlags.NonPublic Or BindingFlags.Instance

    ''' <summary>The program's main window (My.Forms.mw), the one the modules call.</summary>
    Public Function W() As mw
        Return CType(Default_Form("mw"), mw)
    End Function

    ''' <summary>The program's default instance (My.Forms) of the form Name, the one its modules call.</summary>
    Public Function Default_Form(Name As String) As Object
        Dim T As Type = GetType(DxfDocument).Assembly.GetType("My.MyProject")
        Dim Forms As Object = T.GetProperty("Forms", BindingFlags.NonPublic Or BindingFlags.Static).GetValue(Nothing)
        Return Forms.GetType().GetProperty(Name).GetValue(Forms)
    End Function

    Public Sub Fresh()
        ProgramStart.Ensure()
        Pending_Message()
        OBJ = New c_Fräsobjekte
        DXF = New DxfDocument(Nothing)
        Texte = New List(Of c_Text)
        Gruppierungen.Groups.Clear()
        Nullpunkt = New Point4D(0, 0, 0, 0)
        Transform.P_Ref_DRW = New Point4D(Double.MinValue)
        Halftoner = Nothing : QR = Nothing : STL = New StlModel : Previous_TXT = Nothing
        TXT = Nothing : Vorschau = New Contour
        ' Also hides the picture and model dialogs an earlier job left open.
        W.PM_Start(PathMode.DXF)
    End Sub

    ''' <summary>A message MessageDialog.MSG queued for its timer, taken off the queue so it never shows.</summary>
    Public Function Pending_Message() As String
        Dim F As FieldInfo = GetType(MessageDialog).GetField("TS_M", BindingFlags.NonPublic Or BindingFlags.Static)
        Pending_Message = CStr(F.GetValue(Nothing))
        F.SetValue(Nothing, "")
    End Function

    Public Function Rectangle(X As Double, Y As Double, W As Double, H As Double) As Contour
        Dim K As New Contour
        K.Add(New Point4D(X, Y, 0, 0)) : K.Add(New Point4D(X + W, Y, 0, 0)) : K.Add(New Point4D(X + W, Y + H, 0, 0)) : K.Add(New Point4D(X, Y + H, 0, 0))
        K.Close()
        Return K
    End Function

    ''' <summary>How far P lies outside the rectangle X0..X1, Y0..Y1 (0 inside).</summary>
    Public Function Outside_Of(P As Point4D, X0 As Double, Y0 As Double, X1 As Double, Y1 As Double) As Double
        Return Math.Sqrt(Math.Max(Math.Max(X0 - P.X, P.X - X1), 0) ^ 2 + Math.Max(Math.Max(Y0 - P.Y, P.Y - Y1), 0) ^ 2)
    End Function

    ''' <summary>The points of K and the middles of its segments.</summary>
    Public Function Along(K As Contour) As List(Of Point4D)
        Along = New List(Of Point4D)
        For I As Integer = 0 To K.Count - 2
            Along.Add(K.Points(I))
            Along.Add((K.Points(I) + K.Points(I + 1)) / 2)
        Next
    End Function

    Public Function Box(K As Contour) As BoundingBox
        Return New BoundingBox(K, True)
    End Function

    ''' <summary>The drawing is finished as an import finishes it and fitted into the view.</summary>
    Public Sub Drawing_Done()
        DXF.Import_Abschließen(False)
        W.Anzeige_Skalieren()
    End Sub

    ''' <summary>
    ''' A control of the main window reports to the window's command handler: a button or menu entry
    ''' pressed, or a value or text entered in a field.
    ''' </summary>
    Public Sub Command(C As Object, Optional Value As Double = 0, Optional Text As String = "")
        Dim Old As Double = 0
        If TypeOf C Is NumericUpDownControl Then Old = C.Value : C.Value = Value
        W.HandleCommand(New eInfo(C, Value, Old, Text))
    End Sub

    ''' <summary>A button of the main window pressed: it raises its Changed event as a click does.</summary>
    Public Sub Press(B As PictureButton)
        GetType(PictureButton).GetMethod("Send_Change", Flags).Invoke(B, {MouseButtons.Left})
    End Sub

    ''' <summary>A fresh 40 x 20 rectangle drawn, a click on its bottom edge in Mode, and the one item it makes.</summary>
    Public Function Clicked_Rectangle(Mode As MachiningMode) As MachiningItem
        Fresh()
        DXF.Create_Rectangle(0, 0, 0, 40, 20)
        Drawing_Done()
        AM_Start(Mode)
        Click(20, 0)
        Return Assert.Single(OBJ.Items)
    End Function

    ''' <summary>Mouse to the world point X, Y over the drawing area, then a click there.</summary>
    Public Sub Click(X As Double, Y As Double, Optional Button As MouseButtons = MouseButtons.Left)
        ' The window is idle once its start has run.
        Updating = False
        Dim P As Point4D = P2S(New Point4D(X, Y, 0, 0))
        ' The mouse comes from outside the drawing area, so it moves even onto the last click's pixel.
        Mouse("MouseMoveHandler", New MouseEventArgs(MouseButtons.None, 0, -10000, -10000, 0))
        Mouse("MouseMoveHandler", New MouseEventArgs(MouseButtons.None, 0, CInt(P.X), CInt(P.Y), 0))
        Mouse("MouseDownHandler", New MouseEventArgs(Button, 1, CInt(P.X), CInt(P.Y), 0))
        Mouse("MouseUpHandler", New MouseEventArgs(Button, 1, CInt(P.X), CInt(P.Y), 0))
    End Sub
    Private Sub Mouse(Handler As String, E As MouseEventArgs)
        GetType(mw).GetMethod(Handler, Flags).Invoke(W, {W.MW_Anzeige, E})
    End Sub

    ''' <summary>A value typed into a field that reports to its own Changed handlers.</summary>
    Public Sub Type_Value(C As NumericUpDownControl, V As Double)
        GetType(NumericUpDownControl).GetMethod("User_Value", Flags).Invoke(C, {V, ""})
    End Sub

    ''' <summary>The preview (MW_BTN_Preview) and its cutting moves.</summary>
    Public Function Simulated_Cuts() As List(Of Point4D)
        Gcode = New c_Gcode(True)
        Command(W.MW_BTN_Preview)
        Return Gcode.Sim.Where(Function(P) Not P.IsRapid).Select(Function(P) P.Point).ToList
    End Function

    ''' <summary>The cutting moves of the last simulation, each from the point before it.</summary>
    Public Function Cut_Moves() As List(Of Segment2)
        Cut_Moves = New List(Of Segment2)
        For I As Integer = 1 To Gcode.Sim.Count - 1
            If Not Gcode.Sim(I).IsRapid Then Cut_Moves.Add(New Segment2(Gcode.Sim(I - 1).Point, Gcode.Sim(I).Point))
        Next
    End Function

    ''' <summary>
    ''' A tool made in the tool list as the user makes one: a new row, then its type, diameter and
    ''' angle. It becomes the selected tool. Dispose gives the list back as it was.
    ''' </summary>
    Public Class New_Tool : Implements IDisposable
        Private ReadOnly Items As List(Of Tool2) = TLS.Items.ToList
        Private ReadOnly Selected As String = TLS.Tool
        Public ReadOnly Name As String
        Public Sub New(Kind As ToolType, D As Double, Optional Angle As Double = Double.MinValue)
            TLS.Create_New_Tool(False)
            TLS.Upd_From_S(ToolProperty.Type, Kind.ToString)
            TLS.Upd_From_D(ToolProperty.Diameter, D)
            If Angle <> Double.MinValue Then TLS.Upd_From_D(ToolProperty.Angle, Angle)
            Name = TLS.Tool
        End Sub
        Public Sub Dispose() Implements IDisposable.Dispose
            TLS.Items = Items
            TLS.Tool = Selected
        End Sub
    End Class
End Module

Public Class JobTests

#Region "Project, selection, order"

    <Fact> Public Sub ProjectWithDrawingAndItemReadsBack()
        Fresh()
        DXF.Create_Rectangle(0, 0, 0, 40, 20)
        Drawing_Done()
        Dim Item As MachiningItem = OBJ.Neu(Rectangle(0, 0, 40, 20), ContourKind.Part)
        Dim D As String = Path.Combine(ProgramStart.Temp_Dir(), "part.e12")
        Projekt_Speichern(D, False)
        OBJ = New c_Fräsobjekte
        DXF = New DxfDocument(Nothing)
        Projekt_Öffnen(D, False)
        Assert.Equal(4, DXF.C_Lines)
        Assert.Equal(40, DXF.Bereich.MaxCorner.X, 6)
        Dim Back As MachiningItem = Assert.Single(OBJ.Items)
        Assert.Equal(ContourKind.Part, Back.Kind)
        Assert.Equal(Item.RoughTool, Back.RoughTool)
        Assert.Equal(Box(Item.OffsetOutline).MinCorner.X, Box(Back.OffsetOutline).MinCorner.X, 6)
        Assert.Equal(Box(Item.Outline).MaxCorner.Y, Box(Back.Outline).MaxCorner.Y, 6)
    End Sub

    <Fact> Public Sub ProjectSavedOntoAFullDiskIsNotTakenAsSaved()
        Fresh()
        OBJ.Neu(Rectangle(0, 0, 40, 20), ContourKind.Part)
        ' /dev/full takes the open, then refuses every byte, as a full disk does.
        Assert.ThrowsAny(Of IOException)(Sub() Projekt_Speichern("/dev/full", False))
    End Sub

    <Fact> Public Sub SelectedItemShiftsAndTurnsAsAWhole()
        Fresh()
        OBJ.Neu(Rectangle(0, 0, 40, 20), ContourKind.Part)
        OBJ.Deselect_All()
        W.Anzeige_Skalieren()
        Click(20, 0)
        Dim Item As MachiningItem = OBJ.SEL_Item
        Assert.NotNull(Item)
        Dim R As Double = T_D(Item.RoughTool) / 2
        Command(W.MW_UD_T_Move_X, 15)
        ' The angle field counts clockwise: -90 turns a quarter to the left about the centre (35, 10).
        Command(W.MW_UD_T_Move_A, -90)
        Dim B As BoundingBox = Box(Item.Outline)
        Assert.Equal(25, B.MinCorner.X, 6)
        Assert.Equal(45, B.MaxCorner.X, 6)
        Assert.Equal(-10, B.MinCorner.Y, 6)
        Assert.Equal(30, B.MaxCorner.Y, 6)
        Assert.Equal(120, Item.Outline.Copy(False, True).Länge(), 6)
        ' The toolpath went with it, still one tool radius outside.
        Assert.Equal(25 - R, Box(Item.OffsetOutline).MinCorner.X, 2)
        Assert.Equal(30 + R, Box(Item.OffsetOutline).MaxCorner.Y, 2)
    End Sub

    <Fact> Public Sub OrderOptimisationTakesTheNearestItemNext()
        Fresh()
        Dim Far As MachiningItem = OBJ.Neu(Rectangle(200, 0, 10, 10), ContourKind.Part)
        Dim Near As MachiningItem = OBJ.Neu(Rectangle(10, 0, 10, 10), ContourKind.Part)
        Dim Middle As MachiningItem = OBJ.Neu(Rectangle(100, 0, 10, 10), ContourKind.Part)
        OBJ.Reihenfolgeoptimierung()
        Assert.Equal(1, Near.Order_Soll)
        Assert.Equal(2, Middle.Order_Soll)
        Assert.Equal(3, Far.Order_Soll)
    End Sub

    <Fact> Public Sub ItemsClickedInOrderModeAreNumberedAsTheDialogSays()
        Fresh()
        Dim Rect As MachiningItem = OBJ.Neu(Rectangle(0, 0, 40, 20), ContourKind.Part)
        Dim Square As MachiningItem = OBJ.Neu(Rectangle(60, 0, 10, 10), ContourKind.Part)
        W.Anzeige_Skalieren()
        AM_Start(MachiningMode.Order)
        Dim D As dlg_Order = CType(Default_Form("dlg_Order"), dlg_Order)
        Press(D.OR_BTN_Reset)
        Press(D.OR_BTN_From_Start)
        Click(20, 0) : Click(65, 0)
        Assert.Equal({1.0, 2.0}, {Rect.Order_Soll, Square.Order_Soll})
        ' From the end the first click takes the last number.
        Press(D.OR_BTN_Fom_End)
        Click(20, 0) : Click(65, 0)
        Assert.Equal({2.0, 1.0}, {Rect.Order_Soll, Square.Order_Soll})
        D.Close()
    End Sub

#End Region

#Region "Mouse and transforms"

    <Fact> Public Sub ClickOnADrawnRectangleInPartModeMakesAnOutsideContour()
        Dim Item As MachiningItem = Clicked_Rectangle(MachiningMode.Part)
        Assert.Equal(ContourKind.Part, Item.Kind)
        Dim R As Double = T_D(Item.RoughTool) / 2
        Dim B As BoundingBox = Box(Item.OffsetOutline)
        Assert.Equal(-R, B.MinCorner.X, 2)
        Assert.Equal(-R, B.MinCorner.Y, 2)
        Assert.Equal(40 + R, B.MaxCorner.X, 2)
        Assert.Equal(20 + R, B.MaxCorner.Y, 2)
        ' The tool keeps its radius off the rectangle all the way round, corners included.
        Assert.All(Along(Item.OffsetOutline), Sub(P) Assert.True(Outside_Of(P, 0, 0, 40, 20) > R - 0.01))
    End Sub

    <Fact> Public Sub TilingTwoByThreeGivesSixItemsAtTheSpacing()
        Fresh()
        OBJ.Neu(Rectangle(0, 0, 40, 20), ContourKind.Part)
        W.Anzeige_Skalieren()
        AM_Start(MachiningMode.T_Tile)
        Command(W.MW_UD_T_Tile_AX, 2)
        Command(W.MW_UD_T_Tile_AY, 3)
        Command(W.MW_UD_T_Tile_X, 50)
        Command(W.MW_UD_T_Tile_Y, 30)
        Command(W.MW_BTN_T_Tile_Confirm)
        Assert.Equal(6, OBJ.Items.Count)
        Assert.DoesNotContain(OBJ.Items, Function(I) I.TMP)
        Dim Corners = OBJ.Items.Select(Function(I) Box(I.Outline).MinCorner).Select(Function(P) (Math.Round(P.X, 6), Math.Round(P.Y, 6))).OrderBy(Function(P) P.Item2).ThenBy(Function(P) P.Item1).ToList
        Assert.Equal({(0.0, 0.0), (50.0, 0.0), (0.0, 30.0), (50.0, 30.0), (0.0, 60.0), (50.0, 60.0)}, Corners)
    End Sub

    <Fact> Public Sub FlipMirrorsTheSelectionAcrossTheVerticalAxis()
        Fresh()
        Dim K As New Contour
        K.Add(New Point4D(0, 0, 0, 0)) : K.Add(New Point4D(30, 0, 0, 0)) : K.Add(New Point4D(0, 20, 0, 0))
        K.Close()
        Dim Item As MachiningItem = OBJ.Neu(K, ContourKind.Part)
        W.Anzeige_Skalieren()
        AM_Start(MachiningMode.T_Flip)
        ' On the vertical axis through the centre of the selection (about 15, 10; its toolpath
        ' counts too) the mouse takes the X mirror.
        Click(15, 25)
        Dim Pts = Item.Outline.Points.Take(Item.Outline.Count).ToList
        Assert.Contains(Pts, Function(P) Math.Abs(P.X - 30) < 0.001 AndAlso Math.Abs(P.Y - 20) < 0.001)
        Assert.DoesNotContain(Pts, Function(P) Math.Abs(P.X) < 0.001 AndAlso Math.Abs(P.Y - 20) < 0.001)
        Assert.Equal(0, Box(Item.Outline).MinCorner.X, 3)
        Assert.Equal(30, Box(Item.Outline).MaxCorner.X, 3)
    End Sub

#End Region

#Region "Text"

    ''' <summary>A click in text mode, then "AB", Enter, "A" typed in DejaVu Sans, centred.</summary>
    Private Shared Sub Two_Line_Text()
        Fresh()
        AM_Start(MachiningMode.Text)
        Click(50, 50)
        Assert.NotNull(TXT)
        Command(W.MW_LST_Text_Font, 0, "DejaVu Sans")
        TXT.Add_Str("AB" & vbCr & "A")
        Command(W.MW_BTN_Text_Center)
    End Sub

    <Fact> Public Sub SecondTextLineIsOneLineSpaceLowerAndCentred()
        Two_Line_Text()
        Dim T As List(Of _Char) = TXT.Text
        Dim Anchor As Point4D = TXT.K_Base.Points(1)
        Assert.Equal(5, T.Count)
        Assert.Equal(1, T(3).Zeile)
        Assert.Equal(T(0).Pos.Y - TXT.Line_Space / 100 * TXT.Size, T(3).Pos.Y, 6)
        ' Each line, from its first character to its end, is centred on the click.
        Assert.Equal(Anchor.X, (T(0).Pos.X + T(2).Pos.X) / 2, 6)
        Assert.Equal(Anchor.X, (T(3).Pos.X + T(4).Pos.X) / 2, 6)
        Assert.True(T(3).Pos.X > T(0).Pos.X)
    End Sub

    <Fact> Public Sub FinishedTextBecomesEngravingsThatProgram()
        Two_Line_Text()
        Dim Area As BoundingBox = TXT.Bereich
        Dim Tiefe As Double = TXT.Tiefe
        Command(W.MW_BTN_Text_OK)
        Assert.Null(TXT)
        Assert.True(OBJ.Items.Count >= 3)
        Assert.All(OBJ.Items, Sub(I) Assert.Equal(ContourKind.Engraving, I.Kind))
        Dim Cut As List(Of Point4D) = Simulated_Cuts()
        Assert.Equal(-Tiefe, Cut.Min(Function(P) P.Z), 3)
        Assert.All(Cut, Sub(P) Assert.True(Area.Inside(P, 0.01)))
    End Sub

#End Region

#Region "Machining jobs"

    <Fact> Public Sub InsideContourRunsInsideTheHole()
        Dim Item As MachiningItem = Clicked_Rectangle(MachiningMode.Hole)
        Assert.Equal(ContourKind.Hole, Item.Kind)
        Dim R As Double = T_D(Item.RoughTool) / 2
        Dim Cut As List(Of Point4D) = Simulated_Cuts()
        Assert.Equal(R, Cut.Min(Function(P) P.X), 2)
        Assert.Equal(40 - R, Cut.Max(Function(P) P.X), 2)
        Assert.Equal(20 - R, Cut.Max(Function(P) P.Y), 2)
    End Sub

    <Fact> Public Sub EngravingFollowsTheOpenLine()
        Fresh()
        Dim K As New Contour
        K.Add(New Point4D(0, 0, 0, 0)) : K.Add(New Point4D(30, 0, 0, 0)) : K.Add(New Point4D(30, 10, 0, 0))
        DXF.Add_Kontur(K, DXF.Add_Layer("0", Nothing, 0))
        Drawing_Done()
        AM_Start(MachiningMode.Engraving)
        Click(15, 0)
        Assert.Equal(ContourKind.Engraving, Assert.Single(OBJ.Items).Kind)
        Dim Cut As List(Of Point4D) = Simulated_Cuts()
        Assert.All(Cut, Sub(P) Assert.True(K.Abstand(P, Double.MaxValue) < 0.01))
        Assert.Contains(Cut, Function(P) P.Z < 0 AndAlso _Punkt.Distance2D(P, New Point4D(0, 0, 0, 0)) < 0.01)
        Assert.Contains(Cut, Function(P) P.Z < 0 AndAlso _Punkt.Distance2D(P, New Point4D(30, 10, 0, 0)) < 0.01)
    End Sub

    <Fact> Public Sub DrillingPlungesAtTheClickedCorner()
        Fresh()
        Using Drill As New New_Tool(ToolType.Bohrer, 5)
            DXF.Create_Rectangle(0, 0, 0, 40, 20)
            Drawing_Done()
            AM_Start(MachiningMode.Drill)
            Click(39, 19)
            Dim Item As MachiningItem = Assert.Single(OBJ.Items)
            Assert.Equal(ContourKind.Drill, Item.Kind)
            Assert.Equal(Drill.Name, Item.RoughTool)
            Dim Cut As List(Of Point4D) = Simulated_Cuts()
            Assert.All(Cut, Sub(P) Assert.True(_Punkt.Distance2D(P, New Point4D(40, 20, 0, 0)) < 0.001))
            Assert.True(Cut.Min(Function(P) P.Z) < 0)
        End Using
    End Sub

    <Fact> Public Sub PocketWithAnIslandClearsAroundTheIsland()
        Fresh()
        Dim Pocket As MachiningItem = OBJ.Neu(Rectangle(0, 0, 60, 40), ContourKind.Hole)
        Dim Island As MachiningItem = OBJ.Neu(Rectangle(25, 15, 10, 10), ContourKind.Part)
        Press(W.MW_BTN_Island)
        Assert.True(Pocket.Räumen)
        Assert.Equal(0, Island.Is_Insel_Of)
        Dim R As Double = T_D(Pocket.RoughTool) / 2
        Dim Cut As List(Of Point4D) = Simulated_Cuts()
        Dim Deep As Double = Cut.Min(Function(P) P.Z)
        Dim Moves As List(Of Segment2) = Cut_Moves()
        ' Nothing enters the island; the floor is cleared on every side of it.
        Assert.All(Moves, Sub(L) Assert.True(Outside_Of(_Linie.Interp_2D(L, 0.5), 25, 15, 35, 25) > R - 0.01))
        Assert.All(Cut, Sub(P) Assert.True(Outside_Of(P, 25, 15, 35, 25) > R - 0.01))
        For Each C As Point4D In {New Point4D(10, 20, 0, 0), New Point4D(50, 20, 0, 0), New Point4D(30, 5, 0, 0), New Point4D(30, 35, 0, 0)}
            Assert.Contains(Moves, Function(L) L.StartPoint.Z = Deep AndAlso L.EndPoint.Z = Deep AndAlso _Linie.Distance2D(L, C) < 2)
        Next
    End Sub

    <Fact> Public Sub CarveFollowsTheMiddleOfTheShape()
        Fresh()
        Using VBit As New New_Tool(ToolType.Gravur, 20, 90)
            DXF.Create_Rectangle(0, 0, 0, 40, 10)
            Drawing_Done()
            AM_Start(MachiningMode.Carve)
            Click(20, 0)
            Click(20, 5)
            Dim Item As MachiningItem = Assert.Single(OBJ.Items)
            Assert.Equal(ContourKind.Carve, Item.Kind)
            Dim Cut As List(Of Point4D) = Simulated_Cuts()
            ' A 90° bit reaches the half width, 5, as its depth on the centre line.
            Dim Deep As Point4D = Cut.OrderBy(Function(P) P.Z).First
            Assert.Equal(-5, Deep.Z, 1)
            Assert.Equal(5, Deep.Y, 1)
            Assert.All(Cut, Sub(P) Assert.True(P.Y >= -0.01 AndAlso P.Y <= 10.01))
        End Using
    End Sub

    <Fact> Public Sub ChamferToolRunsItsTipAlongTheEdge()
        Fresh()
        Using Chamfer As New New_Tool(ToolType.Fase, 10, 90)
            TLS.Upd_From_D(ToolProperty.Tip_Dia, 1)
            DXF.Create_Rectangle(0, 0, 0, 40, 20)
            Drawing_Done()
            AM_Start(MachiningMode.Part)
            Click(20, 0)
            Dim Item As MachiningItem = Assert.Single(OBJ.Items)
            Type_Value(W.MW_UD_Depth, 2)
            Assert.Equal(2, Item.Tiefe_Soll)
            Dim Cut As List(Of Point4D) = Simulated_Cuts()
            Assert.Equal(-0.5, Cut.Min(Function(P) P.X), 2)
            Assert.Equal(20.5, Cut.Max(Function(P) P.Y), 2)
            Assert.Equal(-2, Cut.Min(Function(P) P.Z), 3)
        End Using
    End Sub

    <Fact> Public Sub TabLiftsTheToolOverItsPlaceAlsoAfterALeadIn()
        Dim Item As MachiningItem = Clicked_Rectangle(MachiningMode.Part)
        Dim R As Double = T_D(Item.RoughTool) / 2
        AM_Start(MachiningMode.Tab)
        Click(20, -R)
        Assert.Equal(1, Item.Bridges.Count)
        For Each Lead_In As Boolean In {False, True}
            If Lead_In Then
                ' Back in the drawing and the item selected, the start on its right edge, then the
                ' lead-in point 10 off it: the tab stays.
                W.PM_Start(PathMode.DXF)
                AM_Start(MachiningMode.Selektieren)
                Click(40 + R, 10)
                AM_Start(MachiningMode.Lead_In)
                Click(40 + R, 10)
                Click(50 + R, 10)
                Assert.True(Item.Has_Anfahrpunkt)
            End If
            Dim Cut As List(Of Point4D) = Simulated_Cuts()
            Dim Deep As Double = Cut.Min(Function(P) P.Z)
            ' No move at full depth passes over the tab.
            Assert.DoesNotContain(Cut_Moves(), Function(L) L.EndPoint.Z = Deep AndAlso _Linie.Distance2D(L, New Point4D(20, -R, 0, 0)) < 0.01)
            Assert.Contains(Cut, Function(P) P.Z = Deep AndAlso Math.Abs(P.Y + R) < 0.01 AndAlso Math.Abs(P.X - 20) > Item.BridgeLength / 2 + 1)
        Next
        ' From the lead-in point the tool goes to the start first.
        Dim Start As Point4D = Gcode.Sim.First(Function(P) Not P.IsRapid AndAlso P.Point.X < 50 + R - 0.01).Point
        Assert.Equal(40 + R, Start.X, 2)
        Assert.Equal(10, Start.Y, 2)
    End Sub

    <Fact> Public Sub LayerNamesMakePartHoleAndDrill()
        Fresh()
        Using Drill As New New_Tool(ToolType.Bohrer, 5)
            ' The mill is the current tool again; the drilling finds the drill by its diameter.
            TLS.Select_Index(0)
            DXF.Layer = DXF.Add_Layer("PART", Nothing, 0) : DXF.Create_Rectangle(0, 0, 0, 60, 40)
            DXF.Layer = DXF.Add_Layer("HOLE", Nothing, 0) : DXF.Create_Rectangle(10, 10, 0, 15, 10)
            DXF.Create_Kreissegment(45, 20, 2.5, 0, 360, DXF.Add_Layer("DRILL", Nothing, 0), False)
            Drawing_Done()
            ' Open_File runs this once the user agrees to the layer mode (Autosearch.Check).
            Layermode(DXF)
            Assert.Equal("", Pending_Message())
            Dim Kinds = OBJ.Items.Select(Function(I) I.Kind).OrderBy(Function(K) K).ToList
            Assert.Equal({ContourKind.Part, ContourKind.Hole, ContourKind.Drill}.OrderBy(Function(K) K), Kinds)
            Dim Hole As MachiningItem = OBJ.List_Items(ContourKind.Hole, False).Single
            Assert.Equal(25, Box(Hole.Outline).MaxCorner.X, 3)
            Dim Bohrung As MachiningItem = OBJ.List_Items(ContourKind.Drill, False).Single
            Assert.Equal(Drill.Name, Bohrung.RoughTool)
            Assert.Equal(45, Bohrung.Outline.First.X, 2)
            Assert.Equal(20, Bohrung.Outline.First.Y, 2)
            Dim Cut As List(Of Point4D) = Simulated_Cuts()
            Assert.Contains(Cut, Function(P) P.Z < 0 AndAlso _Punkt.Distance2D(P, New Point4D(45, 20, 0, 0)) < 0.01)
            Assert.True(Cut.Min(Function(P) P.X) < 0)
            Assert.Contains(Cut, Function(P) P.Z < 0 AndAlso Math.Abs(P.X - (25 - T_R(Hole.RoughTool))) < 0.01)
        End Using
    End Sub

    <Fact> Public Sub DowelOnItsLayerIsMilledAsASlot()
        Fresh()
        ' Fields: tool (none: the current one), dowel diameter 40, depth 5, width 6.
        DXF.Layer = DXF.Add_Layer("DOWEL TOP;;40;5;6", Nothing, 0)
        DXF.Create_Rectangle(10, 10, 0, 40, 6)
        Drawing_Done()
        Layermode(DXF)
        Dim Item As MachiningItem = Assert.Single(OBJ.Items)
        Assert.Equal(ContourKind.Dowel, Item.Kind)
        Dim RT As Double = T_R(Item.RoughTool)
        Dim Cut As List(Of Point4D) = Simulated_Cuts()
        Assert.Equal(-5, Cut.Min(Function(P) P.Z), 3)
        Assert.Equal(10 + RT, Cut.Min(Function(P) P.X), 2)
        Assert.Equal(50 - RT, Cut.Max(Function(P) P.X), 2)
        Assert.All(Cut, Sub(P) Assert.True(P.Y >= 10 + RT - 0.01 AndAlso P.Y <= 16 - RT + 0.01))
    End Sub

    <Fact> Public Sub MitreClickedOnAnEdgeIsCutAlongIt()
        Fresh()
        DXF.Create_Rectangle(0, 0, 0, 100, 40)
        Drawing_Done()
        AM_Start(MachiningMode.Gehrung)
        Click(50, 0)
        Dim Item As MachiningItem = Assert.Single(OBJ.Items)
        Assert.Equal(ContourKind.Gehrung, Item.Kind)
        Dim R As Double = T_R(Item.RoughTool)
        Dim Cut As List(Of Point4D) = Simulated_Cuts()
        Dim Dicke As Double = -Cut.Min(Function(P) P.Z)
        Assert.True(Dicke > 0)
        Assert.All(Cut, Sub(P) Assert.True(P.X >= -R - 0.01 AndAlso P.X <= 100 + R + 0.01 AndAlso Math.Abs(P.Y) <= Dicke + R + 0.01))
        Assert.True(Cut.Max(Function(P) P.X) - Cut.Min(Function(P) P.X) > 99)
    End Sub

    <Fact> Public Sub ItemsBecomeDrawingLinesOfTheirToolpaths()
        Fresh()
        Dim A As MachiningItem = OBJ.Neu(Rectangle(0, 0, 40, 20), ContourKind.Part)
        Dim B As MachiningItem = OBJ.Neu(Rectangle(60, 0, 10, 10), ContourKind.Hole)
        Command(W.MW_MNU_OBJ_2_DRW)
        Dim Layer As Integer = DXF.Layers.FindIndex(Function(L) L.Name = "Offsets")
        Assert.True(Layer >= 0)
        Dim Lines = DXF.Lines.Take(DXF.C_Lines).Where(Function(L) L.Layer = Layer).ToList
        Assert.Equal(A.OffsetOutline.Count - 1 + B.OffsetOutline.Count - 1, Lines.Count)
        Assert.Equal(2, Lines.Select(Function(L) L.OBJ).Distinct.Count)
        Dim R As Double = T_D(A.RoughTool) / 2
        Assert.Equal(-R, DXF.Bereich.MinCorner.X, 2)
        Assert.Equal(70 - R, DXF.Bereich.MaxCorner.X, 2)
    End Sub

    <Fact> Public Sub DrawingFromItemsWithNothingSelectedOnlyTellsSo()
        Fresh()
        OBJ.Neu(Rectangle(0, 0, 40, 20), ContourKind.Part)
        OBJ.Deselect_All()
        Command(W.MW_MNU_OBJ_2_DRW)
        Assert.Equal("MSG_Nothing_Selected", Pending_Message())
        Assert.Equal(0, DXF.C_Lines)
    End Sub

    <Fact> Public Sub HalfpipeOnAnOutlineWithoutAxisCutsNothingAndDoesNotFail()
        Fresh()
        Dim K As New Contour
        K.Add(New Point4D(0, 0, 0, 0)) : K.Add(New Point4D(47, 0, 0, 0)) : K.Add(New Point4D(13, 29, 0, 0))
        K.Close()
        DXF.Add_Kontur(K, DXF.Add_Layer("0", Nothing, 0))
        Drawing_Done()
        Dim Item As MachiningItem = OBJ.Neu(K, ContourKind.Hole)
        Item.Change_Räumstatus(True)
        Item.Räumstrategie = PocketKind.Halfpipe
        Item.Neuberechnen(True, True, True, True)
        Assert.Equal(0, Item.HalfpipeAxis.Count)
        Gcode = New c_Gcode(True)
        Item.Prog_Räumen()
        Assert.DoesNotContain(Gcode.Sim, Function(P) Not P.IsRapid AndAlso P.Point.Z < 0)
    End Sub

    <Fact> Public Sub HoleSmallerThanTheToolIsMarkedTooTight()
        Fresh()
        DXF.Create_Rectangle(0, 0, 0, 2, 2)
        Drawing_Done()
        AM_Start(MachiningMode.Hole)
        Click(1, 0)
        Dim Item As MachiningItem = Assert.Single(OBJ.Items)
        Assert.True(T_D(Item.RoughTool) > 2)
        Assert.True(Item.Too_Tight)
    End Sub

#End Region

End Class
