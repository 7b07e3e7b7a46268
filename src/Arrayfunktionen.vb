' Creates, fills, copies and joins arrays of bytes, numbers, booleans, controls, lists and
' strings. Two size conventions are mixed. The ReDim_ routines take inclusive upper bounds and
' build a jagged array into the ByRef argument. The Create functions and AC_STR take element
' counts and return a new array. Several routines skip their fill loop when the fill value is
' zero, because new .NET arrays already hold zeros.
Namespace Calleza
Friend Module Arrayfunktionen

#Region "Arrays - Creation, Filling, Reducing"

    ''' <summary>
    ''' C1 and C2 are inclusive upper bounds. ReDim_Double_2D(A, 2, 3) leaves A with 3 rows of 4
    ''' zeros, each row its own array.
    ''' </summary>
    Public Sub ReDim_Double_2D(ByRef A()() As Double, ByVal C1 As Integer, ByVal C2 As Integer, Optional ByVal V As Double = 0)
        ' create, ggf. fill with V
        ReDim A(0 To C1)
        For i = 0 To C1
            ReDim A(i)(0 To C2)
        Next
        ' V converts to Boolean, so any nonzero V triggers the fill. For V = 0 the loop is skipped
        ' because new Double elements are already 0.
        If V Then
            For i = 0 To C1
                For k = 0 To C2
                    A(i)(k) = V
                Next
            Next
        End If
    End Sub

    Public Sub ReDim_Byte_2D(ByRef A()() As Byte, ByVal C1 As Integer, ByVal C2 As Integer)
        ' create
        ReDim A(0 To C1)
        For i = 0 To C1
            ReDim A(i)(0 To C2)
        Next
    End Sub

    Public Sub ReDim_I16_2D(ByRef A()() As Int16, ByVal C1 As Integer, ByVal C2 As Integer, Optional ByVal V As Int16 = 0)
        ' create, ggf. fill with V
        ReDim A(0 To C1)
        For i = 0 To C1
            ReDim A(i)(0 To C2)
        Next
        If V Then
            For i = 0 To C1
                For k = 0 To C2
                    A(i)(k) = V
                Next
            Next
        End If
    End Sub

    Public Sub ReDim_I32_2D(ByRef A()() As Integer, ByVal C1 As Integer, ByVal C2 As Integer)
        ' create
        ReDim A(0 To C1)
        For i = 0 To C1
            ReDim A(i)(0 To C2)
        Next
    End Sub

    ''' <summary>
    ''' Builds C1+1 planes, each a fresh (C2+1) by (C3+1) jagged array from ReDim_I32_2D, so no row
    ''' is shared between planes.
    ''' </summary>
    Public Sub ReDim_I32_3D(ByRef A()()() As Integer, ByVal C1 As Integer, ByVal C2 As Integer, ByVal C3 As Integer)
        ' create
        ReDim A(0 To C1)
        For i = 0 To C1
            ReDim_I32_2D(A(i), C2, C3)
        Next
    End Sub

    Public Sub ReDim_UI64_2D(ByRef A()() As ULong, ByVal C1 As Integer, ByVal C2 As Integer)
        ' create
        ReDim A(0 To C1)
        For i = 0 To C1
            ReDim A(i)(0 To C2)
        Next
    End Sub

    ''' <summary>
    ''' Returns a new array with the C bytes A(Start) to A(Start+C-1). C = 0 gives an empty array,
    ''' and a range past A's end raises IndexOutOfRangeException.
    ''' </summary>
    Public Function Copy_B_A(ByVal A() As Byte, ByVal Start As Integer, ByVal C As Integer) As Byte()
        Dim B(0 To C - 1) As Byte
        For i = 0 To C - 1
            B(i) = A(Start + i)
        Next
        Return B
    End Function

    ''' <summary>
    ''' Overwrites C elements of B from B_Start with A's elements from A_Start. B keeps its length,
    ''' so both ranges must fit.
    ''' </summary>
    Public Sub Insert_B_A(ByVal A() As Byte, ByRef B() As Byte, ByVal A_Start As Integer, ByVal B_Start As Integer, ByVal C As Integer)
        For i = 0 To C - 1
            B(B_Start + i) = A(A_Start + i)
        Next
    End Sub

    ''' <summary>
    ''' When B is Nothing, A itself is returned, not a copy. Otherwise the result is a new array of
    ''' A.Length + B.Length with A's elements first.
    ''' </summary>
    Public Function Concat_B_A(ByVal A() As Byte, ByVal B() As Byte) As Byte()
        If B Is Nothing Then Return A
        Dim ret(0 To A.Length + B.Length - 1) As Byte

        A.CopyTo(ret, 0)
        B.CopyTo(ret, A.Length)
        Return ret
    End Function

    ''' <summary>
    ''' Same joining rule as Concat_B_A, applied to control arrays.
    ''' </summary>
    Public Function Concat_Control_A(ByVal A() As Windows.Forms.Control, ByVal B() As Windows.Forms.Control) As Windows.Forms.Control()
        If B Is Nothing Then Return A
        Dim ret(0 To A.Length + B.Length - 1) As Windows.Forms.Control

        A.CopyTo(ret, 0)
        B.CopyTo(ret, A.Length)
        Return ret
    End Function

    Public Function CreateBoolArray(ByVal C As Integer, Optional ByVal V As Boolean = False) As Boolean()
        ' create & fill with V
        Dim ret(0 To C - 1) As Boolean
        For i = 0 To C - 1
            ret(i) = V
        Next
        Return ret
    End Function

    ''' <summary>
    ''' V is an Integer stored into Byte elements, so a V outside 0 to 255 raises OverflowException
    ''' unless integer overflow checks are off.
    ''' </summary>
    Public Function CreateByteArray(ByVal C As Integer, Optional ByVal V As Integer = 0) As Byte()
        ' create & fill with V
        Dim ret(0 To C - 1) As Byte
        For i = 0 To C - 1
            ret(i) = V
        Next
        Return ret
    End Function

    Public Function CreateIntArray(ByVal C As Integer, Optional ByVal V As Integer = 0) As Integer()
        ' create & fill with V
        Dim ret(0 To C - 1) As Integer
        For i = 0 To C - 1
            ret(i) = V
        Next
        Return ret
    End Function

    ''' <summary>
    ''' Takes counts, not bounds: CreateInt2DArray(2, 3, 7) returns 2 rows of three 7s. As in
    ''' ReDim_Double_2D, V = 0 skips the fill.
    ''' </summary>
    Public Function CreateInt2DArray(ByVal C1 As Integer, ByVal C2 As Integer, Optional ByVal V As Integer = 0) As Integer()()
        ' create & fill with V
        Dim ret(0 To C1 - 1)() As Integer
        For i = 0 To C1 - 1
            ReDim ret(i)(0 To C2 - 1)
        Next
        If V Then
            For i = 0 To C1 - 1
                For k = 0 To C2 - 1
                    ret(i)(k) = V
                Next
            Next
        End If
        Return ret
    End Function

    Public Function CreateBool2DArray(ByVal C1 As Integer, ByVal C2 As Integer, Optional ByVal V As Boolean = False) As Boolean()()
        ' create & fill with V
        Dim ret(0 To C1 - 1)() As Boolean
        For i = 0 To C1 - 1
            ReDim ret(i)(0 To C2 - 1)
        Next
        For i = 0 To C1 - 1
            For k = 0 To C2 - 1
                ret(i)(k) = V
            Next
        Next

        Return ret
    End Function

    Public Function CreateDoubleArray(ByVal C As Integer, Optional ByVal V As Double = 0) As Double()
        ' create & fill with V
        Dim ret(0 To C - 1) As Double
        For i = 0 To C - 1
            ret(i) = V
        Next
        Return ret
    End Function

    ''' <summary>
    ''' Every slot receives the same V reference, so all C elements are one list: adding to ret(0)
    ''' also shows in ret(1).
    ''' </summary>
    Public Function CreateListArray(ByVal C As Integer, ByVal V As List(Of Double)) As List(Of Double)()
        ' create & fill with V
        Dim ret(0 To C - 1) As List(Of Double)
        For i = 0 To C - 1
            ret(i) = V
        Next
        Return ret
    End Function

    Public Function AC_STR(ByVal C As Integer, Optional ByVal V As String = "", Optional ByVal Nr As Integer = Int32.MinValue, Optional F As String = "0", Optional ByVal Except As String = "") As String()
        ' create & fill with V
        Dim ret(0 To C - 1) As String
        For i = 0 To C - 1
            ' Each entry is V, followed by a number from IntHelpers.Post_Inc formatted with F
            ' while Nr >= 0. With the default Nr of Int32.MinValue, no number is added.
            ret(i) = V & (Nr >= 0).PickString(Format(IntHelpers.Post_Inc(Nr, 1, Integer.MaxValue), F), "")
        Next
        ' Except holds index=text pairs separated by ";" that overwrite single slots afterwards.
        ' For example, "0=None" replaces ret(0) with "None". The index part is read as a Double
        ' and converted with CInt.
        If Except <> "" Then
            For Each A In Strings.Split_Str(Except, ";", False, False)
                ret(CInt(Strings.SplitPartAsDouble(A, 0, "="c, 0))) = Strings.SplitPart(A, 1, "="c, "")
            Next
        End If
        Return ret
    End Function

#End Region
End Module
End Namespace
