' Holds one module-wide Boolean flag, False at start, readable and settable anywhere.
Namespace Calleza
Public Module DxfModule
   Public Flag_Set_Nullpunkt As Boolean = False
End Module
End Namespace
