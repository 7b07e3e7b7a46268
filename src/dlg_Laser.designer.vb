Namespace Calleza
<Global.Microsoft.VisualBasic.CompilerServices.DesignerGenerated()> _
Partial Class dlg_Laser
    Inherits DialogBase

    'Das Formular überschreibt den Löschvorgang, um die Komponentenliste zu bereinigen.
    <System.Diagnostics.DebuggerNonUserCode()> _
    Protected Overrides Sub Dispose(ByVal disposing As Boolean)
        Try
            If disposing AndAlso components IsNot Nothing Then
                components.Dispose()
            End If
        Finally
            MyBase.Dispose(disposing)
        End Try
    End Sub

    'Wird vom Windows Form-Designer benötigt.
    Private components As System.ComponentModel.IContainer

    'Hinweis: Die folgende Prozedur ist für den Windows Form-Designer erforderlich.
    'Das Bearbeiten ist mit dem Windows Form-Designer möglich.  
    'Das Bearbeiten mit dem Code-Editor ist nicht möglich.
    <System.Diagnostics.DebuggerStepThrough()> _
    Private Sub InitializeComponent()
        LA_img_Preview = New Calleza.RenderedPicture()
        LA_UD_Length = New Calleza.NumericUpDownControl()
        LA_ud_Width = New Calleza.NumericUpDownControl()
        LA_btn_Cancel = New Calleza.PictureButton()
        LA_btn_Prog = New Calleza.PictureButton()
        LA_ud_Grid = New Calleza.NumericUpDownControl()
        LA_lst_Dir = New Calleza.DropDown2()
        LA_ud_P_Min = New Calleza.NumericUpDownControl()
        LA_ud_P_Max = New Calleza.NumericUpDownControl()
        LA_ud_L_Min = New Calleza.NumericUpDownControl()
        LA_ud_L_Max = New Calleza.NumericUpDownControl()
        LA_lst_Zero = New Calleza.DropDown2()
        LA_ud_Acc_Dist = New Calleza.NumericUpDownControl()
        LA_ud_Feed = New Calleza.NumericUpDownControl()
        LA_chk_Strict = New Calleza.ImageCheckBox()
        LA_lbl_Width = New Calleza.LabelControl()
        LA_LBL_Length = New Calleza.LabelControl()
        LA_lbl_Grid = New Calleza.LabelControl()
        LA_lbl_P_Max = New Calleza.LabelControl()
        LA_lbl_P_Min = New Calleza.LabelControl()
        LA_lbl_Feed = New Calleza.LabelControl()
        LA_lbl_Dir = New Calleza.LabelControl()
        LA_lbl_L_Max = New Calleza.LabelControl()
        LA_lbl_L_Min = New Calleza.LabelControl()
        LA_lbl_Acc_Dist = New Calleza.LabelControl()
        LA_lbl_Zero = New Calleza.LabelControl()
        CType(LA_img_Preview, System.ComponentModel.ISupportInitialize).BeginInit()
        CType(LA_btn_Cancel, System.ComponentModel.ISupportInitialize).BeginInit()
        CType(LA_btn_Prog, System.ComponentModel.ISupportInitialize).BeginInit()
        Me.SuspendLayout()
        '
        'LA_img_Preview
        '
        LA_img_Preview.PicturePath = ""
        LA_img_Preview.BackgroundImageLayout = System.Windows.Forms.ImageLayout.Zoom
        LA_img_Preview.ControlText = ""
        LA_img_Preview.Font = New System.Drawing.Font("Segoe UI", 12.0!, System.Drawing.FontStyle.Regular, System.Drawing.GraphicsUnit.Pixel)
        LA_img_Preview.Location = New System.Drawing.Point(0, 0)
        LA_img_Preview.LayoutName = "X=1;Y=1;H=14"
        LA_img_Preview.Name = "LA_img_Preview"
        LA_img_Preview.Size = New System.Drawing.Size(300, 300)
        LA_img_Preview.ToolTipText = ""
        LA_img_Preview.DefaultSize = New System.Drawing.Size(300, 300)
        LA_img_Preview.TabIndex = 0
        LA_img_Preview.TabStop = False
        LA_img_Preview.Tag = ""
        '
        'LA_UD_Length
        '
        LA_UD_Length.Auto = False
        LA_UD_Length.BackColor = System.Drawing.Color.White
        LA_UD_Length.ControlText = "H"
        LA_UD_Length.Custom_Format = ""
        LA_UD_Length.Def = 100.0R
        LA_UD_Length.Inc = -1.0R
        LA_UD_Length.Location = New System.Drawing.Point(380, 20)
        LA_UD_Length.LayoutName = "X=4;Y=2"
        LA_UD_Length.Margin = New System.Windows.Forms.Padding(5)
        LA_UD_Length.Max = 10000.0R
        LA_UD_Length.Min = 1.0R
        LA_UD_Length.Name = "LA_UD_Length"
        LA_UD_Length.OPS = ""
        LA_UD_Length.Size = New System.Drawing.Size(100, 20)
        LA_UD_Length.ToolTipText = "LA_UD_Length"
        LA_UD_Length.Stellen = -1
        LA_UD_Length.Steps = True
        LA_UD_Length.DefaultSize = New System.Drawing.Size(100, 20)
        LA_UD_Length.TabIndex = 0
        LA_UD_Length.Tag = ""
        LA_UD_Length.Unit = Calleza.Unit2.Length
        '
        'LA_ud_Width
        '
        LA_ud_Width.Auto = False
        LA_ud_Width.BackColor = System.Drawing.Color.White
        LA_ud_Width.ControlText = "W"
        LA_ud_Width.Custom_Format = ""
        LA_ud_Width.Def = 100.0R
        LA_ud_Width.Inc = -1.0R
        LA_ud_Width.Location = New System.Drawing.Point(380, 0)
        LA_ud_Width.LayoutName = "X=4;Y=1"
        LA_ud_Width.Margin = New System.Windows.Forms.Padding(5)
        LA_ud_Width.Max = 10000.0R
        LA_ud_Width.Min = 1.0R
        LA_ud_Width.Name = "LA_ud_Width"
        LA_ud_Width.OPS = ""
        LA_ud_Width.Size = New System.Drawing.Size(100, 20)
        LA_ud_Width.ToolTipText = "LA_ud_Width"
        LA_ud_Width.Stellen = -1
        LA_ud_Width.Steps = True
        LA_ud_Width.DefaultSize = New System.Drawing.Size(100, 20)
        LA_ud_Width.TabIndex = 0
        LA_ud_Width.Tag = ""
        LA_ud_Width.Unit = Calleza.Unit2.Length
        '
        'LA_btn_Cancel
        '
        LA_btn_Cancel.PictureSpec = "No"
        LA_btn_Cancel.Align = Calleza.Alignment2.Center2
        LA_btn_Cancel.ControlText = "Cancel"
        LA_btn_Cancel.Font = New System.Drawing.Font("Segoe UI", 12.0!, System.Drawing.FontStyle.Regular, System.Drawing.GraphicsUnit.Pixel)
        LA_btn_Cancel.Location = New System.Drawing.Point(0, 300)
        LA_btn_Cancel.LayoutName = "X=3;Y=13"
        LA_btn_Cancel.Name = "LA_btn_Cancel"
        LA_btn_Cancel.Size = New System.Drawing.Size(100, 30)
        LA_btn_Cancel.ToolTipText = "Cancel"
        LA_btn_Cancel.DefaultSize = New System.Drawing.Size(100, 30)
        LA_btn_Cancel.TabIndex = 0
        LA_btn_Cancel.TabStop = False
        LA_btn_Cancel.Tag = ""
        '
        'LA_btn_Prog
        '
        LA_btn_Prog.PictureSpec = "img_yes"
        LA_btn_Prog.Align = Calleza.Alignment2.Center2
        LA_btn_Prog.ControlText = "Prog"
        LA_btn_Prog.Font = New System.Drawing.Font("Segoe UI", 12.0!, System.Drawing.FontStyle.Regular, System.Drawing.GraphicsUnit.Pixel)
        LA_btn_Prog.Location = New System.Drawing.Point(100, 300)
        LA_btn_Prog.LayoutName = "X=4;Y=13"
        LA_btn_Prog.Name = "LA_btn_Prog"
        LA_btn_Prog.Size = New System.Drawing.Size(100, 30)
        LA_btn_Prog.ToolTipText = "LA_btn_Prog"
        LA_btn_Prog.DefaultSize = New System.Drawing.Size(100, 30)
        LA_btn_Prog.TabIndex = 0
        LA_btn_Prog.TabStop = False
        LA_btn_Prog.Tag = ""
        '
        'LA_ud_Grid
        '
        LA_ud_Grid.Auto = False
        LA_ud_Grid.BackColor = System.Drawing.Color.White
        LA_ud_Grid.ControlText = ""
        LA_ud_Grid.Custom_Format = ""
        LA_ud_Grid.Def = 1.0R
        LA_ud_Grid.Inc = -1.0R
        LA_ud_Grid.Location = New System.Drawing.Point(380, 40)
        LA_ud_Grid.LayoutName = "X=4;Y=3"
        LA_ud_Grid.Margin = New System.Windows.Forms.Padding(5)
        LA_ud_Grid.Max = 10.0R
        LA_ud_Grid.Min = 0.01R
        LA_ud_Grid.Name = "LA_ud_Grid"
        LA_ud_Grid.OPS = ""
        LA_ud_Grid.Size = New System.Drawing.Size(100, 20)
        LA_ud_Grid.ToolTipText = "LA_ud_Grid"
        LA_ud_Grid.Stellen = -1
        LA_ud_Grid.Steps = True
        LA_ud_Grid.DefaultSize = New System.Drawing.Size(100, 20)
        LA_ud_Grid.TabIndex = 0
        LA_ud_Grid.Tag = ""
        LA_ud_Grid.Unit = Calleza.Unit2.Length
        '
        'LA_lst_Dir
        '
        LA_lst_Dir.BackColor = System.Drawing.Color.White
        LA_lst_Dir.ControlText = ""
        LA_lst_Dir.Font = New System.Drawing.Font("Segoe UI", 12.0!, System.Drawing.FontStyle.Regular, System.Drawing.GraphicsUnit.Pixel)
        LA_lst_Dir.ForeColor = System.Drawing.Color.Black
        LA_lst_Dir.Items = "0;1;2"
        LA_lst_Dir.Location = New System.Drawing.Point(380, 160)
        LA_lst_Dir.LayoutName = "X=4;Y=9"
        LA_lst_Dir.Margin = New System.Windows.Forms.Padding(5)
        LA_lst_Dir.Name = "LA_lst_Dir"
        LA_lst_Dir.Size = New System.Drawing.Size(100, 20)
        LA_lst_Dir.ToolTipText = "LA_lst_Dir"
        LA_lst_Dir.DefaultSize = New System.Drawing.Size(100, 20)
        LA_lst_Dir.TabIndex = 0
        LA_lst_Dir.Tag = ""
        LA_lst_Dir.DropType = Calleza.DataDialogType.Presets
        '
        'LA_ud_P_Min
        '
        LA_ud_P_Min.Auto = False
        LA_ud_P_Min.BackColor = System.Drawing.Color.White
        LA_ud_P_Min.ControlText = ""
        LA_ud_P_Min.Custom_Format = ""
        LA_ud_P_Min.Def = 0.0R
        LA_ud_P_Min.Inc = -1.0R
        LA_ud_P_Min.Location = New System.Drawing.Point(380, 80)
        LA_ud_P_Min.LayoutName = "X=4;Y=5"
        LA_ud_P_Min.Margin = New System.Windows.Forms.Padding(5)
        LA_ud_P_Min.Max = 100.0R
        LA_ud_P_Min.Min = 0.0R
        LA_ud_P_Min.Name = "LA_ud_P_Min"
        LA_ud_P_Min.OPS = ""
        LA_ud_P_Min.Size = New System.Drawing.Size(100, 20)
        LA_ud_P_Min.ToolTipText = "LA_ud_P_Min"
        LA_ud_P_Min.Stellen = -1
        LA_ud_P_Min.Steps = True
        LA_ud_P_Min.DefaultSize = New System.Drawing.Size(100, 20)
        LA_ud_P_Min.TabIndex = 0
        LA_ud_P_Min.Tag = ""
        LA_ud_P_Min.Unit = Calleza.Unit2.Prozent
        '
        'LA_ud_P_Max
        '
        LA_ud_P_Max.Auto = False
        LA_ud_P_Max.BackColor = System.Drawing.Color.White
        LA_ud_P_Max.ControlText = ""
        LA_ud_P_Max.Custom_Format = ""
        LA_ud_P_Max.Def = 100.0R
        LA_ud_P_Max.Inc = -1.0R
        LA_ud_P_Max.Location = New System.Drawing.Point(380, 100)
        LA_ud_P_Max.LayoutName = "X=4;Y=6"
        LA_ud_P_Max.Margin = New System.Windows.Forms.Padding(5)
        LA_ud_P_Max.Max = 100.0R
        LA_ud_P_Max.Min = 0.0R
        LA_ud_P_Max.Name = "LA_ud_P_Max"
        LA_ud_P_Max.OPS = ""
        LA_ud_P_Max.Size = New System.Drawing.Size(100, 20)
        LA_ud_P_Max.ToolTipText = "LA_ud_P_Max"
        LA_ud_P_Max.Stellen = -1
        LA_ud_P_Max.Steps = True
        LA_ud_P_Max.DefaultSize = New System.Drawing.Size(100, 20)
        LA_ud_P_Max.TabIndex = 0
        LA_ud_P_Max.Tag = ""
        LA_ud_P_Max.Unit = Calleza.Unit2.Prozent
        '
        'LA_ud_L_Min
        '
        LA_ud_L_Min.Auto = False
        LA_ud_L_Min.BackColor = System.Drawing.Color.White
        LA_ud_L_Min.ControlText = ""
        LA_ud_L_Min.Custom_Format = ""
        LA_ud_L_Min.Def = 100.0R
        LA_ud_L_Min.Inc = -1.0R
        LA_ud_L_Min.Location = New System.Drawing.Point(380, 120)
        LA_ud_L_Min.LayoutName = "X=4;Y=7"
        LA_ud_L_Min.Margin = New System.Windows.Forms.Padding(5)
        LA_ud_L_Min.Max = 100.0R
        LA_ud_L_Min.Min = 0.0R
        LA_ud_L_Min.Name = "LA_ud_L_Min"
        LA_ud_L_Min.OPS = ""
        LA_ud_L_Min.Size = New System.Drawing.Size(100, 20)
        LA_ud_L_Min.ToolTipText = "LA_ud_L_Min"
        LA_ud_L_Min.Stellen = -1
        LA_ud_L_Min.Steps = True
        LA_ud_L_Min.DefaultSize = New System.Drawing.Size(100, 20)
        LA_ud_L_Min.TabIndex = 0
        LA_ud_L_Min.Tag = ""
        LA_ud_L_Min.Unit = Calleza.Unit2.Prozent
        '
        'LA_ud_L_Max
        '
        LA_ud_L_Max.Auto = False
        LA_ud_L_Max.BackColor = System.Drawing.Color.White
        LA_ud_L_Max.ControlText = ""
        LA_ud_L_Max.Custom_Format = ""
        LA_ud_L_Max.Def = 100.0R
        LA_ud_L_Max.Inc = -1.0R
        LA_ud_L_Max.Location = New System.Drawing.Point(380, 140)
        LA_ud_L_Max.LayoutName = "X=4;Y=8"
        LA_ud_L_Max.Margin = New System.Windows.Forms.Padding(5)
        LA_ud_L_Max.Max = 100.0R
        LA_ud_L_Max.Min = 0.0R
        LA_ud_L_Max.Name = "LA_ud_L_Max"
        LA_ud_L_Max.OPS = ""
        LA_ud_L_Max.Size = New System.Drawing.Size(100, 20)
        LA_ud_L_Max.ToolTipText = "LA_ud_L_Max"
        LA_ud_L_Max.Stellen = -1
        LA_ud_L_Max.Steps = True
        LA_ud_L_Max.DefaultSize = New System.Drawing.Size(100, 20)
        LA_ud_L_Max.TabIndex = 0
        LA_ud_L_Max.Tag = ""
        LA_ud_L_Max.Unit = Calleza.Unit2.Prozent
        '
        'LA_lst_Zero
        '
        LA_lst_Zero.BackColor = System.Drawing.Color.White
        LA_lst_Zero.ControlText = ""
        LA_lst_Zero.Font = New System.Drawing.Font("Segoe UI", 12.0!, System.Drawing.FontStyle.Regular, System.Drawing.GraphicsUnit.Pixel)
        LA_lst_Zero.ForeColor = System.Drawing.Color.Black
        LA_lst_Zero.Items = "0;1"
        LA_lst_Zero.Location = New System.Drawing.Point(380, 180)
        LA_lst_Zero.LayoutName = "X=4;Y=10"
        LA_lst_Zero.Margin = New System.Windows.Forms.Padding(5)
        LA_lst_Zero.Name = "LA_lst_Zero"
        LA_lst_Zero.Size = New System.Drawing.Size(100, 20)
        LA_lst_Zero.ToolTipText = "LA_lst_Zero"
        LA_lst_Zero.DefaultSize = New System.Drawing.Size(100, 20)
        LA_lst_Zero.TabIndex = 0
        LA_lst_Zero.Tag = ""
        LA_lst_Zero.DropType = Calleza.DataDialogType.Presets
        '
        'LA_ud_Acc_Dist
        '
        LA_ud_Acc_Dist.Auto = False
        LA_ud_Acc_Dist.BackColor = System.Drawing.Color.White
        LA_ud_Acc_Dist.ControlText = ""
        LA_ud_Acc_Dist.Custom_Format = ""
        LA_ud_Acc_Dist.Def = 5.0R
        LA_ud_Acc_Dist.Inc = -1.0R
        LA_ud_Acc_Dist.Location = New System.Drawing.Point(380, 200)
        LA_ud_Acc_Dist.LayoutName = "X=4;Y=11"
        LA_ud_Acc_Dist.Margin = New System.Windows.Forms.Padding(5)
        LA_ud_Acc_Dist.Max = 100.0R
        LA_ud_Acc_Dist.Min = 0.1R
        LA_ud_Acc_Dist.Name = "LA_ud_Acc_Dist"
        LA_ud_Acc_Dist.OPS = ""
        LA_ud_Acc_Dist.Size = New System.Drawing.Size(100, 20)
        LA_ud_Acc_Dist.ToolTipText = "LA_ud_Acc_Dist"
        LA_ud_Acc_Dist.Stellen = -1
        LA_ud_Acc_Dist.Steps = True
        LA_ud_Acc_Dist.DefaultSize = New System.Drawing.Size(100, 20)
        LA_ud_Acc_Dist.TabIndex = 0
        LA_ud_Acc_Dist.Tag = ""
        LA_ud_Acc_Dist.Unit = Calleza.Unit2.Length
        '
        'LA_ud_Feed
        '
        LA_ud_Feed.Auto = False
        LA_ud_Feed.BackColor = System.Drawing.Color.White
        LA_ud_Feed.ControlText = ""
        LA_ud_Feed.Custom_Format = ""
        LA_ud_Feed.Def = 16.0R
        LA_ud_Feed.Inc = -1.0R
        LA_ud_Feed.Location = New System.Drawing.Point(380, 60)
        LA_ud_Feed.LayoutName = "X=4;Y=4"
        LA_ud_Feed.Margin = New System.Windows.Forms.Padding(5)
        LA_ud_Feed.Max = 1000.0R
        LA_ud_Feed.Min = 0.1R
        LA_ud_Feed.Name = "LA_ud_Feed"
        LA_ud_Feed.OPS = ""
        LA_ud_Feed.Size = New System.Drawing.Size(100, 20)
        LA_ud_Feed.ToolTipText = "LA_ud_Feed"
        LA_ud_Feed.Stellen = -1
        LA_ud_Feed.Steps = True
        LA_ud_Feed.DefaultSize = New System.Drawing.Size(100, 20)
        LA_ud_Feed.TabIndex = 0
        LA_ud_Feed.Tag = ""
        LA_ud_Feed.Unit = Calleza.Unit2.Feed
        '
        'LA_chk_Strict
        '
        LA_chk_Strict.BackColor = System.Drawing.Color.White
        LA_chk_Strict.ControlText = ""
        LA_chk_Strict.DefaultValue = False
        LA_chk_Strict.ForeColor = System.Drawing.Color.Black
        LA_chk_Strict.Location = New System.Drawing.Point(300, 220)
        LA_chk_Strict.LayoutName = "X=3;Y=12;L=2"
        LA_chk_Strict.Name = "LA_chk_Strict"
        LA_chk_Strict.Size = New System.Drawing.Size(100, 20)
        LA_chk_Strict.ToolTipText = "LA_chk_Strict"
        LA_chk_Strict.DefaultSize = New System.Drawing.Size(100, 20)
        LA_chk_Strict.TabIndex = 0
        '
        'LA_lbl_Width
        '
        LA_lbl_Width.ControlText = ""
        LA_lbl_Width.Font = New System.Drawing.Font("Segoe UI", 12.0!, System.Drawing.FontStyle.Regular, System.Drawing.GraphicsUnit.Pixel)
        LA_lbl_Width.ForeColor = System.Drawing.Color.Black
        LA_lbl_Width.Location = New System.Drawing.Point(300, 0)
        LA_lbl_Width.LayoutName = "X=3;Y=1"
        LA_lbl_Width.Name = "LA_lbl_Width"
        LA_lbl_Width.Size = New System.Drawing.Size(80, 20)
        LA_lbl_Width.ToolTipText = "LA_ud_Width"
        LA_lbl_Width.DefaultSize = New System.Drawing.Size(80, 20)
        LA_lbl_Width.TabIndex = 3
        LA_lbl_Width.Tag = ""
        LA_lbl_Width.Text = "Breite:"
        LA_lbl_Width.TextAlign = System.Drawing.ContentAlignment.TopRight
        '
        'LA_LBL_Length
        '
        LA_LBL_Length.ControlText = ""
        LA_LBL_Length.Font = New System.Drawing.Font("Segoe UI", 12.0!, System.Drawing.FontStyle.Regular, System.Drawing.GraphicsUnit.Pixel)
        LA_LBL_Length.ForeColor = System.Drawing.Color.Black
        LA_LBL_Length.Location = New System.Drawing.Point(300, 20)
        LA_LBL_Length.LayoutName = "X=3;Y=2"
        LA_LBL_Length.Name = "LA_LBL_Length"
        LA_LBL_Length.Size = New System.Drawing.Size(80, 20)
        LA_LBL_Length.ToolTipText = "LA_UD_Length"
        LA_LBL_Length.DefaultSize = New System.Drawing.Size(80, 20)
        LA_LBL_Length.TabIndex = 4
        LA_LBL_Length.Tag = ""
        LA_LBL_Length.Text = "Länge:"
        LA_LBL_Length.TextAlign = System.Drawing.ContentAlignment.TopRight
        '
        'LA_lbl_Grid
        '
        LA_lbl_Grid.ControlText = ""
        LA_lbl_Grid.Font = New System.Drawing.Font("Segoe UI", 12.0!, System.Drawing.FontStyle.Regular, System.Drawing.GraphicsUnit.Pixel)
        LA_lbl_Grid.ForeColor = System.Drawing.Color.Black
        LA_lbl_Grid.Location = New System.Drawing.Point(300, 40)
        LA_lbl_Grid.LayoutName = "X=3;Y=3"
        LA_lbl_Grid.Name = "LA_lbl_Grid"
        LA_lbl_Grid.Size = New System.Drawing.Size(80, 20)
        LA_lbl_Grid.ToolTipText = "LA_ud_Grid"
        LA_lbl_Grid.DefaultSize = New System.Drawing.Size(80, 20)
        LA_lbl_Grid.TabIndex = 5
        LA_lbl_Grid.Tag = ""
        LA_lbl_Grid.Text = "Raster:"
        LA_lbl_Grid.TextAlign = System.Drawing.ContentAlignment.TopRight
        '
        'LA_lbl_P_Max
        '
        LA_lbl_P_Max.ControlText = ""
        LA_lbl_P_Max.Font = New System.Drawing.Font("Segoe UI", 12.0!, System.Drawing.FontStyle.Regular, System.Drawing.GraphicsUnit.Pixel)
        LA_lbl_P_Max.ForeColor = System.Drawing.Color.Black
        LA_lbl_P_Max.Location = New System.Drawing.Point(300, 100)
        LA_lbl_P_Max.LayoutName = "X=3;Y=6"
        LA_lbl_P_Max.Name = "LA_lbl_P_Max"
        LA_lbl_P_Max.Size = New System.Drawing.Size(80, 20)
        LA_lbl_P_Max.ToolTipText = "LA_ud_P_Max"
        LA_lbl_P_Max.DefaultSize = New System.Drawing.Size(80, 20)
        LA_lbl_P_Max.TabIndex = 8
        LA_lbl_P_Max.Tag = ""
        LA_lbl_P_Max.Text = "Max Leistung:"
        LA_lbl_P_Max.TextAlign = System.Drawing.ContentAlignment.TopRight
        '
        'LA_lbl_P_Min
        '
        LA_lbl_P_Min.ControlText = ""
        LA_lbl_P_Min.Font = New System.Drawing.Font("Segoe UI", 12.0!, System.Drawing.FontStyle.Regular, System.Drawing.GraphicsUnit.Pixel)
        LA_lbl_P_Min.ForeColor = System.Drawing.Color.Black
        LA_lbl_P_Min.Location = New System.Drawing.Point(300, 80)
        LA_lbl_P_Min.LayoutName = "X=3;Y=5"
        LA_lbl_P_Min.Name = "LA_lbl_P_Min"
        LA_lbl_P_Min.Size = New System.Drawing.Size(80, 20)
        LA_lbl_P_Min.ToolTipText = "LA_ud_P_Min"
        LA_lbl_P_Min.DefaultSize = New System.Drawing.Size(80, 20)
        LA_lbl_P_Min.TabIndex = 7
        LA_lbl_P_Min.Tag = ""
        LA_lbl_P_Min.Text = "Min Leistung:"
        LA_lbl_P_Min.TextAlign = System.Drawing.ContentAlignment.TopRight
        '
        'LA_lbl_Feed
        '
        LA_lbl_Feed.ControlText = ""
        LA_lbl_Feed.Font = New System.Drawing.Font("Segoe UI", 12.0!, System.Drawing.FontStyle.Regular, System.Drawing.GraphicsUnit.Pixel)
        LA_lbl_Feed.ForeColor = System.Drawing.Color.Black
        LA_lbl_Feed.Location = New System.Drawing.Point(300, 60)
        LA_lbl_Feed.LayoutName = "X=3;Y=4"
        LA_lbl_Feed.Name = "LA_lbl_Feed"
        LA_lbl_Feed.Size = New System.Drawing.Size(80, 20)
        LA_lbl_Feed.ToolTipText = "LA_ud_Feed"
        LA_lbl_Feed.DefaultSize = New System.Drawing.Size(80, 20)
        LA_lbl_Feed.TabIndex = 6
        LA_lbl_Feed.Tag = ""
        LA_lbl_Feed.Text = "Geschwindigkeit:"
        LA_lbl_Feed.TextAlign = System.Drawing.ContentAlignment.TopRight
        '
        'LA_lbl_Dir
        '
        LA_lbl_Dir.ControlText = ""
        LA_lbl_Dir.Font = New System.Drawing.Font("Segoe UI", 12.0!, System.Drawing.FontStyle.Regular, System.Drawing.GraphicsUnit.Pixel)
        LA_lbl_Dir.ForeColor = System.Drawing.Color.Black
        LA_lbl_Dir.Location = New System.Drawing.Point(300, 160)
        LA_lbl_Dir.LayoutName = "X=3;Y=9"
        LA_lbl_Dir.Name = "LA_lbl_Dir"
        LA_lbl_Dir.Size = New System.Drawing.Size(80, 20)
        LA_lbl_Dir.ToolTipText = "LA_lst_Dir"
        LA_lbl_Dir.DefaultSize = New System.Drawing.Size(80, 20)
        LA_lbl_Dir.TabIndex = 11
        LA_lbl_Dir.Tag = ""
        LA_lbl_Dir.Text = "Richtung:"
        LA_lbl_Dir.TextAlign = System.Drawing.ContentAlignment.TopRight
        '
        'LA_lbl_L_Max
        '
        LA_lbl_L_Max.ControlText = ""
        LA_lbl_L_Max.Font = New System.Drawing.Font("Segoe UI", 12.0!, System.Drawing.FontStyle.Regular, System.Drawing.GraphicsUnit.Pixel)
        LA_lbl_L_Max.ForeColor = System.Drawing.Color.Black
        LA_lbl_L_Max.Location = New System.Drawing.Point(300, 140)
        LA_lbl_L_Max.LayoutName = "X=3;Y=8"
        LA_lbl_L_Max.Name = "LA_lbl_L_Max"
        LA_lbl_L_Max.Size = New System.Drawing.Size(80, 20)
        LA_lbl_L_Max.ToolTipText = "LA_ud_L_Max"
        LA_lbl_L_Max.DefaultSize = New System.Drawing.Size(80, 20)
        LA_lbl_L_Max.TabIndex = 10
        LA_lbl_L_Max.Tag = ""
        LA_lbl_L_Max.Text = "Max Punktlänge:"
        LA_lbl_L_Max.TextAlign = System.Drawing.ContentAlignment.TopRight
        '
        'LA_lbl_L_Min
        '
        LA_lbl_L_Min.ControlText = ""
        LA_lbl_L_Min.Font = New System.Drawing.Font("Segoe UI", 12.0!, System.Drawing.FontStyle.Regular, System.Drawing.GraphicsUnit.Pixel)
        LA_lbl_L_Min.ForeColor = System.Drawing.Color.Black
        LA_lbl_L_Min.Location = New System.Drawing.Point(300, 120)
        LA_lbl_L_Min.LayoutName = "X=3;Y=7"
        LA_lbl_L_Min.Name = "LA_lbl_L_Min"
        LA_lbl_L_Min.Size = New System.Drawing.Size(80, 20)
        LA_lbl_L_Min.ToolTipText = "LA_ud_L_Min"
        LA_lbl_L_Min.DefaultSize = New System.Drawing.Size(80, 20)
        LA_lbl_L_Min.TabIndex = 9
        LA_lbl_L_Min.Tag = ""
        LA_lbl_L_Min.Text = "Min Punktlänge:"
        LA_lbl_L_Min.TextAlign = System.Drawing.ContentAlignment.TopRight
        '
        'LA_lbl_Acc_Dist
        '
        LA_lbl_Acc_Dist.ControlText = ""
        LA_lbl_Acc_Dist.Font = New System.Drawing.Font("Segoe UI", 12.0!, System.Drawing.FontStyle.Regular, System.Drawing.GraphicsUnit.Pixel)
        LA_lbl_Acc_Dist.ForeColor = System.Drawing.Color.Black
        LA_lbl_Acc_Dist.Location = New System.Drawing.Point(300, 200)
        LA_lbl_Acc_Dist.LayoutName = "X=3;Y=11"
        LA_lbl_Acc_Dist.Name = "LA_lbl_Acc_Dist"
        LA_lbl_Acc_Dist.Size = New System.Drawing.Size(80, 20)
        LA_lbl_Acc_Dist.ToolTipText = "LA_ud_Acc_Dist"
        LA_lbl_Acc_Dist.DefaultSize = New System.Drawing.Size(80, 20)
        LA_lbl_Acc_Dist.TabIndex = 13
        LA_lbl_Acc_Dist.Tag = ""
        LA_lbl_Acc_Dist.Text = "Beschleunigungsweg:"
        LA_lbl_Acc_Dist.TextAlign = System.Drawing.ContentAlignment.TopRight
        '
        'LA_lbl_Zero
        '
        LA_lbl_Zero.ControlText = ""
        LA_lbl_Zero.Font = New System.Drawing.Font("Segoe UI", 12.0!, System.Drawing.FontStyle.Regular, System.Drawing.GraphicsUnit.Pixel)
        LA_lbl_Zero.ForeColor = System.Drawing.Color.Black
        LA_lbl_Zero.Location = New System.Drawing.Point(300, 180)
        LA_lbl_Zero.LayoutName = "X=3;Y=10"
        LA_lbl_Zero.Name = "LA_lbl_Zero"
        LA_lbl_Zero.Size = New System.Drawing.Size(80, 20)
        LA_lbl_Zero.ToolTipText = "LA_lst_Zero"
        LA_lbl_Zero.DefaultSize = New System.Drawing.Size(80, 20)
        LA_lbl_Zero.TabIndex = 12
        LA_lbl_Zero.Tag = ""
        LA_lbl_Zero.Text = "Nullpunkt:"
        LA_lbl_Zero.TextAlign = System.Drawing.ContentAlignment.TopRight
        '
        'dlg_Laser
        '
        Me.AutoScaleMode = System.Windows.Forms.AutoScaleMode.None
        Me.ClientSize = New System.Drawing.Size(480, 329)
        Me.Controls.Add(LA_lbl_Acc_Dist)
        Me.Controls.Add(LA_lbl_Zero)
        Me.Controls.Add(LA_lbl_Dir)
        Me.Controls.Add(LA_lbl_L_Max)
        Me.Controls.Add(LA_lbl_L_Min)
        Me.Controls.Add(LA_lbl_P_Max)
        Me.Controls.Add(LA_lbl_P_Min)
        Me.Controls.Add(LA_lbl_Feed)
        Me.Controls.Add(LA_lbl_Grid)
        Me.Controls.Add(LA_LBL_Length)
        Me.Controls.Add(LA_lbl_Width)
        Me.Controls.Add(LA_chk_Strict)
        Me.Controls.Add(LA_ud_Feed)
        Me.Controls.Add(LA_ud_Acc_Dist)
        Me.Controls.Add(LA_lst_Zero)
        Me.Controls.Add(LA_ud_L_Max)
        Me.Controls.Add(LA_ud_L_Min)
        Me.Controls.Add(LA_ud_P_Max)
        Me.Controls.Add(LA_ud_P_Min)
        Me.Controls.Add(LA_lst_Dir)
        Me.Controls.Add(LA_ud_Grid)
        Me.Controls.Add(LA_UD_Length)
        Me.Controls.Add(LA_ud_Width)
        Me.Controls.Add(LA_btn_Cancel)
        Me.Controls.Add(LA_btn_Prog)
        Me.Controls.Add(LA_img_Preview)
        Me.Name = "dlg_Laser"
        ST = "dlg_Laser"
        Me.Text = "dialog_laser"
        TopMost = True
        CType(LA_img_Preview, System.ComponentModel.ISupportInitialize).EndInit()
        CType(LA_btn_Cancel, System.ComponentModel.ISupportInitialize).EndInit()
        CType(LA_btn_Prog, System.ComponentModel.ISupportInitialize).EndInit()
        Me.ResumeLayout(False)

    End Sub

    Friend WithEvents LA_img_Preview As RenderedPicture
    Friend WithEvents LA_UD_Length As NumericUpDownControl
    Friend WithEvents LA_ud_Width As NumericUpDownControl
    Friend WithEvents LA_btn_Cancel As PictureButton
    Friend WithEvents LA_btn_Prog As PictureButton
    Friend WithEvents LA_ud_Grid As NumericUpDownControl
    Friend WithEvents LA_lst_Dir As DropDown2
    Friend WithEvents LA_ud_P_Min As NumericUpDownControl
    Friend WithEvents LA_ud_P_Max As NumericUpDownControl
    Friend WithEvents LA_ud_L_Min As NumericUpDownControl
    Friend WithEvents LA_ud_L_Max As NumericUpDownControl
    Friend WithEvents LA_lst_Zero As DropDown2
    Friend WithEvents LA_ud_Acc_Dist As NumericUpDownControl
    Friend WithEvents LA_ud_Feed As NumericUpDownControl
    Friend WithEvents LA_chk_Strict As ImageCheckBox
    Friend WithEvents LA_lbl_Width As LabelControl
    Friend WithEvents LA_LBL_Length As LabelControl
    Friend WithEvents LA_lbl_Grid As LabelControl
    Friend WithEvents LA_lbl_P_Max As LabelControl
    Friend WithEvents LA_lbl_P_Min As LabelControl
    Friend WithEvents LA_lbl_Feed As LabelControl
    Friend WithEvents LA_lbl_Dir As LabelControl
    Friend WithEvents LA_lbl_L_Max As LabelControl
    Friend WithEvents LA_lbl_L_Min As LabelControl
    Friend WithEvents LA_lbl_Acc_Dist As LabelControl
    Friend WithEvents LA_lbl_Zero As LabelControl
End Class
End Namespace
