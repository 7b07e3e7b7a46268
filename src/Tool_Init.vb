Namespace Calleza
Public Module Tool_Init
    ''' <summary>
    ''' One TechParameter per ToolProperty, indexed by the property, Last included.
    ''' </summary>
    Public TP(ToolProperty.Last) As TechParameter

    ''' <summary>
    ''' The resource Settings_Tool_Properties holds one key per TechParameter field. A head line
    ''' gives the value for all properties, and indented lines "Property=Value" (several properties
    ''' separated by ";") override it, so each property reads the text with its name as Subkey.
    ''' Without the resource every property keeps the TechParameter defaults.
    ''' </summary>
    Public Sub Init_TP()
        Dim S As New c_Setting("", True, Get_Res_Str("Settings_Tool_Properties"), "", False)
        For P As ToolProperty = ToolProperty.None To ToolProperty.Last
            S.Subkey = P.ToString
            TP(P) = New TechParameter(P, S)
        Next
    End Sub
End Module
End Namespace
