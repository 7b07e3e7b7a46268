' Trims and upper-cases a command/value text pair, evaluates the value as a plain number, a length
' and a feed, then turns the length into Steps for each axis X to Z through CNC.MM2S.
Option Explicit On

Namespace Calleza
Public Class CommandValue
    Public CMD As String
    Public VAL As String
    Public PlainValue As Double
    Public LengthValue As Double
    Public FeedValue As Double
    Public Steps As Point4D
    Public Sub New(ByVal C As String, ByVal V As String)
        CMD = C.Trim.ToUpperInvariant
        VAL = V.Trim.ToUpperInvariant
        PlainValue = M_Matheval.Matheval(VAL, Unit2.None, 0, False)
        LengthValue = M_Matheval.Matheval(VAL, Unit2.Length, 0, False)
        FeedValue = M_Matheval.Matheval(VAL, Unit2.Feed, 0, False)
        For A = Axis.X To Axis.Z
            Steps(A) = Globale_Variablen.CNC.MM2S(LengthValue, A)
        Next
    End Sub
End Class
End Namespace
