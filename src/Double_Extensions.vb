' Extension helpers on Double for tolerant comparisons, in-place updates through ByRef receivers,
' lookup by parallel arrays, stepped ranges, formatting and linear interpolation. Double.MinValue
' serves as an undefined marker in IsDefined, NDEF, To_Str, OrIfUndefined and SetLowerIfDefined,
' and IsDefined and NDEF also treat NaN as undefined. The ByRef members change the caller's
' variable and return the old value, the new value or whether a change happened, so a caller can
' update and test in one expression.
Namespace Calleza
Module Double_Extensions

#Region " Boolean"
    <Runtime.CompilerServices.Extension()>
    Function I_Range(ByVal D As Double, ByVal A As Double, ByVal B As Double) As Boolean
        ' Bounds may come in either order and both ends count as inside: D 5 with A 10 and B 0 is
        ' in range.
        Return (D >= A) AndAlso (D <= B) OrElse (D >= B) AndAlso (D <= A)
    End Function
    <Runtime.CompilerServices.Extension()>
    Function O_Range(ByVal D As Double, ByVal A As Double, ByVal B As Double) As Boolean
        Return Not (I_Range(D, A, B))
    End Function

    <Runtime.CompilerServices.Extension()>
    Function I_Range(ByVal D As Double, ByVal O As Array) As Boolean
        Return (D >= 0) AndAlso (D <= CNT(O))
    End Function

    <Runtime.CompilerServices.Extension()>
    Function Ungefähr(ByVal D As Double, ByVal A As Double) As Boolean
        ' Fixed absolute tolerance, strictly below 0.001; Gleich takes its tolerance as a
        ' parameter and includes the edge.
        Return Math.Abs(D - A) < 0.001
    End Function
    <Runtime.CompilerServices.Extension()>
    Function ABS_Ungefähr(ByVal D As Double, ByVal A As Double) As Boolean
        ' Compares magnitudes only, so 2 and -2.0005 count as near each other.
        Return Math.Abs(Math.Abs(D) - Math.Abs(A)) < 0.001
    End Function

    <Runtime.CompilerServices.Extension()>
    Function Gleich(ByVal D As Double, ByVal A As Double, ByVal T As Double) As Boolean
        Return Math.Abs(D - A) <= T
    End Function
    <Runtime.CompilerServices.Extension()>
    Function Ungleich(ByVal D As Double, ByVal A As Double, ByVal T As Double) As Boolean
        Return Not (Gleich(D, A, T))
    End Function

    <Runtime.CompilerServices.Extension()>
    Function IsOne(ByVal D As Double) As Boolean
        Return D = 1
    End Function


    <Runtime.CompilerServices.Extension()>
    Function Was_Diff(ByRef D As Double, ByVal V As Double) As Boolean
        ' Returns True only when D was changed; because NaN never equals itself, a NaN pair always
        ' counts as different and is written.
        If D = V Then Return False
        D = V : Return True
    End Function

    <Runtime.CompilerServices.Extension()>
    Function One(ByVal D As Double, ByVal V() As Double) As Boolean
        For Each T In V
            If D = T Then Return True
        Next
        Return False
    End Function

    <Runtime.CompilerServices.Extension()>
    Function None(ByVal D As Double, ByVal V() As Double) As Boolean
        Return Not (One(D, V))
    End Function

#End Region
#Region " Action"
    <Runtime.CompilerServices.Extension()>
    Function Pre_Inc(ByRef D As Double, Optional ByVal V As Double = 1) As Double
        D += V : Return D
    End Function
    <Runtime.CompilerServices.Extension()>
    Function Pre_Dec(ByRef D As Double, Optional ByVal V As Double = 1) As Double
        D -= V : Return D
    End Function

    <Runtime.CompilerServices.Extension()>
    Function Post_Inc(ByRef D As Double, Optional ByVal V As Double = 1) As Double
        ' Returns the value from before the change: with D 2, Post_Inc(3) yields 2 and leaves D at
        ' 5.
        Post_Inc = D : D += V
    End Function
    <Runtime.CompilerServices.Extension()>
    Function Post_Dec(ByRef D As Double, Optional ByVal V As Double = 1) As Double
        Post_Dec = D : D -= V
    End Function

    <Runtime.CompilerServices.Extension()>
    Function Post_Inc_Limited(ByRef D As Double, ByVal V As Double, ByVal Limit As Double) As Double
        Post_Inc_Limited = D : D = mathematik.Min(D + V, Limit)
    End Function
    <Runtime.CompilerServices.Extension()>
    Function Post_Dec_Limited(ByRef D As Double, ByVal V As Double, ByVal Limit As Double) As Double
        Post_Dec_Limited = D : D = mathematik.Max(D - V, Limit)
    End Function


    <Runtime.CompilerServices.Extension()>
    Function Translate(ByRef D As Double, ByVal V() As Double, ByVal N() As Double, Optional ByVal Def As Double = 0) As Double
        For K = 0 To UBound(V)
            ' Exact-equality lookup in parallel arrays: the first matching position wins, N needs
            ' at least as many entries as V, and Def is returned when nothing matches.
            If D = V(K) Then Return N(K)
        Next : Return Def
    End Function
    <Runtime.CompilerServices.Extension()>
    Function Translate(ByRef D As Double, ByVal V() As Double, ByVal N() As String, Optional ByVal Def As String = "") As String
        For K = 0 To UBound(V)
            If D = V(K) Then Return N(K)
        Next : Return Def
    End Function

    <Runtime.CompilerServices.Extension()>
    Sub SetIf(ByRef D As Double, ByVal B As Boolean, ByVal V As Double)
        If B Then D = V
    End Sub

    <Runtime.CompilerServices.Extension()>
    Sub AddIf(ByRef D As Double, ByVal B As Boolean, ByVal V As Double)
        If B Then D += V
    End Sub

    <Runtime.CompilerServices.Extension()>
    Sub SITL(ByRef D As Double, ByVal B As Boolean, ByVal V As Double)
        If B AndAlso (V < D) Then D = V
    End Sub

    <Runtime.CompilerServices.Extension()>
    Sub SetHigher(ByRef D As Double, ByVal V As Double)
        If V > D Then D = V
    End Sub

    <Runtime.CompilerServices.Extension()>
    Sub SetLowerIfDefined(ByRef D As Double, ByVal V As Double)
        ' A V equal to the Double.MinValue marker means undefined and is ignored instead of
        ' becoming the new minimum.
        If V = Double.MinValue Then Exit Sub
        If V < D Then D = V
    End Sub

    <Runtime.CompilerServices.Extension()>
    Sub Inc_IT(ByRef D As Double, ByVal B As Boolean)
        If B Then D += 1
    End Sub

    <Runtime.CompilerServices.Extension()>
    Sub Dec_IT(ByRef D As Double, ByVal B As Boolean)
        If B Then D -= 1
    End Sub
#End Region
#Region " Format"
    <Runtime.CompilerServices.Extension()>
    Function RangeSteps(ByRef Steps As Double, ByVal V As Double, ByVal B As Double) As List(Of Double)
        Dim L As New List(Of Double)
        ' Steps is ByRef, so the caller's step is turned into its absolute value; the direction
        ' comes from comparing V with B. Steps must be non-zero when V and B differ, or the loop
        ' keeps going.
        Steps = Math.Abs(Steps)
        ' A step landing within 10% of a step before B appends B itself and ends the list.
        ' Example: Steps 3, V 0, B 10 gives T 0.3 and the list 0, 3, 6, 9, 10; equal V and B give
        ' just V.
        Dim T As Double = Steps * 0.1           ' * 10% Toleranz
        Do
            L.Add(V)
            If B > V Then : V += Steps : If V >= B - T Then L.Add(B) : Return L
            End If
            If B < V Then : V -= Steps : If V <= B + T Then L.Add(B) : Return L
            End If
        Loop While Not (B = V)
        Return L
    End Function

    <Runtime.CompilerServices.Extension()>
    Function Valid(ByVal D As Double) As Boolean
        Return Not (Double.IsNaN(D))
    End Function
    <Runtime.CompilerServices.Extension()>
    Function IsDefined(ByVal D As Double) As Boolean
        Return (Not (Double.IsNaN(D))) AndAlso (Not (D = Double.MinValue))
    End Function
    <Runtime.CompilerServices.Extension()>
    Function NDEF(ByVal D As Double) As Boolean
        Return Double.IsNaN(D) OrElse
               (D = Double.MinValue)
    End Function

    <Runtime.CompilerServices.Extension()>
    Function To_Str(ByVal D As Double, Optional ByVal F As String = "0.000") As String
        ' The marker values print as fixed labels; all others go through Format with F, three
        ' decimals by default.
        If D = Double.MinValue Then Return "N_DEF"            ' NICHT DEFINIERT 
        If D = Double.MaxValue Then Return "D_MAX"            ' DOUBLE_MAX
        Return Format(D, F)
    End Function
#End Region
#Region " Array"
    <Runtime.CompilerServices.Extension()>
    Function Floor_Index(ByVal D As Double(), ByVal V As Double) As Integer
        ' Returns the index of the last element below V, stopping at the first element at or above
        ' V, so the array is expected in ascending order. Example: {1, 3, 5} with V 4 gives 1; V
        ' at or below the first element, or an empty array, gives 0.
        Floor_Index = 0
        For K = 0 To UBound(D)
            If D(K) >= V Then Exit For
            Floor_Index = K
        Next
    End Function

    <Runtime.CompilerServices.Extension()>
    Function Round_Index(ByVal D As Double(), ByVal V As Double) As Integer
        ' Each element's distance to V is handed to SetIfLowerInt with the running distance Diff
        ' and the result index; an empty array leaves the result at 0.
        Dim Diff As Double = Double.MaxValue
        Round_Index = 0
        For K = 0 To UBound(D)
            SetIfLowerInt(Math.Abs(D(K) - V), Diff, Round_Index, K)
        Next
    End Function

#End Region
#Region " Others"

    <Runtime.CompilerServices.Extension()>
    Function OrIfUndefined(ByVal D As Double, ByVal V As Double) As Double
        If D = Double.MinValue Then Return V
        Return D
    End Function

    'Erwartet wird Out
    <System.Runtime.CompilerServices.Extension()>
    Function Interpolieren(D As Double, In_Low As Double, In_High As Double, Out_Low As Double, Out_High As Double) As Double
        ' A zero-width input range would divide by zero, so Out_Low is returned instead.
        If (In_High - In_Low) = 0 Then Return Out_Low
        ' Maps D linearly onto the output range, extrapolating outside it. Example: D 5 with input
        ' 0 to 10 and output 100 to 200 gives 100 + 0.5 * 100 = 150.
        Return Out_Low + (D - In_Low) / (In_High - In_Low) * (Out_High - Out_Low)
    End Function

#End Region
End Module
End Namespace
