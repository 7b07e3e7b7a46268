' Thin wrappers over Win32 calls: positioning another process's main window, reading a joystick,
' and detecting fresh user input. Any_Input compares the system's last-input tick with the one
' stored in _Any_Input, which it updates.
Namespace Calleza
Public Module Native_Wrapper
    ''' <summary>
    ''' Last input tick seen by Any_Input, compared against and updated on each call.
    ''' </summary>
    Private _Any_Input As UInteger = 0
    Public Sub Set_WND_Pos(ByVal P As Process, ByVal L As Point, ByVal W As Integer, ByVal H As Integer, ByVal Flags As Integer, Optional ByVal Pos As Integer = 0)
        If P Is Nothing OrElse P.HasExited Then
            Exit Sub
        End If

        ' Pos is passed as the insert-after window handle, where the default 0 means HWND_TOP.
        NativeMethods.SetWindowPos(P.MainWindowHandle, New IntPtr(Pos), L.X, L.Y, W, H, Flags)
    End Sub
    ''' <summary>
    ''' The winmm result code for a successful joystick read.
    ''' </summary>
    Public Const JOYERR_NOERROR As Integer = 0
    Public Function Joy_Get_Pos_EX(ByVal ID As Integer, ByRef JoyEX As JoyinfoEX) As Integer
        Try
            Return NativeMethods.joyGetPosEx(ID, JoyEX)
        Catch ex As Exception
            ' Any exception, such as the native library failing to load, becomes -1, which never
            ' equals JOYERR_NOERROR.
            Return -1
        End Try
    End Function
    Public Function Any_Input() As Boolean
        Dim W As Lastinputinfo

        ' 8 is the byte size of LASTINPUTINFO (two 32-bit fields), which the API requires before
        ' the call.
        W.Size = 8
        NativeMethods.GetLastInputInfo(W)
        Return UInt32Bits.AssignIfChanged(_Any_Input, W.Time)
    End Function
End Module
End Namespace
