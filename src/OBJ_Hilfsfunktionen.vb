Namespace Calleza
Module OBJ_Hilfsfunktionen
    ''' <summary>
    ''' Gibt die Konturenliste der List_Carve zurück
    ''' </summary>
    ''' <param name="L">Liste der Carves</param>
    ''' <param name="T">Text des verwendeten Fräsers</param>
    ''' <param name="Räumbedarf">Falls nur die mit Räumbedarf erforderlichen Konturen zurückgegeben werden sollen</param>
    Public Function List_Carvekonturen(ByVal L As List(Of MachiningItem), ByVal T As String, Optional ByVal Räumbedarf As Boolean = False) As List(Of Contour)
        Dim KListe As New List(Of Contour)
        For Each E As MachiningItem In L
            ' With Räumbedarf set, items without Carve_Req_Räumen are skipped; the order of L is
            ' kept.
            If Räumbedarf AndAlso Not E.Carve_Req_Räumen Then
                Continue For
            End If
            ' Z values come from tool T and the item's Tiefe_Ist.
            KListe.Add(E.OffsetOutline.AssignZFromTool(T, E.Tiefe_Ist))
        Next
        Return KListe
    End Function
End Module
End Namespace
