Namespace Calleza
''' <summary>
''' One point of the preview path (Z positive upward). New appends the point to Gcode.Sim: Pos is
''' the path length from the first point to this one, and the previous point's Len becomes the
''' length of the segment to this one, so Len is the length of the segment that starts at a point
''' (0 for the last point).
''' </summary>
Public Class c_Simpunkt
    Public Point As _Punkt.Point4D
    Public IsRapid As Boolean
    Public Pos As Double = 0
    Public Len As Double = 0

    Sub New(P As _Punkt.Point4D, IsRapid As Boolean)
        Me.Point = P
        Me.IsRapid = IsRapid
        If Gcode.Sim.Count > 0 Then
            Dim Last As c_Simpunkt = Gcode.Sim(Gcode.Sim.Count - 1)
            Last.Len = _Punkt.Distance3D(Last.Point, P)
            Me.Pos = Last.Pos + Last.Len
        End If
        Gcode.Sim.Add(Me)
    End Sub
End Class
End Namespace
