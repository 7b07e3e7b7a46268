Namespace Calleza
Partial Public Class CncSettingsDialog
    Inherits DialogBase

End Class
End Namespace
