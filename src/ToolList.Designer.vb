Namespace Calleza
<Global.Microsoft.VisualBasic.CompilerServices.DesignerGenerated()> _
Partial Class ToolList
    Inherits System.Windows.Forms.UserControl

    'UserControl überschreibt den Löschvorgang, um die Komponentenliste zu bereinigen.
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
        Me.TXT = New Calleza.CellEditor()
        Me.ScrollBar = New Calleza.UpDownScrollBar()
        CType(Me.ScrollBar, System.ComponentModel.ISupportInitialize).BeginInit()
        Me.SuspendLayout()
        '
        'TXT
        '
        Me.TXT.BorderStyle = System.Windows.Forms.BorderStyle.FixedSingle
        Me.TXT.CT = ""
        Me.TXT.Font = New System.Drawing.Font("Segoe UI", 10.0!, System.Drawing.FontStyle.Bold, System.Drawing.GraphicsUnit.Pixel)
        Me.TXT.Linecount = 1
        Me.TXT.LYO = "ALIGN=R"
        Me.TXT.Location = New System.Drawing.Point(0, 0)
        Me.TXT.Name = "TXT"
        Me.TXT.Size = New System.Drawing.Size(100, 21)
        Me.TXT.ST = ""
        Me.TXT.SZ = New System.Drawing.Size(100, 20)
        Me.TXT.TabIndex = 1
        Me.TXT.Tag = ""
        Me.TXT.TextAlign = System.Windows.Forms.HorizontalAlignment.Right
        '
        'ScrollBar
        '
        Me.ScrollBar.BackColor = System.Drawing.Color.White
        Me.ScrollBar.CT = ""
        Me.ScrollBar.LYO = ""
        Me.ScrollBar.Location = New System.Drawing.Point(376, 3)
        Me.ScrollBar.Max = 0
        Me.ScrollBar.Name = "SCRL"
        Me.ScrollBar.Size = New System.Drawing.Size(21, 144)
        Me.ScrollBar.ST = ""
        Me.ScrollBar.SZ = New System.Drawing.Size(80, 20)
        Me.ScrollBar.TabIndex = 0
        Me.ScrollBar.TabStop = False
        Me.ScrollBar.Visible = False
        '
        '_TLS
        '
        Me.AutoScaleMode = System.Windows.Forms.AutoScaleMode.None
        Me.Controls.Add(Me.TXT)
        Me.Controls.Add(Me.ScrollBar)
        Me.Name = "_TLS"
        Me.Size = New System.Drawing.Size(400, 150)
        CType(Me.ScrollBar, System.ComponentModel.ISupportInitialize).EndInit()
        Me.ResumeLayout(False)
        Me.PerformLayout()

    End Sub

    Friend WithEvents ScrollBar As Calleza.UpDownScrollBar
    Friend WithEvents TXT As Calleza.CellEditor
End Class
End Namespace
