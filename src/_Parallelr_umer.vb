' Builds the clearing toolpaths for one pocket, caches them on disk, draws them and turns them
' into G-code. The constructor runs Calc. Calc either turns a round hole with no islands into a
' circular pocket, or reloads the public output lists from a cache file keyed by a hash of the
' inputs. Failing both, it runs PocketRasterizer on this object and writes the lists back through
' the same Transfer routine. Prog_Pocket_Loadlimiting and Prog_Konturfolgend then order the
' clearing contours by their Tag_I level, using their Used flags and the Last_Pos field as shared
' search state.
Namespace Calleza
Public Class _Parallelräumer
    ''' <summary>
    ''' Passed to PocketRasterizer together with the stepover; it has no other use here.
    ''' </summary>
    Const Präzisionsfaktor# = 50.0#

    Dim Item As MachiningItem
    Dim Items As List(Of MachiningItem)
    Dim T$ = ""
    Dim D# = 0.0#
    ' The island and outline offsets appended at the end of the order in Prog_Pocket_Loadlimiting.
    Dim Randanzahl% = 0

#Region "Datenausgabe"
    ''' <summary>
    ''' These outputs are filled either by the rasterizer or from the cache file. Calc empties them
    ''' on any exception, so later callers see empty lists instead of partial ones.
    ''' </summary>
    Public ClearingContours As New List(Of Contour)
    Public ArcClearingContours As New List(Of c_Bogenkontur)
    Public Boundaries As New List(Of Contour)
    Public Boundaysegments As New List(Of Contour)
    ''' <summary>
    ''' The first point of this contour is the helix plunge centre for Peel clearing without an
    ''' approach point, and its Radius is the spiral's outer radius.
    ''' </summary>
    Public Eintauchpunkt As New Contour(CType(Nothing, Point4D))
    Public Zustellung#

    Public Sub New(ByVal Parent As MachiningItem)
        Item = Parent
        Items = Item.List_Inseln(True)
        T = Item.RoughTool
        D = T_D(T)
        Zustellung = T_Räumzustellung(T, 45)

        Calc()
    End Sub

    ''' <summary>
    ''' The same sequence of IO calls serves both reading and writing the cache, so the order of the
    ''' five calls must stay identical in both directions. The file is closed even if one call
    ''' throws.
    ''' </summary>
    Public Sub Transfer(ByVal F As BinaryFile)
        Try
            F.IOContours(ClearingContours)
            F.IOArcContours(ArcClearingContours, False)
            F.IOContours(Boundaries)
            F.IOContours(Boundaysegments)
            F.IOContour(Eintauchpunkt)
        Finally
            F.Close()
        End Try
    End Sub

#End Region

    Private Sub Calc()
        Dim I = Item
        Try
            ' Is_Vollkreis signals "not a circle" by returning a Radius of Double.MinValue.
            Dim V = I.Outline.Copy(False, True).Is_Vollkreis(0.025, 0.1)
            If V.Radius <> Double.MinValue AndAlso I.Inseln.Count = 0 AndAlso I.Kind = ContourKind.Hole Then
                I.Kind = ContourKind.Circular_Pocket
                I.Outline = New Contour(V)
                I.Durchmesser = V.Radius * 2
                I.Räumen = False
                ' This leaves every output list empty, so Prog_Konturfolgend falls back and
                ' Prog_Pocket_Loadlimiting does nothing.
                Exit Sub
            End If

            ' Any change to the outline, strategy, kind, stepover, finishing allowance, climb
            ' setting, approach point or island outlines yields a different cache file name, so
            ' stale paths are not reused.
            Dim H As New _Hash
            I.Outline.Hash(H)
            H.H(New Double() {CInt(I.Räumstrategie), CInt(I.Kind), T_Räumzustellung(I.RoughTool, 45), I.Schlichtzugabe_Ist, CInt(Einstellungen.Gleichlauf)})
            I.Anfahrpunkt.Hash(H)
            For Each J In Items
                J.Outline.Hash(H)
            Next

            ' The lock covers both the existence check and the read, so another thread using the
            ' same lock cannot touch the file between them.
            SyncLock File_Access_Lock
                If File_Exists(H.Cachefile) Then
                    Transfer(New BinaryFile(H.Cachefile, True, False, False, True))
                    Exit Sub
                End If
            End SyncLock

            Dim R As New PocketRasterizer(Me, Item, Zustellung, Präzisionsfaktor)
            R.Räumen()

            ' Both lists are passed through Umdrehen_Me before caching, so the cached data already
            ' holds that form and is not processed again when reloaded.
            If I.Räumstrategie = PocketKind.Parallel Then
                Umdrehen_Me(ClearingContours)
                Umdrehen_Me(Boundaysegments)
            End If

            ' A failed cache write keeps the paths.
            Write_Cachefile(H.Cachefile, AddressOf Transfer)
        Catch ex As Exception
            ClearingContours.Clear()
            ArcClearingContours.Clear()
            Boundaries.Clear()
            Boundaysegments.Clear()
            Eintauchpunkt = New Contour(CType(Nothing, Point4D))
        End Try
    End Sub

#Region "Paint"
    Public Sub Paint(ByVal G As Graphics)
        Dim P = Create_Pen(Item, True, False)
        For Each B In ArcClearingContours
            B.Paint(G, P)
        Next
        Fill_KZ(G, Eintauchpunkt.First, Eintauchpunkt.First.Radius, Create_Brush(Item, False), 0)

        ' The white overlay is drawn only when the stepover measures at least 10 on screen.
        If Item.Selected AndAlso Not SCR_Dist(Zustellung) < 10 Then
            For Each B In ArcClearingContours
                B.Paint(G, Pens.White)
            Next
        End If
    End Sub
#End Region

    ''' <summary>
    ''' Decides whether the tool can feed straight from its current position to the next contour
    ''' start instead of retracting. For example, with Order levels 1,2,3,1 and Abgearbeitet 3, the
    ''' previous level 3 is not below 1, so a new branch begins and the answer is False.
    ''' </summary>
    Public Function Direkt_Anfahrbar_LL(ByVal L As Segment2, ByVal Order As List(Of Contour), ByVal Abgearbeitet%) As Boolean
        If Abgearbeitet > 0 AndAlso Order(Abgearbeitet - 1).Tag_I >= Order(Abgearbeitet).Tag_I Then Return False
        ' The trailing Randanzahl entries, which are the island and outline offsets, are never
        ' reached directly.
        If Abgearbeitet > Order.Count - 1 - Randanzahl Then Return False

        ' Schnittpunkt reports no hit with X = Double.MaxValue. Boundaries after the first are
        ' also rejected when the move starts inside them.
        L = Erweitern(L, -0.01)
        For Each B In Boundaries
            Dim S = B.Schnittpunkt(L)
            If S.X <> Double.MaxValue Then Return False
            If Boundaries.IndexOf(B) > 0 AndAlso B.Is_Inside(L.StartPoint) Then Return False
        Next

        ' Only contours not yet cut, from Abgearbeitet onward, block the move, because the
        ' material already cleared by earlier ones is open.
        For I = Abgearbeitet To Order.Count - 1
            With Order(I)
                Dim S = .Schnittpunkt(L)
                If S.X <> Double.MaxValue Then Return False
            End With
        Next

        Return True
    End Function

    Public Sub Taschenanfahrt_LL(ByVal P As Point4D, ByVal Tiefe As _Tiefe, ByVal Order As List(Of Contour), ByVal Abgearbeitet%)
        With Gcode
            If Direkt_Anfahrbar_LL(New Segment2(.Pos, P), Order, Abgearbeitet) Then
                ' With D = 10, a 15-unit move stays at the current height, while a 25-unit move
                ' first rises to 0.5 above the level.
                If _Punkt.Distance2D(.Pos, P) > 2 * D Then .RapidMoveZ(Tiefe.ZPosition - 0.5)
                .LinearMoveXY(P, True)
                .LinearMoveZ(Tiefe.ZPosition, False)
            Else
                .Anfahren(P, False, False)
                .Eintauchen(Tiefe)
            End If
        End With
    End Sub

    ''' <summary>
    ''' Returns the nearest point on any boundary. If Boundaries is empty, the default Point4D is
    ''' returned.
    ''' </summary>
    Public Function Find_Bogeneintauchpunkt_LL(ByVal P As Point4D) As Point4D
        Dim R As Point4D
        Dim D# = Double.MaxValue
        For Each K In Boundaries
            _Punkt.UpdateNearest(R, P, K.Nearest_Coordinate(P), D)
        Next
        Return R
    End Function

    Public Sub Prog_Pocket_Loadlimiting()
        If ClearingContours.Count = 0 Then Exit Sub
        Try
            With Gcode
                ' Without islands the strategy is forced to Peel regardless of Räumstrategie.
                Dim S As PocketKind = If(Item.Inseln.Count = 0, PocketKind.Peel, Item.Räumstrategie)

                For Each K In ClearingContours
                    K.Used = False
                Next
                ' Contour 0 is programmed separately at the start of each level, so it is marked
                ' used to keep it out of the chained order.
                ClearingContours(0).Used = True
                Dim Order As New List(Of Contour)
                ' The chain starts at level 1 and follows Find_Next_LL until no unused contour
                ' remains.
                Dim Last = Find_At_Level(1, ClearingContours)
                While Last IsNot Nothing
                    Last.Used = True
                    Order.Add(Last)
                    Last = Find_Next_LL(Last, Zustellung)
                End While
                If S <> PocketKind.Peel_I Then
                    For I = 0 To Item.Inseln.Count - 1
                        Order.Add(OBJ.Items(Item.Inseln(I)).OffsetOutline)
                    Next
                End If
                If S <> PocketKind.Peel_O Then
                    Order.Add(Item.OffsetOutline)
                End If
                ' For example, two islands with Peel_O gives Randanzahl 2, because the outer
                ' outline is not appended.
                Randanzahl = If(S <> PocketKind.Peel_I, Item.Inseln.Count, 0) + If(S <> PocketKind.Peel_O, 1, 0)

                For Each A In Item.Z_Levels(T, False, False, -1)
                    If .Escape Then Exit Sub

                    Select Case S
                        Case PocketKind.Peel
                            If Item.Has_Anfahrpunkt Then
                                .Anfahren(Item.Anfahrpunkt.First, False, False)
                                .RapidMoveZ(A.ZPosition)
                                Prog_Räumkontur(ClearingContours(0).Anfahroptimierung(.Pos), A.ZPosition)
                            Else
                                ' With D = 8, the helix radius D2 is 2. A plunge point radius of 5
                                ' then spirals out from 2 to 5 and closes with a full circle,
                                ' while a radius of 2 or less stays with the helix alone.
                                Dim P = Eintauchpunkt.First, D2# = D / 4, R# = P.Radius
                                .Anfahren(P + New Point4D(D2, 0, 0, 0), False, False)
                                .RapidMoveZ(A.PreviousZ - 0.5)
                                Item.Helix_2_Level(T, False, P, D2, A.ZPosition, 0, True, Zustellung)
                                If R > D2 Then
                                    Item.Prog_Spirale(P, D2, R, Zustellung)
                                    .G23_Kreis(P, R, 360, Not Einstellungen.Gleichlauf, A.ZPosition, True, Double.MinValue)
                                End If
                            End If

                        Case PocketKind.Peel_I, PocketKind.Peel_O
                            Dim K = ClearingContours(0).Anfahroptimierung(.Pos)

                            .Anfahren(K.First, False, False)
                            .RapidMoveZ(A.ZPosition)
                            Prog_Räumkontur(K, A.ZPosition)
                    End Select

                    For I = 0 To Order.Count - 1
                        If Order(I).Is_Closed(0.01) Then
                            Dim K = Order(I).Anfahroptimierung(.Pos)
                            ' Trailing island or outline offsets are entered at the nearest
                            ' boundary point and plunged from 0.5 above the level.
                            If I > Order.Count - 1 - Randanzahl Then
                                .Anfahren(Find_Bogeneintauchpunkt_LL(K.First), False, False)
                                .RapidMoveZ(A.ZPosition - 0.5)
                                .LinearMoveZ(A.ZPosition, False)
                            Else
                                Taschenanfahrt_LL(K.First, A, Order, I)
                            End If
                            Prog_Räumkontur(K, A.ZPosition)
                        Else
                            ' An open contour is preferably entered along the boundary segment
                            ' whose end lies within a fifth of the stepover of its start, but only
                            ' if that segment begins on a clearing contour, which makes N its
                            ' level.
                            Dim K = Get_Boundarysegment_In(Order(I).First, Zustellung / 5)
                            Dim N% = If(K Is Nothing, -1, Get_Boundarysegment_Startlevel(K, Zustellung / 5))
                            If N > -1 Then
                                Taschenanfahrt_LL(K.First, A, Order, I)
                            Else
                                ' The plunge point is taken from a previous-level contour near the
                                ' start. If there is none, the contour itself is used, giving its
                                ' own first point.
                                Taschenanfahrt_LL(If(Find_Eintauchpunkt_LL(Order(I), Zustellung), Order(I)).Nearest_Coordinate(Order(I).First), A, Order, I)
                            End If
                            If N > -1 Then Prog_Räumkontur(K, A.ZPosition)
                            Prog_Räumkontur(Order(I), A.ZPosition)

                            ' After the cut, a boundary segment starting where the tool stopped is
                            ' followed as well.
                            K = Get_Boundarysegment_Out(.Pos, Zustellung / 5)
                            If K IsNot Nothing Then Prog_Räumkontur(K, A.ZPosition)

                            ' At the last contour, or when the next one is not deeper, the
                            ' boundary segment leaving from this contour's start is cut too,
                            ' before the branch changes.
                            If I = Order.Count - 1 OrElse Order(I).Tag_I >= Order(I + 1).Tag_I Then
                                K = Get_Boundarysegment_Out(Order(I).First, Zustellung / 5)
                                If K IsNot Nothing Then Prog_Räumkontur(K, A.ZPosition)
                            End If
                        End If
                    Next
                Next

                .G00_Sicher(False)
            End With
        Catch ex As Exception
            ' Any failure while generating stops the output and shows the pocket-invalid message
            ' with the item name.
            MessageDialog.MSG("MSG_Pocket_Invalid", New String() {Item.Name}, True)
        End Try
    End Sub

    Public Function Get_Boundarysegment_Startlevel(ByVal K As Contour, ByVal Toleranz#) As Integer
        If K Is Nothing Then Return -1

        ' Returns the level of the first clearing contour starting within Toleranz of the
        ' segment's start, or -1.
        For Each B In (From X In ClearingContours Where _Punkt.Distance2D(X.First, K.First) < Toleranz)
            Return B.Tag_I
        Next
        Return -1
    End Function

    Public Function Get_Boundarysegment_Out(ByVal P As Point4D, ByVal Toleranz#) As Contour
        Return Boundaysegments.Find(Function(X) _Punkt.Distance2D(P, X.First) < Toleranz)
    End Function

    Public Function Get_Boundarysegment_In(ByVal P As Point4D, ByVal Toleranz#) As Contour
        Return Boundaysegments.Find(Function(X) _Punkt.Distance2D(P, X.Last) < Toleranz)
    End Function

    Public Function Find_Eintauchpunkt_LL(ByVal Nächste As Contour, ByVal Zustellung#) As Contour
        ' Looks for a contour one level up whose distance to the given contour's start is below
        ' 1.5 stepovers.
        For Each K In (From X In ClearingContours Where X.Tag_I = Nächste.Tag_I - 1 AndAlso X.Abstand(Nächste.First, Double.MaxValue) < Zustellung * 1.5)
            Return K
        Next
        Return Nothing
    End Function

    Public Function Find_Next_LL(ByVal Last As Contour, ByVal Zustellung#) As Contour
        ' A contour on the next level is accepted only when its midpoint is within 1.5 stepovers
        ' of Last and no unused neighbour remains on Last's own level, so sibling contours finish
        ' first. Otherwise the search moves to the next candidate.
        For Each K In (From X In ClearingContours Where Not X.Used AndAlso X.Tag_I = Last.Tag_I + 1 AndAlso Last.Abstand(X.Mitte, Double.MaxValue) < Zustellung * 1.5)
            If Not ClearingContours.Any(Function(X) Not X.Used AndAlso X.Tag_I = Last.Tag_I AndAlso K.Nachbar(X, Zustellung * 1.5)) Then _
                Return K
        Next
        ' Jumps to the nearest unused contour on the lowest remaining level. When none remain,
        ' Outermost_Level gives Integer.MaxValue, nothing matches, and the caller's loop ends.
        Return Find_At_Level(Outermost_Level(), ClearingContours)
    End Function

    Public Sub Prog_Konturfolgend()
        If ClearingContours.Count = 0 Then
            Prog_Fallback()
            Exit Sub
        End If

        For Each K In ClearingContours
            K.Used = False
        Next
        ' A contour is marked Randbahn when it contains the start of a contour on a lower level,
        ' and level-0 contours are marked whenever they contain any other start.
        For Each K In ClearingContours
            K.Randbahn = False
            For Each O In ClearingContours
                If K IsNot O AndAlso (K.Tag_I > O.Tag_I OrElse K.Tag_I = 0) AndAlso K.Is_Inside(O.First) Then K.Randbahn = True
            Next
        Next

        Dim Order As New List(Of Contour)
        ' Chaining starts at the highest level and descends through Find_Next.
        Dim Last = Find_At_Level(Innermost_Level(), ClearingContours)
        Last.Used = True
        Order.Add(Last)
        Do
            Last = Find_Next(Last, ClearingContours)
            If Last Is Nothing Then Exit Do
            Last.Used = True
            Order.Add(Last)
        Loop
        ' Randbahn contours, except the first, are taken out of the chain and released, so
        ' Find_Next_Randbahn can pick them up afterwards together with any still unused contours.
        For I = Order.Count - 1 To 1 Step -1
            If Order(I).Randbahn Then
                Order(I).Used = False
                Order.RemoveAt(I)
            End If
        Next

        Last = Order.Last
        Do
            Last = Find_Next_Randbahn(Last)
            If Last Is Nothing Then Exit Do
            Last.Used = True
            Order.Add(Last)
        Loop

        For Each I In Items
            Order.Add(I.OffsetOutline)
            ' Level -1 puts islands below every level. The first island links without a plunge
            ' when it is within twice the stepover, while each further island (-1 >= -1) gets its
            ' own approach.
            Order.Last.Tag_I = -1
        Next

        With Gcode
            For Each A In Item.Z_Levels(T, False, False, -1)
                For I = 0 To Order.Count - 1
                    If .Escape Then Exit Sub

                    Dim K = Order(I).Anfahroptimierung(.Pos)
                    If I = 0 OrElse Order(I).Tag_I >= Order(I - 1).Tag_I OrElse _Punkt.Distance2D(.Pos, K.First) > T_Räumzustellung(T, 100) * 2 Then
                        Dim P = Find_Eintauchpunkt(K.First, I, Order)

                        .Anfahren(P, False, False)
                        ' When a nearby cut contour gives a different plunge point, the tool drops
                        ' in there. Otherwise it plunges from the previous depth, with a helix
                        ' when the plunge angle is below 90.
                        If Not XY_Gleich(P, K.First, 0) Then
                            .RapidMoveZ(A.ZPosition - 0.5)
                            .LinearMoveZ(A.ZPosition, False)
                        Else
                            .RapidMoveZ(A.PreviousZ - 0.5)
                            If T_Plunge_Angle(T) < 90 AndAlso XY_Gleich(P, K.First, 0) Then
                                Item.Helix_2_Level(T, False, .Pos, D / 4, A.ZPosition, 0, True, 1000)
                            Else
                                .LinearMoveZ(A.ZPosition, False)
                            End If
                        End If
                    End If

                    Prog_Räumkontur(K, A.ZPosition)
                Next
            Next

            .G00_Sicher(False)
        End With
    End Sub

    Public Sub Prog_Fallback()
        For Each I In Items
            I.Prog_Kontur(I.RoughTool, False)
        Next
    End Sub

    Public Sub Prog_Räumkontur(ByVal K As Contour, ByVal Z#)
        ' Each contour is simplified to arcs using the item's tolerance before it is output at
        ' depth Z.
        K.Simplify_2_Bogen(Item.Simplify_Bogentoleranz).Prog(Z)
    End Sub

    ''' <summary>
    ''' Shared by every Find_At_Level call. It holds the end of the last picked contour, so each
    ''' pick is the one nearest to where the previous one ended.
    ''' </summary>
    Private Last_Pos As Point4D
    Private Function Find_At_Level(ByVal Level%, ByVal K As List(Of Contour)) As Contour
        Dim R As Contour = Nothing
        Dim D# = Double.MaxValue
        For Each T As Contour In (From X In K Where Not X.Used AndAlso X.Tag_I = Level)
            mathematik.SetIfLower(R, T.Abstand(Last_Pos, Double.MaxValue), D, T)
        Next
        If R IsNot Nothing Then Last_Pos = R.Last

        Return R
    End Function

    ''' <summary>
    ''' Returns the highest level among unused contours, or -1 when none remain.
    ''' </summary>
    Private Function Innermost_Level() As Integer
        Dim R% = -1
        For Each T As Contour In (From X In ClearingContours Where Not X.Used)
            mathematik.SetIfHigher(T.Tag_I, R)
        Next
        Return R
    End Function

    Private Function Outermost_Level() As Integer
        Dim R% = Integer.MaxValue
        For Each T As Contour In (From X In ClearingContours Where Not X.Used)
            mathematik.SetIfLower(T.Tag_I, R)
        Next
        Return R
    End Function

    Public Function Find_Next(ByVal Last As Contour, ByVal K As List(Of Contour)) As Contour
        ' Only the first candidate on the level below that contains Last's start is examined. If
        ' an unused contour of Last's level or deeper still lies inside it, the search restarts at
        ' the innermost level instead.
        For Each T As Contour In (From X In K Where Not X.Used AndAlso X.Tag_I = Last.Tag_I - 1 AndAlso X.Is_Inside(Last.First))
            If Not K.Any(Function(X) Not X.Used AndAlso X.Tag_I > Last.Tag_I - 1 AndAlso T.Is_Inside(X.First)) Then
                Return T
            Else
                Return Find_At_Level(Innermost_Level(), K)
            End If
        Next
        Return Nothing
    End Function

    Public Function Find_Next_Randbahn(ByVal Last As Contour) As Contour
        Dim R As Contour = Nothing
        Dim D# = Double.MaxValue
        ' Picks the nearest unused contour one level below Last. Failing that, it takes the
        ' innermost remaining one.
        For Each T As Contour In (From X In ClearingContours Where Not X.Used AndAlso X.Tag_I = Last.Tag_I - 1)
            mathematik.SetIfLower(R, Last.Abstand(T.First, Double.MaxValue), D, T)
        Next
        If R Is Nothing Then R = Find_At_Level(Innermost_Level(), ClearingContours)
        Return R
    End Function

    ''' <summary>
    ''' Searches only the contours before Max_Index, within 1.2 stepovers. With a stepover of 5, a
    ''' point more than 6 away is ignored and Ziel itself is returned.
    ''' </summary>
    Public Function Find_Eintauchpunkt(ByVal Ziel As Point4D, ByVal Max_Index%, ByVal Order As List(Of Contour)) As Point4D
        Dim R As Point4D = Ziel
        Dim D# = Zustellung * 1.2

        For I = 0 To Max_Index - 1
            _Punkt.UpdateNearest(R, Ziel, Order(I).Nearest_Coordinate(Ziel), D)
        Next
        Return R
    End Function
End Class
End Namespace
