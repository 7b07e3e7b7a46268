Namespace Calleza
''' <summary>
''' One move of the NC program as c_Gcode.MoveCore builds it: the target, the arc centre offsets,
''' feed, speed and tool, and the formatted words. c_Gcode.Line_L keeps the last line written,
''' and the next line writes only the words whose text differs from it.
''' </summary>
Public Class c_Progzeile
    ''' <summary>
    ''' Undefined (Double.MinValue) until the first move.
    ''' </summary>
    Public Point As New _Punkt.Point4D(Double.MinValue)
    Public OffsetI As Double = 0
    Public OffsetJ As Double = 0
    ''' <summary>
    ''' Undefined (Double.MinValue) until the first cutting move, so the rapids before it write no
    ''' F or S.
    ''' </summary>
    Public Feed As Double = Double.MinValue
    Public Speed As Double = Double.MinValue
    ''' <summary>
    ''' "" until the first object sets a tool; c_Gcode.Object_Start writes the program start then.
    ''' </summary>
    Public Tool As String = ""

    Public TextX As String = ""
    Public TextY As String = ""
    Public TextZ As String = ""
    Public TextI As String = ""
    Public TextJ As String = ""
    Public TextFeed As String = ""
    Public TextSpeed As String = ""
    ''' <summary>
    ''' The command word (PP.Commands(G)).
    ''' </summary>
    Public TextCode As String = ""
End Class
End Namespace
