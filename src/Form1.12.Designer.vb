Partial Class Form1
    Inherits System.Windows.Forms.Form

    'NOTE: The following procedure is required by the Windows Form Designer
    'It can be modified using the Windows Form Designer.  
    'Do not modify it using the code editor.
    <System.Diagnostics.DebuggerStepThrough()> _
    Private Sub InitializeComponentPart3()
        '
        'mark_lab
        '
        Me.mark_lab.Font = New System.Drawing.Font("Microsoft Sans Serif", 8.25!, System.Drawing.FontStyle.Regular, System.Drawing.GraphicsUnit.Point, CType(0, Byte))
        Me.mark_lab.Location = New System.Drawing.Point(3, 3)
        Me.mark_lab.Name = "mark_lab"
        Me.mark_lab.Size = New System.Drawing.Size(44, 20)
        Me.mark_lab.TabIndex = 0
        Me.mark_lab.Text = "Mark"
        Me.mark_lab.TextAlign = System.Drawing.ContentAlignment.MiddleCenter
        '
        'Button51
        '
        Me.Button51.BackColor = System.Drawing.SystemColors.ControlLight
        Me.Button51.Location = New System.Drawing.Point(4, 25)
        Me.Button51.Name = "Button51"
        Me.Button51.Size = New System.Drawing.Size(78, 21)
        Me.Button51.TabIndex = 31
        Me.Button51.TabStop = False
        Me.Button51.Text = "Update/Add"
        Me.Button51.UseVisualStyleBackColor = False
        '
        'Button12
        '
        Me.Button12.BackColor = System.Drawing.SystemColors.ControlLight
        Me.Button12.Location = New System.Drawing.Point(3, 3)
        Me.Button12.Name = "Button12"
        Me.Button12.Size = New System.Drawing.Size(78, 21)
        Me.Button12.TabIndex = 0
        Me.Button12.TabStop = False
        Me.Button12.Text = "Update List"
        Me.Button12.UseVisualStyleBackColor = False
        '
        'ed_lab
        '
        Me.ed_lab.BackColor = System.Drawing.Color.Red
        Me.ed_lab.BorderStyle = System.Windows.Forms.BorderStyle.FixedSingle
        Me.ed_lab.Font = New System.Drawing.Font("Microsoft Sans Serif", 8.25!, System.Drawing.FontStyle.Regular, System.Drawing.GraphicsUnit.Point, CType(0, Byte))
        Me.ed_lab.ForeColor = System.Drawing.Color.White
        Me.ed_lab.Location = New System.Drawing.Point(107, 30)
        Me.ed_lab.Name = "ed_lab"
        Me.ed_lab.Size = New System.Drawing.Size(127, 17)
        Me.ed_lab.TabIndex = 0
        Me.ed_lab.Text = "ERROR IN DATA"
        Me.ed_lab.TextAlign = System.Drawing.ContentAlignment.MiddleCenter
        '
        'es_rpr_pan
        '
        Me.es_rpr_pan.BackColor = System.Drawing.SystemColors.ControlLightLight
        Me.es_rpr_pan.Controls.Add(Me.r_rp)
        Me.es_rpr_pan.Controls.Add(Me.s_rp)
        Me.es_rpr_pan.Controls.Add(Me.a_rp)
        Me.es_rpr_pan.Controls.Add(Me.Label9)
        Me.es_rpr_pan.Controls.Add(Me.Label63)
        Me.es_rpr_pan.Controls.Add(Me.Label64)
        Me.es_rpr_pan.Controls.Add(Me.rpr_cb)
        Me.es_rpr_pan.Controls.Add(Me.rpr_def_tb)
        Me.es_rpr_pan.Controls.Add(Me.Button35)
        Me.es_rpr_pan.Location = New System.Drawing.Point(7, 838)
        Me.es_rpr_pan.Name = "es_rpr_pan"
        Me.es_rpr_pan.Size = New System.Drawing.Size(493, 55)
        Me.es_rpr_pan.TabIndex = 51
        '
        'r_rp
        '
        Me.r_rp.BackColor = System.Drawing.Color.White
        Me.r_rp.BorderStyle = System.Windows.Forms.BorderStyle.Fixed3D
        Me.r_rp.ForeColor = System.Drawing.SystemColors.ControlDarkDark
        Me.r_rp.Location = New System.Drawing.Point(84, 4)
        Me.r_rp.Name = "r_rp"
        Me.r_rp.Size = New System.Drawing.Size(55, 20)
        Me.r_rp.TabIndex = 35
        Me.r_rp.Text = " "
        Me.r_rp.TextAlign = System.Drawing.ContentAlignment.MiddleLeft
        '
        's_rp
        '
        Me.s_rp.BackColor = System.Drawing.Color.White
        Me.s_rp.BorderStyle = System.Windows.Forms.BorderStyle.Fixed3D
        Me.s_rp.ForeColor = System.Drawing.SystemColors.ControlDarkDark
        Me.s_rp.Location = New System.Drawing.Point(147, 29)
        Me.s_rp.Name = "s_rp"
        Me.s_rp.Size = New System.Drawing.Size(45, 20)
        Me.s_rp.TabIndex = 0
        Me.s_rp.Text = " "
        Me.s_rp.TextAlign = System.Drawing.ContentAlignment.MiddleLeft
        '
        'a_rp
        '
        Me.a_rp.BackColor = System.Drawing.Color.White
        Me.a_rp.BorderStyle = System.Windows.Forms.BorderStyle.Fixed3D
        Me.a_rp.ForeColor = System.Drawing.SystemColors.ControlDarkDark
        Me.a_rp.Location = New System.Drawing.Point(43, 29)
        Me.a_rp.Name = "a_rp"
        Me.a_rp.Size = New System.Drawing.Size(42, 20)
        Me.a_rp.TabIndex = 0
        Me.a_rp.Text = " "
        Me.a_rp.TextAlign = System.Drawing.ContentAlignment.MiddleLeft
        '
        'Label63
        '
        Me.Label63.AutoSize = True
        Me.Label63.ForeColor = System.Drawing.SystemColors.ControlDarkDark
        Me.Label63.Location = New System.Drawing.Point(6, 33)
        Me.Label63.Name = "Label63"
        Me.Label63.Size = New System.Drawing.Size(32, 13)
        Me.Label63.TabIndex = 0
        Me.Label63.Text = "Area:"
        '
        'Label64
        '
        Me.Label64.AutoSize = True
        Me.Label64.ForeColor = System.Drawing.SystemColors.ControlDarkDark
        Me.Label64.Location = New System.Drawing.Point(96, 32)
        Me.Label64.Name = "Label64"
        Me.Label64.Size = New System.Drawing.Size(46, 13)
        Me.Label64.TabIndex = 0
        Me.Label64.Text = "Straight:"
        '
        'rpr_cb
        '
        Me.rpr_cb.AutoSize = True
        Me.rpr_cb.BackColor = System.Drawing.Color.Transparent
        Me.rpr_cb.ForeColor = System.Drawing.SystemColors.ControlDarkDark
        Me.rpr_cb.Location = New System.Drawing.Point(213, 6)
        Me.rpr_cb.Name = "rpr_cb"
        Me.rpr_cb.RightToLeft = System.Windows.Forms.RightToLeft.Yes
        Me.rpr_cb.Size = New System.Drawing.Size(89, 17)
        Me.rpr_cb.TabIndex = 33
        Me.rpr_cb.TabStop = False
        Me.rpr_cb.Text = "Overide RPR"
        Me.rpr_cb.UseVisualStyleBackColor = False
        '
        'Button35
        '
        Me.Button35.BackColor = System.Drawing.Color.FromArgb(CType(CType(255, Byte), Integer), CType(CType(192, Byte), Integer), CType(CType(128, Byte), Integer))
        Me.Button35.Font = New System.Drawing.Font("Microsoft Sans Serif", 8.25!, System.Drawing.FontStyle.Regular, System.Drawing.GraphicsUnit.Point, CType(0, Byte))
        Me.Button35.Location = New System.Drawing.Point(433, 3)
        Me.Button35.Name = "Button35"
        Me.Button35.Size = New System.Drawing.Size(16, 20)
        Me.Button35.TabIndex = 0
        Me.Button35.TabStop = False
        Me.Button35.Text = "?"
        Me.Button35.UseVisualStyleBackColor = False
        '
        'es_tt_pan
        '
        Me.es_tt_pan.BackColor = System.Drawing.SystemColors.ControlLightLight
        Me.es_tt_pan.Controls.Add(Me.Button9)
        Me.es_tt_pan.Controls.Add(Me.nf_lab)
        Me.es_tt_pan.Controls.Add(Me.nam_lb)
        Me.es_tt_pan.Controls.Add(Me.Button14)
        Me.es_tt_pan.Controls.Add(Me.stm_lab)
        Me.es_tt_pan.Controls.Add(Me.Button48)
        Me.es_tt_pan.Controls.Add(Me.Button62)
        Me.es_tt_pan.Controls.Add(Me.Button65)
        Me.es_tt_pan.Controls.Add(Me.mname_lb)
        Me.es_tt_pan.Controls.Add(Me.Button18)
        Me.es_tt_pan.Controls.Add(Me.mname_cb)
        Me.es_tt_pan.Controls.Add(Me.Label25)
        Me.es_tt_pan.Controls.Add(Me.cat_combo)
        Me.es_tt_pan.Controls.Add(Me.Button52)
        Me.es_tt_pan.Controls.Add(Me.age_combo)
        Me.es_tt_pan.Controls.Add(Me.jii)
        Me.es_tt_pan.Controls.Add(Me.tag_tb)
        Me.es_tt_pan.Controls.Add(Me.Label17)
        Me.es_tt_pan.Controls.Add(Me.ccb)
        Me.es_tt_pan.Controls.Add(Me.Label40)
        Me.es_tt_pan.Controls.Add(Me.typ_combo)
        Me.es_tt_pan.ForeColor = System.Drawing.SystemColors.Control
        Me.es_tt_pan.Location = New System.Drawing.Point(3, 3)
        Me.es_tt_pan.Name = "es_tt_pan"
        Me.es_tt_pan.Size = New System.Drawing.Size(496, 126)
        Me.es_tt_pan.TabIndex = 50
        '
        'nam_lb
        '
        Me.nam_lb.FormattingEnabled = True
        Me.nam_lb.Location = New System.Drawing.Point(42, 29)
        Me.nam_lb.Name = "nam_lb"
        Me.nam_lb.Size = New System.Drawing.Size(296, 21)
        Me.nam_lb.TabIndex = 62
        '
        'mname_lb
        '
        Me.mname_lb.FormattingEnabled = True
        Me.mname_lb.Location = New System.Drawing.Point(41, 53)
        Me.mname_lb.Name = "mname_lb"
        Me.mname_lb.Size = New System.Drawing.Size(298, 69)
        Me.mname_lb.TabIndex = 56
        Me.mname_lb.TabStop = False
        '
        'mname_cb
        '
        Me.mname_cb.AutoSize = True
        Me.mname_cb.BackColor = System.Drawing.Color.Transparent
        Me.mname_cb.ForeColor = System.Drawing.SystemColors.ControlDarkDark
        Me.mname_cb.Location = New System.Drawing.Point(383, 32)
        Me.mname_cb.Name = "mname_cb"
        Me.mname_cb.RightToLeft = System.Windows.Forms.RightToLeft.No
        Me.mname_cb.Size = New System.Drawing.Size(62, 17)
        Me.mname_cb.TabIndex = 35
        Me.mname_cb.TabStop = False
        Me.mname_cb.Text = "Multiple"
        Me.mname_cb.UseVisualStyleBackColor = False
        '
        'cat_combo
        '
        Me.cat_combo.FormattingEnabled = True
        Me.cat_combo.Location = New System.Drawing.Point(429, 4)
        Me.cat_combo.Name = "cat_combo"
        Me.cat_combo.Size = New System.Drawing.Size(64, 21)
        Me.cat_combo.TabIndex = 5
        '
        'age_combo
        '
        Me.age_combo.FormattingEnabled = True
        Me.age_combo.Location = New System.Drawing.Point(302, 4)
        Me.age_combo.Name = "age_combo"
        Me.age_combo.Size = New System.Drawing.Size(68, 21)
        Me.age_combo.TabIndex = 4
        '
        'Label40
        '
        Me.Label40.AutoSize = True
        Me.Label40.ForeColor = System.Drawing.SystemColors.ControlDarkDark
        Me.Label40.Location = New System.Drawing.Point(3, 7)
        Me.Label40.Name = "Label40"
        Me.Label40.Size = New System.Drawing.Size(34, 13)
        Me.Label40.TabIndex = 0
        Me.Label40.Text = "Type:"
        '
        'es_pc_pan
        '
        Me.es_pc_pan.BackColor = System.Drawing.SystemColors.ControlLightLight
        Me.es_pc_pan.Controls.Add(Me.le_combo)
        Me.es_pc_pan.Controls.Add(Me.pc_combo)
        Me.es_pc_pan.Controls.Add(Me.Label21)
        Me.es_pc_pan.Controls.Add(Me.Label14)
        Me.es_pc_pan.Controls.Add(Me.tpo_tb)
        Me.es_pc_pan.Controls.Add(Me.Label19)
        Me.es_pc_pan.Location = New System.Drawing.Point(4, 419)
        Me.es_pc_pan.Name = "es_pc_pan"
        Me.es_pc_pan.Size = New System.Drawing.Size(496, 28)
        Me.es_pc_pan.TabIndex = 49
        '
        'le_combo
        '
        Me.le_combo.FormattingEnabled = True
        Me.le_combo.Location = New System.Drawing.Point(207, 3)
        Me.le_combo.Name = "le_combo"
        Me.le_combo.Size = New System.Drawing.Size(106, 21)
        Me.le_combo.TabIndex = 16
        '
        'pc_combo
        '
        Me.pc_combo.FormattingEnabled = True
        Me.pc_combo.Location = New System.Drawing.Point(32, 4)
        Me.pc_combo.Name = "pc_combo"
        Me.pc_combo.Size = New System.Drawing.Size(99, 21)
        Me.pc_combo.TabIndex = 15
        '
        'es_hgt_pan
        '
        Me.es_hgt_pan.BackColor = System.Drawing.SystemColors.ControlLightLight
        Me.es_hgt_pan.Controls.Add(Me.fsbd_combo)
        Me.es_hgt_pan.Controls.Add(Me.Label57)
        Me.es_hgt_pan.Controls.Add(Me.fsb_combo)
        Me.es_hgt_pan.Controls.Add(Me.Label49)
        Me.es_hgt_pan.Controls.Add(Me.uhd_co)
        Me.es_hgt_pan.Controls.Add(Me.uhgt_combo)
        Me.es_hgt_pan.Controls.Add(Me.lhgt_combo)
        Me.es_hgt_pan.Controls.Add(Me.hgt_combo)
        Me.es_hgt_pan.Controls.Add(Me.Button5)
        Me.es_hgt_pan.Controls.Add(Me.Label11)
        Me.es_hgt_pan.Controls.Add(Me.Label26)
        Me.es_hgt_pan.Controls.Add(Me.Label7)
        Me.es_hgt_pan.Controls.Add(Me.uh_db)
        Me.es_hgt_pan.Controls.Add(Me.Label70)
        Me.es_hgt_pan.Location = New System.Drawing.Point(3, 330)
        Me.es_hgt_pan.Name = "es_hgt_pan"
        Me.es_hgt_pan.Size = New System.Drawing.Size(496, 54)
        Me.es_hgt_pan.TabIndex = 47
        '
        'fsbd_combo
        '
        Me.fsbd_combo.DropDownStyle = System.Windows.Forms.ComboBoxStyle.DropDownList
        Me.fsbd_combo.FormattingEnabled = True
        Me.fsbd_combo.Location = New System.Drawing.Point(331, 29)
        Me.fsbd_combo.Name = "fsbd_combo"
        Me.fsbd_combo.Size = New System.Drawing.Size(66, 21)
        Me.fsbd_combo.TabIndex = 46
        '
        'Label57
        '
        Me.Label57.AutoSize = True
        Me.Label57.ForeColor = System.Drawing.SystemColors.ControlDarkDark
        Me.Label57.Location = New System.Drawing.Point(278, 30)
        Me.Label57.Name = "Label57"
        Me.Label57.Size = New System.Drawing.Size(49, 13)
        Me.Label57.TabIndex = 45
        Me.Label57.Text = "FSB Brg:"
        Me.Label57.TextAlign = System.Drawing.ContentAlignment.MiddleRight
        '
        'fsb_combo
        '
        Me.fsb_combo.FormattingEnabled = True
        Me.fsb_combo.Location = New System.Drawing.Point(196, 29)
        Me.fsb_combo.Name = "fsb_combo"
        Me.fsb_combo.Size = New System.Drawing.Size(66, 21)
        Me.fsb_combo.TabIndex = 44
        '
        'Label49
        '
        Me.Label49.AutoSize = True
        Me.Label49.ForeColor = System.Drawing.SystemColors.ControlDarkDark
        Me.Label49.Location = New System.Drawing.Point(143, 31)
        Me.Label49.Name = "Label49"
        Me.Label49.Size = New System.Drawing.Size(50, 13)
        Me.Label49.TabIndex = 43
        Me.Label49.Text = "FSB Hgt:"
        Me.Label49.TextAlign = System.Drawing.ContentAlignment.MiddleRight
        '
        'uhd_co
        '
        Me.uhd_co.FormattingEnabled = True
        Me.uhd_co.Location = New System.Drawing.Point(345, 4)
        Me.uhd_co.Name = "uhd_co"
        Me.uhd_co.Size = New System.Drawing.Size(44, 21)
        Me.uhd_co.TabIndex = 14
        Me.uhd_co.TabStop = False
        '
        'uhgt_combo
        '
        Me.uhgt_combo.FormattingEnabled = True
        Me.uhgt_combo.Location = New System.Drawing.Point(196, 4)
        Me.uhgt_combo.Name = "uhgt_combo"
        Me.uhgt_combo.Size = New System.Drawing.Size(66, 21)
        Me.uhgt_combo.TabIndex = 13
        '
        'lhgt_combo
        '
        Me.lhgt_combo.FormattingEnabled = True
        Me.lhgt_combo.Location = New System.Drawing.Point(66, 30)
        Me.lhgt_combo.Name = "lhgt_combo"
        Me.lhgt_combo.Size = New System.Drawing.Size(66, 21)
        Me.lhgt_combo.TabIndex = 12
        '
        'hgt_combo
        '
        Me.hgt_combo.FormattingEnabled = True
        Me.hgt_combo.Location = New System.Drawing.Point(66, 4)
        Me.hgt_combo.Name = "hgt_combo"
        Me.hgt_combo.Size = New System.Drawing.Size(66, 21)
        Me.hgt_combo.TabIndex = 11
        '
        'Button5
        '
        Me.Button5.BackColor = System.Drawing.Color.FromArgb(CType(CType(255, Byte), Integer), CType(CType(192, Byte), Integer), CType(CType(128, Byte), Integer))
        Me.Button5.Font = New System.Drawing.Font("Microsoft Sans Serif", 8.25!, System.Drawing.FontStyle.Regular, System.Drawing.GraphicsUnit.Point, CType(0, Byte))
        Me.Button5.Location = New System.Drawing.Point(474, 4)
        Me.Button5.Name = "Button5"
        Me.Button5.Size = New System.Drawing.Size(16, 20)
        Me.Button5.TabIndex = 42
        Me.Button5.TabStop = False
        Me.Button5.Text = "?"
        Me.Button5.UseVisualStyleBackColor = False
        '
        'uh_db
        '
        Me.uh_db.AutoSize = True
        Me.uh_db.BackColor = System.Drawing.Color.Transparent
        Me.uh_db.ForeColor = System.Drawing.SystemColors.ControlDarkDark
        Me.uh_db.Location = New System.Drawing.Point(412, 6)
        Me.uh_db.Name = "uh_db"
        Me.uh_db.RightToLeft = System.Windows.Forms.RightToLeft.No
        Me.uh_db.Size = New System.Drawing.Size(64, 17)
        Me.uh_db.TabIndex = 34
        Me.uh_db.TabStop = False
        Me.uh_db.Text = "Disable "
        Me.uh_db.UseVisualStyleBackColor = False
        '
        'Label70
        '
        Me.Label70.AutoSize = True
        Me.Label70.BackColor = System.Drawing.Color.Transparent
        Me.Label70.ForeColor = System.Drawing.SystemColors.ControlDarkDark
        Me.Label70.Location = New System.Drawing.Point(284, 7)
        Me.Label70.Name = "Label70"
        Me.Label70.Size = New System.Drawing.Size(64, 13)
        Me.Label70.TabIndex = 36
        Me.Label70.Text = "U/Hgt Disp:"
        '
        'es_can_pan
        '
        Me.es_can_pan.AutoScroll = True
        Me.es_can_pan.BackColor = System.Drawing.SystemColors.ControlLightLight
        Me.es_can_pan.Controls.Add(Me.uw_co)
        Me.es_can_pan.Controls.Add(Me.ue_co)
        Me.es_can_pan.Controls.Add(Me.us_co)
        Me.es_can_pan.Controls.Add(Me.un_co)
        Me.es_can_pan.Controls.Add(Me.csw_co)
        Me.es_can_pan.Controls.Add(Me.cse_co)
        Me.es_can_pan.Controls.Add(Me.css_co)
        Me.es_can_pan.Controls.Add(Me.csn_co)
        Me.es_can_pan.Controls.Add(Me.Panel39)
        Me.es_can_pan.Controls.Add(Me.Button53)
        Me.es_can_pan.Controls.Add(Me.Panel36)
        Me.es_can_pan.Controls.Add(Me.Label3)
        Me.es_can_pan.Controls.Add(Me.Label6)
        Me.es_can_pan.Controls.Add(Me.Label4)
        Me.es_can_pan.Controls.Add(Me.Label32)
        Me.es_can_pan.Controls.Add(Me.Label5)
        Me.es_can_pan.Controls.Add(Me.Label27)
        Me.es_can_pan.Controls.Add(Me.Label33)
        Me.es_can_pan.Controls.Add(Me.Label34)
        Me.es_can_pan.Location = New System.Drawing.Point(4, 454)
        Me.es_can_pan.Name = "es_can_pan"
        Me.es_can_pan.Size = New System.Drawing.Size(496, 94)
        Me.es_can_pan.TabIndex = 0
        '
        'uw_co
        '
        Me.uw_co.FormattingEnabled = True
        Me.uw_co.Location = New System.Drawing.Point(266, 69)
        Me.uw_co.Name = "uw_co"
        Me.uw_co.Size = New System.Drawing.Size(46, 21)
        Me.uw_co.TabIndex = 26
        Me.uw_co.TabStop = False
        '
        'ue_co
        '
        Me.ue_co.FormattingEnabled = True
        Me.ue_co.Location = New System.Drawing.Point(266, 25)
        Me.ue_co.Name = "ue_co"
        Me.ue_co.Size = New System.Drawing.Size(46, 21)
        Me.ue_co.TabIndex = 25
        Me.ue_co.TabStop = False
        '
        'us_co
        '
        Me.us_co.FormattingEnabled = True
        Me.us_co.Location = New System.Drawing.Point(266, 47)
        Me.us_co.Name = "us_co"
        Me.us_co.Size = New System.Drawing.Size(46, 21)
        Me.us_co.TabIndex = 24
        Me.us_co.TabStop = False
        '
        'un_co
        '
        Me.un_co.FormattingEnabled = True
        Me.un_co.Location = New System.Drawing.Point(266, 3)
        Me.un_co.Name = "un_co"
        Me.un_co.Size = New System.Drawing.Size(46, 21)
        Me.un_co.TabIndex = 23
        Me.un_co.TabStop = False
        '
        'csw_co
        '
        Me.csw_co.FormattingEnabled = True
        Me.csw_co.Location = New System.Drawing.Point(79, 69)
        Me.csw_co.Name = "csw_co"
        Me.csw_co.Size = New System.Drawing.Size(46, 21)
        Me.csw_co.TabIndex = 22
        '
        'cse_co
        '
        Me.cse_co.FormattingEnabled = True
        Me.cse_co.Location = New System.Drawing.Point(79, 25)
        Me.cse_co.Name = "cse_co"
        Me.cse_co.Size = New System.Drawing.Size(46, 21)
        Me.cse_co.TabIndex = 21
        '
        'css_co
        '
        Me.css_co.FormattingEnabled = True
        Me.css_co.Location = New System.Drawing.Point(79, 47)
        Me.css_co.Name = "css_co"
        Me.css_co.Size = New System.Drawing.Size(46, 21)
        Me.css_co.TabIndex = 20
        '
        'csn_co
        '
        Me.csn_co.FormattingEnabled = True
        Me.csn_co.Location = New System.Drawing.Point(79, 3)
        Me.csn_co.Name = "csn_co"
        Me.csn_co.Size = New System.Drawing.Size(46, 21)
        Me.csn_co.TabIndex = 18
        '
        'Panel39
        '
        Me.Panel39.BackColor = System.Drawing.SystemColors.ControlLightLight
        Me.Panel39.BorderStyle = System.Windows.Forms.BorderStyle.Fixed3D
        Me.Panel39.Controls.Add(Me.Button54)
        Me.Panel39.Controls.Add(Me.su_combo)
        Me.Panel39.Controls.Add(Me.Label83)
        Me.Panel39.Location = New System.Drawing.Point(136, 34)
        Me.Panel39.Name = "Panel39"
        Me.Panel39.Size = New System.Drawing.Size(72, 50)
        Me.Panel39.TabIndex = 53
        '
        'su_combo
        '
        Me.su_combo.DropDownStyle = System.Windows.Forms.ComboBoxStyle.DropDownList
        Me.su_combo.FormattingEnabled = True
        Me.su_combo.Items.AddRange(New Object() {"+0", "+1", "+2", "+3", "+4", "+5", "+6", "+7", "+8", "+9", "+10", "+11", "+12"})
        Me.su_combo.Location = New System.Drawing.Point(2, 19)
        Me.su_combo.Name = "su_combo"
        Me.su_combo.Size = New System.Drawing.Size(47, 21)
        Me.su_combo.TabIndex = 27
        Me.su_combo.TabStop = False
        '
        'Label83
        '
        Me.Label83.AutoSize = True
        Me.Label83.ForeColor = System.Drawing.SystemColors.ControlDarkDark
        Me.Label83.Location = New System.Drawing.Point(4, 4)
        Me.Label83.Name = "Label83"
        Me.Label83.Size = New System.Drawing.Size(56, 13)
        Me.Label83.TabIndex = 35
        Me.Label83.Text = "Set U/Hgt"
        '
        'Panel36
        '
        Me.Panel36.BackColor = System.Drawing.SystemColors.Control
        Me.Panel36.Controls.Add(Me.ucd_co)
        Me.Panel36.Controls.Add(Me.Label72)
        Me.Panel36.Controls.Add(Me.uc_db)
        Me.Panel36.Controls.Add(Me.Button6)
        Me.Panel36.Location = New System.Drawing.Point(360, 6)
        Me.Panel36.Name = "Panel36"
        Me.Panel36.Size = New System.Drawing.Size(115, 78)
        Me.Panel36.TabIndex = 32
        '
        'ucd_co
        '
        Me.ucd_co.FormattingEnabled = True
        Me.ucd_co.Location = New System.Drawing.Point(6, 25)
        Me.ucd_co.Name = "ucd_co"
        Me.ucd_co.Size = New System.Drawing.Size(100, 21)
        Me.ucd_co.TabIndex = 29
        Me.ucd_co.TabStop = False
        '
        'Label72
        '
        Me.Label72.AutoSize = True
        Me.Label72.BackColor = System.Drawing.Color.Transparent
        Me.Label72.ForeColor = System.Drawing.SystemColors.ControlDarkDark
        Me.Label72.Location = New System.Drawing.Point(3, 6)
        Me.Label72.Name = "Label72"
        Me.Label72.Size = New System.Drawing.Size(111, 13)
        Me.Label72.TabIndex = 37
        Me.Label72.Text = "Ultimate Canopy Disp:"
        '
        'uc_db
        '
        Me.uc_db.AutoSize = True
        Me.uc_db.BackColor = System.Drawing.Color.Transparent
        Me.uc_db.ForeColor = System.Drawing.SystemColors.ControlDarkDark
        Me.uc_db.Location = New System.Drawing.Point(11, 53)
        Me.uc_db.Name = "uc_db"
        Me.uc_db.RightToLeft = System.Windows.Forms.RightToLeft.No
        Me.uc_db.Size = New System.Drawing.Size(64, 17)
        Me.uc_db.TabIndex = 38
        Me.uc_db.TabStop = False
        Me.uc_db.Text = "Disable "
        Me.uc_db.UseVisualStyleBackColor = False
        '
        'Button6
        '
        Me.Button6.BackColor = System.Drawing.Color.FromArgb(CType(CType(255, Byte), Integer), CType(CType(192, Byte), Integer), CType(CType(128, Byte), Integer))
        Me.Button6.Font = New System.Drawing.Font("Microsoft Sans Serif", 8.25!, System.Drawing.FontStyle.Regular, System.Drawing.GraphicsUnit.Point, CType(0, Byte))
        Me.Button6.Location = New System.Drawing.Point(91, 50)
        Me.Button6.Name = "Button6"
        Me.Button6.Size = New System.Drawing.Size(16, 20)
        Me.Button6.TabIndex = 43
        Me.Button6.TabStop = False
        Me.Button6.Text = "?"
        Me.Button6.UseVisualStyleBackColor = False
        '
        'Label32
        '
        Me.Label32.AutoSize = True
        Me.Label32.ForeColor = System.Drawing.SystemColors.ControlDarkDark
        Me.Label32.Location = New System.Drawing.Point(214, 50)
        Me.Label32.Name = "Label32"
        Me.Label32.Size = New System.Drawing.Size(54, 13)
        Me.Label32.TabIndex = 0
        Me.Label32.Text = "Ult South:"
        '
        'Label27
        '
        Me.Label27.AutoSize = True
        Me.Label27.ForeColor = System.Drawing.SystemColors.ControlDarkDark
        Me.Label27.Location = New System.Drawing.Point(214, 28)
        Me.Label27.Name = "Label27"
        Me.Label27.Size = New System.Drawing.Size(47, 13)
        Me.Label27.TabIndex = 0
        Me.Label27.Text = "Ult East:"
        '
        'Label33
        '
        Me.Label33.AutoSize = True
        Me.Label33.ForeColor = System.Drawing.SystemColors.ControlDarkDark
        Me.Label33.Location = New System.Drawing.Point(214, 70)
        Me.Label33.Name = "Label33"
        Me.Label33.Size = New System.Drawing.Size(51, 13)
        Me.Label33.TabIndex = 0
        Me.Label33.Text = "Ult West:"
        '
        'Label34
        '
        Me.Label34.AutoSize = True
        Me.Label34.ForeColor = System.Drawing.SystemColors.ControlDarkDark
        Me.Label34.Location = New System.Drawing.Point(214, 7)
        Me.Label34.Name = "Label34"
        Me.Label34.Size = New System.Drawing.Size(52, 13)
        Me.Label34.TabIndex = 0
        Me.Label34.Text = "Ult North:"
        '
        'es_xy_pan
        '
        Me.es_xy_pan.BackColor = System.Drawing.SystemColors.ControlLightLight
        Me.es_xy_pan.Controls.Add(Me.pat_cb)
        Me.es_xy_pan.Controls.Add(Me.pata_cb)
        Me.es_xy_pan.Controls.Add(Me.Button8)
        Me.es_xy_pan.Controls.Add(Me.Label15)
        Me.es_xy_pan.Controls.Add(Me.pmxy_t)
        Me.es_xy_pan.Controls.Add(Me.zpos_tb)
        Me.es_xy_pan.Controls.Add(Me.zpos_lab)
        Me.es_xy_pan.Controls.Add(Me.pmxy_b)
        Me.es_xy_pan.Controls.Add(Me.Label18)
        Me.es_xy_pan.Controls.Add(Me.yp_tb)
        Me.es_xy_pan.Controls.Add(Me.xp_tb)
        Me.es_xy_pan.Location = New System.Drawing.Point(6, 901)
        Me.es_xy_pan.Name = "es_xy_pan"
        Me.es_xy_pan.Size = New System.Drawing.Size(494, 82)
        Me.es_xy_pan.TabIndex = 0
        '
        'pat_cb
        '
        Me.pat_cb.AutoSize = True
        Me.pat_cb.BackColor = System.Drawing.Color.Transparent
        Me.pat_cb.ForeColor = System.Drawing.SystemColors.ControlDarkDark
        Me.pat_cb.Location = New System.Drawing.Point(5, 58)
        Me.pat_cb.Name = "pat_cb"
        Me.pat_cb.RightToLeft = System.Windows.Forms.RightToLeft.No
        Me.pat_cb.Size = New System.Drawing.Size(135, 17)
        Me.pat_cb.TabIndex = 50
        Me.pat_cb.TabStop = False
        Me.pat_cb.Text = "Plot Object as If a Tree"
        Me.pat_cb.UseVisualStyleBackColor = False
        '
        'pata_cb
        '
        Me.pata_cb.BackColor = System.Drawing.Color.FromArgb(CType(CType(255, Byte), Integer), CType(CType(192, Byte), Integer), CType(CType(128, Byte), Integer))
        Me.pata_cb.Font = New System.Drawing.Font("Microsoft Sans Serif", 8.25!, System.Drawing.FontStyle.Regular, System.Drawing.GraphicsUnit.Point, CType(0, Byte))
        Me.pata_cb.Location = New System.Drawing.Point(143, 56)
        Me.pata_cb.Name = "pata_cb"
        Me.pata_cb.Size = New System.Drawing.Size(16, 20)
        Me.pata_cb.TabIndex = 44
        Me.pata_cb.TabStop = False
        Me.pata_cb.Text = "?"
        Me.pata_cb.UseVisualStyleBackColor = False
        '
        'Button8
        '
        Me.Button8.BackColor = System.Drawing.Color.FromArgb(CType(CType(255, Byte), Integer), CType(CType(192, Byte), Integer), CType(CType(128, Byte), Integer))
        Me.Button8.Font = New System.Drawing.Font("Microsoft Sans Serif", 8.25!, System.Drawing.FontStyle.Regular, System.Drawing.GraphicsUnit.Point, CType(0, Byte))
        Me.Button8.Location = New System.Drawing.Point(467, 32)
        Me.Button8.Name = "Button8"
        Me.Button8.Size = New System.Drawing.Size(16, 20)
        Me.Button8.TabIndex = 46
        Me.Button8.TabStop = False
        Me.Button8.Text = "?"
        Me.Button8.UseVisualStyleBackColor = False
        '
        'pmxy_t
        '
        Me.pmxy_t.AutoSize = True
        Me.pmxy_t.ForeColor = System.Drawing.SystemColors.ControlDarkDark
        Me.pmxy_t.Location = New System.Drawing.Point(253, 32)
        Me.pmxy_t.Name = "pmxy_t"
        Me.pmxy_t.Size = New System.Drawing.Size(208, 17)
        Me.pmxy_t.TabIndex = 31
        Me.pmxy_t.Text = "Plot Multiple  X/Y  Positions as Objects"
        Me.pmxy_t.UseVisualStyleBackColor = True
        '
        'pmxy_b
        '
        Me.pmxy_b.AutoSize = True
        Me.pmxy_b.ForeColor = System.Drawing.SystemColors.ControlDarkDark
        Me.pmxy_b.Location = New System.Drawing.Point(7, 32)
        Me.pmxy_b.Name = "pmxy_b"
        Me.pmxy_b.Size = New System.Drawing.Size(217, 17)
        Me.pmxy_b.TabIndex = 30
        Me.pmxy_b.Text = "Plot Multiple  X/Y  Positions as Boundary"
        Me.pmxy_b.UseVisualStyleBackColor = True
        '
        'TabPage6
        '
        Me.TabPage6.Controls.Add(Me.er_tb)
        Me.TabPage6.Location = New System.Drawing.Point(4, 22)
        Me.TabPage6.Name = "TabPage6"
        Me.TabPage6.Padding = New System.Windows.Forms.Padding(3)
        Me.TabPage6.Size = New System.Drawing.Size(526, 445)
        Me.TabPage6.TabIndex = 1
        Me.TabPage6.Text = "Errors"
        Me.TabPage6.UseVisualStyleBackColor = True
        '
        'er_tb
        '
        Me.er_tb.BackColor = System.Drawing.Color.FromArgb(CType(CType(224, Byte), Integer), CType(CType(224, Byte), Integer), CType(CType(224, Byte), Integer))
        Me.er_tb.Dock = System.Windows.Forms.DockStyle.Fill
        Me.er_tb.ForeColor = System.Drawing.Color.Black
        Me.er_tb.Location = New System.Drawing.Point(3, 3)
        Me.er_tb.Multiline = True
        Me.er_tb.Name = "er_tb"
        Me.er_tb.ReadOnly = True
        Me.er_tb.ScrollBars = System.Windows.Forms.ScrollBars.Vertical
        Me.er_tb.Size = New System.Drawing.Size(520, 439)
        Me.er_tb.TabIndex = 27
        Me.er_tb.TabStop = False
        Me.er_tb.Text = "TextBox1"
        '
        'TabPage7
        '
        Me.TabPage7.Controls.Add(Me.xrb)
        Me.TabPage7.Location = New System.Drawing.Point(4, 22)
        Me.TabPage7.Name = "TabPage7"
        Me.TabPage7.Size = New System.Drawing.Size(526, 445)
        Me.TabPage7.TabIndex = 2
        Me.TabPage7.Text = "Preview"
        Me.TabPage7.UseVisualStyleBackColor = True
        '
        'xrb
        '
        Me.xrb.BackColor = System.Drawing.Color.White
        Me.xrb.BorderStyle = System.Windows.Forms.BorderStyle.Fixed3D
        Me.xrb.Dock = System.Windows.Forms.DockStyle.Fill
        Me.xrb.Location = New System.Drawing.Point(0, 0)
        Me.xrb.Name = "xrb"
        Me.xrb.Size = New System.Drawing.Size(526, 445)
        Me.xrb.TabIndex = 77
        Me.xrb.TabStop = False
        '
        'TabPage4
        '
        Me.TabPage4.Controls.Add(Me.Label60)
        Me.TabPage4.Controls.Add(Me.Label39)
        Me.TabPage4.Controls.Add(Me.pj_notes)
        Me.TabPage4.Controls.Add(Me.Label38)
        Me.TabPage4.Controls.Add(Me.pj_surv)
        Me.TabPage4.Controls.Add(Me.Label37)
        Me.TabPage4.Controls.Add(Me.pj_date)
        Me.TabPage4.Controls.Add(Me.Label36)
        Me.TabPage4.Controls.Add(Me.pj_job)
        Me.TabPage4.Controls.Add(Me.Label35)
        Me.TabPage4.Controls.Add(Me.pj_site)
        Me.TabPage4.Location = New System.Drawing.Point(4, 25)
        Me.TabPage4.Name = "TabPage4"
        Me.TabPage4.Size = New System.Drawing.Size(534, 471)
        Me.TabPage4.TabIndex = 3
        Me.TabPage4.Text = "Job Details"
        Me.TabPage4.UseVisualStyleBackColor = True
        '
        'Label60
        '
        Me.Label60.AutoSize = True
        Me.Label60.Font = New System.Drawing.Font("Microsoft Sans Serif", 9.75!, System.Drawing.FontStyle.Regular, System.Drawing.GraphicsUnit.Point, CType(0, Byte))
        Me.Label60.ForeColor = System.Drawing.Color.FromArgb(CType(CType(0, Byte), Integer), CType(CType(192, Byte), Integer), CType(CType(0, Byte), Integer))
        Me.Label60.Location = New System.Drawing.Point(14, 15)
        Me.Label60.Name = "Label60"
        Me.Label60.Size = New System.Drawing.Size(213, 16)
        Me.Label60.TabIndex = 10
        Me.Label60.Text = "Enter Optional Site/Job Information"
        '
        'Label39
        '
        Me.Label39.AutoSize = True
        Me.Label39.Location = New System.Drawing.Point(14, 184)
        Me.Label39.Name = "Label39"
        Me.Label39.Size = New System.Drawing.Size(38, 13)
        Me.Label39.TabIndex = 9
        Me.Label39.Text = "Notes:"
        '
        'pj_notes
        '
        Me.pj_notes.Location = New System.Drawing.Point(93, 181)
        Me.pj_notes.Multiline = True
        Me.pj_notes.Name = "pj_notes"
        Me.pj_notes.Size = New System.Drawing.Size(403, 276)
        Me.pj_notes.TabIndex = 5
        '
        'Label38
        '
        Me.Label38.AutoSize = True
        Me.Label38.Location = New System.Drawing.Point(14, 150)
        Me.Label38.Name = "Label38"
        Me.Label38.Size = New System.Drawing.Size(52, 13)
        Me.Label38.TabIndex = 7
        Me.Label38.Text = "Surveyor:"
        '
        'pj_surv
        '
        Me.pj_surv.Location = New System.Drawing.Point(93, 147)
        Me.pj_surv.Name = "pj_surv"
        Me.pj_surv.Size = New System.Drawing.Size(403, 20)
        Me.pj_surv.TabIndex = 4
        '
        'Label37
        '
        Me.Label37.AutoSize = True
        Me.Label37.Location = New System.Drawing.Point(14, 118)
        Me.Label37.Name = "Label37"
        Me.Label37.Size = New System.Drawing.Size(33, 13)
        Me.Label37.TabIndex = 5
        Me.Label37.Text = "Date:"
        '
        'pj_date
        '
        Me.pj_date.Location = New System.Drawing.Point(93, 115)
        Me.pj_date.Name = "pj_date"
        Me.pj_date.Size = New System.Drawing.Size(403, 20)
        Me.pj_date.TabIndex = 3
        '
        'Label36
        '
        Me.Label36.AutoSize = True
        Me.Label36.Location = New System.Drawing.Point(14, 84)
        Me.Label36.Name = "Label36"
        Me.Label36.Size = New System.Drawing.Size(44, 13)
        Me.Label36.TabIndex = 3
        Me.Label36.Text = "Job No:"
        '
        'pj_job
        '
        Me.pj_job.Location = New System.Drawing.Point(93, 81)
        Me.pj_job.Name = "pj_job"
        Me.pj_job.Size = New System.Drawing.Size(403, 20)
        Me.pj_job.TabIndex = 2
        '
        'Label35
        '
        Me.Label35.AutoSize = True
        Me.Label35.Location = New System.Drawing.Point(14, 51)
        Me.Label35.Name = "Label35"
        Me.Label35.Size = New System.Drawing.Size(28, 13)
        Me.Label35.TabIndex = 1
        Me.Label35.Text = "Site:"
        '
        'pj_site
        '
        Me.pj_site.Location = New System.Drawing.Point(93, 48)
        Me.pj_site.Name = "pj_site"
        Me.pj_site.Size = New System.Drawing.Size(403, 20)
        Me.pj_site.TabIndex = 1
        '
        'marking_tab
        '
        Me.marking_tab.AutoScroll = True
        Me.marking_tab.Controls.Add(Me.Panel29)
        Me.marking_tab.Controls.Add(Me.Panel25)
        Me.marking_tab.Controls.Add(Me.Panel24)
        Me.marking_tab.Controls.Add(Me.Panel23)
        Me.marking_tab.Controls.Add(Me.Panel6)
        Me.marking_tab.Location = New System.Drawing.Point(4, 25)
        Me.marking_tab.Name = "marking_tab"
        Me.marking_tab.Size = New System.Drawing.Size(534, 471)
        Me.marking_tab.TabIndex = 4
        Me.marking_tab.Text = "Marking"
        Me.marking_tab.UseVisualStyleBackColor = True
        '
        'Panel29
        '
        Me.Panel29.BackColor = System.Drawing.Color.FromArgb(CType(CType(224, Byte), Integer), CType(CType(224, Byte), Integer), CType(CType(224, Byte), Integer))
        Me.Panel29.BorderStyle = System.Windows.Forms.BorderStyle.FixedSingle
        Me.Panel29.Controls.Add(Me.mnot)
        Me.Panel29.Controls.Add(Me.mall)
        Me.Panel29.Controls.Add(Me.Label82)
        Me.Panel29.Controls.Add(Me.Button50)
        Me.Panel29.Location = New System.Drawing.Point(7, 1025)
        Me.Panel29.Name = "Panel29"
        Me.Panel29.Size = New System.Drawing.Size(488, 172)
        Me.Panel29.TabIndex = 80
        '
        'mnot
        '
        Me.mnot.AutoSize = True
        Me.mnot.Location = New System.Drawing.Point(48, 71)
        Me.mnot.Name = "mnot"
        Me.mnot.Size = New System.Drawing.Size(402, 17)
        Me.mnot.TabIndex = 50
        Me.mnot.Text = "Mark all Rows in this Schedule which ARE NOT present within the Selected File"
        Me.mnot.UseVisualStyleBackColor = True
        '
        'mall
        '
        Me.mall.AutoSize = True
        Me.mall.Checked = True
        Me.mall.Location = New System.Drawing.Point(48, 48)
        Me.mall.Name = "mall"
        Me.mall.Size = New System.Drawing.Size(360, 17)
        Me.mall.TabIndex = 49
        Me.mall.TabStop = True
        Me.mall.Text = "Mark all Rows in this Schedule which ARE also within the Selected File"
        Me.mall.UseVisualStyleBackColor = True
        '
        'Label82
        '
        Me.Label82.AutoSize = True
        Me.Label82.BackColor = System.Drawing.Color.LightYellow
        Me.Label82.BorderStyle = System.Windows.Forms.BorderStyle.FixedSingle
        Me.Label82.Location = New System.Drawing.Point(3, 4)
        Me.Label82.Name = "Label82"
        Me.Label82.Size = New System.Drawing.Size(125, 15)
        Me.Label82.TabIndex = 2
        Me.Label82.Text = "Compare ArborCAD Files"
        '
        'Button50
        '
        Me.Button50.BackColor = System.Drawing.SystemColors.Control
        Me.Button50.Location = New System.Drawing.Point(121, 122)
        Me.Button50.Name = "Button50"
        Me.Button50.Size = New System.Drawing.Size(227, 25)
        Me.Button50.TabIndex = 1
        Me.Button50.Text = "Select and Load a File For Comparism"
        Me.Button50.UseVisualStyleBackColor = False
        '
        'Panel25
        '
        Me.Panel25.BackColor = System.Drawing.Color.FromArgb(CType(CType(224, Byte), Integer), CType(CType(224, Byte), Integer), CType(CType(224, Byte), Integer))
        Me.Panel25.BorderStyle = System.Windows.Forms.BorderStyle.FixedSingle
        Me.Panel25.Controls.Add(Me.i_rb)
        Me.Panel25.Controls.Add(Me.mid_tn)
        Me.Panel25.Controls.Add(Me.dm_cb)
        Me.Panel25.Controls.Add(Me.xz)
        Me.Panel25.Controls.Add(Me.co_rb)
        Me.Panel25.Controls.Add(Me.um_rb)
        Me.Panel25.Controls.Add(Me.m_rb)
        Me.Panel25.Controls.Add(Me.Label75)
        Me.Panel25.Location = New System.Drawing.Point(7, 436)
        Me.Panel25.Name = "Panel25"
        Me.Panel25.Size = New System.Drawing.Size(488, 200)
        Me.Panel25.TabIndex = 41
        '
        'i_rb
        '
        Me.i_rb.AutoSize = True
        Me.i_rb.Location = New System.Drawing.Point(95, 74)
        Me.i_rb.Name = "i_rb"
        Me.i_rb.Size = New System.Drawing.Size(84, 17)
        Me.i_rb.TabIndex = 47
        Me.i_rb.TabStop = True
        Me.i_rb.Text = "Invert Marks"
        Me.i_rb.UseVisualStyleBackColor = True
        '
        'mid_tn
        '
        Me.mid_tn.AutoSize = True
        Me.mid_tn.Location = New System.Drawing.Point(95, 128)
        Me.mid_tn.Name = "mid_tn"
        Me.mid_tn.Size = New System.Drawing.Size(178, 17)
        Me.mid_tn.TabIndex = 46
        Me.mid_tn.TabStop = True
        Me.mid_tn.Text = "Mark if Duplicated Tag Numbers"
        Me.mid_tn.UseVisualStyleBackColor = True
        '
        'dm_cb
        '
        Me.dm_cb.AutoSize = True
        Me.dm_cb.Location = New System.Drawing.Point(95, 110)
        Me.dm_cb.Name = "dm_cb"
        Me.dm_cb.Size = New System.Drawing.Size(139, 17)
        Me.dm_cb.TabIndex = 45
        Me.dm_cb.TabStop = True
        Me.dm_cb.Text = "Delete All Marked Rows"
        Me.dm_cb.UseVisualStyleBackColor = True
        '
        'xz
        '
        Me.xz.BackColor = System.Drawing.SystemColors.Control
        Me.xz.Location = New System.Drawing.Point(396, 169)
        Me.xz.Name = "xz"
        Me.xz.Size = New System.Drawing.Size(75, 21)
        Me.xz.TabIndex = 44
        Me.xz.Text = "OK"
        Me.xz.UseVisualStyleBackColor = False
        '
        'co_rb
        '
        Me.co_rb.AutoSize = True
        Me.co_rb.Location = New System.Drawing.Point(95, 92)
        Me.co_rb.Name = "co_rb"
        Me.co_rb.Size = New System.Drawing.Size(220, 17)
        Me.co_rb.TabIndex = 41
        Me.co_rb.TabStop = True
        Me.co_rb.Text = "Compile a Text List of ALL Marked Rows."
        Me.co_rb.UseVisualStyleBackColor = True
        '
        'um_rb
        '
        Me.um_rb.AutoSize = True
        Me.um_rb.Location = New System.Drawing.Point(95, 56)
        Me.um_rb.Name = "um_rb"
        Me.um_rb.Size = New System.Drawing.Size(118, 17)
        Me.um_rb.TabIndex = 40
        Me.um_rb.TabStop = True
        Me.um_rb.Text = "UnMark ALL Rows."
        Me.um_rb.UseVisualStyleBackColor = True
        '
        'm_rb
        '
        Me.m_rb.AutoSize = True
        Me.m_rb.Location = New System.Drawing.Point(95, 38)
        Me.m_rb.Name = "m_rb"
        Me.m_rb.Size = New System.Drawing.Size(104, 17)
        Me.m_rb.TabIndex = 39
        Me.m_rb.TabStop = True
        Me.m_rb.Text = "Mark ALL Rows."
        Me.m_rb.UseVisualStyleBackColor = True
        '
        'Label75
        '
        Me.Label75.AutoSize = True
        Me.Label75.BackColor = System.Drawing.Color.Transparent
        Me.Label75.BorderStyle = System.Windows.Forms.BorderStyle.FixedSingle
        Me.Label75.Location = New System.Drawing.Point(4, 6)
        Me.Label75.Name = "Label75"
        Me.Label75.Size = New System.Drawing.Size(125, 15)
        Me.Label75.TabIndex = 38
        Me.Label75.Text = "Carry out the Following..."
        Me.Label75.TextAlign = System.Drawing.ContentAlignment.MiddleLeft
        '
        'Panel24
        '
        Me.Panel24.BackColor = System.Drawing.Color.FromArgb(CType(CType(224, Byte), Integer), CType(CType(224, Byte), Integer), CType(CType(224, Byte), Integer))
        Me.Panel24.BorderStyle = System.Windows.Forms.BorderStyle.FixedSingle
        Me.Panel24.Controls.Add(Me.ag_rb)
        Me.Panel24.Controls.Add(Me.sug)
        Me.Panel24.Controls.Add(Me.nd_rb)
        Me.Panel24.Controls.Add(Me.d_rb)
        Me.Panel24.Controls.Add(Me.np_rb)
        Me.Panel24.Controls.Add(Me.p_rb)
        Me.Panel24.Controls.Add(Me.Label74)
        Me.Panel24.Location = New System.Drawing.Point(7, 281)
        Me.Panel24.Name = "Panel24"
        Me.Panel24.Size = New System.Drawing.Size(488, 147)
        Me.Panel24.TabIndex = 40
        '
        'ag_rb
        '
        Me.ag_rb.AutoSize = True
        Me.ag_rb.Location = New System.Drawing.Point(95, 103)
        Me.ag_rb.Name = "ag_rb"
        Me.ag_rb.Size = New System.Drawing.Size(109, 17)
        Me.ag_rb.TabIndex = 44
        Me.ag_rb.TabStop = True
        Me.ag_rb.Text = "...as a Group type"
        Me.ag_rb.UseVisualStyleBackColor = True
        '
        'sug
        '
        Me.sug.BackColor = System.Drawing.SystemColors.Control
        Me.sug.Location = New System.Drawing.Point(396, 116)
        Me.sug.Name = "sug"
        Me.sug.Size = New System.Drawing.Size(75, 21)
        Me.sug.TabIndex = 43
        Me.sug.Text = "OK"
        Me.sug.UseVisualStyleBackColor = False
        '
        'nd_rb
        '
        Me.nd_rb.AutoSize = True
        Me.nd_rb.Location = New System.Drawing.Point(95, 83)
        Me.nd_rb.Name = "nd_rb"
        Me.nd_rb.Size = New System.Drawing.Size(115, 17)
        Me.nd_rb.TabIndex = 42
        Me.nd_rb.TabStop = True
        Me.nd_rb.Text = "...as NOT Disabled"
        Me.nd_rb.UseVisualStyleBackColor = True
        '
        'd_rb
        '
        Me.d_rb.AutoSize = True
        Me.d_rb.Location = New System.Drawing.Point(95, 65)
        Me.d_rb.Name = "d_rb"
        Me.d_rb.Size = New System.Drawing.Size(89, 17)
        Me.d_rb.TabIndex = 41
        Me.d_rb.TabStop = True
        Me.d_rb.Text = "...as Disabled"
        Me.d_rb.UseVisualStyleBackColor = True
        '
        'np_rb
        '
        Me.np_rb.AutoSize = True
        Me.np_rb.Location = New System.Drawing.Point(95, 47)
        Me.np_rb.Name = "np_rb"
        Me.np_rb.Size = New System.Drawing.Size(103, 17)
        Me.np_rb.TabIndex = 40
        Me.np_rb.TabStop = True
        Me.np_rb.Text = "...for NO Plotting"
        Me.np_rb.UseVisualStyleBackColor = True
        '
        'p_rb
        '
        Me.p_rb.AutoSize = True
        Me.p_rb.Location = New System.Drawing.Point(95, 29)
        Me.p_rb.Name = "p_rb"
        Me.p_rb.Size = New System.Drawing.Size(84, 17)
        Me.p_rb.TabIndex = 39
        Me.p_rb.TabStop = True
        Me.p_rb.Text = "...for Plotting"
        Me.p_rb.UseVisualStyleBackColor = True
        '
        'Label74
        '
        Me.Label74.AutoSize = True
        Me.Label74.BackColor = System.Drawing.Color.Transparent
        Me.Label74.BorderStyle = System.Windows.Forms.BorderStyle.FixedSingle
        Me.Label74.Location = New System.Drawing.Point(4, 7)
        Me.Label74.Name = "Label74"
        Me.Label74.Size = New System.Drawing.Size(138, 15)
        Me.Label74.TabIndex = 38
        Me.Label74.Text = "Set ALL MARKED Rows ..."
        Me.Label74.TextAlign = System.Drawing.ContentAlignment.MiddleLeft
        '
        'Panel23
        '
        Me.Panel23.BackColor = System.Drawing.Color.FromArgb(CType(CType(224, Byte), Integer), CType(CType(224, Byte), Integer), CType(CType(224, Byte), Integer))
        Me.Panel23.BorderStyle = System.Windows.Forms.BorderStyle.FixedSingle
        Me.Panel23.Controls.Add(Me.nnf_rb)
        Me.Panel23.Controls.Add(Me.lxy_rb)
        Me.Panel23.Controls.Add(Me.rnd_rb)
        Me.Panel23.Controls.Add(Me.rtrb)
        Me.Panel23.Controls.Add(Me.rt_rb)
        Me.Panel23.Controls.Add(Me.Button15)
        Me.Panel23.Controls.Add(Me.Button11)
        Me.Panel23.Controls.Add(Me.dxy_rb)
        Me.Panel23.Controls.Add(Me.envb)
        Me.Panel23.Controls.Add(Me.en_rb)
        Me.Panel23.Controls.Add(Me.e_rb)
        Me.Panel23.Controls.Add(Me.azs)
        Me.Panel23.Controls.Add(Me.tg_rb)
        Me.Panel23.Controls.Add(Me.xy_rb)
        Me.Panel23.Controls.Add(Me.rd_rb)
        Me.Panel23.Controls.Add(Me.Label73)
        Me.Panel23.Location = New System.Drawing.Point(7, 3)
        Me.Panel23.Name = "Panel23"
        Me.Panel23.Size = New System.Drawing.Size(488, 272)
        Me.Panel23.TabIndex = 39
        '
        'nnf_rb
        '
        Me.nnf_rb.AutoSize = True
        Me.nnf_rb.Location = New System.Drawing.Point(95, 135)
        Me.nnf_rb.Name = "nnf_rb"
        Me.nnf_rb.Size = New System.Drawing.Size(260, 17)
        Me.nnf_rb.TabIndex = 52
        Me.nnf_rb.TabStop = True
        Me.nnf_rb.Text = "...the Row has a Name not found in the Database"
        Me.nnf_rb.UseVisualStyleBackColor = True
        '
        'lxy_rb
        '
        Me.lxy_rb.AutoSize = True
        Me.lxy_rb.Location = New System.Drawing.Point(95, 115)
        Me.lxy_rb.Name = "lxy_rb"
        Me.lxy_rb.Size = New System.Drawing.Size(200, 17)
        Me.lxy_rb.TabIndex = 51
        Me.lxy_rb.TabStop = True
        Me.lxy_rb.Text = "...the Row has Multiple X/Y Positions"
        Me.lxy_rb.UseVisualStyleBackColor = True
        '
        'rnd_rb
        '
        Me.rnd_rb.AutoSize = True
        Me.rnd_rb.Location = New System.Drawing.Point(95, 55)
        Me.rnd_rb.Name = "rnd_rb"
        Me.rnd_rb.Size = New System.Drawing.Size(154, 17)
        Me.rnd_rb.TabIndex = 50
        Me.rnd_rb.TabStop = True
        Me.rnd_rb.Text = "...the Row is NOT Disabled"
        Me.rnd_rb.UseVisualStyleBackColor = True
        '
        'rtrb
        '
        Me.rtrb.DropDownStyle = System.Windows.Forms.ComboBoxStyle.DropDownList
        Me.rtrb.FormattingEnabled = True
        Me.rtrb.Location = New System.Drawing.Point(260, 225)
        Me.rtrb.Name = "rtrb"
        Me.rtrb.Size = New System.Drawing.Size(105, 21)
        Me.rtrb.TabIndex = 49
        '
        'rt_rb
        '
        Me.rt_rb.AutoSize = True
        Me.rt_rb.Location = New System.Drawing.Point(95, 225)
        Me.rt_rb.Name = "rt_rb"
        Me.rt_rb.Size = New System.Drawing.Size(168, 17)
        Me.rt_rb.TabIndex = 48
        Me.rt_rb.TabStop = True
        Me.rt_rb.Text = "...the Row is designated as a :"
        Me.rt_rb.UseVisualStyleBackColor = True
        '
        'Button15
        '
        Me.Button15.BackColor = System.Drawing.Color.FromArgb(CType(CType(255, Byte), Integer), CType(CType(192, Byte), Integer), CType(CType(128, Byte), Integer))
        Me.Button15.Font = New System.Drawing.Font("Microsoft Sans Serif", 8.25!, System.Drawing.FontStyle.Regular, System.Drawing.GraphicsUnit.Point, CType(0, Byte))
        Me.Button15.Location = New System.Drawing.Point(332, 199)
        Me.Button15.Name = "Button15"
        Me.Button15.Size = New System.Drawing.Size(16, 20)
        Me.Button15.TabIndex = 47
        Me.Button15.TabStop = False
        Me.Button15.Text = "?"
        Me.Button15.UseVisualStyleBackColor = False
        '
        'Button11
        '
        Me.Button11.BackColor = System.Drawing.Color.FromArgb(CType(CType(255, Byte), Integer), CType(CType(192, Byte), Integer), CType(CType(128, Byte), Integer))
        Me.Button11.Font = New System.Drawing.Font("Microsoft Sans Serif", 8.25!, System.Drawing.FontStyle.Regular, System.Drawing.GraphicsUnit.Point, CType(0, Byte))
        Me.Button11.Location = New System.Drawing.Point(289, 96)
        Me.Button11.Name = "Button11"
        Me.Button11.Size = New System.Drawing.Size(16, 20)
        Me.Button11.TabIndex = 46
        Me.Button11.TabStop = False
        Me.Button11.Text = "?"
        Me.Button11.UseVisualStyleBackColor = False
        '
        'dxy_rb
        '
        Me.dxy_rb.AutoSize = True
    End Sub

End Class
