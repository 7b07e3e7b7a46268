Namespace Calleza
Partial Class CncSettingsDialog
    Inherits DialogBase

    'Hinweis: Die folgende Prozedur ist für den Designer erforderlich.
    'Das Bearbeiten ist mit dem Windows Form-Designer möglich.  
    'Das Bearbeiten mit dem Code-Editor ist nicht möglich.
    <System.Diagnostics.DebuggerStepThrough()>
    Private Sub InitializeComponentPart10()
        Dim resources As System.ComponentModel.ComponentResourceManager = New System.ComponentModel.ComponentResourceManager(GetType(CncSettingsDialog))
        '
        'CS_UD_MMS_Blow_Interval
        '
        Me.CS_UD_MMS_Blow_Interval.Margin = New System.Windows.Forms.Padding(5)
        Me.CS_UD_MMS_Blow_Interval.Max = 500.0R
        Me.CS_UD_MMS_Blow_Interval.Min = 0.0R
        Me.CS_UD_MMS_Blow_Interval.Name = "CS_UD_MMS_Blow_Interval"
        Me.CS_UD_MMS_Blow_Interval.OPS = ""
        Me.CS_UD_MMS_Blow_Interval.Size = New System.Drawing.Size(60, 20)
        Me.CS_UD_MMS_Blow_Interval.ST = "CS_UD_MMS_Blow_Interval"
        Me.CS_UD_MMS_Blow_Interval.Stellen = -1
        Me.CS_UD_MMS_Blow_Interval.Steps = False
        Me.CS_UD_MMS_Blow_Interval.SZ = New System.Drawing.Size(60, 20)
        Me.CS_UD_MMS_Blow_Interval.TabIndex = 100
        Me.CS_UD_MMS_Blow_Interval.Tag = ""
        Me.CS_UD_MMS_Blow_Interval.Unit = Calleza.Unit2.s
        Me.CS_UD_MMS_Blow_Interval.Visible = False
        '
        'CS_LBL_MMS_Out_Blow
        '
        Me.CS_LBL_MMS_Out_Blow.CT = ""
        Me.CS_LBL_MMS_Out_Blow.Font = New System.Drawing.Font("Segoe UI", 12.0!, System.Drawing.FontStyle.Regular, System.Drawing.GraphicsUnit.Pixel)
        Me.CS_LBL_MMS_Out_Blow.LYO = "X=1;Y=13"
        Me.CS_LBL_MMS_Out_Blow.Location = New System.Drawing.Point(0, 263)
        Me.CS_LBL_MMS_Out_Blow.Name = "CS_LBL_MMS_Out_Blow"
        Me.CS_LBL_MMS_Out_Blow.Size = New System.Drawing.Size(60, 20)
        Me.CS_LBL_MMS_Out_Blow.ST = "CS_LST_MMS_Out_Blow"
        Me.CS_LBL_MMS_Out_Blow.SZ = New System.Drawing.Size(60, 20)
        Me.CS_LBL_MMS_Out_Blow.TabIndex = 100
        Me.CS_LBL_MMS_Out_Blow.Tag = ""
        Me.CS_LBL_MMS_Out_Blow.Text = "Ausblase Ausgang:"
        Me.CS_LBL_MMS_Out_Blow.TextAlign = System.Drawing.ContentAlignment.TopRight
        Me.CS_LBL_MMS_Out_Blow.Visible = False
        '
        'CS_LBL_MMS_Pulse_Length
        '
        Me.CS_LBL_MMS_Pulse_Length.CT = ""
        Me.CS_LBL_MMS_Pulse_Length.Font = New System.Drawing.Font("Segoe UI", 12.0!, System.Drawing.FontStyle.Regular, System.Drawing.GraphicsUnit.Pixel)
        Me.CS_LBL_MMS_Pulse_Length.LYO = "X=1;Y=5"
        Me.CS_LBL_MMS_Pulse_Length.Location = New System.Drawing.Point(0, 120)
        Me.CS_LBL_MMS_Pulse_Length.Name = "CS_LBL_MMS_Pulse_Length"
        Me.CS_LBL_MMS_Pulse_Length.Size = New System.Drawing.Size(60, 20)
        Me.CS_LBL_MMS_Pulse_Length.ST = "CS_UD_MMS_Pulse_Length"
        Me.CS_LBL_MMS_Pulse_Length.SZ = New System.Drawing.Size(60, 20)
        Me.CS_LBL_MMS_Pulse_Length.TabIndex = 100
        Me.CS_LBL_MMS_Pulse_Length.Tag = ""
        Me.CS_LBL_MMS_Pulse_Length.Text = "Sprühimpulslänge:"
        Me.CS_LBL_MMS_Pulse_Length.TextAlign = System.Drawing.ContentAlignment.TopRight
        Me.CS_LBL_MMS_Pulse_Length.Visible = False
        '
        'CS_UD_MMS_Pulse_Length
        '
        Me.CS_UD_MMS_Pulse_Length.Auto = False
        Me.CS_UD_MMS_Pulse_Length.BackColor = System.Drawing.Color.White
        Me.CS_UD_MMS_Pulse_Length.CT = ""
        Me.CS_UD_MMS_Pulse_Length.Custom_Format = ""
        Me.CS_UD_MMS_Pulse_Length.Def = 5.0R
        Me.CS_UD_MMS_Pulse_Length.Inc = -1.0R
        Me.CS_UD_MMS_Pulse_Length.LYO = "X=2;Y=5;L=10"
        Me.CS_UD_MMS_Pulse_Length.Location = New System.Drawing.Point(60, 120)
        Me.CS_UD_MMS_Pulse_Length.Margin = New System.Windows.Forms.Padding(5)
        Me.CS_UD_MMS_Pulse_Length.Max = 1000.0R
        Me.CS_UD_MMS_Pulse_Length.Min = 0.1R
        Me.CS_UD_MMS_Pulse_Length.Name = "CS_UD_MMS_Pulse_Length"
        Me.CS_UD_MMS_Pulse_Length.OPS = ""
        Me.CS_UD_MMS_Pulse_Length.Size = New System.Drawing.Size(60, 20)
        Me.CS_UD_MMS_Pulse_Length.ST = "CS_UD_MMS_Pulse_Length"
        Me.CS_UD_MMS_Pulse_Length.Stellen = 1
        Me.CS_UD_MMS_Pulse_Length.Steps = False
        Me.CS_UD_MMS_Pulse_Length.SZ = New System.Drawing.Size(60, 20)
        Me.CS_UD_MMS_Pulse_Length.TabIndex = 100
        Me.CS_UD_MMS_Pulse_Length.Tag = ""
        Me.CS_UD_MMS_Pulse_Length.Unit = Calleza.Unit2.ms
        Me.CS_UD_MMS_Pulse_Length.Visible = False
        '
        'CS_LBL_MMS_Pulse_Freq
        '
        Me.CS_LBL_MMS_Pulse_Freq.CT = ""
        Me.CS_LBL_MMS_Pulse_Freq.Font = New System.Drawing.Font("Segoe UI", 12.0!, System.Drawing.FontStyle.Regular, System.Drawing.GraphicsUnit.Pixel)
        Me.CS_LBL_MMS_Pulse_Freq.LYO = "X=1;Y=4"
        Me.CS_LBL_MMS_Pulse_Freq.Location = New System.Drawing.Point(0, 100)
        Me.CS_LBL_MMS_Pulse_Freq.Name = "CS_LBL_MMS_Pulse_Freq"
        Me.CS_LBL_MMS_Pulse_Freq.Size = New System.Drawing.Size(60, 20)
        Me.CS_LBL_MMS_Pulse_Freq.ST = "CS_UD_MMS_Pulse_Freq"
        Me.CS_LBL_MMS_Pulse_Freq.SZ = New System.Drawing.Size(60, 20)
        Me.CS_LBL_MMS_Pulse_Freq.TabIndex = 100
        Me.CS_LBL_MMS_Pulse_Freq.Tag = ""
        Me.CS_LBL_MMS_Pulse_Freq.Text = "Sprühimpulse:"
        Me.CS_LBL_MMS_Pulse_Freq.TextAlign = System.Drawing.ContentAlignment.TopRight
        Me.CS_LBL_MMS_Pulse_Freq.Visible = False
        '
        'CS_UD_MMS_Pulse_Freq
        '
        Me.CS_UD_MMS_Pulse_Freq.Auto = False
        Me.CS_UD_MMS_Pulse_Freq.BackColor = System.Drawing.Color.White
        Me.CS_UD_MMS_Pulse_Freq.CT = ""
        Me.CS_UD_MMS_Pulse_Freq.Custom_Format = ""
        Me.CS_UD_MMS_Pulse_Freq.Def = 2.0R
        Me.CS_UD_MMS_Pulse_Freq.Inc = -1.0R
        Me.CS_UD_MMS_Pulse_Freq.LYO = "X=2;Y=4;L=10"
        Me.CS_UD_MMS_Pulse_Freq.Location = New System.Drawing.Point(60, 100)
        Me.CS_UD_MMS_Pulse_Freq.Margin = New System.Windows.Forms.Padding(5)
        Me.CS_UD_MMS_Pulse_Freq.Max = 500.0R
        Me.CS_UD_MMS_Pulse_Freq.Min = 0.0R
        Me.CS_UD_MMS_Pulse_Freq.Name = "CS_UD_MMS_Pulse_Freq"
        Me.CS_UD_MMS_Pulse_Freq.OPS = ""
        Me.CS_UD_MMS_Pulse_Freq.Size = New System.Drawing.Size(60, 20)
        Me.CS_UD_MMS_Pulse_Freq.ST = "CS_UD_MMS_Pulse_Freq"
        Me.CS_UD_MMS_Pulse_Freq.Stellen = 1
        Me.CS_UD_MMS_Pulse_Freq.Steps = False
        Me.CS_UD_MMS_Pulse_Freq.SZ = New System.Drawing.Size(60, 20)
        Me.CS_UD_MMS_Pulse_Freq.TabIndex = 100
        Me.CS_UD_MMS_Pulse_Freq.Tag = ""
        Me.CS_UD_MMS_Pulse_Freq.Unit = Calleza.Unit2.Hz
        Me.CS_UD_MMS_Pulse_Freq.Visible = False
        '
        'CS_EDT_MMS_Text
        '
        Me.CS_EDT_MMS_Text.BackColor = System.Drawing.Color.White
        Me.CS_EDT_MMS_Text.BorderStyle = System.Windows.Forms.BorderStyle.FixedSingle
        Me.CS_EDT_MMS_Text.CT = ""
        Me.CS_EDT_MMS_Text.Font = New System.Drawing.Font("Segoe UI", 10.0!, System.Drawing.FontStyle.Bold, System.Drawing.GraphicsUnit.Pixel)
        Me.CS_EDT_MMS_Text.Linecount = 1
        Me.CS_EDT_MMS_Text.LYO = "X=2;Y=3;L=10"
        Me.CS_EDT_MMS_Text.Location = New System.Drawing.Point(60, 80)
        Me.CS_EDT_MMS_Text.Name = "CS_EDT_MMS_Text"
        Me.CS_EDT_MMS_Text.OPS = ""
        Me.CS_EDT_MMS_Text.Size = New System.Drawing.Size(60, 21)
        Me.CS_EDT_MMS_Text.ST = "CS_EDT_MMS_Text"
        Me.CS_EDT_MMS_Text.SZ = New System.Drawing.Size(250, 20)
        Me.CS_EDT_MMS_Text.TabIndex = 100
        Me.CS_EDT_MMS_Text.Tag = ""
        Me.CS_EDT_MMS_Text.Visible = False
        '
        'CS_BTN_MMS_Picture
        '
        Me.CS_BTN_MMS_Picture._Pic = ""
        Me.CS_BTN_MMS_Picture.Align = Calleza.Alignment2.Center2
        Me.CS_BTN_MMS_Picture.CT = "BS"
        Me.CS_BTN_MMS_Picture.Font = New System.Drawing.Font("Segoe UI", 12.0!, System.Drawing.FontStyle.Regular, System.Drawing.GraphicsUnit.Pixel)
        Me.CS_BTN_MMS_Picture.LYO = "X=2;Y=2;Fixed_W;Fixed_H;No_Text;L=10"
        Me.CS_BTN_MMS_Picture.Location = New System.Drawing.Point(60, 20)
        Me.CS_BTN_MMS_Picture.Name = "CS_BTN_MMS_Picture"
        Me.CS_BTN_MMS_Picture.Size = New System.Drawing.Size(60, 60)
        Me.CS_BTN_MMS_Picture.ST = "CS_BTN_MMS_Picture"
        Me.CS_BTN_MMS_Picture.SZ = New System.Drawing.Size(60, 60)
        Me.CS_BTN_MMS_Picture.TabIndex = 100
        Me.CS_BTN_MMS_Picture.TabStop = False
        Me.CS_BTN_MMS_Picture.Tag = ""
        Me.CS_BTN_MMS_Picture.Visible = False
        '
        'CS_EDT_MMS_Name
        '
        Me.CS_EDT_MMS_Name.BackColor = System.Drawing.Color.White
        Me.CS_EDT_MMS_Name.BorderStyle = System.Windows.Forms.BorderStyle.FixedSingle
        Me.CS_EDT_MMS_Name.CT = ""
        Me.CS_EDT_MMS_Name.Font = New System.Drawing.Font("Segoe UI", 10.0!, System.Drawing.FontStyle.Bold, System.Drawing.GraphicsUnit.Pixel)
        Me.CS_EDT_MMS_Name.Linecount = 1
        Me.CS_EDT_MMS_Name.LYO = "X=2;Y=1;L=10"
        Me.CS_EDT_MMS_Name.Location = New System.Drawing.Point(60, 0)
        Me.CS_EDT_MMS_Name.Name = "CS_EDT_MMS_Name"
        Me.CS_EDT_MMS_Name.OPS = ""
        Me.CS_EDT_MMS_Name.Size = New System.Drawing.Size(60, 21)
        Me.CS_EDT_MMS_Name.ST = "CS_EDT_MMS_Name"
        Me.CS_EDT_MMS_Name.SZ = New System.Drawing.Size(250, 20)
        Me.CS_EDT_MMS_Name.TabIndex = 100
        Me.CS_EDT_MMS_Name.Tag = ""
        Me.CS_EDT_MMS_Name.Visible = False
        '
        'CS_LBL_MMS_Text
        '
        Me.CS_LBL_MMS_Text.CT = ""
        Me.CS_LBL_MMS_Text.Font = New System.Drawing.Font("Segoe UI", 12.0!, System.Drawing.FontStyle.Regular, System.Drawing.GraphicsUnit.Pixel)
        Me.CS_LBL_MMS_Text.LYO = "X=1;Y=3"
        Me.CS_LBL_MMS_Text.Location = New System.Drawing.Point(0, 80)
        Me.CS_LBL_MMS_Text.Name = "CS_LBL_MMS_Text"
        Me.CS_LBL_MMS_Text.Size = New System.Drawing.Size(60, 20)
        Me.CS_LBL_MMS_Text.ST = "CS_EDT_MMS_Text"
        Me.CS_LBL_MMS_Text.SZ = New System.Drawing.Size(60, 20)
        Me.CS_LBL_MMS_Text.TabIndex = 100
        Me.CS_LBL_MMS_Text.Tag = ""
        Me.CS_LBL_MMS_Text.Text = "Text:"
        Me.CS_LBL_MMS_Text.TextAlign = System.Drawing.ContentAlignment.TopRight
        Me.CS_LBL_MMS_Text.Visible = False
        '
        'CS_LBL_MMS_Picture
        '
        Me.CS_LBL_MMS_Picture.CT = ""
        Me.CS_LBL_MMS_Picture.Font = New System.Drawing.Font("Segoe UI", 12.0!, System.Drawing.FontStyle.Regular, System.Drawing.GraphicsUnit.Pixel)
        Me.CS_LBL_MMS_Picture.LYO = "X=1;Y=2"
        Me.CS_LBL_MMS_Picture.Location = New System.Drawing.Point(0, 20)
        Me.CS_LBL_MMS_Picture.Name = "CS_LBL_MMS_Picture"
        Me.CS_LBL_MMS_Picture.Size = New System.Drawing.Size(60, 20)
        Me.CS_LBL_MMS_Picture.ST = "CS_BTN_MMS_Picture"
        Me.CS_LBL_MMS_Picture.SZ = New System.Drawing.Size(60, 20)
        Me.CS_LBL_MMS_Picture.TabIndex = 100
        Me.CS_LBL_MMS_Picture.Tag = ""
        Me.CS_LBL_MMS_Picture.Text = "Bild:"
        Me.CS_LBL_MMS_Picture.TextAlign = System.Drawing.ContentAlignment.TopRight
        Me.CS_LBL_MMS_Picture.Visible = False
        '
        'CS_LBL_MMS_Name
        '
        Me.CS_LBL_MMS_Name.CT = ""
        Me.CS_LBL_MMS_Name.Font = New System.Drawing.Font("Segoe UI", 12.0!, System.Drawing.FontStyle.Regular, System.Drawing.GraphicsUnit.Pixel)
        Me.CS_LBL_MMS_Name.LYO = "X=1;Y=1"
        Me.CS_LBL_MMS_Name.Location = New System.Drawing.Point(0, 0)
        Me.CS_LBL_MMS_Name.Name = "CS_LBL_MMS_Name"
        Me.CS_LBL_MMS_Name.Size = New System.Drawing.Size(60, 20)
        Me.CS_LBL_MMS_Name.ST = "CS_EDT_MMS_Name"
        Me.CS_LBL_MMS_Name.SZ = New System.Drawing.Size(60, 20)
        Me.CS_LBL_MMS_Name.TabIndex = 100
        Me.CS_LBL_MMS_Name.Tag = ""
        Me.CS_LBL_MMS_Name.Text = "Name:"
        Me.CS_LBL_MMS_Name.TextAlign = System.Drawing.ContentAlignment.TopRight
        Me.CS_LBL_MMS_Name.Visible = False
        '
        'CS_TAB_MMS
        '
        Me.CS_TAB_MMS.BackColor = System.Drawing.Color.WhiteSmoke
        Me.CS_TAB_MMS.CT = "TAB_MMS"
        Me.CS_TAB_MMS.Font = New System.Drawing.Font("Segoe UI", 12.0!, System.Drawing.FontStyle.Regular, System.Drawing.GraphicsUnit.Pixel)
        Me.CS_TAB_MMS.LYO = "X=1;Y=1"
        Me.CS_TAB_MMS.Location = New System.Drawing.Point(0, 0)
        Me.CS_TAB_MMS.Margin = New System.Windows.Forms.Padding(2, 2, 2, 2)
        Me.CS_TAB_MMS.Name = "CS_TAB_MMS"
        Me.CS_TAB_MMS.Size = New System.Drawing.Size(210, 319)
        Me.CS_TAB_MMS.ST = ""
        Me.CS_TAB_MMS.SZ = New System.Drawing.Size(800, 600)
        Me.CS_TAB_MMS.Tabcolor = System.Drawing.Color.White
        Me.CS_TAB_MMS.TabIndex = 100
        Me.CS_TAB_MMS.Tabs = "TAB_MMS_1;TAB_MMS_2;TAB_MMS_3;TAB_MMS_4;TAB_MMS_5"
        '
        'CncSettingsDialog
        '
        Me.AutoScaleMode = System.Windows.Forms.AutoScaleMode.None
        Me.BackColor = System.Drawing.Color.LightGray
        Me.ClientSize = New System.Drawing.Size(1543, 1391)
        Me.Controls.Add(Me.CS_PNL_MMS1)
        Me.Controls.Add(Me.CS_PNL_Sensors)
        Me.Controls.Add(Me.CS_PNL_Webcam)
        Me.Controls.Add(Me.CS_PNL_Keys)
        Me.Controls.Add(Me.CS_PNL_Tastblock)
        Me.Controls.Add(Me.LptPanel)
        Me.Controls.Add(Me.GePanel)
        Me.Controls.Add(Me.CS_PNL_Misc)
        Me.Controls.Add(Me.CS_PNL_TLS)
        Me.Controls.Add(Me.CS_CT_Info)
        Me.Controls.Add(Me.CS_PNL_TC)
        Me.Controls.Add(Me.CS_PNL_Makros_A)
        Me.Controls.Add(Me.CS_PNL_Softlimits)
        Me.Controls.Add(Me.CS_PNL_Gamepad)
        Me.Controls.Add(Me.CS_PNL_Controls)
        Me.Controls.Add(Me.CS_PNL_Outputs_A)
        Me.Controls.Add(Me.CS_PNL_Inputs)
        Me.Controls.Add(Me.CS_PNL_Spindle)
        Me.Controls.Add(Me.CS_TAB)
        Me.Icon = CType(resources.GetObject("$this.Icon"), System.Drawing.Icon)
        Me.Name = "dlg_CS"
        Me.ShowInTaskbar = True
        Me.ST = "dlg_CS"
        Me.Text = "dialog_controllereinstellungen"
        Me.TopMost = True
        Me.CS_PNL_Spindle.ResumeLayout(False)
        Me.CS_PNL_Inputs.ResumeLayout(False)
        Me.CS_PNL_Outputs_A.ResumeLayout(False)
        Me.CS_PNL_Outputs_I.ResumeLayout(False)
        CType(Me.CS_BTN_O_Picture, System.ComponentModel.ISupportInitialize).EndInit()
        CType(Me.CS_SLD_Joy_Z, System.ComponentModel.ISupportInitialize).EndInit()
        CType(Me.CS_SLD_Joy_Y, System.ComponentModel.ISupportInitialize).EndInit()
        CType(Me.CS_SLD_Joy_X, System.ComponentModel.ISupportInitialize).EndInit()
        CType(Me.CS_SLD_Poti_S, System.ComponentModel.ISupportInitialize).EndInit()
        CType(Me.CS_SLD_Poti_F, System.ComponentModel.ISupportInitialize).EndInit()
        CType(Me.CS_BTN_Joy_Calib, System.ComponentModel.ISupportInitialize).EndInit()
        CType(Me.CS_BTN_Poti_Calib, System.ComponentModel.ISupportInitialize).EndInit()
        CType(Me.CS_BTN_Parkpos, System.ComponentModel.ISupportInitialize).EndInit()
        Me.CS_PNL_Controls.ResumeLayout(False)
        Me.CS_PNL_Gamepad.ResumeLayout(False)
        Me.CS_PNL_Softlimits.ResumeLayout(False)
        Me.CS_PNL_Makros_A.ResumeLayout(False)
        Me.CS_PNL_Makros_I.ResumeLayout(False)
        CType(Me.CS_BTN_M_Picture, System.ComponentModel.ISupportInitialize).EndInit()
        Me.CS_PNL_TC.ResumeLayout(False)
        CType(Me.CS_BTN_ATC_Pos, System.ComponentModel.ISupportInitialize).EndInit()
        CType(Me.CS_BTN_TC_Pos, System.ComponentModel.ISupportInitialize).EndInit()
        Me.CS_PNL_TLS.ResumeLayout(False)
        CType(Me.CS_BTN_TLS_Pos, System.ComponentModel.ISupportInitialize).EndInit()
        Me.CS_PNL_Misc.ResumeLayout(False)
        Me.GePanel.ResumeLayout(False)
        CType(Me.CS_BTN_HW_Prog, System.ComponentModel.ISupportInitialize).EndInit()
        CType(Me.CS_BTN_Prog, System.ComponentModel.ISupportInitialize).EndInit()
        CType(Me.CS_BTN_Save, System.ComponentModel.ISupportInitialize).EndInit()
        CType(Me.CS_BTN_Open, System.ComponentModel.ISupportInitialize).EndInit()
        CType(Me.CS_BTN_Restore, System.ComponentModel.ISupportInitialize).EndInit()
        Me.LptPanel.ResumeLayout(False)
        Me.CS_PNL_Tastblock.ResumeLayout(False)
        Me.CS_PNL_Keys.ResumeLayout(False)
        CType(Me.CS_BTN_KEY_STD_NEW, System.ComponentModel.ISupportInitialize).EndInit()
        CType(Me.CS_BTN_KEY_STD_OLD, System.ComponentModel.ISupportInitialize).EndInit()
        CType(Me.CS_pic_Key_D_NW, System.ComponentModel.ISupportInitialize).EndInit()
        CType(Me.CS_pic_Key_D_SW, System.ComponentModel.ISupportInitialize).EndInit()
        CType(Me.CS_pic_Key_D_S, System.ComponentModel.ISupportInitialize).EndInit()
        CType(Me.CS_pic_Key_D_W, System.ComponentModel.ISupportInitialize).EndInit()
        CType(Me.CS_pic_Key_D_UP, System.ComponentModel.ISupportInitialize).EndInit()
        CType(Me.CS_pic_Key_D_DN, System.ComponentModel.ISupportInitialize).EndInit()
        CType(Me.CS_pic_Key_D_E, System.ComponentModel.ISupportInitialize).EndInit()
        CType(Me.CS_pic_Key_D_SE, System.ComponentModel.ISupportInitialize).EndInit()
        CType(Me.CS_pic_Key_D_NE, System.ComponentModel.ISupportInitialize).EndInit()
        CType(Me.CS_pic_Key_D_N, System.ComponentModel.ISupportInitialize).EndInit()
        Me.CS_PNL_Webcam.ResumeLayout(False)
        CType(Me.CS_BTN_WC_Path, System.ComponentModel.ISupportInitialize).EndInit()
        Me.CS_PNL_Sensors.ResumeLayout(False)
        Me.CS_PNL_Sensor.ResumeLayout(False)
        Me.CS_PNL_MMS1.ResumeLayout(False)
        Me.CS_PNL_MMS2.ResumeLayout(False)
        CType(Me.CS_BTN_MMS_Picture, System.ComponentModel.ISupportInitialize).EndInit()
        Me.ResumeLayout(False)

    End Sub

End Class
End Namespace
