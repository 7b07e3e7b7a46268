Namespace Calleza
<Global.Microsoft.VisualBasic.CompilerServices.DesignerGenerated()> _
Partial Class RotaDialog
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
        Dim resources As System.ComponentModel.ComponentResourceManager = New System.ComponentModel.ComponentResourceManager(GetType(RotaDialog))
        Me.RightToolList = New Calleza.DropDown2()
        Me.RightToolLabel = New Calleza.LabelControl()
        Me.FrontToolList = New Calleza.DropDown2()
        Me.RightCheckBox = New Calleza.ImageCheckBox()
        Me.FrontCheckBox = New Calleza.ImageCheckBox()
        Me.MainPanel = New Calleza.LayoutPanel()
        Me.RO_LBL_D_Min = New Calleza.LabelControl()
        Me.RO_UD_D_Min = New Calleza.NumericUpDownControl()
        Me.RO_LBL_Z_Step_R = New Calleza.LabelControl()
        Me.RO_UD_Z_Step_R = New Calleza.NumericUpDownControl()
        Me.RO_UD_Z_Step_F = New Calleza.NumericUpDownControl()
        Me.RO_BTN_Prog = New Calleza.PictureButton()
        Me.RO_LBL_Z_Add = New Calleza.LabelControl()
        Me.RO_UD_Z_Add = New Calleza.NumericUpDownControl()
        Me.DepthLimitLabel = New Calleza.LabelControl()
        Me.DepthLimitUpDown = New Calleza.NumericUpDownControl()
        Me.RO_LBL_D_Max = New Calleza.LabelControl()
        Me.RO_UD_D_Max = New Calleza.NumericUpDownControl()
        Me.RO_UD_Zugabe_R = New Calleza.NumericUpDownControl()
        Me.RO_LBL_Zugabe_R = New Calleza.LabelControl()
        Me.RO_UD_Zugabe_F = New Calleza.NumericUpDownControl()
        Me.MainPanel.SuspendLayout()
        CType(Me.RO_BTN_Prog, System.ComponentModel.ISupportInitialize).BeginInit()
        Me.SuspendLayout()
        '
        'RightToolList
        '
        Me.RightToolList.AccessibleDescription = ""
        Me.RightToolList.BackColor = System.Drawing.Color.White
        Me.RightToolList.ControlText = "T_R"
        Me.RightToolList.Font = New System.Drawing.Font("Segoe UI", 12.0!, System.Drawing.FontStyle.Regular, System.Drawing.GraphicsUnit.Pixel)
        Me.RightToolList.Items = ""
        Me.RightToolList.LayoutName = "X=2;Y=2"
        Me.RightToolList.Location = New System.Drawing.Point(80, 20)
        Me.RightToolList.Name = "RO_LST_T_R"
        Me.RightToolList.Size = New System.Drawing.Size(80, 20)
        Me.RightToolList.ToolTipText = "RO_LST_T"
        Me.RightToolList.DefaultSize = New System.Drawing.Size(80, 20)
        Me.RightToolList.TabIndex = 1
        Me.RightToolList.TabStop = False
        Me.RightToolList.Tag = ""
        Me.RightToolList.DropType = Calleza.DataDialogType.Tools
        '
        'RightToolLabel
        '
        Me.RightToolLabel.ControlText = ""
        Me.RightToolLabel.Font = New System.Drawing.Font("Segoe UI", 12.0!, System.Drawing.FontStyle.Regular, System.Drawing.GraphicsUnit.Pixel)
        Me.RightToolLabel.LayoutName = "X=1;Y=2"
        Me.RightToolLabel.Location = New System.Drawing.Point(0, 20)
        Me.RightToolLabel.Name = "RO_LBL_T_R"
        Me.RightToolLabel.Size = New System.Drawing.Size(80, 20)
        Me.RightToolLabel.ToolTipText = "RO_LST_T"
        Me.RightToolLabel.DefaultSize = New System.Drawing.Size(80, 20)
        Me.RightToolLabel.TabIndex = 2
        Me.RightToolLabel.Tag = ""
        Me.RightToolLabel.Text = "Werkzeug:"
        Me.RightToolLabel.TextAlign = System.Drawing.ContentAlignment.TopRight
        '
        'FrontToolList
        '
        Me.FrontToolList.AccessibleDescription = ""
        Me.FrontToolList.BackColor = System.Drawing.Color.White
        Me.FrontToolList.ControlText = "T_F"
        Me.FrontToolList.Font = New System.Drawing.Font("Segoe UI", 12.0!, System.Drawing.FontStyle.Regular, System.Drawing.GraphicsUnit.Pixel)
        Me.FrontToolList.Items = ""
        Me.FrontToolList.LayoutName = "X=3;Y=2"
        Me.FrontToolList.Location = New System.Drawing.Point(160, 20)
        Me.FrontToolList.Name = "RO_LST_T_F"
        Me.FrontToolList.Size = New System.Drawing.Size(80, 20)
        Me.FrontToolList.ToolTipText = "RO_LST_T"
        Me.FrontToolList.DefaultSize = New System.Drawing.Size(80, 20)
        Me.FrontToolList.TabIndex = 4
        Me.FrontToolList.TabStop = False
        Me.FrontToolList.Tag = ""
        Me.FrontToolList.DropType = Calleza.DataDialogType.Tools
        '
        'RightCheckBox
        '
        Me.RightCheckBox.AccessibleDescription = ""
        Me.RightCheckBox.BackColor = System.Drawing.Color.White
        Me.RightCheckBox.ControlText = ""
        Me.RightCheckBox.DefaultValue = True
        Me.RightCheckBox.Font = New System.Drawing.Font("Arial", 9.0!, System.Drawing.FontStyle.Bold, System.Drawing.GraphicsUnit.Point, CType(0, Byte))
        Me.RightCheckBox.LayoutName = "X=2;Y=1;Align=L"
        Me.RightCheckBox.Location = New System.Drawing.Point(80, 0)
        Me.RightCheckBox.Margin = New System.Windows.Forms.Padding(4)
        Me.RightCheckBox.Name = "RO_CHK_R"
        Me.RightCheckBox.Size = New System.Drawing.Size(80, 20)
        Me.RightCheckBox.ToolTipText = "RO_CHK_R"
        Me.RightCheckBox.DefaultSize = New System.Drawing.Size(80, 20)
        Me.RightCheckBox.TabIndex = 5
        Me.RightCheckBox.TabStop = False
        '
        'FrontCheckBox
        '
        Me.FrontCheckBox.AccessibleDescription = ""
        Me.FrontCheckBox.BackColor = System.Drawing.Color.White
        Me.FrontCheckBox.ControlText = ""
        Me.FrontCheckBox.DefaultValue = True
        Me.FrontCheckBox.Font = New System.Drawing.Font("Arial", 9.0!, System.Drawing.FontStyle.Bold, System.Drawing.GraphicsUnit.Point, CType(0, Byte))
        Me.FrontCheckBox.LayoutName = "X=3;Y=1;Align=L"
        Me.FrontCheckBox.Location = New System.Drawing.Point(160, 0)
        Me.FrontCheckBox.Margin = New System.Windows.Forms.Padding(4)
        Me.FrontCheckBox.Name = "RO_CHK_F"
        Me.FrontCheckBox.Size = New System.Drawing.Size(80, 20)
        Me.FrontCheckBox.ToolTipText = "RO_CHK_F"
        Me.FrontCheckBox.DefaultSize = New System.Drawing.Size(80, 20)
        Me.FrontCheckBox.TabIndex = 6
        Me.FrontCheckBox.TabStop = False
        '
        'MainPanel
        '
        Me.MainPanel.Controls.Add(Me.RO_LBL_D_Min)
        Me.MainPanel.Controls.Add(Me.RO_UD_D_Min)
        Me.MainPanel.Controls.Add(Me.RO_LBL_Z_Step_R)
        Me.MainPanel.Controls.Add(Me.RO_UD_Z_Step_R)
        Me.MainPanel.Controls.Add(Me.RO_UD_Z_Step_F)
        Me.MainPanel.Controls.Add(Me.RO_BTN_Prog)
        Me.MainPanel.Controls.Add(Me.RO_LBL_Z_Add)
        Me.MainPanel.Controls.Add(Me.RO_UD_Z_Add)
        Me.MainPanel.Controls.Add(Me.DepthLimitLabel)
        Me.MainPanel.Controls.Add(Me.DepthLimitUpDown)
        Me.MainPanel.Controls.Add(Me.RO_LBL_D_Max)
        Me.MainPanel.Controls.Add(Me.RO_UD_D_Max)
        Me.MainPanel.Controls.Add(Me.RO_UD_Zugabe_R)
        Me.MainPanel.Controls.Add(Me.RO_LBL_Zugabe_R)
        Me.MainPanel.Controls.Add(Me.RO_UD_Zugabe_F)
        Me.MainPanel.Controls.Add(Me.RightCheckBox)
        Me.MainPanel.Controls.Add(Me.RightToolLabel)
        Me.MainPanel.Controls.Add(Me.RightToolList)
        Me.MainPanel.Controls.Add(Me.FrontCheckBox)
        Me.MainPanel.Controls.Add(Me.FrontToolList)
        Me.MainPanel.LayoutName = ""
        Me.MainPanel.Location = New System.Drawing.Point(0, 0)
        Me.MainPanel.Name = "RO_PNL"
        Me.MainPanel.Size = New System.Drawing.Size(404, 120)
        Me.MainPanel.TabIndex = 7
        '
        'RO_LBL_D_Min
        '
        Me.RO_LBL_D_Min.ControlText = ""
        Me.RO_LBL_D_Min.Font = New System.Drawing.Font("Segoe UI", 12.0!, System.Drawing.FontStyle.Regular, System.Drawing.GraphicsUnit.Pixel)
        Me.RO_LBL_D_Min.LayoutName = "X=5;Y=1"
        Me.RO_LBL_D_Min.Location = New System.Drawing.Point(240, 0)
        Me.RO_LBL_D_Min.Name = "RO_LBL_D_Min"
        Me.RO_LBL_D_Min.Size = New System.Drawing.Size(80, 20)
        Me.RO_LBL_D_Min.ToolTipText = "RO_UD_D_Min"
        Me.RO_LBL_D_Min.DefaultSize = New System.Drawing.Size(80, 20)
        Me.RO_LBL_D_Min.TabIndex = 23
        Me.RO_LBL_D_Min.Tag = ""
        Me.RO_LBL_D_Min.Text = " Ø Min.:"
        Me.RO_LBL_D_Min.TextAlign = System.Drawing.ContentAlignment.TopRight
        '
        'RO_UD_D_Min
        '
        Me.RO_UD_D_Min.AccessibleDescription = ""
        Me.RO_UD_D_Min.Auto = False
        Me.RO_UD_D_Min.BackColor = System.Drawing.Color.White
        Me.RO_UD_D_Min.ControlText = ""
        Me.RO_UD_D_Min.Def = 0R
        Me.RO_UD_D_Min.Inc = -1R
        Me.RO_UD_D_Min.LayoutName = "X=6;Y=1"
        Me.RO_UD_D_Min.Location = New System.Drawing.Point(320, 0)
        Me.RO_UD_D_Min.Margin = New System.Windows.Forms.Padding(5)
        Me.RO_UD_D_Min.Max = 1000R
        Me.RO_UD_D_Min.Min = 0R
        Me.RO_UD_D_Min.Name = "RO_UD_D_Min"
        Me.RO_UD_D_Min.OPS = ""
        Me.RO_UD_D_Min.Size = New System.Drawing.Size(80, 20)
        Me.RO_UD_D_Min.ToolTipText = "RO_UD_D_Min"
        Me.RO_UD_D_Min.Stellen = -1
        Me.RO_UD_D_Min.Steps = True
        Me.RO_UD_D_Min.DefaultSize = New System.Drawing.Size(80, 20)
        Me.RO_UD_D_Min.TabIndex = 22
        Me.RO_UD_D_Min.TabStop = False
        Me.RO_UD_D_Min.Tag = ""
        Me.RO_UD_D_Min.Unit = Calleza.Unit2.Length
        '
        'RO_LBL_Z_Step_R
        '
        Me.RO_LBL_Z_Step_R.ControlText = ""
        Me.RO_LBL_Z_Step_R.Font = New System.Drawing.Font("Segoe UI", 12.0!, System.Drawing.FontStyle.Regular, System.Drawing.GraphicsUnit.Pixel)
        Me.RO_LBL_Z_Step_R.LayoutName = "X=1;Y=4"
        Me.RO_LBL_Z_Step_R.Location = New System.Drawing.Point(0, 60)
        Me.RO_LBL_Z_Step_R.Name = "RO_LBL_Z_Step_R"
        Me.RO_LBL_Z_Step_R.Size = New System.Drawing.Size(80, 20)
        Me.RO_LBL_Z_Step_R.ToolTipText = "RO_UD_Z_Step"
        Me.RO_LBL_Z_Step_R.DefaultSize = New System.Drawing.Size(80, 20)
        Me.RO_LBL_Z_Step_R.TabIndex = 21
        Me.RO_LBL_Z_Step_R.Tag = ""
        Me.RO_LBL_Z_Step_R.Text = "Tiefenzustellung:"
        Me.RO_LBL_Z_Step_R.TextAlign = System.Drawing.ContentAlignment.TopRight
        '
        'RO_UD_Z_Step_R
        '
        Me.RO_UD_Z_Step_R.AccessibleDescription = ""
        Me.RO_UD_Z_Step_R.Auto = False
        Me.RO_UD_Z_Step_R.BackColor = System.Drawing.Color.White
        Me.RO_UD_Z_Step_R.ControlText = ""
        Me.RO_UD_Z_Step_R.Def = 0R
        Me.RO_UD_Z_Step_R.Inc = -1R
        Me.RO_UD_Z_Step_R.LayoutName = "X=2;Y=4"
        Me.RO_UD_Z_Step_R.Location = New System.Drawing.Point(80, 60)
        Me.RO_UD_Z_Step_R.Margin = New System.Windows.Forms.Padding(5)
        Me.RO_UD_Z_Step_R.Max = 100R
        Me.RO_UD_Z_Step_R.Min = 0.1R
        Me.RO_UD_Z_Step_R.Name = "RO_UD_Z_Step_R"
        Me.RO_UD_Z_Step_R.OPS = ""
        Me.RO_UD_Z_Step_R.Size = New System.Drawing.Size(80, 20)
        Me.RO_UD_Z_Step_R.ToolTipText = "RO_UD_Z_Step"
        Me.RO_UD_Z_Step_R.Stellen = -1
        Me.RO_UD_Z_Step_R.Steps = True
        Me.RO_UD_Z_Step_R.DefaultSize = New System.Drawing.Size(80, 20)
        Me.RO_UD_Z_Step_R.TabIndex = 20
        Me.RO_UD_Z_Step_R.TabStop = False
        Me.RO_UD_Z_Step_R.Tag = ""
        Me.RO_UD_Z_Step_R.Unit = Calleza.Unit2.Length
        '
        'RO_UD_Z_Step_F
        '
        Me.RO_UD_Z_Step_F.AccessibleDescription = ""
        Me.RO_UD_Z_Step_F.Auto = False
        Me.RO_UD_Z_Step_F.BackColor = System.Drawing.Color.White
        Me.RO_UD_Z_Step_F.ControlText = ""
        Me.RO_UD_Z_Step_F.Def = 0R
        Me.RO_UD_Z_Step_F.Inc = -1R
        Me.RO_UD_Z_Step_F.LayoutName = "X=3;Y=4"
        Me.RO_UD_Z_Step_F.Location = New System.Drawing.Point(160, 59)
        Me.RO_UD_Z_Step_F.Margin = New System.Windows.Forms.Padding(5)
        Me.RO_UD_Z_Step_F.Max = 10R
        Me.RO_UD_Z_Step_F.Min = 0.01R
        Me.RO_UD_Z_Step_F.Name = "RO_UD_Z_Step_F"
        Me.RO_UD_Z_Step_F.OPS = ""
        Me.RO_UD_Z_Step_F.Size = New System.Drawing.Size(80, 20)
        Me.RO_UD_Z_Step_F.ToolTipText = "RO_UD_Z_Step"
        Me.RO_UD_Z_Step_F.Stellen = -1
        Me.RO_UD_Z_Step_F.Steps = True
        Me.RO_UD_Z_Step_F.DefaultSize = New System.Drawing.Size(80, 20)
        Me.RO_UD_Z_Step_F.TabIndex = 18
        Me.RO_UD_Z_Step_F.TabStop = False
        Me.RO_UD_Z_Step_F.Tag = ""
        Me.RO_UD_Z_Step_F.Unit = Calleza.Unit2.Length
        '
        'RO_BTN_Prog
        '
        Me.RO_BTN_Prog.PictureSpec = "img_arrow"
        Me.RO_BTN_Prog.AccessibleDescription = ""
        Me.RO_BTN_Prog.Align = Calleza.Alignment2.Center2
        Me.RO_BTN_Prog.ControlText = "Prog"
        Me.RO_BTN_Prog.Font = New System.Drawing.Font("Segoe UI", 12.0!, System.Drawing.FontStyle.Regular, System.Drawing.GraphicsUnit.Pixel)
        Me.RO_BTN_Prog.LayoutName = "X=1;Y=5;L=6"
        Me.RO_BTN_Prog.Location = New System.Drawing.Point(0, 80)
        Me.RO_BTN_Prog.Name = "RO_BTN_Prog"
        Me.RO_BTN_Prog.Size = New System.Drawing.Size(200, 40)
        Me.RO_BTN_Prog.ToolTipText = "RO_BTN_Prog"
        Me.RO_BTN_Prog.DefaultSize = New System.Drawing.Size(200, 40)
        Me.RO_BTN_Prog.TabIndex = 17
        Me.RO_BTN_Prog.TabStop = False
        Me.RO_BTN_Prog.Tag = ""
        '
        'RO_LBL_Z_Add
        '
        Me.RO_LBL_Z_Add.ControlText = ""
        Me.RO_LBL_Z_Add.Font = New System.Drawing.Font("Segoe UI", 12.0!, System.Drawing.FontStyle.Regular, System.Drawing.GraphicsUnit.Pixel)
        Me.RO_LBL_Z_Add.LayoutName = "X=5;Y=4"
        Me.RO_LBL_Z_Add.Location = New System.Drawing.Point(240, 60)
        Me.RO_LBL_Z_Add.Name = "RO_LBL_Z_Add"
        Me.RO_LBL_Z_Add.Size = New System.Drawing.Size(80, 20)
        Me.RO_LBL_Z_Add.ToolTipText = "RO_UD_Z_Add"
        Me.RO_LBL_Z_Add.DefaultSize = New System.Drawing.Size(80, 20)
        Me.RO_LBL_Z_Add.TabIndex = 16
        Me.RO_LBL_Z_Add.Tag = ""
        Me.RO_LBL_Z_Add.Text = "Tiefer:"
        Me.RO_LBL_Z_Add.TextAlign = System.Drawing.ContentAlignment.TopRight
        '
        'RO_UD_Z_Add
        '
        Me.RO_UD_Z_Add.AccessibleDescription = ""
        Me.RO_UD_Z_Add.Auto = False
        Me.RO_UD_Z_Add.BackColor = System.Drawing.Color.White
        Me.RO_UD_Z_Add.ControlText = ""
        Me.RO_UD_Z_Add.Def = 0R
        Me.RO_UD_Z_Add.Inc = -1R
        Me.RO_UD_Z_Add.LayoutName = "X=6;Y=4"
        Me.RO_UD_Z_Add.Location = New System.Drawing.Point(320, 60)
        Me.RO_UD_Z_Add.Margin = New System.Windows.Forms.Padding(5)
        Me.RO_UD_Z_Add.Max = 1000R
        Me.RO_UD_Z_Add.Min = 0R
        Me.RO_UD_Z_Add.Name = "RO_UD_Z_Add"
        Me.RO_UD_Z_Add.OPS = ""
        Me.RO_UD_Z_Add.Size = New System.Drawing.Size(80, 20)
        Me.RO_UD_Z_Add.ToolTipText = "RO_UD_Z_Add"
        Me.RO_UD_Z_Add.Stellen = -1
        Me.RO_UD_Z_Add.Steps = True
        Me.RO_UD_Z_Add.DefaultSize = New System.Drawing.Size(80, 20)
        Me.RO_UD_Z_Add.TabIndex = 15
        Me.RO_UD_Z_Add.TabStop = False
        Me.RO_UD_Z_Add.Tag = ""
        Me.RO_UD_Z_Add.Unit = Calleza.Unit2.Length
        '
        'DepthLimitLabel
        '
        Me.DepthLimitLabel.ControlText = ""
        Me.DepthLimitLabel.Font = New System.Drawing.Font("Segoe UI", 12.0!, System.Drawing.FontStyle.Regular, System.Drawing.GraphicsUnit.Pixel)
        Me.DepthLimitLabel.LayoutName = "X=5;Y=3"
        Me.DepthLimitLabel.Location = New System.Drawing.Point(240, 40)
        Me.DepthLimitLabel.Name = "RO_LBL_Z_Lim"
        Me.DepthLimitLabel.Size = New System.Drawing.Size(80, 20)
        Me.DepthLimitLabel.ToolTipText = "RO_UD_Z_Lim"
        Me.DepthLimitLabel.DefaultSize = New System.Drawing.Size(80, 20)
        Me.DepthLimitLabel.TabIndex = 14
        Me.DepthLimitLabel.Tag = ""
        Me.DepthLimitLabel.Text = "Tiefenlimit:"
        Me.DepthLimitLabel.TextAlign = System.Drawing.ContentAlignment.TopRight
        '
        'DepthLimitUpDown
        '
        Me.DepthLimitUpDown.AccessibleDescription = ""
        Me.DepthLimitUpDown.Auto = False
        Me.DepthLimitUpDown.BackColor = System.Drawing.Color.White
        Me.DepthLimitUpDown.ControlText = ""
        Me.DepthLimitUpDown.Def = 0R
        Me.DepthLimitUpDown.Inc = -1R
        Me.DepthLimitUpDown.LayoutName = "X=6;Y=3"
        Me.DepthLimitUpDown.Location = New System.Drawing.Point(320, 40)
        Me.DepthLimitUpDown.Margin = New System.Windows.Forms.Padding(5)
        Me.DepthLimitUpDown.Max = 1000R
        Me.DepthLimitUpDown.Min = 0R
        Me.DepthLimitUpDown.Name = "RO_UD_Z_Lim"
        Me.DepthLimitUpDown.OPS = ""
        Me.DepthLimitUpDown.Size = New System.Drawing.Size(80, 20)
        Me.DepthLimitUpDown.ToolTipText = "RO_UD_Z_Lim"
        Me.DepthLimitUpDown.Stellen = -1
        Me.DepthLimitUpDown.Steps = True
        Me.DepthLimitUpDown.DefaultSize = New System.Drawing.Size(80, 20)
        Me.DepthLimitUpDown.TabIndex = 13
        Me.DepthLimitUpDown.TabStop = False
        Me.DepthLimitUpDown.Tag = ""
        Me.DepthLimitUpDown.Unit = Calleza.Unit2.Length
        '
        'RO_LBL_D_Max
        '
        Me.RO_LBL_D_Max.ControlText = ""
        Me.RO_LBL_D_Max.Font = New System.Drawing.Font("Segoe UI", 12.0!, System.Drawing.FontStyle.Regular, System.Drawing.GraphicsUnit.Pixel)
        Me.RO_LBL_D_Max.LayoutName = "X=5;Y=2"
        Me.RO_LBL_D_Max.Location = New System.Drawing.Point(240, 20)
        Me.RO_LBL_D_Max.Name = "RO_LBL_D_Max"
        Me.RO_LBL_D_Max.Size = New System.Drawing.Size(80, 20)
        Me.RO_LBL_D_Max.ToolTipText = "RO_UD_D_Max"
        Me.RO_LBL_D_Max.DefaultSize = New System.Drawing.Size(80, 20)
        Me.RO_LBL_D_Max.TabIndex = 12
        Me.RO_LBL_D_Max.Tag = ""
        Me.RO_LBL_D_Max.Text = " Ø Max.:"
        Me.RO_LBL_D_Max.TextAlign = System.Drawing.ContentAlignment.TopRight
        '
        'RO_UD_D_Max
        '
        Me.RO_UD_D_Max.AccessibleDescription = ""
        Me.RO_UD_D_Max.Auto = False
        Me.RO_UD_D_Max.BackColor = System.Drawing.Color.White
        Me.RO_UD_D_Max.ControlText = ""
        Me.RO_UD_D_Max.Def = 0R
        Me.RO_UD_D_Max.Inc = -1R
        Me.RO_UD_D_Max.LayoutName = "X=6;Y=2"
        Me.RO_UD_D_Max.Location = New System.Drawing.Point(320, 20)
        Me.RO_UD_D_Max.Margin = New System.Windows.Forms.Padding(5)
        Me.RO_UD_D_Max.Max = 1000R
        Me.RO_UD_D_Max.Min = 0R
        Me.RO_UD_D_Max.Name = "RO_UD_D_Max"
        Me.RO_UD_D_Max.OPS = ""
        Me.RO_UD_D_Max.Size = New System.Drawing.Size(80, 20)
        Me.RO_UD_D_Max.ToolTipText = "RO_UD_D_Max"
        Me.RO_UD_D_Max.Stellen = -1
        Me.RO_UD_D_Max.Steps = True
        Me.RO_UD_D_Max.DefaultSize = New System.Drawing.Size(80, 20)
        Me.RO_UD_D_Max.TabIndex = 11
        Me.RO_UD_D_Max.TabStop = False
        Me.RO_UD_D_Max.Tag = ""
        Me.RO_UD_D_Max.Unit = Calleza.Unit2.Length
        '
        'RO_UD_Zugabe_R
        '
        Me.RO_UD_Zugabe_R.AccessibleDescription = ""
        Me.RO_UD_Zugabe_R.Auto = False
        Me.RO_UD_Zugabe_R.BackColor = System.Drawing.Color.White
        Me.RO_UD_Zugabe_R.ControlText = ""
        Me.RO_UD_Zugabe_R.Def = 0.5R
        Me.RO_UD_Zugabe_R.Inc = -1R
        Me.RO_UD_Zugabe_R.LayoutName = "X=2;Y=3"
        Me.RO_UD_Zugabe_R.Location = New System.Drawing.Point(80, 40)
        Me.RO_UD_Zugabe_R.Margin = New System.Windows.Forms.Padding(5)
        Me.RO_UD_Zugabe_R.Max = 10R
        Me.RO_UD_Zugabe_R.Min = -10R
        Me.RO_UD_Zugabe_R.Name = "RO_UD_Zugabe_R"
        Me.RO_UD_Zugabe_R.OPS = ""
        Me.RO_UD_Zugabe_R.Size = New System.Drawing.Size(80, 20)
        Me.RO_UD_Zugabe_R.ToolTipText = "RO_UD_Zugabe"
        Me.RO_UD_Zugabe_R.Stellen = -1
        Me.RO_UD_Zugabe_R.Steps = True
        Me.RO_UD_Zugabe_R.DefaultSize = New System.Drawing.Size(80, 20)
        Me.RO_UD_Zugabe_R.TabIndex = 7
        Me.RO_UD_Zugabe_R.TabStop = False
        Me.RO_UD_Zugabe_R.Tag = ""
        Me.RO_UD_Zugabe_R.Unit = Calleza.Unit2.Length
        '
        'RO_LBL_Zugabe_R
        '
        Me.RO_LBL_Zugabe_R.ControlText = ""
        Me.RO_LBL_Zugabe_R.Font = New System.Drawing.Font("Segoe UI", 12.0!, System.Drawing.FontStyle.Regular, System.Drawing.GraphicsUnit.Pixel)
        Me.RO_LBL_Zugabe_R.LayoutName = "X=1;Y=3"
        Me.RO_LBL_Zugabe_R.Location = New System.Drawing.Point(0, 40)
        Me.RO_LBL_Zugabe_R.Name = "RO_LBL_Zugabe_R"
        Me.RO_LBL_Zugabe_R.Size = New System.Drawing.Size(80, 20)
        Me.RO_LBL_Zugabe_R.ToolTipText = "RO_UD_Zugabe"
        Me.RO_LBL_Zugabe_R.DefaultSize = New System.Drawing.Size(80, 20)
        Me.RO_LBL_Zugabe_R.TabIndex = 9
        Me.RO_LBL_Zugabe_R.Tag = ""
        Me.RO_LBL_Zugabe_R.Text = "Aufmaß:"
        Me.RO_LBL_Zugabe_R.TextAlign = System.Drawing.ContentAlignment.TopRight
        '
        'RO_UD_Zugabe_F
        '
        Me.RO_UD_Zugabe_F.AccessibleDescription = ""
        Me.RO_UD_Zugabe_F.Auto = False
        Me.RO_UD_Zugabe_F.BackColor = System.Drawing.Color.White
        Me.RO_UD_Zugabe_F.ControlText = ""
        Me.RO_UD_Zugabe_F.Def = 0R
        Me.RO_UD_Zugabe_F.Inc = -1R
        Me.RO_UD_Zugabe_F.LayoutName = "X=3;Y=3"
        Me.RO_UD_Zugabe_F.Location = New System.Drawing.Point(160, 40)
        Me.RO_UD_Zugabe_F.Margin = New System.Windows.Forms.Padding(5)
        Me.RO_UD_Zugabe_F.Max = 10R
        Me.RO_UD_Zugabe_F.Min = -10R
        Me.RO_UD_Zugabe_F.Name = "RO_UD_Zugabe_F"
        Me.RO_UD_Zugabe_F.OPS = ""
        Me.RO_UD_Zugabe_F.Size = New System.Drawing.Size(80, 20)
        Me.RO_UD_Zugabe_F.ToolTipText = "RO_UD_Zugabe"
        Me.RO_UD_Zugabe_F.Stellen = -1
        Me.RO_UD_Zugabe_F.Steps = True
        Me.RO_UD_Zugabe_F.DefaultSize = New System.Drawing.Size(80, 20)
        Me.RO_UD_Zugabe_F.TabIndex = 8
        Me.RO_UD_Zugabe_F.TabStop = False
        Me.RO_UD_Zugabe_F.Tag = ""
        Me.RO_UD_Zugabe_F.Unit = Calleza.Unit2.Length
        '
        'RotaDialog
        '
        Me.AutoScaleMode = System.Windows.Forms.AutoScaleMode.None
        Me.ClientSize = New System.Drawing.Size(406, 120)
        Me.Controls.Add(Me.MainPanel)
        Me.Name = "dlg_RO"
        Me.ST = "dlg_RO"
        Me.Text = "dlg_Rota"
        Me.TopMost = True
        Me.MainPanel.ResumeLayout(False)
        CType(Me.RO_BTN_Prog, System.ComponentModel.ISupportInitialize).EndInit()
        Me.ResumeLayout(False)

    End Sub
    Friend WithEvents RightToolList As Calleza.DropDown2
    Friend WithEvents RightToolLabel As Calleza.LabelControl
    Friend WithEvents FrontToolList As Calleza.DropDown2
    Friend WithEvents RightCheckBox As Calleza.ImageCheckBox
    Friend WithEvents FrontCheckBox As Calleza.ImageCheckBox
    Friend WithEvents MainPanel As Calleza.LayoutPanel
    Friend WithEvents RO_LBL_Z_Add As Calleza.LabelControl
    Friend WithEvents RO_UD_Z_Add As Calleza.NumericUpDownControl
    Friend WithEvents DepthLimitLabel As Calleza.LabelControl
    Friend WithEvents DepthLimitUpDown As Calleza.NumericUpDownControl
    Friend WithEvents RO_LBL_D_Max As Calleza.LabelControl
    Friend WithEvents RO_UD_D_Max As Calleza.NumericUpDownControl
    Friend WithEvents RO_UD_Zugabe_R As Calleza.NumericUpDownControl
    Friend WithEvents RO_LBL_Zugabe_R As Calleza.LabelControl
    Friend WithEvents RO_UD_Zugabe_F As Calleza.NumericUpDownControl
    Friend WithEvents RO_BTN_Prog As Calleza.PictureButton
    Friend WithEvents RO_UD_Z_Step_F As Calleza.NumericUpDownControl
    Friend WithEvents RO_LBL_Z_Step_R As Calleza.LabelControl
    Friend WithEvents RO_UD_Z_Step_R As Calleza.NumericUpDownControl
    Friend WithEvents RO_LBL_D_Min As Calleza.LabelControl
    Friend WithEvents RO_UD_D_Min As Calleza.NumericUpDownControl
End Class
End Namespace
