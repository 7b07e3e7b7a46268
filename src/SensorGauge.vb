' A horizontal bar gauge that shows one sensor's reading against its display range and its
' acceptable (OK) range, and sets ESC with a lock message when a valid reading leaves that range
' during a running program. Update_Value feeds readings in; it applies a step derived from the
' sensor's format string, records valid history extremes, checks the limits and requests repaints.
' The Paint handler draws the coloured bands, history markers and a label that blinks while the
' value is out of range. IDX selects the sensor entry in CNC.SNS that every lookup reads.
Namespace Calleza
Public Class SensorGauge
    Inherits CustomPictureBox
    ''' <summary>
    ''' Set only by the parameterised constructor; until then lookups use entry 0.
    ''' </summary>
    Private IDX As Int32 = 0
    Private Value As Double = 10
    Private V_Raw As Double = 0
    ''' <summary>
    ''' Manual ignore flag, toggled by clicks in Man mode; it suppresses the limit stop and greys
    ''' the gauge.
    ''' </summary>
    Private Ignored As Boolean = False
    Private Refresh_Pending As Boolean = False
    Private Refresh_Last As Date = Now

    Private RL As Brush = New SolidBrush(Color.Gray.Color_Lighten(0.2))
    Private BL As Brush = Brush_Callezablau_Hell
    Private MP As Pen = New Pen(Color.FromArgb(100, 50, 50, 50), 3)
    Private BP As Pen = New Pen(Color.Black, 2)
    ''' <summary>
    ''' The extremes start reversed so they lie outside any display range, which keeps the paint
    ''' markers hidden until a valid reading is recorded.
    ''' </summary>
    Private History_Min As Double = Double.MaxValue
    Private History_Max As Double = Double.MinValue

    ''' <summary>
    ''' Only applies in Auto mode; a raw reading past the threshold for the sensor's kind counts as
    ''' ignorable, and any other kind falls through to the default False.
    ''' </summary>
    Private Function Autoignore() As Boolean
        If CNC.SNS.Ignore(IDX) <> ConfirmMode.Auto Then Return (False)
        Select Case CNC.SNS.Typ(IDX)
            Case SensorKind.F : Return (V_Raw < 1)
            Case SensorKind.R : Return (V_Raw > 2000000)
            Case SensorKind.I : Return (V_Raw < 0.1)
            Case SensorKind.U : Return (V_Raw < 3)
        End Select
    End Function

    Private Function Hysterese() As Double
        ' The step is n, the count of '0' characters in what Ab_Last returns for the last '.' of
        ' the format string, turned into half a unit of the n-th decimal; n=2 gives 10^-2/2 =
        ' 0.005.
        Return (10 ^ (-Count_Char(Ab_Last(CNC.SNS.Format_Str(IDX), "."c, True), "0"c))) / 2
    End Function
    Private Function Show_Min() As Double
        Return (CNC.SNS.Show_Min(IDX))
    End Function
    Private Function Show_Max() As Double
        Return (CNC.SNS.Show_Max(IDX))
    End Function
    Private Function OK_Min() As Double
        Return (CNC.SNS.OK_Min(IDX))
    End Function
    Private Function OK_Max() As Double
        Return (CNC.SNS.OK_Max(IDX))
    End Function

    Public Sub Update_Value(V As Double, V_Raw As Double, Valid As Boolean)
        ' Hidden sensors are neither updated nor checked against their limits.
        If CNC.SNS.Show(IDX) = False Then Exit Sub
        Me.V_Raw = V_Raw
        ' Value changes only when the reading moves by more than one step; with a step of 0.005,
        ' Value 1.000 and V 1.004 leave it unchanged.
        If V > Value + Hysterese() OrElse V < Value - Hysterese() Then
            Value = Runden(V, Hysterese())
            If Valid Then
                ' History records only valid readings.
                Double_Extensions.SetLowerIfDefined(History_Min, Value)
                Double_Extensions.SetHigher(History_Max, Value)
            End If

            Refresh_Pending = True
        End If
        If Valid Then
            ' In No mode the sensor never stops a job.
            If CNC.SNS.Ignore(IDX) <> ConfirmMode.No Then
                ' A stop needs all of these: a valid reading, a mode other than No, a value
                ' outside OK, no auto or manual ignore, and a running program.
                If Not Value.I_Range(OK_Min(), OK_Max()) Then
                    If Not Autoignore() Then
                        If Not Ignored Then
                            If CNC.Prog_Running Then
                                ESC = True
                                ' Both bounds are inclusive, so a value exactly at a limit also
                                ' picks the matching message.
                                If Value <= OK_Min() Then CNC_MSG("ESC_by_SNS_Low", New String() {CNC.SNS.Name(IDX)}, RunState.Lock, False, 0)
                                If Value >= OK_Max() Then CNC_MSG("ESC_by_SNS_High", New String() {CNC.SNS.Name(IDX)}, RunState.Lock, False, 0)
                            End If
                        End If
                    End If
                End If
            End If
        End If
        ' Out-of-range values keep requesting repaints so the label keeps blinking, though
        ' Refresh_Last limits how often.
        If Refresh_Pending OrElse Not Value.I_Range(OK_Min(), OK_Max()) Then
            If Refresh_Last.Sekunden > 0.5 Then
                Refresh_Last = Now
                Refresh()
            End If
        End If
    End Sub

    Private Blink As Int32 = 0

    Private Sub _P(o As Object, e As PaintEventArgs) Handles MyBase.Paint
        With e.Graphics
            ' Counts paints; while out of range, odd counts hide the label.
            Blink += 1
            ' k is pixels per unit; width 200 with a display range of 0..100 gives k=2, so a value
            ' of 30 fills 60 px.
            Dim k As Double = Width / (Show_Max() - Show_Min())
            If Ignored OrElse Autoignore() Then
                .FillRectangle(Brushes.White, 0, 0, Width, Height)
                .FillRectangle(Brushes.Gainsboro, 0, 0, CSng((Value - Show_Min()) * k), Height)
            Else
                ' The fills are layered so later rectangles cover earlier ones from the left edge:
                ' background, the OK band in blue, then background again below OK_Min, then the
                ' value bar.
                .FillRectangle(RL, 0, 0, Width, Height)
                .FillRectangle(BL, 0, 0, CSng((OK_Max() - Show_Min()) * k), Height)
                .FillRectangle(RL, 0, 0, CSng((OK_Min() - Show_Min()) * k), Height)
                If Value > OK_Max() Then .FillRectangle(Brush_Callezarot, 0, 0, CSng((Value - Show_Min()) * k), Height)
                If Value > OK_Min() Then .FillRectangle(PickBrush(Value.I_Range(OK_Min(), OK_Max()), Brush_Callezablau, Brushes.Orange), 0, 0, CSng((Min(Value, OK_Max()) - Show_Min()) * k), Height)
                If Value > Show_Min() Then .FillRectangle(PickBrush(Value.I_Range(OK_Min(), OK_Max()), Brushes.Gray, Brush_Callezarot), 0, 0, CSng((Min(Value, OK_Min()) - Show_Min()) * k), Height)
            End If
            If History_Min.I_Range(Show_Min(), Show_Max()) Then
                Dim X As Int32 = (History_Min - Show_Min()) * k, Y As Int32 = Height / 4
                .FillPolygon(Brushes.Black, New Point() _
                                        {New Point(X - Y, Height), New Point(X, Height - Y), New Point(X + Y, Height)})
            End If
            If History_Max.I_Range(Show_Min(), Show_Max()) Then
                Dim X As Int32 = (History_Max - Show_Min()) * k, Y As Int32 = Height / 4
                .FillPolygon(Brushes.Black, New Point() _
                                        {New Point(X - Y, 0), New Point(X, 0 + Y), New Point(X + Y, 0)})
            End If
            Dim P As Int32 = Height / 2
            .DrawLine(BP, P, 1, Width - P, 1)
            .DrawLine(BP, P, Height - 1, Width - P, Height - 1)
            ' These arcs paint over the bar ends to round them off before the black outline is
            ' drawn.
            For i As Int32 = -P To 0
                .DrawArc(Pens.LightSteelBlue, i, 0, Height - 1, Height - 1, 90, 180)
                .DrawArc(Pens.LightSteelBlue, Width - Height - i, 0, Height - 1, Height - 1, 270, 180)
            Next
            .DrawArc(BP, 1, 1, Height - 3, Height - 3, 90, 180)
            .DrawArc(BP, Width - Height, 1, Height - 3, Height - 3, 270, 180)
            If Ignored OrElse Autoignore() OrElse (Blink Mod 2 = 0) OrElse Value.I_Range(OK_Min(), OK_Max()) Then
                .DrawString(CNC.SNS.Name(IDX) + "= " + PickString(Autoignore(), "---", Format(Value, CNC.SNS.Format_Str(IDX))), Font_L, PickBrush(Ignored, Brushes.Gray, Brushes.Black), Rand(), (Height - Font_L.Height) / 2 - 2)
            End If
        End With
    End Sub

    Private Sub _MD(o As Object, e As MouseEventArgs) Handles MyBase.MouseDown
        ' Clicks toggle the flag only in Man mode; any other mode clears it.
        If CNC.SNS.Ignore(IDX) = ConfirmMode.Man Then Ignored = Not Ignored Else Ignored = False
    End Sub

    Public Sub New()
        Me.InitializeComponent()
        DoubleBuffered = True
    End Sub
    ''' <summary>
    ''' Starts hidden at 200x21 and adds itself to Parent when one is given.
    ''' </summary>
    Public Sub New(CT As String, Parent As Control, IDX As Int32)
        Me.New()
        Me.IDX = IDX
        Me.ControlText = CT
        Name = CT
        ToolTipText = CT
        Size = New Size(200, 21)
        DefaultSize = New Size(200, 21)
        TabIndex = 0
        TabStop = False
        Resize_Me()
        If Parent IsNot Nothing Then Parent.Controls.Add(Me)
        Visible = False
    End Sub

    ''' <summary>
    ''' Holds -1 until Adjust_Width or Adjust_Height sets a size.
    ''' </summary>
    Private My_SZ As Size = New Size(-1, -1)
    Public Function Suggest_Width() As Int32
        Return (W_Box)
    End Function
    Public Function Suggest_Height()
        Return (W_Box)
    End Function
    Public Sub Adjust_Width(W As Int32)
        ' Resizes only when the stored size actually changes.
        If IntHelpers.AssignIfDifferent(My_SZ.Width, W) Then Resize_Me()
    End Sub
    Public Sub Adjust_Height(H As Int32)
        If IntHelpers.AssignIfDifferent(My_SZ.Height, H) Then Resize_Me()
    End Sub
    Private Sub Resize_Me()
        Call ControlFactory.U(Me, -1, -1, ScaledWidth(My_SZ, DefaultSize), ScaledHeight(My_SZ, DefaultSize), TriState.UseDefault, TriState.UseDefault, Nothing, Nothing, "NONE")
    End Sub


End Class
End Namespace
