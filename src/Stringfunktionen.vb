' Parses and formats numbers, converting units through EH, and adds small string helpers.
' ParseValue normalises text with Clean_Number_Str and parses it with EN_US. FormatValue converts
' a value back to a display unit. "N_DEF" parses to Double.MinValue, and FormatValue shows that
' value as its Auto text, so the sentinel survives a round trip.
Namespace Calleza
Module Stringfunktionen

    ''' <summary>
    ''' Format patterns indexed by the number of decimals, 0 to 10; FormatValue uses them when
    ''' Stellen is given.
    ''' </summary>
    Public Format_Strs() As String = {"0",
                                      "0.0",
                                      "0.00",
                                      "0.000",
                                      "0.0000",
                                      "0.00000",
                                      "0.000000",
                                      "0.0000000",
                                      "0.00000000",
                                      "0.000000000",
                                      "0.0000000000"}

    <Runtime.CompilerServices.Extension()>
    Public Function ParseValue(S As String, Optional U As Unit2 = Unit2.None, Optional DEF As Double = 0) As Double

        ' These sentinel strings map to the extreme Double values instead of being parsed.
        If S = "D_MAX" Then Return Double.MaxValue
        If S = "N_DEF" Then Return Double.MinValue

        ' Cleaning first means a comma works as the decimal separator; for example, "12,5 mm"
        ' becomes "12.5". Text that still cannot be parsed returns DEF unconverted, and EH.To_Base
        ' runs only when a unit is given.
        If Not Double.TryParse(Clean_Number_Str(S), Globalization.NumberStyles.Float, EN_US, ParseValue) Then Return DEF
        If U = Unit2.None Then Return ParseValue
        ParseValue = EH.To_Base(ParseValue, U)

    End Function

    Public Function ParseValues(S As List(Of String)) As List(Of Double)

        Dim L As New List(Of Double)
        For Each Q As String In S
            L.Add(ParseValue(Q))
        Next
        Return L

    End Function

    Public Function ParseInteger(S As String, Optional DEF As Integer = 0) As Integer

        ' Exponent letters are dropped for integers because Exp is False.
        If Not Integer.TryParse(Clean_Number_Str(S, False), Globalization.NumberStyles.Float, EN_US, ParseInteger) Then Return DEF

    End Function

    <Runtime.CompilerServices.Extension()>
    Public Function FormatValue(V As Double, Optional U As Unit2 = Unit2.None, Optional Auto As String = "", Optional Append_Unit As Boolean = True, Optional Stellen As Integer = -1, Optional Fractions As Boolean = False, Optional Plusminus As Boolean = False, Optional Custom_Format As String = "") As String

        Try

            ' Double.MinValue, which ParseValue returns for "N_DEF", is shown as the Auto text.
            If V = Double.MinValue Then Return Auto
            ' Custom units skip EH entirely and use Custom_Format.
            If U = Unit2.Custom Then Return Format(V, Custom_Format)

            U = EH.Translate_Unit(U)

            With EH.Entries(U)

                If Stellen <> -1 Then
                    ' Stellen must lie between 0 and 10 to index Format_Strs; any other value
                    ' lands in the exception path, which returns V.ToString.
                    FormatValue = Format(EH.To_Unit(V, U), Format_Strs(Stellen))
                Else
                    FormatValue = Format(EH.To_Unit(V, U), EH.Entries(U).Format)
                End If

                ' For inch and foot units, the result of Known_Fractions.Check replaces the
                ' decimal text through Alt.
                If Fractions AndAlso Enum_Extensions.Contains(U, Unit2.Inch, Unit2.ft) Then FormatValue = Alt(Known_Fractions.Check(V, U), FormatValue)

                If Append_Unit Then FormatValue &= .Name_S

                ' The plus sign is added after the unit has been appended, and zero receives it
                ' too.
                If Plusminus AndAlso (V >= 0) Then FormatValue = "+" & FormatValue

            End With

        Catch ex As Exception
            Return V.ToString
        End Try

    End Function

    ''' <summary>
    ''' Keeps only digits, '.', '-' and, when Exp is set, 'e' or 'E'. Commas become dots and every
    ''' other character is dropped, so "1.234,5" becomes "1.234.5", which then fails to parse.
    ''' </summary>
    Public Function Clean_Number_Str(S As String, Optional Exp As Boolean = True) As String

        Clean_Number_Str = ""
        For Each Q As Char In S

            Select Case Q

                Case "0"c To "9"c, "."c, "-"c : Clean_Number_Str &= Q
                Case ","c : Clean_Number_Str &= "."
                Case "e"c, "E"c
                    If Exp Then Clean_Number_Str &= Q

            End Select

        Next

    End Function

    ''' <summary>
    ''' Takes the leading run of number characters once CMD has been removed. For example, "F1500
    ''' S2" with CMD "F" yields "1500" and so 1500. When no number follows, ParseValue returns DEF.
    ''' </summary>
    Public Function Number_After_CMD(S As String, CMD As String, DEF As Double) As Double

        S = Remove(S, CMD).Trim

        Dim Q As String = ""

        For Each C As Char In S

            Select Case C

                Case "0"c To "9"c, "."c, ","c, "-"c, "+"c : Q &= C
                Case Else : Exit For

            End Select

        Next

        Return ParseValue(Q, DEF:=DEF)

    End Function

    Public Function Make_GUID() As String
        ' Format "N" gives 32 hex digits without hyphens, which are then upper-cased.
        Return System.Guid.NewGuid.ToString("N").ToUpperInvariant
    End Function

    Public Function Remove_Doppelleerzeichen(S As String) As String

        ' The loop is needed because one Replace pass turns three spaces into two.
        Do While S.Contains("  ")
            S = S.Replace("  ", " ")
        Loop

        Return S

    End Function

    Public Function Zeit_Str(Sekunden As Double) As String

        ' NaN and values above 100000000 return an empty string.
        If (Double.IsNaN(Sekunden)) OrElse (Sekunden > 100000000) Then Return ""
        ' Seconds become a fraction of a day for FromOADate, so 3725 gives "01:02:05". Only the
        ' time of day is shown, so 90000 gives "01:00:00".
        Zeit_Str = Format(Date.FromOADate(Sekunden / 86400), "HH:mm:ss")

    End Function

    ''' <summary>
    ''' Joins S(ST) to S(ED) with T, where ED = -1 means the last index. With Empty False, empty
    ''' entries are skipped: {"a", "", "b"} gives "a;b" instead of "a;;b".
    ''' </summary>
    Public Function Verketten(S() As String, Optional T As String = ";", Optional Empty As Boolean = True, Optional ST As Integer = 0, Optional ED As Integer = -1) As String

        If S Is Nothing Then Return ""

        Dim Q As String = ""
        If ED = -1 Then ED = UBound(S)

        For i As Integer = ST To ED
            If (Not Empty) AndAlso (S(i) = "") Then Continue For
            Q &= S(i) & T
        Next

        If Q = "" Then Return Q
        ' Every entry was followed by T, so the final T is cut off.
        Return Q.Substring(0, Q.Length - T.Length)

    End Function

    Public Function Verketten(S As List(Of String), Optional T As String = ";", Optional Inc_Empty As Boolean = True) As String
        ' Inc_Empty is passed on as Empty.
        Return Verketten(S.ToArray, T, Inc_Empty)
    End Function

    ''' <summary>
    ''' Lists the integers from Von to Bis; for example, 3 and 5 give "3;4;5". If Von is greater
    ''' than Bis, the result is empty.
    ''' </summary>
    Public Function Aufzählen(Von As Integer, Bis As Integer, Optional T As String = ";") As String

        If Von > Bis Then Return ""

        Dim Q As String = Von.ToString
        For i As Integer = Von + 1 To Bis
            Q &= T & i.ToString
        Next
        Aufzählen = Q

    End Function

End Module
End Namespace
