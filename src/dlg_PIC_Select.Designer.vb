Namespace Calleza
<Global.Microsoft.VisualBasic.CompilerServices.DesignerGenerated()> _
Partial Class dlg_Pic_Select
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
        Dim resources As System.ComponentModel.ComponentResourceManager = New System.ComponentModel.ComponentResourceManager(GetType(dlg_Pic_Select))
        Me.PS_BTN_Carve = New Calleza.PictureButton()
        Me.PS_BTN_Halftoner = New Calleza.PictureButton()
        Me.PS_BTN_Laser = New Calleza.PictureButton()
        Me.PS_BTN_QR = New Calleza.PictureButton()
        CType(Me.PS_BTN_Carve, System.ComponentModel.ISupportInitialize).BeginInit()
        CType(Me.PS_BTN_Halftoner, System.ComponentModel.ISupportInitialize).BeginInit()
        CType(Me.PS_BTN_Laser, System.ComponentModel.ISupportInitialize).BeginInit()
        CType(Me.PS_BTN_QR, System.ComponentModel.ISupportInitialize).BeginInit()
        Me.SuspendLayout()
        '
        'PS_BTN_Carve
        '
        Me.PS_BTN_Carve.PictureSpec = "Carve"
        Me.PS_BTN_Carve.Align = Calleza.Alignment2.BC
        Me.PS_BTN_Carve.ControlText = "Carve"
        Me.PS_BTN_Carve.Font = New System.Drawing.Font("Segoe UI", 12.0!, System.Drawing.FontStyle.Regular, System.Drawing.GraphicsUnit.Pixel)
        Me.PS_BTN_Carve.LayoutName = "X=2;Y=1"
        Me.PS_BTN_Carve.Location = New System.Drawing.Point(80, 0)
        Me.PS_BTN_Carve.Name = "PS_BTN_Carve"
        Me.PS_BTN_Carve.Size = New System.Drawing.Size(80, 60)
        Me.PS_BTN_Carve.ToolTipText = "PS_BTN_Carve"
        Me.PS_BTN_Carve.DefaultSize = New System.Drawing.Size(80, 60)
        Me.PS_BTN_Carve.TabIndex = 0
        Me.PS_BTN_Carve.TabStop = False
        Me.PS_BTN_Carve.Tag = ""
        '
        'PS_BTN_Halftoner
        '
        Me.PS_BTN_Halftoner.PictureSpec = "Halftoner"
        Me.PS_BTN_Halftoner.Align = Calleza.Alignment2.BC
        Me.PS_BTN_Halftoner.ControlText = "Halftoner"
        Me.PS_BTN_Halftoner.Font = New System.Drawing.Font("Segoe UI", 12.0!, System.Drawing.FontStyle.Regular, System.Drawing.GraphicsUnit.Pixel)
        Me.PS_BTN_Halftoner.LayoutName = "X=3;Y=1"
        Me.PS_BTN_Halftoner.Location = New System.Drawing.Point(160, 0)
        Me.PS_BTN_Halftoner.Name = "PS_BTN_Halftoner"
        Me.PS_BTN_Halftoner.Size = New System.Drawing.Size(80, 60)
        Me.PS_BTN_Halftoner.ToolTipText = "PS_BTN_Halftoner"
        Me.PS_BTN_Halftoner.DefaultSize = New System.Drawing.Size(80, 60)
        Me.PS_BTN_Halftoner.TabIndex = 0
        Me.PS_BTN_Halftoner.TabStop = False
        Me.PS_BTN_Halftoner.Tag = ""
        '
        'PS_BTN_Laser
        '
        Me.PS_BTN_Laser.PictureSpec = "Laser"
        Me.PS_BTN_Laser.Align = Calleza.Alignment2.BC
        Me.PS_BTN_Laser.ControlText = "Laser"
        Me.PS_BTN_Laser.Font = New System.Drawing.Font("Segoe UI", 12.0!, System.Drawing.FontStyle.Regular, System.Drawing.GraphicsUnit.Pixel)
        Me.PS_BTN_Laser.LayoutName = "X=4;Y=1"
        Me.PS_BTN_Laser.Location = New System.Drawing.Point(240, 0)
        Me.PS_BTN_Laser.Name = "PS_BTN_Laser"
        Me.PS_BTN_Laser.Size = New System.Drawing.Size(80, 60)
        Me.PS_BTN_Laser.ToolTipText = "PS_BTN_Laser"
        Me.PS_BTN_Laser.DefaultSize = New System.Drawing.Size(80, 60)
        Me.PS_BTN_Laser.TabIndex = 0
        Me.PS_BTN_Laser.TabStop = False
        Me.PS_BTN_Laser.Tag = ""
        '
        'PS_BTN_QR
        '
        Me.PS_BTN_QR.PictureSpec = "QR"
        Me.PS_BTN_QR.Align = Calleza.Alignment2.BC
        Me.PS_BTN_QR.ControlText = "QR"
        Me.PS_BTN_QR.Font = New System.Drawing.Font("Segoe UI", 12.0!, System.Drawing.FontStyle.Regular, System.Drawing.GraphicsUnit.Pixel)
        Me.PS_BTN_QR.LayoutName = "X=1;Y=1"
        Me.PS_BTN_QR.Location = New System.Drawing.Point(0, 0)
        Me.PS_BTN_QR.Name = "PS_BTN_QR"
        Me.PS_BTN_QR.Size = New System.Drawing.Size(80, 60)
        Me.PS_BTN_QR.ToolTipText = "PS_BTN_QR"
        Me.PS_BTN_QR.DefaultSize = New System.Drawing.Size(80, 60)
        Me.PS_BTN_QR.TabIndex = 1
        Me.PS_BTN_QR.TabStop = False
        Me.PS_BTN_QR.Tag = ""
        '
        'dlg_Pic_Select
        '
        Me.AutoScaleMode = System.Windows.Forms.AutoScaleMode.None
        Me.ClientSize = New System.Drawing.Size(319, 61)
        Me.Controls.Add(Me.PS_BTN_QR)
        Me.Controls.Add(Me.PS_BTN_Laser)
        Me.Controls.Add(Me.PS_BTN_Halftoner)
        Me.Controls.Add(Me.PS_BTN_Carve)
        Me.Name = "dlg_Pic_Select"
        Me.ST = "dlg_Pic_Select"
        Me.StartPosition = System.Windows.Forms.FormStartPosition.CenterParent
        Me.Text = "dialog_picselect"
        Me.TopMost = True
        CType(Me.PS_BTN_Carve, System.ComponentModel.ISupportInitialize).EndInit()
        CType(Me.PS_BTN_Halftoner, System.ComponentModel.ISupportInitialize).EndInit()
        CType(Me.PS_BTN_Laser, System.ComponentModel.ISupportInitialize).EndInit()
        CType(Me.PS_BTN_QR, System.ComponentModel.ISupportInitialize).EndInit()
        Me.ResumeLayout(False)

    End Sub

    Friend WithEvents PS_BTN_Carve As PictureButton
    Friend WithEvents PS_BTN_Halftoner As PictureButton
    Friend WithEvents PS_BTN_Laser As PictureButton
    Friend WithEvents PS_BTN_QR As PictureButton
End Class
End Namespace
