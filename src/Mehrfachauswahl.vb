' Keeps the list of entries picked in a multiple selection, each with a mouse hit area, and finds
' the entry under a given point. Reset empties the list, clears the highlight index and, in
' selection mode, calls OBJ.Untemp_All.
Imports Calleza

Namespace Calleza
Public Class SelectedItem
    Public Item As MachiningItem = Nothing
    Public Item_Index As Integer = -1
    Public List_Index As Integer = -1
    Public Mouse_Area As New BoundingBox
    Public Abstand As Double = Double.MaxValue

    Sub New()
    End Sub
    ''' <summary>
    ''' Item stays Nothing when I_Range rejects the index for OBJ.Items; both indices are stored
    ''' either way.
    ''' </summary>
    Sub New(Item_Index As Integer, List_Index As Integer)
        If Item_Index.I_Range(OBJ.Items) Then Item = OBJ.Items(Item_Index)
        Me.Item_Index = Item_Index
        Me.List_Index = List_Index
    End Sub
End Class

Public Module Mehrfachauswahl
    Public Multiselect_Basepoint As _Punkt.Point4D

    Public Multiselect_Items As New List(Of SelectedItem)
    Public Multiselect_Last_Highlight As Integer = -1

    Public Function Get_Multiselect_Item(P As _Punkt.Point4D) As SelectedItem
        Try
            If Multiselect_Items Is Nothing Then Return New SelectedItem
            ' Only the first entry whose area contains the point, after P2S conversion, is
            ' returned, and its Abstand is set to 0 on the list entry itself.
            For Each II In (From XX In Multiselect_Items Where XX.Mouse_Area.Inside(P2S(P), 0))
                II.Abstand = 0
                Return II
            Next
            Return New SelectedItem
        Catch ex As Exception
            Return New SelectedItem
        End Try
    End Function

    Public Sub Multiselect_Reset()
        Multiselect_Items.Clear()
        Multiselect_Last_Highlight = -1
        If WorkMode = MachiningMode.Selektieren Then OBJ.Untemp_All()
    End Sub

End Module
End Namespace
