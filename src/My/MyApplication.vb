' Handles the application's Startup and UnhandledException events. Startup prepares the session in
' a fixed sequence: screen and cursor state, random seed, the message timer, the scale factor,
' inch units when LNG_Inch is true, then settings, CAM and CNC state, and the shared EH, PP and
' TLS objects. The exception handler blocks saving via Dont_Save, ends the application, then shows
' either a plain message or an error dialog whose choices feed Report_Error.
Imports Microsoft.VisualBasic.ApplicationServices
Imports Calleza

Namespace My
    Partial Friend Class MyApplication
        Private Sub MyApplication_Startup(ByVal o As Object, ByVal e As ApplicationServices.StartupEventArgs) Handles Me.Startup

            modul_paint.Screen.Z = 1
            Set_Cursor(True)

            Randomize()

            ' Queued messages (MessageDialog.MSG) are shown by this timer's Tick.
            MessageDialog.T_MSG.Start()

            ' Max keeps the factor at least 1, so a 1080-pixel-high screen (0.9) gets 1, while
            ' 1440 gives 1.2.
            ScaleFactor = Runden(Max(System.Windows.Forms.Screen.PrimaryScreen.Bounds.Height / 1200, 1), 0.1)

            If LNG_Inch() Then
                Length_Calleza = Unit2.Inch
                Length_CNC = Unit2.Inch
                Feed_Calleza = Unit2.inch_min
                Feed_CNC = Unit2.inch_min
            End If

            Init_TP()

            Init_Hotkeys()

            Lizenz = New c_Lizenz

            Standards.SyncFile(AppPaths.Datei.Settings_Controls, True)
            Setup_CAM(True, "")
            State_CAM(True)

            CNC.OS_Settings(AppPaths.Datei.Settings_CNC, True, "", "")
            CNC.OS_State(AppPaths.Datei.State_CNC, True)

            EH = New c_Units

            PP = New PostProcessor

            TLS.Open()

            Check_Registry()

            GC.Collect()
        End Sub

        Private Sub _UnhandledException(o As Object, e As ApplicationServices.UnhandledExceptionEventArgs) Handles Me.UnhandledException
            Dont_Save = True ' try to absolutly NOT SAVE any files at this point. We don't know the status and such calls eventually could overwrite something....

            ' The application closes once this handler returns, whatever the user picks below.
            e.ExitApplication = True

            ' When the two version values differ, only the message box appears and no report can
            ' be sent.
            If Update.Version_Get() <> Version.c_Build Then
                MsgBox("Ein Fehler ist aufgetreten :-(" & vbNewLine & "Schaue auf meiner Homepage ob es eine neue Version gibt, eventuell ist das Problem schon behoben." & vbNewLine & "Exception: " & e.Exception.Message & vbNewLine & vbNewLine & "Source: " & e.Exception.Source)
                Exit Sub
            End If

            With dlg_Error
                .ER_txt_Error.Text = "Exception: " & e.Exception.Message & vbNewLine & vbNewLine & "Source: " & e.Exception.Source

                ' Report_Error runs only when the dialog returns OK.
                If .ShowDialog() = DialogResult.OK Then
                    Report_Error(e.Exception, .ER_txt_Comment.Text, .CHK_Comment.Checked, .CHK_Config.Checked, .CHK_Project.Checked, .CHK_Files.Checked)
                End If
            End With


        End Sub
    End Class


End Namespace
