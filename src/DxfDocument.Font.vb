Namespace Calleza
Partial Public Class DxfDocument

    ''' <summary>
    ''' Builds a single-line font from a template drawing laid out like _Schrift.Create_Font_Template
    ''' and saves it as Fonts\Name.dat. Each text "X (code)" marks the cell of character code: the
    ''' cell is Grid wide and tall and starts 0.01 Grid left of and 0.11 Grid below the text, the
    ''' base line lies 0.19 Grid above the text, and Grid/2 is one letter height (the template
    ''' draws letters 50 tall in cells of 100). The lines on Font_Layer in a cell become the glyph's
    ''' strokes; a stroke within 0.02 Grid (the small circle the template draws for a dot) becomes
    ''' a drill point. Lines on Boundary_Layer give the glyph's left edge and width, otherwise the
    ''' strokes do. Kerning and Space are in drawing units like the lines, Italic is the slant as
    ''' a tangent, and Monospace gives every glyph the largest width, the glyph centred in it.
    ''' </summary>
    Public Sub Extract_Font(Name As String, Grid As Double, Font_Layer As String, Boundary_Layer As String, Kerning As Double, Italic As Double, Space As Double, Monospace As Boolean)
        Dim U As Double = Grid / 2
        Dim Font As New _Font(Name, False, False, True)
        Dim Chars As New List(Of _Char)

        ' Runs of connected lines of one entity and layer, as Export writes them.
        Dim Züge As New List(Of List(Of Point4D)), Zug_Layer As New List(Of Integer)
        Dim I As Integer = 0
        While I < C_Lines
            Dim Zug As New List(Of Point4D) From {Lines(I).StartPoint}
            Dim J As Integer = I
            Do
                Zug.Add(Lines(J).EndPoint) : J += 1
            Loop While J < C_Lines AndAlso Lines(J).OBJ = Lines(I).OBJ AndAlso Lines(J).Layer = Lines(I).Layer AndAlso _Punkt.Distance3D(Lines(J).StartPoint, Lines(J - 1).EndPoint) < 0.000000001
            Züge.Add(Zug) : Zug_Layer.Add(Lines(I).Layer)
            I = J
        End While

        For Each T As c_DXF_Text In Texts
            Dim K1 As Integer = T.Content.LastIndexOf("("c), K2 As Integer = T.Content.LastIndexOf(")"c), Code As Integer
            If K1 < 0 OrElse K2 < K1 OrElse Not Integer.TryParse(T.Content.Substring(K1 + 1, K2 - K1 - 1), Code) Then Continue For

            Dim X0 As Double = T.Position.X - 0.01 * Grid, Y0 As Double = T.Position.Y - 0.11 * Grid
            Dim Ursprung As New Point4D(T.Position.X + 0.09 * Grid, T.Position.Y + 0.19 * Grid, 0, 0)
            Dim B As New _Char(ChrW(Code), Font, 1.0)
            Dim Rand As New BoundingBox, Striche As New BoundingBox

            For Z = 0 To Züge.Count - 1
                Dim M As New BoundingBox(Züge(Z))
                Dim MX As Double = (M.MinCorner.X + M.MaxCorner.X) / 2, MY As Double = (M.MinCorner.Y + M.MaxCorner.Y) / 2
                If MX < X0 OrElse MX >= X0 + Grid OrElse MY < Y0 OrElse MY >= Y0 + Grid Then Continue For

                ' To letter units, slanted about the base line.
                Dim P As New List(Of Point4D)
                For Each Q In Züge(Z)
                    Dim Y As Double = (Q.Y - Ursprung.Y) / U
                    P.Add(New Point4D((Q.X - Ursprung.X) / U + Y * Italic, Y, 0, 0))
                Next

                If Strings.Gleich(Layers(Zug_Layer(Z)).Name, Font_Layer) Then
                    Dim BK As c_Bogenkontur
                    If M.Size().X <= 0.02 * Grid AndAlso M.Size().Y <= 0.02 * Grid Then
                        Dim Y As Double = (MY - Ursprung.Y) / U
                        BK = New c_Bogenkontur(New Point4D((MX - Ursprung.X) / U + Y * Italic, Y, 0, 0))
                    Else
                        BK = New c_Bogenkontur(P(0))
                        For Q = 1 To P.Count - 1 : BK.Add(P(Q)) : Next
                    End If
                    B.Bögen.Add(BK)
                    For Each A In BK.Arcs : Striche.Check(A.Point) : Next
                ElseIf Strings.Gleich(Layers(Zug_Layer(Z)).Name, Boundary_Layer) Then
                    For Each Q In P : Rand.Check(Q) : Next
                End If
            Next
            If B.Bögen.Count = 0 Then Continue For

            ' The glyph starts at X 0, as traced glyphs do.
            If Rand.IS_Empty Then Rand = Striche
            For Each BK In B.Bögen : BK.T_Shift(-Rand.MinCorner.X, 0) : Next
            B.Width = Rand.MaxCorner.X - Rand.MinCorner.X
            B.Kerning = Kerning / U
            Chars.Add(B)
        Next

        If Not Chars.Exists(Function(x) x.Character = " "c) Then
            Dim Leer As New _Char(" "c, Font, 1.0) With {.Width = Space / U, .Kerning = Kerning / U}
            ' An empty stroke marks the space as single-line, so _Schrift.Suchen finds it by the
            ' font name instead of tracing a system font's space.
            Leer.Bögen.Add(New c_Bogenkontur)
            Chars.Add(Leer)
        End If

        If Monospace Then
            Dim W As Double = Chars.Max(Function(x) x.Width)
            For Each B In Chars
                For Each BK In B.Bögen : BK.T_Shift((W - B.Width) / 2, 0) : Next
                B.Width = W
            Next
        End If

        For Each B In Chars
            For Each BK In B.Bögen.Where(Function(x) x.Count > 0) : B.Contours.Add(BK.To_Kontur(BK.Schrifttyp())) : Next
        Next

        Dim S As New _Schrift(False)
        S.Chars = Chars
        ' Written the way _Schrift reads the Fonts folder: with version, uncompressed.
        S.ReadFontData(New BinaryFile(AppPaths.Dir.Fonts & Name & ".dat", False, False, False, True))
        ' Loaded again, so the new font can be used at once.
        Schrift = New _Schrift(True)
    End Sub

End Class
End Namespace
