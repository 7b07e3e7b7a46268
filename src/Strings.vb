' Collects string helpers for the rest of the program: case-insensitive comparisons and prefix
' tests, splitting text into lists or single fields, turning fields into numbers, booleans, enums,
' colours and dates, cutting text at characters, and taking file paths apart. The helpers build on
' each other: Split_Str feeds SplitPart, ParamValue and Any_Para, and the Ab_ and Bis_ cutters
' feed the file-name functions. Several subs take S ByRef and rewrite the caller's variable
' instead of returning a value, and Was_Diff and IS_Same also report whether they changed it. The
' Enthält, Gleich and Begins_With families ignore case, while Remove and Replace match case
' exactly.
Namespace Calleza
Module Strings

    Public Const NL = vbCrLf
    ''' <summary>
    ''' Two line breaks, a row of 80 underscores and one more line break; it is a public field, not
    ''' a constant, so any caller can reassign it.
    ''' </summary>
    Public Separatorline As String = Nl & Nl & "".PadLeft(80, "_"c) & Nl
    Public Const Homepage = "https://www.cam-tools.example/"
    Public Const Youtube = "https://www.youtube.com/watch?"

#Region "Vergleiche:"

    <Runtime.CompilerServices.Extension()>
    Function Enthält(S As String, T As String) As Boolean
        ' An empty T counts as found, because IndexOf returns 0 for an empty string.
        Return S.IndexOf(T, StringComparison.OrdinalIgnoreCase) > -1
    End Function
    <Runtime.CompilerServices.Extension()>
    Function Enthält(S As String, ParamArray T() As String) As Boolean
        ' Returns True at the first entry of T found in S; with no entries at all the loop is
        ' skipped and the result is False.
        For Each t1 In T
            If S.IndexOf(t1, StringComparison.OrdinalIgnoreCase) > -1 Then Return True
        Next
        Return False ' NICHT!
    End Function
    Function Enthält_offene_Klammern(S As String) As Boolean
        ' St is built from the characters of S passed through PickString and Is_One_Of against
        ' this set. Adjacent matching pairs are then stripped pass after pass, so nesting is
        ' removed from the inside out.
        Dim klammern As Char() = {"("c, ")"c, "["c, "]"c, "<"c, ">"c, "'"c, """"c}
        Dim st = ""
        For Each c In S
            st &= PickString(Is_One_Of(c, klammern), c, "")
        Next
        ' Each pass removes at least one nesting level: st "([])" becomes "()" in the first pass
        ' and "" in the second, giving False. A crossed "([)]" has no adjacent pair and stays,
        ' giving True, as does a lone "(".
        For i = 0 To 99
            st = Remove(st, {"()", "[]", "<>", "''", """"""})
            If st = "" Then Return False
        Next
        Return True
    End Function

    ''' <summary>
    ''' True only when every entry of T occurs in S, ignoring case; an empty T array gives True.
    ''' </summary>
    Function Enthält_Alle(S As String, T As String()) As Boolean
        For Each t1 In T
            If S.IndexOf(t1, StringComparison.OrdinalIgnoreCase) = -1 Then Return False
        Next
        Return True
    End Function

    <Runtime.CompilerServices.Extension()>
    Function Gleich(S As String, T As String) As Boolean
        ' The shared String.Equals accepts Nothing: two Nothing values are equal, but Nothing and
        ' "" are not.
        Return String.Equals(S, T, StringComparison.OrdinalIgnoreCase)
    End Function

    Function Ungleich(S As String, T As String) As Boolean
        Return Not Gleich(S, T)
    End Function

    <Runtime.CompilerServices.Extension()>
    Function ContainsAnyOf(S As String, ParamArray T() As String) As Boolean
        ' Tests whether S equals one of T as a whole string, ignoring case, not whether it occurs
        ' inside one: "nc" matches "NC" but not "anc".
        Return T.Any(Function(x) Gleich(x, S))
    End Function
    Function ContainsEnumName(S As String, E As [Enum]) As Boolean
        ' Only the enum type of E is used; its actual value plays no part.
        Return [Enum].GetNames(E.GetType).Any(Function(x) Gleich(x, S))
    End Function

    Function ContainsNoneOf(S As String, ParamArray T() As String) As Boolean
        Return Not ContainsAnyOf(S, T)
    End Function

#End Region

#Region "Starts / Ends"

    <Runtime.CompilerServices.Extension()>
    Function Begins_With(S As String, T As String) As Boolean
        ' An empty T always matches, as StartsWith returns True for "".
        Return S.StartsWith(T, StringComparison.OrdinalIgnoreCase)
    End Function
    <Runtime.CompilerServices.Extension()>
    Function Begins_With(S As String, T() As String) As Boolean
        For Each t1 In T
            If S.StartsWith(t1, StringComparison.OrdinalIgnoreCase) Then Return True
        Next
        Return False
    End Function

    ''' <summary>Startet mit irgendeinem String aus T() und schneidet ihn weg. Gibt den gefundenen String aus T() als Referenz zurück. Voreinstellung: Entfernt den String, wenn aber ein zu löschender Wert anzugeben ist, muss dieser positiv sein</summary>
    <Runtime.CompilerServices.Extension()>
    Function Begins_With_S(ByRef S As String, T() As String, Optional Remove As Integer = -1) As String
        ' The first matching entry of T wins, so a longer prefix must come before a shorter one
        ' that starts the same way.
        For Each t1 In T
            If S.StartsWith(t1, StringComparison.OrdinalIgnoreCase) Then
                ' Remove counts extra characters cut after the prefix. For S "G01 X5" and T
                ' {"G01"}, Remove 0 leaves " X5" and Remove 1 leaves "X5". The default -1 leaves S
                ' untouched, and if S is shorter than prefix plus Remove, S becomes "".
                If Remove > -1 Then If S.Length >= t1.Length + Remove Then S = S.Substring(t1.Length + Remove) Else S = ""
                Return t1
            End If
        Next
        ' Without a match the result is "" and S keeps its value.
        Return ""
    End Function
    Function Ends_With(S As String, ParamArray T() As String) As Boolean
        For Each t1 In T
            If S.EndsWith(t1, StringComparison.OrdinalIgnoreCase) Then Return True
        Next
        Return False
    End Function


#End Region

#Region "Nach Strings suchen, um es zu bearbeiten"

    Sub SIT(ByRef S As String, B As Boolean, T As String)
        If B Then S = T
    End Sub
    ''' <summary>
    ''' Keeps in S the text whose V is the smallest seen so far, with M holding that minimum.
    ''' Callers start M high and call once per candidate; a tie keeps the earlier T.
    ''' </summary>
    Sub SIL(ByRef S As String, V As Double, ByRef M As Double, T As String)
        If V < M Then S = T : M = V
    End Sub
    <Runtime.CompilerServices.Extension()>
    Sub SITL(ByRef S As String, B As Boolean, V As Double, ByRef M As Double, T As String)
        ' As SIL, but a candidate only counts when B is True.
        If B Then If V < M Then S = T : M = V
    End Sub

    Function Split_Str(S As String, Optional Lim As String = Nl, Optional To_Upper As Boolean = False, Optional Trim As Boolean = False) As List(Of String)
        Dim L = New List(Of String)
        If S Is Nothing Then Return L

        ' Lim is used as a whole separator string, and empty parts are kept: "a;;b" gives "a", "",
        ' "b".
        For Each Ss In S.Split({Lim}, StringSplitOptions.None)
            If Trim Then Ss = Ss.Trim
            If To_Upper Then Ss = Ss.ToUpperInvariant
            ' Empty parts are dropped only when Trim is set, so "a; ;b" gives "a", "b"; without
            ' Trim an empty S yields one "" entry.
            If Not Ss = "" Or Not Trim Then L.Add(Ss)
        Next
        Return L
    End Function

    ''' <summary>Erstellt Einträge für Klammerstrukturen</summary>
    Function Split_Words(S As String) As List(Of String)
        Dim L = New List(Of String)
        If S Is Nothing Then Return L
        Dim st = ""
        ' A "]" closes the current word including itself, so "A[B]C" gives "A", "[B]", "C". A
        ' space still ends a word inside brackets, turning "[X 5]" into "[X" and "5]"; runs of
        ' spaces add nothing.
        For Each c In S
            ' Doch nur bei Klammern, sonst immer auftrennen
            Select Case c
                Case "["c ' Klammer Auf ist immer wort-interessant!
                    String_Lists.AddIfTrue(L, st <> "", st)
                    st = c
                Case "]"c ' Frühenstes Ende bei Klammer Zu!
                    L.Add(st & c)
                    st = ""
                Case " "c : If st = "" Then Continue For
                    String_Lists.AddIfTrue(L, st <> "", st)
                    st = ""
                Case Else
                    st &= c
            End Select
        Next
        If st <> "" Then L.Add(st)
        Return L
    End Function


#End Region

#Region "Strings (re)platzieren:"

    Function Remove(S As String, T As String) As String
        ' Returns "" for Nothing or empty S, and S unchanged for an empty T; matching is
        ' case-sensitive.
        If S Is Nothing OrElse S = "" Then Return ""
        If T Is Nothing OrElse T = "" Then Return S
        Return S.Replace(T, "")
    End Function

    <Runtime.CompilerServices.Extension()>
    Function Remove(S As String, ParamArray T() As String) As String
        For Each Ti In T
            ' Empty entries are skipped because String.Replace throws on an empty search string.
            ' Entries are removed in order, so removing one can join text into a later entry.
            If Ti <> "" Then S = S.Replace(Ti, "")
        Next
        Return S
    End Function

    <Runtime.CompilerServices.Extension()>
    Function Remove_Double_Spaces(S As String) As String
        ' One Replace pass halves runs of spaces but leaves some behind, so it repeats: five
        ' spaces become three, then two, then one.
        While S.Contains("  ")
            S = S.Replace("  ", " ")
        End While
        Return S
    End Function

    Function Remove_Space_Around(S As String, T As String) As String
        ' Repeats until no space touches T, so "X  = 5" with T "=" shrinks step by step to "X=5".
        While Enthält(S, {" " & T, T & " "})
            S = Replace(S, {" " & T, T & " "}, {T, T})
        End While
        Return S
    End Function

    Function Replace(S As String, T() As String, U() As String) As String
        ' T(i) is replaced by U(i) in order, so U needs at least as many entries as T, and an
        ' earlier replacement can create text a later one matches.
        For i = 0 To UBound(T)
            S = S.Replace(T(i), U(i))
        Next
        Return S
    End Function

    Sub Replace_Me(ByRef S As String, T As String, U As String)
        S = S.Replace(T, U)
    End Sub

    Sub Replace_Me_Invariant_First(ByRef S As String, T As String, U As String)
        ' Only the first match, found ignoring case, is replaced. For S "a<>b<>", T "<>" and U
        ' "<1>", IND is 1 and S becomes "a<1>b<>"; a match at the very end leaves a zero-length
        ' Sub_Str, which returns "".
        Dim IND = S.IndexOf(T, 0, StringComparison.OrdinalIgnoreCase)
        If IND > -1 Then
            S = Sub_Str(S, 0, IND) & U & Sub_Str(S, IND + T.Count, S.Length - IND - T.Count)
        End If
    End Sub

    Sub Exchange(ByRef S As String, T As String, U As String)
        ' Replaces S only when it equals T as a whole, not where T occurs inside it.
        If S = T Then S = U
    End Sub

#End Region

#Region "String bearbeiten / berechnen:"

    Sub Set_IE(ByRef S As String, T As String)
        ' VB treats Nothing as equal to "", so a Nothing S is filled as well.
        If S = "" Then S = T
    End Sub

#End Region

#Region "Zur Weiterverarbeitung umwandeln in Zahlen, Boolsch etc..."

    <Runtime.CompilerServices.Extension()>
    Function SplitPart(V As String, I As Integer, Optional Lim As Char = ";"c, Optional DEF As String = "") As String
        Dim L = Split_Str(V, Lim)
        If IntHelpers.I_Range(I, L) Then Return L(I) Else Return DEF
    End Function
    Function TablePart(V As String, A As Integer, B As Integer, Optional Lim As Char = ControlChars.Tab) As String
        ' Carriage returns are dropped, then line A is picked by line feed and column B by Lim,
        ' both zero-based, with "" for anything missing.
        Return SplitPart(SplitPart(Remove(V, vbCr), A, ControlChars.Lf, ""), B, Lim, "")
    End Function
    <Runtime.CompilerServices.Extension()>
    Function SplitPartAsDouble(V As String, I As Integer, Optional Lim As Char = ";"c, Optional Def As Double = 0.0) As Double
        Return ParseValue(SplitPart(V, I, Lim), 0, Def)
    End Function
    Function SplitPartAsInt(V As String, J As Integer, Optional Lim As Char = ";"c, Optional Def As Double = 0.0) As Integer
        Return ParseInteger(SplitPart(V, J, Lim), Def)
    End Function

    Function ParseDoubleList(V As String) As List(Of Double)
        Dim L = New List(Of Double)
        ' An empty V gives an empty list; each ";" field goes through ParseValue with 0.0 as its
        ' fallback.
        If V = "" Then Return L
        For Each D In Split_Str(V, ";")
            L.Add(ParseValue(D, 0, 0.0))
        Next
        Return L
    End Function

    Function SplitPartAsBool(V As String, I As Integer, Optional Lim As Char = ";"c, Optional Def As Boolean = False) As Boolean
        Dim B = SplitPart(V, I, Lim)
        ' An empty or missing field gives Def; otherwise To_B decides, so any field containing "n"
        ' or "N" is False.
        If B = "" Then Return Def Else Return To_B(B, False)
    End Function

#Region "Parameter: Name=Wert"

    Function ParamValue(V As String, P As String, Optional Lim As Char = ";"c) As String
        ' Takes the first field that starts with P & "=" and strips every P & "=" from it:
        ' "X=1;Y=2" with P "Y" gives "2". Matching is case-sensitive, and a missing name leaves
        ' FirstOrDefault with Nothing, for which Remove returns "".
        Return Remove(Split_Str(V, Lim).FirstOrDefault(Function(x) x.StartsWith(P & "=")), P & "=")
    End Function
    Function ParamValueAsDouble(V As String, P As String, Optional Lim As Char = ";"c, Optional Def As Double = 0.0) As Double
        Return ParseValue(ParamValue(V, P, Lim), 0, Def)
    End Function
    Function ParamValueAsBool(V As String, P As String, Optional Lim As Char = ";"c, Optional Def As Boolean = False) As Boolean
        ' A missing parameter gives "", which To_B turns into Def.
        Return To_B(ParamValue(V, P, Lim), Def)
    End Function

    Function Any_Para(S As String, T As String, Optional Lim As String = ";") As Boolean
        If S Is Nothing Then Return False
        T = T.ToUpperInvariant
        ' Parts are trimmed and upper-cased and must equal T exactly: "a; B ;c" with T "b" is
        ' True, but "bb" never matches "b".
        For Each t1 In Split_Str(S, Lim, True, True)
            If t1 = T Then Return True
        Next
        Return False
    End Function

#End Region

#End Region

#Region "Anzahl Vorkommen"

    Function Count_Var_Inserts(S As String) As Integer
        Dim I = 0
        ' S is a local copy here. Each pass turns the first remaining "<>" into "<n>" and counts
        ' "<n>" if present: "<>x<>" becomes "<1>x<2>" and counts 2. A "<3>" already in S counts as
        ' well, and only the numbers 1 to 20 are looked at.
        For Zähler = 1 To 20

            If Enthält(S, "<>") Then Replace_Me_Invariant_First(S, "<>", "<" & Zähler & ">")
            If Enthält(S, "<" & Zähler & ">") Then I += 1
        Next
        Return I

    End Function

    Function Count_Char(S As String, C As Char) As Integer
        Return S.Count(Function(x) x = C)
    End Function

    Function Count_Linebreaks(S As String) As Integer
        ' Trailing whitespace is trimmed first, so final line breaks are not counted; only line
        ' feeds count, so "a" & NL & "b" & NL gives 1.
        Dim st = S.TrimEnd

        Return st.Count(Function(x As Char) x = vbLf)
    End Function

#End Region

    <Runtime.CompilerServices.Extension()>
    Function Alt(S As String, T As String) As String
        ' Nothing or "" in S gives T.
        If S = "" Then Return T Else Return S
    End Function

#Region "Änderung registrieren"

    Function Was_Diff(ByRef S As String, T As String) As Boolean
        ' Both functions copy T into S when they differ; Was_Diff then returns True, IS_Same
        ' False.
        If S = T Then Return False Else S = T : Return True
    End Function
    Function IS_Same(ByRef S As String, T As String) As Boolean
        If S <> T Then S = T : Return False Else Return True
    End Function

#End Region

#Region "Schneiden: Vorne, hinten, links, rechts..."

    Function Count_Start_Tabs(S As String) As Integer
        If S Is Nothing Then Return 0
        ' Returns the index of the first non-tab, which equals the number of leading tabs; a
        ' string of only tabs returns its length.
        For i = 0 To S.Length - 1
            If S(i) <> vbTab Then Return i ' Anzahl Tabs
        Next
        Return S.Length ' Nur Tabs
    End Function

    Function Set_Last_Char(S As String, C As Char) As String
        ' Empty or Nothing S gives C alone, and C is appended only when it is not already the last
        ' character.
        If S Is Nothing OrElse S = "" Then Return C
        If S(S.Length - 1) <> C Then S &= C
        Return S
    End Function

    <Runtime.CompilerServices.Extension()>
    Function Ab_First(S As String, C As Char, Optional Return_Empty As Boolean = False) As String
        ' For "a=b=c" and "=", Ab_First gives "b=c", Ab_Last "c", Bis_First "a" and Bis_Last
        ' "a=b". Without C in S the result is S, or "" when Return_Empty is set; a Nothing S with
        ' Return_Empty False comes back as Nothing.
        If S Is Nothing OrElse S.Contains(C) = False Then If Return_Empty Then Return "" Else Return S
        Return S.Substring(S.IndexOf(C) + 1)
    End Function
    Function Ab_One_Of(S As String, C() As Char, Optional Return_Empty As Boolean = False) As String
        ' Unlike Ab_First, an empty or Nothing S always gives "".
        If S Is Nothing OrElse S = "" Then Return ""
        Dim Ind = S.IndexOfAny(C)
        If Ind = -1 Then If Return_Empty Then Return "" Else Return S
        Return S.Substring(Ind + 1)
    End Function
    Function Ab_Last(S As String, C As Char, Optional Return_Empty As Boolean = False) As String
        If S Is Nothing OrElse S.Contains(C) = False Then If Return_Empty Then Return "" Else Return S
        Return S.Substring(S.LastIndexOf(C) + 1)
    End Function

    Function CMD_Extract_ARG(ByRef S As String, A As String, Optional Remove As Boolean = True) As String
        ' Reads the value of A= from a command-like string and, by default, cuts it out of S. For
        ' S "IN=""a b"" OUT=x" and A "IN", C collects the characters after "IN=" up to the next
        ' "=" outside quotes, the trailing name is taken back off, S becomes "OUT=x" and the
        ' result is "a b".
        Dim INDi = S.IndexOf(A & "=", StringComparison.OrdinalIgnoreCase)
        If INDi = -1 Then Return ""
        Dim C = ""
        Dim I = 0 ' Anführungszeichen: gerade Anzahl
        Dim J = 0 ' Apostroph
        Dim KR = ""
        ' An "=" ends the value only while both quote counts are even; without one, C takes the
        ' rest of S.
        For i3 = INDi + A.Length + 1 To S.Count - 1
            C &= S(i3)
            If S(i3) = """"c Then
                I += 1
                ' KR keeps the first quote character met, which later decides whether the value is
                ' unwrapped.
                If KR = "" Then KR = S(i3)
            End If
            If S(i3) = "'"c Then
                J += 1
                If KR = "" Then KR = S(i3)
            End If
            If S(i3) = "="c Then If I Mod 2 = 0 AndAlso J Mod 2 = 0 Then Exit For
        Next
        ' The letters and "=" at the end belong to the next argument's name, so they are cut back
        ' until the first other character, such as the space before "OUT".
        If C.EndsWith("=") Then
            For C1 = C.Count - 2 To 0 Step -1
                Select Case UCase(C(C1))
                    Case "A"c To "Z"c, "="c
                        C = C.Remove(C1)
                    Case Else
                        Exit For
                End Select
            Next
        End If
        ' In the example, 6 characters of C plus 2 of A plus the "=" make 9 removed from index
        ' INDi, leaving "OUT=x".
        If Remove Then S = Remove_Double_Spaces(S.Remove(INDi, C.Count + A.Count + 1)).Trim
        C = C.Trim
        ' The outer quotes are removed only when the trimmed value starts with the first quote
        ' character seen.
        If KR <> "" Then If C.StartsWith(KR) Then C = C.Substring(1, C.Length - 2).Trim
        Return C
    End Function

    <Runtime.CompilerServices.Extension()>
    Function Bis_First(S As String, C As Char, Optional Return_Empty As Boolean = False) As String
        If S Is Nothing OrElse S.Contains(C) = False Then If Return_Empty Then Return "" Else Return S
        Return S.Substring(0, S.IndexOf(C))
    End Function
    Function Bis_Last(S As String, C As Char, Optional Return_Empty As Boolean = False) As String
        If S Is Nothing OrElse S.Contains(C) = False Then If Return_Empty Then Return "" Else Return S
        Return S.Substring(0, S.LastIndexOf(C))
    End Function
    Function Bis_One_Of(S As String, C() As Char, Optional Return_Empty As Boolean = False) As String
        If S Is Nothing Then Return ""
        Dim Ind = S.IndexOfAny(C)
        If Ind = -1 Then If Return_Empty Then Return "" Else Return S
        Return S.Substring(0, Ind)
    End Function

    ''' <summary>Gibt eine Text aus, der zwischen von und bis dazwischen steht</summary>
    Function Zwischen(S As String, Von As String, Bis As String, Optional Start As Integer = 0, Optional Number As Integer = 0) As String
        ' Number picks which occurrence of Von to use, counting from 0: "a<b>c<d>" with "<" and
        ' ">" gives "b" for Number 0 and "d" for Number 1. A missing Von or Bis gives "".
        If S Is Nothing Then Return ""
        Dim Ind1 = S.IndexOf(Von, Start) ' Anfang der Textart: <grok>
        If Ind1 = -1 Then Return ""
        For i = 0 To Number - 1
            Ind1 = S.IndexOf(Von, Ind1 + 1)
            If Ind1 = -1 Then Return ""
        Next
        Dim Ind2 = S.IndexOf(Bis, Ind1 + 1)
        If Ind1 = -1 OrElse Ind2 = -1 Then Return ""
        Return S.Substring(Ind1 + Von.Length, Ind2 - Ind1 - Von.Length) ' Sonst den Inhalt anhängen
    End Function
    Function Remove_Zwischen(S As String, Optional Von As Char = "["c, Optional Bis As Char = "]"c) As String
        ' Nesting is not counted: "a[b[c]d]e" gives "ade", because the first "]" already allows
        ' text again and a second "]" is only dropped.
        Dim Erlaubt = True
        Dim SN = ""
        For Each c In S
            Select Case c
                Case Von : Erlaubt = False
                Case Bis : Erlaubt = True
                Case Else : If Erlaubt Then SN &= c
            End Select
        Next
        Return SN
    End Function

    Function Sub_Str(ByRef S As String, Start As Integer, Länge As Integer) As String
        ' Out-of-range requests do not throw here: a length below 1 or a start at or past the end
        ' gives "", and a length running past the end is cut, so "abc" from 1 for 5 gives "bc".
        Dim Länge_Gesamt = S.Length
        If Länge < 1 Then Return ""

        If Start >= Länge_Gesamt Then DebugPrintIfEnabled("String.Sub_Str Start > Länge!", Start, Länge, Länge_Gesamt, S, "", "") : Return ""
        If Länge < 1 Then DebugPrintIfEnabled("String.Sub_Str Länge <= 0", Länge, "", "", "", "", "")
        If Start + Länge > Länge_Gesamt Then DebugPrintIfEnabled("String.Sub_Str Lesen über Stringende!", Start, Länge, Länge_Gesamt, S, "", "") : Länge = Länge_Gesamt - Start

        Return S.Substring(Start, Länge)
    End Function

    Function Kürzen_Vorne(ByRef S As String, L As Integer, Optional Prefix As String = "") As String
        ' Keeps the last L characters and puts Prefix before them, so the result is longer than L
        ' by the prefix: "C:\cam\part.nc" with L 7 and "..." gives "...part.nc".
        If S.Length > L Then Return Prefix & S.Substring(S.Count - L, L) Else Return S
    End Function

#Region "Datei-Name: NAME.EXT"

    Function File_Name_Ext(S As String) As String
        ' Cuts after the last "\" and then after the last "/", so both path styles work.
        Return Ab_Last(Ab_Last(S, "\"c), "/"c)
    End Function
    ''' <summary>
    ''' "C:\cam\part.v2.nc" or "/cam/part.v2.nc" → "part.v2".
    ''' </summary>
    Function File_Name(S As String) As String
        Return File_Name_Ext(Bis_Last(S, "."c))
    End Function
    Function File_Ext(S As String) As String
        ' For "part.NC" the result is "nc"; with no dot the whole path comes back lower-cased.
        Return Ab_Last(S, "."c).ToLowerInvariant
    End Function
    ''' <summary>
    ''' Ends with the last "\" or "/" of S. With neither in S, "\" is appended to S.
    ''' </summary>
    Function File_Dir(S As String) As String
        ' If(S, "") keeps LastIndexOfAny from running on Nothing, in which case the result is "\".
        Dim I As Integer = If(S, "").LastIndexOfAny({"\"c, "/"c})
        If I = -1 Then Return S & "\"
        Return S.Substring(0, I + 1)
    End Function
    Function IS_Drawing(S As String) As String
        ' ContainsAnyOf compares the whole extension ignoring case, so "DXF" matches but "dxf2"
        ' does not.
        Return ContainsAnyOf(File_Ext(S), {"dxf", "plt", "svg"})
    End Function
    Function IS_CNC(S As String) As String
        ' Besides the fixed list, the extension in PP.Endung counts too.
        Return ContainsAnyOf(File_Ext(S), {"nc", "tap", "din", "ngc", "cnc", PP.Endung})
    End Function


#End Region


#End Region

#Region "Umwandeln von/in"

    <Runtime.CompilerServices.Extension()>
    Function To_B(ByRef S As String, Optional D As Boolean = False) As Boolean
        ' Any non-empty text is False exactly when it contains "n" in any case: "no", "Nein" and
        ' "N" are False, while "yes", "1" and "x" are True.
        If S Is Nothing OrElse S = "" Then Return D
        Return Not S.ToLowerInvariant.Contains("n")
    End Function

    Function To_I(ByRef S As String, Optional Min As Integer = Integer.MinValue, Optional Max As Integer = Integer.MaxValue) As Integer
        ' Text that ParseInteger cannot read becomes 0 before Clamp bounds it to Min and Max.
        Return Clamp(ParseInteger(S, 0), Min, Max)
    End Function

    <Runtime.CompilerServices.Extension()>
    Function To_E(S As String, DEF As [Enum]) As [Enum]
        If S = "" Then Return DEF
        Try
            ' An unknown name leaves FirstOrDefault with Nothing, Enum.Parse then throws, and the
            ' Catch returns DEF.
            Return [Enum].Parse(DEF.GetType, [Enum].GetNames(DEF.GetType).FirstOrDefault(Function(x) Gleich(x, S)))
        Catch ex As Exception
            DebugPrint("EX! To_E", S, DEF.ToString, "", "", "", "", "", "", "", "", "")
            Return DEF
        End Try
    End Function
    Function Translate(S As String, A() As String, E() As [Enum], DEF As [Enum]) As [Enum]
        ' Entry i of A maps to entry i of E, so E needs an entry for every A; the first exact
        ' match wins.
        For i = 0 To UBound(A)
            If S = A(i) Then Return E(i)
        Next
        Return DEF
    End Function

    Function Hex2I(ByRef S As String) As Integer
        ' Convert.ToInt32 with base 16 accepts an optional "0x" prefix and throws on text that is
        ' not hex.
        Return System.Convert.ToInt32(S, 16)
    End Function
    Function Hex2UI64(ByRef S As String) As UInt64
        Return System.Convert.ToUInt64(S, 16)
    End Function
    Function Extract_Hex(ByRef S As String, Start As Integer, Länge As Integer) As Integer
        Dim H = Sub_Str(S, Start, Länge)
        Return Hex2I(H)
    End Function
    Function SVG_Color(S As String) As System.Drawing.Color
        ' Farben aus SVG vorgegeben
        S = Remove(S, "#")
        ' For "#FF8000", the pairs "FF", "80" and "00" give red 255, green 128 and blue 0. Every
        ' "#" is removed first.
        Dim H = Sub_Str(S, 0, 2)
        Dim R = Hex2I(H)
        H = Sub_Str(S, 2, 2)
        Dim G = Hex2I(H)
        H = Sub_Str(S, 4, 2)
        Dim B = Hex2I(H)
        Return Color.FromArgb(R, G, B)
    End Function

    Function Compressed_Date(S As String) As DateTime
        Try
            ' Two digits per field: year after 2000, month, day, hour, minute, second and
            ' millisecond. Fields beyond the end of S stay 0, and any failure, including month or
            ' day 0, returns Nothing, the default DateTime.
            Dim L(6) As Integer
            For i = 0 To 6
                If (i * 2 + 2) <= S.Length Then L(i) = Sub_Str(S, i * 2, 2)
            Next
            Return New DateTime(2000 + L(0), L(1), L(2), L(3), L(4), L(5), L(6))
        Catch ex As Exception
            Return Nothing
        End Try
    End Function

#End Region

#Region "Komplexe Strings eindeutig einsetzbar machen"

    Function Easykey_Str(S As String) As String
        S = S.ToUpperInvariant
        Dim S2 = ""
        ' Keeps letters and digits and spells out umlauts and Latin-1 accents; everything else is
        ' dropped, so "Größe 5 mm" gives "GROESSE5MM". Ä, Ö and Ü are checked before the ranges
        ' that contain them, so they become AE, OE and UE rather than A, O and U.
        For Each c In S
            Select Case c
                Case "A"c To "Z"c : S2 &= c
                Case "0"c To "9"c : S2 &= c
                Case "Ä"c : S2 &= "AE"
                Case "Ö"c : S2 &= "OE"
                Case "Ü"c : S2 &= "UE"
                Case "ß"c : S2 &= "SS"
                Case "À"c To "Æ"c : S2 &= "A"
                Case "È"c To "Ë"c : S2 &= "E"
                Case "Ì"c To "Ï"c : S2 &= "I"
                Case "Ò"c To "Ö"c : S2 &= "O"
                Case "Ù"c To "Ü"c : S2 &= "U"
                Case "Ç"c : S2 &= "C"
                Case "Ð"c : S2 &= "D"
                Case "Ñ"c : S2 &= "N"
                Case "Ý"c : S2 &= "Y"
            End Select
        Next
        Return S2
    End Function


    ''' <summary>
    ''' Characters that belong to a value for Matheval: digits, separators, operators, brackets and
    ''' the space, so "E30 C 5" splits into E=30 and C=5.
    ''' </summary>
    Function Is_Math(C As Char) As Boolean
        Select Case C
            Case "0"c To "9"c, "."c, ","c, "+"c, "-"c, "*"c, "/"c, "("c, ")"c, " "c : Return True
        End Select
        Return False
    End Function

    Function Split_CMD(S As String) As List(Of CommandValue)
        Dim L = New List(Of CommandValue)
        Dim AB = True
        Dim c = ""
        Dim v = ""
        ' Letters gather in c until a math character starts the value in v. Once any value has
        ' been seen, AB stays False, so every later letter starts a new pair. "E30 C 5" gives
        ' ("E", "30 ") and ("C", " 5"), while "G1 XY5" gives G, then X with an empty value, then
        ' Y.
        For Each ch In S 'im String String bis zum nächsten schneiden
            If Is_Math(ch) = True Then AB = False : v &= ch
            If Is_Math(ch) = False Then
                If AB = False AndAlso c.Trim <> "" Then
                    L.Add(New CommandValue(c, v))
                    c = ch
                    v = ""
                Else
                    c &= ch
                End If
            End If
        Next
        ' The last command is added only if its name is not blank, so a leading value with no
        ' letters is dropped.
        If c.Trim <> "" Then L.Add(New CommandValue(c, v))
        Return L
    End Function


#End Region

#Region "Weitere Funktionen:"

    Sub Add(ByRef S As String, T As String, Optional Trenner As String = ";")
        ' Empty or Nothing S takes T without a leading separator.
        If S = "" Then S = T : Return
        S &= Trenner & T
    End Sub

    Function Remove_Last_Line(S As String) As String
        ' The search starts two characters before the end, so a trailing line break is skipped:
        ' "a" & NL & "b" & NL gives "a" & NL. Without any line break, S is returned unchanged.
        Dim i = S.LastIndexOf(NL, mathematik.Max(S.Length - 2, 0))
        If i > -1 Then Return S.Substring(0, i + 2) Else Return S
    End Function

    Function List_Klammern(S As String, Optional A As Char = "{"c, Optional B As Char = "}"c) As List(Of String)
        Dim L = New List(Of String)
        ' From each piece split at A, the text up to its first B is kept: "x{a}y{b}" gives "a" and
        ' "b".
        For Each s1 In S.Split(A)
            String_Lists.AddIfTrue(L, s1.Contains(B), Bis_First(s1, B))
        Next
        Return L
    End Function


#Region "Dateinamen verändern / auslesen"

    Function Make_Unique(S As String, L As List(Of String), Optional A As String = " (", Optional B As String = ")") As String
        ' Fügt (n) an den String an, bis es keine doppelten String-Einträge mehr gibt
        If L Is Nothing OrElse L.Count = 0 Then Return S
        Dim NEU = S
        Dim X = 1
        Do While True
            For Each f In L
                ' On any hit, Continue Do rescans the whole list with the new candidate. Each
                ' candidate is built from S, not from NEU, so suffixes do not stack; X grows
                ' through IntHelpers.Pre_Inc with every hit.
                If f = NEU Then NEU = S & A & IntHelpers.Pre_Inc(X, 1) & B : Continue Do
            Next
            Exit Do
        Loop
        Return NEU
    End Function


#End Region

#End Region

#Region "Strukturen in Strings"

    Function Structure_Only(S As String) As String
        Dim S1 = ""
        Dim A = "[<{"
        Dim E = "]>}"
        Dim L = ""
        ' L is a stack of open brackets, and text is kept only while it is non-empty, so
        ' "a[b<c>]d" gives "[b<c>]". A closing bracket that does not match the top is logged and
        ' leaves the stack unchanged.
        For Each c In S
            If A.Contains(c) Then L &= c
            If L.Length > 0 Then S1 &= c
            ' Each carriage return adds a full line break, even outside brackets, so the line
            ' layout survives.
            If c = vbCr Then S1 &= Nl ' 20240229
            ' Struktur akzeptabel?
            If E.Contains(c) Then
                If L.Length > 0 AndAlso A.IndexOf(L.Last) = E.IndexOf(c) Then
                    'Stelle entfernen, wenn die richtige Klammer geschlossen wurde
                    L = L.Substring(0, L.Length - 1)
                Else
                    DebugPrint("String.Strucure_Only String bracket structure is wrong!", "", "", "", "", "", "", "", "", "", "", "")
                End If
            End If
        Next
        Return S1
    End Function

#End Region

#Region "Für Serienbrief-Texte"

    Function Serienbrief_Zeile(S As String) As Integer
        ' The number between the first "<" and ">", or 1 when ParseInteger cannot read it.
        Return ParseInteger(Zwischen(S, "<", ">"), 1)
    End Function

    Function Serienbrief_Spalte(S As String) As Integer
        ' Letters between "<" and ">" are read as a column, and the result is at least 1.
        Return mathematik.Max(ColumnLetterToIndex(Zwischen(S, "<", ">")), 1)
    End Function

    Function ColumnLetterToIndex(S As String) As Integer
        ' 1 bis zur Anzahl der Buchstaben umrechnen
        Dim I = 0
        ' Reads spreadsheet-style letters in base 26: "A" is 1, "Z" 26, and "AB" is 1 * 26 + 2 =
        ' 28; characters outside A to Z do not change I.
        For Each C In S.ToUpperInvariant
            Dim K = Asc(C)
            IntHelpers.SetIf(I, K >= 65 AndAlso K <= 90, I * 26 + K - 64)
        Next
        Return I
    End Function

    Function AxisToIndex(S As String) As Integer
        ' X, Y and Z in either case map to 0, 1 and 2; anything else gives -1.
        Select Case S.ToUpperInvariant
            Case "X" : Return 0
            Case "Y" : Return 1
            Case "Z" : Return 2
            Case Else : Return -1
        End Select
    End Function

#End Region

End Module
End Namespace
