Partial Class Form3
    Inherits System.Windows.Forms.Form

#Region " Windows Form Designer generated code "

    <System.Diagnostics.DebuggerStepThrough()> Private Sub InitializeComponentPart6()
        Dim resources As System.ComponentModel.ComponentResourceManager = New System.ComponentModel.ComponentResourceManager(GetType(Form3))
        '
        'Button45
        '
        Me.Button45.Font = New System.Drawing.Font("Microsoft Sans Serif", 8.25!, System.Drawing.FontStyle.Regular, System.Drawing.GraphicsUnit.Point, CType(0, Byte))
        Me.Button45.Location = New System.Drawing.Point(678, 3)
        Me.Button45.Name = "Button45"
        Me.Button45.Size = New System.Drawing.Size(16, 20)
        Me.Button45.TabIndex = 187
        Me.Button45.TabStop = False
        Me.Button45.Text = "?"
        Me.Button45.UseVisualStyleBackColor = False
        '
        'Label140
        '
        Me.Label140.AutoSize = True
        Me.Label140.Location = New System.Drawing.Point(144, 95)
        Me.Label140.Name = "Label140"
        Me.Label140.Size = New System.Drawing.Size(174, 13)
        Me.Label140.TabIndex = 186
        Me.Label140.Text = "Adjust Animation Speed (Fast-Slow)"
        '
        'abar
        '
        Me.abar.Location = New System.Drawing.Point(321, 82)
        Me.abar.Maximum = 50
        Me.abar.Name = "abar"
        Me.abar.RightToLeft = System.Windows.Forms.RightToLeft.No
        Me.abar.Size = New System.Drawing.Size(286, 45)
        Me.abar.TabIndex = 185
        Me.abar.TabStop = False
        Me.abar.TickFrequency = 2
        Me.abar.TickStyle = System.Windows.Forms.TickStyle.Both
        Me.abar.Value = 5
        '
        'Label139
        '
        Me.Label139.AutoSize = True
        Me.Label139.Location = New System.Drawing.Point(166, 42)
        Me.Label139.Name = "Label139"
        Me.Label139.Size = New System.Drawing.Size(149, 13)
        Me.Label139.TabIndex = 184
        Me.Label139.Text = "Adjust Zoom Level (Low-High)"
        '
        'zbar
        '
        Me.zbar.Location = New System.Drawing.Point(321, 29)
        Me.zbar.Maximum = 30
        Me.zbar.Minimum = 1
        Me.zbar.Name = "zbar"
        Me.zbar.RightToLeft = System.Windows.Forms.RightToLeft.Yes
        Me.zbar.RightToLeftLayout = True
        Me.zbar.Size = New System.Drawing.Size(286, 45)
        Me.zbar.TabIndex = 183
        Me.zbar.TabStop = False
        Me.zbar.TickStyle = System.Windows.Forms.TickStyle.Both
        Me.zbar.Value = 5
        '
        'Label138
        '
        Me.Label138.AutoSize = True
        Me.Label138.BackColor = System.Drawing.Color.Transparent
        Me.Label138.Font = New System.Drawing.Font("Microsoft Sans Serif", 9.75!, System.Drawing.FontStyle.Regular, System.Drawing.GraphicsUnit.Point, CType(0, Byte))
        Me.Label138.ForeColor = System.Drawing.Color.Green
        Me.Label138.Location = New System.Drawing.Point(5, 10)
        Me.Label138.Name = "Label138"
        Me.Label138.Size = New System.Drawing.Size(129, 16)
        Me.Label138.TabIndex = 182
        Me.Label138.Text = "Zoom/Time Settings"
        '
        'Panel3
        '
        Me.Panel3.BackColor = System.Drawing.Color.FromArgb(CType(CType(192, Byte), Integer), CType(CType(255, Byte), Integer), CType(CType(192, Byte), Integer))
        Me.Panel3.BorderStyle = System.Windows.Forms.BorderStyle.FixedSingle
        Me.Panel3.Controls.Add(Me.Button46)
        Me.Panel3.Controls.Add(Me.mt_dxf)
        Me.Panel3.Controls.Add(Me.zt_dxf)
        Me.Panel3.Controls.Add(Me.Label135)
        Me.Panel3.Location = New System.Drawing.Point(8, 20)
        Me.Panel3.Name = "Panel3"
        Me.Panel3.Size = New System.Drawing.Size(699, 106)
        Me.Panel3.TabIndex = 2
        '
        'Button46
        '
        Me.Button46.BackColor = System.Drawing.SystemColors.Info
        Me.Button46.Font = New System.Drawing.Font("Microsoft Sans Serif", 8.25!, System.Drawing.FontStyle.Regular, System.Drawing.GraphicsUnit.Point, CType(0, Byte))
        Me.Button46.Location = New System.Drawing.Point(678, 3)
        Me.Button46.Name = "Button46"
        Me.Button46.Size = New System.Drawing.Size(16, 20)
        Me.Button46.TabIndex = 198
        Me.Button46.TabStop = False
        Me.Button46.Text = "?"
        Me.Button46.UseVisualStyleBackColor = False
        '
        'mt_dxf
        '
        Me.mt_dxf.Location = New System.Drawing.Point(207, 34)
        Me.mt_dxf.Name = "mt_dxf"
        Me.mt_dxf.Size = New System.Drawing.Size(365, 21)
        Me.mt_dxf.TabIndex = 197
        Me.mt_dxf.Text = " Automatically Match DXF Tag Selector to Current Plot Selection"
        '
        'zt_dxf
        '
        Me.zt_dxf.Location = New System.Drawing.Point(207, 61)
        Me.zt_dxf.Name = "zt_dxf"
        Me.zt_dxf.Size = New System.Drawing.Size(375, 21)
        Me.zt_dxf.TabIndex = 196
        Me.zt_dxf.Text = " Automatically Zoom to Next DXF Tag after each Plot"
        '
        'Label135
        '
        Me.Label135.AutoSize = True
        Me.Label135.BackColor = System.Drawing.Color.Transparent
        Me.Label135.Font = New System.Drawing.Font("Microsoft Sans Serif", 9.75!, System.Drawing.FontStyle.Regular, System.Drawing.GraphicsUnit.Point, CType(0, Byte))
        Me.Label135.ForeColor = System.Drawing.Color.Green
        Me.Label135.Location = New System.Drawing.Point(5, 10)
        Me.Label135.Name = "Label135"
        Me.Label135.Size = New System.Drawing.Size(113, 16)
        Me.Label135.TabIndex = 182
        Me.Label135.Text = "DXF Tag Settings"
        '
        'ToolTip1
        '
        Me.ToolTip1.AutoPopDelay = 5000
        Me.ToolTip1.InitialDelay = 400
        Me.ToolTip1.ReshowDelay = 100
        '
        'Button5
        '
        Me.Button5.Location = New System.Drawing.Point(8, 485)
        Me.Button5.Name = "Button5"
        Me.Button5.Size = New System.Drawing.Size(84, 28)
        Me.Button5.TabIndex = 10
        Me.Button5.TabStop = False
        Me.Button5.Text = "Cancel"
        '
        'Button30
        '
        Me.Button30.BackColor = System.Drawing.SystemColors.Info
        Me.Button30.Font = New System.Drawing.Font("Microsoft Sans Serif", 8.25!, System.Drawing.FontStyle.Regular, System.Drawing.GraphicsUnit.Point, CType(0, Byte))
        Me.Button30.Location = New System.Drawing.Point(244, 148)
        Me.Button30.Name = "Button30"
        Me.Button30.Size = New System.Drawing.Size(16, 20)
        Me.Button30.TabIndex = 47
        Me.Button30.TabStop = False
        Me.Button30.Text = "?"
        Me.Button30.UseVisualStyleBackColor = False
        '
        'Label80
        '
        Me.Label80.AutoSize = True
        Me.Label80.Location = New System.Drawing.Point(136, 112)
        Me.Label80.Name = "Label80"
        Me.Label80.Size = New System.Drawing.Size(45, 13)
        Me.Label80.TabIndex = 40
        Me.Label80.Text = "Line 10:"
        '
        'Label79
        '
        Me.Label79.AutoSize = True
        Me.Label79.Location = New System.Drawing.Point(136, 88)
        Me.Label79.Name = "Label79"
        Me.Label79.Size = New System.Drawing.Size(39, 13)
        Me.Label79.TabIndex = 38
        Me.Label79.Text = "Line 9:"
        '
        'Label56
        '
        Me.Label56.AutoSize = True
        Me.Label56.Location = New System.Drawing.Point(4, 116)
        Me.Label56.Name = "Label56"
        Me.Label56.Size = New System.Drawing.Size(39, 13)
        Me.Label56.TabIndex = 25
        Me.Label56.Text = "Line 5:"
        '
        'Label55
        '
        Me.Label55.AutoSize = True
        Me.Label55.Location = New System.Drawing.Point(4, 92)
        Me.Label55.Name = "Label55"
        Me.Label55.Size = New System.Drawing.Size(39, 13)
        Me.Label55.TabIndex = 23
        Me.Label55.Text = "Line 4:"
        '
        'Label54
        '
        Me.Label54.AutoSize = True
        Me.Label54.Location = New System.Drawing.Point(4, 68)
        Me.Label54.Name = "Label54"
        Me.Label54.Size = New System.Drawing.Size(39, 13)
        Me.Label54.TabIndex = 21
        Me.Label54.Text = "Line 3:"
        '
        'Label53
        '
        Me.Label53.AutoSize = True
        Me.Label53.Location = New System.Drawing.Point(4, 44)
        Me.Label53.Name = "Label53"
        Me.Label53.Size = New System.Drawing.Size(39, 13)
        Me.Label53.TabIndex = 19
        Me.Label53.Text = "Line 2:"
        '
        'Label52
        '
        Me.Label52.AutoSize = True
        Me.Label52.Location = New System.Drawing.Point(4, 20)
        Me.Label52.Name = "Label52"
        Me.Label52.Size = New System.Drawing.Size(39, 13)
        Me.Label52.TabIndex = 17
        Me.Label52.Text = "Line 1:"
        '
        'Label66
        '
        Me.Label66.AutoSize = True
        Me.Label66.Location = New System.Drawing.Point(136, 64)
        Me.Label66.Name = "Label66"
        Me.Label66.Size = New System.Drawing.Size(39, 13)
        Me.Label66.TabIndex = 36
        Me.Label66.Text = "Line 8:"
        '
        'Label67
        '
        Me.Label67.AutoSize = True
        Me.Label67.Location = New System.Drawing.Point(136, 40)
        Me.Label67.Name = "Label67"
        Me.Label67.Size = New System.Drawing.Size(39, 13)
        Me.Label67.TabIndex = 29
        Me.Label67.Text = "Line 7:"
        '
        'Label68
        '
        Me.Label68.AutoSize = True
        Me.Label68.Location = New System.Drawing.Point(136, 16)
        Me.Label68.Name = "Label68"
        Me.Label68.Size = New System.Drawing.Size(39, 13)
        Me.Label68.TabIndex = 27
        Me.Label68.Text = "Line 6:"
        '
        'Button29
        '
        Me.Button29.BackColor = System.Drawing.SystemColors.Info
        Me.Button29.Font = New System.Drawing.Font("Microsoft Sans Serif", 8.25!, System.Drawing.FontStyle.Regular, System.Drawing.GraphicsUnit.Point, CType(0, Byte))
        Me.Button29.Location = New System.Drawing.Point(240, 4)
        Me.Button29.Name = "Button29"
        Me.Button29.Size = New System.Drawing.Size(16, 20)
        Me.Button29.TabIndex = 46
        Me.Button29.TabStop = False
        Me.Button29.Text = "?"
        Me.Button29.UseVisualStyleBackColor = False
        '
        'Button37
        '
        Me.Button37.Location = New System.Drawing.Point(194, 485)
        Me.Button37.Name = "Button37"
        Me.Button37.Size = New System.Drawing.Size(133, 25)
        Me.Button37.TabIndex = 0
        Me.Button37.Text = "Load Settings File ..."
        Me.Button37.UseVisualStyleBackColor = True
        '
        'Button38
        '
        Me.Button38.Location = New System.Drawing.Point(351, 485)
        Me.Button38.Name = "Button38"
        Me.Button38.Size = New System.Drawing.Size(133, 25)
        Me.Button38.TabIndex = 11
        Me.Button38.Text = "Save Settings File as ..."
        Me.Button38.UseVisualStyleBackColor = True
        '
        'ofd2
        '
        Me.ofd2.FileName = "OpenFileDialog1"
        '
        'Label124
        '
        Me.Label124.AutoSize = True
        Me.Label124.Location = New System.Drawing.Point(5, 10)
        Me.Label124.Name = "Label124"
        Me.Label124.Size = New System.Drawing.Size(295, 13)
        Me.Label124.TabIndex = 1
        Me.Label124.Text = "Auto-Calculate Ultimate Height Using  'Ult-Hgt-Disp'  Column?"
        '
        'Button9
        '
        Me.Button9.BackColor = System.Drawing.SystemColors.Info
        Me.Button9.Font = New System.Drawing.Font("Microsoft Sans Serif", 8.25!, System.Drawing.FontStyle.Regular, System.Drawing.GraphicsUnit.Point, CType(0, Byte))
        Me.Button9.Location = New System.Drawing.Point(199, 164)
        Me.Button9.Name = "Button9"
        Me.Button9.Size = New System.Drawing.Size(16, 19)
        Me.Button9.TabIndex = 102
        Me.Button9.TabStop = False
        Me.Button9.Text = "?"
        Me.Button9.UseVisualStyleBackColor = False
        '
        'Form3
        '
        Me.AutoScaleBaseSize = New System.Drawing.Size(5, 13)
        Me.ClientSize = New System.Drawing.Size(729, 518)
        Me.Controls.Add(Me.Button38)
        Me.Controls.Add(Me.Button37)
        Me.Controls.Add(Me.Button5)
        Me.Controls.Add(Me.tc1)
        Me.Controls.Add(Me.asbut)
        Me.FormBorderStyle = System.Windows.Forms.FormBorderStyle.FixedDialog
        Me.Icon = CType(resources.GetObject("$this.Icon"), System.Drawing.Icon)
        Me.MaximizeBox = False
        Me.MinimizeBox = False
        Me.Name = "Form3"
        Me.StartPosition = System.Windows.Forms.FormStartPosition.CenterScreen
        Me.Text = "ArborCAD       Plot Settings"
        Me.tc1.ResumeLayout(False)
        Me.TabPage1.ResumeLayout(False)
        Me.TabPage1.PerformLayout()
        CType(Me.sb, System.ComponentModel.ISupportInitialize).EndInit()
        Me.tabby.ResumeLayout(False)
        Me.TabPage11.ResumeLayout(False)
        Me.waggy.ResumeLayout(False)
        Me.main_tb.ResumeLayout(False)
        Me.Panel16.ResumeLayout(False)
        Me.Panel16.PerformLayout()
        Me.mult_tb.ResumeLayout(False)
        Me.Panel13.ResumeLayout(False)
        Me.Panel13.PerformLayout()
        CType(Me.gsizer_txt, System.ComponentModel.ISupportInitialize).EndInit()
        CType(Me.tree_blw, System.ComponentModel.ISupportInitialize).EndInit()
        Me.size_tab.ResumeLayout(False)
        Me.Panel63.ResumeLayout(False)
        Me.Panel63.PerformLayout()
        CType(Me.sizer_rr, System.ComponentModel.ISupportInitialize).EndInit()
        Me.Panel54.ResumeLayout(False)
        Me.Panel54.PerformLayout()
        CType(Me.sizer_slw, System.ComponentModel.ISupportInitialize).EndInit()
        CType(Me.sizer_dub, System.ComponentModel.ISupportInitialize).EndInit()
        CType(Me.sizer_squ, System.ComponentModel.ISupportInitialize).EndInit()
        CType(Me.sizer_rect, System.ComponentModel.ISupportInitialize).EndInit()
        CType(Me.sizer_tri, System.ComponentModel.ISupportInitialize).EndInit()
        CType(Me.sizer_cat, System.ComponentModel.ISupportInitialize).EndInit()
        Me.txt_tb.ResumeLayout(False)
        Me.Panel55.ResumeLayout(False)
        Me.Panel55.PerformLayout()
        CType(Me.sizer_text, System.ComponentModel.ISupportInitialize).EndInit()
        CType(Me.sizer_offset, System.ComponentModel.ISupportInitialize).EndInit()
        Me.Panel49.ResumeLayout(False)
        Me.Panel49.PerformLayout()
        Me.can_tb.ResumeLayout(False)
        Me.Panel18.ResumeLayout(False)
        Me.Panel18.PerformLayout()
        CType(Me.dclw_val, System.ComponentModel.ISupportInitialize).EndInit()
        CType(Me.udclw_val, System.ComponentModel.ISupportInitialize).EndInit()
        Me.Panel17.ResumeLayout(False)
        Me.Panel17.PerformLayout()
        Me.Panel2.ResumeLayout(False)
        Me.Panel6.ResumeLayout(False)
        Me.Panel5.ResumeLayout(False)
        Me.Panel5.PerformLayout()
        Me.rpa_tb.ResumeLayout(False)
        Me.Panel56.ResumeLayout(False)
        Me.Panel56.PerformLayout()
        CType(Me.dflw_val, System.ComponentModel.ISupportInitialize).EndInit()
        Me.Panel53.ResumeLayout(False)
        Me.Panel53.PerformLayout()
        Me.Panel15.ResumeLayout(False)
        Me.Panel15.PerformLayout()
        CType(Me.nperim_box, System.ComponentModel.ISupportInitialize).EndInit()
        Me.Panel14.ResumeLayout(False)
        Me.Panel14.PerformLayout()
        CType(Me.nsides_box, System.ComponentModel.ISupportInitialize).EndInit()
        Me.Panel43.ResumeLayout(False)
        Me.Panel43.PerformLayout()
        Me.Panel51.ResumeLayout(False)
        Me.Panel51.PerformLayout()
        CType(Me.freq_box, System.ComponentModel.ISupportInitialize).EndInit()
        Me.shad_tb.ResumeLayout(False)
        Me.Panel44.ResumeLayout(False)
        Me.Panel44.PerformLayout()
        CType(Me.udslw_val, System.ComponentModel.ISupportInitialize).EndInit()
        CType(Me.dslw_val, System.ComponentModel.ISupportInitialize).EndInit()
        Me.type_tab.ResumeLayout(False)
        Me.Panel48.ResumeLayout(False)
        Me.Panel48.PerformLayout()
        Me.Panel45.ResumeLayout(False)
        Me.Panel45.PerformLayout()
        CType(Me.stump_gth, System.ComponentModel.ISupportInitialize).EndInit()
        CType(Me.stump_to, System.ComponentModel.ISupportInitialize).EndInit()
        CType(Me.stump_th, System.ComponentModel.ISupportInitialize).EndInit()
        Me.Panel47.ResumeLayout(False)
        Me.Panel47.PerformLayout()
        CType(Me.stump_osz, System.ComponentModel.ISupportInitialize).EndInit()
        Me.Panel46.ResumeLayout(False)
        Me.Panel46.PerformLayout()
        CType(Me.stump_blw, System.ComponentModel.ISupportInitialize).EndInit()
        Me.Panel37.ResumeLayout(False)
        Me.Panel37.PerformLayout()
        Me.TabPage6.ResumeLayout(False)
        Me.Panel39.ResumeLayout(False)
        Me.Panel39.PerformLayout()
        Me.TabPage8.ResumeLayout(False)
        Me.GroupBox14.ResumeLayout(False)
        Me.GroupBox14.PerformLayout()
        Me.Panel50.ResumeLayout(False)
        Me.Panel50.PerformLayout()
        Me.GroupBox16.ResumeLayout(False)
        Me.GroupBox16.PerformLayout()
        Me.TabPage4.ResumeLayout(False)
        Me.Panel38.ResumeLayout(False)
        Me.Panel38.PerformLayout()
        Me.Panel31.ResumeLayout(False)
        Me.Panel30.ResumeLayout(False)
        Me.Panel30.PerformLayout()
        Me.Panel21.ResumeLayout(False)
        Me.Panel21.PerformLayout()
        Me.Panel20.ResumeLayout(False)
        Me.Panel20.PerformLayout()
        Me.Panel19.ResumeLayout(False)
        Me.Panel29.ResumeLayout(False)
        Me.Panel29.PerformLayout()
        Me.Panel25.ResumeLayout(False)
        Me.Panel25.PerformLayout()
        Me.Panel28.ResumeLayout(False)
        Me.Panel28.PerformLayout()
        Me.Panel27.ResumeLayout(False)
        Me.Panel27.PerformLayout()
        Me.Panel26.ResumeLayout(False)
        Me.Panel26.PerformLayout()
        Me.Panel24.ResumeLayout(False)
        Me.Panel24.PerformLayout()
        Me.Panel23.ResumeLayout(False)
        Me.Panel23.PerformLayout()
        Me.Panel22.ResumeLayout(False)
        Me.Panel22.PerformLayout()
        Me.Panel1.ResumeLayout(False)
        Me.Panel1.PerformLayout()
        Me.TabPage9.ResumeLayout(False)
        Me.Panel36.ResumeLayout(False)
        Me.Panel36.PerformLayout()
        Me.Panel34.ResumeLayout(False)
        Me.Panel34.PerformLayout()
        Me.agb.ResumeLayout(False)
        Me.agb.PerformLayout()
        Me.Panel35.ResumeLayout(False)
        Me.Panel35.PerformLayout()
        Me.TabPage2.ResumeLayout(False)
        Me.GroupBox17.ResumeLayout(False)
        Me.rr_pan.ResumeLayout(False)
        Me.Panel12.ResumeLayout(False)
        Me.Panel12.PerformLayout()
        Me.Panel11.ResumeLayout(False)
        Me.Panel11.PerformLayout()
        Me.Panel8.ResumeLayout(False)
        Me.Panel8.PerformLayout()
        Me.Panel9.ResumeLayout(False)
        Me.Panel9.PerformLayout()
        Me.Panel10.ResumeLayout(False)
        Me.Panel10.PerformLayout()
        Me.Panel7.ResumeLayout(False)
        Me.TabPage3.ResumeLayout(False)
        Me.Panel61.ResumeLayout(False)
        Me.Panel61.PerformLayout()
        Me.TabPage12.ResumeLayout(False)
        Me.Panel52.ResumeLayout(False)
        Me.Panel52.PerformLayout()
        CType(Me.abar, System.ComponentModel.ISupportInitialize).EndInit()
        CType(Me.zbar, System.ComponentModel.ISupportInitialize).EndInit()
        Me.Panel3.ResumeLayout(False)
        Me.Panel3.PerformLayout()
        Me.ResumeLayout(False)

    End Sub

#End Region

End Class
