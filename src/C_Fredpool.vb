' Runs threads in a fixed number of slots, Max, and stores an object beside each thread so
' Object_Running can ask whether work on that object is still alive. Pool and Objects are parallel
' arrays indexed by slot. Add blocks the caller until some slot is empty or its thread has ended,
' and Wait and All_Finished report when no slot holds an unfinished thread.
Namespace Calleza
Public Class C_Fredpool

    Public Max As Integer
    Public Pool() As Threading.Thread
    Public Objects() As Object

    Public Sub New(Optional Max As Integer = 6)
        Me.Max = Max
        ReDim Pool(Max - 1)
        ReDim Objects(Max - 1)
    End Sub

    Public Sub Wait(Optional Do_Events As Boolean = True)
w:
        ' A slot whose thread is not Stopped jumps back to w and rescans from slot 0, so Wait
        ' returns only after one full pass finds every thread stopped.
        For I As Integer = 0 To Max - 1
            If Do_Events Then Application.DoEvents()
            If Pool(I) IsNot Nothing Then
                If Pool(I).ThreadState <> Threading.ThreadState.Stopped Then GoTo w
            End If
        Next
    End Sub

    Public Sub Add(T As Threading.Thread, Optional O As Object = Nothing)

        Do
            For I As Integer = 0 To Max - 1

                If Pool(I) Is Nothing OrElse Pool(I).ThreadState = Threading.ThreadState.Stopped OrElse Pool(I).ThreadState = Threading.ThreadState.Aborted Then
                    Pool(I) = T
                    Objects(I) = O
                    T.Start()
                    Exit Sub
                End If
            Next
            Threading.Thread.Yield()

        Loop
    End Sub


    Public Function Free() As Boolean
        For I As Integer = 0 To Max - 1
            If (Pool(I) Is Nothing OrElse Pool(I).ThreadState = Threading.ThreadState.Stopped) Then Return True
        Next
    End Function

    Public Function All_Finished() As Boolean
        For I As Integer = 0 To Max - 1
            If Pool(I) IsNot Nothing AndAlso Pool(I).ThreadState <> Threading.ThreadState.Stopped Then Return False
        Next
        Return True
    End Function

    Public Function Object_Running(O As Object) As Boolean
        For I As Integer = 0 To Max - 1
            If Pool(I) IsNot Nothing AndAlso Pool(I).IsAlive AndAlso Objects(I) Is O Then Return True
        Next
    End Function

End Class
End Namespace
