Namespace Calleza
Partial Class mw
    Inherits System.Windows.Forms.Form

    'Hinweis: Die folgende Prozedur ist für den Windows Form-Designer erforderlich.
    'Das Bearbeiten ist mit dem Windows Form-Designer möglich.  
    'Das Bearbeiten mit dem Code-Editor ist nicht möglich.
    <System.Diagnostics.DebuggerStepThrough()>
    Private Sub InitializeComponentPart5()
        Dim resources As System.ComponentModel.ComponentResourceManager = New System.ComponentModel.ComponentResourceManager(GetType(mw))
        Me.MW_BTN_PS_Intersection.Name = "MW_BTN_PS_Intersection"
        Me.MW_BTN_PS_Intersection.Size = New System.Drawing.Size(60, 60)
        Me.MW_BTN_PS_Intersection.ST = "MW_BTN_PS_Intersection"
        Me.MW_BTN_PS_Intersection.SZ = New System.Drawing.Size(60, 60)
        Me.MW_BTN_PS_Intersection.TabIndex = 0
        Me.MW_BTN_PS_Intersection.TabStop = False
        Me.MW_BTN_PS_Intersection.Tag = ""
        Me.MW_BTN_PS_Intersection.Visible = False
        '
        'MW_BTN_PS_Center
        '
        Me.MW_BTN_PS_Center._Pic = "img_punkt_kreismitte"
        Me.MW_BTN_PS_Center.Align = Alignment2.Center2
        Me.MW_BTN_PS_Center.BackColor = System.Drawing.Color.LightGray
        Me.MW_BTN_PS_Center.CT = "Center"
        Me.MW_BTN_PS_Center.Font = New System.Drawing.Font("Segoe UI", 12.0!, System.Drawing.FontStyle.Regular, System.Drawing.GraphicsUnit.Pixel)
        Me.MW_BTN_PS_Center.Location = New System.Drawing.Point(160, 340)
        Me.MW_BTN_PS_Center.LYO = "GRP=LO"
        Me.MW_BTN_PS_Center.Name = "MW_BTN_PS_Center"
        Me.MW_BTN_PS_Center.Size = New System.Drawing.Size(60, 60)
        Me.MW_BTN_PS_Center.ST = "MW_BTN_PS_Center"
        Me.MW_BTN_PS_Center.SZ = New System.Drawing.Size(60, 60)
        Me.MW_BTN_PS_Center.TabIndex = 0
        Me.MW_BTN_PS_Center.TabStop = False
        Me.MW_BTN_PS_Center.Tag = ""
        Me.MW_BTN_PS_Center.Visible = False
        '
        'MW_BTN_AM_T_Move
        '
        Me.MW_BTN_AM_T_Move._Pic = "Verschieben"
        Me.MW_BTN_AM_T_Move.Align = Alignment2.BC
        Me.MW_BTN_AM_T_Move.BackColor = System.Drawing.Color.LightGray
        Me.MW_BTN_AM_T_Move.CT = "T_Move"
        Me.MW_BTN_AM_T_Move.Font = New System.Drawing.Font("Segoe UI", 12.0!, System.Drawing.FontStyle.Regular, System.Drawing.GraphicsUnit.Pixel)
        Me.MW_BTN_AM_T_Move.Location = New System.Drawing.Point(80, 100)
        Me.MW_BTN_AM_T_Move.LYO = "GRP=LO"
        Me.MW_BTN_AM_T_Move.Name = "MW_BTN_AM_T_Move"
        Me.MW_BTN_AM_T_Move.Size = New System.Drawing.Size(80, 60)
        Me.MW_BTN_AM_T_Move.ST = "MW_BTN_AM_T_Move"
        Me.MW_BTN_AM_T_Move.SZ = New System.Drawing.Size(80, 60)
        Me.MW_BTN_AM_T_Move.TabIndex = 0
        Me.MW_BTN_AM_T_Move.TabStop = False
        Me.MW_BTN_AM_T_Move.Tag = ""
        Me.MW_BTN_AM_T_Move.Visible = False
        '
        'MW_BTN_AM_T_Scale
        '
        Me.MW_BTN_AM_T_Scale._Pic = "Scale"
        Me.MW_BTN_AM_T_Scale.Align = Alignment2.BC
        Me.MW_BTN_AM_T_Scale.BackColor = System.Drawing.Color.LightGray
        Me.MW_BTN_AM_T_Scale.CT = "T_Scale"
        Me.MW_BTN_AM_T_Scale.Font = New System.Drawing.Font("Segoe UI", 12.0!, System.Drawing.FontStyle.Regular, System.Drawing.GraphicsUnit.Pixel)
        Me.MW_BTN_AM_T_Scale.Location = New System.Drawing.Point(80, 220)
        Me.MW_BTN_AM_T_Scale.LYO = "GRP=LO"
        Me.MW_BTN_AM_T_Scale.Name = "MW_BTN_AM_T_Scale"
        Me.MW_BTN_AM_T_Scale.Size = New System.Drawing.Size(80, 60)
        Me.MW_BTN_AM_T_Scale.ST = "MW_BTN_AM_T_Scale"
        Me.MW_BTN_AM_T_Scale.SZ = New System.Drawing.Size(80, 60)
        Me.MW_BTN_AM_T_Scale.TabIndex = 0
        Me.MW_BTN_AM_T_Scale.TabStop = False
        Me.MW_BTN_AM_T_Scale.Tag = ""
        Me.MW_BTN_AM_T_Scale.Visible = False
        '
        'MW
        '
        Me.AllowDrop = True
        Me.AutoScaleMode = System.Windows.Forms.AutoScaleMode.None
        Me.BackColor = System.Drawing.Color.White
        Me.ClientSize = New System.Drawing.Size(1124, 842)
        Me.Controls.Add(Me.MW_BTN_SM_FILE)
        Me.Controls.Add(Me.MW_BTN_SM_LAYER)
        Me.Controls.Add(Me.MW_BTN_SM_DRW)
        Me.Controls.Add(Me.MW_BTN_SM_OBJ)
        Me.Controls.Add(Me.MW_LST_Tools)
        Me.Controls.Add(Me.MW_LBL_Parametersatz)
        Me.Controls.Add(Me.MW_LST_Parametersatz)
        Me.Controls.Add(Me.MW_PNL_NP)
        Me.Controls.Add(Me.MW_PNL_SIM)
        Me.Controls.Add(Me.MW_PNL_Text)
        Me.Controls.Add(Me.MW_PNL_Text_Btns)
        Me.Controls.Add(Me.MW_PNL_LU1)
        Me.Controls.Add(Me.MW_PNL_LU)
        Me.Controls.Add(Me.MW_PNL_Stamp)
        Me.Controls.Add(Me.MW_PNL_Tile)
        Me.Controls.Add(Me.MW_PNL_Scale)
        Me.Controls.Add(Me.MW_BTN_AM_Drill)
        Me.Controls.Add(Me.MW_BTN_AM_Thread)
        Me.Controls.Add(Me.MW_BTN_T_Tile_XY)
        Me.Controls.Add(Me.MW_BTN_AM_Grp_T_Selektieren)
        Me.Controls.Add(Me.MW_BTN_AM_Circular_Pocket)
        Me.Controls.Add(Me.MW_BTN_AM_Carve)
        Me.Controls.Add(Me.MW_BTN_AM_Grp_Drill)
        Me.Controls.Add(Me.MW_PNL_Move)
        Me.Controls.Add(Me.MW_BTN_T_Tile_R)
        Me.Controls.Add(Me.MW_BTN_Preview)
        Me.Controls.Add(Me.MW_BTN_AM_Zero)
        Me.Controls.Add(Me.MW_PNL_Objekteigenschaften)
        Me.Controls.Add(Me.MW_BTN_AM_Text)
        Me.Controls.Add(Me.MW_PNL_OP_Btns)
        Me.Controls.Add(Me.MW_BTN_AM_Hole)
        Me.Controls.Add(Me.MW_BTN_AM_Engraving)
        Me.Controls.Add(Me.MW_BTN_AM_Part)
        Me.Controls.Add(Me.MW_BTN_AM_STL_Select)
        Me.Controls.Add(Me.MW_BTN_AM_STL_Deselect)
        Me.Controls.Add(Me.MW_BTN_STL_OK)
        Me.Controls.Add(Me.MW_BTN_AM_Thread_OL)
        Me.Controls.Add(Me.MW_BTN_AM_Thread_IL)
        Me.Controls.Add(Me.MW_BTN_AM_Thread_OR)
        Me.Controls.Add(Me.MW_BTN_AM_Thread_IR)
        Me.Controls.Add(Me.MW_BTN_AM_T_Ref)
        Me.Controls.Add(Me.MW_Menu)
        Me.Controls.Add(Me.MW_BTN_AM_T_Selektieren)
        Me.Controls.Add(Me.MW_BTN_AM_T_Flip)
        Me.Controls.Add(Me.MW_BTN_AM_T_Stamp)
        Me.Controls.Add(Me.MW_BTN_AM_T_Tile)
        Me.Controls.Add(Me.MW_BTN_GM_Left)
        Me.Controls.Add(Me.MW_BTN_GM_Direct)
        Me.Controls.Add(Me.MW_BTN_GM_Right)
        Me.Controls.Add(Me.MW_BTN_OM_Auto)
        Me.Controls.Add(Me.MW_BTN_OM_Manual)
        Me.Controls.Add(Me.MW_BTN_Complete)
        Me.Controls.Add(Me.MW_BTN_PS_Auto)
        Me.Controls.Add(Me.MW_BTN_PS_Intersection)
        Me.Controls.Add(Me.MW_BTN_PS_Center)
        Me.Controls.Add(Me.MW_BTN_AM_T_Move)
        Me.Controls.Add(Me.MW_BTN_AM_T_Scale)
        Me.Controls.Add(Me.MW_Anzeige)
        Me.Font = New System.Drawing.Font("Arial", 9.0!, System.Drawing.FontStyle.Bold)
        Me.Icon = CType(resources.GetObject("$this.Icon"), System.Drawing.Icon)
        Me.KeyPreview = True
        Me.MainMenuStrip = Me.MW_Menu
        Me.MinimumSize = New System.Drawing.Size(1000, 680)
        Me.Name = "MW"
        Me.StartPosition = System.Windows.Forms.FormStartPosition.Manual
        Me.Text = "Calleza"
        Me.WindowState = System.Windows.Forms.FormWindowState.Maximized
        Me.MW_Menu.ResumeLayout(False)
        Me.MW_Menu.PerformLayout()
        CType(Me.MW_Anzeige, System.ComponentModel.ISupportInitialize).EndInit()
        CType(Me.MW_BTN_SM_FILE, System.ComponentModel.ISupportInitialize).EndInit()
        CType(Me.MW_BTN_SM_LAYER, System.ComponentModel.ISupportInitialize).EndInit()
        CType(Me.MW_BTN_SM_DRW, System.ComponentModel.ISupportInitialize).EndInit()
        CType(Me.MW_BTN_SM_OBJ, System.ComponentModel.ISupportInitialize).EndInit()
        Me.MW_PNL_NP.ResumeLayout(False)
        CType(Me.MW_BTN_NP_Center, System.ComponentModel.ISupportInitialize).EndInit()
        Me.MW_PNL_SIM.ResumeLayout(False)
        CType(Me.MW_BTN_SIM_UP, System.ComponentModel.ISupportInitialize).EndInit()
        CType(Me.MW_BTN_SIM_Play, System.ComponentModel.ISupportInitialize).EndInit()
        CType(Me.MW_BTN_SIM_Faster, System.ComponentModel.ISupportInitialize).EndInit()
        CType(Me.MW_BTN_SIM_Slower, System.ComponentModel.ISupportInitialize).EndInit()
        CType(Me.MW_BTN_SIM_OK, System.ComponentModel.ISupportInitialize).EndInit()
        CType(Me.MW_BTN_SIM_Rotate, System.ComponentModel.ISupportInitialize).EndInit()
        CType(Me.MW_BTN_SIM_R, System.ComponentModel.ISupportInitialize).EndInit()
        CType(Me.MW_BTN_SIM_L, System.ComponentModel.ISupportInitialize).EndInit()
        CType(Me.MW_BTN_SIM_DN, System.ComponentModel.ISupportInitialize).EndInit()
        Me.MW_PNL_Text.ResumeLayout(False)
        Me.MW_PNL_Text_Btns.ResumeLayout(False)
        CType(Me.MW_BTN_Text_Pocket_Outside, System.ComponentModel.ISupportInitialize).EndInit()
        CType(Me.MW_BTN_Text_Carve_Outside, System.ComponentModel.ISupportInitialize).EndInit()
        CType(Me.MW_BTN_Text_Layer, System.ComponentModel.ISupportInitialize).EndInit()
        CType(Me.MW_BTN_Text_Outside, System.ComponentModel.ISupportInitialize).EndInit()
        CType(Me.MW_BTN_Text_Inside, System.ComponentModel.ISupportInitialize).EndInit()
        CType(Me.MW_BTN_Text_Engraving, System.ComponentModel.ISupportInitialize).EndInit()
        CType(Me.MW_BTN_Text_Pocket_Inside, System.ComponentModel.ISupportInitialize).EndInit()
        CType(Me.MW_BTN_Text_OK, System.ComponentModel.ISupportInitialize).EndInit()
        CType(Me.MW_BTN_Text_Left, System.ComponentModel.ISupportInitialize).EndInit()
        CType(Me.MW_BTN_Text_Center, System.ComponentModel.ISupportInitialize).EndInit()
        CType(Me.MW_BTN_Text_Right, System.ComponentModel.ISupportInitialize).EndInit()
        CType(Me.MW_BTN_Text_Justify, System.ComponentModel.ISupportInitialize).EndInit()
        CType(Me.MW_BTN_Text_Carve_Inside, System.ComponentModel.ISupportInitialize).EndInit()
        CType(Me.MW_BTN_Text_Bold, System.ComponentModel.ISupportInitialize).EndInit()
        CType(Me.MW_BTN_Text_Italic, System.ComponentModel.ISupportInitialize).EndInit()
        CType(Me.MW_BTN_Text_Border, System.ComponentModel.ISupportInitialize).EndInit()
        Me.MW_PNL_LU1.ResumeLayout(False)
        CType(Me.MW_Edit_btn_Copy, System.ComponentModel.ISupportInitialize).EndInit()
        CType(Me.MW_Edit_btn_Group, System.ComponentModel.ISupportInitialize).EndInit()
        CType(Me.MW_Edit_btn_Ungroup, System.ComponentModel.ISupportInitialize).EndInit()
        CType(Me.MW_Edit_btn_Delete, System.ComponentModel.ISupportInitialize).EndInit()
        CType(Me.MW_Edit_btn_Paste, System.ComponentModel.ISupportInitialize).EndInit()
        Me.MW_PNL_LU.ResumeLayout(False)
        CType(Me.MW_PIC_Arbeitsbereich, System.ComponentModel.ISupportInitialize).EndInit()
        CType(Me.MW_PIC_Grid, System.ComponentModel.ISupportInitialize).EndInit()
        Me.MW_PNL_Stamp.ResumeLayout(False)
        CType(Me.MW_PIC_T_Stamp_Angle, System.ComponentModel.ISupportInitialize).EndInit()
        Me.MW_PNL_Tile.ResumeLayout(False)
        CType(Me.MW_PIC_T_Tile_R, System.ComponentModel.ISupportInitialize).EndInit()
        CType(Me.MW_PIC_T_Tile_Y, System.ComponentModel.ISupportInitialize).EndInit()
        CType(Me.MW_PIC_T_Tile_X, System.ComponentModel.ISupportInitialize).EndInit()
        CType(Me.MW_BTN_T_Tile_Confirm, System.ComponentModel.ISupportInitialize).EndInit()
        Me.MW_PNL_Scale.ResumeLayout(False)
        CType(Me.MW_BTN_AM_Drill, System.ComponentModel.ISupportInitialize).EndInit()
        CType(Me.MW_BTN_AM_Thread, System.ComponentModel.ISupportInitialize).EndInit()
        CType(Me.MW_BTN_T_Tile_XY, System.ComponentModel.ISupportInitialize).EndInit()
        CType(Me.MW_BTN_AM_Grp_T_Selektieren, System.ComponentModel.ISupportInitialize).EndInit()
        CType(Me.MW_BTN_AM_Circular_Pocket, System.ComponentModel.ISupportInitialize).EndInit()
        CType(Me.MW_BTN_AM_Carve, System.ComponentModel.ISupportInitialize).EndInit()
        CType(Me.MW_BTN_AM_Grp_Drill, System.ComponentModel.ISupportInitialize).EndInit()
        Me.MW_PNL_Move.ResumeLayout(False)
        CType(Me.MW_pic_T_Move_A, System.ComponentModel.ISupportInitialize).EndInit()
        CType(Me.MW_pic_T_Move_Y, System.ComponentModel.ISupportInitialize).EndInit()
        CType(Me.MW_pic_T_Move_X, System.ComponentModel.ISupportInitialize).EndInit()
        CType(Me.MW_BTN_T_Tile_R, System.ComponentModel.ISupportInitialize).EndInit()
        CType(Me.MW_BTN_Preview, System.ComponentModel.ISupportInitialize).EndInit()
        CType(Me.MW_BTN_AM_Zero, System.ComponentModel.ISupportInitialize).EndInit()
        Me.MW_PNL_Objekteigenschaften.ResumeLayout(False)
        CType(Me.MW_BTN_AM_Text, System.ComponentModel.ISupportInitialize).EndInit()
        Me.MW_PNL_OP_Btns.ResumeLayout(False)
        CType(Me.MW_BTN_Tabs, System.ComponentModel.ISupportInitialize).EndInit()
        CType(Me.MW_BTN_Lead_In, System.ComponentModel.ISupportInitialize).EndInit()
        CType(Me.MW_BTN_Start, System.ComponentModel.ISupportInitialize).EndInit()
        CType(Me.MW_BTN_Overcut, System.ComponentModel.ISupportInitialize).EndInit()
        CType(Me.MW_BTN_Island, System.ComponentModel.ISupportInitialize).EndInit()
        CType(Me.MW_BTN_Pocket, System.ComponentModel.ISupportInitialize).EndInit()
        CType(Me.MW_BTN_AM_Hole, System.ComponentModel.ISupportInitialize).EndInit()
        CType(Me.MW_BTN_AM_Engraving, System.ComponentModel.ISupportInitialize).EndInit()
        CType(Me.MW_BTN_AM_Part, System.ComponentModel.ISupportInitialize).EndInit()
        CType(Me.MW_BTN_AM_STL_Select, System.ComponentModel.ISupportInitialize).EndInit()
        CType(Me.MW_BTN_AM_STL_Deselect, System.ComponentModel.ISupportInitialize).EndInit()
        CType(Me.MW_BTN_STL_OK, System.ComponentModel.ISupportInitialize).EndInit()
        CType(Me.MW_BTN_AM_Thread_OL, System.ComponentModel.ISupportInitialize).EndInit()
        CType(Me.MW_BTN_AM_Thread_IL, System.ComponentModel.ISupportInitialize).EndInit()
        CType(Me.MW_BTN_AM_Thread_OR, System.ComponentModel.ISupportInitialize).EndInit()
        CType(Me.MW_BTN_AM_Thread_IR, System.ComponentModel.ISupportInitialize).EndInit()
        CType(Me.MW_BTN_AM_T_Ref, System.ComponentModel.ISupportInitialize).EndInit()
        CType(Me.MW_BTN_AM_T_Selektieren, System.ComponentModel.ISupportInitialize).EndInit()
        CType(Me.MW_BTN_AM_T_Flip, System.ComponentModel.ISupportInitialize).EndInit()
        CType(Me.MW_BTN_AM_T_Stamp, System.ComponentModel.ISupportInitialize).EndInit()
        CType(Me.MW_BTN_AM_T_Tile, System.ComponentModel.ISupportInitialize).EndInit()
        CType(Me.MW_BTN_GM_Left, System.ComponentModel.ISupportInitialize).EndInit()
        CType(Me.MW_BTN_GM_Direct, System.ComponentModel.ISupportInitialize).EndInit()
        CType(Me.MW_BTN_GM_Right, System.ComponentModel.ISupportInitialize).EndInit()
        CType(Me.MW_BTN_OM_Auto, System.ComponentModel.ISupportInitialize).EndInit()
        CType(Me.MW_BTN_OM_Manual, System.ComponentModel.ISupportInitialize).EndInit()
        CType(Me.MW_BTN_Complete, System.ComponentModel.ISupportInitialize).EndInit()
        CType(Me.MW_BTN_PS_Auto, System.ComponentModel.ISupportInitialize).EndInit()
        CType(Me.MW_BTN_PS_Intersection, System.ComponentModel.ISupportInitialize).EndInit()
        CType(Me.MW_BTN_PS_Center, System.ComponentModel.ISupportInitialize).EndInit()
        CType(Me.MW_BTN_AM_T_Move, System.ComponentModel.ISupportInitialize).EndInit()
        CType(Me.MW_BTN_AM_T_Scale, System.ComponentModel.ISupportInitialize).EndInit()
        Me.ResumeLayout(False)
        Me.PerformLayout()

    End Sub

End Class
End Namespace
