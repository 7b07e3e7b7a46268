Namespace Calleza
''' <summary>
''' Settings for a QR code read from a picture (QR, set in Open_File). Every change recalculates the
''' items through QR.Update; OK keeps them and closes. The main window stays usable meanwhile.
''' </summary>
Public Class dlg_QR

    Private Sub _KD(o As Object, e As KeyEventArgs) Handles Me.KeyDown
        If Enum_Extensions.Contains(e.KeyCode, New [Enum]() {Keys.Enter, Keys.Escape}) Then OK()
    End Sub

    Private Sub _C1(e As eInfo) Handles QR_BTN_Drill.Changed, QR_BTN_Engrave.Changed, QR_BTN_Pocket.Changed, QR_BTN_Carve.Changed
        ' ControlText of the buttons is the name of the mode.
        QR.Mode = CType(To_E(e.ControlText, e_QR_Mode.Drill), e_QR_Mode)
        UPD({QR_BTN_Drill, QR_BTN_Engrave, QR_BTN_Pocket, QR_BTN_Carve}, QR.Mode)
        Aktualisieren()
    End Sub

    Private Sub _C2(e As eInfo) Handles QR_UD_Size.Changed, QR_UD_Overlap.Changed, QR_UD_Depth.Changed, QR_CHK_Invert.Changed
        Aktualisieren()
    End Sub

    Private Sub _C3(e As eInfo) Handles QR_BTN_OK.Changed
        OK()
    End Sub

    Public Sub OK()
        ' Cleared before the last calculation, so the carve items get their Carve_Paint.
        Arbeitsmodusmodul.QR_DLG_Open = False
        Aktualisieren()
        Close()
    End Sub

    Public Sub Aktualisieren()
        QR.Update(QR.Mode, QR_UD_Size.Value, QR_UD_Overlap.Value, QR_UD_Depth.Value, QR_CHK_Invert.Checked)
        modul_paint.Neuzeichnen(PreviewOptimization.Normal, "")
    End Sub

    Private Sub _SN() Handles Me.Shown
        Arbeitsmodusmodul.QR_DLG_Open = True
        UPD({QR_BTN_Drill, QR_BTN_Engrave, QR_BTN_Pocket, QR_BTN_Carve}, QR.Mode)
        ControlFactory.Grid_Layout(Me, "RS", Nothing)
        Aktualisieren()
    End Sub

    Private Sub _FC() Handles Me.FormClosed
        Arbeitsmodusmodul.QR_DLG_Open = False
    End Sub

End Class
End Namespace
