' Settings dialog for 3D machining of an STL model, with separate roughing and finishing passes.
' RW_Config copies every setting between the controls and the STL object: True reads the controls
' into STL, False writes STL back to the controls. Each global change event first reads the
' controls, applies the action named by the control text, and then writes back. Tool diameters are
' cached so that Set_Gap can widen the border, and the layout is rebuilt whenever the dialog
' becomes visible.
Namespace Calleza
Partial Public Class dlg_3D

    ''' <summary>
    ''' Tool diameters cached by RW_Config and the T_R/T_F events; Set_Gap uses them to size the
    ''' border.
    ''' </summary>
    Private D_Roughing As Double = 0
    Private D_Finishing As Double = 0

    Sub Init_Me()

        ' Falls ein 3D-Werkzeug nicht im Katalog ist, ersetze es durch das aktuelle Werkzeug
        If Not TLS.Tool_Exists(STL.Schruppen.Tool) Then STL.Schruppen.Tool = TLS.Tool
        If Not TLS.Tool_Exists(STL.Schlichten.Tool) Then STL.Schlichten.Tool = TLS.Tool

        ' Writes STL into the controls and builds the preview, so the substituted tools are shown.
        RW_Config(False, True)
        Anzeigen(mw, False, True)

    End Sub

    ' Lese Config ein und schreibe sie aus den Form- und Programmvariablen
    Public Sub RW_Config(R As Boolean, Create_Preview As Boolean)

        ' Schruppen und Schlichten ausführen
        ControlFactory.B(RoughEnableCheck, STL.Schruppen.Exec, R)
        ' R decides the direction for these calls; the UPD button groups below take no R flag.
        ControlFactory.B(FinishEnableCheck, STL.Schlichten.Exec, R)

        ' Strategie
        ControlFactory.UPD({D3_BTN_R_X, D3_BTN_R_Y, D3_BTN_R_XY_45, D3_BTN_R_XY_135, D3_BTN_R_Z}, STL.Schruppen.Strategie)
        ControlFactory.UPD({D3_BTN_F_X, D3_BTN_F_Y, D3_BTN_F_XY_45, D3_BTN_F_XY_135, D3_BTN_F_Z}, STL.Schlichten.Strategie)

        ' Werkzeug
        ControlFactory.S(RoughToolList, STL.Schruppen.Tool, R)
        ControlFactory.S(FinishToolList, STL.Schlichten.Tool, R)

        ' Zustellung
        ControlFactory.V(D3_UD_Stepover_R, STL.Schruppen.Schrittweite_Soll, R)
        ControlFactory.V(D3_UD_Stepover_F, STL.Schlichten.Schrittweite_Soll, R)

        ' Aufmaß
        ControlFactory.V(D3_UD_Zugabe_R, STL.Schruppen.Aufmass, R)
        ControlFactory.V(D3_UD_Zugabe_F, STL.Schlichten.Aufmass, R)

        ' Nullpunkt
        ControlFactory.UPD({D3_BTN_N_L, D3_BTN_N_C, D3_BTN_N_R}, STL.OriginPosition)

        ' Arbeitsbereich
        ControlFactory.I(D3_LST_Arbeitsbereich, STL.Arbeitsbereich, R)

        ' Arbeitsbereichs größe und Tiefenlimit
        ControlFactory.V(D3_UD_Border, STL.Border, R)
        ControlFactory.V(D3_UD_Z_Limit, STL.Z_Limit, R)

        ' Beidseitig und Block
        ControlFactory.A(D3_CHK_Beidseitig, STL.Beidseitig, R)
        ' Two-sided machining is forced off in free STL mode, whatever the checkbox says.
        If PM = PathMode.STL_FREI Then STL.Beidseitig = False

        ControlFactory.V(D3_UD_Block_X, STL.Block.X, R)
        ControlFactory.V(D3_UD_Block_Y, STL.Block.Y, R)
        ControlFactory.V(D3_UD_Block_Z, STL.Block.Z, R)

        ' Tabs
        ControlFactory.V(D3_UD_Tab_L, STL.Tab_L, R)
        ' The maximum must be set before Tab_T is transferred, so the tab thickness is limited by
        ' the block height.
        D3_UD_Tab_T.Max = STL.Block.Z
        ControlFactory.V(D3_UD_Tab_T, STL.Tab_T, R)

        ' Z-Verschiebung und Präzision
        ControlFactory.V(D3_UD_Z_Down, STL.Z_Down, R)
        ControlFactory.V(D3_UD_Precision, STL.Präzision, R)

        ' Strikt
        ControlFactory.A(D3_CHK_Strict, STL.Strict, R)

        ' Diameters are refreshed on every transfer, so they always match the tools now selected.
        D_Roughing = Tool_Wrapper.T_D(STL.Schruppen.Tool)
        D_Finishing = Tool_Wrapper.T_D(STL.Schlichten.Tool)

        STL.Schruppen.Prepare()
        STL.Schlichten.Prepare()

        If Create_Preview Then STL.Create_Preview(True, True)
    End Sub

    ' Klick auf Buttons behandeln
    Private Sub _C(E As eInfo)

        ' If EV_Filter returns True, the event is ignored and nothing is read or written.
        If EV_Filter(E, "D3_") Then Exit Sub

        ' Konfig einlesen
        RW_Config(True, False)

        ' The first field of the control text picks the action, e.g. "B;Diagonal135;F" gives "B", with
        ' strategy "Diagonal135" and pass "F" in the later fields.
        Select Case Bis_First(E.ControlText, ";"c, False)

            ' Start
            Case "Prog"

                ' Prog and Back hide the dialog and leave at once, skipping the write-back at the
                ' end.
                Me.Visible = False
                Programmieren(False, False, False)
                Exit Sub

            ' Go Back to Preview
            Case "Back"

                Me.Visible = False
                mw.PM_Start(PathMode.STL_PREVIEW)
                Exit Sub

            ' Arbeitsbereich geändert
            Case "A" : Add_Mask(E)

            ' Strategie für roughing/finishing setzen
            Case "B"
                ' Field 2 selects the pass: "R" sets the roughing strategy and any other value
                ' sets finishing; an unreadable strategy falls back to XY_0.
                If SplitPart(E.ControlText, 2, ";"c, "") = "R" Then
                    STL.Schruppen.Strategie = To_E(SplitPart(E.ControlText, 1, ";"c, ""), ToolOrientation.XY_0)
                Else
                    STL.Schlichten.Strategie = To_E(SplitPart(E.ControlText, 1, ";"c, ""), ToolOrientation.XY_0)
                End If

            ' Nullpunkt
            Case "N"
                ' An unreadable origin falls back to Left2.
                STL.OriginPosition = To_E(SplitPart(E.ControlText, 1, ";"c, ""), LeftCenterRight.Left2)
                STL.Create_Preview(True, True)

            ' Border setzen
            Case "Border"
                STL.Border = E.Value
                STL.Create_Preview(True, True)

            ' Block setzen
            Case "Block"
                ' The block is built from all three size controls, with 0 as its fourth component.
                STL.Block = New _Punkt.Point4D(D3_UD_Block_X.Value, D3_UD_Block_Y.Value, D3_UD_Block_Z.Value, 0)
                STL.Create_Preview(True, True)

            ' 3D-Schruppwerkzeug geändert
            Case "T_R"
                D_Roughing = Tool_Wrapper.T_D(E.Tag_S)
                ' The border is only re-derived from the tool diameters in block mode.
                If PM = PathMode.STL_BLOCK Then Set_Gap()

            ' 3D-Schlichtwerkzeug geändert
            Case "T_F"
                D_Finishing = Tool_Wrapper.T_D(E.Tag_S)
                If PM = PathMode.STL_BLOCK Then Set_Gap()

        End Select

        ' Writes STL back so the controls show the changes made by the case above.
        RW_Config(False, False)

    End Sub

    ''' <summary>
    ''' Sets the working area from the list index. Mask mode loads a drawing to clip against; any
    ''' other mode, or a cancelled file dialog, drops the drawing.
    ''' </summary>
    Private Sub Add_Mask(ByVal E As eInfo)

        ' Arbeitsbereich übernehmen
        STL.Arbeitsbereich = CType(E.Index, ClipMode)

        ' Dateidialog bei Arbeitsbereich Mask
        ' Falls keine Datei gewählt wurde, wird die Zeichnung verworfen
        If STL.Arbeitsbereich = ClipMode.Mask AndAlso DLG_Open(FileFormat.Drawings, AppPaths.Dir.Projects, "", Nothing, False) Then

            ' The border is reset to 0 here because the loaded drawing defines the area.
            mw.Open_File(D_Open.FileName, False, True, True, False)

            STL.Border = 0
            AM_Start(MachiningMode.STL_Select)

        Else

            ' Empties the objects and the drawing, then restores the default border from the tool
            ' sizes.
            OBJ.Items.Clear()
            DXF = New DxfDocument(Nothing)
            Set_Gap()
            AM_Start(MachiningMode.None)

        End If

        ' Writes to the controls and rebuilds the preview for the new working area.
        RW_Config(False, True)

    End Sub

    ''' <summary>
    ''' Only runs when the dialog is shown. Each button panel and its settings panel are
    ''' right-aligned to the wider of the two, and the roughing column sits left of the finishing
    ''' column.
    ''' </summary>
    Private Sub _VC() Handles Me.VisibleChanged

        If Not Me.Visible Then Exit Sub
        Dim WZ As Integer

        ' Schruppen
        Grid_Layout(RoughButtonPanel, "RS", Nothing)
        Grid_Layout(RoughSettingsPanel, "RS", Nothing)
        U(RoughButtonPanel, mathematik.Max(RoughButtonPanel.Width, RoughSettingsPanel.Width) - RoughButtonPanel.Width, 0, -1, -1, TriState.UseDefault, TriState.UseDefault, Nothing, Nothing, "NONE")
        U(RoughSettingsPanel, mathematik.Max(RoughButtonPanel.Width, RoughSettingsPanel.Width) - RoughSettingsPanel.Width, RoughButtonPanel.Bottom, -1, -1, TriState.UseDefault, TriState.UseDefault, Nothing, Nothing, "NONE")

        ' The finishing column starts at the right edge of the roughing panel plus two margins.
        WZ = RoughButtonPanel.Right + 2 * Rand()

        ' Schlichten
        Grid_Layout(FinishButtonPanel, "RS", Nothing)
        Grid_Layout(FinishSettingsPanel, "RS", Nothing)
        U(FinishButtonPanel, WZ + mathematik.Max(FinishButtonPanel.Width, FinishSettingsPanel.Width) - FinishButtonPanel.Width, 0, -1, -1, TriState.UseDefault, TriState.UseDefault, Nothing, Nothing, "NONE")
        U(FinishSettingsPanel, WZ + mathematik.Max(FinishButtonPanel.Width, FinishSettingsPanel.Width) - FinishSettingsPanel.Width, FinishButtonPanel.Bottom, -1, -1, TriState.UseDefault, TriState.UseDefault, Nothing, Nothing, "NONE")

        ' Hides one of two row sets in the block panel, depending on STL.Blockbearbeitung.
        Grid_Layout(BlockPanel, "RS;Hide=" & PickString(STL.Blockbearbeitung, "1,10", "4,5,6,7,8,9"), Nothing)
        U(BlockPanel, FinishButtonPanel.Right + Rand(), 0, -1, -1, TriState.UseDefault, TriState.UseDefault, Nothing, Nothing, "NONE")

        Grid_Layout(NestPanel, "RS", Nothing)
        U(NestPanel, 0, RoughSettingsPanel.Bottom, -1, -1, TriState.UseDefault, TriState.UseDefault, Nothing, Nothing, "NONE")
        U(D3_BTN_Prog, NestPanel.Right + Rand(), NestPanel.Top + Rand(), -1, -1, TriState.UseDefault, TriState.UseDefault, Nothing, Nothing, "NONE")

        ' The Program button stretches from the nest panel to the right edge of the finishing
        ' column, minus two margins.
        D3_BTN_Prog.Adjust_Width(FinishSettingsPanel.Right - NestPanel.Right - 2 * Rand())

        Adjust_ClientSize(Me, False)

    End Sub

    ' Bei Veränderung der Werkzeuggröße neue Standardborder setzen
    Public Sub Set_Gap()
        ' The border becomes the largest of the current border and 1.5 times each diameter. For
        ' example, border 5 with diameters 6 and 4 gives max(5, 9, 6) = 9.
        D3_UD_Border.Value = mathematik.Max(STL.Border, D_Roughing * 1.5, D_Finishing * 1.5, Double.MinValue)
        ' The preview is rebuilt only when the new control value differs from STL.Border.
        If Double_Extensions.Was_Diff(STL.Border, D3_UD_Border.Value) Then STL.Create_Preview(True, True)
    End Sub

    ' Globales Change-Ereignis anmelden
    Private Sub _L() Handles Me.Load
        ' Removing the handler before adding it keeps _C subscribed only once if Load fires again.
        RemoveHandler Global_Events.Change, AddressOf _C
        AddHandler Global_Events.Change, AddressOf _C
    End Sub

End Class
End Namespace
