' Generates a machine program as text lines in Code while tracking the current position, and
' records preview points that Paint draws. Motion calls (RapidMove, G01, G23 and their wrappers)
' either go to Flooper.Buffer while Flooper.Flooping is set or reach MoveCore. MoveCore updates
' Pos, adds a preview point through Sim_Add, and writes a line only when the formatted coordinate
' text differs from the last written line kept in Line_L. Template strings are expanded by
' Parse_Tool_Str and numbered by Add_Code. Object_Start must run before each object's moves,
' Prog_End fills the <tools> and <time> placeholders near the top, and Special_Formatter rewrites
' the finished Code list last.
Namespace Calleza
Public Class c_Gcode

    ''' <summary>
    ''' Distinct tool names, without their bracketed parts, gathered at tool changes in
    ''' Object_Start; Prog_End writes them in place of the &lt;tools&gt; line.
    ''' </summary>
    Private Tool_List As New List(Of String)
    ''' <summary>
    ''' Current tool last passed to Set_FS; G00_Sicher hands it to Before_Up and After_Up.
    ''' </summary>
    Private T As String = ""
    ''' <summary>
    ''' Last modul_paint.Screen.ID seen by Paint; a different ID makes Paint create a new bitmap and
    ''' repaint everything.
    ''' </summary>
    Private Paint_ID As Integer = -1

    Public Code As New List(Of String)
    ''' <summary>
    ''' Built from Double.MinValue; MoveCore tests X and Y against that value for the 2D case, and
    ''' Pos_DEF falls back to Nullpunkt while Pos is not defined.
    ''' </summary>
    Public Pos As New _Punkt.Point4D(Double.MinValue)
    ''' <summary>
    ''' Last written line. MoveCore compares each new line's texts with it so unchanged words are
    ''' left out, and Object_Start keeps the active tool in its Tool field.
    ''' </summary>
    Public Line_L As New c_Progzeile
    ''' <summary>
    ''' Counts every motion request, buffered or not; MoveCore checks it against 1,000,000 for the
    ''' run-time question.
    ''' </summary>
    Public Line_C As Integer = 0
    ''' <summary>
    ''' Next line number used by Add_Code, seeded from PP.N_Start in the constructor.
    ''' </summary>
    Private N_Last As Integer = 0
    ''' <summary>
    ''' Force_Coordinates blanks the remembered X/Y/Z text so the next written line repeats every
    ''' enabled coordinate, Force_Feed does the same for the feed word, and Force_Output makes the
    ''' next move be written even when its text is unchanged. MoveCore clears each flag when it uses
    ''' it.
    ''' </summary>
    Public Force_Coordinates As Boolean = False
    Public Force_Feed As Boolean = False
    Public Force_Output As Boolean = False

    ''' <summary>
    ''' Prog_Length is the Pos value of the newest preview point; Prog_Time sums segment lengths
    ''' divided by feed in Sim_Add.
    ''' </summary>
    Public Prog_Length, Prog_Time As Double
    Public RPM, FeedXY, FeedZ As Double
    ''' <summary>
    ''' Incremented by each Object_Start call and substituted for &lt;order&gt; in templates.
    ''' </summary>
    Public Order As Integer = 0

    ''' <summary>
    ''' Sim holds preview points in path order; Sim_List holds labelled entries whose Index values
    ''' point into Sim and whose Level values group them for Paint.
    ''' </summary>
    Public Sim As New List(Of c_Simpunkt)
    Public Sim_List As New List(Of c_Simitem)
    Public Sim_Area As New BoundingBox
    Public Sim_Repaint As Boolean = False
    ''' <summary>
    ''' Position in Sim where Paint resumes incremental drawing on its next call.
    ''' </summary>
    Public Sim_Index As Double = 0

    ''' <summary>
    ''' Time_Warning makes the long-program question come up at most once; once Escape is set,
    ''' MoveCore drops every further move.
    ''' </summary>
    Public Time_Warning As Boolean = False
    Public Escape As Boolean = False

    ''' <summary>
    ''' Each Before_/After_ method writes its template only when it changes this value, so a second
    ''' retract without a plunge in between writes nothing.
    ''' </summary>
    Private UD_Sequence As Integer = 3 ' 0 = B_DN, 1 = A_DN, 2 = B_UP, 3 = A_UP

    Public DPP_Excessive As Boolean = False


    ''' <summary>
    ''' Converts V to the target unit, scales it and formats it with Formatierung, or with
    ''' EH.Format_P(Einheit) as chosen by Strings.Alt. Both "," and "." become PP.Decimal_Point, so
    ''' the current culture does not change the output. The result is left-padded to the format's
    ''' length; for example format "0.000" and 2.5 give "2.500", five characters and no padding,
    ''' while a shorter result gets leading spaces.
    ''' </summary>
    Private Function Format_Gcode_Number(V As Double, Einheit As Unit2, Scale As Double, Formatierung As String) As String
        Dim F$ = Strings.Alt(Formatierung, EH.Format_P(Einheit))
        Return Format(EH.To_Unit(V, Einheit) * Scale, F).Replace(",", PP.Decimal_Point).Replace(".", PP.Decimal_Point).PadLeft(F.Length, " "c)
    End Function
    Public Function Format_Weg(V As Double, Scale As Double, Format As String) As String
        Return Format_Gcode_Number(V, Unit2.Length_CNC, Scale, Format)
    End Function
    Public Function Format_F(V As Double) As String
        Return Format_Gcode_Number(V, Unit2.Feed_CNC, PP.CoordF.Scale, PP.CoordF.Format)
    End Function
    Public Function Format_S(V As Double) As String
        Return Format_Gcode_Number(V, Unit2.rpm, PP.CoordS.Scale, PP.CoordS.Format)
    End Function
    ''' <summary>
    ''' Applies the pairs of PP.Replacelist in list order, so each pair sees the output of the
    ''' earlier ones; Nothing or an empty string returns "".
    ''' </summary>
    Public Function Sonderzeichen_Ersetzen(S As String) As String
        If S Is Nothing OrElse S = "" Then Return ""
        For Each R In PP.Replacelist
            S = S.Replace(R.Item1, R.Item2)
        Next
        Return S
    End Function


#Region "Code_Add"

    ''' <summary>
    ''' "&lt;tab&gt;" markers become real tab characters before the line is numbered and stored.
    ''' </summary>
    Public Sub Write_Code_Line(S$)
        If S IsNot Nothing Then Add_Code(S.Replace("<tab>", vbTab))
    End Sub

    Private Sub Add_Code(S$)
        ' A line number is added only when numbering is enabled, the line has no "<!N>" marker and
        ' Special_Formatter is off; in that last case Special_Formatter numbers the lines itself.
        ' IntHelpers.Post_Inc supplies the number from N_Last, stepping by CInt(PP.CoordN.Scale),
        ' and it is padded to the width of PP.CoordN.Format.
        If PP.CoordN.Enable AndAlso Not S.Contains("<!N>") AndAlso PP.Special_Formatter = SerialFormat.Off Then
            Code.Add(PP.CoordN.Name + Format(IntHelpers.Post_Inc(N_Last, CInt(PP.CoordN.Scale), Integer.MaxValue), PP.CoordN.Format).PadLeft(PP.CoordN.Format.Length, " "c) + PP.Delimiter + S)
        Else
            ' The marker is removed so "<!N>" never reaches the output.
            Code.Add(S.Replace("<!N>", ""))
        End If
    End Sub

    ''' <summary>
    ''' Steps run in a fixed order. Set_FS runs first so Prog_Start and the templates see this
    ''' object's feed and speed. Prog_Start runs only while Line_L.Tool is still empty, which is
    ''' before the first object. Coolant for the old tool is switched off before the new tool's
    ''' coolant is switched on. The final retract makes every object start from the retract height.
    ''' </summary>
    Public Sub Object_Start(T$, Schlichten As Boolean, Bohren As Boolean, Comment$, Sim_Level%, Name As String, Optional Fly_Low As Boolean = False)
        ' The name with brackets is kept because Interpret_Name looks for "(M00)" or "(M01)",
        ' which Remove_Zwischen strips from Name.
        Dim Name_Vorher$ = Name
        Name = Remove_Zwischen(Name, "("c, ")"c).Trim
        Order += 1
        Set_FS(T, Schlichten, Bohren)
        If Line_L.Tool = "" Then Prog_Start(T)
        Parse_Tool_Str(PP.TXT_Object_Start, T, Comment, Name)
        If T <> Line_L.Tool Then
            Tool_After_Use(Line_L.Tool)
            ' The first tool gets a list entry but no tool-change template. When T differs as text
            ' but TLS.Tools_Verschieden reports no difference, the preview entry and tool-change
            ' template are skipped, though coolant off/on still run and Line_L.Tool is updated.
            If Line_L.Tool = "" OrElse TLS.Tools_Verschieden(T, Line_L.Tool) Then
                Sim_List.Add(New c_Simitem(Ü("OP_Toolchange") & ": " & T_No_Klammer_Name(T), 1))
                String_Lists.AddIfUnique(Tool_List, T_No_Klammer_Name(T), True)
                If Line_L.Tool <> "" Then Parse_Tool_Str(PP.TXT_Tool_Change, T)
            End If
            Tool_Before_Use(T)
            Me.Line_L.Tool = T
        End If
        G00_Sicher(Fly_Low)
        Interpret_Name(True, Name_Vorher)
        ' The ": " separator is added only for a non-empty name, so the preview label never ends
        ' with a bare colon.
        If Name <> "" Then Name = ": " & Name
        Me.Sim_List.Add(New c_Simitem(Comment & " " & Name, Sim_Level))
    End Sub
    ''' <summary>
    ''' Setting both force flags makes the next written move repeat all coordinates and the feed, so
    ''' the new feed and speed are written after a tool or object change.
    ''' </summary>
    Public Sub Set_FS(T$, Optional Schlichten As Boolean = False, Optional Bohren As Boolean = False)
        Me.T = T
        Me.Force_Coordinates = True
        Me.Force_Feed = True
        Me.RPM = T_RPM(T, Schlichten, Bohren)
        Me.FeedXY = T_F(T, Schlichten, Bohren)
        Me.FeedZ = T_FZ(T, Schlichten, Bohren)
    End Sub

    ''' <summary>
    ''' Since AndAlso binds tighter than OrElse, each check reads as (Start and name begins with
    ''' "(M00)") or (not Start and name ends with it), after trimming and upper-casing. For example,
    ''' "(m01) Pocket" writes "M01" at object start; both codes are written if both match. Output
    ''' goes through Gcode.Write_Code_Line.
    ''' </summary>
    Public Sub Interpret_Name(Start As Boolean, Name$)
        Dim N$ = Name.Trim.ToUpperInvariant
        For Each Cmd In {"M00", "M01"}
            If Start AndAlso N.StartsWith("(" & Cmd & ")") OrElse Not Start AndAlso N.EndsWith("(" & Cmd & ")") Then Gcode.Write_Code_Line(Cmd)
        Next
    End Sub

    ''' <summary>
    ''' -1 for either argument keeps the current value; Force_Feed makes the next cutting move write
    ''' the feed again.
    ''' </summary>
    Public Sub Change_F(F As Double, Fz As Double)
        Force_Feed = True
        If F <> -1 Then Me.FeedXY = F
        If Fz <> -1 Then Me.FeedZ = Fz
    End Sub


    ''' <summary>
    ''' Coolant-on templates are written only when the tool property equals 1.
    ''' </summary>
    Private Sub Tool_Before_Use(T$)
        If TLS.GetValue(ToolProperty.Cool_Mist, T) = 1 Then Parse_Tool_Str(PP.TXT_Cool_Mist_on)
        If TLS.GetValue(ToolProperty.Cool_Flood, T) = 1 Then Parse_Tool_Str(PP.TXT_Cool_Flood_on)
    End Sub
    Private Sub Tool_After_Use(T$)
        ' An empty T, as on the first tool change, writes nothing.
        If T <> "" Then
            If TLS.GetValue(ToolProperty.Cool_Mist, T) = 1 Then Parse_Tool_Str(PP.TXT_Cool_Mist_off)
            If TLS.GetValue(ToolProperty.Cool_Flood, T) = 1 Then Parse_Tool_Str(PP.TXT_Cool_Flood_off)
        End If
    End Sub
    ''' <summary>
    ''' Writes the start template and then goes to the start point according to Startstrategie.
    ''' Internal Z is positive below the surface, so -Sicherheitshöhe lies above it. At_Zero goes to
    ''' Nullpunkt at Z 0 and then retracts. Above_Zero goes straight to Nullpunkt at retract height.
    ''' Safe_Zero retracts before moving in XY, Zero_Safe does the reverse, and Safe_First only
    ''' retracts.
    ''' </summary>
    Public Sub Prog_Start(T$)
        Parse_Tool_Str(PP.TXT_Prog_Start, T)
        Select Case Startstrategie
            Case SafeZone.At_Zero
                Me.G00_XYZ(Nullpunkt, 0)
                Me.G00_Sicher()
            Case SafeZone.Above_Zero
                Me.G00_XYZ(Nullpunkt, -Sicherheitshöhe)
            Case SafeZone.Safe_Zero
                Me.G00_Sicher()
                Me.G00_XY(Nullpunkt)
            Case SafeZone.Zero_Safe
                Me.G00_XY(Nullpunkt)
                Me.G00_Sicher()
            Case SafeZone.Safe_First
                Me.G00_Sicher()
        End Select

        ' Clearing drops the preview points added by the moves above, so the preview starts with
        ' one rapid point at Nullpunkt and retract height.
        Sim.Clear()
        Sim_Add(Nullpunkt, -Sicherheitshöhe, True)
    End Sub
    ''' <summary>
    ''' Retracts, returns according to Endstrategie, switches coolant off and writes the end
    ''' template, then edits the first lines of Code.
    ''' </summary>
    Public Sub Prog_End()
        Me.G00_Sicher()
        Select Case Endstrategie
            Case SafeZone.At_Zero : Me.G00_XY(Nullpunkt) : Me.RapidMoveZ(0)
            Case SafeZone.Above_Zero : Me.G00_XY(Nullpunkt)
        End Select
        Tool_After_Use(Me.Line_L.Tool)
        Parse_Tool_Str(PP.TXT_Prog_End)

        Dim Rahmen_L$ = "("
        Dim Rahmen_R$ = ")"

        ' Looks only at indexes 0 to 100 for a line holding "<tools>". The text that Bis_First
        ' takes before "<" and Ab_Last takes after the last ">" frames every tool name; the last
        ' matching line sets the frame.
        For N As Integer = 0 To mathematik.Min(100, Code.Count - 1)
            If Strings.Enthält(Code(N), "<tools>") Then
                Rahmen_L = Bis_First(Code(N), "<"c, False)
                Rahmen_R = Ab_Last(Code(N), ">"c, False)
            End If
        Next
        ' With both frame parts blank, the right part becomes ")"; a blank left part gets "("
        ' appended, keeping any whitespace before it.
        If Rahmen_L.Trim = "" AndAlso Rahmen_R.Trim = "" Then Rahmen_R = ")"
        If Rahmen_L.Trim = "" Then Rahmen_L &= "("

        Dim TT$ = ""
        For Each S As String In Tool_List
            TT &= Rahmen_L & Sonderzeichen_Ersetzen(S) & Rahmen_R & vbNewLine
        Next
        ' TrimEnd drops the final line break. The whole list then replaces one Code entry as a
        ' single string with embedded line breaks, so Code.Count no longer equals the number of
        ' output lines.
        TT = TT.TrimEnd
        Dim ZT$ = Sonderzeichen_Ersetzen(Zeit_Str(Prog_Time))

        ' The same 0 to 100 range is used, so "<tools>" or "<time>" placed further down is never
        ' replaced.
        For N As Integer = 0 To mathematik.Min(100, Code.Count - 1)
            If Strings.Enthält(Code(N), "<tools>") Then Code(N) = TT
            Replace_Me(Code(N), "<time>", ZT)

        Next
    End Sub


    ''' <summary>Parses Tool-specific Gcode-lines</summary>
    ''' <param name="S">Gcode-Line</param>
    ''' <param name="T">Tool-ID</param>
    ''' <param name="Object_Name">Name of the Object</param>
    Public Sub Parse_Tool_Str(S$, Optional T$ = "", Optional CNC_Operation As String = "", Optional Object_Name As String = "")
        ' Placeholders are replaced in this order before the text is split into lines. "<i>" gets
        ' the tool comment in double quotes, with inner quotes removed and every line break turned
        ' into "<NL>", so the comment stays on one line.
        If S Is Nothing OrElse S = "" Then Exit Sub
        Replace_Me(S, "<version>", CStr(Math.Floor(c_Build)))
        Replace_Me(S, "<build>", Format(c_Build, "0.000"))
        Replace_Me(S, "<project>", Remove(Projekt_Namensvorschlag, {"(", ")"}))
        Replace_Me(S, "<order>", CStr(Order))
        Replace_Me(S, "<op>", CNC_Operation)
        Replace_Me(S, "<name>", Remove(Object_Name, {"(", ")"}))
        Replace_Me(S, "<n>", Remove_Zwischen(T, "("c, ")"c).Trim)
        Replace_Me(S, "<t>", CStr(T_Nr(T)))
        Replace_Me(S, "<d>", CStr(T_D(T)))
        Replace_Me(S, "<i>", """" & TLS.GetString(ToolProperty.Comment, T, False, -1).Replace("""", "").Replace(vbNewLine, "<NL>").Replace(vbCr, "<NL>").Replace(vbLf, "<NL>") & """")
        Replace_Me(S, "<f>", Format_F(Me.FeedXY))
        Replace_Me(S, "<s>", Format_S(Me.RPM))

        ' The pierce time is given in seconds with two decimals and in milliseconds with none; for
        ' example 0.25 gives "0.25" and "250".
        Replace_Me_Invariant_First(S, "<t_pierce>", Format(T_Pierce_Time(T), "0.00"))
        Replace_Me_Invariant_First(S, "<t_pierce_ms>", Format(T_Pierce_Time(T) * 1000, "0"))

        ' The laser test runs only for a named tool; with no tool, L stays False and every line is
        ' kept.
        Dim L As Boolean = False
        If T <> "" Then L = T_Laser(T)

        ' Lines containing "<!L>" are dropped for a laser tool; for other tools they are kept with
        ' the marker removed. Splitting on vbCrLf lets one template write several lines.
        For Each z In Split_Str(Sonderzeichen_Ersetzen(S), vbCrLf, False, False)
            If Not L OrElse Not Strings.Enthält(z, "<!L>") Then Me.Write_Code_Line(Remove(z, "<!L>"))
        Next
    End Sub

#End Region

#Region "Fahrbefehle"

    ''' <summary>G-Befehl mit X-, Y- und Z-OFFSET aufrufen</summary>
    ''' <remarks></remarks>
    Public Sub LinearMoveRelative(P As _Punkt.Point4D, Optional Fast As Boolean = True)
        ' Adds P to every axis of Pos, so Pos must be defined before a relative move.
        Me.G01(Pos.X + P.X, Pos.Y + P.Y, Pos.Z + P.Z, Fast)
    End Sub

    ''' <summary>Write G00-Gcode (Line-Increments the Line-Number (increment before))</summary>
    ''' <param name="PX">Target X-Coordinate</param>
    ''' <param name="PY">Target Y-Coordinate</param>
    ''' <param name="PZ">Target Z-Coordinate</param>
    Public Sub RapidMove(PX As Double, PY As Double, PZ As Double)
        ' While Flooper.Flooping is set, the target goes to Flooper.Buffer with PZ passed apart
        ' from the point. Otherwise G0 reuses Line_L's feed and speed, so a rapid never shows a
        ' feed or speed change.
        Line_C += 1
        If Flooper.Flooping Then
            Flooper.Buffer.Add(New c_Floop(New _Punkt.Point4D(PX, PY, 0, 0), True, True, PZ))
        Else
            Me.MoveCore(0, PX, PY, PZ, 0, 0, Me.Line_L.Feed, Me.Line_L.Speed)
        End If
    End Sub

    Public Sub G00_XY(PX As Double, PY As Double)
        Me.RapidMove(PX, PY, Me.Pos.Z)
    End Sub
    Public Sub G00_XY(P As _Punkt.Point4D)
        Me.RapidMove(P.X, P.Y, Me.Pos.Z)
    End Sub
    Public Sub G00_XYZ(PX As Double, PY As Double, PZ As Double)
        Me.RapidMove(PX, PY, PZ)
    End Sub
    Public Sub G00_XYZ(P As _Punkt.Point4D, PZ As Double)
        Me.RapidMove(P.X, P.Y, PZ)
    End Sub
    Public Sub G00_XYZ(P As _Punkt.Point4D)
        RapidMove(P.X, P.Y, P.Z)
    End Sub
    Public Sub RapidMoveZ(PZ As Double)
        Me.RapidMove(Me.Pos.X, Me.Pos.Y, PZ)
    End Sub
    Public Sub G00_Sicher(Optional Fly_Low As Boolean = False)
        ' The target Z is -1 with Fly_Low, otherwise -Sicherheitshöhe. Nothing is written when
        ' Pos.Z already equals that exact value, so repeated calls add no lines. Before_Up and
        ' After_Up surround the retract.
        If Pos.Z <> -PickDouble(Fly_Low, 1, Sicherheitshöhe) Then
            Before_Up(Me.T)
            Me.RapidMove(Me.Pos.X, Me.Pos.Y, -PickDouble(Fly_Low, 1, Sicherheitshöhe))
            After_Up(Me.T)
        End If
    End Sub

    ''' <summary>
    ''' Fast selects FeedXY and not Fast selects FeedZ; plunges such as those in Eintauchen pass
    ''' False.
    ''' </summary>
    Public Sub G01(PX As Double, PY As Double, PZ As Double, Optional Fast As Boolean = True)
        Line_C += 1
        If Flooper.Flooping Then
            Flooper.Buffer.Add(New c_Floop(New _Punkt.Point4D(PX, PY, 0, 0), False, Fast, PZ))
        Else
            Me.MoveCore(1, PX, PY, PZ, 0, 0, PickDouble(Fast, Me.FeedXY, Me.FeedZ), Me.RPM)
        End If
    End Sub
    Public Sub LinearMoveX(PX As Double, Optional Fast As Boolean = True)
        Me.G01(PX, Me.Pos.Y, Me.Pos.Z, Fast)
    End Sub
    Public Sub LinearMoveY(PY As Double, Optional Fast As Boolean = True)
        Me.G01(Me.Pos.X, PY, Me.Pos.Z, Fast)
    End Sub
    Public Sub LinearMoveZ(PZ As Double, Optional Fast As Boolean = True)
        Me.G01(Me.Pos.X, Me.Pos.Y, PZ, Fast)
    End Sub
    Public Sub LinearMoveXY(P As _Punkt.Point4D, Optional Fast As Boolean = True)
        Me.G01(P.X, P.Y, Me.Pos.Z, Fast)
    End Sub
    Public Sub G01_XYZ(P As _Punkt.Point4D, PZ As Double, Optional Fast As Boolean = True)
        Me.G01(P.X, P.Y, PZ, Fast)
    End Sub
    Public Sub G01_XYZ(L As _Linie.Segment2, PZ As Double, Optional Fast As Boolean = True)
        Me.G01(L.StartPoint.X, L.StartPoint.Y, PZ, Fast)
        Me.G01(L.EndPoint.X, L.EndPoint.Y, PZ, Fast)
    End Sub
    Public Function G01_LAFO(L As _Linie.Segment2, PZ As Double, Optional Fast As Boolean = True) As Boolean
        ' The segment is reversed when the current position is nearer its end point, so cutting
        ' starts at the nearer end; the return value reports that reversal. If the tool is above
        ' PZ (smaller Z), it rapids over the start and plunges at FeedZ first.
        Dim U As Boolean = _Punkt.SquaredDistance2D(Pos, L.EndPoint) < _Punkt.SquaredDistance2D(Pos, L.StartPoint)
        If U Then L = _Linie.Umdrehen(L)
        If Pos.Z < PZ Then
            G00_XY(L.StartPoint.X, L.StartPoint.Y)
            LinearMoveZ(PZ, False)
        End If
        Me.G01(L.StartPoint.X, L.StartPoint.Y, PZ, Fast)
        Me.G01(L.EndPoint.X, L.EndPoint.Y, PZ, Fast)
        Return U
    End Function
    ''' <summary>
    ''' Unlike G01_LAFO, this keeps the segment's direction and does no plunge.
    ''' </summary>
    Public Sub G01(L As _Linie.Segment2, PZ As Double, Optional Fast As Boolean = True)
        Me.G01(L.StartPoint.X, L.StartPoint.Y, PZ, Fast)
        Me.G01(L.EndPoint.X, L.EndPoint.Y, PZ, Fast)
    End Sub
    Public Sub G01_XYZ(P As _Punkt.Point4D, Optional Fast As Boolean = True)
        Me.G01(P.X, P.Y, P.Z, Fast)
    End Sub
    ''' <summary>
    ''' Visits K.Points(0) to K.Points(Count - 1) at the fixed depth PZ, with the default Fast feed.
    ''' </summary>
    Public Sub Prog_Kontur(K As Contour, PZ As Double)
        For p As Integer = 0 To K.Count - 1
            Me.G01_XYZ(K.Points(p), PZ)
        Next
    End Sub

    Public Sub G23(M As _Punkt.Point4D, P As _Punkt.Point4D, CW As Boolean, Optional PZ As Double = Double.MinValue, Optional Fast As Boolean = True)
        If PZ = Double.MinValue Then PZ = Pos.Z
        If _Punkt.Distance2D(Pos, P) < 0.02 Then G01_XYZ(P, PZ, Fast) : Exit Sub
        Line_C += 1
        ' A keeps the start point because MoveCore replaces Pos before Bögen.Bogen is called.
        Dim A = Pos
        P.Z = PZ
        If PP.Use_Arcs AndAlso Not Flooper.Flooping Then
            Me.MoveCore(If(CW, 2, 3), P.X, P.Y, PZ, PickDouble(PP.IJRelative, M.X - Pos.X + Nullpunkt.X, M.X), PickDouble(PP.IJRelative, M.Y - Pos.Y + Nullpunkt.Y, M.Y), PickDouble(Fast, FeedXY, FeedZ), RPM)
        End If
        For Each Pkt In Bögen.Bogen(A, P, M, Not CW)
            If PP.Use_Arcs AndAlso Not Flooper.Flooping Then
                Me.Sim_Add(Pkt, Pkt.Z, False)
            Else
                Me.G01_XYZ(Pkt, Fast)
            End If
        Next
    End Sub

    Public Sub G23(B As c_Bogen, PZ As Double, Fast As Boolean)
        Me.G23(B.Center, B.Point, B.Clockwise, PZ, Fast)
    End Sub
    ''' <summary>
    ''' Splits the angle Winkel into Math.Ceiling(Winkel / 120) arcs, so none exceeds 120; for
    ''' example 360 gives 3 arcs of 120 and 200 gives 2 of 100. Angles are added for
    ''' counterclockwise and subtracted for CW. The start angle comes from M towards Pos unless
    ''' Startwinkel is given, and the tool first moves to radius R at that angle. Z ramps evenly per
    ''' arc, so ZStart 0 and PZ 3 over 3 arcs give 1, 2, 3.
    ''' </summary>
    Public Sub G23_Kreis(M As _Punkt.Point4D, R As Double, Winkel As Double, CW As Boolean, Optional PZ As Double = Double.MinValue, Optional Fast As Boolean = True, Optional Startwinkel As Double = Double.MinValue)
        If Winkel < 0.01 Then Exit Sub
        If PZ = Double.MinValue Then PZ = Pos.Z
        Dim Teilungen As Integer = Math.Ceiling(Winkel / 120)
        Dim WS As Double = Winkelfunktionen.Winkel(M, Pos)
        If Startwinkel <> Double.MinValue Then WS = Startwinkel
        Dim ZStart = Pos.Z
        Me.LinearMoveXY(_Punkt.Winkel_Abstand(M, WS, R), Fast)
        For N As Integer = 1 To Teilungen
            Me.G23(M, _Punkt.Winkel_Abstand(M, WS + Winkel / Teilungen * N * PickDouble(CW, -1, 1), R), CW, ZStart + (PZ - ZStart) / Teilungen * N, Fast)
        Next
    End Sub
    Public Sub MoveCore(G%, PX As Double, PY As Double, PZ As Double, I As Double, J As Double, F As Double, S As Double)
        If Escape Then Exit Sub

        ' ReadInvertedAndSetFlag sets Time_Warning before the PM test, so the question is
        ' considered once even outside DXF mode; answering No sets Escape.
        If Line_C > 1000000 AndAlso ReadInvertedAndSetFlag(Time_Warning) AndAlso PM = PathMode.DXF AndAlso Not MessageDialog.Yes_No("MSG_Prog_Time_Warning", Nothing) Then
            Escape = True
        End If

        Pos = New _Punkt.Point4D(PX, PY, PZ, 0)
        Dim CLL As New c_Progzeile With {.Point = Pos, .OffsetI = I, .OffsetJ = J, .Feed = F, .Speed = S, .Tool = Me.Line_L.Tool}

        If G < 2 Then Me.Sim_Add(Pos, PZ, G = 0)
        If Simulating Then Me.Line_L = CLL : Exit Sub


        CLL.TextX = Me.Format_Weg(PX - Nullpunkt.X, PP.CoordX.Scale, PP.CoordX.Format)
        CLL.TextY = Me.Format_Weg(PY - Nullpunkt.Y, PP.CoordY.Scale, PP.CoordY.Format)
        ' Z scale is negated because internal Z is positive below the surface. With PlotAxisZ, any Z
        ' at or above 0 writes ZUpCode and anything deeper writes ZDownCode.
        CLL.TextZ = Me.Format_Weg(PZ - Nullpunkt.Z, -PP.CoordZ.Scale, PP.CoordZ.Format)
        If PP.PlotAxisZ AndAlso PZ <= 0 Then CLL.TextZ = PP.ZUpCode
        If PP.PlotAxisZ AndAlso PZ > 0 Then CLL.TextZ = PP.ZDownCode
        CLL.TextI = Me.Format_Weg(I - Nullpunkt.X, PP.CoordI.Scale, PP.CoordI.Format)
        CLL.TextJ = Me.Format_Weg(J - Nullpunkt.Y, PP.CoordJ.Scale, PP.CoordJ.Format)
        CLL.TextFeed = Me.Format_F(F)
        ' Rapid feed text uses RapidFeedZ when Z changes and RapidFeedXY otherwise. F = -1 marks that no
        ' numeric feed applies.
        If G = 0 AndAlso (PP.RapidFeedXY <> "" OrElse PP.RapidFeedZ <> "") Then
            CLL.TextFeed = PickString(Line_L.Point.Z <> PZ, PP.RapidFeedZ, PP.RapidFeedXY)
            F = -1
        End If
        CLL.TextSpeed = Me.Format_S(S)
        CLL.TextCode = Me.Line_L.TextCode


        ' The first ReadAndClearFlag clears Force_Output, so only CX gets the forced value and CY
        ' and CZ depend on changed text.
        Dim CX As Boolean = ReadAndClearFlag(Force_Output) OrElse CLL.TextX <> Me.Line_L.TextX AndAlso PP.CoordX.Enable
        Dim CY As Boolean = ReadAndClearFlag(Force_Output) OrElse CLL.TextY <> Me.Line_L.TextY AndAlso PP.CoordY.Enable
        Dim CZ As Boolean = ReadAndClearFlag(Force_Output) OrElse CLL.TextZ <> Me.Line_L.TextZ AndAlso PP.CoordZ.Enable

        If PP.Is2D AndAlso Pos.X = Double.MinValue AndAlso Pos.Y = Double.MinValue Then CX = False : CY = False : CZ = False

        If CX OrElse CY OrElse CZ Then
            If ReadAndClearFlag(Force_Coordinates) Then Me.Line_L.TextX = "" : Me.Line_L.TextY = "" : Me.Line_L.TextZ = ""
            ' AndAlso skips the clear for rapids, so Force_Feed stays set until the next non-rapid
            ' move writes its feed.
            If G <> 0 AndAlso ReadAndClearFlag(Me.Force_Feed) Then Me.Line_L.TextFeed = ""
            CLL.TextCode = PP.Commands(G)

            Dim W As New c_Gcode_Writer
            ' The command word is written when PP.CMD_Repeat is set or when it differs from the
            ' previous command.
            If PP.CMD_Repeat OrElse CLL.TextCode <> Me.Line_L.TextCode Then W.Add(CLL.TextCode, PP.CMD_Order)
            W.Check(PP.CoordX, PX, CLL.TextX, Me.Line_L.TextX)
            W.Check(PP.CoordY, PY, CLL.TextY, Me.Line_L.TextY)
            W.Check(PP.CoordZ, PZ, CLL.TextZ, Me.Line_L.TextZ)
            If G >= 2 Then W.Check(PP.CoordI, I, CLL.TextI, Me.Line_L.TextI)
            If G >= 2 Then W.Check(PP.CoordJ, J, CLL.TextJ, Me.Line_L.TextJ)
            W.Check(PP.CoordF, F, CLL.TextFeed, Me.Line_L.TextFeed)
            W.Check(PP.CoordS, S, CLL.TextSpeed, Me.Line_L.TextSpeed)
            W.Write_Output_Str()
            ' Line_L is replaced only when at least one coordinate is written. A move with new
            ' feed or speed but unchanged coordinates produces no line, and Line_L keeps its old
            ' texts while Pos has already moved.
            Me.Line_L = CLL

        End If
    End Sub

    ''' <summary>
    ''' Undefined points are skipped. Prog_Length takes the new point's Pos, and Prog_Time adds
    ''' Sim(Count - 2).Len divided by Line_L.Feed when the feed is positive. From MoveCore, Line_L
    ''' still holds the previous line here, so its feed is used.
    ''' </summary>
    Public Sub Sim_Add(P As _Punkt.Point4D, PZ As Double, G00 As Boolean)
        If _Punkt.NDEF(P) Then Exit Sub
        ' Preview points store Z negated, so up is positive for display.
        ' The new point appends itself to Gcode.Sim.
        Dim SPK As New c_Simpunkt(New _Punkt.Point4D(P.X, P.Y, -PZ, 0), G00)
        Sim_Area.Check(SPK.Point)
        Prog_Length = SPK.Pos
        If Me.Line_L.Feed > 0 AndAlso Sim.Count > 1 Then Prog_Time += Sim(Sim.Count - 2).Len / Me.Line_L.Feed
    End Sub

#End Region

#Region "Paint"
    ''' <summary>
    ''' Y rotation is negated. With Lock, X and Y are clamped to -90..0, where (-90, 0, 0) is what
    ''' Paint treats as top view, and then the preview is rebuilt.
    ''' </summary>
    Public Sub Rotate(RX As Double, RY As Double, RZ As Double, Optional Lock As Boolean = True)
        modul_paint.Screen.Rotation += New _Punkt.Point4D(RX, -RY, RZ, 0)
        If Lock Then mathematik.ClampInPlace(modul_paint.Screen.Rotation.X, -90, 0)
        If Lock Then mathematik.ClampInPlace(modul_paint.Screen.Rotation.Y, -90, 0)
        Complete_Simrepaint(PreviewOptimization.Fast)
    End Sub

    ''' <summary>
    ''' A segment with equal XY (a pure Z move) is drawn dashed gray and a rapid dashed crimson. A
    ''' cutting segment's pen comes from the shallower of its two depths, with -Sim_Area.MinCorner.Z
    ''' as the deepest depth because preview Z is stored negated.
    ''' </summary>
    Private Function Get_Sim_Pen(Last As c_Simpunkt, Item As c_Simpunkt) As Pen
        If _Punkt.XY_Gleich(Item.Point, Last.Point, 0) Then
            Return Pen_Dashed_Gray
        Else
            If Item.IsRapid Then
                Return Pen_Dashed_Crimson
            Else
                Return Create_Simpen(mathematik.Min(Math.Abs(Last.Point.Z), Math.Abs(Item.Point.Z)), -Me.Sim_Area.MinCorner.Z)
            End If
        End If
    End Function

    ''' <summary>
    ''' Draws into Sim_BMP incrementally, covering only the path up to Sim_Pos (distance along the
    ''' path) and resuming from Sim_Index on the next call. A full repaint resets the index to the
    ''' selected Sim_List item. P_Timeout_F stops the loop early and requests another repaint.
    ''' </summary>
    Public Sub Paint(E As Graphics, Rapids As Boolean)
        If Sim.Count = 0 OrElse Sim_List.Count = 0 Then Exit Sub

        Dim Sim_Pos As Double = mw.Sim_Pos
        Dim RM As New RotationMatrix3D(modul_paint.Screen.Rotation, Me.Sim_Area.Mitte)
        Dim Top As Boolean = modul_paint.Screen.Rotation = New _Punkt.Point4D(-90, 0, 0, 0)

        ' A new screen ID disposes the bitmap, creates one sized to mw.MW_Anzeige and forces a
        ' full repaint.
        If IntHelpers.AssignIfDifferent(Paint_ID, modul_paint.Screen.ID) Then Sim_BMP.Dispose() : Sim_BMP = New Bitmap(mw.MW_Anzeige.Width, mw.MW_Anzeige.Height) : Me.Sim_Repaint = True

        Dim G As Graphics = Graphics.FromImage(Sim_BMP)

        If ReadAndClearFlag(Me.Sim_Repaint) Then
            ' Index - 1 starts drawing at the point before the selected item, so its first segment
            ' has a start point.
            Me.Sim_Index = Me.Sim_List(mw.Sim_Start_Item).Index - 1
            G.Clear(Color.White)
            ' In top view, the area below the origin's screen Y is filled gray, and a crimson line
            ' with a depth label marks the deepest preview point.
            If Top Then
                G.FillRectangle(Brush_Gray_200, 0, Y2SS(RM.Transform(CType(Nothing, _Punkt.Point4D)).Y), Sim_BMP.Width, Sim_BMP.Height)
                G.DrawLine(Pen_Dashed_Crimson, 0, Y2SS(RM.Transform(Me.Sim_Area.MinCorner).Y), Sim_BMP.Width, Y2SS(RM.Transform(Me.Sim_Area.MinCorner).Y))
                G.DrawString(Ü("Max_CNC_Prog_Depth", FormatValue(-Me.Sim_Area.MinCorner.Z, Einstellungen.Length_Calleza, "", True, -1, False, False, "")), ControlFactory.Font_Def, Brushes.Crimson, 10, Y2SS(RM.Transform(Me.Sim_Area.MinCorner).Y))
            End If
            For N As Integer = 0 To DXF.C_Lines - 1
                Draw_L(G, RM, DXF.Lines(N).StartPoint, DXF.Lines(N).EndPoint, Pens.Gray)
            Next

            ' Without the timer or mouse scrolling, Sim_Pos becomes the start of the next Sim_List
            ' entry whose level is not deeper than the selected one; if there is none, the whole
            ' program length is used.
            If Not mw.T_Sim.Enabled AndAlso Not mw.Sim_Maus_Scroll Then
                Sim_Pos = Gcode.Prog_Length
                For N As Integer = mw.Sim_Start_Item + 1 To Me.Sim_List.Count - 1
                    If Me.Sim_List(N).Level <= Me.Sim_List(mw.Sim_Start_Item).Level Then
                        Sim_Pos = Sim(Me.Sim_List(N).Index - 1).Pos
                        Exit For
                    End If
                Next
            End If

        End If

        ' L0 is the last point drawn to and L the last point visited; they differ while points are
        ' being skipped.
        Dim L0 As c_Simpunkt = Me.Sim(Sim_Index)
        Dim L As c_Simpunkt = Me.Sim(Sim_Index)
        Dim P As _Punkt.Point4D
        While Sim_Index <= Me.Sim.Count - 2
            If P_Timeout_F() Then Me.Sim_Repaint = True : Exit While
            Dim SX As c_Simpunkt = Me.Sim(Sim_Index + 1)
            If SX.Pos <= Sim_Pos Then
                ' When Do_Paint(L0, SX) is False the point is passed over and L0 stays, so the
                ' next drawn line spans the skipped points; within 10 of Sim_Pos every point is
                ' drawn.
                If Do_Paint(L0.Point, SX.Point) OrElse SX.Pos > (Sim_Pos - 10) Then


                    If Rapids OrElse Not SX.IsRapid Then Draw_L(G, RM, L0.Point, SX.Point, Get_Sim_Pen(L, SX))
                    L0 = SX
                    P = SX.Point
                End If
            Else
                ' Draws part of a segment only up to Sim_Pos: the end lies L.Len - (SX.Pos -
                ' Sim_Pos) from L. For example, L.Len 8, SX.Pos 100 and Sim_Pos 97 give 5. The
                ' loop then stops without advancing Sim_Index.
                If SX.Pos - Sim_Pos < L.Len Then
                    P = _Punkt.Interp_Pos(L.Point, SX.Point, L.Len - (SX.Pos - Sim_Pos))
                    If Not Rapids AndAlso SX.IsRapid Then Exit While
                    Draw_L(G, RM, L.Point, P, Get_Sim_Pen(L, SX))

                End If

                Exit While
            End If

            L = SX
            Sim_Index += 1
        End While
        ' After a timeout, the index is reset so the next call starts the full repaint again.
        If Me.Sim_Repaint Then Me.Sim_Index = Me.Sim_List(mw.Sim_Start_Item).Index - 1

        E.DrawImage(Sim_BMP, 0, 0)
        Fill_K(E, RM.Transform(P), 5, Brushes.Red)
        ' Nullpunkt.Z is negated to match the negated Z stored for preview points.
        Draw_Kreuz_US(E, RM.Transform(New _Punkt.Point4D(Nullpunkt.X, Nullpunkt.Y, -Nullpunkt.Z, 0)), Pen_Thick_Blue, 20)
        Draw_S(E, RM.Transform(New _Punkt.Point4D(Nullpunkt.X, Nullpunkt.Y, -Nullpunkt.Z, 0)), "0", ControlFactory.Font_Def, Brushes.Black, 5, False)

        G.Dispose()

    End Sub


#End Region

    ''' <summary>
    ''' With Init False nothing is set up. Otherwise the replace list is built, and whole-word
    ''' G20/G21 in the start template is switched to match Length_CNC. Numbering is seeded, the view
    ''' rotation is reset and Nullpunkt.Z starts at 0. When Z0_Unten is set and the path mode is not
    ''' STL, the user is asked for the thickness, preloaded from DXF_Thickness when that is not -1.
    ''' Its absolute value becomes Nullpunkt.Z and is stored as the next default.
    ''' </summary>
    Sub New(Init As Boolean)
        If Init Then
            PP.Init_Replace_List()
            If Length_CNC = Unit2.mm Then PP.TXT_Prog_Start = New System.Text.RegularExpressions.Regex("\bG20\b").Replace(PP.TXT_Prog_Start, "G21")
            If Length_CNC = Unit2.Inch Then PP.TXT_Prog_Start = New System.Text.RegularExpressions.Regex("\bG21\b").Replace(PP.TXT_Prog_Start, "G20")

            Me.N_Last = PP.N_Start
            modul_paint.Screen.Rotation = Nothing

            Nullpunkt.Z = 0
            If Z0_Unten AndAlso Enum_Extensions.DoesNotContain(PM, New [Enum]() {PathMode.STL_FREI, PathMode.STL_BLOCK}) Then
                If DXF_Thickness() <> -1 Then Standards.SetDouble("MSG_Thickness", DXF_Thickness())
                Nullpunkt.Z = Math.Abs(MessageDialog.Wert("MSG_Thickness", Standards.GetDouble("MSG_Thickness", 3), Unit2.Length, 0.01, 1000000.0, Nothing))
                Standards.SetDouble("MSG_Thickness", Nullpunkt.Z)
            End If
        End If
    End Sub
    Public Function Pos_DEF() As _Punkt.Point4D
        Return _Punkt.FirstDefined(Pos, Nullpunkt)
    End Function

    ''' <summary>
    ''' Within 0.001 in XY and with If_Necessary, nothing happens. Within 0.1, Force_Output makes
    ''' the approach be written even if its formatted text equals the last line. The tool retracts
    ''' before moving in XY.
    ''' </summary>
    Public Sub Anfahren(P As _Punkt.Point4D, Optional If_Necessary As Boolean = False, Optional Fly_Low As Boolean = False)
        If If_Necessary AndAlso _Punkt.Distance2D(Pos, P) < 0.001 Then Exit Sub
        If _Punkt.Distance2D(Pos, P) < 0.1 Then Me.Force_Output = True
        Me.G00_Sicher(Fly_Low)
        Me.G00_XY(P)
    End Sub
    ''' <summary>
    ''' Rapids to 0.5 above the previous depth (smaller Z is higher), then plunges at FeedZ to the
    ''' target depth.
    ''' </summary>
    Public Sub Eintauchen(Tiefe As _Tiefe)
        Me.RapidMoveZ(Tiefe.PreviousZ - 0.5)
        Me.LinearMoveZ(Tiefe.ZPosition, False)
    End Sub
#Region "Special formatter"
    ''' <summary>
    ''' Rewrites the finished Code for a serial format. Empty lines are copied, and lines starting
    ''' with "#" are copied without the "#". Code_N replaces Code only after the loop completes; an
    ''' exception is swallowed and Code_N is discarded.
    ''' </summary>
    Public Sub Special_Formatter()
        If PP.Special_Formatter = SerialFormat.Off Then Exit Sub
        Try
            Dim Code_N As New List(Of String), Send_S As Boolean = True
            Dim S_Dwell# = 0
            ' The dwell time is asked only for Didras, with 5 as the default.
            If PP.Special_Formatter = SerialFormat.Didras Then S_Dwell = MessageDialog.Wert("[T]Wartezeit?[]", 5, Unit2.s, 0, 1000, Nothing)
            For C% = 0 To Me.Code.Count - 1
                If Me.Code(C) = "" Then Code_N.Add(Me.Code(C)) : Continue For
                If Me.Code(C)(0) = "#" Then Code_N.Add(Me.Code(C).Substring(1)) : Continue For
                ' VHF splits each line on ";". "G" and "P" become "GA" and "PA" followed by X,Y,Z
                ' with trailing commas trimmed, F becomes "VS" and the first S becomes "RVS". For
                ' example, "G;X10;Y5;F300" gives "VS300;" and "GA10,5;".
                If PP.Special_Formatter = SerialFormat.VHF Then
                    Dim CMD$ = "", X$ = "", Y$ = "", Z$ = "", F$ = "", S$ = ""
                    For Each Token In Split_Str(Me.Code(C), ";", False, False)
                        If Token = "G" Then CMD = "GA"
                        If Token = "P" Then CMD = "PA"
                        If Token(0) = "X" Then X = Token.Substring(1)
                        If Token(0) = "Y" Then Y = Token.Substring(1)
                        If Token(0) = "Z" Then Z = Token.Substring(1)
                        If Token(0) = "F" Then F = Token.Substring(1)
                        If Token(0) = "S" Then S = Token.Substring(1)
                    Next
                    If S <> "" AndAlso ReadAndClearFlag(Send_S) Then Code_N.Add("RVS" & S & ";")
                    If F <> "" Then Code_N.Add("VS" & F & ";")
                    If CMD <> "" Then Code_N.Add((CMD & X & "," & Y & "," & Z).TrimEnd(","c) & ";")


                End If
                ' ISEL_NCP moves a leading RPM word into one "SPINDLE CW RPM" line, written for
                ' the first such line only, and moves a leading VEL word onto its own line before
                ' the rest.
                If PP.Special_Formatter = SerialFormat.ISEL_NCP Then
                    If Me.Code(C).Contains("RPM") Then
                        If ReadAndClearFlag(Send_S) Then Code_N.Add("SPINDLE CW RPM" & Bis_First(Me.Code(C), " "c, False).Replace("RPM", ""))
                        Me.Code(C) = Ab_First(Me.Code(C), " "c, True)
                    End If
                    If Me.Code(C).Contains("VEL") Then Code_N.Add(Bis_First(Me.Code(C), " "c, False)) : Me.Code(C) = Ab_First(Me.Code(C), " "c, True)
                    Code_N.Add(Me.Code(C))
                End If
                If PP.Special_Formatter = SerialFormat.Didras Then
                    Code_N.Add(Me.Code(C))
                    ' Didras adds a "G04 S" dwell after each line starting with G00 to G03, unless
                    ' the dwell is 0.
                    If Begins_With(Me.Code(C), {"G00", "G01", "G02", "G03"}) AndAlso S_Dwell <> 0 Then Code_N.Add("G04 S" & S_Dwell)
                End If
            Next
            ' Numbering restarts from 1 here, since Add_Code wrote no numbers while a special
            ' formatter was on.
            If PP.CoordN.Enable Then
                Dim N% = 1
                ' Numbering restarts at 1 and steps by CoordN.Scale.
                For C = 0 To Code_N.Count - 1
                    Code_N(C) = PP.CoordN.Name + Format(IntHelpers.Post_Inc(N, CInt(PP.CoordN.Scale), Integer.MaxValue), PP.CoordN.Format).PadLeft(PP.CoordN.Format.Length, " "c) + PP.Delimiter + Code_N(C)
                Next
            End If
            Me.Code = Code_N
        Catch ex As Exception
        End Try
    End Sub
#End Region

#Region "ON/OFF"
    Public Sub Before_Down(T$)
        ' B_DN is written only when the state is not already 1 (down) and changes to 0; the state
        ' changes even when the template is not written.
        If UD_Sequence <> 1 AndAlso IntHelpers.AssignIfChanged(UD_Sequence, 0) Then
            If T_Laser(T) OrElse PP.B_DN_Always Then Parse_Tool_Str(PP.TXT_B_DN)
        End If
    End Sub
    Public Sub After_Down(T$)
        ' A_DN is written only when the state changes to 1.
        If IntHelpers.AssignIfChanged(UD_Sequence, 1) Then
            If T_Laser(T) OrElse PP.A_DN_Always Then Parse_Tool_Str(PP.TXT_A_DN)
        End If
    End Sub
    Public Sub Before_Up(T$)
        ' B_UP is written only when the state is not already 3 (up) and changes to 2.
        If UD_Sequence <> 3 AndAlso IntHelpers.AssignIfChanged(UD_Sequence, 2) Then
            If T_Laser(T) OrElse PP.B_UP_Always Then Parse_Tool_Str(PP.TXT_B_UP)
        End If
    End Sub
    Public Sub After_Up(T$)
        ' A_UP is written only when the state changes to 3.
        If IntHelpers.AssignIfChanged(UD_Sequence, 3) Then
            If T_Laser(T) OrElse PP.A_UP_Always Then Parse_Tool_Str(PP.TXT_A_UP)
        End If
    End Sub
#End Region

#Region "Dive_In"
    ''' <summary>
    ''' Ramps down along contour B to Tiefe.ZPosition. If the tool is at or above that depth, it
    ''' feeds from 0.5 above PreviousZ down to PreviousZ. Otherwise it rapids to ZPosition for a
    ''' T_Plunge_Senkrecht tool, or to PreviousZ for other tools. It then runs forward along B for
    ''' EA and back for EA while Z grows with the distance travelled.
    ''' </summary>
    Public Sub Dive_In(B As c_Bogenkontur, Tiefe As _Tiefe, T$)


        If Pos.Z <= Tiefe.ZPosition Then
            If Pos.Z = Tiefe.ZPosition Then Exit Sub
            Tiefe.PreviousZ = mathematik.Max(Tiefe.PreviousZ, Pos.Z)
            If Pos.Z < Tiefe.PreviousZ - 0.5 Then Me.RapidMoveZ(Tiefe.PreviousZ - 0.5)
            Me.LinearMoveZ(Tiefe.PreviousZ, False)
        ElseIf T_Plunge_Senkrecht(T) Then
            Me.RapidMoveZ(Tiefe.ZPosition)
        Else
            Me.RapidMoveZ(Tiefe.PreviousZ)
        End If

        ' EA is half the ramp length: the shorter of T_Eintauchstrecke's result and the contour
        ' length less 0.01, halved because the ramp runs out and back. SL is the depth per unit of
        ' travel; for PreviousZ 1, ZPosition 3 and EA 5, SL is 0.2, giving Z 2 at the turn and Z 3
        ' back at the start.
        Dim EA = mathematik.Min(T_Eintauchstrecke(T, Tiefe.PreviousZ - Tiefe.ZPosition), B.Länge - 0.01) / 2
        ' A ramp shorter than 0.01 becomes a straight plunge at FeedZ.
        If EA < 0.01 Then Me.LinearMoveZ(Tiefe.ZPosition, False) : Exit Sub
        Dim SL = (Tiefe.ZPosition - Tiefe.PreviousZ) / EA / 2

        Dim S As Double = 0
        ' Arcs fully inside EA are cut forward at the depth reached at their end. The arc
        ' containing EA is split by K.Teilen at W, the remaining length inside it, and both pieces
        ' are cut. The earlier arcs are then reversed in reverse order, so the tool returns to the
        ' contour start at full depth.
        For N As Integer = 0 To B.Count - 1
            Dim K = B.Arcs(N)
            S += K.Länge
            If S < EA Then
                K.Prog(Tiefe.PreviousZ + S * SL, False)
            Else
                Dim W = EA - S + K.Länge
                Dim TB As s_Teilbogen = K.Teilen(W)
                S = EA + W
                If W > 0 Then TB.EndArc.Prog(Tiefe.PreviousZ + EA * SL, False) : TB.Zurück.Prog(Tiefe.PreviousZ + S * SL, False)
                For NN = N - 1 To 0 Step -1
                    Dim KK = B.Arcs(NN)
                    S += KK.Länge
                    KK.Umdrehen.Prog(Tiefe.PreviousZ + S * SL, False)
                Next
                Exit Sub
            End If
        Next
    End Sub

#End Region

End Class
End Namespace
