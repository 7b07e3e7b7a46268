Namespace Calleza
<Global.Microsoft.VisualBasic.CompilerServices.DesignerGenerated()> _
Partial Class dlg_Gehrung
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
        Me.MainPanel = New Calleza.LayoutPanel()
        Me.MI_UD_Spiel = New Calleza.NumericUpDownControl()
        Me.MI_LBL_Spiel = New Calleza.LabelControl()
        Me.BottomBevelInput = New Calleza.NumericUpDownControl()
        Me.BottomBevelLabel = New Calleza.LabelControl()
        Me.MI_UD_Top = New Calleza.NumericUpDownControl()
        Me.MI_LBL_Top = New Calleza.LabelControl()
        Me.MI_UD_Rand = New Calleza.NumericUpDownControl()
        Me.MI_LBL_Rand = New Calleza.LabelControl()
        Me.MI_UD_Teilung = New Calleza.NumericUpDownControl()
        Me.MI_LBL_Teilung = New Calleza.LabelControl()
        Me.MI_UD_Thickness = New Calleza.NumericUpDownControl()
        Me.MI_LBL_Thickness = New Calleza.LabelControl()
        Me.MI_BTN_OK = New Calleza.PictureButton()
        Me.MI_BTN_Delete = New Calleza.PictureButton()
        Me.HiddenUpDown = New Calleza.NumericUpDownControl()
        Me.MainPanel.SuspendLayout()
        CType(Me.MI_BTN_OK, System.ComponentModel.ISupportInitialize).BeginInit()
        CType(Me.MI_BTN_Delete, System.ComponentModel.ISupportInitialize).BeginInit()
        Me.SuspendLayout()
        '
        'MainPanel
        '
        Me.MainPanel.Controls.Add(Me.MI_UD_Spiel)
        Me.MainPanel.Controls.Add(Me.MI_LBL_Spiel)
        Me.MainPanel.Controls.Add(Me.BottomBevelInput)
        Me.MainPanel.Controls.Add(Me.BottomBevelLabel)
        Me.MainPanel.Controls.Add(Me.MI_UD_Top)
        Me.MainPanel.Controls.Add(Me.MI_LBL_Top)
        Me.MainPanel.Controls.Add(Me.MI_UD_Rand)
        Me.MainPanel.Controls.Add(Me.MI_LBL_Rand)
        Me.MainPanel.Controls.Add(Me.MI_UD_Teilung)
        Me.MainPanel.Controls.Add(Me.MI_LBL_Teilung)
        Me.MainPanel.Controls.Add(Me.MI_UD_Thickness)
        Me.MainPanel.Controls.Add(Me.MI_LBL_Thickness)
        Me.MainPanel.Controls.Add(Me.MI_BTN_OK)
        Me.MainPanel.Controls.Add(Me.MI_BTN_Delete)
        Me.MainPanel.Controls.Add(Me.HiddenUpDown)
        Me.MainPanel.Location = New System.Drawing.Point(0, 0)
        Me.MainPanel.LayoutName = ""
        Me.MainPanel.Name = "MI_PNL_1"
        Me.MainPanel.Size = New System.Drawing.Size(185, 202)
        Me.MainPanel.TabIndex = 2
        '
        'MI_UD_Spiel
        '
        Me.MI_UD_Spiel.Auto = False
        Me.MI_UD_Spiel.BackColor = System.Drawing.Color.White
        Me.MI_UD_Spiel.ControlText = ""
        Me.MI_UD_Spiel.Custom_Format = ""
        Me.MI_UD_Spiel.Def = 0.0R
        Me.MI_UD_Spiel.Inc = -1.0R
        Me.MI_UD_Spiel.Location = New System.Drawing.Point(100, 115)
        Me.MI_UD_Spiel.LayoutName = "X=2;Y=6"
        Me.MI_UD_Spiel.Margin = New System.Windows.Forms.Padding(5)
        Me.MI_UD_Spiel.Max = 0.5R
        Me.MI_UD_Spiel.Min = 0.0R
        Me.MI_UD_Spiel.Name = "MI_UD_Spiel"
        Me.MI_UD_Spiel.OPS = ""
        Me.MI_UD_Spiel.Size = New System.Drawing.Size(80, 20)
        Me.MI_UD_Spiel.ToolTipText = "MI_UD_Spiel"
        Me.MI_UD_Spiel.Stellen = -1
        Me.MI_UD_Spiel.Steps = False
        Me.MI_UD_Spiel.DefaultSize = New System.Drawing.Size(80, 20)
        Me.MI_UD_Spiel.TabIndex = 7
        Me.MI_UD_Spiel.Tag = ""
        Me.MI_UD_Spiel.Unit = Calleza.Unit2.Length
        '
        'MI_LBL_Spiel
        '
        Me.MI_LBL_Spiel.ControlText = ""
        Me.MI_LBL_Spiel.Font = New System.Drawing.Font("Segoe UI", 12.0!, System.Drawing.FontStyle.Regular, System.Drawing.GraphicsUnit.Pixel)
        Me.MI_LBL_Spiel.ForeColor = System.Drawing.Color.Black
        Me.MI_LBL_Spiel.Location = New System.Drawing.Point(0, 115)
        Me.MI_LBL_Spiel.LayoutName = "X=1;Y=6"
        Me.MI_LBL_Spiel.Name = "MI_LBL_Spiel"
        Me.MI_LBL_Spiel.Size = New System.Drawing.Size(100, 20)
        Me.MI_LBL_Spiel.ToolTipText = "MI_UD_Spiel"
        Me.MI_LBL_Spiel.DefaultSize = New System.Drawing.Size(100, 20)
        Me.MI_LBL_Spiel.TabIndex = 51
        Me.MI_LBL_Spiel.Tag = ""
        Me.MI_LBL_Spiel.Text = "Spiel:"
        Me.MI_LBL_Spiel.TextAlign = System.Drawing.ContentAlignment.TopRight
        '
        'BottomBevelInput
        '
        Me.BottomBevelInput.Auto = False
        Me.BottomBevelInput.BackColor = System.Drawing.Color.White
        Me.BottomBevelInput.ControlText = ""
        Me.BottomBevelInput.Custom_Format = ""
        Me.BottomBevelInput.Def = 20.0R
        Me.BottomBevelInput.Inc = -1.0R
        Me.BottomBevelInput.Location = New System.Drawing.Point(100, 76)
        Me.BottomBevelInput.LayoutName = "X=2;Y=5"
        Me.BottomBevelInput.Margin = New System.Windows.Forms.Padding(5)
        Me.BottomBevelInput.Max = 50.0R
        Me.BottomBevelInput.Min = 10.0R
        Me.BottomBevelInput.Name = "MI_UD_Bot"
        Me.BottomBevelInput.OPS = ""
        Me.BottomBevelInput.Size = New System.Drawing.Size(80, 20)
        Me.BottomBevelInput.ToolTipText = "MI_UD_Bot"
        Me.BottomBevelInput.Stellen = -1
        Me.BottomBevelInput.Steps = False
        Me.BottomBevelInput.DefaultSize = New System.Drawing.Size(80, 20)
        Me.BottomBevelInput.TabIndex = 5
        Me.BottomBevelInput.Tag = ""
        Me.BottomBevelInput.Unit = Calleza.Unit2.Prozent
        '
        'BottomBevelLabel
        '
        Me.BottomBevelLabel.ControlText = ""
        Me.BottomBevelLabel.Font = New System.Drawing.Font("Segoe UI", 12.0!, System.Drawing.FontStyle.Regular, System.Drawing.GraphicsUnit.Pixel)
        Me.BottomBevelLabel.ForeColor = System.Drawing.Color.Black
        Me.BottomBevelLabel.Location = New System.Drawing.Point(0, 76)
        Me.BottomBevelLabel.LayoutName = "X=1;Y=5"
        Me.BottomBevelLabel.Name = "MI_LBL_Bot"
        Me.BottomBevelLabel.Size = New System.Drawing.Size(100, 20)
        Me.BottomBevelLabel.ToolTipText = "MI_UD_Bot"
        Me.BottomBevelLabel.DefaultSize = New System.Drawing.Size(100, 20)
        Me.BottomBevelLabel.TabIndex = 47
        Me.BottomBevelLabel.Tag = ""
        Me.BottomBevelLabel.Text = "Gehrung unten:"
        Me.BottomBevelLabel.TextAlign = System.Drawing.ContentAlignment.TopRight
        '
        'MI_UD_Top
        '
        Me.MI_UD_Top.Auto = False
        Me.MI_UD_Top.BackColor = System.Drawing.Color.White
        Me.MI_UD_Top.ControlText = ""
        Me.MI_UD_Top.Custom_Format = ""
        Me.MI_UD_Top.Def = 20.0R
        Me.MI_UD_Top.Inc = -1.0R
        Me.MI_UD_Top.Location = New System.Drawing.Point(100, 57)
        Me.MI_UD_Top.LayoutName = "X=2;Y=4"
        Me.MI_UD_Top.Margin = New System.Windows.Forms.Padding(5)
        Me.MI_UD_Top.Max = 50.0R
        Me.MI_UD_Top.Min = 10.0R
        Me.MI_UD_Top.Name = "MI_UD_Top"
        Me.MI_UD_Top.OPS = ""
        Me.MI_UD_Top.Size = New System.Drawing.Size(80, 20)
        Me.MI_UD_Top.ToolTipText = "MI_UD_Top"
        Me.MI_UD_Top.Stellen = -1
        Me.MI_UD_Top.Steps = False
        Me.MI_UD_Top.DefaultSize = New System.Drawing.Size(80, 20)
        Me.MI_UD_Top.TabIndex = 4
        Me.MI_UD_Top.Tag = ""
        Me.MI_UD_Top.Unit = Calleza.Unit2.Prozent
        '
        'MI_LBL_Top
        '
        Me.MI_LBL_Top.ControlText = ""
        Me.MI_LBL_Top.Font = New System.Drawing.Font("Segoe UI", 12.0!, System.Drawing.FontStyle.Regular, System.Drawing.GraphicsUnit.Pixel)
        Me.MI_LBL_Top.ForeColor = System.Drawing.Color.Black
        Me.MI_LBL_Top.Location = New System.Drawing.Point(0, 57)
        Me.MI_LBL_Top.LayoutName = "X=1;Y=4"
        Me.MI_LBL_Top.Name = "MI_LBL_Top"
        Me.MI_LBL_Top.Size = New System.Drawing.Size(100, 20)
        Me.MI_LBL_Top.ToolTipText = "MI_UD_Top"
        Me.MI_LBL_Top.DefaultSize = New System.Drawing.Size(100, 20)
        Me.MI_LBL_Top.TabIndex = 45
        Me.MI_LBL_Top.Tag = ""
        Me.MI_LBL_Top.Text = "Gehrung oben:"
        Me.MI_LBL_Top.TextAlign = System.Drawing.ContentAlignment.TopRight
        '
        'MI_UD_Rand
        '
        Me.MI_UD_Rand.Auto = False
        Me.MI_UD_Rand.BackColor = System.Drawing.Color.White
        Me.MI_UD_Rand.ControlText = ""
        Me.MI_UD_Rand.Custom_Format = ""
        Me.MI_UD_Rand.Def = 10.0R
        Me.MI_UD_Rand.Inc = -1.0R
        Me.MI_UD_Rand.Location = New System.Drawing.Point(100, 38)
        Me.MI_UD_Rand.LayoutName = "X=2;Y=3"
        Me.MI_UD_Rand.Margin = New System.Windows.Forms.Padding(5)
        Me.MI_UD_Rand.Max = 50.0R
        Me.MI_UD_Rand.Min = 5.0R
        Me.MI_UD_Rand.Name = "MI_UD_Rand"
        Me.MI_UD_Rand.OPS = ""
        Me.MI_UD_Rand.Size = New System.Drawing.Size(80, 20)
        Me.MI_UD_Rand.ToolTipText = "MI_UD_Rand"
        Me.MI_UD_Rand.Stellen = -1
        Me.MI_UD_Rand.Steps = False
        Me.MI_UD_Rand.DefaultSize = New System.Drawing.Size(80, 20)
        Me.MI_UD_Rand.TabIndex = 3
        Me.MI_UD_Rand.Tag = ""
        Me.MI_UD_Rand.Unit = Calleza.Unit2.Length
        '
        'MI_LBL_Rand
        '
        Me.MI_LBL_Rand.ControlText = ""
        Me.MI_LBL_Rand.Font = New System.Drawing.Font("Segoe UI", 12.0!, System.Drawing.FontStyle.Regular, System.Drawing.GraphicsUnit.Pixel)
        Me.MI_LBL_Rand.ForeColor = System.Drawing.Color.Black
        Me.MI_LBL_Rand.Location = New System.Drawing.Point(0, 38)
        Me.MI_LBL_Rand.LayoutName = "X=1;Y=3"
        Me.MI_LBL_Rand.Name = "MI_LBL_Rand"
        Me.MI_LBL_Rand.Size = New System.Drawing.Size(100, 20)
        Me.MI_LBL_Rand.ToolTipText = "MI_UD_Rand"
        Me.MI_LBL_Rand.DefaultSize = New System.Drawing.Size(100, 20)
        Me.MI_LBL_Rand.TabIndex = 43
        Me.MI_LBL_Rand.Tag = ""
        Me.MI_LBL_Rand.Text = "Mindestrand:"
        Me.MI_LBL_Rand.TextAlign = System.Drawing.ContentAlignment.TopRight
        '
        'MI_UD_Teilung
        '
        Me.MI_UD_Teilung.Auto = False
        Me.MI_UD_Teilung.BackColor = System.Drawing.Color.White
        Me.MI_UD_Teilung.ControlText = ""
        Me.MI_UD_Teilung.Custom_Format = ""
        Me.MI_UD_Teilung.Def = 10.0R
        Me.MI_UD_Teilung.Inc = -1.0R
        Me.MI_UD_Teilung.Location = New System.Drawing.Point(100, 19)
        Me.MI_UD_Teilung.LayoutName = "X=2;Y=2"
        Me.MI_UD_Teilung.Margin = New System.Windows.Forms.Padding(5)
        Me.MI_UD_Teilung.Max = 50.0R
        Me.MI_UD_Teilung.Min = 5.0R
        Me.MI_UD_Teilung.Name = "MI_UD_Teilung"
        Me.MI_UD_Teilung.OPS = ""
        Me.MI_UD_Teilung.Size = New System.Drawing.Size(80, 20)
        Me.MI_UD_Teilung.ToolTipText = "MI_UD_Teilung"
        Me.MI_UD_Teilung.Stellen = -1
        Me.MI_UD_Teilung.Steps = False
        Me.MI_UD_Teilung.DefaultSize = New System.Drawing.Size(80, 20)
        Me.MI_UD_Teilung.TabIndex = 2
        Me.MI_UD_Teilung.Tag = ""
        Me.MI_UD_Teilung.Unit = Calleza.Unit2.Length
        '
        'MI_LBL_Teilung
        '
        Me.MI_LBL_Teilung.ControlText = ""
        Me.MI_LBL_Teilung.Font = New System.Drawing.Font("Segoe UI", 12.0!, System.Drawing.FontStyle.Regular, System.Drawing.GraphicsUnit.Pixel)
        Me.MI_LBL_Teilung.ForeColor = System.Drawing.Color.Black
        Me.MI_LBL_Teilung.Location = New System.Drawing.Point(0, 19)
        Me.MI_LBL_Teilung.LayoutName = "X=1;Y=2"
        Me.MI_LBL_Teilung.Name = "MI_LBL_Teilung"
        Me.MI_LBL_Teilung.Size = New System.Drawing.Size(100, 20)
        Me.MI_LBL_Teilung.ToolTipText = "MI_UD_Teilung"
        Me.MI_LBL_Teilung.DefaultSize = New System.Drawing.Size(100, 20)
        Me.MI_LBL_Teilung.TabIndex = 41
        Me.MI_LBL_Teilung.Tag = ""
        Me.MI_LBL_Teilung.Text = "Zinkenbreite:"
        Me.MI_LBL_Teilung.TextAlign = System.Drawing.ContentAlignment.TopRight
        '
        'MI_UD_Thickness
        '
        Me.MI_UD_Thickness.Auto = False
        Me.MI_UD_Thickness.BackColor = System.Drawing.Color.White
        Me.MI_UD_Thickness.ControlText = ""
        Me.MI_UD_Thickness.Custom_Format = ""
        Me.MI_UD_Thickness.Def = 15.0R
        Me.MI_UD_Thickness.Inc = -1.0R
        Me.MI_UD_Thickness.Location = New System.Drawing.Point(100, 0)
        Me.MI_UD_Thickness.LayoutName = "X=2;Y=1"
        Me.MI_UD_Thickness.Margin = New System.Windows.Forms.Padding(5)
        Me.MI_UD_Thickness.Max = 100.0R
        Me.MI_UD_Thickness.Min = 3.0R
        Me.MI_UD_Thickness.Name = "MI_UD_Thickness"
        Me.MI_UD_Thickness.OPS = ""
        Me.MI_UD_Thickness.Size = New System.Drawing.Size(80, 20)
        Me.MI_UD_Thickness.ToolTipText = "MI_UD_Thickness"
        Me.MI_UD_Thickness.Stellen = -1
        Me.MI_UD_Thickness.Steps = False
        Me.MI_UD_Thickness.DefaultSize = New System.Drawing.Size(80, 20)
        Me.MI_UD_Thickness.TabIndex = 1
        Me.MI_UD_Thickness.Tag = ""
        Me.MI_UD_Thickness.Unit = Calleza.Unit2.Length
        '
        'MI_LBL_Thickness
        '
        Me.MI_LBL_Thickness.ControlText = ""
        Me.MI_LBL_Thickness.Font = New System.Drawing.Font("Segoe UI", 12.0!, System.Drawing.FontStyle.Regular, System.Drawing.GraphicsUnit.Pixel)
        Me.MI_LBL_Thickness.ForeColor = System.Drawing.Color.Black
        Me.MI_LBL_Thickness.Location = New System.Drawing.Point(0, 0)
        Me.MI_LBL_Thickness.LayoutName = "X=1;Y=1"
        Me.MI_LBL_Thickness.Name = "MI_LBL_Thickness"
        Me.MI_LBL_Thickness.Size = New System.Drawing.Size(100, 20)
        Me.MI_LBL_Thickness.ToolTipText = "MI_UD_Thickness"
        Me.MI_LBL_Thickness.DefaultSize = New System.Drawing.Size(100, 20)
        Me.MI_LBL_Thickness.TabIndex = 39
        Me.MI_LBL_Thickness.Tag = ""
        Me.MI_LBL_Thickness.Text = "Materialdicke:"
        Me.MI_LBL_Thickness.TextAlign = System.Drawing.ContentAlignment.TopRight
        '
        'MI_BTN_OK
        '
        Me.MI_BTN_OK.PictureSpec = "Yes"
        Me.MI_BTN_OK.Align = Calleza.Alignment2.Center2
        Me.MI_BTN_OK.ControlText = "OK"
        Me.MI_BTN_OK.Font = New System.Drawing.Font("Segoe UI", 12.0!, System.Drawing.FontStyle.Regular, System.Drawing.GraphicsUnit.Pixel)
        Me.MI_BTN_OK.Location = New System.Drawing.Point(0, 164)
        Me.MI_BTN_OK.LayoutName = "X=1;Y=9;L=2"
        Me.MI_BTN_OK.Name = "MI_BTN_OK"
        Me.MI_BTN_OK.Size = New System.Drawing.Size(140, 30)
        Me.MI_BTN_OK.ToolTipText = "OK"
        Me.MI_BTN_OK.DefaultSize = New System.Drawing.Size(140, 30)
        Me.MI_BTN_OK.TabIndex = 31
        Me.MI_BTN_OK.TabStop = False
        Me.MI_BTN_OK.Tag = ""
        '
        'MI_BTN_Delete
        '
        Me.MI_BTN_Delete.PictureSpec = "No"
        Me.MI_BTN_Delete.Align = Calleza.Alignment2.Center2
        Me.MI_BTN_Delete.ControlText = "Delete"
        Me.MI_BTN_Delete.Font = New System.Drawing.Font("Segoe UI", 12.0!, System.Drawing.FontStyle.Regular, System.Drawing.GraphicsUnit.Pixel)
        Me.MI_BTN_Delete.Location = New System.Drawing.Point(0, 134)
        Me.MI_BTN_Delete.LayoutName = "X=1;Y=8;L=2"
        Me.MI_BTN_Delete.Name = "MI_BTN_Delete"
        Me.MI_BTN_Delete.Size = New System.Drawing.Size(140, 30)
        Me.MI_BTN_Delete.ToolTipText = "MI_BTN_Delete"
        Me.MI_BTN_Delete.DefaultSize = New System.Drawing.Size(140, 30)
        Me.MI_BTN_Delete.TabIndex = 18
        Me.MI_BTN_Delete.TabStop = False
        Me.MI_BTN_Delete.Tag = ""
        '
        'HiddenUpDown
        '
        Me.HiddenUpDown.Auto = False
        Me.HiddenUpDown.BackColor = System.Drawing.Color.White
        Me.HiddenUpDown.ControlText = ""
        Me.HiddenUpDown.Custom_Format = ""
        Me.HiddenUpDown.Def = 0.0R
        Me.HiddenUpDown.Inc = -1.0R
        Me.HiddenUpDown.Location = New System.Drawing.Point(329, 134)
        Me.HiddenUpDown.LayoutName = ""
        Me.HiddenUpDown.Margin = New System.Windows.Forms.Padding(5)
        Me.HiddenUpDown.Max = 1.7976931348623157E+308R
        Me.HiddenUpDown.Min = 0.0R
        Me.HiddenUpDown.Name = "_UD1"
        Me.HiddenUpDown.OPS = ""
        Me.HiddenUpDown.Size = New System.Drawing.Size(1, 1)
        Me.HiddenUpDown.ToolTipText = ""
        Me.HiddenUpDown.Stellen = -1
        Me.HiddenUpDown.Steps = True
        Me.HiddenUpDown.DefaultSize = New System.Drawing.Size(1, 1)
        Me.HiddenUpDown.TabIndex = 4
        Me.HiddenUpDown.Tag = ""
        Me.HiddenUpDown.Unit = Calleza.Unit2.None
        '
        'dlg_Gehrung
        '
        Me.AutoScaleDimensions = New System.Drawing.SizeF(7.0!, 17.0!)
        Me.AutoScaleMode = System.Windows.Forms.AutoScaleMode.Font
        Me.ClientSize = New System.Drawing.Size(191, 209)
        Me.Controls.Add(Me.MainPanel)
        Me.Name = "dlg_Gehrung"
        Me.Text = "dlg_Gehrung"
        Me.MainPanel.ResumeLayout(False)
        CType(Me.MI_BTN_OK, System.ComponentModel.ISupportInitialize).EndInit()
        CType(Me.MI_BTN_Delete, System.ComponentModel.ISupportInitialize).EndInit()
        Me.ResumeLayout(False)

    End Sub
    Friend WithEvents MainPanel As Calleza.LayoutPanel
    Friend WithEvents MI_BTN_OK As Calleza.PictureButton
    Friend WithEvents MI_BTN_Delete As Calleza.PictureButton
    Friend WithEvents HiddenUpDown As Calleza.NumericUpDownControl
    Friend WithEvents MI_UD_Thickness As Calleza.NumericUpDownControl
    Friend WithEvents MI_LBL_Thickness As Calleza.LabelControl
    Friend WithEvents MI_UD_Teilung As Calleza.NumericUpDownControl
    Friend WithEvents MI_LBL_Teilung As Calleza.LabelControl
    Friend WithEvents BottomBevelInput As Calleza.NumericUpDownControl
    Friend WithEvents BottomBevelLabel As Calleza.LabelControl
    Friend WithEvents MI_UD_Top As Calleza.NumericUpDownControl
    Friend WithEvents MI_LBL_Top As Calleza.LabelControl
    Friend WithEvents MI_UD_Rand As Calleza.NumericUpDownControl
    Friend WithEvents MI_LBL_Rand As Calleza.LabelControl
    Friend WithEvents MI_UD_Spiel As Calleza.NumericUpDownControl
    Friend WithEvents MI_LBL_Spiel As Calleza.LabelControl
End Class
End Namespace
