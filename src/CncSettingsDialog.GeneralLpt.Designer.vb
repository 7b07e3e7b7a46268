Namespace Calleza
Partial Class CncSettingsDialog
    Inherits DialogBase

    'Hinweis: Die folgende Prozedur ist für den Windows Form-Designer erforderlich.
    'Das Bearbeiten ist mit dem Windows Form-Designer möglich.  
    'Das Bearbeiten mit dem Code-Editor ist nicht möglich.
    <System.Diagnostics.DebuggerStepThrough()> _
    Private Sub InitializeComponentPart6()
        '
        'CS_BTN_Save
        '
        CS_BTN_Save.Size = New System.Drawing.Size(120, 40)
        CS_BTN_Save.ST = "CS_BTN_Save"
        CS_BTN_Save.SZ = New System.Drawing.Size(120, 40)
        CS_BTN_Save.TabIndex = 100
        CS_BTN_Save.TabStop = False
        CS_BTN_Save.Tag = ""
        CS_BTN_Save.Visible = False
        '
        'CS_BTN_Open
        '
        CS_BTN_Open._Pic = ""
        CS_BTN_Open.Align = Alignment2.Center2
        CS_BTN_Open.CT = "Open"
        CS_BTN_Open.Font = New System.Drawing.Font("Segoe UI", 12.0!, System.Drawing.FontStyle.Regular, System.Drawing.GraphicsUnit.Pixel)
        CS_BTN_Open.LYO = "X=1;Y=23;L=2"
        CS_BTN_Open.Location = New System.Drawing.Point(0, 490)
        CS_BTN_Open.Name = "CS_BTN_Open"
        CS_BTN_Open.Size = New System.Drawing.Size(120, 40)
        CS_BTN_Open.ST = "CS_BTN_Open"
        CS_BTN_Open.SZ = New System.Drawing.Size(120, 40)
        CS_BTN_Open.TabIndex = 100
        CS_BTN_Open.TabStop = False
        CS_BTN_Open.Tag = ""
        CS_BTN_Open.Visible = False
        '
        'CS_LST_Ports
        '
        CS_LST_Ports.BackColor = System.Drawing.Color.White
        CS_LST_Ports.CT = "Port"
        CS_LST_Ports.Font = New System.Drawing.Font("Segoe UI", 12.0!, System.Drawing.FontStyle.Regular, System.Drawing.GraphicsUnit.Pixel)
        CS_LST_Ports.Items = ""
        CS_LST_Ports.LYO = "X=2;Y=3;L=3;ALIGN=L"
        CS_LST_Ports.Location = New System.Drawing.Point(60, 40)
        CS_LST_Ports.Margin = New System.Windows.Forms.Padding(5)
        CS_LST_Ports.Name = "CS_LST_Ports"
        CS_LST_Ports.Size = New System.Drawing.Size(60, 20)
        CS_LST_Ports.ST = "CS_LST_Ports"
        CS_LST_Ports.SZ = New System.Drawing.Size(60, 20)
        CS_LST_Ports.TabIndex = 100
        CS_LST_Ports.TabStop = False
        CS_LST_Ports.Tag = ""
        CS_LST_Ports.Typ = DataDialogType.Ports
        CS_LST_Ports.Visible = False
        '
        'CS_UD_Pulse_Pause
        '
        CS_UD_Pulse_Pause.Auto = False
        CS_UD_Pulse_Pause.BackColor = System.Drawing.Color.White
        CS_UD_Pulse_Pause.CT = "pulse pause"
        CS_UD_Pulse_Pause.Custom_Format = ""
        CS_UD_Pulse_Pause.Def = 0.0R
        CS_UD_Pulse_Pause.Inc = -1.0R
        CS_UD_Pulse_Pause.LYO = "X=2;Y=16"
        CS_UD_Pulse_Pause.Location = New System.Drawing.Point(60, 280)
        CS_UD_Pulse_Pause.Margin = New System.Windows.Forms.Padding(5)
        CS_UD_Pulse_Pause.Max = 5.0R
        CS_UD_Pulse_Pause.Min = 0.0R
        CS_UD_Pulse_Pause.Name = "CS_UD_Pulse_Pause"
        CS_UD_Pulse_Pause.OPS = ""
        CS_UD_Pulse_Pause.Size = New System.Drawing.Size(60, 20)
        CS_UD_Pulse_Pause.ST = "CS_UD_Pulse_Pause"
        CS_UD_Pulse_Pause.Stellen = -1
        CS_UD_Pulse_Pause.Steps = False
        CS_UD_Pulse_Pause.SZ = New System.Drawing.Size(60, 20)
        CS_UD_Pulse_Pause.TabIndex = 100
        CS_UD_Pulse_Pause.TabStop = False
        CS_UD_Pulse_Pause.Tag = ""
        CS_UD_Pulse_Pause.Unit = Unit2.[Integer]
        CS_UD_Pulse_Pause.Visible = False
        '
        'CS_LST_Controller
        '
        CS_LST_Controller.BackColor = System.Drawing.Color.White
        CS_LST_Controller.CT = "Controller"
        CS_LST_Controller.Font = New System.Drawing.Font("Segoe UI", 12.0!, System.Drawing.FontStyle.Regular, System.Drawing.GraphicsUnit.Pixel)
        CS_LST_Controller.Items = ""
        CS_LST_Controller.LYO = "X=2;Y=2;L=3;ALIGN=L"
        CS_LST_Controller.Location = New System.Drawing.Point(60, 20)
        CS_LST_Controller.Margin = New System.Windows.Forms.Padding(5)
        CS_LST_Controller.Name = "CS_LST_Controller"
        CS_LST_Controller.Size = New System.Drawing.Size(60, 20)
        CS_LST_Controller.ST = "CS_LST_Controller"
        CS_LST_Controller.SZ = New System.Drawing.Size(60, 20)
        CS_LST_Controller.TabIndex = 100
        CS_LST_Controller.TabStop = False
        CS_LST_Controller.Tag = ""
        CS_LST_Controller.Typ = DataDialogType.Normal
        CS_LST_Controller.Visible = False
        '
        'CS_UD_Current_Z
        '
        CS_UD_Current_Z.Auto = False
        CS_UD_Current_Z.BackColor = System.Drawing.Color.White
        CS_UD_Current_Z.CT = "Current"
        CS_UD_Current_Z.Custom_Format = ""
        CS_UD_Current_Z.Def = 0.5R
        CS_UD_Current_Z.Inc = -1.0R
        CS_UD_Current_Z.LYO = "X=4;Y=6"
        CS_UD_Current_Z.Location = New System.Drawing.Point(180, 90)
        CS_UD_Current_Z.Margin = New System.Windows.Forms.Padding(5)
        CS_UD_Current_Z.Max = 4.0R
        CS_UD_Current_Z.Min = 0.1R
        CS_UD_Current_Z.Name = "CS_UD_Current_Z"
        CS_UD_Current_Z.OPS = ""
        CS_UD_Current_Z.Size = New System.Drawing.Size(60, 20)
        CS_UD_Current_Z.ST = "CS_UD_Current"
        CS_UD_Current_Z.Stellen = -1
        CS_UD_Current_Z.Steps = False
        CS_UD_Current_Z.SZ = New System.Drawing.Size(60, 20)
        CS_UD_Current_Z.TabIndex = 100
        CS_UD_Current_Z.TabStop = False
        CS_UD_Current_Z.Tag = ""
        CS_UD_Current_Z.Unit = Unit2.A
        CS_UD_Current_Z.Visible = False
        '
        'CS_UD_Current_Y
        '
        CS_UD_Current_Y.Auto = False
        CS_UD_Current_Y.BackColor = System.Drawing.Color.White
        CS_UD_Current_Y.CT = "Current"
        CS_UD_Current_Y.Custom_Format = ""
        CS_UD_Current_Y.Def = 0.5R
        CS_UD_Current_Y.Inc = -1.0R
        CS_UD_Current_Y.LYO = "X=3;Y=6"
        CS_UD_Current_Y.Location = New System.Drawing.Point(120, 90)
        CS_UD_Current_Y.Margin = New System.Windows.Forms.Padding(5)
        CS_UD_Current_Y.Max = 4.0R
        CS_UD_Current_Y.Min = 0.1R
        CS_UD_Current_Y.Name = "CS_UD_Current_Y"
        CS_UD_Current_Y.OPS = ""
        CS_UD_Current_Y.Size = New System.Drawing.Size(60, 20)
        CS_UD_Current_Y.ST = "CS_UD_Current"
        CS_UD_Current_Y.Stellen = -1
        CS_UD_Current_Y.Steps = False
        CS_UD_Current_Y.SZ = New System.Drawing.Size(60, 20)
        CS_UD_Current_Y.TabIndex = 100
        CS_UD_Current_Y.TabStop = False
        CS_UD_Current_Y.Tag = ""
        CS_UD_Current_Y.Unit = Unit2.A
        CS_UD_Current_Y.Visible = False
        '
        'CS_UD_Current_X
        '
        CS_UD_Current_X.Auto = False
        CS_UD_Current_X.BackColor = System.Drawing.Color.White
        CS_UD_Current_X.CT = "Current"
        CS_UD_Current_X.Custom_Format = ""
        CS_UD_Current_X.Def = 0.5R
        CS_UD_Current_X.Inc = -1.0R
        CS_UD_Current_X.LYO = "X=2;Y=6"
        CS_UD_Current_X.Location = New System.Drawing.Point(60, 90)
        CS_UD_Current_X.Margin = New System.Windows.Forms.Padding(5)
        CS_UD_Current_X.Max = 4.0R
        CS_UD_Current_X.Min = 0.1R
        CS_UD_Current_X.Name = "CS_UD_Current_X"
        CS_UD_Current_X.OPS = ""
        CS_UD_Current_X.Size = New System.Drawing.Size(60, 20)
        CS_UD_Current_X.ST = "CS_UD_Current"
        CS_UD_Current_X.Stellen = -1
        CS_UD_Current_X.Steps = False
        CS_UD_Current_X.SZ = New System.Drawing.Size(60, 20)
        CS_UD_Current_X.TabIndex = 100
        CS_UD_Current_X.TabStop = False
        CS_UD_Current_X.Tag = ""
        CS_UD_Current_X.Unit = Unit2.A
        CS_UD_Current_X.Visible = False
        '
        'CS_UD_Steps_Rev_Y
        '
        CS_UD_Steps_Rev_Y.Auto = False
        CS_UD_Steps_Rev_Y.BackColor = System.Drawing.Color.White
        CS_UD_Steps_Rev_Y.CT = ""
        CS_UD_Steps_Rev_Y.Custom_Format = ""
        CS_UD_Steps_Rev_Y.Def = 1600.0R
        CS_UD_Steps_Rev_Y.Inc = -1.0R
        CS_UD_Steps_Rev_Y.LYO = "X=3;Y=7"
        CS_UD_Steps_Rev_Y.Location = New System.Drawing.Point(120, 110)
        CS_UD_Steps_Rev_Y.Margin = New System.Windows.Forms.Padding(5)
        CS_UD_Steps_Rev_Y.Max = 100000.0R
        CS_UD_Steps_Rev_Y.Min = 1.0R
        CS_UD_Steps_Rev_Y.Name = "CS_UD_Steps_Rev_Y"
        CS_UD_Steps_Rev_Y.OPS = ""
        CS_UD_Steps_Rev_Y.Size = New System.Drawing.Size(60, 20)
        CS_UD_Steps_Rev_Y.ST = "CS_UD_Steps_Rev"
        CS_UD_Steps_Rev_Y.Stellen = -1
        CS_UD_Steps_Rev_Y.Steps = True
        CS_UD_Steps_Rev_Y.SZ = New System.Drawing.Size(60, 20)
        CS_UD_Steps_Rev_Y.TabIndex = 100
        CS_UD_Steps_Rev_Y.TabStop = False
        CS_UD_Steps_Rev_Y.Tag = ""
        CS_UD_Steps_Rev_Y.Unit = Unit2.[Integer]
        CS_UD_Steps_Rev_Y.Visible = False
        '
        'CS_LBL_Current
        '
        CS_LBL_Current.CT = ""
        CS_LBL_Current.Font = New System.Drawing.Font("Segoe UI", 12.0!, System.Drawing.FontStyle.Regular, System.Drawing.GraphicsUnit.Pixel)
        CS_LBL_Current.LYO = "X=1;Y=6"
        CS_LBL_Current.Location = New System.Drawing.Point(0, 90)
        CS_LBL_Current.Name = "CS_LBL_Current"
        CS_LBL_Current.Size = New System.Drawing.Size(60, 20)
        CS_LBL_Current.ST = "CS_UD_Current"
        CS_LBL_Current.SZ = New System.Drawing.Size(60, 20)
        CS_LBL_Current.TabIndex = 100
        CS_LBL_Current.Tag = ""
        CS_LBL_Current.Text = "Strom:"
        CS_LBL_Current.TextAlign = System.Drawing.ContentAlignment.TopRight
        CS_LBL_Current.Visible = False
        '
        'CS_UD_Distance_Rev_Z
        '
        CS_UD_Distance_Rev_Z.Auto = False
        CS_UD_Distance_Rev_Z.BackColor = System.Drawing.Color.White
        CS_UD_Distance_Rev_Z.CT = ""
        CS_UD_Distance_Rev_Z.Custom_Format = ""
        CS_UD_Distance_Rev_Z.Def = 5.0R
        CS_UD_Distance_Rev_Z.Inc = -1.0R
        CS_UD_Distance_Rev_Z.LYO = "X=4;Y=8"
        CS_UD_Distance_Rev_Z.Location = New System.Drawing.Point(180, 130)
        CS_UD_Distance_Rev_Z.Margin = New System.Windows.Forms.Padding(5)
        CS_UD_Distance_Rev_Z.Max = 500.0R
        CS_UD_Distance_Rev_Z.Min = 0.0001R
        CS_UD_Distance_Rev_Z.Name = "CS_UD_Distance_Rev_Z"
        CS_UD_Distance_Rev_Z.OPS = ""
        CS_UD_Distance_Rev_Z.Size = New System.Drawing.Size(60, 20)
        CS_UD_Distance_Rev_Z.ST = "CS_UD_Distance_Rev"
        CS_UD_Distance_Rev_Z.Stellen = -1
        CS_UD_Distance_Rev_Z.Steps = True
        CS_UD_Distance_Rev_Z.SZ = New System.Drawing.Size(60, 20)
        CS_UD_Distance_Rev_Z.TabIndex = 100
        CS_UD_Distance_Rev_Z.TabStop = False
        CS_UD_Distance_Rev_Z.Tag = ""
        CS_UD_Distance_Rev_Z.Unit = Unit2.Length
        CS_UD_Distance_Rev_Z.Visible = False
        '
        'CS_UD_Pulse_Length
        '
        CS_UD_Pulse_Length.Auto = True
        CS_UD_Pulse_Length.BackColor = System.Drawing.Color.White
        CS_UD_Pulse_Length.CT = ""
        CS_UD_Pulse_Length.Custom_Format = ""
        CS_UD_Pulse_Length.Def = 2.0R
        CS_UD_Pulse_Length.Inc = -1.0R
        CS_UD_Pulse_Length.LYO = "X=2;Y=15"
        CS_UD_Pulse_Length.Location = New System.Drawing.Point(60, 260)
        CS_UD_Pulse_Length.Margin = New System.Windows.Forms.Padding(5)
        CS_UD_Pulse_Length.Max = 100.0R
        CS_UD_Pulse_Length.Min = 1.0R
        CS_UD_Pulse_Length.Name = "CS_UD_Pulse_Length"
        CS_UD_Pulse_Length.OPS = ""
        CS_UD_Pulse_Length.Size = New System.Drawing.Size(60, 20)
        CS_UD_Pulse_Length.ST = "CS_UD_Pulse_Length"
        CS_UD_Pulse_Length.Stellen = -1
        CS_UD_Pulse_Length.Steps = True
        CS_UD_Pulse_Length.SZ = New System.Drawing.Size(60, 20)
        CS_UD_Pulse_Length.TabIndex = 100
        CS_UD_Pulse_Length.TabStop = False
        CS_UD_Pulse_Length.Tag = ""
        CS_UD_Pulse_Length.Unit = Unit2.µs
        CS_UD_Pulse_Length.Visible = False
        '
        'CS_UD_Distance_Rev_Y
        '
        CS_UD_Distance_Rev_Y.Auto = False
        CS_UD_Distance_Rev_Y.BackColor = System.Drawing.Color.White
        CS_UD_Distance_Rev_Y.CT = ""
        CS_UD_Distance_Rev_Y.Custom_Format = ""
        CS_UD_Distance_Rev_Y.Def = 5.0R
        CS_UD_Distance_Rev_Y.Inc = -1.0R
        CS_UD_Distance_Rev_Y.LYO = "X=3;Y=8"
        CS_UD_Distance_Rev_Y.Location = New System.Drawing.Point(120, 130)
        CS_UD_Distance_Rev_Y.Margin = New System.Windows.Forms.Padding(5)
        CS_UD_Distance_Rev_Y.Max = 500.0R
        CS_UD_Distance_Rev_Y.Min = 0.0001R
        CS_UD_Distance_Rev_Y.Name = "CS_UD_Distance_Rev_Y"
        CS_UD_Distance_Rev_Y.OPS = ""
        CS_UD_Distance_Rev_Y.Size = New System.Drawing.Size(60, 20)
        CS_UD_Distance_Rev_Y.ST = "CS_UD_Distance_Rev"
        CS_UD_Distance_Rev_Y.Stellen = -1
        CS_UD_Distance_Rev_Y.Steps = True
        CS_UD_Distance_Rev_Y.SZ = New System.Drawing.Size(60, 20)
        CS_UD_Distance_Rev_Y.TabIndex = 100
        CS_UD_Distance_Rev_Y.TabStop = False
        CS_UD_Distance_Rev_Y.Tag = ""
        CS_UD_Distance_Rev_Y.Unit = Unit2.Length
        CS_UD_Distance_Rev_Y.Visible = False
        '
        'CS_CHK_ENA_Invert
        '
        CS_CHK_ENA_Invert.BackColor = System.Drawing.Color.White
        CS_CHK_ENA_Invert.CT = ""
        CS_CHK_ENA_Invert.Def = False
        CS_CHK_ENA_Invert.Font = New System.Drawing.Font("Segoe UI", 16.66667!, System.Drawing.FontStyle.Bold, System.Drawing.GraphicsUnit.Pixel)
        CS_CHK_ENA_Invert.LYO = "X=1;Y=18;L=2"
        CS_CHK_ENA_Invert.Location = New System.Drawing.Point(0, 320)
        CS_CHK_ENA_Invert.Margin = New System.Windows.Forms.Padding(4)
        CS_CHK_ENA_Invert.Name = "CS_CHK_ENA_Invert"
        CS_CHK_ENA_Invert.Size = New System.Drawing.Size(60, 20)
        CS_CHK_ENA_Invert.ST = "CS_CHK_ENA_Invert"
        CS_CHK_ENA_Invert.SZ = New System.Drawing.Size(60, 20)
        CS_CHK_ENA_Invert.TabIndex = 100
        CS_CHK_ENA_Invert.TabStop = False
        CS_CHK_ENA_Invert.Visible = False
        '
        'CS_LBL_X_Axis
        '
        CS_LBL_X_Axis.CT = ""
        CS_LBL_X_Axis.Font = New System.Drawing.Font("Segoe UI", 12.0!, System.Drawing.FontStyle.Regular, System.Drawing.GraphicsUnit.Pixel)
        CS_LBL_X_Axis.LYO = "X=2;Y=5"
        CS_LBL_X_Axis.Location = New System.Drawing.Point(60, 70)
        CS_LBL_X_Axis.Name = "CS_LBL_X_Axis"
        CS_LBL_X_Axis.Size = New System.Drawing.Size(60, 20)
        CS_LBL_X_Axis.ST = "X_Axis"
        CS_LBL_X_Axis.SZ = New System.Drawing.Size(60, 20)
        CS_LBL_X_Axis.TabIndex = 100
        CS_LBL_X_Axis.Tag = ""
        CS_LBL_X_Axis.Text = "X-Achse:"
        CS_LBL_X_Axis.TextAlign = System.Drawing.ContentAlignment.MiddleCenter
        CS_LBL_X_Axis.Visible = False
        '
        'CS_BTN_Restore
        '
        CS_BTN_Restore._Pic = ""
        CS_BTN_Restore.Align = Alignment2.Center2
        CS_BTN_Restore.CT = "Restore"
        CS_BTN_Restore.Font = New System.Drawing.Font("Segoe UI", 12.0!, System.Drawing.FontStyle.Regular, System.Drawing.GraphicsUnit.Pixel)
        CS_BTN_Restore.LYO = "X=3;Y=21;L=2"
        CS_BTN_Restore.Location = New System.Drawing.Point(120, 440)
        CS_BTN_Restore.Name = "CS_BTN_Restore"
        CS_BTN_Restore.Size = New System.Drawing.Size(60, 40)
        CS_BTN_Restore.ST = "CS_BTN_Restore"
        CS_BTN_Restore.SZ = New System.Drawing.Size(60, 40)
        CS_BTN_Restore.TabIndex = 100
        CS_BTN_Restore.TabStop = False
        CS_BTN_Restore.Tag = ""
        CS_BTN_Restore.Visible = False
        '
        'CS_LBL_Y_Axis
        '
        CS_LBL_Y_Axis.CT = ""
        CS_LBL_Y_Axis.Font = New System.Drawing.Font("Segoe UI", 12.0!, System.Drawing.FontStyle.Regular, System.Drawing.GraphicsUnit.Pixel)
        CS_LBL_Y_Axis.LYO = "X=3;Y=5"
        CS_LBL_Y_Axis.Location = New System.Drawing.Point(120, 70)
        CS_LBL_Y_Axis.Name = "CS_LBL_Y_Axis"
        CS_LBL_Y_Axis.Size = New System.Drawing.Size(60, 20)
        CS_LBL_Y_Axis.ST = "Y_Axis"
        CS_LBL_Y_Axis.SZ = New System.Drawing.Size(60, 20)
        CS_LBL_Y_Axis.TabIndex = 100
        CS_LBL_Y_Axis.Tag = ""
        CS_LBL_Y_Axis.Text = "Y-Achse:"
        CS_LBL_Y_Axis.TextAlign = System.Drawing.ContentAlignment.MiddleCenter
        CS_LBL_Y_Axis.Visible = False
        '
        'CS_LBL_Invert
        '
        CS_LBL_Invert.CT = ""
        CS_LBL_Invert.Font = New System.Drawing.Font("Segoe UI", 12.0!, System.Drawing.FontStyle.Regular, System.Drawing.GraphicsUnit.Pixel)
        CS_LBL_Invert.LYO = "X=1;Y=11"
        CS_LBL_Invert.Location = New System.Drawing.Point(0, 190)
        CS_LBL_Invert.Name = "CS_LBL_Invert"
        CS_LBL_Invert.Size = New System.Drawing.Size(60, 20)
        CS_LBL_Invert.ST = "CS_CHK_Invert"
        CS_LBL_Invert.SZ = New System.Drawing.Size(60, 20)
        CS_LBL_Invert.TabIndex = 100
        CS_LBL_Invert.Tag = ""
        CS_LBL_Invert.Text = "Richtung umkehren:"
        CS_LBL_Invert.TextAlign = System.Drawing.ContentAlignment.TopRight
        CS_LBL_Invert.Visible = False
        '
        'CS_UD_Steps_Rev_Z
        '
        CS_UD_Steps_Rev_Z.Auto = False
        CS_UD_Steps_Rev_Z.BackColor = System.Drawing.Color.White
        CS_UD_Steps_Rev_Z.CT = ""
        CS_UD_Steps_Rev_Z.Custom_Format = ""
        CS_UD_Steps_Rev_Z.Def = 1600.0R
        CS_UD_Steps_Rev_Z.Inc = -1.0R
        CS_UD_Steps_Rev_Z.LYO = "X=4;Y=7"
        CS_UD_Steps_Rev_Z.Location = New System.Drawing.Point(180, 110)
        CS_UD_Steps_Rev_Z.Margin = New System.Windows.Forms.Padding(5)
        CS_UD_Steps_Rev_Z.Max = 100000.0R
        CS_UD_Steps_Rev_Z.Min = 1.0R
        CS_UD_Steps_Rev_Z.Name = "CS_UD_Steps_Rev_Z"
        CS_UD_Steps_Rev_Z.OPS = ""
        CS_UD_Steps_Rev_Z.Size = New System.Drawing.Size(60, 20)
        CS_UD_Steps_Rev_Z.ST = "CS_UD_Steps_Rev"
        CS_UD_Steps_Rev_Z.Stellen = -1
        CS_UD_Steps_Rev_Z.Steps = True
        CS_UD_Steps_Rev_Z.SZ = New System.Drawing.Size(60, 20)
        CS_UD_Steps_Rev_Z.TabIndex = 100
        CS_UD_Steps_Rev_Z.TabStop = False
        CS_UD_Steps_Rev_Z.Tag = ""
        CS_UD_Steps_Rev_Z.Unit = Unit2.[Integer]
        CS_UD_Steps_Rev_Z.Visible = False
        '
        'CS_LBL_Inertia
        '
        CS_LBL_Inertia.CT = ""
        CS_LBL_Inertia.Font = New System.Drawing.Font("Segoe UI", 12.0!, System.Drawing.FontStyle.Regular, System.Drawing.GraphicsUnit.Pixel)
        CS_LBL_Inertia.LYO = "X=1;Y=10"
        CS_LBL_Inertia.Location = New System.Drawing.Point(0, 170)
        CS_LBL_Inertia.Name = "CS_LBL_Inertia"
        CS_LBL_Inertia.Size = New System.Drawing.Size(60, 20)
        CS_LBL_Inertia.ST = "CS_UD_Inertia"
        CS_LBL_Inertia.SZ = New System.Drawing.Size(60, 20)
        CS_LBL_Inertia.TabIndex = 100
        CS_LBL_Inertia.Tag = ""
        CS_LBL_Inertia.Text = "Trägheit:"
        CS_LBL_Inertia.TextAlign = System.Drawing.ContentAlignment.TopRight
        CS_LBL_Inertia.Visible = False
        '
        'CS_UD_Inertia_Z
        '
        CS_UD_Inertia_Z.Auto = False
        CS_UD_Inertia_Z.BackColor = System.Drawing.Color.White
        CS_UD_Inertia_Z.CT = ""
        CS_UD_Inertia_Z.Custom_Format = ""
        CS_UD_Inertia_Z.Def = 85.0R
        CS_UD_Inertia_Z.Inc = -1.0R
        CS_UD_Inertia_Z.LYO = "X=4;Y=10"
        CS_UD_Inertia_Z.Location = New System.Drawing.Point(180, 169)
        CS_UD_Inertia_Z.Margin = New System.Windows.Forms.Padding(5)
        CS_UD_Inertia_Z.Max = 99.0R
        CS_UD_Inertia_Z.Min = 1.0R
        CS_UD_Inertia_Z.Name = "CS_UD_Inertia_Z"
        CS_UD_Inertia_Z.OPS = ""
        CS_UD_Inertia_Z.Size = New System.Drawing.Size(60, 20)
        CS_UD_Inertia_Z.ST = "CS_UD_Inertia"
        CS_UD_Inertia_Z.Stellen = -1
        CS_UD_Inertia_Z.Steps = True
        CS_UD_Inertia_Z.SZ = New System.Drawing.Size(60, 20)
        CS_UD_Inertia_Z.TabIndex = 100
        CS_UD_Inertia_Z.TabStop = False
        CS_UD_Inertia_Z.Tag = ""
        CS_UD_Inertia_Z.Unit = Unit2.Prozent
        CS_UD_Inertia_Z.Visible = False
        '
        'CS_LBL_Max_Feed
        '
        CS_LBL_Max_Feed.CT = ""
        CS_LBL_Max_Feed.Font = New System.Drawing.Font("Segoe UI", 12.0!, System.Drawing.FontStyle.Regular, System.Drawing.GraphicsUnit.Pixel)
        CS_LBL_Max_Feed.LYO = "X=1;Y=9"
        CS_LBL_Max_Feed.Location = New System.Drawing.Point(0, 150)
        CS_LBL_Max_Feed.Name = "CS_LBL_Max_Feed"
        CS_LBL_Max_Feed.Size = New System.Drawing.Size(60, 20)
        CS_LBL_Max_Feed.ST = "CS_UD_Max_Feed"
        CS_LBL_Max_Feed.SZ = New System.Drawing.Size(60, 20)
        CS_LBL_Max_Feed.TabIndex = 100
        CS_LBL_Max_Feed.Tag = ""
        CS_LBL_Max_Feed.Text = "Maximalvorschub:"
        CS_LBL_Max_Feed.TextAlign = System.Drawing.ContentAlignment.TopRight
        CS_LBL_Max_Feed.Visible = False
        '
        'CS_CHK_Invert_X
        '
        CS_CHK_Invert_X.BackColor = System.Drawing.Color.White
        CS_CHK_Invert_X.CT = ""
        CS_CHK_Invert_X.Def = False
        CS_CHK_Invert_X.Font = New System.Drawing.Font("Segoe UI", 16.66667!, System.Drawing.FontStyle.Bold, System.Drawing.GraphicsUnit.Pixel)
        CS_CHK_Invert_X.LYO = "X=2;Y=11;No_Text;ALIGN=C"
        CS_CHK_Invert_X.Location = New System.Drawing.Point(60, 190)
        CS_CHK_Invert_X.Margin = New System.Windows.Forms.Padding(4)
        CS_CHK_Invert_X.Name = "CS_CHK_Invert_X"
        CS_CHK_Invert_X.Size = New System.Drawing.Size(60, 20)
        CS_CHK_Invert_X.ST = "CS_CHK_Invert"
        CS_CHK_Invert_X.SZ = New System.Drawing.Size(60, 20)
        CS_CHK_Invert_X.TabIndex = 100
        CS_CHK_Invert_X.TabStop = False
        CS_CHK_Invert_X.Visible = False
        '
        'CS_LBL_Distance_Rev
        '
        CS_LBL_Distance_Rev.CT = ""
        CS_LBL_Distance_Rev.Font = New System.Drawing.Font("Segoe UI", 12.0!, System.Drawing.FontStyle.Regular, System.Drawing.GraphicsUnit.Pixel)
        CS_LBL_Distance_Rev.LYO = "X=1;Y=8"
        CS_LBL_Distance_Rev.Location = New System.Drawing.Point(0, 130)
        CS_LBL_Distance_Rev.Name = "CS_LBL_Distance_Rev"
        CS_LBL_Distance_Rev.Size = New System.Drawing.Size(60, 20)
        CS_LBL_Distance_Rev.ST = "CS_UD_Distance_Rev"
        CS_LBL_Distance_Rev.SZ = New System.Drawing.Size(60, 20)
        CS_LBL_Distance_Rev.TabIndex = 100
        CS_LBL_Distance_Rev.Tag = ""
        CS_LBL_Distance_Rev.Text = "Weg je Umdrehung:"
        CS_LBL_Distance_Rev.TextAlign = System.Drawing.ContentAlignment.TopRight
        CS_LBL_Distance_Rev.Visible = False
        '
        'CS_UD_Inertia_Y
        '
        CS_UD_Inertia_Y.Auto = False
        CS_UD_Inertia_Y.BackColor = System.Drawing.Color.White
        CS_UD_Inertia_Y.CT = ""
        CS_UD_Inertia_Y.Custom_Format = ""
        CS_UD_Inertia_Y.Def = 85.0R
        CS_UD_Inertia_Y.Inc = -1.0R
        CS_UD_Inertia_Y.LYO = "X=3;Y=10"
        CS_UD_Inertia_Y.Location = New System.Drawing.Point(120, 170)
        CS_UD_Inertia_Y.Margin = New System.Windows.Forms.Padding(5)
        CS_UD_Inertia_Y.Max = 99.0R
        CS_UD_Inertia_Y.Min = 1.0R
        CS_UD_Inertia_Y.Name = "CS_UD_Inertia_Y"
        CS_UD_Inertia_Y.OPS = ""
        CS_UD_Inertia_Y.Size = New System.Drawing.Size(60, 20)
        CS_UD_Inertia_Y.ST = "CS_UD_Inertia"
        CS_UD_Inertia_Y.Stellen = -1
        CS_UD_Inertia_Y.Steps = True
        CS_UD_Inertia_Y.SZ = New System.Drawing.Size(60, 20)
        CS_UD_Inertia_Y.TabIndex = 100
        CS_UD_Inertia_Y.TabStop = False
        CS_UD_Inertia_Y.Tag = ""
        CS_UD_Inertia_Y.Unit = Unit2.Prozent
        CS_UD_Inertia_Y.Visible = False
        '
        'CS_LBL_Steps_Rev
        '
        CS_LBL_Steps_Rev.CT = ""
        CS_LBL_Steps_Rev.Font = New System.Drawing.Font("Segoe UI", 12.0!, System.Drawing.FontStyle.Regular, System.Drawing.GraphicsUnit.Pixel)
        CS_LBL_Steps_Rev.LYO = "X=1;Y=7"
        CS_LBL_Steps_Rev.Location = New System.Drawing.Point(0, 110)
        CS_LBL_Steps_Rev.Name = "CS_LBL_Steps_Rev"
        CS_LBL_Steps_Rev.Size = New System.Drawing.Size(60, 20)
        CS_LBL_Steps_Rev.ST = "CS_UD_Steps_Rev"
        CS_LBL_Steps_Rev.SZ = New System.Drawing.Size(60, 20)
        CS_LBL_Steps_Rev.TabIndex = 100
        CS_LBL_Steps_Rev.Tag = ""
        CS_LBL_Steps_Rev.Text = "Schritte je Umdrehung:"
        CS_LBL_Steps_Rev.TextAlign = System.Drawing.ContentAlignment.TopRight
        CS_LBL_Steps_Rev.Visible = False
        '
        'CS_CHK_Invert_Y
        '
        CS_CHK_Invert_Y.BackColor = System.Drawing.Color.White
        CS_CHK_Invert_Y.CT = ""
        CS_CHK_Invert_Y.Def = False
        CS_CHK_Invert_Y.Font = New System.Drawing.Font("Segoe UI", 16.66667!, System.Drawing.FontStyle.Bold, System.Drawing.GraphicsUnit.Pixel)
        CS_CHK_Invert_Y.LYO = "X=3;Y=11;No_Text;ALIGN=C"
        CS_CHK_Invert_Y.Location = New System.Drawing.Point(120, 190)
        CS_CHK_Invert_Y.Margin = New System.Windows.Forms.Padding(4)
        CS_CHK_Invert_Y.Name = "CS_CHK_Invert_Y"
        CS_CHK_Invert_Y.Size = New System.Drawing.Size(60, 20)
        CS_CHK_Invert_Y.ST = "CS_CHK_Invert"
        CS_CHK_Invert_Y.SZ = New System.Drawing.Size(60, 20)
        CS_CHK_Invert_Y.TabIndex = 100
        CS_CHK_Invert_Y.TabStop = False
        CS_CHK_Invert_Y.Visible = False
        '
        'CS_LBL_Z_Axis
        '
        CS_LBL_Z_Axis.CT = ""
        CS_LBL_Z_Axis.Font = New System.Drawing.Font("Segoe UI", 12.0!, System.Drawing.FontStyle.Regular, System.Drawing.GraphicsUnit.Pixel)
        CS_LBL_Z_Axis.LYO = "X=4;Y=5"
        CS_LBL_Z_Axis.Location = New System.Drawing.Point(180, 70)
        CS_LBL_Z_Axis.Name = "CS_LBL_Z_Axis"
        CS_LBL_Z_Axis.Size = New System.Drawing.Size(60, 20)
        CS_LBL_Z_Axis.ST = "Z_Axis"
        CS_LBL_Z_Axis.SZ = New System.Drawing.Size(60, 20)
        CS_LBL_Z_Axis.TabIndex = 100
        CS_LBL_Z_Axis.Tag = ""
        CS_LBL_Z_Axis.Text = "Z-Achse:"
        CS_LBL_Z_Axis.TextAlign = System.Drawing.ContentAlignment.MiddleCenter
        CS_LBL_Z_Axis.Visible = False
        '
        'CS_UD_Inertia_X
        '
        CS_UD_Inertia_X.Auto = False
        CS_UD_Inertia_X.BackColor = System.Drawing.Color.White
        CS_UD_Inertia_X.CT = ""
        CS_UD_Inertia_X.Custom_Format = ""
        CS_UD_Inertia_X.Def = 85.0R
        CS_UD_Inertia_X.Inc = -1.0R
        CS_UD_Inertia_X.LYO = "X=2;Y=10"
        CS_UD_Inertia_X.Location = New System.Drawing.Point(60, 170)
        CS_UD_Inertia_X.Margin = New System.Windows.Forms.Padding(5)
        CS_UD_Inertia_X.Max = 99.0R
        CS_UD_Inertia_X.Min = 1.0R
        CS_UD_Inertia_X.Name = "CS_UD_Inertia_X"
        CS_UD_Inertia_X.OPS = ""
        CS_UD_Inertia_X.Size = New System.Drawing.Size(60, 20)
        CS_UD_Inertia_X.ST = "CS_UD_Inertia"
        CS_UD_Inertia_X.Stellen = -1
        CS_UD_Inertia_X.Steps = True
        CS_UD_Inertia_X.SZ = New System.Drawing.Size(60, 20)
        CS_UD_Inertia_X.TabIndex = 100
        CS_UD_Inertia_X.TabStop = False
        CS_UD_Inertia_X.Tag = ""
        CS_UD_Inertia_X.Unit = Unit2.Prozent
        CS_UD_Inertia_X.Visible = False
        '
        'CS_CHK_Invert_Z
        '
        CS_CHK_Invert_Z.BackColor = System.Drawing.Color.White
        CS_CHK_Invert_Z.CT = ""
        CS_CHK_Invert_Z.Def = False
        CS_CHK_Invert_Z.Font = New System.Drawing.Font("Segoe UI", 16.66667!, System.Drawing.FontStyle.Bold, System.Drawing.GraphicsUnit.Pixel)
        CS_CHK_Invert_Z.LYO = "X=4;Y=11;No_Text;ALIGN=C"
        CS_CHK_Invert_Z.Location = New System.Drawing.Point(180, 190)
        CS_CHK_Invert_Z.Margin = New System.Windows.Forms.Padding(4)
        CS_CHK_Invert_Z.Name = "CS_CHK_Invert_Z"
        CS_CHK_Invert_Z.Size = New System.Drawing.Size(60, 20)
        CS_CHK_Invert_Z.ST = "CS_CHK_Invert"
        CS_CHK_Invert_Z.SZ = New System.Drawing.Size(60, 20)
        CS_CHK_Invert_Z.TabIndex = 100
        CS_CHK_Invert_Z.TabStop = False
        CS_CHK_Invert_Z.Visible = False
        '
        'LptPanel
        '
        LptPanel.BackColor = System.Drawing.Color.White
        LptPanel.Controls.Add(CS_LBL_Pin_17)
        LptPanel.Controls.Add(CS_LBL_Pin_16)
        LptPanel.Controls.Add(CS_LBL_Pin_14)
        LptPanel.Controls.Add(CS_LBL_Pin_9)
        LptPanel.Controls.Add(CS_LBL_Pin_8)
        LptPanel.Controls.Add(CS_LBL_Pin_7)
        LptPanel.Controls.Add(CS_LBL_Pin_6)
        LptPanel.Controls.Add(CS_LBL_Pin_5)
        LptPanel.Controls.Add(CS_LBL_Pin_4)
        LptPanel.Controls.Add(CS_LBL_Pin_3)
        LptPanel.Controls.Add(CS_LBL_Pin_2)
        LptPanel.Controls.Add(CS_LBL_Pin_1)
        LptPanel.Controls.Add(CS_LST_Pin_17)
        LptPanel.Controls.Add(CS_LST_Pin_16)
        LptPanel.Controls.Add(CS_LST_Pin_14)
        LptPanel.Controls.Add(CS_LST_Pin_9)
        LptPanel.Controls.Add(CS_LST_Pin_8)
        LptPanel.Controls.Add(CS_LST_Pin_7)
        LptPanel.Controls.Add(CS_LST_Pin_6)
        LptPanel.Controls.Add(CS_LST_Pin_5)
        LptPanel.Controls.Add(CS_LST_Pin_4)
        LptPanel.Controls.Add(CS_LST_Pin_3)
        LptPanel.Controls.Add(CS_LST_Pin_2)
        LptPanel.Controls.Add(CS_LST_Pin_1)
        LptPanel.LYO = "X=6;Y=1;H=19"
        LptPanel.Location = New System.Drawing.Point(568, 128)
        LptPanel.Name = "CS_pnl_LPT"
        LptPanel.Size = New System.Drawing.Size(244, 123)
        LptPanel.TabIndex = 100
        LptPanel.Visible = False
        '
        'CS_LBL_Pin_17
        '
        CS_LBL_Pin_17.CT = ""
        CS_LBL_Pin_17.Font = New System.Drawing.Font("Segoe UI", 12.0!, System.Drawing.FontStyle.Regular, System.Drawing.GraphicsUnit.Pixel)
        CS_LBL_Pin_17.LYO = "X=4;Y=6"
        CS_LBL_Pin_17.Location = New System.Drawing.Point(120, 100)
        CS_LBL_Pin_17.Name = "CS_LBL_Pin_17"
        CS_LBL_Pin_17.Size = New System.Drawing.Size(60, 20)
        CS_LBL_Pin_17.ST = "CS_LST_Pin_17"
        CS_LBL_Pin_17.SZ = New System.Drawing.Size(60, 20)
        CS_LBL_Pin_17.TabIndex = 100
        CS_LBL_Pin_17.Tag = ""
        CS_LBL_Pin_17.Text = "Pin 17:"
        CS_LBL_Pin_17.TextAlign = System.Drawing.ContentAlignment.TopRight
        CS_LBL_Pin_17.Visible = False
        '
        'CS_LBL_Pin_16
        '
        CS_LBL_Pin_16.CT = ""
        CS_LBL_Pin_16.Font = New System.Drawing.Font("Segoe UI", 12.0!, System.Drawing.FontStyle.Regular, System.Drawing.GraphicsUnit.Pixel)
        CS_LBL_Pin_16.LYO = "X=4;Y=5"
        CS_LBL_Pin_16.Location = New System.Drawing.Point(120, 80)
        CS_LBL_Pin_16.Name = "CS_LBL_Pin_16"
        CS_LBL_Pin_16.Size = New System.Drawing.Size(60, 20)
        CS_LBL_Pin_16.ST = "CS_LST_Pin_16"
        CS_LBL_Pin_16.SZ = New System.Drawing.Size(60, 20)
        CS_LBL_Pin_16.TabIndex = 100
        CS_LBL_Pin_16.Tag = ""
        CS_LBL_Pin_16.Text = "Pin 16:"
        CS_LBL_Pin_16.TextAlign = System.Drawing.ContentAlignment.TopRight
        CS_LBL_Pin_16.Visible = False
        '
        'CS_LBL_Pin_14
        '
        CS_LBL_Pin_14.CT = ""
        CS_LBL_Pin_14.Font = New System.Drawing.Font("Segoe UI", 12.0!, System.Drawing.FontStyle.Regular, System.Drawing.GraphicsUnit.Pixel)
        CS_LBL_Pin_14.LYO = "X=4;Y=4"
        CS_LBL_Pin_14.Location = New System.Drawing.Point(120, 60)
        CS_LBL_Pin_14.Name = "CS_LBL_Pin_14"
        CS_LBL_Pin_14.Size = New System.Drawing.Size(60, 20)
        CS_LBL_Pin_14.ST = "CS_LST_Pin_14"
        CS_LBL_Pin_14.SZ = New System.Drawing.Size(60, 20)
        CS_LBL_Pin_14.TabIndex = 100
        CS_LBL_Pin_14.Tag = ""
        CS_LBL_Pin_14.Text = "Pin 14:"
        CS_LBL_Pin_14.TextAlign = System.Drawing.ContentAlignment.TopRight
        CS_LBL_Pin_14.Visible = False
        '
        'CS_LBL_Pin_9
        '
        CS_LBL_Pin_9.CT = ""
        CS_LBL_Pin_9.Font = New System.Drawing.Font("Segoe UI", 12.0!, System.Drawing.FontStyle.Regular, System.Drawing.GraphicsUnit.Pixel)
        CS_LBL_Pin_9.LYO = "X=4;Y=3"
        CS_LBL_Pin_9.Location = New System.Drawing.Point(120, 40)
        CS_LBL_Pin_9.Name = "CS_LBL_Pin_9"
        CS_LBL_Pin_9.Size = New System.Drawing.Size(60, 20)
        CS_LBL_Pin_9.ST = "CS_LST_Pin_9"
        CS_LBL_Pin_9.SZ = New System.Drawing.Size(60, 20)
        CS_LBL_Pin_9.TabIndex = 100
        CS_LBL_Pin_9.Tag = ""
        CS_LBL_Pin_9.Text = "Pin 9:"
        CS_LBL_Pin_9.TextAlign = System.Drawing.ContentAlignment.TopRight
        CS_LBL_Pin_9.Visible = False
        '
        'CS_LBL_Pin_8
        '
        CS_LBL_Pin_8.CT = ""
        CS_LBL_Pin_8.Font = New System.Drawing.Font("Segoe UI", 12.0!, System.Drawing.FontStyle.Regular, System.Drawing.GraphicsUnit.Pixel)
        CS_LBL_Pin_8.LYO = "X=4;Y=2"
        CS_LBL_Pin_8.Location = New System.Drawing.Point(120, 20)
        CS_LBL_Pin_8.Name = "CS_LBL_Pin_8"
        CS_LBL_Pin_8.Size = New System.Drawing.Size(60, 20)
        CS_LBL_Pin_8.ST = "CS_LST_Pin_8"
        CS_LBL_Pin_8.SZ = New System.Drawing.Size(60, 20)
        CS_LBL_Pin_8.TabIndex = 100
        CS_LBL_Pin_8.Tag = ""
        CS_LBL_Pin_8.Text = "Pin 8:"
        CS_LBL_Pin_8.TextAlign = System.Drawing.ContentAlignment.TopRight
        CS_LBL_Pin_8.Visible = False
        '
        'CS_LBL_Pin_7
        '
        CS_LBL_Pin_7.CT = ""
        CS_LBL_Pin_7.Font = New System.Drawing.Font("Segoe UI", 12.0!, System.Drawing.FontStyle.Regular, System.Drawing.GraphicsUnit.Pixel)
        CS_LBL_Pin_7.LYO = "X=4;Y=1"
        CS_LBL_Pin_7.Location = New System.Drawing.Point(120, 0)
        CS_LBL_Pin_7.Name = "CS_LBL_Pin_7"
        CS_LBL_Pin_7.Size = New System.Drawing.Size(60, 20)
        CS_LBL_Pin_7.ST = "CS_LST_Pin_7"
        CS_LBL_Pin_7.SZ = New System.Drawing.Size(60, 20)
        CS_LBL_Pin_7.TabIndex = 100
        CS_LBL_Pin_7.Tag = ""
        CS_LBL_Pin_7.Text = "Pin 7:"
        CS_LBL_Pin_7.TextAlign = System.Drawing.ContentAlignment.TopRight
        CS_LBL_Pin_7.Visible = False
        '
        'CS_LBL_Pin_6
        '
        CS_LBL_Pin_6.CT = ""
        CS_LBL_Pin_6.Font = New System.Drawing.Font("Segoe UI", 12.0!, System.Drawing.FontStyle.Regular, System.Drawing.GraphicsUnit.Pixel)
        CS_LBL_Pin_6.LYO = "X=1;Y=6"
        CS_LBL_Pin_6.Location = New System.Drawing.Point(0, 100)
        CS_LBL_Pin_6.Name = "CS_LBL_Pin_6"
        CS_LBL_Pin_6.Size = New System.Drawing.Size(60, 20)
        CS_LBL_Pin_6.ST = "CS_LST_Pin_6"
        CS_LBL_Pin_6.SZ = New System.Drawing.Size(60, 20)
        CS_LBL_Pin_6.TabIndex = 100
        CS_LBL_Pin_6.Tag = ""
        CS_LBL_Pin_6.Text = "Pin 6:"
        CS_LBL_Pin_6.TextAlign = System.Drawing.ContentAlignment.TopRight
        CS_LBL_Pin_6.Visible = False
        '
        'CS_LBL_Pin_5
        '
        CS_LBL_Pin_5.CT = ""
        CS_LBL_Pin_5.Font = New System.Drawing.Font("Segoe UI", 12.0!, System.Drawing.FontStyle.Regular, System.Drawing.GraphicsUnit.Pixel)
        CS_LBL_Pin_5.LYO = "X=1;Y=5"
        CS_LBL_Pin_5.Location = New System.Drawing.Point(0, 80)
        CS_LBL_Pin_5.Name = "CS_LBL_Pin_5"
        CS_LBL_Pin_5.Size = New System.Drawing.Size(60, 20)
        CS_LBL_Pin_5.ST = "CS_LST_Pin_5"
        CS_LBL_Pin_5.SZ = New System.Drawing.Size(60, 20)
        CS_LBL_Pin_5.TabIndex = 100
        CS_LBL_Pin_5.Tag = ""
        CS_LBL_Pin_5.Text = "Pin 5:"
        CS_LBL_Pin_5.TextAlign = System.Drawing.ContentAlignment.TopRight
        CS_LBL_Pin_5.Visible = False
        '
        'CS_LBL_Pin_4
        '
        CS_LBL_Pin_4.CT = ""
        CS_LBL_Pin_4.Font = New System.Drawing.Font("Segoe UI", 12.0!, System.Drawing.FontStyle.Regular, System.Drawing.GraphicsUnit.Pixel)
        CS_LBL_Pin_4.LYO = "X=1;Y=4"
        CS_LBL_Pin_4.Location = New System.Drawing.Point(0, 60)
        CS_LBL_Pin_4.Name = "CS_LBL_Pin_4"
        CS_LBL_Pin_4.Size = New System.Drawing.Size(60, 20)
        CS_LBL_Pin_4.ST = "CS_LST_Pin_4"
        CS_LBL_Pin_4.SZ = New System.Drawing.Size(60, 20)
        CS_LBL_Pin_4.TabIndex = 100
        CS_LBL_Pin_4.Tag = ""
        CS_LBL_Pin_4.Text = "Pin 4:"
        CS_LBL_Pin_4.TextAlign = System.Drawing.ContentAlignment.TopRight
        CS_LBL_Pin_4.Visible = False
        '
        'CS_LBL_Pin_3
        '
        CS_LBL_Pin_3.CT = ""
        CS_LBL_Pin_3.Font = New System.Drawing.Font("Segoe UI", 12.0!, System.Drawing.FontStyle.Regular, System.Drawing.GraphicsUnit.Pixel)
        CS_LBL_Pin_3.LYO = "X=1;Y=3"
        CS_LBL_Pin_3.Location = New System.Drawing.Point(0, 40)
        CS_LBL_Pin_3.Name = "CS_LBL_Pin_3"
        CS_LBL_Pin_3.Size = New System.Drawing.Size(60, 20)
        CS_LBL_Pin_3.ST = "CS_LST_Pin_3"
        CS_LBL_Pin_3.SZ = New System.Drawing.Size(60, 20)
        CS_LBL_Pin_3.TabIndex = 100
        CS_LBL_Pin_3.Tag = ""
        CS_LBL_Pin_3.Text = "Pin 3:"
        CS_LBL_Pin_3.TextAlign = System.Drawing.ContentAlignment.TopRight
        CS_LBL_Pin_3.Visible = False
        '
        'CS_LBL_Pin_2
        '
        CS_LBL_Pin_2.CT = ""
        CS_LBL_Pin_2.Font = New System.Drawing.Font("Segoe UI", 12.0!, System.Drawing.FontStyle.Regular, System.Drawing.GraphicsUnit.Pixel)
        CS_LBL_Pin_2.LYO = "X=1;Y=2"
        CS_LBL_Pin_2.Location = New System.Drawing.Point(0, 20)
        CS_LBL_Pin_2.Name = "CS_LBL_Pin_2"
        CS_LBL_Pin_2.Size = New System.Drawing.Size(60, 20)
        CS_LBL_Pin_2.ST = "CS_LST_Pin_2"
        CS_LBL_Pin_2.SZ = New System.Drawing.Size(60, 20)
        CS_LBL_Pin_2.TabIndex = 100
        CS_LBL_Pin_2.Tag = ""
        CS_LBL_Pin_2.Text = "Pin 2:"
        CS_LBL_Pin_2.TextAlign = System.Drawing.ContentAlignment.TopRight
        CS_LBL_Pin_2.Visible = False
        '
        'CS_LBL_Pin_1
        '
        CS_LBL_Pin_1.CT = ""
        CS_LBL_Pin_1.Font = New System.Drawing.Font("Segoe UI", 12.0!, System.Drawing.FontStyle.Regular, System.Drawing.GraphicsUnit.Pixel)
        CS_LBL_Pin_1.LYO = "X=1;Y=1"
        CS_LBL_Pin_1.Location = New System.Drawing.Point(0, 0)
        CS_LBL_Pin_1.Name = "CS_LBL_Pin_1"
        CS_LBL_Pin_1.Size = New System.Drawing.Size(60, 20)
        CS_LBL_Pin_1.ST = "CS_LST_Pin_1"
        CS_LBL_Pin_1.SZ = New System.Drawing.Size(60, 20)
        CS_LBL_Pin_1.TabIndex = 100
        CS_LBL_Pin_1.Tag = ""
        CS_LBL_Pin_1.Text = "Pin 1:"
        CS_LBL_Pin_1.TextAlign = System.Drawing.ContentAlignment.TopRight
        CS_LBL_Pin_1.Visible = False
        '
        'CS_LST_Pin_17
        '
        CS_LST_Pin_17.BackColor = System.Drawing.Color.White
        CS_LST_Pin_17.CT = "LPT Pin"
        CS_LST_Pin_17.Font = New System.Drawing.Font("Segoe UI", 12.0!, System.Drawing.FontStyle.Regular, System.Drawing.GraphicsUnit.Pixel)
        CS_LST_Pin_17.Items = ""
        CS_LST_Pin_17.LYO = "X=5;Y=6"
        CS_LST_Pin_17.Location = New System.Drawing.Point(180, 100)
        CS_LST_Pin_17.Margin = New System.Windows.Forms.Padding(5)
        CS_LST_Pin_17.Name = "CS_LST_Pin_17"
        CS_LST_Pin_17.Size = New System.Drawing.Size(60, 20)
        CS_LST_Pin_17.ST = "CS_LST_Pin_17"
        CS_LST_Pin_17.SZ = New System.Drawing.Size(60, 20)
        CS_LST_Pin_17.TabIndex = 100
        CS_LST_Pin_17.TabStop = False
        CS_LST_Pin_17.Tag = ""
        CS_LST_Pin_17.Typ = DataDialogType.LPT
        CS_LST_Pin_17.Visible = False
        '
        'CS_LST_Pin_16
        '
        CS_LST_Pin_16.BackColor = System.Drawing.Color.White
        CS_LST_Pin_16.CT = "LPT Pin"
        CS_LST_Pin_16.Font = New System.Drawing.Font("Segoe UI", 12.0!, System.Drawing.FontStyle.Regular, System.Drawing.GraphicsUnit.Pixel)
        CS_LST_Pin_16.Items = ""
        CS_LST_Pin_16.LYO = "X=5;Y=5"
        CS_LST_Pin_16.Location = New System.Drawing.Point(180, 80)
        CS_LST_Pin_16.Margin = New System.Windows.Forms.Padding(5)
        CS_LST_Pin_16.Name = "CS_LST_Pin_16"
        CS_LST_Pin_16.Size = New System.Drawing.Size(60, 20)
        CS_LST_Pin_16.ST = "CS_LST_Pin_16"
        CS_LST_Pin_16.SZ = New System.Drawing.Size(60, 20)
        CS_LST_Pin_16.TabIndex = 100
        CS_LST_Pin_16.TabStop = False
        CS_LST_Pin_16.Tag = ""
        CS_LST_Pin_16.Typ = DataDialogType.LPT
        CS_LST_Pin_16.Visible = False
        '
        'CS_LST_Pin_14
        '
        CS_LST_Pin_14.BackColor = System.Drawing.Color.White
        CS_LST_Pin_14.CT = "LPT Pin"
        CS_LST_Pin_14.Font = New System.Drawing.Font("Segoe UI", 12.0!, System.Drawing.FontStyle.Regular, System.Drawing.GraphicsUnit.Pixel)
        CS_LST_Pin_14.Items = ""
        CS_LST_Pin_14.LYO = "X=5;Y=4"
        CS_LST_Pin_14.Location = New System.Drawing.Point(180, 60)
        CS_LST_Pin_14.Margin = New System.Windows.Forms.Padding(5)
        CS_LST_Pin_14.Name = "CS_LST_Pin_14"
        CS_LST_Pin_14.Size = New System.Drawing.Size(60, 20)
        CS_LST_Pin_14.ST = "CS_LST_Pin_14"
        CS_LST_Pin_14.SZ = New System.Drawing.Size(60, 20)
        CS_LST_Pin_14.TabIndex = 100
        CS_LST_Pin_14.TabStop = False
        CS_LST_Pin_14.Tag = ""
        CS_LST_Pin_14.Typ = DataDialogType.LPT
        CS_LST_Pin_14.Visible = False
        '
        'CS_LST_Pin_9
        '
        CS_LST_Pin_9.BackColor = System.Drawing.Color.White
        CS_LST_Pin_9.CT = "LPT Pin"
        CS_LST_Pin_9.Font = New System.Drawing.Font("Segoe UI", 12.0!, System.Drawing.FontStyle.Regular, System.Drawing.GraphicsUnit.Pixel)
        CS_LST_Pin_9.Items = ""
        CS_LST_Pin_9.LYO = "X=5;Y=3"
        CS_LST_Pin_9.Location = New System.Drawing.Point(180, 40)
        CS_LST_Pin_9.Margin = New System.Windows.Forms.Padding(5)
        CS_LST_Pin_9.Name = "CS_LST_Pin_9"
        CS_LST_Pin_9.Size = New System.Drawing.Size(60, 20)
        CS_LST_Pin_9.ST = "CS_LST_Pin_9"
        CS_LST_Pin_9.SZ = New System.Drawing.Size(60, 20)
        CS_LST_Pin_9.TabIndex = 100
        CS_LST_Pin_9.TabStop = False
        CS_LST_Pin_9.Tag = ""
        CS_LST_Pin_9.Typ = DataDialogType.LPT
        CS_LST_Pin_9.Visible = False
        '
        'CS_LST_Pin_8
        '
        CS_LST_Pin_8.BackColor = System.Drawing.Color.White
        CS_LST_Pin_8.CT = "LPT Pin"
        CS_LST_Pin_8.Font = New System.Drawing.Font("Segoe UI", 12.0!, System.Drawing.FontStyle.Regular, System.Drawing.GraphicsUnit.Pixel)
        CS_LST_Pin_8.Items = ""
        CS_LST_Pin_8.LYO = "X=5;Y=2"
        CS_LST_Pin_8.Location = New System.Drawing.Point(180, 20)
        CS_LST_Pin_8.Margin = New System.Windows.Forms.Padding(5)
        CS_LST_Pin_8.Name = "CS_LST_Pin_8"
        CS_LST_Pin_8.Size = New System.Drawing.Size(60, 20)
        CS_LST_Pin_8.ST = "CS_LST_Pin_8"
        CS_LST_Pin_8.SZ = New System.Drawing.Size(60, 20)
        CS_LST_Pin_8.TabIndex = 100
        CS_LST_Pin_8.TabStop = False
        CS_LST_Pin_8.Tag = ""
        CS_LST_Pin_8.Typ = DataDialogType.LPT
        CS_LST_Pin_8.Visible = False
        '
        'CS_LST_Pin_7
        '
        CS_LST_Pin_7.BackColor = System.Drawing.Color.White
        CS_LST_Pin_7.CT = "LPT Pin"
        CS_LST_Pin_7.Font = New System.Drawing.Font("Segoe UI", 12.0!, System.Drawing.FontStyle.Regular, System.Drawing.GraphicsUnit.Pixel)
        CS_LST_Pin_7.Items = ""
        CS_LST_Pin_7.LYO = "X=5;Y=1"
        CS_LST_Pin_7.Location = New System.Drawing.Point(180, 0)
        CS_LST_Pin_7.Margin = New System.Windows.Forms.Padding(5)
        CS_LST_Pin_7.Name = "CS_LST_Pin_7"
        CS_LST_Pin_7.Size = New System.Drawing.Size(60, 20)
        CS_LST_Pin_7.ST = "CS_LST_Pin_7"
        CS_LST_Pin_7.SZ = New System.Drawing.Size(60, 20)
        CS_LST_Pin_7.TabIndex = 100
        CS_LST_Pin_7.TabStop = False
        CS_LST_Pin_7.Tag = ""
        CS_LST_Pin_7.Typ = DataDialogType.LPT
        CS_LST_Pin_7.Visible = False
        '
        'CS_LST_Pin_6
        '
        CS_LST_Pin_6.BackColor = System.Drawing.Color.White
        CS_LST_Pin_6.CT = "LPT Pin"
        CS_LST_Pin_6.Font = New System.Drawing.Font("Segoe UI", 12.0!, System.Drawing.FontStyle.Regular, System.Drawing.GraphicsUnit.Pixel)
        CS_LST_Pin_6.Items = ""
        CS_LST_Pin_6.LYO = "X=2;Y=6"
        CS_LST_Pin_6.Location = New System.Drawing.Point(60, 100)
        CS_LST_Pin_6.Margin = New System.Windows.Forms.Padding(5)
        CS_LST_Pin_6.Name = "CS_LST_Pin_6"
        CS_LST_Pin_6.Size = New System.Drawing.Size(60, 20)
        CS_LST_Pin_6.ST = "CS_LST_Pin_6"
        CS_LST_Pin_6.SZ = New System.Drawing.Size(60, 20)
        CS_LST_Pin_6.TabIndex = 100
        CS_LST_Pin_6.TabStop = False
        CS_LST_Pin_6.Tag = ""
        CS_LST_Pin_6.Typ = DataDialogType.LPT
        CS_LST_Pin_6.Visible = False
        '
        'CS_LST_Pin_5
        '
        CS_LST_Pin_5.BackColor = System.Drawing.Color.White
        CS_LST_Pin_5.CT = "LPT Pin"
        CS_LST_Pin_5.Font = New System.Drawing.Font("Segoe UI", 12.0!, System.Drawing.FontStyle.Regular, System.Drawing.GraphicsUnit.Pixel)
        CS_LST_Pin_5.Items = ""
        CS_LST_Pin_5.LYO = "X=2;Y=5"
        CS_LST_Pin_5.Location = New System.Drawing.Point(60, 80)
        CS_LST_Pin_5.Margin = New System.Windows.Forms.Padding(5)
        CS_LST_Pin_5.Name = "CS_LST_Pin_5"
        CS_LST_Pin_5.Size = New System.Drawing.Size(60, 20)
        CS_LST_Pin_5.ST = "CS_LST_Pin_5"
        CS_LST_Pin_5.SZ = New System.Drawing.Size(60, 20)
        CS_LST_Pin_5.TabIndex = 100
        CS_LST_Pin_5.TabStop = False
        CS_LST_Pin_5.Tag = ""
        CS_LST_Pin_5.Typ = DataDialogType.LPT
        CS_LST_Pin_5.Visible = False
        '
        'CS_LST_Pin_4
        '
        CS_LST_Pin_4.BackColor = System.Drawing.Color.White
        CS_LST_Pin_4.CT = "LPT Pin"
        CS_LST_Pin_4.Font = New System.Drawing.Font("Segoe UI", 12.0!, System.Drawing.FontStyle.Regular, System.Drawing.GraphicsUnit.Pixel)
        CS_LST_Pin_4.Items = ""
        CS_LST_Pin_4.LYO = "X=2;Y=4"
        CS_LST_Pin_4.Location = New System.Drawing.Point(60, 60)
        CS_LST_Pin_4.Margin = New System.Windows.Forms.Padding(5)
        CS_LST_Pin_4.Name = "CS_LST_Pin_4"
        CS_LST_Pin_4.Size = New System.Drawing.Size(60, 20)
        CS_LST_Pin_4.ST = "CS_LST_Pin_4"
        CS_LST_Pin_4.SZ = New System.Drawing.Size(60, 20)
        CS_LST_Pin_4.TabIndex = 100
        CS_LST_Pin_4.TabStop = False
        CS_LST_Pin_4.Tag = ""
        CS_LST_Pin_4.Typ = DataDialogType.LPT
        CS_LST_Pin_4.Visible = False
        '
        'CS_LST_Pin_3
        '
        CS_LST_Pin_3.BackColor = System.Drawing.Color.White
        CS_LST_Pin_3.CT = "LPT Pin"
        CS_LST_Pin_3.Font = New System.Drawing.Font("Segoe UI", 12.0!, System.Drawing.FontStyle.Regular, System.Drawing.GraphicsUnit.Pixel)
        CS_LST_Pin_3.Items = ""
        CS_LST_Pin_3.LYO = "X=2;Y=3"
        CS_LST_Pin_3.Location = New System.Drawing.Point(60, 40)
        CS_LST_Pin_3.Margin = New System.Windows.Forms.Padding(5)
        CS_LST_Pin_3.Name = "CS_LST_Pin_3"
        CS_LST_Pin_3.Size = New System.Drawing.Size(60, 20)
        CS_LST_Pin_3.ST = "CS_LST_Pin_3"
        CS_LST_Pin_3.SZ = New System.Drawing.Size(60, 20)
        CS_LST_Pin_3.TabIndex = 100
        CS_LST_Pin_3.TabStop = False
        CS_LST_Pin_3.Tag = ""
        CS_LST_Pin_3.Typ = DataDialogType.LPT
        CS_LST_Pin_3.Visible = False
        '
        'CS_LST_Pin_2
        '
        CS_LST_Pin_2.BackColor = System.Drawing.Color.White
        CS_LST_Pin_2.CT = "LPT Pin"
        CS_LST_Pin_2.Font = New System.Drawing.Font("Segoe UI", 12.0!, System.Drawing.FontStyle.Regular, System.Drawing.GraphicsUnit.Pixel)
        CS_LST_Pin_2.Items = ""
        CS_LST_Pin_2.LYO = "X=2;Y=2"
        CS_LST_Pin_2.Location = New System.Drawing.Point(60, 20)
        CS_LST_Pin_2.Margin = New System.Windows.Forms.Padding(5)
        CS_LST_Pin_2.Name = "CS_LST_Pin_2"
        CS_LST_Pin_2.Size = New System.Drawing.Size(60, 20)
        CS_LST_Pin_2.ST = "CS_LST_Pin_2"
        CS_LST_Pin_2.SZ = New System.Drawing.Size(60, 20)
        CS_LST_Pin_2.TabIndex = 100
        CS_LST_Pin_2.TabStop = False
        CS_LST_Pin_2.Tag = ""
        CS_LST_Pin_2.Typ = DataDialogType.LPT
        CS_LST_Pin_2.Visible = False
        '
        'CS_LST_Pin_1
        '
        CS_LST_Pin_1.BackColor = System.Drawing.Color.White
        CS_LST_Pin_1.CT = "LPT Pin"
        CS_LST_Pin_1.Font = New System.Drawing.Font("Segoe UI", 12.0!, System.Drawing.FontStyle.Regular, System.Drawing.GraphicsUnit.Pixel)
        CS_LST_Pin_1.Items = ""
        CS_LST_Pin_1.LYO = "X=2;Y=1"
        CS_LST_Pin_1.Location = New System.Drawing.Point(60, 0)
        CS_LST_Pin_1.Margin = New System.Windows.Forms.Padding(5)
        CS_LST_Pin_1.Name = "CS_LST_Pin_1"
        CS_LST_Pin_1.Size = New System.Drawing.Size(60, 20)
        CS_LST_Pin_1.ST = "CS_LST_Pin_1"
        CS_LST_Pin_1.SZ = New System.Drawing.Size(60, 20)
        CS_LST_Pin_1.TabIndex = 100
        CS_LST_Pin_1.TabStop = False
        CS_LST_Pin_1.Tag = ""
        CS_LST_Pin_1.Typ = DataDialogType.LPT
        CS_LST_Pin_1.Visible = False
        '
        'CS_PNL_Tastblock
        '
        CS_PNL_Tastblock.BackColor = System.Drawing.Color.White
    End Sub

End Class
End Namespace
