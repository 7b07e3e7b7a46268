' Loads, copies and converts bitmaps so that callers get 24bpp RGB images, and prepares Graphics
' objects with chosen quality settings. BMP_Load, BMP_Copy and BMP_HQ_Graphics all go through
' BMP_Graphics, which applies its settings via Graphics_Update_Quality. Desaturate_and_Lighten
' rewrites pixel bytes through PixelBitmap. Disposing the returned bitmaps and Graphics objects is
' left to the caller.
Imports System.Drawing.Drawing2D
Imports System.Management

Namespace Calleza
Module Bitmapfunktionen

    Public Function BMP_Load(ByVal D As String) As Bitmap

        ' If the file cannot be opened, the exception is swallowed and the caller gets this 1x1
        ' 24bpp placeholder.
        Dim BMP As New Bitmap(1, 1, Imaging.PixelFormat.Format24bppRgb)
        Try
            Dim L As New Bitmap(D)
            BMP.Dispose()
            BMP = L
        Catch ex As Exception

        End Try
        ' Any other pixel format is redrawn at the same size by BMP_Copy into 24bpp with
        ' nearest-neighbour interpolation, and the original is then disposed.
        If BMP.PixelFormat <> Imaging.PixelFormat.Format24bppRgb Then
            Dim Old As Bitmap = BMP
            BMP = BMP_Copy(Old, -1, -1, InterpolationMode.NearestNeighbor, False)
            Old.Dispose()
        End If

        Return BMP

    End Function
    Public Function BMP_Load_Flip(ByVal D As String) As Bitmap
        Dim B As Bitmap = BMP_Load(D)
        ' Rotate180FlipX is the same as a vertical flip: the image is turned upside down but not
        ' mirrored left to right.
        B.RotateFlip(RotateFlipType.Rotate180FlipX)
        Return B
    End Function
    Public Function BMP_Copy(ByVal B As Bitmap, Optional ByVal W As Integer = -1, Optional ByVal H As Integer = -1, Optional ByVal Interpolation As InterpolationMode = InterpolationMode.HighQualityBicubic, Optional ByVal White_Rect As Boolean = False) As System.Drawing.Bitmap
        ' A value of -1 keeps the source size; any other value stretches the whole source into W x
        ' H. For example, a 200x100 source with W=50 gives a 50x100 result.
        If W = -1 Then W = B.Width
        If H = -1 Then H = B.Height
        Dim NB As New Bitmap(W, H, Imaging.PixelFormat.Format24bppRgb)
        Dim G As Graphics = BMP_Graphics(NB, Interpolation, SmoothingMode.None, CompositingQuality.Invalid, Drawing.Text.TextRenderingHint.ClearTypeGridFit)
        G.DrawImage(B, New Rectangle(0, 0, W, H), New Rectangle(0, 0, B.Width, B.Height), GraphicsUnit.Pixel)
        ' The border is drawn at W-1 and H-1 so that its right and bottom edges sit on the last
        ' pixel column and row.
        If White_Rect Then G.DrawRectangle(Pens.White, 0, 0, W - 1, H - 1)
        G.Dispose()
        Return NB
    End Function
    Public Function BMP_HQ_Graphics(ByVal B As Bitmap) As Graphics
        Return BMP_Graphics(B, InterpolationMode.HighQualityBicubic, SmoothingMode.HighQuality, CompositingQuality.HighQuality, Drawing.Text.TextRenderingHint.ClearTypeGridFit)
    End Function
    Public Function BMP_Graphics(ByVal B As Bitmap, Optional ByVal Interpolation As InterpolationMode = InterpolationMode.HighQualityBicubic, Optional ByVal Smoothing As SmoothingMode = SmoothingMode.None, Optional ByVal Composting As CompositingQuality = CompositingQuality.Invalid, Optional ByVal Textrendering As Drawing.Text.TextRenderingHint = Drawing.Text.TextRenderingHint.ClearTypeGridFit) As Graphics

        Dim G As Graphics = Graphics.FromImage(B)
        Graphics_Update_Quality(G, Interpolation, Smoothing, Composting, Textrendering)
        Return G

    End Function
    Public Sub Graphics_Update_Quality(ByRef G As Graphics, Optional ByVal Interpolation As InterpolationMode = InterpolationMode.HighQualityBicubic, Optional ByVal Smoothing As SmoothingMode = SmoothingMode.None, Optional ByVal Composting As CompositingQuality = CompositingQuality.Invalid, Optional ByVal Textrendering As Drawing.Text.TextRenderingHint = Drawing.Text.TextRenderingHint.ClearTypeGridFit)
        With G
            .InterpolationMode = Interpolation
            .SmoothingMode = Smoothing
            .CompositingQuality = Composting
            .TextRenderingHint = Textrendering
        End With
    End Sub
    Public Function Desaturate_and_Lighten(ByVal B As Bitmap, Optional ByVal Lighten As Boolean = True) As Bitmap

        ' Only 24bpp RGB and 32bpp ARGB are processed; for any other format the same object is
        ' returned unchanged.
        If Enum_Extensions.DoesNotContain(B.PixelFormat, Imaging.PixelFormat.Format24bppRgb, Imaging.PixelFormat.Format32bppArgb) Then Return B
        Dim BB As New PixelBitmap(B, True)

        ' Step is the number of bytes per pixel, so I*Step + J*Stride is the first byte of pixel
        ' (I,J); in 32bpp the fourth byte (K=3) is left alone.
        Dim [Step] As Byte = PickInt(BB.Format = Imaging.PixelFormat.Format24bppRgb, 3, 4)
        Dim v As Integer
        For I As Integer = 0 To BB.Width - 1
            For J As Integer = 0 To BB.Height - 1
                v = 0
                For K As Integer = 0 To 2
                    v += BB.Array(I * [Step] + K + J * BB.Stride)
                Next
                ' Storing the quotient in an Integer rounds it, and an average of 0 becomes white.
                ' With Lighten, the value moves halfway to 255: for example, 100 becomes 177.5,
                ' which rounds to 178.
                v /= 3
                If v = 0 Then v = 255
                If Lighten Then v += (255 - v) * 0.5
                For K As Integer = 0 To 2
                    BB.Array(I * [Step] + K + J * BB.Stride) = v
                Next
            Next
        Next
        Return BB.ToBitmap

    End Function

End Module
End Namespace
