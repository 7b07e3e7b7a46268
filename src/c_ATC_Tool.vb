' Describes one tool and persists its name, length, diameter and info under keys such as "Tool 5
' length".
Namespace Calleza
Public Class c_ATC_Tool
    Public Tool As Integer = 0
    Public Name As String = ""
    Public Diameter As Double = 0
    Public Info As String = ""
    Public Length As Double = Double.MinValue

    Public Changes As Integer = 0
    Public Line As Integer = 0

    Public Remeasure As Boolean = False


    Public Sub Persist(S As c_Setting)
        ' Tool 0 is never read or written. A tool with an empty name and no length is skipped on
        ' writing. Changes, Line and Remeasure are not stored.
        If Tool = 0 Then Exit Sub
        If S.Writing AndAlso Name = "" AndAlso Length = Double.MinValue Then Exit Sub
        Dim M As String = "Tool " & Tool & " "
        S.ReadWriteString(Name, M & "name")
        S.ReadWriteDouble(Length, M & "length", Double.MinValue, Double.MaxValue, False)
        S.ReadWriteDouble(Diameter, M & "diameter", Double.MinValue, Double.MaxValue, False)
        S.ReadWriteString(Info, M & "info")
    End Sub
    Public Sub New()
    End Sub
    Public Sub New(Tool As Integer, Name As String, Line As Integer, D As Double, Info As String)
        Me.Tool = Tool
        Me.Name = Name
        Me.Line = Line
        Me.Diameter = D
        Me.Info = Info
    End Sub
End Class
End Namespace
