' Configures dowel machining and generates dowel items from the active drawing lines whose 2D
' length matches a target length. Load subscribes _C to global change events, and every control
' change goes through it. _C saves, deletes or applies semicolon-separated presets, or otherwise
' reruns Preview. Preview checks the tool choices, removes earlier dowel items, then walks the
' lines and builds top and side dowels. Visibility changes move the preset and tool selections to
' or from DowelSettings and switch the machining mode.
Namespace Calleza
Public Class dlg_Dowel
    Inherits DialogBase


    Private Sub _L() Handles MyBase.Load
        ' Removing before adding keeps a single subscription even if Load runs again, so each
        ' change reaches _C once.
        RemoveHandler Global_Events.Change, AddressOf _C
        AddHandler Global_Events.Change, AddressOf _C
        Einstellungen.CAM_Setup_Changed = True
        Update_Presets()
    End Sub
    Private Sub Update_Presets()
        DW_LST_Preset.Clear()
        ' Each line of the preset file is one preset, and the whole line becomes the item's tag so
        ' a later selection can parse its fields.
        For Each S As String In Read_Textdatei_Lines(AppPaths.Datei.Dowels, TextEncoding.UTF8, False, False, False, False, False, ControlChars.NullChar)
            ' The text before the first semicolon is the name shown in the list.
            DW_LST_Preset.Add(SplitPart(S, 0, ";"c, ""), Nothing, S, -1, "Segoe UI", Nothing, 0, True)
        Next
        DW_LST_Preset.Add(Ü("DW_Add"), Nothing, "Add", -1, "Segoe UI", Color_Blau, 0, True)
        DW_LST_Preset.Add(Ü("DW_Delete"), Nothing, "Del", -1, "Segoe UI", Color_Rot, 0, True)
    End Sub

    Private Sub _C(e As eInfo)
        If Updating Then Return
        If EV_Filter(e, "DW_") Then Return
        Select Case e.ControlText
            Case "Cancel"
                Close() 'Bei Cancel: Abbrechen

            Case "Preset"
                Select Case e.Tag_S
                    Case "Add", "Del"
                        ' Both Add and Del ask for a name, and an empty name only rebuilds the
                        ' list.
                        Dim Name As String = MessageDialog.Text("DW_Name", "", Nothing)
                        ' Add stores fields 0 to 7, matching the fields read when a preset is
                        ' selected.
                        If e.Tag_S = "Add" AndAlso Name <> "" Then Append_Textdatei(AppPaths.Datei.Dowels, Name & ";" & DW_UD_D_Base.Value & ";" & DW_UD_Depth.Value & ";" & DW_UD_Width.Value & ";" & DowelSettings.PocketLength & ";" & DowelSettings.PocketDepth & ";" & DowelSettings.DrillPosition & ";" & DowelSettings.DrillDiameter, False, True)
                        ' The name is passed with a trailing semicolon, matching the way Add
                        ' writes it.
                        If e.Tag_S = "Del" AndAlso Name <> "" Then Remove_Textdateiline(AppPaths.Datei.Dowels, Name & ";")
                        Update_Presets()
                        ' Index -1 leaves no entry selected after the rebuild.
                        DW_LST_Preset.Set_Index(-1)

                    Case Else
                        ' Fields are read in the order Add writes them, so for a tag "P;8;30;10;…"
                        ' field 1 (8) goes to D_Base and field 2 (30) goes to Depth.
                        DW_UD_D_Base.Value = SplitPartAsDouble(e.Tag_S, 1, ";"c, 0)
                        DW_UD_Depth.Value = SplitPartAsDouble(e.Tag_S, 2, ";"c, 0)
                        DW_UD_Width.Value = SplitPartAsDouble(e.Tag_S, 3, ";"c, 0)
                        DowelSettings.PocketLength = SplitPartAsDouble(e.Tag_S, 4, ";"c, 0)
                        DowelSettings.PocketDepth = SplitPartAsDouble(e.Tag_S, 5, ";"c, 0)
                        DowelSettings.DrillPosition = SplitPartAsDouble(e.Tag_S, 6, ";"c, 0)
                        DowelSettings.DrillDiameter = SplitPartAsDouble(e.Tag_S, 7, ";"c, 0)
                        Preview()
                End Select

            Case "DWD"
                ' Editing a DWD value deselects the preset, because the values no longer come from
                ' it.
                DW_LST_Preset.Deselect()
                Preview()

            Case "OK"
                ' Hiding keeps the form, so its values are read back (_VC) and kept in the CAM settings.
                Visible = False

            Case "Delete"
                'alle dowels löschen
                Delete_Dowels()
                ' Removes the generated dowels and redraws without running Preview again.
                Neuzeichnen(PreviewOptimization.Normal, "")

            Case Else
                Preview()
        End Select
    End Sub
    Private Sub Delete_Dowels()
        For Each I As MachiningItem In OBJ.Items
            ' The assignment overwrites every item's selection, so only dowel items and "Dowel
            ' Pocket" items are selected when Del_SEL runs.
            I.Selected = I.Kind = ContourKind.Dowel OrElse I.Name = "Dowel Pocket"
        Next
        OBJ.Del_SEL()
    End Sub
    ''' <summary>
    ''' Set by Add_Issue and reset at the start of each Preview; it decides whether the info box
    ''' keeps its messages.
    ''' </summary>
    Private Has_Issues As Boolean
    Private Sub Add_Issue(S As String)
        DW_CT_Info.Add_Line(Ü(S), Nothing)
        Has_Issues = True
    End Sub
    Private Sub Preview()
        'Position(en) berechnen und darstellen
        Dim LL_L As Double = DW_UD_Line_Length.Value
        ' The tolerance is 1% of the target, so a target of 200 gives the range 198 to 202.
        Dim LL_T As Double = LL_L * 0.01
        ' Old dowels are removed first so each preview is rebuilt from scratch instead of adding
        ' to earlier ones.
        Delete_Dowels()
        Has_Issues = False

        DW_CT_Info.Clear()
        DW_CT_Info.Add_Line(Ü("DW_MSG_Caption"), Nothing)

        If DW_CHK_Tool_Top.Checked Then
            If IntHelpers.Contains(DW_LST_Tool_Top.Selected_Index, -1, DW_LST_Tool_Top.Count - 1) Then
                Add_Issue("DW_MSG_TTM")
            Else
                ' Reports DW_MSG_TTL when the value from the selected top tool is more than 0.1
                ' above the dowel width.
                If T_D(DW_LST_Tool_Top.Selected_Tag_S) > DW_UD_Width.Value + 0.1 Then Add_Issue("DW_MSG_TTL")
            End If
        End If
        If DW_CHK_Tool_Side.Checked Then
            If IntHelpers.Contains(DW_LST_Tool_Side.Selected_Index, -1, DW_LST_Tool_Side.Count - 1) Then
                Add_Issue("DW_MSG_STM")
            Else
                ' A side tool of any type other than T_Slot is reported.
                If T_Typ(DW_LST_Tool_Side.Selected_Tag_S, False) <> ToolType.T_Slot Then Add_Issue("DW_MSG_STT")
            End If
        End If
        If DW_CHK_Tool_Pocket.Checked AndAlso IntHelpers.Contains(DW_LST_Tool_Pocket.Selected_Index, -1, DW_LST_Tool_Pocket.Count - 1) Then Add_Issue("DW_MSG_PTM")

        ' With no issues, the caption line is cleared as well, leaving the box empty.
        If Not Has_Issues Then DW_CT_Info.Clear()
        'Untersuchen der Umrandung
        For Each L As _Linie.Segment2 In DXF.Lines
            If Not L.Aktiv Then Continue For
            'TopDowels
            If Length2D(L).I_Range(LL_L - LL_T, LL_L + LL_T) Then
                ' Gathers the lines at both endpoints; the XY_Identisch check at 0.001 skips L
                ' itself.
                Dim Ls As List(Of _Linie.Segment2) = DXF.Matrix.Get_L(L.StartPoint, 1)
                Ls.AddRange(DXF.Matrix.Get_L(L.EndPoint, 1))
                Dim A1 As Integer = 0
                Dim Min_S As Double = Double.MaxValue
                Dim Min_L As New _Linie.Segment2(Double.MinValue)
                For Each Lx As _Linie.Segment2 In Ls
                    If XY_Identisch(Lx, L, 0.001, False) Then Continue For
                    ' Any neighbour with A2D below 1 raises A1 and prevents the top dowel.
                    If A2D(Lx, L) < 1 Then A1 += 1
                    ' Only neighbours at 88 to 92 degrees to L, where an endpoint of L touches
                    ' fewer than two items, are side-dowel candidates.
                    If Math.Abs(Winkeldifferenz(Lx, L)).I_Range(88, 92) Then
                        If DXF.Matrix.Get_Berührend(L.StartPoint).Count < 2 OrElse DXF.Matrix.Get_Berührend(L.EndPoint).Count < 2 Then
                            'DWD Botttom
                            Dim G1 As New _Linie.Segment2 With {.StartPoint = Geradenschnitt(L, Lx)}
                            ' Two points lie 5 units either side of the corner, perpendicular to
                            ' Lx, and the one nearer L is kept.
                            Dim Ps As _Punkt.Point4D = Winkel_Abstand(G1.StartPoint, Winkel(Lx) + 90, 5)
                            Dim Pn As _Punkt.Point4D = Winkel_Abstand(G1.StartPoint, Winkel(Lx) - 90, 5)
                            If _Linie.Distance2D(L, Ps) < _Linie.Distance2D(L, Pn) Then G1.EndPoint = Ps Else G1.EndPoint = Pn
                            _Linie.SIL(Min_L, A2D(Lx, L), Min_S, G1) 'Dowels zentrieren
                        End If
                    End If
                Next
                ' A top dowel sits at the midpoint of L and points along L, with a radius of half
                ' the base diameter.
                If A1 = 0 AndAlso DW_CHK_Tool_Top.Checked Then
                    'DWD an obere Kante generieren
                    Dim DowelItem As MachiningItem = New MachiningItem(ContourKind.Dowel, New Contour(L), True, 0, False, False, "", Double.MinValue, "") 'DXFZ_Sammlung füllen
                    OBJ.Items.Add(DowelItem)
                    DowelItem.Dowel = New _Dowel(DowelItem, True, New _Linie.Segment2(Mitte(L), Winkel_Abstand(Mitte(L), Winkel(L), 1)), DW_UD_D_Base.Value / 2, DW_UD_Depth.Value, DW_UD_Width.Value, CInt(DW_UD_Stack.Value), DW_UD_M_Thickness.Value, DW_LST_Tool_Top.Selected_Tag_S, "", DW_UD_Order_Top.Value, 0, "", 0)
                End If
                ' Min_S starts at Double.MaxValue, so a side dowel needs a candidate that brought
                ' it below 1.
                If Min_S < 1 AndAlso DEF(Min_L) AndAlso DW_CHK_Tool_Side.Checked Then
                    Dim DowelItem As MachiningItem = New MachiningItem(ContourKind.Dowel, New Contour(L), True, 0, False, False, "", Double.MinValue, "") 'DXFZ_Sammlung füllen
                    OBJ.Items.Add(DowelItem)
                    ' The pocket tool is passed only when its checkbox is set; otherwise an empty
                    ' string is passed.
                    DowelItem.Dowel = New _Dowel(DowelItem, False, Min_L, DW_UD_D_Base.Value / 2, DW_UD_Depth.Value, DW_UD_Width.Value, CInt(DW_UD_Stack.Value), DW_UD_M_Thickness.Value, DW_LST_Tool_Side.Selected_Tag_S, PickString(DW_CHK_Tool_Pocket.Checked, DW_LST_Tool_Pocket.Selected_Tag_S, ""), DW_UD_Order_Side.Value, DW_UD_Order_Pocket.Value, DW_LST_Tool_Top.Selected_Tag_S, DW_UD_Order_Top.Value)
                End If
            End If
        Next L
        ' The layout is refreshed after the info box content changes.
        Update_Layout()
        Neuzeichnen(PreviewOptimization.Normal, "")
    End Sub
    Private Sub _SN() Handles MyBase.Shown
        ' Running Preview on Shown makes the dowels appear as soon as the dialog opens.
        Preview()
    End Sub
    Private Sub Update_Layout()
        If Tutorial_Mode Then
            Grid_Layout(DW_PNL_1, "RS;H_X=4", Nothing)
        Else
            Grid_Layout(DW_PNL_1, "RS", Nothing)
        End If
        U(DW_PNL_1, 0, 0, -1, -1, TriState.UseDefault, TriState.UseDefault, Nothing, Nothing, "NONE")
        Adjust_ClientSize(Me, False)
    End Sub
    Private Sub _VC(o As Object, e As EventArgs) Handles Me.VisibleChanged
        ' The argument is True when hiding and False when showing.
        RW_Config(Not Visible)
        If Visible Then
            ' Showing enters dowel mode and rebuilds the preview, while hiding returns to
            ' Selektieren and leaves the generated items in place.
            AM_Start(MachiningMode.Dowel)
            Preview()
        Else
            AM_Start(MachiningMode.Selektieren)
        End If
    End Sub

    ''' <summary>
    ''' Pairs each of the four lists with its DowelSettings field, and R sets the direction passed
    ''' to ControlFactory.S.
    ''' </summary>
    Public Sub RW_Config(R As Boolean)
        ControlFactory.S(DW_LST_Preset, DowelSettings.Preset, R)
        ControlFactory.S(DW_LST_Tool_Top, DowelSettings.Tool_Top, R)
        ControlFactory.S(DW_LST_Tool_Side, DowelSettings.Tool_Side, R)
        ControlFactory.S(DW_LST_Tool_Pocket, DowelSettings.Tool_Pocket, R)
    End Sub
End Class
End Namespace
