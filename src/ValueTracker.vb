' Keeps the smallest and largest numbers passed to Add and counts the calls where Was_Diff reports
' a difference from Value or Text. MIN and MAX start at opposite extremes, so the first value
' added sets both.
Namespace Calleza
Public Class ValueTracker
    Public Value, MIN, MAX As Double, Text As String, Count As Integer
    Sub New()
        Value = Double.MaxValue
        MIN = Double.MaxValue
        MAX = Double.MinValue
        Text = "xxxxxxxxxxx"
        Count = 0
    End Sub
    Public Sub Add(V As Double, Optional Add As Boolean = True)
        ' Add=False turns either overload into a no-op.
        If Not Add Then Return
        If V < MIN Then MIN = V
        If V > MAX Then MAX = V
        If Double_Extensions.Was_Diff(Me.Value, V) Then Count += 1
    End Sub

    Public Sub Add(S As String, Optional Add As Boolean = True)
        If Not Add Then Return
        If Strings.Was_Diff(Me.Text, S) Then Count += 1
    End Sub
End Class
End Namespace
