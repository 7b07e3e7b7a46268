' Lays out tagged text and, unless only measuring, draws it. Bracketed words switch style, colour,
' font family, indent, images and links; all other words are measured and wrapped at width W.
' Render walks lines, then words, keeping a pen position (X_Pos, Y_Pos), an indent Y, a left
' margin X_LastChar and the tallest line height. With Measureonly nothing is drawn, but the size
' and link boxes are still computed.
Namespace Calleza
Module Renderer
    ''' <summary>
    ''' One entry per [LINK tag. Target is the tag's second comma field. Tracker receives corner
    ''' points of each word drawn while the link is active.
    ''' </summary>
    Public Class LinkEntry
        Public Target As String
        Public Tracker As New BoundingBox

        Public Sub New(LNK As String)
            Me.Target = Remove(LNK, "]")
        End Sub
    End Class
    ''' <summary>
    ''' Size.X holds the widest pen position reached. Size.Y holds the pen position below the last
    ''' line, which is the total height.
    ''' </summary>
    Public Class RenderResult
        Public Size As _Punkt.Point4D
        Public Links As New List(Of LinkEntry)
    End Class

    Public Function Render(G As Graphics, BG As Brush, W As Integer, H As Integer, Text As String, Measureonly As Boolean, Optional X_Shift As Integer = 0, Optional Y_Shift As Integer = 0, Optional Bild As Bitmap = Nothing, Optional Scale As Double = 1) As RenderResult
        Dim R As New RenderResult

        Try
            ' Y is the current indent in pixels, and Y_End is one indent step of 25 scaled pixels.
            ' Ist_Zeile marks a [] reset that came after text on the same line.
            Dim Y As Integer = 0, Y_End As Integer = CInt(25 * ScaleFactor), Ist_Zeile As Boolean = False
            Dim FontSize As Integer = 14, FontSize2 As Integer = 26, FS As Integer = FontSize, FSS As FontStyle = FontStyle.Regular, FSF As String = "Segoe UI", Font As Font = ControlFactory.Create_Font(FS * ScaleFactor * Scale, FSF, FSS, Nothing), MonoMode As Boolean = False, CBG As Brush = Brushes.Black
            ' X_LastChar is the left margin that text returns to on wrap or newline. Images push
            ' it right, and the image end tags set it back to 0.
            Dim X_Pos As Integer = 0, Y_Pos As Integer = 0, Height As Double = Font.Height, X_LastChar As Integer = 0, Y_LastChar As Integer = 0, LinkMode As Boolean = False

            Sonstige.Make_HQ(G)


            ' When a bitmap is given, the text is ignored. The bitmap is measured with an 8-pixel
            ' border on each side plus the shifts, or drawn at offset 8,8.
            If Bild IsNot Nothing Then
                If Measureonly Then R.Size = New _Punkt.Point4D(Bild.Width + 16 + X_Shift, Bild.Height + 16 + Y_Shift, 0, 0) : Return R
                G.DrawImageUnscaled(Bild, 8 + X_Shift, 8 + Y_Shift) : Return R
            End If

            Text = Text.Trim()

            For Each Zeile In Split_Str(Text, vbNewLine, False, False)
                For Each Wort In Split_Words(Zeile)
                    Ist_Zeile = False

                    ' Any word containing "[" is a tag. After it is handled it is blanked, except
                    ' "[-]", which then draws a dash below.
                    If Wort.Contains("[") Then
                        Select Case Wort.ToUpperInvariant()
                            Case "[]" 'Normal
                                FSS = FontStyle.Regular
                                FS = FontSize
                                CBG = Brushes.Black

                                ' If text already stands on this line, the indent is reduced by
                                ' one step when the line ends.
                                Ist_Zeile = X_Pos <> 0
                                LinkMode = False


                            Case "[<]" 'deindent
                                ' One indent step back, never below 0.
                                Y = Clamp(Y - Y_End, 0, Int32.MaxValue)
                            Case "[<<]"  'Newline at 0
                                Y = 0
                            Case "[>]" 'indent
                                ' One indent step forward. The pen moves to the new indent at
                                ' once.
                                Y += Y_End : X_Pos = X_LastChar + Y
                            Case "[B]"
                                FSS = FSS Or FontStyle.Bold
                            Case "[BB]"
                                FSS = FSS Or FontStyle.Bold
                                CBG = Brushes.CornflowerBlue
                            Case "[BR]"
                                FSS = FSS Or FontStyle.Bold
                                CBG = Brushes.Crimson
                            Case "[BS]"
                                FSS = FSS Or FontStyle.Bold : CBG = Brushes.Black
                            Case "[BG]"
                                FSS = FSS Or FontStyle.Bold
                                CBG = Brushes.Green
                            Case "[I]"
                                FSS = FSS Or FontStyle.Italic
                            Case "[U]"
                                FSS = FSS Or FontStyle.Underline
                            Case "[T]"
                                FSS = FontStyle.Bold Or FontStyle.Italic : FS = FontSize2
                            Case "[L]"
                                FS = FontSize2
                            Case "[RED]"
                                CBG = Brushes.Crimson
                            Case "[BLUE]"
                                CBG = Brushes.CornflowerBlue
                            Case "[GREEN]"
                                CBG = Brushes.Green
                            Case "[ORANGE]"
                                CBG = Brushes.Orange
                            Case "[MONO]"
                                MonoMode = True
                                FSF = "Courier New"
                            Case "[REG]"
                                MonoMode = False
                                FSF = "Segoe UI"
                            ' Starts a bullet: resets style, indents one step and later draws "-"
                            ' half a step left of the pen. With Y_End = 25, the dash sits 12.5
                            ' pixels left.
                            Case "[-]"
                                FSS = FontStyle.Regular
                                FS = FontSize
                                CBG = Brushes.Black
                                Y += Y_End
                                X_Pos = X_LastChar + Y
                            ' Ends an image block: margin and indent go back to 0, and Y_Pos moves
                            ' below the image bottom if the text stayed above it.
                            Case "[IMGEND]", "[PNGEND]", "[JPGEND]"
                                X_LastChar = 0
                                Y = 0
                                If Y_Pos < Y_LastChar Then Y_Pos = Y_LastChar
                        End Select

                        'Bilder 
                        If Wort.Enthält("[LINK") Then FSS = FontStyle.Bold Or FontStyle.Italic Or FontStyle.Underline : CBG = Brushes.Green : R.Links.Add(New LinkEntry(Remove(SplitPart(Wort, 1, ","c, ""), "]"))) : LinkMode = True
                        ' Image tags have comma fields for type, path, width, height and rotation.
                        ' Missing width or height defaults to -1 before scaling.
                        If Wort.Enthält("[IMG", "[PNG", "[JPG") AndAlso Not Wort.Enthält("END]") Then
                            'S(Wort, 0),[JPG],S(Wort, 1, D(Wort, 2),Breite, D(Wort, 3)Höhe, D(Wort, 4            S( 5 ),   Rotation
                            Dim Typ As String = Remove(SplitPart(Wort, 0, ","c, ""), "[")
                            Dim Pfad As String = SplitPart(Wort, 1, ","c, "")
                            Dim Breite As Integer = CInt(SplitPartAsDouble(Wort, 2, ","c, -1) * ScaleFactor * Scale)
                            Dim Höhe As Integer = CInt(SplitPartAsDouble(Wort, 3, ","c, -1) * ScaleFactor * Scale)
                            Dim Rot As Integer = CInt(SplitPartAsDouble(Wort, 4, ","c, 0))

                            ' IMG resources are rendered through c_Vektorrenderer at the requested
                            ' size and rotation before drawing.
                            If Not Measureonly AndAlso Strings.Gleich(Typ, "IMG") Then
                                Using B As Bitmap = New c_Vektorrenderer(IO_funktionen.Get_Res_Img(Pfad)).Render_BMP(Breite, Höhe, False, Rot, 1000, 1000)
                                    G.DrawImage(B, X_Pos + X_Shift, Y_Pos + Y_Shift, Breite, Höhe)
                                End Using
                            End If
                            ' PNG and JPG files are loaded from the BMP folder as path plus
                            ' extension. If the file is missing, nothing is drawn, but the pen
                            ' still advances.
                            If Not Measureonly AndAlso Typ.ContainsAnyOf("PNG", "JPG") AndAlso IO_funktionen.File_Exists(AppPaths.Dir.BMP & Pfad & "." & Typ) Then
                                Using B As New Bitmap(AppPaths.Dir.BMP & Pfad & "." & Typ)
                                ' A negative side is derived from the bitmap's aspect ratio. For
                                ' example, width 200 on a 400×300 file gives height 150.
                                If Höhe < 0 Then Höhe = CInt(Breite * (B.Height / B.Width))
                                If Breite < 0 Then Breite = CInt(Höhe * (B.Width / B.Height))

                                G.DrawImage(B, X_Pos + X_Shift, Y_Pos + Y_Shift, Breite, Höhe)
                                End Using
                            End If


                            'Position nach dem Bild einstellen
                            X_LastChar = X_Pos + Breite + 10
                            ' Text continues 10 pixels right of the image, and wrapped lines start
                            ' there until an end tag. Y_LastChar records the image bottom.
                            X_Pos = X_LastChar
                            Y_LastChar = Y_Pos + Höhe
                        End If

                        'Schrift setzen
                        Font = ControlFactory.Create_Font(FS * ScaleFactor * Scale, FSF, FSS, Nothing)
                        ' Height tracks the tallest font used on this line, so the line advance
                        ' fits the largest size.
                        SetIfHigher(Font.Height, Height)

                        If Wort <> "[-]" Then Wort = ""
                    End If

                    If Wort <> "" Then
                        If Wort = "[-]" Then
                            If Not Measureonly Then G.DrawString("-", Font, CBG, CSng(X_Pos - Y_End / 2 + X_Shift), CSng(Y_Pos + Y_Shift))
                        ElseIf Wort.Enthält("ARROW;") Then
                            ' An ARROW;angle word draws an arrow bitmap that is FS scaled pixels
                            ' square, using the angle from the second field. The pen advances by
                            ' that size.
                            If Not Measureonly Then G.DrawImage(Renderhelper.Render_BMP("Arrow", CInt(FS * ScaleFactor), CInt(FS * ScaleFactor), Y_Pos <> 0, SplitPartAsDouble(Wort, 1, ";"c, 0), True), X_Pos + X_Shift, Y_Pos + Y_Shift)
                            X_Pos += FS * ScaleFactor
                        Else
                            ' In MONO mode, "#" is drawn as a space.
                            If MonoMode Then Wort = Wort.Replace("#", " ")

                            Dim W_ = Str_W(Wort, Font)
                            ' If the word would pass width W, it moves down one line height and
                            ' back to margin plus indent. A word wider than W is still drawn whole
                            ' there.
                            If X_Pos + W_ > W Then Y_Pos += CInt(Height) : X_Pos = X_LastChar + Y

                            ' Before and after drawing, the link box gets the word's lower-left
                            ' and upper-right corners with 5 pixels of padding.
                            If LinkMode Then R.Links.Last.Tracker.Check(New _Punkt.Point4D(X_Pos + X_Shift, Y_Pos + Y_Shift + Height + 5, 0, 0))
                            ' Words whose top lies 100 pixels or more above the shifted origin are
                            ' not drawn.
                            If Not Measureonly AndAlso Y_Pos + Y_Shift > -100 Then G.DrawString(Wort, Font, CBG, X_Pos + X_Shift, Y_Pos + Y_Shift)

                            X_Pos += W_

                            If LinkMode Then R.Links.Last.Tracker.Check(New _Punkt.Point4D(X_Pos + X_Shift, Y_Pos + Y_Shift - 5, 0, 0))

                            SetIfHigher(X_Pos, R.Size.X)

                        End If
                    End If


                Next

                ' At the end of each source line, the pending indent drop is applied. The pen then
                ' advances by the tallest height, returns to margin plus indent, and the height
                ' restarts from the current font.
                If Ist_Zeile Then Y = Clamp(Y - Y_End, 0, Int32.MaxValue)
                Y_Pos += CInt(Height)
                X_Pos = X_LastChar + Y
                Height = Font.Height

                R.Size.Y = Y_Pos
            Next
        Catch ex As Exception
            ' On any exception, the result collected so far is returned.
            DebugPrintIfEnabled("Renderer Exception", "", "", "", "", "", "")
        End Try

        Return R
    End Function
End Module
End Namespace
