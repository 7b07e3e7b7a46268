Namespace Calleza
''' <summary>
''' One output word of the post-processor (X, Y, Z, I, J, F, S or N): the name written before the
''' value, whether it is written at all, whether an unchanged value is written again, its place
''' in the line, the factor applied to the value and the number format ("" = the unit's format).
''' Axis is the letter given to New; it names the settings keys and the dialog controls and stays
''' fixed, while Name can be edited.
''' </summary>
Public Class c_Coordinate
    Public ReadOnly Axis As String
    Public Name As String
    Public Enable As Boolean = True
    Public Repeat As Boolean = False
    ''' <summary>
    ''' Words are written in ascending Order; equal orders keep the order they are added in.
    ''' </summary>
    Public Order As Integer
    Public Scale As Double = 1
    Public Format As String = ""

    Sub New(Name As String)
        Axis = Name
        Me.Name = Name
        ' The dialog's defaults: X 2, Y 3, Z 4, I 5, J 6, F 7, S 8, after the command word (1).
        ' N is always written first by the line numbering, so its order is not used.
        Order = "XYZIJFS".IndexOf(Name) + 2
    End Sub

    ''' <summary>
    ''' Keys are "Name X", "Enable X", "Repeat X", "Order X", "Scale X" and "Format X" with the
    ''' axis letter; read and written in this order.
    ''' </summary>
    Sub SerializeSettings(S As c_Setting)
        S.ReadWriteString(Name, "Name " & Axis)
        S.ReadWriteBool(Enable, "Enable " & Axis)
        S.ReadWriteBool(Repeat, "Repeat " & Axis)
        S.ReadWriteDouble(Order, "Order " & Axis, Double.MinValue, Double.MaxValue, False)
        S.ReadWriteDouble(Scale, "Scale " & Axis, Double.MinValue, Double.MaxValue, False)
        S.ReadWriteString(Format, "Format " & Axis)
    End Sub

    ''' <summary>
    ''' R True copies PostProcessorDialog's controls of this axis (PP_EDT_Name_X, PP_CHK_Enable_X,
    ''' PP_CHK_Repeat_X, PP_UD_Order_X, PP_UD_Scale_X, PP_EDT_Format_X) into the fields; False
    ''' fills them from the fields.
    ''' </summary>
    Sub RW_Controls(R As Boolean)
        ControlFactory.S(PostProcessorDialog, "PP_EDT_Name_" & Axis, Name, R)
        ControlFactory.B(PostProcessorDialog, "PP_CHK_Enable_" & Axis, Enable, R)
        ControlFactory.B(PostProcessorDialog, "PP_CHK_Repeat_" & Axis, Repeat, R)
        ControlFactory.V(PostProcessorDialog, "PP_UD_Order_" & Axis, Order, R)
        ControlFactory.V(PostProcessorDialog, "PP_UD_Scale_" & Axis, Scale, R)
        ControlFactory.S(PostProcessorDialog, "PP_EDT_Format_" & Axis, Format, R)
    End Sub
End Class
End Namespace
