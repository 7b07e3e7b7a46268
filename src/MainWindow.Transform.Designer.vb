Namespace Calleza
Partial Class mw
    Inherits System.Windows.Forms.Form

    <System.Diagnostics.DebuggerStepThrough()> _
    Private Sub InitializeComponentPart3()
        '
        'MW_UD_Grid_X
        '
        Me.MW_UD_Grid_X.Location = New System.Drawing.Point(20, 0)
        Me.MW_UD_Grid_X.LYO = "X=2;Y=1"
        Me.MW_UD_Grid_X.Margin = New System.Windows.Forms.Padding(5)
        Me.MW_UD_Grid_X.Max = 10000.0R
        Me.MW_UD_Grid_X.Min = 0R
        Me.MW_UD_Grid_X.Name = "MW_UD_Grid_X"
        Me.MW_UD_Grid_X.OPS = ""
        Me.MW_UD_Grid_X.Size = New System.Drawing.Size(80, 20)
        Me.MW_UD_Grid_X.ST = "MW_UD_Grid_X"
        Me.MW_UD_Grid_X.Stellen = -1
        Me.MW_UD_Grid_X.Steps = True
        Me.MW_UD_Grid_X.SZ = New System.Drawing.Size(80, 20)
        Me.MW_UD_Grid_X.TabIndex = 1000
        Me.MW_UD_Grid_X.TabStop = False
        Me.MW_UD_Grid_X.Tag = ""
        Me.MW_UD_Grid_X.Unit = Calleza.Unit2.Length
        Me.MW_UD_Grid_X.Visible = False
        '
        'MW_PIC_Arbeitsbereich
        '
        Me.MW_PIC_Arbeitsbereich._Pic = "Arbeitsbereich"
        Me.MW_PIC_Arbeitsbereich.CT = ""
        Me.MW_PIC_Arbeitsbereich.Font = New System.Drawing.Font("Segoe UI", 12.0!, System.Drawing.FontStyle.Regular, System.Drawing.GraphicsUnit.Pixel)
        Me.MW_PIC_Arbeitsbereich.Location = New System.Drawing.Point(0, 20)
        Me.MW_PIC_Arbeitsbereich.LYO = "X=1;Y=2"
        Me.MW_PIC_Arbeitsbereich.Name = "MW_PIC_Arbeitsbereich"
        Me.MW_PIC_Arbeitsbereich.Size = New System.Drawing.Size(20, 20)
        Me.MW_PIC_Arbeitsbereich.ST = ""
        Me.MW_PIC_Arbeitsbereich.SZ = New System.Drawing.Size(20, 20)
        Me.MW_PIC_Arbeitsbereich.TabIndex = 9
        Me.MW_PIC_Arbeitsbereich.TabStop = False
        Me.MW_PIC_Arbeitsbereich.Tag = ""
        Me.MW_PIC_Arbeitsbereich.Visible = False
        '
        'MW_UD_Grid_Y
        '
        Me.MW_UD_Grid_Y.Auto = False
        Me.MW_UD_Grid_Y.BackColor = System.Drawing.Color.LightGray
        Me.MW_UD_Grid_Y.CT = ""
        Me.MW_UD_Grid_Y.Custom_Format = ""
        Me.MW_UD_Grid_Y.Def = 0R
        Me.MW_UD_Grid_Y.Font = New System.Drawing.Font("Segoe UI", 13.0!, System.Drawing.FontStyle.Bold, System.Drawing.GraphicsUnit.Pixel)
        Me.MW_UD_Grid_Y.Inc = -1.0R
        Me.MW_UD_Grid_Y.Location = New System.Drawing.Point(100, 0)
        Me.MW_UD_Grid_Y.LYO = "X=3;Y=1"
        Me.MW_UD_Grid_Y.Margin = New System.Windows.Forms.Padding(5)
        Me.MW_UD_Grid_Y.Max = 10000.0R
        Me.MW_UD_Grid_Y.Min = 0R
        Me.MW_UD_Grid_Y.Name = "MW_UD_Grid_Y"
        Me.MW_UD_Grid_Y.OPS = ""
        Me.MW_UD_Grid_Y.Size = New System.Drawing.Size(80, 20)
        Me.MW_UD_Grid_Y.ST = "MW_UD_Grid_Y"
        Me.MW_UD_Grid_Y.Stellen = -1
        Me.MW_UD_Grid_Y.Steps = True
        Me.MW_UD_Grid_Y.SZ = New System.Drawing.Size(80, 20)
        Me.MW_UD_Grid_Y.TabIndex = 1001
        Me.MW_UD_Grid_Y.TabStop = False
        Me.MW_UD_Grid_Y.Tag = ""
        Me.MW_UD_Grid_Y.Unit = Calleza.Unit2.Length
        Me.MW_UD_Grid_Y.Visible = False
        '
        'MW_PIC_Grid
        '
        Me.MW_PIC_Grid._Pic = "Grid"
        Me.MW_PIC_Grid.CT = ""
        Me.MW_PIC_Grid.Font = New System.Drawing.Font("Segoe UI", 12.0!, System.Drawing.FontStyle.Regular, System.Drawing.GraphicsUnit.Pixel)
        Me.MW_PIC_Grid.Location = New System.Drawing.Point(0, 0)
        Me.MW_PIC_Grid.LYO = "X=1;Y=1"
        Me.MW_PIC_Grid.Name = "MW_PIC_Grid"
        Me.MW_PIC_Grid.Size = New System.Drawing.Size(20, 20)
        Me.MW_PIC_Grid.ST = ""
        Me.MW_PIC_Grid.SZ = New System.Drawing.Size(20, 20)
        Me.MW_PIC_Grid.TabIndex = 8
        Me.MW_PIC_Grid.TabStop = False
        Me.MW_PIC_Grid.Tag = ""
        Me.MW_PIC_Grid.Visible = False
        '
        'MW_UD_Arbeitsbereich_X
        '
        Me.MW_UD_Arbeitsbereich_X.Auto = False
        Me.MW_UD_Arbeitsbereich_X.BackColor = System.Drawing.Color.LightGray
        Me.MW_UD_Arbeitsbereich_X.CT = ""
        Me.MW_UD_Arbeitsbereich_X.Custom_Format = ""
        Me.MW_UD_Arbeitsbereich_X.Def = 0R
        Me.MW_UD_Arbeitsbereich_X.Font = New System.Drawing.Font("Segoe UI", 13.0!, System.Drawing.FontStyle.Bold, System.Drawing.GraphicsUnit.Pixel)
        Me.MW_UD_Arbeitsbereich_X.Inc = -1.0R
        Me.MW_UD_Arbeitsbereich_X.Location = New System.Drawing.Point(20, 19)
        Me.MW_UD_Arbeitsbereich_X.LYO = "X=2;Y=2"
        Me.MW_UD_Arbeitsbereich_X.Margin = New System.Windows.Forms.Padding(5)
        Me.MW_UD_Arbeitsbereich_X.Max = 10000.0R
        Me.MW_UD_Arbeitsbereich_X.Min = -10000.0R
        Me.MW_UD_Arbeitsbereich_X.Name = "MW_UD_Arbeitsbereich_X"
        Me.MW_UD_Arbeitsbereich_X.OPS = ""
        Me.MW_UD_Arbeitsbereich_X.Size = New System.Drawing.Size(80, 20)
        Me.MW_UD_Arbeitsbereich_X.ST = "MW_UD_Arbeitsbereich_X"
        Me.MW_UD_Arbeitsbereich_X.Stellen = -1
        Me.MW_UD_Arbeitsbereich_X.Steps = True
        Me.MW_UD_Arbeitsbereich_X.SZ = New System.Drawing.Size(80, 20)
        Me.MW_UD_Arbeitsbereich_X.TabIndex = 1100
        Me.MW_UD_Arbeitsbereich_X.TabStop = False
        Me.MW_UD_Arbeitsbereich_X.Tag = ""
        Me.MW_UD_Arbeitsbereich_X.Unit = Calleza.Unit2.Length
        Me.MW_UD_Arbeitsbereich_X.Visible = False
        '
        'MW_UD_Arbeitsbereich_Y
        '
        Me.MW_UD_Arbeitsbereich_Y.Auto = False
        Me.MW_UD_Arbeitsbereich_Y.BackColor = System.Drawing.Color.LightGray
        Me.MW_UD_Arbeitsbereich_Y.CT = ""
        Me.MW_UD_Arbeitsbereich_Y.Custom_Format = ""
        Me.MW_UD_Arbeitsbereich_Y.Def = 0R
        Me.MW_UD_Arbeitsbereich_Y.Font = New System.Drawing.Font("Segoe UI", 13.0!, System.Drawing.FontStyle.Bold, System.Drawing.GraphicsUnit.Pixel)
        Me.MW_UD_Arbeitsbereich_Y.Inc = -1.0R
        Me.MW_UD_Arbeitsbereich_Y.Location = New System.Drawing.Point(100, 20)
        Me.MW_UD_Arbeitsbereich_Y.LYO = "X=3;Y=2"
        Me.MW_UD_Arbeitsbereich_Y.Margin = New System.Windows.Forms.Padding(5)
        Me.MW_UD_Arbeitsbereich_Y.Max = 10000.0R
        Me.MW_UD_Arbeitsbereich_Y.Min = -10000.0R
        Me.MW_UD_Arbeitsbereich_Y.Name = "MW_UD_Arbeitsbereich_Y"
        Me.MW_UD_Arbeitsbereich_Y.OPS = ""
        Me.MW_UD_Arbeitsbereich_Y.Size = New System.Drawing.Size(80, 20)
        Me.MW_UD_Arbeitsbereich_Y.ST = "MW_UD_Arbeitsbereich_Y"
        Me.MW_UD_Arbeitsbereich_Y.Stellen = -1
        Me.MW_UD_Arbeitsbereich_Y.Steps = True
        Me.MW_UD_Arbeitsbereich_Y.SZ = New System.Drawing.Size(80, 20)
        Me.MW_UD_Arbeitsbereich_Y.TabIndex = 1101
        Me.MW_UD_Arbeitsbereich_Y.TabStop = False
        Me.MW_UD_Arbeitsbereich_Y.Tag = ""
        Me.MW_UD_Arbeitsbereich_Y.Unit = Calleza.Unit2.Length
        Me.MW_UD_Arbeitsbereich_Y.Visible = False
        '
        'MW_PNL_Stamp
        '
        Me.MW_PNL_Stamp.BackColor = System.Drawing.Color.LightGray
        Me.MW_PNL_Stamp.Controls.Add(Me.MW_UD_T_Stamp_Angle)
        Me.MW_PNL_Stamp.Controls.Add(Me.MW_PIC_T_Stamp_Angle)
        Me.MW_PNL_Stamp.Location = New System.Drawing.Point(280, 345)
        Me.MW_PNL_Stamp.LYO = "GRP=LO"
        Me.MW_PNL_Stamp.Name = "MW_PNL_Stamp"
        Me.MW_PNL_Stamp.Size = New System.Drawing.Size(100, 20)
        Me.MW_PNL_Stamp.TabIndex = 6
        Me.MW_PNL_Stamp.Visible = False
        '
        'MW_UD_T_Stamp_Angle
        '
        Me.MW_UD_T_Stamp_Angle.Auto = False
        Me.MW_UD_T_Stamp_Angle.BackColor = System.Drawing.Color.LightGray
        Me.MW_UD_T_Stamp_Angle.CT = "Stamp Angle"
        Me.MW_UD_T_Stamp_Angle.Custom_Format = ""
        Me.MW_UD_T_Stamp_Angle.Def = 0R
        Me.MW_UD_T_Stamp_Angle.Font = New System.Drawing.Font("Segoe UI", 13.0!, System.Drawing.FontStyle.Bold, System.Drawing.GraphicsUnit.Pixel)
        Me.MW_UD_T_Stamp_Angle.Inc = -1.0R
        Me.MW_UD_T_Stamp_Angle.Location = New System.Drawing.Point(20, 0)
        Me.MW_UD_T_Stamp_Angle.LYO = "X=2;Y=1"
        Me.MW_UD_T_Stamp_Angle.Margin = New System.Windows.Forms.Padding(5)
        Me.MW_UD_T_Stamp_Angle.Max = 360.0R
        Me.MW_UD_T_Stamp_Angle.Min = -360.0R
        Me.MW_UD_T_Stamp_Angle.Name = "MW_UD_T_Stamp_Angle"
        Me.MW_UD_T_Stamp_Angle.OPS = ""
        Me.MW_UD_T_Stamp_Angle.Size = New System.Drawing.Size(80, 20)
        Me.MW_UD_T_Stamp_Angle.ST = "MW_UD_T_Stamp_Angle"
        Me.MW_UD_T_Stamp_Angle.Stellen = 0
        Me.MW_UD_T_Stamp_Angle.Steps = True
        Me.MW_UD_T_Stamp_Angle.SZ = New System.Drawing.Size(80, 20)
        Me.MW_UD_T_Stamp_Angle.TabIndex = 0
        Me.MW_UD_T_Stamp_Angle.Tag = ""
        Me.MW_UD_T_Stamp_Angle.Unit = Calleza.Unit2.Grad
        '
        'MW_PIC_T_Stamp_Angle
        '
        Me.MW_PIC_T_Stamp_Angle._Pic = "Rotate"
        Me.MW_PIC_T_Stamp_Angle.CT = ""
        Me.MW_PIC_T_Stamp_Angle.Font = New System.Drawing.Font("Segoe UI", 12.0!, System.Drawing.FontStyle.Regular, System.Drawing.GraphicsUnit.Pixel)
        Me.MW_PIC_T_Stamp_Angle.Location = New System.Drawing.Point(0, 0)
        Me.MW_PIC_T_Stamp_Angle.LYO = "X=1;Y=1"
        Me.MW_PIC_T_Stamp_Angle.Name = "MW_PIC_T_Stamp_Angle"
        Me.MW_PIC_T_Stamp_Angle.Size = New System.Drawing.Size(20, 20)
        Me.MW_PIC_T_Stamp_Angle.ST = ""
        Me.MW_PIC_T_Stamp_Angle.SZ = New System.Drawing.Size(20, 20)
        Me.MW_PIC_T_Stamp_Angle.TabIndex = 8
        Me.MW_PIC_T_Stamp_Angle.TabStop = False
        Me.MW_PIC_T_Stamp_Angle.Tag = ""
        '
        'MW_PNL_Tile
        '
        Me.MW_PNL_Tile.BackColor = System.Drawing.Color.LightGray
        Me.MW_PNL_Tile.Controls.Add(Me.MW_UD_T_Tile_AA)
        Me.MW_PNL_Tile.Controls.Add(Me.MW_PIC_T_Tile_R)
        Me.MW_PNL_Tile.Controls.Add(Me.MW_PIC_T_Tile_Y)
        Me.MW_PNL_Tile.Controls.Add(Me.MW_PIC_T_Tile_X)
        Me.MW_PNL_Tile.Controls.Add(Me.MW_UD_T_Tile_AX)
        Me.MW_PNL_Tile.Controls.Add(Me.MW_UD_T_Tile_AY)
        Me.MW_PNL_Tile.Controls.Add(Me.MW_CHK_T_Tile_Einzeln)
        Me.MW_PNL_Tile.Controls.Add(Me.MW_BTN_T_Tile_Confirm)
        Me.MW_PNL_Tile.Controls.Add(Me.MW_UD_T_Tile_X)
        Me.MW_PNL_Tile.Controls.Add(Me.MW_UD_T_Tile_Y)
        Me.MW_PNL_Tile.Controls.Add(Me.MW_CHK_T_Tile_Group)
        Me.MW_PNL_Tile.Controls.Add(Me.MW_UD_T_Tile_A)
        Me.MW_PNL_Tile.Controls.Add(Me.MW_CHK_T_Tile_Verteilen)
        Me.MW_PNL_Tile.Location = New System.Drawing.Point(280, 205)
        Me.MW_PNL_Tile.LYO = "GRP=LO"
        Me.MW_PNL_Tile.Name = "MW_PNL_Tile"
        Me.MW_PNL_Tile.Size = New System.Drawing.Size(150, 140)
        Me.MW_PNL_Tile.TabIndex = 6
        Me.MW_PNL_Tile.Visible = False
        '
        'MW_UD_T_Tile_AA
        '
        Me.MW_UD_T_Tile_AA.Auto = False
        Me.MW_UD_T_Tile_AA.BackColor = System.Drawing.Color.LightGray
        Me.MW_UD_T_Tile_AA.CT = "AY"
        Me.MW_UD_T_Tile_AA.Custom_Format = ""
        Me.MW_UD_T_Tile_AA.Def = 2.0R
        Me.MW_UD_T_Tile_AA.Font = New System.Drawing.Font("Segoe UI", 13.0!, System.Drawing.FontStyle.Bold, System.Drawing.GraphicsUnit.Pixel)
        Me.MW_UD_T_Tile_AA.Inc = -1.0R
        Me.MW_UD_T_Tile_AA.Location = New System.Drawing.Point(20, 40)
        Me.MW_UD_T_Tile_AA.LYO = "X=2;Y=3"
        Me.MW_UD_T_Tile_AA.Margin = New System.Windows.Forms.Padding(5)
        Me.MW_UD_T_Tile_AA.Max = 100.0R
        Me.MW_UD_T_Tile_AA.Min = -100.0R
        Me.MW_UD_T_Tile_AA.Name = "MW_UD_T_Tile_AA"
        Me.MW_UD_T_Tile_AA.OPS = ""
        Me.MW_UD_T_Tile_AA.Size = New System.Drawing.Size(50, 20)
        Me.MW_UD_T_Tile_AA.ST = "MW_UD_T_Tile_AA"
        Me.MW_UD_T_Tile_AA.Stellen = -1
        Me.MW_UD_T_Tile_AA.Steps = False
        Me.MW_UD_T_Tile_AA.SZ = New System.Drawing.Size(50, 20)
        Me.MW_UD_T_Tile_AA.TabIndex = 1202
        Me.MW_UD_T_Tile_AA.TabStop = False
        Me.MW_UD_T_Tile_AA.Tag = ""
        Me.MW_UD_T_Tile_AA.Unit = Calleza.Unit2.Int_Faktor
        '
        'MW_PIC_T_Tile_R
        '
        Me.MW_PIC_T_Tile_R._Pic = "Rotate"
        Me.MW_PIC_T_Tile_R.CT = ""
        Me.MW_PIC_T_Tile_R.Font = New System.Drawing.Font("Segoe UI", 12.0!, System.Drawing.FontStyle.Regular, System.Drawing.GraphicsUnit.Pixel)
        Me.MW_PIC_T_Tile_R.Location = New System.Drawing.Point(0, 40)
        Me.MW_PIC_T_Tile_R.LYO = "X=1;Y=3"
        Me.MW_PIC_T_Tile_R.Name = "MW_PIC_T_Tile_R"
        Me.MW_PIC_T_Tile_R.Size = New System.Drawing.Size(20, 20)
        Me.MW_PIC_T_Tile_R.ST = ""
        Me.MW_PIC_T_Tile_R.SZ = New System.Drawing.Size(20, 20)
        Me.MW_PIC_T_Tile_R.TabIndex = 6
        Me.MW_PIC_T_Tile_R.TabStop = False
        Me.MW_PIC_T_Tile_R.Tag = ""
        '
        'MW_PIC_T_Tile_Y
        '
        Me.MW_PIC_T_Tile_Y._Pic = "Arrow;90"
        Me.MW_PIC_T_Tile_Y.CT = ""
        Me.MW_PIC_T_Tile_Y.Font = New System.Drawing.Font("Segoe UI", 12.0!, System.Drawing.FontStyle.Regular, System.Drawing.GraphicsUnit.Pixel)
        Me.MW_PIC_T_Tile_Y.Location = New System.Drawing.Point(0, 20)
        Me.MW_PIC_T_Tile_Y.LYO = "X=1;Y=2"
        Me.MW_PIC_T_Tile_Y.Name = "MW_PIC_T_Tile_Y"
        Me.MW_PIC_T_Tile_Y.Size = New System.Drawing.Size(20, 20)
        Me.MW_PIC_T_Tile_Y.ST = ""
        Me.MW_PIC_T_Tile_Y.SZ = New System.Drawing.Size(20, 20)
        Me.MW_PIC_T_Tile_Y.TabIndex = 5
        Me.MW_PIC_T_Tile_Y.TabStop = False
        Me.MW_PIC_T_Tile_Y.Tag = ""
        '
        'MW_PIC_T_Tile_X
        '
        Me.MW_PIC_T_Tile_X._Pic = "Arrow"
        Me.MW_PIC_T_Tile_X.CT = ""
        Me.MW_PIC_T_Tile_X.Font = New System.Drawing.Font("Segoe UI", 12.0!, System.Drawing.FontStyle.Regular, System.Drawing.GraphicsUnit.Pixel)
        Me.MW_PIC_T_Tile_X.Location = New System.Drawing.Point(0, 0)
        Me.MW_PIC_T_Tile_X.LYO = "X=1;Y=1"
        Me.MW_PIC_T_Tile_X.Name = "MW_PIC_T_Tile_X"
        Me.MW_PIC_T_Tile_X.Size = New System.Drawing.Size(20, 20)
        Me.MW_PIC_T_Tile_X.ST = ""
        Me.MW_PIC_T_Tile_X.SZ = New System.Drawing.Size(20, 20)
        Me.MW_PIC_T_Tile_X.TabIndex = 4
        Me.MW_PIC_T_Tile_X.TabStop = False
        Me.MW_PIC_T_Tile_X.Tag = ""
        '
        'MW_UD_T_Tile_AX
        '
        Me.MW_UD_T_Tile_AX.Auto = False
        Me.MW_UD_T_Tile_AX.BackColor = System.Drawing.Color.LightGray
        Me.MW_UD_T_Tile_AX.CT = "AX"
        Me.MW_UD_T_Tile_AX.Custom_Format = ""
        Me.MW_UD_T_Tile_AX.Def = 2.0R
        Me.MW_UD_T_Tile_AX.Font = New System.Drawing.Font("Segoe UI", 13.0!, System.Drawing.FontStyle.Bold, System.Drawing.GraphicsUnit.Pixel)
        Me.MW_UD_T_Tile_AX.Inc = -1.0R
        Me.MW_UD_T_Tile_AX.Location = New System.Drawing.Point(20, 0)
        Me.MW_UD_T_Tile_AX.LYO = "X=2;Y=1"
        Me.MW_UD_T_Tile_AX.Margin = New System.Windows.Forms.Padding(5)
        Me.MW_UD_T_Tile_AX.Max = 100.0R
        Me.MW_UD_T_Tile_AX.Min = -100.0R
        Me.MW_UD_T_Tile_AX.Name = "MW_UD_T_Tile_AX"
        Me.MW_UD_T_Tile_AX.OPS = ""
        Me.MW_UD_T_Tile_AX.Size = New System.Drawing.Size(50, 20)
        Me.MW_UD_T_Tile_AX.ST = "MW_UD_T_Tile_AX"
        Me.MW_UD_T_Tile_AX.Stellen = -1
        Me.MW_UD_T_Tile_AX.Steps = False
        Me.MW_UD_T_Tile_AX.SZ = New System.Drawing.Size(50, 20)
        Me.MW_UD_T_Tile_AX.TabIndex = 1200
        Me.MW_UD_T_Tile_AX.TabStop = False
        Me.MW_UD_T_Tile_AX.Tag = ""
        Me.MW_UD_T_Tile_AX.Unit = Calleza.Unit2.Int_Faktor
        '
        'MW_UD_T_Tile_AY
        '
        Me.MW_UD_T_Tile_AY.Auto = False
        Me.MW_UD_T_Tile_AY.BackColor = System.Drawing.Color.LightGray
        Me.MW_UD_T_Tile_AY.CT = "AY"
        Me.MW_UD_T_Tile_AY.Custom_Format = ""
        Me.MW_UD_T_Tile_AY.Def = 2.0R
        Me.MW_UD_T_Tile_AY.Font = New System.Drawing.Font("Segoe UI", 13.0!, System.Drawing.FontStyle.Bold, System.Drawing.GraphicsUnit.Pixel)
        Me.MW_UD_T_Tile_AY.Inc = -1.0R
        Me.MW_UD_T_Tile_AY.Location = New System.Drawing.Point(20, 20)
        Me.MW_UD_T_Tile_AY.LYO = "X=2;Y=2"
        Me.MW_UD_T_Tile_AY.Margin = New System.Windows.Forms.Padding(5)
        Me.MW_UD_T_Tile_AY.Max = 100.0R
        Me.MW_UD_T_Tile_AY.Min = -100.0R
        Me.MW_UD_T_Tile_AY.Name = "MW_UD_T_Tile_AY"
        Me.MW_UD_T_Tile_AY.OPS = ""
        Me.MW_UD_T_Tile_AY.Size = New System.Drawing.Size(50, 20)
        Me.MW_UD_T_Tile_AY.ST = "MW_UD_T_Tile_AY"
        Me.MW_UD_T_Tile_AY.Stellen = -1
        Me.MW_UD_T_Tile_AY.Steps = False
        Me.MW_UD_T_Tile_AY.SZ = New System.Drawing.Size(50, 20)
        Me.MW_UD_T_Tile_AY.TabIndex = 1201
        Me.MW_UD_T_Tile_AY.TabStop = False
        Me.MW_UD_T_Tile_AY.Tag = ""
        Me.MW_UD_T_Tile_AY.Unit = Calleza.Unit2.Int_Faktor
        '
        'MW_CHK_T_Tile_Einzeln
        '
        Me.MW_CHK_T_Tile_Einzeln.BackColor = System.Drawing.Color.LightGray
        Me.MW_CHK_T_Tile_Einzeln.CT = ""
        Me.MW_CHK_T_Tile_Einzeln.Def = False
        Me.MW_CHK_T_Tile_Einzeln.Font = New System.Drawing.Font("Segoe UI", 13.0!, System.Drawing.FontStyle.Bold, System.Drawing.GraphicsUnit.Pixel)
        Me.MW_CHK_T_Tile_Einzeln.ForeColor = System.Drawing.Color.Black
        Me.MW_CHK_T_Tile_Einzeln.Location = New System.Drawing.Point(0, 80)
        Me.MW_CHK_T_Tile_Einzeln.LYO = "X=1;Y=5;L=3"
        Me.MW_CHK_T_Tile_Einzeln.Name = "MW_CHK_T_Tile_Einzeln"
        Me.MW_CHK_T_Tile_Einzeln.Size = New System.Drawing.Size(150, 20)
        Me.MW_CHK_T_Tile_Einzeln.ST = "MW_CHK_T_Tile_Einzeln"
        Me.MW_CHK_T_Tile_Einzeln.SZ = New System.Drawing.Size(150, 20)
        Me.MW_CHK_T_Tile_Einzeln.TabIndex = 0
        Me.MW_CHK_T_Tile_Einzeln.TabStop = False
        '
        'MW_BTN_T_Tile_Confirm
        '
        Me.MW_BTN_T_Tile_Confirm._Pic = "img_yes"
        Me.MW_BTN_T_Tile_Confirm.Align = Calleza.Alignment2.Center2
        Me.MW_BTN_T_Tile_Confirm.BackColor = System.Drawing.Color.LightGray
        Me.MW_BTN_T_Tile_Confirm.CT = "T_Tile Confirm"
        Me.MW_BTN_T_Tile_Confirm.Font = New System.Drawing.Font("Segoe UI", 12.0!, System.Drawing.FontStyle.Regular, System.Drawing.GraphicsUnit.Pixel)
        Me.MW_BTN_T_Tile_Confirm.Location = New System.Drawing.Point(0, 120)
        Me.MW_BTN_T_Tile_Confirm.LYO = "X=1;Y=7;L=3"
        Me.MW_BTN_T_Tile_Confirm.Name = "MW_BTN_T_Tile_Confirm"
        Me.MW_BTN_T_Tile_Confirm.Size = New System.Drawing.Size(150, 20)
        Me.MW_BTN_T_Tile_Confirm.ST = "MW_BTN_T_Tile_Confirm"
        Me.MW_BTN_T_Tile_Confirm.SZ = New System.Drawing.Size(150, 20)
        Me.MW_BTN_T_Tile_Confirm.TabIndex = 0
        Me.MW_BTN_T_Tile_Confirm.TabStop = False
        Me.MW_BTN_T_Tile_Confirm.Tag = ""
        '
        'MW_UD_T_Tile_X
        '
        Me.MW_UD_T_Tile_X.Auto = False
        Me.MW_UD_T_Tile_X.BackColor = System.Drawing.Color.LightGray
        Me.MW_UD_T_Tile_X.CT = "X"
        Me.MW_UD_T_Tile_X.Custom_Format = ""
        Me.MW_UD_T_Tile_X.Def = 0R
        Me.MW_UD_T_Tile_X.Font = New System.Drawing.Font("Segoe UI", 13.0!, System.Drawing.FontStyle.Bold, System.Drawing.GraphicsUnit.Pixel)
        Me.MW_UD_T_Tile_X.Inc = -1.0R
        Me.MW_UD_T_Tile_X.Location = New System.Drawing.Point(70, 0)
        Me.MW_UD_T_Tile_X.LYO = "X=3;Y=1"
        Me.MW_UD_T_Tile_X.Margin = New System.Windows.Forms.Padding(5)
        Me.MW_UD_T_Tile_X.Max = 10000.0R
        Me.MW_UD_T_Tile_X.Min = -10000.0R
        Me.MW_UD_T_Tile_X.Name = "MW_UD_T_Tile_X"
        Me.MW_UD_T_Tile_X.OPS = ""
        Me.MW_UD_T_Tile_X.Size = New System.Drawing.Size(80, 20)
        Me.MW_UD_T_Tile_X.ST = "MW_UD_T_Tile_X"
        Me.MW_UD_T_Tile_X.Stellen = -1
        Me.MW_UD_T_Tile_X.Steps = False
        Me.MW_UD_T_Tile_X.SZ = New System.Drawing.Size(80, 20)
        Me.MW_UD_T_Tile_X.TabIndex = 1203
        Me.MW_UD_T_Tile_X.TabStop = False
        Me.MW_UD_T_Tile_X.Tag = ""
        Me.MW_UD_T_Tile_X.Unit = Calleza.Unit2.Length
        '
        'MW_UD_T_Tile_Y
        '
        Me.MW_UD_T_Tile_Y.Auto = False
        Me.MW_UD_T_Tile_Y.BackColor = System.Drawing.Color.LightGray
        Me.MW_UD_T_Tile_Y.CT = "Y"
        Me.MW_UD_T_Tile_Y.Custom_Format = ""
        Me.MW_UD_T_Tile_Y.Def = 0R
        Me.MW_UD_T_Tile_Y.Font = New System.Drawing.Font("Segoe UI", 13.0!, System.Drawing.FontStyle.Bold, System.Drawing.GraphicsUnit.Pixel)
        Me.MW_UD_T_Tile_Y.Inc = -1.0R
        Me.MW_UD_T_Tile_Y.Location = New System.Drawing.Point(70, 20)
        Me.MW_UD_T_Tile_Y.LYO = "X=3;Y=2"
        Me.MW_UD_T_Tile_Y.Margin = New System.Windows.Forms.Padding(5)
        Me.MW_UD_T_Tile_Y.Max = 10000.0R
        Me.MW_UD_T_Tile_Y.Min = -10000.0R
        Me.MW_UD_T_Tile_Y.Name = "MW_UD_T_Tile_Y"
        Me.MW_UD_T_Tile_Y.OPS = ""
        Me.MW_UD_T_Tile_Y.Size = New System.Drawing.Size(80, 20)
        Me.MW_UD_T_Tile_Y.ST = "MW_UD_T_Tile_Y"
        Me.MW_UD_T_Tile_Y.Stellen = -1
        Me.MW_UD_T_Tile_Y.Steps = False
        Me.MW_UD_T_Tile_Y.SZ = New System.Drawing.Size(80, 20)
        Me.MW_UD_T_Tile_Y.TabIndex = 1204
        Me.MW_UD_T_Tile_Y.TabStop = False
        Me.MW_UD_T_Tile_Y.Tag = ""
        Me.MW_UD_T_Tile_Y.Unit = Calleza.Unit2.Length
        '
        'MW_CHK_T_Tile_Group
        '
        Me.MW_CHK_T_Tile_Group.BackColor = System.Drawing.Color.LightGray
        Me.MW_CHK_T_Tile_Group.CT = "T_Tile Group"
        Me.MW_CHK_T_Tile_Group.Def = True
        Me.MW_CHK_T_Tile_Group.Font = New System.Drawing.Font("Segoe UI", 13.0!, System.Drawing.FontStyle.Bold, System.Drawing.GraphicsUnit.Pixel)
        Me.MW_CHK_T_Tile_Group.ForeColor = System.Drawing.Color.Black
        Me.MW_CHK_T_Tile_Group.Location = New System.Drawing.Point(0, 100)
        Me.MW_CHK_T_Tile_Group.LYO = "X=1;Y=6;L=3"
        Me.MW_CHK_T_Tile_Group.Name = "MW_CHK_T_Tile_Group"
        Me.MW_CHK_T_Tile_Group.Size = New System.Drawing.Size(150, 20)
        Me.MW_CHK_T_Tile_Group.ST = "MW_CHK_T_Tile_Group"
        Me.MW_CHK_T_Tile_Group.SZ = New System.Drawing.Size(150, 20)
        Me.MW_CHK_T_Tile_Group.TabIndex = 0
        Me.MW_CHK_T_Tile_Group.TabStop = False
        '
        'MW_UD_T_Tile_A
        '
        Me.MW_UD_T_Tile_A.Auto = False
        Me.MW_UD_T_Tile_A.BackColor = System.Drawing.Color.LightGray
        Me.MW_UD_T_Tile_A.CT = "R"
        Me.MW_UD_T_Tile_A.Custom_Format = ""
        Me.MW_UD_T_Tile_A.Def = 45.0R
        Me.MW_UD_T_Tile_A.Font = New System.Drawing.Font("Segoe UI", 13.0!, System.Drawing.FontStyle.Bold, System.Drawing.GraphicsUnit.Pixel)
        Me.MW_UD_T_Tile_A.Inc = -1.0R
        Me.MW_UD_T_Tile_A.Location = New System.Drawing.Point(70, 40)
        Me.MW_UD_T_Tile_A.LYO = "X=3;Y=3"
        Me.MW_UD_T_Tile_A.Margin = New System.Windows.Forms.Padding(5)
        Me.MW_UD_T_Tile_A.Max = 360.0R
        Me.MW_UD_T_Tile_A.Min = -360.0R
        Me.MW_UD_T_Tile_A.Name = "MW_UD_T_Tile_A"
        Me.MW_UD_T_Tile_A.OPS = ""
        Me.MW_UD_T_Tile_A.Size = New System.Drawing.Size(80, 20)
        Me.MW_UD_T_Tile_A.ST = "MW_UD_T_Tile_A"
        Me.MW_UD_T_Tile_A.Stellen = -1
        Me.MW_UD_T_Tile_A.Steps = False
        Me.MW_UD_T_Tile_A.SZ = New System.Drawing.Size(80, 20)
        Me.MW_UD_T_Tile_A.TabIndex = 1205
        Me.MW_UD_T_Tile_A.TabStop = False
        Me.MW_UD_T_Tile_A.Tag = ""
        Me.MW_UD_T_Tile_A.Unit = Calleza.Unit2.Grad
        '
        'MW_CHK_T_Tile_Verteilen
        '
        Me.MW_CHK_T_Tile_Verteilen.BackColor = System.Drawing.Color.LightGray
        Me.MW_CHK_T_Tile_Verteilen.CT = ""
        Me.MW_CHK_T_Tile_Verteilen.Def = False
        Me.MW_CHK_T_Tile_Verteilen.Font = New System.Drawing.Font("Segoe UI", 13.0!, System.Drawing.FontStyle.Bold, System.Drawing.GraphicsUnit.Pixel)
        Me.MW_CHK_T_Tile_Verteilen.ForeColor = System.Drawing.Color.Black
        Me.MW_CHK_T_Tile_Verteilen.Location = New System.Drawing.Point(0, 60)
        Me.MW_CHK_T_Tile_Verteilen.LYO = "X=1;Y=4;L=3"
        Me.MW_CHK_T_Tile_Verteilen.Name = "MW_CHK_T_Tile_Verteilen"
        Me.MW_CHK_T_Tile_Verteilen.Size = New System.Drawing.Size(150, 20)
        Me.MW_CHK_T_Tile_Verteilen.ST = "MW_CHK_T_Tile_Verteilen"
        Me.MW_CHK_T_Tile_Verteilen.SZ = New System.Drawing.Size(150, 20)
        Me.MW_CHK_T_Tile_Verteilen.TabIndex = 0
        Me.MW_CHK_T_Tile_Verteilen.TabStop = False
        '
        'MW_PNL_Scale
        '
        Me.MW_PNL_Scale.BackColor = System.Drawing.Color.LightGray
        Me.MW_PNL_Scale.Controls.Add(Me.MW_LBL_T_Scale_Faktor)
        Me.MW_PNL_Scale.Controls.Add(Me.MW_LBL_T_Scale_Height)
        Me.MW_PNL_Scale.Controls.Add(Me.MW_LBL_T_Scale_Width)
        Me.MW_PNL_Scale.Controls.Add(Me.MW_UD_T_Scale_Width)
        Me.MW_PNL_Scale.Controls.Add(Me.MW_UD_T_Scale_Faktor)
        Me.MW_PNL_Scale.Controls.Add(Me.MW_UD_T_Scale_Height)
        Me.MW_PNL_Scale.Location = New System.Drawing.Point(280, 145)
        Me.MW_PNL_Scale.LYO = "GRP=LO"
        Me.MW_PNL_Scale.Name = "MW_PNL_Scale"
        Me.MW_PNL_Scale.Size = New System.Drawing.Size(120, 60)
        Me.MW_PNL_Scale.TabIndex = 5
        Me.MW_PNL_Scale.Visible = False
        '
        'MW_LBL_T_Scale_Faktor
        '
        Me.MW_LBL_T_Scale_Faktor.CT = ""
        Me.MW_LBL_T_Scale_Faktor.Font = New System.Drawing.Font("Segoe UI", 12.0!, System.Drawing.FontStyle.Regular, System.Drawing.GraphicsUnit.Pixel)
        Me.MW_LBL_T_Scale_Faktor.ForeColor = System.Drawing.Color.Black
        Me.MW_LBL_T_Scale_Faktor.Location = New System.Drawing.Point(0, 40)
        Me.MW_LBL_T_Scale_Faktor.LYO = "X=1;Y=3"
        Me.MW_LBL_T_Scale_Faktor.Name = "MW_LBL_T_Scale_Faktor"
        Me.MW_LBL_T_Scale_Faktor.Size = New System.Drawing.Size(20, 20)
        Me.MW_LBL_T_Scale_Faktor.ST = "MW_UD_T_Scale_Faktor"
        Me.MW_LBL_T_Scale_Faktor.SZ = New System.Drawing.Size(20, 20)
        Me.MW_LBL_T_Scale_Faktor.TabIndex = 3
        Me.MW_LBL_T_Scale_Faktor.Tag = ""
        Me.MW_LBL_T_Scale_Faktor.Text = "Faktor:"
        Me.MW_LBL_T_Scale_Faktor.TextAlign = System.Drawing.ContentAlignment.TopRight
        '
        'MW_LBL_T_Scale_Height
        '
        Me.MW_LBL_T_Scale_Height.CT = ""
        Me.MW_LBL_T_Scale_Height.Font = New System.Drawing.Font("Segoe UI", 12.0!, System.Drawing.FontStyle.Regular, System.Drawing.GraphicsUnit.Pixel)
        Me.MW_LBL_T_Scale_Height.ForeColor = System.Drawing.Color.Black
        Me.MW_LBL_T_Scale_Height.Location = New System.Drawing.Point(0, 20)
        Me.MW_LBL_T_Scale_Height.LYO = "X=1;Y=2"
        Me.MW_LBL_T_Scale_Height.Name = "MW_LBL_T_Scale_Height"
        Me.MW_LBL_T_Scale_Height.Size = New System.Drawing.Size(20, 20)
        Me.MW_LBL_T_Scale_Height.ST = "MW_UD_T_Scale_Height"
        Me.MW_LBL_T_Scale_Height.SZ = New System.Drawing.Size(20, 20)
        Me.MW_LBL_T_Scale_Height.TabIndex = 2
        Me.MW_LBL_T_Scale_Height.Tag = ""
        Me.MW_LBL_T_Scale_Height.Text = "Höhe:"
        Me.MW_LBL_T_Scale_Height.TextAlign = System.Drawing.ContentAlignment.TopRight
        '
        'MW_LBL_T_Scale_Width
        '
        Me.MW_LBL_T_Scale_Width.CT = ""
        Me.MW_LBL_T_Scale_Width.Font = New System.Drawing.Font("Segoe UI", 12.0!, System.Drawing.FontStyle.Regular, System.Drawing.GraphicsUnit.Pixel)
        Me.MW_LBL_T_Scale_Width.ForeColor = System.Drawing.Color.Black
        Me.MW_LBL_T_Scale_Width.Location = New System.Drawing.Point(0, 0)
        Me.MW_LBL_T_Scale_Width.LYO = "X=1;Y=1"
        Me.MW_LBL_T_Scale_Width.Name = "MW_LBL_T_Scale_Width"
        Me.MW_LBL_T_Scale_Width.Size = New System.Drawing.Size(20, 20)
        Me.MW_LBL_T_Scale_Width.ST = "MW_UD_T_Scale_Width"
        Me.MW_LBL_T_Scale_Width.SZ = New System.Drawing.Size(20, 20)
        Me.MW_LBL_T_Scale_Width.TabIndex = 1
        Me.MW_LBL_T_Scale_Width.Tag = ""
        Me.MW_LBL_T_Scale_Width.Text = "Breite:"
        Me.MW_LBL_T_Scale_Width.TextAlign = System.Drawing.ContentAlignment.TopRight
        '
        'MW_UD_T_Scale_Width
        '
        Me.MW_UD_T_Scale_Width.Auto = False
        Me.MW_UD_T_Scale_Width.BackColor = System.Drawing.Color.LightGray
        Me.MW_UD_T_Scale_Width.CT = ""
        Me.MW_UD_T_Scale_Width.Custom_Format = ""
        Me.MW_UD_T_Scale_Width.Def = 0R
        Me.MW_UD_T_Scale_Width.Font = New System.Drawing.Font("Segoe UI", 13.0!, System.Drawing.FontStyle.Bold, System.Drawing.GraphicsUnit.Pixel)
        Me.MW_UD_T_Scale_Width.Inc = -1.0R
        Me.MW_UD_T_Scale_Width.Location = New System.Drawing.Point(20, 0)
        Me.MW_UD_T_Scale_Width.LYO = "X=2;Y=1"
        Me.MW_UD_T_Scale_Width.Margin = New System.Windows.Forms.Padding(5)
        Me.MW_UD_T_Scale_Width.Max = 10000.0R
        Me.MW_UD_T_Scale_Width.Min = 0.01R
        Me.MW_UD_T_Scale_Width.Name = "MW_UD_T_Scale_Width"
        Me.MW_UD_T_Scale_Width.OPS = ""
        Me.MW_UD_T_Scale_Width.Size = New System.Drawing.Size(100, 20)
        Me.MW_UD_T_Scale_Width.ST = "MW_UD_T_Scale_Width"
        Me.MW_UD_T_Scale_Width.Stellen = -1
        Me.MW_UD_T_Scale_Width.Steps = False
        Me.MW_UD_T_Scale_Width.SZ = New System.Drawing.Size(100, 20)
        Me.MW_UD_T_Scale_Width.TabIndex = 1304
        Me.MW_UD_T_Scale_Width.Tag = ""
        Me.MW_UD_T_Scale_Width.Unit = Calleza.Unit2.Length
        '
        'MW_UD_T_Scale_Faktor
        '
        Me.MW_UD_T_Scale_Faktor.Auto = False
        Me.MW_UD_T_Scale_Faktor.BackColor = System.Drawing.Color.LightGray
        Me.MW_UD_T_Scale_Faktor.CT = ""
        Me.MW_UD_T_Scale_Faktor.Custom_Format = ""
        Me.MW_UD_T_Scale_Faktor.Def = 1.0R
        Me.MW_UD_T_Scale_Faktor.Font = New System.Drawing.Font("Segoe UI", 13.0!, System.Drawing.FontStyle.Bold, System.Drawing.GraphicsUnit.Pixel)
        Me.MW_UD_T_Scale_Faktor.Inc = -1.0R
        Me.MW_UD_T_Scale_Faktor.Location = New System.Drawing.Point(20, 40)
        Me.MW_UD_T_Scale_Faktor.LYO = "X=2;Y=3"
        Me.MW_UD_T_Scale_Faktor.Margin = New System.Windows.Forms.Padding(5)
        Me.MW_UD_T_Scale_Faktor.Max = 1000.0R
        Me.MW_UD_T_Scale_Faktor.Min = 0.1R
        Me.MW_UD_T_Scale_Faktor.Name = "MW_UD_T_Scale_Faktor"
        Me.MW_UD_T_Scale_Faktor.OPS = ""
        Me.MW_UD_T_Scale_Faktor.Size = New System.Drawing.Size(100, 20)
        Me.MW_UD_T_Scale_Faktor.ST = "MW_UD_T_Scale_Faktor"
        Me.MW_UD_T_Scale_Faktor.Stellen = -1
        Me.MW_UD_T_Scale_Faktor.Steps = True
        Me.MW_UD_T_Scale_Faktor.SZ = New System.Drawing.Size(100, 20)
        Me.MW_UD_T_Scale_Faktor.TabIndex = 1306
        Me.MW_UD_T_Scale_Faktor.Tag = ""
        Me.MW_UD_T_Scale_Faktor.Unit = Calleza.Unit2.Prozent
        '
        'MW_UD_T_Scale_Height
        '
        Me.MW_UD_T_Scale_Height.Auto = False
        Me.MW_UD_T_Scale_Height.BackColor = System.Drawing.Color.LightGray
        Me.MW_UD_T_Scale_Height.CT = ""
        Me.MW_UD_T_Scale_Height.Custom_Format = ""
        Me.MW_UD_T_Scale_Height.Def = 0R
        Me.MW_UD_T_Scale_Height.Font = New System.Drawing.Font("Segoe UI", 13.0!, System.Drawing.FontStyle.Bold, System.Drawing.GraphicsUnit.Pixel)
        Me.MW_UD_T_Scale_Height.Inc = -1.0R
        Me.MW_UD_T_Scale_Height.Location = New System.Drawing.Point(20, 20)
        Me.MW_UD_T_Scale_Height.LYO = "X=2;Y=2"
        Me.MW_UD_T_Scale_Height.Margin = New System.Windows.Forms.Padding(5)
        Me.MW_UD_T_Scale_Height.Max = 10000.0R
        Me.MW_UD_T_Scale_Height.Min = 0.01R
        Me.MW_UD_T_Scale_Height.Name = "MW_UD_T_Scale_Height"
        Me.MW_UD_T_Scale_Height.OPS = ""
        Me.MW_UD_T_Scale_Height.Size = New System.Drawing.Size(100, 20)
        Me.MW_UD_T_Scale_Height.ST = "MW_UD_T_Scale_Height"
        Me.MW_UD_T_Scale_Height.Stellen = -1
        Me.MW_UD_T_Scale_Height.Steps = False
        Me.MW_UD_T_Scale_Height.SZ = New System.Drawing.Size(100, 20)
        Me.MW_UD_T_Scale_Height.TabIndex = 1305
        Me.MW_UD_T_Scale_Height.Tag = ""
        Me.MW_UD_T_Scale_Height.Unit = Calleza.Unit2.Length
        '
        'MW_BTN_AM_Drill
        '
        Me.MW_BTN_AM_Drill._Pic = "img_bohrung"
        Me.MW_BTN_AM_Drill.AccessibleDescription = ""
        Me.MW_BTN_AM_Drill.Align = Calleza.Alignment2.BC
        Me.MW_BTN_AM_Drill.BackColor = System.Drawing.Color.LightGray
        Me.MW_BTN_AM_Drill.CT = "Drill"
        Me.MW_BTN_AM_Drill.Font = New System.Drawing.Font("Segoe UI", 12.0!, System.Drawing.FontStyle.Regular, System.Drawing.GraphicsUnit.Pixel)
        Me.MW_BTN_AM_Drill.Location = New System.Drawing.Point(80, 460)
        Me.MW_BTN_AM_Drill.LYO = "GRP=LO"
        Me.MW_BTN_AM_Drill.Name = "MW_BTN_AM_Drill"
        Me.MW_BTN_AM_Drill.Size = New System.Drawing.Size(80, 60)
        Me.MW_BTN_AM_Drill.ST = "MW_BTN_AM_Drill"
        Me.MW_BTN_AM_Drill.SZ = New System.Drawing.Size(80, 60)
        Me.MW_BTN_AM_Drill.TabIndex = 0
        Me.MW_BTN_AM_Drill.TabStop = False
        Me.MW_BTN_AM_Drill.Tag = ""
        Me.MW_BTN_AM_Drill.Visible = False
        '
        'MW_BTN_AM_Thread
        '
        Me.MW_BTN_AM_Thread._Pic = "img_gewinde"
        Me.MW_BTN_AM_Thread.Align = Calleza.Alignment2.BC
        Me.MW_BTN_AM_Thread.BackColor = System.Drawing.Color.LightGray
        Me.MW_BTN_AM_Thread.CT = "Thread_IR"
        Me.MW_BTN_AM_Thread.Font = New System.Drawing.Font("Segoe UI", 12.0!, System.Drawing.FontStyle.Regular, System.Drawing.GraphicsUnit.Pixel)
        Me.MW_BTN_AM_Thread.Location = New System.Drawing.Point(80, 580)
        Me.MW_BTN_AM_Thread.LYO = "GRP=LO"
        Me.MW_BTN_AM_Thread.Name = "MW_BTN_AM_Thread"
        Me.MW_BTN_AM_Thread.Size = New System.Drawing.Size(80, 60)
        Me.MW_BTN_AM_Thread.ST = "MW_BTN_AM_Thread"
        Me.MW_BTN_AM_Thread.SZ = New System.Drawing.Size(80, 60)
        Me.MW_BTN_AM_Thread.TabIndex = 0
        Me.MW_BTN_AM_Thread.TabStop = False
        Me.MW_BTN_AM_Thread.Tag = ""
        Me.MW_BTN_AM_Thread.Visible = False
        '
        'MW_BTN_T_Tile_XY
        '
        Me.MW_BTN_T_Tile_XY._Pic = "Tile_XY"
        Me.MW_BTN_T_Tile_XY.Align = Calleza.Alignment2.Center2
        Me.MW_BTN_T_Tile_XY.BackColor = System.Drawing.Color.LightGray
        Me.MW_BTN_T_Tile_XY.CT = "Tile_XY"
        Me.MW_BTN_T_Tile_XY.Font = New System.Drawing.Font("Segoe UI", 12.0!, System.Drawing.FontStyle.Regular, System.Drawing.GraphicsUnit.Pixel)
        Me.MW_BTN_T_Tile_XY.Location = New System.Drawing.Point(160, 580)
        Me.MW_BTN_T_Tile_XY.LYO = "GRP=LO"
        Me.MW_BTN_T_Tile_XY.Name = "MW_BTN_T_Tile_XY"
        Me.MW_BTN_T_Tile_XY.Size = New System.Drawing.Size(60, 60)
        Me.MW_BTN_T_Tile_XY.ST = "MW_BTN_T_Tile_XY"
        Me.MW_BTN_T_Tile_XY.SZ = New System.Drawing.Size(60, 60)
        Me.MW_BTN_T_Tile_XY.TabIndex = 0
        Me.MW_BTN_T_Tile_XY.TabStop = False
        Me.MW_BTN_T_Tile_XY.Tag = ""
        Me.MW_BTN_T_Tile_XY.Visible = False
        '
        'MW_BTN_AM_Grp_T_Selektieren
        '
        Me.MW_BTN_AM_Grp_T_Selektieren._Pic = "Cursor"
        Me.MW_BTN_AM_Grp_T_Selektieren.Align = Calleza.Alignment2.BC
        Me.MW_BTN_AM_Grp_T_Selektieren.BackColor = System.Drawing.Color.LightGray
        Me.MW_BTN_AM_Grp_T_Selektieren.CT = "Selektieren"
        Me.MW_BTN_AM_Grp_T_Selektieren.Font = New System.Drawing.Font("Segoe UI", 12.0!, System.Drawing.FontStyle.Regular, System.Drawing.GraphicsUnit.Pixel)
        Me.MW_BTN_AM_Grp_T_Selektieren.Location = New System.Drawing.Point(0, 40)
        Me.MW_BTN_AM_Grp_T_Selektieren.LYO = "GRP=LO"
        Me.MW_BTN_AM_Grp_T_Selektieren.Name = "MW_BTN_AM_Grp_T_Selektieren"
        Me.MW_BTN_AM_Grp_T_Selektieren.Size = New System.Drawing.Size(80, 60)
        Me.MW_BTN_AM_Grp_T_Selektieren.ST = "MW_BTN_AM_Grp_T_Selektieren"
        Me.MW_BTN_AM_Grp_T_Selektieren.SZ = New System.Drawing.Size(80, 60)
        Me.MW_BTN_AM_Grp_T_Selektieren.TabIndex = 0
        Me.MW_BTN_AM_Grp_T_Selektieren.TabStop = False
        Me.MW_BTN_AM_Grp_T_Selektieren.Tag = ""
        Me.MW_BTN_AM_Grp_T_Selektieren.Visible = False
        '
        'MW_BTN_AM_Circular_Pocket
        '
        Me.MW_BTN_AM_Circular_Pocket._Pic = "img_kreistasche"
        Me.MW_BTN_AM_Circular_Pocket.Align = Calleza.Alignment2.BC
        Me.MW_BTN_AM_Circular_Pocket.BackColor = System.Drawing.Color.LightGray
        Me.MW_BTN_AM_Circular_Pocket.CT = "Circular_Pocket"
        Me.MW_BTN_AM_Circular_Pocket.Font = New System.Drawing.Font("Segoe UI", 12.0!, System.Drawing.FontStyle.Regular, System.Drawing.GraphicsUnit.Pixel)
        Me.MW_BTN_AM_Circular_Pocket.Location = New System.Drawing.Point(80, 520)
        Me.MW_BTN_AM_Circular_Pocket.LYO = "GRP=LO"
        Me.MW_BTN_AM_Circular_Pocket.Name = "MW_BTN_AM_Circular_Pocket"
        Me.MW_BTN_AM_Circular_Pocket.Size = New System.Drawing.Size(80, 60)
        Me.MW_BTN_AM_Circular_Pocket.ST = "MW_BTN_AM_Circular_Pocket"
        Me.MW_BTN_AM_Circular_Pocket.SZ = New System.Drawing.Size(80, 60)
        Me.MW_BTN_AM_Circular_Pocket.TabIndex = 0
        Me.MW_BTN_AM_Circular_Pocket.TabStop = False
        Me.MW_BTN_AM_Circular_Pocket.Tag = ""
        Me.MW_BTN_AM_Circular_Pocket.Visible = False
        '
        'MW_BTN_AM_Carve
        '
        Me.MW_BTN_AM_Carve._Pic = "Carve"
        Me.MW_BTN_AM_Carve.Align = Calleza.Alignment2.BC
        Me.MW_BTN_AM_Carve.BackColor = System.Drawing.Color.LightGray
        Me.MW_BTN_AM_Carve.CT = "Carve"
        Me.MW_BTN_AM_Carve.Font = New System.Drawing.Font("Segoe UI", 12.0!, System.Drawing.FontStyle.Regular, System.Drawing.GraphicsUnit.Pixel)
        Me.MW_BTN_AM_Carve.Location = New System.Drawing.Point(0, 280)
        Me.MW_BTN_AM_Carve.LYO = "GRP=LO"
        Me.MW_BTN_AM_Carve.Name = "MW_BTN_AM_Carve"
        Me.MW_BTN_AM_Carve.Size = New System.Drawing.Size(80, 60)
        Me.MW_BTN_AM_Carve.ST = "MW_BTN_AM_Carve"
        Me.MW_BTN_AM_Carve.SZ = New System.Drawing.Size(80, 60)
        Me.MW_BTN_AM_Carve.TabIndex = 0
        Me.MW_BTN_AM_Carve.TabStop = False
        Me.MW_BTN_AM_Carve.Tag = ""
        Me.MW_BTN_AM_Carve.Visible = False
        '
        'MW_BTN_AM_Grp_Drill
        '
        Me.MW_BTN_AM_Grp_Drill._Pic = "Bohrung"
        Me.MW_BTN_AM_Grp_Drill.AccessibleDescription = ""
        Me.MW_BTN_AM_Grp_Drill.Align = Calleza.Alignment2.BC
        Me.MW_BTN_AM_Grp_Drill.BackColor = System.Drawing.Color.LightGray
        Me.MW_BTN_AM_Grp_Drill.CT = "Drill"
        Me.MW_BTN_AM_Grp_Drill.Font = New System.Drawing.Font("Segoe UI", 12.0!, System.Drawing.FontStyle.Regular, System.Drawing.GraphicsUnit.Pixel)
        Me.MW_BTN_AM_Grp_Drill.Location = New System.Drawing.Point(0, 340)
        Me.MW_BTN_AM_Grp_Drill.LYO = "GRP=LO"
        Me.MW_BTN_AM_Grp_Drill.Name = "MW_BTN_AM_Grp_Drill"
        Me.MW_BTN_AM_Grp_Drill.Size = New System.Drawing.Size(80, 60)
        Me.MW_BTN_AM_Grp_Drill.ST = "MW_BTN_AM_Grp_Drill"
        Me.MW_BTN_AM_Grp_Drill.SZ = New System.Drawing.Size(80, 60)
        Me.MW_BTN_AM_Grp_Drill.TabIndex = 0
        Me.MW_BTN_AM_Grp_Drill.TabStop = False
        Me.MW_BTN_AM_Grp_Drill.Tag = ""
        Me.MW_BTN_AM_Grp_Drill.Visible = False
        '
        'MW_PNL_Move
        '
        Me.MW_PNL_Move.BackColor = System.Drawing.Color.LightGray
        Me.MW_PNL_Move.Controls.Add(Me.MW_CHK_T_Grid_Align)
        Me.MW_PNL_Move.Controls.Add(Me.MW_pic_T_Move_A)
        Me.MW_PNL_Move.Controls.Add(Me.MW_pic_T_Move_Y)
        Me.MW_PNL_Move.Controls.Add(Me.MW_pic_T_Move_X)
        Me.MW_PNL_Move.Controls.Add(Me.MW_UD_T_Move_X)
        Me.MW_PNL_Move.Controls.Add(Me.MW_UD_T_Move_Y)
        Me.MW_PNL_Move.Controls.Add(Me.MW_UD_T_Move_A)
        Me.MW_PNL_Move.Location = New System.Drawing.Point(280, 60)
        Me.MW_PNL_Move.LYO = "GRP=LO"
        Me.MW_PNL_Move.Name = "MW_PNL_Move"
        Me.MW_PNL_Move.Size = New System.Drawing.Size(120, 80)
        Me.MW_PNL_Move.TabIndex = 4
        Me.MW_PNL_Move.Visible = False
        '
        'MW_CHK_T_Grid_Align
        '
        Me.MW_CHK_T_Grid_Align.BackColor = System.Drawing.Color.LightGray
        Me.MW_CHK_T_Grid_Align.CT = ""
        Me.MW_CHK_T_Grid_Align.Def = True
        Me.MW_CHK_T_Grid_Align.Font = New System.Drawing.Font("Segoe UI", 13.0!, System.Drawing.FontStyle.Bold, System.Drawing.GraphicsUnit.Pixel)
        Me.MW_CHK_T_Grid_Align.ForeColor = System.Drawing.Color.Black
        Me.MW_CHK_T_Grid_Align.Location = New System.Drawing.Point(0, 60)
        Me.MW_CHK_T_Grid_Align.LYO = "X=1;Y=4;L=2"
        Me.MW_CHK_T_Grid_Align.Name = "MW_CHK_T_Grid_Align"
        Me.MW_CHK_T_Grid_Align.Size = New System.Drawing.Size(120, 20)
        Me.MW_CHK_T_Grid_Align.ST = "MW_CHK_T_Grid_Align"
        Me.MW_CHK_T_Grid_Align.SZ = New System.Drawing.Size(150, 20)
        Me.MW_CHK_T_Grid_Align.TabIndex = 1303
        Me.MW_CHK_T_Grid_Align.TabStop = False
        '
        'MW_pic_T_Move_A
        '
        Me.MW_pic_T_Move_A._Pic = "Rotate"
        Me.MW_pic_T_Move_A.CT = ""
        Me.MW_pic_T_Move_A.Font = New System.Drawing.Font("Segoe UI", 12.0!, System.Drawing.FontStyle.Regular, System.Drawing.GraphicsUnit.Pixel)
        Me.MW_pic_T_Move_A.Location = New System.Drawing.Point(0, 40)
        Me.MW_pic_T_Move_A.LYO = "X=1;Y=3"
        Me.MW_pic_T_Move_A.Name = "MW_pic_T_Move_A"
        Me.MW_pic_T_Move_A.Size = New System.Drawing.Size(20, 20)
        Me.MW_pic_T_Move_A.ST = "MW_UD_T_Move_A"
        Me.MW_pic_T_Move_A.SZ = New System.Drawing.Size(20, 20)
        Me.MW_pic_T_Move_A.TabIndex = 3
        Me.MW_pic_T_Move_A.TabStop = False
        Me.MW_pic_T_Move_A.Tag = ""
        '
        'MW_pic_T_Move_Y
        '
        Me.MW_pic_T_Move_Y._Pic = "Arrow;90"
        Me.MW_pic_T_Move_Y.CT = ""
        Me.MW_pic_T_Move_Y.Font = New System.Drawing.Font("Segoe UI", 12.0!, System.Drawing.FontStyle.Regular, System.Drawing.GraphicsUnit.Pixel)
        Me.MW_pic_T_Move_Y.Location = New System.Drawing.Point(0, 20)
        Me.MW_pic_T_Move_Y.LYO = "X=1;Y=2"
        Me.MW_pic_T_Move_Y.Name = "MW_pic_T_Move_Y"
        Me.MW_pic_T_Move_Y.Size = New System.Drawing.Size(20, 20)
        Me.MW_pic_T_Move_Y.ST = "MW_UD_T_Move_Y"
        Me.MW_pic_T_Move_Y.SZ = New System.Drawing.Size(20, 20)
        Me.MW_pic_T_Move_Y.TabIndex = 2
        Me.MW_pic_T_Move_Y.TabStop = False
        Me.MW_pic_T_Move_Y.Tag = ""
        '
        'MW_pic_T_Move_X
        '
        Me.MW_pic_T_Move_X._Pic = "Arrow"
        Me.MW_pic_T_Move_X.CT = ""
        Me.MW_pic_T_Move_X.Font = New System.Drawing.Font("Segoe UI", 12.0!, System.Drawing.FontStyle.Regular, System.Drawing.GraphicsUnit.Pixel)
        Me.MW_pic_T_Move_X.Location = New System.Drawing.Point(0, 0)
        Me.MW_pic_T_Move_X.LYO = "X=1;Y=1"
        Me.MW_pic_T_Move_X.Name = "MW_pic_T_Move_X"
        Me.MW_pic_T_Move_X.Size = New System.Drawing.Size(20, 20)
        Me.MW_pic_T_Move_X.ST = "MW_UD_T_Move_X"
        Me.MW_pic_T_Move_X.SZ = New System.Drawing.Size(20, 20)
        Me.MW_pic_T_Move_X.TabIndex = 1
        Me.MW_pic_T_Move_X.TabStop = False
        Me.MW_pic_T_Move_X.Tag = ""
        '
        'MW_UD_T_Move_X
        '
        Me.MW_UD_T_Move_X.Auto = False
        Me.MW_UD_T_Move_X.BackColor = System.Drawing.Color.LightGray
        Me.MW_UD_T_Move_X.CT = "T_Move_X"
        Me.MW_UD_T_Move_X.Custom_Format = ""
        Me.MW_UD_T_Move_X.Def = 0R
        Me.MW_UD_T_Move_X.Font = New System.Drawing.Font("Segoe UI", 13.0!, System.Drawing.FontStyle.Bold, System.Drawing.GraphicsUnit.Pixel)
        Me.MW_UD_T_Move_X.Inc = -1.0R
        Me.MW_UD_T_Move_X.Location = New System.Drawing.Point(20, 0)
        Me.MW_UD_T_Move_X.LYO = "X=2;Y=1"
        Me.MW_UD_T_Move_X.Margin = New System.Windows.Forms.Padding(5)
        Me.MW_UD_T_Move_X.Max = 10000.0R
        Me.MW_UD_T_Move_X.Min = -10000.0R
        Me.MW_UD_T_Move_X.Name = "MW_UD_T_Move_X"
        Me.MW_UD_T_Move_X.OPS = ""
        Me.MW_UD_T_Move_X.Size = New System.Drawing.Size(100, 20)
        Me.MW_UD_T_Move_X.ST = "MW_UD_T_Move_X"
        Me.MW_UD_T_Move_X.Stellen = -1
        Me.MW_UD_T_Move_X.Steps = False
        Me.MW_UD_T_Move_X.SZ = New System.Drawing.Size(100, 20)
        Me.MW_UD_T_Move_X.TabIndex = 1300
        Me.MW_UD_T_Move_X.Tag = ""
        Me.MW_UD_T_Move_X.Unit = Calleza.Unit2.Length
        '
        'MW_UD_T_Move_Y
        '
        Me.MW_UD_T_Move_Y.Auto = False
        Me.MW_UD_T_Move_Y.BackColor = System.Drawing.Color.LightGray
        Me.MW_UD_T_Move_Y.CT = "T_Move_Y"
        Me.MW_UD_T_Move_Y.Custom_Format = ""
        Me.MW_UD_T_Move_Y.Def = 0R
        Me.MW_UD_T_Move_Y.Font = New System.Drawing.Font("Segoe UI", 13.0!, System.Drawing.FontStyle.Bold, System.Drawing.GraphicsUnit.Pixel)
        Me.MW_UD_T_Move_Y.Inc = -1.0R
        Me.MW_UD_T_Move_Y.Location = New System.Drawing.Point(20, 20)
        Me.MW_UD_T_Move_Y.LYO = "X=2;Y=2"
        Me.MW_UD_T_Move_Y.Margin = New System.Windows.Forms.Padding(5)
        Me.MW_UD_T_Move_Y.Max = 10000.0R
        Me.MW_UD_T_Move_Y.Min = -10000.0R
        Me.MW_UD_T_Move_Y.Name = "MW_UD_T_Move_Y"
        Me.MW_UD_T_Move_Y.OPS = ""
        Me.MW_UD_T_Move_Y.Size = New System.Drawing.Size(100, 20)
        Me.MW_UD_T_Move_Y.ST = "MW_UD_T_Move_Y"
        Me.MW_UD_T_Move_Y.Stellen = -1
        Me.MW_UD_T_Move_Y.Steps = False
        Me.MW_UD_T_Move_Y.SZ = New System.Drawing.Size(100, 20)
        Me.MW_UD_T_Move_Y.TabIndex = 1301
        Me.MW_UD_T_Move_Y.Tag = ""
        Me.MW_UD_T_Move_Y.Unit = Calleza.Unit2.Length
        '
        'MW_UD_T_Move_A
        '
        Me.MW_UD_T_Move_A.Auto = False
        Me.MW_UD_T_Move_A.BackColor = System.Drawing.Color.LightGray
        Me.MW_UD_T_Move_A.CT = "T_Move_A"
        Me.MW_UD_T_Move_A.Custom_Format = ""
        Me.MW_UD_T_Move_A.Def = 0R
        Me.MW_UD_T_Move_A.Font = New System.Drawing.Font("Segoe UI", 13.0!, System.Drawing.FontStyle.Bold, System.Drawing.GraphicsUnit.Pixel)
        Me.MW_UD_T_Move_A.Inc = -1.0R
        Me.MW_UD_T_Move_A.Location = New System.Drawing.Point(20, 40)
        Me.MW_UD_T_Move_A.LYO = "X=2;Y=3"
        Me.MW_UD_T_Move_A.Margin = New System.Windows.Forms.Padding(5)
        Me.MW_UD_T_Move_A.Max = 360.0R
        Me.MW_UD_T_Move_A.Min = -360.0R
        Me.MW_UD_T_Move_A.Name = "MW_UD_T_Move_A"
        Me.MW_UD_T_Move_A.OPS = ""
        Me.MW_UD_T_Move_A.Size = New System.Drawing.Size(100, 20)
        Me.MW_UD_T_Move_A.ST = "MW_UD_T_Move_A"
        Me.MW_UD_T_Move_A.Stellen = -1
        Me.MW_UD_T_Move_A.Steps = True
        Me.MW_UD_T_Move_A.SZ = New System.Drawing.Size(100, 20)
        Me.MW_UD_T_Move_A.TabIndex = 1302
        Me.MW_UD_T_Move_A.Tag = ""
        Me.MW_UD_T_Move_A.Unit = Calleza.Unit2.Grad
        '
        'MW_BTN_T_Tile_R
        '
        Me.MW_BTN_T_Tile_R._Pic = "Tile_R"
        Me.MW_BTN_T_Tile_R.Align = Calleza.Alignment2.Center2
        Me.MW_BTN_T_Tile_R.BackColor = System.Drawing.Color.LightGray
        Me.MW_BTN_T_Tile_R.CT = "Tile_R"
        Me.MW_BTN_T_Tile_R.Font = New System.Drawing.Font("Segoe UI", 12.0!, System.Drawing.FontStyle.Regular, System.Drawing.GraphicsUnit.Pixel)
        Me.MW_BTN_T_Tile_R.Location = New System.Drawing.Point(160, 640)
        Me.MW_BTN_T_Tile_R.LYO = "GRP=LO"
        Me.MW_BTN_T_Tile_R.Name = "MW_BTN_T_Tile_R"
        Me.MW_BTN_T_Tile_R.Size = New System.Drawing.Size(60, 60)
        Me.MW_BTN_T_Tile_R.ST = "MW_BTN_T_Tile_R"
        Me.MW_BTN_T_Tile_R.SZ = New System.Drawing.Size(60, 60)
        Me.MW_BTN_T_Tile_R.TabIndex = 0
        Me.MW_BTN_T_Tile_R.TabStop = False
        Me.MW_BTN_T_Tile_R.Tag = ""
        Me.MW_BTN_T_Tile_R.Visible = False
        '
        'MW_BTN_Preview
        '
        Me.MW_BTN_Preview._Pic = "Lupe"
        Me.MW_BTN_Preview.Align = Calleza.Alignment2.BC
        Me.MW_BTN_Preview.BackColor = System.Drawing.Color.LightGray
        Me.MW_BTN_Preview.CT = "Preview"
        Me.MW_BTN_Preview.Font = New System.Drawing.Font("Segoe UI", 12.0!, System.Drawing.FontStyle.Regular, System.Drawing.GraphicsUnit.Pixel)
        Me.MW_BTN_Preview.Location = New System.Drawing.Point(0, 520)
        Me.MW_BTN_Preview.LYO = "GRP=LO"
        Me.MW_BTN_Preview.Name = "MW_BTN_Preview"
        Me.MW_BTN_Preview.Size = New System.Drawing.Size(80, 60)
        Me.MW_BTN_Preview.ST = "MW_BTN_Preview"
        Me.MW_BTN_Preview.SZ = New System.Drawing.Size(80, 60)
        Me.MW_BTN_Preview.TabIndex = 0
        Me.MW_BTN_Preview.TabStop = False
        Me.MW_BTN_Preview.Tag = ""
        Me.MW_BTN_Preview.Visible = False
        '
        'MW_BTN_AM_Zero
        '
        Me.MW_BTN_AM_Zero._Pic = "Nullpunkt"
        Me.MW_BTN_AM_Zero.Align = Calleza.Alignment2.BC
        Me.MW_BTN_AM_Zero.BackColor = System.Drawing.Color.LightGray
        Me.MW_BTN_AM_Zero.CT = "Zero"
        Me.MW_BTN_AM_Zero.Font = New System.Drawing.Font("Segoe UI", 12.0!, System.Drawing.FontStyle.Regular, System.Drawing.GraphicsUnit.Pixel)
        Me.MW_BTN_AM_Zero.Location = New System.Drawing.Point(0, 460)
        Me.MW_BTN_AM_Zero.LYO = "GRP=LO"
        Me.MW_BTN_AM_Zero.Name = "MW_BTN_AM_Zero"
        Me.MW_BTN_AM_Zero.Size = New System.Drawing.Size(80, 60)
        Me.MW_BTN_AM_Zero.ST = "MW_BTN_AM_Zero"
        Me.MW_BTN_AM_Zero.SZ = New System.Drawing.Size(80, 60)
        Me.MW_BTN_AM_Zero.TabIndex = 0
        Me.MW_BTN_AM_Zero.TabStop = False
        Me.MW_BTN_AM_Zero.Tag = ""
        Me.MW_BTN_AM_Zero.Visible = False
        '
        'MW_PNL_Objekteigenschaften
        '
        Me.MW_PNL_Objekteigenschaften.BackColor = System.Drawing.Color.LightGray
        Me.MW_PNL_Objekteigenschaften.Controls.Add(Me.MW_LST_Räumwerkzeug)
        Me.MW_PNL_Objekteigenschaften.Controls.Add(Me.MW_LBL_Räumwerkzeug)
        Me.MW_PNL_Objekteigenschaften.Controls.Add(Me.MW_LBL_Fasenwerkzeug)
        Me.MW_PNL_Objekteigenschaften.Controls.Add(Me.MW_LBL_Schlichtwerkzeug)
        Me.MW_PNL_Objekteigenschaften.Controls.Add(Me.MW_LBL_Tab_Height)
        Me.MW_PNL_Objekteigenschaften.Controls.Add(Me.MW_LBL_Carve_Width)
        Me.MW_PNL_Objekteigenschaften.Controls.Add(Me.MW_LBL_Start_Depth)
        Me.MW_PNL_Objekteigenschaften.Controls.Add(Me.MW_LBL_Order)
        Me.MW_PNL_Objekteigenschaften.Controls.Add(Me.MW_LBL_Pocket_Strategy)
        Me.MW_PNL_Objekteigenschaften.Controls.Add(Me.MW_LBL_Fasenbreite)
        Me.MW_PNL_Objekteigenschaften.Controls.Add(Me.MW_LBL_Allowance)
        Me.MW_PNL_Objekteigenschaften.Controls.Add(Me.MW_LBL_Tab_Length)
        Me.MW_PNL_Objekteigenschaften.Controls.Add(Me.MW_LBL_Depth)
        Me.MW_PNL_Objekteigenschaften.Controls.Add(Me.MW_EDT_Name)
        Me.MW_PNL_Objekteigenschaften.Controls.Add(Me.MW_LST_Schlichtwerkzeug)
        Me.MW_PNL_Objekteigenschaften.Controls.Add(Me.MW_UD_Order)
        Me.MW_PNL_Objekteigenschaften.Controls.Add(Me.MW_UD_Allowance)
        Me.MW_PNL_Objekteigenschaften.Controls.Add(Me.MW_UD_Tab_Height)
        Me.MW_PNL_Objekteigenschaften.Controls.Add(Me.MW_UD_Start_Depth)
        Me.MW_PNL_Objekteigenschaften.Controls.Add(Me.MW_UD_Tab_Length)
        Me.MW_PNL_Objekteigenschaften.Controls.Add(Me.MW_UD_Depth)
        Me.MW_PNL_Objekteigenschaften.Controls.Add(Me.MW_UD_Carve_Width)
        Me.MW_PNL_Objekteigenschaften.Controls.Add(Me.MW_UD_Fasenbreite)
        Me.MW_PNL_Objekteigenschaften.Controls.Add(Me.MW_LST_Fasenwerkzeug)
        Me.MW_PNL_Objekteigenschaften.Controls.Add(Me.MW_LST_Pocket_Strategy)
        Me.MW_PNL_Objekteigenschaften.Location = New System.Drawing.Point(660, 40)
        Me.MW_PNL_Objekteigenschaften.LYO = "GRP=RU"
        Me.MW_PNL_Objekteigenschaften.Name = "MW_PNL_Objekteigenschaften"
        Me.MW_PNL_Objekteigenschaften.Size = New System.Drawing.Size(260, 140)
        Me.MW_PNL_Objekteigenschaften.TabIndex = 2
        Me.MW_PNL_Objekteigenschaften.Visible = False
        '
        'MW_LST_Räumwerkzeug
        '
        Me.MW_LST_Räumwerkzeug.AllowDrop = True
        Me.MW_LST_Räumwerkzeug.BackColor = System.Drawing.Color.LightGray
        Me.MW_LST_Räumwerkzeug.CT = "Räumwerkzeug"
        Me.MW_LST_Räumwerkzeug.Font = New System.Drawing.Font("Segoe UI", 12.0!, System.Drawing.FontStyle.Regular, System.Drawing.GraphicsUnit.Pixel)
        Me.MW_LST_Räumwerkzeug.ForeColor = System.Drawing.Color.Black
        Me.MW_LST_Räumwerkzeug.Items = ""
        Me.MW_LST_Räumwerkzeug.Location = New System.Drawing.Point(180, 120)
        Me.MW_LST_Räumwerkzeug.LYO = "X=4;Y=7;MEASURE_ALL=N;TB_Color=153,184,255"
        Me.MW_LST_Räumwerkzeug.Name = "MW_LST_Räumwerkzeug"
        Me.MW_LST_Räumwerkzeug.Size = New System.Drawing.Size(80, 20)
        Me.MW_LST_Räumwerkzeug.ST = "MW_LST_Räumwerkzeug"
        Me.MW_LST_Räumwerkzeug.SZ = New System.Drawing.Size(80, 20)
        Me.MW_LST_Räumwerkzeug.TabIndex = 0
        Me.MW_LST_Räumwerkzeug.TabStop = False
        Me.MW_LST_Räumwerkzeug.Tag = ""
        Me.MW_LST_Räumwerkzeug.Typ = Calleza.DataDialogType.Tools_Empty

    End Sub

End Class
End Namespace
