' Rebuilds the main window's layout for the current path mode, work mode and selection, and fills
' the property controls from the selected objects. Update_MW first tags every control and then
' places only the controls the current state needs. It ends by calling Hide_Tagged, which works on
' those tags. Button groups are stacked with Stack_BTNs, and many later groups are docked to
' controls placed earlier in the same pass, so the order of the blocks matters. Finally the four
' corner boxes are recomputed from the finished layout and the view is redrawn.
Namespace Calleza
Partial Public Class mw
    Inherits System.Windows.Forms.Form

    Public Sub Update_MW()
        ' Nothing is laid out while Startup is set.
        If Startup Then Exit Sub

        Init_Ctrls()

        ' Tag and the Hide_Tagged call near the end bracket every placement below. Any new control
        ' placement must go between them, and the menu's tag is reset right after this call.
        ControlFactory.Tag(Me)

        MW_Menu.Tag = "" ' Menü nie ausblenden



        ' The display fills the client area under the menu. With a 1200x800 client area and a
        ' 24-pixel menu at the top, it is placed at y=24 with size 1200x776.
        ControlFactory.U(MW_Anzeige, 0, MW_Menu.Bottom, Me.ClientRectangle.Width, Me.ClientRectangle.Height - MW_Menu.Height, TriState.True, TriState.UseDefault, Nothing, Nothing, "NONE")


        '#############################################################################
        '###  MW_LST_Parametersatz und MW_LBL_Parametersatz
        '#############################################################################
        If Enum_Extensions.Contains(PM, PathMode.DXF, PathMode.None, PathMode.STL_BLOCK, PathMode.STL_FREI) Then
            ' The width is set to the suggested width before placement, because the next call
            ' right-aligns the list by subtracting its Width from the client width.
            MW_LST_Parametersatz.Adjust_Width(MW_LST_Parametersatz.Suggest_Width)
            ' Right-aligned at the client edge and raised by H_Def from the menu height, so the
            ' list sits inside the menu band.
            ControlFactory.U(MW_LST_Parametersatz, Me.ClientRectangle.Width - MW_LST_Parametersatz.Width, MW_Menu.Height - ControlFactory.H_Def, -1, -1, TriState.True, TriState.UseDefault, Nothing, Nothing, "NONE")

            MW_LBL_Parametersatz.Adjust_Width(MW_LBL_Parametersatz.Suggest_Width)
            ' The label goes to the left of the parameter list with a gap of Rand and takes the
            ' menu height. It reads MW_LST_Parametersatz.Left, so the list must be placed first.
            ControlFactory.U(MW_LBL_Parametersatz, MW_LST_Parametersatz.Left - ControlFactory.Rand - MW_LBL_Parametersatz.Width, MW_Menu.Height - ControlFactory.H_Def, -1, MW_Menu.Height, TriState.True, TriState.UseDefault, Nothing, Nothing, "NONE")

            ' The tool list is right-aligned directly under the menu.
            ControlFactory.U(MW_LST_Tools, Me.ClientRectangle.Width - MW_LST_Tools.Width, MW_Menu.Bottom, -1, -1, TriState.True, TriState.UseDefault, Nothing, Nothing, "NONE")

            MW_LST_Tools.BringToFront()
            '#############################################################################
            '###  MW_BTN_AM_T_Selektieren, MW_BTN_AM_STL_Select, MW_BTN_AM_STL_Deselect, MW_BTN_STL_OK
            '#############################################################################
            If PM = PathMode.STL_FREI AndAlso STL.Arbeitsbereich = ClipMode.Mask Then
                ' A zero WorkMode is replaced with Selektieren so that the stack below has a mode
                ' to match.
                If WorkMode = 0 Then WorkMode = MachiningMode.Selektieren
                ' Stacked from the top-left corner under the menu. Integer.MaxValue as the last
                ' argument gives no finite lower limit, whereas the blocks below pass Y there.
                ControlFactory.Stack_BTNs({MW_BTN_AM_T_Selektieren, MW_BTN_AM_STL_Select, MW_BTN_AM_STL_Deselect, MW_BTN_STL_OK}, ControlFactory.Rand, MW_Menu.Bottom + ControlFactory.Rand, WorkMode, Integer.MaxValue)
                '###  MW_BTN_OM_Auto, MW_BTN_OM_Manual, MW_BTN_Complete

                If OM = OperationMode.Manual Then
                    ControlFactory.Stack_BTNs({MW_BTN_OM_Auto, MW_BTN_OM_Manual, MW_BTN_Complete}, ControlFactory.Dock_X(ControlFactory.Dock_CTRL), ControlFactory.Dock_Y(ControlFactory.Dock_CTRL), OM, Integer.MaxValue)
                Else
                    ControlFactory.Stack_BTNs({MW_BTN_OM_Auto, MW_BTN_OM_Manual}, ControlFactory.Dock_X(ControlFactory.Dock_CTRL), ControlFactory.Dock_Y(ControlFactory.Dock_CTRL), OM, Integer.MaxValue)
                End If

                '###  MW_BTN_PS_Auto, MW_BTN_PS_Intersection, MW_BTN_PS_Center
                If PS.Modus Then ControlFactory.Stack_BTNs({MW_BTN_PS_Auto, MW_BTN_PS_Intersection, MW_BTN_PS_Center}, ControlFactory.Dock_X(ControlFactory.Dock_CTRL), ControlFactory.Dock_Y(ControlFactory.Dock_CTRL), PS.Modus, Integer.MaxValue)

            End If

            '#############################################################################
            '###  AM_Btns
            '#############################################################################
            If PM Then GoTo JmpSIM

            ' Execution reaches this line only when PM's numeric value is zero; any nonzero mode
            ' has already jumped to JmpSIM. The main work-mode buttons are stacked top-left under
            ' the menu, and WorkMode selects which one matches.
            ControlFactory.Stack_BTNs({MW_BTN_AM_Grp_T_Selektieren, MW_BTN_AM_Part, MW_BTN_AM_Hole, MW_BTN_AM_Engraving, MW_BTN_AM_Carve, MW_BTN_AM_Grp_Drill, MW_BTN_AM_Text, MW_BTN_AM_Zero, MW_BTN_Preview}, ControlFactory.Rand, MW_Menu.Bottom + ControlFactory.Rand, WorkMode, Integer.MaxValue)
            ' Y is the lower limit passed to the docked stacks below. It defaults to the display
            ' bottom.
            Dim Y As Integer = MW_Anzeige.Bottom

            ' This branch builds the two lower-left panels from the bottom up and then raises Y
            ' above them.
            If PM = PathMode.DXF Then
                ControlFactory.Grid_Layout(MW_PNL_LU1, "RS", Nothing)
                ' LU1 sits on the display's bottom edge: with Bottom 800 and Height 60 its top is
                ' 740.
                ControlFactory.U(MW_PNL_LU1, ControlFactory.Rand, MW_Anzeige.Bottom - MW_PNL_LU1.Height, -1, -1, TriState.UseDefault, TriState.UseDefault, Nothing, Nothing, "NONE")
                ControlFactory.Grid_Layout(MW_PNL_LU, "RS", Nothing)
                ' LU is stacked directly on LU1: with a height of 100 its top is 640.
                ControlFactory.U(MW_PNL_LU, ControlFactory.Rand, MW_PNL_LU1.Top - MW_PNL_LU.Height, -1, -1, TriState.UseDefault, TriState.UseDefault, Nothing, Nothing, "NONE")
                ' Continuing the example, Y becomes 635, so the docked stacks receive a limit 5
                ' pixels above the panels.
                Y = MW_PNL_LU.Top - 5
            End If


            '###  MW_BTN_AM_T_Selektieren, MW_BTN_AM_T_Move, MW_BTN_AM_T_Flip, MW_BTN_AM_T_Scale, MW_BTN_AM_T_Tile, MW_BTN_AM_T_Stamp, MW_BTN_AM_T_Ref
            If AM_Is_Transform(WorkMode, True) OrElse WorkMode = MachiningMode.Paste Then ControlFactory.Stack_BTNs({MW_BTN_AM_T_Selektieren, MW_BTN_AM_T_Move, MW_BTN_AM_T_Flip, MW_BTN_AM_T_Scale, MW_BTN_AM_T_Tile, MW_BTN_AM_T_Stamp, MW_BTN_AM_T_Ref}, ControlFactory.Dock_X(MW_BTN_AM_Grp_T_Selektieren), ControlFactory.Dock_Y(MW_BTN_AM_Grp_T_Selektieren), WorkMode, Y)
            ' The stack above was keyed on WorkMode, which here is Paste, so the stamp button is
            ' updated separately with the T_Stamp state.
            If WorkMode = MachiningMode.Paste Then MW_BTN_AM_T_Stamp.UpdateByState(MachiningMode.T_Stamp)

            '###  MW_BTN_AM_Drill MW_BTN_AM_Circular_Pocket, MW_BTN_AM_Thread
            If Enum_Extensions.Contains(WorkMode, MachiningMode.Drill, MachiningMode.Circular_Pocket, MachiningMode.Thread_IR, MachiningMode.Thread_OR, MachiningMode.Thread_IL, MachiningMode.Thread_OL) Then
                ControlFactory.Stack_BTNs({MW_BTN_AM_Drill, MW_BTN_AM_Circular_Pocket, MW_BTN_AM_Thread}, ControlFactory.Dock_X(MW_BTN_AM_Grp_Drill), ControlFactory.Dock_Y(MW_BTN_AM_Grp_Drill), WorkMode, Y)

            End If

            '###  MW_BTN_AM_Thread_IR, MW_BTN_AM_Thread_OR, MW_BTN_AM_Thread_IL, MW_BTN_AM_Thread_OL
            If Enum_Extensions.Contains(WorkMode, MachiningMode.Thread_IR, MachiningMode.Thread_OR, MachiningMode.Thread_IL, MachiningMode.Thread_OL) Then
                ControlFactory.Stack_BTNs({MW_BTN_AM_Thread_IR, MW_BTN_AM_Thread_OR, MW_BTN_AM_Thread_IL, MW_BTN_AM_Thread_OL}, ControlFactory.Dock_X(MW_BTN_AM_Thread), ControlFactory.Dock_Y(MW_BTN_AM_Thread), WorkMode, Y)
            End If

            '###  MW_BTN_GM_Direct, MW_BTN_GM_Left, MW_BTN_GM_Right
            If GM <> LeftRight.None Then ControlFactory.Stack_BTNs({MW_BTN_GM_Direct, MW_BTN_GM_Left, MW_BTN_GM_Right}, ControlFactory.Dock_X(ControlFactory.Dock_CTRL), ControlFactory.Dock_Y(ControlFactory.Dock_CTRL), GM, Y)


            '###  MW_BTN_SM_OBJ, MW_BTN_SM_DRW, MW_BTN_SM_LAYER, MW_BTN_SM_FILE
            If Enum_Extensions.Contains(WorkMode, MachiningMode.Selektieren, MachiningMode.T_Move, MachiningMode.T_Flip, MachiningMode.T_Scale) Then
                ' Selection-mode buttons appear only for selection and the move, flip and scale
                ' transforms. SM chooses the active one.
                ControlFactory.Stack_BTNs({MW_BTN_SM_OBJ, MW_BTN_SM_DRW, MW_BTN_SM_LAYER, MW_BTN_SM_FILE}, ControlFactory.Dock_X(ControlFactory.Dock_CTRL), ControlFactory.Dock_Y(ControlFactory.Dock_CTRL), SM, Y)
            End If

            '###  MW_BTN_OM_Auto, MW_BTN_OM_Manual 
            If OM AndAlso Konturtyp <> ContourKind.Text_Border Then
                If OM = OperationMode.Manual AndAlso Enum_Extensions.Contains(Konturtyp, ContourKind.Engraving, ContourKind.Carve) Then
                    ControlFactory.Stack_BTNs({MW_BTN_OM_Auto, MW_BTN_OM_Manual, MW_BTN_Complete}, ControlFactory.Dock_X(ControlFactory.Dock_CTRL), ControlFactory.Dock_Y(ControlFactory.Dock_CTRL), OM, Y)
                Else
                    ControlFactory.Stack_BTNs({MW_BTN_OM_Auto, MW_BTN_OM_Manual}, ControlFactory.Dock_X(ControlFactory.Dock_CTRL), ControlFactory.Dock_Y(ControlFactory.Dock_CTRL), OM, Y)

                End If

            End If


            '###  MW_PNL_Move
            If WorkMode = MachiningMode.T_Move AndAlso Transform.Any_Selected Then
                ControlFactory.Grid_Layout(MW_PNL_Move, "RS", Nothing)
                ControlFactory.U(MW_PNL_Move, ControlFactory.Dock_X(MW_BTN_SM_OBJ), ControlFactory.Dock_Y(MW_BTN_SM_OBJ), -1, -1, TriState.UseDefault, TriState.UseDefault, Nothing, Nothing, "NONE")
            End If

            '###  MW_PNL_Scale
            If WorkMode = MachiningMode.T_Scale AndAlso Transform.Any_Selected Then
                ControlFactory.Grid_Layout(MW_PNL_Scale, "RS", Nothing)
                ControlFactory.U(MW_PNL_Scale, ControlFactory.Dock_X(MW_BTN_SM_OBJ), ControlFactory.Dock_Y(MW_BTN_SM_OBJ), -1, -1, TriState.UseDefault, TriState.UseDefault, Nothing, Nothing, "NONE")
            End If

            '###  MW_BTN_T_Tile_XY, MW_BTN_T_Tile_R
            If WorkMode = MachiningMode.T_Tile AndAlso Transform.Any_Selected Then ControlFactory.Stack_BTNs({MW_BTN_T_Tile_XY, MW_BTN_T_Tile_R}, ControlFactory.Dock_X(ControlFactory.Dock_CTRL), ControlFactory.Dock_Y(ControlFactory.Dock_CTRL), T_Tile_Modus, Y)

            '###  MW_BTN_PS_Auto, MW_BTN_PS_Intersection, MW_BTN_PS_Center
            If _
            PS.Modus AndAlso
            Enum_Extensions.DoesNotContain(WorkMode, MachiningMode.Tab, MachiningMode.Start, MachiningMode.Lead_In, MachiningMode.T_Move, MachiningMode.OBJ_Split, MachiningMode.Gehrung) _
            Then
                If T_Tile_Modus <> ZeroStrategy.Tile_R OrElse Arbeitsschritt <> 1 Then
                    ControlFactory.Stack_BTNs({MW_BTN_PS_Auto, MW_BTN_PS_Intersection, MW_BTN_PS_Center}, ControlFactory.Dock_X(ControlFactory.Dock_CTRL), ControlFactory.Dock_Y(ControlFactory.Dock_CTRL), PS.Modus, Y)
                End If
            End If


            '###  MW_PNL_Tile
            If WorkMode = MachiningMode.T_Tile AndAlso Transform.Any_Selected Then
                ' The tile panel shows when no tiling mode is chosen yet (zero) or at step 1.
                If T_Tile_Modus = 0 OrElse Arbeitsschritt = 1 Then
                    ' Tile_XY hides entries 3 and 4 of the grid; any other mode, including zero,
                    ' hides entries 1 and 2.
                    ControlFactory.Grid_Layout(MW_PNL_Tile, PickString(T_Tile_Modus = ZeroStrategy.Tile_XY, "RS;Hide=3,4", "RS;Hide=1,2"), Nothing)
                    ' Unlike the other panels, this one is placed at Dock_CTRL's Top rather than
                    ' at Dock_Y, so it lines up with that control's top edge.
                    ControlFactory.U(MW_PNL_Tile, ControlFactory.Dock_X(ControlFactory.Dock_CTRL), ControlFactory.Dock_CTRL.Top, -1, -1, TriState.UseDefault, TriState.UseDefault, Nothing, Nothing, "NONE")
                End If
            End If

            '###  MW_PNL_Stamp
            If Enum_Extensions.Contains(WorkMode, MachiningMode.T_Stamp, MachiningMode.Paste) AndAlso Transform.Any_Selected Then
                ControlFactory.Grid_Layout(MW_PNL_Stamp, "RS", Nothing)
                ' Its vertical position comes from MW_BTN_PS_Auto.Top, which lines it up with the
                ' point-snap stack.
                ControlFactory.U(MW_PNL_Stamp, ControlFactory.Dock_X(ControlFactory.Dock_CTRL), MW_BTN_PS_Auto.Top, -1, -1, TriState.UseDefault, TriState.UseDefault, Nothing, Nothing, "NONE")
            End If

            '###  MW_PNL_NP
            If WorkMode = MachiningMode.Zero Then
                ControlFactory.Grid_Layout(MW_PNL_NP, "RS", Nothing)
                ' The zero-point panel goes to the right of MW_BTN_PS_Auto with a gap of Rand, at
                ' the same top.
                ControlFactory.U(MW_PNL_NP, MW_BTN_PS_Auto.Right + ControlFactory.Rand, MW_BTN_PS_Auto.Top, -1, -1, TriState.UseDefault, TriState.UseDefault, Nothing, Nothing, "NONE")

            End If


            '###  MW_PNL_Text
            If WorkMode = MachiningMode.Text AndAlso TXT IsNot Nothing Then
                ' The text controls are loaded from TXT before the panels are laid out. TXT must
                ' be non-null, which the condition above checks.
                MW_LST_Text_Font.Set_Tag_S(TXT.FontName)
                MW_UD_Text_Size.Value = TXT.Size
                MW_UD_Text_Char_Space.Value = TXT.Char_Space
                MW_UD_Text_Word_Space.Value = TXT.Word_Space
                MW_UD_Text_Line_Space.Value = TXT.Line_Space
                MW_UD_Text_Char_Width.Value = TXT.Char_Width
                MW_UD_Text_Base_Space.Value = TXT.Base_Space
                MW_UD_Text_Start_Space.Value = TXT.Start_Space
                MW_UD_Text_Depth.Value = TXT.Tiefe
                MW_BTN_Text_Bold.Aktiv = TXT.IsBold
                MW_BTN_Text_Italic.Aktiv = TXT.IsItalic
                ControlFactory.Grid_Layout(MW_PNL_Text_Btns, "RS", Nothing)
                ' The text buttons panel is anchored to the bottom-right corner of the client
                ' area.
                ControlFactory.U(MW_PNL_Text_Btns, Me.ClientRectangle.Width - MW_PNL_Text_Btns.Width, Me.ClientRectangle.Height - MW_PNL_Text_Btns.Height, -1, -1, TriState.True, TriState.UseDefault, Nothing, Nothing, "NONE")
                ControlFactory.Grid_Layout(MW_PNL_Text, "RS", Nothing)
                ' The text panel is stacked directly above the text buttons panel, so the buttons
                ' panel must be placed first.
                ControlFactory.U(MW_PNL_Text, Me.ClientRectangle.Width - MW_PNL_Text.Width, MW_PNL_Text_Btns.Top - MW_PNL_Text.Height, -1, -1, TriState.True, TriState.UseDefault, Nothing, Nothing, "NONE")


                ' The alignment, style and border buttons are updated against TXT.Align, TXT.Style
                ' and ToolMode.
                ControlFactory.UPD({MW_BTN_Text_Left, MW_BTN_Text_Center, MW_BTN_Text_Right, MW_BTN_Text_Justify}, TXT.Align)
                ControlFactory.UPD({MW_BTN_Text_Carve_Inside, MW_BTN_Text_Pocket_Inside, MW_BTN_Text_Engraving, MW_BTN_Text_Inside, MW_BTN_Text_Outside, MW_BTN_Text_Layer, MW_BTN_Text_Carve_Outside, MW_BTN_Text_Pocket_Outside}, TXT.Style)

                ControlFactory.UPD({MW_BTN_Text_Border}, ToolMode)


            End If

            ' The object property controls are filled only when objects are selected and text mode
            ' is not active.
            If OBJ.Any_Selected AndAlso WorkMode <> MachiningMode.Text Then
                ' Each block below builds a fresh ValueTracker over the selection. The second
                ' argument of Add is the per-item condition of that property, and the matching Any
                ' test sets the last argument of Set_UD.
                Dim _OBJ = OBJ.SEL_Items
                Dim WL As ValueTracker
                WL = New ValueTracker
                For Each I As MachiningItem In _OBJ
                    WL.Add(I.RoughTool, True)
                Next
                ' The rough tools of all selected items are collected with no condition.
                Set_Tool(WL)

                ' Is_Same_Group signals no shared group with -1. Otherwise the index must also be
                ' inside Groups before Groups(Gr) is read.
                Dim Gr As Integer = OBJ.Is_Same_Group(_OBJ)
                If Gr <> -1 AndAlso IntHelpers.I_Range(Gr, Groups) Then

                    ControlFactory.U(MW_EDT_Name, -1, -1, -1, -1, TriState.UseDefault, TriState.UseDefault, Nothing, Color.Black, Groups(Gr))

                Else
                    If OBJ.Is_Same_Pocket(_OBJ) Then
                        ' When all selected items share one pocket, the island base object's name
                        ' is shown instead of a group name.
                        ControlFactory.U(MW_EDT_Name, -1, -1, -1, -1, TriState.UseDefault, TriState.UseDefault, Nothing, Color.Black, OBJ.Inselbasisobjekt.Name)

                    Else
                        WL = New ValueTracker
                        For Each I As MachiningItem In _OBJ
                            WL.Add(I.Name, True)
                        Next
                        ' Otherwise the name field receives every selected item's name through
                        ' Set_Txt.
                        Set_Txt(WL, MW_EDT_Name, "")
                    End If
                End If

                WL = New ValueTracker
                For Each I As MachiningItem In _OBJ
                    WL.Add(I.Order_Soll, True)
                Next
                ' False here, unlike the blocks below, which pass True when no item is applicable.
                Set_UD(WL, MW_UD_Order, False)

                WL = New ValueTracker
                For Each I As MachiningItem In _OBJ
                    WL.Add(I.Tiefe_Soll, True)
                Next
                ' Every item's depth is collected, but the last argument is True only when no item
                ' has Tiefe_Setzbar.
                Set_UD(WL, MW_UD_Depth, Not _OBJ.Any(Function(x) x.Tiefe_Setzbar))

                WL = New ValueTracker
                For Each I As MachiningItem In _OBJ
                    WL.Add(I.Tiefe_Start, True)
                Next
                Set_UD(WL, MW_UD_Start_Depth, Not _OBJ.Any(Function(x) x.Tiefe_Setzbar))


                WL = New ValueTracker
                For Each I As MachiningItem In _OBJ
                    WL.Add(I.Carve_Breite, I.Kind = ContourKind.Carve)
                Next
                Set_UD(WL, MW_UD_Carve_Width, Not _OBJ.Any(Function(x) x.Kind = ContourKind.Carve))

                WL = New ValueTracker
                For Each I As MachiningItem In _OBJ
                    ' Tab length and tab height both use Anbindbar for the item condition and for
                    ' the Set_UD flag.
                    WL.Add(I.BridgeLength, I.Anbindbar())
                Next
                Set_UD(WL, MW_UD_Tab_Length, Not _OBJ.Any(Function(x) x.Anbindbar()))

                WL = New ValueTracker
                For Each I As MachiningItem In _OBJ
                    WL.Add(I.BridgeHeight, I.Anbindbar())
                Next
                Set_UD(WL, MW_UD_Tab_Height, Not _OBJ.Any(Function(x) x.Anbindbar()))


                WL = New ValueTracker
                For Each I As MachiningItem In _OBJ
                    WL.Add(I.Schlichtzugabe_Soll, I.Schlichtbar)
                Next
                Set_UD(WL, MW_UD_Allowance, Not _OBJ.Any(Function(x) x.Schlichtbar()))

                WL = New ValueTracker
                For Each I As MachiningItem In _OBJ
                    WL.Add(I.FinishTool, I.Schlichtbar)
                Next
                ' Without a finishable item, the tool list shows the localized NOT_APPLICABLE text
                ' instead of calling Set_LST_Tool.
                If _OBJ.Any(Function(x) x.Schlichtbar) Then
                    Set_LST_Tool(WL, MW_LST_Schlichtwerkzeug)
                Else
                    MW_LST_Schlichtwerkzeug.Text = Ü("NOT_APPLICABLE")
                End If


                '###  MW_PNL_OP_Btns, MW_BTN_Overcut, MW_BTN_Tabs
                If _OBJ.Any(Function(x) x.Anfasbar()) Then
                    ' Double.MinValue in Fase_Z marks an item without a Z value. If any item has
                    ' one, the field shows the formatted text "width x Z" instead of a plain
                    ' number.
                    If _OBJ.Any(Function(x) x.Fase_Z <> Double.MinValue) Then

                        WL = New ValueTracker
                        For Each I As MachiningItem In _OBJ
                            WL.Add(FormatValue(I.Fase, Einstellungen.Length_Calleza, "", False, -1, False, False, "") & " x " & FormatValue(I.Fase_Z, Einstellungen.Length_Calleza, "", False, -1, False, False, ""), I.Anfasbar)
                        Next
                        ' With more than one value in the tracker, for example two chamfers 1 x
                        ' 0.5 and 2 x 0.5, the field shows the localized MULTI_SELECTION text.
                        ' Otherwise it shows the tracker's Text.
                        If WL.Count > 1 Then
                            MW_UD_Fasenbreite.Override_Text(Ü("MULTI_SELECTION"))
                        Else
                            MW_UD_Fasenbreite.Override_Text(WL.Text)
                        End If
                    Else
                        WL = New ValueTracker
                        For Each I As MachiningItem In _OBJ
                            WL.Add(I.Fase, True)
                        Next
                        ' Without any Z values, only the chamfer width is tracked and set as a
                        ' number.
                        Set_UD(WL, MW_UD_Fasenbreite, False)
                    End If
                Else
                    MW_UD_Fasenbreite.Override_Text(Ü("NOT_APPLICABLE"))
                End If

                WL = New ValueTracker
                For Each I As MachiningItem In _OBJ
                    WL.Add(I.ChamferTool, I.Anfasbar)
                Next
                If _OBJ.Any(Function(x) x.Anfasbar()) Then
                    Set_LST_Tool(WL, MW_LST_Fasenwerkzeug)
                Else
                    MW_LST_Fasenwerkzeug.Text = Ü("NOT_APPLICABLE")
                End If


                WL = New ValueTracker
                For Each I As MachiningItem In _OBJ
                    ' The pocketing strategy is tracked as an Integer for Set_LST.
                    WL.Add(CInt(I.Räumstrategie), I.Räumbar)
                Next
                If _OBJ.Any(Function(x) x.Räumbar()) Then
                    Set_LST(WL, MW_LST_Pocket_Strategy)
                Else
                    MW_LST_Pocket_Strategy.Text = Ü("NOT_APPLICABLE")
                End If

                WL = New ValueTracker
                For Each I As MachiningItem In _OBJ
                    ' The pre-clearing tool is tracked only for items that are Vorräumbar, and the
                    ' same test chooses between the list and NOT_APPLICABLE.
                    WL.Add(I.ReserveTool, I.Vorräumbar)
                Next
                If _OBJ.Any(Function(x) x.Vorräumbar()) Then
                    Set_LST_Tool(WL, MW_LST_Räumwerkzeug)
                Else
                    MW_LST_Räumwerkzeug.Text = Ü("NOT_APPLICABLE")
                End If


                ControlFactory.Grid_Layout(MW_PNL_OP_Btns, "RS", Nothing)
                ' The operation buttons panel is anchored to the bottom-right corner of the client
                ' area.
                ControlFactory.U(MW_PNL_OP_Btns, Me.ClientRectangle.Width - MW_PNL_OP_Btns.Width, Me.ClientRectangle.Height - MW_PNL_OP_Btns.Height, -1, -1, TriState.True, TriState.UseDefault, Nothing, Nothing, "NONE")
                ' The sixth argument gets -2, which is TriState.UseDefault. The seventh gets CInt
                ' of a Boolean, which in VB gives -1 (TriState.True) or 0 (TriState.False). For
                ' example, a selection containing a Hole gives -1.
                ControlFactory.U({MW_BTN_Overcut, MW_BTN_Tabs}, -1, -1, -1, -1, -2, CInt(_OBJ.Any(Function(x) Enum_Extensions.Contains(x.Kind, ContourKind.Part, ContourKind.Hole, ContourKind.Engraving))), Nothing, Nothing)
                ControlFactory.U({MW_BTN_Island, MW_BTN_Pocket, MW_BTN_Lead_In}, -1, -1, -1, -1, -2, CInt(_OBJ.Any(Function(x) Enum_Extensions.Contains(x.Kind, ContourKind.Part, ContourKind.Hole))), Nothing, Nothing)
                ControlFactory.U(MW_BTN_Start, -1, -1, -1, -1, -2, CInt(_OBJ.Any(Function(x) x.Startpunkt_Möglich)), Nothing, Nothing, "NONE")
                ' These buttons are updated against WorkMode after their states were set above.
                ControlFactory.UPD({MW_BTN_Overcut, MW_BTN_Tabs, MW_BTN_Lead_In, MW_BTN_Start, MW_BTN_Island}, WorkMode)


                ControlFactory.Grid_Layout(MW_PNL_Objekteigenschaften, "RS", Nothing)
                ' The properties panel is stacked directly above the operation buttons panel, so
                ' that panel must be placed first.
                ControlFactory.U(MW_PNL_Objekteigenschaften, Me.ClientRectangle.Width - MW_PNL_Objekteigenschaften.Width, MW_PNL_OP_Btns.Top - MW_PNL_Objekteigenschaften.Height, -1, -1, TriState.True, TriState.UseDefault, Nothing, Nothing, "NONE")

            End If
        End If

JmpSIM:

        If PM = PathMode.SIM Then
            ControlFactory.Grid_Layout(MW_PNL_SIM, "RS", Nothing)
            ' The simulation panel is placed top-left under the menu.
            ControlFactory.U(MW_PNL_SIM, 0, MW_Menu.Bottom, -1, -1, TriState.True, TriState.UseDefault, Nothing, Nothing, "NONE")
        End If

        ' This runs after every placement of this pass, so it works on the tags as they stand once
        ' layout has finished.
        ControlFactory.Hide_Tagged(Me)

        ' The corner boxes are computed after the layout and hiding are done. The lower-left,
        ' upper-left and lower-right boxes come from the control groups found by name; the
        ' upper-right box comes only from the tool list.
        Box_LO = ControlFactory.Get_Box(ControlFactory.Find_GRP(Me, "LO"), BorderEdge.LO, MW_Menu.Height)
        Box_RO = ControlFactory.Get_Box(New Control() {MW_LST_Tools}, BorderEdge.RO, MW_Menu.Height)
        Box_LU = ControlFactory.Get_Box(ControlFactory.Find_GRP(Me, "LU"), BorderEdge.LU, MW_Menu.Height)
        ' Debugflag is True only while the lower-right box is computed.
        Debugflag = True
        Box_RU = ControlFactory.Get_Box(ControlFactory.Find_GRP(Me, "RU"), BorderEdge.RU, MW_Menu.Height)
        Debugflag = False
        ' Focus returns to the display after the layout.
        MW_Anzeige.Focus()


        ' The redraw runs last, once the new layout and corner boxes are in place.
        Neuzeichnen(PreviewOptimization.Overlay, "")

    End Sub


End Class
End Namespace
