' Keeps names for numeric values, each keyed by the value rounded to ten decimals together with a
' translated unit, and stores them in settings under numbered keys.
Namespace Calleza
Public Class c_Fractions
  Private L As New List(Of NamedFraction)
  Public Sub New()
  End Sub
  Private Class NamedFraction
    Public Name As String = ""
    Public Value As Double = 0
    Public Unit As Unit2 = Unit2.None
    Public Sub New(S As c_Setting, Item As Integer)
      IO(S, Item)
    End Sub
    Public Sub New(Name As String, Value As Double, Unit As Unit2)
      Me.Name = Name
      Me.Value = Value
      Me.Unit = Unit
    End Sub
    Public Sub IO(Settings As c_Setting, Item As Integer)
      Settings.ReadWriteString(Name,    "Fraction name "  & (Item + 1))
      Settings.ReadWriteDouble(Value,   "Fraction value " & (Item + 1), Double.MinValue, Double.MaxValue, False)
      Settings.ReadWriteDouble(Unit,    "Fraction unit "  & (Item + 1), Double.MinValue, Double.MaxValue, False)
    End Sub
  End Class
  Private Function Get_Item(V As Double, U As Unit2) As NamedFraction
    For Each I As NamedFraction In L
      If I.Value = V AndAlso I.Unit = U Then Return I
    Next
    Return Nothing
  End Function
  Public Sub Add(Name As String, V As Double, U As Unit2)
    ' Add and Check must round and translate alike or a stored value would never match again; an
    ' entry with the same key is replaced, and Remove does nothing when none exists.
    V = Math.Round(V, 10)
    U = EH.Translate_Unit(U)
    L.Remove(Get_Item(V, U))
    L.Add(New NamedFraction(Name, V, U))
  End Sub
  Public Function Check(V As Double, U As Unit2) As String
    V = Math.Round(V, 10)
    U = EH.Translate_Unit(U)
    Dim I As NamedFraction = Get_Item(V, U)
    If I Is Nothing Then Return ""
    Return I.Name
  End Function
  Public Sub IO(S As c_Setting)
    If S.Reading Then
      ' Reads entries numbered from 1 up to the first missing name key, at most 1000, appending to
      ' the current list.
      For I As Integer = 0 To 999
        If S.Values.ContainsKey("Fraction name " & (I + 1)) = False Then Exit For
        L.Add(New NamedFraction(S, I))
      Next
    Else
      For I As Integer = 0 To L.Count - 1
        L(I).IO(S, I)
      Next
    End If
  End Sub
End Class
End Namespace
