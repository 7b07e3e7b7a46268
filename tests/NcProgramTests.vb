Imports Calleza

Public Class NcProgramTests
    Private Shared Function Rectangle(W As Double, H As Double) As Contour
        Dim K As New Contour
        K.Add(New Point4D(0, 0, 0, 0)) : K.Add(New Point4D(W, 0, 0, 0)) : K.Add(New Point4D(W, H, 0, 0)) : K.Add(New Point4D(0, H, 0, 0))
        K.Close()
        Return K
    End Function

    <Fact> Public Sub DefaultPostProcessorWritesRapidAndFeedMoves()
        ProgramStart.Ensure()
        Simulating = False
        Gcode = New c_Gcode(True)
        Gcode.RapidMove(10, 20, 5)
        Gcode.G01(30, 20, -1)
        Dim Code As String = String.Join(vbLf, Gcode.Code)
        ' Depths are positive into the material; the default writes Z upward, four decimals. Before
        ' the first cut no feed or speed is set: an S0 would stop the spindle.
        Assert.Equal("G0 X10.0000 Y20.0000 Z-5.0000", Gcode.Code.First)
        Assert.Contains("G1 X30.0000 Z1.0000", Code)
    End Sub

    <Fact> Public Sub EveryArcLineCarriesItsCentre()
        ' Controllers read I and J afresh on each arc line; two half circles both have J 0.
        ProgramStart.Ensure()
        Simulating = False
        Gcode = New c_Gcode(True)
        Gcode.RapidMove(10, 0, 1)
        Gcode.G23(New Point4D(0, 0, 0, 0), New Point4D(-10, 0, 0, 0), False)
        Gcode.G23(New Point4D(0, 0, 0, 0), New Point4D(10, 0, 0, 0), False)
        Assert.All(Gcode.Code.Skip(1), Sub(L) Assert.Matches(" I-?\d.* J-?\d", L))
        Assert.Equal(3, Gcode.Code.Count)
    End Sub

    <Fact> Public Sub OutsideContourOfARectangleIsSimulated()
        ' The preview (MW_BTN_Preview) runs Programmieren as the menu does, with Sim set.
        ProgramStart.Ensure()
        OBJ = New c_Fräsobjekte
        PM = PathMode.DXF
        Dim Item As MachiningItem = OBJ.Neu(Rectangle(20, 10), ContourKind.Part)
        Dim R As Double = T_D(Item.RoughTool) / 2
        Programmieren(True, False)
        Dim Cut = Gcode.Sim.Where(Function(P) Not P.IsRapid).Select(Function(P) P.Point).ToList
        ' The tool runs outside the rectangle, one tool radius off its edges, down to the depth.
        Assert.Equal(-R, Cut.Min(Function(P) P.X), 2)
        Assert.Equal(20 + R, Cut.Max(Function(P) P.X), 2)
        Assert.Equal(10 + R, Cut.Max(Function(P) P.Y), 2)
        Assert.True(Cut.Min(Function(P) P.Z) < 0)
        ' Each move is in the preview once, and the program time adds up.
        For I As Integer = 1 To Gcode.Sim.Count - 1
            Assert.NotSame(Gcode.Sim(I - 1), Gcode.Sim(I))
        Next
        Assert.True(Gcode.Prog_Time > 0)
    End Sub

    <Fact> Public Sub AnotherPostProcessorPresetChangesTheWords()
        ' A settings text read into the post-processor as Import_Settings reads a "PP Settings" file.
        ProgramStart.Ensure()
        Dim Folder As String = ProgramStart.Temp_Dir()
        Dim Backup As String = System.IO.Path.Combine(Folder, "backup.txt"), D As String = System.IO.Path.Combine(Folder, "other.txt")
        Einstellungen.CAM_Setup_Changed = True
        PP.Save(Backup)
        Try
            System.IO.File.WriteAllLines(D, {"Name X=A", "Name Y=B", "Format X=0.00", "Format Y=0.00", "Command rapid move=G00"})
            PP.SyncSettings(D, True)
            Simulating = False
            Gcode = New c_Gcode(True)
            Gcode.RapidMove(10, 20, 5)
            Assert.Contains("G00 A10.00 B20.00 Z-5.0000", String.Join(vbLf, Gcode.Code))
        Finally
            PP.SyncSettings(Backup, True)
        End Try
    End Sub

    <Fact> Public Sub VhfOutputSendsTheSpeedOnceBeforeTheFirstMove()
        ProgramStart.Ensure()
        Dim Keep As SerialFormat = PP.Special_Formatter
        Try
            PP.Special_Formatter = SerialFormat.VHF
            Simulating = False
            Gcode = New c_Gcode(True)
            Gcode.Code = New List(Of String) From {"G;X10;Y0;S12000", "G;X20;Y0;S12000", "G;X30;Y5;S12000"}
            Gcode.Special_Formatter()
            Assert.Single(Gcode.Code, Function(L) L.Contains("RVS"))
            Assert.EndsWith("RVS12000;", Gcode.Code.First)
        Finally
            PP.Special_Formatter = Keep
        End Try
    End Sub

    <Fact> Public Sub AProgramWithoutItemsIsRefused()
        Fresh()
        Dim Before As c_Gcode = Gcode
        Programmieren(True, False)
        Assert.Equal("MSG_No_Toolpaths", Pending_Message())
        Assert.Same(Before, Gcode)
    End Sub

    <Fact> Public Sub ArcsOfACoarserToleranceAreNotTakenFromTheCache()
        ' A wave of many points takes long enough to be kept in the disk cache.
        ProgramStart.Ensure()
        Dim K As New Contour
        For I As Integer = 0 To 40000 : K.Add(New Point4D(I * 0.01, Math.Sin(I * 0.01) * 20 + I * 0.00001, 0, 0)) : Next
        Dim Fine As Integer = K.Simplify_2_Bogen(0.001).Count
        Assert.True(K.Simplify_2_Bogen(1).Count < Fine)
    End Sub
End Class
