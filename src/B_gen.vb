' Turns an arc around centre C into a list of points. The point overload converts A and B into
' angles and a radius seen from C, then calls the angle overload. That overload picks a step angle
' from the radius and spreads Z evenly from start to end.
Namespace Calleza
Public Module Bögen
    Public Function Bogen(A As _Punkt.Point4D, B As _Punkt.Point4D, C As _Punkt.Point4D, Optional CW As Boolean = True) As List(Of _Punkt.Point4D)
        Return Bogen(Winkelfunktionen.Winkel(C, A), Winkelfunktionen.Winkel(C, B), C, _Punkt.Distance2D(C, A), _Punkt.Distance2D(C, A), CW, A.Z, B.Z)
    End Function


    Public Function Bogen(A As Double, B As Double, C As _Punkt.Point4D, RX As Double, RY As Double, Optional CW As Boolean = True, Optional Z_A As Double = 0, Optional Z_B As Double = 0, Optional L_Limit As Double = 5) As List(Of _Punkt.Point4D)
        Dim R As New List(Of _Punkt.Point4D)
        ' If either radius lies outside 0.01 to 1000000, an empty list is returned.
        If Not RX.I_Range(0.01, 1000000) OrElse Not RY.I_Range(0.01, 1000000) Then Return R


        Winkelfunktionen.Winkelkorrektur(A, B, CW)


        ' The step angle shrinks as the radius grows and is capped at 18°. It is also limited to
        ' L_Limit of arc length per step. For R = 100: 11/√100 = 1.1°, and the limit is
        ' 360/(2π·100/5) ≈ 2.86°, so 1.1° is kept.
        Dim Pkt_Grad As Double = mathematik.Min(11 * mathematik.Max(RX, RY) ^ -0.5, 18)
        Pkt_Grad = mathematik.Min(Pkt_Grad, 360 / (mathematik.Max(RX, RY) * 2 * Math.PI / L_Limit))

        If RX < 3 AndAlso RY < 3 Then Pkt_Grad /= 2
        If RX < 1 AndAlso RY < 1 Then Pkt_Grad /= 2

        ' The step count is rounded up to a multiple of four. For example, 90° at 1.1° gives 81.8
        ' steps, so 84 are used.
        Dim Anzahl_Pkt As Integer = CInt(Math.Ceiling((Math.Abs(B - A) / Pkt_Grad) / 4) * 4)
        Dim D_A As Double = (B - A) / Anzahl_Pkt
        Dim D_Z As Double = (Z_B - Z_A) / Anzahl_Pkt

        For I As Integer = 0 To Anzahl_Pkt - 1
            R.Add(New _Punkt.Point4D(C.X + Winkelfunktionen.Cos(A + I * D_A) * RX, C.Y + Winkelfunktionen.Sin(A + I * D_A) * RY, Z_A + D_Z * I, 0))
        Next

        ' The end point is added exactly at B, so the list holds one more point than there are
        ' steps.
        R.Add(New _Punkt.Point4D(C.X + Winkelfunktionen.Cos(B) * RX, C.Y + Winkelfunktionen.Sin(B) * RY, Z_B, 0))
        Return R
    End Function
End Module
End Namespace
