Namespace Calleza
Partial Class CncSettingsDialog
    Inherits DialogBase

    'Hinweis: Die folgende Prozedur ist für den Windows Form-Designer erforderlich.
    'Das Bearbeiten ist mit dem Windows Form-Designer möglich.  
    'Das Bearbeiten mit dem Code-Editor ist nicht möglich.
    <System.Diagnostics.DebuggerStepThrough()>
    Private Sub InitializeComponentPart3()
        '
        'CS_CHK_GP_Singleaxis
        '
        Me.CS_CHK_GP_Singleaxis.Size = New System.Drawing.Size(60, 20)
        Me.CS_CHK_GP_Singleaxis.ST = "CS_CHK_GP_Singleaxis"
        Me.CS_CHK_GP_Singleaxis.SZ = New System.Drawing.Size(60, 20)
        Me.CS_CHK_GP_Singleaxis.TabIndex = 100
        Me.CS_CHK_GP_Singleaxis.TabStop = False
        Me.CS_CHK_GP_Singleaxis.Visible = False
        '
        'CS_UD_GP_F2
        '
        Me.CS_UD_GP_F2.Auto = False
        Me.CS_UD_GP_F2.BackColor = System.Drawing.Color.White
        Me.CS_UD_GP_F2.CT = ""
        Me.CS_UD_GP_F2.Custom_Format = ""
        Me.CS_UD_GP_F2.Def = 100.0R
        Me.CS_UD_GP_F2.Inc = -1.0R
        Me.CS_UD_GP_F2.LYO = "X=2;Y=3"
        Me.CS_UD_GP_F2.Location = New System.Drawing.Point(60, 40)
        Me.CS_UD_GP_F2.Margin = New System.Windows.Forms.Padding(5)
        Me.CS_UD_GP_F2.Max = 100.0R
        Me.CS_UD_GP_F2.Min = 0.1R
        Me.CS_UD_GP_F2.Name = "CS_UD_GP_F2"
        Me.CS_UD_GP_F2.OPS = ""
        Me.CS_UD_GP_F2.Size = New System.Drawing.Size(60, 20)
        Me.CS_UD_GP_F2.ST = "CS_UD_GP_F2"
        Me.CS_UD_GP_F2.Stellen = -1
        Me.CS_UD_GP_F2.Steps = True
        Me.CS_UD_GP_F2.SZ = New System.Drawing.Size(60, 20)
        Me.CS_UD_GP_F2.TabIndex = 100
        Me.CS_UD_GP_F2.TabStop = False
        Me.CS_UD_GP_F2.Tag = ""
        Me.CS_UD_GP_F2.Unit = Calleza.Unit2.Prozent
        Me.CS_UD_GP_F2.Visible = False
        '
        'CS_UD_GP_F1
        '
        Me.CS_UD_GP_F1.Auto = False
        Me.CS_UD_GP_F1.BackColor = System.Drawing.Color.White
        Me.CS_UD_GP_F1.CT = ""
        Me.CS_UD_GP_F1.Custom_Format = ""
        Me.CS_UD_GP_F1.Def = 2.0R
        Me.CS_UD_GP_F1.Inc = -1.0R
        Me.CS_UD_GP_F1.LYO = "X=2;Y=2"
        Me.CS_UD_GP_F1.Location = New System.Drawing.Point(60, 20)
        Me.CS_UD_GP_F1.Margin = New System.Windows.Forms.Padding(5)
        Me.CS_UD_GP_F1.Max = 100.0R
        Me.CS_UD_GP_F1.Min = 0.1R
        Me.CS_UD_GP_F1.Name = "CS_UD_GP_F1"
        Me.CS_UD_GP_F1.OPS = ""
        Me.CS_UD_GP_F1.Size = New System.Drawing.Size(60, 20)
        Me.CS_UD_GP_F1.ST = "CS_UD_GP_F1"
        Me.CS_UD_GP_F1.Stellen = -1
        Me.CS_UD_GP_F1.Steps = True
        Me.CS_UD_GP_F1.SZ = New System.Drawing.Size(60, 20)
        Me.CS_UD_GP_F1.TabIndex = 100
        Me.CS_UD_GP_F1.TabStop = False
        Me.CS_UD_GP_F1.Tag = ""
        Me.CS_UD_GP_F1.Unit = Calleza.Unit2.Prozent
        Me.CS_UD_GP_F1.Visible = False
        '
        'CS_CHK_GP_ENA
        '
        Me.CS_CHK_GP_ENA.BackColor = System.Drawing.Color.White
        Me.CS_CHK_GP_ENA.CT = "Gamepad"
        Me.CS_CHK_GP_ENA.Def = False
        Me.CS_CHK_GP_ENA.Font = New System.Drawing.Font("Arial", 9.0!, System.Drawing.FontStyle.Bold, System.Drawing.GraphicsUnit.Point, CType(0, Byte))
        Me.CS_CHK_GP_ENA.LYO = "X=1;Y=1;L=2;Align=L"
        Me.CS_CHK_GP_ENA.Location = New System.Drawing.Point(0, 0)
        Me.CS_CHK_GP_ENA.Margin = New System.Windows.Forms.Padding(4)
        Me.CS_CHK_GP_ENA.Name = "CS_CHK_GP_ENA"
        Me.CS_CHK_GP_ENA.Size = New System.Drawing.Size(60, 20)
        Me.CS_CHK_GP_ENA.ST = "CS_CHK_GP_ENA"
        Me.CS_CHK_GP_ENA.SZ = New System.Drawing.Size(60, 20)
        Me.CS_CHK_GP_ENA.TabIndex = 100
        Me.CS_CHK_GP_ENA.TabStop = False
        Me.CS_CHK_GP_ENA.Visible = False
        '
        'CS_LBL_Begrenzung_Z
        '
        Me.CS_LBL_Begrenzung_Z.CT = ""
        Me.CS_LBL_Begrenzung_Z.Font = New System.Drawing.Font("Segoe UI", 12.0!, System.Drawing.FontStyle.Regular, System.Drawing.GraphicsUnit.Pixel)
        Me.CS_LBL_Begrenzung_Z.LYO = "X=1;Y=13"
        Me.CS_LBL_Begrenzung_Z.Location = New System.Drawing.Point(0, 230)
        Me.CS_LBL_Begrenzung_Z.Name = "CS_LBL_Begrenzung_Z"
        Me.CS_LBL_Begrenzung_Z.Size = New System.Drawing.Size(60, 20)
        Me.CS_LBL_Begrenzung_Z.ST = "CS_UD_Begrenzung_Z"
        Me.CS_LBL_Begrenzung_Z.SZ = New System.Drawing.Size(60, 20)
        Me.CS_LBL_Begrenzung_Z.TabIndex = 100
        Me.CS_LBL_Begrenzung_Z.Tag = ""
        Me.CS_LBL_Begrenzung_Z.Text = "Verfahrweg Z:"
        Me.CS_LBL_Begrenzung_Z.TextAlign = System.Drawing.ContentAlignment.TopRight
        Me.CS_LBL_Begrenzung_Z.Visible = False
        '
        'CS_LBL_Begrenzung_Y
        '
        Me.CS_LBL_Begrenzung_Y.CT = ""
        Me.CS_LBL_Begrenzung_Y.Font = New System.Drawing.Font("Segoe UI", 12.0!, System.Drawing.FontStyle.Regular, System.Drawing.GraphicsUnit.Pixel)
        Me.CS_LBL_Begrenzung_Y.LYO = "X=1;Y=12"
        Me.CS_LBL_Begrenzung_Y.Location = New System.Drawing.Point(0, 210)
        Me.CS_LBL_Begrenzung_Y.Name = "CS_LBL_Begrenzung_Y"
        Me.CS_LBL_Begrenzung_Y.Size = New System.Drawing.Size(60, 20)
        Me.CS_LBL_Begrenzung_Y.ST = "CS_UD_Begrenzung_Y"
        Me.CS_LBL_Begrenzung_Y.SZ = New System.Drawing.Size(60, 20)
        Me.CS_LBL_Begrenzung_Y.TabIndex = 100
        Me.CS_LBL_Begrenzung_Y.Tag = ""
        Me.CS_LBL_Begrenzung_Y.Text = "Verfahrweg Y:"
        Me.CS_LBL_Begrenzung_Y.TextAlign = System.Drawing.ContentAlignment.TopRight
        Me.CS_LBL_Begrenzung_Y.Visible = False
        '
        'CS_LBL_Begrenzung_X
        '
        Me.CS_LBL_Begrenzung_X.CT = ""
        Me.CS_LBL_Begrenzung_X.Font = New System.Drawing.Font("Segoe UI", 12.0!, System.Drawing.FontStyle.Regular, System.Drawing.GraphicsUnit.Pixel)
        Me.CS_LBL_Begrenzung_X.LYO = "X=1;Y=11"
        Me.CS_LBL_Begrenzung_X.Location = New System.Drawing.Point(0, 190)
        Me.CS_LBL_Begrenzung_X.Name = "CS_LBL_Begrenzung_X"
        Me.CS_LBL_Begrenzung_X.Size = New System.Drawing.Size(60, 20)
        Me.CS_LBL_Begrenzung_X.ST = "CS_UD_Begrenzung_X"
        Me.CS_LBL_Begrenzung_X.SZ = New System.Drawing.Size(60, 20)
        Me.CS_LBL_Begrenzung_X.TabIndex = 100
        Me.CS_LBL_Begrenzung_X.Tag = ""
        Me.CS_LBL_Begrenzung_X.Text = "Verfahrweg X:"
        Me.CS_LBL_Begrenzung_X.TextAlign = System.Drawing.ContentAlignment.TopRight
        Me.CS_LBL_Begrenzung_X.Visible = False
        '
        'CS_LBL_Ref_Back_Off
        '
        Me.CS_LBL_Ref_Back_Off.CT = ""
        Me.CS_LBL_Ref_Back_Off.Font = New System.Drawing.Font("Segoe UI", 12.0!, System.Drawing.FontStyle.Regular, System.Drawing.GraphicsUnit.Pixel)
        Me.CS_LBL_Ref_Back_Off.LYO = "X=1;Y=7"
        Me.CS_LBL_Ref_Back_Off.Location = New System.Drawing.Point(0, 120)
        Me.CS_LBL_Ref_Back_Off.Name = "CS_LBL_Ref_Back_Off"
        Me.CS_LBL_Ref_Back_Off.Size = New System.Drawing.Size(60, 20)
        Me.CS_LBL_Ref_Back_Off.ST = "CS_UD_Ref_Back_Off"
        Me.CS_LBL_Ref_Back_Off.SZ = New System.Drawing.Size(60, 20)
        Me.CS_LBL_Ref_Back_Off.TabIndex = 100
        Me.CS_LBL_Ref_Back_Off.Tag = ""
        Me.CS_LBL_Ref_Back_Off.Text = "Rückfahrweg:"
        Me.CS_LBL_Ref_Back_Off.TextAlign = System.Drawing.ContentAlignment.TopRight
        Me.CS_LBL_Ref_Back_Off.Visible = False
        '
        'CS_LBL_Ref_F2
        '
        Me.CS_LBL_Ref_F2.CT = ""
        Me.CS_LBL_Ref_F2.Font = New System.Drawing.Font("Segoe UI", 12.0!, System.Drawing.FontStyle.Regular, System.Drawing.GraphicsUnit.Pixel)
        Me.CS_LBL_Ref_F2.LYO = "X=1;Y=6"
        Me.CS_LBL_Ref_F2.Location = New System.Drawing.Point(0, 100)
        Me.CS_LBL_Ref_F2.Name = "CS_LBL_Ref_F2"
        Me.CS_LBL_Ref_F2.Size = New System.Drawing.Size(60, 20)
        Me.CS_LBL_Ref_F2.ST = "CS_UD_Ref_F2"
        Me.CS_LBL_Ref_F2.SZ = New System.Drawing.Size(60, 20)
        Me.CS_LBL_Ref_F2.TabIndex = 100
        Me.CS_LBL_Ref_F2.Tag = ""
        Me.CS_LBL_Ref_F2.Text = "Messgeschwindigkeit:"
        Me.CS_LBL_Ref_F2.TextAlign = System.Drawing.ContentAlignment.TopRight
        Me.CS_LBL_Ref_F2.Visible = False
        '
        'CS_LBL_Ref_F1
        '
        Me.CS_LBL_Ref_F1.CT = ""
        Me.CS_LBL_Ref_F1.Font = New System.Drawing.Font("Segoe UI", 12.0!, System.Drawing.FontStyle.Regular, System.Drawing.GraphicsUnit.Pixel)
        Me.CS_LBL_Ref_F1.LYO = "X=1;Y=5"
        Me.CS_LBL_Ref_F1.Location = New System.Drawing.Point(0, 80)
        Me.CS_LBL_Ref_F1.Name = "CS_LBL_Ref_F1"
        Me.CS_LBL_Ref_F1.Size = New System.Drawing.Size(60, 20)
        Me.CS_LBL_Ref_F1.ST = "CS_UD_Ref_F1"
        Me.CS_LBL_Ref_F1.SZ = New System.Drawing.Size(60, 20)
        Me.CS_LBL_Ref_F1.TabIndex = 100
        Me.CS_LBL_Ref_F1.Tag = ""
        Me.CS_LBL_Ref_F1.Text = "Geschwindigkeit:"
        Me.CS_LBL_Ref_F1.TextAlign = System.Drawing.ContentAlignment.TopRight
        Me.CS_LBL_Ref_F1.Visible = False
        '
        'CS_LBL_Ref_Z
        '
        Me.CS_LBL_Ref_Z.CT = ""
        Me.CS_LBL_Ref_Z.Font = New System.Drawing.Font("Segoe UI", 12.0!, System.Drawing.FontStyle.Regular, System.Drawing.GraphicsUnit.Pixel)
        Me.CS_LBL_Ref_Z.LYO = "X=1;Y=4"
        Me.CS_LBL_Ref_Z.Location = New System.Drawing.Point(0, 60)
        Me.CS_LBL_Ref_Z.Name = "CS_LBL_Ref_Z"
        Me.CS_LBL_Ref_Z.Size = New System.Drawing.Size(60, 20)
        Me.CS_LBL_Ref_Z.ST = "CS_LST_Ref_Z"
        Me.CS_LBL_Ref_Z.SZ = New System.Drawing.Size(60, 20)
        Me.CS_LBL_Ref_Z.TabIndex = 100
        Me.CS_LBL_Ref_Z.Tag = ""
        Me.CS_LBL_Ref_Z.Text = "Referenzfahrt Richtung Z:"
        Me.CS_LBL_Ref_Z.TextAlign = System.Drawing.ContentAlignment.TopRight
        Me.CS_LBL_Ref_Z.Visible = False
        '
        'CS_LBL_Ref_Y
        '
        Me.CS_LBL_Ref_Y.CT = ""
        Me.CS_LBL_Ref_Y.Font = New System.Drawing.Font("Segoe UI", 12.0!, System.Drawing.FontStyle.Regular, System.Drawing.GraphicsUnit.Pixel)
        Me.CS_LBL_Ref_Y.LYO = "X=1;Y=3"
        Me.CS_LBL_Ref_Y.Location = New System.Drawing.Point(0, 40)
        Me.CS_LBL_Ref_Y.Name = "CS_LBL_Ref_Y"
        Me.CS_LBL_Ref_Y.Size = New System.Drawing.Size(60, 20)
        Me.CS_LBL_Ref_Y.ST = "CS_LST_Ref_Y"
        Me.CS_LBL_Ref_Y.SZ = New System.Drawing.Size(60, 20)
        Me.CS_LBL_Ref_Y.TabIndex = 100
        Me.CS_LBL_Ref_Y.Tag = ""
        Me.CS_LBL_Ref_Y.Text = "Referenzfahrt Richtung Y:"
        Me.CS_LBL_Ref_Y.TextAlign = System.Drawing.ContentAlignment.TopRight
        Me.CS_LBL_Ref_Y.Visible = False
        '
        'CS_LBL_Ref_X
        '
        Me.CS_LBL_Ref_X.CT = ""
        Me.CS_LBL_Ref_X.Font = New System.Drawing.Font("Segoe UI", 12.0!, System.Drawing.FontStyle.Regular, System.Drawing.GraphicsUnit.Pixel)
        Me.CS_LBL_Ref_X.LYO = "X=1;Y=2"
        Me.CS_LBL_Ref_X.Location = New System.Drawing.Point(0, 20)
        Me.CS_LBL_Ref_X.Name = "CS_LBL_Ref_X"
        Me.CS_LBL_Ref_X.Size = New System.Drawing.Size(60, 20)
        Me.CS_LBL_Ref_X.ST = "CS_LST_Ref_X"
        Me.CS_LBL_Ref_X.SZ = New System.Drawing.Size(60, 20)
        Me.CS_LBL_Ref_X.TabIndex = 100
        Me.CS_LBL_Ref_X.Tag = ""
        Me.CS_LBL_Ref_X.Text = "Referenzfahrt Richtung X:"
        Me.CS_LBL_Ref_X.TextAlign = System.Drawing.ContentAlignment.TopRight
        Me.CS_LBL_Ref_X.Visible = False
        '
        'CS_UD_Ref_Back_Off
        '
        Me.CS_UD_Ref_Back_Off.Auto = False
        Me.CS_UD_Ref_Back_Off.BackColor = System.Drawing.Color.White
        Me.CS_UD_Ref_Back_Off.CT = ""
        Me.CS_UD_Ref_Back_Off.Custom_Format = ""
        Me.CS_UD_Ref_Back_Off.Def = 5.0R
        Me.CS_UD_Ref_Back_Off.Inc = -1.0R
        Me.CS_UD_Ref_Back_Off.LYO = "X=2;Y=7"
        Me.CS_UD_Ref_Back_Off.Location = New System.Drawing.Point(60, 120)
        Me.CS_UD_Ref_Back_Off.Margin = New System.Windows.Forms.Padding(5)
        Me.CS_UD_Ref_Back_Off.Max = 1000.0R
        Me.CS_UD_Ref_Back_Off.Min = 0.1R
        Me.CS_UD_Ref_Back_Off.Name = "CS_UD_Ref_Back_Off"
        Me.CS_UD_Ref_Back_Off.OPS = ""
        Me.CS_UD_Ref_Back_Off.Size = New System.Drawing.Size(60, 20)
        Me.CS_UD_Ref_Back_Off.ST = "CS_UD_Ref_Back_Off"
        Me.CS_UD_Ref_Back_Off.Stellen = -1
        Me.CS_UD_Ref_Back_Off.Steps = True
        Me.CS_UD_Ref_Back_Off.SZ = New System.Drawing.Size(60, 20)
        Me.CS_UD_Ref_Back_Off.TabIndex = 100
        Me.CS_UD_Ref_Back_Off.Tag = ""
        Me.CS_UD_Ref_Back_Off.Unit = Calleza.Unit2.Length
        Me.CS_UD_Ref_Back_Off.Visible = False
        '
        'CS_CHK_Ref_Switch_Precise
        '
        Me.CS_CHK_Ref_Switch_Precise.BackColor = System.Drawing.Color.White
        Me.CS_CHK_Ref_Switch_Precise.CT = ""
        Me.CS_CHK_Ref_Switch_Precise.Def = False
        Me.CS_CHK_Ref_Switch_Precise.Font = New System.Drawing.Font("Arial", 9.0!, System.Drawing.FontStyle.Bold, System.Drawing.GraphicsUnit.Point, CType(0, Byte))
        Me.CS_CHK_Ref_Switch_Precise.LYO = "X=1;Y=8;L=2"
        Me.CS_CHK_Ref_Switch_Precise.Location = New System.Drawing.Point(0, 140)
        Me.CS_CHK_Ref_Switch_Precise.Margin = New System.Windows.Forms.Padding(4)
        Me.CS_CHK_Ref_Switch_Precise.Name = "CS_CHK_Ref_Switch_Precise"
        Me.CS_CHK_Ref_Switch_Precise.Size = New System.Drawing.Size(60, 20)
        Me.CS_CHK_Ref_Switch_Precise.ST = "CS_CHK_Ref_Switch_Precise"
        Me.CS_CHK_Ref_Switch_Precise.SZ = New System.Drawing.Size(60, 20)
        Me.CS_CHK_Ref_Switch_Precise.TabIndex = 100
        Me.CS_CHK_Ref_Switch_Precise.TabStop = False
        Me.CS_CHK_Ref_Switch_Precise.Visible = False
        '
        'CS_BTN_Parkpos
        '
        Me.CS_BTN_Parkpos._Pic = ""
        Me.CS_BTN_Parkpos.Align = Calleza.Alignment2.Center2
        Me.CS_BTN_Parkpos.CT = "Pos_Park"
        Me.CS_BTN_Parkpos.Font = New System.Drawing.Font("Segoe UI", 12.0!, System.Drawing.FontStyle.Regular, System.Drawing.GraphicsUnit.Pixel)
        Me.CS_BTN_Parkpos.LYO = "X=1;Y=19;L=2"
        Me.CS_BTN_Parkpos.Location = New System.Drawing.Point(0, 340)
        Me.CS_BTN_Parkpos.Name = "CS_BTN_Parkpos"
        Me.CS_BTN_Parkpos.Size = New System.Drawing.Size(60, 40)
        Me.CS_BTN_Parkpos.ST = "CS_BTN_Parkpos"
        Me.CS_BTN_Parkpos.SZ = New System.Drawing.Size(60, 40)
        Me.CS_BTN_Parkpos.TabIndex = 100
        Me.CS_BTN_Parkpos.TabStop = False
        Me.CS_BTN_Parkpos.Tag = ""
        Me.CS_BTN_Parkpos.Visible = False
        '
        'CS_CHK_Park_Unterbrechung
        '
        Me.CS_CHK_Park_Unterbrechung.BackColor = System.Drawing.Color.White
        Me.CS_CHK_Park_Unterbrechung.CT = ""
        Me.CS_CHK_Park_Unterbrechung.Def = False
        Me.CS_CHK_Park_Unterbrechung.Font = New System.Drawing.Font("Arial", 9.0!, System.Drawing.FontStyle.Bold, System.Drawing.GraphicsUnit.Point, CType(0, Byte))
        Me.CS_CHK_Park_Unterbrechung.LYO = "X=1;Y=18;L=2"
        Me.CS_CHK_Park_Unterbrechung.Location = New System.Drawing.Point(2, 320)
        Me.CS_CHK_Park_Unterbrechung.Margin = New System.Windows.Forms.Padding(4)
        Me.CS_CHK_Park_Unterbrechung.Name = "CS_CHK_Park_Unterbrechung"
        Me.CS_CHK_Park_Unterbrechung.Size = New System.Drawing.Size(60, 20)
        Me.CS_CHK_Park_Unterbrechung.ST = "CS_CHK_Park_Unterbrechung"
        Me.CS_CHK_Park_Unterbrechung.SZ = New System.Drawing.Size(60, 20)
        Me.CS_CHK_Park_Unterbrechung.TabIndex = 100
        Me.CS_CHK_Park_Unterbrechung.TabStop = False
        Me.CS_CHK_Park_Unterbrechung.Visible = False
        '
        'CS_CHK_Park_Ende
        '
        Me.CS_CHK_Park_Ende.BackColor = System.Drawing.Color.White
        Me.CS_CHK_Park_Ende.CT = ""
        Me.CS_CHK_Park_Ende.Def = False
        Me.CS_CHK_Park_Ende.Font = New System.Drawing.Font("Arial", 9.0!, System.Drawing.FontStyle.Bold, System.Drawing.GraphicsUnit.Point, CType(0, Byte))
        Me.CS_CHK_Park_Ende.LYO = "X=1;Y=17;L=2"
        Me.CS_CHK_Park_Ende.Location = New System.Drawing.Point(0, 300)
        Me.CS_CHK_Park_Ende.Margin = New System.Windows.Forms.Padding(4)
        Me.CS_CHK_Park_Ende.Name = "CS_CHK_Park_Ende"
        Me.CS_CHK_Park_Ende.Size = New System.Drawing.Size(60, 20)
        Me.CS_CHK_Park_Ende.ST = "CS_CHK_Park_Ende"
        Me.CS_CHK_Park_Ende.SZ = New System.Drawing.Size(60, 20)
        Me.CS_CHK_Park_Ende.TabIndex = 100
        Me.CS_CHK_Park_Ende.TabStop = False
        Me.CS_CHK_Park_Ende.Visible = False
        '
        'CS_CHK_Park_Start
        '
        Me.CS_CHK_Park_Start.BackColor = System.Drawing.Color.White
        Me.CS_CHK_Park_Start.CT = ""
        Me.CS_CHK_Park_Start.Def = False
        Me.CS_CHK_Park_Start.Font = New System.Drawing.Font("Arial", 9.0!, System.Drawing.FontStyle.Bold, System.Drawing.GraphicsUnit.Point, CType(0, Byte))
        Me.CS_CHK_Park_Start.LYO = "X=1;Y=16;L=2"
        Me.CS_CHK_Park_Start.Location = New System.Drawing.Point(0, 280)
        Me.CS_CHK_Park_Start.Margin = New System.Windows.Forms.Padding(4)
        Me.CS_CHK_Park_Start.Name = "CS_CHK_Park_Start"
        Me.CS_CHK_Park_Start.Size = New System.Drawing.Size(60, 20)
        Me.CS_CHK_Park_Start.ST = "CS_CHK_Park_Start"
        Me.CS_CHK_Park_Start.SZ = New System.Drawing.Size(60, 20)
        Me.CS_CHK_Park_Start.TabIndex = 100
        Me.CS_CHK_Park_Start.TabStop = False
        Me.CS_CHK_Park_Start.Visible = False
        '
        'CS_CHK_Ref_Auto
        '
        Me.CS_CHK_Ref_Auto.BackColor = System.Drawing.Color.White
        Me.CS_CHK_Ref_Auto.CT = ""
        Me.CS_CHK_Ref_Auto.Def = False
        Me.CS_CHK_Ref_Auto.Font = New System.Drawing.Font("Arial", 9.0!, System.Drawing.FontStyle.Bold, System.Drawing.GraphicsUnit.Point, CType(0, Byte))
        Me.CS_CHK_Ref_Auto.LYO = "X=1;Y=1;L=2"
        Me.CS_CHK_Ref_Auto.Location = New System.Drawing.Point(0, 0)
        Me.CS_CHK_Ref_Auto.Margin = New System.Windows.Forms.Padding(4)
        Me.CS_CHK_Ref_Auto.Name = "CS_CHK_Ref_Auto"
        Me.CS_CHK_Ref_Auto.Size = New System.Drawing.Size(60, 20)
        Me.CS_CHK_Ref_Auto.ST = "CS_CHK_Ref_Auto"
        Me.CS_CHK_Ref_Auto.SZ = New System.Drawing.Size(60, 20)
        Me.CS_CHK_Ref_Auto.TabIndex = 100
        Me.CS_CHK_Ref_Auto.TabStop = False
        Me.CS_CHK_Ref_Auto.Visible = False
        '
        'CS_CHK_Park_Home
        '
        Me.CS_CHK_Park_Home.BackColor = System.Drawing.Color.White
        Me.CS_CHK_Park_Home.CT = ""
        Me.CS_CHK_Park_Home.Def = False
        Me.CS_CHK_Park_Home.Font = New System.Drawing.Font("Arial", 9.0!, System.Drawing.FontStyle.Bold, System.Drawing.GraphicsUnit.Point, CType(0, Byte))
        Me.CS_CHK_Park_Home.LYO = "X=1;Y=15;L=2"
        Me.CS_CHK_Park_Home.Location = New System.Drawing.Point(0, 260)
        Me.CS_CHK_Park_Home.Margin = New System.Windows.Forms.Padding(4)
        Me.CS_CHK_Park_Home.Name = "CS_CHK_Park_Home"
        Me.CS_CHK_Park_Home.Size = New System.Drawing.Size(60, 20)
        Me.CS_CHK_Park_Home.ST = "CS_CHK_Park_Home"
        Me.CS_CHK_Park_Home.SZ = New System.Drawing.Size(60, 20)
        Me.CS_CHK_Park_Home.TabIndex = 100
        Me.CS_CHK_Park_Home.TabStop = False
        Me.CS_CHK_Park_Home.Visible = False
        '
        'CS_LST_Ref_Z
        '
        Me.CS_LST_Ref_Z.BackColor = System.Drawing.Color.White
        Me.CS_LST_Ref_Z.CT = "Ref Z"
        Me.CS_LST_Ref_Z.Font = New System.Drawing.Font("Segoe UI", 12.0!, System.Drawing.FontStyle.Regular, System.Drawing.GraphicsUnit.Pixel)
        Me.CS_LST_Ref_Z.Items = "CS_LST_Ref_Z_0;CS_LST_Ref_Z_1"
        Me.CS_LST_Ref_Z.LYO = "X=2;Y=4"
        Me.CS_LST_Ref_Z.Location = New System.Drawing.Point(60, 60)
        Me.CS_LST_Ref_Z.Margin = New System.Windows.Forms.Padding(5)
        Me.CS_LST_Ref_Z.Name = "CS_LST_Ref_Z"
        Me.CS_LST_Ref_Z.Size = New System.Drawing.Size(60, 20)
        Me.CS_LST_Ref_Z.ST = "CS_LST_Ref_Z"
        Me.CS_LST_Ref_Z.SZ = New System.Drawing.Size(60, 20)
        Me.CS_LST_Ref_Z.TabIndex = 100
        Me.CS_LST_Ref_Z.TabStop = False
        Me.CS_LST_Ref_Z.Tag = ""
        Me.CS_LST_Ref_Z.Typ = Calleza.DataDialogType.Presets
        Me.CS_LST_Ref_Z.Visible = False
        '
        'CS_LST_Ref_Y
        '
        Me.CS_LST_Ref_Y.BackColor = System.Drawing.Color.White
        Me.CS_LST_Ref_Y.CT = "Ref Y"
        Me.CS_LST_Ref_Y.Font = New System.Drawing.Font("Segoe UI", 12.0!, System.Drawing.FontStyle.Regular, System.Drawing.GraphicsUnit.Pixel)
        Me.CS_LST_Ref_Y.Items = "CS_LST_Ref_Y_0;CS_LST_Ref_Y_1"
        Me.CS_LST_Ref_Y.LYO = "X=2;Y=3"
        Me.CS_LST_Ref_Y.Location = New System.Drawing.Point(60, 40)
        Me.CS_LST_Ref_Y.Margin = New System.Windows.Forms.Padding(5)
        Me.CS_LST_Ref_Y.Name = "CS_LST_Ref_Y"
        Me.CS_LST_Ref_Y.Size = New System.Drawing.Size(60, 20)
        Me.CS_LST_Ref_Y.ST = "CS_LST_Ref_Y"
        Me.CS_LST_Ref_Y.SZ = New System.Drawing.Size(60, 20)
        Me.CS_LST_Ref_Y.TabIndex = 100
        Me.CS_LST_Ref_Y.TabStop = False
        Me.CS_LST_Ref_Y.Tag = ""
        Me.CS_LST_Ref_Y.Typ = Calleza.DataDialogType.Presets
        Me.CS_LST_Ref_Y.Visible = False
        '
        'CS_LST_Ref_X
        '
        Me.CS_LST_Ref_X.BackColor = System.Drawing.Color.White
        Me.CS_LST_Ref_X.CT = "Ref X"
        Me.CS_LST_Ref_X.Font = New System.Drawing.Font("Segoe UI", 12.0!, System.Drawing.FontStyle.Regular, System.Drawing.GraphicsUnit.Pixel)
        Me.CS_LST_Ref_X.Items = "CS_LST_Ref_X_0;CS_LST_Ref_X_1"
        Me.CS_LST_Ref_X.LYO = "X=2;Y=2"
        Me.CS_LST_Ref_X.Location = New System.Drawing.Point(60, 20)
        Me.CS_LST_Ref_X.Margin = New System.Windows.Forms.Padding(5)
        Me.CS_LST_Ref_X.Name = "CS_LST_Ref_X"
        Me.CS_LST_Ref_X.Size = New System.Drawing.Size(60, 20)
        Me.CS_LST_Ref_X.ST = "CS_LST_Ref_X"
        Me.CS_LST_Ref_X.SZ = New System.Drawing.Size(60, 20)
        Me.CS_LST_Ref_X.TabIndex = 100
        Me.CS_LST_Ref_X.TabStop = False
        Me.CS_LST_Ref_X.Tag = ""
        Me.CS_LST_Ref_X.Typ = Calleza.DataDialogType.Presets
        Me.CS_LST_Ref_X.Visible = False
        '
        'CS_CHK_Limits_ENA
        '
        Me.CS_CHK_Limits_ENA.BackColor = System.Drawing.Color.White
        Me.CS_CHK_Limits_ENA.CT = ""
        Me.CS_CHK_Limits_ENA.Def = False
        Me.CS_CHK_Limits_ENA.Font = New System.Drawing.Font("Arial", 9.0!, System.Drawing.FontStyle.Bold, System.Drawing.GraphicsUnit.Point, CType(0, Byte))
        Me.CS_CHK_Limits_ENA.LYO = "X=1;Y=10;L=2"
        Me.CS_CHK_Limits_ENA.Location = New System.Drawing.Point(0, 170)
        Me.CS_CHK_Limits_ENA.Margin = New System.Windows.Forms.Padding(4)
        Me.CS_CHK_Limits_ENA.Name = "CS_CHK_Limits_ENA"
        Me.CS_CHK_Limits_ENA.Size = New System.Drawing.Size(60, 20)
        Me.CS_CHK_Limits_ENA.ST = "CS_CHK_Limits_ENA"
        Me.CS_CHK_Limits_ENA.SZ = New System.Drawing.Size(60, 20)
        Me.CS_CHK_Limits_ENA.TabIndex = 100
        Me.CS_CHK_Limits_ENA.TabStop = False
        Me.CS_CHK_Limits_ENA.Visible = False
        '
        'CS_UD_Ref_F2
        '
        Me.CS_UD_Ref_F2.Auto = False
        Me.CS_UD_Ref_F2.BackColor = System.Drawing.Color.White
        Me.CS_UD_Ref_F2.CT = ""
        Me.CS_UD_Ref_F2.Custom_Format = ""
        Me.CS_UD_Ref_F2.Def = 1.0R
        Me.CS_UD_Ref_F2.Inc = -1.0R
        Me.CS_UD_Ref_F2.LYO = "X=2;Y=6"
        Me.CS_UD_Ref_F2.Location = New System.Drawing.Point(60, 100)
        Me.CS_UD_Ref_F2.Margin = New System.Windows.Forms.Padding(5)
        Me.CS_UD_Ref_F2.Max = 1000.0R
        Me.CS_UD_Ref_F2.Min = 0.1R
        Me.CS_UD_Ref_F2.Name = "CS_UD_Ref_F2"
        Me.CS_UD_Ref_F2.OPS = ""
        Me.CS_UD_Ref_F2.Size = New System.Drawing.Size(60, 20)
        Me.CS_UD_Ref_F2.ST = "CS_UD_Ref_F2"
        Me.CS_UD_Ref_F2.Stellen = -1
        Me.CS_UD_Ref_F2.Steps = True
        Me.CS_UD_Ref_F2.SZ = New System.Drawing.Size(60, 20)
        Me.CS_UD_Ref_F2.TabIndex = 100
        Me.CS_UD_Ref_F2.Tag = ""
        Me.CS_UD_Ref_F2.Unit = Calleza.Unit2.Feed
        Me.CS_UD_Ref_F2.Visible = False
        '
        'CS_UD_Ref_F1
        '
        Me.CS_UD_Ref_F1.Auto = False
        Me.CS_UD_Ref_F1.BackColor = System.Drawing.Color.White
        Me.CS_UD_Ref_F1.CT = ""
        Me.CS_UD_Ref_F1.Custom_Format = ""
        Me.CS_UD_Ref_F1.Def = 500.0R
        Me.CS_UD_Ref_F1.Inc = -1.0R
        Me.CS_UD_Ref_F1.LYO = "X=2;Y=5"
        Me.CS_UD_Ref_F1.Location = New System.Drawing.Point(60, 80)
        Me.CS_UD_Ref_F1.Margin = New System.Windows.Forms.Padding(5)
        Me.CS_UD_Ref_F1.Max = 1000.0R
        Me.CS_UD_Ref_F1.Min = 0.1R
        Me.CS_UD_Ref_F1.Name = "CS_UD_Ref_F1"
        Me.CS_UD_Ref_F1.OPS = ""
        Me.CS_UD_Ref_F1.Size = New System.Drawing.Size(60, 20)
        Me.CS_UD_Ref_F1.ST = "CS_UD_Ref_F1"
        Me.CS_UD_Ref_F1.Stellen = -1
        Me.CS_UD_Ref_F1.Steps = True
        Me.CS_UD_Ref_F1.SZ = New System.Drawing.Size(60, 20)
        Me.CS_UD_Ref_F1.TabIndex = 100
        Me.CS_UD_Ref_F1.Tag = ""
        Me.CS_UD_Ref_F1.Unit = Calleza.Unit2.Feed
        Me.CS_UD_Ref_F1.Visible = False
        '
        'CS_UD_Begrenzung_Z
        '
        Me.CS_UD_Begrenzung_Z.Auto = False
        Me.CS_UD_Begrenzung_Z.BackColor = System.Drawing.Color.White
        Me.CS_UD_Begrenzung_Z.CT = ""
        Me.CS_UD_Begrenzung_Z.Custom_Format = ""
        Me.CS_UD_Begrenzung_Z.Def = 1000.0R
        Me.CS_UD_Begrenzung_Z.Inc = -1.0R
        Me.CS_UD_Begrenzung_Z.LYO = "X=2;Y=13"
        Me.CS_UD_Begrenzung_Z.Location = New System.Drawing.Point(60, 230)
        Me.CS_UD_Begrenzung_Z.Margin = New System.Windows.Forms.Padding(5)
        Me.CS_UD_Begrenzung_Z.Max = 100000.0R
        Me.CS_UD_Begrenzung_Z.Min = 1.0R
        Me.CS_UD_Begrenzung_Z.Name = "CS_UD_Begrenzung_Z"
        Me.CS_UD_Begrenzung_Z.OPS = ""
        Me.CS_UD_Begrenzung_Z.Size = New System.Drawing.Size(60, 20)
        Me.CS_UD_Begrenzung_Z.ST = "CS_UD_Begrenzung_Z"
        Me.CS_UD_Begrenzung_Z.Stellen = -1
        Me.CS_UD_Begrenzung_Z.Steps = True
        Me.CS_UD_Begrenzung_Z.SZ = New System.Drawing.Size(60, 20)
        Me.CS_UD_Begrenzung_Z.TabIndex = 100
        Me.CS_UD_Begrenzung_Z.Tag = ""
        Me.CS_UD_Begrenzung_Z.Unit = Calleza.Unit2.Length
        Me.CS_UD_Begrenzung_Z.Visible = False
        '
        'CS_UD_Begrenzung_Y
        '
        Me.CS_UD_Begrenzung_Y.Auto = False
        Me.CS_UD_Begrenzung_Y.BackColor = System.Drawing.Color.White
        Me.CS_UD_Begrenzung_Y.CT = ""
        Me.CS_UD_Begrenzung_Y.Custom_Format = ""
        Me.CS_UD_Begrenzung_Y.Def = 1000.0R
        Me.CS_UD_Begrenzung_Y.Inc = -1.0R
        Me.CS_UD_Begrenzung_Y.LYO = "X=2;Y=12"
        Me.CS_UD_Begrenzung_Y.Location = New System.Drawing.Point(60, 210)
        Me.CS_UD_Begrenzung_Y.Margin = New System.Windows.Forms.Padding(5)
        Me.CS_UD_Begrenzung_Y.Max = 100000.0R
        Me.CS_UD_Begrenzung_Y.Min = 1.0R
        Me.CS_UD_Begrenzung_Y.Name = "CS_UD_Begrenzung_Y"
        Me.CS_UD_Begrenzung_Y.OPS = ""
        Me.CS_UD_Begrenzung_Y.Size = New System.Drawing.Size(60, 20)
        Me.CS_UD_Begrenzung_Y.ST = "CS_UD_Begrenzung_Y"
        Me.CS_UD_Begrenzung_Y.Stellen = -1
        Me.CS_UD_Begrenzung_Y.Steps = True
        Me.CS_UD_Begrenzung_Y.SZ = New System.Drawing.Size(60, 20)
        Me.CS_UD_Begrenzung_Y.TabIndex = 100
        Me.CS_UD_Begrenzung_Y.Tag = ""
        Me.CS_UD_Begrenzung_Y.Unit = Calleza.Unit2.Length
        Me.CS_UD_Begrenzung_Y.Visible = False
        '
        'CS_UD_Begrenzung_X
        '
        Me.CS_UD_Begrenzung_X.Auto = False
        Me.CS_UD_Begrenzung_X.BackColor = System.Drawing.Color.White
        Me.CS_UD_Begrenzung_X.CT = ""
        Me.CS_UD_Begrenzung_X.Custom_Format = ""
        Me.CS_UD_Begrenzung_X.Def = 1000.0R
        Me.CS_UD_Begrenzung_X.Inc = -1.0R
        Me.CS_UD_Begrenzung_X.LYO = "X=2;Y=11"
        Me.CS_UD_Begrenzung_X.Location = New System.Drawing.Point(60, 190)
        Me.CS_UD_Begrenzung_X.Margin = New System.Windows.Forms.Padding(5)
        Me.CS_UD_Begrenzung_X.Max = 100000.0R
        Me.CS_UD_Begrenzung_X.Min = 1.0R
        Me.CS_UD_Begrenzung_X.Name = "CS_UD_Begrenzung_X"
        Me.CS_UD_Begrenzung_X.OPS = ""
        Me.CS_UD_Begrenzung_X.Size = New System.Drawing.Size(60, 20)
        Me.CS_UD_Begrenzung_X.ST = "CS_UD_Begrenzung_X"
        Me.CS_UD_Begrenzung_X.Stellen = -1
        Me.CS_UD_Begrenzung_X.Steps = True
        Me.CS_UD_Begrenzung_X.SZ = New System.Drawing.Size(60, 20)
        Me.CS_UD_Begrenzung_X.TabIndex = 100
        Me.CS_UD_Begrenzung_X.Tag = ""
        Me.CS_UD_Begrenzung_X.Unit = Calleza.Unit2.Length
        Me.CS_UD_Begrenzung_X.Visible = False
        '
        'CS_PNL_Controls
        '
        Me.CS_PNL_Controls.BackColor = System.Drawing.Color.White
        Me.CS_PNL_Controls.Controls.Add(Me.CS_LBL_OK)
        Me.CS_PNL_Controls.Controls.Add(Me.CS_CHK_Poti_F)
        Me.CS_PNL_Controls.Controls.Add(Me.CS_LED_OK)
        Me.CS_PNL_Controls.Controls.Add(Me.CS_CHK_Joy_Dir_Y)
        Me.CS_PNL_Controls.Controls.Add(Me.CS_LBL_EB)
        Me.CS_PNL_Controls.Controls.Add(Me.CS_CHK_Joy_Dir_X)
        Me.CS_PNL_Controls.Controls.Add(Me.CS_LBL_EA)
        Me.CS_PNL_Controls.Controls.Add(Me.CS_CHK_Joy_Dir_Z)
        Me.CS_PNL_Controls.Controls.Add(Me.CS_LED_EB)
        Me.CS_PNL_Controls.Controls.Add(Me.CS_LBL_Joy_Dir_Change)
        Me.CS_PNL_Controls.Controls.Add(Me.CS_LED_EA)
        Me.CS_PNL_Controls.Controls.Add(Me.CS_UD_Joy_Sens)
        Me.CS_PNL_Controls.Controls.Add(Me.CS_SLD_Joy_Z)
        Me.CS_PNL_Controls.Controls.Add(Me.CS_CHK_Joy)
        Me.CS_PNL_Controls.Controls.Add(Me.CS_SLD_Joy_Y)
        Me.CS_PNL_Controls.Controls.Add(Me.CS_LBL_Joy_Sens)
        Me.CS_PNL_Controls.Controls.Add(Me.CS_SLD_Joy_X)
        Me.CS_PNL_Controls.Controls.Add(Me.CS_LBL_Joy_Mode)
        Me.CS_PNL_Controls.Controls.Add(Me.CS_LED_S)
        Me.CS_PNL_Controls.Controls.Add(Me.CS_LST_Joy_Mode)
        Me.CS_PNL_Controls.Controls.Add(Me.CS_SLD_Poti_S)
        Me.CS_PNL_Controls.Controls.Add(Me.CS_UD_Joy_Exp)
        Me.CS_PNL_Controls.Controls.Add(Me.CS_LED_F)
        Me.CS_PNL_Controls.Controls.Add(Me.CS_LBL_Joy_Exp)
        Me.CS_PNL_Controls.Controls.Add(Me.CS_SLD_Poti_F)
        Me.CS_PNL_Controls.Controls.Add(Me.CS_BTN_Joy_Calib)
        Me.CS_PNL_Controls.Controls.Add(Me.CS_CHK_ENC)
        Me.CS_PNL_Controls.Controls.Add(Me.CS_LST_ENC_Multiplier)
        Me.CS_PNL_Controls.Controls.Add(Me.CS_BTN_Poti_Calib)
        Me.CS_PNL_Controls.Controls.Add(Me.CS_LBL_ENC_Multiplier)
        Me.CS_PNL_Controls.Controls.Add(Me.CS_CHK_Poti_S)
        Me.CS_PNL_Controls.Controls.Add(Me.CS_LBL_ENC_Dir_Change)
        Me.CS_PNL_Controls.Controls.Add(Me.CS_CHK_ENC_Dir_Y)
        Me.CS_PNL_Controls.Controls.Add(Me.CS_CHK_ENC_Dir_Z)
        Me.CS_PNL_Controls.Controls.Add(Me.CS_CHK_ENC_Dir_X)
        Me.CS_PNL_Controls.LYO = ""
        Me.CS_PNL_Controls.Location = New System.Drawing.Point(0, 520)
        Me.CS_PNL_Controls.Name = "CS_PNL_Controls"
        Me.CS_PNL_Controls.Size = New System.Drawing.Size(200, 320)
        Me.CS_PNL_Controls.TabIndex = 100
        Me.CS_PNL_Controls.Visible = False
        '
        'CS_PNL_Gamepad
        '
        Me.CS_PNL_Gamepad.BackColor = System.Drawing.Color.White
        Me.CS_PNL_Gamepad.Controls.Add(Me.CS_LBL_GP_Leer)
        Me.CS_PNL_Gamepad.Controls.Add(Me.CS_UD_GP_Leer)
        Me.CS_PNL_Gamepad.Controls.Add(Me.CS_CT_Gamepad)
        Me.CS_PNL_Gamepad.Controls.Add(Me.CS_LBL_GP_Sens)
        Me.CS_PNL_Gamepad.Controls.Add(Me.CS_CHK_GP_ENA)
        Me.CS_PNL_Gamepad.Controls.Add(Me.CS_LBL_GP_Exp)
        Me.CS_PNL_Gamepad.Controls.Add(Me.CS_UD_GP_F1)
        Me.CS_PNL_Gamepad.Controls.Add(Me.CS_LBL_GP_F2)
        Me.CS_PNL_Gamepad.Controls.Add(Me.CS_UD_GP_F2)
        Me.CS_PNL_Gamepad.Controls.Add(Me.CS_LBL_GP_F1)
        Me.CS_PNL_Gamepad.Controls.Add(Me.CS_CHK_GP_Singleaxis)
        Me.CS_PNL_Gamepad.Controls.Add(Me.CS_UD_GP_Exp)
        Me.CS_PNL_Gamepad.Controls.Add(Me.CS_UD_GP_Sens)
        Me.CS_PNL_Gamepad.LYO = ""
        Me.CS_PNL_Gamepad.Location = New System.Drawing.Point(590, 500)
        Me.CS_PNL_Gamepad.Name = "CS_PNL_Gamepad"
        Me.CS_PNL_Gamepad.Size = New System.Drawing.Size(232, 170)
        Me.CS_PNL_Gamepad.TabIndex = 100
        Me.CS_PNL_Gamepad.Visible = False
        '
        'CS_LBL_GP_Leer
        '
        Me.CS_LBL_GP_Leer.CT = ""
        Me.CS_LBL_GP_Leer.Font = New System.Drawing.Font("Segoe UI", 12.0!, System.Drawing.FontStyle.Regular, System.Drawing.GraphicsUnit.Pixel)
        Me.CS_LBL_GP_Leer.LYO = "X=1;Y=6"
        Me.CS_LBL_GP_Leer.Location = New System.Drawing.Point(0, 100)
        Me.CS_LBL_GP_Leer.Name = "CS_LBL_GP_Leer"
        Me.CS_LBL_GP_Leer.Size = New System.Drawing.Size(60, 20)
        Me.CS_LBL_GP_Leer.ST = "CS_UD_GP_Leer"
        Me.CS_LBL_GP_Leer.SZ = New System.Drawing.Size(60, 20)
        Me.CS_LBL_GP_Leer.TabIndex = 100
        Me.CS_LBL_GP_Leer.Tag = ""
        Me.CS_LBL_GP_Leer.Text = "Joystick Leerweg:"
        Me.CS_LBL_GP_Leer.TextAlign = System.Drawing.ContentAlignment.TopRight
        Me.CS_LBL_GP_Leer.Visible = False
        '
        'CS_UD_GP_Leer
        '
        Me.CS_UD_GP_Leer.Auto = False
        Me.CS_UD_GP_Leer.BackColor = System.Drawing.Color.White
        Me.CS_UD_GP_Leer.CT = ""
        Me.CS_UD_GP_Leer.Custom_Format = ""
        Me.CS_UD_GP_Leer.Def = 30.0R
        Me.CS_UD_GP_Leer.Inc = -1.0R
        Me.CS_UD_GP_Leer.LYO = "X=2;Y=6"
        Me.CS_UD_GP_Leer.Location = New System.Drawing.Point(60, 100)
        Me.CS_UD_GP_Leer.Margin = New System.Windows.Forms.Padding(5)
        Me.CS_UD_GP_Leer.Max = 50.0R
        Me.CS_UD_GP_Leer.Min = 5.0R
        Me.CS_UD_GP_Leer.Name = "CS_UD_GP_Leer"
        Me.CS_UD_GP_Leer.OPS = ""
        Me.CS_UD_GP_Leer.Size = New System.Drawing.Size(60, 20)
        Me.CS_UD_GP_Leer.ST = "CS_UD_GP_Leer"
        Me.CS_UD_GP_Leer.Stellen = -1
        Me.CS_UD_GP_Leer.Steps = True
        Me.CS_UD_GP_Leer.SZ = New System.Drawing.Size(60, 20)
        Me.CS_UD_GP_Leer.TabIndex = 100
        Me.CS_UD_GP_Leer.TabStop = False
        Me.CS_UD_GP_Leer.Tag = ""
        Me.CS_UD_GP_Leer.Unit = Calleza.Unit2.Prozent
        Me.CS_UD_GP_Leer.Visible = False
        '
        'CS_CT_Gamepad
        '
        Me.CS_CT_Gamepad.BackColor = System.Drawing.Color.White
        Me.CS_CT_Gamepad.CT = ""
        Me.CS_CT_Gamepad.Font = New System.Drawing.Font("Segoe UI", 13.0!, System.Drawing.FontStyle.Bold, System.Drawing.GraphicsUnit.Pixel)
        Me.CS_CT_Gamepad.LYO = "X=4;Y=1;H=6;SZ_Measure"
        Me.CS_CT_Gamepad.Location = New System.Drawing.Point(124, 1)
        Me.CS_CT_Gamepad.Name = "CS_CT_Gamepad"
        Me.CS_CT_Gamepad.Scrollbars = False
        Me.CS_CT_Gamepad.Size = New System.Drawing.Size(108, 100)
        Me.CS_CT_Gamepad.ST = "CS_CT_Gamepad"
        Me.CS_CT_Gamepad.SZ = New System.Drawing.Size(600, 400)
        Me.CS_CT_Gamepad.TabIndex = 100
        Me.CS_CT_Gamepad.TabStop = False
        Me.CS_CT_Gamepad.Tag = ""
        Me.CS_CT_Gamepad.Visible = False
        '
        'CS_PNL_Softlimits
        '
        Me.CS_PNL_Softlimits.BackColor = System.Drawing.Color.White
        Me.CS_PNL_Softlimits.Controls.Add(Me.CS_CHK_Ref_Auto)
        Me.CS_PNL_Softlimits.Controls.Add(Me.CS_LBL_Begrenzung_Z)
        Me.CS_PNL_Softlimits.Controls.Add(Me.CS_UD_Begrenzung_X)
        Me.CS_PNL_Softlimits.Controls.Add(Me.CS_LBL_Begrenzung_Y)
        Me.CS_PNL_Softlimits.Controls.Add(Me.CS_UD_Begrenzung_Y)
        Me.CS_PNL_Softlimits.Controls.Add(Me.CS_LBL_Begrenzung_X)
        Me.CS_PNL_Softlimits.Controls.Add(Me.CS_UD_Begrenzung_Z)
        Me.CS_PNL_Softlimits.Controls.Add(Me.CS_LBL_Ref_Back_Off)
        Me.CS_PNL_Softlimits.Controls.Add(Me.CS_LBL_Ref_F2)
        Me.CS_PNL_Softlimits.Controls.Add(Me.CS_UD_Ref_F1)
        Me.CS_PNL_Softlimits.Controls.Add(Me.CS_LBL_Ref_F1)
        Me.CS_PNL_Softlimits.Controls.Add(Me.CS_UD_Ref_F2)
        Me.CS_PNL_Softlimits.Controls.Add(Me.CS_LBL_Ref_Z)
        Me.CS_PNL_Softlimits.Controls.Add(Me.CS_CHK_Limits_ENA)
        Me.CS_PNL_Softlimits.Controls.Add(Me.CS_LBL_Ref_Y)
        Me.CS_PNL_Softlimits.Controls.Add(Me.CS_LST_Ref_X)
        Me.CS_PNL_Softlimits.Controls.Add(Me.CS_LBL_Ref_X)
        Me.CS_PNL_Softlimits.Controls.Add(Me.CS_LST_Ref_Y)
        Me.CS_PNL_Softlimits.Controls.Add(Me.CS_UD_Ref_Back_Off)
        Me.CS_PNL_Softlimits.Controls.Add(Me.CS_LST_Ref_Z)
        Me.CS_PNL_Softlimits.Controls.Add(Me.CS_CHK_Ref_Switch_Precise)
        Me.CS_PNL_Softlimits.Controls.Add(Me.CS_CHK_Park_Home)
        Me.CS_PNL_Softlimits.Controls.Add(Me.CS_BTN_Parkpos)
        Me.CS_PNL_Softlimits.Controls.Add(Me.CS_CHK_Park_Unterbrechung)
        Me.CS_PNL_Softlimits.Controls.Add(Me.CS_CHK_Park_Ende)
        Me.CS_PNL_Softlimits.Controls.Add(Me.CS_CHK_Park_Start)
        Me.CS_PNL_Softlimits.LYO = ""
        Me.CS_PNL_Softlimits.Location = New System.Drawing.Point(873, 701)
        Me.CS_PNL_Softlimits.Name = "CS_PNL_Softlimits"
        Me.CS_PNL_Softlimits.Size = New System.Drawing.Size(120, 380)
        Me.CS_PNL_Softlimits.TabIndex = 100
        Me.CS_PNL_Softlimits.Visible = False
        '
        'CS_PNL_Makros_A
        '
        Me.CS_PNL_Makros_A.BackColor = System.Drawing.Color.WhiteSmoke
        Me.CS_PNL_Makros_A.Controls.Add(Me.CS_PNL_Makros_I)
        Me.CS_PNL_Makros_A.Controls.Add(Me.CS_TAB_Makros)
        Me.CS_PNL_Makros_A.LYO = ""
        Me.CS_PNL_Makros_A.Location = New System.Drawing.Point(210, 541)
        Me.CS_PNL_Makros_A.Name = "CS_PNL_Makros_A"
        Me.CS_PNL_Makros_A.Size = New System.Drawing.Size(180, 200)
        Me.CS_PNL_Makros_A.TabIndex = 100
        Me.CS_PNL_Makros_A.Visible = False
        '
        'CS_PNL_Makros_I
        '
        Me.CS_PNL_Makros_I.BackColor = System.Drawing.Color.White
        Me.CS_PNL_Makros_I.Controls.Add(Me.CS_EDT_M_Repeat)
        Me.CS_PNL_Makros_I.Controls.Add(Me.CS_EDT_M_Release)
        Me.CS_PNL_Makros_I.Controls.Add(Me.CS_EDT_M_Macro)
        Me.CS_PNL_Makros_I.Controls.Add(Me.CS_EDT_M_Description)
        Me.CS_PNL_Makros_I.Controls.Add(Me.CS_EDT_M_Hotkey)
        Me.CS_PNL_Makros_I.Controls.Add(Me.CS_EDT_M_Text)
        Me.CS_PNL_Makros_I.Controls.Add(Me.CS_BTN_M_Picture)
        Me.CS_PNL_Makros_I.Controls.Add(Me.CS_EDT_M_Name)
        Me.CS_PNL_Makros_I.Controls.Add(Me.CS_LBL_M_Repeat)
        Me.CS_PNL_Makros_I.Controls.Add(Me.CS_LBL_M_Release)
        Me.CS_PNL_Makros_I.Controls.Add(Me.CS_LBL_M_Macro)
        Me.CS_PNL_Makros_I.Controls.Add(Me.CS_LBL_M_Hotkey)
        Me.CS_PNL_Makros_I.Controls.Add(Me.CS_LBL_M_Description)
        Me.CS_PNL_Makros_I.Controls.Add(Me.CS_LBL_M_Text)
        Me.CS_PNL_Makros_I.Controls.Add(Me.CS_LBL_M_Picture)
        Me.CS_PNL_Makros_I.Controls.Add(Me.CS_LBL_M_Name)
        Me.CS_PNL_Makros_I.LYO = ""
        Me.CS_PNL_Makros_I.Location = New System.Drawing.Point(60, 0)
        Me.CS_PNL_Makros_I.Name = "CS_PNL_Makros_I"
        Me.CS_PNL_Makros_I.Size = New System.Drawing.Size(120, 200)
        Me.CS_PNL_Makros_I.TabIndex = 100
        Me.CS_PNL_Makros_I.Visible = False
        '
        'CS_EDT_M_Repeat
        '
        Me.CS_EDT_M_Repeat.BackColor = System.Drawing.Color.White
        Me.CS_EDT_M_Repeat.BorderStyle = System.Windows.Forms.BorderStyle.FixedSingle
        Me.CS_EDT_M_Repeat.CT = ""
        Me.CS_EDT_M_Repeat.Font = New System.Drawing.Font("Segoe UI", 10.0!, System.Drawing.FontStyle.Bold, System.Drawing.GraphicsUnit.Pixel)
        Me.CS_EDT_M_Repeat.Linecount = 5
        Me.CS_EDT_M_Repeat.LYO = "X=2;Y=8"
        Me.CS_EDT_M_Repeat.Location = New System.Drawing.Point(60, 179)
        Me.CS_EDT_M_Repeat.Multiline = True
        Me.CS_EDT_M_Repeat.Name = "CS_EDT_M_Repeat"
        Me.CS_EDT_M_Repeat.OPS = ""
        Me.CS_EDT_M_Repeat.Size = New System.Drawing.Size(60, 20)
        Me.CS_EDT_M_Repeat.ST = "CS_EDT_M_Repeat"
        Me.CS_EDT_M_Repeat.SZ = New System.Drawing.Size(250, 20)
        Me.CS_EDT_M_Repeat.TabIndex = 100
        Me.CS_EDT_M_Repeat.Tag = ""
        Me.CS_EDT_M_Repeat.Visible = False
        '
        'CS_EDT_M_Release
        '
        Me.CS_EDT_M_Release.BackColor = System.Drawing.Color.White
        Me.CS_EDT_M_Release.BorderStyle = System.Windows.Forms.BorderStyle.FixedSingle
        Me.CS_EDT_M_Release.CT = ""
        Me.CS_EDT_M_Release.Font = New System.Drawing.Font("Segoe UI", 10.0!, System.Drawing.FontStyle.Bold, System.Drawing.GraphicsUnit.Pixel)
        Me.CS_EDT_M_Release.Linecount = 5
        Me.CS_EDT_M_Release.LYO = "X=2;Y=7;MEASURE=N"
        Me.CS_EDT_M_Release.Location = New System.Drawing.Point(60, 159)
        Me.CS_EDT_M_Release.Multiline = True
        Me.CS_EDT_M_Release.Name = "CS_EDT_M_Release"
        Me.CS_EDT_M_Release.OPS = ""
        Me.CS_EDT_M_Release.Size = New System.Drawing.Size(60, 20)
        Me.CS_EDT_M_Release.ST = "CS_EDT_M_Release"
        Me.CS_EDT_M_Release.SZ = New System.Drawing.Size(250, 20)
        Me.CS_EDT_M_Release.TabIndex = 100
        Me.CS_EDT_M_Release.Tag = ""
        Me.CS_EDT_M_Release.Visible = False
        '
        'CS_EDT_M_Macro
        '
        Me.CS_EDT_M_Macro.BackColor = System.Drawing.Color.White
        Me.CS_EDT_M_Macro.BorderStyle = System.Windows.Forms.BorderStyle.FixedSingle
        Me.CS_EDT_M_Macro.CT = ""
        Me.CS_EDT_M_Macro.Font = New System.Drawing.Font("Segoe UI", 10.0!, System.Drawing.FontStyle.Bold, System.Drawing.GraphicsUnit.Pixel)
        Me.CS_EDT_M_Macro.Linecount = 5
        Me.CS_EDT_M_Macro.LYO = "X=2;Y=6"
        Me.CS_EDT_M_Macro.Location = New System.Drawing.Point(60, 139)
        Me.CS_EDT_M_Macro.Multiline = True
        Me.CS_EDT_M_Macro.Name = "CS_EDT_M_Macro"
        Me.CS_EDT_M_Macro.OPS = ""
        Me.CS_EDT_M_Macro.Size = New System.Drawing.Size(60, 20)
        Me.CS_EDT_M_Macro.ST = "CS_EDT_M_Macro"
        Me.CS_EDT_M_Macro.SZ = New System.Drawing.Size(250, 20)
        Me.CS_EDT_M_Macro.TabIndex = 100
        Me.CS_EDT_M_Macro.Tag = ""
        Me.CS_EDT_M_Macro.Visible = False
        '
        'CS_EDT_M_Description
        '
        Me.CS_EDT_M_Description.BackColor = System.Drawing.Color.White
        Me.CS_EDT_M_Description.BorderStyle = System.Windows.Forms.BorderStyle.FixedSingle
        Me.CS_EDT_M_Description.CT = ""
        Me.CS_EDT_M_Description.Font = New System.Drawing.Font("Segoe UI", 10.0!, System.Drawing.FontStyle.Bold, System.Drawing.GraphicsUnit.Pixel)
        Me.CS_EDT_M_Description.Linecount = 3
        Me.CS_EDT_M_Description.LYO = "X=2;Y=4"
        Me.CS_EDT_M_Description.Location = New System.Drawing.Point(60, 100)
        Me.CS_EDT_M_Description.Multiline = True
        Me.CS_EDT_M_Description.Name = "CS_EDT_M_Description"
        Me.CS_EDT_M_Description.OPS = ""
        Me.CS_EDT_M_Description.Size = New System.Drawing.Size(60, 20)
        Me.CS_EDT_M_Description.ST = "CS_EDT_M_Description"
        Me.CS_EDT_M_Description.SZ = New System.Drawing.Size(250, 20)
        Me.CS_EDT_M_Description.TabIndex = 100
        Me.CS_EDT_M_Description.Tag = ""
        Me.CS_EDT_M_Description.Visible = False
        '
        'CS_EDT_M_Hotkey
        '
        Me.CS_EDT_M_Hotkey.BackColor = System.Drawing.Color.White
        Me.CS_EDT_M_Hotkey.BorderStyle = System.Windows.Forms.BorderStyle.FixedSingle
        Me.CS_EDT_M_Hotkey.CT = ""
        Me.CS_EDT_M_Hotkey.Font = New System.Drawing.Font("Segoe UI", 10.0!, System.Drawing.FontStyle.Bold, System.Drawing.GraphicsUnit.Pixel)
        Me.CS_EDT_M_Hotkey.Linecount = 1
        Me.CS_EDT_M_Hotkey.LYO = "X=2;Y=5"
        Me.CS_EDT_M_Hotkey.Location = New System.Drawing.Point(60, 120)
        Me.CS_EDT_M_Hotkey.Name = "CS_EDT_M_Hotkey"
        Me.CS_EDT_M_Hotkey.OPS = ""
        Me.CS_EDT_M_Hotkey.Size = New System.Drawing.Size(60, 21)
        Me.CS_EDT_M_Hotkey.ST = "CS_EDT_M_Hotkey"
        Me.CS_EDT_M_Hotkey.SZ = New System.Drawing.Size(250, 20)
        Me.CS_EDT_M_Hotkey.TabIndex = 0
        Me.CS_EDT_M_Hotkey.Tag = ""
        Me.CS_EDT_M_Hotkey.Visible = False
        '
        'CS_EDT_M_Text
        '
        Me.CS_EDT_M_Text.BackColor = System.Drawing.Color.White
        Me.CS_EDT_M_Text.BorderStyle = System.Windows.Forms.BorderStyle.FixedSingle
        Me.CS_EDT_M_Text.CT = ""
        Me.CS_EDT_M_Text.Font = New System.Drawing.Font("Segoe UI", 10.0!, System.Drawing.FontStyle.Bold, System.Drawing.GraphicsUnit.Pixel)
        Me.CS_EDT_M_Text.Linecount = 1
        Me.CS_EDT_M_Text.LYO = "X=2;Y=3"
        Me.CS_EDT_M_Text.Location = New System.Drawing.Point(60, 80)
        Me.CS_EDT_M_Text.Name = "CS_EDT_M_Text"
        Me.CS_EDT_M_Text.OPS = ""
        Me.CS_EDT_M_Text.Size = New System.Drawing.Size(60, 21)
        Me.CS_EDT_M_Text.ST = "CS_EDT_M_Text"
        Me.CS_EDT_M_Text.SZ = New System.Drawing.Size(250, 20)
        Me.CS_EDT_M_Text.TabIndex = 100
        Me.CS_EDT_M_Text.Tag = ""
        Me.CS_EDT_M_Text.Visible = False
        '
        'CS_BTN_M_Picture
        '
        Me.CS_BTN_M_Picture._Pic = ""
        Me.CS_BTN_M_Picture.Align = Calleza.Alignment2.Center2
        Me.CS_BTN_M_Picture.CT = "BS"
        Me.CS_BTN_M_Picture.Font = New System.Drawing.Font("Segoe UI", 12.0!, System.Drawing.FontStyle.Regular, System.Drawing.GraphicsUnit.Pixel)
        Me.CS_BTN_M_Picture.LYO = "X=2;Y=2;Fixed_W;Fixed_H;No_Text"
        Me.CS_BTN_M_Picture.Location = New System.Drawing.Point(60, 20)
        Me.CS_BTN_M_Picture.Name = "CS_BTN_M_Picture"
        Me.CS_BTN_M_Picture.Size = New System.Drawing.Size(60, 60)
        Me.CS_BTN_M_Picture.ST = "CS_BTN_M_Picture"
        Me.CS_BTN_M_Picture.SZ = New System.Drawing.Size(60, 60)
        Me.CS_BTN_M_Picture.TabIndex = 100
        Me.CS_BTN_M_Picture.TabStop = False
        Me.CS_BTN_M_Picture.Tag = ""
        Me.CS_BTN_M_Picture.Visible = False
        '
        'CS_EDT_M_Name
        '
        Me.CS_EDT_M_Name.BackColor = System.Drawing.Color.White
        Me.CS_EDT_M_Name.BorderStyle = System.Windows.Forms.BorderStyle.FixedSingle
        Me.CS_EDT_M_Name.CT = ""
        Me.CS_EDT_M_Name.Font = New System.Drawing.Font("Segoe UI", 10.0!, System.Drawing.FontStyle.Bold, System.Drawing.GraphicsUnit.Pixel)
        Me.CS_EDT_M_Name.Linecount = 1
        Me.CS_EDT_M_Name.LYO = "X=2;Y=1"
        Me.CS_EDT_M_Name.Location = New System.Drawing.Point(60, 0)
        Me.CS_EDT_M_Name.Name = "CS_EDT_M_Name"
        Me.CS_EDT_M_Name.OPS = ""
        Me.CS_EDT_M_Name.Size = New System.Drawing.Size(60, 21)
        Me.CS_EDT_M_Name.ST = "CS_EDT_M_Name"
        Me.CS_EDT_M_Name.SZ = New System.Drawing.Size(250, 20)
        Me.CS_EDT_M_Name.TabIndex = 100
        Me.CS_EDT_M_Name.Tag = ""
        Me.CS_EDT_M_Name.Visible = False
        '
        'CS_LBL_M_Repeat
        '
        Me.CS_LBL_M_Repeat.CT = ""
        Me.CS_LBL_M_Repeat.Font = New System.Drawing.Font("Segoe UI", 12.0!, System.Drawing.FontStyle.Regular, System.Drawing.GraphicsUnit.Pixel)
        Me.CS_LBL_M_Repeat.LYO = "X=1;Y=8"
        Me.CS_LBL_M_Repeat.Location = New System.Drawing.Point(0, 180)
        Me.CS_LBL_M_Repeat.Name = "CS_LBL_M_Repeat"
        Me.CS_LBL_M_Repeat.Size = New System.Drawing.Size(60, 20)
        Me.CS_LBL_M_Repeat.ST = "CS_EDT_M_Repeat"
        Me.CS_LBL_M_Repeat.SZ = New System.Drawing.Size(60, 20)
        Me.CS_LBL_M_Repeat.TabIndex = 100
        Me.CS_LBL_M_Repeat.Tag = ""
        Me.CS_LBL_M_Repeat.Text = "Wiederholung:"
        Me.CS_LBL_M_Repeat.TextAlign = System.Drawing.ContentAlignment.TopRight
        Me.CS_LBL_M_Repeat.Visible = False
        '
        'CS_LBL_M_Release
        '
        Me.CS_LBL_M_Release.CT = ""
        Me.CS_LBL_M_Release.Font = New System.Drawing.Font("Segoe UI", 12.0!, System.Drawing.FontStyle.Regular, System.Drawing.GraphicsUnit.Pixel)
        Me.CS_LBL_M_Release.LYO = "X=1;Y=7"
        Me.CS_LBL_M_Release.Location = New System.Drawing.Point(0, 160)
        Me.CS_LBL_M_Release.Name = "CS_LBL_M_Release"
        Me.CS_LBL_M_Release.Size = New System.Drawing.Size(60, 20)
        Me.CS_LBL_M_Release.ST = "CS_EDT_M_Release"
        Me.CS_LBL_M_Release.SZ = New System.Drawing.Size(60, 20)
        Me.CS_LBL_M_Release.TabIndex = 100
        Me.CS_LBL_M_Release.Tag = ""
        Me.CS_LBL_M_Release.Text = "Loslassen:"
        Me.CS_LBL_M_Release.TextAlign = System.Drawing.ContentAlignment.TopRight
        Me.CS_LBL_M_Release.Visible = False
        '
        'CS_LBL_M_Macro
        '
        Me.CS_LBL_M_Macro.CT = ""
        Me.CS_LBL_M_Macro.Font = New System.Drawing.Font("Segoe UI", 12.0!, System.Drawing.FontStyle.Regular, System.Drawing.GraphicsUnit.Pixel)
        Me.CS_LBL_M_Macro.LYO = "X=1;Y=6"
        Me.CS_LBL_M_Macro.Location = New System.Drawing.Point(0, 140)
        Me.CS_LBL_M_Macro.Name = "CS_LBL_M_Macro"
        Me.CS_LBL_M_Macro.Size = New System.Drawing.Size(60, 20)
        Me.CS_LBL_M_Macro.ST = "CS_EDT_M_Macro"
        Me.CS_LBL_M_Macro.SZ = New System.Drawing.Size(60, 20)
        Me.CS_LBL_M_Macro.TabIndex = 100
        Me.CS_LBL_M_Macro.Tag = ""
        Me.CS_LBL_M_Macro.Text = "Makro:"
        Me.CS_LBL_M_Macro.TextAlign = System.Drawing.ContentAlignment.TopRight
        Me.CS_LBL_M_Macro.Visible = False
        '
        'CS_LBL_M_Hotkey
        '
        Me.CS_LBL_M_Hotkey.CT = ""
        Me.CS_LBL_M_Hotkey.Font = New System.Drawing.Font("Segoe UI", 12.0!, System.Drawing.FontStyle.Regular, System.Drawing.GraphicsUnit.Pixel)
        Me.CS_LBL_M_Hotkey.LYO = "X=1;Y=5"
        Me.CS_LBL_M_Hotkey.Location = New System.Drawing.Point(0, 120)
        Me.CS_LBL_M_Hotkey.Name = "CS_LBL_M_Hotkey"
        Me.CS_LBL_M_Hotkey.Size = New System.Drawing.Size(60, 20)
        Me.CS_LBL_M_Hotkey.ST = "CS_EDT_M_Hotkey"
        Me.CS_LBL_M_Hotkey.SZ = New System.Drawing.Size(60, 20)
        Me.CS_LBL_M_Hotkey.TabIndex = 100
        Me.CS_LBL_M_Hotkey.Tag = ""
        Me.CS_LBL_M_Hotkey.Text = "Tastenkombination:"
        Me.CS_LBL_M_Hotkey.TextAlign = System.Drawing.ContentAlignment.TopRight
        Me.CS_LBL_M_Hotkey.Visible = False
        '
        'CS_LBL_M_Description
        '
        Me.CS_LBL_M_Description.CT = ""
    End Sub

End Class
End Namespace
