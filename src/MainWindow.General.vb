' Main form logic that links the editing panel, the preview and mouse-driven transforms. The Set_
' helpers copy a ValueTracker summary of the current selection into a control. OP_Changes sends
' each edited control value back to the selected items, then calls Update_MW and usually redraws.
' Mouse handlers for move, rotate, flip, scale, tile and reference point work from
' Maus.StartPoint/EndPoint and Transform.P_Ref, and moves and rotations go through Shift. Timers
' handle deferred resize, simulation playback and polling for status redraws.
Namespace Calleza
Partial Public Class mw

  Inherits System.Windows.Forms.Form

  ''' <summary>
  ''' Resize and Shown pass this timer to Reset with 250, and its tick does the actual screen resize
  ''' work.
  ''' </summary>
  Friend WithEvents T_ReSize As New System.Windows.Forms.Timer
  ''' <summary>
  ''' Amount added to Sim_Pos on each T_Sim tick; Sim_Pos is held at or below Gcode.Prog_Length.
  ''' </summary>
  Public Sim_Speed As Double = 1
  Public Sim_Pos As Double = 0
  Public Sim_Start_Item As Integer = 0
  Public Sim_Maus_Scroll As Boolean = False
  Friend WithEvents T_Sim As New System.Windows.Forms.Timer
  Friend WithEvents t_Info As New System.Windows.Forms.Timer
  Friend WithEvents T_DXF_Edit As New System.Windows.Forms.Timer
  Friend WithEvents T_Text_Type As New System.Windows.Forms.Timer
  Friend WithEvents t_Init As New System.Windows.Forms.Timer
  Private Init_Step As Integer = 0
  Private Init_Ctrls_Done As Boolean = False
  Public Text_Typing_Cache As String = ""

#Region "Allgemein"

#Region "Updates"
  ''' <summary>
  ''' With exactly one tracked value TLS.Tool takes its text, with several it becomes empty, and
  ''' with none nothing changes.
  ''' </summary>
  Private Sub Set_Tool(ByRef L As ValueTracker)
    If L.Count > 0 Then
      Dim TL As String = If(L.Count = 1, L.Text, "")
      TLS.Tool = TL
      MW_LST_Tools.Scroll_To_Tool("", False)
    End If
  End Sub
  ''' <summary>
  ''' Picks one of three displays by count: an empty single value shows the translated TXT_None in
  ''' light gray, several show the multi-selection text in gray, and one real value shows in black.
  ''' A count of 0 leaves the editor as it was.
  ''' </summary>
  Private Sub Set_Txt(ByRef L As ValueTracker, ByVal C As CellEditor, ByVal TXT_None As String)
    If L.Count = 1 AndAlso L.Text = "" Then U(C, -1, -1, -1, -1, TriState.UseDefault, TriState.UseDefault, Color.Empty, Color.LightGray, Sprache.T(TXT_None, Nothing, True, 0, True))
    If L.Count > 1 Then U(C, -1, -1, -1, -1, TriState.UseDefault, TriState.UseDefault, Color.Empty, Color.Gray, Ü("MULTI_SELECTION"))
    If L.Count = 1 AndAlso L.Text <> "" Then U(C, -1, -1, -1, -1, TriState.UseDefault, TriState.UseDefault, Color.Empty, Color.Black, L.Text)
  End Sub
  ''' <summary>
  ''' When NA is set only the not-applicable text is shown and the step bounds are not updated.
  ''' Otherwise MAX and MIN become the next up/down values whatever the count.
  ''' </summary>
  Private Sub Set_UD(ByRef L As ValueTracker, ByVal C As NumericUpDownControl, ByVal NA As Boolean)

    If NA Then
      C.Override_Text(Ü("NOT_APPLICABLE"))
      Exit Sub
    End If
    C.Next_UP_Value = L.MAX
    C.Next_DN_Value = L.MIN
    If L.Count = 0 Then
      ' Double.MinValue marks "no value" before the text is replaced by "---".
      C.Value = Double.MinValue
      C.Override_Text("---")
    End If
    If L.Count = 1 Then
      C.Text_Override = False
      C.Value = L.Value
    End If
    If L.Count > 1 Then
      C.Override_Text(Ü("MULTI_SELECTION"))
    End If
  End Sub
  ''' <summary>
  ''' L.Value is used as the item index for a single value, and 0 values clear the text.
  ''' </summary>
  Private Sub Set_LST(ByRef L As ValueTracker, ByVal C As DropDown2)

    If L.Count = 0 Then
      C.Text = ""
    ElseIf L.Count = 1 Then
      C.Set_Index(L.Value)
    Else
      C.Text = Ü("Diverse")
    End If
  End Sub
  Private Sub Set_LST_Tool(ByRef L As ValueTracker, ByVal C As DropDown2)

    ' The Else branch covers both 0 and several values, so an empty selection also shows "Diverse"
    ' with tag -1.
    If L.Count = 1 Then
      C.Set_Tag_S(L.Text)
    Else
      C.Set_Tag_I(-1)
      C.Text = Ü("Diverse")
    End If
  End Sub

  ''' <summary>
  ''' Dispatches on e.ControlText. Name, Order and Tab Height skip the full preview redraw, and
  ''' Update_MW runs after every case.
  ''' </summary>
  Private Sub OP_Changes(ByVal e As eInfo) Handles MW_BTN_Pocket.Changed, MW_BTN_Island.Changed, MW_BTN_Overcut.Changed, MW_BTN_Start.Changed,
      MW_BTN_Lead_In.Changed, MW_BTN_Tabs.Changed, MW_LST_Pocket_Strategy.Changed, MW_LST_Fasenwerkzeug.Changed, MW_UD_Fasenbreite.Changed,
      MW_EDT_Name.Changed, MW_UD_Carve_Width.Changed, MW_UD_Depth.Changed, MW_UD_Tab_Length.Changed, MW_UD_Start_Depth.Changed,
      MW_UD_Tab_Height.Changed, MW_UD_Allowance.Changed, MW_UD_Order.Changed, MW_LST_Schlichtwerkzeug.Changed, MW_LST_Räumwerkzeug.Changed
    Dim _Repaint As Boolean = True
    With OBJ
      Select Case e.ControlText
        Case "Name"
          _Repaint = False
          ' If the selected items form one group whose index is valid in Gruppierungen.Groups, the
          ' group is renamed instead of each item.
          Dim I As Integer = .Is_Same_Group(.SEL_Items)
          If IntHelpers.I_Range(I, Gruppierungen.Groups) Then
            Gruppierungen.Groups(I) = e.Text
          Else
            For Each T In .SEL_Items : T.Name = e.Text : Next T
          End If
        Case "Order"
          _Repaint = False
          For Each T In .SEL_Items : T.Order_Soll = e.Value : Next T
        Case "Depth"
          For Each T In .SEL_Items : T.Tiefe_Soll = e.Value : Next T
        Case "Start Depth"
          For Each T In .SEL_Items : T.Tiefe_Start = e.Value : Next T

        Case "Carve Width"
          OBJ.Set_Carve_Breite(e.Value)

        Case "Allowance"
          ' Only items whose rough tool passes T_IsRouteObj get the allowance and a recalculation.
          For Each T In .SEL_Items.Where(Function(Q) Tool_Wrapper.T_IsRouteObj(Q.RoughTool, True))
            T.Schlichtzugabe_Soll = e.Value
            T.Neuberechnen(True, True, True, False)
          Next T

        Case "Tab Length"
          For Each T In .SEL_Items.Where(Function(Q) Not Tool_Wrapper.T_TypBit(Q.RoughTool, ToolType.Fase))
            T.BridgeLength = e.Value
            T.Neuberechnen(False, True, False, False)
          Next T
          ' The tab length is also stored as the default for later items.
          Einstellungen.Def_Anbindungslänge = e.Value
        Case "Tab Height"
          _Repaint = False
          For Each T In .SEL_Items : T.BridgeHeight = e.Value : Next T

        Case "Pocket Strategy"
          .Set_Räumstrategie(e.Tag_I)

        Case "Schlichtwerkzeug"
          For Each T In .SEL_Items.Where(Function(Q) Not Tool_Wrapper.T_TypBit(Q.RoughTool, ToolType.Fase))
            T.FinishTool = e.Tag_S
            T.Neuberechnen(True, True, True, False)
          Next T

        Case "Fasenwerkzeug"
          For Each T In .SEL_Items.Where(Function(Q) Tool_Wrapper.T_TypBit(Q.RoughTool, ToolType.Fase))
            T.ChamferTool = e.Tag_S
            T.Neuberechnen(True, True, True, False)
          Next T

        Case "Räumwerkzeug"
          For Each T In .SEL_Items.Where(Function(Q) Not Tool_Wrapper.T_IsReadyToMill(Q.RoughTool))
            T.ReserveTool = e.Tag_S
            T.Neuberechnen(True, True, True, False)
          Next T

        Case "Fasenbreite"
          ' Text such as "2x1" is split at the first "x": the part before it gives the chamfer
          ' width F (fallback argument 0) and the part after it gives FZ (fallback
          ' Double.MinValue).
          Dim F As Double = Stringfunktionen.ParseValue(Strings.Bis_First(e.Text, "x"c, False), Einstellungen.Length_Calleza, 0)
          Dim FZ As Double = Stringfunktionen.ParseValue(Strings.Ab_First(e.Text, "x"c, True), Einstellungen.Length_Calleza, Double.MinValue)
          ' An empty text falls back to the numeric value of the control.
          If e.Text = "" Then F = e.Value
          ' Only items with T1_Typ = 2 are changed, and they are treated as MachiningItem.
          For Each T In .SEL_Items.Where(Function(Q) Q.T1_Typ = 2)
            With CType(T, MachiningItem)
              .Fase = F
              .Fase_Z = FZ
              ' A chamfer tool gets its target depth from T_R2Z of the tool's chamfer distance
              ' plus the new width, while a profile tool uses its H_Cut property.
              If Tool_Wrapper.T_Typ(.RoughTool, False) = ToolType.Fase Then .Tiefe_Soll = Tool_Wrapper.T_R2Z(.RoughTool, Tool_Wrapper.T_Fasenabstand(.RoughTool) + .Fase, False, True, True)
              If Tool_Wrapper.T_Typ(.RoughTool, False) = ToolType.Profil Then .Tiefe_Soll = TLS.GetValue(ToolProperty.H_Cut, .RoughTool)
              .Neuberechnen(True, True, False, False)
            End With
          Next T
        Case "Tab"
          ' The control text is converted to a MachiningMode, with None as the fallback, and that
          ' mode is started.
          AM_Start(Strings.To_E(e.ControlText, MachiningMode.None))
        Case "Start", "Lead_In", "Overcut", "Ref"
          AM_Start(Strings.To_E(e.ControlText, MachiningMode.None))

        Case "Pocket"
          .Räumen()

        Case "Island"
          .Insel()

      End Select
    End With
    Update_MW()
    If _Repaint Then Neuzeichnen(PreviewOptimization.Complete, "")
  End Sub


#End Region

  ''' <summary>
  ''' The timer stops itself first. While Startup is still set it restarts, so the resize is retried
  ''' later.
  ''' </summary>
  Private Sub T_ReSize_T(ByVal o As Object, ByVal e As EventArgs) Handles T_ReSize.Tick
    T_ReSize.Stop()
    modul_paint.Screen.Suppress = False
    If Startup Then
      T_ReSize.Start()
    Else
      Update_MW()
      modul_paint.Screen.H = MW_Anzeige.Height
      modul_paint.Screen.W = MW_Anzeige.Width
      ' The screen centre is half the display size, for example (400, 300) for 800×600, and the ID
      ' is incremented as the size changes.
      modul_paint.Screen.C = New _Punkt.Point4D(MW_Anzeige.Width / 2, MW_Anzeige.Height / 2, 0, 0)
      modul_paint.Screen.ID += 1
      modul_paint.Screen.Resized = True
      ' STL previews are rebuilt only in the path modes that show them, and then the whole view is
      ' redrawn.
      If Enum_Extensions.Contains(PM, PathMode.STL_PREVIEW) Then STL.Create_Preview(False, True)
      If Enum_Extensions.Contains(PM, PathMode.STL_FREI, PathMode.STL_BLOCK) Then STL.Create_Preview(True, True)
      Neuzeichnen(PreviewOptimization.Complete_Update, "")
    End If
  End Sub
  Private Sub ResetResizeTimer() Handles MyBase.Resize, MyBase.Shown
    Reset(T_ReSize, 250)
  End Sub
  Private Sub OnDisplayEnter() Handles MW_Anzeige.MouseEnter
    F1TipId = "MW_Anzeige"
  End Sub
  Private Sub OnDisplayLeave() Handles MW_Anzeige.MouseLeave
    F1TipId = ""
  End Sub

#End Region

#Region "Simulation"
  ''' <summary>
  ''' Fills the simulation list, indented by Level*20 and coloured from CC, so Level must be 0–3;
  ''' level 1 shows in blue. Playback starts at the end of the program at speed 1.
  ''' </summary>
  Public Sub Sim_Start()
    Dim CC As Color() = {Color.Black, Color.Blue, Color.Black, Color.Black}
    MW_LST_SIM.Clear()
    For Each I In Gcode.Sim_List
      MW_LST_SIM.Add_Zeile(I.Name, I.Level * 20, "", I, 0, CC(I.Level), "", True)
    Next
    MW_LST_SIM.Refresh()
    Sim_Pos = Gcode.Prog_Length
    Sim_Speed = 1
    Sim_Start_Item = 0
    Complete_Simrepaint(PreviewOptimization.Complete)
  End Sub
  Private Sub T_Sim_T(ByVal o As Object, ByVal e As EventArgs) Handles T_Sim.Tick
    ' Pre_Inc adds Sim_Speed before the comparison. An overshoot is clamped to the program length,
    ' playback stops and the play button is switched off.
    If Sim_Pos.Pre_Inc(Sim_Speed) >= Globale_Variablen.Gcode.Prog_Length Then
      Sim_Pos = Globale_Variablen.Gcode.Prog_Length
      T_Sim.Stop()
      MW_BTN_SIM_Play.Aktiv = False
    End If
    Neuzeichnen(PreviewOptimization.Normal, "")
  End Sub


#End Region

#Region "Info-Refresh"

  ''' <summary>
  ''' The timer is paused while it works. The display refreshes only when the refresh flag was set,
  ''' and reading it clears the flag.
  ''' </summary>
  Private Sub t_Info_T() Handles t_Info.Tick
    t_Info.Stop()
    If CAM_Status_Messages.CAM_MSG_Refresh.ReadAndClearFlag() Then MW_Anzeige.Refresh()
    t_Info.Start()
  End Sub

#End Region

#Region "Requests"

  ''' <summary>
  ''' The selection scope comes from SM or a held key: O selects the nearest drawing element, L a
  ''' layer, F or D a file, and otherwise the nearest object.
  ''' </summary>
  Private Sub T_Move_Flip_Scale_Mouse_Down()
    If Me.Cursor = Cursors.Default Then
      If SM = SelectionScope.DRW OrElse KEY_P(Keys.O, True, False) Then
        DXF.Select_Nearest(Maus.StartPoint)
      ElseIf SM = SelectionScope.LAYER OrElse KEY_P(Keys.L, True, False) Then
        DXF.Select_Layer(Maus.StartPoint)
      ElseIf SM = SelectionScope.FILE OrElse KEY_P(Keys.F, True, False) OrElse KEY_P(Keys.D, True, False) Then
        DXF.Select_File(Maus.StartPoint)
      Else
        OBJ.Select_Nearest(Maus.StartPoint)
      End If
      ' Once something is selected the reference point is captured and Wait_Large_Mouse_Move is
      ' set, so small jitter right after the click does not move anything.
      If Transform.Any_Selected Then
        Transform.Get_P_Ref()
        Transform.Wait_Large_Mouse_Move = True
        Me.Cursor = Cursor_Move_XY
      Else
        Transform.Reset()
      End If
    End If
    ' In flip mode the X-move cursor flips with -1 and the Y-move cursor with 1.
    If Me.Cursor = Cursor_Move_X AndAlso WorkMode = MachiningMode.T_Flip Then T_Flip(-1)
    If Me.Cursor = Cursor_Move_Y AndAlso WorkMode = MachiningMode.T_Flip Then T_Flip(1)
    Update_MW()
  End Sub

  ''' <summary>
  ''' With objects selected the snapped point becomes their reference point, and with drawing
  ''' elements it becomes P_Ref_DRW. After either case the last mode resumes; with nothing selected
  ''' the nearest object is picked and snapping is set to Auto.
  ''' </summary>
  Public Sub T_Ref_Maus_Up()
    If OBJ.Any_Selected Then
      Globale_Variablen.OBJ.Set_Referenzpunkt(Globale_Variablen.PS.P)
      AM_Start(AM_Last)
    ElseIf DXF.Any_Selected Then
      Transform.P_Ref_DRW = Globale_Variablen.PS.P
      AM_Start(AM_Last)
    Else
      OBJ.Select_Nearest(Maus.StartPoint)
      Transform.Get_P_Ref()
      PS.Modus = PointSnap.Auto
      Update_MW()
    End If
  End Sub

  Private Sub T_Move_Mouse_L_Move()
    ' Holding Shift disables moving. The first move waits until the drag is at least 20 screen
    ' units long.
    If Not KEY_SHIFT() Then
      If Not Transform.Wait_Large_Mouse_Move OrElse Not (SCR_Dist(VEC_L(_Linie.Delta(Maus))) < 20) Then
        Transform.Wait_Large_Mouse_Move = False
        Dim DX, DY As Double
        If Me.Cursor = Cursor_Rotate Then
          ' The rotation angle is the change in direction from P_Ref between the start and end
          ' points, rounded to 15° steps when grid align is on.
          Dim W As Double = Winkel(Transform.P_Ref, Maus.EndPoint) - Winkel(Transform.P_Ref, Maus.StartPoint)
          If MW_CHK_T_Grid_Align.Checked Then W = Runden(W, 15)
          Shift(0, 0, W, True)
          If W <> 0 Then
            ' Maus.StartPoint only advances when a rotation was applied. With grid align, small angles
            ' round to 0 and keep building up until they reach the next 15° step.
            Maus.StartPoint = Maus.EndPoint
          End If
        Else
          DX = Maus.EndPoint.X - Maus.StartPoint.X
          DY = Maus.EndPoint.Y - Maus.StartPoint.Y
          ' Within 30 screen units of the reference, the delta is chosen so P_Ref lands exactly on
          ' the snapped point PS.P.
          If SCR_Dist(_Punkt.Distance2D(Transform.P_Ref, Maus.EndPoint)) < 30 Then
            DX = PS.P.X - Transform.P_Ref.X
            DY = PS.P.Y - Transform.P_Ref.Y
          ElseIf MW_CHK_T_Grid_Align.Checked Then
            ' A grid spacing of 0 on an axis falls back to rounding to whole units.
            If modul_paint.Screen.Grid.X <> 0 Then
              DX = Runden(DX, modul_paint.Screen.Grid.X)
            Else
              DX = Runden(DX, 1)
            End If
            If modul_paint.Screen.Grid.Y <> 0 Then
              DY = Runden(DY, modul_paint.Screen.Grid.Y)
            Else
              DY = Runden(DY, 1)
            End If
          End If
          If Me.Cursor = Cursor_Move_X Then Shift(DX, 0, 0, True)
          If Me.Cursor = Cursor_Move_Y Then Shift(0, DY, 0, True)
          If Me.Cursor = Cursor_Move_XY Then Shift(DX, DY, 0, True)
          ' Maus.StartPoint moves by the applied delta rather than to Maus.EndPoint, so the rounding remainder
          ' carries over. With grid 5 and a 7-unit move, 5 is shifted and the other 2 counts
          ' toward the next move.
          Maus.StartPoint.X += DX
          Maus.StartPoint.Y += DY
        End If
      End If
    End If
  End Sub

  Private Sub T_Scale_Mouse_L_Move()
    Dim D1 As Double = _Punkt.Distance2D(Transform.P_Ref, Maus.StartPoint)
    Dim D2 As Double = _Punkt.Distance2D(Transform.P_Ref, Maus.EndPoint)
    ' The scale factor is D2/D1, so D1 10 and D2 12 gives 1.2. It is 1 when the start point is on
    ' the reference. Resetting StartPoint makes each factor relative to the last mouse position.
    T_Scale((D1 > 0).PickDouble(D2 / D1, 1), Nothing)
    Maus.StartPoint = Maus.EndPoint
  End Sub

  Private Sub T_Tile_Mouse_L_Move()
    Dim MI As _Punkt.Point4D = OBJ.Get_Bereich(True, CType(-1, ContourKind), False).MinCorner
    ' The axis whose coordinate is nearer to the lower corner of the object area is adjusted. At a
    ' distance of 5 in X and 40 in Y, the Y tile count changes by the Y drag.
    If Math.Abs(Maus.EndPoint.X - MI.X) < Math.Abs(Maus.EndPoint.Y - MI.Y) Then
      MW_UD_T_Tile_Y.Value += _Linie.Delta(Maus).Y
    Else
      MW_UD_T_Tile_X.Value += _Linie.Delta(Maus).X
    End If
    T_Tile(True)
    Maus.StartPoint = Maus.EndPoint
  End Sub

#End Region

#Region "Allgemeine Funktionen"

  ''' <summary>
  ''' With nothing selected the transform is reset and nothing moves. Otherwise objects, drawing,
  ''' frame and P_Ref move together, and rotation is about P_Ref.
  ''' </summary>
  Public Sub Shift(Optional ByVal X As Double = 0, Optional ByVal Y As Double = 0, Optional ByVal A As Double = 0, Optional ByVal Set_UD As Boolean = True)
    If Not Transform.Any_Selected Then
      Transform.Reset()
      Exit Sub
    End If
    If Set_UD Then
      MW_UD_T_Move_X.Value += X
      MW_UD_T_Move_Y.Value += Y
      ' The angle field accumulates the negated rotation angle.
      MW_UD_T_Move_A.Value -= A
    End If
    If X <> 0 OrElse Y <> 0 Then
      OBJ.Shift_Selected(X, Y)
      DXF.Shift_Selected(X, Y)
      Transform.Rahmen.T_Shift(X, Y)
      Transform.P_Ref += New _Punkt.Point4D(X, Y, 0, 0)
    End If
    If A <> 0 Then
      Dim R As New Rotation2D(A, Transform.P_Ref)
      OBJ.Rotate_Selected(R)
      DXF.Rotate_Selected(R)
      Transform.Rahmen.T_Rotate(R)
      R.RotateInPlace(Transform.P_Ref)
    End If
    Neuzeichnen(PreviewOptimization.Normal, "")
  End Sub

#End Region

End Class
End Namespace
