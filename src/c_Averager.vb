' Collects samples per period tag P. When P changes, the closed period sets Value to the mean, or
' in FREQ mode to SUM per 10000 units of T_SUM, so 200 over 40000 gives 50. IsValid turns True on
' the fourth rollover.
Namespace Calleza
Public Class c_Averager
  Public FREQ As Boolean = False
  Public Value As Double = 0
  Public IsValid As Boolean = False
  Public SUM As UInteger = 0
  Public Min, Max As Integer
  Public SampleCount As Integer
  Dim PER As Integer = Integer.MinValue
  Dim T_SUM, CNT As Integer
  Public Function Valid_Result() As Boolean
    ' In FREQ mode, changes of P are ignored until SUM or T_SUM is large enough.
    Return Not FREQ OrElse SUM > 100 OrElse T_SUM > 50000
  End Function
  Public Sub Add(I As UInteger, P As Integer, T As Integer)
    If P <> PER AndAlso PER <> -1 AndAlso Valid_Result() Then
      Calc()
      Clear(P) : If CNT < 3 Then CNT += 1 Else IsValid = True
    End If
    SUM += I : IntHelpers.SetLowerIf(Min, I) : IntHelpers.SetHigher(Max, I) : T_SUM += T : SampleCount += 1
  End Sub
  Public Sub Clear(P As Integer)
    PER = P : SUM = 0 : T_SUM = 0 : SampleCount = 0
    Min = Integer.MaxValue : Max = Integer.MinValue
  End Sub
  Public Sub Calc()
    If SampleCount > 0 AndAlso T_SUM > 0 Then
      If FREQ Then
        Value = SUM * (10000 / T_SUM)
      Else
        Value = SUM / SampleCount
      End If
    End If
  End Sub
End Class
End Namespace
