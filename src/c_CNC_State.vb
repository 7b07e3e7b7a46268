Namespace Calleza
''' <summary>
''' The controller's status from the last Get_State reply (CNC.State). The layout is StatusBlock, or StatusBlock64 for
''' the DB64 family, where Buffer_Free has two bytes and every later field sits one byte further (stubs/PROTOCOL.md §3).
''' Input bits are kept as they come: bit n is input n+1, and a clear bit is a closed (active) input.
''' </summary>
Public Class c_CNC_State

    Public Status As Byte = 0
    Public Buffer_Free As Integer = 0
    Public ERR As Byte = 0
    Public INP_ERR As UInteger = 0UI
    Public INP As UInteger = &HFFFFUI
    Public INP_HR As UInteger = &HFFFFUI
    Public OVR_Feed As UInteger = 0UI
    Public OVR_Spindle As UInteger = 0UI
    Public JOY_X As UInteger = 0UI
    Public JOY_Y As UInteger = 0UI
    Public JOY_Z As UInteger = 0UI
    Public TWI_Mode As Byte = 0
    Public TWI_Frame As Byte = 0
    Public TWI_Check As Byte = 0
    ''' <summary>
    ''' Time since the previous frame in units of 100 µs (DB64 only).
    ''' </summary>
    Public TIME As UInteger = 0UI
    ''' <summary>
    ''' Pulses on the frequency input per TIME, averaged into Hz (DB64 only).
    ''' </summary>
    Public FREQ As New c_Averager With {.FREQ = True}
    ''' <summary>
    ''' ADC01 to ADC07 at index 0 to 6, each averaged (DB64 only).
    ''' </summary>
    Public ADC() As c_Averager = {New c_Averager, New c_Averager, New c_Averager, New c_Averager, New c_Averager, New c_Averager, New c_Averager}
    ''' <summary>
    ''' A probe or tool-setter input is active; set by CncCommands.Get_State from the input settings.
    ''' </summary>
    Public E_SNS As Boolean = False
    Public Timestamp As Date = Date.MinValue

    ''' <summary>
    ''' Reads a frame from the buffer of U. The averagers close a period every 0.25 s.
    ''' </summary>
    Public Sub Read(U As c_USB, DB64 As Boolean)
        Dim O As Integer = PickInt(DB64, 1, 0)
        Status = U.Buffer(StatusBlock.Status)
        If DB64 Then
            Buffer_Free = U.ReadUInt16(StatusBlock64.Buffer_Free)
        Else
            Buffer_Free = U.Buffer(StatusBlock.Buffer_Free_L)
        End If
        ERR = U.Buffer(StatusBlock.ERR + O)
        INP_ERR = U.ReadUInt16(StatusBlock.INP_ERR + O)
        INP = U.ReadUInt16(StatusBlock.INP + O)
        INP_HR = U.ReadUInt16(StatusBlock.INP_HR + O)
        OVR_Feed = U.ReadUInt16(StatusBlock.OVR_Feed + O)
        OVR_Spindle = U.ReadUInt16(StatusBlock.OVR_Spindle + O)
        JOY_X = U.ReadUInt16(StatusBlock.JOY_X + O)
        JOY_Y = U.ReadUInt16(StatusBlock.JOY_Y + O)
        JOY_Z = U.ReadUInt16(StatusBlock.JOY_Z + O)
        TWI_Mode = U.Buffer(StatusBlock.TWI_Mode + O)
        TWI_Frame = U.Buffer(StatusBlock.TWI_Frame + O)
        TWI_Check = U.Buffer(StatusBlock.TWI_Check + O)
        If DB64 Then
            Dim P As Integer = CInt((Now.Ticks \ 2500000) Mod 1000000)
            TIME = U.ReadUInt16(StatusBlock64.TIME)
            FREQ.Add(U.ReadUInt16(StatusBlock64.FREQ), P, TIME)
            For I = 0 To 6
                ADC(I).Add(U.ReadUInt16(StatusBlock64.ADC01 + 2 * I), P, TIME)
            Next
        End If
        Timestamp = Now
    End Sub

End Class
End Namespace
