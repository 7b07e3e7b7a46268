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
End Class
