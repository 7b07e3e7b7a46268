Namespace Calleza
''' <summary>
''' The drawing area's mouse dispatch, called by the MouseDown, MouseMove and MouseUp handlers
''' (MainWindow_Main.vb), and the transform commands flip, scale, tile and stamp.
''' </summary>
Partial Public Class mw
    Inherits System.Windows.Forms.Form

#Region "Maus-Verteilung"

    ''' <summary>
    ''' The item whose lead-in point the second click in the Lead_In mode sets.
    ''' </summary>
    Private Lead_In_Item As MachiningItem

    ''' <summary>
    ''' Clicks and drags act on the drawing only in the drawing mode and in the STL mask mode, whose
    ''' work modes select items and trace mask contours.
    ''' </summary>
    Private Function Maus_Arbeitsmodus() As Boolean
        Return Enum_Extensions.Contains(PM, PathMode.DXF, PathMode.STL_FREI)
    End Function

    Private Sub Down_L()
        If Not Maus_Arbeitsmodus() Then Exit Sub

        Select Case WorkMode
            Case MachiningMode.Selektieren, MachiningMode.T_Move, MachiningMode.T_Flip, MachiningMode.T_Scale
                T_Move_Flip_Scale_Mouse_Down()

            Case MachiningMode.Text
                ' While a text is edited, a press places the cursor; with Shift it extends the
                ' selection up to there.
                If ToolMode = TextMode.Edit AndAlso TXT IsNot Nothing Then
                    Dim I As Integer = Get_Nearest_Cursorline(Maus.StartPoint)
                    If I > -1 Then TXT.Set_Cursor(I, KEY_SHIFT()) : Cursor_Repaint()
                End If
        End Select
    End Sub

    Private Sub Down_M()
        ' Panning starts without offset; Move_M sets it and MouseUp commits it.
        Screen.Shift = Nothing
    End Sub

    Private Sub Move_L()
        If Not Maus_Arbeitsmodus() Then Exit Sub

        Select Case WorkMode
            Case MachiningMode.Selektieren, MachiningMode.T_Move, MachiningMode.T_Flip, MachiningMode.T_Scale
                If Me.Cursor = Cursors.Default Then
                    ' No handle is active and nothing was selected by the press, so the drag spans
                    ' a selection rectangle from Maus.StartPoint. It starts only after a real move,
                    ' so a plain click stays a click.
                    If Screen.Area_Select OrElse Maus_Bewegt() Then
                        Screen.Area_Select = True
                        Area_Select_Items()
                        Neuzeichnen(PreviewOptimization.Normal, "")
                    End If
                ElseIf WorkMode = MachiningMode.T_Scale Then
                    T_Scale_Mouse_L_Move()
                ElseIf WorkMode <> MachiningMode.T_Flip Then
                    ' Selektieren drags the selection like T_Move.
                    T_Move_Mouse_L_Move()
                End If

            Case MachiningMode.T_Tile
                ' Only the XY tiling has spacings to drag; radial tiling is set in its fields.
                If T_Tile_Modus = ZeroStrategy.Tile_XY Then T_Tile_Mouse_L_Move()

            Case MachiningMode.Text
                ' Dragging while editing moves the end of the text selection.
                If ToolMode = TextMode.Edit AndAlso TXT IsNot Nothing Then
                    Dim I As Integer = Get_Nearest_Cursorline(Maus.EndPoint)
                    If I > -1 Then TXT.Set_Cursor(I, True) : Cursor_Repaint()
                End If
        End Select
    End Sub

    Private Sub Move_M()
        ' Only the path modes that can zoom (see Zoom) can be panned.
        If Enum_Extensions.DoesNotContain(PM, PathMode.DXF, PathMode.SIM, PathMode.Rotationskörper, PathMode.STL_FREI, PathMode.STL_BLOCK, PathMode.PIC) Then Exit Sub

        ' Screen.S stays unchanged until MouseUp, so both ends of Maus are in the same frame. The
        ' pixel offset has the sign that Zeichnen and the commit (Screen.S += Screen.Shift) expect:
        ' a drag to the right moves the picture to the right.
        Screen.Shift = New Point4D(-SCR_Dist(Maus.EndPoint.X - Maus.StartPoint.X), SCR_Dist(Maus.EndPoint.Y - Maus.StartPoint.Y), 0, 0)
        Neuzeichnen(PreviewOptimization.Overlay, "")
    End Sub

    Private Sub Move_R()
        ' A drag with the right button measures from the press point (Paint_Wegmessung).
        Screen.Measure = True
        Neuzeichnen(PreviewOptimization.Overlay, "")
    End Sub

    Private Sub Move_None()
        ' In the STL preview Maus holds pixels; the depth under the mouse goes to the caption.
        If PM = PathMode.STL_PREVIEW Then STL.Maus_Move(Maus.EndPoint) : Exit Sub
        If Not Maus_Arbeitsmodus() Then Exit Sub

        Select Case WorkMode
            Case MachiningMode.Selektieren, MachiningMode.T_Move, MachiningMode.T_Flip, MachiningMode.T_Scale, MachiningMode.T_Tile, MachiningMode.T_Ref
                Transform.Check_Mausaktion()

            Case MachiningMode.T_Stamp, MachiningMode.Paste
                ' The stamp preview follows the mouse; its repaint also draws the snap mark.
                T_Stamp(True)
                Exit Sub

            Case MachiningMode.Part, MachiningMode.Hole, MachiningMode.Engraving, MachiningMode.Carve, MachiningMode.Text, MachiningMode.STL_Select, MachiningMode.STL_Deselect
                ' A text being edited has no contour to pick.
                If OM = OperationMode.Auto AndAlso Not (WorkMode = MachiningMode.Text AndAlso ToolMode = TextMode.Edit) Then
                    ' After the first carve click the contour is kept and the mouse chooses the side.
                    If WorkMode = MachiningMode.Carve AndAlso Arbeitsschritt = 1 Then
                        Carve_Mousemove()
                    Else
                        Automatik.Preview(Maus.EndPoint)
                    End If
                End If
        End Select

        ' The snap mark, the rubber band and the manual way to the mouse are drawn on top.
        If PS.Modus <> PointSnap.None Then Neuzeichnen(PreviewOptimization.Overlay, "")
    End Sub

    Private Sub Up_L()
        If Not Maus_Arbeitsmodus() Then Exit Sub
        ' Drags end here without a click action.
        If Not Maus_Still() Then Exit Sub

        Select Case WorkMode
            Case MachiningMode.T_Ref
                T_Ref_Maus_Up()

            Case MachiningMode.T_Stamp, MachiningMode.Paste
                T_Stamp(False)

            Case MachiningMode.T_Tile
                ' Radial tiling: the first click picks the centre, then the copies are shown.
                If T_Tile_Modus = ZeroStrategy.Tile_R AndAlso Arbeitsschritt = 0 AndAlso Transform.Any_Selected Then
                    Transform.P_Ref = PS.P
                    Arbeitsschritt = 1
                    T_Tile(True)
                    Update_MW()
                End If

            Case MachiningMode.Part, MachiningMode.Hole, MachiningMode.Engraving, MachiningMode.Carve, MachiningMode.Text, MachiningMode.STL_Select, MachiningMode.STL_Deselect
                Kontur_Klick(True)

            Case MachiningMode.Drill, MachiningMode.Circular_Pocket, MachiningMode.Thread_IR, MachiningMode.Thread_OR, MachiningMode.Thread_IL, MachiningMode.Thread_OL
                Punkt_Klick(True)

            Case MachiningMode.Zero
                Nullpunkt = New Point4D(PS.P.X, PS.P.Y, 0, 0)

            Case MachiningMode.Gehrung
                Gehrung_Neu(False)
                Update_MW()

            Case MachiningMode.Tab, MachiningMode.Start
                ' Acts on the selected item at the click: a tab is added or removed, or the start
                ' point is set.
                Dim N As c_Anfahrinfo = OBJ.Nearest_Item(PS.P, False, True, False, False)
                If N.Item IsNot Nothing AndAlso Click_OK(N.Abstand) Then
                    If WorkMode = MachiningMode.Tab Then N.Item.Add_Anbindung(PS.P) Else N.Item.Modify_Anbindung(False, False, True, True, PS.P)
                End If

            Case MachiningMode.Lead_In
                ' First click: the start on a selected item's toolpath (Add_Anbindung then offers
                ' lead-in snap points); second click: the lead-in point.
                If Arbeitsschritt = 0 Then
                    Dim N As c_Anfahrinfo = OBJ.Nearest_Item(PS.P, False, True, False, False)
                    If N.Item IsNot Nothing AndAlso Click_OK(N.Abstand) AndAlso N.Item.Anbindbar() Then
                        Lead_In_Item = N.Item
                        N.Item.Modify_Anbindung(False, False, True, True, PS.P)
                        Arbeitsschritt = 1
                    End If
                Else
                    Lead_In_Item.Anfahrpunkt = New Contour(PS.P)
                    Lead_In_Item.Has_Anfahrpunkt = True
                    Lead_In_Item.Neuberechnen(False, True, False, False)
                    PS.Präferenzpunkte.Clear()
                    Arbeitsschritt = 0
                End If

            Case MachiningMode.Order
                ' The clicked item, or the pocket of a clicked island, takes the next order as
                ' dlg_Order.Modus says; its islands take the same.
                Dim N As c_Anfahrinfo = OBJ.Nearest_Item(Maus.EndPoint, True, True, False, False)
                If N.Item IsNot Nothing AndAlso Click_OK(N.Abstand) Then
                    Dim B As Integer = If(N.Item.Is_Insel_Of = -1, OBJ.Items.IndexOf(N.Item), N.Item.Is_Insel_Of)
                    Dim O As Double = dlg_Order.Next_Order()
                    For Each I As MachiningItem In OBJ.Items.Where(Function(x) x.Is_Insel_Of = B OrElse x Is OBJ.Items(B))
                        I.Order_Soll = O
                    Next
                End If

            Case MachiningMode.Overcut
                ' Each selected item toggles the overcut at its corner within click distance.
                For Each I As MachiningItem In OBJ.SEL_Items
                    I.Add_Freifräsung(Maus.EndPoint)
                Next
        End Select
    End Sub

    Private Sub Up_M()
        ' A pan is committed by MouseUp before this; a middle click alone does nothing.
    End Sub

    Private Sub Up_R()
        ' After a measuring drag (Move_R) the release only ends the measurement.
        If ReadAndClearFlag(Screen.Measure) AndAlso Maus_Bewegt() Then Exit Sub
        If Not Maus_Arbeitsmodus() Then Exit Sub

        Select Case WorkMode
            Case MachiningMode.Selektieren, MachiningMode.T_Move, MachiningMode.T_Flip, MachiningMode.T_Scale
                ' Right click: select all, with Shift the new items, with Ctrl the inverse.
                Select_New_All(Not KEY_SHIFT() AndAlso Not KEY_STRG(), KEY_SHIFT(), KEY_STRG())

            Case MachiningMode.Part, MachiningMode.Hole, MachiningMode.Engraving, MachiningMode.Carve, MachiningMode.Text, MachiningMode.STL_Select, MachiningMode.STL_Deselect
                Kontur_Klick(False)

            Case MachiningMode.Drill, MachiningMode.Circular_Pocket, MachiningMode.Thread_IR, MachiningMode.Thread_OR, MachiningMode.Thread_IL, MachiningMode.Thread_OL
                Punkt_Klick(False)

            Case MachiningMode.Gehrung
                ' The right button places the mirrored joint.
                Gehrung_Neu(True)
                Update_MW()
        End Select
    End Sub

#End Region

#Region "Maus-Aktionen"

    ''' <summary>
    ''' Selects what lies completely inside the rectangle from Maus.StartPoint to Maus.EndPoint:
    ''' the machining items in the OBJ scope, whole drawing entities in the other scopes. With
    ''' Shift the earlier selection is kept.
    ''' </summary>
    Private Sub Area_Select_Items()
        Dim B As New BoundingBox(Maus)
        Dim Add As Boolean = KEY_SHIFT()
        If SM = SelectionScope.OBJ Then
            For Each I As MachiningItem In OBJ.Items
                If I.Locked OrElse I.TMP Then Continue For
                I.Selected = (Add AndAlso I.Selected) OrElse B.Inside(I.Bereich())
            Next
        Else
            ' An entity is taken only when all of its lines are inside.
            Dim Außen As New HashSet(Of Integer)
            For I As Integer = 0 To DXF.C_Lines - 1
                If Not B.Inside(DXF.Lines(I)) Then Außen.Add(DXF.Lines(I).OBJ)
            Next
            For I As Integer = 0 To DXF.C_Lines - 1
                If DXF.Lines(I).Aktiv AndAlso DXF.Lines(I).Visible Then
                    DXF.Lines(I).Selected = (Add AndAlso DXF.Lines(I).Selected) OrElse Not Außen.Contains(DXF.Lines(I).OBJ)
                End If
            Next
        End If
    End Sub

    ''' <summary>
    ''' Click in a contour mode. Automatic: the previewed contour becomes an item (Links False keeps
    ''' the selection); a carve first keeps its contour and takes the side at the second click.
    ''' Manual: the left button adds the snapped point, or the way along the drawing to it, to TK,
    ''' and a contour that must be closed is finished when it returns to its start; the right
    ''' button takes the last point back.
    ''' </summary>
    Private Sub Kontur_Klick(Links As Boolean)
        If OM = OperationMode.Manual Then
            If Links Then
                If PS.Zwischenschritt Then TK.Add_C(PS.Zwischenkontur) Else TK.Add_C(PS.P)
                If TK.Count > 2 AndAlso TK.Is_Closed() AndAlso Enum_Extensions.DoesNotContain(Konturtyp, ContourKind.Engraving, ContourKind.Carve) Then OBJ.Fertig(TK, Konturtyp, True)
            ElseIf TK.Count > 0 Then
                TK.Delete(TK.Count - 1)
            End If
        ElseIf OM = OperationMode.Auto Then
            If WorkMode = MachiningMode.Carve AndAlso Arbeitsschritt = 0 Then
                If Vorschau.Count > 0 Then
                    Arbeitsschritt = 1
                    Carve_Mousemove()
                End If
            Else
                Automatik.Mausklick(Maus.EndPoint, Links)
                Arbeitsschritt = 0
            End If
        End If
        Update_MW()
    End Sub

    ''' <summary>
    ''' Click in a drilling, circular pocket or thread mode: an item at the snapped point. Its
    ''' size comes from the tool. Links False keeps the selection.
    ''' </summary>
    Private Sub Punkt_Klick(Links As Boolean)
        If Links Then Deselect_All()
        OBJ.Neu(New Contour(PS.P), Konturtyp)
        Update_MW()
    End Sub

#End Region

#Region "Transformationen"

    ''' <summary>
    ''' Mirrors the selection across an axis through Transform.P_Ref: Dir -1 across the vertical
    ''' axis (X changes sign), Dir 1 across the horizontal one.
    ''' </summary>
    Public Sub T_Flip(ByVal Dir As Integer)
        If Not Transform.Any_Selected Then
            Transform.Reset()
            Exit Sub
        End If
        Dim X As Double = PickDouble(Dir = -1, -1, 1)
        Dim Y As Double = PickDouble(Dir = 1, -1, 1)
        For Each I As MachiningItem In OBJ.SEL_Items
            I.T_Mirror(X, Y)
        Next
        DXF.Mirror_Selected(X, Y, Transform.P_Ref)
        Transform.Rahmen.T_Mirror(X, Y, Transform.P_Ref)
        Neuzeichnen(PreviewOptimization.Normal, "")
    End Sub

    ''' <summary>
    ''' Scales the selection by F about Transform.P_Ref and updates the scale fields. Sender is the
    ''' field the user changed, which already shows its new value; Nothing (mouse) updates all.
    ''' </summary>
    Public Sub T_Scale(ByVal F As Double, ByVal Sender As NumericUpDownControl)
        If Not Transform.Any_Selected Then
            Transform.Reset()
            Exit Sub
        End If
        ' A zero old value (or a zero entry) gives no usable factor.
        If Not (F > 0) OrElse Double.IsInfinity(F) Then Exit Sub

        For Each I As MachiningItem In OBJ.SEL_Items
            I.T_Scale(F)
        Next
        DXF.Scale_Selected(F, Transform.P_Ref)
        Transform.Rahmen.T_Scale(F, Transform.P_Ref)
        Transform.Bereich = Transform.Get_Sel_Area(False)
        Transform.Scale_Bereich = Transform.Get_Sel_Area(True)

        If Sender IsNot MW_UD_T_Scale_Faktor Then MW_UD_T_Scale_Faktor.Value *= F
        If Sender IsNot MW_UD_T_Scale_Width Then MW_UD_T_Scale_Width.Value = Transform.Scale_Bereich.Size.X
        If Sender IsNot MW_UD_T_Scale_Height Then MW_UD_T_Scale_Height.Value = Transform.Scale_Bereich.Size.Y
        Neuzeichnen(PreviewOptimization.Normal, "")
    End Sub

    ''' <summary>
    ''' Entering T_Tile, T_Stamp or Paste needs a selection: without one the message is shown and
    ''' Selektieren starts. Otherwise the reference point is taken; tiling starts with the XY
    ''' preview, stamping with point snapping for the stamp position.
    ''' </summary>
    Public Sub T_Tile_Stamp_Auswahlprüfung()
        If Not Transform.Any_Selected Then
            MessageDialog.MSG("MSG_Nothing_Selected", Nothing, True)
            AM_Start(MachiningMode.Selektieren)
            Exit Sub
        End If
        Transform.Get_P_Ref()
        If WorkMode = MachiningMode.T_Tile Then
            Set_T_Tile_Zwischenschritt(ZeroStrategy.Tile_XY)
        Else
            PS.Modus = PointSnap.Auto
        End If
    End Sub

    ''' <summary>
    ''' Copies the selection into a grid (Tile_XY: AX × AY places at spacing X, Y; negative counts
    ''' go the other way) or around Transform.P_Ref (Tile_R: AA places at angle A; Verteilen
    ''' spreads them over A, evenly round a full circle). The selection itself is the first place.
    ''' Preview makes temporary copies; otherwise the copies are real and, with Group, grouped with
    ''' the selection (Einzeln: one group per place).
    ''' </summary>
    Public Sub T_Tile(ByVal Preview As Boolean)
        Transform.Del_Temp()
        If Not Transform.Any_Selected Then Exit Sub
        ' Radial tiling waits until its centre is picked (Arbeitsschritt 1).
        If T_Tile_Modus = ZeroStrategy.Tile_R AndAlso Arbeitsschritt = 0 Then Exit Sub

        Dim SEL As List(Of MachiningItem) = OBJ.SEL_Items
        Dim Gruppe As Boolean = Not Preview AndAlso MW_CHK_T_Tile_Group.Checked
        Dim Einzeln As Boolean = Gruppe AndAlso MW_CHK_T_Tile_Einzeln.Checked
        Dim Start As Integer = OBJ.Items.Count
        If Einzeln Then GRP_Create(Start, T_Gruppenname(), True)

        If T_Tile_Modus = ZeroStrategy.Tile_XY Then
            Dim AX As Integer = CInt(MW_UD_T_Tile_AX.Value)
            Dim AY As Integer = CInt(MW_UD_T_Tile_AY.Value)
            For IX As Integer = 0 To Math.Abs(AX) - 1
                For IY As Integer = 0 To Math.Abs(AY) - 1
                    If IX = 0 AndAlso IY = 0 Then Continue For
                    Dim D As New Point4D(IX * Math.Sign(AX) * MW_UD_T_Tile_X.Value, IY * Math.Sign(AY) * MW_UD_T_Tile_Y.Value, 0, 0)
                    Dim S As Integer = T_Copy(SEL, D, Nothing, Preview)
                    If Einzeln Then GRP_Create(S, T_Gruppenname())
                Next
            Next
        Else
            Dim AA As Integer = CInt(MW_UD_T_Tile_AA.Value)
            Dim W As Double = MW_UD_T_Tile_A.Value
            If MW_CHK_T_Tile_Verteilen.Checked Then W /= PickDouble(W Mod 360 = 0, Math.Abs(AA), Math.Max(Math.Abs(AA) - 1, 1))
            For I As Integer = 1 To Math.Abs(AA) - 1
                Dim S As Integer = T_Copy(SEL, New Point4D(0, 0, 0, 0), New Rotation2D(I * Math.Sign(AA) * W, Transform.P_Ref), Preview)
                If Einzeln Then GRP_Create(S, T_Gruppenname())
            Next
        End If

        If Gruppe AndAlso Not Einzeln Then GRP_Create(Start, T_Gruppenname(), True)
        Neuzeichnen(PreviewOptimization.Normal, "")
    End Sub

    ''' <summary>The confirm button: the tiling becomes real and Selektieren starts.</summary>
    Public Sub T_Tile_Finish()
        T_Tile(False)
        AM_Start(MachiningMode.Selektieren)
    End Sub

    ''' <summary>
    ''' Places a copy of the selection with its reference point on the snapped mouse point, turned
    ''' by the stamp angle. Preview makes a temporary copy that follows the mouse; a click makes a
    ''' real one.
    ''' </summary>
    Public Sub T_Stamp(ByVal Preview As Boolean)
        Transform.Del_Temp()
        If Not Transform.Any_Selected Then Exit Sub

        T_Copy(OBJ.SEL_Items, PS.P - Transform.P_Ref, New Rotation2D(MW_UD_T_Stamp_Angle.Value, Transform.P_Ref), Preview)
        Neuzeichnen(PreviewOptimization.Normal, "")
    End Sub

    ''' <summary>
    ''' Copies the items SEL and the selected drawing lines, turned by R (Nothing: not turned) and
    ''' then moved by D; the copies are unselected. Island links between copied items are moved
    ''' to the copies, links to items not copied are dropped. Returns the index of the first item
    ''' copy.
    ''' </summary>
    Private Function T_Copy(SEL As List(Of MachiningItem), D As Point4D, R As Rotation2D, TMP As Boolean) As Integer
        Dim Start As Integer = OBJ.Items.Count
        Dim Index As New Dictionary(Of Integer, Integer)
        ' Each copy gets texts of its own (MachiningItem.Copy).
        Item_Copy.Text_ID_OLD_NEW.Clear()
        For Each I As MachiningItem In SEL
            Index(OBJ.Items.IndexOf(I)) = OBJ.Items.Count
            Dim C As MachiningItem = I.Copy(False, TMP)
            If R IsNot Nothing Then C.T_Rotate(R)
            C.T_Shift(D.X, D.Y)
            OBJ.Items.Add(C)
        Next
        For N As Integer = Start To OBJ.Items.Count - 1
            With OBJ.Items(N)
                .Is_Insel_Of = If(Index.ContainsKey(.Is_Insel_Of), Index(.Is_Insel_Of), -1)
                .Inseln = (From X In .Inseln Where Index.ContainsKey(X) Select Index(X)).ToList
            End With
        Next
        DXF.Copy_Selected(D, R, TMP)
        Return Start
    End Function

    ''' <summary>The name GRP_Next would give the next group.</summary>
    Private Function T_Gruppenname() As String
        Return Ü("KT_Group") & " " & CStr(Groups.Count + 1)
    End Function

#End Region

End Class
End Namespace
