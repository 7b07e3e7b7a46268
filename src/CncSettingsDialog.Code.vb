Namespace Calleza
''' <summary>
''' The CNC settings (form name dlg_CS): the tab strip CS_TAB shows one panel per section; every
''' change is written into the settings (RW_All(True)) and handled in _C by the ControlText of its
''' control. The input rows and the spray program's output check boxes are made at load. While
''' shown, t_Update shows the inputs, the pendant's signals and knobs, the joystick and the
''' selected sensor.
''' </summary>
Partial Public Class CncSettingsDialog

#Region "Start und Ende"
    Private Layout_Ready As Boolean = False
    ''' <summary>
    ''' Inputs or the controller were changed: the controller is initialised again when the dialog
    ''' is hidden (CncCommands.Init sends it the input functions).
    ''' </summary>
    Private Reinit As Boolean = False
    ''' <summary>
    ''' The scale or the tooltips (CAM settings) were changed: they are saved when the dialog is
    ''' hidden.
    ''' </summary>
    Private CAM_Changed As Boolean = False
    ''' <summary>
    ''' Folder of the settings file dialogs (Save, Open, CAM Path).
    ''' </summary>
    Private Dir_Settings As String = ""
    ''' <summary>
    ''' The keys held in a key editor, in the order pressed: the first is the hotkey's key, the
    ''' second the key held with it.
    ''' </summary>
    Private Key_Held As New List(Of Keys)

    Private Sub _L(o As Object, e As EventArgs) Handles MyBase.Load
        ' Removing before adding keeps one subscription.
        RemoveHandler Global_Events.Change, AddressOf _C
        AddHandler Global_Events.Change, AddressOf _C
        Create_IO_Controls()
        t_Update.Interval = 100
    End Sub

    Private Sub _SN(o As Object, e As EventArgs) Handles MyBase.Shown
        Layout_Ready = True
        Update_Layout()
    End Sub

    ''' <summary>
    ''' Shown: the settings are read into the controls and the live view starts. Hidden: the
    ''' controls are written back, changed CAM settings are saved and the controller is initialised
    ''' again when inputs or the controller changed. While shown, the CNC window's hotkeys rest
    ''' (CNC_Setup_DLG_Open).
    ''' </summary>
    Private Sub _VC(o As Object, e As EventArgs) Handles MyBase.VisibleChanged
        CNC_Setup_DLG_Open = Visible
        If Visible Then
            Read_All()
            t_Update.Start()
        Else
            t_Update.Stop()
            RW_All(True)
            If CAM_Changed.ReadAndClearFlag() Then CAM_Setup_Changed = True : Setup_CAM(False, "")
            If Reinit.ReadAndClearFlag() AndAlso CNC.Ready Then CNC.Init()
        End If
    End Sub

    Private Sub _FCD(o As Object, e As FormClosedEventArgs) Handles MyBase.FormClosed
        t_Update.Stop()
        CNC_Setup_DLG_Open = False
        RemoveHandler Global_Events.Change, AddressOf _C
    End Sub
#End Region

#Region "Controls made at run time"
    ''' <summary>
    ''' Names of the controls of input I (0 to 15): its name, its function and its invert flag.
    ''' </summary>
    Private Function I_EDT(ByVal I As Integer) As String
        Return "CS_EDT_I_" & I + 1
    End Function
    Private Function I_LST(ByVal I As Integer) As String
        Return "CS_LST_I_" & I + 1
    End Function
    Private Function I_CHK(ByVal I As Integer) As String
        Return "CS_CHK_I_" & I + 1
    End Function
    ''' <summary>
    ''' Name of the spray program's check box of output I (0 to 15).
    ''' </summary>
    Private Function M_CHK(ByVal I As Integer) As String
        Return "CS_CHK_MMS_Out_" & I + 1
    End Function

    ''' <summary>
    ''' Makes the 16 input rows below the headings of CS_PNL_Inputs (number, name, function, invert
    ''' flag and the lamp LEDs(I) of its state) and the 16 output check boxes of the spray
    ''' programs, eight in a row beside CS_LBL_MMS_Out.
    ''' </summary>
    Private Sub Create_IO_Controls()
        If LEDs(0) IsNot Nothing Then Exit Sub
        Dim Funktionen As Array = [Enum].GetValues(GetType(InputType))
        For I As Integer = 0 To 15
            Dim Y As String = ";Y=" & I + 2
            CS_PNL_Inputs.Controls.Add(New LabelControl With {.Name = "CS_LBL_I_" & I + 1, .Text = CStr(I + 1), .LayoutName = "X=1" & Y, .DefaultSize = CS_LBL_I_Nr.DefaultSize, .Font = CS_LBL_I_Nr.Font})
            CS_PNL_Inputs.Controls.Add(New CellEditor With {.Name = I_EDT(I), .ControlText = "Input", .ToolTipText = "CS_EDT_I_Name", .LayoutName = "X=2" & Y, .DefaultSize = New Size(120, 20), .BorderStyle = BorderStyle.FixedSingle, .BackColor = Color.White})
            Dim L As New DropDown2(I_LST(I), "Input", "CS_LST_I_Funktion", "X=3" & Y & ";MEASURE_ALL", DataDialogType.Normal, CS_PNL_Inputs)
            ' The rows are in the order of InputType, so the row index is the function.
            For Each F As InputType In Funktionen
                L.Add(Alt(Ü("CS_LST_I_Funktion_" & F.ToString), F.ToString.Replace("_", " ")), Nothing, F.ToString, F)
            Next
            Dim C As New ImageCheckBox(I_CHK(I), "Input", "CS_CHK_I_Invertieren", "X=4" & Y & ";NO_TEXT;ALIGN=C", CS_PNL_Inputs)
            C.DefaultSize = New Size(20, 20)
            LEDs(I) = New LedIndicator With {.Name = "CS_LED_I_" & I + 1, .ToolTipText = "CS_LED_I_Status", .LayoutName = "X=5" & Y, .DefaultSize = New Size(20, 20)}
            CS_PNL_Inputs.Controls.Add(LEDs(I))
        Next
        For I As Integer = 0 To 15
            ' The text is the output's number (a quoted key is shown as it is).
            Dim C As New ImageCheckBox(M_CHK(I), "MMS Out", Chr(34) & I + 1 & Chr(34), "X=" & 2 + I Mod 8 & ";Y=" & 8 + I \ 8 & ";ALIGN=L", CS_PNL_MMS2)
            C.DefaultSize = New Size(40, 20)
        Next
    End Sub
#End Region

#Region "Lists"
    ''' <summary>
    ''' Fills the lists whose rows come from the resources and the settings: controllers, machine
    ''' presets, spindle presets, sensor types and presets and the blow output of the spray
    ''' programs.
    ''' </summary>
    Private Sub Fill_Lists()
        CS_LST_Controller.Clear()
        For HW As Hardware = Hardware.None + 1 To Hardware.Ende - 1
            ' Caption entries head the groups and cannot be chosen.
            Dim HI As New c_HW_Info(HW)
            CS_LST_Controller.Add(Alt(HI.Name, HW.ToString), Nothing, HW.ToString, HW, "Segoe UI", PickColor(HI.Is_Caption, Color_Blau, Nothing), PickInt(HI.Is_Caption, 0, CInt(20 * ScaleFactor)), Not HI.Is_Caption)
        Next

        CS_LST_Preset.Clear()
        For Each Key As String In List_Res("CNC_Preset_")
            CS_LST_Preset.Add(Key.Substring("CNC_Preset_".Length).Replace("_", " "), Nothing, Key)
        Next

        CS_LST_Spindle_Preset.Clear()
        For Each P As String In Split_Str(New c_Setting("", True, Get_Res_Str("Spindle_Presets"), "", False).ReadString("Presets"), ";", False, False)
            CS_LST_Spindle_Preset.Add(Alt(Ü("CS_LST_Spindle_Preset_" & P), P.Replace("_", " ")), Nothing, P)
        Next

        CS_LST_S_Typ.Clear()
        For Each K As SensorKind In {SensorKind.Preset, SensorKind.R, SensorKind.I, SensorKind.U, SensorKind.F}
            CS_LST_S_Typ.Add(Alt(Ü("CS_LST_S_Typ_" & K.ToString), K.ToString), Nothing, K.ToString, K)
        Next

        CS_LST_S_Preset.Clear()
        For Each P As String In SensorSettings.Preset_Names()
            CS_LST_S_Preset.Add(Alt(Ü("CS_LST_S_Preset_" & P), P.Replace("_", " ")), Nothing, P)
        Next

        ' Tag_I is the output (from 0), -1 for none.
        CS_LST_MMS_Out_Blow.Clear()
        CS_LST_MMS_Out_Blow.Add(Ü("OUT_LST_NONE"), Nothing, "", -1)
        For I As Integer = 0 To CNC.Outputs_Available - 1
            CS_LST_MMS_Out_Blow.Add(I + 1 & ": " & Chr(34) & CNC.OP.Name(I) & Chr(34), Nothing, "", I)
        Next
    End Sub
#End Region

#Region "Read Write"
    ''' <summary>
    ''' Exchanges every section between the controls and CNC; R = True writes the controls into the
    ''' settings.
    ''' </summary>
    Private Sub RW_All(ByVal R As Boolean)
        ReadWriteMechanicsSettings(R)
        ReadWriteLptSettings(R)
        ReadWriteInputPinSettings(R)
        ReadWriteOutputSettings(R)
        ReadWriteSpindleSettings(R)
        ReadWriteHandwheelSettings(R)
        ReadWriteGamepadSettings(R)
        RW_Ref(R)
        ReadWriteMacroSettings(R)
        ReadWriteAtcSettings(R)
        ReadWriteToolLengthSettings(R)
        RW_MISC(R)
        ReadWriteProgramSettings(R)
        ReadWriteTouchProbeSettings(R)
        ReadWriteMouseKeyboardSettings(R)
        ReadWriteWorkpieceCameraSettings(R)
        ReadWriteSensorSettings(R)
        ReadWriteMacroMouseSettings(R)
    End Sub

    ''' <summary>
    ''' Fills the lists, shows the settings and lays out the selected section.
    ''' </summary>
    Private Sub Read_All()
        Fill_Lists()
        RW_All(False)
        Update_Layout()
    End Sub

    ''' <summary>
    ''' This exchanges the controller and the mechanics (CNC.MECH) of the GePanel. The port is only
    ''' shown here; it is taken when it is chosen (_C, "Port"), so a controller that is unplugged
    ''' for a moment does not lose it.
    ''' </summary>
    Private Sub ReadWriteMechanicsSettings(ByVal R As Boolean)
        If Not R Then Show_Port()
        With CNC.MECH
            ControlFactory.E(CS_LST_Controller, .Controller, R)
            For i As Axis = Axis.X To Axis.Z
                Dim A As String = [Enum].GetName(GetType(Axis), i)
                ControlFactory.V(Me, "CS_UD_Steps_Rev_" & A, .Steps_Rev(i), R)
                ControlFactory.V(Me, "CS_UD_Distance_Rev_" & A, .Distance_Rev(i), R)
                ControlFactory.V(Me, "CS_UD_Max_Feed_" & A, .Max_Feed(i), R)
                ControlFactory.V(Me, "CS_UD_Inertia_" & A, .Inertia(i), R)
                ControlFactory.V(Me, "CS_UD_Current_" & A, .Current(i), R)
                ControlFactory.B(Me, "CS_CHK_Invert_" & A, .Invert(i), R)
            Next
            ControlFactory.V(CS_UD_Min_F, .Min_F, R)
            ControlFactory.V(CS_UD_Acc_Dist, .Acc_Dist, R)
            ControlFactory.V(CS_UD_Pulse_Length, .Pulse_Length, R)
            ControlFactory.V(CS_UD_Pulse_Pause, .Pulse_Pause, R)
            ControlFactory.B(CS_CHK_Pulse_Invert, .Pulse_Invert, R)
            ControlFactory.B(CS_CHK_ENA_Invert, .ENA_Invert, R)
        End With
    End Sub
    Private Sub Show_Port()
        CS_LST_Ports.Set_Tag_S(CNC.Port)
        ' A port that is not there now is still shown by its name.
        If CS_LST_Ports.Selected_Tag_S <> CNC.Port Then CS_LST_Ports.Text = CNC.Port
    End Sub

    ''' <summary>
    ''' This exchanges the LPT pins: each pin's list shows the function (PinFunction) that
    ''' MECH.LPT_Pin gives it, Unused when none does.
    ''' </summary>
    Private Sub ReadWriteLptSettings(ByVal R As Boolean)
        With CNC.MECH
            If R Then .LPT_Pin = CreateIntArray(PinFunction.Unused, -1)
            For Each Pin As Integer In MechanicsSettings.LPT_Pins
                Dim L As DropDown2 = TryCast(ControlFactory.Find(Me, "CS_LST_Pin_" & Pin, False), DropDown2)
                If L Is Nothing Then Continue For
                If R Then
                    Dim F As PinFunction = PinFunction.Unused
                    If [Enum].TryParse(L.Selected_Tag_S, F) AndAlso F > PinFunction.None AndAlso F < PinFunction.Unused Then .LPT_Pin(F) = Pin
                Else
                    Dim F As Integer = Array.IndexOf(.LPT_Pin, Pin)
                    L.Set_Tag_S(PickString(F >= 0, CType(F, PinFunction).ToString, PinFunction.Unused.ToString))
                End If
            Next
        End With
    End Sub

    ''' <summary>
    ''' The program's own settings on the misc panel: the scale of the windows and the tooltips.
    ''' </summary>
    Private Sub ReadWriteProgramSettings(ByVal R As Boolean)
        ControlFactory.V(CS_UD_Scale, ScaleFactor, R)
        ControlFactory.B(CS_CHK_Tooltips, Tips_Hide, R)
    End Sub
#End Region

#Region "Layout"
    ''' <summary>
    ''' Lays out the panel of the selected tab beside the tab strip and fits the dialog to it;
    ''' the other panels are hidden. Sections with tabs of their own (outputs, macros, sensors, spray
    ''' programs) lay out their inner panel beside their tab strip. The button of the hardware
    ''' programmer (HW_Prog) is not shown: DLG_HW_Prog is only a stand-in here.
    ''' </summary>
    Private Sub Update_Layout()
        If Not Layout_Ready OrElse Not Visible Then Exit Sub
        Dim P As LayoutPanel = TryCast(ControlFactory.Find(Me, CS_TAB.SEL_TAB, False), LayoutPanel)
        If P Is Nothing Then Exit Sub

        ControlFactory.Tag(Me)
        Select Case P.Name
            Case GePanel.Name
                Grid_Layout(GePanel, "RS", GePanel.Controls.Cast(Of Control).Where(Function(x) x IsNot CS_BTN_HW_Prog).ToArray)
            Case CS_PNL_Inputs.Name
                ' Rows of inputs the controller does not have are hidden.
                Dim Hide As New List(Of String)
                For I As Integer = 0 To 15
                    If Not CNC.Input_Valid(I) Then Hide.Add(CStr(I + 2))
                Next
                Grid_Layout(CS_PNL_Inputs, "RS;Hide=" & String.Join(",", Hide))
            Case CS_PNL_Outputs_A.Name
                CS_TAB_Outputs.Max_Tabs = CNC.Outputs_Available
                Layout_Tab(CS_PNL_Outputs_A, CS_TAB_Outputs, CS_PNL_Outputs_I, Nothing)
            Case CS_PNL_Makros_A.Name
                Layout_Tab(CS_PNL_Makros_A, CS_TAB_Makros, CS_PNL_Makros_I, Nothing)
            Case CS_PNL_Sensors.Name
                Layout_Tab(CS_PNL_Sensors, CS_TAB_Sensors, CS_PNL_Sensor, Nothing)
            Case CS_PNL_MMS1.Name
                ' Only the outputs the controller has get a check box.
                Dim C As New List(Of Control)(CS_PNL_MMS2.Controls.Cast(Of Control))
                For I As Integer = CNC.Outputs_Available To 15
                    Dim Ch As Control = ControlFactory.Find(CS_PNL_MMS2, M_CHK(I), False)
                    Ch.Visible = False
                    C.Remove(Ch)
                Next
                Layout_Tab(CS_PNL_MMS1, CS_TAB_MMS, CS_PNL_MMS2, C.ToArray)
            Case Else
                Grid_Layout(P, "RS")
        End Select

        CS_TAB.Adjust_to_Panel(P)
        U(CS_TAB, 0, 0, -1, -1, TriState.True)
        P.BringToFront()
        Hide_Tagged(Me)
        Adjust_ClientSize(Me, True)
    End Sub

    ''' <summary>
    ''' Lays out the inner panel I (its children Ctrls, Nothing: all) beside the tab strip T, both
    ''' in the panel A, which takes the size of the tab strip.
    ''' </summary>
    Private Sub Layout_Tab(ByVal A As LayoutPanel, ByVal T As TabStrip, ByVal I As LayoutPanel, ByVal Ctrls() As Control)
        Grid_Layout(I, "RS", Ctrls)
        T.Adjust_to_Panel(I)
        U(T, 0, 0, -1, -1, TriState.True)
        I.BringToFront()
        U(A, -1, -1, T.Width, T.Height, TriState.True)
    End Sub

    ''' <summary>
    ''' The sensor of the selected sensor tab: ADC01 to ADC09 are sensors 1 to 9, the frequency
    ''' input is sensor 0.
    ''' </summary>
    Private Function Sensor_Index() As Integer
        If CS_TAB_Sensors.SEL_TAB = "CS_TAB_ID_Freq" Then Return 0
        Return CS_TAB_Sensors.SEL_IDX + 1
    End Function
#End Region

#Region "Events"
    Private Sub _C(ByVal e As eInfo)
        If EV_Filter(e, "CS_") Then Exit Sub
        ' Stored first, so the reactions below read the new values.
        RW_All(True)
        CNC.Save_Settings = True
        If e.Name = CS_CHK_Tooltips.Name Then CAM_Changed = True

        Select Case e.ControlText
            Case "TAB"
                Update_Layout()
            Case "TAB_M"
                Selected_Macro = e.Index
                ReadWriteMacroSettings(False)
                Update_Layout()
            Case "TAB_O"
                Selected_Output = e.Index
                ReadWriteOutputSettings(False)
                Update_Layout()
            Case "TAB_S"
                Selected_Sensor = Sensor_Index()
                ReadWriteSensorSettings(False)
                Update_Layout()
            Case "TAB_MMS"
                Selected_MMS = e.Index
                ReadWriteMacroMouseSettings(False)
                Update_Layout()

            Case "Preset"
                ' A machine preset holds the settings of a machine (resource CNC_Preset_<machine>).
                If e.Tag_S <> "" Then CNC.OS_Settings("", True, Get_Res_Str(e.Tag_S), "")
                Reinit = True
                Read_All()
            Case "Controller"
                Set_Controller()
            Case "Port"
                CNC.Port = e.Tag_S
                If CNC.Ready Then CNC.Stoppen(False) : CNC.Init()
            Case "Input"
                Reinit = True
            Case "LPT Pin"
                ' A function goes to one pin only: the pin that had it before becomes unused.
                For Each Pin As Integer In MechanicsSettings.LPT_Pins
                    Dim L As DropDown2 = TryCast(ControlFactory.Find(Me, "CS_LST_Pin_" & Pin, False), DropDown2)
                    If L IsNot Nothing AndAlso L.Name <> e.Name AndAlso L.Selected_Tag_S = e.Tag_S Then L.Set_Tag_S(PinFunction.Unused.ToString)
                Next
                ReadWriteLptSettings(True)
                ' The lists take the width of their new texts.
                Update_Layout()

            Case "Spindle Preset"
                CNC.FM.IO(New c_Setting("", True, Get_Res_Str("Spindle_Presets"), e.Tag_S, False))
                ReadWriteSpindleSettings(False)

            Case "S_Typ"
                If e.Name = CS_LST_S_Typ.Name Then
                    ReadWriteSensorSettings(True, True)
                    ReadWriteSensorSettings(False)
                End If
                Sensor_Changed()
            Case "S_Calib"
                Sensor_Changed()
            Case "S_Unit"
                Set_SNS_Units()
                Sensor_Changed()
            Case "CS_LST_S_Preset"
                If e.Tag_S <> "" AndAlso IntHelpers.I_Range(Selected_Sensor, 0, 7) Then CNC.SNS.Load_Preset(Selected_Sensor, e.Tag_S)
                ReadWriteSensorSettings(False)
            Case "CS_LST_S_Conversion"
                Conversion_Edit(e)

            Case "Scale"
                CAM_Changed = True
                Global_Events.Send_Translate()
                Update_Layout()
                If Scale_Restart_Tip.ReadAndClearFlag() Then MessageDialog.MSG("MSG_Scale_Restart")
            Case "Pos_ATC", "Pos_TC", "Pos_TLS", "Pos_Park"
                Teach_Pos(e.ControlText)
            Case "FS_Cal"
                Poti_Calibration()
            Case "Joy_Cal"
                Joystick_Calibration()
            Case "BS"
                Choose_Picture(CType(e.Sender, PictureButton), e.Button)
            Case "CAM Path"
                If DLG_Open(FileFormat.EXE, Dir_Settings, "", Me, False) Then
                    CNC.WC.Prog = D_Open.FileName
                    ReadWriteWorkpieceCameraSettings(False)
                End If
            Case "KEY_STD_NEW", "KEY_STD_OLD"
                ' The standard keys of the resource CNC_Keyboard_STD_NEW or _OLD; keys it does not
                ' name stay as they are.
                OS_Hotkeys(New c_Setting("", True, Get_Res_Str("CNC_Keyboard_" & e.ControlText.Substring(4)), "", False))
                ReadWriteMouseKeyboardSettings(False)

            Case "Save"
                If DLG_Save(FileFormat.TXT, Dir_Settings, "", "", Me) Then
                    CNC.OS_Settings(D_Save.FileName, False, "", "")
                End If
            Case "Open"
                If DLG_Open(FileFormat.TXT, Dir_Settings, "", Me, False) Then
                    CNC.OS_Settings(D_Open.FileName, True, "", "")
                    Reinit = True
                    Read_All()
                End If
            Case "Prog"
                Firmware_Update()
            Case "Restore"
                ' Back to the settings as saved, dropping the changes since.
                If MessageDialog.Yes_No("MSG_CS_Restore") Then
                    CNC.OS_Settings(AppPaths.Datei.Settings_CNC, True, "", "")
                    Reinit = True
                    Read_All()
                End If
        End Select
    End Sub

    ''' <summary>
    ''' The chosen controller gets its standard firmware unless the present one is one of its
    ''' options; the LPT adapters take the names of their inputs. Inputs and outputs follow the
    ''' firmware, so everything is shown anew.
    ''' </summary>
    Private Sub Set_Controller()
        With CNC.MECH
            Dim HI As New c_HW_Info(.Controller)
            If .Firmware = FirmwareVariant.None OrElse Not HI.FW_Optionen.Contains(.Firmware) Then .Firmware = HI.FW_Standard
            CNC.FW = New FirmwareConfig(.Firmware)
        End With
        If CNC.FW.LPT_Adapter Then CNC.IP.IO(New c_Setting("", True, Get_Res_Str("CNC_CS_LPT_Inputs"), "", False))
        CNC.SNS.Init()
        Reinit = True
        Read_All()
    End Sub

    ''' <summary>
    ''' A value of the selected sensor was changed by hand: it no longer matches its preset. Only the
    ''' preset's name is shown anew, so a field being typed in keeps its cursor.
    ''' </summary>
    Private Sub Sensor_Changed()
        If IntHelpers.O_Range(Selected_Sensor, 0, 7) Then Exit Sub
        CNC.SNS.Preset_Changed(Selected_Sensor) = True
        CS_LST_S_Preset.Text = CNC.SNS.Preset(Selected_Sensor) & " " & Ü("CS_LST_S_Preset_Modified")
    End Sub

    ''' <summary>
    ''' An edit of the conversion table of the selected sensor: a ticked DELETE removes the pair, an
    ''' edited row takes its two numbers, the empty last row adds a pair once both are given.
    ''' </summary>
    Private Sub Conversion_Edit(ByVal e As eInfo)
        If IntHelpers.O_Range(Selected_Sensor, 0, 7) OrElse IntHelpers.O_Range(e.Index, CS_LST_S_Conversion.Zeilen) Then Exit Sub
        With CNC.SNS
            Dim CI As List(Of Double) = .CONV_INP(Selected_Sensor), CO As List(Of Double) = .CONV_OUT(Selected_Sensor)
            Dim N As Integer = Math.Min(CI.Count, CO.Count)
            If e.Spalte_Tag_S = "DELETE" Then
                If e.Index < N Then CI.RemoveAt(e.Index) : CO.RemoveAt(e.Index)
            Else
                Dim Z As c_Zeile = CS_LST_S_Conversion.Zeilen(e.Index)
                Dim VI As Double = ParseValue(Z.Zellen(0).Data, .U_Raw(Selected_Sensor), Double.MinValue)
                Dim VO As Double = ParseValue(Z.Zellen(1).Data, Unit2.None, Double.MinValue)
                If VI <> Double.MinValue AndAlso VO <> Double.MinValue Then
                    If e.Index < N Then
                        CI(e.Index) = VI : CO(e.Index) = VO
                    Else
                        CI.Add(VI) : CO.Add(VO)
                    End If
                ElseIf e.Index >= N Then
                    ' The new pair is not complete yet.
                    Exit Sub
                End If
            End If
            .Preset_Changed(Selected_Sensor) = True
        End With
        ReadWriteSensorSettings(False)
    End Sub

    ''' <summary>
    ''' Takes the present machine position (mm) as the position of the tool changer's first socket,
    ''' the tool change position, the tool length sensor or the parking position.
    ''' </summary>
    Private Sub Teach_Pos(ByVal Welche As String)
        Dim P As _Punkt.Point4D = CNC.Abs_Pos().InMillimeters
        Select Case Welche
            Case "Pos_ATC" : CNC.ATC.Pos = P
            Case "Pos_TC" : CNC.ATC.Pos_Man = P
            Case "Pos_TLS" : CNC.TLS.Pos = P
            Case "Pos_Park" : CNC.REF.Park_Pos = P
        End Select
    End Sub

    ''' <summary>
    ''' Calibrates the pendant's feed and spindle knobs: their readings turned fully down and fully
    ''' up become F_Min, S_Min, F_Max and S_Max.
    ''' </summary>
    Private Sub Poti_Calibration()
        If Not CNC.Ready Then Exit Sub
        MessageDialog.MSG_Modal("MSG_CS_Poti_Min")
        If Not CNC.Get_State() Then Exit Sub
        Dim F_Min As Integer = CInt(CNC.State.OVR_Feed), S_Min As Integer = CInt(CNC.State.OVR_Spindle)
        MessageDialog.MSG_Modal("MSG_CS_Poti_Max")
        If Not CNC.Get_State() Then Exit Sub
        With CNC.HR
            .F_Min = F_Min : .S_Min = S_Min
            .F_Max = CInt(CNC.State.OVR_Feed) : .S_Max = CInt(CNC.State.OVR_Spindle)
        End With
    End Sub

    ''' <summary>
    ''' Calibrates the pendant's joystick: its reading at rest becomes the centre (percent of the
    ''' range).
    ''' </summary>
    Private Sub Joystick_Calibration()
        If Not CNC.Ready Then Exit Sub
        MessageDialog.MSG_Modal("MSG_CS_Joy_Center")
        If Not CNC.Get_State() Then Exit Sub
        With CNC.State
            CNC.HR.Joy_Center = New _Punkt.Point4D(.JOY_X / 655.35, .JOY_Y / 655.35, .JOY_Z / 655.35, 0)
        End With
    End Sub

    ''' <summary>
    ''' The picture of a macro, output or spray program button: a left click chooses an SVG drawing
    ''' (copied into the SVG folder, where the pictures are found by name), a right click removes
    ''' the picture.
    ''' </summary>
    Private Sub Choose_Picture(ByVal B As PictureButton, ByVal Button As MouseButtons)
        If Button = MouseButtons.Right Then
            B.PictureSpec = "None"
        Else
            Dim D As String = AppPaths.Dir.SVG
            If Not DLG_Open(FileFormat.SVG, D, "", Me, False) Then Exit Sub
            Dim Ziel As String = AppPaths.Dir.SVG & IO.Path.GetFileName(D_Open.FileName)
            If Not File_Exists(Ziel) Then File_Copy(D_Open.FileName, Ziel)
            B.PictureSpec = IO.Path.GetFileNameWithoutExtension(D_Open.FileName)
        End If
        RW_All(True)
    End Sub

    ''' <summary>
    ''' In a key editor (ControlText "KEY;" and the KeyCode) the keys pressed become the hotkey: the
    ''' first key, and a second one held with it. Backspace clears the hotkey.
    ''' </summary>
    Private Sub _KD(o As Object, e As KeyEventArgs) Handles MyBase.KeyDown
        Dim C As CellEditor = TryCast(ActiveControl, CellEditor)
        If C Is Nothing OrElse Not C.ControlText.StartsWith("KEY;") Then Exit Sub
        Dim K As KeyCode = CType(To_E(C.ControlText.Substring(4), KeyCode.Ende), KeyCode)
        If K = KeyCode.Ende Then Exit Sub
        e.Handled = True
        e.SuppressKeyPress = True
        With Hotkeys(K)
            If e.KeyCode = Keys.Back Then
                Key_Held.Clear()
                .PrimaryKey = Keys.None
                .SecondaryKey = Keys.None
            ElseIf Not Key_Held.Contains(e.KeyCode) Then
                Key_Held.Add(e.KeyCode)
                .PrimaryKey = Key_Held(0)
                .SecondaryKey = If(Key_Held.Count > 1, Key_Held(1), Keys.None)
            End If
            C.Text = .ToDisplayString()
        End With
        CNC.Save_Settings = True
    End Sub
    Private Sub _KU(o As Object, e As KeyEventArgs) Handles MyBase.KeyUp
        Key_Held.Remove(e.KeyCode)
    End Sub
#End Region

#Region "Live"
    ''' <summary>
    ''' The live view: the inputs' lamps, the pendant's encoder signals and OK key, its knobs and
    ''' joystick, the reading of the selected sensor; every 2 s the list of serial ports.
    ''' </summary>
    Private Sub t_Update_T(o As Object, e As EventArgs) Handles t_Update.Tick
        With CNC.State
            For I As Integer = 0 To 15
                If LEDs(I) IsNot Nothing Then LEDs(I).Aktiv = CNC.Input_Active(I)
            Next
            ' The pendant's inputs (INP_HR) are low when active: bit 0 and 1 the encoder signals,
            ' bit 15 the OK key.
            CS_LED_EA.Aktiv = UInt32Bits.IsBitClear(.INP_HR, 0)
            CS_LED_EB.Aktiv = UInt32Bits.IsBitClear(.INP_HR, 1)
            CS_LED_OK.Aktiv = UInt32Bits.IsBitClear(.INP_HR, 15)
            CS_LED_F.Aktiv = CNC.HR.FeedOverrideEnabled AndAlso Not CNC._Shutdown
            CS_LED_S.Aktiv = CNC.HR.SpindleOverrideEnabled AndAlso Not CNC._Shutdown
            ' Knobs and joystick in percent of their range.
            CS_SLD_Poti_F.Value = .OVR_Feed / 655.35
            CS_SLD_Poti_S.Value = .OVR_Spindle / 655.35
            CS_SLD_Joy_X.Value = .JOY_X / 655.35
            CS_SLD_Joy_Y.Value = .JOY_Y / 655.35
            CS_SLD_Joy_Z.Value = .JOY_Z / 655.35

            If IntHelpers.I_Range(Selected_Sensor, 0, 7) Then
                Dim Roh As Double = CNC.Analog_Raw(Selected_Sensor).Value
                CS_UD_S_Raw.Value = Roh
                CS_UD_S_Value.Value = CNC.Analog_Value(Selected_Sensor, Roh)
            End If
        End With

        If Port_Check.Sekunden > 2 Then
            Port_Check = Now
            Dim P() As String = System.IO.Ports.SerialPort.GetPortNames
            If Portlist Is Nothing OrElse Not P.SequenceEqual(Portlist) Then
                Portlist = P
                Show_Port()
            End If
        End If
    End Sub

#End Region

End Class
End Namespace
