Namespace Calleza
Public Class dlg_Pic_Select
    ''' <summary>
    ''' Stays empty when the dialog is closed without clicking a tile.
    ''' </summary>
    Public Modus As String = ""

    Private Sub _C(ByVal e As eInfo) Handles PS_BTN_Carve.Changed, PS_BTN_Halftoner.Changed, PS_BTN_Laser.Changed, PS_BTN_QR.Changed
        Modus = e.ControlText
        Close()
    End Sub

    Private Sub _VC() Handles Me.VisibleChanged
        ' The closed dialog is only hidden and shown again for the next picture, so the last
        ' choice is cleared each time it comes up.
        If Visible Then Modus = ""
    End Sub

    Private Sub _SN() Handles Me.Shown
        ControlFactory.Grid_Layout(Me, "RS", Nothing)
    End Sub
End Class
End Namespace
