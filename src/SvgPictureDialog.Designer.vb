Namespace Calleza
<Global.Microsoft.VisualBasic.CompilerServices.DesignerGenerated()> _
Partial Class SvgPictureDialog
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
        Dim resources As System.ComponentModel.ComponentResourceManager = New System.ComponentModel.ComponentResourceManager(GetType(SvgPictureDialog))
        Me.Btn_Add_SVG_Pic = New Calleza.PictureButton()
        CType(Me.Btn_Add_SVG_Pic,System.ComponentModel.ISupportInitialize).BeginInit
        Me.SuspendLayout
        '
        'Btn_Add_SVG_Pic
        '
        Me.Btn_Add_SVG_Pic.PictureSpec = "Plus"
        Me.Btn_Add_SVG_Pic.Align = Calleza.Alignment2.Center2
        Me.Btn_Add_SVG_Pic.CT = ""
        Me.Btn_Add_SVG_Pic.Font = New System.Drawing.Font("Segoe UI", 12!, System.Drawing.FontStyle.Regular, System.Drawing.GraphicsUnit.Pixel)
        Me.Btn_Add_SVG_Pic.LYO = ""
        Me.Btn_Add_SVG_Pic.Location = New System.Drawing.Point(0, 0)
        Me.Btn_Add_SVG_Pic.Name = "Btn_Add_SVG_Pic"
        Me.Btn_Add_SVG_Pic.Size = New System.Drawing.Size(160, 40)
        Me.Btn_Add_SVG_Pic.ST = "Btn_Add_SVG_Pic"
        Me.Btn_Add_SVG_Pic.SZ = New System.Drawing.Size(160, 40)
        Me.Btn_Add_SVG_Pic.TabIndex = 0
        Me.Btn_Add_SVG_Pic.TabStop = false
        Me.Btn_Add_SVG_Pic.Tag = ""
        '
        'SvgPictureDialog
        '
        Me.AutoScaleMode = System.Windows.Forms.AutoScaleMode.None
        Me.ClientSize = New System.Drawing.Size(160, 40)
        Me.Controls.Add(Me.Btn_Add_SVG_Pic)
        Me.Name = "dlg_BS"
        Me.ST = "dlg_BS"
        Me.TopMost = true
        CType(Me.Btn_Add_SVG_Pic,System.ComponentModel.ISupportInitialize).EndInit
        Me.ResumeLayout(false)

End Sub
    Friend WithEvents Btn_Add_SVG_Pic As PictureButton
End Class
End Namespace
