' Splits one G-code line into an uppercased command and its comment, and keeps the spindle state,
' line number and tool that are passed in.
Imports Calleza.Boolean_Extensions

Namespace Calleza
Public Class c_Code_Line
    Public CMD As String = ""
    Public Comment As String = ""
    Public Invalid As Boolean = False


    Public Exec_CMD As Boolean = False
    Public Spindle_On As Boolean = False
    Public Graphic As GCodeCommand = GCodeCommand.None
    Public Zeile As Integer = 0
    Public Tool As Double = Double.MinValue


    Sub New(S As String, Spindle_On As Boolean, Zeile As Integer, Tool As Double)

        ' The first ';' or '(' starts the comment, so "g1 x5 (fast)" gives CMD "G1 X5".
        Dim pos% = S.IndexOfAny(New Char() {";"c, "("c})
        If pos = -1 Then
            Me.CMD = S.ToUpperInvariant.Trim
        Else
            Me.CMD = S.Substring(0, pos).ToUpperInvariant.Trim
            Me.Comment = Remove(S.Substring(pos), {";", "(", ")"}).Trim
        End If

        Me.Spindle_On = Spindle_On
        Me.Zeile = Zeile
        Me.Tool = Tool

    End Sub

    Function Full_Line() As String
        Return Me.CMD & " " & Me.Comment
    End Function
End Class
End Namespace
