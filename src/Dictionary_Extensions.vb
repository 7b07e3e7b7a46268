' Counters on Double-keyed dictionaries: Inc starts a new key at 1 or adds one, while Change sets
' a value and inserts absent keys.
Namespace Calleza
Module Dictionary_Extensions
   <Runtime.CompilerServices.Extension()>
   Public Sub Inc(D As Dictionary(Of Double, Integer), Key As Double)
      If D.ContainsKey(Key) Then D(Key) += 1 Else D.Add(Key, 1)
   End Sub
   Public Sub Change(D As Dictionary(Of Double, Integer), Key As Double, V As Integer)
      If D.ContainsKey(Key) Then D(key) = V Else D.Add(key, V)
   End Sub
End Module
End Namespace
