' Holds a status snapshot: error flags, input bit masks that start with every bit set, six ADC
' values and a TWI frame byte.
Namespace Calleza
Public Class c_State
    Public Period As Integer = 0
    Public Free As Integer = 255

    Public EmergencyStop As Boolean = False
    Public E_Byte As Byte = 0
    Public LimitSwitch As Boolean = False
    Public SensorFault As Boolean = False
    Public E_ERR As Boolean = False

    Public Inputs As UInt32 = UInt32.MaxValue
    Public HighResInputs As UInt32 = UInt32.MaxValue
    Public AdcValues(5) As UInt32

    Public ManualFlag As Boolean = False
    Public CncFlag As Boolean = False

    Public TWI_Frame As Byte = 0
    Public TWI_Frame_Invalid As Boolean = False
End Class
End Namespace
