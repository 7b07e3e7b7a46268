' Builds new lists with each element's Copy result in place of the element, keeping the order; an
' empty list gives an empty list.
Namespace Calleza
Module Kopieren
    Public Function Copy_Konturliste(L As List(Of Contour)) As List(Of Contour)
        Copy_Konturliste = New List(Of Contour)
        For Each k In L
            Copy_Konturliste.Add(k.Copy(False, False))
        Next
    End Function

    Public Function Copy_Konturliste(L As List(Of List(Of Contour))) As List(Of List(Of Contour))
        Copy_Konturliste = New List(Of List(Of Contour))
        For Each k In L
            ' Each inner list goes through the flat overload, so the outer list and every inner
            ' list are new.
            Copy_Konturliste.Add(Copy_Konturliste(k))
        Next
    End Function

    Public Function Copy_Bogenkonturliste(L As List(Of c_Bogenkontur)) As List(Of c_Bogenkontur)
        Copy_Bogenkonturliste = New List(Of c_Bogenkontur)
        For Each k In L
            Copy_Bogenkonturliste.Add(k.Copy())
        Next
    End Function
End Module
End Namespace
