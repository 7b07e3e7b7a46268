Namespace Calleza
<Microsoft.VisualBasic.CompilerServices.DesignerGenerated()>
Partial Public Class DLG_TE
    Inherits DialogBase

    ''' <summary>
    ''' Driven by IS_Locked: it is restarted while the library is locked and stopped once it is not.
    ''' </summary>
    Friend WithEvents T_Lock As New System.Windows.Forms.Timer
    ''' <summary>
    ''' Starts at 10. IS_Locked overwrites it with 4 each time it finds the library locked.
    ''' </summary>
    Dim Lockflash As Integer = 10

    Private components As System.ComponentModel.IContainer

    Friend WithEvents TE_L_IT_D1 As LabelControl
    Friend WithEvents TE_L_OT_D2 As LabelControl
    Friend WithEvents TE_L_Pitch As LabelControl
    Friend WithEvents TE_L_Step_Height As LabelControl
    Friend WithEvents TE_L_T_Osc As LabelControl
    Friend WithEvents TE_L_T_Width As LabelControl
    Friend WithEvents TE_L_T_Stepover As LabelControl
    Friend WithEvents TE_L_Stepover As LabelControl
    Friend WithEvents TE_L_SDR_SD As LabelControl
    Friend WithEvents TE_L_SDR_Vc As LabelControl
    Friend WithEvents TE_L_Rpm As LabelControl
    Friend WithEvents TE_L_Fz As LabelControl
    Friend WithEvents TE_L_F As LabelControl
    Friend WithEvents TE_L_Plunge_Angle As LabelControl
    Friend WithEvents TE_L_Dpp As LabelControl
    Friend WithEvents TE_LBL_Number As LabelControl
    Friend WithEvents TE_L_Name As LabelControl
    Friend WithEvents TE_V_Peck As NumericUpDownControl
    Friend WithEvents TE_L_Peck As LabelControl
    Friend WithEvents TE_L_TH_Finish As LabelControl
    Friend WithEvents TE_V_TH_Finish As NumericUpDownControl
    Friend WithEvents TE_L_TH_Starts As LabelControl
    Friend WithEvents TE_V_TH_Starts As NumericUpDownControl
    Friend WithEvents TE_C_Round_Tabs As ImageCheckBox
    Friend WithEvents TE_L_Lead_In As LabelControl
    Friend WithEvents TE_V_Lead_In As NumericUpDownControl
    Friend WithEvents TE_L_Pierce_Time As LabelControl
    Friend WithEvents TE_V_Pierce_Time As NumericUpDownControl
    Friend WithEvents TE_B_T_T_Slot As PictureButton
    Friend WithEvents TE_L_Z_Shift As LabelControl
    Friend WithEvents TE_V_Z_Shift As NumericUpDownControl
    Friend WithEvents TE_L_LOC As LabelControl
    Friend WithEvents TE_V_LOC As NumericUpDownControl
    Friend WithEvents TE_L_Z_Wiggle As LabelControl
    Friend WithEvents TE_V_Z_Wiggle As NumericUpDownControl
    Friend WithEvents TE_L_Center_Dia As LabelControl
    Friend WithEvents TE_V_Center_Dia As NumericUpDownControl
    Friend WithEvents TE_B_T_Obenunten As PictureButton
    Friend WithEvents TE_L_TDH As LabelControl
    Friend WithEvents TE_V_TDH As NumericUpDownControl
    Friend WithEvents TE_C_TDT As ImageCheckBox
    Friend WithEvents TE_C_TDD As ImageCheckBox

    Public Sub New()
        InitializeComponent()
    End Sub

    ''' <summary>
    ''' Load can fire more than once on the same instance, so each handler is first removed and then
    ''' added. That leaves exactly one subscription to each program-wide event. RemoveHandler on a
    ''' handler that is not attached does nothing, so the first load is fine too.
    ''' </summary>
    Private Sub AttachGlobalEvents() Handles Me.Load
        RemoveHandler Global_Events.Change, AddressOf _C
        RemoveHandler Global_Events.Forward, AddressOf _F
        AddHandler Global_Events.Change, AddressOf _C
        AddHandler Global_Events.Forward, AddressOf _F
    End Sub

    ''' <summary>
    ''' Returns TLS.Locked. As a side effect it starts or stops the lock indication, so every caller
    ''' that checks the lock also updates what the user sees.
    ''' </summary>
    Private Function IS_Locked() As Boolean
        If TLS.Locked Then
            ' This is set to 4 on every locked call, not added to, so repeated checks while locked
            ' restart the same count rather than lengthening it.
            Lockflash = 4
            ' Reset runs on every locked call, so a new check restarts T_Lock even if it is
            ' already running.
            Reset(T_Lock, 80)
            Return True
        Else
            ' Stopping first means no further Tick event from T_Lock runs after the button below
            ' has been set.
            T_Lock.Stop()
            ' This runs on every unlocked call, not just after a flash, so TE_B_Locked is set the
            ' same way whether or not T_Lock was running.
            ControlFactory.U(TE_B_Locked, -1, -1, -1, -1, TriState.True, TriState.UseDefault, Nothing, Nothing, "NONE")
            Return False
        End If
    End Function

    ''' <summary>
    ''' Global_Events.Change handler for the TE_ controls. The property comes from the control's
    ''' ControlText, which names the ToolProperty, or from the name after "TE_x_" where that text is
    ''' empty (TE_C_Round_Tabs). A locked tool refuses every edit but the lock: the controls are
    ''' set back and the lock flashes. The lock itself toggles on a double click, and the name is
    ''' taken when its editor is left, not on every key.
    ''' </summary>
    Private Sub _C(e As eInfo)
        If EV_Filter(e, "TE_") Then Exit Sub
        If e.Name = "TE_B_OK" Then Close() : Exit Sub
        If e.Name = "TE_L_PS" Then
            TLS.ActiveParamSet = e.Tag_S
        ElseIf e.Name <> "TE_B_Locked" AndAlso IS_Locked() Then
            Fill_TE(False)
            Exit Sub
        ElseIf e.Name.Begins_With("TE_B_T_") Then
            TLS.Upd_From_S(ToolProperty.Type, e.ControlText)
        ElseIf e.Name.Begins_With("TE_SDR_") Then
            SDR_Set(e)
        ElseIf e.Name.Begins_With({"TE_V_", "TE_C_", "TE_B_Cool_", "TE_E_Comment"}) Then
            Dim P As ToolProperty = To_E(Alt(e.ControlText, Ab_First(Ab_First(e.Name, "_"c), "_"c)), ToolProperty.None)
            Select Case P
                Case ToolProperty.Comment : TLS.Upd_From_S(P, e.Text)
                ' A button sends its state before the click, a check box the state after it.
                Case ToolProperty.Cool_Flood, ToolProperty.Cool_Mist : TLS.Upd_From_D(P, PickDouble(e.Aktiv, 0, 1))
                Case ToolProperty.Round_Tabs, ToolProperty.TDT, ToolProperty.TDD : TLS.Upd_From_D(P, PickDouble(e.Aktiv, 1, 0))
                Case Else : TLS.Upd_From_D(P, e.Value)
            End Select
        End If
        Fill_TE(False)
        TE_P_Preview.Invalidate()
        Global_Events.Send_Tool_Change()
    End Sub

    ''' <summary>
    ''' Enter and Escape in the forwarding fields close the editor, as in DLG_Info.
    ''' </summary>
    Private Sub _F(e As eInfo)
        If Not e.Name.Begins_With("TE_") Then Exit Sub
        If e.EVNT = UiEvent.Key_Enter OrElse e.EVNT = UiEvent.Key_ESC Then Close()
    End Sub

    Private Sub _NL(o As Object, e As EventArgs) Handles TE_E_Name.LostFocus
        TLS.Upd_From_S(ToolProperty.Name, TE_E_Name.Text)
        ' Shows the name the tool really has: unchanged when locked or empty, with a number when
        ' it was taken.
        TE_E_Name.Text = TLS.GetString(ToolProperty.Name)
        Global_Events.Send_Tool_Change()
    End Sub

    ''' <summary>
    ''' Filled from the current tool on show; on hide the name is taken, the tool list is stored
    ''' (Tools.dat) and the main window's list measured again.
    ''' </summary>
    Private Sub _VC(o As Object, e As EventArgs) Handles Me.VisibleChanged
        If Visible Then
            Fill_TE(True)
            TE_P_Preview.Invalidate()
        Else
            T_Lock.Stop()
            TE_B_Locked.Visible = True
            TLS.Upd_From_S(ToolProperty.Name, TE_E_Name.Text)
            TLS.Save()
            mw.MW_LST_Tools.Measure()
        End If
    End Sub

    Private Sub _CL(o As Object, e As EventArgs) Handles Me.FormClosing, Me.Closing
        mw.BringToFront()
    End Sub

    ''' <summary>
    ''' The double click on the lock toggles it between 0 and 1, as in the tool list.
    ''' </summary>
    Private Sub _LDC(o As Object, e As MouseEventArgs) Handles TE_B_Locked.MouseDoubleClick
        TLS.Upd_From_D(ToolProperty.Locked, mathematik.Loop_Through(TLS.GetValue(ToolProperty.Locked), 0, 1, 1, True))
        TE_B_Locked.Aktiv = TLS.Locked
        IS_Locked()
        Global_Events.Send_Tool_Change()
    End Sub

    ''' <summary>
    ''' Each tick counts Lockflash down; odd counts hide the lock, so 4 blinks twice and ends
    ''' shown.
    ''' </summary>
    Private Sub _TL(o As Object, e As EventArgs) Handles T_Lock.Tick
        T_Lock.Stop()
        If IsDisposed Then Exit Sub
        TE_B_Locked.Visible = (IntHelpers.Pre_Dec(Lockflash, 1) Mod 2 = 0)
        If Lockflash > 0 Then T_Lock.Start()
    End Sub

    ''' <summary>
    ''' Sets every TE_ control from the current tool. Name, comment and the parameter set list are
    ''' set only with All (on show), so typing in them is not overwritten.
    ''' </summary>
    Private Sub Fill_TE(All As Boolean)
        If TLS.Count = 0 Then Exit Sub
        If All Then
            TE_E_Name.Text = TLS.GetString(ToolProperty.Name)
            TE_E_Comment.Text = TLS.GetString(ToolProperty.Comment)
            TE_L_PS.Clear()
            For Each S As String In TLS.PS_List()
                TE_L_PS.Add_Zeile(TLS.PS_Name_Translate(S), 0, S)
            Next
            TE_L_PS.Set_Tag_S(TLS.ActiveParamSet, False)
            TE_L_PS.Refresh()
        End If
        Fill_Controls(Me)
        For Each X As String In {"", "_F", "_D"}
            SDR_Show(X)
        Next
        Layout_TE()
    End Sub

    ''' <summary>
    ''' Laid out after each fill, when the labels have their texts and the fields their values, so
    ''' that each shows whole: number and name at the top, below them the type buttons, the tool
    ''' data and the cutting data side by side, the parameter sets and the preview at the right,
    ''' the buttons and the comment at the bottom.
    ''' </summary>
    Private Sub Layout_TE()
        For Each P As LayoutPanel In {TE_G_BL, TE_G_M, TE_G_BR, TE_G_SD, TE_G_LU}
            ControlFactory.Grid_Layout(P, "RS", Nothing)
        Next
        ControlFactory.Grid_Layout(Me, "", {TE_LBL_Number, TE_V_Number, TE_L_Name, TE_E_Name})
        Dim Y As Integer = TE_E_Name.Bottom
        ControlFactory.U(TE_G_BL, 0, Y, -1, -1)
        ControlFactory.U(TE_G_M, TE_G_BL.Right, Y, -1, -1)
        ControlFactory.U(TE_G_BR, TE_G_M.Right, Y, -1, -1)
        ControlFactory.U(TE_G_SD, TE_G_BR.Right, Y, -1, -1)
        ControlFactory.U(TE_L_PS, ControlFactory.Dock_X(TE_G_SD), Y + ControlFactory.Rand(), -1, -1)
        ControlFactory.U(TE_P_Preview, TE_L_PS.Left, TE_L_PS.Bottom + ControlFactory.Rand(), -1, -1)
        Y = Math.Max(Math.Max(TE_G_BL.Bottom, TE_G_M.Bottom), Math.Max(TE_G_BR.Bottom, TE_G_SD.Bottom))
        ControlFactory.U(TE_G_LU, 0, Y, -1, -1)
        ControlFactory.U(TE_E_Comment, ControlFactory.Dock_X(TE_G_LU), Y + ControlFactory.Rand(), -1, -1)
        ControlFactory.Adjust_ClientSize(Me, False)
    End Sub

    Private Sub Fill_Controls(Parent As Control)
        For Each C As Control In Parent.Controls
            Dim P As ToolProperty = ToolProperty.None
            ' Only these controls are named after a ToolProperty.
            If C.Name.Begins_With({"TE_V_", "TE_C_", "TE_B_Cool_", "TE_B_Locked"}) Then P = To_E(Ab_First(Ab_First(C.Name, "_"c), "_"c), ToolProperty.None)
            If TypeOf C Is NumericUpDownControl AndAlso P <> ToolProperty.None Then
                Dim UD As NumericUpDownControl = DirectCast(C, NumericUpDownControl)
                ' Unit and range come from the tool property, not from the designer.
                UD.Unit = Tool_Init.TP(P).Unit
                UD.Min = Tool_Init.TP(P).Min
                UD.Max = Tool_Init.TP(P).Max
                UD.Value = TLS.GetValue(P)
                ' A value the selected parameter set leaves undefined is shown in brackets, as in
                ' the tool list.
                If TLS.Param_Defined(P) Then UD.Text_Override = False Else UD.Override_Text(TLS.GS_Bracketed(P, "", True))
            ElseIf TypeOf C Is ImageCheckBox AndAlso P <> ToolProperty.None Then
                DirectCast(C, ImageCheckBox).Checked = (TLS.GetValue(P) = 1)
            ElseIf TypeOf C Is PictureButton Then
                Dim B As PictureButton = DirectCast(C, PictureButton)
                If C.Name.Begins_With("TE_B_T_") Then
                    B.Aktiv = Strings.Gleich(B.ControlText, TLS.GetToolType().ToString)
                ElseIf P <> ToolProperty.None Then
                    B.Aktiv = (TLS.GetValue(P) = 1)
                End If
            End If
            Fill_Controls(C)
        Next
    End Sub

    ''' <summary>
    ''' Cutting data of one column ("" default, "_F" finishing, "_D" drilling): cutting speed
    ''' Vc = π·D·n and chip thickness h = F / (n·flutes), with feeds in mm/s and n per minute. The
    ''' drilling column takes its feed from Fz_D.
    ''' </summary>
    Private Sub SDR_Show(X As String)
        Dim N As Double = TLS.GetValue(To_E("Rpm" & X, ToolProperty.Rpm))
        Dim F As Double = TLS.GetValue(To_E(PickString(X = "_D", "Fz_D", "F" & X), ToolProperty.F))
        ControlFactory.V(Me, "TE_SDR_Vc" & X, Math.PI * T_D("") * N / 60, False)
        ControlFactory.V(Me, "TE_SDR_SD" & X, F * 60 / (N * TLS.GetValue(ToolProperty.Flutes)), False)
    End Sub

    ''' <summary>
    ''' A typed cutting speed sets the speed n of its column, a typed chip thickness the feed.
    ''' </summary>
    Private Sub SDR_Set(e As eInfo)
        Dim X As String = Mid(e.ControlText, 3)
        Dim N As ToolProperty = To_E("Rpm" & X, ToolProperty.Rpm)
        If e.ControlText.Begins_With("VC") Then
            TLS.Upd_From_D(N, e.Value * 60 / (Math.PI * T_D("")))
        Else
            TLS.Upd_From_D(To_E(PickString(X = "_D", "Fz_D", "F" & X), ToolProperty.F), e.Value * TLS.GetValue(N) * TLS.GetValue(ToolProperty.Flutes) / 60)
        End If
    End Sub

    ''' <summary>
    ''' Side view of the current tool, tip down and scaled to the box: the tip follows Preview_Z
    ''' across the diameter and the shank rises one diameter above it. A thread cutter gets teeth of
    ''' 0.54 pitch depth along that diameter.
    ''' </summary>
    Private Sub _PP(o As Object, e As PaintEventArgs) Handles TE_P_Preview.Paint
        Try
            If TLS.Count = 0 Then Exit Sub
            Dim R As Double = T_R("")
            Dim HP As New List(Of PointF) ' half profile: X radius, Y height above the tip
            For i As Integer = 0 To 40
                HP.Add(New PointF(CSng(R * i / 40), CSng(Preview_Z(R * i / 40))))
            Next
            Dim Z As Double = HP.Last.Y
            If T_Typ("") = ToolType.Gewinde Then
                Dim Pitch As Double = TLS.GetValue(ToolProperty.Pitch)
                ' At most 40 teeth, so a tiny pitch cannot stall the paint.
                If Pitch > 0 AndAlso 2 * R / Pitch <= 40 Then
                    For j As Integer = 1 To CInt(Math.Floor(4 * R / Pitch))
                        HP.Add(New PointF(CSng(PickDouble(j Mod 2 = 1, R - 0.54 * Pitch, R)), CSng(Z + j * Pitch / 2)))
                    Next
                End If
            End If
            Dim Z_Top As Double = Z + 2 * R
            Dim W As Integer = TE_P_Preview.Width, H As Integer = TE_P_Preview.Height, M As Integer = 10
            Dim K As Double = Math.Min((W - 2 * M) / (2 * R), (H - 2 * M) / Z_Top)
            Dim Poly As New List(Of PointF) From {New PointF(CSng(W / 2 - HP.Last.X * K), CSng(H - M - Z_Top * K))}
            For i As Integer = HP.Count - 1 To 0 Step -1
                Poly.Add(New PointF(CSng(W / 2 - HP(i).X * K), CSng(H - M - HP(i).Y * K)))
            Next
            For i As Integer = 0 To HP.Count - 1
                Poly.Add(New PointF(CSng(W / 2 + HP(i).X * K), CSng(H - M - HP(i).Y * K)))
            Next
            Poly.Add(New PointF(CSng(W / 2 + HP.Last.X * K), CSng(H - M - Z_Top * K)))
            e.Graphics.SmoothingMode = Drawing2D.SmoothingMode.AntiAlias
            e.Graphics.FillPolygon(Brushes.LightGray, Poly.ToArray)
            e.Graphics.DrawPolygon(Pens.Black, Poly.ToArray)
        Catch ex As Exception
        End Try
    End Sub

    ''' <summary>
    ''' Height of the tool's cutting edge above the tip at radius R. Profil rises in a straight line
    ''' from the tip diameter to the full diameter at H_Cut; thread, laser, T-slot and
    ''' top-bottom tools are drawn flat.
    ''' </summary>
    Private Function Preview_Z(R As Double) As Double
        Select Case T_Typ("")
            Case ToolType.Profil
                Dim RT As Double = T_Tip_Dia("") / 2
                If R <= RT OrElse T_R("") <= RT Then Return 0
                Return (R - RT) / (T_R("") - RT) * TLS.GetValue(ToolProperty.H_Cut)
            Case ToolType.Gewinde, ToolType.Laser, ToolType.T_Slot, ToolType.Obenunten
                Return 0
            Case Else
                Return T_R2Z("", R, False, True, False)
        End Select
    End Function

    Private Sub _PC(o As Object, e As EventArgs) Handles TE_P_Preview.Click
        TE_P_Preview.Invalidate()
    End Sub


End Class
End Namespace
