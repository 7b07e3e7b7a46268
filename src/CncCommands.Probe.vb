Namespace Calleza
Partial Public Class CncCommands

#Region "Probing"
    ''' <summary>
    ''' While set, an active probe input shows no message (SNS_MSG_Update), because a measuring cycle expects the
    ''' contact. PR_M_Set() clears it.
    ''' </summary>
    Public No_SNS_MSG As Boolean = False
    Private SNS_MSG_Shown As Boolean = False
    ''' <summary>
    ''' Thickness of the touch plate (mm) for single probes, from the probing panel (CNC_UD_AT_H).
    ''' </summary>
    Public AT_Plate As Double = 0
    ''' <summary>
    ''' Diameter (mm) of the cutter or probe tip, from the probing panel (CNC_UD_AT_D).
    ''' </summary>
    Public AT_Diameter As Double = 3
    ''' <summary>
    ''' How far (mm) below a touched top the sides are probed (CNC_UD_Tasttiefe); the surface scan probes this far
    ''' below Z 0.
    ''' </summary>
    Public AT_Depth As Double = 3
    ''' <summary>
    ''' The contact points (machine mm, tool centre) and probe directions collected with AT_P for the probe mode
    ''' AT_Points_Mode.
    ''' </summary>
    Private AT_Points As New List(Of _Punkt.Point4D)
    Private AT_Dirs As New List(Of _Punkt.Point4D)
    Private AT_Points_Mode As CalibrationAction = CalibrationAction.CNC
    ''' <summary>
    ''' The angle (degrees) by which a probe cycle has turned the program AT_Angle_NC, so a new measurement turns it by
    ''' the difference only.
    ''' </summary>
    Private AT_Angle As Double = 0
    Private AT_Angle_NC As Object = Nothing

    ''' <summary>
    ''' Sets the probe mode: while it is not None, every move stops on probe contact (M_R) and an active probe shows no
    ''' message. PR_M_Set() ends it and lets the message show again.
    ''' </summary>
    Public Sub PR_M_Set(Optional M As PlungeMode = PlungeMode.None)
        Probe_Mode = M
        No_SNS_MSG = M <> PlungeMode.None
    End Sub

    ''' <summary>
    ''' The tool length can be measured: an input is set up as tool setter (Probe_TLS) or as probe. Otherwise a message
    ''' says so.
    ''' </summary>
    Public Function TLS_Available() As Boolean
        If Input_Valid(Input_Function_Input(InputType.Probe_TLS)) OrElse Input_Valid(Input_Function_Input(InputType.Probe)) Then Return True
        CNC_MSG("TLS_NA", Nothing, RunState.Manual)
        Return False
    End Function

    ''' <summary>
    ''' Shows "SNS" while a probe or tool setter input is active, unless No_SNS_MSG; for the status timer of the CNC
    ''' window.
    ''' </summary>
    Public Sub SNS_MSG_Update()
        Dim Zeigen As Boolean = State.E_SNS AndAlso Not No_SNS_MSG
        If Zeigen = SNS_MSG_Shown Then Exit Sub
        SNS_MSG_Shown = Zeigen
        If Zeigen Then CNC_MSG("SNS", Nothing, RunState.Manual) Else CNC_MSG_CLR("SNS")
    End Sub

    ''' <summary>
    ''' Starts a probing action. L: takes the link as M, which needs it free, and clears an earlier ESC.
    ''' </summary>
    Private Function AT_Begin(L As Boolean, Optional M As ControlMessage = ControlMessage.Antasten) As Boolean
        If L Then
            If Not Lock(M) Then Return False
            ESC = False
        End If
        No_SNS_MSG = True
        Return True
    End Function

    Private Sub AT_End(L As Boolean)
        PR_M_Set()
        If L Then Unlock()
    End Sub

    ''' <summary>
    ''' How far a probe goes down: to the travel limit when it is on, else 1000 mm (as tool length measuring does).
    ''' </summary>
    Private Function Z_Probe_Dist() As Double
        Return PickDouble(REF.TravelLimitEnabled, Abs_Pos().InMillimeters.Z, 1000)
    End Function

    ''' <summary>
    ''' Probes from here along D (unit vector) for at most Dist mm at TP.Feed, whatever the feed override. Returns the
    ''' contact position (machine mm, tool centre) and then moves back by Back mm, at most to where it started.
    ''' Without contact, or with the probe touching already, it shows a message, sets ESC and returns an undefined
    ''' point.
    ''' </summary>
    Private Function Touch(D As _Punkt.Point4D, Dist As Double, Back As Double) As _Punkt.Point4D
        Touch = New _Punkt.Point4D(Double.MinValue)
        If ESC Then Exit Function
        Get_State()
        If State.E_SNS Then
            CNC_MSG("AT_Contact", Nothing, RunState.Manual)
            ESC = True
            Exit Function
        End If
        Dim Start As _Punkt.Point4D = Abs_Pos().InMillimeters
        F_Measurement_OVR = 100
        MR_M(D.X * Dist, D.Y * Dist, D.Z * Dist, TP.Feed, True)
        F_Measurement_OVR = -1
        If ESC Then Exit Function
        If Dist <= 0 OrElse ((State.Status And 4) = 0 AndAlso Not State.E_SNS) Then
            CNC_MSG("AT_No_Contact", Nothing, RunState.Manual)
            ESC = True
            Exit Function
        End If
        Touch = Abs_Pos().InMillimeters
        Back = Math.Min(Back, _Punkt.VEC_L(Touch - Start))
        If Back > 0 Then MR_M(-D.X * Back, -D.Y * Back, -D.Z * Back, -1, False, True)
    End Function

    ''' <summary>
    ''' Makes the machine position E (mm) of axis A the work origin, moved by Antastoffset ("NP OFFSET"). The old origin
    ''' is kept for ORIGIN BACK; Z marks the place for "NZ".
    ''' </summary>
    Private Sub AT_Set_Origin(A As Axis, E As Double)
        Set_Pos_MM(A, Abs_Pos().InMillimeters(A) - (E + Antastoffset(A)), A = Axis.Z, True)
    End Sub

    ''' <summary>
    ''' Probes along axis A, towards + with Positive, else towards - (Z: down); X and Y for at most TP.Probe_Dist.
    ''' Set_Pos makes the touched face the work origin of A: for Z the top of the plate less its thickness (AT_Plate),
    ''' for X and Y the face beyond the plate and the tool radius. Then it backs off by TP.Back_Off. L: takes the link
    ''' itself. False without contact.
    ''' </summary>
    Public Function Antasten(A As Axis, Positive As Boolean, Set_Pos As Boolean, L As Boolean) As Boolean
        If Not AT_Begin(L) Then Return False
        Antasten = Antasten_Achse(A, Positive, Set_Pos)
        AT_End(L)
    End Function

    Private Function Antasten_Achse(A As Axis, Positive As Boolean, Set_Pos As Boolean) As Boolean
        Dim S As Double = PickDouble(Positive, 1, -1)
        Dim C As _Punkt.Point4D = Touch(New _Punkt.Point4D(A, S), PickDouble(A = Axis.Z, Z_Probe_Dist(), TP.Probe_Dist), TP.Back_Off)
        If Not _Punkt.IsDefined(C) Then Return False
        If Set_Pos Then AT_Set_Origin(A, C(A) + S * (PickDouble(A = Axis.Z, 0, AT_Diameter / 2) + AT_Plate))
        Return True
    End Function

    ''' <summary>
    ''' Goes at height Z_Oben (machine mm) to X and Y of P, down to Z, probes along D for at most Dist, and goes up to
    ''' Z_Oben again.
    ''' </summary>
    Private Function Side_Touch(P As _Punkt.Point4D, Z As Double, Z_Oben As Double, D As _Punkt.Point4D, Dist As Double) As _Punkt.Point4D
        Side_Touch = New _Punkt.Point4D(Double.MinValue)
        If ESC Then Exit Function
        MM_M_XY(P)
        MM_M(Z, Axis.Z)
        Side_Touch = Touch(D, Dist, TP.Back_Off)
        MM_M(Z_Oben, Axis.Z)
    End Function

    ''' <summary>
    ''' Autotouch XYZ (XYZA with Angle): the corner plate lies on the front left corner of the workpiece, the tool stands
    ''' above the plate, at most TP.Probe_Dist from its left and front faces. The top is probed, then from outside, AT_Depth
    ''' below the top, the left face (towards +X) and the front face (towards +Y); with Angle the front face once more,
    ''' TP.Angle_Dist further in X, and the program is turned by the workpiece's angle. The origin becomes the
    ''' workpiece's corner: the faces beyond the plate's walls (TP.Margin X, Y) and the tool radius, the top below the
    ''' plate's thickness (TP.Margin Z). Returns a line for the probing panel.
    ''' </summary>
    Public Function Autotouch(Angle As Boolean, L As Boolean) As String
        If Not AT_Begin(L) Then Return ""
        Dim R As Double = AT_Diameter / 2
        Dim P0 As _Punkt.Point4D = Abs_Pos().InMillimeters
        Dim CZ As _Punkt.Point4D = Touch(New _Punkt.Point4D(Axis.Z, -1), Z_Probe_Dist(), TP.Back_Off)
        Dim Z_Oben As Double = Abs_Pos().InMillimeters.Z
        Dim Z_Tief As Double = CZ.Z - AT_Depth
        ' Far enough out to pass the face, and back in as far as where the tool stood.
        Dim Weg As Double = TP.Probe_Dist + R + TP.Back_Off
        Dim CX As _Punkt.Point4D = Side_Touch(New _Punkt.Point4D(P0.X - Weg, P0.Y, 0, 0), Z_Tief, Z_Oben, New _Punkt.Point4D(1, 0, 0, 0), Weg)
        Dim CY As _Punkt.Point4D = Side_Touch(New _Punkt.Point4D(P0.X, P0.Y - Weg, 0, 0), Z_Tief, Z_Oben, New _Punkt.Point4D(0, 1, 0, 0), Weg)
        Dim W As Double = 0
        If Angle Then
            Dim CY2 As _Punkt.Point4D = Side_Touch(New _Punkt.Point4D(P0.X + TP.Angle_Dist, P0.Y - Weg, 0, 0), Z_Tief, Z_Oben, New _Punkt.Point4D(0, 1, 0, 0), Weg)
            If Not ESC Then W = Math.Atan2(CY2.Y - CY.Y, CY2.X - CY.X)
        End If
        MM_M_XY(P0)
        Autotouch = ""
        If Not ESC Then
            ' The corner, in the directions turned by W: MX along the front face, NY along the left one.
            Dim MX As New _Punkt.Point4D(Math.Cos(W), Math.Sin(W), 0, 0), NY As New _Punkt.Point4D(-Math.Sin(W), Math.Cos(W), 0, 0)
            Dim E As _Punkt.Point4D = MX * (CX.X * MX.X + CX.Y * MX.Y + R + TP.Margin.X) + NY * (CY.X * NY.X + CY.Y * NY.Y + R + TP.Margin.Y)
            AT_Set_Origin(Axis.X, E.X)
            AT_Set_Origin(Axis.Y, E.Y)
            AT_Set_Origin(Axis.Z, CZ.Z - TP.Margin.Z)
            Autotouch = Ü("AT_Info_Origin", "X Y Z")
            If Angle Then
                AT_Rotate(W * 180 / Math.PI)
                Autotouch &= NL & Ü("AT_Info_Angle", FormatValue(W * 180 / Math.PI, Unit2.Float_4, "", False))
            End If
        End If
        AT_End(L)
    End Function

    ''' <summary>
    ''' Turns the loaded program about the origin so that it lies at the workpiece's angle W (degrees, counter-clockwise);
    ''' a program that a probe cycle turned already is turned by the difference.
    ''' </summary>
    Private Sub AT_Rotate(W As Double)
        If NC Is Nothing Then Exit Sub
        If AT_Angle_NC IsNot NC Then AT_Angle = 0 : AT_Angle_NC = NC
        Mirror_Rotate(1, 1, W - AT_Angle)
        AT_Angle = W
    End Sub

    ''' <summary>
    ''' The angle (degrees) of the edge through P and Q against the nearer axis, counter-clockwise: how far the
    ''' workpiece is turned.
    ''' </summary>
    Private Function Edge_Angle(P As _Punkt.Point4D, Q As _Punkt.Point4D) As Double
        Dim DX As Double = Q.X - P.X, DY As Double = Q.Y - P.Y
        If Math.Abs(DX) >= Math.Abs(DY) Then Return Math.Atan(DY / DX) * 180 / Math.PI
        Return -Math.Atan(DX / DY) * 180 / Math.PI
    End Function

    ''' <summary>
    ''' The probe point button (AT_P) of the probe mode M. Dir is the direction of the last jog: the probe goes on that
    ''' way. AT_CC finds the centre of a bore around the tool; AT_IS an inside corner from inside it, AT_DC an outside
    ''' corner from diagonally in front of it, Dir pointing to the corner; AT_EA (2 points on an edge), AT_CR (3 points
    ''' on a circle) and AT_CRA (3 on a circle, then 2 on an edge) collect one point each time; otherwise the axis that
    ''' Dir mostly goes along is probed and set (plate and tool radius as Antasten). Corners and centres become the
    ''' origin in X and Y, angles turn the program. Returns lines for the probing panel.
    ''' </summary>
    Public Function AT_Point(M As CalibrationAction, Dir As _Punkt.Point4D, L As Boolean) As String
        If Not AT_Begin(L) Then Return ""
        If M <> AT_Points_Mode Then AT_Points.Clear() : AT_Dirs.Clear() : AT_Points_Mode = M
        Select Case M
            Case CalibrationAction.AT_CC : AT_Point = AT_Bore()
            Case CalibrationAction.AT_IS : AT_Point = AT_Corner(Dir, True)
            Case CalibrationAction.AT_DC : AT_Point = AT_Corner(Dir, False)
            Case CalibrationAction.AT_EA, CalibrationAction.AT_CR, CalibrationAction.AT_CRA : AT_Point = AT_Collect(M, Dir)
            Case Else
                AT_Point = ""
                Dim A As Axis = Axis.X
                If Math.Abs(Dir.Y) > Math.Abs(Dir(A)) Then A = Axis.Y
                If Math.Abs(Dir.Z) > Math.Abs(Dir(A)) Then A = Axis.Z
                ' Upwards nothing is probed.
                If Dir(A) = 0 OrElse (A = Axis.Z AndAlso Dir.Z > 0) Then
                    CNC_MSG("AT_Direction", Nothing, RunState.Manual)
                ElseIf Antasten_Achse(A, Dir(A) > 0, True) Then
                    AT_Point = Ü("AT_Info_Origin", A.ToString)
                End If
        End Select
        AT_End(L)
    End Function

    ''' <summary>
    ''' Centre of a bore: probes towards +X and -X, goes to the middle, the same in Y, and X once more through the new
    ''' middle; each probe at most TP.Probe_Dist. The centre becomes the origin in X and Y, where the tool stays.
    ''' </summary>
    Private Function AT_Bore() As String
        Dim R As Double = AT_Diameter / 2
        Dim M As _Punkt.Point4D = Abs_Pos().InMillimeters
        Dim DX As Double = 0, DY As Double = 0
        For Each A As Axis In {Axis.X, Axis.Y, Axis.X}
            Dim P1 As _Punkt.Point4D = Touch(New _Punkt.Point4D(A, 1), TP.Probe_Dist, Double.MaxValue)
            Dim P2 As _Punkt.Point4D = Touch(New _Punkt.Point4D(A, -1), TP.Probe_Dist, Double.MaxValue)
            If ESC Then Return ""
            M(A) = (P1(A) + P2(A)) / 2
            If A = Axis.X Then DX = P1.X - P2.X Else DY = P1.Y - P2.Y
            MM_M_XY(M)
        Next
        AT_Set_Origin(Axis.X, M.X)
        AT_Set_Origin(Axis.Y, M.Y)
        Return Ü("AT_Info_Origin", "X Y") & NL & Ü("AT_Info_Diameter", FormatValue((DX + DY) / 2 + 2 * R, Unit2.Length))
    End Function

    ''' <summary>
    ''' A corner in the direction of Dir (both X and Y needed). Inside: probes the wall in X, then in Y, from here.
    ''' Outside: the tool stands diagonally in front of the corner, at most TP.Probe_Dist away in X and Y; it goes that
    ''' far along Y and probes the face in X, then along X and probes the face in Y, returning in between. The corner
    ''' becomes the origin in X and Y.
    ''' </summary>
    Private Function AT_Corner(Dir As _Punkt.Point4D, Inside As Boolean) As String
        Dim SX As Integer = Math.Sign(Dir.X), SY As Integer = Math.Sign(Dir.Y)
        If SX = 0 OrElse SY = 0 Then CNC_MSG("AT_Direction", Nothing, RunState.Manual) : Return ""
        Dim R As Double = AT_Diameter / 2
        Dim P0 As _Punkt.Point4D = Abs_Pos().InMillimeters
        If Not Inside Then MR_M(0, SY * TP.Probe_Dist, 0, -1)
        Dim CX As _Punkt.Point4D = Touch(New _Punkt.Point4D(SX, 0, 0, 0), TP.Probe_Dist + PickDouble(Inside, 0, R), Double.MaxValue)
        MM_M_XY(P0)
        If Not Inside Then MR_M(SX * TP.Probe_Dist, 0, 0, -1)
        Dim CY As _Punkt.Point4D = Touch(New _Punkt.Point4D(0, SY, 0, 0), TP.Probe_Dist + PickDouble(Inside, 0, R), Double.MaxValue)
        MM_M_XY(P0)
        If ESC Then Return ""
        AT_Set_Origin(Axis.X, CX.X + SX * R)
        AT_Set_Origin(Axis.Y, CY.Y + SY * R)
        Return Ü("AT_Info_Origin", "X Y")
    End Function

    ''' <summary>
    ''' Probes one point along Dir (X and Y, at most TP.Probe_Dist, then back) for AT_EA, AT_CR or AT_CRA, and works the
    ''' result out once all points are there: the edge's angle turns the program, a circle's centre becomes the origin
    ''' in X and Y.
    ''' </summary>
    Private Function AT_Collect(M As CalibrationAction, Dir As _Punkt.Point4D) As String
        Dim N As Integer = PickInt(M = CalibrationAction.AT_EA, 2, PickInt(M = CalibrationAction.AT_CR, 3, 5))
        Dim D As _Punkt.Point4D = _Punkt.E_Vec(New _Punkt.Point4D(Dir.X, Dir.Y, 0, 0))
        If _Punkt.Null(D) Then CNC_MSG("AT_Direction", Nothing, RunState.Manual) : Return ""
        Dim C As _Punkt.Point4D = Touch(D, TP.Probe_Dist, Double.MaxValue)
        If Not _Punkt.IsDefined(C) Then Return ""
        AT_Points.Add(C)
        AT_Dirs.Add(D)
        If AT_Points.Count < N Then Return Ü("AT_Info_Point", CStr(AT_Points.Count), CStr(N))

        Dim Info As String = ""
        Dim K As New _Punkt.Point4D
        If M <> CalibrationAction.AT_EA Then K = _Punkt.Kreismitte(AT_Points(0), AT_Points(1), AT_Points(2))
        Dim W As Double = 0
        If M <> CalibrationAction.AT_CR Then W = Edge_Angle(AT_Points(N - 2), AT_Points(N - 1))
        ' Points on a line give no circle, one point twice no edge: the points are probed anew.
        If (M <> CalibrationAction.AT_EA AndAlso K.Radius <= 0) OrElse Double.IsNaN(W) Then
            AT_Points.Clear()
            AT_Dirs.Clear()
            CNC_MSG("AT_Points_Invalid", Nothing, RunState.Manual)
            Return ""
        End If
        If M <> CalibrationAction.AT_EA Then
            ' Probed from inside a bore the first probe went away from the centre; the tool then touched R inside the
            ' circle, else R outside.
            Dim Innen As Boolean = AT_Dirs(0).X * (AT_Points(0).X - K.X) + AT_Dirs(0).Y * (AT_Points(0).Y - K.Y) > 0
            AT_Set_Origin(Axis.X, K.X)
            AT_Set_Origin(Axis.Y, K.Y)
            Info = Ü("AT_Info_Origin", "X Y") & NL & Ü("AT_Info_Diameter", FormatValue(2 * (K.Radius + PickDouble(Innen, 1, -1) * AT_Diameter / 2), Unit2.Length))
        End If
        If M <> CalibrationAction.AT_CR Then
            AT_Rotate(W)
            Info = If(Info = "", "", Info & NL) & Ü("AT_Info_Angle", FormatValue(W, Unit2.Float_4, "", False))
        End If
        AT_Points.Clear()
        AT_Dirs.Clear()
        Return Info
    End Function
#End Region

#Region "Surface scan"
    ''' <summary>
    ''' The points of the surface scan of the loaded program (Scan_Prepare).
    ''' </summary>
    Public S_Scan As c_S_Scan = Nothing
    ''' <summary>
    ''' The program before the last scan corrected it, and the corrected one: scanning that program again starts from
    ''' the original.
    ''' </summary>
    Private Scan_Original As List(Of NcCommand) = Nothing
    Private Scan_Result As List(Of NcCommand) = Nothing

    ''' <summary>
    ''' Plans the scan points of the loaded program on a grid of Raster mm; returns how many there are (0 without a
    ''' program).
    ''' </summary>
    Public Function Scan_Prepare(Raster As Double) As Integer
        S_Scan = Nothing
        If NC Is Nothing OrElse NC.Count = 0 Then Return 0
        S_Scan = New c_S_Scan(Raster)
        Return S_Scan.Points.Count
    End Function

    ''' <summary>
    ''' Surface scan of the loaded program: Z 0 is set on the surface beforehand. Each point is probed from Retract (work
    ''' Z, also the travel height) down to Depth below Z 0, nearest first; then the program's Z follows the measured
    ''' surface, its cutting moves split at Raster. A program this scan corrected already is scanned from its original.
    ''' L: takes the link itself. Returns a line for the probing panel.
    ''' </summary>
    Public Function Scan(Raster As Double, Retract As Double, Depth As Double, L As Boolean) As String
        Scan = ""
        If Not AT_Begin(L, ControlMessage.Surfacescan) Then Exit Function
        If NC IsNot Nothing AndAlso Scan_Result IsNot Nothing AndAlso NC.SequenceEqual(Scan_Result) Then
            NC.Clear()
            NC.AddRange(Scan_Original)
        End If
        If Scan_Prepare(Raster) = 0 Then
            If S_Scan Is Nothing Then CNC_MSG("Scan_No_Program", Nothing, RunState.Manual)
            AT_End(L)
            Exit Function
        End If
        If Pos.InMillimeters.Z < Retract Then MA_M(Retract, Axis.Z)
        Dim N As Integer = 0
        Do
            Dim K As Integer = S_Scan.Fetch_Next_Point(Pos.InMillimeters)
            If K < 0 OrElse ESC Then Exit Do
            N += 1
            CNC_MSG("Scan", {CStr(N), CStr(S_Scan.Points.Count)}, RunState.Manual)
            Dim P As _Punkt.Point4D = S_Scan.Points(K)
            MA_M(P.X, P.Y, Double.MinValue, -1)
            MA_M(Retract, Axis.Z)
            Dim C As _Punkt.Point4D = Touch(New _Punkt.Point4D(Axis.Z, -1), Retract + Depth, 0)
            If Not _Punkt.IsDefined(C) Then Exit Do
            S_Scan.Points(K) = New _Punkt.Point4D(P.X, P.Y, C.Z - Nullpunkt.InMillimeters.Z, 0)
            MA_M(Retract, Axis.Z)
        Loop
        CNC_MSG_CLR("Scan")
        If Not ESC Then
            S_Scan.Create_Grid()
            Scan_Apply()
            Scan = Ü("AT_Info_Scan_Done", FormatValue(S_Scan.Points.Min(Function(x) x.Z), Unit2.Length), FormatValue(S_Scan.Points.Max(Function(x) x.Z), Unit2.Length))
        End If
        AT_End(L)
    End Function

    ''' <summary>
    ''' Adds the scanned surface height to the Z of the loaded program. Cutting moves longer than the grid are split,
    ''' so that they follow the surface in between; the deltas (steps) are split so they add up as before.
    ''' </summary>
    Private Sub Scan_Apply()
        Dim Neu As New List(Of NcCommand)
        ' The correction (steps) at the end of the previous command.
        Dim Alt As Double = 0
        For Each C As NcCommand In NC
            Dim A As _Punkt.Point4D = C.L_Pos()
            Dim N As Integer = 1
            If Not C.G00 Then N = Math.Max(1, CInt(Math.Ceiling(_Punkt.Distance2D(A, C.P) / S_Scan.Raster)))
            Dim Done As New _Punkt.Point4D
            Dim Steps_Done As Integer = 0
            For I As Integer = 1 To N
                Dim T As Double = I / N
                Dim Q As _Punkt.Point4D = PickObject(I = N, C.P, A + (C.P - A) * T)
                Dim Ziel As New _Punkt.Point4D(Math.Round(C.Delta.X * T), Math.Round(C.Delta.Y * T), Math.Round(C.Delta.Z * T), Math.Round(C.Delta.Radius * T))
                Dim Korr As Double = Math.Round(MM2S(S_Scan.Interpolate(Q), Axis.Z))
                Dim B As New NcCommand(New _Punkt.Point4D(Q.X, Q.Y, Q.Z + S2MM(Korr, Axis.Z), Q.Radius), C)
                B.Delta = Ziel - Done + New _Punkt.Point4D(0, 0, Korr - Alt, 0)
                B.Steps = CInt(Math.Round(C.Steps * T)) - Steps_Done
                B.R_Soll = C.R_Soll
                B.R_End = C.R_End
                B.Zeit = C.Zeit / N
                B.Stift = C.Stift
                Neu.Add(B)
                Done = Ziel
                Steps_Done += B.Steps
                Alt = Korr
            Next
        Next
        Scan_Original = Lists.Copy(NC)
        Scan_Result = Neu
        NC.Clear()
        NC.AddRange(Neu)
    End Sub
#End Region

#Region "Surfacing"
    ''' <summary>
    ''' The work positions kept with "Add point" (LVL mode of AT_P) for "Last points".
    ''' </summary>
    Public LVL_Points As New List(Of _Punkt.Point4D)

    Public Sub LVL_Add_Point()
        LVL_Points.Add(Pos.InMillimeters)
        CNC_MSG("LVL_Point", {CStr(LVL_Points.Count)}, RunState.Manual, False, 2)
    End Sub

    ''' <summary>
    ''' Surfaces the rectangle X0, Y0 to X1, Y1 (work mm, tool centre) in lines along X, XY apart, from Z 0 down to -Z
    ''' in passes of DPP, at the command feed. It travels at its start height, at least DPP, and ends there. L: takes the
    ''' link itself.
    ''' </summary>
    Public Sub LVL_Rect(X0 As Double, Y0 As Double, X1 As Double, Y1 As Double, Z As Double, DPP As Double, XY As Double, L As Boolean)
        If Not AT_Begin(L, ControlMessage.Leveling) Then Exit Sub
        If X1 < X0 Then Swap(X0, X1)
        If Y1 < Y0 Then Swap(Y0, Y1)
        Dim Z_Sicher As Double = Math.Max(Pos.InMillimeters.Z, DPP)
        CNC_MSG("LVL", Nothing, RunState.Manual)
        For K As Integer = 1 To LVL_Passes(Z, DPP)
            MA_M(Z_Sicher, Axis.Z)
            MA_M(X0, Y0, Double.MinValue, -1)
            MA_M(-Math.Min(K * DPP, Z), Axis.Z, Feed)
            Dim Y As Double = Y0, Rechts As Boolean = True
            Do
                MA_M(PickDouble(Rechts, X1, X0), Axis.X, Feed)
                If Y >= Y1 OrElse ESC Then Exit Do
                Y = Math.Min(Y + XY, Y1)
                MA_M(Y, Axis.Y, Feed)
                Rechts = Not Rechts
            Loop
        Next
        MA_M(Z_Sicher, Axis.Z)
        CNC_MSG_CLR("LVL")
        AT_End(L)
    End Sub

    ''' <summary>
    ''' Surfaces a circle of diameter D (tool centre) about the origin in rings XY apart, from the outside in; depth and
    ''' passes as LVL_Rect.
    ''' </summary>
    Public Sub LVL_Circle(D As Double, Z As Double, DPP As Double, XY As Double, L As Boolean)
        If Not AT_Begin(L, ControlMessage.Leveling) Then Exit Sub
        ' The rings are polygons whose sides stay within this (mm) of the circle.
        Const Sehnenfehler As Double = 0.05
        Dim Z_Sicher As Double = Math.Max(Pos.InMillimeters.Z, DPP)
        CNC_MSG("LVL", Nothing, RunState.Manual)
        For K As Integer = 1 To LVL_Passes(Z, DPP)
            Dim R As Double = D / 2
            MA_M(Z_Sicher, Axis.Z)
            MA_M(R, 0, Double.MinValue, -1)
            MA_M(-Math.Min(K * DPP, Z), Axis.Z, Feed)
            Do While R > 0 AndAlso Not ESC
                Dim N As Integer = 4
                If R > Sehnenfehler Then N = Math.Max(N, CInt(Math.Ceiling(Math.PI / Math.Acos(1 - Sehnenfehler / R))))
                For I As Integer = 1 To N
                    MA_M(R * Math.Cos(2 * Math.PI * I / N), R * Math.Sin(2 * Math.PI * I / N), Double.MinValue, Feed)
                Next
                R = Math.Max(R - XY, 0)
                MA_M(R, Axis.X, Feed)
            Loop
        Next
        MA_M(Z_Sicher, Axis.Z)
        CNC_MSG_CLR("LVL")
        AT_End(L)
    End Sub

    ''' <summary>
    ''' Surfaces the rectangle around the points added last (at least two), as LVL_Rect; then a new set of points
    ''' begins.
    ''' </summary>
    Public Sub LVL_Last_Points(Z As Double, DPP As Double, XY As Double, L As Boolean)
        If LVL_Points.Count < 2 Then CNC_MSG("LVL_Points_Missing", Nothing, RunState.Manual) : Exit Sub
        If L AndAlso Not Modus(ControlMessage.Frei) Then Exit Sub
        LVL_Rect(LVL_Points.Min(Function(x) x.X), LVL_Points.Min(Function(x) x.Y), LVL_Points.Max(Function(x) x.X), LVL_Points.Max(Function(x) x.Y), Z, DPP, XY, L)
        If Not ESC Then LVL_Points.Clear()
    End Sub

    Private Function LVL_Passes(Z As Double, DPP As Double) As Integer
        Return Math.Max(1, CInt(Math.Ceiling(Z / DPP - 0.000001)))
    End Function
#End Region

End Class
End Namespace
