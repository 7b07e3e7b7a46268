Namespace Calleza
Partial Class CncSettingsDialog
    Inherits DialogBase

    <System.Diagnostics.DebuggerStepThrough()> _
    Private Sub InitializeComponentPart8()
        '
        'CS_EDT_Key_D_W
        '
        Me.CS_EDT_Key_D_W.BorderStyle = System.Windows.Forms.BorderStyle.FixedSingle
        Me.CS_EDT_Key_D_W.CT = "KEY;D_W"
        Me.CS_EDT_Key_D_W.Font = New System.Drawing.Font("Segoe UI", 10.0!, System.Drawing.FontStyle.Bold, System.Drawing.GraphicsUnit.Pixel)
        Me.CS_EDT_Key_D_W.Linecount = 1
        Me.CS_EDT_Key_D_W.LYO = "X=3;Y=12"
        Me.CS_EDT_Key_D_W.Location = New System.Drawing.Point(80, 210)
        Me.CS_EDT_Key_D_W.Name = "CS_EDT_Key_D_W"
        Me.CS_EDT_Key_D_W.OPS = ""
        Me.CS_EDT_Key_D_W.Size = New System.Drawing.Size(60, 21)
        Me.CS_EDT_Key_D_W.ST = "CS_EDT_Key_D_W"
        Me.CS_EDT_Key_D_W.SZ = New System.Drawing.Size(100, 20)
        Me.CS_EDT_Key_D_W.TabIndex = 0
        Me.CS_EDT_Key_D_W.TabStop = False
        Me.CS_EDT_Key_D_W.Tag = ""
        Me.CS_EDT_Key_D_W.Visible = False
        '
        'CS_pic_Key_D_DN
        '
        Me.CS_pic_Key_D_DN._Pic = "Arrow;-90"
        Me.CS_pic_Key_D_DN.CT = ""
        Me.CS_pic_Key_D_DN.Font = New System.Drawing.Font("Segoe UI", 12.0!, System.Drawing.FontStyle.Regular, System.Drawing.GraphicsUnit.Pixel)
        Me.CS_pic_Key_D_DN.LYO = "X=2;Y=15"
        Me.CS_pic_Key_D_DN.Location = New System.Drawing.Point(60, 270)
        Me.CS_pic_Key_D_DN.Name = "CS_pic_Key_D_DN"
        Me.CS_pic_Key_D_DN.Size = New System.Drawing.Size(20, 20)
        Me.CS_pic_Key_D_DN.ST = ""
        Me.CS_pic_Key_D_DN.SZ = New System.Drawing.Size(20, 20)
        Me.CS_pic_Key_D_DN.TabIndex = 100
        Me.CS_pic_Key_D_DN.TabStop = False
        Me.CS_pic_Key_D_DN.Tag = ""
        Me.CS_pic_Key_D_DN.Visible = False
        '
        'CS_EDT_Key_D_E
        '
        Me.CS_EDT_Key_D_E.BackColor = System.Drawing.Color.White
        Me.CS_EDT_Key_D_E.BorderStyle = System.Windows.Forms.BorderStyle.FixedSingle
        Me.CS_EDT_Key_D_E.CT = "KEY;D_E"
        Me.CS_EDT_Key_D_E.Font = New System.Drawing.Font("Segoe UI", 10.0!, System.Drawing.FontStyle.Bold, System.Drawing.GraphicsUnit.Pixel)
        Me.CS_EDT_Key_D_E.Linecount = 1
        Me.CS_EDT_Key_D_E.LYO = "X=3;Y=8"
        Me.CS_EDT_Key_D_E.Location = New System.Drawing.Point(80, 130)
        Me.CS_EDT_Key_D_E.Name = "CS_EDT_Key_D_E"
        Me.CS_EDT_Key_D_E.OPS = ""
        Me.CS_EDT_Key_D_E.Size = New System.Drawing.Size(60, 21)
        Me.CS_EDT_Key_D_E.ST = "CS_EDT_Key_D_E"
        Me.CS_EDT_Key_D_E.SZ = New System.Drawing.Size(100, 20)
        Me.CS_EDT_Key_D_E.TabIndex = 0
        Me.CS_EDT_Key_D_E.TabStop = False
        Me.CS_EDT_Key_D_E.Tag = ""
        Me.CS_EDT_Key_D_E.Visible = False
        '
        'CS_pic_Key_D_E
        '
        Me.CS_pic_Key_D_E._Pic = "Arrow"
        Me.CS_pic_Key_D_E.CT = ""
        Me.CS_pic_Key_D_E.Font = New System.Drawing.Font("Segoe UI", 12.0!, System.Drawing.FontStyle.Regular, System.Drawing.GraphicsUnit.Pixel)
        Me.CS_pic_Key_D_E.LYO = "X=2;Y=8"
        Me.CS_pic_Key_D_E.Location = New System.Drawing.Point(60, 130)
        Me.CS_pic_Key_D_E.Name = "CS_pic_Key_D_E"
        Me.CS_pic_Key_D_E.Size = New System.Drawing.Size(20, 20)
        Me.CS_pic_Key_D_E.ST = ""
        Me.CS_pic_Key_D_E.SZ = New System.Drawing.Size(20, 20)
        Me.CS_pic_Key_D_E.TabIndex = 100
        Me.CS_pic_Key_D_E.TabStop = False
        Me.CS_pic_Key_D_E.Tag = ""
        Me.CS_pic_Key_D_E.Visible = False
        '
        'CS_EDT_Key_D_UP
        '
        Me.CS_EDT_Key_D_UP.BackColor = System.Drawing.Color.White
        Me.CS_EDT_Key_D_UP.BorderStyle = System.Windows.Forms.BorderStyle.FixedSingle
        Me.CS_EDT_Key_D_UP.CT = "KEY;D_UP"
        Me.CS_EDT_Key_D_UP.Font = New System.Drawing.Font("Segoe UI", 10.0!, System.Drawing.FontStyle.Bold, System.Drawing.GraphicsUnit.Pixel)
        Me.CS_EDT_Key_D_UP.Linecount = 1
        Me.CS_EDT_Key_D_UP.LYO = "X=3;Y=14"
        Me.CS_EDT_Key_D_UP.Location = New System.Drawing.Point(80, 250)
        Me.CS_EDT_Key_D_UP.Name = "CS_EDT_Key_D_UP"
        Me.CS_EDT_Key_D_UP.OPS = ""
        Me.CS_EDT_Key_D_UP.Size = New System.Drawing.Size(60, 21)
        Me.CS_EDT_Key_D_UP.ST = "CS_EDT_Key_D_UP"
        Me.CS_EDT_Key_D_UP.SZ = New System.Drawing.Size(100, 20)
        Me.CS_EDT_Key_D_UP.TabIndex = 0
        Me.CS_EDT_Key_D_UP.TabStop = False
        Me.CS_EDT_Key_D_UP.Tag = ""
        Me.CS_EDT_Key_D_UP.Visible = False
        '
        'CS_pic_Key_D_SE
        '
        Me.CS_pic_Key_D_SE._Pic = "Arrow;-45"
        Me.CS_pic_Key_D_SE.CT = ""
        Me.CS_pic_Key_D_SE.Font = New System.Drawing.Font("Segoe UI", 12.0!, System.Drawing.FontStyle.Regular, System.Drawing.GraphicsUnit.Pixel)
        Me.CS_pic_Key_D_SE.LYO = "X=2;Y=9"
        Me.CS_pic_Key_D_SE.Location = New System.Drawing.Point(60, 150)
        Me.CS_pic_Key_D_SE.Name = "CS_pic_Key_D_SE"
        Me.CS_pic_Key_D_SE.Size = New System.Drawing.Size(20, 20)
        Me.CS_pic_Key_D_SE.ST = "CS_EDT_Key_D_SE"
        Me.CS_pic_Key_D_SE.SZ = New System.Drawing.Size(20, 20)
        Me.CS_pic_Key_D_SE.TabIndex = 100
        Me.CS_pic_Key_D_SE.TabStop = False
        Me.CS_pic_Key_D_SE.Tag = ""
        Me.CS_pic_Key_D_SE.Visible = False
        '
        'CS_EDT_Key_D_NW
        '
        Me.CS_EDT_Key_D_NW.BackColor = System.Drawing.Color.White
        Me.CS_EDT_Key_D_NW.BorderStyle = System.Windows.Forms.BorderStyle.FixedSingle
        Me.CS_EDT_Key_D_NW.CT = "KEY;D_NW"
        Me.CS_EDT_Key_D_NW.Font = New System.Drawing.Font("Segoe UI", 10.0!, System.Drawing.FontStyle.Bold, System.Drawing.GraphicsUnit.Pixel)
        Me.CS_EDT_Key_D_NW.Linecount = 1
        Me.CS_EDT_Key_D_NW.LYO = "X=3;Y=13"
        Me.CS_EDT_Key_D_NW.Location = New System.Drawing.Point(80, 230)
        Me.CS_EDT_Key_D_NW.Name = "CS_EDT_Key_D_NW"
        Me.CS_EDT_Key_D_NW.OPS = ""
        Me.CS_EDT_Key_D_NW.Size = New System.Drawing.Size(60, 21)
        Me.CS_EDT_Key_D_NW.ST = "CS_EDT_Key_D_NW"
        Me.CS_EDT_Key_D_NW.SZ = New System.Drawing.Size(100, 20)
        Me.CS_EDT_Key_D_NW.TabIndex = 0
        Me.CS_EDT_Key_D_NW.TabStop = False
        Me.CS_EDT_Key_D_NW.Tag = ""
        Me.CS_EDT_Key_D_NW.Visible = False
        '
        'CS_pic_Key_D_NE
        '
        Me.CS_pic_Key_D_NE._Pic = "Arrow;45"
        Me.CS_pic_Key_D_NE.CT = ""
        Me.CS_pic_Key_D_NE.Font = New System.Drawing.Font("Segoe UI", 12.0!, System.Drawing.FontStyle.Regular, System.Drawing.GraphicsUnit.Pixel)
        Me.CS_pic_Key_D_NE.LYO = "X=2;Y=7"
        Me.CS_pic_Key_D_NE.Location = New System.Drawing.Point(60, 110)
        Me.CS_pic_Key_D_NE.Name = "CS_pic_Key_D_NE"
        Me.CS_pic_Key_D_NE.Size = New System.Drawing.Size(20, 20)
        Me.CS_pic_Key_D_NE.ST = ""
        Me.CS_pic_Key_D_NE.SZ = New System.Drawing.Size(20, 20)
        Me.CS_pic_Key_D_NE.TabIndex = 100
        Me.CS_pic_Key_D_NE.TabStop = False
        Me.CS_pic_Key_D_NE.Tag = ""
        Me.CS_pic_Key_D_NE.Visible = False
        '
        'CS_EDT_Key_D_DN
        '
        Me.CS_EDT_Key_D_DN.BackColor = System.Drawing.Color.White
        Me.CS_EDT_Key_D_DN.BorderStyle = System.Windows.Forms.BorderStyle.FixedSingle
        Me.CS_EDT_Key_D_DN.CT = "KEY;D_DN"
        Me.CS_EDT_Key_D_DN.Font = New System.Drawing.Font("Segoe UI", 10.0!, System.Drawing.FontStyle.Bold, System.Drawing.GraphicsUnit.Pixel)
        Me.CS_EDT_Key_D_DN.Linecount = 1
        Me.CS_EDT_Key_D_DN.LYO = "X=3;Y=15"
        Me.CS_EDT_Key_D_DN.Location = New System.Drawing.Point(80, 270)
        Me.CS_EDT_Key_D_DN.Name = "CS_EDT_Key_D_DN"
        Me.CS_EDT_Key_D_DN.OPS = ""
        Me.CS_EDT_Key_D_DN.Size = New System.Drawing.Size(60, 21)
        Me.CS_EDT_Key_D_DN.ST = "CS_EDT_Key_D_DN"
        Me.CS_EDT_Key_D_DN.SZ = New System.Drawing.Size(100, 20)
        Me.CS_EDT_Key_D_DN.TabIndex = 0
        Me.CS_EDT_Key_D_DN.TabStop = False
        Me.CS_EDT_Key_D_DN.Tag = ""
        Me.CS_EDT_Key_D_DN.Visible = False
        '
        'CS_pic_Key_D_N
        '
        Me.CS_pic_Key_D_N._Pic = "Arrow;90"
        Me.CS_pic_Key_D_N.CT = ""
        Me.CS_pic_Key_D_N.Font = New System.Drawing.Font("Segoe UI", 12.0!, System.Drawing.FontStyle.Regular, System.Drawing.GraphicsUnit.Pixel)
        Me.CS_pic_Key_D_N.LYO = "X=2;Y=6"
        Me.CS_pic_Key_D_N.Location = New System.Drawing.Point(60, 90)
        Me.CS_pic_Key_D_N.Name = "CS_pic_Key_D_N"
        Me.CS_pic_Key_D_N.Size = New System.Drawing.Size(20, 20)
        Me.CS_pic_Key_D_N.ST = ""
        Me.CS_pic_Key_D_N.SZ = New System.Drawing.Size(20, 20)
        Me.CS_pic_Key_D_N.TabIndex = 100
        Me.CS_pic_Key_D_N.TabStop = False
        Me.CS_pic_Key_D_N.Tag = ""
        Me.CS_pic_Key_D_N.Visible = False
        '
        'CS_EDT_Key_D_NE
        '
        Me.CS_EDT_Key_D_NE.BackColor = System.Drawing.Color.White
        Me.CS_EDT_Key_D_NE.BorderStyle = System.Windows.Forms.BorderStyle.FixedSingle
        Me.CS_EDT_Key_D_NE.CT = "KEY;D_NE"
        Me.CS_EDT_Key_D_NE.Font = New System.Drawing.Font("Segoe UI", 10.0!, System.Drawing.FontStyle.Bold, System.Drawing.GraphicsUnit.Pixel)
        Me.CS_EDT_Key_D_NE.Linecount = 1
        Me.CS_EDT_Key_D_NE.LYO = "X=3;Y=7"
        Me.CS_EDT_Key_D_NE.Location = New System.Drawing.Point(80, 110)
        Me.CS_EDT_Key_D_NE.Name = "CS_EDT_Key_D_NE"
        Me.CS_EDT_Key_D_NE.OPS = ""
        Me.CS_EDT_Key_D_NE.Size = New System.Drawing.Size(60, 21)
        Me.CS_EDT_Key_D_NE.ST = "CS_EDT_Key_D_NE"
        Me.CS_EDT_Key_D_NE.SZ = New System.Drawing.Size(100, 20)
        Me.CS_EDT_Key_D_NE.TabIndex = 0
        Me.CS_EDT_Key_D_NE.TabStop = False
        Me.CS_EDT_Key_D_NE.Tag = ""
        Me.CS_EDT_Key_D_NE.Visible = False
        '
        'CS_LBL_Key_KB_EN
        '
        Me.CS_LBL_Key_KB_EN.BackColor = System.Drawing.Color.White
        Me.CS_LBL_Key_KB_EN.CT = ""
        Me.CS_LBL_Key_KB_EN.Font = New System.Drawing.Font("Segoe UI", 12.0!, System.Drawing.FontStyle.Regular, System.Drawing.GraphicsUnit.Pixel)
        Me.CS_LBL_Key_KB_EN.LYO = "X=1;Y=5;L=2"
        Me.CS_LBL_Key_KB_EN.Location = New System.Drawing.Point(0, 70)
        Me.CS_LBL_Key_KB_EN.Name = "CS_LBL_Key_KB_EN"
        Me.CS_LBL_Key_KB_EN.Size = New System.Drawing.Size(60, 20)
        Me.CS_LBL_Key_KB_EN.ST = "CS_EDT_Key_KB_EN"
        Me.CS_LBL_Key_KB_EN.SZ = New System.Drawing.Size(60, 20)
        Me.CS_LBL_Key_KB_EN.TabIndex = 100
        Me.CS_LBL_Key_KB_EN.Tag = ""
        Me.CS_LBL_Key_KB_EN.Text = "Tastatursteuerung aktivieren:"
        Me.CS_LBL_Key_KB_EN.TextAlign = System.Drawing.ContentAlignment.TopRight
        Me.CS_LBL_Key_KB_EN.Visible = False
        '
        'CS_EDT_Key_D_SW
        '
        Me.CS_EDT_Key_D_SW.BackColor = System.Drawing.Color.White
        Me.CS_EDT_Key_D_SW.BorderStyle = System.Windows.Forms.BorderStyle.FixedSingle
        Me.CS_EDT_Key_D_SW.CT = "KEY;D_SW"
        Me.CS_EDT_Key_D_SW.Font = New System.Drawing.Font("Segoe UI", 10.0!, System.Drawing.FontStyle.Bold, System.Drawing.GraphicsUnit.Pixel)
        Me.CS_EDT_Key_D_SW.Linecount = 1
        Me.CS_EDT_Key_D_SW.LYO = "X=3;Y=11"
        Me.CS_EDT_Key_D_SW.Location = New System.Drawing.Point(80, 190)
        Me.CS_EDT_Key_D_SW.Name = "CS_EDT_Key_D_SW"
        Me.CS_EDT_Key_D_SW.OPS = ""
        Me.CS_EDT_Key_D_SW.Size = New System.Drawing.Size(60, 21)
        Me.CS_EDT_Key_D_SW.ST = "CS_EDT_Key_D_SW"
        Me.CS_EDT_Key_D_SW.SZ = New System.Drawing.Size(100, 20)
        Me.CS_EDT_Key_D_SW.TabIndex = 0
        Me.CS_EDT_Key_D_SW.TabStop = False
        Me.CS_EDT_Key_D_SW.Tag = ""
        Me.CS_EDT_Key_D_SW.Visible = False
        '
        'CS_LBL_Key_S_DN
        '
        Me.CS_LBL_Key_S_DN.BackColor = System.Drawing.Color.White
        Me.CS_LBL_Key_S_DN.CT = ""
        Me.CS_LBL_Key_S_DN.Font = New System.Drawing.Font("Segoe UI", 12.0!, System.Drawing.FontStyle.Regular, System.Drawing.GraphicsUnit.Pixel)
        Me.CS_LBL_Key_S_DN.LYO = "X=1;Y=20;L=2"
        Me.CS_LBL_Key_S_DN.Location = New System.Drawing.Point(0, 360)
        Me.CS_LBL_Key_S_DN.Name = "CS_LBL_Key_S_DN"
        Me.CS_LBL_Key_S_DN.Size = New System.Drawing.Size(60, 20)
        Me.CS_LBL_Key_S_DN.ST = "CS_EDT_Key_S_DN"
        Me.CS_LBL_Key_S_DN.SZ = New System.Drawing.Size(60, 20)
        Me.CS_LBL_Key_S_DN.TabIndex = 100
        Me.CS_LBL_Key_S_DN.Tag = ""
        Me.CS_LBL_Key_S_DN.Text = "Drehzahl verringern:"
        Me.CS_LBL_Key_S_DN.TextAlign = System.Drawing.ContentAlignment.TopRight
        Me.CS_LBL_Key_S_DN.Visible = False
        '
        'CS_EDT_Key_KB_EN
        '
        Me.CS_EDT_Key_KB_EN.BackColor = System.Drawing.Color.White
        Me.CS_EDT_Key_KB_EN.BorderStyle = System.Windows.Forms.BorderStyle.FixedSingle
        Me.CS_EDT_Key_KB_EN.CT = "KEY;KB_EN"
        Me.CS_EDT_Key_KB_EN.Font = New System.Drawing.Font("Segoe UI", 10.0!, System.Drawing.FontStyle.Bold, System.Drawing.GraphicsUnit.Pixel)
        Me.CS_EDT_Key_KB_EN.Linecount = 1
        Me.CS_EDT_Key_KB_EN.LYO = "X=3;Y=5"
        Me.CS_EDT_Key_KB_EN.Location = New System.Drawing.Point(80, 70)
        Me.CS_EDT_Key_KB_EN.Name = "CS_EDT_Key_KB_EN"
        Me.CS_EDT_Key_KB_EN.OPS = ""
        Me.CS_EDT_Key_KB_EN.Size = New System.Drawing.Size(60, 21)
        Me.CS_EDT_Key_KB_EN.ST = "CS_EDT_Key_KB_EN;Hotkey_Tip"
        Me.CS_EDT_Key_KB_EN.SZ = New System.Drawing.Size(100, 20)
        Me.CS_EDT_Key_KB_EN.TabIndex = 0
        Me.CS_EDT_Key_KB_EN.TabStop = False
        Me.CS_EDT_Key_KB_EN.Tag = ""
        Me.CS_EDT_Key_KB_EN.Visible = False
        '
        'CS_LBL_Key_S_UP
        '
        Me.CS_LBL_Key_S_UP.BackColor = System.Drawing.Color.White
        Me.CS_LBL_Key_S_UP.CT = ""
        Me.CS_LBL_Key_S_UP.Font = New System.Drawing.Font("Segoe UI", 12.0!, System.Drawing.FontStyle.Regular, System.Drawing.GraphicsUnit.Pixel)
        Me.CS_LBL_Key_S_UP.LYO = "X=1;Y=19;L=2"
        Me.CS_LBL_Key_S_UP.Location = New System.Drawing.Point(0, 340)
        Me.CS_LBL_Key_S_UP.Name = "CS_LBL_Key_S_UP"
        Me.CS_LBL_Key_S_UP.Size = New System.Drawing.Size(60, 20)
        Me.CS_LBL_Key_S_UP.ST = "CS_EDT_Key_S_UP"
        Me.CS_LBL_Key_S_UP.SZ = New System.Drawing.Size(60, 20)
        Me.CS_LBL_Key_S_UP.TabIndex = 100
        Me.CS_LBL_Key_S_UP.Tag = ""
        Me.CS_LBL_Key_S_UP.Text = "Drehzahl erhöhen:"
        Me.CS_LBL_Key_S_UP.TextAlign = System.Drawing.ContentAlignment.TopRight
        Me.CS_LBL_Key_S_UP.Visible = False
        '
        'CS_EDT_Key_F_UP
        '
        Me.CS_EDT_Key_F_UP.BackColor = System.Drawing.Color.White
        Me.CS_EDT_Key_F_UP.BorderStyle = System.Windows.Forms.BorderStyle.FixedSingle
        Me.CS_EDT_Key_F_UP.CT = "KEY;F_UP"
        Me.CS_EDT_Key_F_UP.Font = New System.Drawing.Font("Segoe UI", 10.0!, System.Drawing.FontStyle.Bold, System.Drawing.GraphicsUnit.Pixel)
        Me.CS_EDT_Key_F_UP.Linecount = 1
        Me.CS_EDT_Key_F_UP.LYO = "X=3;Y=17"
        Me.CS_EDT_Key_F_UP.Location = New System.Drawing.Point(80, 300)
        Me.CS_EDT_Key_F_UP.Name = "CS_EDT_Key_F_UP"
        Me.CS_EDT_Key_F_UP.OPS = ""
        Me.CS_EDT_Key_F_UP.Size = New System.Drawing.Size(60, 21)
        Me.CS_EDT_Key_F_UP.ST = "CS_EDT_Key_F_UP"
        Me.CS_EDT_Key_F_UP.SZ = New System.Drawing.Size(100, 20)
        Me.CS_EDT_Key_F_UP.TabIndex = 0
        Me.CS_EDT_Key_F_UP.TabStop = False
        Me.CS_EDT_Key_F_UP.Tag = ""
        Me.CS_EDT_Key_F_UP.Visible = False
        '
        'CS_LBL_Key_F_DN
        '
        Me.CS_LBL_Key_F_DN.BackColor = System.Drawing.Color.White
        Me.CS_LBL_Key_F_DN.CT = ""
        Me.CS_LBL_Key_F_DN.Font = New System.Drawing.Font("Segoe UI", 12.0!, System.Drawing.FontStyle.Regular, System.Drawing.GraphicsUnit.Pixel)
        Me.CS_LBL_Key_F_DN.LYO = "X=1;Y=18;L=2"
        Me.CS_LBL_Key_F_DN.Location = New System.Drawing.Point(0, 320)
        Me.CS_LBL_Key_F_DN.Name = "CS_LBL_Key_F_DN"
        Me.CS_LBL_Key_F_DN.Size = New System.Drawing.Size(60, 20)
        Me.CS_LBL_Key_F_DN.ST = "CS_EDT_Key_F_DN"
        Me.CS_LBL_Key_F_DN.SZ = New System.Drawing.Size(60, 20)
        Me.CS_LBL_Key_F_DN.TabIndex = 100
        Me.CS_LBL_Key_F_DN.Tag = ""
        Me.CS_LBL_Key_F_DN.Text = "Vorschub verringern:"
        Me.CS_LBL_Key_F_DN.TextAlign = System.Drawing.ContentAlignment.TopRight
        Me.CS_LBL_Key_F_DN.Visible = False
        '
        'CS_EDT_Key_F_DN
        '
        Me.CS_EDT_Key_F_DN.BackColor = System.Drawing.Color.White
        Me.CS_EDT_Key_F_DN.BorderStyle = System.Windows.Forms.BorderStyle.FixedSingle
        Me.CS_EDT_Key_F_DN.CT = "KEY;F_DN"
        Me.CS_EDT_Key_F_DN.Font = New System.Drawing.Font("Segoe UI", 10.0!, System.Drawing.FontStyle.Bold, System.Drawing.GraphicsUnit.Pixel)
        Me.CS_EDT_Key_F_DN.Linecount = 1
        Me.CS_EDT_Key_F_DN.LYO = "X=3;Y=18"
        Me.CS_EDT_Key_F_DN.Location = New System.Drawing.Point(80, 320)
        Me.CS_EDT_Key_F_DN.Name = "CS_EDT_Key_F_DN"
        Me.CS_EDT_Key_F_DN.OPS = ""
        Me.CS_EDT_Key_F_DN.Size = New System.Drawing.Size(60, 21)
        Me.CS_EDT_Key_F_DN.ST = "CS_EDT_Key_F_DN"
        Me.CS_EDT_Key_F_DN.SZ = New System.Drawing.Size(100, 20)
        Me.CS_EDT_Key_F_DN.TabIndex = 0
        Me.CS_EDT_Key_F_DN.TabStop = False
        Me.CS_EDT_Key_F_DN.Tag = ""
        Me.CS_EDT_Key_F_DN.Visible = False
        '
        'CS_LBL_Key_F_UP
        '
        Me.CS_LBL_Key_F_UP.BackColor = System.Drawing.Color.White
        Me.CS_LBL_Key_F_UP.CT = ""
        Me.CS_LBL_Key_F_UP.Font = New System.Drawing.Font("Segoe UI", 12.0!, System.Drawing.FontStyle.Regular, System.Drawing.GraphicsUnit.Pixel)
        Me.CS_LBL_Key_F_UP.LYO = "X=1;Y=17;L=2"
        Me.CS_LBL_Key_F_UP.Location = New System.Drawing.Point(0, 300)
        Me.CS_LBL_Key_F_UP.Name = "CS_LBL_Key_F_UP"
        Me.CS_LBL_Key_F_UP.Size = New System.Drawing.Size(60, 20)
        Me.CS_LBL_Key_F_UP.ST = "CS_EDT_Key_F_UP"
        Me.CS_LBL_Key_F_UP.SZ = New System.Drawing.Size(60, 20)
        Me.CS_LBL_Key_F_UP.TabIndex = 100
        Me.CS_LBL_Key_F_UP.Tag = ""
        Me.CS_LBL_Key_F_UP.Text = "Vorschub erhöhen:"
        Me.CS_LBL_Key_F_UP.TextAlign = System.Drawing.ContentAlignment.TopRight
        Me.CS_LBL_Key_F_UP.Visible = False
        '
        'CS_EDT_Key_S_UP
        '
        Me.CS_EDT_Key_S_UP.BackColor = System.Drawing.Color.White
        Me.CS_EDT_Key_S_UP.BorderStyle = System.Windows.Forms.BorderStyle.FixedSingle
        Me.CS_EDT_Key_S_UP.CT = "KEY;S_UP"
        Me.CS_EDT_Key_S_UP.Font = New System.Drawing.Font("Segoe UI", 10.0!, System.Drawing.FontStyle.Bold, System.Drawing.GraphicsUnit.Pixel)
        Me.CS_EDT_Key_S_UP.Linecount = 1
        Me.CS_EDT_Key_S_UP.LYO = "X=3;Y=19"
        Me.CS_EDT_Key_S_UP.Location = New System.Drawing.Point(80, 340)
        Me.CS_EDT_Key_S_UP.Name = "CS_EDT_Key_S_UP"
        Me.CS_EDT_Key_S_UP.OPS = ""
        Me.CS_EDT_Key_S_UP.Size = New System.Drawing.Size(60, 21)
        Me.CS_EDT_Key_S_UP.ST = "CS_EDT_Key_S_UP"
        Me.CS_EDT_Key_S_UP.SZ = New System.Drawing.Size(100, 20)
        Me.CS_EDT_Key_S_UP.TabIndex = 0
        Me.CS_EDT_Key_S_UP.TabStop = False
        Me.CS_EDT_Key_S_UP.Tag = ""
        Me.CS_EDT_Key_S_UP.Visible = False
        '
        'CS_LBL_Key_D_NW
        '
        Me.CS_LBL_Key_D_NW.CT = ""
        Me.CS_LBL_Key_D_NW.Font = New System.Drawing.Font("Segoe UI", 12.0!, System.Drawing.FontStyle.Regular, System.Drawing.GraphicsUnit.Pixel)
        Me.CS_LBL_Key_D_NW.LYO = "X=1;Y=13"
        Me.CS_LBL_Key_D_NW.Location = New System.Drawing.Point(0, 230)
        Me.CS_LBL_Key_D_NW.Name = "CS_LBL_Key_D_NW"
        Me.CS_LBL_Key_D_NW.Size = New System.Drawing.Size(60, 20)
        Me.CS_LBL_Key_D_NW.ST = "CS_EDT_Key_D_NW"
        Me.CS_LBL_Key_D_NW.SZ = New System.Drawing.Size(60, 20)
        Me.CS_LBL_Key_D_NW.TabIndex = 100
        Me.CS_LBL_Key_D_NW.Tag = ""
        Me.CS_LBL_Key_D_NW.Text = "Nach hinten / links:"
        Me.CS_LBL_Key_D_NW.TextAlign = System.Drawing.ContentAlignment.TopRight
        Me.CS_LBL_Key_D_NW.Visible = False
        '
        'CS_EDT_Key_S_DN
        '
        Me.CS_EDT_Key_S_DN.BackColor = System.Drawing.Color.White
        Me.CS_EDT_Key_S_DN.BorderStyle = System.Windows.Forms.BorderStyle.FixedSingle
        Me.CS_EDT_Key_S_DN.CT = "KEY;S_DN"
        Me.CS_EDT_Key_S_DN.Font = New System.Drawing.Font("Segoe UI", 10.0!, System.Drawing.FontStyle.Bold, System.Drawing.GraphicsUnit.Pixel)
        Me.CS_EDT_Key_S_DN.Linecount = 1
        Me.CS_EDT_Key_S_DN.LYO = "X=3;Y=20"
        Me.CS_EDT_Key_S_DN.Location = New System.Drawing.Point(80, 360)
        Me.CS_EDT_Key_S_DN.Name = "CS_EDT_Key_S_DN"
        Me.CS_EDT_Key_S_DN.OPS = ""
        Me.CS_EDT_Key_S_DN.Size = New System.Drawing.Size(60, 21)
        Me.CS_EDT_Key_S_DN.ST = "CS_EDT_Key_S_DN"
        Me.CS_EDT_Key_S_DN.SZ = New System.Drawing.Size(100, 20)
        Me.CS_EDT_Key_S_DN.TabIndex = 0
        Me.CS_EDT_Key_S_DN.TabStop = False
        Me.CS_EDT_Key_S_DN.Tag = ""
        Me.CS_EDT_Key_S_DN.Visible = False
        '
        'CS_LBL_Key_D_W
        '
        Me.CS_LBL_Key_D_W.CT = ""
        Me.CS_LBL_Key_D_W.Font = New System.Drawing.Font("Segoe UI", 12.0!, System.Drawing.FontStyle.Regular, System.Drawing.GraphicsUnit.Pixel)
        Me.CS_LBL_Key_D_W.LYO = "X=1;Y=12"
        Me.CS_LBL_Key_D_W.Location = New System.Drawing.Point(0, 210)
        Me.CS_LBL_Key_D_W.Name = "CS_LBL_Key_D_W"
        Me.CS_LBL_Key_D_W.Size = New System.Drawing.Size(60, 20)
        Me.CS_LBL_Key_D_W.ST = "CS_EDT_Key_D_W"
        Me.CS_LBL_Key_D_W.SZ = New System.Drawing.Size(60, 20)
        Me.CS_LBL_Key_D_W.TabIndex = 100
        Me.CS_LBL_Key_D_W.Tag = ""
        Me.CS_LBL_Key_D_W.Text = "Nach links:"
        Me.CS_LBL_Key_D_W.TextAlign = System.Drawing.ContentAlignment.TopRight
        Me.CS_LBL_Key_D_W.Visible = False
        '
        'CS_LBL_Key_SS
        '
        Me.CS_LBL_Key_SS.BackColor = System.Drawing.Color.White
        Me.CS_LBL_Key_SS.CT = ""
        Me.CS_LBL_Key_SS.Font = New System.Drawing.Font("Segoe UI", 12.0!, System.Drawing.FontStyle.Regular, System.Drawing.GraphicsUnit.Pixel)
        Me.CS_LBL_Key_SS.LYO = "X=5;Y=6"
        Me.CS_LBL_Key_SS.Location = New System.Drawing.Point(150, 90)
        Me.CS_LBL_Key_SS.Name = "CS_LBL_Key_SS"
        Me.CS_LBL_Key_SS.Size = New System.Drawing.Size(60, 20)
        Me.CS_LBL_Key_SS.ST = "CS_EDT_Key_SS"
        Me.CS_LBL_Key_SS.SZ = New System.Drawing.Size(60, 20)
        Me.CS_LBL_Key_SS.TabIndex = 100
        Me.CS_LBL_Key_SS.Tag = ""
        Me.CS_LBL_Key_SS.Text = "Schrittweise :"
        Me.CS_LBL_Key_SS.TextAlign = System.Drawing.ContentAlignment.TopRight
        Me.CS_LBL_Key_SS.Visible = False
        '
        'CS_LBL_Key_D_SW
        '
        Me.CS_LBL_Key_D_SW.CT = ""
        Me.CS_LBL_Key_D_SW.Font = New System.Drawing.Font("Segoe UI", 12.0!, System.Drawing.FontStyle.Regular, System.Drawing.GraphicsUnit.Pixel)
        Me.CS_LBL_Key_D_SW.LYO = "X=1;Y=11"
        Me.CS_LBL_Key_D_SW.Location = New System.Drawing.Point(0, 190)
        Me.CS_LBL_Key_D_SW.Name = "CS_LBL_Key_D_SW"
        Me.CS_LBL_Key_D_SW.Size = New System.Drawing.Size(60, 20)
        Me.CS_LBL_Key_D_SW.ST = "CS_EDT_Key_D_SW"
        Me.CS_LBL_Key_D_SW.SZ = New System.Drawing.Size(60, 20)
        Me.CS_LBL_Key_D_SW.TabIndex = 100
        Me.CS_LBL_Key_D_SW.Tag = ""
        Me.CS_LBL_Key_D_SW.Text = "Nach vorne / links:"
        Me.CS_LBL_Key_D_SW.TextAlign = System.Drawing.ContentAlignment.TopRight
        Me.CS_LBL_Key_D_SW.Visible = False
        '
        'CS_LBL_Key
        '
        Me.CS_LBL_Key.BackColor = System.Drawing.Color.White
        Me.CS_LBL_Key.CT = ""
        Me.CS_LBL_Key.Font = New System.Drawing.Font("Segoe UI", 12.0!, System.Drawing.FontStyle.Regular, System.Drawing.GraphicsUnit.Pixel)
        Me.CS_LBL_Key.LYO = "X=6;Y=5"
        Me.CS_LBL_Key.Location = New System.Drawing.Point(210, 70)
        Me.CS_LBL_Key.Name = "CS_LBL_Key"
        Me.CS_LBL_Key.Size = New System.Drawing.Size(60, 20)
        Me.CS_LBL_Key.ST = "CS_LBL_Key"
        Me.CS_LBL_Key.SZ = New System.Drawing.Size(60, 20)
        Me.CS_LBL_Key.TabIndex = 100
        Me.CS_LBL_Key.Tag = ""
        Me.CS_LBL_Key.Text = "Taste:"
        Me.CS_LBL_Key.TextAlign = System.Drawing.ContentAlignment.MiddleCenter
        Me.CS_LBL_Key.Visible = False
        '
        'CS_LBL_Key_D_S
        '
        Me.CS_LBL_Key_D_S.CT = ""
        Me.CS_LBL_Key_D_S.Font = New System.Drawing.Font("Segoe UI", 12.0!, System.Drawing.FontStyle.Regular, System.Drawing.GraphicsUnit.Pixel)
        Me.CS_LBL_Key_D_S.LYO = "X=1;Y=10"
        Me.CS_LBL_Key_D_S.Location = New System.Drawing.Point(0, 170)
        Me.CS_LBL_Key_D_S.Name = "CS_LBL_Key_D_S"
        Me.CS_LBL_Key_D_S.Size = New System.Drawing.Size(60, 20)
        Me.CS_LBL_Key_D_S.ST = "CS_EDT_Key_D_S"
        Me.CS_LBL_Key_D_S.SZ = New System.Drawing.Size(60, 20)
        Me.CS_LBL_Key_D_S.TabIndex = 100
        Me.CS_LBL_Key_D_S.Tag = ""
        Me.CS_LBL_Key_D_S.Text = "Nach vorne:"
        Me.CS_LBL_Key_D_S.TextAlign = System.Drawing.ContentAlignment.TopRight
        Me.CS_LBL_Key_D_S.Visible = False
        '
        'CS_LBL_Feed
        '
        Me.CS_LBL_Feed.BackColor = System.Drawing.Color.White
        Me.CS_LBL_Feed.CT = ""
        Me.CS_LBL_Feed.Font = New System.Drawing.Font("Segoe UI", 12.0!, System.Drawing.FontStyle.Regular, System.Drawing.GraphicsUnit.Pixel)
        Me.CS_LBL_Feed.LYO = "X=7;Y=5"
        Me.CS_LBL_Feed.Location = New System.Drawing.Point(270, 70)
        Me.CS_LBL_Feed.Name = "CS_LBL_Feed"
        Me.CS_LBL_Feed.Size = New System.Drawing.Size(60, 20)
        Me.CS_LBL_Feed.ST = "CS_LBL_Feed"
        Me.CS_LBL_Feed.SZ = New System.Drawing.Size(60, 20)
        Me.CS_LBL_Feed.TabIndex = 100
        Me.CS_LBL_Feed.Tag = ""
        Me.CS_LBL_Feed.Text = "Geschw.:"
        Me.CS_LBL_Feed.TextAlign = System.Drawing.ContentAlignment.MiddleCenter
        Me.CS_LBL_Feed.Visible = False
        '
        'CS_LBL_Key_D_DN
        '
        Me.CS_LBL_Key_D_DN.CT = ""
        Me.CS_LBL_Key_D_DN.Font = New System.Drawing.Font("Segoe UI", 12.0!, System.Drawing.FontStyle.Regular, System.Drawing.GraphicsUnit.Pixel)
        Me.CS_LBL_Key_D_DN.LYO = "X=1;Y=15"
        Me.CS_LBL_Key_D_DN.Location = New System.Drawing.Point(0, 270)
        Me.CS_LBL_Key_D_DN.Name = "CS_LBL_Key_D_DN"
        Me.CS_LBL_Key_D_DN.Size = New System.Drawing.Size(60, 20)
        Me.CS_LBL_Key_D_DN.ST = "CS_EDT_Key_D_DN"
        Me.CS_LBL_Key_D_DN.SZ = New System.Drawing.Size(60, 20)
        Me.CS_LBL_Key_D_DN.TabIndex = 100
        Me.CS_LBL_Key_D_DN.Tag = ""
        Me.CS_LBL_Key_D_DN.Text = "Nach unten:"
        Me.CS_LBL_Key_D_DN.TextAlign = System.Drawing.ContentAlignment.TopRight
        Me.CS_LBL_Key_D_DN.Visible = False
        '
        'CS_LBL_Key_S_1
        '
        Me.CS_LBL_Key_S_1.BackColor = System.Drawing.Color.White
        Me.CS_LBL_Key_S_1.CT = ""
        Me.CS_LBL_Key_S_1.Font = New System.Drawing.Font("Segoe UI", 12.0!, System.Drawing.FontStyle.Regular, System.Drawing.GraphicsUnit.Pixel)
        Me.CS_LBL_Key_S_1.LYO = "X=5;Y=7"
        Me.CS_LBL_Key_S_1.Location = New System.Drawing.Point(150, 110)
        Me.CS_LBL_Key_S_1.Name = "CS_LBL_Key_S_1"
        Me.CS_LBL_Key_S_1.Size = New System.Drawing.Size(60, 20)
        Me.CS_LBL_Key_S_1.ST = "CS_EDT_Key_S_1"
        Me.CS_LBL_Key_S_1.SZ = New System.Drawing.Size(60, 20)
        Me.CS_LBL_Key_S_1.TabIndex = 100
        Me.CS_LBL_Key_S_1.Tag = ""
        Me.CS_LBL_Key_S_1.Text = "Geschwindigkeit 1:"
        Me.CS_LBL_Key_S_1.TextAlign = System.Drawing.ContentAlignment.TopRight
        Me.CS_LBL_Key_S_1.Visible = False
        '
        'CS_LBL_Key_D_UP
        '
        Me.CS_LBL_Key_D_UP.CT = ""
        Me.CS_LBL_Key_D_UP.Font = New System.Drawing.Font("Segoe UI", 12.0!, System.Drawing.FontStyle.Regular, System.Drawing.GraphicsUnit.Pixel)
        Me.CS_LBL_Key_D_UP.LYO = "X=1;Y=14"
        Me.CS_LBL_Key_D_UP.Location = New System.Drawing.Point(0, 250)
        Me.CS_LBL_Key_D_UP.Name = "CS_LBL_Key_D_UP"
        Me.CS_LBL_Key_D_UP.Size = New System.Drawing.Size(60, 20)
        Me.CS_LBL_Key_D_UP.ST = "CS_EDT_Key_D_UP"
        Me.CS_LBL_Key_D_UP.SZ = New System.Drawing.Size(60, 20)
        Me.CS_LBL_Key_D_UP.TabIndex = 100
        Me.CS_LBL_Key_D_UP.Tag = ""
        Me.CS_LBL_Key_D_UP.Text = "Nach oben:"
        Me.CS_LBL_Key_D_UP.TextAlign = System.Drawing.ContentAlignment.TopRight
        Me.CS_LBL_Key_D_UP.Visible = False
        '
        'CS_LBL_Key_S_2
        '
        Me.CS_LBL_Key_S_2.BackColor = System.Drawing.Color.White
        Me.CS_LBL_Key_S_2.CT = ""
        Me.CS_LBL_Key_S_2.Font = New System.Drawing.Font("Segoe UI", 12.0!, System.Drawing.FontStyle.Regular, System.Drawing.GraphicsUnit.Pixel)
        Me.CS_LBL_Key_S_2.LYO = "X=5;Y=8"
        Me.CS_LBL_Key_S_2.Location = New System.Drawing.Point(150, 130)
        Me.CS_LBL_Key_S_2.Name = "CS_LBL_Key_S_2"
        Me.CS_LBL_Key_S_2.Size = New System.Drawing.Size(60, 20)
        Me.CS_LBL_Key_S_2.ST = "CS_EDT_Key_S_2"
        Me.CS_LBL_Key_S_2.SZ = New System.Drawing.Size(60, 20)
        Me.CS_LBL_Key_S_2.TabIndex = 100
        Me.CS_LBL_Key_S_2.Tag = ""
        Me.CS_LBL_Key_S_2.Text = "Geschwindigkeit 2:"
        Me.CS_LBL_Key_S_2.TextAlign = System.Drawing.ContentAlignment.TopRight
        Me.CS_LBL_Key_S_2.Visible = False
        '
        'CS_LBL_Key_D_SE
        '
        Me.CS_LBL_Key_D_SE.CT = ""
        Me.CS_LBL_Key_D_SE.Font = New System.Drawing.Font("Segoe UI", 12.0!, System.Drawing.FontStyle.Regular, System.Drawing.GraphicsUnit.Pixel)
        Me.CS_LBL_Key_D_SE.LYO = "X=1;Y=9"
        Me.CS_LBL_Key_D_SE.Location = New System.Drawing.Point(0, 150)
        Me.CS_LBL_Key_D_SE.Name = "CS_LBL_Key_D_SE"
        Me.CS_LBL_Key_D_SE.Size = New System.Drawing.Size(60, 20)
        Me.CS_LBL_Key_D_SE.ST = "CS_EDT_Key_D_SE"
        Me.CS_LBL_Key_D_SE.SZ = New System.Drawing.Size(60, 20)
        Me.CS_LBL_Key_D_SE.TabIndex = 100
        Me.CS_LBL_Key_D_SE.Tag = ""
        Me.CS_LBL_Key_D_SE.Text = "Nach vorne / rechts:"
        Me.CS_LBL_Key_D_SE.TextAlign = System.Drawing.ContentAlignment.TopRight
        Me.CS_LBL_Key_D_SE.Visible = False
        '
        'CS_EDT_Key_SS
        '
        Me.CS_EDT_Key_SS.BackColor = System.Drawing.Color.White
        Me.CS_EDT_Key_SS.BorderStyle = System.Windows.Forms.BorderStyle.FixedSingle
        Me.CS_EDT_Key_SS.CT = "KEY;SS"
        Me.CS_EDT_Key_SS.Font = New System.Drawing.Font("Segoe UI", 10.0!, System.Drawing.FontStyle.Bold, System.Drawing.GraphicsUnit.Pixel)
        Me.CS_EDT_Key_SS.Linecount = 1
        Me.CS_EDT_Key_SS.LYO = "X=6;Y=6"
        Me.CS_EDT_Key_SS.Location = New System.Drawing.Point(210, 90)
        Me.CS_EDT_Key_SS.Name = "CS_EDT_Key_SS"
        Me.CS_EDT_Key_SS.OPS = ""
        Me.CS_EDT_Key_SS.Size = New System.Drawing.Size(60, 21)
        Me.CS_EDT_Key_SS.ST = "CS_EDT_Key_SS"
        Me.CS_EDT_Key_SS.SZ = New System.Drawing.Size(60, 20)
        Me.CS_EDT_Key_SS.TabIndex = 0
        Me.CS_EDT_Key_SS.TabStop = False
        Me.CS_EDT_Key_SS.Tag = ""
        Me.CS_EDT_Key_SS.Visible = False
        '
        'CS_LBL_Key_D_E
        '
        Me.CS_LBL_Key_D_E.CT = ""
        Me.CS_LBL_Key_D_E.Font = New System.Drawing.Font("Segoe UI", 12.0!, System.Drawing.FontStyle.Regular, System.Drawing.GraphicsUnit.Pixel)
        Me.CS_LBL_Key_D_E.LYO = "X=1;Y=8"
        Me.CS_LBL_Key_D_E.Location = New System.Drawing.Point(0, 130)
        Me.CS_LBL_Key_D_E.Name = "CS_LBL_Key_D_E"
        Me.CS_LBL_Key_D_E.Size = New System.Drawing.Size(60, 20)
        Me.CS_LBL_Key_D_E.ST = "CS_EDT_Key_D_E"
        Me.CS_LBL_Key_D_E.SZ = New System.Drawing.Size(60, 20)
        Me.CS_LBL_Key_D_E.TabIndex = 100
        Me.CS_LBL_Key_D_E.Tag = ""
        Me.CS_LBL_Key_D_E.Text = "Nach rechts:"
        Me.CS_LBL_Key_D_E.TextAlign = System.Drawing.ContentAlignment.TopRight
        Me.CS_LBL_Key_D_E.Visible = False
        '
        'CS_EDT_Key_S_2
        '
        Me.CS_EDT_Key_S_2.BackColor = System.Drawing.Color.White
        Me.CS_EDT_Key_S_2.BorderStyle = System.Windows.Forms.BorderStyle.FixedSingle
        Me.CS_EDT_Key_S_2.CT = "KEY;S2"
        Me.CS_EDT_Key_S_2.Font = New System.Drawing.Font("Segoe UI", 10.0!, System.Drawing.FontStyle.Bold, System.Drawing.GraphicsUnit.Pixel)
        Me.CS_EDT_Key_S_2.Linecount = 1
        Me.CS_EDT_Key_S_2.LYO = "X=6;Y=8"
        Me.CS_EDT_Key_S_2.Location = New System.Drawing.Point(210, 130)
        Me.CS_EDT_Key_S_2.Name = "CS_EDT_Key_S_2"
        Me.CS_EDT_Key_S_2.OPS = ""
        Me.CS_EDT_Key_S_2.Size = New System.Drawing.Size(60, 21)
        Me.CS_EDT_Key_S_2.ST = "CS_EDT_Key_S_2"
        Me.CS_EDT_Key_S_2.SZ = New System.Drawing.Size(60, 20)
        Me.CS_EDT_Key_S_2.TabIndex = 0
        Me.CS_EDT_Key_S_2.TabStop = False
        Me.CS_EDT_Key_S_2.Tag = ""
        Me.CS_EDT_Key_S_2.Visible = False
        '
        'CS_LBL_Key_D_NE
        '
        Me.CS_LBL_Key_D_NE.CT = ""
        Me.CS_LBL_Key_D_NE.Font = New System.Drawing.Font("Segoe UI", 12.0!, System.Drawing.FontStyle.Regular, System.Drawing.GraphicsUnit.Pixel)
        Me.CS_LBL_Key_D_NE.LYO = "X=1;Y=7"
        Me.CS_LBL_Key_D_NE.Location = New System.Drawing.Point(0, 110)
        Me.CS_LBL_Key_D_NE.Name = "CS_LBL_Key_D_NE"
        Me.CS_LBL_Key_D_NE.Size = New System.Drawing.Size(60, 20)
        Me.CS_LBL_Key_D_NE.ST = "CS_EDT_Key_D_NE"
        Me.CS_LBL_Key_D_NE.SZ = New System.Drawing.Size(60, 20)
        Me.CS_LBL_Key_D_NE.TabIndex = 100
        Me.CS_LBL_Key_D_NE.Tag = ""
        Me.CS_LBL_Key_D_NE.Text = "Nach hinten / rechts:"
        Me.CS_LBL_Key_D_NE.TextAlign = System.Drawing.ContentAlignment.TopRight
        Me.CS_LBL_Key_D_NE.Visible = False
        '
        'CS_UD_S_2
        '
        Me.CS_UD_S_2.Auto = False
        Me.CS_UD_S_2.BackColor = System.Drawing.Color.White
        Me.CS_UD_S_2.CT = ""
        Me.CS_UD_S_2.Custom_Format = ""
        Me.CS_UD_S_2.Def = 1.0R
        Me.CS_UD_S_2.Inc = -1.0R
        Me.CS_UD_S_2.LYO = "X=7;Y=8"
        Me.CS_UD_S_2.Location = New System.Drawing.Point(270, 130)
        Me.CS_UD_S_2.Margin = New System.Windows.Forms.Padding(5)
        Me.CS_UD_S_2.Max = 100.0R
        Me.CS_UD_S_2.Min = 0.1R
        Me.CS_UD_S_2.Name = "CS_UD_S_2"
        Me.CS_UD_S_2.OPS = ""
        Me.CS_UD_S_2.Size = New System.Drawing.Size(60, 20)
        Me.CS_UD_S_2.ST = "CS_UD_S_2"
        Me.CS_UD_S_2.Stellen = -1
        Me.CS_UD_S_2.Steps = True
        Me.CS_UD_S_2.SZ = New System.Drawing.Size(60, 20)
        Me.CS_UD_S_2.TabIndex = 100
        Me.CS_UD_S_2.Tag = ""
        Me.CS_UD_S_2.Unit = Unit2.Prozent
        Me.CS_UD_S_2.Visible = False
        '
        'CS_LBL_Key_D_N
        '
        Me.CS_LBL_Key_D_N.CT = ""
        Me.CS_LBL_Key_D_N.Font = New System.Drawing.Font("Segoe UI", 12.0!, System.Drawing.FontStyle.Regular, System.Drawing.GraphicsUnit.Pixel)
        Me.CS_LBL_Key_D_N.LYO = "X=1;Y=6"
        Me.CS_LBL_Key_D_N.Location = New System.Drawing.Point(0, 90)
        Me.CS_LBL_Key_D_N.Name = "CS_LBL_Key_D_N"
        Me.CS_LBL_Key_D_N.Size = New System.Drawing.Size(60, 20)
        Me.CS_LBL_Key_D_N.ST = "CS_EDT_Key_D_N"
        Me.CS_LBL_Key_D_N.SZ = New System.Drawing.Size(60, 20)
        Me.CS_LBL_Key_D_N.TabIndex = 100
        Me.CS_LBL_Key_D_N.Tag = ""
        Me.CS_LBL_Key_D_N.Text = "Nach hinten:"
        Me.CS_LBL_Key_D_N.TextAlign = System.Drawing.ContentAlignment.TopRight
        Me.CS_LBL_Key_D_N.Visible = False
        '
        'CS_UD_S_3
        '
        Me.CS_UD_S_3.Auto = False
        Me.CS_UD_S_3.BackColor = System.Drawing.Color.White
        Me.CS_UD_S_3.CT = ""
        Me.CS_UD_S_3.Custom_Format = ""
        Me.CS_UD_S_3.Def = 2.0R
        Me.CS_UD_S_3.Inc = -1.0R
        Me.CS_UD_S_3.LYO = "X=7;Y=9"
        Me.CS_UD_S_3.Location = New System.Drawing.Point(270, 150)
        Me.CS_UD_S_3.Margin = New System.Windows.Forms.Padding(5)
        Me.CS_UD_S_3.Max = 100.0R
        Me.CS_UD_S_3.Min = 0.1R
        Me.CS_UD_S_3.Name = "CS_UD_S_3"
        Me.CS_UD_S_3.OPS = ""
        Me.CS_UD_S_3.Size = New System.Drawing.Size(60, 20)
        Me.CS_UD_S_3.ST = "CS_UD_S_3"
        Me.CS_UD_S_3.Stellen = -1
        Me.CS_UD_S_3.Steps = True
        Me.CS_UD_S_3.SZ = New System.Drawing.Size(60, 20)
        Me.CS_UD_S_3.TabIndex = 100
        Me.CS_UD_S_3.Tag = ""
        Me.CS_UD_S_3.Unit = Unit2.Prozent
        Me.CS_UD_S_3.Visible = False
        '
        'CS_UD_S_5
        '
        Me.CS_UD_S_5.Auto = False
        Me.CS_UD_S_5.BackColor = System.Drawing.Color.White
        Me.CS_UD_S_5.CT = ""
        Me.CS_UD_S_5.Custom_Format = ""
        Me.CS_UD_S_5.Def = 100.0R
        Me.CS_UD_S_5.Inc = -1.0R
        Me.CS_UD_S_5.LYO = "X=7;Y=11"
        Me.CS_UD_S_5.Location = New System.Drawing.Point(270, 190)
        Me.CS_UD_S_5.Margin = New System.Windows.Forms.Padding(5)
        Me.CS_UD_S_5.Max = 100.0R
        Me.CS_UD_S_5.Min = 0.1R
        Me.CS_UD_S_5.Name = "CS_UD_S_5"
        Me.CS_UD_S_5.OPS = ""
        Me.CS_UD_S_5.Size = New System.Drawing.Size(60, 20)
        Me.CS_UD_S_5.ST = "CS_UD_S_5"
        Me.CS_UD_S_5.Stellen = -1
        Me.CS_UD_S_5.Steps = True
        Me.CS_UD_S_5.SZ = New System.Drawing.Size(60, 20)
        Me.CS_UD_S_5.TabIndex = 100
        Me.CS_UD_S_5.Tag = ""
        Me.CS_UD_S_5.Unit = Unit2.Prozent
        Me.CS_UD_S_5.Visible = False
        '
        'CS_CHK_Keyboard_ENA
        '
        Me.CS_CHK_Keyboard_ENA.BackColor = System.Drawing.Color.White
        Me.CS_CHK_Keyboard_ENA.CT = ""
        Me.CS_CHK_Keyboard_ENA.Def = False
        Me.CS_CHK_Keyboard_ENA.Font = New System.Drawing.Font("Arial", 9.0!, System.Drawing.FontStyle.Bold, System.Drawing.GraphicsUnit.Point, CType(0, Byte))
        Me.CS_CHK_Keyboard_ENA.LYO = "X=1;Y=3;L=3;Align=L"
        Me.CS_CHK_Keyboard_ENA.Location = New System.Drawing.Point(0, 40)
        Me.CS_CHK_Keyboard_ENA.Margin = New System.Windows.Forms.Padding(4)
        Me.CS_CHK_Keyboard_ENA.Name = "CS_CHK_Keyboard_ENA"
        Me.CS_CHK_Keyboard_ENA.Size = New System.Drawing.Size(60, 20)
        Me.CS_CHK_Keyboard_ENA.ST = "CS_CHK_Keyboard_ENA"
        Me.CS_CHK_Keyboard_ENA.SZ = New System.Drawing.Size(60, 20)
        Me.CS_CHK_Keyboard_ENA.TabIndex = 100
        Me.CS_CHK_Keyboard_ENA.TabStop = False
        Me.CS_CHK_Keyboard_ENA.Visible = False
        '
        'CS_UD_S_1
        '
        Me.CS_UD_S_1.Auto = False
        Me.CS_UD_S_1.BackColor = System.Drawing.Color.White
        Me.CS_UD_S_1.CT = ""
        Me.CS_UD_S_1.Custom_Format = ""
        Me.CS_UD_S_1.Def = 0.1R
        Me.CS_UD_S_1.Inc = -1.0R
        Me.CS_UD_S_1.LYO = "X=7;Y=7"
        Me.CS_UD_S_1.Location = New System.Drawing.Point(270, 110)
        Me.CS_UD_S_1.Margin = New System.Windows.Forms.Padding(5)
        Me.CS_UD_S_1.Max = 100.0R
        Me.CS_UD_S_1.Min = 0.1R
        Me.CS_UD_S_1.Name = "CS_UD_S_1"
        Me.CS_UD_S_1.OPS = ""
        Me.CS_UD_S_1.Size = New System.Drawing.Size(60, 20)
        Me.CS_UD_S_1.ST = "CS_UD_S_1"
        Me.CS_UD_S_1.Stellen = -1
        Me.CS_UD_S_1.Steps = True
        Me.CS_UD_S_1.SZ = New System.Drawing.Size(60, 20)
        Me.CS_UD_S_1.TabIndex = 100
        Me.CS_UD_S_1.Tag = ""
        Me.CS_UD_S_1.Unit = Unit2.Prozent
        Me.CS_UD_S_1.Visible = False
        '
        'CS_UD_S_4
        '
        Me.CS_UD_S_4.Auto = False
        Me.CS_UD_S_4.BackColor = System.Drawing.Color.White
        Me.CS_UD_S_4.CT = ""
        Me.CS_UD_S_4.Custom_Format = ""
        Me.CS_UD_S_4.Def = 50.0R
        Me.CS_UD_S_4.Inc = -1.0R
        Me.CS_UD_S_4.LYO = "X=7;Y=10"
        Me.CS_UD_S_4.Location = New System.Drawing.Point(270, 170)
        Me.CS_UD_S_4.Margin = New System.Windows.Forms.Padding(5)
        Me.CS_UD_S_4.Max = 100.0R
        Me.CS_UD_S_4.Min = 0.1R
        Me.CS_UD_S_4.Name = "CS_UD_S_4"
        Me.CS_UD_S_4.OPS = ""
        Me.CS_UD_S_4.Size = New System.Drawing.Size(60, 20)
        Me.CS_UD_S_4.ST = "CS_UD_S_4"
        Me.CS_UD_S_4.Stellen = -1
        Me.CS_UD_S_4.Steps = True
        Me.CS_UD_S_4.SZ = New System.Drawing.Size(60, 20)
        Me.CS_UD_S_4.TabIndex = 100
        Me.CS_UD_S_4.Tag = ""
        Me.CS_UD_S_4.Unit = Unit2.Prozent
        Me.CS_UD_S_4.Visible = False
        '
        'CS_LBL_Key_S_5
        '
        Me.CS_LBL_Key_S_5.BackColor = System.Drawing.Color.White
        Me.CS_LBL_Key_S_5.CT = ""
        Me.CS_LBL_Key_S_5.Font = New System.Drawing.Font("Segoe UI", 12.0!, System.Drawing.FontStyle.Regular, System.Drawing.GraphicsUnit.Pixel)
        Me.CS_LBL_Key_S_5.LYO = "X=5;Y=11"
        Me.CS_LBL_Key_S_5.Location = New System.Drawing.Point(150, 192)
        Me.CS_LBL_Key_S_5.Name = "CS_LBL_Key_S_5"
        Me.CS_LBL_Key_S_5.Size = New System.Drawing.Size(60, 20)
        Me.CS_LBL_Key_S_5.ST = "CS_EDT_Key_S_5"
        Me.CS_LBL_Key_S_5.SZ = New System.Drawing.Size(60, 20)
        Me.CS_LBL_Key_S_5.TabIndex = 100
        Me.CS_LBL_Key_S_5.Tag = ""
        Me.CS_LBL_Key_S_5.Text = "Geschwindigkeit 5:"
        Me.CS_LBL_Key_S_5.TextAlign = System.Drawing.ContentAlignment.TopRight
        Me.CS_LBL_Key_S_5.Visible = False
        '
        'CS_EDT_Key_S_3
        '
        Me.CS_EDT_Key_S_3.BackColor = System.Drawing.Color.White
        Me.CS_EDT_Key_S_3.BorderStyle = System.Windows.Forms.BorderStyle.FixedSingle
        Me.CS_EDT_Key_S_3.CT = "KEY;S3"
        Me.CS_EDT_Key_S_3.Font = New System.Drawing.Font("Segoe UI", 10.0!, System.Drawing.FontStyle.Bold, System.Drawing.GraphicsUnit.Pixel)
        Me.CS_EDT_Key_S_3.Linecount = 1
        Me.CS_EDT_Key_S_3.LYO = "X=6;Y=9"
        Me.CS_EDT_Key_S_3.Location = New System.Drawing.Point(210, 150)
        Me.CS_EDT_Key_S_3.Name = "CS_EDT_Key_S_3"
        Me.CS_EDT_Key_S_3.OPS = ""
        Me.CS_EDT_Key_S_3.Size = New System.Drawing.Size(60, 21)
        Me.CS_EDT_Key_S_3.ST = "CS_EDT_Key_S_3"
        Me.CS_EDT_Key_S_3.SZ = New System.Drawing.Size(60, 20)
        Me.CS_EDT_Key_S_3.TabIndex = 0
        Me.CS_EDT_Key_S_3.TabStop = False
        Me.CS_EDT_Key_S_3.Tag = ""
        Me.CS_EDT_Key_S_3.Visible = False
        '
        'CS_LBL_Key_S_4
        '
        Me.CS_LBL_Key_S_4.BackColor = System.Drawing.Color.White
        Me.CS_LBL_Key_S_4.CT = ""
        Me.CS_LBL_Key_S_4.Font = New System.Drawing.Font("Segoe UI", 12.0!, System.Drawing.FontStyle.Regular, System.Drawing.GraphicsUnit.Pixel)
        Me.CS_LBL_Key_S_4.LYO = "X=5;Y=10"
        Me.CS_LBL_Key_S_4.Location = New System.Drawing.Point(150, 170)
        Me.CS_LBL_Key_S_4.Name = "CS_LBL_Key_S_4"
        Me.CS_LBL_Key_S_4.Size = New System.Drawing.Size(60, 20)
        Me.CS_LBL_Key_S_4.ST = "CS_EDT_Key_S_4"
        Me.CS_LBL_Key_S_4.SZ = New System.Drawing.Size(60, 20)
        Me.CS_LBL_Key_S_4.TabIndex = 100
        Me.CS_LBL_Key_S_4.Tag = ""
        Me.CS_LBL_Key_S_4.Text = "Geschwindigkeit 4:"
        Me.CS_LBL_Key_S_4.TextAlign = System.Drawing.ContentAlignment.TopRight
        Me.CS_LBL_Key_S_4.Visible = False
        '
        'CS_EDT_Key_S_4
        '
        Me.CS_EDT_Key_S_4.BackColor = System.Drawing.Color.White
        Me.CS_EDT_Key_S_4.BorderStyle = System.Windows.Forms.BorderStyle.FixedSingle
        Me.CS_EDT_Key_S_4.CT = "KEY;S4"
        Me.CS_EDT_Key_S_4.Font = New System.Drawing.Font("Segoe UI", 10.0!, System.Drawing.FontStyle.Bold, System.Drawing.GraphicsUnit.Pixel)
        Me.CS_EDT_Key_S_4.Linecount = 1
        Me.CS_EDT_Key_S_4.LYO = "X=6;Y=10"
        Me.CS_EDT_Key_S_4.Location = New System.Drawing.Point(210, 170)
        Me.CS_EDT_Key_S_4.Name = "CS_EDT_Key_S_4"
        Me.CS_EDT_Key_S_4.OPS = ""
        Me.CS_EDT_Key_S_4.Size = New System.Drawing.Size(60, 21)
        Me.CS_EDT_Key_S_4.ST = "CS_EDT_Key_S_4"
        Me.CS_EDT_Key_S_4.SZ = New System.Drawing.Size(60, 20)
        Me.CS_EDT_Key_S_4.TabIndex = 0
        Me.CS_EDT_Key_S_4.TabStop = False
        Me.CS_EDT_Key_S_4.Tag = ""
        Me.CS_EDT_Key_S_4.Visible = False
        '
        'CS_LBL_Key_S_3
        '
        Me.CS_LBL_Key_S_3.BackColor = System.Drawing.Color.White
        Me.CS_LBL_Key_S_3.CT = ""
        Me.CS_LBL_Key_S_3.Font = New System.Drawing.Font("Segoe UI", 12.0!, System.Drawing.FontStyle.Regular, System.Drawing.GraphicsUnit.Pixel)
        Me.CS_LBL_Key_S_3.LYO = "X=5;Y=9"
        Me.CS_LBL_Key_S_3.Location = New System.Drawing.Point(150, 150)
        Me.CS_LBL_Key_S_3.Name = "CS_LBL_Key_S_3"
        Me.CS_LBL_Key_S_3.Size = New System.Drawing.Size(60, 20)
        Me.CS_LBL_Key_S_3.ST = "CS_EDT_Key_S_3"
        Me.CS_LBL_Key_S_3.SZ = New System.Drawing.Size(60, 20)
        Me.CS_LBL_Key_S_3.TabIndex = 100
        Me.CS_LBL_Key_S_3.Tag = ""
        Me.CS_LBL_Key_S_3.Text = "Geschwindigkeit 3:"
        Me.CS_LBL_Key_S_3.TextAlign = System.Drawing.ContentAlignment.TopRight
        Me.CS_LBL_Key_S_3.Visible = False
        '
        'CS_EDT_Key_S_5
        '
        Me.CS_EDT_Key_S_5.BackColor = System.Drawing.Color.White
        Me.CS_EDT_Key_S_5.BorderStyle = System.Windows.Forms.BorderStyle.FixedSingle
        Me.CS_EDT_Key_S_5.CT = "KEY;S5"
        Me.CS_EDT_Key_S_5.Font = New System.Drawing.Font("Segoe UI", 10.0!, System.Drawing.FontStyle.Bold, System.Drawing.GraphicsUnit.Pixel)
        Me.CS_EDT_Key_S_5.Linecount = 1
        Me.CS_EDT_Key_S_5.LYO = "X=6;Y=11"
        Me.CS_EDT_Key_S_5.Location = New System.Drawing.Point(210, 190)
        Me.CS_EDT_Key_S_5.Name = "CS_EDT_Key_S_5"
        Me.CS_EDT_Key_S_5.OPS = ""
        Me.CS_EDT_Key_S_5.Size = New System.Drawing.Size(60, 21)
        Me.CS_EDT_Key_S_5.ST = "CS_EDT_Key_S_5"
        Me.CS_EDT_Key_S_5.SZ = New System.Drawing.Size(60, 20)
        Me.CS_EDT_Key_S_5.TabIndex = 0
        Me.CS_EDT_Key_S_5.TabStop = False
        Me.CS_EDT_Key_S_5.Tag = ""
        Me.CS_EDT_Key_S_5.Visible = False
        '
        'CS_PNL_Webcam
        '
        Me.CS_PNL_Webcam.BackColor = System.Drawing.Color.White
        Me.CS_PNL_Webcam.Controls.Add(Me.CS_CHK_WC_Crosshairs)
        Me.CS_PNL_Webcam.Controls.Add(Me.CS_LBL_WC_Y)
        Me.CS_PNL_Webcam.Controls.Add(Me.CS_LBL_WC_Path)
        Me.CS_PNL_Webcam.Controls.Add(Me.CS_LBL_WC_X)
        Me.CS_PNL_Webcam.Controls.Add(Me.CS_BTN_WC_Path)
        Me.CS_PNL_Webcam.Controls.Add(Me.CS_LBL_WC_M_Bottom)
        Me.CS_PNL_Webcam.Controls.Add(Me.CS_UD_WC_M_Left)
        Me.CS_PNL_Webcam.Controls.Add(Me.CS_LBL_WC_M_Top)
        Me.CS_PNL_Webcam.Controls.Add(Me.CS_UD_WC_M_Right)
        Me.CS_PNL_Webcam.Controls.Add(Me.CS_LBL_WC_M_Right)
        Me.CS_PNL_Webcam.Controls.Add(Me.CS_UD_WC_M_Top)
        Me.CS_PNL_Webcam.Controls.Add(Me.CS_LBL_WC_M_Left)
        Me.CS_PNL_Webcam.Controls.Add(Me.CS_UD_WC_M_Bottom)
        Me.CS_PNL_Webcam.Controls.Add(Me.CS_UD_WC_X)
        Me.CS_PNL_Webcam.Controls.Add(Me.CS_CHK_WC_Align)
        Me.CS_PNL_Webcam.Controls.Add(Me.CS_UD_WC_Y)
        Me.CS_PNL_Webcam.Controls.Add(Me.CS_EDT_WC_Path)
        Me.CS_PNL_Webcam.LYO = ""
        Me.CS_PNL_Webcam.Location = New System.Drawing.Point(853, 496)
        Me.CS_PNL_Webcam.Name = "CS_PNL_Webcam"
        Me.CS_PNL_Webcam.Size = New System.Drawing.Size(120, 181)
        Me.CS_PNL_Webcam.TabIndex = 100
        Me.CS_PNL_Webcam.Visible = False
        '
        'CS_CHK_WC_Crosshairs
        '
        Me.CS_CHK_WC_Crosshairs.BackColor = System.Drawing.Color.White
        Me.CS_CHK_WC_Crosshairs.CT = ""
        Me.CS_CHK_WC_Crosshairs.Def = False
        Me.CS_CHK_WC_Crosshairs.Font = New System.Drawing.Font("Arial", 9.0!, System.Drawing.FontStyle.Bold, System.Drawing.GraphicsUnit.Point, CType(0, Byte))
        Me.CS_CHK_WC_Crosshairs.LYO = "X=1;Y=9;L=3"
        Me.CS_CHK_WC_Crosshairs.Location = New System.Drawing.Point(60, 160)
        Me.CS_CHK_WC_Crosshairs.Margin = New System.Windows.Forms.Padding(4)
        Me.CS_CHK_WC_Crosshairs.Name = "CS_CHK_WC_Crosshairs"
        Me.CS_CHK_WC_Crosshairs.Size = New System.Drawing.Size(60, 20)
        Me.CS_CHK_WC_Crosshairs.ST = "CS_CHK_WC_Crosshairs"
        Me.CS_CHK_WC_Crosshairs.SZ = New System.Drawing.Size(60, 20)
        Me.CS_CHK_WC_Crosshairs.TabIndex = 100
        Me.CS_CHK_WC_Crosshairs.TabStop = False
        Me.CS_CHK_WC_Crosshairs.Visible = False
        '
        'CS_LBL_WC_Y
        '
        Me.CS_LBL_WC_Y.CT = ""
        Me.CS_LBL_WC_Y.Font = New System.Drawing.Font("Segoe UI", 12.0!, System.Drawing.FontStyle.Regular, System.Drawing.GraphicsUnit.Pixel)
        Me.CS_LBL_WC_Y.LYO = "X=1;Y=7"
        Me.CS_LBL_WC_Y.Location = New System.Drawing.Point(0, 120)
        Me.CS_LBL_WC_Y.Name = "CS_LBL_WC_Y"
        Me.CS_LBL_WC_Y.Size = New System.Drawing.Size(60, 20)
        Me.CS_LBL_WC_Y.ST = "CS_UD_WC_Y"
        Me.CS_LBL_WC_Y.SZ = New System.Drawing.Size(60, 20)
        Me.CS_LBL_WC_Y.TabIndex = 100
        Me.CS_LBL_WC_Y.Tag = ""
        Me.CS_LBL_WC_Y.Text = "Abstand zu Fräser Y:"
        Me.CS_LBL_WC_Y.TextAlign = System.Drawing.ContentAlignment.TopRight
        Me.CS_LBL_WC_Y.Visible = False
        '
        'CS_LBL_WC_Path
        '
        Me.CS_LBL_WC_Path.CT = ""
        Me.CS_LBL_WC_Path.Font = New System.Drawing.Font("Segoe UI", 12.0!, System.Drawing.FontStyle.Regular, System.Drawing.GraphicsUnit.Pixel)
        Me.CS_LBL_WC_Path.LYO = "X=1;Y=1"
        Me.CS_LBL_WC_Path.Location = New System.Drawing.Point(0, 0)
        Me.CS_LBL_WC_Path.Name = "CS_LBL_WC_Path"
        Me.CS_LBL_WC_Path.Size = New System.Drawing.Size(60, 20)
        Me.CS_LBL_WC_Path.ST = "CS_EDT_WC_Path"
        Me.CS_LBL_WC_Path.SZ = New System.Drawing.Size(60, 20)
        Me.CS_LBL_WC_Path.TabIndex = 100
        Me.CS_LBL_WC_Path.Tag = ""
        Me.CS_LBL_WC_Path.Text = "Anzeigeprogramm:"
        Me.CS_LBL_WC_Path.TextAlign = System.Drawing.ContentAlignment.TopRight
        Me.CS_LBL_WC_Path.Visible = False
        '
        'CS_LBL_WC_X
        '
        Me.CS_LBL_WC_X.CT = ""
        Me.CS_LBL_WC_X.Font = New System.Drawing.Font("Segoe UI", 12.0!, System.Drawing.FontStyle.Regular, System.Drawing.GraphicsUnit.Pixel)
        Me.CS_LBL_WC_X.LYO = "X=1;Y=6"
        Me.CS_LBL_WC_X.Location = New System.Drawing.Point(0, 100)
        Me.CS_LBL_WC_X.Name = "CS_LBL_WC_X"
        Me.CS_LBL_WC_X.Size = New System.Drawing.Size(60, 20)
        Me.CS_LBL_WC_X.ST = "CS_UD_WC_X"
        Me.CS_LBL_WC_X.SZ = New System.Drawing.Size(60, 20)
        Me.CS_LBL_WC_X.TabIndex = 100
        Me.CS_LBL_WC_X.Tag = ""
        Me.CS_LBL_WC_X.Text = "Abstand zu Fräser X:"
        Me.CS_LBL_WC_X.TextAlign = System.Drawing.ContentAlignment.TopRight
        Me.CS_LBL_WC_X.Visible = False
        '
        'CS_BTN_WC_Path
        '
        Me.CS_BTN_WC_Path._Pic = ""
        Me.CS_BTN_WC_Path.Align = Alignment2.Center2
        Me.CS_BTN_WC_Path.CT = "CAM Path"
        Me.CS_BTN_WC_Path.Font = New System.Drawing.Font("Segoe UI", 12.0!, System.Drawing.FontStyle.Regular, System.Drawing.GraphicsUnit.Pixel)
        Me.CS_BTN_WC_Path.LYO = "X=3;Y=1;Fixed_H"
        Me.CS_BTN_WC_Path.Location = New System.Drawing.Point(100, 0)
        Me.CS_BTN_WC_Path.Name = "CS_BTN_WC_Path"
        Me.CS_BTN_WC_Path.Size = New System.Drawing.Size(20, 20)
        Me.CS_BTN_WC_Path.ST = "CS_BTN_WC_Path"
        Me.CS_BTN_WC_Path.SZ = New System.Drawing.Size(20, 20)
        Me.CS_BTN_WC_Path.TabIndex = 100
        Me.CS_BTN_WC_Path.TabStop = False
        Me.CS_BTN_WC_Path.Tag = ""
        Me.CS_BTN_WC_Path.Visible = False
        '
        'CS_LBL_WC_M_Bottom
        '
        Me.CS_LBL_WC_M_Bottom.CT = ""
        Me.CS_LBL_WC_M_Bottom.Font = New System.Drawing.Font("Segoe UI", 12.0!, System.Drawing.FontStyle.Regular, System.Drawing.GraphicsUnit.Pixel)
    End Sub

End Class
End Namespace
