' Bundles a Graphics surface with a default pen, fill brush, text brush and font, plus the Width
' and Height of a control, so drawing calls can leave out sizes and styles. The PaintEventArgs
' constructor chains to the Graphics constructor, takes the control's size, and at once fills and
' outlines the whole control area. The rectangle and line helpers fall back to the stored Width
' and Height. A context built only from a Graphics therefore needs Set_WH before those helpers are
' used, since both sizes stay 0 until then.
Namespace Calleza
Public Class DrawContext
    Public Graphics As Graphics
    Public Pen As Pen = Pens.Black
    Public Brush As Brush = Brushes.White
    Public TextBrush As Brush = Brushes.Black
    Public Font As Font = ControlFactory.Font_Def
    Public Width As Integer = 0
    Public Height As Integer = 0
    ''' <summary>
    ''' Right-aligned format used by Str_R to end text at a given X.
    ''' </summary>
    Public Rightalign As New StringFormat With {.Alignment = StringAlignment.Far}
    ''' <summary>
    ''' Order matters here: the size must come from C before Rect() runs, because Rect with no
    ''' arguments covers 0,0 to Width,Height. As a result the control is painted with Brush and
    ''' outlined with Pen as soon as the context exists.
    ''' </summary>
    Public Sub New(ByVal e As PaintEventArgs, ByVal C As Control, Optional ByVal P As Pen = Nothing, Optional ByVal B As Brush = Nothing, Optional ByVal F As Font = Nothing)
        MyClass.New(e.Graphics, P, B, F)
        Make_HQ(Me.Graphics)
        Set_WH(C)
        Rect()
    End Sub
    Public Sub New(ByVal G As Graphics, Optional ByVal P As Pen = Nothing, Optional ByVal B As Brush = Nothing, Optional ByVal F As Font = Nothing)
        Me.Graphics = G
        Make_HQ(Me.Graphics)
        If P IsNot Nothing Then Me.Pen = P
        If B IsNot Nothing Then Me.Brush = B
        If F IsNot Nothing Then Me.Font = F
    End Sub
    Public Sub Set_WH(ByVal C As Control)
        Me.Width = C.Width
        Me.Height = C.Height
    End Sub
    Public Sub Line(ByVal X1 As Integer, ByVal Y1 As Integer, ByVal X2 As Integer, ByVal Y2 As Integer, Optional ByVal PN As Pen = Nothing)
        Me.Graphics.DrawLine(PenOrDefault(Me.Pen, PN), X1, Y1, X2, Y2)
    End Sub
    Public Sub Line_X(ByVal X As Integer, Optional ByVal PN As Pen = Nothing)
        ' Spans the full stored Height, so it needs Set_WH to have run first.
        Line(X, 0, X, Me.Height, PN)
    End Sub
    Public Sub Line_Y(ByVal Y As Integer, Optional ByVal PN As Pen = Nothing)
        Line(0, Y, Me.Width, Y, PN)
    End Sub
    Public Sub Rect_D(ByVal X As Integer, ByVal Y As Integer, Optional ByVal W As Integer = -1, Optional ByVal H As Integer = -1, Optional ByVal PN As Pen = Nothing)
        Me.Graphics.DrawRectangle(PenOrDefault(Me.Pen, PN), X, Y, IntHelpers.OrIfNegative(W, MyClass.Width), IntHelpers.OrIfNegative(H, MyClass.Height))
    End Sub
    Public Sub Rect_F(ByVal X As Integer, ByVal Y As Integer, Optional ByVal W As Integer = -1, Optional ByVal H As Integer = -1, Optional ByVal BR As Brush = Nothing)
        Me.Graphics.FillRectangle(BrushOrDefault(Me.Brush, BR), X, Y, IntHelpers.OrIfNegative(W, MyClass.Width), IntHelpers.OrIfNegative(H, MyClass.Height))
    End Sub
    ''' <summary>
    ''' The fill comes before the outline so the border stays visible on top.
    ''' </summary>
    Public Sub Rect(Optional ByVal X As Integer = 0, Optional ByVal Y As Integer = 0, Optional ByVal W As Integer = -1, Optional ByVal H As Integer = -1, Optional ByVal PN As Pen = Nothing, Optional ByVal BR As Brush = Nothing)
        MyClass.Rect_F(X, Y, W, H, BR)
        MyClass.Rect_D(X, Y, W, H, PN)
    End Sub
    Public Sub Str(ByVal S As String, ByVal X As Integer, ByVal Y As Integer)
        If S Is Nothing OrElse S = "" Then Exit Sub
        Me.Graphics.DrawString(S, Me.Font, Me.TextBrush, X, Y)
    End Sub
    Public Sub Str_R(ByVal S As String, ByVal X As Integer, ByVal Y As Integer, ByVal H As Integer, Optional ByVal BR As Brush = Nothing)
        If S Is Nothing OrElse S = "" Then Exit Sub
        ' As in Str, the default brush is TextBrush. The 1000-pixel layout box ends at
        ' X, so right-aligned text ends there.
        Me.Graphics.DrawString(S, Me.Font, BrushOrDefault(Me.TextBrush, BR), New RectangleF(X - 1000, Y, 1000, H), Rightalign)
    End Sub
    Public Sub Img(ByVal B As Bitmap, ByVal X As Integer, ByVal Y As Integer)
        If B Is Nothing Then Exit Sub
        Me.Graphics.DrawImage(B, X, Y)
    End Sub
End Class
End Namespace
