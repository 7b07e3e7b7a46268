' Holds webcam defaults and hands each, with a label, to a c_Setting object in IO, inside a
' "Webcam" comment block.
Namespace Calleza
Public Class WebcamSettings
    Public Prog As String = ""
    Public Margin(3) As Double
    Public Offset As Point4D = New Point4D(0)
    Public Align_To_Preview As Boolean = False
    Public Crosshairs As Boolean = True

    Sub IO(ByVal S As c_Setting)
        With S
            .Comment("Webcam")
            .ReadWriteString(Prog, "Webcam application")
            ' The four names line up with Margin's four elements, indices 0 to 3 from Margin(3),
            ' in left, right, top, bottom order.
            .ReadWriteDoubleArray(Margin, "Webcam window margin <>", {"left", "right", "top", "bottom"}, 0, 10000)
            .ReadWritePoint(Offset, "Webcam tool offset", -10000, 10000)
            .ReadWriteBool(Align_To_Preview, "Webcam aligned to preview")
            .ReadWriteBool(Crosshairs, "Webcam show crosshairs")
            .Comment("")
        End With
    End Sub


End Class
End Namespace
