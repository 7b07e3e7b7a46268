Namespace Calleza
<Global.Microsoft.VisualBasic.CompilerServices.DesignerGenerated()>
Partial Class dlg_Preset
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
        Me.PST_EDT_CAM = New Calleza.CellEditor()
        Me.PST_PNL = New Calleza.LayoutPanel()
        Me.PST_BTN_Save = New Calleza.PictureButton()
        Me.PST_BTN_Open = New Calleza.PictureButton()
        Me.PST_CHK_Tools = New Calleza.ImageCheckBox()
        Me.PST_EDT_CNC = New Calleza.CellEditor()
        Me.PST_EDT_PP = New Calleza.CellEditor()
        Me.ValueSpinner = New Calleza.NumericUpDownControl()
        Me.PST_PNL.SuspendLayout()
        CType(Me.PST_BTN_Save, System.ComponentModel.ISupportInitialize).BeginInit()
        CType(Me.PST_BTN_Open, System.ComponentModel.ISupportInitialize).BeginInit()
        Me.SuspendLayout()
        '
        'PST_EDT_CAM
        '
        Me.PST_EDT_CAM.BackColor = System.Drawing.Color.White
        Me.PST_EDT_CAM.BorderStyle = System.Windows.Forms.BorderStyle.FixedSingle
        Me.PST_EDT_CAM.ControlText = ""
        Me.PST_EDT_CAM.ForeColor = System.Drawing.Color.Black
        Me.PST_EDT_CAM.Linecount = 10
        Me.PST_EDT_CAM.Multiline = True
        Me.PST_EDT_CAM.Location = New System.Drawing.Point(0, 0)
        Me.PST_EDT_CAM.LayoutName = "X=1;Y=1"
        Me.PST_EDT_CAM.Name = "PST_EDT_CAM"
        Me.PST_EDT_CAM.OPS = ""
        Me.PST_EDT_CAM.ScrollBars = System.Windows.Forms.ScrollBars.Both
        Me.PST_EDT_CAM.Size = New System.Drawing.Size(300, 150)
        Me.PST_EDT_CAM.ToolTipText = "PST_EDT_CAM"
        Me.PST_EDT_CAM.DefaultSize = New System.Drawing.Size(500, 150)
        Me.PST_EDT_CAM.TabIndex = 0
        '
        'PST_PNL
        '
        Me.PST_PNL.Controls.Add(Me.PST_BTN_Save)
        Me.PST_PNL.Controls.Add(Me.PST_BTN_Open)
        Me.PST_PNL.Controls.Add(Me.PST_CHK_Tools)
        Me.PST_PNL.Controls.Add(Me.PST_EDT_CNC)
        Me.PST_PNL.Controls.Add(Me.PST_EDT_PP)
        Me.PST_PNL.Controls.Add(Me.PST_EDT_CAM)
        Me.PST_PNL.Controls.Add(Me.ValueSpinner)
        Me.PST_PNL.Location = New System.Drawing.Point(12, 12)
        Me.PST_PNL.LayoutName = ""
        Me.PST_PNL.Name = "PST_PNL"
        Me.PST_PNL.Size = New System.Drawing.Size(303, 540)
        Me.PST_PNL.TabIndex = 3
        '
        'PST_BTN_Save
        '
        Me.PST_BTN_Save.PictureSpec = ""
        Me.PST_BTN_Save.Align = Calleza.Alignment2.Center2
        Me.PST_BTN_Save.ControlText = "Save"
        Me.PST_BTN_Save.Font = New System.Drawing.Font("Segoe UI", 12.0!, System.Drawing.FontStyle.Regular, System.Drawing.GraphicsUnit.Pixel)
        Me.PST_BTN_Save.Location = New System.Drawing.Point(0, 505)
        Me.PST_BTN_Save.LayoutName = "X=1;Y=6"
        Me.PST_BTN_Save.Name = "PST_BTN_Save"
        Me.PST_BTN_Save.Size = New System.Drawing.Size(300, 30)
        Me.PST_BTN_Save.ToolTipText = "PST_BTN_Save"
        Me.PST_BTN_Save.DefaultSize = New System.Drawing.Size(300, 30)
        Me.PST_BTN_Save.TabIndex = 32
        Me.PST_BTN_Save.TabStop = False
        Me.PST_BTN_Save.Tag = ""
        '
        'PST_BTN_Open
        '
        Me.PST_BTN_Open.PictureSpec = ""
        Me.PST_BTN_Open.Align = Calleza.Alignment2.Center2
        Me.PST_BTN_Open.ControlText = "Open"
        Me.PST_BTN_Open.Font = New System.Drawing.Font("Segoe UI", 12.0!, System.Drawing.FontStyle.Regular, System.Drawing.GraphicsUnit.Pixel)
        Me.PST_BTN_Open.Location = New System.Drawing.Point(0, 475)
        Me.PST_BTN_Open.LayoutName = "X=1;Y=5"
        Me.PST_BTN_Open.Name = "PST_BTN_Open"
        Me.PST_BTN_Open.Size = New System.Drawing.Size(300, 30)
        Me.PST_BTN_Open.ToolTipText = "PST_BTN_Open"
        Me.PST_BTN_Open.DefaultSize = New System.Drawing.Size(300, 30)
        Me.PST_BTN_Open.TabIndex = 33
        Me.PST_BTN_Open.TabStop = False
        Me.PST_BTN_Open.Tag = ""
        '
        'PST_CHK_Tools
        '
        Me.PST_CHK_Tools.BackColor = System.Drawing.Color.White
        Me.PST_CHK_Tools.ControlText = ""
        Me.PST_CHK_Tools.DefaultValue = False
        Me.PST_CHK_Tools.ForeColor = System.Drawing.Color.Black
        Me.PST_CHK_Tools.Location = New System.Drawing.Point(0, 450)
        Me.PST_CHK_Tools.LayoutName = "X=1;Y=4;Align=L"
        Me.PST_CHK_Tools.Name = "PST_CHK_Tools"
        Me.PST_CHK_Tools.Size = New System.Drawing.Size(300, 23)
        Me.PST_CHK_Tools.ToolTipText = "PST_CHK_Tools"
        Me.PST_CHK_Tools.DefaultSize = New System.Drawing.Size(100, 20)
        Me.PST_CHK_Tools.TabIndex = 31
        '
        'PST_EDT_CNC
        '
        Me.PST_EDT_CNC.BackColor = System.Drawing.Color.White
        Me.PST_EDT_CNC.BorderStyle = System.Windows.Forms.BorderStyle.FixedSingle
        Me.PST_EDT_CNC.ControlText = ""
        Me.PST_EDT_CNC.ForeColor = System.Drawing.Color.Black
        Me.PST_EDT_CNC.Linecount = 10
        Me.PST_EDT_CNC.Multiline = True
        Me.PST_EDT_CNC.Location = New System.Drawing.Point(0, 300)
        Me.PST_EDT_CNC.LayoutName = "X=1;Y=3"
        Me.PST_EDT_CNC.Name = "PST_EDT_CNC"
        Me.PST_EDT_CNC.OPS = ""
        Me.PST_EDT_CNC.ScrollBars = System.Windows.Forms.ScrollBars.Both
        Me.PST_EDT_CNC.Size = New System.Drawing.Size(300, 150)
        Me.PST_EDT_CNC.ToolTipText = "PST_EDT_CNC"
        Me.PST_EDT_CNC.DefaultSize = New System.Drawing.Size(500, 150)
        Me.PST_EDT_CNC.TabIndex = 6
        '
        'PST_EDT_PP
        '
        Me.PST_EDT_PP.BackColor = System.Drawing.Color.White
        Me.PST_EDT_PP.BorderStyle = System.Windows.Forms.BorderStyle.FixedSingle
        Me.PST_EDT_PP.ControlText = ""
        Me.PST_EDT_PP.ForeColor = System.Drawing.Color.Black
        Me.PST_EDT_PP.Linecount = 10
        Me.PST_EDT_PP.Multiline = True
        Me.PST_EDT_PP.Location = New System.Drawing.Point(0, 150)
        Me.PST_EDT_PP.LayoutName = "X=1;Y=2"
        Me.PST_EDT_PP.Name = "PST_EDT_PP"
        Me.PST_EDT_PP.OPS = ""
        Me.PST_EDT_PP.ScrollBars = System.Windows.Forms.ScrollBars.Both
        Me.PST_EDT_PP.Size = New System.Drawing.Size(300, 150)
        Me.PST_EDT_PP.ToolTipText = "PST_EDT_PP"
        Me.PST_EDT_PP.DefaultSize = New System.Drawing.Size(500, 150)
        Me.PST_EDT_PP.TabIndex = 5
        '
        'ValueSpinner
        '
        Me.ValueSpinner.Auto = False
        Me.ValueSpinner.BackColor = System.Drawing.Color.White
        Me.ValueSpinner.ControlText = ""
        Me.ValueSpinner.Custom_Format = ""
        Me.ValueSpinner.Def = 0R
        Me.ValueSpinner.Inc = -1R
        Me.ValueSpinner.Location = New System.Drawing.Point(329, 134)
        Me.ValueSpinner.LayoutName = ""
        Me.ValueSpinner.Margin = New System.Windows.Forms.Padding(5)
        Me.ValueSpinner.Max = Double.MaxValue
        Me.ValueSpinner.Min = 0R
        Me.ValueSpinner.Name = "_UD1"
        Me.ValueSpinner.OPS = ""
        Me.ValueSpinner.Size = New System.Drawing.Size(1, 1)
        Me.ValueSpinner.ToolTipText = ""
        Me.ValueSpinner.Stellen = -1
        Me.ValueSpinner.Steps = True
        Me.ValueSpinner.DefaultSize = New System.Drawing.Size(1, 1)
        Me.ValueSpinner.TabIndex = 4
        Me.ValueSpinner.Tag = ""
        Me.ValueSpinner.Unit = Calleza.Unit2.None
        '
        'dlg_Preset
        '
        Me.AutoScaleDimensions = New System.Drawing.SizeF(7.0!, 17.0!)
        Me.AutoScaleMode = System.Windows.Forms.AutoScaleMode.Font
        Me.ClientSize = New System.Drawing.Size(318, 557)
        Me.Controls.Add(Me.PST_PNL)
        Me.Name = "dlg_Preset"
        Me.ST = "dlg_Preset"
        Me.Text = "dlg_Preset"
        Me.PST_PNL.ResumeLayout(False)
        CType(Me.PST_BTN_Save, System.ComponentModel.ISupportInitialize).EndInit()
        CType(Me.PST_BTN_Open, System.ComponentModel.ISupportInitialize).EndInit()
        Me.ResumeLayout(False)

    End Sub

    Friend WithEvents PST_EDT_CAM As CellEditor
    Friend WithEvents PST_PNL As LayoutPanel
    Friend WithEvents PST_EDT_CNC As CellEditor
    Friend WithEvents PST_EDT_PP As CellEditor
    Friend WithEvents ValueSpinner As NumericUpDownControl
    Friend WithEvents PST_CHK_Tools As ImageCheckBox
    Friend WithEvents PST_BTN_Save As PictureButton
    Friend WithEvents PST_BTN_Open As PictureButton
End Class
End Namespace
