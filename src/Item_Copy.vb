' Looks texts up by Id and removes every text that no item in OBJ.Items references.
Namespace Calleza
Public Module Item_Copy
    Public Text_ID_OLD_NEW As New Dictionary(Of String, String)

    Function Text_Find(ByVal ID As String) As c_Text
        Return Texte.Find(Function(x) x.Id = ID)
    End Function

    Public Sub Texte_Bereinigen()
        ' Walks backward so RemoveAt never shifts the entries still to be checked.
        For tt = Texte.Count - 1 To 0 Step -1
            If Not OBJ.Items.Any(Function(x) x.Text_ID = Texte(tt).Id) Then
                Texte.RemoveAt(tt)
            End If
        Next
    End Sub
End Module
End Namespace
