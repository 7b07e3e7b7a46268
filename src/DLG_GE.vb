' A settings dialog that loads the stored configuration into its controls on Load and writes it
' back whenever a handled control changes or the form becomes hidden. RW_Config carries both
' directions through a single flag. Control changes are routed by ControlText to language, scale,
' unit, cut-direction and preset actions. Global Translate and Forward events are hooked on Load,
' re-laying out the form and handling the DXF editor path field.
Imports Calleza
Namespace Calleza
Public Class DLG_GE
    Private Sub _L() Handles Me.Load


        ' Removing each handler before adding it keeps a repeated Load from subscribing the same
        ' handler twice.
        RemoveHandler Global_Events.Translate, AddressOf Trans_Resize
        AddHandler Global_Events.Translate, AddressOf Trans_Resize

        RemoveHandler Global_Events.Forward, AddressOf _F
        AddHandler Global_Events.Forward, AddressOf _F

        Einstellungen.CAM_Setup_Changed = True

        'Presets auflisten
        ControlFactory.List_PPs(GE_LST_Presets)

        RW_Config(False)

        GE_LST_Presets.Set_S(Einstellungen.Steuerungspreset, False)


    End Sub

    ''' <summary>
    ''' Also runs on every global Translate event, so the grid is laid out again and the client size
    ''' refit after a language or scale change.
    ''' </summary>
    Private Sub Trans_Resize() Handles Me.Shown
        ControlFactory.Grid_Layout(Me, "", Nothing)
        ControlFactory.Adjust_ClientSize(Me, False)
    End Sub

    Private Sub _VC(o As Object, e As EventArgs) Handles Me.VisibleChanged

        ' Hiding the dialog stores the current control values back.
        If Not Visible Then RW_Config(True)
    End Sub

    Private Sub _CL(o As Object, e As EventArgs) Handles Me.FormClosing, Me.Closing
        ' Handles both FormClosing and Closing, so this can run twice in one close.
        mw.BringToFront()
    End Sub

    ''' <summary>
    ''' R is False when loading controls on Load, and True when storing from controls on a change or
    ''' on hide.
    ''' </summary>
    Sub RW_Config(R As Boolean)

        ControlFactory.S(GE_LST_Sprache, Sprache.LNG, R)
        ControlFactory.S(GE_LST_Basissprache, Sprache_Basis.LNG, R)
        ControlFactory.V(GE_UD_Scale, ScaleFactor, R)
        ControlFactory.S(GE_EDT_DXF_App, DXF_Editor, R)
        ControlFactory.B(GE_CHK_Tooltips, Tips_Hide, R)

        ControlFactory.E(GE_LST_L_DXF, Length_DXF, R)
        ControlFactory.E(GE_LST_L_STL, Length_STL, R)
        ControlFactory.E(GE_LST_L_CNC, Length_CNC, R)
        ControlFactory.E(GE_LST_L_Calleza, Length_Calleza, R)
        ControlFactory.E(GE_LST_F_CNC, Feed_CNC, R)
        ControlFactory.E(GE_LST_F_Calleza, Feed_Calleza, R)

        ControlFactory.V(GE_UD_Clearance, Einstellungen.Sicherheitshöhe, R)
        ControlFactory.B(GE_LST_Cut_Dir, Gleichlauf, R)
        ControlFactory.B(GE_LST_Z_Origin, Z0_Unten, R)

        ControlFactory.E(GE_LST_Start, Einstellungen.Startstrategie, R)
        ControlFactory.E(GE_LST_End, Einstellungen.Endstrategie, R)

    End Sub

    Private Sub _C(e As eInfo) Handles GE_LST_Sprache.Changed, GE_LST_L_Calleza.Changed, GE_LST_Cut_Dir.Changed, GE_LST_F_Calleza.Changed, GE_UD_Scale.Changed, GE_BTN_OK.Changed, GE_LST_Presets.Changed, GE_LST_Basissprache.Changed
        ' The settings are stored first, so the cases below act on the values just chosen.
        RW_Config(True)
        ' Cases match the ControlText set in the designer; both Calleza unit lists send "Unit
        ' Change".
        Select Case e.ControlText
            Case "Sprache" : LNG_Change(e.Tag_S)
            Case "Basissprache" : LNG_Change(e.Tag_S, True)
            Case "Scale"
                Global_Events.Send_Translate()
                If Scale_Restart_Tip.ReadAndClearFlag() Then MessageDialog.MSG("MSG_Scale_Restart")
            Case "Unit Change" : Global_Events.Send_Unit_Change()
            Case "Dir Change" : OBJ.Neuberechnen(, , , False)
            Case "Preset" : PP.Preset(e.Text, e.Tag_S)
            Case "OK" : Close()
        End Select

    End Sub

    Private Sub _F(e As eInfo)
        If Strings.Gleich(e.Name, "GE_EDT_DXF_App") Then
            ' A mouse-down in the DXF editor field opens an executable picker starting in Program
            ' Files and copies the picked file name into the field.
            If e.EVNT = UiEvent.M_Dn Then DLG_Open(FileFormat.EXE, Environment.GetFolderPath(Environment.SpecialFolder.ProgramFiles), "", Nothing, False) : GE_EDT_DXF_App.Text = D_Open.FileName

        End If
    End Sub

    Private Scale_Restart_Tip As Boolean = True
End Class
End Namespace
