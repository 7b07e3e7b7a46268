Namespace Calleza
<Global.Microsoft.VisualBasic.CompilerServices.DesignerGenerated()> _
Partial Class dlg_Carve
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
        Dim resources As System.ComponentModel.ComponentResourceManager = New System.ComponentModel.ComponentResourceManager(GetType(dlg_Carve))
        Me.CA_BTN_Cancel = New Calleza.PictureButton()
        Me.CA_BTN_OK = New Calleza.PictureButton()
        Me.CA_PIC_Preview = New Calleza.RenderedPicture()
        Me.CA_UD_W = New Calleza.NumericUpDownControl()
        Me.CA_UD_L = New Calleza.NumericUpDownControl()
        Me.CA_UD_Max_W = New Calleza.NumericUpDownControl()
        Me.CA_CHK_Maincolor = New Calleza.ImageCheckBox()
        Me.CA_LBL_W = New Calleza.LabelControl()
        Me.CA_LBL_L = New Calleza.LabelControl()
        Me.CA_LBL_Max_W = New Calleza.LabelControl()
        Me.CA_pnl_1 = New Calleza.LayoutPanel()
        Me.CA_pnl_2 = New Calleza.LayoutPanel()
        CType(Me.CA_BTN_Cancel, System.ComponentModel.ISupportInitialize).BeginInit()
        CType(Me.CA_BTN_OK, System.ComponentModel.ISupportInitialize).BeginInit()
        CType(Me.CA_PIC_Preview, System.ComponentModel.ISupportInitialize).BeginInit()
        Me.CA_pnl_1.SuspendLayout()
        Me.CA_pnl_2.SuspendLayout()
        Me.SuspendLayout()
        '
        'CA_BTN_Cancel
        '
        Me.CA_BTN_Cancel.PictureSpec = "No"
        Me.CA_BTN_Cancel.Align = Global.Calleza.Alignment2.Center2
        Me.CA_BTN_Cancel.ControlText = "Cancel"
        Me.CA_BTN_Cancel.Font = New System.Drawing.Font("Segoe UI", 12.0!, System.Drawing.FontStyle.Regular, System.Drawing.GraphicsUnit.Pixel)
        Me.CA_BTN_Cancel.LayoutName = "X=1;Y=1"
        Me.CA_BTN_Cancel.Location = New System.Drawing.Point(0, 0)
        Me.CA_BTN_Cancel.Name = "CA_BTN_Cancel"
        Me.CA_BTN_Cancel.Size = New System.Drawing.Size(150, 30)
        Me.CA_BTN_Cancel.ToolTipText = "Cancel"
        Me.CA_BTN_Cancel.DefaultSize = New System.Drawing.Size(150, 30)
        Me.CA_BTN_Cancel.TabIndex = 0
        Me.CA_BTN_Cancel.TabStop = False
        Me.CA_BTN_Cancel.Tag = ""
        '
        'CA_BTN_OK
        '
        Me.CA_BTN_OK.PictureSpec = "Yes"
        Me.CA_BTN_OK.Align = Global.Calleza.Alignment2.Center2
        Me.CA_BTN_OK.ControlText = "OK"
        Me.CA_BTN_OK.Font = New System.Drawing.Font("Segoe UI", 12.0!, System.Drawing.FontStyle.Regular, System.Drawing.GraphicsUnit.Pixel)
        Me.CA_BTN_OK.LayoutName = "X=2;Y=1"
        Me.CA_BTN_OK.Location = New System.Drawing.Point(150, 0)
        Me.CA_BTN_OK.Name = "CA_BTN_OK"
        Me.CA_BTN_OK.Size = New System.Drawing.Size(150, 30)
        Me.CA_BTN_OK.ToolTipText = "OK"
        Me.CA_BTN_OK.DefaultSize = New System.Drawing.Size(150, 30)
        Me.CA_BTN_OK.TabIndex = 0
        Me.CA_BTN_OK.TabStop = False
        Me.CA_BTN_OK.Tag = ""
        '
        'CA_PIC_Preview
        '
        Me.CA_PIC_Preview.PicturePath = ""
        Me.CA_PIC_Preview.BackgroundImageLayout = System.Windows.Forms.ImageLayout.Zoom
        Me.CA_PIC_Preview.ControlText = ""
        Me.CA_PIC_Preview.Font = New System.Drawing.Font("Segoe UI", 12.0!, System.Drawing.FontStyle.Regular, System.Drawing.GraphicsUnit.Pixel)
        Me.CA_PIC_Preview.LayoutName = ""
        Me.CA_PIC_Preview.Location = New System.Drawing.Point(0, 0)
        Me.CA_PIC_Preview.Name = "CA_PIC_Preview"
        Me.CA_PIC_Preview.Size = New System.Drawing.Size(800, 600)
        Me.CA_PIC_Preview.ToolTipText = ""
        Me.CA_PIC_Preview.DefaultSize = New System.Drawing.Size(800, 600)
        Me.CA_PIC_Preview.TabIndex = 0
        Me.CA_PIC_Preview.TabStop = False
        Me.CA_PIC_Preview.Tag = ""
        '
        'CA_UD_W
        '
        Me.CA_UD_W.Auto = False
        Me.CA_UD_W.BackColor = System.Drawing.Color.White
        Me.CA_UD_W.ControlText = "W"
        Me.CA_UD_W.Def = 100.0R
        Me.CA_UD_W.Inc = -1.0R
        Me.CA_UD_W.LayoutName = "X=2;Y=1"
        Me.CA_UD_W.Location = New System.Drawing.Point(80, 0)
        Me.CA_UD_W.Margin = New System.Windows.Forms.Padding(5)
        Me.CA_UD_W.Max = 1000.0R
        Me.CA_UD_W.Min = 1.0R
        Me.CA_UD_W.Name = "CA_UD_W"
        Me.CA_UD_W.OPS = ""
        Me.CA_UD_W.Size = New System.Drawing.Size(100, 20)
        Me.CA_UD_W.ToolTipText = "CA_UD_W"
        Me.CA_UD_W.Stellen = -1
        Me.CA_UD_W.Steps = True
        Me.CA_UD_W.DefaultSize = New System.Drawing.Size(100, 20)
        Me.CA_UD_W.TabIndex = 0
        Me.CA_UD_W.Tag = ""
        Me.CA_UD_W.Unit = Global.Calleza.Unit2.Length
        '
        'CA_UD_L
        '
        Me.CA_UD_L.Auto = False
        Me.CA_UD_L.BackColor = System.Drawing.Color.White
        Me.CA_UD_L.ControlText = "L"
        Me.CA_UD_L.Def = 100.0R
        Me.CA_UD_L.Inc = -1.0R
        Me.CA_UD_L.LayoutName = "X=2;Y=2"
        Me.CA_UD_L.Location = New System.Drawing.Point(80, 20)
        Me.CA_UD_L.Margin = New System.Windows.Forms.Padding(5)
        Me.CA_UD_L.Max = 1000.0R
        Me.CA_UD_L.Min = 1.0R
        Me.CA_UD_L.Name = "CA_UD_L"
        Me.CA_UD_L.OPS = ""
        Me.CA_UD_L.Size = New System.Drawing.Size(100, 20)
        Me.CA_UD_L.ToolTipText = "CA_UD_L"
        Me.CA_UD_L.Stellen = -1
        Me.CA_UD_L.Steps = True
        Me.CA_UD_L.DefaultSize = New System.Drawing.Size(100, 20)
        Me.CA_UD_L.TabIndex = 0
        Me.CA_UD_L.Tag = ""
        Me.CA_UD_L.Unit = Global.Calleza.Unit2.Length
        '
        'CA_UD_Max_W
        '
        Me.CA_UD_Max_W.Auto = False
        Me.CA_UD_Max_W.BackColor = System.Drawing.Color.White
        Me.CA_UD_Max_W.ControlText = ""
        Me.CA_UD_Max_W.Def = 100.0R
        Me.CA_UD_Max_W.Inc = -1.0R
        Me.CA_UD_Max_W.LayoutName = "X=2;Y=3"
        Me.CA_UD_Max_W.Location = New System.Drawing.Point(80, 40)
        Me.CA_UD_Max_W.Margin = New System.Windows.Forms.Padding(5)
        Me.CA_UD_Max_W.Max = 1000.0R
        Me.CA_UD_Max_W.Min = 0.1R
        Me.CA_UD_Max_W.Name = "CA_UD_Max_W"
        Me.CA_UD_Max_W.OPS = ""
        Me.CA_UD_Max_W.Size = New System.Drawing.Size(100, 20)
        Me.CA_UD_Max_W.ToolTipText = "CA_UD_Max_W"
        Me.CA_UD_Max_W.Stellen = -1
        Me.CA_UD_Max_W.Steps = True
        Me.CA_UD_Max_W.DefaultSize = New System.Drawing.Size(100, 20)
        Me.CA_UD_Max_W.TabIndex = 0
        Me.CA_UD_Max_W.Tag = ""
        Me.CA_UD_Max_W.Unit = Global.Calleza.Unit2.Length
        '
        'CA_CHK_Maincolor
        '
        Me.CA_CHK_Maincolor.AutoSize = True
        Me.CA_CHK_Maincolor.BackColor = System.Drawing.Color.White
        Me.CA_CHK_Maincolor.ControlText = ""
        Me.CA_CHK_Maincolor.DefaultValue = False
        Me.CA_CHK_Maincolor.Font = New System.Drawing.Font("Arial", 11.25!, System.Drawing.FontStyle.Bold)
        Me.CA_CHK_Maincolor.LayoutName = "X=1;Y=4;L=2"
        Me.CA_CHK_Maincolor.Location = New System.Drawing.Point(0, 60)
        Me.CA_CHK_Maincolor.Margin = New System.Windows.Forms.Padding(4)
        Me.CA_CHK_Maincolor.Name = "CA_CHK_Maincolor"
        Me.CA_CHK_Maincolor.Size = New System.Drawing.Size(100, 20)
        Me.CA_CHK_Maincolor.ToolTipText = "CA_CHK_Maincolor"
        Me.CA_CHK_Maincolor.DefaultSize = New System.Drawing.Size(100, 20)
        Me.CA_CHK_Maincolor.TabIndex = 0
        '
        'CA_LBL_W
        '
        Me.CA_LBL_W.ControlText = ""
        Me.CA_LBL_W.Font = New System.Drawing.Font("Segoe UI", 12.0!, System.Drawing.FontStyle.Regular, System.Drawing.GraphicsUnit.Pixel)
        Me.CA_LBL_W.LayoutName = "X=1;Y=1"
        Me.CA_LBL_W.Location = New System.Drawing.Point(0, 0)
        Me.CA_LBL_W.Name = "CA_LBL_W"
        Me.CA_LBL_W.Size = New System.Drawing.Size(80, 20)
        Me.CA_LBL_W.ToolTipText = "CA_UD_W"
        Me.CA_LBL_W.DefaultSize = New System.Drawing.Size(80, 20)
        Me.CA_LBL_W.TabIndex = 5
        Me.CA_LBL_W.Tag = ""
        Me.CA_LBL_W.Text = "Breite:"
        Me.CA_LBL_W.TextAlign = System.Drawing.ContentAlignment.TopRight
        '
        'CA_LBL_L
        '
        Me.CA_LBL_L.ControlText = ""
        Me.CA_LBL_L.Font = New System.Drawing.Font("Segoe UI", 12.0!, System.Drawing.FontStyle.Regular, System.Drawing.GraphicsUnit.Pixel)
        Me.CA_LBL_L.LayoutName = "X=1;Y=2"
        Me.CA_LBL_L.Location = New System.Drawing.Point(0, 20)
        Me.CA_LBL_L.Name = "CA_LBL_L"
        Me.CA_LBL_L.Size = New System.Drawing.Size(80, 20)
        Me.CA_LBL_L.ToolTipText = "CA_UD_L"
        Me.CA_LBL_L.DefaultSize = New System.Drawing.Size(80, 20)
        Me.CA_LBL_L.TabIndex = 6
        Me.CA_LBL_L.Tag = ""
        Me.CA_LBL_L.Text = "Länge:"
        Me.CA_LBL_L.TextAlign = System.Drawing.ContentAlignment.TopRight
        '
        'CA_LBL_Max_W
        '
        Me.CA_LBL_Max_W.ControlText = ""
        Me.CA_LBL_Max_W.Font = New System.Drawing.Font("Segoe UI", 12.0!, System.Drawing.FontStyle.Regular, System.Drawing.GraphicsUnit.Pixel)
        Me.CA_LBL_Max_W.LayoutName = "X=1;Y=3"
        Me.CA_LBL_Max_W.Location = New System.Drawing.Point(0, 40)
        Me.CA_LBL_Max_W.Name = "CA_LBL_Max_W"
        Me.CA_LBL_Max_W.Size = New System.Drawing.Size(80, 20)
        Me.CA_LBL_Max_W.ToolTipText = "CA_UD_Max_W"
        Me.CA_LBL_Max_W.DefaultSize = New System.Drawing.Size(80, 20)
        Me.CA_LBL_Max_W.TabIndex = 7
        Me.CA_LBL_Max_W.Tag = ""
        Me.CA_LBL_Max_W.Text = "Maximale Carvebreite:"
        Me.CA_LBL_Max_W.TextAlign = System.Drawing.ContentAlignment.TopRight
        '
        'CA_pnl_1
        '
        Me.CA_pnl_1.Controls.Add(Me.CA_UD_W)
        Me.CA_pnl_1.Controls.Add(Me.CA_LBL_Max_W)
        Me.CA_pnl_1.Controls.Add(Me.CA_UD_L)
        Me.CA_pnl_1.Controls.Add(Me.CA_LBL_L)
        Me.CA_pnl_1.Controls.Add(Me.CA_UD_Max_W)
        Me.CA_pnl_1.Controls.Add(Me.CA_LBL_W)
        Me.CA_pnl_1.Controls.Add(Me.CA_CHK_Maincolor)
        Me.CA_pnl_1.LayoutName = ""
        Me.CA_pnl_1.Location = New System.Drawing.Point(0, 600)
        Me.CA_pnl_1.Name = "CA_pnl_1"
        Me.CA_pnl_1.Size = New System.Drawing.Size(180, 80)
        Me.CA_pnl_1.TabIndex = 8
        '
        'CA_pnl_2
        '
        Me.CA_pnl_2.Controls.Add(Me.CA_BTN_Cancel)
        Me.CA_pnl_2.Controls.Add(Me.CA_BTN_OK)
        Me.CA_pnl_2.LayoutName = ""
        Me.CA_pnl_2.Location = New System.Drawing.Point(0, 680)
        Me.CA_pnl_2.Name = "CA_pnl_2"
        Me.CA_pnl_2.Size = New System.Drawing.Size(300, 30)
        Me.CA_pnl_2.TabIndex = 9
        '
        'dlg_Carve
        '
        Me.AutoScaleMode = System.Windows.Forms.AutoScaleMode.None
        Me.AutoSize = True
        Me.ClientSize = New System.Drawing.Size(800, 710)
        Me.Controls.Add(Me.CA_pnl_2)
        Me.Controls.Add(Me.CA_pnl_1)
        Me.Controls.Add(Me.CA_PIC_Preview)
        Me.Name = "dlg_Carve"
        Me.ST = "dlg_Carve"
        Me.Text = "Bild V-carve"
        Me.TopMost = True
        CType(Me.CA_BTN_Cancel, System.ComponentModel.ISupportInitialize).EndInit()
        CType(Me.CA_BTN_OK, System.ComponentModel.ISupportInitialize).EndInit()
        CType(Me.CA_PIC_Preview, System.ComponentModel.ISupportInitialize).EndInit()
        Me.CA_pnl_1.ResumeLayout(False)
        Me.CA_pnl_1.PerformLayout()
        Me.CA_pnl_2.ResumeLayout(False)
        Me.ResumeLayout(False)

    End Sub
    Friend WithEvents CA_BTN_Cancel As PictureButton
    Friend WithEvents CA_BTN_OK As PictureButton
    Friend WithEvents CA_PIC_Preview As RenderedPicture
    Friend WithEvents CA_UD_W As NumericUpDownControl
    Friend WithEvents CA_UD_L As NumericUpDownControl
    Friend WithEvents CA_UD_Max_W As NumericUpDownControl
    Friend WithEvents CA_CHK_Maincolor As ImageCheckBox
    Friend WithEvents CA_LBL_W As LabelControl
    Friend WithEvents CA_LBL_L As LabelControl
    Friend WithEvents CA_LBL_Max_W As LabelControl
    Friend WithEvents CA_pnl_1 As LayoutPanel
    Friend WithEvents CA_pnl_2 As LayoutPanel
End Class
End Namespace
