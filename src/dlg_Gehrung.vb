' Dialog whose inputs drive the Gehrung of every machining item of that kind. Showing it switches
' to Gehrung mode, lays out the panel and rebuilds all such items from the input values, and
' hiding it returns to selection mode. Global change events route to delete, close or rebuild.
Namespace Calleza
Public Class dlg_Gehrung

    Private Sub Dialog_Load() Handles Me.Load
        ' Removing before adding keeps a single subscription if Load runs again, so one change
        ' never triggers two rebuilds.
        RemoveHandler Global_Events.Change, AddressOf Global_Change
        AddHandler Global_Events.Change, AddressOf Global_Change
    End Sub
    Private Sub Global_Change(ByVal e As eInfo)
        ' Changes raised while Updating is set are skipped to avoid re-entrant rebuilds.
        If Updating Then Exit Sub
        If EV_Filter(e, "MI_") Then Exit Sub
        Select Case e.ControlText

            Case "Delete"
                Delete()

            Case "OK"
                Me.Close()

            Case Else
                Aktualisieren()

        End Select

    End Sub
    Private Sub Dialog_VisibleChanged(ByVal o As Object, ByVal e As System.EventArgs) Handles Me.VisibleChanged
        If Not Me.Visible Then
            AM_Start(MachiningMode.Selektieren)
        Else
            AM_Start(MachiningMode.Gehrung)


            Update_Layout()

            Aktualisieren()
        End If

    End Sub
    Private Sub Delete()
        For Each I As MachiningItem In OBJ.Items
            ' Overwrites every item's selection so Del_SEL removes exactly the Gehrung items.
            I.Selected = I.Kind = ContourKind.Gehrung
        Next
        OBJ.Del_SEL()
        Neuzeichnen(PreviewOptimization.Normal, "")
    End Sub

    Private Sub Aktualisieren()

        For Each I As MachiningItem In OBJ.Items

            If I.Kind <> ContourKind.Gehrung Then Continue For

            ' Keeps each item's current Mirrored flag; all other parameters come from the inputs.
            I.Gehrung = Neu(I, I.Gehrung.Mirrored)
            I.Selected = True

        Next

        Neuzeichnen(PreviewOptimization.Normal, "")

    End Sub

    Public Function Neu(ByVal Item As MachiningItem, ByVal AB As Boolean) As _Gehrung
        Return New _Gehrung(Item, AB, MI_UD_Thickness.Value, MI_UD_Teilung.Value, MI_UD_Rand.Value, MI_UD_Top.Value, BottomBevelInput.Value, MI_UD_Spiel.Value)
    End Function

    Private Sub Update_Layout()
        ControlFactory.Grid_Layout(MainPanel, "RS", Nothing)
        ControlFactory.U(MainPanel, 0, 0, -1, -1, TriState.UseDefault, TriState.UseDefault, Nothing, Nothing, "NONE")

        ControlFactory.Adjust_ClientSize(Me, False)
    End Sub

End Class
End Namespace
