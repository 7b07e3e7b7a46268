' Turns semicolon-separated number text into a list of doubles and finds the index of the list
' entry closest to a given value.
Namespace Calleza
Public Module doublelisten
  Public Function Doubleliste_From_Str(ByVal S As String) As List(Of Double)
    Dim L As New List(Of Double)
    For Each S1 As String In S.Split(";"c)
      If S1 = "" Then Continue For
      ' Commas become dots before parsing with EN_US, so "1,5;2" yields 1.5 and 2.
      L.Add(Double.Parse(S1.Replace(",", "."), Globalization.NumberStyles.Float, Konstanten.EN_US))
    Next
    Return L
  End Function
  Public Function Doublelist_Nearest_Index(ByVal L As List(Of Double), ByVal V As Double) As Integer
    Dim I As Integer
    Dim D As Double = Double.MaxValue
    For Z As Integer = 0 To L.Count - 1
      Call IIF_L(Math.Abs(L(Z) - V), D, I, Z)
    Next
    Return I
  End Function
End Module
End Namespace
