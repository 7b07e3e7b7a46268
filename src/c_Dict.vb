' Stores string pairs in memory, with typed accessors that write booleans as "yes"/"no" and
' doubles as G17 text. SyncFile reads all pairs from a BinaryFile, or writes them as a count
' followed by key/value strings.
Namespace Calleza
Public Class c_Dict
    Private Items As New Dictionary(Of String, String)
    Public Function GetBool(Key As String, Optional Std As Boolean = False) As Boolean
        ' A missing key yields Std. A stored value is converted with To_B using False as its
        ' fallback.
        If Items.ContainsKey(Key) Then Return Items(Key).To_B(False)
        Return Std
    End Function
    Public Sub SetBool(Key As String, V As Boolean)
        SetString(Key, V.PickString("yes", "no"))
    End Sub
    Public Function GetDouble(Key As String, Optional Std As Double = Nothing) As Double
        ' The value is parsed with Unit2.None. Std's default of Nothing means 0.
        If Items.ContainsKey(Key) Then Return ParseValue(Items(Key), Unit2.None, 0)
        Return Std
    End Function
    Public Sub SetDouble(Key As String, V As Double)
        ' G17 keeps enough digits that GetDouble reads back the same double.
        SetString(Key, V.ToString("G17"))
    End Sub
    Public Function GetString(Key As String, Optional Std As String = "") As String
        If Items.ContainsKey(Key) Then Return Items(Key)
        Return Std
    End Function
    Public Sub SetString(Key As String, V As String)
        ' An existing key is overwritten in place, because Dictionary.Add throws on a duplicate
        ' key.
        If Items.ContainsKey(Key) Then
            Items(Key) = V
            Return
        End If
        Items.Add(Key, V)
    End Sub

    Public Sub SyncFile(Datei As String, R As Boolean)
        With New BinaryFile(Datei, R, False, False, True)
            If .Invalid Then Return
            If .IsReading Then
                For I = 0 To .ReadInt - 1
                    ' Arguments are evaluated left to right, so the key is read before the value.
                    ' A key already held in Items makes Add throw.
                    Items.Add(.ReadString, .ReadString)
                Next
            End If
            If .IsWriting Then
                ' The count comes first because the reading branch uses it to know how many pairs
                ' follow.
                .IOInt(Items.Count)
                For Each KV In Items
                    .IOString(KV.Key)
                    .IOString(KV.Value)
                Next
            End If
            .Close()
        End With
    End Sub
End Class
End Namespace
