' Keeps named groups for machining items and DXF lines: Groups holds the names, and each item or
' grouped line stores a list of indexes into it, one entry per nesting level, with the newest
' level last. GRP_Next appends a name; GRP_Selected or GRP_Create then adds its index to the
' affected entries, and GRP_Aufheben takes the deepest level off the selection. Each of these
' three ends in GRP_Consolidate, which drops names no longer referenced and renumbers the stored
' indexes.
Option Explicit On
Option Strict On
Option Compare Binary

Namespace Calleza
Module _Strings
    Public Axes() As String = {"X", "Y", "Z"}
    Public AxesWithFeedSpeed() As String = {"X", "Y", "Z", "F", "S"}
    ''' <summary>
    ''' Characters that can occur in a written number: digits, both decimal separators and both
    ''' signs.
    ''' </summary>
    Public Numberchars() As Char = {"0"c, "1"c, "2"c, "3"c, "4"c, "5"c, "6"c, "7"c, "8"c, "9"c, "."c, ","c, "+"c, "-"c}
End Module
Module Gruppierungen

    ''' <summary>
    ''' Items and lines store positions in this list, not names, so removing or reordering entries
    ''' outside GRP_Consolidate would make their stored indexes point at the wrong names.
    ''' </summary>
    Public Groups As New List(Of String)

    ''' <summary>
    ''' Old indexes are visited in ascending order, and each occurrence is handed to
    ''' IntHelpers.Replace with GRP_New.Count - 1 as the target. That target never exceeds G, so it
    ''' cannot match an index still to be visited. Example: {A, B, C} with B unused gives targets 0
    ''' and 1 for G = 0 and G = 2, and GRP_New = {A, C}.
    ''' </summary>
    Sub GRP_Consolidate()
        Dim GRP_New As New List(Of String)
        For G As Integer = 0 To Groups.Count - 1
            String_Lists.AddIfTrue(GRP_New, GRP_Used(G), Groups(G))
            For Each _I As MachiningItem In OBJ.Items
                For I As Integer = 0 To _I.Groups.Count - 1
                    IntHelpers.Replace(_I.Groups(I), G, GRP_New.Count - 1)
                Next
            Next
            For Each L As Integer In DXF.Get_Grouped_Line_Indexes()
                With DXF.Lines(L)
                    For I As Integer = 0 To .Groups.Count - 1
                        IntHelpers.Replace(.Groups(I), G, GRP_New.Count - 1)
                    Next
                End With
            Next
        Next
        Groups = GRP_New
    End Sub

    ''' <summary>
    ''' Scans every entry without stopping early; if nothing matches, the function's default value
    ''' False is returned.
    ''' </summary>
    Function GRP_Used(ByVal G As Integer) As Boolean
        For Each _I As MachiningItem In OBJ.Items
            For Each Gr As Integer In _I.Groups
                SetIfTrue(GRP_Used, Gr = G, True)
            Next
        Next
        For Each L As Segment2 In DXF.Get_Grouped_Lines()
            For Each Gr As Integer In L.Groups
                SetIfTrue(GRP_Used, Gr = G, True)
            Next
        Next

    End Function

    ''' <summary>
    ''' Nothing removes repeats, so an item that lists G twice contributes its List_Inseln entries
    ''' twice.
    ''' </summary>
    Function GRP_Get_Items(ByVal G As Integer) As List(Of MachiningItem)
        GRP_Get_Items = New List(Of MachiningItem)
        For Each _I As MachiningItem In OBJ.Items
            For Each _G As Integer In _I.Groups
                If _G = G Then
                    For Each K As MachiningItem In _I.List_Inseln(True)
                        GRP_Get_Items.Add(K)
                    Next
                End If
            Next
        Next

    End Function

    Sub GRP_Select(ByVal G As Integer, ByVal B As Boolean)
        For Each _I As MachiningItem In GRP_Get_Items(G)
            _I.Selected = B
        Next
        For Each L As Integer In DXF.Get_Grouped_Line_Indexes()
            With DXF.Lines(L)
                For Each _G As Integer In .Groups
                    SetIfTrue(.Selected, _G = G, B)
                Next
            End With
        Next
    End Sub

    ''' <summary>
    ''' With two groups, the name ends in 3 and index 2 is returned.
    ''' </summary>
    Function GRP_Next() As Integer
        Groups.Add(Ü("KT_Group") & " " & CStr(Groups.Count + 1))
        GRP_Next = Groups.Count - 1
    End Function

    ''' <summary>
    ''' Returns 0 when nothing selected is grouped; selected lines without a group list are skipped.
    ''' </summary>
    Function GRP_Max_Level() As Integer
        For Each _I As MachiningItem In OBJ.SEL_Items()
            IntHelpers.SetHigher(GRP_Max_Level, _I.Groups.Count)
        Next
        For Each _L As Segment2 In (From x As Segment2 In DXF.Sel_Lines() Where x.Groups IsNot Nothing)
            IntHelpers.SetHigher(GRP_Max_Level, _L.Groups.Count)
        Next
    End Function

    ''' <summary>
    ''' If nothing is selected, the new index is stored nowhere, so consolidating drops the new name
    ''' again.
    ''' </summary>
    Sub GRP_Selected()
        Dim G As Integer = GRP_Next()
        For Each _I As MachiningItem In OBJ.SEL_Items()
            _I.Groups.Add(G)
        Next
        For L As Integer = 0 To DXF.C_Lines - 1
            With DXF.Lines(L)
                If .Selected Then
                    If .Groups Is Nothing Then
                        .Groups = New List(Of Integer)
                    End If
                    .Groups.Add(G)
                End If
            End With
        Next
        GRP_Consolidate()
    End Sub

    ''' <summary>
    ''' Only machining items are touched, not DXF lines; the name is set before consolidation so it
    ''' moves with the index.
    ''' </summary>
    Public Sub GRP_Create(ByVal Start_IDX As Integer, ByVal Name As String, Optional ByVal Sel As Boolean = False)
        Dim B As Integer = GRP_Next()
        For I As Integer = 0 To OBJ.Items.Count - 1
            If (OBJ.Items(I).Selected AndAlso Sel <> False) OrElse I >= Start_IDX Then
                OBJ.Items(I).Groups.Add(B)
            End If
        Next
        Groups(B) = Name
        GRP_Consolidate()
    End Sub

    ''' <summary>
    ''' Only selected entries whose depth equals the deepest level lose their last index. For
    ''' example, selected [0, 3] and [0] give G_Max = 2, so only the first becomes [0].
    ''' </summary>
    Sub GRP_Aufheben()
        For Each _I As MachiningItem In OBJ.SEL_Items()
            _I.Text_ID = ""
        Next
        Dim G_Max As Integer = GRP_Max_Level()
        If G_Max = 0 Then Exit Sub
        For Each _I As MachiningItem In (From x As MachiningItem In OBJ.SEL_Items() Where x.Groups.Count = G_Max)
            _I.Groups.RemoveAt(G_Max - 1)
        Next
        For L As Integer = 0 To DXF.C_Lines - 1
            With DXF.Lines(L)
                If .Selected AndAlso .Groups IsNot Nothing AndAlso .Groups.Count = G_Max Then
                    .Groups.RemoveAt(G_Max - 1)
                End If
            End With
        Next
        GRP_Consolidate()
    End Sub

End Module
End Namespace
