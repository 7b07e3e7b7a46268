' Dialog for resizing, rotating and otherwise reshaping the loaded STL model. On showing it lays
' out its panels and info control and sizes itself. Changes from "P3_" controls arrive through the
' global Change event; edit commands modify STL and then call Init_Me to refresh the size fields
' and preview. Path commands instead hide the dialog and pass control to the main window.
Namespace Calleza
Public Class dlg_3DP
	Private Sub _SN(ByVal o As Object, ByVal e As System.EventArgs) Handles Me.Shown
		P3_CHK_Proportional.Checked = True
		P3_UD_Log.Value = 0

		Grid_Layout(P3_PNL1, "RS", Nothing)
		U(P3_PNL1, 0, 0, -1, -1, TriState.UseDefault, TriState.UseDefault, Nothing, Nothing, "NONE")
		Grid_Layout(P3_PNL2, "RS;Hide=5", Nothing)
		U(P3_PNL2, 0, P3_PNL1.Bottom, -1, -1, TriState.UseDefault, TriState.UseDefault, Nothing, Nothing, "NONE")
		U(P3_CT_Info, P3_PNL1.Right, 0, -1, -1, TriState.UseDefault, TriState.UseDefault, Nothing, Nothing, "NONE")
		Grid_Layout(P3_PNL3, "RS", Nothing)
		U(P3_PNL3, P3_CT_Info.Right - P3_PNL3.Width, P3_PNL2.Bottom - P3_PNL3.Height, -1, -1, TriState.UseDefault, TriState.UseDefault, Nothing, Nothing, "NONE")
		Adjust_ClientSize(Me, False)
	End Sub

	Public Sub Init_Me()
		STL.Umrisse.Clear()

		_Punkt.Write_to_UDs(STL.Bereich.MaxCorner, P3_UD_Width, P3_UD_Length, P3_UD_Height)
		STL.Create_Preview(False, True)

		Anzeigen(mw, False, False)
	End Sub

	Private Sub _C(e As eInfo)
		If EV_Filter(e, "P3_") Then Exit Sub

		Dim cmd As String = Bis_First(e.ControlText, ";"c, False)
		With STL
			Select Case cmd
				Case "X", "Y", "Z"
					' Factor is the entered size over the current extent on that axis, e.g. 100
					' entered for an extent of 50 gives 2.
					Dim s As Double = e.Value / .Bereich.MaxCorner(AxisToIndex(cmd))
					If P3_CHK_Proportional.Checked Then
						.Scale(s)
					Else
						' Only the edited axis gets the factor; the other two stay at 1.
						.Scale(PickDouble(cmd = "X", s, 1), PickDouble(cmd = "Y", s, 1), PickDouble(cmd = "Z", s, 1))
					End If
				Case "R"
					.Rotate(SplitPartAsDouble(e.ControlText, 1, ";"c, 0), SplitPartAsDouble(e.ControlText, 2, ";"c, 0), SplitPartAsDouble(e.ControlText, 3, ";"c, 0))

				Case "M"
					.Scale(SplitPartAsDouble(e.ControlText, 1, ";"c, 0), SplitPartAsDouble(e.ControlText, 2, ";"c, 0), 1)
				Case "Frei"
					Me.Visible = False
					.Blockbearbeitung = False
					mw.PM_Start(PathMode.STL_FREI)
					' Returns before Init_Me, since the dialog is hidden and the main window takes
					' over.
					Exit Sub
				Case "Block"
					Me.Visible = False
					.Blockbearbeitung = True
					' Block extends the model by four borders in X and Y, keeping its Z height.
					.Block = New _Punkt.Point4D(.Bereich.MaxCorner.X + 4 * .Border, .Bereich.MaxCorner.Y + 4 * .Border, .Bereich.MaxCorner.Z, 0)
					mw.PM_Start(PathMode.STL_BLOCK)
					Exit Sub
				Case "Umriss"
					Me.Visible = False

					.Extract_Outline()
					Exit Sub
				Case "Log"
					.Z_Betonen(e.Value)

			End Select
		End With
		Init_Me()
	End Sub

	Private Sub _L() Handles Me.Load
		' Removing first keeps a repeated Load from subscribing _C twice.
		RemoveHandler Global_Events.Change, AddressOf _C
		AddHandler Global_Events.Change, AddressOf _C
	End Sub
End Class
End Namespace
