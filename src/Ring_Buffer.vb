' Fixed-size circular store. Add writes at Pointer and advances it, wrapping to 0 at Capacity, so
' once the buffer is full the oldest entry is overwritten. Read steps Pointer back and returns
' that slot. Count and ToString use Read to walk backwards from the newest entry and then restore
' Pointer.
Namespace Calleza
Public Class Ring_Buffer

    Public Items() As Object
    Public Capacity As Integer = 0
    Public Pointer As Integer = 0
    Public Sub New(Capacity As Integer)
        Me.Capacity = Capacity
        ReDim Items(Capacity - 1)
    End Sub

    Public Sub Add(O As Object)
        Items(Pointer) = O
        Pointer += 1
        If Pointer >= Capacity Then Pointer = 0
    End Sub

    Public Function Read() As Object
        Pointer -= 1
        If Pointer < 0 Then Pointer = Capacity - 1
        Return Items(Pointer)
    End Function

    ''' <summary>
    ''' Counts filled slots backwards from the newest until it reads an empty slot or reaches
    ''' Capacity. For example, with Capacity 10 after three Adds, Pointer is 3; slots 2, 1 and 0 are
    ''' read, then slot 9 is Nothing, so the count is 3.
    ''' </summary>
    Public Function Count() As Integer

        Dim P As Integer = Pointer
        Do Until (Read() Is Nothing) OrElse (Count >= Capacity)
            Count += 1
        Loop

        Pointer = P
    End Function

    Public Overrides Function ToString() As String

        Dim Q As String = ControlChars.NewLine
        Dim P As Integer = Pointer

        ' Lists entries newest first. Count() has already restored Pointer before these reads
        ' begin.
        For i As Integer = 0 To Count() - 1
            Q &= Read.ToString & ControlChars.NewLine
        Next

        Pointer = P
        Return Q

    End Function

End Class
End Namespace
