' Builds _Hash strings from the current screen layout and from a file's bytes; each function feeds
' values into a fresh _Hash and returns its To_Str result.
Option Strict On
Option Explicit On
Option Infer Off

Namespace Calleza
Public Module m_Hash_Functions

    Function H_Screens() As String
        Dim H As New _Hash
        For Each S As Screen In System.Windows.Forms.Screen.AllScreens
            H.H(S.DeviceName)
            H.H({S.Bounds.Width, S.Bounds.Height, S.Bounds.Location.X, S.Bounds.Location.Y})
        Next
        Return H.To_Str
    End Function

    Function H_File(D As String) As String
        Dim H As New _Hash
        H.H(Read_Binaryfile(D))
        Return H.To_Str
    End Function

End Module
End Namespace
