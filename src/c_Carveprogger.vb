' Turns contour C into G-code that reaches its depths in passes DPP apart, measured from Z_Start.
' Point depths are first snapped to nearby levels, and a point is inserted wherever a segment
' crosses a level. Z_LVL holds each point's current level index, and every visit to a point cuts
' to min(depth, level) and raises that index. FWD and BWD alternate over shared Z_LVL until a
' forward pass meets no capped point.
Namespace Calleza
Public Class c_Carveprogger
    Private K As New Contour, LVL() As Double, Z_LVL() As Integer, Z_Start As Double
    Sub New(C As Contour, DPP As Double, Z_Start As Double)
        Me.Z_Start = Z_Start
        ' Two spare levels above the deepest Z keep Z_LVL(I) in range after repeated increments.
        ' Example: max Z 2.5 and DPP 1 give N=5 and levels 0 to 5.
        Dim N As Integer = Math.Floor(C.P_Max.Z / DPP) + 3
        ReDim LVL(N)
        For I = 0 To N
            LVL(I) = I * DPP
        Next
        'Überspringer ausbügeln
        For I = 0 To C.Count - 1
            Dim J As Integer = LVL.Round_Index(C.Points(I).Z)
            ' Depths within 0.005 of a level are set exactly onto it, so no sliver pass is made
            ' for them.
            If Math.Abs(C.Points(I).Z - LVL(J)) < 0.005 Then C.Points(I).Z = LVL(J)
        Next
        'Parallelisieren
        K = New Contour
        For I = 0 To C.Count - 2
            Dim P = C.Points(I)
            K.Add(P)
            Dim S = C.Points(I + 1)
            Dim IP = LVL.Floor_Index(P.Z)
            Dim IE = LVL.Floor_Index(S.Z)
            Dim [IS] As Integer = Math.Sign(IE - IP)
            If IP <> IE Then
                ' Shifting the lower index keeps only the levels strictly crossed. Example: Z 0.5
                ' to 2.5 gives IP 0 and IE 2, becoming levels 1 and 2; from 2.5 down to 0.5 it
                ' gives levels 2 then 1.
                If [IS] = 1 Then IP += 1
                If [IS] = -1 Then IE += 1
                For J = IP To IE Step [IS]
                    Dim Z1 As Double = LVL(J) - P.Z
                    Dim Z2 As Double = LVL(J) - S.Z
                    Dim L As Double = Z1 / (S.Z - P.Z)
                    ' No point is inserted where a level equals an endpoint's Z. The inserted
                    ' point takes the interpolated position but its Z is set exactly to the level.
                    If Z1 <> 0 AndAlso Z2 <> 0 Then K.Add(New _Punkt.Point4D(_Linie.Interp_3D(New _Linie.Segment2(P, S), L), LVL(J), 0))
                Next
            End If
        Next
        ' The loop above stops before the final point, so it is appended here.
        Me.K.Add(C.Last)
        ReDim Z_LVL(Me.K.Count - 1)
        Init(Z_LVL, 1)
        Gcode.Anfahren(Me.K.First, False, False)
        Gcode.RapidMoveZ(Z_Start - 0.5)
        Dim I0 As Integer = 0
        Do
            I0 = FWD(I0)
            If I0 = -1 Then Exit Do
            I0 = BWD(I0)
        Loop
        Gcode.G00_Sicher(False)
    End Sub
    Private Function FWD(I As Integer) As Integer
        Dim SP As Boolean = False
        For I = I To K.Count - 1
            Dim P = Me.K.Points(I)
            Dim I0 = LVL(Z_LVL(I))
            Dim I1 = mathematik.Min(P.Z, I0)
            ' After a capped point has been cut, the first point already above its cap ends the
            ' forward run one point back, where BWD resumes.
            If SP AndAlso I1 <> I0 Then
                Return mathematik.Max(I - 1, 0)
            End If
            If I1 = I0 Then SP = True
            Gcode.G01_XYZ(P, Z_Start + I1, True)
            Z_LVL(I) += 1
        Next
        ' Returning -1 when no point was capped ends the pass loop.
        If SP Then
            Return Me.K.Count - 1
        Else
            Return -1
        End If
    End Function
    Private Function BWD(I As Integer) As Integer
        Dim I0 As Integer = -1
        For J = 0 To I
            ' BWD returns to the first point that has reached or passed its previous level, and
            ' recuts back to there.
            If K.Points(J).Z = LVL(Z_LVL(J) - 1) Then
                I0 = mathematik.Max(J, 0)
                Exit For
            End If
            If K.Points(J).Z > LVL(Z_LVL(J) - 1) Then
                I0 = mathematik.Max(J - 1, 0)
                Exit For
            End If
        Next
        For I = I To I0 Step -1
            Dim Z1 As Double = mathematik.Min(K.Points(I).Z, LVL(Z_LVL(I)))
            Gcode.G01_XYZ(K.Points(I), Z_Start + Z1, True)
            Z_LVL(I) += 1
        Next
        Return I0
    End Function
End Class
End Namespace
