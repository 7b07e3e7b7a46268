' Turns main-window events into application actions by matching the event's control name or its
' ControlText against fixed strings. HandleCommand first passes the event through EV_Filter, then
' calls file, tool-list, dialog, transform, text and simulation routines. HandleInputEvent deals
' separately with row preview and mouse-down events for two controls. Form fields such as the mode
' fields, the text object and the simulation timer are shared between branches. Most branches end
' with Update_MW, so the window shows the new state.
Namespace Calleza
Partial Public Class mw
    Inherits System.Windows.Forms.Form

    ''' <summary>
    ''' The checks are separate Ifs, not ElseIf, so one event can run several branches. A control
    ''' name and a ControlText test can both match the same event.
    ''' </summary>
    Public Sub HandleCommand(ByVal e As eInfo)
        ' When EV_Filter returns True for this event with the "MW_" prefix, nothing below runs,
        ' not even the Try block.
        If EV_Filter(e, "MW_") Then Exit Sub

        ' An exception in any branch ends handling of this event with a message, and the checks
        ' after it are not reached.
        Try
            With e
                If Strings.Gleich(.Name, "MW_MNU_Open") Then
                    ' Open_File runs only when DLG_Open returns True, and it reads the path back
                    ' from D_Open.FileName, so the dialog call has to come first.
                    If DLG_Open(FileFormat.Calleza, AppPaths.Dir.Projects, "", Nothing, False) Then
                        Open_File(D_Open.FileName, False, False, False, False)
                    End If
                End If
                If Strings.Gleich(.Name, "MW_MNU_Update") Then
                    ' This follows the same pattern as Open, but with the Drawings format and a
                    ' "Reload" argument, and Open_File gets True in its second and fourth flags.
                    If DLG_Open(FileFormat.Drawings, AppPaths.Dir.Projects, "Reload", Nothing, False) Then
                        Open_File(D_Open.FileName, True, False, True, False)
                    End If
                End If
                If Strings.Gleich(.Name, "MW_MNU_Add") Then
                    ' Here DLG_Open gets True as its last argument, and each name in
                    ' D_Open.FileNames goes to Open_File with its last flag True; plain Open
                    ' passes False in both places.
                    If DLG_Open(FileFormat.Calleza, AppPaths.Dir.Projects, "", Nothing, True) Then
                        For Each f As String In D_Open.FileNames
                            Open_File(f, False, False, False, True)
                        Next
                    End If
                End If

                If Strings.Gleich(.Name, "MW_MNU_Recent_File") Then
                    ' The recent file index comes from ControlText and falls back to 0 if it does
                    ' not parse.
                    Open_File(File_List(ParseInteger(e.ControlText, 0)), False, False, False, False)
                    ' ParseInteger gets the same text both times, so both calls use the same
                    ' File_List entry. The list is updated only if Open_File returns without
                    ' throwing, because an exception jumps straight to the Catch.
                    Update_Recent_File_List(File_List(ParseInteger(e.ControlText, 0)))
                End If

                If Strings.Gleich(.Name, "MW_MNU_DXF_Edit") Then
                    DXF.Export(AppPaths.Datei.DXF_Edit, True)
                End If
                If Strings.Gleich(.Name, "MW_MNU_Save_Project") Then
                    Save()
                End If
                If Strings.Gleich(.Name, "MW_MNU_Save_Project_As") Then
                    Save_As(False)
                End If
                If Strings.Gleich(.Name, "MW_MNU_Save_CNC") Then
                    ' Four commands reach Programmieren and differ only in its three flags:
                    ' Save_CNC passes False, False, False; Machine passes True, True, False;
                    ' Anfasen passes False, False, True; and Preview passes True, False, False.
                    Programmieren(False, False, False)
                End If
                If Strings.Gleich(.Name, "MW_MNU_Machine") Then
                    Programmieren(True, True, False)
                End If
                ' These three test ControlText, not Name, so any control whose ControlText is
                ' Copy, Paste or Delete triggers them, whatever its name.
                If Strings.Gleich(.ControlText, "Copy") Then Open_Save.Copy()
                If Strings.Gleich(.ControlText, "Paste") Then Paste()
                If Strings.Gleich(.ControlText, "Delete") Then Delete_Selected()

                If Strings.Gleich(.ControlText, "Group") Then
                    ' Group runs only when Check_Markiert returns True, as do the hide, tab,
                    ' conversion, overcut and tab dialog commands below; otherwise the action is
                    ' skipped.
                    If Check_Markiert() Then GRP_Selected()
                End If
                If Strings.Gleich(.ControlText, "Ungroup") Then
                    ' In text mode, Ungroup ends text editing and leaves the handler through Exit
                    ' Sub, so GRP_Aufheben and every later check are skipped for this event.
                    If WorkMode = MachiningMode.Text Then Text_Beenden(True, True) : Exit Sub
                    If Check_Markiert() Then GRP_Aufheben()
                End If


                If Strings.Gleich(.Name, "MW_MNU_Items_Hide") Then
                    If Check_Markiert() Then OBJ.Hide_Lock_Selected()
                End If
                If Strings.Gleich(.Name, "MW_MNU_Items_Show") Then
                    OBJ.Unlock_All()
                End If
                If Strings.Gleich(.Name, "MW_MNU_Order") Then
                    AM_Start(MachiningMode.Order)
                End If
                If Strings.Gleich(.Name, "MW_MNU_Tabs_Reverse") Then
                    If Check_Markiert() Then OBJ.Anbindungen_Umdrehen()
                End If
                If Strings.Gleich(.Name, "MW_MNU_Tabs_Mark") Then
                    If Check_Markiert() Then OBJ.Anbindungen_Markieren()
                End If
                If Strings.Gleich(.Name, "MW_MNU_OBJ_2_DRW") Then
                    If Check_Markiert() Then OBJ.To_DXF()
                End If
                If Strings.Gleich(.Name, "MW_MNU_Anfasen") Then
                    Programmieren(False, False, True)
                End If


                ' Zoom in scales by 1.5 and zoom out by 1/1.5, about 0.667, so one step of each
                ' returns to the starting scale; both pass -1 for the other two arguments.
                If Strings.Gleich(.Name, "MW_MNU_Zoom_In") Then Zoom(1.5, -1, -1)
                If Strings.Gleich(.Name, "MW_MNU_Zoom_Out") Then Zoom(1 / 1.5, -1, -1)
                If Strings.Gleich(.Name, "MW_MNU_Layers") Then
                    dlg_Layers.Anzeigen()
                End If
                If Strings.Gleich(.Name, "MW_MNU_Controller") Then
                    CNC_Process_Start("")
                End If

                If Strings.Gleich(.Name, "MW_MNU_Auto_Objects") Then
                    dlg_Auto.Anzeigen(Me, False, False)
                End If
                If Strings.Gleich(.Name, "MW_MNU_Auto_Tabs") Then
                    If Check_Markiert() Then dlg_Tabs.Anzeigen(Me, False, False)
                End If
                If Strings.Gleich(.Name, "MW_MNU_Auto_Overcut") Then
                    If Check_Markiert() Then dlg_Overcut.Anzeigen(Me, False, False)
                End If
                If Strings.Gleich(.Name, "MW_MNU_Auto_RO") Then
                    RotaDialog.Anzeigen(Me, False, False)
                End If

                If Strings.Gleich(.Name, "MW_MNU_Dowel") Then
                    dlg_Dowel.Anzeigen(Me, False, False)
                End If
                If Strings.Gleich(.Name, "MW_MNU_Gehrung") Then
                    dlg_Gehrung.Anzeigen(Me, False, False)
                End If


                If Strings.Gleich(.Name, "MW_MNU_Template_Open") Then
                    If DLG_Open(FileFormat.E12, AppPaths.Dir.Templates, "", Nothing, False) Then
                        Open_File(D_Open.FileName, False, False, False, False)
                    End If
                End If
                If Strings.Gleich(.Name, "MW_MNU_Template_Save") Then
                    Save_As(True)
                End If
                If Strings.Gleich(.Name, "MW_MNU_Tools_Open") Then
                    ' Tools_Open and Tools_Add differ only in the True or False flag they pass to
                    ' TLS.Add_Replace. Save_Complete and Save_Tool differ the same way in
                    ' TLS.Save. All four pass an empty start directory.
                    If DLG_Open(FileFormat.TL, "", "", Nothing, False) Then TLS.Add_Replace(D_Open.FileName, True)
                End If
                If Strings.Gleich(.Name, "MW_MNU_Tools_Add") Then
                    If DLG_Open(FileFormat.TL, "", "", Nothing, False) Then TLS.Add_Replace(D_Open.FileName, False)
                End If
                If Strings.Gleich(.Name, "MW_MNU_Tools_Save_Complete") Then
                    If DLG_Save(FileFormat.TL, "", "", "", Nothing) Then TLS.Save(D_Save.FileName, True)
                End If
                If Strings.Gleich(.Name, "MW_MNU_Tools_Save_Tool") Then
                    If DLG_Save(FileFormat.TL, "", "", "", Nothing) Then TLS.Save(D_Save.FileName, False)
                End If


                ' Enthält matches a substring, so every menu item whose name contains
                ' "MW_MNU_Tools_View_" is handled by MNU_Tools_View_Change, which reads the
                ' property from the item's ControlText.
                If Strings.Enthält(.Name, "MW_MNU_Tools_View_") Then MNU_Tools_View_Change(e)

                If Strings.Gleich(.Name, "MW_MNU_Tools_Setup") Then ToolListDialog.Anzeigen(Me, False, False)
                If Strings.Gleich(.Name, "MW_MNU_Tools_Import") Then
                    If DLG_Open(FileFormat.CSV, "", "", Nothing, False) Then TLS.Import(D_Open.FileName)
                End If
                If Strings.Gleich(.Name, "MW_MNU_Tools_Export") Then
                    If DLG_Save(FileFormat.CSV, "", "", "", Nothing) Then TLS.Export(D_Save.FileName)
                End If

                If Strings.Gleich(.Name, "MW_MNU_Tools_Def_Open") Then TLS.Add_Replace(AppPaths.Datei.Tools_Def(False), True)
                If Strings.Gleich(.Name, "MW_MNU_Tools_Def_Save") Then
                    ' Holding Shift while choosing this item calls TLS.Del_Def instead of
                    ' TLS.Save_Def.
                    If KEY_SHIFT() Then TLS.Del_Def() Else TLS.Save_Def()
                End If

                If Strings.Gleich(.Name, "MW_MNU_Basic_Setup") Then DLG_GE.Anzeigen(Me, False, False)
                If Strings.Gleich(.Name, "MW_MNU_PP_Setup") Then PostProcessorDialog.Anzeigen(Me, False, False)
                If Strings.Gleich(.Name, "MW_MNU_CNC_Setup") Then
                    CNC_Process_Start("SETUP")
                End If
                ' This item and MW_MNU_Tools_Setup open the same ToolListDialog.
                If Strings.Gleich(.Name, "MW_MNU_Tools_Setup2") Then ToolListDialog.Anzeigen(Me, False, False)

                If Strings.Gleich(.Name, "MW_MNU_Translate") Then TranslationDialog.Visible = True
                If Strings.Gleich(.Name, "MW_MNU_Setup_Save") Then Zip_Settings()
                If Strings.Gleich(.Name, "MW_MNU_Setup_Restore") Then UNZip_Settings()
                If Strings.Gleich(.Name, "MW_MNU_Setup_Preset") Then dlg_Preset.Anzeigen(Me, False, False)

                If Strings.Gleich(.Name, "MW_MNU_Licenses") Then Lizenz.Check_Key(MessageDialog.Text("MSG_Key", "", Nothing))
                ' The help address gets Sprache_Basis.LNG added as its query string.
                If Strings.Gleich(.Name, "MW_MNU_Help") Then Browser("https://www.cam-vendor.example/index.php?" & Sprache_Basis.LNG & "#Help")

                If Strings.Gleich(.Name, "MW_LST_Parametersatz") Then
                    ' Choosing a row makes its Tag_S the active set. HandleInputEvent only
                    ' previews it.
                    TLS.ActiveParamSet = .Tag_S
                End If

                ' Any control whose name contains "MW_BTN_AM_" starts the machining mode named by
                ' its ControlText, with Selektieren given to To_E as the default.
                If Strings.Enthält(.Name, "MW_BTN_AM_") Then AM_Start(CType(To_E(.ControlText, MachiningMode.Selektieren), MachiningMode))
                ' Shift gets the change from the old value to the new one, not the field's value.
                ' For example, X going from 10 to 12.5 shifts by 2.5.
                If Strings.Gleich(.Name, "MW_UD_T_Move_X") Then Shift(.Value - .Value_Old, 0, 0, False)
                If Strings.Gleich(.Name, "MW_UD_T_Move_Y") Then Shift(0, .Value - .Value_Old, 0, False)
                ' The angle uses Value_Old - Value, so its sign is reversed: going from 30 to 45
                ' passes -15.
                If Strings.Gleich(.Name, "MW_UD_T_Move_A") Then Shift(0, 0, .Value_Old - .Value, False)
                ' Any of the three scale fields passes the ratio of new to old, so a width going
                ' from 100 to 150 gives 1.5. The sender is passed as well, so T_Scale receives the
                ' field that changed.
                If ContainsAnyOf(.Name, "MW_UD_T_Scale_Width", "MW_UD_T_Scale_Height", "MW_UD_T_Scale_Faktor") Then T_Scale(.Value / .Value_Old, CType(.Sender, NumericUpDownControl))

                If ContainsAnyOf(.Name, "MW_BTN_T_Tile_XY", "MW_BTN_T_Tile_R") Then Set_T_Tile_Zwischenschritt(To_E(.ControlText, ZeroStrategy.Tile_XY))
                If Strings.Gleich(.Name, "MW_BTN_T_Tile_Confirm") Then T_Tile_Finish()
                If ContainsAnyOf(.Name, "MW_UD_T_Tile_AX", "MW_UD_T_Tile_AY", "MW_UD_T_Tile_AA", "MW_UD_T_Tile_X", "MW_UD_T_Tile_Y", "MW_UD_T_Tile_A") Then
                    ' For AX and AY, stepping from 1 or -1 onto 0 is replaced, so 0 is skipped: 1
                    ' stepped down becomes -2, and -1 stepped up becomes 2. Going from -2 to -1 is
                    ' left alone, because the old value is not ±1.
                    If ContainsAnyOf(.ControlText, "AX", "AY") AndAlso Math.Abs(.Value_Old) = 1 AndAlso .Value = 0 Then .Sender.value = -2 * Math.Sign(.Value_Old)
                    ' The retiling runs for all six tile fields, after any adjustment above.
                    T_Tile(True)
                End If
                If Strings.Gleich(.Name, "MW_CHK_T_Tile_Verteilen") Then
                    T_Tile(True)
                End If

                If Strings.Gleich(.Name, "MW_UD_T_Stamp_Angle") Then T_Stamp(True)

                If Strings.Gleich(.Name, "MW_UD_NP_Margin") Then
                    OBJ.NP_Rand(.Value, .Text)
                End If
                If Strings.Gleich(.Name, "MW_BTN_NP_Center") Then
                    ' Center passes Double.MinValue and an empty text to NP_Rand, instead of the
                    ' margin field's value and text.
                    OBJ.NP_Rand(Double.MinValue, "")
                End If

                If Strings.Gleich(.Name, "MW_BTN_Preview") Then
                    Programmieren(True, False, False)
                End If

                If Strings.Gleich(.Name, "MW_BTN_STL_OK") Then
                    ' The button calls PM_Start only when STL.Arbeitsbereich is Mask; in every
                    ' other case this branch does nothing.
                    If STL.Arbeitsbereich = ClipMode.Mask Then PM_Start(PathMode.STL_FREI)
                End If

                If Strings.Enthält(.Name, "MW_BTN_GM_") Then
                    ' The button's ControlText becomes the new GM value, with Direct as the To_E
                    ' default, and that value goes to OBJ.Set_Gravurrichtung before the refresh.
                    GM = CType(To_E(.ControlText, LeftRight.Direct), LeftRight)
                    OBJ.Set_Gravurrichtung(GM)
                    Update_MW()
                End If
                If Strings.Enthält(.Name, "MW_BTN_OM_") Then
                    ' PS.AM_Reset is called before Modus changes here and in the PS_ buttons
                    ' below.
                    PS.AM_Reset()
                    OM = CType(To_E(.ControlText, OperationMode.Auto), OperationMode)
                    ' PickEnum chooses between PointSnap.Auto and PointSnap.None depending on
                    ' whether the new mode is Manual.
                    PS.Modus = PickEnum(OM = OperationMode.Manual, PointSnap.Auto, PointSnap.None)
                    Update_MW()
                    If OM = OperationMode.Manual AndAlso OM_Manual_Info = True Then
                        MessageDialog.MSG_Modal("OM_Manual_Mouse_Change", "")
                        ' After the message has been shown once, OM_Manual_Info is False, so
                        ' switching to Manual again shows nothing until the flag is set True
                        ' again.
                        OM_Manual_Info = False
                    End If
                End If
                If Strings.Enthält(.Name, "MW_BTN_SM_") Then
                    SM = CType(To_E(.ControlText, SelectionScope.OBJ), SelectionScope)
                    Update_MW()
                End If
                If Strings.Enthält(.Name, "MW_BTN_PS_") Then
                    PS.AM_Reset()
                    PS.Modus = CType(To_E(.ControlText, PointSnap.None), PointSnap)
                    Update_MW()
                End If
                If Strings.Gleich(.Name, "MW_BTN_Complete") Then
                    OBJ.Fertig(TK, Konturtyp, True)
                    Update_MW()
                End If

                ' Any of the four fields rebuilds both Grid and Arbeitsbereich from the current
                ' values of all four fields, then redraws, so a change to one axis keeps the other
                ' values.
                If Strings.Enthält(.Name, "MW_UD_Grid_X", "MW_UD_Grid_Y", "MW_UD_Arbeitsbereich_X", "MW_UD_Arbeitsbereich_Y") Then
                    modul_paint.Screen.Grid = New _Punkt.Point4D(MW_UD_Grid_X.Value, MW_UD_Grid_Y.Value, 0, 0)
                    modul_paint.Screen.Arbeitsbereich = New _Punkt.Point4D(MW_UD_Arbeitsbereich_X.Value, MW_UD_Arbeitsbereich_Y.Value, 0, 0)
                    Update_MW()
                    Neuzeichnen(PreviewOptimization.Normal, "")
                End If

                ' After any case except OK, including ControlText that matches no case, the
                ' handler runs TXT.Update and Update_MW and moves focus back to MW_Anzeige.
                If Strings.Enthält(.Name, "_Text_") Then
                    Select Case .ControlText
                        Case "Font" : TXT.Format(.Text, TriState.UseDefault, TriState.UseDefault, -1)
                        ' Converting Not .Aktiv to TriState turns Aktiv False into TriState.True
                        ' (-1) and Aktiv True into TriState.False (0). The unchanged attributes
                        ' get UseDefault, and the size gets -1.
                        Case "Bold" : TXT.Format("", CType(Not .Aktiv, TriState), TriState.UseDefault, -1)
                        Case "Italic" : TXT.Format("", TriState.UseDefault, CType(Not .Aktiv, TriState), -1)
                        Case "Size" : TXT.Format("", TriState.UseDefault, TriState.UseDefault, .Value)
                        Case "Left", "Center", "Right", "Justify" : TXT.Ausrichten(To_E(.ControlText, TextAlignment.Left))
                        Case "Engraving", "Inside", "Outside", "Pocket_Inside", "Pocket_Outside", "Carve_Inside", "Carve_Outside", "Layer" : TXT.Style = CType(To_E(.ControlText, SearchSide.Engraving), SearchSide)
                        Case "Line Space" : TXT.Line_Space = .Value
                        Case "Char Width" : TXT.Char_Width = .Value
                        Case "Char Space" : TXT.Char_Space = .Value
                        Case "Word Space" : TXT.Word_Space = .Value
                        Case "Base Space" : TXT.Base_Space = .Value
                        Case "Start Space" : TXT.Start_Space = .Value
                        ' Border switches the contour and tool mode but does not exit, so the text
                        ' update and refresh below still run.
                        Case "Border" : SetContourMode(ContourKind.Text_Border, OperationMode.Auto, PointSnap.None, LeftRight.None) : ToolMode = TextMode.Border
                        ' OK ends text editing and exits before TXT.Update, which the other cases
                        ' reach.
                        Case "OK" : Text_Beenden(True, False) : Exit Sub
                        Case "Depth" : TXT.Tiefe = .Value
                    End Select
                    TXT.Update(True)
                    Update_MW()
                    MW_Anzeige.Focus()
                End If
                If Strings.Enthält(.Name, "_SIM") Then
                    ' Every SIM event clears Sim_Maus_Scroll, whichever case follows.
                    Sim_Maus_Scroll = False
                    ' ControlText carries a command word and arguments separated by semicolons.
                    ' Only the part before the first semicolon picks the case.
                    Select Case Bis_First(.ControlText, ";"c, False)
                        Case Is = "Sim"
                            ' If Tag_O is not in Sim_List, IndexOf returns -1. Sim_Pos changes
                            ' only when I_Range accepts the index, and the repaint runs either
                            ' way.
                            Sim_Start_Item = Gcode.Sim_List.IndexOf(.Tag_O)
                            If IntHelpers.I_Range(Sim_Start_Item, Gcode.Sim_List) Then Sim_Pos = Gcode.Sim(Gcode.Sim_List(Sim_Start_Item).Index).Pos
                            Complete_Simrepaint(PreviewOptimization.Complete)
                        Case "G00"
                            Complete_Simrepaint(PreviewOptimization.Complete)
                        ' Parts 1 to 3 after the command word become the three rotation values,
                        ' with 0 as the default, so "VC;90;0;0" passes 90, 0 and 0.
                        Case Is = "VC" : Gcode.Rotate(SplitPartAsDouble(.ControlText, 1, ";"c, 0), SplitPartAsDouble(.ControlText, 2, ";"c, 0), SplitPartAsDouble(.ControlText, 3, ";"c, 0), False)
                        ' The speed is multiplied, not replaced: "SF;2" doubles it and "SF;0.5"
                        ' halves it.
                        Case Is = "SF" : Sim_Speed *= SplitPartAsDouble(.ControlText, 1, ";"c, 0)
                        ' Sim_Pos restarts at 0 once it has reached the program length, so Play
                        ' after the end replays from the start.
                        Case Is = "Play" : If Sim_Pos >= Gcode.Prog_Length Then Sim_Pos = 0
                            ' In this one-line If, both statements after Else belong to Else, so
                            ' the complete repaint happens only when the timer is started, not
                            ' when it is stopped.
                            If T_Sim.Enabled Then T_Sim.Stop() Else Sonstige.Reset(T_Sim, 100) : Complete_Simrepaint(PreviewOptimization.Complete)
                            ' The Play button's state follows the timer, so it shows active only
                            ' while the simulation runs.
                            MW_BTN_SIM_Play.Aktiv = T_Sim.Enabled
                        Case Is = "OK"
                            T_Sim.Stop()
                            MW_BTN_SIM_Play.Aktiv = False
                            ' OK stops the timer, clears Play and returns to Sim_Returnmode. For
                            ' the STL, picture and laser modes it then reopens the matching
                            ' dialog; other modes open none.
                            PM_Start(Sim_Returnmode)
                            Select Case Sim_Returnmode
                                Case PathMode.STL_BLOCK, PathMode.STL_FREI : dlg_3D.Anzeigen(Me, False, False)
                                Case PathMode.PIC : DLG_Halftoner.Anzeigen(Me, False, False)
                                Case PathMode.Laserpic : dlg_Laser.Anzeigen("")
                            End Select
                    End Select
                End If
            End With
        Catch ex As Exception
            ' The error is only shown, not rethrown, so the caller carries on.
            MessageDialog.MSG(ex.Message)
        End Try
    End Sub

    Private Sub HandleInputEvent(e As eInfo)

        With e
            If Strings.Gleich(.Name, "MW_LST_Parametersatz") Then
                ' Row preview and drop-up only preview a parameter set in the tool list. Choosing
                ' it sets TLS.ActiveParamSet through the command handler instead.
                If Enum_Extensions.Contains(.EVNT, UiEvent.Zeilenvorschau, UiEvent.Drop_Up) Then
                    ' Preview_PS only changes what the tool list draws, and Refresh repaints it at
                    ' once.
                    MW_LST_Tools.Preview_PS = .Tag_S
                    MW_LST_Tools.Refresh()
                End If
            End If

            If Strings.Gleich(.Name, "MW_EDT_Name") Then
                If .EVNT = UiEvent.M_Dn Then
                    ' While the text is light gray, the first mouse-down clears it and turns it
                    ' black. After that, clicks leave the typed text alone.
                    If MW_EDT_Name.ForeColor = Color.LightGray Then MW_EDT_Name.Text = "" : MW_EDT_Name.ForeColor = Color.Black
                End If
            End If
        End With

    End Sub


    Private Sub DrawWorkspace(ByVal o As Object, ByVal e As System.Windows.Forms.PaintEventArgs) Handles MW_Anzeige.Paint
        ' All workspace drawing happens in the Paint event, which passes its Graphics to Zeichnen.
        Zeichnen(e.Graphics)
    End Sub

    Private Sub MNU_Tools_View_Change(ByVal e As eInfo)
        Dim MNU As TipMenuItem = e.Sender
        Dim toolProp As ToolProperty = To_E(e.ControlText, ToolProperty.Number)
        ' The check is flipped first, and the Show entry for the chosen property then takes the
        ' new state. The list is measured again, and both drop-downs are shown again after the
        ' click.
        MNU.Checked.Toggle()
        TP(toolProp).Show = MNU.Checked
        MW_LST_Tools.Measure()
        MW_MNU_Tools.DropDown.Show()
        MW_MNU_Tools_View.DropDown.Show()

    End Sub

    Private Sub MW_DE(ByVal o As Object, ByVal e As DragEventArgs) Handles Me.DragEnter
        ' Only file drops get the Copy effect; other data leaves Effect unchanged.
        If (e.Data.GetDataPresent(DataFormats.FileDrop)) Then e.Effect = DragDropEffects.Copy
    End Sub
End Class
End Namespace
