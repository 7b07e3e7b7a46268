' Runs a translation editor in which a tree of translation items is built either from an embedded
' resource list or, in import mode, from the imported entries that differ from the current
' language. Commands reach _C as global events, filtered to "TR_" controls. Picking a node by
' mouse or through Find_Translation calls Start_Translation, which sets Current_Node, Current_Tag
' and Current_ID and fills the editors. Save then writes TR_EDT_A back into Sprache under
' Current_ID, so it must run before Current_ID changes. LST_Update rebuilds the tree, then colours
' and filters it. The timer T_Translator keeps the selection on Current_Node.
Option Explicit On

Namespace Calleza
Public Class TranslationDialog

    '//Loading//*****************************************************************************************************************
    '*Start*********************************************************************************************************************


    Private Sub _L() Handles MyBase.Load
        ' Removing before adding keeps exactly one subscription if Load runs again; otherwise _C
        ' would run twice for each event.
        RemoveHandler Global_Events.Change, AddressOf _C
        AddHandler Global_Events.Change, AddressOf _C
        ' The language lists are synced with Sprache and Sprache_Basis before LST_Update, because
        ' the tree, colours and editors all read those two objects.
        Call RW_Config(0)
        Call LST_Update()
        ' LST_Update stops the timer and restarts it at its end, so it is restarted here as well.
        Call Reset(T_Translator, 1000)
        Einstellungen.CAM_Setup_Changed = True
        ' Current_ID is still empty at this point, so the title ends with "ID: " until
        ' Start_Translation rewrites it.
        Me.Text = "Translation / User: " & Hex(Lizenz.Hashcode) & " / ID: " & Current_ID
        ' Designed wider than most screens: it is cut down to the working area of its screen.
        Me.Bounds = Rectangle.Intersect(Me.Bounds, System.Windows.Forms.Screen.FromControl(Me).WorkingArea)
    End Sub

    Private Sub dlg_TR_Shown(ByVal o As Object, ByVal e As EventArgs) Handles Me.Shown
        ' The panel sizes that Layout_Update reads are only final once the form is shown.
        Call Layout_Update()
    End Sub

    Private Sub _VC(ByVal o As Object, ByVal e As EventArgs) Handles Me.VisibleChanged
        ' FormClosing cancels the close and hides the form instead, so hiding is where the
        ' language selection and the current editor text get persisted.
        If Not Me.Visible Then
            Call RW_Config(1)
            Call Save(1)
        End If
    End Sub

    Private Sub dlg_TR_FormClosed(ByVal o As Object, ByVal e As FormClosedEventArgs) Handles Me.FormClosed
        Call RW_Config(1)
    End Sub

    Private Sub TV_Select(ByVal o As Object, ByVal e As System.Windows.Forms.TreeViewEventArgs) Handles TR_TV.AfterSelect
        ' Only mouse selection starts editing. The timer and Find_Translation set SelectedNode in
        ' code, so they do not re-save or reload. Save runs first because Current_ID still holds
        ' the previous item, and its text must be stored before Start_Translation replaces it.
        If e.Action = TreeViewAction.ByMouse Then 'if mouse source
            Call Save(1)
            Call LST_Colorize(TR_TV.Nodes)
            Call Start_Translation(e.Node)
            ' The node Name (its path) is remembered so LST_Update can scroll back to it after a
            ' rebuild.
            Scroll_To = e.Node.Name
        End If
    End Sub

    ''' <summary>
    ''' One handler serves all three splitters, because every editor and panel size is derived from
    ''' their panels.
    ''' </summary>
    Private Sub SplitContainer1_SplitterMoved(ByVal o As Object, ByVal e As SplitterEventArgs) Handles SplitContainer1.SplitterMoved, SplitContainer2.SplitterMoved, SplitContainer3.SplitterMoved
        Call Layout_Update()
    End Sub

    ''' <summary>
    ''' Current_ID is "" when no editable item is selected. Start_Translation sets it from field 1
    ''' of the node Tag.
    ''' </summary>
    Dim Current_Node As TreeNode = Nothing
    Dim Current_ID As String = ""
    Dim Current_Tag As String = ""
    ''' <summary>
    ''' When True, the tree lists only imported differences, TR_EDT_A shows the imported text,
    ''' TR_EDT_C shows the current translation, and Save writes only when forced.
    ''' </summary>
    Dim Import_Mode As Boolean = 0
    Dim Import_Sprache As c_Sprache
    Friend WithEvents T_Translator As New System.Windows.Forms.Timer

    Private Sub _C(ByVal e As eInfo)
        'Quit if within update operation or if relevant for another dialog
        If Updating OrElse EV_Filter(e, "TR_") Then Exit Sub

        'Execute window code
        Select Case e.ControlText
            ' A right click clears every bookmark. A left click toggles the bookmark of the
            ' current node's Name. Removing a bookmark rebuilds the tree, since the bookmark
            ' filter may need to drop the node. Adding one only recolours the tree.
            Case "BOOKMARK"
                If e.Button = Windows.Forms.MouseButtons.Right Then
                    Einstellungen.Bookmarks.Clear()
                    TR_CHK_Bookmarked.Checked = 0
                    Call LST_Update()
                End If
                If e.Button = Windows.Forms.MouseButtons.Left AndAlso Current_Node IsNot Nothing Then
                    If Einstellungen.Bookmarks.Contains(Current_Node.Name) Then
                        Einstellungen.Bookmarks.Remove(Current_Node.Name)
                        Call LST_Update()
                    Else
                        Einstellungen.Bookmarks.Add(Current_Node.Name)
                        Call LST_Colorize()
                    End If
                End If
            Case "CHK" 'FILTER CHK
                ' The checkbox filters exclude each other: all of them, and the text filter, are
                ' cleared, and then only the clicked box takes the state from the event.
                Call Reset_Filters()
                CType(e.Sender, ImageCheckBox).Checked = e.Aktiv
                Call LST_Update()
            Case "FILTER"
                ' Typing a non-empty text filter clears the checkbox filters, the reverse of the
                ' CHK case.
                If TR_EDT_Filter.Text <> "" Then Call ControlFactory.Uncheck(TR_CHK_Bookmarked, TR_CHK_Untranslated, TR_CHK_Changed, TR_CHK_External)
                Call LST_Update()
            Case "SAVE"
                ' Save comes first so the text still in the editor is part of the written file.
                Call Save(1)
                If DLG_Save(FileFormat.DAT, "", "", "", Nothing) Then
                    Sprache.Save(D_Save.FileName, True)
                End If
            Case "OPEN"
                ' The current item and scroll target are cleared before opening, so the old ID is
                ' not saved into the newly read language and the tree starts at its top.
                Current_ID = ""
                Current_Tag = ""
                Scroll_To = ""
                If DLG_Open(FileFormat.DAT, "", "", Nothing, False) Then
                    Call Sprache.Read(New BinaryFile(D_Open.FileName, True, False, False, True))
                    Call LST_Update()
                    Call Sprache.Save(Sprache.File_EXP(False), True)
                End If
            Case "SUBMIT"
                Call Save(1)
                ' Nothing is sent unless Sprache.Count(True) is above zero. The confirmation
                ' appears only when Send_File returns "OK".
                If Sprache.Count(True) > 0 Then
                    If Send_File(Sprache.Save(AppPaths.Dir.Data & "Language_Export_V12.dat", True), Sprache.LNG & "_" & Hex(Lizenz.Hashcode) & ".dat", DecodeSerial("0" & ChrW(&H82) & ":n4" & ChrW(&H82) & "." & ChrW(&H82) & "=" & ChrW(&H82) & ">n1" & ChrW(&H82) & "0" & ChrW(&H82) & "?" & ChrW(&H82) & "8F8n<F>F<FFZ@FBF?FF" & ChrW(&H82) & "?" & ChrW(&H82) & "H" & ChrW(&H82)), "", False) = "OK" Then
                        Call MessageDialog.MSG("MSG_Translation_Submitted", Nothing, True)
                    End If
                End If
            Case "LNG"
                ' The list selection is applied first, then the tree is rebuilt and the current
                ' item is reloaded in the chosen languages.
                Call RW_Config(1)
                Call LST_Update()
                Call Start_Translation(Current_Node)
            Case "COPY"
                ' A left click copies the base text as it is. Any other button copies only what
                ' Structure_Only returns for it.
                If e.Button = Windows.Forms.MouseButtons.Left Then TR_EDT_A.Text = TR_EDT_B.Text Else TR_EDT_A.Text = Structure_Only(TR_EDT_B.Text)
            Case "HELP"
                Call Browser("https://www.cam-software.example/translation.php?")
            Case "OK"
                ' A right click in import mode takes over every imported entry into Sprache. The
                ' forced Save(1, 1) after it writes even in import mode.
                If Import_Mode AndAlso e.Button = Windows.Forms.MouseButtons.Right Then
                    For Each i In Import_Sprache.Entries.Values
                        Call Sprache.Change_Item(i.ID, i.TXT, False, False)
                    Next
                    Call DebugPrint("All changed", "", "", "", "", "", "", "", "", "", "", "")
                End If
                Call Save(1, 1)
                Call LST_Colorize()
                Exit Select
        End Select
    End Sub

    Private Sub Reset_Filters()
        TR_EDT_Filter.Text = ""
        Call ControlFactory.Uncheck(TR_CHK_Bookmarked, TR_CHK_Untranslated, TR_CHK_Changed, TR_CHK_External)
    End Sub

    ''' <summary>
    ''' Maps an editor to the language it shows. Outside import mode, A gives Sprache, B gives
    ''' Sprache_Basis and anything else gives Sprache. In import mode, A gives Import_Sprache, and
    ''' TR_EDT_C falls through to Sprache.
    ''' </summary>
    Private Function LNG(ByVal O) As c_Sprache
        If Import_Mode Then
            If O Is TR_EDT_A Then
                Return Import_Sprache
            ElseIf O Is TR_EDT_B Then
                Return Sprache_Basis
            Else
                Return Sprache
            End If
        Else
            If O Is TR_EDT_A Then
                Return Sprache
            ElseIf O Is TR_EDT_B Then
                Return Sprache_Basis
            Else
                Return Sprache
            End If
        End If
    End Function


    Private Sub AB_C(ByVal o As Object, e As System.EventArgs) Handles TR_EDT_A.Click, TR_EDT_B.Click, TR_EDT_C.Click
        Call Update_Preview(LNG(o))
    End Sub

    Private Sub AB_DC(ByVal o As Object, ByVal e As System.EventArgs) Handles TR_EDT_A.DoubleClick, TR_EDT_B.DoubleClick
        ' Double-clicking a selection that starts with "{" turns the text that Remove leaves into
        ' an "I=" filter, listing every item whose ID contains it.
        Dim ST As String = CType(o, CellEditor).SelectedText
        If ST.StartsWith("{") Then
            ST = Remove(ST, "{", "}")
            TR_EDT_Filter.Text = "I=" & ST
            Call LST_Update()
        End If
    End Sub

    Private Sub K_A(ByVal o As Object, ByVal e As Windows.Forms.KeyEventArgs) Handles TR_EDT_A.KeyUp, TR_EDT_B.KeyUp
        ' Each key release in A stores the text in memory only (Save_File False) and refreshes the
        ' preview. B is never saved, so if its text no longer matches the base raw text the user
        ' is warned. In import mode both editors are ignored.
        If Not Import_Mode Then
            If o Is TR_EDT_A Then
                Call Save(0)
                Call Update_Preview(LNG(o))
            Else
                If Strings.Was_Diff(TR_EDT_B.Text, Sprache_Basis.Get_Raw(Current_ID)) Then
                    Call MessageDialog.MSG("MSG_TR_No_Translation", Nothing, True)
                End If
            End If
        End If
    End Sub

    Private Sub L_ME(ByVal o As Object, ByVal e As System.EventArgs) Handles TR_TV.MouseEnter
        Call Tip_Wrapper.Show("TR_TV", "")
    End Sub

    Private Sub L_ML(ByVal o As Object, ByVal e As System.EventArgs) Handles TR_TV.MouseLeave
        Call Tip_Hide(False)
    End Sub

    Private Sub dlg_TR_FormClosing(ByVal sender As System.Object, ByVal e As System.Windows.Forms.FormClosingEventArgs) Handles Me.FormClosing
        Call Global_Events.Send_Drop_Up()
        ' The form is only hidden unless the whole program is closing, which keeps its state and
        ' triggers the save in _VC.
        e.Cancel = Not Einstellungen.Prog_Is_Closing
        Me.Visible = 0
    End Sub

    ''' <summary>
    ''' LVL is the depth of the previously added line. LVL_Names holds the node text for each depth,
    ''' with indices 0 to LVL_Max, so 21 levels.
    ''' </summary>
    Dim LVL As Int32 = 0
    Dim LVL_Max As Int32 = 20
    Dim LVL_Names(LVL_Max) As String
    Dim Scroll_To As String = ""

    Private Sub LST_Update()
        Call T_Translator.Stop()
        Call TR_TV.BeginUpdate()
        TR_TV.Nodes.Clear()
        LVL = 0

        If Import_Mode Then
            'Compare language imports and allow translation if language DBs are different
            For Each i In Import_Sprache.Entries.Values
                Dim CURR_Val As TextEntry = Sprache.Get_Item(i.ID)
                ' Only imported entries that are new, or whose text differs from the current
                ' language, are listed. The tag "ID;ID" puts the ID in field 1, as LST_Colorize
                ' and Node_Filter expect.
                If CURR_Val Is Nothing OrElse i.TXT <> CURR_Val.TXT Then
                    If i.TXT <> "<empty>" Then Call LST_Add(LVL, i.ID, i.ID, i.ID & ";" & i.ID)
                End If
            Next
        Else
            ' Each resource line is "tabs + text;ID;flags", and anything from "(" on is a comment.
            ' For example, a line of one tab plus "Mill;MILL_ID;E" gives TXT "Mill", ID "MILL_ID"
            ' and level 1.
            Dim TRS As List(Of String) = Split_Str(My.Resources._Translations, vbCrLf, False, False)
            TRS = TRS.Where(Function(x) Bis_First(x, "("c, False).Trim() <> "").ToList() 'remove commented out and empty lines
            'Translation itemlist: String format: LEVEL/NAME/ID/flags
            For i As Int32 = 0 To TRS.Count - 1
                Dim L As String = Bis_First(TRS(i), "("c, False).TrimEnd()
                Dim TXT As String = SplitPart(L, 0, ";"c, "").Trim()
                Dim ID As String = SplitPart(L, 1, ";"c, "")
                ' Items flagged E get the text "<empty>" in both languages.
                If Any_Para(L, "E", ";") Then
                    Sprache.Change_Item(ID, "<empty>", False, False)
                    Sprache_Basis.Change_Item(ID, "<empty>", False, False)
                End If
                Dim NewLVL As Int32 = Count_Start_Tabs(L)
                ' Indentation may deepen by only one level at a time, so LST_Add always finds a
                ' parent path. After level 1, a line with three tabs is treated as level 2.
                If NewLVL > LVL + 1 Then
                    Call DebugPrint("Fehlerhafte Einrückung:", ID, "", "", "", "", "", "", "", "", "", "")
                    NewLVL = LVL + 1
                End If
                ' An E line is added only when the next line is indented deeper, so it appears as
                ' a group header and never as a leaf.
                If Not Any_Para(L, "E", ";") OrElse (i < TRS.Count - 1 AndAlso Count_Start_Tabs(TRS(i + 1)) > NewLVL) Then
                    Call LST_Add(NewLVL, ID, TXT, L)
                End If
                LVL = NewLVL
            Next
            Call LST_Colorize()
            ' With no filter active, the tree collapses to the first root. With any filter, it is
            ' expanded so the remaining matches are visible.
            If TR_EDT_Filter.Text = "" AndAlso Not (TR_CHK_Bookmarked.Checked OrElse TR_CHK_Untranslated.Checked OrElse TR_CHK_Changed.Checked OrElse TR_CHK_External.Checked) Then
                Call LST_Overview()
            Else
                Call TR_TV.ExpandAll() 'Alle nur aufklappen, wenn gefiltert
            End If
            Call LST_Filter()
        End If

        Call TR_TV.EndUpdate()

        If TR_TV.Nodes.Count = 0 Then Exit Sub

        ' Nodes are recreated on every rebuild, so the remembered position is found again by Name
        ' across all depths.
        If Scroll_To <> "" Then
            Dim FOD_Node As TreeNode = TR_TV.Nodes.Find(Scroll_To, True).FirstOrDefault
            If FOD_Node IsNot Nothing Then TR_TV.TopNode = FOD_Node
        Else
            If TR_TV.Nodes IsNot Nothing AndAlso TR_TV.Nodes.Count >= 0 Then TR_TV.TopNode = TR_TV.Nodes(0)
        End If
        Call Reset(T_Translator, 1000)
    End Sub

    Private Sub LST_Overview()
        Call TR_TV.CollapseAll()
        If TR_TV.Nodes IsNot Nothing AndAlso TR_TV.Nodes.Count > 0 Then TR_TV.Nodes(0).Expand()
    End Sub

    Private Sub LST_Add(ByVal Level As Int32, ByVal ID As String, ByVal TXT As String, ByVal Tag As String)
        ' Spaces become underscores, and the texts of depths 0 to Level are joined with ";" to
        ' form the node Name. For example, "Tools", "Mill", "Depth cut" gives
        ' "Tools;Mill;Depth_cut", whose parent is the first node named "Tools;Mill".
        LVL_Names(Level) = Strings.Replace(TXT, {" "}, {"_"})
        Dim TRP As String = Verketten(LVL_Names, ";", False, 0, Level - 1)
        Dim TRC As String = Verketten(LVL_Names, ";", False, 0, Level)

        'Translator:
        Dim Parent As Object = TR_TV.Nodes.Find(TRP, True).FirstOrDefault
        ' Late binding lets either the TreeView or a TreeNode act as parent, since both have
        ' Nodes. When no parent is found, the node goes to the root.
        If Parent Is Nothing Then Parent = TR_TV
        Call Parent.Nodes.Add(New TreeNode(TXT) With {.Name = TRC, .Tag = Tag})
    End Sub

    ''' <summary>
    ''' Colours are applied in increasing priority. No ID gives black. Translated gives green or
    ''' orange, depending on ID_Own. Untranslated gives crimson. The E flag overrides these with
    ''' light gray, and a bookmark overrides everything with white on crimson.
    ''' </summary>
    Private Sub LST_Colorize(Optional ByVal L As TreeNodeCollection = Nothing)
        If L Is Nothing Then L = TR_TV.Nodes
        For Each i As TreeNode In L
            Dim ID As String = SplitPart(i.Tag, 1, ";"c, "")
            If ID = "" Then
                i.ForeColor = Color.Black
            Else
                If Sprache.ID_Translated(ID) Then
                    i.ForeColor = PickColor(Sprache.ID_Own(ID), Color.Green, Color.Orange)
                Else
                    i.ForeColor = Color.Crimson
                End If
            End If
            If SplitPart(i.Tag, 2, ";"c, "") = "E" Then i.ForeColor = Color.LightGray
            If Einstellungen.Bookmarks.Contains(i.Name) Then
                i.ForeColor = Color.White
                i.BackColor = Color.Crimson
            End If
            Call LST_Colorize(i.Nodes)
        Next
    End Sub

    ''' <summary>
    ''' Searches depth-first and returns the first node whose Tag field 1 matches S by
    ''' Strings.Gleich, or Nothing.
    ''' </summary>
    Private Function LST_Search(ByVal S As String, Optional ByVal L As TreeNodeCollection = Nothing) As TreeNode
        If L Is Nothing Then L = TR_TV.Nodes

        For Each i As TreeNode In L
            If Strings.Gleich(SplitPart(i.Tag.ToString(), 1, ";"c, ""), S) Then Return i
            Dim SubN As TreeNode = LST_Search(S, i.Nodes)
            If SubN IsNot Nothing Then Return SubN
        Next

        Return Nothing
    End Function

#Region "LST_Filter"
    ''' <summary>
    ''' "I=" tests the ID, "C=" tests Tag field 0 (the indented text), and "T=" tests the raw text
    ''' of either language. Without a prefix, a match anywhere in the Tag or in either language's
    ''' raw text passes. A failed unprefixed match falls through to the checkbox tests.
    ''' </summary>
    Private Function Node_Filter(Node As TreeNode) As Boolean
        'Translation filters:
        'I=ID
        'T=Text

        If TR_EDT_Filter.Text <> "" Then
            If TR_EDT_Filter.Text.ToUpperInvariant().StartsWith("I=") Then
                Return Strings.Enthält(SplitPart(Node.Tag.ToString(), 1, ";"c, ""), TR_EDT_Filter.Text.Substring(2).Trim())
            ElseIf TR_EDT_Filter.Text.ToUpperInvariant().StartsWith("C=") Then
                Return Strings.Enthält(SplitPart(Node.Tag.ToString(), 0, ";"c, ""), TR_EDT_Filter.Text.Substring(2).Trim())
            ElseIf TR_EDT_Filter.Text.ToUpperInvariant().StartsWith("T=") Then
                Return Strings.Enthält(Sprache.Get_Raw(SplitPart(Node.Tag.ToString(), 1, ";"c, "")), TR_EDT_Filter.Text.Substring(2).Trim()) OrElse Strings.Enthält(Sprache_Basis.Get_Raw(SplitPart(Node.Tag.ToString(), 1, ";"c, "")), TR_EDT_Filter.Text.Substring(2).Trim())
            Else
                If Strings.Enthält(Node.Tag.ToString(), TR_EDT_Filter.Text) Then
                    Return 1
                ElseIf Strings.Enthält(Sprache.Get_Raw(SplitPart(Node.Tag.ToString(), 1, ";"c, "")), TR_EDT_Filter.Text) OrElse Strings.Enthält(Sprache_Basis.Get_Raw(SplitPart(Node.Tag.ToString(), 1, ";"c, "")), TR_EDT_Filter.Text) Then
                    Return 1
                End If
            End If
        End If

        If TR_CHK_Bookmarked.Checked Then
            For Each bmID As String In Einstellungen.Bookmarks
                ' The Name is a path, so a bookmark on a group also passes every node beneath it.
                If Node.Name.Contains(bmID) Then Return 1
            Next
        End If

        'Find all nodes with translation/untranslation property:
        Dim ID As String = SplitPart(Node.Tag, 1, ";"c, "")
        If ID = "" Then
            Return 0
        ElseIf TR_CHK_Untranslated.Checked Then
            Return Not Sprache.ID_Translated(ID)
        ElseIf TR_CHK_External.Checked Then
            Return Not Sprache.ID_Own(ID)
        ElseIf TR_CHK_Changed.Checked Then
            ' "Changed" means the translation is dated earlier than the base-language entry.
            Return Sprache.ID_Date(ID) < Sprache_Basis.ID_Date(ID)
        End If
    End Function

    Private Sub LST_Filter(Optional ByVal L As TreeNodeCollection = Nothing)
        If L Is Nothing Then L = TR_TV.Nodes
        If TR_EDT_Filter.Text <> "" OrElse TR_CHK_Bookmarked.Checked OrElse TR_CHK_Untranslated.Checked OrElse TR_CHK_Changed.Checked OrElse TR_CHK_External.Checked Then
            ' Iterating backwards lets RemoveAt drop a node without shifting the indices still to
            ' be visited. A node stays if it passes or has any passing descendant, and only kept
            ' nodes are filtered further down.
            For i As Int32 = L.Count - 1 To 0 Step -1
                ' The light blue highlight marks direct matches, except under the bookmark and
                ' external filters.
                If Node_Filter(L(i)) AndAlso Not (TR_CHK_Bookmarked.Checked OrElse TR_CHK_External.Checked) Then L(i).BackColor = Color.LightBlue
                If Not Node_Filter(L(i)) AndAlso Not Node_Contains_Filtered_Subnode(L(i).Nodes, TR_EDT_Filter.Text) Then
                    L.RemoveAt(i)
                Else
                    Call LST_Filter(L(i).Nodes)
                End If
            Next
        End If
    End Sub

    ''' <summary>
    ''' Returns True as soon as any descendant, at any depth, passes Node_Filter.
    ''' </summary>
    Public Function Node_Contains_Filtered_Subnode(ByVal Nodes As TreeNodeCollection, ByVal S As String) As Boolean
        For i As Int32 = Nodes.Count - 1 To 0 Step -1
            If Node_Filter(Nodes(i)) OrElse Node_Contains_Filtered_Subnode(Nodes(i).Nodes, S) Then Return 1
        Next
    End Function


#End Region

    Private Sub Update_Preview(ByVal LNG As c_Sprache)
        If LNG IsNot Nothing Then
            Dim Pre_Text As String = ""
            'Check for __some__ placeholder errors
            Dim T_Org As List(Of String) = List_Klammern(Sprache_Deutsch.Get_Raw(Current_ID), "<"c, ">"c)
            Dim T_Trs As List(Of String) = List_Klammern(Sprache.Get_Raw(Current_ID), "<"c, ">"c)
            For Each BR As String In T_Org
                If Not T_Trs.Contains(BR) Then
                    Pre_Text &= "[<<][-][br]" & "Variable placeholder ""<" & BR & ">"" is missing!" & vbCrLf & "[-][b]Please make sure to include all ""<>"" brackets..." & "[]" & vbCrLf
                End If
            Next

            T_Org = List_Klammern(Sprache_Deutsch.Get_Raw(Current_ID), "{"c, "}"c)
            T_Trs = List_Klammern(Sprache.Get_Raw(Current_ID), "{"c, "}"c)
            For Each BR As String In T_Trs
                ' Every "{}" placeholder in the translation must occur in the original, except
                ' "me" in any letter case.
                If Not BR.ToLowerInvariant() = "me" AndAlso Not T_Org.Contains(BR) Then
                    Pre_Text &= "[<<][-][br]" & "Text placeholder ""{" & BR & "}"" is not valid!" & vbCrLf & "[-][b]Please do not translate the text inside the ""{}"" brackets..." & "[]" & vbCrLf
                End If
            Next

            If Pre_Text <> "" Then Pre_Text = vbCrLf & vbCrLf & Separatorline & vbCrLf & "[b]Please note the following translation issues:" & "[]" & vbCrLf & Pre_Text
            ' The preview shows the previewed language's rendered text, followed by the list of
            ' issues when there is one.
            TR_Preview.DocumentText = LNG.T(Current_ID, AC_STR(20, "P", 1, "0", "")).Trim & Pre_Text
        Else
            TR_Preview.DocumentText = ""
        End If
    End Sub

    Private Sub Save(Optional ByVal Save_File As Boolean = 1, Optional ByVal Force As Boolean = 0)
        ' In import mode, only forced saves write the editor text. Save_File is passed on to
        ' Change_Item.
        If Not Import_Mode OrElse Force Then
            Call Sprache.Change_Item(Current_ID, TR_EDT_A.Text, Save_File, Force)
        End If
    End Sub

    Public Sub RW_Config(ByVal R As Boolean)
        Call ControlFactory.S(TR_LST_TO, Sprache.LNG, R)
        Call ControlFactory.S(TR_LST_FROM, Sprache_Basis.LNG, R)
    End Sub

    Private Sub T_Translator_T(ByVal o As Object, ByVal e As EventArgs) Handles T_Translator.Tick
        ' While a real item is being edited, the tree's selection and top row are pulled back to
        ' Current_Node whenever they differ.
        If Current_Node IsNot Nothing AndAlso Current_ID <> "" AndAlso TR_TV.SelectedNode IsNot Current_Node Then
            TR_TV.SelectedNode = Current_Node
            TR_TV.TopNode = Current_Node
        End If
    End Sub

    Public Sub Find_Translation(ByVal ST As String)
        ' Only the part before the first ";" is used as the ID.
        ST = Bis_First(ST, ";"c, False) 'Format: LANG;ID;CALLEZA;Hashcode
        Call Reset_Filters()
        If Not Me.Visible Then Me.Visible = True
        TR_TV.Focus()
        ' Filters are cleared and every node expanded so the found node can be made visible.
        ' LST_Search itself also searches collapsed nodes.
        Call TR_TV.ExpandAll()

        'Line: (Level + Name) / ID / English / Flags
        Current_Node = LST_Search(ST, Nothing)
        If Current_Node IsNot Nothing Then
            TR_TV.SelectedNode = Current_Node
            TR_TV.TopNode = Current_Node
            Call Start_Translation(Current_Node)
        Else
            Call DebugPrint("No node for this translation item found!", "", "", "", "", "", "", "", "", "", "", "")
        End If
    End Sub

    Public Sub Start_Translation(ByVal Node As TreeNode)
        Current_Node = Node
        ' With Nothing, the previous Tag and ID stay in place, so the LNG command can reload the
        ' same item in other languages.
        If Node IsNot Nothing Then
            Current_Tag = Node.Tag
            Current_ID = SplitPart(Current_Tag, 1, ";"c, "")
        End If
        ' Flag E in Tag field 2 marks a group header with no text, so editing is refused.
        If SplitPart(Current_Tag, 2, ";"c, "") = "E" Then
            Current_ID = "" 'Empty node selected
            Call MessageDialog.MSG("MSG_TR_Empty", Nothing, True)
        End If

        If Current_ID = "" Then
            TR_EDT_A.Text = ""
            TR_EDT_B.Text = ""
            TR_EDT_C.Text = ""
            Call Update_Preview(Nothing)
        Else
            If Import_Mode Then
                TR_EDT_A.Text = Import_Sprache.Get_Raw(Current_ID)
                TR_EDT_B.Text = Sprache_Basis.Get_Raw(Current_ID)
                TR_EDT_C.Text = Sprache.Get_Raw(Current_ID)
            Else
                TR_EDT_A.Text = Sprache.Get_Raw(Current_ID)
                TR_EDT_B.Text = Sprache_Basis.Get_Raw(Current_ID)
            End If
            ' The preview shows the base-language rendering right after loading, until an editor
            ' is clicked or typed in.
            Call Update_Preview(Sprache_Basis)
            Me.Text = "Translation / User: " & Hex(Lizenz.Hashcode) & " / ID: " & Current_ID
        End If
    End Sub

    '*Layout*******************************************************************************************************************
    '//Layout Methods and Events//************************************************************************************************

    Private Sub Layout_Update()
        Call ControlFactory.Grid_Layout(TR_PNL_L, "RS;FILL_WIDTH", Nothing)
        TR_PNL_L.Location = New System.Drawing.Point(0, TR_PNL_L.Parent.Bottom - TR_PNL_L.Height - 2 * ControlFactory.Rand())
        Call ControlFactory.Grid_Layout(TR_PNL_M_O, "RS;FILL_WIDTH", Nothing)
        Call ControlFactory.Grid_Layout(TR_PNL_M_U, "RS;FILL_WIDTH", Nothing)

        TR_EDT_A.Location = New System.Drawing.Point(TR_PNL_M_O.Left, TR_PNL_M_O.Bottom + 5)
        TR_EDT_A.Size = New System.Drawing.Size(TR_PNL_M_O.Width, SplitContainer3.Panel1.Height - TR_PNL_M_O.Height - 15)

        TR_EDT_B.Location = New System.Drawing.Point(TR_PNL_M_U.Left, TR_PNL_M_U.Bottom + 5)
        ' In import mode, B takes half its height so TR_EDT_C fits below it.
        TR_EDT_B.Size = New System.Drawing.Size(TR_PNL_M_U.Width, CInt((SplitContainer3.Panel2.Height - TR_PNL_M_U.Height - 15) / PickInt(Import_Mode, 2, 1)))
        TR_EDT_B.BackColor = Color.LightGray

        If Import_Mode Then
            TR_EDT_C.Visible = 1
            TR_EDT_C.Location = New System.Drawing.Point(TR_PNL_M_U.Left, TR_EDT_B.Bottom + 5)
            TR_EDT_C.Size = New System.Drawing.Size(TR_PNL_M_U.Width, TR_EDT_B.Bottom - TR_PNL_M_U.Height - 15)
            TR_EDT_C.BackColor = Color.LightGray
        Else
            TR_EDT_C.Visible = 0
        End If

        TR_TV.Location = New System.Drawing.Point(TR_BTN_Bookmark.Left, 5)
        ' The tree spans the width of TR_BTN_Bookmark and ends above TR_PNL_L, which is placed at
        ' the bottom first.
        TR_TV.Size = New System.Drawing.Size(TR_BTN_Bookmark.Width, TR_PNL_L.Top - ControlFactory.Rand())
    End Sub

#Region "Overview"
    Private Sub TR_TV_MouseClick(sender As Object, e As MouseEventArgs) Handles TR_TV.MouseClick
        ' A right click clears only the text filter, rebuilds the tree and collapses it to the
        ' overview.
        If e.Button = MouseButtons.Right Then
            'Reset filters
            TR_EDT_Filter.Text = ""
            Call LST_Update()
            Call LST_Overview()
        End If
    End Sub
#End Region

End Class
End Namespace
