' Builds a quarter-footprint height grid of a cutter in precision-sized cells, with a half-width
' per column, from one Arbeitsgang in the constructor; c_Tiefe stores a depth level with its
' previous level.
Namespace Calleza
Public Class c_Fräser
    Public R As Int32
    Public BMP()() As Short
    Public Halbbreiten() As Int32
    Public Flach As Boolean
    Public Sub New(ByVal AG As c_Arbeitsgang)
        Flach = T_Typ(AG.Tool, False) = _TT.Normal
        ' The quotient is rounded to Int32. For example, R_Calc 5 at Präzision 0.5 gives R = 10.
        R = AG.R_Calc() / AG.Präzision
        ReDim_I16_2D(BMP, R, R, 32767)
        Halbbreiten = AC_I32(R + 1, 0)

        For x As Int32 = 0 To R
            For y As Int32 = 0 To R
                Dim d As Double = VEC_L(x, y, 0) * AG.Präzision
                ' Cells beyond the cutter radius keep the 32767 fill. Heights are scaled by 100 to
                ' fit Short.
                If d <= AG.R_Calc Then BMP(x)(y) = T_R2Z(AG.Tool, d - AG.Aufmass, False, True) * 100
                SIT(Halbbreiten(x), BMP(x)(y) <> Int16.MaxValue, y)
            Next
        Next
    End Sub
End Class
Public Class c_Tiefe
    Public Z As Double
    Public LZ As Double
    Public DPP As Double
    Public Last_Level As Boolean = False
    Public Function DZ() As Double
        ' Step down from the previous level.
        Return Z - LZ
    End Function
    Public Sub New(ByVal Z As Double, ByVal LZ As Double, ByVal DPP As Double)
        Me.Z = Z
        Me.LZ = LZ
        Me.DPP = DPP
    End Sub
End Class
End Namespace
