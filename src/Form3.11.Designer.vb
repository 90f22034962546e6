Partial Class Form3
    Inherits System.Windows.Forms.Form

    'NOTE: The following procedure is required by the Windows Form Designer
    'It can be modified using the Windows Form Designer.  
    'Do not modify it using the code editor.
    <System.Diagnostics.DebuggerStepThrough()> _
    Private Sub InitializeComponentPart4()
        Me.TabPage4.Controls.Add(Me.Panel30)
        Me.TabPage4.Controls.Add(Me.Panel21)
        Me.TabPage4.Controls.Add(Me.Panel20)
        Me.TabPage4.Controls.Add(Me.Button1)
        Me.TabPage4.Controls.Add(Me.Button7)
        Me.TabPage4.Controls.Add(Me.Panel19)
        Me.TabPage4.Controls.Add(Me.Button6)
        Me.TabPage4.Controls.Add(Me.Button2)
        Me.TabPage4.Location = New System.Drawing.Point(4, 22)
        Me.TabPage4.Name = "TabPage4"
        Me.TabPage4.Size = New System.Drawing.Size(719, 449)
        Me.TabPage4.TabIndex = 3
        Me.TabPage4.Text = "Layers"
        Me.TabPage4.UseVisualStyleBackColor = True
        '
        'Button54
        '
        Me.Button54.Location = New System.Drawing.Point(434, 409)
        Me.Button54.Name = "Button54"
        Me.Button54.Size = New System.Drawing.Size(132, 25)
        Me.Button54.TabIndex = 200
        Me.Button54.Text = "Set Default BS Colours"
        Me.ToolTip1.SetToolTip(Me.Button54, "Set the Start-up Layer Colours")
        '
        'Button39
        '
        Me.Button39.Location = New System.Drawing.Point(434, 356)
        Me.Button39.Name = "Button39"
        Me.Button39.Size = New System.Drawing.Size(279, 22)
        Me.Button39.TabIndex = 199
        Me.Button39.Text = "Save Layer Description Text to Clipboard"
        Me.Button39.UseVisualStyleBackColor = True
        '
        'Panel38
        '
        Me.Panel38.BackColor = System.Drawing.Color.FromArgb(CType(CType(255, Byte), Integer), CType(CType(255, Byte), Integer), CType(CType(192, Byte), Integer))
        Me.Panel38.BorderStyle = System.Windows.Forms.BorderStyle.Fixed3D
        Me.Panel38.Controls.Add(Me.gen_add_cats_num)
        Me.Panel38.Controls.Add(Me.gen_add_cats)
        Me.Panel38.Location = New System.Drawing.Point(432, 286)
        Me.Panel38.Name = "Panel38"
        Me.Panel38.Size = New System.Drawing.Size(284, 64)
        Me.Panel38.TabIndex = 198
        '
        'gen_add_cats_num
        '
        Me.gen_add_cats_num.AutoSize = True
        Me.gen_add_cats_num.BackColor = System.Drawing.Color.Transparent
        Me.gen_add_cats_num.Font = New System.Drawing.Font("Microsoft Sans Serif", 8.25!, System.Drawing.FontStyle.Regular, System.Drawing.GraphicsUnit.Point, CType(0, Byte))
        Me.gen_add_cats_num.Location = New System.Drawing.Point(21, 34)
        Me.gen_add_cats_num.Name = "gen_add_cats_num"
        Me.gen_add_cats_num.Size = New System.Drawing.Size(254, 17)
        Me.gen_add_cats_num.TabIndex = 196
        Me.gen_add_cats_num.Text = "Use Principle Category letters with Added Layers"
        Me.gen_add_cats_num.UseVisualStyleBackColor = False
        '
        'gen_add_cats
        '
        Me.gen_add_cats.AutoSize = True
        Me.gen_add_cats.BackColor = System.Drawing.Color.Transparent
        Me.gen_add_cats.Font = New System.Drawing.Font("Microsoft Sans Serif", 8.25!, System.Drawing.FontStyle.Regular, System.Drawing.GraphicsUnit.Point, CType(0, Byte))
        Me.gen_add_cats.Location = New System.Drawing.Point(4, 12)
        Me.gen_add_cats.Name = "gen_add_cats"
        Me.gen_add_cats.Size = New System.Drawing.Size(263, 17)
        Me.gen_add_cats.TabIndex = 194
        Me.gen_add_cats.Text = "Generate Multiple Layer Names (Using Categories)"
        Me.gen_add_cats.UseVisualStyleBackColor = False
        '
        'Panel31
        '
        Me.Panel31.BackColor = System.Drawing.Color.FromArgb(CType(CType(192, Byte), Integer), CType(CType(192, Byte), Integer), CType(CType(255, Byte), Integer))
        Me.Panel31.BorderStyle = System.Windows.Forms.BorderStyle.Fixed3D
        Me.Panel31.Controls.Add(Me.Button48)
        Me.Panel31.Controls.Add(Me.aiul)
        Me.Panel31.Controls.Add(Me.aildp)
        Me.Panel31.Location = New System.Drawing.Point(432, 226)
        Me.Panel31.Name = "Panel31"
        Me.Panel31.Size = New System.Drawing.Size(284, 54)
        Me.Panel31.TabIndex = 197
        '
        'Button48
        '
        Me.Button48.BackColor = System.Drawing.SystemColors.Info
        Me.Button48.Font = New System.Drawing.Font("Microsoft Sans Serif", 8.25!, System.Drawing.FontStyle.Regular, System.Drawing.GraphicsUnit.Point, CType(0, Byte))
        Me.Button48.Location = New System.Drawing.Point(261, 27)
        Me.Button48.Name = "Button48"
        Me.Button48.Size = New System.Drawing.Size(16, 20)
        Me.Button48.TabIndex = 197
        Me.Button48.TabStop = False
        Me.Button48.Text = "?"
        Me.Button48.UseVisualStyleBackColor = False
        '
        'aiul
        '
        Me.aiul.FlatAppearance.BorderColor = System.Drawing.Color.Blue
        Me.aiul.Location = New System.Drawing.Point(21, 26)
        Me.aiul.Name = "aiul"
        Me.aiul.Size = New System.Drawing.Size(210, 21)
        Me.aiul.TabIndex = 196
        Me.aiul.Text = " But Always Install the User Layers"
        '
        'aildp
        '
        Me.aildp.Location = New System.Drawing.Point(3, 6)
        Me.aildp.Name = "aildp"
        Me.aildp.Size = New System.Drawing.Size(291, 21)
        Me.aildp.TabIndex = 195
        Me.aildp.Text = " Automatically Install USED Layers During Plotting"
        '
        'Panel30
        '
        Me.Panel30.BackColor = System.Drawing.Color.FromArgb(CType(CType(255, Byte), Integer), CType(CType(192, Byte), Integer), CType(CType(128, Byte), Integer))
        Me.Panel30.BorderStyle = System.Windows.Forms.BorderStyle.Fixed3D
        Me.Panel30.Controls.Add(Me.Label99)
        Me.Panel30.Controls.Add(Me.ill_cb)
        Me.Panel30.Location = New System.Drawing.Point(432, 177)
        Me.Panel30.Name = "Panel30"
        Me.Panel30.Size = New System.Drawing.Size(284, 43)
        Me.Panel30.TabIndex = 196
        '
        'Label99
        '
        Me.Label99.AutoSize = True
        Me.Label99.BackColor = System.Drawing.Color.Transparent
        Me.Label99.Font = New System.Drawing.Font("Microsoft Sans Serif", 8.25!, System.Drawing.FontStyle.Regular, System.Drawing.GraphicsUnit.Point, CType(0, Byte))
        Me.Label99.ForeColor = System.Drawing.Color.FromArgb(CType(CType(192, Byte), Integer), CType(CType(64, Byte), Integer), CType(CType(0, Byte), Integer))
        Me.Label99.Location = New System.Drawing.Point(1, 1)
        Me.Label99.Name = "Label99"
        Me.Label99.Size = New System.Drawing.Size(150, 13)
        Me.Label99.TabIndex = 196
        Me.Label99.Text = "Automation Full AutoCAD Only"
        '
        'ill_cb
        '
        Me.ill_cb.Location = New System.Drawing.Point(3, 17)
        Me.ill_cb.Name = "ill_cb"
        Me.ill_cb.Size = New System.Drawing.Size(236, 21)
        Me.ill_cb.TabIndex = 195
        Me.ill_cb.Text = "Install All Layers Automatically at plot start"
        '
        'Panel21
        '
        Me.Panel21.BackColor = System.Drawing.Color.FromArgb(CType(CType(255, Byte), Integer), CType(CType(255, Byte), Integer), CType(CType(192, Byte), Integer))
        Me.Panel21.BorderStyle = System.Windows.Forms.BorderStyle.Fixed3D
        Me.Panel21.Controls.Add(Me.RadioButton1)
        Me.Panel21.Controls.Add(Me.satz)
        Me.Panel21.Controls.Add(Me.satecl)
        Me.Panel21.Location = New System.Drawing.Point(432, 111)
        Me.Panel21.Name = "Panel21"
        Me.Panel21.Size = New System.Drawing.Size(284, 60)
        Me.Panel21.TabIndex = 165
        '
        'RadioButton1
        '
        Me.RadioButton1.AutoSize = True
        Me.RadioButton1.Checked = True
        Me.RadioButton1.Location = New System.Drawing.Point(4, 3)
        Me.RadioButton1.Name = "RadioButton1"
        Me.RadioButton1.Size = New System.Drawing.Size(58, 17)
        Me.RadioButton1.TabIndex = 2
        Me.RadioButton1.TabStop = True
        Me.RadioButton1.Text = "Normal"
        Me.RadioButton1.UseVisualStyleBackColor = True
        '
        'satz
        '
        Me.satz.AutoSize = True
        Me.satz.Location = New System.Drawing.Point(4, 37)
        Me.satz.Name = "satz"
        Me.satz.Size = New System.Drawing.Size(261, 17)
        Me.satz.TabIndex = 1
        Me.satz.Text = "Set All Tree Entities to Category Layer (Cat Colour)"
        Me.satz.UseVisualStyleBackColor = True
        '
        'satecl
        '
        Me.satecl.AutoSize = True
        Me.satecl.Location = New System.Drawing.Point(4, 20)
        Me.satecl.Name = "satecl"
        Me.satecl.Size = New System.Drawing.Size(275, 17)
        Me.satecl.TabIndex = 0
        Me.satecl.Text = "Set All Tree Entities to Category Layer (retain colours)"
        Me.satecl.UseVisualStyleBackColor = True
        '
        'Panel20
        '
        Me.Panel20.BackColor = System.Drawing.Color.FromArgb(CType(CType(192, Byte), Integer), CType(CType(255, Byte), Integer), CType(CType(192, Byte), Integer))
        Me.Panel20.BorderStyle = System.Windows.Forms.BorderStyle.Fixed3D
        Me.Panel20.Controls.Add(Me.sdccc)
        Me.Panel20.Controls.Add(Me.sblcc)
        Me.Panel20.Controls.Add(Me.stx)
        Me.Panel20.Controls.Add(Me.salcc)
        Me.Panel20.Controls.Add(Me.scccc)
        Me.Panel20.Location = New System.Drawing.Point(432, 5)
        Me.Panel20.Name = "Panel20"
        Me.Panel20.Size = New System.Drawing.Size(284, 94)
        Me.Panel20.TabIndex = 164
        '
        'sdccc
        '
        Me.sdccc.AutoSize = True
        Me.sdccc.Location = New System.Drawing.Point(3, 73)
        Me.sdccc.Name = "sdccc"
        Me.sdccc.Size = New System.Drawing.Size(206, 17)
        Me.sdccc.TabIndex = 8
        Me.sdccc.Text = "Set Diameter Circle to Category Colour"
        Me.sdccc.UseVisualStyleBackColor = True
        '
        'sblcc
        '
        Me.sblcc.AutoSize = True
        Me.sblcc.Location = New System.Drawing.Point(3, 55)
        Me.sblcc.Name = "sblcc"
        Me.sblcc.Size = New System.Drawing.Size(203, 17)
        Me.sblcc.TabIndex = 7
        Me.sblcc.Text = "Set Boundary Line to Category Colour"
        Me.sblcc.UseVisualStyleBackColor = True
        '
        'stx
        '
        Me.stx.AutoSize = True
        Me.stx.Location = New System.Drawing.Point(3, 37)
        Me.stx.Name = "stx"
        Me.stx.Size = New System.Drawing.Size(156, 17)
        Me.stx.TabIndex = 6
        Me.stx.Text = "Set Text to Category Colour"
        Me.stx.UseVisualStyleBackColor = True
        '
        'salcc
        '
        Me.salcc.AutoSize = True
        Me.salcc.Location = New System.Drawing.Point(3, 20)
        Me.salcc.Name = "salcc"
        Me.salcc.Size = New System.Drawing.Size(215, 17)
        Me.salcc.TabIndex = 4
        Me.salcc.Text = "Set Axis Lines Colour to Category Colour"
        Me.salcc.UseVisualStyleBackColor = True
        '
        'scccc
        '
        Me.scccc.AutoSize = True
        Me.scccc.Location = New System.Drawing.Point(3, 3)
        Me.scccc.Name = "scccc"
        Me.scccc.Size = New System.Drawing.Size(204, 17)
        Me.scccc.TabIndex = 2
        Me.scccc.Text = "Set Canopy Colour to Category Colour"
        Me.scccc.UseVisualStyleBackColor = True
        '
        'Button1
        '
        Me.Button1.Location = New System.Drawing.Point(510, 379)
        Me.Button1.Name = "Button1"
        Me.Button1.Size = New System.Drawing.Size(79, 24)
        Me.Button1.TabIndex = 160
        Me.Button1.Text = "Colour Info"
        '
        'Button7
        '
        Me.Button7.Location = New System.Drawing.Point(581, 409)
        Me.Button7.Name = "Button7"
        Me.Button7.Size = New System.Drawing.Size(132, 25)
        Me.Button7.TabIndex = 161
        Me.Button7.Text = "Set Default AZ Colours"
        Me.ToolTip1.SetToolTip(Me.Button7, "Set the Start-up Layer Colours")
        '
        'Panel19
        '
        Me.Panel19.AutoScroll = True
        Me.Panel19.BackColor = System.Drawing.Color.FromArgb(CType(CType(224, Byte), Integer), CType(CType(224, Byte), Integer), CType(CType(224, Byte), Integer))
        Me.Panel19.BorderStyle = System.Windows.Forms.BorderStyle.Fixed3D
        Me.Panel19.Controls.Add(Me.Panel29)
        Me.Panel19.Controls.Add(Me.Panel25)
        Me.Panel19.Controls.Add(Me.Panel28)
        Me.Panel19.Controls.Add(Me.Panel27)
        Me.Panel19.Controls.Add(Me.Panel26)
        Me.Panel19.Controls.Add(Me.Panel24)
        Me.Panel19.Controls.Add(Me.Panel23)
        Me.Panel19.Controls.Add(Me.Panel22)
        Me.Panel19.Controls.Add(Me.Panel1)
        Me.Panel19.Dock = System.Windows.Forms.DockStyle.Left
        Me.Panel19.Location = New System.Drawing.Point(0, 0)
        Me.Panel19.Name = "Panel19"
        Me.Panel19.Size = New System.Drawing.Size(430, 449)
        Me.Panel19.TabIndex = 2
        '
        'Panel29
        '
        Me.Panel29.BackColor = System.Drawing.Color.FromArgb(CType(CType(255, Byte), Integer), CType(CType(255, Byte), Integer), CType(CType(192, Byte), Integer))
        Me.Panel29.BorderStyle = System.Windows.Forms.BorderStyle.Fixed3D
        Me.Panel29.Controls.Add(Me.rem_pb)
        Me.Panel29.Controls.Add(Me.ret_pb)
        Me.Panel29.Controls.Add(Me.Label90)
        Me.Panel29.Controls.Add(Me.Label35)
        Me.Panel29.Controls.Add(Me.ret_len)
        Me.Panel29.Controls.Add(Me.rem_len)
        Me.Panel29.Controls.Add(Me.Label36)
        Me.Panel29.Location = New System.Drawing.Point(6, 315)
        Me.Panel29.Name = "Panel29"
        Me.Panel29.Size = New System.Drawing.Size(400, 92)
        Me.Panel29.TabIndex = 205
        '
        'rem_pb
        '
        Me.rem_pb.Location = New System.Drawing.Point(343, 58)
        Me.rem_pb.Name = "rem_pb"
        Me.rem_pb.Size = New System.Drawing.Size(42, 22)
        Me.rem_pb.TabIndex = 213
        Me.rem_pb.Text = "Pick"
        Me.rem_pb.UseVisualStyleBackColor = True
        '
        'ret_pb
        '
        Me.ret_pb.Location = New System.Drawing.Point(343, 33)
        Me.ret_pb.Name = "ret_pb"
        Me.ret_pb.Size = New System.Drawing.Size(42, 22)
        Me.ret_pb.TabIndex = 212
        Me.ret_pb.Text = "Pick"
        Me.ret_pb.UseVisualStyleBackColor = True
        '
        'Label90
        '
        Me.Label90.AutoSize = True
        Me.Label90.BackColor = System.Drawing.Color.Gray
        Me.Label90.BorderStyle = System.Windows.Forms.BorderStyle.FixedSingle
        Me.Label90.Font = New System.Drawing.Font("Microsoft Sans Serif", 8.25!, System.Drawing.FontStyle.Regular, System.Drawing.GraphicsUnit.Point, CType(0, Byte))
        Me.Label90.ForeColor = System.Drawing.Color.White
        Me.Label90.Location = New System.Drawing.Point(3, 2)
        Me.Label90.Name = "Label90"
        Me.Label90.Size = New System.Drawing.Size(85, 15)
        Me.Label90.TabIndex = 193
        Me.Label90.Text = "Retain/Remove"
        Me.Label90.TextAlign = System.Drawing.ContentAlignment.MiddleCenter
        '
        'Label35
        '
        Me.Label35.AutoSize = True
        Me.Label35.Font = New System.Drawing.Font("Microsoft Sans Serif", 8.25!, System.Drawing.FontStyle.Regular, System.Drawing.GraphicsUnit.Point, CType(0, Byte))
        Me.Label35.Location = New System.Drawing.Point(10, 37)
        Me.Label35.Name = "Label35"
        Me.Label35.Size = New System.Drawing.Size(78, 13)
        Me.Label35.TabIndex = 164
        Me.Label35.Text = "Retain Symbol:"
        '
        'ret_len
        '
        Me.ret_len.Location = New System.Drawing.Point(104, 34)
        Me.ret_len.Name = "ret_len"
        Me.ret_len.Size = New System.Drawing.Size(230, 20)
        Me.ret_len.TabIndex = 165
        Me.ret_len.Text = "TextBox1"
        '
        'rem_len
        '
        Me.rem_len.Location = New System.Drawing.Point(104, 58)
        Me.rem_len.Name = "rem_len"
        Me.rem_len.Size = New System.Drawing.Size(230, 20)
        Me.rem_len.TabIndex = 168
        Me.rem_len.Text = "TextBox1"
        '
        'Label36
        '
        Me.Label36.AutoSize = True
        Me.Label36.Font = New System.Drawing.Font("Microsoft Sans Serif", 8.25!, System.Drawing.FontStyle.Regular, System.Drawing.GraphicsUnit.Point, CType(0, Byte))
        Me.Label36.Location = New System.Drawing.Point(10, 61)
        Me.Label36.Name = "Label36"
        Me.Label36.Size = New System.Drawing.Size(87, 13)
        Me.Label36.TabIndex = 167
        Me.Label36.Text = "Remove Symbol:"
        '
        'Panel25
        '
        Me.Panel25.BackColor = System.Drawing.Color.FromArgb(CType(CType(192, Byte), Integer), CType(CType(255, Byte), Integer), CType(CType(192, Byte), Integer))
        Me.Panel25.BorderStyle = System.Windows.Forms.BorderStyle.Fixed3D
        Me.Panel25.Controls.Add(Me.t_pb)
        Me.Panel25.Controls.Add(Me.dc_pb)
        Me.Panel25.Controls.Add(Me.cdr_pb)
        Me.Panel25.Controls.Add(Me.Label83)
        Me.Panel25.Controls.Add(Me.dia_circ_len)
        Me.Panel25.Controls.Add(Me.Label63)
        Me.Panel25.Controls.Add(Me.Label23)
        Me.Panel25.Controls.Add(Me.t_len)
        Me.Panel25.Controls.Add(Me.Label32)
        Me.Panel25.Controls.Add(Me.cat_dia_ring_len)
        Me.Panel25.Location = New System.Drawing.Point(6, 170)
        Me.Panel25.Name = "Panel25"
        Me.Panel25.Size = New System.Drawing.Size(400, 127)
        Me.Panel25.TabIndex = 204
        '
        't_pb
        '
        Me.t_pb.Location = New System.Drawing.Point(343, 81)
        Me.t_pb.Name = "t_pb"
        Me.t_pb.Size = New System.Drawing.Size(42, 22)
        Me.t_pb.TabIndex = 210
        Me.t_pb.Text = "Pick"
        Me.t_pb.UseVisualStyleBackColor = True
        '
        'dc_pb
        '
        Me.dc_pb.Location = New System.Drawing.Point(343, 55)
        Me.dc_pb.Name = "dc_pb"
        Me.dc_pb.Size = New System.Drawing.Size(42, 22)
        Me.dc_pb.TabIndex = 209
        Me.dc_pb.Text = "Pick"
        Me.dc_pb.UseVisualStyleBackColor = True
        '
        'cdr_pb
        '
        Me.cdr_pb.Location = New System.Drawing.Point(343, 30)
        Me.cdr_pb.Name = "cdr_pb"
        Me.cdr_pb.Size = New System.Drawing.Size(42, 22)
        Me.cdr_pb.TabIndex = 208
        Me.cdr_pb.Text = "Pick"
        Me.cdr_pb.UseVisualStyleBackColor = True
        '
        'Label83
        '
        Me.Label83.AutoSize = True
        Me.Label83.BackColor = System.Drawing.Color.Gray
        Me.Label83.BorderStyle = System.Windows.Forms.BorderStyle.FixedSingle
        Me.Label83.Font = New System.Drawing.Font("Microsoft Sans Serif", 8.25!, System.Drawing.FontStyle.Regular, System.Drawing.GraphicsUnit.Point, CType(0, Byte))
        Me.Label83.ForeColor = System.Drawing.Color.White
        Me.Label83.Location = New System.Drawing.Point(3, 2)
        Me.Label83.Name = "Label83"
        Me.Label83.Size = New System.Drawing.Size(46, 15)
        Me.Label83.TabIndex = 193
        Me.Label83.Text = "General"
        Me.Label83.TextAlign = System.Drawing.ContentAlignment.MiddleCenter
        '
        'dia_circ_len
        '
        Me.dia_circ_len.Location = New System.Drawing.Point(103, 55)
        Me.dia_circ_len.Name = "dia_circ_len"
        Me.dia_circ_len.Size = New System.Drawing.Size(230, 20)
        Me.dia_circ_len.TabIndex = 171
        Me.dia_circ_len.Text = "TextBox1"
        '
        'Label63
        '
        Me.Label63.AutoSize = True
        Me.Label63.Font = New System.Drawing.Font("Microsoft Sans Serif", 8.25!, System.Drawing.FontStyle.Regular, System.Drawing.GraphicsUnit.Point, CType(0, Byte))
        Me.Label63.Location = New System.Drawing.Point(7, 58)
        Me.Label63.Name = "Label63"
        Me.Label63.Size = New System.Drawing.Size(78, 13)
        Me.Label63.TabIndex = 170
        Me.Label63.Text = "Diameter Circle"
        '
        'Label23
        '
        Me.Label23.AutoSize = True
        Me.Label23.Font = New System.Drawing.Font("Microsoft Sans Serif", 8.25!, System.Drawing.FontStyle.Regular, System.Drawing.GraphicsUnit.Point, CType(0, Byte))
        Me.Label23.Location = New System.Drawing.Point(7, 86)
        Me.Label23.Name = "Label23"
        Me.Label23.Size = New System.Drawing.Size(31, 13)
        Me.Label23.TabIndex = 0
        Me.Label23.Text = "Text:"
        '
        't_len
        '
        Me.t_len.Location = New System.Drawing.Point(103, 83)
        Me.t_len.Name = "t_len"
        Me.t_len.Size = New System.Drawing.Size(230, 20)
        Me.t_len.TabIndex = 130
        Me.t_len.Text = "TextBox1"
        '
        'Label32
        '
        Me.Label32.AutoSize = True
        Me.Label32.Font = New System.Drawing.Font("Microsoft Sans Serif", 8.25!, System.Drawing.FontStyle.Regular, System.Drawing.GraphicsUnit.Point, CType(0, Byte))
        Me.Label32.Location = New System.Drawing.Point(7, 33)
        Me.Label32.Name = "Label32"
        Me.Label32.Size = New System.Drawing.Size(78, 13)
        Me.Label32.TabIndex = 0
        Me.Label32.Text = "Category Circle"
        '
        'cat_dia_ring_len
        '
        Me.cat_dia_ring_len.Location = New System.Drawing.Point(104, 31)
        Me.cat_dia_ring_len.Name = "cat_dia_ring_len"
        Me.cat_dia_ring_len.Size = New System.Drawing.Size(230, 20)
        Me.cat_dia_ring_len.TabIndex = 134
        Me.cat_dia_ring_len.Text = "TextBox1"
        '
        'Panel28
        '
        Me.Panel28.BackColor = System.Drawing.Color.FromArgb(CType(CType(255, Byte), Integer), CType(CType(192, Byte), Integer), CType(CType(255, Byte), Integer))
        Me.Panel28.BorderStyle = System.Windows.Forms.BorderStyle.Fixed3D
        Me.Panel28.Controls.Add(Me.he_ob_pb)
        Me.Panel28.Controls.Add(Me.sm_ob_pb)
        Me.Panel28.Controls.Add(Me.wo_ob_pb)
        Me.Panel28.Controls.Add(Me.sh_ob_pb)
        Me.Panel28.Controls.Add(Me.re_ob_pb)
        Me.Panel28.Controls.Add(Me.mi_ob_pb)
        Me.Panel28.Controls.Add(Me.st_ob_pb)
        Me.Panel28.Controls.Add(Me.Label121)
        Me.Panel28.Controls.Add(Me.he_ob_len)
        Me.Panel28.Controls.Add(Me.Label120)
        Me.Panel28.Controls.Add(Me.sm_ob_len)
        Me.Panel28.Controls.Add(Me.Label119)
        Me.Panel28.Controls.Add(Me.wo_ob_len)
        Me.Panel28.Controls.Add(Me.Label117)
        Me.Panel28.Controls.Add(Me.sh_ob_len)
        Me.Panel28.Controls.Add(Me.Label116)
        Me.Panel28.Controls.Add(Me.re_ob_len)
        Me.Panel28.Controls.Add(Me.Label113)
        Me.Panel28.Controls.Add(Me.mi_ob_len)
        Me.Panel28.Controls.Add(Me.Label114)
        Me.Panel28.Controls.Add(Me.Label115)
        Me.Panel28.Controls.Add(Me.st_ob_len)
        Me.Panel28.Location = New System.Drawing.Point(6, 1224)
        Me.Panel28.Name = "Panel28"
        Me.Panel28.Size = New System.Drawing.Size(400, 229)
        Me.Panel28.TabIndex = 203
        '
        'he_ob_pb
        '
        Me.he_ob_pb.Location = New System.Drawing.Point(343, 195)
        Me.he_ob_pb.Name = "he_ob_pb"
        Me.he_ob_pb.Size = New System.Drawing.Size(42, 22)
        Me.he_ob_pb.TabIndex = 224
        Me.he_ob_pb.Text = "Pick"
        Me.he_ob_pb.UseVisualStyleBackColor = True
        '
        'sm_ob_pb
        '
        Me.sm_ob_pb.Location = New System.Drawing.Point(343, 169)
        Me.sm_ob_pb.Name = "sm_ob_pb"
        Me.sm_ob_pb.Size = New System.Drawing.Size(42, 22)
        Me.sm_ob_pb.TabIndex = 223
        Me.sm_ob_pb.Text = "Pick"
        Me.sm_ob_pb.UseVisualStyleBackColor = True
        '
        'wo_ob_pb
        '
        Me.wo_ob_pb.Location = New System.Drawing.Point(343, 142)
        Me.wo_ob_pb.Name = "wo_ob_pb"
        Me.wo_ob_pb.Size = New System.Drawing.Size(42, 22)
        Me.wo_ob_pb.TabIndex = 222
        Me.wo_ob_pb.Text = "Pick"
        Me.wo_ob_pb.UseVisualStyleBackColor = True
        '
        'sh_ob_pb
        '
        Me.sh_ob_pb.Location = New System.Drawing.Point(343, 113)
        Me.sh_ob_pb.Name = "sh_ob_pb"
        Me.sh_ob_pb.Size = New System.Drawing.Size(42, 22)
        Me.sh_ob_pb.TabIndex = 221
        Me.sh_ob_pb.Text = "Pick"
        Me.sh_ob_pb.UseVisualStyleBackColor = True
        '
        're_ob_pb
        '
        Me.re_ob_pb.Location = New System.Drawing.Point(343, 87)
        Me.re_ob_pb.Name = "re_ob_pb"
        Me.re_ob_pb.Size = New System.Drawing.Size(42, 22)
        Me.re_ob_pb.TabIndex = 220
        Me.re_ob_pb.Text = "Pick"
        Me.re_ob_pb.UseVisualStyleBackColor = True
        '
        'mi_ob_pb
        '
        Me.mi_ob_pb.Location = New System.Drawing.Point(343, 63)
        Me.mi_ob_pb.Name = "mi_ob_pb"
        Me.mi_ob_pb.Size = New System.Drawing.Size(42, 22)
        Me.mi_ob_pb.TabIndex = 219
        Me.mi_ob_pb.Text = "Pick"
        Me.mi_ob_pb.UseVisualStyleBackColor = True
        '
        'st_ob_pb
        '
        Me.st_ob_pb.Location = New System.Drawing.Point(343, 34)
        Me.st_ob_pb.Name = "st_ob_pb"
        Me.st_ob_pb.Size = New System.Drawing.Size(42, 22)
        Me.st_ob_pb.TabIndex = 218
        Me.st_ob_pb.Text = "Pick"
        Me.st_ob_pb.UseVisualStyleBackColor = True
        '
        'Label121
        '
        Me.Label121.AutoSize = True
        Me.Label121.Font = New System.Drawing.Font("Microsoft Sans Serif", 8.25!, System.Drawing.FontStyle.Regular, System.Drawing.GraphicsUnit.Point, CType(0, Byte))
        Me.Label121.Location = New System.Drawing.Point(12, 199)
        Me.Label121.Name = "Label121"
        Me.Label121.Size = New System.Drawing.Size(59, 13)
        Me.Label121.TabIndex = 209
        Me.Label121.Text = "Hedgerow:"
        '
        'he_ob_len
        '
        Me.he_ob_len.Location = New System.Drawing.Point(90, 197)
        Me.he_ob_len.Name = "he_ob_len"
        Me.he_ob_len.Size = New System.Drawing.Size(245, 20)
        Me.he_ob_len.TabIndex = 210
        Me.he_ob_len.Text = "TextBox13"
        '
        'Label120
        '
        Me.Label120.AutoSize = True
        Me.Label120.Font = New System.Drawing.Font("Microsoft Sans Serif", 8.25!, System.Drawing.FontStyle.Regular, System.Drawing.GraphicsUnit.Point, CType(0, Byte))
        Me.Label120.Location = New System.Drawing.Point(12, 173)
        Me.Label120.Name = "Label120"
        Me.Label120.Size = New System.Drawing.Size(60, 13)
        Me.Label120.TabIndex = 206
        Me.Label120.Text = "Small Tree:"
        '
        'sm_ob_len
        '
        Me.sm_ob_len.Location = New System.Drawing.Point(91, 171)
        Me.sm_ob_len.Name = "sm_ob_len"
        Me.sm_ob_len.Size = New System.Drawing.Size(244, 20)
        Me.sm_ob_len.TabIndex = 207
        Me.sm_ob_len.Text = "TextBox11"
        '
        'Label119
        '
        Me.Label119.AutoSize = True
        Me.Label119.Font = New System.Drawing.Font("Microsoft Sans Serif", 8.25!, System.Drawing.FontStyle.Regular, System.Drawing.GraphicsUnit.Point, CType(0, Byte))
        Me.Label119.Location = New System.Drawing.Point(12, 146)
        Me.Label119.Name = "Label119"
        Me.Label119.Size = New System.Drawing.Size(59, 13)
        Me.Label119.TabIndex = 203
        Me.Label119.Text = "Woodland:"
        '
        'wo_ob_len
        '
        Me.wo_ob_len.Location = New System.Drawing.Point(90, 144)
        Me.wo_ob_len.Name = "wo_ob_len"
        Me.wo_ob_len.Size = New System.Drawing.Size(245, 20)
        Me.wo_ob_len.TabIndex = 204
        Me.wo_ob_len.Text = "TextBox9"
        '
        'Label117
        '
        Me.Label117.AutoSize = True
        Me.Label117.Font = New System.Drawing.Font("Microsoft Sans Serif", 8.25!, System.Drawing.FontStyle.Regular, System.Drawing.GraphicsUnit.Point, CType(0, Byte))
        Me.Label117.Location = New System.Drawing.Point(11, 118)
        Me.Label117.Name = "Label117"
        Me.Label117.Size = New System.Drawing.Size(38, 13)
        Me.Label117.TabIndex = 200
        Me.Label117.Text = "Shrub:"
        '
        'sh_ob_len
        '
        Me.sh_ob_len.Location = New System.Drawing.Point(90, 116)
        Me.sh_ob_len.Name = "sh_ob_len"
        Me.sh_ob_len.Size = New System.Drawing.Size(244, 20)
        Me.sh_ob_len.TabIndex = 201
        Me.sh_ob_len.Text = "TextBox7"
        '
        'Label116
        '
        Me.Label116.AutoSize = True
        Me.Label116.Font = New System.Drawing.Font("Microsoft Sans Serif", 8.25!, System.Drawing.FontStyle.Regular, System.Drawing.GraphicsUnit.Point, CType(0, Byte))
        Me.Label116.Location = New System.Drawing.Point(11, 91)
        Me.Label116.Name = "Label116"
        Me.Label116.Size = New System.Drawing.Size(60, 13)
        Me.Label116.TabIndex = 197
        Me.Label116.Text = "Reference:"
        '
        're_ob_len
        '
        Me.re_ob_len.Location = New System.Drawing.Point(90, 89)
        Me.re_ob_len.Name = "re_ob_len"
        Me.re_ob_len.Size = New System.Drawing.Size(244, 20)
        Me.re_ob_len.TabIndex = 198
        Me.re_ob_len.Text = "TextBox5"
        '
        'Label113
        '
        Me.Label113.AutoSize = True
        Me.Label113.Font = New System.Drawing.Font("Microsoft Sans Serif", 8.25!, System.Drawing.FontStyle.Regular, System.Drawing.GraphicsUnit.Point, CType(0, Byte))
        Me.Label113.Location = New System.Drawing.Point(11, 65)
        Me.Label113.Name = "Label113"
        Me.Label113.Size = New System.Drawing.Size(45, 13)
        Me.Label113.TabIndex = 194
        Me.Label113.Text = "Missing:"
        '
        'mi_ob_len
        '
        Me.mi_ob_len.Location = New System.Drawing.Point(90, 63)
        Me.mi_ob_len.Name = "mi_ob_len"
        Me.mi_ob_len.Size = New System.Drawing.Size(244, 20)
        Me.mi_ob_len.TabIndex = 195
        Me.mi_ob_len.Text = "TextBox1"
        '
        'Label114
        '
        Me.Label114.AutoSize = True
        Me.Label114.BackColor = System.Drawing.Color.Gray
        Me.Label114.BorderStyle = System.Windows.Forms.BorderStyle.FixedSingle
        Me.Label114.Font = New System.Drawing.Font("Microsoft Sans Serif", 8.25!, System.Drawing.FontStyle.Regular, System.Drawing.GraphicsUnit.Point, CType(0, Byte))
        Me.Label114.ForeColor = System.Drawing.Color.White
        Me.Label114.Location = New System.Drawing.Point(3, 2)
        Me.Label114.Name = "Label114"
        Me.Label114.Size = New System.Drawing.Size(45, 15)
        Me.Label114.TabIndex = 193
        Me.Label114.Text = "Objects"
        Me.Label114.TextAlign = System.Drawing.ContentAlignment.MiddleCenter
        '
        'Label115
        '
        Me.Label115.AutoSize = True
        Me.Label115.Font = New System.Drawing.Font("Microsoft Sans Serif", 8.25!, System.Drawing.FontStyle.Regular, System.Drawing.GraphicsUnit.Point, CType(0, Byte))
        Me.Label115.Location = New System.Drawing.Point(11, 39)
        Me.Label115.Name = "Label115"
        Me.Label115.Size = New System.Drawing.Size(45, 13)
        Me.Label115.TabIndex = 24
        Me.Label115.Text = "Stumps:"
        '
        'st_ob_len
        '
        Me.st_ob_len.Location = New System.Drawing.Point(90, 36)
        Me.st_ob_len.Name = "st_ob_len"
        Me.st_ob_len.Size = New System.Drawing.Size(244, 20)
        Me.st_ob_len.TabIndex = 136
        Me.st_ob_len.Text = "TextBox1"
        '
        'Panel27
        '
        Me.Panel27.BackColor = System.Drawing.Color.FromArgb(CType(CType(128, Byte), Integer), CType(CType(255, Byte), Integer), CType(CType(128, Byte), Integer))
        Me.Panel27.BorderStyle = System.Windows.Forms.BorderStyle.Fixed3D
        Me.Panel27.Controls.Add(Me.fsb_pb)
        Me.Panel27.Controls.Add(Me.fsb_len)
        Me.Panel27.Controls.Add(Me.Label11)
        Me.Panel27.Controls.Add(Me.uc_tcp_pb)
        Me.Panel27.Controls.Add(Me.uch_pb)
        Me.Panel27.Controls.Add(Me.cu_pb)
        Me.Panel27.Controls.Add(Me.nsew_pb)
        Me.Panel27.Controls.Add(Me.chh_pb)
        Me.Panel27.Controls.Add(Me.cca_pb)
        Me.Panel27.Controls.Add(Me.uc_tcp_len)
        Me.Panel27.Controls.Add(Me.uch_len)
        Me.Panel27.Controls.Add(Me.chu_len)
        Me.Panel27.Controls.Add(Me.nsew_len)
        Me.Panel27.Controls.Add(Me.caa_len)
        Me.Panel27.Controls.Add(Me.chh_len)
        Me.Panel27.Controls.Add(Me.Label112)
        Me.Panel27.Controls.Add(Me.Label91)
        Me.Panel27.Controls.Add(Me.Label118)
        Me.Panel27.Controls.Add(Me.Label9)
        Me.Panel27.Controls.Add(Me.Label7)
        Me.Panel27.Controls.Add(Me.Label29)
        Me.Panel27.Controls.Add(Me.Label8)
        Me.Panel27.Location = New System.Drawing.Point(6, 423)
        Me.Panel27.Name = "Panel27"
        Me.Panel27.Size = New System.Drawing.Size(400, 232)
        Me.Panel27.TabIndex = 202
        '
        'fsb_pb
        '
        Me.fsb_pb.Location = New System.Drawing.Point(343, 106)
        Me.fsb_pb.Name = "fsb_pb"
        Me.fsb_pb.Size = New System.Drawing.Size(42, 22)
        Me.fsb_pb.TabIndex = 220
        Me.fsb_pb.Text = "Pick"
        Me.fsb_pb.UseVisualStyleBackColor = True
        '
        'fsb_len
        '
        Me.fsb_len.Location = New System.Drawing.Point(109, 106)
        Me.fsb_len.Name = "fsb_len"
        Me.fsb_len.Size = New System.Drawing.Size(225, 20)
        Me.fsb_len.TabIndex = 219
        Me.fsb_len.Text = "TextBox1"
        '
        'Label11
        '
        Me.Label11.AutoSize = True
        Me.Label11.Font = New System.Drawing.Font("Microsoft Sans Serif", 8.25!, System.Drawing.FontStyle.Regular, System.Drawing.GraphicsUnit.Point, CType(0, Byte))
        Me.Label11.Location = New System.Drawing.Point(0, 111)
        Me.Label11.Name = "Label11"
        Me.Label11.Size = New System.Drawing.Size(89, 13)
        Me.Label11.TabIndex = 218
        Me.Label11.Text = "FSB Bearing Line"
        '
        'uc_tcp_pb
        '
        Me.uc_tcp_pb.Location = New System.Drawing.Point(343, 193)
        Me.uc_tcp_pb.Name = "uc_tcp_pb"
        Me.uc_tcp_pb.Size = New System.Drawing.Size(42, 22)
        Me.uc_tcp_pb.TabIndex = 217
        Me.uc_tcp_pb.Text = "Pick"
        Me.uc_tcp_pb.UseVisualStyleBackColor = True
        '
        'uch_pb
        '
        Me.uch_pb.Location = New System.Drawing.Point(343, 167)
        Me.uch_pb.Name = "uch_pb"
        Me.uch_pb.Size = New System.Drawing.Size(42, 22)
        Me.uch_pb.TabIndex = 216
        Me.uch_pb.Text = "Pick"
        Me.uch_pb.UseVisualStyleBackColor = True
        '
        'cu_pb
        '
        Me.cu_pb.Location = New System.Drawing.Point(343, 139)
        Me.cu_pb.Name = "cu_pb"
        Me.cu_pb.Size = New System.Drawing.Size(42, 22)
        Me.cu_pb.TabIndex = 215
        Me.cu_pb.Text = "Pick"
        Me.cu_pb.UseVisualStyleBackColor = True
        '
        'nsew_pb
        '
        Me.nsew_pb.Location = New System.Drawing.Point(343, 80)
        Me.nsew_pb.Name = "nsew_pb"
        Me.nsew_pb.Size = New System.Drawing.Size(42, 22)
        Me.nsew_pb.TabIndex = 214
        Me.nsew_pb.Text = "Pick"
        Me.nsew_pb.UseVisualStyleBackColor = True
        '
        'chh_pb
        '
        Me.chh_pb.Location = New System.Drawing.Point(343, 56)
        Me.chh_pb.Name = "chh_pb"
        Me.chh_pb.Size = New System.Drawing.Size(42, 22)
        Me.chh_pb.TabIndex = 213
        Me.chh_pb.Text = "Pick"
        Me.chh_pb.UseVisualStyleBackColor = True
        '
        'cca_pb
        '
        Me.cca_pb.Location = New System.Drawing.Point(343, 32)
        Me.cca_pb.Name = "cca_pb"
        Me.cca_pb.Size = New System.Drawing.Size(42, 22)
        Me.cca_pb.TabIndex = 212
        Me.cca_pb.Text = "Pick"
        Me.cca_pb.UseVisualStyleBackColor = True
        '
        'uc_tcp_len
        '
        Me.uc_tcp_len.Location = New System.Drawing.Point(109, 195)
        Me.uc_tcp_len.Name = "uc_tcp_len"
        Me.uc_tcp_len.Size = New System.Drawing.Size(225, 20)
        Me.uc_tcp_len.TabIndex = 198
        Me.uc_tcp_len.Text = "TextBox1"
        '
        'uch_len
        '
        Me.uch_len.Location = New System.Drawing.Point(109, 167)
        Me.uch_len.Name = "uch_len"
        Me.uch_len.Size = New System.Drawing.Size(225, 20)
        Me.uch_len.TabIndex = 195
        Me.uch_len.Text = "TextBox1"
        '
        'chu_len
        '
        Me.chu_len.Location = New System.Drawing.Point(109, 139)
        Me.chu_len.Name = "chu_len"
        Me.chu_len.Size = New System.Drawing.Size(225, 20)
        Me.chu_len.TabIndex = 144
        Me.chu_len.Text = "TextBox1"
        '
        'nsew_len
        '
        Me.nsew_len.Location = New System.Drawing.Point(109, 80)
        Me.nsew_len.Name = "nsew_len"
        Me.nsew_len.Size = New System.Drawing.Size(225, 20)
        Me.nsew_len.TabIndex = 142
        Me.nsew_len.Text = "TextBox1"
        '
        'caa_len
        '
        Me.caa_len.Location = New System.Drawing.Point(109, 32)
        Me.caa_len.Name = "caa_len"
        Me.caa_len.Size = New System.Drawing.Size(225, 20)
        Me.caa_len.TabIndex = 138
        Me.caa_len.Text = "TextBox1"
        '
        'chh_len
        '
        Me.chh_len.Location = New System.Drawing.Point(109, 56)
        Me.chh_len.Name = "chh_len"
        Me.chh_len.Size = New System.Drawing.Size(225, 20)
        Me.chh_len.TabIndex = 140
        Me.chh_len.Text = "TextBox1"
        '
        'Label112
        '
        Me.Label112.AutoSize = True
        Me.Label112.Font = New System.Drawing.Font("Microsoft Sans Serif", 8.25!, System.Drawing.FontStyle.Regular, System.Drawing.GraphicsUnit.Point, CType(0, Byte))
        Me.Label112.Location = New System.Drawing.Point(-1, 198)
        Me.Label112.Name = "Label112"
        Me.Label112.Size = New System.Drawing.Size(83, 13)
        Me.Label112.TabIndex = 197
        Me.Label112.Text = "Ult-Canopy TCP"
        '
        'Label91
        '
        Me.Label91.AutoSize = True
        Me.Label91.Font = New System.Drawing.Font("Microsoft Sans Serif", 8.25!, System.Drawing.FontStyle.Regular, System.Drawing.GraphicsUnit.Point, CType(0, Byte))
        Me.Label91.Location = New System.Drawing.Point(-2, 170)
        Me.Label91.Name = "Label91"
        Me.Label91.Size = New System.Drawing.Size(91, 13)
        Me.Label91.TabIndex = 194
        Me.Label91.Text = "Ult-Canopy Hatch"
        '
        'Label118
        '
        Me.Label118.AutoSize = True
        Me.Label118.BackColor = System.Drawing.Color.Gray
        Me.Label118.BorderStyle = System.Windows.Forms.BorderStyle.FixedSingle
        Me.Label118.Font = New System.Drawing.Font("Microsoft Sans Serif", 8.25!, System.Drawing.FontStyle.Regular, System.Drawing.GraphicsUnit.Point, CType(0, Byte))
        Me.Label118.ForeColor = System.Drawing.Color.White
        Me.Label118.Location = New System.Drawing.Point(3, 2)
        Me.Label118.Name = "Label118"
        Me.Label118.Size = New System.Drawing.Size(45, 15)
        Me.Label118.TabIndex = 193
        Me.Label118.Text = "Canopy"
        Me.Label118.TextAlign = System.Drawing.ContentAlignment.MiddleCenter
        '
        'Label9
        '
        Me.Label9.AutoSize = True
        Me.Label9.Font = New System.Drawing.Font("Microsoft Sans Serif", 8.25!, System.Drawing.FontStyle.Regular, System.Drawing.GraphicsUnit.Point, CType(0, Byte))
        Me.Label9.Location = New System.Drawing.Point(2, 36)
        Me.Label9.Name = "Label9"
        Me.Label9.Size = New System.Drawing.Size(66, 13)
        Me.Label9.TabIndex = 0
        Me.Label9.Text = "Canopy Line"
        '
        'Label7
        '
        Me.Label7.AutoSize = True
        Me.Label7.Font = New System.Drawing.Font("Microsoft Sans Serif", 8.25!, System.Drawing.FontStyle.Regular, System.Drawing.GraphicsUnit.Point, CType(0, Byte))
        Me.Label7.Location = New System.Drawing.Point(-2, 142)
        Me.Label7.Name = "Label7"
        Me.Label7.Size = New System.Drawing.Size(84, 13)
        Me.Label7.TabIndex = 41
        Me.Label7.Text = "Ultimate Canopy"
        '
        'Label29
        '
        Me.Label29.AutoSize = True
        Me.Label29.Font = New System.Drawing.Font("Microsoft Sans Serif", 8.25!, System.Drawing.FontStyle.Regular, System.Drawing.GraphicsUnit.Point, CType(0, Byte))
        Me.Label29.Location = New System.Drawing.Point(0, 85)
        Me.Label29.Name = "Label29"
        Me.Label29.Size = New System.Drawing.Size(90, 13)
        Me.Label29.TabIndex = 0
        Me.Label29.Text = "NSEW Axis Lines"
        '
        'Label8
        '
        Me.Label8.AutoSize = True
        Me.Label8.Font = New System.Drawing.Font("Microsoft Sans Serif", 8.25!, System.Drawing.FontStyle.Regular, System.Drawing.GraphicsUnit.Point, CType(0, Byte))
        Me.Label8.Location = New System.Drawing.Point(0, 61)
        Me.Label8.Name = "Label8"
        Me.Label8.Size = New System.Drawing.Size(75, 13)
        Me.Label8.TabIndex = 36
        Me.Label8.Text = "Canopy Hatch"
        '
        'Panel26
        '
        Me.Panel26.BackColor = System.Drawing.Color.FromArgb(CType(CType(255, Byte), Integer), CType(CType(224, Byte), Integer), CType(CType(192, Byte), Integer))
        Me.Panel26.BorderStyle = System.Windows.Forms.BorderStyle.Fixed3D
        Me.Panel26.Controls.Add(Me.ush_pb)
        Me.Panel26.Controls.Add(Me.ushad_1_pb)
        Me.Panel26.Controls.Add(Me.esh_pb)
        Me.Panel26.Controls.Add(Me.cshad_1_pb)
        Me.Panel26.Controls.Add(Me.ush_len)
        Me.Panel26.Controls.Add(Me.esh_len)
        Me.Panel26.Controls.Add(Me.ushad_1_len)
        Me.Panel26.Controls.Add(Me.cshad_1_len)
        Me.Panel26.Controls.Add(Me.Label93)
        Me.Panel26.Controls.Add(Me.Label92)
        Me.Panel26.Controls.Add(Me.Label108)
        Me.Panel26.Controls.Add(Me.Label101)
        Me.Panel26.Controls.Add(Me.Label103)
        Me.Panel26.Location = New System.Drawing.Point(6, 905)
        Me.Panel26.Name = "Panel26"
        Me.Panel26.Size = New System.Drawing.Size(400, 155)
        Me.Panel26.TabIndex = 201
        '
        'ush_pb
        '
        Me.ush_pb.Location = New System.Drawing.Point(343, 122)
        Me.ush_pb.Name = "ush_pb"
        Me.ush_pb.Size = New System.Drawing.Size(42, 22)
        Me.ush_pb.TabIndex = 221
        Me.ush_pb.Text = "Pick"
        Me.ush_pb.UseVisualStyleBackColor = True
        '
        'ushad_1_pb
        '
        Me.ushad_1_pb.Location = New System.Drawing.Point(343, 98)
        Me.ushad_1_pb.Name = "ushad_1_pb"
        Me.ushad_1_pb.Size = New System.Drawing.Size(42, 22)
        Me.ushad_1_pb.TabIndex = 220
        Me.ushad_1_pb.Text = "Pick"
        Me.ushad_1_pb.UseVisualStyleBackColor = True
        '
        'esh_pb
        '
        Me.esh_pb.Location = New System.Drawing.Point(343, 58)
        Me.esh_pb.Name = "esh_pb"
        Me.esh_pb.Size = New System.Drawing.Size(42, 22)
        Me.esh_pb.TabIndex = 219
        Me.esh_pb.Text = "Pick"
        Me.esh_pb.UseVisualStyleBackColor = True
        '
        'cshad_1_pb
        '
        Me.cshad_1_pb.Location = New System.Drawing.Point(343, 34)
        Me.cshad_1_pb.Name = "cshad_1_pb"
        Me.cshad_1_pb.Size = New System.Drawing.Size(42, 22)
        Me.cshad_1_pb.TabIndex = 218
        Me.cshad_1_pb.Text = "Pick"
        Me.cshad_1_pb.UseVisualStyleBackColor = True
        '
        'ush_len
        '
        Me.ush_len.Location = New System.Drawing.Point(133, 122)
        Me.ush_len.Name = "ush_len"
        Me.ush_len.Size = New System.Drawing.Size(203, 20)
        Me.ush_len.TabIndex = 207
        Me.ush_len.Text = "TextBox1"
        '
        'esh_len
        '
        Me.esh_len.Location = New System.Drawing.Point(133, 58)
        Me.esh_len.Name = "esh_len"
        Me.esh_len.Size = New System.Drawing.Size(203, 20)
        Me.esh_len.TabIndex = 204
        Me.esh_len.Text = "TextBox1"
        '
        'ushad_1_len
        '
        Me.ushad_1_len.Location = New System.Drawing.Point(133, 98)
        Me.ushad_1_len.Name = "ushad_1_len"
        Me.ushad_1_len.Size = New System.Drawing.Size(203, 20)
        Me.ushad_1_len.TabIndex = 201
        Me.ushad_1_len.Text = "TextBox1"
        '
        'cshad_1_len
        '
        Me.cshad_1_len.Location = New System.Drawing.Point(133, 34)
        Me.cshad_1_len.Name = "cshad_1_len"
        Me.cshad_1_len.Size = New System.Drawing.Size(203, 20)
        Me.cshad_1_len.TabIndex = 136
        Me.cshad_1_len.Text = "TextBox1"
        '
        'Label93
        '
        Me.Label93.AutoSize = True
        Me.Label93.Font = New System.Drawing.Font("Microsoft Sans Serif", 8.25!, System.Drawing.FontStyle.Regular, System.Drawing.GraphicsUnit.Point, CType(0, Byte))
        Me.Label93.Location = New System.Drawing.Point(0, 125)
        Me.Label93.Name = "Label93"
        Me.Label93.Size = New System.Drawing.Size(122, 13)
        Me.Label93.TabIndex = 206
        Me.Label93.Text = "Ultimate Shadow Hatch:"
        '
        'Label92
        '
        Me.Label92.AutoSize = True
        Me.Label92.Font = New System.Drawing.Font("Microsoft Sans Serif", 8.25!, System.Drawing.FontStyle.Regular, System.Drawing.GraphicsUnit.Point, CType(0, Byte))
        Me.Label92.Location = New System.Drawing.Point(0, 61)
        Me.Label92.Name = "Label92"
        Me.Label92.Size = New System.Drawing.Size(120, 13)
        Me.Label92.TabIndex = 203
        Me.Label92.Text = "Existing Shadow Hatch:"
        '
        'Label108
        '
        Me.Label108.AutoSize = True
        Me.Label108.Font = New System.Drawing.Font("Microsoft Sans Serif", 8.25!, System.Drawing.FontStyle.Regular, System.Drawing.GraphicsUnit.Point, CType(0, Byte))
        Me.Label108.Location = New System.Drawing.Point(0, 101)
        Me.Label108.Name = "Label108"
        Me.Label108.Size = New System.Drawing.Size(90, 13)
        Me.Label108.TabIndex = 200
        Me.Label108.Text = "Ultimate Shadow:"
        '
        'Label101
        '
        Me.Label101.AutoSize = True
        Me.Label101.BackColor = System.Drawing.Color.Gray
        Me.Label101.BorderStyle = System.Windows.Forms.BorderStyle.FixedSingle
        Me.Label101.Font = New System.Drawing.Font("Microsoft Sans Serif", 8.25!, System.Drawing.FontStyle.Regular, System.Drawing.GraphicsUnit.Point, CType(0, Byte))
        Me.Label101.ForeColor = System.Drawing.Color.White
        Me.Label101.Location = New System.Drawing.Point(3, 2)
        Me.Label101.Name = "Label101"
        Me.Label101.Size = New System.Drawing.Size(48, 15)
        Me.Label101.TabIndex = 193
        Me.Label101.Text = "Shadow"
        Me.Label101.TextAlign = System.Drawing.ContentAlignment.MiddleCenter
        '
        'Label103
        '
        Me.Label103.AutoSize = True
        Me.Label103.Font = New System.Drawing.Font("Microsoft Sans Serif", 8.25!, System.Drawing.FontStyle.Regular, System.Drawing.GraphicsUnit.Point, CType(0, Byte))
        Me.Label103.Location = New System.Drawing.Point(0, 37)
        Me.Label103.Name = "Label103"
        Me.Label103.Size = New System.Drawing.Size(88, 13)
        Me.Label103.TabIndex = 24
        Me.Label103.Text = "Existing Shadow:"
        '
        'Panel24
        '
        Me.Panel24.BackColor = System.Drawing.Color.FromArgb(CType(CType(192, Byte), Integer), CType(CType(192, Byte), Integer), CType(CType(255, Byte), Integer))
        Me.Panel24.BorderStyle = System.Windows.Forms.BorderStyle.Fixed3D
        Me.Panel24.Controls.Add(Me.group_text_pb)
        Me.Panel24.Controls.Add(Me.blh_pb)
        Me.Panel24.Controls.Add(Me.group_pb)
        Me.Panel24.Controls.Add(Me.blh_len)
        Me.Panel24.Controls.Add(Me.group_text_len)
        Me.Panel24.Controls.Add(Me.group_len)
        Me.Panel24.Controls.Add(Me.Label98)
        Me.Panel24.Controls.Add(Me.Label109)
        Me.Panel24.Controls.Add(Me.Label97)
        Me.Panel24.Controls.Add(Me.Label44)
        Me.Panel24.Location = New System.Drawing.Point(6, 1078)
        Me.Panel24.Name = "Panel24"
        Me.Panel24.Size = New System.Drawing.Size(400, 135)
        Me.Panel24.TabIndex = 199
        '
        'group_text_pb
        '
        Me.group_text_pb.Location = New System.Drawing.Point(343, 98)
        Me.group_text_pb.Name = "group_text_pb"
        Me.group_text_pb.Size = New System.Drawing.Size(42, 22)
        Me.group_text_pb.TabIndex = 220
        Me.group_text_pb.Text = "Pick"
        Me.group_text_pb.UseVisualStyleBackColor = True
        '
        'blh_pb
        '
        Me.blh_pb.Location = New System.Drawing.Point(343, 60)
        Me.blh_pb.Name = "blh_pb"
        Me.blh_pb.Size = New System.Drawing.Size(42, 22)
        Me.blh_pb.TabIndex = 219
        Me.blh_pb.Text = "Pick"
        Me.blh_pb.UseVisualStyleBackColor = True
        '
        'group_pb
        '
        Me.group_pb.Location = New System.Drawing.Point(343, 35)
        Me.group_pb.Name = "group_pb"
        Me.group_pb.Size = New System.Drawing.Size(42, 22)
        Me.group_pb.TabIndex = 218
        Me.group_pb.Text = "Pick"
        Me.group_pb.UseVisualStyleBackColor = True
        '
        'blh_len
        '
        Me.blh_len.Location = New System.Drawing.Point(106, 60)
        Me.blh_len.Name = "blh_len"
        Me.blh_len.Size = New System.Drawing.Size(231, 20)
        Me.blh_len.TabIndex = 198
        Me.blh_len.Text = "TextBox1"
        '
        'group_text_len
        '
        Me.group_text_len.Location = New System.Drawing.Point(106, 99)
        Me.group_text_len.Name = "group_text_len"
        Me.group_text_len.Size = New System.Drawing.Size(230, 20)
        Me.group_text_len.TabIndex = 195
        Me.group_text_len.Text = "TextBox1"
        '
        'group_len
        '
        Me.group_len.Location = New System.Drawing.Point(106, 35)
        Me.group_len.Name = "group_len"
        Me.group_len.Size = New System.Drawing.Size(230, 20)
        Me.group_len.TabIndex = 136
        Me.group_len.Text = "TextBox1"
        '
        'Label98
        '
        Me.Label98.AutoSize = True
        Me.Label98.Font = New System.Drawing.Font("Microsoft Sans Serif", 8.25!, System.Drawing.FontStyle.Regular, System.Drawing.GraphicsUnit.Point, CType(0, Byte))
        Me.Label98.Location = New System.Drawing.Point(0, 64)
        Me.Label98.Name = "Label98"
        Me.Label98.Size = New System.Drawing.Size(98, 13)
        Me.Label98.TabIndex = 197
        Me.Label98.Text = "Bound/Line Hatch:"
        '
        'Label109
        '
        Me.Label109.AutoSize = True
        Me.Label109.Font = New System.Drawing.Font("Microsoft Sans Serif", 8.25!, System.Drawing.FontStyle.Regular, System.Drawing.GraphicsUnit.Point, CType(0, Byte))
        Me.Label109.Location = New System.Drawing.Point(1, 101)
        Me.Label109.Name = "Label109"
        Me.Label109.Size = New System.Drawing.Size(79, 13)
        Me.Label109.TabIndex = 194
        Me.Label109.Text = "Boundary Text:"
        '
        'Label97
        '
        Me.Label97.AutoSize = True
        Me.Label97.BackColor = System.Drawing.Color.Gray
        Me.Label97.BorderStyle = System.Windows.Forms.BorderStyle.FixedSingle
        Me.Label97.Font = New System.Drawing.Font("Microsoft Sans Serif", 8.25!, System.Drawing.FontStyle.Regular, System.Drawing.GraphicsUnit.Point, CType(0, Byte))
        Me.Label97.ForeColor = System.Drawing.Color.White
        Me.Label97.Location = New System.Drawing.Point(3, 2)
        Me.Label97.Name = "Label97"
        Me.Label97.Size = New System.Drawing.Size(77, 15)
        Me.Label97.TabIndex = 193
    End Sub
End Class
