Namespace Calleza
''' <summary>
''' A 1-bit raster. Pixel (PX, PY) is a sample point; with a BoundingBox it lies at world
''' (OX + (PX - Pad) / Res, OY + (PY - Pad) / Res), so pixel rows grow with world Y (no flip), and
''' world to pixel is (X - OX) * Res + Pad. Rasters made from a size or a Bitmap use Res 1, Pad 0
''' and origin 0, so world and pixel coordinates agree. Each row is kept in 64-bit words, lowest
''' bit = lowest X; the bits past Width stay 0.
''' </summary>
Public Class BitRaster

    Private Bits() As ULong
    Private Stride As Integer
    Private _Width As Integer
    Private _Height As Integer
    Private OX As Double = 0
    Private OY As Double = 0
    Private Pad As Integer = 0
    Private Res As Double = 1

    ''' <summary>Neighbour directions, clockwise on screen (Y down): E, SE, S, SW, W, NW, N, NE.</summary>
    Private Shared ReadOnly DX() As Integer = {1, 1, 0, -1, -1, -1, 0, 1}
    Private Shared ReadOnly DY() As Integer = {0, 1, 1, 1, 0, -1, -1, -1}

#Region "Konstruktoren"

    Public Sub New(W As Integer, H As Integer, Filled As Boolean)
        Init(W, H)
        If Filled Then
            For PY As Integer = 0 To _Height - 1 : Span(PY, 0, _Width - 1, True) : Next
        End If
    End Sub

    ''' <summary>
    ''' Covers Box (XY) at PxPerMm plus a margin of PaddingMm millimetres (the callers pad by tool
    ''' sizes) on each side. The box minimum lies on pixel (PaddingPx, PaddingPx).
    ''' </summary>
    Public Sub New(Box As BoundingBox, PxPerMm As Double, PaddingMm As Double)
        Res = PxPerMm
        Dim PaddingPx As Integer = CInt(Math.Ceiling(PaddingMm * PxPerMm))
        Dim Empty As Boolean = Box.IS_Empty
        OX = If(Empty, 0, Box.MinCorner.X) : OY = If(Empty, 0, Box.MinCorner.Y) : Pad = PaddingPx
        Init(CInt(Math.Ceiling(If(Empty, 0, Box.Width) * Res)) + 1 + 2 * PaddingPx, CInt(Math.Ceiling(If(Empty, 0, Box.Height) * Res)) + 1 + 2 * PaddingPx)
    End Sub

    ''' <summary>Same size and world mapping as Src; with Copy the pixels too, otherwise empty.</summary>
    Public Sub New(Src As BitRaster, Copy As Boolean)
        Res = Src.Res : OX = Src.OX : OY = Src.OY : Pad = Src.Pad
        Init(Src._Width, Src._Height)
        If Copy Then Array.Copy(Src.Bits, Bits, Bits.Length)
    End Sub

    ''' <summary>One pixel per bitmap pixel; dark pixels (mean of R, G, B below 128) are set.</summary>
    Public Sub New(Bmp As Bitmap)
        Init(Bmp.Width, Bmp.Height)
        Dim BD As Imaging.BitmapData = Bmp.LockBits(New Rectangle(0, 0, _Width, _Height), Imaging.ImageLockMode.ReadOnly, Imaging.PixelFormat.Format32bppArgb)
        Try
            Dim Row(_Width - 1) As Integer
            For PY As Integer = 0 To _Height - 1
                Runtime.InteropServices.Marshal.Copy(BD.Scan0 + PY * BD.Stride, Row, 0, _Width)
                For PX As Integer = 0 To _Width - 1
                    Dim C As Integer = Row(PX)
                    If ((C >> 16) And 255) + ((C >> 8) And 255) + (C And 255) < 384 Then SetBit(PX, PY)
                Next
            Next
        Finally
            Bmp.UnlockBits(BD)
        End Try
    End Sub

    Private Sub Init(W As Integer, H As Integer)
        _Width = Math.Max(W, 0)
        _Height = Math.Max(H, 0)
        Stride = (_Width + 63) \ 64
        ReDim Bits(Stride * _Height)
    End Sub

#End Region

#Region "Pixel"

    Public ReadOnly Property Width As Integer
        Get
            Return _Width
        End Get
    End Property

    Public ReadOnly Property Height As Integer
        Get
            Return _Height
        End Get
    End Property

    ''' <summary>1 when the pixel is set, else 0. No range check.</summary>
    Public Function GetBit(X As Integer, Y As Integer) As Integer
        Return CInt((Bits(Y * Stride + (X >> 6)) >> (X And 63)) And 1UL)
    End Function

    Public Sub SetBit(X As Integer, Y As Integer)
        Dim I As Integer = Y * Stride + (X >> 6)
        Bits(I) = Bits(I) Or (1UL << (X And 63))
    End Sub

    Public Sub ClearBit(X As Integer, Y As Integer)
        Dim I As Integer = Y * Stride + (X >> 6)
        Bits(I) = Bits(I) And Not (1UL << (X And 63))
    End Sub

    ''' <summary>Like GetBit, but pixels outside the raster count as empty.</summary>
    Private Function IsSet(X As Integer, Y As Integer) As Boolean
        Return X >= 0 AndAlso Y >= 0 AndAlso X < _Width AndAlso Y < _Height AndAlso ((Bits(Y * Stride + (X >> 6)) >> (X And 63)) And 1UL) <> 0
    End Function

    ''' <summary>True when no set pixel lies on the outermost rows or columns.</summary>
    Public Function Check_Border() As Boolean
        If _Width = 0 OrElse _Height = 0 Then Return True
        If NextSet(0, 0, _Width - 1) < _Width OrElse NextSet(_Height - 1, 0, _Width - 1) < _Width Then Return False
        For PY As Integer = 0 To _Height - 1
            If IsSet(0, PY) OrElse IsSet(_Width - 1, PY) Then Return False
        Next
        Return True
    End Function

    ''' <summary>Sets (Value) or clears pixels X0..X1 of row Y, clipped to the raster.</summary>
    Private Sub Span(Y As Integer, X0 As Integer, X1 As Integer, Value As Boolean)
        If Y < 0 OrElse Y >= _Height Then Return
        X0 = Math.Max(X0, 0) : X1 = Math.Min(X1, _Width - 1)
        If X0 > X1 Then Return
        Dim W0 As Integer = Y * Stride + (X0 >> 6), W1 As Integer = Y * Stride + (X1 >> 6)
        Dim M0 As ULong = ULong.MaxValue << (X0 And 63), M1 As ULong = ULong.MaxValue >> (63 - (X1 And 63))
        For I As Integer = W0 To W1
            Dim M As ULong = ULong.MaxValue
            If I = W0 Then M = M And M0
            If I = W1 Then M = M And M1
            If Value Then Bits(I) = Bits(I) Or M Else Bits(I) = Bits(I) And Not M
        Next
    End Sub

    ''' <summary>First set pixel of row Y in X..XEnd, or XEnd + 1.</summary>
    Private Function NextSet(Y As Integer, X As Integer, XEnd As Integer) As Integer
        Return NextBit(Bits, Y, X, XEnd, False)
    End Function

    ''' <summary>First empty pixel of row Y in X..XEnd, or XEnd + 1.</summary>
    Private Function NextClear(Y As Integer, X As Integer, XEnd As Integer) As Integer
        Return NextBit(Bits, Y, X, XEnd, True)
    End Function

    Private Function NextBit(B() As ULong, Y As Integer, X As Integer, XEnd As Integer, Invert As Boolean) As Integer
        If X > XEnd Then Return XEnd + 1
        Dim I As Integer = X >> 6, Last As Integer = XEnd >> 6, RowStart As Integer = Y * Stride
        Dim W As ULong = B(RowStart + I)
        If Invert Then W = Not W
        W = W And (ULong.MaxValue << (X And 63))
        Do While W = 0UL
            I += 1
            If I > Last Then Return XEnd + 1
            W = B(RowStart + I)
            If Invert Then W = Not W
        Loop
        Return Math.Min(I * 64 + Trailing_Zeros(W), XEnd + 1)
    End Function

    Private Shared Function Trailing_Zeros(W As ULong) As Integer
        Dim N As Integer = 0
        If (W And &HFFFFFFFFUL) = 0UL Then N += 32 : W >>= 32
        If (W And &HFFFFUL) = 0UL Then N += 16 : W >>= 16
        If (W And &HFFUL) = 0UL Then N += 8 : W >>= 8
        If (W And &HFUL) = 0UL Then N += 4 : W >>= 4
        If (W And &H3UL) = 0UL Then N += 2 : W >>= 2
        If (W And &H1UL) = 0UL Then N += 1
        Return N
    End Function

#End Region

#Region "Zeichnen"

    Private Function PX_of(X As Double) As Double
        Return (X - OX) * Res + Pad
    End Function

    Private Function PY_of(Y As Double) As Double
        Return (Y - OY) * Res + Pad
    End Function

    ''' <summary>
    ''' Even-odd fill of all contours together (world coordinates); each contour is closed from its
    ''' last to its first point. A pixel is set when its sample point lies inside.
    ''' </summary>
    Public Sub Fill_Polygons(K As List(Of Contour))
        If _Height = 0 Then Return
        Dim Crossings(_Height - 1) As List(Of Double)
        For Each C As Contour In K
            If C.Count < 2 Then Continue For
            For I As Integer = 0 To C.Count - 1
                Dim A As Point4D = C.Points(I), B As Point4D = C.Points((I + 1) Mod C.Count)
                Dim AX As Double = PX_of(A.X), AY As Double = PY_of(A.Y), BX As Double = PX_of(B.X), BY As Double = PY_of(B.Y)
                If AY = BY Then Continue For
                ' Half-open in Y, so a vertex on a row is counted once.
                Dim R0 As Integer = CInt(Math.Max(Math.Ceiling(Math.Min(AY, BY)), 0))
                Dim R1 As Integer = CInt(Math.Min(Math.Ceiling(Math.Max(AY, BY)) - 1, _Height - 1))
                For R As Integer = R0 To R1
                    If Crossings(R) Is Nothing Then Crossings(R) = New List(Of Double)
                    Crossings(R).Add(AX + (R - AY) * (BX - AX) / (BY - AY))
                Next
            Next
        Next
        For R As Integer = 0 To _Height - 1
            Dim L As List(Of Double) = Crossings(R)
            If L Is Nothing Then Continue For
            L.Sort()
            For I As Integer = 0 To L.Count - 2 Step 2
                Dim X0 As Double = Math.Ceiling(L(I)), X1 As Double = Math.Ceiling(L(I + 1)) - 1
                If X1 >= 0 AndAlso X0 < _Width Then Span(R, CInt(Math.Max(X0, 0)), CInt(Math.Min(X1, _Width - 1)), True)
            Next
        Next
    End Sub

    ''' <summary>
    ''' Sets every pixel within P.Radius - Extra (mm) of the carve centre line K; the radius runs
    ''' linearly between points. Negative radii count as 0.
    ''' </summary>
    Public Sub Draw_Carve(K As Contour, Extra As Double)
        Stroke(K, True, Extra, False, True)
    End Sub

    Public Sub Draw_Carve(K As List(Of Contour), Extra As Double)
        For Each C As Contour In K : Stroke(C, True, Extra, False, True) : Next
    End Sub

    ''' <summary>Clears every pixel within R mm of K (world); Closed adds the segment Last to First.</summary>
    Public Sub Clear_MM_Kontur(K As Contour, R As Double, Closed As Boolean)
        Stroke(K, True, R, Closed, False)
    End Sub

    ''' <summary>Clears every pixel within R pixels of K, given in pixel coordinates.</summary>
    Public Sub Clear_Kontur(K As Contour, R As Double)
        Stroke(K, False, R, False, False)
    End Sub

    ''' <summary>
    ''' World: K in mm and the radius is P.Radius - R (Draw) or R (Clear), in mm. Otherwise K and R
    ''' are in pixels.
    ''' </summary>
    Private Sub Stroke(K As Contour, World As Boolean, R As Double, Closed As Boolean, Draw As Boolean)
        If K Is Nothing OrElse K.Count = 0 Then Return
        Dim N As Integer = K.Count
        Dim X(N - 1) As Double, Y(N - 1) As Double, RR(N - 1) As Double
        For I As Integer = 0 To N - 1
            Dim P As Point4D = K.Points(I)
            If World Then
                X(I) = PX_of(P.X) : Y(I) = PY_of(P.Y) : RR(I) = If(Draw, P.Radius - R, R) * Res
            Else
                X(I) = P.X : Y(I) = P.Y : RR(I) = If(Draw, P.Radius - R, R)
            End If
        Next
        If N = 1 Then Capsule(X(0), Y(0), RR(0), X(0), Y(0), RR(0), Draw) : Return
        For I As Integer = 0 To N - 2
            Capsule(X(I), Y(I), RR(I), X(I + 1), Y(I + 1), RR(I + 1), Draw)
        Next
        If Closed AndAlso N > 2 Then Capsule(X(N - 1), Y(N - 1), RR(N - 1), X(0), Y(0), RR(0), Draw)
    End Sub

    ''' <summary>
    ''' Sets or clears the union of all discs along A..B (pixel space) whose radius runs linearly
    ''' from RA to RB: the two end discs and, between them, the quad spanned by their common
    ''' tangents. The union is convex, so each row is one span.
    ''' </summary>
    Private Sub Capsule(AX As Double, AY As Double, RA As Double, BX As Double, BY As Double, RB As Double, Value As Boolean)
        Const EPS As Double = 0.000000001
        RA = Math.Max(RA, 0) : RB = Math.Max(RB, 0)
        Dim L As Double = Math.Sqrt((BX - AX) ^ 2 + (BY - AY) ^ 2)
        Dim Quad As Boolean = L > Math.Abs(RB - RA) AndAlso L > 0
        Dim QX(3) As Double, QY(3) As Double
        If Quad Then
            Dim UX As Double = (BX - AX) / L, UY As Double = (BY - AY) / L
            Dim KK As Double = (RB - RA) / L, C As Double = Math.Sqrt(1 - KK * KK)
            ' Unit vectors from the centres to the tangent points of both tangents.
            Dim W1X As Double = -KK * UX - C * UY, W1Y As Double = -KK * UY + C * UX
            Dim W2X As Double = -KK * UX + C * UY, W2Y As Double = -KK * UY - C * UX
            QX(0) = AX + RA * W1X : QY(0) = AY + RA * W1Y
            QX(1) = BX + RB * W1X : QY(1) = BY + RB * W1Y
            QX(2) = BX + RB * W2X : QY(2) = BY + RB * W2Y
            QX(3) = AX + RA * W2X : QY(3) = AY + RA * W2Y
        End If
        Dim R0 As Integer = CInt(Math.Max(Math.Ceiling(Math.Min(AY - RA, BY - RB) - EPS), 0))
        Dim R1 As Integer = CInt(Math.Min(Math.Floor(Math.Max(AY + RA, BY + RB) + EPS), _Height - 1))
        For Row As Integer = R0 To R1
            Dim Lo As Double = Double.MaxValue, Hi As Double = Double.MinValue
            Dim D As Double = Row - AY
            If Math.Abs(D) <= RA + EPS Then
                Dim H As Double = Math.Sqrt(Math.Max(RA * RA - D * D, 0))
                Lo = Math.Min(Lo, AX - H) : Hi = Math.Max(Hi, AX + H)
            End If
            D = Row - BY
            If Math.Abs(D) <= RB + EPS Then
                Dim H As Double = Math.Sqrt(Math.Max(RB * RB - D * D, 0))
                Lo = Math.Min(Lo, BX - H) : Hi = Math.Max(Hi, BX + H)
            End If
            If Quad Then
                For I As Integer = 0 To 3
                    Dim J As Integer = (I + 1) And 3
                    If (QY(I) <= Row AndAlso Row <= QY(J)) OrElse (QY(J) <= Row AndAlso Row <= QY(I)) Then
                        Dim XC As Double = If(QY(I) = QY(J), QX(I), QX(I) + (Row - QY(I)) * (QX(J) - QX(I)) / (QY(J) - QY(I)))
                        Lo = Math.Min(Lo, XC) : Hi = Math.Max(Hi, XC)
                        If QY(I) = QY(J) Then Lo = Math.Min(Lo, QX(J)) : Hi = Math.Max(Hi, QX(J))
                    End If
                Next
            End If
            If Lo > Hi Then Continue For
            Lo = Math.Ceiling(Lo - EPS) : Hi = Math.Floor(Hi + EPS)
            If Hi < 0 OrElse Lo >= _Width Then Continue For
            Span(Row, CInt(Math.Max(Lo, 0)), CInt(Math.Min(Hi, _Width - 1)), Value)
        Next
    End Sub

#End Region

#Region "Blob und Trace"

    ''' <summary>
    ''' Removes one 8-connected region of set pixels and returns it as a raster of the same size and
    ''' mapping; Nothing when no pixel is set.
    ''' </summary>
    Public Function Extract_Blob() As BitRaster
        Dim SX As Integer = -1, SY As Integer = -1
        For PY As Integer = 0 To _Height - 1
            Dim PX As Integer = NextSet(PY, 0, _Width - 1)
            If PX < _Width Then SX = PX : SY = PY : Exit For
        Next
        If SY < 0 Then Return Nothing

        Dim Blob As New BitRaster(Me, False)
        Dim Seeds As New Stack(Of Integer)
        Seeds.Push(SX) : Seeds.Push(SY)
        Do While Seeds.Count > 0
            Dim PY As Integer = Seeds.Pop(), PX As Integer = Seeds.Pop()
            If Not IsSet(PX, PY) Then Continue Do
            Dim XL As Integer = PX
            Do While XL > 0 AndAlso IsSet(XL - 1, PY) : XL -= 1 : Loop
            Dim XR As Integer = NextClear(PY, PX, _Width - 1) - 1
            Span(PY, XL, XR, False) : Blob.Span(PY, XL, XR, True)
            ' Diagonal neighbours belong to the region too, so the rows above and below are
            ' searched one pixel wider.
            For Each NY As Integer In {PY - 1, PY + 1}
                If NY < 0 OrElse NY >= _Height Then Continue For
                Dim A As Integer = Math.Max(XL - 1, 0), B As Integer = Math.Min(XR + 1, _Width - 1)
                Dim X As Integer = NextSet(NY, A, B)
                Do While X <= B
                    Seeds.Push(X) : Seeds.Push(NY)
                    X = NextSet(NY, NextClear(NY, X, B), B)
                Loop
            Next
        Loop
        Return Blob
    End Function

    ''' <summary>
    ''' Closed loops through the boundary pixels of all regions: one outer loop per 8-connected region
    ''' and one per hole (4-connected empty area enclosed by it). Loops end on their first point.
    ''' Outer loops and hole loops run in opposite directions. ToWorld gives world mm, else pixel
    ''' coordinates (the pixel indices). Simplify drops points in the middle of straight runs and
    ''' loops that enclose no area (single pixels, one pixel wide lines).
    ''' Border following after Suzuki and Abe (1985): a region starts at a set pixel with an empty
    ''' left neighbour that no loop has passed yet, a hole at a set pixel with an empty right
    ''' neighbour not yet seen from that side.
    ''' </summary>
    Public Function Trace(ToWorld As Boolean, Simplify As Boolean) As List(Of Contour)
        Dim ERG As New List(Of Contour)
        Dim Visited(Bits.Length - 1) As ULong, Seen_Right(Bits.Length - 1) As ULong
        For PY As Integer = 0 To _Height - 1
            Dim X0 As Integer = NextSet(PY, 0, _Width - 1)
            Do While X0 < _Width
                Dim X1 As Integer = NextClear(PY, X0, _Width - 1) - 1
                Dim Outer As Boolean = Not Flag(Visited, X0, PY)
                If Outer Then Add_Loop(ERG, Follow(X0, PY, 4, Visited, Seen_Right), ToWorld, Simplify)
                ' A one-pixel run that just started a region is not tested for a hole.
                If Not Flag(Seen_Right, X1, PY) AndAlso (X1 > X0 OrElse Not Outer) Then
                    Add_Loop(ERG, Follow(X1, PY, 0, Visited, Seen_Right), ToWorld, Simplify)
                End If
                X0 = NextSet(PY, X1 + 1, _Width - 1)
            Loop
        Next
        Return ERG
    End Function

    Private Function Flag(F() As ULong, X As Integer, Y As Integer) As Boolean
        Return ((F(Y * Stride + (X >> 6)) >> (X And 63)) And 1UL) <> 0
    End Function

    Private Sub Set_Flag(F() As ULong, X As Integer, Y As Integer)
        Dim I As Integer = Y * Stride + (X >> 6)
        F(I) = F(I) Or (1UL << (X And 63))
    End Sub

    ''' <summary>
    ''' Follows one border from the set pixel (SX, SY) whose empty neighbour lies in direction D0
    ''' (4 = left for a region, 0 = right for a hole). Returns the boundary pixels in order.
    ''' </summary>
    Private Function Follow(SX As Integer, SY As Integer, D0 As Integer, Visited() As ULong, Seen_Right() As ULong) As List(Of Drawing.Point)
        Dim Pts As New List(Of Drawing.Point)
        ' Clockwise from the empty neighbour to the first set one: the last pixel of the loop.
        Dim D1 As Integer = -1
        For I As Integer = 0 To 7
            Dim D As Integer = (D0 + I) And 7
            If IsSet(SX + DX(D), SY + DY(D)) Then D1 = D : Exit For
        Next
        Set_Flag(Visited, SX, SY)
        Pts.Add(New Drawing.Point(SX, SY))
        If D1 < 0 Then Set_Flag(Seen_Right, SX, SY) : Return Pts
        Dim LX As Integer = SX + DX(D1), LY As Integer = SY + DY(D1)

        Dim CX As Integer = SX, CY As Integer = SY, DPrev As Integer = D1
        Do
            ' Counterclockwise from the previous pixel to the next set one.
            Dim DN As Integer = DPrev, Right_Empty As Boolean = False
            For I As Integer = 1 To 8
                Dim D As Integer = (DPrev - I + 8) And 7
                If IsSet(CX + DX(D), CY + DY(D)) Then DN = D : Exit For
                If D = 0 Then Right_Empty = True
            Next
            Set_Flag(Visited, CX, CY)
            If Right_Empty Then Set_Flag(Seen_Right, CX, CY)
            Dim NX As Integer = CX + DX(DN), NY As Integer = CY + DY(DN)
            If NX = SX AndAlso NY = SY AndAlso CX = LX AndAlso CY = LY Then Exit Do
            DPrev = (DN + 4) And 7
            CX = NX : CY = NY
            Pts.Add(New Drawing.Point(CX, CY))
        Loop
        Return Pts
    End Function

    Private Sub Add_Loop(ERG As List(Of Contour), Pts As List(Of Drawing.Point), ToWorld As Boolean, Simplify As Boolean)
        If Simplify AndAlso Pts.Count >= 3 Then
            ' A point goes when it continues its predecessor's direction exactly.
            Dim Kept As New List(Of Drawing.Point)
            Dim N As Integer = Pts.Count
            For I As Integer = 0 To N - 1
                Dim A As Drawing.Point = Pts((I + N - 1) Mod N), B As Drawing.Point = Pts(I), C As Drawing.Point = Pts((I + 1) Mod N)
                Dim UX As Integer = B.X - A.X, UY As Integer = B.Y - A.Y, VX As Integer = C.X - B.X, VY As Integer = C.Y - B.Y
                If UX * VY - UY * VX = 0 AndAlso UX * VX + UY * VY > 0 Then Continue For
                Kept.Add(B)
            Next
            Pts = Kept
        End If
        If Simplify Then
            Dim Area As Long = 0
            For I As Integer = 0 To Pts.Count - 1
                Dim A As Drawing.Point = Pts(I), B As Drawing.Point = Pts((I + 1) Mod Pts.Count)
                Area += CLng(A.X) * B.Y - CLng(B.X) * A.Y
            Next
            If Area = 0 Then Return
        End If
        Dim K As New Contour
        For Each P As Drawing.Point In Pts
            If ToWorld Then K.Add(New Point4D(OX + (P.X - Pad) / Res, OY + (P.Y - Pad) / Res)) Else K.Add(New Point4D(P.X, P.Y))
        Next
        K.Add(K.First())
        ERG.Add(K)
    End Sub

#End Region

End Class
End Namespace
