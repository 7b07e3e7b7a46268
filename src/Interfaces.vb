Namespace Calleza
''' <summary>
''' Types declared inside a module are promoted to the namespace, so Calleza.IExportable resolves
''' without naming Interfaces.
''' </summary>
Module Interfaces

    Public Interface IExportable
        Sub Export(ByVal F As Calleza.BinaryFile, ByVal Parent As Object)
    End Interface
    Public Interface i_Transformable
        Sub T_Shift(ByVal DX As Double, ByVal DY As Double)
        Sub T_Rotate(ByVal RM As Rotation2D)
        Sub T_Scale(ByVal F As Double, ByVal Ref As _Punkt.Point4D)
        Sub T_Mirror(ByVal DX As Double, ByVal DY As Double, ByVal Ref As _Punkt.Point4D)
    End Interface
End Module

Public Enum UiEvent
    None
    M_Dn
    M_L_Up
    M_R_Up
    M_L_Click
    M_R_Click
    M_L_Double_Click
    M_R_Double_Click
    M_Enter
    M_Leave
    Key_Up
    Key_Down
    Key_Left
    Key_Right
    [Enter]
    Leave
    Zeilenvorschau
    Edit
    Drop_Up
    Key_Enter
    Key_ESC
End Enum
End Namespace
