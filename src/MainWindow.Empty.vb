Imports System.Management
Imports System.IO.Compression
Namespace Calleza
Partial Public Class mw
    Inherits System.Windows.Forms.Form

End Class
End Namespace
