Imports System.IO
Imports Calleza

''' <summary>Pictures the tests draw themselves, taken as Open_File takes a picture.</summary>
Public Class PictureTests
    Private Shared Function Save(B As Bitmap, Name As String) As String
        Dim D As String = Path.Combine(ProgramStart.Temp_Dir(), Name)
        B.Save(D, Imaging.ImageFormat.Png)
        B.Dispose()
        Return D
    End Function

    ''' <summary>Black modules of 10 px on white with a 4 module quiet zone; Dark(Column, Row), rows from the top.</summary>
    Private Shared Function Grid_Picture(Dark As Boolean(,)) As String
        Dim N As Integer = Dark.GetLength(0)
        Dim B As New Bitmap((N + 8) * 10, (N + 8) * 10)
        Using G As Graphics = Graphics.FromImage(B)
            G.Clear(Color.White)
            For C As Integer = 0 To N - 1
                For R As Integer = 0 To N - 1
                    If Dark(C, R) Then G.FillRectangle(Brushes.Black, (C + 4) * 10, (R + 4) * 10, 10, 10)
                Next
            Next
        End Using
        Return Save(B, "grid.png")
    End Function

    ''' <summary>
    ''' A 21 × 21 code laid out as a QR code: three finder patterns with their white separators,
    ''' the timing row and column, and a fixed scatter of data cells.
    ''' </summary>
    Private Shared Function Qr_Like() As Boolean(,)
        Dim M(20, 20) As Boolean
        For C As Integer = 0 To 20
            For R As Integer = 0 To 20
                Dim Finder As Boolean = False
                For Each O In {(0, 0), (14, 0), (0, 14)}
                    Dim X As Integer = C - O.Item1, Y As Integer = R - O.Item2
                    If X >= -1 AndAlso X <= 7 AndAlso Y >= -1 AndAlso Y <= 7 Then
                        Finder = True
                        M(C, R) = X >= 0 AndAlso X <= 6 AndAlso Y >= 0 AndAlso Y <= 6 AndAlso (X = 0 OrElse X = 6 OrElse Y = 0 OrElse Y = 6 OrElse (X >= 2 AndAlso X <= 4 AndAlso Y >= 2 AndAlso Y <= 4))
                    End If
                Next
                If Finder Then Continue For
                If R = 6 OrElse C = 6 Then
                    M(C, R) = (C + R) Mod 2 = 0
                Else
                    M(C, R) = (R * 7 + C * 3) Mod 5 = 0
                End If
            Next
        Next
        Return M
    End Function

    <Fact> Public Sub QrCodeInDrillModeMakesOneDrillingPerDarkCell()
        Fresh()
        Dim M As Boolean(,) = Qr_Like()
        QR = New QrCodeMachining(Grid_Picture(M))
        Assert.True(QR.IsQrCode)
        Assert.Equal(21, QR.Cells)
        ' As dlg_QR hands over its fields: drill mode, no overlap, depth 1.
        QR.Update(e_QR_Mode.Drill, 10, 0, 1, False)
        Assert.All(OBJ.Items, Sub(I) Assert.Equal(ContourKind.Drill, I.Kind))
        Assert.All(OBJ.Items, Sub(I) Assert.Equal(1, I.Tiefe_Soll))
        ' Cells one tool diameter apart, centred on the origin; the picture's top row is at the top.
        Dim Pitch As Double = T_D(TLS.Tool)
        Dim Expected As New List(Of (Integer, Integer))
        For C As Integer = 0 To 20
            For R As Integer = 0 To 20
                If M(C, R) Then Expected.Add((C, 20 - R))
            Next
        Next
        Dim Found = OBJ.Items.Select(Function(I) (CInt((I.Outline.First.X + 10 * Pitch) / Pitch), CInt((I.Outline.First.Y + 10 * Pitch) / Pitch))).ToList
        Assert.Equal(Expected.OrderBy(Function(E) E).ToList, Found.OrderBy(Function(E) E).ToList)
    End Sub

    <Fact> Public Sub PictureWithManyGreyTonesIsNoQrCode()
        Fresh()
        Dim B As New Bitmap(100, 100)
        For X As Integer = 0 To 99
            For Y As Integer = 0 To 99
                B.SetPixel(X, Y, Color.FromArgb(X * 2 + 20, X * 2 + 20, X * 2 + 20))
            Next
        Next
        QR = New QrCodeMachining(Save(B, "grey.png"))
        Assert.False(QR.IsQrCode)
    End Sub

    ''' <summary>A W × H picture, black inside the given pixel rectangle, white elsewhere.</summary>
    Private Shared Function Black_Rectangle(W As Integer, H As Integer, R As Rectangle) As String
        Dim B As New Bitmap(W, H)
        Using G As Graphics = Graphics.FromImage(B)
            G.Clear(Color.White)
            G.FillRectangle(Brushes.Black, R)
        End Using
        Return Save(B, "picture.png")
    End Function

    <Fact> Public Sub HalftoneCutsOnlyWhereThePictureIsDark()
        Fresh()
        Using VBit As New New_Tool(ToolType.Gravur, 6, 90)
            ' 50 × 50 px, the left half black; the halftone dialog starts it 100 mm wide, 2 mm a pixel.
            Halftoner = New c_Halftoner(Black_Rectangle(50, 50, New Rectangle(0, 0, 25, 50)))
            W.PM_Start(PathMode.PIC)
            Dim Cut As List(Of Point4D) = Simulated_Cuts()
            Dim Deep = Cut.Where(Function(P) P.Z < -0.01).ToList
            Assert.NotEmpty(Deep)
            Assert.All(Deep, Sub(P) Assert.True(P.X < 50))
            Assert.True(Deep.Min(Function(P) P.X) < 2)
            Assert.True(Deep.Max(Function(P) P.X) > 46)
            Assert.True(Deep.Max(Function(P) P.Y) > 96)
        End Using
    End Sub

    <Fact> Public Sub HalftoneCancelledRightAfterAnEditStaysClosed()
        Fresh()
        Halftoner = New c_Halftoner(Black_Rectangle(50, 50, New Rectangle(0, 0, 25, 50)))
        W.PM_Start(PathMode.PIC)
        Dim F As DLG_Halftoner = DefaultForms.Form(Of DLG_Halftoner)()
        ' A width stepped, then Cancel within the half second before the picture is scaled.
        GetType(NumericUpDownControl).GetMethod("User_Value", Reflection.BindingFlags.NonPublic Or Reflection.BindingFlags.Instance).Invoke(F.HT_UD_Width, {80.0, ""})
        Press(F.HT_BTN_Cancel)
        ' A tick left pending would scale the cleared halftoner and throw out of the message loop.
        Dim T As Stopwatch = Stopwatch.StartNew()
        While T.ElapsedMilliseconds < 800
            Application.DoEvents()
            Threading.Thread.Sleep(10)
        End While
        Assert.Null(Halftoner)
    End Sub

    <Fact> Public Sub LaserBurnsTheRowsOfTheDarkSquare()
        Fresh()
        ' 40 × 40 px with a black square from pixel 10 to 29, engraved 20 mm wide at 0.5 mm a
        ' line, along X, as dlg_Laser hands over its fields.
        Dim D As String = Black_Rectangle(40, 40, New Rectangle(10, 10, 20, 20))
        W.PM_Start(PathMode.Laserpic)
        Laserengraver = New c_Laserengraver(D, 20, 20, 1000, 0.5, 1, 0, 100, 100, 100, c_Laserengraver.Dir.X, False)
        Dim Cut As List(Of Point4D) = Simulated_Cuts()
        Assert.NotEmpty(Cut)
        ' Each dark row is one line, from a run-up before the square to one after it.
        Assert.Equal(20, Cut.Select(Function(P) Math.Round(P.Y, 3)).Distinct.Count)
        Assert.All(Cut, Sub(P) Assert.True(P.Y >= 5 - 0.001 AndAlso P.Y <= 14.5 + 0.001))
        Assert.All(Cut, Sub(P) Assert.True(P.X >= 5 - 1.25 - 0.001 AndAlso P.X <= 15 + 1.25 + 0.001))
    End Sub

    <Fact> Public Sub CarveMakesToolpathsInsideThePicturesShapes()
        Fresh()
        ' 200 × 100 px in three colours: a black disc and a grey square on white; carved 100 mm
        ' wide, 0.5 mm a pixel.
        Dim B As New Bitmap(200, 100)
        Using G As Graphics = Graphics.FromImage(B)
            G.Clear(Color.White)
            G.FillEllipse(Brushes.Black, 20, 10, 80, 80)
            G.FillRectangle(Brushes.Gray, 120, 20, 60, 60)
        End Using
        Using VBit As New New_Tool(ToolType.Gravur, 6, 90)
            Dim F As dlg_Carve = DefaultForms.Form(Of dlg_Carve)()
            F.Anzeigen(Save(B, "carve.png"))
            Press(F.CA_BTN_OK)
            Assert.All(OBJ.Items, Sub(I) Assert.Equal(ContourKind.Carve, I.Kind))
            Dim Toolpath As List(Of Point4D) = OBJ.Items.SelectMany(Function(I) I.Outline.Points.Take(I.Outline.Count)).ToList
            ' Disc from 10 to 50 mm across and 5 to 45 up, square from 60 to 90 across and 10 to 40 up.
            Assert.Contains(Toolpath, Function(P) P.X < 50)
            Assert.Contains(Toolpath, Function(P) P.X > 60)
            Assert.All(Toolpath, Sub(P) Assert.True(Math.Min(Outside_Of(P, 10, 5, 50, 45), Outside_Of(P, 60, 10, 90, 40)) < 0.5, P.X & " " & P.Y))
            ' The items program as carves, in both shapes.
            Dim Cut As List(Of Point4D) = Simulated_Cuts().Where(Function(P) P.Z < -0.01).ToList
            Assert.Contains(Cut, Function(P) P.X < 50)
            Assert.Contains(Cut, Function(P) P.X > 60)
            Assert.All(Cut, Sub(P) Assert.True(Math.Min(Outside_Of(P, 10, 5, 50, 45), Outside_Of(P, 60, 10, 90, 40)) < 0.5, P.X & " " & P.Y))
        End Using
    End Sub
End Class
