' Derives new colours by moving each RGB channel toward white, gray or black by a factor F, or by
' setting alpha; only Color_Lighten carries the extension attribute.
Imports System.Drawing
Namespace Calleza
Module Color_Extensions
   <Runtime.CompilerServices.Extension()>
   Public Function Color_Lighten(C As Color, F As Double) As Color
      ' F scales each channel's distance from white, so R=55 with F=0.5 gives 255-200*0.5=155; the
      ' result is always opaque.
      Return Color.FromArgb(255 - (255 - C.R) * F, 255 - (255 - C.G) * F, 255 - (255 - C.B) * F)
   End Function
   Public Function Color_Desaturate(C As Color, F As Double) As Color
      ' CInt keeps the Byte sum from overflowing; 200, 100 and 60 average to 120.
      Dim Helligkeit As Integer = ((CInt(C.R) + C.G) + C.B) / 3
      Return Color.FromArgb(C.R + (Helligkeit - C.R) * F, C.G + (Helligkeit - C.G) * F, C.B + (Helligkeit - C.B) * F)
   End Function
   Public Function Color_Darken(C As Color, F As Double) As Color
      Return Color.FromArgb(C.R * F, C.G * F, C.B * F)
   End Function
   Public Function Color_Transparancy(C As Color, A As Double) As Color
      Return Color.FromArgb(A, C.R, C.G, C.B)
   End Function
End Module
End Namespace
