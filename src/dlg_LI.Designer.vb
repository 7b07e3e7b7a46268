Namespace Calleza
<Global.Microsoft.VisualBasic.CompilerServices.DesignerGenerated()> _
Partial Class dlg_LI
    Inherits DialogBase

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
        Me.LI_CT = New Calleza.LinkedTextView()
        Me.LI_BTN_OK = New Calleza.PictureButton()
        CType(Me.LI_BTN_OK, System.ComponentModel.ISupportInitialize).BeginInit()
        Me.SuspendLayout()
        '
        'LI_CT
        '
        Me.LI_CT.BackColor = System.Drawing.Color.White
        Me.LI_CT.ControlText = ""
        Me.LI_CT.Font = New System.Drawing.Font("Segoe UI", 12.0!, System.Drawing.FontStyle.Regular, System.Drawing.GraphicsUnit.Pixel)
        Me.LI_CT.LayoutName = ""
        Me.LI_CT.Location = New System.Drawing.Point(0, 0)
        Me.LI_CT.Name = "LI_CT"
        Me.LI_CT.Scrollbars = False
        Me.LI_CT.Size = New System.Drawing.Size(400, 200)
        Me.LI_CT.ToolTipText = ""
        Me.LI_CT.DefaultSize = New System.Drawing.Size(400, 200)
        Me.LI_CT.TabIndex = 0
        Me.LI_CT.Tag = ""
        '
        'LI_BTN_OK
        '
        Me.LI_BTN_OK.PictureSpec = "Yes"
        Me.LI_BTN_OK.Align = Calleza.Alignment2.Center2
        Me.LI_BTN_OK.ControlText = "OK"
        Me.LI_BTN_OK.Font = New System.Drawing.Font("Segoe UI", 12.0!, System.Drawing.FontStyle.Regular, System.Drawing.GraphicsUnit.Pixel)
        Me.LI_BTN_OK.LayoutName = ""
        Me.LI_BTN_OK.Location = New System.Drawing.Point(300, 210)
        Me.LI_BTN_OK.Name = "LI_BTN_OK"
        Me.LI_BTN_OK.Size = New System.Drawing.Size(100, 30)
        Me.LI_BTN_OK.ToolTipText = "OK"
        Me.LI_BTN_OK.DefaultSize = New System.Drawing.Size(100, 30)
        Me.LI_BTN_OK.TabIndex = 1
        Me.LI_BTN_OK.TabStop = False
        Me.LI_BTN_OK.Tag = ""
        '
        'dlg_LI
        '
        Me.BackColor = System.Drawing.Color.White
        Me.ClientSize = New System.Drawing.Size(400, 240)
        Me.Controls.Add(Me.LI_CT)
        Me.Controls.Add(Me.LI_BTN_OK)
        Me.Name = "dlg_LI"
        Me.ST = "dlg_LI"
        Me.Text = "Lizenz"
        Me.TopMost = True
        CType(Me.LI_BTN_OK, System.ComponentModel.ISupportInitialize).EndInit()
        Me.ResumeLayout(False)

    End Sub

    Friend WithEvents LI_CT As Calleza.LinkedTextView
    Friend WithEvents LI_BTN_OK As Calleza.PictureButton
End Class
End Namespace
