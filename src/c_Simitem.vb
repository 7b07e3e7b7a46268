Namespace Calleza
''' <summary>
''' One entry of the preview list (program start, tool change, object) with its indent Level
''' (0 to 3). Index is the number of preview points when the entry is made, so Gcode.Sim(Index)
''' is its first point and Gcode.Sim(Index - 1) the point the path comes from. The first entry
''' is made before any point exists and gets 1, so that Index - 1 is a point too.
''' </summary>
Public Class c_Simitem
    Public Name As String
    Public Level As Integer
    Public Index As Integer

    Sub New(Name As String, Level As Integer)
        Me.Name = Name
        Me.Level = Level
        Me.Index = Math.Max(1, Gcode.Sim.Count)
    End Sub
End Class
End Namespace
