' Holds settings as case-insensitive key/value strings and moves them between memory and a UTF-8
' text file. Each instance either reads or writes, fixed in the constructor, so the same sequence
' of ReadWrite calls either fills the caller's variables from Values or copies them into Values
' for Save. Open parses Key=Value lines, groups indented lines under the last unindented key as
' Head>Name entries, and joins values framed by [>>>] and [<<<] lines. It also checks a running
' hash against the EOL line that Save appends. Reads try the Subkey-qualified key first and fall
' back to the plain key.
Namespace Calleza
Public Class c_Setting
    Public Values As Dictionary(Of String, String)
    Public Reading As Boolean
    Public Writing As Boolean
    Public FilePath As String
    Public Subkey As String = ""

    ''' <summary>
    ''' Marker lines framing a multi-line value; each must stand on a line of its own.
    ''' </summary>
    Private CS As String = "[>>>]"
    Private CE As String = "[<<<]"

    ''' <summary>
    ''' Counter that gives each comment entry its own key.
    ''' </summary>
    Private Comments As Integer = 0

    Private H As New _Hash
    Private Check_Hash As Boolean = False

    Sub New(D As String, R As Boolean, Optional Preset As String = "", Optional Subkey As String = "", Optional Check_Hash As Boolean = False)
        Values = New Dictionary(Of String, String)(StringComparer.InvariantCultureIgnoreCase)
        ' Seeded before parsing so a writer saves the current build; a Version line in the file
        ' replaces it when reading.
        Values("Version") = Calleza.Version.c_Build_Int.ToString

        Me.FilePath = D
        Me.Reading = R
        Writing = Not R
        Me.Subkey = Subkey
        Me.Check_Hash = Check_Hash

        ' Preset text, when given, is parsed instead of the file, and the file is not opened.
        If R AndAlso Preset <> "" Then
            Open(Split_Str(Preset, vbCrLf, False, False))
        End If
        If R AndAlso Preset = "" AndAlso File_Exists(D) Then
            Open(Read_Textdatei_Lines(D, TextEncoding.UTF8, False, False, False, False, False, Nothing))
        End If
    End Sub

    Private Sub Open(S As List(Of String))
        H = New _Hash

        Dim Head = ""
        For Z = 0 To S.Count - 1

            ' The last line is left out of the hash because Save writes the EOL line last.
            If Z < S.Count - 1 Then
                H.H(S(Z))
            End If

            If S(Z).Length = 0 OrElse S(Z)(0) = ";" Then
                Continue For
            End If

            ' A line not starting with space or tab begins a new head; indented lines keep the
            ' previous one.
            If S(Z)(0).Is_None_Of({" "c, ControlChars.Tab}) Then Head = ""

            S(Z) = S(Z).TrimStart

            If S(Z) = "" Then Continue For

            Dim MK = ""

            ' Example: "Tool=" followed by indented "A;B=5" gives Head "Tool" and MK "A;B"; an
            ' unindented line is stored under Head itself.
            If Head = "" Then
                Head = Bis_First(S(Z), "="c, False)
            Else
                MK = Bis_First(S(Z), "="c, False)
            End If

            ' "<NL>" in a one-line value stands for a line break.
            Dim V As String = Ab_First(S(Z), "="c, True).Replace("<NL>", vbCrLf)

            ' An empty value followed by a CS line takes the lines up to CE joined by CRLF; Z
            ' jumps to the CE line so the block lines are not parsed as keys.
            If V = "" AndAlso Z < S.Count - 1 AndAlso S(Z + 1) = CS Then
                For cZ = Z + 2 To S.Count - 2
                    V &= S(cZ)
                    If S(cZ + 1) <> CE Then
                        V &= vbCrLf
                    Else
                        Z = cZ + 1
                        Exit For
                    End If
                Next
            End If

            ' Each ';'-separated name gets the same value, so the example above sets both "Tool>A"
            ' and "Tool>B".
            For Each K In Split_Str(MK, ";", False, False)
                Values(KS(Head, K)) = V
            Next
        Next

        ' A mismatch is only logged; the parsed values are kept.
        If Check_Hash AndAlso H.To_Str <> ReadString("EOL") Then
            DebugPrint("Setting Checksum mismatch", FilePath, "", "", "", "", "", "", "", "", "", "")
        End If
    End Sub
    Public Sub Save()
        ' Reading instances, instances without a path, and the global Dont_Save flag all skip
        ' writing.
        If Reading OrElse FilePath = "" OrElse Dont_Save Then
            Return
        End If
        Dim TW = New Textfile_Writer(FilePath, TextEncoding.UTF8)
        If TW.Invalid Then
            Return
        End If

        H = New _Hash
        For Each K In Values
            Dim S = ""

            ' Comment entries become ';' lines, which Open skips; an empty comment becomes a blank
            ' line.
            If K.Key.Contains("Comment") Then
                If K.Value <> "" Then S = ";" & K.Value
            Else
                If K.Value.Contains(vbCrLf) Then
                    ' Only the part before ">" is written, so sub-entries and Subkey-qualified
                    ' keys are saved under their plain name; multi-line values go into a CS/CE
                    ' block.
                    S = Bis_First(K.Key, ">"c, False) & "=" & vbCrLf & CS & vbCrLf & K.Value & vbCrLf & CE
                Else
                    S = Bis_First(K.Key, ">"c, False) & "=" & K.Value
                End If
            End If

            ' Each written string is hashed as a whole, a block included.
            H.H(S)
            TW.WriteLine(S)
        Next
        TW.WriteLine("EOL=" & H.To_Str)
        TW.Close()
    End Sub

    Private Function KS(K As String, SK As String) As String
        If SK = "" Then
            KS = K
        Else
            KS = K & ">" & SK
        End If
    End Function
    Public Function Contains_Key(K As String) As Boolean
        ' Subkey-qualified key first, then the plain key.
        Return Values.ContainsKey(KS(K, Subkey)) OrElse Values.ContainsKey(KS(K, ""))
    End Function
    Public Sub Comment(Optional S As String = "")
        If Not Writing Then Return
        ' Only in writing mode; since Values keeps the entry where it was added, the comment is
        ' saved at the point of the call.
        Values("Comment" & IntHelpers.Post_Inc(Comments, 1, Integer.MaxValue)) = S
    End Sub

    Public Function CheckType(T As String) As Boolean
        Dim AT = T

        ' When reading, AT takes the stored type if present; when writing, T is stored.
        ReadWriteString(AT, "Setting type")

        ' A missing or empty type is accepted.
        If AT <> "" AndAlso Strings.Ungleich(AT, T) Then
            MessageDialog.MSG("MSG_Wrong_Setting_Type", {FilePath}, True)
            Return False
        End If

        Return True
    End Function
    Public Function Version() As Double
        Version = ReadDouble("Version")
    End Function

    Public Function ReadString(K As String) As String
        ReadString = ""
        If Values.ContainsKey(KS(K, Subkey)) Then
            ReadString = Values(KS(K, Subkey))
        ElseIf Values.ContainsKey(KS(K, "")) Then
            ReadString = Values(KS(K, ""))
        End If
        ' Each of the four brace tokens is replaced with Ü of its name.
        If ReadString.Contains("{") Then
            For Each KÜ In {"PP_Default_Prog_Start_Txt", "PP_Default_OP_Start_Txt", "PP_M00_TC_Txt", "PP_M06_TC_Txt"}
                Replace_Me(ReadString, "{" & KÜ & "}", Ü(KÜ))
            Next
        End If
    End Function
    Public Sub WriteString(V As String, K As String)
        ' Writes always go to the Subkey-qualified key.
        Values(KS(K, Subkey)) = V
    End Sub
    Public Sub ReadWriteString(ByRef V As String, K As String)
        If Reading Then
            If Contains_Key(K) Then
                V = ReadString(K)
            Else
                ' An absent key leaves V as it is, only turning Nothing into "".
                If V Is Nothing Then V = ""
            End If
        End If
        ' Nothing is not written, so the key stays absent.
        If Writing AndAlso V IsNot Nothing Then WriteString(V, K)
    End Sub
    Public Sub ReadWriteStringList(ByRef V As List(Of String), K As String, Optional LIM As String = ";")
        If Reading Then
            Dim S = ReadString(K)
            ' Empty stored text leaves the list unchanged.
            If S <> "" Then
                V = Split_Str(S, LIM, False, False)
            End If
        End If
        If Writing AndAlso V IsNot Nothing Then WriteString(Verketten(V.ToArray, LIM, True, 0, -1), K)
    End Sub

    Public Function ReadDouble(K As String) As Double
        ReadDouble = ParseValue(ReadString(K).ToUpperInvariant.Trim, Nothing, 0)
    End Function
    Public Sub WriteDouble(V As Double, K As String)
        ' G17 keeps enough digits for the Double to read back unchanged.
        WriteString(V.To_Str("G17"), K)
    End Sub
    Public Sub ReadWriteDouble(ByRef V As Double, K As String, Optional Min As Double = Double.MinValue, Optional Max As Double = Double.MaxValue, Optional Allow_N_DEF As Boolean = False)
        If Reading AndAlso Contains_Key(K) Then
            V = ReadDouble(K)
            ' With Allow_N_DEF, Double.MinValue passes through unclamped as a marker; otherwise
            ' values are clamped, e.g. 12 with Min 0 and Max 10 becomes 10.
            If V <> Double.MinValue OrElse Not Allow_N_DEF Then
                V = Clamp(V, Min, Max)
            End If
        End If
        ' Written even if the key was absent on reading.
        If Writing Then WriteDouble(V, K)
    End Sub
    Public Function ReadBool(K As String) As Boolean
        ReadBool = To_B(ReadString(K), False)
    End Function
    Public Sub WriteBool(V As Boolean, K As String)
        WriteString(V.ToYesNoLetter, K)
    End Sub
    Public Sub ReadWriteBool(ByRef V As Boolean, K As String)
        If Reading AndAlso Contains_Key(K) Then
            V = ReadBool(K)
        End If

        If Writing Then WriteBool(V, K)
    End Sub
    Public Sub ReadWriteDoubleArray(ByRef V As Double(), K As String, Optional N As String() = Nothing, Optional Min As Double = Double.MinValue, Optional Max As Double = Double.MaxValue)
        ' Every element has its own key built by ArrayKey.
        For Z = 0 To V.CNT
            ReadWriteDouble(V(Z), ArrayKey.Arraykey(K, Z, N), Min, Max, False)
        Next
    End Sub
    Public Sub ReadWriteDoubleList(ByRef V As List(Of Double), K As String)
        If Reading Then
            Dim S = ReadString(K)
            If S <> "" Then
                V = ParseDoubleList(S)
            End If
        End If
        If Writing AndAlso V IsNot Nothing Then
            Dim C = ""
            For Each S As Double In V
                ' Example: 1.5 and 2 become "1.5;2" once the last ';' is cut off.
                C &= S.To_Str("G17") & ";"
            Next
            If V.Count > 0 Then C = C.Substring(0, C.Length - 1)
            WriteString(C, K)
        End If
    End Sub
    Public Sub ReadWriteBoolArray(ByRef V As Boolean(), K As String, Optional N As String() = Nothing)
        For Z = 0 To V.CNT
            ReadWriteBool(V(Z), ArrayKey.Arraykey(K, Z, N))
        Next
    End Sub
    Public Sub ReadWriteIntArray(ByRef V As Integer(), K As String, Optional Def As Integer = 0)
        If Reading Then
            ' Reading mode returns without writing; From_CSV fills V from the stored text, with
            ' Def as the default.
            From_CSV(V, ReadString(K), Def)
            Exit Sub
        End If
        WriteString(V.To_CSV, K)
    End Sub
    Public Sub ReadWriteBoolArrayDefault(ByRef V As Boolean(), K As String, Optional Def As Boolean = False)
        If Reading Then
            From_CSV(V, ReadString(K), Def)
            Exit Sub
        End If
        WriteString(V.To_CSV, K)
    End Sub
    Public Sub ReadWriteStringArray(ByRef V As String(), K As String, Optional Def As Boolean = False)
        If Reading Then
            From_CSV(V, ReadString(K), Def)
            Exit Sub
        End If
        WriteString(V.To_CSV, K)
    End Sub
    Public Sub ReadEnumArray(ByRef V As Integer(), K As String, Typ As [Enum])
        For Arraypoint = 0 To V.CNT
            Try
                Dim S = SplitPart(ReadString(K), Arraypoint, ";"c, "").Trim
                ' Parsed against Typ's runtime type; an empty entry leaves the element, and a bad
                ' one is logged and leaves it too.
                If S <> "" Then V(Arraypoint) = CInt([Enum].Parse(Typ.GetType, S))
            Catch ex As Exception
                DebugPrintIfEnabled("Exception c_Multisetting.Enumeration_Array", K, SplitPart(ReadString(K), Arraypoint, ";"c, ""), "", "", "", "")
            End Try
        Next
    End Sub
    Public Sub AVR_ADDR(ByRef V As Integer, K As String)
        V = AVR.ADDR(ReadString(K))
    End Sub
    Public Sub AVR_ADDR(ByRef V As Integer(), K As String)
        For Z = 0 To UBound(V)
            V(Z) = AVR.ADDR(SplitPart(ReadString(K), Z, ";"c, ""))
        Next
    End Sub
    Public Sub ReadWriteEnum(ByRef E As [Enum], K As String, Optional Valid As [Enum]() = Nothing, Optional Def As [Enum] = Nothing)
        ' In reading mode an absent key leaves E unchanged and unvalidated.
        If Reading AndAlso Not Contains_Key(K) Then
            Exit Sub
        End If

        If Reading Then
            Dim S = ReadString(K).Trim
            If S <> "" Then
                E = To_E(S, E)
            End If
        End If
        If Writing Then WriteString(E.ToString, K)

        ' Validation runs after writing, so in writing mode the stored text is the value before
        ' any swap to Def.
        If Valid IsNot Nothing AndAlso E.DoesNotContain(Valid) Then E = Def
    End Sub
    Public Function ReadNumberWithBase(K As String) As Integer
        If Not Contains_Key(K) Then
            DebugPrintIfEnabled("AVR ADDR KEY NOT FOUND:", """" & K & """", "", "", "", "", "")
            Return -1
        End If

        Dim S As String = ReadString(K).ToUpperInvariant.Trim
        ' Checked as hex, then decimal, then binary, so "1DH" is taken as hex although it contains
        ' D.
        If Strings.Enthält(S, {"HEX", "H"}) Then
            Return Convert.ToInt32(Strings.Remove(S, {"HEX", "H"}), 16)
        ElseIf Strings.Enthält(S, {"DEC", "D"}) Then
            Return Convert.ToInt32(Strings.Remove(S, {"DEC", "D"}), 10)
        ElseIf Strings.Enthält(S, {"BIN", "B"}) Then
            Return Convert.ToInt32(Strings.Remove(S, {"BIN", "B"}), 2)
        Else
            DebugPrint("AVR ADDR NUMBER FORMAT NOT SPECIFIED:", """" & K & """", S, "", "", "", "", "", "", "", "", "")
            ' A value without a marker is read as hex and logged.
            Return Convert.ToInt32(S, 16)
        End If
    End Function

    Public Sub ReadWritePoint(ByRef P As _Punkt.Point4D, K As String, Optional Min As Double = Double.MinValue, Optional Max As Double = Double.MaxValue)
        ' Each axis from X to Z uses its own key, such as "K X".
        For A As Axis = Axis.X To Axis.Z
            Dim D = P(A)
            ReadWriteDouble(D, K & " " & A.ToString(), Min, Max, False)
            P(A) = D
        Next
    End Sub
    Public Sub ReadWritePointList(ByRef P As List(Of _Punkt.Point4D), K As String, Optional Min As Double = Double.MinValue, Optional Max As Double = Double.MaxValue)
        Dim Coords = ""
        If Writing Then

            For Z = 0 To P.Count - 1
                For A As Axis = Axis.X To Axis.Z
                    ' Three values per point, each followed by ';'.
                    Coords &= (P(Z)(A)).To_Str("G17") & ";"
                Next
            Next

            WriteString(Coords, K)
        End If

        If Reading Then
            P = New List(Of _Punkt.Point4D)

            Coords = ReadString(K)

            ' Points counted from the ';' count: "1;2;3;4;5;6;" gives two points, empty text none;
            ' missing parts read as 0.
            For Z = 0 To CInt(Count_Char(Coords, ";"c) / 3 - 1)
                P.Add(New _Punkt.Point4D(SplitPartAsDouble(Coords, Z * 3 + 0, ";"c, 0), SplitPartAsDouble(Coords, Z * 3 + 1, ";"c, 0), SplitPartAsDouble(Coords, Z * 3 + 2, ";"c, 0), 0))
            Next
        End If
    End Sub
    Public Sub ReadWritePointSet(ByRef A As Contour, K As String)
        Dim Coords = ""
        If Writing Then
            For Z = 0 To A.Count - 1
                ' Four values per point, read back in the same groups of four.
                For ZZ = 0 To 3
                    Coords &= A.Points(Z)(CType(ZZ, Axis)).To_Str("G17") & ";"
                Next
            Next
            WriteString(Coords, K)
        End If

        If Reading Then
            A = New Contour
            Coords = ReadString(K)
            For Z = 0 To CInt(Count_Char(Coords, ";"c) / 4 - 1)
                A.Add(New _Punkt.Point4D(SplitPartAsDouble(Coords, Z * 4 + 0, ";"c, 0), SplitPartAsDouble(Coords, Z * 4 + 1, ";"c, 0), SplitPartAsDouble(Coords, Z * 4 + 2, ";"c, 0), SplitPartAsDouble(Coords, Z * 4 + 3, ";"c, 0)))
            Next
        End If
    End Sub
    Public Sub IO_LPT_Pin(ByRef Pin As Integer, K As String, Valid_Pins As Integer())
        If Reading AndAlso Not Contains_Key(K) Then Exit Sub
        If Reading Then Pin = CInt(ReadDouble(K)) Else WriteString(Pin.ToString, K)
        ' After reading or writing, a pin not in Valid_Pins becomes -1; in reading mode an absent
        ' key skips all of this.
        If Not IntHelpers.Contains(Pin, Valid_Pins) Then Pin = -1
    End Sub
    Public Sub IO_Date(ByRef V As Date, K As String)
        Try
            If Reading Then
                ' Stored as an OLE Automation date number; any exception sets V to Now in either
                ' mode.
                V = Date.FromOADate(ReadDouble(K))
            Else
                WriteDouble(V.ToOADate, K)
            End If
        Catch ex As Exception
            V = Now
        End Try
    End Sub
    Public Sub IO_Color(ByRef V As Color, K As String)
        If Reading Then
            ' Stored as "R;G;B" without alpha; each missing part defaults to 255 from white, so
            ' empty text gives white.
            V = Color.FromArgb(CInt(SplitPartAsDouble(ReadString(K), 0, ";"c, Color.White.R)), CInt(SplitPartAsDouble(ReadString(K), 1, ";"c, Color.White.G)), CInt(SplitPartAsDouble(ReadString(K), 2, ";"c, Color.White.B)))
        Else
            WriteString(V.R & ";" & V.G & ";" & V.B, K)
        End If
    End Sub
End Class
Public Module ArrayKey
    Public Function Arraykey(K As String, I As Integer, N As String()) As String

        ' Replaces "<>" in K with N(I) when a name exists, else with the index: "Axis <> Max" with
        ' I 2 and no names gives "Axis 2 Max".
        If N IsNot Nothing AndAlso I <= UBound(N) Then
            Arraykey = K.Replace("<>", N(I))
        Else
            Arraykey = K.Replace("<>", CStr(I))
        End If
    End Function
End Module

End Namespace
