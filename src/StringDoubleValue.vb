' Holds a tool property value that is either text or a number. It reads and writes that value in a
' BinaryFile as a DrawType tag followed by the matching field.
Namespace Calleza
Public Class StringDoubleValue
    Public Text As String = ""
    Public Number As Double = Double.MinValue

    Sub New(E As ToolProperty, Base As ParameterSet)
        If Base Is Nothing Then
            ' With no base set, the number starts from the property's Def_Base; otherwise it keeps
            ' Double.MinValue.
            Number = Tool_Init.TP(E).Def_Base
        Else
            Number = Double.MinValue
        End If
    End Sub

    Sub New(F As BinaryFile, E As ToolProperty)
        Serialize(F, E)
    End Sub

    Function Copy() As StringDoubleValue
        Return (DirectCast(Me.MemberwiseClone(), StringDoubleValue))
    End Function

    Sub Serialize(F As BinaryFile, E As ToolProperty)
        If F.IsReading Then
            Dim D As DrawType
            ' Reading follows the tag stored in the file rather than E, so the field that was
            ' written is the one read back.
            F.IOEnum(D, Nothing)
            If D = DrawType.S Then
                F.IOString(Me.Text)
            Else
                F.IODouble(Me.Number)
            End If
        End If

        If F.IsWriting Then
            F.IOEnum(Tool_Init.TP(E).Data, Nothing)
            If Tool_Init.TP(E).Data = DrawType.S Then
                F.IOString(Me.Text)
            Else
                F.IODouble(Me.Number)
            End If
        End If
    End Sub
End Class
End Namespace
