Namespace Calleza
Public Class c_Tools
  ''' <summary>
  ''' Holds the translated default-set name: filled on the first call of PS_Name_Translate and
  ''' reused by every later call.
  ''' </summary>
  Private C_DEF_PS_Translated As String = ""
  ''' <summary>
  ''' Sort keys, most significant first: Sort moves the chosen property to index 0, and the older
  ''' entries stay behind it as tie-breakers in their previous order.
  ''' </summary>
  Private SES As New List(Of ToolProperty)       'Sortier-Extra-Reihenfolge
  ''' <summary>
  ''' Sort direction factor (-1 or 1) for each property, indexed by the ToolProperty value, so a
  ''' property used for sorting must have a value between 0 and 55.
  ''' </summary>
  Private Sort_Dir(55) As Integer


  ''' <summary>
  ''' Property columns of the text export. Export writes them in this order between the leading Name
  ''' and Paramset columns and the trailing Image column.
  ''' </summary>
  Public Export_Order() As ToolProperty = {ToolProperty.Type, ToolProperty.Suitability, ToolProperty.Number, ToolProperty.Diameter, ToolProperty.Angle, ToolProperty.Tip_Dia, ToolProperty.Offset, ToolProperty.R_Edge, ToolProperty.H_Cut, ToolProperty.Flutes, ToolProperty.Dpp, ToolProperty.Plunge_Angle, ToolProperty.F, ToolProperty.Fz, ToolProperty.Rpm, ToolProperty.Dpp_F, ToolProperty.F_F, ToolProperty.Fz_F, ToolProperty.Rpm_F, ToolProperty.Dpp_D, ToolProperty.Peck, ToolProperty.Fz_D, ToolProperty.Rpm_D, ToolProperty.Stepover, ToolProperty.Step_Height, ToolProperty.T_Stepover, ToolProperty.T_Width, ToolProperty.T_Osc, ToolProperty.Pitch, ToolProperty.IT_D1, ToolProperty.OT_D1, ToolProperty.IT_D2, ToolProperty.OT_D2, ToolProperty.Cool_Flood, ToolProperty.Cool_Mist, ToolProperty.Comment}

  ''' <summary>
  ''' Tool list. Get_TI falls back to the first entry when a name is empty or not found, so the
  ''' order of the list matters.
  ''' </summary>
  Public Items As New List(Of Tool2)
  ''' <summary>
  ''' Name of the selected tool. When it is empty, Get_TI sets it to the first tool's name on its
  ''' next call.
  ''' </summary>
  Public Tool As String = ""
  ''' <summary>
  ''' Backing field of ActiveParamSet. It is only written through Strings.Was_Diff in the property
  ''' setter.
  ''' </summary>
  Private _PS As String = ""
  ''' <summary>
  ''' Takes a list position, not a tool number.
  ''' </summary>
  Public Function GetValueByIndex(P As ToolProperty, IDX As Integer) As Double
    Return GetValueForTool(P, Items(IDX))
  End Function
  ''' <summary>
  ''' An empty T resolves to the selected tool through Get_TI.
  ''' </summary>
  Public Function GetValue(P As ToolProperty, Optional T As String = "") As Double
    Return GetValueForTool(P, Get_TI(T))
  End Function
  ''' <summary>
  ''' Reads P from the parameter set that Relevant_PS picks, then applies the tool kind's rules,
  ''' which may replace or clamp the value. Example: for a Kugel tool with Diameter 6, R_Edge
  ''' returns 3 whatever value is stored.
  ''' </summary>
  Public Function GetValueForTool(P As ToolProperty, TI As Tool2) As Double
    Dim Ret As Double = TI.Relevant_PS(P).Get_D(P)
    ' Double.MinValue marks a property not set in that parameter set, so the base set supplies it
    ' instead.
    If Ret = Double.MinValue Then Ret = TI.Base_PS.Get_D(P)
    Select Case P
      Case ToolProperty.Suitability, ToolProperty.Cool_Flood, ToolProperty.Cool_Mist 'Auch bei Teil-Parameter-Sätzen: Hier hat Null den Default-Wert
        If (Ret = Double.MinValue) Then Return 0
      Case ToolProperty.Angle
        ' The stored angle is only used for Kegel, Gravur and Fase. Obenunten is fixed at 90, and
        ' every other kind is fixed at 180.
        If TI.GetKind = ToolType.Obenunten Then Return 90
        If TI.GetKind.DoesNotContain(ToolType.Kegel, ToolType.Gravur, ToolType.Fase) Then Return 180
      Case ToolProperty.Tip_Dia
        ' A tip diameter only applies to Fase and Profil tools. Other kinds report 0.
        If TI.GetKind.DoesNotContain(ToolType.Fase, ToolType.Profil) Then Return 0
      Case ToolProperty.Offset
        ' Obenunten returns the raw value, even when no parameter set defines it.
        If TI.GetKind = ToolType.Obenunten Then Return Ret
        If TI.GetKind.DoesNotContain(ToolType.Fase) Then Return 0
        ' For Fase tools the offset is at least half the tip diameter. Example: stored offset 0.2
        ' with tip diameter 1 gives Max(0.2, 0.5) = 0.5.
        Return mathematik.Max(Ret, (GetValueForTool(ToolProperty.Tip_Dia, TI)) / 2)
      Case ToolProperty.R_Edge
        Select Case TI.GetKind
          Case ToolType.Radius, ToolType.Kegel
            ' The edge radius is capped at half the diameter. Example: stored radius 5 with
            ' diameter 6 gives 3. Diameter has no case here, so the recursive call returns its
            ' stored value.
            Return mathematik.Min(Ret, GetValueForTool(ToolProperty.Diameter, TI) / 2)
          Case ToolType.Kugel
            Return GetValueForTool(ToolProperty.Diameter, TI) / 2
          Case Else
            Return 0
        End Select
      Case ToolProperty.H_Cut : If TI.GetKind <> ToolType.Profil Then Return 0
      ' When PP.Is2D is set, or for drill, thread and laser tools, the plunge is always vertical.
      Case ToolProperty.Plunge_Angle : If TI.GetKind.Contains(ToolType.Bohrer, ToolType.Gewinde, ToolType.Laser) OrElse PP.Is2D Then Return 90
      ' When PP.Is2D is set, a fixed 10000 replaces all three depth-per-pass values.
      Case ToolProperty.Dpp, ToolProperty.Dpp_F, ToolProperty.Dpp_D : If PP.Is2D Then Return 10000
      Case ToolProperty.T_Stepover, ToolProperty.T_Width, ToolProperty.T_Osc
        ' The trochoidal values have no meaning for these kinds, so they report 0.
        If TI.GetKind.Contains(ToolType.Bohrer, ToolType.Gewinde, ToolType.Gravur, ToolType.Fase, ToolType.Profil, ToolType.Laser) Then Return 0
    End Select
    ' Covers properties with no rule and cases whose condition did not apply. This can still be
    ' Double.MinValue if neither set defines the property.
    Return Ret
  End Function
  Public Function GetString(P As ToolProperty, Optional T As String = "", Optional Append_Unit As Boolean = False, Optional Stellen As Integer = -1) As String
    ' Matches GetValueForTool's 2D handling: depth and plunge values show "---" instead of the
    ' fixed numbers.
    If PP.Is2D AndAlso P.Contains(ToolProperty.Dpp, ToolProperty.Dpp_F, ToolProperty.Dpp_D, ToolProperty.Plunge_Angle) Then Return "---"
    ' Text properties are always read from the base set, never from the selected parameter set.
    If Tool_Init.TP(P).Data = DrawType.S Then Return Get_TI(T).Base_PS.Items(P).Text
    If Tool_Init.TP(P).Data = DrawType.D Then Return FormatValue(GetValueForTool(P, Get_TI(T)), Tool_Init.TP(P).Unit, "", Append_Unit, Stellen, P.Contains(ToolProperty.Diameter, ToolProperty.Dpp, ToolProperty.Dpp_F, ToolProperty.Dpp_D), False, "")
    ' Properties that are neither text nor number give an empty string.
    Return ""
  End Function
  ''' <summary>
  ''' Same text as GetString, wrapped in parentheses when the relevant parameter set of T does not
  ''' define the property itself. Example: "12" becomes "(12)".
  ''' </summary>
  Public Function GS_Bracketed(P As ToolProperty, Optional T As String = "", Optional Append_Unit As Boolean = False, Optional Stellen As Integer = -1) As String
    Dim Ret As String = GetString(P, T, Append_Unit, Stellen)
    If Param_Defined(P, T) Then Return Ret
    Return "(" & Ret & ")"
  End Function
  ''' <summary>
  ''' Leaves exactly one fresh example tool and switches back to the default parameter set.
  ''' </summary>
  Public Sub Init_Tool_List()
    Items.Clear()
    Create_New_Tool(False, "Tool_Example")
    ActiveParamSet = "DEF_PS"
  End Sub
  Public Sub Create_New_Tool(All_PS As Boolean, Optional S As String = "Tool_New")
    ' The name is made unique against all existing tool names. The number is one above the highest
    ' number in use.
    Dim NAme As String = Make_Unique(Ü(S), (From X As Tool2 In Items Select TN = X.Name).ToList, " ", "")
    Dim NR As Integer = Next_Tool_Number()
    Dim NTI As Tool2
    ' With no selection or no tools, a blank tool is built. Otherwise the selected tool is copied,
    ' and All_PS is passed to Copy.
    If Tool = "" OrElse Items Is Nothing OrElse Items.Count = 0 Then
      NTI = New Tool2(NAme, NR)
    Else
      NTI = Get_TI(Tool).Copy(NAme, NR, All_PS)
    End If
    Items.Add(NTI)
    ' The new tool is last in the list, so selecting Count - 1 makes it the current tool.
    Select_Index(Items.Count - 1)
  End Sub
  ''' <summary>
  ''' Returns one above the highest tool number, and at least 1. Example: numbers 1, 4 and 2 give 5.
  ''' The function name serves as the running maximum.
  ''' </summary>
  Public Function Next_Tool_Number() As Integer
    If Items Is Nothing Then Return 1
    Next_Tool_Number = 1
    For Each T As Tool2 In Items
      IntHelpers.SetHigher(Next_Tool_Number, T.GetNumber + 1)
    Next
  End Function

  Public Sub Open()
    '1. try: Custom Path load
    If (ToolListOptions.Path <> "") Then
      ' With a custom path configured, that definition file is tried first. If it fails, a message
      ' is shown unless Version.CNC_Only is set.
      If File_Exists(AppPaths.Datei.Tools_Def(False)) AndAlso Open(AppPaths.Datei.Tools_Def(False)) Then Exit Sub
      If (Not Version.CNC_Only) Then MessageDialog.MSG("MSG_Tool_List_Custom_Path_Not_Available", {AppPaths.Datei.Tools_Def(True)}, True)
    End If
    '2. try: Normal Load
    If Not (File_Exists(AppPaths.Datei.Tools_Def(False)) AndAlso Open(AppPaths.Datei.Tools_Def(False))) Then Open(AppPaths.Datei.Tools)
    ' The default-definition file is tried again, then the regular tools file. If nothing loaded,
    ' the example list is created so Items is never empty afterwards.
    If Items.Count = 0 Then Init_Tool_List()
  End Sub
  Public Function Open(D As String) As Boolean
    ' The file is closed whether or not loading succeeded.
    Dim F As New BinaryFile(D, True, False, False, True)
    Open = Open(F, False)
    F.Close()
  End Function

  ''' <summary>
  ''' Reads a tool list from an open binary file. It returns True when at least one tool is present
  ''' afterwards, and resets the selection to the first tool.
  ''' </summary>
  Public Function Open(F As BinaryFile, Optional Keep_Items As Boolean = False) As Boolean
    If F.Invalid Then Return False
    Reset_Lefover()
    ' Updating stays True for the whole load and is set back to False just before
    ' Send_Tool_Change.
    Updating = True
    ' With Keep_Items set, loaded tools are added to the existing list. Names already present are
    ' skipped in the current format.
    If Not Keep_Items Then Items.Clear()
    Try
      ' Files below 11208 only get a warning; loading continues.
      If F.Version < 11208 Then MessageDialog.MSG("MSG_Tool_File_Too_Old", Nothing, True)
      ' Files below 12000 use a fixed layout of doubles per parameter set and are converted into
      ' the current model.
      If F.Version < 12000 Then
        'Legacy-Code: Import old tool format
        If F.Version >= 11210 Then
          ' Files from 11210 on carry one string and a counted string list before the tools. They
          ' are read and discarded.
          F.ReadString() : For i As Integer = 0 To F.ReadInt - 1 : F.ReadString() : Next
        End If
        ' For each tool the file holds an unused string, the name, the comment and a counted list
        ' of parameter sets.
        For i As Integer = 0 To F.ReadInt - 1
          F.ReadString()
          Dim T As New Tool2(F.ReadString, 1)
          T.Set_S(ToolProperty.Comment, F.ReadString())
          For j As Integer = 0 To F.ReadInt - 1
            Dim PSN As String = F.ReadString
            ' The first parameter set (j = 0) is the one created by the Tool2 constructor. Each
            ' further set is added here and then filled through T.Items.Last.
            If j > 0 Then T.PS_Add(PSN)
            Dim P As ParameterSet = T.Items.Last
            ' Fixed read order of the 29 doubles stored per parameter set. Entries equal to the
            ' enum's default value are read only to advance the stream.
            Dim TPs As ToolProperty() = {ToolProperty.None, ToolProperty.None, ToolProperty.Number, ToolProperty.None, ToolProperty.Diameter,
                                  ToolProperty.Dpp, ToolProperty.Plunge_Angle, ToolProperty.F, ToolProperty.Fz, ToolProperty.Rpm,  'DPP, PLA, F, FZ, RPM, 
                                  ToolProperty.Dpp_F, ToolProperty.F_F, ToolProperty.Fz_F, ToolProperty.Rpm_F,  'DPP_F, F_F, FZ_F, RPM_F, 
                                  ToolProperty.Dpp_D, ToolProperty.Fz_D, ToolProperty.Rpm_D, ToolProperty.Stepover, ToolProperty.T_Stepover, ToolProperty.T_Width, ToolProperty.T_Osc, 'DPP_D, FZ_D, RPM_D, STEPOVER, T_STEPOVER, T_WIDTH, T_OSC
                                  ToolProperty.Angle, ToolProperty.Offset, 'ANGLE, OFFSET,  
                                  ToolProperty.Tip_Dia, ToolProperty.R_Edge, ToolProperty.Flutes, ToolProperty.None, ToolProperty.None, ToolProperty.None}  'TIP_DIA, R_EDGE, FLUTES, COLOR, TI_TEXT, Name
            For Each TP As ToolProperty In TPs
              Dim Tmp As Double = F.ReadDouble
              ' Base properties are taken only from the first set. Other properties are taken from
              ' every set, except where the read value is Double.MinValue, which leaves them
              ' unset.
              If (Not Tool_Init.TP(TP).Is_Base) OrElse j = 0 Then
                If (TP <> Nothing) AndAlso (Tmp <> Double.MinValue) Then P.Items(TP).Number = Tmp
              End If
            Next
          Next
          ' The tool image follows, then a boolean that is read and ignored.
          F.I_IMG(T.Image)
          F.ReadBool()
          Items.Add(T)
          Dim BPS As ParameterSet = T.Base_PS
          ' The tool kind is derived from the geometry. An angle other than 180 means Gravur when
          ' offset and tip diameter are both 0, and Fase otherwise. The tip diameter is then
          ' multiplied by 2·Tan(angle / 2), which leaves 0 unchanged for Gravur.
          If BPS.Get_D(ToolProperty.Angle) <> 180 Then
            If BPS.Get_D(ToolProperty.Offset) = 0 AndAlso BPS.Get_D(ToolProperty.Tip_Dia) = 0 Then
              BPS.Items(ToolProperty.Type).Text = ToolType.Gravur.ToString
            Else
              BPS.Items(ToolProperty.Type).Text = ToolType.Fase.ToString
            End If
            BPS.Items(ToolProperty.Tip_Dia).Number *= Tan(BPS.Get_D(ToolProperty.Angle) / 2) * 2
          End If
        Next
        ' This message is shown after every legacy import, in addition to the "too old" warning.
        MessageDialog.MSG("MSG_Tool_File_Old", Nothing, True)
      Else
        For i As Integer = 0 To F.ReadInt - 1
          Dim T As New Tool2(F)
          ' Each tool is read in full even when its name exists, so the stream stays aligned. The
          ' first tool with a given name wins.
          If Not Tool_Exists(T.Name) Then Items.Add(T)
        Next
      End If
    Catch ex As Exception
    End Try
    ' If the file yielded no tools, the example list is created here, so Items(0) below always
    ' exists.
    Open = Items.Count > 0
    If Not Open Then Init_Tool_List()
    Tool = Items(0).Name
    Updating = False
    Send_Tool_Change()
  End Function
  Public Sub Save()
    Save(AppPaths.Datei.Tools)
  End Sub
  Public Sub Save_Def()
    ' Asks before overwriting an existing default-definition file.
    If (File_Exists(AppPaths.Datei.Tools_Def(False)) AndAlso (Not MessageDialog.Yes_No("MSG_Overwrite_Def_Tool_List", Nothing))) Then Exit Sub
    Save(AppPaths.Datei.Tools_Def(False))
  End Sub
  Public Sub Del_Def()
    ' Deletes only after confirmation, and does nothing when the file does not exist.
    If (File_Exists(AppPaths.Datei.Tools_Def(False)) AndAlso MessageDialog.Yes_No("MSG_Del_Def_Tool_List", Nothing)) Then File_Delete(AppPaths.Datei.Tools_Def(False))
  End Sub
  ''' <summary>
  ''' Writes to a new file at D. Used_Only is always False on this path.
  ''' </summary>
  Public Sub Save(D As String, Optional All As Boolean = True)
    Dim F As New BinaryFile(D, False, False, False, True)
    Save(F, All, False)
    F.Close()
  End Sub
  ''' <summary>
  ''' Chooses the tools to write: All takes every tool, otherwise only the selected one, or with
  ''' Used_Only the tools that T_Used reports for the name.
  ''' </summary>
  Public Sub Save(F As BinaryFile, Optional All As Boolean = True, Optional Used_Only As Boolean = False)
    If F.Invalid Then Exit Sub
    Reset_Lefover()
    Dim Save_Tools As New List(Of Tool2)
    For Each TI As Tool2 In Items
      If All Then Save_Tools.Add(TI)
      If (Not All) AndAlso (Not Used_Only) AndAlso TI.Name = Tool Then Save_Tools.Add(TI)
      If Used_Only AndAlso T_Used(TI.Name, True) Then Save_Tools.Add(TI)
    Next
    ' The count is written first because the reader loops that many times. It must equal the
    ' number of Load calls that follow.
    F.IOInt(Save_Tools.Count)
    For Each T As Tool2 In Save_Tools
      T.Load(F)
    Next
  End Sub
  ''' <summary>
  ''' Clears the leftover mark that Add_Replace and Import set.
  ''' </summary>
  Public Sub Reset_Lefover()
    For Each TI As Tool2 In Items
      TI.Is_Leftover = False
    Next
  End Sub
  ''' <summary>
  ''' Merges or replaces tools from another list file. In Replace mode, unused tools are dropped and
  ''' the remaining ones are marked as leftovers. Leftovers not replaced by the file are reported at
  ''' the end.
  ''' </summary>
  Public Sub Add_Replace(D As String, Replace As Boolean)
    If Not File_Readable(D, 10000) Then Exit Sub
    Updating = True
    If Replace Then
      Delete_Unused()
      For Each TI As Tool2 In Items
        TI.Is_Leftover = True
      Next
    End If
    ' The file is loaded into a separate c_Tools instance, so the current list is only changed
    ' through the steps below.
    For Each NTI As Tool2 In New c_Tools(Nothing, D).Items
      If Tool_Exists(NTI.Name) Then
        ' Replace swaps in the whole imported tool object.
        If Replace Then Items(Get_Index(NTI.Name)) = NTI
        If Not Replace Then
          With Items(Get_Index(NTI.Name))
            ' Merging matches parameter sets by name: a set with the same name is overwritten, and
            ' any other set is appended.
            For Each PS As ParameterSet In NTI.Items
              If .PS_Exists(PS.Name) Then
                .Items(.Get_PS_Index(PS.Name)) = PS
              Else
                .Items.Add(PS)
              End If
            Next
            .Is_Leftover = False
          End With
        End If
      Else
        ' Tools with unknown names are appended in both modes.
        Items.Add(NTI)
      End If
    Next
    Updating = False
    Send_Tool_Change()
    Dim LL As New List(Of String)
    For Each X As Tool2 In Items
      String_Lists.AddIfTrue(LL, X.Is_Leftover, X.Name)
    Next
    ' Tools still marked here are the used tools that the replacing file did not contain.
    If LL.Count > 0 Then MessageDialog.MSG_Modal("MSG_Tools_Leftover", String_Lists.To_Str(LL, "[-]", "[]"))
  End Sub

  ''' <summary>
  ''' Imports a ";"-separated text file. The first line names the property of each column, and each
  ''' later line sets values for one tool and one parameter set. Errors are collected and shown
  ''' together, and only structural header or name errors abort the import.
  ''' </summary>
  Public Sub Import(D As String)
    Dim Error_Flag As Boolean = False
    Dim PX As New List(Of ToolProperty)
    Dim Error_Text As String = ""
    Dim Has_Paramset As Boolean = False
    Dim Image_Column As Integer = -1
    Dim New_Tool As Boolean = False
    ' Unused tools are dropped and the rest are marked as leftovers before any rows are applied.
    Delete_Unused()
    For Each X As Tool2 In Items
      X.Is_Leftover = True
    Next
    For Each L As String In Read_Textdatei_Lines(D, TextEncoding.UTF8, False, False, False, False, True, "#"c)
      ' With Error_Flag starting False, this branch handles the header line. Its result decides
      ' how each later column is read.
      If ReadInvertedAndSetFlag(Error_Flag) Then 'Überschriftzeile?
        Dim LE As List(Of String) = Split_Str(L, ";", False, False)
        For j As Integer = 0 To LE.Count - 1
          ' "Paramset" is only allowed as the second column. Anywhere else, the import stops at
          ' once.
          If LE(j).Gleich("Paramset") Then
            If j <> 1 Then
              Error_Text &= "[-]Parametersatz Eigenschaft nicht in 2. Spalte...[]" & vbNewLine
              MessageDialog.MSG_Modal("MSG_Tool_Import_Error", Error_Text)
              Exit Sub
            End If
            Has_Paramset = True
          End If
          If LE(j).Gleich("Image") Then Image_Column = j
          ' PX keeps one entry per header column, so PX(i) is the property for column i of each
          ' data row. Unknown names map to None and are reported, except "Paramset" and "Image".
          PX.Add(To_E(LE(j), ToolProperty.None))
          If PX.Last = Nothing AndAlso ContainsNoneOf(LE(j), "Paramset", "Image") Then Error_Text &= "[-]Ungültige Eigenschaft: " & LE(j) & "...[]" & vbNewLine
        Next
        If PX.Count < 1 Then
          Error_Text &= "[-]1. Zeile enthält keine Eigenschaftsdefinition...[]" & vbNewLine
          MessageDialog.MSG_Modal("MSG_Tool_Import_Error", Error_Text)
          Exit Sub
        End If
        ' The first column must be the tool name, because data rows identify their tool by it.
        If PX(0) <> ToolProperty.Name Then
          Error_Text &= "[-]1. Spalte ist nicht der Werkzeugname...[]" & vbNewLine
          MessageDialog.MSG_Modal("MSG_Tool_Import_Error", Error_Text)
          Exit Sub
        End If
        Continue For
      End If
      Dim T As Tool2 = Nothing
      Dim P As ParameterSet = Nothing
      Dim LE2 As List(Of String) = Split_Str(L, ";", False, False)
      For i As Integer = 0 To LE2.Count - 1
        If i = 0 Then
          If LE2(i) = "" Then
            Error_Text &= "[-]Leerer Werkzeugname in Zeile " & (i + 2) & "...[]" & vbNewLine
            MessageDialog.MSG_Modal("MSG_Tool_Import_Error", Error_Text)
            Exit Sub
          End If
          ' An unknown name creates a new tool with number 1 and sets New_Tool, so the next
          ' parameter-set cell can be checked.
          If Tool_Exists(LE2(i)) Then T = Get_TI(LE2(i)) Else T = New Tool2(LE2(i), 1) : Items.Add(T) : New_Tool = True
          ' Values go to the default set unless the Paramset column names another one.
          P = T.Get_PS("DEF_PS")
        ElseIf i = 1 AndAlso Has_Paramset Then
          ' A newly created tool must first receive its default set. Any other set name on its
          ' first row is reported and treated as the default set.
          If ReadAndClearFlag(New_Tool) AndAlso ContainsNoneOf(LE2(i), "", "Default", "Standard") Then Error_Text &= "[-]1. Parametersatz für " & T.Name & " ist nicht Standardparametersatz...[]" & vbNewLine : LE2(i) = ""
          If LE2(i) = "" Then Continue For
          If T.PS_Exists(LE2(i)) Then
            P = T.Get_PS(LE2(i))
          Else
            T.PS_Add(LE2(i))
            P = T.Items.Last
          End If
        Else
          ' Skips empty cells and columns without a known property, so such cells keep the current
          ' value.
          If i < PX.Count AndAlso PX(i) <> Nothing AndAlso LE2(i) <> "" Then
            ' Base properties may only be set in the base parameter set. Elsewhere they are
            ' reported and ignored.
            If Tool_Init.TP(PX(i)).Is_Base AndAlso Not P.Is_Base Then
              Error_Text &= "[-]Eigenschaft " & PX(i).ToString & " für Werkzeug " & T.Name & " außerhalb Standardparametersatz gesetzt...[]" & vbNewLine
            Else
              ' "<NL>" and "<SK>" stand for a line break and a ";" inside a cell, which a
              ' ";"-separated line cannot hold directly.
              P.Set_S(PX(i), Strings.Replace(LE2(i), {"<NL>", "<SK>"}, {vbNewLine, ";"}))
            End If
          End If
          If i = Image_Column Then T.Add_IMG(LE2(i))
        End If
      Next
    Next
    ' Guarantees at least one tool even when the file held no data rows.
    If Items.Count = 0 Then Init_Tool_List()
    ActiveParamSet = "DEF_PS"
    Send_Tool_Change()
    If Error_Text <> "" Then MessageDialog.MSG_Modal("MSG_Tool_Import_Error", Error_Text)
  End Sub
  ''' <summary>
  ''' Writes the header Name;Paramset;&lt;Export_Order properties&gt;;Image. Each tool then writes
  ''' its own rows, receiving its list index.
  ''' </summary>
  Public Sub Export(D As String)
    Dim TW As New Textfile_Writer(D, TextEncoding.UTF8)
    Dim L As String = "Name;Paramset"
    For Each TP As ToolProperty In TLS.Export_Order
      L &= ";" & TP.ToString
    Next
    L &= ";Image"
    TW.WriteLine(L)
    For i As Integer = 0 To Items.Count - 1
      Items(i).Export(TW, i)
    Next
    TW.Close()
  End Sub
  Public Function PS_Name_Translate(S As String) As String
    If C_DEF_PS_Translated = "" Then C_DEF_PS_Translated = Ü("DEF_PS")
    ' Replaces the DEF_PS token anywhere inside S, not only when S is exactly that token.
    Return S.Replace("DEF_PS", C_DEF_PS_Translated)
  End Function
  Public Function PS_List(Optional T As String = "") As List(Of String)
    Dim Ret As New List(Of String)
    If Items.Count = 0 Then Return Ret
    ' "LIST_ALL" merges the set names of all tools without duplicates. Any other value lists the
    ' sets of that tool, or of the selected tool when empty.
    If T = "LIST_ALL" Then
      For Each TI As Tool2 In Items
        AddAllIfUnique(Ret, TI.PS_List)
      Next
    Else
      Ret = Get_TI(T).PS_List
    End If
    ' Sorting starts at index 1, so the first entry stays in first position. An empty list
    ' returned early above.
    Ret.Sort(1, Ret.Count - 1, Nothing)
    Return Ret
  End Function
  Public Function PS_Exists(T As String, S As String) As Boolean
    ' Name comparison uses Gleich. With T empty, only the selected tool is searched.
    Return PS_List(T).Any(Function(x) x.Gleich(S))
  End Function
  ''' <summary>
  ''' Trims the name and collapses double spaces. It returns "" to reject a name: reserved tokens
  ''' are rejected silently, while empty or duplicate names get a message.
  ''' </summary>
  Private Function PS_Name_Check(S As String) As String
    S = (S.Trim.Remove_Double_Spaces)
    If S.ContainsAnyOf("DEF_PS", "LIST_ALL") Then Return ""
    If S = "" Then MessageDialog.MSG("MSG_PS_Name_Invalid", Nothing, True) : Return ""
    If PS_Exists("", S) Then MessageDialog.MSG("MSG_PS_Name_Double", {S}, True) : Return ""
    Return S
  End Function
  Public Sub PS_Add(S As String)
    If PS_Name_Check(S) = "" Then Exit Sub
    ' The user chooses whether every tool or only the selected tool gets the new set.
    If MessageDialog.Yes_No("MSG_PS_Add_All", {S}) Then
      For Each TI As Tool2 In Items
        TI.PS_Add(S)
      Next
    Else
      Selected_TI.PS_Add(S)
    End If
    For Each TI As Tool2 In Items
      ' Every tool holding a matching set gets the name exactly as given, so the stored spelling
      ' is the same across tools.
      If TI.PS_Exists(S) Then TI.Get_PS(S).Name = S
    Next
    ActiveParamSet = S
  End Sub
  Public Sub PS_Rename(S As String, Alt As String)
    ' The default set cannot be renamed. S is the new name and Alt the old one.
    If Alt = "DEF_PS" OrElse PS_Name_Check(S) = "" Then Exit Sub
    If MessageDialog.Yes_No("MSG_PS_Rename_All", {Alt, S}) Then
      For Each TI As Tool2 In Items
        TI.PS_Rename(S, Alt)
      Next
    Else
      Selected_TI.PS_Rename(S, Alt)
    End If
    ActiveParamSet = S
  End Sub
  Public Sub PS_Delete(S As String)
    ' The default set cannot be deleted. Afterwards the active set falls back to it, since the
    ' deleted one may have been active.
    If S = "DEF_PS" Then Exit Sub
    If MessageDialog.Yes_No("MSG_PS_Delete_All", {S}) Then
      For Each TI As Tool2 In Items
        TI.PS_Delete(S)
      Next
    Else
      Selected_TI.PS_Delete(S)
    End If
    ActiveParamSet = "DEF_PS"
  End Sub
  Public Sub PS_Decouple(S As String)
    Selected_TI.PS_Decouple(S)
  End Sub

  ''' <summary>
  ''' Makes E the primary key and flips its direction on each call. Example: Sort(Diameter), then
  ''' Sort(Number) orders by number, and tools with equal numbers by diameter.
  ''' </summary>
  Public Sub Sort(E As ToolProperty)
    SES.Remove(E)
    SES.Insert(0, E)
    Toggle(Sort_Dir(E), -1, 1)
    Items.Sort(AddressOf CMP)
  End Sub
  Private Function CMP(X As Tool2, Y As Tool2) As Integer
    Return CMP_Rank(X, Y, 0)
  End Function
  ''' <summary>
  ''' Compares two tools by the key at position Rank and moves on to the next key on a tie. It
  ''' returns 0 only when all keys are equal.
  ''' </summary>
  Private Function CMP_Rank(X As Tool2, Y As Tool2, Rank As Integer) As Integer
    Dim XS As String = "" : Dim YS As String = ""
    Dim SID As ToolProperty = SES(Rank)
    If SID = ToolProperty.Suitability Then
      ' Suitability values below 1 sort as 5, so tools without a rating sort as if rated 5.
      Dim XD As Double = X.Relevant_PS(SID).Items(SID).Number : If XD < 1 Then XD = 5
      Dim YD As Double = Y.Relevant_PS(SID).Items(SID).Number : If YD < 1 Then YD = 5
      XS = CMP_Str(XD) : YS = CMP_Str(YD)
    Else
      ' Text keys come from the base set and number keys from the relevant set. Both pass through
      ' CMP_Str, so digit runs compare by numeric size.
      If Tool_Init.TP(SID).Data = DrawType.S Then XS = CMP_Str(X.Base_PS.Items(SID).Text) : YS = CMP_Str(Y.Base_PS.Items(SID).Text)
      If Tool_Init.TP(SID).Data = DrawType.D Then XS = CMP_Str(FormatValue(X.Relevant_PS(SID).Items(SID).Number, Unit2.Float_4, "", False, 5, False, False, "")) : YS = CMP_Str(FormatValue(Y.Relevant_PS(SID).Items(SID).Number, Unit2.Float_4, "", False, 5, False, False, ""))
    End If
    If XS = YS Then
      'Der nächst nötige Sort-Rang
      If Rank = SES.Count - 1 Then Return 0 'No more Rank
      Return CMP_Rank(X, Y, Rank + 1)       'Check next lower Rank 
    End If
    ' The result is -1 or 1, multiplied by the direction factor of this rank's property.
    Return PickInt((XS < YS), -1, 1) * Sort_Dir(SES(Rank))
  End Function
  ''' <summary>
  ''' Left-pads every run of digits to 20 characters so that string order matches numeric order.
  ''' Example: "T9" vs "T10" becomes "T" + nineteen zeros + "9" vs "T" + eighteen zeros + "10", so
  ''' T9 sorts first.
  ''' </summary>
  Public Function CMP_Str(S As String) As String
    If S Is Nothing OrElse S = "" Then Return ""
    CMP_Str = ""
    Dim TMP As String = ""
    For Each C As Char In S
      If Char.IsDigit(C) Then
        TMP &= C
      Else
        If TMP <> "" Then CMP_Str &= TMP.PadLeft(20, "0"c) : TMP = ""
        CMP_Str &= C
      End If
    Next
    If TMP <> "" Then CMP_Str &= TMP.PadLeft(20, "0"c)
  End Function
  ''' <summary>
  ''' True when the parameter set that Relevant_PS picks defines E itself, rather than inheriting
  ''' it.
  ''' </summary>
  Public Function Param_Defined(E As ToolProperty, Optional T As String = "") As Boolean
    Return Get_TI(T).Relevant_PS(E).Param_Defined(E)
  End Function
  Public Function Locked() As Boolean
    Return Get_TI("").Locked
  End Function
  Public Sub Upd_From_D(E As ToolProperty, V As Double)
    ' A locked tool accepts changes only to the Locked property, so it can still be unlocked.
    If (E <> ToolProperty.Locked) AndAlso Locked() Then Exit Sub
    ' Recalculation runs only when Set_D reports True.
    If Get_TI("").Set_D(E, V) Then Check_Neuberechnung(E)
  End Sub
  Public Sub Upd_From_S(E As ToolProperty, S As String)
    ' A locked tool rejects every text change.
    If Locked() Then Exit Sub
    If Get_TI("").Set_S(E, S) Then Check_Neuberechnung(E)
  End Sub
  ''' <summary>
  ''' Decides which recalculation an edited property triggers. Diameter and trochoidal values pass
  ''' more True flags to OBJ.Neuberechnen than Stepover does, and Step_Height only calls
  ''' OBJ.HP_Reset.
  ''' </summary>
  Private Sub Check_Neuberechnung(E As ToolProperty)
    Select Case E
      Case ToolProperty.Diameter, ToolProperty.T_Stepover, ToolProperty.T_Width, ToolProperty.T_Osc : OBJ.Neuberechnen(True, True, True, False, False, Tool)
      Case ToolProperty.Stepover : OBJ.Neuberechnen(False, False, True, False, False, Tool)
      Case ToolProperty.Step_Height : OBJ.HP_Reset()
    End Select
  End Sub
  Public Sub Loop_Suitability(Button As MouseButtons)
    ' A left click cycles the selected tool's suitability in steps of 1 from 0 to the configured
    ' maximum. Any other button sets it to 0.
    If Button = MouseButtons.Left Then Upd_From_D(ToolProperty.Suitability, Loop_Through(Get_TI("").Suitability(""), 0, Tool_Init.TP(ToolProperty.Suitability).Max, 1, True)) Else Upd_From_D(ToolProperty.Suitability, 0)
  End Sub

  Public Property ActiveParamSet As String
    Set(value As String)
      ' Recalculation and Send_Tool_Change only run when the name actually differs.
      If Not Strings.Was_Diff(_PS, value) Then Exit Property
      OBJ.Neuberechnen(True, True, True, False, False, "")
      Send_Tool_Change()
    End Set
    Get
      Return _PS
    End Get
  End Property
  ''' <summary>
  ''' With F given, loads from that stream. With D given, loads from that file, and that load clears
  ''' whatever F added. With neither, the list stays empty.
  ''' </summary>
  Public Sub New(Optional F As BinaryFile = Nothing, Optional D As String = "")
    If (F IsNot Nothing) Then Open(F, False)
    If D <> "" Then Open(D)
  End Sub
  Public Function GetToolType(Optional T As String = "") As ToolType
    Return Get_TI(T).GetKind
  End Function
#Region "TI"
  Public Function Selected_TI() As Tool2
    Return Get_TI(Tool)
  End Function
  ''' <summary>
  ''' Returns Nothing for an empty list, which callers like GetValue then dereference. An empty T
  ''' means the selected tool, and an unknown name falls back to the first tool.
  ''' </summary>
  Public Function Get_TI(Optional T As String = "") As Tool2
    If Items.Count = 0 Then DebugPrint("!!!Tool Count 0!!!", "", "", "", "", "", "", "", "", "", "", "") : Return Nothing
    ' Side effect: an empty selection becomes the first tool.
    If Tool = "" Then Tool = Index_2_Name(0)
    If T = "" Then T = Tool
    Dim TI = Items.Find(Function(x) x.Name.Gleich(T))
    If TI Is Nothing Then DebugPrint("Tool """ & T & """ not found!", "", "", "", "", "", "", "", "", "", "", "") : TI = Items.First
    Return TI
  End Function
  ''' <summary>
  ''' Matches the tool number from GetNumber, not the list position. An unknown number falls back to
  ''' the first tool.
  ''' </summary>
  Public Function Get_TI_by_Index(I As Integer) As Tool2
    If Items.Count = 0 Then DebugPrint("!!!Tool Count 0!!!", "", "", "", "", "", "", "", "", "", "", "") : Return Nothing
    Dim TI = Items.Find(Function(x) x.GetNumber = I)
    If TI Is Nothing Then DebugPrint("!!!Tool Nr """ & I & """ not found!!!", "", "", "", "", "", "", "", "", "", "", "") : TI = Items.First
    Return TI
  End Function
  Public Function Tool_Exists(T As String) As Boolean
    Return Items.Any(Function(x) x.Name.Gleich(T))
  End Function
  ''' <summary>
  ''' Returns -1 when no tool has the name.
  ''' </summary>
  Public Function Get_Index(T As String) As Integer
    Return Items.FindIndex(Function(x) x.Name.Gleich(T))
  End Function
  Public Function Index_2_Name(I As Integer) As String
    ' Returns "" for an index outside the list.
    If Not IntHelpers.I_Range(I, Items) Then DebugPrint("TLS.Index_2_Name Fehler", "", "", "", "", "", "", "", "", "", "", "") : Return ""
    Return Items(I).Name
  End Function
  ''' <summary>
  ''' Returns the first tool with this number, or "" when there is none.
  ''' </summary>
  Public Function Number_2_Name(Nr As Integer) As String
    For Each TI As Tool2 In Items
      If TI.GetNumber = Nr Then Return TI.Name
    Next
    Return ""
  End Function
  Public Sub Select_Index(I As Integer)
    If IntHelpers.O_Range(I, Items) Then DebugPrint("TLS.Select_Index Fehler", "", "", "", "", "", "", "", "", "", "", "")
    If (Not Strings.Was_Diff(Tool, Index_2_Name(I))) Then Exit Sub
    Send_Tool_Change()
  End Sub
  Public Sub Delete(T As String)
    ' Nothing happens for an empty or unknown name. Used tools and the last remaining tool are
    ' refused with a message.
    If T = "" OrElse IntHelpers.O_Range(Get_Index(T), Items) Then Exit Sub
    If T_Used(T, False) Then MessageDialog.MSG("MSG_Tool_Used", Nothing, True) : Exit Sub
    If Count() = 1 Then MessageDialog.MSG("MSG_Last_Tool", Nothing, True) : Exit Sub
    Enter_Safe_State()
    Items.RemoveAt(Get_Index(T))
    ' Tool still holds the deleted name here, so selecting index 0 always counts as a change and
    ' sends the notification.
    If Tool = T Then Select_Index(0)
  End Sub
  Public Function Count() As Integer
    Return Items.Count
  End Function

#End Region
#Region "Util"
  Public Sub Delete_Unused()
    ' Builds a new list of only the tools T_Used reports for the name. References to the old Items
    ' list no longer see changes.
    Items = Items.FindAll(Function(x) T_Used(x.Name, False))
  End Sub
  Public Function Tools_Verschieden(T1 As String, T2 As String) As Boolean
    ' Tools count as different only when their names differ after T_No_Klammer_Name.
    Return T_No_Klammer_Name(T1) <> T_No_Klammer_Name(T2)
  End Function

#End Region
End Class
End Namespace
