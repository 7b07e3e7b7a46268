' Holds the program-wide shared state as public module fields, including the current document
' objects, the language objects, the working modes, and the colors, pens, brushes, bitmaps and
' cursors used for drawing. Every initializer runs once, in declaration order, when the module is
' first touched, so a field may only use fields declared above it. Two functions sit on this
' state: Maus_Blocked reads Mausblock, and EV_Filter uses EventLock and LastEventId so that each
' event ID is handled at most once.
Option Strict On
Option Explicit On
Option Infer Off

Namespace Calleza
Module Globale_Variablen

    ' Infofenster
    Public Info_DLG_OPEN As Boolean = False

    Public CncWindow As CncDialog = Nothing
    ' Globale Variablen

    Public EventLock As Object = New Object
    ''' <summary>
    ''' Highest event ID that EV_Filter has accepted so far; starting at -1 lets the first event
    ''' with ID 0 or higher pass.
    ''' </summary>
    Public LastEventId As Int32 = -1

    Public Ansichtsiterator As Int32 = 0
    ''' <summary>
    ''' Ansichten has three entries and Ansichtsiterator starts at 0, the first of them, which is
    ''' Nothing; the other two are built with -70, -30 and -90, 0 as their first two values.
    ''' </summary>
    Public Ansichten() As _Punkt.Point4D = {Nothing, New _Punkt.Point4D(-70, -30, 0, 0), New _Punkt.Point4D(-90, 0, 0, 0)}
    Public Last_Shift_Press As DateTime = Now

    ''' <summary>
    ''' Sprache and Sprache_Basis differ only in the Boolean passed to LNG_DEF, while
    ''' Sprache_Deutsch is always built from the fixed code "de".
    ''' </summary>
    Public Sprache As c_Sprache = New c_Sprache(LNG_DEF(False))
    Public Sprache_Basis As c_Sprache = New c_Sprache(LNG_DEF(True))
    Public Sprache_Deutsch As c_Sprache = New c_Sprache("de")

    ''' <summary>
    ''' These fields have no initializer and stay Nothing until other code assigns them, so readers
    ''' must handle Nothing.
    ''' </summary>
    Public Anfahrpunktobjekt As MachiningItem
    Public TXT As c_Text, Previous_TXT As c_Text

    ' Autosetup
    Public Automatik As c_Automatik = New c_Automatik

    ' CNC_Files
    Public Gcode As c_Gcode = New c_Gcode(False), CNC As CncCommands = New CncCommands

    ' Globals
    Public DXF As DxfDocument = New DxfDocument(Nothing), EH As c_Units, Lizenz As c_Lizenz, Halftoner As c_Halftoner, QR As QrCodeMachining, Laserengraver As c_Laserengraver

    ' Maus
    Public Known_Fractions As c_Fractions = New c_Fractions
    Public Maus As _Linie.Segment2, Last_Maus_Move_Px_Diff As Int32 = 0

    ' Drawing
    Public OBJ As c_Fräsobjekte = New c_Fräsobjekte, PP As PostProcessor, PS As c_Punktsammler = New c_Punktsammler, Schrift As _Schrift, Standards As c_Dict = New c_Dict, STL As StlModel = New StlModel, TK As Contour = New Contour, TLS As c_Tools = New c_Tools(Nothing, ""), Texte As New List(Of c_Text)

    Public Drawing_Reload_File As String = "", File_ID As String = ""

    ' Drehkörper
    Public Rota As c_Rotationskörper = Nothing

    ' Farben
    Public Color_Blau As Color = color.FromArgb(30, 144, 255)
    Public Color_Rot As Color = color.FromArgb(220, 20, 60)
    Public Color_Grün As Color = color.FromArgb(20, 220, 60)
    Public Color_Blau_Hell As Color = color.FromArgb(210, 220, 255)
    Public Color_Rot_Hell As Color = color.FromArgb(237, 112, 137)
    ''' <summary>
    ''' The 4-argument FromArgb puts alpha first, so 196 of 255 makes these colors about 77 % opaque
    ''' over the same RGB as the solid colors above.
    ''' </summary>
    Public Color_Blau_Transparent As Color = color.FromArgb(196, 30, 144, 255)
    Public Color_Rot_Transparent As Color = color.FromArgb(196, 220, 20, 60)
    Public Color_Grün_Transparent As Color = color.FromArgb(196, 20, 220, 60)
    Public Color_Active As Color = Color.Crimson, Color_Temporary As Color = Color.DodgerBlue, Color_Aircut As Color = Color.Goldenrod, Color_Auto As Color = Color.Gold, Color_Inactive As Color = Color.LightGray
    Public Color_Light_Gray As Color = Color.FromArgb(240, 240, 240)

    ''' <summary>
    ''' Both gradient arrays are computed by Farbverlauf once at module start, so a later change to
    ''' Color_Blau does not alter Simfarben.
    ''' </summary>
    Public Konturfarben() As Color = Farbverlauf(Color.Blue, Color.Green, 100, 255, 1)
    Public Simfarben() As Color = Farbverlauf(Color_Blau, Color.FromArgb(255, 32, 32, 32), 100, 96, 0.8)

    ' Pens
    Public Pen_Blau As Pen = New Pen(Color_Blau), Pen_Rot As Pen = New Pen(Color_Rot)

    Public Pen_Green As Pen = New Pen(Color.LimeGreen, 2), Pen_Thick_Red As Pen = Rounded_Pen(Color.Crimson, 3), Pen_Verythick_Red As Pen = Rounded_Pen(Color.Crimson, 16), Pen_Thick_Blue As Pen = Rounded_Pen(Color.CornflowerBlue, 4), Pen_Verythick_Blue As Pen = Rounded_Pen(Color.CornflowerBlue, 8), Pen_Thick_Green As Pen = New Pen(Color.LimeGreen, 3)
    Public Pen_Thick_Orange As Pen = New Pen(Color.Orange, 4), Pen_Thick_Crimson As Pen = New Pen(Color.Crimson, 4), Pen_Thick_Violet As Pen = New Pen(Color.FromArgb(128, Color.Violet), 4)
    Public Pen_Thick_Gray As Pen = New Pen(Color.FromArgb(50, 180, 180, 180), 4), Pen_Thick_Dim_Gray As Pen = New Pen(Color.DimGray, 4)
    Public Pen_Double_Black As Pen = New Pen(Color.Black, 2)

    Public Pen_Thick_Dotted_Green As Pen = Dotted_Pen(Color.LimeGreen, 4, 255, 1)

    Public Pen_DXF_Inactive As Pen = Dotted_Pen(Color.Gainsboro, 1, 255, 1), Pen_DXF_Active As Pen = New Pen(Color.Black, 2), Pen_DXF_Highlight As Pen = Rounded_Pen(Color.CornflowerBlue, 3), Pen_DXF_Selected As Pen = Rounded_Pen(Color.Crimson, 3)
    Public Pen_Movable_Border As Pen = New Pen(Color_Rot, 3), Pen_Fixed_Border As Pen = New Pen(Color.DimGray, 2)

    Public Pen_Thick_Dotted_Blau As Pen = Dotted_Pen(Color_Blau, 3, 255, 1), Pen_Dashed_Blau As Pen = Dashed_Pen(Color_Blau, 1, 255, 1), Pen_Thick_Dashed_Blau As Pen = Dashed_Pen(Color_Blau, 5, 255, 1), Pen_Dashed_Green As Pen = Dashed_Pen(Color.Green, 1, 255, 1), Pen_Dashed_Crimson As Pen = Dashed_Pen(Color.Crimson, 1, 255, 1), Pen_Dashed_Orangered As Pen = Dashed_Pen(Color.OrangeRed, 1, 255, 1), Pen_Dashed_Gray As Pen = Dashed_Pen(Color.Gray, 1, 255, 1), Pen_Dotted_Gray As Pen = Dotted_Pen(Color.Gray, 1, 255, 1), Pen_Dashed_Black As Pen = Dashed_Pen(Color.Black, 1, 255, 1), Pen_Thick_Dashed_Black As Pen = Dashed_Pen(Color.Black, 3, 255, 1), Pen_Dashed_White As Pen = Dashed_Pen(Color.White, 1, 255, 1), Pen_Dashed_LightGray As Pen = Dashed_Pen(Color.LightGray, 1, 255, 1)

    ' Farbrechtecke
    Public Brush_Gray_Transparent As New SolidBrush(Color.FromArgb(196, 220, 220, 220)), Brush_Callezablau_Transparent As New SolidBrush(Color.FromArgb(196, 30, 144, 255)), Brush_Callezablau As New SolidBrush(Color_Blau), Brush_Callezarot As New SolidBrush(Color_Rot), Brush_Callezablau_Hell As New SolidBrush(Color_Blau_Hell), Brush_Callezarot_Hell As New SolidBrush(Color_Rot_Hell), Brush_Dark_Gray As New SolidBrush(color.FromArgb(50, 50, 50)), Brush_Gray_100 As New SolidBrush(color.FromArgb(100, 100, 100)), Brush_Gray_200 As New SolidBrush(color.FromArgb(230, 230, 230)), Brush_Dark_Red As New SolidBrush(Color.FromArgb(120, 0, 0)), Brush_Dark_Blue As New SolidBrush(Color.FromArgb(0, 0, 120)), Brush_Ctrl_Box_Gray As New SolidBrush(Color.LightGray)

    ' Attributbilder
    Public BmpUpAk As Bitmap = Render_BMP("up", 19, 10, True, 0, True), BmpDownAk As Bitmap = Render_BMP("down", 19, 10, True, 0, True), BMP_UP_IA As Bitmap = Render_BMP("up", 19, 10, False, 0, True), BMP_DN_IA As Bitmap = Render_BMP("down", 19, 10, False, 0, True)
    ''' <summary>
    ''' The desaturated bitmaps are derived from BMP_UP_IA and BMP_DN_IA, so those must stay
    ''' declared on an earlier line.
    ''' </summary>
    Public BMP_UP_DA As Bitmap = Desaturate_and_Lighten(BMP_UP_IA, True), BMP_DN_DA As Bitmap = Desaturate_and_Lighten(BMP_DN_IA, True)

    Public BMP_Delete As Bitmap = Render_BMP("no", 21, 21, True, 0, True), BMP_Lock_O As Bitmap = Render_BMP("Schloss_auf", 21, 21, False, 0, True), BMP_Lock_C As Bitmap = Render_BMP("Schloss_zu", 21, 21, True, 0, True)
    ''' <summary>
    ''' Index 0 holds the open lock image and index 1 the closed one.
    ''' </summary>
    Public Lock_BMPs() As Bitmap = {BMP_Lock_O, BMP_Lock_C}

    Public BMP_Auge_Y As Bitmap = Render_BMP("Auge_geschlossen", 21, 21, True, 0, True), BMP_Auge_N As Bitmap = Render_BMP("Auge_offen", 21, 21, False, 0, True)
    Public BMP_Play_Y As Bitmap = Render_BMP("play", 21, 21, False, 0, True), BMP_Play_N As Bitmap = Render_BMP("pause", 21, 21, True, 0, True)

    Public BMP_Gewinde_R As Bitmap = Render_BMP("Gewinde_R", 21, 21, False, 0, True), BMP_Gewinde_L As Bitmap = Render_BMP("Gewinde_L", 21, 21, True, 0, True), BMP_Gewinde_I As Bitmap = Render_BMP("Gewinde_I", 21, 21, False, 0, True), BMP_Gewinde_A As Bitmap = Render_BMP("Gewinde_A", 21, 21, True, 0, True)

    Public BMP_Unkn_B As Bitmap = Render_BMP("Question", 21, 21, False, 0, True), BMP_Unkn_R As Bitmap = Render_BMP("Question", 21, 21, True, 0, True)

    Public BMP_T_0 As Bitmap = Render_BMP("Thumb_0", 21, 21, False, 0, True), BMP_T_1 As Bitmap = Render_BMP("Thumb_1", 21, 21, True, 0, True), BMP_T_2 As Bitmap = Render_BMP("Thumb_2", 21, 21, True, 0, True), BMP_T_4 As Bitmap = Render_BMP("Thumb_4", 21, 21, True, 0, True)
    ''' <summary>
    ''' Index 0 is the question-mark image; indices 1 to 4 hold Thumb_0, Thumb_1, Thumb_2 and
    ''' Thumb_4, so the index is not the number in the name and there is no Thumb_3.
    ''' </summary>
    Public Thumb_BMPs() As Bitmap = {BMP_Unkn_B, BMP_T_0, BMP_T_1, BMP_T_2, BMP_T_4}

    ' Cursors
    Public Cursor_Rotate As Cursor = New Cursor(New System.IO.MemoryStream(My.Resources.Cursor_Rotate)), Cursor_Move_X As Cursor = New Cursor(New System.IO.MemoryStream(My.Resources.Cursor_X)), Cursor_Move_Y As Cursor = New Cursor(New System.IO.MemoryStream(My.Resources.Cursor_Y)), Cursor_Move_XY As Cursor = New Cursor(New System.IO.MemoryStream(My.Resources.Cursor_Move))

    ' Koordinatensystem
    Public Nullpunkt As _Punkt.Point4D
    Public Konturtyp As ContourKind = ContourKind.None, Textlayer_Count As Int32 = 0

    Public BMP_Counter As Int32 = 0

    ' Sim
    Public Startup As Boolean = True, CNC_Setup_DLG_Open As Boolean = False
    Public Sim_BMP As Bitmap = New Bitmap(1, 1), Sim_Returnmode As PathMode

    ' Modi - Hauptmenü
    Public PM As PathMode = PathMode.None
    Public GM As LeftRight = LeftRight.None
    Public OM As OperationMode = OperationMode.None
    ''' <summary>
    ''' All mode fields start at None except SM, which starts at SelectionScope.OBJ.
    ''' </summary>
    Public SM As SelectionScope = SelectionScope.OBJ

    ' Vorsicht!       Damit ein Thread warten kann, wird kurzzeitig Updating := False gesetzt! Das hat dann Einfluss auf die Abstände: Vor allen anderen Aktionen Variable speichern!
    Public Updating As Boolean = True

    ' Maus eingabe blockieren, gibt Sicherheit, dass kein Tipp-Mausklick versehentlich eine Aktion auslöst
    Public Function Maus_Blocked() As Boolean
        ' The block holds while Mausblock.Sekunden is below 0.5; it depends only on when Mausblock
        ' was last set.
        Return Mausblock.Sekunden < 0.5
    End Function
    ''' <summary>
    ''' Reference time for Maus_Blocked; assigning a new value opens a new block window, and the
    ''' default DateTime is in use until the first assignment.
    ''' </summary>
    Public Mausblock As DateTime

    ''' <summary>
    ''' ByRef sinks for values that must be read or written in a file position but are not wanted,
    ''' e.g. fields of older file versions. Their content is meaningless.
    ''' </summary>
    Public Dummy_S As String = ""
    Public Dummy_P As _Punkt.Point4D
    Public Dummy_D As Double

    ''' <summary>
    ''' Returns True when the caller should drop the event. With a non-empty ID, an event whose Name
    ''' fails Begins_With(ID) is dropped without touching LastEventId. Otherwise, with LastEventId =
    ''' 5, an event with ID 5 or 4 is dropped as a repeat, and ID 6 is accepted and becomes the new
    ''' LastEventId.
    ''' </summary>
    Public Function EV_Filter(E As eInfo, Optional ID As String = "") As Boolean  ' Wenn das EV später zum gleichen, gemäß ID gefilterten Ereignis kommt -> Ende!
        If ID <> "" AndAlso E.Name.Begins_With(ID) = False Then Return True
        ' The lock makes the compare and the store one step, so two threads cannot both accept the
        ' same ID.
        SyncLock EventLock
            If LastEventId >= E.ID Then Debugging.DebugPrint("Double Event", E.ControlText, ID, "", "", "", "", "", "", "", "", "") : Return True
            LastEventId = E.ID : Return False
        End SyncLock
    End Function
End Module
End Namespace
