Namespace Calleza
<Global.Microsoft.VisualBasic.CompilerServices.DesignerGenerated()> _
Partial Class DLG_GE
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
        Dim resources As System.ComponentModel.ComponentResourceManager = New System.ComponentModel.ComponentResourceManager(GetType(DLG_GE))
        Me.GE_LST_L_DXF = New DropDown2()
        Me.GE_LST_L_STL = New DropDown2()
        Me.GE_LST_Sprache = New DropDown2()
        Me.GE_LST_Cut_Dir = New DropDown2()
        Me.GE_LST_Z_Origin = New DropDown2()
        Me.GE_LST_L_Calleza = New DropDown2()
        Me.GE_LST_End = New DropDown2()
        Me.GE_LST_Start = New DropDown2()
        Me.GE_LST_F_Calleza = New DropDown2()
        Me.GE_UD_Clearance = New NumericUpDownControl()
        Me.GE_LST_F_CNC = New DropDown2()
        Me.GE_LST_L_CNC = New DropDown2()
        Me.GE_BTN_OK = New PictureButton()
        Me.GE_UD_Scale = New NumericUpDownControl()
        Me.GE_LST_Presets = New GridList()
        Me.GE_LBL_Length = New LabelControl()
        Me.GE_LBL_Feed = New LabelControl()
        Me.GE_LBL_Sprache = New LabelControl()
        Me.GE_LST_Scale = New LabelControl()
        Me.GE_LBL_L_DXF = New LabelControl()
        Me.GE_LBL_L_STL = New LabelControl()
        Me.GE_LBL_L_CNC = New LabelControl()
        Me.GE_LBL_L_Calleza = New LabelControl()
        Me.GE_LBL_F_CNC = New LabelControl()
        Me.GE_LBL_F_Calleza = New LabelControl()
        Me.GE_LBL_Cut_Dir = New LabelControl()
        Me.GE_LBL_Z_Origin = New LabelControl()
        Me.GE_LBL_Start = New LabelControl()
        Me.GE_LBL_End = New LabelControl()
        Me.GE_LBL_Clearance = New LabelControl()
        Me.GE_LBL_Preset = New LabelControl()
        Me._VSP1 = New SpacerControl()
        Me._VSP2 = New SpacerControl()
        Me._VSP3 = New SpacerControl()
        Me.GE_CHK_Tooltips = New ImageCheckBox()
        Me.GE_LBL_DXF_App = New LabelControl()
        Me.GE_EDT_DXF_App = New CellEditor()
        Me.GE_LBL_Basissprache = New LabelControl()
        Me.GE_LST_Basissprache = New DropDown2()
        CType(Me.GE_BTN_OK, System.ComponentModel.ISupportInitialize).BeginInit()
        CType(Me._VSP1, System.ComponentModel.ISupportInitialize).BeginInit()
        CType(Me._VSP2, System.ComponentModel.ISupportInitialize).BeginInit()
        CType(Me._VSP3, System.ComponentModel.ISupportInitialize).BeginInit()
        Me.SuspendLayout()
        '
        'GE_LST_L_DXF
        '
        Me.GE_LST_L_DXF.BackColor = System.Drawing.Color.White
        Me.GE_LST_L_DXF.ControlText = ""
        Me.GE_LST_L_DXF.Font = New System.Drawing.Font("Segoe UI", 12.0!, System.Drawing.FontStyle.Regular, System.Drawing.GraphicsUnit.Pixel)
        Me.GE_LST_L_DXF.Items = ""
        Me.GE_LST_L_DXF.LayoutName = "X=2;Y=10;ALIGN=L"
        Me.GE_LST_L_DXF.Location = New System.Drawing.Point(50, 187)
        Me.GE_LST_L_DXF.Margin = New System.Windows.Forms.Padding(5)
        Me.GE_LST_L_DXF.Name = "GE_LST_L_DXF"
        Me.GE_LST_L_DXF.Size = New System.Drawing.Size(100, 20)
        Me.GE_LST_L_DXF.ToolTipText = "GE_LST_L_DXF"
        Me.GE_LST_L_DXF.DefaultSize = New System.Drawing.Size(100, 20)
        Me.GE_LST_L_DXF.TabIndex = 0
        Me.GE_LST_L_DXF.TabStop = False
        Me.GE_LST_L_DXF.Tag = ""
        Me.GE_LST_L_DXF.DropType = DataDialogType.Lengths_Ask
        '
        'GE_LST_L_STL
        '
        Me.GE_LST_L_STL.BackColor = System.Drawing.Color.White
        Me.GE_LST_L_STL.ControlText = ""
        Me.GE_LST_L_STL.Font = New System.Drawing.Font("Segoe UI", 12.0!, System.Drawing.FontStyle.Regular, System.Drawing.GraphicsUnit.Pixel)
        Me.GE_LST_L_STL.Items = ""
        Me.GE_LST_L_STL.LayoutName = "X=2;Y=11;ALIGN=L"
        Me.GE_LST_L_STL.Location = New System.Drawing.Point(50, 207)
        Me.GE_LST_L_STL.Margin = New System.Windows.Forms.Padding(5)
        Me.GE_LST_L_STL.Name = "GE_LST_L_STL"
        Me.GE_LST_L_STL.Size = New System.Drawing.Size(100, 20)
        Me.GE_LST_L_STL.ToolTipText = "GE_LST_L_STL"
        Me.GE_LST_L_STL.DefaultSize = New System.Drawing.Size(100, 20)
        Me.GE_LST_L_STL.TabIndex = 0
        Me.GE_LST_L_STL.TabStop = False
        Me.GE_LST_L_STL.Tag = ""
        Me.GE_LST_L_STL.DropType = DataDialogType.Lengths_Ask
        '
        'GE_LST_Sprache
        '
        Me.GE_LST_Sprache.BackColor = System.Drawing.Color.White
        Me.GE_LST_Sprache.ControlText = "Sprache"
        Me.GE_LST_Sprache.Font = New System.Drawing.Font("Segoe UI", 12.0!, System.Drawing.FontStyle.Regular, System.Drawing.GraphicsUnit.Pixel)
        Me.GE_LST_Sprache.Items = ""
        Me.GE_LST_Sprache.LayoutName = "X=2;Y=1;ALIGN=L"
        Me.GE_LST_Sprache.Location = New System.Drawing.Point(50, 0)
        Me.GE_LST_Sprache.Margin = New System.Windows.Forms.Padding(5)
        Me.GE_LST_Sprache.Name = "GE_LST_Sprache"
        Me.GE_LST_Sprache.Size = New System.Drawing.Size(100, 20)
        Me.GE_LST_Sprache.ToolTipText = "GE_LST_Sprache"
        Me.GE_LST_Sprache.DefaultSize = New System.Drawing.Size(100, 20)
        Me.GE_LST_Sprache.TabIndex = 0
        Me.GE_LST_Sprache.TabStop = False
        Me.GE_LST_Sprache.Tag = ""
        Me.GE_LST_Sprache.DropType = DataDialogType.Lng_User
        '
        'GE_LST_Cut_Dir
        '
        Me.GE_LST_Cut_Dir.BackColor = System.Drawing.Color.White
        Me.GE_LST_Cut_Dir.ControlText = "Dir Change"
        Me.GE_LST_Cut_Dir.Font = New System.Drawing.Font("Segoe UI", 12.0!, System.Drawing.FontStyle.Regular, System.Drawing.GraphicsUnit.Pixel)
        Me.GE_LST_Cut_Dir.Items = "Gegenlauf;Gleichlauf"
        Me.GE_LST_Cut_Dir.LayoutName = "X=2;Y=18;ALIGN=L"
        Me.GE_LST_Cut_Dir.Location = New System.Drawing.Point(50, 347)
        Me.GE_LST_Cut_Dir.Margin = New System.Windows.Forms.Padding(5)
        Me.GE_LST_Cut_Dir.Name = "GE_LST_Cut_Dir"
        Me.GE_LST_Cut_Dir.Size = New System.Drawing.Size(100, 20)
        Me.GE_LST_Cut_Dir.ToolTipText = "GE_LST_Cut_Dir"
        Me.GE_LST_Cut_Dir.DefaultSize = New System.Drawing.Size(100, 20)
        Me.GE_LST_Cut_Dir.TabIndex = 0
        Me.GE_LST_Cut_Dir.TabStop = False
        Me.GE_LST_Cut_Dir.Tag = ""
        Me.GE_LST_Cut_Dir.DropType = DataDialogType.Presets
        '
        'GE_LST_Z_Origin
        '
        Me.GE_LST_Z_Origin.BackColor = System.Drawing.Color.White
        Me.GE_LST_Z_Origin.ControlText = ""
        Me.GE_LST_Z_Origin.Font = New System.Drawing.Font("Segoe UI", 12.0!, System.Drawing.FontStyle.Regular, System.Drawing.GraphicsUnit.Pixel)
        Me.GE_LST_Z_Origin.Items = "Z0_top;Z0_bot"
        Me.GE_LST_Z_Origin.LayoutName = "X=2;Y=19;ALIGN=L"
        Me.GE_LST_Z_Origin.Location = New System.Drawing.Point(50, 367)
        Me.GE_LST_Z_Origin.Margin = New System.Windows.Forms.Padding(5)
        Me.GE_LST_Z_Origin.Name = "GE_LST_Z_Origin"
        Me.GE_LST_Z_Origin.Size = New System.Drawing.Size(100, 20)
        Me.GE_LST_Z_Origin.ToolTipText = "GE_LST_Z_Origin"
        Me.GE_LST_Z_Origin.DefaultSize = New System.Drawing.Size(100, 20)
        Me.GE_LST_Z_Origin.TabIndex = 0
        Me.GE_LST_Z_Origin.TabStop = False
        Me.GE_LST_Z_Origin.Tag = ""
        Me.GE_LST_Z_Origin.DropType = DataDialogType.Presets
        '
        'GE_LST_L_Calleza
        '
        Me.GE_LST_L_Calleza.BackColor = System.Drawing.Color.White
        Me.GE_LST_L_Calleza.ControlText = "Unit Change"
        Me.GE_LST_L_Calleza.Font = New System.Drawing.Font("Segoe UI", 12.0!, System.Drawing.FontStyle.Regular, System.Drawing.GraphicsUnit.Pixel)
        Me.GE_LST_L_Calleza.Items = ""
        Me.GE_LST_L_Calleza.LayoutName = "X=2;Y=8;ALIGN=L"
        Me.GE_LST_L_Calleza.Location = New System.Drawing.Point(50, 147)
        Me.GE_LST_L_Calleza.Margin = New System.Windows.Forms.Padding(5)
        Me.GE_LST_L_Calleza.Name = "GE_LST_L_Calleza"
        Me.GE_LST_L_Calleza.Size = New System.Drawing.Size(100, 20)
        Me.GE_LST_L_Calleza.ToolTipText = "GE_LST_L_Calleza"
        Me.GE_LST_L_Calleza.DefaultSize = New System.Drawing.Size(100, 20)
        Me.GE_LST_L_Calleza.TabIndex = 0
        Me.GE_LST_L_Calleza.TabStop = False
        Me.GE_LST_L_Calleza.Tag = ""
        Me.GE_LST_L_Calleza.DropType = DataDialogType.Lengths
        '
        'GE_LST_End
        '
        Me.GE_LST_End.BackColor = System.Drawing.Color.White
        Me.GE_LST_End.ControlText = ""
        Me.GE_LST_End.Font = New System.Drawing.Font("Segoe UI", 12.0!, System.Drawing.FontStyle.Regular, System.Drawing.GraphicsUnit.Pixel)
        Me.GE_LST_End.Items = "At_Zero;Above_Zero;Above_Last"
        Me.GE_LST_End.LayoutName = "X=2;Y=21;ALIGN=L"
        Me.GE_LST_End.Location = New System.Drawing.Point(50, 407)
        Me.GE_LST_End.Margin = New System.Windows.Forms.Padding(5)
        Me.GE_LST_End.Name = "GE_LST_End"
        Me.GE_LST_End.Size = New System.Drawing.Size(100, 20)
        Me.GE_LST_End.ToolTipText = "GE_LST_End"
        Me.GE_LST_End.DefaultSize = New System.Drawing.Size(100, 20)
        Me.GE_LST_End.TabIndex = 0
        Me.GE_LST_End.TabStop = False
        Me.GE_LST_End.Tag = ""
        Me.GE_LST_End.DropType = DataDialogType.Presets
        '
        'GE_LST_Start
        '
        Me.GE_LST_Start.BackColor = System.Drawing.Color.White
        Me.GE_LST_Start.ControlText = ""
        Me.GE_LST_Start.Font = New System.Drawing.Font("Segoe UI", 12.0!, System.Drawing.FontStyle.Regular, System.Drawing.GraphicsUnit.Pixel)
        Me.GE_LST_Start.Items = "At_Zero;Above_Zero;Safe_Zero;Zero_Safe;Safe_First"
        Me.GE_LST_Start.LayoutName = "X=2;Y=20;ALIGN=L"
        Me.GE_LST_Start.Location = New System.Drawing.Point(50, 387)
        Me.GE_LST_Start.Margin = New System.Windows.Forms.Padding(5)
        Me.GE_LST_Start.Name = "GE_LST_Start"
        Me.GE_LST_Start.Size = New System.Drawing.Size(100, 20)
        Me.GE_LST_Start.ToolTipText = "GE_LST_Start"
        Me.GE_LST_Start.DefaultSize = New System.Drawing.Size(100, 20)
        Me.GE_LST_Start.TabIndex = 0
        Me.GE_LST_Start.TabStop = False
        Me.GE_LST_Start.Tag = ""
        Me.GE_LST_Start.DropType = DataDialogType.Presets
        '
        'GE_LST_F_Calleza
        '
        Me.GE_LST_F_Calleza.BackColor = System.Drawing.Color.White
        Me.GE_LST_F_Calleza.ControlText = "Unit Change"
        Me.GE_LST_F_Calleza.Font = New System.Drawing.Font("Segoe UI", 12.0!, System.Drawing.FontStyle.Regular, System.Drawing.GraphicsUnit.Pixel)
        Me.GE_LST_F_Calleza.Items = ""
        Me.GE_LST_F_Calleza.LayoutName = "X=2;Y=14;ALIGN=L"
        Me.GE_LST_F_Calleza.Location = New System.Drawing.Point(50, 267)
        Me.GE_LST_F_Calleza.Margin = New System.Windows.Forms.Padding(5)
        Me.GE_LST_F_Calleza.Name = "GE_LST_F_Calleza"
        Me.GE_LST_F_Calleza.Size = New System.Drawing.Size(100, 20)
        Me.GE_LST_F_Calleza.ToolTipText = "GE_LST_F_Calleza"
        Me.GE_LST_F_Calleza.DefaultSize = New System.Drawing.Size(100, 20)
        Me.GE_LST_F_Calleza.TabIndex = 0
        Me.GE_LST_F_Calleza.TabStop = False
        Me.GE_LST_F_Calleza.Tag = ""
        Me.GE_LST_F_Calleza.DropType = DataDialogType.Feeds
        '
        'GE_UD_Clearance
        '
        Me.GE_UD_Clearance.Auto = False
        Me.GE_UD_Clearance.BackColor = System.Drawing.Color.White
        Me.GE_UD_Clearance.ControlText = ""
        Me.GE_UD_Clearance.Custom_Format = ""
        Me.GE_UD_Clearance.Def = 5.0R
        Me.GE_UD_Clearance.Font = New System.Drawing.Font("Segoe UI", 13.0!, System.Drawing.FontStyle.Bold, System.Drawing.GraphicsUnit.Pixel)
        Me.GE_UD_Clearance.Inc = -1.0R
        Me.GE_UD_Clearance.LayoutName = "X=2;Y=17;ALIGN=L"
        Me.GE_UD_Clearance.Location = New System.Drawing.Point(50, 327)
        Me.GE_UD_Clearance.Margin = New System.Windows.Forms.Padding(5)
        Me.GE_UD_Clearance.Max = 1000.0R
        Me.GE_UD_Clearance.Min = 0.0R
        Me.GE_UD_Clearance.Name = "GE_UD_Clearance"
        Me.GE_UD_Clearance.OPS = ""
        Me.GE_UD_Clearance.Size = New System.Drawing.Size(100, 20)
        Me.GE_UD_Clearance.ToolTipText = "GE_UD_Clearance"
        Me.GE_UD_Clearance.Stellen = -1
        Me.GE_UD_Clearance.Steps = True
        Me.GE_UD_Clearance.DefaultSize = New System.Drawing.Size(100, 20)
        Me.GE_UD_Clearance.TabIndex = 0
        Me.GE_UD_Clearance.TabStop = False
        Me.GE_UD_Clearance.Tag = ""
        Me.GE_UD_Clearance.Unit = Unit2.Length
        '
        'GE_LST_F_CNC
        '
        Me.GE_LST_F_CNC.BackColor = System.Drawing.Color.White
        Me.GE_LST_F_CNC.ControlText = ""
        Me.GE_LST_F_CNC.Font = New System.Drawing.Font("Segoe UI", 12.0!, System.Drawing.FontStyle.Regular, System.Drawing.GraphicsUnit.Pixel)
        Me.GE_LST_F_CNC.Items = ""
        Me.GE_LST_F_CNC.LayoutName = "X=2;Y=15;ALIGN=L"
        Me.GE_LST_F_CNC.Location = New System.Drawing.Point(50, 287)
        Me.GE_LST_F_CNC.Margin = New System.Windows.Forms.Padding(5)
        Me.GE_LST_F_CNC.Name = "GE_LST_F_CNC"
        Me.GE_LST_F_CNC.Size = New System.Drawing.Size(100, 20)
        Me.GE_LST_F_CNC.ToolTipText = "GE_LST_F_CNC"
        Me.GE_LST_F_CNC.DefaultSize = New System.Drawing.Size(100, 20)
        Me.GE_LST_F_CNC.TabIndex = 0
        Me.GE_LST_F_CNC.TabStop = False
        Me.GE_LST_F_CNC.Tag = ""
        Me.GE_LST_F_CNC.DropType = DataDialogType.Feeds
        '
        'GE_LST_L_CNC
        '
        Me.GE_LST_L_CNC.BackColor = System.Drawing.Color.White
        Me.GE_LST_L_CNC.ControlText = ""
        Me.GE_LST_L_CNC.Font = New System.Drawing.Font("Segoe UI", 12.0!, System.Drawing.FontStyle.Regular, System.Drawing.GraphicsUnit.Pixel)
        Me.GE_LST_L_CNC.Items = ""
        Me.GE_LST_L_CNC.LayoutName = "X=2;Y=9;ALIGN=L"
        Me.GE_LST_L_CNC.Location = New System.Drawing.Point(50, 167)
        Me.GE_LST_L_CNC.Margin = New System.Windows.Forms.Padding(5)
        Me.GE_LST_L_CNC.Name = "GE_LST_L_CNC"
        Me.GE_LST_L_CNC.Size = New System.Drawing.Size(100, 20)
        Me.GE_LST_L_CNC.ToolTipText = "GE_LST_L_CNC"
        Me.GE_LST_L_CNC.DefaultSize = New System.Drawing.Size(100, 20)
        Me.GE_LST_L_CNC.TabIndex = 0
        Me.GE_LST_L_CNC.TabStop = False
        Me.GE_LST_L_CNC.Tag = ""
        Me.GE_LST_L_CNC.DropType = DataDialogType.Lengths
        '
        'GE_BTN_OK
        '
        Me.GE_BTN_OK.PictureSpec = "img_yes"
        Me.GE_BTN_OK.Align = Alignment2.Center2
        Me.GE_BTN_OK.ControlText = "OK"
        Me.GE_BTN_OK.Font = New System.Drawing.Font("Segoe UI", 12.0!, System.Drawing.FontStyle.Regular, System.Drawing.GraphicsUnit.Pixel)
        Me.GE_BTN_OK.LayoutName = "X=1;Y=22;L=4"
        Me.GE_BTN_OK.Location = New System.Drawing.Point(0, 427)
        Me.GE_BTN_OK.Name = "GE_BTN_OK"
        Me.GE_BTN_OK.Size = New System.Drawing.Size(150, 30)
        Me.GE_BTN_OK.ToolTipText = "OK"
        Me.GE_BTN_OK.DefaultSize = New System.Drawing.Size(150, 30)
        Me.GE_BTN_OK.TabIndex = 0
        Me.GE_BTN_OK.TabStop = False
        Me.GE_BTN_OK.Tag = ""
        '
        'GE_UD_Scale
        '
        Me.GE_UD_Scale.Auto = False
        Me.GE_UD_Scale.BackColor = System.Drawing.Color.White
        Me.GE_UD_Scale.ControlText = "Scale"
        Me.GE_UD_Scale.Custom_Format = ""
        Me.GE_UD_Scale.Def = 1.0R
        Me.GE_UD_Scale.Font = New System.Drawing.Font("Segoe UI", 13.0!, System.Drawing.FontStyle.Bold, System.Drawing.GraphicsUnit.Pixel)
        Me.GE_UD_Scale.Inc = 0.1R
        Me.GE_UD_Scale.LayoutName = "X=2;Y=3;ALIGN=L"
        Me.GE_UD_Scale.Location = New System.Drawing.Point(50, 42)
        Me.GE_UD_Scale.Margin = New System.Windows.Forms.Padding(5)
        Me.GE_UD_Scale.Max = 5.0R
        Me.GE_UD_Scale.Min = 0.8R
        Me.GE_UD_Scale.Name = "GE_UD_Scale"
        Me.GE_UD_Scale.OPS = ""
        Me.GE_UD_Scale.Size = New System.Drawing.Size(100, 20)
        Me.GE_UD_Scale.ToolTipText = "GE_UD_Scale"
        Me.GE_UD_Scale.Stellen = -1
        Me.GE_UD_Scale.Steps = True
        Me.GE_UD_Scale.DefaultSize = New System.Drawing.Size(100, 20)
        Me.GE_UD_Scale.TabIndex = 0
        Me.GE_UD_Scale.TabStop = False
        Me.GE_UD_Scale.Tag = ""
        Me.GE_UD_Scale.Unit = Unit2.Float_Faktor
        '
        'GE_LST_Presets
        '
        Me.GE_LST_Presets.ControlText = "Preset"
        Me.GE_LST_Presets.Font = New System.Drawing.Font("Segoe UI", 13.0!, System.Drawing.FontStyle.Bold, System.Drawing.GraphicsUnit.Pixel)
        Me.GE_LST_Presets.Has_Header = False
        Me.GE_LST_Presets.Leftalign = False
        Me.GE_LST_Presets.Linecount = -1
        Me.GE_LST_Presets.LayoutName = "X=4;Y=2;H=20"
        Me.GE_LST_Presets.Location = New System.Drawing.Point(150, 20)
        Me.GE_LST_Presets.Name = "GE_LST_Presets"
        Me.GE_LST_Presets.Options = ""
        Me.GE_LST_Presets.Size = New System.Drawing.Size(200, 20)
        Me.GE_LST_Presets.ToolTipText = "GE_LST_Presets"
        Me.GE_LST_Presets.DefaultSize = New System.Drawing.Size(200, 20)
        Me.GE_LST_Presets.TabIndex = 0
        Me.GE_LST_Presets.Tag = ""
        '
        'GE_LBL_Length
        '
        Me.GE_LBL_Length.ControlText = ""
        Me.GE_LBL_Length.Font = New System.Drawing.Font("Segoe UI", 12.0!, System.Drawing.FontStyle.Regular, System.Drawing.GraphicsUnit.Pixel)
        Me.GE_LBL_Length.LayoutName = "X=2;Y=7"
        Me.GE_LBL_Length.Location = New System.Drawing.Point(0, 127)
        Me.GE_LBL_Length.Name = "GE_LBL_Length"
        Me.GE_LBL_Length.Size = New System.Drawing.Size(150, 20)
        Me.GE_LBL_Length.ToolTipText = "GE_LBL_Length"
        Me.GE_LBL_Length.DefaultSize = New System.Drawing.Size(150, 20)
        Me.GE_LBL_Length.TabIndex = 0
        Me.GE_LBL_Length.Tag = ""
        Me.GE_LBL_Length.Text = "Längeneinheiten:"
        Me.GE_LBL_Length.TextAlign = System.Drawing.ContentAlignment.MiddleLeft
        '
        'GE_LBL_Feed
        '
        Me.GE_LBL_Feed.ControlText = ""
        Me.GE_LBL_Feed.Font = New System.Drawing.Font("Segoe UI", 12.0!, System.Drawing.FontStyle.Regular, System.Drawing.GraphicsUnit.Pixel)
        Me.GE_LBL_Feed.LayoutName = "X=2;Y=13"
        Me.GE_LBL_Feed.Location = New System.Drawing.Point(0, 247)
        Me.GE_LBL_Feed.Name = "GE_LBL_Feed"
        Me.GE_LBL_Feed.Size = New System.Drawing.Size(150, 20)
        Me.GE_LBL_Feed.ToolTipText = "GE_LBL_Feed"
        Me.GE_LBL_Feed.DefaultSize = New System.Drawing.Size(150, 20)
        Me.GE_LBL_Feed.TabIndex = 0
        Me.GE_LBL_Feed.Tag = ""
        Me.GE_LBL_Feed.Text = "Vorschubeinheiten:"
        Me.GE_LBL_Feed.TextAlign = System.Drawing.ContentAlignment.MiddleLeft
        '
        'GE_LBL_Sprache
        '
        Me.GE_LBL_Sprache.ControlText = ""
        Me.GE_LBL_Sprache.Font = New System.Drawing.Font("Segoe UI", 12.0!, System.Drawing.FontStyle.Regular, System.Drawing.GraphicsUnit.Pixel)
        Me.GE_LBL_Sprache.LayoutName = "X=1;Y=1"
        Me.GE_LBL_Sprache.Location = New System.Drawing.Point(0, 0)
        Me.GE_LBL_Sprache.Name = "GE_LBL_Sprache"
        Me.GE_LBL_Sprache.Size = New System.Drawing.Size(50, 20)
        Me.GE_LBL_Sprache.ToolTipText = "GE_LST_Sprache"
        Me.GE_LBL_Sprache.DefaultSize = New System.Drawing.Size(50, 20)
        Me.GE_LBL_Sprache.TabIndex = 1
        Me.GE_LBL_Sprache.Tag = ""
        Me.GE_LBL_Sprache.Text = "Sprache:"
        Me.GE_LBL_Sprache.TextAlign = System.Drawing.ContentAlignment.TopRight
        '
        'GE_LST_Scale
        '
        Me.GE_LST_Scale.ControlText = ""
        Me.GE_LST_Scale.Font = New System.Drawing.Font("Segoe UI", 12.0!, System.Drawing.FontStyle.Regular, System.Drawing.GraphicsUnit.Pixel)
        Me.GE_LST_Scale.LayoutName = "X=1;Y=3"
        Me.GE_LST_Scale.Location = New System.Drawing.Point(0, 42)
        Me.GE_LST_Scale.Name = "GE_LST_Scale"
        Me.GE_LST_Scale.Size = New System.Drawing.Size(50, 20)
        Me.GE_LST_Scale.ToolTipText = "GE_UD_Scale"
        Me.GE_LST_Scale.DefaultSize = New System.Drawing.Size(50, 20)
        Me.GE_LST_Scale.TabIndex = 2
        Me.GE_LST_Scale.Tag = ""
        Me.GE_LST_Scale.Text = "Steuerelementskalierung:"
        Me.GE_LST_Scale.TextAlign = System.Drawing.ContentAlignment.TopRight
        '
        'GE_LBL_L_DXF
        '
        Me.GE_LBL_L_DXF.ControlText = ""
        Me.GE_LBL_L_DXF.Font = New System.Drawing.Font("Segoe UI", 12.0!, System.Drawing.FontStyle.Regular, System.Drawing.GraphicsUnit.Pixel)
        Me.GE_LBL_L_DXF.LayoutName = "X=1;Y=10"
        Me.GE_LBL_L_DXF.Location = New System.Drawing.Point(0, 187)
        Me.GE_LBL_L_DXF.Name = "GE_LBL_L_DXF"
        Me.GE_LBL_L_DXF.Size = New System.Drawing.Size(50, 20)
        Me.GE_LBL_L_DXF.ToolTipText = "GE_LST_L_DXF"
        Me.GE_LBL_L_DXF.DefaultSize = New System.Drawing.Size(50, 20)
        Me.GE_LBL_L_DXF.TabIndex = 3
        Me.GE_LBL_L_DXF.Tag = ""
        Me.GE_LBL_L_DXF.Text = "DXF Import:"
        Me.GE_LBL_L_DXF.TextAlign = System.Drawing.ContentAlignment.TopRight
        '
        'GE_LBL_L_STL
        '
        Me.GE_LBL_L_STL.ControlText = ""
        Me.GE_LBL_L_STL.Font = New System.Drawing.Font("Segoe UI", 12.0!, System.Drawing.FontStyle.Regular, System.Drawing.GraphicsUnit.Pixel)
        Me.GE_LBL_L_STL.LayoutName = "X=1;Y=11"
        Me.GE_LBL_L_STL.Location = New System.Drawing.Point(0, 207)
        Me.GE_LBL_L_STL.Name = "GE_LBL_L_STL"
        Me.GE_LBL_L_STL.Size = New System.Drawing.Size(50, 20)
        Me.GE_LBL_L_STL.ToolTipText = "GE_LST_L_STL"
        Me.GE_LBL_L_STL.DefaultSize = New System.Drawing.Size(50, 20)
        Me.GE_LBL_L_STL.TabIndex = 4
        Me.GE_LBL_L_STL.Tag = ""
        Me.GE_LBL_L_STL.Text = "STL Import:"
        Me.GE_LBL_L_STL.TextAlign = System.Drawing.ContentAlignment.TopRight
        '
        'GE_LBL_L_CNC
        '
        Me.GE_LBL_L_CNC.ControlText = ""
        Me.GE_LBL_L_CNC.Font = New System.Drawing.Font("Segoe UI", 12.0!, System.Drawing.FontStyle.Regular, System.Drawing.GraphicsUnit.Pixel)
        Me.GE_LBL_L_CNC.LayoutName = "X=1;Y=9"
        Me.GE_LBL_L_CNC.Location = New System.Drawing.Point(0, 167)
        Me.GE_LBL_L_CNC.Name = "GE_LBL_L_CNC"
        Me.GE_LBL_L_CNC.Size = New System.Drawing.Size(50, 20)
        Me.GE_LBL_L_CNC.ToolTipText = "GE_LST_L_CNC"
        Me.GE_LBL_L_CNC.DefaultSize = New System.Drawing.Size(50, 20)
        Me.GE_LBL_L_CNC.TabIndex = 5
        Me.GE_LBL_L_CNC.Tag = ""
        Me.GE_LBL_L_CNC.Text = "CNC Steuerung:"
        Me.GE_LBL_L_CNC.TextAlign = System.Drawing.ContentAlignment.TopRight
        '
        'GE_LBL_L_Calleza
        '
        Me.GE_LBL_L_Calleza.ControlText = ""
        Me.GE_LBL_L_Calleza.Font = New System.Drawing.Font("Segoe UI", 12.0!, System.Drawing.FontStyle.Regular, System.Drawing.GraphicsUnit.Pixel)
        Me.GE_LBL_L_Calleza.LayoutName = "X=1;Y=8"
        Me.GE_LBL_L_Calleza.Location = New System.Drawing.Point(0, 147)
        Me.GE_LBL_L_Calleza.Name = "GE_LBL_L_Calleza"
        Me.GE_LBL_L_Calleza.Size = New System.Drawing.Size(50, 20)
        Me.GE_LBL_L_Calleza.ToolTipText = "GE_LST_L_Calleza"
        Me.GE_LBL_L_Calleza.DefaultSize = New System.Drawing.Size(50, 20)
        Me.GE_LBL_L_Calleza.TabIndex = 6
        Me.GE_LBL_L_Calleza.Tag = ""
        Me.GE_LBL_L_Calleza.Text = "Calleza:"
        Me.GE_LBL_L_Calleza.TextAlign = System.Drawing.ContentAlignment.TopRight
        '
        'GE_LBL_F_CNC
        '
        Me.GE_LBL_F_CNC.ControlText = ""
        Me.GE_LBL_F_CNC.Font = New System.Drawing.Font("Segoe UI", 12.0!, System.Drawing.FontStyle.Regular, System.Drawing.GraphicsUnit.Pixel)
        Me.GE_LBL_F_CNC.LayoutName = "X=1;Y=15"
        Me.GE_LBL_F_CNC.Location = New System.Drawing.Point(0, 287)
        Me.GE_LBL_F_CNC.Name = "GE_LBL_F_CNC"
        Me.GE_LBL_F_CNC.Size = New System.Drawing.Size(50, 20)
        Me.GE_LBL_F_CNC.ToolTipText = "GE_LST_F_CNC"
        Me.GE_LBL_F_CNC.DefaultSize = New System.Drawing.Size(50, 20)
        Me.GE_LBL_F_CNC.TabIndex = 7
        Me.GE_LBL_F_CNC.Tag = ""
        Me.GE_LBL_F_CNC.Text = "CNC Steuerung:"
        Me.GE_LBL_F_CNC.TextAlign = System.Drawing.ContentAlignment.TopRight
        '
        'GE_LBL_F_Calleza
        '
        Me.GE_LBL_F_Calleza.ControlText = ""
        Me.GE_LBL_F_Calleza.Font = New System.Drawing.Font("Segoe UI", 12.0!, System.Drawing.FontStyle.Regular, System.Drawing.GraphicsUnit.Pixel)
        Me.GE_LBL_F_Calleza.LayoutName = "X=1;Y=14"
        Me.GE_LBL_F_Calleza.Location = New System.Drawing.Point(0, 267)
        Me.GE_LBL_F_Calleza.Name = "GE_LBL_F_Calleza"
        Me.GE_LBL_F_Calleza.Size = New System.Drawing.Size(50, 20)
        Me.GE_LBL_F_Calleza.ToolTipText = "GE_LST_F_Calleza"
        Me.GE_LBL_F_Calleza.DefaultSize = New System.Drawing.Size(50, 20)
        Me.GE_LBL_F_Calleza.TabIndex = 8
        Me.GE_LBL_F_Calleza.Tag = ""
        Me.GE_LBL_F_Calleza.Text = "Calleza:"
        Me.GE_LBL_F_Calleza.TextAlign = System.Drawing.ContentAlignment.TopRight
        '
        'GE_LBL_Cut_Dir
        '
        Me.GE_LBL_Cut_Dir.ControlText = ""
        Me.GE_LBL_Cut_Dir.Font = New System.Drawing.Font("Segoe UI", 12.0!, System.Drawing.FontStyle.Regular, System.Drawing.GraphicsUnit.Pixel)
        Me.GE_LBL_Cut_Dir.LayoutName = "X=1;Y=18"
        Me.GE_LBL_Cut_Dir.Location = New System.Drawing.Point(0, 347)
        Me.GE_LBL_Cut_Dir.Name = "GE_LBL_Cut_Dir"
        Me.GE_LBL_Cut_Dir.Size = New System.Drawing.Size(50, 20)
        Me.GE_LBL_Cut_Dir.ToolTipText = "GE_LST_Cut_Dir"
        Me.GE_LBL_Cut_Dir.DefaultSize = New System.Drawing.Size(50, 20)
        Me.GE_LBL_Cut_Dir.TabIndex = 9
        Me.GE_LBL_Cut_Dir.Tag = ""
        Me.GE_LBL_Cut_Dir.Text = "Fräsrichtung:"
        Me.GE_LBL_Cut_Dir.TextAlign = System.Drawing.ContentAlignment.TopRight
        '
        'GE_LBL_Z_Origin
        '
        Me.GE_LBL_Z_Origin.ControlText = ""
        Me.GE_LBL_Z_Origin.Font = New System.Drawing.Font("Segoe UI", 12.0!, System.Drawing.FontStyle.Regular, System.Drawing.GraphicsUnit.Pixel)
        Me.GE_LBL_Z_Origin.LayoutName = "X=1;Y=19"
        Me.GE_LBL_Z_Origin.Location = New System.Drawing.Point(0, 367)
        Me.GE_LBL_Z_Origin.Name = "GE_LBL_Z_Origin"
        Me.GE_LBL_Z_Origin.Size = New System.Drawing.Size(50, 20)
        Me.GE_LBL_Z_Origin.ToolTipText = "GE_LST_Z_Origin"
        Me.GE_LBL_Z_Origin.DefaultSize = New System.Drawing.Size(50, 20)
        Me.GE_LBL_Z_Origin.TabIndex = 10
        Me.GE_LBL_Z_Origin.Tag = ""
        Me.GE_LBL_Z_Origin.Text = "Z-Achsen Nullpunkt:"
        Me.GE_LBL_Z_Origin.TextAlign = System.Drawing.ContentAlignment.TopRight
        '
        'GE_LBL_Start
        '
        Me.GE_LBL_Start.ControlText = ""
        Me.GE_LBL_Start.Font = New System.Drawing.Font("Segoe UI", 12.0!, System.Drawing.FontStyle.Regular, System.Drawing.GraphicsUnit.Pixel)
        Me.GE_LBL_Start.LayoutName = "X=1;Y=20"
        Me.GE_LBL_Start.Location = New System.Drawing.Point(0, 387)
        Me.GE_LBL_Start.Name = "GE_LBL_Start"
        Me.GE_LBL_Start.Size = New System.Drawing.Size(50, 20)
        Me.GE_LBL_Start.ToolTipText = "GE_LST_Start"
        Me.GE_LBL_Start.DefaultSize = New System.Drawing.Size(50, 20)
        Me.GE_LBL_Start.TabIndex = 11
        Me.GE_LBL_Start.Tag = ""
        Me.GE_LBL_Start.Text = "CNC Programm Start:"
        Me.GE_LBL_Start.TextAlign = System.Drawing.ContentAlignment.TopRight
        '
        'GE_LBL_End
        '
        Me.GE_LBL_End.ControlText = ""
        Me.GE_LBL_End.Font = New System.Drawing.Font("Segoe UI", 12.0!, System.Drawing.FontStyle.Regular, System.Drawing.GraphicsUnit.Pixel)
        Me.GE_LBL_End.LayoutName = "X=1;Y=21"
        Me.GE_LBL_End.Location = New System.Drawing.Point(0, 407)
        Me.GE_LBL_End.Name = "GE_LBL_End"
        Me.GE_LBL_End.Size = New System.Drawing.Size(50, 20)
        Me.GE_LBL_End.ToolTipText = "GE_LST_End"
        Me.GE_LBL_End.DefaultSize = New System.Drawing.Size(50, 20)
        Me.GE_LBL_End.TabIndex = 12
        Me.GE_LBL_End.Tag = ""
        Me.GE_LBL_End.Text = "CNC Programm Ende:"
        Me.GE_LBL_End.TextAlign = System.Drawing.ContentAlignment.TopRight
        '
        'GE_LBL_Clearance
        '
        Me.GE_LBL_Clearance.ControlText = ""
        Me.GE_LBL_Clearance.Font = New System.Drawing.Font("Segoe UI", 12.0!, System.Drawing.FontStyle.Regular, System.Drawing.GraphicsUnit.Pixel)
        Me.GE_LBL_Clearance.LayoutName = "X=1;Y=17"
        Me.GE_LBL_Clearance.Location = New System.Drawing.Point(0, 327)
        Me.GE_LBL_Clearance.Name = "GE_LBL_Clearance"
        Me.GE_LBL_Clearance.Size = New System.Drawing.Size(50, 20)
        Me.GE_LBL_Clearance.ToolTipText = "GE_UD_Clearance"
        Me.GE_LBL_Clearance.DefaultSize = New System.Drawing.Size(50, 20)
        Me.GE_LBL_Clearance.TabIndex = 13
        Me.GE_LBL_Clearance.Tag = ""
        Me.GE_LBL_Clearance.Text = "Sicherheitshöhe:"
        Me.GE_LBL_Clearance.TextAlign = System.Drawing.ContentAlignment.TopRight
        '
        'GE_LBL_Preset
        '
        Me.GE_LBL_Preset.ControlText = ""
        Me.GE_LBL_Preset.Font = New System.Drawing.Font("Segoe UI", 12.0!, System.Drawing.FontStyle.Regular, System.Drawing.GraphicsUnit.Pixel)
        Me.GE_LBL_Preset.LayoutName = "X=4;Y=1"
        Me.GE_LBL_Preset.Location = New System.Drawing.Point(150, 0)
        Me.GE_LBL_Preset.Name = "GE_LBL_Preset"
        Me.GE_LBL_Preset.Size = New System.Drawing.Size(50, 20)
        Me.GE_LBL_Preset.ToolTipText = "GE_LST_Presets"
        Me.GE_LBL_Preset.DefaultSize = New System.Drawing.Size(50, 20)
        Me.GE_LBL_Preset.TabIndex = 14
        Me.GE_LBL_Preset.Tag = ""
        Me.GE_LBL_Preset.Text = "Steuerungsvoreinstellungen:"
        Me.GE_LBL_Preset.TextAlign = System.Drawing.ContentAlignment.MiddleLeft
        '
        '_VSP1
        '
        Me._VSP1.ControlText = ""
        Me._VSP1.LayoutName = "X=1;Y=6;L=2"
        Me._VSP1.Location = New System.Drawing.Point(0, 107)
        Me._VSP1.Name = "_VSP1"
        Me._VSP1.Size = New System.Drawing.Size(150, 20)
        Me._VSP1.ToolTipText = ""
        Me._VSP1.DefaultSize = New System.Drawing.Size(150, 20)
        Me._VSP1.TabIndex = 15
        Me._VSP1.TabStop = False
        Me._VSP1.Tag = ""
        '
        '_VSP2
        '
        Me._VSP2.ControlText = ""
        Me._VSP2.LayoutName = "X=1;Y=12;L=2"
        Me._VSP2.Location = New System.Drawing.Point(0, 227)
        Me._VSP2.Name = "_VSP2"
        Me._VSP2.Size = New System.Drawing.Size(150, 20)
        Me._VSP2.ToolTipText = ""
        Me._VSP2.DefaultSize = New System.Drawing.Size(150, 20)
        Me._VSP2.TabIndex = 16
        Me._VSP2.TabStop = False
        Me._VSP2.Tag = ""
        '
        '_VSP3
        '
        Me._VSP3.ControlText = ""
        Me._VSP3.LayoutName = "X=1;Y=16;L=2"
        Me._VSP3.Location = New System.Drawing.Point(0, 307)
        Me._VSP3.Name = "_VSP3"
        Me._VSP3.Size = New System.Drawing.Size(150, 20)
        Me._VSP3.ToolTipText = ""
        Me._VSP3.DefaultSize = New System.Drawing.Size(150, 20)
        Me._VSP3.TabIndex = 17
        Me._VSP3.TabStop = False
        Me._VSP3.Tag = ""
        '
        'GE_CHK_Tooltips
        '
        Me.GE_CHK_Tooltips.BackColor = System.Drawing.Color.White
        Me.GE_CHK_Tooltips.ControlText = ""
        Me.GE_CHK_Tooltips.DefaultValue = False
        Me.GE_CHK_Tooltips.LayoutName = "X=1;Y=5;L=2;ALIGN=R"
        Me.GE_CHK_Tooltips.Location = New System.Drawing.Point(0, 87)
        Me.GE_CHK_Tooltips.Name = "GE_CHK_Tooltips"
        Me.GE_CHK_Tooltips.Size = New System.Drawing.Size(150, 20)
        Me.GE_CHK_Tooltips.ToolTipText = "GE_CHK_Tooltips"
        Me.GE_CHK_Tooltips.DefaultSize = New System.Drawing.Size(150, 20)
        Me.GE_CHK_Tooltips.TabIndex = 18
        '
        'GE_LBL_DXF_App
        '
        Me.GE_LBL_DXF_App.ControlText = ""
        Me.GE_LBL_DXF_App.Font = New System.Drawing.Font("Segoe UI", 12.0!, System.Drawing.FontStyle.Regular, System.Drawing.GraphicsUnit.Pixel)
        Me.GE_LBL_DXF_App.LayoutName = "X=1;Y=4"
        Me.GE_LBL_DXF_App.Location = New System.Drawing.Point(0, 62)
        Me.GE_LBL_DXF_App.Name = "GE_LBL_DXF_App"
        Me.GE_LBL_DXF_App.Size = New System.Drawing.Size(50, 20)
        Me.GE_LBL_DXF_App.ToolTipText = "GE_EDT_DXF_App"
        Me.GE_LBL_DXF_App.DefaultSize = New System.Drawing.Size(50, 20)
        Me.GE_LBL_DXF_App.TabIndex = 19
        Me.GE_LBL_DXF_App.Tag = ""
        Me.GE_LBL_DXF_App.Text = "DXF Editor:"
        Me.GE_LBL_DXF_App.TextAlign = System.Drawing.ContentAlignment.TopRight
        '
        'GE_EDT_DXF_App
        '
        Me.GE_EDT_DXF_App.BackColor = System.Drawing.Color.White
        Me.GE_EDT_DXF_App.BorderStyle = System.Windows.Forms.BorderStyle.FixedSingle
        Me.GE_EDT_DXF_App.ControlText = ""
        Me.GE_EDT_DXF_App.Font = New System.Drawing.Font("Segoe UI", 10.0!, System.Drawing.FontStyle.Bold, System.Drawing.GraphicsUnit.Pixel)
        Me.GE_EDT_DXF_App.Linecount = 1
        Me.GE_EDT_DXF_App.LayoutName = "X=2;Y=4;FWD"
        Me.GE_EDT_DXF_App.Location = New System.Drawing.Point(50, 62)
        Me.GE_EDT_DXF_App.Name = "GE_EDT_DXF_App"
        Me.GE_EDT_DXF_App.OPS = ""
        Me.GE_EDT_DXF_App.Size = New System.Drawing.Size(100, 21)
        Me.GE_EDT_DXF_App.ToolTipText = "GE_EDT_DXF_App"
        Me.GE_EDT_DXF_App.DefaultSize = New System.Drawing.Size(100, 20)
        Me.GE_EDT_DXF_App.TabIndex = 20
        Me.GE_EDT_DXF_App.TabStop = False
        Me.GE_EDT_DXF_App.Tag = ""
        '
        'GE_LBL_Basissprache
        '
        Me.GE_LBL_Basissprache.ControlText = ""
        Me.GE_LBL_Basissprache.Font = New System.Drawing.Font("Segoe UI", 12.0!, System.Drawing.FontStyle.Regular, System.Drawing.GraphicsUnit.Pixel)
        Me.GE_LBL_Basissprache.LayoutName = "X=1;Y=2"
        Me.GE_LBL_Basissprache.Location = New System.Drawing.Point(0, 20)
        Me.GE_LBL_Basissprache.Name = "GE_LBL_Basissprache"
        Me.GE_LBL_Basissprache.Size = New System.Drawing.Size(50, 20)
        Me.GE_LBL_Basissprache.ToolTipText = "GE_LST_Basissprache"
        Me.GE_LBL_Basissprache.DefaultSize = New System.Drawing.Size(50, 20)
        Me.GE_LBL_Basissprache.TabIndex = 22
        Me.GE_LBL_Basissprache.Tag = ""
        Me.GE_LBL_Basissprache.Text = "Alternativsprache:"
        Me.GE_LBL_Basissprache.TextAlign = System.Drawing.ContentAlignment.TopRight
        '
        'GE_LST_Basissprache
        '
        Me.GE_LST_Basissprache.BackColor = System.Drawing.Color.White
        Me.GE_LST_Basissprache.ControlText = "Basissprache"
        Me.GE_LST_Basissprache.Font = New System.Drawing.Font("Segoe UI", 12.0!, System.Drawing.FontStyle.Regular, System.Drawing.GraphicsUnit.Pixel)
        Me.GE_LST_Basissprache.Items = ""
        Me.GE_LST_Basissprache.LayoutName = "X=2;Y=2;ALIGN=L"
        Me.GE_LST_Basissprache.Location = New System.Drawing.Point(50, 20)
        Me.GE_LST_Basissprache.Margin = New System.Windows.Forms.Padding(5)
        Me.GE_LST_Basissprache.Name = "GE_LST_Basissprache"
        Me.GE_LST_Basissprache.Size = New System.Drawing.Size(100, 20)
        Me.GE_LST_Basissprache.ToolTipText = "GE_LST_Basissprache"
        Me.GE_LST_Basissprache.DefaultSize = New System.Drawing.Size(100, 20)
        Me.GE_LST_Basissprache.TabIndex = 21
        Me.GE_LST_Basissprache.TabStop = False
        Me.GE_LST_Basissprache.Tag = ""
        Me.GE_LST_Basissprache.DropType = DataDialogType.Lng_Base
        '
        'DLG_GE
        '
        Me.AutoScaleMode = System.Windows.Forms.AutoScaleMode.None
        Me.ClientSize = New System.Drawing.Size(351, 472)
        Me.Controls.Add(Me.GE_LBL_Basissprache)
        Me.Controls.Add(Me.GE_LST_Basissprache)
        Me.Controls.Add(Me.GE_EDT_DXF_App)
        Me.Controls.Add(Me.GE_LBL_DXF_App)
        Me.Controls.Add(Me.GE_CHK_Tooltips)
        Me.Controls.Add(Me._VSP3)
        Me.Controls.Add(Me._VSP2)
        Me.Controls.Add(Me._VSP1)
        Me.Controls.Add(Me.GE_LBL_Preset)
        Me.Controls.Add(Me.GE_LBL_Clearance)
        Me.Controls.Add(Me.GE_LBL_End)
        Me.Controls.Add(Me.GE_LBL_Start)
        Me.Controls.Add(Me.GE_LBL_Z_Origin)
        Me.Controls.Add(Me.GE_LBL_Cut_Dir)
        Me.Controls.Add(Me.GE_LBL_F_Calleza)
        Me.Controls.Add(Me.GE_LBL_F_CNC)
        Me.Controls.Add(Me.GE_LBL_L_Calleza)
        Me.Controls.Add(Me.GE_LBL_L_CNC)
        Me.Controls.Add(Me.GE_LBL_L_STL)
        Me.Controls.Add(Me.GE_LBL_L_DXF)
        Me.Controls.Add(Me.GE_LST_Scale)
        Me.Controls.Add(Me.GE_LBL_Sprache)
        Me.Controls.Add(Me.GE_LBL_Feed)
        Me.Controls.Add(Me.GE_LBL_Length)
        Me.Controls.Add(Me.GE_LST_Presets)
        Me.Controls.Add(Me.GE_UD_Scale)
        Me.Controls.Add(Me.GE_BTN_OK)
        Me.Controls.Add(Me.GE_LST_F_CNC)
        Me.Controls.Add(Me.GE_LST_L_CNC)
        Me.Controls.Add(Me.GE_LST_L_DXF)
        Me.Controls.Add(Me.GE_LST_L_STL)
        Me.Controls.Add(Me.GE_LST_Sprache)
        Me.Controls.Add(Me.GE_LST_Cut_Dir)
        Me.Controls.Add(Me.GE_LST_Z_Origin)
        Me.Controls.Add(Me.GE_LST_L_Calleza)
        Me.Controls.Add(Me.GE_LST_End)
        Me.Controls.Add(Me.GE_LST_Start)
        Me.Controls.Add(Me.GE_LST_F_Calleza)
        Me.Controls.Add(Me.GE_UD_Clearance)
        Me.Name = "DLG_GE"
        Me.ST = "DLG_GE"
        Me.Text = "dlg_GE"
        Me.TopMost = True
        CType(Me.GE_BTN_OK, System.ComponentModel.ISupportInitialize).EndInit()
        CType(Me._VSP1, System.ComponentModel.ISupportInitialize).EndInit()
        CType(Me._VSP2, System.ComponentModel.ISupportInitialize).EndInit()
        CType(Me._VSP3, System.ComponentModel.ISupportInitialize).EndInit()
        Me.ResumeLayout(False)

    End Sub
    Friend WithEvents GE_LST_L_DXF As DropDown2
    Friend WithEvents GE_LST_L_STL As DropDown2
    Friend WithEvents GE_LST_Sprache As DropDown2
    Friend WithEvents GE_LST_Cut_Dir As DropDown2
    Friend WithEvents GE_LST_Z_Origin As DropDown2
    Friend WithEvents GE_LST_L_Calleza As DropDown2
    Friend WithEvents GE_LST_End As DropDown2
    Friend WithEvents GE_LST_Start As DropDown2
    Friend WithEvents GE_LST_F_Calleza As DropDown2
    Friend WithEvents GE_UD_Clearance As NumericUpDownControl
    Friend WithEvents GE_LST_F_CNC As DropDown2
    Friend WithEvents GE_LST_L_CNC As DropDown2
    Friend WithEvents GE_BTN_OK As PictureButton
    Friend WithEvents GE_UD_Scale As NumericUpDownControl
    Friend WithEvents GE_LST_Presets As GridList
    Friend WithEvents GE_LBL_Length As LabelControl
    Friend WithEvents GE_LBL_Feed As LabelControl
    Friend WithEvents GE_LBL_Sprache As LabelControl
    Friend WithEvents GE_LST_Scale As LabelControl
    Friend WithEvents GE_LBL_L_DXF As LabelControl
    Friend WithEvents GE_LBL_L_STL As LabelControl
    Friend WithEvents GE_LBL_L_CNC As LabelControl
    Friend WithEvents GE_LBL_L_Calleza As LabelControl
    Friend WithEvents GE_LBL_F_CNC As LabelControl
    Friend WithEvents GE_LBL_F_Calleza As LabelControl
    Friend WithEvents GE_LBL_Cut_Dir As LabelControl
    Friend WithEvents GE_LBL_Z_Origin As LabelControl
    Friend WithEvents GE_LBL_Start As LabelControl
    Friend WithEvents GE_LBL_End As LabelControl
    Friend WithEvents GE_LBL_Clearance As LabelControl
    Friend WithEvents GE_LBL_Preset As LabelControl
    Friend WithEvents _VSP1 As SpacerControl
    Friend WithEvents _VSP2 As SpacerControl
    Friend WithEvents _VSP3 As SpacerControl
    Friend WithEvents GE_CHK_Tooltips As ImageCheckBox
    Friend WithEvents GE_LBL_DXF_App As LabelControl
    Friend WithEvents GE_EDT_DXF_App As CellEditor
    Friend WithEvents GE_LBL_Basissprache As LabelControl
    Friend WithEvents GE_LST_Basissprache As DropDown2
End Class
End Namespace
