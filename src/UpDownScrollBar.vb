' A vertical scroll bar drawn from images: an up arrow at the top, a down arrow at the bottom, and
' a square box whose position shows Value between 0 and Max. Dragging moves Value in proportion to
' the pixel distance, a click without vertical movement steps it by one, and the wheel steps it by
' one. Hovering over the zones above or below the box only changes how the arrows are drawn.
' Changed fires from Send_Change, which skips repeats of the last reported value.
Imports System.ComponentModel
Imports System.Math

Namespace Calleza
Public Class UpDownScrollBar : Inherits CustomPictureBox
    Public Delegate Sub ChangedEventHandler(e As eInfo)

    Public Sub New()
        DoubleBuffered = True
    End Sub

    Property Max As Integer = 0

    <Browsable(False)>
    <DesignerSerializationVisibility(DesignerSerializationVisibility.Hidden)>
    Public Property Value As Integer
        Get
            Return Me._Value
        End Get
        Set(v As Integer)
            ' Setting Value clamps and repaints but raises nothing; the mouse handlers call
            ' Send_Change themselves.
            Me._Value = Clamp(v, 0, Max)
            Refresh()
        End Set
    End Property
    '== Gesamtabweichung====================================================
    ' Höhe - 2x h       (Größe ohne Slider)
    Private Function Range() As Integer
        ' This is the distance the box can travel. H is W/2, so the result equals Height - 2W;
        ' with Height 100 and W 16, Range is 68.
        Return Height - W() - 2 * H()
    End Function
    '== Slider position =============================================================
    ' 0..max * Größe ohne Slider + Element darüber + Abstand   (Von oben drücken)
    Private Function Slider_Pos() As Integer
        If Max = 0 Then Return H()
        ' With Range 68, Max 10 and Value 5, the top of the box sits at 8 + 6.8 × 5 = 42.
        Return H() + (Range() / Max) * _Value
    End Function
    '== Hover =======================================================================
    Private Sub _ME(o As Object,
                    e As EventArgs) Handles Me.MouseEnter
        Focus()
    End Sub
    '== Default ====================================================================
    Private Sub _ML(o As Object,
                    e As EventArgs) Handles Me.MouseLeave
        Set_UD(False, False)
    End Sub
    '== Down =====================================================================
    Private _Value As Integer = 0
    Dim V_Old As Integer = Integer.MinValue,
        V_Start As Integer = 0,
        Y_Start As Integer = 0
    Private Sub _MD(o As Object,
                    e As MouseEventArgs) Handles Me.MouseDown
        Y_Start = e.Y
        V_Start = _Value
    End Sub
    '== Move =====================================================================
    Private Sub _MM(o As Object,
                    e As MouseEventArgs) Handles Me.MouseMove
        If e.Button = Windows.Forms.MouseButtons.Left Then
            ' With Range 68 and Max 10, dragging 34 px down adds 5 to V_Start. Repaint and notify
            ' happen only when AssignIfDifferent reports a change in the clamped value.
            If AssignIfDifferent(_Value, Clamp(V_Start + (e.Y - Y_Start) / Range() * Max, 0, Max)) Then
                Refresh()
                Send_Change()
            End If
        ElseIf e.Button = Windows.Forms.MouseButtons.None Then
            ' With no button held, the up zone is everything above the box and the down zone is
            ' everything below its bottom edge.
            Set_UD(e.Y < Slider_Pos,
                   e.Y > Slider_Pos + W)
        End If
    End Sub
    '== Up =======================================================================
    Private Sub _MU(o As Object,
                    e As MouseEventArgs) Handles Me.MouseUp
        If e.Y = Y_Start Then
            ' A pointer above the top of the box steps -1, one exactly at the top steps 0, and any
            ' point lower steps +1, including points inside the box.
            Value = Value + (Math.Sign(e.Y - Slider_Pos))
            Send_Change()
        End If
    End Sub

    Public Sub HandleMouseWheel(o As Object,
                   e As MouseEventArgs) Handles Me.MouseWheel
        ' A positive Delta decreases Value and moves the box up.
        Value = Value - Math.Sign(e.Delta)
        Send_Change()
    End Sub
    '== Width =========================================================================
    Private Function W() As Integer
        Return W_Box()
    End Function

    Private Function H() As Integer
        ' The Double result is converted to Integer with VB rounding, so a W of 15 gives an H of
        ' 8.
        Return W() * 0.5
    End Function
    '== Paint ======================================================================= 
    Private Sub _P(o As Object,
                   e As PaintEventArgs) Handles Me.Paint
        ' With Max 0 nothing is drawn at all.
        If Me.Max = 0 Then Exit Sub
        e.Graphics.DrawImage(Render_BMP("SB_UD", W, H, UP, 180, Enabled), 0, 1)
        e.Graphics.DrawImage(Render_BMP("SB_UD", W, H, DN, 0, Enabled), 0, Height - H - 1)
        e.Graphics.DrawImage(Render_BMP("SB_Box", W, W, False, 0, Enabled), 0, Slider_Pos)
    End Sub

    Private UP As Boolean = False,
            DN As Boolean = False

    Private Sub Set_UD(U As Boolean,
                        D As Boolean)
        If UP <> U OrElse DN <> D Then
            UP = U : DN = D
            Refresh()
        End If
    End Sub
    '== Change ======================================================================
    Public Event Changed As ChangedEventHandler

    Private Sub Send_Change()
        If AssignIfDifferent(V_Old, Value) Then
            RaiseEvent Changed(New eInfo(Me, Value, 0, ""))
        End If
    End Sub
End Class
End Namespace
