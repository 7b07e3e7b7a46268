' Edits three settings texts, saves them as a ZIP preset (optionally with the tool list files) and
' reads such a preset back into the editors. Control events arrive through the shared
' Global_Events.Change hub and are routed by _C, which keeps the fields in step with the editors
' and starts opening or saving. Showing the dialog fills any empty text from the program's current
' settings files. Saving writes the fields, not the editors.
Namespace Calleza
Public Class dlg_Preset
    Private Sub _L() Handles Me.Load
        ' Removing first stops a repeated Load from subscribing _C twice, which would make it
        ' handle each event twice.
        RemoveHandler Global_Events.Change, AddressOf _C
        AddHandler Global_Events.Change, AddressOf _C
    End Sub
    Private Sub _D() Handles Me.Disposed
        ' Unsubscribing here keeps the shared hub from calling into a dialog that has been
        ' disposed.
        RemoveHandler Global_Events.Change, AddressOf _C
    End Sub
    ''' <summary>
    ''' The bundle: the texts of the CAM, CNC and post-processor settings files as the editors show
    ''' them, and whether the tool lists go with them. It is saved as a ZIP under the settings
    ''' files' own names, so MW_MNU_Setup_Restore (UNZip_Settings) installs it.
    ''' </summary>
    Private Text_CAM As String = "", Text_CNC As String = "", Text_PP As String = ""
    Private Tools As Boolean = False

    Private Sub _C(ByVal e As eInfo)
        If Updating Then Return
        If EV_Filter(e, "PST_") Then Return
        Select Case e.Name
            Case "PST_EDT_CAM" : Text_CAM = e.Text
            Case "PST_EDT_CNC" : Text_CNC = e.Text
            Case "PST_EDT_PP" : Text_PP = e.Text
            Case "PST_CHK_Tools" : Tools = PST_CHK_Tools.Checked
            Case "PST_BTN_Open" : Open_Preset()
            Case "PST_BTN_Save" : Save_Preset()
        End Select
    End Sub

    Private Sub Show_Texts()
        PST_EDT_CAM.Text = Text_CAM
        PST_EDT_CNC.Text = Text_CNC
        PST_EDT_PP.Text = Text_PP
        PST_CHK_Tools.Checked = Tools
    End Sub

    Private Sub Open_Preset()
        If Not DLG_Open(FileFormat.ZIP, "", "", Nothing, False) Then Exit Sub
        ' Tools becomes true again only if the opened ZIP has an entry named like the tool list
        ' file.
        Tools = False
        Using Z = System.IO.Compression.ZipFile.OpenRead(D_Open.FileName)
            For Each E In Z.Entries
                If Strings.Gleich(E.Name, File_Name_Ext(AppPaths.Datei.Tools)) Then Tools = True
                ' Each entry is compared by file name alone against the three settings files. A
                ' settings file missing from the ZIP leaves its text unchanged.
                For Each F In {AppPaths.Datei.Settings_CAM, AppPaths.Datei.Settings_CNC, AppPaths.Datei.Settings_PP}
                    If Not Strings.Gleich(E.Name, File_Name_Ext(F)) Then Continue For
                    Dim T As String
                    Using R As New IO.StreamReader(E.Open, System.Text.Encoding.UTF8)
                        T = R.ReadToEnd
                    End Using
                    If F = AppPaths.Datei.Settings_CAM Then Text_CAM = T
                    If F = AppPaths.Datei.Settings_CNC Then Text_CNC = T
                    If F = AppPaths.Datei.Settings_PP Then Text_PP = T
                Next
            Next
        End Using
        Show_Texts()
    End Sub

    Private Sub Save_Preset()
        If Not DLG_Save(FileFormat.ZIP, "", "", "zip", Nothing) Then Exit Sub
        ' ZipArchiveMode.Create refuses an existing file.
        File_Delete(D_Save.FileName)
        Using Z = System.IO.Compression.ZipFile.Open(D_Save.FileName, System.IO.Compression.ZipArchiveMode.Create)
            ' Each pair holds a settings path and its text. The entry gets only the file name,
            ' which is what Open_Preset matches on.
            For Each FT In {({AppPaths.Datei.Settings_CAM, Text_CAM}), ({AppPaths.Datei.Settings_CNC, Text_CNC}), ({AppPaths.Datei.Settings_PP, Text_PP})}
                ' An emptied editor leaves its file out of the bundle.
                If FT(1).Trim = "" Then Continue For
                Using W As New IO.StreamWriter(Z.CreateEntry(File_Name_Ext(FT(0))).Open, System.Text.Encoding.UTF8)
                    W.Write(FT(1))
                End Using
            Next
            If Tools Then
                ' A missing tool file is skipped. If neither tool file exists, opening the bundle
                ' later finds no tool entry and leaves Tools false.
                For Each F In {AppPaths.Datei.Tools, AppPaths.Datei.Tools_Def(False)}
                    If File_Exists(F) Then System.IO.Compression.ZipFileExtensions.CreateEntryFromFile(Z, F, File_Name_Ext(F))
                Next
            End If
        End Using
    End Sub

    Private Sub _VC(ByVal o As Object, ByVal e As EventArgs) Handles Me.VisibleChanged
        If Me.Visible = False Then Return
        ' Empty parts start from the program's own settings files.
        If Text_CAM = "" Then Text_CAM = Read_Textdatei(AppPaths.Datei.Settings_CAM)
        If Text_CNC = "" Then Text_CNC = Read_Textdatei(AppPaths.Datei.Settings_CNC)
        If Text_PP = "" Then Text_PP = Read_Textdatei(AppPaths.Datei.Settings_PP)
        Show_Texts()
        ControlFactory.Grid_Layout(PST_PNL, "RS", Nothing)
        ControlFactory.U(PST_PNL, 0, 0, -1, -1, TriState.UseDefault, TriState.UseDefault, Nothing, Nothing, "NONE")
        ControlFactory.Adjust_ClientSize(Me, False)
    End Sub
End Class
End Namespace
