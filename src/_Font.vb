Namespace Calleza
''' <summary>
''' Font of a glyph: name, bold, italic and the single-line flag. A class, so glyphs share one
''' object and are compared with Is.
''' </summary>
Public Class _Font

    Public FNT As String
    Public BLD As Boolean
    Public ITA As Boolean
    Public SLS As Boolean

    Public Sub New(F As BinaryFile)
        OS(F)
    End Sub

    Public Sub New(FNT As String, BLD As Boolean, ITA As Boolean, Optional SLS As Boolean = False)
        Me.FNT = FNT
        Me.BLD = BLD
        Me.ITA = ITA
        Me.SLS = SLS
    End Sub

    ''' <summary>
    ''' The field order is the file format and must stay the same for reading and writing.
    ''' </summary>
    Public Sub OS(F As BinaryFile)
        F.IOString(FNT)
        F.IOBool(BLD)
        F.IOBool(ITA)
        F.IOBool(SLS)
    End Sub

    Public Shared Operator <>(X As _Font, Y As _Font) As Boolean
        Return Not X = Y
    End Operator

    ''' <summary>
    ''' Equality ignores SLS, so a font that differs only in that flag matches the same cached
    ''' glyphs and kerning entries.
    ''' </summary>
    Public Shared Operator =(X As _Font, Y As _Font) As Boolean
        Return X.FNT = Y.FNT AndAlso X.ITA = Y.ITA AndAlso X.BLD = Y.BLD
    End Operator

End Class
End Namespace
