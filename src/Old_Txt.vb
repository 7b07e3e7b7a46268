' Holds one module-wide list of _Char, Nothing until assigned.
Imports System.IO.Compression
Namespace Calleza
Public Module Old_Txt
    Public Old_Text As List(Of _Char)
End Module
End Namespace
