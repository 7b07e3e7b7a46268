' Lists the drawing's layers grouped by source file, with hide, lock and delete checkboxes. It
' applies each click to DXF and redraws the preview. Hovering over a row highlights that layer or
' file, and leaving the list clears the highlight.
Namespace Calleza
Public Class dlg_Layers
	Inherits DialogBase
	Private Sub dlg_Layers_Load() Handles Me.Load
		' Removing the handler first keeps repeated loads from subscribing twice.
		RemoveHandler Global_Events.Forward, AddressOf OnRowPreview
		AddHandler Global_Events.Forward, AddressOf OnRowPreview
	End Sub
	Public Overloads Sub Anzeigen()
		Anzeigen(mw, False, False)
		Update_Liste()
	End Sub
	Public Sub Update_Liste()
		' When no layers are left, for example after the last one is deleted, the dialog closes.
		If DXF.Layers.Count = 0 Then
			Close()
			Exit Sub
		End If
		With LL_LST_Layers
			.Clear()
			Dim S1 = New c_Spalten_Def(New LayoutCellType(0) {}, {-1}, {"DATEI"}, New Boolean(0) {})
			Dim S2 = New c_Spalten_Def({LayoutCellType.CHK, LayoutCellType.CHK, LayoutCellType.CHK, LayoutCellType.TXT}, {21, 21, 21, -1}, {"HIDDEN", "LOCKED", "DELETE", "NAME"}, New Boolean(3) {})
			S2.Def_Pics(0, {BMP_Auge_N, BMP_Auge_Y})
			S2.Def_Pics(1, {BMP_Lock_O, BMP_Lock_C})
			S2.Def_Pics(2, {BMP_Delete, BMP_Delete})
			Dim ALTDATEI = "NONE"
			For Each Layer In DXF.Layers
				' A file header row is added whenever Was_Diff reports a change from the previous
				' layer's file, starting from "NONE".
				If Strings.Was_Diff(ALTDATEI, Layer.Datei) Then
					.Add_Zeile(S1, {Layer.Datei}, 0, Layer.Datei, Layer, 0, Nothing, "", True)
				End If
				' The values are inverted, so a hidden layer shows its HIDDEN box as yes and a
				' disabled layer shows LOCKED as yes.
				.Add_Zeile(S2, {Layer.Visible.PickString("no", "yes"), Layer.Enabled.PickString("no", "yes"), "", Layer.Name}, 20, "", Layer, 0, Nothing, "", True)
			Next
			' At most 20 rows are shown at once.
			.Linecount = Min(.Zeilen.Count, 20)
		End With
		Grid_Layout(Me, "RS", Nothing)
	End Sub

	Public Sub OnLayerChanged(e As eInfo) Handles LL_LST_Layers.Changed
		If EV_Filter(e, "") Then Exit Sub
		DXF.Unhighlight_All()
		Dim Layer = DirectCast(e.Tag_O, _Layer)
		Select Case e.Spalte_Tag_S
			Case "HIDDEN"
				' A right click applies the change to every layer. Hiding a layer also locks it.
				For Each L In DXF.Layers.Where(Function(x) x Is Layer OrElse e.Button = MouseButtons.Right)
					L.Visible = Not e.Aktiv
					L.Enabled.SetIfTrue(L.Visible = False, False)
				Next
			Case "LOCKED"
				For Each L In DXF.Layers.Where(Function(x) x Is Layer OrElse e.Button = MouseButtons.Right)
					L.Enabled = Not e.Aktiv
					' Unlocking a layer also makes it visible again.
					L.Visible.SetIfTrue(L.Enabled, True)
				Next
			Case "DELETE"
				DXF.Delete_Layer(DXF.Layers.IndexOf(Layer), True)
			Case "NAME"
				DXF.Select_Layer(Layer, False)
			Case "DATEI"
				DXF.Select_File(Layer)
		End Select
		Update_Liste()
		DXF.Update_Layers()
		Neuzeichnen(PreviewOptimization.Normal, "")
	End Sub
	Public Sub OnRowPreview(e As eInfo)
		' Reacts only to row-preview events from this list that carry a layer.
		If Strings.Ungleich(e.Name, "LL_LST_Layers") OrElse e.EVNT <> UiEvent.Zeilenvorschau OrElse e.Tag_O Is Nothing OrElse EV_Filter(e, "") Then Exit Sub
		Tip_Wrapper.Show("LL_LST_Layers_" & e.Spalte_Tag_S, "")
		DXF.Unhighlight_All()
		If e.Spalte_Tag_S = "NAME" Then DXF.Highlight_Layer(e.Tag_O, False)
		If e.Spalte_Tag_S = "DATEI" Then DXF.Highlight_File(e.Tag_O)
		Neuzeichnen(PreviewOptimization.Normal, "")
	End Sub

	Private Sub dlg_Layers_MouseLeave(sender As Object, e As EventArgs) Handles LL_LST_Layers.MouseLeave
		DXF.Unhighlight_All()
		Neuzeichnen(PreviewOptimization.Normal, "")
	End Sub
End Class
End Namespace
