Namespace Calleza
<Global.Microsoft.VisualBasic.CompilerServices.DesignerGenerated()> _
Partial Class dlg_Order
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
        Dim resources As System.ComponentModel.ComponentResourceManager = New System.ComponentModel.ComponentResourceManager(GetType(dlg_Order))
        Me.OR_BTN_To_End = New PictureButton()
        Me.OR_BTN_Fom_End = New PictureButton()
        Me.OR_BTN_Auto = New PictureButton()
        Me.OR_BTN_From_Start = New PictureButton()
        Me.OR_BTN_To_Start = New PictureButton()
        Me.OR_BTN_Reset = New PictureButton()
        Me.OR_BTN_OK = New PictureButton()
        Me.OR_BTN_As_Created = New PictureButton()
        Me.OR_BTN_Optimize = New PictureButton()
        CType(Me.OR_BTN_To_End, System.ComponentModel.ISupportInitialize).BeginInit()
        CType(Me.OR_BTN_Fom_End, System.ComponentModel.ISupportInitialize).BeginInit()
        CType(Me.OR_BTN_Auto, System.ComponentModel.ISupportInitialize).BeginInit()
        CType(Me.OR_BTN_From_Start, System.ComponentModel.ISupportInitialize).BeginInit()
        CType(Me.OR_BTN_To_Start, System.ComponentModel.ISupportInitialize).BeginInit()
        CType(Me.OR_BTN_Reset, System.ComponentModel.ISupportInitialize).BeginInit()
        CType(Me.OR_BTN_OK, System.ComponentModel.ISupportInitialize).BeginInit()
        CType(Me.OR_BTN_As_Created, System.ComponentModel.ISupportInitialize).BeginInit()
        CType(Me.OR_BTN_Optimize, System.ComponentModel.ISupportInitialize).BeginInit()
        Me.SuspendLayout()
        '
        'OR_BTN_To_End
        '
        Me.OR_BTN_To_End.PictureSpec = "Reihenfolge_R"
        Me.OR_BTN_To_End.Align = Alignment2.BC
        Me.OR_BTN_To_End.ControlText = "An_Ende"
        Me.OR_BTN_To_End.Font = New System.Drawing.Font("Segoe UI", 12.0!, System.Drawing.FontStyle.Regular, System.Drawing.GraphicsUnit.Pixel)
        Me.OR_BTN_To_End.LayoutName = "X=5;Y=1"
        Me.OR_BTN_To_End.Location = New System.Drawing.Point(320, 0)
        Me.OR_BTN_To_End.Name = "OR_BTN_To_End"
        Me.OR_BTN_To_End.Size = New System.Drawing.Size(80, 60)
        Me.OR_BTN_To_End.ToolTipText = "OR_BTN_To_End"
        Me.OR_BTN_To_End.DefaultSize = New System.Drawing.Size(80, 60)
        Me.OR_BTN_To_End.TabIndex = 0
        Me.OR_BTN_To_End.TabStop = False
        Me.OR_BTN_To_End.Tag = ""
        '
        'OR_BTN_Fom_End
        '
        Me.OR_BTN_Fom_End.PictureSpec = "Reihenfolge"
        Me.OR_BTN_Fom_End.Align = Alignment2.BC
        Me.OR_BTN_Fom_End.ControlText = "Von_Ende"
        Me.OR_BTN_Fom_End.Font = New System.Drawing.Font("Segoe UI", 12.0!, System.Drawing.FontStyle.Regular, System.Drawing.GraphicsUnit.Pixel)
        Me.OR_BTN_Fom_End.LayoutName = "X=4;Y=1"
        Me.OR_BTN_Fom_End.Location = New System.Drawing.Point(240, 0)
        Me.OR_BTN_Fom_End.Name = "OR_BTN_Fom_End"
        Me.OR_BTN_Fom_End.Size = New System.Drawing.Size(80, 60)
        Me.OR_BTN_Fom_End.ToolTipText = "OR_BTN_Fom_End"
        Me.OR_BTN_Fom_End.DefaultSize = New System.Drawing.Size(80, 60)
        Me.OR_BTN_Fom_End.TabIndex = 0
        Me.OR_BTN_Fom_End.TabStop = False
        Me.OR_BTN_Fom_End.Tag = ""
        '
        'OR_BTN_Auto
        '
        Me.OR_BTN_Auto.PictureSpec = ""
        Me.OR_BTN_Auto.Align = Alignment2.BC
        Me.OR_BTN_Auto.ControlText = "Auto"
        Me.OR_BTN_Auto.Font = New System.Drawing.Font("Segoe UI", 12.0!, System.Drawing.FontStyle.Regular, System.Drawing.GraphicsUnit.Pixel)
        Me.OR_BTN_Auto.LayoutName = "X=3;Y=1"
        Me.OR_BTN_Auto.Location = New System.Drawing.Point(160, 0)
        Me.OR_BTN_Auto.Name = "OR_BTN_Auto"
        Me.OR_BTN_Auto.Size = New System.Drawing.Size(80, 60)
        Me.OR_BTN_Auto.ToolTipText = "OR_BTN_Auto"
        Me.OR_BTN_Auto.DefaultSize = New System.Drawing.Size(80, 60)
        Me.OR_BTN_Auto.TabIndex = 0
        Me.OR_BTN_Auto.TabStop = False
        Me.OR_BTN_Auto.Tag = ""
        '
        'OR_BTN_From_Start
        '
        Me.OR_BTN_From_Start.PictureSpec = "Reihenfolge_R"
        Me.OR_BTN_From_Start.Align = Alignment2.BC
        Me.OR_BTN_From_Start.ControlText = "Von_Start"
        Me.OR_BTN_From_Start.Font = New System.Drawing.Font("Segoe UI", 12.0!, System.Drawing.FontStyle.Regular, System.Drawing.GraphicsUnit.Pixel)
        Me.OR_BTN_From_Start.LayoutName = "X=2;Y=1"
        Me.OR_BTN_From_Start.Location = New System.Drawing.Point(80, 0)
        Me.OR_BTN_From_Start.Name = "OR_BTN_From_Start"
        Me.OR_BTN_From_Start.Size = New System.Drawing.Size(80, 60)
        Me.OR_BTN_From_Start.ToolTipText = "OR_BTN_From_Start"
        Me.OR_BTN_From_Start.DefaultSize = New System.Drawing.Size(80, 60)
        Me.OR_BTN_From_Start.TabIndex = 0
        Me.OR_BTN_From_Start.TabStop = False
        Me.OR_BTN_From_Start.Tag = ""
        '
        'OR_BTN_To_Start
        '
        Me.OR_BTN_To_Start.PictureSpec = "Reihenfolge"
        Me.OR_BTN_To_Start.Align = Alignment2.BC
        Me.OR_BTN_To_Start.ControlText = "An_Start"
        Me.OR_BTN_To_Start.Font = New System.Drawing.Font("Segoe UI", 12.0!, System.Drawing.FontStyle.Regular, System.Drawing.GraphicsUnit.Pixel)
        Me.OR_BTN_To_Start.LayoutName = "X=1;Y=1"
        Me.OR_BTN_To_Start.Location = New System.Drawing.Point(0, 0)
        Me.OR_BTN_To_Start.Name = "OR_BTN_To_Start"
        Me.OR_BTN_To_Start.Size = New System.Drawing.Size(80, 60)
        Me.OR_BTN_To_Start.ToolTipText = "OR_BTN_To_Start"
        Me.OR_BTN_To_Start.DefaultSize = New System.Drawing.Size(80, 60)
        Me.OR_BTN_To_Start.TabIndex = 0
        Me.OR_BTN_To_Start.TabStop = False
        Me.OR_BTN_To_Start.Tag = ""
        '
        'OR_BTN_Reset
        '
        Me.OR_BTN_Reset.PictureSpec = "Reset"
        Me.OR_BTN_Reset.Align = Alignment2.Center2
        Me.OR_BTN_Reset.ControlText = "Reset"
        Me.OR_BTN_Reset.Font = New System.Drawing.Font("Segoe UI", 12.0!, System.Drawing.FontStyle.Regular, System.Drawing.GraphicsUnit.Pixel)
        Me.OR_BTN_Reset.LayoutName = "X=1;Y=2;L=2"
        Me.OR_BTN_Reset.Location = New System.Drawing.Point(0, 60)
        Me.OR_BTN_Reset.Name = "OR_BTN_Reset"
        Me.OR_BTN_Reset.Size = New System.Drawing.Size(80, 30)
        Me.OR_BTN_Reset.ToolTipText = "OR_BTN_Reset"
        Me.OR_BTN_Reset.DefaultSize = New System.Drawing.Size(80, 30)
        Me.OR_BTN_Reset.TabIndex = 0
        Me.OR_BTN_Reset.TabStop = False
        Me.OR_BTN_Reset.Tag = ""
        '
        'OR_BTN_OK
        '
        Me.OR_BTN_OK.PictureSpec = "Yes"
        Me.OR_BTN_OK.Align = Alignment2.Center2
        Me.OR_BTN_OK.ControlText = "OK"
        Me.OR_BTN_OK.Font = New System.Drawing.Font("Segoe UI", 12.0!, System.Drawing.FontStyle.Regular, System.Drawing.GraphicsUnit.Pixel)
        Me.OR_BTN_OK.LayoutName = "X=1;Y=3;L=5"
        Me.OR_BTN_OK.Location = New System.Drawing.Point(0, 90)
        Me.OR_BTN_OK.Name = "OR_BTN_OK"
        Me.OR_BTN_OK.Size = New System.Drawing.Size(80, 30)
        Me.OR_BTN_OK.ToolTipText = "OK"
        Me.OR_BTN_OK.DefaultSize = New System.Drawing.Size(80, 30)
        Me.OR_BTN_OK.TabIndex = 0
        Me.OR_BTN_OK.TabStop = False
        Me.OR_BTN_OK.Tag = ""
        '
        'OR_BTN_As_Created
        '
        Me.OR_BTN_As_Created.PictureSpec = ""
        Me.OR_BTN_As_Created.Align = Alignment2.Center2
        Me.OR_BTN_As_Created.ControlText = "As Created"
        Me.OR_BTN_As_Created.Font = New System.Drawing.Font("Segoe UI", 12.0!, System.Drawing.FontStyle.Regular, System.Drawing.GraphicsUnit.Pixel)
        Me.OR_BTN_As_Created.LayoutName = "X=3;Y=2"
        Me.OR_BTN_As_Created.Location = New System.Drawing.Point(160, 60)
        Me.OR_BTN_As_Created.Name = "OR_BTN_As_Created"
        Me.OR_BTN_As_Created.Size = New System.Drawing.Size(80, 30)
        Me.OR_BTN_As_Created.ToolTipText = "OR_BTN_As_Created"
        Me.OR_BTN_As_Created.DefaultSize = New System.Drawing.Size(80, 30)
        Me.OR_BTN_As_Created.TabIndex = 0
        Me.OR_BTN_As_Created.TabStop = False
        Me.OR_BTN_As_Created.Tag = ""
        '
        'OR_BTN_Optimize
        '
        Me.OR_BTN_Optimize.PictureSpec = "Zahnrad"
        Me.OR_BTN_Optimize.Align = Alignment2.Center2
        Me.OR_BTN_Optimize.ControlText = "Optimize"
        Me.OR_BTN_Optimize.Font = New System.Drawing.Font("Segoe UI", 12.0!, System.Drawing.FontStyle.Regular, System.Drawing.GraphicsUnit.Pixel)
        Me.OR_BTN_Optimize.LayoutName = "X=4;Y=2;L=2"
        Me.OR_BTN_Optimize.Location = New System.Drawing.Point(320, 60)
        Me.OR_BTN_Optimize.Name = "OR_BTN_Optimize"
        Me.OR_BTN_Optimize.Size = New System.Drawing.Size(80, 30)
        Me.OR_BTN_Optimize.ToolTipText = "OR_BTN_Optimize"
        Me.OR_BTN_Optimize.DefaultSize = New System.Drawing.Size(80, 30)
        Me.OR_BTN_Optimize.TabIndex = 0
        Me.OR_BTN_Optimize.TabStop = False
        Me.OR_BTN_Optimize.Tag = ""
        '
        'dlg_Order
        '
        Me.ClientSize = New System.Drawing.Size(400, 119)
        Me.Controls.Add(Me.OR_BTN_Optimize)
        Me.Controls.Add(Me.OR_BTN_As_Created)
        Me.Controls.Add(Me.OR_BTN_To_End)
        Me.Controls.Add(Me.OR_BTN_Fom_End)
        Me.Controls.Add(Me.OR_BTN_Auto)
        Me.Controls.Add(Me.OR_BTN_From_Start)
        Me.Controls.Add(Me.OR_BTN_To_Start)
        Me.Controls.Add(Me.OR_BTN_Reset)
        Me.Controls.Add(Me.OR_BTN_OK)
        Me.Name = "dlg_Order"
        Me.ST = "dlg_Order"
        Me.Text = "Fräsreihenfolge bearbeiten"
        Me.TopMost = True
        CType(Me.OR_BTN_To_End, System.ComponentModel.ISupportInitialize).EndInit()
        CType(Me.OR_BTN_Fom_End, System.ComponentModel.ISupportInitialize).EndInit()
        CType(Me.OR_BTN_Auto, System.ComponentModel.ISupportInitialize).EndInit()
        CType(Me.OR_BTN_From_Start, System.ComponentModel.ISupportInitialize).EndInit()
        CType(Me.OR_BTN_To_Start, System.ComponentModel.ISupportInitialize).EndInit()
        CType(Me.OR_BTN_Reset, System.ComponentModel.ISupportInitialize).EndInit()
        CType(Me.OR_BTN_OK, System.ComponentModel.ISupportInitialize).EndInit()
        CType(Me.OR_BTN_As_Created, System.ComponentModel.ISupportInitialize).EndInit()
        CType(Me.OR_BTN_Optimize, System.ComponentModel.ISupportInitialize).EndInit()
        Me.ResumeLayout(False)

    End Sub
    Friend WithEvents OR_BTN_OK As PictureButton
    Friend WithEvents OR_BTN_Reset As PictureButton
    Friend WithEvents OR_BTN_To_Start As PictureButton
    Friend WithEvents OR_BTN_From_Start As PictureButton
    Friend WithEvents OR_BTN_Auto As PictureButton
    Friend WithEvents OR_BTN_Fom_End As PictureButton
    Friend WithEvents OR_BTN_To_End As PictureButton
    Friend WithEvents OR_BTN_As_Created As PictureButton
    Friend WithEvents OR_BTN_Optimize As PictureButton
End Class
End Namespace
