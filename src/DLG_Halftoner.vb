' Code-behind for a dialog that sets up and previews a halftone drawn from the shared Halftoner
' object. Init_Me fills the numeric controls, picks a grid value, scales Halftoner and shows the
' dialog. Edits to width or length keep the original's aspect ratio. Every numeric change restarts
' t_Update, and its tick does the rescaling. Mode buttons set Halftoner.Mode, change which layout
' rows are hidden and update at once.
Namespace Calleza
Partial Public Class DLG_Halftoner

    Friend WithEvents t_Update As New Windows.Forms.Timer
    Private Sub t_Update_tick(o As Object, e As System.EventArgs) Handles t_Update.Tick
        ' Stopped first so a single Reset leads to one Scale call, not a repeating one.
        t_Update.Stop()
        Halftoner.Scale(HT_UD_Width.Value, HT_UD_Length.Value, HT_UD_Grid.Value)
    End Sub

    Public Sub Init_Me()
        Set_UD_Values({HT_UD_Width, HT_UD_Length, HT_UD_D_Max, HT_UD_D_Min, HT_UD_Angle, HT_UD_Frequency, HT_UD_Amplitude, HT_UD_Skip},
                      {100,         100 / Halftoner.Original.Width * Halftoner.Original.Height, 80, 0, 0, 3000, 200, 1})
        Check_Autoraster(HT_UD_Width.Value / Halftoner.Original.Width)
        Halftoner.Scale(HT_UD_Width.Value, HT_UD_Length.Value, HT_UD_Grid.Value)
        Update_Steuerelemente()
        Anzeigen(My.Forms.mw, False, True)
    End Sub

    Private Sub Check_Autoraster(Sollraster As Double)
        ' Doubles the grid until width divided by grid is at most 300. For a width of 100 and a
        ' factor of 0.1, the grid goes 0.1, 0.2, 0.4, giving 250.
        Do While HT_UD_Width.Value / Sollraster > 300
            Sollraster *= 2
        Loop
        HT_UD_Grid.Value = Sollraster
    End Sub

    Private Sub _C1(e As eInfo) Handles HT_UD_Width.Changed, HT_UD_Length.Changed, HT_UD_Grid.Changed, HT_UD_D_Max.Changed, HT_UD_D_Min.Changed, HT_UD_P_Diffusion.Changed,
                                        HT_UD_R_Diffusion.Changed, HT_UD_Skip.Changed, HT_UD_Angle.Changed, HT_UD_Frequency.Changed, HT_UD_Amplitude.Changed
        If e.ControlText = "W" OrElse e.ControlText = "L" Then
            Dim _Skalieren As Double = HT_UD_Width.Value / Halftoner.Original.Width
            ' The edited side sets the factor, and both sides are recomputed from it.
            If e.ControlText = "L" Then _Skalieren = HT_UD_Length.Value / Halftoner.Original.Height
            HT_UD_Width.Value = Halftoner.Original.Width * _Skalieren
            HT_UD_Length.Value = Halftoner.Original.Height * _Skalieren
            Check_Autoraster(_Skalieren)
        End If
        Reset(t_Update, 500)
    End Sub

    Private Sub _C2(e As eInfo) Handles HT_BTN_Points.Changed, HT_BTN_Interlaced.Changed, HT_BTN_Lines.Changed, HT_BTN_ZigZag.Changed, HT_BTN_Waves.Changed
        Halftoner.Mode = To_E(e.ControlText, HatchType.Points)
        Update_Steuerelemente()
        Halftoner.Update()
    End Sub

    Private Sub _C3(e As eInfo) Handles HT_BTN_Prog.Changed, HT_BTN_Cancel.Changed
        If e.ControlText = "Prog" Then Programming.Programmieren(False, False, False)
        ' The timer stops before Halftoner is cleared, so a pending tick cannot call Scale on
        ' Nothing.
        If e.ControlText = "Cancel" Then t_Update.Stop() : Me.Close() : Halftoner = Nothing : My.Forms.mw.PM_Start(PathMode.DXF)
    End Sub

    Private Sub Update_Steuerelemente()
        UPD({HT_BTN_Points, HT_BTN_Interlaced, HT_BTN_Lines, HT_BTN_ZigZag, HT_BTN_Waves}, Halftoner.Mode)
        Select Case Halftoner.Mode
            Case HatchType.Points, HatchType.Interlaced
                Grid_Layout(Me, "RS;Hide=8,11,12", Nothing)
            Case HatchType.Zigzag, HatchType.Wave
                Grid_Layout(Me, "RS;Hide=9,10", Nothing)
            Case HatchType.Lines
                Grid_Layout(Me, "RS;Hide=9,10,11,12", Nothing)
        End Select
    End Sub

End Class
End Namespace
