' Holds one public shared Boolean, Flag_ESC, which starts out False.
Namespace Calleza
Public Module Flags


	Public Flag_ESC As Boolean = False

End Module
End Namespace
