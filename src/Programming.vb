' Produces the G-code for the current path mode and then writes it to a file, hands it to the CNC
' companion or shows it in the simulation. Sim and CNC_Starten choose the way out: with neither
' set, a save dialog picks the file; with CNC_Starten set, the code goes to the autosave file and
' CNC_Process_Start; otherwise only the simulation runs. Gcode is replaced at the start and filled
' by the mode's Prog routine before Prog_End closes it.
Namespace Calleza
Module Programming

    Public Simulating As Boolean = False
    Public Sub Programmieren(Sim As Boolean, CNC_Starten As Boolean, Optional Fasen As Boolean = False)
        AM_Start(MachiningMode.None)
        Simulating = Sim
        ' Starting the CNC overrides Sim, so such a run counts as real output.
        If CNC_Starten Then Simulating = False
        If PM = PathMode.DXF Then
            Check_Carves()
            Check_Finishingtools()
        End If
        ' Only DXF work is checked, and a failed check ends the run with nothing produced.
        If PM <> PathMode.DXF OrElse Check_Objekte() Then
            If Not Sim Then Clear_Circles(IntHelpers.Post_Inc(Lizenz.Prog_Counter, 1, Integer.MaxValue))
            Gcode = New c_Gcode(True)
            Gcode.Sim_List.Add(New c_Simitem(Ü("OP_Progstart"), 0))
            If CNC_Starten Then
                Length_CNC = Length_Calleza : Feed_CNC = Feed_Calleza
            End If
            If Not Sim AndAlso Not CNC_Starten Then
                If Steuerungspreset = "" Then CncPresetDialog.Anzeigen(mw, True, False)
                ' Cancelling the dialog returns before the cursor changes or any code is
                ' generated.
                If Not DLG_Save(FileFormat.CNC, AppPaths.Dir.Projects, Projekt_Namensvorschlag, PP.Endung, Nothing) Then Exit Sub
            End If
            Set_Cursor(True)
            ' The mode is kept in a local copy, so the later branches and Sim_Returnmode use the
            ' mode this run began with.
            Dim Mode = PM
            If Fasen Then
                OBJ.Prog_Fasen(MessageDialog.Yes_No("MSG_Chamfer_Back", Nothing))
            Else
                Select Case Mode
                    Case PathMode.DXF : OBJ.Prog()
                    Case PathMode.Laserpic : Laserengraver.Prog()
                    Case PathMode.PIC : Halftoner.Prog()
                    Case PathMode.STL_FREI, PathMode.STL_BLOCK : STL.Prog()
                    Case PathMode.Rotationskörper : Rota.Prog_Schruppen()
                End Select
            End If
            If Not Gcode.Escape Then
                Gcode.Prog_End()
                ' Two-sided STL work skips writing and simulating.
                If Not (Enum_Extensions.Contains(Mode, {PathMode.STL_FREI, PathMode.STL_BLOCK}) AndAlso STL.Beidseitig) Then
                    If Not Sim OrElse CNC_Starten Then
                        ' The CNC run always writes to the fixed autosave file instead of the
                        ' dialog's choice.
                        If CNC_Starten Then D_Save.FileName = AppPaths.Datei.CNC_Autosave
                        Gcode.Special_Formatter()
                        Textfiles.Write_Textdatei(D_Save.FileName, Gcode.Code, PP.Encoder)
                        ' The external postprocessor gets the quoted output path. A failure to
                        ' launch it is reported to the user.
                        If PP.ExternalPostProcessor <> "" Then
                            Try
                                Process.Start(PP.ExternalPostProcessor, """" + D_Save.FileName + """")
                            Catch ex As Exception
                                MessageDialog.MSG("MSG_Ext_PP_Start", {PP.ExternalPostProcessor})
                            End Try
                        End If
                        If CNC_Starten Then
                            CNC_Process_Start(D_Save.FileName)
                            If Mode = PathMode.DXF Then AM_Start(MachiningMode.Selektieren)
                        End If
                    End If
                    If Not CNC_Starten Then
                        Set_Cursor(False)
                        Gcode.Sim_List(0).Name = Ü("OP_Progstart", Zeit_Str(Gcode.Prog_Time))
                        mw.PM_Start(PathMode.SIM)
                        mw.Sim_Start()
                        mw.Update_MW()
                        Sim_Returnmode = Mode
                    End If
                End If
            End If
            Set_Cursor(False)
        End If
    End Sub
End Module
End Namespace
