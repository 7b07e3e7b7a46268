' Draws a vertical column of text tabs down the left edge from the semicolon-separated Tabs string
' and tracks which one is selected. Paint and MouseDown share one geometry: rows H_Def high
' stacked from Top_Margin, in a column Tab_Width wide. A click on a different row updates SEL_IDX
' and SEL_TAB, raises Changed, passes the same eInfo to Global_Events and repaints. The Adjust_to_
' methods size the strip and place content to the right of the tab column.
Namespace Calleza
Public Class TabStrip
    Public Items As New List(Of String)
    Public SEL_IDX As Integer = 0
    Public SEL_TAB As String = ""
    ''' <summary>
    ''' Caps how many tabs are drawn and clickable; the default Integer.MaxValue leaves no cap, and
    ''' Max_Tabs - 1 in Paint cannot overflow from it.
    ''' </summary>
    Public Max_Tabs As Integer = Integer.MaxValue
    Dim My_SZ As New Size(-1, -1)
    <ComponentModel.DisplayName("_05_Tabs")>
    Public Property Tabs() As String
        Get
            Return _Tabs
        End Get
        Set(ByVal v As String)
            ' Items is rebuilt from scratch from the parts Split_Str returns for ";", not merged
            ' with the old list.
            _Tabs = v
            Items = New List(Of String)
            For Each TENTRY In Strings.Split_Str(v, ";", False, False)
                Items.Add(TENTRY)
            Next
            ' A selection left over from a longer list falls back to the first tab when O_Range
            ' holds for it. With an empty list SEL_TAB keeps its previous text, since the Count
            ' check skips the assignment.
            If IntHelpers.O_Range(SEL_IDX, Items) Then
                SEL_IDX = 0
            End If
            If Items.Count > 0 Then
                SEL_TAB = Items(SEL_IDX)
            End If
        End Set
    End Property

    Private _Tabs As String = ""
    <ComponentModel.DisplayName("_06_Tabcolor")>
    Public Property Tabcolor As Color = Color.White
    Private Sub Translate()
        Resize_Me()
    End Sub
    Public Event Changed(e As eInfo)
    ''' <summary>
    ''' Raises the local Changed event first, then hands the same eInfo to Global_Events.
    ''' </summary>
    Private Sub Send_Change(I As Integer, S As String)
        Dim E As New eInfo(Me, 0, 0, "") With {.Index = I, .Tag_S = S}
        RaiseEvent Changed(E)
        Global_Events.Send_Change(E)
    End Sub

    ''' <summary>
    ''' The widest item text plus a Rand() margin on each side; Paint, MouseDown and both Adjust
    ''' methods depend on it.
    ''' </summary>
    Public Function Tab_Width() As Integer
        Return m_Paint.Str_W(Items, Me.Font, True) + 2 * Rand()
    End Function
    Private Function Top_Margin() As Integer
        Return 1
    End Function

    Private Sub _P(O As Object, E As PaintEventArgs) Handles Me.Paint
        Dim G = E.Graphics
        Sonstige.Make_HQ(G)
        Dim Y As Integer = Top_Margin()
        Dim X As Integer = Tab_Width()
        Using BG As New SolidBrush(Me.BackColor)
            G.FillRectangle(BG, 0, 0, Me.Width, Me.Height)
        End Using
        ' Tabs are right-aligned at X. The loop stops at the smaller of Max_Tabs and the item
        ' count, so with no items 0 To -1 draws nothing.
        For I As Integer = 0 To Min(Max_Tabs - 1, Items.Count - 1)
            Dim Text As String = Ü(Items(I))
            Dim Xt As Integer = X - Str_W(Text, Me.Font)
            Dim Brush = Brushes.Black
            ' The outline runs from the label to X, up to the top edge, round the whole area right
            ' of the column and back, so tab and content region become one shape filled in
            ' Tabcolor with one border.
            If I = Me.SEL_IDX Then
                Brush = Brush_Callezarot
                Dim XL As Integer = Xt - Rand()
                Dim XR As Integer = X
                Dim YT As Integer = Y
                Dim YB As Integer = Y + H_Def()
                Dim K As New Contour({New _Punkt.Point4D(XL, YT, 0, 0),
                                 New _Punkt.Point4D(XR, YT, 0, 0),
                                 New _Punkt.Point4D(XR, 1, 0, 0),
                                 New _Punkt.Point4D(Me.Width - 1, 1, 0, 0),
                                 New _Punkt.Point4D(Me.Width - 1, Me.Height - 1, 0, 0),
                                 New _Punkt.Point4D(XR, Me.Height - 1, 0, 0),
                                 New _Punkt.Point4D(XR, YB, 0, 0),
                                 New _Punkt.Point4D(XL, YB, 0, 0),
                                 New _Punkt.Point4D(XL, YT, 0, 0)})
                Using TB As New SolidBrush(Tabcolor), P = K_2_Box(K, Nothing, 0)
                    G.FillPath(TB, P)
                    G.DrawPath(Pen_Fixed_Border, P)
                End Using
            End If
            G.DrawString(Text, Me.Font, Brush, Xt, IntHelpers.Post_Inc(Y, H_Def, Integer.MaxValue))
        Next
    End Sub

    Public Sub Adjust_to_Panel(C As LayoutPanel)
        ' Height is the taller of the panel plus margins or the stacked tab rows; the panel is
        ' then placed just right of the tab column.
        U(Me, -1, -1, Tab_Width() + C.Width + 2 * Rand(), Max(C.Height + 2 * Rand, Top_Margin() + Items.Count * H_Def + 4 * Rand()), TriState.True, TriState.UseDefault, Nothing, Nothing, "NONE")
        U(C, Tab_Width() + Rand(), Rand, -1, -1, TriState.UseDefault, TriState.UseDefault, Nothing, Nothing, "NONE")
    End Sub

    Public Sub Adjust_to_Controls(C As Control())
        ' Controls go left to right after the tab column with a Rand() gap each, while H tracks
        ' the tallest so the strip fits them all.
        Dim X As Integer = Tab_Width() + Rand()
        Dim H As Integer = 0
        For Each CE In C
            U(CE, IntHelpers.Post_Inc(X, CE.Width + Rand(), Integer.MaxValue), Rand(), -1, -1, TriState.UseDefault, TriState.UseDefault, Nothing, Nothing, "NONE")
            IntHelpers.SetHigher(H, CE.Height)
        Next
        U(Me, -1, -1, X + Rand(), Max(H + 2 * Rand, Top_Margin() + Items.Count * H_Def), TriState.True, TriState.UseDefault, Nothing, Nothing, "NONE")
    End Sub

    Private Sub _MD(o As Object, e As MouseEventArgs) Handles Me.MouseDown
        ' With Top_Margin 1 and H_Def 20, e.Y = 25 gives Ceiling(24 / 20) - 1 = 1, the second tab;
        ' e.Y = 1 gives -1, which the range check rejects.
        Dim I As Integer = Math.Ceiling((e.Y - Top_Margin()) / H_Def) - 1
        If e.X < Tab_Width() AndAlso IntHelpers.I_Range(I, Items) AndAlso I < Max_Tabs Then
            ' Clicking the selected tab does nothing, so Changed fires only on a real change.
            If I <> Me.SEL_IDX Then
                Me.SEL_IDX = I
                Me.SEL_TAB = Items(I)
                Send_Change(I, SEL_TAB)
                Me.Refresh
            End If
        End If
    End Sub

    Private Sub _VC(o As Object, e As EventArgs) Handles Me.VisibleChanged
        If Me.Visible Then Resize_Me()
    End Sub

    ''' <summary>
    ''' Undoes the AddHandler in New; without it Global_Events would keep calling Translate on the
    ''' disposed strip.
    ''' </summary>
    Private Sub _DS(o As Object, e As EventArgs) Handles Me.Disposed
        RemoveHandler Global_Events.Translate, AddressOf Translate
    End Sub

    Public Function Suggest_Width() As Integer

    End Function

    Public Function Suggest_Height() As Integer

    End Function

    Public Sub Adjust_Width(W As Integer)
        ' Resize_Me runs only when AssignIfDifferent returns True, so repeating a size does not
        ' re-run Update_Font.
        If AssignIfDifferent(My_SZ.Width, W) Then Resize_Me()
    End Sub
    Public Sub Adjust_Height(H As Integer)
        If AssignIfDifferent(My_SZ.Height, H) Then Resize_Me()
    End Sub
    Public Sub Resize_Me()
        Update_Font(Me, 1, False)
    End Sub
    Public Sub New()
        ' This call is required by the designer.
        InitializeComponent()
        AddHandler Global_Events.Translate, AddressOf Translate
        ' Add any initialization after the InitializeComponent() call.
    End Sub
End Class
End Namespace
