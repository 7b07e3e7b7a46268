' Converts between model coordinates and screen pixels using the shared modul_paint.Screen state:
' C is added, S is subtracted and Z is the scale. Y is mirrored because screen Y grows downward.
' The S2 functions invert the 2S functions. On_SCR, Click_OK and Do_Paint apply these conversions
' to visibility, click tolerance and minimum drawn size.
Namespace Calleza
Module Umrechnungen

    'Koordinaten

    Public Function X2SS(X As Double) As Single
        'Umwandlung in Single Screen
        Return modul_paint.Screen.C.X - modul_paint.Screen.S.X + X * modul_paint.Screen.Z
    End Function

    Public Function Zoom(D As Double) As Single
        Return D * modul_paint.Screen.Z
    End Function

    ''' <summary>
    ''' Same formula as X2SS, but the result is converted to Integer. For example, C.X 400, S.X 0, Z
    ''' 2 and X 10 give 420.
    ''' </summary>
    Public Function X2SI(X As Double) As Integer
        'Umwandlung in Single Screen
        Return modul_paint.Screen.C.X - modul_paint.Screen.S.X + X * modul_paint.Screen.Z
    End Function

    ''' <summary>
    ''' Y is subtracted, so a larger model Y moves up the screen; with C.Y 300, S.Y 0 and Z 2, Y 10
    ''' gives 280.
    ''' </summary>
    Public Function Y2SS(Y As Double) As Single
        'Umwandlung in Single Screen
        Return modul_paint.Screen.C.Y - modul_paint.Screen.S.Y - Y * modul_paint.Screen.Z
    End Function

    Public Function Y2SI(Y As Double) As Integer
        'Umwandlung in Single Screen
        Return modul_paint.Screen.C.Y - modul_paint.Screen.S.Y - Y * modul_paint.Screen.Z
    End Function

    Public Function P2SS(P As Point4D) As PointF
        'MCS in SCR (Single Screen -> Float)
        Return New PointF(X2SS(P.X), Y2SS(P.Y))
    End Function

    ''' <summary>
    ''' Converts each point from index 0 to P.CNT into a screen PointF.
    ''' </summary>
    Public Function P2PF(P() As Point4D) As PointF()
        'MCS in SCR
        Dim PF(P.CNT) As PointF
        For i As Integer = 0 To P.CNT
            PF(i) = P2SS(P(i))
        Next
        Return PF
    End Function

    ''' <summary>
    ''' Rounds the coordinates to whole pixels; the last two components are set to 0.
    ''' </summary>
    Public Function P2S(P As Point4D) As Point4D
        'MCS in SCR
        Return New Point4D(X2SI(P.X), Y2SI(P.Y), 0, 0)
    End Function

    Public Function S2P(P As Point4D) As Point4D
        'SCR in MCS
        Return New Point4D(S2X(P.X), S2Y(P.Y), 0, 0)
    End Function

    Public Function S2X(X As Double) As Double
        'Umwandlung aus Single Screen
        Return (X - modul_paint.Screen.C.X + modul_paint.Screen.S.X) / modul_paint.Screen.Z
    End Function

    ''' <summary>
    ''' Inverse of Y2SY's counterpart Y2SS: with the values above, (300 - 0 - 280) / 2 gives back
    ''' 10.
    ''' </summary>
    Public Function S2Y(Y As Double) As Double
        'Umwandlung aus Single Screen
        Return (modul_paint.Screen.C.Y - modul_paint.Screen.S.Y - Y) / modul_paint.Screen.Z
    End Function

    Public Function M2P(e As System.Windows.Forms.MouseEventArgs) As Point4D

        ' In STL preview the raw mouse pixel position is returned without conversion.
        If PM = PathMode.STL_PREVIEW Then
            M2P = New Point4D(e.X, e.Y, 0, 0)
        Else
            M2P = New Point4D(S2X(e.X), S2Y(e.Y), 0, 0)
        End If

    End Function

    ''' <summary>
    ''' Checks the rounded pixel position against 0..W and 0..H.
    ''' </summary>
    Public Function On_SCR(P As Point4D) As Boolean
        'Beide Koordinaten DrawArea zugehörig
        On_SCR = IntHelpers.I_Range(X2SI(P.X), 0, modul_paint.Screen.W) AndAlso IntHelpers.I_Range(Y2SI(P.Y), 0, modul_paint.Screen.H)
    End Function

    ''' <summary>
    ''' Widens the accepted screen rectangle by R pixels on every side.
    ''' </summary>
    Public Function On_SCR(P As Point4D, R As Double) As Boolean

        On_SCR = Double_Extensions.I_Range(X2SI(P.X), -R, modul_paint.Screen.W + R) AndAlso Double_Extensions.I_Range(Y2SI(P.Y), -R, modul_paint.Screen.H + R)

    End Function

    ''' <summary>
    ''' A box is rejected only when both corners lie beyond the same screen edge, so a box larger
    ''' than the screen that covers it still counts as visible.
    ''' </summary>
    Public Function On_SCR(B As BoundingBox) As Boolean
        Dim P As Point4D = P2S(B.MinCorner)
        Dim Q As Point4D = P2S(B.MaxCorner)
        If (P.X < 0) AndAlso (Q.X < 0) Then Return False
        If (P.Y < 0) AndAlso (Q.Y < 0) Then Return False
        If (P.X > modul_paint.Screen.W) AndAlso (Q.X > modul_paint.Screen.W) Then Return False
        If (P.Y > modul_paint.Screen.H) AndAlso (Q.Y > modul_paint.Screen.H) Then Return False

        Return True

    End Function

    'Maße

    Public Function SCR_Dist(V As Double) As Single
        Return CSng(V * modul_paint.Screen.Z)
    End Function

    Public Function Dist_SCR(V As Double) As Single
        Return CSng(V / modul_paint.Screen.Z)
    End Function

    ''' <summary>
    ''' Taking the absolute value keeps the length positive even when V or Z is negative.
    ''' </summary>
    Public Function SCR_Dist_ABS(V As Double) As Double
        Return Math.Abs(V * modul_paint.Screen.Z)
    End Function

    'Klicktoleranz

    Public Function SCR_Dist(P As Point4D, Q As Point4D) As Double
        SCR_Dist = SCR_Dist(_Punkt.Distance2D(P, Q))
    End Function

    ''' <summary>
    ''' A click counts as a hit when it lands within Abstand screen pixels of the target, 20 by
    ''' default.
    ''' </summary>
    Public Function Click_OK(P As Point4D, Q As Point4D, Optional Abstand As Double = 20) As Boolean
        Click_OK = SCR_Dist(P, Q) < Abstand
    End Function

    ''' <summary>
    ''' A model length is within tolerance when it spans fewer than 25 pixels.
    ''' </summary>
    Public Function Click_OK(V As Double) As Boolean
        Click_OK = SCR_Dist(V) < 25
    End Function

    ''' <summary>
    ''' The same 25 pixels expressed in model units; for example, Z 5 gives 5.
    ''' </summary>
    Public Function Klicktoleranz_mm() As Double
        Klicktoleranz_mm = 25 / modul_paint.Screen.Z
    End Function

    Public Function Do_Paint(P As Point4D, Q As Point4D) As Boolean
        ' True only when the 3D distance between the points spans more than 2 pixels on screen.
        Do_Paint = (Distance3D(P, Q) * modul_paint.Screen.Z > 2)
    End Function

End Module
End Namespace
