' Indexes the line segments of a DXF document into a Size by Size grid laid over the document's
' Bereich, so that spatial queries only visit nearby cells instead of every line. The constructor
' derives the grid origin and cell sizes and then calls Update_All, which fills LineCells with
' indices into DXF.Lines; every query turns coordinates into cells through CellX and CellY, which
' clamp to the grid edges. Get_I caches its last answer by cell and range, and Update_All clears
' that cache, so it has to be rerun after the lines change. On this lookup sit nearest-object
' searches, a branch-growing contour tracer between two points, a continuation finder that marks
' lines Used, and region queries by contour or radius.
Namespace Calleza
Public Class c_DXF_Matrix
    ''' <summary>
    ''' Cells per axis; the constructor divides the area by it, and every grid array and clamp uses
    ''' Size - 1 as its highest index.
    ''' </summary>
    Public Size As Int32 = 200

    ''' <summary>
    ''' LineCells(X)(Y) lists the indices of the DXF lines that pass near the center of cell X, Y;
    ''' one line index usually sits in several cells.
    ''' </summary>
    Public LineCells As List(Of Int32)()()
    ''' <summary>
    ''' RX and RY are the cell width and height, and MX and MY are the lower-left corner of the
    ''' area, so cell X spans MX + X*RX to MX + (X+1)*RX.
    ''' </summary>
    Private RX, RY, MX, MY As Double

    Private DXF As DxfDocument

    Public Function Cellsize() As Double
        Return Min(RX, RY)
    End Function

    ''' <summary>
    ''' Cache of Get_I's last cell, range and result; the LU_ fields do the same for Get_I_Unique.
    ''' Int32.MinValue cannot equal a clamped cell index, so the first call always rebuilds.
    ''' </summary>
    Private L_IX As Int32 = Int32.MinValue
    Private L_IY As Int32 = Int32.MinValue
    Private L_Range As Int32 = Int32.MinValue
    Private L_List As List(Of Int32)
    Private LU_IX As Int32 = Int32.MinValue
    Private LU_IY As Int32 = Int32.MinValue
    Private LU_Range As Int32 = Int32.MinValue
    Private LU_List As List(Of Int32)
    ''' <summary>
    ''' Recent Last_Maus_Move_Px_Diff values, which Manuelle_Konturerkennung uses to pick its time
    ''' budget.
    ''' </summary>
    Private LMT As New List(Of Int32)

    Public Sub New(DXF As DxfDocument)
        Me.DXF = DXF

        With DXF.Bereich
            MX = .MinCorner.X
            MY = .MinCorner.Y

            ' Example: an area 400 wide and 100 tall with Size 200 gives RX = 2 and RY = 0.5.
            RX = .Size().X / Size
            RY = .Size().Y / Size
        End With
        Update_All()
    End Sub
    Public Function CellX(ByVal X As Double) As Int32
        ' Floors the offset divided by the cell width, then clamps it, so points outside the area
        ' land in the edge cells. With MX = 0 and RX = 2: X = 5 gives 2, X = -3 gives -2 and then
        ' 0, and X = 1000 gives 500 and then 199.
        Return Clamp(CInt(Math.Floor((X - MX) / RX)), 0, Size - 1)
    End Function
    Public Function CellY(ByVal Y As Double) As Int32
        Return Clamp(CInt(Math.Floor((Y - MY) / RY)), 0, Size - 1)
    End Function
    Public Function Cell_Center(ByVal X As Int32, ByVal Y As Int32) As Point4D
        ' Example: cell 2 with RX = 2 and MX = 0 has its center at X = 5.
        Return New Point4D((X + 0.5) * RX + MX, (Y + 0.5) * RY + MY, 0, 0)
    End Function
    ''' <summary>
    ''' UX and UY are upper bounds: A gets UX + 1 rows of UY + 1 fresh entries (new lists, False).
    ''' </summary>
    Private Shared Sub Create(Of T As New)(ByRef A As T()(), ByVal UX As Int32, ByVal UY As Int32)
        ReDim A(UX)
        For X As Int32 = 0 To UX
            ReDim A(X)(UY)
            For Y As Int32 = 0 To UY
                A(X)(Y) = New T
            Next
        Next
    End Sub
    Public Sub Update_All()
        ' Range is never Int32.MinValue in the calls shown, so this forces Get_I and Get_I_Unique
        ' to rebuild against the new cells.
        L_Range = Int32.MinValue
        LU_Range = Int32.MinValue
        ' Replaces every cell list, so indices from an earlier build do not survive.
        Create(LineCells, Size - 1, Size - 1)

        ' Threshold compared against squared distances from a line to a cell center: VEC_L(RX, RY,
        ' 0) squared, divided by 4 and padded by 1 %, so lines lying exactly at that radius still
        ' register.
        Dim DA As Double = VEC_L(RX, RY, 0) * VEC_L(RX, RY, 0) / 4 * 1.01

        For I = 0 To DXF.C_Lines - 1
            With DXF.Lines(I)
                ' Only cells inside the line's bounding box are tested, and each one is kept only
                ' through the distance test, so a diagonal line does not fill its whole box.
                For X = CellX(Min(.StartPoint.X, .EndPoint.X)) To CellX(Max(.StartPoint.X, .EndPoint.X))
                    For Y As Integer = CellY(Min(.StartPoint.Y, .EndPoint.Y)) To CellY(Max(.StartPoint.Y, .EndPoint.Y))
                        Lists.AddIfTrue(LineCells(X)(Y), _Linie.SquaredDistance2D(DXF.Lines(I), Cell_Center(X, Y)) < DA, I)
                    Next
                Next
            End With
        Next
    End Sub
    Public Function No_Stray_Objects() As Boolean
        ' Returns False if any cell from index 10 to Size - 10 on both axes holds a line index,
        ' whether that line is Aktiv or not. Since the upper bound is included, the free border is
        ' 10 cells on the low side and 9 on the high side (indices 191 to 199 for Size 200).
        For X = 10 To Size - 10
            For Y As Integer = 10 To Size - 10
                If LineCells(X)(Y).Count <> 0 Then Return False
            Next
        Next
        Return True
    End Function

    ''' <summary>
    ''' Collects the Aktiv lines registered in the square of cells within Range of P's cell, clipped
    ''' to the grid: Range 0 is P's own cell and Range 1 is a 3 by 3 block. A line that sits in
    ''' several cells goes through Lists.AddIfUnique each time.
    ''' </summary>
    Public Function Get_I(ByVal P As Point4D, Optional ByVal Range As Int32 = 0) As List(Of Int32)
        Dim IX = CellX(P.X), IY = CellY(P.Y)

        Dim LS As List(Of Int32)


        ' Caching der letzten Liste
        If L_IX = IX AndAlso L_IY = IY AndAlso L_Range = Range Then
            ' A repeated call for the same cell and range returns the same List instance, so
            ' callers must not change it. Aktiv changes made since the build are not seen until
            ' the cell or range differs or Update_All runs.
            LS = L_List
            Return LS
        End If


        LS = New List(Of Int32)
        For X = Clamp(IX - Range, 0, Size - 1) To Clamp(IX + Range, 0, Size - 1)
            For Y As Integer = Clamp(IY - Range, 0, Size - 1) To Clamp(IY + Range, 0, Size - 1)
                For Each I In LineCells(X)(Y)
                    If DXF.Lines(I).Aktiv Then
                        Lists.AddIfUnique(LS, I)
                    End If
                Next
            Next
        Next


        L_List = LS
        L_IX = IX
        L_IY = IY
        L_Range = Range

        Return LS
    End Function
    ''' <summary>
    ''' Copies Get_I's result through Lists.AddIfUnique into a list with its own cache. Calling
    ''' Get_I here also replaces Get_I's cached entry.
    ''' </summary>
    Private Function Get_I_Unique(ByVal P As Point4D, ByVal Range As Int32) As List(Of Int32)
        Dim IX = CellX(P.X), IY = CellY(P.Y)

        Dim LS As List(Of Int32)


        ' Caching der letzten Liste
        If LU_IX = IX AndAlso LU_IY = IY AndAlso LU_Range = Range Then
            LS = LU_List
            Return LS
        End If


        LS = New List(Of Int32)
        For Each I In Get_I(P, Range)
            Lists.AddIfUnique(LS, I)
        Next

        LU_List = LS
        LU_IX = IX
        LU_IY = IY
        LU_Range = Range

        Return LS
    End Function
    ''' <summary>
    ''' Maps Get_I's indices to their DXF.Lines entries in a new list on every call, so the cached
    ''' index list is left untouched.
    ''' </summary>
    Public Function Get_L(ByVal P As Point4D, Optional ByVal Range As Int32 = 0) As List(Of Segment2)
        Dim Liste As New List(Of Segment2)
        For Each I In Get_I(P, Range)
            Liste.Add(DXF.Lines(I))
        Next
        Return Liste
    End Function

    ''' <summary>
    ''' Returns Nothing when Nearest_Index finds no line within its search rings.
    ''' </summary>
    Public Function Nearest_Line(ByVal P As Point4D, ByVal Ignore_Used As Boolean) As Segment2
        Dim I = Nearest_Index(P, Ignore_Used)
        If I = -1 Then Return Nothing
        Return DXF.Lines(I)
    End Function
    Public Function Punkt_auf_Line(ByVal P As Point4D) As Boolean
        ' Tests P only against the nearest line, counting Used lines too, with a tolerance of
        ' 1e-6.
        Return P_auf_L(Nearest_Line(P, False), P, 0.000001)
    End Function
    Public Function Nearest_Point_Line(ByVal P As Point4D, ByVal Endpunkte_Only As Boolean) As Segment2
        Dim NP As New Segment2(Double.MinValue)
        Dim BA As Double = Double.MaxValue
        Dim BS As Int32 = -1

        ' Grows the search square from range 0 to 10. Each range scans the whole square again,
        ' inner cells included. After the first range that yields a candidate, BS asks for one
        ' more range, because a closer endpoint can lie just outside that square. For example, a
        ' first hit at S = 2 sets BS = 3, and the method returns after S = 3. With Endpunkte_Only,
        ' only endpoints whose Radius is 1 count. If nothing is found, NP keeps its
        ' Double.MinValue initial value.
        For S = 0 To 10
            For Each L In Get_L(P, S)
                If (Not Endpunkte_Only OrElse L.StartPoint.Radius = 1) AndAlso _Linie.SIL(NP, _Punkt.SquaredDistance2D(P, L.StartPoint), BA, L) Then

                End If
                If (Not Endpunkte_Only OrElse L.EndPoint.Radius = 1) AndAlso _Linie.SIL(NP, _Punkt.SquaredDistance2D(P, L.EndPoint), BA, L) Then

                End If
            Next

            If BA <> Double.MaxValue AndAlso BS = -1 Then BS = S + 1
            If S = BS Then Return NP
        Next

        Return NP
    End Function
    ''' <summary>
    ''' Same ring search as Nearest_Point_Line, but it returns the endpoint itself. NP is never
    ''' assigned when no candidate is found.
    ''' </summary>
    Public Function Nearest_Point(ByVal P As Point4D, ByVal Endpunkte_Only As Boolean) As Point4D
        Dim NP As Point4D
        Dim BA As Double = Double.MaxValue
        Dim BS As Int32 = -1

        For S = 0 To 10
            For Each L In Get_L(P, S)
                If (Not Endpunkte_Only OrElse L.StartPoint.Radius = 1) AndAlso UpdateNearest(NP, P, L.StartPoint, BA) Then

                End If
                If (Not Endpunkte_Only OrElse L.EndPoint.Radius = 1) AndAlso UpdateNearest(NP, P, L.EndPoint, BA) Then

                End If
            Next

            If BA <> Double.MaxValue AndAlso BS = -1 Then BS = S + 1
            If S = BS Then Return NP
        Next

        Return NP
    End Function
    Public Function Nearest_Index(ByVal P As Point4D, ByVal Ingore_Used As Boolean) As Int32
        Dim NI = -1
        Dim BA As Double = Double.MaxValue

        ' Tries ranges 0, 2, 4 and so on up to 10, and stops at the first range where any line
        ' scored, with no extra ring. The condition passed to IntHelpers.SITL admits a line when
        ' Ingore_Used is True or the line is not Used. The result stays -1 when nothing qualifies.
        For S = 0 To 10 Step 2
            For Each I In Get_I(P, S)
                With DXF.Lines(I)
                    If IntHelpers.SITL(NI, Ingore_Used OrElse Not .Used, _Linie.SquaredDistance2D(DXF.Lines(I), P), BA, I) Then

                    End If
                End With
            Next
            If BA <> Double.MaxValue Then Exit For
        Next

        Return NI
    End Function
    Public Function Nearest_Schnittpunkt(ByVal P As Point4D) As Point4D
        Dim NI1 As Int32 = -1, NI2 As Int32 = -1
        Dim BA1 As Double = Double.MaxValue, BA2 As Double = Double.MaxValue
        ' Keeps two slots and gives each candidate to the slot whose best distance is currently
        ' larger, slot 2 on ties. Both slots start at MaxValue, so the first two lines fill slot 2
        ' and then slot 1. Later lines compete for whichever slot holds the farther line.
        For Each I In Get_I_Unique(P, 1)
            If BA1 > BA2 Then
                If SetTrackedLower(NI1, _Linie.SquaredDistance2D(DXF.Lines(I), P), BA1, I) Then

                End If
            Else
                If SetTrackedLower(NI2, _Linie.SquaredDistance2D(DXF.Lines(I), P), BA2, I) Then

                End If
            End If
        Next

        If NI1 = -1 OrElse NI2 = -1 Then Return Nothing

        Dim L1 = DXF.Lines(NI1)
        Dim l2 = DXF.Lines(NI2)

        ' Two lines that share an endpoint meet at a vertex, so no intersection point is reported
        ' for them.
        If L1.StartPoint = l2.StartPoint OrElse L1.StartPoint = l2.EndPoint OrElse L1.EndPoint = l2.StartPoint OrElse L1.EndPoint = l2.EndPoint Then
            Return Nothing
        Else
            Return Geradenschnitt_Alt(L1, l2)
        End If
    End Function

    ''' <summary>
    ''' Seeds one two-point Contour from P to each endpoint of the lines in the 3 by 3 block that
    ''' pass through P within 1e-4. Endpoints where TK.Incl_P holds, endpoints equal to P and
    ''' contours already present in NZ are skipped. A P in the middle of a line therefore seeds two
    ''' branches, one in each direction.
    ''' </summary>
    Private Function Start_Zweig(ByVal P As Point4D) As List(Of Contour)
        Dim FL = (From A In Get_L(P, 1) Where P_auf_L(A, P, 0.0001))

        Dim NZ As New List(Of Contour)
        For Each L In FL
            For Each N As Point4D In {L.StartPoint, L.EndPoint}.Where(Function(x) Not TK.Incl_P(x))
                Dim NK As New Contour({P, N})
                If Not Lists.Enthält(NZ, NK) AndAlso P <> N Then NZ.Add(NK)
            Next
        Next
        Return NZ
    End Function
    ''' <summary>
    ''' Extends K from its last point along lines whose one end lies within a squared distance of
    ''' 1e-7 of that point. The turn measured by P_Linienwinkel must stay below 179 degrees, and the
    ''' new point must not already be in K or TK.
    ''' </summary>
    Private Sub Follow_Zweig(ByVal K As Contour, ByVal Zweige As List(Of Contour))
        Dim Winkel_P = K.S_Last
        Dim Winkel_S = K.Last

        Dim Neue_Punkte As New List(Of Point4D)
        For Each L In Get_L(Winkel_S, 1)
            If _Punkt.SquaredDistance2D(Winkel_S, L.EndPoint) <= 0.0000001 AndAlso P_Linienwinkel(Winkel_P, Winkel_S, L.StartPoint) < 179 AndAlso Not K.Incl_P(L.StartPoint) AndAlso Not TK.Incl_P(L.StartPoint) Then
                Lists.AddIfUnique(Neue_Punkte, L.StartPoint)
            End If
            If _Punkt.SquaredDistance2D(Winkel_S, L.StartPoint) <= 0.0000001 AndAlso P_Linienwinkel(Winkel_P, Winkel_S, L.EndPoint) < 179 AndAlso Not K.Incl_P(L.EndPoint) AndAlso Not TK.Incl_P(L.EndPoint) Then
                Lists.AddIfUnique(Neue_Punkte, L.EndPoint)
            End If
        Next

        ' Auffächern
        For N As Integer = 1 To Neue_Punkte.Count - 1
            ' The copies are taken before K is extended, so each one holds K's old points plus one
            ' alternative point, while K itself takes the first point.
            Zweige.Add(K.Copy(False, False))
            Zweige.Last.Add(Neue_Punkte(N))
        Next
        If Neue_Punkte.Count > 0 Then K.Add(Neue_Punkte.First)

        ' ggf. Konturende verlängern
        If Neue_Punkte.Count = 0 Then K.Add(Interp_P3D(K.L_Line, Length2D(K.L_Line) + 1))
        If Neue_Punkte.Count = 0 Then K.Tag_I = Int32.MinValue
    End Sub
    Public Function Manuelle_Konturerkennung(ByVal Start As Point4D, ByVal Ziel As Point4D) As Contour
        Dim t1 = Now, Loop_Count As Int32 = 0
        ' LMT is trimmed once it exceeds 100 entries, which leaves its newest 11. The budget
        ' starts at 150 ms and drops to 50 ms when any of the last five entries is above 20,
        ' through IntHelpers.SetIf.
        LMT.Add(Last_Maus_Move_Px_Diff)
        If LMT.Count > 100 Then LMT.RemoveRange(0, 90)
        Dim Max_MS = 150
        For Z = LMT.Count - 1 To Max(LMT.Count - 5, 0) Step -1
            IntHelpers.SetIf(Max_MS, LMT(Z) > 20, 50)
        Next


        Dim Zweige = Start_Zweig(Start)

        Do
            ' Best-first search: the loop ends when no branches remain, or on every 20th pass when
            ' the time budget is used up or more than 500 branches exist.
            If Zweige.Count = 0 OrElse (IntHelpers.Post_Inc(Loop_Count, 1, Int32.MaxValue) Mod 20 = 0 AndAlso (Millisekunden(t1) > Max_MS OrElse Zweige.Count > 500)) Then Exit Do

            Dim Zweig = Shortest(Zweige, Int32.MinValue)

            Dim Erreicht = Ziel_Erreicht(Zweig, Ziel)
            If Erreicht IsNot Nothing Then Return Erreicht

            Dim Winkel_P = Zweig.S_Last
            Dim Winkel_S = Zweig.Last

            Dim Neue As New Point4D(Double.MinValue)
            Dim Erweitert = False
            For Each L In Get_L(Winkel_S, 1)
                If _Punkt.SquaredDistance2D(Winkel_S, L.EndPoint) <= 0.0000001 AndAlso P_Linienwinkel(Winkel_P, Winkel_S, L.StartPoint) < 179 AndAlso Not Zweig.Incl_P(L.StartPoint) Then
                    ' A point where TK.Incl_P holds is still accepted when this line passes
                    ' through Ziel, so a target on such a point stays reachable.
                    If Not TK.Incl_P(L.StartPoint) OrElse P_auf_L(L, Ziel, 0.000001) Then Neue = L.StartPoint
                End If
                If _Punkt.SquaredDistance2D(Winkel_S, L.StartPoint) <= 0.0000001 AndAlso P_Linienwinkel(Winkel_P, Winkel_S, L.EndPoint) < 179 AndAlso Not Zweig.Incl_P(L.EndPoint) Then
                    If Not TK.Incl_P(L.EndPoint) OrElse P_auf_L(L, Ziel, 0.000001) Then Neue = L.EndPoint
                End If

                If Neue.X <> Double.MinValue Then
                    ' The first match in this pass extends Zweig in place. Each later match copies
                    ' the already extended branch and swaps its last point, which forks it at the
                    ' same vertex.
                    If ReadInvertedAndSetFlag(Erweitert) Then
                        Zweig.Add(Neue)

                        Dim Erreicht2 = Ziel_Erreicht(Zweig, Ziel)
                        If Erreicht2 IsNot Nothing Then Return Erreicht2
                    Else ' zweite Linie auch angefügt - neuen Zweig hinzufügen


                        Dim N2 = Zweig.Copy(False, False)
                        N2.Points(N2.Count - 1) = Neue
                        Dim Erreicht2 = Ziel_Erreicht(N2, Ziel)
                        If Erreicht2 IsNot Nothing Then Return Erreicht2

                        Zweige.Add(N2)
                    End If

                    Neue = New Point4D(Double.MinValue)
                End If
            Next
            ' A branch that could not grow is dropped; a branch that grew stays in the list, and
            ' Shortest can pick it again.
            If Not Erweitert Then Zweige.Remove(Zweig)
        Loop

        ' Kontur nicht gefunden: von Start und Ziel aus gleichzeitig suchen
        Dim MI As Double = _Punkt.Distance2D(Start, Ziel) * 5

        ' Fallback: grows branches from Start and from Ziel alternately with Follow_Zweig, and
        ' each iteration gets a fresh budget. Iteration 2 accepts a Schnittpunkt result only if it
        ' is shorter than five times the straight distance, so points 10 apart need a joint under
        ' 50. Iteration 3 accepts any NearPoint result.
        For Iteration = 2 To 3
            t1 = Now
            Loop_Count = 0
            Dim Zweige_Start = Start_Zweig(Start)
            Dim Zweige_Ziel = Start_Zweig(Ziel)

            Do
                Dim ZS = Shortest(Zweige_Start, Int32.MinValue)
                If ZS IsNot Nothing Then Follow_Zweig(ZS, Zweige_Start)
                Dim ZZ = Shortest(Zweige_Ziel, Int32.MinValue)
                If ZZ IsNot Nothing Then Follow_Zweig(ZZ, Zweige_Ziel)

                If ZS Is Nothing AndAlso ZZ Is Nothing Then Exit Do

                If ZS IsNot Nothing Then
                    For Each Gegen In Zweige_Ziel
                        If Iteration = 2 Then
                            Dim SP = ZS.Schnittpunkt(Gegen)
                            If SP.Count > 0 AndAlso SP.Länge() < MI Then Return SP
                        End If
                        If Iteration = 3 Then
                            Dim NP = ZS.NearPoint(Gegen)
                            If NP.Count > 0 Then Return NP
                        End If
                    Next
                End If

                If ZZ IsNot Nothing Then
                    For Each Gegen In Zweige_Start
                        If Iteration = 2 Then
                            Dim SP = Gegen.Schnittpunkt(ZZ)
                            If SP.Count > 0 AndAlso SP.Länge() < MI Then Return SP
                        End If
                        If Iteration = 3 Then
                            Dim NP = Gegen.NearPoint(ZZ)
                            If NP.Count > 0 Then Return NP
                        End If
                    Next
                End If
            Loop Until IntHelpers.Post_Inc(Loop_Count, 1, Int32.MaxValue) Mod 20 = 0 AndAlso Millisekunden(t1) > Max_MS
        Next


        ' Empty contour when neither phase connects the points.
        Return New Contour
    End Function

    Private Function Ziel_Erreicht(ByVal K As Contour, ByVal Ziel As Point4D) As Contour
        ' When Ziel lies on the last segment, K's last point is moved onto Ziel, which changes K
        ' itself, and a copy is returned.
        If P_auf_L(K.L_Line, Ziel, 0.000001) Then
            K.Points(K.Count - 1) = Ziel
            Return K.Copy(False, False)
        End If
        Return Nothing
    End Function

    Public Function Finde_Fortsetzung(ByVal P As Point4D, ByVal Layer As Integer, ByVal Start_Obj As Int32, ByVal Autosearch As Boolean) As c_Fortsetzung
        Dim Ergebnis As New c_Fortsetzung
        Dim WXY As Double
        ' Pass RR = 0 requires the same layer and a start Z within 0.001 of P.Z; pass RR = 1 drops
        ' both checks. Within each pass, squared tolerances 0, 1e-5 and 1e-3 are tried in order,
        ' and the first tolerance that yields candidates decides. Repeated Get_I(P, 1) calls hit
        ' the cache.
        For RR = 0 To 1
            For Each RD In {0, 0.00001, 0.001}
                Dim Alle As New List(Of c_Fortsetzung)
                For Each I In Get_I(P, 1)
                    With DXF.Lines(I)
                        If Not .Used AndAlso (RR = 1 OrElse (Math.Abs(.StartPoint.Z - P.Z) < 0.001 AndAlso .Layer = Layer)) Then
                            If _Punkt.SquaredDistance2D(P, .StartPoint) <= RD OrElse _Punkt.SquaredDistance2D(P, .EndPoint) <= RD Then
                                ' The nearer end is passed first with direction 1 for the start
                                ' point; on equal distances the end point is used with -1.
                                If _Punkt.SquaredDistance2D(P, .StartPoint) < _Punkt.SquaredDistance2D(P, .EndPoint) Then
                                    Alle.Add(New c_Fortsetzung(.StartPoint, .EndPoint, I, 1))
                                Else
                                    Alle.Add(New c_Fortsetzung(.EndPoint, .StartPoint, I, -1))
                                End If
                            End If
                        End If
                    End With
                Next
                If Alle.Count = 1 Then
                    DXF.Lines(Alle.First.Index).Used = True
                    Return Alle.First
                End If

                If Alle.Count > 0 Then
                    Dim BW = Double.MaxValue
                    Dim B As c_Fortsetzung = Alle.First
                    For Each F In Alle
                        ' Prefers the candidate whose Dir_Vec from F.LastPoint to F.Point lies
                        ' closest to the Dir_Vec of Vorschau.L_Line.
                        Dim W = _Punkt.Distance2D(Dir_Vec(New Segment2(F.LastPoint, F.Point), 1), Dir_Vec(Vorschau.L_Line, 1))
                        If W < BW Then
                            BW = W
                            B = F
                        End If
                    Next
                    DXF.Lines(B.Index).Used = True
                    If Not Autosearch Then
                        ' Without Autosearch, every candidate whose LastPoint is no farther from P
                        ' than the winner's is also marked Used.
                        For Each F In Alle
                            If _Punkt.SquaredDistance2D(P, F.LastPoint) <= _Punkt.SquaredDistance2D(P, B.LastPoint) Then DXF.Lines(F.Index).Used = True
                        Next
                    End If

                    Return B

                End If
            Next
        Next

        ' Last resort: takes the nearest endpoint of any unused line in the 3 by 3 block within a
        ' distance of 0.1 (0.01 squared), ignoring layer and Z.
        WXY = 0.1 ^ 2
        For Each NI In Get_I(P, 1)
            With DXF.Lines(NI)
                If Not .Used Then
                    If SetIfLower(_Punkt.SquaredDistance2D(P, .StartPoint), WXY) Then
                        Ergebnis = New c_Fortsetzung(.StartPoint, .EndPoint, NI, 1)
                    End If
                    If SetIfLower(_Punkt.SquaredDistance2D(P, .EndPoint), WXY) Then
                        Ergebnis = New c_Fortsetzung(.EndPoint, .StartPoint, NI, -1)
                    End If
                End If
            End With

        Next

        If Ergebnis.Index > -1 Then
            DXF.Lines(Ergebnis.Index).Used = True
        End If
        Return Ergebnis

    End Function

    ''' <summary>
    ''' Returns cell indices, not coordinates, in X and Y.
    ''' </summary>
    Public Function PointToCell(ByVal P As Point4D) As Point4D
        Return New Point4D(CellX(P.X), CellY(P.Y), 0, 0)
    End Function

    Public Function Get_Lines(ByVal K As Contour, ByVal Inside As Boolean, Optional ByVal Unique As Boolean = False) As List(Of Segment2)
        Dim Matrix_Lines As Boolean()() = Nothing
        Create(Matrix_Lines, Size - 1, Size - 1)
        ' Kontur vorbereiten
        K = K.Copy(False, False)
        K.Close()
        K.Resize()

        ' Kontur fixieren
        For Each P In K.Points
            Matrix_Lines(CellX(P.X))(CellY(P.Y)) = True
        Next
        ' Adds points every half cell along the contour, so boundary cells between distant
        ' vertices are marked too.
        For Each P In K.Interpolationskontur(Cellsize() / 2, 0, False, False).Points
            Matrix_Lines(CellX(P.X))(CellY(P.Y)) = True
        Next


        ' anliegende werte fixieren
        For X = 0 To Size - 1
            For Y As Integer = 0 To Size - 1
                Dim P = Cell_Center(X, Y)
                If Not Matrix_Lines(X)(Y) Then
                    ' Any other cell is taken when at least one of its four corners lies on the
                    ' requested side of the contour.
                    If K.Is_Inside(P + New Point4D(-RX / 2, -RY / 2, 0, 0)) = Inside OrElse
                        K.Is_Inside(P + New Point4D(RX / 2, -RY / 2, 0, 0)) = Inside OrElse
                        K.Is_Inside(P + New Point4D(RX / 2, RY / 2, 0, 0)) = Inside OrElse
                        K.Is_Inside(P + New Point4D(-RX / 2, RY / 2, 0, 0)) = Inside Then
                        Matrix_Lines(X)(Y) = True
                    End If
                End If
            Next
        Next

        Dim Lines As New List(Of Segment2)
        For X = 0 To Size - 1
            For Y As Integer = 0 To Size - 1
                If Matrix_Lines(X)(Y) Then
                    For Each I In LineCells(X)(Y)
                        ' Without Unique, a line is added once for each marked cell that holds it.
                        If DXF.Lines(I).Aktiv Then If Unique Then Lists.AddIfUnique(Lines, DXF.Lines(I)) Else Lines.Add(DXF.Lines(I))
                    Next
                End If
            Next
        Next
        Return Lines
    End Function
    Public Function Get_Umfeld(ByVal P As Point4D, ByVal R As Double) As List(Of Segment2)
        Dim Liste As New List(Of Segment2)
        ' Scans the cells covering a square of half-width R around P, then keeps the Aktiv lines
        ' within true distance R. A line found in several cells is added once per cell.
        For X = CellX(P.X - R) To CellX(P.X + R)
            For Y As Integer = CellY(P.Y - R) To CellY(P.Y + R)
                For Each I In LineCells(X)(Y)
                    If DXF.Lines(I).Aktiv AndAlso _Linie.Distance2D(DXF.Lines(I), P) <= R Then Liste.Add(DXF.Lines(I))
                Next
            Next
        Next
        Return Liste
    End Function
    Public Function Get_Berührend(ByVal P As Point4D) As List(Of Segment2)
        Dim Liste As New List(Of Segment2)
        ' Checks only P's own cell and keeps the Aktiv lines on which P lies within 1e-6.
        For Each I In LineCells(CellX(P.X))(CellY(P.Y))
            Lists.AddIfTrue(Liste, (DXF.Lines(I).Aktiv AndAlso P_auf_L(DXF.Lines(I), P, 0.000001)), DXF.Lines(I))
        Next
        Return Liste
    End Function
End Class
End Namespace
