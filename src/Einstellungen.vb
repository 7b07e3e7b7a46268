Namespace Calleza
''' <summary>
''' Program settings. Setup_CAM keeps them in "Settings CAM.txt"; State_CAM keeps the window,
''' the recent files and the update check in "State CAM.txt". The CNC units belong to the
''' post-processor settings (PostProcessor.SyncSettings).
''' </summary>
Public Module Einstellungen
    Public Length_Calleza As Unit2 = Unit2.mm
    Public Length_CNC As Unit2 = Unit2.mm
    ''' <summary>
    ''' Ask makes the import show dlg_Unit until "Remember" stores a unit here.
    ''' </summary>
    Public Length_DXF As Unit2 = Unit2.Ask
    Public Length_STL As Unit2 = Unit2.Ask
    Public Feed_Calleza As Unit2 = Unit2.mm_min
    Public Feed_CNC As Unit2 = Unit2.mm_min
    Public Feed_Vc As Unit2 = Unit2.m_min
    Public Unit_Spandicke As Unit2 = Unit2.mm

    ''' <summary>
    ''' "" until a preset is chosen; Programming then asks for one first.
    ''' </summary>
    Public Steuerungspreset As String = ""
    Public Sicherheitshöhe As Double = 5
    Public Startstrategie As SafeZone = SafeZone.Safe_Zero
    Public Endstrategie As SafeZone = SafeZone.Above_Zero
    Public Gleichlauf As Boolean = True
    Public Z0_Unten As Boolean = False
    Public DXF_Editor As String = ""
    Public Def_Anbindungslänge As Double = 5
    Public Bookmarks As New List(Of String)

    ''' <summary>
    ''' Set by the setup dialogs. Setup_CAM and PostProcessor.SyncSettings write only when it is
    ''' set.
    ''' </summary>
    Public CAM_Setup_Changed As Boolean = False
    Public Prog_Is_Closing As Boolean = False
    ''' <summary>
    ''' The hint for manual operation is shown once, then cleared.
    ''' </summary>
    Public OM_Manual_Info As Boolean = True

    ''' <summary>
    ''' Most recent first, at most 10 entries.
    ''' </summary>
    Public File_List As New List(Of String)

    ''' <summary>
    ''' R True reads, False writes. D "" means the program's own settings file.
    ''' </summary>
    Public Sub Setup_CAM(R As Boolean, D As String)
        ' Reading always runs; writing only when Dont_Save is off and CAM_Setup_Changed is set.
        If Not (R OrElse Not Dont_Save AndAlso CAM_Setup_Changed) Then Exit Sub
        If D = "" Then D = AppPaths.Datei.Settings_CAM
        Dim S As New c_Setting(D, R, "", "", False)
        If Not S.CheckType("CAM Settings") Then Exit Sub
        With S
            .ReadWriteString(Sprache.LNG, "Language")
            .ReadWriteString(Sprache_Basis.LNG, "Base language")
            .ReadWriteDouble(ScaleFactor, "Scale factor", 0.8, 5, False)
            .ReadWriteBool(Tips_Hide, "Hide tooltips")
            .ReadWriteString(DXF_Editor, "DXF editor")
            .ReadWriteEnum(Length_Calleza, "Length unit", c_Units.U_Längen, Unit2.mm)
            .ReadWriteEnum(Length_DXF, "Length unit DXF", c_Units.U_Ask_Längen, Unit2.Ask)
            .ReadWriteEnum(Length_STL, "Length unit STL", c_Units.U_Ask_Längen, Unit2.Ask)
            .ReadWriteEnum(Feed_Calleza, "Feed unit", c_Units.U_Vorschub, Unit2.mm_min)
            .ReadWriteEnum(Feed_Vc, "Cutting speed unit", c_Units.U_Vorschub, Unit2.m_min)
            .ReadWriteEnum(Unit_Spandicke, "Chip thickness unit", c_Units.U_Spandicken, Unit2.mm)
            .ReadWriteString(Steuerungspreset, "Controller preset")
            .ReadWriteDouble(Sicherheitshöhe, "Clearance", 0, 1000, False)
            .ReadWriteEnum(Startstrategie, "Start strategy", Nothing, Nothing)
            .ReadWriteEnum(Endstrategie, "End strategy", Nothing, Nothing)
            .ReadWriteBool(Gleichlauf, "Climb milling")
            .ReadWriteBool(Z0_Unten, "Z0 at bottom")
            .ReadWriteDouble(Def_Anbindungslänge, "Tab length", 0, Double.MaxValue, False)
            .ReadWriteStringList(Bookmarks, "Bookmarks")

            ToolListOptions.SerializeOptions(S)
            DowelSettings.Save(S)

            .Comment("")
            .Comment("Tool list columns")
            For Each T As TechParameter In Tool_Init.TP
                If T.Can_Hide Then .ReadWriteBool(T.Show, "Show " & T.Kind.ToString)
            Next
            .Save()
        End With
    End Sub

    ''' <summary>
    ''' R True reads, False writes "State CAM.txt".
    ''' </summary>
    Public Sub State_CAM(R As Boolean)
        Dim S As New c_Setting(AppPaths.Datei.State_CAM, R, "", "", False)
        Bildschirm.IO_Screen(S)
        ' "|" cannot occur in a file path.
        S.ReadWriteStringList(File_List, "Recent files", "|")
        S.IO_Date(Update.Last_Version_Check, "Last update check")
        S.ReadWriteBool(OM_Manual_Info, "Manual operation info")
        S.Save()
    End Sub

    ''' <summary>
    ''' Moves D to the front of File_List, keeps 10 entries and rebuilds the menu under
    ''' MW_MNU_Last_Files. D "" only rebuilds the menu. Each item carries its list index as
    ''' CaptionText, which comes back as ControlText when it is clicked.
    ''' </summary>
    Public Sub Update_Recent_File_List(D As String)
        If D <> "" Then
            File_List.RemoveAll(Function(x) Strings.Gleich(x, D))
            File_List.Insert(0, D)
        End If
        If File_List.Count > 10 Then File_List.RemoveRange(10, File_List.Count - 10)

        With mw.MW_MNU_Last_Files.DropDownItems
            ' The old items are disposed, which takes them off the global Translate event.
            Dim Old_Items = .Cast(Of ToolStripItem).ToList()
            .Clear()
            For Each OI In Old_Items : OI.Dispose() : Next
            For I = 0 To File_List.Count - 1
                ' The path in quotes is shown as it is, without translation.
                .Add(New TipMenuItem("MW_MNU_Recent_File", CStr(I), Chr(34) & File_List(I) & Chr(34)))
            Next
        End With
    End Sub
End Module
End Namespace
