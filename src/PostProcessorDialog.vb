' Dialog for postprocessor settings. On load it fills the preset and formatter lists, copies the
' current PP values into the controls, and subscribes to the global Change and Forward events.
' Control events reach OnChange, which updates Einstellungen or PP or the layout depending on the
' control's text. Hiding the dialog calls PP.SyncDialog(True), which is also called before saving,
' while Update_PP calls it with False before refreshing the controls.
Namespace Calleza
Partial Class PostProcessorDialog : Inherits DialogBase

    Private Sub InitializeDialog() Handles Me.Load
        Einstellungen.CAM_Setup_Changed = True

        List_PPs(PP_LST_Presets)

        ' One formatter entry per SerialFormat value; the enum name is used when Alt is given no
        ' translated caption.
        For Each SF As SerialFormat In List_Values(CType(Nothing, SerialFormat))
            PP_LST_Special_Formatter.Add(Alt(Ü("PP_LST_Special_Formatter_" & SF.ToString()), SF.ToString()), Nothing, SF.ToString(), SF, "Segoe UI", Nothing, 0, True)
        Next

        Update_PP()

        ' Removing the handler before adding it keeps each event from being handled twice when
        ' Load runs again.
        RemoveHandler Global_Events.Change, AddressOf OnChange
        AddHandler Global_Events.Change, AddressOf OnChange

        RemoveHandler Global_Events.Forward, AddressOf OnForward
        AddHandler Global_Events.Forward, AddressOf OnForward
    End Sub

    ''' <summary>
    ''' Both handlers react to VisibleChanged: showing the dialog recalculates the layout, and
    ''' hiding it syncs PP.
    ''' </summary>
    Private Overloads Sub OnShown(o As Object, e As EventArgs) Handles Me.VisibleChanged
        If Visible Then Update_Layout()
    End Sub

    Private Sub OnHidden(o As Object, e As EventArgs) Handles Me.VisibleChanged
        If Visible = False Then
            PP.SyncDialog(True)
        End If
    End Sub

    Public Overloads Sub OnChange(e As eInfo)
        ' Events that EV_Filter rejects for the prefix PP_ are ignored.
        If EV_Filter(e, "PP_") Then Exit Sub

        Select Case e.ControlText
            Case "TAB"
                Update_Layout()
            Case "Preset"
                PP.Preset(e.Text, e.Tag_S)
                Update_PP()

            Case "L"
                Einstellungen.Length_CNC = e.Tag_I
            Case "F"
                Einstellungen.Feed_CNC = e.Tag_I

            Case "Invert Z"
                ' Keeps the magnitude of the scale and takes only the sign from the checkbox; a
                ' scale of 2 with invert checked becomes -2.
                PP_UD_Scale_Z.Value = Math.Abs(PP_UD_Scale_Z.Value) * PickInt(PP_CHK_Z_Invert.Checked, -1, 1)
            Case "Scale Z"
                ' The checkbox follows the sign of the scale, so a negative scale typed in
                ' directly marks Z as inverted.
                PP_CHK_Z_Invert.Checked = PP_UD_Scale_Z.Value < 0

            Case "Open"
                If DLG_Open(FileFormat.PP, "", "", Nothing, False) Then
                    PP.Open(D_Open.FileName, "", False)
                    ' A loaded file does not select a named preset, so the preset is set to Custom
                    ' before the controls are refreshed.
                    Einstellungen.Steuerungspreset = "Custom"
                    Update_PP()
                End If
            Case "Save"
                If DLG_Save(FileFormat.PP, "", "", "", Nothing) Then
                    PP.SyncDialog(True)
                    PP.Save(D_Save.FileName)
                End If
            Case "OK"
                Visible = False
        End Select
    End Sub

    Private Sub Update_PP()
        PP.SyncDialog(False)
        PP_LST_Presets.Set_S(Einstellungen.Steuerungspreset, False)
        LeftCncList.Set_Tag_I(Einstellungen.Length_CNC)
        FrontCncList.Set_Tag_I(Einstellungen.Feed_CNC)
        PP_CHK_Z_Invert.Checked = PP.CoordZ.Scale < 0
        ' Units cannot be changed while PP.Lock_Units is set.
        LeftCncList.Enabled = Not PP.Lock_Units
    End Sub

    Private Sub OnForward(e As eInfo)
        If Strings.Gleich(e.Name, "PP_EDT_Ext_PP") AndAlso e.EVNT = UiEvent.M_Dn Then
            DLG_Open(FileFormat.EXE, "", "", Nothing, False)
            ' The text box receives D_Open.FileName once the dialog has been closed.
            ExtPpTextBox.Text = D_Open.FileName
        End If
    End Sub

    Private Sub Update_Layout()
        ' Only the panel of the selected tab is laid out and used to size the tab; any other tab
        ' name skips this step.
        ControlFactory.Tag(Me)

        Select Case PP_TAB.SEL_TAB
            Case "PP_TAB_Preset"
                Grid_Layout(PP_PNL_Presets, "RS", Nothing)
                PP_TAB.Adjust_to_Panel(PP_PNL_Presets)
            Case "PP_TAB_Texts"
                Grid_Layout(PP_PNL_Texts, "RS", Nothing)
                PP_TAB.Adjust_to_Panel(PP_PNL_Texts)
            Case "PP_TAB_Values"
                Grid_Layout(PP_PNL_Values, "RS", Nothing)
                PP_TAB.Adjust_to_Panel(PP_PNL_Values)
            Case "PP_TAB_CMDs"
                Grid_Layout(CommandsPanel, "RS", Nothing)
                PP_TAB.Adjust_to_Panel(CommandsPanel)
            Case "PP_TAB_Format"
                Grid_Layout(PP_PNL_Format, "RS", Nothing)
                PP_TAB.Adjust_to_Panel(PP_PNL_Format)
        End Select

        U(PP_TAB, 0, 0, -1, -1, TriState.UseDefault, TriState.UseDefault, Nothing, Nothing, "NONE")
        Hide_Tagged(Me)
        Adjust_ClientSize(Me, True)
    End Sub

#Region "Designer"

#End Region
End Class
End Namespace
