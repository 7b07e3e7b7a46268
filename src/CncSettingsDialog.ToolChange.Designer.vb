Namespace Calleza
Partial Class CncSettingsDialog

    Inherits DialogBase

    'HINWEIS: Die folgende Prozedur ist für den Designer erforderlich.
    'Das Bearbeiten ist mit dem Windows Form Designer möglich.  
    'Das Bearbeiten mit dem Code-Editor ist nicht möglich.
    <System.Diagnostics.DebuggerStepThrough()>
    Private Sub InitializeComponentPart4()
        '
        'CS_LBL_M_Description
        '
        Me.CS_LBL_M_Description.Font = New System.Drawing.Font("Segoe UI", 12.0!, System.Drawing.FontStyle.Regular, System.Drawing.GraphicsUnit.Pixel)
        Me.CS_LBL_M_Description.LYO = "X=1;Y=4"
        Me.CS_LBL_M_Description.Location = New System.Drawing.Point(0, 100)
        Me.CS_LBL_M_Description.Name = "CS_LBL_M_Description"
        Me.CS_LBL_M_Description.Size = New System.Drawing.Size(60, 20)
        Me.CS_LBL_M_Description.ST = "CS_EDT_M_Description"
        Me.CS_LBL_M_Description.SZ = New System.Drawing.Size(60, 20)
        Me.CS_LBL_M_Description.TabIndex = 100
        Me.CS_LBL_M_Description.Tag = ""
        Me.CS_LBL_M_Description.Text = "Beschreibung:"
        Me.CS_LBL_M_Description.TextAlign = System.Drawing.ContentAlignment.TopRight
        Me.CS_LBL_M_Description.Visible = False
        '
        'CS_LBL_M_Text
        '
        Me.CS_LBL_M_Text.CT = ""
        Me.CS_LBL_M_Text.Font = New System.Drawing.Font("Segoe UI", 12.0!, System.Drawing.FontStyle.Regular, System.Drawing.GraphicsUnit.Pixel)
        Me.CS_LBL_M_Text.LYO = "X=1;Y=3"
        Me.CS_LBL_M_Text.Location = New System.Drawing.Point(0, 80)
        Me.CS_LBL_M_Text.Name = "CS_LBL_M_Text"
        Me.CS_LBL_M_Text.Size = New System.Drawing.Size(60, 20)
        Me.CS_LBL_M_Text.ST = "CS_EDT_M_Text"
        Me.CS_LBL_M_Text.SZ = New System.Drawing.Size(60, 20)
        Me.CS_LBL_M_Text.TabIndex = 100
        Me.CS_LBL_M_Text.Tag = ""
        Me.CS_LBL_M_Text.Text = "Text:"
        Me.CS_LBL_M_Text.TextAlign = System.Drawing.ContentAlignment.TopRight
        Me.CS_LBL_M_Text.Visible = False
        '
        'CS_LBL_M_Picture
        '
        Me.CS_LBL_M_Picture.CT = ""
        Me.CS_LBL_M_Picture.Font = New System.Drawing.Font("Segoe UI", 12.0!, System.Drawing.FontStyle.Regular, System.Drawing.GraphicsUnit.Pixel)
        Me.CS_LBL_M_Picture.LYO = "X=1;Y=2"
        Me.CS_LBL_M_Picture.Location = New System.Drawing.Point(0, 20)
        Me.CS_LBL_M_Picture.Name = "CS_LBL_M_Picture"
        Me.CS_LBL_M_Picture.Size = New System.Drawing.Size(60, 20)
        Me.CS_LBL_M_Picture.ST = "CS_BTN_M_Picture"
        Me.CS_LBL_M_Picture.SZ = New System.Drawing.Size(60, 20)
        Me.CS_LBL_M_Picture.TabIndex = 100
        Me.CS_LBL_M_Picture.Tag = ""
        Me.CS_LBL_M_Picture.Text = "Bild:"
        Me.CS_LBL_M_Picture.TextAlign = System.Drawing.ContentAlignment.TopRight
        Me.CS_LBL_M_Picture.Visible = False
        '
        'CS_LBL_M_Name
        '
        Me.CS_LBL_M_Name.CT = ""
        Me.CS_LBL_M_Name.Font = New System.Drawing.Font("Segoe UI", 12.0!, System.Drawing.FontStyle.Regular, System.Drawing.GraphicsUnit.Pixel)
        Me.CS_LBL_M_Name.LYO = "X=1;Y=1"
        Me.CS_LBL_M_Name.Location = New System.Drawing.Point(0, 0)
        Me.CS_LBL_M_Name.Name = "CS_LBL_M_Name"
        Me.CS_LBL_M_Name.Size = New System.Drawing.Size(60, 20)
        Me.CS_LBL_M_Name.ST = "CS_EDT_M_Name"
        Me.CS_LBL_M_Name.SZ = New System.Drawing.Size(60, 20)
        Me.CS_LBL_M_Name.TabIndex = 100
        Me.CS_LBL_M_Name.Tag = ""
        Me.CS_LBL_M_Name.Text = "Name:"
        Me.CS_LBL_M_Name.TextAlign = System.Drawing.ContentAlignment.TopRight
        Me.CS_LBL_M_Name.Visible = False
        '
        'CS_TAB_Makros
        '
        Me.CS_TAB_Makros.BackColor = System.Drawing.Color.WhiteSmoke
        Me.CS_TAB_Makros.CT = "TAB_M"
        Me.CS_TAB_Makros.Font = New System.Drawing.Font("Segoe UI", 12.0!, System.Drawing.FontStyle.Regular, System.Drawing.GraphicsUnit.Pixel)
        Me.CS_TAB_Makros.LYO = "X=1;Y=1"
        Me.CS_TAB_Makros.Location = New System.Drawing.Point(0, 0)
        Me.CS_TAB_Makros.Margin = New System.Windows.Forms.Padding(2, 2, 2, 2)
        Me.CS_TAB_Makros.Name = "CS_TAB_Makros"
        Me.CS_TAB_Makros.Size = New System.Drawing.Size(180, 200)
        Me.CS_TAB_Makros.ST = ""
        Me.CS_TAB_Makros.SZ = New System.Drawing.Size(800, 600)
        Me.CS_TAB_Makros.Tabcolor = System.Drawing.Color.White
        Me.CS_TAB_Makros.TabIndex = 100
        Me.CS_TAB_Makros.Tabs = "Tab_Macro_1;Tab_Macro_2;Tab_Macro_3;Tab_Macro_4;Tab_Macro_5;Tab_Macro_6;Tab_Macr" &
    "o_7;Tab_Macro_8;Tab_Macro_9;Tab_Macro_10"
        '
        'CS_PNL_TC
        '
        Me.CS_PNL_TC.BackColor = System.Drawing.Color.White
        Me.CS_PNL_TC.Controls.Add(Me.CS_CHK_ATC_T1_Probe)
        Me.CS_PNL_TC.Controls.Add(Me.CS_UD_ATC_Air_Pressure_Min)
        Me.CS_PNL_TC.Controls.Add(Me.CS_LBL_ATC_Air_Pressure_Min)
        Me.CS_PNL_TC.Controls.Add(Me.CS_LBL_ATC_Air_Pressure_In)
        Me.CS_PNL_TC.Controls.Add(Me.CS_LST_ATC_Air_Pressure_In)
        Me.CS_PNL_TC.Controls.Add(Me.CS_UD_ATC_Out_Tool_Release_Delay)
        Me.CS_PNL_TC.Controls.Add(Me.CS_LBL_ATC_Out_Tool_Release_Delay)
        Me.CS_PNL_TC.Controls.Add(Me.CS_LBL_ATC_Out_Cleaning)
        Me.CS_PNL_TC.Controls.Add(Me.CS_LST_ATC_Out_Cleaning)
        Me.CS_PNL_TC.Controls.Add(Me.CS_LBL_ATC_Out_Tool_Release)
        Me.CS_PNL_TC.Controls.Add(Me.CS_LST_ATC_Out_Tool_Release)
        Me.CS_PNL_TC.Controls.Add(Me.CS_LBL_ATC_Mag_Cover_Out)
        Me.CS_PNL_TC.Controls.Add(Me.CS_LST_ATC_Mag_Cover_Out)
        Me.CS_PNL_TC.Controls.Add(Me.CS_UD_ATC_XY_In_Out)
        Me.CS_PNL_TC.Controls.Add(Me.CS_LBL_ATC_XY_In_Out)
        Me.CS_PNL_TC.Controls.Add(Me.CS_UD_ATC_Z_Clear)
        Me.CS_PNL_TC.Controls.Add(Me.CS_LBL_ATC_Z_Clear)
        Me.CS_PNL_TC.Controls.Add(Me.CS_UD_ATC_Z_Lift)
        Me.CS_PNL_TC.Controls.Add(Me.CS_LBL_ATC_Z_Lift)
        Me.CS_PNL_TC.Controls.Add(Me.CS_UD_ATC_Z_Approach)
        Me.CS_PNL_TC.Controls.Add(Me.CS_LBL_ATC_Z_Approach)
        Me.CS_PNL_TC.Controls.Add(Me.CS_LBL_ATC_Location)
        Me.CS_PNL_TC.Controls.Add(Me.CS_LST_ATC_Location)
        Me.CS_PNL_TC.Controls.Add(Me.CS_UD_ATC_Socket_Spacing)
        Me.CS_PNL_TC.Controls.Add(Me.CS_LBL_ATC_Socket_Spacing)
        Me.CS_PNL_TC.Controls.Add(Me.CS_BTN_ATC_Pos)
        Me.CS_PNL_TC.Controls.Add(Me.AtcEnableCheck)
        Me.CS_PNL_TC.Controls.Add(Me.CS_UD_ATC_Sockets)
        Me.CS_PNL_TC.Controls.Add(Me.CS_LBL_ATC_Sockets)
        Me.CS_PNL_TC.Controls.Add(Me.CS_CHK_TC_Pos_EN)
        Me.CS_PNL_TC.Controls.Add(Me.CS_BTN_TC_Pos)
        Me.CS_PNL_TC.LYO = ""
        Me.CS_PNL_TC.Location = New System.Drawing.Point(210, 821)
        Me.CS_PNL_TC.Name = "CS_PNL_TC"
        Me.CS_PNL_TC.Size = New System.Drawing.Size(140, 400)
        Me.CS_PNL_TC.TabIndex = 100
        Me.CS_PNL_TC.Visible = False
        '
        'CS_CHK_ATC_T1_Probe
        '
        Me.CS_CHK_ATC_T1_Probe.BackColor = System.Drawing.Color.White
        Me.CS_CHK_ATC_T1_Probe.CT = ""
        Me.CS_CHK_ATC_T1_Probe.Def = True
        Me.CS_CHK_ATC_T1_Probe.Font = New System.Drawing.Font("Arial", 9.0!, System.Drawing.FontStyle.Bold, System.Drawing.GraphicsUnit.Point, CType(0, Byte))
        Me.CS_CHK_ATC_T1_Probe.LYO = "X=1;Y=21;L=2;Align=L"
        Me.CS_CHK_ATC_T1_Probe.Location = New System.Drawing.Point(0, 380)
        Me.CS_CHK_ATC_T1_Probe.Margin = New System.Windows.Forms.Padding(4)
        Me.CS_CHK_ATC_T1_Probe.Name = "CS_CHK_ATC_T1_Probe"
        Me.CS_CHK_ATC_T1_Probe.Size = New System.Drawing.Size(60, 20)
        Me.CS_CHK_ATC_T1_Probe.ST = "CS_CHK_ATC_T1_Probe"
        Me.CS_CHK_ATC_T1_Probe.SZ = New System.Drawing.Size(60, 20)
        Me.CS_CHK_ATC_T1_Probe.TabIndex = 100
        Me.CS_CHK_ATC_T1_Probe.TabStop = False
        Me.CS_CHK_ATC_T1_Probe.Visible = False
        '
        'CS_UD_ATC_Air_Pressure_Min
        '
        Me.CS_UD_ATC_Air_Pressure_Min.Auto = False
        Me.CS_UD_ATC_Air_Pressure_Min.BackColor = System.Drawing.Color.White
        Me.CS_UD_ATC_Air_Pressure_Min.CT = ""
        Me.CS_UD_ATC_Air_Pressure_Min.Custom_Format = ""
        Me.CS_UD_ATC_Air_Pressure_Min.Def = 0.0R
        Me.CS_UD_ATC_Air_Pressure_Min.Inc = -1.0R
        Me.CS_UD_ATC_Air_Pressure_Min.LYO = "X=2;Y=19"
        Me.CS_UD_ATC_Air_Pressure_Min.Location = New System.Drawing.Point(60, 360)
        Me.CS_UD_ATC_Air_Pressure_Min.Margin = New System.Windows.Forms.Padding(5)
        Me.CS_UD_ATC_Air_Pressure_Min.Max = 100.0R
        Me.CS_UD_ATC_Air_Pressure_Min.Min = 0.0R
        Me.CS_UD_ATC_Air_Pressure_Min.Name = "CS_UD_ATC_Air_Pressure_Min"
        Me.CS_UD_ATC_Air_Pressure_Min.OPS = ""
        Me.CS_UD_ATC_Air_Pressure_Min.Size = New System.Drawing.Size(80, 20)
        Me.CS_UD_ATC_Air_Pressure_Min.ST = "CS_UD_ATC_Air_Pressure_Min"
        Me.CS_UD_ATC_Air_Pressure_Min.Stellen = -1
        Me.CS_UD_ATC_Air_Pressure_Min.Steps = False
        Me.CS_UD_ATC_Air_Pressure_Min.SZ = New System.Drawing.Size(80, 20)
        Me.CS_UD_ATC_Air_Pressure_Min.TabIndex = 100
        Me.CS_UD_ATC_Air_Pressure_Min.TabStop = False
        Me.CS_UD_ATC_Air_Pressure_Min.Tag = ""
        Me.CS_UD_ATC_Air_Pressure_Min.Unit = Calleza.Unit2.Bar
        Me.CS_UD_ATC_Air_Pressure_Min.Visible = False
        '
        'CS_LBL_ATC_Air_Pressure_Min
        '
        Me.CS_LBL_ATC_Air_Pressure_Min.CT = ""
        Me.CS_LBL_ATC_Air_Pressure_Min.Font = New System.Drawing.Font("Segoe UI", 12.0!, System.Drawing.FontStyle.Regular, System.Drawing.GraphicsUnit.Pixel)
        Me.CS_LBL_ATC_Air_Pressure_Min.LYO = "X=1;Y=19"
        Me.CS_LBL_ATC_Air_Pressure_Min.Location = New System.Drawing.Point(-2, 359)
        Me.CS_LBL_ATC_Air_Pressure_Min.Name = "CS_LBL_ATC_Air_Pressure_Min"
        Me.CS_LBL_ATC_Air_Pressure_Min.Size = New System.Drawing.Size(60, 20)
        Me.CS_LBL_ATC_Air_Pressure_Min.ST = "CS_UD_ATC_Air_Pressure_Min"
        Me.CS_LBL_ATC_Air_Pressure_Min.SZ = New System.Drawing.Size(60, 20)
        Me.CS_LBL_ATC_Air_Pressure_Min.TabIndex = 100
        Me.CS_LBL_ATC_Air_Pressure_Min.Tag = ""
        Me.CS_LBL_ATC_Air_Pressure_Min.Text = "Mindestdruck:"
        Me.CS_LBL_ATC_Air_Pressure_Min.TextAlign = System.Drawing.ContentAlignment.TopRight
        Me.CS_LBL_ATC_Air_Pressure_Min.Visible = False
        '
        'CS_LBL_ATC_Air_Pressure_In
        '
        Me.CS_LBL_ATC_Air_Pressure_In.CT = ""
        Me.CS_LBL_ATC_Air_Pressure_In.Font = New System.Drawing.Font("Segoe UI", 12.0!, System.Drawing.FontStyle.Regular, System.Drawing.GraphicsUnit.Pixel)
        Me.CS_LBL_ATC_Air_Pressure_In.LYO = "X=1;Y=18"
        Me.CS_LBL_ATC_Air_Pressure_In.Location = New System.Drawing.Point(0, 340)
        Me.CS_LBL_ATC_Air_Pressure_In.Name = "CS_LBL_ATC_Air_Pressure_In"
        Me.CS_LBL_ATC_Air_Pressure_In.Size = New System.Drawing.Size(60, 20)
        Me.CS_LBL_ATC_Air_Pressure_In.ST = "CS_LST_ATC_Air_Pressure_In"
        Me.CS_LBL_ATC_Air_Pressure_In.SZ = New System.Drawing.Size(60, 20)
        Me.CS_LBL_ATC_Air_Pressure_In.TabIndex = 100
        Me.CS_LBL_ATC_Air_Pressure_In.Tag = ""
        Me.CS_LBL_ATC_Air_Pressure_In.Text = "Analogsensor Druckluft:"
        Me.CS_LBL_ATC_Air_Pressure_In.TextAlign = System.Drawing.ContentAlignment.TopRight
        Me.CS_LBL_ATC_Air_Pressure_In.Visible = False
        '
        'CS_LST_ATC_Air_Pressure_In
        '
        Me.CS_LST_ATC_Air_Pressure_In.BackColor = System.Drawing.Color.White
        Me.CS_LST_ATC_Air_Pressure_In.CT = ""
        Me.CS_LST_ATC_Air_Pressure_In.Font = New System.Drawing.Font("Segoe UI", 12.0!, System.Drawing.FontStyle.Regular, System.Drawing.GraphicsUnit.Pixel)
        Me.CS_LST_ATC_Air_Pressure_In.Items = ""
        Me.CS_LST_ATC_Air_Pressure_In.LYO = "X=2;Y=18"
        Me.CS_LST_ATC_Air_Pressure_In.Location = New System.Drawing.Point(60, 340)
        Me.CS_LST_ATC_Air_Pressure_In.Margin = New System.Windows.Forms.Padding(5)
        Me.CS_LST_ATC_Air_Pressure_In.Name = "CS_LST_ATC_Air_Pressure_In"
        Me.CS_LST_ATC_Air_Pressure_In.Size = New System.Drawing.Size(60, 20)
        Me.CS_LST_ATC_Air_Pressure_In.ST = "CS_LST_ATC_Air_Pressure_In"
        Me.CS_LST_ATC_Air_Pressure_In.SZ = New System.Drawing.Size(60, 20)
        Me.CS_LST_ATC_Air_Pressure_In.TabIndex = 100
        Me.CS_LST_ATC_Air_Pressure_In.TabStop = False
        Me.CS_LST_ATC_Air_Pressure_In.Tag = ""
        Me.CS_LST_ATC_Air_Pressure_In.Typ = Calleza.DataDialogType.CNC_ADC_Inputs
        Me.CS_LST_ATC_Air_Pressure_In.Visible = False
        '
        'CS_UD_ATC_Out_Tool_Release_Delay
        '
        Me.CS_UD_ATC_Out_Tool_Release_Delay.Auto = False
        Me.CS_UD_ATC_Out_Tool_Release_Delay.BackColor = System.Drawing.Color.White
        Me.CS_UD_ATC_Out_Tool_Release_Delay.CT = ""
        Me.CS_UD_ATC_Out_Tool_Release_Delay.Custom_Format = ""
        Me.CS_UD_ATC_Out_Tool_Release_Delay.Def = 0.0R
        Me.CS_UD_ATC_Out_Tool_Release_Delay.Inc = -1.0R
        Me.CS_UD_ATC_Out_Tool_Release_Delay.LYO = "X=2;Y=17"
        Me.CS_UD_ATC_Out_Tool_Release_Delay.Location = New System.Drawing.Point(60, 320)
        Me.CS_UD_ATC_Out_Tool_Release_Delay.Margin = New System.Windows.Forms.Padding(5)
        Me.CS_UD_ATC_Out_Tool_Release_Delay.Max = 5.0R
        Me.CS_UD_ATC_Out_Tool_Release_Delay.Min = 0.0R
        Me.CS_UD_ATC_Out_Tool_Release_Delay.Name = "CS_UD_ATC_Out_Tool_Release_Delay"
        Me.CS_UD_ATC_Out_Tool_Release_Delay.OPS = ""
        Me.CS_UD_ATC_Out_Tool_Release_Delay.Size = New System.Drawing.Size(80, 20)
        Me.CS_UD_ATC_Out_Tool_Release_Delay.ST = "CS_UD_ATC_Out_Tool_Release_Delay"
        Me.CS_UD_ATC_Out_Tool_Release_Delay.Stellen = -1
        Me.CS_UD_ATC_Out_Tool_Release_Delay.Steps = False
        Me.CS_UD_ATC_Out_Tool_Release_Delay.SZ = New System.Drawing.Size(80, 20)
        Me.CS_UD_ATC_Out_Tool_Release_Delay.TabIndex = 100
        Me.CS_UD_ATC_Out_Tool_Release_Delay.TabStop = False
        Me.CS_UD_ATC_Out_Tool_Release_Delay.Tag = ""
        Me.CS_UD_ATC_Out_Tool_Release_Delay.Unit = Calleza.Unit2.s
        Me.CS_UD_ATC_Out_Tool_Release_Delay.Visible = False
        '
        'CS_LBL_ATC_Out_Tool_Release_Delay
        '
        Me.CS_LBL_ATC_Out_Tool_Release_Delay.CT = ""
        Me.CS_LBL_ATC_Out_Tool_Release_Delay.Font = New System.Drawing.Font("Segoe UI", 12.0!, System.Drawing.FontStyle.Regular, System.Drawing.GraphicsUnit.Pixel)
        Me.CS_LBL_ATC_Out_Tool_Release_Delay.LYO = "X=1;Y=17"
        Me.CS_LBL_ATC_Out_Tool_Release_Delay.Location = New System.Drawing.Point(0, 320)
        Me.CS_LBL_ATC_Out_Tool_Release_Delay.Name = "CS_LBL_ATC_Out_Tool_Release_Delay"
        Me.CS_LBL_ATC_Out_Tool_Release_Delay.Size = New System.Drawing.Size(60, 20)
        Me.CS_LBL_ATC_Out_Tool_Release_Delay.ST = "CS_UD_ATC_Out_Tool_Release_Delay"
        Me.CS_LBL_ATC_Out_Tool_Release_Delay.SZ = New System.Drawing.Size(60, 20)
        Me.CS_LBL_ATC_Out_Tool_Release_Delay.TabIndex = 100
        Me.CS_LBL_ATC_Out_Tool_Release_Delay.Tag = ""
        Me.CS_LBL_ATC_Out_Tool_Release_Delay.Text = "Wartezeit Werkzeugauswurf:"
        Me.CS_LBL_ATC_Out_Tool_Release_Delay.TextAlign = System.Drawing.ContentAlignment.TopRight
        Me.CS_LBL_ATC_Out_Tool_Release_Delay.Visible = False
        '
        'CS_LBL_ATC_Out_Cleaning
        '
        Me.CS_LBL_ATC_Out_Cleaning.CT = ""
        Me.CS_LBL_ATC_Out_Cleaning.Font = New System.Drawing.Font("Segoe UI", 12.0!, System.Drawing.FontStyle.Regular, System.Drawing.GraphicsUnit.Pixel)
        Me.CS_LBL_ATC_Out_Cleaning.LYO = "X=1;Y=15"
        Me.CS_LBL_ATC_Out_Cleaning.Location = New System.Drawing.Point(0, 280)
        Me.CS_LBL_ATC_Out_Cleaning.Name = "CS_LBL_ATC_Out_Cleaning"
        Me.CS_LBL_ATC_Out_Cleaning.Size = New System.Drawing.Size(60, 20)
        Me.CS_LBL_ATC_Out_Cleaning.ST = "CS_LST_ATC_Out_Cleaning"
        Me.CS_LBL_ATC_Out_Cleaning.SZ = New System.Drawing.Size(60, 20)
        Me.CS_LBL_ATC_Out_Cleaning.TabIndex = 100
        Me.CS_LBL_ATC_Out_Cleaning.Tag = ""
        Me.CS_LBL_ATC_Out_Cleaning.Text = "Ausgang Ausblasen:"
        Me.CS_LBL_ATC_Out_Cleaning.TextAlign = System.Drawing.ContentAlignment.TopRight
        Me.CS_LBL_ATC_Out_Cleaning.Visible = False
        '
        'CS_LST_ATC_Out_Cleaning
        '
        Me.CS_LST_ATC_Out_Cleaning.BackColor = System.Drawing.Color.White
        Me.CS_LST_ATC_Out_Cleaning.CT = ""
        Me.CS_LST_ATC_Out_Cleaning.Font = New System.Drawing.Font("Segoe UI", 12.0!, System.Drawing.FontStyle.Regular, System.Drawing.GraphicsUnit.Pixel)
        Me.CS_LST_ATC_Out_Cleaning.Items = ""
        Me.CS_LST_ATC_Out_Cleaning.LYO = "X=2;Y=15"
        Me.CS_LST_ATC_Out_Cleaning.Location = New System.Drawing.Point(60, 280)
        Me.CS_LST_ATC_Out_Cleaning.Margin = New System.Windows.Forms.Padding(5)
        Me.CS_LST_ATC_Out_Cleaning.Name = "CS_LST_ATC_Out_Cleaning"
        Me.CS_LST_ATC_Out_Cleaning.Size = New System.Drawing.Size(60, 20)
        Me.CS_LST_ATC_Out_Cleaning.ST = "CS_LST_ATC_Out_Cleaning"
        Me.CS_LST_ATC_Out_Cleaning.SZ = New System.Drawing.Size(60, 20)
        Me.CS_LST_ATC_Out_Cleaning.TabIndex = 100
        Me.CS_LST_ATC_Out_Cleaning.TabStop = False
        Me.CS_LST_ATC_Out_Cleaning.Tag = ""
        Me.CS_LST_ATC_Out_Cleaning.Typ = Calleza.DataDialogType.CNC_Outputs
        Me.CS_LST_ATC_Out_Cleaning.Visible = False
        '
        'CS_LBL_ATC_Out_Tool_Release
        '
        Me.CS_LBL_ATC_Out_Tool_Release.CT = ""
        Me.CS_LBL_ATC_Out_Tool_Release.Font = New System.Drawing.Font("Segoe UI", 12.0!, System.Drawing.FontStyle.Regular, System.Drawing.GraphicsUnit.Pixel)
        Me.CS_LBL_ATC_Out_Tool_Release.LYO = "X=1;Y=16"
        Me.CS_LBL_ATC_Out_Tool_Release.Location = New System.Drawing.Point(0, 300)
        Me.CS_LBL_ATC_Out_Tool_Release.Name = "CS_LBL_ATC_Out_Tool_Release"
        Me.CS_LBL_ATC_Out_Tool_Release.Size = New System.Drawing.Size(60, 20)
        Me.CS_LBL_ATC_Out_Tool_Release.ST = "CS_LST_ATC_Out_Tool_Release"
        Me.CS_LBL_ATC_Out_Tool_Release.SZ = New System.Drawing.Size(60, 20)
        Me.CS_LBL_ATC_Out_Tool_Release.TabIndex = 100
        Me.CS_LBL_ATC_Out_Tool_Release.Tag = ""
        Me.CS_LBL_ATC_Out_Tool_Release.Text = "Ausgang Werkzeugauswurf:"
        Me.CS_LBL_ATC_Out_Tool_Release.TextAlign = System.Drawing.ContentAlignment.TopRight
        Me.CS_LBL_ATC_Out_Tool_Release.Visible = False
        '
        'CS_LST_ATC_Out_Tool_Release
        '
        Me.CS_LST_ATC_Out_Tool_Release.BackColor = System.Drawing.Color.White
        Me.CS_LST_ATC_Out_Tool_Release.CT = ""
        Me.CS_LST_ATC_Out_Tool_Release.Font = New System.Drawing.Font("Segoe UI", 12.0!, System.Drawing.FontStyle.Regular, System.Drawing.GraphicsUnit.Pixel)
        Me.CS_LST_ATC_Out_Tool_Release.Items = ""
        Me.CS_LST_ATC_Out_Tool_Release.LYO = "X=2;Y=16"
        Me.CS_LST_ATC_Out_Tool_Release.Location = New System.Drawing.Point(60, 300)
        Me.CS_LST_ATC_Out_Tool_Release.Margin = New System.Windows.Forms.Padding(5)
        Me.CS_LST_ATC_Out_Tool_Release.Name = "CS_LST_ATC_Out_Tool_Release"
        Me.CS_LST_ATC_Out_Tool_Release.Size = New System.Drawing.Size(60, 20)
        Me.CS_LST_ATC_Out_Tool_Release.ST = "CS_LST_ATC_Out_Tool_Release"
        Me.CS_LST_ATC_Out_Tool_Release.SZ = New System.Drawing.Size(60, 20)
        Me.CS_LST_ATC_Out_Tool_Release.TabIndex = 100
        Me.CS_LST_ATC_Out_Tool_Release.TabStop = False
        Me.CS_LST_ATC_Out_Tool_Release.Tag = ""
        Me.CS_LST_ATC_Out_Tool_Release.Typ = Calleza.DataDialogType.CNC_Outputs
        Me.CS_LST_ATC_Out_Tool_Release.Visible = False
        '
        'CS_LBL_ATC_Mag_Cover_Out
        '
        Me.CS_LBL_ATC_Mag_Cover_Out.CT = ""
        Me.CS_LBL_ATC_Mag_Cover_Out.Font = New System.Drawing.Font("Segoe UI", 12.0!, System.Drawing.FontStyle.Regular, System.Drawing.GraphicsUnit.Pixel)
        Me.CS_LBL_ATC_Mag_Cover_Out.LYO = "X=1;Y=14"
        Me.CS_LBL_ATC_Mag_Cover_Out.Location = New System.Drawing.Point(0, 260)
        Me.CS_LBL_ATC_Mag_Cover_Out.Name = "CS_LBL_ATC_Mag_Cover_Out"
        Me.CS_LBL_ATC_Mag_Cover_Out.Size = New System.Drawing.Size(60, 20)
        Me.CS_LBL_ATC_Mag_Cover_Out.ST = "CS_LST_ATC_Mag_Cover_Out"
        Me.CS_LBL_ATC_Mag_Cover_Out.SZ = New System.Drawing.Size(60, 20)
        Me.CS_LBL_ATC_Mag_Cover_Out.TabIndex = 100
        Me.CS_LBL_ATC_Mag_Cover_Out.Tag = ""
        Me.CS_LBL_ATC_Mag_Cover_Out.Text = "Ausgang Abdeckung öffnen:"
        Me.CS_LBL_ATC_Mag_Cover_Out.TextAlign = System.Drawing.ContentAlignment.TopRight
        Me.CS_LBL_ATC_Mag_Cover_Out.Visible = False
        '
        'CS_LST_ATC_Mag_Cover_Out
        '
        Me.CS_LST_ATC_Mag_Cover_Out.BackColor = System.Drawing.Color.White
        Me.CS_LST_ATC_Mag_Cover_Out.CT = ""
        Me.CS_LST_ATC_Mag_Cover_Out.Font = New System.Drawing.Font("Segoe UI", 12.0!, System.Drawing.FontStyle.Regular, System.Drawing.GraphicsUnit.Pixel)
        Me.CS_LST_ATC_Mag_Cover_Out.Items = ""
        Me.CS_LST_ATC_Mag_Cover_Out.LYO = "X=2;Y=14"
        Me.CS_LST_ATC_Mag_Cover_Out.Location = New System.Drawing.Point(60, 260)
        Me.CS_LST_ATC_Mag_Cover_Out.Margin = New System.Windows.Forms.Padding(5)
        Me.CS_LST_ATC_Mag_Cover_Out.Name = "CS_LST_ATC_Mag_Cover_Out"
        Me.CS_LST_ATC_Mag_Cover_Out.Size = New System.Drawing.Size(60, 20)
        Me.CS_LST_ATC_Mag_Cover_Out.ST = "CS_LST_ATC_Mag_Cover_Out"
        Me.CS_LST_ATC_Mag_Cover_Out.SZ = New System.Drawing.Size(60, 20)
        Me.CS_LST_ATC_Mag_Cover_Out.TabIndex = 100
        Me.CS_LST_ATC_Mag_Cover_Out.TabStop = False
        Me.CS_LST_ATC_Mag_Cover_Out.Tag = ""
        Me.CS_LST_ATC_Mag_Cover_Out.Typ = Calleza.DataDialogType.CNC_Outputs
        Me.CS_LST_ATC_Mag_Cover_Out.Visible = False
        '
        'CS_UD_ATC_XY_In_Out
        '
        Me.CS_UD_ATC_XY_In_Out.Auto = False
        Me.CS_UD_ATC_XY_In_Out.BackColor = System.Drawing.Color.White
        Me.CS_UD_ATC_XY_In_Out.CT = ""
        Me.CS_UD_ATC_XY_In_Out.Custom_Format = ""
        Me.CS_UD_ATC_XY_In_Out.Def = 0.0R
        Me.CS_UD_ATC_XY_In_Out.Inc = -1.0R
        Me.CS_UD_ATC_XY_In_Out.LYO = "X=2;Y=12"
        Me.CS_UD_ATC_XY_In_Out.Location = New System.Drawing.Point(60, 240)
        Me.CS_UD_ATC_XY_In_Out.Margin = New System.Windows.Forms.Padding(5)
        Me.CS_UD_ATC_XY_In_Out.Max = 10000.0R
        Me.CS_UD_ATC_XY_In_Out.Min = 0.0R
        Me.CS_UD_ATC_XY_In_Out.Name = "CS_UD_ATC_XY_In_Out"
        Me.CS_UD_ATC_XY_In_Out.OPS = ""
        Me.CS_UD_ATC_XY_In_Out.Size = New System.Drawing.Size(80, 20)
        Me.CS_UD_ATC_XY_In_Out.ST = "CS_UD_ATC_XY_In_Out"
        Me.CS_UD_ATC_XY_In_Out.Stellen = -1
        Me.CS_UD_ATC_XY_In_Out.Steps = False
        Me.CS_UD_ATC_XY_In_Out.SZ = New System.Drawing.Size(80, 20)
        Me.CS_UD_ATC_XY_In_Out.TabIndex = 100
        Me.CS_UD_ATC_XY_In_Out.TabStop = False
        Me.CS_UD_ATC_XY_In_Out.Tag = ""
        Me.CS_UD_ATC_XY_In_Out.Unit = Calleza.Unit2.Length
        Me.CS_UD_ATC_XY_In_Out.Visible = False
        '
        'CS_LBL_ATC_XY_In_Out
        '
        Me.CS_LBL_ATC_XY_In_Out.CT = ""
        Me.CS_LBL_ATC_XY_In_Out.Font = New System.Drawing.Font("Segoe UI", 12.0!, System.Drawing.FontStyle.Regular, System.Drawing.GraphicsUnit.Pixel)
        Me.CS_LBL_ATC_XY_In_Out.LYO = "X=1;Y=12"
        Me.CS_LBL_ATC_XY_In_Out.Location = New System.Drawing.Point(0, 240)
        Me.CS_LBL_ATC_XY_In_Out.Name = "CS_LBL_ATC_XY_In_Out"
        Me.CS_LBL_ATC_XY_In_Out.Size = New System.Drawing.Size(60, 20)
        Me.CS_LBL_ATC_XY_In_Out.ST = "CS_UD_ATC_XY_In_Out"
        Me.CS_LBL_ATC_XY_In_Out.SZ = New System.Drawing.Size(60, 20)
        Me.CS_LBL_ATC_XY_In_Out.TabIndex = 100
        Me.CS_LBL_ATC_XY_In_Out.Tag = ""
        Me.CS_LBL_ATC_XY_In_Out.Text = "Ein / Ausfahrweg:"
        Me.CS_LBL_ATC_XY_In_Out.TextAlign = System.Drawing.ContentAlignment.TopRight
        Me.CS_LBL_ATC_XY_In_Out.Visible = False
        '
        'CS_UD_ATC_Z_Clear
        '
        Me.CS_UD_ATC_Z_Clear.Auto = True
        Me.CS_UD_ATC_Z_Clear.BackColor = System.Drawing.Color.White
        Me.CS_UD_ATC_Z_Clear.CT = ""
        Me.CS_UD_ATC_Z_Clear.Custom_Format = ""
        Me.CS_UD_ATC_Z_Clear.Def = 0.0R
        Me.CS_UD_ATC_Z_Clear.Inc = -1.0R
        Me.CS_UD_ATC_Z_Clear.LYO = "X=2;Y=11"
        Me.CS_UD_ATC_Z_Clear.Location = New System.Drawing.Point(60, 220)
        Me.CS_UD_ATC_Z_Clear.Margin = New System.Windows.Forms.Padding(5)
        Me.CS_UD_ATC_Z_Clear.Max = 10000.0R
        Me.CS_UD_ATC_Z_Clear.Min = 0.0R
        Me.CS_UD_ATC_Z_Clear.Name = "CS_UD_ATC_Z_Clear"
        Me.CS_UD_ATC_Z_Clear.OPS = ""
        Me.CS_UD_ATC_Z_Clear.Size = New System.Drawing.Size(80, 20)
        Me.CS_UD_ATC_Z_Clear.ST = "CS_UD_ATC_Z_Clear"
        Me.CS_UD_ATC_Z_Clear.Stellen = -1
        Me.CS_UD_ATC_Z_Clear.Steps = False
        Me.CS_UD_ATC_Z_Clear.SZ = New System.Drawing.Size(80, 20)
        Me.CS_UD_ATC_Z_Clear.TabIndex = 100
        Me.CS_UD_ATC_Z_Clear.TabStop = False
        Me.CS_UD_ATC_Z_Clear.Tag = ""
        Me.CS_UD_ATC_Z_Clear.Unit = Calleza.Unit2.Length
        Me.CS_UD_ATC_Z_Clear.Visible = False
        '
        'CS_LBL_ATC_Z_Clear
        '
        Me.CS_LBL_ATC_Z_Clear.CT = ""
        Me.CS_LBL_ATC_Z_Clear.Font = New System.Drawing.Font("Segoe UI", 12.0!, System.Drawing.FontStyle.Regular, System.Drawing.GraphicsUnit.Pixel)
        Me.CS_LBL_ATC_Z_Clear.LYO = "X=1;Y=11"
        Me.CS_LBL_ATC_Z_Clear.Location = New System.Drawing.Point(0, 220)
        Me.CS_LBL_ATC_Z_Clear.Name = "CS_LBL_ATC_Z_Clear"
        Me.CS_LBL_ATC_Z_Clear.Size = New System.Drawing.Size(60, 20)
        Me.CS_LBL_ATC_Z_Clear.ST = "CS_UD_ATC_Z_Clear"
        Me.CS_LBL_ATC_Z_Clear.SZ = New System.Drawing.Size(60, 20)
        Me.CS_LBL_ATC_Z_Clear.TabIndex = 100
        Me.CS_LBL_ATC_Z_Clear.Tag = ""
        Me.CS_LBL_ATC_Z_Clear.Text = "Ein / Ausfahrhöhe:"
        Me.CS_LBL_ATC_Z_Clear.TextAlign = System.Drawing.ContentAlignment.TopRight
        Me.CS_LBL_ATC_Z_Clear.Visible = False
        '
        'CS_UD_ATC_Z_Lift
        '
        Me.CS_UD_ATC_Z_Lift.Auto = False
        Me.CS_UD_ATC_Z_Lift.BackColor = System.Drawing.Color.White
        Me.CS_UD_ATC_Z_Lift.CT = ""
        Me.CS_UD_ATC_Z_Lift.Custom_Format = ""
        Me.CS_UD_ATC_Z_Lift.Def = 0.0R
        Me.CS_UD_ATC_Z_Lift.Inc = -1.0R
        Me.CS_UD_ATC_Z_Lift.LYO = "X=2;Y=10"
        Me.CS_UD_ATC_Z_Lift.Location = New System.Drawing.Point(60, 200)
        Me.CS_UD_ATC_Z_Lift.Margin = New System.Windows.Forms.Padding(5)
        Me.CS_UD_ATC_Z_Lift.Max = 10000.0R
        Me.CS_UD_ATC_Z_Lift.Min = 0.0R
        Me.CS_UD_ATC_Z_Lift.Name = "CS_UD_ATC_Z_Lift"
        Me.CS_UD_ATC_Z_Lift.OPS = ""
        Me.CS_UD_ATC_Z_Lift.Size = New System.Drawing.Size(80, 20)
        Me.CS_UD_ATC_Z_Lift.ST = "CS_UD_ATC_Z_Lift"
        Me.CS_UD_ATC_Z_Lift.Stellen = -1
        Me.CS_UD_ATC_Z_Lift.Steps = False
        Me.CS_UD_ATC_Z_Lift.SZ = New System.Drawing.Size(80, 20)
        Me.CS_UD_ATC_Z_Lift.TabIndex = 100
        Me.CS_UD_ATC_Z_Lift.TabStop = False
        Me.CS_UD_ATC_Z_Lift.Tag = ""
        Me.CS_UD_ATC_Z_Lift.Unit = Calleza.Unit2.Length
        Me.CS_UD_ATC_Z_Lift.Visible = False
        '
        'CS_LBL_ATC_Z_Lift
        '
        Me.CS_LBL_ATC_Z_Lift.CT = ""
        Me.CS_LBL_ATC_Z_Lift.Font = New System.Drawing.Font("Segoe UI", 12.0!, System.Drawing.FontStyle.Regular, System.Drawing.GraphicsUnit.Pixel)
        Me.CS_LBL_ATC_Z_Lift.LYO = "X=1;Y=10"
        Me.CS_LBL_ATC_Z_Lift.Location = New System.Drawing.Point(0, 200)
        Me.CS_LBL_ATC_Z_Lift.Name = "CS_LBL_ATC_Z_Lift"
        Me.CS_LBL_ATC_Z_Lift.Size = New System.Drawing.Size(60, 20)
        Me.CS_LBL_ATC_Z_Lift.ST = "CS_UD_ATC_Z_Lift"
        Me.CS_LBL_ATC_Z_Lift.SZ = New System.Drawing.Size(60, 20)
        Me.CS_LBL_ATC_Z_Lift.TabIndex = 100
        Me.CS_LBL_ATC_Z_Lift.Tag = ""
        Me.CS_LBL_ATC_Z_Lift.Text = "Werkzeug anheben:"
        Me.CS_LBL_ATC_Z_Lift.TextAlign = System.Drawing.ContentAlignment.TopRight
        Me.CS_LBL_ATC_Z_Lift.Visible = False
        '
        'CS_UD_ATC_Z_Approach
        '
        Me.CS_UD_ATC_Z_Approach.Auto = True
        Me.CS_UD_ATC_Z_Approach.BackColor = System.Drawing.Color.White
        Me.CS_UD_ATC_Z_Approach.CT = ""
        Me.CS_UD_ATC_Z_Approach.Custom_Format = ""
        Me.CS_UD_ATC_Z_Approach.Def = 0.0R
        Me.CS_UD_ATC_Z_Approach.Inc = -1.0R
        Me.CS_UD_ATC_Z_Approach.LYO = "X=2;Y=9"
        Me.CS_UD_ATC_Z_Approach.Location = New System.Drawing.Point(60, 180)
        Me.CS_UD_ATC_Z_Approach.Margin = New System.Windows.Forms.Padding(5)
        Me.CS_UD_ATC_Z_Approach.Max = 10000.0R
        Me.CS_UD_ATC_Z_Approach.Min = 0.0R
        Me.CS_UD_ATC_Z_Approach.Name = "CS_UD_ATC_Z_Approach"
        Me.CS_UD_ATC_Z_Approach.OPS = ""
        Me.CS_UD_ATC_Z_Approach.Size = New System.Drawing.Size(80, 20)
        Me.CS_UD_ATC_Z_Approach.ST = "CS_UD_ATC_Z_Approach"
        Me.CS_UD_ATC_Z_Approach.Stellen = -1
        Me.CS_UD_ATC_Z_Approach.Steps = False
        Me.CS_UD_ATC_Z_Approach.SZ = New System.Drawing.Size(80, 20)
        Me.CS_UD_ATC_Z_Approach.TabIndex = 100
        Me.CS_UD_ATC_Z_Approach.TabStop = False
        Me.CS_UD_ATC_Z_Approach.Tag = ""
        Me.CS_UD_ATC_Z_Approach.Unit = Calleza.Unit2.Length
        Me.CS_UD_ATC_Z_Approach.Visible = False
        '
        'CS_LBL_ATC_Z_Approach
        '
        Me.CS_LBL_ATC_Z_Approach.CT = ""
        Me.CS_LBL_ATC_Z_Approach.Font = New System.Drawing.Font("Segoe UI", 12.0!, System.Drawing.FontStyle.Regular, System.Drawing.GraphicsUnit.Pixel)
        Me.CS_LBL_ATC_Z_Approach.LYO = "X=1;Y=9"
        Me.CS_LBL_ATC_Z_Approach.Location = New System.Drawing.Point(0, 180)
        Me.CS_LBL_ATC_Z_Approach.Name = "CS_LBL_ATC_Z_Approach"
        Me.CS_LBL_ATC_Z_Approach.Size = New System.Drawing.Size(60, 20)
        Me.CS_LBL_ATC_Z_Approach.ST = "CS_UD_ATC_Z_Approach"
        Me.CS_LBL_ATC_Z_Approach.SZ = New System.Drawing.Size(60, 20)
        Me.CS_LBL_ATC_Z_Approach.TabIndex = 100
        Me.CS_LBL_ATC_Z_Approach.Tag = ""
        Me.CS_LBL_ATC_Z_Approach.Text = "Anfahrhöhe:"
        Me.CS_LBL_ATC_Z_Approach.TextAlign = System.Drawing.ContentAlignment.TopRight
        Me.CS_LBL_ATC_Z_Approach.Visible = False
        '
        'CS_LBL_ATC_Location
        '
        Me.CS_LBL_ATC_Location.CT = ""
        Me.CS_LBL_ATC_Location.Font = New System.Drawing.Font("Segoe UI", 12.0!, System.Drawing.FontStyle.Regular, System.Drawing.GraphicsUnit.Pixel)
        Me.CS_LBL_ATC_Location.LYO = "X=1;Y=8"
        Me.CS_LBL_ATC_Location.Location = New System.Drawing.Point(0, 160)
        Me.CS_LBL_ATC_Location.Name = "CS_LBL_ATC_Location"
        Me.CS_LBL_ATC_Location.Size = New System.Drawing.Size(60, 20)
        Me.CS_LBL_ATC_Location.ST = "CS_LST_ATC_Location"
        Me.CS_LBL_ATC_Location.SZ = New System.Drawing.Size(60, 20)
        Me.CS_LBL_ATC_Location.TabIndex = 100
        Me.CS_LBL_ATC_Location.Tag = ""
        Me.CS_LBL_ATC_Location.Text = "Lage des Magazins:"
        Me.CS_LBL_ATC_Location.TextAlign = System.Drawing.ContentAlignment.TopRight
        Me.CS_LBL_ATC_Location.Visible = False
        '
        'CS_LST_ATC_Location
        '
        Me.CS_LST_ATC_Location.BackColor = System.Drawing.Color.White
        Me.CS_LST_ATC_Location.CT = ""
        Me.CS_LST_ATC_Location.Font = New System.Drawing.Font("Segoe UI", 12.0!, System.Drawing.FontStyle.Regular, System.Drawing.GraphicsUnit.Pixel)
        Me.CS_LST_ATC_Location.Items = "ATC_Location_Back;ATC_Location_Front;ATC_Location_Left;ATC_Location_Right"
        Me.CS_LST_ATC_Location.LYO = "X=2;Y=8"
        Me.CS_LST_ATC_Location.Location = New System.Drawing.Point(60, 160)
        Me.CS_LST_ATC_Location.Margin = New System.Windows.Forms.Padding(5)
        Me.CS_LST_ATC_Location.Name = "CS_LST_ATC_Location"
        Me.CS_LST_ATC_Location.Size = New System.Drawing.Size(60, 20)
        Me.CS_LST_ATC_Location.ST = "CS_LST_ATC_Location"
        Me.CS_LST_ATC_Location.SZ = New System.Drawing.Size(60, 20)
        Me.CS_LST_ATC_Location.TabIndex = 100
        Me.CS_LST_ATC_Location.TabStop = False
        Me.CS_LST_ATC_Location.Tag = ""
        Me.CS_LST_ATC_Location.Typ = Calleza.DataDialogType.Presets
        Me.CS_LST_ATC_Location.Visible = False
        '
        'CS_UD_ATC_Socket_Spacing
        '
        Me.CS_UD_ATC_Socket_Spacing.Auto = False
        Me.CS_UD_ATC_Socket_Spacing.BackColor = System.Drawing.Color.White
        Me.CS_UD_ATC_Socket_Spacing.CT = ""
        Me.CS_UD_ATC_Socket_Spacing.Custom_Format = ""
        Me.CS_UD_ATC_Socket_Spacing.Def = 50.0R
        Me.CS_UD_ATC_Socket_Spacing.Inc = -1.0R
        Me.CS_UD_ATC_Socket_Spacing.LYO = "X=2;Y=7"
        Me.CS_UD_ATC_Socket_Spacing.Location = New System.Drawing.Point(60, 140)
        Me.CS_UD_ATC_Socket_Spacing.Margin = New System.Windows.Forms.Padding(5)
        Me.CS_UD_ATC_Socket_Spacing.Max = 500.0R
        Me.CS_UD_ATC_Socket_Spacing.Min = 10.0R
        Me.CS_UD_ATC_Socket_Spacing.Name = "CS_UD_ATC_Socket_Spacing"
        Me.CS_UD_ATC_Socket_Spacing.OPS = ""
        Me.CS_UD_ATC_Socket_Spacing.Size = New System.Drawing.Size(80, 20)
        Me.CS_UD_ATC_Socket_Spacing.ST = "CS_UD_ATC_Socket_Spacing"
        Me.CS_UD_ATC_Socket_Spacing.Stellen = -1
        Me.CS_UD_ATC_Socket_Spacing.Steps = False
        Me.CS_UD_ATC_Socket_Spacing.SZ = New System.Drawing.Size(80, 20)
        Me.CS_UD_ATC_Socket_Spacing.TabIndex = 100
        Me.CS_UD_ATC_Socket_Spacing.TabStop = False
        Me.CS_UD_ATC_Socket_Spacing.Tag = ""
        Me.CS_UD_ATC_Socket_Spacing.Unit = Calleza.Unit2.[Integer]
        Me.CS_UD_ATC_Socket_Spacing.Visible = False
        '
        'CS_LBL_ATC_Socket_Spacing
        '
        Me.CS_LBL_ATC_Socket_Spacing.CT = ""
        Me.CS_LBL_ATC_Socket_Spacing.Font = New System.Drawing.Font("Segoe UI", 12.0!, System.Drawing.FontStyle.Regular, System.Drawing.GraphicsUnit.Pixel)
        Me.CS_LBL_ATC_Socket_Spacing.LYO = "X=1;Y=7"
        Me.CS_LBL_ATC_Socket_Spacing.Location = New System.Drawing.Point(0, 140)
        Me.CS_LBL_ATC_Socket_Spacing.Name = "CS_LBL_ATC_Socket_Spacing"
        Me.CS_LBL_ATC_Socket_Spacing.Size = New System.Drawing.Size(60, 20)
        Me.CS_LBL_ATC_Socket_Spacing.ST = "CS_UD_ATC_Socket_Spacing"
        Me.CS_LBL_ATC_Socket_Spacing.SZ = New System.Drawing.Size(60, 20)
        Me.CS_LBL_ATC_Socket_Spacing.TabIndex = 100
        Me.CS_LBL_ATC_Socket_Spacing.Tag = ""
        Me.CS_LBL_ATC_Socket_Spacing.Text = "Halter Abstand:"
        Me.CS_LBL_ATC_Socket_Spacing.TextAlign = System.Drawing.ContentAlignment.TopRight
        Me.CS_LBL_ATC_Socket_Spacing.Visible = False
        '
        'CS_BTN_ATC_Pos
        '
        Me.CS_BTN_ATC_Pos._Pic = ""
        Me.CS_BTN_ATC_Pos.Align = Calleza.Alignment2.Center2
        Me.CS_BTN_ATC_Pos.CT = "Pos_ATC"
        Me.CS_BTN_ATC_Pos.Font = New System.Drawing.Font("Segoe UI", 12.0!, System.Drawing.FontStyle.Regular, System.Drawing.GraphicsUnit.Pixel)
        Me.CS_BTN_ATC_Pos.LYO = "X=1;Y=5;L=2"
        Me.CS_BTN_ATC_Pos.Location = New System.Drawing.Point(0, 80)
        Me.CS_BTN_ATC_Pos.Name = "CS_BTN_ATC_Pos"
        Me.CS_BTN_ATC_Pos.Size = New System.Drawing.Size(60, 40)
        Me.CS_BTN_ATC_Pos.ST = "CS_BTN_ATC_Pos"
        Me.CS_BTN_ATC_Pos.SZ = New System.Drawing.Size(60, 40)
        Me.CS_BTN_ATC_Pos.TabIndex = 100
        Me.CS_BTN_ATC_Pos.TabStop = False
        Me.CS_BTN_ATC_Pos.Tag = ""
        Me.CS_BTN_ATC_Pos.Visible = False
        '
        'AtcEnableCheck
        '
        Me.AtcEnableCheck.BackColor = System.Drawing.Color.White
        Me.AtcEnableCheck.CT = "ATC EN"
        Me.AtcEnableCheck.Def = True
        Me.AtcEnableCheck.Font = New System.Drawing.Font("Arial", 9.0!, System.Drawing.FontStyle.Bold, System.Drawing.GraphicsUnit.Point, CType(0, Byte))
        Me.AtcEnableCheck.LYO = "X=1;Y=4;L=2;Align=L"
        Me.AtcEnableCheck.Location = New System.Drawing.Point(0, 60)
        Me.AtcEnableCheck.Margin = New System.Windows.Forms.Padding(4)
        Me.AtcEnableCheck.Name = "CS_CHK_ATC_EN"
        Me.AtcEnableCheck.Size = New System.Drawing.Size(60, 20)
        Me.AtcEnableCheck.ST = "CS_CHK_ATC_EN"
        Me.AtcEnableCheck.SZ = New System.Drawing.Size(60, 20)
        Me.AtcEnableCheck.TabIndex = 100
        Me.AtcEnableCheck.TabStop = False
        Me.AtcEnableCheck.Visible = False
        '
        'CS_UD_ATC_Sockets
        '
        Me.CS_UD_ATC_Sockets.Auto = False
        Me.CS_UD_ATC_Sockets.BackColor = System.Drawing.Color.White
        Me.CS_UD_ATC_Sockets.CT = ""
        Me.CS_UD_ATC_Sockets.Custom_Format = ""
        Me.CS_UD_ATC_Sockets.Def = 5.0R
        Me.CS_UD_ATC_Sockets.Inc = -1.0R
        Me.CS_UD_ATC_Sockets.LYO = "X=2;Y=6"
        Me.CS_UD_ATC_Sockets.Location = New System.Drawing.Point(60, 120)
        Me.CS_UD_ATC_Sockets.Margin = New System.Windows.Forms.Padding(5)
        Me.CS_UD_ATC_Sockets.Max = 25.0R
        Me.CS_UD_ATC_Sockets.Min = 2.0R
        Me.CS_UD_ATC_Sockets.Name = "CS_UD_ATC_Sockets"
        Me.CS_UD_ATC_Sockets.OPS = ""
        Me.CS_UD_ATC_Sockets.Size = New System.Drawing.Size(80, 20)
        Me.CS_UD_ATC_Sockets.ST = "CS_UD_ATC_Sockets"
        Me.CS_UD_ATC_Sockets.Stellen = -1
        Me.CS_UD_ATC_Sockets.Steps = False
        Me.CS_UD_ATC_Sockets.SZ = New System.Drawing.Size(80, 20)
        Me.CS_UD_ATC_Sockets.TabIndex = 100
        Me.CS_UD_ATC_Sockets.TabStop = False
        Me.CS_UD_ATC_Sockets.Tag = ""
        Me.CS_UD_ATC_Sockets.Unit = Calleza.Unit2.[Integer]
        Me.CS_UD_ATC_Sockets.Visible = False
        '
        'CS_LBL_ATC_Sockets
        '
        Me.CS_LBL_ATC_Sockets.CT = ""
        Me.CS_LBL_ATC_Sockets.Font = New System.Drawing.Font("Segoe UI", 12.0!, System.Drawing.FontStyle.Regular, System.Drawing.GraphicsUnit.Pixel)
        Me.CS_LBL_ATC_Sockets.LYO = "X=1;Y=6"
        Me.CS_LBL_ATC_Sockets.Location = New System.Drawing.Point(0, 120)
        Me.CS_LBL_ATC_Sockets.Name = "CS_LBL_ATC_Sockets"
        Me.CS_LBL_ATC_Sockets.Size = New System.Drawing.Size(60, 20)
        Me.CS_LBL_ATC_Sockets.ST = "CS_UD_ATC_Sockets"
        Me.CS_LBL_ATC_Sockets.SZ = New System.Drawing.Size(60, 20)
        Me.CS_LBL_ATC_Sockets.TabIndex = 100
        Me.CS_LBL_ATC_Sockets.Tag = ""
        Me.CS_LBL_ATC_Sockets.Text = "Halter Anzahl:"
        Me.CS_LBL_ATC_Sockets.TextAlign = System.Drawing.ContentAlignment.TopRight
        Me.CS_LBL_ATC_Sockets.Visible = False
        '
        'CS_CHK_TC_Pos_EN
        '
        Me.CS_CHK_TC_Pos_EN.BackColor = System.Drawing.Color.White
        Me.CS_CHK_TC_Pos_EN.CT = ""
        Me.CS_CHK_TC_Pos_EN.Def = True
        Me.CS_CHK_TC_Pos_EN.Font = New System.Drawing.Font("Arial", 9.0!, System.Drawing.FontStyle.Bold, System.Drawing.GraphicsUnit.Point, CType(0, Byte))
        Me.CS_CHK_TC_Pos_EN.LYO = "X=1;Y=1;L=2;Align=L"
        Me.CS_CHK_TC_Pos_EN.Location = New System.Drawing.Point(0, 0)
        Me.CS_CHK_TC_Pos_EN.Margin = New System.Windows.Forms.Padding(4)
        Me.CS_CHK_TC_Pos_EN.Name = "CS_CHK_TC_Pos_EN"
        Me.CS_CHK_TC_Pos_EN.Size = New System.Drawing.Size(60, 20)
        Me.CS_CHK_TC_Pos_EN.ST = "CS_CHK_TC_Pos_EN"
        Me.CS_CHK_TC_Pos_EN.SZ = New System.Drawing.Size(60, 20)
        Me.CS_CHK_TC_Pos_EN.TabIndex = 100
        Me.CS_CHK_TC_Pos_EN.TabStop = False
        Me.CS_CHK_TC_Pos_EN.Visible = False
        '
        'CS_BTN_TC_Pos
        '
        Me.CS_BTN_TC_Pos._Pic = ""
        Me.CS_BTN_TC_Pos.Align = Calleza.Alignment2.Center2
        Me.CS_BTN_TC_Pos.CT = "Pos_TC"
        Me.CS_BTN_TC_Pos.Font = New System.Drawing.Font("Segoe UI", 12.0!, System.Drawing.FontStyle.Regular, System.Drawing.GraphicsUnit.Pixel)
        Me.CS_BTN_TC_Pos.LYO = "X=1;Y=2;L=2"
        Me.CS_BTN_TC_Pos.Location = New System.Drawing.Point(0, 20)
        Me.CS_BTN_TC_Pos.Name = "CS_BTN_TC_Pos"
        Me.CS_BTN_TC_Pos.Size = New System.Drawing.Size(60, 40)
        Me.CS_BTN_TC_Pos.ST = "CS_BTN_TC_Pos"
        Me.CS_BTN_TC_Pos.SZ = New System.Drawing.Size(60, 40)
        Me.CS_BTN_TC_Pos.TabIndex = 100
        Me.CS_BTN_TC_Pos.TabStop = False
        Me.CS_BTN_TC_Pos.Tag = ""
        Me.CS_BTN_TC_Pos.Visible = False
        '
        'CS_PNL_TLS
        '
        Me.CS_PNL_TLS.BackColor = System.Drawing.Color.White
        Me.CS_PNL_TLS.Controls.Add(Me.CS_LBL_TLS_Active)
        Me.CS_PNL_TLS.Controls.Add(Me.CS_LST_TLS_Active)
        Me.CS_PNL_TLS.Controls.Add(Me.CS_LBL_TLS_Remeasure_Tolerance)
        Me.CS_PNL_TLS.Controls.Add(Me.CS_UD_TLS_Remeasure_Tolerance)
        Me.CS_PNL_TLS.Controls.Add(Me.CS_LBL_TLS_Remeasure_Height)
        Me.CS_PNL_TLS.Controls.Add(Me.CS_UD_TLS_Remeasure_Height)
        Me.CS_PNL_TLS.Controls.Add(Me.CS_LBL_TLS_Remeasure_Freqency)
        Me.CS_PNL_TLS.Controls.Add(Me.CS_LST_TLS_Remeasure_Freqency)
        Me.CS_PNL_TLS.Controls.Add(Me.CS_UD_TLS_Z_Approach)
        Me.CS_PNL_TLS.Controls.Add(Me.CS_LBL_TLS_Z_Approach)
        Me.CS_PNL_TLS.Controls.Add(Me.CS_LBL_TLS_Mode)
        Me.CS_PNL_TLS.Controls.Add(Me.CS_LST_TLS_Mode)
        Me.CS_PNL_TLS.Controls.Add(Me.CS_LBL_TLS_Out_Blow)
        Me.CS_PNL_TLS.Controls.Add(Me.CS_LST_TLS_Out_Blow)
        Me.CS_PNL_TLS.Controls.Add(Me.CS_LBL_TLS_Out_Cover)
        Me.CS_PNL_TLS.Controls.Add(Me.CS_LST_TLS_Out_Cover)
        Me.CS_PNL_TLS.Controls.Add(Me.CS_LBL_TLS_Height)
        Me.CS_PNL_TLS.Controls.Add(Me.TlsFLabel)
        Me.CS_PNL_TLS.Controls.Add(Me.CS_LBL_TLS_Back_Off)
        Me.CS_PNL_TLS.Controls.Add(Me.TlsFUpDown)
        Me.CS_PNL_TLS.Controls.Add(Me.CS_UD_TLS_Back_Off)
        Me.CS_PNL_TLS.Controls.Add(Me.CS_BTN_TLS_Pos)
        Me.CS_PNL_TLS.Controls.Add(Me.CS_UD_TLS_Height)
        Me.CS_PNL_TLS.LYO = ""
        Me.CS_PNL_TLS.Location = New System.Drawing.Point(1288, 1063)
        Me.CS_PNL_TLS.Name = "CS_PNL_TLS"
        Me.CS_PNL_TLS.Size = New System.Drawing.Size(120, 264)
        Me.CS_PNL_TLS.TabIndex = 100
        Me.CS_PNL_TLS.Visible = False
        '
        'CS_LBL_TLS_Active
        '
        Me.CS_LBL_TLS_Active.CT = ""
        Me.CS_LBL_TLS_Active.Font = New System.Drawing.Font("Segoe UI", 12.0!, System.Drawing.FontStyle.Regular, System.Drawing.GraphicsUnit.Pixel)
        Me.CS_LBL_TLS_Active.LYO = "X=1;Y=2"
        Me.CS_LBL_TLS_Active.Location = New System.Drawing.Point(0, 20)
        Me.CS_LBL_TLS_Active.Name = "CS_LBL_TLS_Active"
        Me.CS_LBL_TLS_Active.Size = New System.Drawing.Size(60, 20)
        Me.CS_LBL_TLS_Active.ST = "CS_LST_TLS_Active"
        Me.CS_LBL_TLS_Active.SZ = New System.Drawing.Size(60, 20)
        Me.CS_LBL_TLS_Active.TabIndex = 100
        Me.CS_LBL_TLS_Active.Tag = ""
        Me.CS_LBL_TLS_Active.Text = "Sensor aktiv:"
        Me.CS_LBL_TLS_Active.TextAlign = System.Drawing.ContentAlignment.TopRight
        Me.CS_LBL_TLS_Active.Visible = False
        '
        'CS_LST_TLS_Active
        '
        Me.CS_LST_TLS_Active.BackColor = System.Drawing.Color.White
        Me.CS_LST_TLS_Active.CT = ""
        Me.CS_LST_TLS_Active.Font = New System.Drawing.Font("Segoe UI", 12.0!, System.Drawing.FontStyle.Regular, System.Drawing.GraphicsUnit.Pixel)
        Me.CS_LST_TLS_Active.Items = "TLS_Active_Always;TLS_Active_Manual;TLS_Active_Measurement"
        Me.CS_LST_TLS_Active.LYO = "X=2;Y=2"
        Me.CS_LST_TLS_Active.Location = New System.Drawing.Point(60, 20)
        Me.CS_LST_TLS_Active.Margin = New System.Windows.Forms.Padding(5)
        Me.CS_LST_TLS_Active.Name = "CS_LST_TLS_Active"
        Me.CS_LST_TLS_Active.Size = New System.Drawing.Size(60, 20)
        Me.CS_LST_TLS_Active.ST = "CS_LST_TLS_Active"
        Me.CS_LST_TLS_Active.SZ = New System.Drawing.Size(60, 20)
        Me.CS_LST_TLS_Active.TabIndex = 100
        Me.CS_LST_TLS_Active.Tag = ""
        Me.CS_LST_TLS_Active.Typ = Calleza.DataDialogType.Presets
        Me.CS_LST_TLS_Active.Visible = False
        '
        'CS_LBL_TLS_Remeasure_Tolerance
        '
        Me.CS_LBL_TLS_Remeasure_Tolerance.CT = ""
        Me.CS_LBL_TLS_Remeasure_Tolerance.Font = New System.Drawing.Font("Segoe UI", 12.0!, System.Drawing.FontStyle.Regular, System.Drawing.GraphicsUnit.Pixel)
        Me.CS_LBL_TLS_Remeasure_Tolerance.LYO = "X=1;Y=10"
        Me.CS_LBL_TLS_Remeasure_Tolerance.Location = New System.Drawing.Point(0, 200)
        Me.CS_LBL_TLS_Remeasure_Tolerance.Name = "CS_LBL_TLS_Remeasure_Tolerance"
        Me.CS_LBL_TLS_Remeasure_Tolerance.Size = New System.Drawing.Size(60, 20)
        Me.CS_LBL_TLS_Remeasure_Tolerance.ST = "CS_UD_TLS_Remeasure_Tolerance"
        Me.CS_LBL_TLS_Remeasure_Tolerance.SZ = New System.Drawing.Size(60, 20)
        Me.CS_LBL_TLS_Remeasure_Tolerance.TabIndex = 100
        Me.CS_LBL_TLS_Remeasure_Tolerance.Tag = ""
        Me.CS_LBL_TLS_Remeasure_Tolerance.Text = "Nachmesstoleranz:"
        Me.CS_LBL_TLS_Remeasure_Tolerance.TextAlign = System.Drawing.ContentAlignment.TopRight
        Me.CS_LBL_TLS_Remeasure_Tolerance.Visible = False
        '
        'CS_UD_TLS_Remeasure_Tolerance
        '
        Me.CS_UD_TLS_Remeasure_Tolerance.Auto = False
        Me.CS_UD_TLS_Remeasure_Tolerance.BackColor = System.Drawing.Color.White
        Me.CS_UD_TLS_Remeasure_Tolerance.CT = ""
        Me.CS_UD_TLS_Remeasure_Tolerance.Custom_Format = ""
        Me.CS_UD_TLS_Remeasure_Tolerance.Def = 0.0R
        Me.CS_UD_TLS_Remeasure_Tolerance.Inc = -1.0R
        Me.CS_UD_TLS_Remeasure_Tolerance.LYO = "X=2;Y=10"
        Me.CS_UD_TLS_Remeasure_Tolerance.Location = New System.Drawing.Point(60, 200)
        Me.CS_UD_TLS_Remeasure_Tolerance.Margin = New System.Windows.Forms.Padding(5)
        Me.CS_UD_TLS_Remeasure_Tolerance.Max = 1000.0R
        Me.CS_UD_TLS_Remeasure_Tolerance.Min = -1000.0R
        Me.CS_UD_TLS_Remeasure_Tolerance.Name = "CS_UD_TLS_Remeasure_Tolerance"
        Me.CS_UD_TLS_Remeasure_Tolerance.OPS = ""
        Me.CS_UD_TLS_Remeasure_Tolerance.Size = New System.Drawing.Size(60, 20)
        Me.CS_UD_TLS_Remeasure_Tolerance.ST = "CS_UD_TLS_Remeasure_Tolerance"
        Me.CS_UD_TLS_Remeasure_Tolerance.Stellen = -1
        Me.CS_UD_TLS_Remeasure_Tolerance.Steps = True
        Me.CS_UD_TLS_Remeasure_Tolerance.SZ = New System.Drawing.Size(60, 20)
        Me.CS_UD_TLS_Remeasure_Tolerance.TabIndex = 100
        Me.CS_UD_TLS_Remeasure_Tolerance.Tag = ""
        Me.CS_UD_TLS_Remeasure_Tolerance.Unit = Calleza.Unit2.Length
        Me.CS_UD_TLS_Remeasure_Tolerance.Visible = False
        '
        'CS_LBL_TLS_Remeasure_Height
        '
        Me.CS_LBL_TLS_Remeasure_Height.CT = ""
        Me.CS_LBL_TLS_Remeasure_Height.Font = New System.Drawing.Font("Segoe UI", 12.0!, System.Drawing.FontStyle.Regular, System.Drawing.GraphicsUnit.Pixel)
        Me.CS_LBL_TLS_Remeasure_Height.LYO = "X=1;Y=9"
        Me.CS_LBL_TLS_Remeasure_Height.Location = New System.Drawing.Point(0, 180)
        Me.CS_LBL_TLS_Remeasure_Height.Name = "CS_LBL_TLS_Remeasure_Height"
        Me.CS_LBL_TLS_Remeasure_Height.Size = New System.Drawing.Size(60, 20)
        Me.CS_LBL_TLS_Remeasure_Height.ST = "CS_UD_TLS_Remeasure_Height"
        Me.CS_LBL_TLS_Remeasure_Height.SZ = New System.Drawing.Size(60, 20)
        Me.CS_LBL_TLS_Remeasure_Height.TabIndex = 100
        Me.CS_LBL_TLS_Remeasure_Height.Tag = ""
        Me.CS_LBL_TLS_Remeasure_Height.Text = "Nachmesshöhe:"
        Me.CS_LBL_TLS_Remeasure_Height.TextAlign = System.Drawing.ContentAlignment.TopRight
        Me.CS_LBL_TLS_Remeasure_Height.Visible = False
        '
        'CS_UD_TLS_Remeasure_Height
        '
        Me.CS_UD_TLS_Remeasure_Height.Auto = False
        Me.CS_UD_TLS_Remeasure_Height.BackColor = System.Drawing.Color.White
        Me.CS_UD_TLS_Remeasure_Height.CT = ""
        Me.CS_UD_TLS_Remeasure_Height.Custom_Format = ""
        Me.CS_UD_TLS_Remeasure_Height.Def = 0.0R
        Me.CS_UD_TLS_Remeasure_Height.Inc = -1.0R
        Me.CS_UD_TLS_Remeasure_Height.LYO = "X=2;Y=9"
        Me.CS_UD_TLS_Remeasure_Height.Location = New System.Drawing.Point(60, 180)
        Me.CS_UD_TLS_Remeasure_Height.Margin = New System.Windows.Forms.Padding(5)
        Me.CS_UD_TLS_Remeasure_Height.Max = 1000.0R
        Me.CS_UD_TLS_Remeasure_Height.Min = -1000.0R
        Me.CS_UD_TLS_Remeasure_Height.Name = "CS_UD_TLS_Remeasure_Height"
        Me.CS_UD_TLS_Remeasure_Height.OPS = ""
        Me.CS_UD_TLS_Remeasure_Height.Size = New System.Drawing.Size(60, 20)
        Me.CS_UD_TLS_Remeasure_Height.ST = "CS_UD_TLS_Remeasure_Height"
        Me.CS_UD_TLS_Remeasure_Height.Stellen = -1
        Me.CS_UD_TLS_Remeasure_Height.Steps = True
        Me.CS_UD_TLS_Remeasure_Height.SZ = New System.Drawing.Size(60, 20)
        Me.CS_UD_TLS_Remeasure_Height.TabIndex = 100
        Me.CS_UD_TLS_Remeasure_Height.Tag = ""
        Me.CS_UD_TLS_Remeasure_Height.Unit = Calleza.Unit2.Length
        Me.CS_UD_TLS_Remeasure_Height.Visible = False
        '
        'CS_LBL_TLS_Remeasure_Freqency
        '
        Me.CS_LBL_TLS_Remeasure_Freqency.CT = ""
        Me.CS_LBL_TLS_Remeasure_Freqency.Font = New System.Drawing.Font("Segoe UI", 12.0!, System.Drawing.FontStyle.Regular, System.Drawing.GraphicsUnit.Pixel)
        Me.CS_LBL_TLS_Remeasure_Freqency.LYO = "X=1;Y=8"
        Me.CS_LBL_TLS_Remeasure_Freqency.Location = New System.Drawing.Point(0, 160)
        Me.CS_LBL_TLS_Remeasure_Freqency.Name = "CS_LBL_TLS_Remeasure_Freqency"
        Me.CS_LBL_TLS_Remeasure_Freqency.Size = New System.Drawing.Size(60, 20)
        Me.CS_LBL_TLS_Remeasure_Freqency.ST = "CS_LST_TLS_Remeasure_Freqency"
        Me.CS_LBL_TLS_Remeasure_Freqency.SZ = New System.Drawing.Size(60, 20)
        Me.CS_LBL_TLS_Remeasure_Freqency.TabIndex = 100
        Me.CS_LBL_TLS_Remeasure_Freqency.Tag = ""
        Me.CS_LBL_TLS_Remeasure_Freqency.Text = "Nachmesshäufigkeit:"
        Me.CS_LBL_TLS_Remeasure_Freqency.TextAlign = System.Drawing.ContentAlignment.TopRight
        Me.CS_LBL_TLS_Remeasure_Freqency.Visible = False
        '
        'CS_LST_TLS_Remeasure_Freqency
        '
        Me.CS_LST_TLS_Remeasure_Freqency.BackColor = System.Drawing.Color.White
        Me.CS_LST_TLS_Remeasure_Freqency.CT = ""
        Me.CS_LST_TLS_Remeasure_Freqency.Font = New System.Drawing.Font("Segoe UI", 12.0!, System.Drawing.FontStyle.Regular, System.Drawing.GraphicsUnit.Pixel)
        Me.CS_LST_TLS_Remeasure_Freqency.Items = "TLS_Never;TLS_Session;TLS_Prog;TLS_Always"
        Me.CS_LST_TLS_Remeasure_Freqency.LYO = "X=2;Y=8"
        Me.CS_LST_TLS_Remeasure_Freqency.Location = New System.Drawing.Point(60, 160)
        Me.CS_LST_TLS_Remeasure_Freqency.Margin = New System.Windows.Forms.Padding(5)
        Me.CS_LST_TLS_Remeasure_Freqency.Name = "CS_LST_TLS_Remeasure_Freqency"
        Me.CS_LST_TLS_Remeasure_Freqency.Size = New System.Drawing.Size(60, 20)
        Me.CS_LST_TLS_Remeasure_Freqency.ST = "CS_LST_TLS_Remeasure_Freqency"
        Me.CS_LST_TLS_Remeasure_Freqency.SZ = New System.Drawing.Size(60, 20)
        Me.CS_LST_TLS_Remeasure_Freqency.TabIndex = 100
        Me.CS_LST_TLS_Remeasure_Freqency.TabStop = False
        Me.CS_LST_TLS_Remeasure_Freqency.Tag = ""
        Me.CS_LST_TLS_Remeasure_Freqency.Typ = Calleza.DataDialogType.Presets
        Me.CS_LST_TLS_Remeasure_Freqency.Visible = False
        '
        'CS_UD_TLS_Z_Approach
        '
        Me.CS_UD_TLS_Z_Approach.Auto = True

    End Sub

End Class
End Namespace
