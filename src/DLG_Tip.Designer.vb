Namespace Calleza
<Global.Microsoft.VisualBasic.CompilerServices.DesignerGenerated()>
Partial Class DLG_Tip
    Inherits System.Windows.Forms.Form

    <System.Diagnostics.DebuggerNonUserCode()>
    Protected Overrides Sub Dispose(disposing As Boolean)
        Try
            If disposing AndAlso components IsNot Nothing Then
                components.Dispose()
            End If
        Finally
            MyBase.Dispose(disposing)
        End Try
    End Sub

    Private components As System.ComponentModel.IContainer

    <System.Diagnostics.DebuggerStepThrough()>
    Private Sub InitializeComponent()
        SuspendLayout()
        '
        'DLG_Tip
        '
        AutoScaleMode = Windows.Forms.AutoScaleMode.None
        AutoSizeMode = Windows.Forms.AutoSizeMode.GrowAndShrink
        AutoValidate = Windows.Forms.AutoValidate.Disable
        BackColor = Color.White
        ClientSize = New Size(500, 500)
        ControlBox = False
        DoubleBuffered = True
        FormBorderStyle = Windows.Forms.FormBorderStyle.None
        MaximizeBox = False
        MinimizeBox = False
        Name = "DLG_Tip"
        ShowIcon = False
        ShowInTaskbar = False
        SizeGripStyle = Windows.Forms.SizeGripStyle.Hide
        StartPosition = Windows.Forms.FormStartPosition.Manual
        TopMost = True
        TransparencyKey = Color.Purple
        '
        ResumeLayout(False)
    End Sub
End Class
End Namespace
