' Describes one layer by file, name and enabled and visible flags, and passes those four fields
' through a BinaryFile with Serialize.
Namespace Calleza
Public Class _Layer
    Public Datei As String = ""
    Public Name As String = ""
    Public Enabled As Boolean = True
    Public Visible As Boolean = True
    Public Altindex As Integer = -1

    ''' <summary>
    ''' VIS sets both Enabled and Visible.
    ''' </summary>
    Public Sub New(Datei As String, Name As String, VIS As Boolean)
        Me.Datei = Datei
        Me.Name = Name
        Enabled = VIS
        Me.Visible = VIS
    End Sub


    Public Sub New(F As BinaryFile)
        Serialize(F)
    End Sub


    ''' <summary>
    ''' Call order fixes the record layout, which the BinaryFile constructor also runs; Altindex is
    ''' left out.
    ''' </summary>
    Public Sub Serialize(F As BinaryFile)

        F.IOString(Datei)
        F.IOString(Name)
        F.IOBool(Enabled)
        F.IOBool(Visible)

    End Sub

End Class
End Namespace
