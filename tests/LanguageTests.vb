Imports System.IO
Imports Calleza

''' <summary>Units and texts the user chooses: the basic settings (DLG_GE) and the translation dialog.</summary>
Public Class LanguageTests
    <Fact> Public Sub LengthUnitChosenInBasicSettingsIsShownAndKept()
        ProgramStart.Ensure()
        Dim Old As Unit2 = Length_Calleza
        Dim D As String = Path.Combine(ProgramStart.Temp_Dir(), "Settings CAM.txt")
        Dim F As DLG_GE = DefaultForms.Form(Of DLG_GE)()
        Dim L As DropDown2 = F.GE_LST_L_Calleza
        Try
            Length_Calleza = Unit2.mm
            F.Anzeigen(Nothing, False, False)
            F.RW_Config(False)
            Assert.Equal("25.40mm", FormatValue(25.4, Unit2.Length))
            ' A click on the list pops its rows up (Drop_Down), wired to LST_Changed; here the rows are
            ' prepared and wired alone, since the pop-up would pump pending window messages.
            L.Update_Liste()
            L.ItemList.Prepare_Dropdown(L, L.Width)
            AddHandler L.ItemList.Changed, AddressOf L.LST_Changed
            Try
                L.ItemList.Set_Tag_S(Unit2.Inch.ToString, True)
            Finally
                RemoveHandler L.ItemList.Changed, AddressOf L.LST_Changed
            End Try
            Assert.Equal(Unit2.Inch, Length_Calleza)
            Assert.Equal("1.000in", FormatValue(25.4, Unit2.Length))
            Einstellungen.CAM_Setup_Changed = True
            Setup_CAM(False, D)
            Length_Calleza = Unit2.mm
            Setup_CAM(True, D)
            Assert.Equal(Unit2.Inch, Length_Calleza)
        Finally
            Length_Calleza = Old
            F.RW_Config(False)
            F.Visible = False
        End Try
    End Sub

    <Fact> Public Sub MenusAndToolListHeadersAreTranslatedWhenTheMainWindowStarts()
        ProgramStart.Ensure()
        Dim W As mw = DefaultForms.Form(Of mw)()
        ' As the designer leaves them.
        W.MW_MNU_Add.Text = "MW_MNU_Add"
        For Each TP As TechParameter In Tool_Init.TP
            TP.Header_Str = ""
        Next
        ' Load and the first start step (t_Init); the later steps are not run here.
        GetType(mw).GetMethod("MW_Load", Reflection.BindingFlags.NonPublic Or Reflection.BindingFlags.Instance).Invoke(W, {W, EventArgs.Empty})
        GetType(mw).GetMethod("t_Init_T", Reflection.BindingFlags.NonPublic Or Reflection.BindingFlags.Instance).Invoke(W, {W, EventArgs.Empty})
        W.t_Init.Stop() : W.t_Info.Stop() : modul_paint.RedrawTimer.Stop()
        Assert.Equal(Ü("MW_MNU_Add").Trim, W.MW_MNU_Add.Text)
        Assert.Equal("Name", Tool_Init.TP.First(Function(TP) TP.Kind = ToolProperty.Name).Header_Str)
    End Sub

    <Fact> Public Sub ChangedTranslationIsSavedAndReadAgain()
        ProgramStart.Ensure()
        Dim Keep As String = AppPaths.Dir.Data
        ' The user's own texts go to the data folder (c_Sprache.File_EXP).
        AppPaths.Dir.Data = ProgramStart.Temp_Dir() & "\"
        Dim F As TranslationDialog = DefaultForms.Form(Of TranslationDialog)()
        Try
            ' F3 and a right click on a control open the dialog at its text (Sprachfunktionen).
            F.Find_Translation("MSG_Autolayer")
            Assert.True(F.Visible)
            F.TR_EDT_A.Text = "Layers sorted"
            ' Hiding the dialog stores the text being edited.
            F.Visible = False
            Assert.Equal("Layers sorted", New c_Sprache(Sprache.LNG).Get_Raw("MSG_Autolayer"))
        Finally
            F.Visible = False
            AppPaths.Dir.Data = Keep
            Sprache = New c_Sprache(Sprache.LNG)
        End Try
    End Sub
End Class
