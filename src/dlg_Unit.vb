Imports System.Windows.Forms

Namespace Calleza
Public Class dlg_Unit

    Private Firstrun As Boolean = True

    Private Sub _KD(o As Object, e As KeyEventArgs) Handles Me.KeyDown
        If Enum_Extensions.Contains(e.KeyCode, New [Enum]() {Keys.Enter, Keys.Escape}) Then Visible = False
    End Sub

#Disable Warning BC42105 ' Das Ergebnis einer Funktion wird nicht von allen Pfaden zurückgegeben.
#Disable Warning BC42105 ' Das Ergebnis einer Funktion wird nicht von allen Pfaden zurückgegeben.
    Private Sub OK() Handles UN_BTN_OK.Click
        Visible = False
    End Sub
#Enable Warning BC42105 ' Das Ergebnis einer Funktion wird nicht von allen Pfaden zurückgegeben.
#Enable Warning BC42105 ' Das Ergebnis einer Funktion wird nicht von allen Pfaden zurückgegeben.


    ''' <summary>
    ''' Einheit is ByRef: if Remember is ticked, the caller's setting is overwritten, so later calls
    ''' return it without asking.
    ''' </summary>
    Public Function Get_Unit(ByRef Einheit As Unit2, STL As Boolean) As Unit2
        If Einheit <> Unit2.Ask Then Return Einheit
        ' Preselects only on the first call; later calls keep the previous choice.
        If Firstrun.ReadAndClearFlag() Then

            If Einstellungen.Length_Calleza = Unit2.Inch Then UN_chk_Inch.Checked = True Else MillimetreCheck.Checked = True
        End If
        ShowDialog()
        Dim Unit As Unit2
        For Each chk In {MillimetreCheck, CentimetreCheck, MetreCheck, UN_chk_Inch}.Where(Function(f) f.Checked)
            ' ControlText "mm", "cm", "m" or "Inch" is parsed as Unit2, falling back to mm.
            Unit = CType(Strings.To_E(chk.ControlText, Unit2.mm), Unit2)
        Next

        If UN_CHK_Remember.Checked Then


            Einheit = Unit
            Einstellungen.CAM_Setup_Changed = True

        End If

        Return Unit
    End Function


    Private Sub _C(ByVal e As eInfo) Handles MillimetreCheck.Changed, CentimetreCheck.Changed, MetreCheck.Changed, UN_chk_Inch.Changed

        For Each chk In {MillimetreCheck, CentimetreCheck, MetreCheck, UN_chk_Inch}
            ' Keeps exactly one unit checked.
            chk.Checked = (chk Is e.Sender)
        Next
    End Sub


    Private Sub _SN() Handles Me.Shown
        ' Remember must be ticked anew each time.
        UN_CHK_Remember.Checked = False
        ControlFactory.Grid_Layout(Me, "RS", Nothing)
    End Sub
End Class
End Namespace
