Namespace Calleza
''' <summary>
''' The file formats of the drawing: DXF, SVG, HPGL and CSV import and DXF export. Every importer
''' adds to the drawing and ends with Import_Abschließen (SVG for the renderer with Tidy_Up only).
''' </summary>
Partial Public Class DxfDocument

#Region "DXF Import"
    ''' <summary>One DXF record: the type after group code 0 and the groups up to the next 0.</summary>
    Private Class DXF_Satz
        Public Typ As String = ""
        Public Codes As New List(Of Integer)
        Public Werte As New List(Of String)
        ''' <summary>VERTEX records of a POLYLINE, ATTRIB records of an INSERT.</summary>
        Public Kinder As New List(Of DXF_Satz)

        ''' <summary>Value of the first group with this code, "" if there is none.</summary>
        Public Function S(Code As Integer) As String
            Dim I As Integer = Codes.IndexOf(Code)
            If I = -1 Then Return ""
            Return Werte(I)
        End Function
        Public Function D(Code As Integer, Optional Def As Double = 0) As Double
            Dim I As Integer = Codes.IndexOf(Code)
            If I = -1 Then Return Def
            Return ParseValue(Werte(I), Unit2.None, Def)
        End Function
        Public Function I(Code As Integer, Optional Def As Integer = 0) As Integer
            Return CInt(D(Code, Def))
        End Function
        ''' <summary>Point from the groups Code, Code + 10 and Code + 20 (X, Y, Z).</summary>
        Public Function P(Code As Integer) As Point4D
            Return New Point4D(D(Code), D(Code + 10), D(Code + 20), 0)
        End Function
    End Class

    Private Class DXF_Block
        Public Basis As Point4D
        Public Objekte As New List(Of DXF_Satz)
    End Class

    ''' <summary>
    ''' Affine map of a DXF entity into the drawing: X' = A x + B y + E, Y' = C x + D y + F,
    ''' Z' = SZ z + G. It carries the unit, block inserts and the mirrored object coordinate system.
    ''' </summary>
    Private Class DXF_Trafo
        Public A As Double = 1, B As Double = 0, C As Double = 0, D As Double = 1, E As Double = 0, F As Double = 0, SZ As Double = 1, G As Double = 0

        Public Function P(Q As Point4D) As Point4D
            Return New Point4D(A * Q.X + B * Q.Y + E, C * Q.X + D * Q.Y + F, SZ * Q.Z + G, Q.Radius)
        End Function
        ''' <summary>Linear part only, for direction vectors.</summary>
        Public Function L(X As Double, Y As Double) As Point4D
            Return New Point4D(A * X + B * Y, C * X + D * Y, 0, 0)
        End Function
        Public Function Det() As Double
            Return A * D - B * C
        End Function
        ''' <summary>True when circles stay circles: both columns equally long and at right angles.</summary>
        Public Function Ähnlich() As Boolean
            Dim Q As Double = A * A + C * C
            Return Math.Abs(Q - (B * B + D * D)) <= 0.000000001 * Q AndAlso Math.Abs(A * B + C * D) <= 0.000000001 * Q
        End Function
        ''' <summary>Me after I: first I, then Me.</summary>
        Public Function Nach(I As DXF_Trafo) As DXF_Trafo
            Dim R As New DXF_Trafo
            R.A = A * I.A + B * I.C : R.B = A * I.B + B * I.D
            R.C = C * I.A + D * I.C : R.D = C * I.B + D * I.D
            R.E = A * I.E + B * I.F + E : R.F = C * I.E + D * I.F + F
            R.SZ = SZ * I.SZ : R.G = SZ * I.G + G
            Return R
        End Function
        Public Shared Function Skalierung(Faktor As Double) As DXF_Trafo
            Return New DXF_Trafo With {.A = Faktor, .D = Faktor, .SZ = Faktor}
        End Function
        ''' <summary>
        ''' Object coordinate system of an entity whose extrusion points down (230 = -1, written by
        ''' mirroring CAD programs): X and Z change sign.
        ''' </summary>
        Public Shared Function OCS(E As DXF_Satz) As DXF_Trafo
            If E.D(230, 1) < 0 Then Return New DXF_Trafo With {.A = -1, .SZ = -1}
            Return New DXF_Trafo
        End Function
        ''' <summary>
        ''' Block insert: P' = Ins + Rot * (Scale * (P - Basis) + (OX, OY)); OX, OY are the column
        ''' and row offsets of an insert array.
        ''' </summary>
        Public Shared Function Einfügen(Ins As Point4D, Basis As Point4D, SX As Double, SY As Double, SZ As Double, Winkel As Double, OX As Double, OY As Double) As DXF_Trafo
            Dim CO As Double = Winkelfunktionen.Cos(Winkel), SI As Double = Winkelfunktionen.Sin(Winkel)
            Dim VX As Double = OX - SX * Basis.X, VY As Double = OY - SY * Basis.Y
            Return New DXF_Trafo With {.A = CO * SX, .B = -SI * SY, .C = SI * SX, .D = CO * SY,
                                       .E = Ins.X + CO * VX - SI * VY, .F = Ins.Y + SI * VX + CO * VY,
                                       .SZ = SZ, .G = Ins.Z - SZ * Basis.Z}
        End Function
    End Class

    ''' <summary>Layer indexes of the file being imported by name; DXF layer names ignore case.</summary>
    Private DXF_Layerindex As New Dictionary(Of String, Integer)(StringComparer.OrdinalIgnoreCase)

    ''' <summary>
    ''' Imports a DXF file (group-code text, R12 and later): LINE, LWPOLYLINE, POLYLINE/VERTEX, ARC,
    ''' CIRCLE, ELLIPSE, SPLINE, TEXT, MTEXT and INSERT of blocks. Layers keep their names. The unit
    ''' comes from $INSUNITS, else from the setting Length_DXF (asked while it is Ask).
    ''' </summary>
    Public Sub Import(D As String)
        Dim Sätze As List(Of DXF_Satz) = DXF_Lesen(D)
        Dim Blöcke As New Dictionary(Of String, DXF_Block)(StringComparer.OrdinalIgnoreCase)
        Dim Objekte As New List(Of DXF_Satz)
        Dim Block As DXF_Block = Nothing
        Dim Abschnitt As String = ""
        Dim Einheit As Integer = 0
        DXF_Layerindex.Clear()

        For Each S As DXF_Satz In Sätze
            Select Case S.Typ
                Case "SECTION"
                    Abschnitt = S.S(2).Trim.ToUpperInvariant
                    ' The header variables have no code 0, so they all sit in this record.
                    If Abschnitt = "HEADER" Then
                        For I As Integer = 0 To S.Codes.Count - 2
                            If S.Codes(I) = 9 AndAlso S.Werte(I).Trim = "$INSUNITS" Then Einheit = ParseInteger(S.Werte(I + 1).Trim, 0)
                        Next
                    End If
                    Continue For
                Case "ENDSEC"
                    Abschnitt = ""
                    Continue For
                Case "EOF"
                    Exit For
            End Select

            Select Case Abschnitt
                Case "TABLES"
                    If S.Typ = "LAYER" Then
                        ' A negative colour means the layer is switched off; it is added like a
                        ' frozen one (flag 1).
                        Dim Flags As Integer = S.I(70)
                        If S.I(62, 7) < 0 Then Flags = Flags Or 1
                        DXF_Layer(S.S(2).Trim, Flags)
                    End If
                Case "BLOCKS"
                    If S.Typ = "BLOCK" Then
                        Block = New DXF_Block With {.Basis = S.P(10)}
                        Blöcke(S.S(2).Trim) = Block
                    ElseIf S.Typ = "ENDBLK" Then
                        Block = Nothing
                    ElseIf Block IsNot Nothing Then
                        DXF_Sammeln(Block.Objekte, S)
                    End If
                Case "ENTITIES"
                    ' Paper space entities (67 = 1) are not part of the drawing.
                    If S.I(67) <> 1 Then DXF_Sammeln(Objekte, S)
            End Select
        Next

        If Objekte.Count > 0 Then
            Dim U As Unit2
            Select Case Einheit
                Case 1 : U = Unit2.Inch
                Case 2 : U = Unit2.ft
                Case 4 : U = Unit2.mm
                Case 5 : U = Unit2.cm
                Case 6 : U = Unit2.m
                Case 9 : U = Unit2.mil
                Case 13 : U = Unit2.µm
                Case Else : U = dlg_Unit.Get_Unit(Length_DXF, False)
            End Select
            Dim T As DXF_Trafo = DXF_Trafo.Skalierung(EH.To_Base(1, U))
            For Each O As DXF_Satz In Objekte
                DXF_Objekt(O, T, "", Blöcke, 0)
            Next
        End If

        Import_Abschließen(False)
    End Sub

    ''' <summary>
    ''' Reads the file as pairs of lines (group code, value) into records. UTF-8 if the file is
    ''' valid UTF-8 (R2007 and later), else the ANSI code page.
    ''' </summary>
    Private Function DXF_Lesen(D As String) As List(Of DXF_Satz)
        DXF_Lesen = New List(Of DXF_Satz)
        If Not File_Exists(D) Then Exit Function
        Dim B As Byte() = IO.File.ReadAllBytes(D)
        Dim Txt As String
        Try
            Txt = New Global.System.Text.UTF8Encoding(False, True).GetString(B)
        Catch ex As Exception
            Txt = Global.System.Text.Encoding.Default.GetString(B)
        End Try
        Txt = Txt.TrimStart(ChrW(&HFEFF))

        Dim Zeilen As String() = Txt.Split(New String() {vbCrLf, vbLf, vbCr}, StringSplitOptions.None)
        Dim Satz As DXF_Satz = Nothing
        For I As Integer = 0 To Zeilen.Length - 2 Step 2
            Dim Code As Integer
            ' A line that is no group code ends the readable part (binary DXF, damaged file).
            If Not Integer.TryParse(Zeilen(I).Trim, Code) Then Exit For
            If Code = 0 Then
                Satz = New DXF_Satz With {.Typ = Zeilen(I + 1).Trim.ToUpperInvariant}
                DXF_Lesen.Add(Satz)
            ElseIf Satz IsNot Nothing Then
                Satz.Codes.Add(Code)
                Satz.Werte.Add(Zeilen(I + 1))
            End If
        Next
    End Function

    ''' <summary>VERTEX and ATTRIB records go to the POLYLINE or INSERT before them.</summary>
    Private Sub DXF_Sammeln(L As List(Of DXF_Satz), S As DXF_Satz)
        Select Case S.Typ
            Case "VERTEX", "ATTRIB"
                If L.Count > 0 Then L(L.Count - 1).Kinder.Add(S)
            Case "SEQEND"
            Case Else
                L.Add(S)
        End Select
    End Sub

    ''' <summary>Index of the layer Name of the file being imported, added if new.</summary>
    Private Function DXF_Layer(Name As String, Optional Flags As Integer = 0) As Integer
        If Name = "" Then Name = "0"
        Dim I As Integer
        If DXF_Layerindex.TryGetValue(Name, I) Then Return I
        I = Add_Layer(Name, Nothing, Flags)
        DXF_Layerindex(Name) = I
        Return I
    End Function

    ''' <summary>
    ''' Adds one entity, mapped by T. Entities of a block on layer "0" take the layer of the
    ''' insert (Erbe).
    ''' </summary>
    Private Sub DXF_Objekt(E As DXF_Satz, T As DXF_Trafo, Erbe As String, Blöcke As Dictionary(Of String, DXF_Block), Tiefe As Integer)
        Dim LN As String = E.S(8).Trim
        If LN = "" Then LN = "0"
        If LN = "0" AndAlso Erbe <> "" Then LN = Erbe
        Dim LI As Integer = DXF_Layer(LN)
        ' Entities defined in the object coordinate system.
        Dim TO_ As DXF_Trafo = T.Nach(DXF_Trafo.OCS(E))

        Select Case E.Typ
            Case "LINE"
                Add_Line(New Segment2(T.P(E.P(10)), T.P(E.P(11))), LI, True, -1)
                Obj_Nr += 1

            Case "LWPOLYLINE"
                Dim Elevation As Double = E.D(38)
                Dim Pkte As New List(Of Point4D), Bulges As New List(Of Double)
                For I As Integer = 0 To E.Codes.Count - 1
                    Dim V As Double = ParseValue(E.Werte(I))
                    Select Case E.Codes(I)
                        Case 10
                            Pkte.Add(New Point4D(V, 0, Elevation, 0))
                            Bulges.Add(0)
                        Case 20
                            If Pkte.Count > 0 Then Pkte(Pkte.Count - 1) = New Point4D(Pkte(Pkte.Count - 1).X, V, Elevation, 0)
                        Case 42
                            If Bulges.Count > 0 Then Bulges(Bulges.Count - 1) = V
                    End Select
                Next
                DXF_Polylinie(Pkte, Bulges, (E.I(70) And 1) = 1, TO_, LI)

            Case "POLYLINE"
                Dim Flags As Integer = E.I(70)
                ' Polygon and polyface meshes (16, 64) are surfaces, not lines.
                If (Flags And 80) <> 0 Then Exit Sub
                Dim Dreid As Boolean = (Flags And 8) <> 0
                Dim Pkte As New List(Of Point4D), Bulges As New List(Of Double)
                For Each V As DXF_Satz In E.Kinder
                    ' Spline frame control points (16) are not on the curve.
                    If V.Typ <> "VERTEX" OrElse (V.I(70) And 16) <> 0 Then Continue For
                    If Dreid Then Pkte.Add(V.P(10)) Else Pkte.Add(New Point4D(V.D(10), V.D(20), E.D(30), 0))
                    Bulges.Add(V.D(42))
                Next
                ' A 3D polyline lies in world coordinates and has no bulges.
                DXF_Polylinie(Pkte, Bulges, (Flags And 1) = 1, If(Dreid, T, TO_), LI)

            Case "CIRCLE"
                DXF_Bogen(E.P(10), E.D(40), 0, 360, False, TO_, LI, True)
            Case "ARC"
                DXF_Bogen(E.P(10), E.D(40), E.D(50), E.D(51), False, TO_, LI, True)

            Case "ELLIPSE"
                ' Centre and major axis are in world coordinates; the minor axis is the major
                ' axis turned by 90° about the extrusion and shortened by the ratio (40).
                Dim MX As Double = E.D(11), MY As Double = E.D(21), Ratio As Double = E.D(40, 1)
                Dim SG As Double = If(E.D(230, 1) < 0, -1, 1)
                Dim U As Point4D = T.L(MX, MY), V As Point4D = T.L(-SG * MY * Ratio, SG * MX * Ratio)
                Add_Punkte(Ellipse_Punkte(T.P(E.P(10)), U, V, RadiansToDegrees(E.D(41, 0)), RadiansToDegrees(E.D(42, 2 * Math.PI))), LI)
                Obj_Nr += 1

            Case "SPLINE"
                DXF_Spline(E, T, LI)

            Case "TEXT"
                Texts.Add(New c_DXF_Text(DXF_Text_Klar(E.S(1), False), TO_.P(E.P(10)), LN))
            Case "MTEXT"
                ' Long MTEXT contents are split into 3-groups before the final 1-group.
                Dim S As String = ""
                For I As Integer = 0 To E.Codes.Count - 1
                    If E.Codes(I) = 3 Then S &= E.Werte(I)
                Next
                Texts.Add(New c_DXF_Text(DXF_Text_Klar(S & E.S(1), True), T.P(E.P(10)), LN))

            Case "INSERT"
                Dim B As DXF_Block = Nothing
                ' Blocks inserting themselves are cut off.
                If Tiefe > 16 OrElse Not Blöcke.TryGetValue(E.S(2).Trim, B) Then Exit Sub
                Dim Spalten As Integer = Math.Max(1, E.I(70, 1)), Reihen As Integer = Math.Max(1, E.I(71, 1))
                For SP As Integer = 0 To Spalten - 1
                    For RE As Integer = 0 To Reihen - 1
                        Dim TI As DXF_Trafo = TO_.Nach(DXF_Trafo.Einfügen(E.P(10), B.Basis, E.D(41, 1), E.D(42, 1), E.D(43, 1), E.D(50), SP * E.D(44), RE * E.D(45)))
                        For Each O As DXF_Satz In B.Objekte
                            DXF_Objekt(O, TI, LN, Blöcke, Tiefe + 1)
                        Next
                    Next
                Next
        End Select
    End Sub

    ''' <summary>
    ''' One entity from polyline vertices; Bulges(I) bends the segment from vertex I to the next
    ''' (tan of a quarter of the included angle, positive counterclockwise).
    ''' </summary>
    Private Sub DXF_Polylinie(Pkte As List(Of Point4D), Bulges As List(Of Double), Geschlossen As Boolean, T As DXF_Trafo, LI As Integer)
        If Pkte.Count < 2 Then Exit Sub
        Dim Anzahl As Integer = If(Geschlossen, Pkte.Count, Pkte.Count - 1)
        For I As Integer = 0 To Anzahl - 1
            Dim P1 As Point4D = Pkte(I), P2 As Point4D = Pkte((I + 1) Mod Pkte.Count)
            If P1.X = P2.X AndAlso P1.Y = P2.Y AndAlso P1.Z = P2.Z Then Continue For
            Dim W1 As Point4D = T.P(P1), W2 As Point4D = T.P(P2)
            Dim N0 As Integer = C_Lines
            If Bulges(I) <> 0 AndAlso P1.Z = P2.Z Then
                Dim Theta As Double = 4 * Winkelfunktionen.Atan(Bulges(I))
                Dim Sehne As Double = Math.Sqrt((P2.X - P1.X) ^ 2 + (P2.Y - P1.Y) ^ 2)
                ' Signed radius: negative for a clockwise bulge.
                Dim R As Double = Sehne / (2 * Winkelfunktionen.Sin(Theta / 2))
                Dim Phi As Double = Winkelfunktionen.Atan2(P2.Y - P1.Y, P2.X - P1.X) - 90 - Theta / 2
                Dim M As New Point4D(P1.X - R * Winkelfunktionen.Cos(Phi), P1.Y - R * Winkelfunktionen.Sin(Phi), P1.Z, 0)
                Dim Ok As Boolean
                If Theta > 0 Then
                    Ok = DXF_Bogen(M, R, Phi, Phi + Theta, False, T, LI, False)
                Else
                    Ok = DXF_Bogen(M, -R, Phi + 180 + Theta, Phi + 180, True, T, LI, False)
                End If
                If Ok Then
                    ' The arc ends exactly on the vertices, so the entity stays connected.
                    Lines(N0).StartPoint = New Point4D(W1.X, W1.Y, W1.Z, 1)
                    Lines(C_Lines - 1).EndPoint = New Point4D(W2.X, W2.Y, W2.Z, 1)
                    Continue For
                End If
            End If
            Add_Line(New Segment2(W1, W2), LI, True, -1)
        Next
        Obj_Nr += 1
    End Sub

    ''' <summary>
    ''' Adds an arc around M with radius R from SA to EA (degrees, counterclockwise), mapped by T;
    ''' Rückwärts runs it from EA to SA. While T keeps circles, it is built by
    ''' Create_Kreissegment with a Kreis; otherwise its lines follow the distorted ellipse. With
    ''' Eigenes_Obj it is an entity of its own, else part of entity Obj_Nr. Returns False when
    ''' the radius is out of range and nothing was added.
    ''' </summary>
    Private Function DXF_Bogen(M As Point4D, R As Double, SA As Double, EA As Double, Rückwärts As Boolean, T As DXF_Trafo, LI As Integer, Eigenes_Obj As Boolean) As Boolean
        While EA <= SA : EA += 360 : End While
        While EA > SA + 360 : EA -= 360 : End While
        Dim Vollkreis As Boolean = EA - SA >= 360 - 0.000000001
        Dim MW As Point4D = T.P(M)
        Dim N0 As Integer = C_Lines

        If T.Ähnlich Then
            Dim PA As Point4D = T.P(New Point4D(M.X + R * Winkelfunktionen.Cos(SA), M.Y + R * Winkelfunktionen.Sin(SA), M.Z, 0))
            Dim PE As Point4D = T.P(New Point4D(M.X + R * Winkelfunktionen.Cos(EA), M.Y + R * Winkelfunktionen.Sin(EA), M.Z, 0))
            Dim WA As Double = Winkelfunktionen.Atan2(PA.Y - MW.Y, PA.X - MW.X)
            Dim WE As Double = Winkelfunktionen.Atan2(PE.Y - MW.Y, PE.X - MW.X)
            ' A mirroring map turns the arc clockwise: its counterclockwise form runs end to start.
            If T.Det < 0 Then
                Dim H As Double = WA : WA = WE : WE = H
                Rückwärts = Not Rückwärts
            End If
            If Vollkreis Then WE = WA + 360
            Create_Kreissegment(MW.X, MW.Y, R * Math.Sqrt(Math.Abs(T.Det)), WA, WE, LI, Vollkreis)
            If C_Lines = N0 Then Return False
            If Not Eigenes_Obj Then Obj_Nr -= 1
            Kreise(Kreise.Count - 1).Point.Z = MW.Z
            For I As Integer = N0 To C_Lines - 1
                Lines(I).StartPoint.Z = MW.Z
                Lines(I).EndPoint.Z = MW.Z
            Next
            If Rückwärts Then Linien_Umkehren(N0)
        Else
            Dim PL As List(Of Point4D) = Ellipse_Punkte(MW, T.L(R, 0), T.L(0, R), SA, EA)
            If PL.Count < 2 Then Return False
            If Rückwärts Then PL.Reverse()
            Add_Punkte(PL, LI)
            If Eigenes_Obj Then Obj_Nr += 1
        End If
        Return True
    End Function

    ''' <summary>
    ''' Points of the ellipse MW + cos(t) U + sin(t) V for t from A1 to A2 (degrees), spaced like
    ''' Bögen.Bogen; only the two ends are marked as vertices.
    ''' </summary>
    Private Function Ellipse_Punkte(MW As Point4D, U As Point4D, V As Point4D, A1 As Double, A2 As Double) As List(Of Point4D)
        Dim PL As New List(Of Point4D)
        Dim RU As Double = Math.Sqrt(U.X * U.X + U.Y * U.Y), RV As Double = Math.Sqrt(V.X * V.X + V.Y * V.Y)
        For Each Q As Point4D In Bögen.Bogen(A1, A2, New Point4D(0, 0, 0, 0), RU, RV, True)
            Dim CT As Double = Q.X / RU, ST As Double = Q.Y / RV
            PL.Add(New Point4D(MW.X + CT * U.X + ST * V.X, MW.Y + CT * U.Y + ST * V.Y, MW.Z, 0))
        Next
        If PL.Count < 2 Then Return PL
        PL(0) = New Point4D(PL(0), PL(0).Z, 1)
        PL(PL.Count - 1) = New Point4D(PL(PL.Count - 1), PL(PL.Count - 1).Z, 1)
        Return PL
    End Function

    ''' <summary>
    ''' Adds the lines between the points to entity Obj_Nr; each point's Radius (1 vertex, 0
    ''' interpolated) is kept.
    ''' </summary>
    Private Sub Add_Punkte(PL As List(Of Point4D), LI As Integer)
        For I As Integer = 0 To PL.Count - 2
            Add_Line(New Segment2(PL(I), PL(I + 1)), LI, True, -1)
            Lines(C_Lines - 1).StartPoint.Radius = PL(I).Radius
            Lines(C_Lines - 1).EndPoint.Radius = PL(I + 1).Radius
        Next
    End Sub

    ''' <summary>Reverses the order and direction of the lines from index N0 on.</summary>
    Private Sub Linien_Umkehren(N0 As Integer)
        Dim I As Integer = N0, J As Integer = C_Lines - 1
        While I <= J
            Dim L As Segment2 = Lines(I)
            Lines(I) = Lines(J)
            Lines(J) = L
            Dim P As Point4D = Lines(I).StartPoint : Lines(I).StartPoint = Lines(I).EndPoint : Lines(I).EndPoint = P
            If I <> J Then P = Lines(J).StartPoint : Lines(J).StartPoint = Lines(J).EndPoint : Lines(J).EndPoint = P
            I += 1 : J -= 1
        End While
    End Sub

    ''' <summary>
    ''' SPLINE: the (rational) B-spline from degree (71), knots (40), weights (41) and control
    ''' points (10), evaluated by de Boor; without usable control points, lines through the fit
    ''' points (11).
    ''' </summary>
    Private Sub DXF_Spline(E As DXF_Satz, T As DXF_Trafo, LI As Integer)
        Dim Grad As Integer = E.I(71, 3)
        Dim Knoten As New List(Of Double), Gewichte As New List(Of Double)
        Dim CP As New List(Of Point4D), FP As New List(Of Point4D)
        For I As Integer = 0 To E.Codes.Count - 1
            Dim V As Double = ParseValue(E.Werte(I))
            Select Case E.Codes(I)
                Case 40 : Knoten.Add(V)
                Case 41 : Gewichte.Add(V)
                Case 10 : CP.Add(New Point4D(V, 0, 0, 0))
                Case 20 : If CP.Count > 0 Then CP(CP.Count - 1) = New Point4D(CP(CP.Count - 1).X, V, 0, 0)
                Case 30 : If CP.Count > 0 Then CP(CP.Count - 1) = New Point4D(CP(CP.Count - 1).X, CP(CP.Count - 1).Y, V, 0)
                Case 11 : FP.Add(New Point4D(V, 0, 0, 0))
                Case 21 : If FP.Count > 0 Then FP(FP.Count - 1) = New Point4D(FP(FP.Count - 1).X, V, 0, 0)
                Case 31 : If FP.Count > 0 Then FP(FP.Count - 1) = New Point4D(FP(FP.Count - 1).X, FP(FP.Count - 1).Y, V, 0)
            End Select
        Next

        Dim PL As New List(Of Point4D)
        Dim N As Integer = CP.Count - 1
        If Grad >= 1 AndAlso N >= Grad AndAlso Knoten.Count = N + Grad + 2 Then
            ' An affine map may be applied to the control points before evaluating.
            For I As Integer = 0 To N
                CP(I) = T.P(CP(I))
            Next
            Dim T0 As Double = Knoten(Grad), T1 As Double = Knoten(N + 1)
            Dim Schritte As Integer = Math.Min(Math.Max(16, (N + 1) * 10), 5000)
            For S As Integer = 0 To Schritte
                PL.Add(DeBoor(T0 + (T1 - T0) * S / Schritte, Grad, Knoten, CP, Gewichte))
            Next
        Else
            For Each P As Point4D In FP
                PL.Add(T.P(P))
            Next
        End If
        If PL.Count < 2 Then Exit Sub
        PL(0) = New Point4D(PL(0), PL(0).Z, 1)
        PL(PL.Count - 1) = New Point4D(PL(PL.Count - 1), PL(PL.Count - 1).Z, 1)
        Add_Punkte(PL, LI)
        Obj_Nr += 1
    End Sub

    Private Function DeBoor(U As Double, Grad As Integer, Knoten As List(Of Double), CP As List(Of Point4D), Gewichte As List(Of Double)) As Point4D
        Dim N As Integer = CP.Count - 1
        Dim K As Integer = Grad
        While K < N AndAlso Knoten(K + 1) <= U
            K += 1
        End While
        ' Homogeneous points (x w, y w, z w, w).
        Dim DX(Grad), DY(Grad), DZ(Grad), DW(Grad) As Double
        For J As Integer = 0 To Grad
            Dim I As Integer = J + K - Grad
            Dim W As Double = If(I < Gewichte.Count, Gewichte(I), 1)
            DX(J) = CP(I).X * W : DY(J) = CP(I).Y * W : DZ(J) = CP(I).Z * W : DW(J) = W
        Next
        For R As Integer = 1 To Grad
            For J As Integer = Grad To R Step -1
                Dim Nenner As Double = Knoten(J + 1 + K - R) - Knoten(J + K - Grad)
                Dim Alpha As Double = If(Nenner = 0, 0, (U - Knoten(J + K - Grad)) / Nenner)
                DX(J) = (1 - Alpha) * DX(J - 1) + Alpha * DX(J)
                DY(J) = (1 - Alpha) * DY(J - 1) + Alpha * DY(J)
                DZ(J) = (1 - Alpha) * DZ(J - 1) + Alpha * DZ(J)
                DW(J) = (1 - Alpha) * DW(J - 1) + Alpha * DW(J)
            Next
        Next
        Return New Point4D(DX(Grad) / DW(Grad), DY(Grad) / DW(Grad), DZ(Grad) / DW(Grad), 0)
    End Function

    ''' <summary>
    ''' Text content without DXF codes: \U+XXXX, %%c/%%d/%%p, and for MTEXT the formatting
    ''' (\P new line, {}, \f..; and the like).
    ''' </summary>
    Private Shared Function DXF_Text_Klar(S As String, MText As Boolean) As String
        If MText Then
            S = S.Replace("\P", vbCrLf).Replace("\~", " ")
            S = Global.System.Text.RegularExpressions.Regex.Replace(S, "\\S([^;]*?)[\^/#]([^;]*?);", "$1/$2")
            S = Global.System.Text.RegularExpressions.Regex.Replace(S, "\\[ACcFfHhQqTtWp][^;]*;", "")
            S = Global.System.Text.RegularExpressions.Regex.Replace(S, "\\[LlOoKkX]", "")
            S = Global.System.Text.RegularExpressions.Regex.Replace(S, "(?<!\\)[{}]", "")
            S = S.Replace("\{", "{").Replace("\}", "}").Replace("\\", "\")
        End If
        S = Global.System.Text.RegularExpressions.Regex.Replace(S, "\\U\+([0-9A-Fa-f]{4})", Function(M As Global.System.Text.RegularExpressions.Match) ChrW(Convert.ToInt32(M.Groups(1).Value, 16)).ToString)
        S = Global.System.Text.RegularExpressions.Regex.Replace(S, "%%[cC]", "⌀")
        S = Global.System.Text.RegularExpressions.Regex.Replace(S, "%%[dD]", "°")
        S = Global.System.Text.RegularExpressions.Regex.Replace(S, "%%[pP]", "±")
        S = Global.System.Text.RegularExpressions.Regex.Replace(S, "%%[uUoOkK]", "")
        Return S.Replace("%%%", "%")
    End Function
#End Region

#Region "SVG Import"
    ''' <summary>Presentation attributes an SVG element passes on to its children.</summary>
    Private Class SVG_Stil
        Public Fill As String = "black"
        Public Stroke As String = "none"
        Public Breite As Double = 1
        Public Unsichtbar As Boolean = False
        Public Function Kopie() As SVG_Stil
            Return DirectCast(MemberwiseClone(), SVG_Stil)
        End Function
    End Class

    Private Const Inkscape_NS As String = "http://www.inkscape.org/namespaces/inkscape"

    ''' <summary>
    ''' Imports an SVG file: path, rect, circle, ellipse, line, polyline and polygon, inside svg,
    ''' g and a, with their transforms; Inkscape layers become layers. Render = True fills
    ''' Render_Items from stroke and fill and keeps the SVG's Y down; Render = False asks the unit
    ''' (dlg_SVG_Unit) and turns Y up.
    ''' </summary>
    Public Sub SVG_Import(D As String, Render As Boolean)
        Dim X As XDocument
        Try
            Using R As Global.System.Xml.XmlReader = Global.System.Xml.XmlReader.Create(D, New Global.System.Xml.XmlReaderSettings With {.DtdProcessing = Global.System.Xml.DtdProcessing.Ignore, .XmlResolver = Nothing})
                X = XDocument.Load(R)
            End Using
        Catch ex As Exception
            ' Not readable as XML: nothing is imported.
            Exit Sub
        End Try

        SVG_Element(X.Root, New c_Transformation, New SVG_Stil, Render, Add_Layer("0", Nothing, 0))

        Tidy_Up(False, True)
        ' Icons: the origin of the workspace is not touched.
        If Render Then Exit Sub

        If C_Lines > 0 Then
            Dim F As Double = dlg_SVG_Unit.Get_Scale(Me)
            For I As Integer = 0 To C_Lines - 1
                Lines(I).StartPoint.X *= F : Lines(I).StartPoint.Y *= -F
                Lines(I).EndPoint.X *= F : Lines(I).EndPoint.Y *= -F
            Next
        End If
        Import_Abschließen(False)
    End Sub

    Private Sub SVG_Element(E As XElement, Parent As c_Transformation, ParentStil As SVG_Stil, Render As Boolean, LI As Integer)
        Dim St As SVG_Stil = ParentStil.Kopie
        St.Unsichtbar = False
        For Each N As String In {"fill", "stroke", "stroke-width", "display"}
            If E.Attribute(N) IsNot Nothing Then SVG_Stil_Setzen(St, N, E.Attribute(N).Value)
        Next
        If E.Attribute("style") IsNot Nothing Then
            For Each Teil As String In E.Attribute("style").Value.Split(";"c)
                Dim KV As String() = Teil.Split(":"c)
                If KV.Length = 2 Then SVG_Stil_Setzen(St, KV(0).Trim.ToLowerInvariant, KV(1).Trim)
            Next
        End If
        If St.Unsichtbar Then Exit Sub

        Dim TR As New c_Transformation
        TR.Items.AddRange(Parent.Items)
        If E.Attribute("transform") IsNot Nothing Then TR.Items.AddRange(SVG_Transformationen(E.Attribute("transform").Value))

        Dim Daten As String = ""
        Select Case E.Name.LocalName.ToLowerInvariant
            Case "svg", "g", "a", "switch"
                If E.Attribute(XName.Get("groupmode", Inkscape_NS)) IsNot Nothing AndAlso E.Attribute(XName.Get("groupmode", Inkscape_NS)).Value = "layer" AndAlso E.Attribute(XName.Get("label", Inkscape_NS)) IsNot Nothing Then
                    LI = Add_Layer(E.Attribute(XName.Get("label", Inkscape_NS)).Value, Nothing, 0)
                End If
                For Each K As XElement In E.Elements
                    SVG_Element(K, TR, St, Render, LI)
                Next
                Exit Sub
            Case "path"
                If E.Attribute("d") IsNot Nothing Then Daten = E.Attribute("d").Value
            Case "rect"
                Dim X As Double = SVG_Zahl(E, "x"), Y_ As Double = SVG_Zahl(E, "y"), W As Double = SVG_Zahl(E, "width"), H As Double = SVG_Zahl(E, "height")
                If W <= 0 OrElse H <= 0 Then Exit Sub
                ' A missing corner radius takes the other one.
                Dim RX As Double = SVG_Zahl(E, "rx", -1), RY As Double = SVG_Zahl(E, "ry", -1)
                If RX < 0 Then RX = RY
                If RY < 0 Then RY = RX
                RX = Math.Min(Math.Max(RX, 0), W / 2) : RY = Math.Min(Math.Max(RY, 0), H / 2)
                If RX > 0 AndAlso RY > 0 Then
                    Dim B As String = " A " & SVG_Z(RX) & " " & SVG_Z(RY) & " 0 0 1 "
                    Daten = "M " & SVG_Z(X + RX) & " " & SVG_Z(Y_) & " H " & SVG_Z(X + W - RX) & B & SVG_Z(X + W) & " " & SVG_Z(Y_ + RY) &
                            " V " & SVG_Z(Y_ + H - RY) & B & SVG_Z(X + W - RX) & " " & SVG_Z(Y_ + H) &
                            " H " & SVG_Z(X + RX) & B & SVG_Z(X) & " " & SVG_Z(Y_ + H - RY) &
                            " V " & SVG_Z(Y_ + RY) & B & SVG_Z(X + RX) & " " & SVG_Z(Y_) & " Z"
                Else
                    Daten = "M " & SVG_Z(X) & " " & SVG_Z(Y_) & " H " & SVG_Z(X + W) & " V " & SVG_Z(Y_ + H) & " H " & SVG_Z(X) & " Z"
                End If
            Case "circle", "ellipse"
                Dim CX As Double = SVG_Zahl(E, "cx"), CY As Double = SVG_Zahl(E, "cy")
                Dim RX As Double = SVG_Zahl(E, If(E.Attribute("r") IsNot Nothing, "r", "rx")), RY As Double = SVG_Zahl(E, If(E.Attribute("r") IsNot Nothing, "r", "ry"))
                If RX <= 0 OrElse RY <= 0 Then Exit Sub
                ' Two half arcs; no Z, the second arc ends on the start.
                Dim B As String = " A " & SVG_Z(RX) & " " & SVG_Z(RY) & " 0 1 1 "
                Daten = "M " & SVG_Z(CX + RX) & " " & SVG_Z(CY) & B & SVG_Z(CX - RX) & " " & SVG_Z(CY) & B & SVG_Z(CX + RX) & " " & SVG_Z(CY)
            Case "line"
                Daten = "M " & SVG_Z(SVG_Zahl(E, "x1")) & " " & SVG_Z(SVG_Zahl(E, "y1")) & " L " & SVG_Z(SVG_Zahl(E, "x2")) & " " & SVG_Z(SVG_Zahl(E, "y2"))
            Case "polyline", "polygon"
                If E.Attribute("points") Is Nothing Then Exit Sub
                Daten = "M " & E.Attribute("points").Value
                If E.Name.LocalName.ToLowerInvariant = "polygon" Then Daten &= " Z"
            Case Else
                ' defs, symbol, clipPath, mask, text, style, metadata ... are not drawn.
                Exit Sub
        End Select
        If Daten.Trim = "" Then Exit Sub

        Layer = LI
        Dim N0 As Integer = C_Lines
        Dim Pfad As New c_SVG_Path(Daten, Me)
        For I As Integer = N0 To C_Lines - 1
            Lines(I).StartPoint = SVG_Transform(TR, Lines(I).StartPoint)
            Lines(I).EndPoint = SVG_Transform(TR, Lines(I).EndPoint)
        Next
        Obj_Nr += 1
        If Render Then SVG_Render(N0, St)
    End Sub

    ''' <summary>One render item per subpath of the lines from N0 on: filled as a part, else stroked.</summary>
    Private Sub SVG_Render(N0 As Integer, St As SVG_Stil)
        Dim Fill As Color, Stroke As Color
        Dim Hat_Fill As Boolean = SVG_Farbe(St.Fill, Fill), Hat_Stroke As Boolean = SVG_Farbe(St.Stroke, Stroke)
        If Not Hat_Fill AndAlso Not Hat_Stroke Then Exit Sub
        Dim I As Integer = N0
        While I < C_Lines
            Dim K As New Contour(Lines(I).StartPoint)
            Dim O As Integer = Lines(I).OBJ
            While I < C_Lines AndAlso Lines(I).OBJ = O
                K.Add(Lines(I).EndPoint)
                I += 1
            End While
            Dim RI As New c_Renderinfo
            If Hat_Fill AndAlso K.Count > 2 Then
                K.Type = ContourKind.Part
                RI.C_Fill = Fill
                RI.C_Line = If(Hat_Stroke, Stroke, Fill)
                RI.W_Line = If(Hat_Stroke, St.Breite, 0)
            ElseIf Hat_Stroke Then
                K.Type = ContourKind.Engraving
                RI.C_Line = Stroke
                RI.W_Line = St.Breite
            Else
                Continue While
            End If
            Render_Items.Add(New c_Renderitem(K, RI))
        End While
    End Sub

    Private Sub SVG_Stil_Setzen(St As SVG_Stil, Name As String, Wert As String)
        If Wert = "inherit" Then Exit Sub
        Select Case Name
            Case "fill" : St.Fill = Wert
            Case "stroke" : St.Stroke = Wert
            Case "stroke-width" : St.Breite = ParseValue(Wert, Unit2.None, 1)
            Case "display" : St.Unsichtbar = (Wert = "none")
        End Select
    End Sub

    ''' <summary>
    ''' SVG colour: #RGB, #RRGGBB, rgb(r,g,b), names, currentColor (black), gradients (gray).
    ''' False for none.
    ''' </summary>
    Private Function SVG_Farbe(S As String, ByRef C As Color) As Boolean
        If S Is Nothing Then Return False
        Dim SL As String = S.Trim.ToLowerInvariant
        If SL = "" OrElse SL = "none" OrElse SL = "transparent" Then Return False
        If SL.StartsWith("#") Then
            If SL.Length = 4 Then SL = "#" & SL(1) & SL(1) & SL(2) & SL(2) & SL(3) & SL(3)
            C = Strings.SVG_Color(SL)
        ElseIf SL.StartsWith("rgb(") Then
            Dim W As List(Of String) = Split_SVG_Params(SL.Substring(4))
            If W.Count < 3 Then Return False
            C = Color.FromArgb(Math.Max(0, Math.Min(255, CInt(ParseValue(W(0))))), Math.Max(0, Math.Min(255, CInt(ParseValue(W(1))))), Math.Max(0, Math.Min(255, CInt(ParseValue(W(2))))))
        ElseIf SL.StartsWith("url(") Then
            C = Color.Gray
        Else
            C = Color.FromName(S.Trim)
            If Not C.IsKnownColor Then C = Color.Black
        End If
        Return True
    End Function

    ''' <summary>The transform list, outermost first, as c_SVG_Matrix items.</summary>
    Private Function SVG_Transformationen(S As String) As List(Of c_SVG_Matrix)
        SVG_Transformationen = New List(Of c_SVG_Matrix)
        For Each M As Global.System.Text.RegularExpressions.Match In Global.System.Text.RegularExpressions.Regex.Matches(S, "([A-Za-z]+)\s*\(([^)]*)\)")
            Dim CMD As String = M.Groups(1).Value.ToLowerInvariant
            Dim P As List(Of Double) = ParseValues(Split_SVG_Params(M.Groups(2).Value))
            ' rotate(a, cx, cy) turns about (cx, cy).
            If CMD = "rotate" AndAlso P.Count >= 3 Then
                SVG_Transformationen.Add(New c_SVG_Matrix("translate", New List(Of Double) From {P(1), P(2)}))
                SVG_Transformationen.Add(New c_SVG_Matrix("rotate", New List(Of Double) From {P(0)}))
                SVG_Transformationen.Add(New c_SVG_Matrix("translate", New List(Of Double) From {-P(1), -P(2)}))
            Else
                SVG_Transformationen.Add(New c_SVG_Matrix(CMD, P))
            End If
        Next
    End Function

    ''' <summary>Applies the innermost transform first; Z and the vertex mark stay.</summary>
    Private Function SVG_Transform(TR As c_Transformation, P As Point4D) As Point4D
        Dim Q As Point4D = P
        For I As Integer = TR.Items.Count - 1 To 0 Step -1
            Q = TR.Items(I).Transform(Q)
        Next
        Return New Point4D(Q.X, Q.Y, P.Z, P.Radius)
    End Function

    Private Function SVG_Zahl(E As XElement, Name As String, Optional Def As Double = 0) As Double
        If E.Attribute(Name) Is Nothing Then Return Def
        Return ParseValue(E.Attribute(Name).Value, Unit2.None, Def)
    End Function

    Private Shared Function SVG_Z(V As Double) As String
        Return V.ToString("R", Globalization.CultureInfo.InvariantCulture)
    End Function

    ''' <summary>
    ''' Splits SVG path data or a number list into tokens: each command letter alone, numbers
    ''' split at blanks, commas, a sign and a second decimal point ("10-5.5.5" gives 10, -5.5,
    ''' .5). An e or E belongs to the number as its exponent.
    ''' </summary>
    Public Function Split_SVG_Params(S As String) As List(Of String)
        Split_SVG_Params = New List(Of String)
        Dim T As String = ""
        For Each Z As Char In S
            If Z = "e"c OrElse Z = "E"c OrElse Char.IsDigit(Z) Then
                T &= Z
            ElseIf Char.IsLetter(Z) Then
                If T <> "" Then Split_SVG_Params.Add(T)
                Split_SVG_Params.Add(Z)
                T = ""
            ElseIf Z = "-"c OrElse Z = "+"c Then
                If T.EndsWith("e") OrElse T.EndsWith("E") Then
                    T &= Z
                Else
                    If T <> "" Then Split_SVG_Params.Add(T)
                    T = Z
                End If
            ElseIf Z = "."c Then
                If T.Contains(".") OrElse T.Contains("e") OrElse T.Contains("E") Then
                    Split_SVG_Params.Add(T)
                    T = "."
                Else
                    T &= Z
                End If
            Else
                If T <> "" Then Split_SVG_Params.Add(T)
                T = ""
            End If
        Next
        If T <> "" Then Split_SVG_Params.Add(T)
    End Function
#End Region

#Region "HPGL and CSV Import"
    ''' <summary>
    ''' Imports an HPGL plot file (.plt): PU and PD lift and lower the pen and move through their
    ''' coordinate pairs, PA and PR switch to absolute and relative coordinates; 40 units per mm.
    ''' Each pen-down run is one entity. Other commands are skipped.
    ''' </summary>
    Public Sub HPGL_Import(D As String)
        Dim S As String = Read_Textdatei(D, TextEncoding.ASCII, True)
        Dim LI As Integer = Add_Layer("0", Nothing, 0)
        Dim Pos As New Point4D(0, 0, 0, 0)
        Dim Unten As Boolean = False, Relativ As Boolean = False, Gezeichnet As Boolean = False
        Dim I As Integer = 0
        While I < S.Length - 1
            If Not Char.IsLetter(S(I)) OrElse Not Char.IsLetter(S(I + 1)) Then I += 1 : Continue While
            Dim Befehl As String = S.Substring(I, 2)
            I += 2
            ' A label runs to the ETX character and may hold letters.
            If Befehl = "LB" Then
                While I < S.Length AndAlso S(I) <> ChrW(3) : I += 1 : End While
                Continue While
            End If
            Dim Start As Integer = I
            While I < S.Length AndAlso Not Char.IsLetter(S(I)) AndAlso S(I) <> ";"c : I += 1 : End While
            Dim Werte As List(Of Double) = ParseValues(S.Substring(Start, I - Start).Split(New Char() {","c, " "c, ChrW(9), ChrW(13), ChrW(10)}, StringSplitOptions.RemoveEmptyEntries).ToList)

            Select Case Befehl
                Case "PU"
                    Unten = False
                    If Gezeichnet Then Obj_Nr += 1 : Gezeichnet = False
                Case "PD" : Unten = True
                Case "PA" : Relativ = False
                Case "PR" : Relativ = True
                Case "IN"
                    Unten = False : Relativ = False
                    If Gezeichnet Then Obj_Nr += 1 : Gezeichnet = False
                    Continue While
                Case Else
                    Continue While
            End Select
            For K As Integer = 0 To Werte.Count - 2 Step 2
                Dim Q As New Point4D(Werte(K), Werte(K + 1), 0, 0)
                If Relativ Then Q = New Point4D(Pos.X + Q.X, Pos.Y + Q.Y, 0, 0)
                If Unten AndAlso (Q.X <> Pos.X OrElse Q.Y <> Pos.Y) Then
                    Add_Line(New Segment2(New Point4D(Pos.X / 40, Pos.Y / 40, 0, 0), New Point4D(Q.X / 40, Q.Y / 40, 0, 0)), LI, True, -1)
                    Gezeichnet = True
                End If
                Pos = Q
            Next
        End While
        If Gezeichnet Then Obj_Nr += 1
        Import_Abschließen(False)
    End Sub

    ''' <summary>
    ''' Imports a two-column text file (X, Y per line, separators found by Textfile_Reader) as
    ''' lines through the points; an empty line starts a new entity.
    ''' </summary>
    Public Sub CSV_Import(D As String)
        Dim TR As New Textfile_Reader(D, TextEncoding.ASCII)
        TR.Analyze()
        Dim LI As Integer = Add_Layer("0", Nothing, 0)
        Dim Letzter As New Point4D(Double.MinValue)
        Do Until TR.EOF
            Dim P As Point4D = TR.Read_Point
            If P.X = Double.MinValue Then
                If _Punkt.IsDefined(Letzter) Then Obj_Nr += 1
                Letzter = New Point4D(Double.MinValue)
                Continue Do
            End If
            If _Punkt.IsDefined(Letzter) Then Add_Line(New Segment2(Letzter, P), LI, True, -1)
            Letzter = P
        Loop
        TR.Close()
        Obj_Nr += 1
        Import_Abschließen(False)
    End Sub
#End Region

#Region "DXF Export"
    ''' <summary>
    ''' Writes the drawing as DXF (R12): connected lines of one entity as POLYLINE (arcs as
    ''' bulges), lone arcs and circles as ARC and CIRCLE, single lines as LINE, texts as TEXT.
    ''' The resources dxf_header and dxf_footer frame the entities when present, else a header
    ''' with units (mm) and the layer table is written. OpenEditor starts the editor of the
    ''' setting DXF_Editor (else the program the system links to .dxf) and the main window's
    ''' T_DXF_Edit, which reloads the drawing when DXF_Edit_Process ends.
    ''' </summary>
    Public Sub Export(D As String, OpenEditor As Boolean)
        Dim W As New Global.System.Text.StringBuilder
        Dim Kopf As String = Get_Res_Str("dxf_header"), Fuß As String = Get_Res_Str("dxf_footer")

        If String.IsNullOrEmpty(Kopf) Then
            Dim Namen As New List(Of String) From {"0"}
            For Each L As _Layer In Layers
                If Not Namen.Contains(L.Name) AndAlso L.Name <> "" Then Namen.Add(L.Name)
            Next
            For Each T As c_DXF_Text In Texts
                If T.Label <> "" AndAlso Not Namen.Contains(T.Label) Then Namen.Add(T.Label)
            Next
            DXF_G(W, 0, "SECTION") : DXF_G(W, 2, "HEADER")
            DXF_G(W, 9, "$ACADVER") : DXF_G(W, 1, "AC1009")
            DXF_G(W, 9, "$INSUNITS") : DXF_G(W, 70, "4")
            DXF_G(W, 0, "ENDSEC")
            DXF_G(W, 0, "SECTION") : DXF_G(W, 2, "TABLES")
            DXF_G(W, 0, "TABLE") : DXF_G(W, 2, "LAYER") : DXF_G(W, 70, Namen.Count.ToString)
            For Each N As String In Namen
                ' A hidden layer is written switched off (negative colour).
                Dim Sichtbar As Boolean = Not Layers.Exists(Function(x) x.Name = N AndAlso Not x.Visible)
                DXF_G(W, 0, "LAYER") : DXF_G(W, 2, N) : DXF_G(W, 70, "0") : DXF_G(W, 62, If(Sichtbar, "7", "-7"))
            Next
            DXF_G(W, 0, "ENDTAB")
            DXF_G(W, 0, "ENDSEC")
            DXF_G(W, 0, "SECTION") : DXF_G(W, 2, "ENTITIES")
        Else
            W.Append(Kopf)
            If Not Kopf.EndsWith(vbLf) Then W.Append(vbCrLf)
        End If

        ' Runs of connected lines with the same entity and layer.
        Dim I As Integer = 0
        While I < C_Lines
            Dim J As Integer = I + 1
            While J < C_Lines AndAlso Lines(J).OBJ = Lines(I).OBJ AndAlso Lines(J).Layer = Lines(I).Layer AndAlso Gleich_3D(Lines(J).StartPoint, Lines(J - 1).EndPoint)
                J += 1
            End While
            DXF_Zug(W, I, J - 1)
            I = J
        End While

        For Each T As c_DXF_Text In Texts
            DXF_G(W, 0, "TEXT") : DXF_G(W, 8, If(T.Label = "", "0", T.Label))
            DXF_G(W, 10, DXF_Zahl(T.Position.X)) : DXF_G(W, 20, DXF_Zahl(T.Position.Y)) : DXF_G(W, 30, DXF_Zahl(T.Position.Z))
            ' TEXT is one line; characters beyond ASCII go as \U+XXXX, which readers of every code page decode.
            Dim S As String = ""
            For Each Z As Char In T.Content.Replace(vbCrLf, " ").Replace(vbLf, " ")
                S &= If(AscW(Z) > 126, "\U+" & AscW(Z).ToString("X4"), Z.ToString)
            Next
            DXF_G(W, 40, "2.5") : DXF_G(W, 1, S)
        Next

        If String.IsNullOrEmpty(Fuß) Then
            DXF_G(W, 0, "ENDSEC") : DXF_G(W, 0, "EOF")
        Else
            W.Append(Fuß)
        End If
        IO.File.WriteAllText(D, W.ToString, Global.System.Text.Encoding.Default)

        If OpenEditor Then
            Try
                ' Another program opens the file by the system's own path, not the program's backslash one.
                D = D.Replace("\"c, IO.Path.DirectorySeparatorChar)
                If DXF_Editor <> "" Then
                    mw.DXF_Edit_Process = Process.Start(DXF_Editor, """" & D & """")
                Else
                    mw.DXF_Edit_Process = Process.Start(D)
                End If
                mw.T_DXF_Edit.Start()
            Catch ex As Exception
                MessageDialog.MSG(ex.Message)
            End Try
        End If
    End Sub

    ''' <summary>Writes the lines I0 to I1, one connected run of an entity.</summary>
    Private Sub DXF_Zug(W As Global.System.Text.StringBuilder, I0 As Integer, I1 As Integer)
        Dim LN As String = "0"
        If Lines(I0).Layer >= 0 AndAlso Lines(I0).Layer < Layers.Count AndAlso Layers(Lines(I0).Layer).Name <> "" Then LN = Layers(Lines(I0).Layer).Name
        Dim Z As Double = Lines(I0).StartPoint.Z
        Dim Eben As Boolean = True
        For K As Integer = I0 To I1
            If Lines(K).StartPoint.Z <> Z OrElse Lines(K).EndPoint.Z <> Z Then Eben = False
        Next

        ' The whole run is one arc or circle.
        Dim KI As Integer = Lines(I0).Kreis
        If Eben AndAlso KI >= 0 AndAlso KI < Kreise.Count AndAlso Enumerable.Range(I0, I1 - I0 + 1).All(Function(x) Lines(x).Kreis = KI) Then
            Dim M As Point4D = Kreise(KI).Point
            Dim Theta As Double = Bogenwinkel(I0, I1, M)
            DXF_G(W, 0, If(Math.Abs(Theta) >= 359.99, "CIRCLE", "ARC")) : DXF_G(W, 8, LN)
            DXF_G(W, 10, DXF_Zahl(M.X)) : DXF_G(W, 20, DXF_Zahl(M.Y)) : DXF_G(W, 30, DXF_Zahl(Z))
            DXF_G(W, 40, DXF_Zahl(M.Radius))
            If Math.Abs(Theta) < 359.99 Then
                Dim WA As Double = Winkelfunktionen.Atan2(Lines(I0).StartPoint.Y - M.Y, Lines(I0).StartPoint.X - M.X)
                Dim WE As Double = Winkelfunktionen.Atan2(Lines(I1).EndPoint.Y - M.Y, Lines(I1).EndPoint.X - M.X)
                If Theta < 0 Then
                    Dim H As Double = WA : WA = WE : WE = H
                End If
                DXF_G(W, 50, DXF_Zahl((WA + 360) Mod 360)) : DXF_G(W, 51, DXF_Zahl((WE + 360) Mod 360))
            End If
            Exit Sub
        End If

        If I0 = I1 AndAlso KI < 0 Then
            DXF_G(W, 0, "LINE") : DXF_G(W, 8, LN)
            DXF_G(W, 10, DXF_Zahl(Lines(I0).StartPoint.X)) : DXF_G(W, 20, DXF_Zahl(Lines(I0).StartPoint.Y)) : DXF_G(W, 30, DXF_Zahl(Lines(I0).StartPoint.Z))
            DXF_G(W, 11, DXF_Zahl(Lines(I0).EndPoint.X)) : DXF_G(W, 21, DXF_Zahl(Lines(I0).EndPoint.Y)) : DXF_G(W, 31, DXF_Zahl(Lines(I0).EndPoint.Z))
            Exit Sub
        End If

        ' Vertices with the bulge of the segment after them; a flat run bundles the lines of one
        ' arc into one bulge segment, a 3D polyline has every point.
        Dim Geschlossen As Boolean = I1 > I0 AndAlso Gleich_3D(Lines(I1).EndPoint, Lines(I0).StartPoint)
        Dim Pkte As New List(Of Point4D), Bulges As New List(Of Double)
        Dim I As Integer = I0
        While I <= I1
            Dim K As Integer = Lines(I).Kreis
            If Eben AndAlso K >= 0 AndAlso K < Kreise.Count Then
                Dim J As Integer = I
                While J < I1 AndAlso Lines(J + 1).Kreis = K
                    J += 1
                End While
                Dim Theta As Double = Bogenwinkel(I, J, Kreise(K).Point)
                If Math.Abs(Theta) < 359.9 Then
                    Pkte.Add(Lines(I).StartPoint) : Bulges.Add(Winkelfunktionen.Tan(Theta / 4))
                    I = J + 1
                    Continue While
                End If
            End If
            Pkte.Add(Lines(I).StartPoint) : Bulges.Add(0)
            I += 1
        End While
        If Not Geschlossen Then Pkte.Add(Lines(I1).EndPoint) : Bulges.Add(0)

        DXF_G(W, 0, "POLYLINE") : DXF_G(W, 8, LN) : DXF_G(W, 66, "1")
        DXF_G(W, 10, "0.0") : DXF_G(W, 20, "0.0") : DXF_G(W, 30, DXF_Zahl(If(Eben, Z, 0)))
        DXF_G(W, 70, ((If(Geschlossen, 1, 0)) Or (If(Eben, 0, 8))).ToString)
        For K As Integer = 0 To Pkte.Count - 1
            DXF_G(W, 0, "VERTEX") : DXF_G(W, 8, LN)
            DXF_G(W, 10, DXF_Zahl(Pkte(K).X)) : DXF_G(W, 20, DXF_Zahl(Pkte(K).Y)) : DXF_G(W, 30, DXF_Zahl(Pkte(K).Z))
            If Bulges(K) <> 0 Then DXF_G(W, 42, DXF_Zahl(Bulges(K)))
            If Not Eben Then DXF_G(W, 70, "32")
        Next
        DXF_G(W, 0, "SEQEND") : DXF_G(W, 8, LN)
    End Sub

    ''' <summary>Signed angle the lines I0 to I1 sweep about M, positive counterclockwise.</summary>
    Private Function Bogenwinkel(I0 As Integer, I1 As Integer, M As Point4D) As Double
        For K As Integer = I0 To I1
            Dim A As Double = Winkelfunktionen.Atan2(Lines(K).EndPoint.Y - M.Y, Lines(K).EndPoint.X - M.X) - Winkelfunktionen.Atan2(Lines(K).StartPoint.Y - M.Y, Lines(K).StartPoint.X - M.X)
            If A > 180 Then A -= 360
            If A <= -180 Then A += 360
            Bogenwinkel += A
        Next
    End Function

    Private Shared Function Gleich_3D(P As Point4D, Q As Point4D) As Boolean
        Return Math.Abs(P.X - Q.X) < 0.000000001 AndAlso Math.Abs(P.Y - Q.Y) < 0.000000001 AndAlso Math.Abs(P.Z - Q.Z) < 0.000000001
    End Function

    ''' <summary>One group: the code right-aligned in three places, then the value.</summary>
    Private Shared Sub DXF_G(W As Global.System.Text.StringBuilder, Code As Integer, Wert As String)
        W.Append(Code.ToString.PadLeft(3)).Append(vbCrLf).Append(Wert).Append(vbCrLf)
    End Sub

    Private Shared Function DXF_Zahl(V As Double) As String
        Return V.ToString("0.0#########", Globalization.CultureInfo.InvariantCulture)
    End Function
#End Region

End Class
End Namespace
