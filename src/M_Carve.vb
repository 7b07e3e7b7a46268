' Keeps the shared Carvemode in step with the mouse and paints direction arrows along a contour
' for the chosen side. Carvemode is Both when SCR_Dist of the mouse's distance to Vorschau is
' below 10, otherwise Left or Right of it. The overlay is redrawn only when the mode actually
' changes.
Namespace Calleza
Public Module m_Carve

    'Nach links / rechts bzw. beides
    Public Carvemode As LeftRight

    Public Sub Carve_Mousemove()
        Dim CV As LeftRight = Carvemode
        If SCR_Dist(Vorschau.Abstand(Maus.EndPoint, Double.MaxValue)) < 10 Then Carvemode = LeftRight.Both : GoTo N
        If Vorschau.Punkt_Links(Maus.EndPoint) Then Carvemode = LeftRight.Left : GoTo N
        Carvemode = LeftRight.Right
N:      If Carvemode <> CV Then Neuzeichnen(PreviewOptimization.Overlay, "")
    End Sub

    Public Sub Carve_Temp_Paint(ByVal G As Graphics, ByVal K As Contour, ByVal Dir As LeftRight)
        Dim Span As Double = K.Länge
        ' About SCR_Dist(Span)/50 arrows, never fewer than one; e.g. if SCR_Dist gives 200, Step1
        ' = Span/4 and arrows sit at Span/8, 3Span/8, 5Span/8 and 7Span/8.
        Dim Step1 As Double = Span / Max(SCR_Dist(Span) / 50, 1)
        ' A zero-length contour gives a zero step, which would never advance the loop.
        If Step1 = 0 Then Exit Sub
        For I As Double = Step1 / 2 To Span Step Step1
            Dim P As Point4D = K.Interpolationspunkt_Absolut(I - 0.01)
            Dim Q As Point4D = K.Interpolationspunkt_Absolut(I)
            Dim S As Point4D = K.Interpolationspunkt_Absolut(I + 0.01)
            Draw_Richtung(G, P, Q, S, PickInt(Dir = LeftRight.Left, 180, 0), 20)
            If Dir = LeftRight.Both Then Draw_Richtung(G, P, Q, S, 180, 20)
        Next
    End Sub

End Module
End Namespace
