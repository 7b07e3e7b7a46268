Namespace Calleza
''' <summary>
''' On/off lamp of the live view: a round dot in OnColor when Aktiv, grey otherwise.
''' </summary>
Public Class LedIndicator : Inherits CustomPictureBox
    ''' <summary>
    ''' -1 by -1 means no size has been requested through Adjust_Width or Adjust_Height yet.
    ''' </summary>
    Private My_SZ As Size = New Size(-1, -1)
    Public Sub New()
        ' Double buffering avoids flicker, since each change of Aktiv repaints at once.
        DoubleBuffered = True
    End Sub

    Private _Aktiv As Boolean = False
    <System.ComponentModel.Browsable(False), System.ComponentModel.DesignerSerializationVisibility(System.ComponentModel.DesignerSerializationVisibility.Hidden)>
    Public Property Aktiv As Boolean
        Get
            Return _Aktiv
        End Get
        Set(value As Boolean)
            ' Setting the same value again causes no repaint. Refresh redraws synchronously.
            If _Aktiv <> value Then
                _Aktiv = value
                Refresh()
            End If
        End Set
    End Property
    <System.ComponentModel.DisplayName("_10_OnColor")> Public Property OnColor As Color = Color.LimeGreen

    Public Function Suggest_Width() As Integer
        ' The suggested size is the designer DefaultSize times ScaleFactor, e.g. 16 × 1.5 = 24.
        Return CInt(DefaultSize.Width * ScaleFactor)
    End Function
    Public Function Suggest_Height() As Integer
        Return CInt(DefaultSize.Height * ScaleFactor)
    End Function
    Public Sub Adjust_Width(W As Integer)
        If Not Get_Props.Fixed_W AndAlso IntHelpers.AssignIfDifferent(My_SZ.Width, W) Then Resize_Me()
    End Sub
    Public Sub Adjust_Height(H As Integer)
        If Not Get_Props.Fixed_H AndAlso IntHelpers.AssignIfDifferent(My_SZ.Height, H) Then Resize_Me()
    End Sub
    Public Sub Resize_Me()
        U(Me, -1, -1, ScaledWidth(My_SZ, DefaultSize), ScaledHeight(My_SZ, DefaultSize), TriState.UseDefault, TriState.UseDefault, Nothing, Nothing, "NONE")
    End Sub

    ''' <summary>
    ''' The dot is as large as the smaller side, centred, with a 2 px margin.
    ''' </summary>
    Private Sub _P(o As Object, e As PaintEventArgs) Handles Me.Paint
        ' Example: a 30 × 20 control gives D = 16, X = 7 and Y = 2.
        Dim D As Integer = Math.Min(Width, Height) - 4
        ' When the smaller side is 4 px or less, nothing is drawn.
        If D < 1 Then Exit Sub
        Make_HQ(e.Graphics)
        Dim X As Integer = (Width - D) \ 2, Y As Integer = (Height - D) \ 2
        ' A disabled lamp shows grey even while Aktiv.
        Using B As New SolidBrush(If(Aktiv AndAlso Enabled, OnColor, Color.Gainsboro))
            e.Graphics.FillEllipse(B, X, Y, D, D)
        End Using
        e.Graphics.DrawEllipse(Pens.DimGray, X, Y, D, D)
    End Sub
End Class
End Namespace
