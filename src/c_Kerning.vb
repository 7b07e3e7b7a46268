Namespace Calleza
''' <summary>
''' Cached kerning of a letter pair: the distance of B from A's right edge for one font and
''' character width.
''' </summary>
Public Class c_Kerning

    Public A As Char
    Public B As Char
    Public Font As _Font
    Public Char_Width As Double
    Public Kerning As Double

    Public Sub New(F As BinaryFile)
        OS(F)
    End Sub

    Public Sub New(A As Char, B As Char, Font As _Font, Char_Width As Double, Kerning As Double)
        Me.A = A
        Me.B = B
        Me.Font = Font
        Me.Char_Width = Char_Width
        Me.Kerning = Kerning
    End Sub

    ''' <summary>
    ''' The field order is the file format and must stay the same for reading and writing.
    ''' </summary>
    Public Sub OS(F As BinaryFile)
        F.IOString(A)
        F.IOString(B)
        If F.IsReading Then Font = New _Font(F) Else Font.OS(F)
        F.IODouble(Char_Width)
        F.IODouble(Kerning)
    End Sub

    Public Shared Operator <>(X As c_Kerning, Y As c_Kerning) As Boolean
        Return Not X = Y
    End Operator

    ''' <summary>
    ''' Same letter pair, font (without SLS) and character width; the Kerning value is not
    ''' compared, so a search entry with Kerning 0 finds the cached one.
    ''' </summary>
    Public Shared Operator =(X As c_Kerning, Y As c_Kerning) As Boolean
        Return X.A = Y.A AndAlso X.B = Y.B AndAlso X.Font = Y.Font AndAlso X.Char_Width = Y.Char_Width
    End Operator

End Class
End Namespace
