Namespace Calleza
Public Class Flooper
    Public Shared Flooping As Boolean = False
    Public Shared Winkel As Double = 0
    Public Shared Buffer As New List(Of c_Floop)
    Public Shared Radius As Double = 0
    Public Shared Vorschub As Double = 0
    Public Shared Schritte As Double = 36
    Public Shared Schritt As Double = 0
    Public Shared Dir As Double = 1
    Public Shared Oscillation As Double = 0.05
    Public Shared ToolName As String = ""
    Public Shared Sub Start()
        ToolName = Globale_Variablen.Gcode.Line_L.Tool
        If Not Tool_Wrapper.T_Wirbeln(ToolName) Then Exit Sub
        Flooping = True
        Winkel = 0
        ' The circle radius is half the tool's extra width, and Floop_P uses it as the offset from
        ' each path point.
        Radius = Tool_Wrapper.T_Wirbelzusatzbreite(ToolName) / 2
        ' Steps per turn grow with the square root of the radius and are held between 36 and 360,
        ' e.g. Radius 4 gives 360/(11.5·0.5) ≈ 62.6, so 63 steps.
        Schritte = CInt(mathematik.Clamp(360 / (11.5 * Radius ^ -0.5), 36, 360))
        ' Vorschub is the path distance per step, so one full turn advances by one stepover.
        Vorschub = Tool_Wrapper.T_Wirbel_Stepover(ToolName) / Schritte
        Oscillation = Globale_Variablen.TLS.GetValue(ToolProperty.T_Osc, ToolName)
        Schritt = 360 / Schritte
        ' Dir sets the sign of the angle in Floop_P, which reverses the orbit direction.
        If Einstellungen.Gleichlauf Then Dir = 1 Else Dir = -1
        Buffer = New List(Of c_Floop)
    End Sub

    Public Shared Sub Stoppen(Fly_Low As Boolean)
        ' Stoppen replays the buffered path only while flooping is active and the buffer has
        ' points.
        If Not Flooping Then Exit Sub
        If Buffer.Count = 0 Then Exit Sub
        If Globale_Variablen.Gcode.Escape Then Exit Sub
        Globale_Variablen.Gcode.G00_Sicher(Fly_Low)
        Flooping = False
        Floop_Punkt(Buffer(0))
        For I As Integer = 1 To Buffer.Count - 1
            If Globale_Variablen.Gcode.Escape Then Exit For
            Dim Cur As c_Floop = Buffer(I)
            Dim Prv As c_Floop = Buffer(I - 1)
            ' A rapid, or a drop of more than 0.1 in Z, starts a new section, so the previous
            ' point is orbited before moving on.
            If (Cur.IsRapid) OrElse (Cur.Position.Z < Prv.Position.Z - 0.1) Then
                If (I > 1) AndAlso (Not Prv.IsRapid) Then
                    For J As Integer = 0 To 1
                        For I0 As Integer = 0 To CInt(Schritte - 1)
                            Globale_Variablen.Gcode.G01_XYZ(Floop_P(Prv.Position), Prv.Fast)
                            ' The second turn ends early once the angle is within one step of a
                            ' multiple of 360.
                            If (J = 1) AndAlso (Math.Abs(Winkel Mod 360) < Schritt) Then Exit For
                        Next
                    Next
                End If
                Floop_Punkt(Cur)
            Else
                Floop_Strecke(Prv.Position, Cur.Position, Cur.Fast)
            End If
        Next
    End Sub

    Public Shared Sub Floop_Punkt(I As c_Floop)
        If Not _Punkt.IsDefined(I.Position) Then Exit Sub
        If I.IsRapid Then
            ' Resetting the angle makes every rapid land at phase 0, with no Z offset.
            Winkel = 0
            Globale_Variablen.Gcode.G00_XYZ(Floop_P(I.Position))
        Else
            Globale_Variablen.Gcode.G01_XYZ(Floop_P(I.Position), I.Fast)
        End If
    End Sub

    Public Shared Sub Floop_Strecke(P As _Punkt.Point4D, Q As _Punkt.Point4D, Fast As Boolean)
        Dim L As Double = _Punkt.Distance3D(P, Q)
        Dim Start As Double = 0
        Do While Start + Vorschub < L
            Start += Vorschub
            Globale_Variablen.Gcode.G01_XYZ(Floop_P(_Punkt.Interp_Pos(P, Q, Start)), Fast)
        Loop
        ' The leftover distance advances the angle in proportion, e.g. L 1 with Vorschub 0.3 adds
        ' a third of a step.
        Winkel += ((L - Start) / Vorschub) * Schritt
        Globale_Variablen.Gcode.G01_XYZ(Floop_P(Q), Fast)
    End Sub

    Public Shared Function Floop_P(P As _Punkt.Point4D) As _Punkt.Point4D
        Dim Phi As Double = Winkel * Dir
        ' Z dips by cos(3φ)·Oscillation − Oscillation, so the offset is 0 at φ 0 and at most
        ' 2·Oscillation deep.
        Floop_P = New _Punkt.Point4D(P.X + Winkelfunktionen.Cos(Phi) * Radius, P.Y + Winkelfunktionen.Sin(Phi) * Radius, P.Z + Winkelfunktionen.Cos(Phi * 3) * Oscillation - Oscillation, 0)
        ' Each computed point advances the angle by one step.
        Winkel += Schritt
    End Function

End Class
End Namespace
