Namespace Calleza
<Global.Microsoft.VisualBasic.CompilerServices.DesignerGenerated()> _
Partial Class dlg_Overcut : Inherits DialogBase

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
        Dim resources As System.ComponentModel.ComponentResourceManager = New System.ComponentModel.ComponentResourceManager(GetType(dlg_Overcut))
        Me.OC_UD_Min_Angle = New Calleza.NumericUpDownControl()
        Me.OC_UD_Max_Angle = New Calleza.NumericUpDownControl()
        Me.OC_BTN_Cancel = New Calleza.PictureButton()
        Me.OC_BTN_OK = New Calleza.PictureButton()
        Me.OC_LBL_Max_Angle = New Calleza.LabelControl()
        Me.OC_LBL_Min_Angle = New Calleza.LabelControl()
        CType(Me.OC_BTN_Cancel, System.ComponentModel.ISupportInitialize).BeginInit()
        CType(Me.OC_BTN_OK, System.ComponentModel.ISupportInitialize).BeginInit()
        Me.SuspendLayout()
        '
        'OC_UD_Min_Angle
        '
        Me.OC_UD_Min_Angle.Auto = False
        Me.OC_UD_Min_Angle.BackColor = System.Drawing.Color.White
        Me.OC_UD_Min_Angle.CT = "Min"
        Me.OC_UD_Min_Angle.Def = 70.0R
        Me.OC_UD_Min_Angle.Inc = -1.0R
        Me.OC_UD_Min_Angle.LYO = "X=2;Y=1"
        Me.OC_UD_Min_Angle.Location = New System.Drawing.Point(80, 0)
        Me.OC_UD_Min_Angle.Margin = New System.Windows.Forms.Padding(5)
        Me.OC_UD_Min_Angle.Max = 135.0R
        Me.OC_UD_Min_Angle.Min = 10.0R
        Me.OC_UD_Min_Angle.Name = "OC_UD_Min_Angle"
        Me.OC_UD_Min_Angle.OPS = ""
        Me.OC_UD_Min_Angle.Size = New System.Drawing.Size(100, 21)
        Me.OC_UD_Min_Angle.ST = "OC_UD_Min_Angle"
        Me.OC_UD_Min_Angle.Stellen = -1
        Me.OC_UD_Min_Angle.Steps = True
        Me.OC_UD_Min_Angle.SZ = New System.Drawing.Size(100, 20)
        Me.OC_UD_Min_Angle.TabIndex = 0
        Me.OC_UD_Min_Angle.Tag = ""
        Me.OC_UD_Min_Angle.Unit = Calleza.Unit2.Grad
        '
        'OC_UD_Max_Angle
        '
        Me.OC_UD_Max_Angle.Auto = False
        Me.OC_UD_Max_Angle.BackColor = System.Drawing.Color.White
        Me.OC_UD_Max_Angle.CT = "Max"
        Me.OC_UD_Max_Angle.Def = 110.0R
        Me.OC_UD_Max_Angle.Inc = -1.0R
        Me.OC_UD_Max_Angle.LYO = "X=2;Y=2"
        Me.OC_UD_Max_Angle.Location = New System.Drawing.Point(80, 20)
        Me.OC_UD_Max_Angle.Margin = New System.Windows.Forms.Padding(5)
        Me.OC_UD_Max_Angle.Max = 135.0R
        Me.OC_UD_Max_Angle.Min = 10.0R
        Me.OC_UD_Max_Angle.Name = "OC_UD_Max_Angle"
        Me.OC_UD_Max_Angle.OPS = ""
        Me.OC_UD_Max_Angle.Size = New System.Drawing.Size(100, 21)
        Me.OC_UD_Max_Angle.ST = "OC_UD_Max_Angle"
        Me.OC_UD_Max_Angle.Stellen = -1
        Me.OC_UD_Max_Angle.Steps = True
        Me.OC_UD_Max_Angle.SZ = New System.Drawing.Size(100, 20)
        Me.OC_UD_Max_Angle.TabIndex = 0
        Me.OC_UD_Max_Angle.Tag = ""
        Me.OC_UD_Max_Angle.Unit = Calleza.Unit2.Grad
        '
        'OC_BTN_Cancel
        '
        Me.OC_BTN_Cancel.PictureSpec = "No"
        Me.OC_BTN_Cancel.Align = Calleza.Alignment2.Center2
        Me.OC_BTN_Cancel.CT = "Cancel"
        Me.OC_BTN_Cancel.Font = New System.Drawing.Font("Segoe UI", 10.0!, System.Drawing.FontStyle.Bold, System.Drawing.GraphicsUnit.Pixel)
        Me.OC_BTN_Cancel.LYO = "X=2;Y=3"
        Me.OC_BTN_Cancel.Location = New System.Drawing.Point(100, 40)
        Me.OC_BTN_Cancel.Name = "OC_BTN_Cancel"
        Me.OC_BTN_Cancel.Size = New System.Drawing.Size(100, 30)
        Me.OC_BTN_Cancel.ST = "Cancel"
        Me.OC_BTN_Cancel.SZ = New System.Drawing.Size(100, 30)
        Me.OC_BTN_Cancel.TabIndex = 0
        Me.OC_BTN_Cancel.TabStop = False
        Me.OC_BTN_Cancel.Tag = ""
        '
        'OC_BTN_OK
        '
        Me.OC_BTN_OK.PictureSpec = "Yes"
        Me.OC_BTN_OK.Align = Calleza.Alignment2.Center2
        Me.OC_BTN_OK.CT = "OK"
        Me.OC_BTN_OK.Font = New System.Drawing.Font("Segoe UI", 10.0!, System.Drawing.FontStyle.Bold, System.Drawing.GraphicsUnit.Pixel)
        Me.OC_BTN_OK.LYO = "X=1;Y=3"
        Me.OC_BTN_OK.Location = New System.Drawing.Point(0, 40)
        Me.OC_BTN_OK.Name = "OC_BTN_OK"
        Me.OC_BTN_OK.Size = New System.Drawing.Size(100, 30)
        Me.OC_BTN_OK.ST = "OK"
        Me.OC_BTN_OK.SZ = New System.Drawing.Size(100, 30)
        Me.OC_BTN_OK.TabIndex = 0
        Me.OC_BTN_OK.TabStop = False
        Me.OC_BTN_OK.Tag = ""
        '
        'OC_LBL_Max_Angle
        '
        Me.OC_LBL_Max_Angle.CT = ""
        Me.OC_LBL_Max_Angle.Font = New System.Drawing.Font("Segoe UI", 10.0!, System.Drawing.FontStyle.Bold, System.Drawing.GraphicsUnit.Pixel)
        Me.OC_LBL_Max_Angle.LYO = "X=1;Y=2"
        Me.OC_LBL_Max_Angle.Location = New System.Drawing.Point(0, 20)
        Me.OC_LBL_Max_Angle.Name = "OC_LBL_Max_Angle"
        Me.OC_LBL_Max_Angle.Size = New System.Drawing.Size(80, 20)
        Me.OC_LBL_Max_Angle.ST = "OC_UD_Max_Angle"
        Me.OC_LBL_Max_Angle.SZ = New System.Drawing.Size(80, 20)
        Me.OC_LBL_Max_Angle.TabIndex = 1
        Me.OC_LBL_Max_Angle.Tag = ""
        Me.OC_LBL_Max_Angle.Text = "Maximalwinkel:"
        Me.OC_LBL_Max_Angle.TextAlign = System.Drawing.ContentAlignment.TopRight
        '
        'OC_LBL_Min_Angle
        '
        Me.OC_LBL_Min_Angle.CT = ""
        Me.OC_LBL_Min_Angle.Font = New System.Drawing.Font("Segoe UI", 10.0!, System.Drawing.FontStyle.Bold, System.Drawing.GraphicsUnit.Pixel)
        Me.OC_LBL_Min_Angle.LYO = "X=1;Y=1"
        Me.OC_LBL_Min_Angle.Location = New System.Drawing.Point(0, 0)
        Me.OC_LBL_Min_Angle.Name = "OC_LBL_Min_Angle"
        Me.OC_LBL_Min_Angle.Size = New System.Drawing.Size(80, 20)
        Me.OC_LBL_Min_Angle.ST = "OC_UD_Min_Angle"
        Me.OC_LBL_Min_Angle.SZ = New System.Drawing.Size(80, 20)
        Me.OC_LBL_Min_Angle.TabIndex = 2
        Me.OC_LBL_Min_Angle.Tag = ""
        Me.OC_LBL_Min_Angle.Text = "Mindestwinkel:"
        Me.OC_LBL_Min_Angle.TextAlign = System.Drawing.ContentAlignment.TopRight
        '
        'dlg_Overcut
        '
        Me.ClientSize = New System.Drawing.Size(200, 69)
        Me.Controls.Add(Me.OC_LBL_Max_Angle)
        Me.Controls.Add(Me.OC_LBL_Min_Angle)
        Me.Controls.Add(Me.OC_BTN_Cancel)
        Me.Controls.Add(Me.OC_BTN_OK)
        Me.Controls.Add(Me.OC_UD_Max_Angle)
        Me.Controls.Add(Me.OC_UD_Min_Angle)
        Me.Name = "dlg_Overcut"
        Me.ST = "dlg_Overcut"
        Me.Text = "Automatisch freifräsen"
        Me.TopMost = True
        CType(Me.OC_BTN_Cancel, System.ComponentModel.ISupportInitialize).EndInit()
        CType(Me.OC_BTN_OK, System.ComponentModel.ISupportInitialize).EndInit()
        Me.ResumeLayout(False)

    End Sub
    Friend WithEvents OC_UD_Min_Angle As Calleza.NumericUpDownControl
    Friend WithEvents OC_UD_Max_Angle As Calleza.NumericUpDownControl
    Friend WithEvents OC_BTN_Cancel As Calleza.PictureButton
    Friend WithEvents OC_BTN_OK As Calleza.PictureButton
    Friend WithEvents OC_LBL_Max_Angle As Calleza.LabelControl
    Friend WithEvents OC_LBL_Min_Angle As Calleza.LabelControl
End Class
End Namespace
