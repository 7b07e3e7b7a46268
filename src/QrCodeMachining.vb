' Turns a bitmap of a QR code into machining items in the global OBJ list. The constructor loads
' the image and rejects it unless it is almost purely black and white. It then finds the symbol's
' bounding box, takes the module size from the finder pattern at its X_Min/Y_Min corner, checks
' the two timing lines, and records how many OBJ items and DXF lines already existed. Update
' stores new parameters and calls Calc, which reloads the image, deletes everything added since
' that baseline and rebuilds items for the chosen mode: drills, engraved strokes, rectangular
' pockets or two diagonal carve passes. Get_Px samples a module centre and Clear_Px marks it
' light, so Engrave and Pocket consume 3x3 blocks only once.
Imports Calleza
Namespace Calleza
Public Class QrCodeMachining
    ''' <summary>
    ''' Mode through Invert are the parameters Calc works from, with Overlap a percentage. Calc
    ''' overwrites Size in Drill and Engrave, and raises Size and Overlap in Pocket, so after a run
    ''' they hold the values actually used.
    ''' </summary>
    Public Mode As e_QR_Mode = e_QR_Mode.Drill
    Public Size As Double = 1
    Public Overlap As Double = 0
    Public Depth As Double = 1
    Public Invert As Boolean
    ''' <summary>
    ''' Set only after the constructor passed every check; it stays False when a check exits early
    ''' or an exception is thrown.
    ''' </summary>
    Public IsQrCode As Boolean = False
    Private BMP As c_Byte_BMP
    ''' <summary>
    ''' The bounds start at opposite extremes so the first dark pixel sets them; together they give
    ''' the pixel bounding box of everything darker than 10.
    ''' </summary>
    Public X_Min As Integer = Integer.MaxValue
    Public X_Max As Integer = Integer.MinValue
    Public Y_Min As Integer = Integer.MaxValue
    Public Y_Max As Integer = Integer.MinValue
    ''' <summary>
    ''' Grid is the module edge length in pixels, and Cells is the number of modules per side.
    ''' </summary>
    Public Grid As Double = 0
    Public Cells As Integer = 0
    ''' <summary>
    ''' These hold the counts of OBJ items and DXF lines when the constructor finished. Calc cuts
    ''' both back to them, so repeated runs replace earlier results instead of piling them up.
    ''' </summary>
    Private OBJ_Items As Integer = 0
    Private DRW_Items As Integer = 0
    Private Datei As String = ""
    Sub New(D As String)
        Try
            Datei = D
            BMP = New c_Byte_BMP(BMP_Load_Flip(Datei), 2)

            Dim C_1 As Integer = 0
            Dim C_2 As Integer = 0

            ' Near-black and near-white pixels go into C_1 and all intermediate greys into C_2. If
            ' the greys exceed 10% of the extreme pixels, the image is rejected; e.g. 10000
            ' extreme pixels allow at most 1000 greys.
            For Y As Integer = 0 To BMP.Height - 1
                For X = 0 To BMP.Width - 1
                    If BMP.Pixels(X)(Y) < 10 OrElse BMP.Pixels(X)(Y) > 245 Then
                        C_1 += 1
                    Else
                        C_2 += 1
                    End If
                Next
            Next

            If C_2 > C_1 * 0.1 Then Exit Sub
            For Y As Integer = 0 To BMP.Height - 1
                For X = 0 To BMP.Width - 1
                    If BMP.Pixels(X)(Y) < 10 Then
                        SetLowerIf(X_Min, X)
                        SetLowerIf(Y_Min, Y)
                        IntHelpers.SetHigher(X_Max, X)
                        IntHelpers.SetHigher(Y_Max, Y)
                    End If
                Next
            Next
            ' Walks right along the row two pixels inside the top of the box until three white
            ' pixels in a row appear, which marks the end of the 7-module finder pattern. E.g.
            ' X_Min = 10 and a first white triple at X = 80 give Grid = 70 / 7 = 10 pixels.
            For X As Integer = X_Min + 2 To BMP.Width - 1
                If BMP.Pixels(X)(Y_Min + 2) > 245 AndAlso BMP.Pixels(X + 1)(Y_Min + 2) > 245 AndAlso BMP.Pixels(X + 2)(Y_Min + 2) > 245 Then
                    Grid = (X - X_Min) / 7
                    Exit For
                End If
            Next

            ' Assigning the Double quotient to an Integer rounds it: with X_Max = 259 and Grid =
            ' 10, 249 / 10 = 24.9 gives 25 cells.
            Cells = ((X_Max - X_Min) / Grid)

            'Clock Syncro Line
            For C = 0 To Cells - 1
                ' For module index C, the expected colour is dark inside the 7 finder modules at
                ' either end and on even indices; samples are taken at module centres in row Cells
                ' - 7 and column 6. Comparing "expected dark" with "sample light" (above 50) makes
                ' any equal pair a mismatch, which exits with IsQrCode still False.
                If (C < 7 OrElse C > Cells - 1 - 7 OrElse C Mod 2 = 0) = (BMP.Pixels(X_Min + (C + 0.5) * Grid)(Y_Min + (Cells - 7 + 0.5) * Grid) > 50) Then
                    DebugPrint(C, "X Sync wrong")
                    Exit Sub
                End If
                If (C < 7 OrElse C > Cells - 1 - 7 OrElse C Mod 2 = 0) = (BMP.Pixels(X_Min + 6.5 * Grid)(Y_Min + (C + 0.5) * Grid) > 50) Then
                    DebugPrint(C, "Y Sync wrong")
                    Exit Sub
                End If
            Next

            IsQrCode = True
            DebugPrint("QR Code Grid", Grid, "Cells", Cells)

            ' Items that Calc adds later lie beyond these counts.
            OBJ_Items = OBJ.Items.Count
            DRW_Items = DXF.C_Lines
        Catch ex As Exception
        End Try
    End Sub
    ''' <summary>
    ''' Reports whether module (IX, IY) is dark by sampling its centre pixel, where values under 50
    ''' count as dark, and Invert flips the answer. Points outside the bitmap return False before
    ''' Invert is applied, so they read light either way. E.g. Grid 10, X_Min 10 and IX 2 sample X =
    ''' 10 + 2.5 * 10 = 35.
    ''' </summary>
    Private Function Get_Px(IX As Integer, IY As Integer) As Boolean
        Dim X As Integer = X_Min + (IX + 0.5) * Grid
        Dim Y As Integer = Y_Min + (IY + 0.5) * Grid
        If IntHelpers.I_Range(X, 0, BMP.Width - 1) AndAlso IntHelpers.I_Range(Y, 0, BMP.Height - 1) Then
            Get_Px = BMP.Pixels(X)(Y) < 50
        Else
            Get_Px = False : Exit Function
        End If
        If Invert Then Get_Px = Not Get_Px
    End Function
    ''' <summary>
    ''' Writes 255 into a module's centre pixel so later Get_Px calls see it as light, which keeps
    ''' modules already covered by a 3x3 block from being processed again. Calc reloads the bitmap
    ''' first, so these marks last only one run.
    ''' </summary>
    Private Sub Clear_Px(IX As Integer, IY As Integer)
        Dim X As Integer = X_Min + (IX + 0.5) * Grid
        Dim Y As Integer = Y_Min + (IY + 0.5) * Grid
        If IntHelpers.I_Range(X, 0, BMP.Width - 1) OrElse IntHelpers.O_Range(Y, 0, BMP.Height - 1) Then
            BMP.Pixels(X)(Y) = &HFF
        End If
    End Sub
    ''' <summary>
    ''' Stores new parameters and rebuilds the items at once through Calc.
    ''' </summary>
    Sub Update(Mode As e_QR_Mode,
               Size As Double,
               Overlap As Double,
               Depth As Double,
               Invert As Boolean)
        Me.Mode = Mode
        Me.Size = Size
        Me.Overlap = Overlap
        Me.Depth = Depth
        Me.Invert = Invert
        Calc()
    End Sub
    ''' <summary>
    ''' Rebuilds all items from scratch; every position derives from Grid and Cells as set by the
    ''' constructor.
    ''' </summary>
    Sub Calc()
        ' Reloading discards the modules cleared by the previous run.
        BMP = New c_Byte_BMP(BMP_Load_Flip(Datei), 2)
        DXF.C_Lines = DRW_Items
        ' Removes only items appended after the constructor's baseline; Max keeps the count from
        ' going negative.
        OBJ.Items.RemoveRange(OBJ_Items, mathematik.Max(OBJ.Items.Count - OBJ_Items, 0))
        OBJ.Deselect_All()

        ' build_Size is the width one tool pass covers: the tool diameter, or, for Fase and Gravur
        ' tools in Drill or Engrave mode, twice what T_Z2R returns at Depth.
        Dim build_Size As Double = Tool_Wrapper.T_D(TLS.Tool)
        If Enum_Extensions.Contains(Tool_Wrapper.T_Typ(TLS.Tool, False), ToolType.Fase, ToolType.Gravur) AndAlso Enum_Extensions.Contains(Mode, e_QR_Mode.Drill, e_QR_Mode.Engrave) Then
            build_Size = Tool_Wrapper.T_Z2R(TLS.Tool, Depth) * 2
        End If
        ' With build_Size 2 and Overlap 20, Pitch2 = 0.8 and Pitch = 1.6 between module centres.
        Dim Pitch2 As Double = (100 - Overlap) / 100
        Dim Pitch As Double = build_Size * Pitch2
        Dim XY As _Punkt.Point4D = Nullpunkt - New _Punkt.Point4D(Size / 2)
        ' In Drill and Engrave, the outer size follows from the tool instead of the Size
        ' parameter; e.g. 25 cells, Pitch 1.6 and build_Size 2 give Size = 24 * 1.6 + 2 = 40.4. XY
        ' becomes the position of module (0, 0).
        If Enum_Extensions.Contains(Mode, e_QR_Mode.Drill, e_QR_Mode.Engrave) Then
            Size = (Cells - 1) * Pitch + build_Size
            XY = Nullpunkt - New _Punkt.Point4D(Size / 2 - Pitch / 2)
        End If
        ' One new Machining_ID is shared by every hole of Drill mode.
        Dim MID As Integer = OBJ.Max_Machining_ID + 1

        If Mode = e_QR_Mode.Drill Then
            For Y As Integer = 0 To Cells - 1
                ' Columns come in the order Toggle_Von_Bis yields for row Y, and each dark module
                ' becomes one drill at XY plus its grid offset times Pitch.
                For Each X In Toggle_Von_Bis(0, Cells - 1, Y)
                    If Get_Px(X, Y) Then
                        OBJ.Items.Add(New MachiningItem(ContourKind.Drill, New Contour(XY + New _Punkt.Point4D(X * Pitch, Y * Pitch, 0, 0)), True, 0, False, False, "", Double.MinValue, "") With {.Machining_ID = MID})
                    End If
                Next
            Next
        ElseIf Enum_Extensions.Contains(Mode, e_QR_Mode.Engrave, e_QR_Mode.Pocket) Then
            If Mode = e_QR_Mode.Pocket Then
                ' Pocket keeps the Size parameter but raises it to at least 1.5 tool widths per
                ' cell, then recomputes the pitch. E.g. 25 cells, build_Size 2 and Size 50 raise
                ' Size to 75; with Overlap 20, Pitch = (75 - 3 * 0.2) / 25 = 2.976.
                RaiseToAtLeast(Size, Cells * build_Size * 1.5)
                RaiseToAtLeast(Overlap, 0)
                Pitch = (Size - Size / Cells * Overlap / 100) / Cells
                XY = Nullpunkt - New _Punkt.Point4D(Size / 2 - Pitch / 2)
            End If
            ' Shapes are collected in module coordinates and scaled and shifted only at the end.
            Dim TMP_KST As New List(Of Contour)
            For Y As Integer = 0 To Cells - 1
                For X As Integer = 0 To Cells - 1
                    If Get_Px(X, Y) Then
                        ' A dark 3x3 block starting at (X, Y) is taken as one unit only when the
                        ' rows directly above and below it, from one column left to one column
                        ' right of it, are light.
                        Dim Clear_Area As Boolean = True
                        For OX As Integer = -1 To 3 'X
                            For Each OY In {-1, 3}
                                If Get_Px(X + OX, Y + OY) Then Clear_Area = False
                            Next
                        Next
                        For OX As Integer = 0 To 2  'X 3x3
                            For OY As Integer = 0 To 2
                                If Not Get_Px(X + OX, Y + OY) Then Clear_Area = False
                            Next
                        Next
                        ' Clearing the nine modules stops them from starting further blocks, runs
                        ' or drills. Pocket stores just two opposite corners, while Engrave stores
                        ' the square outline followed by a stroke down the middle column.
                        If Clear_Area Then
                            For OX As Integer = 0 To 2
                                For OY As Integer = 0 To 2
                                    Clear_Px(X + OX, Y + OY)
                                Next
                            Next
                            If Mode = e_QR_Mode.Pocket Then
                                TMP_KST.Add(New Contour({New _Punkt.Point4D(X, Y, 0, 0), New _Punkt.Point4D(X + 2, Y + 2, 0, 0)}))
                            Else
                                TMP_KST.Add(New Contour({New _Punkt.Point4D(X, Y, 0, 0), New _Punkt.Point4D(X + 2, Y, 0, 0), New _Punkt.Point4D(X + 2, Y + 2, 0, 0), New _Punkt.Point4D(X, Y + 2, 0, 0), New _Punkt.Point4D(X, Y, 0, 0), New _Punkt.Point4D(X + 1, Y, 0, 0), New _Punkt.Point4D(X + 1, Y + 2, 0, 0)}))
                            End If
                        Else
                            ' For a dark module with no dark orthogonal neighbour, Pocket keeps a
                            ' one-point shape that becomes a square later, and Engrave drills it
                            ' directly.
                            If Not Get_Px(X - 1, Y) AndAlso Not Get_Px(X, Y - 1) AndAlso Not Get_Px(X + 1, Y) AndAlso Not Get_Px(X, Y + 1) Then
                                If Mode = e_QR_Mode.Pocket Then
                                    TMP_KST.Add(New Contour({New _Punkt.Point4D(X, Y, 0, 0), New _Punkt.Point4D(X, Y, 0, 0)}))
                                Else
                                    OBJ.Items.Add(New MachiningItem(ContourKind.Drill, New Contour(XY + New _Punkt.Point4D(X * Pitch, Y * Pitch, 0, 0)), True, 0, False, False, "", Double.MinValue, ""))
                                End If
                            Else
                                ' A module that starts a horizontal run (light on the left, dark
                                ' on the right) gets one segment to the last dark module of the
                                ' run.
                                If Not Get_Px(X - 1, Y) AndAlso Get_Px(X + 1, Y) Then
                                    For XX As Integer = X To Cells - 1
                                        If Not Get_Px(XX + 1, Y) Then
                                            TMP_KST.Add(New Contour({New _Punkt.Point4D(X, Y, 0, 0), New _Punkt.Point4D(XX, Y, 0, 0)}))
                                            Exit For
                                        End If
                                    Next
                                End If
                                ' Square stays True only while every module of the vertical run
                                ' has dark modules on both sides. Such a run is skipped because
                                ' the horizontal segments of its rows already pass through each of
                                ' its modules.
                                If Not Get_Px(X, Y - 1) AndAlso Get_Px(X, Y + 1) Then
                                    Dim Square As Boolean = True
                                    For YY As Integer = Y To Cells - 1
                                        If Get_Px(X, YY) Then
                                            If Not Get_Px(X - 1, YY) OrElse Not Get_Px(X + 1, YY) Then
                                                Square = False
                                            End If
                                        End If
                                        If Not Get_Px(X, YY + 1) Then
                                            If Square Then Exit For
                                            TMP_KST.Add(New Contour({New _Punkt.Point4D(X, Y, 0, 0), New _Punkt.Point4D(X, YY, 0, 0)}))
                                            Exit For
                                        End If
                                    Next
                                End If
                            End If
                        End If
                    End If
                Next
            Next
            If Mode = e_QR_Mode.Pocket Then
                For Each TMP_K In TMP_KST
                    ' Each shape becomes a closed rectangle from its first to its last point,
                    ' grown by 0.5 / Pitch2 module on every side. With Pitch2 0.8 that is 0.625,
                    ' so a single module at X = 3 spans 2.375 to 3.625 before scaling by Pitch.
                    Dim TK2 As New Contour({New _Punkt.Point4D((TMP_K.First.X - 0.5 / Pitch2) * Pitch,
                                                     (TMP_K.First.Y - 0.5 / Pitch2) * Pitch, 0, 0),
                                                    New _Punkt.Point4D((TMP_K.Last.X + 0.5 / Pitch2) * Pitch,
                                                    (TMP_K.First.Y - 0.5 / Pitch2) * Pitch, 0, 0),
                                                    New _Punkt.Point4D((TMP_K.Last.X + 0.5 / Pitch2) * Pitch,
                                                     (TMP_K.Last.Y + 0.5 / Pitch2) * Pitch, 0, 0),
                                                     New _Punkt.Point4D((TMP_K.First.X - 0.5 / Pitch2) * Pitch,
                                                     (TMP_K.Last.Y + 0.5 / Pitch2) * Pitch, 0, 0),
                                                     New _Punkt.Point4D((TMP_K.First.X - 0.5 / Pitch2) * Pitch,
                                                     (TMP_K.First.Y - 0.5 / Pitch2) * Pitch, 0, 0)})
                    TK2.T_Shift(XY.X, XY.Y)
                    OBJ.Items.Add(New MachiningItem(ContourKind.Hole, TK2, True, 0, False, True, "", Double.MinValue, ""))
                Next
            ElseIf Mode = e_QR_Mode.Engrave Then
                Dim TMP_KST2 As New List(Of Contour)
                ' The last remaining stroke starts a chain, then any stroke whose end point equals
                ' either end of the chain is appended, after Umdrehen or Umdrehen_Me where the
                ' matching ends require it. GoTo NWS restarts the search after each removal
                ' because the indices have shifted. When nothing fits, Exit Do starts the next
                ' chain until all strokes are used.
                Do
                    TMP_KST2.Add(TMP_KST.Last)
                    TMP_KST.Remove(TMP_KST.Last)
NWS:                Do While TMP_KST.Count
                        For I = 0 To TMP_KST.Count - 1
                            If TMP_KST(I).First = TMP_KST2.Last.Last Then
                                TMP_KST2.Last.Add(TMP_KST(I))
                                TMP_KST.RemoveAt(I) : GoTo NWS
                            ElseIf TMP_KST(I).Last = TMP_KST2.Last.Last Then
                                TMP_KST2.Last.Add(TMP_KST(I).Umdrehen)
                                TMP_KST.RemoveAt(I) : GoTo NWS
                            ElseIf TMP_KST(I).First = TMP_KST2.Last.First Then
                                TMP_KST2.Last.Umdrehen_Me()
                                TMP_KST2.Last.Add(TMP_KST(I))
                                TMP_KST.RemoveAt(I) : GoTo NWS
                            ElseIf TMP_KST(I).Last = TMP_KST2.Last.First Then
                                TMP_KST2.Last.Umdrehen_Me()
                                TMP_KST2.Last.Add(TMP_KST(I).Umdrehen)
                                TMP_KST.RemoveAt(I) : GoTo NWS
                            End If
                        Next
                        Exit Do
                    Loop
                Loop While TMP_KST.Count
                For Each TMP_K In TMP_KST2
                    ' Strokes are in module units, so scaling by Pitch and shifting by XY gives
                    ' their final positions.
                    TMP_K.T_Scale(Pitch, Nothing)
                    TMP_K.T_Shift(XY.X, XY.Y)
                    OBJ.Items.Add(New MachiningItem(ContourKind.Engraving, TMP_K, True, 0, False, False, "", Double.MinValue, ""))
                Next
            End If
        ElseIf Mode = e_QR_Mode.Carve Then
            ' E.g. Size 50, 25 cells and Overlap 10 give Overlap_Mm = 0.2, Pitch = 49.8 / 25 =
            ' 1.992 and R = 1 + 0.2 = 1.2.
            Dim Overlap_Mm As Double = Size / Cells * (Overlap / 100)
            Pitch = (Size - Overlap_Mm) / Cells
            XY = Nullpunkt - New _Punkt.Point4D(Size / 2 - Pitch / 2)
            Dim R = Size / Cells / 2 + Overlap_Mm
            Dim K As New Contour
            Dim myX As Integer = 0
            Dim myY As Integer = 0
            Dim myDX As Integer = 1
            Dim myDY As Integer = -1
            ' Visits every module in a diagonal zigzag from (0, 0) to (Cells - 1, Cells - 1),
            ' adding the module centre flagged with radius 1 plus points half a module before and
            ' after it. On an edge, the walk steps one module along the edge, reverses and adds
            ' the new module's points; elsewhere Always_Move steps diagonally. E.g. (0, 0) heading
            ' (1, -1) steps to (1, 0), turns to (-1, 1) and moves to (0, 1).
            Do
                K.Add(New _Punkt.Point4D(myX - myDX * 0.5, myY - myDY * 0.5, 0, 0))
                K.Add(New _Punkt.Point4D(myX, myY, 0, 1))
                K.Add(New _Punkt.Point4D(myX + myDX * 0.5, myY + myDY * 0.5, 0, 0))
                If myY = 0 AndAlso myX = Cells - 1 Then
                    myY += 1
                ElseIf myX = 0 AndAlso myY = Cells - 1 Then
                    myX += 1
                ElseIf myY = 0 Then
                    myX += 1
                ElseIf myX = 0 Then
                    myY += 1
                ElseIf myY = Cells - 1 Then
                    myX += 1
                ElseIf myX = Cells - 1 Then
                    myY += 1
                Else
                    GoTo Always_Move
                End If
                myDX *= -1 : myDY *= -1
                K.Add(New _Punkt.Point4D(myX - myDX * 0.5, myY - myDY * 0.5, 0, 0))
                K.Add(New _Punkt.Point4D(myX, myY, 0, 1))
                K.Add(New _Punkt.Point4D(myX + myDX * 0.5, myY + myDY * 0.5, 0, 0))
                If myX = Cells - 1 AndAlso myY = Cells - 1 Then Exit Do
Always_Move:    myX += myDX : myY += myDY
            Loop
            ' Consecutive visits share half-step points, e.g. (0.5, 0.5) after the turn at (1, 0)
            ' and again on arriving at (0, 1); Kill_Doubles is applied to these.
            K.Kill_Doubles()

            Dim K2 As Contour = K.Copy(False, False)
            ' K2 is K mirrored about x = (Cells - 1) / 2, so the second pass crosses the grid
            ' along the other diagonal.
            K2.T_Mirror(-1, 1, New _Punkt.Point4D((Cells - 1) / 2, 0, 0, 0))

            For Each KT As Contour In {K, K2}
                For I = 0 To KT.Count - 1
                    ' Centres of dark modules get +R, and all other points get -R; the coordinates
                    ' are then converted from modules by multiplying by Pitch.
                    If KT.Points(I).Radius = 1 Then
                        If Get_Px(KT.Points(I).X, KT.Points(I).Y) Then
                            KT.Points(I).Radius = R
                        Else
                            KT.Points(I).Radius = -R
                        End If
                    Else
                        KT.Points(I).Radius = -R
                    End If
                    KT.Points(I).X *= Pitch
                    KT.Points(I).Y *= Pitch
                Next

                ' End points, and negative points next to a positive one, are set to 0, and each 0
                ' then becomes Overlap_Mm, so only points away from dark modules keep -R.
                If KT.Points(1).Radius > 0 Then KT.Points(0).Radius = 0
                If KT.Points(KT.Count - 2).Radius > 0 Then KT.Points(KT.Count - 1).Radius = 0

                For I = 1 To KT.Count - 2
                    If KT.Points(I).Radius < 0 Then
                        If KT.Points(I - 1).Radius > 0 OrElse KT.Points(I + 1).Radius > 0 Then
                            KT.Points(I).Radius = 0
                        End If
                    End If
                Next
                For I = 0 To KT.Count - 1
                    If KT.Points(I).Radius = 0 Then
                        KT.Points(I).Radius = Overlap_Mm
                    End If
                Next

                KT.T_Shift(XY.X, XY.Y)
            Next
            OBJ.Items.Add(New MachiningItem(ContourKind.Carve, K, True, 0, True, False, "", Double.MinValue, "") With {.Carve_Locked = True})
            OBJ.Items.Add(New MachiningItem(ContourKind.Carve, K2, True, 0, True, False, "", Double.MinValue, "") With {.Carve_Locked = True})
        End If

        If PM Then
            PM = PathMode.DXF
            AM_Start(MachiningMode.Selektieren)
            mw.Anzeige_Skalieren()
        End If
        ' GRP_Selected runs in every mode; outside Carve, each item in OBJ.SEL_Items then gets
        ' Depth as Tiefe_Soll.
        GRP_Selected()
        If Mode <> e_QR_Mode.Carve Then
            For Each I In OBJ.SEL_Items
                I.Tiefe_Soll = Depth
            Next
        End If
    End Sub
End Class
End Namespace
