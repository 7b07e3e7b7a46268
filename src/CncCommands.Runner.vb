Namespace Calleza
Partial Public Class CncCommands

#Region "Program: loading"
    ''' <summary>
    ''' The loaded program: its moves (arcs split into straight pieces) with their end point P in work coordinates (mm),
    ''' their Delta in steps, feed F (mm/s, 0 for rapid moves) and spindle speed S; a line that switches, waits or runs a
    ''' command of the command line has one CMD entry before its moves.
    ''' </summary>
    Public NC As New List(Of NcCommand)
    ''' <summary>
    ''' The program line (from 0) the machine is at; a run starts here.
    ''' </summary>
    Public Aktuelle_Zeile As Integer = 0
    ''' <summary>
    ''' The lines of the loaded program (the list of the CNC window).
    ''' </summary>
    Private Prog_Lines As New List(Of c_Code_Line)

    ''' <summary>
    ''' The words of a G-code line: "G1 X10 Y-2.5" gives G 1, X 10, Y -2.5 (letters and numbers may touch, a comma counts
    ''' as a decimal point). Nothing when S is not made of such words, like "WAIT INPUT 3 ON": a line for the command
    ''' interpreter.
    ''' </summary>
    Private Function NC_Words(S As String) As List(Of KeyValuePair(Of Char, Double))
        Dim W As New List(Of KeyValuePair(Of Char, Double))
        Dim I As Integer = 0
        While I < S.Length
            Dim C As Char = S(I)
            I += 1
            If Char.IsWhiteSpace(C) Then Continue While
            If Not Char.IsLetter(C) Then Return Nothing
            While I < S.Length AndAlso Char.IsWhiteSpace(S(I))
                I += 1
            End While
            Dim A As Integer = I
            While I < S.Length AndAlso (Char.IsDigit(S(I)) OrElse "+-.,".IndexOf(S(I)) >= 0)
                I += 1
            End While
            Dim V As Double
            If Not Double.TryParse(S.Substring(A, I - A).Replace(","c, "."c), Globalization.NumberStyles.Float, Globalization.CultureInfo.InvariantCulture, V) Then Return Nothing
            W.Add(New KeyValuePair(Of Char, Double)(C, V))
        End While
        Return W
    End Function

    ''' <summary>
    ''' Reads the program lines L (the CNC window's list) into NC and marks each line: Graphic, Invalid (a word this
    ''' program does not know, a move without feed, an arc that does not fit, M6 without T; such lines are not run),
    ''' Exec_CMD (a line for the command interpreter), Spindle_On (the spindle runs when the line is reached) and Tool.
    ''' Understood: G0 G1 G2 G3 (I J or R) G4 (P seconds) G17 G20 G21 G90 G91, F S T N, M0 M1 M2 M3 M4 M5 M6 M7 M8 M9
    ''' M30; G40 G49 G54 G80 G94 change nothing. Axes that the program has not named yet take the first value it gives them. The tool changes are handed to
    ''' the tool changer, which checks them.
    ''' </summary>
    Public Sub Load_Program(L As List(Of c_Code_Line))
        Prog_Lines = L
        ' A new list, so the CNC window redraws the program.
        NC = New List(Of NcCommand)
        ATC.Toolchanges.Clear()
        ATC.Second_Tool_Line = -2

        Dim P As New _Punkt.Point4D(Double.MinValue, Double.MinValue, Double.MinValue, 0)
        Dim G As Integer = 0, Zoll As Boolean = False, Relativ As Boolean = False
        Dim F As Double = 0, S As Double = 0, T As Double = Double.MinValue
        Dim Spindel As Boolean = False, Section As Integer = 0

        For Zeile As Integer = 0 To L.Count - 1
            Dim C As c_Code_Line = L(Zeile)
            C.Invalid = False
            C.Exec_CMD = False
            C.Graphic = GCodeCommand.None
            C.Spindle_On = Spindel
            C.Tool = T
            If C.CMD = "" OrElse C.CMD = "%" Then Continue For

            Dim W As List(Of KeyValuePair(Of Char, Double)) = NC_Words(C.CMD)
            If W Is Nothing Then
                C.Exec_CMD = True
                C.Graphic = GCodeCommand.Message_To_Operator
                NC.Add(New NcCommand(P, F, S, Zeile, True, Section, False, 0, False))
                Continue For
            End If

            ' The words go into these first and count only when the whole line is understood.
            Dim G_N As Integer = G, Zoll_N As Boolean = Zoll, Relativ_N As Boolean = Relativ
            Dim F_W As Double = -1, S_W As Double = -1, T_W As Double = Double.MinValue, Dwell As Double = -1, P_W As Double = 0
            Dim Achsen As New _Punkt.Point4D(Double.MinValue, Double.MinValue, Double.MinValue, 0)
            Dim Hat_Achse As Boolean = False, Hat_IJ As Boolean = False, Hat_R As Boolean = False
            Dim I_W As Double = 0, J_W As Double = 0, R_W As Double = 0
            Dim M As New List(Of Integer)
            Dim OK As Boolean = True
            For Each Wort As KeyValuePair(Of Char, Double) In W
                Dim V As Double = Wort.Value
                Select Case Wort.Key
                    Case "G"c
                        Select Case V
                            Case 0, 1, 2, 3 : G_N = CInt(V)
                            Case 4 : Dwell = 0
                            ' XY plane, and codes that change nothing here: no cutter or length compensation, the one
                            ' origin, no canned cycle, feed per minute.
                            Case 17, 40, 49, 54, 80, 94
                            Case 20 : Zoll_N = True
                            Case 21 : Zoll_N = False
                            Case 90 : Relativ_N = False
                            Case 91 : Relativ_N = True
                            Case Else : OK = False
                        End Select
                    Case "M"c
                        If V = Math.Round(V) AndAlso V >= 0 AndAlso V <= 30 AndAlso {0, 1, 2, 3, 4, 5, 6, 7, 8, 9, 30}.Contains(CInt(V)) Then M.Add(CInt(V)) Else OK = False
                    Case "X"c : Achsen.X = V : Hat_Achse = True
                    Case "Y"c : Achsen.Y = V : Hat_Achse = True
                    Case "Z"c : Achsen.Z = V : Hat_Achse = True
                    Case "I"c : I_W = V : Hat_IJ = True
                    Case "J"c : J_W = V : Hat_IJ = True
                    Case "R"c : R_W = V : Hat_R = True
                    Case "F"c : F_W = V
                    Case "S"c : S_W = V
                    Case "T"c : If V = Math.Round(V) AndAlso V >= 0 AndAlso V <= 9999 Then T_W = V Else OK = False
                    Case "P"c : P_W = V
                    Case "N"c
                    Case Else : OK = False
                End Select
            Next

            Dim E As Double = PickDouble(Zoll_N, 25.4, 1)
            Dim F_N As Double = PickDouble(F_W >= 0, F_W * E / 60, F)
            Dim T_N As Double = PickDouble(T_W <> Double.MinValue, T_W, T)
            Dim Bewegung As Boolean = Hat_Achse OrElse (G_N >= 2 AndAlso (Hat_IJ OrElse Hat_R))
            Dim Ziel As _Punkt.Point4D = P
            For Each A As Axis In {Axis.X, Axis.Y, Axis.Z}
                If Achsen(A) <> Double.MinValue Then Ziel(A) = Achsen(A) * E + PickDouble(Relativ_N AndAlso P(A) <> Double.MinValue, P(A), 0)
            Next
            If Bewegung AndAlso G_N >= 1 AndAlso F_N <= 0 Then OK = False
            If M.Contains(6) AndAlso T_N = Double.MinValue Then OK = False

            ' The ends of the pieces of an arc in the XY plane; its Z goes along evenly.
            Dim Punkte As New List(Of _Punkt.Point4D)
            If OK AndAlso Bewegung Then
                If G_N <= 1 Then
                    Punkte.Add(Ziel)
                ElseIf P.X = Double.MinValue OrElse P.Y = Double.MinValue OrElse Not (Hat_IJ OrElse Hat_R) Then
                    OK = False
                Else
                    Dim DX As Double = Ziel.X - P.X, DY As Double = Ziel.Y - P.Y
                    If Not Hat_IJ Then
                        ' Centre from the radius, to the right of the way for G2 with R > 0.
                        Dim R As Double = R_W * E
                        Dim H2 As Double = 4 * R * R - DX * DX - DY * DY
                        If DX = 0 AndAlso DY = 0 OrElse H2 < -0.000001 Then
                            OK = False
                        Else
                            Dim H As Double = -Math.Sqrt(Math.Max(H2, 0)) / Math.Sqrt(DX * DX + DY * DY)
                            If G_N = 3 Then H = -H
                            If R < 0 Then H = -H
                            I_W = 0.5 * (DX - DY * H) / E
                            J_W = 0.5 * (DY + DX * H) / E
                        End If
                    End If
                    If OK Then Punkte = Arc_Points(P, Ziel, I_W * E, J_W * E, G_N = 2)
                End If
            End If
            If Not OK Then C.Invalid = True : Continue For

            G = G_N : Zoll = Zoll_N : Relativ = Relativ_N : F = F_N : T = T_N
            If S_W >= 0 Then S = S_W
            If Dwell >= 0 Then Dwell = P_W
            C.Tool = T

            If M.Contains(6) Then
                ' The tool's name is the line's comment; its diameter and info stay as the tool list has them.
                Section += 1
                Dim TN As Integer = CInt(T), Durchmesser As Double = 0
                If ATC.T_Valid(TN) Then Durchmesser = ATC.Tools(TN).Diameter
                ATC.Add_Toolchange(TN, C.Comment, Zeile, Durchmesser, ATC.Tool_Info(TN))
            End If

            If M.Contains(6) Then
                C.Graphic = GCodeCommand.Tool_Change
            ElseIf M.Contains(3) OrElse M.Contains(4) Then
                C.Graphic = GCodeCommand.Spindle_On
            ElseIf M.Contains(5) Then
                C.Graphic = GCodeCommand.Spindle_Off
            ElseIf M.Contains(7) OrElse M.Contains(8) Then
                C.Graphic = GCodeCommand.Output_On
            ElseIf M.Contains(9) Then
                C.Graphic = GCodeCommand.Output_Off
            ElseIf M.Contains(0) OrElse M.Contains(1) Then
                C.Graphic = GCodeCommand.Wait
            ElseIf Dwell >= 0 Then
                C.Graphic = GCodeCommand.Pause
            Else
                C.Graphic = GCodeCommand.GXX
            End If

            ' Switching, waiting and the like come before the moves of the line.
            If M.Count > 0 OrElse Dwell >= 0 OrElse (S_W >= 0 AndAlso Not Bewegung) Then NC.Add(New NcCommand(P, F, S, Zeile, True, Section, M.Contains(0) OrElse M.Contains(1), Math.Max(Dwell, 0), False))

            If Bewegung Then
                Dim DG As New _Punkt.Point4D
                For Each A As Axis In {Axis.X, Axis.Y, Axis.Z}
                    If P(A) <> Double.MinValue Then DG(A) = Ziel(A) - P(A)
                Next
                C.Graphic = NC_Graphic(G, DG)
                For Each Q As _Punkt.Point4D In Punkte
                    NC.Add(New NcCommand(Q, PickDouble(G = 0, 0, F), S, Zeile, False, Section, False, 0, G = 0))
                Next
                P = Ziel
            End If

            If M.Contains(3) OrElse M.Contains(4) Then Spindel = True
            If M.Contains(5) OrElse M.Contains(2) OrElse M.Contains(30) Then Spindel = False
        Next

        ' Axes not named before take the first value the program gives them (0 when it never does).
        Dim B As New _Punkt.Point4D
        For Each A As Axis In {Axis.X, Axis.Y, Axis.Z}
            Dim K As Integer = NC.FindIndex(Function(x) x.P(A) <> Double.MinValue)
            If K >= 0 Then B(A) = NC(K).P(A)
            For Each C As NcCommand In NC
                If C.P(A) = Double.MinValue Then C.P(A) = B(A)
            Next
        Next
        Dim Von As _Punkt.Point4D = B
        For Each C As NcCommand In NC
            C.Delta = (C.P - Von).InSteps
            Von = C.P
        Next

        ATC.Analyze_Toolchanges()
        If CncWindow IsNot Nothing Then CncWindow.Update_Tool_List(False)
    End Sub

    ''' <summary>
    ''' The ends of the straight pieces of an arc in the XY plane from S to E around S + (I, J), clockwise with CW (a full
    ''' circle when S and E meet in XY); each piece stays within 0.01 mm of the arc, Z goes along evenly.
    ''' </summary>
    Private Function Arc_Points(S As _Punkt.Point4D, E As _Punkt.Point4D, I As Double, J As Double, CW As Boolean) As List(Of _Punkt.Point4D)
        Dim CX As Double = S.X + I, CY As Double = S.Y + J
        Dim R As Double = Math.Sqrt(I * I + J * J)
        Dim A0 As Double = Math.Atan2(S.Y - CY, S.X - CX)
        Dim W As Double = Math.Atan2(E.Y - CY, E.X - CX) - A0
        If _Punkt.XY_Gleich(S, E, 0.000001) Then
            W = PickDouble(CW, -2 * Math.PI, 2 * Math.PI)
        ElseIf CW AndAlso W >= 0 Then
            W -= 2 * Math.PI
        ElseIf Not CW AndAlso W <= 0 Then
            W += 2 * Math.PI
        End If
        Dim N As Integer = 1
        If R > 0.01 Then N = CInt(Math.Max(1, Math.Ceiling(Math.Abs(W) / (2 * Math.Acos(1 - 0.01 / R)))))
        Dim Z0 As Double = PickDouble(S.Z = Double.MinValue, E.Z, S.Z)
        Dim L As New List(Of _Punkt.Point4D)
        For K As Integer = 1 To N - 1
            Dim A As Double = A0 + W * K / N
            L.Add(New _Punkt.Point4D(CX + R * Math.Cos(A), CY + R * Math.Sin(A), PickDouble(E.Z = Double.MinValue, E.Z, Z0 + (E.Z - Z0) * K / N), 0))
        Next
        L.Add(E)
        Return L
    End Function

    ''' <summary>
    ''' The symbol of a move of G0 to G3 by D (mm): up or down, straight or at a slant.
    ''' </summary>
    Private Function NC_Graphic(G As Integer, D As _Punkt.Point4D) As GCodeCommand
        Dim DZ As Double = D.Z
        Dim XY As Boolean = D.X <> 0 OrElse D.Y <> 0
        Select Case G
            Case 0, 1
                Dim B As GCodeCommand = PickEnum(G = 0, GCodeCommand.G00, GCodeCommand.G01)
                If DZ > 0 Then Return CType(B + PickInt(XY, 1, 2), GCodeCommand)
                If DZ < 0 Then Return CType(B + PickInt(XY, 3, 4), GCodeCommand)
                Return B
            Case Else
                Dim B As GCodeCommand = PickEnum(G = 2, GCodeCommand.G02, GCodeCommand.G03)
                If DZ > 0 Then Return CType(B + 1, GCodeCommand)
                If DZ < 0 Then Return CType(B + 2, GCodeCommand)
                Return B
        End Select
    End Function
#End Region

#Region "Program: run"
    ''' <summary>
    ''' The motion blocks sent during a run that the controller has not finished, oldest first; the oldest is the one
    ''' running, so its line is Aktuelle_Zeile.
    ''' </summary>
    Private Prog_Queue As New List(Of c_CNC_Buffer_Item)
    ''' <summary>
    ''' Buffer_Free of the idle controller: the places of its motion queue.
    ''' </summary>
    Private Prog_Capacity As Integer = 0
    ''' <summary>
    ''' The highest point of the program (work Z, mm), the height at which the machine travels to where a run goes on.
    ''' </summary>
    Private Prog_Z_Max As Double = 0
    Private Paused_Sent As Boolean = False
    Private Pause_Outputs As New List(Of Integer)
    Private Last_Rest As Date = Date.MinValue

    ''' <summary>
    ''' Runs the loaded program from Aktuelle_Zeile once a start was asked for (Req_Prog_Start) and the link is free; for
    ''' the status timer of the CNC window.
    ''' </summary>
    Public Sub Prog_Check()
        If Not Req_Prog_Start OrElse Prog_Running OrElse Not Modus(ControlMessage.Frei) Then Exit Sub
        Req_Prog_Start = False
        Prog_Run()
    End Sub

    ''' <summary>
    ''' The Play button of the CNC window holds the run.
    ''' </summary>
    Private Function Prog_Paused() As Boolean
        Return CncWindow IsNot Nothing AndAlso CncWindow.Prog_Pause
    End Function

    ''' <summary>
    ''' Runs the loaded program from Aktuelle_Zeile, holding the link as Programm. Moves are streamed to the controller
    ''' as planned motion blocks; switching, waits, tool changes and command lines wait until the machine has stopped.
    ''' Starting within the program switches the spindle on when the program has it on there. The run ends at the end
    ''' of the program or M2/M30 (Aktuelle_Zeile goes back to the start), at M6 (after the tool change, at the next
    ''' line; an automatic tool changer asks for the next start itself), or by ESC (at the line the machine was at;
    ''' the spindle stops).
    ''' </summary>
    Public Sub Prog_Run()
        If NC.Count = 0 OrElse _Shutdown OrElse Prog_Running Then Exit Sub
        Dim I As Integer = NC.FindIndex(Function(x) x.Zeile >= Aktuelle_Zeile)
        If I = -1 OrElse Not Prog_In_Limits(I) Then Exit Sub
        If Not Lock(ControlMessage.Programm) Then Exit Sub
        Prog_Running = True
        ESC = False
        ' Starting acknowledges the messages that held the machine (a manual tool change, a stop).
        CNC_MSG_CLR("", RunState.Lock)
        If CncWindow IsNot Nothing Then CncWindow.Prog_Pause = False
        Paused_Sent = False
        Pause_Outputs.Clear()
        Prog_Z_Max = NC.Max(Function(x) x.P.Z)
        Prog_Queue.Clear()

        If Not Rest_Synced Then Get_Kommandorest()
        Get_State()
        If State.ERR <> 0 OrElse (State.Status And 4) <> 0 Then USB.Send(CMD.Clear_Errors)
        USB.Send(CMD.Prog_start)
        Send_OVR(True)
        Prog_Outputs(OP.Autostart_CNC, True)
        If Prog_Lines(NC(I).Zeile).Spindle_On AndAlso Not SPINDLE_ON Then Spindle_SET(True, NC(I).S, True, False)

        While I < NC.Count AndAlso Not ESC AndAlso Not _Shutdown
            While Prog_Paused() AndAlso Not ESC AndAlso Prog_Poll()
                DoEvents_Sleep(20)
            End While
            If ESC Then Exit While
            If NC(I).CMD Then
                I = Prog_Exec(I)
                If I < 0 Then Exit While
            Else
                Dim J As Integer = I
                While J + 1 < NC.Count AndAlso Not NC(J + 1).CMD
                    J += 1
                End While
                Prog_Stream(I, J)
                If Not ESC Then Aktuelle_Zeile = NC(J).Zeile
                I = J + 1
            End If
        End While

        Dim Ende As Boolean = I >= NC.Count AndAlso Not ESC
        If ESC Then
            USB.Send(CMD.Cleanup)
            Spindle_SET(False, -1, False, False)
        End If
        Prog_Queue.Clear()
        Get_Kommandorest()
        Trail.Add(Abs_Pos().InMillimeters)
        Prog_Outputs(OP.Autostop_End, False)
        If Ende Then
            Aktuelle_Zeile = 0
            If REF.Park_A_Prog_End Then Parken(False)
        End If
        Unlock()
        Prog_Running = False
    End Sub

    ''' <summary>
    ''' With the travel limits on, the program from NC(I) on must stay within 0 to REF.LIM (machine coordinates) at the
    ''' current origin; otherwise it does not start.
    ''' </summary>
    Private Function Prog_In_Limits(I As Integer) As Boolean
        If Not REF.TravelLimitEnabled Then Return True
        Dim N0 As _Punkt.Point4D = Nullpunkt.InMillimeters
        For K As Integer = I To NC.Count - 1
            Dim M As _Punkt.Point4D = NC(K).P + N0
            For Each A As Axis In {Axis.X, Axis.Y, Axis.Z}
                If M(A) < -0.001 OrElse M(A) > REF.LIM(A) + 0.001 Then
                    CNC_MSG("Softlimit_Violation", Nothing, RunState.Manual)
                    Return False
                End If
            Next
        Next
        Return True
    End Function

    ''' <summary>
    ''' Switches the outputs marked in Flags (index 0 for output 1).
    ''' </summary>
    Private Sub Prog_Outputs(Flags() As Boolean, ON_ As Boolean)
        For K As Integer = 0 To Math.Min(15, UBound(Flags))
            If Flags(K) AndAlso Output_Valid(K) Then OUT_SET(K, ON_, False, True)
        Next
    End Sub

    ''' <summary>
    ''' Reads the status during a run: Aktuelle_Zeile follows the block that runs, the Play button's pause holds the
    ''' controller's queue (Prog_pause / Prog_start, with the outputs marked "autostop CNC pause" off meanwhile), the feed
    ''' and spindle overrides are sent, and the position is read every 0.1 s. ESC empties the queue (Cleanup); a limit
    ''' switch or a lost block stops with a message. False once the run has to end.
    ''' </summary>
    Private Function Prog_Poll() As Boolean
        If Not Get_State() Then Return False
        Blocks_Pending = 0
        If (State.ERR And 1) <> 0 Then
            Dim Namen As String = ""
            For K As Integer = 0 To 15
                If UInt32Bits.IsBitSet(State.INP_ERR, K) Then Strings.Add(Namen, IP.Name(K), ", ")
            Next
            USB.Send(CMD.Clear_Errors)
            CNC_MSG("Limit_Switch", {Namen}, RunState.Lock)
            ESC = True
        ElseIf (State.ERR And 4) <> 0 Then
            USB.Send(CMD.Clear_Errors)
            CNC_MSG("Prog_Block_Lost", Nothing, RunState.Lock)
            ESC = True
        End If
        If ESC Then
            USB.Send(CMD.Cleanup)
            Return False
        End If

        Dim P As Boolean = Prog_Paused()
        If P <> Paused_Sent Then
            Paused_Sent = P
            USB.Send(If(P, CMD.Prog_pause, CMD.Prog_start))
            If P Then
                For K As Integer = 0 To 15
                    If OP.Autostop_Pause(K) AndAlso Output_On(K) Then Pause_Outputs.Add(K) : OUT_SET(K, False, False, True)
                Next
            Else
                For Each K As Integer In Pause_Outputs
                    OUT_SET(K, True, False, True)
                Next
                Pause_Outputs.Clear()
            End If
        End If
        Send_OVR(False)

        ' The controller holds the last Prog_Capacity - Buffer_Free blocks sent, the running one first.
        Dim N As Integer = Math.Max(Prog_Capacity - State.Buffer_Free, 0)
        If Prog_Queue.Count > N Then Prog_Queue.RemoveRange(0, Prog_Queue.Count - N)
        If Prog_Queue.Count > 0 Then Aktuelle_Zeile = Prog_Queue(0).Zeile

        If Last_Rest.Millisekunden >= 100 Then
            Last_Rest = Now
            Get_Kommandorest()
            If Trail.Count = 0 OrElse Not _Punkt.XYZ_Gleich(Trail(Trail.Count - 1), Abs_Pos().InMillimeters, 0.1) Then Trail.Add(Abs_Pos().InMillimeters)
        End If
        Return True
    End Function

    ''' <summary>
    ''' Waits until the controller has run all blocks, following it with Prog_Poll.
    ''' </summary>
    Private Sub Prog_Drain()
        Do While Prog_Poll() AndAlso (State.Status And 1) <> 0
            DoEvents_Sleep(5)
        Loop
        Prog_Queue.Clear()
        Get_Kommandorest()
        Trail.Add(Abs_Pos().InMillimeters)
    End Sub

    ''' <summary>
    ''' Sends a motion block once the controller's queue has a free place (Buffer_Free), following the machine while it
    ''' waits.
    ''' </summary>
    Private Sub Prog_Send(B As c_CNC_Buffer_Item)
        While Blocks_Pending >= State.Buffer_Free
            If Not Prog_Poll() Then Exit Sub
            If Blocks_Pending < State.Buffer_Free Then Exit While
            DoEvents_Sleep(2)
        End While
        PWM_Value = B.PWM
        Send_Prog_Data(B.Delta, CUInt(Math.Max(1, Math.Min(B.Restzeit * 1000000.0, UInteger.MaxValue))), 0)
        Prog_Queue.Add(B)
    End Sub

    ''' <summary>
    ''' Streams the moves NC(A) to NC(B). The machine first goes to the start of NC(A) unless it is there: up to the
    ''' program's highest point (unless higher), then across and down at the feed of NC(A). The moves are planned together: each runs at its feed (rapid moves as fast as the axes
    ''' allow), every axis within Fmax; speeds change with the acceleration that reaches the feed from MECH.Min_F over
    ''' MECH.Acc_Dist (as a single move does); at a corner no axis changes its speed by more than MECH.Min_F, and the
    ''' first move starts and the last one ends at MECH.Min_F. Ramps are split into up to 8 blocks, the run at full
    ''' speed is one; a spindle speed that changes with a move goes with its blocks.
    ''' </summary>
    Private Sub Prog_Stream(A As Integer, B As Integer)
        Aktuelle_Zeile = NC(A).Zeile
        Dim Start As _Punkt.Point4D = NC(A).L_Pos()
        If Not _Punkt.XYZ_Gleich(Pos.InMillimeters, Start, 0.01) Then
            If Not _Punkt.XY_Gleich(Pos.InMillimeters, Start, 0.01) Then
                MA_M(Double.MinValue, Double.MinValue, Math.Max(Pos.InMillimeters.Z, Prog_Z_Max), -1)
                MA_M(Start.X, Start.Y, Double.MinValue, PickDouble(NC(A).G00, -1, NC(A).F))
            End If
            MA_M(Double.MinValue, Double.MinValue, Start.Z, PickDouble(NC(A).G00, -1, NC(A).F))
        End If
        If ESC OrElse Not Prog_Poll() Then Exit Sub
        Prog_Capacity = State.Buffer_Free

        ' The moves that go somewhere, from where the machine is (work coordinates, mm): their unit direction and
        ' length.
        Dim K As New List(Of Integer), D As New List(Of _Punkt.Point4D), L As New List(Of Double)
        Dim Von As _Punkt.Point4D = Pos.InMillimeters
        For I As Integer = A To B
            Dim DI As _Punkt.Point4D = NC(I).P - Von
            Dim LI As Double = _Punkt.VEC_L(DI)
            If LI > 0.000001 Then K.Add(I) : D.Add(DI / LI) : L.Add(LI)
            Von = NC(I).P
        Next
        Dim N As Integer = K.Count
        If N = 0 Then Exit Sub

        ' Feed, start/stop speed and acceleration of each move; VJ(J) is the speed where move J starts, VJ(N) where
        ' the last one ends.
        Dim V(N - 1), V0(N - 1), Acc(N - 1), VJ(N) As Double
        Dim FX As _Punkt.Point4D = Fmax
        Dim XYZ() As Axis = {Axis.X, Axis.Y, Axis.Z}
        For J As Integer = 0 To N - 1
            Dim C As NcCommand = NC(K(J))
            Dim F As Double = PickDouble(C.G00 OrElse C.F <= 0, Double.MaxValue, C.F)
            For Each Ax As Axis In XYZ
                If D(J)(Ax) <> 0 Then F = Math.Min(F, FX(Ax) / Math.Abs(D(J)(Ax)))
            Next
            V(J) = F
            V0(J) = Math.Min(MECH.Min_F, F)
            If MECH.Acc_Dist > 0 AndAlso F > V0(J) Then Acc(J) = (F * F - V0(J) * V0(J)) / (2 * MECH.Acc_Dist)
        Next
        VJ(0) = V0(0)
        VJ(N) = V0(N - 1)
        For J As Integer = 1 To N - 1
            Dim DV As Double = 0
            For Each Ax As Axis In XYZ
                DV = Math.Max(DV, Math.Abs(D(J)(Ax) - D(J - 1)(Ax)))
            Next
            VJ(J) = Math.Min(V(J - 1), V(J))
            If DV > 0 Then VJ(J) = Math.Min(VJ(J), Math.Max(MECH.Min_F / DV, Math.Min(V0(J - 1), V0(J))))
        Next
        ' Every move must be able to slow down to the next one's start, and to reach its own end from its start.
        For J As Integer = N - 1 To 0 Step -1
            If Acc(J) > 0 Then VJ(J) = Math.Min(VJ(J), Math.Sqrt(VJ(J + 1) * VJ(J + 1) + 2 * Acc(J) * L(J)))
        Next
        For J As Integer = 0 To N - 1
            If Acc(J) > 0 Then VJ(J + 1) = Math.Min(VJ(J + 1), Math.Sqrt(VJ(J) * VJ(J) + 2 * Acc(J) * L(J)))
        Next

        ' Blocks: machine steps reached so far; a piece too short for a step gives its time to the next one.
        Dim Plan As _Punkt.Point4D = Abs_Pos()
        Dim Zeit As Double = 0
        Von = Pos.InMillimeters
        For J As Integer = 0 To N - 1
            If ESC Then Exit For
            Dim C As NcCommand = NC(K(J))
            If SPINDLE_ON AndAlso C.S <> RPM Then RPM = C.S : PWM_Value = Spindle_PWM()
            Dim VE As Double = VJ(J), VX As Double = VJ(J + 1), VP As Double = V(J), AJ As Double = Acc(J), LJ As Double = L(J)
            Dim DA As Double = 0, DD As Double = 0
            If AJ > 0 Then
                DA = (VP * VP - VE * VE) / (2 * AJ)
                DD = (VP * VP - VX * VX) / (2 * AJ)
                If DA + DD > LJ Then
                    VP = Math.Sqrt((2 * AJ * LJ + VE * VE + VX * VX) / 2)
                    DA = Clamp((VP * VP - VE * VE) / (2 * AJ), 0, LJ)
                    DD = LJ - DA
                End If
            End If

            ' The pieces: distance from the start at their end, time, ramp (1 up, 0 none, 2 down) and number in it.
            Dim SE As New List(Of Double), TT As New List(Of Double), RD As New List(Of Byte), RN As New List(Of Byte)
            Dim NA As Integer = Ramp_Pieces(DA)
            For Q As Integer = 1 To NA
                Dim S0 As Double = DA * (Q - 1) / NA, S1 As Double = DA * Q / NA
                SE.Add(S1) : RD.Add(1) : RN.Add(CByte(Q))
                TT.Add(2 * (S1 - S0) / (Math.Sqrt(Math.Max(VE * VE + 2 * AJ * S0, 0)) + Math.Sqrt(Math.Max(VE * VE + 2 * AJ * S1, 0))))
            Next
            If LJ - DA - DD > 0 Then SE.Add(LJ - DD) : RD.Add(0) : RN.Add(0) : TT.Add((LJ - DA - DD) / VP)
            Dim ND As Integer = Ramp_Pieces(DD)
            For Q As Integer = 1 To ND
                Dim S0 As Double = DD * (Q - 1) / ND, S1 As Double = DD * Q / ND
                SE.Add(LJ - DD + S1) : RD.Add(2) : RN.Add(CByte(Q))
                TT.Add(2 * (S1 - S0) / (Math.Sqrt(Math.Max(VP * VP - 2 * AJ * S0, 0)) + Math.Sqrt(Math.Max(VP * VP - 2 * AJ * S1, 0))))
            Next

            For Q As Integer = 0 To SE.Count - 1
                Dim Ziel As _Punkt.Point4D = PickObject(Q = SE.Count - 1, C.P, Von + D(J) * SE(Q))
                Dim ZS As New _Punkt.Point4D(Math.Round(MM2S(Ziel.X, Axis.X) + Nullpunkt.X), Math.Round(MM2S(Ziel.Y, Axis.Y) + Nullpunkt.Y), Math.Round(MM2S(Ziel.Z, Axis.Z) + Nullpunkt.Z), Plan.Radius)
                Zeit += TT(Q)
                If ZS = Plan Then Continue For
                Prog_Send(New c_CNC_Buffer_Item(ZS - Plan, C.Zeile, RD(Q), RN(Q), PWM_Value, Zeit))
                If ESC OrElse _Shutdown Then Exit For
                Plan = ZS
                Zeit = 0
            Next
            Von = C.P
        Next
        Prog_Drain()
    End Sub

    ''' <summary>
    ''' Blocks for a ramp over Dist mm: one per eighth of MECH.Acc_Dist, 1 to 8.
    ''' </summary>
    Private Function Ramp_Pieces(Dist As Double) As Integer
        If Dist <= 0 Then Return 0
        Return Clamp(CInt(Math.Ceiling(Dist / (MECH.Acc_Dist / 8))), 1, 8)
    End Function

    ''' <summary>
    ''' Carries out the line of the CMD entry NC(I) once the machine has stopped: a command line through the
    ''' interpreter (a GO, START, NEXT or BACK in it moves the run there), or of M6, S, M3/M4, M8, M7, G4, M9, M5, M0/M1,
    ''' M2/M30 what the line has, in this order. M7 and M8 switch the outputs with the picture "Mist" and "Flood", M9
    ''' both off; M0 and M1 wait for the operator (showing the line's comment), after parking when REF.Park_A_M00 is set.
    ''' Returns the index of the next entry: NC.Count at the program's end, -1 when the run ends here (M6).
    ''' </summary>
    Private Function Prog_Exec(I As Integer) As Integer
        Dim C As NcCommand = NC(I)
        Dim Z As c_Code_Line = Prog_Lines(C.Zeile)
        Prog_Drain()
        If ESC Then Return I
        Aktuelle_Zeile = C.Zeile

        If Z.Exec_CMD Then
            CMD_Execute(Z.CMD)
            ' The interpreter's own Lock and Unlock can leave the link free; the run still holds it.
            CM = ControlMessage.Programm
            If Aktuelle_Zeile = C.Zeile Then Return I + 1
            Dim K As Integer = NC.FindIndex(Function(x) x.Zeile >= Aktuelle_Zeile)
            Return PickInt(K = -1, NC.Count, K)
        End If

        Dim W As List(Of KeyValuePair(Of Char, Double)) = NC_Words(Z.CMD)
        Dim Hat As Func(Of Char, Double, Boolean) = Function(Ch As Char, V As Double) W.Any(Function(x) x.Key = Ch AndAlso x.Value = V)

        If Hat("M"c, 6) Then
            ATC.Tool_Change(CInt(Z.Tool), Z.Comment, ATC.Second_Tool_Line < 0 OrElse C.Zeile < ATC.Second_Tool_Line)
            If Not ESC Then Aktuelle_Zeile = C.Zeile + 1
            Return -1
        End If
        If W.Any(Function(x) x.Key = "S"c) AndAlso Not (Hat("M"c, 3) OrElse Hat("M"c, 4) OrElse Hat("M"c, 5)) Then
            If SPINDLE_ON Then Spindle_SET(True, C.S, False, False) Else RPM = C.S
        End If
        If Hat("M"c, 3) OrElse Hat("M"c, 4) Then Spindle_SET(True, C.S, True, False)
        If Hat("M"c, 8) Then Prog_Coolant("Flood", True)
        If Hat("M"c, 7) Then Prog_Coolant("Mist", True)
        If Hat("G"c, 4) Then CMD_Wait_ms(CInt(C.Add_Delay * 1000), False, "", False)
        If Hat("M"c, 9) Then Prog_Coolant("Flood", False) : Prog_Coolant("Mist", False)
        If Hat("M"c, 5) Then Spindle_SET(False, -1, False, False)
        If C.User_Int Then
            If REF.Park_A_M00 Then Parken(False)
            CMD_Wait_Key(PickString(Z.Comment <> "", Z.Comment, Z.CMD), False)
        End If
        If Hat("M"c, 2) OrElse Hat("M"c, 30) Then
            Spindle_SET(False, -1, False, False)
            Return NC.Count
        End If
        Return I + 1
    End Function

    ''' <summary>
    ''' Switches the output that shows the picture Pic (output settings), as a program's output command.
    ''' </summary>
    Private Sub Prog_Coolant(Pic As String, ON_ As Boolean)
        Dim K As Integer = Array.IndexOf(OP.Pic, Pic)
        If K >= 0 Then CMD_Is_Output(CStr(K + 1), False, PickEnum(ON_, GCodeCommand.Output_On, GCodeCommand.Output_Off))
    End Sub
#End Region

End Class
End Namespace
