Namespace Calleza
Partial Public Class CncSettingsDialog

    ''' <summary>
    ''' CS_BTN_Prog: writes the firmware chosen under Controller (its image FW_&lt;variant&gt;_hex) into the
    ''' controller through its bootloader (CncCommands.Firmware_Program), after asking.
    ''' </summary>
    Private Sub Firmware_Update()
        Dim V As FirmwareVariant = CNC.MECH.Firmware
        Dim IHX As String = CNC.Firmware_Image(V)
        If IHX Is Nothing OrElse IHX = "" Then
            MessageDialog.MSG("MSG_FW_Image_Missing", {V.ToString})
            Exit Sub
        End If
        If Not MessageDialog.Yes_No("MSG_FW_Prog", {V.ToString, CNC.Port}) Then Exit Sub
        CNC.Firmware_Program(CNC.MECH.Controller, V, IHX)
    End Sub

End Class
End Namespace
