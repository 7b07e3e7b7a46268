Namespace Calleza
<Global.Microsoft.VisualBasic.CompilerServices.DesignerGenerated()> _
Partial Class dlg_Dowel
    Inherits Calleza.DialogBase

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
        Me.DW_LST_Preset = New Calleza.DropDown2()
        Me.DW_PNL_1 = New Calleza.LayoutPanel()
        Me.DW_CT_Info = New Calleza.LinkedTextView()
        Me.DW_UD_Order_Pocket = New Calleza.NumericUpDownControl()
        Me.DW_LBL_Order_Pocket = New Calleza.LabelControl()
        Me.DW_UD_Order_Side = New Calleza.NumericUpDownControl()
        Me.DW_LBL_Order_Side = New Calleza.LabelControl()
        Me.DW_UD_Order_Top = New Calleza.NumericUpDownControl()
        Me.DW_LBL_Order_Top = New Calleza.LabelControl()
        Me.DW_BTN_OK = New Calleza.PictureButton()
        Me.DW_CHK_Tool_Top = New Calleza.ImageCheckBox()
        Me.DW_CHK_Tool_Side = New Calleza.ImageCheckBox()
        Me.DW_CHK_Tool_Pocket = New Calleza.ImageCheckBox()
        Me.DW_LST_Tool_Pocket = New Calleza.DropDown2()
        Me.DW_LST_Tool_Side = New Calleza.DropDown2()
        Me.DW_LST_Tool_Top = New Calleza.DropDown2()
        Me.DW_BTN_Delete = New Calleza.PictureButton()
        Me.DW_UD_Line_Length = New Calleza.NumericUpDownControl()
        Me.DW_LBL_Line_Length = New Calleza.LabelControl()
        Me.DW_UD_Stack = New Calleza.NumericUpDownControl()
        Me.DW_LBL_Stack = New Calleza.LabelControl()
        Me.DW_UD_M_Thickness = New Calleza.NumericUpDownControl()
        Me.DW_LBL_M_Thickness = New Calleza.LabelControl()
        Me.DW_UD_Width = New Calleza.NumericUpDownControl()
        Me.DW_LBL_Width = New Calleza.LabelControl()
        Me.DW_UD_Depth = New Calleza.NumericUpDownControl()
        Me.DW_LBL_Depth = New Calleza.LabelControl()
        Me.DW_UD_D_Base = New Calleza.NumericUpDownControl()
        Me.HiddenUpDown = New Calleza.NumericUpDownControl()
        Me.DW_LBL_D_Base = New Calleza.LabelControl()
        Me.DW_LBL_Preset = New Calleza.LabelControl()
        Me.DW_PNL_1.SuspendLayout()
        CType(Me.DW_BTN_OK, System.ComponentModel.ISupportInitialize).BeginInit()
        CType(Me.DW_BTN_Delete, System.ComponentModel.ISupportInitialize).BeginInit()
        Me.SuspendLayout()
        '
        'DW_LST_Preset
        '
        Me.DW_LST_Preset.BackColor = System.Drawing.Color.White
        Me.DW_LST_Preset.ControlText = "Preset"
        Me.DW_LST_Preset.Font = New System.Drawing.Font("Segoe UI", 12.0!, System.Drawing.FontStyle.Regular, System.Drawing.GraphicsUnit.Pixel)
        Me.DW_LST_Preset.ForeColor = System.Drawing.Color.Black
        Me.DW_LST_Preset.Items = ""
        Me.DW_LST_Preset.Location = New System.Drawing.Point(100, 0)
        Me.DW_LST_Preset.LayoutName = "X=3;Y=1;Save"
        Me.DW_LST_Preset.Name = "DW_LST_Preset"
        Me.DW_LST_Preset.Size = New System.Drawing.Size(80, 20)
        Me.DW_LST_Preset.ToolTipText = "DW_LST_Preset"
        Me.DW_LST_Preset.DefaultSize = New System.Drawing.Size(80, 20)
        Me.DW_LST_Preset.TabIndex = 0
        Me.DW_LST_Preset.Tag = ""
        Me.DW_LST_Preset.DropType = Calleza.DataDialogType.Normal
        '
        'DW_PNL_1
        '
        Me.DW_PNL_1.Controls.Add(Me.DW_CT_Info)
        Me.DW_PNL_1.Controls.Add(Me.DW_UD_Order_Pocket)
        Me.DW_PNL_1.Controls.Add(Me.DW_LBL_Order_Pocket)
        Me.DW_PNL_1.Controls.Add(Me.DW_UD_Order_Side)
        Me.DW_PNL_1.Controls.Add(Me.DW_LBL_Order_Side)
        Me.DW_PNL_1.Controls.Add(Me.DW_UD_Order_Top)
        Me.DW_PNL_1.Controls.Add(Me.DW_LBL_Order_Top)
        Me.DW_PNL_1.Controls.Add(Me.DW_BTN_OK)
        Me.DW_PNL_1.Controls.Add(Me.DW_CHK_Tool_Top)
        Me.DW_PNL_1.Controls.Add(Me.DW_CHK_Tool_Side)
        Me.DW_PNL_1.Controls.Add(Me.DW_CHK_Tool_Pocket)
        Me.DW_PNL_1.Controls.Add(Me.DW_LST_Tool_Pocket)
        Me.DW_PNL_1.Controls.Add(Me.DW_LST_Tool_Side)
        Me.DW_PNL_1.Controls.Add(Me.DW_LST_Tool_Top)
        Me.DW_PNL_1.Controls.Add(Me.DW_BTN_Delete)
        Me.DW_PNL_1.Controls.Add(Me.DW_UD_Line_Length)
        Me.DW_PNL_1.Controls.Add(Me.DW_LBL_Line_Length)
        Me.DW_PNL_1.Controls.Add(Me.DW_UD_Stack)
        Me.DW_PNL_1.Controls.Add(Me.DW_LBL_Stack)
        Me.DW_PNL_1.Controls.Add(Me.DW_UD_M_Thickness)
        Me.DW_PNL_1.Controls.Add(Me.DW_LBL_M_Thickness)
        Me.DW_PNL_1.Controls.Add(Me.DW_UD_Width)
        Me.DW_PNL_1.Controls.Add(Me.DW_LBL_Width)
        Me.DW_PNL_1.Controls.Add(Me.DW_UD_Depth)
        Me.DW_PNL_1.Controls.Add(Me.DW_LBL_Depth)
        Me.DW_PNL_1.Controls.Add(Me.DW_UD_D_Base)
        Me.DW_PNL_1.Controls.Add(Me.HiddenUpDown)
        Me.DW_PNL_1.Controls.Add(Me.DW_LBL_D_Base)
        Me.DW_PNL_1.Controls.Add(Me.DW_LBL_Preset)
        Me.DW_PNL_1.Controls.Add(Me.DW_LST_Preset)
        Me.DW_PNL_1.Location = New System.Drawing.Point(0, 0)
        Me.DW_PNL_1.LayoutName = ""
        Me.DW_PNL_1.Name = "DW_PNL_1"
        Me.DW_PNL_1.Size = New System.Drawing.Size(469, 335)
        Me.DW_PNL_1.TabIndex = 1
        '
        'DW_CT_Info
        '
        Me.DW_CT_Info.ControlText = ""
        Me.DW_CT_Info.Location = New System.Drawing.Point(186, 0)
        Me.DW_CT_Info.LayoutName = "X=4;Y=1;H=17"
        Me.DW_CT_Info.Name = "DW_CT_Info"
        Me.DW_CT_Info.Scrollbars = False
        Me.DW_CT_Info.Size = New System.Drawing.Size(275, 210)
        Me.DW_CT_Info.ToolTipText = ""
        Me.DW_CT_Info.DefaultSize = New System.Drawing.Size(600, 200)
        Me.DW_CT_Info.T_Refresh = Nothing
        Me.DW_CT_Info.TabIndex = 38
        '
        'DW_UD_Order_Pocket
        '
        Me.DW_UD_Order_Pocket.Auto = False
        Me.DW_UD_Order_Pocket.BackColor = System.Drawing.Color.White
        Me.DW_UD_Order_Pocket.ControlText = ""
        Me.DW_UD_Order_Pocket.Custom_Format = ""
        Me.DW_UD_Order_Pocket.Def = 10.0R
        Me.DW_UD_Order_Pocket.Inc = -1.0R
        Me.DW_UD_Order_Pocket.Location = New System.Drawing.Point(100, 239)
        Me.DW_UD_Order_Pocket.LayoutName = "X=3;Y=15"
        Me.DW_UD_Order_Pocket.Margin = New System.Windows.Forms.Padding(5)
        Me.DW_UD_Order_Pocket.Max = 10000.0R
        Me.DW_UD_Order_Pocket.Min = -10000.0R
        Me.DW_UD_Order_Pocket.Name = "DW_UD_Order_Pocket"
        Me.DW_UD_Order_Pocket.OPS = ""
        Me.DW_UD_Order_Pocket.Size = New System.Drawing.Size(80, 20)
        Me.DW_UD_Order_Pocket.ToolTipText = "DW_UD_Order"
        Me.DW_UD_Order_Pocket.Stellen = -1
        Me.DW_UD_Order_Pocket.Steps = False
        Me.DW_UD_Order_Pocket.DefaultSize = New System.Drawing.Size(80, 20)
        Me.DW_UD_Order_Pocket.TabIndex = 3309
        Me.DW_UD_Order_Pocket.Tag = ""
        Me.DW_UD_Order_Pocket.Unit = Calleza.Unit2.[Integer]
        '
        'DW_LBL_Order_Pocket
        '
        Me.DW_LBL_Order_Pocket.ControlText = ""
        Me.DW_LBL_Order_Pocket.Font = New System.Drawing.Font("Segoe UI", 12.0!, System.Drawing.FontStyle.Regular, System.Drawing.GraphicsUnit.Pixel)
        Me.DW_LBL_Order_Pocket.ForeColor = System.Drawing.Color.Black
        Me.DW_LBL_Order_Pocket.Location = New System.Drawing.Point(0, 239)
        Me.DW_LBL_Order_Pocket.LayoutName = "X=1;Y=15;L=2"
        Me.DW_LBL_Order_Pocket.Name = "DW_LBL_Order_Pocket"
        Me.DW_LBL_Order_Pocket.Size = New System.Drawing.Size(100, 20)
        Me.DW_LBL_Order_Pocket.ToolTipText = "DW_UD_Order"
        Me.DW_LBL_Order_Pocket.DefaultSize = New System.Drawing.Size(100, 20)
        Me.DW_LBL_Order_Pocket.TabIndex = 36
        Me.DW_LBL_Order_Pocket.Tag = ""
        Me.DW_LBL_Order_Pocket.Text = "Reihenfolge:"
        Me.DW_LBL_Order_Pocket.TextAlign = System.Drawing.ContentAlignment.TopRight
        '
        'DW_UD_Order_Side
        '
        Me.DW_UD_Order_Side.Auto = False
        Me.DW_UD_Order_Side.BackColor = System.Drawing.Color.White
        Me.DW_UD_Order_Side.ControlText = ""
        Me.DW_UD_Order_Side.Custom_Format = ""
        Me.DW_UD_Order_Side.Def = 20.0R
        Me.DW_UD_Order_Side.Inc = -1.0R
        Me.DW_UD_Order_Side.Location = New System.Drawing.Point(100, 200)
        Me.DW_UD_Order_Side.LayoutName = "X=3;Y=13"
        Me.DW_UD_Order_Side.Margin = New System.Windows.Forms.Padding(5)
        Me.DW_UD_Order_Side.Max = 10000.0R
        Me.DW_UD_Order_Side.Min = -10000.0R
        Me.DW_UD_Order_Side.Name = "DW_UD_Order_Side"
        Me.DW_UD_Order_Side.OPS = ""
        Me.DW_UD_Order_Side.Size = New System.Drawing.Size(80, 20)
        Me.DW_UD_Order_Side.ToolTipText = "DW_UD_Order"
        Me.DW_UD_Order_Side.Stellen = -1
        Me.DW_UD_Order_Side.Steps = False
        Me.DW_UD_Order_Side.DefaultSize = New System.Drawing.Size(80, 20)
        Me.DW_UD_Order_Side.TabIndex = 3308
        Me.DW_UD_Order_Side.Tag = ""
        Me.DW_UD_Order_Side.Unit = Calleza.Unit2.[Integer]
        '
        'DW_LBL_Order_Side
        '
        Me.DW_LBL_Order_Side.ControlText = ""
        Me.DW_LBL_Order_Side.Font = New System.Drawing.Font("Segoe UI", 12.0!, System.Drawing.FontStyle.Regular, System.Drawing.GraphicsUnit.Pixel)
        Me.DW_LBL_Order_Side.ForeColor = System.Drawing.Color.Black
        Me.DW_LBL_Order_Side.Location = New System.Drawing.Point(0, 200)
        Me.DW_LBL_Order_Side.LayoutName = "X=1;Y=13;L=2"
        Me.DW_LBL_Order_Side.Name = "DW_LBL_Order_Side"
        Me.DW_LBL_Order_Side.Size = New System.Drawing.Size(100, 20)
        Me.DW_LBL_Order_Side.ToolTipText = "DW_UD_Order"
        Me.DW_LBL_Order_Side.DefaultSize = New System.Drawing.Size(100, 20)
        Me.DW_LBL_Order_Side.TabIndex = 34
        Me.DW_LBL_Order_Side.Tag = ""
        Me.DW_LBL_Order_Side.Text = "Reihenfolge:"
        Me.DW_LBL_Order_Side.TextAlign = System.Drawing.ContentAlignment.TopRight
        '
        'DW_UD_Order_Top
        '
        Me.DW_UD_Order_Top.Auto = True
        Me.DW_UD_Order_Top.BackColor = System.Drawing.Color.White
        Me.DW_UD_Order_Top.ControlText = ""
        Me.DW_UD_Order_Top.Custom_Format = ""
        Me.DW_UD_Order_Top.Def = 30.0R
        Me.DW_UD_Order_Top.Inc = -1.0R
        Me.DW_UD_Order_Top.Location = New System.Drawing.Point(100, 160)
        Me.DW_UD_Order_Top.LayoutName = "X=3;Y=11"
        Me.DW_UD_Order_Top.Margin = New System.Windows.Forms.Padding(5)
        Me.DW_UD_Order_Top.Max = 3.4028230607370965E+38R
        Me.DW_UD_Order_Top.Min = -10000.0R
        Me.DW_UD_Order_Top.Name = "DW_UD_Order_Top"
        Me.DW_UD_Order_Top.OPS = ""
        Me.DW_UD_Order_Top.Size = New System.Drawing.Size(80, 20)
        Me.DW_UD_Order_Top.ToolTipText = "DW_UD_Order"
        Me.DW_UD_Order_Top.Stellen = -1
        Me.DW_UD_Order_Top.Steps = False
        Me.DW_UD_Order_Top.DefaultSize = New System.Drawing.Size(80, 20)
        Me.DW_UD_Order_Top.TabIndex = 3307
        Me.DW_UD_Order_Top.Tag = ""
        Me.DW_UD_Order_Top.Unit = Calleza.Unit2.[Integer]
        '
        'DW_LBL_Order_Top
        '
        Me.DW_LBL_Order_Top.ControlText = ""
        Me.DW_LBL_Order_Top.Font = New System.Drawing.Font("Segoe UI", 12.0!, System.Drawing.FontStyle.Regular, System.Drawing.GraphicsUnit.Pixel)
        Me.DW_LBL_Order_Top.ForeColor = System.Drawing.Color.Black
        Me.DW_LBL_Order_Top.Location = New System.Drawing.Point(0, 160)
        Me.DW_LBL_Order_Top.LayoutName = "X=1;Y=11;L=2"
        Me.DW_LBL_Order_Top.Name = "DW_LBL_Order_Top"
        Me.DW_LBL_Order_Top.Size = New System.Drawing.Size(100, 20)
        Me.DW_LBL_Order_Top.ToolTipText = "DW_UD_Order"
        Me.DW_LBL_Order_Top.DefaultSize = New System.Drawing.Size(100, 20)
        Me.DW_LBL_Order_Top.TabIndex = 32
        Me.DW_LBL_Order_Top.Tag = ""
        Me.DW_LBL_Order_Top.Text = "Reihenfolge:"
        Me.DW_LBL_Order_Top.TextAlign = System.Drawing.ContentAlignment.TopRight
        '
        'DW_BTN_OK
        '
        Me.DW_BTN_OK.PictureSpec = "Yes"
        Me.DW_BTN_OK.Align = Calleza.Alignment2.Center2
        Me.DW_BTN_OK.ControlText = "OK"
        Me.DW_BTN_OK.Font = New System.Drawing.Font("Segoe UI", 12.0!, System.Drawing.FontStyle.Regular, System.Drawing.GraphicsUnit.Pixel)
        Me.DW_BTN_OK.Location = New System.Drawing.Point(3, 298)
        Me.DW_BTN_OK.LayoutName = "X=1;Y=17;L=3"
        Me.DW_BTN_OK.Name = "DW_BTN_OK"
        Me.DW_BTN_OK.Size = New System.Drawing.Size(140, 30)
        Me.DW_BTN_OK.ToolTipText = "OK"
        Me.DW_BTN_OK.DefaultSize = New System.Drawing.Size(140, 30)
        Me.DW_BTN_OK.TabIndex = 31
        Me.DW_BTN_OK.TabStop = False
        Me.DW_BTN_OK.Tag = ""
        '
        'DW_CHK_Tool_Top
        '
        Me.DW_CHK_Tool_Top.BackColor = System.Drawing.Color.White
        Me.DW_CHK_Tool_Top.ControlText = ""
        Me.DW_CHK_Tool_Top.DefaultValue = True
        Me.DW_CHK_Tool_Top.ForeColor = System.Drawing.Color.Black
        Me.DW_CHK_Tool_Top.Location = New System.Drawing.Point(3, 137)
        Me.DW_CHK_Tool_Top.LayoutName = "X=1;Y=10;L=2;Align=L"
        Me.DW_CHK_Tool_Top.Name = "DW_CHK_Tool_Top"
        Me.DW_CHK_Tool_Top.Size = New System.Drawing.Size(97, 23)
        Me.DW_CHK_Tool_Top.ToolTipText = "DW_LST_Tool_Top"
        Me.DW_CHK_Tool_Top.DefaultSize = New System.Drawing.Size(100, 20)
        Me.DW_CHK_Tool_Top.TabIndex = 30
        '
        'DW_CHK_Tool_Side
        '
        Me.DW_CHK_Tool_Side.BackColor = System.Drawing.Color.White
        Me.DW_CHK_Tool_Side.ControlText = ""
        Me.DW_CHK_Tool_Side.DefaultValue = True
        Me.DW_CHK_Tool_Side.ForeColor = System.Drawing.Color.Black
        Me.DW_CHK_Tool_Side.Location = New System.Drawing.Point(3, 177)
        Me.DW_CHK_Tool_Side.LayoutName = "X=1;Y=12;L=2;Align=L"
        Me.DW_CHK_Tool_Side.Name = "DW_CHK_Tool_Side"
        Me.DW_CHK_Tool_Side.Size = New System.Drawing.Size(97, 23)
        Me.DW_CHK_Tool_Side.ToolTipText = "DW_LST_Tool_Side"
        Me.DW_CHK_Tool_Side.DefaultSize = New System.Drawing.Size(100, 20)
        Me.DW_CHK_Tool_Side.TabIndex = 29
        '
        'DW_CHK_Tool_Pocket
        '
        Me.DW_CHK_Tool_Pocket.BackColor = System.Drawing.Color.White
        Me.DW_CHK_Tool_Pocket.ControlText = ""
        Me.DW_CHK_Tool_Pocket.DefaultValue = False
        Me.DW_CHK_Tool_Pocket.ForeColor = System.Drawing.Color.Black
        Me.DW_CHK_Tool_Pocket.Location = New System.Drawing.Point(3, 216)
        Me.DW_CHK_Tool_Pocket.LayoutName = "X=1;Y=14;L=2;Align=L"
        Me.DW_CHK_Tool_Pocket.Name = "DW_CHK_Tool_Pocket"
        Me.DW_CHK_Tool_Pocket.Size = New System.Drawing.Size(97, 23)
        Me.DW_CHK_Tool_Pocket.ToolTipText = "DW_LST_Tool_Pocket"
        Me.DW_CHK_Tool_Pocket.DefaultSize = New System.Drawing.Size(100, 20)
        Me.DW_CHK_Tool_Pocket.TabIndex = 2
        '
        'DW_LST_Tool_Pocket
        '
        Me.DW_LST_Tool_Pocket.AllowDrop = True
        Me.DW_LST_Tool_Pocket.BackColor = System.Drawing.Color.White
        Me.DW_LST_Tool_Pocket.ControlText = ""
        Me.DW_LST_Tool_Pocket.Font = New System.Drawing.Font("Segoe UI", 12.0!, System.Drawing.FontStyle.Regular, System.Drawing.GraphicsUnit.Pixel)
        Me.DW_LST_Tool_Pocket.ForeColor = System.Drawing.Color.Black
        Me.DW_LST_Tool_Pocket.Items = ""
        Me.DW_LST_Tool_Pocket.Location = New System.Drawing.Point(100, 219)
        Me.DW_LST_Tool_Pocket.LayoutName = "X=3;Y=14"
        Me.DW_LST_Tool_Pocket.Name = "DW_LST_Tool_Pocket"
        Me.DW_LST_Tool_Pocket.Size = New System.Drawing.Size(80, 20)
        Me.DW_LST_Tool_Pocket.ToolTipText = "DW_LST_Tool_Pocket"
        Me.DW_LST_Tool_Pocket.DefaultSize = New System.Drawing.Size(80, 20)
        Me.DW_LST_Tool_Pocket.TabIndex = 28
        Me.DW_LST_Tool_Pocket.Tag = ""
        Me.DW_LST_Tool_Pocket.DropType = Calleza.DataDialogType.Tools_Empty
        '
        'DW_LST_Tool_Side
        '
        Me.DW_LST_Tool_Side.AllowDrop = True
        Me.DW_LST_Tool_Side.BackColor = System.Drawing.Color.White
        Me.DW_LST_Tool_Side.ControlText = ""
        Me.DW_LST_Tool_Side.Font = New System.Drawing.Font("Segoe UI", 12.0!, System.Drawing.FontStyle.Regular, System.Drawing.GraphicsUnit.Pixel)
        Me.DW_LST_Tool_Side.ForeColor = System.Drawing.Color.Black
        Me.DW_LST_Tool_Side.Items = ""
        Me.DW_LST_Tool_Side.Location = New System.Drawing.Point(100, 180)
        Me.DW_LST_Tool_Side.LayoutName = "X=3;Y=12"
        Me.DW_LST_Tool_Side.Name = "DW_LST_Tool_Side"
        Me.DW_LST_Tool_Side.Size = New System.Drawing.Size(80, 20)
        Me.DW_LST_Tool_Side.ToolTipText = "DW_LST_Tool_Side"
        Me.DW_LST_Tool_Side.DefaultSize = New System.Drawing.Size(80, 20)
        Me.DW_LST_Tool_Side.TabIndex = 26
        Me.DW_LST_Tool_Side.Tag = ""
        Me.DW_LST_Tool_Side.DropType = Calleza.DataDialogType.Tools_Empty
        '
        'DW_LST_Tool_Top
        '
        Me.DW_LST_Tool_Top.AllowDrop = True
        Me.DW_LST_Tool_Top.BackColor = System.Drawing.Color.White
        Me.DW_LST_Tool_Top.ControlText = ""
        Me.DW_LST_Tool_Top.Font = New System.Drawing.Font("Segoe UI", 12.0!, System.Drawing.FontStyle.Regular, System.Drawing.GraphicsUnit.Pixel)
        Me.DW_LST_Tool_Top.ForeColor = System.Drawing.Color.Black
        Me.DW_LST_Tool_Top.Items = ""
        Me.DW_LST_Tool_Top.Location = New System.Drawing.Point(100, 140)
        Me.DW_LST_Tool_Top.LayoutName = "X=3;Y=10"
        Me.DW_LST_Tool_Top.Name = "DW_LST_Tool_Top"
        Me.DW_LST_Tool_Top.Size = New System.Drawing.Size(80, 20)
        Me.DW_LST_Tool_Top.ToolTipText = "DW_LST_Tool_Top"
        Me.DW_LST_Tool_Top.DefaultSize = New System.Drawing.Size(80, 20)
        Me.DW_LST_Tool_Top.TabIndex = 24
        Me.DW_LST_Tool_Top.Tag = ""
        Me.DW_LST_Tool_Top.DropType = Calleza.DataDialogType.Tools_Empty
        '
        'DW_BTN_Delete
        '
        Me.DW_BTN_Delete.PictureSpec = "No"
        Me.DW_BTN_Delete.Align = Calleza.Alignment2.Center2
        Me.DW_BTN_Delete.ControlText = "Delete"
        Me.DW_BTN_Delete.Font = New System.Drawing.Font("Segoe UI", 12.0!, System.Drawing.FontStyle.Regular, System.Drawing.GraphicsUnit.Pixel)
        Me.DW_BTN_Delete.Location = New System.Drawing.Point(3, 268)
        Me.DW_BTN_Delete.LayoutName = "X=1;Y=16;L=3"
        Me.DW_BTN_Delete.Name = "DW_BTN_Delete"
        Me.DW_BTN_Delete.Size = New System.Drawing.Size(140, 30)
        Me.DW_BTN_Delete.ToolTipText = "DW_BTN_Delete"
        Me.DW_BTN_Delete.DefaultSize = New System.Drawing.Size(140, 30)
        Me.DW_BTN_Delete.TabIndex = 18
        Me.DW_BTN_Delete.TabStop = False
        Me.DW_BTN_Delete.Tag = ""
        '
        'DW_UD_Line_Length
        '
        Me.DW_UD_Line_Length.Auto = False
        Me.DW_UD_Line_Length.BackColor = System.Drawing.Color.White
        Me.DW_UD_Line_Length.ControlText = "Preview"
        Me.DW_UD_Line_Length.Custom_Format = ""
        Me.DW_UD_Line_Length.Def = 10.0R
        Me.DW_UD_Line_Length.Inc = -1.0R
        Me.DW_UD_Line_Length.Location = New System.Drawing.Point(100, 120)
        Me.DW_UD_Line_Length.LayoutName = "X=3;Y=8"
        Me.DW_UD_Line_Length.Margin = New System.Windows.Forms.Padding(5)
        Me.DW_UD_Line_Length.Max = 100.0R
        Me.DW_UD_Line_Length.Min = 1.0R
        Me.DW_UD_Line_Length.Name = "DW_UD_Line_Length"
        Me.DW_UD_Line_Length.OPS = ""
        Me.DW_UD_Line_Length.Size = New System.Drawing.Size(80, 20)
        Me.DW_UD_Line_Length.ToolTipText = "DW_UD_Line_Length"
        Me.DW_UD_Line_Length.Stellen = -1
        Me.DW_UD_Line_Length.Steps = False
        Me.DW_UD_Line_Length.DefaultSize = New System.Drawing.Size(80, 20)
        Me.DW_UD_Line_Length.TabIndex = 3306
        Me.DW_UD_Line_Length.Tag = ""
        Me.DW_UD_Line_Length.Unit = Calleza.Unit2.Length
        '
        'DW_LBL_Line_Length
        '
        Me.DW_LBL_Line_Length.ControlText = ""
        Me.DW_LBL_Line_Length.Font = New System.Drawing.Font("Segoe UI", 12.0!, System.Drawing.FontStyle.Regular, System.Drawing.GraphicsUnit.Pixel)
        Me.DW_LBL_Line_Length.ForeColor = System.Drawing.Color.Black
        Me.DW_LBL_Line_Length.Location = New System.Drawing.Point(0, 120)
        Me.DW_LBL_Line_Length.LayoutName = "X=1;Y=8;L=2"
        Me.DW_LBL_Line_Length.Name = "DW_LBL_Line_Length"
        Me.DW_LBL_Line_Length.Size = New System.Drawing.Size(100, 20)
        Me.DW_LBL_Line_Length.ToolTipText = "DW_UD_Line_Length"
        Me.DW_LBL_Line_Length.DefaultSize = New System.Drawing.Size(100, 20)
        Me.DW_LBL_Line_Length.TabIndex = 16
        Me.DW_LBL_Line_Length.Tag = ""
        Me.DW_LBL_Line_Length.Text = "Markierungen:"
        Me.DW_LBL_Line_Length.TextAlign = System.Drawing.ContentAlignment.TopRight
        '
        'DW_UD_Stack
        '
        Me.DW_UD_Stack.Auto = False
        Me.DW_UD_Stack.BackColor = System.Drawing.Color.White
        Me.DW_UD_Stack.ControlText = ""
        Me.DW_UD_Stack.Custom_Format = ""
        Me.DW_UD_Stack.Def = 1.0R
        Me.DW_UD_Stack.Inc = -1.0R
        Me.DW_UD_Stack.Location = New System.Drawing.Point(100, 100)
        Me.DW_UD_Stack.LayoutName = "X=3;Y=7"
        Me.DW_UD_Stack.Margin = New System.Windows.Forms.Padding(5)
        Me.DW_UD_Stack.Max = 3.0R
        Me.DW_UD_Stack.Min = 1.0R
        Me.DW_UD_Stack.Name = "DW_UD_Stack"
        Me.DW_UD_Stack.OPS = ""
        Me.DW_UD_Stack.Size = New System.Drawing.Size(80, 20)
        Me.DW_UD_Stack.ToolTipText = "DW_UD_Stack"
        Me.DW_UD_Stack.Stellen = -1
        Me.DW_UD_Stack.Steps = False
        Me.DW_UD_Stack.DefaultSize = New System.Drawing.Size(80, 20)
        Me.DW_UD_Stack.TabIndex = 3305
        Me.DW_UD_Stack.Tag = ""
        Me.DW_UD_Stack.Unit = Calleza.Unit2.Int_Faktor
        '
        'DW_LBL_Stack
        '
        Me.DW_LBL_Stack.ControlText = ""
        Me.DW_LBL_Stack.Font = New System.Drawing.Font("Segoe UI", 12.0!, System.Drawing.FontStyle.Regular, System.Drawing.GraphicsUnit.Pixel)
        Me.DW_LBL_Stack.ForeColor = System.Drawing.Color.Black
        Me.DW_LBL_Stack.Location = New System.Drawing.Point(0, 100)
        Me.DW_LBL_Stack.LayoutName = "X=1;Y=7;L=2"
        Me.DW_LBL_Stack.Name = "DW_LBL_Stack"
        Me.DW_LBL_Stack.Size = New System.Drawing.Size(100, 20)
        Me.DW_LBL_Stack.ToolTipText = "DW_UD_Stack"
        Me.DW_LBL_Stack.DefaultSize = New System.Drawing.Size(100, 20)
        Me.DW_LBL_Stack.TabIndex = 14
        Me.DW_LBL_Stack.Tag = ""
        Me.DW_LBL_Stack.Text = "Stapeln:"
        Me.DW_LBL_Stack.TextAlign = System.Drawing.ContentAlignment.TopRight
        '
        'DW_UD_M_Thickness
        '
        Me.DW_UD_M_Thickness.Auto = False
        Me.DW_UD_M_Thickness.BackColor = System.Drawing.Color.White
        Me.DW_UD_M_Thickness.ControlText = ""
        Me.DW_UD_M_Thickness.Custom_Format = ""
        Me.DW_UD_M_Thickness.Def = 15.0R
        Me.DW_UD_M_Thickness.Inc = -1.0R
        Me.DW_UD_M_Thickness.Location = New System.Drawing.Point(100, 80)
        Me.DW_UD_M_Thickness.LayoutName = "X=3;Y=6"
        Me.DW_UD_M_Thickness.Margin = New System.Windows.Forms.Padding(5)
        Me.DW_UD_M_Thickness.Max = 100.0R
        Me.DW_UD_M_Thickness.Min = 1.0R
        Me.DW_UD_M_Thickness.Name = "DW_UD_M_Thickness"
        Me.DW_UD_M_Thickness.OPS = ""
        Me.DW_UD_M_Thickness.Size = New System.Drawing.Size(80, 20)
        Me.DW_UD_M_Thickness.ToolTipText = "DW_UD_M_Thickness"
        Me.DW_UD_M_Thickness.Stellen = -1
        Me.DW_UD_M_Thickness.Steps = False
        Me.DW_UD_M_Thickness.DefaultSize = New System.Drawing.Size(80, 20)
        Me.DW_UD_M_Thickness.TabIndex = 3304
        Me.DW_UD_M_Thickness.Tag = ""
        Me.DW_UD_M_Thickness.Unit = Calleza.Unit2.Length
        '
        'DW_LBL_M_Thickness
        '
        Me.DW_LBL_M_Thickness.ControlText = ""
        Me.DW_LBL_M_Thickness.Font = New System.Drawing.Font("Segoe UI", 12.0!, System.Drawing.FontStyle.Regular, System.Drawing.GraphicsUnit.Pixel)
        Me.DW_LBL_M_Thickness.ForeColor = System.Drawing.Color.Black
        Me.DW_LBL_M_Thickness.Location = New System.Drawing.Point(0, 80)
        Me.DW_LBL_M_Thickness.LayoutName = "X=1;Y=6;L=2"
        Me.DW_LBL_M_Thickness.Name = "DW_LBL_M_Thickness"
        Me.DW_LBL_M_Thickness.Size = New System.Drawing.Size(100, 20)
        Me.DW_LBL_M_Thickness.ToolTipText = "DW_UD_M_Thickness"
        Me.DW_LBL_M_Thickness.DefaultSize = New System.Drawing.Size(100, 20)
        Me.DW_LBL_M_Thickness.TabIndex = 10
        Me.DW_LBL_M_Thickness.Tag = ""
        Me.DW_LBL_M_Thickness.Text = "Materialdicke:"
        Me.DW_LBL_M_Thickness.TextAlign = System.Drawing.ContentAlignment.TopRight
        '
        'DW_UD_Width
        '
        Me.DW_UD_Width.Auto = False
        Me.DW_UD_Width.BackColor = System.Drawing.Color.White
        Me.DW_UD_Width.ControlText = "DWD"
        Me.DW_UD_Width.Custom_Format = ""
        Me.DW_UD_Width.Def = 4.0R
        Me.DW_UD_Width.Inc = -1.0R
        Me.DW_UD_Width.Location = New System.Drawing.Point(100, 60)
        Me.DW_UD_Width.LayoutName = "X=3;Y=4"
        Me.DW_UD_Width.Margin = New System.Windows.Forms.Padding(5)
        Me.DW_UD_Width.Max = 10.0R
        Me.DW_UD_Width.Min = 1.0R
        Me.DW_UD_Width.Name = "DW_UD_Width"
        Me.DW_UD_Width.OPS = ""
        Me.DW_UD_Width.Size = New System.Drawing.Size(80, 20)
        Me.DW_UD_Width.ToolTipText = "DW_UD_Width"
        Me.DW_UD_Width.Stellen = -1
        Me.DW_UD_Width.Steps = False
        Me.DW_UD_Width.DefaultSize = New System.Drawing.Size(80, 20)
        Me.DW_UD_Width.TabIndex = 3302
        Me.DW_UD_Width.Tag = ""
        Me.DW_UD_Width.Unit = Calleza.Unit2.Length
        '
        'DW_LBL_Width
        '
        Me.DW_LBL_Width.ControlText = ""
        Me.DW_LBL_Width.Font = New System.Drawing.Font("Segoe UI", 12.0!, System.Drawing.FontStyle.Regular, System.Drawing.GraphicsUnit.Pixel)
        Me.DW_LBL_Width.ForeColor = System.Drawing.Color.Black
        Me.DW_LBL_Width.Location = New System.Drawing.Point(0, 60)
        Me.DW_LBL_Width.LayoutName = "X=1;Y=4;L=2"
        Me.DW_LBL_Width.Name = "DW_LBL_Width"
        Me.DW_LBL_Width.Size = New System.Drawing.Size(100, 20)
        Me.DW_LBL_Width.ToolTipText = "DW_UD_Width"
        Me.DW_LBL_Width.DefaultSize = New System.Drawing.Size(100, 20)
        Me.DW_LBL_Width.TabIndex = 8
        Me.DW_LBL_Width.Tag = ""
        Me.DW_LBL_Width.Text = "Dicke:"
        Me.DW_LBL_Width.TextAlign = System.Drawing.ContentAlignment.TopRight
        '
        'DW_UD_Depth
        '
        Me.DW_UD_Depth.Auto = False
        Me.DW_UD_Depth.BackColor = System.Drawing.Color.White
        Me.DW_UD_Depth.ControlText = "DWD"
        Me.DW_UD_Depth.Custom_Format = ""
        Me.DW_UD_Depth.Def = 10.0R
        Me.DW_UD_Depth.Inc = -1.0R
        Me.DW_UD_Depth.Location = New System.Drawing.Point(100, 40)
        Me.DW_UD_Depth.LayoutName = "X=3;Y=3"
        Me.DW_UD_Depth.Margin = New System.Windows.Forms.Padding(5)
        Me.DW_UD_Depth.Max = 100.0R
        Me.DW_UD_Depth.Min = 1.0R
        Me.DW_UD_Depth.Name = "DW_UD_Depth"
        Me.DW_UD_Depth.OPS = ""
        Me.DW_UD_Depth.Size = New System.Drawing.Size(80, 20)
        Me.DW_UD_Depth.ToolTipText = "DW_UD_Depth"
        Me.DW_UD_Depth.Stellen = -1
        Me.DW_UD_Depth.Steps = False
        Me.DW_UD_Depth.DefaultSize = New System.Drawing.Size(80, 20)
        Me.DW_UD_Depth.TabIndex = 3301
        Me.DW_UD_Depth.Tag = ""
        Me.DW_UD_Depth.Unit = Calleza.Unit2.Length
        '
        'DW_LBL_Depth
        '
        Me.DW_LBL_Depth.ControlText = ""
        Me.DW_LBL_Depth.Font = New System.Drawing.Font("Segoe UI", 12.0!, System.Drawing.FontStyle.Regular, System.Drawing.GraphicsUnit.Pixel)
        Me.DW_LBL_Depth.ForeColor = System.Drawing.Color.Black
        Me.DW_LBL_Depth.Location = New System.Drawing.Point(0, 40)
        Me.DW_LBL_Depth.LayoutName = "X=1;Y=3;L=2"
        Me.DW_LBL_Depth.Name = "DW_LBL_Depth"
        Me.DW_LBL_Depth.Size = New System.Drawing.Size(100, 20)
        Me.DW_LBL_Depth.ToolTipText = "DW_UD_Depth"
        Me.DW_LBL_Depth.DefaultSize = New System.Drawing.Size(100, 20)
        Me.DW_LBL_Depth.TabIndex = 6
        Me.DW_LBL_Depth.Tag = ""
        Me.DW_LBL_Depth.Text = "Tiefe:"
        Me.DW_LBL_Depth.TextAlign = System.Drawing.ContentAlignment.TopRight
        '
        'DW_UD_D_Base
        '
        Me.DW_UD_D_Base.Auto = False
        Me.DW_UD_D_Base.BackColor = System.Drawing.Color.White
        Me.DW_UD_D_Base.ControlText = "DWD"
        Me.DW_UD_D_Base.Custom_Format = ""
        Me.DW_UD_D_Base.Def = 100.0R
        Me.DW_UD_D_Base.Inc = -1.0R
        Me.DW_UD_D_Base.Location = New System.Drawing.Point(100, 20)
        Me.DW_UD_D_Base.LayoutName = "X=3;Y=2"
        Me.DW_UD_D_Base.Margin = New System.Windows.Forms.Padding(5)
        Me.DW_UD_D_Base.Max = 1000.0R
        Me.DW_UD_D_Base.Min = 10.0R
        Me.DW_UD_D_Base.Name = "DW_UD_D_Base"
        Me.DW_UD_D_Base.OPS = ""
        Me.DW_UD_D_Base.Size = New System.Drawing.Size(80, 20)
        Me.DW_UD_D_Base.ToolTipText = "DW_UD_D_Base"
        Me.DW_UD_D_Base.Stellen = -1
        Me.DW_UD_D_Base.Steps = False
        Me.DW_UD_D_Base.DefaultSize = New System.Drawing.Size(80, 20)
        Me.DW_UD_D_Base.TabIndex = 3300
        Me.DW_UD_D_Base.Tag = ""
        Me.DW_UD_D_Base.Unit = Calleza.Unit2.Length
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
        Me.HiddenUpDown.Max = Double.MaxValue
        Me.HiddenUpDown.Min = 0.0R
        Me.HiddenUpDown.Name = "HiddenUpDown"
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
        'DW_LBL_D_Base
        '
        Me.DW_LBL_D_Base.ControlText = ""
        Me.DW_LBL_D_Base.Font = New System.Drawing.Font("Segoe UI", 12.0!, System.Drawing.FontStyle.Regular, System.Drawing.GraphicsUnit.Pixel)
        Me.DW_LBL_D_Base.ForeColor = System.Drawing.Color.Black
        Me.DW_LBL_D_Base.Location = New System.Drawing.Point(0, 20)
        Me.DW_LBL_D_Base.LayoutName = "X=2;Y=2;L=1"
        Me.DW_LBL_D_Base.Name = "DW_LBL_D_Base"
        Me.DW_LBL_D_Base.Size = New System.Drawing.Size(100, 20)
        Me.DW_LBL_D_Base.ToolTipText = "DW_UD_D_Base"
        Me.DW_LBL_D_Base.DefaultSize = New System.Drawing.Size(100, 20)
        Me.DW_LBL_D_Base.TabIndex = 3
        Me.DW_LBL_D_Base.Tag = ""
        Me.DW_LBL_D_Base.Text = "Basis Ø:"
        Me.DW_LBL_D_Base.TextAlign = System.Drawing.ContentAlignment.TopRight
        '
        'DW_LBL_Preset
        '
        Me.DW_LBL_Preset.ControlText = ""
        Me.DW_LBL_Preset.Font = New System.Drawing.Font("Segoe UI", 12.0!, System.Drawing.FontStyle.Regular, System.Drawing.GraphicsUnit.Pixel)
        Me.DW_LBL_Preset.ForeColor = System.Drawing.Color.Black
        Me.DW_LBL_Preset.Location = New System.Drawing.Point(0, 0)
        Me.DW_LBL_Preset.LayoutName = "X=1;Y=1;L=2"
        Me.DW_LBL_Preset.Name = "DW_LBL_Preset"
        Me.DW_LBL_Preset.Size = New System.Drawing.Size(100, 20)
        Me.DW_LBL_Preset.ToolTipText = "DW_LST_Preset"
        Me.DW_LBL_Preset.DefaultSize = New System.Drawing.Size(100, 20)
        Me.DW_LBL_Preset.TabIndex = 2
        Me.DW_LBL_Preset.Tag = ""
        Me.DW_LBL_Preset.Text = "Dübelsorte:"
        '
        'dlg_Dowel
        '
        Me.AllowDrop = True
        Me.AutoScaleMode = System.Windows.Forms.AutoScaleMode.None
        Me.ClientSize = New System.Drawing.Size(481, 363)
        Me.Controls.Add(Me.DW_PNL_1)
        Me.Name = "dlg_Dowel"
        Me.ST = "dlg_dowel"
        Me.StartPosition = System.Windows.Forms.FormStartPosition.Manual
        Me.Text = "dlg_dowel"
        Me.DW_PNL_1.ResumeLayout(False)
        CType(Me.DW_BTN_OK, System.ComponentModel.ISupportInitialize).EndInit()
        CType(Me.DW_BTN_Delete, System.ComponentModel.ISupportInitialize).EndInit()
        Me.ResumeLayout(False)

    End Sub

    Friend WithEvents DW_LST_Preset As DropDown2
    Friend WithEvents DW_PNL_1 As LayoutPanel
    Friend WithEvents DW_LBL_Preset As LabelControl
    Friend WithEvents DW_LBL_D_Base As LabelControl
    Friend WithEvents HiddenUpDown As NumericUpDownControl
    Friend WithEvents DW_UD_D_Base As NumericUpDownControl
    Friend WithEvents DW_UD_Width As NumericUpDownControl
    Friend WithEvents DW_LBL_Width As LabelControl
    Friend WithEvents DW_UD_Depth As NumericUpDownControl
    Friend WithEvents DW_LBL_Depth As LabelControl
    Friend WithEvents DW_UD_M_Thickness As NumericUpDownControl
    Friend WithEvents DW_LBL_M_Thickness As LabelControl
    Friend WithEvents DW_UD_Stack As NumericUpDownControl
    Friend WithEvents DW_LBL_Stack As LabelControl
    Friend WithEvents DW_UD_Line_Length As NumericUpDownControl
    Friend WithEvents DW_LBL_Line_Length As LabelControl
    Friend WithEvents DW_BTN_Delete As PictureButton
    Friend WithEvents DW_LST_Tool_Top As DropDown2
    Friend WithEvents DW_LST_Tool_Side As DropDown2
    Friend WithEvents DW_LST_Tool_Pocket As DropDown2
    Friend WithEvents DW_CHK_Tool_Pocket As ImageCheckBox
    Friend WithEvents DW_CHK_Tool_Top As ImageCheckBox
    Friend WithEvents DW_CHK_Tool_Side As ImageCheckBox
    Friend WithEvents DW_BTN_OK As PictureButton
    Friend WithEvents DW_UD_Order_Top As NumericUpDownControl
    Friend WithEvents DW_LBL_Order_Top As LabelControl
    Friend WithEvents DW_UD_Order_Pocket As NumericUpDownControl
    Friend WithEvents DW_LBL_Order_Pocket As LabelControl
    Friend WithEvents DW_UD_Order_Side As NumericUpDownControl
    Friend WithEvents DW_LBL_Order_Side As LabelControl
    Friend WithEvents DW_CT_Info As LinkedTextView
End Class
End Namespace
