' Holds one buffered motion step: the 4D delta, the source line in Zeile (-1 when unset), a PWM
' byte, Restzeit, and the Acc_Dec_Dir and Length bytes.
Namespace Calleza
Public Class c_CNC_Buffer_Item
    Public Acc_Dec_Dir As Byte

    Public Length As Byte
    Public Delta As Point4D
    Public Zeile As Integer = -1
    Public PWM As Byte = 0
    Public Restzeit As Double = 0

    Public Sub New(Delta As Point4D, Zeile As Integer, Acc_Dec_Dir As Byte, Length As Byte, PWM As Byte, Restzeit As Double)
        Me.Delta = Delta
        Me.Zeile = Zeile
        Me.Acc_Dec_Dir = Acc_Dec_Dir
        Me.Length = Length
        Me.PWM = PWM
        Me.Restzeit = Restzeit
    End Sub
End Class
End Namespace
