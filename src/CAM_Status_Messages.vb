Imports Calleza.Globale_Variablen
Imports Microsoft.VisualBasic
Imports System.Math

Namespace Calleza
Public Module CAM_Status_Messages

    ''' <summary>
    ''' Lock object guarding CAM_MSG_List and CAM_MSG_Refresh.
    ''' </summary>
    Public CAM_MSG_SL As New Object
    Public CAM_MSG_List As New List(Of c_CAM_Status_MSG)
    Public CAM_MSG_Refresh As Boolean = False

    Public Sub CAM_MSG(MSG As String, Optional P() As String = Nothing, Optional Progress As Double = Double.MinValue, Optional Immediate_Repaint As Boolean = False)
        ' Messages without a localized text are dropped silently, and the refresh flag stays
        ' unchanged.
        If Sprache_Basis.ID_Exists("CAM_MSG_C_" & MSG) = False Then Exit Sub
        ' Progress overrides any passed P, so P ends up holding one formatted value, e.g. 0.4567
        ' gives "45.67%".
        If Progress <> Double.MinValue Then P = {Format(Progress, "0.00%")}

        'altes übersteuernde Objekt erstmal löschen
        CAM_MSG_CLR(MSG, RunState.None)

        SyncLock (CAM_MSG_SL)
            CAM_MSG_List.Add(New c_CAM_Status_MSG(MSG, P))
            CAM_MSG_Refresh = True
        End SyncLock

        ' Runs after the lock is released, so the list is not held while drawing.
        If Immediate_Repaint Then Neuzeichnen(PreviewOptimization.Overlay, "")
    End Sub

    Public Sub CAM_MSG_CLR(Optional MSG As String = "", Optional Reset As RunState = RunState.None)
        'Reset definiert den Löschmodus:
        'All - löscht alle Meldungen
        'None - löscht nur die angegebene Meldung
        'sonst - löscht alle Meldungen, bis auf die angegebene

        SyncLock (CAM_MSG_SL)
            If Reset = RunState.All Then 'alle löschen
                CAM_MSG_List.Clear()
                CncSettingsDialog.CT_Status.DocumentText = ""
            End If
            If Reset.DoesNotContain(RunState.None, RunState.All) Then 'alles löschen, außer MSG
                CAM_MSG_List.RemoveAll(Function(x) x.MSG <> MSG)
            ElseIf MSG <> "" Then
                ' Removes every entry with this key, whatever its parameters.
                CAM_MSG_List.RemoveAll(Function(x) x.MSG = MSG) 'bestimmte Meldung löschen
            End If

            CAM_MSG_Refresh = True
        End SyncLock
    End Sub
End Module
End Namespace
