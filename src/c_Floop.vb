Namespace Calleza
''' <summary>
''' One move buffered by Flooper while it runs: the target Position (Z from the Z argument),
''' whether it is a rapid, and Fast (XY feed rather than Z feed).
''' </summary>
Public Class c_Floop
    Public Position As _Punkt.Point4D
    Public IsRapid As Boolean
    Public Fast As Boolean

    Sub New(P As _Punkt.Point4D, Rapid As Boolean, Fast As Boolean, Z As Double)
        Me.Position = New _Punkt.Point4D(P.X, P.Y, Z, P.Radius)
        Me.IsRapid = Rapid
        Me.Fast = Fast
    End Sub
End Class
End Namespace
