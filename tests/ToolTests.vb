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

    ''' <summary>
    ''' Body with the editor shown on the current tool (its diameter Old) and the tool file in a folder of its own;
    ''' the tool's diameter and lock are as before afterwards.
    ''' </summary>
    Private Shared Sub With_Editor(Body As Action(Of DLG_TE, Double))
        ProgramStart.Ensure()
        Dim Keep As String = AppPaths.Datei.Tools
        Dim Old As Double = Globale_Variablen.TLS.GetValue(ToolProperty.Diameter)
        Dim Old_Locked As Double = Globale_Variablen.TLS.GetValue(ToolProperty.Locked)
        AppPaths.Datei.Tools = Path.Combine(ProgramStart.Temp_Dir(), "Tools.dat")
        Dim F As DLG_TE = DefaultForms.Form(Of DLG_TE)()
        Try
            F.Anzeigen(Nothing, False, True)
            Body(F, Old)
        Finally
            F.Visible = False
            Globale_Variablen.TLS.Upd_From_D(ToolProperty.Locked, Old_Locked)
            Globale_Variablen.TLS.Upd_From_D(ToolProperty.Diameter, Old)
            AppPaths.Datei.Tools = Keep
        End Try
    End Sub

    <Fact> Public Sub NewDiameterIsKeptInTheListAndItsFile()
        With_Editor(
            Sub(F, Old)
                Type_Diameter(F, Old + 1.5)
                ' The tool list shows the editor modally, so closing it hides it; hiding stores the list.
                F.Visible = False
                Assert.Equal(Old + 1.5, Globale_Variablen.TLS.GetValue(ToolProperty.Diameter), 6)
                Assert.True(File.Exists(AppPaths.Datei.Tools))
                Dim Saved As New c_Tools(Nothing, AppPaths.Datei.Tools)
                Assert.Equal(Old + 1.5, Saved.GetValue(ToolProperty.Diameter, Globale_Variablen.TLS.Tool), 6)
            End Sub)
    End Sub

    <Fact> Public Sub EditorShowsEveryLabelAndValueWhole()
        With_Editor(
            Sub(F, Old)
                Dim All As New List(Of Control)(F.Controls.Cast(Of Control))
                For Each P As LayoutPanel In F.Controls.OfType(Of LayoutPanel)
                    All.AddRange(P.Controls.Cast(Of Control))
                Next
                For Each C As Control In All
                    Dim Need As Integer = -1
                    If TypeOf C Is LabelControl Then Need = DirectCast(C, LabelControl).Suggest_Width()
                    If TypeOf C Is NumericUpDownControl Then Need = DirectCast(C, NumericUpDownControl).Suggest_Width()
                    If Need < 0 Then Continue For
                    ' As wide as its text (with its value filled in) asks, and inside the window.
                    Assert.True(C.Width >= Need, C.Name & " " & C.Width & " < " & Need)
                    Dim B As Rectangle = C.Bounds
                    If C.Parent IsNot F Then B.Offset(C.Parent.Location)
                    Assert.True(F.ClientRectangle.Contains(B), C.Name)
                Next
            End Sub)
    End Sub

    <Fact> Public Sub LockedToolRefusesTheEdit()
        With_Editor(
            Sub(F, Old)
                Globale_Variablen.TLS.Upd_From_D(ToolProperty.Locked, 1)
                Type_Diameter(F, Old + 1.5)
                Assert.Equal(Old, Globale_Variablen.TLS.GetValue(ToolProperty.Diameter), 6)
                ' The editor shows the tool's value again.
                Assert.Equal(Old, F.TE_V_Diameter.Value, 6)
            End Sub)
    End Sub
End Class
