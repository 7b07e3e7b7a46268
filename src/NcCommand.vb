Namespace Calleza
Public Class NcCommand
    Public Zeile As Integer
    Public P As _Punkt.Point4D
    Public Delta As _Punkt.Point4D
    Public Steps As Integer
    Public Sub New()

    End Sub

    Public Sub New(P As _Punkt.Point4D, F As Double, S As Double, Zeile As Integer, CMD As Boolean, Section As Integer, User_Int As Boolean, Add_Delay As Double, G00 As Boolean)
        Me.P = P
        Me.F = F
        Me.S = S
        Me.Zeile = Zeile
        Me.CMD = CMD
        Me.G00 = G00
        Me.Section = Section
        Me.Add_Delay = Add_Delay
        Me.User_Int = User_Int
    End Sub

    Public Sub New(P As _Punkt.Point4D, I As NcCommand)
        Me.New(P, I.F, I.S, I.Zeile, I.CMD, I.Section, I.User_Int, I.Add_Delay, I.G00)
    End Sub

    Public F As Single
    Public S As Single
    Public G00 As Boolean
    Public R_Soll As Short
    Public R_End As Short
    Public CMD As Boolean
    Public User_Int As Boolean
    Public Add_Delay As Single
    Public Section As Integer


    Public Function F_Axis(A As Axis) As Double
        ' Splits the feed onto axis A along the direction of Delta: Delta (3, 4) mm with F = 100
        ' gives 60 on the first axis and 80 on the second.
        Return Delta.InMillimeters(A) / _Punkt.VEC_L(Delta.InMillimeters) * F
    End Function

    Public Function L_Pos() As _Punkt.Point4D
        Return P - Delta.InMillimeters
    End Function

    Public Zeit As Single


    Public Stift As Byte


End Class


End Namespace
