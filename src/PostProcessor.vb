' Holds the settings that shape generated CNC program text: the file extension, the text blocks
' inserted at program, operation, tool-change and laser up/down points, coolant codes, the
' per-axis coordinate formats, the four motion commands, and the encoding and character rules.
' SyncSettings moves every value between the fields and a settings file or preset text through
' c_Setting, with R True meaning read. SyncDialog moves the same values between the fields and
' PostProcessorDialog. Open and Preset load a preset and then apply the Calleza and locked units.
' Replacelist stays Nothing until Init_Replace_List builds it from Replace_Chars.
Imports Calleza.ControlFactory
Namespace Calleza
Public Class PostProcessor
    Public Endung As String = "nc"
    Public ExternalPostProcessor As String = ""
    Public Use_Arcs As Boolean = True
    Public IJRelative As Boolean = True
    Public TXT_Prog_Start As String = ""
    Public TXT_Prog_End As String = ""
    Public TXT_Object_Start As String = ""
    Public TXT_Tool_Change As String = ""
    Public TXT_B_DN As String = ""
    Public TXT_A_DN As String = ""
    Public TXT_B_UP As String = ""
    Public TXT_A_UP As String = ""
    Public B_DN_Always As Boolean = False
    Public A_DN_Always As Boolean = False
    Public B_UP_Always As Boolean = False
    Public A_UP_Always As Boolean = False
    Public TXT_Cool_Flood_on As String = ""
    Public TXT_Cool_Flood_off As String = ""
    Public TXT_Cool_Mist_on As String = ""
    Public TXT_Cool_Mist_off As String = ""
    Public CoordX As New c_Coordinate("X")
    Public CoordY As New c_Coordinate("Y")
    Public CoordZ As New c_Coordinate("Z")
    Public CoordI As New c_Coordinate("I")
    Public CoordJ As New c_Coordinate("J")
    Public CoordF As New c_Coordinate("F")
    Public CoordS As New c_Coordinate("S")
    Public CoordN As New c_Coordinate("N")
    Public PlotAxisZ As Boolean = False
    Public ZUpCode As String = ""
    Public ZDownCode As String = ""
    Public RapidFeedXY As String = ""
    Public RapidFeedZ As String = ""
    Public N_Start As Integer = 1
    Public Commands() As String = {"", "", "", ""}
    Public CMD_Order As Byte = 1
    Public CMD_Repeat As Boolean = True
    Public Encoder As TextEncoding = TextEncoding.ASCII
    Public Delimiter As String = " "
    Public Decimal_Point As String = "."
    Public Line_End As String = ""
    Public Replace_Chars As String = ""
    Public Lock_Units As Boolean = False
    ''' <summary>
    ''' Filled only by Init_Replace_List; it is Nothing until that runs.
    ''' </summary>
    Public Replacelist As List(Of Tuple(Of String, String))
    Public Special_Formatter As SerialFormat = SerialFormat.Off
    Public Msg As String = ""

    Sub SyncSettings(Datei As String, R As Boolean, Optional Preset As String = "")
        ' Reading always proceeds. Writing proceeds only when Dont_Save is off and
        ' CAM_Setup_Changed is set, so Save is a no-op for an unchanged setup.
        If Not (R OrElse Not Dont_Save AndAlso CAM_Setup_Changed) Then Exit Sub
        Dim S As New c_Setting(Datei, R, Preset, Sprache_Basis.LNG, False)
        If R Then
            If S.ReadString("Preload") <> "" Then
                ' Each semicolon-separated entry names a resource preset. It is loaded through a
                ' recursive read before this source's own values are read, so those values are
                ' applied after the preloaded ones.
                For Each T As String In Split_Str(S.ReadString("Preload"), ";", False, False)
                    Debugging.DebugPrint("Preload", T, "", "", "", "", "", "", "", "", "", "")
                    SyncSettings("", R, Get_Res_Str(T))
                Next
            End If
        End If
        With S
            .ReadWriteEnum(Length_CNC, "Length unit CNC", c_Units.U_Längen, Unit2.mm)
            .ReadWriteEnum(Feed_CNC, "Feed unit CNC", c_Units.U_Vorschub, Unit2.mm_min)
            .ReadWriteString(Endung, "File extension")
            .ReadWriteString(ExternalPostProcessor, "External postprocessor")
            .ReadWriteBool(Use_Arcs, "Use arcs")
            .ReadWriteBool(IJRelative, "I/J relative")
            .ReadWriteString(TXT_Prog_Start, "Program start")
            .ReadWriteString(TXT_Prog_End, "Program end")
            .ReadWriteString(TXT_Object_Start, "Operation start")
            .ReadWriteString(TXT_Tool_Change, "Tool change")
            .ReadWriteString(TXT_B_DN, "Laser before down")
            .ReadWriteBool(B_DN_Always, "All tools before down")
            .ReadWriteString(TXT_A_DN, "Laser after down")
            .ReadWriteBool(A_DN_Always, "All tools after down")
            .ReadWriteString(TXT_B_UP, "Laser before up")
            .ReadWriteBool(B_UP_Always, "All tools before up")
            .ReadWriteString(TXT_A_UP, "Laser after up")
            .ReadWriteBool(A_UP_Always, "All tools after up")
            .ReadWriteString(TXT_Cool_Mist_on, "Mist coolant on")
            .ReadWriteString(TXT_Cool_Mist_off, "Mist coolant off")
            .ReadWriteString(TXT_Cool_Flood_on, "Flood coolant on")
            .ReadWriteString(TXT_Cool_Flood_off, "Flood coolant off")
            ' Each coordinate reads or writes its own keys through the same c_Setting object, in
            ' the fixed order X, Y, Z, I, J, F, S, N.
            For Each C As c_Coordinate In {CoordX, CoordY, CoordZ, CoordI, CoordJ, CoordF, CoordS, CoordN}
                C.SerializeSettings(S)
            Next
            .ReadWriteBool(PlotAxisZ, "Plot axis Z")
            .ReadWriteString(ZUpCode, "Up Z")
            .ReadWriteString(ZDownCode, "Down Z")
            .ReadWriteString(RapidFeedXY, "Rapid feed XY")
            .ReadWriteString(RapidFeedZ, "Rapid feed Z")
            .ReadWriteDouble(N_Start, "Initial value N", Double.MinValue, Double.MaxValue, False)
            ' Index 0 to 3 hold the rapid, linear, clockwise-arc and counterclockwise-arc
            ' commands; SyncDialog relies on the same indexing.
            .ReadWriteString(Commands(0), "Command rapid move")
            .ReadWriteString(Commands(1), "Command linear move")
            .ReadWriteString(Commands(2), "Command clockwise arc")
            .ReadWriteString(Commands(3), "Command counterclockwise arc")
            .ReadWriteDouble(CMD_Order, "Command order", Double.MinValue, Double.MaxValue, False)
            .ReadWriteBool(CMD_Repeat, "Command repeat")
            .ReadWriteEnum(Encoder, "Encoder", Nothing, Nothing)
            .ReadWriteString(Delimiter, "Delimiter")
            .ReadWriteString(Decimal_Point, "Decimal point")
            .ReadWriteString(Line_End, "Line end")
            .ReadWriteString(Replace_Chars, "Character replacements")
            .ReadWriteBool(Lock_Units, "Lock units")
            ' Reading resets the formatter to Off first, so the value read does not start from
            ' whatever an earlier load left in the field.
            If R Then Special_Formatter = SerialFormat.Off
            .ReadWriteEnum(Special_Formatter, "Special formatter", Nothing, Nothing)
            ' Msg is only ever read, never written, so a message can come from a preset but is
            ' never saved to the user's file.
            If R Then .ReadWriteString(Msg, "Message")
            ' Save runs in both directions, after every key has been visited.
            .Save()
        End With
    End Sub
    ''' <summary>
    ''' Without a saved settings file, the built-in default preset loads with Calleza units and
    ''' then the preset name is cleared. The clearing must follow Open, which sets the name to
    ''' "Calleza".
    ''' </summary>
    Sub New()
        ' This path calls SyncSettings directly rather than Open, so neither the Calleza units nor
        ' the Lock_Units override is applied to a saved settings file.
        If File_Exists(AppPaths.Datei.Settings_PP) Then
            SyncSettings(AppPaths.Datei.Settings_PP, True, "")
        Else
            Open("", My.Resources.PP_Default, True)
            Steuerungspreset = ""
        End If
    End Sub
    Sub Open(Datei As String, Preset As String, Calleza As Boolean)
        Msg = ""
        SyncSettings(Datei, True, Preset)
        ' Calleza units replace the units just read.
        If Calleza Then
            Steuerungspreset = "Calleza"
            Length_CNC = Length_Calleza
            Feed_CNC = Feed_Calleza
        End If
        ' Runs last, so a locked unit setting wins over both the file and the Calleza units.
        If Lock_Units Then Length_CNC = Unit2.mm
    End Sub
    Sub Save(Datei As String)
        SyncSettings(Datei, False, "")
    End Sub
    Sub SyncDialog(R As Boolean)
        ' R True copies control values into the fields; R False fills the controls from the
        ' fields.
        For Each C As c_Coordinate In {CoordX, CoordY, CoordZ, CoordI, CoordJ, CoordF, CoordS, CoordN}
            C.RW_Controls(R)
        Next
        For i As Integer = 0 To 3
            ' Controls are found by name: i = 0 builds "PP_EDT_CMD_G00" for Commands(0), up to
            ' "PP_EDT_CMD_G03" for Commands(3).
            S(PostProcessorDialog, "PP_EDT_CMD_G0" & i, Commands(i), R)
        Next
        With PostProcessorDialog
            T(.LeftCncList, Length_CNC, R)
            T(.FrontCncList, Feed_CNC, R)
            S(.PP_EDT_Extension, Endung, R)
            S(.ExtPpTextBox, ExternalPostProcessor, R)
            ' After reading, the external postprocessor path is kept only when Strings.Enthält
            ' finds ".exe" in it and File_Exists finds the file; otherwise it is cleared.
            If R Then If Not (Strings.Enthält(ExternalPostProcessor, ".exe") AndAlso File_Exists(ExternalPostProcessor)) Then ExternalPostProcessor = ""
            S(.PP_EDT_Prog_Start, TXT_Prog_Start, R)
            S(.PP_EDT_Prog_End, TXT_Prog_End, R)
            S(.PP_EDT_Operation_Start, TXT_Object_Start, R)
            S(.PP_EDT_Tool_Change, TXT_Tool_Change, R)
            S(.PP_EDT_Cool_Mist_On, TXT_Cool_Mist_on, R)
            S(.PP_EDT_Cool_Mist_Off, TXT_Cool_Mist_off, R)
            S(.PP_EDT_Cool_Flood_On, TXT_Cool_Flood_on, R)
            S(.PP_EDT_Cool_Flood_Off, TXT_Cool_Flood_off, R)
            S(.PP_EDT_Laser_B_DN, TXT_B_DN, R)
            B(.PP_CHK_Laser_B_DN, B_DN_Always, R)
            S(.PP_EDT_Laser_A_DN, TXT_A_DN, R)
            B(.PP_CHK_Laser_A_DN, A_DN_Always, R)
            S(.PP_EDT_Laser_B_UP, TXT_B_UP, R)
            B(.PP_CHK_Laser_B_UP, B_UP_Always, R)
            S(.PP_EDT_Laser_A_UP, TXT_A_UP, R)
            B(.PP_CHK_Laser_A_UP, A_UP_Always, R)
            B(.PP_CHK_Use_Arcs, Use_Arcs, R)
            B(.PP_CHK_IJ_Relative, IJRelative, R)
            V(.PP_UD_CMD_Order, CMD_Order, R)
            B(.PP_CHK_CMD_Repeat, CMD_Repeat, R)
            X(.PP_LST_Encoder, Encoder, R)
            S(.PP_EDT_Delimiter, Delimiter, R)
            S(.PP_EDT_Decimal, Decimal_Point, R)
            S(.PP_EDT_Line_End, Line_End, R)
            S(.PP_EDT_Char_Replace, Replace_Chars, R)
            B(.PP_CHK_Up_Down_Z, PlotAxisZ, R)
            S(.UpZTextBox, ZUpCode, R)
            S(.PP_EDT_Down_Z, ZDownCode, R)
            S(.FrontG00TextBox, RapidFeedXY, R)
            S(.FrontG00ZTextBox, RapidFeedZ, R)
            V(.PP_UD_Start_N, N_Start, R)
            T(.PP_LST_Special_Formatter, Special_Formatter, R)
        End With
    End Sub
    Sub Init_Replace_List()
        ' The list is rebuilt from scratch on each call, so pairs from an earlier Replace_Chars
        ' don't survive.
        Replacelist = New List(Of Tuple(Of String, String))
        ' Replace_Chars holds one rule per CRLF-separated line. Lines without a "|" are dropped,
        ' and each remaining line is split at its "|" by Bis_First and Ab_First into a pair.
        For Each T As String In Split_Str(Replace_Chars, vbCrLf, False, False).Where(Function(x) x.Contains("|") AndAlso x <> "")
            Replacelist.Add(New Tuple(Of String, String)(Bis_First(T, "|"c, False), Ab_First(T, "|"c, False)))
        Next
    End Sub
    ''' <summary>
    ''' Only the preset named "Calleza" loads with Calleza units. Open clears the message before
    ''' loading, so only this preset's message is shown.
    ''' </summary>
    Sub Preset(Name As String, Tag As String)
        ' The name is set before Open; Open overwrites it only with "Calleza", which is the same
        ' value in that case.
        Steuerungspreset = Name
        ' Tag is a resource key whose string holds the preset text passed to Open.
        Open("", My.Resources.ResourceManager.GetString(Tag), Name = "Calleza")
        If Msg <> "" Then MessageDialog.MSG(Msg, Nothing, True)
    End Sub
    Function Is2D() As Boolean
        ' A disabled Z axis, or Z plotted as up/down codes, counts as 2D. For example, Enable True
        ' with PlotAxisZ False returns False.
        Return Not CoordZ.Enable OrElse PlotAxisZ
    End Function
End Class
End Namespace
