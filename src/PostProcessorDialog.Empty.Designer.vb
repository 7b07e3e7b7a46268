Namespace Calleza
Partial Class PostProcessorDialog
    Inherits DialogBase

End Class
End Namespace
