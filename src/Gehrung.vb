' Toggles a miter item on the snapped line under the mouse. The line is first oriented by the snap
' direction. If a miter item already lies on the same line within 0.001, it is deleted; otherwise
' the new item is added.
Namespace Calleza
Module Gehrung
    Public Sub Gehrung_Neu(AB As Boolean)
        PS.Mausklick(Maus.EndPoint)
        If PS.Eingerastet Then
            Dim L As Segment2 = PS.Gerade
            If PS.Dir = 1 Then L = Umdrehen(L)
            Dim I As New MachiningItem(ContourKind.Gehrung, New Contour(L), False, 0, False, False, "", Double.MinValue, "") : I.Gehrung = dlg_Gehrung.Neu(I, AB)
            For Each Item As MachiningItem In OBJ.Items
                Item.Selected = Item.Kind = ContourKind.Gehrung AndAlso XY_Identisch(Item.Outline.Line(0), L, 0.001, False)
            Next
            If OBJ.Count_Selected = 0 Then
                OBJ.Items.Add(I)
            Else
                OBJ.Del_SEL()
            End If
        End If
    End Sub
End Module
End Namespace
