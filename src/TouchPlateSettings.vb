' Holds touch-plate probing defaults and hands each, with a label and bounds, to a c_Setting
' object in IO, between a "Touch plate" comment and an empty one.
Imports System.Drawing.Imaging
Imports System.Windows.Forms


Namespace Calleza
Public Class TouchPlateSettings


    Public Feed As Double = 5
    Public Probe_Dist As Double = 20
    Public Angle_Dist As Double = 50
    Public Margin As Point4D = New Point4D(5, 5, 5, 0)
    Public Back_Off As Double = 20

    Sub IO(ByVal S As c_Setting)
        With S
            .Comment("Touch plate")
            .ReadWriteDouble(Feed, "TP F", 0.01, 10000, False)
            .ReadWriteDouble(Probe_Dist, "TP probe distance", 0.1, 1000, False)
            .ReadWriteDouble(Angle_Dist, "TP angle distance", 0.1, 1000, False)
            ' Margin is a Point4D, handled by one call with a single range of -1000 to 1000.
            .ReadWritePoint(Margin, "TP margin", -1000, 1000)
            .ReadWriteDouble(Back_Off, "TP back off", 1, 1000, False)
            .Comment("")
        End With
    End Sub
End Class
End Namespace
