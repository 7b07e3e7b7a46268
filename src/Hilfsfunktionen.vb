' Wraps an image as a managed byte array of 24-bit pixels, so that pixels are read and written by
' array index instead of through per-pixel bitmap calls. The constructors lock a bitmap and copy
' its bytes into Array, or create a blank bitmap that stays locked. The accessors work only on
' Array. Save writes Array back into the locked buffer, unlocks it, saves a PNG and disposes
' Source. ToBitmap builds a fresh bitmap from Array instead.
Imports System.IO.Compression, System.IO, System.Threading, System.Windows.Forms
Imports System.Drawing.Imaging
Imports System.Runtime.InteropServices
Imports Microsoft.VisualBasic.FileIO
Imports Drawing = System.Drawing

Namespace Calleza
Public Class PixelBitmap
    Public Source As Bitmap = Nothing
    Public Stride As Integer
    Public Size As Integer
    Public Array() As Byte
    Public Width, Height As Integer
    Public Format As PixelFormat
    Public Data As BitmapData = Nothing

    Sub New(B As Bitmap, Optional Unlock As Boolean = True)
        If B.PixelFormat <> PixelFormat.Format24bppRgb Then
            ' Other formats are redrawn onto a new 24bpp bitmap, so every later offset can assume
            ' 3 bytes per pixel in blue, green, red order.
            Source = New Bitmap(B.Width, B.Height, PixelFormat.Format24bppRgb)
            Using G As Drawing.Graphics = Drawing.Graphics.FromImage(Source)
                G.DrawImage(B, 0, 0)
            End Using
        Else
            Source = B
        End If
        Width = Source.Width : Height = Source.Height : Format = Source.PixelFormat
        Data = Source.LockBits(New Drawing.Rectangle(0, 0, Width, Height), ImageLockMode.ReadOnly, Format)
        ' Stride may be padded past Width*3; a width of 5 gives 15 bytes, padded to a stride of
        ' 16. Size therefore counts the padding too.
        Stride = Data.Stride : Size = Stride * Data.Height
        ReDim Array(0 To Size - 1)
        Marshal.Copy(Data.Scan0, Array, 0, Size)
        ' With Unlock False, Data stays locked, which Save and Save_Array need because they copy
        ' into Data.Scan0 and then unlock.
        If Unlock Then Source.UnlockBits(Data)
    End Sub
    Sub New(Datei As String)
        Me.New(Load24(Datei))
    End Sub
    Private Shared Function Load24(Datei As String) As Bitmap
        Dim I As Bitmap = CType(Bitmap.FromFile(Datei), Bitmap)
        If I.PixelFormat = PixelFormat.Format24bppRgb Then Return I
        ' The loaded original is disposed only when a converted copy replaces it; a 24bpp image is
        ' returned as loaded.
        Using I
            Dim B As New Bitmap(I.Width, I.Height, PixelFormat.Format24bppRgb)
            Using G As Drawing.Graphics = Drawing.Graphics.FromImage(B)
                G.DrawImage(I, 0, 0)
            End Using
            Return B
        End Using
    End Function
    Sub New(LX As Integer, LY As Integer, Optional Format As PixelFormat = PixelFormat.Format24bppRgb, Optional Init As Integer = -1)
        Me.Width = LX : Me.Height = LY : Me.Format = Format
        Source = New Bitmap(LX, LY, Format)
        ' The bitmap stays locked so that Save can copy Array into it later; Array starts as
        ' zeros, not as a copy of the bitmap.
        Data = Source.LockBits(New Drawing.Rectangle(0, 0, LX, LY), ImageLockMode.ReadWrite, Format)
        Stride = Data.Stride : Size = Stride * Data.Height
        ReDim Array(0 To Size - 1)
        ' -1 means "leave zero"; any other Init is written to every byte, padding included, so it
        ' must fit in a byte.
        If Init <> -1 Then For i As Integer = 0 To Size - 1 : Array(i) = Init : Next
    End Sub
    Sub Save(Datei As String)
        Marshal.Copy(Array, 0, Data.Scan0, Size)
        ' Source is disposed afterwards, so the object can't save a second time without ToBitmap
        ' first making a new Source.
        Source.UnlockBits(Data) : Source.Save(Datei, Imaging.ImageFormat.Png) : Source.Dispose()
    End Sub
    Sub Save_Array(Datei As String, Array() As Byte)
        Marshal.Copy(Array, 0, Data.Scan0, Size)
        Source.UnlockBits(Data) : Source.Save(Datei, Imaging.ImageFormat.Png) : Source.Dispose()
    End Sub
    Function ToBitmap() As Bitmap
        ' Each call replaces Source with a new bitmap filled from Array, so later pixel edits
        ' don't reach a bitmap returned earlier.
        Source = New Bitmap(Width, Height, Format)
        Data = Source.LockBits(New Drawing.Rectangle(0, 0, Width, Height), ImageLockMode.ReadWrite, Format)
        Marshal.Copy(Array, 0, Data.Scan0, Size)
        Source.UnlockBits(Data)
        Return Source
    End Function
    Function GetOffset(X As Integer, Y As Integer) As Integer 'Array-Koordinate
        ' Coordinates outside the image map to offset 0: reads return the top-left pixel, and
        ' writes land on it.
        If X < 0 OrElse Y < 0 OrElse X >= Width OrElse Y >= Height Then Return 0
        Return Y * Stride + X * 3
    End Function
    Function GetRed(X As Integer, Y As Integer) As Byte
        GetRed = Array(GetOffset(X, Y) + 2)
    End Function
    Function GetGreen(X As Integer, Y As Integer) As Byte
        GetGreen = Array(GetOffset(X, Y) + 1)
    End Function
    Function GetBlue(X As Integer, Y As Integer) As Byte
        GetBlue = Array(GetOffset(X, Y) + 0)
    End Function
    Function GetPixel(X As Integer, Y As Integer) As Drawing.Color 'Pixelfarbe
        Return Drawing.Color.FromArgb(GetRed(X, Y), GetGreen(X, Y), GetBlue(X, Y))
    End Function
    Function GP_Gray(X As Integer, Y As Integer) As Byte
        ' Each channel is divided as a Double and the sum is rounded to a Byte. For example, 10,
        ' 10 and 11 give 3.33+3.33+3.67 = 10.33, which rounds to 10.
        Return Array(GetOffset(X, Y) + 0) / 3 + Array(GetOffset(X, Y) + 1) / 3 + Array(GetOffset(X, Y) + 2) / 3
    End Function
    Function Is_Black(X As Integer, Y As Integer) As Boolean
        Return Array(GetOffset(X, Y) + 0) = 0 AndAlso Array(GetOffset(X, Y) + 1) = 0 AndAlso Array(GetOffset(X, Y) + 2) = 0
    End Function
    Sub SetPixel(X As Integer, Y As Integer, C As Drawing.Color)
        SetPixelRgb(X, Y, C.R, C.G, C.B)
    End Sub
    Sub SetPixelRgb(X As Integer, Y As Integer, RD As Byte, Optional GN As Byte = 0, Optional BL As Byte = 0) 'Pixel setzen
        Dim I As Integer = GetOffset(X, Y)
        Array(I) = BL : Array(I + 1) = GN : Array(I + 2) = RD
    End Sub
    Sub SetPixelIf(B As Boolean, X As Integer, Y As Integer, RD As Byte, Optional GN As Byte = 0, Optional BL As Byte = 0)
        If B Then SetPixelRgb(X, Y, RD, GN, BL)
    End Sub
    Sub DrawCross(X As Integer, Y As Integer, R As Byte, G As Byte, B As Byte)
        ' Draws an 11-pixel horizontal arm and an 11-pixel vertical arm through the centre. Arms
        ' reaching past the edge write into pixel (0,0) through GetOffset.
        For I As Integer = -5 To 5 : SetPixelRgb(X + I, Y, R, G, B) : SetPixelRgb(X, Y + I, R, G, B) : Next
    End Sub
    Sub Skala(X As Integer, Y As Integer, R As Byte, G As Byte, B As Byte)
        ' The first loop draws 11 vertical ticks, each 11 pixels tall, every 4 pixels along X from
        ' -20 to 20. The second loop draws the matching horizontal ticks along Y.
        For J As Integer = -20 To 20 Step 4 : For I As Integer = -5 To 5
                SetPixelRgb(X + J, Y + I, R, G, B) : Next : Next
        For I As Integer = -20 To 20 Step 4 : For J As Integer = -5 To 5
                SetPixelRgb(X + J, Y + I, R, G, B) : Next : Next
    End Sub
End Class
Public Module m_Doublebit_BMP
    Public DPP_File_Nr As Integer = 0
End Module
End Namespace
