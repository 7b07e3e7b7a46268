Namespace Calleza
<Global.Microsoft.VisualBasic.CompilerServices.DesignerGenerated()>
Partial Class dlg_Layers
    Inherits DialogBase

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
		Me.LL_LST_Layers = New Calleza.GridList()
		Me.SuspendLayout()
		'
		'LL_LST_Layers
		'
		Me.LL_LST_Layers.ControlText = ""
		Me.LL_LST_Layers.Leftalign = False
		Me.LL_LST_Layers.Linecount = 10
		Me.LL_LST_Layers.LayoutName = "X=1;Y=1;FWD"
		Me.LL_LST_Layers.Location = New System.Drawing.Point(0, 0)
		Me.LL_LST_Layers.Name = "LL_LST_Layers"
		Me.LL_LST_Layers.Options = ""
		Me.LL_LST_Layers.Size = New System.Drawing.Size(300, 200)
		Me.LL_LST_Layers.ToolTipText = "LL_LST_Layers"
		Me.LL_LST_Layers.DefaultSize = New System.Drawing.Size(300, 20)
		Me.LL_LST_Layers.TabIndex = 0
		Me.LL_LST_Layers.Tag = ""
		'
		'dlg_Layers
		'
		Me.AutoScaleMode = System.Windows.Forms.AutoScaleMode.None
		Me.ClientSize = New System.Drawing.Size(300, 200)
		Me.Controls.Add(Me.LL_LST_Layers)
		Me.FormBorderStyle = System.Windows.Forms.FormBorderStyle.Sizable
		Me.Name = "dlg_Layers"
		Me.ST = "dlg_Layers"
		Me.Text = "Layerliste"
		Me.TopMost = True
		Me.ResumeLayout(False)

	End Sub
	Friend WithEvents LL_LST_Layers As GridList
End Class
End Namespace
