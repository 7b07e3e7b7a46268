Imports System.IO
Imports System.Reflection
Imports Calleza

''' <summary>
''' The program's default instance of a form (My.Forms, Friend in the program), the one its own code
''' reaches by the form's name (mw, DLG_GE, ...).
''' </summary>
Friend Module DefaultForms
    Public Function Form(Of T As Form)() As T
        Dim Forms As Object = GetType(mw).Assembly.GetType("My.MyProject").GetProperty("Forms", BindingFlags.NonPublic Or BindingFlags.Static).GetValue(Nothing)
        Return CType(Forms.GetType().GetProperty(GetType(T).Name).GetValue(Forms), T)
    End Function

    ''' <summary>Raises a protected On... event method of C, as Windows does for a user's input.</summary>
    Public Sub Raise(C As Control, Method As String, E As EventArgs)
        GetType(Control).GetMethod(Method, BindingFlags.NonPublic Or BindingFlags.Instance).Invoke(C, {E})
    End Sub
End Module

Public Class DialogTests
    <Fact> Public Sub PostProcessorSettingsSurviveTheDialog()
        ProgramStart.Ensure()
        Dim Keep As PostProcessor = PP
        Dim Units() As Unit2 = {Length_CNC, Feed_CNC}
        Dim D As String = ProgramStart.Temp_Dir()
        Dim F As PostProcessorDialog = DefaultForms.Form(Of PostProcessorDialog)()
        ' Shown as the setup menu shows it; its Load fills the lists and the controls.
        F.Anzeigen(Nothing, False, False)
        Try
            PP = New PostProcessor
            ' Values other than the defaults, in every kind of control the dialog has.
            With PP
                .Endung = "tap" : .Use_Arcs = False : .IJRelative = False
                .TXT_Prog_Start = "G21 G90" & vbCrLf & "(start)" : .TXT_Prog_End = "M30" : .TXT_Object_Start = "(op)" : .TXT_Tool_Change = "M6 T<T>"
                .TXT_B_DN = "M3" : .TXT_A_DN = "G4 P1" : .TXT_B_UP = "M5" : .TXT_A_UP = "G4 P2"
                .B_DN_Always = True : .A_DN_Always = True : .B_UP_Always = True : .A_UP_Always = True
                .TXT_Cool_Mist_on = "M7" : .TXT_Cool_Mist_off = "M9" : .TXT_Cool_Flood_on = "M8" : .TXT_Cool_Flood_off = "M9 (flood)"
                .CoordX.Name = "U" : .CoordX.Order = 3 : .CoordX.Scale = -2.5 : .CoordX.Format = "0.000" : .CoordX.Repeat = True
                .CoordZ.Enable = False
                .PlotAxisZ = True : .ZUpCode = "M11" : .ZDownCode = "M10" : .RapidFeedXY = "F3000" : .RapidFeedZ = "F500"
                .N_Start = 100 : .Commands = {"G00", "G01", "G02", "G03"} : .CMD_Order = 2 : .CMD_Repeat = False
                .Encoder = TextEncoding.UTF8 : .Delimiter = "" : .Decimal_Point = "," : .Line_End = ";"
                .Replace_Chars = "Ä|AE" & vbCrLf & "Ö|OE" : .Special_Formatter = SerialFormat.VHF
            End With
            Length_CNC = Unit2.Inch : Feed_CNC = Unit2.inch_min
            Einstellungen.CAM_Setup_Changed = True
            PP.Save(Path.Combine(D, "before.txt"))
            ' Values to controls as Update_PP does, then back as hiding the dialog does.
            PP.SyncDialog(False)
            F.Visible = False
            PP.Save(Path.Combine(D, "after.txt"))
            Assert.Equal(File.ReadAllText(Path.Combine(D, "before.txt")), File.ReadAllText(Path.Combine(D, "after.txt")))
        Finally
            F.Visible = False
            PP = Keep
            Length_CNC = Units(0) : Feed_CNC = Units(1)
            ' The dialog fills its controls only on Load; they show the program's settings again.
            PP.SyncDialog(False)
        End Try
    End Sub

    <Fact> Public Sub ClickingALayerRowSendsThatLayer()
        ProgramStart.Ensure()
        Dim Keep As DxfDocument = DXF
        Dim D As String = Path.Combine(ProgramStart.Temp_Dir(), "layers.dxf")
        ' In mm ($INSUNITS 4), so the import asks no unit.
        File.WriteAllText(D, "0" & vbLf & "SECTION" & vbLf & "2" & vbLf & "HEADER" & vbLf & "9" & vbLf & "$INSUNITS" & vbLf & "70" & vbLf & "4" & vbLf & "0" & vbLf & "ENDSEC" & vbLf &
            "0" & vbLf & "SECTION" & vbLf & "2" & vbLf & "ENTITIES" & vbLf &
            "0" & vbLf & "LINE" & vbLf & "8" & vbLf & "A" & vbLf & "10" & vbLf & "0" & vbLf & "20" & vbLf & "0" & vbLf & "11" & vbLf & "50" & vbLf & "21" & vbLf & "0" & vbLf &
            "0" & vbLf & "LINE" & vbLf & "8" & vbLf & "B" & vbLf & "10" & vbLf & "0" & vbLf & "20" & vbLf & "10" & vbLf & "11" & vbLf & "50" & vbLf & "21" & vbLf & "10" & vbLf &
            "0" & vbLf & "ENDSEC" & vbLf & "0" & vbLf & "EOF" & vbLf)
        Dim F As dlg_Layers = DefaultForms.Form(Of dlg_Layers)()
        Try
            DXF = New DxfDocument(Nothing)
            DXF.Import(D)
            Dim B As _Layer = DXF.Layers.First(Function(L) L.Name = "B")
            ' The layers menu shows the dialog with one row per file, then one per layer.
            F.Anzeigen()
            Dim List As GridList = F.LL_LST_Layers
            Dim Row As Integer = List.Zeilen.FindIndex(Function(Z) Z.Tag_O Is B AndAlso Z.Einrückung > 0)
            Dim Sent As eInfo = Nothing
            Dim H As GridList.ChangedEventHandler = Sub(e) Sent = e
            AddHandler List.Changed, H
            Try
                ' A click on the name, right of the three check boxes.
                DefaultForms.Raise(List, "OnMouseUp", New MouseEventArgs(MouseButtons.Left, 1, List.Width - 40, Row * ControlFactory.H_Def() + 5, 0))
            Finally
                RemoveHandler List.Changed, H
            End Try
            Assert.NotNull(Sent)
            Assert.Same(B, Sent.Tag_O)
            Assert.Equal("NAME", Sent.Spalte_Tag_S)
            ' The dialog selects the lines of that layer.
            Dim LB As Integer = DXF.Layers.IndexOf(B)
            For I As Integer = 0 To DXF.C_Lines - 1
                Assert.Equal(DXF.Lines(I).Layer = LB, DXF.Lines(I).Selected)
            Next
        Finally
            F.Visible = False
            DXF = Keep
        End Try
    End Sub

    <Fact> Public Sub AnsweredQuestionsShowTheirTextAndGiveTheWindowsBack()
        ProgramStart.Ensure()
        Dim Other As New Form With {.ShowInTaskbar = False}
        Other.Show()
        Dim Info As DLG_Info = DefaultForms.Form(Of DLG_Info)()
        Dim Unit As dlg_Unit = DefaultForms.Form(Of dlg_Unit)()
        Dim Text_Width As Integer = 0
        ' Answers from inside the modal loop as the buttons do: Yes to the question, inch to the unit.
        Dim Answer As New Timer With {.Interval = 100}
        AddHandler Answer.Tick, Sub()
                                    If Info.Visible Then Text_Width = Info.IN_CT.Suggest_Width() : Info.Schließen(True)
                                    If Unit.Visible Then Unit.UN_chk_Inch.Checked = True : Unit.Visible = False
                                End Sub
        Answer.Start()
        Try
            Assert.True(MessageDialog.Yes_No("MSG_Autolayer"))
            Assert.True(Text_Width > 0)
            Assert.True(Other.Enabled)
            Assert.Equal(Unit2.Inch, Unit.Get_Unit(Unit2.Ask, False))
            Assert.True(Other.Enabled)
        Finally
            Answer.Dispose()
            Other.Close()
        End Try
    End Sub

    <Fact> Public Sub BasicSettingsKeepAValueChangedBeforeOk()
        ProgramStart.Ensure()
        Dim F As DLG_GE = DefaultForms.Form(Of DLG_GE)()
        Dim Keep As String = DXF_Editor
        F.Anzeigen(Nothing, False, False)
        Try
            F.GE_EDT_DXF_App.Text = "/usr/bin/editor"
            ' OK closes the dialog, for which Mono raises Closing (CancelEventArgs) and FormClosing.
            Jobs.Press(F.GE_BTN_OK)
            Assert.False(F.Visible)
            Assert.Equal("/usr/bin/editor", DXF_Editor)
        Finally
            DXF_Editor = Keep
        End Try
    End Sub

    <Fact> Public Sub TranslationDialogFitsTheScreen()
        ProgramStart.Ensure()
        Dim F As TranslationDialog = DefaultForms.Form(Of TranslationDialog)()
        ' Shown as Setup > Translate shows it; it is designed wider than the screen.
        F.Visible = True
        Try
            Assert.True(System.Windows.Forms.Screen.FromControl(F).WorkingArea.Contains(F.Bounds), F.Bounds.ToString)
        Finally
            F.Visible = False
        End Try
    End Sub

    <Fact> Public Sub ALinkOnTheFirstLineTakesThePointer()
        ProgramStart.Ensure()
        Using V As New LinkedTextView With {.Width = 400, .Height = 100}, B As New Bitmap(400, 100)
            V.DocumentText = "[LINK,https://example.com/] Manual"
            V.DrawToBitmap(B, New Rectangle(0, 0, 400, 100))
            DefaultForms.Raise(V, "OnMouseMove", New MouseEventArgs(MouseButtons.None, 0, 10, 10, 0))
            Assert.Equal(Cursors.Hand, V.Cursor)
        End Using
    End Sub

    <Fact> Public Sub ZoomMenuCommandReachesTheMainWindow()
        ProgramStart.Ensure()
        Dim W As mw = DefaultForms.Form(Of mw)()
        ' The main window subscribes in its Load; its start-up steps (t_Init) are not run here.
        GetType(mw).GetMethod("MW_Load", BindingFlags.NonPublic Or BindingFlags.Instance).Invoke(W, {W, EventArgs.Empty})
        W.t_Init.Stop()
        Dim Keep As PathMode = PM
        Dim View As s_Anzeige = modul_paint.Screen
        Try
            PM = PathMode.DXF
            Global_Events.Send_Change(New eInfo(W.MW_MNU_Zoom_In, 0, 0, ""))
            Assert.Equal(CSng(View.Z * 1.5), modul_paint.Screen.Z)
        Finally
            PM = Keep
            modul_paint.Screen = View
        End Try
    End Sub
End Class
