' Keeps the spindle defaults as public fields and hands each one, with a text label, to a
' c_Setting object in IO; the double-valued calls also pass lower and upper bounds. The entries
' sit between a "Spindle" comment and an empty one.
Namespace Calleza
Public Class SpindleSettings

    Public On_Off_Control As Boolean = True
    Public RPM_Control As Boolean = True
    Public Delay As Double = 1
    Public RPM_Min As Double = 8000
    Public RPM_Max As Double = 24000
    Public RPM_10V_Cal As Integer = 0
    Public PWM_Prescaler As Byte = 0
    Public PWM_Min As Double = 0
    Public PWM_Max As Double = 100
    Public Inverted As Boolean = False

    Sub IO(ByVal S As c_Setting)
        With S
            .Comment("Spindle")
            .ReadWriteBool(On_Off_Control, "Spindle on off control")
            .ReadWriteBool(RPM_Control, "Spindle RPM control")
            .ReadWriteDouble(Delay, "Spindle delay", 0, 20, False)
            .ReadWriteDouble(RPM_Min, "Spindle RPM min", 0, 100000, False)
            .ReadWriteDouble(RPM_Max, "Spindle RPM max", 0, 100000, False)
            ' The Byte prescaler goes through the double routine with bounds 0 to 3, under a label
            ' that calls it a frequency.
            .ReadWriteDouble(PWM_Prescaler, "Spindle PWM frequency", 0, 3, False)
            .ReadWriteDouble(PWM_Min, "Spindle PWM min", 0, 100, False)
            .ReadWriteDouble(PWM_Max, "Spindle PWM max", 0, 100, False)
            .ReadWriteBool(Inverted, "Spindle output inverted")
            .ReadWriteDouble(RPM_10V_Cal, "Spindle 10V calibration", -500, 500, False)

            .Comment("")
        End With

    End Sub


End Class
End Namespace
