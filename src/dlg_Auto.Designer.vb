Namespace Calleza
<Global.Microsoft.VisualBasic.CompilerServices.DesignerGenerated()> _
Partial Class dlg_Auto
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
        Dim resources As System.ComponentModel.ComponentResourceManager = New System.ComponentModel.ComponentResourceManager(GetType(dlg_Auto))
        Me.AU_UD_Drill_A = New Calleza.NumericUpDownControl()
        Me.AU_BTN_Cancel = New Calleza.PictureButton()
        Me.AU_BTN_OK = New Calleza.PictureButton()
        Me.AU_CHK_drill = New Calleza.ImageCheckBox()
        Me.AU_CHK_CP = New Calleza.ImageCheckBox()
        Me.AU_UD_Drill_B = New Calleza.NumericUpDownControl()
        Me.AU_UD_CP_B = New Calleza.NumericUpDownControl()
        Me.AU_UD_CP_A = New Calleza.NumericUpDownControl()
        Me.AU_CHK_C1 = New Calleza.ImageCheckBox()
        Me.AU_CHK_OE = New Calleza.ImageCheckBox()
        Me.AU_CHK_C2 = New Calleza.ImageCheckBox()
        Me.AU_CHK_CE = New Calleza.ImageCheckBox()
        Me.AU_CHK_CC = New Calleza.ImageCheckBox()
        Me.AU_CHK_OC = New Calleza.ImageCheckBox()
        Me.AU_LBL_Circles = New Calleza.LabelControl()
        Me.AU_LBL_C = New Calleza.LabelControl()
        Me.AU_LBL_O = New Calleza.LabelControl()
        Me.AU_CHK_CCI = New Calleza.ImageCheckBox()
        Me.AU_CHK_CCA = New Calleza.ImageCheckBox()
        Me.AU_LBL_Bis_1 = New Calleza.LabelControl()
        Me.AU_LBL_Bis_2 = New Calleza.LabelControl()
        Me.AU_PNL_3 = New Calleza.LayoutPanel()
        Me.AU_PNL_1 = New Calleza.LayoutPanel()
        Me.AU_PNL_2 = New Calleza.LayoutPanel()
        Me.AU_CHK_Frame = New Calleza.ImageCheckBox()
        CType(Me.AU_BTN_Cancel, System.ComponentModel.ISupportInitialize).BeginInit()
        CType(Me.AU_BTN_OK, System.ComponentModel.ISupportInitialize).BeginInit()
        Me.AU_PNL_3.SuspendLayout()
        Me.AU_PNL_1.SuspendLayout()
        Me.AU_PNL_2.SuspendLayout()
        Me.SuspendLayout()
        '
        'AU_UD_Drill_A
        '
        Me.AU_UD_Drill_A.Auto = False
        Me.AU_UD_Drill_A.BackColor = System.Drawing.Color.White
        Me.AU_UD_Drill_A.ControlText = "DA"
        Me.AU_UD_Drill_A.Def = CType(3.0!, Double)
        Me.AU_UD_Drill_A.Inc = CType(-1.0!, Double)
        Me.AU_UD_Drill_A.LayoutName = "X=3;Y=2"
        Me.AU_UD_Drill_A.Location = New System.Drawing.Point(100, 20)
        Me.AU_UD_Drill_A.Margin = New System.Windows.Forms.Padding(5)
        Me.AU_UD_Drill_A.Max = CType(1000.0!, Double)
        Me.AU_UD_Drill_A.Min = CType(0.0!, Double)
        Me.AU_UD_Drill_A.Name = "AU_UD_Drill_A"
        Me.AU_UD_Drill_A.OPS = ""
        Me.AU_UD_Drill_A.Size = New System.Drawing.Size(80, 20)
        Me.AU_UD_Drill_A.ToolTipText = "AU_UD_Drill_A"
        Me.AU_UD_Drill_A.Stellen = -1
        Me.AU_UD_Drill_A.Steps = True
        Me.AU_UD_Drill_A.DefaultSize = New System.Drawing.Size(80, 20)
        Me.AU_UD_Drill_A.TabIndex = 0
        Me.AU_UD_Drill_A.Tag = ""
        Me.AU_UD_Drill_A.Unit = Calleza.Unit2.Length
        '
        'AU_BTN_Cancel
        '
        Me.AU_BTN_Cancel.PictureSpec = "No"
        Me.AU_BTN_Cancel.Align = Calleza.Alignment2.Center2
        Me.AU_BTN_Cancel.ControlText = "Cancel"
        Me.AU_BTN_Cancel.Font = New System.Drawing.Font("Segoe UI", 12.0!, System.Drawing.FontStyle.Regular, System.Drawing.GraphicsUnit.Pixel)
        Me.AU_BTN_Cancel.LayoutName = "X=1;Y=1"
        Me.AU_BTN_Cancel.Location = New System.Drawing.Point(0, 0)
        Me.AU_BTN_Cancel.Name = "AU_BTN_Cancel"
        Me.AU_BTN_Cancel.Size = New System.Drawing.Size(140, 30)
        Me.AU_BTN_Cancel.ToolTipText = "Cancel"
        Me.AU_BTN_Cancel.DefaultSize = New System.Drawing.Size(140, 30)
        Me.AU_BTN_Cancel.TabIndex = 0
        Me.AU_BTN_Cancel.TabStop = False
        Me.AU_BTN_Cancel.Tag = ""
        '
        'AU_BTN_OK
        '
        Me.AU_BTN_OK.PictureSpec = "Yes"
        Me.AU_BTN_OK.Align = Calleza.Alignment2.Center2
        Me.AU_BTN_OK.ControlText = "OK"
        Me.AU_BTN_OK.Font = New System.Drawing.Font("Segoe UI", 12.0!, System.Drawing.FontStyle.Regular, System.Drawing.GraphicsUnit.Pixel)
        Me.AU_BTN_OK.LayoutName = "X=2;Y=1"
        Me.AU_BTN_OK.Location = New System.Drawing.Point(140, 0)
        Me.AU_BTN_OK.Name = "AU_BTN_OK"
        Me.AU_BTN_OK.Size = New System.Drawing.Size(140, 30)
        Me.AU_BTN_OK.ToolTipText = "OK"
        Me.AU_BTN_OK.DefaultSize = New System.Drawing.Size(140, 30)
        Me.AU_BTN_OK.TabIndex = 0
        Me.AU_BTN_OK.TabStop = False
        Me.AU_BTN_OK.Tag = ""
        '
        'AU_CHK_drill
        '
        Me.AU_CHK_drill.AutoSize = True
        Me.AU_CHK_drill.BackColor = System.Drawing.Color.White
        Me.AU_CHK_drill.ControlText = ""
        Me.AU_CHK_drill.DefaultValue = True
        Me.AU_CHK_drill.Font = New System.Drawing.Font("Arial", 11.25!, System.Drawing.FontStyle.Bold)
        Me.AU_CHK_drill.LayoutName = "X=2;Y=2;Align=L"
        Me.AU_CHK_drill.Location = New System.Drawing.Point(0, 20)
        Me.AU_CHK_drill.Margin = New System.Windows.Forms.Padding(4)
        Me.AU_CHK_drill.Name = "AU_CHK_drill"
        Me.AU_CHK_drill.Size = New System.Drawing.Size(100, 20)
        Me.AU_CHK_drill.ToolTipText = "AU_CHK_drill"
        Me.AU_CHK_drill.DefaultSize = New System.Drawing.Size(100, 20)
        Me.AU_CHK_drill.TabIndex = 0
        '
        'AU_CHK_CP
        '
        Me.AU_CHK_CP.AutoSize = True
        Me.AU_CHK_CP.BackColor = System.Drawing.Color.White
        Me.AU_CHK_CP.ControlText = ""
        Me.AU_CHK_CP.DefaultValue = True
        Me.AU_CHK_CP.Font = New System.Drawing.Font("Arial", 11.25!, System.Drawing.FontStyle.Bold)
        Me.AU_CHK_CP.LayoutName = "X=2;Y=3;Align=L"
        Me.AU_CHK_CP.Location = New System.Drawing.Point(0, 40)
        Me.AU_CHK_CP.Margin = New System.Windows.Forms.Padding(4)
        Me.AU_CHK_CP.Name = "AU_CHK_CP"
        Me.AU_CHK_CP.Size = New System.Drawing.Size(100, 20)
        Me.AU_CHK_CP.ToolTipText = "AU_CHK_CP"
        Me.AU_CHK_CP.DefaultSize = New System.Drawing.Size(100, 20)
        Me.AU_CHK_CP.TabIndex = 0
        '
        'AU_UD_Drill_B
        '
        Me.AU_UD_Drill_B.Auto = False
        Me.AU_UD_Drill_B.BackColor = System.Drawing.Color.White
        Me.AU_UD_Drill_B.ControlText = "DB"
        Me.AU_UD_Drill_B.Def = CType(3.0!, Double)
        Me.AU_UD_Drill_B.Inc = CType(-1.0!, Double)
        Me.AU_UD_Drill_B.LayoutName = "X=5;Y=2"
        Me.AU_UD_Drill_B.Location = New System.Drawing.Point(230, 20)
        Me.AU_UD_Drill_B.Margin = New System.Windows.Forms.Padding(5)
        Me.AU_UD_Drill_B.Max = CType(1000.0!, Double)
        Me.AU_UD_Drill_B.Min = CType(0.0!, Double)
        Me.AU_UD_Drill_B.Name = "AU_UD_Drill_B"
        Me.AU_UD_Drill_B.OPS = ""
        Me.AU_UD_Drill_B.Size = New System.Drawing.Size(80, 20)
        Me.AU_UD_Drill_B.ToolTipText = "AU_UD_Drill_B"
        Me.AU_UD_Drill_B.Stellen = -1
        Me.AU_UD_Drill_B.Steps = True
        Me.AU_UD_Drill_B.DefaultSize = New System.Drawing.Size(80, 20)
        Me.AU_UD_Drill_B.TabIndex = 0
        Me.AU_UD_Drill_B.Tag = ""
        Me.AU_UD_Drill_B.Unit = Calleza.Unit2.Length
        '
        'AU_UD_CP_B
        '
        Me.AU_UD_CP_B.Auto = False
        Me.AU_UD_CP_B.BackColor = System.Drawing.Color.White
        Me.AU_UD_CP_B.ControlText = "PB"
        Me.AU_UD_CP_B.Def = CType(3.0!, Double)
        Me.AU_UD_CP_B.Inc = CType(-1.0!, Double)
        Me.AU_UD_CP_B.LayoutName = "X=5;Y=3"
        Me.AU_UD_CP_B.Location = New System.Drawing.Point(230, 40)
        Me.AU_UD_CP_B.Margin = New System.Windows.Forms.Padding(5)
        Me.AU_UD_CP_B.Max = CType(1000.0!, Double)
        Me.AU_UD_CP_B.Min = CType(0.0!, Double)
        Me.AU_UD_CP_B.Name = "AU_UD_CP_B"
        Me.AU_UD_CP_B.OPS = ""
        Me.AU_UD_CP_B.Size = New System.Drawing.Size(80, 20)
        Me.AU_UD_CP_B.ToolTipText = "AU_UD_CP_B"
        Me.AU_UD_CP_B.Stellen = -1
        Me.AU_UD_CP_B.Steps = True
        Me.AU_UD_CP_B.DefaultSize = New System.Drawing.Size(80, 20)
        Me.AU_UD_CP_B.TabIndex = 0
        Me.AU_UD_CP_B.Tag = ""
        Me.AU_UD_CP_B.Unit = Calleza.Unit2.Length
        '
        'AU_UD_CP_A
        '
        Me.AU_UD_CP_A.Auto = False
        Me.AU_UD_CP_A.BackColor = System.Drawing.Color.White
        Me.AU_UD_CP_A.ControlText = "PA"
        Me.AU_UD_CP_A.Def = CType(3.0!, Double)
        Me.AU_UD_CP_A.Inc = CType(-1.0!, Double)
        Me.AU_UD_CP_A.LayoutName = "X=3;Y=3"
        Me.AU_UD_CP_A.Location = New System.Drawing.Point(100, 40)
        Me.AU_UD_CP_A.Margin = New System.Windows.Forms.Padding(5)
        Me.AU_UD_CP_A.Max = CType(1000.0!, Double)
        Me.AU_UD_CP_A.Min = CType(0.0!, Double)
        Me.AU_UD_CP_A.Name = "AU_UD_CP_A"
        Me.AU_UD_CP_A.OPS = ""
        Me.AU_UD_CP_A.Size = New System.Drawing.Size(80, 20)
        Me.AU_UD_CP_A.ToolTipText = "AU_UD_CP_A"
        Me.AU_UD_CP_A.Stellen = -1
        Me.AU_UD_CP_A.Steps = True
        Me.AU_UD_CP_A.DefaultSize = New System.Drawing.Size(80, 20)
        Me.AU_UD_CP_A.TabIndex = 0
        Me.AU_UD_CP_A.Tag = ""
        Me.AU_UD_CP_A.Unit = Calleza.Unit2.Length
        '
        'AU_CHK_C1
        '
        Me.AU_CHK_C1.AutoSize = True
        Me.AU_CHK_C1.BackColor = System.Drawing.Color.White
        Me.AU_CHK_C1.ControlText = "C"
        Me.AU_CHK_C1.DefaultValue = True
        Me.AU_CHK_C1.Font = New System.Drawing.Font("Arial", 11.25!, System.Drawing.FontStyle.Bold)
        Me.AU_CHK_C1.LayoutName = "X=2;Y=2;Align=L;GRP=C"
        Me.AU_CHK_C1.Location = New System.Drawing.Point(0, 20)
        Me.AU_CHK_C1.Margin = New System.Windows.Forms.Padding(4)
        Me.AU_CHK_C1.Name = "AU_CHK_C1"
        Me.AU_CHK_C1.Size = New System.Drawing.Size(100, 20)
        Me.AU_CHK_C1.ToolTipText = "AU_CHK_C1"
        Me.AU_CHK_C1.DefaultSize = New System.Drawing.Size(100, 20)
        Me.AU_CHK_C1.TabIndex = 0
        '
        'AU_CHK_OE
        '
        Me.AU_CHK_OE.AutoSize = True
        Me.AU_CHK_OE.BackColor = System.Drawing.Color.White
        Me.AU_CHK_OE.ControlText = "O"
        Me.AU_CHK_OE.DefaultValue = True
        Me.AU_CHK_OE.Font = New System.Drawing.Font("Arial", 11.25!, System.Drawing.FontStyle.Bold)
        Me.AU_CHK_OE.LayoutName = "X=2;Y=9;Align=L;GRP=O"
        Me.AU_CHK_OE.Location = New System.Drawing.Point(0, 160)
        Me.AU_CHK_OE.Margin = New System.Windows.Forms.Padding(4)
        Me.AU_CHK_OE.Name = "AU_CHK_OE"
        Me.AU_CHK_OE.Size = New System.Drawing.Size(100, 20)
        Me.AU_CHK_OE.ToolTipText = "AU_CHK_OE"
        Me.AU_CHK_OE.DefaultSize = New System.Drawing.Size(100, 20)
        Me.AU_CHK_OE.TabIndex = 0
        '
        'AU_CHK_C2
        '
        Me.AU_CHK_C2.AutoSize = True
        Me.AU_CHK_C2.BackColor = System.Drawing.Color.White
        Me.AU_CHK_C2.ControlText = "C"
        Me.AU_CHK_C2.DefaultValue = False
        Me.AU_CHK_C2.Font = New System.Drawing.Font("Arial", 11.25!, System.Drawing.FontStyle.Bold)
        Me.AU_CHK_C2.LayoutName = "X=2;Y=3;Align=L;GRP=C"
        Me.AU_CHK_C2.Location = New System.Drawing.Point(0, 40)
        Me.AU_CHK_C2.Margin = New System.Windows.Forms.Padding(4)
        Me.AU_CHK_C2.Name = "AU_CHK_C2"
        Me.AU_CHK_C2.Size = New System.Drawing.Size(100, 20)
        Me.AU_CHK_C2.ToolTipText = "AU_CHK_C2"
        Me.AU_CHK_C2.DefaultSize = New System.Drawing.Size(100, 20)
        Me.AU_CHK_C2.TabIndex = 0
        '
        'AU_CHK_CE
        '
        Me.AU_CHK_CE.AutoSize = True
        Me.AU_CHK_CE.BackColor = System.Drawing.Color.White
        Me.AU_CHK_CE.ControlText = "C"
        Me.AU_CHK_CE.DefaultValue = False
        Me.AU_CHK_CE.Font = New System.Drawing.Font("Arial", 11.25!, System.Drawing.FontStyle.Bold)
        Me.AU_CHK_CE.LayoutName = "X=2;Y=4;Align=L;GRP=C"
        Me.AU_CHK_CE.Location = New System.Drawing.Point(0, 60)
        Me.AU_CHK_CE.Margin = New System.Windows.Forms.Padding(4)
        Me.AU_CHK_CE.Name = "AU_CHK_CE"
        Me.AU_CHK_CE.Size = New System.Drawing.Size(100, 20)
        Me.AU_CHK_CE.ToolTipText = "AU_CHK_CE"
        Me.AU_CHK_CE.DefaultSize = New System.Drawing.Size(100, 20)
        Me.AU_CHK_CE.TabIndex = 0
        '
        'AU_CHK_CC
        '
        Me.AU_CHK_CC.AutoSize = True
        Me.AU_CHK_CC.BackColor = System.Drawing.Color.White
        Me.AU_CHK_CC.ControlText = "C"
        Me.AU_CHK_CC.DefaultValue = False
        Me.AU_CHK_CC.Font = New System.Drawing.Font("Arial", 11.25!, System.Drawing.FontStyle.Bold)
        Me.AU_CHK_CC.LayoutName = "X=2;Y=7;Align=L;GRP=C"
        Me.AU_CHK_CC.Location = New System.Drawing.Point(0, 120)
        Me.AU_CHK_CC.Margin = New System.Windows.Forms.Padding(4)
        Me.AU_CHK_CC.Name = "AU_CHK_CC"
        Me.AU_CHK_CC.Size = New System.Drawing.Size(100, 20)
        Me.AU_CHK_CC.ToolTipText = "AU_CHK_CC"
        Me.AU_CHK_CC.DefaultSize = New System.Drawing.Size(100, 20)
        Me.AU_CHK_CC.TabIndex = 0
        '
        'AU_CHK_OC
        '
        Me.AU_CHK_OC.AutoSize = True
        Me.AU_CHK_OC.BackColor = System.Drawing.Color.White
        Me.AU_CHK_OC.ControlText = "O"
        Me.AU_CHK_OC.DefaultValue = False
        Me.AU_CHK_OC.Font = New System.Drawing.Font("Arial", 11.25!, System.Drawing.FontStyle.Bold)
        Me.AU_CHK_OC.LayoutName = "X=2;Y=10;Align=L;GRP=O"
        Me.AU_CHK_OC.Location = New System.Drawing.Point(0, 180)
        Me.AU_CHK_OC.Margin = New System.Windows.Forms.Padding(4)
        Me.AU_CHK_OC.Name = "AU_CHK_OC"
        Me.AU_CHK_OC.Size = New System.Drawing.Size(100, 20)
        Me.AU_CHK_OC.ToolTipText = "AU_CHK_OC"
        Me.AU_CHK_OC.DefaultSize = New System.Drawing.Size(100, 20)
        Me.AU_CHK_OC.TabIndex = 0
        '
        'AU_LBL_Circles
        '
        Me.AU_LBL_Circles.ControlText = ""
        Me.AU_LBL_Circles.Font = New System.Drawing.Font("Segoe UI", 12.0!, System.Drawing.FontStyle.Regular, System.Drawing.GraphicsUnit.Pixel)
        Me.AU_LBL_Circles.LayoutName = "X=1;Y=1;L=5"
        Me.AU_LBL_Circles.Location = New System.Drawing.Point(0, 0)
        Me.AU_LBL_Circles.Name = "AU_LBL_Circles"
        Me.AU_LBL_Circles.Size = New System.Drawing.Size(100, 20)
        Me.AU_LBL_Circles.ToolTipText = "AU_LBL_Circles"
        Me.AU_LBL_Circles.DefaultSize = New System.Drawing.Size(100, 20)
        Me.AU_LBL_Circles.TabIndex = 0
        Me.AU_LBL_Circles.Tag = ""
        Me.AU_LBL_Circles.Text = "Kreise:"
        '
        'AU_LBL_C
        '
        Me.AU_LBL_C.ControlText = ""
        Me.AU_LBL_C.Font = New System.Drawing.Font("Segoe UI", 12.0!, System.Drawing.FontStyle.Regular, System.Drawing.GraphicsUnit.Pixel)
        Me.AU_LBL_C.LayoutName = "X=1;Y=1;L=2"
        Me.AU_LBL_C.Location = New System.Drawing.Point(0, 0)
        Me.AU_LBL_C.Name = "AU_LBL_C"
        Me.AU_LBL_C.Size = New System.Drawing.Size(100, 20)
        Me.AU_LBL_C.ToolTipText = "AU_LBL_C"
        Me.AU_LBL_C.DefaultSize = New System.Drawing.Size(100, 20)
        Me.AU_LBL_C.TabIndex = 0
        Me.AU_LBL_C.Tag = ""
        Me.AU_LBL_C.Text = "Geschlossene Konturen:"
        '
        'AU_LBL_O
        '
        Me.AU_LBL_O.ControlText = ""
        Me.AU_LBL_O.Font = New System.Drawing.Font("Segoe UI", 12.0!, System.Drawing.FontStyle.Regular, System.Drawing.GraphicsUnit.Pixel)
        Me.AU_LBL_O.LayoutName = "X=1;Y=8;L=2"
        Me.AU_LBL_O.Location = New System.Drawing.Point(0, 140)
        Me.AU_LBL_O.Name = "AU_LBL_O"
        Me.AU_LBL_O.Size = New System.Drawing.Size(100, 20)
        Me.AU_LBL_O.ToolTipText = "AU_LBL_O"
        Me.AU_LBL_O.DefaultSize = New System.Drawing.Size(100, 20)
        Me.AU_LBL_O.TabIndex = 0
        Me.AU_LBL_O.Tag = ""
        Me.AU_LBL_O.Text = "Offene Konturen:"
        '
        'AU_CHK_CCI
        '
        Me.AU_CHK_CCI.AutoSize = True
        Me.AU_CHK_CCI.BackColor = System.Drawing.Color.White
        Me.AU_CHK_CCI.ControlText = "C"
        Me.AU_CHK_CCI.DefaultValue = False
        Me.AU_CHK_CCI.Font = New System.Drawing.Font("Arial", 11.25!, System.Drawing.FontStyle.Bold)
        Me.AU_CHK_CCI.LayoutName = "X=2;Y=5;Align=L;GRP=C"
        Me.AU_CHK_CCI.Location = New System.Drawing.Point(0, 79)
        Me.AU_CHK_CCI.Margin = New System.Windows.Forms.Padding(4)
        Me.AU_CHK_CCI.Name = "AU_CHK_CCI"
        Me.AU_CHK_CCI.Size = New System.Drawing.Size(100, 20)
        Me.AU_CHK_CCI.ToolTipText = "AU_CHK_CCI"
        Me.AU_CHK_CCI.DefaultSize = New System.Drawing.Size(100, 20)
        Me.AU_CHK_CCI.TabIndex = 0
        '
        'AU_CHK_CCA
        '
        Me.AU_CHK_CCA.AutoSize = True
        Me.AU_CHK_CCA.BackColor = System.Drawing.Color.White
        Me.AU_CHK_CCA.ControlText = "C"
        Me.AU_CHK_CCA.DefaultValue = False
        Me.AU_CHK_CCA.Font = New System.Drawing.Font("Arial", 11.25!, System.Drawing.FontStyle.Bold)
        Me.AU_CHK_CCA.LayoutName = "X=2;Y=6;Align=L;GRP=C"
        Me.AU_CHK_CCA.Location = New System.Drawing.Point(0, 99)
        Me.AU_CHK_CCA.Margin = New System.Windows.Forms.Padding(4)
        Me.AU_CHK_CCA.Name = "AU_CHK_CCA"
        Me.AU_CHK_CCA.Size = New System.Drawing.Size(100, 20)
        Me.AU_CHK_CCA.ToolTipText = "AU_CHK_CCA"
        Me.AU_CHK_CCA.DefaultSize = New System.Drawing.Size(100, 20)
        Me.AU_CHK_CCA.TabIndex = 0
        '
        'AU_LBL_Bis_1
        '
        Me.AU_LBL_Bis_1.ControlText = ""
        Me.AU_LBL_Bis_1.Font = New System.Drawing.Font("Segoe UI", 12.0!, System.Drawing.FontStyle.Regular, System.Drawing.GraphicsUnit.Pixel)
        Me.AU_LBL_Bis_1.LayoutName = "X=4;Y=2"
        Me.AU_LBL_Bis_1.Location = New System.Drawing.Point(180, 20)
        Me.AU_LBL_Bis_1.Name = "AU_LBL_Bis_1"
        Me.AU_LBL_Bis_1.Size = New System.Drawing.Size(50, 20)
        Me.AU_LBL_Bis_1.ToolTipText = "AU_LBL_Bis"
        Me.AU_LBL_Bis_1.DefaultSize = New System.Drawing.Size(50, 20)
        Me.AU_LBL_Bis_1.TabIndex = 1
        Me.AU_LBL_Bis_1.Tag = ""
        Me.AU_LBL_Bis_1.Text = "bis:"
        '
        'AU_LBL_Bis_2
        '
        Me.AU_LBL_Bis_2.ControlText = ""
        Me.AU_LBL_Bis_2.Font = New System.Drawing.Font("Segoe UI", 12.0!, System.Drawing.FontStyle.Regular, System.Drawing.GraphicsUnit.Pixel)
        Me.AU_LBL_Bis_2.LayoutName = "X=4;Y=3"
        Me.AU_LBL_Bis_2.Location = New System.Drawing.Point(180, 40)
        Me.AU_LBL_Bis_2.Name = "AU_LBL_Bis_2"
        Me.AU_LBL_Bis_2.Size = New System.Drawing.Size(50, 20)
        Me.AU_LBL_Bis_2.ToolTipText = "AU_LBL_Bis"
        Me.AU_LBL_Bis_2.DefaultSize = New System.Drawing.Size(50, 20)
        Me.AU_LBL_Bis_2.TabIndex = 2
        Me.AU_LBL_Bis_2.Tag = ""
        Me.AU_LBL_Bis_2.Text = "bis:"
        '
        'AU_PNL_3
        '
        Me.AU_PNL_3.Controls.Add(Me.AU_BTN_Cancel)
        Me.AU_PNL_3.Controls.Add(Me.AU_BTN_OK)
        Me.AU_PNL_3.LayoutName = ""
        Me.AU_PNL_3.Location = New System.Drawing.Point(0, 283)
        Me.AU_PNL_3.Name = "AU_PNL_3"
        Me.AU_PNL_3.Size = New System.Drawing.Size(280, 30)
        Me.AU_PNL_3.TabIndex = 3
        '
        'AU_PNL_1
        '
        Me.AU_PNL_1.Controls.Add(Me.AU_LBL_Circles)
        Me.AU_PNL_1.Controls.Add(Me.AU_UD_Drill_A)
        Me.AU_PNL_1.Controls.Add(Me.AU_LBL_Bis_2)
        Me.AU_PNL_1.Controls.Add(Me.AU_CHK_drill)
        Me.AU_PNL_1.Controls.Add(Me.AU_LBL_Bis_1)
        Me.AU_PNL_1.Controls.Add(Me.AU_CHK_CP)
        Me.AU_PNL_1.Controls.Add(Me.AU_UD_Drill_B)
        Me.AU_PNL_1.Controls.Add(Me.AU_UD_CP_A)
        Me.AU_PNL_1.Controls.Add(Me.AU_UD_CP_B)
        Me.AU_PNL_1.LayoutName = ""
        Me.AU_PNL_1.Location = New System.Drawing.Point(0, 0)
        Me.AU_PNL_1.Name = "AU_PNL_1"
        Me.AU_PNL_1.Size = New System.Drawing.Size(310, 60)
        Me.AU_PNL_1.TabIndex = 4
        '
        'AU_PNL_2
        '
        Me.AU_PNL_2.Controls.Add(Me.AU_CHK_Frame)
        Me.AU_PNL_2.Controls.Add(Me.AU_LBL_C)
        Me.AU_PNL_2.Controls.Add(Me.AU_CHK_C1)
        Me.AU_PNL_2.Controls.Add(Me.AU_CHK_OE)
        Me.AU_PNL_2.Controls.Add(Me.AU_CHK_CCA)
        Me.AU_PNL_2.Controls.Add(Me.AU_CHK_C2)
        Me.AU_PNL_2.Controls.Add(Me.AU_CHK_CCI)
        Me.AU_PNL_2.Controls.Add(Me.AU_CHK_CE)
        Me.AU_PNL_2.Controls.Add(Me.AU_LBL_O)
        Me.AU_PNL_2.Controls.Add(Me.AU_CHK_CC)
        Me.AU_PNL_2.Controls.Add(Me.AU_CHK_OC)
        Me.AU_PNL_2.LayoutName = ""
        Me.AU_PNL_2.Location = New System.Drawing.Point(0, 60)
        Me.AU_PNL_2.Name = "AU_PNL_2"
        Me.AU_PNL_2.Size = New System.Drawing.Size(100, 224)
        Me.AU_PNL_2.TabIndex = 5
        '
        'AU_CHK_Frame
        '
        Me.AU_CHK_Frame.AutoSize = True
        Me.AU_CHK_Frame.BackColor = System.Drawing.Color.White
        Me.AU_CHK_Frame.ControlText = ""
        Me.AU_CHK_Frame.DefaultValue = False
        Me.AU_CHK_Frame.Font = New System.Drawing.Font("Arial", 11.25!, System.Drawing.FontStyle.Bold)
        Me.AU_CHK_Frame.LayoutName = "X=1;Y=12;Align=L;L=2"
        Me.AU_CHK_Frame.Location = New System.Drawing.Point(0, 204)
        Me.AU_CHK_Frame.Margin = New System.Windows.Forms.Padding(4)
        Me.AU_CHK_Frame.Name = "AU_CHK_Frame"
        Me.AU_CHK_Frame.Size = New System.Drawing.Size(100, 20)
        Me.AU_CHK_Frame.ToolTipText = "AU_CHK_Frame"
        Me.AU_CHK_Frame.DefaultSize = New System.Drawing.Size(100, 20)
        Me.AU_CHK_Frame.TabIndex = 1
        '
        'dlg_Auto
        '
        Me.ClientSize = New System.Drawing.Size(310, 344)
        Me.Controls.Add(Me.AU_PNL_2)
        Me.Controls.Add(Me.AU_PNL_1)
        Me.Controls.Add(Me.AU_PNL_3)
        Me.Name = "dlg_Auto"
        Me.ST = "dlg_Auto"
        Me.StartPosition = System.Windows.Forms.FormStartPosition.CenterParent
        Me.Text = "Automatische Fräsbahnerkennung"
        Me.TopMost = True
        CType(Me.AU_BTN_Cancel, System.ComponentModel.ISupportInitialize).EndInit()
        CType(Me.AU_BTN_OK, System.ComponentModel.ISupportInitialize).EndInit()
        Me.AU_PNL_3.ResumeLayout(False)
        Me.AU_PNL_1.ResumeLayout(False)
        Me.AU_PNL_1.PerformLayout()
        Me.AU_PNL_2.ResumeLayout(False)
        Me.AU_PNL_2.PerformLayout()
        Me.ResumeLayout(False)

    End Sub

    Friend WithEvents AU_BTN_Cancel As PictureButton
    Friend WithEvents AU_BTN_OK As PictureButton
    Friend WithEvents AU_UD_Drill_A As NumericUpDownControl
    Friend WithEvents AU_CHK_drill As ImageCheckBox
    Friend WithEvents AU_CHK_CP As ImageCheckBox
    Friend WithEvents AU_UD_Drill_B As NumericUpDownControl
    Friend WithEvents AU_UD_CP_B As NumericUpDownControl
    Friend WithEvents AU_UD_CP_A As NumericUpDownControl
    Friend WithEvents AU_CHK_C1 As ImageCheckBox
    Friend WithEvents AU_CHK_OE As ImageCheckBox
    Friend WithEvents AU_CHK_C2 As ImageCheckBox
    Friend WithEvents AU_CHK_CE As ImageCheckBox
    Friend WithEvents AU_CHK_CC As ImageCheckBox
    Friend WithEvents AU_CHK_OC As ImageCheckBox
    Friend WithEvents AU_LBL_Circles As LabelControl
    Friend WithEvents AU_LBL_C As LabelControl
    Friend WithEvents AU_LBL_O As LabelControl
    Friend WithEvents AU_CHK_CCI As ImageCheckBox
    Friend WithEvents AU_CHK_CCA As ImageCheckBox
    Friend WithEvents AU_LBL_Bis_1 As LabelControl
    Friend WithEvents AU_LBL_Bis_2 As LabelControl
    Friend WithEvents AU_PNL_3 As LayoutPanel
    Friend WithEvents AU_PNL_1 As LayoutPanel
    Friend WithEvents AU_PNL_2 As LayoutPanel
    Friend WithEvents AU_CHK_Frame As ImageCheckBox
End Class
End Namespace
