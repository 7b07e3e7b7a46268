' Draws a red crosshair through the form's centre, with a thick blue frame added only while the
' CNC settings dialog is visible.
Namespace Calleza


Public Class DLG_Crosshair


    Private Sub DLG_Crosshair_Paint(o As Object, e As PaintEventArgs) Handles Me.Paint

        If CncSettingsDialog.Visible Then e.Graphics.DrawRectangle(Pen_Thick_Blue, 2, 2, Width - 5, Height - 5)
        e.Graphics.DrawLine(Pens.Red, CInt(Width / 2), 0, CInt(Width / 2), Height)
        e.Graphics.DrawLine(Pens.Red, 0, CInt(Height / 2), Width, CInt(Height / 2))

    End Sub

End Class
End Namespace
