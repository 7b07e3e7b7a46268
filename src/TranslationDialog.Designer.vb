Namespace Calleza
<Global.Microsoft.VisualBasic.CompilerServices.DesignerGenerated()>
Partial Class TranslationDialog
    Inherits System.Windows.Forms.Form

    'Das Formular überschreibt den Löschvorgang, um die Komponentenliste zu bereinigen.
    <System.Diagnostics.DebuggerNonUserCode()>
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
    <System.Diagnostics.DebuggerStepThrough()>
    Private Sub InitializeComponent()
        Me.components = New System.ComponentModel.Container()
        Dim resources As System.ComponentModel.ComponentResourceManager = New System.ComponentModel.ComponentResourceManager(GetType(TranslationDialog))
        Me.TR_TV = New System.Windows.Forms.TreeView()
        Me.SplitContainer1 = New System.Windows.Forms.SplitContainer()
        Me.TR_PNL_L = New Calleza.LayoutPanel()
        Me.TR_BTN_Help = New Calleza.PictureButton()
        Me.TR_CHK_Bookmarked = New Calleza.ImageCheckBox()
        Me.TR_BTN_Bookmark = New Calleza.PictureButton()
        Me.TR_BTN_Open = New Calleza.PictureButton()
        Me.TR_BTN_Save = New Calleza.PictureButton()
        Me.TR_EDT_Filter = New Calleza.CellEditor()
        Me.TR_CHK_Untranslated = New Calleza.ImageCheckBox()
        Me.TR_BTN_Submit = New Calleza.PictureButton()
        Me.TR_LBL_Filter = New Calleza.LabelControl()
        Me.TR_CHK_External = New Calleza.ImageCheckBox()
        Me.TR_CHK_Changed = New Calleza.ImageCheckBox()
        Me.SplitContainer2 = New System.Windows.Forms.SplitContainer()
        Me.SplitContainer3 = New System.Windows.Forms.SplitContainer()
        Me.TR_PNL_M_O = New Calleza.LayoutPanel()
        Me.TR_BTN_OK = New Calleza.PictureButton()
        Me.TR_LBL_TO = New Calleza.LabelControl()
        Me.TR_LST_TO = New Calleza.DropDown2()
        Me.TR_EDT_A = New Calleza.CellEditor()
        Me.TR_PNL_M_U = New Calleza.LayoutPanel()
        Me.TR_BTN_Copy = New Calleza.PictureButton()
        Me.TR_LBL_FROM = New Calleza.LabelControl()
        Me.TR_LST_FROM = New Calleza.DropDown2()
        Me.TR_EDT_B = New Calleza.CellEditor()
        Me.TR_Preview = New Calleza.LinkedTextView()
        Me.TR_EDT_C = New Calleza.CellEditor()
        CType(Me.SplitContainer1, System.ComponentModel.ISupportInitialize).BeginInit()
        Me.SplitContainer1.Panel1.SuspendLayout()
        Me.SplitContainer1.Panel2.SuspendLayout()
        Me.SplitContainer1.SuspendLayout()
        Me.TR_PNL_L.SuspendLayout()
        CType(Me.TR_BTN_Help, System.ComponentModel.ISupportInitialize).BeginInit()
        CType(Me.TR_BTN_Bookmark, System.ComponentModel.ISupportInitialize).BeginInit()
        CType(Me.TR_BTN_Open, System.ComponentModel.ISupportInitialize).BeginInit()
        CType(Me.TR_BTN_Save, System.ComponentModel.ISupportInitialize).BeginInit()
        CType(Me.TR_BTN_Submit, System.ComponentModel.ISupportInitialize).BeginInit()
        CType(Me.SplitContainer2, System.ComponentModel.ISupportInitialize).BeginInit()
        Me.SplitContainer2.Panel1.SuspendLayout()
        Me.SplitContainer2.Panel2.SuspendLayout()
        Me.SplitContainer2.SuspendLayout()
        CType(Me.SplitContainer3, System.ComponentModel.ISupportInitialize).BeginInit()
        Me.SplitContainer3.Panel1.SuspendLayout()
        Me.SplitContainer3.Panel2.SuspendLayout()
        Me.SplitContainer3.SuspendLayout()
        Me.TR_PNL_M_O.SuspendLayout()
        CType(Me.TR_BTN_OK, System.ComponentModel.ISupportInitialize).BeginInit()
        Me.TR_PNL_M_U.SuspendLayout()
        CType(Me.TR_BTN_Copy, System.ComponentModel.ISupportInitialize).BeginInit()
        Me.SuspendLayout()
        '
        'TR_TV
        '
        Me.TR_TV.Anchor = CType(((System.Windows.Forms.AnchorStyles.Top Or System.Windows.Forms.AnchorStyles.Bottom) _
            Or System.Windows.Forms.AnchorStyles.Left) _
            Or System.Windows.Forms.AnchorStyles.Right, System.Windows.Forms.AnchorStyles)
        Me.TR_TV.BackColor = System.Drawing.Color.White
        Me.TR_TV.Location = New System.Drawing.Point(0, 0)
        Me.TR_TV.Name = "TR_TV"
        Me.TR_TV.Size = New System.Drawing.Size(253, 697)
        Me.TR_TV.TabIndex = 0
        '
        'SplitContainer1
        '
        Me.SplitContainer1.Anchor = CType(((System.Windows.Forms.AnchorStyles.Top Or System.Windows.Forms.AnchorStyles.Bottom) _
            Or System.Windows.Forms.AnchorStyles.Left) _
            Or System.Windows.Forms.AnchorStyles.Right, System.Windows.Forms.AnchorStyles)
        Me.SplitContainer1.BorderStyle = System.Windows.Forms.BorderStyle.Fixed3D
        Me.SplitContainer1.Location = New System.Drawing.Point(0, 0)
        Me.SplitContainer1.Name = "SplitContainer1"
        '
        'SplitContainer1.Panel1
        '
        Me.SplitContainer1.Panel1.BackColor = System.Drawing.Color.White
        Me.SplitContainer1.Panel1.Controls.Add(Me.TR_PNL_L)
        Me.SplitContainer1.Panel1.Controls.Add(Me.TR_TV)
        '
        'SplitContainer1.Panel2
        '
        Me.SplitContainer1.Panel2.Controls.Add(Me.SplitContainer2)
        Me.SplitContainer1.Size = New System.Drawing.Size(2031, 911)
        Me.SplitContainer1.SplitterDistance = 253
        Me.SplitContainer1.TabIndex = 2
        '
        'TR_PNL_L
        '
        Me.TR_PNL_L.Anchor = CType(((System.Windows.Forms.AnchorStyles.Bottom Or System.Windows.Forms.AnchorStyles.Left) _
            Or System.Windows.Forms.AnchorStyles.Right), System.Windows.Forms.AnchorStyles)
        Me.TR_PNL_L.Controls.Add(Me.TR_BTN_Help)
        Me.TR_PNL_L.Controls.Add(Me.TR_CHK_Bookmarked)
        Me.TR_PNL_L.Controls.Add(Me.TR_BTN_Bookmark)
        Me.TR_PNL_L.Controls.Add(Me.TR_BTN_Open)
        Me.TR_PNL_L.Controls.Add(Me.TR_BTN_Save)
        Me.TR_PNL_L.Controls.Add(Me.TR_EDT_Filter)
        Me.TR_PNL_L.Controls.Add(Me.TR_CHK_Untranslated)
        Me.TR_PNL_L.Controls.Add(Me.TR_BTN_Submit)
        Me.TR_PNL_L.Controls.Add(Me.TR_LBL_Filter)
        Me.TR_PNL_L.Controls.Add(Me.TR_CHK_External)
        Me.TR_PNL_L.Controls.Add(Me.TR_CHK_Changed)
        Me.TR_PNL_L.LayoutName = ""
        Me.TR_PNL_L.Location = New System.Drawing.Point(3, 703)
        Me.TR_PNL_L.Name = "TR_PNL_L"
        Me.TR_PNL_L.Size = New System.Drawing.Size(103, 201)
        Me.TR_PNL_L.TabIndex = 5
        '
        'TR_BTN_Help
        '
        Me.TR_BTN_Help.PictureSpec = ""
        Me.TR_BTN_Help.Align = Calleza.Alignment2.Center2
        Me.TR_BTN_Help.ControlText = "HELP"
        Me.TR_BTN_Help.Font = New System.Drawing.Font("Segoe UI", 12.0!, System.Drawing.FontStyle.Regular, System.Drawing.GraphicsUnit.Pixel)
        Me.TR_BTN_Help.LayoutName = "X=1;Y=10;L=2"
        Me.TR_BTN_Help.Location = New System.Drawing.Point(0, 180)
        Me.TR_BTN_Help.Name = "TR_BTN_Help"
        Me.TR_BTN_Help.Size = New System.Drawing.Size(100, 20)
        Me.TR_BTN_Help.ToolTipText = "TR_BTN_Help"
        Me.TR_BTN_Help.DefaultSize = New System.Drawing.Size(100, 20)
        Me.TR_BTN_Help.TabIndex = 25
        Me.TR_BTN_Help.TabStop = False
        Me.TR_BTN_Help.Tag = ""
        '
        'TR_CHK_Bookmarked
        '
        Me.TR_CHK_Bookmarked.BackColor = System.Drawing.Color.White
        Me.TR_CHK_Bookmarked.ControlText = "CHK"
        Me.TR_CHK_Bookmarked.DefaultValue = False
        Me.TR_CHK_Bookmarked.LayoutName = "X=1;Y=2;L=2;Align=L"
        Me.TR_CHK_Bookmarked.Location = New System.Drawing.Point(0, 20)
        Me.TR_CHK_Bookmarked.Name = "TR_CHK_Bookmarked"
        Me.TR_CHK_Bookmarked.Size = New System.Drawing.Size(100, 20)
        Me.TR_CHK_Bookmarked.ToolTipText = "TR_CHK_Bookmarked"
        Me.TR_CHK_Bookmarked.DefaultSize = New System.Drawing.Size(100, 20)
        Me.TR_CHK_Bookmarked.TabIndex = 24
        '
        'TR_BTN_Bookmark
        '
        Me.TR_BTN_Bookmark.PictureSpec = ""
        Me.TR_BTN_Bookmark.Align = Calleza.Alignment2.Center2
        Me.TR_BTN_Bookmark.ControlText = "BOOKMARK"
        Me.TR_BTN_Bookmark.Font = New System.Drawing.Font("Segoe UI", 12.0!, System.Drawing.FontStyle.Regular, System.Drawing.GraphicsUnit.Pixel)
        Me.TR_BTN_Bookmark.LayoutName = "X=1;Y=1;L=2"
        Me.TR_BTN_Bookmark.Location = New System.Drawing.Point(0, 0)
        Me.TR_BTN_Bookmark.Name = "TR_BTN_Bookmark"
        Me.TR_BTN_Bookmark.Size = New System.Drawing.Size(100, 20)
        Me.TR_BTN_Bookmark.ToolTipText = "TR_BTN_Bookmark"
        Me.TR_BTN_Bookmark.DefaultSize = New System.Drawing.Size(100, 20)
        Me.TR_BTN_Bookmark.TabIndex = 23
        Me.TR_BTN_Bookmark.TabStop = False
        Me.TR_BTN_Bookmark.Tag = ""
        '
        'TR_BTN_Open
        '
        Me.TR_BTN_Open.PictureSpec = ""
        Me.TR_BTN_Open.Align = Calleza.Alignment2.Center2
        Me.TR_BTN_Open.ControlText = "OPEN"
        Me.TR_BTN_Open.Font = New System.Drawing.Font("Segoe UI", 12.0!, System.Drawing.FontStyle.Regular, System.Drawing.GraphicsUnit.Pixel)
        Me.TR_BTN_Open.LayoutName = "X=1;Y=7;L=2"
        Me.TR_BTN_Open.Location = New System.Drawing.Point(0, 120)
        Me.TR_BTN_Open.Name = "TR_BTN_Open"
        Me.TR_BTN_Open.Size = New System.Drawing.Size(100, 20)
        Me.TR_BTN_Open.ToolTipText = "TR_BTN_Open"
        Me.TR_BTN_Open.DefaultSize = New System.Drawing.Size(100, 20)
        Me.TR_BTN_Open.TabIndex = 22
        Me.TR_BTN_Open.TabStop = False
        Me.TR_BTN_Open.Tag = ""
        '
        'TR_BTN_Save
        '
        Me.TR_BTN_Save.PictureSpec = ""
        Me.TR_BTN_Save.Align = Calleza.Alignment2.Center2
        Me.TR_BTN_Save.ControlText = "SAVE"
        Me.TR_BTN_Save.Font = New System.Drawing.Font("Segoe UI", 12.0!, System.Drawing.FontStyle.Regular, System.Drawing.GraphicsUnit.Pixel)
        Me.TR_BTN_Save.LayoutName = "X=1;Y=8;L=2"
        Me.TR_BTN_Save.Location = New System.Drawing.Point(0, 140)
        Me.TR_BTN_Save.Name = "TR_BTN_Save"
        Me.TR_BTN_Save.Size = New System.Drawing.Size(100, 20)
        Me.TR_BTN_Save.ToolTipText = "TR_BTN_Save"
        Me.TR_BTN_Save.DefaultSize = New System.Drawing.Size(100, 20)
        Me.TR_BTN_Save.TabIndex = 8
        Me.TR_BTN_Save.TabStop = False
        Me.TR_BTN_Save.Tag = ""
        '
        'TR_EDT_Filter
        '
        Me.TR_EDT_Filter.BackColor = System.Drawing.Color.White
        Me.TR_EDT_Filter.BorderStyle = System.Windows.Forms.BorderStyle.FixedSingle
        Me.TR_EDT_Filter.ControlText = "FILTER"
        Me.TR_EDT_Filter.Font = New System.Drawing.Font("Segoe UI", 10.0!, System.Drawing.FontStyle.Bold, System.Drawing.GraphicsUnit.Pixel)
        Me.TR_EDT_Filter.Linecount = 1
        Me.TR_EDT_Filter.LayoutName = "X=2;Y=6"
        Me.TR_EDT_Filter.Location = New System.Drawing.Point(20, 100)
        Me.TR_EDT_Filter.Name = "TR_EDT_Filter"
        Me.TR_EDT_Filter.OPS = ""
        Me.TR_EDT_Filter.Size = New System.Drawing.Size(80, 20)
        Me.TR_EDT_Filter.ToolTipText = "TR_EDT_Filter"
        Me.TR_EDT_Filter.DefaultSize = New System.Drawing.Size(80, 20)
        Me.TR_EDT_Filter.TabIndex = 21
        Me.TR_EDT_Filter.TabStop = False
        Me.TR_EDT_Filter.Tag = ""
        '
        'TR_CHK_Untranslated
        '
        Me.TR_CHK_Untranslated.BackColor = System.Drawing.Color.White
        Me.TR_CHK_Untranslated.ControlText = "CHK"
        Me.TR_CHK_Untranslated.DefaultValue = False
        Me.TR_CHK_Untranslated.LayoutName = "X=1;Y=3;L=2;Align=L"
        Me.TR_CHK_Untranslated.Location = New System.Drawing.Point(0, 40)
        Me.TR_CHK_Untranslated.Name = "TR_CHK_Untranslated"
        Me.TR_CHK_Untranslated.Size = New System.Drawing.Size(100, 20)
        Me.TR_CHK_Untranslated.ToolTipText = "TR_CHK_Untranslated"
        Me.TR_CHK_Untranslated.DefaultSize = New System.Drawing.Size(100, 20)
        Me.TR_CHK_Untranslated.TabIndex = 5
        '
        'TR_BTN_Submit
        '
        Me.TR_BTN_Submit.PictureSpec = ""
        Me.TR_BTN_Submit.Align = Calleza.Alignment2.Center2
        Me.TR_BTN_Submit.ControlText = "SUBMIT"
        Me.TR_BTN_Submit.Font = New System.Drawing.Font("Segoe UI", 12.0!, System.Drawing.FontStyle.Regular, System.Drawing.GraphicsUnit.Pixel)
        Me.TR_BTN_Submit.LayoutName = "X=1;Y=9;L=2"
        Me.TR_BTN_Submit.Location = New System.Drawing.Point(0, 160)
        Me.TR_BTN_Submit.Name = "TR_BTN_Submit"
        Me.TR_BTN_Submit.Size = New System.Drawing.Size(100, 20)
        Me.TR_BTN_Submit.ToolTipText = "TR_BTN_Submit"
        Me.TR_BTN_Submit.DefaultSize = New System.Drawing.Size(100, 20)
        Me.TR_BTN_Submit.TabIndex = 1
        Me.TR_BTN_Submit.TabStop = False
        Me.TR_BTN_Submit.Tag = ""
        '
        'TR_LBL_Filter
        '
        Me.TR_LBL_Filter.ControlText = ""
        Me.TR_LBL_Filter.Font = New System.Drawing.Font("Segoe UI", 12.0!, System.Drawing.FontStyle.Regular, System.Drawing.GraphicsUnit.Pixel)
        Me.TR_LBL_Filter.LayoutName = "X=1;Y=6"
        Me.TR_LBL_Filter.Location = New System.Drawing.Point(0, 100)
        Me.TR_LBL_Filter.Name = "TR_LBL_Filter"
        Me.TR_LBL_Filter.Size = New System.Drawing.Size(20, 20)
        Me.TR_LBL_Filter.ToolTipText = "TR_EDT_Filter"
        Me.TR_LBL_Filter.DefaultSize = New System.Drawing.Size(20, 20)
        Me.TR_LBL_Filter.TabIndex = 11
        Me.TR_LBL_Filter.Tag = ""
        Me.TR_LBL_Filter.Text = "Filter:"
        '
        'TR_CHK_External
        '
        Me.TR_CHK_External.BackColor = System.Drawing.Color.White
        Me.TR_CHK_External.ControlText = "CHK"
        Me.TR_CHK_External.DefaultValue = False
        Me.TR_CHK_External.LayoutName = "X=1;Y=5;L=2;Align=L"
        Me.TR_CHK_External.Location = New System.Drawing.Point(0, 80)
        Me.TR_CHK_External.Name = "TR_CHK_External"
        Me.TR_CHK_External.Size = New System.Drawing.Size(100, 20)
        Me.TR_CHK_External.ToolTipText = "TR_CHK_External"
        Me.TR_CHK_External.DefaultSize = New System.Drawing.Size(100, 20)
        Me.TR_CHK_External.TabIndex = 10
        '
        'TR_CHK_Changed
        '
        Me.TR_CHK_Changed.BackColor = System.Drawing.Color.White
        Me.TR_CHK_Changed.ControlText = "CHK"
        Me.TR_CHK_Changed.DefaultValue = False
        Me.TR_CHK_Changed.LayoutName = "X=1;Y=4;L=2;Align=L"
        Me.TR_CHK_Changed.Location = New System.Drawing.Point(0, 60)
        Me.TR_CHK_Changed.Name = "TR_CHK_Changed"
        Me.TR_CHK_Changed.Size = New System.Drawing.Size(100, 20)
        Me.TR_CHK_Changed.ToolTipText = "TR_CHK_Changed"
        Me.TR_CHK_Changed.DefaultSize = New System.Drawing.Size(100, 20)
        Me.TR_CHK_Changed.TabIndex = 9
        '
        'SplitContainer2
        '
        Me.SplitContainer2.BorderStyle = System.Windows.Forms.BorderStyle.Fixed3D
        Me.SplitContainer2.Dock = System.Windows.Forms.DockStyle.Fill
        Me.SplitContainer2.Location = New System.Drawing.Point(0, 0)
        Me.SplitContainer2.Name = "SplitContainer2"
        '
        'SplitContainer2.Panel1
        '
        Me.SplitContainer2.Panel1.Controls.Add(Me.SplitContainer3)
        '
        'SplitContainer2.Panel2
        '
        Me.SplitContainer2.Panel2.Controls.Add(Me.TR_Preview)
        Me.SplitContainer2.Size = New System.Drawing.Size(1774, 911)
        Me.SplitContainer2.SplitterDistance = 508
        Me.SplitContainer2.TabIndex = 0
        '
        'SplitContainer3
        '
        Me.SplitContainer3.BorderStyle = System.Windows.Forms.BorderStyle.Fixed3D
        Me.SplitContainer3.Dock = System.Windows.Forms.DockStyle.Fill
        Me.SplitContainer3.Location = New System.Drawing.Point(0, 0)
        Me.SplitContainer3.Name = "SplitContainer3"
        Me.SplitContainer3.Orientation = System.Windows.Forms.Orientation.Horizontal
        '
        'SplitContainer3.Panel1
        '
        Me.SplitContainer3.Panel1.Controls.Add(Me.TR_PNL_M_O)
        Me.SplitContainer3.Panel1.Controls.Add(Me.TR_EDT_A)
        '
        'SplitContainer3.Panel2
        '
        Me.SplitContainer3.Panel2.Controls.Add(Me.TR_EDT_C)
        Me.SplitContainer3.Panel2.Controls.Add(Me.TR_PNL_M_U)
        Me.SplitContainer3.Panel2.Controls.Add(Me.TR_EDT_B)
        Me.SplitContainer3.Size = New System.Drawing.Size(508, 911)
        Me.SplitContainer3.SplitterDistance = 455
        Me.SplitContainer3.TabIndex = 0
        '
        'TR_PNL_M_O
        '
        Me.TR_PNL_M_O.Controls.Add(Me.TR_BTN_OK)
        Me.TR_PNL_M_O.Controls.Add(Me.TR_LBL_TO)
        Me.TR_PNL_M_O.Controls.Add(Me.TR_LST_TO)
        Me.TR_PNL_M_O.LayoutName = ""
        Me.TR_PNL_M_O.Location = New System.Drawing.Point(0, 0)
        Me.TR_PNL_M_O.Name = "TR_PNL_M_O"
        Me.TR_PNL_M_O.Size = New System.Drawing.Size(150, 42)
        Me.TR_PNL_M_O.TabIndex = 4
        '
        'TR_BTN_OK
        '
        Me.TR_BTN_OK.PictureSpec = ""
        Me.TR_BTN_OK.Align = Calleza.Alignment2.Center2
        Me.TR_BTN_OK.ControlText = "OK"
        Me.TR_BTN_OK.Font = New System.Drawing.Font("Segoe UI", 12.0!, System.Drawing.FontStyle.Regular, System.Drawing.GraphicsUnit.Pixel)
        Me.TR_BTN_OK.LayoutName = "X=1;Y=2;L=2"
        Me.TR_BTN_OK.Location = New System.Drawing.Point(0, 20)
        Me.TR_BTN_OK.Name = "TR_BTN_OK"
        Me.TR_BTN_OK.Size = New System.Drawing.Size(100, 20)
        Me.TR_BTN_OK.ToolTipText = "TR_BTN_OK"
        Me.TR_BTN_OK.DefaultSize = New System.Drawing.Size(100, 20)
        Me.TR_BTN_OK.TabIndex = 24
        Me.TR_BTN_OK.TabStop = False
        Me.TR_BTN_OK.Tag = ""
        '
        'TR_LBL_TO
        '
        Me.TR_LBL_TO.ControlText = ""
        Me.TR_LBL_TO.Font = New System.Drawing.Font("Segoe UI", 12.0!, System.Drawing.FontStyle.Regular, System.Drawing.GraphicsUnit.Pixel)
        Me.TR_LBL_TO.LayoutName = "X=1;Y=1"
        Me.TR_LBL_TO.Location = New System.Drawing.Point(0, 0)
        Me.TR_LBL_TO.Name = "TR_LBL_TO"
        Me.TR_LBL_TO.Size = New System.Drawing.Size(50, 20)
        Me.TR_LBL_TO.ToolTipText = "TR_LST_TO"
        Me.TR_LBL_TO.DefaultSize = New System.Drawing.Size(50, 20)
        Me.TR_LBL_TO.TabIndex = 3
        Me.TR_LBL_TO.Tag = ""
        Me.TR_LBL_TO.Text = "Übersetzen nach:"
        Me.TR_LBL_TO.TextAlign = System.Drawing.ContentAlignment.MiddleLeft
        '
        'TR_LST_TO
        '
        Me.TR_LST_TO.BackColor = System.Drawing.Color.White
        Me.TR_LST_TO.ControlText = "LNG"
        Me.TR_LST_TO.Font = New System.Drawing.Font("Segoe UI", 12.0!, System.Drawing.FontStyle.Regular, System.Drawing.GraphicsUnit.Pixel)
        Me.TR_LST_TO.Items = ""
        Me.TR_LST_TO.LayoutName = "X=2;Y=1"
        Me.TR_LST_TO.Location = New System.Drawing.Point(50, 0)
        Me.TR_LST_TO.Name = "TR_LST_TO"
        Me.TR_LST_TO.Size = New System.Drawing.Size(100, 20)
        Me.TR_LST_TO.ToolTipText = "TR_LST_TO"
        Me.TR_LST_TO.DefaultSize = New System.Drawing.Size(100, 20)
        Me.TR_LST_TO.TabIndex = 2
        Me.TR_LST_TO.Tag = ""
        Me.TR_LST_TO.DropType = Calleza.DataDialogType.Lng_All
        '
        'TR_EDT_A
        '
        Me.TR_EDT_A.BackColor = System.Drawing.Color.White
        Me.TR_EDT_A.BorderStyle = System.Windows.Forms.BorderStyle.FixedSingle
        Me.TR_EDT_A.ControlText = "EDT_A"
        Me.TR_EDT_A.Linecount = 10
        Me.TR_EDT_A.LayoutName = "X=1;Y=3;L=2"
        Me.TR_EDT_A.Location = New System.Drawing.Point(0, 40)
        Me.TR_EDT_A.Multiline = True
        Me.TR_EDT_A.Name = "TR_EDT_A"
        Me.TR_EDT_A.OPS = ""
        Me.TR_EDT_A.ScrollBars = System.Windows.Forms.ScrollBars.Both
        Me.TR_EDT_A.Size = New System.Drawing.Size(150, 150)
        Me.TR_EDT_A.ToolTipText = ""
        Me.TR_EDT_A.DefaultSize = New System.Drawing.Size(100, 50)
        Me.TR_EDT_A.TabIndex = 0
        Me.TR_EDT_A.WordWrap = False
        '
        'TR_PNL_M_U
        '
        Me.TR_PNL_M_U.Controls.Add(Me.TR_BTN_Copy)
        Me.TR_PNL_M_U.Controls.Add(Me.TR_LBL_FROM)
        Me.TR_PNL_M_U.Controls.Add(Me.TR_LST_FROM)
        Me.TR_PNL_M_U.LayoutName = ""
        Me.TR_PNL_M_U.Location = New System.Drawing.Point(1, 3)
        Me.TR_PNL_M_U.Name = "TR_PNL_M_U"
        Me.TR_PNL_M_U.Size = New System.Drawing.Size(150, 42)
        Me.TR_PNL_M_U.TabIndex = 5
        '
        'TR_BTN_Copy
        '
        Me.TR_BTN_Copy.PictureSpec = ""
        Me.TR_BTN_Copy.Align = Calleza.Alignment2.Center2
        Me.TR_BTN_Copy.ControlText = "COPY"
        Me.TR_BTN_Copy.Font = New System.Drawing.Font("Segoe UI", 12.0!, System.Drawing.FontStyle.Regular, System.Drawing.GraphicsUnit.Pixel)
        Me.TR_BTN_Copy.LayoutName = "X=1;Y=2;L=2"
        Me.TR_BTN_Copy.Location = New System.Drawing.Point(0, 20)
        Me.TR_BTN_Copy.Name = "TR_BTN_Copy"
        Me.TR_BTN_Copy.Size = New System.Drawing.Size(100, 20)
        Me.TR_BTN_Copy.ToolTipText = "TR_BTN_Copy"
        Me.TR_BTN_Copy.DefaultSize = New System.Drawing.Size(100, 20)
        Me.TR_BTN_Copy.TabIndex = 23
        Me.TR_BTN_Copy.TabStop = False
        Me.TR_BTN_Copy.Tag = ""
        '
        'TR_LBL_FROM
        '
        Me.TR_LBL_FROM.ControlText = ""
        Me.TR_LBL_FROM.Font = New System.Drawing.Font("Segoe UI", 12.0!, System.Drawing.FontStyle.Regular, System.Drawing.GraphicsUnit.Pixel)
        Me.TR_LBL_FROM.LayoutName = "X=1;Y=1"
        Me.TR_LBL_FROM.Location = New System.Drawing.Point(0, 0)
        Me.TR_LBL_FROM.Name = "TR_LBL_FROM"
        Me.TR_LBL_FROM.Size = New System.Drawing.Size(50, 20)
        Me.TR_LBL_FROM.ToolTipText = "TR_LST_FROM"
        Me.TR_LBL_FROM.DefaultSize = New System.Drawing.Size(50, 20)
        Me.TR_LBL_FROM.TabIndex = 3
        Me.TR_LBL_FROM.Tag = ""
        Me.TR_LBL_FROM.Text = "Übersetzen von:"
        Me.TR_LBL_FROM.TextAlign = System.Drawing.ContentAlignment.MiddleLeft
        '
        'TR_LST_FROM
        '
        Me.TR_LST_FROM.BackColor = System.Drawing.Color.White
        Me.TR_LST_FROM.ControlText = "LNG"
        Me.TR_LST_FROM.Font = New System.Drawing.Font("Segoe UI", 12.0!, System.Drawing.FontStyle.Regular, System.Drawing.GraphicsUnit.Pixel)
        Me.TR_LST_FROM.Items = ""
        Me.TR_LST_FROM.LayoutName = "X=2;Y=1"
        Me.TR_LST_FROM.Location = New System.Drawing.Point(50, 0)
        Me.TR_LST_FROM.Name = "TR_LST_FROM"
        Me.TR_LST_FROM.Size = New System.Drawing.Size(100, 20)
        Me.TR_LST_FROM.ToolTipText = "TR_LST_FROM"
        Me.TR_LST_FROM.DefaultSize = New System.Drawing.Size(100, 20)
        Me.TR_LST_FROM.TabIndex = 2
        Me.TR_LST_FROM.Tag = ""
        Me.TR_LST_FROM.DropType = Calleza.DataDialogType.Lng_Base
        '
        'TR_EDT_B
        '
        Me.TR_EDT_B.BackColor = System.Drawing.Color.Gainsboro
        Me.TR_EDT_B.BorderStyle = System.Windows.Forms.BorderStyle.FixedSingle
        Me.TR_EDT_B.ControlText = "EDT_B"
        Me.TR_EDT_B.Linecount = 10
        Me.TR_EDT_B.LayoutName = "X=1;Y=3;L=2"
        Me.TR_EDT_B.Location = New System.Drawing.Point(0, 45)
        Me.TR_EDT_B.Multiline = True
        Me.TR_EDT_B.Name = "TR_EDT_B"
        Me.TR_EDT_B.OPS = ""
        Me.TR_EDT_B.ScrollBars = System.Windows.Forms.ScrollBars.Both
        Me.TR_EDT_B.Size = New System.Drawing.Size(150, 120)
        Me.TR_EDT_B.ToolTipText = ""
        Me.TR_EDT_B.DefaultSize = New System.Drawing.Size(100, 50)
        Me.TR_EDT_B.TabIndex = 0
        Me.TR_EDT_B.WordWrap = False
        '
        'TR_Preview
        '
        Me.TR_Preview.Anchor = CType(((System.Windows.Forms.AnchorStyles.Top Or System.Windows.Forms.AnchorStyles.Bottom) _
            Or System.Windows.Forms.AnchorStyles.Left) _
            Or System.Windows.Forms.AnchorStyles.Right, System.Windows.Forms.AnchorStyles)
        Me.TR_Preview.BackColor = System.Drawing.Color.LightYellow
        Me.TR_Preview.ControlText = ""
        Me.TR_Preview.LayoutName = ""
        Me.TR_Preview.Location = New System.Drawing.Point(0, 0)
        Me.TR_Preview.Name = "TR_Preview"
        Me.TR_Preview.Scrollbars = True
        Me.TR_Preview.Size = New System.Drawing.Size(1260, 909)
        Me.TR_Preview.ToolTipText = ""
        Me.TR_Preview.DefaultSize = New System.Drawing.Size(800, 800)
        Me.TR_Preview.TabIndex = 0
        Me.TR_Preview.Tag = ""
        '
        'TR_EDT_C
        '
        Me.TR_EDT_C.BackColor = System.Drawing.Color.Gainsboro
        Me.TR_EDT_C.BorderStyle = System.Windows.Forms.BorderStyle.FixedSingle
        Me.TR_EDT_C.ControlText = "EDT_C"
        Me.TR_EDT_C.Linecount = 10
        Me.TR_EDT_C.LayoutName = "X=1;Y=4;L=2"
        Me.TR_EDT_C.Location = New System.Drawing.Point(-2, 164)
        Me.TR_EDT_C.Multiline = True
        Me.TR_EDT_C.Name = "TR_EDT_C"
        Me.TR_EDT_C.OPS = ""
        Me.TR_EDT_C.ScrollBars = System.Windows.Forms.ScrollBars.Both
        Me.TR_EDT_C.Size = New System.Drawing.Size(150, 120)
        Me.TR_EDT_C.ToolTipText = ""
        Me.TR_EDT_C.DefaultSize = New System.Drawing.Size(100, 50)
        Me.TR_EDT_C.TabIndex = 6
        Me.TR_EDT_C.WordWrap = False
        '
        'TranslationDialog
        '
        Me.AllowDrop = True
        Me.AutoScaleMode = System.Windows.Forms.AutoScaleMode.None
        Me.ClientSize = New System.Drawing.Size(2030, 910)
        Me.Controls.Add(Me.SplitContainer1)
        Me.Name = "dlg_TR"
        Me.SizeGripStyle = System.Windows.Forms.SizeGripStyle.Show
        Me.Text = "Translation"
        Me.TopMost = True
        Me.SplitContainer1.Panel1.ResumeLayout(False)
        Me.SplitContainer1.Panel2.ResumeLayout(False)
        CType(Me.SplitContainer1, System.ComponentModel.ISupportInitialize).EndInit()
        Me.SplitContainer1.ResumeLayout(False)
        Me.TR_PNL_L.ResumeLayout(False)
        CType(Me.TR_BTN_Help, System.ComponentModel.ISupportInitialize).EndInit()
        CType(Me.TR_BTN_Bookmark, System.ComponentModel.ISupportInitialize).EndInit()
        CType(Me.TR_BTN_Open, System.ComponentModel.ISupportInitialize).EndInit()
        CType(Me.TR_BTN_Save, System.ComponentModel.ISupportInitialize).EndInit()
        CType(Me.TR_BTN_Submit, System.ComponentModel.ISupportInitialize).EndInit()
        Me.SplitContainer2.Panel1.ResumeLayout(False)
        Me.SplitContainer2.Panel2.ResumeLayout(False)
        CType(Me.SplitContainer2, System.ComponentModel.ISupportInitialize).EndInit()
        Me.SplitContainer2.ResumeLayout(False)
        Me.SplitContainer3.Panel1.ResumeLayout(False)
        Me.SplitContainer3.Panel2.ResumeLayout(False)
        CType(Me.SplitContainer3, System.ComponentModel.ISupportInitialize).EndInit()
        Me.SplitContainer3.ResumeLayout(False)
        Me.TR_PNL_M_O.ResumeLayout(False)
        CType(Me.TR_BTN_OK, System.ComponentModel.ISupportInitialize).EndInit()
        Me.TR_PNL_M_U.ResumeLayout(False)
        CType(Me.TR_BTN_Copy, System.ComponentModel.ISupportInitialize).EndInit()
        Me.ResumeLayout(False)

    End Sub

    Friend WithEvents TR_Preview As Calleza.LinkedTextView
    Friend WithEvents TR_TV As System.Windows.Forms.TreeView
    Friend WithEvents TR_BTN_Submit As Calleza.PictureButton
    Friend WithEvents SplitContainer1 As System.Windows.Forms.SplitContainer
    Friend WithEvents SplitContainer2 As System.Windows.Forms.SplitContainer
    Friend WithEvents SplitContainer3 As System.Windows.Forms.SplitContainer
    Friend WithEvents TR_EDT_A As Calleza.CellEditor
    Friend WithEvents TR_BTN_Save As Calleza.PictureButton
    Friend WithEvents TR_LST_TO As Calleza.DropDown2
    Friend WithEvents TR_LBL_TO As Calleza.LabelControl
    Friend WithEvents TR_CHK_External As Calleza.ImageCheckBox
    Friend WithEvents TR_CHK_Changed As Calleza.ImageCheckBox
    Friend WithEvents TR_CHK_Untranslated As Calleza.ImageCheckBox
    Friend WithEvents TR_LBL_Filter As Calleza.LabelControl
    Friend WithEvents TR_PNL_L As Calleza.LayoutPanel
    Friend WithEvents TR_EDT_Filter As Calleza.CellEditor
    Friend WithEvents TR_PNL_M_O As Calleza.LayoutPanel
    Friend WithEvents TR_PNL_M_U As Calleza.LayoutPanel
    Friend WithEvents TR_LBL_FROM As Calleza.LabelControl
    Friend WithEvents TR_EDT_B As Calleza.CellEditor
    Friend WithEvents TR_LST_FROM As Calleza.DropDown2
    Friend WithEvents TR_BTN_Open As Calleza.PictureButton
    Friend WithEvents TR_BTN_Copy As Calleza.PictureButton
    Friend WithEvents TR_BTN_OK As Calleza.PictureButton
    Friend WithEvents TR_CHK_Bookmarked As Calleza.ImageCheckBox
    Friend WithEvents TR_BTN_Bookmark As Calleza.PictureButton
    Friend WithEvents TR_BTN_Help As Calleza.PictureButton
    Friend WithEvents TR_EDT_C As Calleza.CellEditor
End Class
End Namespace
