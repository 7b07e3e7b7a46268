Namespace Calleza
''' <summary>
''' Machine view of the CNC window (CncDialog.CNC_Anzeige). The window paints the view into it in
''' its Paint handler; double buffering avoids flicker and a resize repaints the whole area.
''' PictureBox already implements ISupportInitialize, which the designer uses.
''' </summary>
Public Class _Viewport : Inherits PictureBox
    Public Sub New()
        DoubleBuffered = True
        SetStyle(ControlStyles.ResizeRedraw, True)
    End Sub
End Class
End Namespace
