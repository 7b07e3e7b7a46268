' Turns a bitmap into laser-engraving G-code on a grid of Grid-sized cells. The constructor loads
' the image twice at grid size: a nearest-neighbour copy decides where to burn and a bicubic copy
' gives the shade. Prog first scans the nearest-neighbour image into Segmente, which are runs of
' non-white pixels along rows, columns or diagonals. It then sends each run through Prog_Line,
' either in scan order (Strict) or greedily by the nearest next run, removing runs from the list
' as they are chosen. Coordinates stay in cell units until Move and Move_Fast multiply them by
' Grid.
Namespace Calleza
Public Class c_Laserengraver
    Private Abbild_LQ As c_Byte_BMP
    Private Abbild_HQ As c_Byte_BMP
    Private W As Integer
    Private H As Integer
    Private F As Double
    Private Grid As Double
    Private ACC As Double
    Private P_Min As Double
    Private P_Max As Double
    Private L_Min As Double
    Private L_Max As Double
    Private Richtung As Dir = Dir.Diagonal
    Private Strict As Boolean

    Private Segmente As New List(Of _Linie.Segment2)

    ''' <summary>
    ''' End of the last run chosen by Get_Nearest_Line; its Z carries the scan-line index used to
    ''' weight the next choice.
    ''' </summary>
    Private Last_Pos As _Punkt.Point4D

    Enum Dir As Byte
        X = 0
        Y = 1
        Diagonal = 2
    End Enum

    Public Sub New(Datei As String, W As Double, H As Double, F As Double, Grid As Double, Acc As Double, P_Min As Double, P_Max As Double, L_Min As Double, L_Max As Double, Richtung As Dir, Strict As Boolean)
        Me.F = F
        Me.Grid = Grid
        ' Acceleration distance in cells, at least 2; for example Acc 0.5 with Grid 0.1 gives 5
        ' cells.
        Me.ACC = mathematik.Max(Math.Ceiling(Acc / Grid), 2)
        ' Percent inputs become fractions; Move multiplies power back by 100.
        Me.P_Min = P_Min / 100
        Me.P_Max = P_Max / 100
        Me.L_Min = L_Min / 100
        Me.L_Max = L_Max / 100
        ' Image size in cells; the Integer fields take the rounded quotient.
        Me.W = W / Grid
        Me.H = H / Grid
        Me.Richtung = Richtung
        Me.Strict = Strict

        Abbild_HQ = New c_Byte_BMP(BMP_Copy(BMP_Load_Flip(Datei), Me.W, Me.H, Drawing2D.InterpolationMode.HighQualityBicubic, False), 0)
        Abbild_LQ = New c_Byte_BMP(BMP_Copy(BMP_Load_Flip(Datei), Me.W, Me.H, Drawing2D.InterpolationMode.NearestNeighbor, False), 0)

        ' The outer two columns and rows of the bicubic image are overwritten with the
        ' nearest-neighbour values, so border shading matches the pixels that decided the runs;
        ' this needs W and H of at least 2.
        For X = 0 To Me.W - 1
            For Y As Integer = 0 To 1
                Abbild_HQ.Pixels(X)(Y) = Abbild_LQ.Pixels(X)(Y)
                Abbild_HQ.Pixels(X)(Me.H - Y - 1) = Abbild_LQ.Pixels(X)(Me.H - Y - 1)
            Next
        Next
        For Y As Integer = 0 To Me.H - 1
            For X = 0 To 1
                Abbild_HQ.Pixels(X)(Y) = Abbild_LQ.Pixels(X)(Y)
                Abbild_HQ.Pixels(Me.W - X - 1)(Y) = Abbild_LQ.Pixels(Me.W - X - 1)(Y)
            Next
        Next
    End Sub
    Private Sub Create_Segmente()
        ' A white gap is bridged until the current pixel lies more than m cells from the last dark
        ' pixel; with ACC 2, m is 10.
        Dim m = 5 * ACC
        Dim X = -1
        Dim Y = -1
        ' Versatz counts down once per scan line and is stored as Z of every point, giving each
        ' line its own index; in diagonal mode lines start down the X=0 edge from Y=H-1, then
        ' along the Y=0 edge from X=1.
        Dim Versatz = H
        Do
            Versatz -= 1
            Select Case Richtung
                Case Dir.X
                    Y += 1
                    X = 0
                Case Dir.Y
                    X += 1
                    Y = 0
                Case Dir.Diagonal
                    If Versatz >= 0 Then
                        X = 0
                        Y = Versatz
                    Else
                        X = -Versatz
                        Y = 0
                    End If
            End Select

            ' A line starting at X = W or Y = H means every line has been scanned.
            If X = W OrElse Y = H Then Exit Do

            Dim Segment = False
            Dim S As New _Linie.Segment2()
            Dim Last_Eck As _Punkt.Point4D
            Do
                If Not Segment Then
                    If Abbild_LQ.Pixels(X)(Y) <> 255 Then
                        Segment = True
                        Last_Eck = New _Punkt.Point4D(X, Y, Versatz, 0)
                        S.StartPoint = New _Punkt.Point4D(X, Y, Versatz, 0)
                    End If
                Else
                    If Abbild_LQ.Pixels(X)(Y) = 255 Then
                        ' Example with m 10 on an X line: last dark pixel at X 3, white at X 4 to
                        ' 13 keeps the run open, white at X 14 (distance 11) closes it ending at X
                        ' 3.
                        If _Punkt.Distance2D(Last_Eck, New _Punkt.Point4D(X, Y, 0, 0)) > m Then
                            S.EndPoint = Last_Eck
                            Segmente.Add(S)
                            Segment = False
                        End If
                    Else
                        Last_Eck = New _Punkt.Point4D(X, Y, Versatz, 0)
                    End If
                End If

                Select Case Richtung
                    Case Dir.X
                        X += 1
                    Case Dir.Y
                        Y += 1
                    Case Dir.Diagonal
                        X += 1
                        Y += 1
                End Select

            Loop Until X = W OrElse Y = H
            ' A run still open at the image edge ends at its last dark pixel.
            If Segment Then
                S.EndPoint = Last_Eck
                Segmente.Add(S)
            End If
        Loop
    End Sub
    Private Sub Prog_Line(L As _Linie.Segment2)

        ' One-cell step taken from signs only, so runs must lie on rows, columns or 45° diagonals
        ' as Create_Segmente produces; reversed runs step backward.
        Dim Richtung As New _Punkt.Point4D(Math.Sign(L.EndPoint.X - L.StartPoint.X), Math.Sign(L.EndPoint.Y - L.StartPoint.Y), 0, 0)
        ' Half-cell shift so each pixel is burnt from half a cell before its centre.
        Dim Z_Shift As New _Punkt.Point4D(Richtung.X * 0.5, Richtung.Y * 0.5, 0, 0)
        ' Run-up and run-out: the run extended by ACC cells plus the half cell at each end,
        ' travelled without power around the burn.
        Dim Fast As New _Linie.Segment2(L.StartPoint.X - ACC * Richtung.X - Z_Shift.X, L.StartPoint.Y - ACC * Richtung.Y - Z_Shift.Y, L.EndPoint.X + ACC * Richtung.X + Z_Shift.X, L.EndPoint.Y + ACC * Richtung.Y + Z_Shift.Y)
        Move_Fast(Fast.StartPoint)
        Move(L.StartPoint.X - Z_Shift.X, L.StartPoint.Y - Z_Shift.Y, 0)
        Do
            ' Darkness from the bicubic image: 0 for 255 (white), 1 for 0 (black).
            Dim F = 1 - Abbild_HQ.Pixels(CInt(L.StartPoint.X))(CInt(L.StartPoint.Y)) / 255
            ' Anteil derives power P and burn length from F using the P and L ranges.
            Dim P = Anteil(F, 0, 1, P_Min, P_Max)
            Dim Laenge = Anteil(F, 0, 1, L_Min, L_Max)

            ' Burns Laenge cells from the pixel's leading edge; when F is below 1 an unpowered
            ' move then completes the cell, so lighter pixels get shorter burns.
            Move(L.StartPoint.X + Laenge * Richtung.X - Z_Shift.X, L.StartPoint.Y + Laenge * Richtung.Y - Z_Shift.Y, P)

            If F < 1 Then Move(L.StartPoint.X + Richtung.X - Z_Shift.X, L.StartPoint.Y + Richtung.Y - Z_Shift.Y, 0)

            ' The end pixel is processed before leaving, so StartPoint must reach EndPoint exactly
            ' by unit steps.
            If L.StartPoint = L.EndPoint Then Exit Do
            L.StartPoint += Richtung
        Loop

        Move(Fast.EndPoint.X, Fast.EndPoint.Y, 0)
    End Sub

    Private Function Get_Nearest_Line() As _Linie.Segment2
        Dim Win As New _Linie.Segment2()
        Dim WD As Double = Double.MaxValue
        Dim WP As Integer
        For SP = 0 To Segmente.Count - 1
            Dim S = Segmente(SP)
            ' Cost is distance times one plus the scan-line difference: a run 3 cells away on the
            ' same line costs 3, one 2 cells away on the next line costs 4, so the same line wins.
            Dim Z = Math.Abs(Last_Pos.Z - S.StartPoint.Z) + 1
            If SetIfLower(_Punkt.Distance2D(S.StartPoint, Last_Pos) * Z, WD) Then
                WP = SP
                Win = Segmente(SP)
            End If
            ' A closer end point returns the run reversed so it starts there.
            If SetIfLower(_Punkt.Distance2D(S.EndPoint, Last_Pos) * Z, WD) Then
                WP = SP
                Win = _Linie.Umdrehen(Segmente(SP))
            End If
        Next
        Last_Pos = Win.EndPoint
        ' Prog_Fast calls this only while Segmente is non-empty.
        Segmente.RemoveAt(WP)
        Return Win
    End Function

    Public Sub Prog_Fast()
        Do Until Segmente.Count = 0
            Prog_Line(Get_Nearest_Line)
        Loop
    End Sub
    Private Sub Prog_Strict()
        ' Keeps scan order and direction and leaves Segmente filled.
        For Each S In Segmente
            Prog_Line(S)
        Next
    End Sub
    Public Sub Prog()
        Create_Segmente()
        If Segmente.Count = 0 Then
            Return
        End If
        Gcode.Write_Code_Line("(Calleza Lasergravur)")
        ' Laser on at zero power; each Move sets its own S.
        Gcode.Write_Code_Line("M03 S0")
        ' The nearest-run search starts from the first scanned run.
        Last_Pos = Segmente(0).StartPoint
        If Strict Then
            Prog_Strict()
        Else
            Prog_Fast()
        End If
        Gcode.RapidMove(0, 0, 0)
    End Sub
    Private Sub Move(X As Double, Y As Double, S As Double)
        ' G1 at feed F, with S back in percent.
        Gcode.MoveCore(1, X * Grid, Y * Grid, 0, 0, 0, F, S * 100)
    End Sub
    Private Sub Move_Fast(P As _Punkt.Point4D)
        Gcode.G00_XYZ(P.X * Grid, P.Y * Grid, 0)
    End Sub
End Class
End Namespace
