' Places bridges on each selected connectable item at even spacing along its offset outline, then
' recalculates the item and redraws. Any change of distance, minimum or maximum reapplies this
' live; OK reapplies and closes, and Cancel reapplies with zeros so no bridges follow the reset.
Namespace Calleza
Public Class dlg_Tabs
    Private Sub _L() Handles Me.Load
        Aktualisieren()
    End Sub

    Private Sub _KD(o As Object, e As KeyEventArgs) Handles Me.KeyDown
        If e.KeyCode = Keys.Enter Then OK()
        If e.KeyCode = Keys.Escape Then Abbrechen()
    End Sub

    Private Sub _C(e As eInfo) Handles AB_UD_Distance.Changed, AB_UD_Min.Changed, AB_UD_Max.Changed
        Select Case e.ControlText
            Case "Min" : mathematik.RaiseToAtLeast(AB_UD_Max.Value, AB_UD_Min.Value)
            Case "Max" : mathematik.LowerToAtMost(AB_UD_Min.Value, AB_UD_Max.Value)
        End Select
        Aktualisieren()
    End Sub

    Private Sub Buttons(e As eInfo) Handles AB_BTN_OK.Changed, AB_BTN_Cancel.Changed
        Select Case e.ControlText
            Case "OK" : OK()
            Case Else : Abbrechen()
        End Select
    End Sub

    Public Sub OK()
        ' Erzeugt die Anbindungen
        Aktualisieren()
        Close()
    End Sub

    Public Sub Abbrechen()
        ' A maximum of zero clamps the count to zero, so the loop adds no bridges.
        Autoanbindung(0, 0, 0)
        Close()
    End Sub

    Public Sub Aktualisieren()
        ' Erzeugt die Anbindungen
        Autoanbindung(AB_UD_Distance.Value, CInt(AB_UD_Min.Value), CInt(AB_UD_Max.Value))
    End Sub

    Public Sub Autoanbindung(Sollabstand As Double, Min As Integer, Max As Integer)
        For Each f In OBJ.SEL_Items.Where(Function(item) item.Anbindbar)
            f.Reset_Anbindungen()

            ' Anzahl Anbindungen kalkulieren
            Dim Anzahl As Integer = CInt(mathematik.Clamp(f.OffsetOutline.Länge / mathematik.Max(Sollabstand, Tool_Wrapper.T_D(f.RoughTool) * 5), Min, Max))

            ' Spacing is the larger of the target distance and five tool diameters; length 100,
            ' distance 20 and diameter 2 give 100 / max(20, 10) = 5, then clamped to Min..Max.
            For i = 0 To Anzahl - 1
                ' Points sit at segment centres; with 4 bridges they fall at 12.5%, 37.5%, 62.5%
                ' and 87.5%.
                f.Bridges.Add(f.OffsetOutline.Interpolationspunkt_Prozentual((i + 0.5) * (1 / Anzahl)))
            Next

            f.Neuberechnen(False, True, False, False)

        Next
        modul_paint.Neuzeichnen(PreviewOptimization.Normal, "")
    End Sub

    Private Sub _SN() Handles Me.Shown
        ControlFactory.Grid_Layout(Me, "RS", Nothing)
    End Sub


End Class
End Namespace
