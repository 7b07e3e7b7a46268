' Implements a tooltip form that sizes itself to rendered text and an optional picture and places
' itself beside the cursor, inside the screen bounds. Anzeigen stores the text and picture,
' measures and positions the form, then shows or refreshes it. Load calls it again with the stored
' values. Paint renders into Info, and mouse move reads Info's link areas to set the cursor and
' Link, which a click passes to CT_Link before hiding.
Namespace Calleza
Partial Public Class DLG_Tip
    Private Str As String = ""
    Private Pic As Bitmap = Nothing
    Private Info As Renderer.RenderResult
    Private Link As String = ""
    '
    Private Sub _L(o As Object, e As EventArgs) Handles MyBase.Load
        Anzeigen(Str, Pic)
    End Sub
    '
    Private Sub _P(o As Object, e As PaintEventArgs) Handles MyBase.Paint
        Fill_Control(e.Graphics, Me, Brushes.Purple)
        ' A picture gives a white background, otherwise light yellow.
        Draw_Rounded_Box(e.Graphics, 1, 1, Width - 3, Height - 3, 20, (Pic Is Nothing).PickBrush(Brushes.LightYellow, Brushes.White), Pens.Black)
        ' Until the first paint, Info is Nothing, so _MM does nothing.
        Info = Renderer.Render(e.Graphics, Nothing, Width, Height, Str, False, 10, 10, Pic, 1)
    End Sub
    Protected Overrides ReadOnly Property ShowWithoutActivation As Boolean
        Get
            Return True
        End Get
    End Property
    Public Sub Anzeigen(Str As String, Pic As Bitmap)
        ' Empty text with no picture leaves the form and its visibility unchanged.
        If Str = "" AndAlso Pic Is Nothing Then Return
        Me.Str = Str
        Me.Pic = Pic
        Dim C As Point = Cursor.Position
        Dim B As Rectangle = System.Windows.Forms.Screen.GetBounds(C)
        If Tutorial_Mode Then B = New Rectangle(0, 0, 1932, 1086)
        Dim S As _Punkt.Point4D
        Using G As Graphics = CreateGraphics()
            ' The measuring pass uses offsets 0,0. Adding 20 scaled pixels leaves room for the
            ' 10,10 offsets used in paint.
            S = Renderer.Render(G, Nothing, CInt(800 * ScaleFactor), CInt(100 * ScaleFactor), Str, True, 0, 0, Pic, 1).Size + New _Punkt.Point4D(20 * ScaleFactor, 20 * ScaleFactor, 0, 0)
        End Using
        ' Example: the screen starts at 0 with width 1920, the cursor X is 1800 and the tip width
        ' is 300. Since 1800+50+300 > 1920, X becomes 1800-350 = 1450.
        If C.X + 50 + S.X > B.Width + B.X Then C.X -= S.X + 50 Else C.X += 50
        If C.Y + 20 + S.Y > B.Height + B.Y Then C.Y -= S.Y + 20 Else C.Y += 20
        ' The clamp runs after the flip, so a tip wider than the screen still starts at its left
        ' or top edge.
        If C.X < B.X Then C.X = B.X
        If C.Y < B.Y Then C.Y = B.Y
        '
        Size = New Size(S.X, S.Y)
        Location = C
        If Not Visible Then
            ' ShowWithoutActivation is True, so the tip appears without taking focus from the main
            ' window.
            Show()
        Else
            Refresh()
        End If
    End Sub
    Private Sub _MM(o As Object, e As MouseEventArgs) Handles MyBase.MouseMove
        If Info Is Nothing Then Return
        Dim C As _Punkt.Point4D = New _Punkt.Point4D(e.X, e.Y, 0, 0)
        Link = ""
        ' With overlapping areas, the last matching entry wins.
        For Each I As Renderer.LinkEntry In Info.Links
            If I.Tracker.Inside(C, 0) Then Link = I.Target
        Next
        If Link <> "" Then Cursor = Cursors.Hand Else Cursor = Cursors.Default
    End Sub
    Private Sub _MC(o As Object, e As MouseEventArgs) Handles MyBase.MouseClick
        CT_Link(Link)
        Visible = False
    End Sub
End Class
End Namespace
