Namespace Calleza
''' <summary>
''' Describes one firmware's hardware limits and pin layout; the constructor fills the public fields
''' in place through a c_Setting built from the _FW_Overview resource string and the firmware's enum
''' name.
''' </summary>
Public Class c_Firmwareinfo

    Public Name As String = ""
    Public FW As _FW = _FW.None
    Public F_Max As Integer = 0
    Public Inputs_Total As Integer = 0
    Public Inputs_Configurable As Integer = 0
    Public Outputs As Integer = 0
    ''' <summary>
    ''' Eight slots, each preset to -1, so unread or _FW.None entries stay -1.
    ''' </summary>
    Public Out_Addr As Integer() = {-1, -1, -1, -1, -1, -1, -1, -1}
    Public Out_Pin As Integer() = {-1, -1, -1, -1, -1, -1, -1, -1}
    Public Enable_Addr As Integer = -1
    Public Enable_Pin As Integer = -1
    Public Enable_Forced As Boolean = False
    Public PWM_Frequencies As Integer() = {-1, -1, -1, -1}
    Public PWM_Prescalers As Integer() = {-1, -1, -1, -1}
    Public Flash_Size As Integer = 0
    Public Bootloader_Size As Integer = 0
    Public Firmware_Size As Integer = 0
    ''' <summary>
    ''' Computed at the end of New; it turns negative when Bootloader_Size plus Firmware_Size exceed
    ''' Flash_Size, for example 32768 - 4096 - 30000 = -1328.
    ''' </summary>
    Public Ramp_Memory As Integer = 0
    ''' <summary>
    ''' Count of 128-byte blocks outside the bootloader, computed at the end of New and left at 0
    ''' for _FW.None.
    ''' </summary>
    Public Flash_Blocks As Integer = 0
    Public TWCR As Integer = -1
    Public SCL_Port As Integer = -1
    Public SCL_Pin As Integer = -1

    Public Sub New(FW As _FW)
        Me.FW = FW
        ' With None nothing is read, so every field keeps its default: -1 for addresses and pins,
        ' 0 for sizes, Ramp_Memory and Flash_Blocks.
        If FW = _FW.None Then Exit Sub
        Dim S As New c_Setting("", True, Get_Res_Str("_FW_Overview"), FW.ToString())
        S.IO_S(Name, "Name")
        S.IO_D(F_Max, "F Max", Double.MinValue, Double.MaxValue, False)
        S.IO_D(Inputs_Total, "Inputs Total", Double.MinValue, Double.MaxValue, False)
        S.IO_D(Inputs_Configurable, "Inputs Configurable", Double.MinValue, Double.MaxValue, False)
        S.IO_D(Outputs, "Outputs", Double.MinValue, Double.MaxValue, False)
        ' Read_AVR_IO takes this eight-slot array as well as single Integers for Enable_Addr, TWCR
        ' and SCL_Port, so the variable's type picks the overload.
        S.Read_AVR_IO(Out_Addr, "Output Addresses")
        ' R_IA gets -1 as its last argument here but 0 for the two PWM arrays below.
        S.R_IA(Out_Pin, "Output Pins", -1)
        S.Read_AVR_IO(Enable_Addr, "Enable Address")
        S.IO_D(Enable_Pin, "Enable Pin", Double.MinValue, Double.MaxValue, False)
        S.IO_B(Enable_Forced, "Enable Forced")
        S.R_IA(PWM_Frequencies, "PWM Frequencies", 0)
        S.R_IA(PWM_Prescalers, "PWM Prescalers", 0)
        S.IO_D(Flash_Size, "Flash Size", Double.MinValue, Double.MaxValue, False)
        S.IO_D(Bootloader_Size, "Bootloader Size", Double.MinValue, Double.MaxValue, False)
        S.IO_D(Firmware_Size, "Firmware Size", Double.MinValue, Double.MaxValue, False)
        S.Read_AVR_IO(TWCR, "TWCR")
        S.Read_AVR_IO(SCL_Port, "SCL Port")
        S.IO_D(SCL_Pin, "SCL Pin", Double.MinValue, Double.MaxValue, False)

        ' These lines must follow the size reads. Example: 32768 flash, 2048 bootloader, 20000
        ' firmware gives 10720 bytes ramp memory.
        Ramp_Memory = Flash_Size - Bootloader_Size - Firmware_Size
        ' CInt rounds to nearest, not down, so a partial 128-byte block can count. Example: (32768
        ' - 2048) / 128 = 240 blocks.
        Flash_Blocks = CInt((Flash_Size - Bootloader_Size) / 128)
    End Sub


End Class
End Namespace
