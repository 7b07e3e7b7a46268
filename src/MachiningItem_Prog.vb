' Emits an item's G-code in separate passes, each run for one Order value. Prog roughs or cuts by
' kind, Prog_Threads cuts threads, Prog_Schlichten finishes with a separate tool, and Prog_Räumen
' clears pockets. Each pass returns early for items with No_Machining set, items whose Order_Ist
' differs from the order, and after an escape on Gcode.
Namespace Calleza
Partial Public Class MachiningItem
    Public Sub Prog(Order As Integer)

        With Gcode
            If No_Machining OrElse Order_Ist <> Order OrElse .Escape Then Exit Sub

            If Is_Pause() Then
                ' A pause item moves to its start point and emits spindle stop M05, program stop
                ' M00 with the item name as a comment, and spindle start M03.
                .Object_Start(RoughTool, False, False, "Pause", 2, Strings.Ab_First(Name, "e"c, False), False)
                .Anfahren(Startpunkt(), True, False)
                .Parse_Tool_Str("M05" & vbCrLf & "M00 (" & Name.Trim() & ")" & vbCrLf & "M03" & vbCrLf, "", "", "")
                Exit Sub
            End If

            If Räumen Then
                Prog_Räumen()

            ElseIf Enum_Extensions.Contains(Kind, {ContourKind.Drill, ContourKind.Circular_Pocket}) Then
                ' The operation name gains _Rough_and_Finish when the same tool also finishes,
                ' because the routines below then run the finish pass themselves.
                .Object_Start(RoughTool, True, False, M_Sprache.Ü("OP_" & Kind.ToString() & PickString(Finishing_Same_Tool(), "_Rough_and_Finish", "")), 2, Name, FlyLow)
                Prog_Drill_KT(RoughTool, False)

            ElseIf Enum_Extensions.Contains(Kind, {ContourKind.Part, ContourKind.Hole, ContourKind.Engraving}) Then
                .Object_Start(RoughTool, False, False, M_Sprache.Ü("OP_" & Kind.ToString() & PickString(Finishing_Same_Tool(), "_Rough_and_Finish", "")), 2, Name, FlyLow)
                Prog_Kontur(RoughTool, False)

            ElseIf Kind = ContourKind.Carve Then
                Prog_Carve(RoughTool, False)

            ElseIf Kind = ContourKind.Dowel AndAlso Dowel IsNot Nothing Then
                Dowel.Prog()

            ElseIf Kind = ContourKind.Gehrung AndAlso Gehrung IsNot Nothing Then
                Gehrung.Prog()

            Else
                ' Other kinds emit nothing and skip Interpret_Name.
                Exit Sub
            End If
            .Interpret_Name(False, Name)
        End With

    End Sub
    Public Sub Prog_Threads(Order As Integer)
        If No_Machining OrElse Order_Ist <> Order OrElse Gcode.Escape OrElse Kind <> ContourKind.Thread Then Exit Sub
        Prog_Thread()
    End Sub
    Public Sub Prog_Schlichten(Order As Integer)
        ' Runs only when the finish tool differs from the roughing tool; same-tool finishing
        ' happens inside the roughing routines.
        If No_Machining OrElse Order_Ist <> Order OrElse Gcode.Escape OrElse Finishing_Extra_Tool() = False Then Exit Sub

        If Räumen Then
            ' A halfpipe pocket finishes through Prog_Halfpipe; other pockets finish the walls of
            ' the base and of each island with Prog_Kontur.
            If Räumstrategie = PocketKind.Halfpipe Then Prog_Halfpipe(True) : Exit Sub

            Gcode.Object_Start(FinishTool, True, False, M_Sprache.Ü("OP_Pocket_Wall_Finish"), 2, Name, False)
            For Each Itm As MachiningItem In List_Inseln(True)
                Itm.Prog_Kontur(FinishTool, True)
            Next
        Else

            If Enum_Extensions.Contains(Kind, {ContourKind.Drill, ContourKind.Circular_Pocket}) Then
                Gcode.Object_Start(FinishTool, True, False, M_Sprache.Ü("OP_" & Kind.ToString() & "_Finish"), 2, Name, FlyLow)
                Prog_Drill_KT(FinishTool, True)
            End If

            If Enum_Extensions.Contains(Kind, {ContourKind.Part, ContourKind.Hole, ContourKind.Engraving}) Then
                Gcode.Object_Start(FinishTool, True, False, M_Sprache.Ü("OP_" & Kind.ToString() & "_Finish"), 2, Name, FlyLow)
                Prog_Kontur(FinishTool, True)
            End If

            If Kind = ContourKind.Carve Then
                Prog_Carve(FinishTool, True)
            End If

        End If
    End Sub
    Public Sub Prog_Räumen()

        If No_Machining Then Exit Sub
        ' Multi-tool linear clearing returns here without output; single-tool linear clearing
        ' programs MultiToolClearing directly and skips the rest.
        If Linear_Räumen() AndAlso MultiToolClearing.Multitool() Then Exit Sub
        If Linear_Räumen() AndAlso MultiToolClearing.Singletool() Then MultiToolClearing.Prog(RoughTool) : Exit Sub

        Gcode.Object_Start(RoughTool, False, False, M_Sprache.Ü("OP_Pocket_" & Räumstrategie.ToString()), 2, Name, False)
        Flooper.Start()

        Select Case Räumstrategie
            Case PocketKind.Parallel : Parallelräumer.Prog_Konturfolgend()
            Case PocketKind.Peel, PocketKind.Peel_I, PocketKind.Peel_O : Parallelräumer.Prog_Pocket_Loadlimiting()
            Case PocketKind.Halfpipe : Prog_Halfpipe(False)
        End Select
        Flooper.Stoppen(False)

        ' A halfpipe is finished right away when no finish tool is set or the finish tool is the
        ' roughing tool; a separate finish tool is left to Prog_Schlichten. Other pockets finish
        ' their walls with the roughing tool when it is also the finish tool.
        If Räumstrategie = PocketKind.Halfpipe Then
            If FinishTool = "" OrElse Finishing_Same_Tool() Then
                Prog_Halfpipe(True)
            End If
        Else
            If Finishing_Same_Tool() Then
                For Each Itm As MachiningItem In List_Inseln(True)
                    Itm.Prog_Simple_Kontur(RoughTool, True, False)
                Next
            End If
        End If

    End Sub

End Class
End Namespace
