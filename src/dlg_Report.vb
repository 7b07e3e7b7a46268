Namespace Calleza
Public Class dlg_Report

    Private Sub OK_Click(ByVal o As Object, ByVal e As EventArgs) Handles ER_btn_Send.Click
        ' The result is set before closing so that a caller of ShowDialog reads OK after the send
        ' button.
        Me.DialogResult = System.Windows.Forms.DialogResult.OK
        Me.Close()
    End Sub

    Private Sub Cancel_Click(ByVal o As Object, ByVal e As EventArgs) Handles ER_btn_Cancel.Click
        ' Cancel is reported the same way, which separates a dismissed report from one to send.
        Me.DialogResult = System.Windows.Forms.DialogResult.Cancel
        Me.Close()
    End Sub

End Class
End Namespace
