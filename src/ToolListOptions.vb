' Shared tool-list settings (a path, two row counts, unit display and auto-hide) live here, and
' SerializeOptions hands each one to a c_Setting object under a labelled comment block.
Namespace Calleza
Public Class ToolListOptions
    Public Shared Path As String = ""
    Public Shared Zeilen_Min As Integer = 1
    Public Shared Zeilen As Integer = 10

    Public Shared Display_Units As Boolean = True
    Public Shared Autohide As Boolean = False

    Shared Sub SerializeOptions(ByVal S As c_Setting)
        S.Comment("")
        S.Comment("Tool List Options")
        S.ReadWriteString(Path, "Path")

        ' The integer row counts go through the Double routine, with the full Double range given
        ' as the bounds.
        S.ReadWriteDouble(Zeilen, "Rows", Double.MinValue, Double.MaxValue, False)
        S.ReadWriteDouble(Zeilen_Min, "Rows Min", Double.MinValue, Double.MaxValue, False)

        S.ReadWriteBool(Display_Units, "Display Units")
        S.ReadWriteBool(Autohide, "Auto Hide")
    End Sub
End Class

End Namespace
