' Computes the contour lying at distance R from a contour K and caches results under a hash of the
' shape and all settings. The constructor moves K to the origin, indexes its edges in a c_Lima,
' then walks the vertices producing corner points, arcs or samples along edges. Add_Punkt keeps
' only points lying R from the whole contour and on the required side. Its Last_P_valid flag
' decides when Iterate_Line must search an edge. The finished contour is shifted back to K's
' position.
Namespace Calleza
Public Class c_Offsetkalkulator
    Private Lima As New c_Lima, R#, K As _K

    Public Offset As New _K,
           No_In_Out_Checks As Boolean = False,
           Check_Inside As Boolean = False

    Private Last_P_valid As Boolean = False

    'Offset des übergebenen k: R<0: Außenoffsett, R>0: Innenoffset
    Public Sub New(Typ As _KT, Gravuroffsetrichtung As _LR, R#, K As _K, Umdrehen As Boolean, Fase As Boolean)
        ' A zero radius, or engraving with no chosen side, yields an unchanged copy.
        If R = 0 OrElse (Typ = _KT.Engraving AndAlso Gravuroffsetrichtung = _LR.None) Then Offset = K.Copy(False, False) : Exit Sub
        Me.R = R

        ' Moving the first point to the origin makes the hash, and so the cache, independent of
        ' where the contour lies. Me.K, Lima and the inside test in Add_Punkt all work in this
        ' shifted frame.
        Dim Start As Date = Now, KN As _K = K.Rounded_Shift_To(K.First.X, K.First.Y) 'RS nur zum Cachen
        Me.K = KN

        Dim H As New c_Hash
        KN.Hash(H)
        H.H(Typ)
        H.H(Gravuroffsetrichtung)
        H.H(R)
        H.H(Umdrehen)
        H.H(Fase)

        Offset = Get_Cache_Kontur(H)
        ' A non-empty cached contour is used after being shifted back.
        If Offset.C > 0 Then
            Offset.T_Shift(K.First.X, K.First.Y)
            Exit Sub
        End If

        If Typ = _KT.Hole Then Check_Inside = True
        If Typ = _KT.Part Then Check_Inside = False
        If Typ = _KT.Engraving OrElse Fase Then No_In_Out_Checks = True

        Dim Ko As _K = KN
        ' Engraving paths are open, so their closing edge stays out of the index. Cells are
        ' requested about 1.1·|R| wide.
        Lima.Add(KN, Typ <> _KT.Engraving)
        Lima.Init(Math.Abs(R) * 1.1)
        ' M picks the side: 1 for holes, -1 for parts, otherwise from the engraving direction. It
        ' is then multiplied by Umdrehen.D(-1, 1).
        Dim M# = IF_T({Typ = _KT.Hole, Typ = _KT.Part}, {1, -1}, Gravuroffsetrichtung) * Umdrehen.D(-1, 1)

        If Typ = _KT.Engraving Then
            Offset.Add(Offsetberechnung.Offset_2P(Ko.First, Ko.Second, R, -M))
        End If
        ' Open engraving paths skip their first and last vertex. Those offsets come from the end
        ' segments before and after the loop.
        For i = If(Typ = _KT.Engraving, 1, 0) To If(Typ = _KT.Engraving, Ko.C - 2, Ko.C - 1)
            ' A signed turn angle between -179.5 and 20 gives one point from the three
            ' neighbouring vertices. A turn of 20 or more gives an arc around the vertex, from the
            ' offset of the incoming edge to that of the outgoing edge.
            If (Ko.Liwi(i) * M).I_Range(-179.5, 20) Then
                Add_Punkt(Offsetberechnung.Offset_3P(Ko.GP(i - 1), Ko.GP(i), Ko.GP(i + 1), R, M))
            ElseIf Ko.Liwi(i) * M >= 20 Then
                For Each P As _Punkt._P In Bögen.Bogen(Offsetberechnung.Offset_2P(Ko.GP(i), Ko.GP(i - 1), R, M), Offsetberechnung.Offset_2P(Ko.GP(i), Ko.GP(i + 1), R, -M), Ko.P(i), Not M.To_B)
                    Add_Punkt(P)
                Next
            End If
            ' When the last point was rejected, samples along edge i are tried so the offset still
            ' follows that edge.
            If Not Last_P_valid Then
                Iterate_Line(Ko.Line(i), R, M)
            End If
        Next
        If Typ = _KT.Engraving Then
            Offset.Add(Offsetberechnung.Offset_2P(Ko.Last, Ko.S_Last, R, M))
        End If

        If Typ = _KT.Hole OrElse Typ = _KT.Part Then
            If Not Offset.Is_Closed(0.01) Then Offset.Add(Offset.First)
        End If

        Ko = Nothing

        ' The result is stored only when Start.Sekunden exceeds 0.1.
        If Start.Sekunden > 0.1 Then
            Set_Cache_Kontur(H, Offset)
        End If
        Offset.T_Shift(K.First.X, K.First.Y)
    End Sub

    Private Sub Iterate_Line(L As _Linie._L, R#, Dir#)
        Dim LL# = L2D(L)
        If LL = 0 Then Exit Sub
        ' Samples run from B to LL-B in steps of B. The second pass swaps the ends and negates the
        ' step, so it walks back. Each pass stops at its first accepted point: with B 3 on an edge
        ' of length 9, the passes try 3, 6 and then 6, 3.
        Dim B# = LO(0.01, LL / 3), S# = B, E# = LL - B
        For Durchgang = 0 To 1
            For i = S To E Step B
                If Add_Punkt(Offsetberechnung.Offset_2P(Interp_2D(L, i / LL), L.P, R, Dir)) Then Exit For
            Next
            Swap(S, E)
            B = -B
        Next
    End Sub

    Private Function Add_Punkt(P As _Punkt._P) As Boolean
        ' Abstand gets |R|-0.001 as Min so it can stop as soon as a closer line appears. A point
        ' is kept only if its nearest contour line is |R| away within 0.001, which drops points
        ' that another part of the contour is closer to.
        If _Punkt.Is_Def(P) AndAlso Math.Abs(Math.Abs(R) - Lima.Abstand(P, Math.Abs(R) - 0.001)) < 0.001 Then
            ' Holes need points inside K and parts need points outside. Engraving and chamfer skip
            ' this test.
            If No_In_Out_Checks OrElse K.Is_Punkt_Inside(P) = Check_Inside Then 'Alle drin oder alle draußen, also toleriert
                Last_P_valid = True
                Offset.Add_C(P, 0.001, False)
                Return True
            End If
        End If
        Last_P_valid = False
        Return False
    End Function

End Class
End Namespace
