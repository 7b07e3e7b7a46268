' On load, renders a DXF drawing from a fixed path into the test picture box at its size.
Namespace Calleza
Public Class dlg_Test

    Private Sub Dialog_Load(o As Object, e As EventArgs) Handles MyBase.Load

        TST_Pic.Picture = New c_Vektorrenderer("D:\Tool.dxf").Render_BMP(TST_Pic.Width, TST_Pic.Height, False, 0.0, 1000, 1000)

    End Sub


End Class
End Namespace
