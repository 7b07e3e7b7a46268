' A horizontal percentage slider painted as a rounded white track, a colored fill reaching a
' square gray knob, and the formatted value followed by "% ". Value is kept between Min and Max.
' Dragging moves it in proportion to the pixel distance, clicks without horizontal movement step
' it or jump it depending on the button, and the wheel steps it by one. Its size comes from widths
' and heights passed to Adjust_Width and Adjust_Height, and it is reapplied with the font on
' translation and when the slider is shown. Send_Change raises Changed and forwards to
' Global_Events only when Was_Diff finds the value differs from V_Old.
Imports System.ComponentModel
Imports System.Math

Namespace Calleza
Public Class _Slider :Inherits CustomPictureBox
        Public Delegate Sub ChangedEventHandler(e As eInfo)

        ''' <summary>
        ''' -1 marks a dimension that has not been passed in yet. Resize_Me hands My_SZ to
        ''' ScaledWidth and ScaledHeight together with DefaultSize.
        ''' </summary>
        Dim My_SZ As New Size(-1, -1)

        Public Function Suggest_Width() As Integer
            Return DefaultSize.Width
        End Function

        Public Function Suggest_Height()
            Return H_Def()
        End Function

        Public Sub Adjust_Width(W As Integer)
            ' Resizing happens only when AssignIfDifferent reports that the stored width changed.
            If AssignIfDifferent(My_SZ.Width, W) Then Resize_Me()
        End Sub

        Public Sub Adjust_Height(H As Integer)
            If AssignIfDifferent(My_SZ.Height, H) Then Resize_Me()
        End Sub

        Private Sub Resize_Me()
            Update_Font(Me, 1, False)
            U(Me, -1, -1, ScaledWidth(My_SZ, DefaultSize), ScaledHeight(My_SZ, DefaultSize), TriState.UseDefault, TriState.UseDefault, Nothing, Nothing, "NONE")
        End Sub

        Public Sub New()
            DoubleBuffered = True

            AddHandler Global_Events.Translate, AddressOf Translate
        End Sub
        Private Sub _DS(o As Object, e As EventArgs) Handles Me.Disposed
            ' Unhooks on Disposed, so a disposed slider stops receiving Translate.
            RemoveHandler Global_Events.Translate, AddressOf Translate
        End Sub

        Dim _Min As Double = 0.0,
            _Max As Double = 100.0,
            _Value As Double = 0.0,
            Txt As String = "",
            Format_Str As String = "0",
            Format_Padding As Integer = 0

        Public Property Min As Double
            Get
                Return _Min
            End Get
            Set(value As Double)
                _Min = value
            End Set
        End Property

        Public Property Max As Double
            Get
                Return _Max
            End Get
            Set(value As Double)
                _Max = value
            End Set
        End Property

        <Browsable(False)>
        <DesignerSerializationVisibility(DesignerSerializationVisibility.Hidden)>
        Public Property Value As Double
            Get
                Return _Value
            End Get
            Set(value As Double)
                ' The clamped value goes to Was_Diff together with _Value, and no other line in
                ' this setter writes _Value. A repaint happens only when Was_Diff returns True.
                If Double_Extensions.Was_Diff(_Value, Clamp(value, Min, Max)) Then Refresh()
            End Set
        End Property
        '== Gesamtabweichung====================================================
        ' Breite - 1x Breite Griff (Größe ohne Slider)
        Private Function Range() As Integer
            ' The knob is a Height × Height square, so it travels Width - Height; a 120 × 20
            ' slider has a Range of 100.
            Return Width - Height
            ' Breite - Breite Slider
        End Function
        '== Slider position =============================================================
        ' 0..max * Größe ohne Slider + Element        
        Private Function Box_Pos() As Integer
            ' With Range 100, Min 0, Max 100 and Value 25, the left edge of the knob is at 25.
            Return Range() / (Max - Min) * (_Value - Min)
        End Function
        '== Hover =======================================================================
        Private Sub _ME(o As Object,
                        e As EventArgs) Handles Me.MouseEnter
            Focus()
        End Sub
        '== Default ====================================================================
        Private Sub _ML(o As Object,
                        e As EventArgs) Handles Me.MouseLeave, Me.Resize
            Refresh()
        End Sub
        '== Down =====================================================================
        Dim X_Start As Integer = 0,
            V_Start As Double = 0.0,
            V_Old As Double = Double.MinValue
        Private Sub _MD(o As Object,
                        e As MouseEventArgs) Handles Me.MouseDown
            X_Start = e.X
            V_Start = Me._Value
        End Sub
        '== Move =====================================================================
        Private Sub _MM(o As Object,
                        e As MouseEventArgs) Handles Me.MouseMove
            If e.Button = Windows.Forms.MouseButtons.Left Then
                ' With Range 100 and Max - Min 100, a 10 px drag adds 10 to the start value.
                ' Send_Change runs on every move but reports only differences.
                Value = (V_Start + (e.X - X_Start) / Range() * (Max - Min))
                Send_Change()
            End If
        End Sub
        '== Up =======================================================================
        Private Sub _MU(o As Object,
                        e As MouseEventArgs) Handles Me.MouseUp
            If e.X = X_Start Then
                ' A left click left of the knob's edge steps -1, exactly at the edge steps 0, and
                ' anywhere else steps +1. A right click jumps to 100 and a middle click to 0, each
                ' clamped by the Value setter.
                If e.Button = Windows.Forms.MouseButtons.Left Then Value += Math.Sign(e.X - Box_Pos)
                If e.Button = Windows.Forms.MouseButtons.Right Then Value = 100
                If e.Button = Windows.Forms.MouseButtons.Middle Then Value = 0
                Send_Change()
            End If
        End Sub

        Public Sub HandleMouseWheel(o As Object,
                       e As MouseEventArgs) Handles Me.MouseWheel
            ' Resets Wheel_Dir on the CncDialog form before stepping.
            My.Forms.CncDialog.Wheel_Dir = New _Punkt.Point4D

            ' A positive Delta increases Value, the opposite direction to UpDownScrollBar.
            Value = Me.Value + Math.Sign(e.Delta)
            Send_Change()
        End Sub
        '== Paint ======================================================================= 
        Private Sub _P(o As Object,
                       e As PaintEventArgs) Handles Me.Paint
            Draw_Rounded_Box(e.Graphics, 0, 0, Width - 1, Height - 1, 6, Brushes.White, Pens.Black)
            ' The fill width of Box_Pos + Height - 1 reaches the right edge of the knob, so the
            ' knob drawn next sits on top of the colored part.
            Draw_Rounded_Box(e.Graphics, 0, 0, Box_Pos + Height - 1, Height - 1, 6, Brush_Callezablau, Pens.Black)
            Draw_Rounded_Box(e.Graphics, Box_Pos, 0, Height - 1, Height - 1, 6, Brushes.Gray, Pens.Black)
            ' The text uses Format_Str and is padded on the left to Format_Padding characters.
            e.Graphics.DrawString(Format(Value, Format_Str).PadLeft(Format_Padding) & "% " & Txt, Font, Brushes.Black, 5, 1 * ScaleFactor)
        End Sub

        Private Sub _VC(o As Object, e As EventArgs) Handles Me.VisibleChanged
            If Visible Then Resize_Me()
        End Sub

        Private Sub Translate()
            Resize_Me()
        End Sub

        '== Change ======================================================================
        Public Event Changed As ChangedEventHandler

        Private Sub Send_Change()
            If Double_Extensions.Was_Diff(V_Old, Value) Then
                RaiseEvent Changed(New eInfo(Me, Value, 0, ""))
                Global_Events.Send_Change(New eInfo(Me, Value, 0, ""))
            End If
        End Sub
    End Class
End Namespace
