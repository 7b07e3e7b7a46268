Imports System.IO
Imports Calleza

''' <summary>The tool editor (DLG_TE) on the current tool of the tool list.</summary>
Public Class ToolTests
    ''' <summary>What TE_V_Diameter does when the user types V: it shows V and sends it.</summary>
    Private Shared Sub Type_Diameter(F As DLG_TE, V As Double)
        Dim Old As Double = F.TE_V_Diameter.Value
        F.TE_V_Diameter.Value = V
        Global_Events.Send_Change(New eInfo(F.TE_V_Diameter, V, Old, ""))
    End Sub

    <Fact> Public Sub NewDiameterIsKeptInTheListAndItsFile()
        ProgramStart.Ensure()
        Dim Keep As String = AppPaths.Datei.Tools
        Dim Old As Double = Globale_Variablen.TLS.GetValue(ToolProperty.Diameter)
        AppPaths.Datei.Tools = Path.Combine(ProgramStart.Temp_Dir(), "Tools.dat")
        Dim F As DLG_TE = DefaultForms.Form(Of DLG_TE)()
        Try
            F.Anzeigen(Nothing, False, True)
            Type_Diameter(F, Old + 1.5)
            ' The tool list shows the editor modally, so closing it hides it; hiding stores the list.
            F.Visible = False
            Assert.Equal(Old + 1.5, Globale_Variablen.TLS.GetValue(ToolProperty.Diameter), 6)
            Assert.True(File.Exists(AppPaths.Datei.Tools))
            Dim Saved As New c_Tools(Nothing, AppPaths.Datei.Tools)
            Assert.Equal(Old + 1.5, Saved.GetValue(ToolProperty.Diameter, Globale_Variablen.TLS.Tool), 6)
        Finally
            F.Visible = False
            Globale_Variablen.TLS.Upd_From_D(ToolProperty.Diameter, Old)
            AppPaths.Datei.Tools = Keep
        End Try
    End Sub

    <Fact> Public Sub LockedToolRefusesTheEdit()
        ProgramStart.Ensure()
        Dim Keep As String = AppPaths.Datei.Tools
        Dim Old As Double = Globale_Variablen.TLS.GetValue(ToolProperty.Diameter)
        AppPaths.Datei.Tools = Path.Combine(ProgramStart.Temp_Dir(), "Tools.dat")
        Dim F As DLG_TE = DefaultForms.Form(Of DLG_TE)()
        Try
            F.Anzeigen(Nothing, False, True)
            Globale_Variablen.TLS.Upd_From_D(ToolProperty.Locked, 1)
            Type_Diameter(F, Old + 1.5)
            Assert.Equal(Old, Globale_Variablen.TLS.GetValue(ToolProperty.Diameter), 6)
            ' The editor shows the tool's value again.
            Assert.Equal(Old, F.TE_V_Diameter.Value, 6)
        Finally
            Globale_Variablen.TLS.Upd_From_D(ToolProperty.Locked, 0)
            F.Visible = False
            AppPaths.Datei.Tools = Keep
        End Try
    End Sub
End Class
