' Two control bases, one on PictureBox and one on UserControl, follow the same pattern:
' mouse-down, left-button release, enter and leave are sent to Global_Events.Send_Forward when the
' control's _Props has FWD set, entering shows ToolTipText unless No_Tip is set, and leaving hides
' the tip. The _Props record is fetched from ControlFactory by LayoutName and cached in the Props
' field, and every handler reads FWD and No_Tip through Get_Props. Designer-facing properties
' carry numbered display names, and short-named aliases read and write the same backing values.
Namespace Calleza
''' <summary>
''' Paints its own Picture field rather than the inherited Image, so the two are independent;
''' assigning Picture does not trigger a paint, so a new bitmap shows only on the next repaint.
''' </summary>
Public Class CustomPictureBox : Inherits PictureBox
    Public Sub New()
    End Sub
    Public Picture As Bitmap = Nothing

    Private Sub _Paint(o As Object, e As PaintEventArgs) Handles Me.Paint
        ' Drawn at the top-left without scaling, so anything larger than the control is clipped.
        ' Under Mono a large picture without alpha (24 bit) leaves the double-buffered paint blank
        ' on X, so any other format is drawn through a 32 bit ARGB copy.
        If Picture Is Nothing Then Exit Sub
        ' A 32 bit ARGB picture is drawn as is, and Exit Sub keeps it from also going through the
        ' copy below.
        If Picture.PixelFormat = Imaging.PixelFormat.Format32bppArgb Then e.Graphics.DrawImageUnscaled(Picture, 0, 0) : Exit Sub
        ' The copy is made and disposed on every paint, so each repaint of a large non-ARGB
        ' picture pays for a full conversion.
        Using B As New Bitmap(Picture)
            e.Graphics.DrawImageUnscaled(B, 0, 0)
        End Using
    End Sub
    ''' <summary>
    ''' Private here, whereas cB_USER exposes the same logic as public ForwardEvent.
    ''' </summary>
    Private Sub FWD(E As UiEvent)
        If Me.Get_Props.FWD Then
            Global_Events.Send_Forward(Me, E)
        End If
    End Sub
    Private Sub E_MD(ByVal o As Object, ByVal e As MouseEventArgs) Handles Me.MouseDown
        FWD(UiEvent.M_Dn)
    End Sub
    Private Sub E_MU(ByVal o As Object, ByVal e As MouseEventArgs) Handles Me.MouseUp
        ' Only the left button's release is forwarded as M_L_Up.
        If e.Button = MouseButtons.Left Then FWD(UiEvent.M_L_Up)
    End Sub
    Private Sub E_ME(ByVal sender As System.Object, ByVal e As System.EventArgs) Handles Me.MouseEnter
        ' The tooltip is shown before M_Enter is forwarded, so listeners run with the tip already
        ' visible.
        If Not Me.Get_Props.No_Tip Then
            Tip_Wrapper.Show(ToolTipText, "")
        End If
        FWD(UiEvent.M_Enter)
    End Sub

    Private Sub E_ML(ByVal sender As System.Object, ByVal e As System.EventArgs) Handles Me.MouseLeave
        ' Hiding happens on every leave, whether or not a tip was shown on enter because of
        ' No_Tip.
        Tip_Wrapper.Tip_Hide(False)
        FWD(UiEvent.M_Leave)
    End Sub
    ''' <summary>
    ''' The numeric prefixes order these properties in the designer's grid, which sorts by display
    ''' name.
    ''' </summary>
    <ComponentModel.DisplayName("_01_CT")>
    Public Property ControlText As String = ""
    <ComponentModel.DisplayName("_02_ST")>
    Public Property ToolTipText As String = ""
    <ComponentModel.DisplayName("_03_SZ")>
    Public Shadows Property DefaultSize As New Size(1, 1)
    <ComponentModel.DisplayName("_04_LO")>
    Public Property LayoutName As String = ""
    <ComponentModel.DisplayName("_05_OPS")>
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
    ''' Filled lazily by Get_Props and then reused for every event.
    ''' </summary>
    Public Props As _Props
    Public Function Get_Props() As _Props
        ' With no LayoutName, Nothing is returned without asking ControlFactory, unlike
        ' cB_USER.Get_Props, which looks up even an empty name.
        If LayoutName = "" Then Return Nothing
        ' Once Loaded is set the cached record is returned, so a later change to LayoutName is not
        ' picked up; the name must be set before the first mouse event or tooltip.
        If Not Props.Loaded Then Props = ControlFactory.Get_Props(LayoutName)
        Return Props
    End Function


End Class

''' <summary>
''' Base for user controls, with the same forwarding as CustomPictureBox. Here the tooltip is shown
''' unless No_Tip is set.
''' </summary>
Public Class cB_USER : Inherits UserControl
    Public Sub New()
    End Sub
    Private Sub E_MD(ByVal o As Object, ByVal e As MouseEventArgs) Handles Me.MouseDown
        ForwardEvent(UiEvent.M_Dn)
    End Sub
    Private Sub E_MU(ByVal o As Object, ByVal e As MouseEventArgs) Handles Me.MouseUp
        If e.Button = MouseButtons.Left Then ForwardEvent(UiEvent.M_L_Up)
    End Sub
    Private Sub E_ME(ByVal sender As System.Object, ByVal e As System.EventArgs) Handles Me.MouseEnter
        If Not Me.Get_Props.No_Tip Then
            Tip_Wrapper.Show(ToolTipText, "")
        End If
        ForwardEvent(UiEvent.M_Enter)
    End Sub

    Private Sub E_ML(ByVal sender As System.Object, ByVal e As System.EventArgs) Handles Me.MouseLeave
        Tip_Wrapper.Tip_Hide(False)
        ForwardEvent(UiEvent.M_Leave)
    End Sub
    ''' <summary>
    ''' Public, so derived controls and other code can send their own UiEvent through the same FWD
    ''' check as the mouse handlers.
    ''' </summary>
    Public Sub ForwardEvent(E As UiEvent)
        If Me.Get_Props.FWD Then
            Global_Events.Send_Forward(Me, E)
        End If
    End Sub
    <ComponentModel.DisplayName("_01_CT")>
    Public Property ControlText As String = ""
    <ComponentModel.DisplayName("_02_ST")>
    Public Property ToolTipText As String = ""
    <ComponentModel.DisplayName("_03_SZ")>
    Public Shadows Property DefaultSize As New Size(1, 1)
    <ComponentModel.DisplayName("_04_LO")>
    Public Property LayoutName As String = ""
    <ComponentModel.DisplayName("_05_OPS")>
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
    ''' Filled lazily by Get_Props, which every handler goes through for FWD and No_Tip.
    ''' </summary>
    Public Props As _Props
    Public Function Get_Props() As _Props
        ' A lookup happens whenever Props is not yet Loaded, including for an empty LayoutName;
        ' after that the cached record is returned even if LayoutName changes.
        If Not Props.Loaded Then Props = ControlFactory.Get_Props(LayoutName)
        Return Props
    End Function


End Class
End Namespace
