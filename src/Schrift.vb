' Builds a cache of vector glyph outlines from system fonts and reads and writes it in a binary
' format. c_Schrift renders a character into a bitmap, traces its contours and normalizes them
' against the font's 'A'. It stores the result as a c_Char in BS and keeps computed pair kerning
' in KS. Each type reads and writes through one OS method on BIN_F, so the order of IO calls in OS
' is the file layout for both directions. Get_Buchstabe is the usual entry point; it traces on
' demand, and callers get scaled copies.
Namespace Calleza
Public Class c_Layer

    Public Datei As String = ""
    Public Name As String = ""
    Public ENA As Boolean = True
    Public VIS As Boolean = True
    Public Altindex As Integer = -1

    ''' <summary>
    ''' ENA is set from VIS, so a new layer starts enabled exactly when it is visible.
    ''' </summary>
    Public Sub New(Datei As String, Name As String, VIS As Boolean)
        Me.Datei = Datei
        Me.Name = Name
        ENA = VIS
        Me.VIS = VIS
    End Sub

    Public Sub New(F As BIN_F)
        OS(F)
    End Sub

    ''' <summary>
    ''' Datei, Name, ENA and VIS are persisted in this order; Altindex is not persisted and keeps
    ''' its default of -1 after reading.
    ''' </summary>
    Public Sub OS(F As BIN_F)
        F.IO_S(Datei)
        F.IO_S(Name)
        F.IO_B(ENA)
        F.IO_B(VIS)
    End Sub

End Class

Public Structure s_Font

    Public FNT As String
    Public BLD As Boolean
    Public ITA As Boolean
    Public SLS As Boolean

    Public Sub New(F As BIN_F)
        OS(F)
    End Sub

    Public Sub New(FNT As String, BLD As Boolean, ITA As Boolean, Optional SLS As Boolean = False)
        Me.FNT = FNT
        Me.BLD = BLD
        Me.ITA = ITA
        Me.SLS = SLS
    End Sub

    Public Sub OS(F As BIN_F)
        F.IO_S(FNT)
        F.IO_B(BLD)
        F.IO_B(ITA)
        F.IO_B(SLS)
    End Sub

    Public Shared Operator <>(X As s_Font, Y As s_Font) As Boolean
        Return Not X = Y
    End Operator

    ''' <summary>
    ''' Equality ignores SLS, so two fonts that differ only in that flag compare equal here, in
    ''' Suchen and in Delete_Font.
    ''' </summary>
    Public Shared Operator =(X As s_Font, Y As s_Font) As Boolean
        Return X.FNT = Y.FNT AndAlso X.ITA = Y.ITA AndAlso X.BLD = Y.BLD
    End Operator

End Structure

Public Class c_Schrift

    ''' <summary>
    ''' Point size of the temporary font used for tracing; traced coordinates are later divided by
    ''' Scale, so glyph geometry does not depend on this value.
    ''' </summary>
    Private c_Tracesize As Double = 1500
    Public BS As New List(Of c_Char)
    Public KS As New List(Of c_Kerning)

    ''' <summary>
    ''' Loads embedded resources named "Font_…" first, then every .dat file in the fonts folder, all
    ''' appended to the same lists. Any exception discards everything loaded so far and leaves both
    ''' lists empty.
    ''' </summary>
    Public Sub New(Optional Load As Boolean = True)
        Try
            If Load Then
                For Each F In IO_funktionen.List_Res("Font_")
                    OS(New BIN_F(IO_funktionen.Get_Res(F), False))
                Next
                For Each F In IO_funktionen.List_Files(cd.Dir.Fonts, "*.dat")
                    OS(New BIN_F(F, , , ))
                Next
            End If
        Catch ex As Exception
            BS = New List(Of c_Char)
            KS = New List(Of c_Kerning)
        End Try
    End Sub

    Public Function Get_Buchstabe(B As c_Char, Char_Width As Double) As c_Char
        ' c_Char is a class and F a structure field, so this clears SLS on the caller's character
        ' itself, not on a copy.
        B.F.SLS = False
        ' 'A' is traced first for every font because its Scale and Shift become the reference for
        ' all other characters of that font.
        If Suchen("A"c, B.F) Is Nothing Then BS.Add(Trace("A"c, B.F, Nothing))
        Dim A = Suchen("A"c, B.F)
        ' When the stored 'A' carries SLS and the character has no entry, the character may be
        ' replaced by 'x', depending on the Int.Is_NO check against codes 0, 10, 13 and 32.
        If A.F.SLS AndAlso Suchen(B.C, B.F) Is Nothing AndAlso Int.Is_NO(B.C, 0, 10, 13, 32) Then B.C = "x"c
        If Suchen(B.C, B.F) Is Nothing Then BS.Add(Trace(B.C, B.F, A))
        ' The cached entry stays unchanged in size; the caller gets a copy with its own Size and
        ' an X scaling of Char_Width percent.
        Return Suchen(B.C, B.F).Copy(B.Size, Char_Width)
    End Function

    Public Function Suchen(C As Char, F As s_Font) As c_Char
        For Each X In BS
            If X.C = C Then
                ' Matches an exact font (SLS ignored), or any entry with the same font name that
                ' has arc contours, whatever its bold or italic flags.
                If X.F = F OrElse (X.F.FNT = F.FNT AndAlso X.IS_Einlinienschrift) Then
                    Suchen = X
                    ' Because the match is a reference into BS, this writes the requested italic
                    ' flag into the cached entry itself.
                    Suchen.F.ITA = F.ITA
                    Exit Function
                End If
            End If
        Next X
        Suchen = Nothing
    End Function

    Public Function Make_Font(FI As s_Font, Size As Double) As Font
        Return CF.Create_Font(Size, FI.FNT, 0 + FI.BLD.I(1) + FI.ITA.I(2))
    End Function

    ''' <summary>
    ''' Invalid files are skipped without closing. Otherwise the file is closed in every case, so a
    ''' BIN_F cannot be reused after this call.
    ''' </summary>
    Public Sub OS(F As BIN_F)
        If Not F.Invalid Then
            Try
            ' Reading takes two counted blocks in order, first characters and then kerning pairs;
            ' writing emits the same layout from BS and KS.
            If F.R Then
                For i = 0 To F.R_I - 1
                    BS.Add(New c_Char(F))
                Next
                For i = 0 To F.R_I - 1
                    KS.Add(New c_Kerning(F))
                Next
            Else
                F.IO_I(BS.Count)
                For Each X In BS
                    X.OS(F)
                Next
                F.IO_I(KS.Count)
                For Each X In KS
                    X.OS(F)
                Next
            End If
            Finally
                F.Close()
            End Try
        End If
    End Sub

    Public Sub Delete_Font(FI As s_Font)
        BS.RemoveAll(Function(x) x.F = FI)
    End Sub

    Public Function Trace(C As Char, FI As s_Font, Ref As c_Char) As c_Char
        Dim B As New c_Char(C, FI)
        ' Character code 0 yields an empty glyph marked as carved, so Carve never works on it.
        If C = ChrW(0) Then
            B.Carved = True
        Else
            Try
                Dim Border As Integer = 10
                ' Border is passed ByRef and doubled at least once by Write_Trace_Abbild, so from
                ' here on it is 20, 40 and so on.
                Dim KL As List(Of _K) = Write_Trace_Abbild(C, FI, c_Tracesize, Border).Trace
                Dim MM As New c_MinMax(KL)
                ' Without a reference (tracing 'A'), the contour box height becomes the unit scale
                ' and its top edge minus the border becomes the vertical origin.
                If Ref Is Nothing Then
                    B.Scale = MM.D.Y
                Else
                    B.Scale = Ref.Scale
                End If
                If Ref Is Nothing Then
                    B.Shift = MM.MA.Y - Border
                Else
                    B.Shift = Ref.Shift + Border
                End If
                If C = " "c Then
                    B.Width = 0.5
                Else
                    ' A space gets a fixed width of 0.5; other glyphs get their box width in units
                    ' of Scale.
                    B.Width = Min_Max_Limit.Max(MM.D.X / B.Scale)
                End If
                ' Counts for each contour how many other contours contain its first point; the
                ' parity of this nesting count later decides Hole or Part.
                For Each K In KL
                    For Each L In KL
                        Int.IIT(K.Tag_I, K IsNot L AndAlso L.Is_Punkt_Inside(K.First))
                    Next L
                Next K
                For Each K In KL
                    K.Resize()
                    K = K.Simplify(1.5, False)
                    ' Contours with fewer than two points after simplification are dropped.
                    If K.C > 1 Then
                        For i = 0 To K.C - 1
                            With K.P(i)
                                ' Moves the left edge to 0 and flips Y so it points upward. For
                                ' example, with Scale 1000 and Shift 1200, a bitmap Y of 200
                                ' becomes (200 - 1200) / -1000 = 1.0.
                                .X -= MM.MI.X
                                .X /= B.Scale
                                .Y -= B.Shift
                                .Y /= -B.Scale
                            End With
                        Next
                        K.Typ = (K.Tag_I Mod 2 = 0).E(_KT.Hole, _KT.Part)
                        ' Every kept contour is stored clockwise, reversed if needed, so later
                        ' steps can rely on one orientation.
                        If K.Is_Uhrzeigersinn Then
                            B.K.Add(K)
                        Else
                            B.K.Add(K.Umdrehen)
                        End If
                    End If
                Next K
                Carve(B)
            Catch ex As Exception
            End Try
        End If
        Return B
    End Function

    Public Sub Carve(B As c_Char)
        ' Skipped for glyphs already carved and for SLS fonts. Setting Carved at the end stops
        ' repeated calls from appending duplicates.
        If Not B.Carved AndAlso Not B.F.SLS Then
            Dim Carve_THD As Double = 20
            Dim AL As New List(Of _K)
            For Each K In B.K
                Dim A As _K
                If K.Typ = _KT.Hole Then
                    A = K.Umdrehen
                Else
                    A = K.Copy
                End If
                ' Works at 20 times the glyph scale with holes reversed; each result is scaled
                ' back by 1/20 before it is stored in Carves and Carve_Paint.
                A.T_Scale_Shift_XYR(Carve_THD)
                AL.Add(A)
            Next
            For Each K In AL
                Dim CV As _K = New c_Carve().Carve(K, Carve_THD, 0.05, AL, False)
                CV.T_Scale_Shift_XYR(1 / Carve_THD)
                B.Carves.Add(CV)
                B.Carve_Paint.Add(CV.Carve_Paint_Convert())
            Next
            B.Carved = True
        End If
    End Sub

    Public Function Get_Kerning(TXT As c_Text, A As c_Char, B As c_Char) As Double
        ' Codes below 14 and spaces or line feeds never kern. A per-character Kerning value other
        ' than Double.MinValue overrides the pair computation.
        If AscW(A.C) < 14 OrElse AscW(B.C) < 14 Then Return 0
        If Not A.Kerning = Double.MinValue Then Return A.Kerning
        If A.C.Is_One_Of({" "c, ControlChars.Lf}) OrElse B.C.Is_One_Of({" "c, ControlChars.Lf}) Then Return 0

        Dim K As New c_Kerning(A.C, B.C, A.F, TXT.Char_Width, 0)
        Dim KK = KS.Find(Function(Z) Z = K)
        If KK IsNot Nothing Then Return KK.Kerning

        ' Target gap between the two glyphs in glyph units. Only non-Part contours, resampled at
        ' 0.05, take part in the distance measurement.
        Dim D As Double = 0.15
        Dim AA As New List(Of _K)
        For Each _KA In Get_Buchstabe(A, TXT.Char_Width).K
            Lists.AIT(AA, Not _KA.Typ = _KT.Part, _KA.Interpolationskontur(0.05))
        Next
        Dim MM_A As New c_MinMax(AA)

        Dim AB As New List(Of _K)
        For Each _KB In Get_Buchstabe(B, TXT.Char_Width).K
            ' B starts D to the right of A's rightmost point, then is moved by D - MIN until the
            ' closest point pair lies within 2% of D.
            _KB.T_Shift(MM_A.MA.X + D)
            Lists.AIT(AB, Not _KB.Typ = _KT.Part, _KB.Interpolationskontur(0.05))
        Next

        Dim X As Double = 0
        Do
            Dim MIN As Double = Double.MaxValue
            For Each KA In AA
                For I = 0 To KA.C - 1
                    For Each KB In AB
                        For J = 0 To KB.C - 1
                            MIN.SIL(_Punkt.A2D(KA.P(I), KB.P(J)))
                        Next J
                    Next
                Next I
            Next
            ' If either glyph has no points, MIN stays at MaxValue and the result is just D.
            ' Example: a closest gap of 0.25 shifts B by -0.1, giving X = -0.1 and a kerning of
            ' 0.05.
            If MIN = Double.MaxValue OrElse Math.Abs(D - MIN) < D * 0.02 Then Exit Do
            X += D - MIN
            For Each _KB In AB
                _KB.T_Shift(D - MIN)
            Next
        Loop

        K.Kerning = D + X
        ' The computed pair is cached in KS, so later calls with the same pair and width return it
        ' from the Find above.
        KS.Add(K)

        Return K.Kerning
    End Function

    ''' <summary>
    ''' Draws the text black on white with a margin, doubling the margin until SBB.Check_Border
    ''' accepts the trace. The final margin is returned through Border.
    ''' </summary>
    Private Function Write_Trace_Abbild(Text As String, FI As s_Font, Size As Double, ByRef Border As Integer) As c_SBB
        Dim FNT As Font = Make_Font(FI, Size)

        Dim TextSize As Drawing.Size = TextRenderer.MeasureText(Text, FNT)

        Dim SBB As c_SBB
        Do
            Border *= 2
            Dim BIT As New Bitmap(TextSize.Width + 2 * Border, TextSize.Height + 2 * Border, Imaging.PixelFormat.Format24bppRgb)
            Dim Brush As Graphics = Graphics.FromImage(BIT)
            Brush.Clear(Color.White)
            Brush.DrawString(Text, FNT, Brushes.Black, Border, Border)
            Brush.Dispose()
            SBB = New c_SBB(BIT)
            BIT.Dispose()
        Loop Until SBB.Check_Border()
        FNT.Dispose()

        Return SBB
    End Function

    Public Sub Export_Used_Chars(F As BIN_F)

        ' First drops every text that no OBJ item references, so this export also changes Texte.
        Texte.RemoveAll(Function(x) Not OBJ.Items.Any(Function(y) y.Text_ID = x.ID))

        For Each X In BS
            X.Used = False
        Next
        For Each X In Texte
            For Each Y In X.Text
                Dim Z = Suchen(Y.C, Y.F)
                ' Glyphs with arc contours are never exported, even when used.
                If Z IsNot Nothing AndAlso Not Z.IS_Einlinienschrift Then Z.Used = True
            Next
        Next
        ' Writes a count followed by that many characters, including Carve_Paint, which is the
        ' layout Import_Used_Chars reads back.
        F.IO_I(BS.LongCount(Function(x) x.Used))
        For Each X In BS.Where(Function(U) U.Used)
            X.OS(F, True)
        Next
    End Sub

    Public Sub Import_Used_Chars(F As BIN_F)
        For i = 0 To F.R_I - 1
            BS.Add(New c_Char(F, True))
        Next
    End Sub

    Public Sub Create_Font_Template(Font As String)

        DXF = New c_DXF

        Dim Size As Double = 50

        With DXF
            .Matrix = New c_DXF_Matrix(DXF)
            Dim Xi As Integer = 0
            Dim Yi As Integer = 0
            Dim Zeichen As String = "ABCDEFGHIJKLMNOPQRSTUVWXYZÄÖÜ abcdefghijklmnopqrstuvwxyzäöüß 0123456789 .:,;!?=+-*/\|()[]<>{}$€%&@#°'"""
            For Zi = 0 To Zeichen.Length - 1
                Dim Z As Char = Zeichen(Zi)
                ' A space in the sample string starts a new row of the 100-unit grid instead of
                ' producing a glyph.
                If Z = " " Then Yi += 1 : Xi = 0 : Continue For
                DXF.Texts.Add(New c_DXF_Text($"{Z} ({AscW(Z)})", New _Punkt._P(Xi * 100 + 1, Yi * 100 + 11, 0, 0), "0"))
                Dim CC As c_Char = Get_Buchstabe(New c_Char(Z, New s_Font(Font, False, False)), 100)
                Carve(CC)
                For Each K In CC.K
                    K.T_Scale_Shift_XYR(Size, New _Punkt._P(Xi * 100 + 10, Yi * 100 + 30, 0, 0))
                    ' Single-point contours would be invisible, so a circle of radius 0.5 marks
                    ' them.
                    If K.C = 1 Then .Create_Kreissegment(K.First.X, K.First.Y, 0.5)
                    .Add_Kontur(K.Simplify(0.05, True))
                Next
                For Each K In CC.Carves
                    K.T_Scale_Shift_XYR(Size, New _Punkt._P(Xi * 100 + 10, Yi * 100 + 30, 0, 0))
                    .Add_Kontur(K.Simplify(0.05, True))
                Next
                Xi += 1
            Next
            .Tidy_Up(,)
            .Export($"D:\{Font}.dxf")
        End With

    End Sub

End Class

Public Class c_Char

    Public C As Char
    Public F As s_Font
    Public K As New List(Of _K)
    Public Bögen As New List(Of c_Bogenkontur)
    Public Carved As Boolean = False
    Public Carves As New List(Of _K)
    Public Carve_Paint As New List(Of List(Of _K))
    Public Scale As Double = 0
    Public Shift As Double = 0
    Public Width As Double = 0
    Public Size As Double = 1
    ''' <summary>
    ''' Double.MinValue means "no fixed kerning"; Get_Kerning then computes the pair value.
    ''' </summary>
    Public Kerning As Double = Double.MinValue

    Public Pos As _Punkt._P
    Public Angle As Double
    Public Zeile As Integer
    Public Spalte As Integer
    Public Cursor As _Linie._L

    Public Used As Boolean = False
    Public Replaces As String = ""

    Public Sub New()
    End Sub

    Public Sub New(C As Char, F As s_Font, Optional Size As Double = 1)
        Me.C = C
        Me.F = F
        Me.Size = Size
    End Sub

    Public Sub New(B As BIN_F, Optional CP As Boolean = False)
        OS(B, CP)
    End Sub

    Sub OS(B As BIN_F, Optional CP As Boolean = False)
        With B
            .IO_S(C)
            ' Reading builds a new s_Font, while writing emits the existing one; the same call
            ' order serves both directions.
            If .R Then
                F = New s_Font(B)
            Else
                F.OS(B)
            End If
            .IO_K(K)
            .IO(Of c_Bogenkontur)(Bögen, True)
            .IO_B(Carved)
            .IO_K(Carves)
            .IO_D(Scale)
            .IO_D(Shift)
            .IO_D(Width)
            .IO_D(Size)
            .IO_D(Kerning)
            ' Replaces exists only in files of version 12041 or later, and Carve_Paint only when
            ' CP is set; Pos, Angle and the fields after them are never persisted.
            If .Version >= 12041 Then
                .IO_S(Replaces)
            End If
            If CP Then .IO_K(Carve_Paint)
        End With
    End Sub

    Public Function Endbreite(Extra As Double) As Double
        Return Min_Max_Limit.Max(Width * Size + Extra)
    End Function

    Public Function Copy(Optional Size As Double = Double.MinValue, Optional Char_Width As Double = 100) As c_Char
        ' Size Double.MinValue keeps the source size. Char_Width is a percentage of X scaling for
        ' contours and carves, e.g. 50 halves them, while Width itself is copied unchanged.
        If Size = Double.MinValue Then Size = Me.Size
        Copy = New c_Char
        With Copy
            .C = C
            .F = F
            .K = Kopieren.Copy_Konturliste(K)
            For i = 0 To .K.Count - 1
                .K(i).X_Scale(Char_Width / 100)
            Next
            .Bögen = Kopieren.Copy_Bogenkonturliste(Bögen)
            .Carved = Carved
            .Carves = Kopieren.Copy_Konturliste(Carves)
            For i = 0 To .Carves.Count - 1
                .Carves(i).X_Scale(Char_Width / 100)
            Next
            .Carve_Paint = Kopieren.Copy_Konturliste(Carve_Paint)
            For i = 0 To .Carve_Paint.Count - 1
                For j = 0 To .Carve_Paint(i).Count - 1
                    .Carve_Paint(i)(j).X_Scale(Char_Width / 100)
                Next
            Next
            .Scale = Scale
            .Shift = Shift
            .Width = Width
            .Size = Size
            .Kerning = Kerning
            .Pos = Pos
            .Replaces = Replaces
        End With
        Return Copy
    End Function

    Public Function IS_Einlinienschrift() As Boolean
        ' A glyph with arc contours counts as single-line, which also lets Suchen match it across
        ' style variants.
        Return Bögen.Count > 0
    End Function

    Public Function Is_Braille() As Boolean
        Return Strings.Enthält(F.FNT, "Braille")
    End Function

End Class
End Namespace
