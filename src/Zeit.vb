' Sums the time of repeated measurements on up to eleven numbered stopwatches and prints totals
' and averages. Time_Start must come first for an index. Time_Print stops the watch, adds its
' ticks and prints less and less often as measurements pile up. Time_Value only reads
' milliseconds, without adding to the sums.
Namespace Calleza
Module Zeit

    Private Const Max_Watch_Count = 10
    ''' <summary>
    ''' The bound is inclusive, so indices 0 to 10 are valid.
    ''' </summary>
    Private Watches(Max_Watch_Count) As Stopwatch
    Private Watch_Tick_Sums(Max_Watch_Count) As Double
    Private Watch_Tick_Count(Max_Watch_Count) As Integer
    Private Discard_Time_Measurements As Integer = 0

    Public Function Mod_Potenz(I As Integer)
        Select Case I
            Case 0 To Max_Watch_Count : Return 1
            Case Max_Watch_Count + 1 To 100 : Return Max_Watch_Count
            Case 101 To 1000 : Return 100
            Case 1001 To 10000 : Return 1000
            Case 10001 To 100000 : Return 10000
            Case 100001 To 1000000 : Return 100000
            Case Else : Return 1000000
        End Select
    End Function
    Public Sub Time_Start(Optional I As Integer = 0)
        If Watches(I) Is Nothing Then Watches(I) = New Stopwatch
        With Watches(I)
            .Reset()
            .Start()
        End With
    End Sub

    Public Sub Time_Reset(Optional I As Integer = 0)
        Watch_Tick_Sums(I) = 0
        Watch_Tick_Count(I) = 0
    End Sub

    Public Sub Time_Print(Optional I As Integer = 0, Optional Text As String = "", Optional Force As Boolean = False)
        With Watches(I)
            .Stop()
            ' A measurement is added only when Post_Dec on Discard_Time_Measurements gives zero or
            ' less.
            If IntHelpers.Post_Dec(Discard_Time_Measurements, 1, Int32.MinValue) <= 0 Then
                Watch_Tick_Sums(I) += .ElapsedTicks
                Watch_Tick_Count(I) += 1
                ' Counts 1–10 print every time, 11–100 every 10th, 101–1000 every 100th, and so
                ' on.
                If Force OrElse Watch_Tick_Count(I) Mod Mod_Potenz(Watch_Tick_Count(I)) = 0 Then
                    Dim tot As Double, unit As String = "T"
                    tot = Watch_Tick_Sums(I)
                    ' Above 10000 ticks the total is shown in seconds: 30000 ticks at a frequency
                    ' of 10,000,000 print as 0.003 S.
                    If Watch_Tick_Sums(I) > 10000 Then tot /= Stopwatch.Frequency : unit = "S"
                    DebugPrint("Timer " & I.ToString.PadLeft(2), Text, .ElapsedTicks.ToString.PadLeft(Max_Watch_Count), Format(.ElapsedMilliseconds, "0.000").PadLeft(8), Format(tot, "0.000").PadLeft(Max_Watch_Count) + unit + " tot", Format(tot / Watch_Tick_Count(I), "0.000").PadLeft(Max_Watch_Count) + unit + " avg", Watch_Tick_Count(I).ToString.PadLeft(Max_Watch_Count) & "E", "", "", "", "", "")
                End If
            End If
        End With
    End Sub

    Public Function Time_Value(Optional I As Integer = 0) As Double
        With Watches(I)
            .Stop()
            Return .ElapsedMilliseconds
        End With
    End Function

End Module
End Namespace
