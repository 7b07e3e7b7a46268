Namespace Calleza
''' <summary>
''' The CNC window, the main form of the CNC program: the machine view (CNC_Anzeige), the position,
''' feed and speed fields, the overrides, the command line, the program list and the buttons. The
''' buttons report through Global_Events.Change and are handled in _C by their ControlText. Modus
''' is the open part of the window (a probing mode, the surface scan, the tool list or levelling);
''' CNC closes it.
''' </summary>
Partial Public Class CncDialog
    Inherits DialogBase

#Region "Variablen"
    ''' <summary>
    ''' The open part of the window; its button shows as active.
    ''' </summary>
    Public Modus As CalibrationAction = CalibrationAction.CNC
    ''' <summary>
    ''' Direction (unit vector) that the mouse wheel moves along: the direction of the last jog by
    ''' keyboard or mouse pad. A list or slider that takes the wheel sets it to Nothing, so the wheel
    ''' moves nothing until the next jog.
    ''' </summary>
    Public Wheel_Dir As _Punkt.Point4D
    ''' <summary>
    ''' Keyboard jogging (D_* hotkeys) is on.
    ''' </summary>
    Public Keyboard_Active As Boolean = False
    ''' <summary>
    ''' Index into MKB.FeedLevels and MKB.MouseWheelLevels, chosen with the hotkeys S1 to S5.
    ''' </summary>
    Public Speed_Level As Integer = 0
    ''' <summary>
    ''' Set by the Play button while a program runs; the program run holds while it is set.
    ''' </summary>
    Public Prog_Pause As Boolean = False
    ''' <summary>
    ''' The spray (MMS) override in percent, from the slider CNC_SLD_MMS.
    ''' </summary>
    Public MMS_OVR As Double = 100
    ''' <summary>
    ''' The hot-wire plate cutting panel (CNC_PNL_EPP) is shown; the command line word "EPP" switches
    ''' it.
    ''' </summary>
    Public EPP_Modus As Boolean = False
    ''' <summary>
    ''' The program file shown in CNC_LST_Code.
    ''' </summary>
    Public Prog_Datei As String = ""

    Private WithEvents T_Status As Timer
    Private Layout_Ready As Boolean = False
    Private Tastatur_Busy As Boolean = False
    Private Status_Ticks As Integer = 0
    Private Dir_NC As String = ""
    Private Last_P As _Punkt.Point4D
    ' The program path drawn once into a bitmap; redrawn when the program or the size changes.
    Private Anzeige_BMP As Bitmap = Nothing
    Private Anzeige_NC As Object = Nothing
    Private Anzeige_Count As Integer = -1
    Private Anzeige_S, Anzeige_OX, Anzeige_OY As Double
    ' The part of the view between the left column and the button column, where the program is fitted.
    Private Anzeige_Rect As Rectangle = Rectangle.Empty
    ' The gamepad poller, while the window is open and the gamepad is enabled (GP).
    Private Gamepad As c_Gamepad = Nothing
#End Region

#Region "Start und Ende"
    Public Sub New()
        ' Dieser Aufruf ist für den Windows Form-Designer erforderlich.
        InitializeComponent()
        ' The program creates this form only through My.Forms (MainForm, CncDialog.X), so this is
        ' the default instance and CncWindow calls reach the same form as the default-instance calls.
        CncWindow = Me
        T_Status = New Timer(components) With {.Interval = 100}
    End Sub

    Private Sub _L() Handles MyBase.Load
        ' Removing before adding keeps one subscription each.
        RemoveHandler Global_Events.Change, AddressOf _C
        AddHandler Global_Events.Change, AddressOf _C
        RemoveHandler Global_Events.Translate, AddressOf Layout_CNC
        AddHandler Global_Events.Translate, AddressOf Layout_CNC
        ' The view covers the whole window, so it takes the dropped files too.
        CNC_Anzeige.AllowDrop = True
        Restore_Screen(Me, 1)
    End Sub

    Private Sub _SN() Handles MyBase.Shown
        ' The CNC program has no main window, whose start would end the start-up state.
        If CNC_Only Then Startup = False
        Layout_Ready = True
        Layout_CNC()
        Set_Display_Color(PickColor(CNC.Display_Abs, Color.Crimson, Color.Black))
        Update_Tool_List(False)
        CNC.Init()
        If CNC.GP.Enabled Then Gamepad = New c_Gamepad(False)
        ' A program sent by the CAM program comes before the file of the command line.
        If Not Check_Autoload() Then Open_File(AppPaths.CMDL_Open_File)
        ' "SETUP" on the command line opens the settings once the window is ready.
        If AppPaths.CMDL_Open_Setup Then CncSettingsDialog.Anzeigen(Me, False, False)
        T_Status.Start()
    End Sub

    Private Sub _RS() Handles Me.Resize
        Layout_CNC()
    End Sub

    ''' <summary>
    ''' Stops a running job, stores the window, the state (tools) and changed settings, and ends the
    ''' connection.
    ''' </summary>
    Private Sub _FC(o As Object, e As FormClosingEventArgs) Handles Me.FormClosing
        T_Status.Stop()
        If Gamepad IsNot Nothing Then Gamepad.Stopp()
        If Not CNC.Modus(ControlMessage.Frei) Then ESC = True
        Save_Screen(Me, 1)
        CNC.OS_State(AppPaths.Datei.State_CNC, False)
        CNC.OS_Settings(AppPaths.Datei.Settings_CNC, False, "", "")
        CNC.Stoppen(True)
    End Sub

    Private Sub _FCD() Handles Me.FormClosed
        RemoveHandler Global_Events.Change, AddressOf _C
        RemoveHandler Global_Events.Translate, AddressOf Layout_CNC
    End Sub
#End Region

#Region "Layout"
    Private Function Is_AT(M As CalibrationAction) As Boolean
        Return M.ToString.StartsWith("AT_")
    End Function

    ''' <summary>
    ''' Places and shows the controls for Modus; what is not placed is hidden. Left: positions, F
    ''' and S, the sliders, the command line, the spindle and stop buttons and the mouse pad. Right:
    ''' the button column, and left of it the open part. Beside the left column: the program list
    ''' with the Play button. The machine view fills the window behind them.
    ''' </summary>
    Private Sub Layout_CNC()
        If Not Layout_Ready OrElse WindowState = FormWindowState.Minimized Then Exit Sub

        ' Marks every control; Hide_Tagged at the end hides the ones not placed in between.
        ControlFactory.Tag(Me)
        Dim R As Integer = ControlFactory.Rand, W As Integer = ClientSize.Width, H As Integer = ClientSize.Height

        ControlFactory.U(CNC_Anzeige, 0, 0, W, H, TriState.True)
        CNC_Anzeige.SendToBack()

        '###  Left column
        Dim Y As Integer = R, W_Links As Integer = 0
        For Each Z As CellEditor() In {New CellEditor() {CNC_LBL_Pos_X, CNC_EDT_Pos_X}, New CellEditor() {CNC_LBL_Pos_Y, CNC_EDT_Pos_Y}, New CellEditor() {CNC_LBL_Pos_Z, CNC_EDT_Pos_Z}, New CellEditor() {CNC_LBL_F, CNC_EDT_F}, New CellEditor() {CNC_LBL_S, CNC_EDT_S}}
            Z(0).Resize_Me() : Z(1).Resize_Me()
            ControlFactory.U(Z(0), R, Y, -1, -1, TriState.True)
            ControlFactory.U(Z(1), Z(0).Right, Y, -1, Z(0).Height, TriState.True)
            Y = Z(1).Bottom + R
            W_Links = Math.Max(W_Links, Z(1).Right - R)
        Next
        For Each S As _Slider In {CNC_SLD_F, CNC_SLD_S, CNC_SLD_MMS}
            ' The spray override only when a spray program is set up.
            If S Is CNC_SLD_MMS AndAlso Not CNC.MMS.Show() Then Continue For
            S.Adjust_Width(W_Links)
            ControlFactory.U(S, R, Y, -1, -1, TriState.True)
            Y = S.Bottom + R
        Next
        CNC_EDT_CMD.Resize_Me()
        ControlFactory.U(CNC_EDT_CMD, R, Y, W_Links, -1, TriState.True)
        Y = CNC_EDT_CMD.Bottom + R
        CNC_BTN_Spindle.Adjust_Width(CNC_BTN_Spindle.Suggest_Width)
        ControlFactory.U(CNC_BTN_Spindle, R, Y, -1, -1, TriState.True)
        If CNC.MISC.Show_Stop_BTN Then ControlFactory.U(CNC_PIC_Stop, CNC_BTN_Spindle.Right + R, Y, Math.Max(W_Links - CNC_BTN_Spindle.Width - R, 1), CNC_BTN_Spindle.Height, TriState.True)
        Y = CNC_BTN_Spindle.Bottom + R
        Y = Layout_Gauges(R, Y, W_Links)
        If CNC.MKB.MouseEnabled AndAlso H - Y - R > 0 Then
            ' A square pad, as wide as the column or as high as the room left below.
            Dim S_MM As Integer = Math.Min(W_Links, H - Y - R)
            ControlFactory.U(CNC_PIC_MM, R, Y, S_MM, S_MM, TriState.True)
        End If

        '###  Hot-wire plate cutting beside the left column
        Dim X_Mitte As Integer = R + W_Links + R
        If EPP_Modus Then
            ControlFactory.Grid_Layout(CNC_PNL_EPP, "RS", Nothing)
            ControlFactory.U(CNC_PNL_EPP, X_Mitte, R, -1, -1, TriState.True)
            X_Mitte = CNC_PNL_EPP.Right + R
        End If

        '###  Program list and Play button
        ControlFactory.U(CNC_BTN_Play, -1, -1, -1, -1, TriState.True)
        ControlFactory.U(CNC_LST_Code, X_Mitte, R, CNC_BTN_Play.Width, Math.Max(H \ 3, ControlFactory.H_Def), TriState.True)
        ControlFactory.U(CNC_BTN_Play, X_Mitte, CNC_LST_Code.Bottom + R, -1, -1, TriState.True)

        '###  Button column on the right
        Dim BTNs As New List(Of PictureButton) From {CNC_BTN_Open, CNC_BTN_AT}
        If CNC.ATC.EN Then BTNs.Add(CNC_BTN_TLM)
        BTNs.Add(CNC_BTN_LVL)
        If CNC.MISC.Show_DragK_BTN Then BTNs.Add(CNC_BTN_Schleppmesser)
        If CNC.MISC.Show_TLS_BTN Then BTNs.Add(CNC_BTN_Längensensor)
        If CNC.MISC.Show_SSCN_BTN Then BTNs.Add(CNC_BTN_Surfacescan)
        If CNC.MISC.Show_Home_BTN Then BTNs.Add(CNC_BTN_Home)
        If CNC.WC.Prog <> "" Then BTNs.Add(CNC_BTN_Webcam)
        BTNs.Add(CNC_BTN_Setup)
        If CNC.MKB.TouchEnabled Then BTNs.Add(CNC_BTN_Touch)
        If CNC.MKB.KeyboardEnabled Then BTNs.Add(CNC_BTN_Keyboard)
        BTNs.Add(CNC_BTN_CNC)
        Dim X_Rechts As Integer = W - ControlFactory.Stack_Width(BTNs.ToArray) - R
        ControlFactory.Stack_BTNs(BTNs.ToArray, X_Rechts, R, Modus, H)
        Dim Sicht As Rectangle = Rectangle.FromLTRB(R + W_Links + R, 0, X_Rechts - R, H)
        If Sicht <> Anzeige_Rect Then Anzeige_Rect = Sicht : Anzeige_Count = -1
        ' These three are switches or a group, not a Modus of their own.
        CNC_BTN_AT.Aktiv = Is_AT(Modus)
        CNC_BTN_Keyboard.Aktiv = Keyboard_Active
        CNC_BTN_Touch.Aktiv = CNC.MKB.T_Active

        '###  The open part, left of the button column
        If Is_AT(Modus) Then
            Dim AT_BTNs As PictureButton() = {CNC_BTN_AT_XYZ, CNC_BTN_AT_EA, CNC_BTN_AT_IS, CNC_BTN_AT_CR, CNC_BTN_AT_CRA, CNC_BTN_AT_CC, CNC_BTN_AT_DC, CNC_BTN_AT_Auto}
            ControlFactory.Stack_BTNs(AT_BTNs, X_Rechts - ControlFactory.Stack_Width(AT_BTNs) - R, CNC_BTN_AT.Top, Modus, H)
            X_Rechts = CNC_BTN_AT_XYZ.Left
            ' Rows 5, 6 and 10 (grid, retract, scan) belong to the surface scan.
            Layout_AT_Panel("RS;Hide=5,6,10", X_Rechts, CNC_BTN_AT.Top)
            If Modus = CalibrationAction.AT_XYZ Then
                ControlFactory.Grid_Layout(CNC_PNL_AT_XYZ, "RS", Nothing)
                Place_Panel(CNC_PNL_AT_XYZ, CNC_PNL_AT.Right + R, CNC_PNL_AT.Bottom + R)
            End If
        End If
        Select Case Modus
            Case CalibrationAction.Surfacescan
                ' Rows 2, 3, 7, 8 and 9 (diameter, plate, point, auto probing) belong to probing.
                Layout_AT_Panel("RS;Hide=2,3,7,8,9", X_Rechts, CNC_BTN_Surfacescan.Top)
            Case CalibrationAction.TLM
                ControlFactory.Grid_Layout(CNC_PNL_TLM, "RS", Nothing)
                Place_Panel(CNC_PNL_TLM, X_Rechts, CNC_BTN_TLM.Top)
            Case CalibrationAction.LVL
                ControlFactory.Grid_Layout(CNC_pnl_Planen, "RS", Nothing)
                Place_Panel(CNC_pnl_Planen, X_Rechts, CNC_BTN_LVL.Top)
        End Select

        ' Runs after all placement, so any control not placed in this pass is hidden.
        ControlFactory.Hide_Tagged(Me)
        CNC_Anzeige.Invalidate()
    End Sub

    ''' <summary>
    ''' The probing and scan panel, titled with the name of Modus.
    ''' </summary>
    Private Sub Layout_AT_Panel(Options As String, X_Rechts As Integer, Y As Integer)
        CNC_LBL_AT_Title.ToolTipText = "CNC_BTN_" & Modus.ToString
        CNC_LBL_AT_Title.Set_TXT()
        ControlFactory.Grid_Layout(CNC_PNL_AT, Options, Nothing)
        Place_Panel(CNC_PNL_AT, X_Rechts, Y)
    End Sub

    ''' <summary>
    ''' Ends the panel Rand left of X_Rechts, level with Y (its button), moved up until it fits.
    ''' </summary>
    Private Sub Place_Panel(P As Control, X_Rechts As Integer, Y As Integer)
        Dim R As Integer = ControlFactory.Rand
        ControlFactory.U(P, X_Rechts - R - P.Width, Math.Max(R, Math.Min(Y, ClientSize.Height - P.Height - R)), -1, -1, TriState.True)
    End Sub
#End Region

#Region "Ereignisse"
    Private Sub _C(ByVal e As eInfo)
        If EV_Filter(e, "CNC_") Then Exit Sub
        ' These cases match the ControlText of this window's controls. Renaming a control stops
        ' its case from running. The drag knife cycle is not started here; the hot-wire cuts and the webcam are in
        ' CncDialog.Extras.vb.
        Select Case e.ControlText
            Case "Play"
                If CNC.Prog_Running Then
                    Prog_Pause = Not Prog_Pause
                Else
                    Prog_Pause = False
                    CNC.Req_Prog_Start = True
                End If
            Case "Open"
                If CNC.Prog_Running Then Exit Sub
                If DLG_Open(FileFormat.CNC, Dir_NC, "", Me) Then Open_File(D_Open.FileName)
            Case "AT" : Set_Modus(PickEnum(Is_AT(Modus), CalibrationAction.CNC, CalibrationAction.AT_XYZ))
            Case "AT_XYZ", "AT_EA", "AT_IS", "AT_CR", "AT_CRA", "AT_CC", "AT_DC", "AT_Auto"
                Modus = To_E(e.ControlText, Modus)
                Layout_CNC()
            Case "Surfacescan" : Set_Modus(CalibrationAction.Surfacescan) : Scan_Info()
            Case "TLM" : Set_Modus(CalibrationAction.TLM)
            Case "LVL" : Set_Modus(CalibrationAction.LVL)
            Case "CNC" : Set_Modus(CalibrationAction.CNC)
            Case "Tool Measure" : If Frei_Start() Then CNC.TLS.Tool_Measure(False, True, False, False)
            Case "Home"
                If Not CNC.Lock(ControlMessage.Referenzfahrt) Then Exit Sub
                CNC.Home()
                CNC.Unlock()
            Case "Keyboard" : Tastatur(Not Keyboard_Active, True)
            Case "Spindle" : CNC.Spindle_SET(Not CNC.SPINDLE_ON, -1, False, True)
            Case "Setup" : CncSettingsDialog.Anzeigen(Me, False, False)
            Case "Webcam" : Webcam_Toggle()
            Case "RG20", "RG30", "RG45", "RG60" : EPP_Schneiden(e.ControlText)
            Case "EPP Blöcke" : CNC.EDM.Plattendicke(CNC_EDT_EPP_Blöcke.Text)
            Case "Touch"
                CNC.MKB.T_Active = Not CNC.MKB.T_Active
                CNC_BTN_Touch.Aktiv = CNC.MKB.T_Active
            Case "X", "Y", "Z", "F", "S"
                ' Typing into a position, feed or speed field sets the value; the read-only labels
                ' of the same ControlText send nothing.
                If TypeOf e.Sender Is CellEditor AndAlso Not DirectCast(e.Sender, CellEditor).ReadOnly Then
                    Dim C As CellEditor = DirectCast(e.Sender, CellEditor)
                    Set_Editor_Value(C, ParseValue(e.Text, Editor_Unit(C), Editor_Value(C)))
                End If
            Case "Feed Override" : CNC.F_OVR = e.Value
            Case "Speed Override" : CNC.S_OVR = e.Value
            Case "MMS OVR" : MMS_OVR = e.Value
            Case "GCode" : If Not CNC.Prog_Running Then Goto_Codeline(e.Index)
            Case "Tool List" : If e.Tag_I > 0 Then CNC.ATC.Set_Preview_Tool(e.Tag_I)
            Case "Socket List"
                ' The tool of a socket is taken out of the magazine; the operator removes it from the spindle.
                If CNC.ATC.S_Valid(e.Tag_I) AndAlso CNC.ATC.T_Valid(CNC.ATC.Sockets(e.Tag_I).Tool) AndAlso MessageDialog.Yes_No("CNC_MSG_ATC_Unload_Socket", {Tool_Text(CNC.ATC.Sockets(e.Tag_I).Tool)}) AndAlso Frei_Start() Then CNC.ATC.Unload_Socket(CNC.ATC.Sockets(e.Tag_I).Tool)
            Case "Missing List"
                ' A tool of the program without a socket goes into a free one; the operator puts it into the spindle.
                If CNC.ATC.T_Valid(e.Tag_I) AndAlso MessageDialog.Yes_No("CNC_MSG_ATC_Load_Socket", {Tool_Text(e.Tag_I)}) AndAlso Frei_Start() Then CNC.ATC.Load_Socket(e.Tag_I)
            Case "ATC LOAD TOOL" : If Frei_Start() Then CNC.ATC.Load_Tool(True, CNC.ATC.Tool_Selected, CNC.ATC.Measurement_Required(CNC.ATC.Tool_Selected))
            Case "ATC UNLOAD TOOL" : If Frei_Start() Then CNC.ATC.Unload_Tool(True, False)
            Case "Tool Measure ATC" : If Frei_Start() Then CNC.TLS.Tool_Measure(True, True, False, False)
            Case "AT_Z" : CNC.Antasten(Axis.Z, False, True, True)
            Case "AT_XY;0;-1", "AT_XY;0;1", "AT_XY;1;-1", "AT_XY;1;1"
                ' Axis (0 X, 1 Y) and direction.
                Dim T() As String = e.ControlText.Split(";"c)
                CNC.Antasten(CType(CInt(T(1)), Axis), CInt(T(2)) > 0, True, True)
            Case "AT_P"
                ' The same ControlText adds a point for surfacing in the LVL panel.
                If Modus = CalibrationAction.LVL Then
                    CNC.LVL_Add_Point()
                Else
                    AT_Info(CNC.AT_Point(Modus, Wheel_Dir, True))
                End If
            Case "Autotouch XYZ", "Autotouch XYZA" : AT_Info(CNC.Autotouch(e.ControlText = "Autotouch XYZA", True))
            Case "Scan" : AT_Info(CNC.Scan(CNC_UD_Grid.Value, CNC_UD_Retract.Value, CNC_UD_Tasttiefe.Value, True))
            Case "Scan_Gridchange" : Scan_Info()
            Case "LVL R" : CNC.LVL_Rect(0, 0, CNC_UD_LVL_X.Value, CNC_UD_LVL_Y.Value, CNC_UD_LVL_Z.Value, CNC_UD_LVL_DPP.Value, CNC_UD_LVL_XY.Value, True)
            Case "LVL C" : CNC.LVL_Circle(CNC_UD_LVL_D.Value, CNC_UD_LVL_Z.Value, CNC_UD_LVL_DPP.Value, CNC_UD_LVL_XY.Value, True)
            Case "LVL LP" : CNC.LVL_Last_Points(CNC_UD_LVL_Z.Value, CNC_UD_LVL_DPP.Value, CNC_UD_LVL_XY.Value, True)
        End Select
    End Sub

    ''' <summary>
    ''' True when the machine is free for an action of this window; an earlier ESC is then cleared, as the command line
    ''' does.
    ''' </summary>
    Private Function Frei_Start() As Boolean
        If Not CNC.Modus(ControlMessage.Frei) OrElse CNC.Prog_Running Then Return False
        ESC = False
        Return True
    End Function

    ''' <summary>
    ''' The probing panel's plate thickness, tool diameter and probe depth go to CNC, where the probing cycles and the
    ''' gamepad take them from.
    ''' </summary>
    Private Sub AT_UD_C(e As eInfo) Handles CNC_UD_AT_H.Changed, CNC_UD_AT_D.Changed, CNC_UD_Tasttiefe.Changed
        CNC.AT_Plate = CNC_UD_AT_H.Value
        CNC.AT_Diameter = CNC_UD_AT_D.Value
        CNC.AT_Depth = CNC_UD_Tasttiefe.Value
    End Sub

    ''' <summary>
    ''' Shows the lines S (the result of a probing cycle) in the probing panel; an empty S leaves it.
    ''' </summary>
    Private Sub AT_Info(S As String)
        If S = "" Then Exit Sub
        CNC_CT_AT_Info.Clear()
        CNC_CT_AT_Info.Add_Line(S)
    End Sub

    ''' <summary>
    ''' Plans the surface scan of the loaded program on the grid of CNC_UD_Grid and shows how many points it has.
    ''' </summary>
    Private Sub Scan_Info()
        If Modus <> CalibrationAction.Surfacescan Then Exit Sub
        AT_Info(Ü("AT_Info_Scan", CStr(CNC.Scan_Prepare(CNC_UD_Grid.Value))))
    End Sub

    ''' <summary>
    ''' Opens the part M; the button of the open part closes it again.
    ''' </summary>
    Private Sub Set_Modus(M As CalibrationAction)
        If M = Modus Then M = CalibrationAction.CNC
        Modus = M
        Layout_CNC()
    End Sub

    ''' <summary>
    ''' Enter ends typing in a field (the value is set while typing) or runs the command line;
    ''' Escape leaves the field.
    ''' </summary>
    Private Sub _KD(o As Object, e As KeyEventArgs) Handles Me.KeyDown
        Select Case e.KeyCode
            Case Keys.Enter
                If ActiveControl Is CNC_EDT_CMD Then
                    Exec_CMD(CNC_EDT_CMD.Text)
                    CNC_EDT_CMD.Text = ""
                    e.SuppressKeyPress = True
                ElseIf Is_Value_Editor(ActiveControl) Then
                    Focus_Anzeige()
                    e.SuppressKeyPress = True
                End If
            Case Keys.Escape
                If ActiveControl Is CNC_EDT_CMD OrElse Is_Value_Editor(ActiveControl) Then Focus_Anzeige() : e.SuppressKeyPress = True
                ' With nothing running the press stops nothing; taken from the key table, it does not stop the next macro.
                If CNC.Ready Then KEY_P(Keys.Escape)
        End Select
    End Sub

    ''' <summary>
    ''' A command typed into CNC_EDT_CMD goes to the command queue of the controller; "EPP" switches
    ''' the plate cutting panel, and while it is open the line goes to the hot-wire commands (EPP_CMD).
    ''' </summary>
    Private Sub Exec_CMD(S As String)
        S = S.Trim
        If S = "" Then Exit Sub
        If Strings.Gleich(S, "EPP") Then
            EPP_Modus = Not EPP_Modus
            Layout_CNC()
            Exit Sub
        End If
        If EPP_Modus Then
            EPP_CMD(S)
            Exit Sub
        End If
        CNC.CMD_Queue.Add(S)
    End Sub

    Private Sub _DE(o As Object, e As DragEventArgs) Handles Me.DragEnter, CNC_Anzeige.DragEnter
        If e.Data.GetDataPresent(DataFormats.FileDrop) Then e.Effect = DragDropEffects.Copy
    End Sub

    ''' <summary>
    ''' Opens the first dropped file, unless a program runs.
    ''' </summary>
    Private Sub _DD(o As Object, e As DragEventArgs) Handles Me.DragDrop, CNC_Anzeige.DragDrop
        If Not e.Data.GetDataPresent(DataFormats.FileDrop) OrElse CNC.Prog_Running Then Exit Sub
        Open_File(CType(e.Data.GetData(DataFormats.FileDrop), String())(0))
    End Sub

    ''' <summary>
    ''' The stop button ends what the machine does.
    ''' </summary>
    Private Sub Stop_MD(o As Object, e As MouseEventArgs) Handles CNC_PIC_Stop.MouseDown
        Prog_Pause = False
        If Not CNC.Modus(ControlMessage.Frei) Then ESC = True
    End Sub

    Private Sub Stop_P(o As Object, e As PaintEventArgs) Handles CNC_PIC_Stop.Paint
        Dim D As Integer = Math.Min(CNC_PIC_Stop.Width, CNC_PIC_Stop.Height) - 2
        If D < 1 Then Exit Sub
        Dim X As Integer = (CNC_PIC_Stop.Width - D) \ 2
        e.Graphics.SmoothingMode = Drawing2D.SmoothingMode.AntiAlias
        e.Graphics.FillEllipse(Brushes.Crimson, X, 1, D, D)
        Using SF As New StringFormat With {.Alignment = StringAlignment.Center, .LineAlignment = StringAlignment.Center}
            e.Graphics.DrawString("STOP", ControlFactory.Font_LB, Brushes.White, New RectangleF(0, 0, CNC_PIC_Stop.Width, CNC_PIC_Stop.Height), SF)
        End Using
    End Sub
#End Region

#Region "Positionen, F und S"
    Private Function Is_Value_Editor(C As Control) As Boolean
        Return C Is CNC_EDT_Pos_X OrElse C Is CNC_EDT_Pos_Y OrElse C Is CNC_EDT_Pos_Z OrElse C Is CNC_EDT_F OrElse C Is CNC_EDT_S
    End Function

    Private Function Editor_Unit(C As CellEditor) As Unit2
        Select Case C.ControlText
            Case "F" : Return Unit2.Feed_CNC
            Case "S" : Return Unit2.rpm
            Case Else : Return Unit2.Length_CNC
        End Select
    End Function

    ''' <summary>
    ''' The value shown in C: the position (work or machine, see Display_Abs) in mm, the feed or
    ''' the spindle speed.
    ''' </summary>
    Private Function Editor_Value(C As CellEditor) As Double
        Select Case C.ControlText
            Case "F" : Return CNC.Feed
            Case "S" : Return CNC.RPM
            Case Else : Return Anzeige_Pos()(To_E(C.ControlText, Axis.X))
        End Select
    End Function

    Private Sub Set_Editor_Value(C As CellEditor, V As Double)
        Select Case C.ControlText
            Case "F" : CNC.Feed = V
            Case "S"
                If Not CNC.Lock(ControlMessage.Spindel) Then Exit Sub
                CNC.Spindle_SET(CNC.SPINDLE_ON, V, True, False)
                CNC.Unlock()
            Case Else : CNC.Set_Pos_MM(To_E(C.ControlText, Axis.X), V, True, False)
        End Select
    End Sub

    ''' <summary>
    ''' With touch input on, a click into a position, feed or speed field asks for the value in the
    ''' large input dialog.
    ''' </summary>
    Private Sub EDT_MD(o As Object, e As MouseEventArgs) Handles CNC_EDT_Pos_X.MouseDown, CNC_EDT_Pos_Y.MouseDown, CNC_EDT_Pos_Z.MouseDown, CNC_EDT_F.MouseDown, CNC_EDT_S.MouseDown
        If Not CNC.MKB.TouchEnabled OrElse Not CNC.MKB.T_Active Then Exit Sub
        Dim C As CellEditor = DirectCast(o, CellEditor)
        If Not Strings.Enthält(C.Options, "Touchable") Then Exit Sub
        Dim V As Double = MessageDialog.Wert(C.ToolTipText, Editor_Value(C), Editor_Unit(C), -1000000.0, 1000000.0)
        If DLG_Info.Yes Then Set_Editor_Value(C, V)
        Focus_Anzeige()
    End Sub

    Private Function Anzeige_Pos() As _Punkt.Point4D
        If CNC.Display_Abs Then Return CNC.Abs_Pos().InMillimeters
        Return CNC.Pos.InMillimeters
    End Function

    ''' <summary>
    ''' Shows V in C, but not while C has the focus, so typing is not overwritten.
    ''' </summary>
    Private Sub Show_Value(C As CellEditor, V As Double)
        If ActiveControl Is C Then Exit Sub
        Dim S As String = FormatValue(V, Editor_Unit(C), "", False)
        If C.Text <> S Then C.Text = S
    End Sub

    ''' <summary>
    ''' Shows the positions in C: Crimson for machine coordinates (ABS), Black for work coordinates
    ''' (REL).
    ''' </summary>
    Public Sub Set_Display_Color(C As Color)
        For Each E As CellEditor In {CNC_EDT_Pos_X, CNC_EDT_Pos_Y, CNC_EDT_Pos_Z}
            E.ForeColor = C
        Next
    End Sub

    ''' <summary>
    ''' Takes the focus from the fields to the machine view, so the hotkeys act again.
    ''' </summary>
    Public Sub Focus_Anzeige()
        ActiveControl = CNC_Anzeige
    End Sub
#End Region

#Region "Status"
    ''' <summary>
    ''' Reads the status while the link is free, refreshes the display from it, polls the keyboard
    ''' jog and, once a second, the program that the CAM program sends. The work is posted: Mono fires a timer again
    ''' only after its Tick has returned, and a run or a jog started here goes on in its DoEvents, where the ticks
    ''' that come keep the display and the gauges up to date.
    ''' </summary>
    Private Sub T_Status_T(o As Object, e As EventArgs) Handles T_Status.Tick
        If IsHandleCreated Then BeginInvoke(New MethodInvoker(AddressOf Status_Tick_Posted))
    End Sub

    ''' <summary>
    ''' Mono drops what posted work throws: an error goes to the program's error handler, as one in the Tick itself
    ''' does, and does not leave a run holding the link.
    ''' </summary>
    Private Sub Status_Tick_Posted()
        Try
            Status_Tick()
        Catch ex As Exception
            Application.OnThreadException(ex)
        End Try
    End Sub

    Private Sub Status_Tick()
        If IsDisposed Then Exit Sub
        ' A lock holder reads the status itself.
        If CNC.Modus(ControlMessage.Frei) Then CNC.Get_State()
        CNC.SNS_MSG_Update()
        Dim P As _Punkt.Point4D = Anzeige_Pos()
        Show_Value(CNC_EDT_Pos_X, P.X)
        Show_Value(CNC_EDT_Pos_Y, P.Y)
        Show_Value(CNC_EDT_Pos_Z, P.Z)
        Show_Value(CNC_EDT_F, CNC.Feed)
        Show_Value(CNC_EDT_S, CNC.RPM)
        CNC_SLD_F.Value = CNC.F_OVR
        CNC_SLD_S.Value = CNC.S_OVR
        CNC_BTN_Spindle.Aktiv = CNC.SPINDLE_ON
        CNC_BTN_Play.Aktiv = CNC.Prog_Running AndAlso Not Prog_Pause
        If Not CNC.Prog_Running Then Prog_Pause = False
        If CNC.Prog_Running Then CNC_LST_Code.Check_Refresh()
        ' The gamepad's overrides while a program runs (its poller serves the free machine).
        If CNC.Prog_Running AndAlso Gamepad IsNot Nothing Then Gamepad.CNC_Fred_Support()
        If P <> Last_P Then Last_P = P : CNC_Anzeige.Invalidate()
        If CNC_MSG_Refresh.ReadAndClearFlag() Then CNC_Anzeige.Invalidate()

        Tastatur_Abfragen()
        Hotkeys_Macros_Outputs()
        ' Lines typed into CNC_EDT_CMD wait in CMD_Queue until the link is free.
        CNC.CMD_Queue_Run()
        CNC.Prog_Check()

        If Status_Ticks.Pre_Inc(1) Mod 10 = 0 Then Check_Autoload()
    End Sub

    ''' <summary>
    ''' Opens the program that the CAM program wrote into CNC_Autoload (Programming.vb,
    ''' CNC_Process_Start). True when there was one.
    ''' </summary>
    Private Function Check_Autoload() As Boolean
        If CNC.Prog_Running OrElse Not File_Exists(AppPaths.Datei.CNC_Autoload) Then Return False
        Dim D As String = Textfiles.Read_Textdatei(AppPaths.Datei.CNC_Autoload).Trim
        File_Delete(AppPaths.Datei.CNC_Autoload)
        Open_File(D)
        Activate()
        Return True
    End Function
#End Region

#Region "Programm"
    ''' <summary>
    ''' Loads the lines of the program file D into the program list and goes to its first line.
    ''' </summary>
    Public Sub Open_File(D As String)
        If Not File_Exists(D) Then Exit Sub
        Prog_Datei = D
        Dir_NC = File_Dir(D)
        CNC_LST_Code.Items.Clear()
        Dim Zeile As Integer = 0
        For Each S As String In Textfiles.Read_Textdatei_Lines(D)
            CNC_LST_Code.Items.Add(New c_Code_Line(S, False, Zeile, Double.MinValue))
            Zeile += 1
        Next
        CNC.Load_Program(CNC_LST_Code.Items)
        Text = "CNC - " & File_Name_Ext(D)
        CNC_LST_Code.Adjust_Scrollbar(0)
        Goto_Codeline(0)
        CNC_Anzeige.Invalidate()
    End Sub

    ''' <summary>
    ''' Makes line I (from 0) the current line of the program and shows it in the list.
    ''' </summary>
    Public Sub Goto_Codeline(I As Integer)
        If CNC_LST_Code.Items.Count = 0 Then Exit Sub
        CNC.Aktuelle_Zeile = Clamp(I, 0, CNC_LST_Code.Items.Count - 1)
        CNC_LST_Code.Check_Refresh()
    End Sub
#End Region

#Region "Werkzeuge"
    Private Function Tool_Text(T As Double) As String
        If T = Double.MinValue Then Return "-"
        Return "T" & T & " " & CNC.ATC.Tool_Name(T) & " " & FormatValue(CNC.ATC.Tool_Length(T), Unit2.Length_CNC, "", True)
    End Function

    ''' <summary>
    ''' Fills the tool changer panel: the tool in the spindle and the selected one, the tools with a
    ''' name, a length or a change in the program, the sockets and the tools of the program that
    ''' have no socket. Speichern also stores the state file (tools and sockets).
    ''' </summary>
    Public Sub Update_Tool_List(Speichern As Boolean)
        With CNC.ATC
            CNC_LBL_Tool_1.Text = Tool_Text(.Tool)
            CNC_LBL_Tool_2.Text = Tool_Text(.Tool_Selected)

            CNC_LST_TLM.Clear()
            For T As Integer = 1 To CNT(.Tools)
                If .Tools(T).Name <> "" OrElse .Tools(T).Length <> Double.MinValue OrElse .T_Required(T) OrElse T = .Tool Then CNC_LST_TLM.Add_Zeile(Tool_Text(T), 0, "", Nothing, T)
            Next
            If .Tool_Selected <> Double.MinValue Then CNC_LST_TLM.Set_Tag_I(CInt(.Tool_Selected), False)
            CNC_LST_TLM.Refresh()

            CNC_LST_TLM_Sockets.Clear()
            For S As Integer = 0 To Math.Min(.Socket_Count - 1, UBound(.Sockets))
                CNC_LST_TLM_Sockets.Add_Zeile(.Sockets(S).Name & ": " & Tool_Text(.Sockets(S).Tool), 0, "", Nothing, S)
            Next
            CNC_LST_TLM_Sockets.Refresh()

            CNC_LST_TLM_Missing.Clear()
            For Each TC As c_ATC_Tool In .Toolchanges
                If .Socket(TC.Tool) = -1 AndAlso TC.Tool <> .Tool Then CNC_LST_TLM_Missing.Add_Zeile(Tool_Text(TC.Tool), 0, "", Nothing, TC.Tool)
            Next
            CNC_LST_TLM_Missing.Refresh()
        End With
        If Speichern Then
            Save_Screen(Me, 1)
            CNC.OS_State(AppPaths.Datei.State_CNC, False)
        End If
    End Sub
#End Region

#Region "Tastatur, Maus"
    ''' <summary>
    ''' Switches keyboard jogging on or off; Fokus takes the focus from the fields as well.
    ''' </summary>
    Public Sub Tastatur(Aktiv As Boolean, Fokus As Boolean)
        Keyboard_Active = Aktiv AndAlso CNC.MKB.KeyboardEnabled
        CNC_BTN_Keyboard.Aktiv = Keyboard_Active
        If Fokus Then Focus_Anzeige()
    End Sub

    ''' <summary>
    ''' KB_EN switches keyboard jogging. While it is on and the machine is free, a held D_* hotkey
    ''' jogs until it is released (or ESC); S1 to S5 choose the speed level.
    ''' </summary>
    Private Sub Tastatur_Abfragen()
        If Tastatur_Busy OrElse Not CNC.MKB.KeyboardEnabled Then Exit Sub
        If Hotkey_P(KeyCode.KB_EN, -1) Then Tastatur(Not Keyboard_Active, False)
        If Not Keyboard_Active OrElse CNC.Prog_Running OrElse Not CNC.Modus(ControlMessage.Frei) Then Exit Sub
        Speed_Abfragen()
        Dim D As _Punkt.Point4D = Key_Dir()
        If _Punkt.Null(D) OrElse Not Frei_Start() Then Exit Sub
        If Not CNC.Lock(ControlMessage.Tastatur) Then Exit Sub
        ' The ticks that come during the loop (DoEvents) only refresh the display.
        Tastatur_Busy = True
        CNC.Man_Motion_Start(True, D)
        While Not _Punkt.Null(D) AndAlso Not ESC
            Wheel_Dir = _Punkt.E_Vec(D)
            CNC.Man_Motion_Update(D, Jog_Speed(D))
            DoEvents_Sleep(25)
            Speed_Abfragen()
            D = Key_Dir()
        End While
        CNC.Man_Motion_End()
        CNC.Unlock()
        Tastatur_Busy = False
    End Sub

    Private Function Key_Dir() As _Punkt.Point4D
        Dim D As New _Punkt.Point4D
        If Hotkey_P(KeyCode.D_N) Then D.Y += 1
        If Hotkey_P(KeyCode.D_S) Then D.Y -= 1
        If Hotkey_P(KeyCode.D_E) Then D.X += 1
        If Hotkey_P(KeyCode.D_W) Then D.X -= 1
        If Hotkey_P(KeyCode.D_NE) Then D.X += 1 : D.Y += 1
        If Hotkey_P(KeyCode.D_SE) Then D.X += 1 : D.Y -= 1
        If Hotkey_P(KeyCode.D_SW) Then D.X -= 1 : D.Y -= 1
        If Hotkey_P(KeyCode.D_NW) Then D.X -= 1 : D.Y += 1
        If Hotkey_P(KeyCode.D_UP) Then D.Z += 1
        If Hotkey_P(KeyCode.D_DN) Then D.Z -= 1
        Return D
    End Function

    ''' <summary>
    ''' A held S1 to S5 chooses the speed level; without latching (Speed_LVL_Lock) the level falls
    ''' back to the first when none is held.
    ''' </summary>
    Private Sub Speed_Abfragen()
        Dim Gedrückt As Integer = -1
        For I As Integer = 0 To 4
            If Hotkey_P(CType(KeyCode.S1 + I, KeyCode)) Then Gedrückt = I
        Next
        If Gedrückt <> -1 Then
            Speed_Level = Gedrückt
        ElseIf Not CNC.MKB.Speed_LVL_Lock Then
            Speed_Level = 0
        End If
    End Sub

    ''' <summary>
    ''' Feed of a jog along D: the feed level (percent) of the axes' maximum feeds.
    ''' </summary>
    Private Function Jog_Speed(D As _Punkt.Point4D) As Double
        Dim E As _Punkt.Point4D = _Punkt.E_Vec(D)
        Return _Punkt.VEC_L(New _Punkt.Point4D(E.X * CNC.Fmax(Axis.X), E.Y * CNC.Fmax(Axis.Y), E.Z * CNC.Fmax(Axis.Z), 0)) * CNC.MKB.FeedLevels(Speed_Level) / 100
    End Function

    ''' <summary>
    ''' Mouse pad: while a button is held the machine jogs towards the pointer, the faster the
    ''' farther it is from the middle; the left button moves X and Y, the right one Z.
    ''' </summary>
    Private Sub MM_MD(o As Object, e As MouseEventArgs) Handles CNC_PIC_MM.MouseDown
        If Not CNC.MKB.MouseEnabled OrElse Not Frei_Start() Then Exit Sub
        If Not CNC.Lock(ControlMessage.Maus) Then Exit Sub
        Dim Z_Achse As Boolean = e.Button = Windows.Forms.MouseButtons.Right
        Dim D As _Punkt.Point4D = Pad_Dir(Z_Achse)
        CNC.Man_Motion_Start(True, D)
        While Control.MouseButtons <> Windows.Forms.MouseButtons.None AndAlso Not ESC
            D = Pad_Dir(Z_Achse)
            If Not _Punkt.Null(D) Then Wheel_Dir = _Punkt.E_Vec(D)
            CNC.Man_Motion_Update(D, _Punkt.VEC_L(New _Punkt.Point4D(D.X * CNC.Fmax(Axis.X), D.Y * CNC.Fmax(Axis.Y), D.Z * CNC.Fmax(Axis.Z), 0)) * CNC.MKB.FeedLevels(Speed_Level) / 100)
            DoEvents_Sleep(25)
        End While
        CNC.Man_Motion_End()
        CNC.Unlock()
    End Sub

    ''' <summary>
    ''' Pointer position on the pad, -1 to 1 from the middle, with a dead zone of 10 %.
    ''' </summary>
    Private Function Pad_Dir(Z_Achse As Boolean) As _Punkt.Point4D
        Dim M As Point = CNC_PIC_MM.PointToClient(Control.MousePosition)
        Dim DX As Double = Clamp((M.X - CNC_PIC_MM.Width / 2) / (CNC_PIC_MM.Width / 2), -1, 1)
        Dim DY As Double = Clamp((CNC_PIC_MM.Height / 2 - M.Y) / (CNC_PIC_MM.Height / 2), -1, 1)
        Dim D As _Punkt.Point4D = PickObject(Z_Achse, New _Punkt.Point4D(0, 0, DY, 0), New _Punkt.Point4D(DX, DY, 0, 0))
        If _Punkt.VEC_L(D) < 0.1 Then Return Nothing
        Return D
    End Function

    Private Sub MM_P(o As Object, e As PaintEventArgs) Handles CNC_PIC_MM.Paint
        Dim W As Integer = CNC_PIC_MM.Width, H As Integer = CNC_PIC_MM.Height
        e.Graphics.SmoothingMode = Drawing2D.SmoothingMode.AntiAlias
        e.Graphics.DrawEllipse(Pens.DimGray, CSng(W * 0.05), CSng(H * 0.05), CSng(W * 0.9), CSng(H * 0.9))
        e.Graphics.DrawEllipse(Pens.DimGray, CSng(W * 0.45), CSng(H * 0.45), CSng(W * 0.1), CSng(H * 0.1))
        e.Graphics.DrawLine(Pens.DimGray, W \ 2, 0, W \ 2, H)
        e.Graphics.DrawLine(Pens.DimGray, 0, H \ 2, W, H \ 2)
    End Sub

    ''' <summary>
    ''' The wheel moves along Wheel_Dir by the wheel step of the speed level per notch; backwards
    ''' only with MW_DIR (both directions).
    ''' </summary>
    Private Sub _MW(o As Object, e As MouseEventArgs) Handles Me.MouseWheel
        If _Punkt.Null(Wheel_Dir) OrElse Not CNC.MKB.MouseEnabled OrElse Not Frei_Start() Then Exit Sub
        If e.Delta < 0 AndAlso Not CNC.MKB.MW_DIR Then Exit Sub
        If Not CNC.Lock(ControlMessage.Mausrad) Then Exit Sub
        Dim D As _Punkt.Point4D = Wheel_Dir * (Math.Sign(e.Delta) * CNC.MKB.MouseWheelLevels(Speed_Level))
        CNC.MR_M(D.X, D.Y, D.Z, -1, False, False, -1, False, False, True)
        CNC.Unlock()
    End Sub
#End Region

#Region "Anzeige"
    ''' <summary>
    ''' Top view of the loaded program (feed moves blue, rapid moves gray) with the zero point and
    ''' the current position (red), in work coordinates. The program is drawn into Anzeige_BMP once.
    ''' </summary>
    Private Sub Anzeige_P(o As Object, e As PaintEventArgs) Handles CNC_Anzeige.Paint
        Dim W As Integer = CNC_Anzeige.Width, H As Integer = CNC_Anzeige.Height
        If W < 1 OrElse H < 1 Then Exit Sub
        Dim NC As List(Of NcCommand) = CNC.NC
        Dim N As Integer = If(NC Is Nothing, 0, NC.Count)
        If Anzeige_BMP Is Nothing OrElse Anzeige_BMP.Size <> CNC_Anzeige.Size OrElse Anzeige_NC IsNot NC OrElse Anzeige_Count <> N Then
            Anzeige_NC = NC : Anzeige_Count = N
            If Anzeige_BMP IsNot Nothing Then Anzeige_BMP.Dispose()
            Anzeige_BMP = New Bitmap(W, H)
            ' Bounds of the program, or 100 mm around the zero point without one.
            Dim X0 As Double = -50, Y0 As Double = -50, X1 As Double = 50, Y1 As Double = 50
            If N > 0 Then
                X0 = Double.MaxValue : Y0 = Double.MaxValue : X1 = Double.MinValue : Y1 = Double.MinValue
                For Each C As NcCommand In NC
                    For Each Q As _Punkt.Point4D In {C.P, C.L_Pos()}
                        X0 = Math.Min(X0, Q.X) : Y0 = Math.Min(Y0, Q.Y)
                        X1 = Math.Max(X1, Q.X) : Y1 = Math.Max(Y1, Q.Y)
                    Next
                Next
            End If
            Dim M As Double = 2 * ControlFactory.H_Def
            Dim V As Rectangle = If(Anzeige_Rect.Width > 0 AndAlso Anzeige_Rect.Height > 0, Anzeige_Rect, CNC_Anzeige.ClientRectangle)
            Anzeige_S = Math.Max(Math.Min((V.Width - 2 * M) / Math.Max(X1 - X0, 0.001), (V.Height - 2 * M) / Math.Max(Y1 - Y0, 0.001)), 0.000001)
            Anzeige_OX = V.Left + (V.Width - (X1 - X0) * Anzeige_S) / 2 - X0 * Anzeige_S
            Anzeige_OY = V.Top + (V.Height + (Y1 - Y0) * Anzeige_S) / 2 + Y0 * Anzeige_S
            Using G As Graphics = Graphics.FromImage(Anzeige_BMP), P_G00 As New Pen(Color.DarkGray), P_G01 As New Pen(Color_Blau, 2)
                G.SmoothingMode = Drawing2D.SmoothingMode.AntiAlias
                G.Clear(Color_Light_Gray)
                G.DrawLine(Pens.Silver, 0, CSng(Anzeige_OY), W, CSng(Anzeige_OY))
                G.DrawLine(Pens.Silver, CSng(Anzeige_OX), 0, CSng(Anzeige_OX), H)
                If N > 0 Then
                    For Each C As NcCommand In NC
                        G.DrawLine(PickObject(C.G00, P_G00, P_G01), Anzeige_PT(C.L_Pos()), Anzeige_PT(C.P))
                    Next
                End If
            End Using
        End If
        e.Graphics.DrawImageUnscaled(Anzeige_BMP, 0, 0)
        Dim PT As PointF = Anzeige_PT(CNC.Pos.InMillimeters)
        Dim R As Single = CSng(ControlFactory.H_Def / 2)
        e.Graphics.SmoothingMode = Drawing2D.SmoothingMode.AntiAlias
        Using P_Pos As New Pen(Color_Rot, 2)
            e.Graphics.DrawEllipse(P_Pos, PT.X - R, PT.Y - R, 2 * R, 2 * R)
            e.Graphics.DrawLine(P_Pos, PT.X - 2 * R, PT.Y, PT.X + 2 * R, PT.Y)
            e.Graphics.DrawLine(P_Pos, PT.X, PT.Y - 2 * R, PT.X, PT.Y + 2 * R)
        End Using
        ' The status messages (CNC_MSG) at the bottom, as the CAM view draws its own.
        SyncLock CNC_MSG_SL
            Draw_Messages(e.Graphics, CNC_MSG_List.Select(Function(M) M.Translated).ToList, 0, W, H - 10)
        End SyncLock
    End Sub

    Private Function Anzeige_PT(Q As _Punkt.Point4D) As PointF
        Return New PointF(CSng(Anzeige_OX + Q.X * Anzeige_S), CSng(Anzeige_OY - Q.Y * Anzeige_S))
    End Function
#End Region

End Class
End Namespace
