Namespace Calleza
''' <summary>
''' Layout and data exchange for the forms: row heights, margins and fonts, the layout strings of
''' the controls (Get_Props), placing (U, Grid_Layout, Stack_BTNs) and the short calls that copy
''' values between controls and variables. In those calls R = True copies control → variable and
''' R = False variable → control.
''' </summary>
Public NotInheritable Class ControlFactory

#Region " Globals"
    ''' <summary>Tutorial mode: fixed screen geometry, no overwrite prompts.</summary>
    Public Shared Tutorial_Mode As Boolean = False
    ''' <summary>
    ''' The last button that became active in a stack (PictureButton.UpdateByState). The next
    ''' stack docks beside it.
    ''' </summary>
    Public Shared Dock_CTRL As Control = Nothing
    ''' <summary>Row height without ScaleFactor.</summary>
    Public Const H_Base As Integer = 20

    ''' <summary>Row height with ScaleFactor, e.g. 20 at 1 and 28 at 1.4.</summary>
    Public Shared Function H_Def() As Integer
        Return CInt(H_Base * ScaleFactor)
    End Function
    ''' <summary>Width of the square boxes: dropdown arrow, scrollbar, tick box.</summary>
    Public Shared Function W_Box() As Integer
        Return H_Def()
    End Function
    ''' <summary>Margin and gap between controls, in px without ScaleFactor.</summary>
    Public Shared Function Rand() As Integer
        Return 5
    End Function
#End Region

#Region " Fonts"
    Private Shared Font_SF As Double = 0
    Private Shared _Font_Def, _Font_L, _Font_LB, _Font_MLB, _Font_XLB As Font
    Private Shared Sub Update_Fonts()
        ' The fonts follow ScaleFactor, which the screen settings can still change after start-up.
        If Font_SF = ScaleFactor Then Exit Sub
        Font_SF = ScaleFactor
        _Font_Def = Get_Font(1, False)
        _Font_L = Get_Font(1.5, False)
        _Font_LB = Get_Font(1.5, True)
        _Font_MLB = Get_Font(1.25, True)
        _Font_XLB = Get_Font(2, True)
    End Sub
    Public Shared ReadOnly Property Font_Def As Font
        Get
            Update_Fonts() : Return _Font_Def
        End Get
    End Property
    Public Shared ReadOnly Property Font_L As Font
        Get
            Update_Fonts() : Return _Font_L
        End Get
    End Property
    Public Shared ReadOnly Property Font_LB As Font
        Get
            Update_Fonts() : Return _Font_LB
        End Get
    End Property
    Public Shared ReadOnly Property Font_MLB As Font
        Get
            Update_Fonts() : Return _Font_MLB
        End Get
    End Property
    Public Shared ReadOnly Property Font_XLB As Font
        Get
            Update_Fonts() : Return _Font_XLB
        End Get
    End Property

    ''' <summary>
    ''' Size in px. A family that does not exist (Segoe UI on Linux) or lacks the style never
    ''' throws: Fallback is used, or else the generic sans serif family.
    ''' </summary>
    Public Shared Function Create_Font(ByVal Size As Single, ByVal Family As String, ByVal Style As FontStyle, Optional ByVal Fallback As Font = Nothing) As Font
        If Size <= 0 Then Size = 1
        Try
            Return New Font(Family, Size, Style, GraphicsUnit.Pixel)
        Catch ex As Exception
        End Try
        If Fallback IsNot Nothing Then Return Fallback
        Try
            Return New Font(FontFamily.GenericSansSerif, Size, Style, GraphicsUnit.Pixel)
        Catch ex As Exception
            Return SystemFonts.DefaultFont
        End Try
    End Function
    ''' <summary>Font size (px) that fits a row of height H, e.g. 12 for 20.</summary>
    Public Shared Function Height_2_Font(ByVal H As Double) As Single
        Return CSng(H * 0.6)
    End Function
    ''' <summary>UI font for the current row height, Scale times the default size.</summary>
    Public Shared Function Get_Font(ByVal Scale As Double, ByVal Bold As Boolean) As Font
        Return Get_Font("Segoe UI", PickFontStyle(Bold), Scale)
    End Function
    Public Shared Function Get_Font(ByVal Family As String, ByVal Style As FontStyle, ByVal Scale As Double) As Font
        Return Create_Font(CSng(Height_2_Font(H_Def()) * Scale), Family, Style, Nothing)
    End Function
    Private Shared Function PickFontStyle(ByVal Bold As Boolean) As FontStyle
        If Bold Then Return FontStyle.Bold
        Return FontStyle.Regular
    End Function
    ''' <summary>
    ''' A layout's scale: 0 or less counts as 1 (a default _Props has Scale 0).
    ''' </summary>
    Public Shared Function Layout_Scale(ByVal Scale As Double) As Double
        If Scale <= 0 Then Return 1
        Return Scale
    End Function
    ''' <summary>
    ''' Sets the UI font on C at the layout's scale (Layout_Scale); BOLD in the layout of C makes the
    ''' font bold too.
    ''' </summary>
    Public Shared Sub Update_Font(ByVal C As Control, ByVal Scale As Double, ByVal Bold As Boolean)
        Dim F As Font = Get_Font(Layout_Scale(Scale), Bold OrElse Props_Of(C).Bold)
        ' Only a different font is set, since every set relayouts the control.
        If Not F.Equals(C.Font) Then C.Font = F
    End Sub
#End Region

#Region " Props"
    ''' <summary>
    ''' Parses a layout string, e.g. "X=2;Y=3;L=2;ALIGN=R;SCALE=2,5;BOLD". Keys ignore case, flags
    ''' may carry =N to stay off (MEASURE_ALL=N). Defaults: L=1, H=1, Scale=1, Align=L,
    ''' TB_Color=White, Measure and Measure_All on. The result is Loaded, also for an empty string.
    ''' </summary>
    Public Shared Function Get_Props(ByVal Layout As String) As _Props
        Dim P As New _Props With {.Loaded = True, .L = 1, .H = 1, .Scale = 1, .Align = Alignment2.L, .TB_Color = Color.White, .Group = "", .Measure = True, .Measure_All = True}
        For Each Entry As String In Split_Str(Layout, ";", False, True)
            Dim Key As String = Bis_First(Entry, "="c, False).Trim.ToUpperInvariant
            Dim Val As String = Ab_First(Entry, "="c, True).Trim
            ' A flag is on unless its value is N, 0 or FALSE.
            Dim Flag As Boolean = Not Any_Para("N;0;FALSE", Alt(Val, "Y"), ";")
            Select Case Key
                Case "X" : P.X = ParseInteger(Val, 0)
                Case "Y" : P.Y = ParseInteger(Val, 0)
                Case "L" : P.L = Math.Max(ParseInteger(Val, 1), 1)
                Case "H" : P.H = Math.Max(ParseInteger(Val, 1), 1)
                Case "ALIGN"
                    Select Case Val.ToUpperInvariant
                        Case "C" : P.Align = Alignment2.Center2
                        Case "R" : P.Align = Alignment2.R
                        Case Else : P.Align = Alignment2.L
                    End Select
                Case "GRP" : P.Group = Val
                Case "TB_COLOR"
                    P.TB_Color = Color.FromArgb(SplitPartAsInt(Val, 0, ","c, 255), SplitPartAsInt(Val, 1, ","c, 255), SplitPartAsInt(Val, 2, ","c, 255))
                    ' The comma is the decimal separator here: SCALE=2,5 is 2.5.
                Case "SCALE" : P.Scale = ParseValue(Val, Unit2.None, 1)
                Case "W_MIN" : P.W_Min = ParseInteger(Val, 0)
                Case "W_MAX" : P.W_Max = ParseInteger(Val, 0)
                Case "NO_TEXT" : P.No_Text = Flag
                Case "NO_TIP" : P.No_Tip = Flag
                Case "FWD" : P.FWD = Flag
                Case "BOLD" : P.Bold = Flag
                Case "FIXED_W" : P.Fixed_W = Flag
                Case "FIXED_H" : P.Fixed_H = Flag
                Case "MEASURE" : P.Measure = Flag
                Case "MEASURE_ALL" : P.Measure_All = Flag
                Case "SZ_MEASURE" : P.SZ_Measure = Flag
                Case "DEBUG" : P.Debug = Flag
            End Select
        Next
        Return P
    End Function
    ''' <summary>
    ''' The props of any control: through its Get_Props (which also fills its Props field), else
    ''' its Props field, else the defaults.
    ''' </summary>
    Private Shared Function Props_Of(ByVal C As Control) As _Props
        If C Is Nothing Then Return Get_Props("")
        If Has_Method(C, "Get_Props") Then Return CType(CallByName(C, "Get_Props", CallType.Method), _Props)
        Dim F As System.Reflection.FieldInfo = C.GetType.GetField("Props")
        If F IsNot Nothing Then Return CType(F.GetValue(C), _Props)
        Return Get_Props("")
    End Function
    ''' <summary>
    ''' The layout protocol (Suggest_Width, Adjust_Width, Resize_Me, ...) has no interface, so it is
    ''' called late-bound, and only where the control has it as a public method.
    ''' </summary>
    Private Shared Function Has_Method(ByVal C As Object, ByVal Name As String) As Boolean
        Return C.GetType.GetMember(Name, System.Reflection.MemberTypes.Method, System.Reflection.BindingFlags.Public Or System.Reflection.BindingFlags.Instance).Length > 0
    End Function
    Private Shared Function Suggest(ByVal C As Control, ByVal Name As String, ByVal Def As Integer) As Integer
        If Not Has_Method(C, Name) Then Return Def
        Dim O As Object = CallByName(C, Name, CallType.Method)
        If O Is Nothing Then Return 0
        Return CInt(O)
    End Function
    Private Shared Sub Call_Layout(ByVal C As Control, ByVal Name As String, ParamArray Args() As Object)
        If Has_Method(C, Name) Then CallByName(C, Name, CallType.Method, Args)
    End Sub
#End Region

#Region " Tag"
    Private Const Tag_Mark As String = "#TAGGED#"
    ''' <summary>
    ''' Marks every control of the form. Placing calls (U, Grid_Layout, Stack_BTNs) clear the mark;
    ''' Hide_Tagged then hides what is still marked. A control whose Tag is set to "" after this is
    ''' never hidden.
    ''' </summary>
    Public Shared Sub Tag(ByVal C As Control)
        For Each Ch As Control In C.Controls
            Ch.Tag = Tag_Mark
        Next
    End Sub
    Public Shared Sub Hide_Tagged(ByVal C As Control)
        For Each Ch As Control In C.Controls
            If Is_Tagged(Ch) Then Ch.Visible = False : Ch.Tag = ""
        Next
    End Sub
    Private Shared Function Is_Tagged(ByVal C As Control) As Boolean
        Return Equals(C.Tag, Tag_Mark)
    End Function
#End Region

#Region " Place"
    ''' <summary>
    ''' Moves and sizes one control (-1 keeps a value), shows or hides it (V) and enables it (E)
    ''' unless UseDefault, sets back and fore color unless empty, and the text unless "NONE". This
    ''' places the control, so its Tag mark is cleared.
    ''' </summary>
    Public Shared Sub U(ByVal C As Control, ByVal X As Integer, ByVal Y As Integer, ByVal W As Integer, ByVal H As Integer, Optional ByVal V As TriState = TriState.UseDefault, Optional ByVal E As TriState = TriState.UseDefault, Optional ByVal BC As Color = Nothing, Optional ByVal FC As Color = Nothing, Optional ByVal Txt As String = "NONE")
        Dim BS As BoundsSpecified = BoundsSpecified.None
        If X <> -1 Then BS = BS Or BoundsSpecified.X
        If Y <> -1 Then BS = BS Or BoundsSpecified.Y
        If W <> -1 Then BS = BS Or BoundsSpecified.Width
        If H <> -1 Then BS = BS Or BoundsSpecified.Height
        If BS <> BoundsSpecified.None Then C.SetBounds(X, Y, W, H, BS)
        If Not BC.IsEmpty Then C.BackColor = BC
        If Not FC.IsEmpty Then C.ForeColor = FC
        If Txt <> "NONE" Then C.Text = Txt
        If E <> TriState.UseDefault Then C.Enabled = (E = TriState.True)
        If V <> TriState.UseDefault Then C.Visible = (V = TriState.True)
        If Is_Tagged(C) Then C.Tag = ""
    End Sub
    Public Shared Sub U(ByVal C() As Control, ByVal X As Integer, ByVal Y As Integer, ByVal W As Integer, ByVal H As Integer, Optional ByVal V As TriState = TriState.UseDefault, Optional ByVal E As TriState = TriState.UseDefault, Optional ByVal BC As Color = Nothing, Optional ByVal FC As Color = Nothing, Optional ByVal Txt As String = "NONE")
        For Each Ctl As Control In C
            U(Ctl, X, Y, W, H, V, E, BC, FC, Txt)
        Next
    End Sub

    ''' <summary>Right of C plus Rand: where a control docked beside C starts.</summary>
    Public Shared Function Dock_X(ByVal C As Control) As Integer
        Return C.Right + Rand()
    End Function
    Public Shared Function Dock_Y(ByVal C As Control) As Integer
        Return C.Top
    End Function

    ''' <summary>
    ''' Shows the buttons one below the other from X, Y with a gap of Rand, each as wide as
    ''' Stack_Width, and marks the one that matches State (which makes it Dock_CTRL). A stack whose
    ''' bottom would pass YMax is moved up until it ends at YMax.
    ''' </summary>
    Public Shared Sub Stack_BTNs(ByVal B() As PictureButton, ByVal X As Integer, ByVal Y As Integer, ByVal State As [Enum], ByVal YMax As Integer)
        Dim H As Integer = -Rand()
        ' Shown first: a button takes its final size when it becomes visible.
        For Each BTN As PictureButton In B
            U(BTN, -1, -1, -1, -1, TriState.True, TriState.UseDefault, Nothing, Nothing, "NONE")
            H += BTN.Height + Rand()
        Next
        Adjust_Width(B, Stack_Width(B))
        If Y + H > YMax Then Y = YMax - H
        For Each BTN As PictureButton In B
            U(BTN, X, Y, -1, -1, TriState.True, TriState.UseDefault, Nothing, Nothing, "NONE")
            BTN.UpdateByState(State)
            Y += BTN.Height + Rand()
        Next
    End Sub
    ''' <summary>The width of a stack, like a grid column: the widest Suggest_Width of its buttons.</summary>
    Public Shared Function Stack_Width(ByVal B() As PictureButton) As Integer
        For Each BTN As PictureButton In B
            Stack_Width = Math.Max(Stack_Width, CInt(BTN.Suggest_Width))
        Next
    End Function
    ''' <summary>Marks the button that matches State as active.</summary>
    Public Shared Sub UPD(ByVal B() As PictureButton, ByVal State As [Enum])
        For Each BTN As PictureButton In B
            BTN.UpdateByState(State)
        Next
    End Sub
    ''' <summary>Gives each control the width W (layout protocol).</summary>
    Public Shared Sub Adjust_Width(ByVal C() As Control, ByVal W As Integer)
        For Each Ctl As Control In C
            Call_Layout(Ctl, "Adjust_Width", W)
        Next
    End Sub

    ''' <summary>
    ''' Fits the client area to the children plus Rand. Only_Visible leaves hidden children out
    ''' (after Hide_Tagged); the form must be shown then, else every child reads as hidden.
    ''' </summary>
    Public Shared Sub Adjust_ClientSize(ByVal F As Form, ByVal Only_Visible As Boolean)
        Dim W As Integer = 0, H As Integer = 0
        For Each Ch As Control In F.Controls
            If Only_Visible AndAlso Not Ch.Visible Then Continue For
            W = Math.Max(W, Ch.Right)
            H = Math.Max(H, Ch.Bottom)
        Next
        F.ClientSize = New Size(W + Rand(), H + Rand())
    End Sub

    ''' <summary>
    ''' Lays out the children of Container in a grid by their layout X, Y (cell), L, H (span): columns
    ''' as wide and rows as high as the widest and highest child (Suggest_Width and Suggest_Height,
    ''' W_MIN/W_MAX), with Rand around and between them. Each child gets the width of its cells (and
    ''' their height if it spans rows) unless FIXED_W/FIXED_H; a narrower child is placed by ALIGN.
    ''' Children without X and Y stay as they are. Options (";"): RS or Resize sizes the container to
    ''' the grid, FILL_WIDTH widens the last column until the container fills its parent, Hide=8,11
    ''' hides the rows Y=8 and Y=11, H_X=4 hides the column X=4. Hidden rows and columns take no room.
    ''' The container and every placed child are shown. Ctrls: the children to lay out (Nothing: all).
    ''' </summary>
    Public Shared Sub Grid_Layout(ByVal Container As Control, ByVal Options As String, Optional ByVal Ctrls() As Control = Nothing)
        Dim Resize As Boolean = False, Fill_Width As Boolean = False
        Dim Hide_Y As New List(Of Integer), Hide_X As New List(Of Integer)
        For Each O As String In Split_Str(Options, ";", False, True)
            Dim Val As String = Ab_First(O, "="c, True)
            Select Case Bis_First(O, "="c, False).Trim.ToUpperInvariant
                Case "RS", "RESIZE" : Resize = True
                Case "FILL_WIDTH" : Fill_Width = True
                Case "HIDE" : For Each N As String In Split_Str(Val, ",", False, True) : Hide_Y.Add(ParseInteger(N, 0)) : Next
                Case "H_X" : For Each N As String In Split_Str(Val, ",", False, True) : Hide_X.Add(ParseInteger(N, 0)) : Next
            End Select
        Next
        If Ctrls Is Nothing Then
            Ctrls = New Control(Container.Controls.Count - 1) {}
            Container.Controls.CopyTo(Ctrls, 0)
        End If

        ' Cells of the children; hidden ones are hidden here and take no room.
        Dim Items As New List(Of Control), P As New List(Of _Props)
        Dim NX As Integer = 0, NY As Integer = 0
        For Each Ch As Control In Ctrls
            Dim PR As _Props = Props_Of(Ch)
            If PR.X <= 0 OrElse PR.Y <= 0 Then Continue For
            If PR.L < 1 Then PR.L = 1
            If PR.H < 1 Then PR.H = 1
            If Hide_Y.Contains(PR.Y) OrElse Hide_X.Contains(PR.X) Then
                U(Ch, -1, -1, -1, -1, TriState.False, TriState.UseDefault, Nothing, Nothing, "NONE")
                Continue For
            End If
            Call_Layout(Ch, "Resize_Me")
            Items.Add(Ch) : P.Add(PR)
            NX = Math.Max(NX, PR.X + PR.L - 1)
            NY = Math.Max(NY, PR.Y + PR.H - 1)
        Next

        ' Suggested sizes: single cells first, then spans that need more than their cells.
        Dim SW(Items.Count - 1) As Integer, SH(Items.Count - 1) As Integer
        Dim CW(NX) As Integer, RH(NY) As Integer
        For K As Integer = 0 To Items.Count - 1
            SW(K) = Suggest(Items(K), "Suggest_Width", Items(K).Width)
            If P(K).W_Min > 0 Then SW(K) = Math.Max(SW(K), CInt(P(K).W_Min * ScaleFactor))
            If P(K).W_Max > 0 Then SW(K) = Math.Min(SW(K), CInt(P(K).W_Max * ScaleFactor))
            SH(K) = Suggest(Items(K), "Suggest_Height", Items(K).Height)
            If P(K).L = 1 Then CW(P(K).X) = Math.Max(CW(P(K).X), SW(K))
            If P(K).H = 1 Then RH(P(K).Y) = Math.Max(RH(P(K).Y), SH(K))
        Next
        For K As Integer = 0 To Items.Count - 1
            If P(K).L > 1 Then
                Dim Need As Integer = SW(K) - Span(CW, P(K).X, P(K).L)
                If Need > 0 Then CW(P(K).X + P(K).L - 1) += Need
            End If
            If P(K).H > 1 Then
                Dim Need As Integer = SH(K) - Span(RH, P(K).Y, P(K).H)
                If Need > 0 Then RH(P(K).Y + P(K).H - 1) += Need
            End If
        Next
        If Fill_Width AndAlso NX > 0 AndAlso Container.Parent IsNot Nothing Then
            Dim Need As Integer = Container.Parent.ClientSize.Width - (Rand() + Span(CW, 1, NX) + Rand())
            If Need > 0 Then CW(NX) += Need
        End If

        ' Left and top edge of each column and row; empty ones take no room.
        Dim CL(NX) As Integer, RT(NY) As Integer
        Dim Pos As Integer = Rand()
        For K As Integer = 1 To NX
            CL(K) = Pos
            If CW(K) > 0 Then Pos += CW(K) + Rand()
        Next
        Pos = Rand()
        For K As Integer = 1 To NY
            RT(K) = Pos
            If RH(K) > 0 Then Pos += RH(K) + Rand()
        Next

        Dim W_Max As Integer = 0, H_Max As Integer = 0
        For K As Integer = 0 To Items.Count - 1
            Dim Ch As Control = Items(K)
            Dim W As Integer = Span(CW, P(K).X, P(K).L)
            ' A single-row child keeps its own height, so a tall span does not stretch its row mates.
            Dim H As Integer = If(P(K).H > 1, Span(RH, P(K).Y, P(K).H), SH(K))
            If P(K).W_Max > 0 Then W = Math.Min(W, CInt(P(K).W_Max * ScaleFactor))
            If Not P(K).Fixed_W Then Call_Layout(Ch, "Adjust_Width", W)
            If Not P(K).Fixed_H Then Call_Layout(Ch, "Adjust_Height", H)
            Dim X As Integer = CL(P(K).X)
            Select Case P(K).Align
                Case Alignment2.R : X += Math.Max(W - Ch.Width, 0)
                Case Alignment2.Center2 : X += Math.Max(W - Ch.Width, 0) \ 2
            End Select
            U(Ch, X, RT(P(K).Y), -1, -1, TriState.True, TriState.UseDefault, Nothing, Nothing, "NONE")
            If P(K).Debug Then DebugPrint("Grid_Layout", Ch.Name, CStr(X), CStr(RT(P(K).Y)), CStr(W), CStr(H), CStr(Ch.Width), CStr(Ch.Height), "", "", "", "")
            W_Max = Math.Max(W_Max, Ch.Right)
            H_Max = Math.Max(H_Max, Ch.Bottom)
        Next

        If Fill_Width AndAlso Container.Parent IsNot Nothing Then W_Max = Container.Parent.ClientSize.Width - Rand()
        If Resize Then
            If TypeOf Container Is Form Then
                DirectCast(Container, Form).ClientSize = New Size(W_Max + Rand(), H_Max + Rand())
            Else
                U(Container, -1, -1, W_Max + Rand(), H_Max + Rand(), TriState.UseDefault, TriState.UseDefault, Nothing, Nothing, "NONE")
            End If
        End If
        ' A laid-out container is in use: it is shown, and placed for Hide_Tagged.
        If Not TypeOf Container Is Form Then U(Container, -1, -1, -1, -1, TriState.True, TriState.UseDefault, Nothing, Nothing, "NONE")
    End Sub
    ''' <summary>Size of N cells from the cell I on, with the gaps between the used ones.</summary>
    Private Shared Function Span(ByVal S() As Integer, ByVal I_Start As Integer, ByVal N As Integer) As Integer
        Dim Used As Integer = 0
        For K As Integer = I_Start To Math.Min(I_Start + N - 1, UBound(S))
            If S(K) > 0 Then Span += S(K) : Used += 1
        Next
        If Used > 1 Then Span += (Used - 1) * Rand()
    End Function

    ''' <summary>
    ''' Rounded background box around the visible controls of C, in the coordinates of the display
    ''' below the menu (MenuH high). The box runs out over its window corner (Edge), so only its
    ''' inner corner is rounded. No visible control: an empty path.
    ''' </summary>
    Public Shared Function Get_Box(ByVal C() As Control, ByVal Edge As BorderEdge, ByVal MenuH As Integer) As System.Drawing.Drawing2D.GraphicsPath
        Dim L As Integer = Integer.MaxValue, T As Integer = Integer.MaxValue
        Dim R As Integer = Integer.MinValue, B As Integer = Integer.MinValue
        Dim Parent As Control = Nothing
        For Each Ctl As Control In C
            If Ctl Is Nothing OrElse Not Ctl.Visible Then Continue For
            Parent = Ctl.Parent
            L = Math.Min(L, Ctl.Left) : T = Math.Min(T, Ctl.Top)
            R = Math.Max(R, Ctl.Right) : B = Math.Max(B, Ctl.Bottom)
        Next
        If Parent Is Nothing Then Return New System.Drawing.Drawing2D.GraphicsPath
        Dim Radius As Integer = 2 * Rand()
        L -= Rand() : T -= Rand() + MenuH : R += Rand() : B += Rand() - MenuH
        Dim W As Integer = Parent.ClientSize.Width, H As Integer = Parent.ClientSize.Height - MenuH
        Select Case Edge
            Case BorderEdge.LO : L = -Radius : T = -Radius
            Case BorderEdge.LU : L = -Radius : B = H + Radius
            Case BorderEdge.RU : R = W + Radius : B = H + Radius
            Case BorderEdge.RO : R = W + Radius : T = -Radius
        End Select
        Return m_Paint.Create_Rounded_Box(L, T, R - L, B - T, Radius)
    End Function
#End Region

#Region " Find"
    ''' <summary>The control named Name anywhere below C, or Nothing.</summary>
    Public Shared Function Find(ByVal C As Control, ByVal Name As String, ByVal Case_Sensitive As Boolean) As Control
        For Each Ch As Control In C.Controls
            If String.Equals(Ch.Name, Name, If(Case_Sensitive, StringComparison.Ordinal, StringComparison.OrdinalIgnoreCase)) Then Return Ch
            Dim Found As Control = Find(Ch, Name, Case_Sensitive)
            If Found IsNot Nothing Then Return Found
        Next
        Return Nothing
    End Function
    ''' <summary>The children of C whose layout has GRP=Grp.</summary>
    Public Shared Function Find_GRP(ByVal C As Control, ByVal Grp As String) As Control()
        Dim L As New List(Of Control)
        For Each Ch As Control In C.Controls
            If Strings.Gleich(Props_Of(Ch).Group, Grp) Then L.Add(Ch)
        Next
        Return L.ToArray
    End Function
    Public Shared Sub Uncheck(ByVal ParamArray C() As ImageCheckBox)
        For Each CHK As ImageCheckBox In C
            CHK.Checked = False
        Next
    End Sub
#End Region

#Region " Data exchange"
    ' R = True: control → variable, R = False: variable → control.

    ''' <summary>
    ''' NumericUpDownControl ↔ number. One Double overload serves Integer and Byte variables too:
    ''' with a second one their ByRef copy-back would make the call ambiguous.
    ''' </summary>
    Public Shared Sub V(ByVal UD As NumericUpDownControl, ByRef D As Double, ByVal R As Boolean)
        If R Then D = UD.Value Else UD.Value = D
    End Sub
    ''' <summary>By name on the form F; a name that does not exist is skipped.</summary>
    Public Shared Sub V(ByVal F As Control, ByVal Name As String, ByRef D As Double, ByVal R As Boolean)
        Dim C As Control = Find(F, Name, False)
        If C IsNot Nothing Then V(CType(C, NumericUpDownControl), D, R)
    End Sub
    ''' <summary>
    ''' One control per array element: "&lt;&gt;" in Name is replaced by the suffix of the same
    ''' index, e.g. "CS_UD_WC_M_&lt;&gt;" with {"Left", ...} gives CS_UD_WC_M_Left for A(0).
    ''' </summary>
    Public Shared Sub V(ByVal F As Control, ByVal Name As String, ByVal A() As Double, ByVal R As Boolean, ByVal Suffix() As String)
        For K As Integer = 0 To Math.Min(UBound(A), UBound(Suffix))
            V(F, Name.Replace("<>", Suffix(K)), A(K), R)
        Next
    End Sub

    ''' <summary>
    ''' Check box ↔ Boolean; a two-row list (e.g. "Gegenlauf;Gleichlauf") gives row 1 = True.
    ''' </summary>
    Public Shared Sub B(ByVal C As Control, ByRef Bool As Boolean, ByVal R As Boolean)
        If TypeOf C Is ImageCheckBox Then
            If R Then Bool = DirectCast(C, ImageCheckBox).Checked Else DirectCast(C, ImageCheckBox).Checked = Bool
        ElseIf TypeOf C Is DropDown2 Then
            If R Then Bool = (DirectCast(C, DropDown2).Selected_Index = 1) Else DirectCast(C, DropDown2).Set_Index(PickInt(Bool, 1, 0))
        End If
    End Sub
    Public Shared Sub B(ByVal F As Control, ByVal Name As String, ByRef Bool As Boolean, ByVal R As Boolean)
        B(Find(F, Name, False), Bool, R)
    End Sub
    Public Shared Sub A(ByVal C As ImageCheckBox, ByRef Bool As Boolean, ByVal R As Boolean)
        B(C, Bool, R)
    End Sub

    ''' <summary>Text of an editor ↔ String; a DropDown2 by the Tag_S of its rows.</summary>
    Public Shared Sub S(ByVal C As Control, ByRef Str As String, ByVal R As Boolean)
        If C Is Nothing Then Exit Sub
        If TypeOf C Is DropDown2 Then
            If R Then Str = DirectCast(C, DropDown2).Selected_Tag_S() Else DirectCast(C, DropDown2).Set_Tag_S(Str)
        Else
            If R Then Str = C.Text Else C.Text = Str
        End If
    End Sub
    Public Shared Sub S(ByVal F As Control, ByVal Name As String, ByRef Str As String, ByVal R As Boolean)
        S(Find(F, Name, False), Str, R)
    End Sub

    ''' <summary>List ↔ row index (also for lists without tags).</summary>
    Public Shared Sub I(ByVal L As DropDown2, ByRef N As Integer, ByVal R As Boolean)
        If R Then N = L.Selected_Index() Else L.Set_Index(N)
    End Sub
    Public Shared Sub X(ByVal L As DropDown2, ByRef N As Integer, ByVal R As Boolean)
        I(L, N, R)
    End Sub
    Public Shared Sub X(ByVal F As Control, ByVal Name As String, ByRef N As Integer, ByVal R As Boolean)
        Dim C As Control = Find(F, Name, False)
        If C IsNot Nothing Then I(CType(C, DropDown2), N, R)
    End Sub
    ''' <summary>List ↔ enum by the name in Tag_S of the rows.</summary>
    Public Shared Sub E(ByVal L As DropDown2, ByRef En As [Enum], ByVal R As Boolean)
        If R Then En = To_E(L.Selected_Tag_S(), En) Else L.Set_Tag_S(En.ToString)
    End Sub
    ''' <summary>Unit list ↔ Unit2 by the Tag_I of the rows (the enum value).</summary>
    Public Shared Sub T(ByVal L As DropDown2, ByRef Unit As Unit2, ByVal R As Boolean)
        If R Then Unit = CType(L.Selected_Tag_I(), Unit2) Else L.Set_Tag_I(Unit)
    End Sub
    Public Shared Sub Tag_I(ByVal L As DropDown2, ByRef N As Integer, ByVal R As Boolean)
        If R Then N = L.Selected_Tag_I() Else L.Set_Tag_I(N)
    End Sub
    ''' <summary>Picture of a PictureButton ↔ String.</summary>
    Public Shared Sub P(ByVal BTN As PictureButton, ByRef Pic As String, ByVal R As Boolean)
        If R Then Pic = BTN.PictureSpec Else BTN.PictureSpec = Pic
    End Sub

    Public Shared Sub Set_UD_Values(ByVal UDs() As NumericUpDownControl, ByVal Values() As Double)
        For K As Integer = 0 To Math.Min(UBound(UDs), UBound(Values))
            UDs(K).Value = Values(K)
        Next
    End Sub
    ''' <summary>
    ''' Shows the hotkey of K in its key editor, the CellEditor whose ControlText is "KEY;" and the
    ''' name of K (e.g. "KEY;M1").
    ''' </summary>
    Public Shared Sub Set_Key(ByVal F As Control, ByVal K As KeyCode)
        Dim C As CellEditor = Find_Key_Editor(F, "KEY;" & K.ToString)
        If C IsNot Nothing Then C.Text = Hotkeys(K).ToDisplayString()
    End Sub
    Private Shared Function Find_Key_Editor(ByVal C As Control, ByVal CT As String) As CellEditor
        For Each Ch As Control In C.Controls
            If TypeOf Ch Is CellEditor AndAlso Strings.Gleich(DirectCast(Ch, CellEditor).ControlText, CT) Then Return DirectCast(Ch, CellEditor)
            Dim Found As CellEditor = Find_Key_Editor(Ch, CT)
            If Found IsNot Nothing Then Return Found
        Next
        Return Nothing
    End Function
    ''' <summary>
    ''' Fills L with the post-processor presets of the resources: one row per PP_* string, the text
    ''' is the name (PP_Linux_CNC gives "Linux CNC"), Tag_S the resource key.
    ''' </summary>
    Public Shared Sub List_PPs(ByVal L As GridList)
        L.Clear()
        For Each Key As String In List_Res("PP_")
            L.Add_Zeile(Ab_First(Key, "_"c, False).Replace("_", " "), 0, Key, Nothing, -1, Nothing, "Segoe UI", True)
        Next
        L.Refresh()
    End Sub
#End Region

End Class
''' <summary>
''' The layout members of ControlFactory that the controls and dialogs call without the class
''' name. ControlFactory is a class, not a module, so that its one-letter data exchange calls (S, B,
''' V, X, I, T, E, A, P) stay out of the namespace: there they would take over every implicit loop
''' variable of the same name ("For X = 0 To ..." binds to an existing X).
''' </summary>
Module m_ControlFactory
    Public Property Tutorial_Mode As Boolean
        Get
            Return ControlFactory.Tutorial_Mode
        End Get
        Set(value As Boolean)
            ControlFactory.Tutorial_Mode = value
        End Set
    End Property
    Public Property Dock_CTRL As Control
        Get
            Return ControlFactory.Dock_CTRL
        End Get
        Set(value As Control)
            ControlFactory.Dock_CTRL = value
        End Set
    End Property
    Public Function H_Def() As Integer
        Return ControlFactory.H_Def()
    End Function
    Public Function W_Box() As Integer
        Return ControlFactory.W_Box()
    End Function
    Public Function Rand() As Integer
        Return ControlFactory.Rand()
    End Function
    Public ReadOnly Property Font_Def As Font
        Get
            Return ControlFactory.Font_Def
        End Get
    End Property
    Public ReadOnly Property Font_L As Font
        Get
            Return ControlFactory.Font_L
        End Get
    End Property
    Public Function Create_Font(ByVal Size As Single, ByVal Family As String, ByVal Style As FontStyle, Optional ByVal Fallback As Font = Nothing) As Font
        Return ControlFactory.Create_Font(Size, Family, Style, Fallback)
    End Function
    Public Function Get_Font(ByVal Scale As Double, ByVal Bold As Boolean) As Font
        Return ControlFactory.Get_Font(Scale, Bold)
    End Function
    Public Sub Update_Font(ByVal C As Control, ByVal Scale As Double, ByVal Bold As Boolean)
        ControlFactory.Update_Font(C, Scale, Bold)
    End Sub
    Public Sub U(ByVal C As Control, ByVal X As Integer, ByVal Y As Integer, ByVal W As Integer, ByVal H As Integer, Optional ByVal V As TriState = TriState.UseDefault, Optional ByVal E As TriState = TriState.UseDefault, Optional ByVal BC As Color = Nothing, Optional ByVal FC As Color = Nothing, Optional ByVal Txt As String = "NONE")
        ControlFactory.U(C, X, Y, W, H, V, E, BC, FC, Txt)
    End Sub
    Public Sub U(ByVal C() As Control, ByVal X As Integer, ByVal Y As Integer, ByVal W As Integer, ByVal H As Integer, Optional ByVal V As TriState = TriState.UseDefault, Optional ByVal E As TriState = TriState.UseDefault, Optional ByVal BC As Color = Nothing, Optional ByVal FC As Color = Nothing, Optional ByVal Txt As String = "NONE")
        ControlFactory.U(C, X, Y, W, H, V, E, BC, FC, Txt)
    End Sub
    Public Sub Hide_Tagged(ByVal C As Control)
        ControlFactory.Hide_Tagged(C)
    End Sub
    Public Sub UPD(ByVal B() As PictureButton, ByVal State As [Enum])
        ControlFactory.UPD(B, State)
    End Sub
    Public Sub Grid_Layout(ByVal Container As Control, ByVal Options As String, Optional ByVal Ctrls() As Control = Nothing)
        ControlFactory.Grid_Layout(Container, Options, Ctrls)
    End Sub
    Public Sub Adjust_ClientSize(ByVal F As Form, ByVal Only_Visible As Boolean)
        ControlFactory.Adjust_ClientSize(F, Only_Visible)
    End Sub
    Public Sub Set_UD_Values(ByVal UDs() As NumericUpDownControl, ByVal Values() As Double)
        ControlFactory.Set_UD_Values(UDs, Values)
    End Sub
    Public Sub List_PPs(ByVal L As GridList)
        ControlFactory.List_PPs(L)
    End Sub
End Module
End Namespace
