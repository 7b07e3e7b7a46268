Namespace Calleza
Partial Class CncSettingsDialog
    Inherits DialogBase

    <System.Diagnostics.DebuggerStepThrough()>
    Private Sub InitializeComponentPart7()
        Me.CS_PNL_Tastblock.Controls.Add(Me.CS_LBL_TP_Back_Off)
        Me.CS_PNL_Tastblock.Controls.Add(Me.CS_UD_TP_Back_Off)
        Me.CS_PNL_Tastblock.Controls.Add(Me.CS_LBL_TP_Touch_Dist)
        Me.CS_PNL_Tastblock.Controls.Add(Me.CS_LBL_TP_F)
        Me.CS_PNL_Tastblock.Controls.Add(Me.CS_LBL_TP_Margin_X)
        Me.CS_PNL_Tastblock.Controls.Add(Me.CS_UD_TP_F)
        Me.CS_PNL_Tastblock.Controls.Add(Me.CS_LBL_TP_Margin_Y)
        Me.CS_PNL_Tastblock.Controls.Add(Me.CS_UD_TP_Margin_X)
        Me.CS_PNL_Tastblock.Controls.Add(Me.CS_LBL_TP_Margin_Z)
        Me.CS_PNL_Tastblock.Controls.Add(Me.CS_UD_TP_Margin_Y)
        Me.CS_PNL_Tastblock.Controls.Add(Me.CS_LBL_TP_Angle_Dist)
        Me.CS_PNL_Tastblock.Controls.Add(Me.CS_UD_TP_Margin_Z)
        Me.CS_PNL_Tastblock.Controls.Add(Me.CS_UD_TP_Touch_Dist)
        Me.CS_PNL_Tastblock.Controls.Add(Me.CS_UD_TP_Angle_Dist)
        Me.CS_PNL_Tastblock.LYO = ""
        Me.CS_PNL_Tastblock.Location = New System.Drawing.Point(1240, 500)
        Me.CS_PNL_Tastblock.Name = "CS_PNL_Tastblock"
        Me.CS_PNL_Tastblock.Size = New System.Drawing.Size(120, 140)
        Me.CS_PNL_Tastblock.TabIndex = 100
        Me.CS_PNL_Tastblock.Visible = False
        '
        'CS_LBL_TP_Back_Off
        '
        Me.CS_LBL_TP_Back_Off.CT = ""
        Me.CS_LBL_TP_Back_Off.Font = New System.Drawing.Font("Segoe UI", 12.0!, System.Drawing.FontStyle.Regular, System.Drawing.GraphicsUnit.Pixel)
        Me.CS_LBL_TP_Back_Off.LYO = "X=1;Y=7"
        Me.CS_LBL_TP_Back_Off.Location = New System.Drawing.Point(0, 120)
        Me.CS_LBL_TP_Back_Off.Name = "CS_LBL_TP_Back_Off"
        Me.CS_LBL_TP_Back_Off.Size = New System.Drawing.Size(60, 20)
        Me.CS_LBL_TP_Back_Off.ST = "CS_UD_TP_Back_Off"
        Me.CS_LBL_TP_Back_Off.SZ = New System.Drawing.Size(60, 20)
        Me.CS_LBL_TP_Back_Off.TabIndex = 100
        Me.CS_LBL_TP_Back_Off.Tag = ""
        Me.CS_LBL_TP_Back_Off.Text = "Rückfahrweg:"
        Me.CS_LBL_TP_Back_Off.TextAlign = System.Drawing.ContentAlignment.TopRight
        Me.CS_LBL_TP_Back_Off.Visible = False
        '
        'CS_UD_TP_Back_Off
        '
        Me.CS_UD_TP_Back_Off.Auto = False
        Me.CS_UD_TP_Back_Off.BackColor = System.Drawing.Color.White
        Me.CS_UD_TP_Back_Off.CT = ""
        Me.CS_UD_TP_Back_Off.Custom_Format = ""
        Me.CS_UD_TP_Back_Off.Def = 20.0R
        Me.CS_UD_TP_Back_Off.Inc = -1.0R
        Me.CS_UD_TP_Back_Off.LYO = "X=2;Y=7"
        Me.CS_UD_TP_Back_Off.Location = New System.Drawing.Point(60, 120)
        Me.CS_UD_TP_Back_Off.Margin = New System.Windows.Forms.Padding(5)
        Me.CS_UD_TP_Back_Off.Max = 1000.0R
        Me.CS_UD_TP_Back_Off.Min = 1.0R
        Me.CS_UD_TP_Back_Off.Name = "CS_UD_TP_Back_Off"
        Me.CS_UD_TP_Back_Off.OPS = ""
        Me.CS_UD_TP_Back_Off.Size = New System.Drawing.Size(60, 20)
        Me.CS_UD_TP_Back_Off.ST = "CS_UD_TP_Back_Off"
        Me.CS_UD_TP_Back_Off.Stellen = -1
        Me.CS_UD_TP_Back_Off.Steps = True
        Me.CS_UD_TP_Back_Off.SZ = New System.Drawing.Size(60, 20)
        Me.CS_UD_TP_Back_Off.TabIndex = 100
        Me.CS_UD_TP_Back_Off.Tag = ""
        Me.CS_UD_TP_Back_Off.Unit = Unit2.Length
        Me.CS_UD_TP_Back_Off.Visible = False
        '
        'CS_LBL_TP_Touch_Dist
        '
        Me.CS_LBL_TP_Touch_Dist.CT = ""
        Me.CS_LBL_TP_Touch_Dist.Font = New System.Drawing.Font("Segoe UI", 12.0!, System.Drawing.FontStyle.Regular, System.Drawing.GraphicsUnit.Pixel)
        Me.CS_LBL_TP_Touch_Dist.LYO = "X=1;Y=2"
        Me.CS_LBL_TP_Touch_Dist.Location = New System.Drawing.Point(0, 20)
        Me.CS_LBL_TP_Touch_Dist.Name = "CS_LBL_TP_Touch_Dist"
        Me.CS_LBL_TP_Touch_Dist.Size = New System.Drawing.Size(60, 20)
        Me.CS_LBL_TP_Touch_Dist.ST = "CS_UD_TP_Touch_Dist"
        Me.CS_LBL_TP_Touch_Dist.SZ = New System.Drawing.Size(60, 20)
        Me.CS_LBL_TP_Touch_Dist.TabIndex = 100
        Me.CS_LBL_TP_Touch_Dist.Tag = ""
        Me.CS_LBL_TP_Touch_Dist.Text = "Maximaler Eckabstand:"
        Me.CS_LBL_TP_Touch_Dist.TextAlign = System.Drawing.ContentAlignment.TopRight
        Me.CS_LBL_TP_Touch_Dist.Visible = False
        '
        'CS_LBL_TP_F
        '
        Me.CS_LBL_TP_F.CT = ""
        Me.CS_LBL_TP_F.Font = New System.Drawing.Font("Segoe UI", 12.0!, System.Drawing.FontStyle.Regular, System.Drawing.GraphicsUnit.Pixel)
        Me.CS_LBL_TP_F.LYO = "X=1;Y=1"
        Me.CS_LBL_TP_F.Location = New System.Drawing.Point(0, 0)
        Me.CS_LBL_TP_F.Name = "CS_LBL_TP_F"
        Me.CS_LBL_TP_F.Size = New System.Drawing.Size(60, 20)
        Me.CS_LBL_TP_F.ST = "CS_UD_TP_F"
        Me.CS_LBL_TP_F.SZ = New System.Drawing.Size(60, 20)
        Me.CS_LBL_TP_F.TabIndex = 100
        Me.CS_LBL_TP_F.Tag = ""
        Me.CS_LBL_TP_F.Text = "Messgeschwindigkeit:"
        Me.CS_LBL_TP_F.TextAlign = System.Drawing.ContentAlignment.TopRight
        Me.CS_LBL_TP_F.Visible = False
        '
        'CS_LBL_TP_Margin_X
        '
        Me.CS_LBL_TP_Margin_X.CT = ""
        Me.CS_LBL_TP_Margin_X.Font = New System.Drawing.Font("Segoe UI", 12.0!, System.Drawing.FontStyle.Regular, System.Drawing.GraphicsUnit.Pixel)
        Me.CS_LBL_TP_Margin_X.LYO = "X=1;Y=4"
        Me.CS_LBL_TP_Margin_X.Location = New System.Drawing.Point(0, 60)
        Me.CS_LBL_TP_Margin_X.Name = "CS_LBL_TP_Margin_X"
        Me.CS_LBL_TP_Margin_X.Size = New System.Drawing.Size(60, 20)
        Me.CS_LBL_TP_Margin_X.ST = "CS_UD_TP_Margin_X"
        Me.CS_LBL_TP_Margin_X.SZ = New System.Drawing.Size(60, 20)
        Me.CS_LBL_TP_Margin_X.TabIndex = 100
        Me.CS_LBL_TP_Margin_X.Tag = ""
        Me.CS_LBL_TP_Margin_X.Text = "Rand X:"
        Me.CS_LBL_TP_Margin_X.TextAlign = System.Drawing.ContentAlignment.TopRight
        Me.CS_LBL_TP_Margin_X.Visible = False
        '
        'CS_UD_TP_F
        '
        Me.CS_UD_TP_F.Auto = False
        Me.CS_UD_TP_F.BackColor = System.Drawing.Color.White
        Me.CS_UD_TP_F.CT = ""
        Me.CS_UD_TP_F.Custom_Format = ""
        Me.CS_UD_TP_F.Def = 5.0R
        Me.CS_UD_TP_F.Inc = -1.0R
        Me.CS_UD_TP_F.LYO = "X=2;Y=1"
        Me.CS_UD_TP_F.Location = New System.Drawing.Point(60, 0)
        Me.CS_UD_TP_F.Margin = New System.Windows.Forms.Padding(5)
        Me.CS_UD_TP_F.Max = 10000.0R
        Me.CS_UD_TP_F.Min = 0.01R
        Me.CS_UD_TP_F.Name = "CS_UD_TP_F"
        Me.CS_UD_TP_F.OPS = ""
        Me.CS_UD_TP_F.Size = New System.Drawing.Size(60, 20)
        Me.CS_UD_TP_F.ST = "CS_UD_TP_F"
        Me.CS_UD_TP_F.Stellen = -1
        Me.CS_UD_TP_F.Steps = True
        Me.CS_UD_TP_F.SZ = New System.Drawing.Size(60, 20)
        Me.CS_UD_TP_F.TabIndex = 100
        Me.CS_UD_TP_F.Tag = ""
        Me.CS_UD_TP_F.Unit = Unit2.Feed
        Me.CS_UD_TP_F.Visible = False
        '
        'CS_LBL_TP_Margin_Y
        '
        Me.CS_LBL_TP_Margin_Y.CT = ""
        Me.CS_LBL_TP_Margin_Y.Font = New System.Drawing.Font("Segoe UI", 12.0!, System.Drawing.FontStyle.Regular, System.Drawing.GraphicsUnit.Pixel)
        Me.CS_LBL_TP_Margin_Y.LYO = "X=1;Y=5"
        Me.CS_LBL_TP_Margin_Y.Location = New System.Drawing.Point(0, 80)
        Me.CS_LBL_TP_Margin_Y.Name = "CS_LBL_TP_Margin_Y"
        Me.CS_LBL_TP_Margin_Y.Size = New System.Drawing.Size(60, 20)
        Me.CS_LBL_TP_Margin_Y.ST = "CS_UD_TP_Margin_Y"
        Me.CS_LBL_TP_Margin_Y.SZ = New System.Drawing.Size(60, 20)
        Me.CS_LBL_TP_Margin_Y.TabIndex = 100
        Me.CS_LBL_TP_Margin_Y.Tag = ""
        Me.CS_LBL_TP_Margin_Y.Text = "Rand Y:"
        Me.CS_LBL_TP_Margin_Y.TextAlign = System.Drawing.ContentAlignment.TopRight
        Me.CS_LBL_TP_Margin_Y.Visible = False
        '
        'CS_UD_TP_Margin_X
        '
        Me.CS_UD_TP_Margin_X.Auto = False
        Me.CS_UD_TP_Margin_X.BackColor = System.Drawing.Color.White
        Me.CS_UD_TP_Margin_X.CT = ""
        Me.CS_UD_TP_Margin_X.Custom_Format = ""
        Me.CS_UD_TP_Margin_X.Def = 5.0R
        Me.CS_UD_TP_Margin_X.Inc = -1.0R
        Me.CS_UD_TP_Margin_X.LYO = "X=2;Y=4"
        Me.CS_UD_TP_Margin_X.Location = New System.Drawing.Point(60, 60)
        Me.CS_UD_TP_Margin_X.Margin = New System.Windows.Forms.Padding(5)
        Me.CS_UD_TP_Margin_X.Max = 1000.0R
        Me.CS_UD_TP_Margin_X.Min = -1000.0R
        Me.CS_UD_TP_Margin_X.Name = "CS_UD_TP_Margin_X"
        Me.CS_UD_TP_Margin_X.OPS = ""
        Me.CS_UD_TP_Margin_X.Size = New System.Drawing.Size(60, 20)
        Me.CS_UD_TP_Margin_X.ST = "CS_UD_TP_Margin_X"
        Me.CS_UD_TP_Margin_X.Stellen = -1
        Me.CS_UD_TP_Margin_X.Steps = True
        Me.CS_UD_TP_Margin_X.SZ = New System.Drawing.Size(60, 20)
        Me.CS_UD_TP_Margin_X.TabIndex = 100
        Me.CS_UD_TP_Margin_X.Tag = ""
        Me.CS_UD_TP_Margin_X.Unit = Unit2.Length
        Me.CS_UD_TP_Margin_X.Visible = False
        '
        'CS_LBL_TP_Margin_Z
        '
        Me.CS_LBL_TP_Margin_Z.CT = ""
        Me.CS_LBL_TP_Margin_Z.Font = New System.Drawing.Font("Segoe UI", 12.0!, System.Drawing.FontStyle.Regular, System.Drawing.GraphicsUnit.Pixel)
        Me.CS_LBL_TP_Margin_Z.LYO = "X=1;Y=6"
        Me.CS_LBL_TP_Margin_Z.Location = New System.Drawing.Point(0, 100)
        Me.CS_LBL_TP_Margin_Z.Name = "CS_LBL_TP_Margin_Z"
        Me.CS_LBL_TP_Margin_Z.Size = New System.Drawing.Size(60, 20)
        Me.CS_LBL_TP_Margin_Z.ST = "CS_UD_TP_Margin_Z"
        Me.CS_LBL_TP_Margin_Z.SZ = New System.Drawing.Size(60, 20)
        Me.CS_LBL_TP_Margin_Z.TabIndex = 100
        Me.CS_LBL_TP_Margin_Z.Tag = ""
        Me.CS_LBL_TP_Margin_Z.Text = "Dicke Z:"
        Me.CS_LBL_TP_Margin_Z.TextAlign = System.Drawing.ContentAlignment.TopRight
        Me.CS_LBL_TP_Margin_Z.Visible = False
        '
        'CS_UD_TP_Margin_Y
        '
        Me.CS_UD_TP_Margin_Y.Auto = False
        Me.CS_UD_TP_Margin_Y.BackColor = System.Drawing.Color.White
        Me.CS_UD_TP_Margin_Y.CT = ""
        Me.CS_UD_TP_Margin_Y.Custom_Format = ""
        Me.CS_UD_TP_Margin_Y.Def = 5.0R
        Me.CS_UD_TP_Margin_Y.Inc = -1.0R
        Me.CS_UD_TP_Margin_Y.LYO = "X=2;Y=5"
        Me.CS_UD_TP_Margin_Y.Location = New System.Drawing.Point(60, 80)
        Me.CS_UD_TP_Margin_Y.Margin = New System.Windows.Forms.Padding(5)
        Me.CS_UD_TP_Margin_Y.Max = 1000.0R
        Me.CS_UD_TP_Margin_Y.Min = -1000.0R
        Me.CS_UD_TP_Margin_Y.Name = "CS_UD_TP_Margin_Y"
        Me.CS_UD_TP_Margin_Y.OPS = ""
        Me.CS_UD_TP_Margin_Y.Size = New System.Drawing.Size(60, 20)
        Me.CS_UD_TP_Margin_Y.ST = "CS_UD_TP_Margin_Y"
        Me.CS_UD_TP_Margin_Y.Stellen = -1
        Me.CS_UD_TP_Margin_Y.Steps = True
        Me.CS_UD_TP_Margin_Y.SZ = New System.Drawing.Size(60, 20)
        Me.CS_UD_TP_Margin_Y.TabIndex = 100
        Me.CS_UD_TP_Margin_Y.Tag = ""
        Me.CS_UD_TP_Margin_Y.Unit = Unit2.Length
        Me.CS_UD_TP_Margin_Y.Visible = False
        '
        'CS_LBL_TP_Angle_Dist
        '
        Me.CS_LBL_TP_Angle_Dist.CT = ""
        Me.CS_LBL_TP_Angle_Dist.Font = New System.Drawing.Font("Segoe UI", 12.0!, System.Drawing.FontStyle.Regular, System.Drawing.GraphicsUnit.Pixel)
        Me.CS_LBL_TP_Angle_Dist.LYO = "X=1;Y=3"
        Me.CS_LBL_TP_Angle_Dist.Location = New System.Drawing.Point(0, 40)
        Me.CS_LBL_TP_Angle_Dist.Name = "CS_LBL_TP_Angle_Dist"
        Me.CS_LBL_TP_Angle_Dist.Size = New System.Drawing.Size(60, 20)
        Me.CS_LBL_TP_Angle_Dist.ST = "CS_UD_TP_Angle_Dist"
        Me.CS_LBL_TP_Angle_Dist.SZ = New System.Drawing.Size(60, 20)
        Me.CS_LBL_TP_Angle_Dist.TabIndex = 100
        Me.CS_LBL_TP_Angle_Dist.Tag = ""
        Me.CS_LBL_TP_Angle_Dist.Text = "Winkelmessabstand:"
        Me.CS_LBL_TP_Angle_Dist.TextAlign = System.Drawing.ContentAlignment.TopRight
        Me.CS_LBL_TP_Angle_Dist.Visible = False
        '
        'CS_UD_TP_Margin_Z
        '
        Me.CS_UD_TP_Margin_Z.Auto = False
        Me.CS_UD_TP_Margin_Z.BackColor = System.Drawing.Color.White
        Me.CS_UD_TP_Margin_Z.CT = ""
        Me.CS_UD_TP_Margin_Z.Custom_Format = ""
        Me.CS_UD_TP_Margin_Z.Def = 10.0R
        Me.CS_UD_TP_Margin_Z.Inc = -1.0R
        Me.CS_UD_TP_Margin_Z.LYO = "X=2;Y=6"
        Me.CS_UD_TP_Margin_Z.Location = New System.Drawing.Point(60, 100)
        Me.CS_UD_TP_Margin_Z.Margin = New System.Windows.Forms.Padding(5)
        Me.CS_UD_TP_Margin_Z.Max = 1000.0R
        Me.CS_UD_TP_Margin_Z.Min = -1000.0R
        Me.CS_UD_TP_Margin_Z.Name = "CS_UD_TP_Margin_Z"
        Me.CS_UD_TP_Margin_Z.OPS = ""
        Me.CS_UD_TP_Margin_Z.Size = New System.Drawing.Size(60, 20)
        Me.CS_UD_TP_Margin_Z.ST = "CS_UD_TP_Margin_Z"
        Me.CS_UD_TP_Margin_Z.Stellen = -1
        Me.CS_UD_TP_Margin_Z.Steps = True
        Me.CS_UD_TP_Margin_Z.SZ = New System.Drawing.Size(60, 20)
        Me.CS_UD_TP_Margin_Z.TabIndex = 100
        Me.CS_UD_TP_Margin_Z.Tag = ""
        Me.CS_UD_TP_Margin_Z.Unit = Unit2.Length
        Me.CS_UD_TP_Margin_Z.Visible = False
        '
        'CS_UD_TP_Touch_Dist
        '
        Me.CS_UD_TP_Touch_Dist.Auto = False
        Me.CS_UD_TP_Touch_Dist.BackColor = System.Drawing.Color.White
        Me.CS_UD_TP_Touch_Dist.CT = ""
        Me.CS_UD_TP_Touch_Dist.Custom_Format = ""
        Me.CS_UD_TP_Touch_Dist.Def = 25.0R
        Me.CS_UD_TP_Touch_Dist.Inc = -1.0R
        Me.CS_UD_TP_Touch_Dist.LYO = "X=2;Y=2"
        Me.CS_UD_TP_Touch_Dist.Location = New System.Drawing.Point(60, 20)
        Me.CS_UD_TP_Touch_Dist.Margin = New System.Windows.Forms.Padding(5)
        Me.CS_UD_TP_Touch_Dist.Max = 1000.0R
        Me.CS_UD_TP_Touch_Dist.Min = 0.1R
        Me.CS_UD_TP_Touch_Dist.Name = "CS_UD_TP_Touch_Dist"
        Me.CS_UD_TP_Touch_Dist.OPS = ""
        Me.CS_UD_TP_Touch_Dist.Size = New System.Drawing.Size(60, 20)
        Me.CS_UD_TP_Touch_Dist.ST = "CS_UD_TP_Touch_Dist"
        Me.CS_UD_TP_Touch_Dist.Stellen = -1
        Me.CS_UD_TP_Touch_Dist.Steps = True
        Me.CS_UD_TP_Touch_Dist.SZ = New System.Drawing.Size(60, 20)
        Me.CS_UD_TP_Touch_Dist.TabIndex = 100
        Me.CS_UD_TP_Touch_Dist.Tag = ""
        Me.CS_UD_TP_Touch_Dist.Unit = Unit2.Length
        Me.CS_UD_TP_Touch_Dist.Visible = False
        '
        'CS_UD_TP_Angle_Dist
        '
        Me.CS_UD_TP_Angle_Dist.Auto = False
        Me.CS_UD_TP_Angle_Dist.BackColor = System.Drawing.Color.White
        Me.CS_UD_TP_Angle_Dist.CT = ""
        Me.CS_UD_TP_Angle_Dist.Custom_Format = ""
        Me.CS_UD_TP_Angle_Dist.Def = 50.0R
        Me.CS_UD_TP_Angle_Dist.Inc = -1.0R
        Me.CS_UD_TP_Angle_Dist.LYO = "X=2;Y=3"
        Me.CS_UD_TP_Angle_Dist.Location = New System.Drawing.Point(60, 41)
        Me.CS_UD_TP_Angle_Dist.Margin = New System.Windows.Forms.Padding(5)
        Me.CS_UD_TP_Angle_Dist.Max = 1000.0R
        Me.CS_UD_TP_Angle_Dist.Min = 0.1R
        Me.CS_UD_TP_Angle_Dist.Name = "CS_UD_TP_Angle_Dist"
        Me.CS_UD_TP_Angle_Dist.OPS = ""
        Me.CS_UD_TP_Angle_Dist.Size = New System.Drawing.Size(60, 20)
        Me.CS_UD_TP_Angle_Dist.ST = "CS_UD_TP_Angle_Dist"
        Me.CS_UD_TP_Angle_Dist.Stellen = -1
        Me.CS_UD_TP_Angle_Dist.Steps = True
        Me.CS_UD_TP_Angle_Dist.SZ = New System.Drawing.Size(60, 20)
        Me.CS_UD_TP_Angle_Dist.TabIndex = 100
        Me.CS_UD_TP_Angle_Dist.Tag = ""
        Me.CS_UD_TP_Angle_Dist.Unit = Unit2.Length
        Me.CS_UD_TP_Angle_Dist.Visible = False
        '
        'CS_PNL_Keys
        '
        Me.CS_PNL_Keys.BackColor = System.Drawing.Color.White
        Me.CS_PNL_Keys.Controls.Add(Me.CS_BTN_KEY_STD_NEW)
        Me.CS_PNL_Keys.Controls.Add(Me.CS_BTN_KEY_STD_OLD)
        Me.CS_PNL_Keys.Controls.Add(Me.CS_CHK_MW_Speed_LVL_Lock)
        Me.CS_PNL_Keys.Controls.Add(Me.CS_CHK_MW_DIR)
        Me.CS_PNL_Keys.Controls.Add(Me.CS_LBL_Key_CNC_Start)
        Me.CS_PNL_Keys.Controls.Add(Me.CS_EDT_Key_CNC_Start)
        Me.CS_PNL_Keys.Controls.Add(Me.CS_LBL_Key_Spindle_Start)
        Me.CS_PNL_Keys.Controls.Add(Me.CS_EDT_Key_Spindle_Start)
        Me.CS_PNL_Keys.Controls.Add(Me.CS_LBL_Key_WLS)
        Me.CS_PNL_Keys.Controls.Add(Me.CS_EDT_Key_WLS)
        Me.CS_PNL_Keys.Controls.Add(Me.CS_LBL_Key_OK)
        Me.CS_PNL_Keys.Controls.Add(Me.CS_EDT_Key_OK)
        Me.CS_PNL_Keys.Controls.Add(Me.CS_EDT_Key_S_1)
        Me.CS_PNL_Keys.Controls.Add(Me.CS_LBL_Mausrad)
        Me.CS_PNL_Keys.Controls.Add(Me.MouseWheelUpDown2)
        Me.CS_PNL_Keys.Controls.Add(Me.MouseWheelUpDown3)
        Me.CS_PNL_Keys.Controls.Add(Me.MouseWheelUpDown5)
        Me.CS_PNL_Keys.Controls.Add(Me.MouseWheelUpDown1)
        Me.CS_PNL_Keys.Controls.Add(Me.MouseWheelUpDown4)
        Me.CS_PNL_Keys.Controls.Add(Me.CS_LBL_Key_OVR)
        Me.CS_PNL_Keys.Controls.Add(Me.CS_EDT_Key_OVR)
        Me.CS_PNL_Keys.Controls.Add(Me.CS_pic_Key_D_NW)
        Me.CS_PNL_Keys.Controls.Add(Me.CS_CHK_Mouse_ENA)
        Me.CS_PNL_Keys.Controls.Add(Me.CS_pic_Key_D_SW)
        Me.CS_PNL_Keys.Controls.Add(Me.CS_CHK_Touch_ENA)
        Me.CS_PNL_Keys.Controls.Add(Me.CS_EDT_Key_D_S)
        Me.CS_PNL_Keys.Controls.Add(Me.CS_pic_Key_D_S)
        Me.CS_PNL_Keys.Controls.Add(Me.CS_EDT_Key_D_N)
        Me.CS_PNL_Keys.Controls.Add(Me.CS_pic_Key_D_W)
        Me.CS_PNL_Keys.Controls.Add(Me.CS_EDT_Key_D_SE)
        Me.CS_PNL_Keys.Controls.Add(Me.CS_pic_Key_D_UP)
        Me.CS_PNL_Keys.Controls.Add(Me.CS_EDT_Key_D_W)
        Me.CS_PNL_Keys.Controls.Add(Me.CS_pic_Key_D_DN)
        Me.CS_PNL_Keys.Controls.Add(Me.CS_EDT_Key_D_E)
        Me.CS_PNL_Keys.Controls.Add(Me.CS_pic_Key_D_E)
        Me.CS_PNL_Keys.Controls.Add(Me.CS_EDT_Key_D_UP)
        Me.CS_PNL_Keys.Controls.Add(Me.CS_pic_Key_D_SE)
        Me.CS_PNL_Keys.Controls.Add(Me.CS_EDT_Key_D_NW)
        Me.CS_PNL_Keys.Controls.Add(Me.CS_pic_Key_D_NE)
        Me.CS_PNL_Keys.Controls.Add(Me.CS_EDT_Key_D_DN)
        Me.CS_PNL_Keys.Controls.Add(Me.CS_pic_Key_D_N)
        Me.CS_PNL_Keys.Controls.Add(Me.CS_EDT_Key_D_NE)
        Me.CS_PNL_Keys.Controls.Add(Me.CS_LBL_Key_KB_EN)
        Me.CS_PNL_Keys.Controls.Add(Me.CS_EDT_Key_D_SW)
        Me.CS_PNL_Keys.Controls.Add(Me.CS_LBL_Key_S_DN)
        Me.CS_PNL_Keys.Controls.Add(Me.CS_EDT_Key_KB_EN)
        Me.CS_PNL_Keys.Controls.Add(Me.CS_LBL_Key_S_UP)
        Me.CS_PNL_Keys.Controls.Add(Me.CS_EDT_Key_F_UP)
        Me.CS_PNL_Keys.Controls.Add(Me.CS_LBL_Key_F_DN)
        Me.CS_PNL_Keys.Controls.Add(Me.CS_EDT_Key_F_DN)
        Me.CS_PNL_Keys.Controls.Add(Me.CS_LBL_Key_F_UP)
        Me.CS_PNL_Keys.Controls.Add(Me.CS_EDT_Key_S_UP)
        Me.CS_PNL_Keys.Controls.Add(Me.CS_LBL_Key_D_NW)
        Me.CS_PNL_Keys.Controls.Add(Me.CS_EDT_Key_S_DN)
        Me.CS_PNL_Keys.Controls.Add(Me.CS_LBL_Key_D_W)
        Me.CS_PNL_Keys.Controls.Add(Me.CS_LBL_Key_SS)
        Me.CS_PNL_Keys.Controls.Add(Me.CS_LBL_Key_D_SW)
        Me.CS_PNL_Keys.Controls.Add(Me.CS_LBL_Key)
        Me.CS_PNL_Keys.Controls.Add(Me.CS_LBL_Key_D_S)
        Me.CS_PNL_Keys.Controls.Add(Me.CS_LBL_Feed)
        Me.CS_PNL_Keys.Controls.Add(Me.CS_LBL_Key_D_DN)
        Me.CS_PNL_Keys.Controls.Add(Me.CS_LBL_Key_S_1)
        Me.CS_PNL_Keys.Controls.Add(Me.CS_LBL_Key_D_UP)
        Me.CS_PNL_Keys.Controls.Add(Me.CS_LBL_Key_S_2)
        Me.CS_PNL_Keys.Controls.Add(Me.CS_LBL_Key_D_SE)
        Me.CS_PNL_Keys.Controls.Add(Me.CS_EDT_Key_SS)
        Me.CS_PNL_Keys.Controls.Add(Me.CS_LBL_Key_D_E)
        Me.CS_PNL_Keys.Controls.Add(Me.CS_EDT_Key_S_2)
        Me.CS_PNL_Keys.Controls.Add(Me.CS_LBL_Key_D_NE)
        Me.CS_PNL_Keys.Controls.Add(Me.CS_UD_S_2)
        Me.CS_PNL_Keys.Controls.Add(Me.CS_LBL_Key_D_N)
        Me.CS_PNL_Keys.Controls.Add(Me.CS_UD_S_3)
        Me.CS_PNL_Keys.Controls.Add(Me.CS_UD_S_5)
        Me.CS_PNL_Keys.Controls.Add(Me.CS_CHK_Keyboard_ENA)
        Me.CS_PNL_Keys.Controls.Add(Me.CS_UD_S_1)
        Me.CS_PNL_Keys.Controls.Add(Me.CS_UD_S_4)
        Me.CS_PNL_Keys.Controls.Add(Me.CS_LBL_Key_S_5)
        Me.CS_PNL_Keys.Controls.Add(Me.CS_EDT_Key_S_3)
        Me.CS_PNL_Keys.Controls.Add(Me.CS_LBL_Key_S_4)
        Me.CS_PNL_Keys.Controls.Add(Me.CS_EDT_Key_S_4)
        Me.CS_PNL_Keys.Controls.Add(Me.CS_LBL_Key_S_3)
        Me.CS_PNL_Keys.Controls.Add(Me.CS_EDT_Key_S_5)
        Me.CS_PNL_Keys.LYO = ""
        Me.CS_PNL_Keys.Location = New System.Drawing.Point(996, 1)
        Me.CS_PNL_Keys.Name = "CS_PNL_Keys"
        Me.CS_PNL_Keys.Size = New System.Drawing.Size(509, 489)
        Me.CS_PNL_Keys.TabIndex = 100
        Me.CS_PNL_Keys.Visible = False
        '
        'CS_BTN_KEY_STD_NEW
        '
        Me.CS_BTN_KEY_STD_NEW._Pic = ""
        Me.CS_BTN_KEY_STD_NEW.Align = Alignment2.Center2
        Me.CS_BTN_KEY_STD_NEW.CT = "KEY_STD_NEW"
        Me.CS_BTN_KEY_STD_NEW.Font = New System.Drawing.Font("Segoe UI", 12.0!, System.Drawing.FontStyle.Regular, System.Drawing.GraphicsUnit.Pixel)
        Me.CS_BTN_KEY_STD_NEW.LYO = "X=5;Y=19;L=4;H=2"
        Me.CS_BTN_KEY_STD_NEW.Location = New System.Drawing.Point(153, 347)
        Me.CS_BTN_KEY_STD_NEW.Name = "CS_BTN_KEY_STD_NEW"
        Me.CS_BTN_KEY_STD_NEW.Size = New System.Drawing.Size(60, 40)
        Me.CS_BTN_KEY_STD_NEW.ST = "CS_BTN_KEY_STD_NEW"
        Me.CS_BTN_KEY_STD_NEW.SZ = New System.Drawing.Size(60, 40)
        Me.CS_BTN_KEY_STD_NEW.TabIndex = 100
        Me.CS_BTN_KEY_STD_NEW.TabStop = False
        Me.CS_BTN_KEY_STD_NEW.Tag = ""
        Me.CS_BTN_KEY_STD_NEW.Visible = False
        '
        'CS_BTN_KEY_STD_OLD
        '
        Me.CS_BTN_KEY_STD_OLD._Pic = ""
        Me.CS_BTN_KEY_STD_OLD.Align = Alignment2.Center2
        Me.CS_BTN_KEY_STD_OLD.CT = "KEY_STD_OLD"
        Me.CS_BTN_KEY_STD_OLD.Font = New System.Drawing.Font("Segoe UI", 12.0!, System.Drawing.FontStyle.Regular, System.Drawing.GraphicsUnit.Pixel)
        Me.CS_BTN_KEY_STD_OLD.LYO = "X=5;Y=17;L=4;H=2"
        Me.CS_BTN_KEY_STD_OLD.Location = New System.Drawing.Point(153, 301)
        Me.CS_BTN_KEY_STD_OLD.Name = "CS_BTN_KEY_STD_OLD"
        Me.CS_BTN_KEY_STD_OLD.Size = New System.Drawing.Size(60, 40)
        Me.CS_BTN_KEY_STD_OLD.ST = "CS_BTN_KEY_STD_OLD"
        Me.CS_BTN_KEY_STD_OLD.SZ = New System.Drawing.Size(60, 40)
        Me.CS_BTN_KEY_STD_OLD.TabIndex = 100
        Me.CS_BTN_KEY_STD_OLD.TabStop = False
        Me.CS_BTN_KEY_STD_OLD.Tag = ""
        Me.CS_BTN_KEY_STD_OLD.Visible = False
        '
        'CS_CHK_MW_Speed_LVL_Lock
        '
        Me.CS_CHK_MW_Speed_LVL_Lock.BackColor = System.Drawing.Color.White
        Me.CS_CHK_MW_Speed_LVL_Lock.CT = ""
        Me.CS_CHK_MW_Speed_LVL_Lock.Def = False
        Me.CS_CHK_MW_Speed_LVL_Lock.Font = New System.Drawing.Font("Arial", 9.0!, System.Drawing.FontStyle.Bold, System.Drawing.GraphicsUnit.Point, CType(0, Byte))
        Me.CS_CHK_MW_Speed_LVL_Lock.LYO = "X=5;Y=13;L=4"
        Me.CS_CHK_MW_Speed_LVL_Lock.Location = New System.Drawing.Point(330, 231)
        Me.CS_CHK_MW_Speed_LVL_Lock.Margin = New System.Windows.Forms.Padding(4)
        Me.CS_CHK_MW_Speed_LVL_Lock.Name = "CS_CHK_MW_Speed_LVL_Lock"
        Me.CS_CHK_MW_Speed_LVL_Lock.Size = New System.Drawing.Size(60, 20)
        Me.CS_CHK_MW_Speed_LVL_Lock.ST = "CS_CHK_MW_Speed_LVL_Lock"
        Me.CS_CHK_MW_Speed_LVL_Lock.SZ = New System.Drawing.Size(60, 20)
        Me.CS_CHK_MW_Speed_LVL_Lock.TabIndex = 100
        Me.CS_CHK_MW_Speed_LVL_Lock.TabStop = False
        Me.CS_CHK_MW_Speed_LVL_Lock.Visible = False
        '
        'CS_CHK_MW_DIR
        '
        Me.CS_CHK_MW_DIR.BackColor = System.Drawing.Color.White
        Me.CS_CHK_MW_DIR.CT = ""
        Me.CS_CHK_MW_DIR.Def = False
        Me.CS_CHK_MW_DIR.Font = New System.Drawing.Font("Arial", 9.0!, System.Drawing.FontStyle.Bold, System.Drawing.GraphicsUnit.Point, CType(0, Byte))
        Me.CS_CHK_MW_DIR.LYO = "X=5;Y=12;L=4"
        Me.CS_CHK_MW_DIR.Location = New System.Drawing.Point(330, 210)
        Me.CS_CHK_MW_DIR.Margin = New System.Windows.Forms.Padding(4)
        Me.CS_CHK_MW_DIR.Name = "CS_CHK_MW_DIR"
        Me.CS_CHK_MW_DIR.Size = New System.Drawing.Size(60, 20)
        Me.CS_CHK_MW_DIR.ST = "CS_CHK_MW_DIR"
        Me.CS_CHK_MW_DIR.SZ = New System.Drawing.Size(60, 20)
        Me.CS_CHK_MW_DIR.TabIndex = 100
        Me.CS_CHK_MW_DIR.TabStop = False
        Me.CS_CHK_MW_DIR.Visible = False
        '
        'CS_LBL_Key_CNC_Start
        '
        Me.CS_LBL_Key_CNC_Start.BackColor = System.Drawing.Color.White
        Me.CS_LBL_Key_CNC_Start.CT = ""
        Me.CS_LBL_Key_CNC_Start.Font = New System.Drawing.Font("Segoe UI", 12.0!, System.Drawing.FontStyle.Regular, System.Drawing.GraphicsUnit.Pixel)
        Me.CS_LBL_Key_CNC_Start.LYO = "X=1;Y=25;L=2"
        Me.CS_LBL_Key_CNC_Start.Location = New System.Drawing.Point(0, 460)
        Me.CS_LBL_Key_CNC_Start.Name = "CS_LBL_Key_CNC_Start"
        Me.CS_LBL_Key_CNC_Start.Size = New System.Drawing.Size(60, 20)
        Me.CS_LBL_Key_CNC_Start.ST = "CS_EDT_Key_CNC_Start"
        Me.CS_LBL_Key_CNC_Start.SZ = New System.Drawing.Size(60, 20)
        Me.CS_LBL_Key_CNC_Start.TabIndex = 100
        Me.CS_LBL_Key_CNC_Start.Tag = ""
        Me.CS_LBL_Key_CNC_Start.Text = "CNC Programmstart:"
        Me.CS_LBL_Key_CNC_Start.TextAlign = System.Drawing.ContentAlignment.TopRight
        Me.CS_LBL_Key_CNC_Start.Visible = False
        '
        'CS_EDT_Key_CNC_Start
        '
        Me.CS_EDT_Key_CNC_Start.BackColor = System.Drawing.Color.White
        Me.CS_EDT_Key_CNC_Start.BorderStyle = System.Windows.Forms.BorderStyle.FixedSingle
        Me.CS_EDT_Key_CNC_Start.CT = "KEY;CNC_Start"
        Me.CS_EDT_Key_CNC_Start.Font = New System.Drawing.Font("Segoe UI", 10.0!, System.Drawing.FontStyle.Bold, System.Drawing.GraphicsUnit.Pixel)
        Me.CS_EDT_Key_CNC_Start.Linecount = 1
        Me.CS_EDT_Key_CNC_Start.LYO = "X=3;Y=25"
        Me.CS_EDT_Key_CNC_Start.Location = New System.Drawing.Point(80, 460)
        Me.CS_EDT_Key_CNC_Start.Name = "CS_EDT_Key_CNC_Start"
        Me.CS_EDT_Key_CNC_Start.OPS = ""
        Me.CS_EDT_Key_CNC_Start.Size = New System.Drawing.Size(60, 21)
        Me.CS_EDT_Key_CNC_Start.ST = "CS_EDT_Key_CNC_Start"
        Me.CS_EDT_Key_CNC_Start.SZ = New System.Drawing.Size(100, 20)
        Me.CS_EDT_Key_CNC_Start.TabIndex = 0
        Me.CS_EDT_Key_CNC_Start.TabStop = False
        Me.CS_EDT_Key_CNC_Start.Tag = ""
        Me.CS_EDT_Key_CNC_Start.Visible = False
        '
        'CS_LBL_Key_Spindle_Start
        '
        Me.CS_LBL_Key_Spindle_Start.BackColor = System.Drawing.Color.White
        Me.CS_LBL_Key_Spindle_Start.CT = ""
        Me.CS_LBL_Key_Spindle_Start.Font = New System.Drawing.Font("Segoe UI", 12.0!, System.Drawing.FontStyle.Regular, System.Drawing.GraphicsUnit.Pixel)
        Me.CS_LBL_Key_Spindle_Start.LYO = "X=1;Y=24;L=2"
        Me.CS_LBL_Key_Spindle_Start.Location = New System.Drawing.Point(0, 440)
        Me.CS_LBL_Key_Spindle_Start.Name = "CS_LBL_Key_Spindle_Start"
        Me.CS_LBL_Key_Spindle_Start.Size = New System.Drawing.Size(60, 20)
        Me.CS_LBL_Key_Spindle_Start.ST = "CS_EDT_Key_Spindle_Start"
        Me.CS_LBL_Key_Spindle_Start.SZ = New System.Drawing.Size(60, 20)
        Me.CS_LBL_Key_Spindle_Start.TabIndex = 100
        Me.CS_LBL_Key_Spindle_Start.Tag = ""
        Me.CS_LBL_Key_Spindle_Start.Text = "Fräsmotorstart:"
        Me.CS_LBL_Key_Spindle_Start.TextAlign = System.Drawing.ContentAlignment.TopRight
        Me.CS_LBL_Key_Spindle_Start.Visible = False
        '
        'CS_EDT_Key_Spindle_Start
        '
        Me.CS_EDT_Key_Spindle_Start.BackColor = System.Drawing.Color.White
        Me.CS_EDT_Key_Spindle_Start.BorderStyle = System.Windows.Forms.BorderStyle.FixedSingle
        Me.CS_EDT_Key_Spindle_Start.CT = "KEY;Spindle_Start"
        Me.CS_EDT_Key_Spindle_Start.Font = New System.Drawing.Font("Segoe UI", 10.0!, System.Drawing.FontStyle.Bold, System.Drawing.GraphicsUnit.Pixel)
        Me.CS_EDT_Key_Spindle_Start.Linecount = 1
        Me.CS_EDT_Key_Spindle_Start.LYO = "X=3;Y=24"
        Me.CS_EDT_Key_Spindle_Start.Location = New System.Drawing.Point(80, 440)
        Me.CS_EDT_Key_Spindle_Start.Name = "CS_EDT_Key_Spindle_Start"
        Me.CS_EDT_Key_Spindle_Start.OPS = ""
        Me.CS_EDT_Key_Spindle_Start.Size = New System.Drawing.Size(60, 21)
        Me.CS_EDT_Key_Spindle_Start.ST = "CS_EDT_Key_Spindle_Start"
        Me.CS_EDT_Key_Spindle_Start.SZ = New System.Drawing.Size(100, 20)
        Me.CS_EDT_Key_Spindle_Start.TabIndex = 0
        Me.CS_EDT_Key_Spindle_Start.TabStop = False
        Me.CS_EDT_Key_Spindle_Start.Tag = ""
        Me.CS_EDT_Key_Spindle_Start.Visible = False
        '
        'CS_LBL_Key_WLS
        '
        Me.CS_LBL_Key_WLS.BackColor = System.Drawing.Color.White
        Me.CS_LBL_Key_WLS.CT = ""
        Me.CS_LBL_Key_WLS.Font = New System.Drawing.Font("Segoe UI", 12.0!, System.Drawing.FontStyle.Regular, System.Drawing.GraphicsUnit.Pixel)
        Me.CS_LBL_Key_WLS.LYO = "X=1;Y=23;L=2"
        Me.CS_LBL_Key_WLS.Location = New System.Drawing.Point(0, 420)
        Me.CS_LBL_Key_WLS.Name = "CS_LBL_Key_WLS"
        Me.CS_LBL_Key_WLS.Size = New System.Drawing.Size(60, 20)
        Me.CS_LBL_Key_WLS.ST = "CS_EDT_Key_WLS"
        Me.CS_LBL_Key_WLS.SZ = New System.Drawing.Size(60, 20)
        Me.CS_LBL_Key_WLS.TabIndex = 100
        Me.CS_LBL_Key_WLS.Tag = ""
        Me.CS_LBL_Key_WLS.Text = "Werkzeuglängenmessung:"
        Me.CS_LBL_Key_WLS.TextAlign = System.Drawing.ContentAlignment.TopRight
        Me.CS_LBL_Key_WLS.Visible = False
        '
        'CS_EDT_Key_WLS
        '
        Me.CS_EDT_Key_WLS.BackColor = System.Drawing.Color.White
        Me.CS_EDT_Key_WLS.BorderStyle = System.Windows.Forms.BorderStyle.FixedSingle
        Me.CS_EDT_Key_WLS.CT = "KEY;WLS"
        Me.CS_EDT_Key_WLS.Font = New System.Drawing.Font("Segoe UI", 10.0!, System.Drawing.FontStyle.Bold, System.Drawing.GraphicsUnit.Pixel)
        Me.CS_EDT_Key_WLS.Linecount = 1
        Me.CS_EDT_Key_WLS.LYO = "X=3;Y=23"
        Me.CS_EDT_Key_WLS.Location = New System.Drawing.Point(80, 420)
        Me.CS_EDT_Key_WLS.Name = "CS_EDT_Key_WLS"
        Me.CS_EDT_Key_WLS.OPS = ""
        Me.CS_EDT_Key_WLS.Size = New System.Drawing.Size(60, 21)
        Me.CS_EDT_Key_WLS.ST = "CS_EDT_Key_WLS"
        Me.CS_EDT_Key_WLS.SZ = New System.Drawing.Size(100, 20)
        Me.CS_EDT_Key_WLS.TabIndex = 0
        Me.CS_EDT_Key_WLS.TabStop = False
        Me.CS_EDT_Key_WLS.Tag = ""
        Me.CS_EDT_Key_WLS.Visible = False
        '
        'CS_LBL_Key_OK
        '
        Me.CS_LBL_Key_OK.BackColor = System.Drawing.Color.White
        Me.CS_LBL_Key_OK.CT = ""
        Me.CS_LBL_Key_OK.Font = New System.Drawing.Font("Segoe UI", 12.0!, System.Drawing.FontStyle.Regular, System.Drawing.GraphicsUnit.Pixel)
        Me.CS_LBL_Key_OK.LYO = "X=1;Y=22;L=2"
        Me.CS_LBL_Key_OK.Location = New System.Drawing.Point(0, 400)
        Me.CS_LBL_Key_OK.Name = "CS_LBL_Key_OK"
        Me.CS_LBL_Key_OK.Size = New System.Drawing.Size(60, 20)
        Me.CS_LBL_Key_OK.ST = "CS_EDT_Key_OK"
        Me.CS_LBL_Key_OK.SZ = New System.Drawing.Size(60, 20)
        Me.CS_LBL_Key_OK.TabIndex = 100
        Me.CS_LBL_Key_OK.Tag = ""
        Me.CS_LBL_Key_OK.Text = "Abnullen / OK:"
        Me.CS_LBL_Key_OK.TextAlign = System.Drawing.ContentAlignment.TopRight
        Me.CS_LBL_Key_OK.Visible = False
        '
        'CS_EDT_Key_OK
        '
        Me.CS_EDT_Key_OK.BackColor = System.Drawing.Color.White
        Me.CS_EDT_Key_OK.BorderStyle = System.Windows.Forms.BorderStyle.FixedSingle
        Me.CS_EDT_Key_OK.CT = "KEY;OK"
        Me.CS_EDT_Key_OK.Font = New System.Drawing.Font("Segoe UI", 10.0!, System.Drawing.FontStyle.Bold, System.Drawing.GraphicsUnit.Pixel)
        Me.CS_EDT_Key_OK.Linecount = 1
        Me.CS_EDT_Key_OK.LYO = "X=3;Y=22"
        Me.CS_EDT_Key_OK.Location = New System.Drawing.Point(80, 400)
        Me.CS_EDT_Key_OK.Name = "CS_EDT_Key_OK"
        Me.CS_EDT_Key_OK.OPS = ""
        Me.CS_EDT_Key_OK.Size = New System.Drawing.Size(60, 21)
        Me.CS_EDT_Key_OK.ST = "CS_EDT_Key_OK"
        Me.CS_EDT_Key_OK.SZ = New System.Drawing.Size(100, 20)
        Me.CS_EDT_Key_OK.TabIndex = 0
        Me.CS_EDT_Key_OK.TabStop = False
        Me.CS_EDT_Key_OK.Tag = ""
        Me.CS_EDT_Key_OK.Visible = False
        '
        'CS_EDT_Key_S_1
        '
        Me.CS_EDT_Key_S_1.BackColor = System.Drawing.Color.White
        Me.CS_EDT_Key_S_1.BorderStyle = System.Windows.Forms.BorderStyle.FixedSingle
        Me.CS_EDT_Key_S_1.CT = "KEY;S1"
        Me.CS_EDT_Key_S_1.Font = New System.Drawing.Font("Segoe UI", 10.0!, System.Drawing.FontStyle.Bold, System.Drawing.GraphicsUnit.Pixel)
        Me.CS_EDT_Key_S_1.Linecount = 1
        Me.CS_EDT_Key_S_1.LYO = "X=6;Y=7"
        Me.CS_EDT_Key_S_1.Location = New System.Drawing.Point(210, 110)
        Me.CS_EDT_Key_S_1.Name = "CS_EDT_Key_S_1"
        Me.CS_EDT_Key_S_1.OPS = ""
        Me.CS_EDT_Key_S_1.Size = New System.Drawing.Size(60, 21)
        Me.CS_EDT_Key_S_1.ST = "CS_EDT_Key_S_1"
        Me.CS_EDT_Key_S_1.SZ = New System.Drawing.Size(60, 20)
        Me.CS_EDT_Key_S_1.TabIndex = 0
        Me.CS_EDT_Key_S_1.TabStop = False
        Me.CS_EDT_Key_S_1.Tag = ""
        Me.CS_EDT_Key_S_1.Visible = False
        '
        'CS_LBL_Mausrad
        '
        Me.CS_LBL_Mausrad.BackColor = System.Drawing.Color.White
        Me.CS_LBL_Mausrad.CT = ""
        Me.CS_LBL_Mausrad.Font = New System.Drawing.Font("Segoe UI", 12.0!, System.Drawing.FontStyle.Regular, System.Drawing.GraphicsUnit.Pixel)
        Me.CS_LBL_Mausrad.LYO = "X=8;Y=5"
        Me.CS_LBL_Mausrad.Location = New System.Drawing.Point(330, 70)
        Me.CS_LBL_Mausrad.Name = "CS_LBL_Mausrad"
        Me.CS_LBL_Mausrad.Size = New System.Drawing.Size(60, 20)
        Me.CS_LBL_Mausrad.ST = "CS_LBL_Mausrad"
        Me.CS_LBL_Mausrad.SZ = New System.Drawing.Size(60, 20)
        Me.CS_LBL_Mausrad.TabIndex = 100
        Me.CS_LBL_Mausrad.Tag = ""
        Me.CS_LBL_Mausrad.Text = "Mausrad:"
        Me.CS_LBL_Mausrad.TextAlign = System.Drawing.ContentAlignment.MiddleCenter
        Me.CS_LBL_Mausrad.Visible = False
        '
        'MouseWheelUpDown2
        '
        Me.MouseWheelUpDown2.Auto = False
        Me.MouseWheelUpDown2.BackColor = System.Drawing.Color.White
        Me.MouseWheelUpDown2.CT = ""
        Me.MouseWheelUpDown2.Custom_Format = ""
        Me.MouseWheelUpDown2.Def = 1.0R
        Me.MouseWheelUpDown2.Inc = -1.0R
        Me.MouseWheelUpDown2.LYO = "X=8;Y=8"
        Me.MouseWheelUpDown2.Location = New System.Drawing.Point(330, 130)
        Me.MouseWheelUpDown2.Margin = New System.Windows.Forms.Padding(5)
        Me.MouseWheelUpDown2.Max = 0.5R
        Me.MouseWheelUpDown2.Min = 0.001R
        Me.MouseWheelUpDown2.Name = "CS_UD_MW_2"
        Me.MouseWheelUpDown2.OPS = ""
        Me.MouseWheelUpDown2.Size = New System.Drawing.Size(60, 20)
        Me.MouseWheelUpDown2.ST = "CS_UD_MW_2"
        Me.MouseWheelUpDown2.Stellen = -1
        Me.MouseWheelUpDown2.Steps = True
        Me.MouseWheelUpDown2.SZ = New System.Drawing.Size(60, 20)
        Me.MouseWheelUpDown2.TabIndex = 100
        Me.MouseWheelUpDown2.Tag = ""
        Me.MouseWheelUpDown2.Unit = Unit2.Length
        Me.MouseWheelUpDown2.Visible = False
        '
        'MouseWheelUpDown3
        '
        Me.MouseWheelUpDown3.Auto = False
        Me.MouseWheelUpDown3.BackColor = System.Drawing.Color.White
        Me.MouseWheelUpDown3.CT = ""
        Me.MouseWheelUpDown3.Custom_Format = ""
        Me.MouseWheelUpDown3.Def = 1.0R
        Me.MouseWheelUpDown3.Inc = -1.0R
        Me.MouseWheelUpDown3.LYO = "X=8;Y=9"
        Me.MouseWheelUpDown3.Location = New System.Drawing.Point(330, 150)
        Me.MouseWheelUpDown3.Margin = New System.Windows.Forms.Padding(5)
        Me.MouseWheelUpDown3.Max = 0.5R
        Me.MouseWheelUpDown3.Min = 0.001R
        Me.MouseWheelUpDown3.Name = "CS_UD_MW_3"
        Me.MouseWheelUpDown3.OPS = ""
        Me.MouseWheelUpDown3.Size = New System.Drawing.Size(60, 20)
        Me.MouseWheelUpDown3.ST = "CS_UD_MW_3"
        Me.MouseWheelUpDown3.Stellen = -1
        Me.MouseWheelUpDown3.Steps = True
        Me.MouseWheelUpDown3.SZ = New System.Drawing.Size(60, 20)
        Me.MouseWheelUpDown3.TabIndex = 100
        Me.MouseWheelUpDown3.Tag = ""
        Me.MouseWheelUpDown3.Unit = Unit2.Length
        Me.MouseWheelUpDown3.Visible = False
        '
        'MouseWheelUpDown5
        '
        Me.MouseWheelUpDown5.Auto = False
        Me.MouseWheelUpDown5.BackColor = System.Drawing.Color.White
        Me.MouseWheelUpDown5.CT = ""
        Me.MouseWheelUpDown5.Custom_Format = ""
        Me.MouseWheelUpDown5.Def = 1.0R
        Me.MouseWheelUpDown5.Inc = -1.0R
        Me.MouseWheelUpDown5.LYO = "X=8;Y=11"
        Me.MouseWheelUpDown5.Location = New System.Drawing.Point(330, 190)
        Me.MouseWheelUpDown5.Margin = New System.Windows.Forms.Padding(5)
        Me.MouseWheelUpDown5.Max = 0.5R
        Me.MouseWheelUpDown5.Min = 0.001R
        Me.MouseWheelUpDown5.Name = "CS_UD_MW_5"
        Me.MouseWheelUpDown5.OPS = ""
        Me.MouseWheelUpDown5.Size = New System.Drawing.Size(60, 20)
        Me.MouseWheelUpDown5.ST = "CS_UD_MW_5"
        Me.MouseWheelUpDown5.Stellen = -1
        Me.MouseWheelUpDown5.Steps = True
        Me.MouseWheelUpDown5.SZ = New System.Drawing.Size(60, 20)
        Me.MouseWheelUpDown5.TabIndex = 100
        Me.MouseWheelUpDown5.Tag = ""
        Me.MouseWheelUpDown5.Unit = Unit2.Length
        Me.MouseWheelUpDown5.Visible = False
        '
        'MouseWheelUpDown1
        '
        Me.MouseWheelUpDown1.Auto = False
        Me.MouseWheelUpDown1.BackColor = System.Drawing.Color.White
        Me.MouseWheelUpDown1.CT = ""
        Me.MouseWheelUpDown1.Custom_Format = ""
        Me.MouseWheelUpDown1.Def = 1.0R
        Me.MouseWheelUpDown1.Inc = -1.0R
        Me.MouseWheelUpDown1.LYO = "X=8;Y=7"
        Me.MouseWheelUpDown1.Location = New System.Drawing.Point(330, 110)
        Me.MouseWheelUpDown1.Margin = New System.Windows.Forms.Padding(5)
        Me.MouseWheelUpDown1.Max = 0.5R
        Me.MouseWheelUpDown1.Min = 0.001R
        Me.MouseWheelUpDown1.Name = "CS_UD_MW_1"
        Me.MouseWheelUpDown1.OPS = ""
        Me.MouseWheelUpDown1.Size = New System.Drawing.Size(60, 20)
        Me.MouseWheelUpDown1.ST = "CS_UD_MW_1"
        Me.MouseWheelUpDown1.Stellen = -1
        Me.MouseWheelUpDown1.Steps = True
        Me.MouseWheelUpDown1.SZ = New System.Drawing.Size(60, 20)
        Me.MouseWheelUpDown1.TabIndex = 100
        Me.MouseWheelUpDown1.Tag = ""
        Me.MouseWheelUpDown1.Unit = Unit2.Length
        Me.MouseWheelUpDown1.Visible = False
        '
        'MouseWheelUpDown4
        '
        Me.MouseWheelUpDown4.Auto = False
        Me.MouseWheelUpDown4.BackColor = System.Drawing.Color.White
        Me.MouseWheelUpDown4.CT = ""
        Me.MouseWheelUpDown4.Custom_Format = ""
        Me.MouseWheelUpDown4.Def = 1.0R
        Me.MouseWheelUpDown4.Inc = -1.0R
        Me.MouseWheelUpDown4.LYO = "X=8;Y=10"
        Me.MouseWheelUpDown4.Location = New System.Drawing.Point(330, 170)
        Me.MouseWheelUpDown4.Margin = New System.Windows.Forms.Padding(5)
        Me.MouseWheelUpDown4.Max = 0.5R
        Me.MouseWheelUpDown4.Min = 0.001R
        Me.MouseWheelUpDown4.Name = "CS_UD_MW_4"
        Me.MouseWheelUpDown4.OPS = ""
        Me.MouseWheelUpDown4.Size = New System.Drawing.Size(60, 20)
        Me.MouseWheelUpDown4.ST = "CS_UD_MW_4"
        Me.MouseWheelUpDown4.Stellen = -1
        Me.MouseWheelUpDown4.Steps = True
        Me.MouseWheelUpDown4.SZ = New System.Drawing.Size(60, 20)
        Me.MouseWheelUpDown4.TabIndex = 100
        Me.MouseWheelUpDown4.Tag = ""
        Me.MouseWheelUpDown4.Unit = Unit2.Length
        Me.MouseWheelUpDown4.Visible = False
        '
        'CS_LBL_Key_OVR
        '
        Me.CS_LBL_Key_OVR.BackColor = System.Drawing.Color.White
        Me.CS_LBL_Key_OVR.CT = ""
        Me.CS_LBL_Key_OVR.Font = New System.Drawing.Font("Segoe UI", 12.0!, System.Drawing.FontStyle.Regular, System.Drawing.GraphicsUnit.Pixel)
        Me.CS_LBL_Key_OVR.LYO = "X=1;Y=21;L=2"
        Me.CS_LBL_Key_OVR.Location = New System.Drawing.Point(0, 380)
        Me.CS_LBL_Key_OVR.Name = "CS_LBL_Key_OVR"
        Me.CS_LBL_Key_OVR.Size = New System.Drawing.Size(60, 20)
        Me.CS_LBL_Key_OVR.ST = "CS_EDT_Key_OVR"
        Me.CS_LBL_Key_OVR.SZ = New System.Drawing.Size(60, 20)
        Me.CS_LBL_Key_OVR.TabIndex = 100
        Me.CS_LBL_Key_OVR.Tag = ""
        Me.CS_LBL_Key_OVR.Text = "Endschalterüberbrückung:"
        Me.CS_LBL_Key_OVR.TextAlign = System.Drawing.ContentAlignment.TopRight
        Me.CS_LBL_Key_OVR.Visible = False
        '
        'CS_EDT_Key_OVR
        '
        Me.CS_EDT_Key_OVR.BackColor = System.Drawing.Color.White
        Me.CS_EDT_Key_OVR.BorderStyle = System.Windows.Forms.BorderStyle.FixedSingle
        Me.CS_EDT_Key_OVR.CT = "KEY;OVR"
        Me.CS_EDT_Key_OVR.Font = New System.Drawing.Font("Segoe UI", 10.0!, System.Drawing.FontStyle.Bold, System.Drawing.GraphicsUnit.Pixel)
        Me.CS_EDT_Key_OVR.Linecount = 1
        Me.CS_EDT_Key_OVR.LYO = "X=3;Y=21"
        Me.CS_EDT_Key_OVR.Location = New System.Drawing.Point(80, 380)
        Me.CS_EDT_Key_OVR.Name = "CS_EDT_Key_OVR"
        Me.CS_EDT_Key_OVR.OPS = ""
        Me.CS_EDT_Key_OVR.Size = New System.Drawing.Size(60, 21)
        Me.CS_EDT_Key_OVR.ST = "CS_EDT_Key_OVR"
        Me.CS_EDT_Key_OVR.SZ = New System.Drawing.Size(100, 20)
        Me.CS_EDT_Key_OVR.TabIndex = 0
        Me.CS_EDT_Key_OVR.TabStop = False
        Me.CS_EDT_Key_OVR.Tag = ""
        Me.CS_EDT_Key_OVR.Visible = False
        '
        'CS_pic_Key_D_NW
        '
        Me.CS_pic_Key_D_NW._Pic = "Arrow;135"
        Me.CS_pic_Key_D_NW.CT = ""
        Me.CS_pic_Key_D_NW.Font = New System.Drawing.Font("Segoe UI", 12.0!, System.Drawing.FontStyle.Regular, System.Drawing.GraphicsUnit.Pixel)
        Me.CS_pic_Key_D_NW.LYO = "X=2;Y=13"
        Me.CS_pic_Key_D_NW.Location = New System.Drawing.Point(60, 230)
        Me.CS_pic_Key_D_NW.Name = "CS_pic_Key_D_NW"
        Me.CS_pic_Key_D_NW.Size = New System.Drawing.Size(20, 20)
        Me.CS_pic_Key_D_NW.ST = ""
        Me.CS_pic_Key_D_NW.SZ = New System.Drawing.Size(20, 20)
        Me.CS_pic_Key_D_NW.TabIndex = 100
        Me.CS_pic_Key_D_NW.TabStop = False
        Me.CS_pic_Key_D_NW.Tag = ""
        Me.CS_pic_Key_D_NW.Visible = False
        '
        'CS_CHK_Mouse_ENA
        '
        Me.CS_CHK_Mouse_ENA.BackColor = System.Drawing.Color.White
        Me.CS_CHK_Mouse_ENA.CT = ""
        Me.CS_CHK_Mouse_ENA.Def = True
        Me.CS_CHK_Mouse_ENA.Font = New System.Drawing.Font("Arial", 9.0!, System.Drawing.FontStyle.Bold, System.Drawing.GraphicsUnit.Point, CType(0, Byte))
        Me.CS_CHK_Mouse_ENA.LYO = "X=1;Y=1;L=3;Align=L"
        Me.CS_CHK_Mouse_ENA.Location = New System.Drawing.Point(0, 0)
        Me.CS_CHK_Mouse_ENA.Margin = New System.Windows.Forms.Padding(4)
        Me.CS_CHK_Mouse_ENA.Name = "CS_CHK_Mouse_ENA"
        Me.CS_CHK_Mouse_ENA.Size = New System.Drawing.Size(60, 20)
        Me.CS_CHK_Mouse_ENA.ST = "CS_CHK_Mouse_ENA"
        Me.CS_CHK_Mouse_ENA.SZ = New System.Drawing.Size(60, 20)
        Me.CS_CHK_Mouse_ENA.TabIndex = 100
        Me.CS_CHK_Mouse_ENA.TabStop = False
        Me.CS_CHK_Mouse_ENA.Visible = False
        '
        'CS_pic_Key_D_SW
        '
        Me.CS_pic_Key_D_SW._Pic = "Arrow;-135"
        Me.CS_pic_Key_D_SW.CT = ""
        Me.CS_pic_Key_D_SW.Font = New System.Drawing.Font("Segoe UI", 12.0!, System.Drawing.FontStyle.Regular, System.Drawing.GraphicsUnit.Pixel)
        Me.CS_pic_Key_D_SW.LYO = "X=2;Y=11"
        Me.CS_pic_Key_D_SW.Location = New System.Drawing.Point(60, 190)
        Me.CS_pic_Key_D_SW.Name = "CS_pic_Key_D_SW"
        Me.CS_pic_Key_D_SW.Size = New System.Drawing.Size(20, 20)
        Me.CS_pic_Key_D_SW.ST = ""
        Me.CS_pic_Key_D_SW.SZ = New System.Drawing.Size(20, 20)
        Me.CS_pic_Key_D_SW.TabIndex = 100
        Me.CS_pic_Key_D_SW.TabStop = False
        Me.CS_pic_Key_D_SW.Tag = ""
        Me.CS_pic_Key_D_SW.Visible = False
        '
        'CS_CHK_Touch_ENA
        '
        Me.CS_CHK_Touch_ENA.BackColor = System.Drawing.Color.White
        Me.CS_CHK_Touch_ENA.CT = ""
        Me.CS_CHK_Touch_ENA.Def = False
        Me.CS_CHK_Touch_ENA.Font = New System.Drawing.Font("Arial", 9.0!, System.Drawing.FontStyle.Bold, System.Drawing.GraphicsUnit.Point, CType(0, Byte))
        Me.CS_CHK_Touch_ENA.LYO = "X=1;Y=2;L=3;Align=L"
        Me.CS_CHK_Touch_ENA.Location = New System.Drawing.Point(0, 20)
        Me.CS_CHK_Touch_ENA.Margin = New System.Windows.Forms.Padding(4)
        Me.CS_CHK_Touch_ENA.Name = "CS_CHK_Touch_ENA"
        Me.CS_CHK_Touch_ENA.Size = New System.Drawing.Size(60, 20)
        Me.CS_CHK_Touch_ENA.ST = "CS_CHK_Touch_ENA"
        Me.CS_CHK_Touch_ENA.SZ = New System.Drawing.Size(60, 20)
        Me.CS_CHK_Touch_ENA.TabIndex = 100
        Me.CS_CHK_Touch_ENA.TabStop = False
        Me.CS_CHK_Touch_ENA.Visible = False
        '
        'CS_EDT_Key_D_S
        '
        Me.CS_EDT_Key_D_S.BackColor = System.Drawing.Color.White
        Me.CS_EDT_Key_D_S.BorderStyle = System.Windows.Forms.BorderStyle.FixedSingle
        Me.CS_EDT_Key_D_S.CT = "KEY;D_S"
        Me.CS_EDT_Key_D_S.Font = New System.Drawing.Font("Segoe UI", 10.0!, System.Drawing.FontStyle.Bold, System.Drawing.GraphicsUnit.Pixel)
        Me.CS_EDT_Key_D_S.Linecount = 1
        Me.CS_EDT_Key_D_S.LYO = "X=3;Y=10"
        Me.CS_EDT_Key_D_S.Location = New System.Drawing.Point(80, 170)
        Me.CS_EDT_Key_D_S.Name = "CS_EDT_Key_D_S"
        Me.CS_EDT_Key_D_S.OPS = ""
        Me.CS_EDT_Key_D_S.Size = New System.Drawing.Size(60, 21)
        Me.CS_EDT_Key_D_S.ST = "CS_EDT_Key_D_S"
        Me.CS_EDT_Key_D_S.SZ = New System.Drawing.Size(100, 20)
        Me.CS_EDT_Key_D_S.TabIndex = 0
        Me.CS_EDT_Key_D_S.TabStop = False
        Me.CS_EDT_Key_D_S.Tag = ""
        Me.CS_EDT_Key_D_S.Visible = False
        '
        'CS_pic_Key_D_S
        '
        Me.CS_pic_Key_D_S._Pic = "Arrow;-90"
        Me.CS_pic_Key_D_S.CT = ""
        Me.CS_pic_Key_D_S.Font = New System.Drawing.Font("Segoe UI", 12.0!, System.Drawing.FontStyle.Regular, System.Drawing.GraphicsUnit.Pixel)
        Me.CS_pic_Key_D_S.LYO = "X=2;Y=10"
        Me.CS_pic_Key_D_S.Location = New System.Drawing.Point(60, 170)
        Me.CS_pic_Key_D_S.Name = "CS_pic_Key_D_S"
        Me.CS_pic_Key_D_S.Size = New System.Drawing.Size(20, 20)
        Me.CS_pic_Key_D_S.ST = ""
        Me.CS_pic_Key_D_S.SZ = New System.Drawing.Size(20, 20)
        Me.CS_pic_Key_D_S.TabIndex = 100
        Me.CS_pic_Key_D_S.TabStop = False
        Me.CS_pic_Key_D_S.Tag = ""
        Me.CS_pic_Key_D_S.Visible = False
        '
        'CS_EDT_Key_D_N
        '
        Me.CS_EDT_Key_D_N.BackColor = System.Drawing.Color.White
        Me.CS_EDT_Key_D_N.BorderStyle = System.Windows.Forms.BorderStyle.FixedSingle
        Me.CS_EDT_Key_D_N.CT = "KEY;D_N"
        Me.CS_EDT_Key_D_N.Font = New System.Drawing.Font("Segoe UI", 10.0!, System.Drawing.FontStyle.Bold, System.Drawing.GraphicsUnit.Pixel)
        Me.CS_EDT_Key_D_N.Linecount = 1
        Me.CS_EDT_Key_D_N.LYO = "X=3;Y=6"
        Me.CS_EDT_Key_D_N.Location = New System.Drawing.Point(80, 90)
        Me.CS_EDT_Key_D_N.Name = "CS_EDT_Key_D_N"
        Me.CS_EDT_Key_D_N.OPS = ""
        Me.CS_EDT_Key_D_N.Size = New System.Drawing.Size(60, 21)
        Me.CS_EDT_Key_D_N.ST = "CS_EDT_Key_D_N"
        Me.CS_EDT_Key_D_N.SZ = New System.Drawing.Size(100, 20)
        Me.CS_EDT_Key_D_N.TabIndex = 0
        Me.CS_EDT_Key_D_N.TabStop = False
        Me.CS_EDT_Key_D_N.Tag = ""
        Me.CS_EDT_Key_D_N.Visible = False
        '
        'CS_pic_Key_D_W
        '
        Me.CS_pic_Key_D_W._Pic = "Arrow;180"
        Me.CS_pic_Key_D_W.CT = ""
        Me.CS_pic_Key_D_W.Font = New System.Drawing.Font("Segoe UI", 12.0!, System.Drawing.FontStyle.Regular, System.Drawing.GraphicsUnit.Pixel)
        Me.CS_pic_Key_D_W.LYO = "X=2;Y=12"
        Me.CS_pic_Key_D_W.Location = New System.Drawing.Point(60, 210)
        Me.CS_pic_Key_D_W.Name = "CS_pic_Key_D_W"
        Me.CS_pic_Key_D_W.Size = New System.Drawing.Size(20, 20)
        Me.CS_pic_Key_D_W.ST = ""
        Me.CS_pic_Key_D_W.SZ = New System.Drawing.Size(20, 20)
        Me.CS_pic_Key_D_W.TabIndex = 100
        Me.CS_pic_Key_D_W.TabStop = False
        Me.CS_pic_Key_D_W.Tag = ""
        Me.CS_pic_Key_D_W.Visible = False
        '
        'CS_EDT_Key_D_SE
        '
        Me.CS_EDT_Key_D_SE.BackColor = System.Drawing.Color.White
        Me.CS_EDT_Key_D_SE.BorderStyle = System.Windows.Forms.BorderStyle.FixedSingle
        Me.CS_EDT_Key_D_SE.CT = "KEY;D_SE"
        Me.CS_EDT_Key_D_SE.Font = New System.Drawing.Font("Segoe UI", 10.0!, System.Drawing.FontStyle.Bold, System.Drawing.GraphicsUnit.Pixel)
        Me.CS_EDT_Key_D_SE.Linecount = 1
        Me.CS_EDT_Key_D_SE.LYO = "X=3;Y=9"
        Me.CS_EDT_Key_D_SE.Location = New System.Drawing.Point(80, 150)
        Me.CS_EDT_Key_D_SE.Name = "CS_EDT_Key_D_SE"
        Me.CS_EDT_Key_D_SE.OPS = ""
        Me.CS_EDT_Key_D_SE.Size = New System.Drawing.Size(60, 21)
        Me.CS_EDT_Key_D_SE.ST = "CS_EDT_Key_D_SE"
        Me.CS_EDT_Key_D_SE.SZ = New System.Drawing.Size(100, 20)
        Me.CS_EDT_Key_D_SE.TabIndex = 0
        Me.CS_EDT_Key_D_SE.TabStop = False
        Me.CS_EDT_Key_D_SE.Tag = ""
        Me.CS_EDT_Key_D_SE.Visible = False
        '
        'CS_pic_Key_D_UP
        '
        Me.CS_pic_Key_D_UP._Pic = "Arrow;90"
        Me.CS_pic_Key_D_UP.CT = ""
        Me.CS_pic_Key_D_UP.Font = New System.Drawing.Font("Segoe UI", 12.0!, System.Drawing.FontStyle.Regular, System.Drawing.GraphicsUnit.Pixel)
        Me.CS_pic_Key_D_UP.LYO = "X=2;Y=14"
        Me.CS_pic_Key_D_UP.Location = New System.Drawing.Point(60, 250)
        Me.CS_pic_Key_D_UP.Name = "CS_pic_Key_D_UP"
        Me.CS_pic_Key_D_UP.Size = New System.Drawing.Size(20, 20)
        Me.CS_pic_Key_D_UP.ST = ""
        Me.CS_pic_Key_D_UP.SZ = New System.Drawing.Size(20, 20)
        Me.CS_pic_Key_D_UP.TabIndex = 100
        Me.CS_pic_Key_D_UP.TabStop = False
        Me.CS_pic_Key_D_UP.Tag = ""
        Me.CS_pic_Key_D_UP.Visible = False
        '
        'CS_EDT_Key_D_W
        '
        Me.CS_EDT_Key_D_W.BackColor = System.Drawing.Color.White
    End Sub
End Class
End Namespace
