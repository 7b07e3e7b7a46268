Namespace Calleza
Partial Class mw
    Inherits System.Windows.Forms.Form

    'Hinweis: Die folgende Prozedur ist für den Windows Form-Designer erforderlich.
    'Das Bearbeiten ist mit dem Windows Form-Designer möglich.  
    'Das Bearbeiten mit dem Code-Editor ist nicht möglich.
    <System.Diagnostics.DebuggerStepThrough()> _
    Private Sub InitializeComponentPart2()
        '
        'MW_BTN_SIM_Play
        '
        Me.MW_BTN_SIM_Play.TabIndex = 0
        Me.MW_BTN_SIM_Play.TabStop = False
        Me.MW_BTN_SIM_Play.Tag = ""
        '
        'MW_BTN_SIM_Faster
        '
        Me.MW_BTN_SIM_Faster._Pic = "img_faster"
        Me.MW_BTN_SIM_Faster.Align = Calleza.Alignment2.Center2
        Me.MW_BTN_SIM_Faster.BackColor = System.Drawing.Color.LightGray
        Me.MW_BTN_SIM_Faster.CT = "SF;2"
        Me.MW_BTN_SIM_Faster.Font = New System.Drawing.Font("Segoe UI", 12.0!, System.Drawing.FontStyle.Regular, System.Drawing.GraphicsUnit.Pixel)
        Me.MW_BTN_SIM_Faster.Location = New System.Drawing.Point(180, 150)
        Me.MW_BTN_SIM_Faster.LYO = "X=4;Y=4"
        Me.MW_BTN_SIM_Faster.Name = "MW_BTN_SIM_Faster"
        Me.MW_BTN_SIM_Faster.Size = New System.Drawing.Size(50, 50)
        Me.MW_BTN_SIM_Faster.ST = "MW_BTN_SIM_Faster"
        Me.MW_BTN_SIM_Faster.SZ = New System.Drawing.Size(50, 50)
        Me.MW_BTN_SIM_Faster.TabIndex = 0
        Me.MW_BTN_SIM_Faster.TabStop = False
        Me.MW_BTN_SIM_Faster.Tag = ""
        '
        'MW_BTN_SIM_Slower
        '
        Me.MW_BTN_SIM_Slower._Pic = "img_faster;180"
        Me.MW_BTN_SIM_Slower.Align = Calleza.Alignment2.Center2
        Me.MW_BTN_SIM_Slower.BackColor = System.Drawing.Color.LightGray
        Me.MW_BTN_SIM_Slower.CT = "SF;0.5"
        Me.MW_BTN_SIM_Slower.Font = New System.Drawing.Font("Segoe UI", 12.0!, System.Drawing.FontStyle.Regular, System.Drawing.GraphicsUnit.Pixel)
        Me.MW_BTN_SIM_Slower.Location = New System.Drawing.Point(80, 150)
        Me.MW_BTN_SIM_Slower.LYO = "X=2;Y=4"
        Me.MW_BTN_SIM_Slower.Name = "MW_BTN_SIM_Slower"
        Me.MW_BTN_SIM_Slower.Size = New System.Drawing.Size(50, 50)
        Me.MW_BTN_SIM_Slower.ST = "MW_BTN_SIM_Slower"
        Me.MW_BTN_SIM_Slower.SZ = New System.Drawing.Size(50, 50)
        Me.MW_BTN_SIM_Slower.TabIndex = 0
        Me.MW_BTN_SIM_Slower.TabStop = False
        Me.MW_BTN_SIM_Slower.Tag = ""
        '
        'MW_BTN_SIM_OK
        '
        Me.MW_BTN_SIM_OK._Pic = "img_yes"
        Me.MW_BTN_SIM_OK.Align = Calleza.Alignment2.Center2
        Me.MW_BTN_SIM_OK.BackColor = System.Drawing.Color.LightGray
        Me.MW_BTN_SIM_OK.CT = "OK"
        Me.MW_BTN_SIM_OK.Font = New System.Drawing.Font("Segoe UI", 12.0!, System.Drawing.FontStyle.Regular, System.Drawing.GraphicsUnit.Pixel)
        Me.MW_BTN_SIM_OK.Location = New System.Drawing.Point(80, 200)
        Me.MW_BTN_SIM_OK.LYO = "X=2;Y=5;L=3"
        Me.MW_BTN_SIM_OK.Name = "MW_BTN_SIM_OK"
        Me.MW_BTN_SIM_OK.Size = New System.Drawing.Size(150, 50)
        Me.MW_BTN_SIM_OK.ST = "MW_BTN_SIM_OK"
        Me.MW_BTN_SIM_OK.SZ = New System.Drawing.Size(150, 50)
        Me.MW_BTN_SIM_OK.TabIndex = 0
        Me.MW_BTN_SIM_OK.TabStop = False
        Me.MW_BTN_SIM_OK.Tag = ""
        '
        'MW_BTN_SIM_Rotate
        '
        Me.MW_BTN_SIM_Rotate._Pic = "img_rotate"
        Me.MW_BTN_SIM_Rotate.Align = Calleza.Alignment2.Center2
        Me.MW_BTN_SIM_Rotate.BackColor = System.Drawing.Color.LightGray
        Me.MW_BTN_SIM_Rotate.CT = "VC;0;0;-22.5"
        Me.MW_BTN_SIM_Rotate.Font = New System.Drawing.Font("Segoe UI", 12.0!, System.Drawing.FontStyle.Regular, System.Drawing.GraphicsUnit.Pixel)
        Me.MW_BTN_SIM_Rotate.Location = New System.Drawing.Point(130, 50)
        Me.MW_BTN_SIM_Rotate.LYO = "X=3;Y=2"
        Me.MW_BTN_SIM_Rotate.Name = "MW_BTN_SIM_Rotate"
        Me.MW_BTN_SIM_Rotate.Size = New System.Drawing.Size(50, 50)
        Me.MW_BTN_SIM_Rotate.ST = "MW_BTN_SIM_Rotate"
        Me.MW_BTN_SIM_Rotate.SZ = New System.Drawing.Size(50, 50)
        Me.MW_BTN_SIM_Rotate.TabIndex = 0
        Me.MW_BTN_SIM_Rotate.TabStop = False
        Me.MW_BTN_SIM_Rotate.Tag = ""
        '
        'MW_BTN_SIM_R
        '
        Me.MW_BTN_SIM_R._Pic = "img_arrow"
        Me.MW_BTN_SIM_R.Align = Calleza.Alignment2.Center2
        Me.MW_BTN_SIM_R.BackColor = System.Drawing.Color.LightGray
        Me.MW_BTN_SIM_R.CT = "VC;0;-22.5;0"
        Me.MW_BTN_SIM_R.Font = New System.Drawing.Font("Segoe UI", 12.0!, System.Drawing.FontStyle.Regular, System.Drawing.GraphicsUnit.Pixel)
        Me.MW_BTN_SIM_R.Location = New System.Drawing.Point(176, 50)
        Me.MW_BTN_SIM_R.LYO = "X=4;Y=2"
        Me.MW_BTN_SIM_R.Name = "MW_BTN_SIM_R"
        Me.MW_BTN_SIM_R.Size = New System.Drawing.Size(50, 50)
        Me.MW_BTN_SIM_R.ST = "MW_BTN_SIM_Rotate"
        Me.MW_BTN_SIM_R.SZ = New System.Drawing.Size(50, 50)
        Me.MW_BTN_SIM_R.TabIndex = 0
        Me.MW_BTN_SIM_R.TabStop = False
        Me.MW_BTN_SIM_R.Tag = ""
        '
        'MW_BTN_SIM_L
        '
        Me.MW_BTN_SIM_L._Pic = "img_arrow;180"
        Me.MW_BTN_SIM_L.Align = Calleza.Alignment2.Center2
        Me.MW_BTN_SIM_L.BackColor = System.Drawing.Color.LightGray
        Me.MW_BTN_SIM_L.CT = "VC;0;22.5;0"
        Me.MW_BTN_SIM_L.Font = New System.Drawing.Font("Segoe UI", 12.0!, System.Drawing.FontStyle.Regular, System.Drawing.GraphicsUnit.Pixel)
        Me.MW_BTN_SIM_L.Location = New System.Drawing.Point(80, 50)
        Me.MW_BTN_SIM_L.LYO = "X=2;Y=2"
        Me.MW_BTN_SIM_L.Name = "MW_BTN_SIM_L"
        Me.MW_BTN_SIM_L.Size = New System.Drawing.Size(50, 50)
        Me.MW_BTN_SIM_L.ST = "MW_BTN_SIM_Rotate"
        Me.MW_BTN_SIM_L.SZ = New System.Drawing.Size(50, 50)
        Me.MW_BTN_SIM_L.TabIndex = 0
        Me.MW_BTN_SIM_L.TabStop = False
        Me.MW_BTN_SIM_L.Tag = ""
        '
        'MW_BTN_SIM_DN
        '
        Me.MW_BTN_SIM_DN._Pic = "img_arrow;-90"
        Me.MW_BTN_SIM_DN.Align = Calleza.Alignment2.Center2
        Me.MW_BTN_SIM_DN.BackColor = System.Drawing.Color.LightGray
        Me.MW_BTN_SIM_DN.CT = "VC;22.5;0;0"
        Me.MW_BTN_SIM_DN.Font = New System.Drawing.Font("Segoe UI", 12.0!, System.Drawing.FontStyle.Regular, System.Drawing.GraphicsUnit.Pixel)
        Me.MW_BTN_SIM_DN.Location = New System.Drawing.Point(130, 100)
        Me.MW_BTN_SIM_DN.LYO = "X=3;Y=3"
        Me.MW_BTN_SIM_DN.Name = "MW_BTN_SIM_DN"
        Me.MW_BTN_SIM_DN.Size = New System.Drawing.Size(50, 50)
        Me.MW_BTN_SIM_DN.ST = "MW_BTN_SIM_Rotate"
        Me.MW_BTN_SIM_DN.SZ = New System.Drawing.Size(50, 50)
        Me.MW_BTN_SIM_DN.TabIndex = 0
        Me.MW_BTN_SIM_DN.TabStop = False
        Me.MW_BTN_SIM_DN.Tag = ""
        '
        'MW_CHK_SIM_G00
        '
        Me.MW_CHK_SIM_G00.BackColor = System.Drawing.Color.LightGray
        Me.MW_CHK_SIM_G00.CT = "G00"
        Me.MW_CHK_SIM_G00.Def = True
        Me.MW_CHK_SIM_G00.Font = New System.Drawing.Font("Segoe UI", 13.0!, System.Drawing.FontStyle.Bold, System.Drawing.GraphicsUnit.Pixel)
        Me.MW_CHK_SIM_G00.ForeColor = System.Drawing.Color.Black
        Me.MW_CHK_SIM_G00.Location = New System.Drawing.Point(80, 250)
        Me.MW_CHK_SIM_G00.LYO = "X=2;Y=6;L=3"
        Me.MW_CHK_SIM_G00.Name = "MW_CHK_SIM_G00"
        Me.MW_CHK_SIM_G00.Size = New System.Drawing.Size(150, 20)
        Me.MW_CHK_SIM_G00.ST = "MW_CHK_SIM_G00"
        Me.MW_CHK_SIM_G00.SZ = New System.Drawing.Size(150, 20)
        Me.MW_CHK_SIM_G00.TabIndex = 0
        '
        'MW_LST_SIM
        '
        Me.MW_LST_SIM.BackColor = System.Drawing.Color.White
        Me.MW_LST_SIM.CT = "Sim"
        Me.MW_LST_SIM.Font = New System.Drawing.Font("Segoe UI", 12.0!, System.Drawing.FontStyle.Bold, System.Drawing.GraphicsUnit.Pixel)
        Me.MW_LST_SIM.ForeColor = System.Drawing.Color.Black
        Me.MW_LST_SIM.Has_Header = False
        Me.MW_LST_SIM.Leftalign = False
        Me.MW_LST_SIM.Linecount = 13
        Me.MW_LST_SIM.Location = New System.Drawing.Point(0, 0)
        Me.MW_LST_SIM.LYO = "X=1;Y=1;H=6"
        Me.MW_LST_SIM.Name = "MW_LST_SIM"
        Me.MW_LST_SIM.OPS = ""
        Me.MW_LST_SIM.Size = New System.Drawing.Size(80, 20)
        Me.MW_LST_SIM.ST = "MW_LST_SIM"
        Me.MW_LST_SIM.SZ = New System.Drawing.Size(300, 20)
        Me.MW_LST_SIM.TabIndex = 0
        Me.MW_LST_SIM.Tag = ""
        '
        'MW_PNL_Text
        '
        Me.MW_PNL_Text.BackColor = System.Drawing.Color.LightGray
        Me.MW_PNL_Text.Controls.Add(Me.MW_LBL_Text_Char_Width)
        Me.MW_PNL_Text.Controls.Add(Me.MW_UD_Text_Char_Width)
        Me.MW_PNL_Text.Controls.Add(Me.MW_LBL_Text_Start_Space)
        Me.MW_PNL_Text.Controls.Add(Me.MW_UD_Text_Start_Space)
        Me.MW_PNL_Text.Controls.Add(Me.MW_LBL_Text_Base_Space)
        Me.MW_PNL_Text.Controls.Add(Me.MW_UD_Text_Base_Space)
        Me.MW_PNL_Text.Controls.Add(Me.MW_LBL_Text_Char_Space)
        Me.MW_PNL_Text.Controls.Add(Me.MW_UD_Text_Char_Space)
        Me.MW_PNL_Text.Controls.Add(Me.MW_LBL_Text_Word_Space)
        Me.MW_PNL_Text.Controls.Add(Me.MW_UD_Text_Word_Space)
        Me.MW_PNL_Text.Controls.Add(Me.MW_LBL_Text_Line_Space)
        Me.MW_PNL_Text.Controls.Add(Me.MW_UD_Text_Line_Space)
        Me.MW_PNL_Text.Controls.Add(Me.MW_LBL_Text_Depth)
        Me.MW_PNL_Text.Controls.Add(Me.MW_LBL_Text_Size)
        Me.MW_PNL_Text.Controls.Add(Me.MW_LBL_Text_Font)
        Me.MW_PNL_Text.Controls.Add(Me.MW_LST_Text_Font)
        Me.MW_PNL_Text.Controls.Add(Me.MW_UD_Text_Size)
        Me.MW_PNL_Text.Controls.Add(Me.MW_UD_Text_Depth)
        Me.MW_PNL_Text.Location = New System.Drawing.Point(280, 415)
        Me.MW_PNL_Text.LYO = "GRP=RU"
        Me.MW_PNL_Text.Name = "MW_PNL_Text"
        Me.MW_PNL_Text.Size = New System.Drawing.Size(130, 182)
        Me.MW_PNL_Text.TabIndex = 12
        Me.MW_PNL_Text.Visible = False
        '
        'MW_LBL_Text_Char_Width
        '
        Me.MW_LBL_Text_Char_Width.CT = ""
        Me.MW_LBL_Text_Char_Width.Font = New System.Drawing.Font("Segoe UI", 12.0!, System.Drawing.FontStyle.Regular, System.Drawing.GraphicsUnit.Pixel)
        Me.MW_LBL_Text_Char_Width.ForeColor = System.Drawing.Color.Black
        Me.MW_LBL_Text_Char_Width.Location = New System.Drawing.Point(0, 80)
        Me.MW_LBL_Text_Char_Width.LYO = "X=1;Y=5"
        Me.MW_LBL_Text_Char_Width.Name = "MW_LBL_Text_Char_Width"
        Me.MW_LBL_Text_Char_Width.Size = New System.Drawing.Size(50, 20)
        Me.MW_LBL_Text_Char_Width.ST = "MW_UD_Text_Char_Width"
        Me.MW_LBL_Text_Char_Width.SZ = New System.Drawing.Size(50, 20)
        Me.MW_LBL_Text_Char_Width.TabIndex = 18
        Me.MW_LBL_Text_Char_Width.Tag = ""
        Me.MW_LBL_Text_Char_Width.Text = "Zeichenbreite:"
        Me.MW_LBL_Text_Char_Width.TextAlign = System.Drawing.ContentAlignment.TopRight
        '
        'MW_UD_Text_Char_Width
        '
        Me.MW_UD_Text_Char_Width.Auto = False
        Me.MW_UD_Text_Char_Width.BackColor = System.Drawing.Color.LightGray
        Me.MW_UD_Text_Char_Width.CT = "Char Width"
        Me.MW_UD_Text_Char_Width.Custom_Format = ""
        Me.MW_UD_Text_Char_Width.Def = 100.0R
        Me.MW_UD_Text_Char_Width.Font = New System.Drawing.Font("Segoe UI", 13.0!, System.Drawing.FontStyle.Bold, System.Drawing.GraphicsUnit.Pixel)
        Me.MW_UD_Text_Char_Width.Inc = -1.0R
        Me.MW_UD_Text_Char_Width.Location = New System.Drawing.Point(50, 80)
        Me.MW_UD_Text_Char_Width.LYO = "X=2;Y=5"
        Me.MW_UD_Text_Char_Width.Margin = New System.Windows.Forms.Padding(5)
        Me.MW_UD_Text_Char_Width.Max = 400.0R
        Me.MW_UD_Text_Char_Width.Min = 25.0R
        Me.MW_UD_Text_Char_Width.Name = "MW_UD_Text_Char_Width"
        Me.MW_UD_Text_Char_Width.OPS = ""
        Me.MW_UD_Text_Char_Width.Size = New System.Drawing.Size(80, 20)
        Me.MW_UD_Text_Char_Width.ST = "MW_UD_Text_Char_Width"
        Me.MW_UD_Text_Char_Width.Stellen = -1
        Me.MW_UD_Text_Char_Width.Steps = True
        Me.MW_UD_Text_Char_Width.SZ = New System.Drawing.Size(80, 20)
        Me.MW_UD_Text_Char_Width.TabIndex = 1403
        Me.MW_UD_Text_Char_Width.Tag = ""
        Me.MW_UD_Text_Char_Width.Unit = Calleza.Unit2.Prozent
        '
        'MW_LBL_Text_Start_Space
        '
        Me.MW_LBL_Text_Start_Space.CT = ""
        Me.MW_LBL_Text_Start_Space.Font = New System.Drawing.Font("Segoe UI", 12.0!, System.Drawing.FontStyle.Regular, System.Drawing.GraphicsUnit.Pixel)
        Me.MW_LBL_Text_Start_Space.ForeColor = System.Drawing.Color.Black
        Me.MW_LBL_Text_Start_Space.Location = New System.Drawing.Point(0, 160)
        Me.MW_LBL_Text_Start_Space.LYO = "X=1;Y=9"
        Me.MW_LBL_Text_Start_Space.Name = "MW_LBL_Text_Start_Space"
        Me.MW_LBL_Text_Start_Space.Size = New System.Drawing.Size(50, 20)
        Me.MW_LBL_Text_Start_Space.ST = "MW_UD_Text_Start_Space"
        Me.MW_LBL_Text_Start_Space.SZ = New System.Drawing.Size(50, 20)
        Me.MW_LBL_Text_Start_Space.TabIndex = 16
        Me.MW_LBL_Text_Start_Space.Tag = ""
        Me.MW_LBL_Text_Start_Space.Text = "Startabstand:"
        Me.MW_LBL_Text_Start_Space.TextAlign = System.Drawing.ContentAlignment.TopRight
        '
        'MW_UD_Text_Start_Space
        '
        Me.MW_UD_Text_Start_Space.Auto = False
        Me.MW_UD_Text_Start_Space.BackColor = System.Drawing.Color.LightGray
        Me.MW_UD_Text_Start_Space.CT = "Start Space"
        Me.MW_UD_Text_Start_Space.Custom_Format = ""
        Me.MW_UD_Text_Start_Space.Def = 0.0R
        Me.MW_UD_Text_Start_Space.Font = New System.Drawing.Font("Segoe UI", 13.0!, System.Drawing.FontStyle.Bold, System.Drawing.GraphicsUnit.Pixel)
        Me.MW_UD_Text_Start_Space.Inc = -1.0R
        Me.MW_UD_Text_Start_Space.Location = New System.Drawing.Point(50, 160)
        Me.MW_UD_Text_Start_Space.LYO = "X=2;Y=9"
        Me.MW_UD_Text_Start_Space.Margin = New System.Windows.Forms.Padding(5)
        Me.MW_UD_Text_Start_Space.Max = 100.0R
        Me.MW_UD_Text_Start_Space.Min = -100.0R
        Me.MW_UD_Text_Start_Space.Name = "MW_UD_Text_Start_Space"
        Me.MW_UD_Text_Start_Space.OPS = ""
        Me.MW_UD_Text_Start_Space.Size = New System.Drawing.Size(80, 20)
        Me.MW_UD_Text_Start_Space.ST = "MW_UD_Text_Start_Space"
        Me.MW_UD_Text_Start_Space.Stellen = -1
        Me.MW_UD_Text_Start_Space.Steps = True
        Me.MW_UD_Text_Start_Space.SZ = New System.Drawing.Size(80, 20)
        Me.MW_UD_Text_Start_Space.TabIndex = 1407
        Me.MW_UD_Text_Start_Space.Tag = ""
        Me.MW_UD_Text_Start_Space.Unit = Calleza.Unit2.Length
        '
        'MW_LBL_Text_Base_Space
        '
        Me.MW_LBL_Text_Base_Space.CT = ""
        Me.MW_LBL_Text_Base_Space.Font = New System.Drawing.Font("Segoe UI", 12.0!, System.Drawing.FontStyle.Regular, System.Drawing.GraphicsUnit.Pixel)
        Me.MW_LBL_Text_Base_Space.ForeColor = System.Drawing.Color.Black
        Me.MW_LBL_Text_Base_Space.Location = New System.Drawing.Point(0, 140)
        Me.MW_LBL_Text_Base_Space.LYO = "X=1;Y=8"
        Me.MW_LBL_Text_Base_Space.Name = "MW_LBL_Text_Base_Space"
        Me.MW_LBL_Text_Base_Space.Size = New System.Drawing.Size(50, 20)
        Me.MW_LBL_Text_Base_Space.ST = "MW_UD_Text_Base_Space"
        Me.MW_LBL_Text_Base_Space.SZ = New System.Drawing.Size(50, 20)
        Me.MW_LBL_Text_Base_Space.TabIndex = 14
        Me.MW_LBL_Text_Base_Space.Tag = ""
        Me.MW_LBL_Text_Base_Space.Text = "Konturabstand:"
        Me.MW_LBL_Text_Base_Space.TextAlign = System.Drawing.ContentAlignment.TopRight
        '
        'MW_UD_Text_Base_Space
        '
        Me.MW_UD_Text_Base_Space.Auto = False
        Me.MW_UD_Text_Base_Space.BackColor = System.Drawing.Color.LightGray
        Me.MW_UD_Text_Base_Space.CT = "Base Space"
        Me.MW_UD_Text_Base_Space.Custom_Format = ""
        Me.MW_UD_Text_Base_Space.Def = 0.0R
        Me.MW_UD_Text_Base_Space.Font = New System.Drawing.Font("Segoe UI", 13.0!, System.Drawing.FontStyle.Bold, System.Drawing.GraphicsUnit.Pixel)
        Me.MW_UD_Text_Base_Space.Inc = -1.0R
        Me.MW_UD_Text_Base_Space.Location = New System.Drawing.Point(50, 140)
        Me.MW_UD_Text_Base_Space.LYO = "X=2;Y=8"
        Me.MW_UD_Text_Base_Space.Margin = New System.Windows.Forms.Padding(5)
        Me.MW_UD_Text_Base_Space.Max = 100.0R
        Me.MW_UD_Text_Base_Space.Min = -100.0R
        Me.MW_UD_Text_Base_Space.Name = "MW_UD_Text_Base_Space"
        Me.MW_UD_Text_Base_Space.OPS = ""
        Me.MW_UD_Text_Base_Space.Size = New System.Drawing.Size(80, 20)
        Me.MW_UD_Text_Base_Space.ST = "MW_UD_Text_Base_Space"
        Me.MW_UD_Text_Base_Space.Stellen = -1
        Me.MW_UD_Text_Base_Space.Steps = True
        Me.MW_UD_Text_Base_Space.SZ = New System.Drawing.Size(80, 20)
        Me.MW_UD_Text_Base_Space.TabIndex = 1406
        Me.MW_UD_Text_Base_Space.Tag = ""
        Me.MW_UD_Text_Base_Space.Unit = Calleza.Unit2.Length
        '
        'MW_LBL_Text_Char_Space
        '
        Me.MW_LBL_Text_Char_Space.CT = ""
        Me.MW_LBL_Text_Char_Space.Font = New System.Drawing.Font("Segoe UI", 12.0!, System.Drawing.FontStyle.Regular, System.Drawing.GraphicsUnit.Pixel)
        Me.MW_LBL_Text_Char_Space.ForeColor = System.Drawing.Color.Black
        Me.MW_LBL_Text_Char_Space.Location = New System.Drawing.Point(0, 120)
        Me.MW_LBL_Text_Char_Space.LYO = "X=1;Y=7"
        Me.MW_LBL_Text_Char_Space.Name = "MW_LBL_Text_Char_Space"
        Me.MW_LBL_Text_Char_Space.Size = New System.Drawing.Size(50, 20)
        Me.MW_LBL_Text_Char_Space.ST = "MW_UD_Text_Char_Space"
        Me.MW_LBL_Text_Char_Space.SZ = New System.Drawing.Size(50, 20)
        Me.MW_LBL_Text_Char_Space.TabIndex = 12
        Me.MW_LBL_Text_Char_Space.Tag = ""
        Me.MW_LBL_Text_Char_Space.Text = "Zeichenabstand:"
        Me.MW_LBL_Text_Char_Space.TextAlign = System.Drawing.ContentAlignment.TopRight
        '
        'MW_UD_Text_Char_Space
        '
        Me.MW_UD_Text_Char_Space.Auto = False
        Me.MW_UD_Text_Char_Space.BackColor = System.Drawing.Color.LightGray
        Me.MW_UD_Text_Char_Space.CT = "Char Space"
        Me.MW_UD_Text_Char_Space.Custom_Format = ""
        Me.MW_UD_Text_Char_Space.Def = 0.0R
        Me.MW_UD_Text_Char_Space.Font = New System.Drawing.Font("Segoe UI", 13.0!, System.Drawing.FontStyle.Bold, System.Drawing.GraphicsUnit.Pixel)
        Me.MW_UD_Text_Char_Space.Inc = -1.0R
        Me.MW_UD_Text_Char_Space.Location = New System.Drawing.Point(50, 120)
        Me.MW_UD_Text_Char_Space.LYO = "X=2;Y=7"
        Me.MW_UD_Text_Char_Space.Margin = New System.Windows.Forms.Padding(5)
        Me.MW_UD_Text_Char_Space.Max = 10.0R
        Me.MW_UD_Text_Char_Space.Min = -10.0R
        Me.MW_UD_Text_Char_Space.Name = "MW_UD_Text_Char_Space"
        Me.MW_UD_Text_Char_Space.OPS = ""
        Me.MW_UD_Text_Char_Space.Size = New System.Drawing.Size(80, 20)
        Me.MW_UD_Text_Char_Space.ST = "MW_UD_Text_Char_Space"
        Me.MW_UD_Text_Char_Space.Stellen = -1
        Me.MW_UD_Text_Char_Space.Steps = True
        Me.MW_UD_Text_Char_Space.SZ = New System.Drawing.Size(80, 20)
        Me.MW_UD_Text_Char_Space.TabIndex = 1405
        Me.MW_UD_Text_Char_Space.Tag = ""
        Me.MW_UD_Text_Char_Space.Unit = Calleza.Unit2.Length
        '
        'MW_LBL_Text_Word_Space
        '
        Me.MW_LBL_Text_Word_Space.CT = ""
        Me.MW_LBL_Text_Word_Space.Font = New System.Drawing.Font("Segoe UI", 12.0!, System.Drawing.FontStyle.Regular, System.Drawing.GraphicsUnit.Pixel)
        Me.MW_LBL_Text_Word_Space.ForeColor = System.Drawing.Color.Black
        Me.MW_LBL_Text_Word_Space.Location = New System.Drawing.Point(0, 100)
        Me.MW_LBL_Text_Word_Space.LYO = "X=1;Y=6"
        Me.MW_LBL_Text_Word_Space.Name = "MW_LBL_Text_Word_Space"
        Me.MW_LBL_Text_Word_Space.Size = New System.Drawing.Size(50, 20)
        Me.MW_LBL_Text_Word_Space.ST = "MW_UD_Text_Word_Space"
        Me.MW_LBL_Text_Word_Space.SZ = New System.Drawing.Size(50, 20)
        Me.MW_LBL_Text_Word_Space.TabIndex = 10
        Me.MW_LBL_Text_Word_Space.Tag = ""
        Me.MW_LBL_Text_Word_Space.Text = "Wortabstand:"
        Me.MW_LBL_Text_Word_Space.TextAlign = System.Drawing.ContentAlignment.TopRight
        '
        'MW_UD_Text_Word_Space
        '
        Me.MW_UD_Text_Word_Space.Auto = False
        Me.MW_UD_Text_Word_Space.BackColor = System.Drawing.Color.LightGray
        Me.MW_UD_Text_Word_Space.CT = "Word Space"
        Me.MW_UD_Text_Word_Space.Custom_Format = ""
        Me.MW_UD_Text_Word_Space.Def = 0.0R
        Me.MW_UD_Text_Word_Space.Font = New System.Drawing.Font("Segoe UI", 13.0!, System.Drawing.FontStyle.Bold, System.Drawing.GraphicsUnit.Pixel)
        Me.MW_UD_Text_Word_Space.Inc = -1.0R
        Me.MW_UD_Text_Word_Space.Location = New System.Drawing.Point(50, 100)
        Me.MW_UD_Text_Word_Space.LYO = "X=2;Y=6"
        Me.MW_UD_Text_Word_Space.Margin = New System.Windows.Forms.Padding(5)
        Me.MW_UD_Text_Word_Space.Max = 10.0R
        Me.MW_UD_Text_Word_Space.Min = -10.0R
        Me.MW_UD_Text_Word_Space.Name = "MW_UD_Text_Word_Space"
        Me.MW_UD_Text_Word_Space.OPS = ""
        Me.MW_UD_Text_Word_Space.Size = New System.Drawing.Size(80, 20)
        Me.MW_UD_Text_Word_Space.ST = "MW_UD_Text_Word_Space"
        Me.MW_UD_Text_Word_Space.Stellen = -1
        Me.MW_UD_Text_Word_Space.Steps = True
        Me.MW_UD_Text_Word_Space.SZ = New System.Drawing.Size(80, 20)
        Me.MW_UD_Text_Word_Space.TabIndex = 1404
        Me.MW_UD_Text_Word_Space.Tag = ""
        Me.MW_UD_Text_Word_Space.Unit = Calleza.Unit2.Length
        '
        'MW_LBL_Text_Line_Space
        '
        Me.MW_LBL_Text_Line_Space.CT = ""
        Me.MW_LBL_Text_Line_Space.Font = New System.Drawing.Font("Segoe UI", 12.0!, System.Drawing.FontStyle.Regular, System.Drawing.GraphicsUnit.Pixel)
        Me.MW_LBL_Text_Line_Space.ForeColor = System.Drawing.Color.Black
        Me.MW_LBL_Text_Line_Space.Location = New System.Drawing.Point(0, 60)
        Me.MW_LBL_Text_Line_Space.LYO = "X=1;Y=4"
        Me.MW_LBL_Text_Line_Space.Name = "MW_LBL_Text_Line_Space"
        Me.MW_LBL_Text_Line_Space.Size = New System.Drawing.Size(50, 20)
        Me.MW_LBL_Text_Line_Space.ST = "MW_UD_Text_Line_Space"
        Me.MW_LBL_Text_Line_Space.SZ = New System.Drawing.Size(50, 20)
        Me.MW_LBL_Text_Line_Space.TabIndex = 8
        Me.MW_LBL_Text_Line_Space.Tag = ""
        Me.MW_LBL_Text_Line_Space.Text = "Zeilenabstand:"
        Me.MW_LBL_Text_Line_Space.TextAlign = System.Drawing.ContentAlignment.TopRight
        '
        'MW_UD_Text_Line_Space
        '
        Me.MW_UD_Text_Line_Space.Auto = False
        Me.MW_UD_Text_Line_Space.BackColor = System.Drawing.Color.LightGray
        Me.MW_UD_Text_Line_Space.CT = "Line Space"
        Me.MW_UD_Text_Line_Space.Custom_Format = ""
        Me.MW_UD_Text_Line_Space.Def = 180.0R
        Me.MW_UD_Text_Line_Space.Font = New System.Drawing.Font("Segoe UI", 13.0!, System.Drawing.FontStyle.Bold, System.Drawing.GraphicsUnit.Pixel)
        Me.MW_UD_Text_Line_Space.Inc = -1.0R
        Me.MW_UD_Text_Line_Space.Location = New System.Drawing.Point(50, 60)
        Me.MW_UD_Text_Line_Space.LYO = "X=2;Y=4"
        Me.MW_UD_Text_Line_Space.Margin = New System.Windows.Forms.Padding(5)
        Me.MW_UD_Text_Line_Space.Max = 500.0R
        Me.MW_UD_Text_Line_Space.Min = 25.0R
        Me.MW_UD_Text_Line_Space.Name = "MW_UD_Text_Line_Space"
        Me.MW_UD_Text_Line_Space.OPS = ""
        Me.MW_UD_Text_Line_Space.Size = New System.Drawing.Size(80, 20)
        Me.MW_UD_Text_Line_Space.ST = "MW_UD_Text_Line_Space"
        Me.MW_UD_Text_Line_Space.Stellen = -1
        Me.MW_UD_Text_Line_Space.Steps = True
        Me.MW_UD_Text_Line_Space.SZ = New System.Drawing.Size(80, 20)
        Me.MW_UD_Text_Line_Space.TabIndex = 1402
        Me.MW_UD_Text_Line_Space.Tag = ""
        Me.MW_UD_Text_Line_Space.Unit = Calleza.Unit2.Prozent
        '
        'MW_LBL_Text_Depth
        '
        Me.MW_LBL_Text_Depth.CT = ""
        Me.MW_LBL_Text_Depth.Font = New System.Drawing.Font("Segoe UI", 12.0!, System.Drawing.FontStyle.Regular, System.Drawing.GraphicsUnit.Pixel)
        Me.MW_LBL_Text_Depth.ForeColor = System.Drawing.Color.Black
        Me.MW_LBL_Text_Depth.Location = New System.Drawing.Point(0, 40)
        Me.MW_LBL_Text_Depth.LYO = "X=1;Y=3"
        Me.MW_LBL_Text_Depth.Name = "MW_LBL_Text_Depth"
        Me.MW_LBL_Text_Depth.Size = New System.Drawing.Size(50, 20)
        Me.MW_LBL_Text_Depth.ST = "MW_UD_Text_Depth"
        Me.MW_LBL_Text_Depth.SZ = New System.Drawing.Size(50, 20)
        Me.MW_LBL_Text_Depth.TabIndex = 6
        Me.MW_LBL_Text_Depth.Tag = ""
        Me.MW_LBL_Text_Depth.Text = "Tiefe:"
        Me.MW_LBL_Text_Depth.TextAlign = System.Drawing.ContentAlignment.TopRight
        '
        'MW_LBL_Text_Size
        '
        Me.MW_LBL_Text_Size.CT = ""
        Me.MW_LBL_Text_Size.Font = New System.Drawing.Font("Segoe UI", 12.0!, System.Drawing.FontStyle.Regular, System.Drawing.GraphicsUnit.Pixel)
        Me.MW_LBL_Text_Size.ForeColor = System.Drawing.Color.Black
        Me.MW_LBL_Text_Size.Location = New System.Drawing.Point(0, 20)
        Me.MW_LBL_Text_Size.LYO = "X=1;Y=2"
        Me.MW_LBL_Text_Size.Name = "MW_LBL_Text_Size"
        Me.MW_LBL_Text_Size.Size = New System.Drawing.Size(50, 20)
        Me.MW_LBL_Text_Size.ST = "MW_UD_Text_Size"
        Me.MW_LBL_Text_Size.SZ = New System.Drawing.Size(50, 20)
        Me.MW_LBL_Text_Size.TabIndex = 5
        Me.MW_LBL_Text_Size.Tag = ""
        Me.MW_LBL_Text_Size.Text = "Größe:"
        Me.MW_LBL_Text_Size.TextAlign = System.Drawing.ContentAlignment.TopRight
        '
        'MW_LBL_Text_Font
        '
        Me.MW_LBL_Text_Font.CT = ""
        Me.MW_LBL_Text_Font.Font = New System.Drawing.Font("Segoe UI", 12.0!, System.Drawing.FontStyle.Regular, System.Drawing.GraphicsUnit.Pixel)
        Me.MW_LBL_Text_Font.ForeColor = System.Drawing.Color.Black
        Me.MW_LBL_Text_Font.Location = New System.Drawing.Point(0, 0)
        Me.MW_LBL_Text_Font.LYO = "X=1;Y=1"
        Me.MW_LBL_Text_Font.Name = "MW_LBL_Text_Font"
        Me.MW_LBL_Text_Font.Size = New System.Drawing.Size(50, 20)
        Me.MW_LBL_Text_Font.ST = "MW_LST_Text_Font"
        Me.MW_LBL_Text_Font.SZ = New System.Drawing.Size(50, 20)
        Me.MW_LBL_Text_Font.TabIndex = 4
        Me.MW_LBL_Text_Font.Tag = ""
        Me.MW_LBL_Text_Font.Text = "Schrift:"
        Me.MW_LBL_Text_Font.TextAlign = System.Drawing.ContentAlignment.TopRight
        '
        'MW_LST_Text_Font
        '
        Me.MW_LST_Text_Font.BackColor = System.Drawing.Color.LightGray
        Me.MW_LST_Text_Font.CT = "Font"
        Me.MW_LST_Text_Font.Font = New System.Drawing.Font("Segoe UI", 12.0!, System.Drawing.FontStyle.Regular, System.Drawing.GraphicsUnit.Pixel)
        Me.MW_LST_Text_Font.ForeColor = System.Drawing.Color.Black
        Me.MW_LST_Text_Font.Items = ""
        Me.MW_LST_Text_Font.Location = New System.Drawing.Point(50, 0)
        Me.MW_LST_Text_Font.LYO = "X=2;Y=1;MEASURE_ALL=N"
        Me.MW_LST_Text_Font.Name = "MW_LST_Text_Font"
        Me.MW_LST_Text_Font.Size = New System.Drawing.Size(80, 20)
        Me.MW_LST_Text_Font.ST = "MW_LST_Text_Font"
        Me.MW_LST_Text_Font.SZ = New System.Drawing.Size(80, 0)
        Me.MW_LST_Text_Font.TabIndex = 100
        Me.MW_LST_Text_Font.Tag = ""
        Me.MW_LST_Text_Font.Typ = Calleza.DataDialogType.Fonts
        '
        'MW_UD_Text_Size
        '
        Me.MW_UD_Text_Size.Auto = False
        Me.MW_UD_Text_Size.BackColor = System.Drawing.Color.LightGray
        Me.MW_UD_Text_Size.CT = "Size"
        Me.MW_UD_Text_Size.Custom_Format = ""
        Me.MW_UD_Text_Size.Def = 10.0R
        Me.MW_UD_Text_Size.Font = New System.Drawing.Font("Segoe UI", 13.0!, System.Drawing.FontStyle.Bold, System.Drawing.GraphicsUnit.Pixel)
        Me.MW_UD_Text_Size.Inc = -1.0R
        Me.MW_UD_Text_Size.Location = New System.Drawing.Point(50, 20)
        Me.MW_UD_Text_Size.LYO = "X=2;Y=2"
        Me.MW_UD_Text_Size.Margin = New System.Windows.Forms.Padding(5)
        Me.MW_UD_Text_Size.Max = 10000.0R
        Me.MW_UD_Text_Size.Min = 0.01R
        Me.MW_UD_Text_Size.Name = "MW_UD_Text_Size"
        Me.MW_UD_Text_Size.OPS = ""
        Me.MW_UD_Text_Size.Size = New System.Drawing.Size(80, 20)
        Me.MW_UD_Text_Size.ST = "MW_UD_Text_Size"
        Me.MW_UD_Text_Size.Stellen = -1
        Me.MW_UD_Text_Size.Steps = True
        Me.MW_UD_Text_Size.SZ = New System.Drawing.Size(80, 20)
        Me.MW_UD_Text_Size.TabIndex = 1400
        Me.MW_UD_Text_Size.Tag = ""
        Me.MW_UD_Text_Size.Unit = Calleza.Unit2.Length
        '
        'MW_UD_Text_Depth
        '
        Me.MW_UD_Text_Depth.Auto = False
        Me.MW_UD_Text_Depth.BackColor = System.Drawing.Color.LightGray
        Me.MW_UD_Text_Depth.CT = "Depth"
        Me.MW_UD_Text_Depth.Custom_Format = ""
        Me.MW_UD_Text_Depth.Def = 1.0R
        Me.MW_UD_Text_Depth.Font = New System.Drawing.Font("Segoe UI", 13.0!, System.Drawing.FontStyle.Bold, System.Drawing.GraphicsUnit.Pixel)
        Me.MW_UD_Text_Depth.Inc = -1.0R
        Me.MW_UD_Text_Depth.Location = New System.Drawing.Point(50, 40)
        Me.MW_UD_Text_Depth.LYO = "X=2;Y=3"
        Me.MW_UD_Text_Depth.Margin = New System.Windows.Forms.Padding(5)
        Me.MW_UD_Text_Depth.Max = 10000.0R
        Me.MW_UD_Text_Depth.Min = 0.01R
        Me.MW_UD_Text_Depth.Name = "MW_UD_Text_Depth"
        Me.MW_UD_Text_Depth.OPS = ""
        Me.MW_UD_Text_Depth.Size = New System.Drawing.Size(80, 20)
        Me.MW_UD_Text_Depth.ST = "MW_UD_Text_Depth"
        Me.MW_UD_Text_Depth.Stellen = -1
        Me.MW_UD_Text_Depth.Steps = True
        Me.MW_UD_Text_Depth.SZ = New System.Drawing.Size(80, 20)
        Me.MW_UD_Text_Depth.TabIndex = 1401
        Me.MW_UD_Text_Depth.Tag = ""
        Me.MW_UD_Text_Depth.Unit = Calleza.Unit2.Length
        '
        'MW_PNL_Text_Btns
        '
        Me.MW_PNL_Text_Btns.BackColor = System.Drawing.Color.LightGray
        Me.MW_PNL_Text_Btns.Controls.Add(Me.MW_BTN_Text_Pocket_Outside)
        Me.MW_PNL_Text_Btns.Controls.Add(Me.MW_BTN_Text_Carve_Outside)
        Me.MW_PNL_Text_Btns.Controls.Add(Me.MW_BTN_Text_Layer)
        Me.MW_PNL_Text_Btns.Controls.Add(Me.MW_BTN_Text_Outside)
        Me.MW_PNL_Text_Btns.Controls.Add(Me.MW_BTN_Text_Inside)
        Me.MW_PNL_Text_Btns.Controls.Add(Me.MW_BTN_Text_Engraving)
        Me.MW_PNL_Text_Btns.Controls.Add(Me.MW_BTN_Text_Pocket_Inside)
        Me.MW_PNL_Text_Btns.Controls.Add(Me.MW_BTN_Text_OK)
        Me.MW_PNL_Text_Btns.Controls.Add(Me.MW_BTN_Text_Left)
        Me.MW_PNL_Text_Btns.Controls.Add(Me.MW_BTN_Text_Center)
        Me.MW_PNL_Text_Btns.Controls.Add(Me.MW_BTN_Text_Right)
        Me.MW_PNL_Text_Btns.Controls.Add(Me.MW_BTN_Text_Justify)
        Me.MW_PNL_Text_Btns.Controls.Add(Me.MW_BTN_Text_Carve_Inside)
        Me.MW_PNL_Text_Btns.Controls.Add(Me.MW_BTN_Text_Bold)
        Me.MW_PNL_Text_Btns.Controls.Add(Me.MW_BTN_Text_Italic)
        Me.MW_PNL_Text_Btns.Controls.Add(Me.MW_BTN_Text_Border)
        Me.MW_PNL_Text_Btns.Location = New System.Drawing.Point(520, 614)
        Me.MW_PNL_Text_Btns.LYO = "GRP=RU"
        Me.MW_PNL_Text_Btns.Name = "MW_PNL_Text_Btns"
        Me.MW_PNL_Text_Btns.Size = New System.Drawing.Size(480, 126)
        Me.MW_PNL_Text_Btns.TabIndex = 11
        Me.MW_PNL_Text_Btns.Visible = False
        '
        'MW_BTN_Text_Pocket_Outside
        '
        Me.MW_BTN_Text_Pocket_Outside._Pic = "Textstyle_Pocket_Outside"
        Me.MW_BTN_Text_Pocket_Outside.Align = Calleza.Alignment2.Center2
        Me.MW_BTN_Text_Pocket_Outside.BackColor = System.Drawing.Color.LightGray
        Me.MW_BTN_Text_Pocket_Outside.CT = "Pocket_Outside"
        Me.MW_BTN_Text_Pocket_Outside.Font = New System.Drawing.Font("Segoe UI", 12.0!, System.Drawing.FontStyle.Regular, System.Drawing.GraphicsUnit.Pixel)
        Me.MW_BTN_Text_Pocket_Outside.Location = New System.Drawing.Point(420, 60)
        Me.MW_BTN_Text_Pocket_Outside.LYO = "X=8;Y=2"
        Me.MW_BTN_Text_Pocket_Outside.Name = "MW_BTN_Text_Pocket_Outside"
        Me.MW_BTN_Text_Pocket_Outside.Size = New System.Drawing.Size(60, 60)
        Me.MW_BTN_Text_Pocket_Outside.ST = "MW_BTN_Text_Pocket_Outside"
        Me.MW_BTN_Text_Pocket_Outside.SZ = New System.Drawing.Size(60, 60)
        Me.MW_BTN_Text_Pocket_Outside.TabIndex = 22
        Me.MW_BTN_Text_Pocket_Outside.TabStop = False
        Me.MW_BTN_Text_Pocket_Outside.Tag = ""
        '
        'MW_BTN_Text_Carve_Outside
        '
        Me.MW_BTN_Text_Carve_Outside._Pic = "Textstyle_Carve_Outside"
        Me.MW_BTN_Text_Carve_Outside.Align = Calleza.Alignment2.Center2
        Me.MW_BTN_Text_Carve_Outside.BackColor = System.Drawing.Color.LightGray
        Me.MW_BTN_Text_Carve_Outside.CT = "Carve_Outside"
        Me.MW_BTN_Text_Carve_Outside.Font = New System.Drawing.Font("Segoe UI", 12.0!, System.Drawing.FontStyle.Regular, System.Drawing.GraphicsUnit.Pixel)
        Me.MW_BTN_Text_Carve_Outside.Location = New System.Drawing.Point(360, 60)
        Me.MW_BTN_Text_Carve_Outside.LYO = "X=7;Y=2"
        Me.MW_BTN_Text_Carve_Outside.Name = "MW_BTN_Text_Carve_Outside"
        Me.MW_BTN_Text_Carve_Outside.Size = New System.Drawing.Size(60, 60)
        Me.MW_BTN_Text_Carve_Outside.ST = "MW_BTN_Text_Carve_Outside"
        Me.MW_BTN_Text_Carve_Outside.SZ = New System.Drawing.Size(60, 60)
        Me.MW_BTN_Text_Carve_Outside.TabIndex = 21
        Me.MW_BTN_Text_Carve_Outside.TabStop = False
        Me.MW_BTN_Text_Carve_Outside.Tag = ""
        '
        'MW_BTN_Text_Layer
        '
        Me.MW_BTN_Text_Layer._Pic = "Textstyle_Layer"
        Me.MW_BTN_Text_Layer.Align = Calleza.Alignment2.Center2
        Me.MW_BTN_Text_Layer.BackColor = System.Drawing.Color.LightGray
        Me.MW_BTN_Text_Layer.CT = "Layer"
        Me.MW_BTN_Text_Layer.Font = New System.Drawing.Font("Segoe UI", 12.0!, System.Drawing.FontStyle.Regular, System.Drawing.GraphicsUnit.Pixel)
        Me.MW_BTN_Text_Layer.Location = New System.Drawing.Point(300, 60)
        Me.MW_BTN_Text_Layer.LYO = "X=6;Y=2"
        Me.MW_BTN_Text_Layer.Name = "MW_BTN_Text_Layer"
        Me.MW_BTN_Text_Layer.Size = New System.Drawing.Size(60, 60)
        Me.MW_BTN_Text_Layer.ST = "MW_BTN_Text_Layer"
        Me.MW_BTN_Text_Layer.SZ = New System.Drawing.Size(60, 60)
        Me.MW_BTN_Text_Layer.TabIndex = 20
        Me.MW_BTN_Text_Layer.TabStop = False
        Me.MW_BTN_Text_Layer.Tag = ""
        '
        'MW_BTN_Text_Outside
        '
        Me.MW_BTN_Text_Outside._Pic = "Textstyle_Outside"
        Me.MW_BTN_Text_Outside.Align = Calleza.Alignment2.Center2
        Me.MW_BTN_Text_Outside.BackColor = System.Drawing.Color.LightGray
        Me.MW_BTN_Text_Outside.CT = "Outside"
        Me.MW_BTN_Text_Outside.Font = New System.Drawing.Font("Segoe UI", 12.0!, System.Drawing.FontStyle.Regular, System.Drawing.GraphicsUnit.Pixel)
        Me.MW_BTN_Text_Outside.Location = New System.Drawing.Point(240, 60)
        Me.MW_BTN_Text_Outside.LYO = "X=5;Y=2"
        Me.MW_BTN_Text_Outside.Name = "MW_BTN_Text_Outside"
        Me.MW_BTN_Text_Outside.Size = New System.Drawing.Size(60, 60)
        Me.MW_BTN_Text_Outside.ST = "MW_BTN_Text_Outside"
        Me.MW_BTN_Text_Outside.SZ = New System.Drawing.Size(60, 60)
        Me.MW_BTN_Text_Outside.TabIndex = 19
        Me.MW_BTN_Text_Outside.TabStop = False
        Me.MW_BTN_Text_Outside.Tag = ""
        '
        'MW_BTN_Text_Inside
        '
        Me.MW_BTN_Text_Inside._Pic = "Textstyle_Inside"
        Me.MW_BTN_Text_Inside.Align = Calleza.Alignment2.Center2
        Me.MW_BTN_Text_Inside.BackColor = System.Drawing.Color.LightGray
        Me.MW_BTN_Text_Inside.CT = "Inside"
        Me.MW_BTN_Text_Inside.Font = New System.Drawing.Font("Segoe UI", 12.0!, System.Drawing.FontStyle.Regular, System.Drawing.GraphicsUnit.Pixel)
        Me.MW_BTN_Text_Inside.Location = New System.Drawing.Point(180, 60)
        Me.MW_BTN_Text_Inside.LYO = "X=4;Y=2"
        Me.MW_BTN_Text_Inside.Name = "MW_BTN_Text_Inside"
        Me.MW_BTN_Text_Inside.Size = New System.Drawing.Size(60, 60)
        Me.MW_BTN_Text_Inside.ST = "MW_BTN_Text_Inside"
        Me.MW_BTN_Text_Inside.SZ = New System.Drawing.Size(60, 60)
        Me.MW_BTN_Text_Inside.TabIndex = 18
        Me.MW_BTN_Text_Inside.TabStop = False
        Me.MW_BTN_Text_Inside.Tag = ""
        '
        'MW_BTN_Text_Engraving
        '
        Me.MW_BTN_Text_Engraving._Pic = "Textstyle_Engraving"
        Me.MW_BTN_Text_Engraving.Align = Calleza.Alignment2.Center2
        Me.MW_BTN_Text_Engraving.BackColor = System.Drawing.Color.LightGray
        Me.MW_BTN_Text_Engraving.CT = "Engraving"
        Me.MW_BTN_Text_Engraving.Font = New System.Drawing.Font("Segoe UI", 12.0!, System.Drawing.FontStyle.Regular, System.Drawing.GraphicsUnit.Pixel)
        Me.MW_BTN_Text_Engraving.Location = New System.Drawing.Point(120, 60)
        Me.MW_BTN_Text_Engraving.LYO = "X=3;Y=2"
        Me.MW_BTN_Text_Engraving.Name = "MW_BTN_Text_Engraving"
        Me.MW_BTN_Text_Engraving.Size = New System.Drawing.Size(60, 60)
        Me.MW_BTN_Text_Engraving.ST = "MW_BTN_Text_Engraving"
        Me.MW_BTN_Text_Engraving.SZ = New System.Drawing.Size(60, 60)
        Me.MW_BTN_Text_Engraving.TabIndex = 17
        Me.MW_BTN_Text_Engraving.TabStop = False
        Me.MW_BTN_Text_Engraving.Tag = ""
        '
        'MW_BTN_Text_Pocket_Inside
        '
        Me.MW_BTN_Text_Pocket_Inside._Pic = "Textstyle_Pocket_Inside"
        Me.MW_BTN_Text_Pocket_Inside.Align = Calleza.Alignment2.Center2
        Me.MW_BTN_Text_Pocket_Inside.BackColor = System.Drawing.Color.LightGray
        Me.MW_BTN_Text_Pocket_Inside.CT = "Pocket_Inside"
        Me.MW_BTN_Text_Pocket_Inside.Font = New System.Drawing.Font("Segoe UI", 12.0!, System.Drawing.FontStyle.Regular, System.Drawing.GraphicsUnit.Pixel)
        Me.MW_BTN_Text_Pocket_Inside.Location = New System.Drawing.Point(60, 60)
        Me.MW_BTN_Text_Pocket_Inside.LYO = "X=2;Y=2"
        Me.MW_BTN_Text_Pocket_Inside.Name = "MW_BTN_Text_Pocket_Inside"
        Me.MW_BTN_Text_Pocket_Inside.Size = New System.Drawing.Size(60, 60)
        Me.MW_BTN_Text_Pocket_Inside.ST = "MW_BTN_Text_Pocket_Inside"
        Me.MW_BTN_Text_Pocket_Inside.SZ = New System.Drawing.Size(60, 60)
        Me.MW_BTN_Text_Pocket_Inside.TabIndex = 16
        Me.MW_BTN_Text_Pocket_Inside.TabStop = False
        Me.MW_BTN_Text_Pocket_Inside.Tag = ""
        '
        'MW_BTN_Text_OK
        '
        Me.MW_BTN_Text_OK._Pic = "img_yes"
        Me.MW_BTN_Text_OK.Align = Calleza.Alignment2.Center2
        Me.MW_BTN_Text_OK.BackColor = System.Drawing.Color.LightGray
        Me.MW_BTN_Text_OK.CT = "OK"
        Me.MW_BTN_Text_OK.Font = New System.Drawing.Font("Segoe UI", 12.0!, System.Drawing.FontStyle.Regular, System.Drawing.GraphicsUnit.Pixel)
        Me.MW_BTN_Text_OK.Location = New System.Drawing.Point(420, 0)
        Me.MW_BTN_Text_OK.LYO = "X=8;Y=1"
        Me.MW_BTN_Text_OK.Name = "MW_BTN_Text_OK"
        Me.MW_BTN_Text_OK.Size = New System.Drawing.Size(60, 60)
        Me.MW_BTN_Text_OK.ST = "MW_BTN_Text_OK"
        Me.MW_BTN_Text_OK.SZ = New System.Drawing.Size(60, 60)
        Me.MW_BTN_Text_OK.TabIndex = 0
        Me.MW_BTN_Text_OK.TabStop = False
        Me.MW_BTN_Text_OK.Tag = ""
        '
        'MW_BTN_Text_Left
        '
        Me.MW_BTN_Text_Left._Pic = "img_text_links"
        Me.MW_BTN_Text_Left.Align = Calleza.Alignment2.Center2
        Me.MW_BTN_Text_Left.BackColor = System.Drawing.Color.LightGray
        Me.MW_BTN_Text_Left.CT = "Left"
        Me.MW_BTN_Text_Left.Font = New System.Drawing.Font("Segoe UI", 12.0!, System.Drawing.FontStyle.Regular, System.Drawing.GraphicsUnit.Pixel)
        Me.MW_BTN_Text_Left.Location = New System.Drawing.Point(0, 0)
        Me.MW_BTN_Text_Left.LYO = "X=1;Y=1"
        Me.MW_BTN_Text_Left.Name = "MW_BTN_Text_Left"
        Me.MW_BTN_Text_Left.Size = New System.Drawing.Size(60, 60)
        Me.MW_BTN_Text_Left.ST = "MW_BTN_Text_Left"
        Me.MW_BTN_Text_Left.SZ = New System.Drawing.Size(60, 60)
        Me.MW_BTN_Text_Left.TabIndex = 0
        Me.MW_BTN_Text_Left.TabStop = False
        Me.MW_BTN_Text_Left.Tag = ""
        '
        'MW_BTN_Text_Center
        '
        Me.MW_BTN_Text_Center._Pic = "img_text_mitte"
        Me.MW_BTN_Text_Center.Align = Calleza.Alignment2.Center2
        Me.MW_BTN_Text_Center.BackColor = System.Drawing.Color.LightGray
        Me.MW_BTN_Text_Center.CT = "Center"
        Me.MW_BTN_Text_Center.Font = New System.Drawing.Font("Segoe UI", 12.0!, System.Drawing.FontStyle.Regular, System.Drawing.GraphicsUnit.Pixel)
        Me.MW_BTN_Text_Center.Location = New System.Drawing.Point(60, 0)
        Me.MW_BTN_Text_Center.LYO = "X=2;Y=1"
        Me.MW_BTN_Text_Center.Name = "MW_BTN_Text_Center"
        Me.MW_BTN_Text_Center.Size = New System.Drawing.Size(60, 60)
        Me.MW_BTN_Text_Center.ST = "MW_BTN_Text_Center"
        Me.MW_BTN_Text_Center.SZ = New System.Drawing.Size(60, 60)
        Me.MW_BTN_Text_Center.TabIndex = 0
        Me.MW_BTN_Text_Center.TabStop = False
        Me.MW_BTN_Text_Center.Tag = ""
        '
        'MW_BTN_Text_Right
        '
        Me.MW_BTN_Text_Right._Pic = "img_text_links;180"
        Me.MW_BTN_Text_Right.Align = Calleza.Alignment2.Center2
        Me.MW_BTN_Text_Right.BackColor = System.Drawing.Color.LightGray
        Me.MW_BTN_Text_Right.CT = "Right"
        Me.MW_BTN_Text_Right.Font = New System.Drawing.Font("Segoe UI", 12.0!, System.Drawing.FontStyle.Regular, System.Drawing.GraphicsUnit.Pixel)
        Me.MW_BTN_Text_Right.Location = New System.Drawing.Point(120, 0)
        Me.MW_BTN_Text_Right.LYO = "X=3;Y=1"
        Me.MW_BTN_Text_Right.Name = "MW_BTN_Text_Right"
        Me.MW_BTN_Text_Right.Size = New System.Drawing.Size(60, 60)
        Me.MW_BTN_Text_Right.ST = "MW_BTN_Text_Right"
        Me.MW_BTN_Text_Right.SZ = New System.Drawing.Size(60, 60)
        Me.MW_BTN_Text_Right.TabIndex = 0
        Me.MW_BTN_Text_Right.TabStop = False
        Me.MW_BTN_Text_Right.Tag = ""
        '
        'MW_BTN_Text_Justify
        '
        Me.MW_BTN_Text_Justify._Pic = "img_text_block"
        Me.MW_BTN_Text_Justify.Align = Calleza.Alignment2.Center2
        Me.MW_BTN_Text_Justify.BackColor = System.Drawing.Color.LightGray
        Me.MW_BTN_Text_Justify.CT = "Justify"
        Me.MW_BTN_Text_Justify.Font = New System.Drawing.Font("Segoe UI", 12.0!, System.Drawing.FontStyle.Regular, System.Drawing.GraphicsUnit.Pixel)
        Me.MW_BTN_Text_Justify.Location = New System.Drawing.Point(180, 0)
        Me.MW_BTN_Text_Justify.LYO = "X=4;Y=1"
        Me.MW_BTN_Text_Justify.Name = "MW_BTN_Text_Justify"
        Me.MW_BTN_Text_Justify.Size = New System.Drawing.Size(60, 60)
        Me.MW_BTN_Text_Justify.ST = "MW_BTN_Text_Justify"
        Me.MW_BTN_Text_Justify.SZ = New System.Drawing.Size(60, 60)
        Me.MW_BTN_Text_Justify.TabIndex = 0
        Me.MW_BTN_Text_Justify.TabStop = False
        Me.MW_BTN_Text_Justify.Tag = ""
        '
        'MW_BTN_Text_Carve_Inside
        '
        Me.MW_BTN_Text_Carve_Inside._Pic = "Textstyle_Carve_Inside"
        Me.MW_BTN_Text_Carve_Inside.Align = Calleza.Alignment2.Center2
        Me.MW_BTN_Text_Carve_Inside.BackColor = System.Drawing.Color.LightGray
        Me.MW_BTN_Text_Carve_Inside.CT = "Carve_Inside"
        Me.MW_BTN_Text_Carve_Inside.Font = New System.Drawing.Font("Segoe UI", 12.0!, System.Drawing.FontStyle.Regular, System.Drawing.GraphicsUnit.Pixel)
        Me.MW_BTN_Text_Carve_Inside.Location = New System.Drawing.Point(0, 60)
        Me.MW_BTN_Text_Carve_Inside.LYO = "X=1;Y=2"
        Me.MW_BTN_Text_Carve_Inside.Name = "MW_BTN_Text_Carve_Inside"
        Me.MW_BTN_Text_Carve_Inside.Size = New System.Drawing.Size(60, 60)
        Me.MW_BTN_Text_Carve_Inside.ST = "MW_BTN_Text_Carve_Inside"
        Me.MW_BTN_Text_Carve_Inside.SZ = New System.Drawing.Size(60, 60)
        Me.MW_BTN_Text_Carve_Inside.TabIndex = 15
        Me.MW_BTN_Text_Carve_Inside.TabStop = False
        Me.MW_BTN_Text_Carve_Inside.Tag = ""
        '
        'MW_BTN_Text_Bold
        '
        Me.MW_BTN_Text_Bold._Pic = "img_bold"
        Me.MW_BTN_Text_Bold.Align = Calleza.Alignment2.Center2
        Me.MW_BTN_Text_Bold.BackColor = System.Drawing.Color.LightGray
        Me.MW_BTN_Text_Bold.CT = "Bold"
        Me.MW_BTN_Text_Bold.Font = New System.Drawing.Font("Segoe UI", 12.0!, System.Drawing.FontStyle.Regular, System.Drawing.GraphicsUnit.Pixel)
        Me.MW_BTN_Text_Bold.Location = New System.Drawing.Point(240, 0)
        Me.MW_BTN_Text_Bold.LYO = "X=5;Y=1"
        Me.MW_BTN_Text_Bold.Name = "MW_BTN_Text_Bold"
        Me.MW_BTN_Text_Bold.Size = New System.Drawing.Size(60, 60)
        Me.MW_BTN_Text_Bold.ST = "MW_BTN_Text_Bold"
        Me.MW_BTN_Text_Bold.SZ = New System.Drawing.Size(60, 60)
        Me.MW_BTN_Text_Bold.TabIndex = 0
        Me.MW_BTN_Text_Bold.TabStop = False
        Me.MW_BTN_Text_Bold.Tag = ""
        '
        'MW_BTN_Text_Italic
        '
        Me.MW_BTN_Text_Italic._Pic = "img_italic"
        Me.MW_BTN_Text_Italic.Align = Calleza.Alignment2.Center2
        Me.MW_BTN_Text_Italic.BackColor = System.Drawing.Color.LightGray
        Me.MW_BTN_Text_Italic.CT = "Italic"
        Me.MW_BTN_Text_Italic.Font = New System.Drawing.Font("Segoe UI", 12.0!, System.Drawing.FontStyle.Regular, System.Drawing.GraphicsUnit.Pixel)
        Me.MW_BTN_Text_Italic.Location = New System.Drawing.Point(300, 0)
        Me.MW_BTN_Text_Italic.LYO = "X=6;Y=1"
        Me.MW_BTN_Text_Italic.Name = "MW_BTN_Text_Italic"
        Me.MW_BTN_Text_Italic.Size = New System.Drawing.Size(60, 60)
        Me.MW_BTN_Text_Italic.ST = "MW_BTN_Text_Italic"
        Me.MW_BTN_Text_Italic.SZ = New System.Drawing.Size(60, 60)
        Me.MW_BTN_Text_Italic.TabIndex = 0
        Me.MW_BTN_Text_Italic.TabStop = False
        Me.MW_BTN_Text_Italic.Tag = ""
        '
        'MW_BTN_Text_Border
        '
        Me.MW_BTN_Text_Border._Pic = "Text_Rahmen"
        Me.MW_BTN_Text_Border.Align = Calleza.Alignment2.Center2
        Me.MW_BTN_Text_Border.BackColor = System.Drawing.Color.LightGray
        Me.MW_BTN_Text_Border.CT = "Border"
        Me.MW_BTN_Text_Border.Font = New System.Drawing.Font("Segoe UI", 12.0!, System.Drawing.FontStyle.Regular, System.Drawing.GraphicsUnit.Pixel)
        Me.MW_BTN_Text_Border.Location = New System.Drawing.Point(360, 0)
        Me.MW_BTN_Text_Border.LYO = "X=7;Y=1"
        Me.MW_BTN_Text_Border.Name = "MW_BTN_Text_Border"
        Me.MW_BTN_Text_Border.Size = New System.Drawing.Size(60, 60)
        Me.MW_BTN_Text_Border.ST = "MW_BTN_Text_Border"
        Me.MW_BTN_Text_Border.SZ = New System.Drawing.Size(60, 60)
        Me.MW_BTN_Text_Border.TabIndex = 0
        Me.MW_BTN_Text_Border.TabStop = False
        Me.MW_BTN_Text_Border.Tag = ""
        '
        'MW_PNL_LU1
        '
        Me.MW_PNL_LU1.BackColor = System.Drawing.Color.LightGray
        Me.MW_PNL_LU1.Controls.Add(Me.MW_Edit_btn_Copy)
        Me.MW_PNL_LU1.Controls.Add(Me.MW_Edit_btn_Group)
        Me.MW_PNL_LU1.Controls.Add(Me.MW_Edit_btn_Ungroup)
        Me.MW_PNL_LU1.Controls.Add(Me.MW_Edit_btn_Delete)
        Me.MW_PNL_LU1.Controls.Add(Me.MW_Edit_btn_Paste)
        Me.MW_PNL_LU1.Location = New System.Drawing.Point(0, 800)
        Me.MW_PNL_LU1.LYO = "GRP=LU"
        Me.MW_PNL_LU1.Name = "MW_PNL_LU1"
        Me.MW_PNL_LU1.Size = New System.Drawing.Size(200, 40)
        Me.MW_PNL_LU1.TabIndex = 9
        Me.MW_PNL_LU1.Visible = False
        '
        'MW_Edit_btn_Copy
        '
        Me.MW_Edit_btn_Copy._Pic = "Copy"
        Me.MW_Edit_btn_Copy.Align = Calleza.Alignment2.Center2
        Me.MW_Edit_btn_Copy.BackColor = System.Drawing.Color.LightGray
        Me.MW_Edit_btn_Copy.CT = "Copy"
        Me.MW_Edit_btn_Copy.Font = New System.Drawing.Font("Segoe UI", 12.0!, System.Drawing.FontStyle.Regular, System.Drawing.GraphicsUnit.Pixel)
        Me.MW_Edit_btn_Copy.Location = New System.Drawing.Point(0, 0)
        Me.MW_Edit_btn_Copy.LYO = "X=1;Y=1"
        Me.MW_Edit_btn_Copy.Name = "MW_Edit_btn_Copy"
        Me.MW_Edit_btn_Copy.Size = New System.Drawing.Size(40, 40)
        Me.MW_Edit_btn_Copy.ST = "MW_Edit_btn_Copy"
        Me.MW_Edit_btn_Copy.SZ = New System.Drawing.Size(40, 40)
        Me.MW_Edit_btn_Copy.TabIndex = 0
        Me.MW_Edit_btn_Copy.TabStop = False
        Me.MW_Edit_btn_Copy.Tag = ""
        '
        'MW_Edit_btn_Group
        '
        Me.MW_Edit_btn_Group._Pic = "Group"
        Me.MW_Edit_btn_Group.Align = Calleza.Alignment2.Center2
        Me.MW_Edit_btn_Group.BackColor = System.Drawing.Color.LightGray
        Me.MW_Edit_btn_Group.CT = "Group"
        Me.MW_Edit_btn_Group.Font = New System.Drawing.Font("Segoe UI", 12.0!, System.Drawing.FontStyle.Regular, System.Drawing.GraphicsUnit.Pixel)
        Me.MW_Edit_btn_Group.Location = New System.Drawing.Point(120, 0)
        Me.MW_Edit_btn_Group.LYO = "X=4;Y=1"
        Me.MW_Edit_btn_Group.Name = "MW_Edit_btn_Group"
        Me.MW_Edit_btn_Group.Size = New System.Drawing.Size(40, 40)
        Me.MW_Edit_btn_Group.ST = "MW_Edit_btn_Group"
        Me.MW_Edit_btn_Group.SZ = New System.Drawing.Size(40, 40)
        Me.MW_Edit_btn_Group.TabIndex = 0
        Me.MW_Edit_btn_Group.TabStop = False
        Me.MW_Edit_btn_Group.Tag = ""
        '
        'MW_Edit_btn_Ungroup
        '
        Me.MW_Edit_btn_Ungroup._Pic = "Ungroup"
        Me.MW_Edit_btn_Ungroup.Align = Calleza.Alignment2.Center2
        Me.MW_Edit_btn_Ungroup.BackColor = System.Drawing.Color.LightGray
        Me.MW_Edit_btn_Ungroup.CT = "Ungroup"
        Me.MW_Edit_btn_Ungroup.Font = New System.Drawing.Font("Segoe UI", 12.0!, System.Drawing.FontStyle.Regular, System.Drawing.GraphicsUnit.Pixel)
        Me.MW_Edit_btn_Ungroup.Location = New System.Drawing.Point(160, 0)
        Me.MW_Edit_btn_Ungroup.LYO = "X=5;Y=1"
        Me.MW_Edit_btn_Ungroup.Name = "MW_Edit_btn_Ungroup"
        Me.MW_Edit_btn_Ungroup.Size = New System.Drawing.Size(40, 40)
        Me.MW_Edit_btn_Ungroup.ST = "MW_Edit_btn_Ungroup"
        Me.MW_Edit_btn_Ungroup.SZ = New System.Drawing.Size(40, 40)
        Me.MW_Edit_btn_Ungroup.TabIndex = 0
        Me.MW_Edit_btn_Ungroup.TabStop = False
        Me.MW_Edit_btn_Ungroup.Tag = ""
        '
        'MW_Edit_btn_Delete
        '
        Me.MW_Edit_btn_Delete._Pic = "no"
        Me.MW_Edit_btn_Delete.Align = Calleza.Alignment2.Center2
        Me.MW_Edit_btn_Delete.BackColor = System.Drawing.Color.LightGray
        Me.MW_Edit_btn_Delete.CT = "Delete"
        Me.MW_Edit_btn_Delete.Font = New System.Drawing.Font("Segoe UI", 12.0!, System.Drawing.FontStyle.Regular, System.Drawing.GraphicsUnit.Pixel)
        Me.MW_Edit_btn_Delete.Location = New System.Drawing.Point(80, 0)
        Me.MW_Edit_btn_Delete.LYO = "X=3;Y=1"
        Me.MW_Edit_btn_Delete.Name = "MW_Edit_btn_Delete"
        Me.MW_Edit_btn_Delete.Size = New System.Drawing.Size(40, 40)
        Me.MW_Edit_btn_Delete.ST = "MW_Edit_btn_Delete"
        Me.MW_Edit_btn_Delete.SZ = New System.Drawing.Size(40, 40)
        Me.MW_Edit_btn_Delete.TabIndex = 0
        Me.MW_Edit_btn_Delete.TabStop = False
        Me.MW_Edit_btn_Delete.Tag = ""
        '
        'MW_Edit_btn_Paste
        '
        Me.MW_Edit_btn_Paste._Pic = "Paste"
        Me.MW_Edit_btn_Paste.Align = Calleza.Alignment2.Center2
        Me.MW_Edit_btn_Paste.BackColor = System.Drawing.Color.LightGray
        Me.MW_Edit_btn_Paste.CT = "Paste"
        Me.MW_Edit_btn_Paste.Font = New System.Drawing.Font("Segoe UI", 12.0!, System.Drawing.FontStyle.Regular, System.Drawing.GraphicsUnit.Pixel)
        Me.MW_Edit_btn_Paste.Location = New System.Drawing.Point(40, 0)
        Me.MW_Edit_btn_Paste.LYO = "X=2;Y=1"
        Me.MW_Edit_btn_Paste.Name = "MW_Edit_btn_Paste"
        Me.MW_Edit_btn_Paste.Size = New System.Drawing.Size(40, 40)
        Me.MW_Edit_btn_Paste.ST = "MW_Edit_btn_Paste"
        Me.MW_Edit_btn_Paste.SZ = New System.Drawing.Size(40, 40)
        Me.MW_Edit_btn_Paste.TabIndex = 0
        Me.MW_Edit_btn_Paste.TabStop = False
        Me.MW_Edit_btn_Paste.Tag = ""
        '
        'MW_PNL_LU
        '
        Me.MW_PNL_LU.BackColor = System.Drawing.Color.LightGray
        Me.MW_PNL_LU.Controls.Add(Me.MW_UD_Grid_X)
        Me.MW_PNL_LU.Controls.Add(Me.MW_PIC_Arbeitsbereich)
        Me.MW_PNL_LU.Controls.Add(Me.MW_UD_Grid_Y)
        Me.MW_PNL_LU.Controls.Add(Me.MW_PIC_Grid)
        Me.MW_PNL_LU.Controls.Add(Me.MW_UD_Arbeitsbereich_X)
        Me.MW_PNL_LU.Controls.Add(Me.MW_UD_Arbeitsbereich_Y)
        Me.MW_PNL_LU.Location = New System.Drawing.Point(0, 760)
        Me.MW_PNL_LU.LYO = "GRP=LU"
        Me.MW_PNL_LU.Name = "MW_PNL_LU"
        Me.MW_PNL_LU.Size = New System.Drawing.Size(180, 40)
        Me.MW_PNL_LU.TabIndex = 9
        Me.MW_PNL_LU.Visible = False
        '
        'MW_UD_Grid_X
        '
        Me.MW_UD_Grid_X.Auto = False
        Me.MW_UD_Grid_X.BackColor = System.Drawing.Color.LightGray
        Me.MW_UD_Grid_X.CT = ""
        Me.MW_UD_Grid_X.Custom_Format = ""
        Me.MW_UD_Grid_X.Def = 0.0R
        Me.MW_UD_Grid_X.Font = New System.Drawing.Font("Segoe UI", 13.0!, System.Drawing.FontStyle.Bold, System.Drawing.GraphicsUnit.Pixel)
        Me.MW_UD_Grid_X.Inc = -1.0R

End Sub

End Class
End Namespace
