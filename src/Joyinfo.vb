' Holds three axis positions and a buttons value as 32-bit integers.
Option Explicit On
Option Strict On

Namespace Calleza
Public Structure Joyinfo
    Public XPos As Int32
    Public YPos As Int32
    Public ZPos As Int32
    Public Buttons As Int32
End Structure
End Namespace
