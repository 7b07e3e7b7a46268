' Dowel dialog values live in shared fields, so the whole program sees one copy. Save passes each
' field with a fixed key to a c_Setting object, the four strings first and then the four doubles.
Namespace Calleza
Public Class DowelSettings
    ''' <summary>
    ''' Shared, so every caller reads and changes the same value; the key strings in Save tie each
    ''' field to its entry.
    ''' </summary>
    Public Shared Preset As String = ""
    Public Shared Tool_Top As String = ""
    Public Shared Tool_Side As String = ""
    Public Shared Tool_Pocket As String = ""

    Public Shared PocketLength As Double = 0
    Public Shared PocketDepth As Double = 0

    Public Shared DrillPosition As Double = 0
    Public Shared DrillDiameter As Double = 0

    Public Shared Sub Save(ByVal S As c_Setting)
        S.Comment("Dowels dialog")

        S.ReadWriteString(Preset, "Dowel Preset")
        S.ReadWriteString(Tool_Top, "Dowel Tool Top")
        S.ReadWriteString(Tool_Side, "Dowel Tool Side")
        S.ReadWriteString(Tool_Pocket, "Dowel Tool Pocket")

        ' The bounds span every finite Double, so none of these four values gets a range limit
        ' here.
        S.ReadWriteDouble(PocketLength, "Dowel Pocket length", Double.MinValue, Double.MaxValue, False)
        S.ReadWriteDouble(PocketDepth, "Dowel Pocket depth", Double.MinValue, Double.MaxValue, False)

        S.ReadWriteDouble(DrillPosition, "Dowel drill position", Double.MinValue, Double.MaxValue, False)
        S.ReadWriteDouble(DrillDiameter, "Dowel drill diameter", Double.MinValue, Double.MaxValue, False)
    End Sub
End Class
End Namespace
