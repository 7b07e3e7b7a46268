Namespace Calleza
<Global.Microsoft.VisualBasic.CompilerServices.DesignerGenerated()> _
Partial Class dlg_Unit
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
        Dim resources As System.ComponentModel.ComponentResourceManager = New System.ComponentModel.ComponentResourceManager(GetType(dlg_Unit))
        Me.UN_CHK_Remember = New Calleza.ImageCheckBox()
        Me.UN_BTN_OK = New Calleza.PictureButton()
        Me.MetreCheck = New Calleza.ImageCheckBox()
        Me.CentimetreCheck = New Calleza.ImageCheckBox()
        Me.UN_chk_Inch = New Calleza.ImageCheckBox()
        Me.MillimetreCheck = New Calleza.ImageCheckBox()
        CType(Me.UN_BTN_OK, System.ComponentModel.ISupportInitialize).BeginInit()
        Me.SuspendLayout()
        '
        'UN_CHK_Remember
        '
        Me.UN_CHK_Remember.BackColor = System.Drawing.Color.White
        Me.UN_CHK_Remember.ControlText = ""
        Me.UN_CHK_Remember.DefaultValue = False
        Me.UN_CHK_Remember.Font = New System.Drawing.Font("Arial", 11.25!, System.Drawing.FontStyle.Bold)
        Me.UN_CHK_Remember.LayoutName = "X=1;Y=6"
        Me.UN_CHK_Remember.Location = New System.Drawing.Point(0, 110)
        Me.UN_CHK_Remember.Margin = New System.Windows.Forms.Padding(4)
        Me.UN_CHK_Remember.Name = "UN_CHK_Remember"
        Me.UN_CHK_Remember.Size = New System.Drawing.Size(100, 20)
        Me.UN_CHK_Remember.ToolTipText = "UN_CHK_Remember"
        Me.UN_CHK_Remember.DefaultSize = New System.Drawing.Size(100, 20)
        Me.UN_CHK_Remember.TabIndex = 0
        '
        'UN_BTN_OK
        '
        Me.UN_BTN_OK.PictureSpec = "Yes"
        Me.UN_BTN_OK.Align = Calleza.Alignment2.Center2
        Me.UN_BTN_OK.ControlText = "OK"
        Me.UN_BTN_OK.Font = New System.Drawing.Font("Segoe UI", 12.0!, System.Drawing.FontStyle.Regular, System.Drawing.GraphicsUnit.Pixel)
        Me.UN_BTN_OK.LayoutName = "X=1;Y=5"
        Me.UN_BTN_OK.Location = New System.Drawing.Point(0, 80)
        Me.UN_BTN_OK.Name = "UN_BTN_OK"
        Me.UN_BTN_OK.Size = New System.Drawing.Size(100, 30)
        Me.UN_BTN_OK.ToolTipText = "OK"
        Me.UN_BTN_OK.DefaultSize = New System.Drawing.Size(100, 30)
        Me.UN_BTN_OK.TabIndex = 0
        Me.UN_BTN_OK.TabStop = False
        Me.UN_BTN_OK.Tag = ""
        '
        'MetreCheck
        '
        Me.MetreCheck.AutoSize = True
        Me.MetreCheck.BackColor = System.Drawing.Color.White
        Me.MetreCheck.ControlText = "m"
        Me.MetreCheck.DefaultValue = False
        Me.MetreCheck.Font = New System.Drawing.Font("Arial", 11.25!, System.Drawing.FontStyle.Bold)
        Me.MetreCheck.LayoutName = "X=1;Y=3"
        Me.MetreCheck.Location = New System.Drawing.Point(0, 40)
        Me.MetreCheck.Margin = New System.Windows.Forms.Padding(4)
        Me.MetreCheck.Name = "UN_chk_m"
        Me.MetreCheck.Size = New System.Drawing.Size(100, 20)
        Me.MetreCheck.ToolTipText = "Unit_m"
        Me.MetreCheck.DefaultSize = New System.Drawing.Size(100, 20)
        Me.MetreCheck.TabIndex = 0
        '
        'CentimetreCheck
        '
        Me.CentimetreCheck.AutoSize = True
        Me.CentimetreCheck.BackColor = System.Drawing.Color.White
        Me.CentimetreCheck.ControlText = "cm"
        Me.CentimetreCheck.DefaultValue = False
        Me.CentimetreCheck.Font = New System.Drawing.Font("Arial", 11.25!, System.Drawing.FontStyle.Bold)
        Me.CentimetreCheck.LayoutName = "X=1;Y=2"
        Me.CentimetreCheck.Location = New System.Drawing.Point(0, 20)
        Me.CentimetreCheck.Margin = New System.Windows.Forms.Padding(4)
        Me.CentimetreCheck.Name = "UN_chk_cm"
        Me.CentimetreCheck.Size = New System.Drawing.Size(100, 20)
        Me.CentimetreCheck.ToolTipText = "Unit_cm"
        Me.CentimetreCheck.DefaultSize = New System.Drawing.Size(100, 20)
        Me.CentimetreCheck.TabIndex = 0
        '
        'UN_chk_Inch
        '
        Me.UN_chk_Inch.AutoSize = True
        Me.UN_chk_Inch.BackColor = System.Drawing.Color.White
        Me.UN_chk_Inch.ControlText = "Inch"
        Me.UN_chk_Inch.DefaultValue = False
        Me.UN_chk_Inch.Font = New System.Drawing.Font("Arial", 11.25!, System.Drawing.FontStyle.Bold)
        Me.UN_chk_Inch.LayoutName = "X=1;Y=4"
        Me.UN_chk_Inch.Location = New System.Drawing.Point(0, 60)
        Me.UN_chk_Inch.Margin = New System.Windows.Forms.Padding(4)
        Me.UN_chk_Inch.Name = "UN_chk_Inch"
        Me.UN_chk_Inch.Size = New System.Drawing.Size(100, 20)
        Me.UN_chk_Inch.ToolTipText = "Unit_Inch"
        Me.UN_chk_Inch.DefaultSize = New System.Drawing.Size(100, 20)
        Me.UN_chk_Inch.TabIndex = 0
        '
        'MillimetreCheck
        '
        Me.MillimetreCheck.AutoSize = True
        Me.MillimetreCheck.BackColor = System.Drawing.Color.White
        Me.MillimetreCheck.ControlText = "mm"
        Me.MillimetreCheck.DefaultValue = False
        Me.MillimetreCheck.Font = New System.Drawing.Font("Arial", 11.25!, System.Drawing.FontStyle.Bold)
        Me.MillimetreCheck.LayoutName = "X=1;Y=1"
        Me.MillimetreCheck.Location = New System.Drawing.Point(0, 0)
        Me.MillimetreCheck.Margin = New System.Windows.Forms.Padding(4)
        Me.MillimetreCheck.Name = "UN_chk_mm"
        Me.MillimetreCheck.Size = New System.Drawing.Size(100, 20)
        Me.MillimetreCheck.ToolTipText = "Unit_mm"
        Me.MillimetreCheck.DefaultSize = New System.Drawing.Size(100, 20)
        Me.MillimetreCheck.TabIndex = 0
        '
        'dlg_Unit
        '
        Me.ClientSize = New System.Drawing.Size(99, 130)
        Me.Controls.Add(Me.UN_CHK_Remember)
        Me.Controls.Add(Me.UN_BTN_OK)
        Me.Controls.Add(Me.MetreCheck)
        Me.Controls.Add(Me.CentimetreCheck)
        Me.Controls.Add(Me.UN_chk_Inch)
        Me.Controls.Add(Me.MillimetreCheck)
        Me.Name = "dlg_Unit"
        Me.ST = "dlg_Unit"
        Me.Text = "Längeneinheit?"
        Me.TopMost = True
        CType(Me.UN_BTN_OK, System.ComponentModel.ISupportInitialize).EndInit()
        Me.ResumeLayout(False)
        Me.PerformLayout()

End Sub
    Friend WithEvents MillimetreCheck As Calleza.ImageCheckBox
    Friend WithEvents UN_chk_Inch As Calleza.ImageCheckBox
    Friend WithEvents CentimetreCheck As Calleza.ImageCheckBox
    Friend WithEvents MetreCheck As Calleza.ImageCheckBox
    Friend WithEvents UN_BTN_OK As Calleza.PictureButton
    Friend WithEvents UN_CHK_Remember As Calleza.ImageCheckBox
End Class
End Namespace
