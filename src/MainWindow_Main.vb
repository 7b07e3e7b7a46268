' Loads drawings, images, point text files, models, CNC files and projects into the form's shared
' state (DXF, OBJ, STL, TLS), and handles scaling, zoom, mouse, keyboard and clipboard input on
' MW_Anzeige. Open_File picks a route by file extension: drawing formats and two-column text are
' parsed into a fresh DxfDocument, which then replaces DXF or is merged beside it. While loading,
' Updating and Screen.Suppress are raised, and the mouse handlers exit on Updating. Every change
' of scale or offset increments Screen.ID before a redraw. The mouse handlers share Maus, a
' segment running from the press point to the latest pointer point.
Namespace Calleza
Partial Public Class mw
    Inherits System.Windows.Forms.Form

    ''' <summary>
    ''' Update keeps the current objects and origin. Add places the new drawing next to the existing
    ''' content. Drawing_Only quits for files IS_Drawing rejects, and it skips the mode reset, tool
    ''' selection, rescaling and caption. No_Def_List skips loading the tool definition list.
    ''' </summary>
    Public Sub Open_File(D As String, Optional Update As Boolean = False, Optional Drawing_Only As Boolean = False, Optional No_Def_List As Boolean = False, Optional Add As Boolean = False)
        If File_Exists(D) = False Then Exit Sub

        If Lizenz.Do_Not_Open Then Exit Sub

        Dim IS_Dw = IS_Drawing(D)
        If Drawing_Only Then If IS_Dw = False Then Exit Sub
        ' The current tool is saved here because TLS.Open and TLS.Select_Index(0) below can change
        ' it. It is put back near the end only if it still exists in the list.
        Dim Y = TLS.Tool

        ' With no drawing lines and no objects there is nothing to place the new drawing beside,
        ' so Add becomes a normal open.
        If Add AndAlso DXF.C_Lines = 0 AndAlso OBJ.Items.Count = 0 Then Add = False

        ' The name is made unique against the Datei values of the existing layers, so the same
        ' file added twice gets a distinct ID using the " (" and ")" wrapping.
        File_ID = Make_Unique(File_Name(D) & "." & File_Ext(D), (From X In DXF.Layers Select X.Datei).ToList, " (", ")")				'File-ID festlegen
        ' Files from the data directory leave AppPaths.Dir.Projects alone, so Save_As keeps
        ' offering the last project folder.
        If Not File_Dir(D) = AppPaths.Dir.Data Then AppPaths.Dir.Projects = File_Dir(D)

        ' Both flags stay set until after the Try block, except in the QR branch, which clears
        ' them before showing dlg_QR.
        Updating = True
        Screen.Suppress = True
        Try
            ' Images go to a selection dialog unless PP.Is2D is set. In that case only a message
            ' appears, and the code falls through to the empty image case below, so nothing is
            ' imported.
            If ContainsAnyOf(File_Ext(D), {"jpg", "png", "gif"}) Then
                If Not PP.Is2D Then
                    QR = New QrCodeMachining(D)
                    dlg_Pic_Select.PS_BTN_QR.Enabled = QR.IsQrCode
                    dlg_Pic_Select.Anzeigen(Me, True, False)
                    Select Case dlg_Pic_Select.Modus
                        Case "QR"
                            Updating = False
                            Screen.Suppress = False
                            dlg_QR.Anzeigen(Me, False, True)
                            Exit Try
                        Case "Carve"
                            dlg_Carve.Anzeigen(D)
                            Exit Try
                        Case "Halftoner"
                            Halftoner = New c_Halftoner(D)
                            PM_Start(PathMode.PIC)
                        Case "Laser"
                            PM_Start(PathMode.Laserpic)
                            dlg_Laser.Anzeigen(D)
                    End Select
                    ' Every dialog outcome, including an unmatched Modus, leaves the Try here, so
                    ' an image never reaches the import or the rescaling below.
                    Exit Try
                Else
                    MessageDialog.MSG("MSG_No_3D_Controller", {Steuerungspreset}, True)
                End If
            End If

            ' Only drawing files are remembered for reloading drawings; any other file clears the
            ' stored path.
            If IS_Dw Then Drawing_Reload_File = D Else Drawing_Reload_File = ""		'Für "Nur Zeichnungen neu laden" zwischenspeichern
            If Not Drawing_Only AndAlso Not Add Then
                PM = PathMode.None : AM_Start(MachiningMode.None)		'Programmmodus auf "Zeichnen" setzen, um sicher zu gehen, dass kein anderer Modus mehr aktiv bleibt; Arbeitsmodus auf "Arbeitsmodus wählen" setzen
                ' CNC files take their own path and skip the rest of the Try, including tool
                ' selection and the caption.
                If IS_CNC(D) Then
                    CNC_Process_Start(D)
                    Exit Try
                End If

                Projekt_Saved = False
                Projekt_Namensvorschlag = File_Name(D)		'Standard-Dateinamen entsprechend dem Dateinamen anpassen
                Halftoner = Nothing									'Halftoner löschen
                QR = Nothing												'QR löschen
            End If

            ' The origin flag is set only for a fresh open, so updating or adding keeps the
            ' existing zero point.
            Flag_Set_Nullpunkt = Not Update AndAlso Not Add
            If Not Update AndAlso Not Add Then
                OBJ = New c_Fräsobjekte
            End If
            ' Every drawing import fills D2 first; only after parsing succeeds is it assigned to
            ' DXF or merged into it.
            Dim D2 = New DxfDocument(Nothing)

            ' Projects (e12) bring their own tools, so the definition list is not loaded for them.
            If Not File_Ext(D) = "e12" AndAlso File_Exists(AppPaths.Datei.Tools_Def(False)) AndAlso Not No_Def_List Then TLS.Open(AppPaths.Datei.Tools_Def(False))		'Tool-Definitions-Liste öffnen, wenn vorhanden

            Select Case File_Ext(D)
                Case "txt", "csv", "xyz"						'TEXT, CSV, XYZ => Je nach Struktur in 3dm oder Drawing umwandeln
                    Dim T = New Textfile_Reader(D, TextEncoding.ASCII)
                    T.Analyze()
                    T.Close()
                    ' The column count decides the target: two columns become a drawing, and three
                    ' become an STL model with IS_Dw cleared. Any other count imports no geometry,
                    ' though settings may still be read.
                    If T.ColumnCount = 2 Then D2.CSV_Import(D) : IS_Dw = True 'True, damit die Transformation gemacht wird
                    If T.ColumnCount = 3 Then STL = New StlModel : STL.Import(D) : IS_Dw = False
                    If T.Setup Then Import_Settings(D)
                Case "dxf"													'Drawing
                    D2.Import(D)
                Case "plt"
                    D2.HPGL_Import(D)
                Case "svg"
                    D2.SVG_Import(D, False)
                Case "e12"
                    ' Add is passed on, so a project can also be opened into the current content.
                    Projekt_Öffnen(D, Add)
                Case "stl"
                    STL = New StlModel : STL.Import(D)
                Case "jpg", "png", "gif"
                Case Else 'Scheinbar komplett unbekannt
                    MessageDialog.MSG("MSG_Unsupported_File_Format", Nothing, True)
            End Select

            If IS_Dw Then
                If Add Then
                    ' The existing extent is the reference. Example: Y1 spans X 0..100 and Y
                    ' 20..80, and D2 spans X 5..55 and Y 0..30. The shift is (100-5+10, -(0-20)) =
                    ' (105, 20), so D2's minimum corner lands at (110, 20): 10 units right of the
                    ' old content, with the bottom edges aligned.
                    Dim Y1 = DXF.Bereich		 'Breite als Verschiebekriterium nehmen
                    ' If the drawing is empty, the object extent is used. If that is empty too, a
                    ' box from 0 to 10 stands in, so the merge offset is always defined.
                    If Y1.IS_Empty Then Y1 = OBJ.Get_Bereich(False, ContourKind.All, False) : If Y1.IS_Empty Then Y1.Check(New Point4D(0)) : Y1.Check(New Point4D(10))
                    DXF.Merge(D2, New Point4D(Y1.MaxCorner.X - D2.Bereich.MinCorner.X + 10, -(D2.Bereich.MinCorner.Y - Y1.MinCorner.Y), 0, 0))
                Else
                    DXF = D2
                End If
            End If
            If Check(DXF) Then Layermode(DXF)
            ' As after opening a project: an imported drawing is worked on in drawing mode.
            If PM = PathMode.None Then PM_Start(PathMode.DXF)
            ' A drawings-only reload keeps the current tool, view and caption.
            If Not Drawing_Only Then
                TLS.Select_Index(0)			 'Beginnen mit dem ersten Tool
                Anzeige_Skalieren()
                Set_Caption(D)
            End If
        Catch ex As Exception
            ' Any failure resets the drawing, objects, halftoner, STL model and tool list, so no
            ' half-loaded data stays active.
            DebugPrint(ex.ToString, "", "", "", "", "", "", "", "", "", "", "")
            DXF = New DxfDocument(Nothing) : Halftoner = Nothing : OBJ = New c_Fräsobjekte : STL = Nothing : TLS.Init_Tool_List()
            MessageDialog.MSG("MSG_File_Open_Error", {D}, True)
        End Try

        Mausblock = Now
        Texte_Bereinigen()
        DoEvents_Sleep(50)
        Updating = False
        Screen.Suppress = False

        ' Restores the tool that was active before loading, if the loaded list still contains it.
        If TLS.Tool_Exists(Y) Then TLS.Tool = Y

        Neuzeichnen(PreviewOptimization.Complete, "")
    End Sub

    ''' <summary>
    ''' Once the project has been saved, later saves overwrite the same file without a dialog;
    ''' before that, Save_As asks for a name.
    ''' </summary>
    Public Sub Save()
        If Projekt_Saved Then Projekt_Speichern(Projekt_Aktueller_Dateiname, False) : Exit Sub

        Save_As(False)
    End Sub
    Public Sub Save_As(Optional Template As Boolean = False)
        ' Template chooses between the templates folder and the projects folder as the start
        ' directory. Nothing is written unless the dialog is confirmed.
        If DLG_Save(FileFormat.E12, PickString(Template, AppPaths.Dir.Templates, AppPaths.Dir.Projects), Projekt_Namensvorschlag, "", Nothing) Then Projekt_Speichern(D_Save.FileName, Template)
    End Sub

    ''' <summary>
    ''' Fits Bereich to the display. Example: an 800x600 control, a 200x100 area and Zoom 0.7 give Z
    ''' = min(600/100*0.7, 800/200*0.7) = 2.8. A zero-size axis divides to Infinity in Double
    ''' arithmetic, so Min takes the other axis. S uses a negated Y because screen Y grows downward.
    ''' </summary>
    Public Sub Anzeige_Scale(Bereich As BoundingBox, Zoom As Double)
        Screen.C = New Point4D(MW_Anzeige.Width / 2, MW_Anzeige.Height / 2, 0, 0)
        Screen.Z = Clamp(Min(MW_Anzeige.Height / Bereich.Size.Y * Zoom, MW_Anzeige.Width / Bereich.Size.X * Zoom), 0.01, 10000)
        Screen.S = New Point4D(Bereich.Mitte.X * Screen.Z, -Bereich.Mitte.Y * Screen.Z, 0, 0)
        Screen.ID += 1
        Gcode.Sim_Repaint = True
        Neuzeichnen(PreviewOptimization.Complete, "")
    End Sub
    ''' <summary>
    ''' In drawing mode only the selection is framed (factor 0.5) when anything is selected.
    ''' Otherwise all objects plus the drawing extent are framed at 0.7. In PIC mode the halftoner's
    ''' width and length, measured from the origin, are framed.
    ''' </summary>
    Public Sub Anzeige_Skalieren()
        Select Case PM
            Case PathMode.DXF
                Dim A = OBJ.Any_Selected()
                Dim Y = OBJ.Get_Bereich(A, ContourKind.All, False)
                If Not A Then Y.Check(DXF.Bereich, 0)
                Anzeige_Scale(Y, PickDouble(A, 0.5, 0.7))
            Case PathMode.SIM
                Anzeige_Scale(Gcode.Sim_Area, PickDouble(Null(Screen.Rotation), 0.9, 0.8))
            Case PathMode.PIC
                Anzeige_Scale(New BoundingBox({New Point4D, New Point4D(DLG_Halftoner.HT_UD_Width.Value, DLG_Halftoner.HT_UD_Length.Value, 0, 0)}), 0.75)
        End Select
    End Sub

    ''' <summary>
    ''' Modes not in the list ignore zoom. IX = -1 scales the offset about the display centre.
    ''' Otherwise the world point under the cursor stays fixed, and Z is limited to a wider range
    ''' than in Anzeige_Scale.
    ''' </summary>
    Public Sub Zoom(F As Double, Optional IX As Integer = -1, Optional IY As Integer = -1)
        If Enum_Extensions.DoesNotContain(PM, PathMode.DXF, PathMode.SIM, PathMode.Rotationskörper, PathMode.STL_FREI, PathMode.STL_BLOCK, PathMode.PIC) Then Exit Sub

        ' The world position under the cursor must be read before Z changes; the offset correction
        ' below is the difference between the before and after positions, converted back to screen
        ' distance.
        Dim BX = S2X(IX)
        Dim BY = S2Y(IY)
        Screen.Z = Clamp(Screen.Z * F, 0.001, 1000000)
        If IX = -1 Then Screen.S *= F Else Screen.S.X += SCR_Dist(BX - S2X(IX)) : Screen.S.Y -= SCR_Dist(BY - S2Y(IY))

        Screen.ID += 1						'Simrepaint zurücksetzen
        Complete_Simrepaint(PreviewOptimization.Fast)
        Neuzeichnen(PreviewOptimization.Fast, "")
    End Sub

#Region "mw_MouseEvents"

    ''' <summary>
    ''' Focus, the drop-up call and clearing a temporary tool reassignment happen even while
    ''' loading; the press itself is ignored until Updating ends.
    ''' </summary>
    Private Sub MouseDownHandler(s As Object, e As MouseEventArgs) Handles MW_Anzeige.MouseDown
        If Maus_Blocked() Then Exit Sub
        MW_Anzeige.Focus()
        Send_Drop_Up()
        MW_LST_Tools.Reassignment_Tool = ""		'Evtl. vorhandene temporäre Werkzeugumzuweisung aufheben
        If Updating Then Exit Sub


        ' The drag starts as a zero-length segment at the press point. Later move and up events
        ' extend its end point.
        Maus = New Segment2(M2P(e), M2P(e))

        Select Case e.Button
            Case MouseButtons.Left
                Down_L()
            Case MouseButtons.Middle
                Down_M()
        End Select
    End Sub


    Private Sub MouseMoveHandler(s As Object, e As MouseEventArgs) Handles MW_Anzeige.MouseMove
        ' Computed before any early exit, so the anchor follows every event. Example: a move from
        ' (10,10) to (13,14) gives 5 pixels.
        Last_Maus_Move_Px_Diff = Math.Sqrt((e.X - AnchorMouseX) * (e.X - AnchorMouseX) + (e.Y - AnchorMouseY) * (e.Y - AnchorMouseY))
        AnchorMouseX = e.X
        AnchorMouseY = e.Y

        If Updating Then Exit Sub
        ' A move that does not change the point in M2P coordinates triggers no move handling.
        If _Punkt.XY_Gleich(M2P(e), Maus.EndPoint, 0) Then Exit Sub
        If Maus_Blocked() Then Exit Sub

        Maus.EndPoint = M2P(e)

        PS.Maus_Move(Maus.EndPoint)

        Select Case e.Button
            Case MouseButtons.Left
                Move_L()
            Case MouseButtons.Middle
                Move_M()
            Case MouseButtons.Right
                Move_R()
            Case Else
                Move_None()
        End Select
    End Sub
    Private Sub MouseUpHandler(s As Object, e As MouseEventArgs) Handles MW_Anzeige.MouseUp
        If Updating Then Exit Sub
        If Maus_Blocked() Then Exit Sub

        Maus.EndPoint = M2P(e)

        ' In STL_BLOCK mode a left release adds a tab at the clicked world point and skips the
        ' selection, pan and button handlers.
        If PM = PathMode.STL_BLOCK AndAlso e.Button = MouseButtons.Left Then
            STL.Add_Tab(New Point4D(S2X(e.X), S2Y(e.Y), 0, 0))
        Else
            ' The area-selection flag is read and cleared in one step, so a finished selection is
            ' processed only once.
            If ReadAndClearFlag(Screen.Area_Select) Then
                Transform.Get_P_Ref()
                Update_MW()
            Else
                ' A pending pan in Screen.Shift is committed to the offset and cleared. The early
                ' exit keeps the button handlers from treating the release as a click.
                If Not _Punkt.XY_Gleich(Screen.Shift, Nothing, 0) Then
                    Screen.S += Screen.Shift
                    Screen.Shift = Nothing
                    Screen.ID += 1
                    Complete_Simrepaint(PreviewOptimization.Fast)
                    Neuzeichnen(PreviewOptimization.Normal, "")
                    Exit Sub
                End If
                Select Case e.Button
                    Case MouseButtons.Left
                        Up_L()
                    Case MouseButtons.Middle
                        Up_M()
                    Case MouseButtons.Right
                        Up_R()
                End Select
            End If
        End If

        Neuzeichnen(PreviewOptimization.Normal, "")

        'Sinnlos, da beim Drücken immer der Focus auf die Anzeige gesetzt wird
        MW_Anzeige.Focus()
    End Sub


    Private Sub MouseDoubleClickHandler(o As Object, e As MouseEventArgs) Handles MW_Anzeige.MouseDoubleClick
        If e.Button = MouseButtons.Left Then
            If Updating Then Exit Sub
            If Maus_Blocked() Then Exit Sub

            If PM = PathMode.SIM Then
                ' Ansichtsiterator is stepped forward first only while the shown view still
                ' matches the stored one, so a view the user changed is replaced by the stored
                ' view rather than skipped.
                If Screen.Rotation = Ansichten(Ansichtsiterator) Then		'Wenn die Ansicht noch die gleiche ist wie die gespeicherte, weiterstellen
                    Loop_Through(Ansichtsiterator, 0, UBound(Ansichten), 1, True)
                End If

                Screen.Rotation = Ansichten(Loop_Through(Ansichtsiterator, 0, UBound(Ansichten), 1, False))	'Ansicht aus der Liste ausgeben

                Complete_Simrepaint(PreviewOptimization.Complete)
            End If

            Select Case PM
                Case PathMode.DXF : Anzeige_Skalieren()
            End Select
        End If
    End Sub


#End Region

#Region "Flächenauswahl und Transformationen"
    Private Function Get_Nearest_Cursorline(P As Point4D) As Integer
        Dim I = -1
        Dim D = Double.MaxValue

        For X = 0 To TXT.Text.Count - 1
            With TXT.Text(X)
                Dim DD = _Punkt.Distance2D(P, _Linie.Mitte(.Cursor))
                If DD < _Linie.Length2D(.Cursor) Then
                    SetTrackedLower(I, DD, D, X)
                End If
            End With
        Next

        Return I
    End Function
#End Region

#Region "Tastatur"

    ''' <summary>
    ''' Two Shift presses with this exact LParam within 0.5 s show the F1 tip; any other Shift
    ''' message resets the timing. Escape only sets Flag_ESC and still passes through.
    ''' </summary>
    Protected Overrides Function ProcessCmdKey(ByRef M As Message, ByVal K As Keys) As Boolean
        If Strings.Enthält(K.ToString, "shift") Then
            If M.LParam = New IntPtr(2752513) Then
                If Last_Shift_Press.Sekunden < 0.500 Then ShowF1Tip() Else Last_Shift_Press = Now
            Else
                Last_Shift_Press = Nothing
            End If
        End If
        If K = Keys.F1 Then ShowF1Tip() : Return True

        If K = Keys.Escape Then Flag_ESC = True
        If Textmode_Keyboardsupport(K) Then Return True
        Return MyBase.ProcessCmdKey(M, K)
    End Function
    ''' <summary>
    ''' Active only while editing text. True consumes the key. Example: Right moves the cursor to
    ''' SelectionEnd + 1, and Tab inserts a space.
    ''' </summary>
    Private Function Textmode_Keyboardsupport(K As Keys) As Boolean
        If WorkMode <> MachiningMode.Text OrElse ToolMode <> TextMode.Edit Then Return False

        With TXT
            Select Case K
                Case Keys.Left, Keys.Right
                    .Set_Cursor(.SelectionEnd + PickInt(K = Keys.Right, 1, -1), False)
                Case Keys.PageUp, Keys.PageDown, Keys.Up, Keys.Down
                    .Cursor_Up_Down(PickInt(Enum_Extensions.Contains(K, Keys.Up, Keys.PageUp), 1, -1))
                Case Keys.Home
                    .Set_Cursor(0, False)
                Case Keys.End
                    .Set_Cursor(.Text.Count - 1, False)
                Case Keys.Delete, Keys.Back
                    .Del(PickInt(K = Keys.Delete, 1, -1), False)
                Case Keys.Tab
                    .Add_Char(" "c, False)
                Case Else
                    Return False
            End Select
            Cursor_Repaint()
        End With

        Return True
    End Function

    'Textmode
    Private Sub KeyPressHandler(o As Object, e As System.Windows.Forms.KeyPressEventArgs) Handles MW_Anzeige.KeyPress
        ' The flag is cleared as it is read, so exactly one key press is skipped.
        If ReadAndClearFlag(Ignore_1_Keypress) Then Exit Sub
        If Not WorkMode = MachiningMode.Text OrElse Not ToolMode = TextMode.Edit Then Exit Sub

        ' Typed characters are buffered, and each key restarts the 30 ms timer, so a burst of
        ' typing is taken over in one step. Ctrl combinations are left out except for the listed
        ' characters.
        If KEY_STRG() = False OrElse e.KeyChar.Is_One_Of("@"c, "€"c, "~"c, "²"c, "³"c, "{"c, "}"c, "["c, "]"c, "\"c, "|"c, "µ"c) Then
            Reset(T_Text_Type, 30)							'Nach 30ms läuft der Timer ab und der getippte Text wird übernommen
            Text_Typing_Cache &= e.KeyChar
        End If
    End Sub

    ''' <summary>
    ''' Ctrl shortcuts in text editing: A selects from index 0 to the last character, X copies the
    ''' selection before deleting it, and V inserts the clipboard text.
    ''' </summary>
    Public Sub KeyUpHandler(o As Object, e As System.Windows.Forms.KeyEventArgs) Handles MW_Anzeige.KeyUp
        If Not WorkMode = MachiningMode.Text OrElse Not ToolMode = TextMode.Edit Then Exit Sub
        If KEY_STRG() = False Then Exit Sub

        With TXT
            Select Case e.KeyCode
                Case Keys.A 'All
                    .SelectionStart = 0
                    .SelectionEnd = .Text.Count - 1
                    .Update(True)
                Case Keys.X  'Cut
                    Clipboard_Set(.Get_Sel_Str())
                    .Del(0, False)
                Case Keys.C  'Copy
                    Clipboard_Set(.Get_Sel_Str())
                Case Keys.V  'Paste
                    .Add_Str(Clipboard.GetText)
            End Select
        End With
    End Sub

    ''' <summary>
    ''' Only in transform modes. The flags can be combined and are applied in the order all, new,
    ''' inverse.
    ''' </summary>
    Private Sub Select_New_All(All As Boolean, Neu As Boolean, Inv As Boolean)
        If Not AM_Is_Transform(WorkMode, True) Then Exit Sub

        If All Then OBJ.Select_All()
        If Neu Then OBJ.Select_New()
        If Inv Then OBJ.Select_Inv()

        Update_MW()
        Neuzeichnen(PreviewOptimization.Normal, "")
        MW_Anzeige.Focus()
    End Sub

    ''' <summary>
    ''' A selection can span both objects and drawing entities, so both are deleted before the texts
    ''' are cleaned up and the mode is adjusted.
    ''' </summary>
    Private Sub Delete_Selected()
        OBJ.Del_SEL()
        DXF.Delete_Selected()
        Texte_Bereinigen()
        AM_Nach_Löschen()

        Neuzeichnen(PreviewOptimization.Normal, "")
    End Sub

    ''' <summary>
    ''' Clipboard text first ends a running text edit. A serial-letter object consumes the text
    ''' itself; otherwise the paste file is used.
    ''' </summary>
    Private Sub Paste()
        If Not Clipboard.GetText = "" AndAlso WorkMode = MachiningMode.Text Then
            Text_Beenden(True, False)
        End If

        If Not Clipboard.GetText = "" AndAlso OBJ.Is_Serienbrief() Then
            OBJ.Serienbrief_Paste(Clipboard.GetText)
            Exit Sub
        End If

        Open_Save.Paste(AppPaths.Datei.Paste)
    End Sub

#End Region

End Class
End Namespace
