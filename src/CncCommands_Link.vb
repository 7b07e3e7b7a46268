Namespace Calleza
Partial Public Class CncCommands

#Region "Link, status, modes and locks"
    ''' <summary>
    ''' The serial link to the controller; the protocol is described in stubs/PROTOCOL.md.
    ''' </summary>
    Public USB As New c_USB(True)
    ''' <summary>
    ''' Set when the link is shut down, and until the first Init succeeds: c_USB then sends and reads nothing.
    ''' </summary>
    Public _Shutdown As Boolean = True
    ''' <summary>
    ''' The controller's status from the last Get_State.
    ''' </summary>
    Public State As New c_CNC_State
    Public Prog_Running As Boolean = False
    ''' <summary>
    ''' The last changes of CM, with their time, for error reports.
    ''' </summary>
    Public CM_Log As New Ring_Buffer(20)

    Private _CM As ControlMessage = ControlMessage.Frei
    Private CM_Before_Lock As ControlMessage = ControlMessage.Frei

    ''' <summary>
    ''' Who holds the link now; Frei when nobody does. c_USB refuses to send while it is Frei.
    ''' </summary>
    Public Property CM As ControlMessage
        Get
            Return _CM
        End Get
        Set(value As ControlMessage)
            If value <> _CM Then CM_Log.Add(Now.ToString("HH:mm:ss.fff") & " " & value.ToString)
            _CM = value
        End Set
    End Property

    Public Function Modus(M As ControlMessage) As Boolean
        Return _CM = M
    End Function

    ''' <summary>
    ''' Takes the link for M when it is free, or held by Allowed (e.g. Lock(Werkzeuglängenmessung, Kommandointerpreter)
    ''' from the command interpreter). Returns False when someone else holds it.
    ''' </summary>
    Public Function Lock(M As ControlMessage, Optional Allowed As ControlMessage = ControlMessage.Frei) As Boolean
        If _CM <> ControlMessage.Frei AndAlso _CM <> Allowed Then Return False
        CM_Before_Lock = _CM
        CM = M
        Return True
    End Function

    ''' <summary>
    ''' Gives the link back: to Allowed when the lock was taken from Allowed, otherwise free.
    ''' </summary>
    Public Sub Unlock(Optional Allowed As ControlMessage = ControlMessage.Frei)
        CM = PickEnum(CM_Before_Lock = Allowed, Allowed, ControlMessage.Frei)
        CM_Before_Lock = ControlMessage.Frei
    End Sub

    ''' <summary>
    ''' Nothing is running: no program and no lock.
    ''' </summary>
    Public ReadOnly Property Ready As Boolean
        Get
            Return Not Prog_Running AndAlso Modus(ControlMessage.Frei)
        End Get
    End Property

    ''' <summary>
    ''' Shuts the link down after an error: nothing is sent or read until the next Init, running work is stopped
    ''' through ESC, and the message stays until Init.
    ''' </summary>
    Public Sub Shutdown(MSG As String, P() As String)
        _Shutdown = True
        ESC = True
        CNC_MSG(MSG, P, RunState.Init, True, 0)
    End Sub

    ''' <summary>
    ''' Opens Port, asks the controller for its identity and takes the FirmwareConfig of the variant named by its first
    ''' word, tells it the input functions (Config) and reads the status once. Returns False when no controller
    ''' answered.
    ''' </summary>
    Public Function Init() As Boolean
        If Not Lock(ControlMessage.Identify) Then Return False
        ' A controller met anew has its own rest count: the position is taken up again from it.
        Rest_Synced = False

        Dim ID As String = ""
        If USB.Init(Port, FW.Baud) Then ID = USB.ReadIdentity.Trim

        Dim V As FirmwareVariant = FirmwareVariant.None
        If ID <> "" Then [Enum].TryParse(ID.Split(" "c)(0), V)

        If V = FirmwareVariant.None Then
            ' When the port did not open, c_USB.Init has posted why.
            If USB.USB.IsOpen Then
                Shutdown("USB_Error", {Port})
            Else
                _Shutdown = True
            End If
            Unlock()
            Return False
        End If

        If V <> FW.Firmware Then FW = New FirmwareConfig(V)

        Send_Config()
        Unlock()

        Return Get_State()
    End Function

    ''' <summary>
    ''' Tells the controller which inputs are limit switches, which are probes and which are inverted (bit n = input
    ''' n+1).
    ''' </summary>
    Private Sub Send_Config()
        Dim LIM, PRB, INV As Integer
        For I = 0 To 15
            If Enum_Extensions.Contains(IP.InputTypes(I), InputType.Limit, InputType.Limit_YL, InputType.Limit_YR) Then LIM = LIM Or (1 << I)
            If Enum_Extensions.Contains(IP.InputTypes(I), InputType.Probe, InputType.Probe_TLS) Then PRB = PRB Or (1 << I)
            If IP.Inv(I) Then INV = INV Or (1 << I)
        Next
        USB.Send({CByte(CMD.Config), CByte(LIM And 255), CByte(LIM >> 8), CByte(PRB And 255), CByte(PRB >> 8), CByte(INV And 255), CByte(INV >> 8)})
    End Sub

    ''' <summary>
    ''' Reads the status frame into State. A free link is borrowed as Statustimer directly, so the poll neither
    ''' disturbs a lock nor fills CM_Log; under a lock it reads as the holder.
    ''' </summary>
    Public Function Get_State() As Boolean
        Dim Borrowed As Boolean = Modus(ControlMessage.Frei)
        If Borrowed Then _CM = ControlMessage.Statustimer
        Get_State = USB.Read(CMD.Get_State, FW.GS_CNT)
        If Borrowed Then _CM = ControlMessage.Frei
        If Not Get_State Then Return False

        State.Read(USB, FW.IsDb64Family)

        ' A probe or tool-setter input is active: its bit is clear, or set when the input is inverted.
        State.E_SNS = False
        For I = 0 To 15
            If Enum_Extensions.Contains(IP.InputTypes(I), InputType.Probe, InputType.Probe_TLS) AndAlso (UInt32Bits.IsBitClear(State.INP, I) Xor IP.Inv(I)) Then State.E_SNS = True
        Next
    End Function

    ''' <summary>
    ''' Keeps the link alive when there is nothing else to send (the controller stops jogging after 0.5 s of silence).
    ''' </summary>
    Public Sub Watchdog()
        Dim Borrowed As Boolean = Modus(ControlMessage.Frei)
        If Borrowed Then _CM = ControlMessage.Statustimer
        USB.Send(CMD.Watchdog)
        If Borrowed Then _CM = ControlMessage.Frei
    End Sub

    ''' <summary>
    ''' Waits MS milliseconds while the status keeps being read and the window stays responsive; ESC ends it early.
    ''' </summary>
    Public Sub GS_Sleep(MS As Double)
        Dim T As Date = Now
        Do
            Get_State()
            DoEvents_Sleep(10)
        Loop While Not ESC AndAlso T.Millisekunden < MS
    End Sub

    ''' <summary>
    ''' Ends the link until the next Init. With Anhalten the controller is reset first: motion stopped, queue emptied,
    ''' outputs off.
    ''' </summary>
    Public Sub Stoppen(Anhalten As Boolean)
        If Anhalten AndAlso Not _Shutdown Then
            Dim Holder As ControlMessage = _CM
            _CM = ControlMessage.Beenden
            USB.Send(CMD.Reset)
            _CM = Holder
        End If
        _Shutdown = True
        USB.Close()
    End Sub
#End Region

End Class
End Namespace
