Namespace Calleza
<Global.Microsoft.VisualBasic.CompilerServices.DesignerGenerated()> _
Partial Class dlg_Splash
    Inherits System.Windows.Forms.Form

    'Das Formular überschreibt den Löschvorgang, um die Komponentenliste zu bereinigen.
    <System.Diagnostics.DebuggerNonUserCode()> _
    Protected Overrides Sub Dispose(ByVal disposing As Boolean)
        Try
            If disposing AndAlso components IsNot Nothing Then
                components.Dispose()
            End If
        Finally
            MyBase.Dispose(disposing)
        End Try
    End Sub

    'Wird vom Windows Form-Designer benötigt.
    Private components As System.ComponentModel.IContainer

    'Hinweis: Die folgende Prozedur ist für den Windows Form-Designer erforderlich.
    'Das Bearbeiten ist mit dem Windows Form-Designer möglich.  
    'Das Bearbeiten mit dem Code-Editor ist nicht möglich.
    <System.Diagnostics.DebuggerStepThrough()> _
    Private Sub InitializeComponent()
        Me.Pic_Splash = New Calleza.CustomPictureBox()
        CType(Me.Pic_Splash, System.ComponentModel.ISupportInitialize).BeginInit()
        Me.SuspendLayout
        '
        'Pic_Splash
        '
        Me.Pic_Splash.BackColor = System.Drawing.Color.White
        Me.Pic_Splash.Location = New System.Drawing.Point(0, 0)
        Me.Pic_Splash.Name = "Pic_Splash"
        Me.Pic_Splash.Size = New System.Drawing.Size(500, 250)
        Me.Pic_Splash.TabIndex = 0
        Me.Pic_Splash.TabStop = false
        '
        'dlg_Splash
        '
        Me.AutoScaleMode = System.Windows.Forms.AutoScaleMode.None
        Me.BackColor = System.Drawing.Color.White
        Me.ClientSize = New System.Drawing.Size(500, 250)
        Me.ControlBox = false
        Me.Controls.Add(Me.Pic_Splash)
        Me.FormBorderStyle = System.Windows.Forms.FormBorderStyle.None
        Me.MaximizeBox = false
        Me.MinimizeBox = false
        Me.Name = "dlg_Splash"
        Me.ShowInTaskbar = false
        Me.StartPosition = System.Windows.Forms.FormStartPosition.CenterScreen
        Me.TransparencyKey = System.Drawing.Color.White
        CType(Me.Pic_Splash, System.ComponentModel.ISupportInitialize).EndInit
        Me.ResumeLayout(false)

End Sub

    Friend WithEvents Pic_Splash As CustomPictureBox
End Class
End Namespace
