Imports System.IO
Imports Calleza

''' <summary>
''' Tests of DxfDocument reading DXF and SVG files, writing DXF and project binaries, merging
''' drawings and hiding or locking layers. Most tests build their own document from the Sample text
''' through Imported, so they share no drawing; the layer test and the editor test work on the
''' program's global DXF and main window instead.
''' </summary>
Public Class DrawingTests
    ' A line, a closed polyline with one bulge (a half circle), an arc, a circle and a text, in mm ($INSUNITS 4).
    Private Const Sample As String = "0" & vbLf & "SECTION" & vbLf & "2" & vbLf & "HEADER" & vbLf & "9" & vbLf & "$INSUNITS" & vbLf & "70" & vbLf & "4" & vbLf & "0" & vbLf & "ENDSEC" & vbLf &
        "0" & vbLf & "SECTION" & vbLf & "2" & vbLf & "ENTITIES" & vbLf &
        "0" & vbLf & "LINE" & vbLf & "8" & vbLf & "PART" & vbLf & "10" & vbLf & "0" & vbLf & "20" & vbLf & "0" & vbLf & "11" & vbLf & "50" & vbLf & "21" & vbLf & "0" & vbLf &
        "0" & vbLf & "LWPOLYLINE" & vbLf & "8" & vbLf & "0" & vbLf & "90" & vbLf & "2" & vbLf & "70" & vbLf & "1" & vbLf & "10" & vbLf & "0" & vbLf & "20" & vbLf & "10" & vbLf & "42" & vbLf & "1" & vbLf & "10" & vbLf & "20" & vbLf & "20" & vbLf & "10" & vbLf &
        "0" & vbLf & "ARC" & vbLf & "8" & vbLf & "0" & vbLf & "10" & vbLf & "100" & vbLf & "20" & vbLf & "0" & vbLf & "40" & vbLf & "5" & vbLf & "50" & vbLf & "0" & vbLf & "51" & vbLf & "90" & vbLf &
        "0" & vbLf & "CIRCLE" & vbLf & "8" & vbLf & "0" & vbLf & "10" & vbLf & "200" & vbLf & "20" & vbLf & "0" & vbLf & "40" & vbLf & "3" & vbLf &
        "0" & vbLf & "TEXT" & vbLf & "8" & vbLf & "0" & vbLf & "10" & vbLf & "0" & vbLf & "20" & vbLf & "50" & vbLf & "40" & vbLf & "2.5" & vbLf & "1" & vbLf & "Hello" & vbLf &
        "0" & vbLf & "ENDSEC" & vbLf & "0" & vbLf & "EOF" & vbLf

    ''' <summary>
    ''' The document is built with Nothing, not a BinaryFile as in DrawingStoredInAProjectReadsBack,
    ''' so it starts empty and takes its content from the import. ProgramStart.Ensure runs first so
    ''' that Temp_Dir and the import find the program started.
    ''' </summary>
    Private Shared Function Imported() As DxfDocument
        ProgramStart.Ensure()
        Dim D As String = Path.Combine(ProgramStart.Temp_Dir(), "sample.dxf")
        File.WriteAllText(D, Sample)
        Dim DXF As New DxfDocument(Nothing)
        DXF.Import(D)
        Return DXF
    End Function

    ''' <summary>
    ''' The polyline's bulge of 1 turns its first segment, from (0, 10) to (20, 10), into a half
    ''' circle, which Kreise counts with the ARC and the CIRCLE.
    ''' </summary>
    <Fact> Public Sub DxfImportReadsEveryEntityKind()
        Dim DXF As DxfDocument = Imported()
        Assert.Contains(DXF.Layers, Function(L) L.Name = "PART")
        Assert.Equal(3, DXF.Kreise.Count)   ' the bulge, the arc and the circle
        Assert.Single(DXF.Texts)
        ' The left edge 0 comes from the LINE, the polyline and the TEXT; the right edge 203 is
        ' the circle's centre 200 plus its radius 3.
        Assert.Equal(0, DXF.Bereich.MinCorner.X, 6)
        Assert.Equal(203, DXF.Bereich.MaxCorner.X, 3)
    End Sub

    ''' <summary>
    ''' Only the line count and the right edge of 203 are compared after the round trip through a
    ''' written DXF file.
    ''' </summary>
    <Fact> Public Sub DxfExportAndImportAgainKeepsTheLines()
        Dim DXF As DxfDocument = Imported()
        Dim D As String = Path.Combine(ProgramStart.Temp_Dir(), "again.dxf")
        DXF.Export(D, False)
        Dim Again As New DxfDocument(Nothing)
        Again.Import(D)
        Assert.Equal(DXF.C_Lines, Again.C_Lines)
        Assert.Equal(DXF.Bereich.MaxCorner.X, Again.Bereich.MaxCorner.X, 3)
    End Sub

    <Fact> Public Sub DrawingStoredInAProjectReadsBack()
        Dim DXF As DxfDocument = Imported()
        Dim D As String = Path.Combine(ProgramStart.Temp_Dir(), "drawing.bin")
        ' The second argument of BinaryFile picks the direction: False here for writing with OS,
        ' True below for the constructor that reads a drawing back. W is closed before the same
        ' file is opened again.
        Dim W As New BinaryFile(D, False)
        DXF.OS(W)
        W.Close()
        Dim R As New BinaryFile(D, True)
        Dim Back As New DxfDocument(R)
        R.Close()
        Assert.Equal(DXF.C_Lines, Back.C_Lines)
        Assert.Equal(DXF.Layers.Count, Back.Layers.Count)
        Assert.Equal(DXF.Kreise.Count, Back.Kreise.Count)
    End Sub

    <Fact> Public Sub MergingShiftsTheSecondDrawing()
        Dim A As DxfDocument = Imported()
        Dim B As DxfDocument = Imported()
        Dim Lines As Integer = A.C_Lines
        ' B is added shifted by 1000 in X, so A holds twice its lines and its right edge moves
        ' from 203 to 1203.
        A.Merge(B, New Point4D(1000, 0, 0, 0))
        Assert.Equal(2 * Lines, A.C_Lines)
        Assert.Equal(1203, A.Bereich.MaxCorner.X, 3)
    End Sub

    ''' <summary>
    ''' A text that is not a DXF file goes through Import without an exception and leaves the
    ''' drawing with no lines.
    ''' </summary>
    <Fact> Public Sub AFileThatIsNoDrawingIsRefused()
        ProgramStart.Ensure()
        Dim D As String = Path.Combine(ProgramStart.Temp_Dir(), "empty.dxf")
        File.WriteAllText(D, "not a drawing")
        Dim DXF As New DxfDocument(Nothing)
        DXF.Import(D)
        Assert.Equal(0, DXF.C_Lines)
    End Sub

    ''' <summary>A tick in the layers dialog's HIDDEN or LOCKED column, reported to its Changed handler.</summary>
    Private Shared Sub Tick(Layer As _Layer, Column As String)
        ' The program's default dlg_Layers is reached through My.MyProject.Forms by reflection.
        ' OnLayerChanged is then called directly with an active left-button eInfo for that layer
        ' and column, so the dialog never has to be shown.
        Dim T As Type = GetType(DxfDocument).Assembly.GetType("My.MyProject")
        Dim Forms As Object = T.GetProperty("Forms", System.Reflection.BindingFlags.NonPublic Or System.Reflection.BindingFlags.Static).GetValue(Nothing)
        Dim D As dlg_Layers = CType(Forms.GetType().GetProperty("dlg_Layers").GetValue(Forms), dlg_Layers)
        D.OnLayerChanged(New eInfo(D.LL_LST_Layers) With {.Tag_O = Layer, .Spalte_Tag_S = Column, .Aktiv = True, .Button = MouseButtons.Left})
    End Sub

    <Fact> Public Sub HidingOrLockingALayerReachesItsLines()
        Fresh()
        ' Add_Layer returns the new layer's index, and setting DXF.Layer to it puts the next
        ' rectangle on that layer. This gives one 10 by 10 rectangle each at X 0, 20 and 40.
        Dim A As Integer = DXF.Add_Layer("A", Nothing, 0) : DXF.Layer = A : DXF.Create_Rectangle(0, 0, 0, 10, 10)
        Dim B As Integer = DXF.Add_Layer("B", Nothing, 0) : DXF.Layer = B : DXF.Create_Rectangle(20, 0, 0, 10, 10)
        Dim C As Integer = DXF.Add_Layer("C", Nothing, 0) : DXF.Layer = C : DXF.Create_Rectangle(40, 0, 0, 10, 10)
        ' The drawing is finished and fitted into the view before any tick, as after a file
        ' import.
        Drawing_Done()
        Tick(DXF.Layers(A), "HIDDEN")
        Tick(DXF.Layers(B), "LOCKED")
        ' Only the first C_Lines entries of Lines are the drawing's lines.
        Dim Lines = DXF.Lines.Take(DXF.C_Lines).ToList
        ' A hidden layer is also locked; a locked one stays visible.
        Assert.All(Lines.Where(Function(L) L.Layer = A), Sub(L) Assert.False(L.Visible OrElse L.Aktiv))
        Assert.All(Lines.Where(Function(L) L.Layer = B), Sub(L) Assert.True(L.Visible AndAlso Not L.Aktiv))
        Assert.All(Lines.Where(Function(L) L.Layer = C), Sub(L) Assert.True(L.Visible AndAlso L.Aktiv))
        ' Three rectangles of four lines each make 12, so the ticks changed flags but added or
        ' removed no line.
        Assert.Equal(12, Lines.Count)
    End Sub

    <Fact> Public Sub SvgPathIsImportedWithItsTransforms()
        ' As the vector renderer imports: Render = True keeps the SVG's Y down and asks no unit.
        ProgramStart.Ensure()
        Dim D As String = Path.Combine(ProgramStart.Temp_Dir(), "shape.svg")
        ' The path runs (0, 0), (10, 0), (10, 5) and back.
        File.WriteAllText(D, "<svg xmlns=""http://www.w3.org/2000/svg""><g transform=""translate(100,50)"">" &
                             "<path transform=""scale(2)"" d=""M 0 0 L 10 0 L 10 5 Z""/></g></svg>")
        Dim SVG As New DxfDocument(Nothing)
        SVG.SVG_Import(D, True)
        ' The inner scale applies first, then the group's shift.
        Assert.Equal(100, SVG.Bereich.MinCorner.X, 6)
        Assert.Equal(50, SVG.Bereich.MinCorner.Y, 6)
        Assert.Equal(120, SVG.Bereich.MaxCorner.X, 6)
        Assert.Equal(60, SVG.Bereich.MaxCorner.Y, 6)
        ' Filled black by default, so it renders as one part.
        Assert.Single(SVG.Render_Items)
    End Sub

    <Fact> Public Sub SmoothQuadraticMirrorsTheLastControlPoint()
        ProgramStart.Ensure()
        Dim D As String = Path.Combine(ProgramStart.Temp_Dir(), "wave.svg")
        ' The T curve's control point is (10, 10) mirrored about (20, 0): (30, -10), so it reaches Y -5.
        File.WriteAllText(D, "<svg xmlns=""http://www.w3.org/2000/svg""><path fill=""none"" stroke=""black"" d=""M 0 0 Q 10 10 20 0 T 40 0""/></svg>")
        Dim SVG As New DxfDocument(Nothing)
        SVG.SVG_Import(D, True)
        ' The Q curve from (0, 0) through control point (10, 10) to (20, 0) peaks at t = 0.5 with
        ' Y 0.25·0 + 0.5·10 + 0.25·0 = 5. The T curve with its mirrored control point (30, −10)
        ' dips to −5 the same way.
        Assert.Equal(-5, SVG.Bereich.MinCorner.Y, 2)
        Assert.Equal(5, SVG.Bereich.MaxCorner.Y, 2)
    End Sub

    <Fact> Public Sub DxfEditorIsHandedAPathItCanOpen()
        Dim DXF As DxfDocument = Imported()
        ' The global editor path is kept and restored in Finally, whatever the assertions do.
        Dim Keep As String = DXF_Editor
        Try
            ' cat ends with 0 only when it reads the file by the path it is handed.
            DXF_Editor = "/bin/cat"
            DXF.Export(AppPaths.Datei.DXF_Edit, True)
            ' The test waits for the editor process the main window holds after the export, so its
            ' exit code is final when read.
            Jobs.W.DXF_Edit_Process.WaitForExit()
            Assert.Equal(0, Jobs.W.DXF_Edit_Process.ExitCode)
        Finally
            ' The main window's T_DXF_Edit timer is stopped so that it does not go on running
            ' after the test.
            Jobs.W.T_DXF_Edit.Stop()
            DXF_Editor = Keep
        End Try
    End Sub
End Class
