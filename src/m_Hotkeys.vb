Namespace Calleza
Public Module m_Hotkeys
    ''' <summary>
    ''' One c_Hotkey per KeyCode, indexed by the KeyCode.
    ''' </summary>
    Public Hotkeys(KeyCode.Ende - 1) As c_Hotkey

    Public Sub Init_Hotkeys()
        For K As KeyCode = KeyCode.Start To KeyCode.Ende - 1
            Hotkeys(K) = New c_Hotkey(K)
        Next
        ' Hotkeys and ESC read the key table, which the program's own key messages fill.
        NativeMethods.Start_Key_Table()
    End Sub

    ''' <summary>
    ''' Reads or writes the keys of every hotkey in the caller's settings section.
    ''' </summary>
    Public Sub OS_Hotkeys(S As c_Setting)
        For Each H As c_Hotkey In Hotkeys
            H.SerializeKeys(S)
        Next
    End Sub
End Module
End Namespace
