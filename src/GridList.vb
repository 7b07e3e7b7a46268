Namespace Calleza
''' <summary>
''' Owner-drawn list and table: one row per c_Zeile, columns from the row's c_Spalten_Def (text,
''' check-box and picture cells), H_Def() rows, a scroll bar when there are more rows than
''' Linecount, and an inline CellEditor for editable text cells. Also the pop-up list of DropDown2.
''' </summary>
Public Class GridList : Inherits cB_USER
    Friend WithEvents TXT As New CellEditor With {.Visible = False, .BorderStyle = BorderStyle.FixedSingle}
    Friend WithEvents ScrollBar As New UpDownScrollBar With {.Visible = False, .TabStop = False}

    Public Zeilen As New List(Of c_Zeile)
    Public I_Zeile As Integer = -1
    Public I_Spalte As Integer = -1
    ''' <summary>
    ''' The DropDown2 this list pops up for (set by Prepare_Dropdown); Nothing for a list on a form.
    ''' </summary>
    Public Dropdown As Control = Nothing

    <ComponentModel.DisplayName("_10_Leftalign")> Public Property Leftalign As Boolean = True
    ''' <summary>
    ''' Rows shown; -1 shows all rows or fills the height the layout gives.
    ''' </summary>
    <ComponentModel.DisplayName("_11_Linecount")> Public Property Linecount As Integer = 10
    ''' <summary>
    ''' A header line above the rows with the column names of the first row.
    ''' </summary>
    <ComponentModel.DisplayName("_12_Has_Header")> Public Property Has_Header As Boolean = False

    Private My_SZ As Size = New Size(-1, -1)
    Private Hover_Zeile As Integer = -1
    Private Hover_Spalte As Integer = -1
    Private E_Zeile As Integer = -1
    Private E_Spalte As Integer = -1

    Public Sub New()
        DoubleBuffered = True
        BackColor = Color.White
        Controls.Add(TXT)
        Controls.Add(ScrollBar)
        AddHandler Global_Events.Translate, AddressOf Translate
    End Sub
    Private Sub _DS(o As Object, e As EventArgs) Handles Me.Disposed
        RemoveHandler Global_Events.Translate, AddressOf Translate
    End Sub

#Region " Rows "

    Public Sub Add_Zeile(S As String, Optional Einrückung As Integer = Nothing, Optional Tag_S As String = "", Optional Tag_O As Object = Nothing, Optional Tag_I As Integer = Nothing, Optional Farbe As Color = Nothing, Optional FontName As String = "", Optional Selectable As Boolean = True)
        ' A text row has the single default column.
        Zeilen.Add(New c_Zeile(Standardspaltendef, {S}, Einrückung, Tag_S, Tag_O, Tag_I, Farbe, FontName, Selectable))
    End Sub
    Public Sub Add_Zeile(Def As c_Spalten_Def, Zellen() As String, Optional Einrückung As Integer = Nothing, Optional Tag_S As String = "", Optional Tag_O As Object = Nothing, Optional Tag_I As Integer = Nothing, Optional Farbe As Color = Nothing, Optional FontName As String = "", Optional Selectable As Boolean = True)
        Zeilen.Add(New c_Zeile(Def, Zellen, Einrückung, Tag_S, Tag_O, Tag_I, Farbe, FontName, Selectable))
    End Sub

    Public Sub Clear()
        ' The scroll position is kept, so a list rebuilt after a click stays where it was.
        Cancel_IP()
        Zeilen.Clear()
        I_Zeile = -1 : I_Spalte = -1
    End Sub

    Public Function Count() As Integer
        Return Zeilen.Count
    End Function

    ''' <summary>
    ''' Sorts the rows by the text of column Spalte; Absteigend other than 0 sorts descending. The
    ''' selected row stays selected.
    ''' </summary>
    Public Sub Sort(Spalte As Integer, Absteigend As Integer)
        Dim SEL As c_Zeile = If(IntHelpers.O_Range(I_Zeile, Zeilen), Nothing, Zeilen(I_Zeile))
        Zeilen.Sort(Function(A As c_Zeile, B As c_Zeile) String.Compare(Zellentext(A, Spalte), Zellentext(B, Spalte)) * PickInt(Absteigend <> 0, -1, 1))
        If SEL IsNot Nothing Then I_Zeile = Zeilen.IndexOf(SEL)
    End Sub

    Private Function Zellentext(Z As c_Zeile, Spalte As Integer) As String
        If IntHelpers.O_Range(Spalte, Z.Zellen) Then Return ""
        Return Z.Zellen(Spalte).Data
    End Function

    Public Function Selected_Text() As String
        If IntHelpers.O_Range(I_Zeile, Zeilen) Then Return ""
        Return Zellentext(Zeilen(I_Zeile), 0)
    End Function
    Public Function Selected_Tag_S() As String
        If IntHelpers.O_Range(I_Zeile, Zeilen) Then Return ""
        Return Zeilen(I_Zeile).Tag_S
    End Function
    Public Function Selected_Tag_I() As Integer
        If IntHelpers.O_Range(I_Zeile, Zeilen) Then Return -1
        Return Zeilen(I_Zeile).Tag_I
    End Function

    Public Function Tag_S_Exists(S As String) As Boolean
        Return Zeilen.Exists(Function(Z As c_Zeile) Z.Tag_S = S)
    End Function
    ''' <summary>
    ''' True when a row has this text and all three tags.
    ''' </summary>
    Public Function Enthält(S As String, Tag_O As Object, Tag_S As String, Tag_I As Integer) As Boolean
        Return Zeilen.Exists(Function(Z As c_Zeile) Zellentext(Z, 0) = S AndAlso Object.Equals(Z.Tag_O, Tag_O) AndAlso Z.Tag_S = Tag_S AndAlso Z.Tag_I = Tag_I)
    End Function

    ' The Set_ methods select the first matching row, or none when nothing matches. Senden raises
    ' Changed for the new selection.
    Public Sub Set_Tag_O(V As Object, Senden As Boolean)
        Set_Zeile(Zeilen.FindIndex(Function(Z As c_Zeile) Object.Equals(Z.Tag_O, V)), Senden)
    End Sub
    Public Sub Set_Tag_S(V As String, Senden As Boolean)
        Set_Zeile(Zeilen.FindIndex(Function(Z As c_Zeile) Z.Tag_S = V), Senden)
    End Sub
    Public Sub Set_Tag_I(V As Integer, Senden As Boolean)
        Set_Zeile(Zeilen.FindIndex(Function(Z As c_Zeile) Z.Tag_I = V), Senden)
    End Sub
    Public Sub Set_S(V As String, Senden As Boolean)
        Set_Zeile(Zeilen.FindIndex(Function(Z As c_Zeile) Zellentext(Z, 0) = V), Senden)
    End Sub
    Public Sub Set_Zeile(I As Integer, Senden As Boolean)
        I_Zeile = PickInt(IntHelpers.O_Range(I, Zeilen), -1, I)
        Refresh()
        If Senden AndAlso I_Zeile >= 0 Then Send_Change(Info(I_Zeile, I_Spalte, Selected_Text(), MouseButtons.None))
    End Sub

#End Region
#Region " Events "

    Public Event Changed(ByVal e As eInfo)
    ''' <summary>
    ''' A list on a form also broadcasts globally; in a drop-down the owning DropDown2 passes the
    ''' event on as its own.
    ''' </summary>
    Private Sub Send_Change(e As eInfo)
        RaiseEvent Changed(e)
        If Dropdown Is Nothing Then Global_Events.Send_Change(e)
    End Sub

    Private Function Info(n As Integer, s As Integer, Text As String, Button As MouseButtons) As eInfo
        Dim Z As c_Zeile = Zeilen(n)
        Info = New eInfo(Me, n, 0, Text) With {.Index = n, .Spalte = s, .Tag_S = Z.Tag_S, .Tag_I = Z.Tag_I, .Tag_O = Z.Tag_O, .Button = Button}
        If Not IntHelpers.O_Range(s, Z.Spaltendef.Spalten) Then Info.Spalte_Tag_S = Z.Spaltendef.Spalten(s).Tag_S
    End Function

    ''' <summary>
    ''' A check-box cell holds "yes" when checked.
    ''' </summary>
    Private Function Ist_Aktiv(S As String) As Boolean
        Return S = "yes"
    End Function

    Private Sub _MU(o As Object, e As MouseEventArgs) Handles Me.MouseUp
        Save_IP()
        Dim n As Integer = Get_Zeile(e.Y)
        ' Rows that cannot be selected are headers.
        If IntHelpers.O_Range(n, Zeilen) OrElse Not Zeilen(n).Selectable Then Exit Sub
        Dim Z As c_Zeile = Zeilen(n)
        Dim s As Integer = Get_Spalte(Z, e.X)
        I_Zeile = n : I_Spalte = s
        Dim I As eInfo = Info(n, s, Selected_Text(), e.Button)
        If Not IntHelpers.O_Range(s, Z.Zellen) Then
            Dim SP As c_Spalte = Z.Spaltendef.Spalten(s)
            If SP.ColumnType = LayoutCellType.CHK Then
                ' Aktiv is the state after the click.
                I.Aktiv = Not Ist_Aktiv(Z.Zellen(s).Data)
                Z.Zellen(s).Data = PickString(I.Aktiv, "yes", "no")
            ElseIf SP.ColumnType = LayoutCellType.TXT AndAlso SP.Can_Edit Then
                ' An editable cell opens the editor; Changed follows when the edit is stored.
                Refresh()
                Start_IP(n, s)
                Exit Sub
            End If
        End If
        Refresh()
        Send_Change(I)
    End Sub

    Private Sub _MM(o As Object, e As MouseEventArgs) Handles Me.MouseMove
        Dim n As Integer = Get_Zeile(e.Y)
        Dim s As Integer = -1
        If IntHelpers.O_Range(n, Zeilen) OrElse Not Zeilen(n).Selectable Then n = -1 Else s = Get_Spalte(Zeilen(n), e.X)
        If n = Hover_Zeile AndAlso s = Hover_Spalte Then Exit Sub
        Hover_Zeile = n : Hover_Spalte = s
        Invalidate()
        ' The row preview goes out once per row and column entered.
        If n < 0 OrElse Not Get_Props.FWD Then Exit Sub
        Dim I As eInfo = Info(n, s, Zellentext(Zeilen(n), 0), e.Button)
        I.EVNT = UiEvent.Zeilenvorschau
        Global_Events.Send_Forward(I)
    End Sub

    Private Sub _ME(o As Object, e As EventArgs) Handles Me.MouseEnter
        ' Focus lets wheel events reach the list; not while the editor is open, whose LostFocus
        ' would store the edit.
        If Not TXT.Visible Then Me.Focus()
    End Sub

    Private Sub _ML(o As Object, e As EventArgs) Handles Me.MouseLeave
        Hover_Zeile = -1 : Hover_Spalte = -1
        Invalidate()
    End Sub

    Private Sub _MW(o As Object, e As MouseEventArgs) Handles Me.MouseWheel
        Cancel_IP()
        If ScrollBar.Visible Then ScrollBar.HandleMouseWheel(o, e)
    End Sub

    Private Sub SCRL_C(ByVal e As eInfo) Handles ScrollBar.Changed
        Cancel_IP()
        Refresh()
    End Sub

    Protected Overrides Function ProcessCmdKey(ByRef M As Message, K As Keys) As Boolean
        If Tab_Key_Handling(Me, K) Then Return True
        Return MyBase.ProcessCmdKey(M, K)
    End Function

#End Region
#Region " Editor "

    Private Sub Start_IP(n As Integer, s As Integer)
        E_Zeile = n : E_Spalte = s
        Spalten_Messen(Zeilen(n))
        Dim SP As c_Spalte = Zeilen(n).Spaltendef.Spalten(s)
        ControlFactory.Update_Font(TXT, 1, False)
        ControlFactory.U(TXT, SP.X + 1, Kopf() + (n - ScrollBar.Value) * ControlFactory.H_Def() + 1, SP.Ist_Breite - 1, -1, TriState.True, TriState.UseDefault, Nothing, Nothing, "NONE")
        TXT.Highlight(Zeilen(n).Zellen(s).Data)
    End Sub

    Private Sub Cancel_IP()
        TXT.Visible = False
    End Sub

    Private Sub Save_IP()
        ' Hiding first makes the LostFocus this causes find nothing left to store.
        If Not TXT.Visible Then Exit Sub
        TXT.Visible = False
        If IntHelpers.O_Range(E_Zeile, Zeilen) Then Exit Sub
        Dim Z As c_Zelle = Zeilen(E_Zeile).Zellen(E_Spalte)
        If Z.Data = TXT.Text Then Exit Sub
        Z.Data = TXT.Text
        Refresh()
        Send_Change(Info(E_Zeile, E_Spalte, TXT.Text, MouseButtons.None))
    End Sub

    Private Sub TXT_KeyUp(o As Object, e As KeyEventArgs) Handles TXT.KeyUp
        Select Case e.KeyCode
            Case Keys.Escape : Cancel_IP()
            Case Keys.Return : Save_IP()
        End Select
    End Sub

    Private Sub TXT_LF(o As Object, e As EventArgs) Handles TXT.LostFocus
        Save_IP()
    End Sub

#End Region
#Region " Geometry "

    Private Function Kopf() As Integer
        Return PickInt(Has_Header, ControlFactory.H_Def(), 0)
    End Function

    ''' <summary>
    ''' Rows that fit into the current height.
    ''' </summary>
    Private Function Anzeigezeilen() As Integer
        Return Math.Max(0, (Height - Kopf()) \ ControlFactory.H_Def())
    End Function

    ''' <summary>
    ''' Row under Y, counting the scrolled-away rows; -1 in the header.
    ''' </summary>
    Private Function Get_Zeile(Y As Integer) As Integer
        If Y < Kopf() Then Return -1
        Return (Y - Kopf()) \ ControlFactory.H_Def() + ScrollBar.Value
    End Function

    Private Function Get_Spalte(Z As c_Zeile, X As Integer) As Integer
        Spalten_Messen(Z)
        Return Z.Spaltendef.Spalten.FindIndex(Function(SP As c_Spalte) X >= SP.X AndAlso X < SP.X + SP.Ist_Breite)
    End Function

    ''' <summary>
    ''' Sets X and Ist_Breite of the row's columns: fixed columns keep Soll_Breite, columns with -1
    ''' share the rest of the width after the indent and the scroll bar.
    ''' </summary>
    Private Sub Spalten_Messen(Z As c_Zeile)
        Dim Rest As Integer = Width - PickInt(ScrollBar.Visible, ControlFactory.W_Box(), 0) - Z.Einrückung
        Dim Frei As Integer = 0
        For Each SP As c_Spalte In Z.Spaltendef.Spalten
            If SP.Soll_Breite < 0 Then Frei += 1 Else Rest -= SP.Soll_Breite
        Next
        Dim X As Integer = Z.Einrückung
        For Each SP As c_Spalte In Z.Spaltendef.Spalten
            SP.X = X
            SP.Ist_Breite = PickInt(SP.Soll_Breite < 0, Math.Max(Rest, 0) \ Math.Max(Frei, 1), SP.Soll_Breite)
            X += SP.Ist_Breite
        Next
    End Sub

    ''' <summary>
    ''' Scroll bar range and place for the current rows and height.
    ''' </summary>
    Private Sub Messen()
        ScrollBar.Max = Math.Max(Zeilen.Count - Anzeigezeilen(), 0)
        ScrollBar.Value = ScrollBar.Value
        ControlFactory.U(ScrollBar, Width - ControlFactory.W_Box(), Kopf(), ControlFactory.W_Box(), Height - Kopf(), ScrollBar.Max > 0, TriState.UseDefault, Nothing, Nothing, "NONE")
    End Sub

    Public Overrides Sub Refresh()
        Messen()
        MyBase.Refresh()
    End Sub

    Private Sub _RS(o As Object, e As EventArgs) Handles Me.Resize
        Messen()
    End Sub

    Public Sub Scroll_To_Selection()
        Messen()
        If IntHelpers.O_Range(I_Zeile, Zeilen) Then Exit Sub
        ' Scrolls only when the row is outside the window, and then puts it at the top.
        If IntHelpers.O_Range(I_Zeile, ScrollBar.Value, ScrollBar.Value + Anzeigezeilen() - 1) Then ScrollBar.Value = I_Zeile
        Refresh()
    End Sub

    ''' <summary>
    ''' Sizes the list as the pop-up of the DropDown2 Owner: at least W wide, at most 20 rows.
    ''' </summary>
    Public Sub Prepare_Dropdown(Owner As Control, W As Integer)
        Dropdown = Owner
        ' DropDown2 sets Props.FWD before the first call; loading the layout must not lose it.
        Dim F As Boolean = Props.FWD
        Get_Props()
        Props.FWD = F
        Linecount = Math.Min(Zeilen.Count, 20)
        My_SZ = New Size(Math.Max(W, Suggest_Width()), -1)
        Resize_Me()
    End Sub

#End Region
#Region " Paint "

    Private Sub _P(o As Object, e As PaintEventArgs) Handles Me.Paint
        If DesignMode Then e.Graphics.FillRectangle(Brushes.LemonChiffon, 0, 0, Width, Height) : e.Graphics.DrawRectangle(Pens.Black, 0, 0, Width - 1, Height - 1) : Exit Sub
        Using BG As New SolidBrush(BackColor)
            Dim D As New DrawContext(e, Me, Pens.Black, BG, Font)
            Dim SF As New StringFormat With {.LineAlignment = StringAlignment.Center, .FormatFlags = StringFormatFlags.NoWrap, .Trimming = StringTrimming.EllipsisCharacter}
            ' Leftalign forces left text; otherwise the layout's ALIGN decides.
            If Not Leftalign AndAlso Get_Props.Align = Alignment2.Center2 Then SF.Alignment = StringAlignment.Center
            If Not Leftalign AndAlso Get_Props.Align = Alignment2.R Then SF.Alignment = StringAlignment.Far
            If Has_Header AndAlso Zeilen.Count > 0 Then
                Spalten_Messen(Zeilen(0))
                For Each SP As c_Spalte In Zeilen(0).Spaltendef.Spalten
                    e.Graphics.DrawString(Ü(ToolTipText & "_" & SP.Tag_S), Font, Brushes.Black, New RectangleF(SP.X, 0, SP.Ist_Breite, Kopf()), SF)
                Next
                D.Line_Y(Kopf(), Nothing)
            End If
            For i As Integer = 0 To Anzeigezeilen() - 1
                Dim n As Integer = i + ScrollBar.Value
                If n >= Zeilen.Count Then Exit For
                Draw_Zeile(D, SF, Zeilen(n), n, Kopf() + i * ControlFactory.H_Def())
            Next
        End Using
    End Sub

    Private Sub Draw_Zeile(P As DrawContext, SF As StringFormat, Z As c_Zeile, n As Integer, Y As Integer)
        Dim H As Integer = ControlFactory.H_Def()
        Spalten_Messen(Z)
        If n = I_Zeile Then
            P.Rect_F(0, Y, Width - PickInt(ScrollBar.Visible, ControlFactory.W_Box(), 0), H, Brushes.LightCoral)
        ElseIf n = Hover_Zeile Then
            P.Rect_F(0, Y, Width - PickInt(ScrollBar.Visible, ControlFactory.W_Box(), 0), H, Brushes.LightBlue)
        End If
        For s As Integer = 0 To Math.Min(Z.Zellen.Count, Z.Spaltendef.Spalten.Count) - 1
            Dim SP As c_Spalte = Z.Spaltendef.Spalten(s)
            Dim ZE As c_Zelle = Z.Zellen(s)
            Select Case SP.ColumnType
                Case LayoutCellType.TXT
                    ' A row with its own font name is drawn in that font (font lists).
                    Using B As Brush = ZE.Brush()
                        P.Graphics.DrawString(ZE.Data, If(ZE.Font_Name = "", Font, ZE.Font(Font)), B, New RectangleF(SP.X + 1, Y, SP.Ist_Breite - 2, H), SF)
                    End Using
                Case LayoutCellType.CHK
                    P.Img(SP.Get_Pic(PickInt(Ist_Aktiv(ZE.Data), 1, 0)), SP.X, Y)
                Case LayoutCellType.PIC
                    P.Img(SP.Get_Pic(CInt(Val(ZE.Data))), SP.X, Y)
            End Select
        Next
    End Sub

#End Region
#Region " Sizer "

    Public Function Suggest_Width() As Integer
        ' Text is measured in the list font; own row fonts are not loaded for this.
        Suggest_Width = CInt(DefaultSize.Width * ScaleFactor)
        For Each Z As c_Zeile In Zeilen
            Dim W As Integer = Z.Einrückung
            For s As Integer = 0 To Math.Min(Z.Zellen.Count, Z.Spaltendef.Spalten.Count) - 1
                W += PickInt(Z.Spaltendef.Spalten(s).Soll_Breite < 0, Str_W(Z.Zellen(s).Data, Font) + 4, Z.Spaltendef.Spalten(s).Soll_Breite)
            Next
            IntHelpers.SetHigher(Suggest_Width, W + ControlFactory.W_Box())
        Next
    End Function
    Public Function Suggest_Height() As Integer
        Return Kopf() + Math.Max(1, PickInt(Linecount < 0, Zeilen.Count, Linecount)) * ControlFactory.H_Def() + 1
    End Function
    Public Sub Adjust_Width(ByVal W As Integer)
        If IntHelpers.AssignIfDifferent(My_SZ.Width, W) Then Resize_Me()
    End Sub
    Public Sub Adjust_Height(ByVal H As Integer)
        If IntHelpers.AssignIfDifferent(My_SZ.Height, H) Then Resize_Me()
    End Sub
    Public Sub Resize_Me()
        If DesignMode Then Exit Sub
        ControlFactory.Update_Font(Me, Get_Props.Scale, Get_Props.Bold)
        ' The height follows Linecount; with -1 a height set by the layout is kept.
        ControlFactory.U(Me, -1, -1, My_SZ.ScaledWidth(DefaultSize), PickInt(Linecount < 0 AndAlso My_SZ.Height > 0, My_SZ.Height, Suggest_Height()), TriState.UseDefault, TriState.UseDefault, Nothing, Nothing, "NONE")
        Messen()
    End Sub

    Private Sub _VC(o As Object, e As EventArgs) Handles Me.VisibleChanged
        If Visible Then Resize_Me()
    End Sub

    Private Sub Translate()
        Resize_Me()
    End Sub

#End Region
End Class
End Namespace
