' Holds an editable text object: a list of _Char glyphs laid along a contour, plus default
' formatting, spacing values and a selection range. Editing methods change Text and the selection,
' then call Update. Update keeps an empty trailing _Char at the end of Text, rebuilds Contour from
' K_Base, and passes the object to the arranger and Text_Convert. The Serienbrief methods treat
' "<...>" runs as placeholder tokens and keep an untouched copy in Text_Vorlage, so each
' substitution starts again from that template. Serialize reads and writes the same fields in one
' fixed order, with some fields depending on the file version.
Namespace Calleza
Public Class c_Text

    Public Id As String = ""

    ''' <summary>
    ''' Update_Kontur fills K_Base only for a one-point contour: a straight line running from 100000
    ''' units left of that point, through it, to 100000 units right. Update recognises this line by
    ''' its length being over 99999.
    ''' </summary>
    Public K_Base As New Contour
    Public Contour As New Contour
    Public Frame As New Contour


    Public FontName As String = "Calleza CAD"
    Public IsBold As Boolean
    Public IsItalic As Boolean

    Public Size As Double = 10
    Public Style As SearchSide = SearchSide.Engraving
    Public Align As TextAlignment = TextAlignment.Left

    Public Tiefe As Double = 1

    Public Line_Space As Double = 180
    Public Char_Width As Double = 100
    Public Char_Space, Word_Space, Base_Space, Start_Space As Double

    ''' <summary>
    ''' The last entry is always the empty _Char that Update appends. Del and Set_Cursor rely on it
    ''' through their Text.Count - 1 limits.
    ''' </summary>
    Public Text As New List(Of _Char)
    Public Text_Vorlage As New List(Of _Char)

    Public SelectionStart, SelectionEnd As Integer

    Private Arranger As New c_Arranger

    ''' <summary>
    ''' Built per font by Check_Replaces: maps a character sequence to the single character that
    ''' replaces it. Keys are inserted longest first.
    ''' </summary>
    Private Replace_List As New Dictionary(Of String, String)
    Private Replace_Font As String = ""


    ''' <summary>
    ''' If Text contains "&lt;", it is first saved as the template; Text is then restored from the
    ''' template if one exists. Each token found is returned as "start;token", e.g. "a&lt;B2&gt;"
    ''' gives SUM "&lt;B2&gt;" at index 4, so start = 4 - 4 + 1 = 1 and the entry is "1;&lt;B2&gt;".
    ''' A "&gt;" with no "&lt;" before it is ignored.
    ''' </summary>
    Public Function Serienbrief_Get_Klammern() As List(Of String)
        If Text.LongCount(Function(x) x.Character = "<") > 0 Then
            Text_Vorlage = New List(Of _Char) : For Each _C In Text : Text_Vorlage.Add(_C.Copy(Double.MinValue, 100)) : Next
        End If
        If Text_Vorlage.Count > 0 Then
            Text = New List(Of _Char) : For Each _C In Text_Vorlage : Text.Add(_C.Copy(Double.MinValue, 100)) : Next
        End If

        Serienbrief_Get_Klammern = New List(Of String)

        Dim SUM As String = ""
        For I = 0 To Text.Count - 1

            SUM &= Text(I).Character
            If Text(I).Character = "<" Then SUM = "<"
            If Text(I).Character = ">" AndAlso Strings.Enthält(SUM, "<") Then
                Serienbrief_Get_Klammern.Add(I - SUM.Length + 1 & ";" & SUM)
            End If
        Next
        ' Puts later tokens first, so replacing a token never shifts the start index of a token
        ' still waiting.
        Serienbrief_Get_Klammern.Reverse()
    End Function
    Public Function Serienbrief_Max_Zeile() As Integer
        Serienbrief_Max_Zeile = 0
        ' Returns 0 when there are no tokens.
        For Each S In Serienbrief_Get_Klammern() : IntHelpers.SetHigher(Serienbrief_Max_Zeile, Serienbrief_Zeile(S)) : Next
    End Function
    Public Sub Serienbrief_Set_Zeile(V As Integer)
        For Each S In Serienbrief_Get_Klammern()
            ' Each token keeps its column part, and its number is set to V. Update(False) skips
            ' the cursor repaint.
            Serienbrief_Replace_Klammer(S, "<" & IntHelpers.ColumnLabel(Serienbrief_Spalte(S)) & V & ">")
        Next : Update(False)
    End Sub
    ''' <summary>
    ''' ID comes from Serienbrief_Get_Klammern. The removed length is the token text after the
    ''' semicolon. The new characters take the typeface and size of the token's first character.
    ''' </summary>
    Public Sub Serienbrief_Replace_Klammer(ID As String, S As String)
        Dim _C As _Char = Text(SplitPartAsInt(ID, 0, ";"c, 0))
        Text.RemoveRange(SplitPartAsInt(ID, 0, ";"c, 0), Ab_First(ID, ";"c, False).Length)
        ' Inserting backwards at one fixed index leaves S in reading order.
        For I = S.Length - 1 To 0 Step -1
            Text.Insert(SplitPartAsInt(ID, 0, ";"c, 0), New _Char(S(I), _C.TypeFace, _C.Size))
        Next
    End Sub
    ''' <summary>
    ''' Contours and characters are copied, but Text_Vorlage and the selection are not.
    ''' </summary>
    Public Function Copy(ID As String) As c_Text
        Copy = New c_Text
        With Copy
            .Id = ID
            .K_Base = K_Base.Copy(False, False)
            .Contour = Contour.Copy(False, False)
            .Frame = Frame.Copy(False, False)

            .FontName = FontName
            .IsBold = IsBold
            .IsItalic = IsItalic

            .Size = Size
            .Style = Style
            .Align = Align

            .Tiefe = Tiefe

            .Line_Space = Line_Space
            .Char_Width = Char_Width
            .Char_Space = Char_Space
            .Word_Space = Word_Space
            .Base_Space = Base_Space
            .Start_Space = Start_Space

            .Text = New List(Of _Char) : For Each T In Text : .Text.Add(T.Copy(T.Size, 1)) : Next
        End With
    End Function
    ''' <summary>
    ''' One routine serves both reading and writing, so any field added here must keep the same
    ''' position in both directions.
    ''' </summary>
    Public Sub Serialize(F As BinaryFile)
        F.IOString(Id)
        F.IOContour(K_Base)
        F.IOContour(Contour)
        F.IOContour(Frame)

        F.IOString(FontName)
        F.IOBool(IsBold)
        F.IOBool(IsItalic)

        F.IODouble(Size)
        F.IOInt(Style)
        F.IOEnum(Align, Nothing)

        F.IODouble(Tiefe)
        ' Older files contain values that are no longer used; reading them into dummies keeps the
        ' following fields aligned.
        If F.Version < 12026 Then F.IODouble(Dummy_D)
        If F.Version < 12025 Then F.IOPoint(Dummy_P)

        F.IODouble(Line_Space)
        If F.Version >= 12030 Then F.IODouble(Char_Width)

        If F.Version >= 12025 Then F.IODouble(Char_Space)
        If F.Version >= 12025 Then F.IODouble(Word_Space)

        If F.Version >= 12026 Then F.IODouble(Base_Space)
        If F.Version >= 12026 Then F.IODouble(Start_Space)

        If F.IsReading Then For I = 0 To F.ReadInt - 1 : Text.Add(New _Char(F, False)) : Next
        If F.IsWriting Then F.IOInt(Text.Count) : For Each T In Text : T.Load(F, False) : Next
        If F.Version >= 12126 Then
            If F.IsReading Then For I = 0 To F.ReadInt - 1 : Text_Vorlage.Add(New _Char(F, False)) : Next
            If F.IsWriting Then F.IOInt(Text_Vorlage.Count) : For Each T In Text_Vorlage : T.Load(F, False) : Next
        End If
    End Sub

    Public Sub New()
    End Sub
    Public Sub New(K As Contour)
        Id = Make_GUID()

        ' A new text takes its formatting from Previous_TXT when one exists.
        If Previous_TXT IsNot Nothing Then
            With Previous_TXT
                FontName = .FontName
                IsBold = .IsBold
                IsItalic = .IsItalic

                Size = .Size
                Style = .Style
                Align = .Align

                Tiefe = .Tiefe

                Line_Space = .Line_Space
                Char_Width = .Char_Width
                Char_Space = .Char_Space
                Word_Space = .Word_Space
                Base_Space = .Base_Space
                Start_Space = .Start_Space
            End With
        End If

        Update_Kontur(K)
    End Sub
    Public Sub Update_Kontur(K As Contour)
        K_Base = New Contour : If K.Count = 1 Then K_Base.Add({K.First + New _Punkt.Point4D(-100000, 0, 0, 0), K.First, K.First + New _Punkt.Point4D(100000, 0, 0, 0)})
        Me.Contour = K.Copy(False, False) : Update()
        ' Switches the tool to text editing and turns point snapping off.
        Arbeitsmodusmodul.ToolMode = TextMode.Edit : PS.Modus = PointSnap.None : mw.Update_MW()
    End Sub
    Public Sub Format(Optional Font As String = "", Optional Bold As TriState = TriState.UseDefault, Optional Italic As TriState = TriState.UseDefault, Optional Size As Double = -1)
        Dim FROM As Integer = Me.SelectionStart
        Dim _TO As Integer = Me.SelectionEnd
        ' With an empty selection, the change applies to the whole text, including the trailing
        ' empty _Char.
        If _TO - FROM = 0 Then FROM = 0 : _TO = Text.Count

        ' The object's own defaults change as well, so characters typed later use the new format.
        If Font <> "" Then Me.FontName = Font : For I = FROM To _TO - 1 : Text(I).TypeFace.FNT = Font : Next
        If Bold <> TriState.UseDefault Then Me.IsBold = CBool(Bold) : For I = FROM To _TO - 1 : Text(I).TypeFace.BLD = CBool(Bold) : Next
        If Italic <> TriState.UseDefault Then Me.IsItalic = CBool(Italic) : For I = FROM To _TO - 1 : Text(I).TypeFace.ITA = CBool(Italic) : Next
        If Size <> -1 Then Me.Size = Size : For I = FROM To _TO - 1 : Text(I).Size = Size : Next

        Update()
    End Sub
    Public Sub Ausrichten(A As TextAlignment)
        Align = A : Update()
    End Sub
    Public Function Bereich() As BoundingBox
        Bereich = New BoundingBox
        For Each _C In Text : Bereich.Check(_C.Contours) : Next
    End Function
    Public Sub New(F As BinaryFile)
        Serialize(F)
    End Sub
    Public Sub Update(Optional TMP As Boolean = True)
        ' Replaces the trailing empty _Char with a fresh one in the current font, using the size
        ' of the character now last.
        If Text.Count > 0 Then Text.RemoveAt(Text.Count - 1)

        Dim S = If(Text.Count = 0, Size, Text.Last.Size)
        Text.Add(New _Char("", New _Font(FontName, IsBold, IsItalic, False), S))

        ' For the synthetic long line, Left uses the half from the point rightwards, Right uses
        ' the half ending at the point, and other alignments use the whole line. Justify falls
        ' back to Left.
        If K_Base.Länge() > 99999 Then
            If Align = TextAlignment.Justify Then Align = TextAlignment.Left
            Contour = New Contour
            With K_Base : Select Case Align
                    Case TextAlignment.Left : Contour.Add({.Second, .Last})
                    Case TextAlignment.Right : Contour.Add({.First, .Second})
                    Case Else : Contour.Add({.First, .Last})
                End Select
            End With
        End If

        Arranger.Arrange(Me)
        Text_Convert(Me, TMP, False)
        If TMP Then Cursor_Repaint()
        Suggest_Repaint(False)
    End Sub
    Public Sub Paint(G As Graphics)
        If Frame.Count > 0 Then Frame.Paint(G, Pen_Thick_Blue, False)

        If TXT.K_Base.Count > 1 Then Draw_Kreuz_US(G, TXT.K_Base.Points(1), Pen_Thick_Green, 15)
        If TXT.Contour.Count > 1 Then Draw_Kreuz_US(G, TXT.Contour.Points(1), Pen_Thick_Green, 15)

        ' The dotted guide is drawn only for a real contour, not for the synthetic long line.
        If Contour.Länge() < 99999 Then Contour.Paint(G, Pen_Thick_Dotted_Green, False)
        For Each _C In Text : Paint(G, _C, Pens.Black) : Next
    End Sub
    Private Sub Paint(G As Graphics, B As _Char, S As Pen)
        For Each P In B.Contours : P.Paint(G, S, False) : Next
        ' Braille characters also get a text label at their position, taken from Alt(B.Replaces,
        ' B.Character).
        If B.Is_Braille() Then G.DrawString(Alt(B.Replaces, B.Character), ControlFactory.Font_XLB, Brushes.Black, P2SS(B.Pos))
    End Sub
    Public Sub Add_Char(C As Char, Optional No_Update As Boolean = False)
        ' Carriage returns are stored as line feeds.
        If C = vbCr Then C = vbLf

        ' Dir 0 removes only the selected characters, or nothing if the selection is empty.
        Del(0, True)
        Text.Insert(SelectionStart, New _Char(C, New _Font(FontName, IsBold, IsItalic, False), Size)) : SelectionStart += 1 : SelectionEnd += 1
        Check_Replaces()
        If No_Update = False Then Update()
    End Sub
    ''' <summary>
    ''' The replacement table is rebuilt only when Strings.Was_Diff reports a font change. Only
    ''' replacement sequences of length 2 to 10 are kept.
    ''' </summary>
    Public Sub Check_Replaces()
        If Strings.Was_Diff(Replace_Font, FontName) Then
            Replace_List.Clear()

            Dim TMP As New Dictionary(Of String, String)
            For Each B In Schrift.Chars
                If B.TypeFace.FNT = FontName AndAlso B.Replaces <> "" AndAlso Not TMP.ContainsKey(B.Replaces) Then TMP.Add(B.Replaces, B.Character)
            Next

            For I = 10 To 2 Step -1
                For Each _KV In TMP
                    If _KV.Key.Length = I Then Replace_List.Add(_KV.Key, _KV.Value)
                Next
            Next
        End If

        For Each _KV In Replace_List
Start:
            ' When a key matches at I, Text(I) takes the replacement and the other Key.Length - 1
            ' characters are removed. For example, a 3-character match removes 2 characters and
            ' moves both selection ends back by 2. The scan then restarts from the start, because
            ' indices have changed.
            For I = 0 To Text.Count - _KV.Key.Length
                For J = 0 To _KV.Key.Length - 1
                    If Text(I + J).Character <> _KV.Key(J) Then GoTo Next_I
                Next
                Text(I).Character = _KV.Value
                For J = 0 To _KV.Key.Length - 2
                    Text.RemoveAt(I + 1)
                    SelectionStart -= 1 : SelectionEnd -= 1
                Next
                GoTo Start
Next_I:     Next
        Next
    End Sub
    Public Sub Add_Str(S As String)
        For Each C In S : Add_Char(C, True) : Next
        Update()
    End Sub
    Public Function Get_Sel_Str() As String
        Get_Sel_Str = ""
        For I = SelectionStart To SelectionEnd - 1 : Get_Sel_Str &= Text(I).Character : Next
    End Function
    ''' <summary>
    ''' Dir 1 deletes forward, Dir -1 deletes backward, and Dir 0 deletes the selection only.
    ''' </summary>
    Public Sub Del(Dir As Integer, Optional No_Update As Boolean = False)
        Dim L As Integer = SelectionEnd - SelectionStart
        If L > Text.Count Then Exit Sub
        If L > 0 Then Text.RemoveRange(SelectionStart, L)

        If L <= 0 Then
            ' The bound leaves the trailing empty _Char in place.
            If Dir = 1 AndAlso SelectionStart < Text.Count - 1 Then Text.RemoveAt(SelectionStart)
            If Dir = -1 AndAlso SelectionStart > 0 Then Text.RemoveAt(SelectionStart - 1) : SelectionStart -= 1
        End If

        SelectionEnd = SelectionStart
        If No_Update = False Then Me.Update()
    End Sub
    Public Sub Set_Cursor(I As Integer, Optional End_Only As Boolean = False)
        ' The cursor can sit at most on the trailing empty _Char.
        SelectionEnd = mathematik.Clamp(I, 0, Text.Count - 1)
        If End_Only = False Then SelectionStart = SelectionEnd

        ' Adopts the formatting of the character before the cursor, so typing continues in that
        ' style.
        With Text(mathematik.Max(SelectionEnd - 1, 0)) : FontName = .TypeFace.FNT : IsBold = .TypeFace.BLD : IsItalic = .TypeFace.ITA : Size = .Size : End With
        mw.Update_MW()
    End Sub
    Public Sub Cursor_Up_Down(Dir As Integer)
        Dim M As Integer = Integer.MaxValue
        Dim I_Set As Integer = SelectionEnd

        ' Candidates are characters whose Zeile is one less than the cursor's when Dir is 1, and
        ' one more when Dir is -1. Each candidate's column distance goes to SetTrackedLower, with
        ' M as the running value. If no character qualifies, I_Set stays at SelectionEnd.
        For I = 0 To Text.Count - 1
            If Text(I).Zeile + Dir = Text(SelectionEnd).Zeile Then
                Dim TMP As Double = Math.Abs(Text(I).Spalte - Text(SelectionEnd).Spalte)
                IntHelpers.SetTrackedLower(I_Set, TMP, M, I)
            End If
        Next

        Set_Cursor(I_Set)
    End Sub
End Class
End Namespace
