Namespace Calleza
''' <summary>
''' The machine's mechanics and controller (CNC.MECH), as on the settings dialog's GePanel and LPT
''' page: per axis (X, Y and Z in the first three components) the steps per motor revolution, the
''' travel per revolution, the maximum feed, the inertia and the motor current; the minimum feed
''' and the acceleration distance; the step pulse length and pause; the inversion of the step
''' pulse, the enable signal and each axis' direction; the controller and its firmware; and, for
''' LPT adapters, the pin of each pin function. Feeds are in mm/s, lengths in mm.
''' </summary>
Public Class MechanicsSettings

    Public Steps_Rev As New _Punkt.Point4D(1600)
    Public Distance_Rev As New _Punkt.Point4D(5)
    Public Max_Feed As New _Punkt.Point4D(50)
    Public Min_F As Double = 1
    Public Acc_Dist As Double = 5
    ''' <summary>
    ''' Percent, 1 to 99.
    ''' </summary>
    Public Inertia As New _Punkt.Point4D(85)
    ''' <summary>
    ''' Amperes, 0.1 to 4.
    ''' </summary>
    Public Current As New _Punkt.Point4D(0.5)
    ''' <summary>
    ''' Microseconds, 1 to 100.
    ''' </summary>
    Public Pulse_Length As Double = 2
    Public Pulse_Pause As Integer = 0
    Public Pulse_Invert As Boolean = False
    Public ENA_Invert As Boolean = False
    Public Invert(2) As Boolean

    Public Controller As Hardware = Hardware.None
    ''' <summary>
    ''' CncCommands.OS_Settings builds CNC.FW from it after reading.
    ''' </summary>
    Public Firmware As FirmwareVariant = FirmwareVariant.None

    ''' <summary>
    ''' The LPT pins a function can be given; pins 10 to 13 and 15 are inputs.
    ''' </summary>
    Public Shared LPT_Pins() As Integer = {1, 2, 3, 4, 5, 6, 7, 8, 9, 14, 16, 17}
    ''' <summary>
    ''' The pin of each PinFunction from Dir_X to Watchdog, -1 for none.
    ''' </summary>
    Public LPT_Pin() As Integer = CreateIntArray(PinFunction.Unused, -1)

    Public Sub IO(S As c_Setting)
        S.Comment("Mechanics")
        S.ReadWriteEnum(Controller, "Controller")
        S.ReadWriteEnum(Firmware, "Firmware")
        S.ReadWritePoint(Steps_Rev, "Steps per revolution", 1, 100000)
        S.ReadWritePoint(Distance_Rev, "Distance per revolution", 0.0001, 500)
        S.ReadWritePoint(Max_Feed, "Max feed", 1, 1000)
        S.ReadWriteDouble(Min_F, "Min feed", 0.01, 1000)
        S.ReadWriteDouble(Acc_Dist, "Acceleration distance", 0.1, 1000)
        S.ReadWritePoint(Inertia, "Inertia", 1, 99)
        S.ReadWritePoint(Current, "Current", 0.1, 4)
        S.ReadWriteDouble(Pulse_Length, "Pulse length", 1, 100)
        S.ReadWriteDouble(Pulse_Pause, "Pulse pause", 0, 5)
        S.ReadWriteBool(Pulse_Invert, "Pulse inverted")
        S.ReadWriteBool(ENA_Invert, "Enable inverted")
        S.ReadWriteBoolArray(Invert, "Direction inverted <>", Axes)
        S.Comment("")

        S.Comment("LPT pins")
        For F As PinFunction = 0 To PinFunction.Unused - 1
            S.IO_LPT_Pin(LPT_Pin(F), "LPT pin " & F.ToString, LPT_Pins)
        Next
        S.Comment("")
    End Sub

End Class
End Namespace
