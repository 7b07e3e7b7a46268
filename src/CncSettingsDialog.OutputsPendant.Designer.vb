Namespace Calleza
Partial Class CncSettingsDialog
    Inherits DialogBase

    <System.Diagnostics.DebuggerStepThrough()>
    Private Sub InitializeComponentPart2()
        Dim resources As System.ComponentModel.ComponentResourceManager = New System.ComponentModel.ComponentResourceManager(GetType(CncSettingsDialog))
        'CS_PNL_Outputs_I
        Me.CS_PNL_Outputs_I.Controls.Add(Me.CS_BTN_O_Picture)
        Me.CS_PNL_Outputs_I.Controls.Add(Me.CS_EDT_O_Name)
        Me.CS_PNL_Outputs_I.Controls.Add(Me.CS_LBL_O_Spindle_Lock)
        Me.CS_PNL_Outputs_I.Controls.Add(Me.CS_LBL_O_Hotkey)
        Me.CS_PNL_Outputs_I.Controls.Add(Me.CS_LBL_O_Description)
        Me.CS_PNL_Outputs_I.Controls.Add(Me.CS_LBL_O_Text)
        Me.CS_PNL_Outputs_I.Controls.Add(Me.CS_LBL_O_Picture)
        Me.CS_PNL_Outputs_I.Controls.Add(Me.CS_LBL_O_Name)
        Me.CS_PNL_Outputs_I.LYO = ""
        Me.CS_PNL_Outputs_I.Location = New System.Drawing.Point(60, 0)
        Me.CS_PNL_Outputs_I.Name = "CS_PNL_Outputs_I"
        Me.CS_PNL_Outputs_I.Size = New System.Drawing.Size(120, 280)
        Me.CS_PNL_Outputs_I.TabIndex = 100
        Me.CS_PNL_Outputs_I.Visible = False
        'CS_CHK_O_CNC_Lock
        Me.CS_CHK_O_CNC_Lock.BackColor = System.Drawing.Color.White
        Me.CS_CHK_O_CNC_Lock.CT = ""
        Me.CS_CHK_O_CNC_Lock.Def = False
        Me.CS_CHK_O_CNC_Lock.Font = New System.Drawing.Font("Arial", 9.0!, System.Drawing.FontStyle.Bold, System.Drawing.GraphicsUnit.Point, CType(0, Byte))
        Me.CS_CHK_O_CNC_Lock.LYO = "X=1;Y=7;L=2"
        Me.CS_CHK_O_CNC_Lock.Location = New System.Drawing.Point(0, 160)
        Me.CS_CHK_O_CNC_Lock.Margin = New System.Windows.Forms.Padding(4)
        Me.CS_CHK_O_CNC_Lock.Name = "CS_CHK_O_CNC_Lock"
        Me.CS_CHK_O_CNC_Lock.Size = New System.Drawing.Size(60, 20)
        Me.CS_CHK_O_CNC_Lock.ST = "CS_CHK_O_CNC_Lock"
        Me.CS_CHK_O_CNC_Lock.SZ = New System.Drawing.Size(60, 20)
        Me.CS_CHK_O_CNC_Lock.TabIndex = 100
        Me.CS_CHK_O_CNC_Lock.TabStop = False
        Me.CS_CHK_O_CNC_Lock.Visible = False
        'CS_CHK_O_Autostop_End
        Me.CS_CHK_O_Autostop_End.BackColor = System.Drawing.Color.White
        Me.CS_CHK_O_Autostop_End.CT = ""
        Me.CS_CHK_O_Autostop_End.Def = False
        Me.CS_CHK_O_Autostop_End.Font = New System.Drawing.Font("Arial", 9.0!, System.Drawing.FontStyle.Bold, System.Drawing.GraphicsUnit.Point, CType(0, Byte))
        Me.CS_CHK_O_Autostop_End.LYO = "X=1;Y=11;L=2"
        Me.CS_CHK_O_Autostop_End.Location = New System.Drawing.Point(0, 240)
        Me.CS_CHK_O_Autostop_End.Margin = New System.Windows.Forms.Padding(4)
        Me.CS_CHK_O_Autostop_End.Name = "CS_CHK_O_Autostop_End"
        Me.CS_CHK_O_Autostop_End.Size = New System.Drawing.Size(60, 20)
        Me.CS_CHK_O_Autostop_End.ST = "CS_CHK_O_Autostop_End"
        Me.CS_CHK_O_Autostop_End.SZ = New System.Drawing.Size(60, 20)
        Me.CS_CHK_O_Autostop_End.TabIndex = 100
        Me.CS_CHK_O_Autostop_End.TabStop = False
        Me.CS_CHK_O_Autostop_End.Visible = False
        'CS_CHK_O_Autostop_Pause
        Me.CS_CHK_O_Autostop_Pause.BackColor = System.Drawing.Color.White
        Me.CS_CHK_O_Autostop_Pause.CT = ""
        Me.CS_CHK_O_Autostop_Pause.Def = False
        Me.CS_CHK_O_Autostop_Pause.Font = New System.Drawing.Font("Arial", 9.0!, System.Drawing.FontStyle.Bold, System.Drawing.GraphicsUnit.Point, CType(0, Byte))
        Me.CS_CHK_O_Autostop_Pause.LYO = "X=1;Y=10;L=2"
        Me.CS_CHK_O_Autostop_Pause.Location = New System.Drawing.Point(0, 220)
        Me.CS_CHK_O_Autostop_Pause.Margin = New System.Windows.Forms.Padding(4)
        Me.CS_CHK_O_Autostop_Pause.Name = "CS_CHK_O_Autostop_Pause"
        Me.CS_CHK_O_Autostop_Pause.Size = New System.Drawing.Size(60, 20)
        Me.CS_CHK_O_Autostop_Pause.ST = "CS_CHK_O_Autostop_Pause"
        Me.CS_CHK_O_Autostop_Pause.SZ = New System.Drawing.Size(60, 20)
        Me.CS_CHK_O_Autostop_Pause.TabIndex = 100
        Me.CS_CHK_O_Autostop_Pause.TabStop = False
        Me.CS_CHK_O_Autostop_Pause.Visible = False
        'CS_UD_O_Spindle_Lock
        Me.CS_UD_O_Spindle_Lock.Auto = False
        Me.CS_UD_O_Spindle_Lock.BackColor = System.Drawing.Color.White
        Me.CS_UD_O_Spindle_Lock.CT = ""
        Me.CS_UD_O_Spindle_Lock.Custom_Format = ""
        Me.CS_UD_O_Spindle_Lock.Def = 0.0R
        Me.CS_UD_O_Spindle_Lock.Inc = -1.0R
        Me.CS_UD_O_Spindle_Lock.LYO = "X=2;Y=6"
        Me.CS_UD_O_Spindle_Lock.Location = New System.Drawing.Point(60, 140)
        Me.CS_UD_O_Spindle_Lock.Margin = New System.Windows.Forms.Padding(5)
        Me.CS_UD_O_Spindle_Lock.Max = 600R
        Me.CS_UD_O_Spindle_Lock.Min = 0R
        Me.CS_UD_O_Spindle_Lock.Name = "CS_UD_O_Spindle_Lock"
        Me.CS_UD_O_Spindle_Lock.OPS = ""
        Me.CS_UD_O_Spindle_Lock.Size = New System.Drawing.Size(60, 20)
        Me.CS_UD_O_Spindle_Lock.ST = "CS_UD_O_Spindle_Lock"
        Me.CS_UD_O_Spindle_Lock.Stellen = -1
        Me.CS_UD_O_Spindle_Lock.Steps = True
        Me.CS_UD_O_Spindle_Lock.SZ = New System.Drawing.Size(60, 20)
        Me.CS_UD_O_Spindle_Lock.TabIndex = 100
        Me.CS_UD_O_Spindle_Lock.Tag = ""
        Me.CS_UD_O_Spindle_Lock.Unit = Unit2.s
        Me.CS_UD_O_Spindle_Lock.Visible = False
        'CS_EDT_O_Description
        Me.CS_EDT_O_Description.BackColor = System.Drawing.Color.White
        Me.CS_EDT_O_Description.BorderStyle = System.Windows.Forms.BorderStyle.FixedSingle
        Me.CS_EDT_O_Description.CT = ""
        Me.CS_EDT_O_Description.Font = New System.Drawing.Font("Segoe UI", 10.0!, System.Drawing.FontStyle.Bold, System.Drawing.GraphicsUnit.Pixel)
        Me.CS_EDT_O_Description.Linecount = 3
        Me.CS_EDT_O_Description.LYO = "X=2;Y=4"
        Me.CS_EDT_O_Description.Location = New System.Drawing.Point(60, 100)
        Me.CS_EDT_O_Description.Multiline = True
        Me.CS_EDT_O_Description.Name = "CS_EDT_O_Description"
        Me.CS_EDT_O_Description.OPS = ""
        Me.CS_EDT_O_Description.Size = New System.Drawing.Size(60, 20)
        Me.CS_EDT_O_Description.ST = "CS_EDT_O_Description"
        Me.CS_EDT_O_Description.SZ = New System.Drawing.Size(60, 20)
        Me.CS_EDT_O_Description.TabIndex = 100
        Me.CS_EDT_O_Description.TabStop = False
        Me.CS_EDT_O_Description.Tag = ""
        Me.CS_EDT_O_Description.Visible = False
        'CS_CHK_O_Autostart_CNC
        Me.CS_CHK_O_Autostart_CNC.BackColor = System.Drawing.Color.White
        Me.CS_CHK_O_Autostart_CNC.CT = ""
        Me.CS_CHK_O_Autostart_CNC.Def = False
        Me.CS_CHK_O_Autostart_CNC.Font = New System.Drawing.Font("Arial", 9.0!, System.Drawing.FontStyle.Bold, System.Drawing.GraphicsUnit.Point, CType(0, Byte))
        Me.CS_CHK_O_Autostart_CNC.LYO = "X=1;Y=9;L=2"
        Me.CS_CHK_O_Autostart_CNC.Location = New System.Drawing.Point(0, 200)
        Me.CS_CHK_O_Autostart_CNC.Margin = New System.Windows.Forms.Padding(4)
        Me.CS_CHK_O_Autostart_CNC.Name = "CS_CHK_O_Autostart_CNC"
        Me.CS_CHK_O_Autostart_CNC.Size = New System.Drawing.Size(60, 20)
        Me.CS_CHK_O_Autostart_CNC.ST = "CS_CHK_O_Autostart_CNC"
        Me.CS_CHK_O_Autostart_CNC.SZ = New System.Drawing.Size(60, 20)
        Me.CS_CHK_O_Autostart_CNC.TabIndex = 100
        Me.CS_CHK_O_Autostart_CNC.TabStop = False
        Me.CS_CHK_O_Autostart_CNC.Visible = False
        'CS_EDT_O_Hotkey
        Me.CS_EDT_O_Hotkey.BackColor = System.Drawing.Color.White
        Me.CS_EDT_O_Hotkey.BorderStyle = System.Windows.Forms.BorderStyle.FixedSingle
        Me.CS_EDT_O_Hotkey.CT = ""
        Me.CS_EDT_O_Hotkey.Font = New System.Drawing.Font("Segoe UI", 10.0!, System.Drawing.FontStyle.Bold, System.Drawing.GraphicsUnit.Pixel)
        Me.CS_EDT_O_Hotkey.Linecount = 1
        Me.CS_EDT_O_Hotkey.LYO = "X=2;Y=5"
        Me.CS_EDT_O_Hotkey.Location = New System.Drawing.Point(60, 120)
        Me.CS_EDT_O_Hotkey.Name = "CS_EDT_O_Hotkey"
        Me.CS_EDT_O_Hotkey.OPS = ""
        Me.CS_EDT_O_Hotkey.Size = New System.Drawing.Size(60, 21)
        Me.CS_EDT_O_Hotkey.ST = "CS_EDT_O_Hotkey"
        Me.CS_EDT_O_Hotkey.SZ = New System.Drawing.Size(60, 20)
        Me.CS_EDT_O_Hotkey.TabIndex = 0
        Me.CS_EDT_O_Hotkey.TabStop = False
        Me.CS_EDT_O_Hotkey.Tag = ""
        Me.CS_EDT_O_Hotkey.Visible = False
        'CS_EDT_O_Text
        Me.CS_EDT_O_Text.BackColor = System.Drawing.Color.White
        Me.CS_EDT_O_Text.BorderStyle = System.Windows.Forms.BorderStyle.FixedSingle
        Me.CS_EDT_O_Text.CT = ""
        Me.CS_EDT_O_Text.Font = New System.Drawing.Font("Segoe UI", 10.0!, System.Drawing.FontStyle.Bold, System.Drawing.GraphicsUnit.Pixel)
        Me.CS_EDT_O_Text.Linecount = 1
        Me.CS_EDT_O_Text.LYO = "X=2;Y=3"
        Me.CS_EDT_O_Text.Location = New System.Drawing.Point(60, 80)
        Me.CS_EDT_O_Text.Name = "CS_EDT_O_Text"
        Me.CS_EDT_O_Text.OPS = ""
        Me.CS_EDT_O_Text.Size = New System.Drawing.Size(60, 21)
        Me.CS_EDT_O_Text.ST = "CS_EDT_O_Text"
        Me.CS_EDT_O_Text.SZ = New System.Drawing.Size(60, 20)
        Me.CS_EDT_O_Text.TabIndex = 100
        Me.CS_EDT_O_Text.Tag = ""
        Me.CS_EDT_O_Text.Visible = False
        'CS_CHK_O_Autostart_Calleza
        Me.CS_CHK_O_Autostart_Calleza.BackColor = System.Drawing.Color.White
        Me.CS_CHK_O_Autostart_Calleza.CT = ""
        Me.CS_CHK_O_Autostart_Calleza.Def = False
        Me.CS_CHK_O_Autostart_Calleza.Font = New System.Drawing.Font("Arial", 9.0!, System.Drawing.FontStyle.Bold, System.Drawing.GraphicsUnit.Point, CType(0, Byte))
        Me.CS_CHK_O_Autostart_Calleza.LYO = "X=1;Y=8;L=2"
        Me.CS_CHK_O_Autostart_Calleza.Location = New System.Drawing.Point(0, 180)
        Me.CS_CHK_O_Autostart_Calleza.Margin = New System.Windows.Forms.Padding(4)
        Me.CS_CHK_O_Autostart_Calleza.Name = "CS_CHK_O_Autostart_Calleza"
        Me.CS_CHK_O_Autostart_Calleza.Size = New System.Drawing.Size(60, 20)
        Me.CS_CHK_O_Autostart_Calleza.ST = "CS_CHK_O_Autostart_Calleza"
        Me.CS_CHK_O_Autostart_Calleza.SZ = New System.Drawing.Size(60, 20)
        Me.CS_CHK_O_Autostart_Calleza.TabIndex = 100
        Me.CS_CHK_O_Autostart_Calleza.TabStop = False
        Me.CS_CHK_O_Autostart_Calleza.Visible = False
        'CS_BTN_O_Picture
        Me.CS_BTN_O_Picture._Pic = ""
        Me.CS_BTN_O_Picture.Align = Alignment2.Center2
        Me.CS_BTN_O_Picture.CT = "BS"
        Me.CS_BTN_O_Picture.Font = New System.Drawing.Font("Segoe UI", 12.0!, System.Drawing.FontStyle.Regular, System.Drawing.GraphicsUnit.Pixel)
        Me.CS_BTN_O_Picture.LYO = "X=2;Y=2;Fixed_W;Fixed_H;No_Text"
        Me.CS_BTN_O_Picture.Location = New System.Drawing.Point(60, 20)
        Me.CS_BTN_O_Picture.Name = "CS_BTN_O_Picture"
        Me.CS_BTN_O_Picture.Size = New System.Drawing.Size(60, 60)
        Me.CS_BTN_O_Picture.ST = "CS_BTN_O_Picture"
        Me.CS_BTN_O_Picture.SZ = New System.Drawing.Size(60, 60)
        Me.CS_BTN_O_Picture.TabIndex = 100
        Me.CS_BTN_O_Picture.TabStop = False
        Me.CS_BTN_O_Picture.Tag = ""
        Me.CS_BTN_O_Picture.Visible = False
        'CS_EDT_O_Name
        Me.CS_EDT_O_Name.BackColor = System.Drawing.Color.White
        Me.CS_EDT_O_Name.BorderStyle = System.Windows.Forms.BorderStyle.FixedSingle
        Me.CS_EDT_O_Name.CT = ""
        Me.CS_EDT_O_Name.Font = New System.Drawing.Font("Segoe UI", 10.0!, System.Drawing.FontStyle.Bold, System.Drawing.GraphicsUnit.Pixel)
        Me.CS_EDT_O_Name.Linecount = 1
        Me.CS_EDT_O_Name.LYO = "X=2;Y=1"
        Me.CS_EDT_O_Name.Location = New System.Drawing.Point(60, 0)
        Me.CS_EDT_O_Name.Name = "CS_EDT_O_Name"
        Me.CS_EDT_O_Name.OPS = ""
        Me.CS_EDT_O_Name.Size = New System.Drawing.Size(60, 21)
        Me.CS_EDT_O_Name.ST = "CS_EDT_O_Name"
        Me.CS_EDT_O_Name.SZ = New System.Drawing.Size(60, 20)
        Me.CS_EDT_O_Name.TabIndex = 100
        Me.CS_EDT_O_Name.Tag = ""
        Me.CS_EDT_O_Name.Visible = False
        'CS_LBL_O_Spindle_Lock
        Me.CS_LBL_O_Spindle_Lock.CT = ""
        Me.CS_LBL_O_Spindle_Lock.Font = New System.Drawing.Font("Segoe UI", 12.0!, System.Drawing.FontStyle.Regular, System.Drawing.GraphicsUnit.Pixel)
        Me.CS_LBL_O_Spindle_Lock.LYO = "X=1;Y=6"
        Me.CS_LBL_O_Spindle_Lock.Location = New System.Drawing.Point(0, 140)
        Me.CS_LBL_O_Spindle_Lock.Name = "CS_LBL_O_Spindle_Lock"
        Me.CS_LBL_O_Spindle_Lock.Size = New System.Drawing.Size(60, 20)
        Me.CS_LBL_O_Spindle_Lock.ST = "CS_UD_O_Spindle_Lock"
        Me.CS_LBL_O_Spindle_Lock.SZ = New System.Drawing.Size(60, 20)
        Me.CS_LBL_O_Spindle_Lock.TabIndex = 100
        Me.CS_LBL_O_Spindle_Lock.Tag = ""
        Me.CS_LBL_O_Spindle_Lock.Text = "Fräsmotor Sperre:"
        Me.CS_LBL_O_Spindle_Lock.TextAlign = System.Drawing.ContentAlignment.TopRight
        Me.CS_LBL_O_Spindle_Lock.Visible = False
        'CS_LBL_O_Hotkey
        Me.CS_LBL_O_Hotkey.CT = ""
        Me.CS_LBL_O_Hotkey.Font = New System.Drawing.Font("Segoe UI", 12.0!, System.Drawing.FontStyle.Regular, System.Drawing.GraphicsUnit.Pixel)
        Me.CS_LBL_O_Hotkey.LYO = "X=1;Y=5"
        Me.CS_LBL_O_Hotkey.Location = New System.Drawing.Point(0, 120)
        Me.CS_LBL_O_Hotkey.Name = "CS_LBL_O_Hotkey"
        Me.CS_LBL_O_Hotkey.Size = New System.Drawing.Size(60, 20)
        Me.CS_LBL_O_Hotkey.ST = "CS_EDT_O_Hotkey"
        Me.CS_LBL_O_Hotkey.SZ = New System.Drawing.Size(60, 20)
        Me.CS_LBL_O_Hotkey.TabIndex = 100
        Me.CS_LBL_O_Hotkey.Tag = ""
        Me.CS_LBL_O_Hotkey.Text = "Tastenkombination:"
        Me.CS_LBL_O_Hotkey.TextAlign = System.Drawing.ContentAlignment.TopRight
        Me.CS_LBL_O_Hotkey.Visible = False
        'CS_LBL_O_Description
        Me.CS_LBL_O_Description.CT = ""
        Me.CS_LBL_O_Description.Font = New System.Drawing.Font("Segoe UI", 12.0!, System.Drawing.FontStyle.Regular, System.Drawing.GraphicsUnit.Pixel)
        Me.CS_LBL_O_Description.LYO = "X=1;Y=4"
        Me.CS_LBL_O_Description.Location = New System.Drawing.Point(0, 100)
        Me.CS_LBL_O_Description.Name = "CS_LBL_O_Description"
        Me.CS_LBL_O_Description.Size = New System.Drawing.Size(60, 20)
        Me.CS_LBL_O_Description.ST = "CS_EDT_O_Description"
        Me.CS_LBL_O_Description.SZ = New System.Drawing.Size(60, 20)
        Me.CS_LBL_O_Description.TabIndex = 100
        Me.CS_LBL_O_Description.Tag = ""
        Me.CS_LBL_O_Description.Text = "Beschreibung:"
        Me.CS_LBL_O_Description.TextAlign = System.Drawing.ContentAlignment.TopRight
        Me.CS_LBL_O_Description.Visible = False
        'CS_LBL_O_Text
        Me.CS_LBL_O_Text.CT = ""
        Me.CS_LBL_O_Text.Font = New System.Drawing.Font("Segoe UI", 12.0!, System.Drawing.FontStyle.Regular, System.Drawing.GraphicsUnit.Pixel)
        Me.CS_LBL_O_Text.LYO = "X=1;Y=3"
        Me.CS_LBL_O_Text.Location = New System.Drawing.Point(0, 80)
        Me.CS_LBL_O_Text.Name = "CS_LBL_O_Text"
        Me.CS_LBL_O_Text.Size = New System.Drawing.Size(60, 20)
        Me.CS_LBL_O_Text.ST = "CS_EDT_O_Text"
        Me.CS_LBL_O_Text.SZ = New System.Drawing.Size(60, 20)
        Me.CS_LBL_O_Text.TabIndex = 100
        Me.CS_LBL_O_Text.Tag = ""
        Me.CS_LBL_O_Text.Text = "Text:"
        Me.CS_LBL_O_Text.TextAlign = System.Drawing.ContentAlignment.TopRight
        Me.CS_LBL_O_Text.Visible = False
        'CS_LBL_O_Picture
        Me.CS_LBL_O_Picture.CT = ""
        Me.CS_LBL_O_Picture.Font = New System.Drawing.Font("Segoe UI", 12.0!, System.Drawing.FontStyle.Regular, System.Drawing.GraphicsUnit.Pixel)
        Me.CS_LBL_O_Picture.LYO = "X=1;Y=2"
        Me.CS_LBL_O_Picture.Location = New System.Drawing.Point(0, 20)
        Me.CS_LBL_O_Picture.Name = "CS_LBL_O_Picture"
        Me.CS_LBL_O_Picture.Size = New System.Drawing.Size(60, 20)
        Me.CS_LBL_O_Picture.ST = "CS_BTN_O_Picture"
        Me.CS_LBL_O_Picture.SZ = New System.Drawing.Size(60, 20)
        Me.CS_LBL_O_Picture.TabIndex = 100
        Me.CS_LBL_O_Picture.Tag = ""
        Me.CS_LBL_O_Picture.Text = "Bild:"
        Me.CS_LBL_O_Picture.TextAlign = System.Drawing.ContentAlignment.TopRight
        Me.CS_LBL_O_Picture.Visible = False
        'CS_LBL_O_Name
        Me.CS_LBL_O_Name.CT = ""
        Me.CS_LBL_O_Name.Font = New System.Drawing.Font("Segoe UI", 12.0!, System.Drawing.FontStyle.Regular, System.Drawing.GraphicsUnit.Pixel)
        Me.CS_LBL_O_Name.LYO = "X=1;Y=1"
        Me.CS_LBL_O_Name.Location = New System.Drawing.Point(0, 0)
        Me.CS_LBL_O_Name.Name = "CS_LBL_O_Name"
        Me.CS_LBL_O_Name.Size = New System.Drawing.Size(60, 20)
        Me.CS_LBL_O_Name.ST = "CS_EDT_O_Name"
        Me.CS_LBL_O_Name.SZ = New System.Drawing.Size(60, 20)
        Me.CS_LBL_O_Name.TabIndex = 100
        Me.CS_LBL_O_Name.Tag = ""
        Me.CS_LBL_O_Name.Text = "Name:"
        Me.CS_LBL_O_Name.TextAlign = System.Drawing.ContentAlignment.TopRight
        Me.CS_LBL_O_Name.Visible = False
        'CS_TAB_Outputs
        Me.CS_TAB_Outputs.BackColor = System.Drawing.Color.WhiteSmoke
        Me.CS_TAB_Outputs.CT = "TAB_O"
        Me.CS_TAB_Outputs.Font = New System.Drawing.Font("Segoe UI", 12.0!, System.Drawing.FontStyle.Regular, System.Drawing.GraphicsUnit.Pixel)
        Me.CS_TAB_Outputs.LYO = "X=1;Y=1"
        Me.CS_TAB_Outputs.Location = New System.Drawing.Point(0, 0)
        Me.CS_TAB_Outputs.Margin = New System.Windows.Forms.Padding(2, 2, 2, 2)
        Me.CS_TAB_Outputs.Name = "CS_TAB_Outputs"
        Me.CS_TAB_Outputs.Size = New System.Drawing.Size(180, 280)
        Me.CS_TAB_Outputs.ST = ""
        Me.CS_TAB_Outputs.SZ = New System.Drawing.Size(800, 600)
        Me.CS_TAB_Outputs.Tabcolor = System.Drawing.Color.White
        Me.CS_TAB_Outputs.TabIndex = 100
        Me.CS_TAB_Outputs.Tabs = resources.GetString("CS_TAB_Outputs.Tabs")
        'CS_LBL_OK
        Me.CS_LBL_OK.CT = ""
        Me.CS_LBL_OK.Font = New System.Drawing.Font("Segoe UI", 12.0!, System.Drawing.FontStyle.Regular, System.Drawing.GraphicsUnit.Pixel)
        Me.CS_LBL_OK.LYO = "X=6;Y=6"
        Me.CS_LBL_OK.Location = New System.Drawing.Point(120, 90)
        Me.CS_LBL_OK.Name = "CS_LBL_OK"
        Me.CS_LBL_OK.Size = New System.Drawing.Size(60, 20)
        Me.CS_LBL_OK.ST = "CS_LED_OK"
        Me.CS_LBL_OK.SZ = New System.Drawing.Size(60, 20)
        Me.CS_LBL_OK.TabIndex = 100
        Me.CS_LBL_OK.Tag = ""
        Me.CS_LBL_OK.Text = "OK Button:"
        Me.CS_LBL_OK.TextAlign = System.Drawing.ContentAlignment.TopRight
        Me.CS_LBL_OK.Visible = False
        'CS_LED_OK
        Me.CS_LED_OK.CT = ""
        Me.CS_LED_OK.LYO = "X=7;Y=6"
        Me.CS_LED_OK.Location = New System.Drawing.Point(180, 90)
        Me.CS_LED_OK.Name = "CS_LED_OK"
        Me.CS_LED_OK.Size = New System.Drawing.Size(20, 20)
        Me.CS_LED_OK.ST = "CS_LED_OK"
        Me.CS_LED_OK.SZ = New System.Drawing.Size(20, 20)
        Me.CS_LED_OK.TabIndex = 100
        Me.CS_LED_OK.Visible = False
        'CS_LBL_EB
        Me.CS_LBL_EB.CT = ""
        Me.CS_LBL_EB.Font = New System.Drawing.Font("Segoe UI", 12.0!, System.Drawing.FontStyle.Regular, System.Drawing.GraphicsUnit.Pixel)
        Me.CS_LBL_EB.LYO = "X=6;Y=8"
        Me.CS_LBL_EB.Location = New System.Drawing.Point(120, 130)
        Me.CS_LBL_EB.Name = "CS_LBL_EB"
        Me.CS_LBL_EB.Size = New System.Drawing.Size(60, 20)
        Me.CS_LBL_EB.ST = "CS_LED_E_B"
        Me.CS_LBL_EB.SZ = New System.Drawing.Size(60, 20)
        Me.CS_LBL_EB.TabIndex = 100
        Me.CS_LBL_EB.Tag = ""
        Me.CS_LBL_EB.Text = "Encoder B:"
        Me.CS_LBL_EB.TextAlign = System.Drawing.ContentAlignment.TopRight
        Me.CS_LBL_EB.Visible = False
        'CS_LBL_EA
        Me.CS_LBL_EA.CT = ""
        Me.CS_LBL_EA.Font = New System.Drawing.Font("Segoe UI", 12.0!, System.Drawing.FontStyle.Regular, System.Drawing.GraphicsUnit.Pixel)
        Me.CS_LBL_EA.LYO = "X=6;Y=7"
        Me.CS_LBL_EA.Location = New System.Drawing.Point(120, 110)
        Me.CS_LBL_EA.Name = "CS_LBL_EA"
        Me.CS_LBL_EA.Size = New System.Drawing.Size(60, 20)
        Me.CS_LBL_EA.ST = "CS_LED_E_A"
        Me.CS_LBL_EA.SZ = New System.Drawing.Size(60, 20)
        Me.CS_LBL_EA.TabIndex = 100
        Me.CS_LBL_EA.Tag = ""
        Me.CS_LBL_EA.Text = "Encoder A:"
        Me.CS_LBL_EA.TextAlign = System.Drawing.ContentAlignment.TopRight
        Me.CS_LBL_EA.Visible = False
        'CS_LED_EB
        Me.CS_LED_EB.CT = ""
        Me.CS_LED_EB.LYO = "X=7;Y=8"
        Me.CS_LED_EB.Location = New System.Drawing.Point(180, 130)
        Me.CS_LED_EB.Name = "CS_LED_EB"
        Me.CS_LED_EB.Size = New System.Drawing.Size(20, 20)
        Me.CS_LED_EB.ST = "CS_LED_E_B"
        Me.CS_LED_EB.SZ = New System.Drawing.Size(20, 20)
        Me.CS_LED_EB.TabIndex = 100
        Me.CS_LED_EB.Visible = False
        'CS_LED_EA
        Me.CS_LED_EA.CT = ""
        Me.CS_LED_EA.LYO = "X=7;Y=7"
        Me.CS_LED_EA.Location = New System.Drawing.Point(180, 110)
        Me.CS_LED_EA.Name = "CS_LED_EA"
        Me.CS_LED_EA.Size = New System.Drawing.Size(20, 20)
        Me.CS_LED_EA.ST = "CS_LED_E_A"
        Me.CS_LED_EA.SZ = New System.Drawing.Size(20, 20)
        Me.CS_LED_EA.TabIndex = 100
        Me.CS_LED_EA.Visible = False
        'CS_SLD_Joy_Z
        Me.CS_SLD_Joy_Z.CT = ""
        Me.CS_SLD_Joy_Z.Font = New System.Drawing.Font("Segoe UI", 12.0!, System.Drawing.FontStyle.Regular, System.Drawing.GraphicsUnit.Pixel)
        Me.CS_SLD_Joy_Z.LYO = "X=6;Y=17"
        Me.CS_SLD_Joy_Z.Location = New System.Drawing.Point(60, 300)
        Me.CS_SLD_Joy_Z.Max = 100R
        Me.CS_SLD_Joy_Z.Min = 0R
        Me.CS_SLD_Joy_Z.Name = "CS_SLD_Joy_Z"
        Me.CS_SLD_Joy_Z.Size = New System.Drawing.Size(60, 20)
        Me.CS_SLD_Joy_Z.ST = "CS_SLD_Joy_Z"
        Me.CS_SLD_Joy_Z.SZ = New System.Drawing.Size(60, 20)
        Me.CS_SLD_Joy_Z.TabIndex = 100
        Me.CS_SLD_Joy_Z.TabStop = False
        Me.CS_SLD_Joy_Z.Tag = ""
        Me.CS_SLD_Joy_Z.Visible = False
        'CS_SLD_Joy_Y
        Me.CS_SLD_Joy_Y.CT = ""
        Me.CS_SLD_Joy_Y.Font = New System.Drawing.Font("Segoe UI", 12.0!, System.Drawing.FontStyle.Regular, System.Drawing.GraphicsUnit.Pixel)
        Me.CS_SLD_Joy_Y.LYO = "X=6;Y=16"
        Me.CS_SLD_Joy_Y.Location = New System.Drawing.Point(60, 280)
        Me.CS_SLD_Joy_Y.Max = 100R
        Me.CS_SLD_Joy_Y.Min = 0R
        Me.CS_SLD_Joy_Y.Name = "CS_SLD_Joy_Y"
        Me.CS_SLD_Joy_Y.Size = New System.Drawing.Size(60, 20)
        Me.CS_SLD_Joy_Y.ST = "CS_SLD_Joy_Y"
        Me.CS_SLD_Joy_Y.SZ = New System.Drawing.Size(60, 20)
        Me.CS_SLD_Joy_Y.TabIndex = 100
        Me.CS_SLD_Joy_Y.TabStop = False
        Me.CS_SLD_Joy_Y.Tag = ""
        Me.CS_SLD_Joy_Y.Visible = False
        'CS_SLD_Joy_X
        Me.CS_SLD_Joy_X.CT = ""
        Me.CS_SLD_Joy_X.Font = New System.Drawing.Font("Segoe UI", 12.0!, System.Drawing.FontStyle.Regular, System.Drawing.GraphicsUnit.Pixel)
        Me.CS_SLD_Joy_X.LYO = "X=6;Y=15"
        Me.CS_SLD_Joy_X.Location = New System.Drawing.Point(60, 260)
        Me.CS_SLD_Joy_X.Max = 100R
        Me.CS_SLD_Joy_X.Min = 0R
        Me.CS_SLD_Joy_X.Name = "CS_SLD_Joy_X"
        Me.CS_SLD_Joy_X.Size = New System.Drawing.Size(60, 20)
        Me.CS_SLD_Joy_X.ST = "CS_SLD_Joy_X"
        Me.CS_SLD_Joy_X.SZ = New System.Drawing.Size(60, 20)
        Me.CS_SLD_Joy_X.TabIndex = 100
        Me.CS_SLD_Joy_X.TabStop = False
        Me.CS_SLD_Joy_X.Tag = ""
        Me.CS_SLD_Joy_X.Visible = False
        'CS_LED_S
        Me.CS_LED_S.CT = ""
        Me.CS_LED_S.LYO = "X=7;Y=4"
        Me.CS_LED_S.Location = New System.Drawing.Point(120, 60)
        Me.CS_LED_S.Name = "CS_LED_S"
        Me.CS_LED_S.Size = New System.Drawing.Size(20, 20)
        Me.CS_LED_S.ST = "CS_LED_S"
        Me.CS_LED_S.SZ = New System.Drawing.Size(20, 20)
        Me.CS_LED_S.TabIndex = 100
        Me.CS_LED_S.Visible = False
        'CS_SLD_Poti_S
        Me.CS_SLD_Poti_S.CT = ""
        Me.CS_SLD_Poti_S.Font = New System.Drawing.Font("Segoe UI", 12.0!, System.Drawing.FontStyle.Regular, System.Drawing.GraphicsUnit.Pixel)
        Me.CS_SLD_Poti_S.LYO = "X=6;Y=4"
        Me.CS_SLD_Poti_S.Location = New System.Drawing.Point(60, 60)
        Me.CS_SLD_Poti_S.Max = 100R
        Me.CS_SLD_Poti_S.Min = 0R
        Me.CS_SLD_Poti_S.Name = "CS_SLD_Poti_S"
        Me.CS_SLD_Poti_S.Size = New System.Drawing.Size(60, 20)
        Me.CS_SLD_Poti_S.ST = "CS_SLD_Poti_S"
        Me.CS_SLD_Poti_S.SZ = New System.Drawing.Size(60, 20)
        Me.CS_SLD_Poti_S.TabIndex = 100
        Me.CS_SLD_Poti_S.TabStop = False
        Me.CS_SLD_Poti_S.Tag = ""
        Me.CS_SLD_Poti_S.Visible = False
        'CS_LED_F
        Me.CS_LED_F.CT = ""
        Me.CS_LED_F.LYO = "X=7;Y=3"
        Me.CS_LED_F.Location = New System.Drawing.Point(120, 40)
        Me.CS_LED_F.Name = "CS_LED_F"
        Me.CS_LED_F.Size = New System.Drawing.Size(20, 20)
        Me.CS_LED_F.ST = "CS_LED_F"
        Me.CS_LED_F.SZ = New System.Drawing.Size(20, 20)
        Me.CS_LED_F.TabIndex = 100
        Me.CS_LED_F.Visible = False
        'CS_SLD_Poti_F
        Me.CS_SLD_Poti_F.CT = ""
        Me.CS_SLD_Poti_F.Font = New System.Drawing.Font("Segoe UI", 12.0!, System.Drawing.FontStyle.Regular, System.Drawing.GraphicsUnit.Pixel)
        Me.CS_SLD_Poti_F.LYO = "X=6;Y=3"
        Me.CS_SLD_Poti_F.Location = New System.Drawing.Point(60, 40)
        Me.CS_SLD_Poti_F.Max = 100R
        Me.CS_SLD_Poti_F.Min = 0R
        Me.CS_SLD_Poti_F.Name = "CS_SLD_Poti_F"
        Me.CS_SLD_Poti_F.Size = New System.Drawing.Size(60, 20)
        Me.CS_SLD_Poti_F.ST = "CS_SLD_Poti_F"
        Me.CS_SLD_Poti_F.SZ = New System.Drawing.Size(60, 20)
        Me.CS_SLD_Poti_F.TabIndex = 100
        Me.CS_SLD_Poti_F.TabStop = False
        Me.CS_SLD_Poti_F.Tag = ""
        Me.CS_SLD_Poti_F.Visible = False
        'CS_BTN_Joy_Calib
        Me.CS_BTN_Joy_Calib._Pic = ""
        Me.CS_BTN_Joy_Calib.Align = Alignment2.Center2
        Me.CS_BTN_Joy_Calib.CT = "Joy_Cal"
        Me.CS_BTN_Joy_Calib.Font = New System.Drawing.Font("Segoe UI", 12.0!, System.Drawing.FontStyle.Regular, System.Drawing.GraphicsUnit.Pixel)
        Me.CS_BTN_Joy_Calib.LYO = "X=1;Y=15;L=4;H=3"
        Me.CS_BTN_Joy_Calib.Location = New System.Drawing.Point(0, 260)
        Me.CS_BTN_Joy_Calib.Name = "CS_BTN_Joy_Calib"
        Me.CS_BTN_Joy_Calib.Size = New System.Drawing.Size(60, 60)
        Me.CS_BTN_Joy_Calib.ST = "CS_BTN_Joy_Calib"
        Me.CS_BTN_Joy_Calib.SZ = New System.Drawing.Size(60, 60)
        Me.CS_BTN_Joy_Calib.TabIndex = 100
        Me.CS_BTN_Joy_Calib.TabStop = False
        Me.CS_BTN_Joy_Calib.Tag = ""
        Me.CS_BTN_Joy_Calib.Visible = False
        'CS_LST_ENC_Multiplier
        Me.CS_LST_ENC_Multiplier.BackColor = System.Drawing.Color.White
        Me.CS_LST_ENC_Multiplier.CT = ""
        Me.CS_LST_ENC_Multiplier.Font = New System.Drawing.Font("Segoe UI", 12.0!, System.Drawing.FontStyle.Regular, System.Drawing.GraphicsUnit.Pixel)
        Me.CS_LST_ENC_Multiplier.Items = "4:1;2:1;1:1;1:2;1:3;1:4"
        Me.CS_LST_ENC_Multiplier.LYO = "X=2;Y=8;Align=R;L=3"
        Me.CS_LST_ENC_Multiplier.Location = New System.Drawing.Point(60, 130)
        Me.CS_LST_ENC_Multiplier.Margin = New System.Windows.Forms.Padding(5)
        Me.CS_LST_ENC_Multiplier.Name = "CS_LST_ENC_Multiplier"
        Me.CS_LST_ENC_Multiplier.Size = New System.Drawing.Size(60, 20)
        Me.CS_LST_ENC_Multiplier.ST = "CS_LST_ENC_Multiplier"
        Me.CS_LST_ENC_Multiplier.SZ = New System.Drawing.Size(60, 20)
        Me.CS_LST_ENC_Multiplier.TabIndex = 100
        Me.CS_LST_ENC_Multiplier.TabStop = False
        Me.CS_LST_ENC_Multiplier.Tag = ""
        Me.CS_LST_ENC_Multiplier.Typ = DataDialogType.Presets
        Me.CS_LST_ENC_Multiplier.Visible = False
        'CS_LBL_ENC_Multiplier
        Me.CS_LBL_ENC_Multiplier.CT = ""
        Me.CS_LBL_ENC_Multiplier.Font = New System.Drawing.Font("Segoe UI", 12.0!, System.Drawing.FontStyle.Regular, System.Drawing.GraphicsUnit.Pixel)
        Me.CS_LBL_ENC_Multiplier.LYO = "X=1;Y=8"
        Me.CS_LBL_ENC_Multiplier.Location = New System.Drawing.Point(0, 130)
        Me.CS_LBL_ENC_Multiplier.Name = "CS_LBL_ENC_Multiplier"
        Me.CS_LBL_ENC_Multiplier.Size = New System.Drawing.Size(60, 20)
        Me.CS_LBL_ENC_Multiplier.ST = "CS_LST_ENC_Multiplier"
        Me.CS_LBL_ENC_Multiplier.SZ = New System.Drawing.Size(60, 20)
        Me.CS_LBL_ENC_Multiplier.TabIndex = 100
        Me.CS_LBL_ENC_Multiplier.Tag = ""
        Me.CS_LBL_ENC_Multiplier.Text = "Kopplung:"
        Me.CS_LBL_ENC_Multiplier.TextAlign = System.Drawing.ContentAlignment.TopRight
        Me.CS_LBL_ENC_Multiplier.Visible = False
        'CS_LBL_ENC_Dir_Change
        Me.CS_LBL_ENC_Dir_Change.CT = ""
        Me.CS_LBL_ENC_Dir_Change.Font = New System.Drawing.Font("Segoe UI", 12.0!, System.Drawing.FontStyle.Regular, System.Drawing.GraphicsUnit.Pixel)
        Me.CS_LBL_ENC_Dir_Change.LYO = "X=1;Y=7"
        Me.CS_LBL_ENC_Dir_Change.Location = New System.Drawing.Point(0, 110)
        Me.CS_LBL_ENC_Dir_Change.Name = "CS_LBL_ENC_Dir_Change"
        Me.CS_LBL_ENC_Dir_Change.Size = New System.Drawing.Size(60, 20)
        Me.CS_LBL_ENC_Dir_Change.ST = "CS_LBL_ENC_Dir_Change"
        Me.CS_LBL_ENC_Dir_Change.SZ = New System.Drawing.Size(60, 20)
        Me.CS_LBL_ENC_Dir_Change.TabIndex = 100
        Me.CS_LBL_ENC_Dir_Change.Tag = ""
        Me.CS_LBL_ENC_Dir_Change.Text = "Richtung umkehren:"
        Me.CS_LBL_ENC_Dir_Change.TextAlign = System.Drawing.ContentAlignment.TopRight
        Me.CS_LBL_ENC_Dir_Change.Visible = False
        'CS_CHK_ENC_Dir_Z
        Me.CS_CHK_ENC_Dir_Z.BackColor = System.Drawing.Color.White
        Me.CS_CHK_ENC_Dir_Z.CT = ""
        Me.CS_CHK_ENC_Dir_Z.Def = False
        Me.CS_CHK_ENC_Dir_Z.Font = New System.Drawing.Font("Arial", 9.0!, System.Drawing.FontStyle.Bold, System.Drawing.GraphicsUnit.Point, CType(0, Byte))
        Me.CS_CHK_ENC_Dir_Z.LYO = "X=4;Y=7"
        Me.CS_CHK_ENC_Dir_Z.Location = New System.Drawing.Point(100, 110)
        Me.CS_CHK_ENC_Dir_Z.Margin = New System.Windows.Forms.Padding(4)
        Me.CS_CHK_ENC_Dir_Z.Name = "CS_CHK_ENC_Dir_Z"
        Me.CS_CHK_ENC_Dir_Z.Size = New System.Drawing.Size(20, 20)
        Me.CS_CHK_ENC_Dir_Z.ST = "CS_CHK_ENC_Dir_Z"
        Me.CS_CHK_ENC_Dir_Z.SZ = New System.Drawing.Size(20, 20)
        Me.CS_CHK_ENC_Dir_Z.TabIndex = 100
        Me.CS_CHK_ENC_Dir_Z.TabStop = False
        Me.CS_CHK_ENC_Dir_Z.Visible = False
        'CS_CHK_ENC_Dir_X
        Me.CS_CHK_ENC_Dir_X.BackColor = System.Drawing.Color.White
        Me.CS_CHK_ENC_Dir_X.CT = ""
        Me.CS_CHK_ENC_Dir_X.Def = False
        Me.CS_CHK_ENC_Dir_X.Font = New System.Drawing.Font("Arial", 9.0!, System.Drawing.FontStyle.Bold, System.Drawing.GraphicsUnit.Point, CType(0, Byte))
        Me.CS_CHK_ENC_Dir_X.LYO = "X=2;Y=7"
        Me.CS_CHK_ENC_Dir_X.Location = New System.Drawing.Point(60, 110)
        Me.CS_CHK_ENC_Dir_X.Margin = New System.Windows.Forms.Padding(4)
        Me.CS_CHK_ENC_Dir_X.Name = "CS_CHK_ENC_Dir_X"
        Me.CS_CHK_ENC_Dir_X.Size = New System.Drawing.Size(20, 20)
        Me.CS_CHK_ENC_Dir_X.ST = "CS_CHK_ENC_Dir_X"
        Me.CS_CHK_ENC_Dir_X.SZ = New System.Drawing.Size(20, 20)
        Me.CS_CHK_ENC_Dir_X.TabIndex = 100
        Me.CS_CHK_ENC_Dir_X.TabStop = False
        Me.CS_CHK_ENC_Dir_X.Visible = False
        'CS_CHK_ENC_Dir_Y
        Me.CS_CHK_ENC_Dir_Y.BackColor = System.Drawing.Color.White
        Me.CS_CHK_ENC_Dir_Y.CT = ""
        Me.CS_CHK_ENC_Dir_Y.Def = False
        Me.CS_CHK_ENC_Dir_Y.Font = New System.Drawing.Font("Arial", 9.0!, System.Drawing.FontStyle.Bold, System.Drawing.GraphicsUnit.Point, CType(0, Byte))
        Me.CS_CHK_ENC_Dir_Y.LYO = "X=3;Y=7"
        Me.CS_CHK_ENC_Dir_Y.Location = New System.Drawing.Point(80, 110)
        Me.CS_CHK_ENC_Dir_Y.Margin = New System.Windows.Forms.Padding(4)
        Me.CS_CHK_ENC_Dir_Y.Name = "CS_CHK_ENC_Dir_Y"
        Me.CS_CHK_ENC_Dir_Y.Size = New System.Drawing.Size(20, 20)
        Me.CS_CHK_ENC_Dir_Y.ST = "CS_CHK_ENC_Dir_Y"
        Me.CS_CHK_ENC_Dir_Y.SZ = New System.Drawing.Size(20, 20)
        Me.CS_CHK_ENC_Dir_Y.TabIndex = 100
        Me.CS_CHK_ENC_Dir_Y.TabStop = False
        Me.CS_CHK_ENC_Dir_Y.Visible = False
        'CS_CHK_Poti_F
        Me.CS_CHK_Poti_F.BackColor = System.Drawing.Color.White
        Me.CS_CHK_Poti_F.CT = ""
        Me.CS_CHK_Poti_F.Def = False
        Me.CS_CHK_Poti_F.Font = New System.Drawing.Font("Arial", 9.0!, System.Drawing.FontStyle.Bold, System.Drawing.GraphicsUnit.Point, CType(0, Byte))
        Me.CS_CHK_Poti_F.LYO = "X=1;Y=1;L=4;Align=L"
        Me.CS_CHK_Poti_F.Location = New System.Drawing.Point(0, 0)
        Me.CS_CHK_Poti_F.Margin = New System.Windows.Forms.Padding(4)
        Me.CS_CHK_Poti_F.Name = "CS_CHK_Poti_F"
        Me.CS_CHK_Poti_F.Size = New System.Drawing.Size(60, 20)
        Me.CS_CHK_Poti_F.ST = "CS_CHK_Poti_F"
        Me.CS_CHK_Poti_F.SZ = New System.Drawing.Size(60, 20)
        Me.CS_CHK_Poti_F.TabIndex = 100
        Me.CS_CHK_Poti_F.TabStop = False
        Me.CS_CHK_Poti_F.Visible = False
        'CS_CHK_Poti_S
        Me.CS_CHK_Poti_S.BackColor = System.Drawing.Color.White
        Me.CS_CHK_Poti_S.CT = ""
        Me.CS_CHK_Poti_S.Def = False
        Me.CS_CHK_Poti_S.Font = New System.Drawing.Font("Arial", 9.0!, System.Drawing.FontStyle.Bold, System.Drawing.GraphicsUnit.Point, CType(0, Byte))
        Me.CS_CHK_Poti_S.LYO = "X=1;Y=2;L=4;Align=L"
        Me.CS_CHK_Poti_S.Location = New System.Drawing.Point(0, 20)
        Me.CS_CHK_Poti_S.Margin = New System.Windows.Forms.Padding(4)
        Me.CS_CHK_Poti_S.Name = "CS_CHK_Poti_S"
        Me.CS_CHK_Poti_S.Size = New System.Drawing.Size(60, 20)
        Me.CS_CHK_Poti_S.ST = "CS_CHK_Poti_S"
        Me.CS_CHK_Poti_S.SZ = New System.Drawing.Size(60, 20)
        Me.CS_CHK_Poti_S.TabIndex = 100
        Me.CS_CHK_Poti_S.TabStop = False
        Me.CS_CHK_Poti_S.Visible = False
        'CS_BTN_Poti_Calib
        Me.CS_BTN_Poti_Calib._Pic = ""
        Me.CS_BTN_Poti_Calib.Align = Alignment2.Center2
        Me.CS_BTN_Poti_Calib.CT = "FS_Cal"
        Me.CS_BTN_Poti_Calib.Font = New System.Drawing.Font("Segoe UI", 12.0!, System.Drawing.FontStyle.Regular, System.Drawing.GraphicsUnit.Pixel)
        Me.CS_BTN_Poti_Calib.LYO = "X=1;Y=3;L=4;H=2"
        Me.CS_BTN_Poti_Calib.Location = New System.Drawing.Point(0, 40)
        Me.CS_BTN_Poti_Calib.Name = "CS_BTN_Poti_Calib"
        Me.CS_BTN_Poti_Calib.Size = New System.Drawing.Size(60, 40)
        Me.CS_BTN_Poti_Calib.ST = "CS_BTN_Poti_Calib"
        Me.CS_BTN_Poti_Calib.SZ = New System.Drawing.Size(60, 40)
        Me.CS_BTN_Poti_Calib.TabIndex = 100
        Me.CS_BTN_Poti_Calib.TabStop = False
        Me.CS_BTN_Poti_Calib.Tag = ""
        Me.CS_BTN_Poti_Calib.Visible = False
        'CS_CHK_ENC
        Me.CS_CHK_ENC.BackColor = System.Drawing.Color.White
        Me.CS_CHK_ENC.CT = ""
        Me.CS_CHK_ENC.Def = False
        Me.CS_CHK_ENC.Font = New System.Drawing.Font("Arial", 9.0!, System.Drawing.FontStyle.Bold, System.Drawing.GraphicsUnit.Point, CType(0, Byte))
        Me.CS_CHK_ENC.LYO = "X=1;Y=6;Align=L;L=4"
        Me.CS_CHK_ENC.Location = New System.Drawing.Point(0, 90)
        Me.CS_CHK_ENC.Margin = New System.Windows.Forms.Padding(4)
        Me.CS_CHK_ENC.Name = "CS_CHK_ENC"
        Me.CS_CHK_ENC.Size = New System.Drawing.Size(60, 20)
        Me.CS_CHK_ENC.ST = "CS_CHK_ENC"
        Me.CS_CHK_ENC.SZ = New System.Drawing.Size(60, 20)
        Me.CS_CHK_ENC.TabIndex = 100
        Me.CS_CHK_ENC.TabStop = False
        Me.CS_CHK_ENC.Visible = False
        'CS_LBL_Joy_Exp
        Me.CS_LBL_Joy_Exp.CT = ""
        Me.CS_LBL_Joy_Exp.Font = New System.Drawing.Font("Segoe UI", 12.0!, System.Drawing.FontStyle.Regular, System.Drawing.GraphicsUnit.Pixel)
        Me.CS_LBL_Joy_Exp.LYO = "X=1;Y=13"
        Me.CS_LBL_Joy_Exp.Location = New System.Drawing.Point(0, 220)
        Me.CS_LBL_Joy_Exp.Name = "CS_LBL_Joy_Exp"
        Me.CS_LBL_Joy_Exp.Size = New System.Drawing.Size(60, 20)
        Me.CS_LBL_Joy_Exp.ST = "CS_UD_Joy_Exp"
        Me.CS_LBL_Joy_Exp.SZ = New System.Drawing.Size(60, 20)
        Me.CS_LBL_Joy_Exp.TabIndex = 100
        Me.CS_LBL_Joy_Exp.Tag = ""
        Me.CS_LBL_Joy_Exp.Text = "Exponentiale Kennlinie:"
        Me.CS_LBL_Joy_Exp.TextAlign = System.Drawing.ContentAlignment.TopRight
        Me.CS_LBL_Joy_Exp.Visible = False
        'CS_UD_Joy_Exp
        Me.CS_UD_Joy_Exp.Auto = False
        Me.CS_UD_Joy_Exp.BackColor = System.Drawing.Color.White
        Me.CS_UD_Joy_Exp.CT = ""
        Me.CS_UD_Joy_Exp.Custom_Format = ""
        Me.CS_UD_Joy_Exp.Def = 70.0R
        Me.CS_UD_Joy_Exp.Inc = -1.0R
        Me.CS_UD_Joy_Exp.LYO = "X=2;Y=13;L=3"
        Me.CS_UD_Joy_Exp.Location = New System.Drawing.Point(60, 220)
        Me.CS_UD_Joy_Exp.Margin = New System.Windows.Forms.Padding(5)
        Me.CS_UD_Joy_Exp.Max = 100R
        Me.CS_UD_Joy_Exp.Min = 1R
        Me.CS_UD_Joy_Exp.Name = "CS_UD_Joy_Exp"
        Me.CS_UD_Joy_Exp.OPS = ""
        Me.CS_UD_Joy_Exp.Size = New System.Drawing.Size(60, 20)
        Me.CS_UD_Joy_Exp.ST = "CS_UD_Joy_Exp"
        Me.CS_UD_Joy_Exp.Stellen = -1
        Me.CS_UD_Joy_Exp.Steps = False
        Me.CS_UD_Joy_Exp.SZ = New System.Drawing.Size(60, 20)
        Me.CS_UD_Joy_Exp.TabIndex = 100
        Me.CS_UD_Joy_Exp.Tag = ""
        Me.CS_UD_Joy_Exp.Unit = Unit2.Prozent
        Me.CS_UD_Joy_Exp.Visible = False
        'CS_LST_Joy_Mode
        Me.CS_LST_Joy_Mode.BackColor = System.Drawing.Color.White
        Me.CS_LST_Joy_Mode.CT = ""
        Me.CS_LST_Joy_Mode.Font = New System.Drawing.Font("Segoe UI", 12.0!, System.Drawing.FontStyle.Regular, System.Drawing.GraphicsUnit.Pixel)
        Me.CS_LST_Joy_Mode.Items = "CS_LST_Joy_Mode_1D;CS_LST_Joy_Mode_2D;CS_LST_Joy_Mode_3D"
        Me.CS_LST_Joy_Mode.LYO = "X=2;Y=12;L=3"
        Me.CS_LST_Joy_Mode.Location = New System.Drawing.Point(60, 200)
        Me.CS_LST_Joy_Mode.Margin = New System.Windows.Forms.Padding(5)
        Me.CS_LST_Joy_Mode.Name = "CS_LST_Joy_Mode"
        Me.CS_LST_Joy_Mode.Size = New System.Drawing.Size(60, 20)
        Me.CS_LST_Joy_Mode.ST = "CS_LST_Joy_Mode"
        Me.CS_LST_Joy_Mode.SZ = New System.Drawing.Size(60, 20)
        Me.CS_LST_Joy_Mode.TabIndex = 100
        Me.CS_LST_Joy_Mode.TabStop = False
        Me.CS_LST_Joy_Mode.Tag = ""
        Me.CS_LST_Joy_Mode.Typ = DataDialogType.Presets
        Me.CS_LST_Joy_Mode.Visible = False
        'CS_LBL_Joy_Mode
        Me.CS_LBL_Joy_Mode.CT = ""
        Me.CS_LBL_Joy_Mode.Font = New System.Drawing.Font("Segoe UI", 12.0!, System.Drawing.FontStyle.Regular, System.Drawing.GraphicsUnit.Pixel)
        Me.CS_LBL_Joy_Mode.LYO = "X=1;Y=12"
        Me.CS_LBL_Joy_Mode.Location = New System.Drawing.Point(0, 200)
        Me.CS_LBL_Joy_Mode.Name = "CS_LBL_Joy_Mode"
        Me.CS_LBL_Joy_Mode.Size = New System.Drawing.Size(60, 20)
        Me.CS_LBL_Joy_Mode.ST = "CS_LST_Joy_Mode"
        Me.CS_LBL_Joy_Mode.SZ = New System.Drawing.Size(60, 20)
        Me.CS_LBL_Joy_Mode.TabIndex = 100
        Me.CS_LBL_Joy_Mode.Tag = ""
        Me.CS_LBL_Joy_Mode.Text = "Modus:"
        Me.CS_LBL_Joy_Mode.TextAlign = System.Drawing.ContentAlignment.TopRight
        Me.CS_LBL_Joy_Mode.Visible = False
        'CS_LBL_Joy_Sens
        Me.CS_LBL_Joy_Sens.CT = ""
        Me.CS_LBL_Joy_Sens.Font = New System.Drawing.Font("Segoe UI", 12.0!, System.Drawing.FontStyle.Regular, System.Drawing.GraphicsUnit.Pixel)
        Me.CS_LBL_Joy_Sens.LYO = "X=1;Y=14"
        Me.CS_LBL_Joy_Sens.Location = New System.Drawing.Point(0, 240)
        Me.CS_LBL_Joy_Sens.Name = "CS_LBL_Joy_Sens"
        Me.CS_LBL_Joy_Sens.Size = New System.Drawing.Size(60, 20)
        Me.CS_LBL_Joy_Sens.ST = "CS_UD_Joy_Sens"
        Me.CS_LBL_Joy_Sens.SZ = New System.Drawing.Size(60, 20)
        Me.CS_LBL_Joy_Sens.TabIndex = 100
        Me.CS_LBL_Joy_Sens.Tag = ""
        Me.CS_LBL_Joy_Sens.Text = "Sensibilität:"
        Me.CS_LBL_Joy_Sens.TextAlign = System.Drawing.ContentAlignment.TopRight
        Me.CS_LBL_Joy_Sens.Visible = False
        'CS_CHK_Joy
        Me.CS_CHK_Joy.BackColor = System.Drawing.Color.White
        Me.CS_CHK_Joy.CT = ""
        Me.CS_CHK_Joy.Def = False
        Me.CS_CHK_Joy.Font = New System.Drawing.Font("Arial", 9.0!, System.Drawing.FontStyle.Bold, System.Drawing.GraphicsUnit.Point, CType(0, Byte))
        Me.CS_CHK_Joy.LYO = "X=1;Y=10;Align=L;L=4"
        Me.CS_CHK_Joy.Location = New System.Drawing.Point(0, 160)
        Me.CS_CHK_Joy.Margin = New System.Windows.Forms.Padding(4)
        Me.CS_CHK_Joy.Name = "CS_CHK_Joy"
        Me.CS_CHK_Joy.Size = New System.Drawing.Size(60, 20)
        Me.CS_CHK_Joy.ST = "CS_CHK_Joy"
        Me.CS_CHK_Joy.SZ = New System.Drawing.Size(60, 20)
        Me.CS_CHK_Joy.TabIndex = 100
        Me.CS_CHK_Joy.TabStop = False
        Me.CS_CHK_Joy.Visible = False
        'CS_UD_Joy_Sens
        Me.CS_UD_Joy_Sens.Auto = False
        Me.CS_UD_Joy_Sens.BackColor = System.Drawing.Color.White
        Me.CS_UD_Joy_Sens.CT = ""
        Me.CS_UD_Joy_Sens.Custom_Format = ""
        Me.CS_UD_Joy_Sens.Def = 70.0R
        Me.CS_UD_Joy_Sens.Inc = -1.0R
        Me.CS_UD_Joy_Sens.LYO = "X=2;Y=14;L=3"
        Me.CS_UD_Joy_Sens.Location = New System.Drawing.Point(60, 240)
        Me.CS_UD_Joy_Sens.Margin = New System.Windows.Forms.Padding(5)
        Me.CS_UD_Joy_Sens.Max = 100R
        Me.CS_UD_Joy_Sens.Min = 1R
        Me.CS_UD_Joy_Sens.Name = "CS_UD_Joy_Sens"
        Me.CS_UD_Joy_Sens.OPS = ""
        Me.CS_UD_Joy_Sens.Size = New System.Drawing.Size(60, 20)
        Me.CS_UD_Joy_Sens.ST = "CS_UD_Joy_Sens"
        Me.CS_UD_Joy_Sens.Stellen = -1
        Me.CS_UD_Joy_Sens.Steps = False
        Me.CS_UD_Joy_Sens.SZ = New System.Drawing.Size(60, 20)
        Me.CS_UD_Joy_Sens.TabIndex = 100
        Me.CS_UD_Joy_Sens.Tag = ""
        Me.CS_UD_Joy_Sens.Unit = Unit2.Prozent
        Me.CS_UD_Joy_Sens.Visible = False
        'CS_LBL_Joy_Dir_Change
        Me.CS_LBL_Joy_Dir_Change.CT = ""
        Me.CS_LBL_Joy_Dir_Change.Font = New System.Drawing.Font("Segoe UI", 12.0!, System.Drawing.FontStyle.Regular, System.Drawing.GraphicsUnit.Pixel)
        Me.CS_LBL_Joy_Dir_Change.LYO = "X=1;Y=11"
        Me.CS_LBL_Joy_Dir_Change.Location = New System.Drawing.Point(0, 180)
        Me.CS_LBL_Joy_Dir_Change.Name = "CS_LBL_Joy_Dir_Change"
        Me.CS_LBL_Joy_Dir_Change.Size = New System.Drawing.Size(60, 20)
        Me.CS_LBL_Joy_Dir_Change.ST = "CS_LBL_Joy_Dir_Change"
        Me.CS_LBL_Joy_Dir_Change.SZ = New System.Drawing.Size(60, 20)
        Me.CS_LBL_Joy_Dir_Change.TabIndex = 100
        Me.CS_LBL_Joy_Dir_Change.Tag = ""
        Me.CS_LBL_Joy_Dir_Change.Text = "Richtung umkehren:"
        Me.CS_LBL_Joy_Dir_Change.TextAlign = System.Drawing.ContentAlignment.TopRight
        Me.CS_LBL_Joy_Dir_Change.Visible = False
        'CS_CHK_Joy_Dir_Z
        Me.CS_CHK_Joy_Dir_Z.BackColor = System.Drawing.Color.White
        Me.CS_CHK_Joy_Dir_Z.CT = ""
        Me.CS_CHK_Joy_Dir_Z.Def = False
        Me.CS_CHK_Joy_Dir_Z.Font = New System.Drawing.Font("Arial", 9.0!, System.Drawing.FontStyle.Bold, System.Drawing.GraphicsUnit.Point, CType(0, Byte))
        Me.CS_CHK_Joy_Dir_Z.LYO = "X=4;Y=11"
        Me.CS_CHK_Joy_Dir_Z.Location = New System.Drawing.Point(100, 180)
        Me.CS_CHK_Joy_Dir_Z.Margin = New System.Windows.Forms.Padding(4)
        Me.CS_CHK_Joy_Dir_Z.Name = "CS_CHK_Joy_Dir_Z"
        Me.CS_CHK_Joy_Dir_Z.Size = New System.Drawing.Size(20, 20)
        Me.CS_CHK_Joy_Dir_Z.ST = "CS_CHK_Joy_Dir_Z"
        Me.CS_CHK_Joy_Dir_Z.SZ = New System.Drawing.Size(20, 20)
        Me.CS_CHK_Joy_Dir_Z.TabIndex = 100
        Me.CS_CHK_Joy_Dir_Z.TabStop = False
        Me.CS_CHK_Joy_Dir_Z.Visible = False
        'CS_CHK_Joy_Dir_X
        Me.CS_CHK_Joy_Dir_X.BackColor = System.Drawing.Color.White
        Me.CS_CHK_Joy_Dir_X.CT = ""
        Me.CS_CHK_Joy_Dir_X.Def = False
        Me.CS_CHK_Joy_Dir_X.Font = New System.Drawing.Font("Arial", 9.0!, System.Drawing.FontStyle.Bold, System.Drawing.GraphicsUnit.Point, CType(0, Byte))
        Me.CS_CHK_Joy_Dir_X.LYO = "X=2;Y=11"
        Me.CS_CHK_Joy_Dir_X.Location = New System.Drawing.Point(60, 180)
        Me.CS_CHK_Joy_Dir_X.Margin = New System.Windows.Forms.Padding(4)
        Me.CS_CHK_Joy_Dir_X.Name = "CS_CHK_Joy_Dir_X"
        Me.CS_CHK_Joy_Dir_X.Size = New System.Drawing.Size(20, 20)
        Me.CS_CHK_Joy_Dir_X.ST = "CS_CHK_Joy_Dir_X"
        Me.CS_CHK_Joy_Dir_X.SZ = New System.Drawing.Size(20, 20)
        Me.CS_CHK_Joy_Dir_X.TabIndex = 100
        Me.CS_CHK_Joy_Dir_X.TabStop = False
        Me.CS_CHK_Joy_Dir_X.Visible = False
        'CS_CHK_Joy_Dir_Y
        Me.CS_CHK_Joy_Dir_Y.BackColor = System.Drawing.Color.White
        Me.CS_CHK_Joy_Dir_Y.CT = ""
        Me.CS_CHK_Joy_Dir_Y.Def = False
        Me.CS_CHK_Joy_Dir_Y.Font = New System.Drawing.Font("Arial", 9.0!, System.Drawing.FontStyle.Bold, System.Drawing.GraphicsUnit.Point, CType(0, Byte))
        Me.CS_CHK_Joy_Dir_Y.LYO = "X=3;Y=11"
        Me.CS_CHK_Joy_Dir_Y.Location = New System.Drawing.Point(80, 180)
        Me.CS_CHK_Joy_Dir_Y.Margin = New System.Windows.Forms.Padding(4)
        Me.CS_CHK_Joy_Dir_Y.Name = "CS_CHK_Joy_Dir_Y"
        Me.CS_CHK_Joy_Dir_Y.Size = New System.Drawing.Size(20, 20)
        Me.CS_CHK_Joy_Dir_Y.ST = "CS_CHK_Joy_Dir_Y"
        Me.CS_CHK_Joy_Dir_Y.SZ = New System.Drawing.Size(20, 20)
        Me.CS_CHK_Joy_Dir_Y.TabIndex = 100
        Me.CS_CHK_Joy_Dir_Y.TabStop = False
        Me.CS_CHK_Joy_Dir_Y.Visible = False
        'CS_LBL_GP_Sens
        Me.CS_LBL_GP_Sens.CT = ""
        Me.CS_LBL_GP_Sens.Font = New System.Drawing.Font("Segoe UI", 12.0!, System.Drawing.FontStyle.Regular, System.Drawing.GraphicsUnit.Pixel)
        Me.CS_LBL_GP_Sens.LYO = "X=1;Y=5"
        Me.CS_LBL_GP_Sens.Location = New System.Drawing.Point(0, 80)
        Me.CS_LBL_GP_Sens.Name = "CS_LBL_GP_Sens"
        Me.CS_LBL_GP_Sens.Size = New System.Drawing.Size(60, 20)
        Me.CS_LBL_GP_Sens.ST = "CS_UD_GP_Sens"
        Me.CS_LBL_GP_Sens.SZ = New System.Drawing.Size(60, 20)
        Me.CS_LBL_GP_Sens.TabIndex = 100
        Me.CS_LBL_GP_Sens.Tag = ""
        Me.CS_LBL_GP_Sens.Text = "Sensibilität:"
        Me.CS_LBL_GP_Sens.TextAlign = System.Drawing.ContentAlignment.TopRight
        Me.CS_LBL_GP_Sens.Visible = False
        'CS_LBL_GP_Exp
        Me.CS_LBL_GP_Exp.CT = ""
        Me.CS_LBL_GP_Exp.Font = New System.Drawing.Font("Segoe UI", 12.0!, System.Drawing.FontStyle.Regular, System.Drawing.GraphicsUnit.Pixel)
        Me.CS_LBL_GP_Exp.LYO = "X=1;Y=4"
        Me.CS_LBL_GP_Exp.Location = New System.Drawing.Point(0, 60)
        Me.CS_LBL_GP_Exp.Name = "CS_LBL_GP_Exp"
        Me.CS_LBL_GP_Exp.Size = New System.Drawing.Size(60, 20)
        Me.CS_LBL_GP_Exp.ST = "CS_UD_GP_Exp"
        Me.CS_LBL_GP_Exp.SZ = New System.Drawing.Size(60, 20)
        Me.CS_LBL_GP_Exp.TabIndex = 100
        Me.CS_LBL_GP_Exp.Tag = ""
        Me.CS_LBL_GP_Exp.Text = "Exponentiale Kennlinie:"
        Me.CS_LBL_GP_Exp.TextAlign = System.Drawing.ContentAlignment.TopRight
        Me.CS_LBL_GP_Exp.Visible = False
        'CS_LBL_GP_F2
        Me.CS_LBL_GP_F2.CT = ""
        Me.CS_LBL_GP_F2.Font = New System.Drawing.Font("Segoe UI", 12.0!, System.Drawing.FontStyle.Regular, System.Drawing.GraphicsUnit.Pixel)
        Me.CS_LBL_GP_F2.LYO = "X=1;Y=3"
        Me.CS_LBL_GP_F2.Location = New System.Drawing.Point(0, 40)
        Me.CS_LBL_GP_F2.Name = "CS_LBL_GP_F2"
        Me.CS_LBL_GP_F2.Size = New System.Drawing.Size(60, 20)
        Me.CS_LBL_GP_F2.ST = "CS_UD_GP_F2"
        Me.CS_LBL_GP_F2.SZ = New System.Drawing.Size(60, 20)
        Me.CS_LBL_GP_F2.TabIndex = 100
        Me.CS_LBL_GP_F2.Tag = ""
        Me.CS_LBL_GP_F2.Text = "Maximalgeschwindigkeit:"
        Me.CS_LBL_GP_F2.TextAlign = System.Drawing.ContentAlignment.TopRight
        Me.CS_LBL_GP_F2.Visible = False
        'CS_LBL_GP_F1
        Me.CS_LBL_GP_F1.CT = ""
        Me.CS_LBL_GP_F1.Font = New System.Drawing.Font("Segoe UI", 12.0!, System.Drawing.FontStyle.Regular, System.Drawing.GraphicsUnit.Pixel)
        Me.CS_LBL_GP_F1.LYO = "X=1;Y=2"
        Me.CS_LBL_GP_F1.Location = New System.Drawing.Point(0, 20)
        Me.CS_LBL_GP_F1.Name = "CS_LBL_GP_F1"
        Me.CS_LBL_GP_F1.Size = New System.Drawing.Size(60, 20)
        Me.CS_LBL_GP_F1.ST = "CS_UD_GP_F1"
        Me.CS_LBL_GP_F1.SZ = New System.Drawing.Size(60, 20)
        Me.CS_LBL_GP_F1.TabIndex = 100
        Me.CS_LBL_GP_F1.Tag = ""
        Me.CS_LBL_GP_F1.Text = "Präzisionsgeschwindigkeit:"
        Me.CS_LBL_GP_F1.TextAlign = System.Drawing.ContentAlignment.TopRight
        Me.CS_LBL_GP_F1.Visible = False
        'CS_UD_GP_Exp
        Me.CS_UD_GP_Exp.Auto = False
        Me.CS_UD_GP_Exp.BackColor = System.Drawing.Color.White
        Me.CS_UD_GP_Exp.CT = ""
        Me.CS_UD_GP_Exp.Custom_Format = ""
        Me.CS_UD_GP_Exp.Def = 0.0R
        Me.CS_UD_GP_Exp.Inc = -1.0R
        Me.CS_UD_GP_Exp.LYO = "X=2;Y=4"
        Me.CS_UD_GP_Exp.Location = New System.Drawing.Point(60, 60)
        Me.CS_UD_GP_Exp.Margin = New System.Windows.Forms.Padding(5)
        Me.CS_UD_GP_Exp.Max = 100R
        Me.CS_UD_GP_Exp.Min = 0R
        Me.CS_UD_GP_Exp.Name = "CS_UD_GP_Exp"
        Me.CS_UD_GP_Exp.OPS = ""
        Me.CS_UD_GP_Exp.Size = New System.Drawing.Size(60, 20)
        Me.CS_UD_GP_Exp.ST = "CS_UD_GP_Exp"
        Me.CS_UD_GP_Exp.Stellen = -1
        Me.CS_UD_GP_Exp.Steps = True
        Me.CS_UD_GP_Exp.SZ = New System.Drawing.Size(60, 20)
        Me.CS_UD_GP_Exp.TabIndex = 100
        Me.CS_UD_GP_Exp.TabStop = False
        Me.CS_UD_GP_Exp.Tag = ""
        Me.CS_UD_GP_Exp.Unit = Unit2.Prozent
        Me.CS_UD_GP_Exp.Visible = False
        'CS_UD_GP_Sens
        Me.CS_UD_GP_Sens.Auto = False
        Me.CS_UD_GP_Sens.BackColor = System.Drawing.Color.White
        Me.CS_UD_GP_Sens.CT = ""
        Me.CS_UD_GP_Sens.Custom_Format = ""
        Me.CS_UD_GP_Sens.Def = 2.0R
        Me.CS_UD_GP_Sens.Inc = -1.0R
        Me.CS_UD_GP_Sens.LYO = "X=2;Y=5"
        Me.CS_UD_GP_Sens.Location = New System.Drawing.Point(60, 80)
        Me.CS_UD_GP_Sens.Margin = New System.Windows.Forms.Padding(5)
        Me.CS_UD_GP_Sens.Max = 100R
        Me.CS_UD_GP_Sens.Min = 0.1R
        Me.CS_UD_GP_Sens.Name = "CS_UD_GP_Sens"
        Me.CS_UD_GP_Sens.OPS = ""
        Me.CS_UD_GP_Sens.Size = New System.Drawing.Size(60, 20)
        Me.CS_UD_GP_Sens.ST = "CS_UD_GP_Sens"
        Me.CS_UD_GP_Sens.Stellen = -1
        Me.CS_UD_GP_Sens.Steps = True
        Me.CS_UD_GP_Sens.SZ = New System.Drawing.Size(60, 20)
        Me.CS_UD_GP_Sens.TabIndex = 100
        Me.CS_UD_GP_Sens.TabStop = False
        Me.CS_UD_GP_Sens.Tag = ""
        Me.CS_UD_GP_Sens.Unit = Unit2.Prozent
        Me.CS_UD_GP_Sens.Visible = False
        'CS_CHK_GP_Singleaxis
        Me.CS_CHK_GP_Singleaxis.BackColor = System.Drawing.Color.White
        Me.CS_CHK_GP_Singleaxis.CT = ""
        Me.CS_CHK_GP_Singleaxis.Def = False
        Me.CS_CHK_GP_Singleaxis.Font = New System.Drawing.Font("Arial", 9.0!, System.Drawing.FontStyle.Bold, System.Drawing.GraphicsUnit.Point, CType(0, Byte))
        Me.CS_CHK_GP_Singleaxis.LYO = "X=1;Y=7;L=2"
        Me.CS_CHK_GP_Singleaxis.Location = New System.Drawing.Point(0, 122)
        Me.CS_CHK_GP_Singleaxis.Margin = New System.Windows.Forms.Padding(4)
        Me.CS_CHK_GP_Singleaxis.Name = "CS_CHK_GP_Singleaxis"
    End Sub

End Class
End Namespace
