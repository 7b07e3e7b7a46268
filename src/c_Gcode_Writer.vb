Namespace Calleza
''' <summary>
''' Collects the words of one NC line and writes them, sorted by their order, as one line of
''' Gcode. Used once per line by c_Gcode.MoveCore: Add for the command word, Check for each
''' coordinate, then Write_Output_Str.
''' </summary>
Public Class c_Gcode_Writer
    Private Words As New List(Of Tuple(Of Integer, String))

    ''' <summary>
    ''' Adds Text at position Order. An empty text adds nothing.
    ''' </summary>
    Public Sub Add(Text As String, Order As Integer)
        If Text Is Nothing OrElse Text = "" Then Exit Sub
        Words.Add(New Tuple(Of Integer, String)(Order, Text))
    End Sub

    ''' <summary>
    ''' Adds the coordinate's name and Text when the coordinate is enabled and its text differs
    ''' from LastText, the text of the last line written, or Repeat is set. An undefined Value
    ''' (Double.MinValue, no position yet) writes nothing. Texts that are whole words from the
    ''' settings are written as they are, without the name: a feed Value of -1 marks a rapid feed
    ''' text (PP.RapidFeedXY/RapidFeedZ), and with PP.PlotAxisZ the Z text is PP.ZUpCode or
    ''' PP.ZDownCode.
    ''' </summary>
    Public Sub Check(Coord As c_Coordinate, Value As Double, Text As String, LastText As String)
        If Not Coord.Enable Then Exit Sub
        If Value = Double.MinValue Then Exit Sub
        If Not Coord.Repeat AndAlso Text = LastText Then Exit Sub
        If Value = -1 AndAlso Coord.Axis = "F" OrElse PP.PlotAxisZ AndAlso Coord.Axis = "Z" Then
            Add(Text, Coord.Order)
        Else
            Add(Coord.Name & Text, Coord.Order)
        End If
    End Sub

    ''' <summary>
    ''' Writes the words in ascending order (equal orders as added), separated by PP.Delimiter and
    ''' followed by PP.Line_End, as one line of Gcode; the line number is put in front there. A
    ''' line without words is not written.
    ''' </summary>
    Public Sub Write_Output_Str()
        If Words.Count = 0 Then Exit Sub
        Gcode.Write_Code_Line(String.Join(PP.Delimiter, Words.OrderBy(Function(W) W.Item1).Select(Function(W) W.Item2)) & PP.Line_End)
    End Sub
End Class
End Namespace
