' A spacer control that asks for no width and half the default height, and draws a light gray
' dotted line near its top. Width and height requests are stored in My_SZ, and Resize_Me reapplies
' the size when a stored value changes or when the control becomes visible.
Namespace Calleza
Partial Public Class SpacerControl
    Inherits CustomPictureBox

    Private My_SZ As New Size(-1, -1)

    Public Sub New()

        '  Dieser Aufruf ist für den Designer erforderlich.
        InitializeComponent()

        '  Fügen Sie Initialisierungen nach dem InitializeComponent()-Aufruf hinzu.
        DoubleBuffered = True
    End Sub

    Public Function Suggest_Width()
        Return 0
    End Function

    Public Function Suggest_Height()
        Return ControlFactory.H_Def() / 2
    End Function

    Public Sub Adjust_Width(W As Integer)
        ' Resizing runs only when AssignIfDifferent reports a change, so repeated requests with
        ' the same value do no layout work.
        If IntHelpers.AssignIfDifferent(My_SZ.Width, W) Then Resize_Me()
    End Sub

    Public Sub Adjust_Height(H As Integer)
        If IntHelpers.AssignIfDifferent(My_SZ.Height, H) Then Resize_Me()
    End Sub

    Private Sub _VC(o As Object, e As System.EventArgs) Handles Me.VisibleChanged
        If Me.Visible Then Resize_Me()
    End Sub

    Public Sub Resize_Me()
        ControlFactory.U(Me, -1, -1,
             My_SZ.ScaledWidth(DefaultSize),
             My_SZ.ScaledHeight(DefaultSize),
             TriState.UseDefault, TriState.UseDefault, Nothing, Nothing, "NONE"
            )
    End Sub

    Private Sub _V_SPACER_Paint(o As Object, e As System.Windows.Forms.PaintEventArgs) Handles Me.Paint
        e.Graphics.DrawLine(m_Paint.Dotted_Pen(Color.LightGray, 3, 255, 1), 0, 2, Me.Width, 2)
    End Sub
End Class
End Namespace
