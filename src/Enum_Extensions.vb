' Extension helpers on System.Enum for membership tests, change-tracking assignment, listing an
' enum's names and values, range checks and lookup by parallel arrays. Is_Diff and Was_Diff
' compare by name, while In_Range, Is_Higher and Translate compare underlying numbers through
' Convert.ToInt32, so values of different enum types sharing a number match there.
Namespace Calleza
Module Enum_Extensions

    <Runtime.CompilerServices.Extension()>
    Function Contains(ByVal E As System.Enum, ByVal ParamArray Items() As System.Enum) As Boolean
        Return Items.Contains(E)
    End Function
    <Runtime.CompilerServices.Extension()>
    Function DoesNotContain(ByVal E As System.Enum, ByVal ParamArray Items() As System.Enum) As Boolean
        Return Not (Items.Contains(E))
    End Function

    <Runtime.CompilerServices.Extension()>
    Function Is_Diff(ByRef E As System.Enum, V As System.Enum) As Boolean
        ' Compares the names from ToString, so equal names in two different enum types count as
        ' the same; otherwise E takes V and True is returned.
        If E.ToString = V.ToString Then Return False
        E = V : Return True
    End Function
    <Runtime.CompilerServices.Extension()>
    Function Was_Diff(ByRef E As System.Enum, V As System.Enum) As Boolean
        If E.ToString = V.ToString Then Return False
        E = V : Return True
    End Function

    <Runtime.CompilerServices.Extension()>
    Function List_Names(ByRef E As System.Enum) As String()
        Return System.Enum.GetNames(E.GetType)
    End Function
    <Runtime.CompilerServices.Extension()>
    Function List_Values(ByRef E As System.Enum) As Array
        Return System.Enum.GetValues(E.GetType)
    End Function

    <Runtime.CompilerServices.Extension()>
    Function In_Range(E As System.Enum, Min As System.Enum, Max As System.Enum) As Boolean
        ' Inclusive at both ends and based on underlying numbers, not on declaration order.
        Return Convert.ToInt32(E) >= Convert.ToInt32(Min) AndAlso Convert.ToInt32(E) <= Convert.ToInt32(Max)
    End Function
    <Runtime.CompilerServices.Extension()>
    Function Out_Range(E As System.Enum, Min As System.Enum, Max As System.Enum) As Boolean
        Return Not (E.In_Range(Min, Max))
    End Function

    <Runtime.CompilerServices.Extension>
    Function Is_Higher(ByRef E As System.Enum, V As System.Enum) As Boolean
        ' E takes V only when V's number is strictly greater, so calling this over many values
        ' leaves E at the highest one.
        If Convert.ToInt32(V) > Convert.ToInt32(E) Then E = V : Return True
        Return False
    End Function
    <Runtime.CompilerServices.Extension>
    Function Translate(ByRef E As System.Enum, ByVal V As System.Enum(), ByVal N() As Double, Optional ByVal DEF As Double = 0) As Double
        Translate = DEF
        For K = 0 To UBound(V)
            ' The first matching value wins; DEF stays the result when none matches.
            If (Convert.ToInt32(E) = Convert.ToInt32(V(K))) Then Translate = N(K) : Exit For
        Next
    End Function
    <Runtime.CompilerServices.Extension>
    Function Translate(ByRef E As System.Enum, ByVal V As System.Enum(), ByVal N() As String, Optional ByVal Def As String = "") As String
        Translate = Def
        For K = 0 To UBound(V)
            If (Convert.ToInt32(E) = Convert.ToInt32(V(K))) Then
                Translate = N(K) : Exit For
            End If
        Next
    End Function

End Module
End Namespace
