Namespace Calleza
''' <summary>
''' The CNC window's hot-wire plate cutting (CNC_PNL_EPP, CNC.EDM), its webcam with the crosshair (CNC_BTN_Webcam,
''' CNC.WC, DLG_Crosshair) and the gauges of the analogue sensors (SensorGauge, CNC.SNS).
''' </summary>
Partial Public Class CncDialog

#Region "Heißdraht (EPP)"
    ''' <summary>
    ''' The buttons RG20 to RG60 (density of the foam): cuts the plates of CNC_EDT_EPP_Blöcke (one thickness a line) off
    ''' a block of the length CNC_UD_EPP_Länge at the feed of that density. CNC_CHK_EPP_Halten holds after each pass
    ''' for cleaning the wire; CNC_CHK_Shutdown asks for the computer to be shut down afterwards, which ShutdownHelper
    ''' only logs.
    ''' </summary>
    Private Sub EPP_Schneiden(RG As String)
        If Not Frei_Start() Then Exit Sub
        With CNC.EDM
            Dim F As Double = Double_Extensions.Translate(CDbl(RG.Substring(2)), {20, 30, 45, 60}, {.FeedRg20, .FeedRg30, .FeedRg45, .FeedRg60}, .FeedRg30)
            .Plattenschneiden(CNC_EDT_EPP_Blöcke.Text, F, CNC_UD_EPP_Länge.Value)
        End With
    End Sub

    ''' <summary>
    ''' A line of the command line while the EPP panel is open: the hot-wire commands of EdmSettings.Ecec_CMD (A wire
    ''' distance, C cut, E20 to E60 feed, H height, N zero point, R20 to R60 feed and cut, S shut down, V, W wire
    ''' change, X and Z cuts).
    ''' </summary>
    Private Sub EPP_CMD(S As String)
        If Not Frei_Start() OrElse Not CNC.Lock(ControlMessage.Plattenschneiden) Then Exit Sub
        CNC.EDM.Ecec_CMD(S)
        CNC.Unlock()
    End Sub
#End Region

#Region "Webcam"
    ''' <summary>
    ''' The webcam program started by CNC_BTN_Webcam; Nothing while none runs.
    ''' </summary>
    Private Webcam As Process = Nothing
    Private Crosshair As DLG_Crosshair = Nothing
    Private Webcam_Rect As Rectangle = Rectangle.Empty

    Private Function Webcam_Running() As Boolean
        Return Webcam IsNot Nothing AndAlso Not Webcam.HasExited
    End Function

    ''' <summary>
    ''' CNC_BTN_Webcam: starts the webcam program of the settings (WC.Prog) and places its window, and with
    ''' WC.Crosshairs the crosshair over it; a second click ends both. Only this click starts the program.
    ''' </summary>
    Private Sub Webcam_Toggle()
        If Webcam_Running() Then
            Webcam_End()
            Exit Sub
        End If
        If CNC.WC.Prog = "" Then Exit Sub
        Try
            Webcam = Process.Start(CNC.WC.Prog)
        Catch ex As Exception
            Webcam = Nothing
            MessageDialog.MSG("MSG_Webcam_Start", {CNC.WC.Prog})
            Exit Sub
        End Try
        Webcam_Rect = Rectangle.Empty
        Webcam_Update()
    End Sub

    ''' <summary>
    ''' Where the webcam window goes, in screen pixels: over the machine view with WC.Align_To_Preview, else over the
    ''' working area of the screen of this window, each side inset by its WC.Margin (left, right, top, bottom).
    ''' </summary>
    Private Function Webcam_Bounds() As Rectangle
        Dim B As Rectangle = If(CNC.WC.Align_To_Preview, CNC_Anzeige.RectangleToScreen(CNC_Anzeige.ClientRectangle), System.Windows.Forms.Screen.FromControl(Me).WorkingArea)
        With CNC.WC
            Return New Rectangle(B.X + CInt(.Margin(0)), B.Y + CInt(.Margin(2)), Math.Max(B.Width - CInt(.Margin(0) + .Margin(1)), 1), Math.Max(B.Height - CInt(.Margin(2) + .Margin(3)), 1))
        End With
    End Function

    ''' <summary>
    ''' Keeps the webcam window and the crosshair in place while the settings or this window change; when the webcam
    ''' program has ended the crosshair goes too. For the status timer.
    ''' </summary>
    Private Sub Webcam_Update()
        If Not Webcam_Running() Then
            If Webcam IsNot Nothing OrElse Crosshair IsNot Nothing Then Webcam_End()
            Exit Sub
        End If
        Dim R As Rectangle = Webcam_Bounds()
        If R <> Webcam_Rect Then
            Webcam_Rect = R
            ' SWP_SHOWWINDOW.
            Set_WND_Pos(Webcam, R.Location, R.Width, R.Height, &H40)
        End If
        If CNC.WC.Crosshairs Then
            If Crosshair Is Nothing OrElse Crosshair.IsDisposed Then Crosshair = New DLG_Crosshair
            If Crosshair.Bounds <> R Then Crosshair.Bounds = R
            If Not Crosshair.Visible Then Crosshair.Show(Me)
        ElseIf Crosshair IsNot Nothing AndAlso Crosshair.Visible Then
            Crosshair.Hide()
        End If
    End Sub

    ''' <summary>
    ''' Ends the webcam program started here and closes the crosshair.
    ''' </summary>
    Private Sub Webcam_End()
        If Webcam_Running() Then
            Try
                If Not Webcam.CloseMainWindow() OrElse Not Webcam.WaitForExit(2000) Then Webcam.Kill()
            Catch ex As Exception
            End Try
        End If
        Webcam = Nothing
        Webcam_Rect = Rectangle.Empty
        If Crosshair IsNot Nothing Then
            Crosshair.Close()
            Crosshair = Nothing
        End If
    End Sub
#End Region

#Region "Sensoren"
    ''' <summary>
    ''' One gauge for each sensor (index as CNC.SNS: 0 the frequency input, 1 to 7 ADC01 to ADC07), made on the first
    ''' layout.
    ''' </summary>
    Private Gauges() As SensorGauge = Nothing

    ''' <summary>
    ''' A sensor's gauge is shown when the settings show it and the controller has its input.
    ''' </summary>
    Private Function Gauge_Shown(I As Integer) As Boolean
        If Not CNC.SNS.Show(I) Then Return False
        If I = 0 Then Return CNC.FW.FrequencyInput
        Return I <= CNC.FW.ADC_CNT
    End Function

    ''' <summary>
    ''' Places the shown gauges one below the other from Y in the left column of width W; returns the Y below them.
    ''' </summary>
    Private Function Layout_Gauges(R As Integer, Y As Integer, W As Integer) As Integer
        If Gauges Is Nothing Then
            ReDim Gauges(7)
            For I As Integer = 0 To 7
                Gauges(I) = New SensorGauge("CNC_SNS_" & I, Me, I) With {.ToolTipText = "CNC_SNS_Gauge"}
                ' Added last, they would lie behind the machine view.
                Gauges(I).BringToFront()
            Next
        End If
        For I As Integer = 0 To 7
            If Not Gauge_Shown(I) Then Continue For
            Gauges(I).Adjust_Width(W)
            ControlFactory.U(Gauges(I), R, Y, -1, -1, TriState.True)
            Y = Gauges(I).Bottom + R
        Next
        Return Y
    End Function

    ''' <summary>
    ''' Gives the gauges the readings of the last status; a gauge stops a running program when its sensor leaves the
    ''' OK range (SensorGauge.Update_Value). A change of what is shown (settings, controller) lays the window out anew.
    ''' </summary>
    Private Sub Update_Gauges()
        If Gauges Is Nothing OrElse Not Layout_Ready OrElse WindowState = FormWindowState.Minimized Then Exit Sub
        For I As Integer = 0 To 7
            If Gauges(I).Visible <> Gauge_Shown(I) Then
                Layout_CNC()
                Exit For
            End If
        Next
        For I As Integer = 0 To 7
            If Gauges(I).Visible Then Gauges(I).Update_Value(CNC.Analog_Value(I), CNC.Analog_Raw(I).Value, CNC.Analog_Raw(I).IsValid)
        Next
    End Sub
#End Region

    Private Sub Extras_T(o As Object, e As EventArgs) Handles T_Status.Tick
        Update_Gauges()
        Webcam_Update()
    End Sub

    Private Sub Extras_FC(o As Object, e As FormClosingEventArgs) Handles Me.FormClosing
        Webcam_End()
    End Sub

End Class
End Namespace
