' Turns arithmetic text into a number. Variables in angle brackets are filled from Math_Vars, and
' a space between numbers becomes the binary plus "p". Parenthesised parts are evaluated innermost
' first and put back as text. Eval_Me then reduces the rest, with Calc applying one operator per
' call, "*" and "/" before "p" and "m".
Namespace Calleza
Module M_Matheval

    Public Math_Vars As New Dictionary(Of String, Double)(StringComparer.InvariantCultureIgnoreCase)

    Public Function Matheval(S As String, Optional U As Unit2 = Unit2.None, Optional Def As Double = 0, Optional Save_Fractions As Boolean = False) As Double
        ' Empty input, unbalanced parentheses and any exception before the final conversion all
        ' return Def.
        Matheval = Def
        Try
            Insert_Vars(S)
            If S Is Nothing OrElse S = "" Then Exit Function
            S = Remove(S, EH.Name_S(U))
            If S = "" Then Exit Function
            ' With no operator after the first character, the text is one value, possibly negative
            ' such as "-5", parsed with the unit and with Def as fallback.
            If S.IndexOfAny({"*"c, "/"c, "+"c, "-"c}, 1) = -1 Then Return ParseValue(S, U, Matheval)
            ' A space between digits becomes "p" before the other characters are dropped, so "1
            ' 1/2" gives 1 + 1/2 = 1.5.
            Dim clean = Clean_Math_Str(Space_2_Plus(S))
            If Count_Char(clean, "("c) <> Count_Char(clean, ")"c) Then Exit Function
            While clean.Contains("(")
                ' The last "(" is always innermost and the first ")" after it closes it:
                ' "2*(3+(1+1))" becomes "2*(3+2)", then "2*5", then 10.
                Dim it_A = clean.LastIndexOf("("c)
                Dim it_B = clean.IndexOf(")"c, it_A)
                If it_B = -1 Then Exit Function
                Insert_Result(clean, it_A, it_B, Eval_Me(clean.Substring(it_A + 1, it_B - it_A - 1)))
            End While
            Matheval = EH.To_Base(Eval_Me(clean), U)
            ' Only a plain fraction such as "3/8" is recorded, after 1E-10 is added to the
            ' returned value.
            If Save_Fractions AndAlso Count_Char(S, "/"c) = 1 AndAlso S.IndexOfAny({"*"c, "+"c, "-"c}) = -1 Then
                Matheval += 0.0000000001
                Known_Fractions.Add(S, Matheval, U)
            End If
        Catch
        End Try
    End Function

    Public Sub Insert_Vars(ByRef S As String)
        While Enthält_Alle(S, {"<", ">"})
            Dim V_Name = Zwischen(S, "<", ">", 0, 0)
            Dim Before = S
            Replace_Me(S, "<" + V_Name + ">", GetOrDefault(Math_Vars, V_Name, 0))
            ' A pass that replaces nothing ends the loop, which would otherwise repeat forever.
            If S = Before Then Exit While
        End While
    End Sub

    Private Function Space_2_Plus(S As String) As String
        Space_2_Plus = S(0)
        For m = 1 To S.Length - 1
            If m < S.Length - 1 AndAlso S(m) = " "c AndAlso S(m + 1).Is_Number AndAlso S(m - 1).Is_Number Then Space_2_Plus &= "p"
            ' The "p" takes the place of the space, so the output grows by one character per input
            ' character, and the length test skips the space itself.
            If Space_2_Plus.Length < m + 1 Then Space_2_Plus &= S(m)
        Next
    End Function

    Private Function Clean_Math_Str(S As String) As String
        Clean_Math_Str = ""
        For Each c As Char In S
            Select Case c
                Case "0"c To "9"c, "."c, ","c, "+"c, "-"c, "*"c, "/"c, "("c, ")"c, "p"c : Clean_Math_Str &= c
            End Select
        Next
    End Function

    Private Function Replace_Plusminus(S As String) As String
        Replace_Plusminus = S(0)
        For i = 1 To S.Length - 1
            ' A sign becomes binary when it follows an operand or precedes an operator: "5--3"
            ' becomes "5m-3", while "2*-3" keeps its "-" as the sign of 3. The tests read the
            ' input, not the output.
            If S(i) = "+"c AndAlso i < S.Length - 1 Then
                If S(i + 1).Is_Operator OrElse (Not S(i - 1).Is_Operator) Then Replace_Plusminus &= "p"
            End If
            If S(i) = "-"c AndAlso i < S.Length - 1 Then
                If S(i + 1).Is_Operator OrElse (Not S(i - 1).Is_Operator) Then Replace_Plusminus &= "m"
            End If
            If Replace_Plusminus.Length < i + 1 Then Replace_Plusminus &= S(i)
        Next
    End Function

    ''' <summary>
    ''' Part of a number: digits, both decimal separators and the minus sign, so a negative
    ''' intermediate result such as "-3p1" is read whole by Calc.
    ''' </summary>
    <Runtime.CompilerServices.Extension()>
    Private Function Is_Number(C As Char) As Boolean
        Select Case C
            Case "0"c To "9"c, "."c, ","c, "-"c : Return True
        End Select
        Return False
    End Function

    ''' <summary>
    ''' Includes "p" and "m", the binary plus and minus after Space_2_Plus and Replace_Plusminus.
    ''' </summary>
    <Runtime.CompilerServices.Extension()>
    Private Function Is_Operator(C As Char) As Boolean
        Select Case C
            Case "+"c, "-"c, "*"c, "/"c, "p"c, "m"c : Return True
        End Select
        Return False
    End Function

    Private Sub Insert_Result(ByRef S As String, A As Integer, B As Integer, Result As String)
        S = S.Substring(0, A) & Result & S.Substring(B + 1, S.Length - B - 1)
    End Sub

    Private Function Eval_Me(S As String) As Double
        S = Replace_Plusminus(S)
        ' Each Calc call resolves one operator: "2p3*4" becomes "2p12", then "14".
        While Calc(S, {"/"c, "*"c}) : End While
        While Calc(S, {"p"c, "m"c}) : End While
        Return ParseValue(S, Nothing, 0)
    End Function

    Private Function Calc(ByRef S As String, OPS As Char()) As Boolean
        ' Starting at index 1 skips a leading minus; the leftmost match is taken, so operators of
        ' equal rank apply left to right.
        Dim ops_pos As Integer = S.IndexOfAny(OPS, 1)
        If ops_pos = -1 Then Return False
        Dim S2 = ops_pos
        ' Operands span the adjacent number characters, "-" included: in "5m-3" the right operand
        ' is -3, giving 8.
        While S2 > 0 AndAlso S(S2 - 1).Is_Number : S2 -= 1 : End While
        Dim D1 = ParseValue(S.Substring(S2, ops_pos - S2), Nothing, 0)
        Dim E2 = ops_pos
        While E2 < S.Length - 1 AndAlso S(E2 + 1).Is_Number : E2 += 1 : End While
        Dim D2 = ParseValue(S.Substring(ops_pos + 1, E2 - ops_pos), Nothing, 0)
        Dim Result As Double = 0
        Select Case S(ops_pos)
            Case "*"c : Result = D1 * D2
            ' Division by zero yields 0.
            Case "/"c : If D2 <> 0 Then Result = D1 / D2
            Case "p"c : Result = D1 + D2
            Case "m"c : Result = D1 - D2
        End Select
        Insert_Result(S, S2, E2, Result)
        Return True
    End Function
End Module
End Namespace
