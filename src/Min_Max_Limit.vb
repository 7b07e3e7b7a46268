' Clamping and minimum/maximum helpers for Double, Integer and Byte. The Lim functions return the
' bounded value, while Limit_ME, Min_Me and Max_Me overwrite their ByRef argument. Double variants
' also map NaN to a bound, because NaN fails every comparison.
Namespace Calleza
Module Min_Max_Limit
  Public Function Min(A As Double, B As Double) As Double
    If A > B Then Min = B Else Min = A
  End Function

  Public Function Min(A As Integer, B As Integer) As Integer
    If A > B Then Min = B Else Min = A
  End Function

  Public Function Min(A As Byte, B As Byte) As Byte
    If A > B Then Min = B Else Min = A
  End Function

  Public Function Max(A As Double, B As Double) As Double
    If A < B Then Max = B Else Max = A
  End Function

  Public Function Max(A As Integer, B As Integer) As Integer
    If A < B Then Max = B Else Max = A
  End Function

  Public Function Lim(V As Double, Min As Double, Optional Max As Double = Double.MaxValue) As Double
    ' NaN returns Min, so Lim(NaN, 0, 5) is 0. If Min exceeds Max, a low V returns Min without the
    ' Max check, so Lim(3, 5, 2) is 5.
    If V < Min OrElse Double.IsNaN(V) = True Then Lim = Min : Exit Function
    If V > Max Then Lim = Max : Exit Function

    Lim = V
  End Function

  Public Function Lim(V As Integer, Min As Integer, Optional Max As Integer = Integer.MaxValue) As Integer
    If V < Min Then Lim = Min : Exit Function
    If V > Max Then Lim = Max : Exit Function

    Lim = V
  End Function


  Public Function Lim(V As Byte, Min As Byte, Optional Max As Byte = Byte.MaxValue) As Byte
    If V < Min Then Lim = Min : Exit Function
    If V > Max Then Lim = Max : Exit Function

    Lim = V
  End Function

  ' Speedoptimierte Version
  Public Sub Limit_ME(ByRef D As Double, Min As Double, Optional Max As Double = Double.MaxValue)
    ' Both checks always run, so with Min above Max the result ends at Max, unlike Lim.
    If D < Min OrElse Double.IsNaN(D) = True Then D = Min
    If D > Max Then D = Max
  End Sub

  ' Speedoptimierte Version
  Public Sub Limit_ME(ByRef v As Byte, Min As Byte, Optional Max As Byte = Byte.MaxValue)
    If v < Min Then v = Min
    If v > Max Then v = Max
  End Sub

  ' Speedoptimierte Version
  Public Sub Limit_ME(ByRef v As Integer, Min As Integer, Optional Max As Integer = Integer.MaxValue)
    If v < Min Then v = Min
    If v > Max Then v = Max
  End Sub

  Public Sub Min_Me(ByRef v As Double, Min As Double)
    If v < Min OrElse Double.IsNaN(v) = True Then v = Min
  End Sub

  Public Sub Max_Me(ByRef v As Double, Max As Double)
    ' NaN becomes Max here, while Min_Me turns it into Min.
    If v > Max OrElse Double.IsNaN(v) = True Then v = Max
  End Sub
End Module
End Namespace
