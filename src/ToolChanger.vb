' Drives an automatic tool changer with a row of sockets: it keeps the tool table, the socket
' table and the loaded tool, and runs the motion, clamp, air-blast and cover sequences that put
' tools into sockets and take them out. Load_Tool first unloads any current tool through
' Unload_Tool and then either fetches the new one from its socket or asks the operator to insert
' it by hand. Each sequence checks ESC between steps and adds sensor failures to Error_Messages,
' which is shown if the change is aborted. Tool changes found in a program are collected by
' Add_Toolchange and checked against the tool table by Analyze_Toolchanges.
Namespace Calleza
Public Class ToolChanger
    Public EN As Boolean = False
#Region "Parameters"
    ''' <summary>
    ''' Number of the tool in the spindle; Double.MinValue means no tool is loaded. Load_Tool and
    ''' Unload_Tool set it only when the sequence was not aborted.
    ''' </summary>
    Public Tool As Double = Double.MinValue
    Public Tool_Selected As Double = Double.MinValue
    Public Tool_Last_Length As Double = Double.MinValue
    ''' <summary>
    ''' Indices 0 to 999; T_Valid accepts tool numbers from 1 upward, so entry 0 is never addressed
    ''' as a tool.
    ''' </summary>
    Public Tools(999) As c_ATC_Tool
    ''' <summary>
    ''' Holds 25 sockets, but only the first Socket_Count of them are searched, validated or filled.
    ''' </summary>
    Public Sockets(24) As c_ATC_Socket
    ''' <summary>
    ''' Position of the first socket. Pos_Socket builds every other socket position from it using
    ''' Spacing and Location.
    ''' </summary>
    Public Pos As _Punkt.Point4D = New _Punkt.Point4D(Double.MinValue)
    Public Spacing As Double = 100
    Public Socket_Count As Integer = 5
    Public Location As AtcLocation = AtcLocation.Back

    Public Z_Approach As Double = Double.MinValue
    Public Z_Lift As Double = 10
    Public Z_Clear As Double = Double.MinValue
    Public XY_In_Out As Double = 50
    Public Out_Release As Integer = 0
    Public Clamp_Delay As Double = 0.2
    Public Blow_OP As Integer = 0
    Public Blow_Time As Double = 0.5
    Public Blow_Distance As Double = 10
    Public Cover_OP As Integer = 0
    Public Cover_Delay As Double = 1
    Public Sensor_Timeouts As Double = 5
    ''' <summary>
    ''' Cleared at the start of each load or unload and extended by sensor waits that time out, so
    ''' it only describes the most recent sequence.
    ''' </summary>
    Public Error_Messages As String = ""

    Public Toolchanges As New List(Of c_ATC_Tool)
    ''' <summary>
    ''' Starts at -2. The first Add_Toolchange moves it to -1, and the second stores that call's
    ''' line, so it ends up holding the line of the second tool change.
    ''' </summary>
    Public Second_Tool_Line As Integer = -2

    Public Air_Pressure_In As Integer = 0
    Public Air_Pressure_Min As Double = 5
    Public Air_Pressure_Timeout As Double = 60

    Public Pos_Man_EN As Boolean = False
    Public Pos_Man As _Punkt.Point4D = New _Punkt.Point4D(Double.MinValue)

    Public T1_Is_Probe As Boolean = False
#End Region
    Public Sub New()
        Reset_Socket_List()
        Reset_Tool_List()
    End Sub

    ''' <summary>
    ''' Takes a tool out of the changer. It is first loaded from its socket, then its socket entry
    ''' is cleared, so the Unload_Tool that follows sees no socket and uses the manual path that
    ''' prompts the operator to remove it.
    ''' </summary>
    Public Sub Unload_Socket(T As Integer)
        If Not T_Valid(T) Then Exit Sub
        If Not CNC.Lock(ControlMessage.ATC) Then Exit Sub
        Load_Tool(False, T, False, False)
        If Socket(T) <> -1 Then Sockets(Socket(T)).Tool = Double.MinValue
        CncWindow.Update_Tool_List(False)
        Unload_Tool(False, False)
        CNC.Unlock()
    End Sub
    ''' <summary>
    ''' The reverse of Unload_Socket. The tool is not in a socket, so Load_Tool takes the manual
    ''' insert path. It is then given the first free socket and measured if needed, and Unload_Tool,
    ''' which now finds a socket, parks it there.
    ''' </summary>
    Public Sub Load_Socket(T As Integer)
        If Not T_Valid(T) Then Exit Sub
        If Socket(T) <> -1 Then Exit Sub
        If Free_Socket() = -1 Then Exit Sub
        If Not CNC.Lock(ControlMessage.ATC) Then Exit Sub
        Load_Tool(False, T, False, False)
        Sockets(Free_Socket()).Tool = T
        If Measurement_Required(T) Then CNC.TLS.Tool_Measure(True, False, False, False)
        CncWindow.Update_Tool_List(False)
        Unload_Tool(False, False)
        CNC.Unlock()
    End Sub
    ''' <summary>
    ''' Returns the first active socket with no tool assigned, or -1 when all Socket_Count sockets
    ''' are taken.
    ''' </summary>
    Public Function Free_Socket() As Integer
        For I = 0 To Min(Socket_Count - 1, UBound(Sockets))
            If Sockets(I).Tool = Double.MinValue Then Return I
        Next I
        Return -1
    End Function
    Public Sub Reset_Tool_List()
        Array_Extensions.Init(Of c_ATC_Tool)(Tools)
        For I = 0 To UBound(Tools)
            Tools(I).Tool = I
        Next
    End Sub
    Public Sub Reset_Socket_List()
        Array_Extensions.Init(Of c_ATC_Socket)(Sockets)
        For I = 0 To UBound(Sockets)
            Sockets(I).IDX = I
        Next
    End Sub

    ''' <summary>
    ''' With the changer enabled, the tool is changed automatically and a program start is requested
    ''' afterwards. Otherwise the machine optionally goes to the manual tool change position and
    ''' then pauses with a message carrying CMNT.
    ''' </summary>
    Public Sub Tool_Change(T As Integer, CMNT As String, First_Tool As Boolean)
        If EN Then
            If Not T_Valid(T) Then Exit Sub
            ' A first tool with no tool loaded is measured by Load_Tool after loading.
            If First_Tool AndAlso Tool <> Double.MinValue AndAlso Measurement_Required(T) Then CNC.TLS.Tool_Measure(True, False, True, True)
            Load_Tool(False, T, Measurement_Required(T))
            If Not ESC Then CNC.Req_Prog_Start = True
        End If
        If Not EN AndAlso Pos_Man_EN Then Goto_TCP()
        If Not EN Then CNC_MSG("TC", {CMNT}, RunState.Lock, False)
    End Sub

    Public Sub Reset_Remeasurements()
        For I = 0 To CNT(Tools)
            Tools(I).Remeasure = True
        Next
    End Sub
    ''' <summary>
    ''' Any invalid number clears the preview selection instead of keeping a stale value.
    ''' </summary>
    Public Sub Set_Preview_Tool(T As Double)
        If T_Valid(T) Then
            Tool_Selected = T
        Else
            Tool_Selected = Double.MinValue
        End If
        CncWindow.Update_Tool_List(False)
    End Sub
    Public Function T_Required(T As Integer) As Boolean
        Return Toolchanges.Any(Function(x) x.Tool = T)
    End Function
    Public Function T_Valid(T As Integer) As Boolean
        Return IntHelpers.I_Range(T, 1, CNT(Tools))
    End Function
    ''' <summary>
    ''' Tool 1 is never measured when it is set up as the probe. Otherwise a measurement is needed
    ''' if the tool is flagged, its length is unknown, or the length sensor is set to remeasure
    ''' every time.
    ''' </summary>
    Public Function Measurement_Required(T As Integer) As Boolean
        If T = 1 AndAlso T1_Is_Probe Then Return False
        If T_Valid(T) Then Return Tools(T).Remeasure OrElse Tools(T).Length = Double.MinValue OrElse CNC.TLS.Remeasure_Frequency = RemeasureFrequency.Always
    End Function
    Public Function S_Valid(S As Integer) As Boolean
        Return IntHelpers.I_Range(S, 0, Min(Socket_Count - 1, CNT(Sockets)))
    End Function

    Public Function Tool_Name(T As Integer) As String
        If Not T_Valid(T) Then Return ""
        Return Tools(T).Name
    End Function
    Public Function Tool_Info(T As Integer) As String
        If Not T_Valid(T) Then Return ""
        Return Tools(T).Info
    End Function
    Public Function Tool_Length(T As Integer) As Double
        If Not T_Valid(T) Then Return Double.MinValue
        Return Tools(T).Length
    End Function

    Public Sub Change_Name(T As Integer, S As String)
        If T_Valid(T) Then Tools(T).Name = S
        CncWindow.Update_Tool_List(True)
    End Sub
    Public Sub Change_Length(T As Integer, V As Double, Optional No_Comp As Boolean = False)
        If T_Valid(T) Then
            Tools(T).Length = V
            Tools(T).Remeasure = False
            If T = Tool AndAlso Not No_Comp Then Compensate_Length(Tool)
        End If
        CncWindow.Update_Tool_List(True)
    End Sub
    ''' <summary>
    ''' A tool is first removed from every socket that holds it, so it occupies at most one socket.
    ''' An invalid tool number empties socket S.
    ''' </summary>
    Public Sub Change_Socket(S As Double, T As Double)
        If S_Valid(S) Then
            If T_Valid(T) Then
                For Each Sckt In Sockets
                    Double_Extensions.SetIf(Sckt.Tool, Sckt.Tool = T, Double.MinValue)
                Next
                Sockets(S).Tool = T
            End If
            If Not T_Valid(T) Then Sockets(S).Tool = Double.MinValue
        End If
        CncWindow.Update_Tool_List(True)
    End Sub

    ''' <summary>
    ''' Shifts the Z position by the difference between the previous and the new tool length, so the
    ''' tool tip keeps the same Z reference. For example, previous 40, new 45 and Z at 10 gives Z 5.
    ''' This happens only when both lengths are known, and a known length always becomes the new
    ''' reference.
    ''' </summary>
    Public Sub Compensate_Length(T As Double)
        If T_Valid(T) AndAlso Tool_Last_Length <> Double.MinValue AndAlso Tools(T).Length <> Double.MinValue Then CNC.Set_Pos_MM(Axis.Z, CNC.Pos.InMillimeters(Axis.Z) + Tool_Last_Length - Tools(T).Length, False, False)
        If T_Valid(T) AndAlso Tools(T).Length <> Double.MinValue Then
            Tool_Last_Length = Tools(T).Length
        End If
    End Sub

    ''' <summary>
    ''' Entries are keyed by tool number together with the cleaned name. Repeated changes to the
    ''' same pair only raise Changes, and the entry keeps the line and data of its first occurrence.
    ''' </summary>
    Public Sub Add_Toolchange(T As Integer, Name As String, Zeile As Integer, D As Double, Info As String)
        Name = Clean_Tool_Str(Name)
        Dim E = Toolchanges.Find(Function(x) x.Tool = T AndAlso x.Name = Name)
        If E Is Nothing Then
            E = New c_ATC_Tool(T, Name, Zeile, D, Info)
            Toolchanges.Add(E)
        End If
        E.Changes += 1
        If Second_Tool_Line = -1 Then Second_Tool_Line = Zeile
        If Second_Tool_Line = -2 Then Second_Tool_Line = -1
    End Sub
    ''' <summary>
    ''' Fills in empty tool names from the program, and copies diameter and info only when the names
    ''' agree. It collects name mismatches and out-of-range tool numbers, then shows them all in a
    ''' single modal dialog.
    ''' </summary>
    Public Sub Analyze_Toolchanges()
        If Not EN Then Exit Sub
        Dim Errors As String = ""
        For Each T In Toolchanges
            If T_Valid(T.Tool) Then
                If Tools(T.Tool).Name = "" Then Tools(T.Tool).Name = T.Name
                If Tools(T.Tool).Name = T.Name Then
                    Tools(T.Tool).Diameter = T.Diameter
                    Tools(T.Tool).Info = T.Info
                End If
                If Tools(T.Tool).Name <> "" AndAlso T.Name <> "" AndAlso Clean_Tool_Str(Tools(T.Tool).Name) <> T.Name Then Errors &= Ü("Tool_Name_Mismatch", CStr(T.Tool), CStr(T.Line), T.Name, Clean_Tool_Str(Tools(T.Tool).Name))
            Else
                Errors &= Ü("Tool_Number_Invalid", CStr(T.Tool), CStr(T.Line), CNT(Tools))
            End If
        Next
        If Errors <> "" Then MessageDialog.MSG_Modal("CNC_MSG_ATC_Errors", Errors)
    End Sub
    ''' <summary>
    ''' Returns the last active socket holding the tool, or -1 when the tool is in no socket or the
    ''' number is undefined.
    ''' </summary>
    Public Function Socket(T As Double) As Integer
        Dim R As Integer = -1
        If T = Double.MinValue Then Return R
        For I = 0 To Min(Socket_Count - 1, UBound(Sockets))
            IntHelpers.SetIf(R, Sockets(I).Tool = T, I)
        Next
        Return R
    End Function
    Public Function Socket_Name(T As Double) As String
        Dim S As Integer = Socket(T)
        If S = -1 Then Return Ü("TLM_Tool_No_Socket")
        Return Sockets(S).Name
    End Function

    Public Function Cover_Available(TLS As Boolean) As Boolean
        Return CNC.Output_Valid(PickInt(TLS, CNC.TLS.Cover_OP - 1, Cover_OP - 1))
    End Function
    Public Function Cover_Shared() As Boolean
        Return CNC.TLS.Cover_OP = Cover_OP
    End Function
    ''' <summary>
    ''' TLS selects the length sensor's cover output, sensor, delay and message keys instead of the
    ''' changer's. Only opening waits for the delay and the open sensor; closing just switches the
    ''' output.
    ''' </summary>
    Public Sub Cover_Open_Close(Open As Boolean, TLS As Boolean)
        If Not Cover_Available(TLS) Then Exit Sub
        Dim Input As Integer = PickInt(TLS, CNC.Input_Function_Input(InputType.TLS_Cover), CNC.Input_Function_Input(InputType.ATC_Cover))
        Dim Output As Integer = PickInt(TLS, CNC.TLS.Cover_OP - 1, Cover_OP - 1)
        Dim Delay As Double = PickDouble(TLS, CNC.TLS.Cover_Delay, Cover_Delay)
        Dim ST As String = PickString(TLS, "TLS", "ATC")
        With CNC
            If Not ESC Then .OUT_SET(Output, Open, False, True)
            If Open AndAlso Delay > 0.0 AndAlso Not ESC Then .CMD_Wait_S(Delay, False)
            If Open AndAlso .Input_Valid(Input) AndAlso Not ESC Then
                If Not .CMD_Wait_Input(Input, True, Ü("MSG_" & ST & "_Wait_Cover_Open"), False, Sensor_Timeouts * 1000) Then Error_Messages &= Ü("MSG_" & ST & "_Wait_Cover_Open_Fail")
            End If

        End With
    End Sub
    Public Function Pos_Tool(T As Integer, Optional In_Out As Boolean = False) As _Punkt.Point4D
        Return Pos_Socket(Socket(T), In_Out)
    End Function
    ''' <summary>
    ''' Sockets run along X for Back and Front and along Y otherwise. With In_Out the point is moved
    ''' out of the rack by XY_In_Out and up by Z_Lift. Example: Location Back, Pos (100, 500, -50),
    ''' Spacing 100, I = 2, XY_In_Out 50, Z_Lift 10 gives (300, 450, -40).
    ''' </summary>
    Public Function Pos_Socket(I As Integer, Optional In_Out As Boolean = False) As _Punkt.Point4D
        Dim R = Pos
        Select Case Location
            Case AtcLocation.Back, AtcLocation.Front
                R += New _Punkt.Point4D(Spacing * I, 0, 0, 0)
            Case Else
                R += New _Punkt.Point4D(0, Spacing * I, 0, 0)
        End Select
        If In_Out Then
            Select Case Location
                Case AtcLocation.Back
                    R += New _Punkt.Point4D(0, -XY_In_Out, Z_Lift, 0)
                Case AtcLocation.Front
                    R += New _Punkt.Point4D(0, +XY_In_Out, Z_Lift, 0)
                Case AtcLocation.Left
                    R += New _Punkt.Point4D(+XY_In_Out, 0, Z_Lift, 0)
                Case AtcLocation.Right
                    R += New _Punkt.Point4D(-XY_In_Out, 0, Z_Lift, 0)
            End Select
        End If
        Return R
    End Function
    ''' <summary>
    ''' If an unlocked sensor is configured, this waits for it with a timeout and records a failure
    ''' in Error_Messages. Without that sensor it waits a fixed Clamp_Delay instead. Output numbers
    ''' are stored 1-based, hence the minus one.
    ''' </summary>
    Public Sub Clamp_Open()
        If Not ESC Then CNC.OUT_SET(Out_Release - 1, True, False)
        If Not ESC AndAlso CNC.Input_Valid(CNC.Input_Function_Input(InputType.ATC_Unlocked)) Then
            If Not CNC.CMD_Wait_Input(CNC.Input_Function_Input(InputType.ATC_Unlocked), True, Ü("MSG_ATC_Wait_Clamp_Open"), False, Sensor_Timeouts * 1000) Then Error_Messages &= Ü("MSG_ATC_Wait_Clamp_Open_Fail")
        End If
        If Not ESC AndAlso Not CNC.Input_Valid(CNC.Input_Function_Input(InputType.ATC_Unlocked)) Then CNC.GS_Sleep(Clamp_Delay * 1000)
    End Sub
    ''' <summary>
    ''' Also ends the air blast, so sequences that start blowing rely on this call to stop it.
    ''' </summary>
    Public Sub Clamp_Close()
        If Not ESC Then CNC.OUT_SET(Out_Release - 1, False, False)
        If Not ESC AndAlso CNC.Input_Valid(CNC.Input_Function_Input(InputType.ATC_Locked)) Then
            If Not CNC.CMD_Wait_Input(CNC.Input_Function_Input(InputType.ATC_Locked), True, Ü("MSG_ATC_Wait_Clamp_Close"), False, Sensor_Timeouts * 1000) Then Error_Messages &= Ü("MSG_ATC_Wait_Clamp_Close_Fail")
        End If
        If Not ESC AndAlso Not CNC.Input_Valid(CNC.Input_Function_Input(InputType.ATC_Locked)) Then CNC.GS_Sleep(Clamp_Delay * 1000)
        Blow_End()
    End Sub
    Public Sub Blow_Start(Delay As Boolean)
        If Not ESC Then CNC.OUT_SET(Blow_OP - 1, True, False)
        If Not ESC Then If Delay Then CNC.GS_Sleep(Blow_Time * 1000)
    End Sub
    Public Sub Blow_End()
        CNC.OUT_SET(Blow_OP - 1, False, False)
    End Sub
    Public Function Pressure_Sensor_Available() As Boolean
        Return IntHelpers.I_Range(Air_Pressure_In, 1, CNC.FW.ADC_CNT)
    End Function

    ''' <summary>
    ''' Immediate_Reload leaves the clamp open and the cover as it is, because Load_Tool follows
    ''' straight away. Tool is cleared only if the sequence finished without ESC.
    ''' </summary>
    Public Sub Unload_Tool(L As Boolean, Immediate_Reload As Boolean)
        Error_Messages = ""
        If Tool = Double.MinValue AndAlso Not MessageDialog.Yes_No("CNC_MSG_ATC_No_Tool_Loaded") Then Exit Sub
        With CNC
            If L Then .Lock(ControlMessage.ATC)
            .Spindle_SET(False)

            ' Waits for enough air pressure before the clamp is used, but only when the configured
            ' analog input exists.
            If Not ESC AndAlso Pressure_Sensor_Available() Then .CMD_Wait_Analog(Air_Pressure_In, Air_Pressure_Min, "ATC_Wait_Air", False, Air_Pressure_Timeout * 1000, "ATC_Wait_Air_Fail")

            If Socket(Tool) = -1 Then ' Tool is not in its socket
                Goto_TCP()
                If Not ESC Then .CMD_Wait_Key(Ü("ATC_Prompt_Hold_Tool"), False)
                Clamp_Open()
                Blow_Start(True)

                Blow_End()
                If Not ESC Then .CMD_Wait_Key(Ü("ATC_Prompt_Remove_Tool", CStr(Tool), Tool_Name(Tool)), False)
                If Not Immediate_Reload Then Clamp_Close()


            Else ' Tool is in its socket
                Cover_Open_Close(True, False)
                ' If the straight move to the socket's entry point would pass near a socket, the
                ' machine first moves at approach height to the entry point's row coordinate while
                ' keeping its current position along the row.
                If Check_Collision(.Abs_Pos().InMillimeters, Pos_Tool(Tool, True)) Then
                    Dim P As _Punkt.Point4D = Pos_Tool(Tool, True)
                    P.Z = .Approach_Height(Z_Approach, P.Z)
                    If .ATC.Location = AtcLocation.Back OrElse .ATC.Location = AtcLocation.Front Then
                        P.X = .Abs_Pos().InMillimeters.X
                    Else
                        P.Y = .Abs_Pos().InMillimeters.Y
                    End If
                    .Goto_Abs_Pos(P, "", Z_Approach)
                End If
                ' Enters the socket in XY at the lift height, then lowers to the socket Z before
                ' the clamp opens, so the tool is released while resting in the socket.
                .Goto_Abs_Pos(Pos_Tool(Tool, True), "", Z_Approach)
                .MM_M_XY(Pos_Tool(Tool, False))
                .MM_M(Pos.Z)
                Clamp_Open()
                ' The spindle rises by Blow_Distance with air on to clean the taper, and then
                ' climbs to Z_Clear.
                Blow_Start(False)
                .MM_M(Pos.Z + Blow_Distance)
                Blow_End()
                .MR_UP_Limited(Z_Clear)
                If Not Immediate_Reload Then Clamp_Close()
                ' Only a plain unload backs out of the rack and closes the cover. A reload keeps
                ' the cover open for Load_Tool.
                If Not Immediate_Reload AndAlso Cover_Available(False) Then
                    .MM_M_XY(Pos_Tool(Tool, True))
                    Cover_Open_Close(False, False)

                End If

            End If
            If L Then .Unlock()
            If ESC Then
                MessageDialog.MSG("CNC_MSG_ATC_Aborted", {Error_Messages}, True)
            Else
                Tool = Double.MinValue
            End If
            CncWindow.Update_Tool_List(False)
        End With
    End Sub
    ''' <summary>
    ''' Does nothing for the tool already loaded or an invalid number. Any current tool is unloaded
    ''' first with Immediate_Reload, and an abort there stops the load.
    ''' </summary>
    Public Sub Load_Tool(L As Boolean, T As Double, Optional Measure As Boolean = False, Optional No_Comp As Boolean = False)
        Error_Messages = ""
        If T = Tool OrElse Not T_Valid(T) Then Exit Sub
        If Tool <> Double.MinValue Then
            Unload_Tool(L, True)
            If ESC Then Exit Sub
        End If

        With CNC
            If L Then .Lock(ControlMessage.ATC)
            .Spindle_SET(False)
            If Not ESC AndAlso Pressure_Sensor_Available() Then .CMD_Wait_Analog(Air_Pressure_In, Air_Pressure_Min, "ATC_Wait_Air", False, Air_Pressure_Timeout * 1000, "ATC_Wait_Air_Fail")
            If Socket(T) = -1 Then ' Tool is not in its socket
                ' Manual path for a tool with no socket: the clamp opens before the prompt so the
                ' operator can insert the tool, and it closes after a timed blast.
                Goto_TCP()
                Clamp_Open()

                If Not ESC Then .CMD_Wait_Key(Ü("ATC_Prompt_Insert_Tool", CStr(T), Tool_Name(T)), False)
                Blow_Start(True)
                Clamp_Close()
                If Not ESC Then .CMD_Wait_Key(Ü("ATC_Prompt_Release_Tool"), True)
            Else
                Cover_Open_Close(True, False)
                ' Moves to the socket with the open spindle above it, then stops Blow_Distance
                ' above the seat to blow before it picks up the tool.
                .Goto_Abs_Pos(Pos_Tool(T), "", Z_Approach, New _Punkt.Point4D(0, 0, Z_Clear, 0), 0.01)
                Clamp_Open()
                .MM_M(Pos.Z + Blow_Distance)
                Blow_Start(True)
                .MM_M(Pos.Z)
                Clamp_Close()
                .MM_M(Pos_Tool(T, True).Z)
                .MM_M_XY(Pos_Tool(T, True))

                ' The cover stays open when a measurement follows and the cover is shared with the
                ' length sensor.
                If Not (Measure AndAlso Cover_Shared()) Then Cover_Open_Close(False, False)

            End If
            If ESC Then
                MessageDialog.MSG("CNC_MSG_ATC_Aborted", {Error_Messages}, True)
            Else
                Tool = T
            End If
            ' Measuring runs before compensation, so Compensate_Length uses the newly measured
            ' length.
            If Not ESC AndAlso Measure Then .TLS.Tool_Measure(True, False, Measure, No_Comp)
            If Not No_Comp AndAlso Not ESC Then Compensate_Length(T)
            If L Then .Unlock()
            CncWindow.Update_Tool_List(False)
        End With
    End Sub
    ''' <summary>
    ''' One routine both reads and writes the settings, so the order of the keys is fixed for both
    ''' directions.
    ''' </summary>
    Public Sub IO(S As c_Setting)
        S.Comment("Tool changes")
        S.ReadWriteBool(Pos_Man_EN, "Tool change position enabled")
        S.ReadWritePoint(Pos_Man, "Tool change position")
        S.ReadWriteBool(EN, "ATC enabled")
        S.ReadWritePoint(Pos, "ATC socket A pos")
        S.ReadWriteDouble(Socket_Count, "ATC sockets")
        S.ReadWriteDouble(Spacing, "ATC socket spacing")
        S.ReadWriteEnum(Location, "ATC location")
        S.ReadWriteDouble(Z_Approach, "ATC approach height")
        S.ReadWriteDouble(Z_Lift, "ATC lift height")
        S.ReadWriteDouble(Z_Clear, "ATC clearance height")
        S.ReadWriteDouble(XY_In_Out, "ATC XY in out")
        S.ReadWriteDouble(Blow_OP, "ATC output blow cleaning")
        S.ReadWriteDouble(Out_Release, "ATC output tool release")

        ' When reading, a release output whose spindle lock entry is zero or negative gets the
        ' value 2.
        If S.Reading AndAlso IntHelpers.I_Range(Out_Release - 1, CNC.OP.Spindle_Lock) AndAlso CNC.OP.Spindle_Lock(Out_Release - 1) <= 0 Then CNC.OP.Spindle_Lock(Out_Release - 1) = 2
        S.ReadWriteDouble(Clamp_Delay, "ATC tool release delay")
        S.ReadWriteDouble(Blow_Time, "ATC blow time")
        S.ReadWriteDouble(Cover_OP, "ATC cover output")
        S.ReadWriteDouble(Cover_Delay, "ATC cover delay")
        S.ReadWriteDouble(Air_Pressure_In, "ATC air pressure sensor")
        S.ReadWriteDouble(Air_Pressure_Min, "ATC air pressure min")
        S.ReadWriteDouble(Air_Pressure_Timeout, "ATC air pressure timeout")
        S.ReadWriteDouble(Sensor_Timeouts, "ATC cover timeout")
        S.ReadWriteBool(T1_Is_Probe, "Tool 1 is 3D probe")
        S.Comment("")
    End Sub

    ''' <summary>
    ''' Used on both sides of the name comparison in Analyze_Toolchanges, so that differences in
    ''' spacing or in the bracketed part covered by Remove_Zwischen do not count as a mismatch.
    ''' </summary>
    Private Function Clean_Tool_Str(S As String) As String
        Return Remove_Double_Spaces(Remove_Zwischen(S, "("c, ")"c)).Trim()
    End Function
    Public Sub Goto_TCP()
        ' FirstDefined picks between Pos_Man and a fallback at half the X limit, Y 0 and the Z
        ' limit.
        CNC.Goto_Abs_Pos(_Punkt.FirstDefined(Pos_Man, New _Punkt.Point4D(CNC.REF.LIM.X / 2, 0, CNC.REF.LIM.Z, 0)), "TC_Pos", Z_Approach)
    End Sub

    ''' <summary>
    ''' All names and lengths are cleared before the import, so tools missing from the file end up
    ''' unnamed and unmeasured. Entries whose numbers fall outside the tool range are ignored.
    ''' </summary>
    Public Sub Tool_List_Import()
        Dim FF As FileFormat = FileFormat.TL
        Dim Pfad As String = ""
        If Not DLG_Open(FF, Pfad) Then Exit Sub
        For I = 0 To CNT(Tools)
            Tools(I).Name = ""
            Tools(I).Length = Double.MinValue
        Next
        Dim TB As New c_Tools(Nothing, D_Open.FileName)
        For Each TI In TB.Items
            If T_Valid(TI.GetNumber()) Then
                Tools(TI.GetNumber()).Name = TI.Name
            End If
        Next
        CncWindow.Update_Tool_List(False)
    End Sub
    ''' <summary>
    ''' Tests the XY segment from P to Q against socket positions, including one position beyond
    ''' each end of the row. A clearance under 99 percent of XY_In_Out counts as a collision. A
    ''' disabled changer never reports one.
    ''' </summary>
    Public Function Check_Collision(P As _Punkt.Point4D, Q As _Punkt.Point4D) As Boolean
        If Not EN Then Return False
        Dim M As New _Linie.Segment2(P, Q)
        For I = -1 To Socket_Count
            If _Linie.Distance2D(M, Pos_Socket(I, False)) < XY_In_Out * 0.99 Then Return True
        Next
        Return False
    End Function

End Class
End Namespace
