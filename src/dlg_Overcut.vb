' Finds the outline points of selected items whose corner angle lies between the two bounds.
' Changing a bound or showing the dialog reruns the search as a preview that only marks points. OK
' stores the indices in Freifräsungen and recomputes each item, Cancel reruns with bounds 0 and
' -1, and both then clear the marks, redraw and close.
Imports System.Windows.Forms
Namespace Calleza
Partial Public Class dlg_Overcut : Inherits DialogBase

	Private Sub _KD(ByVal o As Object, ByVal e As System.Windows.Forms.KeyEventArgs) Handles Me.KeyDown

		If e.KeyCode = Keys.Enter Then
			Call OK()
		End If

		If e.KeyCode = Keys.Escape Then
			Call Abbrechen()
		End If

	End Sub

	''' <summary>
	''' OK and Cancel leave before the preview runs; a Min or Max change first adjusts the other
	''' bound, then refreshes the preview.
	''' </summary>
	Private Sub _C(ByVal e As eInfo) Handles OC_UD_Min_Angle.Changed, OC_UD_Max_Angle.Changed, OC_BTN_Cancel.Changed, OC_BTN_OK.Changed
		Select Case e.ControlText

			Case "OK"
				Call OK()
				Exit Sub

			Case "Cancel"
				Call Abbrechen()
				Exit Sub

			Case "Min"
				Call mathematik.RaiseToAtLeast(OC_UD_Max_Angle.Value, OC_UD_Min_Angle.Value + 5)
			Case "Max"
				Call mathematik.LowerToAtMost(OC_UD_Min_Angle.Value, OC_UD_Max_Angle.Value - 5)

		End Select

		Call Autofreifräsen(OC_UD_Min_Angle.Value, OC_UD_Max_Angle.Value, True)

	End Sub

	Public Sub OK()

		Call Autofreifräsen(OC_UD_Min_Angle.Value, OC_UD_Max_Angle.Value, False)
		Call Schliessen()

	End Sub

	Public Sub Abbrechen()

		' This is not a preview, so each eligible item's Freifräsungen is cleared and the item is
		' recomputed, with 0 and -1 as the bounds.
		Call Autofreifräsen(0, -1, False)
		Call Schliessen()

	End Sub

	Public Sub Schliessen()

		Call Markierpunkte.Clear()
		Call Neuzeichnen(PreviewOptimization.Normal, "")
		Me.Close()

	End Sub

	Public Sub Autofreifräsen(ByVal Min As Double, ByVal Max As Double, ByVal Preview As Boolean)
		If Preview = True Then
			modul_paint.Markierpunkte.Clear()
		End If
		For Each Item In OBJ.SEL_Items().Where(Function(x) x.Automatisch_Freifräsbar())

			If Preview = False Then
				Item.Freifräsungen.Clear()
			End If

			For i = 0 To Item.Outline.Count - 1
				' Holes negate the line angle, so an angle of 90 gives 180 - 90 = 90 on an outer
				' contour but 180 + 90 = 270 on a hole.
				If Double_Extensions.I_Range(180 - _Punkt.P_Linienwinkel(Item.Outline.PointAt(i - 1), Item.Outline.PointAt(i), Item.Outline.PointAt(i + 1)) * PickInt(Item.Kind = ContourKind.Hole, -1, 1), Min, Max) Then
					If Preview = True Then
						modul_paint.Markierpunkte.Add(Item.Outline.PointAt(i))
					Else
						Item.Freifräsungen.Add(i)
					End If
				End If
			Next
			If Preview = False Then
				Item.Neuberechnen(True, True, True, False)
			End If
		Next
		modul_paint.Neuzeichnen(PreviewOptimization.Normal, "")
	End Sub

	Private Sub _VC() Handles Me.VisibleChanged
		If Me.Visible = True Then
			Call Autofreifräsen(OC_UD_Min_Angle.Value, OC_UD_Max_Angle.Value, True)
			Call ControlFactory.Grid_Layout(Me, "RS", Nothing)
		End If
	End Sub
End Class
End Namespace
