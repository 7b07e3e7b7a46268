' Turns SVG path data into straight line segments added to a DxfDocument. The constructor walks
' the tokens with the shared cursor IDX and reads numbers relative to it through V, PA and PR. It
' tracks the current point Pos and the last curve control point L_CTRL_P. Curves are flattened by
' sampling in Bezier and arcs by angle steps in Ellipsensegment, and every piece goes through
' Add_L, which emits a line and advances Pos. Each moveto increments the document's Obj_Nr.
Namespace Calleza
Public Class c_SVG_Path
#Region "Regional Variables"
    Private Items As List(Of String)
    Private Pos As New _Punkt.Point4D
    Private L_CTRL_P As _Punkt.Point4D
    Private IDX As Integer = 0
    Private Parent As DxfDocument
#End Region

#Region "Constructor"
    ''' <summary>
    ''' A Nothing or empty string leaves the object with no tokens and no Parent, so no lines are
    ''' added.
    ''' </summary>
    Sub New(S As String, DXF As DxfDocument)
        If (S Is Nothing) Or (S = "") Then Exit Sub
        Dim CMD As String = "M"
        Dim Start_P As New _Punkt.Point4D
        Parent = DXF
        Items = Parent.Split_SVG_Params(S)
        While IDX < Items.Count
            ' A token starting with a non-letter repeats the previous command with new numbers; a
            ' letter token is consumed here, so IDX then points at the first number.
            Dim NCMD As String = Items(IDX)(0)
            If Not Char.IsLetter(NCMD) Then
                NCMD = CMD
            Else : IDX += 1
            End If
            CMD = NCMD
            Select Case NCMD
                Case "M" 'MoveTo
                    Pos = PA(0)
                    ' After a moveto, further coordinate pairs without a letter are lines, so the
                    ' current command becomes L or l.
                    CMD = "L"
                    IDX += 2
                    Parent.Obj_Nr += 1
                    Start_P = Pos
                    L_CTRL_P = Pos
                Case "m"
                    Pos = PR(0)
                    CMD = "l"
                    IDX += 2
                    Parent.Obj_Nr += 1
                    Start_P = Pos
                    L_CTRL_P = Pos
                Case "Z", "z" 'closepath
                    ' Closing adds a line back to the subpath start unless Pos is already there.
                    If XY_Gleich(Start_P, Pos, 0) Then Continue While
                    Add_L(Start_P)
                Case "L" 'Lineto
                    Add_L(PA(0))
                    IDX += 2
                Case "l"
                    Add_L(PR(0))
                    IDX += 2
                Case "H" 'horizontal line
                    Add_L(New _Punkt.Point4D(V(0), Pos.Y, 0, 0))
                    IDX += 1
                Case "h"
                    Add_L(Pos + New _Punkt.Point4D(V(0), 0, 0, 0))
                    IDX += 1
                Case "V" 'vertical line
                    Add_L(New _Punkt.Point4D(Pos.X, V(0), 0, 0))
                    IDX += 1
                Case "v"
                    Add_L(Pos + New _Punkt.Point4D(0, V(0), 0, 0))
                    IDX += 1
                Case "C" 'curveto
                    Bezier(Pos, PA(0), PA(2), PA(4))
                    IDX += 6
                Case "c"
                    Bezier(Pos, PR(0), PR(2), PR(4))
                    IDX += 6
                Case "S" 'shorthand/smooth curveto
                    ' The first control point is the previous control point reflected through Pos,
                    ' which gives a smooth join.
                    Bezier(Pos, _Punkt.Mirror(Pos, L_CTRL_P), PA(0), PA(2))
                    IDX += 4
                Case "s"
                    Bezier(Pos, _Punkt.Mirror(Pos, L_CTRL_P), PR(0), PR(2))
                    IDX += 4
                Case "Q" 'quadratic Bezier curveto
                    ' Quadratic forms pass a point built from Double.MinValue as S, which sends
                    ' Bezier to its quadratic branch.
                    Bezier(Pos, PA(0), PA(2), New _Punkt.Point4D(Double.MinValue))
                    IDX += 4
                Case "q"
                    Bezier(Pos, PR(0), PR(2), New _Punkt.Point4D(Double.MinValue))
                    IDX += 4
                Case "T" 'Smooth quadratic Bezier curveto
                    Bezier(Pos, _Punkt.Mirror(Pos, L_CTRL_P), PA(0), New _Punkt.Point4D(Double.MinValue))
                    IDX += 2
                Case "t"
                    Bezier(Pos, _Punkt.Mirror(Pos, L_CTRL_P), PR(0), New _Punkt.Point4D(Double.MinValue))
                    IDX += 2
                Case "A" 'elliptical arc
                    ' Tokens 3 and 4 are the large-arc and sweep flags, and tokens 5 and 6 are the
                    ' end point.
                    Ellipsensegment(V(0), V(1), V(2), V(3).IsOne, V(4).IsOne, PA(5))
                    IDX += 7
                Case "a"
                    Ellipsensegment(V(0), V(1), V(2), V(3).IsOne, V(4).IsOne, PR(5))
                    IDX += 7
                Case Else
                    ' Any other letter stops parsing; segments already added remain.
                    DebugPrint("Unknown SVG Element", NCMD, "", "", "", "", "", "", "", "", "", "")
                    Exit Sub
            End Select
        End While
    End Sub
#End Region

#Region "Coordinate Generators"
    Private Function V(I As Integer) As Double
        If IDX + I >= Items.Count Then Return 0
        Return ParseValue(Items(IDX + I))
    End Function
    Private Function PA(I As Integer) As _Punkt.Point4D
        Return New _Punkt.Point4D(V(I), V(I + 1), 0, 0)
    End Function
    Private Function PR(I As Integer) As _Punkt.Point4D
        Return Pos + PA(I)
    End Function

    ''' <summary>
    ''' Zero-length steps are dropped, and Pos advances only when a line is actually added.
    ''' </summary>
    Private Sub Add_L(P As _Punkt.Point4D)
        If _Punkt.SquaredDistance2D(Pos, P) > 0 Then
            Parent.Add_Line(Pos, P)
            Pos = P
        End If
    End Sub
    Private Sub Add_K(K As Contour)
        Dim II As Integer
        For II = 0 To (K.Count - 1)
            Add_L(K.Points(II))
        Next
    End Sub

    Public Sub Bezier(P As _Punkt.Point4D, Q As _Punkt.Point4D, R As _Punkt.Point4D, S As _Punkt.Point4D)
        ' A defined S selects the cubic formula over P, Q, R, S; otherwise the quadratic one over
        ' P, Q, R is used. The control point kept for later S, s, T and t commands is R or Q
        ' accordingly.
        Dim DEF As Boolean = _Punkt.IsDefined(S)
        Dim N As Double = 0.2
        If DEF Then L_CTRL_P = R Else L_CTRL_P = Q
        Dim K As Contour
        ' Samples with step N, starting at 0.2 and dividing by 1.5 while Krümmung_Lokal exceeds
        ' 0.01 (0.2, 0.133, 0.089 ...). A curve shorter than 0.2 with middle curvature below 0.01
        ' becomes one line to its end.
        While True
            K = New Contour(Pos)
            'Calc new Points
            For Each I In Verteilen(0, 1, N, False, True)
                If DEF Then K.Add(New _Punkt.Point4D((1 - I) ^ 3 * P.X + 3 * (1 - I) ^ 2 * I * Q.X + 3 * (1 - I) * I ^ 2 * R.X + I ^ 3 * S.X, (1 - I) ^ 3 * P.Y + 3 * (1 - I) ^ 2 * I * Q.Y + 3 * (1 - I) * I ^ 2 * R.Y + I ^ 3 * S.Y, 0, 0))
                If DEF = False Then K.Add(New _Punkt.Point4D((1 - I) ^ 2 * P.X + 2 * I * (1 - I) * Q.X + I ^ 2 * R.X, (1 - I) ^ 2 * P.Y + 2 * I * (1 - I) * Q.Y + I ^ 2 * R.Y, 0, 0))
            Next
            If K.Länge < 0.2 AndAlso K.Krümmung_Mitte < 0.01 Then
                Add_L(K.Last)
                Exit Sub
            End If
            If K.Krümmung_Lokal(0.01) > 0.01 Then
                N /= 1.5
                Continue While
            End If
            Exit While
        End While
        Add_K(K)
    End Sub

    Private Sub Ellipsensegment(RX As Double, RY As Double, A As Double, Large_Arc As Boolean, Sweep As Boolean, P As _Punkt.Point4D)
        ' Any exception drops the rest of the arc silently, and segments already added stay.
        Try
            Dim x1 As Double
            Dim y1 As Double
            Dim x2 As Double
            Dim y2 As Double
            ' Radius signs are ignored, and a zero radius turns the arc into a straight line to P.
            RX = Math.Abs(RX)
            RY = Math.Abs(RY)
            If RX = 0 OrElse RY = 0 Then
                Add_L(P)
                Exit Sub
            End If
            ' Half the start-minus-end vector, rotated by -A into the ellipse's own axes.
            x1 = (Pos.X - P.X) / 2 'OX Radius
            y1 = (Pos.Y - P.Y) / 2 'OY Radius

            x2 = Cos(A) * x1 + Sin(A) * y1
            y2 = -Sin(A) * x1 + Cos(A) * y1

            Dim rx_2 As Double = RX * RX
            Dim ry_2 As Double = RY * RY
            Dim x2_2 As Double = x2 * x2
            Dim y2_2 As Double = y2 * y2

            Dim r As Double
            r = x2_2 / rx_2 + y2_2 / ry_2
            ' If the radii cannot span both ends, r > 1 and both are scaled by sqrt(r); for
            ' example, r = 4 doubles them.
            If r > 1 Then
                RX = Math.Abs(Math.Sqrt(r) * RX)
                RY = Math.Abs(Math.Sqrt(r) * RY)
                rx_2 = RX * RX
                ry_2 = RY * RY
            End If

            Dim _ir As Double
            ' The sign picks which of the two possible centers is used. A NaN coefficient, such as
            ' from a slightly negative value under the root after enlarging the radii, becomes 0
            ' and puts the center at the chord midpoint.
            If Large_Arc = Sweep Then _ir = -1 Else _ir = 1
            Dim coef As Double = _ir * Math.Sqrt((rx_2 * ry_2 - rx_2 * y2_2 - ry_2 * x2_2) / (rx_2 * y2_2 + ry_2 * x2_2))
            If Double.IsNaN(coef) Then coef = 0
            Dim cx1 As Double = coef * (RX * y2 / RY)
            Dim cy1 As Double = coef * -(RY * x2 / RX)

            Dim sx2 As Double = (Pos.X + P.X) / 2
            Dim sy2 As Double = (Pos.Y + P.Y) / 2
            Dim cx As Double = sx2 + (Cos(A) * cx1 - Sin(A) * cy1)
            Dim cy As Double = sy2 + (Sin(A) * cx1 + Cos(A) * cy1)

            'Start angle
            Dim ux As Double = (x2 - cx1) / RX
            Dim uy As Double = (y2 - cy1) / RY
            Dim vx As Double = (-x2 - cx1) / RX
            Dim vy As Double = (-y2 - cy1) / RY
            ' The start angle comes from the unit vector to the start point, signed by its y. The
            ' sweep is the angle to the end vector, signed by their cross product.
            Dim n As Double = Math.Sqrt(ux * ux + uy * uy)
            Dim p2 As Double = ux

            If uy < 0 Then _ir = -1 Else _ir = 1
            Dim newa1 As Double = _ir * Acos(p2 / n)

            'Sweep angle
            n = Math.Sqrt((ux * ux + uy * uy) * (vx * vx + vy * vy))
            p2 = ux * vx + uy * vy
            If ux * vy - uy * vx < 0 Then
                _ir = -1
            Else
                _ir = 1
            End If
            Dim newad As Double = _ir * Acos(p2 / n)

            ' The sweep flag fixes the direction: without it the sweep is made negative, with it
            ' positive, by moving it 360 around. Mod 360 then keeps both angles within plus or
            ' minus 360.
            If (Not Sweep) And (newad > 0) Then newad -= 360
            If Sweep And (newad < 0) Then newad += 360

            newad = newad Mod 360
            newa1 = newa1 Mod 360

            Dim C As New _Punkt.Point4D(cx, cy, 0, 0)
            Dim RM As New Rotation2D(A, C)

            Dim PL As New List(Of _Punkt.Point4D)
            ' Points on the untilted ellipse about C are generated in steps of 1 in angle and
            ' turned with a Rotation2D built from A and C. The exact end angle is appended last.
            For R = newa1 To newa1 + newad Step Math.Sign(newad)
                PL.Add((RM.Rotate(C + New _Punkt.Point4D(Cos(R) * RX, Sin(R) * RY, 0, 0), True)))
            Next
            PL.Add(RM.Rotate(C + New _Punkt.Point4D(Cos(newa1 + newad) * RX, Sin(newa1 + newad) * RY, 0, 0), True))

            ' The whole list is shifted so its first point lands exactly on Pos, which absorbs
            ' rounding in the computed center.
            Dim DX As Double = (Pos.X - PL(0).X)
            Dim DY As Double = (Pos.Y - PL(0).Y)

            For Each QQ In PL
                Add_L(New _Punkt.Point4D(QQ.X + DX, QQ.Y + DY, 0, 0))
            Next
        Catch ex As Exception
        End Try
    End Sub
#End Region

End Class
End Namespace
