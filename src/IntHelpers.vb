' Extension helpers on Integer for range checks, change-tracking assignment, counters, running
' minimum and maximum tracking with an index, lookup by parallel arrays, toggling, wrap-around
' indexing and column lettering. Many members take the receiver ByRef and change the caller's
' variable, returning the old value, the new value or whether anything changed. The Boolean Toggle
' sits here beside the Integer one.
Namespace Calleza
Module IntHelpers ' INTEGER Extensions

#Region " Boolean"
    <Runtime.CompilerServices.Extension()>
    Function I_Range(ByVal I As Integer, ByVal MI As Integer, ByVal MA As Integer) As Boolean
        Return (I >= MI) AndAlso (I <= MA)
    End Function
    <Runtime.CompilerServices.Extension()>
    Function I_Range(ByVal I As Integer, ByVal O As Object) As Boolean
        If O Is Nothing Then Return False
        ' Count is bound late, so O may be any object exposing Count; Nothing gives False, and
        ' valid indexes run from 0 to Count - 1.
        Return (I >= 0) AndAlso (I < O.Count)
    End Function
    <Runtime.CompilerServices.Extension()>
    Function I_Range(ByVal I As Integer, ByVal O As Array) As Boolean
        ' UBound of an empty array is -1, so no index is in range then.
        Return (I >= 0) AndAlso (I <= UBound(O))
    End Function
    <Runtime.CompilerServices.Extension()>
    Function O_Range(ByVal I As Integer, ByVal MI As Integer, ByVal MA As Integer) As Boolean
        Return (I < MI) OrElse (I > MA)
    End Function
    <Runtime.CompilerServices.Extension()>
    Function O_Range(ByVal I As Integer, ByVal O As Object) As Boolean
        Return (I < 0) OrElse (I >= O.Count)
    End Function

    <Runtime.CompilerServices.Extension()>
    Function IsOne(ByVal I As Integer) As Boolean
        Return I = 1
    End Function

    <Runtime.CompilerServices.Extension()>
    Function AssignIfDifferent(ByRef I As Integer, ByVal V As Integer) As Boolean
        If I = V Then Return False
        I = V : Return True
    End Function

    <Runtime.CompilerServices.Extension()>
    Function I_Same(ByRef I As Integer, ByVal V As Integer) As Boolean
        If I = V Then Return True
        I = V : Return False
    End Function
    <Runtime.CompilerServices.Extension()>
    Function AssignIfChanged(ByRef I As Integer, ByVal V As Integer) As Boolean
        If I <> V Then I = V : Return True
        Return False
    End Function
    <Runtime.CompilerServices.Extension()>
    Function Contains(ByVal I As Integer, ByVal ParamArray V() As Integer) As Boolean
        ' Running off the end without a match returns the Function's default, False, which is also
        ' the result for an empty ParamArray.
        For Each t In V
            If I = t Then Return True
        Next
    End Function

    <Runtime.CompilerServices.Extension()>
    Function DoesNotContain(ByVal I As Integer, ByVal ParamArray V() As Integer) As Boolean
        Return Not (I.Contains(V))
    End Function
#End Region
#Region " Action"
#Region " Inc/Dec"
    <Runtime.CompilerServices.Extension()>
    Function Pre_Inc(ByRef I As Integer, Optional ByVal V As Integer = 1) As Integer
        I += V : Return I
    End Function
    <Runtime.CompilerServices.Extension()>
    Function Pre_Dec(ByRef I As Integer, Optional ByVal V As Integer = 1) As Integer
        I -= V : Return I
    End Function
    <Runtime.CompilerServices.Extension()>
    Function Post_Inc(ByRef I As Integer, Optional ByVal V As Integer = 1, Optional ByVal MA As Integer = Integer.MaxValue) As Integer
        Post_Inc = I : I += V : If I > MA Then I = MA
    End Function
    <Runtime.CompilerServices.Extension()>
    Function Post_Dec(ByRef I As Integer, Optional ByVal V As Integer = 1, Optional ByVal MI As Integer = Integer.MinValue) As Integer
        Post_Dec = I : I -= V : If I < MI Then I = MI
    End Function

    <Runtime.CompilerServices.Extension()>
    Sub DecrementIfHigher(ByRef I As Integer, ByVal V As Integer)
        ' Steps down by one only, not down to V: I 5 with V 2 becomes 4.
        If I > V Then I -= 1
    End Sub
    <Runtime.CompilerServices.Extension()>
    Sub DecrementIf(ByRef I As Integer, ByVal B As Boolean)
        If B Then I -= 1
    End Sub

    <Runtime.CompilerServices.Extension()>
    Sub IncrementIfLower(ByRef I As Integer, ByVal V As Integer)
        If I < V Then I += 1
    End Sub
    <Runtime.CompilerServices.Extension()>
    Sub IncrementIf(ByRef I As Integer, ByVal B As Boolean)
        If B Then I += 1
    End Sub

#End Region
#Region " Limit"
    <Runtime.CompilerServices.Extension()>
    Sub SetIf(ByRef I As Integer, ByVal B As Boolean, ByVal V As Integer)
        If B Then I = V
    End Sub
    <Runtime.CompilerServices.Extension()>
    Sub SetLowerIf(ByRef I As Integer, ByVal V As Integer)
        If V < I Then I = V
    End Sub
    <Runtime.CompilerServices.Extension()>
    Sub SetHigher(ByRef I As Integer, ByVal V As Integer)
        If V > I Then I = V
    End Sub

    ''' <summary>
    ''' Keeps a running minimum in M together with the index E it came from; start M at
    ''' Double.MaxValue, and because the test is strict, ties keep the earlier index.
    ''' </summary>
    <Runtime.CompilerServices.Extension()>
    Function SetTrackedLower(ByRef I As Integer, ByVal V As Double, ByRef M As Double, ByVal E As Integer) As Boolean
        ' Returns whether I and M were replaced.
        If V < M Then M = V : I = E : Return True
        Return False
    End Function
    <Runtime.CompilerServices.Extension()>
    Function SITL(ByRef I As Integer, ByVal B As Boolean, ByVal V As Double, ByRef M As Double, ByVal E As Integer) As Boolean
        ' Same tracking as SetTrackedLower, but candidates whose B is False are skipped.
        If B AndAlso (V < M) Then M = V : I = E : Return True
        Return False
    End Function
    <Runtime.CompilerServices.Extension()>
    Sub SetTrackedHigher(ByRef I As Integer, ByVal V As Double, ByRef M As Double, ByVal E As Integer)
        ' Running maximum counterpart of SetTrackedLower; ties again keep the earlier index.
        If V > M Then M = V : I = E
    End Sub
#End Region
#End Region

#Region " Others"
#Region " Translate"
    <Runtime.CompilerServices.Extension()>
    Function Translate(ByRef V As Integer, ByVal A() As Integer, ByVal B() As Integer, Optional ByVal D As Integer = 0) As Integer
        For K = 0 To A.CNT
            If V = A(K) Then Return B(K)
        Next : Return D
    End Function
    <Runtime.CompilerServices.Extension()>
    Function Translate(ByRef V As Integer, ByVal A() As Integer, ByVal B() As Double, Optional ByVal D As Double = 0) As Double
        For K = 0 To A.CNT
            If V = A(K) Then Return B(K)
        Next : Return D
    End Function
    <Runtime.CompilerServices.Extension()>
    Function Translate(ByRef V As Integer, ByVal A() As Integer, ByVal B() As String, Optional ByVal D As String = "") As String
        For K = 0 To A.CNT
            If V = A(K) Then Return B(K)
        Next : Return D
    End Function
    <Runtime.CompilerServices.Extension()>
    Function Translate(ByRef V As Integer, ByVal A() As Integer, ByVal B() As Boolean, Optional ByVal D As Boolean = False) As Boolean
        For K = 0 To A.CNT
            If V = A(K) Then Return B(K)
        Next : Return D
    End Function
#End Region
#Region " Replace and Toggle"
    <Runtime.CompilerServices.Extension()>
    Sub Replace(ByRef I As Integer, ByVal A As Integer, ByVal N As Integer)
        If I = A Then I = N
    End Sub
    <Runtime.CompilerServices.Extension()>
    Function Toggle(ByRef I As Integer, ByVal A As Integer, ByVal B As Integer) As Integer
        ' Every value other than B, including one that is neither A nor B, becomes B: I 7 with A 0
        ' and B 1 becomes 1, and a second call gives 0.
        If I = B Then I = A Else I = B
        Return I
    End Function
    ''' <summary>
    ''' The Boolean twin sits here beside the Integer one, since a second module with a Toggle
    ''' would make the bare Toggle(...) calls ambiguous. Returns the new value.
    ''' </summary>
    <Runtime.CompilerServices.Extension()>
    Function Toggle(ByRef B As Boolean) As Boolean
        B = Not B
        Return B
    End Function
#End Region
#Region " IF"
    <Runtime.CompilerServices.Extension()>
    Function OrIfNegative(ByVal A As Integer, ByVal B As Integer) As Integer
        ' Only -1 counts as the missing marker; other negatives such as -2 are returned unchanged.
        If A = -1 Then Return B
        Return A
    End Function

    <Runtime.CompilerServices.Extension()>
    Function PickWhenOne(ByRef I As Integer, ByVal A As Integer, ByVal B As Integer) As Integer
        If I = 1 Then Return A Else Return B
    End Function
    <Runtime.CompilerServices.Extension()>
    Function PickWhenNotOne(ByRef I As Integer, ByVal A As Integer, ByVal B As Integer) As Integer
        If I = 1 Then Return B Else Return A
    End Function
#End Region

    <Runtime.CompilerServices.Extension()>
    Function L_IDX(ByVal I As Integer, ByVal C As Integer) As Integer
        Return If(I < 0,
                  C - 1 + ((I + 1) Mod C),
                  I Mod C)
    End Function

    <Runtime.CompilerServices.Extension()>
    Function Sign(ByVal I As Integer) As Integer
        Return Math.Sign(I)
    End Function
    <Runtime.CompilerServices.Extension()>
    Function ColumnLabel(ByVal V As Integer) As String
        ColumnLabel = ""
        ' Bijective base 26 as in spreadsheet columns: subtracting one before each digit maps 1 to
        ' A, 26 to Z and 27 to AA. For 28, V 27 yields B and leaves 1, then V 0 yields A, giving
        ' AB; 0 gives an empty string.
        Do While (V <> 0)
            V -= 1
            ColumnLabel = Chr(65 + (V Mod 26)) & ColumnLabel : V \= 26
        Loop
    End Function

#End Region
End Module
End Namespace
