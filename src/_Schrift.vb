' Builds and caches a vector glyph library: glyphs and kerning pairs are loaded from embedded
' resources and font data files, and a glyph that is not yet present is produced on demand by
' rendering it into a bitmap, tracing its outlines and normalizing them against the traced letter
' A of the same face. Get_Buchstabe is the entry point and makes sure the reference A exists
' before it traces any other character. Trace calls Carve to derive carve paths. Get_Kerning
' reuses traced glyphs to measure spacing and appends its results to the shared Kernings list.
' ReadFontData, Export_Used_Chars and Import_Used_Chars move Chars and Kernings to and from
' BinaryFile streams.
Imports System.Drawing
Imports System.Drawing.Drawing2D
Imports System.Drawing.Imaging

Namespace Calleza
Public Class _Schrift
    ''' <summary>
    ''' Chars and Kernings are shared caches that the lookup, tracing and serialization methods read
    ''' and append to.
    ''' </summary>
    Public Chars As New List(Of _Char)
    Public Kernings As New List(Of c_Kerning)
    ''' <summary>
    ''' Resource glyphs are read before the .dat files in the fonts directory, and both append to
    ''' the same lists. If any load throws, both lists are replaced with empty ones, which discards
    ''' whatever had already been read.
    ''' </summary>
    Public Sub New(Optional ByVal Load As Boolean = True)
        Try
            If Load Then
                Dim Namen = List_Res("Font_")

                For Each N As String In Namen
                    Dim F As New BinaryFile(Get_Res(N), False, "")

                    ReadFontData(F)
                Next N

                Dim Dateien = List_Files(Dir.Fonts, "*.dat", True, True, IO.SearchOption.TopDirectoryOnly)

                For Each D In Dateien

                    Dim F As New BinaryFile(D, True, False, False, True)

                    ReadFontData(F)
                Next D

            End If
        Catch ex As Exception
            Chars = New List(Of _Char)
            Kernings = New List(Of c_Kerning)
        End Try
    End Sub

    ''' <summary>
    ''' Font size passed to Make_Font when a glyph is rendered for tracing; the traced pixel
    ''' outlines are later divided by the reference height, so this sets tracing resolution rather
    ''' than output size.
    ''' </summary>
    Dim c_Tracesize As Double = 1500

    ''' <summary>
    ''' The reference A is traced first because every other glyph takes its Scale and Shift from it.
    ''' If the reference's face has SLS set and the requested glyph is missing, any character other
    ''' than codes 0, 10, 13 and 32 is replaced by x. The result comes from Copy with the requested
    ''' size and character width.
    ''' </summary>
    Public Function Get_Buchstabe(ByVal B As _Char, ByVal Char_Width As Double) As _Char

        ' Clears SLS on the caller's face object, which Carve also checks before doing any work.
        B.TypeFace.SLS = False

        If Suchen("A"c, B.TypeFace) Is Nothing Then
            Chars.Add(Trace("A"c, B.TypeFace, Nothing))
        End If
        Dim RefChar = Suchen("A"c, B.TypeFace)

        If RefChar.TypeFace.SLS AndAlso Suchen(B.Character, B.TypeFace) Is Nothing AndAlso AscW(B.Character).DoesNotContain(0, 10, 13, 32) Then B.Character = "x"c

        If Suchen(B.Character, B.TypeFace) Is Nothing Then
            Chars.Add(Trace(B.Character, B.TypeFace, RefChar))
        End If

        Return Suchen(B.Character, B.TypeFace).Copy(B.Size, Char_Width)

    End Function
    ''' <summary>
    ''' A match needs the same character and either the identical face object or, when
    ''' IS_Einlinienschrift is true for the glyph, just the same FNT. The matched glyph's face then
    ''' takes over the requested ITA value.
    ''' </summary>
    Public Function Suchen(ByVal C As Char, ByVal F As _Font) As _Char
        Dim akt_c = Chars.Find(Function(X)
                                   Return X.Character = C AndAlso (X.TypeFace Is F OrElse (X.TypeFace.FNT = F.FNT AndAlso X.IS_Einlinienschrift()))
                               End Function)

        If akt_c IsNot Nothing Then akt_c.TypeFace.ITA = F.ITA

        Return akt_c
    End Function
    Public Function Make_Font(ByVal FI As _Font, ByVal Size As Double) As Drawing.Font
        ' The style adds 1 for BLD and 2 for ITA, which as FontStyle flags are Bold and Italic, so
        ' both together give 3.
        Return Create_Font(Size, FI.FNT, CType(0 + FI.BLD.PickInt(1, 0) + FI.ITA.PickInt(2, 0), Drawing.FontStyle), Nothing)
    End Function

    ''' <summary>
    ''' The BinaryFile's direction decides the work. When reading, counted glyph records and then
    ''' counted kerning records are appended. Otherwise the current counts and records are written
    ''' in that same order.
    ''' </summary>
    Public Sub ReadFontData(ByVal F As BinaryFile)
        If F.Invalid Then Exit Sub

        ' A file that fails to read is closed too.
        Try
            If F.IsReading Then
                ' The loop bound is evaluated once, so each count integer is read before the
                ' records that follow it.
                For i = 0 To F.ReadInt() - 1
                    Chars.Add(New _Char(F, False))
                Next i

                For i = 0 To F.ReadInt() - 1
                    Kernings.Add(New c_Kerning(F))
                Next i
            Else
                F.IOInt(Chars.Count)
                For Each B In Chars
                    B.Load(F, False)
                Next B

                F.IOInt(Kernings.Count)
                For Each K In Kernings
                    K.OS(F)
                Next K
            End If
        Finally
            F.Close()
        End Try
    End Sub

    ''' <summary>
    ''' Matches by reference, so glyphs of an equal but separate face object stay; Kernings is left
    ''' as it is.
    ''' </summary>
    Public Sub Delete_Font(ByVal FI As _Font)
        Chars.RemoveAll(Function(x) x.TypeFace Is FI)
    End Sub

    ''' <summary>
    ''' A Nothing character, which is ChrW(0), yields an empty glyph that is already marked as
    ''' carved, so Carve skips it.
    ''' </summary>
    Public Function Trace(ByVal C As Char, ByVal FI As _Font, ByVal Ref As _Char) As _Char
        Dim akt_c = New _Char(C, FI, 1.0)

        If C = Nothing Then
            akt_c.Carved = True

            Return akt_c
        Else
            Try
                ' Write_Trace_Abbild takes Border by reference and doubles it at least once, so
                ' after the call it holds the actual margin, 20 or more, that is used below.
                Dim Border = 10

                Dim KL = Write_Trace_Abbild(C, FI, c_Tracesize, Border).Trace(False, False)

                Dim MiMa_ges As New BoundingBox(KL, True)

                ' Without a reference, the glyph's own pixel height becomes Scale, so the
                ' reference A has height 1; other glyphs reuse that Scale and keep their relative
                ' sizes. For example, with an A 1000 pixels high, a glyph 600 pixels wide gets
                ' width 0.6.
                If Ref Is Nothing Then
                    akt_c.Scale = MiMa_ges.Size().Y
                Else
                    akt_c.Scale = Ref.Scale
                End If

                If Ref Is Nothing Then
                    akt_c.Shift = MiMa_ges.MaxCorner.Y - Border
                Else
                    akt_c.Shift = Ref.Shift + Border
                End If

                ' A space has no ink to measure, so it gets a fixed width of half the reference
                ' height.
                If C = " " Then
                    akt_c.Width = 1 / 2
                Else
                    akt_c.Width = (MiMa_ges.Size().X / akt_c.Scale).Max(0)
                End If

                ' Each contour counts how many other contours contain its first point; the parity
                ' of this nesting count later chooses between Hole and Part.
                For Each K In KL
                    For Each K1 In KL
                        K.Tag_I.IncrementIf(K IsNot K1 AndAlso K1.Is_Inside(K.First()))
                    Next K1
                Next K

                For Each K In KL
                    K.Resize()

                    ' The tolerance is 1.5 raster pixels and is applied before conversion to glyph
                    ' units.
                    K = K.Simplify(1 / 3 * 4.5, False)

                    ' Contours with fewer than two points are dropped.
                    If K.Count > 1 Then
                        For i = 0 To K.Count - 1
                            With K.Points(i)
                                .X -= MiMa_ges.MinCorner.X
                                .X /= akt_c.Scale
                                ' Y is divided by the negated Scale because raster rows grow
                                ' downward while glyph coordinates grow upward.
                                .Y -= akt_c.Shift
                                .Y /= -akt_c.Scale
                            End With
                        Next i

                        K.Type = (K.Tag_I Mod 2 = 0).PickEnum(ContourKind.Hole, ContourKind.Part)

                        ' Every stored contour is turned clockwise, whatever its kind.
                        If K.Is_Uhrzeigersinn() Then

                            akt_c.Contours.Add(K)
                        Else
                            akt_c.Contours.Add(K.Umdrehen())
                        End If
                    End If
                Next K

                Carve(akt_c)
            Catch ex As Exception

            End Try

            ' If tracing throws, the glyph is still returned with whatever Scale, width and
            ' contours had been set before the error.
            Return akt_c
        End If
    End Function

    ''' <summary>
    ''' Glyphs already carved, or whose face has SLS set, are left alone. The others are worked on
    ''' as copies scaled up 20 times, with holes reversed so that they run opposite to parts. The
    ''' full scaled set goes to c_Carve for each contour, and the results are scaled back by 1/20.
    ''' </summary>
    Public Sub Carve(ByVal B As _Char)
        If B.Carved OrElse B.TypeFace.SLS Then Exit Sub

        Dim Scale = 20.0
        Dim CK_scal As New List(Of Contour)

        For Each K In B.Contours
            Dim K_sh As Contour

            If K.Type = ContourKind.Hole Then
                K_sh = K.Umdrehen()
            Else
                K_sh = K.Copy(False, False)
            End If

            K_sh.T_Scale_Shift_XYR(Scale, Nothing)

            CK_scal.Add(K_sh)
        Next K

        For Each K In CK_scal

            Dim Carved_Kontur = New c_Carve().Carve(K, Scale, 0.05, CK_scal, False, Nothing)

            Carved_Kontur.T_Scale_Shift_XYR(1 / Scale, Nothing)

            B.Carves.Add(Carved_Kontur)

            B.Carve_Paint.Add(Carved_Kontur.Carve_Paint_Convert(1000))
        Next K

        B.Carved = True
    End Sub

    ''' <summary>
    ''' Returns 0 for characters below code 14 and for space or line feed. The glyph's own Kerning
    ''' wins unless it is Double.MinValue. Otherwise a cached pair for the same characters, face and
    ''' character width is reused; if none exists, the gap is measured.
    ''' </summary>
    Public Function Get_Kerning(ByVal TXT As c_Text, ByVal A As _Char, ByVal B As _Char) As Double
        If AscW(A.Character) < 14 OrElse AscW(B.Character) < 14 Then Return Nothing

        If A.Kerning <> Double.MinValue Then Return A.Kerning

        If A.Character.Is_One_Of(" "c, ControlChars.Lf) OrElse B.Character.Is_One_Of(" "c, ControlChars.Lf) Then Return Nothing

        Dim SEARCH = New c_Kerning(A.Character, B.Character, A.TypeFace, TXT.Char_Width, 0)

        Dim found = Kernings.Find(Function(X) X = SEARCH)

        If found IsNot Nothing Then Return found.Kerning

        Dim Kerning_Suche = 0.15

        Dim KL_A As New List(Of Contour)

        For Each K In Get_Buchstabe(A, TXT.Char_Width).Contours
            ' Only contours that are not Part are compared, each interpolated at 0.05 spacing so
            ' that point distances approximate outline distances.
            KL_A.AddIfTrue(Not K.Type = ContourKind.Part, K.Interpolationskontur(0.05, 0, True, False))
        Next K

        Dim MiMa_A As New BoundingBox(KL_A, True)

        Dim KL_B As New List(Of Contour)

        For Each K In Get_Buchstabe(B, TXT.Char_Width).Contours
            ' B's contours start 0.15 to the right of A's rightmost point.
            K.T_Shift(MiMa_A.MaxCorner.X + Kerning_Suche, 0)

            KL_B.AddIfTrue(Not K.Type = ContourKind.Part, K.Interpolationskontur(0.05, 0, True, False))
        Next K

        Dim Kerning_Shift As Double

        ' Each pass finds the smallest point-to-point distance and slides B by its difference from
        ' the 0.15 target. It stops when there are no points or when the gap is within 2 percent,
        ' which is 0.003. For example, a closest gap of 0.25 moves B by -0.1; if the gap is then
        ' 0.15, the result is 0.05.
        Do
            Dim DI As Double = Double.MaxValue

            For Each K1 In KL_A
                For i = 0 To K1.Count - 1
                    For Each K2 In KL_B
                        For i2 = 0 To K2.Count - 1
                            DI.SetLowerIfDefined(_Punkt.Distance2D(K1.Points(i), K2.Points(i2)))
                        Next i2
                    Next K2
                Next i
            Next K1

            If DI = Double.MaxValue OrElse Math.Abs(Kerning_Suche - DI) < 0.02 * Kerning_Suche Then Exit Do

            Kerning_Shift += Kerning_Suche - DI

            For Each K2 In KL_B
                K2.T_Shift(Kerning_Suche - DI, 0)
            Next K2
        Loop

        ' The value is the offset added to A's right edge. It is kept in Kernings, so later calls
        ' reuse it and ReadFontData writes it.
        SEARCH.Kerning = Kerning_Suche + Kerning_Shift

        Kernings.Add(SEARCH)

        Return SEARCH.Kerning
    End Function

    ''' <summary>
    ''' Draws the text in black on white with the current margin on every side. The margin is
    ''' doubled before each attempt until Check_Border accepts the raster, and the font is disposed
    ''' when that raster is returned.
    ''' </summary>
    Private Function Write_Trace_Abbild(ByVal Text As String, ByVal FI As _Font, ByVal Size As Double, ByRef Border As Integer) As BitRaster
        Dim Drawing_Font = Make_Font(FI, Size)

        Dim TextSize = System.Windows.Forms.TextRenderer.MeasureText(Text, Drawing_Font)

        Do
            Border *= 2

            Using BMP = New Bitmap(TextSize.Width + 2 * Border, TextSize.Height + 2 * Border, PixelFormat.Format24bppRgb)
                Using G = Graphics.FromImage(BMP)
                    G.Clear(Color.White)
                    G.DrawString(Text, Drawing_Font, Brushes.Black, Border, Border)
                End Using

                Dim trace = New BitRaster(BMP)

                If trace.Check_Border() Then
                    Drawing_Font.Dispose()
                    Return trace
                End If
            End Using
        Loop
    End Function

    Public Sub Export_Used_Chars(ByVal F As BinaryFile)
        ' Texte entries whose Id no item in OBJ.Items refers to are removed, so this export also
        ' prunes the text list.
        Texte.RemoveAll(Function(x) Not OBJ.Items.Any(Function(y) y.Text_ID = x.Id))

        For Each b In Chars
            b.Used = False
        Next b

        For Each t In Texte
            For Each ch In t.Text
                Dim akt_chare As _Char = Suchen(ch.Character, ch.TypeFace)

                If Not akt_chare Is Nothing AndAlso Not akt_chare.IS_Einlinienschrift() Then
                    akt_chare.Used = True
                End If
            Next ch
        Next t

        ' The count is written first, followed only by the glyphs marked above.
        F.IOInt(CInt(Chars.LongCount(Function(x) x.Used)))

        For Each B In Chars.Where(Function(x) x.Used)
            B.Load(F, True)
        Next B
    End Sub
    ''' <summary>
    ''' Reads the format that Export_Used_Chars writes and appends the glyphs to Chars.
    ''' </summary>
    Public Sub Import_Used_Chars(ByVal F As BinaryFile)
        For i = 0 To F.ReadInt() - 1
            Chars.Add(New _Char(F, True))
        Next i
    End Sub

    ''' <summary>
    ''' Lays the sample characters out in 100-unit cells and starts a new row at each space. Each
    ''' cell gets a label with the character code, plus the glyph's contours and carve paths scaled
    ''' by 50. For example, a is the first character after the first space, so its outlines are
    ''' offset to (10, 130).
    ''' </summary>
    Public Sub Create_Font_Template(ByVal Font As String)
        DXF = New DxfDocument(Nothing)
        Dim Scale = 50.0
        With DXF
            .Matrix = New c_DXF_Matrix(DXF)
            Dim Counter = 0
            Dim Count_2 = 0

            For Each C In "ABCDEFGHIJKLMNOPQRSTUVWXYZÄÖÜ abcdefghijklmnopqrstuvwxyzäöüß 0123456789 .:,;!?=+-*/\|()[]<>{}$€%&@#°'"""

                If C = " " Then
                    Count_2 += 1

                    Counter = 0
                    Continue For
                End If

                .Texts.Add(New c_DXF_Text(C & " (" & AscW(C) & ")", New _Punkt.Point4D(Counter * 100 + 1, Count_2 * 100 + 11, 0, 0), "0"))

                Dim Chare = Get_Buchstabe(New _Char(C, New _Font(Font, False, False, False), 1.0), 100)

                Carve(Chare)

                For Each K In Chare.Contours
                    K.T_Scale_Shift_XYR(Scale, New _Punkt.Point4D(Counter * 100 + 10, Count_2 * 100 + 30, 0, 0))

                    ' A single-point contour has no length, so a circle of radius 1/2 marks it.
                    If K.Count = 1 Then .Create_Kreissegment(K.First().X, K.First().Y, 1 / 2, 0, 360, 0, False)

                    .Add_Kontur(K.Simplify(1 / 20, True), 0)
                Next K

                For Each K In Chare.Carves
                    K.T_Scale_Shift_XYR(Scale, New _Punkt.Point4D(Counter * 100 + 10, Count_2 * 100 + 30, 0, 0))

                    .Add_Kontur(K.Simplify(1 / 20, True), 0)
                Next K

                Counter += 1
            Next C

            .Tidy_Up(False, True)
            .Export("D:\" & Font & ".dxf", False)
        End With
    End Sub

End Class
End Namespace
