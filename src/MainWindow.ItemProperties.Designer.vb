Namespace Calleza
Partial Class mw
    Inherits System.Windows.Forms.Form

    'Hinweis: Die folgende Prozedur ist für den Windows Form-Designer erforderlich.
    'Das Bearbeiten ist mit dem Windows Form-Designer möglich.  
    'Das Bearbeiten mit dem Code-Editor ist nicht möglich.
    <System.Diagnostics.DebuggerStepThrough()>
    Private Sub InitializeComponentPart4()
        Me.MW_LBL_Räumwerkzeug.CT = ""
        Me.MW_LBL_Räumwerkzeug.Font = New System.Drawing.Font("Segoe UI", 12.0!, System.Drawing.FontStyle.Regular, System.Drawing.GraphicsUnit.Pixel)
        Me.MW_LBL_Räumwerkzeug.ForeColor = System.Drawing.Color.Black
        Me.MW_LBL_Räumwerkzeug.Location = New System.Drawing.Point(130, 120)
        Me.MW_LBL_Räumwerkzeug.LYO = "X=3;Y=7"
        Me.MW_LBL_Räumwerkzeug.Name = "MW_LBL_Räumwerkzeug"
        Me.MW_LBL_Räumwerkzeug.Size = New System.Drawing.Size(50, 20)
        Me.MW_LBL_Räumwerkzeug.ST = "MW_LST_Räumwerkzeug"
        Me.MW_LBL_Räumwerkzeug.SZ = New System.Drawing.Size(50, 20)
        Me.MW_LBL_Räumwerkzeug.TabIndex = 14
        Me.MW_LBL_Räumwerkzeug.Tag = ""
        Me.MW_LBL_Räumwerkzeug.Text = "Wkz.:"
        Me.MW_LBL_Räumwerkzeug.TextAlign = System.Drawing.ContentAlignment.TopRight
        '
        'MW_LBL_Fasenwerkzeug
        '
        Me.MW_LBL_Fasenwerkzeug.CT = ""
        Me.MW_LBL_Fasenwerkzeug.Font = New System.Drawing.Font("Segoe UI", 12.0!, System.Drawing.FontStyle.Regular, System.Drawing.GraphicsUnit.Pixel)
        Me.MW_LBL_Fasenwerkzeug.ForeColor = System.Drawing.Color.Black
        Me.MW_LBL_Fasenwerkzeug.Location = New System.Drawing.Point(130, 100)
        Me.MW_LBL_Fasenwerkzeug.LYO = "X=3;Y=6"
        Me.MW_LBL_Fasenwerkzeug.Name = "MW_LBL_Fasenwerkzeug"
        Me.MW_LBL_Fasenwerkzeug.Size = New System.Drawing.Size(50, 20)
        Me.MW_LBL_Fasenwerkzeug.ST = "MW_LST_Fasenwerkzeug"
        Me.MW_LBL_Fasenwerkzeug.SZ = New System.Drawing.Size(50, 20)
        Me.MW_LBL_Fasenwerkzeug.TabIndex = 13
        Me.MW_LBL_Fasenwerkzeug.Tag = ""
        Me.MW_LBL_Fasenwerkzeug.Text = "Wkz.:"
        Me.MW_LBL_Fasenwerkzeug.TextAlign = System.Drawing.ContentAlignment.TopRight
        '
        'MW_LBL_Schlichtwerkzeug
        '
        Me.MW_LBL_Schlichtwerkzeug.CT = ""
        Me.MW_LBL_Schlichtwerkzeug.Font = New System.Drawing.Font("Segoe UI", 12.0!, System.Drawing.FontStyle.Regular, System.Drawing.GraphicsUnit.Pixel)
        Me.MW_LBL_Schlichtwerkzeug.ForeColor = System.Drawing.Color.Black
        Me.MW_LBL_Schlichtwerkzeug.Location = New System.Drawing.Point(130, 80)
        Me.MW_LBL_Schlichtwerkzeug.LYO = "X=3;Y=5"
        Me.MW_LBL_Schlichtwerkzeug.Name = "MW_LBL_Schlichtwerkzeug"
        Me.MW_LBL_Schlichtwerkzeug.Size = New System.Drawing.Size(50, 20)
        Me.MW_LBL_Schlichtwerkzeug.ST = "MW_LST_Schlichtwerkzeug"
        Me.MW_LBL_Schlichtwerkzeug.SZ = New System.Drawing.Size(50, 20)
        Me.MW_LBL_Schlichtwerkzeug.TabIndex = 12
        Me.MW_LBL_Schlichtwerkzeug.Tag = ""
        Me.MW_LBL_Schlichtwerkzeug.Text = "Wkz.:"
        Me.MW_LBL_Schlichtwerkzeug.TextAlign = System.Drawing.ContentAlignment.TopRight
        '
        'MW_LBL_Tab_Height
        '
        Me.MW_LBL_Tab_Height.CT = ""
        Me.MW_LBL_Tab_Height.Font = New System.Drawing.Font("Segoe UI", 12.0!, System.Drawing.FontStyle.Regular, System.Drawing.GraphicsUnit.Pixel)
        Me.MW_LBL_Tab_Height.ForeColor = System.Drawing.Color.Black
        Me.MW_LBL_Tab_Height.Location = New System.Drawing.Point(130, 60)
        Me.MW_LBL_Tab_Height.LYO = "X=3;Y=4"
        Me.MW_LBL_Tab_Height.Name = "MW_LBL_Tab_Height"
        Me.MW_LBL_Tab_Height.Size = New System.Drawing.Size(50, 20)
        Me.MW_LBL_Tab_Height.ST = "MW_UD_Tab_Height"
        Me.MW_LBL_Tab_Height.SZ = New System.Drawing.Size(50, 20)
        Me.MW_LBL_Tab_Height.TabIndex = 11
        Me.MW_LBL_Tab_Height.Tag = ""
        Me.MW_LBL_Tab_Height.Text = "Höhe:"
        Me.MW_LBL_Tab_Height.TextAlign = System.Drawing.ContentAlignment.TopRight
        '
        'MW_LBL_Carve_Width
        '
        Me.MW_LBL_Carve_Width.CT = ""
        Me.MW_LBL_Carve_Width.Font = New System.Drawing.Font("Segoe UI", 12.0!, System.Drawing.FontStyle.Regular, System.Drawing.GraphicsUnit.Pixel)
        Me.MW_LBL_Carve_Width.ForeColor = System.Drawing.Color.Black
        Me.MW_LBL_Carve_Width.Location = New System.Drawing.Point(130, 40)
        Me.MW_LBL_Carve_Width.LYO = "X=1;Y=3;L=3"
        Me.MW_LBL_Carve_Width.Name = "MW_LBL_Carve_Width"
        Me.MW_LBL_Carve_Width.Size = New System.Drawing.Size(50, 20)
        Me.MW_LBL_Carve_Width.ST = "MW_UD_Carve_Width"
        Me.MW_LBL_Carve_Width.SZ = New System.Drawing.Size(50, 20)
        Me.MW_LBL_Carve_Width.TabIndex = 10
        Me.MW_LBL_Carve_Width.Tag = ""
        Me.MW_LBL_Carve_Width.Text = "Breite:"
        Me.MW_LBL_Carve_Width.TextAlign = System.Drawing.ContentAlignment.TopRight
        '
        'MW_LBL_Start_Depth
        '
        Me.MW_LBL_Start_Depth.CT = ""
        Me.MW_LBL_Start_Depth.Font = New System.Drawing.Font("Segoe UI", 12.0!, System.Drawing.FontStyle.Regular, System.Drawing.GraphicsUnit.Pixel)
        Me.MW_LBL_Start_Depth.ForeColor = System.Drawing.Color.Black
        Me.MW_LBL_Start_Depth.Location = New System.Drawing.Point(130, 20)
        Me.MW_LBL_Start_Depth.LYO = "X=3;Y=2"
        Me.MW_LBL_Start_Depth.Name = "MW_LBL_Start_Depth"
        Me.MW_LBL_Start_Depth.Size = New System.Drawing.Size(50, 20)
        Me.MW_LBL_Start_Depth.ST = "MW_UD_Start_Depth"
        Me.MW_LBL_Start_Depth.SZ = New System.Drawing.Size(50, 20)
        Me.MW_LBL_Start_Depth.TabIndex = 9
        Me.MW_LBL_Start_Depth.Tag = ""
        Me.MW_LBL_Start_Depth.Text = "Start:"
        Me.MW_LBL_Start_Depth.TextAlign = System.Drawing.ContentAlignment.TopRight
        '
        'MW_LBL_Order
        '
        Me.MW_LBL_Order.CT = ""
        Me.MW_LBL_Order.Font = New System.Drawing.Font("Segoe UI", 12.0!, System.Drawing.FontStyle.Regular, System.Drawing.GraphicsUnit.Pixel)
        Me.MW_LBL_Order.ForeColor = System.Drawing.Color.Black
        Me.MW_LBL_Order.Location = New System.Drawing.Point(130, 0)
        Me.MW_LBL_Order.LYO = "X=3;Y=1"
        Me.MW_LBL_Order.Name = "MW_LBL_Order"
        Me.MW_LBL_Order.Size = New System.Drawing.Size(50, 20)
        Me.MW_LBL_Order.ST = "MW_UD_Order"
        Me.MW_LBL_Order.SZ = New System.Drawing.Size(50, 20)
        Me.MW_LBL_Order.TabIndex = 7
        Me.MW_LBL_Order.Tag = ""
        Me.MW_LBL_Order.Text = "Nr.:"
        Me.MW_LBL_Order.TextAlign = System.Drawing.ContentAlignment.TopRight
        '
        'MW_LBL_Pocket_Strategy
        '
        Me.MW_LBL_Pocket_Strategy.CT = ""
        Me.MW_LBL_Pocket_Strategy.Font = New System.Drawing.Font("Segoe UI", 12.0!, System.Drawing.FontStyle.Regular, System.Drawing.GraphicsUnit.Pixel)
        Me.MW_LBL_Pocket_Strategy.ForeColor = System.Drawing.Color.Black
        Me.MW_LBL_Pocket_Strategy.Location = New System.Drawing.Point(0, 120)
        Me.MW_LBL_Pocket_Strategy.LYO = "X=1;Y=7"
        Me.MW_LBL_Pocket_Strategy.Name = "MW_LBL_Pocket_Strategy"
        Me.MW_LBL_Pocket_Strategy.Size = New System.Drawing.Size(50, 20)
        Me.MW_LBL_Pocket_Strategy.ST = "MW_LST_Pocket_Strategy"
        Me.MW_LBL_Pocket_Strategy.SZ = New System.Drawing.Size(50, 20)
        Me.MW_LBL_Pocket_Strategy.TabIndex = 5
        Me.MW_LBL_Pocket_Strategy.Tag = ""
        Me.MW_LBL_Pocket_Strategy.Text = "Räumen:"
        Me.MW_LBL_Pocket_Strategy.TextAlign = System.Drawing.ContentAlignment.TopRight
        '
        'MW_LBL_Fasenbreite
        '
        Me.MW_LBL_Fasenbreite.CT = ""
        Me.MW_LBL_Fasenbreite.Font = New System.Drawing.Font("Segoe UI", 12.0!, System.Drawing.FontStyle.Regular, System.Drawing.GraphicsUnit.Pixel)
        Me.MW_LBL_Fasenbreite.ForeColor = System.Drawing.Color.Black
        Me.MW_LBL_Fasenbreite.Location = New System.Drawing.Point(0, 100)
        Me.MW_LBL_Fasenbreite.LYO = "X=1;Y=6"
        Me.MW_LBL_Fasenbreite.Name = "MW_LBL_Fasenbreite"
        Me.MW_LBL_Fasenbreite.Size = New System.Drawing.Size(50, 20)
        Me.MW_LBL_Fasenbreite.ST = "MW_UD_Fasenbreite"
        Me.MW_LBL_Fasenbreite.SZ = New System.Drawing.Size(50, 20)
        Me.MW_LBL_Fasenbreite.TabIndex = 4
        Me.MW_LBL_Fasenbreite.Tag = ""
        Me.MW_LBL_Fasenbreite.Text = "Fase:"
        Me.MW_LBL_Fasenbreite.TextAlign = System.Drawing.ContentAlignment.TopRight
        '
        'MW_LBL_Allowance
        '
        Me.MW_LBL_Allowance.CT = ""
        Me.MW_LBL_Allowance.Font = New System.Drawing.Font("Segoe UI", 12.0!, System.Drawing.FontStyle.Regular, System.Drawing.GraphicsUnit.Pixel)
        Me.MW_LBL_Allowance.ForeColor = System.Drawing.Color.Black
        Me.MW_LBL_Allowance.Location = New System.Drawing.Point(0, 80)
        Me.MW_LBL_Allowance.LYO = "X=1;Y=5"
        Me.MW_LBL_Allowance.Name = "MW_LBL_Allowance"
        Me.MW_LBL_Allowance.Size = New System.Drawing.Size(50, 20)
        Me.MW_LBL_Allowance.ST = "MW_UD_Allowance"
        Me.MW_LBL_Allowance.SZ = New System.Drawing.Size(50, 20)
        Me.MW_LBL_Allowance.TabIndex = 3
        Me.MW_LBL_Allowance.Tag = ""
        Me.MW_LBL_Allowance.Text = "Schlichten:"
        Me.MW_LBL_Allowance.TextAlign = System.Drawing.ContentAlignment.TopRight
        '
        'MW_LBL_Tab_Length
        '
        Me.MW_LBL_Tab_Length.CT = ""
        Me.MW_LBL_Tab_Length.Font = New System.Drawing.Font("Segoe UI", 12.0!, System.Drawing.FontStyle.Regular, System.Drawing.GraphicsUnit.Pixel)
        Me.MW_LBL_Tab_Length.ForeColor = System.Drawing.Color.Black
        Me.MW_LBL_Tab_Length.Location = New System.Drawing.Point(0, 60)
        Me.MW_LBL_Tab_Length.LYO = "X=1;Y=4"
        Me.MW_LBL_Tab_Length.Name = "MW_LBL_Tab_Length"
        Me.MW_LBL_Tab_Length.Size = New System.Drawing.Size(50, 20)
        Me.MW_LBL_Tab_Length.ST = "MW_UD_Tab_Length"
        Me.MW_LBL_Tab_Length.SZ = New System.Drawing.Size(50, 20)
        Me.MW_LBL_Tab_Length.TabIndex = 2
        Me.MW_LBL_Tab_Length.Tag = ""
        Me.MW_LBL_Tab_Length.Text = "Anbindung:"
        Me.MW_LBL_Tab_Length.TextAlign = System.Drawing.ContentAlignment.TopRight
        '
        'MW_LBL_Depth
        '
        Me.MW_LBL_Depth.CT = ""
        Me.MW_LBL_Depth.Font = New System.Drawing.Font("Segoe UI", 12.0!, System.Drawing.FontStyle.Regular, System.Drawing.GraphicsUnit.Pixel)
        Me.MW_LBL_Depth.ForeColor = System.Drawing.Color.Black
        Me.MW_LBL_Depth.Location = New System.Drawing.Point(0, 20)
        Me.MW_LBL_Depth.LYO = "X=1;Y=2"
        Me.MW_LBL_Depth.Name = "MW_LBL_Depth"
        Me.MW_LBL_Depth.Size = New System.Drawing.Size(50, 20)
        Me.MW_LBL_Depth.ST = "MW_UD_Depth"
        Me.MW_LBL_Depth.SZ = New System.Drawing.Size(50, 20)
        Me.MW_LBL_Depth.TabIndex = 1
        Me.MW_LBL_Depth.Tag = ""
        Me.MW_LBL_Depth.Text = "Frästiefe:"
        Me.MW_LBL_Depth.TextAlign = System.Drawing.ContentAlignment.TopRight
        '
        'MW_EDT_Name
        '
        Me.MW_EDT_Name.BackColor = System.Drawing.Color.FromArgb(CType(CType(210, Byte), Integer), CType(CType(220, Byte), Integer), CType(CType(255, Byte), Integer))
        Me.MW_EDT_Name.BorderStyle = System.Windows.Forms.BorderStyle.FixedSingle
        Me.MW_EDT_Name.CT = "Name"
        Me.MW_EDT_Name.Font = New System.Drawing.Font("Segoe UI", 10.0!, System.Drawing.FontStyle.Bold, System.Drawing.GraphicsUnit.Pixel)
        Me.MW_EDT_Name.ForeColor = System.Drawing.Color.Black
        Me.MW_EDT_Name.Linecount = 1
        Me.MW_EDT_Name.Location = New System.Drawing.Point(0, 0)
        Me.MW_EDT_Name.LYO = "X=1;Y=1;L=2;TB_Color=210,220,255"
        Me.MW_EDT_Name.Name = "MW_EDT_Name"
        Me.MW_EDT_Name.OPS = ""
        Me.MW_EDT_Name.Size = New System.Drawing.Size(130, 21)
        Me.MW_EDT_Name.ST = "MW_EDT_Name"
        Me.MW_EDT_Name.SZ = New System.Drawing.Size(130, 20)
        Me.MW_EDT_Name.TabIndex = 1500
        Me.MW_EDT_Name.TabStop = False
        Me.MW_EDT_Name.Tag = ""
        '
        'MW_LST_Schlichtwerkzeug
        '
        Me.MW_LST_Schlichtwerkzeug.AllowDrop = True
        Me.MW_LST_Schlichtwerkzeug.BackColor = System.Drawing.Color.LightGray
        Me.MW_LST_Schlichtwerkzeug.CT = "Schlichtwerkzeug"
        Me.MW_LST_Schlichtwerkzeug.Font = New System.Drawing.Font("Segoe UI", 12.0!, System.Drawing.FontStyle.Regular, System.Drawing.GraphicsUnit.Pixel)
        Me.MW_LST_Schlichtwerkzeug.ForeColor = System.Drawing.Color.Black
        Me.MW_LST_Schlichtwerkzeug.Items = ""
        Me.MW_LST_Schlichtwerkzeug.Location = New System.Drawing.Point(180, 80)
        Me.MW_LST_Schlichtwerkzeug.LYO = "X=4;Y=5;MEASURE_ALL=N;TB_Color=255,255,153"
        Me.MW_LST_Schlichtwerkzeug.Name = "MW_LST_Schlichtwerkzeug"
        Me.MW_LST_Schlichtwerkzeug.Size = New System.Drawing.Size(80, 20)
        Me.MW_LST_Schlichtwerkzeug.ST = "MW_LST_Schlichtwerkzeug"
        Me.MW_LST_Schlichtwerkzeug.SZ = New System.Drawing.Size(80, 20)
        Me.MW_LST_Schlichtwerkzeug.TabIndex = 0
        Me.MW_LST_Schlichtwerkzeug.TabStop = False
        Me.MW_LST_Schlichtwerkzeug.Tag = ""
        Me.MW_LST_Schlichtwerkzeug.Typ = DataDialogType.Tools_Empty
        '
        'MW_UD_Order
        '
        Me.MW_UD_Order.Auto = True
        Me.MW_UD_Order.BackColor = System.Drawing.Color.LightGray
        Me.MW_UD_Order.CT = "Order"
        Me.MW_UD_Order.Custom_Format = ""
        Me.MW_UD_Order.Def = 0.0R
        Me.MW_UD_Order.Font = New System.Drawing.Font("Segoe UI", 13.0!, System.Drawing.FontStyle.Bold, System.Drawing.GraphicsUnit.Pixel)
        Me.MW_UD_Order.Inc = 10.0R
        Me.MW_UD_Order.Location = New System.Drawing.Point(180, 0)
        Me.MW_UD_Order.LYO = "X=4;Y=1;TB_Color=210,220,255"
        Me.MW_UD_Order.Margin = New System.Windows.Forms.Padding(5)
        Me.MW_UD_Order.Max = 3.4028230607370965E+38R
        Me.MW_UD_Order.Min = -99999.0R
        Me.MW_UD_Order.Name = "MW_UD_Order"
        Me.MW_UD_Order.OPS = ""
        Me.MW_UD_Order.Size = New System.Drawing.Size(80, 20)
        Me.MW_UD_Order.ST = "MW_UD_Order"
        Me.MW_UD_Order.Stellen = -1
        Me.MW_UD_Order.Steps = False
        Me.MW_UD_Order.SZ = New System.Drawing.Size(80, 20)
        Me.MW_UD_Order.TabIndex = 1501
        Me.MW_UD_Order.TabStop = False
        Me.MW_UD_Order.Tag = ""
        Me.MW_UD_Order.Unit = Unit2.None
        '
        'MW_UD_Allowance
        '
        Me.MW_UD_Allowance.Auto = False
        Me.MW_UD_Allowance.BackColor = System.Drawing.Color.LightGray
        Me.MW_UD_Allowance.CT = "Allowance"
        Me.MW_UD_Allowance.Custom_Format = ""
        Me.MW_UD_Allowance.Def = 0.0R
        Me.MW_UD_Allowance.Font = New System.Drawing.Font("Segoe UI", 13.0!, System.Drawing.FontStyle.Bold, System.Drawing.GraphicsUnit.Pixel)
        Me.MW_UD_Allowance.Inc = -1.0R
        Me.MW_UD_Allowance.Location = New System.Drawing.Point(50, 80)
        Me.MW_UD_Allowance.LYO = "X=2;Y=5;TB_Color=255,255,153"
        Me.MW_UD_Allowance.Margin = New System.Windows.Forms.Padding(5)
        Me.MW_UD_Allowance.Max = 1000.0R
        Me.MW_UD_Allowance.Min = -1000.0R
        Me.MW_UD_Allowance.Name = "MW_UD_Allowance"
        Me.MW_UD_Allowance.OPS = ""
        Me.MW_UD_Allowance.Size = New System.Drawing.Size(80, 20)
        Me.MW_UD_Allowance.ST = "MW_UD_Allowance"
        Me.MW_UD_Allowance.Stellen = -1
        Me.MW_UD_Allowance.Steps = True
        Me.MW_UD_Allowance.SZ = New System.Drawing.Size(80, 20)
        Me.MW_UD_Allowance.TabIndex = 1507
        Me.MW_UD_Allowance.TabStop = False
        Me.MW_UD_Allowance.Tag = ""
        Me.MW_UD_Allowance.Unit = Unit2.Length
        '
        'MW_UD_Tab_Height
        '
        Me.MW_UD_Tab_Height.Auto = True
        Me.MW_UD_Tab_Height.BackColor = System.Drawing.Color.LightGray
        Me.MW_UD_Tab_Height.CT = "Tab Height"
        Me.MW_UD_Tab_Height.Custom_Format = ""
        Me.MW_UD_Tab_Height.Def = 0.0R
        Me.MW_UD_Tab_Height.Font = New System.Drawing.Font("Segoe UI", 13.0!, System.Drawing.FontStyle.Bold, System.Drawing.GraphicsUnit.Pixel)
        Me.MW_UD_Tab_Height.Inc = -1.0R
        Me.MW_UD_Tab_Height.Location = New System.Drawing.Point(180, 60)
        Me.MW_UD_Tab_Height.LYO = "X=4;Y=4;TB_Color=255,184,153"
        Me.MW_UD_Tab_Height.Margin = New System.Windows.Forms.Padding(5)
        Me.MW_UD_Tab_Height.Max = 1000.0R
        Me.MW_UD_Tab_Height.Min = -1000.0R
        Me.MW_UD_Tab_Height.Name = "MW_UD_Tab_Height"
        Me.MW_UD_Tab_Height.OPS = ""
        Me.MW_UD_Tab_Height.Size = New System.Drawing.Size(80, 20)
        Me.MW_UD_Tab_Height.ST = "MW_UD_Tab_Height"
        Me.MW_UD_Tab_Height.Stellen = -1
        Me.MW_UD_Tab_Height.Steps = True
        Me.MW_UD_Tab_Height.SZ = New System.Drawing.Size(80, 20)
        Me.MW_UD_Tab_Height.TabIndex = 1506
        Me.MW_UD_Tab_Height.TabStop = False
        Me.MW_UD_Tab_Height.Tag = ""
        Me.MW_UD_Tab_Height.Unit = Unit2.Length
        '
        'MW_UD_Start_Depth
        '
        Me.MW_UD_Start_Depth.Auto = False
        Me.MW_UD_Start_Depth.BackColor = System.Drawing.Color.LightGray
        Me.MW_UD_Start_Depth.CT = "Start Depth"
        Me.MW_UD_Start_Depth.Custom_Format = ""
        Me.MW_UD_Start_Depth.Def = 0.0R
        Me.MW_UD_Start_Depth.Font = New System.Drawing.Font("Segoe UI", 13.0!, System.Drawing.FontStyle.Bold, System.Drawing.GraphicsUnit.Pixel)
        Me.MW_UD_Start_Depth.Inc = -1.0R
        Me.MW_UD_Start_Depth.Location = New System.Drawing.Point(180, 20)
        Me.MW_UD_Start_Depth.LYO = "X=4;Y=2;TB_Color=184,255,153;FWD"
        Me.MW_UD_Start_Depth.Margin = New System.Windows.Forms.Padding(5)
        Me.MW_UD_Start_Depth.Max = 1000.0R
        Me.MW_UD_Start_Depth.Min = -1000.0R
        Me.MW_UD_Start_Depth.Name = "MW_UD_Start_Depth"
        Me.MW_UD_Start_Depth.OPS = ""
        Me.MW_UD_Start_Depth.Size = New System.Drawing.Size(80, 20)
        Me.MW_UD_Start_Depth.ST = "MW_UD_Start_Depth"
        Me.MW_UD_Start_Depth.Stellen = -1
        Me.MW_UD_Start_Depth.Steps = True
        Me.MW_UD_Start_Depth.SZ = New System.Drawing.Size(80, 20)
        Me.MW_UD_Start_Depth.TabIndex = 1503
        Me.MW_UD_Start_Depth.TabStop = False
        Me.MW_UD_Start_Depth.Tag = ""
        Me.MW_UD_Start_Depth.Unit = Unit2.Length
        '
        'MW_UD_Tab_Length
        '
        Me.MW_UD_Tab_Length.Auto = False
        Me.MW_UD_Tab_Length.BackColor = System.Drawing.Color.LightGray
        Me.MW_UD_Tab_Length.CT = "Tab Length"
        Me.MW_UD_Tab_Length.Custom_Format = ""
        Me.MW_UD_Tab_Length.Def = 1.0R
        Me.MW_UD_Tab_Length.Font = New System.Drawing.Font("Segoe UI", 13.0!, System.Drawing.FontStyle.Bold, System.Drawing.GraphicsUnit.Pixel)
        Me.MW_UD_Tab_Length.Inc = -1.0R
        Me.MW_UD_Tab_Length.Location = New System.Drawing.Point(50, 60)
        Me.MW_UD_Tab_Length.LYO = "X=2;Y=4;TB_Color=255,184,153"
        Me.MW_UD_Tab_Length.Margin = New System.Windows.Forms.Padding(5)
        Me.MW_UD_Tab_Length.Max = 3.4028230607370965E+38R
        Me.MW_UD_Tab_Length.Min = 0.0R
        Me.MW_UD_Tab_Length.Name = "MW_UD_Tab_Length"
        Me.MW_UD_Tab_Length.OPS = ""
        Me.MW_UD_Tab_Length.Size = New System.Drawing.Size(80, 20)
        Me.MW_UD_Tab_Length.ST = "MW_UD_Tab_Length"
        Me.MW_UD_Tab_Length.Stellen = -1
        Me.MW_UD_Tab_Length.Steps = True
        Me.MW_UD_Tab_Length.SZ = New System.Drawing.Size(80, 20)
        Me.MW_UD_Tab_Length.TabIndex = 1505
        Me.MW_UD_Tab_Length.TabStop = False
        Me.MW_UD_Tab_Length.Tag = ""
        Me.MW_UD_Tab_Length.Unit = Unit2.Length
        '
        'MW_UD_Depth
        '
        Me.MW_UD_Depth.Auto = True
        Me.MW_UD_Depth.BackColor = System.Drawing.Color.LightGray
        Me.MW_UD_Depth.CT = "Depth"
        Me.MW_UD_Depth.Custom_Format = ""
        Me.MW_UD_Depth.Def = 1.0R
        Me.MW_UD_Depth.Font = New System.Drawing.Font("Segoe UI", 13.0!, System.Drawing.FontStyle.Bold, System.Drawing.GraphicsUnit.Pixel)
        Me.MW_UD_Depth.Inc = -1.0R
        Me.MW_UD_Depth.Location = New System.Drawing.Point(50, 20)
        Me.MW_UD_Depth.LYO = "X=2;Y=2;TB_Color=184,255,153"
        Me.MW_UD_Depth.Margin = New System.Windows.Forms.Padding(5)
        Me.MW_UD_Depth.Max = 3.4028230607370965E+38R
        Me.MW_UD_Depth.Min = 0.0R
        Me.MW_UD_Depth.Name = "MW_UD_Depth"
        Me.MW_UD_Depth.OPS = ""
        Me.MW_UD_Depth.Size = New System.Drawing.Size(80, 20)
        Me.MW_UD_Depth.ST = "MW_UD_Depth"
        Me.MW_UD_Depth.Stellen = -1
        Me.MW_UD_Depth.Steps = True
        Me.MW_UD_Depth.SZ = New System.Drawing.Size(80, 20)
        Me.MW_UD_Depth.TabIndex = 1502
        Me.MW_UD_Depth.TabStop = False
        Me.MW_UD_Depth.Tag = ""
        Me.MW_UD_Depth.Unit = Unit2.Length
        '
        'MW_UD_Carve_Width
        '
        Me.MW_UD_Carve_Width.Auto = False
        Me.MW_UD_Carve_Width.BackColor = System.Drawing.Color.LightGray
        Me.MW_UD_Carve_Width.CT = "Carve Width"
        Me.MW_UD_Carve_Width.Custom_Format = ""
        Me.MW_UD_Carve_Width.Def = 1.0R
        Me.MW_UD_Carve_Width.Font = New System.Drawing.Font("Segoe UI", 13.0!, System.Drawing.FontStyle.Bold, System.Drawing.GraphicsUnit.Pixel)
        Me.MW_UD_Carve_Width.Inc = -1.0R
        Me.MW_UD_Carve_Width.Location = New System.Drawing.Point(180, 40)
        Me.MW_UD_Carve_Width.LYO = "X=4;Y=3;TB_Color=184,255,153"
        Me.MW_UD_Carve_Width.Margin = New System.Windows.Forms.Padding(5)
        Me.MW_UD_Carve_Width.Max = 1000.0R
        Me.MW_UD_Carve_Width.Min = 0.01R
        Me.MW_UD_Carve_Width.Name = "MW_UD_Carve_Width"
        Me.MW_UD_Carve_Width.OPS = ""
        Me.MW_UD_Carve_Width.Size = New System.Drawing.Size(80, 20)
        Me.MW_UD_Carve_Width.ST = "MW_UD_Carve_Width"
        Me.MW_UD_Carve_Width.Stellen = -1
        Me.MW_UD_Carve_Width.Steps = True
        Me.MW_UD_Carve_Width.SZ = New System.Drawing.Size(80, 20)
        Me.MW_UD_Carve_Width.TabIndex = 1504
        Me.MW_UD_Carve_Width.TabStop = False
        Me.MW_UD_Carve_Width.Tag = ""
        Me.MW_UD_Carve_Width.Unit = Unit2.Length
        '
        'MW_UD_Fasenbreite
        '
        Me.MW_UD_Fasenbreite.Auto = False
        Me.MW_UD_Fasenbreite.BackColor = System.Drawing.Color.LightGray
        Me.MW_UD_Fasenbreite.CT = "Fasenbreite"
        Me.MW_UD_Fasenbreite.Custom_Format = ""
        Me.MW_UD_Fasenbreite.Def = 0.0R
        Me.MW_UD_Fasenbreite.Font = New System.Drawing.Font("Segoe UI", 13.0!, System.Drawing.FontStyle.Bold, System.Drawing.GraphicsUnit.Pixel)
        Me.MW_UD_Fasenbreite.Inc = -1.0R
        Me.MW_UD_Fasenbreite.Location = New System.Drawing.Point(50, 100)
        Me.MW_UD_Fasenbreite.LYO = "X=2;Y=6"
        Me.MW_UD_Fasenbreite.Margin = New System.Windows.Forms.Padding(5)
        Me.MW_UD_Fasenbreite.Max = 1000.0R
        Me.MW_UD_Fasenbreite.Min = 0.0R
        Me.MW_UD_Fasenbreite.Name = "MW_UD_Fasenbreite"
        Me.MW_UD_Fasenbreite.OPS = ""
        Me.MW_UD_Fasenbreite.Size = New System.Drawing.Size(80, 20)
        Me.MW_UD_Fasenbreite.ST = "MW_UD_Fasenbreite"
        Me.MW_UD_Fasenbreite.Stellen = -1
        Me.MW_UD_Fasenbreite.Steps = True
        Me.MW_UD_Fasenbreite.SZ = New System.Drawing.Size(80, 20)
        Me.MW_UD_Fasenbreite.TabIndex = 1508
        Me.MW_UD_Fasenbreite.TabStop = False
        Me.MW_UD_Fasenbreite.Tag = ""
        Me.MW_UD_Fasenbreite.Unit = Unit2.Length
        '
        'MW_LST_Fasenwerkzeug
        '
        Me.MW_LST_Fasenwerkzeug.AllowDrop = True
        Me.MW_LST_Fasenwerkzeug.BackColor = System.Drawing.Color.LightGray
        Me.MW_LST_Fasenwerkzeug.CT = "Fasenwerkzeug"
        Me.MW_LST_Fasenwerkzeug.Font = New System.Drawing.Font("Segoe UI", 12.0!, System.Drawing.FontStyle.Regular, System.Drawing.GraphicsUnit.Pixel)
        Me.MW_LST_Fasenwerkzeug.ForeColor = System.Drawing.Color.Black
        Me.MW_LST_Fasenwerkzeug.Items = ""
        Me.MW_LST_Fasenwerkzeug.Location = New System.Drawing.Point(180, 100)
        Me.MW_LST_Fasenwerkzeug.LYO = "X=4;Y=6;MEASURE_ALL=N"
        Me.MW_LST_Fasenwerkzeug.Name = "MW_LST_Fasenwerkzeug"
        Me.MW_LST_Fasenwerkzeug.Size = New System.Drawing.Size(80, 20)
        Me.MW_LST_Fasenwerkzeug.ST = "MW_LST_Fasenwerkzeug"
        Me.MW_LST_Fasenwerkzeug.SZ = New System.Drawing.Size(80, 20)
        Me.MW_LST_Fasenwerkzeug.TabIndex = 0
        Me.MW_LST_Fasenwerkzeug.TabStop = False
        Me.MW_LST_Fasenwerkzeug.Tag = ""
        Me.MW_LST_Fasenwerkzeug.Typ = DataDialogType.Tools_Empty
        '
        'MW_LST_Pocket_Strategy
        '
        Me.MW_LST_Pocket_Strategy.BackColor = System.Drawing.Color.LightGray
        Me.MW_LST_Pocket_Strategy.CT = "Pocket Strategy"
        Me.MW_LST_Pocket_Strategy.Font = New System.Drawing.Font("Segoe UI", 12.0!, System.Drawing.FontStyle.Regular, System.Drawing.GraphicsUnit.Pixel)
        Me.MW_LST_Pocket_Strategy.ForeColor = System.Drawing.Color.Black
        Me.MW_LST_Pocket_Strategy.Items = "Linear;Linear_X;Linear_Y;Linear_XY;Linear_YX;Parallel;Peel;Peel_I;Peel_O;Halfpip" &
    "e"
        Me.MW_LST_Pocket_Strategy.Location = New System.Drawing.Point(50, 120)
        Me.MW_LST_Pocket_Strategy.LYO = "X=2;Y=7;MEASURE_ALL=N;TB_Color=153,184,255"
        Me.MW_LST_Pocket_Strategy.Name = "MW_LST_Pocket_Strategy"
        Me.MW_LST_Pocket_Strategy.Size = New System.Drawing.Size(80, 20)
        Me.MW_LST_Pocket_Strategy.ST = "MW_LST_Pocket_Strategy"
        Me.MW_LST_Pocket_Strategy.SZ = New System.Drawing.Size(80, 20)
        Me.MW_LST_Pocket_Strategy.TabIndex = 0
        Me.MW_LST_Pocket_Strategy.TabStop = False
        Me.MW_LST_Pocket_Strategy.Tag = ""
        Me.MW_LST_Pocket_Strategy.Typ = DataDialogType.Presets
        '
        'MW_BTN_AM_Text
        '
        Me.MW_BTN_AM_Text._Pic = "Text"
        Me.MW_BTN_AM_Text.Align = Alignment2.BC
        Me.MW_BTN_AM_Text.BackColor = System.Drawing.Color.LightGray
        Me.MW_BTN_AM_Text.CT = "Text"
        Me.MW_BTN_AM_Text.Font = New System.Drawing.Font("Segoe UI", 12.0!, System.Drawing.FontStyle.Regular, System.Drawing.GraphicsUnit.Pixel)
        Me.MW_BTN_AM_Text.Location = New System.Drawing.Point(0, 400)
        Me.MW_BTN_AM_Text.LYO = "GRP=LO"
        Me.MW_BTN_AM_Text.Name = "MW_BTN_AM_Text"
        Me.MW_BTN_AM_Text.Size = New System.Drawing.Size(80, 60)
        Me.MW_BTN_AM_Text.ST = "MW_BTN_AM_Text"
        Me.MW_BTN_AM_Text.SZ = New System.Drawing.Size(80, 60)
        Me.MW_BTN_AM_Text.TabIndex = 0
        Me.MW_BTN_AM_Text.TabStop = False
        Me.MW_BTN_AM_Text.Tag = ""
        Me.MW_BTN_AM_Text.Visible = False
        '
        'MW_PNL_OP_Btns
        '
        Me.MW_PNL_OP_Btns.BackColor = System.Drawing.Color.LightGray
        Me.MW_PNL_OP_Btns.Controls.Add(Me.MW_BTN_Tabs)
        Me.MW_PNL_OP_Btns.Controls.Add(Me.MW_BTN_Lead_In)
        Me.MW_PNL_OP_Btns.Controls.Add(Me.MW_BTN_Start)
        Me.MW_PNL_OP_Btns.Controls.Add(Me.MW_BTN_Overcut)
        Me.MW_PNL_OP_Btns.Controls.Add(Me.MW_BTN_Island)
        Me.MW_PNL_OP_Btns.Controls.Add(Me.MW_BTN_Pocket)
        Me.MW_PNL_OP_Btns.Location = New System.Drawing.Point(200, 780)
        Me.MW_PNL_OP_Btns.LYO = "GRP=RU"
        Me.MW_PNL_OP_Btns.Name = "MW_PNL_OP_Btns"
        Me.MW_PNL_OP_Btns.Size = New System.Drawing.Size(480, 60)
        Me.MW_PNL_OP_Btns.TabIndex = 1
        Me.MW_PNL_OP_Btns.Visible = False
        '
        'MW_BTN_Tabs
        '
        Me.MW_BTN_Tabs._Pic = "img_anbinden"
        Me.MW_BTN_Tabs.Align = Alignment2.BC
        Me.MW_BTN_Tabs.BackColor = System.Drawing.Color.LightGray
        Me.MW_BTN_Tabs.CT = "Tab"
        Me.MW_BTN_Tabs.Font = New System.Drawing.Font("Segoe UI", 12.0!, System.Drawing.FontStyle.Regular, System.Drawing.GraphicsUnit.Pixel)
        Me.MW_BTN_Tabs.Location = New System.Drawing.Point(0, 0)
        Me.MW_BTN_Tabs.LYO = "X=1;Y=1"
        Me.MW_BTN_Tabs.Name = "MW_BTN_Tabs"
        Me.MW_BTN_Tabs.Size = New System.Drawing.Size(80, 60)
        Me.MW_BTN_Tabs.ST = "MW_BTN_Tabs"
        Me.MW_BTN_Tabs.SZ = New System.Drawing.Size(80, 60)
        Me.MW_BTN_Tabs.TabIndex = 0
        Me.MW_BTN_Tabs.TabStop = False
        Me.MW_BTN_Tabs.Tag = ""
        '
        'MW_BTN_Lead_In
        '
        Me.MW_BTN_Lead_In._Pic = "img_anfahrpunkt"
        Me.MW_BTN_Lead_In.Align = Alignment2.BC
        Me.MW_BTN_Lead_In.BackColor = System.Drawing.Color.LightGray
        Me.MW_BTN_Lead_In.CT = "Lead_In"
        Me.MW_BTN_Lead_In.Font = New System.Drawing.Font("Segoe UI", 12.0!, System.Drawing.FontStyle.Regular, System.Drawing.GraphicsUnit.Pixel)
        Me.MW_BTN_Lead_In.Location = New System.Drawing.Point(160, 0)
        Me.MW_BTN_Lead_In.LYO = "X=3;Y=1"
        Me.MW_BTN_Lead_In.Name = "MW_BTN_Lead_In"
        Me.MW_BTN_Lead_In.Size = New System.Drawing.Size(80, 60)
        Me.MW_BTN_Lead_In.ST = "MW_BTN_Lead_In"
        Me.MW_BTN_Lead_In.SZ = New System.Drawing.Size(80, 60)
        Me.MW_BTN_Lead_In.TabIndex = 0
        Me.MW_BTN_Lead_In.TabStop = False
        Me.MW_BTN_Lead_In.Tag = ""
        '
        'MW_BTN_Start
        '
        Me.MW_BTN_Start._Pic = "img_startpunkt"
        Me.MW_BTN_Start.Align = Alignment2.BC
        Me.MW_BTN_Start.BackColor = System.Drawing.Color.LightGray
        Me.MW_BTN_Start.CT = "Start"
        Me.MW_BTN_Start.Font = New System.Drawing.Font("Segoe UI", 12.0!, System.Drawing.FontStyle.Regular, System.Drawing.GraphicsUnit.Pixel)
        Me.MW_BTN_Start.Location = New System.Drawing.Point(80, 0)
        Me.MW_BTN_Start.LYO = "X=2;Y=1"
        Me.MW_BTN_Start.Name = "MW_BTN_Start"
        Me.MW_BTN_Start.Size = New System.Drawing.Size(80, 60)
        Me.MW_BTN_Start.ST = "MW_BTN_Start"
        Me.MW_BTN_Start.SZ = New System.Drawing.Size(80, 60)
        Me.MW_BTN_Start.TabIndex = 0
        Me.MW_BTN_Start.TabStop = False
        Me.MW_BTN_Start.Tag = ""
        '
        'MW_BTN_Overcut
        '
        Me.MW_BTN_Overcut._Pic = "img_overcut"
        Me.MW_BTN_Overcut.Align = Alignment2.BC
        Me.MW_BTN_Overcut.BackColor = System.Drawing.Color.LightGray
        Me.MW_BTN_Overcut.CT = "Overcut"
        Me.MW_BTN_Overcut.Font = New System.Drawing.Font("Segoe UI", 12.0!, System.Drawing.FontStyle.Regular, System.Drawing.GraphicsUnit.Pixel)
        Me.MW_BTN_Overcut.Location = New System.Drawing.Point(240, 0)
        Me.MW_BTN_Overcut.LYO = "X=4;Y=1"
        Me.MW_BTN_Overcut.Name = "MW_BTN_Overcut"
        Me.MW_BTN_Overcut.Size = New System.Drawing.Size(80, 60)
        Me.MW_BTN_Overcut.ST = "MW_BTN_Overcut"
        Me.MW_BTN_Overcut.SZ = New System.Drawing.Size(80, 60)
        Me.MW_BTN_Overcut.TabIndex = 0
        Me.MW_BTN_Overcut.TabStop = False
        Me.MW_BTN_Overcut.Tag = ""
        '
        'MW_BTN_Island
        '
        Me.MW_BTN_Island._Pic = "img_insel"
        Me.MW_BTN_Island.Align = Alignment2.BC
        Me.MW_BTN_Island.BackColor = System.Drawing.Color.LightGray
        Me.MW_BTN_Island.CT = "Island"
        Me.MW_BTN_Island.Font = New System.Drawing.Font("Segoe UI", 12.0!, System.Drawing.FontStyle.Regular, System.Drawing.GraphicsUnit.Pixel)
        Me.MW_BTN_Island.Location = New System.Drawing.Point(400, 0)
        Me.MW_BTN_Island.LYO = "X=6;Y=1"
        Me.MW_BTN_Island.Name = "MW_BTN_Island"
        Me.MW_BTN_Island.Size = New System.Drawing.Size(80, 60)
        Me.MW_BTN_Island.ST = "MW_BTN_Island"
        Me.MW_BTN_Island.SZ = New System.Drawing.Size(80, 60)
        Me.MW_BTN_Island.TabIndex = 0
        Me.MW_BTN_Island.TabStop = False
        Me.MW_BTN_Island.Tag = ""
        '
        'MW_BTN_Pocket
        '
        Me.MW_BTN_Pocket._Pic = "img_tasche"
        Me.MW_BTN_Pocket.Align = Alignment2.BC
        Me.MW_BTN_Pocket.BackColor = System.Drawing.Color.LightGray
        Me.MW_BTN_Pocket.CT = "Pocket"
        Me.MW_BTN_Pocket.Font = New System.Drawing.Font("Segoe UI", 12.0!, System.Drawing.FontStyle.Regular, System.Drawing.GraphicsUnit.Pixel)
        Me.MW_BTN_Pocket.Location = New System.Drawing.Point(320, 0)
        Me.MW_BTN_Pocket.LYO = "X=5;Y=1"
        Me.MW_BTN_Pocket.Name = "MW_BTN_Pocket"
        Me.MW_BTN_Pocket.Size = New System.Drawing.Size(80, 60)
        Me.MW_BTN_Pocket.ST = "MW_BTN_Pocket"
        Me.MW_BTN_Pocket.SZ = New System.Drawing.Size(80, 60)
        Me.MW_BTN_Pocket.TabIndex = 0
        Me.MW_BTN_Pocket.TabStop = False
        Me.MW_BTN_Pocket.Tag = ""
        '
        'MW_BTN_AM_Hole
        '
        Me.MW_BTN_AM_Hole._Pic = "Hole"
        Me.MW_BTN_AM_Hole.Align = Alignment2.BC
        Me.MW_BTN_AM_Hole.BackColor = System.Drawing.Color.LightGray
        Me.MW_BTN_AM_Hole.CT = "Hole"
        Me.MW_BTN_AM_Hole.Font = New System.Drawing.Font("Segoe UI", 12.0!, System.Drawing.FontStyle.Regular, System.Drawing.GraphicsUnit.Pixel)
        Me.MW_BTN_AM_Hole.Location = New System.Drawing.Point(0, 160)
        Me.MW_BTN_AM_Hole.LYO = "GRP=LO"
        Me.MW_BTN_AM_Hole.Name = "MW_BTN_AM_Hole"
        Me.MW_BTN_AM_Hole.Size = New System.Drawing.Size(80, 60)
        Me.MW_BTN_AM_Hole.ST = "MW_BTN_AM_Hole"
        Me.MW_BTN_AM_Hole.SZ = New System.Drawing.Size(80, 60)
        Me.MW_BTN_AM_Hole.TabIndex = 0
        Me.MW_BTN_AM_Hole.TabStop = False
        Me.MW_BTN_AM_Hole.Tag = ""
        Me.MW_BTN_AM_Hole.Visible = False
        '
        'MW_BTN_AM_Engraving
        '
        Me.MW_BTN_AM_Engraving._Pic = "Gravur"
        Me.MW_BTN_AM_Engraving.AccessibleDescription = ""
        Me.MW_BTN_AM_Engraving.Align = Alignment2.BC
        Me.MW_BTN_AM_Engraving.BackColor = System.Drawing.Color.LightGray
        Me.MW_BTN_AM_Engraving.CT = "Engraving"
        Me.MW_BTN_AM_Engraving.Font = New System.Drawing.Font("Segoe UI", 12.0!, System.Drawing.FontStyle.Regular, System.Drawing.GraphicsUnit.Pixel)
        Me.MW_BTN_AM_Engraving.Location = New System.Drawing.Point(0, 220)
        Me.MW_BTN_AM_Engraving.LYO = "GRP=LO"
        Me.MW_BTN_AM_Engraving.Name = "MW_BTN_AM_Engraving"
        Me.MW_BTN_AM_Engraving.Size = New System.Drawing.Size(80, 60)
        Me.MW_BTN_AM_Engraving.ST = "MW_BTN_AM_Engraving"
        Me.MW_BTN_AM_Engraving.SZ = New System.Drawing.Size(80, 60)
        Me.MW_BTN_AM_Engraving.TabIndex = 0
        Me.MW_BTN_AM_Engraving.TabStop = False
        Me.MW_BTN_AM_Engraving.Tag = ""
        Me.MW_BTN_AM_Engraving.Visible = False
        '
        'MW_BTN_AM_Part
        '
        Me.MW_BTN_AM_Part._Pic = "Part"
        Me.MW_BTN_AM_Part.Align = Alignment2.BC
        Me.MW_BTN_AM_Part.BackColor = System.Drawing.Color.LightGray
        Me.MW_BTN_AM_Part.CT = "Part"
        Me.MW_BTN_AM_Part.Font = New System.Drawing.Font("Segoe UI", 12.0!, System.Drawing.FontStyle.Regular, System.Drawing.GraphicsUnit.Pixel)
        Me.MW_BTN_AM_Part.Location = New System.Drawing.Point(0, 100)
        Me.MW_BTN_AM_Part.LYO = "GRP=LO"
        Me.MW_BTN_AM_Part.Name = "MW_BTN_AM_Part"
        Me.MW_BTN_AM_Part.Size = New System.Drawing.Size(80, 60)
        Me.MW_BTN_AM_Part.ST = "MW_BTN_AM_Part"
        Me.MW_BTN_AM_Part.SZ = New System.Drawing.Size(80, 60)
        Me.MW_BTN_AM_Part.TabIndex = 0
        Me.MW_BTN_AM_Part.TabStop = False
        Me.MW_BTN_AM_Part.Tag = ""
        Me.MW_BTN_AM_Part.Visible = False
        '
        'MW_BTN_AM_STL_Select
        '
        Me.MW_BTN_AM_STL_Select._Pic = "img_tasche"
        Me.MW_BTN_AM_STL_Select.Align = Alignment2.BC
        Me.MW_BTN_AM_STL_Select.BackColor = System.Drawing.Color.LightGray
        Me.MW_BTN_AM_STL_Select.CT = "STL_Select"
        Me.MW_BTN_AM_STL_Select.Font = New System.Drawing.Font("Segoe UI", 12.0!, System.Drawing.FontStyle.Regular, System.Drawing.GraphicsUnit.Pixel)
        Me.MW_BTN_AM_STL_Select.Location = New System.Drawing.Point(0, 580)
        Me.MW_BTN_AM_STL_Select.LYO = "GRP=LO"
        Me.MW_BTN_AM_STL_Select.Name = "MW_BTN_AM_STL_Select"
        Me.MW_BTN_AM_STL_Select.Size = New System.Drawing.Size(80, 60)
        Me.MW_BTN_AM_STL_Select.ST = "MW_BTN_AM_STL_Select"
        Me.MW_BTN_AM_STL_Select.SZ = New System.Drawing.Size(80, 60)
        Me.MW_BTN_AM_STL_Select.TabIndex = 0
        Me.MW_BTN_AM_STL_Select.TabStop = False
        Me.MW_BTN_AM_STL_Select.Tag = ""
        Me.MW_BTN_AM_STL_Select.Visible = False
        '
        'MW_BTN_AM_STL_Deselect
        '
        Me.MW_BTN_AM_STL_Deselect._Pic = "img_insel"
        Me.MW_BTN_AM_STL_Deselect.Align = Alignment2.BC
        Me.MW_BTN_AM_STL_Deselect.BackColor = System.Drawing.Color.LightGray
        Me.MW_BTN_AM_STL_Deselect.CT = "STL_Deselect"
        Me.MW_BTN_AM_STL_Deselect.Font = New System.Drawing.Font("Segoe UI", 12.0!, System.Drawing.FontStyle.Regular, System.Drawing.GraphicsUnit.Pixel)
        Me.MW_BTN_AM_STL_Deselect.Location = New System.Drawing.Point(0, 640)
        Me.MW_BTN_AM_STL_Deselect.LYO = "GRP=LO"
        Me.MW_BTN_AM_STL_Deselect.Name = "MW_BTN_AM_STL_Deselect"
        Me.MW_BTN_AM_STL_Deselect.Size = New System.Drawing.Size(80, 60)
        Me.MW_BTN_AM_STL_Deselect.ST = "MW_BTN_AM_STL_Deselect"
        Me.MW_BTN_AM_STL_Deselect.SZ = New System.Drawing.Size(80, 60)
        Me.MW_BTN_AM_STL_Deselect.TabIndex = 0
        Me.MW_BTN_AM_STL_Deselect.TabStop = False
        Me.MW_BTN_AM_STL_Deselect.Tag = ""
        Me.MW_BTN_AM_STL_Deselect.Visible = False
        '
        'MW_BTN_STL_OK
        '
        Me.MW_BTN_STL_OK._Pic = "img_stl_yes"
        Me.MW_BTN_STL_OK.Align = Alignment2.BC
        Me.MW_BTN_STL_OK.BackColor = System.Drawing.Color.LightGray
        Me.MW_BTN_STL_OK.CT = ""
        Me.MW_BTN_STL_OK.Font = New System.Drawing.Font("Segoe UI", 12.0!, System.Drawing.FontStyle.Regular, System.Drawing.GraphicsUnit.Pixel)
        Me.MW_BTN_STL_OK.Location = New System.Drawing.Point(0, 700)
        Me.MW_BTN_STL_OK.LYO = "GRP=LO"
        Me.MW_BTN_STL_OK.Name = "MW_BTN_STL_OK"
        Me.MW_BTN_STL_OK.Size = New System.Drawing.Size(80, 60)
        Me.MW_BTN_STL_OK.ST = "btn_stl_ok"
        Me.MW_BTN_STL_OK.SZ = New System.Drawing.Size(80, 60)
        Me.MW_BTN_STL_OK.TabIndex = 0
        Me.MW_BTN_STL_OK.TabStop = False
        Me.MW_BTN_STL_OK.Tag = ""
        Me.MW_BTN_STL_OK.Visible = False
        '
        'MW_BTN_AM_Thread_OL
        '
        Me.MW_BTN_AM_Thread_OL._Pic = "Thread_OL"
        Me.MW_BTN_AM_Thread_OL.Align = Alignment2.Center2
        Me.MW_BTN_AM_Thread_OL.BackColor = System.Drawing.Color.LightGray
        Me.MW_BTN_AM_Thread_OL.CT = "Thread_OL"
        Me.MW_BTN_AM_Thread_OL.Font = New System.Drawing.Font("Segoe UI", 12.0!, System.Drawing.FontStyle.Regular, System.Drawing.GraphicsUnit.Pixel)
        Me.MW_BTN_AM_Thread_OL.Location = New System.Drawing.Point(220, 220)
        Me.MW_BTN_AM_Thread_OL.LYO = ""
        Me.MW_BTN_AM_Thread_OL.Name = "MW_BTN_AM_Thread_OL"
        Me.MW_BTN_AM_Thread_OL.Size = New System.Drawing.Size(60, 60)
        Me.MW_BTN_AM_Thread_OL.ST = "MW_BTN_AM_Thread_OL"
        Me.MW_BTN_AM_Thread_OL.SZ = New System.Drawing.Size(60, 60)
        Me.MW_BTN_AM_Thread_OL.TabIndex = 0
        Me.MW_BTN_AM_Thread_OL.TabStop = False
        Me.MW_BTN_AM_Thread_OL.Tag = ""
        Me.MW_BTN_AM_Thread_OL.Visible = False
        '
        'MW_BTN_AM_Thread_IL
        '
        Me.MW_BTN_AM_Thread_IL._Pic = "Thread_IL"
        Me.MW_BTN_AM_Thread_IL.Align = Alignment2.Center2
        Me.MW_BTN_AM_Thread_IL.BackColor = System.Drawing.Color.LightGray
        Me.MW_BTN_AM_Thread_IL.CT = "Thread_IL"
        Me.MW_BTN_AM_Thread_IL.Font = New System.Drawing.Font("Segoe UI", 12.0!, System.Drawing.FontStyle.Regular, System.Drawing.GraphicsUnit.Pixel)
        Me.MW_BTN_AM_Thread_IL.Location = New System.Drawing.Point(220, 160)
        Me.MW_BTN_AM_Thread_IL.LYO = ""
        Me.MW_BTN_AM_Thread_IL.Name = "MW_BTN_AM_Thread_IL"
        Me.MW_BTN_AM_Thread_IL.Size = New System.Drawing.Size(60, 60)
        Me.MW_BTN_AM_Thread_IL.ST = "MW_BTN_AM_Thread_IL"
        Me.MW_BTN_AM_Thread_IL.SZ = New System.Drawing.Size(60, 60)
        Me.MW_BTN_AM_Thread_IL.TabIndex = 0
        Me.MW_BTN_AM_Thread_IL.TabStop = False
        Me.MW_BTN_AM_Thread_IL.Tag = ""
        Me.MW_BTN_AM_Thread_IL.Visible = False
        '
        'MW_BTN_AM_Thread_OR
        '
        Me.MW_BTN_AM_Thread_OR._Pic = "Thread_OR"
        Me.MW_BTN_AM_Thread_OR.Align = Alignment2.Center2
        Me.MW_BTN_AM_Thread_OR.BackColor = System.Drawing.Color.LightGray
        Me.MW_BTN_AM_Thread_OR.CT = "Thread_OR"
        Me.MW_BTN_AM_Thread_OR.Font = New System.Drawing.Font("Segoe UI", 12.0!, System.Drawing.FontStyle.Regular, System.Drawing.GraphicsUnit.Pixel)
        Me.MW_BTN_AM_Thread_OR.Location = New System.Drawing.Point(220, 100)
        Me.MW_BTN_AM_Thread_OR.LYO = ""
        Me.MW_BTN_AM_Thread_OR.Name = "MW_BTN_AM_Thread_OR"
        Me.MW_BTN_AM_Thread_OR.Size = New System.Drawing.Size(60, 60)
        Me.MW_BTN_AM_Thread_OR.ST = "MW_BTN_AM_Thread_OR"
        Me.MW_BTN_AM_Thread_OR.SZ = New System.Drawing.Size(60, 60)
        Me.MW_BTN_AM_Thread_OR.TabIndex = 0
        Me.MW_BTN_AM_Thread_OR.TabStop = False
        Me.MW_BTN_AM_Thread_OR.Tag = ""
        Me.MW_BTN_AM_Thread_OR.Visible = False
        '
        'MW_BTN_AM_Thread_IR
        '
        Me.MW_BTN_AM_Thread_IR._Pic = "Thread_IR"
        Me.MW_BTN_AM_Thread_IR.Align = Alignment2.Center2
        Me.MW_BTN_AM_Thread_IR.BackColor = System.Drawing.Color.LightGray
        Me.MW_BTN_AM_Thread_IR.CT = "Thread_IR"
        Me.MW_BTN_AM_Thread_IR.Font = New System.Drawing.Font("Segoe UI", 12.0!, System.Drawing.FontStyle.Regular, System.Drawing.GraphicsUnit.Pixel)
        Me.MW_BTN_AM_Thread_IR.Location = New System.Drawing.Point(220, 40)
        Me.MW_BTN_AM_Thread_IR.LYO = ""
        Me.MW_BTN_AM_Thread_IR.Name = "MW_BTN_AM_Thread_IR"
        Me.MW_BTN_AM_Thread_IR.Size = New System.Drawing.Size(60, 60)
        Me.MW_BTN_AM_Thread_IR.ST = "MW_BTN_AM_Thread_IR"
        Me.MW_BTN_AM_Thread_IR.SZ = New System.Drawing.Size(60, 60)
        Me.MW_BTN_AM_Thread_IR.TabIndex = 0
        Me.MW_BTN_AM_Thread_IR.TabStop = False
        Me.MW_BTN_AM_Thread_IR.Tag = ""
        Me.MW_BTN_AM_Thread_IR.Visible = False
        '
        'MW_BTN_AM_T_Ref
        '
        Me.MW_BTN_AM_T_Ref._Pic = "Nullpunkt"
        Me.MW_BTN_AM_T_Ref.Align = Alignment2.BC
        Me.MW_BTN_AM_T_Ref.BackColor = System.Drawing.Color.LightGray
        Me.MW_BTN_AM_T_Ref.CT = "T_Ref"
        Me.MW_BTN_AM_T_Ref.Font = New System.Drawing.Font("Segoe UI", 12.0!, System.Drawing.FontStyle.Regular, System.Drawing.GraphicsUnit.Pixel)
        Me.MW_BTN_AM_T_Ref.Location = New System.Drawing.Point(80, 400)
        Me.MW_BTN_AM_T_Ref.LYO = "GRP=LO"
        Me.MW_BTN_AM_T_Ref.Name = "MW_BTN_AM_T_Ref"
        Me.MW_BTN_AM_T_Ref.Size = New System.Drawing.Size(80, 60)
        Me.MW_BTN_AM_T_Ref.ST = "MW_BTN_AM_T_Ref"
        Me.MW_BTN_AM_T_Ref.SZ = New System.Drawing.Size(80, 60)
        Me.MW_BTN_AM_T_Ref.TabIndex = 0
        Me.MW_BTN_AM_T_Ref.TabStop = False
        Me.MW_BTN_AM_T_Ref.Tag = ""
        Me.MW_BTN_AM_T_Ref.Visible = False
        '
        'MW_BTN_AM_T_Selektieren
        '
        Me.MW_BTN_AM_T_Selektieren._Pic = "Cursor"
        Me.MW_BTN_AM_T_Selektieren.Align = Alignment2.BC
        Me.MW_BTN_AM_T_Selektieren.BackColor = System.Drawing.Color.LightGray
        Me.MW_BTN_AM_T_Selektieren.CT = "Selektieren"
        Me.MW_BTN_AM_T_Selektieren.Font = New System.Drawing.Font("Segoe UI", 12.0!, System.Drawing.FontStyle.Regular, System.Drawing.GraphicsUnit.Pixel)
        Me.MW_BTN_AM_T_Selektieren.Location = New System.Drawing.Point(80, 40)
        Me.MW_BTN_AM_T_Selektieren.LYO = "GRP=LO"
        Me.MW_BTN_AM_T_Selektieren.Name = "MW_BTN_AM_T_Selektieren"
        Me.MW_BTN_AM_T_Selektieren.Size = New System.Drawing.Size(80, 60)
        Me.MW_BTN_AM_T_Selektieren.ST = "MW_BTN_AM_T_Selektieren"
        Me.MW_BTN_AM_T_Selektieren.SZ = New System.Drawing.Size(80, 60)
        Me.MW_BTN_AM_T_Selektieren.TabIndex = 0
        Me.MW_BTN_AM_T_Selektieren.TabStop = False
        Me.MW_BTN_AM_T_Selektieren.Tag = ""
        Me.MW_BTN_AM_T_Selektieren.Visible = False
        '
        'MW_BTN_AM_T_Flip
        '
        Me.MW_BTN_AM_T_Flip._Pic = "Mirror_V"
        Me.MW_BTN_AM_T_Flip.Align = Alignment2.BC
        Me.MW_BTN_AM_T_Flip.BackColor = System.Drawing.Color.LightGray
        Me.MW_BTN_AM_T_Flip.CT = "T_Flip"
        Me.MW_BTN_AM_T_Flip.Font = New System.Drawing.Font("Segoe UI", 12.0!, System.Drawing.FontStyle.Regular, System.Drawing.GraphicsUnit.Pixel)
        Me.MW_BTN_AM_T_Flip.Location = New System.Drawing.Point(80, 160)
        Me.MW_BTN_AM_T_Flip.LYO = "GRP=LO"
        Me.MW_BTN_AM_T_Flip.Name = "MW_BTN_AM_T_Flip"
        Me.MW_BTN_AM_T_Flip.Size = New System.Drawing.Size(80, 60)
        Me.MW_BTN_AM_T_Flip.ST = "MW_BTN_AM_T_Flip"
        Me.MW_BTN_AM_T_Flip.SZ = New System.Drawing.Size(80, 60)
        Me.MW_BTN_AM_T_Flip.TabIndex = 0
        Me.MW_BTN_AM_T_Flip.TabStop = False
        Me.MW_BTN_AM_T_Flip.Tag = ""
        Me.MW_BTN_AM_T_Flip.Visible = False
        '
        'MW_BTN_AM_T_Stamp
        '
        Me.MW_BTN_AM_T_Stamp._Pic = "Stempel"
        Me.MW_BTN_AM_T_Stamp.AccessibleRole = System.Windows.Forms.AccessibleRole.None
        Me.MW_BTN_AM_T_Stamp.Align = Alignment2.BC
        Me.MW_BTN_AM_T_Stamp.BackColor = System.Drawing.Color.LightGray
        Me.MW_BTN_AM_T_Stamp.CT = "T_Stamp"
        Me.MW_BTN_AM_T_Stamp.Font = New System.Drawing.Font("Segoe UI", 12.0!, System.Drawing.FontStyle.Regular, System.Drawing.GraphicsUnit.Pixel)
        Me.MW_BTN_AM_T_Stamp.Location = New System.Drawing.Point(80, 340)
        Me.MW_BTN_AM_T_Stamp.LYO = "GRP=LO"
        Me.MW_BTN_AM_T_Stamp.Name = "MW_BTN_AM_T_Stamp"
        Me.MW_BTN_AM_T_Stamp.Size = New System.Drawing.Size(80, 60)
        Me.MW_BTN_AM_T_Stamp.ST = "MW_BTN_AM_T_Stamp"
        Me.MW_BTN_AM_T_Stamp.SZ = New System.Drawing.Size(80, 60)
        Me.MW_BTN_AM_T_Stamp.TabIndex = 0
        Me.MW_BTN_AM_T_Stamp.TabStop = False
        Me.MW_BTN_AM_T_Stamp.Tag = ""
        Me.MW_BTN_AM_T_Stamp.Visible = False
        '
        'MW_BTN_AM_T_Tile
        '
        Me.MW_BTN_AM_T_Tile._Pic = "Tile"
        Me.MW_BTN_AM_T_Tile.Align = Alignment2.BC
        Me.MW_BTN_AM_T_Tile.BackColor = System.Drawing.Color.LightGray
        Me.MW_BTN_AM_T_Tile.CT = "T_Tile"
        Me.MW_BTN_AM_T_Tile.Font = New System.Drawing.Font("Segoe UI", 12.0!, System.Drawing.FontStyle.Regular, System.Drawing.GraphicsUnit.Pixel)
        Me.MW_BTN_AM_T_Tile.Location = New System.Drawing.Point(80, 280)
        Me.MW_BTN_AM_T_Tile.LYO = "GRP=LO"
        Me.MW_BTN_AM_T_Tile.Name = "MW_BTN_AM_T_Tile"
        Me.MW_BTN_AM_T_Tile.Size = New System.Drawing.Size(80, 60)
        Me.MW_BTN_AM_T_Tile.ST = "MW_BTN_AM_T_Tile"
        Me.MW_BTN_AM_T_Tile.SZ = New System.Drawing.Size(80, 60)
        Me.MW_BTN_AM_T_Tile.TabIndex = 0
        Me.MW_BTN_AM_T_Tile.TabStop = False
        Me.MW_BTN_AM_T_Tile.Tag = ""
        Me.MW_BTN_AM_T_Tile.Visible = False
        '
        'MW_BTN_GM_Left
        '
        Me.MW_BTN_GM_Left._Pic = "Links"
        Me.MW_BTN_GM_Left.Align = Alignment2.Center2
        Me.MW_BTN_GM_Left.BackColor = System.Drawing.Color.LightGray
        Me.MW_BTN_GM_Left.CT = "Left"
        Me.MW_BTN_GM_Left.Font = New System.Drawing.Font("Segoe UI", 12.0!, System.Drawing.FontStyle.Regular, System.Drawing.GraphicsUnit.Pixel)
        Me.MW_BTN_GM_Left.Location = New System.Drawing.Point(160, 460)
        Me.MW_BTN_GM_Left.LYO = "GRP=LO"
        Me.MW_BTN_GM_Left.Name = "MW_BTN_GM_Left"
        Me.MW_BTN_GM_Left.Size = New System.Drawing.Size(60, 60)
        Me.MW_BTN_GM_Left.ST = "MW_BTN_GM_Left"
        Me.MW_BTN_GM_Left.SZ = New System.Drawing.Size(60, 60)
        Me.MW_BTN_GM_Left.TabIndex = 0
        Me.MW_BTN_GM_Left.TabStop = False
        Me.MW_BTN_GM_Left.Tag = ""
        Me.MW_BTN_GM_Left.Visible = False
        '
        'MW_BTN_GM_Direct
        '
        Me.MW_BTN_GM_Direct._Pic = "Mitte"
        Me.MW_BTN_GM_Direct.Align = Alignment2.Center2
        Me.MW_BTN_GM_Direct.BackColor = System.Drawing.Color.LightGray
        Me.MW_BTN_GM_Direct.CT = "Direct"
        Me.MW_BTN_GM_Direct.Font = New System.Drawing.Font("Segoe UI", 12.0!, System.Drawing.FontStyle.Regular, System.Drawing.GraphicsUnit.Pixel)
        Me.MW_BTN_GM_Direct.Location = New System.Drawing.Point(160, 400)
        Me.MW_BTN_GM_Direct.LYO = "GRP=LO"
        Me.MW_BTN_GM_Direct.Name = "MW_BTN_GM_Direct"
        Me.MW_BTN_GM_Direct.Size = New System.Drawing.Size(60, 60)
        Me.MW_BTN_GM_Direct.ST = "MW_BTN_GM_Direct"
        Me.MW_BTN_GM_Direct.SZ = New System.Drawing.Size(60, 60)
        Me.MW_BTN_GM_Direct.TabIndex = 0
        Me.MW_BTN_GM_Direct.TabStop = False
        Me.MW_BTN_GM_Direct.Tag = ""
        Me.MW_BTN_GM_Direct.Visible = False
        '
        'MW_BTN_GM_Right
        '
        Me.MW_BTN_GM_Right._Pic = "Links;180"
        Me.MW_BTN_GM_Right.Align = Alignment2.Center2
        Me.MW_BTN_GM_Right.BackColor = System.Drawing.Color.LightGray
        Me.MW_BTN_GM_Right.CT = "Right"
        Me.MW_BTN_GM_Right.Font = New System.Drawing.Font("Segoe UI", 12.0!, System.Drawing.FontStyle.Regular, System.Drawing.GraphicsUnit.Pixel)
        Me.MW_BTN_GM_Right.Location = New System.Drawing.Point(160, 520)
        Me.MW_BTN_GM_Right.LYO = "GRP=LO"
        Me.MW_BTN_GM_Right.Name = "MW_BTN_GM_Right"
        Me.MW_BTN_GM_Right.Size = New System.Drawing.Size(60, 60)
        Me.MW_BTN_GM_Right.ST = "MW_BTN_GM_Right"
        Me.MW_BTN_GM_Right.SZ = New System.Drawing.Size(60, 60)
        Me.MW_BTN_GM_Right.TabIndex = 0
        Me.MW_BTN_GM_Right.TabStop = False
        Me.MW_BTN_GM_Right.Tag = ""
        Me.MW_BTN_GM_Right.Visible = False
        '
        'MW_BTN_OM_Auto
        '
        Me.MW_BTN_OM_Auto._Pic = "img_zahnrad"
        Me.MW_BTN_OM_Auto.Align = Alignment2.Center2
        Me.MW_BTN_OM_Auto.BackColor = System.Drawing.Color.LightGray
        Me.MW_BTN_OM_Auto.CT = "Auto"
        Me.MW_BTN_OM_Auto.Font = New System.Drawing.Font("Segoe UI", 12.0!, System.Drawing.FontStyle.Regular, System.Drawing.GraphicsUnit.Pixel)
        Me.MW_BTN_OM_Auto.Location = New System.Drawing.Point(160, 40)
        Me.MW_BTN_OM_Auto.LYO = "GRP=LO"
        Me.MW_BTN_OM_Auto.Name = "MW_BTN_OM_Auto"
        Me.MW_BTN_OM_Auto.Size = New System.Drawing.Size(60, 60)
        Me.MW_BTN_OM_Auto.ST = "MW_BTN_OM_Auto"
        Me.MW_BTN_OM_Auto.SZ = New System.Drawing.Size(60, 60)
        Me.MW_BTN_OM_Auto.TabIndex = 0
        Me.MW_BTN_OM_Auto.TabStop = False
        Me.MW_BTN_OM_Auto.Tag = ""
        Me.MW_BTN_OM_Auto.Visible = False
        '
        'MW_BTN_OM_Manual
        '
        Me.MW_BTN_OM_Manual._Pic = "img_hand"
        Me.MW_BTN_OM_Manual.Align = Alignment2.Center2
        Me.MW_BTN_OM_Manual.BackColor = System.Drawing.Color.LightGray
        Me.MW_BTN_OM_Manual.CT = "Manual"
        Me.MW_BTN_OM_Manual.Font = New System.Drawing.Font("Segoe UI", 12.0!, System.Drawing.FontStyle.Regular, System.Drawing.GraphicsUnit.Pixel)
        Me.MW_BTN_OM_Manual.Location = New System.Drawing.Point(160, 100)
        Me.MW_BTN_OM_Manual.LYO = "GRP=LO"
        Me.MW_BTN_OM_Manual.Name = "MW_BTN_OM_Manual"
        Me.MW_BTN_OM_Manual.Size = New System.Drawing.Size(60, 60)
        Me.MW_BTN_OM_Manual.ST = "MW_BTN_OM_Manual"
        Me.MW_BTN_OM_Manual.SZ = New System.Drawing.Size(60, 60)
        Me.MW_BTN_OM_Manual.TabIndex = 0
        Me.MW_BTN_OM_Manual.TabStop = False
        Me.MW_BTN_OM_Manual.Tag = ""
        Me.MW_BTN_OM_Manual.Visible = False
        '
        'MW_BTN_Complete
        '
        Me.MW_BTN_Complete._Pic = "img_yes"
        Me.MW_BTN_Complete.Align = Alignment2.Center2
        Me.MW_BTN_Complete.BackColor = System.Drawing.Color.LightGray
        Me.MW_BTN_Complete.CT = ""
        Me.MW_BTN_Complete.Font = New System.Drawing.Font("Segoe UI", 12.0!, System.Drawing.FontStyle.Regular, System.Drawing.GraphicsUnit.Pixel)
        Me.MW_BTN_Complete.Location = New System.Drawing.Point(160, 160)
        Me.MW_BTN_Complete.LYO = "GRP=LO"
        Me.MW_BTN_Complete.Name = "MW_BTN_Complete"
        Me.MW_BTN_Complete.Size = New System.Drawing.Size(60, 60)
        Me.MW_BTN_Complete.ST = "MW_BTN_Complete"
        Me.MW_BTN_Complete.SZ = New System.Drawing.Size(60, 60)
        Me.MW_BTN_Complete.TabIndex = 0
        Me.MW_BTN_Complete.TabStop = False
        Me.MW_BTN_Complete.Tag = ""
        Me.MW_BTN_Complete.Visible = False
        '
        'MW_BTN_PS_Auto
        '
        Me.MW_BTN_PS_Auto._Pic = "img_punkt_normal"
        Me.MW_BTN_PS_Auto.Align = Alignment2.Center2
        Me.MW_BTN_PS_Auto.BackColor = System.Drawing.Color.LightGray
        Me.MW_BTN_PS_Auto.CT = "Auto"
        Me.MW_BTN_PS_Auto.Font = New System.Drawing.Font("Segoe UI", 12.0!, System.Drawing.FontStyle.Regular, System.Drawing.GraphicsUnit.Pixel)
        Me.MW_BTN_PS_Auto.Location = New System.Drawing.Point(160, 220)
        Me.MW_BTN_PS_Auto.LYO = "GRP=LO"
        Me.MW_BTN_PS_Auto.Name = "MW_BTN_PS_Auto"
        Me.MW_BTN_PS_Auto.Size = New System.Drawing.Size(60, 60)
        Me.MW_BTN_PS_Auto.ST = "MW_BTN_PS_Auto"
        Me.MW_BTN_PS_Auto.SZ = New System.Drawing.Size(60, 60)
        Me.MW_BTN_PS_Auto.TabIndex = 0
        Me.MW_BTN_PS_Auto.TabStop = False
        Me.MW_BTN_PS_Auto.Tag = ""
        Me.MW_BTN_PS_Auto.Visible = False
        '
        'MW_BTN_PS_Intersection
        '
        Me.MW_BTN_PS_Intersection._Pic = "img_schnittpunkt"
        Me.MW_BTN_PS_Intersection.Align = Alignment2.Center2
        Me.MW_BTN_PS_Intersection.BackColor = System.Drawing.Color.LightGray
        Me.MW_BTN_PS_Intersection.CT = "Intersection"
        Me.MW_BTN_PS_Intersection.Font = New System.Drawing.Font("Segoe UI", 12.0!, System.Drawing.FontStyle.Regular, System.Drawing.GraphicsUnit.Pixel)
        Me.MW_BTN_PS_Intersection.Location = New System.Drawing.Point(160, 280)
        Me.MW_BTN_PS_Intersection.LYO = "GRP=LO"
    End Sub
End Class
End Namespace
