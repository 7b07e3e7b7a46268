Namespace Calleza
<Global.Microsoft.VisualBasic.CompilerServices.DesignerGenerated()> _
Partial Class dlg_Report
    Inherits System.Windows.Forms.Form

    'Form overrides dispose to clean up the component list.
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

    'Required by the Windows Form Designer
    Private components As System.ComponentModel.IContainer

    'NOTE: The following procedure is required by the Windows Form Designer
    'It can be modified using the Windows Form Designer.  
    'Do not modify it using the code editor.
    <System.Diagnostics.DebuggerStepThrough()> _
    Private Sub InitializeComponent()
        Me.CHK_Files = New System.Windows.Forms.CheckBox()
        Me.CHK_Project = New System.Windows.Forms.CheckBox()
        Me.CHK_Config = New System.Windows.Forms.CheckBox()
        Me.Label2 = New System.Windows.Forms.Label()
        Me.ER_txt_Comment = New System.Windows.Forms.TextBox()
        Me.ER_btn_Cancel = New System.Windows.Forms.Button()
        Me.ER_btn_Send = New System.Windows.Forms.Button()
        Me.SuspendLayout()
        '
        'CHK_Files
        '
        Me.CHK_Files.AutoSize = True
        Me.CHK_Files.Checked = True
        Me.CHK_Files.CheckState = System.Windows.Forms.CheckState.Checked
        Me.CHK_Files.Font = New System.Drawing.Font("Microsoft Sans Serif", 15.75!)
        Me.CHK_Files.Location = New System.Drawing.Point(40, 340)
        Me.CHK_Files.Name = "CHK_Files"
        Me.CHK_Files.Size = New System.Drawing.Size(435, 29)
        Me.CHK_Files.TabIndex = 18
        Me.CHK_Files.Text = "Maximal 10 der zuletzt geöffneten Dateien"
        Me.CHK_Files.UseVisualStyleBackColor = True
        '
        'CHK_Project
        '
        Me.CHK_Project.AutoSize = True
        Me.CHK_Project.Checked = True
        Me.CHK_Project.CheckState = System.Windows.Forms.CheckState.Checked
        Me.CHK_Project.Font = New System.Drawing.Font("Microsoft Sans Serif", 15.75!)
        Me.CHK_Project.Location = New System.Drawing.Point(40, 310)
        Me.CHK_Project.Name = "CHK_Project"
        Me.CHK_Project.Size = New System.Drawing.Size(294, 29)
        Me.CHK_Project.TabIndex = 17
        Me.CHK_Project.Text = "Aktuell bearbeitetes Projekt"
        Me.CHK_Project.UseVisualStyleBackColor = True
        '
        'CHK_Config
        '
        Me.CHK_Config.AutoSize = True
        Me.CHK_Config.Checked = True
        Me.CHK_Config.CheckState = System.Windows.Forms.CheckState.Checked
        Me.CHK_Config.Font = New System.Drawing.Font("Microsoft Sans Serif", 15.75!)
        Me.CHK_Config.Location = New System.Drawing.Point(40, 280)
        Me.CHK_Config.Name = "CHK_Config"
        Me.CHK_Config.Size = New System.Drawing.Size(506, 29)
        Me.CHK_Config.TabIndex = 16
        Me.CHK_Config.Text = "Calleza Konfigurationsdateien und Werkzeugliste"
        Me.CHK_Config.UseVisualStyleBackColor = True
        '
        'Label2
        '
        Me.Label2.Font = New System.Drawing.Font("Microsoft Sans Serif", 15.75!, System.Drawing.FontStyle.Regular, System.Drawing.GraphicsUnit.Point, CType(0, Byte))
        Me.Label2.Location = New System.Drawing.Point(5, 255)
        Me.Label2.Name = "Label2"
        Me.Label2.Size = New System.Drawing.Size(800, 30)
        Me.Label2.TabIndex = 14
        Me.Label2.Text = "Du kannst auswählen welche Daten gesendet werden:"
        '
        'ER_txt_Comment
        '
        Me.ER_txt_Comment.Font = New System.Drawing.Font("Microsoft Sans Serif", 14.25!, System.Drawing.FontStyle.Regular, System.Drawing.GraphicsUnit.Point, CType(0, Byte))
        Me.ER_txt_Comment.Location = New System.Drawing.Point(5, 5)
        Me.ER_txt_Comment.Multiline = True
        Me.ER_txt_Comment.Name = "ER_txt_Comment"
        Me.ER_txt_Comment.ScrollBars = System.Windows.Forms.ScrollBars.Both
        Me.ER_txt_Comment.Size = New System.Drawing.Size(870, 250)
        Me.ER_txt_Comment.TabIndex = 10
        Me.ER_txt_Comment.Text = "Bitte trage hier eine Beschreibung und ggf. deine Email für Rückfragen ein."
        '
        'ER_btn_Cancel
        '
        Me.ER_btn_Cancel.DialogResult = System.Windows.Forms.DialogResult.Cancel
        Me.ER_btn_Cancel.Font = New System.Drawing.Font("Microsoft Sans Serif", 15.75!, System.Drawing.FontStyle.Regular, System.Drawing.GraphicsUnit.Point, CType(0, Byte))
        Me.ER_btn_Cancel.Location = New System.Drawing.Point(5, 375)
        Me.ER_btn_Cancel.Name = "ER_btn_Cancel"
        Me.ER_btn_Cancel.Size = New System.Drawing.Size(430, 40)
        Me.ER_btn_Cancel.TabIndex = 11
        Me.ER_btn_Cancel.Text = "Abbrechen / Nicht senden...."
        '
        'ER_btn_Send
        '
        Me.ER_btn_Send.Font = New System.Drawing.Font("Microsoft Sans Serif", 15.75!, System.Drawing.FontStyle.Regular, System.Drawing.GraphicsUnit.Point, CType(0, Byte))
        Me.ER_btn_Send.Location = New System.Drawing.Point(445, 375)
        Me.ER_btn_Send.Name = "ER_btn_Send"
        Me.ER_btn_Send.Size = New System.Drawing.Size(430, 40)
        Me.ER_btn_Send.TabIndex = 12
        Me.ER_btn_Send.Text = "Bericht senden..."
        '
        'dlg_Report
        '
        Me.AutoScaleMode = System.Windows.Forms.AutoScaleMode.None
        Me.ClientSize = New System.Drawing.Size(880, 418)
        Me.Controls.Add(Me.CHK_Files)
        Me.Controls.Add(Me.CHK_Project)
        Me.Controls.Add(Me.CHK_Config)
        Me.Controls.Add(Me.Label2)
        Me.Controls.Add(Me.ER_txt_Comment)
        Me.Controls.Add(Me.ER_btn_Cancel)
        Me.Controls.Add(Me.ER_btn_Send)
        Me.FormBorderStyle = System.Windows.Forms.FormBorderStyle.Fixed3D
        Me.Name = "dlg_Report"
        Me.ShowInTaskbar = False
        Me.Text = "Bericht senden..."
        Me.TopMost = True
        Me.ResumeLayout(False)
        Me.PerformLayout()

    End Sub

    Friend WithEvents CHK_Files As CheckBox
    Friend WithEvents CHK_Project As CheckBox
    Friend WithEvents CHK_Config As CheckBox
    Friend WithEvents Label2 As Label
    Friend WithEvents ER_txt_Comment As TextBox
    Friend WithEvents ER_btn_Cancel As Button
    Friend WithEvents ER_btn_Send As Button
End Class
End Namespace
