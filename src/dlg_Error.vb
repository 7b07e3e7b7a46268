' Error dialog whose Send and Cancel buttons each set the form's DialogResult and then close it,
' so the code that opened it can read OK to send or Cancel to skip sending.
Namespace Calleza
Public Class dlg_Error

    '////////////////////////////////////////////////////////////////////////////////////////////////////
    ' Close this Dialogue window / Send was was checked
    '////////////////////////////////////////////////////////////////////////////////////////////////////

    Private Sub OK_Click(o As System.Object, e As System.EventArgs) Handles ER_btn_Send.Click
        ' Set before Close so the result the caller reads is OK rather than the default for a
        ' closed dialog.
        DialogResult = DialogResult.OK
        Me.Close()
    End Sub


    '////////////////////////////////////////////////////////////////////////////////////////////////////
    ' Cancel = Do not send
    '////////////////////////////////////////////////////////////////////////////////////////////////////

    Private Sub Cancel_Click(o As System.Object, e As System.EventArgs) Handles ER_btn_Cancel.Click
        ' Cancel marks the error as not to be sent.
        DialogResult = DialogResult.Cancel
        Me.Close()
    End Sub

End Class
End Namespace
