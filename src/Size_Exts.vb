Imports System.Drawing

Namespace Calleza
Module Size_Exts
   ''' <summary>
   ''' Extension form lets callers write a.ScaledWidth(b), passing a's width and b's width times
   ''' ScaleFactor to OrIfNegative.
   ''' </summary>
   <Runtime.CompilerServices.Extension()>
   Public Function ScaledWidth(MY_SZ As Size, SZ As Size) As Integer
      ' ScaleFactor applies only to SZ, never to MY_SZ.
      Return OrIfNegative(MY_SZ.Width, CInt(SZ.Width * ScaleFactor))
   End Function
   <Runtime.CompilerServices.Extension()>
   Public Function ScaledHeight(MY_SZ As Size, SZ As Size) As Integer
      ' CInt rounds halves to even, so height 5 with ScaleFactor 1.5 gives 7.5, then 8.
      Return OrIfNegative(MY_SZ.Height, CInt(SZ.Height * ScaleFactor))
   End Function
End Module
End Namespace
