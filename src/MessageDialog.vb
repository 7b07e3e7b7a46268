' Wraps the shared DLG_Info form as a set of static prompts: messages, yes/no questions, number
' and text input, and a progress view. MSG only stores text, arguments and modality under the
' TS_SL lock. The T_MSG Tick handler later takes the stored message and shows it, so callers on
' any thread hand off display to the timer. Only one message can be pending; a newer MSG call made
' before the next tick replaces the older one. The input functions set up a DLG_Info control, show
' the dialog modally and read the control back afterwards.
Namespace Calleza
Public Class MessageDialog

    ''' <summary>
    ''' Lock guarding TS_M, TS_P and TS_Modal, which MSG writes and ShowPendingMessage reads and
    ''' clears.
    ''' </summary>
    Private Shared TS_SL As New Object
    Private Shared TS_M As String = ""
    Private Shared TS_P As String()
    Private Shared TS_Modal As Boolean = True

    Public Shared Suppress_MSG As Boolean = False
    Public Shared WithEvents T_MSG As New Timer

    Public Shared Sub ShowPendingMessage(o As Object, e As EventArgs) Handles T_MSG.Tick

        Dim Q As String
        Dim P() As String
        Dim M As Boolean


        SyncLock TS_SL
            ' An empty TS_M means nothing is pending. Clearing it inside the lock marks the
            ' message as taken before it is shown.
            If TS_M = "" Then Exit Sub
            Q = TS_M
            TS_M = ""
            P = TS_P
            M = TS_Modal
        End SyncLock

        ' The timer stops while the dialog is open, so the dialog's message loop cannot raise Tick
        ' and stack another message on top; it restarts afterwards.
        T_MSG.Stop()

        If Not Startup Then
            DLG_Info.Anzeigen(Q, InputDialogType.OK, M, P)
        Else
            ' During Startup a plain MsgBox is used instead. Its text comes from
            ' Alt(M_Sprache.Ü(Q, P), Q), with bracketed sections removed.
            MsgBox(Remove_Zwischen(Alt(M_Sprache.Ü(Q, P), Q), "["c, "]"c))
        End If
        T_MSG.Start()
    End Sub

    Public Shared Sub MSG(M As String, Optional P() As String = Nothing, Optional Modal As Boolean = True)

        ' With Suppress_MSG set, the message is dropped rather than queued.
        If Suppress_MSG Then Exit Sub

        SyncLock TS_SL
            TS_P = P
            TS_M = M
            TS_Modal = Modal
        End SyncLock

    End Sub

    Public Shared Sub Wait_Popup()
        Dim T As Date = Now
        ' Polls for up to two seconds until DLG_Info becomes visible, calling DoEvents_Sleep(10)
        ' between checks.
        Do While (Sekunden(T) < 2) AndAlso (Not DLG_Info.Visible)
            DoEvents_Sleep(10)
        Loop
    End Sub

    ''' <summary>
    ''' Shows the message at once instead of through the timer, wrapping the single argument P in a
    ''' one-element array.
    ''' </summary>
    Public Shared Sub MSG_Modal(M As String, Optional P As String = "")

        If Suppress_MSG Then Exit Sub
        DLG_Info.Anzeigen(M, InputDialogType.OK, True, {P})

    End Sub

    Public Shared Sub MSG_Modal(M As String, P() As String)
        If Suppress_MSG Then Exit Sub
        DLG_Info.Anzeigen(M, InputDialogType.OK, True, P)
    End Sub

    Public Shared Function Wert(M As String, V As Double, Unit As Unit2, Min As Double, Max As Double, Optional P() As String = Nothing) As Double

        ' The result is read back from IN_UD after the modal dialog returns, so it is whatever the
        ' control holds then; that is V itself if the user changed nothing.
        With DLG_Info.IN_UD
            .Unit = Unit
            .Min = Min
            .Max = Max
            .Value = V

            DLG_Info.Anzeigen(M, InputDialogType.UD, True, P)
            Wert = .Value
        End With

    End Function

    Public Shared Function Text(M As String, Optional S As String = "", Optional P() As String = Nothing) As String

        With DLG_Info.IN_EDT
            .Text = S
            DLG_Info.Anzeigen(M, InputDialogType.TXT, True, P)
            Text = .Text
        End With

    End Function

    Public Shared Function Text_Multiline(M As String, Optional S As String = "", Optional P() As String = Nothing) As String

        With DLG_Info.IN_EDT_Multi
            .Text = S
            DLG_Info.Anzeigen(M, InputDialogType.TXT_Multiline, True, P)
            Text_Multiline = .Text
        End With

    End Function

    Public Shared Function Yes_No(M As String, Optional P() As String = Nothing) As Boolean

        DLG_Info.Anzeigen(M, InputDialogType.YN, True, P)
        ' The answer is read from DLG_Info.Yes after the modal dialog closes.
        Yes_No = DLG_Info.Yes

    End Function

    Public Shared Sub Progress(M As String)

        Reset_Progress()
        ' Shown non-modally, so the caller can keep adding lines with Add_Progress.
        DLG_Info.Anzeigen(M, InputDialogType.PG, False, Nothing)

    End Sub

    Public Shared Sub Reset_Progress()

        DLG_Info.IN_CT.DocumentText = ""
        DLG_Info.BackColor = Color.White

    End Sub

    Public Shared Sub Add_Progress(M As String, Optional C As Color = Nothing)

        DLG_Info.IN_CT.Add_Line(M, Nothing)
        ' Comparing with Nothing tests for the default Color value, so the background changes only
        ' when a colour is actually passed.
        If C = Nothing Then Exit Sub
        DLG_Info.IN_CT.BackColor = C

    End Sub

End Class
End Namespace
