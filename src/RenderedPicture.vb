' A picture box that renders an image from a stored path at exactly its current size. Becoming
' visible triggers Resize_Me, which updates the font, applies the size through ControlFactory.U
' and then re-renders, so the bitmap follows the new dimensions. Rendering is skipped while the
' box is hidden or the path is empty, and the enabled state is passed to the renderer.
Imports System.Drawing.Drawing2D
Imports System.Drawing.Imaging
Imports System.Windows

Namespace Calleza
Public Class RenderedPicture
    Inherits CustomPictureBox

    ''' <summary>
    ''' Nothing in this class assigns it after this line, since both Adjust methods are empty, so
    ''' the scaled sizes in Resize_Me come only from (-1, -1) and DefaultSize.
    ''' </summary>
    Private My_SZ As New Drawing.Size(-1, -1)

    Public Sub New()
        PicturePath = ""
    End Sub

    Public Sub UpdatePicture()
        If Me.Visible AndAlso PicturePath <> "" Then
            Picture = Renderhelper.Render_BMP(PicturePath, Me.Width, Me.Height, False, 0, Me.Enabled)
            Refresh()
        End If
    End Sub

    Public Function Suggest_Width()
        Return Me.DefaultSize.Width * ScaleFactor
    End Function

    Public Function Suggest_Height()
        Return Me.DefaultSize.Height * ScaleFactor
    End Function

    Public Sub Adjust_Width(W As Integer)
    End Sub

    Public Sub Adjust_Height(H As Integer)
    End Sub

    Private Sub _VC(o As Object, e As System.EventArgs) Handles Me.VisibleChanged
        If Me.Visible Then Resize_Me()

    End Sub

    Public Sub Resize_Me()
        ControlFactory.Update_Font(Me, 1, False)
        'Satzspiegel anpassen
        ControlFactory.U(Me, -1, -1,
             My_SZ.ScaledWidth(DefaultSize),
             My_SZ.ScaledHeight(DefaultSize),
             TriState.UseDefault, TriState.UseDefault, Nothing, Nothing, "NONE"
            )
        'Bild laden
        UpdatePicture()
    End Sub

    Public Property PicturePath As String
    <System.ComponentModel.Browsable(False), System.ComponentModel.DesignerSerializationVisibility(System.ComponentModel.DesignerSerializationVisibility.Hidden)>
    Public Property _Pic As String
        Get
            Return PicturePath
        End Get
        Set(value As String)
            PicturePath = value
        End Set
    End Property
End Class
End Namespace
