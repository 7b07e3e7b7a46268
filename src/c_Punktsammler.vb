Namespace Calleza
''' <summary>
''' Snap point picker (PS). Maus_Move turns the mouse position into P, snapped as Modus says: to
''' the nearest drawing end point, intersection or circle centre, to a point on an item's toolpath,
''' or to a whole drawing line (Gerade). Präferenzpunkte win over every other snap.
''' </summary>
Public Class c_Punktsammler

    Public Modus As PointSnap = PointSnap.None
    ''' <summary>
    ''' The picked point; the mouse position itself when nothing was in reach.
    ''' </summary>
    Public P As Point4D
    Public Eingerastet As Boolean = False
    ''' <summary>
    ''' The drawing line picked in the Gerade and Linie modes.
    ''' </summary>
    Public Gerade As New Segment2(Double.MinValue)
    ''' <summary>
    ''' Side of Gerade the last click was on: -1 left of it, 1 right of it (Mausklick).
    ''' </summary>
    Public Dir As Integer = 1
    ''' <summary>
    ''' Points offered for the next pick, e.g. the lead-in directions of Add_Anbindung.
    ''' </summary>
    Public Präferenzpunkte As New List(Of Point4D)
    ''' <summary>
    ''' In manual mode, True while Zwischenkontur leads from TK.Last along the drawing to P; the
    ''' straight rubber band line to P is then not drawn.
    ''' </summary>
    Public Zwischenschritt As Boolean = False
    Public Zwischenkontur As New Contour

    Private Bester_Abstand As Double

    Public Sub AM_Reset()
        Eingerastet = False
        Gerade = New Segment2(Double.MinValue)
        Dir = 1
        Präferenzpunkte.Clear()
        Zwischenschritt = False
        Zwischenkontur = New Contour
    End Sub

    Public Sub Maus_Move(M As Point4D)
        P = M
        Eingerastet = False
        Zwischenschritt = False
        If Modus = PointSnap.None Then Exit Sub

        Bester_Abstand = Double.MaxValue
        For Each Q As Point4D In Präferenzpunkte
            Rasten(M, Q)
        Next
        If Eingerastet Then Exit Sub

        Select Case Modus
            Case PointSnap.Auto
                If DXF.Matrix IsNot Nothing Then Rasten(M, DXF.Matrix.Nearest_Point(M, True))

            Case PointSnap.Intersection
                If DXF.Matrix IsNot Nothing Then Rasten(M, DXF.Matrix.Nearest_Schnittpunkt(M))

            Case PointSnap.Center
                ' A circle is in reach when the mouse is near its centre or near its rim.
                For Each K As _Kreis In DXF.Kreise
                    Dim D As Double = _Punkt.Distance2D(K.Point, M)
                    If Click_OK(Min(D, Math.Abs(D - K.Point.Radius))) AndAlso D < Bester_Abstand Then
                        P = New Point4D(K.Point.X, K.Point.Y, 0, 0)
                        Bester_Abstand = D
                        Eingerastet = True
                    End If
                Next

            Case PointSnap.Toolpath
                For Each I As MachiningItem In OBJ.Items
                    If I.Locked OrElse I.OffsetOutline.Count < 2 Then Continue For
                    If I.OffsetOutline.Bereich.Inside(M, Klicktoleranz_mm()) Then Rasten(M, I.OffsetOutline.Nearest_Coordinate(M))
                Next

            Case PointSnap.Gerade, PointSnap.Linie
                If DXF.Matrix IsNot Nothing Then
                    Dim I As Integer = DXF.Matrix.Nearest_Index(M, True)
                    If I <> -1 AndAlso Click_OK(_Linie.Distance2D(DXF.Lines(I), M)) Then
                        Gerade = DXF.Lines(I)
                        Eingerastet = True
                    End If
                End If
        End Select

        ' Manual contour entry: the way from the last point along the drawing to the snapped point.
        If OM = OperationMode.Manual AndAlso Eingerastet AndAlso TK.Count > 0 AndAlso DXF.Matrix IsNot Nothing Then
            Zwischenkontur = DXF.Matrix.Manuelle_Konturerkennung(TK.Last, P)
            Zwischenschritt = Zwischenkontur.Count > 1
        End If
    End Sub

    ''' <summary>
    ''' Takes Q as P when it is within click distance of M and nearer than the best so far. Only X
    ''' and Y are taken over.
    ''' </summary>
    Private Sub Rasten(M As Point4D, Q As Point4D)
        Dim D As Double = _Punkt.Distance2D(M, Q)
        If Click_OK(D) AndAlso D < Bester_Abstand Then
            P = New Point4D(Q.X, Q.Y, 0, 0)
            Bester_Abstand = D
            Eingerastet = True
        End If
    End Sub

    ''' <summary>
    ''' Snaps like Maus_Move and notes on which side of Gerade the click was.
    ''' </summary>
    Public Sub Mausklick(M As Point4D)
        Maus_Move(M)
        With Gerade
            ' Cross product of the line direction and the click: positive means left of the line.
            Dim C As Double = (.EndPoint.X - .StartPoint.X) * (M.Y - .StartPoint.Y) - (.EndPoint.Y - .StartPoint.Y) * (M.X - .StartPoint.X)
            Dir = PickInt(C > 0, -1, 1)
        End With
    End Sub

    Public Sub Paint(G As Graphics)
        If Modus = PointSnap.None Then Exit Sub
        If Zwischenschritt Then Zwischenkontur.Paint(G, Pen_Thick_Dotted_Blau, False)
        If Not Eingerastet Then Exit Sub
        If Modus = PointSnap.Gerade OrElse Modus = PointSnap.Linie Then
            Draw_L(G, Gerade, Pen_Thick_Green, True)
        Else
            Draw_K(G, P, 10, Pen_Thick_Green)
        End If
    End Sub

End Class
End Namespace
