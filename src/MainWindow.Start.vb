Namespace Calleza
''' <summary>
''' The main window's life: the start (Load and the init timer), the path modes (PM_Start), caption
''' and licence info, closing, dropped files, the mouse wheel and typed text.
''' </summary>
Partial Public Class mw
    Inherits System.Windows.Forms.Form

    ''' <summary>
    ''' The file shown in the caption, so Set_Lizenzinfo can rebuild the caption with it.
    ''' </summary>
    Private Caption_Datei As String = ""

#Region "Start"

    ''' <summary>
    ''' Runs before the window is shown; the framework closes the splash screen after it. The rest
    ''' of the start runs step by step from t_Init, so the window can paint between the steps.
    ''' </summary>
    Private Sub MW_Load(ByVal o As Object, ByVal e As EventArgs) Handles MyBase.Load
        ' Removing before adding keeps one subscription each, so every command is handled once.
        RemoveHandler Global_Events.Change, AddressOf HandleCommand
        AddHandler Global_Events.Change, AddressOf HandleCommand
        RemoveHandler Global_Events.Forward, AddressOf HandleInputEvent
        AddHandler Global_Events.Forward, AddressOf HandleInputEvent

        Restore_Screen(Me, 0)

        ' MessageDialog.T_MSG is already started in MyApplication_Startup.
        Init_Step = 0
        Reset(t_Init, 100)
    End Sub

    ''' <summary>
    ''' One step per tick. Startup stays True until the last step, so Update_MW, the menus and the
    ''' tips stay quiet and messages go to a message box until then.
    ''' </summary>
    Private Sub t_Init_T(ByVal o As Object, ByVal e As EventArgs) Handles t_Init.Tick
        t_Init.Stop()
        Select Case Init_Step
            Case 0
                ' Both timers only restart themselves from their own Tick.
                modul_paint.RedrawTimer.Start()
                t_Info.Start()
                Set_Cursor(False)
                Set_Caption("")
                Set_Lizenzinfo()
                Init_Ctrls()
                ' The menus, the tool list's headers and the controls take their texts in the
                ' program's language from this event only.
                Global_Events.Send_Translate()
            Case 1
                ' A file given on the command line comes before the start project. Open_File
                ' returns at once when the file does not exist.
                Open_File(Alt(AppPaths.CMDL_Open_File, AppPaths.Datei.Startup_Project), False, False, False, False)
            Case 2
                ' Runs at most twice a day and fails quietly offline.
                Update_Check()
            Case Else
                Startup = False
                Updating = False
                ' A project opened above has already set its own mode and work mode.
                If PM = PathMode.None Then PM_Start(PathMode.DXF)
                Update_MW()
                ' "SETUP" on the command line opens the basic settings once the window is ready.
                If AppPaths.CMDL_Open_Setup Then DLG_GE.Anzeigen(Me, False, False)
                Exit Sub
        End Select
        Init_Step += 1
        t_Init.Start()
    End Sub

    ''' <summary>
    ''' Builds the dynamic menus once: the two tool list save entries, one view entry per tool list
    ''' column that can be hidden, and the recent files.
    ''' </summary>
    Private Sub Init_Ctrls()
        If ReadAndSetFlag(Init_Ctrls_Done) Then Exit Sub

        MW_MNU_Tools_Save.DropDownItems.Add(New TipMenuItem("MW_MNU_Tools_Save_Complete"))
        MW_MNU_Tools_Save.DropDownItems.Add(New TipMenuItem("MW_MNU_Tools_Save_Tool"))

        ' The property travels in ControlText, which MNU_Tools_View_Change reads back; the check
        ' mark shows whether the column is shown.
        For Each T As TechParameter In Tool_Init.TP
            If T.Can_Hide Then MW_MNU_Tools_View.DropDownItems.Add(New TipMenuItem("MW_MNU_Tools_View_" & T.Kind.ToString, T.Kind.ToString, "TP_" & T.Kind.ToString, T.Show))
        Next

        ' "" only rebuilds the menu from File_List.
        Update_Recent_File_List("")

        ' Selects the first tool and starts the list's auto-hide timer.
        MW_LST_Tools.Init()
    End Sub

#End Region

#Region "Programmmodus"

    ''' <summary>
    ''' Switches the path mode: hides the open dialogs of the other modes, resets the work mode
    ''' (Selektieren in DXF mode, None in the others), opens the dialog of the new mode, rescales and
    ''' repaints. Coming back from the simulation the dialog is not set up again; the SIM OK button
    ''' shows it itself, with the values it had.
    ''' </summary>
    Public Sub PM_Start(ByVal P As PathMode)
        Dim Von_SIM As Boolean = PM = PathMode.SIM
        PM = P

        ' Only open forms are looked at, so no dialog is created just to be hidden.
        For Each F As Form In Application.OpenForms.OfType(Of Form).ToList
            If TypeOf F Is dlg_3DP AndAlso P <> PathMode.STL_PREVIEW Then F.Visible = False
            If TypeOf F Is dlg_3D AndAlso Enum_Extensions.DoesNotContain(P, PathMode.STL_FREI, PathMode.STL_BLOCK) Then F.Visible = False
            If TypeOf F Is DLG_Halftoner AndAlso P <> PathMode.PIC Then F.Visible = False
            If TypeOf F Is dlg_Laser AndAlso P <> PathMode.Laserpic Then F.Visible = False
            If TypeOf F Is RotaDialog AndAlso P <> PathMode.Rotationskörper Then F.Visible = False
        Next

        If P = PathMode.DXF Then Enter_Safe_State() Else AM_Start(MachiningMode.None)

        ' The laser dialog needs the picture file, and the rotation dialog starts this mode itself,
        ' so both are shown by their callers.
        If Not Von_SIM Then
            Select Case P
                Case PathMode.STL_PREVIEW : dlg_3DP.Init_Me()
                Case PathMode.STL_FREI, PathMode.STL_BLOCK : dlg_3D.Init_Me()
                Case PathMode.PIC : DLG_Halftoner.Init_Me()
            End Select
        End If

        ' An empty drawing keeps the current zoom, since there is nothing to fit.
        If P <> PathMode.DXF OrElse DXF.C_Lines > 0 OrElse OBJ.Items.Count > 0 Then Anzeige_Skalieren()
    End Sub

#End Region

#Region "Titel und Lizenz"

    ''' <summary>
    ''' Sets the window title: "Calleza", the file name of D, and while unlicensed the shareware
    ''' note. For example "Calleza - Part.e12".
    ''' </summary>
    Public Sub Set_Caption(ByVal D As String)
        Caption_Datei = D
        Me.Text = "Calleza" & PickString(D <> "", " - " & File_Name_Ext(D), "") & PickString(Lizenz.IsValid, " - " & Alt(Ü("MW_Shareware"), "Shareware"), "")
    End Sub

    ''' <summary>
    ''' Shows the licence state in the caption and on the licence menu. Lizenz.IsValid True is the
    ''' unlicensed (shareware) state.
    ''' </summary>
    Public Sub Set_Lizenzinfo()
        MW_MNU_Licenses.ForeColor = PickColor(Lizenz.IsValid, Color.Red, SystemColors.MenuText)
        Set_Caption(Caption_Datei)
    End Sub

#End Region

#Region "Schließen, Drag and Drop, Mausrad, Texteingabe"

    ''' <summary>
    ''' Stores the window, the settings, the post-processor settings and the tool list. Writes are
    ''' skipped by the settings code itself while Dont_Save is set. The program count is kept as the
    ''' start keeps it (Check_Registry).
    ''' </summary>
    Private Sub MW_FC(ByVal o As Object, ByVal e As FormClosingEventArgs) Handles Me.FormClosing
        Einstellungen.Prog_Is_Closing = True
        Save_Screen(Me, 0)
        Setup_CAM(False, "")
        State_CAM(False)
        PP.Save(AppPaths.Datei.Settings_PP)
        TLS.Save()
        Standards.SyncFile(AppPaths.Datei.Settings_Controls, False)
        Check_Registry()
    End Sub

    Private Sub MW_DD(ByVal o As Object, ByVal e As DragEventArgs) Handles Me.DragDrop
        If Not e.Data.GetDataPresent(DataFormats.FileDrop) Then Exit Sub
        Dim Dateien As String() = CType(e.Data.GetData(DataFormats.FileDrop), String())
        ' The first file is opened; any further ones are added beside it, as MW_MNU_Add does.
        For I = 0 To Dateien.Length - 1
            Open_File(Dateien(I), False, False, False, I > 0)
        Next
    End Sub

    Private Sub MouseWheelHandler(ByVal o As Object, ByVal e As MouseEventArgs) Handles MW_Anzeige.MouseWheel
        If Updating Then Exit Sub
        ' One notch zooms by the same factor as the View menu, about the point under the cursor.
        Zoom(PickDouble(e.Delta > 0, 1.5, 1 / 1.5), e.X, e.Y)
    End Sub

    ''' <summary>
    ''' KeyPressHandler collects the typed characters and restarts this timer with each key; when it
    ''' runs out, the collected text goes into the current text at once.
    ''' </summary>
    Private Sub T_Text_Type_T(ByVal o As Object, ByVal e As EventArgs) Handles T_Text_Type.Tick
        T_Text_Type.Stop()
        If TXT IsNot Nothing Then TXT.Add_Str(Text_Typing_Cache)
        Text_Typing_Cache = ""
    End Sub

    ''' <summary>
    ''' Started by DXF.Export with the external editor: when the editor ends, the edited drawing is
    ''' reloaded as MW_MNU_Update reloads a drawing.
    ''' </summary>
    Private Sub T_DXF_Edit_T(ByVal o As Object, ByVal e As EventArgs) Handles T_DXF_Edit.Tick
        If DXF_Edit_Process IsNot Nothing AndAlso Not DXF_Edit_Process.HasExited Then Exit Sub
        T_DXF_Edit.Stop()
        Open_File(AppPaths.Datei.DXF_Edit, True, False, True, False)
    End Sub

#End Region

End Class
End Namespace
