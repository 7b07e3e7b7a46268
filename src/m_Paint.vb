' Turns machining items and model geometry into GDI+ pens, brushes and screen drawing. Item colors
' come from the priority chain in Farbe, adjusted by Create_Color. Stroke widths come from
' Paint_Diameter, and Create_Pen combines the two. Drawing helpers take model points, convert them
' with P2SS, X2SS, Y2SS and SCR_Dist, and scale sizes by modul_paint.Screen.Z. Helpers ending in
' _US take pixel sizes and divide them by that zoom first. Several helpers skip off-screen shapes
' or swallow drawing exceptions, so a failed draw leaves no trace.
Namespace Calleza
Public Module m_Paint
    Public Alternating_Colors() As Color = {Color.Orange, Color.Black, Color.Green, Color.Pink}
    Public AlternatingPenCounter As Integer = 0
    ''' <summary>
    ''' The range 0 to 3 passed to Loop_Through with the shared counter matches the four
    ''' Alternating_Colors, so adding a color needs that bound raised too.
    ''' </summary>
    Public Function AlternatingPen(Optional ByVal Dicke As Integer = 1) As Pen
        Return New Pen(Alternating_Colors(Loop_Through(AlternatingPenCounter, 0, 3, 1, True)), Dicke)
    End Function

    Public Function Pen_RND(Optional ByVal Dicke As Integer = 1) As Pen
        Return New Pen(Color_RND(), Dicke)
    End Function

    Public Function Color_RND() As Color
        Return Color.FromArgb(Rnd() * 255, Rnd() * 255, Rnd() * 255)
    End Function

    ''' <summary>
    ''' Returns Anzahl + 1 colors blending from B to A. Entry i takes i/Anzahl of A and (Anzahl -
    ''' i)/Anzahl of B, and only B's share is scaled by Darken. For example, with Anzahl 4 and i 1,
    ''' each channel is 0.25 of A plus 0.75 times Darken of B. Every channel must land in 0 to 255,
    ''' or Color.FromArgb throws.
    ''' </summary>
    Public Function Farbverlauf(ByVal A As Color, ByVal B As Color, ByVal Anzahl As Integer, ByVal Alpha As Byte, ByVal Darken As Double) As Color()
        Dim C(Anzahl) As Color
        For i = 0 To Anzahl
            Dim X_genau As Double = i / Anzahl
            Dim Y_genau As Double = (Anzahl - i) / Anzahl
            C(i) = Color.FromArgb(Alpha, A.R * X_genau + B.R * Y_genau * Darken, A.G * X_genau + B.G * Y_genau * Darken, A.B * X_genau + B.B * Y_genau * Darken)
        Next
        Return C
    End Function

    ''' <summary>
    ''' Locked wins over Schlichten, and both win over the grey case. In the grey test AndAlso binds
    ''' tighter than OrElse, so it reads as (Fase set and a Fase or Profil rough tool) or (a Profil
    ''' rough tool with Tiefe_Soll at Double.MinValue).
    ''' </summary>
    Public Function Create_Color(ByVal I As MachiningItem, Optional ByVal Schlichten As Boolean = False) As Color
        If I.Locked Then Return Farbe(I).Color_Lighten(0.15)
        If Schlichten Then Return Farbe(I).Color_Lighten(0.6)
        If I.Fase <> 0 AndAlso Enum_Extensions.Contains(T_Typ(I.RoughTool, False), ToolType.Fase, ToolType.Profil) OrElse T_Typ(I.RoughTool, False) = ToolType.Profil AndAlso I.Tiefe_Soll = Double.MinValue Then
            If I.Selected Then Return Color_Active
            Return Color.DimGray
        End If
        Return Farbe(I)
    End Function

    ''' <summary>
    ''' Depth over maximum, as a percentage, indexes Simfarben, clamped to its bounds. For example,
    ''' Tiefe 3 with Max_Tiefe 6 gives index 50. A zero maximum returns the last entry instead of
    ''' dividing.
    ''' </summary>
    Public Function Create_Simcolor(ByVal Tiefe As Double, ByVal Max_Tiefe As Double) As Color
        If Max_Tiefe = 0 Then Return Simfarben(UBound(Simfarben))
        Return Simfarben(Clamp(Tiefe / Max_Tiefe * 100, 0, UBound(Simfarben)))
    End Function

    ''' <summary>
    ''' Priority runs temporary, then already ordered in order mode, then selected, then depth. For
    ''' the depth color, (Tiefe_Soll + Tiefe_Start) / Z_Max * 100 indexes Konturfarben, and index
    ''' 100 is used when Z_Max is 0. Any active PointSnap mode lightens the result by 0.25.
    ''' </summary>
    Public Function Farbe(ByVal I As MachiningItem) As Color
        With I
            If .TMP Then Return Color_Temporary
            If WorkMode = MachiningMode.Order AndAlso .Order_Soll <> Double.MinValue Then Return Color_Inactive
            If .Selected Then Return If(PS.Modus = PointSnap.None, Color_Active, Color_Active.Color_Lighten(0.25))
            Dim OSC As Color = If(.Tiefe_Soll = Double.MinValue, Color_Auto, If(.Tiefe_Start < 0, Color_Aircut, If(modul_paint.Screen.Z_Max = 0, Konturfarben(100), Konturfarben((.Tiefe_Soll + .Tiefe_Start) / modul_paint.Screen.Z_Max * 100))))
            Return If(PS.Modus = PointSnap.None, OSC, OSC.Color_Lighten(0.25))
        End With
    End Function

    ''' <summary>
    ''' Takes the finish or rough tool's diameter. For engraving, part and hole contours with a set
    ''' depth and a tool angle below 180, it is capped at twice the radius T_Z2R gives at that
    ''' depth. Rough paths then add T_Wirbelzusatzbreite. After zooming the result is at least 3
    ''' pixels, so a 6 unit tool at zoom 0.4 (2.4) still draws 3 wide.
    ''' </summary>
    Public Function Paint_Diameter(ByVal I As MachiningItem, ByVal Schlichten As Boolean) As Integer
        Dim T As String = PickString(Schlichten, I.FinishTool, I.RoughTool)
        Dim D As Double = T_D(T)
        If I.Tiefe_Soll <> Double.MinValue AndAlso Enum_Extensions.Contains(I.Kind, ContourKind.Engraving, ContourKind.Part, ContourKind.Hole) AndAlso T_Angle(T) < 180 Then D = Min(Tool_Wrapper.T_Z2R(T, I.Tiefe_Soll) * 2, D)
        If Schlichten = False Then D += T_Wirbelzusatzbreite(T)
        Return Max(D * modul_paint.Screen.Z, 3)
    End Function

    ''' <summary>
    ''' Extra pens follow the Farbverlauf pens as the same objects. With Anzahl 4 and two extras,
    ''' the array has 7 entries and the extras sit at 5 and 6.
    ''' </summary>
    Public Function Farbverlauf_Pens(ByVal A As Color, ByVal B As Color, ByVal Anzahl As Integer, ByVal Alpha As Byte, ByVal Darken As Double, Optional ByVal Zusätzlich() As Pen = Nothing) As Pen()
        Dim C() As Color = Farbverlauf(A, B, Anzahl, Alpha, Darken)
        Dim P(Anzahl) As Pen
        For i = 0 To Anzahl
            P(i) = New Pen(C(i))
        Next
        If Zusätzlich IsNot Nothing Then
            ReDim Preserve P(Anzahl + UBound(Zusätzlich) + 1)
            For i = 0 To UBound(Zusätzlich)
                P(Anzahl + 1 + i) = Zusätzlich(i)
            Next
        End If
        Return P
    End Function

    ''' <summary>
    ''' DashPattern lengths are multiples of the pen width, so a width 2 pen gives 16 pixel dashes
    ''' and gaps.
    ''' </summary>
    Public Function Dashed_Pen(ByVal C As Color, Optional ByVal W As Integer = 1, Optional ByVal Alpha As Byte = 255, Optional ByVal Darken As Double = 1) As Pen
        Dashed_Pen = New Pen(Color.FromArgb(Alpha, C.R * Darken, C.G * Darken, C.B * Darken), W)
        Dashed_Pen.DashStyle = Drawing2D.DashStyle.Dash
        Dashed_Pen.DashPattern = {8, 8, 8, 8}
    End Function

    Public Function Dotted_Pen(ByVal C As Color, Optional ByVal W As Integer = 1, Optional ByVal Alpha As Byte = 255, Optional ByVal Darken As Double = 1) As Pen
        Return New Pen(Color.FromArgb(Alpha, C.R * Darken, C.G * Darken, C.B * Darken), W) With {.DashStyle = Drawing2D.DashStyle.Dot}
    End Function

    Public Function Rounded_Pen(ByVal C As Color, ByVal W As Integer) As Pen
        Return New Pen(C, W) With {.StartCap = Drawing2D.LineCap.Round, .EndCap = Drawing2D.LineCap.Round}
    End Function

    ''' <summary>
    ''' Thick pens get round caps at both ends. The thin branch can return the system Pens.Gray,
    ''' which callers must not dispose or modify.
    ''' </summary>
    Public Function Create_Pen(ByVal I As MachiningItem, ByVal Dick As Boolean, ByVal Schlichten As Boolean) As Pen
        If Dick Then Return Rounded_Pen(Create_Color(I, Schlichten), Paint_Diameter(I, Schlichten))
        Return PickPen(Schlichten, Pen_Dashed_Gray, Pens.Gray)
    End Function
    Private Last_Simpen As Pen = Pens.Black
    Private Last_Tiefe As Double = Double.MinValue
    Private Last_Maxtiefe As Double = Double.MinValue
    ''' <summary>
    ''' A new pen is built only when Was_Diff reports a change in depth or maximum; otherwise the
    ''' cached Last_Simpen is returned. Depths above the maximum give Pens.Black. Because the result
    ''' may be cached or a system pen, callers must not dispose it.
    ''' </summary>
    Public Function Create_Simpen(ByVal Tiefe As Double, ByVal Maxtiefe As Double) As Pen
        If Double_Extensions.Was_Diff(Last_Tiefe, Tiefe) OrElse Double_Extensions.Was_Diff(Last_Maxtiefe, Maxtiefe) Then
            If Tiefe > Maxtiefe Then Last_Simpen = Pens.Black Else Last_Simpen = New Pen(Create_Simcolor(Tiefe, Maxtiefe))
        End If
        Return Last_Simpen
    End Function

    Public Function Create_Brush(ByVal I As MachiningItem, Optional ByVal Schlichten As Boolean = False) As Brush
        Return New SolidBrush(Create_Color(I, Schlichten))
    End Function

    Public Function Create_Brush(ByVal C As Color, ByVal Alpha As Byte) As Brush
        Return New SolidBrush(Color.FromArgb(Alpha, C.R, C.G, C.B))
    End Function

    ''' <summary>
    ''' Gives the TextRenderer width in pixels. An empty string gives 0, and so does a measuring
    ''' exception, because the function value is never set on that path.
    ''' </summary>
    Public Function Str_W(ByVal S As String, ByVal F As Font) As Integer
        Try
            If S Is Nothing OrElse S = "" Then Return 0
            Return TextRenderer.MeasureText(S, F).Width
        Catch ex As Exception
        End Try
    End Function

    Public Function Str_W(ByVal S As List(Of String), ByVal F As Font, Optional ByVal Translate As Boolean = False) As Integer
        Str_W = 0
        For Each Row As String In S
            If Translate Then Row = Ü(Row)
            IntHelpers.SetHigher(Str_W, Str_W(Row, F))
        Next
    End Function

    ''' <summary>
    ''' Draws only when the projected point is on screen. With Zentriert, half the measured size is
    ''' subtracted so the text centres on the point, and Y_Shift pixels are then added downward.
    ''' </summary>
    Public Sub Draw_S(ByVal G As Graphics, ByVal P As _Punkt.Point4D, ByVal S As String, ByVal F As Font, Optional ByVal B As Brush = Nothing, Optional ByVal Y_Shift As Double = 5, Optional ByVal Zentriert As Boolean = False)
        Try
            Dim XY As PointF = P2SS(P)
            If XY.X >= 0 AndAlso XY.X < modul_paint.Screen.W AndAlso XY.Y >= 0 AndAlso XY.Y < modul_paint.Screen.H Then
                Dim S_W As PointF = New PointF
                If Zentriert Then S_W = G.MeasureString(S, F)
                G.DrawString(S, F, BrushOrDefault(Brushes.Black, B), XY.X - S_W.X / 2, XY.Y - S_W.Y / 2 + Y_Shift)
            End If
        Catch ex As Exception
        End Try
    End Sub

    ''' <summary>
    ''' The offset Add, scaled by ScaleFactor, is applied before the on-screen test, so it can move
    ''' the anchor on or off screen.
    ''' </summary>
    Public Sub Draw_Str(ByVal G As Graphics, ByVal P As _Punkt.Point4D, ByVal S As String, ByVal F As Font, Optional ByVal B As Brush = Nothing, Optional ByVal Alignment As StringFormat = Nothing, Optional ByVal Add As _Punkt.Point4D = Nothing)
        Try
            If Alignment Is Nothing Then Alignment = Str_Align_L
            If Add = Nothing Then Add = Nothing
            Dim XY As PointF = P2SS(P)
            XY.X += Add.X * ScaleFactor
            XY.Y += Add.Y * ScaleFactor
            If XY.X >= 0 AndAlso XY.X < modul_paint.Screen.W AndAlso XY.Y >= 0 AndAlso XY.Y < modul_paint.Screen.H Then
                G.DrawString(S, F, BrushOrDefault(Brushes.Black, B), XY, Alignment)
            End If
        Catch ex As Exception
        End Try
    End Sub

    ''' <summary>
    ''' R is in model units. For example, R 2 at zoom 5 with R_Minus 1 gives a 9 pixel radius.
    ''' </summary>
    Public Sub Fill_KZ(ByVal G As Graphics, ByVal P As _Punkt.Point4D, ByVal R As Double, ByVal B As Brush, Optional ByVal R_Minus As Integer = 0)
        Fill_K(G, P, R * modul_paint.Screen.Z - R_Minus, B)
    End Sub

    ''' <summary>
    ''' Radii of 1 pixel or less are skipped, as are centres that On_SCR rejects for this radius.
    ''' </summary>
    Public Sub Fill_K(ByVal G As Graphics, ByVal P As _Punkt.Point4D, ByVal R As Single, ByVal B As Brush)
        If R > 1 AndAlso On_SCR(P, R) Then G.FillEllipse(B, X2SS(P.X) - R, Y2SS(P.Y) - R, 2 * R, 2 * R)
    End Sub

    Public Sub Draw_KZ(ByVal G As Graphics, ByVal P As _Punkt.Point4D, ByVal R As Double, ByVal S As Pen, Optional ByVal R_Minus As Integer = 0)
        Draw_K(G, P, R * modul_paint.Screen.Z - R_Minus, S)
    End Sub

    Public Sub Draw_K(ByVal G As Graphics, ByVal P As _Punkt.Point4D, ByVal R As Single, ByVal S As Pen)
        If R > 1 AndAlso On_SCR(P) Then G.DrawEllipse(S, X2SS(P.X) - R, Y2SS(P.Y) - R, 2 * R, 2 * R)
    End Sub

    Public Sub DRF_Kreis(ByVal G As Graphics, ByVal P As _Punkt.Point4D, ByVal R As Single, ByVal B As Brush, ByVal S As Pen)
        Fill_K(G, P, R, B)
        Draw_K(G, P, R, S)
    End Sub

    Public Sub Draw_B(ByVal G As Graphics, ByVal B As c_Bogen, ByVal S As Pen)
        With B
            Try
                ' Plain segments, and arcs whose on-screen radius times span O_Range flags against
                ' 250 and 2000000, are drawn as the straight line from LastPoint to Point.
                If .IsArc = False OrElse Double_Extensions.O_Range(SCR_Dist(.Radius) * .Anglespan, 250, 2000000) Then
                    Draw_L(G, .LastPoint, .Point, S)
                Else
                    ' The top-left corner uses Center.Y + Radius and the angles are negated
                    ' because screen Y grows downward. Clockwise arcs start from StartAngle, the
                    ' others from EndAngle.
                    G.DrawArc(S, X2SS(.Center.X - .Radius), Y2SS(.Center.Y + .Radius), SCR_Dist(.Radius * 2), SCR_Dist(.Radius * 2), CSng(PickDouble(.Clockwise, -.StartAngle, -.EndAngle)), CSng(.Anglespan))
                End If
            Catch ex As Exception
            End Try
        End With
    End Sub

    Public Sub Draw_B(ByVal G As Graphics, ByVal E As _Kreis, ByVal S As Pen)
        With E
            Try
                ' Dont_Paint_Below acts as a zoom threshold: the arc is drawn only above it. A
                ' failed DrawArc raises the threshold to the current zoom, so that circle is not
                ' tried again at this zoom or lower.
                If .Dont_Paint_Below < modul_paint.Screen.Z Then G.DrawArc(S, X2SS(.Point.X - .Point.Radius), Y2SS(.Point.Y + .Point.Radius), SCR_Dist(.Point.Radius * 2), SCR_Dist(.Point.Radius * 2), CSng(-.EndAngle), .P_Sweep)
            Catch ex As Exception
                .Dont_Paint_Below.SetHigher(modul_paint.Screen.Z)
            End Try
        End With
    End Sub

    Public Sub Draw_L(ByVal G As Graphics, ByVal P As _Punkt.Point4D, ByVal Q As _Punkt.Point4D, ByVal S As Pen, Optional ByVal Force As Boolean = False)
        Dim XY1 As PointF = P2SS(P)
        Dim XY2 As PointF = P2SS(Q)
        ' The line is drawn when Force is set, or when any single X or Y of either endpoint lies
        ' within the screen width or height.
        If Force OrElse ((XY1.X >= 0 AndAlso XY1.X < modul_paint.Screen.W) OrElse (XY2.X >= 0 AndAlso XY2.X < modul_paint.Screen.W) OrElse (XY1.Y >= 0 AndAlso XY1.Y < modul_paint.Screen.H) OrElse (XY2.Y >= 0 AndAlso XY2.Y < modul_paint.Screen.H)) Then
            G.DrawLine(S, XY1, XY2)
        End If
    End Sub

    Public Sub Draw_L(ByVal G As Graphics, ByVal L As _Linie.Segment2, ByVal S As Pen, Optional ByVal Force As Boolean = False)
        Draw_L(G, L.StartPoint, L.EndPoint, S, Force)
    End Sub

    Public Sub Draw_L(ByVal G As Graphics, ByVal RM As RotationMatrix3D, ByVal P As _Punkt.Point4D, ByVal Q As _Punkt.Point4D, ByVal S As Pen)
        Draw_L(G, RM.Transform(P), RM.Transform(Q), S)
    End Sub

    Public Sub Draw_Path(ByVal G As Graphics, ByVal Path As Drawing2D.GraphicsPath, ByVal B As Brush, ByVal S As Pen)
        G.FillPath(B, Path)
        G.DrawPath(S, Path)
    End Sub

    ''' <summary>
    ''' The arms run from LI to LA along both axes in model units, so a larger LI leaves a gap at
    ''' the centre.
    ''' </summary>
    Public Sub Draw_Kreuz(ByVal G As Graphics, ByVal P As _Punkt.Point4D, ByVal S As Pen, ByVal LA As Double, Optional ByVal LI As Double = 0)
        Draw_L(G, New _Punkt.Point4D(P.X + LI, P.Y, 0, 0), New _Punkt.Point4D(P.X + LA, P.Y, 0, 0), S)
        Draw_L(G, New _Punkt.Point4D(P.X - LI, P.Y, 0, 0), New _Punkt.Point4D(P.X - LA, P.Y, 0, 0), S)
        Draw_L(G, New _Punkt.Point4D(P.X, P.Y + LI, 0, 0), New _Punkt.Point4D(P.X, P.Y + LA, 0, 0), S)
        Draw_L(G, New _Punkt.Point4D(P.X, P.Y - LI, 0, 0), New _Punkt.Point4D(P.X, P.Y - LA, 0, 0), S)
    End Sub

    ''' <summary>
    ''' L is in pixels. For example, L 10 at zoom 2 becomes 5 model units, which draws 10 pixels
    ''' again.
    ''' </summary>
    Public Sub Draw_Kreuz_US(ByVal G As Graphics, ByVal P As _Punkt.Point4D, ByVal S As Pen, ByVal L As Integer)
        Draw_Kreuz(G, P, S, L / modul_paint.Screen.Z)
    End Sub

    Public Sub Draw_Rect(ByVal G As Graphics, ByVal P As _Punkt.Point4D, ByVal Q As _Punkt.Point4D, ByVal S As Pen, Optional ByVal Offset As Integer = 0)
        Dim XY1 As PointF = P2SS(P)
        Dim XY2 As PointF = P2SS(Q)
        G.DrawPolygon(S, {New PointF(XY1.X - Offset, XY1.Y + Offset), New PointF(XY2.X + Offset, XY1.Y + Offset), New PointF(XY2.X + Offset, XY2.Y - Offset), New PointF(XY1.X - Offset, XY2.Y - Offset)})
    End Sub

    ''' <summary>
    ''' Height is negated because model Y runs opposite to screen Y. Negative sizes are flipped and
    ''' the origin is moved back by them, so FillRectangle gets non-negative sizes.
    ''' </summary>
    Public Sub Fill_Rect(ByVal G As Graphics, ByVal P As _Punkt.Point4D, ByVal Q As _Punkt.Point4D, ByVal S As Brush)
        Dim X As Single = X2SS(P.X)
        Dim Y As Single = Y2SS(P.Y)
        Dim W As Single = SCR_Dist(Q.X - P.X)
        Dim H As Single = -SCR_Dist(Q.Y - P.Y)
        If W < 0 Then W *= -1 : X -= W
        If H < 0 Then H *= -1 : Y -= H
        G.FillRectangle(S, X, Y, W, H)
    End Sub

    ''' <summary>
    ''' The tip lies Size pixels out along the bisector turned by Seite. The base points lie Size/2
    ''' pixels out at plus and minus 90 degrees, and P2 forms the inner notch.
    ''' </summary>
    Public Sub Draw_Richtung(ByVal G As Graphics, ByVal P1 As _Punkt.Point4D, ByVal P2 As _Punkt.Point4D, ByVal P3 As _Punkt.Point4D, ByVal Seite As Double, ByVal Size As Double)
        Dim W As Double = Winkelhalbierende(P1, P2, P3)
        G.FillPolygon(Brushes.LimeGreen, {P2SS(Winkel_Abstand(P2, W + Seite, Size / modul_paint.Screen.Z)), P2SS(Winkel_Abstand(P2, W + Seite + 90, Size / modul_paint.Screen.Z / 2)), P2SS(P2), P2SS(Winkel_Abstand(P2, W + Seite - 90, Size / modul_paint.Screen.Z / 2))})
    End Sub

    ''' <summary>
    ''' The tip is at angle A and the wings at A plus and minus 120 degrees, with P as the notch.
    ''' Size is in model units.
    ''' </summary>
    Public Sub Draw_Pfeil(ByVal G As Graphics, ByVal P As _Punkt.Point4D, ByVal A As Double, ByVal Size As Double, ByVal B As Brush)
        G.FillPolygon(B, {P2SS(Winkel_Abstand(P, A, Size)), P2SS(Winkel_Abstand(P, A + 120, Size)), P2SS(P), P2SS(Winkel_Abstand(P, A - 120, Size))})
    End Sub

    Public Sub Draw_Pfeil_US(ByVal G As Graphics, ByVal P As _Punkt.Point4D, ByVal A As Double, ByVal Size As Double, ByVal B As Brush)
        Draw_Pfeil(G, P, A, Size / modul_paint.Screen.Z, B)
    End Sub

    ''' <summary>
    ''' Corners are traced top-right, bottom-right, bottom-left, top-left, each with an R by R arc
    ''' box, and CloseFigure joins the end back to the first line.
    ''' </summary>
    Public Function Create_Rounded_Box(ByVal X As Single, ByVal Y As Single, ByVal W As Single, ByVal H As Single, ByVal R As Single) As Drawing2D.GraphicsPath
        If W < 0 Then W = X - W
        If H < 0 Then H = Y - H
        Dim Path As New Drawing2D.GraphicsPath
        Path.AddLine(X + R, Y, X + W - R, Y)
        Path.AddArc(X + W - R, Y, R, R, 270, 90)
        Path.AddLine(X + W, Y + R, X + W, Y + H - R)
        Path.AddArc(X + W - R, Y + H - R, R, R, 0, 90)
        Path.AddLine(X + W - R, Y + H, X + R, Y + H)
        Path.AddArc(X, Y + H - R, R, R, 90, 90)
        Path.AddLine(X, Y + H - R, X, Y + R)
        Path.AddArc(X, Y, R, R, 180, 90)
        Path.CloseFigure()
        Return Path
    End Function

    Public Sub Draw_Rounded_Box(ByVal G As Graphics, ByVal X As Single, ByVal Y As Single, ByVal W As Single, ByVal H As Single, ByVal R As Single, ByVal B As Brush, ByVal S As Pen)
        Draw_Path(G, Create_Rounded_Box(X, Y, W, H, R), B, S)
    End Sub

    ''' <summary>
    ''' Closed path through the points of K, taken as they are (no screen conversion). A last point
    ''' that repeats the first is dropped. With R > 0 each corner is cut back by R (at most half of
    ''' each side) and bridged by a curve through the corner. M, if set, transforms the path.
    ''' </summary>
    Public Function K_2_Box(ByVal K As Contour, ByVal M As Drawing2D.Matrix, ByVal R As Single) As Drawing2D.GraphicsPath
        Dim Path As New Drawing2D.GraphicsPath
        Dim N As Integer = K.Count
        ' Dropping the repeated closing point keeps the wrap-around indices below from meeting a
        ' zero-length side.
        If N > 1 AndAlso K.First.Distance2D(K.Last) = 0 Then N -= 1
        Dim PF(N - 1) As PointF
        For I As Integer = 0 To N - 1 : PF(I) = New PointF(CSng(K.Points(I).X), CSng(K.Points(I).Y)) : Next
        If R <= 0 Then
            Path.AddPolygon(PF)
        Else
            For I As Integer = 0 To N - 1
                Dim P As PointF = PF(I), A As PointF = PF((I + N - 1) Mod N), B As PointF = PF((I + 1) Mod N)
                Dim LA As Single = CSng(Math.Sqrt((A.X - P.X) ^ 2 + (A.Y - P.Y) ^ 2)), LB As Single = CSng(Math.Sqrt((B.X - P.X) ^ 2 + (B.Y - P.Y) ^ 2))
                ' For example, R 2 on a side of length 10 gives a fraction of 0.2. On a side of
                ' length 3, R is capped at 1.5, giving 0.5. A zero-length side gives 0, so the
                ' curve starts on the corner.
                Dim FA As Single = If(LA = 0, 0, Math.Min(R, LA / 2) / LA), FB As Single = If(LB = 0, 0, Math.Min(R, LB / 2) / LB)
                Path.AddBezier(New PointF(P.X + (A.X - P.X) * FA, P.Y + (A.Y - P.Y) * FA), P, P, New PointF(P.X + (B.X - P.X) * FB, P.Y + (B.Y - P.Y) * FB))
            Next
            Path.CloseFigure()
        End If
        If M IsNot Nothing Then Path.Transform(M)
        Return Path
    End Function

    Public Sub Fill_Polygon(ByVal G As Graphics, ByVal B As Brush, ByVal P() As _Punkt.Point4D)
        G.FillPolygon(B, P2PF(P))
    End Sub

    Public Sub Fill_Control(ByVal G As Graphics, ByVal C As Control, ByVal B As Brush)
        G.FillRectangle(B, 0, 0, C.Width, C.Height)
    End Sub

    ''' <summary>
    ''' These StringFormat instances are shared, so changing one alters the layout for every caller,
    ''' including Draw_Str's default.
    ''' </summary>
    Public Str_Align_L As New StringFormat With {.Alignment = StringAlignment.Near}
    Public Str_Align_C As New StringFormat With {.Alignment = StringAlignment.Center}
    Public Str_Align_R As New StringFormat With {.Alignment = StringAlignment.Far}
End Module
End Namespace
