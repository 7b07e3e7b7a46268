' Builds a histogram of a bitmap's colors with 32 bins per channel (byte divided by F = 8). Each
' Return_BMP call turns the most populated bin into a mask of matching pixels and then clears the
' bins around that peak. Repeated calls therefore return masks for successive color clusters until
' the histogram is empty and Nothing comes back.
Namespace Calleza
Public Class c_Colormatrix

    Private Colors()()() As Integer
    Private F As Integer = 8
    Private Max As Integer = 256 / F
    Private Bereich As Integer = 64 / F
    Public Colorcount As Integer = 0

    Private C As PixelBitmap
    Private W, H As Integer

    Public Sub New(BMP As Bitmap)

        W = BMP.Width
        H = BMP.Height
        Arrayfunktionen.ReDim_I32_3D(Colors, Max, Max, Max)

        C = New PixelBitmap(BMP, True)

        For Y As Integer = 0 To BMP.Height - 1
            For X As Integer = 0 To BMP.Width - 1
                Dim P = C.GetOffset(X, Y)
                ' / is floating division and the index conversion rounds, so byte 100 lands in bin
                ' 12 (12.5 rounds to even) and byte 108 lands in bin 14.
                Colors(C.Array(P) / F)(C.Array(P + 1) / F)(C.Array(P + 2) / F) += 1
            Next
        Next

        For X As Integer = 0 To Max - 1
            For Y As Integer = 0 To Max - 1
                For Z As Integer = 0 To Max - 1
                    IntHelpers.IncrementIf(Colorcount, Colors(X)(Y)(Z) > 0)
                Next
            Next
        Next

    End Sub

    Public Function Return_BMP() As PocketRasterizer
        Dim R, G, B, Anzahl As Integer

        For X As Integer = 0 To Max - 1
            For Y As Integer = 0 To Max - 1
                For Z As Integer = 0 To Max - 1
                    If mathematik.SetIfHigher(Colors(X)(Y)(Z), Anzahl) Then
                        R = X
                        G = Y
                        B = Z
                    End If
                Next
            Next
        Next

        If Anzahl = 0 Then Return Nothing

        For X As Integer = 0 To Max
            For Y As Integer = 0 To Max
                For Z As Integer = 0 To Max
                    ' Clearing reaches Bereich + 2 = 10 bins, two beyond the mask's match range,
                    ' so the next call's peak differs from this one by more than 10 bins on some
                    ' channel.
                    If Math.Abs(X - R) <= Bereich + 2 AndAlso Math.Abs(Y - G) <= Bereich + 2 AndAlso Math.Abs(Z - B) <= Bereich + 2 Then
                        Colors(X)(Y)(Z) = 0
                    End If
                Next
            Next
        Next

        Dim Maske As New PocketRasterizer(W, H)
        For Y As Integer = 0 To H - 1
            For X As Integer = 0 To W - 1
                Dim P = C.GetOffset(X, Y)
                Dim R1 As Integer = C.Array(P) / F
                Dim G1 As Integer = C.Array(P + 1) / F
                Dim B1 As Integer = C.Array(P + 2) / F

                ' This test reads the pixel data, not the histogram. A pixel matches when it lies
                ' within 8 bins of the peak on every channel, unless any channel reaches bin 27,
                ' which is about byte 213 and up.
                If R1 < Max - 5 AndAlso G1 < Max - 5 AndAlso B1 < Max - 5 AndAlso
                            Math.Abs(R1 - R) <= Bereich AndAlso Math.Abs(G1 - G) <= Bereich AndAlso Math.Abs(B1 - B) <= Bereich Then
                    Maske.SetPixel(X, Y, EdgePolicy.Pocket)
                End If
            Next
        Next


        Return Maske

    End Function
End Class

End Namespace
