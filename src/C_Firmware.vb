' Describes firmware variants and board hardware by loading their values from a settings store.
' FirmwareConfig is built for one firmware variant. Its fields start at fixed defaults, and its
' constructor reads each value from the settings section named after that variant. It then derives
' the ramp memory and the flash block count from the sizes it read. HardwareSupport answers
' variant questions about the config reached through CNC.FW, so that config must be set before any
' of its checks run. c_HW_Info does the same kind of load for one hardware model, including its
' bootloader settings.
Namespace Calleza
Public Class FirmwareConfig
    Public Name As String = ""
    Public Firmware As FirmwareVariant = FirmwareVariant.None

    Public ClockHz As Integer = 16000000
    Public Baud As Integer = 1000000

    Public F_Max As Integer = 0
    Public F_Res As Integer = 2000000

    Public CMD_CNT As Integer = 255
    Public GS_CNT As Integer = 22

    Public INP_CNT As Integer = 0
    ''' <summary>
    ''' The bound 15 declares indices 0 to 15, so the array holds sixteen flags.
    ''' </summary>
    Public InputPullUp(15) As Boolean

    Public OUT_CNT As Integer = 0
    Public OUT_PRT() As String = AC_STR(16, "", Integer.MinValue, "0", "")
    Public OUT_PIN() As Integer = CreateIntArray(16, -1)

    Public EnablePort As String = ""
    Public ENA_PIN As Integer = -1
    Public ENA_FORCED As Boolean = False

    Public PWM_Frequencies() As Integer = {-1, -1, -1, -1}
    Public PWM_Prescalers() As Integer = {-1, -1, -1, -1}

    Public Flash_Size As Integer = 0
    Public Flash_Block_Size As Integer = 128
    Public Bootloader_Size As Integer = 0
    Public Firmware_Size As Integer = 0
    Public Ramp_Memory As Integer = 0
    Public Flash_Blocks As Integer = 0
    Public TWCR As String = ""
    Public SCL_PRT As String = ""
    Public SCL_PIN As Integer = -1

    Public USB_ISO As Boolean = False

    Public Autosquare As Boolean = False
    Public Handwheel As Boolean = False
    Public MOT_Out As Boolean = False
    Public RUN_Out As Boolean = False
    Public PWM_Out As Boolean = False
    Public RPM_Out As Boolean = False
    Public RpmScaling As Boolean = False
    Public RpmCalibration As UInt32 = 0
    Public MMS_Out As Boolean = False
    Public FrequencyInput As Boolean = False


    Public BoardId As Integer = -1

    Public ADC_CNT As Byte = 0
    Public AdcChannels() As Integer = {0, 7, 5, 4, 3, 2, 1, 0, 8, 9}
    ''' <summary>
    ''' The bound 10 gives indices 0 to 10, which is eleven entries.
    ''' </summary>
    Public AdcSensorTypes(10) As SensorKind
    Public AdcScales() As Double = CreateDoubleArray(10, 1)

    ''' <summary>
    ''' True when Firmware is either of the two DB variants.
    ''' </summary>
    Public Function IsDb64Family() As Boolean

        Return Firmware.Contains(FirmwareVariant.AVR64DB, FirmwareVariant.LPT64DB)

    End Function

    ''' <summary>
    ''' Groups six variants; the LPT_Adapter and TWI_Available checks each list a part of this set.
    ''' </summary>
    Public Function Calleza_Original() As Boolean

        Return Firmware.Contains(FirmwareVariant.C_328,
        FirmwareVariant.C_328_PB,
        FirmwareVariant.E_328B,
        FirmwareVariant.E_328B_PB,
        FirmwareVariant.AVR64DB,
        FirmwareVariant.LPT64DB
        )

    End Function

    ''' <summary>
    ''' The variants listed here are a subset of those in Calleza_Original.
    ''' </summary>
    Public Function LPT_Adapter() As Boolean

        Return Firmware.Contains(FirmwareVariant.C_328,
        FirmwareVariant.C_328_PB,
        FirmwareVariant.LPT64DB
        )

    End Function


    Public Sub New(ByVal FW As FirmwareVariant)

        Me.Firmware = FW


        ' Values are looked up in the section named by FW.ToString under the _FW_Overview resource
        ' text. Each call pairs a field with its key. The Double.MinValue and Double.MaxValue
        ' bounds place no limit on the numeric values.
        With New c_Setting("", True, Get_Res_Str("_FW_Overview"), FW.ToString, False)
            .ReadWriteDouble(ClockHz, "Clock", Double.MinValue, Double.MaxValue, False)
            .ReadWriteDouble(Baud, "Baud", Double.MinValue, Double.MaxValue, False)

            .ReadWriteString(Name, "Name")



            .ReadWriteDouble(F_Max, "F Max", Double.MinValue, Double.MaxValue, False)
            .ReadWriteDouble(F_Res, "F Reset", Double.MinValue, Double.MaxValue, False)

            .ReadWriteDouble(CMD_CNT, "CMD Buffer", Double.MinValue, Double.MaxValue, False)


            .ReadWriteDouble(ADC_CNT, "ADC", Double.MinValue, Double.MaxValue, False)
            .ReadWriteDouble(FrequencyInput, "FRQ", Double.MinValue, Double.MaxValue, False)
            .ReadWriteDouble(INP_CNT, "Inputs", Double.MinValue, Double.MaxValue, False)
            .ReadWriteDouble(OUT_CNT, "Outputs", Double.MinValue, Double.MaxValue, False)

            .ReadWriteStringArray(OUT_PRT, "Output Ports", False)
            .ReadWriteIntArray(OUT_PIN, "Output Pins", -1)

            .ReadWriteString(EnablePort, "Enable Port")
            .ReadWriteDouble(ENA_PIN, "Enable Pin", Double.MinValue, Double.MaxValue, False)
            .ReadWriteBool(ENA_FORCED, "Enable Forced")

            .ReadWriteIntArray(PWM_Frequencies, "PWM Frequencies", 0)
            .ReadWriteIntArray(PWM_Prescalers, "PWM Prescalers", 0)

            .ReadWriteDouble(Flash_Size, "Flash Size", Double.MinValue, Double.MaxValue, False)
            .ReadWriteDouble(Flash_Block_Size, "Flash Block Size", Double.MinValue, Double.MaxValue, False)
            .ReadWriteDouble(Bootloader_Size, "Bootloader Size", Double.MinValue, Double.MaxValue, False)
            .ReadWriteDouble(Firmware_Size, "Firmware Size", Double.MinValue, Double.MaxValue, False)

            .ReadWriteString(TWCR, "TWCR")

            .ReadWriteString(SCL_PRT, "SCL Port")
            .ReadWriteDouble(SCL_PIN, "SCL Pin", Double.MinValue, Double.MaxValue, False)

            .ReadWriteDouble(GS_CNT, "Get State Bytes", Double.MinValue, Double.MaxValue, False)
        End With

        ' Computed after the settings block so that it uses the sizes read there. For example,
        ' Flash_Size 32768 minus Bootloader_Size 512 minus Firmware_Size 16384 gives 15872.
        Ramp_Memory = Flash_Size - Bootloader_Size - Firmware_Size
        ' The / operator yields a Double, which is rounded when stored in the Integer. With the
        ' numbers above, (32768 - 512) / 128 gives exactly 252. A remainder of half a block or
        ' more rounds up to one extra block.
        Flash_Blocks = (Flash_Size - Bootloader_Size) / Flash_Block_Size


    End Sub

End Class

Public Class HardwareSupport

    ''' <summary>
    ''' Each shared check reads the variant through CNC.FW at call time, so it follows whatever
    ''' config is current there.
    ''' </summary>
    Public Shared Function IsGrbl() As Boolean

        Return CNC.FW.Firmware.Contains(FirmwareVariant.G_08,
        FirmwareVariant.G_PWM,
        FirmwareVariant.G_Safe
        )


    End Function

    ''' <summary>
    ''' True only for the Ramps variant.
    ''' </summary>
    Public Shared Function Ramps() As Boolean

        Return CNC.FW.Firmware.Contains(FirmwareVariant.Ramps)

    End Function

    ''' <summary>
    ''' This is the Calleza_Original set without C_328.
    ''' </summary>
    Public Shared Function TWI_Available() As Boolean

        Return CNC.FW.Firmware.Contains(FirmwareVariant.C_328_PB,
        FirmwareVariant.E_328B,
        FirmwareVariant.E_328B_PB,
        FirmwareVariant.AVR64DB,
        FirmwareVariant.LPT64DB
        )

    End Function

End Class


Public Class c_HW_Info

    ''' <summary>
    ''' Set before the early exit, so even an unloaded instance records its model.
    ''' </summary>
    Public Model As Hardware = Hardware.None
    Public Is_Caption As Boolean = False

    Public Name As String = ""
    Public Explanation As String = ""
    Public Config As String = ""
    Public FW_Standard As FirmwareVariant = FirmwareVariant.None
    Public FW_Optionen() As FirmwareVariant = CreateIntArray(10, 0)

    Public BootloaderType As Bootloader = Bootloader.None

    Public BL_Kennung As String = ""
    Public BL_Optionen() As String = AC_STR(10, "", Integer.MinValue, "0", "")
    Public BL_Baudrate As Integer = 115200
    Public BL_Reset_Time As Integer = 20
    Public BL_Wait_Time As Integer = 500

    Public Sub New(ByVal HW As Hardware)

        Me.Model = HW

        ' With Hardware.None nothing is read, and every field keeps its default, including
        ' Is_Caption as False.
        If HW = Hardware.None Then Exit Sub

        With New c_Setting("", True, Get_Res_Str("_HW_Overview"), HW.ToString, False)
            HW.ToString()
            ' The caption flag comes from the enum name alone; no setting is read for it.
            Is_Caption = HW.ToString.Contains("Caption")

            ' The name is taken from "Name DE" when Sprache.LNG is "de" and from "Name EN" for any
            ' other value.
            If Sprache.LNG = "de" Then
                .ReadWriteString(Name, "Name DE")
            Else
                .ReadWriteString(Name, "Name EN")
            End If


            .ReadWriteString(Explanation, "Explanation")
            .ReadWriteString(Config, "Config")
            .ReadWriteEnum(FW_Standard, "Firmware Standard", Nothing, Nothing)
            ' The standard firmware is stored in slot 0 before the array read, and that same
            ' element is passed as the read's third argument.
            FW_Optionen(0) = FW_Standard
            .ReadEnumArray(FW_Optionen, "Firmware Optionen", FW_Optionen(0))
            .ReadWriteEnum(BootloaderType, "Bootloader", Nothing, Nothing)
            .ReadWriteString(BL_Kennung, "Bootloader Kennung")
            .ReadWriteStringArray(BL_Optionen, "Bootloader Optionen", False)
            ' The bootloader timing and baud values are read as Doubles, and their ranges are left
            ' unbounded like those of the firmware values.
            .ReadWriteDouble(BL_Baudrate, "Bootloader Baudrate", Double.MinValue, Double.MaxValue, False)
            .ReadWriteDouble(BL_Reset_Time, "Bootloader Reset Time", Double.MinValue, Double.MaxValue, False)
            .ReadWriteDouble(BL_Wait_Time, "Bootloader Wait Time", Double.MinValue, Double.MaxValue, False)
        End With
    End Sub
End Class
End Namespace
