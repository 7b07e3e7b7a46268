' Computes pocket or carve clearing toolpaths for one or more machining items and turns them into
' G-code. The constructors run Init, which reads the tools from the first item, sets up a rotation
' into the clearing direction and then calls Calc_Carve or Calc_Items. Both build c_Räumkontur
' entries in rotated space, made of walls, outline contours and horizontal lanes from
' Calc_Schnittlinien, and store them in a hash-named cache file that is reloaded through Serialize
' on the next run. Prog(T) later links the lanes of each entry at every depth through Next_Line
' into continuous collections, adds walls, unrotates and arc-simplifies them, and emits them
' through Prog_Sammlung. Next_Line writes Situation, Eintauchpunkt and Last_Valid, and the caller
' reads them right after. AS_EP carries the last endpoint from one collection to the next.
Namespace Calleza
Public Class PocketToolpath
    ''' <summary>
    ''' Selects Calc_Carve with rotation angle 0 instead of Calc_Items. It also makes Prog break
    ''' collections instead of linking far lanes, skips the Neben_Fertig search in Next_Line and
    ''' suppresses wall loops in Add_Wall for a single tool.
    ''' </summary>
    Private Is_Carve As Boolean = False     ' Berechnung als Gravieren, nicht als Taschen
    Public Item As MachiningItem               ' wird zu Anfang auf erstes Item der Sammlung gesetzt. Sollte nur genutzt werden, wenn Items.Count = 1 ist.

    Private Items As List(Of MachiningItem)    ' umfasst alle Items, die in einem Räumdurchgang zusammengefasst werden
    Private T1 As String = "", TR As String = ""  ' Werkzeuge: T1 Hauptwerkzeug, TR Vorräumwerkzeug
    ''' <summary>
    ''' Diameters (T_D*) and radii (T_R*) of TR and T1 from T_D_Final and T_R_Final, captured once
    ''' in Init.
    ''' </summary>
    Private T_DR As Double = 0.0, T_D1 As Double = 0.0, T_RR As Double = 0.0, T_R1 As Double = 0.0
    Private Zugabe As Double = 0.0
    ''' <summary>
    ''' All stored geometry is rotated by RM so that lanes lie at constant Y. Add_Sammlung and the
    ''' carve wall pass unrotate it before output.
    ''' </summary>
    Private RM As Rotation2D                 ' Drehung in Räumrichtung

    ''' <summary>
    ''' Number is 0 for pre-clearing entries and 1 for main-tool entries. Paint filters on Number,
    ''' Prog on Title.
    ''' </summary>
    Public Contours As New List(Of c_Räumkontur)    ' enthält alle einzelnen Konturen, die ausgeräumt werden müssen

    ''' <summary>
    ''' Replaced in Calc_Items by a _Lima over the rotated outlines. Prog uses it to keep a straight
    ''' link line away from the walls, and Serialize stores it next to Contours.
    ''' </summary>
    Private Wall_Lima As New _Lima  ' Abstandsgrenze für die Wall-Berechnung

#Region "Init"
    ''' <summary>
    ''' Written by Next_Line on every call and read by Prog immediately afterwards to choose how to
    ''' connect to the returned lane.
    ''' </summary>
    Private Situation As ApproachMode = ApproachMode.Direkt
    ''' <summary>
    ''' Index of the lane Next_Line chose last. Prog resets it to 0 per entry, so the first lane of
    ''' an entry is lane 0.
    ''' </summary>
    Private Last_Valid As Integer = 0

    ''' <summary>
    ''' Set only by the Neben_Fertig search in Next_Line: a point on an already milled neighbouring
    ''' lane, at the X of an end of the new lane.
    ''' </summary>
    Private Eintauchpunkt As _Punkt.Point4D   ' Wird bei Fallunterscheidung angepasst
    ''' <summary>
    ''' Leaves every field at its default. Copy fills in only Item and Contours, so Items, the tool
    ''' fields, RM and Wall_Lima keep their defaults in the copy.
    ''' </summary>
    Sub New()
    End Sub

    ''' <summary>
    ''' Pocket mode (Is_Carve False) over the items returned by Parent.List_Inseln(True).
    ''' </summary>
    Sub New(Parent As MachiningItem)
        Init(Parent.List_Inseln(True), False)
    End Sub

    ''' <summary>
    ''' Carve mode (Is_Carve True) over the given list.
    ''' </summary>
    Sub New(L As List(Of MachiningItem))
        Init(L, True)
    End Sub

    ''' <summary>
    ''' Contours are copied entry by entry through c_Räumkontur.Copy. Item is the same object as in
    ''' the source.
    ''' </summary>
    Function Copy() As PocketToolpath
        Copy = New PocketToolpath
        With Copy
            .Item = Item
            .Contours = New List(Of c_Räumkontur)
            For Each X In Contours
                .Contours.Add(X.Copy)
            Next
        End With

    End Function

    ''' <summary>
    ''' Called on a cache hit with a file opened for loading, and as the write delegate for
    ''' Write_Cachefile. The field order must therefore stay the same for both directions.
    ''' </summary>
    Public Sub Serialize(F As BinaryFile)
        F.IOClearingContours(Contours)
        Wall_Lima.OS(F)
    End Sub

    Private AS_EP As _Punkt.Point4D = Nothing      ' letzter Endpunkt bei der Zusammenfassung von Sammlungen. Wird zur Anfahroptimierung benötigt

    ''' <summary>
    ''' True without a reserve tool or when it equals the rough tool. Calc_Items may clear
    ''' Item.ReserveTool, which makes later calls return True.
    ''' </summary>
    Function Singletool() As Boolean
        Return Item.ReserveTool = "" OrElse Item.ReserveTool = Item.RoughTool
    End Function

    Function Multitool() As Boolean
        Return Not Singletool()
    End Function

    ''' <summary>
    ''' Item must be set first because the rotation, the tools, the radii and the allowance are all
    ''' read from it. The busy cursor and the status message bracket the whole calculation.
    ''' </summary>
    Private Sub Init(Items As List(Of MachiningItem), Is_Carve As Boolean)

        Set_Cursor(True)
        CAM_MSG("Pocket_Recalc", Nothing, Double.MinValue, True)
        Item = Items.First
        Me.Items = Items
        Me.Is_Carve = Is_Carve
        ' Carve mode uses angle 0, pocket mode the item's clearing angle.
        RM = New Rotation2D(PickDouble(Is_Carve, 0.0, Item.Räumwinkel))
        T1 = Item.RoughTool
        TR = Item.ReserveTool
        T_DR = T_D_Final(TR)
        T_D1 = T_D_Final(T1)
        T_RR = T_R_Final(TR)
        T_R1 = T_R_Final(T1)
        Zugabe = Item.Schlichtzugabe_Soll


        If Is_Carve Then
            Calc_Carve()
        Else
            Calc_Items()
        End If

        CAM_MSG_CLR("Pocket_Recalc", RunState.None)
        Set_Cursor(False)
    End Sub

#End Region

#Region "Berechnung der Konturen"

#Region "Galvano"

    Public Sub Calc_Carve()

        ' TR_Zu is computed from T1 and T1_Zu from TR. The pre-clearing pass uses T1_Zu; the
        ' single-tool and main-tool passes use TR_Zu.
        Dim TR_Zu As Double = T_Stepover(T1, 100.0, 1.0)
        Dim T1_Zu As Double = T_Stepover(TR, 80.0, 10.0)

        Dim K As List(Of Contour) = List_Carvekonturen(Items, T1, True)
        RM.RotateInPlace(K)

        ' Hashroutine, um Dateinamen zu generieren
        Dim H As _Hash = New _Hash
        ' The tools, sizes, stepovers, allowance, angle, carve width and every contour all enter
        ' the hash, so a change to any of them gives a different cache file name.
        H.H(T1)
        H.H(TR)
        H.H(T_DR, T_D1, TR_Zu, T1_Zu, Zugabe, RM.Angle, Item.Carve_T_Breite)

        For Each X In K
            X.Hash(H)
        Next

        SyncLock File_Access_Lock
            ' On a hit, Serialize loads Contours and Wall_Lima and the rasterizing below is
            ' skipped entirely.
            If File_Exists(H.Cachefile) Then
                Dim BF As New BinaryFile(H.Cachefile, True, False, False, True)
                Serialize(BF)
                BF.Close()
                Exit Sub
            End If
        End SyncLock

        ' Räumkonturen zeichnen
        Dim SBB As New BitRaster(New BoundingBox(K, False), 50, TR_Zu + 1)
        SBB.Draw_Carve(K, Item.Carve_T_Breite)
        ' The trace of this first raster becomes the wall set _K1 of the main-tool entry.
        Dim _K1 As List(Of Contour) = SBB.Trace(True, True)

        SBB = New BitRaster(New BoundingBox(K, False), 50, TR_Zu + 1)
        ' This raster is drawn narrower by at most 0.1, so its trace lies just inside the first one.
        SBB.Draw_Carve(K, Item.Carve_T_Breite + Min(TR_Zu, 0.1))

        If Singletool() Then
            ' The first raster's trace becomes the walls and the narrower second one the contours.
            ' Passing TR_Zu as the minimum length drops lanes shorter than one stepover.
            Dim RK As New c_Räumkontur(T1, 1, _K1, SBB.Trace(True, True))
            Calc_Schnittlinien(RK, RK.Contours, TR_Zu, TR_Zu)
            Contours.Add(RK)
        Else
            ' Eigener SBB für das Vorräumwerkzeug
            Dim SBBR As New BitRaster(New BoundingBox(K, False), 50, TR_Zu + 1)
            ' The pre-tool raster is also widened by the pre-tool radius T_RR.
            SBBR.Draw_Carve(K, T_RR + Item.Carve_T_Breite + Min(TR_Zu, 0.1))
            ' The same raster is traced twice, so walls and contours start out equal.
            Dim RK As New c_Räumkontur(TR, 0, SBBR.Trace(True, True), SBBR.Trace(True, True))
            Calc_Schnittlinien(RK, RK.Contours, T1_Zu)
            If RK.Lanes.Count > 0 Then Contours.Add(RK)

            ' Bereits geräumte Bereiche entfernen
            For Each RK In Contours
                For Each X In RK.Walls
                    SBB.Clear_MM_Kontur(X, RK.ToolRadius + TR_Zu, True)
                Next
                For Each X In RK.Contours
                    SBB.Clear_MM_Kontur(X, RK.ToolRadius + TR_Zu, True)
                Next
                For Each X In RK.Lanes
                    SBB.Clear_MM_Kontur(X, RK.ToolRadius + TR_Zu, True)
                Next
            Next

            ' RK is reused: the main-tool entry keeps _K1 as walls and traces whatever SBB still
            ' holds. It is kept even without lanes if it has walls.
            RK = New c_Räumkontur(T1, 1, _K1, SBB.Trace(True, True))
            Calc_Schnittlinien(RK, RK.Contours, TR_Zu, TR_Zu)
            If RK.Lanes.Count > 0 OrElse RK.Walls.Count > 0 Then Contours.Add(RK)
        End If

        Write_Cachefile(H.Cachefile, AddressOf Serialize)
    End Sub

#End Region

#Region "Einzeloperation"
    Public Sub Calc_Items()

        ' Hashroutine, um Dateinamen zu generieren
        Dim H As _Hash = New _Hash
        H.H(TR)
        H.H(T1)
        ' The hash is taken before TR may be cleared below, so the cache key always reflects the
        ' tools as configured.
        H.H(T_DR, T_D1, T_Räumzustellung(T1, 100.0), T_Räumzustellung(TR, 100.0), Zugabe, RM.Angle)

        For Each X In Items
            H.H(X.Kind)
            X.Outline.Hash(H)
            H.H(X.Freifräsungen)
        Next

        ' Ist das Vorräumwerkzeug nicht kleiner als das Hauptwerkzeug, wird nur mit einem Werkzeug geräumt
        If Not Singletool() AndAlso T_D1 >= T_DR Then
            ' The item itself is changed, and this happens before the cache check, so a cache hit
            ' behaves the same way.
            Item.ReserveTool = ""
            TR = ""
        End If

        SyncLock File_Access_Lock
            If File_Exists(H.Cachefile) Then
                Dim BF As New BinaryFile(H.Cachefile, True, False, False, True)
                Serialize(BF)
                BF.Close()
                Exit Sub
            End If
        End SyncLock

        ' Copies of the outlines are rotated, so the items' own outlines stay unchanged.
        Dim K As List(Of Contour) = (From X In Items Select X.Outline.Copy(False, True)).ToList
        RM.RotateInPlace(K)

        ' Fräsbahnen für Wände berechnen
        Wall_Lima = New _Lima(K, 50.0)

        If Singletool() Then
            ' Built only from Item, the first entry. Contours with no lanes are not kept.
            Dim RK As New c_Räumkontur(T1, 1, RM.Rotate(Item.List_Fräsbahnen), RM.Rotate(Item.List_Offsetkonturen(0.15, T1)))
            Calc_Schnittlinien(RK, RK.Contours, T_Räumzustellung(T1, 100.0))
            If RK.Contours.Count > 0 Then Contours.Add(RK)
        Else

            ' ================== Multi-Tool
            ' Erst TR, dann T1.

            Dim RU_MI As Double = 1 / (T_D1 / 50)
            Dim MiMa As New BoundingBox(K, True)
            Dim Padding As Integer = CInt(Max(T_DR, T_D1) * 1.1)

            Dim SBB As New BitRaster(MiMa, RU_MI, Padding)
            ' SBB holds the full area inside the outlines. Only SBBM is changed in the tool loop,
            ' so both passes start from the same filled area.
            SBB.Fill_Polygons(K)

            ' TR runs before T1, so the T1 pass finds the TR entries in Contours and clears what
            ' they already cover.
            For Each TW In {TR, T1}
                Dim U As String = TW

                Dim STW As Double = T_Stepover(TW, 80.0, 10.0)
                Dim R = T_R_Final(TW)

                Dim SBBM As New BitRaster(SBB, True)

                ' vorhandene Konturen löschen
                For Each RK In Contours
                    For Each PRK In RK.Walls
                        SBBM.Clear_MM_Kontur(PRK, RK.ToolRadius * 1.1, True)
                    Next
                    For Each PRK In RK.Contours
                        SBBM.Clear_MM_Kontur(PRK, RK.ToolRadius - R * 0.1, True)
                    Next
                    For Each PRK In RK.Lanes
                        SBBM.Clear_MM_Kontur(PRK, RK.ToolRadius - R * 0.1, True)
                    Next
                Next

                ' Wände berechnen
                For Each I In (From X In Items Where X.RoughTool = U)
                    Dim RK As New c_Räumkontur(U, T_Nr(U), Nothing, Nothing)
                    RK.Walls.Add(RM.Rotate(I.OffsetOutline))
                    Contours.Add(RK)
                Next
                ' Fertige Konturen löschen
                For Each I In Items
                    ' Keeps the raster away from the finished walls: for example R = 3, item tool
                    ' radius 3 and allowance 0.2 clear 3 + 0.6 + 0.2 = 3.8 around each outline.
                    SBBM.Clear_MM_Kontur(RM.Rotate(I.Outline), R + T_R_Final(I.RoughTool) * 0.2 + Item.Schlichtzugabe_Soll, True)
                Next

                ' Zusammenhängende Bereiche extrahieren

                Do
                    ' Each connected region becomes its own entry. The loop ends when no region is
                    ' left.
                    Dim B As BitRaster = SBBM.Extract_Blob()
                    If B Is Nothing Then Exit Do

                    Dim RK As New c_Räumkontur(U, T_Nr(U), Nothing, Nothing)
                    RK.Contours.AddRange(B.Trace(True, True))
                    Calc_Schnittlinien(RK, RK.Contours, STW)
                    If RK.Contours.Count > 0 Then Contours.Add(RK)
                Loop
            Next
        End If
        Write_Cachefile(H.Cachefile, AddressOf Serialize)
    End Sub
#End Region

#Region "Gemeinsam"
    ''' <summary>
    ''' Scanline lane generation. Each row at a fixed Y meets the contours, and sorted pairs of
    ''' crossings form inside intervals. Min_Length defaults to a quarter of the stepover.
    ''' </summary>
    Public Sub Calc_Schnittlinien(RK As c_Räumkontur, K As List(Of Contour), Zustellung As Double, Optional Min_Length As Double = Double.MinValue)
        If K.Count = 0 Then Exit Sub
        If Min_Length = Double.MinValue Then Min_Length = Zustellung * 0.25
        ' Sammle die Schnittpunkte

        Dim MiMa As New BoundingBox(K, True)
        ' The scan range is centred on the box and spans a whole number of stepovers. For height
        ' 23 and stepover 5: ceiling(4.6) = 5, giving ±12.5 around the middle Y.
        Dim RU As Double = Math.Ceiling(MiMa.Size.Y / Zustellung) * Zustellung * 0.5

        ' Counts, per contour, how many lane ends lie on it. Prog decrements these counts to find
        ' the last lane touching a contour and adds its wall loop there.
        ReDim RK.K_Hits(K.Count - 1)
        RK.Zustellung = Zustellung
        For Each SplitY In RangeSteps(Zustellung, MiMa.Mitte.Y - RU, MiMa.Mitte.Y + RU)

            ' Schnittpunkte sammeln
            Dim Crossings As New List(Of Crossing)
            For C = 0 To K.Count - 1
                For Each X In K(C).Schnittpunktliste(SplitY)
                    ' Each crossing keeps the index of its contour. Prog reads these indices back
                    ' as the Radius component of the lane endpoints.
                    Crossings.Add(New Crossing(X, C))
                Next
            Next
            ' Schnittpunkte sortieren
            Crossings.Sort(Function(A, B) A.Value.CompareTo(B.Value))


            ' Schnittpunkte in Konturen erzeugen
            If Crossings.Count Mod 2 <> 0 Then
                MsgBox("Calc Schnittlinien Fehler Schnittpunktzahl")
                Exit Sub
            End If

            For C = 0 To Crossings.Count - 1 Step 2
                Dim A = Crossings(C)
                Dim B = Crossings(C + 1)
                ' Short intervals are dropped and count no hits. For example, with a minimum of 1
                ' a pair at 10.0 and 10.8 produces no lane.
                If B.Value - A.Value >= Min_Length Then
                    RK.Lanes.Add(New Contour(New _Linie.Segment2(A.Value, B.Value, SplitY, A.Index, B.Index)))
                    RK.K_Hits(A.Index) += 1
                    RK.K_Hits(B.Index) += 1
                End If
            Next
        Next
    End Sub

    ''' <summary>
    ''' One intersection of a scan row: its X value and the index of the contour it lies on.
    ''' </summary>
    Private Structure Crossing
        Public Value As Double
        Public Index As Integer
        Sub New(V As Double, I As Integer)
            Me.Value = V
            Me.Index = I
        End Sub
    End Structure

#End Region

#End Region

#Region "G-Code Erzeugung"

    ''' <summary>
    ''' Emits everything cut with tool T: entries with lanes first, then lane-less ones, then carve
    ''' wall loops, same-tool finishing and Braille domes. Miniwalls is on except for the main tool
    ''' in carve mode.
    ''' </summary>
    Public Sub Prog(T As String)
        Dim Bauteilname As String = Item.Name
        If Items.Count > 1 Then Bauteilname = Ü("Multiple")

        If Contours.Any(Function(X) X.Title = T AndAlso X.Contours.Count > 0) OrElse Items.Any(Function(X) X.RoughTool = T AndAlso X.Kind <> ContourKind.Carve) Then
            Gcode.Object_Start(T, False, False, Ü(PickString(T = T1, "OP_Pocket_Linear", "OP_Pocket_Pre")), 2, Bauteilname, False)
            For Each SOLO In {False, True}
                For Each RK In Contours.Where(Function(X) X.Title = T AndAlso (X.Lanes.Count = 0) = SOLO)
                    Prog(RK, Not Is_Carve OrElse T <> T1)
                Next
            Next
        End If

        ' Nachbehandlung für Gravur-Wände
        If Is_Carve AndAlso T = T1 AndAlso Contours.Any(Function(X) X.Title = T) Then
            Dim L As New List(Of Contour)
            For Each X In Contours.Where(Function(Y) Y.Title = T)
                L.AddRange(X.Walls)
            Next
            If L.Count > 0 Then
                Gcode.Object_Start(T, False, False, Ü("OP_Pocket_Wall"), 2, Bauteilname, False)
                Do
                    ' Anfahroptimierung
                    Dim SP As Double = Double.MaxValue
                    Dim MPL As New Contour
                    For Each X In L
                        IIF_L(X.Abstand(Gcode.Pos_DEF, SP), SP, MPL, X)
                    Next

                    L.Remove(MPL)

                    ' Unrotated back to machine orientation and simplified to arcs with tolerance
                    ' 0.01.
                    Dim BL = RM.Unrotate(MPL).Simplify_2_Bogen(0.01)

                    ' Fräsen
                    For Each TIEFE In Item.Z_Levels(T, False, False, -1.0)
                        Gcode.Anfahren(BL.First, True, False)
                        Item.Dive_Forward(BL, TIEFE, T)
                    Next
                Loop While L.Count > 0
            End If
        End If


        ' Schlichtkonturen mit demselben Werkzeug
        If Not Is_Carve AndAlso Singletool() Then
            If Item.Finishing_Same_Tool Then
                For Each P In Items
                    P.Prog_Simple_Kontur(T, True, False)
                Next
            End If
        End If

        Gcode.G00_Sicher(False)
        If T = T1 Then
            ' Braille domes are only emitted in the main-tool call.
            For Each X In Items
                X.Prog_Braille_Dome()
            Next
        End If
    End Sub


    ' Erzeugt den G-Code für eine Räumkontur über alle Tiefen
    Private Sub Prog(RK As c_Räumkontur, Miniwalls As Boolean)


        Set_Cursor(True)
        CAM_MSG("Pocket_Prog", Nothing, Double.MinValue, True)
        Flooper.Start()
        Last_Valid = 0

        With RK


            For Each TIEFE In Item.Z_Levels(.Title, False, False, -1.0)
                If Gcode.Escape Then Exit For

                Dim Is_First As Boolean = True


                Dim H As New _Hash
                RK.Hash(H)
                H.H(_Punkt.ProjectXY(Gcode.Pos_DEF))
                Dim L As New List(Of c_Bogenkontur)
                SyncLock File_Access_Lock
                    If File_Exists(H.Cachefile) Then
                        Dim BF As New BinaryFile(H.Cachefile, True, False, False, True)
                        BF.IOArcContours(L, False)
                        BF.Close()
                        GoTo SKP
                    End If
                End SyncLock


                Dim K As New Contour
                ' Linking below decrements K_Hits and sets Used flags. HS is restored at the end,
                ' so each depth starts with the full counts.
                Dim HS() As Integer = CType(.K_Hits.Clone(), Integer())
                ' Alle Schnittlinien als unbenutzt markieren
                Lists.Unuse_All(.Lanes)

                ' An undefined previous segment makes Next_Line return lane Last_Valid (0) in Rest
                ' mode. Add_Sammlung then ignores the still empty K.
                Dim I As _Linie.Segment2 = New _Linie.Segment2(Double.MinValue)
                Do
                    Dim Next_I As _Linie.Segment2 = Next_Line(RK, I)
                    If _Linie.NDEF(Next_I) Then Exit Do
                    If ReadAndClearFlag(Is_First) Then
                        ' Erster gültiger Punkt wird auf Nähe zur aktuellen Position optimiert
                        Next_I = _Linie.Anfahroptimieren(Next_I, RM.Rotate(Gcode.Pos_DEF, True))
                    Else
                        Next_I = _Linie.Anfahroptimieren(Next_I, I.EndPoint)
                    End If
                    Select Case Situation
                        Case ApproachMode.Direkt
                            ' Kürzesten Zwischenweg entlang der Kontur suchen
                            Dim ZW As Contour = .Finde_Zwischenweg(I.EndPoint, Next_I.StartPoint)
                            Dim ZW2 As Contour = .Finde_Zwischenweg(I.EndPoint, Next_I.EndPoint)
                            If ZW2.Länge > 0 AndAlso ZW2.Länge < ZW.Länge Then
                                ZW = ZW2.Copy(False, False)
                                Swap(Next_I.StartPoint, Next_I.EndPoint)
                            End If
                            ZW2 = New Contour({I.EndPoint})
                            ZW2.Add(.Finde_Zwischenweg(I.StartPoint, Next_I.StartPoint))
                            If ZW2.Länge > 0 AndAlso ZW2.Länge < ZW.Länge Then
                                ZW = ZW2.Copy(False, False)
                            End If
                            ZW2 = New Contour({I.EndPoint})
                            ZW2.Add(.Finde_Zwischenweg(I.StartPoint, Next_I.EndPoint))
                            If ZW2.Länge > 0 AndAlso ZW2.Länge < ZW.Länge Then
                                ZW = ZW2.Copy(False, False)
                                Swap(Next_I.StartPoint, Next_I.EndPoint)
                            End If
                            ' Links along the contour are accepted when shorter than three tool
                            ' diameters, for example under 18 with a 6 mm tool.
                            If ZW.Count > 0 AndAlso ZW.Länge < .ToolDiameter * 3 Then
                                K.Add(ZW)
                            ElseIf Is_Carve Then
                                ' Carve mode never bridges a long gap; it closes the collection so
                                ' the next lane starts with a new plunge.
                                Add_Sammlung(L, K, True, False)
                            Else
                                Dim LI As New _Linie.Segment2(I.EndPoint, Next_I.StartPoint)
                                ' A straight link must also stay more than radius + 0.05 away from
                                ' the walls.
                                If _Linie.Length2D(LI) < .ToolDiameter * 3 AndAlso Wall_Lima.Abstand(LI) > .ToolRadius + 0.05 Then
                                    K.Add(LI)
                                Else
                                    ' Umweg über einen überlappenden Punkt
                                    Dim EP As _Punkt.Point4D
                                    Dim AB As Double = Double.MaxValue
                                    If _Linie.Überlappend_X(I, Next_I.StartPoint) Then
                                        EP = Next_I.StartPoint
                                        AB = _Punkt.Distance2D(K.Last, Next_I.StartPoint)
                                    End If
                                    If _Linie.Überlappend_X(I, Next_I.EndPoint) AndAlso AB > _Punkt.Distance2D(K.Last, Next_I.EndPoint) Then
                                        EP = Next_I.EndPoint
                                        AB = _Punkt.Distance2D(K.Last, Next_I.EndPoint)
                                    End If
                                    If _Linie.Überlappend_X(Next_I, I.StartPoint) AndAlso AB > _Punkt.Distance2D(K.Last, I.StartPoint) Then
                                        EP = I.StartPoint
                                        AB = _Punkt.Distance2D(K.Last, I.StartPoint)
                                    End If
                                    If _Linie.Überlappend_X(Next_I, I.EndPoint) AndAlso AB > _Punkt.Distance2D(K.Last, I.EndPoint) Then
                                        EP = I.EndPoint
                                    End If
                                    K.Add(New _Punkt.Point4D(EP.X, K.Last.Y, 0, 0))
                                    K.Add(New _Punkt.Point4D(EP.X, Next_I.StartPoint.Y, 0, 0))
                                    Next_I = _Linie.Anfahroptimieren(Next_I, K.Last)
                                    K.Add(Next_I.StartPoint)
                                End If
                            End If
                        Case ApproachMode.Neben_Fertig
                            ' Starts a new collection at the point on the milled neighbour lane.
                            ' Direkt_Eintauchbar makes Prog_Sammlung plunge straight down there
                            ' instead of diving in.
                            Next_I = _Linie.Anfahroptimieren(Next_I, Eintauchpunkt)
                            Add_Sammlung(L, K, True, False)
                            K.Direkt_Eintauchbar = True
                            K.Add(Eintauchpunkt)
                        Case ApproachMode.Rest
                            ' Closes the current collection, so the chosen lane starts a new one.
                            Add_Sammlung(L, K, True, False)
                    End Select


                    ' Den Schnittpunkt zuweisen
                    K.Add(Next_I.StartPoint)
                    ' Wall
                    If IntHelpers.Pre_Dec(.K_Hits(CInt(Next_I.StartPoint.Radius)), 1) = 0 Then
                        Add_Wall(RK, K, Next_I.StartPoint)
                        .K_Hits(CInt(Next_I.StartPoint.Radius)) -= 1
                    End If
                    K.Add(Next_I.EndPoint)
                    ' Ende zur Wall

                    If IntHelpers.Pre_Dec(.K_Hits(CInt(Next_I.EndPoint.Radius)), 1) = 0 Then
                        Add_Wall(RK, K, Next_I.EndPoint)
                        .K_Hits(CInt(Next_I.EndPoint.Radius)) -= 1
                    End If


                    I = Next_I

                Loop
                ' Flushes the final collection of this depth.
                Add_Sammlung(L, K, True, False)

                Dim Temp As New List(Of Contour)
                ' Miniwalls hinzufügen, die von keiner Schnittlinie erreicht wurden
                If Miniwalls Then
                    ' Only contours that no lane ended on still read 0 here, because reached
                    ' contours have dropped to -1.
                    For X = 0 To .Contours.Count - 1
                        Lists.AddIfTrue(Temp, .K_Hits(X) = 0, .Contours(X))
                    Next
                End If

                ' Gibt es keine Linien, dann müssen alle Walls hier hinzugefügt werden.
                If RK.Lanes.Count = 0 Then
                    For X = 0 To .Walls.Count - 1
                        Temp.Add(.Walls(X))
                    Next
                End If
                ' Orders the extra loops nearest-first, starting from the end of the last
                ' collection.
                Add_Anfahroptimiert(L, Temp)
                .K_Hits = CType(HS.Clone(), Integer())

                Write_Cachefile(H.Cachefile, Sub(BW) BW.IOArcContours(L, False))


                ' Erzeugung des G-CODE
SKP:
                ' Reached directly from a cache hit, with L already loaded.
                Prog_Sammlung(L, TIEFE, .Title)

            Next
        End With
        Flooper.Stoppen(False)
        Set_Cursor(False)
        CAM_MSG_CLR("Pocket_Prog", RunState.None)
    End Sub

    ''' <summary>
    ''' Greedy nearest-neighbour ordering from AS_EP. Each Add_Sammlung call moves AS_EP to the end
    ''' of the loop just added.
    ''' </summary>
    Private Sub Add_Anfahroptimiert(L As List(Of c_Bogenkontur), K As List(Of Contour))
        While K.Count > 0
            Dim SP As Double = Double.MaxValue
            Dim AP As Integer = -1
            For C = 0 To K.Count - 1
                IntHelpers.SetTrackedLower(AP, K(C).Abstand(AS_EP, Double.MaxValue), SP, C)
            Next
            Add_Sammlung(L, K(AP), False, True)
            K.RemoveAt(AP)
        End While
    End Sub

    ' Fügt eine Sammlung (Kontur zusammenhängender Bewegungen) hinzu
    Private Sub Add_Sammlung(L As List(Of c_Bogenkontur), ByRef K As Contour, Kill_Me As Boolean, Optional Anfahroptimierung As Boolean = False)
        If K.Count = 0 Then Exit Sub
        If Anfahroptimierung Then K = K.Anfahroptimierung(AS_EP)
        AS_EP = K.Last
        L.Add(RM.Unrotate(K).Simplify_2_Bogen(0.01))
        L.Last.Direkt_Eintauchbar = K.Direkt_Eintauchbar
        If Kill_Me Then K = New Contour
    End Sub

    ''' <summary>
    ''' Cuts the loop of the contour whose index P.Radius holds, rotated to start at P, then returns
    ''' to P. In the single-tool pocket case Walls is indexed with the contour index; in carve
    ''' single-tool mode only P is added.
    ''' </summary>
    Private Sub Add_Wall(RK As c_Räumkontur, K As Contour, P As _Punkt.Point4D)
        If Not Singletool() Then
            K.Add_C(RK.Contours(CInt(P.Radius)).Anfahroptimierung(P), 0.01, True)
        ElseIf Not Is_Carve Then
            K.Add_C(RK.Walls(CInt(P.Radius)).Anfahroptimierung(P), 0.01, True)
        End If
        K.Add(P)
    End Sub

    ''' <summary>
    ''' A rapid approach is only made when the XY position differs by more than 0.001. Otherwise the
    ''' previous position is reused.
    ''' </summary>
    Private Sub Prog_Sammlung(L As List(Of c_Bogenkontur), Tiefe As _Tiefe, T As String)
        For Each B In L
            If Not _Punkt.XY_Gleich(Gcode.Pos, B.First, 0.001) Then
                Gcode.Anfahren(B.First, False, False)
                Gcode.Before_Down(T)
            End If
            If B.Direkt_Eintauchbar Then
                Gcode.Eintauchen(Tiefe)
            Else
                Gcode.Dive_In(B, Tiefe, T)
            End If
            Gcode.After_Down(T)
            B.Prog(Tiefe.ZPosition)
        Next
    End Sub

    ' Sucht die nächste zu fräsende Schnittlinie
    Private Function Next_Line(ByRef RK As c_Räumkontur, LL As _Linie.Segment2) As _Linie.Segment2
        With RK
            If .Lanes.Count = 0 Then
                Next_Line = New _Linie.Segment2(Double.MinValue)
            ElseIf _Linie.NDEF(LL) Then
                Situation = ApproachMode.Rest
                .Lanes(Last_Valid).Used = True
                Next_Line = .Lanes(Last_Valid).Line(0)
            Else
                ' Direkt benachbarte Linie
                Situation = ApproachMode.Direkt
                Dim Best As Integer = -1
                Dim Dist As Double = Double.MaxValue
                For C = 0 To .Lanes.Count - 1
                    Dim M As _Linie.Segment2 = .Lanes(C).Line(0)
                    ' Among unused lanes one stepover away in Y that overlap LL, keeps the one
                    ' whose end is nearest to LL's end point.
                    IntHelpers.SITL(Best, Not .Lanes(C).Used AndAlso ABS_Ungefähr(LL.StartPoint.Y - M.StartPoint.Y, .Zustellung) AndAlso _Linie.Überlappend(LL, M), _Linie.S_Endpunktabstand(M, LL.EndPoint), Dist, C)
                Next
                If Best > -1 Then
                    Last_Valid = Best
                    .Lanes(Best).Used = True
                    Next_Line = .Lanes(Best).Line(0)
                Else
                    If Not Is_Carve Then
                        ' Linie neben einer bereits gefrästen Linie
                        Situation = ApproachMode.Neben_Fertig
                        Best = -1
                        Dist = Double.MaxValue
                        ' For each unused lane S and each used lane X one stepover away, projects
                        ' the ends of S onto the row of X. The projection closest to LL's end that
                        ' still lies on X wins.
                        For S = 0 To .Lanes.Count - 1
                            If Not .Lanes(S).Used Then
                                For X = 0 To .Lanes.Count - 1
                                    If .Lanes(X).Used Then
                                        Dim LS As _Linie.Segment2 = .Lanes(S).Line(0)
                                        Dim LX As _Linie.Segment2 = .Lanes(X).Line(0)
                                        If ABS_Ungefähr(LS.StartPoint.Y - LX.StartPoint.Y, .Zustellung) Then
                                            For Each P In {New _Punkt.Point4D(LS.StartPoint.X, LX.StartPoint.Y, 0, 0), New _Punkt.Point4D(LS.EndPoint.X, LX.StartPoint.Y, 0, 0)}
                                                If _Linie.Überlappend_X(LX, P) AndAlso SetIfLower(_Punkt.SquaredDistance2D(LL.EndPoint, P), Dist) Then
                                                    Eintauchpunkt = P
                                                    Best = S
                                                End If
                                            Next
                                        End If
                                    End If
                                Next
                            End If
                        Next
                        If Best > -1 Then
                            Last_Valid = Best
                            .Lanes(Best).Used = True
                            Next_Line = .Lanes(Best).Line(0)
                            Exit Function
                        End If
                    End If
                    ' Beliebige Restlinie
                    Situation = ApproachMode.Rest
                    Best = -1
                    Dist = Double.MaxValue
                    For C = 0 To .Lanes.Count - 1
                        ' Fallback: the unused lane whose end is nearest to LL's end, in any row.
                        IntHelpers.SITL(Best, Not .Lanes(C).Used, _Linie.S_Endpunktabstand(.Lanes(C).Line(0), LL.EndPoint), Dist, C)
                    Next
                    If Best > -1 Then
                        Last_Valid = Best
                        .Lanes(Best).Used = True
                        Next_Line = .Lanes(Best).Line(0)
                    Else
                        Next_Line = New _Linie.Segment2(Double.MinValue)
                    End If
                End If
            End If
        End With
    End Function

    ''' <summary>
    ''' Two passes (A = 0, then 1), each painting pre-tool entries (Number 0) before main-tool
    ''' entries. Only the first pass uses item colours; the second paints both in white.
    ''' </summary>
    Public Sub Paint(G As Graphics)
        For A = 0 To 1
            For B = 0 To 1
                Dim Farbe As Color = Color.White
                If A = 0 AndAlso B = 0 Then Farbe = Color_Desaturate(Color_Lighten(Create_Color(Item, False), 0.7), 0.1)
                If A = 0 AndAlso B = 1 Then Farbe = Create_Color(Item, False)
                For Each RK In Contours
                    If RK.Number = B Then RK.Paint(G, RM, Item, Farbe, A)
                Next
            Next
        Next
    End Sub

    ''' <summary>
    ''' Returns 0 only for the current pre-clearing tool TR; every other tool gets 1.
    ''' </summary>
    Public Function T_Nr(T As String) As Integer
        If T = TR Then
            Return 0
        Else
            Return 1
        End If
    End Function

#End Region

End Class
End Namespace
