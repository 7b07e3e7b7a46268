Namespace Calleza
<Global.Microsoft.VisualBasic.CompilerServices.DesignerGenerated()> _
Partial Class dlg_Error
    Inherits System.Windows.Forms.Form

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
        Me.ER_btn_Send = New System.Windows.Forms.Button()
        Me.ER_btn_Cancel = New System.Windows.Forms.Button()
        Me.ER_lbl_Caption = New System.Windows.Forms.Label()
        Me.ER_lbl_Comment = New System.Windows.Forms.Label()
        Me.ER_txt_Comment = New System.Windows.Forms.TextBox()
        Me.ER_txt_Error = New System.Windows.Forms.TextBox()
        Me.ER_lbl_error = New System.Windows.Forms.Label()
        Me.Label1 = New System.Windows.Forms.Label()
        Me.Label2 = New System.Windows.Forms.Label()
        Me.CHK_Comment = New System.Windows.Forms.CheckBox()
        Me.CHK_Config = New System.Windows.Forms.CheckBox()
        Me.CHK_Project = New System.Windows.Forms.CheckBox()
        Me.CHK_Files = New System.Windows.Forms.CheckBox()
        Me.SuspendLayout()
        '
        'ER_btn_Send
        '
        Me.ER_btn_Send.Font = New System.Drawing.Font("Microsoft Sans Serif", 15.75!, System.Drawing.FontStyle.Regular, System.Drawing.GraphicsUnit.Point, CType(0, Byte))
        Me.ER_btn_Send.Location = New System.Drawing.Point(445, 515)
        Me.ER_btn_Send.Name = "ER_btn_Send"
        Me.ER_btn_Send.Size = New System.Drawing.Size(430, 40)
        Me.ER_btn_Send.TabIndex = 0
        Me.ER_btn_Send.Text = "Fehlerbericht senden..."
        '
        'ER_btn_Cancel
        '
        Me.ER_btn_Cancel.DialogResult = System.Windows.Forms.DialogResult.Cancel
        Me.ER_btn_Cancel.Font = New System.Drawing.Font("Microsoft Sans Serif", 15.75!, System.Drawing.FontStyle.Regular, System.Drawing.GraphicsUnit.Point, CType(0, Byte))
        Me.ER_btn_Cancel.Location = New System.Drawing.Point(5, 515)
        Me.ER_btn_Cancel.Name = "ER_btn_Cancel"
        Me.ER_btn_Cancel.Size = New System.Drawing.Size(430, 40)
        Me.ER_btn_Cancel.TabIndex = 0
        Me.ER_btn_Cancel.Text = "Abbrechen / Nicht senden"
        '
        'ER_lbl_Caption
        '
        Me.ER_lbl_Caption.Font = New System.Drawing.Font("Microsoft Sans Serif", 15.75!, System.Drawing.FontStyle.Regular, System.Drawing.GraphicsUnit.Point, CType(0, Byte))
        Me.ER_lbl_Caption.Location = New System.Drawing.Point(5, 5)
        Me.ER_lbl_Caption.Name = "ER_lbl_Caption"
        Me.ER_lbl_Caption.Size = New System.Drawing.Size(800, 30)
        Me.ER_lbl_Caption.TabIndex = 0
        Me.ER_lbl_Caption.Text = "Es ist ein Fehler aufgetreten :-("
        '
        'ER_lbl_Comment
        '
        Me.ER_lbl_Comment.Font = New System.Drawing.Font("Microsoft Sans Serif", 15.75!)
        Me.ER_lbl_Comment.Location = New System.Drawing.Point(445, 225)
        Me.ER_lbl_Comment.Name = "ER_lbl_Comment"
        Me.ER_lbl_Comment.Size = New System.Drawing.Size(425, 30)
        Me.ER_lbl_Comment.TabIndex = 0
        Me.ER_lbl_Comment.Text = "Kommentarfeld:"
        '
        'ER_txt_Comment
        '
        Me.ER_txt_Comment.Location = New System.Drawing.Point(445, 260)
        Me.ER_txt_Comment.Multiline = True
        Me.ER_txt_Comment.Name = "ER_txt_Comment"
        Me.ER_txt_Comment.Size = New System.Drawing.Size(430, 250)
        Me.ER_txt_Comment.TabIndex = 0
        '
        'ER_txt_Error
        '
        Me.ER_txt_Error.Location = New System.Drawing.Point(5, 260)
        Me.ER_txt_Error.Multiline = True
        Me.ER_txt_Error.Name = "ER_txt_Error"
        Me.ER_txt_Error.ReadOnly = True
        Me.ER_txt_Error.ScrollBars = System.Windows.Forms.ScrollBars.Vertical
        Me.ER_txt_Error.Size = New System.Drawing.Size(430, 250)
        Me.ER_txt_Error.TabIndex = 0
        '
        'ER_lbl_error
        '
        Me.ER_lbl_error.Font = New System.Drawing.Font("Microsoft Sans Serif", 15.75!)
        Me.ER_lbl_error.Location = New System.Drawing.Point(5, 225)
        Me.ER_lbl_error.Name = "ER_lbl_error"
        Me.ER_lbl_error.Size = New System.Drawing.Size(427, 30)
        Me.ER_lbl_error.TabIndex = 0
        Me.ER_lbl_error.Text = "Fehlerbeschreibung:"
        '
        'Label1
        '
        Me.Label1.Font = New System.Drawing.Font("Microsoft Sans Serif", 15.75!, System.Drawing.FontStyle.Regular, System.Drawing.GraphicsUnit.Point, CType(0, Byte))
        Me.Label1.Location = New System.Drawing.Point(5, 35)
        Me.Label1.Name = "Label1"
        Me.Label1.Size = New System.Drawing.Size(800, 30)
        Me.Label1.TabIndex = 1
        Me.Label1.Text = "Darf ich einen Fehlerbericht senden?"
        '
        'Label2
        '
        Me.Label2.Font = New System.Drawing.Font("Microsoft Sans Serif", 15.75!, System.Drawing.FontStyle.Regular, System.Drawing.GraphicsUnit.Point, CType(0, Byte))
        Me.Label2.Location = New System.Drawing.Point(5, 65)
        Me.Label2.Name = "Label2"
        Me.Label2.Size = New System.Drawing.Size(800, 30)
        Me.Label2.TabIndex = 2
        Me.Label2.Text = "Du kannst auswählen was der Fehlerbericht enthält:"
        '
        'CHK_Comment
        '
        Me.CHK_Comment.AutoSize = True
        Me.CHK_Comment.Checked = True
        Me.CHK_Comment.CheckState = System.Windows.Forms.CheckState.Checked
        Me.CHK_Comment.Font = New System.Drawing.Font("Microsoft Sans Serif", 15.75!)
        Me.CHK_Comment.Location = New System.Drawing.Point(40, 95)
        Me.CHK_Comment.Name = "CHK_Comment"
        Me.CHK_Comment.Size = New System.Drawing.Size(379, 29)
        Me.CHK_Comment.TabIndex = 3
        Me.CHK_Comment.Text = "Fehlerbeschreibung und Kommentar"
        Me.CHK_Comment.UseVisualStyleBackColor = True
        '
        'CHK_Config
        '
        Me.CHK_Config.AutoSize = True
        Me.CHK_Config.Checked = True
        Me.CHK_Config.CheckState = System.Windows.Forms.CheckState.Checked
        Me.CHK_Config.Font = New System.Drawing.Font("Microsoft Sans Serif", 15.75!)
        Me.CHK_Config.Location = New System.Drawing.Point(40, 125)
        Me.CHK_Config.Name = "CHK_Config"
        Me.CHK_Config.Size = New System.Drawing.Size(506, 29)
        Me.CHK_Config.TabIndex = 4
        Me.CHK_Config.Text = "Calleza Konfigurationsdateien und Werkzeugliste"
        Me.CHK_Config.UseVisualStyleBackColor = True
        '
        'CHK_Project
        '
        Me.CHK_Project.AutoSize = True
        Me.CHK_Project.Checked = True
        Me.CHK_Project.CheckState = System.Windows.Forms.CheckState.Checked
        Me.CHK_Project.Font = New System.Drawing.Font("Microsoft Sans Serif", 15.75!)
        Me.CHK_Project.Location = New System.Drawing.Point(40, 155)
        Me.CHK_Project.Name = "CHK_Project"
        Me.CHK_Project.Size = New System.Drawing.Size(294, 29)
        Me.CHK_Project.TabIndex = 5
        Me.CHK_Project.Text = "Aktuell bearbeitetes Projekt"
        Me.CHK_Project.UseVisualStyleBackColor = True
        '
        'CHK_Files
        '
        Me.CHK_Files.AutoSize = True
        Me.CHK_Files.Checked = True
        Me.CHK_Files.CheckState = System.Windows.Forms.CheckState.Checked
        Me.CHK_Files.Font = New System.Drawing.Font("Microsoft Sans Serif", 15.75!)
        Me.CHK_Files.Location = New System.Drawing.Point(40, 185)
        Me.CHK_Files.Name = "CHK_Files"
        Me.CHK_Files.Size = New System.Drawing.Size(435, 29)
        Me.CHK_Files.TabIndex = 7
        Me.CHK_Files.Text = "Maximal 10 der zuletzt geöffneten Dateien"
        Me.CHK_Files.UseVisualStyleBackColor = True
        '
        'dlg_Error
        '
        Me.AcceptButton = Me.ER_btn_Send
        Me.AutoScaleMode = System.Windows.Forms.AutoScaleMode.None
        Me.CancelButton = Me.ER_btn_Cancel
        Me.ClientSize = New System.Drawing.Size(874, 555)
        Me.Controls.Add(Me.CHK_Files)
        Me.Controls.Add(Me.CHK_Project)
        Me.Controls.Add(Me.CHK_Config)
        Me.Controls.Add(Me.CHK_Comment)
        Me.Controls.Add(Me.Label2)
        Me.Controls.Add(Me.Label1)
        Me.Controls.Add(Me.ER_lbl_error)
        Me.Controls.Add(Me.ER_txt_Error)
        Me.Controls.Add(Me.ER_txt_Comment)
        Me.Controls.Add(Me.ER_btn_Cancel)
        Me.Controls.Add(Me.ER_btn_Send)
        Me.Controls.Add(Me.ER_lbl_Comment)
        Me.Controls.Add(Me.ER_lbl_Caption)
        Me.FormBorderStyle = System.Windows.Forms.FormBorderStyle.FixedDialog
        Me.MaximizeBox = False
        Me.MinimizeBox = False
        Me.Name = "dlg_Error"
        Me.ShowInTaskbar = False
        Me.StartPosition = System.Windows.Forms.FormStartPosition.CenterParent
        Me.Text = "Fehlerbericht"
        Me.TopMost = True
        Me.ResumeLayout(False)
        Me.PerformLayout()

    End Sub
    Friend WithEvents ER_btn_Send As System.Windows.Forms.Button
    Friend WithEvents ER_btn_Cancel As System.Windows.Forms.Button
    Friend WithEvents ER_lbl_Caption As System.Windows.Forms.Label
    Friend WithEvents ER_lbl_Comment As System.Windows.Forms.Label
    Friend WithEvents ER_txt_Comment As System.Windows.Forms.TextBox
    Friend WithEvents ER_txt_Error As System.Windows.Forms.TextBox
    Friend WithEvents ER_lbl_error As System.Windows.Forms.Label
    Friend WithEvents Label1 As System.Windows.Forms.Label
    Friend WithEvents Label2 As System.Windows.Forms.Label
    Friend WithEvents CHK_Comment As System.Windows.Forms.CheckBox
    Friend WithEvents CHK_Config As System.Windows.Forms.CheckBox
    Friend WithEvents CHK_Project As System.Windows.Forms.CheckBox
    Friend WithEvents CHK_Files As System.Windows.Forms.CheckBox
End Class
End Namespace
