Imports System.ComponentModel

Namespace Calleza
<Global.Microsoft.VisualBasic.CompilerServices.DesignerGenerated()> _
Partial Class ToolListDialog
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
        Dim resources As System.ComponentModel.ComponentResourceManager = New System.ComponentModel.ComponentResourceManager(GetType(ToolListDialog))
        Me.TLO_EDT_Path = New Calleza.CellEditor()
        Me.TLO_UD_Zeilen = New Calleza.NumericUpDownControl()
        Me.TLO_CHK_Display_Units = New Calleza.ImageCheckBox()
        Me.TLO_CHK_Autohide = New Calleza.ImageCheckBox()
        Me.TLO_LST_U_VC = New Calleza.DropDown2()
        Me.TLO_LST_U_SD = New Calleza.DropDown2()
        Me.TLO_BTN_OK = New Calleza.PictureButton()
        Me.TLO_LBL_Path = New Calleza.LabelControl()
        Me.TLO_LBL_Zeilen = New Calleza.LabelControl()
        Me.TLO_LBL_U_VC = New Calleza.LabelControl()
        Me.TLO_LBL_U_SD = New Calleza.LabelControl()
        Me.TLO_UD_Zeilen_Min = New Calleza.NumericUpDownControl()
        Me.TLO_LBL_Zeilen_Min = New Calleza.LabelControl()
        CType(Me.TLO_BTN_OK, System.ComponentModel.ISupportInitialize).BeginInit()
        Me.SuspendLayout()
        '
        'TLO_EDT_Path
        '
        Me.TLO_EDT_Path.BackColor = System.Drawing.Color.White
        Me.TLO_EDT_Path.BorderStyle = System.Windows.Forms.BorderStyle.FixedSingle
        Me.TLO_EDT_Path.ControlText = ""
        Me.TLO_EDT_Path.Font = New System.Drawing.Font("Segoe UI", 10.0!, System.Drawing.FontStyle.Bold, System.Drawing.GraphicsUnit.Pixel)
        Me.TLO_EDT_Path.Linecount = 1
        Me.TLO_EDT_Path.LayoutName = "X=2;Y=1"
        Me.TLO_EDT_Path.Location = New System.Drawing.Point(80, 0)
        Me.TLO_EDT_Path.Name = "TLO_EDT_Path"
        Me.TLO_EDT_Path.OPS = ""
        Me.TLO_EDT_Path.Size = New System.Drawing.Size(80, 21)
        Me.TLO_EDT_Path.ToolTipText = "TLO_EDT_Path"
        Me.TLO_EDT_Path.DefaultSize = New System.Drawing.Size(80, 20)
        Me.TLO_EDT_Path.TabIndex = 0
        Me.TLO_EDT_Path.TabStop = False
        Me.TLO_EDT_Path.Tag = ""
        '
        'TLO_UD_Zeilen
        '
        Me.TLO_UD_Zeilen.Auto = False
        Me.TLO_UD_Zeilen.BackColor = System.Drawing.Color.White
        Me.TLO_UD_Zeilen.ControlText = ""
        Me.TLO_UD_Zeilen.Def = 10.0R
        Me.TLO_UD_Zeilen.Inc = -1.0R
        Me.TLO_UD_Zeilen.LayoutName = "X=2;Y=2;Align=L"
        Me.TLO_UD_Zeilen.Location = New System.Drawing.Point(80, 20)
        Me.TLO_UD_Zeilen.Margin = New System.Windows.Forms.Padding(5)
        Me.TLO_UD_Zeilen.Max = 1000.0R
        Me.TLO_UD_Zeilen.Min = 1.0R
        Me.TLO_UD_Zeilen.Name = "TLO_UD_Zeilen"
        Me.TLO_UD_Zeilen.OPS = ""
        Me.TLO_UD_Zeilen.Size = New System.Drawing.Size(80, 20)
        Me.TLO_UD_Zeilen.ToolTipText = "TLO_UD_Zeilen"
        Me.TLO_UD_Zeilen.Stellen = -1
        Me.TLO_UD_Zeilen.Steps = True
        Me.TLO_UD_Zeilen.DefaultSize = New System.Drawing.Size(80, 20)
        Me.TLO_UD_Zeilen.TabIndex = 0
        Me.TLO_UD_Zeilen.Tag = ""
        Me.TLO_UD_Zeilen.Unit = Global.Calleza.Unit2.[Integer]
        '
        'TLO_CHK_Display_Units
        '
        Me.TLO_CHK_Display_Units.BackColor = System.Drawing.Color.White
        Me.TLO_CHK_Display_Units.ControlText = ""
        Me.TLO_CHK_Display_Units.DefaultValue = True
        Me.TLO_CHK_Display_Units.LayoutName = "X=1;Y=5;L=2"
        Me.TLO_CHK_Display_Units.Location = New System.Drawing.Point(80, 80)
        Me.TLO_CHK_Display_Units.Name = "TLO_CHK_Display_Units"
        Me.TLO_CHK_Display_Units.Size = New System.Drawing.Size(80, 20)
        Me.TLO_CHK_Display_Units.ToolTipText = "TLO_CHK_Display_Units"
        Me.TLO_CHK_Display_Units.DefaultSize = New System.Drawing.Size(80, 20)
        Me.TLO_CHK_Display_Units.TabIndex = 0
        '
        'TLO_CHK_Autohide
        '
        Me.TLO_CHK_Autohide.BackColor = System.Drawing.Color.White
        Me.TLO_CHK_Autohide.ControlText = ""
        Me.TLO_CHK_Autohide.DefaultValue = False
        Me.TLO_CHK_Autohide.LayoutName = "X=1;Y=3;L=2"
        Me.TLO_CHK_Autohide.Location = New System.Drawing.Point(80, 40)
        Me.TLO_CHK_Autohide.Name = "TLO_CHK_Autohide"
        Me.TLO_CHK_Autohide.Size = New System.Drawing.Size(80, 20)
        Me.TLO_CHK_Autohide.ToolTipText = "TLO_CHK_Autohide"
        Me.TLO_CHK_Autohide.DefaultSize = New System.Drawing.Size(80, 20)
        Me.TLO_CHK_Autohide.TabIndex = 0
        '
        'TLO_LST_U_VC
        '
        Me.TLO_LST_U_VC.BackColor = System.Drawing.Color.White
        Me.TLO_LST_U_VC.ControlText = ""
        Me.TLO_LST_U_VC.Font = New System.Drawing.Font("Segoe UI", 12.0!, System.Drawing.FontStyle.Regular, System.Drawing.GraphicsUnit.Pixel)
        Me.TLO_LST_U_VC.Items = ""
        Me.TLO_LST_U_VC.LayoutName = "X=2;Y=6;MEASURE_ALL=N;Align=L"
        Me.TLO_LST_U_VC.Location = New System.Drawing.Point(80, 100)
        Me.TLO_LST_U_VC.Margin = New System.Windows.Forms.Padding(5)
        Me.TLO_LST_U_VC.Name = "TLO_LST_U_VC"
        Me.TLO_LST_U_VC.Size = New System.Drawing.Size(80, 20)
        Me.TLO_LST_U_VC.ToolTipText = "TLO_LST_U_VC"
        Me.TLO_LST_U_VC.DefaultSize = New System.Drawing.Size(80, 20)
        Me.TLO_LST_U_VC.TabIndex = 0
        Me.TLO_LST_U_VC.TabStop = False
        Me.TLO_LST_U_VC.Tag = ""
        Me.TLO_LST_U_VC.DropType = Global.Calleza.DataDialogType.Feeds
        '
        'TLO_LST_U_SD
        '
        Me.TLO_LST_U_SD.BackColor = System.Drawing.Color.White
        Me.TLO_LST_U_SD.ControlText = ""
        Me.TLO_LST_U_SD.Font = New System.Drawing.Font("Segoe UI", 12.0!, System.Drawing.FontStyle.Regular, System.Drawing.GraphicsUnit.Pixel)
        Me.TLO_LST_U_SD.Items = ""
        Me.TLO_LST_U_SD.LayoutName = "X=2;Y=7;MEASURE_ALL=N;Align=L"
        Me.TLO_LST_U_SD.Location = New System.Drawing.Point(80, 120)
        Me.TLO_LST_U_SD.Margin = New System.Windows.Forms.Padding(5)
        Me.TLO_LST_U_SD.Name = "TLO_LST_U_SD"
        Me.TLO_LST_U_SD.Size = New System.Drawing.Size(80, 20)
        Me.TLO_LST_U_SD.ToolTipText = "TLO_LST_U_SD"
        Me.TLO_LST_U_SD.DefaultSize = New System.Drawing.Size(80, 20)
        Me.TLO_LST_U_SD.TabIndex = 0
        Me.TLO_LST_U_SD.TabStop = False
        Me.TLO_LST_U_SD.Tag = ""
        Me.TLO_LST_U_SD.DropType = Global.Calleza.DataDialogType.Spandicke
        '
        'TLO_BTN_OK
        '
        Me.TLO_BTN_OK.PictureSpec = "Yes"
        Me.TLO_BTN_OK.Align = Global.Calleza.Alignment2.Center2
        Me.TLO_BTN_OK.ControlText = "OK"
        Me.TLO_BTN_OK.Font = New System.Drawing.Font("Segoe UI", 12.0!, System.Drawing.FontStyle.Regular, System.Drawing.GraphicsUnit.Pixel)
        Me.TLO_BTN_OK.LayoutName = "X=1;Y=8;L=2"
        Me.TLO_BTN_OK.Location = New System.Drawing.Point(80, 140)
        Me.TLO_BTN_OK.Name = "TLO_BTN_OK"
        Me.TLO_BTN_OK.Size = New System.Drawing.Size(80, 40)
        Me.TLO_BTN_OK.ToolTipText = "OK"
        Me.TLO_BTN_OK.DefaultSize = New System.Drawing.Size(80, 40)
        Me.TLO_BTN_OK.TabIndex = 0
        Me.TLO_BTN_OK.TabStop = False
        Me.TLO_BTN_OK.Tag = ""
        '
        'TLO_LBL_Path
        '
        Me.TLO_LBL_Path.ControlText = ""
        Me.TLO_LBL_Path.Font = New System.Drawing.Font("Segoe UI", 12.0!, System.Drawing.FontStyle.Regular, System.Drawing.GraphicsUnit.Pixel)
        Me.TLO_LBL_Path.LayoutName = "X=1;Y=1"
        Me.TLO_LBL_Path.Location = New System.Drawing.Point(0, 0)
        Me.TLO_LBL_Path.Name = "TLO_LBL_Path"
        Me.TLO_LBL_Path.Size = New System.Drawing.Size(80, 20)
        Me.TLO_LBL_Path.ToolTipText = "TLO_EDT_Path"
        Me.TLO_LBL_Path.DefaultSize = New System.Drawing.Size(80, 20)
        Me.TLO_LBL_Path.TabIndex = 12
        Me.TLO_LBL_Path.Tag = ""
        Me.TLO_LBL_Path.Text = "Speicherordner Standardwerkzeugliste:"
        Me.TLO_LBL_Path.TextAlign = System.Drawing.ContentAlignment.TopRight
        '
        'TLO_LBL_Zeilen
        '
        Me.TLO_LBL_Zeilen.ControlText = ""
        Me.TLO_LBL_Zeilen.Font = New System.Drawing.Font("Segoe UI", 12.0!, System.Drawing.FontStyle.Regular, System.Drawing.GraphicsUnit.Pixel)
        Me.TLO_LBL_Zeilen.LayoutName = "X=1;Y=2"
        Me.TLO_LBL_Zeilen.Location = New System.Drawing.Point(0, 20)
        Me.TLO_LBL_Zeilen.Name = "TLO_LBL_Zeilen"
        Me.TLO_LBL_Zeilen.Size = New System.Drawing.Size(80, 20)
        Me.TLO_LBL_Zeilen.ToolTipText = "TLO_UD_Zeilen"
        Me.TLO_LBL_Zeilen.DefaultSize = New System.Drawing.Size(80, 20)
        Me.TLO_LBL_Zeilen.TabIndex = 15
        Me.TLO_LBL_Zeilen.Tag = ""
        Me.TLO_LBL_Zeilen.Text = "Zeilen normal:"
        Me.TLO_LBL_Zeilen.TextAlign = System.Drawing.ContentAlignment.TopRight
        '
        'TLO_LBL_U_VC
        '
        Me.TLO_LBL_U_VC.ControlText = ""
        Me.TLO_LBL_U_VC.Font = New System.Drawing.Font("Segoe UI", 12.0!, System.Drawing.FontStyle.Regular, System.Drawing.GraphicsUnit.Pixel)
        Me.TLO_LBL_U_VC.LayoutName = "X=1;Y=6"
        Me.TLO_LBL_U_VC.Location = New System.Drawing.Point(0, 100)
        Me.TLO_LBL_U_VC.Name = "TLO_LBL_U_VC"
        Me.TLO_LBL_U_VC.Size = New System.Drawing.Size(80, 20)
        Me.TLO_LBL_U_VC.ToolTipText = "TLO_LST_U_VC"
        Me.TLO_LBL_U_VC.DefaultSize = New System.Drawing.Size(80, 20)
        Me.TLO_LBL_U_VC.TabIndex = 16
        Me.TLO_LBL_U_VC.Tag = ""
        Me.TLO_LBL_U_VC.Text = "Einheit Schnittgeschwindigkeit:"
        Me.TLO_LBL_U_VC.TextAlign = System.Drawing.ContentAlignment.TopRight
        '
        'TLO_LBL_U_SD
        '
        Me.TLO_LBL_U_SD.ControlText = ""
        Me.TLO_LBL_U_SD.Font = New System.Drawing.Font("Segoe UI", 12.0!, System.Drawing.FontStyle.Regular, System.Drawing.GraphicsUnit.Pixel)
        Me.TLO_LBL_U_SD.LayoutName = "X=1;Y=7"
        Me.TLO_LBL_U_SD.Location = New System.Drawing.Point(0, 120)
        Me.TLO_LBL_U_SD.Name = "TLO_LBL_U_SD"
        Me.TLO_LBL_U_SD.Size = New System.Drawing.Size(80, 20)
        Me.TLO_LBL_U_SD.ToolTipText = "TLO_LST_U_SD"
        Me.TLO_LBL_U_SD.DefaultSize = New System.Drawing.Size(80, 20)
        Me.TLO_LBL_U_SD.TabIndex = 17
        Me.TLO_LBL_U_SD.Tag = ""
        Me.TLO_LBL_U_SD.Text = "Einheit Spandicke:"
        Me.TLO_LBL_U_SD.TextAlign = System.Drawing.ContentAlignment.TopRight
        '
        'TLO_UD_Zeilen_Min
        '
        Me.TLO_UD_Zeilen_Min.Auto = False
        Me.TLO_UD_Zeilen_Min.BackColor = System.Drawing.Color.White
        Me.TLO_UD_Zeilen_Min.ControlText = ""
        Me.TLO_UD_Zeilen_Min.Def = 5.0R
        Me.TLO_UD_Zeilen_Min.Inc = -1.0R
        Me.TLO_UD_Zeilen_Min.LayoutName = "X=2;Y=4;Align=L"
        Me.TLO_UD_Zeilen_Min.Location = New System.Drawing.Point(80, 60)
        Me.TLO_UD_Zeilen_Min.Margin = New System.Windows.Forms.Padding(5)
        Me.TLO_UD_Zeilen_Min.Max = 1000.0R
        Me.TLO_UD_Zeilen_Min.Min = 1.0R
        Me.TLO_UD_Zeilen_Min.Name = "TLO_UD_Zeilen_Min"
        Me.TLO_UD_Zeilen_Min.OPS = ""
        Me.TLO_UD_Zeilen_Min.Size = New System.Drawing.Size(80, 20)
        Me.TLO_UD_Zeilen_Min.ToolTipText = "TLO_UD_Zeilen_Min"
        Me.TLO_UD_Zeilen_Min.Stellen = -1
        Me.TLO_UD_Zeilen_Min.Steps = True
        Me.TLO_UD_Zeilen_Min.DefaultSize = New System.Drawing.Size(80, 20)
        Me.TLO_UD_Zeilen_Min.TabIndex = 18
        Me.TLO_UD_Zeilen_Min.Tag = ""
        Me.TLO_UD_Zeilen_Min.Unit = Global.Calleza.Unit2.[Integer]
        '
        'TLO_LBL_Zeilen_Min
        '
        Me.TLO_LBL_Zeilen_Min.ControlText = ""
        Me.TLO_LBL_Zeilen_Min.Font = New System.Drawing.Font("Segoe UI", 12.0!, System.Drawing.FontStyle.Regular, System.Drawing.GraphicsUnit.Pixel)
        Me.TLO_LBL_Zeilen_Min.LayoutName = "X=1;Y=4"
        Me.TLO_LBL_Zeilen_Min.Location = New System.Drawing.Point(0, 60)
        Me.TLO_LBL_Zeilen_Min.Name = "TLO_LBL_Zeilen_Min"
        Me.TLO_LBL_Zeilen_Min.Size = New System.Drawing.Size(80, 20)
        Me.TLO_LBL_Zeilen_Min.ToolTipText = "TLO_UD_Zeilen_Min"
        Me.TLO_LBL_Zeilen_Min.DefaultSize = New System.Drawing.Size(80, 20)
        Me.TLO_LBL_Zeilen_Min.TabIndex = 19
        Me.TLO_LBL_Zeilen_Min.Tag = ""
        Me.TLO_LBL_Zeilen_Min.Text = "Zeilen verkleinert:"
        Me.TLO_LBL_Zeilen_Min.TextAlign = System.Drawing.ContentAlignment.TopRight
        '
        'ToolListDialog
        '
        Me.AutoScaleMode = System.Windows.Forms.AutoScaleMode.None
        Me.ClientSize = New System.Drawing.Size(161, 180)
        Me.Controls.Add(Me.TLO_LBL_Zeilen_Min)
        Me.Controls.Add(Me.TLO_UD_Zeilen_Min)
        Me.Controls.Add(Me.TLO_LBL_U_SD)
        Me.Controls.Add(Me.TLO_LBL_U_VC)
        Me.Controls.Add(Me.TLO_LBL_Zeilen)
        Me.Controls.Add(Me.TLO_LBL_Path)
        Me.Controls.Add(Me.TLO_BTN_OK)
        Me.Controls.Add(Me.TLO_LST_U_SD)
        Me.Controls.Add(Me.TLO_LST_U_VC)
        Me.Controls.Add(Me.TLO_CHK_Autohide)
        Me.Controls.Add(Me.TLO_CHK_Display_Units)
        Me.Controls.Add(Me.TLO_UD_Zeilen)
        Me.Controls.Add(Me.TLO_EDT_Path)
        Me.Name = "dlg_TLO"
        Me.ST = "dlg_TLO"
        Me.StartPosition = System.Windows.Forms.FormStartPosition.CenterParent
        Me.Text = "dlg_TLE"
        Me.TopMost = True
        CType(Me.TLO_BTN_OK, System.ComponentModel.ISupportInitialize).EndInit()
        Me.ResumeLayout(False)

    End Sub
    Friend WithEvents TLO_EDT_Path As Calleza.CellEditor
    Friend WithEvents TLO_UD_Zeilen As Calleza.NumericUpDownControl
    Friend WithEvents TLO_CHK_Display_Units As Calleza.ImageCheckBox
    Friend WithEvents TLO_CHK_Autohide As Calleza.ImageCheckBox
    Friend WithEvents TLO_LST_U_VC As Calleza.DropDown2
    Friend WithEvents TLO_LST_U_SD As Calleza.DropDown2
    Friend WithEvents TLO_BTN_OK As Calleza.PictureButton
    Friend WithEvents TLO_LBL_Path As Calleza.LabelControl
    Friend WithEvents TLO_LBL_Zeilen As Calleza.LabelControl
    Friend WithEvents TLO_LBL_U_VC As Calleza.LabelControl
    Friend WithEvents TLO_LBL_U_SD As Calleza.LabelControl
    Friend WithEvents TLO_UD_Zeilen_Min As Calleza.NumericUpDownControl
    Friend WithEvents TLO_LBL_Zeilen_Min As Calleza.LabelControl

End Class
End Namespace
