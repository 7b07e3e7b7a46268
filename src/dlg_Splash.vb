' Splash form that renders the "Logo" resource into a 500x250 bitmap on load and clears the
' picture when closing.
Namespace Calleza
Public NotInheritable Class dlg_Splash

    Private Sub _L(O As Object, E As System.EventArgs) Handles MyBase.Load
        Pic_Splash.Picture = New c_Vektorrenderer(Get_Res_Img("Logo")).Render_BMP(500, 250, False, 0, 1000, 1000)
    End Sub


    Private Sub _FC(O As Object, E As System.Windows.Forms.FormClosingEventArgs) Handles MyBase.FormClosing
        Pic_Splash.Picture = Nothing
    End Sub
End Class
End Namespace
