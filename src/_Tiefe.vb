Option Explicit On

Namespace Calleza
''' <summary>
''' Holds one Z value, the Z before it and a per-pass depth; DeltaZ is the only member that computes
''' anything from them.
''' </summary>
Public Class _Tiefe
    Public Last As Boolean = False
    Public ZPosition As Double
    Public PreviousZ As Double
    Public DepthPerPass As Double
    ''' <summary>
    ''' Stores the three arguments as given, with no checks, and leaves Last at its False default.
    ''' </summary>
    Public Sub New(Z As Double, LZ As Double, DPP As Double)
        Me.ZPosition = Z
        Me.PreviousZ = LZ
        Me.DepthPerPass = DPP
    End Sub
    ''' <summary>
    ''' Example: ZPosition -3 and PreviousZ -2 give -1.
    ''' </summary>
    Public Function DeltaZ() As Double
        Return ZPosition - PreviousZ
    End Function
End Class
End Namespace
