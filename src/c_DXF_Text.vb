' Holds a text string with its 4D position and a label, all set by the constructor.
Namespace Calleza
Public Class c_DXF_Text
   Public Content As String = ""
   Public Position As _Punkt.Point4D
   Public Label As String
   Sub New(S As String, P As _Punkt.Point4D, L As String)
      Me.Content = S : Me.Position = P : Me.Label = L
   End Sub
End Class
End Namespace
