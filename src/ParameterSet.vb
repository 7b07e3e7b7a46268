' Holds one named set of tool property values, optionally linked to a Base set, with
' Double.MinValue marking an undefined number. Set_S normalizes input text, sends numeric
' properties to Set_D for clamping and keeps tool names unique. Serialize writes only entries that
' Worth_Saving accepts and ends them with ToolProperty.Last, which the reading loop uses to stop.
' Export writes the set as a single semicolon-separated line.
Namespace Calleza
Public Class ParameterSet
	Public Name As String = ""
	''' <summary>
	''' Nothing makes this a base set (see Is_Base); the constructor also hands it to every
	''' StringDoubleValue.
	''' </summary>
	Public Base As ParameterSet = Nothing
	Public Items As New Dictionary(Of ToolProperty, StringDoubleValue)

	''' <summary>
	''' Derives the plain property from an _F or _D variant, for example Rpm_F gives Rpm, with None
	''' as the default.
	''' </summary>
	Public Function Finish_Drill_Fallback(E As ToolProperty) As ToolProperty

		Return Strings.To_E(Strings.Remove(E.ToString, "_F", "_D"), ToolProperty.None)

	End Function


	Public Function Get_D(E As ToolProperty) As Double

		' An undefined _F or _D variant reads its plain property instead; if that is also
		' undefined, Double.MinValue is returned.
		If Items(E).Number = Double.MinValue AndAlso Strings.Ends_With(E.ToString, "_F", "_D") Then

			Get_D = Items(Finish_Drill_Fallback(E)).Number

		Else

			Get_D = Items(E).Number

		End If

	End Function


	Public Function Set_S(E As ToolProperty, S As String) As Boolean

		' Normalizing first means the empty check, the unchanged check and the duplicate search
		' all see the same text.
		S = S.Trim
		S = Strings.Remove_Double_Spaces(S)

		If Tool_Init.TP(E).Data = DrawType.D Then

			' Numeric text is evaluated with the property's unit and Double.MinValue as fallback,
			' which Set_D then treats as undefined.
			Set_S = Set_D(E, Matheval(S, Tool_Init.TP(E).Unit, Double.MinValue, True))

		Else

			If E = ToolProperty.Name Then

				If S = "" Then

					MessageDialog.MSG("MSG_Toolname_Empty", Nothing, True)
					Set_S = False

				ElseIf S = Items(E).Text Then

					Set_S = False

				Else

					' Tries candidates "<text before '('> (2)" up to "(10000)" and takes the first
					' free one; if none is free, S stays as entered.
					If TLS.Tool_Exists(S) Then

						For I As Integer = 2 To 10000

							Dim Tool_Name_Alt As String = Strings.Bis_First(S, "("c, False).Trim & " (" & I & ")"

							If Not TLS.Tool_Exists(Tool_Name_Alt) Then

								MessageDialog.MSG("MSG_Toolname_Double", {S, Tool_Name_Alt}, True)
								S = Tool_Name_Alt
								Exit For

							End If

						Next

					End If

					' The old name is kept so T_Replace can update references after Items and
					' TLS.Tool take the new name.
					Dim Tool_Name_Alt_2 As String = Items(E).Text

					Items(E).Text = S
					TLS.Tool = S


					Tool_Wrapper.T_Replace(Tool_Name_Alt_2, S)

					Set_S = True

				End If

			Else

				Set_S = Strings.Was_Diff(Items(E).Text, S)

			End If

		End If

	End Function


	Public Function Set_D(E As ToolProperty, V As Double) As Boolean

		' For Bohrer tools an undefined value is refused, so their properties cannot be cleared.
		If Tool_Wrapper.T_Typ(TLS.Tool, False) = ToolType.Bohrer AndAlso V = Double.MinValue Then Return False

		' A defined value is clamped to the property's Min and Max; with Max 100, a V of 150
		' stores 100.
		If Not V = Double.MinValue Then Set_D = Items(E).Number.Was_Diff(mathematik.Clamp(V, Tool_Init.TP(E).Min, Tool_Init.TP(E).Max))

		' When V is undefined and not allowed, neither assignment runs, so the function returns
		' the default False.
		If V = Double.MinValue AndAlso Allow_N_Def(E) Then Set_D = Items(E).Number.Was_Diff(Double.MinValue)

		' For drills, setting any member of a group writes the clamped V to every member under its
		' own limits; these writes skip Was_Diff, so the result reflects only E.
		If Tool_Wrapper.T_Typ(TLS.Tool, False) = ToolType.Bohrer Then

			If E.Contains(ToolProperty.Dpp, ToolProperty.Dpp_F, ToolProperty.Dpp_D) Then

				For Each P In {ToolProperty.Dpp, ToolProperty.Dpp_F, ToolProperty.Dpp_D}
					Items(P).Number = mathematik.Clamp(V, Tool_Init.TP(P).Min, Tool_Init.TP(P).Max)
				Next

			End If

			If E.Contains(ToolProperty.F, ToolProperty.Fz, ToolProperty.F_F, ToolProperty.Fz_F, ToolProperty.Fz_D) Then

				For Each P In {ToolProperty.F, ToolProperty.Fz, ToolProperty.F_F, ToolProperty.Fz_F, ToolProperty.Fz_D}
					Items(P).Number = mathematik.Clamp(V, Tool_Init.TP(P).Min, Tool_Init.TP(P).Max)
				Next

			End If

			If E.Contains(ToolProperty.Rpm, ToolProperty.Rpm_F, ToolProperty.Rpm_D) Then

				For Each P In {ToolProperty.Rpm, ToolProperty.Rpm_F, ToolProperty.Rpm_D}
					Items(P).Number = mathematik.Clamp(V, Tool_Init.TP(P).Min, Tool_Init.TP(P).Max)
				Next

			End If

		End If

	End Function


	''' <summary>
	''' Derived sets may leave the listed properties undefined; otherwise the function returns False
	''' unless the property's metadata allows it.
	''' </summary>
	Public Function Allow_N_Def(E As ToolProperty) As Boolean

		If Tool_Init.TP(E).Allow_N_Def Then

			Allow_N_Def = True

		ElseIf Not Is_Base() AndAlso E.Contains(ToolProperty.Dpp, ToolProperty.Plunge_Angle, ToolProperty.F, ToolProperty.Fz, ToolProperty.Rpm, ToolProperty.Stepover, ToolProperty.T_Stepover, ToolProperty.T_Width, ToolProperty.T_Osc, ToolProperty.Step_Height) Then

			Allow_N_Def = True

		End If

	End Function


	Public Sub New()

	End Sub

	Public Sub New(Base As ParameterSet, Optional Name As String = "")

		Me.Name = Name
		Me.Base = Base

		' Creates an entry for every property from None up to, but not including, the Last
		' terminator.
		For I As ToolProperty = ToolProperty.None To ToolProperty.Last - 1

			Items(I) = New StringDoubleValue(I, Base)

		Next

	End Sub

	Public Sub New(F As BinaryFile, Base As ParameterSet)

		' Builds the full default set first, so properties absent from the file keep fresh entries
		' after reading.
		Me.New(Base)
		Serialize(F)

	End Sub

	Public Function Copy() As ParameterSet

		Copy = New ParameterSet

		Copy.Name = Name
		' Base is shared, not copied, while each item is duplicated through its own Copy.
		Copy.Base = Base

		For I As ToolProperty = ToolProperty.None To ToolProperty.Last - 1

			Copy.Items(I) = Items(I).Copy

		Next

	End Function

	Public Function Is_Base() As Boolean

		Is_Base = (Base Is Nothing)

	End Function

	Public Sub Serialize(F As BinaryFile)

		F.IOString(Name)

		If F.IsReading Then

			Do

				Dim E As ToolProperty

				F.IOEnum(E, ToolProperty.None)

				' Last is the terminator the writing branch appends.
				If E = ToolProperty.Last Then Exit Do

				Items.Item(E) = New StringDoubleValue(F, E)

			Loop


		Else

			' Each saved entry is written as its key followed by its value.
			For Each KV As KeyValuePair(Of ToolProperty, StringDoubleValue) In Items.Where(Function(x) Worth_Saving(x.Key))

				F.IOEnum(KV.Key, Nothing)
				KV.Value.Serialize(F, KV.Key)

			Next

			F.IOEnum(ToolProperty.Last, Nothing)

		End If

	End Sub

	Public Function Worth_Saving(E As ToolProperty) As Boolean

		' A text property with empty text falls through to the defined-number check.
		If Not Tool_Init.TP(E).Save Then

			Return False

		ElseIf Tool_Init.TP(E).Data = DrawType.S AndAlso Items(E).Text <> "" Then

			Return True

		Else

			Return Not Items(E).Number = Double.MinValue

		End If

	End Function

	Public Sub Export(F As Textfile_Writer, T As String, Img As String)

		' The line holds T, the name without "DEF_PS", one field per Export_Order property and
		' then an image field filled only for base sets; semicolons are removed so the column
		' count stays fixed.
		Dim W As String = Strings.Remove(T, ";") & ";" & Strings.Remove(Strings.Remove(Me.Name, ";"), "DEF_PS")

		For Each E As ToolProperty In TLS.Export_Order

			W &= ";"

			' Semicolons and line breaks become <SK> and <NL>, so each record stays on one line.
			If Worth_Saving(E) AndAlso Tool_Init.TP(E).Data = DrawType.S Then W &= Strings.Replace(Items(E).Text, {";", vbCrLf, vbLf, vbCr}, {"<SK>", "<NL>", "<NL>", "<NL>"})
			If Worth_Saving(E) AndAlso Tool_Init.TP(E).Data = DrawType.D Then W &= Stringfunktionen.FormatValue(Items(E).Number, Tool_Init.TP(E).Unit, "", False, 5, False, False, "")

		Next

		W &= ";"
		If Is_Base() Then W &= Img

		F.WriteLine(W)

	End Sub

	Public Function Param_Defined(E As ToolProperty) As Boolean

		' Non-numeric properties always count as defined.
		Return If(Tool_Init.TP(E).Data <> DrawType.D, True, Not Items(E).Number = Double.MinValue)

	End Function

End Class
End Namespace
