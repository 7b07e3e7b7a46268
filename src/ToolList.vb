' Draws and drives a scrollable grid of tools, with one row per tool and one column per visible
' tool property, plus a text box that edits a cell in place. Mouse handlers turn pixel positions
' into a row with Get_Zeile and a column with Get_Spalte. They then select, reorder, drag out,
' delete, lock or edit tools, and keys typed into the text box move the edit cell and commit it
' through Save_IP. Messen fills the column arrays B, L and R and the size W and H, which painting
' and hit-testing read, so Measure must run after tools, fonts or visible columns change. Two
' timers handle auto-hiding and a blinking lock icon.
Option Explicit On

Imports System.Math
Namespace Calleza
Public Class ToolList

    ''' <summary>
    ''' Y position of an armed right-button row drag, moved by one row height after each swap;
    ''' Integer.MinValue means no row drag is armed.
    ''' </summary>
    Private Drag_Start As Integer
    Private Drag_Pos As Integer

    ''' <summary>
    ''' On each tick, collapses the list to its minimized form when auto-hide is on and the mouse
    ''' and text box are not in use.
    ''' </summary>
    Friend WithEvents T_Hide As System.Windows.Forms.Timer = New System.Windows.Forms.Timer
    Friend WithEvents T_Flash As System.Windows.Forms.Timer = New System.Windows.Forms.Timer
    ''' <summary>
    ''' Draw_Cell hides the lock icon on the current row while this is odd and above zero; the
    ''' initial 10 is even, so the icon shows until a flash starts.
    ''' </summary>
    Private Lockflash As Integer = 10

    ''' <summary>
    ''' Name of a tool chosen through the Search column; while set, the next row click replaces it
    ''' with the clicked tool in OBJ and clears it again.
    ''' </summary>
    Public Reassignment_Tool As String = ""
    ''' <summary>
    ''' While set, the current-tool band is not painted, and rows whose tool has this parameter set
    ''' get red text.
    ''' </summary>
    Public Preview_PS As String = ""

    Private DD_Pos As _Punkt.Point4D
    ''' <summary>
    ''' Set when a drag-drop starts, so the release and a double-click that follow are not taken as
    ''' clicks.
    ''' </summary>
    Private DD_Performed As Boolean = False
    ''' <summary>
    ''' Set by any key that is not Escape, Return, Tab, Up or Down; Save_IP stores the text only
    ''' when it is set.
    ''' </summary>
    Private Edited As Boolean = False
    ''' <summary>
    ''' True while auto-hide has collapsed the list: fewer rows, no blank new-tool row and no
    ''' scrollbar.
    ''' </summary>
    Private Minimize As Boolean = False

    ''' <summary>
    ''' Column, visible row, tool index and tool name of the cell last clicked or being edited.
    ''' </summary>
    Private E_Spalte As ToolProperty
    Private E_Zeile As Integer = 0
    Private E_T_Nr As Integer = 0
    Private E_T_Name As String = ""

    Private W As Integer = 0
    Private H As Integer = 0

    ''' <summary>
    ''' Width, left x and right x of each column, indexed by ToolProperty value; hidden columns get
    ''' width 0, so their L equals R.
    ''' </summary>
    Private B(55) As Integer
    Private L(55) As Integer
    Private R(55) As Integer

    Public Highlight_Tool As String = ""

    Public Sub New()
        InitializeComponent()
        DoubleBuffered = True
        ' Translation rebuilds the bitmaps, and language, unit and tool changes also rebuild
        ' header text and widths, because both depend on them.
        AddHandler Global_Events.Translate, AddressOf Translate
        AddHandler Global_Events.Translate, AddressOf _Translate_Unitchange_Toolchange
        AddHandler Global_Events.Unit_Change, AddressOf _Translate_Unitchange_Toolchange
        AddHandler Global_Events.Tool_Change, AddressOf _Translate_Unitchange_Toolchange
    End Sub

    Private Sub _Translate_Unitchange_Toolchange()
        ' Drops an open edit before the layout changes, since the text box was placed for the old
        ' column positions.
        Cancel_IP()
        For Each TP As TechParameter In Tool_Init.TP
            TP.Header_Str = M_Sprache.Ü("TP_" & TP.Kind.ToString & "_Header")
        Next
        Measure()
    End Sub

    ''' <summary>
    ''' Entering a minimized list expands it and scrolls to the current tool; focus moves to the
    ''' control unless the edit box is open.
    ''' </summary>
    Private Sub _ME(ByVal o As Object, ByVal e As System.EventArgs) Handles Me.MouseEnter
        If Updating Then Exit Sub
        If ReadAndClearFlag(Minimize) Then
            Measure()
            Scroll_To_Tool()
        End If
        If Not TXT.Visible Then Me.Focus()
    End Sub

    Private Sub TXT_KeyUp(ByVal o As Object, ByVal e As System.Windows.Forms.KeyEventArgs) Handles TXT.KeyUp
        If Updating Then Exit Sub
        ' Escape discards the edit, Return and Tab commit it and open the next column, and Up and
        ' Down commit it and open the neighbouring row.
        Select Case e.KeyCode
            Case Keys.Escape
                Cancel_IP()
            Case Keys.Return, Keys.Tab
                Next_Spalte(PickInt(e.KeyCode = Keys.Left, -1, 1))
                Start_IP()
            Case Keys.Up, Keys.Down
                Next_Zeile(PickInt(e.KeyCode = Keys.Up, -1, 1))
                Start_IP()
            Case Else
                Edited = True
        End Select
    End Sub

    Private Sub _LF(ByVal s As Object, ByVal e As System.EventArgs) Handles TXT.LostFocus
        If Updating Then Exit Sub
        Save_IP()
    End Sub

    Private Sub _MD(ByVal o As Object, ByVal e As System.Windows.Forms.MouseEventArgs) Handles Me.MouseDown
        If Updating Then Exit Sub
        ' Commits any open edit before the press changes the row or column being edited.
        Save_IP()
        DD_Pos = New _Punkt.Point4D(e.X, e.Y, 0, 0)
        DD_Performed = False
        ' Row 0 starts one row height below the top. With a row height of 20, Y=45 gives
        ' Floor(25/20)=1, and Y=10 gives -1, the header.
        E_Zeile = Get_Zeile(e.Y)
        E_T_Nr = Get_Tool_Nr(E_Zeile)
        ' A right press on an existing tool makes it current and arms row dragging; any other
        ' press disarms it.
        If e.Button = MouseButtons.Right AndAlso IntHelpers.I_Range(E_Zeile, 0, TLS.Count - 1) AndAlso E_T_Nr < TLS.Count Then
            TLS.Tool = TLS.Index_2_Name(E_T_Nr)
            Drag_Start = e.Y
        Else
            Drag_Start = Integer.MinValue
        End If
        ' A press on the header row sorts the list by the column under the mouse.
        If E_Zeile < 0 Then
            TLS.Sort(Get_Spalte(e.X))
            Refresh()
        End If
    End Sub

    Private Sub _MM(ByVal o As Object, ByVal e As System.Windows.Forms.MouseEventArgs) Handles Me.MouseMove
        If Updating Then Exit Sub
        Dim Z As Integer = Get_Zeile(e.Y)
        Dim S As ToolProperty = Get_Spalte(e.X)
        ' Over the header, or outside the Number to Cool_Mist columns, only the column tooltip is
        ' shown.
        If Z = -1 OrElse Enum_Extensions.Out_Range(S, ToolProperty.Number, ToolProperty.Cool_Mist) Then
            Tip_Wrapper.Show("TP_" & S.ToString, "")
            Exit Sub
        End If
        If e.Button = MouseButtons.Right AndAlso Drag_Start <> Integer.MinValue Then
            Drag_Pos = e.Y - Drag_Start
            ' With a row height of 20, Drag_Start 100 and the mouse at 125, Drag_Pos is 25, so the
            ' tool swaps with the one below, Drag_Start becomes 120 and Drag_Pos 5.
            If Math.Abs(Drag_Pos) >= H_Def() Then
                Dim DIR As Integer = Math.Sign(Drag_Pos)
                Dim I2 As Integer = E_T_Nr + DIR
                If IntHelpers.I_Range(I2, 0, TLS.Count - 1) AndAlso IntHelpers.I_Range(E_T_Nr, 0, TLS.Count - 1) Then
                    Swap(TLS.Items(I2), TLS.Items(E_T_Nr))
                    E_T_Nr = I2
                    Drag_Start += H_Def() * DIR
                    Drag_Pos = e.Y - Drag_Start
                End If
            End If
            Refresh()
            Exit Sub
        End If
        If Not IntHelpers.O_Range(E_T_Nr, TLS.Items) Then
            ' A left drag more than 10 px from the press point starts drag-and-drop carrying the
            ' tool index.
            If e.Button = MouseButtons.Left AndAlso _Punkt.Distance2D(DD_Pos, New _Punkt.Point4D(e.X, e.Y, 0, 0)) > 10 Then
                DD_Performed = True
                Me.DoDragDrop(E_T_Nr, DragDropEffects.All)
            End If
            Dim I3 As Integer = Get_Tool_Nr(Z)
            ' Over the Name column of a tool that has an image, the image is shown as the tooltip.
            If S = ToolProperty.Name AndAlso IntHelpers.I_Range(I3, TLS.Items) AndAlso TLS.Items(I3).Image IsNot Nothing Then
                SetTipPicture(TLS.Items(I3).Image)
                Exit Sub
            End If
            Tip_Hide(False)
        End If
    End Sub


    Private Sub _MU(ByVal o As Object, ByVal e As System.Windows.Forms.MouseEventArgs) Handles Me.MouseUp
        ' Clicks act on release; drags, header presses and blocked mouse input are ignored here.
        If Updating OrElse Maus_Blocked() OrElse ReadAndClearFlag(DD_Performed) OrElse E_Zeile < 0 Then Exit Sub
        ' Get_Tool_Nr caps at TLS.Count, so this is the blank row below the last tool: a new tool
        ' is created, the list scrolls to the end and its name is opened for editing.
        If E_T_Nr >= TLS.Count Then
            ' _New_Tool
            Arbeitsmodusmodul.Enter_Safe_State()
            TLS.Create_New_Tool(e.Button = MouseButtons.Left, "Tool_New")
            E_T_Name = TLS.Tool
            E_Spalte = ToolProperty.Name
            ScrollBar.Value = ScrollBar.Max
            Measure()
            Start_IP()
            Exit Sub
        End If
        E_T_Name = TLS.Index_2_Name(E_T_Nr)
        Dim Tool_Changed As Boolean = TLS.Tool <> E_T_Name
        E_Spalte = Get_Spalte(e.X)
        ' Switching tool by a left click on a data column while objects are selected, outside text
        ' mode and with no reassignment pending, asks first; if the user declines, the selection
        ' is cleared.
        If Tool_Changed AndAlso WorkMode <> MachiningMode.Text AndAlso OBJ.Any_Selected AndAlso Reassignment_Tool = "" AndAlso e.Button <> MouseButtons.Right _
        AndAlso Enum_Extensions.DoesNotContain(E_Spalte, New [Enum]() {ToolProperty.Edit, ToolProperty.Search, ToolProperty.Del, ToolProperty.Suitability, ToolProperty.Locked}) AndAlso Not MessageDialog.Yes_No("MSG_Change_Main_Tool", Nothing) Then
            OBJ.Deselect_All()
        End If
        TLS.Select_Index(E_T_Nr)
        ' Clicking again on the current tool while it is locked blinks its lock icon through four
        ' 80 ms frames.
        If Not Tool_Changed AndAlso Enum_Extensions.DoesNotContain(E_Spalte, New [Enum]() {ToolProperty.Edit, ToolProperty.Locked, ToolProperty.Search}) AndAlso TLS.Locked Then
            ' mehrmals, wenn unten auf Bearbeiten geclickt, und Tool "schneller" gelockt ist
            Lockflash = 4
            Reset(T_Flash, 80)
        Else
            T_Flash.Stop()
        End If
        ' A Search click drops a pending reassignment, so it starts a new one instead of
        ' completing the old one.
        If E_Spalte = ToolProperty.Search Then Reassignment_Tool = ""
        If Reassignment_Tool <> "" Then
            OBJ.Tool_Replace(Reassignment_Tool, TLS.Items(E_T_Nr).Name)
            Reassignment_Tool = ""
            Arbeitsmodusmodul.Enter_Safe_State()
            Refresh()
            Exit Sub
        End If
        ' Edit opens the tool dialog, Search selects the objects using the tool and arms
        ' reassignment, Del deletes an unlocked tool, and Suitability cycles the rating by mouse
        ' button. Any other column assigns the tool to the selection and, unless Shift is held,
        ' opens the cell for editing.
        Select Case E_Spalte
            Case ToolProperty.Edit
                Arbeitsmodusmodul.Deselect_All()
                TLS.Tool = E_T_Name
                Refresh()
                Suggest_Repaint(False)
                mw.Update_MW()
                DLG_TE.Anzeigen(Me, True, True)
            Case ToolProperty.Search
                OBJ.Select_by_Tool(E_T_Name)
                Reassignment_Tool = E_T_Name
                mw.MW_Anzeige.Focus() ' sonst fokussiert es die Listbox
                Neuzeichnen(PreviewOptimization.Normal, "")
            Case ToolProperty.Del
                If TLS.Locked Then Exit Select ' Insb. zu schnell doppelt geklickt
                TLS.Delete(E_T_Name)
            Case ToolProperty.Suitability
                If TLS.Locked OrElse Not TLS.PS_Exists(TLS.Tool, TLS.ActiveParamSet) Then Exit Select
                TLS.Loop_Suitability(e.Button)
                Refresh()
            Case ToolProperty.Locked
                ' Nothing
            Case Else
                OBJ.Set_T1(E_T_Name)
                Neuzeichnen(PreviewOptimization.Normal, "")
                mw.Update_MW()
                If Not KEY_SHIFT() Then Start_IP()
        End Select
        If Tool_Changed Then Refresh()
    End Sub

    Private Sub _DC(ByVal o As Object, ByVal e As System.Windows.Forms.MouseEventArgs) Handles Me.MouseDoubleClick
        If Updating Then Exit Sub
        Dim T As Integer = Get_Tool_Nr(Get_Zeile(e.Y))
        ' E_Spalte still holds the column from the first click's release, so only a double-click
        ' on the Locked column steps the locked value between 0 and 1.
        If E_Spalte = ToolProperty.Locked AndAlso Not ReadAndClearFlag(DD_Performed) AndAlso Not IntHelpers.O_Range(T, TLS) Then
            TLS.Upd_From_D(ToolProperty.Locked, mathematik.Loop_Through(TLS.GetValueByIndex(ToolProperty.Locked, T), 0, 1, 1, True))
            Refresh()
        End If
    End Sub

    Private Sub _ML(ByVal o As Object, ByVal e As System.EventArgs) Handles Me.MouseLeave
        Tip_Hide(False)
    End Sub

    Private Sub _MW(ByVal o As Object, ByVal e As System.Windows.Forms.MouseEventArgs) Handles Me.MouseWheel, TXT.MouseWheel
        ' Scrolling moves rows under the edit box, so the edit is dropped.
        Cancel_IP()
        If ScrollBar.Visible Then ScrollBar.HandleMouseWheel(o, e)
    End Sub

    Private Sub SCRL_C(ByVal e As eInfo) Handles ScrollBar.Changed
        Cancel_IP()
        Refresh()
    End Sub

    Public Sub Init()
        TLS.Select_Index(0)
        Reset(T_Hide, 500)
    End Sub

    Private Sub _TH(ByVal o As Object, ByVal e As System.EventArgs) Handles T_Hide.Tick
        ' Collapses only when auto-hide is on and the list is not already minimized, the mouse is
        ' outside and no cell is being edited.
        If IsDisposed OrElse Not ToolListOptions.Autohide OrElse Minimize OrElse Calleza.Controls.Mouse_Inside(Me) OrElse TXT.Visible Then Exit Sub
        Minimize = True
        Measure()
        Scroll_To_Tool()
    End Sub

    Private Sub _TF(ByVal o As Object, ByVal e As System.EventArgs) Handles T_Flash.Tick
        T_Flash.Stop()
        ' After Lockflash = 4, the ticks leave it at 3, 2, 1 and 0 and repaint each time, which
        ' gives hidden, shown, hidden, shown; the fifth tick makes it -1 and stops.
        If Not IsDisposed AndAlso IntHelpers.Pre_Dec(Lockflash, 1) >= 0 Then
            Refresh()
            T_Flash.Start()
        End If
    End Sub

    ''' <summary>
    ''' Adds the scroll offset and caps the result at Count; with offset 5 and 6 tools, row 0 gives
    ''' 5 and row 3 gives 6, the new-tool slot.
    ''' </summary>
    Private Function Get_Tool_Nr(ByVal Zeile As Integer) As Integer
        Return mathematik.Min(Zeile + ScrollBar.Value, TLS.Count)
    End Function
    ''' <summary>
    ''' Visible row of a tool; it is negative when the tool is scrolled above the view.
    ''' </summary>
    Public Function Get_Zeile(ByVal T As String) As Integer
        Return TLS.Get_Index(T) - ScrollBar.Value
    End Function
    Private Function Get_Zeile(ByVal Y As Integer) As Integer
        Return Floor((Y - H_Def()) / H_Def())
    End Function
    Private Function Get_Spalte(ByVal X As Integer) As ToolProperty
        ' When no visible column contains X, Find returns the enum's zero value.
        Return Visible_TPs().Find(Function(i As ToolProperty) IntHelpers.I_Range(X, L(i), R(i)))
    End Function
    ''' <summary>
    ''' Commits the edit, then picks the visible column next to the current one in direction Dir,
    ''' wrapping at the ends.
    ''' </summary>
    Private Sub Next_Spalte(ByVal Dir As Integer)
        Save_IP()
        Dim I As Integer = Visible_TPs().IndexOf(E_Spalte)
        Do
            E_Spalte = Visible_TPs()(mathematik.Loop_Through(I, 0, Visible_TPs().Count - 1, Dir, True))
        Loop While Not TP(E_Spalte).Can_Edit
    End Sub

    Private Sub Next_Zeile(ByVal Dir As Integer)
        Save_IP()
        Dim I As Integer = 0
        Do
            ' Skips locked tools, giving up after 100 steps.
            mathematik.Loop_Through(E_T_Nr, 0, TLS.Count - 1, Dir, True)
        Loop While TLS.GetValueByIndex(ToolProperty.Locked, E_T_Nr) = 1 AndAlso IntHelpers.Post_Inc(I, 1, Integer.MaxValue) < 100

        If E_T_Nr < ScrollBar.Value Then ScrollBar.Value = E_T_Nr
        ' Scrolls only when the row is out of view. With offset 10, 8 visible rows and tool 20,
        ' the offset becomes 13, so the tool is the last visible row.
        If E_T_Nr > ScrollBar.Value + Anzeigezeilen() - 1 Then ScrollBar.Value = E_T_Nr - Anzeigezeilen() + 1
        TLS.Select_Index(E_T_Nr)
    End Sub

    Public Sub Cancel_IP()
        ' Clearing Edited keeps a later Save_IP from storing the discarded text.
        Edited = False
        TXT.Visible = False
    End Sub
    Private Sub Save_IP()
        TXT.Visible = False
        If ReadInvertedAndClearFlag(Edited) Then Exit Sub
        ' Width and stepover typed in mm are stored as percentages of T_D(""). With T_D 6, a width
        ' of 9 mm becomes 9/6*100-100 = 50 and a stepover of 3 mm becomes 50.
        If E_Spalte = ToolProperty.T_Width AndAlso Strings.Enthält(TXT.Text, "mm") Then TXT.Text = ParseValue(TXT.Text) / T_D("") * 100 - 100 ' in % angeben, darunter wird skaliert
        If E_Spalte = ToolProperty.Stepover AndAlso Strings.Enthält(TXT.Text, "mm") Then TXT.Text = ParseValue(TXT.Text) / T_D("") * 100 ' in % angeben
        TLS.Upd_From_S(E_Spalte, TXT.Text)
        Measure()
    End Sub

    Private Sub Start_IP()
        Dim Z As Integer = Get_Zeile(TLS.Tool)
        ' No edit box opens for a tool that is scrolled out of view or locked.
        If IntHelpers.O_Range(Z, TLS.Items) OrElse TLS.Locked Then Exit Sub
        Update_Font(TXT, 1, False)
        ' Puts the box just inside the cell; row Z is drawn at (Z+1) row heights because the
        ' header takes the first row.
        U(TXT, L(E_Spalte) + 1, (Z + 1) * H_Def() + 1, B(E_Spalte) - 1, -1, TriState.True, TriState.UseDefault, Nothing, Nothing, "NONE")
        TXT.Highlight(TLS.GetString(E_Spalte, TLS.Tool, False, -1))
    End Sub


#Region " Ui "

    Public Sub Scroll_To_Tool(Optional ByVal T As String = "", Optional ByVal Highlight As Boolean = False)
        If T = "" Then T = TLS.Tool
        If T = "" OrElse Not TLS.Tool_Exists(T) Then Exit Sub
        Dim I As Integer = TLS.Get_Index(T)
        ' Scrolls only when the tool is outside the visible window, and then puts it at the top.
        If IntHelpers.O_Range(I, ScrollBar.Value, ScrollBar.Value + Anzeigezeilen() - 1) Then ScrollBar.Value = I
        If Highlight Then Highlight_Tool = T
        Refresh()
    End Sub

    Public Sub Measure()
        Dim Changed As Boolean = Messen()
        Refresh()
        ' Other code is told about the new size only when W or H actually changed.
        If Changed Then Send_Tool_List_Size_Change()
    End Sub

    Private Function Anzeigezeilen() As Integer
        ' With 12 tools, Zeilen 8 and Zeilen_Min 3, 8 rows show when expanded and 3 when
        ' minimized.
        Return PickInt(Minimize, mathematik.Min(TLS.Count - 1, ToolListOptions.Zeilen_Min), mathematik.Min(TLS.Count, ToolListOptions.Zeilen))
    End Function

    ''' <summary>
    ''' Columns are laid left to right in Tool_Init.TP order. A visible column is as wide as its
    ''' icon (BMP_Width row heights), its header text and 2, widened to fit its widest cell text
    ''' times 1.02 plus 3.
    ''' </summary>
    Private Function Messen() As Boolean
        Dim OLD_W As Integer = W
        Dim OLD_H As Integer = H
        W = 0
        Dim VIS_TP As List(Of ToolProperty) = Visible_TPs()
        For Each TP As TechParameter In Tool_Init.TP
            B(TP.Kind) = 0
            If VIS_TP.Contains(TP.Kind) Then
                B(TP.Kind) = TP.BMP_Width * H_Def() + Str_W(TP.Header_Str, Font) + 2
                For Each T As Tool2 In TLS.Items
                    IntHelpers.SetHigher(B(TP.Kind), CInt(Str_W(TLS.GS_Bracketed(TP.Kind, T.Name, ToolListOptions.Display_Units, -1), Font) * 1.02 + 3))
                Next
            End If
            L(TP.Kind) = W
            R(TP.Kind) = W + B(TP.Kind)
            W += B(TP.Kind)
        Next
        W += W_Box() + 2
        ' Adds the header row, and the blank new-tool row when expanded; 8 rows at a row height of
        ' 20 give (8+2)*20+1 = 201.
        H = (Anzeigezeilen() + PickInt(Minimize, 1, 2)) * H_Def() + 1
        If H = 0 OrElse W = 0 Then Return False
        With ScrollBar
            ' Changing the scroll range resets the offset to 0; 12 tools with 8 rows give a
            ' maximum of 5.
            If IntHelpers.AssignIfChanged(.Max, mathematik.Max(TLS.Count - Anzeigezeilen() + 1, 0)) Then ScrollBar.Value = 0
        End With
        ' When more tools exist than rows fit, the scrollbar shows and the blank row is dropped,
        ' so 201 becomes 181 in the example above.
        Dim SC As Boolean = TLS.Count >= Anzeigezeilen() + 1 AndAlso Not Minimize
        If SC Then H -= H_Def()
        U(Me, -1, -1, W, H, TriState.UseDefault, TriState.UseDefault, Nothing, Nothing, "NONE")
        U(ScrollBar, Me.Width - W_Box(), 1, W_Box(), H - 3, SC, TriState.UseDefault, Nothing, Nothing, "NONE")
        Return W <> OLD_W OrElse H <> OLD_H
    End Function

    Private Sub _P(ByVal o As Object, ByVal e As System.Windows.Forms.PaintEventArgs) Handles Me.Paint
        If DesignMode Then e.Graphics.FillRectangle(Brushes.LemonChiffon, 0, 0, Width, Height) : e.Graphics.DrawRectangle(Pens.Black, 0, 0, Width - 1, Height - 1) : Exit Sub
        ' A hidden scrollbar's range is kept to Count minus the visible rows, so the offset cannot
        ' leave empty rows.
        If Not ScrollBar.Visible AndAlso ScrollBar.Max > TLS.Count - Anzeigezeilen() Then ScrollBar.Max = TLS.Count - Anzeigezeilen()
        Try
            Dim VIS_TP As List(Of ToolProperty) = Visible_TPs()
            Dim D As New DrawContext(e, Me, Nothing, Nothing, Font)
            For Each X As ToolProperty In VIS_TP
                Draw_Header(D, X)
                D.Rect_F(L(X), H_Def(), B(X), H - H_Def(), TP(X).Brush)
            Next
            Dim CT As Integer = Get_Zeile(TLS.Tool)
            ' While a parameter set is previewed, no row is marked as current.
            If Preview_PS <> "" Then CT = -1
            If Highlight_Tool <> "" Then
                ' Highlight and current-tool bands span from the Locked column's left edge to the
                ' Suitability column's left edge.
                D.Rect_F(L(ToolProperty.Locked), H_Def() + (Get_Zeile(Highlight_Tool) * H_Def()), L(ToolProperty.Suitability) - L(ToolProperty.Locked), H_Def(), Brushes.CornflowerBlue)
            End If
            If CT >= 0 Then
                D.Rect_F(L(ToolProperty.Locked), H_Def() + CT * H_Def(), L(ToolProperty.Suitability) - L(ToolProperty.Locked), H_Def(), Brushes.LightCoral)
            End If
            For i As Integer = 0 To Anzeigezeilen() - 1
                Dim n As Integer = Get_Tool_Nr(i)
                ' The row holding Count is the blank new-tool row, so drawing stops there.
                If n = TLS.Count Then Exit For
                Dim T As Tool2 = TLS.Items(n)
                Dim B As Boolean = T.PS_Exists(TLS.ActiveParamSet)
                Dim B2 As Boolean = T.PS_Exists(Preview_PS)
                For Each x As ToolProperty In VIS_TP
                    Draw_Cell(D, T, B, B2 Or T.Is_Leftover, x, i, CT)
                Next
            Next
            For Each TP As ToolProperty In VIS_TP
                D.Line_X(L(TP), Nothing)
            Next
            D.Line_X(R(VIS_TP.Last), Nothing)

            ' Draws Anzeigezeilen()+2 horizontal lines from the bottom of the header down, closing
            ' the blank row as well.
            For i As Integer = 0 To Anzeigezeilen() + 1
                D.Line_Y(H_Def() + (i * H_Def()), Nothing)
            Next
            If ScrollBar.Visible Then Exit Sub
            ' Without a scrollbar, its strip is filled gray.
            D.Rect_F(Me.Width - W_Box() - 1, 0, W_Box() + 1, H, Brushes.LightGray)
        Catch ex As Exception
        End Try
    End Sub

    Private Sub Draw_Header(ByVal P As DrawContext, ByVal X As ToolProperty)
        With TP(X)
            P.Img(.HeaderBmp, L(X) + 1, 0)
            P.Str(.Header_Str, L(X) + .BMP_Width * H_Def() + 1, 3)
        End With
    End Sub

    ''' <summary>
    ''' Y sits one row height lower than Zeile to clear the header; Markierung is the current tool's
    ''' row, the only one the lock blink affects.
    ''' </summary>
    Private Sub Draw_Cell(ByVal P As DrawContext, ByVal T As Tool2, ByVal PS_Defined As Boolean, ByVal Highlight As Boolean, ByVal E As ToolProperty, ByVal Zeile As Integer, ByVal Markierung As Integer)
        With TP(E)
            Dim Y As Integer = (Zeile + 1) * H_Def()
            Select Case E
                Case ToolProperty.Locked
                    If Lockflash Mod 2 <> 0 AndAlso Lockflash > 0 AndAlso Zeile = Markierung Then Exit Sub
                    P.Img(Lock_BMPs(PickInt(T.Locked, 1, 0)), L(E) + 1, Y)
                Case ToolProperty.Suitability
                    ' Without the active parameter set, the red question mark replaces the rating
                    ' thumb.
                    P.Img(PickBitmap(PS_Defined, Thumb_BMPs(T.Suitability("")), BMP_Unkn_R), L(E) + 1, Y)
                Case Else
                    P.Img(.CellBmp, L(E) + 1, Y)
                    ' Text is right-aligned to the column's right edge and drawn red when
                    ' highlighted.
                    P.Str_R(TLS.GS_Bracketed(E, T.Name, ToolListOptions.Display_Units, -1), R(E) - 1, Y + 3, H_Def(), PickBrush(Highlight, Brush_Callezarot, Brushes.Black))
            End Select
        End With
    End Sub

    ''' <summary>
    ''' Builds a new list on each call, in Tool_Init.TP order, keeping only entries whose Show is
    ''' set.
    ''' </summary>
    Private Function Visible_TPs() As List(Of ToolProperty)
        Visible_TPs = New List(Of ToolProperty)
        For Each TP As TechParameter In (From x As TechParameter In Tool_Init.TP Where x.Show)
            Visible_TPs.Add(TP.Kind)
        Next
    End Function

#End Region
#Region " Sizer "

    Public Function Suggest_Width() As Integer
        ' Messen also resizes the control, so asking for a size applies it.
        Messen()
        Return W
    End Function
    Public Function Suggest_Height() As Integer
        Messen()
        Return H
    End Function

    Public Sub Adjust_Width(ByVal W As Integer)
    End Sub
    Public Sub Adjust_Height(ByVal H As Integer)
    End Sub

#End Region
#Region " Load "

    Public Props As _Props
    ''' <summary>
    ''' Bitmaps are rendered again each time the control becomes visible, since the row height may
    ''' have changed.
    ''' </summary>
    Private Sub _VC(o As Object, e As EventArgs) Handles Me.VisibleChanged
        If Not Visible Then Exit Sub
        Resize_Me()
    End Sub

    Private Sub Resize_Me()
        If DesignMode Then Exit Sub
        Update_Font(Me, 1, False)
        Dim H As Integer = H_Def()
        ' Covers the values None to 55, matching the 56 slots of B, L and R.
        For i As ToolProperty = ToolProperty.None To 55
            TP(i).Update_Images(H)
        Next
        BMP_Lock_O = Render_BMP("Schloss_auf", H, H, False, 0, True)
        BMP_Lock_C = Render_BMP("Schloss_zu", H, H, True, 0, True)
        BMP_Unkn_B = Render_BMP("Question", H, H, False, 0, True)
        BMP_Unkn_R = Render_BMP("Question", H, H, True, 0, True)
        BMP_T_0 = Render_BMP("Thumb_0", H, H, False, 0, True)
        BMP_T_1 = Render_BMP("Thumb_1", H, H, True, 0, True)
        BMP_T_2 = Render_BMP("Thumb_2", H, H, True, 0, True)
        BMP_T_4 = Render_BMP("Thumb_4", H, H, True, 0, True)
        ' Index 1 is the closed lock, matching PickInt(T.Locked, 1, 0) in Draw_Cell.
        Lock_BMPs = {BMP_Lock_O, BMP_Lock_C}
        ' Index 0 is the blue question mark, and the rating thumbs follow it.
        Thumb_BMPs = {BMP_Unkn_B, BMP_T_0, BMP_T_1, BMP_T_2, BMP_T_4}
    End Sub

    Private _LYO As String = ""
    <System.ComponentModel.DisplayName("_04_LO")>
    Public Shadows Property Layout As String
        Get
            Return _LYO
        End Get
        Set(value As String)
            _LYO = value
        End Set
    End Property
    Public Function Get_Props() As _Props
        ' Props is loaded from the layout only once and reused after that.
        If Props.Loaded Then Return Props
        Props = ControlFactory.Get_Props(Layout)
        Return Props
    End Function

    Private Sub Translate()
        Resize_Me()
    End Sub

    Private Sub _TS(o As Object, e As MouseEventArgs) Handles Me.MouseClick
    End Sub
#End Region
End Class
End Namespace
