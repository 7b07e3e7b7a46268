' Turns machining items, depths and model geometry into GDI+ colors, pens and brushes and draws
' them on a Graphics. Color choice flows Create_Pen or Create_Brush to Create_Color to Base_Color,
' with fixed priority checks before falling back to a depth-scaled entry of Konturfarben. The
' drawing helpers take model points, map them to screen pixels through P2SS, X2SS and Y2SS, and
' scale model lengths by SCR.Z. Several helpers skip drawing when the shape is off screen or under
' about one pixel. The module-level fields are shared state: the alternating pen counter and the
' cached simulation pen.
Namespace Calleza
Public Module Paint_Funktionen

    ''' <summary>
    ''' Four entries, so AlternatingPen passes 0 and 3 as the range to Loop_Through.
    ''' </summary>
    Public Alternating_Colors() As Color = {Color.Orange, Color.Black, Color.Green, Color.Pink}
    Public AlternatingPenCounter As Integer = 0

    ''' <summary>
    ''' Cached result of Create_Simpen, shared by all its callers, which must not dispose it.
    ''' </summary>
    Private Last_Simpen As Pen = Pens.Black
    Private Last_Tiefe As Double = Double.MinValue
    Private Last_Maxtiefe As Double = Double.MinValue

    ''' <summary>
    ''' The color comes from Loop_Through on the shared counter over indexes 0..3; each call returns
    ''' a new Pen that the caller owns.
    ''' </summary>
    Public Function AlternatingPen(Optional Dicke As Integer = 1) As Pen
        Return New Pen(Alternating_Colors(Loop_Through(AlternatingPenCounter, 0, 3, 1)), Dicke)
    End Function

    Public Function Randompen(Optional Dicke As Integer = 1) As Pen
        Return New Pen(Randomcolor, Dicke)
    End Function

    Public Function Randomcolor() As Color
        ' Rnd() lies in [0,1), so each channel is converted from a value in [0,255) and stays
        ' inside the byte range.
        Return Color.FromArgb(Rnd() * 255, Rnd() * 255, Rnd() * 255)
    End Function

    ''' <summary>
    ''' Returns Anzahl + 1 colors running from B (scaled by Darken) at index 0 to A at index Anzahl.
    ''' Anzahl is the divisor, so it must be positive. Channels must stay within 0..255 or
    ''' Color.FromArgb throws, which limits Darken above 1.
    ''' </summary>
    Public Function Farbverlauf(A As Color, B As Color, Anzahl As Integer, Alpha As Byte, Darken As Double) As Color()
        Dim Farben(Anzahl) As Color
        For Laufv = 0 To Anzahl
            Dim Stabil_Part As Double = Laufv / Anzahl
            Dim Wechsel_Part As Double = (Anzahl - Laufv) / Anzahl
            ' Example with Anzahl = 2: index 0 gives B*Darken, index 1 half A plus half B*Darken,
            ' index 2 pure A.
            Farben(Laufv) = Color.FromArgb(Alpha, A.R * Stabil_Part + B.R * Wechsel_Part * Darken, A.G * Stabil_Part + B.G * Wechsel_Part * Darken, A.B * Stabil_Part + B.B * Wechsel_Part * Darken)
        Next

        Return Farben

    End Function

    Public Function Create_Color(I As _I, Optional Schlichten As Boolean = False) As Color

        ' Order matters: locked wins over finishing, which wins over the chamfer marking; each
        ' lightens or replaces the base color.
        If I.Locked Then
            Return Base_Color(I).Color_Lighten(0.15)

        ElseIf Schlichten Then
            Return Base_Color(I).Color_Lighten(0.6)


        ElseIf I.Fase <> 0 AndAlso T_Typ(I.T1).One_Of(_TT.Fase, _TT.Profil) Then
            'alternative zur Kontur-coloration dafür das Faseln zu markieren ( das herunterfahren auch :( )
            If I.SEL Then
                Return Color_Active
            Else
                Return Color.DimGray
            End If

        Else
            Return Base_Color(I)

        End If

    End Function

    Public Function Create_Simcolor(Tiefe As Double, Max_Tiefe As Double) As Color
        ' A zero maximum would divide by zero, so the last color is used. Otherwise depth 2 of 8
        ' gives 25, which is passed to Lim with bounds 0 and UBound(Simfarben) before indexing.
        If Max_Tiefe = 0 Then : Return Simfarben(UBound(Simfarben))
        Else : Return Simfarben(Lim(Tiefe / Max_Tiefe * 100, 0, UBound(Simfarben)))
        End If

    End Function
    Public Function Base_Color(I As _I) As Color
        With I
            ' Priority: pink island highlight, then temporary, then already ordered items in order
            ' mode, then selection, then a depth color.
            If .Highlighted AndAlso AM = _AM.Island AndAlso .Is_Insel_Of <> -1 AndAlso .Inseln.Count = 0 Then
                Return Color.Pink
            ElseIf .TMP Then
                Return Color_Temporary
            ElseIf AM = _AM.Order AndAlso .Order_Soll <> Double.MinValue Then
                Return Color_Inactive
            ElseIf .SEL Then
                Return Color_Active
            Else
                Dim _Color As Color
                ' Double.MinValue marks an unset target depth.
                If .Tiefe_Soll = Double.MinValue Then
                    _Color = Color_Auto
                ElseIf SCR.Z_Max = 0 Then
                    ' Index 100 here and the percent formula below need Konturfarben to hold at
                    ' least 101 entries.
                    _Color = Konturfarben(100)
                Else
                    ' Example: target 3 plus start 1 over Z_Max 8 gives index 50; the Double is
                    ' rounded when used as an index.
                    _Color = Konturfarben((.Tiefe_Soll + .Tiefe_Start) / SCR.Z_Max * 100)

                End If

                If PS.Modus = _PS.Auto Then
                    Return _Color.Color_Lighten(0.25)
                ElseIf .Highlighted Then
                    Return _Color.Color_Highlight
                Else
                    Return _Color

                End If
            End If
        End With
    End Function

    ''' <summary>
    ''' Returns the on-screen stroke width in pixels for the tool path of an item.
    ''' </summary>
    Public Function Paint_Diameter(I As _I, Schlichten As Boolean) As Integer
        ' The tool comes from S with the finishing flag and the two tool fields of the item.
        Dim _TTiefe = S(Schlichten, I.TS, I.T1)
        Dim _Durchmesser As Double = T_D(_TTiefe)


        If I.Tiefe_Soll <> Double.MinValue AndAlso I.Typ.One_Of(_KT.Engraving, _KT.Part, _KT.Hole) Then
            ' Only tools with a tip angle below 180 have a width that depends on depth, so flat
            ' tools keep T_D.
            If T_Angle(_TTiefe) < 180.0 Then
                _Durchmesser = LO(T_Z2R(_TTiefe, I.Tiefe_Soll) * 2, _Durchmesser)
            End If
        End If

        If Not Schlichten Then
            _Durchmesser += T_Wirbelzusatzbreite(_TTiefe)
        End If

        ' A 6-unit path at zoom 0.2 gives 1.2, raised to the 3-pixel minimum so thin paths stay
        ' visible.
        Return Max(_Durchmesser * SCR.Z, 3)

    End Function


    ''' <summary>
    ''' The gradient pens fill indexes 0..Anzahl and the optional extra pens are appended after
    ''' them.
    ''' </summary>
    Public Function Farbverlauf_Pens(A As Color, B As Color, Anzahl As Integer, Alpha As Byte, Darken As Double, Optional Zusätzlich() As Pen = Nothing) As Pen()

        Dim Farben() As Color

        Farben = Farbverlauf(A, B, Anzahl, Alpha, Darken)
        Dim Stifte(Anzahl) As Pen
        For Laufv = 0 To Anzahl
            Stifte(Laufv) = New Pen(Farben(Laufv))
        Next

        If Zusätzlich IsNot Nothing Then
            ' Example: Anzahl 3 with two extras resizes to upper bound 5; the extras land at 4 and
            ' 5.
            ReDim Preserve Stifte(Anzahl + UBound(Zusätzlich) + 1)
            For Laufv = 0 To UBound(Zusätzlich)
                Stifte(Anzahl + 1 + Laufv) = Zusätzlich(Laufv)
            Next
        End If

        Return Stifte

    End Function

    Public Function Dashed_Pen(C As Color, Optional W As Integer = 1, Optional Alpha As Byte = 255, Optional Darken As Double = 1) As Pen
        ' Darken multiplies each channel, so values above 1 can push a channel past 255 and make
        ' FromArgb throw.
        Dim P As New Pen(Color.FromArgb(Alpha, C.R * Darken, C.G * Darken, C.B * Darken), W)
        P.DashStyle = Drawing2D.DashStyle.Dash
        ' Dashes and gaps of 8 units each, scaled by the pen width.
        P.DashPattern = {8, 8, 8, 8}
        Return P

    End Function
    Public Function Dotted_Pen(C As Color, Optional W As Integer = 1, Optional Alpha As Byte = 255, Optional Darken As Double = 1) As Pen
        Dim P As New Pen(Color.FromArgb(Alpha, C.R * Darken, C.G * Darken, C.B * Darken), W)
        P.DashStyle = Drawing2D.DashStyle.Dot
        Return P

    End Function
    Public Function Rounded_Pen(C As Color, W As Integer) As Pen
        Dim P As New Pen(C, W)
        P.StartCap = Drawing2D.LineCap.Round
        P.EndCap = Drawing2D.LineCap.Round
        Return P
    End Function

    Public Function Create_Pen(I As _I, Dick As Boolean, Schlichten As Boolean) As Pen
        ' A thick pen uses round caps and the computed tool width; otherwise P picks between the
        ' two gray pens.
        If Dick Then Return Rounded_Pen(Create_Color(I, Schlichten), Paint_Diameter(I, Schlichten))
        Return P(Schlichten, Pen_Dashed_Gray, Pens.Gray)

    End Function

    Public Function Create_Simpen(Tiefe As Double, Maxtiefe As Double) As Pen
        ' The pen is rebuilt only when Was_Diff reports a change in either depth, so repeated
        ' calls with the same depths return the same instance.
        If Was_Diff(Last_Tiefe, Tiefe) OrElse Was_Diff(Last_Maxtiefe, Maxtiefe) Then
            ' Depths beyond the maximum are drawn in black.
            If Tiefe > Maxtiefe Then
                Last_Simpen = Pens.Black
            Else
                Last_Simpen = New Pen(Create_Simcolor(Tiefe, Maxtiefe))
            End If
        End If


        Return Last_Simpen

    End Function

    Public Function Create_Brush(I As _I, Optional Schlichten As Boolean = False) As Brush
        Return New SolidBrush(Create_Color(I, Schlichten))
    End Function
    Public Function Create_Brush(C As Color, Alpha As Byte) As Brush
        Return New SolidBrush(Color.FromArgb(Alpha, C.R, C.G, C.B))
    End Function

    Public Function Str_W(S As String, F As Font) As Integer
        Try
            ' Empty text measures 0; a failure caught below leaves the function at its end, which
            ' also returns 0.
            If S Is Nothing OrElse S = "" Then Return 0
            Return TextRenderer.MeasureText(S, F).Width
        Catch : End Try

    End Function


    Public Sub Draw_S(G As Graphics, P As _P, S As String, F As Font, Optional B As Brush = Nothing, Optional Y_Shift As Double = 5, Optional Zentriert As Boolean = False)
        Try
            Dim PB As PointF = P2SS(P)
            ' Text whose anchor falls outside the SCR.W by SCR.H pixel area is skipped entirely.
            If Not (PB.X >= 0 AndAlso PB.X < SCR.W AndAlso PB.Y >= 0 AndAlso PB.Y < SCR.H) Then Exit Sub
            Dim PQ As New PointF
            ' Without centering PQ stays zero, so the text starts at the anchor; with centering it
            ' is moved back by half its measured size.
            If Zentriert Then PQ = G.MeasureString(S, F)
            G.DrawString(S, F, Alt(Brushes.Black, B), PB.X - PQ.X / 2, PB.Y - PQ.Y / 2 + Y_Shift)
        Catch : End Try
    End Sub
    Public Sub Fill_KZ(G As Graphics, P As _P, R As Double, B As Brush, Optional R_Minus As Integer = 0)
        ' R is in model units; R_Minus is subtracted in pixels after scaling.
        Fill_K(G, P, R * SCR.Z - R_Minus, B)
    End Sub
    Public Sub Fill_K(G As Graphics, P As _P, R As Single, B As Brush)
        ' Circles of one pixel or less are skipped, as are those On_Screen rejects for this center
        ' and radius.
        If R <= 1 OrElse Not On_Screen(P, R) Then Exit Sub
        G.FillEllipse(B, X2SS(P.X) - R, Y2SS(P.Y) - R, 2 * R, 2 * R)
    End Sub
    Public Sub Draw_KZ(G As Graphics, P As _P, R As Double, S As Pen, Optional R_Minus As Integer = 0)
        Draw_K(G, P, R * SCR.Z - R_Minus, S)
    End Sub
    Public Sub Draw_K(G As Graphics, P As _P, R As Single, S As Pen)
        If R <= 1 OrElse Not On_Screen(P) Then Exit Sub
        G.DrawEllipse(S, X2SS(P.X) - R, Y2SS(P.Y) - R, 2 * R, 2 * R)
    End Sub

    Public Sub DRF_Kreis(G As Graphics, P As _P, R As Single, B As Brush, S As Pen)         'rendern
        Fill_K(G, P, R, B)
        Draw_K(G, P, R, S)
    End Sub

    Public Sub Draw_B(G As Graphics, B As c_Bogen, S As Pen)         'rendern
        With B
            Dim RPixDia As Single = Bildschirmabstand(.R * 2)
            Dim A1 = .A1
            Dim A2 = .A2
            Dim A As Single = Math.Abs(A1 - A2)
            ' Falls back to the chord from LP to P when the arc flag is off, when (360 - span)
            ' times the pixel diameter is under 1000, or when span per pixel is tiny. Example:
            ' span 350 at 50 px diameter gives 500, so a line is drawn.
            If Not .B OrElse (360.0 - A) * RPixDia < 1000 OrElse A / RPixDia < 0.00001 Then    'vorzeichenverlust?
                Draw_L(G, .LP, .P, S)
            Else
                ' The bounding square starts at C.X - R and C.Y + R; D picks the start angle from
                ' the direction flag.
                G.DrawArc(S, X2SS(.C.X - .R), Y2SS(.C.Y + .R), RPixDia, RPixDia, D(.CW, -A1, -A2), .Anglespan)
            End If
        End With
    End Sub

    Public Sub Draw_B(G As Graphics, E As c_Kreis, S As Pen)         'rendern
        With E
            If .P.R = 0 Then Exit Sub
            ' Small circles with a sweep under 90 degrees are drawn as the straight segment P1 to
            ' P2.
            If .Paintfaktor * SCR.Z < 1.5 AndAlso .P_Sweep < 90.0 Then
                Draw_L(G, .P1, .P2, S)
                Exit Sub
            End If
            Dim RPixDia As Single = Bildschirmabstand(.P.R * 2)
            G.DrawArc(S, X2SS(.P.X - .P.R), Y2SS(.P.Y + .P.R), RPixDia, RPixDia, -.EA, .P_Sweep)
        End With
    End Sub

    Public Sub Draw_L(G As Graphics, P As _P, Q As _P, S As Pen, Optional Force As Boolean = False)
        Dim AP As PointF = P2SS(P)
        Dim EP As PointF = P2SS(Q)


        ' The line is skipped only when neither endpoint has its X inside the screen width and
        ' neither has its Y inside the screen height; Force bypasses the test.
        If Force OrElse (AP.X >= 0 AndAlso AP.X < SCR.W) OrElse (EP.X >= 0 AndAlso EP.X < SCR.W) OrElse (AP.Y >= 0 AndAlso AP.Y < SCR.H) OrElse (EP.Y >= 0 AndAlso EP.Y < SCR.H) Then
            G.DrawLine(S, AP, EP)
        End If
    End Sub

    Public Sub Draw_L(G As Graphics, L As _Linie._L, S As Pen, Optional Force As Boolean = False)
        Draw_L(G, L.P, L.Q, S, Force)
    End Sub
    Public Sub Draw_L(G As Graphics, RM As RM3D, P As _P, Q As _P, S As Pen)
        Draw_L(G, RM.R(P), RM.R(Q), S)
    End Sub
    Public Sub Draw_Path(G As Graphics, Path As Drawing2D.GraphicsPath, B As Brush, S As Pen)
        G.FillPath(B, Path)
        G.DrawPath(S, Path)
    End Sub

    ''' <summary>
    ''' Each arm runs from LI to LA away from the center, leaving a gap of LI around it.
    ''' </summary>
    Public Sub Draw_Kreuz(G As Graphics, P As _P, S As Pen, LA As Double, Optional LI As Double = 0)
        Draw_L(G, New _P(P.X + LI, P.Y, 0, 0), New _P(P.X + LA, P.Y, 0, 0), S)
        Draw_L(G, New _P(P.X - LI, P.Y, 0, 0), New _P(P.X - LA, P.Y, 0, 0), S)
        Draw_L(G, New _P(P.X, P.Y + LI, 0, 0), New _P(P.X, P.Y + LA, 0, 0), S)
        Draw_L(G, New _P(P.X, P.Y - LI, 0, 0), New _P(P.X, P.Y - LA, 0, 0), S)
    End Sub

    Public Sub Draw_Kreuz_US(G As Graphics, P As _P, S As Pen, L As Integer)
        ' Converts a pixel length to model units: L 10 at zoom 2 gives 5 units, drawn as 10
        ' pixels.
        Draw_Kreuz(G, P, S, L / SCR.Z)
    End Sub

    Public Sub Draw_Rect(G As Graphics, P As _P, Q As _P, S As Pen, Optional Offset As Integer = 0)
        Dim AP As PointF = P2SS(P)
        Dim EP As PointF = P2SS(Q)
        ' Offset grows the rectangle outward in pixels when P maps to the lower left and Q to the
        ' upper right of the screen.
        G.DrawPolygon(S, {New PointF(AP.X - Offset, AP.Y + Offset), New PointF(EP.X + Offset, AP.Y + Offset), New PointF(EP.X + Offset, EP.Y - Offset), New PointF(AP.X - Offset, EP.Y - Offset)})
    End Sub

    Public Sub Fill_Rect(G As Graphics, P As _P, Q As _P, S As Brush)
        ' The top-left corner is taken from P.X and Q.Y, so Q must lie above and to the right of
        ' P.
        G.FillRectangle(S, X2SS(P.X), Y2SS(Q.Y), Zoom(Q.X - P.X), Zoom(Q.Y - P.Y))
    End Sub


    Public Sub Draw_Richtung(G As Graphics, P1 As _P, P2 As _P, P3 As _P, Seite As Double, Size As Double)
        Dim WH As Double = Winkelhalbierende(P1, P2, P3)       'wo pfeil hinzeigen soll
        ' The tip lies Size pixels from P2 along the bisector turned by Seite; the two side points
        ' lie at ±90 degrees, half as far.
        G.FillPolygon(Brushes.LimeGreen, {P2SS(Winkel_Abstand(P2, WH + Seite, Size / SCR.Z)), P2SS(Winkel_Abstand(P2, WH + Seite + 90, Size / SCR.Z / 2)), P2SS(P2), P2SS(Winkel_Abstand(P2, WH + Seite - 90, Size / SCR.Z / 2))})
    End Sub

    Public Sub Draw_Pfeil(G As Graphics, P As _P, A As Double, Size As Double, B As Brush)
        ' The tip is at angle A and the back corners at ±120 degrees, with P itself as the notch
        ' between them; Size is in model units.
        G.FillPolygon(B, {P2SS(Winkel_Abstand(P, A, Size)), P2SS(Winkel_Abstand(P, A + 120, Size)), P2SS(P), P2SS(Winkel_Abstand(P, A - 120, Size))})
    End Sub

    Public Sub Draw_Pfeil_US(G As Graphics, P As _P, A As Double, Size As Double, B As Brush)
        Draw_Pfeil(G, P, A, Size / SCR.Z, B)
    End Sub

    Public Function Create_Rounded_Box(X As Single, Y As Single, W As Single, H As Single, R As Single) As Drawing2D.GraphicsPath
        ' A negative size is replaced by the position minus it: X 10 with W -4 gives W 14.
        If W < 0 Then W = X - W
        If H < 0 Then H = Y - H
        Dim GP As New Drawing2D.GraphicsPath
        GP.AddLine(X + R, Y, X + W - R, Y)
        ' R is the width of each corner arc's bounding square, while the straight edges stop R
        ' short of the corners; the path joins each segment to the previous one, bridging the gap.
        GP.AddArc(X + W - R, Y, R, R, 270, 90)
        GP.AddLine(X + W, Y + R, X + W, Y + H - R)
        GP.AddArc(X + W - R, Y + H - R, R, R, 0, 90)
        GP.AddLine(X + W - R, Y + H, X + R, Y + H)
        GP.AddArc(X, Y + H - R, R, R, 90, 90)
        GP.AddLine(X, Y + H - R, X, Y + R)
        GP.AddArc(X, Y, R, R, 180, 90)
        GP.CloseFigure()
        Return GP
    End Function

    Public Sub Draw_Rounded_Box(G As Graphics, X As Single, Y As Single, W As Single, H As Single, R As Single, B As Brush, S As Pen)
        Draw_Path(G, Create_Rounded_Box(X, Y, W, H, R), B, S)
    End Sub

    Public Sub Fill_Polygon(G As Graphics, B As Brush, P() As _P)
        G.FillPolygon(B, P2PF(P))
    End Sub

    Public Sub Fill_Control(G As Graphics, C As Control, B As Brush)
        ' Fills the whole client size of the control starting at its own origin.
        G.FillRectangle(B, 0, 0, C.Width, C.Height)
    End Sub

End Module
End Namespace
