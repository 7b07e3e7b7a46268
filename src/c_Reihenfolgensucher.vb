' Orders machining items greedily by travel. On each pass it takes the unselected items with the
' given Order_Soll, picks the one whose start is nearest to Last_P, gives it, or its group, the
' next Order_Ist, marks it Selected and moves Last_P to its end. The loop stops when no candidate
' remains. Last_P and Order_Ist persist between calls, so successive Search calls continue one
' sequence. c_Anfahrinfo carries the distance, offset and end point for each candidate.
Namespace Calleza


Public Class c_Reihenfolgensucher

    Public Last_P As Point4D = Nullpunkt
    Public Order_Ist As Integer = 0

    Public Sub Search(Order As Double, Optional T As String = "", Optional Z_Start As Double = 0, Optional Level As Integer = 0, Optional Z_Gesamt As Double = 0)

        Do

            Const Candidates As Integer = 5

            Dim Anf_Info As New List(Of c_Anfahrinfo)

            For Each I As MachiningItem In OBJ.Items.Where(Function(x) Not x.Selected AndAlso x.Order_Soll = Order)
                ' For Order Double.MinValue, candidates must also match tool (unless T is empty),
                ' start depth, total depth and level.
                If Order <> Double.MinValue OrElse ((T = "" OrElse T = I.RoughTool) AndAlso Z_Start = I.Tiefe_Start AndAlso Z_Gesamt = I.Tiefe_Gesamt AndAlso I.Order_Level = Level) Then
                    Anf_Info.Add(I.Anfahrabstand(Last_P))
                End If
            Next

            If Anf_Info.Count = 0 Then
                Exit Do
            End If

            Dim E As IOrderedEnumerable(Of c_Anfahrinfo) = Anf_Info.OrderBy(Function(x) x.Abstand)

            Dim Sel As c_Anfahrinfo = E.First
            Dim Res As c_Anfahrinfo = Sel

            ' Among up to 5 further candidates within 5 percent of the nearest distance, one with
            ' a larger |dX/dY| replaces the choice, as reported by SetIfHigher. For example,
            ' nearest 10 with delta (1,10) gives ratio 0.1, so a candidate at 10.3 with delta
            ' (8,6), ratio 1.33, wins. A nearly pure Y move (ratio below 0.05) is kept by setting
            ' MinDX to 1000.
            If Sel.Delta.Y <> 0 Then

                Dim MinDX As Double = Math.Abs(Sel.Delta.X / Sel.Delta.Y)
                If MinDX < 0.05 Then
                    MinDX = 1000
                End If

                For I As Integer = 1 To Min(E.Count - 1, Candidates)
                    Dim C As c_Anfahrinfo = E(I)
                    If C.Abstand / Sel.Abstand < 1.05 Then
                        If SetIfHigher(Math.Abs(C.Delta.X / Max(Math.Abs(C.Delta.Y), 0.001)), MinDX) Then
                            Res = C
                        End If
                    End If
                Next

            End If

            Last_P = Res.P_Ende

            With Res.Item

                ' Items sharing this Machining_ID are numbered consecutively as one block. FlyLow
                ' is set on all but the first and last.
                If .Order_Soll = Double.MinValue AndAlso .Machining_ID > -1 Then

                    Dim C As List(Of MachiningItem) = OBJ.Items.Where(Function(x) Not x.Selected AndAlso x.Order_Soll = Order AndAlso x.Machining_ID = Res.Item.Machining_ID).ToList
                    For Each OBJ As MachiningItem In C
                        OBJ.Order_Ist = Order_Ist.Post_Inc(1, Integer.MaxValue)
                        OBJ.Selected = True
                        OBJ.FlyLow = OBJ IsNot C.First AndAlso OBJ IsNot C.Last
                    Next

                ElseIf Enum_Extensions.Contains(.Kind, ContourKind.Hole, ContourKind.Circular_Pocket) Then

                    ' Holes and circular pockets at the same XY start with the same tool are taken
                    ' together, sorted shallow to deep by total depth. They must start at this
                    ' item's start depth or about at its total depth.
                    Dim C As List(Of MachiningItem) = OBJ.Items.Where(Function(x) Not x.Selected AndAlso x.Order_Soll = Order AndAlso Enum_Extensions.Contains(x.Kind, ContourKind.Hole, ContourKind.Circular_Pocket) AndAlso x.RoughTool = Res.Item.RoughTool AndAlso (x.Tiefe_Start = Res.Item.Tiefe_Start OrElse x.Tiefe_Start.Ungefähr(Res.Item.Tiefe_Gesamt)) AndAlso _Punkt.Distance2D(x.Startpunkt, Res.Item.Startpunkt) < 0.01).ToList
                    C.Sort(Function(A, B) A.Tiefe_Gesamt.CompareTo(B.Tiefe_Gesamt))

                    For Each OBJ As MachiningItem In C
                        OBJ.Order_Ist = Order_Ist.Post_Inc(1, Integer.MaxValue)
                        OBJ.Selected = True
                    Next

                Else

                    ' Any other item is numbered alone.
                    .Order_Ist = Order_Ist.Post_Inc(1, Integer.MaxValue)
                    .Selected = True

                End If

            End With

        Loop

    End Sub

End Class


Public Class c_Anfahrinfo

    Public Item As MachiningItem = Nothing
    Public Abstand As Double = Double.MaxValue
    Public Delta As Point4D
    Public P_Ende As New Point4D

    Public Sub New()
    End Sub

    Public Sub New(Item As MachiningItem, P_Last As Point4D, P_Start As Point4D, P_Ende As Point4D)
        Me.P_Ende = P_Ende
        ' Abstand is the 2D distance from the previous end to this start, and Delta is the offset
        ' between them.
        Abstand = _Punkt.Distance2D(P_Start, P_Last)
        Delta = P_Start - P_Last
        Me.Item = Item
    End Sub


End Class

End Namespace
