Namespace Calleza
''' <summary>
''' Text box of the dialogs and lists. Text typed by the user raises Changed with the text;
''' Linecount gives the height in rows. Mouse-down, Enter and Escape are forwarded when its layout
''' says FWD.
''' </summary>
Public Class CellEditor : Inherits TextBox
    Private My_SZ As Size = New Size(-1, -1)
    Public Sub New()
        AddHandler Global_Events.Translate, AddressOf Translate
    End Sub
    Private Sub _DS(o As Object, e As EventArgs) Handles Me.Disposed
        RemoveHandler Global_Events.Translate, AddressOf Translate
    End Sub

    ''' <summary>
    ''' Number of text rows; Suggest_Height is this many rows high.
    ''' </summary>
    <System.ComponentModel.DisplayName("_10_Linecount")> Public Property Linecount As Integer = 1

    <System.ComponentModel.DisplayName("_01_CT")>
    Public Property ControlText As String = ""
    <System.ComponentModel.DisplayName("_02_ST")>
    Public Property ToolTipText As String = ""
    <System.ComponentModel.DisplayName("_03_SZ")>
    Public Shadows Property DefaultSize As New Size(1, 1)
    <System.ComponentModel.DisplayName("_04_LO")>
    Public Property LayoutName As String = ""
    <System.ComponentModel.DisplayName("_05_OPS")>
    Public Property Options As String = ""
    ' Old designer names of the properties above; kept out of the designer's serialization.
    <System.ComponentModel.Browsable(False), System.ComponentModel.DesignerSerializationVisibility(System.ComponentModel.DesignerSerializationVisibility.Hidden)>
    Public Property CT As String
        Get
            Return ControlText
        End Get
        Set(value As String)
            ControlText = value
        End Set
    End Property
    <System.ComponentModel.Browsable(False), System.ComponentModel.DesignerSerializationVisibility(System.ComponentModel.DesignerSerializationVisibility.Hidden)>
    Public Property ST As String
        Get
            Return ToolTipText
        End Get
        Set(value As String)
            ToolTipText = value
        End Set
    End Property
    <System.ComponentModel.Browsable(False), System.ComponentModel.DesignerSerializationVisibility(System.ComponentModel.DesignerSerializationVisibility.Hidden)>
    Public Property SZ As Size
        Get
            Return DefaultSize
        End Get
        Set(value As Size)
            DefaultSize = value
        End Set
    End Property
    <System.ComponentModel.Browsable(False), System.ComponentModel.DesignerSerializationVisibility(System.ComponentModel.DesignerSerializationVisibility.Hidden)>
    Public Property LYO As String
        Get
            Return LayoutName
        End Get
        Set(value As String)
            LayoutName = value
        End Set
    End Property
    <System.ComponentModel.Browsable(False), System.ComponentModel.DesignerSerializationVisibility(System.ComponentModel.DesignerSerializationVisibility.Hidden)>
    Public Property OPS As String
        Get
            Return Options
        End Get
        Set(value As String)
            Options = value
        End Set
    End Property
    Public Props As _Props
    Public Function Get_Props() As _Props
        If Not Props.Loaded Then Props = ControlFactory.Get_Props(LayoutName)
        Return Props
    End Function

    ''' <summary>
    ''' Sets the text unless S is Nothing, shows the editor and selects all of it for typing.
    ''' </summary>
    Public Sub Highlight(S As String)
        If S IsNot Nothing Then Text = S
        Visible = True
        Focus()
        SelectAll()
    End Sub

    ''' <summary>
    ''' Widest text row, at least the scaled DefaultSize width. With a Parent the width is kept
    ''' within the working area of the parent's screen.
    ''' </summary>
    Public Function Suggest_Width(Optional Parent As Control = Nothing) As Integer
        Dim W As Integer = CInt(DefaultSize.Width * ScaleFactor)
        Dim Rahmen As Integer = Width - ClientSize.Width + 8
        For Each L As String In Lines
            W = Math.Max(W, Str_W(L, Font) + Rahmen)
        Next
        If Parent IsNot Nothing Then W = Math.Min(W, System.Windows.Forms.Screen.FromControl(Parent).WorkingArea.Width - 4 * ControlFactory.Rand())
        Return W
    End Function
    ''' <summary>
    ''' Single-line boxes take the height the font needs; multi-line boxes Linecount rows.
    ''' </summary>
    Public Function Suggest_Height() As Integer
        If Not Multiline Then Return PreferredHeight
        Return Math.Max(1, Linecount) * Font.Height + PreferredHeight - Font.Height
    End Function
    Public Sub Adjust_Width(W As Integer)
        If Not Get_Props.Fixed_W AndAlso IntHelpers.AssignIfDifferent(My_SZ.Width, W) Then Resize_Me()
    End Sub
    Public Sub Adjust_Height(H As Integer)
        If Not Get_Props.Fixed_H AndAlso IntHelpers.AssignIfDifferent(My_SZ.Height, H) Then Resize_Me()
    End Sub
    Public Sub Resize_Me()
        Update_Font(Me, Get_Props.Scale, Get_Props.Bold)
        U(Me, -1, -1, ScaledWidth(My_SZ, DefaultSize), OrIfNegative(My_SZ.Height, Suggest_Height()), TriState.UseDefault, TriState.UseDefault, Nothing, Nothing, "NONE")
    End Sub
    Private Sub Translate()
        Update_Font(Me, Get_Props.Scale, Get_Props.Bold)
    End Sub
    ''' <summary>
    ''' Becoming visible picks up the font and, for multi-line boxes, the Linecount height.
    ''' </summary>
    Private Sub _VC(o As Object, e As EventArgs) Handles Me.VisibleChanged
        If Not Visible Then Exit Sub
        Translate()
        If Multiline Then Height = Suggest_Height()
    End Sub

    Protected Overrides Function ProcessCmdKey(ByRef M As Message, K As Keys) As Boolean
        If Not Multiline AndAlso Tab_Key_Handling(Me, K) Then Return True
        Return MyBase.ProcessCmdKey(M, K)
    End Function
    ' Set from key-down to key-up (or loss of focus), so only text changes made by keys raise
    ' Changed.
    Private Typing As Boolean = False
    Private Sub _KD(o As Object, e As KeyEventArgs) Handles Me.KeyDown
        Typing = True
        ' Enter in a multi-line box is a line break and is not forwarded.
        If e.KeyCode = Keys.Enter AndAlso Not Multiline Then
            e.SuppressKeyPress = True
            FWD(UiEvent.Key_Enter)
        End If
        If e.KeyCode = Keys.Escape Then
            e.SuppressKeyPress = True
            FWD(UiEvent.Key_ESC)
        End If
    End Sub

    Private Sub _KU() Handles Me.KeyUp, Me.LostFocus
        Typing = False
    End Sub

    Event Changed(e As eInfo)
    ''' <summary>
    ''' Only text changes made by typing (or pasting by key) count, so text set by code raises
    ''' nothing.
    ''' </summary>
    Private Sub _TC(o As Object, e As EventArgs) Handles Me.TextChanged
        If Not Typing Then Exit Sub
        Dim E2 As New eInfo(Me, 0, 0, Text)
        RaiseEvent Changed(E2)
        Global_Events.Send_Change(E2)
    End Sub

    Private Sub FWD(E As UiEvent)
        If Me.Get_Props.FWD Then
            Global_Events.Send_Forward(Me, E)
        End If
    End Sub
    Private Sub E_MD(ByVal o As Object, ByVal e As MouseEventArgs) Handles Me.MouseDown
        FWD(UiEvent.M_Dn)
    End Sub
    Private Sub E_MU(ByVal o As Object, ByVal e As MouseEventArgs) Handles Me.MouseUp
        If e.Button = MouseButtons.Left Then FWD(UiEvent.M_L_Up)
    End Sub
    Private Sub E_ME(ByVal sender As System.Object, ByVal e As System.EventArgs) Handles Me.MouseEnter
        If Not Me.Get_Props.No_Tip Then
            Tip_Wrapper.Show(ToolTipText, "")
        End If
        FWD(UiEvent.M_Enter)
    End Sub
    Private Sub E_ML(ByVal sender As System.Object, ByVal e As System.EventArgs) Handles Me.MouseLeave
        Tip_Wrapper.Tip_Hide(False)
        FWD(UiEvent.M_Leave)
    End Sub
End Class
End Namespace
