' Imports settings files and checks the current objects before work goes on. Import_Settings reads
' the file's Setting Type and passes the path to font, CAM, CNC or post-processor handling. Each
' Check_ routine shows a MessageDialog message when its condition fails, and the Boolean ones
' return True only when the caller may proceed.
Namespace Calleza
Public Module m_Checks

	'-----------------------------------------------------------------------------------------------------------------------------------
	Public Sub Import_Settings(D As String)

		Dim S As New c_Setting(D, True, "", "", False)
		DebugPrint(S.ReadString("Setting Type"), "", "", "", "", "", "", "", "", "", "", "")

		' ToUpperInvariant makes the match case-insensitive, and a type not listed here is ignored
		' without any message.
		Select Case S.ReadString("Setting Type").ToUpperInvariant

			Case "FONT"
				Font_Import(D, S)

			Case "CAM SETTINGS"
				' Setup_CAM runs first with True and the imported path, and then again with False
				' and an empty path after CAM_Setup_Changed is set.
				Setup_CAM(True, D)
				CAM_Setup_Changed = True
				Setup_CAM(False, "")


			Case "CNC SETTINGS"
				Globale_Variablen.CNC.OS_Settings(D, True, "", "")
				Globale_Variablen.CNC.Save_Settings = True
				' The second call uses the program's own CNC settings path, after Save_Settings
				' has been set.
				Globale_Variablen.CNC.OS_Settings(AppPaths.Datei.Settings_CNC, False, "", "")

			Case "PP SETTINGS"
				Globale_Variablen.PP.SyncSettings(D, True, "")
				CAM_Setup_Changed = True
				Globale_Variablen.PP.SyncSettings(AppPaths.Datei.Settings_PP, False, "")
		End Select
	End Sub


	'-----------------------------------------------------------------------------------------------------------------------------------
	Public Function Check_Markiert() As Boolean

		If OBJ.Any_Selected Then
			Return True
		End If

		' After the message the function reaches its end, which returns False, the default for a
		' Boolean function.
		MessageDialog.MSG("MSG_Nothing_Selected", Nothing, True)

	End Function

	'-----------------------------------------------------------------------------------------------------------------------------------
	Public Function Check_Objekte() As Boolean

		'Objekte ohne Koordinaten löschen
		If PM = PathMode.DXF Then
			' Counting down keeps RemoveAt from shifting the items that are not yet visited.
			For I = OBJ.Items.Count - 1 To 0 Step -1
				If OBJ.Items(I).Kind.Contains(ContourKind.Carve, ContourKind.Part, ContourKind.Hole, ContourKind.Engraving) AndAlso OBJ.Items(I).OffsetOutline.Count = 0 Then
					OBJ.Items.RemoveAt(I)
				End If
			Next
		End If

		' PIC mode or an existing Halftoner passes even when no items remain.
		If PM = PathMode.PIC OrElse OBJ.Items.Count > 0 OrElse Halftoner IsNot Nothing Then
			Return True
		End If

		MessageDialog.MSG("MSG_No_Toolpaths", Nothing, True)


	End Function

	'-----------------------------------------------------------------------------------------------------------------------------------
	Sub Check_Carves()

		Dim R = ""
		For Each I In OBJ.List_Items(ContourKind.Carve, False)
			'I specifies a Carve element
			Set_IE(R, Invalid_Carvetool(I.RoughTool))
		Next
		' One message is shown, with all the text gathered in R as its argument.
		If R <> "" Then
			MessageDialog.MSG_Modal("MSG_Carve_Tool_Unsuitable", {R})
		End If
	End Sub

	'-----------------------------------------------------------------------------------------------------------------------------------
	Sub Check_Finishingtools()

		'prüfen ob Schruppfräserdurchmesser < als Schlichtwerkzeugdurchmesser
		For Each O In OBJ.Items
			'O specifies an element
			If O.Kind.Contains(ContourKind.Hole, ContourKind.Part) AndAlso O.FinishTool <> "" AndAlso T_D(O.RoughTool) < T_D(O.FinishTool) Then
				MessageDialog.MSG("MSG_Finishing_Tool", {O.Name, TLS.GetString(ToolProperty.Diameter, O.RoughTool, True, -1), TLS.GetString(ToolProperty.Diameter, O.FinishTool, True, -1), O.RoughTool, O.FinishTool}, True)
				' Only the first hole or part that fails is reported.
				Exit Sub
			End If
		Next

	End Sub

End Module
End Namespace
