Namespace Calleza
Public Class TextEntry
    Public ID As String = ""
    Public TXT As String = ""
    Public Owned As Boolean = False 'Vom PC, nicht von der Hauptseite
    Public NeedsReview As Boolean = False
    Public USER As Integer = 0
    Public TIME As Integer = 0

    Sub New(ID As String, TXT As String)
        Me.ID = ID
        Me.TXT = TXT
        Owned = True
        USER = Lizenz.Hashcode
        ' CInt rounds the OLE date, so TIME holds whole days.
        TIME = CInt(Now.ToOADate)
    End Sub

    ''' <summary>
    ''' An entry that ships with the program (c_Sprache.Read_Res): no user and no time.
    ''' </summary>
    Sub New(ID As String, TXT As String, Owned As Boolean)
        Me.ID = ID
        Me.TXT = TXT
        Me.Owned = Owned
    End Sub

    Sub New(F As BinaryFile)
        ReadFields(F)
    End Sub


    Sub ReadFields(F As BinaryFile)
        With F
            .IOString(ID)
            .IOString(TXT)
            .IOBool(Owned)
            .IOBool(NeedsReview)
            ' USER and TIME are read only from file version 12106 on, so older files leave both at
            ' 0.
            If F.Version >= 12106 Then .IOInt(USER)
            If F.Version >= 12106 Then .IOInt(TIME)
        End With
    End Sub

End Class
End Namespace
