' Holds the settings of one machining pass: tool, step-over as a percentage of the tool diameter,
' depth, stock allowance and strategy. SerializeState persists part of them through a BinaryFile.
' Prepare must run after Tool is set, because it turns the percentage into lengths taken from that
' tool.
Namespace Calleza


Public Class c_Arbeitsgang
    Public Preview As Boolean = True
    Public Roughing As Boolean = False
    Public Exec As Boolean = True
    Public Tool As String = ""
    Public Durchmesser As Double = 0.0
    Public Schrittweite_Soll As Double
    Public Schrittweite_Ist As Double = 0.0
    Public Intschrittweite As Integer = 0
    Public Tiefenzustellung As Double = 0.0
    Public Aufmass As Double = 0.0
    Public Strategie As ToolOrientation = ToolOrientation.XY_0
    Public Präzision As Double = 0.0

    ''' <summary>
    ''' Roughing passes start with a step-over of 80 and an allowance of 0.5, and finishing passes
    ''' with 15 and 0.
    ''' </summary>
    Public Sub New(Roughing As Boolean)
        Preview = False
        Me.Roughing = Roughing
        Me.Schrittweite_Soll = PickDouble(Roughing, 80, 15)
        Me.Aufmass = PickDouble(Roughing, 0.5, 0)
    End Sub

    Public Sub New(Präzision As Double)
        Preview = True
        Me.Präzision = Präzision
    End Sub

    ''' <summary>
    ''' The call order fixes the stored layout, so reordering or inserting a field changes the
    ''' format.
    ''' </summary>
    Public Sub SerializeState(F As BinaryFile)
        F.IOBool(Exec)
        F.IOString(Tool)
        F.IODouble(Schrittweite_Soll)
        F.IODouble(Schrittweite_Ist)
        F.IODouble(Aufmass)
        F.IOEnum(Strategie)
    End Sub

    Public Sub Prepare()
        Schrittweite_Ist = Schrittweite_Soll
        If Strategie = ToolOrientation.AlongZ Then
            Schrittweite_Ist = Clamp(Schrittweite_Ist, 0, 45)
        End If
        Durchmesser = Tool_Wrapper.T_D(Tool)
        ' For example, 80 percent on a 6 mm tool gives 4.8. Präzision is then at most 1.2 and 0.6,
        ' so Intschrittweite becomes 8 whenever STL.Präzision is at least 0.6.
        Schrittweite_Ist = Schrittweite_Ist / 100 * Durchmesser
        Präzision = Min(STL.Präzision, Schrittweite_Ist / 4, Durchmesser / 10, Double.MaxValue)
        Intschrittweite = CInt(Schrittweite_Ist / Präzision)
        Tiefenzustellung = Tool_Wrapper.T_DPP(Tool, False, False)
    End Sub


End Class
End Namespace
