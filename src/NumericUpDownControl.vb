Namespace Calleza
''' <summary>
''' Number field with unit: an inner text box plus painted up/down boxes at the right. Value is in
''' base units (mm, mm/s, ...), shown through FormatValue and read back through ParseValue.
''' Double.MinValue means undefined (shown as "Auto" when Auto is set). Up/down boxes, arrow keys
''' and the mouse wheel step by the unit's step list (Steps) or by Inc; typed text is taken on
''' Enter or when the box loses the focus. Changed carries Value, Value_Old and, for typed input,
''' the typed Text ("" when stepped).
''' </summary>
Public Class NumericUpDownControl : Inherits cB_USER
    Private My_SZ As Size = New Size(-1, -1)
    ' Multi-line only for its height: Mono keeps a single-line box as high as its font and cuts the
    ' descenders. TB_KD takes Enter, so no second line comes.
    Private WithEvents TB As New TextBox With {.BorderStyle = BorderStyle.None, .TextAlign = HorizontalAlignment.Right, .Multiline = True, .WordWrap = False}
    Public Sub New()
        DoubleBuffered = True
        ForeColor = Color.Black
        BackColor = Color.White
        Controls.Add(TB)
        AddHandler Global_Events.Translate, AddressOf Show_Value
        AddHandler Global_Events.Unit_Change, AddressOf Show_Value
    End Sub
    Private Sub _DS(o As Object, e As EventArgs) Handles Me.Disposed
        RemoveHandler Global_Events.Translate, AddressOf Show_Value
        RemoveHandler Global_Events.Unit_Change, AddressOf Show_Value
    End Sub

    Private _Unit As Unit2 = Unit2.None
    <System.ComponentModel.DisplayName("_10_Unit")>
    Public Property Unit As Unit2
        Get
            Return _Unit
        End Get
        Set(value As Unit2)
            _Unit = value
            Show_Value()
        End Set
    End Property
    <System.ComponentModel.DisplayName("_11_Min")> Public Property Min As Double = 0
    <System.ComponentModel.DisplayName("_12_Max")> Public Property Max As Double = 100
    Private _Def As Double = 0
    ''' <summary>
    ''' Start value until Value is set; stepping from an undefined value starts here too.
    ''' </summary>
    <System.ComponentModel.DisplayName("_13_Def")>
    Public Property Def As Double
        Get
            Return _Def
        End Get
        Set(value As Double)
            _Def = value
            If Not Value_Set Then _Value = value : Show_Value()
        End Set
    End Property
    ''' <summary>
    ''' Step width in base units; -1 takes the unit's Inc.
    ''' </summary>
    <System.ComponentModel.DisplayName("_14_Inc")> Public Property Inc As Double = -1
    ''' <summary>
    ''' Decimal places; -1 takes the unit's format.
    ''' </summary>
    <System.ComponentModel.DisplayName("_15_Stellen")> Public Property Stellen As Integer = -1
    ''' <summary>
    ''' Step along the unit's step list (EH.Steps) where it has one.
    ''' </summary>
    <System.ComponentModel.DisplayName("_16_Steps")> Public Property Steps As Boolean = True
    ''' <summary>
    ''' The value may be undefined (Double.MinValue), shown as "Auto"; stepping down from Min
    ''' reaches it.
    ''' </summary>
    <System.ComponentModel.DisplayName("_17_Auto")> Public Property Auto As Boolean = False
    Private _Custom_Format As String = ""
    ''' <summary>
    ''' Format string for Unit2.Custom.
    ''' </summary>
    <System.ComponentModel.DisplayName("_18_Custom_Format")>
    Public Property Custom_Format As String
        Get
            Return _Custom_Format
        End Get
        Set(value As String)
            _Custom_Format = value
            Show_Value()
        End Set
    End Property

    Private _Value As Double = 0
    Private Value_Set As Boolean = False
    ''' <summary>
    ''' Clamped to Min..Max except Double.MinValue (undefined). Setting it raises no Changed.
    ''' </summary>
    <System.ComponentModel.Browsable(False), System.ComponentModel.DesignerSerializationVisibility(System.ComponentModel.DesignerSerializationVisibility.Hidden)>
    Public Property Value As Double
        Get
            Return _Value
        End Get
        Set(value As Double)
            Value_Set = True
            _Value = Clamp_V(value)
            Show_Value()
        End Set
    End Property
    Private Function Clamp_V(V As Double) As Double
        If V = Double.MinValue Then Return V
        Return Math.Max(Min, Math.Min(Max, V))
    End Function

    ''' <summary>
    ''' Targets of the first up/down step while a text override is shown, e.g. the largest and
    ''' smallest value of a multi-selection. The defaults mean "none".
    ''' </summary>
    <System.ComponentModel.Browsable(False), System.ComponentModel.DesignerSerializationVisibility(System.ComponentModel.DesignerSerializationVisibility.Hidden)>
    Public Property Next_UP_Value As Double = Double.MinValue
    <System.ComponentModel.Browsable(False), System.ComponentModel.DesignerSerializationVisibility(System.ComponentModel.DesignerSerializationVisibility.Hidden)>
    Public Property Next_DN_Value As Double = Double.MaxValue

    Private Override_S As String = ""
    Private _Text_Override As Boolean = False
    ''' <summary>
    ''' True while the text of Override_Text is shown instead of the value.
    ''' </summary>
    <System.ComponentModel.Browsable(False), System.ComponentModel.DesignerSerializationVisibility(System.ComponentModel.DesignerSerializationVisibility.Hidden)>
    Public Property Text_Override As Boolean
        Get
            Return _Text_Override
        End Get
        Set(value As Boolean)
            _Text_Override = value
            Show_Value()
        End Set
    End Property
    ''' <summary>
    ''' Shows S instead of the value until the user steps or types, or Text_Override is cleared.
    ''' </summary>
    Public Sub Override_Text(S As String)
        Override_S = S
        _Text_Override = True
        Show_Value()
    End Sub

    ' The text last put into the box; typed input differs from it.
    Private Shown_Text As String = ""
    Private Sub Show_Value()
        If _Text_Override Then
            Shown_Text = Override_S
        Else
            Shown_Text = FormatValue(_Value, Unit, If(Auto, Alt(Ü("Auto"), "Auto"), ""), True, Stellen, False, False, Custom_Format)
        End If
        TB.Text = Shown_Text
    End Sub

    ''' <summary>
    ''' Focus and select the text for typing.
    ''' </summary>
    Public Sub Highlight()
        TB.Focus()
        TB.SelectAll()
    End Sub

    '== Input =======================================================================
    ''' <summary>
    ''' A value from the user: clears the override and raises Changed.
    ''' </summary>
    Private Sub User_Value(V As Double, T As String)
        Dim Old As Double = _Value
        Dim Was_Override As Boolean = _Text_Override
        _Text_Override = False
        Value_Set = True
        _Value = Clamp_V(V)
        Show_Value()
        If _Value <> Old OrElse T <> "" OrElse Was_Override Then Send_Change(Old, T)
    End Sub
    ''' <summary>
    ''' Takes typed text. Text that is no number gives an undefined value when Auto is set and is
    ''' discarded otherwise.
    ''' </summary>
    Private Sub Commit()
        If TB.Text = Shown_Text Then Exit Sub
        Dim T As String = TB.Text
        Dim V As Double = ParseValue(T, Unit, Double.MinValue)
        If V = Double.MinValue AndAlso Not Auto Then Show_Value() : Exit Sub
        User_Value(V, T)
    End Sub
    Private Sub Step_Value(Dir As Integer)
        If Not Enabled Then Exit Sub
        Dim V As Double
        If _Text_Override AndAlso Dir > 0 AndAlso Next_UP_Value <> Double.MinValue Then
            V = Next_UP_Value
        ElseIf _Text_Override AndAlso Dir < 0 AndAlso Next_DN_Value <> Double.MaxValue Then
            V = Next_DN_Value
        ElseIf _Value = Double.MinValue Then
            V = Def
        ElseIf Auto AndAlso Dir < 0 AndAlso _Value <= Min Then
            V = Double.MinValue
        Else
            V = Next_Step(_Value, Dir)
        End If
        User_Value(V, "")
    End Sub
    ''' <summary>
    ''' Next entry of the unit's step list while V lies within it, else V plus or minus Inc. Both
    ''' are in base units.
    ''' </summary>
    Private Function Next_Step(V As Double, Dir As Integer) As Double
        Dim L As List(Of Double) = Nothing
        If Steps Then L = EH.Steps(Unit)
        If L IsNot Nothing AndAlso L.Count > 1 Then
            Dim E As Double = 0.0000001
            If Dir > 0 AndAlso V >= L(0) - E Then
                For Each S As Double In L
                    If S > V + E Then Return S
                Next
            End If
            If Dir < 0 AndAlso V <= L(L.Count - 1) + E Then
                For I As Integer = L.Count - 1 To 0 Step -1
                    If L(I) < V - E Then Return L(I)
                Next
            End If
        End If
        Dim D As Double = Inc
        If D <= 0 Then D = EH.Inc(Unit)
        If D <= 0 Then D = 1
        Return Math.Round(V + Dir * D, 10)
    End Function
    ''' <summary>
    ''' With Options "Touchable" a click into the text asks for the value in the large input
    ''' dialog instead of typing.
    ''' </summary>
    Private Function Touchable() As Boolean
        Return Options.IndexOf("Touchable", StringComparison.OrdinalIgnoreCase) >= 0
    End Function
    Private Sub Touch()
        Dim V As Double = MessageDialog.Wert(ToolTipText, _Value, Unit, Min, Max)
        If DLG_Info.Yes Then User_Value(V, "")
    End Sub

    '== Layout ======================================================================
    Private Function Box_W() As Integer
        Return ControlFactory.W_Box()
    End Function
    Public Function Suggest_Width() As Integer
        Update_Font(Me, Get_Props.Scale, Get_Props.Bold)
        Return Math.Max(CInt(DefaultSize.Width * ScaleFactor), Str_W(TB.Text, Font) + Box_W() + 4)
    End Function
    Public Function Suggest_Height() As Integer
        Return CInt(ControlFactory.H_Def() * ControlFactory.Layout_Scale(Get_Props.Scale))
    End Function
    Public Sub Adjust_Width(W As Integer)
        If Not Get_Props.Fixed_W AndAlso IntHelpers.AssignIfDifferent(My_SZ.Width, W) Then Resize_Me()
    End Sub
    Public Sub Adjust_Height(H As Integer)
        If Not Get_Props.Fixed_H AndAlso IntHelpers.AssignIfDifferent(My_SZ.Height, H) Then Resize_Me()
    End Sub
    Public Sub Resize_Me()
        Update_Font(Me, Get_Props.Scale, Get_Props.Bold)
        ' The text box takes the layout's TB_Color, the area around it keeps BackColor.
        If Not Get_Props.TB_Color.IsEmpty Then TB.BackColor = Get_Props.TB_Color
        U(Me, -1, -1, ScaledWidth(My_SZ, DefaultSize), OrIfNegative(My_SZ.Height, Suggest_Height()), TriState.UseDefault, TriState.UseDefault, Nothing, Nothing, "NONE")
        Place_TB()
    End Sub
    ''' <summary>
    ''' Inside the border, left of the up/down boxes. Reads no layout props, since it also runs
    ''' while the designer is still setting LayoutName.
    ''' </summary>
    Private Sub Place_TB()
        TB.SetBounds(2, 1, Math.Max(1, Width - Box_W() - 5), Math.Max(1, Height - 2))
        Refresh()
    End Sub
    Private Sub _SC() Handles Me.SizeChanged, Me.FontChanged
        Place_TB()
    End Sub
    Private Sub _VC(o As Object, e As EventArgs) Handles Me.VisibleChanged
        If Visible Then Resize_Me() : Show_Value()
    End Sub

    '== Paint =======================================================================
    Private UP As Boolean = False, DN As Boolean = False
    Private Sub _P(o As Object, e As PaintEventArgs) Handles Me.Paint
        Dim G As Graphics = e.Graphics
        Dim W As Integer = Box_W(), H As Integer = Height \ 2
        Using B As New SolidBrush(TB.BackColor)
            G.FillRectangle(B, 0, 0, Width - W - 1, Height - 1)
        End Using
        G.DrawRectangle(Pens.Black, 0, 0, Width - W - 1, Height - 1)
        If W < 1 OrElse H < 1 Then Exit Sub
        G.DrawImage(Render_BMP("SB_UD", W, H, UP, 180, Enabled), Width - W, 0)
        G.DrawImage(Render_BMP("SB_UD", W, H, DN, 0, Enabled), Width - W, Height - H)
    End Sub
    Private Sub Set_UD(U As Boolean, D As Boolean)
        If UP <> U OrElse DN <> D Then
            UP = U : DN = D
            Refresh()
        End If
    End Sub
    Private Sub _EC() Handles Me.EnabledChanged
        Refresh()
    End Sub

    '== Mouse and keys ==============================================================
    Private Sub _MM(o As Object, e As MouseEventArgs) Handles Me.MouseMove
        Dim In_Box As Boolean = e.X >= Width - Box_W()
        Set_UD(In_Box AndAlso e.Y < Height \ 2, In_Box AndAlso e.Y >= Height \ 2)
    End Sub
    Private Sub _ML() Handles Me.MouseLeave
        Set_UD(False, False)
    End Sub
    Private Sub _MD(o As Object, e As MouseEventArgs) Handles Me.MouseDown
        If e.Button <> MouseButtons.Left OrElse e.X < Width - Box_W() Then Exit Sub
        Step_Value(If(e.Y < Height \ 2, 1, -1))
    End Sub
    Private Sub _MW(o As Object, e As MouseEventArgs) Handles Me.MouseWheel, TB.MouseWheel
        If e.Delta <> 0 Then Step_Value(Math.Sign(e.Delta))
    End Sub
    Private Sub TB_MD(o As Object, e As MouseEventArgs) Handles TB.MouseDown
        ForwardEvent(UiEvent.M_Dn)
        If e.Button = MouseButtons.Left AndAlso Touchable() Then Touch()
    End Sub
    Private Sub TB_ME() Handles TB.MouseEnter
        Tip_Wrapper.Show(ToolTipText, "")
    End Sub
    Private Sub TB_ML() Handles TB.MouseLeave
        Tip_Wrapper.Tip_Hide(False)
    End Sub
    Private Sub TB_LF() Handles TB.LostFocus
        Commit()
    End Sub
    Private Sub TB_KD(o As Object, e As KeyEventArgs) Handles TB.KeyDown
        If e.KeyCode = Keys.Enter Then
            e.SuppressKeyPress = True
            Commit()
            ForwardEvent(UiEvent.Key_Enter)
        End If
        If e.KeyCode = Keys.Escape Then
            e.SuppressKeyPress = True
            Show_Value()
            ForwardEvent(UiEvent.Key_ESC)
        End If
    End Sub
    Protected Overrides Function ProcessCmdKey(ByRef M As Message, K As Keys) As Boolean
        If K = Keys.Up Then Step_Value(1) : Return True
        If K = Keys.Down Then Step_Value(-1) : Return True
        If (K And Keys.KeyCode) = Keys.Tab Then Commit()
        If Tab_Key_Handling(Me, K) Then Return True
        Return MyBase.ProcessCmdKey(M, K)
    End Function

    Public Event Changed(e As eInfo)
    Private Sub Send_Change(Old As Double, T As String)
        Dim E As New eInfo(Me, _Value, Old, T)
        RaiseEvent Changed(E)
        Global_Events.Send_Change(E)
    End Sub
End Class
End Namespace
