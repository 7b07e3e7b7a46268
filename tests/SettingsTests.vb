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
End Class
