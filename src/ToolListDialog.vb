' Edits the tool-list options in a dialog that loads the settings into its controls when shown and
' writes them back when hidden. It listens to global events: the OK button hides the dialog, and a
' mouse-down on the path field opens a folder picker. RW_Config holds the single mapping between
' controls and settings, and its flag sets the direction.
Namespace Calleza
Public Class ToolListDialog
    Inherits DialogBase
    Private Sub Dialog_Load() Handles Me.Load
        AddHandler Global_Events.Change, AddressOf OnGlobalChange
        AddHandler Global_Events.Forward, AddressOf OnGlobalForward
        Einstellungen.CAM_Setup_Changed = True
    End Sub
    Private Sub Dialog_Shown() Handles Me.Shown
        RW_Config(False)
        ControlFactory.Grid_Layout(Me, "RS", Nothing)

    End Sub
    Public Sub OnGlobalChange(ByVal e As eInfo)
        Select Case e.Name
            Case "TLO_BTN_OK" : Me.Visible = False
        End Select
    End Sub
    Private Sub Dialog_VisibleChanged(ByVal o As Object, ByVal e As EventArgs) Handles Me.VisibleChanged
        ' Hiding the dialog, whatever causes it, is when edits are saved: settings are written
        ' before the tool-change event is sent, so listeners see the new values.
        If Not Me.Visible Then
            RW_Config(True)
            Call Global_Events.Send_Tool_Change()
        End If
    End Sub
    Private Sub OnGlobalForward(ByVal e As eInfo)
        If e.Name = "TLO_EDT_Path" AndAlso e.EVNT = UiEvent.M_Dn Then
            If D_Folder.ShowDialog() = System.Windows.Forms.DialogResult.OK Then
                TLO_EDT_Path.Text = D_Folder.SelectedPath
            End If
        End If
    End Sub
    ''' <summary>
    ''' With R True, control values are copied into the settings; with False, the controls are
    ''' filled from the settings.
    ''' </summary>
    Sub RW_Config(ByVal R As Boolean)
        ControlFactory.S(TLO_EDT_Path, ToolListOptions.Path, R)
        ControlFactory.V(TLO_UD_Zeilen, ToolListOptions.Zeilen, R)
        ControlFactory.B(TLO_CHK_Autohide, ToolListOptions.Autohide, R)
        ControlFactory.V(TLO_UD_Zeilen_Min, ToolListOptions.Zeilen_Min, R)
        ControlFactory.B(TLO_CHK_Display_Units, ToolListOptions.Display_Units, R)
        ControlFactory.E(TLO_LST_U_VC, Einstellungen.Feed_Vc, R)
        ControlFactory.E(TLO_LST_U_SD, Einstellungen.Unit_Spandicke, R)
        If R Then
            If ToolListOptions.Path <> "" Then
                Dim D As String = ToolListOptions.Path
                ' A folder that no longer exists clears the path; an existing folder gets a tool
                ' definition file if none is there.
                If Not IO_funktionen.Dir_Exists(D) Then
                    ToolListOptions.Path = ""
                Else
                    If Not IO_funktionen.File_Exists(AppPaths.Datei.Tools_Def(False)) Then Call Globale_Variablen.TLS.Save(AppPaths.Datei.Tools_Def(False), True)
                End If
            End If
        End If

    End Sub
End Class
End Namespace
