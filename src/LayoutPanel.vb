' A panel that carries a layout name, marks its bounds only in the designer, and fetches its
' properties by that name on demand. Its size suggestions echo the current size, and its adjust
' and resize calls do nothing.
Namespace Calleza
Public Class LayoutPanel
    Inherits Panel

    Public Sub New()
        LayoutName = ""
    End Sub


    Private Sub _P(o As Object, e As System.Windows.Forms.PaintEventArgs) Handles Me.Paint
        If Me.DesignMode Then e.Graphics.FillRectangle(Brushes.LemonChiffon, 0, 0, Me.Width, Me.Height) : e.Graphics.DrawRectangle(Pens.Black, 0, 0, Me.Width, Me.Height)
    End Sub

    Public Function Suggest_Width() As Integer
        Return Me.Width
    End Function

    Public Function Suggest_Height()
        Return Me.Height
    End Function

    Public Sub Adjust_Width(W As Integer)

    End Sub

    Public Sub Adjust_Height(H As Integer)

    End Sub

    Public Sub Resize_Me()

    End Sub

    <ComponentModel.DisplayName("_04_LO")>
    Public Property LayoutName As String
    <System.ComponentModel.Browsable(False), System.ComponentModel.DesignerSerializationVisibility(System.ComponentModel.DesignerSerializationVisibility.Hidden)>
    Public Property LYO As String
        Get
            Return LayoutName
        End Get
        Set(value As String)
            LayoutName = value
        End Set
    End Property

    Public Props As _Props
    Public Function Get_Props() As _Props
        ' Props is fetched only while its Loaded flag is unset, so later calls return the cached
        ' value, and changing LayoutName afterwards does not fetch again.
        If Not Props.Loaded Then Props = ControlFactory.Get_Props(LayoutName)
        Return Props
    End Function
End Class
End Namespace
