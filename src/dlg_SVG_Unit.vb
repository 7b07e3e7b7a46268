Namespace Calleza
Public Class dlg_SVG_Unit
    Dim DXF_Parent As DxfDocument


    Private Sub OK() Handles SU_BTN_OK.Click
        Me.Close()
    End Sub
    Public Function Get_Scale(DXF As DxfDocument) As Double
        DXF_Parent = DXF
        Calc_Width()
        Me.ShowDialog()
        Return Get_Faktor()

    End Function
    Public Sub Calc_Width()
        SU_UD_Width.Value = DXF_Parent.Bereich.Size().X * Get_Faktor
    End Sub
    Public Function Get_Faktor() As Double
        If SU_CHK_mm.Checked Then
            Return EH.Entries(Unit2.mm).Faktor
        ElseIf SU_CHK_cm.Checked Then
            Return EH.Entries(Unit2.cm).Faktor
        ElseIf SU_CHK_m.Checked Then
            Return EH.Entries(Unit2.m).Faktor
        ElseIf SU_CHK_Inch.Checked Then
            Return EH.Entries(Unit2.Inch).Faktor
        ElseIf SU_CHK_ft.Checked Then
            Return EH.Entries(Unit2.ft).Faktor
        ElseIf SU_CHK_pc.Checked Then
            ' A pica is 1/6 inch, so its factor is the inch factor divided by 6.
            Return EH.Entries(Unit2.Inch).Faktor / 6
        ElseIf SU_CHK_pt.Checked Then
            ' A point is 1/72 inch.
            Return EH.Entries(Unit2.Inch).Faktor / 72
        ElseIf SU_CHK_px.Checked Then
            ' A pixel is 1/DPI inch, so at the default 90 DPI it is the inch factor / 90. The DPI
            ' minimum of 1 keeps the divisor above zero.
            Return EH.Entries(Unit2.Inch).Faktor / SU_UD_DPI.Value
        ElseIf SU_CHK_Scale.Checked Then
            ' Gives the factor that makes the drawing width equal the entered width.
            Return SU_UD_Width.Value / DXF_Parent.Bereich.Size().X
        End If
    End Function

    Private Sub _C(e As eInfo) Handles SU_CHK_cm.Changed, SU_CHK_ft.Changed, SU_CHK_Inch.Changed, SU_CHK_m.Changed, SU_CHK_mm.Changed, SU_CHK_pc.Changed, SU_CHK_pt.Changed, SU_CHK_Scale.Changed, SU_CHK_px.Changed
        For Each Chk As ImageCheckBox In {SU_CHK_mm, SU_CHK_cm, SU_CHK_m, SU_CHK_Inch, SU_CHK_ft, SU_CHK_pc, SU_CHK_pt, SU_CHK_px, SU_CHK_Scale}
            ' Only the box that raised the event stays checked, so exactly one unit applies.
            Chk.Checked = (Chk Is e.Sender)
        Next
        Calc_Width()
    End Sub

    Private Sub _WC(e As eInfo) Handles SU_UD_Width.Changed
        ' Typing a width switches the unit choice to Scale.
        _C(New eInfo(SU_CHK_Scale, 0, 0, ""))
    End Sub
    Private Sub _DC(e As eInfo) Handles SU_UD_DPI.Changed
        _C(New eInfo(SU_CHK_px, 0, 0, ""))
    End Sub

    Private Sub _SN() Handles Me.Shown
        Grid_Layout(Me, "RS", Nothing)
    End Sub
End Class
End Namespace
'1Zoll=6pc
'1Zoll=72pt

' Weiterhin gibt es in Grafik-Dateien noch Pixel zum Beispiel in Bitmap.
' Die Größe eines Bildpunktes (Pixel) hängt davon ab, mit welcher Auflösung das Bild gespeichert wurde. Die Auflösung (dpi, ppi) oder Pixel pro Zoll legt fest, aus wie vielen Pixeln ein Zoll besteht. Bei der gängigen Bildschirmauflösung von 96dpi besteht ein Pixel aus 1/96 Zoll.
' Je höher die dpi, umso höher die Auflösung, desto kleiner ein physischer Punkt.

'Beispiel: bei 96dpi ist ein Pixel damit (1/96) × 72 = 0.75pt groß.
