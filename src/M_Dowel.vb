Namespace Calleza
Public Module M_Dowel

    Public Sub Dowel_Create(K As _K, KOffset As _K, Länge As Double, Toleranz As Double, Top As Boolean)

        ' The contour is copied before closing so the caller's contour is left as passed in. The
        ' closed copy is what gets tested below.
        K = K.Copy
        K.Close()
        Debugkonturen.Add(K)

        For Each L In DXF.Matrix.Get_Lines(K, True, True)
            ' The length window is relative to Länge. For example, Länge 20 with Toleranz 0.1
            ' accepts lines from 18 to 22.
            If L2D(L).I_Range(Länge - Länge * Toleranz, Länge + Länge * Toleranz) Then
                Dim AbsA As Double = K.Abstand(L.P)
                Dim AbsE As Double = K.Abstand(L.Q)
                If Top Then ' Oben muss am Ende auch Material sein, unten muss der zweite Punkt einwandfrei "innerhalb" liegen. Sonst geht es los...
                    ' On the top side both ends must lie more than 2 away from the contour and the
                    ' line must lie inside it.
                    If AbsA > 2 AndAlso AbsE > 2 AndAlso K.Is_Inside(L) Then
                        Debuglines2.Add(L)
                        Dim L2 As New _L(Mitte(L), Winkel_Abstand(Mitte(L), L.Winkel, 5)) ' 5mm links oder rechts senkrecht weg vom Anbind-Punkt
                        Debuglines3.Add(L2)
                        Dim I As New _I(_KT.Engraving, New _K(L2), True)
                        I.Dowel = New _Dowel(L2, 50, 10, 4, TLS.Tool, 15)
                        OBJ.Items.Add(I)
                    End If
                Else
                    If AbsA > 0.01 OrElse AbsE > 0.01 Then ' Anfang und Ende dürfen nicht zusammen fallen
                        ' Mindestens ein Punkt darf nicht auf der Linie liegen
                        If AbsA < 2 OrElse AbsE < 2 Then
                            Dim CL As _L = If(AbsA < AbsE, K.Nearest_Line(L.P), K.Nearest_Line(L.Q))
                            ' Only lines standing roughly square to the nearest contour segment,
                            ' between 85 and 105 degrees, get a dowel.
                            If Abs(CL.Winkeldifferenz(L)).I_Range(85, 105) Then
                                Dim L2 As New _L With {.P = L.Geradenschnitt(CL)}
                                ' Ob links oder rechts Material ist:
                                Dim P1 As _P = L2.P.Winkel_Abstand(CL.Winkel + 90, 5) '  5mm vom Anbind-Punkt weg senkrecht links
                                Dim P2 As _P = L2.P.Winkel_Abstand(CL.Winkel - 90, 5) '  5mm vom Anbind-Punkt weg senkrecht rechts
                                ' The engraving points away from the offset frame, toward the side
                                ' that holds material.
                                L2.Q = If(KOffset.Abstand(P1) < KOffset.Abstand(P2), P2, P1) ' Wenn P1 näher am Offsetrahmen liegt, Punkt P2 nehmen
                                Dim I As New _I(_KT.Engraving, New _K(L2), True)
                                I.Dowel = New _Dowel(L2, 50, 10, 4, TLS.Tool, 15)
                                OBJ.Items.Add(I)
                            End If
                        End If
                    End If
                End If
            End If
        Next

        Neuzeichnen(_PO.Normal)
    End Sub

End Module
End Namespace
