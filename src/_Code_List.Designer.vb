Namespace Calleza
<Global.Microsoft.VisualBasic.CompilerServices.DesignerGenerated()>
Partial Class _Code_List
    Inherits cB_USER

    'Das Formular überschreibt den Löschvorgang, um die Komponentenliste zu bereinigen.
    <System.Diagnostics.DebuggerNonUserCode()>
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
    <System.Diagnostics.DebuggerStepThrough()>
    Private Sub InitializeComponent()
        Me.ScrollBar = New Calleza.UpDownScrollBar()
        CType(Me.ScrollBar, System.ComponentModel.ISupportInitialize).BeginInit()
        Me.SuspendLayout()
        '
        'SB
        '
        Me.ScrollBar.BackColor = System.Drawing.Color.White
        Me.ScrollBar.ControlText = ""
        Me.ScrollBar.LayoutName = ""
        Me.ScrollBar.Location = New System.Drawing.Point(130, 0)
        Me.ScrollBar.Max = 100
        Me.ScrollBar.Name = "SB"
        Me.ScrollBar.Size = New System.Drawing.Size(19, 150)
        Me.ScrollBar.ToolTipText = ""
        Me.ScrollBar.DefaultSize = New System.Drawing.Size(20, 100)
        Me.ScrollBar.TabIndex = 0
        Me.ScrollBar.TabStop = False
        '
        '_Code_List
        '
        Me.AutoScaleMode = System.Windows.Forms.AutoScaleMode.None
        Me.BackColor = System.Drawing.Color.White
        Me.Controls.Add(Me.ScrollBar)
        Me.DoubleBuffered = True
        Me.Name = "_Code_List"
        CType(Me.ScrollBar, System.ComponentModel.ISupportInitialize).EndInit()
        Me.ResumeLayout(False)

    End Sub

    Friend WithEvents ScrollBar As UpDownScrollBar
End Class
End Namespace
