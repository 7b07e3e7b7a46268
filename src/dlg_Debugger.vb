' Declares an empty public class in the Calleza namespace, with no members or behavior.
Namespace Calleza
Public Class dlg_Debugger

End Class
End Namespace
