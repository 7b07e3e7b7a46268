Namespace Calleza
Public Class PendantSettings

    Public TWI_Connected As Boolean = False

    Public FeedOverrideEnabled As Boolean = False
    Public F_Min As Integer = 13107
    Public F_Max As Integer = 52429

    Public SpindleOverrideEnabled As Boolean = False
    Public S_Min As Integer = 13107
    Public S_Max As Integer = 52429

    Public HandwheelEnabled As Boolean = False
    Public HandwheelInverted(2) As Boolean
    Public HR_Multiplier As String = "1:1"

    Public JoystickEnabled As Boolean = False
    Public JoystickInverted(2) As Boolean
    Public Joy_Center As New _Punkt.Point4D(50)
    Public Joy_Backlash As New _Punkt.Point4D(5)
    Public Joy_Exp As Double = 60
    Public Joy_Mode As Integer = 1
    Public Joy_Sensitivity As Double = 50

    Public Modul As String = ""

    ''' <summary>
    ''' IO serves both loading and saving, as the S.Reading test in ToolLengthSensorSettings shows.
    ''' Each ReadWrite call ties one field to one key string, so the key texts are the stored
    ''' format: renaming a key separates the field from values already saved under the old name.
    ''' TWI_Connected is not among the keys.
    ''' </summary>
    Sub IO(S As c_Setting)
        S.Comment("Pendant")
        S.ReadWriteBool(FeedOverrideEnabled, "Feed override knob enabled")
        S.ReadWriteDouble(F_Min, "Feed override knob min")
        S.ReadWriteDouble(F_Max, "Feed override knob max")

        S.ReadWriteBool(SpindleOverrideEnabled, "Spindle override knob enabled")
        S.ReadWriteDouble(S_Min, "Spindle override knob min")
        S.ReadWriteDouble(S_Max, "Spindle override knob max")

        S.ReadWriteBool(HandwheelEnabled, "Jog wheel enabled")
        ' The key carries a "<>" marker and is given Axes, matching how JoystickInverted is stored
        ' below. HandwheelInverted(2) holds three flags, indices 0 to 2.
        S.ReadWriteBoolArray(HandwheelInverted, "Jog wheel inverted <>", Axes)
        S.ReadWriteString(HR_Multiplier, "Jog wheel multiplier")

        S.ReadWriteBool(JoystickEnabled, "Joystick enabled")
        S.ReadWriteBoolArray(JoystickInverted, "Joystick inverted <>", Axes)
        ' The two extra arguments bound the joystick mode to the range 0 to 2. The Integer field
        ' goes through the Double read/write call like the other numeric values here.
        S.ReadWriteDouble(Joy_Mode, "Joystick mode", 0, 2)
        S.ReadWriteDouble(Joy_Exp, "Joystick expo")
        S.ReadWriteDouble(Joy_Sensitivity, "Joystick sensitivity")
        S.ReadWritePoint(Joy_Center, "Joystick center")
        S.ReadWritePoint(Joy_Backlash, "Joystick backlash")

        S.ReadWriteString(Modul, "Pendant ID")

        S.Comment("")
    End Sub

End Class

''' <summary>
''' Gamepad options, loaded and saved as one commented block through IO.
''' </summary>
Public Class GamepadSettings

    Public Enabled As Boolean = False
    Public Number As Integer = 0
    Public Feed1 As Double = 2
    Public Feed2 As Double = 100
    Public EXP As Double = 60
    Public Sensitivity As Double = 2
    Public Backlash As Double = 25
    Public Singleaxis As Boolean = False

    Public Sub IO(S As c_Setting)
        S.Comment("Gamepad")
        S.ReadWriteBool(Enabled, "GP enabled")
        S.ReadWriteDouble(Number, "GP number")
        S.ReadWriteDouble(Feed1, "GP F1")
        S.ReadWriteDouble(Feed2, "GP F2")
        S.ReadWriteDouble(EXP, "GP exponent")
        S.ReadWriteDouble(Backlash, "GP backlash")
        S.ReadWriteDouble(Sensitivity, "GP sensitivity")
        S.ReadWriteBool(Singleaxis, "GP single axis")
        S.Comment("")
    End Sub

End Class

''' <summary>
''' Names, functions and inversion flags for 32 input slots, of which IO stores only the first 16.
''' </summary>
Public Class InputSettings

    Public Name() As String
    Public InputTypes() As InputType
    Public Inv() As Boolean

    Sub New()
        ' Entries 16 and up ("Encoder A" onward) get their names only here, because IO never reads
        ' or writes them.
        Name = {"Input 1", "Input 2", "Input 3", "Input 4", "Input 5", "Input 6", "Input 7", "Input 8", "Input 9", "Input 10", "Input 11", "Input 12", "Input 13", "Input 14", "Input 15", "Input 16", "Encoder A", "Encoder B", "Speed 1", "Speed 2", "Speed 3", "Speed 4", "Speed 5", "Speed 6", "Select X", "Select Y", "Select Z", "Start Run", "Stop Run", "Start Spindle", "Stop Spindle", "OK"}
        ' A function value of 0 counts as unused in Any_Used and Count_Used.
        InputTypes = CreateByteArray(32)
        Inv = CreateBoolArray(32)
    End Sub

    Sub IO(S As c_Setting)

        S.Comment("Inputs")

        For I = 0 To 15
            Dim T As String = "Input " & I + 1 & " "
            S.ReadWriteString(Name(I), T & "name")
            S.ReadWriteEnum(InputTypes(I), T & "function")
            S.ReadWriteBool(Inv(I), T & "inverted")
            S.Comment("")
        Next
    End Sub

    ''' <summary>
    ''' Checks all 32 function slots, including those past 15 that IO does not store.
    ''' </summary>
    Function Any_Used()
        Return InputTypes.Any(Function(x) CByte(x) > 0)
    End Function

    ''' <summary>
    ''' Counts slots with a nonzero function value. With functions set only on inputs 3 and 7, the
    ''' result is 2.
    ''' </summary>
    Function Count_Used()
        Return InputTypes.Count(Function(x) CByte(x) > 0)
    End Function

End Class

''' <summary>
''' Keyboard, mouse and touch input options, plus the OS hotkeys, written as one section.
''' </summary>
Public Class KeyboardMouseSettings

    Public MouseEnabled As Boolean = True
    Public KeyboardEnabled As Boolean = True
    Public TouchEnabled As Boolean = False
    Public T_Active As Boolean = True
    ''' <summary>
    ''' FeedLevels and MouseWheelLevels are each stored with a "&lt;&gt;" key through
    ''' ReadWriteDoubleArray. T_Active is not among the stored keys.
    ''' </summary>
    Public FeedLevels() As Double = {2, 10, 25, 50, 100}
    Public MouseWheelLevels() As Double = {1, 2, 3, 4, 6}
    Public Speed_LVL_Lock As Boolean = False
    Public MW_DIR As Boolean = True

    Public Sub IO(S As c_Setting)
        S.Comment("Keyboard and mouse")
        S.ReadWriteBool(MouseEnabled, "Mouse enabled")
        S.ReadWriteBool(TouchEnabled, "Touch enabled")
        S.ReadWriteBool(KeyboardEnabled, "Keyboard enabled")
        S.ReadWriteDoubleArray(FeedLevels, "Feed level <>")
        S.ReadWriteDoubleArray(MouseWheelLevels, "Mouse wheel <>")
        S.ReadWriteBool(Speed_LVL_Lock, "Speed level latching")
        S.ReadWriteBool(MW_DIR, "Mouse wheel both directions")
        ' The hotkeys are read or written inside this section, before the closing empty comment,
        ' so they share the "Keyboard and mouse" block.
        m_Hotkeys.OS_Hotkeys(S)
        S.Comment("")
    End Sub

End Class

''' <summary>
''' Holds the tool length sensor configuration and carries out the measuring sequence that uses it.
''' </summary>
Public Class ToolLengthSensorSettings

    Public Mode As ToolLengthMode = ToolLengthMode.Man_Work
    Public Active As ToolLengthActive = ToolLengthActive.Always
    Public Feed As Double = 5
    Public Back_Off As Double = 10
    Public Height As Double = 0
    ''' <summary>
    ''' Pos is built from Double.MinValue. In fixed and automatic modes, Tool_Measure stops with
    ''' "TLS_Pos_NDEF" while _Punkt.IsDefined(Pos) is false.
    ''' </summary>
    Public Pos As New _Punkt.Point4D(Double.MinValue)
    Public Z_Approach As Double = Double.MinValue
    Public Remeasure_Frequency As RemeasureFrequency = RemeasureFrequency.Never
    Public Remeasure_Height As Double = 10
    Public Remeasure_Tolerance As Double = 1
    Public Cover_OP As Integer = 0
    Public Cover_Delay As Double = 1
    ''' <summary>
    ''' Tool_Measure passes this position to FirstDefined. The fallback is the current position
    ''' shifted 50 mm toward negative Y.
    ''' </summary>
    Public Cover_Clear_Pos As _Punkt.Point4D = New _Punkt.Point4D(Double.MinValue)
    Public Blow_OP As Integer = Nothing
    Public Blow_Time As Double = 0.5

    Sub IO(S As c_Setting)

        S.Comment("Tool length sensor")

        ' These two checks run only when reading, and only if the boolean keys exist and are true;
        ' they preset Mode before "TLS mode" is handled. If both keys are true, Man_Fixed wins
        ' because it is checked second.
        If S.Reading AndAlso S.Contains_Key("TLS use height") AndAlso
            S.ReadBool("TLS use height") Then Mode = ToolLengthMode.Man_Work

        If S.Reading AndAlso S.Contains_Key("TLS goto pos") AndAlso
            S.ReadBool("TLS goto pos") Then Mode = ToolLengthMode.Man_Fixed

        S.ReadWriteEnum(Mode, "TLS mode")
        S.ReadWriteEnum(Active, "TLS active")
        ' The feed is limited to 0.01 to 100000 and the back-off to 0.1 to 100.
        S.ReadWriteDouble(Feed, "TLS F", 0.01, 100000.0)
        S.ReadWriteDouble(Back_Off, "TLS back off", 0.1, 100.0)
        S.ReadWriteDouble(Height, "TLS height")
        S.ReadWritePoint(Pos, "TLS pos")
        S.ReadWriteDouble(Z_Approach, "TLS approach height")

        S.ReadWriteEnum(Remeasure_Frequency, "TLS remeasure frequency")
        S.ReadWriteDouble(Remeasure_Height, "TLS remeasure height")
        S.ReadWriteDouble(Remeasure_Tolerance, "TLS remeasure tolerance")

        ' Blow_Time, Cover_Delay and Cover_Clear_Pos are not in the stored keys, so they keep
        ' their field values.
        S.ReadWriteDouble(Blow_OP, "TLS output blow cleaning")
        S.ReadWriteDouble(Cover_OP, "TLS cover output")

        S.Comment("")
    End Sub

    ''' <summary>
    ''' Auto stores the result as the current tool's length, L makes the routine take and release
    ''' the interpreter lock, Remeasurement adds a pre-check and a tolerance test against the old
    ''' length, and No_Comp is passed on to Change_Length.
    ''' </summary>
    Sub Tool_Measure(Auto As Boolean, Optional L As Boolean = True,
                     Optional Remeasurement As Boolean = False,
                     Optional No_Comp As Boolean = False)

        With CNC

            ' An enabled tool changer sets Mode to Auto. Any other mode measures tool 1.
            If .ATC.EN Then Mode = ToolLengthMode.Auto

            If Mode <> ToolLengthMode.Auto Then .ATC.Tool = 1

            ' A manual measurement does not start while the feed override is 0. An automatic one
            ' goes ahead regardless.
            If .F_OVR = 0 AndAlso Not Auto Then Exit Sub

            If Not .TLS_Available Then Exit Sub

            ' Fixed and automatic modes need a defined sensor position before anything moves.
            If Enum_Extensions.Contains(Mode, {ToolLengthMode.Man_Fixed, ToolLengthMode.Auto}) Then If Not _Punkt.IsDefined(Pos) Then CNC_MSG("TLS_Pos_NDEF") : Exit Sub

            ' Every early exit above this point happens before the lock, so nothing needs cleaning
            ' up. From here on, the failure paths converge on L0, which releases the lock only
            ' when L is set.
            If L AndAlso Not .Lock(ControlMessage.Werkzeuglängenmessung, ControlMessage.Kommandointerpreter) Then Exit Sub

            ' Old_Len is the length before measuring. The value Double.MinValue means there is no
            ' earlier length, and then both the premature-hit check and the tolerance check are
            ' skipped.
            Dim Old_Len As Double = .ATC.Tool_Length(.ATC.Tool)

            .ATC.Cover_Open_Close(True, True)

            Dim Z_T As Double

            If Enum_Extensions.Contains(Mode, {ToolLengthMode.Man_Fixed, ToolLengthMode.Auto}) Then

                ' When Check_Collision reports true, the routine first moves to an intermediate
                ' point. That point lifts Z to the approach height and keeps the current Y
                ' (changer at Back or Front) or the current X (other locations). The move to Pos
                ' then follows.
                If .ATC.Check_Collision(.Abs_Pos.InMillimeters, .TLS.Pos) Then

                    Dim A_P As _Punkt.Point4D = Pos

                    A_P.Z = .Approach_Height(Z_Approach, A_P.Z)

                    If AtcLocation.Back = .ATC.Location OrElse
                        AtcLocation.Front = .ATC.Location Then
                        A_P.Y = .Abs_Pos.InMillimeters.Y
                    Else
                        A_P.X = .Abs_Pos.InMillimeters.X
                    End If

                    .Goto_Abs_Pos(A_P, "GOTO_TLS", Z_Approach, , 0.5)

                End If

                .Goto_Abs_Pos(Pos, "GOTO_TLS", Z_Approach, , 0.5)

            End If


            ' Z_T records Z at the sensor position. An automatic measurement returns there
            ' afterwards.
            Z_T = .Abs_Pos.InMillimeters.Z

            ' Each blow step is skipped once ESC is set.
            If Not ESC Then .OUT_SET(Blow_OP - 1, True, , True)
            If Not ESC Then .GS_Sleep(Blow_Time * 1000)
            If Not ESC Then .OUT_SET(Blow_OP - 1, False, , True)

            CNC_MSG("TLM", , RunState.Manual)

            ' The sensor message suppression and No_Auto_Back_Off stay in effect for the whole
            ' probe. PR_M_Set() with no argument, near the end, resets the plunge mode.
            .No_SNS_MSG = True

            .PR_M_Set(PlungeMode.No_Auto_Back_Off)

            CncWindow.Focus_Anzeige()

            ' For a remeasurement, Z first moves to the old length plus Remeasure_Height; for
            ' example, 40 + 10 = 50. If the sensor is already triggered there, the tool's length
            ' is cleared to Double.MinValue and the routine aborts through L0.
            If Remeasurement AndAlso Old_Len <> Double.MinValue Then

                .MM_M(Old_Len + Remeasure_Height, Axis.Z)

                If .State.E_SNS Then
                    .ATC.Change_Length(.ATC.Tool, Double.MinValue, True)
                    CNC_MSG("TLM_Failed_Premature_Hit")
                    ESC = True
                    GoTo L0
                End If

            End If

            ' The measurement override of 20 applies only to the probing move below and is reset
            ' to -1 right after it.
            .F_Measurement_OVR = 20

            ' Relative Z move downward at Feed * 5. With the travel limit enabled, the distance is
            ' minus the current millimetre Z, so Z = 120 gives -120; otherwise it is -1000.
            .MR_M(PickDouble(.REF.TravelLimitEnabled, -.Abs_Pos.InMillimeters.Z, -1000), Axis.Z, Feed * 5)

            .F_Measurement_OVR = -1

            ' The measurement succeeds only if the sensor is triggered at the end of the move and
            ' ESC was not raised.
            If ESC OrElse Not .State.E_SNS Then

                CNC_MSG("TLM_Failed")
                ESC = True

            Else

                ' Stores the Z where the sensor triggered, converted by S2MM, as the current
                ' tool's length.
                If Auto Then .ATC.Change_Length(.ATC.Tool, .S2MM(.Abs_Pos.Z, Axis.Z), No_Comp)

                If Not Auto Then

                    ' Man_Work sets the Z coordinate to Height, so the sensor top becomes work
                    ' Z; other manual modes store a length for tool 1.
                    If Mode = ToolLengthMode.Man_Work Then
                        .Set_Pos_MM(Axis.Z, Height, )
                    Else
                        .ATC.Change_Length(1, .S2MM(.Abs_Pos.Z, Axis.Z))
                    End If

                End If

                CncWindow.Update_Tool_List(False)

                ' Automatic measurements go back to Z_T. Manual ones retract upward by Back_Off,
                ' limited by MR_UP_Limited.
                If Auto Then
                    .MM_M(Z_T, Axis.Z, , , True, , , , True)
                Else
                    .MR_UP_Limited(Back_Off)
                End If

                .Trail.Clear()

                ' Before closing the cover, XY moves to Cover_Clear_Pos, or to 50 mm toward
                ' negative Y when that position is undefined.
                If .ATC.Cover_Available(True) Then

                    .MM_M_XY(FirstDefined(Cover_Clear_Pos, .Abs_Pos.InMillimeters + New _Punkt.Point4D(0, -50, 0, 0)), -1, False, False, -1, False, False, True)

                    .ATC.Cover_Open_Close(False, True)

                End If

                ' The deviation is the new length minus the old. With old 40.0, new 41.5 and
                ' tolerance 1, the deviation of 1.5 exceeds 1, so a remeasurement reports it and
                ' sets ESC.
                If Old_Len <> Double.MinValue Then

                    Dim T_L As Double = .ATC.Tool_Length(.ATC.Tool) - Old_Len

                    If Remeasurement AndAlso Math.Abs(T_L) > Remeasure_Tolerance Then
                        CNC_MSG("TLM_Out_of_Tolerance", {FormatValue(T_L, Unit2.Length)}, RunState.Manual)
                        ESC = True
                    End If

                End If

            End If

' Reached on success, failure and premature hit alike. It clears the measuring message, releases
' the lock when L is set, restores the keyboard after a manual run with the interpreter inactive,
' and resets the plunge mode.
L0:
            CNC_MSG_CLR("TLM")

            If L Then .Unlock(ControlMessage.Kommandointerpreter)

            If Not .Modus(ControlMessage.Kommandointerpreter) AndAlso Not Auto Then
                CncWindow.Tastatur(True, True)
            End If

            .PR_M_Set()

            DebugPrint("Tool_Measure End")
        End With
    End Sub


End Class

''' <summary>
''' Ten macro slots whose texts are stored by IO. Pressed, Repeating and Action_Owner are not among
''' the stored keys.
''' </summary>
Public Class MacroSettings

    Public Name() As String : Public Picture() As String : Public Text() As String
    Public Description() As String
    Public Makro() As String : Public Release() As String : Public Repeat() As String
    Public Pressed() As Boolean : Public Repeating() As Boolean
    Public Action_Owner() As InputSource

    Public Sub New()
        Name = AC_STR(10)
        ' Picture entries start as "None". SprayProgramSettings.Show uses the same value to mean
        ' no picture.
        Picture = AC_STR(10, "None")
        Text = AC_STR(10)
        Description = AC_STR(10)
        Makro = AC_STR(10)
        Release = AC_STR(10)
        Repeat = AC_STR(10)
        Pressed = CreateBoolArray(10)
        Repeating = CreateBoolArray(10)
        Action_Owner = CreateIntArray(10)
    End Sub

    Public Sub IO(S As c_Setting)

        With S

            .Comment("Macros")

            ' The keys are numbered from 1, so slot 0 uses "Macro 1 name" through "Macro 1
            ' repeat".
            For I = 0 To 9
                Dim T As String = "Macro " & I + 1 & " "
                .ReadWriteString(Name(I), T & "name")
                .ReadWriteString(Picture(I), T & "picture")
                .ReadWriteString(Text(I), T & "text")
                .ReadWriteString(Description(I), T & "description")
                .ReadWriteString(Makro(I), T & "macro")
                .ReadWriteString(Release(I), T & "release")
                .ReadWriteString(Repeat(I), T & "repeat")
                .Comment("")
            Next

        End With
    End Sub

End Class

''' <summary>
''' Homing, travel limit and parking options, stored as two commented sections.
''' </summary>
Public Class c_REF_S

    Public Homed As Boolean = False
    Public Auto_Home As Boolean = False
    ''' <summary>
    ''' Each component of the homing direction is bounded to 0 to 1 by the read/write call, and the
    ''' default sets only the third one.
    ''' </summary>
    Public Dir As _Punkt.Point4D = New _Punkt.Point4D(0, 0, 1, 0)
    Public HomeFeed1 As Double = 20
    Public HomeFeed2 As Double = 3
    Public Back_Off As Double = 5
    Public Precise_Switch As Boolean = True
    Public TravelLimitEnabled As Boolean = False
    ''' <summary>
    ''' Each travel limit component is bounded to 0 to 10000. Homed is not among the stored keys.
    ''' </summary>
    Public TravelLimit As _Punkt.Point4D = New _Punkt.Point4D(1000)
    Public Park_A_Home As Boolean = False
    Public Park_A_Controller_Start As Boolean = False
    Public Park_A_Prog_End As Boolean = False
    Public Park_A_M00 As Boolean = False
    Public Park_Pos As _Punkt.Point4D

    ''' <summary>
    ''' The travel limit (mm, machine coordinates) under the name the command interpreter and the
    ''' tool changer use.
    ''' </summary>
    Public ReadOnly Property LIM As _Punkt.Point4D
        Get
            Return TravelLimit
        End Get
    End Property

    Public Sub IO(s As c_Setting)
        s.Comment("Homing")
        s.ReadWriteBool(Auto_Home, "Home auto")
        s.ReadWritePoint(Dir, "Home dir", 0, 1)
        s.ReadWriteDouble(HomeFeed1, "Home F1", 0.1, 1000)
        s.ReadWriteDouble(HomeFeed2, "Home F2", 0.1, 1000)
        s.ReadWriteDouble(Back_Off, "Home back off")
        s.ReadWriteBool(Precise_Switch, "Home switch precise")
        s.Comment("")

        s.Comment("Travel limit")
        s.ReadWriteBool(TravelLimitEnabled, "Travel limit enabled")
        s.ReadWritePoint(TravelLimit, "Travel limit", 0, 10000)
        s.ReadWriteBool(Park_A_Home, "Park after homing")
        s.ReadWriteBool(Park_A_Controller_Start, "Park after controller start")
        s.ReadWriteBool(Park_A_Prog_End, "Park after CNC program end")
        s.ReadWriteBool(Park_A_M00, "Park after M00 M01")
        s.ReadWritePoint(Park_Pos, "Parking pos")
        s.Comment("")
    End Sub

End Class

''' <summary>
''' Toolbar button visibility, back-off distance, surface scan feed and sound, stored as one
''' section.
''' </summary>
Public Class c_MISC_S

    Public Show_DragK_BTN As Boolean = True
    Public Show_TLS_BTN As Boolean = True
    Public Show_SSCN_BTN As Boolean = True
    Public Show_Home_BTN As Boolean = True
    Public Show_Stop_BTN As Boolean = False

    Public Back_Off_Distance As Double = 1
    Public Surface_Scan_F As Double = 2
    Public Sound As Boolean = True

    Sub IO(S As c_Setting)
        S.Comment("Misc")
        S.ReadWriteBool(Show_DragK_BTN, "Show drag knife button")
        S.ReadWriteBool(Show_TLS_BTN, "Show tool length button")
        S.ReadWriteBool(Show_SSCN_BTN, "Show surface scan button")
        S.ReadWriteBool(Show_Home_BTN, "Show homing button")
        S.ReadWriteBool(Show_Stop_BTN, "Show stop button")
        S.ReadWriteDouble(Back_Off_Distance, "Back off distance")
        S.ReadWriteDouble(Surface_Scan_F, "Surface scan feed")
        S.ReadWriteBool(Sound, "Sound")
        S.Comment("")
    End Sub

End Class

''' <summary>
''' Five spray program slots with pulse, auxiliary output and blow settings. Channel starts at -1
''' and is not stored.
''' </summary>
Public Class SprayProgramSettings

    Public Name() As String
    Public Picture() As String
    Public Text() As String
    Public PulseFrequency() As Double
    Public PulseLength() As Double
    Public Spindle_Sync() As Boolean
    ''' <summary>
    ''' One row of 16 auxiliary output flags per program, created by CreateBool2DArray(5, 16) and
    ''' stored per program with ReadWriteBoolArrayDefault.
    ''' </summary>
    Public AUX_OUTS()() As Boolean
    Public BLOW_OUT() As Integer
    Public BlowInterval() As Double
    Public BlowDuration() As Double
    Public Channel As Integer = -1

    Public Sub New()
        Name = AC_STR(5, "Sprühprogramm ", 1)
        Picture = AC_STR(5, "None")
        Text = AC_STR(5)
        PulseFrequency = CreateDoubleArray(5, 2)
        PulseLength = CreateDoubleArray(5, 10)
        Spindle_Sync = CreateBoolArray(5)
        AUX_OUTS = CreateBool2DArray(5, 16)
        ' Every program's blow output starts at -1.
        BLOW_OUT = CreateIntArray(5, -1)
        BlowInterval = CreateDoubleArray(5, 0)
        BlowDuration = CreateDoubleArray(5, 0)
    End Sub

    ''' <summary>
    ''' True as soon as any program has a picture other than "None".
    ''' </summary>
    Public Function Show() As Boolean
        Return Picture.Any(Function(x) x <> "None")
    End Function

    Public Sub IO(S As c_Setting)

        S.Comment("MMS")

        ' For I = 0 the keys begin with "MMS 1 ", for example "MMS 1 pulse frequency".
        For I = 0 To 4
            Dim T As String = "MMS " & I + 1 & " "
            S.ReadWriteString(Name(I), T & "name")
            S.ReadWriteString(Picture(I), T & "pic")
            S.ReadWriteString(Text(I), T & "text")
            S.ReadWriteDouble(PulseFrequency(I), T & "pulse frequency")
            S.ReadWriteDouble(PulseLength(I), T & "pulse duration")
            S.ReadWriteBool(Spindle_Sync(I), T & "spindle sync")
            S.ReadWriteBoolArrayDefault(AUX_OUTS(I), T & "aux outputs")
            S.ReadWriteDouble(BLOW_OUT(I), T & "blow output")
            S.ReadWriteDouble(BlowInterval(I), T & "blow interval")
            S.ReadWriteDouble(BlowDuration(I), T & "blow duration")
            S.Comment("")
        Next
    End Sub

End Class

''' <summary>
''' Per-output names, pictures, texts, spindle lock value and start/stop flags for 16 outputs.
''' </summary>
Public Class OutputSettings

    Public Name() As String
    Public Pic() As String
    Public Text() As String
    Public Description() As String
    Public Spindle_Lock() As Double
    Public CNC_Lock() As Boolean
    Public Autostart_Calleza() As Boolean
    Public Autostart_CNC() As Boolean
    Public Autostop_Pause() As Boolean
    Public Autostop_End() As Boolean

    Public Sub New()
        Name = AC_STR(16, "Output ", 1)
        ' The first five outputs default to named pictures and the rest to "None".
        Pic = {"Flood", "Mist", "Vac", "Compressor", "Light", "None", "None", "None", "None", "None", "None", "None", "None", "None", "None", "None", "None", "None", "None", "None"}
        Text = AC_STR(16)
        Description = AC_STR(16)
        Spindle_Lock = CreateDoubleArray(16)
        CNC_Lock = CreateBoolArray(16)
        Autostart_Calleza = CreateBoolArray(16)
        Autostart_CNC = CreateBoolArray(16)
        Autostop_Pause = CreateBoolArray(16)
        Autostop_End = CreateBoolArray(16)
    End Sub

    Sub IO(S As c_Setting)

        S.Comment("Outputs")
        ' Only indices 0 to 15 are read or written, with keys from "Output 1 " to "Output 16 ".
        For I = 0 To 15
            Dim T As String = "Output " & I + 1 & " "
            S.ReadWriteString(Name(I), T & "name")
            S.ReadWriteString(Pic(I), T & "pic")
            S.ReadWriteString(Text(I), T & "text")
            S.ReadWriteString(Description(I), T & "description")
            S.ReadWriteDouble(Spindle_Lock(I), T & "spindle lock")
            S.ReadWriteBool(CNC_Lock(I), T & "CNC lock")
            S.ReadWriteBool(Autostart_Calleza(I), T & "autostart Calleza")
            S.ReadWriteBool(Autostart_CNC(I), T & "autostart CNC start")
            S.ReadWriteBool(Autostop_Pause(I), T & "autostop CNC pause")
            S.ReadWriteBool(Autostop_End(I), T & "autostop CNC end")
            S.Comment("")
        Next
    End Sub

End Class

End Namespace
