Namespace Calleza
''' <summary>
''' Settings of the analog sensors (CNC.SNS), one entry per input, indices 0 to 7 like the
''' settings dialog's sensor selection; the ADC inputs of the controller (FW.ADC_CNT) are numbered
''' from 1. A reading is corrected by In_Pro percent and In_Add, converted through the
''' CONV_INP/CONV_OUT pairs, then corrected by Out_Pro percent and Out_Add.
''' </summary>
Public Class SensorSettings

    Public Name() As String
    ''' <summary>
    ''' The type in use; Init sets it from Typ_OVR, or from the firmware's AdcSensorTypes when
    ''' Typ_OVR is Preset.
    ''' </summary>
    Public Typ() As SensorKind
    Public Typ_OVR() As SensorKind
    Public In_Add() As Double
    Public In_Pro() As Double
    Public Out_Add() As Double
    Public Out_Pro() As Double
    Public Show() As Boolean
    ''' <summary>
    ''' No: the sensor never stops a job; Yes: a value outside OK_Min to OK_Max stops it; Auto:
    ''' as Yes, but not while the raw value shows no sensor is connected; Man: a click on the
    ''' gauge ignores the sensor.
    ''' </summary>
    Public Ignore() As ConfirmMode
    ''' <summary>
    ''' The name of the preset last loaded from the _SNS_Presets resource; Preset_Changed is set
    ''' when values were changed after that.
    ''' </summary>
    Public Preset() As String
    Public Preset_Changed() As Boolean
    ''' <summary>
    ''' The display format of the value, unit text included, e.g. "0.0 °C".
    ''' </summary>
    Public Format_Str() As String
    Public Show_Min() As Double
    Public Show_Max() As Double
    Public OK_Min() As Double
    Public OK_Max() As Double
    Public CONV_INP() As List(Of Double)
    Public CONV_OUT() As List(Of Double)

    Public Sub New()
        Name = AC_STR(8, "Sensor ", 0)
        Typ = CreateByteArray(8, SensorKind.R)
        Typ_OVR = CreateByteArray(8, SensorKind.Preset)
        In_Add = CreateDoubleArray(8)
        In_Pro = CreateDoubleArray(8)
        Out_Add = CreateDoubleArray(8)
        Out_Pro = CreateDoubleArray(8)
        Show = CreateBoolArray(8)
        Ignore = CreateIntArray(8, ConfirmMode.No)
        Preset = AC_STR(8)
        Preset_Changed = CreateBoolArray(8)
        Format_Str = AC_STR(8, "0.00")
        Show_Min = CreateDoubleArray(8, 0)
        Show_Max = CreateDoubleArray(8, 100)
        OK_Min = CreateDoubleArray(8, 0)
        OK_Max = CreateDoubleArray(8, 100)
        ReDim CONV_INP(7), CONV_OUT(7)
        For I = 0 To 7
            CONV_INP(I) = New List(Of Double)
            CONV_OUT(I) = New List(Of Double)
        Next
    End Sub

    ''' <summary>
    ''' The unit of the raw reading, from the type: ohms, milliamperes, volts or hertz.
    ''' </summary>
    Public Function U_Raw(I As Integer) As Unit2
        Select Case Typ(I)
            Case SensorKind.I : Return Unit2.mA
            Case SensorKind.U : Return Unit2.V
            Case SensorKind.F : Return Unit2.Hz
            Case Else : Return Unit2.Ohm
        End Select
    End Function

    Public Sub Init()
        For I = 0 To 7
            If Typ_OVR(I) = SensorKind.Preset Then
                Typ(I) = CNC.FW.AdcSensorTypes(I)
            Else
                Typ(I) = Typ_OVR(I)
            End If
        Next
    End Sub

    Public Sub IO(S As c_Setting)
        S.Comment("Sensors")
        For I = 0 To 7
            Dim T As String = "Sensor " & I & " "
            IO_Sensor(S, I, T)
            S.ReadWriteString(Preset(I), T & "preset")
            S.ReadWriteBool(Preset_Changed(I), T & "preset changed")
            S.Comment("")
        Next
    End Sub

    ''' <summary>
    ''' The keys of one sensor; the settings file puts "Sensor n " before them, the _SNS_Presets
    ''' resource "Sensor ".
    ''' </summary>
    Private Sub IO_Sensor(S As c_Setting, I As Integer, T As String)
        S.ReadWriteString(Name(I), T & "name")
        S.ReadWriteEnum(Typ_OVR(I), T & "type")
        S.ReadWriteDouble(In_Add(I), T & "raw add")
        S.ReadWriteDouble(In_Pro(I), T & "raw percent")
        S.ReadWriteDoubleList(CONV_INP(I), T & "conversion in")
        S.ReadWriteDoubleList(CONV_OUT(I), T & "conversion out")
        S.ReadWriteDouble(Out_Add(I), T & "value add")
        S.ReadWriteDouble(Out_Pro(I), T & "value percent")
        S.ReadWriteString(Format_Str(I), T & "format")
        S.ReadWriteDouble(Show_Min(I), T & "show min")
        S.ReadWriteDouble(Show_Max(I), T & "show max")
        S.ReadWriteDouble(OK_Min(I), T & "OK min")
        S.ReadWriteDouble(OK_Max(I), T & "OK max")
        S.ReadWriteBool(Show(I), T & "show")
        S.ReadWriteEnum(Ignore(I), T & "stop")
    End Sub

    ''' <summary>
    ''' The names of the presets in the _SNS_Presets resource (its key "Presets", separated by
    ''' ";").
    ''' </summary>
    Public Shared Function Preset_Names() As List(Of String)
        Return Split_Str(New c_Setting("", True, Get_Res_Str("_SNS_Presets"), "", False).ReadString("Presets"), ";", False, False)
    End Function

    ''' <summary>
    ''' Gives sensor I the values of preset P of the _SNS_Presets resource; keys the preset does
    ''' not hold keep their values.
    ''' </summary>
    Public Sub Load_Preset(I As Integer, P As String)
        IO_Sensor(New c_Setting("", True, Get_Res_Str("_SNS_Presets"), P, False), I, "Sensor ")
        Preset(I) = P
        Preset_Changed(I) = False
        Init()
    End Sub

End Class
End Namespace
