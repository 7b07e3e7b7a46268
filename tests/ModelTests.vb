Imports System.IO
Imports Calleza

''' <summary>3D models and turned bodies, taken as Open_File and the rotation dialog take them.</summary>
Public Class ModelTests
    ''' <summary>A binary STL of the given triangles (each three corners).</summary>
    Private Shared Function Stl_File(ParamArray Triangles As Point4D()()) As String
        Dim D As String = Path.Combine(ProgramStart.Temp_Dir(), "model.stl")
        Using BW As New BinaryWriter(File.Create(D))
            BW.Write(New Byte(79) {})
            BW.Write(CUInt(Triangles.Length))
            For Each T In Triangles
                For I As Integer = 1 To 3 : BW.Write(0.0F) : Next
                For Each C In T
                    BW.Write(CSng(C.X)) : BW.Write(CSng(C.Y)) : BW.Write(CSng(C.Z))
                Next
                BW.Write(CUShort(0))
            Next
        End Using
        Return D
    End Function

    Private Shared Function Pt(X As Double, Y As Double, Z As Double) As Point4D
        Return New Point4D(X, Y, Z, 0)
    End Function

    ''' <summary>Opens D as Open_File opens an STL, with the STL unit set to mm so nothing asks.</summary>
    Private Shared Sub Open_Stl(D As String)
        Dim Old As Unit2 = Einstellungen.Length_STL
        Einstellungen.Length_STL = Unit2.mm
        Try
            STL = New StlModel : STL.Import(D)
        Finally
            Einstellungen.Length_STL = Old
        End Try
    End Sub

    <Fact> Public Sub PyramidIsRoughedDownItsFlanks()
        Fresh()
        ' A pyramid 40 × 40 at the base and 20 high.
        Dim Top As Point4D = Pt(20, 20, 20)
        Open_Stl(Stl_File({Pt(0, 0, 0), Pt(40, 40, 0), Pt(40, 0, 0)}, {Pt(0, 0, 0), Pt(0, 40, 0), Pt(40, 40, 0)},
                     {Pt(0, 0, 0), Pt(40, 0, 0), Top}, {Pt(40, 0, 0), Pt(40, 40, 0), Top}, {Pt(40, 40, 0), Pt(0, 40, 0), Top}, {Pt(0, 40, 0), Pt(0, 0, 0), Top}))
        Assert.Equal(6, STL.Vertices.Count)
        Assert.Equal(PathMode.STL_PREVIEW, PM)
        ' "Free" in the preview dialog; roughing only, as with the finishing box unticked.
        STL.Blockbearbeitung = False
        W.PM_Start(PathMode.STL_FREI)
        STL.Schlichten.Exec = False
        Dim Cut As List(Of Point4D) = Simulated_Cuts()
        ' A level Z below the top cuts the pyramid in a square of half width -Z. The flat tool keeps
        ' its radius and the roughing allowance off it, and on each level comes round it closely.
        Dim Aussen As Double = T_R(STL.Schruppen.Tool) + STL.Schruppen.Aufmass
        Dim Abstand = Function(Q As Point4D) Outside_Of(Q, 20 + Q.Z, 20 + Q.Z, 20 - Q.Z, 20 - Q.Z)
        Assert.All(Cut, Sub(Q) Assert.True(Abstand(Q) >= Aussen - 0.05))
        For Each Z As Double In {-5, -10, -15}
            Dim Nächster As Double = Cut.Where(Function(Q) Math.Abs(Q.Z - Z) < 0.001).Min(Function(Q) Abstand(Q))
            Assert.InRange(Nächster, Aussen - 0.05, Aussen + 1)
        Next
        Assert.True(Cut.Min(Function(Q) Q.Z) < -18)
    End Sub

    <Fact> Public Sub CancelOnTheSecondSideTurnsTheModelBack()
        Fresh()
        Dim Top As Point4D = Pt(20, 20, 20)
        Open_Stl(Stl_File({Pt(0, 0, 0), Pt(40, 40, 0), Pt(40, 0, 0)}, {Pt(0, 0, 0), Pt(0, 40, 0), Pt(40, 40, 0)},
                     {Pt(0, 0, 0), Pt(40, 0, 0), Top}, {Pt(40, 0, 0), Pt(40, 40, 0), Top}, {Pt(40, 40, 0), Pt(0, 40, 0), Top}, {Pt(0, 40, 0), Pt(0, 0, 0), Top}))
        ' A block machined from both sides, roughing only.
        STL.Blockbearbeitung = True : STL.Beidseitig = True : STL.Block = Pt(50, 50, 25)
        W.PM_Start(PathMode.STL_BLOCK)
        STL.Schlichten.Exec = False
        D_Save.FileName = Path.Combine(ProgramStart.Temp_Dir(), "block.nc")
        Dim Erste As String = Path.ChangeExtension(D_Save.FileName, Nothing) & "_1." & PP.Endung
        ' Escape is pressed once the first side is written, while the second side runs.
        Using T As New Timer With {.Interval = 10}
            AddHandler T.Tick, Sub() If File.Exists(Erste) Then ESC = True
            T.Start()
            Try
                Simulated_Cuts()
            Finally
                T.Stop() : ESC = False
            End Try
        End Using
        Assert.True(File.Exists(Erste))
        ' Upright the pyramid's corners lie low on average: base 0, apex 20.
        Dim Mitte As Double = STL.Vertices.Average(Function(V) (V.First.Z + V.Second.Z + V.Third.Z) / 3)
        Assert.InRange(Mitte, 0, 10)
    End Sub

    <Fact> Public Sub StlWithoutTrianglesIsRefused()
        Fresh()
        Open_Stl(Stl_File())
        Assert.Equal("MSG_STL_Invalid", Pending_Message())
        Assert.Empty(STL.Vertices)
        Assert.Equal(PathMode.DXF, PM)
    End Sub

    <Fact> Public Sub TurnedBodyIsRoughedLevelByLevelOutsideItsProfile()
        Fresh()
        ' The half section of the body: radius 5 in the upper 10, radius 10 below, 20 deep. Above
        ' it the cutter's profile, a tool radius wide.
        Dim R As Double = T_R(TLS.Tool)
        Dim Body As New Contour
        For Each Q In {Pt(0, 0, 0), Pt(10, 0, 0), Pt(10, 10, 0), Pt(5, 10, 0), Pt(5, 20, 0), Pt(0, 20, 0)} : Body.Add(Q) : Next
        Body.Close()
        DXF.Add_Kontur(Body, DXF.Add_Layer("0", Nothing, 0))
        DXF.Add_Kontur(Rectangle(0, 40, R, 10), 0)
        Drawing_Done()
        ' What the rotation dialog does when it is shown, with its starting values (allowance a
        ' tenth of the tool diameter, Ø min a quarter of it, Ø max outer plus twice the cutter).
        Dim Zugabe As Double = T_D("") * 0.1
        Rota = New c_Rotationskörper
        Assert.True(Rota.Valid)
        Rota.RoughTool = TLS.Tool : Rota.FinishTool = TLS.Tool
        W.PM_Start(PathMode.Rotationskörper)
        Rota.Aktualisieren(Zugabe, 0, T_DPP(""), T_Step_Height(""), T_D("") * 0.25 / 2, (Rota.OuterRadius + Rota.FinishRadius * 2), Rota.Tiefe, 0)
        Dim Cut As List(Of Point4D) = Simulated_Cuts()
        Assert.NotEmpty(Cut)
        ' Upper half: the tool stays off the radius-5 neck; lower half: off the radius-10 base.
        Assert.All(Cut, Sub(Q) Assert.True(_Punkt.Distance2D(Q, New Point4D(0, 0, 0, 0)) >= If(-Q.Z > 10, 10, 5) + R + Zugabe - 0.05))
        Assert.True(Cut.Min(Function(Q) Q.Z) < -15)
        Assert.True(Cut.Select(Function(Q) Math.Round(Q.Z, 3)).Distinct.Count > 5)
    End Sub

    <Fact> Public Sub EachShowingOfTheRotationDialogTurnsTheCurrentDrawing()
        ' The second drawing hides the dialog as opening a drawing does; the menu shows it again.
        For Each Outer As Double In {10, 15}
            Fresh()
            Dim Body As New Contour
            For Each Q In {Pt(0, 0, 0), Pt(Outer, 0, 0), Pt(Outer, 20, 0), Pt(0, 20, 0)} : Body.Add(Q) : Next
            Body.Close()
            DXF.Add_Kontur(Body, DXF.Add_Layer("0", Nothing, 0))
            DXF.Add_Kontur(Rectangle(0, 40, T_R(TLS.Tool), 10), 0)
            Drawing_Done()
            Command(W.MW_MNU_Auto_RO)
            Assert.Equal(Outer, Rota.OuterRadius, 6)
        Next
        W.PM_Start(PathMode.DXF)
    End Sub

    <Fact> Public Sub ThePoolCountsAWaitingThreadAsRunning()
        ' The model's slices are computed by threads of such a pool (StlBitmap.Freds).
        Dim Pool As New C_Fredpool(2), O As New Object, Go As New Threading.ManualResetEvent(False)
        Pool.Add(New Threading.Thread(Sub() Go.WaitOne()), O)
        Do While (Pool.Pool(0).ThreadState And Threading.ThreadState.WaitSleepJoin) = 0 : Threading.Thread.Sleep(1) : Loop
        Assert.True(Pool.Object_Running(O))
        Go.Set()
        Pool.Wait(False)
        Assert.False(Pool.Object_Running(O))
    End Sub
End Class
