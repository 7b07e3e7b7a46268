Namespace Calleza
<Global.Microsoft.VisualBasic.CompilerServices.DesignerGenerated()> _
Partial Class DLG_Halftoner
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
        Dim resources As System.ComponentModel.ComponentResourceManager = New System.ComponentModel.ComponentResourceManager(GetType(DLG_Halftoner))
        Me.HT_UD_Angle = New NumericUpDownControl()
        Me.HT_UD_Amplitude = New NumericUpDownControl()
        Me.HT_UD_Frequency = New NumericUpDownControl()
        Me.HT_BTN_Waves = New PictureButton()
        Me.HT_BTN_ZigZag = New PictureButton()
        Me.HT_BTN_Lines = New PictureButton()
        Me.HT_BTN_Interlaced = New PictureButton()
        Me.HT_BTN_Points = New PictureButton()
        Me.HT_UD_Skip = New NumericUpDownControl()
        Me.HT_UD_R_Diffusion = New NumericUpDownControl()
        Me.HT_UD_P_Diffusion = New NumericUpDownControl()
        Me.HT_UD_D_Min = New NumericUpDownControl()
        Me.HT_UD_D_Max = New NumericUpDownControl()
        Me.HT_UD_Grid = New NumericUpDownControl()
        Me.HT_UD_Width = New NumericUpDownControl()
        Me.HT_UD_Length = New NumericUpDownControl()
        Me.HT_LBL_Width = New LabelControl()
        Me.HT_LBL_Length = New LabelControl()
        Me.HT_LBL_D_Max = New LabelControl()
        Me.HT_LBL_Grid = New LabelControl()
        Me.HT_LBL_Frequency = New LabelControl()
        Me.HT_LBL_Angle = New LabelControl()
        Me.HT_LBL_Skip = New LabelControl()
        Me.HT_LBL_D_Min = New LabelControl()
        Me.HT_LBL_Amplitude = New LabelControl()
        Me.HT_LBL_P_Diffusion = New LabelControl()
        Me.HT_LBL_R_Diffusion = New LabelControl()
        Me.HT_BTN_Cancel = New PictureButton()
        Me.HT_BTN_Prog = New PictureButton()
        Me.HT_CHK_HH = New ImageCheckBox()
        CType(Me.HT_BTN_Waves, System.ComponentModel.ISupportInitialize).BeginInit()
        CType(Me.HT_BTN_ZigZag, System.ComponentModel.ISupportInitialize).BeginInit()
        CType(Me.HT_BTN_Lines, System.ComponentModel.ISupportInitialize).BeginInit()
        CType(Me.HT_BTN_Interlaced, System.ComponentModel.ISupportInitialize).BeginInit()
        CType(Me.HT_BTN_Points, System.ComponentModel.ISupportInitialize).BeginInit()
        CType(Me.HT_BTN_Cancel, System.ComponentModel.ISupportInitialize).BeginInit()
        CType(Me.HT_BTN_Prog, System.ComponentModel.ISupportInitialize).BeginInit()
        Me.SuspendLayout()
        '
        'HT_UD_Angle
        '
        Me.HT_UD_Angle.Auto = False
        Me.HT_UD_Angle.BackColor = System.Drawing.Color.White
        Me.HT_UD_Angle.ControlText = ""
        Me.HT_UD_Angle.Custom_Format = ""
        Me.HT_UD_Angle.Def = CType(0.0R, Double)
        Me.HT_UD_Angle.Inc = CType(-1.0R, Double)
        Me.HT_UD_Angle.LayoutName = "X=4;Y=8;L=2"
        Me.HT_UD_Angle.Location = New System.Drawing.Point(80, 180)
        Me.HT_UD_Angle.Margin = New System.Windows.Forms.Padding(5)
        Me.HT_UD_Angle.Max = CType(90.0R, Double)
        Me.HT_UD_Angle.Min = CType(0.0R, Double)
        Me.HT_UD_Angle.Name = "HT_UD_Angle"
        Me.HT_UD_Angle.OPS = ""
        Me.HT_UD_Angle.Size = New System.Drawing.Size(100, 20)
        Me.HT_UD_Angle.ToolTipText = "HT_UD_Angle"
        Me.HT_UD_Angle.Stellen = -1
        Me.HT_UD_Angle.Steps = True
        Me.HT_UD_Angle.DefaultSize = New System.Drawing.Size(100, 20)
        Me.HT_UD_Angle.TabIndex = 0
        Me.HT_UD_Angle.Tag = ""
        Me.HT_UD_Angle.Unit = Unit2.Grad
        '
        'HT_UD_Amplitude
        '
        Me.HT_UD_Amplitude.Auto = False
        Me.HT_UD_Amplitude.BackColor = System.Drawing.Color.White
        Me.HT_UD_Amplitude.ControlText = ""
        Me.HT_UD_Amplitude.Custom_Format = ""
        Me.HT_UD_Amplitude.Def = CType(0.0R, Double)
        Me.HT_UD_Amplitude.Inc = CType(-1.0R, Double)
        Me.HT_UD_Amplitude.LayoutName = "X=4;Y=12;L=2"
        Me.HT_UD_Amplitude.Location = New System.Drawing.Point(80, 260)
        Me.HT_UD_Amplitude.Margin = New System.Windows.Forms.Padding(5)
        Me.HT_UD_Amplitude.Max = CType(100000.0R, Double)
        Me.HT_UD_Amplitude.Min = CType(20.0R, Double)
        Me.HT_UD_Amplitude.Name = "HT_UD_Amplitude"
        Me.HT_UD_Amplitude.OPS = ""
        Me.HT_UD_Amplitude.Size = New System.Drawing.Size(100, 20)
        Me.HT_UD_Amplitude.ToolTipText = "HT_UD_Amplitude"
        Me.HT_UD_Amplitude.Stellen = -1
        Me.HT_UD_Amplitude.Steps = True
        Me.HT_UD_Amplitude.DefaultSize = New System.Drawing.Size(100, 20)
        Me.HT_UD_Amplitude.TabIndex = 0
        Me.HT_UD_Amplitude.Tag = ""
        Me.HT_UD_Amplitude.Unit = Unit2.Prozent
        '
        'HT_UD_Frequency
        '
        Me.HT_UD_Frequency.Auto = False
        Me.HT_UD_Frequency.BackColor = System.Drawing.Color.White
        Me.HT_UD_Frequency.ControlText = ""
        Me.HT_UD_Frequency.Custom_Format = ""
        Me.HT_UD_Frequency.Def = CType(0.0R, Double)
        Me.HT_UD_Frequency.Inc = CType(-1.0R, Double)
        Me.HT_UD_Frequency.LayoutName = "X=4;Y=11;L=2"
        Me.HT_UD_Frequency.Location = New System.Drawing.Point(80, 240)
        Me.HT_UD_Frequency.Margin = New System.Windows.Forms.Padding(5)
        Me.HT_UD_Frequency.Max = CType(100000.0R, Double)
        Me.HT_UD_Frequency.Min = CType(200.0R, Double)
        Me.HT_UD_Frequency.Name = "HT_UD_Frequency"
        Me.HT_UD_Frequency.OPS = ""
        Me.HT_UD_Frequency.Size = New System.Drawing.Size(100, 20)
        Me.HT_UD_Frequency.ToolTipText = "HT_UD_Frequency"
        Me.HT_UD_Frequency.Stellen = -1
        Me.HT_UD_Frequency.Steps = True
        Me.HT_UD_Frequency.DefaultSize = New System.Drawing.Size(100, 20)
        Me.HT_UD_Frequency.TabIndex = 0
        Me.HT_UD_Frequency.Tag = ""
        Me.HT_UD_Frequency.Unit = Unit2.Prozent
        '
        'HT_BTN_Waves
        '
        Me.HT_BTN_Waves.PictureSpec = "HT_sinus"
        Me.HT_BTN_Waves.Align = Alignment2.Center2
        Me.HT_BTN_Waves.ControlText = "wave"
        Me.HT_BTN_Waves.Font = New System.Drawing.Font("Segoe UI", 12.0!, System.Drawing.FontStyle.Regular, System.Drawing.GraphicsUnit.Pixel)
        Me.HT_BTN_Waves.LayoutName = "X=5;Y=1"
        Me.HT_BTN_Waves.Location = New System.Drawing.Point(240, 0)
        Me.HT_BTN_Waves.Name = "HT_BTN_Waves"
        Me.HT_BTN_Waves.Size = New System.Drawing.Size(60, 60)
        Me.HT_BTN_Waves.ToolTipText = "HT_BTN_Waves"
        Me.HT_BTN_Waves.DefaultSize = New System.Drawing.Size(60, 60)
        Me.HT_BTN_Waves.TabIndex = 0
        Me.HT_BTN_Waves.TabStop = False
        Me.HT_BTN_Waves.Tag = ""
        '
        'HT_BTN_ZigZag
        '
        Me.HT_BTN_ZigZag.PictureSpec = "HT_triangles"
        Me.HT_BTN_ZigZag.Align = Alignment2.Center2
        Me.HT_BTN_ZigZag.ControlText = "zigzag"
        Me.HT_BTN_ZigZag.Font = New System.Drawing.Font("Segoe UI", 12.0!, System.Drawing.FontStyle.Regular, System.Drawing.GraphicsUnit.Pixel)
        Me.HT_BTN_ZigZag.LayoutName = "X=4;Y=1"
        Me.HT_BTN_ZigZag.Location = New System.Drawing.Point(180, 0)
        Me.HT_BTN_ZigZag.Name = "HT_BTN_ZigZag"
        Me.HT_BTN_ZigZag.Size = New System.Drawing.Size(60, 60)
        Me.HT_BTN_ZigZag.ToolTipText = "HT_BTN_ZigZag"
        Me.HT_BTN_ZigZag.DefaultSize = New System.Drawing.Size(60, 60)
        Me.HT_BTN_ZigZag.TabIndex = 0
        Me.HT_BTN_ZigZag.TabStop = False
        Me.HT_BTN_ZigZag.Tag = ""
        '
        'HT_BTN_Lines
        '
        Me.HT_BTN_Lines.PictureSpec = "HT_Lines"
        Me.HT_BTN_Lines.Align = Alignment2.Center2
        Me.HT_BTN_Lines.ControlText = "lines"
        Me.HT_BTN_Lines.Font = New System.Drawing.Font("Segoe UI", 12.0!, System.Drawing.FontStyle.Regular, System.Drawing.GraphicsUnit.Pixel)
        Me.HT_BTN_Lines.LayoutName = "X=3;Y=1"
        Me.HT_BTN_Lines.Location = New System.Drawing.Point(120, 0)
        Me.HT_BTN_Lines.Name = "HT_BTN_Lines"
        Me.HT_BTN_Lines.Size = New System.Drawing.Size(60, 60)
        Me.HT_BTN_Lines.ToolTipText = "HT_BTN_Lines"
        Me.HT_BTN_Lines.DefaultSize = New System.Drawing.Size(60, 60)
        Me.HT_BTN_Lines.TabIndex = 0
        Me.HT_BTN_Lines.TabStop = False
        Me.HT_BTN_Lines.Tag = ""
        '
        'HT_BTN_Interlaced
        '
        Me.HT_BTN_Interlaced.PictureSpec = "HT_Interlaced"
        Me.HT_BTN_Interlaced.Align = Alignment2.Center2
        Me.HT_BTN_Interlaced.ControlText = "interlaced"
        Me.HT_BTN_Interlaced.Font = New System.Drawing.Font("Segoe UI", 12.0!, System.Drawing.FontStyle.Regular, System.Drawing.GraphicsUnit.Pixel)
        Me.HT_BTN_Interlaced.LayoutName = "X=2;Y=1"
        Me.HT_BTN_Interlaced.Location = New System.Drawing.Point(60, 0)
        Me.HT_BTN_Interlaced.Name = "HT_BTN_Interlaced"
        Me.HT_BTN_Interlaced.Size = New System.Drawing.Size(60, 60)
        Me.HT_BTN_Interlaced.ToolTipText = "HT_BTN_Interlaced"
        Me.HT_BTN_Interlaced.DefaultSize = New System.Drawing.Size(60, 60)
        Me.HT_BTN_Interlaced.TabIndex = 0
        Me.HT_BTN_Interlaced.TabStop = False
        Me.HT_BTN_Interlaced.Tag = ""
        '
        'HT_BTN_Points
        '
        Me.HT_BTN_Points.PictureSpec = "HT_punkte"
        Me.HT_BTN_Points.Align = Alignment2.Center2
        Me.HT_BTN_Points.ControlText = "points"
        Me.HT_BTN_Points.Font = New System.Drawing.Font("Segoe UI", 12.0!, System.Drawing.FontStyle.Regular, System.Drawing.GraphicsUnit.Pixel)
        Me.HT_BTN_Points.LayoutName = "X=1;Y=1"
        Me.HT_BTN_Points.Location = New System.Drawing.Point(0, 0)
        Me.HT_BTN_Points.Name = "HT_BTN_Points"
        Me.HT_BTN_Points.Size = New System.Drawing.Size(60, 60)
        Me.HT_BTN_Points.ToolTipText = "HT_BTN_Points"
        Me.HT_BTN_Points.DefaultSize = New System.Drawing.Size(60, 60)
        Me.HT_BTN_Points.TabIndex = 0
        Me.HT_BTN_Points.TabStop = False
        Me.HT_BTN_Points.Tag = ""
        '
        'HT_UD_Skip
        '
        Me.HT_UD_Skip.Auto = False
        Me.HT_UD_Skip.BackColor = System.Drawing.Color.White
        Me.HT_UD_Skip.ControlText = ""
        Me.HT_UD_Skip.Custom_Format = ""
        Me.HT_UD_Skip.Def = CType(0.0R, Double)
        Me.HT_UD_Skip.Inc = CType(-1.0R, Double)
        Me.HT_UD_Skip.LayoutName = "X=4;Y=7;L=2"
        Me.HT_UD_Skip.Location = New System.Drawing.Point(80, 160)
        Me.HT_UD_Skip.Margin = New System.Windows.Forms.Padding(5)
        Me.HT_UD_Skip.Max = CType(10.0R, Double)
        Me.HT_UD_Skip.Min = CType(1.0R, Double)
        Me.HT_UD_Skip.Name = "HT_UD_Skip"
        Me.HT_UD_Skip.OPS = ""
        Me.HT_UD_Skip.Size = New System.Drawing.Size(100, 20)
        Me.HT_UD_Skip.ToolTipText = "HT_UD_Skip"
        Me.HT_UD_Skip.Stellen = -1
        Me.HT_UD_Skip.Steps = True
        Me.HT_UD_Skip.DefaultSize = New System.Drawing.Size(100, 20)
        Me.HT_UD_Skip.TabIndex = 0
        Me.HT_UD_Skip.Tag = ""
        Me.HT_UD_Skip.Unit = Unit2.[Integer]
        '
        'HT_UD_R_Diffusion
        '
        Me.HT_UD_R_Diffusion.Auto = False
        Me.HT_UD_R_Diffusion.BackColor = System.Drawing.Color.White
        Me.HT_UD_R_Diffusion.ControlText = ""
        Me.HT_UD_R_Diffusion.Custom_Format = ""
        Me.HT_UD_R_Diffusion.Def = CType(0.0R, Double)
        Me.HT_UD_R_Diffusion.Inc = CType(-1.0R, Double)
        Me.HT_UD_R_Diffusion.LayoutName = "X=4;Y=9;L=2"
        Me.HT_UD_R_Diffusion.Location = New System.Drawing.Point(80, 200)
        Me.HT_UD_R_Diffusion.Margin = New System.Windows.Forms.Padding(5)
        Me.HT_UD_R_Diffusion.Max = CType(1000.0R, Double)
        Me.HT_UD_R_Diffusion.Min = CType(0.0R, Double)
        Me.HT_UD_R_Diffusion.Name = "HT_UD_R_Diffusion"
        Me.HT_UD_R_Diffusion.OPS = ""
        Me.HT_UD_R_Diffusion.Size = New System.Drawing.Size(100, 20)
        Me.HT_UD_R_Diffusion.ToolTipText = "HT_UD_R_Diffusion"
        Me.HT_UD_R_Diffusion.Stellen = -1
        Me.HT_UD_R_Diffusion.Steps = True
        Me.HT_UD_R_Diffusion.DefaultSize = New System.Drawing.Size(100, 20)
        Me.HT_UD_R_Diffusion.TabIndex = 0
        Me.HT_UD_R_Diffusion.Tag = ""
        Me.HT_UD_R_Diffusion.Unit = Unit2.Prozent
        '
        'HT_UD_P_Diffusion
        '
        Me.HT_UD_P_Diffusion.Auto = False
        Me.HT_UD_P_Diffusion.BackColor = System.Drawing.Color.White
        Me.HT_UD_P_Diffusion.ControlText = ""
        Me.HT_UD_P_Diffusion.Custom_Format = ""
        Me.HT_UD_P_Diffusion.Def = CType(0.0R, Double)
        Me.HT_UD_P_Diffusion.Inc = CType(-1.0R, Double)
        Me.HT_UD_P_Diffusion.LayoutName = "X=4;Y=10;L=2"
        Me.HT_UD_P_Diffusion.Location = New System.Drawing.Point(80, 220)
        Me.HT_UD_P_Diffusion.Margin = New System.Windows.Forms.Padding(5)
        Me.HT_UD_P_Diffusion.Max = CType(1000.0R, Double)
        Me.HT_UD_P_Diffusion.Min = CType(0.0R, Double)
        Me.HT_UD_P_Diffusion.Name = "HT_UD_P_Diffusion"
        Me.HT_UD_P_Diffusion.OPS = ""
        Me.HT_UD_P_Diffusion.Size = New System.Drawing.Size(100, 20)
        Me.HT_UD_P_Diffusion.ToolTipText = "HT_UD_P_Diffusion"
        Me.HT_UD_P_Diffusion.Stellen = -1
        Me.HT_UD_P_Diffusion.Steps = True
        Me.HT_UD_P_Diffusion.DefaultSize = New System.Drawing.Size(100, 20)
        Me.HT_UD_P_Diffusion.TabIndex = 0
        Me.HT_UD_P_Diffusion.Tag = ""
        Me.HT_UD_P_Diffusion.Unit = Unit2.Prozent
        '
        'HT_UD_D_Min
        '
        Me.HT_UD_D_Min.Auto = False
        Me.HT_UD_D_Min.BackColor = System.Drawing.Color.White
        Me.HT_UD_D_Min.ControlText = ""
        Me.HT_UD_D_Min.Custom_Format = ""
        Me.HT_UD_D_Min.Def = CType(0.0R, Double)
        Me.HT_UD_D_Min.Inc = CType(-1.0R, Double)
        Me.HT_UD_D_Min.LayoutName = "X=4;Y=6;L=2"
        Me.HT_UD_D_Min.Location = New System.Drawing.Point(80, 140)
        Me.HT_UD_D_Min.Margin = New System.Windows.Forms.Padding(5)
        Me.HT_UD_D_Min.Max = CType(140.0R, Double)
        Me.HT_UD_D_Min.Min = CType(0.0R, Double)
        Me.HT_UD_D_Min.Name = "HT_UD_D_Min"
        Me.HT_UD_D_Min.OPS = ""
        Me.HT_UD_D_Min.Size = New System.Drawing.Size(100, 20)
        Me.HT_UD_D_Min.ToolTipText = "HT_UD_D_Min"
        Me.HT_UD_D_Min.Stellen = -1
        Me.HT_UD_D_Min.Steps = True
        Me.HT_UD_D_Min.DefaultSize = New System.Drawing.Size(100, 20)
        Me.HT_UD_D_Min.TabIndex = 0
        Me.HT_UD_D_Min.Tag = ""
        Me.HT_UD_D_Min.Unit = Unit2.Prozent
        '
        'HT_UD_D_Max
        '
        Me.HT_UD_D_Max.Auto = False
        Me.HT_UD_D_Max.BackColor = System.Drawing.Color.White
        Me.HT_UD_D_Max.ControlText = ""
        Me.HT_UD_D_Max.Custom_Format = ""
        Me.HT_UD_D_Max.Def = CType(0.0R, Double)
        Me.HT_UD_D_Max.Inc = CType(-1.0R, Double)
        Me.HT_UD_D_Max.LayoutName = "X=4;Y=5;L=2"
        Me.HT_UD_D_Max.Location = New System.Drawing.Point(80, 120)
        Me.HT_UD_D_Max.Margin = New System.Windows.Forms.Padding(5)
        Me.HT_UD_D_Max.Max = CType(1000.0R, Double)
        Me.HT_UD_D_Max.Min = CType(0.0R, Double)
        Me.HT_UD_D_Max.Name = "HT_UD_D_Max"
        Me.HT_UD_D_Max.OPS = ""
        Me.HT_UD_D_Max.Size = New System.Drawing.Size(100, 20)
        Me.HT_UD_D_Max.ToolTipText = "HT_UD_D_Max"
        Me.HT_UD_D_Max.Stellen = -1
        Me.HT_UD_D_Max.Steps = True
        Me.HT_UD_D_Max.DefaultSize = New System.Drawing.Size(100, 20)
        Me.HT_UD_D_Max.TabIndex = 0
        Me.HT_UD_D_Max.Tag = ""
        Me.HT_UD_D_Max.Unit = Unit2.Prozent
        '
        'HT_UD_Grid
        '
        Me.HT_UD_Grid.Auto = False
        Me.HT_UD_Grid.BackColor = System.Drawing.Color.White
        Me.HT_UD_Grid.ControlText = ""
        Me.HT_UD_Grid.Custom_Format = ""
        Me.HT_UD_Grid.Def = CType(0.0R, Double)
        Me.HT_UD_Grid.Inc = CType(-1.0R, Double)
        Me.HT_UD_Grid.LayoutName = "X=4;Y=4;L=2"
        Me.HT_UD_Grid.Location = New System.Drawing.Point(80, 100)
        Me.HT_UD_Grid.Margin = New System.Windows.Forms.Padding(5)
        Me.HT_UD_Grid.Max = CType(3.4028230607370965E+38R, Double)
        Me.HT_UD_Grid.Min = CType(0.10000000149011612R, Double)
        Me.HT_UD_Grid.Name = "HT_UD_Grid"
        Me.HT_UD_Grid.OPS = ""
        Me.HT_UD_Grid.Size = New System.Drawing.Size(100, 20)
        Me.HT_UD_Grid.ToolTipText = "HT_UD_Grid"
        Me.HT_UD_Grid.Stellen = -1
        Me.HT_UD_Grid.Steps = True
        Me.HT_UD_Grid.DefaultSize = New System.Drawing.Size(100, 20)
        Me.HT_UD_Grid.TabIndex = 0
        Me.HT_UD_Grid.Tag = ""
        Me.HT_UD_Grid.Unit = Unit2.Length
        '
        'HT_UD_Width
        '
        Me.HT_UD_Width.Auto = False
        Me.HT_UD_Width.BackColor = System.Drawing.Color.White
        Me.HT_UD_Width.ControlText = "W"
        Me.HT_UD_Width.Custom_Format = ""
        Me.HT_UD_Width.Def = CType(0.0R, Double)
        Me.HT_UD_Width.Inc = CType(-1.0R, Double)
        Me.HT_UD_Width.LayoutName = "X=4;Y=2;L=2"
        Me.HT_UD_Width.Location = New System.Drawing.Point(80, 60)
        Me.HT_UD_Width.Margin = New System.Windows.Forms.Padding(5)
        Me.HT_UD_Width.Max = CType(3.4028230607370965E+38R, Double)
        Me.HT_UD_Width.Min = CType(0.0R, Double)
        Me.HT_UD_Width.Name = "HT_UD_Width"
        Me.HT_UD_Width.OPS = ""
        Me.HT_UD_Width.Size = New System.Drawing.Size(100, 20)
        Me.HT_UD_Width.ToolTipText = "HT_UD_Width"
        Me.HT_UD_Width.Stellen = -1
        Me.HT_UD_Width.Steps = True
        Me.HT_UD_Width.DefaultSize = New System.Drawing.Size(100, 20)
        Me.HT_UD_Width.TabIndex = 0
        Me.HT_UD_Width.Tag = ""
        Me.HT_UD_Width.Unit = Unit2.Length
        '
        'HT_UD_Length
        '
        Me.HT_UD_Length.Auto = False
        Me.HT_UD_Length.BackColor = System.Drawing.Color.White
        Me.HT_UD_Length.ControlText = "L"
        Me.HT_UD_Length.Custom_Format = ""
        Me.HT_UD_Length.Def = CType(0.0R, Double)
        Me.HT_UD_Length.Inc = CType(-1.0R, Double)
        Me.HT_UD_Length.LayoutName = "X=4;Y=3;L=2"
        Me.HT_UD_Length.Location = New System.Drawing.Point(80, 80)
        Me.HT_UD_Length.Margin = New System.Windows.Forms.Padding(5)
        Me.HT_UD_Length.Max = CType(3.4028230607370965E+38R, Double)
        Me.HT_UD_Length.Min = CType(0.0R, Double)
        Me.HT_UD_Length.Name = "HT_UD_Length"
        Me.HT_UD_Length.OPS = ""
        Me.HT_UD_Length.Size = New System.Drawing.Size(100, 20)
        Me.HT_UD_Length.ToolTipText = "HT_UD_Length"
        Me.HT_UD_Length.Stellen = -1
        Me.HT_UD_Length.Steps = True
        Me.HT_UD_Length.DefaultSize = New System.Drawing.Size(100, 20)
        Me.HT_UD_Length.TabIndex = 0
        Me.HT_UD_Length.Tag = ""
        Me.HT_UD_Length.Unit = Unit2.Length
        '
        'HT_LBL_Width
        '
        Me.HT_LBL_Width.ControlText = ""
        Me.HT_LBL_Width.Font = New System.Drawing.Font("Segoe UI", 12.0!, System.Drawing.FontStyle.Regular, System.Drawing.GraphicsUnit.Pixel)
        Me.HT_LBL_Width.LayoutName = "X=1;Y=2;L=3"
        Me.HT_LBL_Width.Location = New System.Drawing.Point(0, 60)
        Me.HT_LBL_Width.Name = "HT_LBL_Width"
        Me.HT_LBL_Width.Size = New System.Drawing.Size(80, 20)
        Me.HT_LBL_Width.ToolTipText = "HT_UD_Width"
        Me.HT_LBL_Width.DefaultSize = New System.Drawing.Size(80, 20)
        Me.HT_LBL_Width.TabIndex = 4
        Me.HT_LBL_Width.Tag = ""
        Me.HT_LBL_Width.Text = "Breite:"
        Me.HT_LBL_Width.TextAlign = System.Drawing.ContentAlignment.TopRight
        '
        'HT_LBL_Length
        '
        Me.HT_LBL_Length.ControlText = ""
        Me.HT_LBL_Length.Font = New System.Drawing.Font("Segoe UI", 12.0!, System.Drawing.FontStyle.Regular, System.Drawing.GraphicsUnit.Pixel)
        Me.HT_LBL_Length.LayoutName = "X=1;Y=3;L=3"
        Me.HT_LBL_Length.Location = New System.Drawing.Point(0, 80)
        Me.HT_LBL_Length.Name = "HT_LBL_Length"
        Me.HT_LBL_Length.Size = New System.Drawing.Size(80, 20)
        Me.HT_LBL_Length.ToolTipText = "HT_UD_Length"
        Me.HT_LBL_Length.DefaultSize = New System.Drawing.Size(80, 20)
        Me.HT_LBL_Length.TabIndex = 5
        Me.HT_LBL_Length.Tag = ""
        Me.HT_LBL_Length.Text = "Länge:"
        Me.HT_LBL_Length.TextAlign = System.Drawing.ContentAlignment.TopRight
        '
        'HT_LBL_D_Max
        '
        Me.HT_LBL_D_Max.ControlText = ""
        Me.HT_LBL_D_Max.Font = New System.Drawing.Font("Segoe UI", 12.0!, System.Drawing.FontStyle.Regular, System.Drawing.GraphicsUnit.Pixel)
        Me.HT_LBL_D_Max.LayoutName = "X=1;Y=5;L=3"
        Me.HT_LBL_D_Max.Location = New System.Drawing.Point(0, 120)
        Me.HT_LBL_D_Max.Name = "HT_LBL_D_Max"
        Me.HT_LBL_D_Max.Size = New System.Drawing.Size(80, 20)
        Me.HT_LBL_D_Max.ToolTipText = "HT_UD_D_Max"
        Me.HT_LBL_D_Max.DefaultSize = New System.Drawing.Size(80, 20)
        Me.HT_LBL_D_Max.TabIndex = 7
        Me.HT_LBL_D_Max.Tag = ""
        Me.HT_LBL_D_Max.Text = "Maximaldurchmesser:"
        Me.HT_LBL_D_Max.TextAlign = System.Drawing.ContentAlignment.TopRight
        '
        'HT_LBL_Grid
        '
        Me.HT_LBL_Grid.ControlText = ""
        Me.HT_LBL_Grid.Font = New System.Drawing.Font("Segoe UI", 12.0!, System.Drawing.FontStyle.Regular, System.Drawing.GraphicsUnit.Pixel)
        Me.HT_LBL_Grid.LayoutName = "X=1;Y=4;L=3"
        Me.HT_LBL_Grid.Location = New System.Drawing.Point(0, 100)
        Me.HT_LBL_Grid.Name = "HT_LBL_Grid"
        Me.HT_LBL_Grid.Size = New System.Drawing.Size(80, 20)
        Me.HT_LBL_Grid.ToolTipText = "HT_UD_Grid"
        Me.HT_LBL_Grid.DefaultSize = New System.Drawing.Size(80, 20)
        Me.HT_LBL_Grid.TabIndex = 6
        Me.HT_LBL_Grid.Tag = ""
        Me.HT_LBL_Grid.Text = "Raster:"
        Me.HT_LBL_Grid.TextAlign = System.Drawing.ContentAlignment.TopRight
        '
        'HT_LBL_Frequency
        '
        Me.HT_LBL_Frequency.ControlText = ""
        Me.HT_LBL_Frequency.Font = New System.Drawing.Font("Segoe UI", 12.0!, System.Drawing.FontStyle.Regular, System.Drawing.GraphicsUnit.Pixel)
        Me.HT_LBL_Frequency.LayoutName = "X=1;Y=11;L=3"
        Me.HT_LBL_Frequency.Location = New System.Drawing.Point(0, 240)
        Me.HT_LBL_Frequency.Name = "HT_LBL_Frequency"
        Me.HT_LBL_Frequency.Size = New System.Drawing.Size(80, 20)
        Me.HT_LBL_Frequency.ToolTipText = "HT_UD_Frequency"
        Me.HT_LBL_Frequency.DefaultSize = New System.Drawing.Size(80, 20)
        Me.HT_LBL_Frequency.TabIndex = 11
        Me.HT_LBL_Frequency.Tag = ""
        Me.HT_LBL_Frequency.Text = "Frequenz:"
        Me.HT_LBL_Frequency.TextAlign = System.Drawing.ContentAlignment.TopRight
        '
        'HT_LBL_Angle
        '
        Me.HT_LBL_Angle.ControlText = ""
        Me.HT_LBL_Angle.Font = New System.Drawing.Font("Segoe UI", 12.0!, System.Drawing.FontStyle.Regular, System.Drawing.GraphicsUnit.Pixel)
        Me.HT_LBL_Angle.LayoutName = "X=1;Y=8;L=3"
        Me.HT_LBL_Angle.Location = New System.Drawing.Point(0, 180)
        Me.HT_LBL_Angle.Name = "HT_LBL_Angle"
        Me.HT_LBL_Angle.Size = New System.Drawing.Size(80, 20)
        Me.HT_LBL_Angle.ToolTipText = "HT_UD_Angle"
        Me.HT_LBL_Angle.DefaultSize = New System.Drawing.Size(80, 20)
        Me.HT_LBL_Angle.TabIndex = 10
        Me.HT_LBL_Angle.Tag = ""
        Me.HT_LBL_Angle.Text = "Winkel:"
        Me.HT_LBL_Angle.TextAlign = System.Drawing.ContentAlignment.TopRight
        '
        'HT_LBL_Skip
        '
        Me.HT_LBL_Skip.ControlText = ""
        Me.HT_LBL_Skip.Font = New System.Drawing.Font("Segoe UI", 12.0!, System.Drawing.FontStyle.Regular, System.Drawing.GraphicsUnit.Pixel)
        Me.HT_LBL_Skip.LayoutName = "X=1;Y=7;L=3"
        Me.HT_LBL_Skip.Location = New System.Drawing.Point(0, 160)
        Me.HT_LBL_Skip.Name = "HT_LBL_Skip"
        Me.HT_LBL_Skip.Size = New System.Drawing.Size(80, 20)
        Me.HT_LBL_Skip.ToolTipText = "HT_UD_Skip"
        Me.HT_LBL_Skip.DefaultSize = New System.Drawing.Size(80, 20)
        Me.HT_LBL_Skip.TabIndex = 9
        Me.HT_LBL_Skip.Tag = ""
        Me.HT_LBL_Skip.Text = "Zeilen überspringen:"
        Me.HT_LBL_Skip.TextAlign = System.Drawing.ContentAlignment.TopRight
        '
        'HT_LBL_D_Min
        '
        Me.HT_LBL_D_Min.ControlText = ""
        Me.HT_LBL_D_Min.Font = New System.Drawing.Font("Segoe UI", 12.0!, System.Drawing.FontStyle.Regular, System.Drawing.GraphicsUnit.Pixel)
        Me.HT_LBL_D_Min.LayoutName = "X=1;Y=6;L=3"
        Me.HT_LBL_D_Min.Location = New System.Drawing.Point(0, 140)
        Me.HT_LBL_D_Min.Name = "HT_LBL_D_Min"
        Me.HT_LBL_D_Min.Size = New System.Drawing.Size(80, 20)
        Me.HT_LBL_D_Min.ToolTipText = "HT_UD_D_Min"
        Me.HT_LBL_D_Min.DefaultSize = New System.Drawing.Size(80, 20)
        Me.HT_LBL_D_Min.TabIndex = 8
        Me.HT_LBL_D_Min.Tag = ""
        Me.HT_LBL_D_Min.Text = "Minimaldurchmesser:"
        Me.HT_LBL_D_Min.TextAlign = System.Drawing.ContentAlignment.TopRight
        '
        'HT_LBL_Amplitude
        '
        Me.HT_LBL_Amplitude.ControlText = ""
        Me.HT_LBL_Amplitude.Font = New System.Drawing.Font("Segoe UI", 12.0!, System.Drawing.FontStyle.Regular, System.Drawing.GraphicsUnit.Pixel)
        Me.HT_LBL_Amplitude.LayoutName = "X=1;Y=12;L=3"
        Me.HT_LBL_Amplitude.Location = New System.Drawing.Point(0, 260)
        Me.HT_LBL_Amplitude.Name = "HT_LBL_Amplitude"
        Me.HT_LBL_Amplitude.Size = New System.Drawing.Size(80, 20)
        Me.HT_LBL_Amplitude.ToolTipText = "HT_UD_Amplitude"
        Me.HT_LBL_Amplitude.DefaultSize = New System.Drawing.Size(80, 20)
        Me.HT_LBL_Amplitude.TabIndex = 12
        Me.HT_LBL_Amplitude.Tag = ""
        Me.HT_LBL_Amplitude.Text = "Amplitude:"
        Me.HT_LBL_Amplitude.TextAlign = System.Drawing.ContentAlignment.TopRight
        '
        'HT_LBL_P_Diffusion
        '
        Me.HT_LBL_P_Diffusion.ControlText = ""
        Me.HT_LBL_P_Diffusion.Font = New System.Drawing.Font("Segoe UI", 12.0!, System.Drawing.FontStyle.Regular, System.Drawing.GraphicsUnit.Pixel)
        Me.HT_LBL_P_Diffusion.LayoutName = "X=1;Y=10;L=3"
        Me.HT_LBL_P_Diffusion.Location = New System.Drawing.Point(0, 220)
        Me.HT_LBL_P_Diffusion.Name = "HT_LBL_P_Diffusion"
        Me.HT_LBL_P_Diffusion.Size = New System.Drawing.Size(80, 20)
        Me.HT_LBL_P_Diffusion.ToolTipText = "HT_UD_P_Diffusion"
        Me.HT_LBL_P_Diffusion.DefaultSize = New System.Drawing.Size(80, 20)
        Me.HT_LBL_P_Diffusion.TabIndex = 13
        Me.HT_LBL_P_Diffusion.Tag = ""
        Me.HT_LBL_P_Diffusion.Text = "Positionsstreuung:"
        Me.HT_LBL_P_Diffusion.TextAlign = System.Drawing.ContentAlignment.TopRight
        '
        'HT_LBL_R_Diffusion
        '
        Me.HT_LBL_R_Diffusion.ControlText = ""
        Me.HT_LBL_R_Diffusion.Font = New System.Drawing.Font("Segoe UI", 12.0!, System.Drawing.FontStyle.Regular, System.Drawing.GraphicsUnit.Pixel)
        Me.HT_LBL_R_Diffusion.LayoutName = "X=1;Y=9;L=3"
        Me.HT_LBL_R_Diffusion.Location = New System.Drawing.Point(0, 200)
        Me.HT_LBL_R_Diffusion.Name = "HT_LBL_R_Diffusion"
        Me.HT_LBL_R_Diffusion.Size = New System.Drawing.Size(80, 20)
        Me.HT_LBL_R_Diffusion.ToolTipText = "HT_UD_R_Diffusion"
        Me.HT_LBL_R_Diffusion.DefaultSize = New System.Drawing.Size(80, 20)
        Me.HT_LBL_R_Diffusion.TabIndex = 14
        Me.HT_LBL_R_Diffusion.Tag = ""
        Me.HT_LBL_R_Diffusion.Text = "Radiusstreung:"
        Me.HT_LBL_R_Diffusion.TextAlign = System.Drawing.ContentAlignment.TopRight
        '
        'HT_BTN_Cancel
        '
        Me.HT_BTN_Cancel.PictureSpec = "No"
        Me.HT_BTN_Cancel.Align = Alignment2.Center2
        Me.HT_BTN_Cancel.ControlText = "Cancel"
        Me.HT_BTN_Cancel.Font = New System.Drawing.Font("Segoe UI", 12.0!, System.Drawing.FontStyle.Regular, System.Drawing.GraphicsUnit.Pixel)
        Me.HT_BTN_Cancel.LayoutName = "X=1;Y=14;L=2"
        Me.HT_BTN_Cancel.Location = New System.Drawing.Point(0, 298)
        Me.HT_BTN_Cancel.Name = "HT_BTN_Cancel"
        Me.HT_BTN_Cancel.Size = New System.Drawing.Size(100, 30)
        Me.HT_BTN_Cancel.ToolTipText = "Cancel"
        Me.HT_BTN_Cancel.DefaultSize = New System.Drawing.Size(100, 30)
        Me.HT_BTN_Cancel.TabIndex = 15
        Me.HT_BTN_Cancel.TabStop = False
        Me.HT_BTN_Cancel.Tag = ""
        '
        'HT_BTN_Prog
        '
        Me.HT_BTN_Prog.PictureSpec = "Yes"
        Me.HT_BTN_Prog.Align = Alignment2.Center2
        Me.HT_BTN_Prog.ControlText = "Prog"
        Me.HT_BTN_Prog.Font = New System.Drawing.Font("Segoe UI", 12.0!, System.Drawing.FontStyle.Regular, System.Drawing.GraphicsUnit.Pixel)
        Me.HT_BTN_Prog.LayoutName = "X=3;Y=14;L=3"
        Me.HT_BTN_Prog.Location = New System.Drawing.Point(100, 298)
        Me.HT_BTN_Prog.Name = "HT_BTN_Prog"
        Me.HT_BTN_Prog.Size = New System.Drawing.Size(100, 30)
        Me.HT_BTN_Prog.ToolTipText = "HT_BTN_Prog"
        Me.HT_BTN_Prog.DefaultSize = New System.Drawing.Size(100, 30)
        Me.HT_BTN_Prog.TabIndex = 16
        Me.HT_BTN_Prog.TabStop = False
        Me.HT_BTN_Prog.Tag = ""
        '
        'HT_CHK_HH
        '
        Me.HT_CHK_HH.BackColor = System.Drawing.Color.White
        Me.HT_CHK_HH.ControlText = ""
        Me.HT_CHK_HH.DefaultValue = True
        Me.HT_CHK_HH.LayoutName = "X=1;Y=13;L=5"
        Me.HT_CHK_HH.Location = New System.Drawing.Point(76, 279)
        Me.HT_CHK_HH.Name = "HT_CHK_HH"
        Me.HT_CHK_HH.Size = New System.Drawing.Size(100, 20)
        Me.HT_CHK_HH.ToolTipText = "HT_CHK_HH"
        Me.HT_CHK_HH.DefaultSize = New System.Drawing.Size(100, 20)
        Me.HT_CHK_HH.TabIndex = 17
        '
        'DLG_Halftoner
        '
        Me.ClientSize = New System.Drawing.Size(300, 340)
        Me.Controls.Add(Me.HT_CHK_HH)
        Me.Controls.Add(Me.HT_BTN_Cancel)
        Me.Controls.Add(Me.HT_BTN_Prog)
        Me.Controls.Add(Me.HT_LBL_R_Diffusion)
        Me.Controls.Add(Me.HT_LBL_P_Diffusion)
        Me.Controls.Add(Me.HT_LBL_Amplitude)
        Me.Controls.Add(Me.HT_LBL_Frequency)
        Me.Controls.Add(Me.HT_LBL_Angle)
        Me.Controls.Add(Me.HT_LBL_Skip)
        Me.Controls.Add(Me.HT_LBL_D_Min)
        Me.Controls.Add(Me.HT_LBL_D_Max)
        Me.Controls.Add(Me.HT_LBL_Grid)
        Me.Controls.Add(Me.HT_LBL_Length)
        Me.Controls.Add(Me.HT_LBL_Width)
        Me.Controls.Add(Me.HT_UD_Angle)
        Me.Controls.Add(Me.HT_UD_Amplitude)
        Me.Controls.Add(Me.HT_UD_Frequency)
        Me.Controls.Add(Me.HT_BTN_Waves)
        Me.Controls.Add(Me.HT_BTN_ZigZag)
        Me.Controls.Add(Me.HT_BTN_Lines)
        Me.Controls.Add(Me.HT_BTN_Interlaced)
        Me.Controls.Add(Me.HT_BTN_Points)
        Me.Controls.Add(Me.HT_UD_Skip)
        Me.Controls.Add(Me.HT_UD_R_Diffusion)
        Me.Controls.Add(Me.HT_UD_P_Diffusion)
        Me.Controls.Add(Me.HT_UD_D_Min)
        Me.Controls.Add(Me.HT_UD_D_Max)
        Me.Controls.Add(Me.HT_UD_Grid)
        Me.Controls.Add(Me.HT_UD_Width)
        Me.Controls.Add(Me.HT_UD_Length)
        Me.Name = "DLG_Halftoner"
        Me.ST = "DLG_Halftoner"
        Me.Text = "Bild Fräsen"
        Me.TopMost = True
        CType(Me.HT_BTN_Waves, System.ComponentModel.ISupportInitialize).EndInit()
        CType(Me.HT_BTN_ZigZag, System.ComponentModel.ISupportInitialize).EndInit()
        CType(Me.HT_BTN_Lines, System.ComponentModel.ISupportInitialize).EndInit()
        CType(Me.HT_BTN_Interlaced, System.ComponentModel.ISupportInitialize).EndInit()
        CType(Me.HT_BTN_Points, System.ComponentModel.ISupportInitialize).EndInit()
        CType(Me.HT_BTN_Cancel, System.ComponentModel.ISupportInitialize).EndInit()
        CType(Me.HT_BTN_Prog, System.ComponentModel.ISupportInitialize).EndInit()
        Me.ResumeLayout(False)

    End Sub
    Friend WithEvents HT_UD_Length As NumericUpDownControl
    Friend WithEvents HT_UD_Width As NumericUpDownControl
    Friend WithEvents HT_UD_Grid As NumericUpDownControl
    Friend WithEvents HT_UD_D_Max As NumericUpDownControl
    Friend WithEvents HT_UD_D_Min As NumericUpDownControl
    Friend WithEvents HT_UD_P_Diffusion As NumericUpDownControl
    Friend WithEvents HT_UD_R_Diffusion As NumericUpDownControl
    Friend WithEvents HT_UD_Skip As NumericUpDownControl
    Friend WithEvents HT_BTN_Points As PictureButton
    Friend WithEvents HT_BTN_Interlaced As PictureButton
    Friend WithEvents HT_BTN_Lines As PictureButton
    Friend WithEvents HT_BTN_ZigZag As PictureButton
    Friend WithEvents HT_BTN_Waves As PictureButton
    Friend WithEvents HT_UD_Frequency As NumericUpDownControl
    Friend WithEvents HT_UD_Amplitude As NumericUpDownControl
    Friend WithEvents HT_UD_Angle As NumericUpDownControl
    Friend WithEvents HT_LBL_Width As LabelControl
    Friend WithEvents HT_LBL_Length As LabelControl
    Friend WithEvents HT_LBL_D_Max As LabelControl
    Friend WithEvents HT_LBL_Grid As LabelControl
    Friend WithEvents HT_LBL_Frequency As LabelControl
    Friend WithEvents HT_LBL_Angle As LabelControl
    Friend WithEvents HT_LBL_Skip As LabelControl
    Friend WithEvents HT_LBL_D_Min As LabelControl
    Friend WithEvents HT_LBL_Amplitude As LabelControl
    Friend WithEvents HT_LBL_P_Diffusion As LabelControl
    Friend WithEvents HT_LBL_R_Diffusion As LabelControl
    Friend WithEvents HT_BTN_Cancel As PictureButton
    Friend WithEvents HT_BTN_Prog As PictureButton
    Friend WithEvents HT_CHK_HH As ImageCheckBox
End Class
End Namespace
