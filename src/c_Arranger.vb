Namespace Calleza
''' <summary>
''' Lays out the characters of a c_Text along its guide TXT.Contour. Each character gets its glyph
''' from Schrift, scaled to its Size, turned along the guide and moved to its place; Pos, Angle,
''' Zeile, Spalte and the caret line Cursor are set on the way. Glyphs are one unit tall ("A"), so
''' Size is the letter height; Char_Space, Word_Space, Base_Space and Start_Space are lengths,
''' Line_Space is a percentage of the line's largest Size.
''' </summary>
Public Class c_Arranger

    ''' <summary>
    ''' Slant of italic single-line glyphs: X moves by this much per unit of height. Traced fonts
    ''' come italic from the system font already.
    ''' </summary>
    Private Const Kursiv As Double = 0.2

    ''' <summary>The caret runs from this part of Size below the base line up to Size above it.</summary>
    Private Const Cursor_Unten As Double = 0.2

    Public Sub Arrange(TXT As c_Text)
        If Schrift Is Nothing Then Schrift = New _Schrift(True)

        Dim N As Integer = TXT.Text.Count
        Dim Suchzeichen(N - 1) As _Char, Glyphs(N - 1) As _Char, Advance(N - 1) As Double

        For I = 0 To N - 1
            Dim C As _Char = TXT.Text(I)
            ' Get_Buchstabe may change the character of the search entry (a missing single-line glyph
            ' becomes "x") and sets flags on its font, so the text's own character stays as typed.
            Suchzeichen(I) = New _Char(C.Character, Get_TypeFace(C), C.Size)
            If AscW(C.Character) < 32 Then
                ' Line breaks, other control characters and the empty trailing entry have no glyph.
                Glyphs(I) = New _Char(C.Character, C.TypeFace, C.Size)
            Else
                Glyphs(I) = Schrift.Get_Buchstabe(Suchzeichen(I), TXT.Char_Width)
                ' A fixed kerning of the font's glyph (single-line fonts) goes to Get_Kerning.
                Suchzeichen(I).Kerning = Glyphs(I).Kerning
            End If
        Next

        For I = 0 To N - 1
            ' Copy scales the outlines by Char_Width but not Width.
            Glyphs(I).Width *= TXT.Char_Width / 100
            Dim Extra As Double = 0
            ' No spacing behind the last character of a line, so Right and Justify end exactly
            ' at the end of the guide.
            If I < N - 1 AndAlso AscW(TXT.Text(I).Character) >= 32 AndAlso AscW(TXT.Text(I + 1).Character) >= 32 Then
                Extra = Schrift.Get_Kerning(TXT, Suchzeichen(I), Suchzeichen(I + 1)) * Glyphs(I).Size + TXT.Char_Space
                If TXT.Text(I).Character = " "c Then Extra += TXT.Word_Space
            End If
            Advance(I) = Glyphs(I).Endbreite(Extra)
        Next

        ' A line ends with its line break, the last one with the trailing entry. Each further line
        ' lies Line_Space % of its largest Size below the one before.
        Dim Zeile As Integer = 0, Start As Integer = 0
        Dim Abstand As Double = TXT.Base_Space
        For I = 0 To N - 1
            If I = N - 1 OrElse TXT.Text(I).Character = vbLf Then
                If Zeile > 0 Then
                    Dim S As Double = 0
                    For J = Start To I : S = Math.Max(S, TXT.Text(J).Size) : Next
                    Abstand -= TXT.Line_Space / 100 * S
                End If
                Place_Line(TXT, Glyphs, Advance, Start, I, Zeile, Abstand)
                Start = I + 1 : Zeile += 1
            End If
        Next
    End Sub

    ''' <summary>
    ''' Places the characters A to B (B is the line's end entry, without width) at distance Abstand
    ''' beside the guide, to the left of its direction.
    ''' </summary>
    Private Sub Place_Line(TXT As c_Text, Glyphs() As _Char, Advance() As Double, A As Integer, B As Integer, Zeile As Integer, Abstand As Double)
        Dim W As Double = 0
        For I = A To B : W += Advance(I) : Next
        Dim L As Double = Länge2D(TXT.Contour)

        ' Start_Space is measured from the end the text is aligned to. Justify spreads the rest of
        ' the guide evenly over the gaps between the characters.
        Dim S As Double = TXT.Start_Space, Lücke As Double = 0
        Select Case TXT.Align
            Case TextAlignment.Right : S = L - TXT.Start_Space - W
            Case TextAlignment.Center : S = (L - W) / 2 + TXT.Start_Space
            Case TextAlignment.Justify : If B - A > 1 Then Lücke = (L - 2 * TXT.Start_Space - W) / (B - A - 1)
        End Select

        For I = A To B
            Dim G As _Char = Glyphs(I)
            Dim Size As Double = TXT.Text(I).Size
            Dim Winkel As Double
            Dim P0 As Point4D = Auf_Kontur(TXT.Contour, S, Winkel)
            ' Along a bent guide the glyph follows the chord over its width.
            If Advance(I) > 0 Then
                Dim P1 As Point4D = Auf_Kontur(TXT.Contour, S + Advance(I), 0)
                Winkel = Math.Atan2(P1.Y - P0.Y, P1.X - P0.X)
            End If
            Dim NX As Double = -Math.Sin(Winkel), NY As Double = Math.Cos(Winkel)
            Dim P As New Point4D(P0.X + NX * Abstand, P0.Y + NY * Abstand, 0, 0)
            Dim RM As New Rotation2D(RadiansToDegrees(Winkel))
            Dim Schräg As Double = If(G.IS_Einlinienschrift() AndAlso TXT.Text(I).TypeFace.ITA, Kursiv, 0)

            For Each K In G.Contours : Platzieren(K, Schräg, Size, RM, P) : Next
            For Each K In G.Carves : Platzieren(K, Schräg, Size, RM, P) : Next
            For Each KL In G.Carve_Paint
                For Each K In KL : Platzieren(K, Schräg, Size, RM, P) : Next
            Next

            ' Bögen stay in glyph units; from the text they only mark a single-line glyph.
            With TXT.Text(I)
                .Contours = G.Contours
                .Carves = G.Carves
                .Carve_Paint = G.Carve_Paint
                .Bögen = G.Bögen
                .Carved = G.Carved
                .Scale = G.Scale
                .Shift = G.Shift
                .Width = G.Width
                .Replaces = G.Replaces
                .Pos = P
                .Angle = RM.Angle
                .Zeile = Zeile
                .Spalte = I - A
                .Cursor = New Segment2(New Point4D(P.X - NX * Cursor_Unten * Size, P.Y - NY * Cursor_Unten * Size, 0, 0), New Point4D(P.X + NX * Size, P.Y + NY * Size, 0, 0))
            End With

            S += Advance(I)
            If I < B - 1 Then S += Lücke
        Next
    End Sub

    ''' <summary>Glyph units to the text: slant, scale by Size, turn and move to P.</summary>
    Private Sub Platzieren(K As Contour, Schräg As Double, Size As Double, RM As Rotation2D, P As Point4D)
        If Schräg <> 0 Then
            For I = 0 To K.Count - 1 : K.Points(I).X += K.Points(I).Y * Schräg : Next
        End If
        ' Also scales the carve radius.
        K.T_Scale_Shift_XYR(Size, New Point4D(0, 0, 0, 0))
        K.T_Rotate(RM)
        K.T_Shift(P.X, P.Y)
    End Sub

    ''' <summary>
    ''' The font object to look glyphs up with. _Schrift finds traced glyphs by the font object
    ''' itself, so the object of a cached glyph of the same font is reused (first of this
    ''' character, else of the reference "A"); otherwise a new one, which Get_Buchstabe then traces
    ''' with. The text's own font objects are never handed on, because Format changes them.
    ''' </summary>
    Private Function Get_TypeFace(C As _Char) As _Font
        Dim F As _Font = C.TypeFace
        Dim G As _Char = Schrift.Chars.Find(Function(x) x.Character = C.Character AndAlso Not x.IS_Einlinienschrift() AndAlso x.TypeFace = F)
        If G Is Nothing Then G = Schrift.Chars.Find(Function(x) x.Character = "A"c AndAlso Not x.IS_Einlinienschrift() AndAlso x.TypeFace = F)
        If G IsNot Nothing Then Return G.TypeFace
        Return New _Font(F.FNT, F.BLD, F.ITA, False)
    End Function

    ''' <summary>
    ''' The point at length S along K and the direction there (radians). Before the start and past
    ''' the end the first and last segment are extended; a guide of one point runs along +X.
    ''' </summary>
    Private Function Auf_Kontur(K As Contour, S As Double, ByRef Winkel As Double) As Point4D
        If K.Count < 2 Then Winkel = 0 : Return New Point4D(K.First.X + S, K.First.Y, 0, 0)
        Dim I As Integer = 0
        Dim L As Double = _Punkt.Distance2D(K.Points(0), K.Points(1))
        Do While I < K.Count - 2 AndAlso (S > L OrElse L = 0)
            S -= L : I += 1
            L = _Punkt.Distance2D(K.Points(I), K.Points(I + 1))
        Loop
        Dim P As Point4D = K.Points(I), Q As Point4D = K.Points(I + 1)
        Winkel = Math.Atan2(Q.Y - P.Y, Q.X - P.X)
        Return New Point4D(P.X + Math.Cos(Winkel) * S, P.Y + Math.Sin(Winkel) * S, 0, 0)
    End Function

    Private Function Länge2D(K As Contour) As Double
        Länge2D = 0
        For I = 0 To K.Count - 2 : Länge2D += _Punkt.Distance2D(K.Points(I), K.Points(I + 1)) : Next
    End Function

End Class
End Namespace
