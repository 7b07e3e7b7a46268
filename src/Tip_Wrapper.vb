' Decides when and which tip appears. Show, ShowF1Tip, SetTipPicture and Tip_Hide all go through
' STP, which records the id, parameters and picture and either arms TipTimer or hides the form. On
' tick, the text comes from Ü with the id plus "_Tip" and the split parameters, and goes to
' DLG_Tip.Anzeigen. While Tips_Hide is set, only ids containing "Forced", or the KEY_P F1 check,
' show a tip, and the parameters wait in F1TipParams.
Namespace Calleza
Public Module Tip_Wrapper
    Public Tips_Hide As Boolean = False
    Public LastTipId As String = ""
    Private Tip_L_P As String = "", Tip_L_Pic As Bitmap = Nothing
    Public F1TipId As String = "", F1TipParams As String = ""
    Public Sub Show(ID As String, Optional P As String = "")
        ' Ids containing a double quote are ignored entirely.
        If Strings.Enthält(ID, """") Then Exit Sub
        If Tips_Hide Then
            F1TipParams = P
            If Strings.Was_Diff(F1TipId, ID) Then Call STP("", "", Nothing, False)
        End If
        If Not Tips_Hide OrElse Strings.Enthält(ID, "Forced") OrElse KEY_P(Keys.F1, True, False) Then
            ' Identical repeat calls do nothing, so the pending delay isn't restarted.
            If LastTipId <> ID OrElse Tip_L_P <> P Then Call STP(ID, P, Nothing, False)
        End If
    End Sub
    Public Sub ShowF1Tip()
        If LastTipId <> F1TipId OrElse Tip_L_P <> F1TipParams Then Call STP(F1TipId, F1TipParams, Nothing, False)
    End Sub
    Public Sub SetTipPicture(Pic As Bitmap)
        If Tip_L_Pic IsNot Pic Then Call STP("", "", Pic, False)
    End Sub
    Public Sub Tip_Hide(Optional Force As Boolean = False)
        If KEY_P(Keys.F1, True, False) Then Exit Sub
        Call STP("", "", Nothing, Force)
    End Sub
    '
    Private Sub STP(ID As String, P As String, Pic As Bitmap, Optional Force As Boolean = False)
        If Startup Then Exit Sub
        ' With KEY_SHIFT true and a tip active, non-forced calls, including hides, keep the
        ' current tip.
        If KEY_SHIFT() AndAlso LastTipId <> "" AndAlso Not Force Then Exit Sub
        TipTimer.Stop()
        Dim D As Integer = 500
        ' The first tip waits 500. Switching directly between ids or pictures, or a Forced or F1
        ' request, uses 10.
        If (ID <> "" AndAlso LastTipId <> "") OrElse (Pic IsNot Nothing AndAlso Tip_L_Pic IsNot Nothing) OrElse ID.Contains("Forced") OrElse KEY_P(Keys.F1, True, False) Then D = 10
        LastTipId = ID
        Tip_L_P = P
        Tip_L_Pic = Pic
        ' Only an empty id with no picture reaches the hide step, and while KEY_P reports F1 the
        ' form stays visible.
        If ID <> "" OrElse Pic IsNot Nothing Then Call Reset(TipTimer, D) : Exit Sub
        If Not KEY_P(Keys.F1, True, False) Then DLG_Tip.Visible = False
    End Sub
    Friend WithEvents TipTimer As New System.Windows.Forms.Timer
    Private Sub t_Tip_T(o As Object, e As EventArgs) Handles TipTimer.Tick
        TipTimer.Stop()
        Dim L As List(Of String) = Nothing
        ' Parameters are split on ";". Empty parameters pass Nothing to Ü.
        If Tip_L_P <> "" Then L = Split_Str(Tip_L_P, ";", False, False)
        DLG_Tip.Anzeigen(Ü(LastTipId & "_Tip", L), Tip_L_Pic)
    End Sub
End Module
End Namespace
