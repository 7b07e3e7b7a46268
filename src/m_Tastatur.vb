Namespace Calleza
Module m_Tastatur
    ''' <summary>
    ''' Key_State remembers keys already reported in Once mode until they are released.
    ''' </summary>
    Private _ESC As Boolean = False, Key_State As New Dictionary(Of Keys, Boolean)
    Private HK_Sync = New Object()

    Public Property ESC As Boolean
        Get
            ' Once latched, ESC is not polled again until the setter clears it.
            If Not _ESC Then

                ' GetAsyncKeyState is nonzero if the key is down now or was pressed since the last
                ' call.
                _ESC = NativeMethods.GetAsyncKeyState(Keys.Escape) <> 0

                If CNC.Prog_Running OrElse CNC.Modus(ControlMessage.Kommandointerpreter) Then
                    ' During a program run or in command interpreter mode a second key also
                    ' latches ESC.
                    If NativeMethods.GetAsyncKeyState(144) <> 0 Then _ESC = True
                End If

                If _ESC AndAlso Not CNC.Ready Then CNC_MSG("ESC_by_Key", Nothing, RunState.Lock, False, 0)

            End If


            Return _ESC
        End Get
        Set(value As Boolean)
            _ESC = value
        End Set
    End Property


    Function KEY_P(K As Keys, Optional Flush As Boolean = True, Optional Once As Boolean = False) As Boolean
        If K = Keys.None Then Return False

        Dim T As Boolean = NativeMethods.GetAsyncKeyState(K) <> 0
        ' The second call clears the "pressed since last call" bit, so one press is not reported
        ' again by a later poll.
        If T AndAlso Flush AndAlso Not Once Then T = NativeMethods.GetAsyncKeyState(K) 'Löschen

        ' Releasing the key rearms Once mode.
        If Once AndAlso Not T Then Key_State(K) = False

        ' In Once mode only the first poll of a held key returns True.
        If Once AndAlso T Then
            If Key_State.ContainsKey(K) AndAlso Key_State(K) Then 'Already pressed
                T = False
            Else
                Key_State(K) = True
            End If
        End If

        Return T
    End Function
    ''' <summary>
    ''' No short-circuit: every key is polled, so each one's state gets flushed.
    ''' </summary>
    Function KEY_P(K() As Keys) As Boolean
        Dim B As Boolean = False
        For Each Elem In K
            B.SetIfTrue(KEY_P(Elem), True)
        Next
        Return B
    End Function

    Function Hotkey_P(K As KeyCode, Optional Wait As Double = 0, Optional Once As Boolean = False) As Boolean
        Return Hotkey_P(Hotkeys(K), Wait, Once)
    End Function
    Function Hotkey_P(H As c_Hotkey, Optional Wait As Double = 0, Optional Once As Boolean = False) As Boolean
        If H.PrimaryKey = Keys.None Then Return False

        ' Serialises the Timeout changes when hotkeys are polled from several threads.
        SyncLock HK_Sync

            ' When idle in CNC-only mode, an open setup dialog blocks every hotkey but Anhalten,
            ' and a focused edit field blocks every one but KB_EN.
            If Not CNC.Prog_Running AndAlso CNC_Only AndAlso CNC_Setup_DLG_Open AndAlso H.Action <> KeyCode.Anhalten Then Return False
            If Not CNC.Prog_Running AndAlso CNC_Only AndAlso CncWindow.ActiveControl IsNot Nothing AndAlso CncWindow.ActiveControl.Name.Enthält("_EDT_", "_UD_") AndAlso H.Action <> KeyCode.KB_EN Then Return False

            If H.SecondaryKey = Keys.None Then
                If Not KEY_P(H.PrimaryKey, , Once) Then GoTo FALSE2 'Ist der Schlüssel selbst gedrückt?

                For Each HK In Hotkeys 'Wenn es einen anderen Hotkey gibt, der alle gedrückten Tasten beinhaltet, dann nicht aufrufen, z.B. Strg+1 STOP aufrufen wenn Strg+1+2 kommt
                    If (Not HK Is H) AndAlso HK.PrimaryKey = H.PrimaryKey AndAlso KEY_P(HK.SecondaryKey) Then GoTo FALSE2
                    If (Not HK Is H) AndAlso HK.SecondaryKey = H.PrimaryKey AndAlso KEY_P(HK.PrimaryKey) Then GoTo FALSE2 'Auch wenn Taste 2 vorher gedrückt wurde und der Code zweitrangig ist
                Next

            Else
                ' Both keys must be held.
                If Not KEY_P(H.PrimaryKey) OrElse Not KEY_P(H.SecondaryKey, , Once) Then GoTo FALSE2
            End If

            If Not CNC.Prog_Running AndAlso CNC_Only Then CncWindow.Focus_Anzeige()


            ' Wait -1 fires once per press: -1 means armed, 0 means already fired, and a release
            ' rearms through FALSE2.
            If Wait = -1 Then
                If H.Timeout = -1 Then H.Timeout = 0 : Return True
                Return False
            End If

            ' Wait > 0 needs the keys held that long: the first poll stores the start time, and
            ' after firing Timeout 0 blocks repeats until release.
            If Wait > 0 Then
                If H.Timeout = -1 Then H.Timeout = Now.ToOADate : Return False
                If H.Timeout = 0 OrElse DateTime.FromOADate(H.Timeout).Sekunden < Wait Then Return False
                H.Timeout = 0
            End If

            Return True 'Ergebnis: Alles OK, der Hotkey wurde gedrückt

' Every "not pressed" path rearms the hotkey.
FALSE2:     H.Timeout = -1
            Return False
        End SyncLock
    End Function

    ''' <summary>
    ''' The output keys O1 to O16 switch their output over at each press. A macro key M1 to M10
    ''' runs its macro's lines when pressed, its repeat lines while it is held and the link is free,
    ''' and its release lines when let go (MacroSettings; Pressed and Action_Owner mark a macro held by
    ''' its key). For the keyboard poll of the CNC window.
    ''' </summary>
    Public Sub Hotkeys_Macros_Outputs()
        For I As Integer = 0 To 15
            If Hotkey_P(CType(KeyCode.O1 + I, KeyCode), -1) Then CNC.OUT_SET(I, True, True)
        Next
        With CNC.MA
            For I As Integer = 0 To 9
                Dim Gedrückt As Boolean = Hotkey_P(CType(KeyCode.M1 + I, KeyCode))
                If Gedrückt AndAlso Not .Pressed(I) Then
                    .Pressed(I) = True
                    .Action_Owner(I) = InputSource.Key
                    If .Makro(I) <> "" Then CNC.CMD_Execute(.Makro(I))
                ElseIf Gedrückt AndAlso .Action_Owner(I) = InputSource.Key Then
                    If .Repeat(I) <> "" AndAlso CNC.Modus(ControlMessage.Frei) Then CNC.CMD_Execute(.Repeat(I))
                ElseIf Not Gedrückt AndAlso .Pressed(I) AndAlso .Action_Owner(I) = InputSource.Key Then
                    .Pressed(I) = False
                    .Action_Owner(I) = InputSource.Free
                    If .Release(I) <> "" Then CNC.CMD_Execute(.Release(I))
                End If
            Next
        End With
    End Sub

    Function KEY_SHIFT() As Boolean
        Return My.Computer.Keyboard.ShiftKeyDown
    End Function
    Function KEY_CTRL() As Boolean
        Return KEY_P(Keys.ControlKey)
    End Function
    Function KEY_CTRL2() As Boolean
        Return My.Computer.Keyboard.CtrlKeyDown
    End Function
    Function KEY_STRG()
        ' Combines both Ctrl checks; KEY_CTRL also flushes the async key state.
        Return KEY_CTRL() OrElse KEY_CTRL2()
    End Function
    Function KEY_ALT() As Boolean
        Return My.Computer.Keyboard.AltKeyDown
    End Function
End Module
End Namespace
