' Builds a contour at distance R beside K by walking K's vertices. A corner whose signed angle
' lies in the narrow range gets one point from its two edges, and a wider corner gets an arc of
' points. If neither gives a valid point, it samples along the neighbouring segments instead. A
' point counts only if M, filled with K, measures it at R and it lies on the required side of K.
' Results are keyed by a hash of the contour and every parameter.
Namespace Calleza
Public Class _Offset
    Public Offset As New Contour
    Private M As New _Lima
    Private R As Double, K As Contour, No_In_Out_Checks As Boolean = False, Check_Inside As Boolean = False, L_Valid As Boolean = False
    Public Sub New(Typ As ContourKind, Gravuroffsetrichtung As LeftRight, R As Double, K As Contour, Umdrehen As Boolean, Fase As Boolean)
        ' With no radius, or for an engraving cut directly on the line, the offset is a plain copy
        ' and nothing is hashed or cached.
        If R = 0 OrElse Typ = ContourKind.Engraving AndAlso Gravuroffsetrichtung = LeftRight.Direct Then
            Offset = K.Copy(False, False)
            Return
        End If
        Me.R = R
        Dim ZS As Date = Now
        Me.K = K
        Dim H As New _Hash
        K.Hash(H)
        H.H(CInt(Typ))
        H.H(CInt(Gravuroffsetrichtung))
        H.H(R)
        H.H(Umdrehen)
        H.H(Fase)
        Me.Offset = m_Cache.Get_Cache_Kontur(H)
        ' An empty cached contour counts as a miss and triggers the full computation.
        If Offset.Count <= 0 Then
            If Typ = ContourKind.Hole Then Check_Inside = True
            If Typ = ContourKind.Part Then Check_Inside = False
            ' Engravings and chamfers skip the inside/outside test, so P_Valid checks only the
            ' distance to K.
            If Typ = ContourKind.Engraving OrElse Fase Then No_In_Out_Checks = True

            M.Add(K, Typ <> ContourKind.Engraving)
            M.Init(R * 1.1, -1)

            ' Hole gives 1, Part gives -1, and any other kind uses the LeftRight value as a
            ' number; Umdrehen then flips the sign. Example: Part with Umdrehen true gives -1 * -1
            ' = 1.
            Dim Dir As Double = SelectByCondition({Typ = ContourKind.Hole, Typ = ContourKind.Part}, {1, -1}, Gravuroffsetrichtung) * Umdrehen.PickDouble(-1, 1)
            With K
                ' An open engraving has no corner at its ends, so its first point comes from
                ' offsetting the first segment. The loop below skips both end vertices.
                If Typ = ContourKind.Engraving Then Offset.Add_C(Offset_2P(.First, .Second, R, -Dir), 0.01, True)
                For I = (Typ = ContourKind.Engraving).PickInt(1, 0) To (Typ = ContourKind.Engraving).PickInt(.Count - 2, .Count - 1)
                    Dim S As Boolean = False
                    ' S records whether this corner produced a valid point; only then is the
                    ' segment sampling skipped.
                    If (.AngleAt(I) * Dir).I_Range(-179.5, 1) Then
                        Add(Offset_3P(.PointAt(I - 1), .PointAt(I), .PointAt(I + 1), R, Dir))
                        S = L_Valid
                    Else
                        ' Corners below -179.5 fall through here with S false and go straight to
                        ' sampling.
                        If .AngleAt(I) * Dir >= 1 Then
                            For Each P In Bogen(Offset_2P(.PointAt(I), .PointAt(I - 1), R, Dir), Offset_2P(.PointAt(I), .PointAt(I + 1), R, -Dir), .Points(I), Not Dir.IsOne)
                                Add(P)
                                If L_Valid Then S = True
                            Next
                        End If
                    End If
                    ' Sampling walks the previous segment backwards toward the vertex, then the
                    ' next segment forwards, adding at most one point from each.
                    If Not S Then
                        Iterate_Line(.Line(I - 1), R, Dir, True)
                        Iterate_Line(.Line(I), R, Dir, False)
                    End If
                Next
                If Typ = ContourKind.Engraving Then Offset.Add_C(Offset_2P(.Last, .S_Last, R, Dir), 0.01, True)
                If Typ = ContourKind.Hole OrElse Typ = ContourKind.Part Then
                    ' Closed kinds get their first point repeated when the ends do not already
                    ' meet within 0.01.
                    If Not Offset.Is_Closed(0.01) Then Offset.Add(Offset.First)
                End If
            End With
            ' Only results that took over 0.1 s to compute are stored in the cache.
            If Sekunden(ZS) > 0.1 Then m_Cache.Set_Cache_Kontur(H, Offset)
        End If
    End Sub
    ''' <summary>
    ''' Samples offset points along L with step min(0.01, LL/3), from T to LL-T, reversed when BWD.
    ''' It adds the first valid point whose midpoint with the last offset point is within 10% of R
    ''' from distance R. Example: LL=0.02 gives T≈0.0067 and samples at about 0.0067 and 0.0133.
    ''' </summary>
    Private Sub Iterate_Line(L As _Linie.Segment2, R As Double, Dir As Double, BWD As Boolean)
        Dim LL As Double = _Linie.Length2D(L)
        ' Returning on a zero-length segment avoids dividing by LL below.
        If LL = 0 Then Return
        Dim T As Double = mathematik.Min(0.01, LL / 3)
        Dim SS As Double = T, SE As Double = LL - T
        If BWD Then Swap(SS, SE) : T = -T
        For I = SS To SE Step T
            Dim P As Point4D = Offset_2P(_Linie.Interp_2D(L, I / LL), L.StartPoint, R, Dir)
            If P_Valid(P) Then
                If Offset.Count = 0 OrElse Math.Abs(R - M.Abstand((Offset.Last + P) / 2, 0)) < R * 0.1 Then
                    Add(P)
                    Return
                End If
            End If
        Next
    End Sub
    ''' <summary>
    ''' A point is valid when it is defined, when M puts it within 0.001 of distance R, and, unless
    ''' checks are off, when K.Is_Inside matches Check_Inside.
    ''' </summary>
    Private Function P_Valid(P As Point4D) As Boolean
        Return _Punkt.IsDefined(P) AndAlso
            Math.Abs(R - M.Abstand(P, R - 0.001)) <= 0.001 AndAlso
            (No_In_Out_Checks OrElse K.Is_Inside(P) = Check_Inside)
    End Function
    Private Sub Add(P As Point4D)
        ' L_Valid stays set for the caller, which reads it to decide whether a corner succeeded.
        L_Valid = P_Valid(P)
        If L_Valid Then Offset.Add_C(P, 0.001, False)
    End Sub
End Class
End Namespace
