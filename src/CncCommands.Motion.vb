Namespace Calleza
Partial Public Class CncCommands

#Region "Units and positions"
    ''' <summary>
    ''' The command feed in mm/s, used by typed moves without their own feed.
    ''' </summary>
    Public Feed As Double = 10
    ''' <summary>
    ''' The work origin (zero point) in machine steps: Pos = Abs_Pos - Nullpunkt.
    ''' </summary>
    Public Nullpunkt As New _Punkt.Point4D
    ''' <summary>
    ''' The origin before the last change that asked for a backup (ORIGIN BACK, Restore_Origin).
    ''' </summary>
    Public Nullpunkt_Backup As New _Punkt.Point4D
    ''' <summary>
    ''' Show machine (True) or work coordinates (ABS / REL).
    ''' </summary>
    Public Display_Abs As Boolean = False
    ''' <summary>
    ''' Probe offset in mm per axis ("NP OFFSET x y z").
    ''' </summary>
    Public Antastoffset As New _Punkt.Point4D
    ''' <summary>
    ''' Work position (mm) where Z was last set with Mark; "NZ" returns there in X and Y.
    ''' </summary>
    Public Scan_Nullpunkt As New _Punkt.Point4D
    ''' <summary>
    ''' The machine positions (mm) reached by moves and jogging, for the display.
    ''' </summary>
    Public Trail As New List(Of _Punkt.Point4D)

    ''' <summary>
    ''' Machine position = Pos_Base + Pos_Sent - Pos_Rest (steps): the steps of all motion blocks sent, less the rest R
    ''' that the controller has not run yet (Get_Kommandorest, stubs/PROTOCOL.md §2).
    ''' </summary>
    Private Pos_Base As New _Punkt.Point4D
    Private Pos_Sent As New _Punkt.Point4D
    Private Pos_Rest As New _Punkt.Point4D
    ''' <summary>
    ''' False until the rest has been read on this link; the first reading then keeps the machine position as it was.
    ''' Init sets it back to False, because a new controller starts with its own rest.
    ''' </summary>
    Friend Rest_Synced As Boolean = False

    Public Function MM2S(MM As Double, A As Axis) As Double
        Return MM * MECH.Steps_Rev(A) / MECH.Distance_Rev(A)
    End Function

    Public Function S2MM(S As Double, A As Axis) As Double
        Return S * MECH.Distance_Rev(A) / MECH.Steps_Rev(A)
    End Function

    ''' <summary>
    ''' The maximum feed of each axis in mm/s: the mechanics' maximum, limited by the controller's step rate F_Max.
    ''' </summary>
    Public ReadOnly Property Fmax As _Punkt.Point4D
        Get
            Dim F As _Punkt.Point4D = MECH.Max_Feed
            If FW.F_Max > 0 Then
                For A As Axis = Axis.X To Axis.Z
                    F(A) = Math.Min(F(A), S2MM(FW.F_Max, A))
                Next
            End If
            Return F
        End Get
    End Property

    ''' <summary>
    ''' The feed that every axis can run (FMAX): the smallest of the axes' maximum feeds.
    ''' </summary>
    Public ReadOnly Property Ramp_Maxfeed As Double
        Get
            Return Math.Min(Fmax.X, Math.Min(Fmax.Y, Fmax.Z))
        End Get
    End Property

    ''' <summary>
    ''' Machine position in steps.
    ''' </summary>
    Public Function Abs_Pos() As _Punkt.Point4D
        Return Pos_Base + Pos_Sent - Pos_Rest
    End Function

    ''' <summary>
    ''' Work position in steps.
    ''' </summary>
    Public ReadOnly Property Pos As _Punkt.Point4D
        Get
            Return Abs_Pos() - Nullpunkt
        End Get
    End Property

    ''' <summary>
    ''' Reads the rest R (Get_Kommandorest) and with it the machine position. A free link is borrowed like Get_State
    ''' does.
    ''' </summary>
    Public Function Get_Kommandorest() As Boolean
        Dim Borrowed As Boolean = Modus(ControlMessage.Frei)
        If Borrowed Then _CM = ControlMessage.Statustimer
        Get_Kommandorest = USB.Read(CMD.Get_Kommandorest, 16)
        If Borrowed Then _CM = ControlMessage.Frei
        If Not Get_Kommandorest Then Return False

        Dim R As New _Punkt.Point4D(BitConverter.ToInt32(USB.Buffer, 0), BitConverter.ToInt32(USB.Buffer, 4), BitConverter.ToInt32(USB.Buffer, 8), BitConverter.ToInt32(USB.Buffer, 12))
        ' The first reading on a link keeps the position: the base takes up the controller's rest.
        If Not Rest_Synced Then Pos_Base += R - Pos_Rest : Rest_Synced = True
        Pos_Rest = R
    End Function

    ''' <summary>
    ''' Sets the work position of axis A to V steps by moving the origin. Mark: with Z, the X and Y position is kept as
    ''' Scan_Nullpunkt. Backup: the old origin of A is kept for Restore_Origin.
    ''' </summary>
    Public Sub Set_Pos(A As Axis, V As Double, Optional Mark As Boolean = False, Optional Backup As Boolean = False)
        If Backup Then Nullpunkt_Backup(A) = Nullpunkt(A)
        Nullpunkt(A) = Abs_Pos()(A) - V
        If Mark AndAlso A = Axis.Z Then Scan_Nullpunkt = New _Punkt.Point4D(Pos.InMillimeters, 0)
    End Sub

    Public Sub Set_Pos_MM(A As Axis, V As Double, Optional Mark As Boolean = False, Optional Backup As Boolean = False)
        Set_Pos(A, MM2S(V, A), Mark, Backup)
    End Sub

    ''' <summary>
    ''' Sets the machine position of axis A to V mm (homing); the origin stays where it is in machine coordinates.
    ''' </summary>
    Private Sub Set_Abs_MM(A As Axis, V As Double)
        Pos_Base(A) += MM2S(V, A) - Abs_Pos()(A)
    End Sub

    ''' <summary>
    ''' Sets the origin back to the one before the last backed-up change; with Backup the current one becomes the
    ''' backup, so a second call returns.
    ''' </summary>
    Public Sub Restore_Origin(Backup As Boolean)
        Dim N As _Punkt.Point4D = Nullpunkt
        Nullpunkt = Nullpunkt_Backup
        If Backup Then Nullpunkt_Backup = N
    End Sub

    ''' <summary>
    ''' Sets the work position of X, Y and Z to 0 (NULL / ZERO, gamepad).
    ''' </summary>
    Public Sub Zero_All(Optional Mark As Boolean = False, Optional Backup As Boolean = False)
        For A As Axis = Axis.X To Axis.Z
            Set_Pos(A, 0, Mark, Backup)
        Next
    End Sub
#End Region

#Region "Motion"
    ''' <summary>
    ''' Moves outside the travel limits (REF.TravelLimitEnabled) are shortened to the limit (True) or not run (False).
    ''' </summary>
    Public Shorten_Softlimit_Violations As Boolean = False
    ''' <summary>
    ''' While not None, every move stops on probe contact (PR_M_Set); a move with Ignore_Probe does not.
    ''' </summary>
    Public Probe_Mode As PlungeMode = PlungeMode.None

    ''' <summary>
    ''' The PWM value (0 to 255) sent last; every motion block carries it (stubs/PROTOCOL.md §4).
    ''' </summary>
    Private PWM_Value As Byte = 0
    ''' <summary>
    ''' Motion blocks sent since the last Get_State of the flow control.
    ''' </summary>
    Private Blocks_Pending As Integer = 0
    Private OVR_Sent As Integer = -1

    ''' <summary>
    ''' Relative move by DX, DY, DZ steps at feed F (mm/s; 0 or less: as fast as the axes allow), waiting until it has
    ''' run. Probe: stop on probe contact; Ignore_Probe: not even in Probe_Mode; Zeile: the program line (-1: none);
    ''' Release: stop when the probe releases; Reference: a limit switch ends the move without an error (homing);
    ''' Check_Limits: keep to the travel limits (see Shorten_Softlimit_Violations). Nothing moves once ESC is set.
    ''' </summary>
    Public Sub M_R(DX As Integer, DY As Integer, DZ As Integer, F As Double, Optional Probe As Boolean = False, Optional Ignore_Probe As Boolean = False, Optional Zeile As Integer = -1, Optional Release As Boolean = False, Optional Reference As Boolean = False, Optional Check_Limits As Boolean = False)
        If ESC OrElse _Shutdown Then Exit Sub
        If Not Rest_Synced Then Get_Kommandorest()

        Dim D As New _Punkt.Point4D(DX, DY, DZ, 0)
        If Check_Limits AndAlso REF.TravelLimitEnabled AndAlso Not Softlimit(D) Then Exit Sub
        If _Punkt.Null(D) Then Exit Sub

        Dim Flags As Byte = 0
        If (Probe OrElse Probe_Mode <> PlungeMode.None) AndAlso Not Ignore_Probe Then Flags = Flags Or CByte(1)
        If Release Then Flags = Flags Or CByte(2)
        If Reference Then Flags = Flags Or CByte(4)

        Dim B As Boolean = Borrow(ControlMessage.Add_CMD)
        ' Errors and a contact stop of an earlier move are cleared before a new one.
        If State.ERR <> 0 OrElse (State.Status And 4) <> 0 Then USB.Send(CMD.Clear_Errors)
        Send_OVR(True)
        Send_Move(D, F, Flags)
        Wait_Motion()
        If B Then Unlock()
    End Sub

    ''' <summary>
    ''' Checks D against the travel limits (0 to REF.LIM per axis, machine coordinates). A violation shortens D along
    ''' its line or, without Shorten_Softlimit_Violations, sets ESC and returns False.
    ''' </summary>
    Private Function Softlimit(ByRef D As _Punkt.Point4D) As Boolean
        Dim P As _Punkt.Point4D = Abs_Pos()
        Dim T As Double = 1
        For A As Axis = Axis.X To Axis.Z
            Dim L As Double = MM2S(REF.LIM(A), A)
            If D(A) > 0 AndAlso P(A) + D(A) > L Then T = Math.Min(T, (L - P(A)) / D(A))
            If D(A) < 0 AndAlso P(A) + D(A) < 0 Then T = Math.Min(T, -P(A) / D(A))
        Next
        If T >= 1 Then Return True
        If Not Shorten_Softlimit_Violations Then
            CNC_MSG("Softlimit_Violation", Nothing, RunState.Manual)
            ESC = True
            Return False
        End If
        T = Math.Max(T, 0)
        D = New _Punkt.Point4D(Math.Truncate(D.X * T), Math.Truncate(D.Y * T), Math.Truncate(D.Z * T), 0)
        Return True
    End Function

    ''' <summary>
    ''' Splits the move D (steps) into motion blocks: a ramp up from MECH.Min_F over MECH.Acc_Dist, the run at F and a
    ''' ramp down, each axis kept within Fmax.
    ''' </summary>
    Private Sub Send_Move(D As _Punkt.Point4D, F As Double, Flags As Byte)
        Dim DM As _Punkt.Point4D = D.InMillimeters
        Dim L As Double = _Punkt.VEC_L(DM)
        If L <= 0 Then Exit Sub
        If F <= 0 Then F = Double.MaxValue
        For A As Axis = Axis.X To Axis.Z
            If DM(A) <> 0 Then F = Math.Min(F, Fmax(A) * L / Math.Abs(DM(A)))
        Next

        Dim V0 As Double = Math.Min(MECH.Min_F, F)
        Dim Acc As Double = 0
        If MECH.Acc_Dist > 0 AndAlso F > V0 Then Acc = (F * F - V0 * V0) / (2 * MECH.Acc_Dist)
        Dim LA As Double = 0
        If Acc > 0 Then LA = Math.Min(MECH.Acc_Dist, L / 2)
        Dim VP As Double = F
        If Acc > 0 Then VP = Math.Sqrt(V0 * V0 + 2 * Acc * LA)

        ' Segment ends (distance from the start) and their times.
        Const N As Integer = 8
        Dim X As New List(Of Double), T As New List(Of Double)
        Dim V As Func(Of Double, Double) = Function(S As Double) Math.Sqrt(V0 * V0 + 2 * Acc * S)
        If LA > 0 Then
            For I = 1 To N
                X.Add(LA * I / N) : T.Add((V(LA * I / N) - V(LA * (I - 1) / N)) / Acc)
            Next
        End If
        If L - 2 * LA > 0 Then X.Add(L - LA) : T.Add((L - 2 * LA) / VP)
        If LA > 0 Then
            For I = 1 To N
                X.Add(L - LA + LA * I / N) : T.Add((V(LA * (N - I + 1) / N) - V(LA * (N - I) / N)) / Acc)
            Next
        End If

        Dim Done As New _Punkt.Point4D
        Dim Zeit As Double = 0
        For I = 0 To X.Count - 1
            Dim S As Double = PickDouble(I = X.Count - 1, 1, X(I) / L)
            Dim Ziel As New _Punkt.Point4D(Math.Round(D.X * S), Math.Round(D.Y * S), Math.Round(D.Z * S), 0)
            Zeit += T(I)
            ' A segment too short for a step gives its time to the next one.
            If Ziel = Done Then Continue For
            Send_Prog_Data(Ziel - Done, CUInt(Math.Max(1, Math.Min(Zeit * 1000000.0, UInteger.MaxValue))), Flags)
            Done = Ziel
            Zeit = 0
        Next
    End Sub

    ''' <summary>
    ''' Sends one motion block (Prog_data): the deltas in steps, the duration in µs at 100 % feed override and the stop
    ''' flags, with the current PWM value. Waits while the controller's queue is full.
    ''' </summary>
    Public Sub Send_Prog_Data(D As _Punkt.Point4D, Duration As UInteger, Flags As Byte)
        If Blocks_Pending >= State.Buffer_Free Then
            Do
                Blocks_Pending = 0
                If Not Get_State() OrElse State.Buffer_Free > 0 OrElse ESC Then Exit Do
                DoEvents_Sleep(5)
            Loop
        End If
        If _Shutdown Then Exit Sub
        Dim B(22) As Byte
        B(0) = CMD.Prog_data
        Dim W() As Integer = {CInt(D.X), CInt(D.Y), CInt(D.Z), CInt(D.Radius)}
        For I = 0 To 3
            BitConverter.GetBytes(W(I)).CopyTo(B, 1 + 4 * I)
        Next
        BitConverter.GetBytes(Duration).CopyTo(B, 17)
        B(21) = Flags
        B(22) = PWM_Value
        USB.Send(B)
        If _Shutdown Then Exit Sub
        Pos_Sent += New _Punkt.Point4D(W(0), W(1), W(2), W(3))
        Blocks_Pending += 1
    End Sub

    ''' <summary>
    ''' Waits until the controller has run its queue. ESC empties the queue (Cleanup); a limit switch stops with a
    ''' message and sets ESC. The position is read afterwards.
    ''' </summary>
    Private Sub Wait_Motion()
        Do
            If Not Get_State() Then Exit Do
            Send_OVR(False)
            If (State.ERR And 1) <> 0 Then
                Dim Namen As String = ""
                For I = 0 To 15
                    If UInt32Bits.IsBitSet(State.INP_ERR, I) Then Strings.Add(Namen, IP.Name(I), ", ")
                Next
                USB.Send(CMD.Clear_Errors)
                CNC_MSG("Limit_Switch", {Namen}, RunState.Lock)
                ESC = True
                Exit Do
            End If
            If (State.Status And 1) = 0 Then Exit Do
            If ESC Then USB.Send(CMD.Cleanup) : Exit Do
            DoEvents_Sleep(5)
        Loop
        Blocks_Pending = 0
        Get_Kommandorest()
        Trail.Add(Abs_Pos().InMillimeters)
    End Sub

    ''' <summary>
    ''' Sends the feed override (F_Measurement_OVR while set, else F_OVR) when it changed, and the spindle's PWM when
    ''' S_OVR changed it.
    ''' </summary>
    Public Sub Send_OVR(Optional Force As Boolean = False)
        Dim B As Boolean = Borrow(ControlMessage.Add_CMD)
        Dim O As Integer = CInt(Math.Round(Clamp(PickDouble(F_Measurement_OVR <> -1, F_Measurement_OVR, F_OVR), 0, 255)))
        If Force OrElse O <> OVR_Sent Then USB.Send({CByte(CMD.Set_Feed_Override), CByte(O)}) : OVR_Sent = O
        If SPINDLE_ON AndAlso Spindle_PWM() <> PWM_Value Then Send_PWM(Spindle_PWM())
        If B Then Unlock()
    End Sub

    ''' <summary>
    ''' Takes the link for M when nobody holds it; True when it was taken (give it back with Unlock).
    ''' </summary>
    Private Function Borrow(M As ControlMessage) As Boolean
        Return Modus(ControlMessage.Frei) AndAlso Lock(M)
    End Function

    ''' <summary>
    ''' Converts mm to steps per axis; Double.MinValue (not given) keeps the axis where it is.
    ''' </summary>
    Private Function Delta(Target As _Punkt.Point4D, Von As _Punkt.Point4D) As _Punkt.Point4D
        Dim D As New _Punkt.Point4D
        For A As Axis = Axis.X To Axis.Z
            If Target(A) <> Double.MinValue Then D(A) = Math.Round(MM2S(Target(A), A) - Von(A))
        Next
        Return D
    End Function

    ''' <summary>
    ''' Absolute move in work coordinates (mm); Double.MinValue keeps an axis.
    ''' </summary>
    Public Sub MA_M(X As Double, Y As Double, Z As Double, F As Double, Optional Probe As Boolean = False, Optional Ignore_Probe As Boolean = False, Optional Zeile As Integer = -1)
        Dim D As _Punkt.Point4D = Delta(New _Punkt.Point4D(X, Y, Z, 0), Pos)
        M_R(CInt(D.X), CInt(D.Y), CInt(D.Z), F, Probe, Ignore_Probe, Zeile)
    End Sub
    Public Sub MA_M(V As Double, A As Axis, Optional F As Double = -1, Optional Probe As Boolean = False, Optional Ignore_Probe As Boolean = False, Optional Zeile As Integer = -1)
        Dim P As New _Punkt.Point4D(Double.MinValue)
        P(A) = V
        MA_M(P.X, P.Y, P.Z, F, Probe, Ignore_Probe, Zeile)
    End Sub
    ''' <summary>
    ''' X and Y of P, and Z.
    ''' </summary>
    Public Sub MA_M(P As _Punkt.Point4D, Z As Double, Optional F As Double = -1, Optional Probe As Boolean = False, Optional Ignore_Probe As Boolean = False, Optional Zeile As Integer = -1)
        MA_M(P.X, P.Y, Z, F, Probe, Ignore_Probe, Zeile)
    End Sub

    ''' <summary>
    ''' Absolute move in machine coordinates (mm); Double.MinValue keeps an axis. The flags are those of M_R.
    ''' </summary>
    Public Sub MM_M(X As Double, Y As Double, Z As Double, F As Double, Optional Probe As Boolean = False, Optional Ignore_Probe As Boolean = False, Optional Zeile As Integer = -1, Optional Release As Boolean = False, Optional Reference As Boolean = False, Optional Check_Limits As Boolean = False)
        Dim D As _Punkt.Point4D = Delta(New _Punkt.Point4D(X, Y, Z, 0), Abs_Pos())
        M_R(CInt(D.X), CInt(D.Y), CInt(D.Z), F, Probe, Ignore_Probe, Zeile, Release, Reference, Check_Limits)
    End Sub
    Public Sub MM_M(V As Double, Optional A As Axis = Axis.Z, Optional F As Double = -1, Optional Probe As Boolean = False, Optional Ignore_Probe As Boolean = False, Optional Zeile As Integer = -1, Optional Release As Boolean = False, Optional Reference As Boolean = False, Optional Check_Limits As Boolean = False)
        Dim P As New _Punkt.Point4D(Double.MinValue)
        P(A) = V
        MM_M(P.X, P.Y, P.Z, F, Probe, Ignore_Probe, Zeile, Release, Reference, Check_Limits)
    End Sub
    ''' <summary>
    ''' X and Y of P in machine coordinates; Z stays.
    ''' </summary>
    Public Sub MM_M_XY(P As _Punkt.Point4D, Optional F As Double = -1, Optional Probe As Boolean = False, Optional Ignore_Probe As Boolean = False, Optional Zeile As Integer = -1, Optional Release As Boolean = False, Optional Reference As Boolean = False, Optional Check_Limits As Boolean = False)
        MM_M(P.X, P.Y, Double.MinValue, F, Probe, Ignore_Probe, Zeile, Release, Reference, Check_Limits)
    End Sub

    ''' <summary>
    ''' Relative move in mm.
    ''' </summary>
    Public Sub MR_M(DX As Double, DY As Double, DZ As Double, F As Double, Optional Probe As Boolean = False, Optional Ignore_Probe As Boolean = False, Optional Zeile As Integer = -1, Optional Release As Boolean = False, Optional Reference As Boolean = False, Optional Check_Limits As Boolean = False)
        M_R(CInt(Math.Round(MM2S(DX, Axis.X))), CInt(Math.Round(MM2S(DY, Axis.Y))), CInt(Math.Round(MM2S(DZ, Axis.Z))), F, Probe, Ignore_Probe, Zeile, Release, Reference, Check_Limits)
    End Sub
    Public Sub MR_M(D As Double, A As Axis, Optional F As Double = -1, Optional Probe As Boolean = False, Optional Ignore_Probe As Boolean = False, Optional Zeile As Integer = -1, Optional Release As Boolean = False, Optional Reference As Boolean = False, Optional Check_Limits As Boolean = False)
        Dim P As New _Punkt.Point4D
        P(A) = D
        MR_M(P.X, P.Y, P.Z, F, Probe, Ignore_Probe, Zeile, Release, Reference, Check_Limits)
    End Sub

    ''' <summary>
    ''' Moves up by D mm, at most to the travel limit when it is on; nothing for D of 0 or less or undefined. A back-off:
    ''' probe contact does not stop it.
    ''' </summary>
    Public Sub MR_UP_Limited(D As Double)
        If D <= 0 Then Exit Sub
        If REF.TravelLimitEnabled Then D = Math.Min(D, REF.LIM.Z - Abs_Pos().InMillimeters.Z)
        If D > 0 Then MR_M(D, Axis.Z, -1, False, True)
    End Sub

    ''' <summary>
    ''' The height (machine Z, mm) at which to travel towards a point at height Z: Z_Approach when given, but not below
    ''' Z; otherwise not below the current height.
    ''' </summary>
    Public Function Approach_Height(Z_Approach As Double, Z As Double) As Double
        If Z_Approach <> Double.MinValue Then Return Math.Max(Z_Approach, Z)
        Return Math.Max(Abs_Pos().InMillimeters.Z, Z)
    End Function

    ''' <summary>
    ''' Goes to P (machine mm) the safe way: up to the approach height, across in X and Y, down to P.Z. Offset is added
    ''' to P where its components are defined. Within Tolerance (mm) of P in X and Y only Z moves. MSG (a CNC_MSG key)
    ''' shows meanwhile.
    ''' </summary>
    Public Sub Goto_Abs_Pos(P As _Punkt.Point4D, MSG As String, Z_Approach As Double, Optional Offset As _Punkt.Point4D = Nothing, Optional Tolerance As Double = 0.01)
        If ESC OrElse Not _Punkt.IsDefined(P) Then Exit Sub
        For A As Axis = Axis.X To Axis.Z
            If Offset(A) <> Double.MinValue Then P(A) += Offset(A)
        Next
        If MSG <> "" Then CNC_MSG(MSG)
        Dim Jetzt As _Punkt.Point4D = Abs_Pos().InMillimeters
        If Not _Punkt.XY_Gleich(Jetzt, P, Tolerance) Then
            Dim H As Double = Approach_Height(Z_Approach, P.Z)
            If Jetzt.Z < H Then MM_M(H, Axis.Z, -1, False, True)
            MM_M_XY(P)
        End If
        MM_M(P.Z, Axis.Z)
        If MSG <> "" Then CNC_MSG_CLR(MSG)
    End Sub

    ''' <summary>
    ''' Goes to the parking position (REF.Park_Pos, machine mm). L: takes the link itself.
    ''' </summary>
    Public Sub Parken(L As Boolean)
        If L AndAlso Not Lock(ControlMessage.Parken) Then Exit Sub
        Goto_Abs_Pos(REF.Park_Pos, "Parken", Double.MinValue)
        If L Then Unlock()
    End Sub

    ''' <summary>
    ''' True when a limit switch input is active.
    ''' </summary>
    Private Function Limit_Active() As Boolean
        For I = 0 To 15
            If Enum_Extensions.Contains(IP.InputTypes(I), InputType.Limit, InputType.Limit_YL, InputType.Limit_YR) AndAlso Input_Active(I) Then Return True
        Next
        Return False
    End Function

    ''' <summary>
    ''' Reference run of the axes chosen in REF.Dir: Z up to REF.LIM.Z, then X and Y down to 0, each until its limit
    ''' switch (at HomeFeed1, with Precise_Switch once more at HomeFeed2), leaving it by Back_Off. Without a limit switch
    ''' input nothing moves. The caller holds the link.
    ''' </summary>
    Public Sub Home()
        If Not IP.InputTypes.Take(16).Any(Function(x) Enum_Extensions.Contains(x, InputType.Limit, InputType.Limit_YL, InputType.Limit_YR)) Then CNC_MSG("Home_No_Switch", Nothing, RunState.Lock) : Exit Sub
        For Each A As Axis In {Axis.Z, Axis.X, Axis.Y}
            If REF.Dir(A) <= 0 OrElse ESC Then Continue For
            Dim S As Double = PickDouble(A = Axis.Z, 1, -1)
            Dim Weg As Double = PickDouble(REF.LIM(A) > 0, REF.LIM(A) * 1.5, 10000)
            If Limit_Active() Then MR_M(-S * REF.Back_Off, A, REF.HomeFeed1)
            For Each F As Double In If(REF.Precise_Switch, {REF.HomeFeed1, REF.HomeFeed2}, {REF.HomeFeed1})
                If ESC Then Exit Sub
                MR_M(S * Weg, A, F, False, True, -1, False, True)
                If ESC Then Exit Sub
                If Not Limit_Active() Then CNC_MSG("Home_Failed", {A.ToString}, RunState.Lock) : ESC = True : Exit Sub
                Set_Abs_MM(A, PickDouble(S > 0, REF.LIM(A), 0))
                MR_M(-S * REF.Back_Off, A, REF.HomeFeed1)
                Weg = 2 * REF.Back_Off
            Next
        Next
        If ESC Then Exit Sub
        REF.Homed = True
        If REF.Park_A_Home Then Parken(False)
    End Sub

    ''' <summary>
    ''' Takes the current position as the reference position of the axes chosen in REF.Dir (REF), without moving.
    ''' </summary>
    Public Sub Home_Set()
        If Not Rest_Synced Then Get_Kommandorest()
        For Each A As Axis In {Axis.X, Axis.Y, Axis.Z}
            If REF.Dir(A) > 0 Then Set_Abs_MM(A, PickDouble(A = Axis.Z, REF.LIM(A), 0))
        Next
        REF.Homed = True
    End Sub

    ''' <summary>
    ''' Mirrors (factor -1 in X or Y; 0 leaves the program as it is) and rotates (degrees about the origin;
    ''' Double.MinValue: none) the loaded program NC.
    ''' </summary>
    Public Sub Mirror_Rotate(SX As Double, SY As Double, Winkel As Double)
        If NC Is Nothing Then Exit Sub
        If SX = 0 Then SX = 1
        If SY = 0 Then SY = 1
        Dim W As Double = 0
        If Winkel <> Double.MinValue Then W = Winkel * Math.PI / 180
        Dim T As Func(Of _Punkt.Point4D, _Punkt.Point4D) = Function(P As _Punkt.Point4D) New _Punkt.Point4D(SX * P.X * Math.Cos(W) - SY * P.Y * Math.Sin(W), SX * P.X * Math.Sin(W) + SY * P.Y * Math.Cos(W), P.Z, P.Radius)
        For Each C As NcCommand In NC
            C.P = T(C.P)
            Dim DM As _Punkt.Point4D = T(C.Delta.InMillimeters)
            C.Delta = New _Punkt.Point4D(Math.Round(MM2S(DM.X, Axis.X)), Math.Round(MM2S(DM.Y, Axis.Y)), Math.Round(MM2S(DM.Z, Axis.Z)), C.Delta.Radius)
        Next
    End Sub
#End Region

#Region "Jogging"
    Private Jog_Limits As Boolean = False

    ''' <summary>
    ''' Starts jogging (keyboard, mouse, gamepad); Check_Limits keeps the jog within the travel limits. The caller holds
    ''' the link until Man_Motion_End.
    ''' </summary>
    Public Sub Man_Motion_Start(Check_Limits As Boolean, Dir As _Punkt.Point4D)
        Jog_Limits = Check_Limits
        If Not Rest_Synced Then Get_Kommandorest()
        Get_State()
        If State.ERR <> 0 Then USB.Send(CMD.Clear_Errors)
    End Sub

    ''' <summary>
    ''' Jogs along Dir at F mm/s (each axis within Fmax), until the next update; ESC stops. Also reads status and
    ''' position, which paces the callers' loops.
    ''' </summary>
    Public Sub Man_Motion_Update(Dir As _Punkt.Point4D, F As Double)
        Get_Kommandorest()
        Dim V As New _Punkt.Point4D
        Dim L As Double = _Punkt.VEC_L(Dir)
        If L > 0 AndAlso Not ESC Then
            Dim P As _Punkt.Point4D = Abs_Pos()
            For A As Axis = Axis.X To Axis.Z
                V(A) = MM2S(Clamp(Dir(A) / L * F, -Fmax(A), Fmax(A)), A)
                If Jog_Limits AndAlso REF.TravelLimitEnabled AndAlso ((V(A) > 0 AndAlso P(A) >= MM2S(REF.LIM(A), A)) OrElse (V(A) < 0 AndAlso P(A) <= 0)) Then V(A) = 0
            Next
        End If
        Send_Jog(V)
        Get_State()
        If Trail.Count = 0 OrElse Not _Punkt.XYZ_Gleich(Trail(Trail.Count - 1), Abs_Pos().InMillimeters, 0.1) Then Trail.Add(Abs_Pos().InMillimeters)
        DoEvents_Sleep(20)
    End Sub

    Public Sub Man_Motion_End()
        Send_Jog(New _Punkt.Point4D)
        Dim T As Date = Now
        Do While Get_State() AndAlso (State.Status And 1) <> 0 AndAlso T.Millisekunden < 1000
            DoEvents_Sleep(5)
        Loop
        Get_Kommandorest()
        Trail.Add(Abs_Pos().InMillimeters)
    End Sub

    ''' <summary>
    ''' Motion_Update: jog speed per axis in steps per second.
    ''' </summary>
    Private Sub Send_Jog(V As _Punkt.Point4D)
        Dim B(16) As Byte
        B(0) = CMD.Motion_Update
        Dim W() As Integer = {CInt(V.X), CInt(V.Y), CInt(V.Z), CInt(V.Radius)}
        For I = 0 To 3
            BitConverter.GetBytes(W(I)).CopyTo(B, 1 + 4 * I)
        Next
        USB.Send(B)
    End Sub
#End Region

#Region "Spindle, outputs, inputs"
    Public SPINDLE_ON As Boolean = False
    ''' <summary>
    ''' Spindle speed; 0 means RPM_Max.
    ''' </summary>
    Public RPM As Double = 0
    Private Spindle_Off_Time As Date = Date.MinValue
    ''' <summary>
    ''' Output states as last switched, index 0 for output 1.
    ''' </summary>
    Public Output_On(15) As Boolean

    Private _F_OVR As Double = 100
    Private _S_OVR As Double = 100
    ''' <summary>
    ''' Feed override in percent (0 to 100); from the pendant's knob when that is enabled.
    ''' </summary>
    Public Property F_OVR As Double
        Get
            If HR.FeedOverrideEnabled Then Return Clamp(Interpolieren(State.OVR_Feed, HR.F_Min, HR.F_Max, 0, 100), 0, 100)
            Return _F_OVR
        End Get
        Set(value As Double)
            _F_OVR = value
        End Set
    End Property
    ''' <summary>
    ''' Spindle override in percent (0 to 200); from the pendant's knob when that is enabled.
    ''' </summary>
    Public Property S_OVR As Double
        Get
            If HR.SpindleOverrideEnabled Then Return Clamp(Interpolieren(State.OVR_Spindle, HR.S_Min, HR.S_Max, 0, 200), 0, 200)
            Return _S_OVR
        End Get
        Set(value As Double)
            _S_OVR = value
        End Set
    End Property
    ''' <summary>
    ''' Feed override of measuring moves in percent, in place of F_OVR; -1 for none.
    ''' </summary>
    Public F_Measurement_OVR As Double = -1

    ''' <summary>
    ''' Switches the spindle and sets its speed (RPM -1 keeps it). Wait: after switching on, waits FM.Delay. L: takes the
    ''' link itself and does nothing when someone else holds it.
    ''' </summary>
    Public Sub Spindle_SET(ON_ As Boolean, Optional RPM As Double = -1, Optional Wait As Boolean = True, Optional L As Boolean = False)
        If L AndAlso Not Lock(ControlMessage.Spindel) Then Exit Sub
        Dim B As Boolean = Not L AndAlso Borrow(ControlMessage.Spindel)
        If RPM >= 0 Then Me.RPM = RPM
        Dim War_An As Boolean = SPINDLE_ON
        SPINDLE_ON = ON_
        If War_An AndAlso Not ON_ Then Spindle_Off_Time = Now
        Send_PWM(Spindle_PWM())
        If ON_ AndAlso Not War_An AndAlso Wait Then GS_Sleep(FM.Delay * 1000)
        If L OrElse B Then Unlock()
    End Sub

    ''' <summary>
    ''' The spindle's PWM value: off 0; on, RPM (with S_OVR) between RPM_Min and RPM_Max mapped to PWM_Min to PWM_Max
    ''' percent, or PWM_Max without RPM control; inverted with FM.Inverted.
    ''' </summary>
    Private Function Spindle_PWM() As Byte
        Dim P As Double = 0
        If SPINDLE_ON Then
            P = FM.PWM_Max
            If FM.RPM_Control Then P = Clamp(Interpolieren(PickDouble(RPM > 0, RPM, FM.RPM_Max) * S_OVR / 100, FM.RPM_Min, FM.RPM_Max, FM.PWM_Min, FM.PWM_Max), Math.Min(FM.PWM_Min, FM.PWM_Max), Math.Max(FM.PWM_Min, FM.PWM_Max))
        End If
        Dim B As Byte = CByte(Math.Round(Clamp(P, 0, 100) * 2.55))
        If FM.Inverted Then B = CByte(255 - B)
        Return B
    End Function

    ''' <summary>
    ''' Sets the PWM output (hot wire, laser) in percent, at once (Spindleconfig).
    ''' </summary>
    Public Sub Set_PWM(P As Double)
        Dim B As Boolean = Borrow(ControlMessage.Servo)
        Send_PWM(CByte(Math.Round(Clamp(P, 0, 100) * 2.55)))
        If B Then Unlock()
    End Sub

    Private Sub Send_PWM(V As Byte)
        PWM_Value = V
        USB.Send({CByte(CMD.Spindleconfig), V})
    End Sub

    Public ReadOnly Property Outputs_Available As Integer
        Get
            Return Math.Min(FW.OUT_CNT, 16)
        End Get
    End Property

    ''' <summary>
    ''' Output I (from 0) exists on the controller.
    ''' </summary>
    Public Function Output_Valid(I As Integer) As Boolean
        Return IntHelpers.I_Range(I, 0, Outputs_Available - 1) AndAlso IntHelpers.I_Range(I, FW.OUT_PRT) AndAlso IntHelpers.I_Range(I, FW.OUT_PIN) AndAlso FW.OUT_PRT(I) <> "" AndAlso FW.OUT_PIN(I) >= 0
    End Function

    ''' <summary>
    ''' Input I (from 0) exists on the controller.
    ''' </summary>
    Public Function Input_Valid(I As Integer) As Boolean
        Return IntHelpers.I_Range(I, 0, Math.Min(FW.INP_CNT, 16) - 1)
    End Function

    ''' <summary>
    ''' The first input (from 0) with the function T, -1 when none has it.
    ''' </summary>
    Public Function Input_Function_Input(T As InputType) As Integer
        For I = 0 To 15
            If IP.InputTypes(I) = T Then Return I
        Next
        Return -1
    End Function

    ''' <summary>
    ''' Input I is active: its level is 0 (closed), or 1 when it is inverted.
    ''' </summary>
    Public Function Input_Active(I As Integer) As Boolean
        Return UInt32Bits.IsBitClear(State.INP, I) Xor IP.Inv(I)
    End Function

    ''' <summary>
    ''' Switches output I (from 0); invalid outputs are ignored. Toggle: inverts it. An output with a spindle lock
    ''' (OP.Spindle_Lock, seconds) is not switched on while the spindle runs (with a message unless Silent) and waits
    ''' until the spindle has been off that long.
    ''' </summary>
    Public Sub OUT_SET(I As Integer, ON_ As Boolean, Optional Toggle As Boolean = False, Optional Silent As Boolean = False)
        If Not Output_Valid(I) Then Exit Sub
        If Toggle Then ON_ = Not Output_On(I)
        If ON_ AndAlso OP.Spindle_Lock(I) > 0 Then
            If SPINDLE_ON Then
                If Not Silent Then CNC_MSG("Output_Spindle_Lock", {OP.Name(I)})
                Exit Sub
            End If
            Dim Rest As Double = OP.Spindle_Lock(I) - Sekunden(Spindle_Off_Time)
            If Rest > 0 Then GS_Sleep(Rest * 1000)
        End If
        Dim B As Boolean = Borrow(ControlMessage.Output)
        Dim Bit As Integer = 1 << FW.OUT_PIN(I)
        Dim DIR As Integer = AVR.PRT_REG(FW.OUT_PRT(I), PORT_REG.DIR)
        Dim OUT As Integer = AVR.PRT_REG(FW.OUT_PRT(I), PORT_REG.OUT)
        If DIR >= 0 Then Write_IO(DIR, CByte(Read_IO(DIR) Or Bit))
        If OUT >= 0 Then
            Dim V As Integer = Read_IO(OUT)
            Write_IO(OUT, CByte(PickInt(ON_, V Or Bit, V And Not Bit) And 255))
        End If
        Output_On(I) = ON_
        If B Then Unlock()
    End Sub

    Private Function Read_IO(Addr As Integer) As Byte
        If USB.Read(CMD.Read_IO, 1, {CByte(Addr And 255), CByte((Addr >> 8) And 255)}) Then Return USB.Buffer(0)
        Return 0
    End Function

    Private Sub Write_IO(Addr As Integer, V As Byte)
        USB.Send({CByte(CMD.Write_IO), CByte(Addr And 255), CByte((Addr >> 8) And 255), V})
    End Sub

    ''' <summary>
    ''' Value of analog input I (from 1; 0 is the frequency input) through sensor I's conversion: raw value corrected
    ''' by In_Pro percent and In_Add, through the CONV_INP/CONV_OUT pairs, corrected by Out_Pro percent and Out_Add.
    ''' </summary>
    Public Function Analog_Value(I As Integer) As Double
        Return Analog_Value(I, Analog_Raw(I).Value)
    End Function
    ''' <summary>
    ''' The value of sensor I for the raw reading V: Analog_Value's conversion, which the settings dialog shows live.
    ''' </summary>
    Public Function Analog_Value(I As Integer, V As Double) As Double
        V = V * (1 + SNS.In_Pro(I) / 100) + SNS.In_Add(I)
        Dim CI As List(Of Double) = SNS.CONV_INP(I), CO As List(Of Double) = SNS.CONV_OUT(I)
        If CI.Count >= 2 AndAlso CO.Count = CI.Count Then
            Dim K As Integer = 1
            While K < CI.Count - 1 AndAlso V > CI(K)
                K += 1
            End While
            V = Interpolieren(V, CI(K - 1), CI(K), CO(K - 1), CO(K))
        End If
        Return V * (1 + SNS.Out_Pro(I) / 100) + SNS.Out_Add(I)
    End Function

    ''' <summary>
    ''' The averaged raw reading of sensor I: the frequency input for 0, ADC01 to ADC07 for 1 to 7.
    ''' </summary>
    Public Function Analog_Raw(I As Integer) As c_Averager
        Return If(I = 0, State.FREQ, State.ADC(I - 1))
    End Function
#End Region

#Region "Waits"
    ''' <summary>
    ''' The gamepad's OK button, set by c_Gamepad.
    ''' </summary>
    Public GP_OK_BTN As Boolean = False

    ''' <summary>
    ''' The wait loop of the CMD_Wait_* commands: reads the status, then asks Check; its result ends the wait when
    ''' Go_On is False, giving Valid, else the next cycle comes after Delay ms. ESC (unless No_ESC) and the timeout
    ''' (ms, -1 none) end it with False.
    ''' </summary>
    Private Function CMD_Wait(Check As Func(Of CMD_Result), No_ESC As Boolean, Optional Timeout As Double = -1) As Boolean
        Dim T As Date = Now
        Do
            Get_State()
            Dim R As CMD_Result = Check()
            If Not R.Go_On Then Return R.Valid
            If Not No_ESC AndAlso ESC Then Return False
            If Timeout >= 0 AndAlso T.Millisekunden >= Timeout Then Return False
            DoEvents_Sleep(CInt(Math.Max(R.Delay, 1)))
        Loop
    End Function

    ''' <summary>
    ''' Waits MS milliseconds; Show shows the remaining seconds with MSG.
    ''' </summary>
    Public Sub CMD_Wait_ms(MS As Integer, Show As Boolean, MSG As String, No_ESC As Boolean)
        Dim T As Date = Now
        Dim Rest As Integer = -1
        CMD_Wait(Function()
                     If Show AndAlso Rest <> CInt(Math.Ceiling((MS - T.Millisekunden) / 1000)) Then
                         Rest = CInt(Math.Ceiling((MS - T.Millisekunden) / 1000))
                         CNC_MSG("Wait", {MSG, CStr(Rest)})
                     End If
                     Return New CMD_Result(True, T.Millisekunden < MS, 10)
                 End Function, No_ESC)
        If Show Then CNC_MSG_CLR("Wait")
    End Sub

    Public Sub CMD_Wait_S(S As Double, No_ESC As Boolean)
        CMD_Wait_ms(CInt(S * 1000), False, "", No_ESC)
    End Sub

    ''' <summary>
    ''' Shows MSG and waits until the operator confirms: the message is acknowledged, Enter, the OK input, the pendant's
    ''' OK or the gamepad's OK button. False when ESC ended it.
    ''' </summary>
    Public Function CMD_Wait_Key(MSG As String, No_ESC As Boolean) As Boolean
        CNC_MSG("Wait_Key", {MSG}, RunState.Lock)
        KEY_P(Keys.Return, True, True)
        Dim OK_In As Integer = Input_Function_Input(InputType.OK)
        CMD_Wait_Key = CMD_Wait(Function()
                                    Dim Steht As Boolean
                                    SyncLock CNC_MSG_SL
                                        Steht = CNC_MSG_List.Any(Function(x) x.MSG = "Wait_Key")
                                    End SyncLock
                                    Dim OK As Boolean = Not Steht OrElse GP_OK_BTN OrElse KEY_P(Keys.Return, True, True) OrElse
                                        (Input_Valid(OK_In) AndAlso Input_Active(OK_In)) OrElse
                                        (HR.TWI_Connected AndAlso UInt32Bits.IsBitClear(State.INP_HR, 15))
                                    Return New CMD_Result(True, Not OK, 20)
                                End Function, No_ESC)
        CNC_MSG_CLR("Wait_Key")
    End Function

    ''' <summary>
    ''' Waits until input I (from 0) is active (ON) or not, showing MSG. A timeout (ms, -1 none) shows Fail_MSG (a
    ''' CNC_MSG key) and sets ESC, so the sequence that waits stops. False when it did not come.
    ''' </summary>
    Public Function CMD_Wait_Input(I As Integer, ON_ As Boolean, MSG As String, No_ESC As Boolean, Optional Timeout As Double = -1, Optional Fail_MSG As String = "") As Boolean
        If Not Input_Valid(I) Then Return False
        If MSG <> "" Then CNC_MSG("Wait_Input", {MSG})
        CMD_Wait_Input = CMD_Wait(Function() New CMD_Result(True, Input_Active(I) <> ON_, 10), No_ESC, Timeout)
        If MSG <> "" Then CNC_MSG_CLR("Wait_Input")
        If Not CMD_Wait_Input Then
            If Fail_MSG <> "" Then CNC_MSG(Fail_MSG, {IP.Name(I)}, RunState.Lock)
            ESC = True
        End If
    End Function

    ''' <summary>
    ''' Waits until analog input I (from 1) reaches Min, showing the CNC_MSG key MSG; a timeout (ms) shows Fail_MSG and
    ''' sets ESC. An input the controller does not have is not waited for.
    ''' </summary>
    Public Function CMD_Wait_Analog(I As Integer, Min As Double, MSG As String, No_ESC As Boolean, Optional Timeout As Double = -1, Optional Fail_MSG As String = "") As Boolean
        If Not IntHelpers.I_Range(I, 1, Math.Min(CInt(FW.ADC_CNT), State.ADC.Length)) Then Return True
        If MSG <> "" Then CNC_MSG(MSG, {SNS.Name(I)})
        CMD_Wait_Analog = CMD_Wait(Function() New CMD_Result(True, Analog_Value(I) < Min, 20), No_ESC, Timeout)
        If MSG <> "" Then CNC_MSG_CLR(MSG)
        If Not CMD_Wait_Analog Then
            If Fail_MSG <> "" Then CNC_MSG(Fail_MSG, {SNS.Name(I)}, RunState.Lock)
            ESC = True
        End If
    End Function
#End Region

End Class
End Namespace
