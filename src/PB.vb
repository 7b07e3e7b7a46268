' Describes an arc as a center point that carries the radius, plus a start angle and a sweep in
' degrees. Helpers get its end points and move, rotate, print and draw it. Calc_Kreise builds arcs
' and debug geometry from the corners of the first object's outline, and Paint_Test draws them
' with angle markers.
Namespace Calleza
Public Structure Arc

    Public Center As Point4D
    Public Start, Sweep As Double

    Public Sub New(C As Point4D, Start As Double, Sweep As Double)
        Me.Center = C : Me.Start = Start : Me.Sweep = Sweep
    End Sub


    ''' <summary>
    ''' Negative angles get 360 added, then the end is lifted by another 360 if it is below the
    ''' start, so the sweep runs counterclockwise; e.g. Start -90, Ende 0 becomes Start 270, Ende
    ''' 360, Sweep 90.
    ''' </summary>
    Public Sub New(C As Point4D, R As Double, Start As Double, Ende As Double)
        Me.Center = C
        Me.Center.Radius = R

        If Start < 0 Then Start += 360
        If Ende < 0 Then Ende += 360

        If Ende < Start Then Ende += 360
        Me.Start = Start
        Me.Sweep = Ende - Start

        DebugPrint(Start, Ende, Sweep, "", "", "", "", "", "", "", "", "")
    End Sub
    Public Function Copy() As Arc
        Return New Arc(Center, Start, Sweep)
    End Function
End Structure

Public Module ArcTools
    Public ArcTable As New List(Of Arc)

    Public Function StartPoint(B As Arc) As Point4D
        Return Winkel_Abstand(B.Center, B.Start, B.Center.Radius)
    End Function
    Public Function EndPoint(B As Arc) As Point4D
        Return Winkel_Abstand(B.Center, B.Start + B.Sweep, B.Center.Radius)
    End Function

    Public Function Shift(B As Arc, P As Point4D) As Arc
        ' Only X and Y of P move the center; the angles stay.
        Return New Arc(B.Center + New Point4D(P.X, P.Y, 0, 0), B.Start, B.Sweep)
    End Function

    Public Function Rotate(B As Arc, A As Double, C As Point4D) As Arc
        Dim RM = New Rotation2D(A, C)
        ' The center turns about C, and the start angle turns with it by A; the sweep is
        ' unchanged.
        Return New Arc(RM.Rotate(B.Center, True), B.Start + A, B.Sweep)
    End Function

    Public Sub Print(B As Arc, Optional S As String = "")
        DebugPrint("Circle " + S, B.Center.X, B.Center.Y, B.Center.Radius, B.Start, B.Sweep, "", "", "", "", "", "")
    End Sub

    Public Sub Paint(B As Arc, G As Graphics)
        ' GDI+ measures arc angles clockwise, so start and sweep are negated; the bounding square
        ' starts at the top-left corner X-R, Y+R.
        G.DrawArc(Pen_Thick_Blue, X2SS(B.Center.X - B.Center.Radius), Y2SS(B.Center.Y + B.Center.Radius), SCR_Dist(B.Center.Radius * 2), SCR_Dist(B.Center.Radius * 2), CSng(-B.Start), CSng(-B.Sweep))
    End Sub

    Public Sub Paint_Test(G As Graphics)
        If Tutorial_Mode Then Exit Sub
        For Each B In ArcTable
            Paint(B, G)
        Next
        ' Reference markers at 10 units from the origin for the four axis angles, each labelled
        ' with its angle.
        For Each W As Double In {0, 90, 180, 270}
            Draw_K(G, Winkel_Abstand(Nothing, W, 10), 10, Pens.Red)
            Draw_Str(G, Winkel_Abstand(Nothing, W, 10), W, Font_Def, Brushes.Black, Nothing, Nothing)
            G.DrawArc(Pens.Black, X2SS(-10), Y2SS(-10), SCR_Dist(20), SCR_Dist(20), 90, 90)
        Next
    End Sub

    ''' <summary>
    ''' A single pass is made with radius 6. ArcTable is emptied after the pass.
    ''' </summary>
    Public Sub Calc_Kreise()
        Dim R As Double = 5
        While True
            R += 1
            If OBJ.Items.Count > 0 Then
                Dim K = OBJ.Items(0).Outline
                For i = 0 To K.Count - 1
                    ' Corners whose angle lies in the range -179.5 to 1 get an arc of radius R
                    ' around the corner, running between the normals of the incoming and outgoing
                    ' edges, plus offsets of both edges; other corners get only an offset point.
                    If Double_Extensions.I_Range(K.AngleAt(i), -179.5, 1) Then
                        Dim A1 = Winkel(K.PointAt(i - 1), K.PointAt(i)) - 90
                        Dim A2 = Winkel(K.PointAt(i + 1), K.PointAt(i)) + 90
                        Dim B As New Arc(K.PointAt(i), R, A1, A2)
                        ArcTable.Add(B)
                        Debuglines.Add(Offset(K.Line(i - 1), R))
                        Debuglines.Add(Offset(K.Line(i), R))
                    Else
                        Debugpunkte.Add(Offset_3P(K.PointAt(i - 1), K.PointAt(i), K.PointAt(i + 1), R, -1))
                        Debuglines.Add(Offset(K.Line(i), R))
                    End If

                Next
            End If
            ArcTable.Clear()
            Exit While
        End While
    End Sub
End Module
End Namespace
