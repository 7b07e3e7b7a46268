Namespace Calleza
<Global.Microsoft.VisualBasic.CompilerServices.DesignerGenerated()> _
Partial Class VectorRenderDialog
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
        Dim resources As System.ComponentModel.ComponentResourceManager = New System.ComponentModel.ComponentResourceManager(GetType(VectorRenderDialog))
        Me.VR_ud_Linewidth = New NumericUpDownControl()
        Me.VR_btn_Save = New PictureButton()
        Me.VR_btn_Back = New PictureButton()
        Me.ButtonPanel = New LayoutPanel()
        CType(Me.VR_btn_Save, System.ComponentModel.ISupportInitialize).BeginInit()
        CType(Me.VR_btn_Back, System.ComponentModel.ISupportInitialize).BeginInit()
        Me.ButtonPanel.SuspendLayout()
        Me.SuspendLayout()
        'VR_ud_Linewidth
        Me.VR_ud_Linewidth.Auto = False
        Me.VR_ud_Linewidth.BackColor = System.Drawing.Color.White
        Me.VR_ud_Linewidth.ControlText = ""
        Me.VR_ud_Linewidth.Def = 1.0R
        Me.VR_ud_Linewidth.Font = New System.Drawing.Font("Segoe UI", 13.0!, System.Drawing.FontStyle.Bold, System.Drawing.GraphicsUnit.Pixel)
        Me.VR_ud_Linewidth.Inc = -1.0R
        Me.VR_ud_Linewidth.LayoutName = "X=1;Y=1"
        Me.VR_ud_Linewidth.Location = New System.Drawing.Point(5, 5)
        Me.VR_ud_Linewidth.Margin = New System.Windows.Forms.Padding(5)
        Me.VR_ud_Linewidth.Max = 10000.0R
        Me.VR_ud_Linewidth.Min = 1.0R
        Me.VR_ud_Linewidth.Name = "VR_ud_Linewidth"
        Me.VR_ud_Linewidth.OPS = ""
        Me.VR_ud_Linewidth.Size = New System.Drawing.Size(100, 20)
        Me.VR_ud_Linewidth.ToolTipText = "Linienstärke"
        Me.VR_ud_Linewidth.Stellen = -1
        Me.VR_ud_Linewidth.Steps = True
        Me.VR_ud_Linewidth.DefaultSize = New System.Drawing.Size(100, 20)
        Me.VR_ud_Linewidth.TabIndex = 0
        Me.VR_ud_Linewidth.Tag = ""
        Me.VR_ud_Linewidth.Unit = Unit2.[Integer]
        'VR_btn_Save
        Me.VR_btn_Save.PictureSpec = ""
        Me.VR_btn_Save.Align = Alignment2.Center2
        Me.VR_btn_Save.ControlText = ""
        Me.VR_btn_Save.Font = New System.Drawing.Font("Segoe UI", 12.0!, System.Drawing.FontStyle.Regular, System.Drawing.GraphicsUnit.Pixel)
        Me.VR_btn_Save.LayoutName = "X=3;Y=1"
        Me.VR_btn_Save.Location = New System.Drawing.Point(319, 5)
        Me.VR_btn_Save.Name = "VR_btn_Save"
        Me.VR_btn_Save.Size = New System.Drawing.Size(150, 20)
        Me.VR_btn_Save.ToolTipText = """Speichern"""
        Me.VR_btn_Save.DefaultSize = New System.Drawing.Size(150, 20)
        Me.VR_btn_Save.TabIndex = 0
        Me.VR_btn_Save.TabStop = False
        Me.VR_btn_Save.Tag = ""
        'VR_btn_Back
        Me.VR_btn_Back.PictureSpec = ""
        Me.VR_btn_Back.Align = Alignment2.Center2
        Me.VR_btn_Back.ControlText = "back"
        Me.VR_btn_Back.Font = New System.Drawing.Font("Segoe UI", 12.0!, System.Drawing.FontStyle.Regular, System.Drawing.GraphicsUnit.Pixel)
        Me.VR_btn_Back.LayoutName = "X=2;Y=1"
        Me.VR_btn_Back.Location = New System.Drawing.Point(163, 5)
        Me.VR_btn_Back.Name = "VR_btn_Back"
        Me.VR_btn_Back.Size = New System.Drawing.Size(150, 20)
        Me.VR_btn_Back.ToolTipText = """Nach hinten"""
        Me.VR_btn_Back.DefaultSize = New System.Drawing.Size(150, 20)
        Me.VR_btn_Back.TabIndex = 0
        Me.VR_btn_Back.TabStop = False
        Me.VR_btn_Back.Tag = ""
        'ButtonPanel
        Me.ButtonPanel.Controls.Add(Me.VR_ud_Linewidth)
        Me.ButtonPanel.Controls.Add(Me.VR_btn_Back)
        Me.ButtonPanel.Controls.Add(Me.VR_btn_Save)
        Me.ButtonPanel.LayoutName = ""
        Me.ButtonPanel.Location = New System.Drawing.Point(12, 70)
        Me.ButtonPanel.Name = "VR_pnl"
        Me.ButtonPanel.Size = New System.Drawing.Size(476, 31)
        Me.ButtonPanel.TabIndex = 1
        'VectorRenderDialog
        Me.AutoScaleMode = System.Windows.Forms.AutoScaleMode.None
        Me.BackColor = System.Drawing.Color.White
        Me.ClientSize = New System.Drawing.Size(1052, 216)
        Me.Controls.Add(Me.ButtonPanel)
        Me.Name = "dlg_VR"
        Me.TopMost = True
        CType(Me.VR_btn_Save, System.ComponentModel.ISupportInitialize).EndInit()
        CType(Me.VR_btn_Back, System.ComponentModel.ISupportInitialize).EndInit()
        Me.ButtonPanel.ResumeLayout(False)
        Me.ResumeLayout(False)

    End Sub
    Friend WithEvents VR_ud_Linewidth As NumericUpDownControl
    Friend WithEvents VR_btn_Save As PictureButton
    Friend WithEvents VR_btn_Back As PictureButton
    Friend WithEvents ButtonPanel As LayoutPanel
End Class
End Namespace
