' Drives a wire cutter through the shared CNC object. Ecec_CMD turns a short letter command string
' into moves, feed changes and helper routines, and Plattenschneiden runs a whole slab-cutting job
' from a list of thicknesses. The C, X and Z commands and the slab passes switch the wire on with
' Set_PWM(PWM) before moving and off with Set_PWM(0) afterwards. User distances and thicknesses
' get Abbrand added before use. SaveLoad stores only PWM and the four feed rates, so the other
' fields keep their initial values.
Namespace Calleza
Public Class EdmSettings
    Public PWM As Double = 40
    Public FeedRg20 As Double = 2.5
    Public FeedRg30 As Double = 1.5
    Public FeedRg45 As Double = 1
    Public FeedRg60 As Double = 0.9

    Public Abbrand As Double = 1.38

    Public DistanceOffset As Double = 107.5
    Public DistanceFactor As Double = 2210.5

    Public Sub SaveLoad(S As c_Setting)
        S.Comment("EPP")
        S.ReadWriteDouble(PWM, "EPP PWM", Double.MinValue, Double.MaxValue, False)
        S.ReadWriteDouble(FeedRg20, "EPP RG20", Double.MinValue, Double.MaxValue, False)
        S.ReadWriteDouble(FeedRg30, "EPP RG30", Double.MinValue, Double.MaxValue, False)
        S.ReadWriteDouble(FeedRg45, "EPP RG45", Double.MinValue, Double.MaxValue, False)
        S.ReadWriteDouble(FeedRg60, "EPP RG60", Double.MinValue, Double.MaxValue, False)
        S.Comment("")
    End Sub

    Public Sub Ecec_CMD(S As String)
        S = S.ToUpperInvariant
        ' Rewrites each R token into an E feed selection followed by a C cut, so one R token both
        ' sets the feed and cuts.
        S = Strings.Replace(S, {"R20", "R30", "R45", "R60"}, {"E20 C", "E30 C", "E45 C", "E60 C"})
        For Each CV As CommandValue In Split_CMD(S)
            With CNC
                Select Case CV.CMD
                    Case "A"
                        Drahtabstand(CV.LengthValue)
                    Case "C"
                        Cut(CV.LengthValue)
                    Case "E"
                        ' Maps a plain value of 20, 30, 45 or 60 to the matching feed field, with
                        ' the current feed passed as Translate's last argument.
                        .Feed = Double_Extensions.Translate(CV.PlainValue, {20, 30, 45, 60}, {FeedRg20, FeedRg30, FeedRg45, FeedRg60}, .Feed)
                    Case "H"
                        .MA_M(CV.LengthValue, Axis.Z, -1, False, False, -1)
                    Case "N"
                        Goto_Nullpunkt()
                    Case "S"
                        Shutdown()
                    Case "V"
                        ' Relative move of +L in X and -L in Y with no Z change, which leaves the
                        ' wire power as it is.
                        .MR_M(CV.LengthValue, -CV.LengthValue, 0, -1, False, False, -1, False, False, True)
                    Case "W"
                        Wire_Change()
                    Case "X"
                        .Set_PWM(PWM)
                        .MR_M(CV.LengthValue, Axis.X, .Feed, False, False, -1, False, False, True)
                        .Set_PWM(0)
                    Case "Z"
                        .Set_PWM(PWM)
                        .MR_M(-CV.LengthValue, Axis.Z, .Feed, False, False, -1, False, False, True)
                        .Set_PWM(0)
                End Select
            End With
        Next
    End Sub

    Private Sub Goto_Nullpunkt()
        With CNC
            ' Raises Z to at least 5 before the move to X 0, Y 0, and only then lowers Z to 0;
            ' Wire_Change repeats this pattern at Z 400.
            If .Pos.InMillimeters.Z < 5 Then .MA_M(5, Axis.Z, -1, False, False, -1)
            .MA_M(0, 0, Double.MinValue, -1, False, False, -1)
            .MA_M(0, Axis.Z, -1, False, False, -1)
        End With
    End Sub

    Private Sub Wire_Change()
        With CNC
            If .Pos.InMillimeters.Z < 400 Then .MA_M(400, Axis.Z, -1, False, False, -1)
            .MA_M(100, 100, Double.MinValue, -1, False, False, -1)
            .MA_M(400, Axis.Z, -1, False, False, -1)
        End With
    End Sub

    Private Sub Cut(V As Double)
        With CNC
            .Set_PWM(PWM)
            ' V = 0 cuts down to absolute Z -2, and any other value is a relative downward move by
            ' V.
            If V = 0 Then
                .MA_M(-2, Axis.Z, .Feed, False, False, -1)
            Else
                .MR_M(-V, Axis.Z, .Feed, False, False, -1, False, False, True)
            End If
            If Not m_Tastatur.ESC Then .CMD_Wait_ms(1000, False, "", False)
            .Set_PWM(0)
        End With
    End Sub

    Public Sub Drahtabstand(V As Double)
        With CNC
            If .Pos.InMillimeters.Z < 5 Then .MA_M(5, Axis.Z, -1, False, False, -1)

            V += Abbrand
            ' Example: V = 500 becomes 501.38, giving X 393.88 and Y 2210.5 - 1002.76 = 1207.74.
            ' From 1000 upward Y is 0, and outside 160 to 1900 no XY move is made.
            If V.I_Range(160, 1900) Then .MA_M(V - DistanceOffset, PickDouble((V < 1000), DistanceFactor - 2 * V, 0), Double.MinValue, -1, False, False, -1)
            If .Pos.InMillimeters.Z <= 5 Then .MA_M(-2, Axis.Z, -1, False, False, -1)
        End With
    End Sub

    Public Sub Plattendicke(S As String)
        Dim Plattendicke As Single
        For Each NL As String In Split_Str(S.Replace(vbCr, ""), vbLf, False, False)
            If NL = "" Then Continue For
            Plattendicke = Plattendicke + ParseValue(NL, Unit2.None, 0) + Abbrand
        Next
        CncWindow.Text = "Platten schneiden: " & Plattendicke & " mm"
    End Sub

    Public Sub Plattenschneiden(S As String, F As Double, Länge As Double)
        With CNC
            .Lock(ControlMessage.Plattenschneiden)
            F = F * 1.41
            Dim RICHTUNG As Integer = -1
            Länge += 50
            ' 2 * Länge / F is treated as seconds and divided by 86400 to get a day fraction. For
            ' Länge 950 and F 10 this is 2000 / 14.1 ≈ 141.8 s, shown as 02:21.
            Dim Schnittdauer As Date = Date.FromOADate(2 * Länge / F / 60 / 60 / 24)
            CncWindow.Text = Date.FromOADate(Now.ToOADate + Schnittdauer.ToOADate).ToString("HH:mm:ss") & " / " & Schnittdauer.ToString("mm:ss")

            .Set_PWM(PWM)
            .MR_M(Länge, Länge, 0, F, False, False, -1, False, False, True)
            If Länge > 900 Then .CMD_Wait_ms(30000, True, "", False)

            Dim Zeilen As List(Of String) = Split_Str(S.Replace(vbCr, ""), vbLf, False, False)
            For I = 0 To Zeilen.Count - 1
                Dim NPL2 As Double = ParseValue(Zeilen(I), Unit2.None, 0) + Abbrand
                ' If a value plus Abbrand falls outside 3 to 150, that line makes no move.
                If NPL2.I_Range(3, 150) Then
                    ' Stops before the step would leave less than 2.5 mm of Z; the wire goes off and the lock is
                    ' given back below, as after the last line.
                    If .Pos.InMillimeters.Z - NPL2 < 2.5 Then Exit For
                    .MR_M(-NPL2, Axis.Z, .Fmax.Z / 2, False, False, -1, False, False, True)
                    ' Passes alternate direction, and the first one runs negative, back toward the
                    ' start. The feed drops to 85 % while Z is outside 5 to 146.
                    .MR_M(Länge * RICHTUNG, Länge * RICHTUNG, 0, PickDouble(.Pos.InMillimeters.Z.I_Range(5, 146), F, F * 0.85), False, False, -1, False, False, True)
                    RICHTUNG *= -1

                    If Länge > 900 Then .CMD_Wait_ms(30000, True, "", False)
                    ' RICHTUNG is 1 after each negative pass, so the time display and the optional
                    ' cleaning pause come every second pass, at the start side. The pause is
                    ' skipped after the last line.
                    If RICHTUNG = 1 Then
                        CncWindow.Text = Date.FromOADate(Now.ToOADate + Schnittdauer.ToOADate).ToString("HH:mm:ss") & " / " & Schnittdauer.ToString("mm:ss")
                        If CncWindow.CNC_CHK_EPP_Halten.Checked AndAlso I < Zeilen.Count - 1 Then
                            .Set_PWM(0)
                            .CMD_Wait_Key("Draht reinigen.", False)
                            .Set_PWM(PWM)
                        End If
                    End If
                End If
                If m_Tastatur.ESC Then Exit For
            Next
            .Set_PWM(0)

            ' If shutdown is selected, it waits 60 s and then shuts down unless ESC is set. Unlock
            ' runs in either case.
            If CncWindow.CNC_CHK_Shutdown.Checked = True Then
                .CMD_Wait_ms(60000, True, "", False)
                If Not m_Tastatur.ESC Then Shutdown()
            End If
            .Unlock()
        End With
    End Sub
End Class
End Namespace
