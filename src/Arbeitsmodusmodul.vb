' Switches the program between machining modes and keeps the mode-dependent global state in step
' with the active one. AM_Start drives each switch in this module. It finishes the outgoing mode
' in AM_Abschluss and clears per-mode state in AM_Zeug_Zurücksetzen. It then either opens an undo
' step or clears the undo history, stores the new WorkMode, and runs the STL or DXF setup for the
' current PathMode. Finally it refreshes and redraws the main window. Most setup branches set
' contour kind, operation mode, point snapping and engraving side through SetContourMode.
' AM_Nach_Löschen and Enter_Safe_State switch modes by calling AM_Start, not by writing WorkMode.
Imports Calleza

Namespace Calleza
Friend Module Arbeitsmodusmodul

#Region "Members"

    ''' <summary>
    ''' The mode that is currently active. AM_Start assigns it only after the outgoing mode has been
    ''' finished, so AM_Abschluss still sees the old value.
    ''' </summary>
    Public WorkMode As MachiningMode = MachiningMode.Selektieren
    ''' <summary>
    ''' The mode that was active before the most recent AM_Start call. This holds even when AM_Start
    ''' restarts the same mode.
    ''' </summary>
    Public AM_Last As MachiningMode = MachiningMode.Selektieren

    Public ToolMode As TextMode = TextMode.Start                        ' mit Tastenkombination gewählter Zustand
    Public T_Tile_Modus As ZeroStrategy = ZeroStrategy.Tile_XY
    ''' <summary>
    ''' Step counter within a multi-step function. Every AM_Start resets it to 0, and so does
    ''' choosing a tile strategy other than Tile_XY.
    ''' </summary>
    Public Arbeitsschritt As Integer = 0
    Public QR_DLG_Open As Boolean = False               ' Window for q&d measuring

#End Region

    ''' <summary>
    ''' Acts only when PM is DXF. The first call finishes the current mode, so Selektieren is then
    ''' entered from None and AM_Last ends as None.
    ''' </summary>
    Public Sub Enter_Safe_State()
        If PM = PathMode.DXF Then
            AM_Start(MachiningMode.None)
            AM_Start(MachiningMode.Selektieren)
        End If
    End Sub

    Public Sub AM_Start(ByVal Neu As MachiningMode)
        ' Abschlussarbeiten bzgl. AKT, dann neu Aktivieren & Zeichnen

        DXF.Check_One_Line()
        ' AM_Last is captured before any cleanup, while WorkMode still names the outgoing mode.
        AM_Last = WorkMode
        AM_Abschluss(Neu)

        'Bei Start einer Funktion alle Tiles verschieben / löschen
        AM_Zeug_Zurücksetzen()

        ' Selektieren, T_Move, T_Scale and T_Flip start a new undo step. Entering any other mode
        ' discards OBJ's undo history.
        If AM_Is_Undoable(Neu) Then
            Transform.Set_New_Undo = True
        Else
            OBJ.Clear_Undo()
        End If

        WorkMode = Neu
        ' PM containing STL_FREI gets the STL setup and PM = DXF gets the DXF setup. Any other PM
        ' gets neither.
        If PM.Contains(PathMode.STL_FREI) Then AM_Start_STL()
        If PM = PathMode.DXF Then AM_Start_DXF()

        mw.Update_MW()
        modul_paint.Neuzeichnen(PreviewOptimization.Normal, "")
    End Sub

    ''' <summary>
    ''' Case Else covers every STL mode without its own branch: snapping goes to Auto and a preview
    ''' is built through STL.Create_Preview.
    ''' </summary>
    Private Sub AM_Start_STL()
        ' Parameter setzen
        Select Case WorkMode
            Case MachiningMode.STL_Select
                SetContourMode(ContourKind.STL_Selected_Area, OperationMode.Auto, PointSnap.None, LeftRight.None)

            Case MachiningMode.STL_Deselect
                SetContourMode(ContourKind.STL_Deselected_Area, OperationMode.Auto, PointSnap.None, LeftRight.None)

            Case MachiningMode.Zero
                SetContourMode(ContourKind.None, OperationMode.None, PointSnap.Auto, LeftRight.None)

            Case Else
                PS.Modus = PointSnap.Auto
                PS.AM_Reset()
                STL.Create_Preview(True, True)
        End Select
    End Sub

    Private Sub AM_Start_DXF()
        ' Entering a mode outside this list clears the OBJ and DXF selection. The listed
        ' selection, toolpath-point and transform modes keep the current selection.
        If WorkMode.DoesNotContain(MachiningMode.Selektieren, MachiningMode.Tab, MachiningMode.Start, MachiningMode.Lead_In, MachiningMode.Overcut, MachiningMode.Paste, MachiningMode.T_Stamp, MachiningMode.T_Tile, MachiningMode.T_Scale, MachiningMode.T_Move, MachiningMode.T_Flip, MachiningMode.T_Ref) Then Deselect_All()

        Select Case WorkMode
            Case MachiningMode.Selektieren : Transform.Get_P_Ref()

            Case MachiningMode.Part
                SetContourMode(ContourKind.Part, OperationMode.Auto, PointSnap.None, LeftRight.None)

            Case MachiningMode.Hole
                SetContourMode(ContourKind.Hole, OperationMode.Auto, PointSnap.None, LeftRight.None)

            Case MachiningMode.Engraving
                SetContourMode(ContourKind.Engraving, OperationMode.Auto, PointSnap.None, LeftRight.Direct)

            Case MachiningMode.Carve
                SetContourMode(ContourKind.Carve, OperationMode.Auto, PointSnap.None, LeftRight.None)
                ' An unsuitable tool only produces a message. The mode is still entered with the
                ' contour settings above.
                If Tool_Wrapper.Invalid_Carvetool(TLS.Tool) <> "" Then MessageDialog.MSG("MSG_Carve_Tool_Unsuitable", {TLS.Tool}, True)

            Case MachiningMode.Drill
                SetContourMode(ContourKind.Drill, OperationMode.None, PointSnap.Auto, LeftRight.None)

            Case MachiningMode.Circular_Pocket
                SetContourMode(ContourKind.Circular_Pocket, OperationMode.None, PointSnap.Auto, LeftRight.None)

            Case MachiningMode.Thread_IR, MachiningMode.Thread_OR, MachiningMode.Thread_IL, MachiningMode.Thread_OL
                SetContourMode(ContourKind.Thread, OperationMode.None, PointSnap.Auto, LeftRight.None)

            Case MachiningMode.Text
                SetContourMode(ContourKind.Engraving, OperationMode.Auto, PointSnap.Auto, LeftRight.None)
                ' The font object is created the first time Text is entered and is kept for later
                ' entries.
                If Schrift Is Nothing Then Schrift = New _Schrift(True)

            Case MachiningMode.Zero
                SetContourMode(ContourKind.None, OperationMode.None, PointSnap.Auto, LeftRight.None)

            Case MachiningMode.Order
                dlg_Order.Anzeigen(mw, False, False)

            Case MachiningMode.Tab, MachiningMode.Start, MachiningMode.Lead_In
                PS.Modus = PointSnap.Toolpath

            Case MachiningMode.OBJ_Split
                PS.Modus = PointSnap.Gerade

            Case MachiningMode.T_Move
                Transform.Get_P_Ref()
                PS.Modus = PointSnap.Auto

            Case MachiningMode.T_Flip, MachiningMode.T_Scale
                Transform.Get_P_Ref()

            Case MachiningMode.T_Tile, MachiningMode.T_Stamp
                mw.T_Tile_Stamp_Auswahlprüfung()

            Case MachiningMode.T_Ref
                ' Without a selection, T_Ref gets no reference point and keeps the snap mode left
                ' by PS.AM_Reset.
                If Transform.Any_Selected() Then
                    Transform.Get_P_Ref()
                    Globale_Variablen.PS.Modus = PointSnap.Auto
                End If

            Case MachiningMode.Gehrung
                SetContourMode(ContourKind.Gehrung, OperationMode.None, PointSnap.Linie, LeftRight.None)
        End Select

        ' Runs after every DXF setup, including Order, which has just opened its dialog.
        mw.MW_Anzeige.Focus()
    End Sub

    Private Sub AM_Abschluss(ByVal Neu As MachiningMode)
        Beschriftungsfunktionen.Text_Beenden(False, False)
        ' Leaving Paste deletes whatever is still selected in OBJ and DXF, and the stamp preview.
        If WorkMode = MachiningMode.Paste Then Globale_Variablen.OBJ.Del_SEL() : Globale_Variablen.DXF.Delete_Selected() : Transform.Del_Temp()
        ' Leaving any T_ mode removes the temporary preview and tidies DXF and OBJ. DXF.Tidy_Up's
        ' second argument is True only when the new mode is neither a T_ mode nor Selektieren.
        If AM_Is_Transform(WorkMode, False) Then
            Transform.Del_Temp()
            Globale_Variablen.DXF.Tidy_Up(False, Not AM_Is_Transform(Neu, True))
            Globale_Variablen.OBJ.Tidy_Up()
        End If
        ' The selection scope falls back to OBJ unless the outgoing mode is Selektieren or a T_
        ' mode.
        If Not AM_Is_Transform(WorkMode, True) Then Globale_Variablen.SM = SelectionScope.OBJ

        ' Leaving Gehrung or Dowel closes that mode's dialog.
        If WorkMode = MachiningMode.Gehrung Then dlg_Gehrung.Close()

        If WorkMode = MachiningMode.Dowel Then dlg_Dowel.Close()
    End Sub

    ''' <summary>
    ''' Brings the state shared with other modules back to one baseline before any mode starts, so
    ''' nothing from the previous mode carries over.
    ''' </summary>
    Private Sub AM_Zeug_Zurücksetzen()
        mw.MW_LST_Tools.Reassignment_Tool = ""

        Arbeitsschritt = 0      ' Immer --> 0, wenn Funktion gestartet

        Mehrfachauswahl.Multiselect_Items.Clear()
        Mehrfachauswahl.Multiselect_Last_Highlight = -1

        If TLS.Tool = "" Then TLS.Select_Index(0)      ' Workaround, falls QuickInfo gefaket wurden
        Transform.Reset()
        TXT = Nothing
        ToolMode = TextMode.Start
        T_Tile_Modus = ZeroStrategy.Tile_XY
        GM = LeftRight.None
        OM = OperationMode.None
        PS.AM_Reset()
        OBJ.AM_Reset()
        DXF.AM_Reset()
        Automatik.AM_Reset()
        mw.MW_UD_NP_Margin.Value = Double.MinValue
    End Sub

    ''' <summary>
    ''' Sets the four globals that the contour-creating modes read. Any omitted argument becomes
    ''' None.
    ''' </summary>
    Public Sub SetContourMode(ByVal Typ As ContourKind, Optional ByVal Modus As OperationMode = OperationMode.None, Optional ByVal Punktmodus As PointSnap = PointSnap.None, Optional ByVal Gravurmodus As LeftRight = LeftRight.None)
        Globale_Variablen.Konturtyp = Typ
        Globale_Variablen.OM = Modus
        Globale_Variablen.GM = Gravurmodus
        Globale_Variablen.PS.Modus = Punktmodus    ' Toolpath-Punkteauswahl
    End Sub

    Public Sub AM_Nach_Löschen()
        ' After a deletion, the contour-creating modes are restarted through AM_Start, which
        ' reruns the full cleanup and reset. Every other mode falls back to Selektieren.
        If WorkMode.Contains(MachiningMode.Part, MachiningMode.Hole, MachiningMode.Engraving, MachiningMode.Rotationskörper, MachiningMode.Carve, MachiningMode.Drill, MachiningMode.Circular_Pocket, MachiningMode.Thread_IR, MachiningMode.Thread_OR, MachiningMode.Thread_IL, MachiningMode.Thread_OL) Then
            AM_Start(WorkMode)
        Else
            AM_Start(MachiningMode.Selektieren)
        End If
    End Sub

    Public Function AM_Is_Transform(ByVal AM As MachiningMode, ByVal Include_Select As Boolean) As Boolean
        ' Decides by enum name: any MachiningMode whose name starts with "T_" counts, so renaming
        ' a member changes the result. Selektieren counts only when Include_Select is True.
        Return (Include_Select AndAlso AM = MachiningMode.Selektieren) OrElse AM.ToString.StartsWith("T_")
    End Function

    Public Function AM_Is_Undoable(ByVal AM As MachiningMode) As Boolean
        Return AM.Contains(MachiningMode.Selektieren, MachiningMode.T_Move, MachiningMode.T_Scale, MachiningMode.T_Flip)
    End Function

    Public Sub Deselect_All()
        Globale_Variablen.OBJ.Deselect_All()
        Globale_Variablen.DXF.Deselect_All()
    End Sub

    Public Sub Set_T_Tile_Zwischenschritt(ByVal V As ZeroStrategy)
        ' The temporary preview is removed before the selection check, so it is gone even when
        ' nothing is selected and the routine exits.
        Transform.Del_Temp()
        If Not Transform.Any_Selected Then Exit Sub

        Globale_Variablen.PS.Modus = PointSnap.None
        ' The default spacing is the selection size plus 1, rounded to whole units. For example, a
        ' width of 12.34 gives Runden(13.34, 1) = 13.
        mw.MW_UD_T_Tile_X.Value = mathematik.Runden(Transform.Bereich.Size().X + 1, 1)
        mw.MW_UD_T_Tile_Y.Value = mathematik.Runden(Transform.Bereich.Size().Y + 1, 1)

        T_Tile_Modus = V
        ' Tile_XY hands over to mw.T_Tile(True) directly. The other strategies restart at step 0
        ' with automatic point snapping.
        If V = ZeroStrategy.Tile_XY Then
            mw.T_Tile(True)
        Else
            Arbeitsschritt = 0
            Globale_Variablen.PS.Modus = PointSnap.Auto
        End If
        mw.Update_MW()
    End Sub

End Module
End Namespace
