' Loads and saves projects, and copies and pastes selections, through one BinaryFile whose
' direction decides whether each section is read or written. TransferProjectFile goes through the
' sections in one fixed order for both directions: minimum readable version, drawing, parameter
' set name, TLS data, Lizenz data, objects, texts, origin and the Gleichlauf flag, then sections
' gated by version. A change to one direction must be matched in the other. The module fields hold
' the current file name, the suggested name and the saved flag, which Projekt_Öffnen and
' Projekt_Speichern set.
Namespace Calleza
Module Open_Save
    Public Projekt_Saved As Boolean = False
    Public Projekt_Namensvorschlag As String = ""
    Public Projekt_Aktueller_Dateiname As String = ""

    ''' <summary>
    ''' With Add, the file's content is placed beside what is already loaded instead of replacing
    ''' it. With Template, the stored parameter set name and origin are read into dummies, and added
    ''' content is not shifted. Every path past the Invalid check closes the file.
    ''' </summary>
    Public Sub TransferProjectFile(ByVal F As BinaryFile, ByVal Add As Boolean, Optional ByVal Add_DRW As Boolean = True, Optional ByVal Template As Boolean = False)
        If F.Invalid Then Exit Sub
        Dim Lesbar_ab As Integer = Version.Projektdateien_Lesbar_ab
        ' Writing stores the lowest build that may read this file, and reading loads that value
        ' into Lesbar_ab for the check below. Versions are shown with three decimals, so 11950
        ' appears as 11.950.
        F.IOInt(Lesbar_ab)
        If F.Version < 12000 Then MessageDialog.MSG("MSG_File_Version_Old", {Format(F.Version / 1000, "0.000")}, True) : F.Close() : Exit Sub
        If Version.c_Build_Int < Lesbar_ab Then MessageDialog.MSG("MSG_File_Version_New", {Format(F.Version / 1000, "0.000"), Format(Version.c_Build, "0.000")}, True) : F.Close() : Exit Sub

        ' This area of the content loaded before reading, combined with the drawing's area, sets
        ' the right edge and bottom that decide where added content goes.
        Dim Offset As BoundingBox = OBJ.Get_Bereich(False)
        Offset.Check(DXF.Bereich, 0) 'Für Kombination mit den DRW-Objekten

        ' The counts taken before reading mark where added items and texts begin, so the later
        ' loops move only the new ones.
        Dim OS_Item_Offset As Integer = OBJ.Items.Count
        Dim OS_Text_Offset As Integer = Texte.Count

        Dim DXF_neu As New DxfDocument

        If F.IsReading Then 'Lesen der Objekte
            ' When adding, the incoming drawing goes to DXF_neu and is merged once the offset is
            ' known; otherwise it replaces DXF.
            If Add Then
                DXF_neu = New DxfDocument(F)
            Else
                DXF = New DxfDocument(F)
            End If
        End If


        If F.IsWriting Then 'Schreiben der Objekte
            DXF.OS(F)
        End If

        ' A template being read still uses up the stored name, but into Dummy_S, so the active
        ' parameter set stays as it is.
        If Not Template OrElse F.IsWriting Then F.IOString(TLS.ActiveParamSet) Else F.IOString(Dummy_S)

        If F.IsWriting Then TLS.Save(F, Not Template, Template) Else TLS.Open(F, Add)

        If F.IsReading Then Lizenz.Read(F) Else Lizenz.Write(F)

        If F.IsReading Then OBJ.Read(F, Add) Else OBJ.Write(F, False)

        If F.IsReading Then 'Texte

            ' Texts that were already loaded get new IDs, and the references held by items that
            ' existed before reading are rewritten, so IDs that come with the file cannot collide
            ' with them. Items read just now keep the IDs that match the incoming texts.
            If Add Then
                For Each TXT As c_Text In Texte
                    Dim ID_Old As String = TXT.Id
                    TXT.Id = Make_GUID()
                    For I = 0 To OS_Item_Offset - 1
                        Replace_Me(OBJ.Items(I).Text_ID, ID_Old, TXT.Id)
                    Next
                Next
            Else
                Texte = New List(Of c_Text)
            End If


            ' The count is read only once, when the loop bounds are set.
            For I = 0 To F.ReadInt - 1
                Texte.Add(New c_Text(F))
            Next
        Else
            F.IOInt(Texte.Count)
            For Each TXT As c_Text In Texte
                TXT.Serialize(F)
            Next
        End If

        ' When adding or with templates, the origin goes through Dummy_P, so the current Nullpunkt
        ' is kept.
        If Add OrElse Template Then F.IOPoint(Dummy_P) Else F.IOPoint(Nullpunkt)

        If F.IsWriting Then
            F.IOBool(Gleichlauf)
        ElseIf F.ReadBool <> Gleichlauf Then
            OBJ.Neuberechnen(True, True, True)
        End If

        ' Older files skip the sections gated by version, so writing and reading must use the same
        ' thresholds.
        If F.Version >= 12007 Then F.IOString(Drawing_Reload_File)

        OS_Font_Cache(F)

        If F.Version >= 12121 Then

            If F.IsReading Then STL = New StlModel(F) Else STL.Serialize(F)
            If F.IsReading Then mw.PM_Start(F.ReadInt) Else F.IOInt(PM)

        Else

            ' Files older than this section start in DXF path mode.
            If F.IsReading Then mw.PM_Start(PathMode.DXF)

        End If


        If Add AndAlso Not Template Then

            Dim D_Neu As BoundingBox = OBJ.Get_Bereich(True)
            D_Neu.Check(DXF_neu.Bereich, 0) 'Für Kombination mit den DRW-Objekten
            ' The shift puts the new content 10 units right of the existing right edge, with the
            ' bottoms aligned. An existing X of 0..100 and Y of 0..50 with a new minimum of (20,
            ' 30) gives (90, -30), which moves that minimum to (110, 0).
            Dim Offset_P As New _Punkt.Point4D(Offset.MaxCorner.X - D_Neu.MinCorner.X + 10, -(D_Neu.MinCorner.Y - Offset.MinCorner.Y))
            ' With Add_DRW False, the incoming drawing is dropped, but the added objects and texts
            ' are still shifted.
            If Add_DRW Then DXF.Merge(DXF_neu, Offset_P)

            For I = OS_Item_Offset To OBJ.Items.Count - 1
                OBJ.Items(I).T_Shift(Offset_P.X, Offset_P.Y)
            Next
            For I = OS_Text_Offset To Texte.Count - 1
                Texte(I).Contour.T_Shift(Offset_P.X, Offset_P.Y)
                Texte(I).K_Base.T_Shift(Offset_P.X, Offset_P.Y)
            Next

            Deselect_All()

        End If


        F.Close()

    End Sub

    ''' <summary>
    ''' Files up to 12025 have no such section. Reading creates a new _Schrift only when the flag
    ''' says one was saved; otherwise Schrift keeps its earlier value.
    ''' </summary>
    Public Sub OS_Font_Cache(ByVal F As BinaryFile)

        If F.Version <= 12025 Then Exit Sub

        If F.IsWriting Then

            If Schrift Is Nothing Then
                F.IOBool(False)
            Else
                F.IOBool(True)
                Schrift.Export_Used_Chars(F)
            End If

        End If

        If F.IsReading Then
            If F.ReadBool Then
                Schrift = New _Schrift(True)
                Schrift.Import_Used_Chars(F)
            End If
        End If

    End Sub

    ''' <summary>
    ''' Writes the TLS data and the selected objects to the paste file, in the layout Paste reads
    ''' back. The system clipboard is only cleared.
    ''' </summary>
    Public Sub Copy()
        If Not Check_Markiert() Then Exit Sub
        Clipboard.Clear()
        Dim F As New BinaryFile(AppPaths.Datei.Paste, False)
        TLS.Save(F, False, True)
        OBJ.Write(F, True)
        F.Close()
    End Sub

    Public Sub Paste(ByVal D As String)
        If Not IO.File.Exists(D) Then Exit Sub

        ' Drawing is held off while the objects load and is turned back on at both exits.
        modul_paint.Screen.Suppress = True
        AM_Start(MachiningMode.None)

        Dim F As New BinaryFile(D, True)

        ' Only files from the exact running build are pasted; any other version closes the file
        ' and restores the selection mode without loading anything.
        If F.Version = Version.c_Build_Int Then
            TLS.Open(F, True)
            OBJ.Read(F, True)
            F.Close()
        Else
            F.Close()
            modul_paint.Screen.Suppress = False
            If Not CBool(PM) Then AM_Start(MachiningMode.Selektieren)
            Exit Sub
        End If
        mw.Shift(-10000, -10000)

        modul_paint.Screen.Suppress = False

        If PM Then mw.PM_Start(PathMode.DXF)
        AM_Start(MachiningMode.Paste)

        mw.T_Tile_Stamp_Auswahlprüfung()
        mw.T_Stamp(True)

    End Sub

    Public Sub Projekt_Öffnen(ByVal D As String, ByVal Add As Boolean)
        ' Adding keeps the current file name, so a later save still writes to the opened project.
        If Not Add Then Projekt_Aktueller_Dateiname = D
        Projekt_Saved = True
        TransferProjectFile(New BinaryFile(D, True), Add)
        ' When the file leaves no path mode set, DXF mode is started.
        If PM = PathMode.None Then mw.PM_Start(PathMode.DXF)
        If Not CBool(PM) Then AM_Start(MachiningMode.Selektieren)
    End Sub

    Public Sub Projekt_Speichern(ByVal D As String, ByVal Template As Boolean)
        If Not CBool(PM) Then AM_Start(MachiningMode.Selektieren)
        Projekt_Aktueller_Dateiname = D
        Projekt_Namensvorschlag = File_Name(D)
        mw.Set_Caption(D)
        Projekt_Saved = True
        Texte_Bereinigen()
        TransferProjectFile(New BinaryFile(D, False), False, True, Template)
    End Sub
End Module
End Namespace
