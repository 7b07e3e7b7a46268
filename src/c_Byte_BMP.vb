' Copies a bitmap's gray values into a byte grid indexed Pixels(x)(y). Border adds that many
' pixels on every side, filled with 255. Example: a 10x8 bitmap with Border 2 becomes 14x12, with
' the image starting at (2,2).
Namespace Calleza
Public Class c_Byte_BMP
    Public Pixels()() As Byte, Width, Height As Integer
    Sub New(B As Bitmap, Optional Border As Integer = Nothing)
        ' Border's default of Nothing means 0, giving no padding.
        Width = B.Width + Border * 2
        Height = B.Height + Border * 2
        ReDim_Byte_2D(Pixels, Width - 1, Height - 1)
        With New PixelBitmap(B, True)
            If Border > 0 Then
                For J = 0 To Height - 1
                    For I = 0 To Width - 1
                        Pixels(I)(J) = 255
                    Next
                Next
            End If
            For J = 0 To B.Height - 1
                For I = 0 To B.Width - 1
                    Pixels(I + Border)(J + Border) = .GP_Gray(I, J)
                Next
            Next
        End With
    End Sub
End Class
End Namespace
