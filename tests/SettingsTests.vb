Imports System.IO
Imports Calleza

Public Class SettingsTests
    <Fact> Public Sub SetupCamWritesAndReadsBack()
        ProgramStart.Ensure()
        Dim D As String = Path.Combine(ProgramStart.Temp_Dir(), "Settings CAM.txt")
        Dim Old As Double = Einstellungen.Sicherheitshöhe
        Try
            Einstellungen.Sicherheitshöhe = 12.5
            Einstellungen.Gleichlauf = False
            Einstellungen.CAM_Setup_Changed = True
            Setup_CAM(False, D)
            Einstellungen.Sicherheitshöhe = 0
            Einstellungen.Gleichlauf = True
            Setup_CAM(True, D)
            Assert.Equal(12.5, Einstellungen.Sicherheitshöhe)
            Assert.False(Einstellungen.Gleichlauf)
        Finally
            Einstellungen.Sicherheitshöhe = Old
            Einstellungen.Gleichlauf = True
        End Try
    End Sub

    <Fact> Public Sub SetupCamWritesNothingUnchanged()
        ' Writes follow the post-processor's guard: unchanged settings are not written.
        ProgramStart.Ensure()
        Dim D As String = Path.Combine(ProgramStart.Temp_Dir(), "Settings CAM.txt")
        Einstellungen.CAM_Setup_Changed = False
        Setup_CAM(False, D)
        Assert.False(File.Exists(D))
    End Sub

    <Fact> Public Sub CamSettingsFileOpenedAsAFileIsImported()
        ' Open_File takes a text file with a "Setting type=" line to Import_Settings, which loads
        ' CAM settings and keeps them in the program's own settings file.
        Fresh()
        Dim D As String = Path.Combine(ProgramStart.Temp_Dir(), "Exported CAM.txt")
        Dim Old As Double = Einstellungen.Sicherheitshöhe
        Try
            Einstellungen.Sicherheitshöhe = 17.5
            Einstellungen.CAM_Setup_Changed = True
            Setup_CAM(False, D)
            Assert.Contains("Setting type=CAM Settings", File.ReadAllText(D))
            Einstellungen.Sicherheitshöhe = 3
            W.Open_File(D)
            Assert.Equal(17.5, Einstellungen.Sicherheitshöhe)
            Einstellungen.Sicherheitshöhe = 3
            Setup_CAM(True, "")
            Assert.Equal(17.5, Einstellungen.Sicherheitshöhe)
            Assert.Equal("", Pending_Message())
        Finally
            Einstellungen.Sicherheitshöhe = Old
            Einstellungen.CAM_Setup_Changed = True
            Setup_CAM(False, "")
            ' Open_File blocks the mouse for half a second; the next job's clicks come later.
            Mausblock = Date.MinValue
        End Try
    End Sub

    <Fact> Public Sub FontFromASettingsFileEngravesItsOwnStrokes()
        Fresh()
        ' Beside the settings file, as a file dialog gives it: a template with one "A" cell (Grid 100)
        ' holding a caret, one polyline on layer FONT.
        Dim D As String = ProgramStart.Temp_Dir()
        File.WriteAllText(Path.Combine(D, "template.dxf"), "0" & vbLf & "SECTION" & vbLf & "2" & vbLf & "HEADER" & vbLf & "9" & vbLf & "$INSUNITS" & vbLf & "70" & vbLf & "4" & vbLf & "0" & vbLf & "ENDSEC" & vbLf &
            "0" & vbLf & "SECTION" & vbLf & "2" & vbLf & "ENTITIES" & vbLf & "0" & vbLf & "TEXT" & vbLf & "8" & vbLf & "0" & vbLf & "10" & vbLf & "0" & vbLf & "20" & vbLf & "0" & vbLf & "40" & vbLf & "5" & vbLf & "1" & vbLf & "A (65)" & vbLf &
            "0" & vbLf & "LWPOLYLINE" & vbLf & "8" & vbLf & "FONT" & vbLf & "90" & vbLf & "3" & vbLf & "70" & vbLf & "0" & vbLf & "10" & vbLf & "20" & vbLf & "20" & vbLf & "20" & vbLf & "10" & vbLf & "40" & vbLf & "20" & vbLf & "60" & vbLf & "10" & vbLf & "60" & vbLf & "20" & vbLf & "20" & vbLf &
            "0" & vbLf & "ENDSEC" & vbLf & "0" & vbLf & "EOF" & vbLf)
        File.WriteAllText(Path.Combine(D, "Test Stroke.txt"), "Setting type=Font" & vbLf & "Name=Test Stroke" & vbLf & "Template=template.dxf" & vbLf & "Grid=100" & vbLf & "Font Layer=FONT" & vbLf & "Space=30" & vbLf)
        Try
            W.Open_File(Path.Combine(D, "Test Stroke.txt"))
            Fresh()
            Mausblock = Date.MinValue
            AM_Start(MachiningMode.Text)
            Click(50, 50)
            ' The row the font list shows for it, picked as the user picks it.
            W.MW_LST_Text_Font.Update_Liste()
            Dim Row As String = W.MW_LST_Text_Font.ItemList.Zeilen.Select(Function(Z) CStr(Z.Zellen(0).Data)).Single(Function(T) T.Contains("Test Stroke"))
            Command(W.MW_LST_Text_Font, 0, Row)
            TXT.Add_Str("A")
            ' The caret's three points, one open stroke, not a system font's outline.
            Assert.Equal(3, TXT.Text(0).Bögen.Single().Arcs.Count)
        Finally
            File.Delete(AppPaths.Dir.Fonts & "Test Stroke.dat")
            Schrift = New _Schrift(True)
            TXT = Nothing
        End Try
    End Sub

    <Fact> Public Sub FileNameAndFolderAreCutAtEitherSeparator()
        Assert.Equal("part", File_Name("/home/cam/part.dxf"))
        Assert.Equal("part", File_Name("C:\cam\part.dxf"))
        Assert.Equal("/home/cam/", File_Dir("/home/cam/part.dxf"))
        Assert.Equal("C:\cam\", File_Dir("C:\cam\part.dxf"))
    End Sub

    <Fact> Public Sub DowelDialogValuesAreKeptInTheCamSettings()
        Fresh()
        Dim D As String = Path.Combine(ProgramStart.Temp_Dir(), "Settings CAM.txt")
        Dim F As dlg_Dowel = DefaultForms.Form(Of dlg_Dowel)()
        Try
            Einstellungen.CAM_Setup_Changed = False
            Command(W.MW_MNU_Dowel)
            F.DW_LST_Tool_Top.Set_Tag_S(TLS.Tool)
            ' As a preset of the dialog sets it.
            DowelSettings.PocketLength = 12
            ' OK keeps the values (the window idle); the main window's closing writes them, the next start reads them.
            Updating = False
            Press(F.DW_BTN_OK)
            Setup_CAM(False, D)
            DowelSettings.Tool_Top = "" : DowelSettings.PocketLength = 0
            Setup_CAM(True, D)
            Assert.Equal(TLS.Tool, DowelSettings.Tool_Top)
            Assert.Equal(12, DowelSettings.PocketLength)
        Finally
            F.Visible = False
            DowelSettings.Tool_Top = "" : DowelSettings.PocketLength = 0
        End Try
    End Sub

    <Fact> Public Sub DowelPresetAddedAndChosenAgainKeepsPocketAndDrill()
        Fresh()
        Dim F As dlg_Dowel = DefaultForms.Form(Of dlg_Dowel)()
        Dim Info As DLG_Info = DefaultForms.Form(Of DLG_Info)()
        ' The name asked for by Add, answered from inside the modal loop as OK does.
        Dim Answer As New Timer With {.Interval = 100}
        AddHandler Answer.Tick, Sub()
                                    If Info.Visible Then Info.IN_EDT.Text = "Test preset" : Info.Schließen(True)
                                End Sub
        Try
            Command(W.MW_MNU_Dowel)
            Updating = False
            DowelSettings.PocketLength = 12 : DowelSettings.PocketDepth = 3 : DowelSettings.DrillPosition = 5 : DowelSettings.DrillDiameter = 8
            Answer.Start()
            Global_Events.Send_Change(New eInfo(F.DW_LST_Preset) With {.Tag_S = "Add"})
            Answer.Stop()
            Dim Line As String = File.ReadAllLines(AppPaths.Datei.Dowels).Last(Function(L) L.StartsWith("Test preset;"))
            ' Chosen from the list again.
            Global_Events.Send_Change(New eInfo(F.DW_LST_Preset) With {.Tag_S = Line})
            Assert.Equal(12.0, DowelSettings.PocketLength)
            Assert.Equal(3.0, DowelSettings.PocketDepth)
            Assert.Equal(5.0, DowelSettings.DrillPosition)
            Assert.Equal(8.0, DowelSettings.DrillDiameter)
        Finally
            Answer.Dispose()
            Remove_Textdateiline(AppPaths.Datei.Dowels, "Test preset;")
            F.Visible = False
            DowelSettings.PocketLength = 0 : DowelSettings.PocketDepth = 0 : DowelSettings.DrillPosition = 0 : DowelSettings.DrillDiameter = 0
        End Try
    End Sub
End Class
