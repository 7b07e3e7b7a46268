' Holds the texts of one language and builds display strings from them. Setting LNG loads the
' built-in resource when there is no language file, then the language file, then the user's own
' file. Entries are keyed by upper-case ID, so later sources override earlier ones. T looks an ID
' up, falls back to a shorter ID and then to Sprache_Basis, expands {…} references recursively and
' fills in <n> placeholders. M_Sprache offers the Ü shortcuts on the global Sprache and the share
' of translated entries.
Namespace Calleza
Public Class c_Sprache
    Public Shared Base() As String = {"de", "en"} 'Die Basisdateien der jeweiligen Sprache
    Public Shared Full() As String = {"de", "en", "es", "fr", "nl", "sk", "ru"} 'Die Übersetzungen/Dateien der Sprache

    Public Entries As New Dictionary(Of String, TextEntry)
    ''' <summary>
    ''' A set is ignored while the program closes, for an empty value and for the language already
    ''' loaded; otherwise all entries are thrown away and reloaded.
    ''' </summary>
    Public Property LNG As String
        Get
            Return _LNG
        End Get
        Set(ByVal Value As String)
            If Prog_Is_Closing Then Exit Property
            If Value = "" Then Exit Property
            If IS_Same(_LNG, Value) Then Exit Property

            _LNG = Value
            Entries = New Dictionary(Of String, TextEntry)
            ' Without LNG\lng_xx.dat the texts that ship with the program stand in for it.
            If Not File_Exists(File_LNG) Then Read_Res()
            For Each F In {File_LNG, File_EXP}
                Read(New BinaryFile(F, True))
            Next


        End Set
    End Property

    Private _LNG As String = ""

    Public Sub New(ByVal S As String)
        LNG = S
    End Sub

    ''' <summary>
    ''' Files that are not Valid are skipped silently; the count prefix is read only once.
    ''' </summary>
    Public Sub Read(ByVal F As BinaryFile)
        If F.Valid Then
            For I = 0 To F.ReadInt - 1
                Add(New TextEntry(F))
            Next
            F.Close()
        End If
    End Sub

    ''' <summary>
    ''' Entries without an ID are dropped, and a repeated ID replaces the earlier entry regardless
    ''' of case.
    ''' </summary>
    Private Sub Add(ByVal I As TextEntry)
        If I.ID = "" Then Exit Sub
        Entries(I.ID.ToUpperInvariant) = I
    End Sub

    ''' <summary>
    ''' With OWN, only entries marked Owned are written. Count uses the same filter, so the stored
    ''' count matches the entries written.
    ''' </summary>
    Public Function Save(ByVal D As String, ByVal OWN As Boolean) As String
        Dim F As New BinaryFile(D, False)
        F.IOInt(Count(OWN))
        For Each SE In Entries.Values.Where(Function(x) Save_Me(x, OWN))
            SE.ReadFields(F)
        Next
        F.Close()
        Return D
    End Function

    Private Function Save_Me(ByVal I As TextEntry, ByVal OWN As Boolean) As Boolean
        If OWN AndAlso Not I.Owned Then Return False
        Return True
    End Function

    Public Function Count(ByVal OWN As Boolean) As Integer
        Dim Return_Value As Integer = 0
        For Each SE In Entries.Values.Where(Function(x) Save_Me(x, OWN))
            Return_Value += 1
        Next
        Return Return_Value
    End Function

    Public Function File_LNG() As String
        Return AppPaths.Dir.LNG & "lng_" & _LNG & ".dat"
    End Function

    Public Function File_EXP(Optional ByVal Backup As Boolean = False) As String
        ' With Backup, the name carries the time down to the hour, so backups saved within the
        ' same hour overwrite each other.
        Return AppPaths.Dir.Data & "lng_" & _LNG & Boolean_Extensions.PickString(Backup, "_backup_" & Now.ToString("yy_MM_dd_HH"), "") & ".dat"
    End Function

    Private Function Res_LNG() As String
        Return "lng_" & _LNG
    End Function

    ' Reads the resource lng_xx, a plain text with one entry a line: "ID", a tab, then the text.
    ' "<NL>" in a text stands for a line break; lines without a tab are comments. The entries are
    ' not owned, so they are never written to the user's own file.
    Private Sub Read_Res()
        Dim S As String = Get_Res_Str(Res_LNG)
        If S Is Nothing Then Exit Sub
        For Each Z In S.Split({vbCrLf, vbLf}, StringSplitOptions.RemoveEmptyEntries)
            If Not Z.Contains(ControlChars.Tab) Then Continue For
            Add(New TextEntry(Bis_First(Z, ControlChars.Tab, False), Ab_First(Z, ControlChars.Tab, True).Replace("<NL>", vbCrLf), False))
        Next
    End Sub


    Public Function ID_Exists(ByVal ID As String) As Boolean
        Return Entries.ContainsKey(ID.ToUpperInvariant)
    End Function

    Public Function ID_Translated(ByVal ID As String) As Boolean
        Return ID_Exists(ID) AndAlso Get_Item(ID).TXT <> ""
    End Function

    Public Function ID_Own(ByVal ID As String) As Boolean
        Return ID_Exists(ID) AndAlso Get_Item(ID).Owned
    End Function

    Public Function ID_Date(ByVal ID As String) As Integer
        If Not ID_Exists(ID) Then Return 0
        Return Get_Item(ID).TIME
    End Function

    Public Function Get_Item(ByVal ID As String) As TextEntry
        If ID Is Nothing OrElse ID = "" OrElse Not Entries.ContainsKey(ID.ToUpperInvariant) Then Return Nothing
        Return Entries(ID.ToUpperInvariant)
    End Function

    ''' <summary>
    ''' The new entry replaces any entry with the same ID. When saving, it goes to the user's file
    ''' and to the hourly backup.
    ''' </summary>
    Public Sub Change_Item(ByVal ID As String, ByVal S As String, ByVal Save_File As Boolean, Optional ByVal Force As Boolean = False)
        Add(New TextEntry(ID, S))

        If Save_File Then
            Save(File_EXP(False), True)
            Save(File_EXP(True), True)
        End If
    End Sub

    Public Function Get_Raw(ByVal ID As String) As String
        If Not ID_Exists(ID) Then Return ""
        Return Get_Item(ID).TXT
    End Function

    Public Overloads Function T(ByVal ID As String, ByVal P() As String) As String
        Return T(ID, If(P Is Nothing, Nothing, P.ToList))
    End Function

    Public Overloads Function T(ByVal ID As String, Optional ByVal P As List(Of String) = Nothing,
                                Optional ByVal Fallback As Boolean = True, Optional ByVal Stack As Integer = 0,
                                Optional ByVal Report_Missing As Boolean = True) As String
        If ID Is Nothing OrElse ID = "" Then Return ""
        ' Stack is this call's own copy, raised here and passed on to the lookups made from
        ' braces, so nesting beyond ten levels returns an empty string.
        If IntHelpers.Post_Inc(Stack) > 10 Then Return ""
        ' An ID that contains quotes is literal text and is returned without them.
        If ID.Contains("""") Then Return Remove(ID, """")

        Dim ID_Bak As String = ID
        If P Is Nothing Then P = New List(Of String)

        ' The last '_' segment of the ID, without _Tip, is added as an extra parameter; a leading
        ' '#' has that segment translated first.
        Dim P_Add As String = Ab_Last(Remove(ID, New String() {"_Tip", "_tip"}), "_"c, False)
        If P_Add.StartsWith("#") Then P_Add = T(Remove(P_Add, "#"))
        P.Add(P_Add)

        Dim SE As TextEntry = Get_Item(ID)
        ' A missing ID is tried again with its last segment cut off, so BTN_Save_3_Tip becomes
        ' BTN_Save__Tip and BTN_Save_3 becomes BTN_Save_.
        If SE Is Nothing AndAlso ID.Contains("_") Then
            Dim Is_Tip As Boolean = Strings.Enthält(ID, "_Tip")
            ID = Remove(ID, New String() {"_Tip", "_tip"})
            ID = Bis_Last(ID, "_"c, False) & "_" & Boolean_Extensions.PickString(Is_Tip, "_Tip", "")
            SE = Get_Item(ID)
        End If

        If SE Is Nothing OrElse SE.TXT = "" Then
            ' A missing or empty entry goes to Sprache_Basis with Fallback off, which ends the
            ' chain there.
            If Fallback Then Return Sprache_Basis.T(ID_Bak, P, False)
            Return ""
        Else
            Dim Return_Value As String = Replace_Klammern(SE.TXT, ID_Bak, P, Stack)

            ' Bare <> markers are numbered in order before the filling, so "Copy <> of <>" with a
            ' and b gives "Copy a of b"; <empty> is removed from the result.
            For I As Integer = 0 To P.Count - 1
                If Strings.Enthält(Return_Value, "<>") Then Replace_Me_Invariant_First(Return_Value, "<>", "<" & CStr(I + 1) & ">")
                Replace_Me(Return_Value, "<" & CStr(I + 1) & ">", P(I))
            Next
            Return Remove(Return_Value, "<empty>")
        End If
    End Function

    ''' <summary>
    ''' Each {id;p1;p2} is replaced by the translation of the lower-cased id, with p1 and p2 as
    ''' parameters; without parameters the caller's list is reused. {me} translates the owning ID
    ''' without _Tip. Missing references here are not reported.
    ''' </summary>
    Public Function Replace_Klammern(ByVal S As String, Optional ByVal Own_ID As String = "", Optional ByVal P As List(Of String) = Nothing, Optional ByVal Stack As Integer = 0) As String
        For Each KL In List_Klammern(S, "{"c, "}"c)
            Dim ID As String = Bis_First(KL, ";"c, False).ToLowerInvariant

            If Ab_First(KL, ";"c, True) <> "" Then
                P = New List(Of String)

                For Each P_Item In Ab_First(KL, ";"c, True).Split(";"c)
                    P.Add(P_Item)
                Next
            End If

            If ID = "me" Then
                Replace_Me(S, "{me}", T(Remove(Own_ID, New String() {"_Tip", "_tip"}), Nothing, True, Stack, False))
            Else
                S = S.Replace("{" & KL & "}", T(ID, P, True, Stack, False))
            End If
        Next
        Return S
    End Function

    Public Shared Function LNG_Resources() As List(Of String) 'Liste der Verfügbaren
        Dim Filenames As New List(Of String)
        ' Languages that have a file in the LNG folder, named by what follows lng_.
        For Each S In List_Files(AppPaths.Dir.LNG, "*.dat", True)
            Filenames.Add(Remove(File_Name(S), "lng_"))
        Next
        Filenames.Sort()
        Return Filenames
    End Function

    Public Shared Function LNG_All() As List(Of String) 'Liste der möglichen
        Dim Sprache_Hinzu As List(Of String) = New List(Of String)
        ' The two-letter ISO codes of all known cultures, each listed once and sorted.
        For Each c_Info As System.Globalization.CultureInfo In Globalization.CultureInfo.GetCultures(Globalization.CultureTypes.AllCultures)
            String_Lists.AddIfUnique(Sprache_Hinzu, c_Info.TwoLetterISOLanguageName, True)
        Next
        Sprache_Hinzu.Sort()
        Return Sprache_Hinzu
    End Function

    ''' <summary>
    ''' Each entry reads name;code, so sorting orders by display name, and callers split off the
    ''' code after the ';'.
    ''' </summary>
    Public Shared Function LNG_Sort(ByVal L As List(Of String)) As List(Of String)
        Dim L_S As New List(Of String)
        For Each S In L
            L_S.Add(LNG_Name(S) & ";" & S)
        Next
        L_S.Sort()
        Return L_S
    End Function

    ''' <summary>
    ''' Counts the entries whose text passes ContainsNoneOf against "" and &lt;empty&gt;;
    ''' LNG_Translated compares these counts.
    ''' </summary>
    Public Function Item_Count() As Integer
        Dim Return_Value As Integer = 0
        For Each SE In Entries.Values
            IntHelpers.IncrementIf(Return_Value, ContainsNoneOf(SE.TXT, New String() {"", "<empty>"}))
        Next
        Return Return_Value
    End Function

End Class

Public Module M_Sprache
    ''' <summary>
    ''' Shortcuts that translate through the global Sprache.
    ''' </summary>
    Public Function Ü(ByVal ID As String, ByVal P As String) As String
        Return Sprache.T(ID, New String() {P})
    End Function

    Public Function Ü(ByVal ID As String, Optional ByVal P As List(Of String) = Nothing) As String
        Return Sprache.T(ID, P)
    End Function

    Public Function Ü(ByVal ID As String, ByVal ParamArray P() As String) As String
        Return Sprache.T(ID, If(P Is Nothing, Nothing, P.ToList))
    End Function

    ''' <summary>
    ''' Loads the given language into a new c_Sprache and returns its entry count as a percentage of
    ''' the base language, capped at 100, so 450 of 500 gives 90.
    ''' </summary>
    Public Function LNG_Translated(ByVal S As String) As Integer
        Dim Sprache_Compare As New c_Sprache(S)
        Return CInt(mathematik.Min(Sprache_Compare.Item_Count / Sprache_Basis.Item_Count * 100, 100))
    End Function
End Module
End Namespace
