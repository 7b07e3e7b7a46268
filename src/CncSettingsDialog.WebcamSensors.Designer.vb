Namespace Calleza
Partial Class CncSettingsDialog
    Inherits DialogBase

    'NOTE: The following procedure is required by the Windows Form Designer
    'It can be modified using the Windows Form Designer.  
    'Do not modify it using the code editor.
    <System.Diagnostics.DebuggerStepThrough()> _
    Private Sub InitializeComponentPart9()
		'
		'CS_LBL_WC_M_Bottom
		'
		Me.CS_LBL_WC_M_Bottom.LYO = "X=1;Y=5"
		Me.CS_LBL_WC_M_Bottom.Location = New System.Drawing.Point(0, 80)
		Me.CS_LBL_WC_M_Bottom.Name = "CS_LBL_WC_M_Bottom"
		Me.CS_LBL_WC_M_Bottom.Size = New System.Drawing.Size(60, 20)
		Me.CS_LBL_WC_M_Bottom.ST = "CS_UD_WC_M_#Bottom"
		Me.CS_LBL_WC_M_Bottom.SZ = New System.Drawing.Size(60, 20)
		Me.CS_LBL_WC_M_Bottom.TabIndex = 100
		Me.CS_LBL_WC_M_Bottom.Tag = ""
		Me.CS_LBL_WC_M_Bottom.Text = "Fadenkreuz Rand unten:"
		Me.CS_LBL_WC_M_Bottom.TextAlign = System.Drawing.ContentAlignment.TopRight
		Me.CS_LBL_WC_M_Bottom.Visible = False
		'
		'CS_UD_WC_M_Left
		'
		Me.CS_UD_WC_M_Left.Auto = False
		Me.CS_UD_WC_M_Left.BackColor = System.Drawing.Color.White
		Me.CS_UD_WC_M_Left.CT = ""
		Me.CS_UD_WC_M_Left.Custom_Format = ""
		Me.CS_UD_WC_M_Left.Def = 0
		Me.CS_UD_WC_M_Left.Inc = -1
		Me.CS_UD_WC_M_Left.LYO = "X=2;Y=2;L=2"
		Me.CS_UD_WC_M_Left.Location = New System.Drawing.Point(60, 20)
		Me.CS_UD_WC_M_Left.Margin = New System.Windows.Forms.Padding(5)
		Me.CS_UD_WC_M_Left.Max = 10000
		Me.CS_UD_WC_M_Left.Min = 0
		Me.CS_UD_WC_M_Left.Name = "CS_UD_WC_M_Left"
		Me.CS_UD_WC_M_Left.OPS = ""
		Me.CS_UD_WC_M_Left.Size = New System.Drawing.Size(60, 20)
		Me.CS_UD_WC_M_Left.ST = "CS_UD_WC_M_#Left"
		Me.CS_UD_WC_M_Left.Stellen = -1
		Me.CS_UD_WC_M_Left.Steps = True
		Me.CS_UD_WC_M_Left.SZ = New System.Drawing.Size(60, 20)
		Me.CS_UD_WC_M_Left.TabIndex = 100
		Me.CS_UD_WC_M_Left.TabStop = False
		Me.CS_UD_WC_M_Left.Tag = ""
		Me.CS_UD_WC_M_Left.Unit = Global.Calleza.Unit2.[Integer]
		Me.CS_UD_WC_M_Left.Visible = False
		'
		'CS_LBL_WC_M_Top
		'
		Me.CS_LBL_WC_M_Top.CT = ""
		Me.CS_LBL_WC_M_Top.Font = New System.Drawing.Font("Segoe UI", 12.0!, System.Drawing.FontStyle.Regular, System.Drawing.GraphicsUnit.Pixel)
		Me.CS_LBL_WC_M_Top.LYO = "X=1;Y=4"
		Me.CS_LBL_WC_M_Top.Location = New System.Drawing.Point(0, 60)
		Me.CS_LBL_WC_M_Top.Name = "CS_LBL_WC_M_Top"
		Me.CS_LBL_WC_M_Top.Size = New System.Drawing.Size(60, 20)
		Me.CS_LBL_WC_M_Top.ST = "CS_UD_WC_M_#Top"
		Me.CS_LBL_WC_M_Top.SZ = New System.Drawing.Size(60, 20)
		Me.CS_LBL_WC_M_Top.TabIndex = 100
		Me.CS_LBL_WC_M_Top.Tag = ""
		Me.CS_LBL_WC_M_Top.Text = "Fadenkreuz Rand oben:"
		Me.CS_LBL_WC_M_Top.TextAlign = System.Drawing.ContentAlignment.TopRight
		Me.CS_LBL_WC_M_Top.Visible = False
		'
		'CS_UD_WC_M_Right
		'
		Me.CS_UD_WC_M_Right.Auto = False
		Me.CS_UD_WC_M_Right.BackColor = System.Drawing.Color.White
		Me.CS_UD_WC_M_Right.CT = ""
		Me.CS_UD_WC_M_Right.Custom_Format = ""
		Me.CS_UD_WC_M_Right.Def = 0
		Me.CS_UD_WC_M_Right.Inc = -1
		Me.CS_UD_WC_M_Right.LYO = "X=2;Y=3;L=2"
		Me.CS_UD_WC_M_Right.Location = New System.Drawing.Point(60, 40)
		Me.CS_UD_WC_M_Right.Margin = New System.Windows.Forms.Padding(5)
		Me.CS_UD_WC_M_Right.Max = 10000
		Me.CS_UD_WC_M_Right.Min = 0
		Me.CS_UD_WC_M_Right.Name = "CS_UD_WC_M_Right"
		Me.CS_UD_WC_M_Right.OPS = ""
		Me.CS_UD_WC_M_Right.Size = New System.Drawing.Size(60, 20)
		Me.CS_UD_WC_M_Right.ST = "CS_UD_WC_M_#Right"
		Me.CS_UD_WC_M_Right.Stellen = -1
		Me.CS_UD_WC_M_Right.Steps = True
		Me.CS_UD_WC_M_Right.SZ = New System.Drawing.Size(60, 20)
		Me.CS_UD_WC_M_Right.TabIndex = 100
		Me.CS_UD_WC_M_Right.TabStop = False
		Me.CS_UD_WC_M_Right.Tag = ""
		Me.CS_UD_WC_M_Right.Unit = Global.Calleza.Unit2.[Integer]
		Me.CS_UD_WC_M_Right.Visible = False
		'
		'CS_LBL_WC_M_Right
		'
		Me.CS_LBL_WC_M_Right.CT = ""
		Me.CS_LBL_WC_M_Right.Font = New System.Drawing.Font("Segoe UI", 12.0!, System.Drawing.FontStyle.Regular, System.Drawing.GraphicsUnit.Pixel)
		Me.CS_LBL_WC_M_Right.LYO = "X=1;Y=3"
		Me.CS_LBL_WC_M_Right.Location = New System.Drawing.Point(0, 40)
		Me.CS_LBL_WC_M_Right.Name = "CS_LBL_WC_M_Right"
		Me.CS_LBL_WC_M_Right.Size = New System.Drawing.Size(60, 20)
		Me.CS_LBL_WC_M_Right.ST = "CS_UD_WC_M_#Right"
		Me.CS_LBL_WC_M_Right.SZ = New System.Drawing.Size(60, 20)
		Me.CS_LBL_WC_M_Right.TabIndex = 100
		Me.CS_LBL_WC_M_Right.Tag = ""
		Me.CS_LBL_WC_M_Right.Text = "Fadenkreuz Rand rechts:"
		Me.CS_LBL_WC_M_Right.TextAlign = System.Drawing.ContentAlignment.TopRight
		Me.CS_LBL_WC_M_Right.Visible = False
		'
		'CS_UD_WC_M_Top
		'
		Me.CS_UD_WC_M_Top.Auto = False
		Me.CS_UD_WC_M_Top.BackColor = System.Drawing.Color.White
		Me.CS_UD_WC_M_Top.CT = ""
		Me.CS_UD_WC_M_Top.Custom_Format = ""
		Me.CS_UD_WC_M_Top.Def = 0
		Me.CS_UD_WC_M_Top.Inc = -1
		Me.CS_UD_WC_M_Top.LYO = "X=2;Y=4;L=2"
		Me.CS_UD_WC_M_Top.Location = New System.Drawing.Point(60, 60)
		Me.CS_UD_WC_M_Top.Margin = New System.Windows.Forms.Padding(5)
		Me.CS_UD_WC_M_Top.Max = 10000
		Me.CS_UD_WC_M_Top.Min = 0
		Me.CS_UD_WC_M_Top.Name = "CS_UD_WC_M_Top"
		Me.CS_UD_WC_M_Top.OPS = ""
		Me.CS_UD_WC_M_Top.Size = New System.Drawing.Size(60, 20)
		Me.CS_UD_WC_M_Top.ST = "CS_UD_WC_M_#Top"
		Me.CS_UD_WC_M_Top.Stellen = -1
		Me.CS_UD_WC_M_Top.Steps = True
		Me.CS_UD_WC_M_Top.SZ = New System.Drawing.Size(60, 20)
		Me.CS_UD_WC_M_Top.TabIndex = 100
		Me.CS_UD_WC_M_Top.TabStop = False
		Me.CS_UD_WC_M_Top.Tag = ""
		Me.CS_UD_WC_M_Top.Unit = Global.Calleza.Unit2.[Integer]
		Me.CS_UD_WC_M_Top.Visible = False
		'
		'CS_LBL_WC_M_Left
		'
		Me.CS_LBL_WC_M_Left.CT = ""
		Me.CS_LBL_WC_M_Left.Font = New System.Drawing.Font("Segoe UI", 12.0!, System.Drawing.FontStyle.Regular, System.Drawing.GraphicsUnit.Pixel)
		Me.CS_LBL_WC_M_Left.LYO = "X=1;Y=2"
		Me.CS_LBL_WC_M_Left.Location = New System.Drawing.Point(0, 20)
		Me.CS_LBL_WC_M_Left.Name = "CS_LBL_WC_M_Left"
		Me.CS_LBL_WC_M_Left.Size = New System.Drawing.Size(60, 20)
		Me.CS_LBL_WC_M_Left.ST = "CS_UD_WC_M_#Left"
		Me.CS_LBL_WC_M_Left.SZ = New System.Drawing.Size(60, 20)
		Me.CS_LBL_WC_M_Left.TabIndex = 100
		Me.CS_LBL_WC_M_Left.Tag = ""
		Me.CS_LBL_WC_M_Left.Text = "Fadenkreuz Rand links:"
		Me.CS_LBL_WC_M_Left.TextAlign = System.Drawing.ContentAlignment.TopRight
		Me.CS_LBL_WC_M_Left.Visible = False
		'
		'CS_UD_WC_M_Bottom
		'
		Me.CS_UD_WC_M_Bottom.Auto = False
		Me.CS_UD_WC_M_Bottom.BackColor = System.Drawing.Color.White
		Me.CS_UD_WC_M_Bottom.CT = ""
		Me.CS_UD_WC_M_Bottom.Custom_Format = ""
		Me.CS_UD_WC_M_Bottom.Def = 0
		Me.CS_UD_WC_M_Bottom.Inc = -1
		Me.CS_UD_WC_M_Bottom.LYO = "X=2;Y=5;L=2"
		Me.CS_UD_WC_M_Bottom.Location = New System.Drawing.Point(60, 80)
		Me.CS_UD_WC_M_Bottom.Margin = New System.Windows.Forms.Padding(5)
		Me.CS_UD_WC_M_Bottom.Max = 10000
		Me.CS_UD_WC_M_Bottom.Min = 0
		Me.CS_UD_WC_M_Bottom.Name = "CS_UD_WC_M_Bottom"
		Me.CS_UD_WC_M_Bottom.OPS = ""
		Me.CS_UD_WC_M_Bottom.Size = New System.Drawing.Size(60, 20)
		Me.CS_UD_WC_M_Bottom.ST = "CS_UD_WC_M_#Bottom"
		Me.CS_UD_WC_M_Bottom.Stellen = -1
		Me.CS_UD_WC_M_Bottom.Steps = True
		Me.CS_UD_WC_M_Bottom.SZ = New System.Drawing.Size(60, 20)
		Me.CS_UD_WC_M_Bottom.TabIndex = 100
		Me.CS_UD_WC_M_Bottom.TabStop = False
		Me.CS_UD_WC_M_Bottom.Tag = ""
		Me.CS_UD_WC_M_Bottom.Unit = Global.Calleza.Unit2.[Integer]
		Me.CS_UD_WC_M_Bottom.Visible = False
		'
		'CS_UD_WC_X
		'
		Me.CS_UD_WC_X.Auto = False
		Me.CS_UD_WC_X.BackColor = System.Drawing.Color.White
		Me.CS_UD_WC_X.CT = ""
		Me.CS_UD_WC_X.Custom_Format = ""
		Me.CS_UD_WC_X.Def = 0
		Me.CS_UD_WC_X.Inc = -1
		Me.CS_UD_WC_X.LYO = "X=2;Y=6;L=2"
		Me.CS_UD_WC_X.Location = New System.Drawing.Point(60, 100)
		Me.CS_UD_WC_X.Margin = New System.Windows.Forms.Padding(5)
		Me.CS_UD_WC_X.Max = 10000
		Me.CS_UD_WC_X.Min = -10000
		Me.CS_UD_WC_X.Name = "CS_UD_WC_X"
		Me.CS_UD_WC_X.OPS = ""
		Me.CS_UD_WC_X.Size = New System.Drawing.Size(60, 20)
		Me.CS_UD_WC_X.ST = "CS_UD_WC_X"
		Me.CS_UD_WC_X.Stellen = -1
		Me.CS_UD_WC_X.Steps = True
		Me.CS_UD_WC_X.SZ = New System.Drawing.Size(60, 20)
		Me.CS_UD_WC_X.TabIndex = 100
		Me.CS_UD_WC_X.TabStop = False
		Me.CS_UD_WC_X.Tag = ""
		Me.CS_UD_WC_X.Unit = Global.Calleza.Unit2.Length
		Me.CS_UD_WC_X.Visible = False
		'
		'CS_CHK_WC_Align
		'
		Me.CS_CHK_WC_Align.BackColor = System.Drawing.Color.White
		Me.CS_CHK_WC_Align.CT = ""
		Me.CS_CHK_WC_Align.Def = False
		Me.CS_CHK_WC_Align.Font = New System.Drawing.Font("Arial", 9.0!, System.Drawing.FontStyle.Bold, System.Drawing.GraphicsUnit.Point, CType(0, Byte))
		Me.CS_CHK_WC_Align.LYO = "X=1;Y=8;L=3"
		Me.CS_CHK_WC_Align.Location = New System.Drawing.Point(60, 141)
		Me.CS_CHK_WC_Align.Margin = New System.Windows.Forms.Padding(4)
		Me.CS_CHK_WC_Align.Name = "CS_CHK_WC_Align"
		Me.CS_CHK_WC_Align.Size = New System.Drawing.Size(60, 20)
		Me.CS_CHK_WC_Align.ST = "CS_CHK_WC_Align"
		Me.CS_CHK_WC_Align.SZ = New System.Drawing.Size(60, 20)
		Me.CS_CHK_WC_Align.TabIndex = 100
		Me.CS_CHK_WC_Align.TabStop = False
		Me.CS_CHK_WC_Align.Visible = False
		'
		'CS_UD_WC_Y
		'
		Me.CS_UD_WC_Y.Auto = False
		Me.CS_UD_WC_Y.BackColor = System.Drawing.Color.White
		Me.CS_UD_WC_Y.CT = ""
		Me.CS_UD_WC_Y.Custom_Format = ""
		Me.CS_UD_WC_Y.Def = 0
		Me.CS_UD_WC_Y.Inc = -1
		Me.CS_UD_WC_Y.LYO = "X=2;Y=7;L=2"
		Me.CS_UD_WC_Y.Location = New System.Drawing.Point(60, 120)
		Me.CS_UD_WC_Y.Margin = New System.Windows.Forms.Padding(5)
		Me.CS_UD_WC_Y.Max = 10000
		Me.CS_UD_WC_Y.Min = -10000
		Me.CS_UD_WC_Y.Name = "CS_UD_WC_Y"
		Me.CS_UD_WC_Y.OPS = ""
		Me.CS_UD_WC_Y.Size = New System.Drawing.Size(60, 20)
		Me.CS_UD_WC_Y.ST = "CS_UD_WC_Y"
		Me.CS_UD_WC_Y.Stellen = -1
		Me.CS_UD_WC_Y.Steps = True
		Me.CS_UD_WC_Y.SZ = New System.Drawing.Size(60, 20)
		Me.CS_UD_WC_Y.TabIndex = 100
		Me.CS_UD_WC_Y.TabStop = False
		Me.CS_UD_WC_Y.Tag = ""
		Me.CS_UD_WC_Y.Unit = Global.Calleza.Unit2.Length
		Me.CS_UD_WC_Y.Visible = False
		'
		'CS_EDT_WC_Path
		'
		Me.CS_EDT_WC_Path.BackColor = System.Drawing.Color.White
		Me.CS_EDT_WC_Path.BorderStyle = System.Windows.Forms.BorderStyle.FixedSingle
		Me.CS_EDT_WC_Path.CT = ""
		Me.CS_EDT_WC_Path.Font = New System.Drawing.Font("Segoe UI", 10.0!, System.Drawing.FontStyle.Bold, System.Drawing.GraphicsUnit.Pixel)
		Me.CS_EDT_WC_Path.Linecount = 1
		Me.CS_EDT_WC_Path.LYO = "X=2;Y=1;W_MIN=200"
		Me.CS_EDT_WC_Path.Location = New System.Drawing.Point(60, 0)
		Me.CS_EDT_WC_Path.Name = "CS_EDT_WC_Path"
		Me.CS_EDT_WC_Path.OPS = ""
		Me.CS_EDT_WC_Path.Size = New System.Drawing.Size(40, 21)
		Me.CS_EDT_WC_Path.ST = "CS_EDT_WC_Path"
		Me.CS_EDT_WC_Path.SZ = New System.Drawing.Size(40, 20)
		Me.CS_EDT_WC_Path.TabIndex = 100
		Me.CS_EDT_WC_Path.TabStop = False
		Me.CS_EDT_WC_Path.Tag = ""
		Me.CS_EDT_WC_Path.Visible = False
		'
		'CS_PNL_Sensors
		'
		Me.CS_PNL_Sensors.BackColor = System.Drawing.Color.White
		Me.CS_PNL_Sensors.Controls.Add(Me.CS_PNL_Sensor)
		Me.CS_PNL_Sensors.Controls.Add(Me.CS_TAB_Sensors)
		Me.CS_PNL_Sensors.LYO = ""
		Me.CS_PNL_Sensors.Location = New System.Drawing.Point(1019, 781)
		Me.CS_PNL_Sensors.Name = "CS_PNL_Sensors"
		Me.CS_PNL_Sensors.Size = New System.Drawing.Size(467, 276)
		Me.CS_PNL_Sensors.TabIndex = 100
		Me.CS_PNL_Sensors.Visible = False
		'
		'CS_PNL_Sensor
		'
		Me.CS_PNL_Sensor.BackColor = System.Drawing.Color.White
		Me.CS_PNL_Sensor.Controls.Add(Me.CS_LST_S_Ignore)
		Me.CS_PNL_Sensor.Controls.Add(Me.CS_UD_S_Value_CP)
		Me.CS_PNL_Sensor.Controls.Add(Me.CS_UD_S_Value_CA)
		Me.CS_PNL_Sensor.Controls.Add(Me.CS_LBL_S_Ignore)
		Me.CS_PNL_Sensor.Controls.Add(Me.CS_LBL_S_Show)
		Me.CS_PNL_Sensor.Controls.Add(Me.CS_UD_S_Raw_CP)
		Me.CS_PNL_Sensor.Controls.Add(Me.CS_UD_S_Raw_CA)
		Me.CS_PNL_Sensor.Controls.Add(Me.CS_EDT_S_Unit)
		Me.CS_PNL_Sensor.Controls.Add(Me.CS_LBL_S_Unit)
		Me.CS_PNL_Sensor.Controls.Add(Me.CS_LBL_S_Conversion)
		Me.CS_PNL_Sensor.Controls.Add(Me.CS_LBL_S_Preset)
		Me.CS_PNL_Sensor.Controls.Add(Me.CS_LST_S_Preset)
		Me.CS_PNL_Sensor.Controls.Add(Me.CS_UD_S_Value)
		Me.CS_PNL_Sensor.Controls.Add(Me.CS_LBL_S_Value)
		Me.CS_PNL_Sensor.Controls.Add(Me.CS_UD_S_Raw)
		Me.CS_PNL_Sensor.Controls.Add(Me.CS_LBL_S_Raw)
		Me.CS_PNL_Sensor.Controls.Add(Me.CS_LBL_S_Typ)
		Me.CS_PNL_Sensor.Controls.Add(Me.CS_LST_S_Typ)
		Me.CS_PNL_Sensor.Controls.Add(Me.CS_UD_S_OK_Max)
		Me.CS_PNL_Sensor.Controls.Add(Me.CS_UD_S_OK_Min)
		Me.CS_PNL_Sensor.Controls.Add(Me.CS_LBL_S_OK_Range)
		Me.CS_PNL_Sensor.Controls.Add(Me.CS_UD_S_View_Max)
		Me.CS_PNL_Sensor.Controls.Add(Me.CS_UD_S_View_Min)
		Me.CS_PNL_Sensor.Controls.Add(Me.CS_LBL_S_View_Range)
		Me.CS_PNL_Sensor.Controls.Add(Me.CS_EDT_S_Name)
		Me.CS_PNL_Sensor.Controls.Add(Me.CS_LBL_S_Name)
		Me.CS_PNL_Sensor.Controls.Add(Me.CS_CHK_S_Show)
		Me.CS_PNL_Sensor.Controls.Add(Me.CS_LST_S_Conversion)
		Me.CS_PNL_Sensor.LYO = ""
		Me.CS_PNL_Sensor.Location = New System.Drawing.Point(138, 3)
		Me.CS_PNL_Sensor.Name = "CS_PNL_Sensor"
		Me.CS_PNL_Sensor.Size = New System.Drawing.Size(329, 270)
		Me.CS_PNL_Sensor.TabIndex = 100
		Me.CS_PNL_Sensor.Visible = False
		'
		'CS_LST_S_Ignore
		'
		Me.CS_LST_S_Ignore.BackColor = System.Drawing.Color.White
		Me.CS_LST_S_Ignore.CT = "S_Typ"
		Me.CS_LST_S_Ignore.Font = New System.Drawing.Font("Segoe UI", 12.0!, System.Drawing.FontStyle.Regular, System.Drawing.GraphicsUnit.Pixel)
		Me.CS_LST_S_Ignore.Items = "SI_Yes;SI_No;SI_Auto;SI_Man"
		Me.CS_LST_S_Ignore.LYO = "X=2;Y=5"
		Me.CS_LST_S_Ignore.Location = New System.Drawing.Point(80, 80)
		Me.CS_LST_S_Ignore.Margin = New System.Windows.Forms.Padding(5)
		Me.CS_LST_S_Ignore.Name = "CS_LST_S_Ignore"
		Me.CS_LST_S_Ignore.Size = New System.Drawing.Size(80, 20)
		Me.CS_LST_S_Ignore.ST = "CS_LST_S_Ignore"
		Me.CS_LST_S_Ignore.SZ = New System.Drawing.Size(80, 20)
		Me.CS_LST_S_Ignore.TabIndex = 100
		Me.CS_LST_S_Ignore.TabStop = False
		Me.CS_LST_S_Ignore.Tag = ""
		Me.CS_LST_S_Ignore.Typ = Global.Calleza.DataDialogType.Presets
		Me.CS_LST_S_Ignore.Visible = False
		'
		'CS_UD_S_Value_CP
		'
		Me.CS_UD_S_Value_CP.Auto = False
		Me.CS_UD_S_Value_CP.BackColor = System.Drawing.Color.White
		Me.CS_UD_S_Value_CP.CT = "S_Calib"
		Me.CS_UD_S_Value_CP.Custom_Format = ""
		Me.CS_UD_S_Value_CP.Def = 0
		Me.CS_UD_S_Value_CP.Inc = -1
		Me.CS_UD_S_Value_CP.LYO = "X=4;Y=9"
		Me.CS_UD_S_Value_CP.Location = New System.Drawing.Point(240, 119)
		Me.CS_UD_S_Value_CP.Margin = New System.Windows.Forms.Padding(5)
		Me.CS_UD_S_Value_CP.Max = 20
		Me.CS_UD_S_Value_CP.Min = -20
		Me.CS_UD_S_Value_CP.Name = "CS_UD_S_Value_CP"
		Me.CS_UD_S_Value_CP.OPS = ""
		Me.CS_UD_S_Value_CP.Size = New System.Drawing.Size(80, 20)
		Me.CS_UD_S_Value_CP.ST = "CS_UD_S_Value_CP"
		Me.CS_UD_S_Value_CP.Stellen = 2
		Me.CS_UD_S_Value_CP.Steps = False
		Me.CS_UD_S_Value_CP.SZ = New System.Drawing.Size(80, 20)
		Me.CS_UD_S_Value_CP.TabIndex = 100
		Me.CS_UD_S_Value_CP.Tag = ""
		Me.CS_UD_S_Value_CP.Unit = Global.Calleza.Unit2.Prozent
		Me.CS_UD_S_Value_CP.Visible = False
		'
		'CS_UD_S_Value_CA
		'
		Me.CS_UD_S_Value_CA.Auto = False
		Me.CS_UD_S_Value_CA.BackColor = System.Drawing.Color.White
		Me.CS_UD_S_Value_CA.CT = "S_Calib"
		Me.CS_UD_S_Value_CA.Custom_Format = ""
		Me.CS_UD_S_Value_CA.Def = 0
		Me.CS_UD_S_Value_CA.Inc = -1
		Me.CS_UD_S_Value_CA.LYO = "X=3;Y=9"
		Me.CS_UD_S_Value_CA.Location = New System.Drawing.Point(160, 119)
		Me.CS_UD_S_Value_CA.Margin = New System.Windows.Forms.Padding(5)
		Me.CS_UD_S_Value_CA.Max = 1000000
		Me.CS_UD_S_Value_CA.Min = -1000000
		Me.CS_UD_S_Value_CA.Name = "CS_UD_S_Value_CA"
		Me.CS_UD_S_Value_CA.OPS = ""
		Me.CS_UD_S_Value_CA.Size = New System.Drawing.Size(80, 20)
		Me.CS_UD_S_Value_CA.ST = "CS_UD_S_Value_CA"
		Me.CS_UD_S_Value_CA.Stellen = -1
		Me.CS_UD_S_Value_CA.Steps = False
		Me.CS_UD_S_Value_CA.SZ = New System.Drawing.Size(80, 20)
		Me.CS_UD_S_Value_CA.TabIndex = 100
		Me.CS_UD_S_Value_CA.Tag = ""
		Me.CS_UD_S_Value_CA.Unit = Global.Calleza.Unit2.Float_4
		Me.CS_UD_S_Value_CA.Visible = False
		'
		'CS_LBL_S_Ignore
		'
		Me.CS_LBL_S_Ignore.CT = ""
		Me.CS_LBL_S_Ignore.Font = New System.Drawing.Font("Segoe UI", 12.0!, System.Drawing.FontStyle.Regular, System.Drawing.GraphicsUnit.Pixel)
		Me.CS_LBL_S_Ignore.LYO = "X=1;Y=5"
		Me.CS_LBL_S_Ignore.Location = New System.Drawing.Point(0, 80)
		Me.CS_LBL_S_Ignore.Name = "CS_LBL_S_Ignore"
		Me.CS_LBL_S_Ignore.Size = New System.Drawing.Size(80, 20)
		Me.CS_LBL_S_Ignore.ST = "CS_LST_S_Ignore"
		Me.CS_LBL_S_Ignore.SZ = New System.Drawing.Size(80, 20)
		Me.CS_LBL_S_Ignore.TabIndex = 100
		Me.CS_LBL_S_Ignore.Tag = ""
		Me.CS_LBL_S_Ignore.Text = "Ignorieren:"
		Me.CS_LBL_S_Ignore.TextAlign = System.Drawing.ContentAlignment.TopRight
		Me.CS_LBL_S_Ignore.Visible = False
		'
		'CS_LBL_S_Show
		'
		Me.CS_LBL_S_Show.CT = ""
		Me.CS_LBL_S_Show.Font = New System.Drawing.Font("Segoe UI", 12.0!, System.Drawing.FontStyle.Regular, System.Drawing.GraphicsUnit.Pixel)
		Me.CS_LBL_S_Show.LYO = "X=1;Y=4"
		Me.CS_LBL_S_Show.Location = New System.Drawing.Point(0, 60)
		Me.CS_LBL_S_Show.Name = "CS_LBL_S_Show"
		Me.CS_LBL_S_Show.Size = New System.Drawing.Size(80, 20)
		Me.CS_LBL_S_Show.ST = "CS_CHK_S_Show"
		Me.CS_LBL_S_Show.SZ = New System.Drawing.Size(80, 20)
		Me.CS_LBL_S_Show.TabIndex = 100
		Me.CS_LBL_S_Show.Tag = ""
		Me.CS_LBL_S_Show.Text = "Anzeigen:"
		Me.CS_LBL_S_Show.TextAlign = System.Drawing.ContentAlignment.TopRight
		Me.CS_LBL_S_Show.Visible = False
		'
		'CS_UD_S_Raw_CP
		'
		Me.CS_UD_S_Raw_CP.Auto = False
		Me.CS_UD_S_Raw_CP.BackColor = System.Drawing.Color.White
		Me.CS_UD_S_Raw_CP.CT = "S_Calib"
		Me.CS_UD_S_Raw_CP.Custom_Format = ""
		Me.CS_UD_S_Raw_CP.Def = 0
		Me.CS_UD_S_Raw_CP.Inc = -1
		Me.CS_UD_S_Raw_CP.LYO = "X=4;Y=3"
		Me.CS_UD_S_Raw_CP.Location = New System.Drawing.Point(240, 40)
		Me.CS_UD_S_Raw_CP.Margin = New System.Windows.Forms.Padding(5)
		Me.CS_UD_S_Raw_CP.Max = 20
		Me.CS_UD_S_Raw_CP.Min = -20
		Me.CS_UD_S_Raw_CP.Name = "CS_UD_S_Raw_CP"
		Me.CS_UD_S_Raw_CP.OPS = ""
		Me.CS_UD_S_Raw_CP.Size = New System.Drawing.Size(80, 20)
		Me.CS_UD_S_Raw_CP.ST = "CS_UD_S_Raw_CP"
		Me.CS_UD_S_Raw_CP.Stellen = 2
		Me.CS_UD_S_Raw_CP.Steps = False
		Me.CS_UD_S_Raw_CP.SZ = New System.Drawing.Size(80, 20)
		Me.CS_UD_S_Raw_CP.TabIndex = 100
		Me.CS_UD_S_Raw_CP.Tag = ""
		Me.CS_UD_S_Raw_CP.Unit = Global.Calleza.Unit2.Prozent
		Me.CS_UD_S_Raw_CP.Visible = False
		'
		'CS_UD_S_Raw_CA
		'
		Me.CS_UD_S_Raw_CA.Auto = False
		Me.CS_UD_S_Raw_CA.BackColor = System.Drawing.Color.White
		Me.CS_UD_S_Raw_CA.CT = "S_Calib"
		Me.CS_UD_S_Raw_CA.Custom_Format = ""
		Me.CS_UD_S_Raw_CA.Def = 0
		Me.CS_UD_S_Raw_CA.Inc = -1
		Me.CS_UD_S_Raw_CA.LYO = "X=3;Y=3"
		Me.CS_UD_S_Raw_CA.Location = New System.Drawing.Point(160, 40)
		Me.CS_UD_S_Raw_CA.Margin = New System.Windows.Forms.Padding(5)
		Me.CS_UD_S_Raw_CA.Max = 1000000
		Me.CS_UD_S_Raw_CA.Min = -1000000
		Me.CS_UD_S_Raw_CA.Name = "CS_UD_S_Raw_CA"
		Me.CS_UD_S_Raw_CA.OPS = ""
		Me.CS_UD_S_Raw_CA.Size = New System.Drawing.Size(80, 20)
		Me.CS_UD_S_Raw_CA.ST = "CS_UD_S_Raw_CA"
		Me.CS_UD_S_Raw_CA.Stellen = -1
		Me.CS_UD_S_Raw_CA.Steps = False
		Me.CS_UD_S_Raw_CA.SZ = New System.Drawing.Size(80, 20)
		Me.CS_UD_S_Raw_CA.TabIndex = 100
		Me.CS_UD_S_Raw_CA.Tag = ""
		Me.CS_UD_S_Raw_CA.Unit = Global.Calleza.Unit2.Float_4
		Me.CS_UD_S_Raw_CA.Visible = False
		'
		'CS_EDT_S_Unit
		'
		Me.CS_EDT_S_Unit.BackColor = System.Drawing.Color.White
		Me.CS_EDT_S_Unit.BorderStyle = System.Windows.Forms.BorderStyle.FixedSingle
		Me.CS_EDT_S_Unit.CT = "S_Unit"
		Me.CS_EDT_S_Unit.Font = New System.Drawing.Font("Segoe UI", 10.0!, System.Drawing.FontStyle.Bold, System.Drawing.GraphicsUnit.Pixel)
		Me.CS_EDT_S_Unit.Linecount = 1
		Me.CS_EDT_S_Unit.LYO = "X=2;Y=10"
		Me.CS_EDT_S_Unit.Location = New System.Drawing.Point(80, 138)
		Me.CS_EDT_S_Unit.Name = "CS_EDT_S_Unit"
		Me.CS_EDT_S_Unit.OPS = ""
		Me.CS_EDT_S_Unit.Size = New System.Drawing.Size(80, 20)
		Me.CS_EDT_S_Unit.ST = "CS_EDT_S_Unit"
		Me.CS_EDT_S_Unit.SZ = New System.Drawing.Size(80, 20)
		Me.CS_EDT_S_Unit.TabIndex = 100
		Me.CS_EDT_S_Unit.Tag = ""
		Me.CS_EDT_S_Unit.TextAlign = System.Windows.Forms.HorizontalAlignment.Right
		Me.CS_EDT_S_Unit.Visible = False
		'
		'CS_LBL_S_Unit
		'
		Me.CS_LBL_S_Unit.CT = ""
		Me.CS_LBL_S_Unit.Font = New System.Drawing.Font("Segoe UI", 12.0!, System.Drawing.FontStyle.Regular, System.Drawing.GraphicsUnit.Pixel)
		Me.CS_LBL_S_Unit.LYO = "X=1;Y=10"
		Me.CS_LBL_S_Unit.Location = New System.Drawing.Point(0, 138)
		Me.CS_LBL_S_Unit.Name = "CS_LBL_S_Unit"
		Me.CS_LBL_S_Unit.Size = New System.Drawing.Size(80, 20)
		Me.CS_LBL_S_Unit.ST = "CS_EDT_S_Unit"
		Me.CS_LBL_S_Unit.SZ = New System.Drawing.Size(80, 20)
		Me.CS_LBL_S_Unit.TabIndex = 100
		Me.CS_LBL_S_Unit.Tag = ""
		Me.CS_LBL_S_Unit.Text = "Messwert Formatierung:"
		Me.CS_LBL_S_Unit.TextAlign = System.Drawing.ContentAlignment.TopRight
		Me.CS_LBL_S_Unit.Visible = False
		'
		'CS_LBL_S_Conversion
		'
		Me.CS_LBL_S_Conversion.CT = ""
		Me.CS_LBL_S_Conversion.Font = New System.Drawing.Font("Segoe UI", 12.0!, System.Drawing.FontStyle.Regular, System.Drawing.GraphicsUnit.Pixel)
		Me.CS_LBL_S_Conversion.LYO = "X=1;Y=14"
		Me.CS_LBL_S_Conversion.Location = New System.Drawing.Point(0, 197)
		Me.CS_LBL_S_Conversion.Name = "CS_LBL_S_Conversion"
		Me.CS_LBL_S_Conversion.Size = New System.Drawing.Size(80, 20)
		Me.CS_LBL_S_Conversion.ST = "CS_LST_S_Conversion"
		Me.CS_LBL_S_Conversion.SZ = New System.Drawing.Size(80, 20)
		Me.CS_LBL_S_Conversion.TabIndex = 100
		Me.CS_LBL_S_Conversion.Tag = ""
		Me.CS_LBL_S_Conversion.Text = "Umrechnungstabelle:"
		Me.CS_LBL_S_Conversion.TextAlign = System.Drawing.ContentAlignment.TopRight
		Me.CS_LBL_S_Conversion.Visible = False
		'
		'CS_LBL_S_Preset
		'
		Me.CS_LBL_S_Preset.CT = ""
		Me.CS_LBL_S_Preset.Font = New System.Drawing.Font("Segoe UI", 12.0!, System.Drawing.FontStyle.Regular, System.Drawing.GraphicsUnit.Pixel)
		Me.CS_LBL_S_Preset.LYO = "X=1;Y=8"
		Me.CS_LBL_S_Preset.Location = New System.Drawing.Point(0, 100)
		Me.CS_LBL_S_Preset.Name = "CS_LBL_S_Preset"
		Me.CS_LBL_S_Preset.Size = New System.Drawing.Size(80, 20)
		Me.CS_LBL_S_Preset.ST = "CS_LST_S_Preset"
		Me.CS_LBL_S_Preset.SZ = New System.Drawing.Size(80, 20)
		Me.CS_LBL_S_Preset.TabIndex = 100
		Me.CS_LBL_S_Preset.Tag = ""
		Me.CS_LBL_S_Preset.Text = "Sensorvoreinstellung:"
		Me.CS_LBL_S_Preset.TextAlign = System.Drawing.ContentAlignment.TopRight
		Me.CS_LBL_S_Preset.Visible = False
		'
		'CS_LST_S_Preset
		'
		Me.CS_LST_S_Preset.BackColor = System.Drawing.Color.White
		Me.CS_LST_S_Preset.CT = "CS_LST_S_Preset"
		Me.CS_LST_S_Preset.Font = New System.Drawing.Font("Segoe UI", 12.0!, System.Drawing.FontStyle.Regular, System.Drawing.GraphicsUnit.Pixel)
		Me.CS_LST_S_Preset.Items = ""
		Me.CS_LST_S_Preset.LYO = "X=2;Y=8;L=3"
		Me.CS_LST_S_Preset.Location = New System.Drawing.Point(80, 100)
		Me.CS_LST_S_Preset.Margin = New System.Windows.Forms.Padding(5)
		Me.CS_LST_S_Preset.Name = "CS_LST_S_Preset"
		Me.CS_LST_S_Preset.Size = New System.Drawing.Size(80, 20)
		Me.CS_LST_S_Preset.ST = "CS_LST_S_Preset"
		Me.CS_LST_S_Preset.SZ = New System.Drawing.Size(80, 20)
		Me.CS_LST_S_Preset.TabIndex = 100
		Me.CS_LST_S_Preset.TabStop = False
		Me.CS_LST_S_Preset.Tag = ""
		Me.CS_LST_S_Preset.Typ = Global.Calleza.DataDialogType.Normal
		Me.CS_LST_S_Preset.Visible = False
		'
		'CS_UD_S_Value
		'
		Me.CS_UD_S_Value.Auto = False
		Me.CS_UD_S_Value.BackColor = System.Drawing.Color.White
		Me.CS_UD_S_Value.CT = ""
		Me.CS_UD_S_Value.Custom_Format = ""
		Me.CS_UD_S_Value.Def = 0
		Me.CS_UD_S_Value.Enabled = False
		Me.CS_UD_S_Value.Inc = -1
		Me.CS_UD_S_Value.LYO = "X=2;Y=9"
		Me.CS_UD_S_Value.Location = New System.Drawing.Point(80, 119)
		Me.CS_UD_S_Value.Margin = New System.Windows.Forms.Padding(5)
		Me.CS_UD_S_Value.Max = 1000000
		Me.CS_UD_S_Value.Min = -1000000
		Me.CS_UD_S_Value.Name = "CS_UD_S_Value"
		Me.CS_UD_S_Value.OPS = ""
		Me.CS_UD_S_Value.Size = New System.Drawing.Size(80, 20)
		Me.CS_UD_S_Value.ST = "CS_UD_S_Value"
		Me.CS_UD_S_Value.Stellen = -1
		Me.CS_UD_S_Value.Steps = False
		Me.CS_UD_S_Value.SZ = New System.Drawing.Size(80, 20)
		Me.CS_UD_S_Value.TabIndex = 0
		Me.CS_UD_S_Value.TabStop = False
		Me.CS_UD_S_Value.Tag = ""
		Me.CS_UD_S_Value.Unit = Global.Calleza.Unit2.Float_4
		Me.CS_UD_S_Value.Visible = False
		'
		'CS_LBL_S_Value
		'
		Me.CS_LBL_S_Value.CT = ""
		Me.CS_LBL_S_Value.Font = New System.Drawing.Font("Segoe UI", 12.0!, System.Drawing.FontStyle.Regular, System.Drawing.GraphicsUnit.Pixel)
		Me.CS_LBL_S_Value.LYO = "X=1;Y=9"
		Me.CS_LBL_S_Value.Location = New System.Drawing.Point(0, 119)
		Me.CS_LBL_S_Value.Name = "CS_LBL_S_Value"
		Me.CS_LBL_S_Value.Size = New System.Drawing.Size(80, 20)
		Me.CS_LBL_S_Value.ST = "CS_UD_S_Value"
		Me.CS_LBL_S_Value.SZ = New System.Drawing.Size(80, 20)
		Me.CS_LBL_S_Value.TabIndex = 100
		Me.CS_LBL_S_Value.Tag = ""
		Me.CS_LBL_S_Value.Text = "Messwert:"
		Me.CS_LBL_S_Value.TextAlign = System.Drawing.ContentAlignment.TopRight
		Me.CS_LBL_S_Value.Visible = False
		'
		'CS_UD_S_Raw
		'
		Me.CS_UD_S_Raw.Auto = False
		Me.CS_UD_S_Raw.BackColor = System.Drawing.Color.White
		Me.CS_UD_S_Raw.CT = ""
		Me.CS_UD_S_Raw.Custom_Format = ""
		Me.CS_UD_S_Raw.Def = 0
		Me.CS_UD_S_Raw.Enabled = False
		Me.CS_UD_S_Raw.Inc = -1
		Me.CS_UD_S_Raw.LYO = "X=2;Y=3"
		Me.CS_UD_S_Raw.Location = New System.Drawing.Point(80, 41)
		Me.CS_UD_S_Raw.Margin = New System.Windows.Forms.Padding(5)
		Me.CS_UD_S_Raw.Max = 1000000
		Me.CS_UD_S_Raw.Min = -1000000
		Me.CS_UD_S_Raw.Name = "CS_UD_S_Raw"
		Me.CS_UD_S_Raw.OPS = ""
		Me.CS_UD_S_Raw.Size = New System.Drawing.Size(80, 20)
		Me.CS_UD_S_Raw.ST = "CS_UD_S_Raw"
		Me.CS_UD_S_Raw.Stellen = -1
		Me.CS_UD_S_Raw.Steps = False
		Me.CS_UD_S_Raw.SZ = New System.Drawing.Size(80, 20)
		Me.CS_UD_S_Raw.TabIndex = 0
		Me.CS_UD_S_Raw.TabStop = False
		Me.CS_UD_S_Raw.Tag = ""
		Me.CS_UD_S_Raw.Unit = Global.Calleza.Unit2.Float_4
		Me.CS_UD_S_Raw.Visible = False
		'
		'CS_LBL_S_Raw
		'
		Me.CS_LBL_S_Raw.CT = ""
		Me.CS_LBL_S_Raw.Font = New System.Drawing.Font("Segoe UI", 12.0!, System.Drawing.FontStyle.Regular, System.Drawing.GraphicsUnit.Pixel)
		Me.CS_LBL_S_Raw.LYO = "X=1;Y=3"
		Me.CS_LBL_S_Raw.Location = New System.Drawing.Point(0, 41)
		Me.CS_LBL_S_Raw.Name = "CS_LBL_S_Raw"
		Me.CS_LBL_S_Raw.Size = New System.Drawing.Size(80, 20)
		Me.CS_LBL_S_Raw.ST = "CS_UD_S_Raw"
		Me.CS_LBL_S_Raw.SZ = New System.Drawing.Size(80, 20)
		Me.CS_LBL_S_Raw.TabIndex = 100
		Me.CS_LBL_S_Raw.Tag = ""
		Me.CS_LBL_S_Raw.Text = "Sensor Roh-Signal:"
		Me.CS_LBL_S_Raw.TextAlign = System.Drawing.ContentAlignment.TopRight
		Me.CS_LBL_S_Raw.Visible = False
		'
		'CS_LBL_S_Typ
		'
		Me.CS_LBL_S_Typ.CT = ""
		Me.CS_LBL_S_Typ.Font = New System.Drawing.Font("Segoe UI", 12.0!, System.Drawing.FontStyle.Regular, System.Drawing.GraphicsUnit.Pixel)
		Me.CS_LBL_S_Typ.LYO = "X=1;Y=2"
		Me.CS_LBL_S_Typ.Location = New System.Drawing.Point(0, 20)
		Me.CS_LBL_S_Typ.Name = "CS_LBL_S_Typ"
		Me.CS_LBL_S_Typ.Size = New System.Drawing.Size(80, 20)
		Me.CS_LBL_S_Typ.ST = "CS_LST_S_Typ"
		Me.CS_LBL_S_Typ.SZ = New System.Drawing.Size(80, 20)
		Me.CS_LBL_S_Typ.TabIndex = 100
		Me.CS_LBL_S_Typ.Tag = ""
		Me.CS_LBL_S_Typ.Text = "Sensortyp:"
		Me.CS_LBL_S_Typ.TextAlign = System.Drawing.ContentAlignment.TopRight
		Me.CS_LBL_S_Typ.Visible = False
		'
		'CS_LST_S_Typ
		'
		Me.CS_LST_S_Typ.BackColor = System.Drawing.Color.White
		Me.CS_LST_S_Typ.CT = "S_Typ"
		Me.CS_LST_S_Typ.Font = New System.Drawing.Font("Segoe UI", 12.0!, System.Drawing.FontStyle.Regular, System.Drawing.GraphicsUnit.Pixel)
		Me.CS_LST_S_Typ.Items = ""
		Me.CS_LST_S_Typ.LYO = "X=2;Y=2;L=3"
		Me.CS_LST_S_Typ.Location = New System.Drawing.Point(80, 20)
		Me.CS_LST_S_Typ.Margin = New System.Windows.Forms.Padding(5)
		Me.CS_LST_S_Typ.Name = "CS_LST_S_Typ"
		Me.CS_LST_S_Typ.Size = New System.Drawing.Size(80, 20)
		Me.CS_LST_S_Typ.ST = "CS_LST_S_Typ"
		Me.CS_LST_S_Typ.SZ = New System.Drawing.Size(80, 20)
		Me.CS_LST_S_Typ.TabIndex = 100
		Me.CS_LST_S_Typ.TabStop = False
		Me.CS_LST_S_Typ.Tag = ""
		Me.CS_LST_S_Typ.Typ = Global.Calleza.DataDialogType.Normal
		Me.CS_LST_S_Typ.Visible = False
		'
		'CS_UD_S_OK_Max
		'
		Me.CS_UD_S_OK_Max.Auto = False
		Me.CS_UD_S_OK_Max.BackColor = System.Drawing.Color.White
		Me.CS_UD_S_OK_Max.CT = ""
		Me.CS_UD_S_OK_Max.Custom_Format = ""
		Me.CS_UD_S_OK_Max.Def = 0
		Me.CS_UD_S_OK_Max.Inc = -1
		Me.CS_UD_S_OK_Max.LYO = "X=3;Y=12"
		Me.CS_UD_S_OK_Max.Location = New System.Drawing.Point(160, 177)
		Me.CS_UD_S_OK_Max.Margin = New System.Windows.Forms.Padding(5)
		Me.CS_UD_S_OK_Max.Max = 1000000
		Me.CS_UD_S_OK_Max.Min = -1000000
		Me.CS_UD_S_OK_Max.Name = "CS_UD_S_OK_Max"
		Me.CS_UD_S_OK_Max.OPS = ""
		Me.CS_UD_S_OK_Max.Size = New System.Drawing.Size(80, 20)
		Me.CS_UD_S_OK_Max.ST = "CS_UD_S_OK_Max"
		Me.CS_UD_S_OK_Max.Stellen = -1
		Me.CS_UD_S_OK_Max.Steps = False
		Me.CS_UD_S_OK_Max.SZ = New System.Drawing.Size(80, 20)
		Me.CS_UD_S_OK_Max.TabIndex = 100
		Me.CS_UD_S_OK_Max.Tag = ""
		Me.CS_UD_S_OK_Max.Unit = Global.Calleza.Unit2.Float_4
		Me.CS_UD_S_OK_Max.Visible = False
		'
		'CS_UD_S_OK_Min
		'
		Me.CS_UD_S_OK_Min.Auto = False
		Me.CS_UD_S_OK_Min.BackColor = System.Drawing.Color.White
		Me.CS_UD_S_OK_Min.CT = ""
		Me.CS_UD_S_OK_Min.Custom_Format = ""
		Me.CS_UD_S_OK_Min.Def = 0
		Me.CS_UD_S_OK_Min.Inc = -1
		Me.CS_UD_S_OK_Min.LYO = "X=2;Y=12"
		Me.CS_UD_S_OK_Min.Location = New System.Drawing.Point(80, 177)
		Me.CS_UD_S_OK_Min.Margin = New System.Windows.Forms.Padding(5)
		Me.CS_UD_S_OK_Min.Max = 1000000
		Me.CS_UD_S_OK_Min.Min = -1000000
		Me.CS_UD_S_OK_Min.Name = "CS_UD_S_OK_Min"
		Me.CS_UD_S_OK_Min.OPS = ""
		Me.CS_UD_S_OK_Min.Size = New System.Drawing.Size(80, 20)
		Me.CS_UD_S_OK_Min.ST = "CS_UD_S_OK_Min"
		Me.CS_UD_S_OK_Min.Stellen = -1
		Me.CS_UD_S_OK_Min.Steps = False
		Me.CS_UD_S_OK_Min.SZ = New System.Drawing.Size(80, 20)
		Me.CS_UD_S_OK_Min.TabIndex = 100
		Me.CS_UD_S_OK_Min.Tag = ""
		Me.CS_UD_S_OK_Min.Unit = Global.Calleza.Unit2.Float_4
		Me.CS_UD_S_OK_Min.Visible = False
		'
		'CS_LBL_S_OK_Range
		'
		Me.CS_LBL_S_OK_Range.CT = ""
		Me.CS_LBL_S_OK_Range.Font = New System.Drawing.Font("Segoe UI", 12.0!, System.Drawing.FontStyle.Regular, System.Drawing.GraphicsUnit.Pixel)
		Me.CS_LBL_S_OK_Range.LYO = "X=1;Y=12"
		Me.CS_LBL_S_OK_Range.Location = New System.Drawing.Point(0, 177)
		Me.CS_LBL_S_OK_Range.Name = "CS_LBL_S_OK_Range"
		Me.CS_LBL_S_OK_Range.Size = New System.Drawing.Size(80, 20)
		Me.CS_LBL_S_OK_Range.ST = "CS_LBL_S_OK_Range"
		Me.CS_LBL_S_OK_Range.SZ = New System.Drawing.Size(80, 20)
		Me.CS_LBL_S_OK_Range.TabIndex = 100
		Me.CS_LBL_S_OK_Range.Tag = ""
		Me.CS_LBL_S_OK_Range.Text = "OK Bereich:"
		Me.CS_LBL_S_OK_Range.TextAlign = System.Drawing.ContentAlignment.TopRight
		Me.CS_LBL_S_OK_Range.Visible = False
		'
		'CS_UD_S_View_Max
		'
		Me.CS_UD_S_View_Max.Auto = False
		Me.CS_UD_S_View_Max.BackColor = System.Drawing.Color.White
		Me.CS_UD_S_View_Max.CT = ""
		Me.CS_UD_S_View_Max.Custom_Format = ""
		Me.CS_UD_S_View_Max.Def = 0
		Me.CS_UD_S_View_Max.Inc = -1
		Me.CS_UD_S_View_Max.LYO = "X=3;Y=11"
		Me.CS_UD_S_View_Max.Location = New System.Drawing.Point(160, 157)
		Me.CS_UD_S_View_Max.Margin = New System.Windows.Forms.Padding(5)
		Me.CS_UD_S_View_Max.Max = 1000000
		Me.CS_UD_S_View_Max.Min = -1000000
		Me.CS_UD_S_View_Max.Name = "CS_UD_S_View_Max"
		Me.CS_UD_S_View_Max.OPS = ""
		Me.CS_UD_S_View_Max.Size = New System.Drawing.Size(80, 20)
		Me.CS_UD_S_View_Max.ST = "CS_UD_S_View_Max"
		Me.CS_UD_S_View_Max.Stellen = -1
		Me.CS_UD_S_View_Max.Steps = False
		Me.CS_UD_S_View_Max.SZ = New System.Drawing.Size(80, 20)
		Me.CS_UD_S_View_Max.TabIndex = 100
		Me.CS_UD_S_View_Max.Tag = ""
		Me.CS_UD_S_View_Max.Unit = Global.Calleza.Unit2.Float_4
		Me.CS_UD_S_View_Max.Visible = False
		'
		'CS_UD_S_View_Min
		'
		Me.CS_UD_S_View_Min.Auto = False
		Me.CS_UD_S_View_Min.BackColor = System.Drawing.Color.White
		Me.CS_UD_S_View_Min.CT = ""
		Me.CS_UD_S_View_Min.Custom_Format = ""
		Me.CS_UD_S_View_Min.Def = 0
		Me.CS_UD_S_View_Min.Inc = -1
		Me.CS_UD_S_View_Min.LYO = "X=2;Y=11"
		Me.CS_UD_S_View_Min.Location = New System.Drawing.Point(80, 157)
		Me.CS_UD_S_View_Min.Margin = New System.Windows.Forms.Padding(5)
		Me.CS_UD_S_View_Min.Max = 1000000
		Me.CS_UD_S_View_Min.Min = -1000000
		Me.CS_UD_S_View_Min.Name = "CS_UD_S_View_Min"
		Me.CS_UD_S_View_Min.OPS = ""
		Me.CS_UD_S_View_Min.Size = New System.Drawing.Size(80, 20)
		Me.CS_UD_S_View_Min.ST = "CS_UD_S_View_Min"
		Me.CS_UD_S_View_Min.Stellen = -1
		Me.CS_UD_S_View_Min.Steps = False
		Me.CS_UD_S_View_Min.SZ = New System.Drawing.Size(80, 20)
		Me.CS_UD_S_View_Min.TabIndex = 100
		Me.CS_UD_S_View_Min.Tag = ""
		Me.CS_UD_S_View_Min.Unit = Global.Calleza.Unit2.Float_4
		Me.CS_UD_S_View_Min.Visible = False
		'
		'CS_LBL_S_View_Range
		'
		Me.CS_LBL_S_View_Range.CT = ""
		Me.CS_LBL_S_View_Range.Font = New System.Drawing.Font("Segoe UI", 12.0!, System.Drawing.FontStyle.Regular, System.Drawing.GraphicsUnit.Pixel)
		Me.CS_LBL_S_View_Range.LYO = "X=1;Y=11"
		Me.CS_LBL_S_View_Range.Location = New System.Drawing.Point(0, 157)
		Me.CS_LBL_S_View_Range.Name = "CS_LBL_S_View_Range"
		Me.CS_LBL_S_View_Range.Size = New System.Drawing.Size(80, 20)
		Me.CS_LBL_S_View_Range.ST = "CS_LBL_S_View_Range"
		Me.CS_LBL_S_View_Range.SZ = New System.Drawing.Size(80, 20)
		Me.CS_LBL_S_View_Range.TabIndex = 100
		Me.CS_LBL_S_View_Range.Tag = ""
		Me.CS_LBL_S_View_Range.Text = "Anzeige Bereich:"
		Me.CS_LBL_S_View_Range.TextAlign = System.Drawing.ContentAlignment.TopRight
		Me.CS_LBL_S_View_Range.Visible = False
		'
		'CS_EDT_S_Name
		'
		Me.CS_EDT_S_Name.BackColor = System.Drawing.Color.White
		Me.CS_EDT_S_Name.BorderStyle = System.Windows.Forms.BorderStyle.FixedSingle
		Me.CS_EDT_S_Name.CT = ""
		Me.CS_EDT_S_Name.Font = New System.Drawing.Font("Segoe UI", 10.0!, System.Drawing.FontStyle.Bold, System.Drawing.GraphicsUnit.Pixel)
		Me.CS_EDT_S_Name.Linecount = 1
		Me.CS_EDT_S_Name.LYO = "X=2;Y=1;L=3"
		Me.CS_EDT_S_Name.Location = New System.Drawing.Point(80, 0)
		Me.CS_EDT_S_Name.Name = "CS_EDT_S_Name"
		Me.CS_EDT_S_Name.OPS = ""
		Me.CS_EDT_S_Name.Size = New System.Drawing.Size(80, 20)
		Me.CS_EDT_S_Name.ST = "CS_EDT_S_Name"
		Me.CS_EDT_S_Name.SZ = New System.Drawing.Size(80, 20)
		Me.CS_EDT_S_Name.TabIndex = 100
		Me.CS_EDT_S_Name.Tag = ""
		Me.CS_EDT_S_Name.Visible = False
		'
		'CS_LBL_S_Name
		'
		Me.CS_LBL_S_Name.CT = ""
		Me.CS_LBL_S_Name.Font = New System.Drawing.Font("Segoe UI", 12.0!, System.Drawing.FontStyle.Regular, System.Drawing.GraphicsUnit.Pixel)
		Me.CS_LBL_S_Name.LYO = "X=1;Y=1"
		Me.CS_LBL_S_Name.Location = New System.Drawing.Point(0, 0)
		Me.CS_LBL_S_Name.Name = "CS_LBL_S_Name"
		Me.CS_LBL_S_Name.Size = New System.Drawing.Size(80, 20)
		Me.CS_LBL_S_Name.ST = "CS_EDT_S_Name"
		Me.CS_LBL_S_Name.SZ = New System.Drawing.Size(80, 20)
		Me.CS_LBL_S_Name.TabIndex = 100
		Me.CS_LBL_S_Name.Tag = ""
		Me.CS_LBL_S_Name.Text = "Name:"
		Me.CS_LBL_S_Name.TextAlign = System.Drawing.ContentAlignment.TopRight
		Me.CS_LBL_S_Name.Visible = False
		'
		'CS_CHK_S_Show
		'
		Me.CS_CHK_S_Show.BackColor = System.Drawing.Color.White
		Me.CS_CHK_S_Show.CT = "Layout"
		Me.CS_CHK_S_Show.Def = False
		Me.CS_CHK_S_Show.Font = New System.Drawing.Font("Arial", 9.0!, System.Drawing.FontStyle.Bold, System.Drawing.GraphicsUnit.Point, CType(0, Byte))
		Me.CS_CHK_S_Show.LYO = "X=2;Y=4;NO_TEXT;Align=L"
		Me.CS_CHK_S_Show.Location = New System.Drawing.Point(80, 61)
		Me.CS_CHK_S_Show.Margin = New System.Windows.Forms.Padding(4)
		Me.CS_CHK_S_Show.Name = "CS_CHK_S_Show"
		Me.CS_CHK_S_Show.Size = New System.Drawing.Size(20, 20)
		Me.CS_CHK_S_Show.ST = "CS_CHK_S_Show"
		Me.CS_CHK_S_Show.SZ = New System.Drawing.Size(20, 20)
		Me.CS_CHK_S_Show.TabIndex = 100
		Me.CS_CHK_S_Show.TabStop = False
		Me.CS_CHK_S_Show.Visible = False
		'
		'CS_LST_S_Conversion
		'
		Me.CS_LST_S_Conversion.CT = "CS_LST_S_Conversion"
		Me.CS_LST_S_Conversion.Has_Header = False
		Me.CS_LST_S_Conversion.Leftalign = False
		Me.CS_LST_S_Conversion.Linecount = 10
		Me.CS_LST_S_Conversion.LYO = "X=2;Y=14;L=3"
		Me.CS_LST_S_Conversion.Location = New System.Drawing.Point(80, 196)
		Me.CS_LST_S_Conversion.Name = "CS_LST_S_Conversion"
		Me.CS_LST_S_Conversion.OPS = ""
		Me.CS_LST_S_Conversion.Size = New System.Drawing.Size(160, 21)
		Me.CS_LST_S_Conversion.ST = "CS_LST_S_Conversion"
		Me.CS_LST_S_Conversion.SZ = New System.Drawing.Size(200, 210)
		Me.CS_LST_S_Conversion.TabIndex = 100
		Me.CS_LST_S_Conversion.TabStop = False
		Me.CS_LST_S_Conversion.Tag = ""
		'
		'CS_TAB_Sensors
		'
		Me.CS_TAB_Sensors.BackColor = System.Drawing.Color.WhiteSmoke
		Me.CS_TAB_Sensors.CT = "TAB_S"
		Me.CS_TAB_Sensors.Font = New System.Drawing.Font("Segoe UI", 12.0!, System.Drawing.FontStyle.Regular, System.Drawing.GraphicsUnit.Pixel)
		Me.CS_TAB_Sensors.LYO = "X=1;Y=1"
		Me.CS_TAB_Sensors.Location = New System.Drawing.Point(0, 0)
		Me.CS_TAB_Sensors.Margin = New System.Windows.Forms.Padding(2, 2, 2, 2)
		Me.CS_TAB_Sensors.Name = "CS_TAB_Sensors"
		Me.CS_TAB_Sensors.Size = New System.Drawing.Size(467, 274)
		Me.CS_TAB_Sensors.ST = ""
		Me.CS_TAB_Sensors.SZ = New System.Drawing.Size(800, 600)
		Me.CS_TAB_Sensors.Tabcolor = System.Drawing.Color.White
		Me.CS_TAB_Sensors.TabIndex = 100
		Me.CS_TAB_Sensors.Tabs = "CS_TAB_ID_ADC_01;CS_TAB_ID_ADC_02;CS_TAB_ID_ADC_03;CS_TAB_ID_ADC_04;CS_TAB_ID_AD" &
    "C_05;CS_TAB_ID_ADC_06;CS_TAB_ID_ADC_07;CS_TAB_ID_ADC_08;CS_TAB_ID_ADC_09;CS_TAB_" &
    "ID_Freq"
		'
		'CS_PNL_MMS1
		'
		Me.CS_PNL_MMS1.BackColor = System.Drawing.Color.White
		Me.CS_PNL_MMS1.Controls.Add(Me.CS_PNL_MMS2)
		Me.CS_PNL_MMS1.Controls.Add(Me.CS_TAB_MMS)
		Me.CS_PNL_MMS1.LYO = ""
		Me.CS_PNL_MMS1.Location = New System.Drawing.Point(628, 716)
		Me.CS_PNL_MMS1.Name = "CS_PNL_MMS1"
		Me.CS_PNL_MMS1.Size = New System.Drawing.Size(215, 325)
		Me.CS_PNL_MMS1.TabIndex = 100
		Me.CS_PNL_MMS1.Visible = False
		'
		'CS_PNL_MMS2
		'
		Me.CS_PNL_MMS2.BackColor = System.Drawing.Color.White
		Me.CS_PNL_MMS2.Controls.Add(Me.CS_CHK_MMS_Spindle_Link)
		Me.CS_PNL_MMS2.Controls.Add(Me.CS_LST_MMS_Out_Blow)
		Me.CS_PNL_MMS2.Controls.Add(Me.CS_LBL_MMS_Out)
		Me.CS_PNL_MMS2.Controls.Add(Me.CS_LBL_MMS_Blow_Length)
		Me.CS_PNL_MMS2.Controls.Add(Me.CS_UD_MMS_Blow_Length)
		Me.CS_PNL_MMS2.Controls.Add(Me.CS_LBL_MMS_Blow_Interval)
		Me.CS_PNL_MMS2.Controls.Add(Me.CS_UD_MMS_Blow_Interval)
		Me.CS_PNL_MMS2.Controls.Add(Me.CS_LBL_MMS_Out_Blow)
		Me.CS_PNL_MMS2.Controls.Add(Me.CS_LBL_MMS_Pulse_Length)
		Me.CS_PNL_MMS2.Controls.Add(Me.CS_UD_MMS_Pulse_Length)
		Me.CS_PNL_MMS2.Controls.Add(Me.CS_LBL_MMS_Pulse_Freq)
		Me.CS_PNL_MMS2.Controls.Add(Me.CS_UD_MMS_Pulse_Freq)
		Me.CS_PNL_MMS2.Controls.Add(Me.CS_EDT_MMS_Text)
		Me.CS_PNL_MMS2.Controls.Add(Me.CS_BTN_MMS_Picture)
		Me.CS_PNL_MMS2.Controls.Add(Me.CS_EDT_MMS_Name)
		Me.CS_PNL_MMS2.Controls.Add(Me.CS_LBL_MMS_Text)
		Me.CS_PNL_MMS2.Controls.Add(Me.CS_LBL_MMS_Picture)
		Me.CS_PNL_MMS2.Controls.Add(Me.CS_LBL_MMS_Name)
		Me.CS_PNL_MMS2.LYO = ""
		Me.CS_PNL_MMS2.Location = New System.Drawing.Point(86, 0)
		Me.CS_PNL_MMS2.Name = "CS_PNL_MMS2"
		Me.CS_PNL_MMS2.Size = New System.Drawing.Size(124, 319)
		Me.CS_PNL_MMS2.TabIndex = 100
		Me.CS_PNL_MMS2.Visible = False
		'
		'CS_CHK_MMS_Spindle_Link
		'
		Me.CS_CHK_MMS_Spindle_Link.BackColor = System.Drawing.Color.White
		Me.CS_CHK_MMS_Spindle_Link.CT = ""
		Me.CS_CHK_MMS_Spindle_Link.Def = False
		Me.CS_CHK_MMS_Spindle_Link.Font = New System.Drawing.Font("Arial", 9.0!, System.Drawing.FontStyle.Bold, System.Drawing.GraphicsUnit.Point, CType(0, Byte))
		Me.CS_CHK_MMS_Spindle_Link.LYO = "X=1;Y=6;L=11"
		Me.CS_CHK_MMS_Spindle_Link.Location = New System.Drawing.Point(0, 140)
		Me.CS_CHK_MMS_Spindle_Link.Margin = New System.Windows.Forms.Padding(4)
		Me.CS_CHK_MMS_Spindle_Link.Name = "CS_CHK_MMS_Spindle_Link"
		Me.CS_CHK_MMS_Spindle_Link.Size = New System.Drawing.Size(115, 20)
		Me.CS_CHK_MMS_Spindle_Link.ST = "CS_CHK_MMS_Spindle_Link"
		Me.CS_CHK_MMS_Spindle_Link.SZ = New System.Drawing.Size(60, 20)
		Me.CS_CHK_MMS_Spindle_Link.TabIndex = 100
		Me.CS_CHK_MMS_Spindle_Link.TabStop = False
		Me.CS_CHK_MMS_Spindle_Link.Visible = False
		'
		'CS_LST_MMS_Out_Blow
		'
		Me.CS_LST_MMS_Out_Blow.BackColor = System.Drawing.Color.White
		Me.CS_LST_MMS_Out_Blow.CT = ""
		Me.CS_LST_MMS_Out_Blow.Font = New System.Drawing.Font("Segoe UI", 12.0!, System.Drawing.FontStyle.Regular, System.Drawing.GraphicsUnit.Pixel)
		Me.CS_LST_MMS_Out_Blow.Items = ""
		Me.CS_LST_MMS_Out_Blow.LYO = "X=2;Y=13;L=10"
		Me.CS_LST_MMS_Out_Blow.Location = New System.Drawing.Point(59, 263)
		Me.CS_LST_MMS_Out_Blow.Margin = New System.Windows.Forms.Padding(5)
		Me.CS_LST_MMS_Out_Blow.Name = "CS_LST_MMS_Out_Blow"
		Me.CS_LST_MMS_Out_Blow.Size = New System.Drawing.Size(60, 20)
		Me.CS_LST_MMS_Out_Blow.ST = "CS_LST_MMS_Out_Blow"
		Me.CS_LST_MMS_Out_Blow.SZ = New System.Drawing.Size(60, 20)
		Me.CS_LST_MMS_Out_Blow.TabIndex = 100
		Me.CS_LST_MMS_Out_Blow.TabStop = False
		Me.CS_LST_MMS_Out_Blow.Tag = ""
		Me.CS_LST_MMS_Out_Blow.Typ = Global.Calleza.DataDialogType.Normal
		Me.CS_LST_MMS_Out_Blow.Visible = False
		'
		'CS_LBL_MMS_Out
		'
		Me.CS_LBL_MMS_Out.CT = ""
		Me.CS_LBL_MMS_Out.Font = New System.Drawing.Font("Segoe UI", 12.0!, System.Drawing.FontStyle.Regular, System.Drawing.GraphicsUnit.Pixel)
		Me.CS_LBL_MMS_Out.LYO = "X=1;Y=8"
		Me.CS_LBL_MMS_Out.Location = New System.Drawing.Point(0, 160)
		Me.CS_LBL_MMS_Out.Name = "CS_LBL_MMS_Out"
		Me.CS_LBL_MMS_Out.Size = New System.Drawing.Size(60, 20)
		Me.CS_LBL_MMS_Out.ST = "CS_LST_MMS_Out"
		Me.CS_LBL_MMS_Out.SZ = New System.Drawing.Size(60, 20)
		Me.CS_LBL_MMS_Out.TabIndex = 100
		Me.CS_LBL_MMS_Out.Tag = ""
		Me.CS_LBL_MMS_Out.Text = "Hilfsausgänge:"
		Me.CS_LBL_MMS_Out.TextAlign = System.Drawing.ContentAlignment.TopRight
		Me.CS_LBL_MMS_Out.Visible = False
		'
		'CS_LBL_MMS_Blow_Length
		'
		Me.CS_LBL_MMS_Blow_Length.CT = ""
		Me.CS_LBL_MMS_Blow_Length.Font = New System.Drawing.Font("Segoe UI", 12.0!, System.Drawing.FontStyle.Regular, System.Drawing.GraphicsUnit.Pixel)
		Me.CS_LBL_MMS_Blow_Length.LYO = "X=1;Y=15"
		Me.CS_LBL_MMS_Blow_Length.Location = New System.Drawing.Point(0, 303)
		Me.CS_LBL_MMS_Blow_Length.Name = "CS_LBL_MMS_Blow_Length"
		Me.CS_LBL_MMS_Blow_Length.Size = New System.Drawing.Size(60, 20)
		Me.CS_LBL_MMS_Blow_Length.ST = "CS_UD_MMS_Blow_Length"
		Me.CS_LBL_MMS_Blow_Length.SZ = New System.Drawing.Size(60, 20)
		Me.CS_LBL_MMS_Blow_Length.TabIndex = 100
		Me.CS_LBL_MMS_Blow_Length.Tag = ""
		Me.CS_LBL_MMS_Blow_Length.Text = "Ausblasdauer:"
		Me.CS_LBL_MMS_Blow_Length.TextAlign = System.Drawing.ContentAlignment.TopRight
		Me.CS_LBL_MMS_Blow_Length.Visible = False
		'
		'CS_UD_MMS_Blow_Length
		'
		Me.CS_UD_MMS_Blow_Length.Auto = False
		Me.CS_UD_MMS_Blow_Length.BackColor = System.Drawing.Color.White
		Me.CS_UD_MMS_Blow_Length.CT = ""
		Me.CS_UD_MMS_Blow_Length.Custom_Format = ""
		Me.CS_UD_MMS_Blow_Length.Def = 0
		Me.CS_UD_MMS_Blow_Length.Inc = -1
		Me.CS_UD_MMS_Blow_Length.LYO = "X=2;Y=15;L=10"
		Me.CS_UD_MMS_Blow_Length.Location = New System.Drawing.Point(60, 303)
		Me.CS_UD_MMS_Blow_Length.Margin = New System.Windows.Forms.Padding(5)
		Me.CS_UD_MMS_Blow_Length.Max = 499
		Me.CS_UD_MMS_Blow_Length.Min = 0
		Me.CS_UD_MMS_Blow_Length.Name = "CS_UD_MMS_Blow_Length"
		Me.CS_UD_MMS_Blow_Length.OPS = ""
		Me.CS_UD_MMS_Blow_Length.Size = New System.Drawing.Size(60, 20)
		Me.CS_UD_MMS_Blow_Length.ST = "CS_UD_MMS_Blow_Length"
		Me.CS_UD_MMS_Blow_Length.Stellen = 2
		Me.CS_UD_MMS_Blow_Length.Steps = False
		Me.CS_UD_MMS_Blow_Length.SZ = New System.Drawing.Size(60, 20)
		Me.CS_UD_MMS_Blow_Length.TabIndex = 100
		Me.CS_UD_MMS_Blow_Length.Tag = ""
		Me.CS_UD_MMS_Blow_Length.Unit = Global.Calleza.Unit2.s
		Me.CS_UD_MMS_Blow_Length.Visible = False
		'
		'CS_LBL_MMS_Blow_Interval
		'
		Me.CS_LBL_MMS_Blow_Interval.CT = ""
		Me.CS_LBL_MMS_Blow_Interval.Font = New System.Drawing.Font("Segoe UI", 12.0!, System.Drawing.FontStyle.Regular, System.Drawing.GraphicsUnit.Pixel)
		Me.CS_LBL_MMS_Blow_Interval.LYO = "X=1;Y=14"
		Me.CS_LBL_MMS_Blow_Interval.Location = New System.Drawing.Point(0, 283)
		Me.CS_LBL_MMS_Blow_Interval.Name = "CS_LBL_MMS_Blow_Interval"
		Me.CS_LBL_MMS_Blow_Interval.Size = New System.Drawing.Size(60, 20)
		Me.CS_LBL_MMS_Blow_Interval.ST = "CS_UD_MMS_Blow_Interval"
		Me.CS_LBL_MMS_Blow_Interval.SZ = New System.Drawing.Size(60, 20)
		Me.CS_LBL_MMS_Blow_Interval.TabIndex = 100
		Me.CS_LBL_MMS_Blow_Interval.Tag = ""
		Me.CS_LBL_MMS_Blow_Interval.Text = "Ausblasintervall:"
		Me.CS_LBL_MMS_Blow_Interval.TextAlign = System.Drawing.ContentAlignment.TopRight
		Me.CS_LBL_MMS_Blow_Interval.Visible = False
		'
		'CS_UD_MMS_Blow_Interval
		'
		Me.CS_UD_MMS_Blow_Interval.Auto = False
		Me.CS_UD_MMS_Blow_Interval.BackColor = System.Drawing.Color.White
		Me.CS_UD_MMS_Blow_Interval.CT = ""
		Me.CS_UD_MMS_Blow_Interval.Custom_Format = ""
		Me.CS_UD_MMS_Blow_Interval.Def = 0
		Me.CS_UD_MMS_Blow_Interval.Inc = -1
		Me.CS_UD_MMS_Blow_Interval.LYO = "X=2;Y=14;L=10"
		Me.CS_UD_MMS_Blow_Interval.Location = New System.Drawing.Point(60, 283)
	End Sub
End Class
End Namespace
