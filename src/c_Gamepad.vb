' Reads a Windows joystick through Joy_Get_Pos_EX and turns it into machine actions: stick
' deflection drives manual jogging, buttons zero or probe axes and request a program start, and
' the hat switches the spindle and changes overrides. The constructor first picks the device with
' Search, then reads it once, and starts the 50 ms PollTimer only if that read succeeded. GP_State
' is where every reading passes, so the centre substitution and the dead-band compensation apply
' everywhere. C, Dir and Speed convert raw axes into the direction and feed that Gamepad_Loop
' streams to Man_Motion_Update.
Imports System.Math

Namespace Calleza


Public Class c_Gamepad

    Private Connected As Boolean = False
    Friend WithEvents PollTimer As New Windows.Forms.Timer
    ''' <summary>
    ''' Per button: -1 means not held, a positive value is the OLE date the press began, and 0 means
    ''' the press was already reported for this hold.
    ''' </summary>
    Private BTN_Times() As Double = CreateDoubleArray(32, -1)
    Private Center As Integer = 32767


    ''' <summary>
    ''' Values within Backlash percent of Center snap to Center, and values outside are rescaled so
    ''' the edges are still reached. With Backlash 10, D is 3276, so V 49151 gives
    ''' 13108/29493*32767+32767, about 47330.
    ''' </summary>
    Private Function Backlash_Comp(V As Integer) As Integer
        Backlash_Comp = Center
        Dim D As Integer = CInt(Center * CNC.GP.Backlash / 100.0)
        If V > Center + D Then
            Backlash_Comp = CInt((V - Center - D) / (65536 - Center - D) * Center + Center)
        ElseIf V < Center - D Then
            Backlash_Comp = CInt(Center - (Center - V - D) / (Center - D) * Center)
        End If
    End Function

    Private Function GP_State() As JoyinfoEX

        ' 52 is the size of the JOYINFOEX structure, and flags 255 ask the driver to fill every
        ' field.
        GP_State = New JoyinfoEX With {.Size = 52, .Flags = 255}

        Try
            Connected = Joy_Get_Pos_EX(CNC.GP.Number, GP_State) = JOYERR_NOERROR
            ' A failed read yields neutral axes, no buttons and a centred hat (65535), so callers
            ' see no motion.
            If Not Connected Then
                GP_State.X = Center
                GP_State.Y = Center
                GP_State.Z = Center
                GP_State.U = Center
                GP_State.V = Center
                GP_State.W = Center
                GP_State.Buttons = 0
                GP_State.ButtonCount = 0
                GP_State.PointOfView = 65535
            End If

            ' Only Y, U and V feed Dir. Z is the feed slider and is read without compensation.
            With GP_State
                .Y = Backlash_Comp(.Y)
                .U = Backlash_Comp(.U)
                .V = Backlash_Comp(.V)
            End With

        Catch ex As Exception
            Connected = False
        End Try

    End Function

    ''' <summary>
    ''' Scans joystick IDs 0 to 15. If exactly one answers, it is chosen. With two or more and Check
    ''' set, the user is asked to press a button, and the device whose button mask differs from the
    ''' first snapshot is chosen. In all other cases GP.Number is left as it was.
    ''' </summary>
    Private Sub Search(Check As Boolean)

        Dim State As New JoyinfoEX With {.Size = 52, .Flags = 255}
        Try

            Dim C As Integer = 0
            Dim N As Integer = 0
            Dim SW(15) As UInteger

            For I As Integer = 0 To 15

                If Joy_Get_Pos_EX(I, State) = JOYERR_NOERROR Then
                    C += 1
                    N = I
                End If

                SW(I) = State.Buttons

            Next
            If C = 1 Then
                CNC.GP.Number = N
            End If

            If C >= 2 AndAlso Check Then

                MessageDialog.MSG("MSG_Gamepad_Search", Nothing, False)
                MessageDialog.Wait_Popup()


                ' Ends when a button change is seen or when the dialog is closed.
                Do

                    For I As Integer = 0 To 15
                        Joy_Get_Pos_EX(I, State)
                        If SW(I) <> State.Buttons Then
                            CNC.GP.Number = I
                            Exit Do
                        End If
                    Next

                    DoEvents_Sleep(10)

                Loop While DLG_Info.Visible

                DLG_Info.Close()

            End If

        Catch ex As Exception

        End Try

    End Sub


    Public Sub New(Check As Boolean)

        Search(Check)
        ' GP_State sets Connected, which decides both the message and whether the timer starts.
        GP_State()
        CNC_MSG(PickString(Connected, "Gamepad_Active", "Gamepad_Inactive"), Nothing, RunState.Manual, False, 0)


        If Connected Then
            Reset(PollTimer, 50)
        End If

    End Sub

    Public Sub Stopp()
        PollTimer.Stop()
    End Sub

    ''' <summary>
    ''' Acts only in Frei or Manual mode. The timer is stopped while this runs, because jogging and
    ''' the hat loops block, and further ticks must not re-enter; it restarts at the end.
    ''' </summary>
    Private Sub T_GP_T(ByVal o As Object, ByVal e As System.EventArgs) Handles PollTimer.Tick

        Dim G As Integer = 35

        With CNC

            If Not .Modus(ControlMessage.Frei) AndAlso Not .Modus(ControlMessage.Manual) Then
                Exit Sub
            End If

            PollTimer.Stop()

            '#################################################

            Dim State As JoyinfoEX = GP_State()
            If Speed(State, Dir(State)) > 0 Then
                Gamepad_Loop()
            End If

            '#################################################

            If BTN_Pressed(State, 0, 0.5) Then
                .Zero_All(True, True)
            End If

            ' Buttons 1 to 3 probe Z, X and Y. Like button 0 and button 4, each must be held 0.5 s
            ' and fires once per hold.
            If BTN_Pressed(State, 1, 0.5) Then
                .Antasten(Axis.Z, False, True, True)
            End If

            If BTN_Pressed(State, 2, 0.5) Then
                .Antasten(Axis.X, False, True, True)
            End If
            If BTN_Pressed(State, 3, 0.5) Then
                .Antasten(Axis.Y, False, True, True)
            End If

            If BTN_Pressed(State, 4, 0.5) Then
                .Req_Prog_Start = True
            End If

            ' Button 5 is passed on as its live level, without a hold time.
            .GP_OK_BTN = IsBitSet(State.Buttons, 5)

            If State.PointOfView = 18000 Then
                .Spindle_SET(False, -1, False, True)
            End If


            ' Hat down stops the spindle at once. Hat up must be held 0.5 s, and the Warten call
            ' with Double.MaxValue then blocks until release so the start isn't repeated.
            If State.PointOfView = 0 Then
                If Warten(0, 0, 0.5) Then

                    .Spindle_SET(True, -1, False, True)

                    Warten(0, -1, Double.MaxValue)
                End If
            End If

            ' G counts down on each pass, so the step interval shrinks from about 35 ms to a 2 ms
            ' floor, and holding the hat speeds up the change to S_OVR, kept within 0 to 200.
            While IntHelpers.Contains(State.PointOfView, 27000, 9000) AndAlso Not CNC.HR.SpindleOverrideEnabled

                CNC.S_OVR = Clamp(CNC.S_OVR + IntHelpers.Translate(State.PointOfView, {27000, 9000}, {-0.5, 0.25}, 0), 0, 200)

                DoEvents_Sleep(Max(G.Post_Dec(1, Integer.MinValue), 2))
                State = GP_State()

            End While

            '===========================================================================================
            PollTimer.Start()
        End With

    End Sub

    ''' <summary>
    ''' With Wait above 0, the first poll that sees the press records the time. Later polls return
    ''' False until Wait seconds have passed; then one True is returned and the slot is set to 0,
    ''' which keeps it False until release. With Wait of 0 or less, every poll while the button is
    ''' held returns True.
    ''' </summary>
    Public Function BTN_Pressed(S As JoyinfoEX, I As Integer, Wait As Double) As Boolean

        If Not IsBitSet(S.Buttons, I) Then
            BTN_Times(I) = -1
            Return False
        End If

        If Wait > 0 Then
            If BTN_Times(I) = -1 Then
                BTN_Times(I) = Now.ToOADate
                Return False
            ElseIf BTN_Times(I) = 0 OrElse Sekunden(Date.FromOADate(BTN_Times(I))) < Wait Then
                Return False
            Else
                BTN_Times(I) = 0
            End If
        End If

        Return True

    End Function


    ''' <summary>
    ''' Returns True if the given hat position or button stays held longer than Zeit seconds.
    ''' Returns False as soon as it is released. It pumps events every 25 ms while waiting.
    ''' </summary>
    Private Function Warten(Optional D_PAD As Integer = -1, Optional BTN As Integer = -1, Optional Zeit As Double = 0.5) As Boolean
        Dim T As Date = Now
        While (D_PAD <> -1 AndAlso GP_State().PointOfView = D_PAD) OrElse (BTN <> -1 AndAlso IsBitSet(GP_State().Buttons, BTN))
            If Sekunden(T) > Zeit Then
                Return True
            End If
            DoEvents_Sleep(25)
        End While
    End Function


    Public Function Start_BTN_Pressed()
        Start_BTN_Pressed = False
        If Not Connected Then Exit Function
        Dim State As JoyinfoEX = GP_State()
        Return BTN_Pressed(State, 4, 0.01)
    End Function


    ''' <summary>
    ''' Hat down and up adjust F_OVR within 0 to 100, and hat left and right adjust S_OVR within 0
    ''' to 200, each unless the HR enables that override. Button 4 sets ESC.
    ''' </summary>
    Public Sub CNC_Fred_Support()

        If Not Connected Then
            Exit Sub
        End If

        Dim State As JoyinfoEX = GP_State()

        With CNC

            If Not .HR.FeedOverrideEnabled Then
                .F_OVR = Clamp(.F_OVR + IntHelpers.Translate(State.PointOfView, {18000, 0}, {-0.5, 0.25}, 0), 0, 100)
            End If

            If Not .HR.SpindleOverrideEnabled Then
                .S_OVR = Clamp(.S_OVR + IntHelpers.Translate(State.PointOfView, {27000, 9000}, {-0.5, 0.25}, 0), 0, 200)
            End If

        End With

        If BTN_Pressed(State, 4, 0.01) Then
            ESC = True
        End If

    End Sub


    ''' <summary>
    ''' Maps a raw axis to a signed value with a 10 percent dead zone, rescaled so full deflection
    ''' reaches about Faktor. For example, V 49151 gives DV 0.5 and (0.5-0.1)*100/0.9, about 44.4.
    ''' </summary>
    Private Function C(V As Integer, Optional Faktor As Double = 100) As Double
        Const D As Double = 0.1
        Dim DV As Double = (V - Center) / (32768)
        If Math.Abs(DV) < D Then
            C = 0
        Else
            C = (Math.Abs(DV) - D) * (Faktor / (1 - D)) * Math.Sign(DV)
        End If
    End Function

    Private Function Dir(S As JoyinfoEX) As Point4D

        ' Stick V drives X, U drives Y negated, and Y drives Z negated.
        Dim D As Point4D = New Point4D(C(S.V), -C(S.U), -C(S.Y), 0)

        If CNC.GP.Singleaxis Then
            Return Single_Axis(D)
        Else
            Return D
        End If

    End Function

    Private Function Speed(S As JoyinfoEX, Dir As Point4D) As Double
        With CNC

            Dim F1 As Double = .GP.Feed1 / 100
            Dim F2 As Double = .GP.Feed2 / 100
            ' The Z slider blends between GP.Feed1 and GP.Feed2 percent of the axis maximum feed.
            Dim FC As Double = F1 + Math.Abs((C(S.Z, 1))) * (F2 - F1)

            ' (E^x-1)/(E-1) maps 0 to 0 and 1 to 1, and a larger GP.EXP bends it further. With EXP
            ' 1, E is 3.0001, so half deflection gives about 0.366. The 1.0001 keeps E-1 nonzero
            ' when EXP is 0.
            Dim E As Double = 1.0001 + .GP.EXP * 2
            Dim FX As Double = (E ^ Math.Abs(Dir.X / 100) - 1) / (E - 1)
            Dim FY As Double = (E ^ Math.Abs(Dir.Y / 100) - 1) / (E - 1)
            Dim FZ As Double = (E ^ Math.Abs(Dir.Z / 100) - 1) / (E - 1)
            Return VEC_L(New Point4D(FX * .Fmax(Axis.X) * FC, FY * .Fmax(Axis.Y) * FC, FZ * .Fmax(Axis.Z) * FC, 0))

        End With
    End Function

    ''' <summary>
    ''' Holds the Gamepad lock for the whole jog and returns at once if it can't be taken. It ends
    ''' the motion and unlocks when the speed reaches zero.
    ''' </summary>
    Public Sub Gamepad_Loop()

        With CNC

            If Not .Lock(ControlMessage.Gamepad) Then
                Exit Sub
            End If

            Dim State As JoyinfoEX = GP_State()


            ' Old_Dir starts at zero, so the first polls ramp up from standstill in GP.Sensitivity
            ' steps.
            Dim Old_Dir As New Point4D
            Dim Direction As Point4D : Direction = Dir(State)
            .Man_Motion_Start(True, Direction)

            While Speed(State, Dir(State)) > 0

                If .GP.Singleaxis Then
                    ' In single-axis mode the direction stays fixed from the start and only the
                    ' speed follows the stick.
                    .Man_Motion_Update(Direction, Speed(State, Dir(State)))
                Else
                    Direction = Dir(State)
                    For A As Axis = Axis.X To Axis.Z
                        ' Each axis may change by at most GP.Sensitivity per poll, and a reversal must
                        ' pass through zero first, so motion never flips sign in one step.
                        If Math.Abs(Direction(A) - Old_Dir(A)) > .GP.Sensitivity Then
                            Direction(A) = Old_Dir(A) + Math.Sign(Direction(A) - Old_Dir(A)) * .GP.Sensitivity
                        End If
                        If Direction(A) <> 0 AndAlso Old_Dir(A) <> 0 AndAlso Math.Sign(Direction(A)) <> Math.Sign(Old_Dir(A)) Then
                            Direction(A) = 0
                        End If

                    Next
                    Old_Dir = Direction
                    ' The speed is computed from the limited direction, not from the raw stick.
                    .Man_Motion_Update(Direction, Speed(State, Direction))

                End If

                State = GP_State()

            End While

            .Man_Motion_End()
            .Unlock()

        End With

    End Sub


End Class


End Namespace
