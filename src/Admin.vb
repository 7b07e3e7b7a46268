' Defines small enumerations of named options; three are backed by Byte and the length unit by
' Integer.
Namespace Calleza
Public Enum FacingStrategy As Byte
    Cnc
    Planen_R
    Planen_C
End Enum
Public Enum ToolLengthReference As Byte
    Ref_Tool
    Z_Top
End Enum
Public Enum e_ramp_abstand As Byte
    Near
    fern
End Enum
Public Enum LengthUnit As Integer
    Pixels
    Millimeters
End Enum
End Namespace
