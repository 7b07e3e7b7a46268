Namespace Calleza
<Global.Microsoft.VisualBasic.CompilerServices.DesignerGenerated()> _
Partial Class CncPresetDialog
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
        Me.components = New System.ComponentModel.Container()
        Dim resources As System.ComponentModel.ComponentResourceManager = New System.ComponentModel.ComponentResourceManager(GetType(CncPresetDialog))
        Me.PresetTextBox = New LinkedTextView()
        Me.PPP_BTN_OK = New PictureButton()
        Me.FeedDropDown = New DropDown2()
        Me.LengthDropDown = New DropDown2()
        Me.PPP_LST_Presets = New GridList()
        Me.LengthLabel = New LabelControl()
        Me.FeedLabel = New LabelControl()
        CType(Me.PPP_BTN_OK, System.ComponentModel.ISupportInitialize).BeginInit()
        Me.SuspendLayout()
        'PresetTextBox
        Me.PresetTextBox.BackColor = System.Drawing.Color.White
        Me.PresetTextBox.ControlText = ""
        Me.PresetTextBox.Font = New System.Drawing.Font("Segoe UI", 13.0!, System.Drawing.FontStyle.Bold, System.Drawing.GraphicsUnit.Pixel)
        Me.PresetTextBox.LayoutName = "X=4;Y=1;H=4"
        Me.PresetTextBox.Location = New System.Drawing.Point(200, 2)
        Me.PresetTextBox.Name = "PPP_CT_PP"
        Me.PresetTextBox.Scrollbars = False
        Me.PresetTextBox.Size = New System.Drawing.Size(700, 250)
        Me.PresetTextBox.ToolTipText = "PP_CT_Preset"
        Me.PresetTextBox.DefaultSize = New System.Drawing.Size(700, 250)
        Me.PresetTextBox.TabIndex = 0
        Me.PresetTextBox.Tag = ""
        'PPP_BTN_OK
        Me.PPP_BTN_OK.PictureSpec = "Yes"
        Me.PPP_BTN_OK.Align = Alignment2.Center2
        Me.PPP_BTN_OK.ControlText = "OK"
        Me.PPP_BTN_OK.Font = New System.Drawing.Font("Segoe UI", 10.0!, System.Drawing.FontStyle.Bold, System.Drawing.GraphicsUnit.Pixel)
        Me.PPP_BTN_OK.LayoutName = "X=1;Y=4;L=2"
        Me.PPP_BTN_OK.Location = New System.Drawing.Point(0, 60)
        Me.PPP_BTN_OK.Name = "PPP_BTN_OK"
        Me.PPP_BTN_OK.Size = New System.Drawing.Size(200, 30)
        Me.PPP_BTN_OK.ToolTipText = "OK"
        Me.PPP_BTN_OK.DefaultSize = New System.Drawing.Size(200, 30)
        Me.PPP_BTN_OK.TabIndex = 0
        Me.PPP_BTN_OK.TabStop = False
        Me.PPP_BTN_OK.Tag = ""
        'FeedDropDown
        Me.FeedDropDown.BackColor = System.Drawing.Color.White
        Me.FeedDropDown.ControlText = "F"
        Me.FeedDropDown.Font = New System.Drawing.Font("Segoe UI", 10.0!, System.Drawing.FontStyle.Bold, System.Drawing.GraphicsUnit.Pixel)
        Me.FeedDropDown.Items = ""
        Me.FeedDropDown.LayoutName = "X=2;Y=3"
        Me.FeedDropDown.Location = New System.Drawing.Point(100, 40)
        Me.FeedDropDown.Margin = New System.Windows.Forms.Padding(5)
        Me.FeedDropDown.Name = "PPP_LST_F_CNC"
        Me.FeedDropDown.Size = New System.Drawing.Size(100, 20)
        Me.FeedDropDown.ToolTipText = "PP_LST_F_CNC"
        Me.FeedDropDown.DefaultSize = New System.Drawing.Size(100, 20)
        Me.FeedDropDown.TabIndex = 0
        Me.FeedDropDown.Tag = ""
        Me.FeedDropDown.DropType = DataDialogType.Feeds
        'LengthDropDown
        Me.LengthDropDown.BackColor = System.Drawing.Color.White
        Me.LengthDropDown.ControlText = "L"
        Me.LengthDropDown.Font = New System.Drawing.Font("Segoe UI", 10.0!, System.Drawing.FontStyle.Bold, System.Drawing.GraphicsUnit.Pixel)
        Me.LengthDropDown.Items = ""
        Me.LengthDropDown.LayoutName = "X=2;Y=2"
        Me.LengthDropDown.Location = New System.Drawing.Point(100, 20)
        Me.LengthDropDown.Margin = New System.Windows.Forms.Padding(5)
        Me.LengthDropDown.Name = "PPP_LST_L_CNC"
        Me.LengthDropDown.Size = New System.Drawing.Size(100, 20)
        Me.LengthDropDown.ToolTipText = "PP_LST_L_CNC"
        Me.LengthDropDown.DefaultSize = New System.Drawing.Size(100, 20)
        Me.LengthDropDown.TabIndex = 0
        Me.LengthDropDown.Tag = ""
        Me.LengthDropDown.DropType = DataDialogType.Lengths
        'PPP_LST_Presets
        Me.PPP_LST_Presets.BackColor = System.Drawing.Color.White
        Me.PPP_LST_Presets.ControlText = "Preset"
        Me.PPP_LST_Presets.Font = New System.Drawing.Font("Segoe UI", 12.0!, System.Drawing.FontStyle.Bold, System.Drawing.GraphicsUnit.Pixel)
        Me.PPP_LST_Presets.Leftalign = True
        Me.PPP_LST_Presets.Linecount = 20
        Me.PPP_LST_Presets.LayoutName = "X=1;Y=1;L=2"
        Me.PPP_LST_Presets.Location = New System.Drawing.Point(0, 0)
        Me.PPP_LST_Presets.Margin = New System.Windows.Forms.Padding(5)
        Me.PPP_LST_Presets.Name = "PPP_LST_Presets"
        Me.PPP_LST_Presets.Options = ""
        Me.PPP_LST_Presets.Size = New System.Drawing.Size(200, 20)
        Me.PPP_LST_Presets.ToolTipText = "PP_LST_Presets"
        Me.PPP_LST_Presets.DefaultSize = New System.Drawing.Size(200, 20)
        Me.PPP_LST_Presets.TabIndex = 1
        Me.PPP_LST_Presets.TabStop = False
        Me.PPP_LST_Presets.Tag = ""
        'LengthLabel
        Me.LengthLabel.ControlText = ""
        Me.LengthLabel.Font = New System.Drawing.Font("Segoe UI", 10.0!, System.Drawing.FontStyle.Bold, System.Drawing.GraphicsUnit.Pixel)
        Me.LengthLabel.LayoutName = "X=1;Y=2"
        Me.LengthLabel.Location = New System.Drawing.Point(0, 20)
        Me.LengthLabel.Name = "PPP_LBL_L_CNC"
        Me.LengthLabel.Size = New System.Drawing.Size(100, 20)
        Me.LengthLabel.ToolTipText = "PP_LST_L_CNC"
        Me.LengthLabel.DefaultSize = New System.Drawing.Size(100, 20)
        Me.LengthLabel.TabIndex = 12
        Me.LengthLabel.Tag = ""
        Me.LengthLabel.Text = "Längeneinheit"
        Me.LengthLabel.TextAlign = System.Drawing.ContentAlignment.TopRight
        'FeedLabel
        Me.FeedLabel.ControlText = ""
        Me.FeedLabel.Font = New System.Drawing.Font("Segoe UI", 10.0!, System.Drawing.FontStyle.Bold, System.Drawing.GraphicsUnit.Pixel)
        Me.FeedLabel.LayoutName = "X=1;Y=3"
        Me.FeedLabel.Location = New System.Drawing.Point(0, 40)
        Me.FeedLabel.Name = "PPP_LBL_F_CNC"
        Me.FeedLabel.Size = New System.Drawing.Size(100, 20)
        Me.FeedLabel.ToolTipText = "PP_LST_F_CNC"
        Me.FeedLabel.DefaultSize = New System.Drawing.Size(100, 20)
        Me.FeedLabel.TabIndex = 11
        Me.FeedLabel.Tag = ""
        Me.FeedLabel.Text = "Vorschubeinheit"
        Me.FeedLabel.TextAlign = System.Drawing.ContentAlignment.TopRight
        'CncPresetDialog
        Me.ClientSize = New System.Drawing.Size(903, 256)
        Me.Controls.Add(Me.LengthLabel)
        Me.Controls.Add(Me.FeedLabel)
        Me.Controls.Add(Me.PPP_LST_Presets)
        Me.Controls.Add(Me.FeedDropDown)
        Me.Controls.Add(Me.LengthDropDown)
        Me.Controls.Add(Me.PresetTextBox)
        Me.Controls.Add(Me.PPP_BTN_OK)
        Me.Name = "dlg_PPP"
        Me.ST = "DLG_PP"
        Me.StartPosition = System.Windows.Forms.FormStartPosition.CenterParent
        Me.Text = "Bitte wähle deine CNC Steuerung aus"
        Me.TopMost = True
        CType(Me.PPP_BTN_OK, System.ComponentModel.ISupportInitialize).EndInit()
        Me.ResumeLayout(False)

    End Sub
    Friend WithEvents PPP_BTN_OK As PictureButton
    Friend WithEvents PresetTextBox As LinkedTextView
    Friend WithEvents FeedDropDown As DropDown2
    Friend WithEvents LengthDropDown As DropDown2
    Friend WithEvents PPP_LST_Presets As GridList
    Friend WithEvents LengthLabel As LabelControl
    Friend WithEvents FeedLabel As LabelControl
End Class
End Namespace
