Namespace Calleza
''' <summary>
''' Label for another control. ToolTipText holds the key of the labelled control: its translation
''' replaces the designer Text when one exists, otherwise the designer Text stays. Shows the
''' tooltip of that key on hover and forwards mouse events when its layout says FWD.
''' </summary>
Public Class LabelControl : Inherits Label
    ''' <summary>
    ''' Starts at -1 by -1, meaning no size has been requested yet. Adjust_Width and Adjust_Height
    ''' store requested sizes here. In Resize_Me, a height still negative falls back to
    ''' Suggest_Height.
    ''' </summary>
    Private My_SZ As Size = New Size(-1, -1)
    ' The designer Text, kept as the fallback when the key has no translation.
    Private Text_Def As String = Nothing
    Public Sub New()
        ' Subscribing to the global Translate event makes every language change run Set_TXT again
        ' on this label.
        AddHandler Global_Events.Translate, AddressOf Translate
    End Sub
    Private Sub _DS(o As Object, e As EventArgs) Handles Me.Disposed
        ' Unsubscribing on dispose is needed because the global event would otherwise keep a
        ' reference to the disposed label and keep calling Translate on it.
        RemoveHandler Global_Events.Translate, AddressOf Translate
    End Sub

    ''' <summary>
    ''' The numeric prefixes of these display names sort the properties in this order in the
    ''' designer's property grid.
    ''' </summary>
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
    ''' <summary>
    ''' Cached layout properties, filled lazily by Get_Props.
    ''' </summary>
    Public Props As _Props
    Public Function Get_Props() As _Props
        ' The layout is looked up once, on the first call while Loaded is false. After that the
        ' cached copy is returned, so it reflects LayoutName as it was at that first call.
        If Not Props.Loaded Then Props = ControlFactory.Get_Props(LayoutName)
        Return Props
    End Function

    Public Function Suggest_Width() As Integer
        ' Text and font are brought up to date first, so the measured width is that of the
        ' translated text in the scaled, possibly bold font. Measured text width plus horizontal
        ' padding plus 2 gives the result.
        Set_TXT()
        Update_Font(Me, Get_Props.Scale, Get_Props.Bold)
        Return Str_W(Text, Font) + Padding.Horizontal + 2
    End Function
    Public Function Suggest_Height() As Integer
        ' Height does not depend on the text: it is the factory's default height times the layout
        ' scale.
        Return CInt(ControlFactory.H_Def() * ControlFactory.Layout_Scale(Get_Props.Scale))
    End Function
    Public Sub Adjust_Width(W As Integer)
        ' Nothing happens when the layout fixes the width. A resize runs only when
        ' AssignIfDifferent reports that the stored width changed.
        If Not Get_Props.Fixed_W AndAlso IntHelpers.AssignIfDifferent(My_SZ.Width, W) Then Resize_Me()
    End Sub
    Public Sub Adjust_Height(H As Integer)
        If Not Get_Props.Fixed_H AndAlso IntHelpers.AssignIfDifferent(My_SZ.Height, H) Then Resize_Me()
    End Sub
    Public Sub Resize_Me()
        Set_TXT()
        Update_Font(Me, Get_Props.Scale, Get_Props.Bold)
        ' The height passed is the requested one, or the suggested height while none was
        ' requested.
        U(Me, -1, -1, ScaledWidth(My_SZ, DefaultSize), OrIfNegative(My_SZ.Height, Suggest_Height()), TriState.UseDefault, TriState.UseDefault, Nothing, Nothing, "NONE")
    End Sub

    ''' <summary>
    ''' Shows the translation of ToolTipText. A designer Text ending in ":" keeps its colon.
    ''' </summary>
    Sub Set_TXT()
        ' Text_Def is captured only on the first call, so the designer text stays the fallback
        ' after translations have overwritten Text.
        If Text_Def Is Nothing Then Text_Def = Text
        ' In design mode or without a key, the designer text is left untouched.
        If DesignMode OrElse ToolTipText = "" Then Exit Sub
        Dim S As String = Ü(ToolTipText)
        ' An empty translation means the key has no entry, so the designer text is restored.
        If S = "" Then
            Text = Text_Def
        ElseIf Text_Def.EndsWith(":") AndAlso Not S.EndsWith(":") Then
            Text = S & ":"
        Else
            Text = S
        End If
    End Sub
    Private Sub Translate()
        Set_TXT()
    End Sub
    Private Sub _VC(o As Object, e As EventArgs) Handles Me.VisibleChanged
        ' Translation is reapplied whenever the label becomes visible, which covers language
        ' changes made while it was hidden.
        If Visible Then Set_TXT()
    End Sub

    Private Sub FWD(E As UiEvent)
        ' Events are forwarded only when the layout enables FWD.
        If Me.Get_Props.FWD Then
            Global_Events.Send_Forward(Me, E)
        End If
    End Sub
    Private Sub E_MD(ByVal o As Object, ByVal e As MouseEventArgs) Handles Me.MouseDown
        FWD(UiEvent.M_Dn)
    End Sub
    Private Sub E_MU(ByVal o As Object, ByVal e As MouseEventArgs) Handles Me.MouseUp
        ' Mouse down is forwarded for any button, but mouse up only for the left button.
        If e.Button = MouseButtons.Left Then FWD(UiEvent.M_L_Up)
    End Sub
    Private Sub E_ME(ByVal sender As System.Object, ByVal e As System.EventArgs) Handles Me.MouseEnter
        If Not Me.Get_Props.No_Tip Then
            ' The tooltip is looked up by ToolTipText, the same key that supplies the label's
            ' text.
            Tip_Wrapper.Show(ToolTipText, "")
        End If
        FWD(UiEvent.M_Enter)
    End Sub
    Private Sub E_ML(ByVal sender As System.Object, ByVal e As System.EventArgs) Handles Me.MouseLeave
        ' The tooltip is hidden on leave even when No_Tip suppressed showing it.
        Tip_Wrapper.Tip_Hide(False)
        FWD(UiEvent.M_Leave)
    End Sub
End Class
End Namespace
