' Builds the preview contour Vorschau from DXF line segments near a point and commits it on a
' mouse click. Automatik takes the nearest line, steps back to its object's first line and appends
' the object's following lines. It then follows continuations found through DXF.Matrix, reversing
' once to grow the other end, and may close the result. Preview calls it and redraws on change,
' and Mausklick hands a valid Vorschau to OBJ.Fertig.
Namespace Calleza
Public Class c_Automatik

    Public Last_Auto_Startindex As Int32 = -1
    Private Last_Vorschau As String = ""

    Public Sub AM_Reset()
        ' -1 matches no valid line index, so the next Automatik call rebuilds the preview.
        Last_Auto_Startindex = -1
    End Sub

    ''' <summary>Preview - an deiser Stelle kann eine Berechnung/Vorschau erfolgen</summary>
    ''' <param name="P"></param>
    Public Sub Preview(ByVal P As Point4D)
        If Arbeitsschritt = 1 Then Exit Sub
        If Automatik(DXF, P, False) Then Exit Sub
        ' Engraving and carve contours may stay open; any other kind is valid only when closed
        ' within 0.1.
        Vorschau_Valid = Enum_Extensions.Contains(Konturtyp, ContourKind.Engraving, ContourKind.Carve) OrElse Vorschau.Is_Closed(0.1)
        If Strings.Was_Diff(Last_Vorschau, Vorschau.Hash_Str) Then Neuzeichnen(PreviewOptimization.Overlay, "")
    End Sub

    ''' <summary>Mausklick in die Zeichenfläche ausgelöst</summary>
    ''' <param name="P">Mausposition</param>
    ''' <param name="Links">True wenn linke Maustaste, False für rechte Maustaste</param>
    Public Sub Mausklick(ByVal P As Point4D, ByVal Links As Boolean)
        ' An invalid, non-empty preview is rejected with a message and nothing is committed.
        If Not Vorschau_Valid AndAlso Vorschau.Count > 0 Then MessageDialog.MSG("MSG_Automode_Fail", Nothing, True) : Exit Sub
        If WorkMode = MachiningMode.Text Then
            If ToolMode = TextMode.Start Then
                If Vorschau.Count > 0 Then
                    OBJ.Fertig(Vorschau, Konturtyp, True)
                Else
                    OBJ.Fertig(New Contour(PS.P), Konturtyp, True)
                End If
            End If
            If ToolMode = TextMode.Border Then
                ' The frame is stored clockwise: copied when it already is, otherwise reversed.
                If Vorschau.Is_Uhrzeigersinn Then TXT.Frame = Vorschau.Copy(False, False) Else TXT.Frame = Vorschau.Umdrehen
                Vorschau.Clear()
                ToolMode = TextMode.Edit
                mw.Update_MW()
            End If
            Exit Sub
        Else
            If Enum_Extensions.Contains(Konturtyp, ContourKind.Part, ContourKind.Hole, ContourKind.STL_Deselected_Area, ContourKind.STL_Selected_Area, ContourKind.Engraving, ContourKind.Carve) Then
                ' The contour is reversed when the click lies nearer its last point, so an
                ' engraving starts at the end nearest the click.
                If Konturtyp = ContourKind.Engraving AndAlso
                    _Punkt.SquaredDistance2D(P, Vorschau.First) > _Punkt.SquaredDistance2D(P, Vorschau.Last) Then Vorschau.Umdrehen_Me()
                OBJ.Fertig(Vorschau, Konturtyp, Links)
            End If
        End If
    End Sub

    Public Function Automatik(ByVal DXF As DxfDocument, ByVal P As Point4D, ByVal Autosearch As Boolean, Optional Index As Int32 = -1) As Boolean

        If DXF.Matrix Is Nothing Then Return False

        ' ***********************************
        ' Berechnung?
        If Not Autosearch Then DXF.Unuse_All()

        Dim I As Int32
        If Index = -1 Then
            I = DXF.Matrix.Nearest_Index(P, False)
        Else
            I = Index
        End If

        ' Linie überhaupt in nähe?
        If I = -1 OrElse Not Click_OK(_Linie.Distance2D(DXF.Lines(I), P)) Then
            Vorschau = New Contour
            Last_Auto_Startindex = -1
            Return False
        End If

        ' Zum Anfang des gleichen Objekts
        If WorkMode <> MachiningMode.Text AndAlso Not Autosearch Then
            ' Walks back while the previous line has the same OBJ, so the contour starts at the
            ' object's first line rather than the clicked one.
            Do Until I = 0 OrElse DXF.Lines(I - 1).OBJ <> DXF.Lines(I).OBJ
                I -= 1
            Loop
        End If

        ' Gleicher Start?
        If IntHelpers.I_Same(Last_Auto_Startindex, I) Then Return True

        Vorschau = New Contour(DXF.Lines(I))
        DXF.Lines(I).Used = True

        '********************************
        ' Nach hinten ausdehnen
        Add_DXF_Object(DXF, I, +1)

        If Not Vorschau.Is_Closed(0.1) Then

            ' Allows one reversal: when no continuation is found, the contour is turned once and
            ' extended from its other end.
            Dim Rich As Boolean = True
            Do
                ' Fortsetzung
                Dim F As c_Fortsetzung = DXF.Matrix.Finde_Fortsetzung(Vorschau.Last, DXF.Lines(I).Layer, DXF.Lines(I).OBJ, Autosearch)
                If F.Index > -1 Then
                    Vorschau.Add_C(F.Point, 0.000001, True)
                    DXF.Lines(F.Index).Used = True
                    Add_DXF_Object(DXF, F.Index, F.Dir)
                    If Not Vorschau.Is_Closed(0.000001) Then Continue Do
                    Exit Do
                Else
                    ' Andere Richtung ausdehnen
                    If Rich.ReadAndClearFlag Then
                        Vorschau.Umdrehen_Me()
                        Continue Do
                    End If
                    Exit Do
                End If
            Loop

        End If

        ' An open contour of more than two points is closed by appending its first point when both
        ' ends touch one common segment.
        If Konturtyp <> ContourKind.Engraving AndAlso Vorschau.Count > 2 AndAlso Not Vorschau.Is_Closed(0.01) Then
            Dim First_List As List(Of Segment2) = DXF.Matrix.Get_Berührend(Vorschau.First)
            Dim Last_List As List(Of Segment2) = DXF.Matrix.Get_Berührend(Vorschau.Last)
            For Each L As Segment2 In First_List
                If Last_List.Contains(L) Then
                    Vorschau.Add(Vorschau.First)
                    Exit For
                End If
            Next
        End If

        If Konturtyp = ContourKind.Engraving AndAlso _Punkt.SquaredDistance2D(P, Vorschau.Last) < _Punkt.SquaredDistance2D(P, Vorschau.First) Then Vorschau.Umdrehen_Me()
        Return False
    End Function

    Public Sub Add_DXF_Object(ByVal DXF As DxfDocument, ByVal I As Int32, ByVal D As Int32)
        Dim OBJ As Int32 = DXF.Lines(I).OBJ
        Do While IntHelpers.I_Range(I + D, 0, DXF.C_Lines - 1) AndAlso DXF.Lines(I + D).OBJ = OBJ AndAlso DXF.Lines(I + D).Used = False AndAlso Not Vorschau.Is_Closed(0.001)
            DXF.Lines(IntHelpers.Pre_Inc(I, D)).Used = True
            Vorschau.Add(_Linie.Dir_PQ(DXF.Lines(I), D))
        Loop
    End Sub

End Class
End Namespace
