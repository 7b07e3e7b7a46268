Namespace Calleza
Public Module CNC_Status_Messages

    ''' <summary>
    ''' Lock object guarding CNC_MSG_List and CNC_MSG_Refresh.
    ''' </summary>
    Public CNC_MSG_SL As New Object
    Public CNC_MSG_List As New List(Of c_CNC_Status_MSG)
    Public CNC_MSG_Refresh As Boolean = False

    ''' <summary>
    ''' Shows the status message "CNC_MSG_C_" &amp; MSG. Reset says which CNC_MSG_CLR removes it: Manual, Init or Lock
    ''' (Lock messages hold the machine until acknowledged). Time is how long it is shown in seconds, 0 for as long as
    ''' it stands.
    ''' </summary>
    Public Sub CNC_MSG(MSG As String, Optional P() As String = Nothing, Optional Reset As RunState = RunState.Manual, Optional Blink As Boolean = False, Optional Time As Double = 0)

        'altes übersteuernde Objekt erstmal löschen
        CNC_MSG_CLR(MSG, RunState.None)

        SyncLock (CNC_MSG_SL)
            CNC_MSG_List.Add(New c_CNC_Status_MSG(MSG, P, Reset, Blink, Time))
            CNC_MSG_Refresh = True
        End SyncLock

    End Sub

    Public Sub CNC_MSG_CLR(Optional MSG As String = "", Optional Reset As RunState = RunState.None)
        'Reset definiert den Löschmodus:
        'All - löscht alle Meldungen
        'None - löscht nur die angegebene Meldung
        'Manual, Init, Lock - löscht alle Meldungen dieser Art und die angegebene

        SyncLock (CNC_MSG_SL)
            If Reset = RunState.All Then 'alle löschen
                CNC_MSG_List.Clear()
            End If
            If Reset.DoesNotContain(RunState.None, RunState.All) Then 'alle Meldungen dieser Art löschen
                CNC_MSG_List.RemoveAll(Function(x) x.Reset = Reset)
            End If

            ' Removes every entry with this key, whatever its parameters.
            If MSG <> "" Then CNC_MSG_List.RemoveAll(Function(x) x.MSG = MSG) 'bestimmte Meldung löschen

            CNC_MSG_Refresh = True
        End SyncLock
    End Sub
End Module
End Namespace
