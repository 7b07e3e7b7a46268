' Rasterises one quadrant of a cutter at grid step Präzision, with Aufmass added to its radius.
' HeightMap holds heights ×100 as Short, and cells outside the circle stay 32767. Halbbreiten(I)
' ends as the largest J inside the circle for row I.
Namespace Calleza
Public Class _Fräser
    Public Radius, Halbbreiten() As Integer
    Public HeightMap()() As Short
    Public Flach As Boolean
    Sub New(T As String, Präzision As Double, Aufmass As Double)
        Flach = T_Typ(T, False) = ToolType.Normal
        Dim R As Double = T_R(T) + Aufmass
        ' The radius is in grid cells; for example, R 3 at step 0.5 gives 6.
        Me.Radius = R / Präzision
        ReDim_I16_2D(HeightMap, Me.Radius, Me.Radius, 32767)
        Halbbreiten = CreateIntArray(Me.Radius + 1, 0)
        For I = 0 To Me.Radius
            For J = 0 To Me.Radius
                Dim L As Double = VEC_L(I, J, 0) * Präzision
                If L <= R Then
                    HeightMap(I)(J) = T_R2Z(T, L - Aufmass, False, True, True) * 100
                    Halbbreiten(I) = J
                End If
            Next
        Next
    End Sub
End Class
End Namespace
