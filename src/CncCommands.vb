' Holds the CNC settings groups as public fields, stores them and the machine state through
' c_Setting, and interprets console command lines. OS_Settings passes one c_Setting to every group
' in a fixed order and rebuilds FW from MECH after reading. OS_State does the same for the screen,
' the loaded tool and the tool changer's tools and sockets. CMD_EXEC normalises a line and tries
' specialised interpreters in order. Anything not consumed there is split into tokens, and the
' axis tokens add up into a single relative move.
Option Compare Binary
Option Explicit On
Option Strict On
Imports System
Imports System.Drawing
Imports System.Math

Namespace Calleza
Partial Public Class CncCommands

#Region "Settings"
    ''' <summary>
    ''' OS_Settings fills these groups in place through their IO methods and never replaces the
    ''' objects; only FW is reassigned.
    ''' </summary>
    Public ATC As New ToolChanger
    Public TLS As New ToolLengthSensorSettings
    Public HR As New PendantSettings
    Public GP As New GamepadSettings
    Public IP As New InputSettings
    Public MKB As New KeyboardMouseSettings
    Public MA As New MacroSettings
    Public REF As New c_REF_S
    Public MISC As New c_MISC_S
    Public MMS As New SprayProgramSettings
    Public OP As New OutputSettings
    Public FM As New SpindleSettings
    Public TP As New TouchPlateSettings
    Public WC As New WebcamSettings
    Public SNS As New SensorSettings
    Public MECH As New MechanicsSettings
    ''' <summary>
    ''' Hot-wire plate cutting (the EPP panel of the CNC window).
    ''' </summary>
    Public EDM As New EdmSettings
    ''' <summary>
    ''' Rebuilt from MECH.Firmware whenever OS_Settings reads.
    ''' </summary>
    Public FW As New FirmwareConfig(FirmwareVariant.None)
    ''' <summary>
    ''' The serial port of the controller, e.g. "COM3" or "/dev/ttyUSB0".
    ''' </summary>
    Public Port As String = ""
    ''' <summary>
    ''' OS_Settings writes only while this is set.
    ''' </summary>
    Public Save_Settings As Boolean = False

    ''' <summary>
    ''' ATC under the name the command interpreter uses.
    ''' </summary>
    Public ReadOnly Property ToolChanger As ToolChanger
        Get
            Return ATC
        End Get
    End Property
    ''' <summary>
    ''' TLS under another name; inside this class it keeps apart from the global tool library TLS.
    ''' </summary>
    Public ReadOnly Property ToolSetter As ToolLengthSensorSettings
        Get
            Return TLS
        End Get
    End Property

    ''' <summary>
    ''' Reads (R True) or writes "Settings CNC.txt" or another file D; a Preset text takes the
    ''' place of the file, Subkey selects its section. A file that does not exist reads as the
    ''' CNC_Base_Config resource.
    ''' </summary>
    Public Sub OS_Settings(D As String, R As Boolean, Preset As String, Subkey As String)
        ' Reading always proceeds, but writing is skipped unless Save_Settings is set.
        If Not R AndAlso Not Save_Settings Then Exit Sub
        ' The built-in resource text stands in only when reading with no Preset and a missing
        ' file; a given Preset wins even if the file exists.
        If R AndAlso Preset = "" AndAlso Not File_Exists(D) Then Preset = Get_Res_Str("CNC_Base_Config")
        Dim S As New c_Setting(D, R, Preset, Subkey, False)
        ' If the type check fails, no group is touched and S.Save is not reached.
        If Not S.CheckType("CNC Settings") Then Exit Sub
        S.ReadWriteString(Port, "Port")
        MECH.IO(S)
        ' MECH has to be read first because FW is rebuilt from the firmware MECH has just loaded;
        ' writing leaves FW as it is.
        If R Then FW = New FirmwareConfig(MECH.Firmware)
        ' Outputs come before the tool changer, whose IO gives the tool release output a spindle
        ' lock.
        OP.IO(S)
        ATC.IO(S)
        TLS.IO(S)
        HR.IO(S)
        GP.IO(S)
        IP.IO(S)
        MKB.IO(S)
        MA.IO(S)
        REF.IO(S)
        MISC.IO(S)
        MMS.IO(S)
        FM.IO(S)
        TP.IO(S)
        WC.IO(S)
        SNS.IO(S)
        ' EDM goes through SaveLoad rather than IO, but uses the same c_Setting.
        EDM.SaveLoad(S)
        ' Init runs only after reading, once SNS.IO has filled the sensor settings.
        If R Then SNS.Init()
        S.Save()
    End Sub

    ''' <summary>
    ''' Reads (R True) or writes "State CNC.txt": the window, the tool in the spindle, the tool
    ''' changer's tools and sockets.
    ''' </summary>
    Public Sub OS_State(D As String, R As Boolean)
        ' There is no preset or subkey, and unlike OS_Settings, writing here is not gated by
        ' Save_Settings.
        Dim S As New c_Setting(D, R, "", "", False)
        Bildschirm.IO_Screen(S)
        S.ReadWriteDouble(ATC.Tool, "ATC tool")
        ' Tools and then sockets persist themselves into the same c_Setting as the screen and the
        ' tool number.
        For Each T As c_ATC_Tool In ATC.Tools
            T.Persist(S)
        Next
        For Each So As c_ATC_Socket In ATC.Sockets
            So.Persist(S)
        Next
        S.Save()
    End Sub
#End Region

    ''' <summary>
    ''' Returns True when an early branch fully handles the line, including empty lines. Returns
    ''' False on bracket or assignment errors and after the general token pass.
    ''' </summary>
    Private Function CMD_EXEC(S As String) As Boolean
        ' The line is cut at ';' and its spacing is normalised before any check.
        S = Remove_Space_Around(Remove_Double_Spaces(Bis_One_Of(S, {";"c}, False)), "=").Trim


        If Enthält_offene_Klammern(S) Then MessageDialog.MSG("MSG_CMD_OPEN_BRACKETS", {S}, False) : Return False


        If S = "" Then Return True
        ' Org_S keeps the original case for the WAIT KEY message, because S is upper-cased next.
        Dim Org_S = S
        S = S.ToUpperInvariant

        ' Internal commands are tried first, on the upper-cased text and before variables are
        ' inserted.
        If CMD_Intern(S) Then Return True

        ' Assignment form: in "<A>=2*3", VAR is "A" and Math_Vars("A") gets the value of "2*3".
        ' Names are stored upper-cased, and a '<' line without ">=" is reported as invalid.
        If S.StartsWith("<") Then
            Dim VAR = Zwischen(S, "<", ">=", 0, 0)
            If VAR <> "" Then
                Math_Vars(VAR) = Matheval(Remove(S, "<" & VAR & ">="), Unit2.None, 0, False)
                Return True
            End If
            MessageDialog.MSG("CMD_EXEC_CMD_INVALID", {S}, False)
            Return False
        End If


        ' Substitution happens only after the assignment branch, so an assignment's left side is
        ' never replaced.
        Insert_Vars(S)

        If Strings.Gleich(S, "DEBUG") Then dlg_Debugger.Show() : Return True

        ' Outputs, spray program and macros are tried in that order, and the first valid one ends
        ' the command.
        If CMD_Is_Output(S, False, GCodeCommand.GXX).Valid Then Return True
        If CMD_is_MMS(S, False, GCodeCommand.GXX).Valid Then Return True
        If CMD_is_Macro(S) Then Return True


        ' These branches, and ATC RESET below, do not return, so the same line still reaches the
        ' later checks and the token loop.
        If Begins_With(S, "WAIT TIME") Then CMD_Wait_ms(CInt(Number_After_CMD(S, "WAIT TIME", 1)), True, "", False)
        If Begins_With(S, "WAIT KEY") Then CMD_Wait_Key(CMD_Extract_ARG(Org_S, "MSG", True), False)
        If Strings.Gleich(S, "SHORTEN SOFTLIMIT VIOLATIONS") Then Shorten_Softlimit_Violations = True
        If Strings.Gleich(S, "ABORT SOFTLIMIT VIOLATIONS") Then Shorten_Softlimit_Violations = False

        If Strings.Gleich(S, "ATC RESET") Then ToolChanger.Reset_Tool_List() : ToolChanger.Reset_Socket_List() : CncWindow.Update_Tool_List(False)

        If S.StartsWith("GO") Then
            Dim jum = Remove(S, "GO").Trim
            ' A number is a one-based line: "GO 12" jumps to code line index 11. Any other text is
            ' searched as a keyword.
            If IsNumeric(jum) Then CncWindow.Goto_Codeline(ParseInteger(jum, 0) - 1) : Return True
            Goto_Keyword({jum}, 1) : Return True
        End If

        ' Unlike WAIT KEY, the message shown here is the upper-cased text.
        If S.StartsWith("MSG ") Then CMD_Wait_Key(Remove(S, "MSG ").Trim, False) : Return True


        If Begins_With(S, {"WAIT INPUT", "WARTE EINGANG"}) Then CMD_Wait_Input(CMD_Input_Number(S), CMD_On_Off(S), "", False, -1, "") : Return True
        If Begins_With(S, {"ESCAPE IF INPUT", "ABBRECHEN FALLS EINGANG"}) Then
            ' ESC is set when the input bit's clear state equals CMD_On_Off(S). A negative input
            ' number skips the test, and both outcomes return True.
            If CMD_Input_Number(S) > -1 AndAlso UInt32Bits.IsBitClear(State.INP, CByte(CMD_Input_Number(S))) = CMD_On_Off(S) Then ESC = True : Return True
            Return True
        End If

        If Begins_With(S, {"NULLPUNKT ZURÜCK", "ORIGIN BACK"}) Then Restore_Origin(True) : Return True
        ' This must come before the plain NP/ORIGIN branch, whose keywords are prefixes of these.
        If Begins_With(S, {"NP OFFSET", "NULLPUNKT OFFSET", "ORIGIN OFFSET"}) Then
            S = Remove(S, {"NP OFFSET", "NULLPUNKT OFFSET", "ORIGIN OFFSET"}).Trim
            For A = Axis.X To Axis.Z
                ' Each axis takes the space-separated part at its axis index; missing parts give
                ' 0.
                Antastoffset(A) = SplitPartAsDouble(S, A, " "c, 0)
            Next
            Return True
        End If


        If Begins_With(S, {"NP", "NULLPUNKT", "ORIGIN"}) Then
            S = Remove(S, {"NP", "NULLPUNKT", "ORIGIN"}).Trim
            For A = Axis.X To Axis.Z
                ' Double.MinValue marks an omitted part, so only the axes that are given get a new
                ' position.
                If SplitPartAsDouble(S, A, " "c, Double.MinValue) <> Double.MinValue Then Set_Pos(A, CInt(Abs_Pos()(A) - MM2S(SplitPartAsDouble(S, A, " "c, Double.MinValue), A)), False, True)
            Next
            Return True
        End If

        'Bewegungsbefehle
        Dim Need_Move = False
        ' Need_Move_P collects relative step offsets from all tokens for one move at the end.
        ' Z_POS is the displayed position, either absolute or relative, that "A" tokens are
        ' measured from.
        Dim Need_Move_P As _Punkt.Point4D = Nothing
        Dim Z_POS = Pos
        If Display_Abs Then Z_POS = Abs_Pos()
        For Each Befehl In Split_CMDs(S)
            Dim CMD = Split_CMD_Value(Befehl)

            ' Only these commands start a move; for example "X=" only sets the position.
            If ContainsAnyOf(CMD.CMD, {"X", "Y", "Z", "H", "U", "R", "D", "AX", "AY", "AZ", "AZMIN", "MX", "MY", "MZ", "MZMIN", "XY", "XYZ"}) Then Need_Move = True

            For A = Axis.X To Axis.Z
                Select Case CMD.CMD
                    Case A.ToString : Need_Move_P(A) = CMD.Steps(A)
                    ' "AX" targets a displayed position: with Z_POS.X at 100 steps and a target of
                    ' 250, the offset is 150. "MX" does the same against Abs_Pos.
                    Case "A" & A.ToString : Need_Move_P(A) = CMD.Steps(A) - Z_POS(A)
                    Case "M" & A.ToString : Need_Move_P(A) = CMD.Steps(A) - Abs_Pos()(A)
                    Case A.ToString & "=" : Set_Pos_MM(A, CMD.Length, True, False)
                End Select
            Next

            Select Case CMD.CMD
                ' H/U always raise Z by the magnitude and R/D always lower it. AZMIN/MZMIN only
                ' move upward, giving 0 when the target lies below.
                Case "H", "U" : Need_Move_P.Z = mathematik.Abs(CMD.Steps.Z)
                Case "R", "D" : Need_Move_P.Z = -mathematik.Abs(CMD.Steps.Z)
                Case "AZMIN" : Need_Move_P.Z = mathematik.Max(CMD.Steps.Z - Z_POS.Z, 0.0#)
                Case "MZMIN" : Need_Move_P.Z = mathematik.Max(CMD.Steps.Z - Abs_Pos.Z, 0.0#)

                ' These replace the whole offset and drop earlier axis tokens. For XYZ with
                ' Z_POS.Z 400 and a value of 200, the Z offset is -400+200 = -200, ending 200
                ' above the origin.
                Case "XY" : Need_Move_P = New _Punkt.Point4D(-Z_POS.X, -Z_POS.Y, 0.0#, 0.0#)
                Case "XYZ" : Need_Move_P = New _Punkt.Point4D(-Z_POS.X, -Z_POS.Y, (-Z_POS.Z) + mathematik.Abs(CMD.Steps.Z), 0.0#)

                Case "P", "PARKEN", "PARK" : Parken(False)
                Case "NZ" : MA_M(Scan_Nullpunkt, Double.MinValue, -1, False, False, -1)

                Case "LV", "LF" : MM_M(0, 0, Double.MinValue, Feed, False, False, -1, False, False, True)
                Case "RV", "RF" : MM_M(REF.LIM.X, 0, Double.MinValue, Feed, False, False, -1, False, False, True)
                Case "LH", "LB" : MM_M(0, REF.LIM.Y, Double.MinValue, Feed, False, False, -1, False, False, True)
                Case "RH", "RB" : MM_M(REF.LIM.X, REF.LIM.Y, Double.MinValue, Feed, False, False, -1, False, False, True)
                Case "LVO", "LFU" : MM_M(0, 0, REF.LIM.Z, Feed, False, False, -1, False, False, True)
                Case "RVO", "RFU" : MM_M(REF.LIM.X, 0, REF.LIM.Z, Feed, False, False, -1, False, False, True)
                Case "LHO", "LBU" : MM_M(0, REF.LIM.Y, REF.LIM.Z, Feed, False, False, -1, False, False, True)
                Case "RHO", "RBU" : MM_M(REF.LIM.X, REF.LIM.Y, REF.LIM.Z, Feed, False, False, -1, False, False, True)
                Case "ZMAX" : MM_M(REF.LIM.Z - mathematik.Abs(CMD.Length), Axis.Z, -1, False, False, -1, False, False, True)

                ' The move runs after the loop, so an F token anywhere on the line sets the feed
                ' for it.
                Case "F" : Feed = CMD.Feed
                Case "FM", "FMAX" : Feed = CNC.Ramp_Maxfeed
                Case "S", "RPM" : Spindle_SET(SPINDLE_ON, CMD.Raw, True, False)

                Case "ON", "AN" : Spindle_SET(True, -1, True, False)
                Case "OFF", "AUS" : Spindle_SET(False, -1, True, False)

                Case "NULL", "ZERO" : Zero_All(False, False)
                Case "ABS" : Display_Abs = True : CncWindow.Set_Display_Color(Color.Crimson) : Clipboard_Set("X" & FormatValue(Abs_Pos().InMillimeters.X, Unit2.Length, "", False, -1, False, False, "") & " Y" & FormatValue(Abs_Pos().InMillimeters.Y, Unit2.Length, "", False, -1, False, False, "") & " Z" & FormatValue(Abs_Pos().InMillimeters.Z, Unit2.Length, "", False, -1, False, False, ""))
                Case "REL" : Display_Abs = False : CncWindow.Set_Display_Color(Color.Black)

                Case "START" : CncWindow.Goto_Codeline(0)
                Case "NEXT", "WEITER", "N", "W" : Goto_Keyword({"Nr.", "No."}, +1)
                Case "BACK", "ZURÜCK", "B" : Goto_Keyword({"Nr.", "No."}, -1)

                Case "MIRRORX", "SPIEGELX" : Mirror_Rotate(-1, +1, Double.MinValue)
                Case "MIRRORY", "SPIEGELY" : Mirror_Rotate(+1, -1, Double.MinValue)
                Case "ROTATE", "DREHEN" : Mirror_Rotate(0, 0, CMD.Raw)

                Case "PAUSE" : CMD_Wait_ms(CInt(CMD.Raw), True, "", False)
                Case "PWM" : Set_PWM(CMD.Raw)

                Case "HOME", "REFERENZFAHRT" : Home()
                Case "REF" : Home_Set()

                Case "T" : ToolChanger.Load_Tool(False, CMD.Raw, False, False)
                Case "WLM", "TLM" : ToolSetter.Tool_Measure(False, True, False, False)

                Case "WLSPOS", "TLSPOS" : If _Punkt.IsDefined(ToolSetter.Pos) Then Goto_Abs_Pos(ToolSetter.Pos, "GOTO_TLS", 0, Nothing, 0.01)
                Case "WWPOS", "TCPOS" : If _Punkt.IsDefined(ToolChanger.Pos_Man) Then Goto_Abs_Pos(ToolChanger.Pos_Man, "TC_Pos", 0, Nothing, 0.01)

                ' RUN only requests the program start and empties the command queue.
                Case "RUN" : Req_Prog_Start = True : CMD_Queue.Clear()
            End Select
        Next
        ' The summed offsets are rounded to whole steps and sent as a single relative move at the
        ' current Feed.
        If Need_Move Then M_R(CInt(Need_Move_P.X), CInt(Need_Move_P.Y), CInt(Need_Move_P.Z), Feed, False, False, -1, False, False, True)
        ' Even a fully executed token line returns False here.
        Return False
    End Function

End Class
End Namespace
