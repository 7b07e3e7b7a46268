' Builds carve machining items one contour at a time on a background worker, adds each result to
' OBJ.Items when the worker completes, and restarts the worker while CC_Stack still holds
' contours. CC_Lock guards every access to CC_Stack made here. A hotkey class and sound helpers
' are also in this file.
Imports System.ComponentModel

Namespace Calleza
Module Hintergrundarbeiten
    Public CC_Stack As New List(Of Contour)
    Public CC_Lock As New Object
    Friend WithEvents CarveWorker As New BackgroundWorker
    ''' <summary>
    ''' Passed from CC_Work to CC_Complete; reset before each build so a failed build leaves nothing
    ''' to add.
    ''' </summary>
    Dim CC_Item As MachiningItem

    Private Sub CC_Work() Handles CarveWorker.DoWork
        Flags.Flag_ESC = False

        Dim K As Contour
        SyncLock CC_Lock
            ' Pop_CC only picks the contour, which stays in the stack until the Finally block. Its
            ' inner SyncLock re-enters this one, which the same thread is allowed to do.
            K = Pop_CC()
            CAM_MSG("Carve_Progress", {CStr(CC_Stack.Count)}, Double.MinValue, False)
        End SyncLock
        CC_Item = Nothing
        Try
            CC_Item = New MachiningItem(ContourKind.Carve,
                         K,
                         True, 0, False, False, "", Double.MinValue, "")
        Finally
            SyncLock CC_Lock
                ' Removed only after the item is built or has failed. Until then, CC_Complete still
                ' sees a non-empty stack.
                CC_Stack.Remove(K)
            End SyncLock
        End Try
    End Sub

    Private Sub CC_Complete() Handles CarveWorker.RunWorkerCompleted
        Try
            ' CC_Item is the result of the finished run, or Nothing if its construction threw.
            If CC_Item IsNot Nothing Then OBJ.Items.Add(CC_Item)
            MW.Update_MW()
            Suggest_Repaint(False)

            SyncLock CC_Lock
                If CC_Stack.Count > 0 Then
                    ' Chains the next contour from the completion event. When the stack is empty,
                    ' the progress message is cleared instead.
                    CarveWorker.RunWorkerAsync()
                Else
                    CAM_MSG_CLR("Carve_Progress", RunState.None)
                End If
            End SyncLock
        Catch ex As Exception
            DebugPrintReport("CC_BGW Error")
            DebugPrintReport("OBJ Nothing", OBJ Is Nothing)
            If Not OBJ Is Nothing Then DebugPrintReport("OBJ.Items Nothing", OBJ.Items Is Nothing)
            DebugPrintReport("CC_Item", CC_Item Is Nothing)
            DebugPrintReport("CC_Stack", CC_Stack Is Nothing)
            DebugPrintReport("CC_Lock", CC_Lock Is Nothing)
            DebugPrintReport("CC_BGW", CarveWorker Is Nothing)
            DebugPrintReport("MW", MW Is Nothing)
            ' Emptying the stack stops further restarts after any error.
            CC_Stack.Clear()
        End Try
    End Sub

    Private Function Pop_CC() As Contour
        Dim K As Contour = Nothing
        ' Starting at Double.MaxValue lets the first contour's Länge count as lower. With an empty
        ' stack, K stays Nothing.
        Dim L As Double = Double.MaxValue

        SyncLock CC_Lock
            For Each K2 In CC_Stack
                SetIfLower(K, K2.Länge, L, K2)
            Next
        End SyncLock

        Return K
    End Function


End Module

Public Class c_Hotkey
    Public Action As KeyCode
    Public PrimaryKey As Keys = Nothing, SecondaryKey As Keys = Nothing
    Public Timeout As Double = -1
    Public Sub New(K As KeyCode)
        Me.Action = K
    End Sub
    Public Sub SerializeKeys(S As c_Setting)
        S.ReadWriteEnum(PrimaryKey, "Key " & Action.ToString & " 1")
        S.ReadWriteEnum(SecondaryKey, "Key " & Action.ToString & " 2")
    End Sub
    Public Function ToDisplayString() As String
        ' Example: Control and A give "Control + A"; a secondary key with no primary gives "None +
        ' A".
        If PrimaryKey = Keys.None AndAlso SecondaryKey = Keys.None Then Return "---"
        ToDisplayString = PrimaryKey.ToString
        If SecondaryKey <> Keys.None Then ToDisplayString &= " + " & SecondaryKey.ToString
    End Function
    Public Function Defined() As Boolean
        Return PrimaryKey <> Keys.None
    End Function
    ''' <summary>
    ''' Only the keys are compared; Action and Timeout are ignored.
    ''' </summary>
    Public Shared Operator =(A As c_Hotkey, B As c_Hotkey) As Boolean
        Return A.PrimaryKey = B.PrimaryKey AndAlso A.SecondaryKey = B.SecondaryKey
    End Operator
    Public Shared Operator <>(A As c_Hotkey, B As c_Hotkey) As Boolean
        Return Not A = B
    End Operator
End Class

Module Sound
    Dim Beep_Hz As Integer = 1000, Beep_L As Integer = 50
    Dim Beep_Counter As Integer = 0
    Dim Speaker As Speech.Synthesis.SpeechSynthesizer
    Private Sub Do_Beep()
        Console.Beep(Beep_Hz, Beep_L)
        Beep_Counter -= 1
    End Sub
    Public Sub Beep(Hz As Integer, Optional L As Integer = 50)
        If Not CNC.MISC.Sound Then Exit Sub
        ' The counter rises before the thread starts and falls after Console.Beep returns, so
        ' calls made during a beep are dropped. Beep_Hz and Beep_L carry the arguments to that
        ' thread.
        If Beep_Counter > 0 Then Exit Sub
        Beep_Counter += 1
        Beep_Hz = Hz
        Beep_L = L
        Dim T As New Threading.Thread(AddressOf Do_Beep)
        T.Start()
    End Sub
    Public Sub Speak(S As String, Optional S2 As String = "")
        If Not CNC.MISC.Sound Then Exit Sub
        Try
            ' Created on first use and then reused; any error is swallowed.
            If Speaker Is Nothing Then Speaker = New Speech.Synthesis.SpeechSynthesizer
            Speaker.SpeakAsync(Ü("Voice_" & S) & " " & Ü("Voice_" & S2))
        Catch ex As Exception
        End Try
    End Sub
End Module
End Namespace
