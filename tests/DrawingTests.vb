Imports System.IO
Imports Calleza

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

    Private Shared Function Imported() As DxfDocument
        ProgramStart.Ensure()
        Dim D As String = Path.Combine(ProgramStart.Temp_Dir(), "sample.dxf")
        File.WriteAllText(D, Sample)
        Dim DXF As New DxfDocument(Nothing)
        DXF.Import(D)
        Return DXF
    End Function

    <Fact> Public Sub DxfImportReadsEveryEntityKind()
        Dim DXF As DxfDocument = Imported()
        Assert.Contains(DXF.Layers, Function(L) L.Name = "PART")
        Assert.Equal(3, DXF.Kreise.Count)   ' the bulge, the arc and the circle
        Assert.Single(DXF.Texts)
        Assert.Equal(0, DXF.Bereich.MinCorner.X, 6)
        Assert.Equal(203, DXF.Bereich.MaxCorner.X, 3)
    End Sub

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
        A.Merge(B, New Point4D(1000, 0, 0, 0))
        Assert.Equal(2 * Lines, A.C_Lines)
        Assert.Equal(1203, A.Bereich.MaxCorner.X, 3)
    End Sub

    <Fact> Public Sub AFileThatIsNoDrawingIsRefused()
        ProgramStart.Ensure()
        Dim D As String = Path.Combine(ProgramStart.Temp_Dir(), "empty.dxf")
        File.WriteAllText(D, "not a drawing")
        Dim DXF As New DxfDocument(Nothing)
        DXF.Import(D)
        Assert.Equal(0, DXF.C_Lines)
    End Sub
End Class
