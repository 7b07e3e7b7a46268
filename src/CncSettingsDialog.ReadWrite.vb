' Moves machine settings held in CNC between the controls of the settings dialog and the setting
' objects, one group at a time. Each ReadWrite routine takes a flag R and hands it, together with
' a control and a setting field, to a ControlFactory helper, so one routine serves both
' directions. The code fills list contents and display-only text only when R is False, which marks
' False as the direction that loads controls from settings. Per-entry groups such as macros,
' outputs, sensors and mouse macros work on the entry chosen by the Selected_ fields, so the index
' must be set before the routine is called.
Imports Calleza.Stringfunktionen

Namespace Calleza
Partial Public Class CncSettingsDialog
    Inherits DialogBase

    ''' <summary>
    ''' InitializeComponent must finish before any ReadWrite routine runs, because every routine
    ''' touches the controls it creates.
    ''' </summary>
    Public Sub New()
        ' Dieser Aufruf ist für den Windows Form-Designer erforderlich.
        InitializeComponent()
        ' Fügen Sie Initialisierungen nach dem InitializeComponent()-Aufruf hinzu.

    End Sub
#Region "FDS"

#End Region
#Region "Values"
    ''' <summary>
    ''' Index of the macro that ReadWriteMacroSettings transfers; the routine checks it against
    ''' bounds 0 to 9.
    ''' </summary>
    Dim Selected_Macro As Integer = 0
    ''' <summary>
    ''' Index of the output that ReadWriteOutputSettings transfers, checked against bounds 0 to 15.
    ''' </summary>
    Dim Selected_Output As Integer = 0
    ''' <summary>
    ''' Sensor index used by ReadWriteSensorSettings and Set_SNS_Units, checked against bounds 0 to
    ''' 7; unlike the other selections it starts at 1.
    ''' </summary>
    Dim Selected_Sensor As Integer = 1
    ''' <summary>
    ''' Index of the mouse macro entry, checked against bounds 0 to 4 before it indexes any array.
    ''' </summary>
    Dim Selected_MMS As Integer = 0

    Dim Scale_Restart_Tip As Boolean = True
#End Region
#Region "Read Write"
#Region "Bereiche"
    ''' <summary>
    ''' Public, so other code can transfer the tool changer group alone; every field here is a
    ''' single value and no selection index is involved.
    ''' </summary>
    Public Sub ReadWriteAtcSettings(ByVal R As Boolean)
        With CNC.ATC

            ControlFactory.B(CS_CHK_TC_Pos_EN, .Pos_Man_EN, R)
            ControlFactory.B(AtcEnableCheck, .EN, R)
            ControlFactory.V(CS_UD_ATC_Sockets, .Socket_Count, R)
            ControlFactory.V(CS_UD_ATC_Socket_Spacing, .Spacing, R)
            ControlFactory.I(CS_LST_ATC_Location, .Location, R)
            ControlFactory.V(CS_UD_ATC_Z_Approach, .Z_Approach, R)
            ControlFactory.V(CS_UD_ATC_Z_Lift, .Z_Lift, R)
            ControlFactory.V(CS_UD_ATC_Z_Clear, .Z_Clear, R)
            ControlFactory.V(CS_UD_ATC_XY_In_Out, .XY_In_Out, R)

            ControlFactory.I(CS_LST_ATC_Out_Cleaning, .Blow_OP, R)
            ControlFactory.I(CS_LST_ATC_Out_Tool_Release, .Out_Release, R)
            ControlFactory.V(CS_UD_ATC_Out_Tool_Release_Delay, .Clamp_Delay, R)
            ControlFactory.I(CS_LST_ATC_Mag_Cover_Out, .Cover_OP, R)
            ControlFactory.I(CS_LST_ATC_Air_Pressure_In, .Air_Pressure_In, R)
            ControlFactory.V(CS_UD_ATC_Air_Pressure_Min, .Air_Pressure_Min, R)

            ControlFactory.B(CS_CHK_ATC_T1_Probe, .T1_Is_Probe, R)
        End With
    End Sub
    Private Sub ReadWriteHandwheelSettings(ByVal R As Boolean)
        With CNC.HR

            ControlFactory.B(CS_CHK_Poti_F, .FeedOverrideEnabled, R) 'Aktivierung Vorschub durch Poti 
            ControlFactory.B(CS_CHK_Poti_S, .SpindleOverrideEnabled, R)

            'HandRad
            ControlFactory.B(CS_CHK_ENC, .HandwheelEnabled, R)
            ' Inversion is stored per axis, so the three check boxes index HandwheelInverted with
            ' the Axis enum.
            ControlFactory.B(CS_CHK_ENC_Dir_X, .HandwheelInverted(Axis.X), R)
            ControlFactory.B(CS_CHK_ENC_Dir_Y, .HandwheelInverted(Axis.Y), R)
            ControlFactory.B(CS_CHK_ENC_Dir_Z, .HandwheelInverted(Axis.Z), R)
            ' The multiplier goes through S, a string helper, where the other lists in this group
            ' use I.
            ControlFactory.S(CS_LST_ENC_Multiplier, .HR_Multiplier, R)
            'Joystick
            ControlFactory.B(CS_CHK_Joy, .JoystickEnabled, R)
            ControlFactory.B(CS_CHK_Joy_Dir_X, .JoystickInverted(Axis.X), R)
            ControlFactory.B(CS_CHK_Joy_Dir_Y, .JoystickInverted(Axis.Y), R)
            ControlFactory.B(CS_CHK_Joy_Dir_Z, .JoystickInverted(Axis.Z), R)
            ControlFactory.I(CS_LST_Joy_Mode, .Joy_Mode, R)
            ControlFactory.V(CS_UD_Joy_Exp, .Joy_Exp, R)
            ControlFactory.V(CS_UD_Joy_Sens, .Joy_Sensitivity, R)
        End With
    End Sub
    Public Sub ReadWriteGamepadSettings(ByVal R As Boolean)
        With CNC.GP
            ControlFactory.B(CS_CHK_GP_ENA, .Enabled, R)
            ControlFactory.V(CS_UD_GP_F1, .Feed1, R)
            ControlFactory.V(CS_UD_GP_F2, .Feed2, R)
            ControlFactory.V(CS_UD_GP_Exp, .EXP, R)
            ControlFactory.V(CS_UD_GP_Sens, .Sensitivity, R)
            ControlFactory.V(CS_UD_GP_Leer, .Backlash, R)
            ControlFactory.B(CS_CHK_GP_Singleaxis, .Singleaxis, R)
        End With
    End Sub
    Private Sub ReadWriteInputPinSettings(ByVal R As Boolean)
        With CNC.IP
            ' Sixteen input pins, 0 to 15; the controls are located by the names I_EDT, I_LST and
            ' I_CHK return for each pin.
            For i As Integer = 0 To 15
                ControlFactory.S(Me, I_EDT(i), .Name(i), R)
                ControlFactory.X(Me, I_LST(i), .InputTypes(i), R)
                ControlFactory.B(Me, I_CHK(i), .Inv(i), R)
            Next
        End With
    End Sub
    Private Sub ReadWriteMouseKeyboardSettings(ByVal R As Boolean)
        With CNC.MKB

            ControlFactory.B(CS_CHK_Mouse_ENA, .MouseEnabled, R)
            ControlFactory.B(CS_CHK_Keyboard_ENA, .KeyboardEnabled, R)
            ControlFactory.B(CS_CHK_Touch_ENA, .TouchEnabled, R)

            For i As Integer = 0 To 4
                ' Addition binds tighter than concatenation, so i = 0 builds CS_UD_S_1 and the
                ' loop covers CS_UD_S_1 to CS_UD_S_5 for FeedLevels 0 to 4.
                ControlFactory.V(Me, "CS_UD_S_" & i + 1, .FeedLevels(i), R)
            Next
            For i As Integer = 0 To 4
                ControlFactory.V(Me, "CS_UD_MW_" & i + 1, .MouseWheelLevels(i), R)
            Next

            ' Set_Key takes no R, so the key bindings for this KeyCode range are handled the same
            ' way in both directions; the integer 53 is the inclusive upper bound.
            For K As KeyCode = KeyCode.D_N To 53
                ControlFactory.Set_Key(Me, K)
            Next

            ControlFactory.B(CS_CHK_MW_Speed_LVL_Lock, .Speed_LVL_Lock, R)
            ControlFactory.B(CS_CHK_MW_DIR, .MW_DIR, R)

        End With
    End Sub
    Public Sub ReadWriteToolLengthSettings(ByVal R As Boolean)
        With CNC.TLS
            ControlFactory.I(CS_LST_TLS_Mode, .Mode, R)
            ControlFactory.I(CS_LST_TLS_Active, .Active, R)

            ControlFactory.V(TlsFUpDown, .Feed, R)
            ControlFactory.V(CS_UD_TLS_Back_Off, .Back_Off, R)
            ControlFactory.V(CS_UD_TLS_Height, .Height, R)
            ControlFactory.V(CS_UD_TLS_Z_Approach, .Z_Approach, R)
            ControlFactory.I(CS_LST_TLS_Remeasure_Freqency, .Remeasure_Frequency, R)
            ControlFactory.V(CS_UD_TLS_Remeasure_Height, .Remeasure_Height, R)
            ControlFactory.V(CS_UD_TLS_Remeasure_Tolerance, .Remeasure_Tolerance, R)

            ControlFactory.I(CS_LST_TLS_Out_Cover, .Cover_OP, R)
            ControlFactory.I(CS_LST_TLS_Out_Blow, .Blow_OP, R)
        End With
    End Sub
    Private Sub ReadWriteMacroSettings(ByVal R As Boolean)
        With CNC.MA

            ' The routine exits before any array access when IntHelpers.O_Range reports
            ' Selected_Macro against the bounds 0 to 9, so a bad selection leaves controls and
            ' settings untouched.
            If IntHelpers.O_Range(Selected_Macro, 0, 9) Then Exit Sub
            ControlFactory.S(CS_EDT_M_Name, .Name(Selected_Macro), R)
            ControlFactory.P(CS_BTN_M_Picture, .Picture(Selected_Macro), R)
            ControlFactory.S(CS_EDT_M_Text, .Text(Selected_Macro), R)
            ControlFactory.S(CS_EDT_M_Description, .Description(Selected_Macro), R)

            ControlFactory.S(CS_EDT_M_Macro, .Makro(Selected_Macro), R)
            ControlFactory.S(CS_EDT_M_Release, .Release(Selected_Macro), R)
            ControlFactory.S(CS_EDT_M_Repeat, .Repeat(Selected_Macro), R)
            ' The + is evaluated before the &, so Selected_Macro 0 yields KEY;M1 and 9 yields
            ' KEY;M10.
            CS_EDT_M_Hotkey.ControlText = "KEY;M" & Selected_Macro + 1
            ' The macro's key code is 26 plus the index: macro 0 maps to 26 and macro 9 to 35.
            ControlFactory.Set_Key(Me, CType(26 + Selected_Macro, KeyCode))
        End With
    End Sub
    Private Sub RW_Ref(ByVal R As Boolean)
        With CNC.REF
            ControlFactory.B(CS_CHK_Ref_Auto, .Auto_Home, R)
            For i As Axis = 0 To 2
                ' The control name is built from the Axis value's name, so an axis named X looks
                ' up CS_LST_Ref_X.
                ControlFactory.X(Me, "CS_LST_Ref_" & i.ToString(), .Dir(i), R)
            Next
            ControlFactory.V(CS_UD_Ref_F1, .HomeFeed1, R)
            ControlFactory.V(CS_UD_Ref_F2, .HomeFeed2, R)
            ControlFactory.V(CS_UD_Ref_Back_Off, .Back_Off, R)
            ControlFactory.B(CS_CHK_Ref_Switch_Precise, .Precise_Switch, R)

            ControlFactory.B(CS_CHK_Limits_ENA, .TravelLimitEnabled, R)
            For i As Axis = 0 To 2
                ' GetName gives the same axis name as ToString above; here it builds the
                ' CS_UD_Begrenzung_ names for the travel limits.
                ControlFactory.V(Me, "CS_UD_Begrenzung_" & [Enum].GetName(GetType(Axis), i), .TravelLimit(i), R)
            Next

            ControlFactory.B(CS_CHK_Park_Home, .Park_A_Home, R)
            ControlFactory.B(CS_CHK_Park_Start, .Park_A_Controller_Start, R)
            ControlFactory.B(CS_CHK_Park_Ende, .Park_A_Prog_End, R)
            ControlFactory.B(CS_CHK_Park_Unterbrechung, .Park_A_M00, R)

        End With
    End Sub
    Private Sub RW_MISC(ByVal R As Boolean)
        With CNC.MISC
            ControlFactory.B(CS_CHK_Dragknife_BTN, .Show_DragK_BTN, R)
            ControlFactory.B(CS_CHK_TLS_BTN, .Show_TLS_BTN, R)
            ControlFactory.B(CS_CHK_Surfacescan_BTN, .Show_SSCN_BTN, R)
            ControlFactory.B(CS_CHK_Home_BTN, .Show_Home_BTN, R)
            ControlFactory.B(CS_CHK_Stop_BTN, .Show_Stop_BTN, R)

            ControlFactory.V(CS_UD_Back_Off_Dist, .Back_Off_Distance, R)
            ControlFactory.V(CS_UD_Surface_F, .Surface_Scan_F, R)

            ControlFactory.B(CS_CHK_Sound, .Sound, R)


        End With
    End Sub
    Private Sub ReadWriteMacroMouseSettings(ByVal R As Boolean)
        With CNC.MMS
            ' The mouse macro arrays are only touched when Selected_MMS passes the 0 to 4 bounds
            ' check.
            If IntHelpers.O_Range(Selected_MMS, 0, 4) Then Exit Sub
            ControlFactory.S(CS_EDT_MMS_Name, .Name(Selected_MMS), R)
            ControlFactory.P(CS_BTN_MMS_Picture, .Picture(Selected_MMS), R)
            ControlFactory.S(CS_EDT_MMS_Text, .Text(Selected_MMS), R)
            ControlFactory.V(CS_UD_MMS_Pulse_Freq, .PulseFrequency(Selected_MMS), R)
            ControlFactory.V(CS_UD_MMS_Pulse_Length, .PulseLength(Selected_MMS), R)
            ControlFactory.B(CS_CHK_MMS_Spindle_Link, .Spindle_Sync(Selected_MMS), R)

            For i As Integer = 0 To 15
                ' AUX_OUTS holds one array of sixteen flags per mouse macro entry; each flag is
                ' paired with the check box that Find locates by the name from M_CHK.
                ControlFactory.B(ControlFactory.Find(Me, M_CHK(i), False), .AUX_OUTS(Selected_MMS)(i), R)
            Next

            ControlFactory.Tag_I(CS_LST_MMS_Out_Blow, .BLOW_OUT(Selected_MMS), R)
            ControlFactory.V(CS_UD_MMS_Blow_Interval, .BlowInterval(Selected_MMS), R)
            ControlFactory.V(CS_UD_MMS_Blow_Length, .BlowDuration(Selected_MMS), R)
        End With
    End Sub
    Private Sub ReadWriteOutputSettings(ByVal R As Boolean)
        With CNC.OP
            ' Selected_Output is checked against 0 to 15 before any of the output arrays are
            ' indexed.
            If IntHelpers.O_Range(Selected_Output, 0, 15) Then Exit Sub
            ControlFactory.S(CS_EDT_O_Name, .Name(Selected_Output), R)
            ControlFactory.P(CS_BTN_O_Picture, .Pic(Selected_Output), R)
            ControlFactory.S(CS_EDT_O_Text, .Text(Selected_Output), R)
            ControlFactory.S(CS_EDT_O_Description, .Description(Selected_Output), R)

            ControlFactory.V(CS_UD_O_Spindle_Lock, .Spindle_Lock(Selected_Output), R)
            ControlFactory.B(CS_CHK_O_CNC_Lock, .CNC_Lock(Selected_Output), R)

            ControlFactory.B(CS_CHK_O_Autostart_Calleza, .Autostart_Calleza(Selected_Output), R)
            ControlFactory.B(CS_CHK_O_Autostart_CNC, .Autostart_CNC(Selected_Output), R)
            ControlFactory.B(CS_CHK_O_Autostop_Pause, .Autostop_Pause(Selected_Output), R)
            ControlFactory.B(CS_CHK_O_Autostop_End, .Autostop_End(Selected_Output), R)

            CS_EDT_O_Hotkey.ControlText = "KEY;O" & Selected_Output + 1
            ' Output key codes follow the macro block: output 0 maps to 36 and output 15 to 51.
            ControlFactory.Set_Key(Me, CType(36 + Selected_Output, KeyCode))

        End With
    End Sub
    ''' <summary>
    ''' Read_Sensortype only matters when R is True: it decides whether the type list is read back,
    ''' and then into Typ_OVR rather than Typ.
    ''' </summary>
    Private Sub ReadWriteSensorSettings(ByVal R As Boolean, Optional Read_Sensortype As Boolean = False)
        With CNC.SNS
            If IntHelpers.O_Range(Selected_Sensor, 0, 7) Then Exit Sub
            ControlFactory.S(CS_EDT_S_Name, .Name(Selected_Sensor), R)
            ' The type list is filled from Typ when loading, but the dialog's choice is written
            ' only to Typ_OVR, so the stored Typ is never overwritten from here.
            If R = False Then
                ControlFactory.E(CS_LST_S_Typ, .Typ(Selected_Sensor), R)
            ElseIf Read_Sensortype Then
                ControlFactory.E(CS_LST_S_Typ, .Typ_OVR(Selected_Sensor), R)
            End If
            ' The unit setup runs before the value controls are transferred, so they already show
            ' this sensor's format; it uses the Format_Str stored at this point, since
            ' CS_EDT_S_Unit is transferred only further down.
            Set_SNS_Units()


            ControlFactory.V(CS_UD_S_Raw_CA, .In_Add(Selected_Sensor), R)
            ControlFactory.V(CS_UD_S_Raw_CP, .In_Pro(Selected_Sensor), R)
            ControlFactory.B(CS_CHK_S_Show, .Show(Selected_Sensor), R)
            ControlFactory.I(CS_LST_S_Ignore, .Ignore(Selected_Sensor), R)
            If R = False Then
                ' Display only: PickString chooses, by Preset_Changed, between the localized
                ' modified suffix and an empty string. Because this runs only when R is False, the
                ' preset is never read back from the list.
                CS_LST_S_Preset.Text = .Preset(Selected_Sensor) & PickString(.Preset_Changed(Selected_Sensor), " " & Ü("CS_LST_S_Preset_Modified"), "")
            End If
            ControlFactory.S(CS_EDT_S_Unit, .Format_Str(Selected_Sensor), R)

            ControlFactory.V(CS_UD_S_View_Min, .Show_Min(Selected_Sensor), R)
            ControlFactory.V(CS_UD_S_View_Max, .Show_Max(Selected_Sensor), R)
            ControlFactory.V(CS_UD_S_OK_Min, .OK_Min(Selected_Sensor), R)
            ControlFactory.V(CS_UD_S_OK_Max, .OK_Max(Selected_Sensor), R)

            ControlFactory.V(CS_UD_S_Value_CA, .Out_Add(Selected_Sensor), R)
            ControlFactory.V(CS_UD_S_Value_CP, .Out_Pro(Selected_Sensor), R)

            ' The conversion table is rebuilt only when loading; nothing in this routine reads the
            ' table back into CONV_INP or CONV_OUT.
            If R = False Then
                ' CS_LST_S_Conversion 
                CS_LST_S_Conversion.Clear()

                'ROW=Leerzeile
                Dim define As New c_Spalten_Def({LayoutCellType.TXT, LayoutCellType.TXT, LayoutCellType.CHK}, {-1, -1, 21},
                                                    {"In", "Out", "DELETE"}, {True, True, False})
                ' Column index 2 is the check box column defined above; both of its images are set
                ' to BMP_Delete.
                define.Def_Pics(2, {BMP_Delete, BMP_Delete})

                ' Only complete pairs are shown: with 3 input points and 2 output points, rows 0
                ' and 1 are added. With either list empty the loop does not run.
                For L As Integer = 0 To Min(.CONV_INP(Selected_Sensor).Count, .CONV_OUT(Selected_Sensor).Count) - 1
                    CS_LST_S_Conversion.Add_Zeile(define, {FormatValue(.CONV_INP(Selected_Sensor)(L), .U_Raw(Selected_Sensor),
                                       "", True, -1, False, False, ""), Format(.CONV_OUT(Selected_Sensor)(L), .Format_Str(Selected_Sensor)), ""})
                Next
                ' A blank row always follows the pairs, as the ROW comment above marks, so even an
                ' empty table shows one row.
                CS_LST_S_Conversion.Add_Zeile(define, {"", "", ""})

                CS_LST_S_Conversion.Refresh()
            End If

            ' Init runs at the end of both directions, after all sensor fields have been
            ' transferred.
            .Init()
        End With 'With CNC.SNS
    End Sub
    Private Sub Set_SNS_Units()
        ' Same bounds guard as the sensor routine, because this method is called on its own as
        ' well as from ReadWriteSensorSettings.
        If IntHelpers.O_Range(Selected_Sensor, 0, 7) Then Exit Sub
        With CNC.SNS
            CS_UD_S_Raw.Unit = .U_Raw(Selected_Sensor)
            ' These five controls all get the sensor's custom format string, while only
            ' CS_UD_S_Raw gets the raw unit, so raw and converted values display differently.
            Dim UD() As NumericUpDownControl = {CS_UD_S_Value, CS_UD_S_View_Min, CS_UD_S_View_Max, CS_UD_S_OK_Min, CS_UD_S_OK_Max}
            For Each U As NumericUpDownControl In UD
                U.Unit = Unit2.Custom
                U.Custom_Format = .Format_Str(Selected_Sensor)
            Next
        End With
    End Sub
    Private Sub ReadWriteSpindleSettings(ByVal R As Boolean)
        With CNC.FM
            ControlFactory.B(CS_CHK_Spindle_On_Off, .On_Off_Control, R)
            ControlFactory.B(CS_CHK_Spindle_F, .RPM_Control, R)
            ControlFactory.V(CS_UD_Spindle_Delay, .Delay, R)
            ControlFactory.V(CS_UD_Spindle_Min, .RPM_Min, R)
            ControlFactory.V(CS_UD_Spindle_Max, .RPM_Max, R)
            If R = False Then
                ' The list is refilled from the firmware's PWM frequencies before ControlFactory.X
                ' applies PWM_Prescaler, so the list already holds its entries at that point; a
                ' frequency of 1000 appears as 1000Hz.
                CS_LST_PWM_Prescaler.Clear()
                For Each frequency In CNC.FW.PWM_Frequencies
                    CS_LST_PWM_Prescaler.Add(frequency & "Hz")
                Next
            End If
            ControlFactory.X(CS_LST_PWM_Prescaler, .PWM_Prescaler, R)
            ControlFactory.V(CS_UD_PWM_Min, .PWM_Min, R)
            ControlFactory.V(CS_UD_PWM_Max, .PWM_Max, R)
            ControlFactory.V(CS_UD_RPM_CAL, .RPM_10V_Cal, R)
            ControlFactory.B(CS_CHK_Spindle_Invert, .Inverted, R)
        End With
    End Sub
    Private Sub ReadWriteTouchProbeSettings(ByVal R As Boolean)
        With CNC.TP
            ControlFactory.V(CS_UD_TP_F, .Feed, R)
            ControlFactory.V(CS_UD_TP_Touch_Dist, .Probe_Dist, R)
            ControlFactory.V(CS_UD_TP_Angle_Dist, .Angle_Dist, R)
            ' One margin per axis; the control names end in the axis name, as in the travel limit
            ' loop.
            For i As Axis = 0 To 2
                ControlFactory.V(Me, "CS_UD_TP_Margin_" & [Enum].GetName(GetType(Axis), i), .Margin(i), R)
            Next
            ControlFactory.V(CS_UD_TP_Back_Off, .Back_Off, R)
        End With
    End Sub
    Private Sub ReadWriteWorkpieceCameraSettings(ByVal R As Boolean)
        With CNC.WC
            ControlFactory.S(CS_EDT_WC_Path, .Prog, R)
            'Margins left right top bottom 
            ControlFactory.V(Me, "CS_UD_WC_M_<>", .Margin, R, {"Left", "Right", "Top", "Bottom"})
            ControlFactory.V(CS_UD_WC_X, .Offset.X, R)
            ControlFactory.V(CS_UD_WC_Y, .Offset.Y, R)

            ControlFactory.B(CS_CHK_WC_Align, .Align_To_Preview, R)
            ControlFactory.B(CS_CHK_WC_Crosshairs, .Crosshairs, R)
        End With
    End Sub
#End Region '.
#End Region '.

    'Das Formular überschreibt den Löschvorgang, um die Komponentenliste zu bereinigen.
    <System.Diagnostics.DebuggerNonUserCode()> _
    Protected Overrides Sub Dispose(ByVal disposing As Boolean)
        ' The Finally block makes sure the base class is disposed even if disposing the component
        ' list throws.
        Try
            ' The components container is disposed only on an explicit Dispose and only when it
            ' exists, since the designer creates it only for some kinds of components.
            If disposing AndAlso components IsNot Nothing Then
                components.Dispose()
            End If
        Finally
            MyBase.Dispose(disposing)
        End Try
    End Sub

    'Wird vom Windows Form-Designer benötigt.

    Dim LEDs(15) As LedIndicator
    ''' <summary>
    ''' WithEvents lets Handles clauses elsewhere in the class bind to this timer's Tick event; the
    ''' timer is created together with the dialog.
    ''' </summary>
    Dim WithEvents t_Update As New Timer
End Class
End Namespace
