Namespace Calleza
Partial Class CncSettingsDialog
    Inherits DialogBase

    <DebuggerStepThrough()>
    Private Sub InitializeComponentPart5()
        Me.CS_UD_TLS_Z_Approach.BackColor = System.Drawing.Color.White
        Me.CS_UD_TLS_Z_Approach.CT = ""
        Me.CS_UD_TLS_Z_Approach.Custom_Format = ""
        Me.CS_UD_TLS_Z_Approach.Def = 0R
        Me.CS_UD_TLS_Z_Approach.Inc = -1.0R
        Me.CS_UD_TLS_Z_Approach.LYO = "X=2;Y=7"
        Me.CS_UD_TLS_Z_Approach.Location = New System.Drawing.Point(60, 140)
        Me.CS_UD_TLS_Z_Approach.Margin = New System.Windows.Forms.Padding(5)
        Me.CS_UD_TLS_Z_Approach.Max = 10000.0R
        Me.CS_UD_TLS_Z_Approach.Min = 0R
        Me.CS_UD_TLS_Z_Approach.Name = "CS_UD_TLS_Z_Approach"
        Me.CS_UD_TLS_Z_Approach.OPS = ""
        Me.CS_UD_TLS_Z_Approach.Size = New System.Drawing.Size(60, 20)
        Me.CS_UD_TLS_Z_Approach.ST = "CS_UD_TLS_Z_Approach"
        Me.CS_UD_TLS_Z_Approach.Stellen = -1
        Me.CS_UD_TLS_Z_Approach.Steps = False
        Me.CS_UD_TLS_Z_Approach.SZ = New System.Drawing.Size(60, 20)
        Me.CS_UD_TLS_Z_Approach.TabIndex = 100
        Me.CS_UD_TLS_Z_Approach.Tag = ""
        Me.CS_UD_TLS_Z_Approach.Unit = Unit2.Length
        Me.CS_UD_TLS_Z_Approach.Visible = False
        Me.CS_LBL_TLS_Z_Approach.CT = ""
        Me.CS_LBL_TLS_Z_Approach.Font = New System.Drawing.Font("Segoe UI", 12.0!, System.Drawing.FontStyle.Regular, System.Drawing.GraphicsUnit.Pixel)
        Me.CS_LBL_TLS_Z_Approach.LYO = "X=1;Y=7"
        Me.CS_LBL_TLS_Z_Approach.Location = New System.Drawing.Point(0, 140)
        Me.CS_LBL_TLS_Z_Approach.Name = "CS_LBL_TLS_Z_Approach"
        Me.CS_LBL_TLS_Z_Approach.Size = New System.Drawing.Size(60, 20)
        Me.CS_LBL_TLS_Z_Approach.ST = "CS_UD_TLS_Z_Approach"
        Me.CS_LBL_TLS_Z_Approach.SZ = New System.Drawing.Size(80, 20)
        Me.CS_LBL_TLS_Z_Approach.TabIndex = 100
        Me.CS_LBL_TLS_Z_Approach.Tag = ""
        Me.CS_LBL_TLS_Z_Approach.Text = "Anfahrhöhe:"
        Me.CS_LBL_TLS_Z_Approach.TextAlign = System.Drawing.ContentAlignment.TopRight
        Me.CS_LBL_TLS_Z_Approach.Visible = False
        Me.CS_LBL_TLS_Mode.CT = ""
        Me.CS_LBL_TLS_Mode.Font = New System.Drawing.Font("Segoe UI", 12.0!, System.Drawing.FontStyle.Regular, System.Drawing.GraphicsUnit.Pixel)
        Me.CS_LBL_TLS_Mode.LYO = "X=1;Y=1"
        Me.CS_LBL_TLS_Mode.Location = New System.Drawing.Point(0, 0)
        Me.CS_LBL_TLS_Mode.Name = "CS_LBL_TLS_Mode"
        Me.CS_LBL_TLS_Mode.Size = New System.Drawing.Size(60, 20)
        Me.CS_LBL_TLS_Mode.ST = "CS_LST_TLS_Mode"
        Me.CS_LBL_TLS_Mode.SZ = New System.Drawing.Size(60, 20)
        Me.CS_LBL_TLS_Mode.TabIndex = 100
        Me.CS_LBL_TLS_Mode.Tag = ""
        Me.CS_LBL_TLS_Mode.Text = "Modus:"
        Me.CS_LBL_TLS_Mode.TextAlign = System.Drawing.ContentAlignment.TopRight
        Me.CS_LBL_TLS_Mode.Visible = False
        Me.CS_LST_TLS_Mode.BackColor = System.Drawing.Color.White
        Me.CS_LST_TLS_Mode.CT = ""
        Me.CS_LST_TLS_Mode.Font = New System.Drawing.Font("Segoe UI", 12.0!, System.Drawing.FontStyle.Regular, System.Drawing.GraphicsUnit.Pixel)
        Me.CS_LST_TLS_Mode.Items = "TLS_Man_Work;TLS_Man_Free;TLS_Man_Fixed;TLS_Auto"
        Me.CS_LST_TLS_Mode.LYO = "X=2;Y=1"
        Me.CS_LST_TLS_Mode.Location = New System.Drawing.Point(60, 0)
        Me.CS_LST_TLS_Mode.Margin = New System.Windows.Forms.Padding(5)
        Me.CS_LST_TLS_Mode.Name = "CS_LST_TLS_Mode"
        Me.CS_LST_TLS_Mode.Size = New System.Drawing.Size(60, 20)
        Me.CS_LST_TLS_Mode.ST = "CS_LST_TLS_Mode"
        Me.CS_LST_TLS_Mode.SZ = New System.Drawing.Size(60, 20)
        Me.CS_LST_TLS_Mode.TabIndex = 100
        Me.CS_LST_TLS_Mode.Tag = ""
        Me.CS_LST_TLS_Mode.Typ = DataDialogType.Presets
        Me.CS_LST_TLS_Mode.Visible = False
        Me.CS_LBL_TLS_Out_Blow.CT = ""
        Me.CS_LBL_TLS_Out_Blow.Font = New System.Drawing.Font("Segoe UI", 12.0!, System.Drawing.FontStyle.Regular, System.Drawing.GraphicsUnit.Pixel)
        Me.CS_LBL_TLS_Out_Blow.LYO = "X=1;Y=12"
        Me.CS_LBL_TLS_Out_Blow.Location = New System.Drawing.Point(0, 241)
        Me.CS_LBL_TLS_Out_Blow.Name = "CS_LBL_TLS_Out_Blow"
        Me.CS_LBL_TLS_Out_Blow.Size = New System.Drawing.Size(60, 20)
        Me.CS_LBL_TLS_Out_Blow.ST = "CS_LST_TLS_Out_Blow"
        Me.CS_LBL_TLS_Out_Blow.SZ = New System.Drawing.Size(60, 20)
        Me.CS_LBL_TLS_Out_Blow.TabIndex = 100
        Me.CS_LBL_TLS_Out_Blow.Tag = ""
        Me.CS_LBL_TLS_Out_Blow.Text = "Ausgang Reinungungsluft:"
        Me.CS_LBL_TLS_Out_Blow.TextAlign = System.Drawing.ContentAlignment.TopRight
        Me.CS_LBL_TLS_Out_Blow.Visible = False
        Me.CS_LST_TLS_Out_Blow.BackColor = System.Drawing.Color.White
        Me.CS_LST_TLS_Out_Blow.CT = ""
        Me.CS_LST_TLS_Out_Blow.Font = New System.Drawing.Font("Segoe UI", 12.0!, System.Drawing.FontStyle.Regular, System.Drawing.GraphicsUnit.Pixel)
        Me.CS_LST_TLS_Out_Blow.Items = ""
        Me.CS_LST_TLS_Out_Blow.LYO = "X=2;Y=12"
        Me.CS_LST_TLS_Out_Blow.Location = New System.Drawing.Point(60, 241)
        Me.CS_LST_TLS_Out_Blow.Margin = New System.Windows.Forms.Padding(5)
        Me.CS_LST_TLS_Out_Blow.Name = "CS_LST_TLS_Out_Blow"
        Me.CS_LST_TLS_Out_Blow.Size = New System.Drawing.Size(60, 20)
        Me.CS_LST_TLS_Out_Blow.ST = "CS_LST_TLS_Out_Blow"
        Me.CS_LST_TLS_Out_Blow.SZ = New System.Drawing.Size(60, 20)
        Me.CS_LST_TLS_Out_Blow.TabIndex = 100
        Me.CS_LST_TLS_Out_Blow.TabStop = False
        Me.CS_LST_TLS_Out_Blow.Tag = ""
        Me.CS_LST_TLS_Out_Blow.Typ = DataDialogType.CNC_Outputs
        Me.CS_LST_TLS_Out_Blow.Visible = False
        Me.CS_LBL_TLS_Out_Cover.CT = ""
        Me.CS_LBL_TLS_Out_Cover.Font = New System.Drawing.Font("Segoe UI", 12.0!, System.Drawing.FontStyle.Regular, System.Drawing.GraphicsUnit.Pixel)
        Me.CS_LBL_TLS_Out_Cover.LYO = "X=1;Y=11"
        Me.CS_LBL_TLS_Out_Cover.Location = New System.Drawing.Point(0, 219)
        Me.CS_LBL_TLS_Out_Cover.Name = "CS_LBL_TLS_Out_Cover"
        Me.CS_LBL_TLS_Out_Cover.Size = New System.Drawing.Size(60, 20)
        Me.CS_LBL_TLS_Out_Cover.ST = "CS_LST_TLS_Out_Cover"
        Me.CS_LBL_TLS_Out_Cover.SZ = New System.Drawing.Size(60, 20)
        Me.CS_LBL_TLS_Out_Cover.TabIndex = 100
        Me.CS_LBL_TLS_Out_Cover.Tag = ""
        Me.CS_LBL_TLS_Out_Cover.Text = "Ausgang Abdeckung öffnen:"
        Me.CS_LBL_TLS_Out_Cover.TextAlign = System.Drawing.ContentAlignment.TopRight
        Me.CS_LBL_TLS_Out_Cover.Visible = False
        Me.CS_LST_TLS_Out_Cover.BackColor = System.Drawing.Color.White
        Me.CS_LST_TLS_Out_Cover.CT = ""
        Me.CS_LST_TLS_Out_Cover.Font = New System.Drawing.Font("Segoe UI", 12.0!, System.Drawing.FontStyle.Regular, System.Drawing.GraphicsUnit.Pixel)
        Me.CS_LST_TLS_Out_Cover.Items = ""
        Me.CS_LST_TLS_Out_Cover.LYO = "X=2;Y=11"
        Me.CS_LST_TLS_Out_Cover.Location = New System.Drawing.Point(60, 219)
        Me.CS_LST_TLS_Out_Cover.Margin = New System.Windows.Forms.Padding(5)
        Me.CS_LST_TLS_Out_Cover.Name = "CS_LST_TLS_Out_Cover"
        Me.CS_LST_TLS_Out_Cover.Size = New System.Drawing.Size(60, 20)
        Me.CS_LST_TLS_Out_Cover.ST = "CS_LST_TLS_Out_Cover"
        Me.CS_LST_TLS_Out_Cover.SZ = New System.Drawing.Size(60, 20)
        Me.CS_LST_TLS_Out_Cover.TabIndex = 100
        Me.CS_LST_TLS_Out_Cover.TabStop = False
        Me.CS_LST_TLS_Out_Cover.Tag = ""
        Me.CS_LST_TLS_Out_Cover.Typ = DataDialogType.CNC_Outputs
        Me.CS_LST_TLS_Out_Cover.Visible = False
        Me.CS_LBL_TLS_Height.CT = ""
        Me.CS_LBL_TLS_Height.Font = New System.Drawing.Font("Segoe UI", 12.0!, System.Drawing.FontStyle.Regular, System.Drawing.GraphicsUnit.Pixel)
        Me.CS_LBL_TLS_Height.LYO = "X=1;Y=5"
        Me.CS_LBL_TLS_Height.Location = New System.Drawing.Point(0, 80)
        Me.CS_LBL_TLS_Height.Name = "CS_LBL_TLS_Height"
        Me.CS_LBL_TLS_Height.Size = New System.Drawing.Size(60, 20)
        Me.CS_LBL_TLS_Height.ST = "CS_UD_TLS_Height"
        Me.CS_LBL_TLS_Height.SZ = New System.Drawing.Size(60, 20)
        Me.CS_LBL_TLS_Height.TabIndex = 100
        Me.CS_LBL_TLS_Height.Tag = ""
        Me.CS_LBL_TLS_Height.Text = "Sensorhöhe:"
        Me.CS_LBL_TLS_Height.TextAlign = System.Drawing.ContentAlignment.TopRight
        Me.CS_LBL_TLS_Height.Visible = False
        Me.TlsFLabel.CT = ""
        Me.TlsFLabel.Font = New System.Drawing.Font("Segoe UI", 12.0!, System.Drawing.FontStyle.Regular, System.Drawing.GraphicsUnit.Pixel)
        Me.TlsFLabel.LYO = "X=1;Y=3"
        Me.TlsFLabel.Location = New System.Drawing.Point(0, 40)
        Me.TlsFLabel.Name = "CS_LBL_TLS_F"
        Me.TlsFLabel.Size = New System.Drawing.Size(60, 20)
        Me.TlsFLabel.ST = "CS_UD_TLS_F"
        Me.TlsFLabel.SZ = New System.Drawing.Size(60, 20)
        Me.TlsFLabel.TabIndex = 100
        Me.TlsFLabel.Tag = ""
        Me.TlsFLabel.Text = "Messgeschwindigkeit:"
        Me.TlsFLabel.TextAlign = System.Drawing.ContentAlignment.TopRight
        Me.TlsFLabel.Visible = False
        Me.CS_LBL_TLS_Back_Off.CT = ""
        Me.CS_LBL_TLS_Back_Off.Font = New System.Drawing.Font("Segoe UI", 12.0!, System.Drawing.FontStyle.Regular, System.Drawing.GraphicsUnit.Pixel)
        Me.CS_LBL_TLS_Back_Off.LYO = "X=1;Y=4"
        Me.CS_LBL_TLS_Back_Off.Location = New System.Drawing.Point(0, 60)
        Me.CS_LBL_TLS_Back_Off.Name = "CS_LBL_TLS_Back_Off"
        Me.CS_LBL_TLS_Back_Off.Size = New System.Drawing.Size(60, 20)
        Me.CS_LBL_TLS_Back_Off.ST = "CS_UD_TLS_Back_Off"
        Me.CS_LBL_TLS_Back_Off.SZ = New System.Drawing.Size(60, 20)
        Me.CS_LBL_TLS_Back_Off.TabIndex = 100
        Me.CS_LBL_TLS_Back_Off.Tag = ""
        Me.CS_LBL_TLS_Back_Off.Text = "Rückfahrweg:"
        Me.CS_LBL_TLS_Back_Off.TextAlign = System.Drawing.ContentAlignment.TopRight
        Me.CS_LBL_TLS_Back_Off.Visible = False
        Me.TlsFUpDown.Auto = False
        Me.TlsFUpDown.BackColor = System.Drawing.Color.White
        Me.TlsFUpDown.CT = ""
        Me.TlsFUpDown.Custom_Format = ""
        Me.TlsFUpDown.Def = 0.1R
        Me.TlsFUpDown.Inc = -1.0R
        Me.TlsFUpDown.LYO = "X=2;Y=3"
        Me.TlsFUpDown.Location = New System.Drawing.Point(60, 40)
        Me.TlsFUpDown.Margin = New System.Windows.Forms.Padding(5)
        Me.TlsFUpDown.Max = 10000.0R
        Me.TlsFUpDown.Min = 0.01R
        Me.TlsFUpDown.Name = "CS_UD_TLS_F"
        Me.TlsFUpDown.OPS = ""
        Me.TlsFUpDown.Size = New System.Drawing.Size(60, 20)
        Me.TlsFUpDown.ST = "CS_UD_TLS_F"
        Me.TlsFUpDown.Stellen = -1
        Me.TlsFUpDown.Steps = True
        Me.TlsFUpDown.SZ = New System.Drawing.Size(60, 20)
        Me.TlsFUpDown.TabIndex = 100
        Me.TlsFUpDown.Tag = ""
        Me.TlsFUpDown.Unit = Unit2.Feed
        Me.TlsFUpDown.Visible = False
        Me.CS_UD_TLS_Back_Off.Auto = False
        Me.CS_UD_TLS_Back_Off.BackColor = System.Drawing.Color.White
        Me.CS_UD_TLS_Back_Off.CT = ""
        Me.CS_UD_TLS_Back_Off.Custom_Format = ""
        Me.CS_UD_TLS_Back_Off.Def = 1.0R
        Me.CS_UD_TLS_Back_Off.Inc = -1.0R
        Me.CS_UD_TLS_Back_Off.LYO = "X=2;Y=4"
        Me.CS_UD_TLS_Back_Off.Location = New System.Drawing.Point(60, 60)
        Me.CS_UD_TLS_Back_Off.Margin = New System.Windows.Forms.Padding(5)
        Me.CS_UD_TLS_Back_Off.Max = 100.0R
        Me.CS_UD_TLS_Back_Off.Min = 0.1R
        Me.CS_UD_TLS_Back_Off.Name = "CS_UD_TLS_Back_Off"
        Me.CS_UD_TLS_Back_Off.OPS = ""
        Me.CS_UD_TLS_Back_Off.Size = New System.Drawing.Size(60, 20)
        Me.CS_UD_TLS_Back_Off.ST = "CS_UD_TLS_Back_Off"
        Me.CS_UD_TLS_Back_Off.Stellen = -1
        Me.CS_UD_TLS_Back_Off.Steps = True
        Me.CS_UD_TLS_Back_Off.SZ = New System.Drawing.Size(60, 20)
        Me.CS_UD_TLS_Back_Off.TabIndex = 100
        Me.CS_UD_TLS_Back_Off.Tag = ""
        Me.CS_UD_TLS_Back_Off.Unit = Unit2.Length
        Me.CS_UD_TLS_Back_Off.Visible = False
        Me.CS_BTN_TLS_Pos._Pic = ""
        Me.CS_BTN_TLS_Pos.Align = Alignment2.Center2
        Me.CS_BTN_TLS_Pos.CT = "Pos_TLS"
        Me.CS_BTN_TLS_Pos.Font = New System.Drawing.Font("Segoe UI", 12.0!, System.Drawing.FontStyle.Regular, System.Drawing.GraphicsUnit.Pixel)
        Me.CS_BTN_TLS_Pos.LYO = "X=1;Y=6;L=2"
        Me.CS_BTN_TLS_Pos.Location = New System.Drawing.Point(0, 100)
        Me.CS_BTN_TLS_Pos.Name = "CS_BTN_TLS_Pos"
        Me.CS_BTN_TLS_Pos.Size = New System.Drawing.Size(60, 40)
        Me.CS_BTN_TLS_Pos.ST = "CS_BTN_TLS_Pos"
        Me.CS_BTN_TLS_Pos.SZ = New System.Drawing.Size(60, 40)
        Me.CS_BTN_TLS_Pos.TabIndex = 100
        Me.CS_BTN_TLS_Pos.TabStop = False
        Me.CS_BTN_TLS_Pos.Tag = ""
        Me.CS_BTN_TLS_Pos.Visible = False
        Me.CS_UD_TLS_Height.Auto = False
        Me.CS_UD_TLS_Height.BackColor = System.Drawing.Color.White
        Me.CS_UD_TLS_Height.CT = ""
        Me.CS_UD_TLS_Height.Custom_Format = ""
        Me.CS_UD_TLS_Height.Def = 0R
        Me.CS_UD_TLS_Height.Inc = -1.0R
        Me.CS_UD_TLS_Height.LYO = "X=2;Y=5"
        Me.CS_UD_TLS_Height.Location = New System.Drawing.Point(60, 80)
        Me.CS_UD_TLS_Height.Margin = New System.Windows.Forms.Padding(5)
        Me.CS_UD_TLS_Height.Max = 1000.0R
        Me.CS_UD_TLS_Height.Min = -1000.0R
        Me.CS_UD_TLS_Height.Name = "CS_UD_TLS_Height"
        Me.CS_UD_TLS_Height.OPS = ""
        Me.CS_UD_TLS_Height.Size = New System.Drawing.Size(60, 20)
        Me.CS_UD_TLS_Height.ST = "CS_UD_TLS_Height"
        Me.CS_UD_TLS_Height.Stellen = -1
        Me.CS_UD_TLS_Height.Steps = True
        Me.CS_UD_TLS_Height.SZ = New System.Drawing.Size(60, 20)
        Me.CS_UD_TLS_Height.TabIndex = 100
        Me.CS_UD_TLS_Height.Tag = ""
        Me.CS_UD_TLS_Height.Unit = Unit2.Length
        Me.CS_UD_TLS_Height.Visible = False
        Me.CS_PNL_Misc.BackColor = System.Drawing.Color.White
        Me.CS_PNL_Misc.Controls.Add(Me.CS_CHK_Sound)
        Me.CS_PNL_Misc.Controls.Add(Me.CS_CHK_Tooltips)
        Me.CS_PNL_Misc.Controls.Add(Me.GE_LST_Scale)
        Me.CS_PNL_Misc.Controls.Add(Me.CS_UD_Scale)
        Me.CS_PNL_Misc.Controls.Add(Me.CS_CHK_Stop_BTN)
        Me.CS_PNL_Misc.Controls.Add(Me.CS_LBL_Visible_BTNs)
        Me.CS_PNL_Misc.Controls.Add(Me.CS_LBL_Surface_F)
        Me.CS_PNL_Misc.Controls.Add(Me.CS_UD_Back_Off_Dist)
        Me.CS_PNL_Misc.Controls.Add(Me.CS_LBL_Back_Off_Dist)
        Me.CS_PNL_Misc.Controls.Add(Me.CS_UD_Surface_F)
        Me.CS_PNL_Misc.Controls.Add(Me.CS_CHK_TLS_BTN)
        Me.CS_PNL_Misc.Controls.Add(Me.CS_CHK_Surfacescan_BTN)
        Me.CS_PNL_Misc.Controls.Add(Me.CS_CHK_Home_BTN)
        Me.CS_PNL_Misc.Controls.Add(Me.CS_CHK_Dragknife_BTN)
        Me.CS_PNL_Misc.LYO = ""
        Me.CS_PNL_Misc.Location = New System.Drawing.Point(1110, 520)
        Me.CS_PNL_Misc.Name = "CS_PNL_Misc"
        Me.CS_PNL_Misc.Size = New System.Drawing.Size(124, 241)
        Me.CS_PNL_Misc.TabIndex = 100
        Me.CS_PNL_Misc.Visible = False
        Me.CS_CHK_Sound.BackColor = System.Drawing.Color.White
        Me.CS_CHK_Sound.CT = ""
        Me.CS_CHK_Sound.Def = False
        Me.CS_CHK_Sound.LYO = "X=1;Y=13;L=2;ALIGN=R"
        Me.CS_CHK_Sound.Location = New System.Drawing.Point(0, 220)
        Me.CS_CHK_Sound.Name = "CS_CHK_Sound"
        Me.CS_CHK_Sound.Size = New System.Drawing.Size(120, 20)
        Me.CS_CHK_Sound.ST = "CS_CHK_Sound"
        Me.CS_CHK_Sound.SZ = New System.Drawing.Size(120, 20)
        Me.CS_CHK_Sound.TabIndex = 100
        Me.CS_CHK_Tooltips.BackColor = System.Drawing.Color.White
        Me.CS_CHK_Tooltips.CT = ""
        Me.CS_CHK_Tooltips.Def = False
        Me.CS_CHK_Tooltips.LYO = "X=1;Y=12;L=2;ALIGN=R"
        Me.CS_CHK_Tooltips.Location = New System.Drawing.Point(0, 200)
        Me.CS_CHK_Tooltips.Name = "CS_CHK_Tooltips"
        Me.CS_CHK_Tooltips.Size = New System.Drawing.Size(120, 20)
        Me.CS_CHK_Tooltips.ST = "GE_CHK_Tooltips"
        Me.CS_CHK_Tooltips.SZ = New System.Drawing.Size(120, 20)
        Me.CS_CHK_Tooltips.TabIndex = 100
        Me.GE_LST_Scale.CT = ""
        Me.GE_LST_Scale.Font = New System.Drawing.Font("Segoe UI", 12.0!, System.Drawing.FontStyle.Regular, System.Drawing.GraphicsUnit.Pixel)
        Me.GE_LST_Scale.LYO = "X=1;Y=11"
        Me.GE_LST_Scale.Location = New System.Drawing.Point(0, 180)
        Me.GE_LST_Scale.Name = "GE_LST_Scale"
        Me.GE_LST_Scale.Size = New System.Drawing.Size(60, 20)
        Me.GE_LST_Scale.ST = "GE_UD_Scale"
        Me.GE_LST_Scale.SZ = New System.Drawing.Size(60, 20)
        Me.GE_LST_Scale.TabIndex = 100
        Me.GE_LST_Scale.Tag = ""
        Me.GE_LST_Scale.Text = "Steuerelementskalierung:"
        Me.GE_LST_Scale.TextAlign = System.Drawing.ContentAlignment.TopRight
        Me.CS_UD_Scale.Auto = False
        Me.CS_UD_Scale.BackColor = System.Drawing.Color.White
        Me.CS_UD_Scale.CT = "Scale"
        Me.CS_UD_Scale.Custom_Format = ""
        Me.CS_UD_Scale.Def = 1.0R
        Me.CS_UD_Scale.Font = New System.Drawing.Font("Segoe UI", 13.0!, System.Drawing.FontStyle.Bold, System.Drawing.GraphicsUnit.Pixel)
        Me.CS_UD_Scale.Inc = 0.1R
        Me.CS_UD_Scale.LYO = "X=2;Y=11;ALIGN=L"
        Me.CS_UD_Scale.Location = New System.Drawing.Point(60, 180)
        Me.CS_UD_Scale.Margin = New System.Windows.Forms.Padding(5)
        Me.CS_UD_Scale.Max = 5.0R
        Me.CS_UD_Scale.Min = 0.8R
        Me.CS_UD_Scale.Name = "CS_UD_Scale"
        Me.CS_UD_Scale.OPS = ""
        Me.CS_UD_Scale.Size = New System.Drawing.Size(60, 20)
        Me.CS_UD_Scale.ST = "GE_UD_Scale"
        Me.CS_UD_Scale.Stellen = -1
        Me.CS_UD_Scale.Steps = True
        Me.CS_UD_Scale.SZ = New System.Drawing.Size(60, 20)
        Me.CS_UD_Scale.TabIndex = 100
        Me.CS_UD_Scale.TabStop = False
        Me.CS_UD_Scale.Tag = ""
        Me.CS_UD_Scale.Unit = Unit2.Float_Faktor
        Me.CS_CHK_Stop_BTN.BackColor = System.Drawing.Color.White
        Me.CS_CHK_Stop_BTN.CT = ""
        Me.CS_CHK_Stop_BTN.Def = False
        Me.CS_CHK_Stop_BTN.Font = New System.Drawing.Font("Arial", 9.0!, System.Drawing.FontStyle.Bold, System.Drawing.GraphicsUnit.Point, CType(0, Byte))
        Me.CS_CHK_Stop_BTN.LYO = "X=1;Y=6;Align=L;L=2"
        Me.CS_CHK_Stop_BTN.Location = New System.Drawing.Point(0, 100)
        Me.CS_CHK_Stop_BTN.Margin = New System.Windows.Forms.Padding(4)
        Me.CS_CHK_Stop_BTN.Name = "CS_CHK_Stop_BTN"
        Me.CS_CHK_Stop_BTN.Size = New System.Drawing.Size(60, 20)
        Me.CS_CHK_Stop_BTN.ST = "CS_CHK_Stop_BTN"
        Me.CS_CHK_Stop_BTN.SZ = New System.Drawing.Size(60, 20)
        Me.CS_CHK_Stop_BTN.TabIndex = 100
        Me.CS_CHK_Stop_BTN.TabStop = False
        Me.CS_CHK_Stop_BTN.Visible = False
        Me.CS_LBL_Visible_BTNs.CT = ""
        Me.CS_LBL_Visible_BTNs.Font = New System.Drawing.Font("Segoe UI", 12.0!, System.Drawing.FontStyle.Regular, System.Drawing.GraphicsUnit.Pixel)
        Me.CS_LBL_Visible_BTNs.LYO = "X=1;Y=1"
        Me.CS_LBL_Visible_BTNs.Location = New System.Drawing.Point(0, 0)
        Me.CS_LBL_Visible_BTNs.Name = "CS_LBL_Visible_BTNs"
        Me.CS_LBL_Visible_BTNs.Size = New System.Drawing.Size(60, 20)
        Me.CS_LBL_Visible_BTNs.ST = "CS_LBL_Visible_BTNs"
        Me.CS_LBL_Visible_BTNs.SZ = New System.Drawing.Size(60, 20)
        Me.CS_LBL_Visible_BTNs.TabIndex = 100
        Me.CS_LBL_Visible_BTNs.Tag = ""
        Me.CS_LBL_Visible_BTNs.Text = "Sichtbare Funktionsbuttons:"
        Me.CS_LBL_Visible_BTNs.Visible = False
        Me.CS_LBL_Surface_F.CT = ""
        Me.CS_LBL_Surface_F.Font = New System.Drawing.Font("Segoe UI", 12.0!, System.Drawing.FontStyle.Regular, System.Drawing.GraphicsUnit.Pixel)
        Me.CS_LBL_Surface_F.LYO = "X=1;Y=9"
        Me.CS_LBL_Surface_F.Location = New System.Drawing.Point(0, 150)
        Me.CS_LBL_Surface_F.Name = "CS_LBL_Surface_F"
        Me.CS_LBL_Surface_F.Size = New System.Drawing.Size(60, 20)
        Me.CS_LBL_Surface_F.ST = "CS_UD_Surface_F"
        Me.CS_LBL_Surface_F.SZ = New System.Drawing.Size(60, 20)
        Me.CS_LBL_Surface_F.TabIndex = 100
        Me.CS_LBL_Surface_F.Tag = ""
        Me.CS_LBL_Surface_F.Text = "Messgeschwindigkeit Oberflächenabtastung:"
        Me.CS_LBL_Surface_F.TextAlign = System.Drawing.ContentAlignment.TopRight
        Me.CS_LBL_Surface_F.Visible = False
        Me.CS_UD_Back_Off_Dist.Auto = False
        Me.CS_UD_Back_Off_Dist.BackColor = System.Drawing.Color.White
        Me.CS_UD_Back_Off_Dist.CT = ""
        Me.CS_UD_Back_Off_Dist.Custom_Format = ""
        Me.CS_UD_Back_Off_Dist.Def = 1.0R
        Me.CS_UD_Back_Off_Dist.Inc = -1.0R
        Me.CS_UD_Back_Off_Dist.LYO = "X=2;Y=8"
        Me.CS_UD_Back_Off_Dist.Location = New System.Drawing.Point(60, 130)
        Me.CS_UD_Back_Off_Dist.Margin = New System.Windows.Forms.Padding(5)
        Me.CS_UD_Back_Off_Dist.Max = 100.0R
        Me.CS_UD_Back_Off_Dist.Min = 0.1R
        Me.CS_UD_Back_Off_Dist.Name = "CS_UD_Back_Off_Dist"
        Me.CS_UD_Back_Off_Dist.OPS = ""
        Me.CS_UD_Back_Off_Dist.Size = New System.Drawing.Size(60, 20)
        Me.CS_UD_Back_Off_Dist.ST = "CS_UD_Back_Off_Dist"
        Me.CS_UD_Back_Off_Dist.Stellen = -1
        Me.CS_UD_Back_Off_Dist.Steps = True
        Me.CS_UD_Back_Off_Dist.SZ = New System.Drawing.Size(60, 20)
        Me.CS_UD_Back_Off_Dist.TabIndex = 100
        Me.CS_UD_Back_Off_Dist.TabStop = False
        Me.CS_UD_Back_Off_Dist.Tag = ""
        Me.CS_UD_Back_Off_Dist.Unit = Unit2.Length
        Me.CS_UD_Back_Off_Dist.Visible = False
        Me.CS_LBL_Back_Off_Dist.CT = ""
        Me.CS_LBL_Back_Off_Dist.Font = New System.Drawing.Font("Segoe UI", 12.0!, System.Drawing.FontStyle.Regular, System.Drawing.GraphicsUnit.Pixel)
        Me.CS_LBL_Back_Off_Dist.LYO = "X=1;Y=8"
        Me.CS_LBL_Back_Off_Dist.Location = New System.Drawing.Point(0, 130)
        Me.CS_LBL_Back_Off_Dist.Name = "CS_LBL_Back_Off_Dist"
        Me.CS_LBL_Back_Off_Dist.Size = New System.Drawing.Size(60, 20)
        Me.CS_LBL_Back_Off_Dist.ST = "CS_UD_Back_Off_Dist"
        Me.CS_LBL_Back_Off_Dist.SZ = New System.Drawing.Size(60, 20)
        Me.CS_LBL_Back_Off_Dist.TabIndex = 100
        Me.CS_LBL_Back_Off_Dist.Tag = ""
        Me.CS_LBL_Back_Off_Dist.Text = "Rückfahrweg bei Sensorauslösung:"
        Me.CS_LBL_Back_Off_Dist.TextAlign = System.Drawing.ContentAlignment.TopRight
        Me.CS_LBL_Back_Off_Dist.Visible = False
        Me.CS_UD_Surface_F.Auto = False
        Me.CS_UD_Surface_F.BackColor = System.Drawing.Color.White
        Me.CS_UD_Surface_F.CT = ""
        Me.CS_UD_Surface_F.Custom_Format = ""
        Me.CS_UD_Surface_F.Def = 5.0R
        Me.CS_UD_Surface_F.Inc = -1.0R
        Me.CS_UD_Surface_F.LYO = "X=2;Y=9"
        Me.CS_UD_Surface_F.Location = New System.Drawing.Point(60, 150)
        Me.CS_UD_Surface_F.Margin = New System.Windows.Forms.Padding(5)
        Me.CS_UD_Surface_F.Max = 10000.0R
        Me.CS_UD_Surface_F.Min = 0.01R
        Me.CS_UD_Surface_F.Name = "CS_UD_Surface_F"
        Me.CS_UD_Surface_F.OPS = ""
        Me.CS_UD_Surface_F.Size = New System.Drawing.Size(60, 20)
        Me.CS_UD_Surface_F.ST = "CS_UD_Surface_F"
        Me.CS_UD_Surface_F.Stellen = -1
        Me.CS_UD_Surface_F.Steps = True
        Me.CS_UD_Surface_F.SZ = New System.Drawing.Size(60, 20)
        Me.CS_UD_Surface_F.TabIndex = 100
        Me.CS_UD_Surface_F.TabStop = False
        Me.CS_UD_Surface_F.Tag = ""
        Me.CS_UD_Surface_F.Unit = Unit2.Feed
        Me.CS_UD_Surface_F.Visible = False
        Me.CS_CHK_TLS_BTN.BackColor = System.Drawing.Color.White
        Me.CS_CHK_TLS_BTN.CT = ""
        Me.CS_CHK_TLS_BTN.Def = False
        Me.CS_CHK_TLS_BTN.Font = New System.Drawing.Font("Arial", 9.0!, System.Drawing.FontStyle.Bold, System.Drawing.GraphicsUnit.Point, CType(0, Byte))
        Me.CS_CHK_TLS_BTN.LYO = "X=1;Y=3;Align=L;L=2"
        Me.CS_CHK_TLS_BTN.Location = New System.Drawing.Point(0, 40)
        Me.CS_CHK_TLS_BTN.Margin = New System.Windows.Forms.Padding(4)
        Me.CS_CHK_TLS_BTN.Name = "CS_CHK_TLS_BTN"
        Me.CS_CHK_TLS_BTN.Size = New System.Drawing.Size(60, 20)
        Me.CS_CHK_TLS_BTN.ST = "CS_CHK_TLS_BTN"
        Me.CS_CHK_TLS_BTN.SZ = New System.Drawing.Size(60, 20)
        Me.CS_CHK_TLS_BTN.TabIndex = 100
        Me.CS_CHK_TLS_BTN.TabStop = False
        Me.CS_CHK_TLS_BTN.Visible = False
        Me.CS_CHK_Surfacescan_BTN.BackColor = System.Drawing.Color.White
        Me.CS_CHK_Surfacescan_BTN.CT = ""
        Me.CS_CHK_Surfacescan_BTN.Def = False
        Me.CS_CHK_Surfacescan_BTN.Font = New System.Drawing.Font("Arial", 9.0!, System.Drawing.FontStyle.Bold, System.Drawing.GraphicsUnit.Point, CType(0, Byte))
        Me.CS_CHK_Surfacescan_BTN.LYO = "X=1;Y=4;Align=L;L=2"
        Me.CS_CHK_Surfacescan_BTN.Location = New System.Drawing.Point(0, 60)
        Me.CS_CHK_Surfacescan_BTN.Margin = New System.Windows.Forms.Padding(4)
        Me.CS_CHK_Surfacescan_BTN.Name = "CS_CHK_Surfacescan_BTN"
        Me.CS_CHK_Surfacescan_BTN.Size = New System.Drawing.Size(60, 20)
        Me.CS_CHK_Surfacescan_BTN.ST = "CS_CHK_Surfacescan_BTN"
        Me.CS_CHK_Surfacescan_BTN.SZ = New System.Drawing.Size(60, 20)
        Me.CS_CHK_Surfacescan_BTN.TabIndex = 100
        Me.CS_CHK_Surfacescan_BTN.TabStop = False
        Me.CS_CHK_Surfacescan_BTN.Visible = False
        Me.CS_CHK_Home_BTN.BackColor = System.Drawing.Color.White
        Me.CS_CHK_Home_BTN.CT = ""
        Me.CS_CHK_Home_BTN.Def = False
        Me.CS_CHK_Home_BTN.Font = New System.Drawing.Font("Arial", 9.0!, System.Drawing.FontStyle.Bold, System.Drawing.GraphicsUnit.Point, CType(0, Byte))
        Me.CS_CHK_Home_BTN.LYO = "X=1;Y=5;Align=L;L=2"
        Me.CS_CHK_Home_BTN.Location = New System.Drawing.Point(0, 80)
        Me.CS_CHK_Home_BTN.Margin = New System.Windows.Forms.Padding(4)
        Me.CS_CHK_Home_BTN.Name = "CS_CHK_Home_BTN"
        Me.CS_CHK_Home_BTN.Size = New System.Drawing.Size(60, 20)
        Me.CS_CHK_Home_BTN.ST = "CS_CHK_Home_BTN"
        Me.CS_CHK_Home_BTN.SZ = New System.Drawing.Size(60, 20)
        Me.CS_CHK_Home_BTN.TabIndex = 100
        Me.CS_CHK_Home_BTN.TabStop = False
        Me.CS_CHK_Home_BTN.Visible = False
        Me.CS_CHK_Dragknife_BTN.BackColor = System.Drawing.Color.White
        Me.CS_CHK_Dragknife_BTN.CT = ""
        Me.CS_CHK_Dragknife_BTN.Def = False
        Me.CS_CHK_Dragknife_BTN.Font = New System.Drawing.Font("Arial", 9.0!, System.Drawing.FontStyle.Bold, System.Drawing.GraphicsUnit.Point, CType(0, Byte))
        Me.CS_CHK_Dragknife_BTN.LYO = "X=1;Y=2;Align=L;L=2"
        Me.CS_CHK_Dragknife_BTN.Location = New System.Drawing.Point(0, 20)
        Me.CS_CHK_Dragknife_BTN.Margin = New System.Windows.Forms.Padding(4)
        Me.CS_CHK_Dragknife_BTN.Name = "CS_CHK_Dragknife_BTN"
        Me.CS_CHK_Dragknife_BTN.Size = New System.Drawing.Size(60, 20)
        Me.CS_CHK_Dragknife_BTN.ST = "CS_CHK_Dragknife_BTN"
        Me.CS_CHK_Dragknife_BTN.SZ = New System.Drawing.Size(60, 20)
        Me.CS_CHK_Dragknife_BTN.TabIndex = 100
        Me.CS_CHK_Dragknife_BTN.TabStop = False
        Me.CS_CHK_Dragknife_BTN.Visible = False
        Me.GePanel.BackColor = System.Drawing.Color.White
        Me.GePanel.Controls.Add(Me.CS_BTN_HW_Prog)
        Me.GePanel.Controls.Add(Me.CS_LBL_Preset)
        Me.GePanel.Controls.Add(Me.CS_LST_Preset)
        Me.GePanel.Controls.Add(Me.CS_BTN_Prog)
        Me.GePanel.Controls.Add(Me.CS_LBL_Controller)
        Me.GePanel.Controls.Add(Me.CS_UD_Min_F)
        Me.GePanel.Controls.Add(Me.CS_UD_Max_Feed_Z)
        Me.GePanel.Controls.Add(Me.CS_LBL_Ports)
        Me.GePanel.Controls.Add(Me.CS_UD_Max_Feed_Y)
        Me.GePanel.Controls.Add(Me.CS_LBL_Pulse_Pause)
        Me.GePanel.Controls.Add(Me.CS_UD_Max_Feed_X)
        Me.GePanel.Controls.Add(Me.CS_LBL_Pulse_Length)
        Me.GePanel.Controls.Add(Me.CS_UD_Acc_Dist)
        Me.GePanel.Controls.Add(Me.CS_LBL_Min_F)
        Me.GePanel.Controls.Add(Me.CS_LBL_Acc_Dist)
        Me.GePanel.Controls.Add(Me.CS_UD_Distance_Rev_X)
        Me.GePanel.Controls.Add(Me.CT_Status)
        Me.GePanel.Controls.Add(Me.CS_UD_Steps_Rev_X)
        Me.GePanel.Controls.Add(Me.CS_CHK_Pulse_Invert)
        Me.GePanel.Controls.Add(Me.CS_BTN_Save)
        Me.GePanel.Controls.Add(Me.CS_BTN_Open)
        Me.GePanel.Controls.Add(Me.CS_LST_Ports)
        Me.GePanel.Controls.Add(Me.CS_UD_Pulse_Pause)
        Me.GePanel.Controls.Add(Me.CS_LST_Controller)
        Me.GePanel.Controls.Add(Me.CS_UD_Current_Z)
        Me.GePanel.Controls.Add(Me.CS_UD_Current_Y)
        Me.GePanel.Controls.Add(Me.CS_UD_Current_X)
        Me.GePanel.Controls.Add(Me.CS_UD_Steps_Rev_Y)
        Me.GePanel.Controls.Add(Me.CS_LBL_Current)
        Me.GePanel.Controls.Add(Me.CS_UD_Distance_Rev_Z)
        Me.GePanel.Controls.Add(Me.CS_UD_Pulse_Length)
        Me.GePanel.Controls.Add(Me.CS_UD_Distance_Rev_Y)
        Me.GePanel.Controls.Add(Me.CS_CHK_ENA_Invert)
        Me.GePanel.Controls.Add(Me.CS_LBL_X_Axis)
        Me.GePanel.Controls.Add(Me.CS_BTN_Restore)
        Me.GePanel.Controls.Add(Me.CS_LBL_Y_Axis)
        Me.GePanel.Controls.Add(Me.CS_LBL_Invert)
        Me.GePanel.Controls.Add(Me.CS_UD_Steps_Rev_Z)
        Me.GePanel.Controls.Add(Me.CS_LBL_Inertia)
        Me.GePanel.Controls.Add(Me.CS_UD_Inertia_Z)
        Me.GePanel.Controls.Add(Me.CS_LBL_Max_Feed)
        Me.GePanel.Controls.Add(Me.CS_CHK_Invert_X)
        Me.GePanel.Controls.Add(Me.CS_LBL_Distance_Rev)
        Me.GePanel.Controls.Add(Me.CS_UD_Inertia_Y)
        Me.GePanel.Controls.Add(Me.CS_LBL_Steps_Rev)
        Me.GePanel.Controls.Add(Me.CS_CHK_Invert_Y)
        Me.GePanel.Controls.Add(Me.CS_LBL_Z_Axis)
        Me.GePanel.Controls.Add(Me.CS_UD_Inertia_X)
        Me.GePanel.Controls.Add(Me.CS_CHK_Invert_Z)
        Me.GePanel.LYO = ""
        Me.GePanel.Location = New System.Drawing.Point(300, 0)
        Me.GePanel.Name = "CS_PNL_GE"
        Me.GePanel.Size = New System.Drawing.Size(240, 530)
        Me.GePanel.TabIndex = 100
        Me.GePanel.Visible = False
        Me.CS_BTN_HW_Prog._Pic = ""
        Me.CS_BTN_HW_Prog.Align = Alignment2.Center2
        Me.CS_BTN_HW_Prog.CT = "HW_Prog"
        Me.CS_BTN_HW_Prog.Font = New System.Drawing.Font("Segoe UI", 12.0!, System.Drawing.FontStyle.Regular, System.Drawing.GraphicsUnit.Pixel)
        Me.CS_BTN_HW_Prog.LYO = "X=3;Y=21;L=2"
        Me.CS_BTN_HW_Prog.Location = New System.Drawing.Point(180, 440)
        Me.CS_BTN_HW_Prog.Name = "CS_BTN_HW_Prog"
        Me.CS_BTN_HW_Prog.Size = New System.Drawing.Size(60, 40)
        Me.CS_BTN_HW_Prog.ST = "CS_BTN_HW_Prog"
        Me.CS_BTN_HW_Prog.SZ = New System.Drawing.Size(60, 40)
        Me.CS_BTN_HW_Prog.TabIndex = 100
        Me.CS_BTN_HW_Prog.TabStop = False
        Me.CS_BTN_HW_Prog.Tag = ""
        Me.CS_BTN_HW_Prog.Visible = False
        Me.CS_LBL_Preset.CT = ""
        Me.CS_LBL_Preset.Font = New System.Drawing.Font("Segoe UI", 12.0!, System.Drawing.FontStyle.Regular, System.Drawing.GraphicsUnit.Pixel)
        Me.CS_LBL_Preset.LYO = "X=1;Y=1"
        Me.CS_LBL_Preset.Location = New System.Drawing.Point(0, 0)
        Me.CS_LBL_Preset.Name = "CS_LBL_Preset"
        Me.CS_LBL_Preset.Size = New System.Drawing.Size(60, 20)
        Me.CS_LBL_Preset.ST = "CS_LST_Preset"
        Me.CS_LBL_Preset.SZ = New System.Drawing.Size(60, 20)
        Me.CS_LBL_Preset.TabIndex = 100
        Me.CS_LBL_Preset.Tag = ""
        Me.CS_LBL_Preset.Text = "Voreinstellungen:"
        Me.CS_LBL_Preset.TextAlign = System.Drawing.ContentAlignment.TopRight
        Me.CS_LBL_Preset.Visible = False
        Me.CS_LST_Preset.BackColor = System.Drawing.Color.White
        Me.CS_LST_Preset.CT = "Preset"
        Me.CS_LST_Preset.Font = New System.Drawing.Font("Segoe UI", 12.0!, System.Drawing.FontStyle.Regular, System.Drawing.GraphicsUnit.Pixel)
        Me.CS_LST_Preset.Items = ""
        Me.CS_LST_Preset.LYO = "X=2;Y=1;L=3;ALIGN=L"
        Me.CS_LST_Preset.Location = New System.Drawing.Point(60, 0)
        Me.CS_LST_Preset.Margin = New System.Windows.Forms.Padding(5)
        Me.CS_LST_Preset.Name = "CS_LST_Preset"
        Me.CS_LST_Preset.Size = New System.Drawing.Size(60, 20)
        Me.CS_LST_Preset.ST = "CS_LST_Preset"
        Me.CS_LST_Preset.SZ = New System.Drawing.Size(60, 20)
        Me.CS_LST_Preset.TabIndex = 100
        Me.CS_LST_Preset.TabStop = False
        Me.CS_LST_Preset.Tag = ""
        Me.CS_LST_Preset.Typ = DataDialogType.Normal
        Me.CS_LST_Preset.Visible = False
        Me.CS_BTN_Prog._Pic = "Reset"
        Me.CS_BTN_Prog.Align = Alignment2.Center2
        Me.CS_BTN_Prog.CT = "Prog"
        Me.CS_BTN_Prog.Font = New System.Drawing.Font("Segoe UI", 12.0!, System.Drawing.FontStyle.Regular, System.Drawing.GraphicsUnit.Pixel)
        Me.CS_BTN_Prog.LYO = "X=1;Y=21;L=2"
        Me.CS_BTN_Prog.Location = New System.Drawing.Point(0, 440)
        Me.CS_BTN_Prog.Name = "CS_BTN_Prog"
        Me.CS_BTN_Prog.Size = New System.Drawing.Size(120, 40)
        Me.CS_BTN_Prog.ST = "CS_BTN_Prog"
        Me.CS_BTN_Prog.SZ = New System.Drawing.Size(120, 40)
        Me.CS_BTN_Prog.TabIndex = 100
        Me.CS_BTN_Prog.TabStop = False
        Me.CS_BTN_Prog.Tag = ""
        Me.CS_BTN_Prog.Visible = False
        Me.CS_LBL_Controller.CT = ""
        Me.CS_LBL_Controller.Font = New System.Drawing.Font("Segoe UI", 12.0!, System.Drawing.FontStyle.Regular, System.Drawing.GraphicsUnit.Pixel)
        Me.CS_LBL_Controller.LYO = "X=1;Y=2"
        Me.CS_LBL_Controller.Location = New System.Drawing.Point(0, 20)
        Me.CS_LBL_Controller.Name = "CS_LBL_Controller"
        Me.CS_LBL_Controller.Size = New System.Drawing.Size(60, 20)
        Me.CS_LBL_Controller.ST = "CS_LST_Controller"
        Me.CS_LBL_Controller.SZ = New System.Drawing.Size(60, 20)
        Me.CS_LBL_Controller.TabIndex = 100
        Me.CS_LBL_Controller.Tag = ""
        Me.CS_LBL_Controller.Text = "Steuerungselektronik:"
        Me.CS_LBL_Controller.TextAlign = System.Drawing.ContentAlignment.TopRight
        Me.CS_LBL_Controller.Visible = False
        Me.CS_UD_Min_F.Auto = False
        Me.CS_UD_Min_F.BackColor = System.Drawing.Color.White
        Me.CS_UD_Min_F.CT = "min feed"
        Me.CS_UD_Min_F.Custom_Format = ""
        Me.CS_UD_Min_F.Def = 1.0R
        Me.CS_UD_Min_F.Inc = -1.0R
        Me.CS_UD_Min_F.LYO = "X=2;Y=14"
        Me.CS_UD_Min_F.Location = New System.Drawing.Point(60, 240)
        Me.CS_UD_Min_F.Margin = New System.Windows.Forms.Padding(5)
        Me.CS_UD_Min_F.Max = 1000.0R
        Me.CS_UD_Min_F.Min = 0.01R
        Me.CS_UD_Min_F.Name = "CS_UD_Min_F"
        Me.CS_UD_Min_F.OPS = ""
        Me.CS_UD_Min_F.Size = New System.Drawing.Size(60, 20)
        Me.CS_UD_Min_F.ST = "CS_UD_Min_F"
        Me.CS_UD_Min_F.Stellen = -1
        Me.CS_UD_Min_F.Steps = True
        Me.CS_UD_Min_F.SZ = New System.Drawing.Size(60, 20)
        Me.CS_UD_Min_F.TabIndex = 100
        Me.CS_UD_Min_F.TabStop = False
        Me.CS_UD_Min_F.Tag = ""
        Me.CS_UD_Min_F.Unit = Unit2.Feed
        Me.CS_UD_Min_F.Visible = False
        Me.CS_UD_Max_Feed_Z.Auto = False
        Me.CS_UD_Max_Feed_Z.BackColor = System.Drawing.Color.White
        Me.CS_UD_Max_Feed_Z.CT = ""
        Me.CS_UD_Max_Feed_Z.Custom_Format = ""
        Me.CS_UD_Max_Feed_Z.Def = 50.0R
        Me.CS_UD_Max_Feed_Z.Inc = -1.0R
        Me.CS_UD_Max_Feed_Z.LYO = "X=4;Y=9"
        Me.CS_UD_Max_Feed_Z.Location = New System.Drawing.Point(180, 150)
        Me.CS_UD_Max_Feed_Z.Margin = New System.Windows.Forms.Padding(5)
        Me.CS_UD_Max_Feed_Z.Max = 1000.0R
        Me.CS_UD_Max_Feed_Z.Min = 1.0R
        Me.CS_UD_Max_Feed_Z.Name = "CS_UD_Max_Feed_Z"
        Me.CS_UD_Max_Feed_Z.OPS = ""
        Me.CS_UD_Max_Feed_Z.Size = New System.Drawing.Size(60, 20)
        Me.CS_UD_Max_Feed_Z.ST = "CS_UD_Max_Feed"
        Me.CS_UD_Max_Feed_Z.Stellen = -1
        Me.CS_UD_Max_Feed_Z.Steps = True
        Me.CS_UD_Max_Feed_Z.SZ = New System.Drawing.Size(60, 20)
        Me.CS_UD_Max_Feed_Z.TabIndex = 100
        Me.CS_UD_Max_Feed_Z.TabStop = False
        Me.CS_UD_Max_Feed_Z.Tag = ""
        Me.CS_UD_Max_Feed_Z.Unit = Unit2.Feed
        Me.CS_UD_Max_Feed_Z.Visible = False
        Me.CS_LBL_Ports.CT = ""
        Me.CS_LBL_Ports.Font = New System.Drawing.Font("Segoe UI", 12.0!, System.Drawing.FontStyle.Regular, System.Drawing.GraphicsUnit.Pixel)
        Me.CS_LBL_Ports.LYO = "X=1;Y=3"
        Me.CS_LBL_Ports.Location = New System.Drawing.Point(0, 40)
        Me.CS_LBL_Ports.Name = "CS_LBL_Ports"
        Me.CS_LBL_Ports.Size = New System.Drawing.Size(60, 20)
        Me.CS_LBL_Ports.ST = "CS_LST_Ports"
        Me.CS_LBL_Ports.SZ = New System.Drawing.Size(60, 20)
        Me.CS_LBL_Ports.TabIndex = 100
        Me.CS_LBL_Ports.Tag = ""
        Me.CS_LBL_Ports.Text = "USB / COM Anschluss:"
        Me.CS_LBL_Ports.TextAlign = System.Drawing.ContentAlignment.TopRight
        Me.CS_LBL_Ports.Visible = False
        Me.CS_UD_Max_Feed_Y.Auto = False
        Me.CS_UD_Max_Feed_Y.BackColor = System.Drawing.Color.White
        Me.CS_UD_Max_Feed_Y.CT = ""
        Me.CS_UD_Max_Feed_Y.Custom_Format = ""
        Me.CS_UD_Max_Feed_Y.Def = 50.0R
        Me.CS_UD_Max_Feed_Y.Inc = -1.0R
        Me.CS_UD_Max_Feed_Y.LYO = "X=3;Y=9"
        Me.CS_UD_Max_Feed_Y.Location = New System.Drawing.Point(120, 150)
        Me.CS_UD_Max_Feed_Y.Margin = New System.Windows.Forms.Padding(5)
        Me.CS_UD_Max_Feed_Y.Max = 1000.0R
        Me.CS_UD_Max_Feed_Y.Min = 1.0R
        Me.CS_UD_Max_Feed_Y.Name = "CS_UD_Max_Feed_Y"
        Me.CS_UD_Max_Feed_Y.OPS = ""
        Me.CS_UD_Max_Feed_Y.Size = New System.Drawing.Size(60, 20)
        Me.CS_UD_Max_Feed_Y.ST = "CS_UD_Max_Feed"
        Me.CS_UD_Max_Feed_Y.Stellen = -1
        Me.CS_UD_Max_Feed_Y.Steps = True
        Me.CS_UD_Max_Feed_Y.SZ = New System.Drawing.Size(60, 20)
        Me.CS_UD_Max_Feed_Y.TabIndex = 100
        Me.CS_UD_Max_Feed_Y.TabStop = False
        Me.CS_UD_Max_Feed_Y.Tag = ""
        Me.CS_UD_Max_Feed_Y.Unit = Unit2.Feed
        Me.CS_UD_Max_Feed_Y.Visible = False
        Me.CS_LBL_Pulse_Pause.CT = ""
        Me.CS_LBL_Pulse_Pause.Font = New System.Drawing.Font("Segoe UI", 12.0!, System.Drawing.FontStyle.Regular, System.Drawing.GraphicsUnit.Pixel)
        Me.CS_LBL_Pulse_Pause.LYO = "X=1;Y=16"
        Me.CS_LBL_Pulse_Pause.Location = New System.Drawing.Point(0, 280)
        Me.CS_LBL_Pulse_Pause.Name = "CS_LBL_Pulse_Pause"
        Me.CS_LBL_Pulse_Pause.Size = New System.Drawing.Size(60, 20)
        Me.CS_LBL_Pulse_Pause.ST = "CS_UD_Pulse_Pause"
        Me.CS_LBL_Pulse_Pause.SZ = New System.Drawing.Size(60, 20)
        Me.CS_LBL_Pulse_Pause.TabIndex = 100
        Me.CS_LBL_Pulse_Pause.Tag = ""
        Me.CS_LBL_Pulse_Pause.Text = "Schrittimpulspause:"
        Me.CS_LBL_Pulse_Pause.TextAlign = System.Drawing.ContentAlignment.TopRight
        Me.CS_LBL_Pulse_Pause.Visible = False
        Me.CS_UD_Max_Feed_X.Auto = False
        Me.CS_UD_Max_Feed_X.BackColor = System.Drawing.Color.White
        Me.CS_UD_Max_Feed_X.CT = ""
        Me.CS_UD_Max_Feed_X.Custom_Format = ""
        Me.CS_UD_Max_Feed_X.Def = 50.0R
        Me.CS_UD_Max_Feed_X.Inc = -1.0R
        Me.CS_UD_Max_Feed_X.LYO = "X=2;Y=9"
        Me.CS_UD_Max_Feed_X.Location = New System.Drawing.Point(60, 150)
        Me.CS_UD_Max_Feed_X.Margin = New System.Windows.Forms.Padding(5)
        Me.CS_UD_Max_Feed_X.Max = 1000.0R
        Me.CS_UD_Max_Feed_X.Min = 1.0R
        Me.CS_UD_Max_Feed_X.Name = "CS_UD_Max_Feed_X"
        Me.CS_UD_Max_Feed_X.OPS = ""
        Me.CS_UD_Max_Feed_X.Size = New System.Drawing.Size(60, 20)
        Me.CS_UD_Max_Feed_X.ST = "CS_UD_Max_Feed"
        Me.CS_UD_Max_Feed_X.Stellen = -1
        Me.CS_UD_Max_Feed_X.Steps = True
        Me.CS_UD_Max_Feed_X.SZ = New System.Drawing.Size(60, 20)
        Me.CS_UD_Max_Feed_X.TabIndex = 100
        Me.CS_UD_Max_Feed_X.TabStop = False
        Me.CS_UD_Max_Feed_X.Tag = ""
        Me.CS_UD_Max_Feed_X.Unit = Unit2.Feed
        Me.CS_UD_Max_Feed_X.Visible = False
        Me.CS_LBL_Pulse_Length.CT = ""
        Me.CS_LBL_Pulse_Length.Font = New System.Drawing.Font("Segoe UI", 12.0!, System.Drawing.FontStyle.Regular, System.Drawing.GraphicsUnit.Pixel)
        Me.CS_LBL_Pulse_Length.LYO = "X=1;Y=15"
        Me.CS_LBL_Pulse_Length.Location = New System.Drawing.Point(0, 260)
        Me.CS_LBL_Pulse_Length.Name = "CS_LBL_Pulse_Length"
        Me.CS_LBL_Pulse_Length.Size = New System.Drawing.Size(60, 20)
        Me.CS_LBL_Pulse_Length.ST = "CS_UD_Pulse_Length"
        Me.CS_LBL_Pulse_Length.SZ = New System.Drawing.Size(60, 20)
        Me.CS_LBL_Pulse_Length.TabIndex = 100
        Me.CS_LBL_Pulse_Length.Tag = ""
        Me.CS_LBL_Pulse_Length.Text = "Schrittimpulslänge:"
        Me.CS_LBL_Pulse_Length.TextAlign = System.Drawing.ContentAlignment.TopRight
        Me.CS_LBL_Pulse_Length.Visible = False
        Me.CS_UD_Acc_Dist.Auto = False
        Me.CS_UD_Acc_Dist.BackColor = System.Drawing.Color.White
        Me.CS_UD_Acc_Dist.CT = "acceleration distance"
        Me.CS_UD_Acc_Dist.Custom_Format = ""
        Me.CS_UD_Acc_Dist.Def = 5.0R
        Me.CS_UD_Acc_Dist.Inc = -1.0R
        Me.CS_UD_Acc_Dist.LYO = "X=2;Y=13"
        Me.CS_UD_Acc_Dist.Location = New System.Drawing.Point(60, 220)
        Me.CS_UD_Acc_Dist.Margin = New System.Windows.Forms.Padding(5)
        Me.CS_UD_Acc_Dist.Max = 1000.0R
        Me.CS_UD_Acc_Dist.Min = 0.1R
        Me.CS_UD_Acc_Dist.Name = "CS_UD_Acc_Dist"
        Me.CS_UD_Acc_Dist.OPS = ""
        Me.CS_UD_Acc_Dist.Size = New System.Drawing.Size(60, 20)
        Me.CS_UD_Acc_Dist.ST = "CS_UD_Acc_Dist"
        Me.CS_UD_Acc_Dist.Stellen = -1
        Me.CS_UD_Acc_Dist.Steps = True
        Me.CS_UD_Acc_Dist.SZ = New System.Drawing.Size(60, 20)
        Me.CS_UD_Acc_Dist.TabIndex = 100
        Me.CS_UD_Acc_Dist.TabStop = False
        Me.CS_UD_Acc_Dist.Tag = ""
        Me.CS_UD_Acc_Dist.Unit = Unit2.Length
        Me.CS_UD_Acc_Dist.Visible = False
        Me.CS_LBL_Min_F.CT = ""
        Me.CS_LBL_Min_F.Font = New System.Drawing.Font("Segoe UI", 12.0!, System.Drawing.FontStyle.Regular, System.Drawing.GraphicsUnit.Pixel)
        Me.CS_LBL_Min_F.LYO = "X=1;Y=14"
        Me.CS_LBL_Min_F.Location = New System.Drawing.Point(0, 240)
        Me.CS_LBL_Min_F.Name = "CS_LBL_Min_F"
        Me.CS_LBL_Min_F.Size = New System.Drawing.Size(60, 20)
        Me.CS_LBL_Min_F.ST = "CS_UD_Min_F"
        Me.CS_LBL_Min_F.SZ = New System.Drawing.Size(60, 20)
        Me.CS_LBL_Min_F.TabIndex = 100
        Me.CS_LBL_Min_F.Tag = ""
        Me.CS_LBL_Min_F.Text = "Mindestvorschub:"
        Me.CS_LBL_Min_F.TextAlign = System.Drawing.ContentAlignment.TopRight
        Me.CS_LBL_Min_F.Visible = False
        Me.CS_LBL_Acc_Dist.CT = ""
        Me.CS_LBL_Acc_Dist.Font = New System.Drawing.Font("Segoe UI", 12.0!, System.Drawing.FontStyle.Regular, System.Drawing.GraphicsUnit.Pixel)
        Me.CS_LBL_Acc_Dist.LYO = "X=1;Y=13"
        Me.CS_LBL_Acc_Dist.Location = New System.Drawing.Point(0, 220)
        Me.CS_LBL_Acc_Dist.Name = "CS_LBL_Acc_Dist"
        Me.CS_LBL_Acc_Dist.Size = New System.Drawing.Size(60, 20)
        Me.CS_LBL_Acc_Dist.ST = "CS_UD_Acc_Dist"
        Me.CS_LBL_Acc_Dist.SZ = New System.Drawing.Size(60, 20)
        Me.CS_LBL_Acc_Dist.TabIndex = 100
        Me.CS_LBL_Acc_Dist.Tag = ""
        Me.CS_LBL_Acc_Dist.Text = "Beschleunigungsweg:"
        Me.CS_LBL_Acc_Dist.TextAlign = System.Drawing.ContentAlignment.TopRight
        Me.CS_LBL_Acc_Dist.Visible = False
        Me.CS_UD_Distance_Rev_X.Auto = False
        Me.CS_UD_Distance_Rev_X.BackColor = System.Drawing.Color.White
        Me.CS_UD_Distance_Rev_X.CT = ""
        Me.CS_UD_Distance_Rev_X.Custom_Format = ""
        Me.CS_UD_Distance_Rev_X.Def = 5.0R
        Me.CS_UD_Distance_Rev_X.Inc = -1.0R
        Me.CS_UD_Distance_Rev_X.LYO = "X=2;Y=8"
        Me.CS_UD_Distance_Rev_X.Location = New System.Drawing.Point(60, 130)
        Me.CS_UD_Distance_Rev_X.Margin = New System.Windows.Forms.Padding(5)
        Me.CS_UD_Distance_Rev_X.Max = 500.0R
        Me.CS_UD_Distance_Rev_X.Min = 0.0001R
        Me.CS_UD_Distance_Rev_X.Name = "CS_UD_Distance_Rev_X"
        Me.CS_UD_Distance_Rev_X.OPS = ""
        Me.CS_UD_Distance_Rev_X.Size = New System.Drawing.Size(60, 20)
        Me.CS_UD_Distance_Rev_X.ST = "CS_UD_Distance_Rev"
        Me.CS_UD_Distance_Rev_X.Stellen = -1
        Me.CS_UD_Distance_Rev_X.Steps = True
        Me.CS_UD_Distance_Rev_X.SZ = New System.Drawing.Size(60, 20)
        Me.CS_UD_Distance_Rev_X.TabIndex = 100
        Me.CS_UD_Distance_Rev_X.TabStop = False
        Me.CS_UD_Distance_Rev_X.Tag = ""
        Me.CS_UD_Distance_Rev_X.Unit = Unit2.Length
        Me.CS_UD_Distance_Rev_X.Visible = False
        Me.CT_Status.BackColor = System.Drawing.Color.WhiteSmoke
        Me.CT_Status.CT = ""
        Me.CT_Status.Font = New System.Drawing.Font("Segoe UI", 13.0!, System.Drawing.FontStyle.Bold, System.Drawing.GraphicsUnit.Pixel)
        Me.CT_Status.LYO = "X=1;Y=20;L=4;FIXED_H"
        Me.CT_Status.Location = New System.Drawing.Point(0, 340)
        Me.CT_Status.Name = "CT_Status"
        Me.CT_Status.Scrollbars = False
        Me.CT_Status.Size = New System.Drawing.Size(240, 100)
        Me.CT_Status.ST = ""
        Me.CT_Status.SZ = New System.Drawing.Size(240, 120)
        Me.CT_Status.TabIndex = 100
        Me.CT_Status.TabStop = False
        Me.CT_Status.Tag = ""
        Me.CT_Status.Visible = False
        Me.CS_UD_Steps_Rev_X.Auto = False
        Me.CS_UD_Steps_Rev_X.BackColor = System.Drawing.Color.White
        Me.CS_UD_Steps_Rev_X.CT = ""
        Me.CS_UD_Steps_Rev_X.Custom_Format = ""
        Me.CS_UD_Steps_Rev_X.Def = 1600.0R
        Me.CS_UD_Steps_Rev_X.Inc = -1.0R
        Me.CS_UD_Steps_Rev_X.LYO = "X=2;Y=7"
        Me.CS_UD_Steps_Rev_X.Location = New System.Drawing.Point(60, 110)
        Me.CS_UD_Steps_Rev_X.Margin = New System.Windows.Forms.Padding(5)
        Me.CS_UD_Steps_Rev_X.Max = 100000.0R
        Me.CS_UD_Steps_Rev_X.Min = 1.0R
        Me.CS_UD_Steps_Rev_X.Name = "CS_UD_Steps_Rev_X"
        Me.CS_UD_Steps_Rev_X.OPS = ""
        Me.CS_UD_Steps_Rev_X.Size = New System.Drawing.Size(60, 20)
        Me.CS_UD_Steps_Rev_X.ST = "CS_UD_Steps_Rev"
        Me.CS_UD_Steps_Rev_X.Stellen = -1
        Me.CS_UD_Steps_Rev_X.Steps = True
        Me.CS_UD_Steps_Rev_X.SZ = New System.Drawing.Size(60, 20)
        Me.CS_UD_Steps_Rev_X.TabIndex = 100
        Me.CS_UD_Steps_Rev_X.TabStop = False
        Me.CS_UD_Steps_Rev_X.Tag = ""
        Me.CS_UD_Steps_Rev_X.Unit = Unit2.[Integer]
        Me.CS_UD_Steps_Rev_X.Visible = False
        Me.CS_CHK_Pulse_Invert.BackColor = System.Drawing.Color.White
        Me.CS_CHK_Pulse_Invert.CT = ""
        Me.CS_CHK_Pulse_Invert.Def = False
        Me.CS_CHK_Pulse_Invert.Font = New System.Drawing.Font("Segoe UI", 16.66667!, System.Drawing.FontStyle.Bold, System.Drawing.GraphicsUnit.Pixel)
        Me.CS_CHK_Pulse_Invert.LYO = "X=1;Y=17;L=2"
        Me.CS_CHK_Pulse_Invert.Location = New System.Drawing.Point(0, 300)
        Me.CS_CHK_Pulse_Invert.Margin = New System.Windows.Forms.Padding(4)
        Me.CS_CHK_Pulse_Invert.Name = "CS_CHK_Pulse_Invert"
        Me.CS_CHK_Pulse_Invert.Size = New System.Drawing.Size(60, 20)
        Me.CS_CHK_Pulse_Invert.ST = "CS_CHK_Pulse_Invert"
        Me.CS_CHK_Pulse_Invert.SZ = New System.Drawing.Size(60, 20)
        Me.CS_CHK_Pulse_Invert.TabIndex = 100
        Me.CS_CHK_Pulse_Invert.TabStop = False
        Me.CS_CHK_Pulse_Invert.Visible = False
        Me.CS_BTN_Save._Pic = ""
        Me.CS_BTN_Save.Align = Alignment2.Center2
        Me.CS_BTN_Save.CT = "Save"
        Me.CS_BTN_Save.Font = New System.Drawing.Font("Segoe UI", 12.0!, System.Drawing.FontStyle.Regular, System.Drawing.GraphicsUnit.Pixel)
        Me.CS_BTN_Save.LYO = "X=3;Y=23;L=2"
        Me.CS_BTN_Save.Location = New System.Drawing.Point(120, 490)
        Me.CS_BTN_Save.Name = "CS_BTN_Save"
    End Sub
End Class
End Namespace
