' Provides a drop-down selector control. It paints the chosen text in a box with an arrow square
' beside it. A click opens a borderless topmost form under the control, and that form hosts a
' GridList. Update_Liste rebuilds the list's rows from DropType each time the list is opened,
' measured or set. The sources are tools, fonts, serial ports, language files, units, enum names,
' the semicolon-separated Items string, parameter sets or CNC ports. Picking a row runs
' LST_Changed, which copies the text, closes the popup and forwards the change both to Changed
' subscribers and to Global_Events. Before opening, Drop_Down broadcasts Drop_Up, which hides
' every instance's open popup, since each instance subscribes to that broadcast in its constructor
' and unsubscribes when disposed.
Namespace Calleza
Public Class DropDown2 : Inherits cB_USER
    ''' <summary>
    ''' Holds the size asked for through Adjust_Width and Adjust_Height, with both parts starting at
    ''' -1; Resize_Me turns the width into pixels through ScaledWidth against DefaultSize.
    ''' </summary>
    Private My_SZ As Size = New Size(-1, -1)
    ''' <summary>
    ''' Chooses the source Update_Liste fills the list from; with Normal no Case matches and nothing
    ''' is cleared, so the list keeps whatever was added through Add.
    ''' </summary>
    <ComponentModel.DisplayName("_10_Typ")> Public Property DropType As DataDialogType = DataDialogType.Normal
    <System.ComponentModel.Browsable(False), System.ComponentModel.DesignerSerializationVisibility(System.ComponentModel.DesignerSerializationVisibility.Hidden)>
    Public Property Typ As DataDialogType
        Get
            Return DropType
        End Get
        Set(value As DataDialogType)
            DropType = value
        End Set
    End Property
    ''' <summary>
    ''' Semicolon-separated entries, read only when DropType is Presets.
    ''' </summary>
    <ComponentModel.DisplayName("_11_Items")> Public Property Items As String = ""
    ''' <summary>
    ''' Exists from construction, so rows can be added and queried before the first drop; it moves
    ''' into WND on the first Drop_Down.
    ''' </summary>
    Public ItemList As New GridList
    ''' <summary>
    ''' Created lazily by the first Drop_Down and afterwards only hidden and shown again, never
    ''' rebuilt.
    ''' </summary>
    Private WND As Form
    Public Sub New()
        ' This call is required by the designer.
        Call InitializeComponent()
        MyBase.DoubleBuffered = True
        ForeColor = Color.Black
        BackColor = Color.White
        ' Add any initialization after the InitializeComponent() call.
        AddHandler Global_Events.Translate, AddressOf Translate
        AddHandler Global_Events.Drop_Up, AddressOf Drop_Up_Event
        AddHandler Global_Events.Tool_Change, AddressOf Tool_Change_Event
    End Sub
    ''' <summary>
    ''' After the first drop the list is a child of WND, and disposing the form disposes its
    ''' children; before that only the list exists and is disposed directly.
    ''' </summary>
    Private Sub _DS(o As Object, e As EventArgs) Handles Me.Disposed
        RemoveHandler Global_Events.Translate, AddressOf Translate
        RemoveHandler Global_Events.Drop_Up, AddressOf Drop_Up_Event
        RemoveHandler Global_Events.Tool_Change, AddressOf Tool_Change_Event
        ' No Drop_Up broadcast reaches it any more, so an open list goes with it, and so does the
        ' list itself.
        If WND IsNot Nothing Then WND.Dispose() Else ItemList.Dispose()
    End Sub
    ''' <summary>
    ''' Unlike the parameterless constructor, which leaves Normal, this one defaults the type to
    ''' Presets; an optional delegate is wired to Changed and the control is added to an optional
    ''' parent.
    ''' </summary>
    Public Sub New(Name As String, CT As String, ST As String, LO As String, Optional Typ As DataDialogType = DataDialogType.Presets, Optional Parent As System.Windows.Forms.Control = Nothing, Optional Handler As [Delegate] = Nothing)
        Me.New()
        Me.Name = Name : Me.ControlText = CT : Me.ToolTipText = ST : Me.LayoutName = LO : Me.DropType = Typ
        Me.DefaultSize = New Size(100, ControlFactory.H_Base)
        Me.TabIndex = 100
        If Handler IsNot Nothing Then AddHandler Changed, Handler
        If Parent IsNot Nothing Then Parent.Controls.Add(Me)
    End Sub
    ''' <summary>
    ''' Name and ControlText both come from CT; position and length go through ControlFactory.U with
    ''' a height of -1.
    ''' </summary>
    Public Sub New(ByVal X As Integer, ByVal Y As Integer, ByVal L As Integer, ByVal ST As String, ByVal CT As String, Optional Typ As DataDialogType = DataDialogType.Presets)
        Me.New()
        Me.Name = CT : Me.ToolTipText = ST : Me.ControlText = CT : Me.DropType = Typ
        Call ControlFactory.U(Me, X, Y, L, -1, TriState.UseDefault, TriState.UseDefault, Nothing, Nothing, "NONE")
    End Sub

    ''' <summary>
    ''' Re-running the layout on becoming visible makes the size follow the current font settings.
    ''' </summary>
    Private Sub _VC(o As Object, e As EventArgs) Handles Me.VisibleChanged
        If Me.Visible Then Resize_Me()
    End Sub
    ''' <summary>
    ''' Rebuilds the list first, then uses the function name as an accumulator starting at 0.
    ''' Example: first-cell widths 40 and 65 and a Text width of 50 give 65 plus W_Box for the
    ''' arrow.
    ''' </summary>
    Public Function Suggest_Width() As Integer
        Update_Liste()
        If Get_Props.Measure_All Then
            For Each Z As c_Zeile In ItemList.Zeilen
                Call IntHelpers.SetHigher(Suggest_Width, Str_W(Z.Zellen(0).Data, Z.Zellen(0).Font(Font)))
            Next
        End If
        Call IntHelpers.SetHigher(Suggest_Width, Str_W(Text, Font))
        Return Suggest_Width + ControlFactory.W_Box()
    End Function
    Public Function Suggest_Height()
        Return ControlFactory.H_Def()
    End Function
    ''' <summary>
    ''' Resize_Me runs only when AssignIfDifferent reports that the stored width changed.
    ''' </summary>
    Public Sub Adjust_Width(ByVal W As Integer)
        If IntHelpers.AssignIfDifferent(Me.My_SZ.Width, W) Then Resize_Me()
    End Sub
    Public Sub Adjust_Height(ByVal H As Integer)
        If IntHelpers.AssignIfDifferent(Me.My_SZ.Height, H) Then Resize_Me()
    End Sub
    ''' <summary>
    ''' Keeps the position (-1, -1) and sets the width from My_SZ and the height from H_Def after
    ''' updating the font.
    ''' </summary>
    Public Sub Resize_Me()
        Call ControlFactory.Update_Font(Me, 1, False)
        Call ControlFactory.U(Me, -1, -1, Me.My_SZ.ScaledWidth(Me.DefaultSize), ControlFactory.H_Def(), TriState.UseDefault, TriState.UseDefault, Nothing, Nothing, "NONE")
    End Sub
    ''' <summary>
    ''' A language change only re-runs the layout; the shown Text is not re-read here.
    ''' </summary>
    Private Sub Translate()
        Call Resize_Me()
    End Sub
    Public Event Changed(ByVal e As eInfo)
    ''' <summary>
    ''' Local subscribers are raised before the global broadcast.
    ''' </summary>
    Private Sub Send_Change(e As eInfo)
        RaiseEvent Changed(e)
        Call Global_Events.Send_Change(e)
    End Sub
    ''' <summary>
    ''' Tab_Key_Handling gets the key first; when it returns True the base class never sees it.
    ''' </summary>
    Protected Overrides Function ProcessCmdKey(ByRef M As Message, K As Keys) As Boolean
        If Tab_Key_Handling(Me, K) Then Return True
        Return MyBase.ProcessCmdKey(M, K)
    End Function
    Private Sub _P(o As Object, e As PaintEventArgs) Handles Me.Paint
        With e.Graphics
            Sonstige.Make_HQ(e.Graphics)
            ' The text box stops Height+2 px short of the right edge, leaving a square for the
            ' arrow image drawn at Width-Height-1. Right-aligned text ends 2 px inside the box.
            Using B As New SolidBrush(Get_Props.TB_Color)
                .FillRectangle(B, 0, 0, Me.Width - 2 - Me.Height, Me.Height - 1)
            End Using
            .DrawRectangle(Pens.Black, 0, 0, Me.Width - 2 - Me.Height, Me.Height - 1)
            ' PickString chooses between ToolTipText and Text by DesignMode.
            If Get_Props.Align = Alignment2.L Then .DrawString(PickString(Me.DesignMode, ToolTipText, Me.Text), Me.Font, Brushes.Black, 0, 0)
            If Get_Props.Align = Alignment2.R Then .DrawString(PickString(Me.DesignMode, ToolTipText, Me.Text), Me.Font, Brushes.Black, Me.Width - 4 - Me.Height, 0, Konstanten.Rechtsbündig)
            ' The arrow square is Height by Height, and Mouse_Inside selects its hover look.
            .DrawImage(Renderhelper.Render_BMP("DN", Me.Height, Me.Height, Me.Mouse_Inside, 0, True), Me.Width - Me.Height - 1, 0)
        End With
    End Sub
    Private Sub Drop()
        ' Toggles the popup, so a second click on the control closes an open list.
        If Me.WND IsNot Nothing AndAlso Me.WND.Visible Then Drop_Up() Else Drop_Down()
    End Sub
    Sub Drop_Down()
        ' The broadcast also reaches this instance, so every open list, this one included, is
        ' hidden before opening.
        Global_Events.Send_Drop_Up()
        ' Lets pending messages, such as other popups hiding, be handled before this one appears.
        Call Application.DoEvents() : Call Application.DoEvents()
        ' PointToScreen(Nothing) gives the control's top-left corner in screen coordinates.
        Tip_Wrapper.Tip_Hide(False) : Update_Liste() : Dim P As Point = Me.PointToScreen(Nothing)
        ' This block runs only while WND is Nothing, so LST_Changed is attached once.
        If Me.WND Is Nothing Then
            AddHandler ItemList.Changed, AddressOf LST_Changed
            ' No ShowIcon = False: under Mono it frames the window, whose inside then cuts the list.
            Me.WND = New Form With {.StartPosition = FormStartPosition.Manual, .AutoScaleMode = AutoScaleMode.None, .FormBorderStyle = FormBorderStyle.None, .ShowInTaskbar = False, .BackColor = Color.White, .TopMost = True}
            Me.WND.Controls.Add(Me.ItemList)
            Me.ItemList.Props.FWD = Me.Props.FWD
            Me.ItemList.Name = Me.Name : Me.ItemList.ControlText = Me.ControlText : Me.ItemList.BackColor = Me.Get_Props.TB_Color
        End If
        Me.ItemList.Prepare_Dropdown(Me, Me.Width)
        ' Keeps a 25 px margin above the screen bottom. Example: screen bottom at 1080, control at
        ' Y=900, height 20, list 200: 900+20+200+25=1145 exceeds 1080, so P.Y becomes
        ' 1080-200-20-25=835 and the list top lands at 855.
        If (P.Y + Me.Height + Me.ItemList.Height + 25) > System.Windows.Forms.Screen.FromControl(Me).Bounds.Bottom Then
            P.Y = System.Windows.Forms.Screen.FromControl(Me).Bounds.Bottom - Me.ItemList.Height - Me.Height - 25
        End If
        ' Aligns the popup's right edge with the control's. Example: control at X=500, width 100,
        ' list width 160 gives X=440 and a right edge at 600.
        Call ControlFactory.U(WND, P.X - (Me.ItemList.Width - Me.Width), P.Y + Me.Height, Me.ItemList.Width, Me.ItemList.Height, TriState.True, TriState.UseDefault, Nothing, Nothing, "NONE")
        ItemList.Scroll_To_Selection()
        ' For tool lists, the main window's tool list also scrolls to the selected tool, but only
        ' if that tool exists.
        If Not Version.CNC_Only AndAlso Enum_Extensions.Contains(Me.DropType, DataDialogType.Tools, DataDialogType.Tools_Empty) AndAlso TLS.Tool_Exists(Selected_Text()) Then
            My.Forms.mw.MW_LST_Tools.Scroll_To_Tool(Selected_Text(), True)
        End If
    End Sub
    ''' <summary>
    ''' Does nothing unless the popup is visible, so repeated Drop_Up broadcasts are harmless.
    ''' </summary>
    Sub Drop_Up()
        If Me.WND IsNot Nothing AndAlso Me.WND.Visible Then
            Me.WND.Hide()
            Call ForwardEvent(UiEvent.Drop_Up)
            If Not Version.CNC_Only AndAlso Enum_Extensions.Contains(Me.DropType, DataDialogType.Tools, DataDialogType.Tools_Empty) Then
                My.Forms.mw.MW_LST_Tools.Highlight_Tool = ""
                My.Forms.mw.MW_LST_Tools.Refresh()
            End If
        End If
    End Sub
    ''' <summary>
    ''' Runs when a row is picked in the popup list.
    ''' </summary>
    Sub LST_Changed(e As eInfo)
        Me.Text = e.Text
        ' Name, ControlText and Sender are overwritten so listeners see this control as the
        ' source, not the inner list.
        e.Name = Me.Name : e.ControlText = Me.ControlText : e.Sender = Me
        ' The popup closes before listeners hear of the change, and focus then returns to this
        ' control.
        Call Drop_Up() : Call Send_Change(e)
        Me.Refresh() : Me.Focus()
    End Sub
    Sub Clear()
        Call Me.ItemList.Clear()
    End Sub
    ''' <summary>
    ''' The argument order differs from Add_Zeile's, where the indent comes second; rows default to
    ''' T_I -1 and the Segoe UI font.
    ''' </summary>
    Sub Add(ByVal S As String, Optional ByVal T_O As Object = Nothing, Optional ByVal T_S As String = "", Optional ByVal T_I As Integer = -1, Optional ByVal Font As String = "Segoe UI", Optional ByVal Farbe As Color = Nothing, Optional ByVal Einrückung As Integer = 0, Optional ByVal Selectable As Boolean = True)
        Call ItemList.Add_Zeile(S, Einrückung, T_S, T_O, T_I, Farbe, Font, Selectable)
    End Sub
    Sub AddIfTrue(ByVal B As Boolean, ByVal S As String, Optional ByVal T_O As Object = Nothing, Optional ByVal T_S As String = "", Optional ByVal T_I As Integer = -1, Optional ByVal Font As String = "Segoe UI", Optional ByVal Farbe As Color = Nothing, Optional ByVal Einrückung As Integer = 0, Optional ByVal Selectable As Boolean = True)
        If B Then Add(S, T_O, T_S, T_I, Font, Farbe, Einrückung, Selectable)
    End Sub
    ''' <summary>
    ''' Skips the row when ItemList.Enthält reports it present for this text and these tags.
    ''' </summary>
    Sub AddIfUnique(ByVal S As String, Optional ByVal T_O As Object = Nothing, Optional ByVal T_S As String = "", Optional ByVal T_I As Integer = -1, Optional ByVal Font As String = "Segoe UI", Optional ByVal Farbe As Color = Nothing, Optional ByVal Einrückung As Integer = 0, Optional ByVal Selectable As Boolean = True)
        Call AddIfTrue(Not ItemList.Enthält(S, T_O, T_S, T_I), S, T_O, T_S, T_I, Font, Farbe, Einrückung, Selectable)
    End Sub
    Sub Sort()
        Call ItemList.Sort(0, 0)
    End Sub
    ''' <summary>
    ''' Rebuilds the list and then applies each selector that differs from its sentinel (Nothing or
    ''' Integer.MinValue), in tag O, S, I, row order. The shown Text is finally taken from the
    ''' list's selection.
    ''' </summary>
    Private Sub Set_Liste(Optional ByVal Tag_O As Object = Nothing, Optional ByVal Tag_S As String = Nothing, Optional ByVal Tag_I As Integer = Integer.MinValue, Optional ByVal Zeile As Integer = Integer.MinValue)
        Call Update_Liste()
        If Tag_O IsNot Nothing Then Call Me.ItemList.Set_Tag_O(Tag_O, False)
        If Tag_S IsNot Nothing Then Call Me.ItemList.Set_Tag_S(Tag_S, False)
        If Tag_I <> Integer.MinValue Then Call Me.ItemList.Set_Tag_I(Tag_I, False)
        If Zeile <> Integer.MinValue Then Call Me.ItemList.Set_Zeile(Zeile, False)
        Me.Text = Me.ItemList.Selected_Text
        Me.Refresh()
    End Sub
    Sub Deselect()
        ' Clears both list indices; Selected_Index then returns -1, and the Text setter repaints.
        Me.ItemList.I_Zeile = -1 : Me.ItemList.I_Spalte = -1 : Me.Text = ""
    End Sub
    Sub Set_Tag_O(ByVal V As Object)
        Call Set_Liste(V, Nothing, Integer.MinValue, Integer.MinValue)
    End Sub
    Sub Set_Tag_S(ByVal V As String)
        Call Set_Liste(Nothing, V, Integer.MinValue, Integer.MinValue)
    End Sub
    Sub Set_Tag_I(ByVal V As Integer)
        Call Set_Liste(Nothing, Nothing, V, Integer.MinValue)
    End Sub
    Sub Set_Index(ByVal V As Integer)
        Call Set_Liste(Nothing, Nothing, Integer.MinValue, V)
    End Sub
    Function Selected_Tag_S() As String
        Return ItemList.Selected_Tag_S()
    End Function
    Function Selected_Tag_I() As Integer
        Return ItemList.Selected_Tag_I()
    End Function
    Function Selected_Text() As String
        Return Me.ItemList.Selected_Text()
    End Function
    Function Selected_Index() As Integer
        Return ItemList.I_Zeile
    End Function
    Function Tag_S_Exists(ByVal S As String) As Boolean
        Return ItemList.Tag_S_Exists(S)
    End Function
    Sub Update_Liste()
        ' The selected row index is saved here and restored at the end, so the selection is kept
        ' by position, not by content.
        Dim Z_I As Object = ItemList.I_Zeile
        If Me.DropType <> DataDialogType.Normal Then Call Clear()
        Select Case Me.DropType
            ' Each tool row uses the tool name as tag S; Tools_Empty appends a last row with an
            ' empty tag.
            Case DataDialogType.Tools, DataDialogType.Tools_Empty ' Name von Werkzeugen
                For Each i_TI As Tool2 In TLS.Items
                    Call Me.Add(i_TI.Name, Nothing, i_TI.Name)
                Next
                If Me.DropType = DataDialogType.Tools_Empty Then Call Me.Add(Ü("No_Tool"), Nothing, "")
            Case DataDialogType.Fonts
                ' Headers like this are not selectable and are drawn in Color_Blau; each font row
                ' below is drawn in its own font.
                Call Add(Ü("Single_Stroke_Fonts"), Nothing, "", -1, "Segoe UI", Color_Blau, 0, False)
                For Each s_Font As String In List_Res("Font_")
                    ' Resource names become display names through Ab_First and by turning
                    ' underscores into spaces.
                    s_Font = Ab_First(s_Font, "_"c, False).Replace("_", " ")
                    Call Me.Add(s_Font, Nothing, s_Font, -1, s_Font)
                Next
                For Each s_Font As String In List_Files(AppPaths.Dir.Fonts, "*.dat", True, True, System.IO.SearchOption.TopDirectoryOnly)
                    s_Font = File_Name(s_Font)
                    Call Me.Add(s_Font, Nothing, s_Font, -1, s_Font)
                Next
                Call Add(Ü("Regular_Fonts"), Nothing, "", -1, "Segoe UI", Color_Blau, 0, False)
                ' The font collection is disposed by Using once the families are listed.
                Using P As New System.Drawing.Text.InstalledFontCollection
                    For Each F As FontFamily In P.Families
                        Call Me.Add(F.Name, Nothing, F.Name, -1, F.Name)
                    Next
                End Using
            Case DataDialogType.Ports ' Alle COM-Ports
                For Each S As String In System.IO.Ports.SerialPort.GetPortNames
                    Call Me.Add(S, Nothing, S)
                Next
                If ItemList.Zeilen.Count = 0 Then Call Add(Ü("CS_LST_Ports_None")) ' ein Initialisierungsproblem, wenn das Dings als preset gesetzt ist, beim Init aber keine Ports da sind - er fängt nicht auf den singlechange ab.
            ' Each language string holds two parts split at ";"; the second part becomes tag S.
            ' Full and partial languages are indented by 20 * ScaleFactor under non-selectable
            ' headers.
            Case DataDialogType.Lng_Base, DataDialogType.Lng_User, DataDialogType.Lng_All ' Sprachdateien
                If Me.DropType = DataDialogType.Lng_All Then
                    For Each s As String In c_Sprache.LNG_Sort(c_Sprache.LNG_All())
                        Call Add(Strings.SplitPart(s, 0, ";"c, "") + " (" + Strings.SplitPart(s, 1, ";"c, "") + ")", , Strings.SplitPart(s, 1, ";"c, ""))
                    Next
                End If
                If Me.DropType = DataDialogType.Lng_User Then Me.Add(Ü("LST_Sprache_Full"), Nothing, "", -1, "Segoe UI", Color_Blau, 0, False)
                If Enum_Extensions.Contains(Me.DropType, DataDialogType.Lng_Base, DataDialogType.Lng_User) Then
                    For Each s As String In c_Sprache.Full
                        Call Me.Add(LNG_Name(s), Nothing, s, -1, "Segoe UI", Nothing, 20 * ScaleFactor)
                    Next
                End If
                If Me.DropType = DataDialogType.Lng_User Then
                    Call Add(Ü("LST_Sprache_Partial"), Nothing, "", -1, "Segoe UI", Color_Blau, 0, False)
                    For Each s As String In c_Sprache.LNG_Sort(c_Sprache.LNG_Resources())
                        ' Partial entries show a percentage from LNG_Translated; AddIfUnique
                        ' leaves out rows that Enthält finds already present.
                        Call AddIfUnique(Strings.SplitPart(s, 0, ";"c, "") & " (" & LNG_Translated(Strings.SplitPart(s, 1, ";"c, "")) & "%)", Nothing, Strings.SplitPart(s, 1, ";"c, ""), -1, "Segoe UI", Nothing, 20 * ScaleFactor)
                    Next
                    Call Add(Ü("LST_Sprache_Untranslated"), Nothing, "", -1, "Segoe UI", Color_Blau, 0, False)
                    For Each s As String In c_Sprache.LNG_Sort(c_Sprache.LNG_All())
                        Call AddIfUnique(Strings.SplitPart(s, 0, ";"c, ""), Nothing, Strings.SplitPart(s, 1, ";"c, ""), -1, "Segoe UI", Nothing, 20 * ScaleFactor)
                    Next
                End If
            Case DataDialogType.Lengths
                Call List_Units(c_Units.U_Längen)
            Case DataDialogType.Lengths_Ask
                Call List_Units(c_Units.U_Ask_Längen)
            Case DataDialogType.LPT
                Call List_Enum("CS_LST_Pin_", New PinFunction)
            Case DataDialogType.Feeds
                Call List_Units(c_Units.U_Vorschub)
            Case DataDialogType.Spandicke
                Call List_Units(c_Units.U_Spandicken)
            Case DataDialogType.Encoders
                ' Lists the TextEncoding values 0 to 3, with the enum name as text and tag S and
                ' the number as tag I.
                For i_A As TextEncoding = 0 To 3
                    Call Add(i_A.ToString, Nothing, i_A.ToString, i_A)
                Next

            ' A quoted entry is shown literally with its quotes removed. Otherwise the entry's own
            ' ID is translated if it exists and gives non-empty text, and failing that ToolTipText
            ' plus "_" plus the entry is used.
            Case DataDialogType.Presets ' Items
                Dim L As List(Of String) = Split_Str(Me.Items, ";", False, False)
                For Each S As String In L
                    ' IndexOf returns the first match, so repeated entries share a tag I. Example:
                    ' Items "A;B;A" gives tags 0, 1, 0.
                    Dim I_S As Integer = L.IndexOf(S)
                    Dim Z As String
                    If Strings.Enthält(S, Chr(34)) Then ' substituierter Eintrag.
                        S = Remove(S, Chr(34)) : Z = S
                    ElseIf Sprache_Basis.ID_Exists(S) AndAlso Ü(S) <> "" Then
                        Z = Ü(S)
                    Else
                        Z = Ü(ToolTipText + "_" + S)
                    End If
                    Call Add(Z, Nothing, S, I_S)
                Next
            ' Text is the translated name and tag S is the raw parameter-set name.
            Case DataDialogType.Paramset
                For Each S As String In TLS.PS_List("LIST_ALL")
                    Call Add(TLS.PS_Name_Translate(S), "", S)
                Next
            Case DataDialogType.CNC_Outputs
                ' The leading placeholder row moves each output down one row, so output i sits at
                ' row i+1 and is labelled i+1.
                Call Add(Ü("OUT_LST_NONE"))
                For i_out As Integer = 0 To CNC.Outputs_Available - 1
                    Call Add(i_out + 1 & ": " & Chr(34) & CNC.OP.Name(i_out) & Chr(34))
                Next
            Case DataDialogType.CNC_Inputs
                Call Add(Ü("IN_LST_NONE"))
                For i_in As Integer = 0 To CNC.FW.INP_CNT - 1
                    Call Add(i_in + 1 & ": " & Chr(34) & CNC.IP.Name(i_in) & Chr(34))
                Next
            Case DataDialogType.CNC_ADC_Inputs
                Call Add(Ü("IN_LST_NONE"))
                ' Unlike the other two port loops, this one counts from 1, so the label and the
                ' Name index are both i_in.
                For i_in As Integer = 1 To CNC.FW.ADC_CNT
                    Call Add(i_in & ": " & Chr(34) & CNC.SNS.Name(i_in) & Chr(34))
                Next
        End Select
        ItemList.Set_Zeile(Z_I, False)
    End Sub
    Private Sub List_Units(ByVal L() As System.Enum)
        For Each i_Unit As Unit2 In L
            Call Add(EH.Entries(i_Unit).Name_L, , i_Unit.ToString, i_Unit)
        Next
    End Sub
    ''' <summary>
    ''' Names equal to "None" are skipped; the text is the translation of Prefix plus the name, and
    ''' tag S is the name.
    ''' </summary>
    Private Sub List_Enum(ByVal Prefix As String, ByVal E As System.Enum)
        For Each S As String In E.List_Names()
            Call AddIfTrue(Strings.Ungleich(S, "None"), Ü(Prefix + S), , S)
        Next
    End Sub
    Private Sub Drop_Up_Event()
        Drop_Up()
    End Sub
    Private Sub Tool_Change_Event()
        ' Only parameter-set lists react, by reselecting the active parameter set.
        If Me.DropType = DataDialogType.Paramset Then Me.Set_Tag_S(TLS.ActiveParamSet)
    End Sub
    Private Sub _MC(o As Object, e As System.Windows.Forms.MouseEventArgs) Handles Me.Click
        ' When Translatorservice takes the click, the list does not open.
        If Sprachfunktionen.Translatorservice(Me, e) Then Exit Sub
        Me.Drop()
    End Sub
    Private Mouse_Inside As Boolean = False
    Private Sub _ME(o As Object, e As EventArgs) Handles Me.MouseEnter
        Me.Mouse_Inside = True : Me.Refresh()
    End Sub
    Private Sub _ML(o As Object, e As EventArgs) Handles Me.MouseLeave
        Me.Mouse_Inside = False : Me.Refresh()
    End Sub
    Private Sub _DE(o As Object, e As DragEventArgs) Handles Me.DragEnter
        ' Only tool lists accept a dragged Integer, with the Copy effect.
        If Enum_Extensions.Contains(DropType, DataDialogType.Tools, DataDialogType.Tools_Empty) AndAlso e.Data.GetDataPresent(GetType(Integer)) Then e.Effect = DragDropEffects.Copy
    End Sub
    Private Sub _DragDrop(o As Object, e As DragEventArgs) Handles Me.DragDrop
        If Enum_Extensions.DoesNotContain(DropType, DataDialogType.Tools, DataDialogType.Tools_Empty) Then Exit Sub
        If e.Data.GetDataPresent(GetType(Integer)) Then
            ' The number serves as both the row index and the TLS.Items index; they match because
            ' Update_Liste adds tool rows in TLS.Items order.
            Dim N_Index As Integer = e.Data.GetData(GetType(Integer))
            Call Set_Index(N_Index) : Call Send_Change(New eInfo(Me, N_Index, 0, "") With {.Tag_S = TLS.Items(N_Index).Name}) : Call Drop_Up()
        End If
    End Sub
    Function Count() As Integer
        Return Me.ItemList.Count
    End Function

#Region "CheckBox"
    ''' <summary>
    ''' Text is kept in its own field, and every assignment repaints so the box shows the new value
    ''' at once.
    ''' </summary>
    Public Overrides Property Text As String
        Get
            Return Me._Text
        End Get
        Set(value As String)
            _Text = value : Me.Refresh()
        End Set
    End Property
    Private _Text As String = ""
#End Region
End Class
End Namespace
