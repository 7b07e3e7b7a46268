' Describes a miter joint with alternating teeth along the parent item's first outline segment,
' then paints it and programs its toolpaths. Geometry is built in a local frame, with x along the
' segment and y across the thickness. Trans rotates and moves that frame onto the segment,
' optionally offsetting y by the tool radius R. Init must run after construction or reading. Prog
' then takes tool data from the parent and emits layered flank passes, tooth pockets and, unless
' mirrored, two relief cuts; Prog_L and Back_Off share the pass flag and the last pass line.
Namespace Calleza
Public Class _Gehrung
  Implements Interfaces.IExportable
  Dim Parent As MachiningItem
  Public Mirrored As Boolean = False
  Dim Dicke, Teilung, Rand As Double
  Dim Top, Bot As Double
  Dim STH, Spiel As Double
  Dim Line As Segment2
  Dim Länge As Double
  Dim T As String
  Dim R As Double
  Dim DPP, STO As Double
  Dim RM As Rotation2D
  Dim Zinken As Integer
  Public Sub New()
  End Sub
  Public Sub New(Parent As MachiningItem, AB As Boolean, Dicke As Double, Teilung As Double, Rand As Double, Top As Double, Bot As Double, Spiel As Double)
    Me.Parent = Parent
    Me.Mirrored = AB
    Me.Dicke = Dicke
    Me.Teilung = Teilung
    Me.Rand = Rand
    ' Top and Bot come in as a percent of the thickness and are kept as absolute depths, so Top 25
    ' with Dicke 40 gives 10.
    Me.Top = Top / 100 * Dicke
    Me.Bot = Bot / 100 * Dicke
    Me.Spiel = Spiel
    Init()
  End Sub
  Public Sub Export(F As BinaryFile, Parent As Object) Implements Interfaces.IExportable.Export
    Me.Parent = Parent
    F.IOBool(Mirrored)
    F.IODouble(Dicke) : F.IODouble(Teilung) : F.IODouble(Rand) : F.IODouble(Top) : F.IODouble(Bot)
    F.IODouble(STH)
    F.IODouble(Spiel)
    If F.IsReading Then Init()
  End Sub
  Private Sub Init()
    Line = Parent.Outline.Line(0)
    Länge = Length2D(Line)
    ' Teeth fill the length less both margins and are forced to an odd count. For Länge 100, Rand
    ' 10 and Teilung 20 this gives 4, then 3, and Rand becomes (100 - 60) / 2 = 20, which centers
    ' the teeth.
    Zinken = Math.Floor((Länge - 2 * Rand) / Teilung)
    If Zinken Mod 2 = 0 Then Zinken -= 1
    ClampInPlace(Zinken, 0, 1000)
    Rand = (Länge - Zinken * Teilung) / 2
    RM = New Rotation2D(Winkel(Line))
  End Sub
  Private Function Rect() As Contour
    Return Trans(New Contour({0, 0, 0, Dicke, Länge, Dicke, Länge, 0, 0, 0}), False)
  End Function
  Public Sub Paint(G As Graphics, SEL As Boolean, Optional Highlight As Boolean = False)
    Dim Pen As Pen = PickPen(SEL, Pen_Thick_Crimson, Pen_Thick_Gray)
    If Highlight Then
      Pen = Pen_Thick_Green
    End If
    Rect.Paint(G, Pen, False)
    ' Draws every other slot, starting at 0, or when mirrored starting at 1 and counted from the
    ' far end, so Zinken 5 draws 0, 2, 4 or 3, 1.
    For j As Integer = PickInt(Mirrored, 1, 0) To Zinken - 1 Step 2
      Draw_Block(G, New Point4D(Rand + PickInt(Mirrored, Zinken - j - 1, j) * Teilung, Bot, 0, 0), Dicke - Top - Bot)
    Next
  End Sub
  Public Function Abstand(P As Point4D, Vorfilter As Double) As Double
    Return Rect.Abstand(P, Vorfilter)
  End Function
  Private Sub Draw_Block(G As Graphics, Pos As Point4D, DY As Double)
    Trans(New Contour({0, 0, 0, DY, Teilung, DY, Teilung, 0, 0, 0}).Shift(Pos), False).Paint(G, Pens.Red, False)
  End Sub
  Private Function Trans(K As Contour, Optional Offset As Boolean = True) As Contour
    Trans = New Contour
    For i As Integer = 0 To K.Count - 1
      Trans.Add(Trans(K.Points(i), Offset))
    Next
  End Function
  Private Function Trans(L As Segment2, Optional Offset As Boolean = True) As Segment2
    Return New Segment2(Trans(L.StartPoint, Offset), Trans(L.EndPoint, Offset))
  End Function
  Private Function Trans(P As Point4D, Optional Offset As Boolean = True) As Point4D
    Return RM.Rotate(P + New Point4D(0, PickDouble(Offset, -R, 0), 0, 0), True) + Line.StartPoint
  End Function
  ''' <summary>
  ''' Margin bands are trimmed by R toward the teeth: LR True spans 0 to Rand - R, and LR False
  ''' spans Länge - Rand + R to Länge.
  ''' </summary>
  Private Function XRS(LR As Boolean) As Double
    Return PickDouble(LR, 0, Länge - Rand + R)
  End Function
  Private Function XRE(LR As Boolean) As Double
    Return PickDouble(LR, Rand - R, Länge)
  End Function
  Dim PRGL_T As Boolean = True
  Dim PRGL_L As Segment2
  Public Sub Prog()
        T = Parent.RoughTool
        R = T_R(T)
        STH = T_Step_Height(T)
        DPP = T_DPP(T, False, False)
        STO = T_Stepover(T, 100, 1)
        PRGL_T = True
        With Gcode
            .Object_Start(T, False, False, "Gehrung", 2, Parent.Name, False)
            .Anfahren(Trans(New Point4D(), True), True, False)
            Swoop(0, Länge, 0, Top)
            ' The pair is built after the first Swoop, so which margin is cut first follows PRGL_T
            ' as it stands at that point.
            For Each LR In {PRGL_T, Not PRGL_T}
                Swoop(XRS(LR), XRE(LR), Top, Dicke - Bot)
                .RapidMoveZ(Top)
            Next
            For Each Z In Verteilen(Top, Dicke - Bot, DPP, False, True)
                For Each D In Verteilen(0, Bot, STO, True, True)
                    Prog_L(XRE(True), XRS(False), D, Z)
                Next
            Next
            Back_Off()
            Swoop(0, Länge, Dicke - Bot, Dicke)
            For i As Integer = PickInt(Mirrored, 1, 0) To Zinken - 1 Step 2
                Block(Rand + i * Teilung)
            Next
            .G00_Sicher(True)
            If Not Mirrored Then
                For Each LR In {False, True}
                    ' Relief cuts sit at the inner margin edges, since XRE(True) + R = Rand and
                    ' XRS(False) - R = Länge - Rand.
                    Freischnitt(PickDouble(LR, XRE(True) + R, XRS(False) - R))
                Next
            End If
        End With
    End Sub
  Private Sub Freischnitt(X As Double)
    Gcode.Anfahren(Trans(New Point4D(X, Dicke - Top + R * 0.3, 0, 0), True), False, True)
        Gcode.RapidMoveZ(Top - 0.5)
        Gcode.LinearMoveZ(Top + R, False)
    Gcode.LinearMoveRelative(RM.Rotate(New Point4D(0, -(Dicke - Top - Bot - R), Dicke - Top - Bot - R, 0), True), False)
        Gcode.LinearMoveRelative(RM.Rotate(New Point4D(0, -R * 1.3, 0, 0), True), False)
        Gcode.G00_Sicher(True)
    End Sub
  Private Sub Swoop(X1 As Double, X2 As Double, Z1 As Double, Z2 As Double)
    Dim ZA As Double = Z1
        ' At layer Z the passes span y from 0 to Dicke - Z, so deeper layers narrow along a
        ' 45-degree flank.
        For Each Z In Verteilen(Z1, Z2, DPP, False, True)
            For Each D In Verteilen(0, Dicke - Z, STO, True, True)
                Prog_L(X1, X2, D, Z)
            Next
            ' Fills the gap between the previous layer ZA and Z, at most one DPP deep, with passes
            ' STH apart, and caps Z at Z2.
            For Each DY In Verteilen(Z, mathematik.Max(Z - DPP, ZA), STH, False, True)
                Prog_L(X1, X2, Dicke - DY, mathematik.Min(DY, Z2))
            Next
            ZA = Z
        Next
        Back_Off()
    End Sub
    Private Sub Back_Off()
        ' Moves to the outer edge line at the x where the latest Prog_L pass ended.
        Gcode.G00_XY(Trans(New Point4D(PRGL_L.EndPoint.X, 0, 0, 0), True))
    End Sub
    Private Sub Prog_L(X1 As Double, X2 As Double, DY As Double, Z As Double)
        Dim L As New Segment2(X1, DY, X2, DY)
        If Toggle(PRGL_T) Then L = Umdrehen(L)
        ' Only when the current Z is less than the target is the tool first placed at the pass
        ' start and fed to Z.
        If Gcode.Pos.Z < Z Then
            Gcode.G00_XY(Trans(L.StartPoint, True))
            Gcode.LinearMoveZ(Z, False)
        End If
        Gcode.G01(Trans(L, True), Z, True)
        PRGL_L = L
    End Sub
    Private Sub Block(Pos As Double)
        Dim Y As Double = Dicke - Top - Bot
        ' Width is the slot less the tool diameter plus clearance on each side. Teilung 15, R 3
        ' and Spiel 0.1 give 9.2, and the shift below starts the path at Pos + 2.9, so the cut
        ' edges span Pos - 0.1 to Pos + 15.1.
        Dim X As Double = Teilung - 2 * R + 2 * Spiel
        Dim K As New Contour({0, 0, 0, Y, -0.3 * R, Y + 0.3 * R, 0, Y, X, Y, X + 0.3 * R, Y + 0.3 * R, X, Y, X, 0})
        ' Adds an inward rectangular spiral, each leg STO shorter than the last, until a side
        ' would go negative.
        Do
            X -= STO : If X < 0 Then Exit Do
            K.Add(K.Last.X - X, K.Last.Y, 0)
            Y -= STO : If Y < 0 Then Exit Do
            K.Add(K.Last.X, K.Last.Y + Y, 0)
            X -= STO : If X < 0 Then Exit Do
            K.Add(K.Last.X + X, K.Last.Y, 0)
            Y -= STO : If Y < 0 Then Exit Do
            K.Add(K.Last.X, K.Last.Y - Y, 0)
        Loop
        K.T_Shift(Pos + R - Spiel, Bot)
        K = Trans(K.Umdrehen, True)
        Gcode.Anfahren(K.First, False, True)
        Gcode.RapidMoveZ(Top - 0.5)
        For Each Z In Verteilen(Top, Dicke - Bot, DPP, False, True)
            Gcode.Prog_Kontur(K, Z)
        Next
    End Sub
End Class
End Namespace
