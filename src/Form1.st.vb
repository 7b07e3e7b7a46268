' Declares an Integer enumeration whose members take implicit values counting up from zero in
' declared order.
Namespace Calleza
Public Enum old_tp As Integer
    ''' <summary>
    ''' GUID is 0 and Delete is 22, so inserting or reordering members shifts every later value.
    ''' </summary>
    GUID
    Number
    Name
    Diameter
    Depth_Per_Pass
    Plunge_Angle
    Feedrate
    Plunge_Feedrate
    RPM
    Depth_Per_Pass_s
    Feedrate_s
    Plunge_Feedrate_s
    RpmAlternate
    Stepover
    Loop_Stepover
    Loop_Width
    Loop_Oscillation
    Tip_Angle
    Center_Offset
    Tip_Offset
    Edge_Radius
    Search
    Delete
End Enum
End Namespace
