Namespace Calleza
<Global.Microsoft.VisualBasic.CompilerServices.DesignerGenerated()> _
Partial Class dlg_Tabs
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
        Dim resources As System.ComponentModel.ComponentResourceManager = New System.ComponentModel.ComponentResourceManager(GetType(dlg_Tabs))
        Me.AB_BTN_Cancel = New Calleza.PictureButton()
        Me.AB_BTN_OK = New Calleza.PictureButton()
        Me.AB_UD_Max = New Calleza.NumericUpDownControl()
        Me.AB_UD_Min = New Calleza.NumericUpDownControl()
        Me.AB_UD_Distance = New Calleza.NumericUpDownControl()
        Me.AB_LBL_Distance = New Calleza.LabelControl()
        Me.AB_LBL_Min = New Calleza.LabelControl()
        Me.AB_LBL_Max = New Calleza.LabelControl()
        CType(Me.AB_BTN_Cancel, System.ComponentModel.ISupportInitialize).BeginInit()
        CType(Me.AB_BTN_OK, System.ComponentModel.ISupportInitialize).BeginInit()
        Me.SuspendLayout()
        '
        'AB_BTN_Cancel
        '
        Me.AB_BTN_Cancel.PictureSpec = "No"
        Me.AB_BTN_Cancel.Align = Calleza.Alignment2.Center2
        Me.AB_BTN_Cancel.ControlText = "Cancel"
        Me.AB_BTN_Cancel.Font = New System.Drawing.Font("Segoe UI", 10.0!, System.Drawing.FontStyle.Bold, System.Drawing.GraphicsUnit.Pixel)
        Me.AB_BTN_Cancel.LayoutName = "X=2;Y=4"
        Me.AB_BTN_Cancel.Location = New System.Drawing.Point(100, 60)
        Me.AB_BTN_Cancel.Name = "AB_BTN_Cancel"
        Me.AB_BTN_Cancel.Size = New System.Drawing.Size(100, 30)
        Me.AB_BTN_Cancel.ToolTipText = "Cancel"
        Me.AB_BTN_Cancel.DefaultSize = New System.Drawing.Size(100, 30)
        Me.AB_BTN_Cancel.TabIndex = 0
        Me.AB_BTN_Cancel.TabStop = False
        Me.AB_BTN_Cancel.Tag = ""
        '
        'AB_BTN_OK
        '
        Me.AB_BTN_OK.PictureSpec = "Yes"
        Me.AB_BTN_OK.Align = Calleza.Alignment2.Center2
        Me.AB_BTN_OK.ControlText = "OK"
        Me.AB_BTN_OK.Font = New System.Drawing.Font("Segoe UI", 10.0!, System.Drawing.FontStyle.Bold, System.Drawing.GraphicsUnit.Pixel)
        Me.AB_BTN_OK.LayoutName = "X=1;Y=4"
        Me.AB_BTN_OK.Location = New System.Drawing.Point(0, 60)
        Me.AB_BTN_OK.Name = "AB_BTN_OK"
        Me.AB_BTN_OK.Size = New System.Drawing.Size(100, 30)
        Me.AB_BTN_OK.ToolTipText = "OK"
        Me.AB_BTN_OK.DefaultSize = New System.Drawing.Size(100, 30)
        Me.AB_BTN_OK.TabIndex = 0
        Me.AB_BTN_OK.TabStop = False
        Me.AB_BTN_OK.Tag = ""
        '
        'AB_UD_Max
        '
        Me.AB_UD_Max.Auto = False
        Me.AB_UD_Max.BackColor = System.Drawing.Color.White
        Me.AB_UD_Max.CT = "Max"
        Me.AB_UD_Max.Def = 10.0R
        Me.AB_UD_Max.Inc = -1.0R
        Me.AB_UD_Max.LYO = "X=2;Y=3"
        Me.AB_UD_Max.Location = New System.Drawing.Point(80, 40)
        Me.AB_UD_Max.Margin = New System.Windows.Forms.Padding(5)
        Me.AB_UD_Max.Max = 1000.0R
        Me.AB_UD_Max.Min = 1.0R
        Me.AB_UD_Max.Name = "AB_UD_Max"
        Me.AB_UD_Max.OPS = ""
        Me.AB_UD_Max.Size = New System.Drawing.Size(100, 21)
        Me.AB_UD_Max.ST = "AB_UD_Max"
        Me.AB_UD_Max.Stellen = -1
        Me.AB_UD_Max.Steps = True
        Me.AB_UD_Max.SZ = New System.Drawing.Size(100, 20)
        Me.AB_UD_Max.TabIndex = 3
        Me.AB_UD_Max.Tag = ""
        Me.AB_UD_Max.Unit = Calleza.Unit2.Int_Faktor
        '
        'AB_UD_Min
        '
        Me.AB_UD_Min.Auto = False
        Me.AB_UD_Min.BackColor = System.Drawing.Color.White
        Me.AB_UD_Min.CT = "Min"
        Me.AB_UD_Min.Def = 3.0R
        Me.AB_UD_Min.Inc = -1.0R
        Me.AB_UD_Min.LYO = "X=2;Y=2"
        Me.AB_UD_Min.Location = New System.Drawing.Point(80, 20)
        Me.AB_UD_Min.Margin = New System.Windows.Forms.Padding(5)
        Me.AB_UD_Min.Max = 1000.0R
        Me.AB_UD_Min.Min = 1.0R
        Me.AB_UD_Min.Name = "AB_UD_Min"
        Me.AB_UD_Min.OPS = ""
        Me.AB_UD_Min.Size = New System.Drawing.Size(100, 21)
        Me.AB_UD_Min.ST = "AB_UD_Min"
        Me.AB_UD_Min.Stellen = -1
        Me.AB_UD_Min.Steps = True
        Me.AB_UD_Min.SZ = New System.Drawing.Size(100, 20)
        Me.AB_UD_Min.TabIndex = 2
        Me.AB_UD_Min.Tag = ""
        Me.AB_UD_Min.Unit = Calleza.Unit2.Int_Faktor
        '
        'AB_UD_Distance
        '
        Me.AB_UD_Distance.Auto = False
        Me.AB_UD_Distance.BackColor = System.Drawing.Color.White
        Me.AB_UD_Distance.CT = "distance"
        Me.AB_UD_Distance.Def = 50.0R
        Me.AB_UD_Distance.Inc = -1.0R
        Me.AB_UD_Distance.LYO = "X=2;Y=1"
        Me.AB_UD_Distance.Location = New System.Drawing.Point(80, 0)
        Me.AB_UD_Distance.Margin = New System.Windows.Forms.Padding(5)
        Me.AB_UD_Distance.Max = 1000.0R
        Me.AB_UD_Distance.Min = 0.0R
        Me.AB_UD_Distance.Name = "AB_UD_Distance"
        Me.AB_UD_Distance.OPS = ""
        Me.AB_UD_Distance.Size = New System.Drawing.Size(100, 21)
        Me.AB_UD_Distance.ST = "AB_UD_distance"
        Me.AB_UD_Distance.Stellen = -1
        Me.AB_UD_Distance.Steps = True
        Me.AB_UD_Distance.SZ = New System.Drawing.Size(100, 20)
        Me.AB_UD_Distance.TabIndex = 1
        Me.AB_UD_Distance.Tag = ""
        Me.AB_UD_Distance.Unit = Calleza.Unit2.Length
        '
        'AB_LBL_Distance
        '
        Me.AB_LBL_Distance.CT = ""
        Me.AB_LBL_Distance.Font = New System.Drawing.Font("Segoe UI", 10.0!, System.Drawing.FontStyle.Bold, System.Drawing.GraphicsUnit.Pixel)
        Me.AB_LBL_Distance.LYO = "X=1;Y=1"
        Me.AB_LBL_Distance.Location = New System.Drawing.Point(0, 0)
        Me.AB_LBL_Distance.Name = "AB_LBL_Distance"
        Me.AB_LBL_Distance.Size = New System.Drawing.Size(80, 20)
        Me.AB_LBL_Distance.ST = "AB_UD_Distance"
        Me.AB_LBL_Distance.SZ = New System.Drawing.Size(80, 20)
        Me.AB_LBL_Distance.TabIndex = 0
        Me.AB_LBL_Distance.Tag = ""
        Me.AB_LBL_Distance.Text = "Sollabstand:"
        Me.AB_LBL_Distance.TextAlign = System.Drawing.ContentAlignment.TopRight
        '
        'AB_LBL_Min
        '
        Me.AB_LBL_Min.CT = ""
        Me.AB_LBL_Min.Font = New System.Drawing.Font("Segoe UI", 10.0!, System.Drawing.FontStyle.Bold, System.Drawing.GraphicsUnit.Pixel)
        Me.AB_LBL_Min.LYO = "X=1;Y=2"
        Me.AB_LBL_Min.Location = New System.Drawing.Point(0, 20)
        Me.AB_LBL_Min.Name = "AB_LBL_Min"
        Me.AB_LBL_Min.Size = New System.Drawing.Size(80, 20)
        Me.AB_LBL_Min.ST = "AB_UD_Min"
        Me.AB_LBL_Min.SZ = New System.Drawing.Size(80, 20)
        Me.AB_LBL_Min.TabIndex = 0
        Me.AB_LBL_Min.Tag = ""
        Me.AB_LBL_Min.Text = "Mindestanzahl:"
        Me.AB_LBL_Min.TextAlign = System.Drawing.ContentAlignment.TopRight
        '
        'AB_LBL_Max
        '
        Me.AB_LBL_Max.CT = ""
        Me.AB_LBL_Max.Font = New System.Drawing.Font("Segoe UI", 10.0!, System.Drawing.FontStyle.Bold, System.Drawing.GraphicsUnit.Pixel)
        Me.AB_LBL_Max.LYO = "X=1;Y=3"
        Me.AB_LBL_Max.Location = New System.Drawing.Point(0, 40)
        Me.AB_LBL_Max.Name = "AB_LBL_Max"
        Me.AB_LBL_Max.Size = New System.Drawing.Size(80, 20)
        Me.AB_LBL_Max.ST = "AB_UD_Max"
        Me.AB_LBL_Max.SZ = New System.Drawing.Size(80, 20)
        Me.AB_LBL_Max.TabIndex = 0
        Me.AB_LBL_Max.Tag = ""
        Me.AB_LBL_Max.Text = "Maximalanzahl:"
        Me.AB_LBL_Max.TextAlign = System.Drawing.ContentAlignment.TopRight
        '
        'dlg_Tabs
        '
        Me.ClientSize = New System.Drawing.Size(200, 90)
        Me.Controls.Add(Me.AB_LBL_Max)
        Me.Controls.Add(Me.AB_LBL_Min)
        Me.Controls.Add(Me.AB_LBL_Distance)
        Me.Controls.Add(Me.AB_BTN_Cancel)
        Me.Controls.Add(Me.AB_BTN_OK)
        Me.Controls.Add(Me.AB_UD_Max)
        Me.Controls.Add(Me.AB_UD_Min)
        Me.Controls.Add(Me.AB_UD_Distance)
        Me.Name = "dlg_Tabs"
        Me.ST = "dlg_Tabs"
        Me.Text = "Automatisch anbinden"
        Me.TopMost = True
        CType(Me.AB_BTN_Cancel, System.ComponentModel.ISupportInitialize).EndInit()
        CType(Me.AB_BTN_OK, System.ComponentModel.ISupportInitialize).EndInit()
        Me.ResumeLayout(False)

    End Sub

    Friend WithEvents AB_UD_Distance As NumericUpDownControl
    Friend WithEvents AB_UD_Min As NumericUpDownControl
    Friend WithEvents AB_UD_Max As NumericUpDownControl
    Friend WithEvents AB_BTN_OK As PictureButton
    Friend WithEvents AB_BTN_Cancel As PictureButton
    Friend WithEvents AB_LBL_Distance As LabelControl
    Friend WithEvents AB_LBL_Min As LabelControl
    Friend WithEvents AB_LBL_Max As LabelControl
End Class
End Namespace
