Option Strict Off
Option Explicit On
Partial Friend Class Form1
	Inherits System.Windows.Forms.Form
	
	
	<System.Diagnostics.DebuggerStepThrough()> Private Sub InitializeComponentPart2()
        '
        'vt_but
        '
        Me.vt_but.Size = New System.Drawing.Size(51, 18)
        Me.vt_but.TabIndex = 0
        Me.vt_but.TabStop = False
        Me.vt_but.Text = "View"
        Me.tip.SetToolTip(Me.vt_but, "Open/Close Tool Window")
        Me.vt_but.UseVisualStyleBackColor = False
        '
        'Button72
        '
        Me.Button72.BackColor = System.Drawing.SystemColors.ControlLight
        Me.Button72.FlatStyle = System.Windows.Forms.FlatStyle.System
        Me.Button72.ForeColor = System.Drawing.SystemColors.ControlText
        Me.Button72.Location = New System.Drawing.Point(108, 54)
        Me.Button72.Name = "Button72"
        Me.Button72.Size = New System.Drawing.Size(59, 21)
        Me.Button72.TabIndex = 52
        Me.Button72.TabStop = False
        Me.Button72.Text = "Add"
        Me.tip.SetToolTip(Me.Button72, "Calculate Ultimates from existing+displacement")
        Me.Button72.UseVisualStyleBackColor = False
        '
        'mdiadelb
        '
        Me.mdiadelb.BackColor = System.Drawing.SystemColors.ControlLight
        Me.mdiadelb.FlatStyle = System.Windows.Forms.FlatStyle.System
        Me.mdiadelb.ForeColor = System.Drawing.SystemColors.ControlText
        Me.mdiadelb.Location = New System.Drawing.Point(108, 77)
        Me.mdiadelb.Name = "mdiadelb"
        Me.mdiadelb.Size = New System.Drawing.Size(59, 21)
        Me.mdiadelb.TabIndex = 53
        Me.mdiadelb.TabStop = False
        Me.mdiadelb.Text = "Delete"
        Me.tip.SetToolTip(Me.mdiadelb, "Calculate Ultimates from existing+displacement")
        Me.mdiadelb.UseVisualStyleBackColor = False
        '
        'mean_lab
        '
        Me.mean_lab.AutoSize = True
        Me.mean_lab.BorderStyle = System.Windows.Forms.BorderStyle.FixedSingle
        Me.mean_lab.Font = New System.Drawing.Font("Microsoft Sans Serif", 11.25!, System.Drawing.FontStyle.Regular, System.Drawing.GraphicsUnit.Point, CType(0, Byte))
        Me.mean_lab.ForeColor = System.Drawing.Color.Maroon
        Me.mean_lab.Location = New System.Drawing.Point(417, 6)
        Me.mean_lab.Name = "mean_lab"
        Me.mean_lab.Size = New System.Drawing.Size(65, 20)
        Me.mean_lab.TabIndex = 54
        Me.mean_lab.Text = "RPR dia"
        Me.tip.SetToolTip(Me.mean_lab, "Get the Next Tag Number")
        '
        'Button74
        '
        Me.Button74.BackColor = System.Drawing.SystemColors.ControlLight
        Me.Button74.FlatStyle = System.Windows.Forms.FlatStyle.System
        Me.Button74.ForeColor = System.Drawing.SystemColors.ControlText
        Me.Button74.Location = New System.Drawing.Point(108, 101)
        Me.Button74.Name = "Button74"
        Me.Button74.Size = New System.Drawing.Size(59, 21)
        Me.Button74.TabIndex = 55
        Me.Button74.TabStop = False
        Me.Button74.Text = "Clear"
        Me.tip.SetToolTip(Me.Button74, "Calculate Ultimates from existing+displacement")
        Me.Button74.UseVisualStyleBackColor = False
        '
        'Label25
        '
        Me.Label25.AutoSize = True
        Me.Label25.ForeColor = System.Drawing.SystemColors.ControlDarkDark
        Me.Label25.Location = New System.Drawing.Point(2, 33)
        Me.Label25.Name = "Label25"
        Me.Label25.Size = New System.Drawing.Size(38, 13)
        Me.Label25.TabIndex = 9
        Me.Label25.Text = "Name:"
        Me.tip.SetToolTip(Me.Label25, "Get the Next Tag Number")
        '
        'fnama
        '
        Me.fnama.BackColor = System.Drawing.Color.Transparent
        Me.fnama.ForeColor = System.Drawing.Color.Red
        Me.fnama.Location = New System.Drawing.Point(487, 3)
        Me.fnama.Name = "fnama"
        Me.fnama.Size = New System.Drawing.Size(492, 17)
        Me.fnama.TabIndex = 10
        Me.fnama.Text = "Latin Name:"
        Me.tip.SetToolTip(Me.fnama, "Get the Next Tag Number")
        '
        'Button18
        '
        Me.Button18.BackColor = System.Drawing.SystemColors.ControlLight
        Me.Button18.FlatStyle = System.Windows.Forms.FlatStyle.System
        Me.Button18.ForeColor = System.Drawing.SystemColors.ControlText
        Me.Button18.Location = New System.Drawing.Point(424, 99)
        Me.Button18.Name = "Button18"
        Me.Button18.Size = New System.Drawing.Size(40, 19)
        Me.Button18.TabIndex = 53
        Me.Button18.TabStop = False
        Me.Button18.Text = "Add"
        Me.tip.SetToolTip(Me.Button18, "Calculate Ultimates from existing+displacement")
        Me.Button18.UseVisualStyleBackColor = False
        '
        'Button48
        '
        Me.Button48.BackColor = System.Drawing.SystemColors.ControlLight
        Me.Button48.FlatStyle = System.Windows.Forms.FlatStyle.System
        Me.Button48.ForeColor = System.Drawing.SystemColors.ControlText
        Me.Button48.Location = New System.Drawing.Point(354, 101)
        Me.Button48.Name = "Button48"
        Me.Button48.Size = New System.Drawing.Size(59, 21)
        Me.Button48.TabIndex = 59
        Me.Button48.TabStop = False
        Me.Button48.Text = "Clear"
        Me.tip.SetToolTip(Me.Button48, "Calculate Ultimates from existing+displacement")
        Me.Button48.UseVisualStyleBackColor = False
        '
        'Button62
        '
        Me.Button62.BackColor = System.Drawing.SystemColors.ControlLight
        Me.Button62.FlatStyle = System.Windows.Forms.FlatStyle.System
        Me.Button62.ForeColor = System.Drawing.SystemColors.ControlText
        Me.Button62.Location = New System.Drawing.Point(354, 79)
        Me.Button62.Name = "Button62"
        Me.Button62.Size = New System.Drawing.Size(59, 21)
        Me.Button62.TabIndex = 58
        Me.Button62.TabStop = False
        Me.Button62.Text = "Delete"
        Me.tip.SetToolTip(Me.Button62, "Calculate Ultimates from existing+displacement")
        Me.Button62.UseVisualStyleBackColor = False
        '
        'Button65
        '
        Me.Button65.BackColor = System.Drawing.SystemColors.ControlLight
        Me.Button65.FlatStyle = System.Windows.Forms.FlatStyle.System
        Me.Button65.ForeColor = System.Drawing.SystemColors.ControlText
        Me.Button65.Location = New System.Drawing.Point(354, 58)
        Me.Button65.Name = "Button65"
        Me.Button65.Size = New System.Drawing.Size(59, 21)
        Me.Button65.TabIndex = 57
        Me.Button65.TabStop = False
        Me.Button65.Text = "Add"
        Me.tip.SetToolTip(Me.Button65, "Calculate Ultimates from existing+displacement")
        Me.Button65.UseVisualStyleBackColor = False
        '
        'stm_lab
        '
        Me.stm_lab.AutoSize = True
        Me.stm_lab.ForeColor = System.Drawing.SystemColors.ControlDarkDark
        Me.stm_lab.Location = New System.Drawing.Point(19, 105)
        Me.stm_lab.Name = "stm_lab"
        Me.stm_lab.Size = New System.Drawing.Size(21, 13)
        Me.stm_lab.TabIndex = 60
        Me.stm_lab.Text = "XX"
        Me.tip.SetToolTip(Me.stm_lab, "Get the Next Tag Number")
        '
        'Button14
        '
        Me.Button14.BackColor = System.Drawing.SystemColors.ControlLight
        Me.Button14.FlatStyle = System.Windows.Forms.FlatStyle.System
        Me.Button14.ForeColor = System.Drawing.SystemColors.ControlText
        Me.Button14.Location = New System.Drawing.Point(450, 30)
        Me.Button14.Name = "Button14"
        Me.Button14.Size = New System.Drawing.Size(22, 19)
        Me.Button14.TabIndex = 61
        Me.Button14.TabStop = False
        Me.Button14.Text = "M"
        Me.tip.SetToolTip(Me.Button14, "Name Manager Interface")
        Me.Button14.UseVisualStyleBackColor = False
        '
        'nf_lab
        '
        Me.nf_lab.BackColor = System.Drawing.Color.Red
        Me.nf_lab.ForeColor = System.Drawing.Color.Yellow
        Me.nf_lab.Location = New System.Drawing.Point(341, 31)
        Me.nf_lab.Name = "nf_lab"
        Me.nf_lab.Size = New System.Drawing.Size(39, 18)
        Me.nf_lab.TabIndex = 63
        Me.nf_lab.Text = "NF"
        Me.nf_lab.TextAlign = System.Drawing.ContentAlignment.MiddleCenter
        Me.tip.SetToolTip(Me.nf_lab, "Name not found in database, use Mgr to add")
        '
        'estcb
        '
        Me.estcb.AutoSize = True
        Me.estcb.BackColor = System.Drawing.Color.Transparent
        Me.estcb.ForeColor = System.Drawing.SystemColors.ControlDarkDark
        Me.estcb.Location = New System.Drawing.Point(158, 7)
        Me.estcb.Name = "estcb"
        Me.estcb.RightToLeft = System.Windows.Forms.RightToLeft.No
        Me.estcb.Size = New System.Drawing.Size(33, 17)
        Me.estcb.TabIndex = 59
        Me.estcb.Text = "E"
        Me.estcb.ThreeState = True
        Me.tip.SetToolTip(Me.estcb, "Estimated")
        Me.estcb.UseVisualStyleBackColor = False
        '
        'Button9
        '
        Me.Button9.BackColor = System.Drawing.SystemColors.ControlLight
        Me.Button9.FlatStyle = System.Windows.Forms.FlatStyle.System
        Me.Button9.ForeColor = System.Drawing.SystemColors.ControlText
        Me.Button9.Location = New System.Drawing.Point(473, 30)
        Me.Button9.Name = "Button9"
        Me.Button9.Size = New System.Drawing.Size(22, 19)
        Me.Button9.TabIndex = 64
        Me.Button9.TabStop = False
        Me.Button9.Text = "R"
        Me.tip.SetToolTip(Me.Button9, "Resolve Names")
        Me.Button9.UseVisualStyleBackColor = False
        '
        'main_pan
        '
        Me.main_pan.BackColor = System.Drawing.SystemColors.Control
        Me.main_pan.BorderStyle = System.Windows.Forms.BorderStyle.Fixed3D
        Me.main_pan.Controls.Add(Me.Button36)
        Me.main_pan.Controls.Add(Me.vt_but)
        Me.main_pan.Controls.Add(Me.pb)
        Me.main_pan.Dock = System.Windows.Forms.DockStyle.Fill
        Me.main_pan.Location = New System.Drawing.Point(5, 23)
        Me.main_pan.Name = "main_pan"
        Me.main_pan.Size = New System.Drawing.Size(421, 480)
        Me.main_pan.TabIndex = 0
        '
        'Button36
        '
        Me.Button36.BackColor = System.Drawing.Color.FromArgb(CType(CType(255, Byte), Integer), CType(CType(192, Byte), Integer), CType(CType(128, Byte), Integer))
        Me.Button36.Font = New System.Drawing.Font("Microsoft Sans Serif", 8.25!, System.Drawing.FontStyle.Regular, System.Drawing.GraphicsUnit.Point, CType(0, Byte))
        Me.Button36.Location = New System.Drawing.Point(3, 1)
        Me.Button36.Name = "Button36"
        Me.Button36.Size = New System.Drawing.Size(15, 19)
        Me.Button36.TabIndex = 0
        Me.Button36.TabStop = False
        Me.Button36.Text = "?"
        Me.Button36.UseVisualStyleBackColor = False
        '
        'tcc
        '
        Me.tcc.Appearance = System.Windows.Forms.TabAppearance.Buttons
        Me.tcc.Controls.Add(Me.TabPage2)
        Me.tcc.Controls.Add(Me.TabPage4)
        Me.tcc.Controls.Add(Me.marking_tab)
        Me.tcc.Controls.Add(Me.mod_it)
        Me.tcc.Controls.Add(Me.mess_box)
        Me.tcc.Controls.Add(Me.exp_page)
        Me.tcc.Controls.Add(Me.TabPage8)
        Me.tcc.Controls.Add(Me.TabPage3)
        Me.tcc.Dock = System.Windows.Forms.DockStyle.Right
        Me.tcc.HotTrack = True
        Me.tcc.Location = New System.Drawing.Point(445, 23)
        Me.tcc.Multiline = True
        Me.tcc.Name = "tcc"
        Me.tcc.Padding = New System.Drawing.Point(0, 0)
        Me.tcc.SelectedIndex = 0
        Me.tcc.Size = New System.Drawing.Size(542, 500)
        Me.tcc.TabIndex = 0
        Me.tcc.TabStop = False
        '
        'TabPage2
        '
        Me.TabPage2.AutoScroll = True
        Me.TabPage2.Controls.Add(Me.tcc2)
        Me.TabPage2.Location = New System.Drawing.Point(4, 25)
        Me.TabPage2.Margin = New System.Windows.Forms.Padding(0)
        Me.TabPage2.Name = "TabPage2"
        Me.TabPage2.Size = New System.Drawing.Size(534, 471)
        Me.TabPage2.TabIndex = 1
        Me.TabPage2.Text = " Edit"
        Me.TabPage2.UseVisualStyleBackColor = True
        '
        'tcc2
        '
        Me.tcc2.Controls.Add(Me.TabPage5)
        Me.tcc2.Controls.Add(Me.TabPage6)
        Me.tcc2.Controls.Add(Me.TabPage7)
        Me.tcc2.Dock = System.Windows.Forms.DockStyle.Fill
        Me.tcc2.Location = New System.Drawing.Point(0, 0)
        Me.tcc2.Margin = New System.Windows.Forms.Padding(1)
        Me.tcc2.Name = "tcc2"
        Me.tcc2.Padding = New System.Drawing.Point(0, 0)
        Me.tcc2.SelectedIndex = 0
        Me.tcc2.Size = New System.Drawing.Size(534, 471)
        Me.tcc2.TabIndex = 0
        Me.tcc2.TabStop = False
        '
        'TabPage5
        '
        Me.TabPage5.Controls.Add(Me.egp)
        Me.TabPage5.Location = New System.Drawing.Point(4, 22)
        Me.TabPage5.Margin = New System.Windows.Forms.Padding(1)
        Me.TabPage5.Name = "TabPage5"
        Me.TabPage5.Size = New System.Drawing.Size(526, 445)
        Me.TabPage5.TabIndex = 0
        Me.TabPage5.Text = "Main"
        Me.TabPage5.UseVisualStyleBackColor = True
        '
        'egp
        '
        Me.egp.AutoScroll = True
        Me.egp.BackColor = System.Drawing.SystemColors.Control
        Me.egp.Controls.Add(Me.es_ne_pan)
        Me.egp.Controls.Add(Me.es_dia_pan)
        Me.egp.Controls.Add(Me.es_cr_pan)
        Me.egp.Controls.Add(Me.es_den_pan)
        Me.egp.Controls.Add(Me.es_user_pan)
        Me.egp.Controls.Add(Me.es_utag1_pan)
        Me.egp.Controls.Add(Me.es_butts_pan)
        Me.egp.Controls.Add(Me.es_rpr_pan)
        Me.egp.Controls.Add(Me.es_tt_pan)
        Me.egp.Controls.Add(Me.es_pc_pan)
        Me.egp.Controls.Add(Me.es_hgt_pan)
        Me.egp.Controls.Add(Me.es_can_pan)
        Me.egp.Controls.Add(Me.es_xy_pan)
        Me.egp.Dock = System.Windows.Forms.DockStyle.Fill
        Me.egp.Location = New System.Drawing.Point(0, 0)
        Me.egp.Margin = New System.Windows.Forms.Padding(0)
        Me.egp.Name = "egp"
        Me.egp.Size = New System.Drawing.Size(526, 445)
        Me.egp.TabIndex = 0
        '
        'es_ne_pan
        '
        Me.es_ne_pan.BackColor = System.Drawing.SystemColors.ControlLightLight
        Me.es_ne_pan.Controls.Add(Me.usw_co)
        Me.es_ne_pan.Controls.Add(Me.use_co)
        Me.es_ne_pan.Controls.Add(Me.Label30)
        Me.es_ne_pan.Controls.Add(Me.csne_co)
        Me.es_ne_pan.Controls.Add(Me.Label28)
        Me.es_ne_pan.Controls.Add(Me.unw_co)
        Me.es_ne_pan.Controls.Add(Me.Label20)
        Me.es_ne_pan.Controls.Add(Me.une_co)
        Me.es_ne_pan.Controls.Add(Me.Label31)
        Me.es_ne_pan.Controls.Add(Me.Label13)
        Me.es_ne_pan.Controls.Add(Me.cssw_co)
        Me.es_ne_pan.Controls.Add(Me.csnw_co)
        Me.es_ne_pan.Controls.Add(Me.Label29)
        Me.es_ne_pan.Controls.Add(Me.csse_co)
        Me.es_ne_pan.Controls.Add(Me.Label10)
        Me.es_ne_pan.Controls.Add(Me.Label12)
        Me.es_ne_pan.ForeColor = System.Drawing.SystemColors.Control
        Me.es_ne_pan.Location = New System.Drawing.Point(3, 1009)
        Me.es_ne_pan.Name = "es_ne_pan"
        Me.es_ne_pan.Size = New System.Drawing.Size(496, 52)
        Me.es_ne_pan.TabIndex = 60
        '
        'usw_co
        '
        Me.usw_co.FormattingEnabled = True
        Me.usw_co.Location = New System.Drawing.Point(440, 27)
        Me.usw_co.Name = "usw_co"
        Me.usw_co.Size = New System.Drawing.Size(46, 21)
        Me.usw_co.TabIndex = 45
        Me.usw_co.TabStop = False
        '
        'use_co
        '
        Me.use_co.FormattingEnabled = True
        Me.use_co.Location = New System.Drawing.Point(440, 4)
        Me.use_co.Name = "use_co"
        Me.use_co.Size = New System.Drawing.Size(46, 21)
        Me.use_co.TabIndex = 44
        Me.use_co.TabStop = False
        '
        'Label30
        '
        Me.Label30.AutoSize = True
        Me.Label30.ForeColor = System.Drawing.SystemColors.ControlDarkDark
        Me.Label30.Location = New System.Drawing.Point(393, 8)
        Me.Label30.Name = "Label30"
        Me.Label30.Size = New System.Drawing.Size(40, 13)
        Me.Label30.TabIndex = 0
        Me.Label30.Text = "U/S-E:"
        '
        'csne_co
        '
        Me.csne_co.FormattingEnabled = True
        Me.csne_co.Location = New System.Drawing.Point(41, 4)
        Me.csne_co.Name = "csne_co"
        Me.csne_co.Size = New System.Drawing.Size(46, 21)
        Me.csne_co.TabIndex = 38
        Me.csne_co.TabStop = False
        '
        'Label28
        '
        Me.Label28.AutoSize = True
        Me.Label28.ForeColor = System.Drawing.SystemColors.ControlDarkDark
        Me.Label28.Location = New System.Drawing.Point(393, 28)
        Me.Label28.Name = "Label28"
        Me.Label28.Size = New System.Drawing.Size(44, 13)
        Me.Label28.TabIndex = 0
        Me.Label28.Text = "U/S-W:"
        '
        'unw_co
        '
        Me.unw_co.FormattingEnabled = True
        Me.unw_co.Location = New System.Drawing.Point(287, 27)
        Me.unw_co.Name = "unw_co"
        Me.unw_co.Size = New System.Drawing.Size(46, 21)
        Me.unw_co.TabIndex = 43
        Me.unw_co.TabStop = False
        '
        'Label20
        '
        Me.Label20.AutoSize = True
        Me.Label20.ForeColor = System.Drawing.SystemColors.ControlDarkDark
        Me.Label20.Location = New System.Drawing.Point(8, 9)
        Me.Label20.Name = "Label20"
        Me.Label20.Size = New System.Drawing.Size(28, 13)
        Me.Label20.TabIndex = 0
        Me.Label20.Text = "N-E:"
        '
        'une_co
        '
        Me.une_co.FormattingEnabled = True
        Me.une_co.Location = New System.Drawing.Point(287, 4)
        Me.une_co.Name = "une_co"
        Me.une_co.Size = New System.Drawing.Size(46, 21)
        Me.une_co.TabIndex = 42
        Me.une_co.TabStop = False
        '
        'Label31
        '
        Me.Label31.AutoSize = True
        Me.Label31.ForeColor = System.Drawing.SystemColors.ControlDarkDark
        Me.Label31.Location = New System.Drawing.Point(240, 31)
        Me.Label31.Name = "Label31"
        Me.Label31.Size = New System.Drawing.Size(45, 13)
        Me.Label31.TabIndex = 0
        Me.Label31.Text = "U/N-W:"
        '
        'Label13
        '
        Me.Label13.AutoSize = True
        Me.Label13.ForeColor = System.Drawing.SystemColors.ControlDarkDark
        Me.Label13.Location = New System.Drawing.Point(8, 30)
        Me.Label13.Name = "Label13"
        Me.Label13.Size = New System.Drawing.Size(32, 13)
        Me.Label13.TabIndex = 0
        Me.Label13.Text = "N-W:"
        '
        'cssw_co
        '
        Me.cssw_co.FormattingEnabled = True
        Me.cssw_co.Location = New System.Drawing.Point(156, 27)
        Me.cssw_co.Name = "cssw_co"
        Me.cssw_co.Size = New System.Drawing.Size(46, 21)
        Me.cssw_co.TabIndex = 41
        Me.cssw_co.TabStop = False
        '
        'csnw_co
        '
        Me.csnw_co.FormattingEnabled = True
        Me.csnw_co.Location = New System.Drawing.Point(41, 27)
        Me.csnw_co.Name = "csnw_co"
        Me.csnw_co.Size = New System.Drawing.Size(46, 21)
        Me.csnw_co.TabIndex = 39
        Me.csnw_co.TabStop = False
        '
        'Label29
        '
        Me.Label29.AutoSize = True
        Me.Label29.ForeColor = System.Drawing.SystemColors.ControlDarkDark
        Me.Label29.Location = New System.Drawing.Point(240, 10)
        Me.Label29.Name = "Label29"
        Me.Label29.Size = New System.Drawing.Size(41, 13)
        Me.Label29.TabIndex = 0
        Me.Label29.Text = "U/N-E:"
        '
        'csse_co
        '
        Me.csse_co.FormattingEnabled = True
        Me.csse_co.Location = New System.Drawing.Point(156, 4)
        Me.csse_co.Name = "csse_co"
        Me.csse_co.Size = New System.Drawing.Size(46, 21)
        Me.csse_co.TabIndex = 40
        Me.csse_co.TabStop = False
        '
        'Label10
        '
        Me.Label10.AutoSize = True
        Me.Label10.ForeColor = System.Drawing.SystemColors.ControlDarkDark
        Me.Label10.Location = New System.Drawing.Point(123, 28)
        Me.Label10.Name = "Label10"
        Me.Label10.Size = New System.Drawing.Size(31, 13)
        Me.Label10.TabIndex = 0
        Me.Label10.Text = "S-W:"
        '
        'Label12
        '
        Me.Label12.AutoSize = True
        Me.Label12.ForeColor = System.Drawing.SystemColors.ControlDarkDark
        Me.Label12.Location = New System.Drawing.Point(123, 5)
        Me.Label12.Name = "Label12"
        Me.Label12.Size = New System.Drawing.Size(27, 13)
        Me.Label12.TabIndex = 0
        Me.Label12.Text = "S-E:"
        '
        'es_dia_pan
        '
        Me.es_dia_pan.BackColor = System.Drawing.SystemColors.ControlLightLight
        Me.es_dia_pan.Controls.Add(Me.estcb)
        Me.es_dia_pan.Controls.Add(Me.unres_cb)
        Me.es_dia_pan.Controls.Add(Me.rprlab)
        Me.es_dia_pan.Controls.Add(Me.ignoresc_cb)
        Me.es_dia_pan.Controls.Add(Me.Button74)
        Me.es_dia_pan.Controls.Add(Me.mean_lab)
        Me.es_dia_pan.Controls.Add(Me.mdiadelb)
        Me.es_dia_pan.Controls.Add(Me.Button72)
        Me.es_dia_pan.Controls.Add(Me.multdia_cb)
        Me.es_dia_pan.Controls.Add(Me.mdia_lb)
        Me.es_dia_pan.Controls.Add(Me.st_combo)
        Me.es_dia_pan.Controls.Add(Me.sdia_combo)
        Me.es_dia_pan.Controls.Add(Me.sclab)
        Me.es_dia_pan.Controls.Add(Me.Label2)
        Me.es_dia_pan.ForeColor = System.Drawing.SystemColors.Control
        Me.es_dia_pan.Location = New System.Drawing.Point(3, 156)
        Me.es_dia_pan.Name = "es_dia_pan"
        Me.es_dia_pan.Size = New System.Drawing.Size(496, 131)
        Me.es_dia_pan.TabIndex = 46
        '
        'unres_cb
        '
        Me.unres_cb.AutoSize = True
        Me.unres_cb.BackColor = System.Drawing.Color.Transparent
        Me.unres_cb.ForeColor = System.Drawing.SystemColors.ControlDarkDark
        Me.unres_cb.Location = New System.Drawing.Point(412, 32)
        Me.unres_cb.Name = "unres_cb"
        Me.unres_cb.RightToLeft = System.Windows.Forms.RightToLeft.No
        Me.unres_cb.Size = New System.Drawing.Size(80, 17)
        Me.unres_cb.TabIndex = 58
        Me.unres_cb.TabStop = False
        Me.unres_cb.Text = "Unresolved"
        Me.unres_cb.UseVisualStyleBackColor = False
        '
        'rprlab
        '
        Me.rprlab.AutoSize = True
        Me.rprlab.ForeColor = System.Drawing.SystemColors.ControlDarkDark
        Me.rprlab.Location = New System.Drawing.Point(335, 10)
        Me.rprlab.Name = "rprlab"
        Me.rprlab.Size = New System.Drawing.Size(82, 13)
        Me.rprlab.TabIndex = 57
        Me.rprlab.Text = "Mean Diameter:"
        '
        'ignoresc_cb
        '
        Me.ignoresc_cb.AutoSize = True
        Me.ignoresc_cb.BackColor = System.Drawing.Color.Transparent
        Me.ignoresc_cb.ForeColor = System.Drawing.SystemColors.ControlDarkDark
        Me.ignoresc_cb.Location = New System.Drawing.Point(161, 32)
        Me.ignoresc_cb.Name = "ignoresc_cb"
        Me.ignoresc_cb.RightToLeft = System.Windows.Forms.RightToLeft.No
        Me.ignoresc_cb.Size = New System.Drawing.Size(245, 17)
        Me.ignoresc_cb.TabIndex = 56
        Me.ignoresc_cb.TabStop = False
        Me.ignoresc_cb.Text = "Ignore stem count and use as MEAN Diameter"
        Me.ignoresc_cb.UseVisualStyleBackColor = False
        '
        'multdia_cb
        '
        Me.multdia_cb.AutoSize = True
        Me.multdia_cb.BackColor = System.Drawing.Color.Transparent
        Me.multdia_cb.ForeColor = System.Drawing.SystemColors.ControlDarkDark
        Me.multdia_cb.Location = New System.Drawing.Point(6, 32)
        Me.multdia_cb.Name = "multdia_cb"
        Me.multdia_cb.RightToLeft = System.Windows.Forms.RightToLeft.No
        Me.multdia_cb.Size = New System.Drawing.Size(146, 17)
        Me.multdia_cb.TabIndex = 51
        Me.multdia_cb.TabStop = False
        Me.multdia_cb.Text = "Define Multiple Diameters"
        Me.multdia_cb.UseVisualStyleBackColor = False
        '
        'mdia_lb
        '
        Me.mdia_lb.FormattingEnabled = True
        Me.mdia_lb.Location = New System.Drawing.Point(8, 54)
        Me.mdia_lb.Name = "mdia_lb"
        Me.mdia_lb.Size = New System.Drawing.Size(93, 69)
        Me.mdia_lb.TabIndex = 10
        Me.mdia_lb.TabStop = False
        '
        'st_combo
        '
        Me.st_combo.FormattingEnabled = True
        Me.st_combo.Items.AddRange(New Object() {"SS", "MS", "1", "2", "3", "4", "5", "6", "7", "8", "S", "M"})
        Me.st_combo.Location = New System.Drawing.Point(267, 5)
        Me.st_combo.Name = "st_combo"
        Me.st_combo.Size = New System.Drawing.Size(56, 21)
        Me.st_combo.TabIndex = 9
        '
        'sdia_combo
        '
        Me.sdia_combo.FormattingEnabled = True
        Me.sdia_combo.Items.AddRange(New Object() {"100", "150", "200", "250", "300", "350", "400", "450", "500", "550", "600", "650", "700", "750", "800", "900", "1000", "1200", "1400", "1600", "1800", "2000"})
        Me.sdia_combo.Location = New System.Drawing.Point(74, 5)
        Me.sdia_combo.Name = "sdia_combo"
        Me.sdia_combo.Size = New System.Drawing.Size(80, 21)
        Me.sdia_combo.TabIndex = 8
        '
        'es_cr_pan
        '
        Me.es_cr_pan.Controls.Add(Me.recc_tb)
        Me.es_cr_pan.Controls.Add(Me.Label24)
        Me.es_cr_pan.Controls.Add(Me.comm_tb)
        Me.es_cr_pan.Controls.Add(Me.Label23)
        Me.es_cr_pan.Location = New System.Drawing.Point(3, 1066)
        Me.es_cr_pan.Name = "es_cr_pan"
        Me.es_cr_pan.Size = New System.Drawing.Size(497, 222)
        Me.es_cr_pan.TabIndex = 59
        '
        'es_den_pan
        '
        Me.es_den_pan.BackColor = System.Drawing.SystemColors.ControlLightLight
        Me.es_den_pan.Controls.Add(Me.br_combo)
        Me.es_den_pan.Controls.Add(Me.Label91)
        Me.es_den_pan.Controls.Add(Me.Label77)
        Me.es_den_pan.Controls.Add(Me.Button7)
        Me.es_den_pan.Controls.Add(Me.den_tb)
        Me.es_den_pan.ForeColor = System.Drawing.SystemColors.Control
        Me.es_den_pan.Location = New System.Drawing.Point(4, 293)
        Me.es_den_pan.Name = "es_den_pan"
        Me.es_den_pan.Size = New System.Drawing.Size(496, 30)
        Me.es_den_pan.TabIndex = 58
        '
        'br_combo
        '
        Me.br_combo.FormattingEnabled = True
        Me.br_combo.Items.AddRange(New Object() {"", "None", "Low", "Moderate", "High", "Confirmed"})
        Me.br_combo.Location = New System.Drawing.Point(286, 4)
        Me.br_combo.Name = "br_combo"
        Me.br_combo.Size = New System.Drawing.Size(94, 21)
        Me.br_combo.TabIndex = 19
        '
        'Label91
        '
        Me.Label91.AutoSize = True
        Me.Label91.ForeColor = System.Drawing.SystemColors.ControlDarkDark
        Me.Label91.Location = New System.Drawing.Point(236, 8)
        Me.Label91.Name = "Label91"
        Me.Label91.Size = New System.Drawing.Size(47, 13)
        Me.Label91.TabIndex = 18
        Me.Label91.Text = "Bat/Rst:"
        '
        'Label77
        '
        Me.Label77.AutoSize = True
        Me.Label77.ForeColor = System.Drawing.SystemColors.ControlDarkDark
        Me.Label77.Location = New System.Drawing.Point(7, 7)
        Me.Label77.Name = "Label77"
        Me.Label77.Size = New System.Drawing.Size(45, 13)
        Me.Label77.TabIndex = 39
        Me.Label77.Text = "Density:"
        '
        'Button7
        '
        Me.Button7.BackColor = System.Drawing.Color.FromArgb(CType(CType(255, Byte), Integer), CType(CType(192, Byte), Integer), CType(CType(128, Byte), Integer))
        Me.Button7.Font = New System.Drawing.Font("Microsoft Sans Serif", 8.25!, System.Drawing.FontStyle.Regular, System.Drawing.GraphicsUnit.Point, CType(0, Byte))
        Me.Button7.ForeColor = System.Drawing.SystemColors.ControlText
        Me.Button7.Location = New System.Drawing.Point(202, 3)
        Me.Button7.Name = "Button7"
        Me.Button7.Size = New System.Drawing.Size(16, 20)
        Me.Button7.TabIndex = 45
        Me.Button7.TabStop = False
        Me.Button7.Text = "?"
        Me.Button7.UseVisualStyleBackColor = False
        '
        'den_tb
        '
        Me.den_tb.DropDownStyle = System.Windows.Forms.ComboBoxStyle.DropDownList
        Me.den_tb.FormattingEnabled = True
        Me.den_tb.Items.AddRange(New Object() {"", "Open Grown ", "Minor Contact", "Major Contact", "Severe Restriction", "Woodland/Plantation"})
        Me.den_tb.Location = New System.Drawing.Point(54, 3)
        Me.den_tb.Name = "den_tb"
        Me.den_tb.Size = New System.Drawing.Size(140, 21)
        Me.den_tb.TabIndex = 10
        '
        'es_user_pan
        '
        Me.es_user_pan.BackColor = System.Drawing.SystemColors.ControlLightLight
        Me.es_user_pan.Controls.Add(Me.u5_tit)
        Me.es_user_pan.Controls.Add(Me.u5_combo)
        Me.es_user_pan.Controls.Add(Me.u4_tit)
        Me.es_user_pan.Controls.Add(Me.u4_combo)
        Me.es_user_pan.Controls.Add(Me.u3_tit)
        Me.es_user_pan.Controls.Add(Me.u3_combo)
        Me.es_user_pan.Controls.Add(Me.u2_tit)
        Me.es_user_pan.Controls.Add(Me.u2_combo)
        Me.es_user_pan.Controls.Add(Me.u1_tit)
        Me.es_user_pan.Controls.Add(Me.u1_combo)
        Me.es_user_pan.Location = New System.Drawing.Point(7, 739)
        Me.es_user_pan.Name = "es_user_pan"
        Me.es_user_pan.Size = New System.Drawing.Size(493, 73)
        Me.es_user_pan.TabIndex = 57
        '
        'u5_tit
        '
        Me.u5_tit.ForeColor = System.Drawing.SystemColors.ControlDarkDark
        Me.u5_tit.Location = New System.Drawing.Point(266, 28)
        Me.u5_tit.Name = "u5_tit"
        Me.u5_tit.Size = New System.Drawing.Size(84, 18)
        Me.u5_tit.TabIndex = 49
        Me.u5_tit.Text = "Density:"
        Me.u5_tit.TextAlign = System.Drawing.ContentAlignment.MiddleRight
        '
        'u5_combo
        '
        Me.u5_combo.DropDownStyle = System.Windows.Forms.ComboBoxStyle.DropDownList
        Me.u5_combo.FormattingEnabled = True
        Me.u5_combo.Items.AddRange(New Object() {"-", "Open Grown ", "Minor Contact", "Major Contact", "Severe Restriction", "Woodland/Plantation"})
        Me.u5_combo.Location = New System.Drawing.Point(350, 26)
        Me.u5_combo.Name = "u5_combo"
        Me.u5_combo.Size = New System.Drawing.Size(139, 21)
        Me.u5_combo.TabIndex = 48
        Me.u5_combo.TabStop = False
        '
        'u4_tit
        '
        Me.u4_tit.ForeColor = System.Drawing.SystemColors.ControlDarkDark
        Me.u4_tit.Location = New System.Drawing.Point(266, 5)
        Me.u4_tit.Name = "u4_tit"
        Me.u4_tit.Size = New System.Drawing.Size(84, 18)
        Me.u4_tit.TabIndex = 47
        Me.u4_tit.Text = "Density:"
        Me.u4_tit.TextAlign = System.Drawing.ContentAlignment.MiddleRight
        '
        'u4_combo
        '
        Me.u4_combo.DropDownStyle = System.Windows.Forms.ComboBoxStyle.DropDownList
        Me.u4_combo.FormattingEnabled = True
        Me.u4_combo.Items.AddRange(New Object() {"-", "Open Grown ", "Minor Contact", "Major Contact", "Severe Restriction", "Woodland/Plantation"})
        Me.u4_combo.Location = New System.Drawing.Point(350, 3)
        Me.u4_combo.Name = "u4_combo"
        Me.u4_combo.Size = New System.Drawing.Size(139, 21)
        Me.u4_combo.TabIndex = 46
        Me.u4_combo.TabStop = False
        '
        'u3_tit
        '
        Me.u3_tit.ForeColor = System.Drawing.SystemColors.ControlDarkDark
        Me.u3_tit.Location = New System.Drawing.Point(26, 50)
        Me.u3_tit.Name = "u3_tit"
        Me.u3_tit.Size = New System.Drawing.Size(83, 18)
        Me.u3_tit.TabIndex = 45
        Me.u3_tit.Text = "Density:"
        Me.u3_tit.TextAlign = System.Drawing.ContentAlignment.MiddleRight
        '
        'u3_combo
        '
        Me.u3_combo.DropDownStyle = System.Windows.Forms.ComboBoxStyle.DropDownList
        Me.u3_combo.FormattingEnabled = True
        Me.u3_combo.Items.AddRange(New Object() {"-", "Open Grown ", "Minor Contact", "Major Contact", "Severe Restriction", "Woodland/Plantation"})
        Me.u3_combo.Location = New System.Drawing.Point(109, 49)
        Me.u3_combo.Name = "u3_combo"
        Me.u3_combo.Size = New System.Drawing.Size(139, 21)
        Me.u3_combo.TabIndex = 44
        Me.u3_combo.TabStop = False
        '
        'u2_tit
        '
        Me.u2_tit.ForeColor = System.Drawing.SystemColors.ControlDarkDark
        Me.u2_tit.Location = New System.Drawing.Point(25, 27)
        Me.u2_tit.Name = "u2_tit"
        Me.u2_tit.Size = New System.Drawing.Size(84, 18)
        Me.u2_tit.TabIndex = 43
        Me.u2_tit.Text = "Density:"
        Me.u2_tit.TextAlign = System.Drawing.ContentAlignment.MiddleRight
        '
        'u2_combo
        '
        Me.u2_combo.DropDownStyle = System.Windows.Forms.ComboBoxStyle.DropDownList
        Me.u2_combo.FormattingEnabled = True
        Me.u2_combo.Items.AddRange(New Object() {"-", "Open Grown ", "Minor Contact", "Major Contact", "Severe Restriction", "Woodland/Plantation"})
        Me.u2_combo.Location = New System.Drawing.Point(109, 26)
        Me.u2_combo.Name = "u2_combo"
        Me.u2_combo.Size = New System.Drawing.Size(139, 21)
        Me.u2_combo.TabIndex = 42
        Me.u2_combo.TabStop = False
        '
        'u1_tit
        '
        Me.u1_tit.ForeColor = System.Drawing.SystemColors.ControlDarkDark
        Me.u1_tit.Location = New System.Drawing.Point(27, 4)
        Me.u1_tit.Name = "u1_tit"
        Me.u1_tit.Size = New System.Drawing.Size(82, 18)
        Me.u1_tit.TabIndex = 41
        Me.u1_tit.Text = "Density:"
        Me.u1_tit.TextAlign = System.Drawing.ContentAlignment.MiddleRight
        '
        'u1_combo
        '
        Me.u1_combo.DropDownStyle = System.Windows.Forms.ComboBoxStyle.DropDownList
        Me.u1_combo.FormattingEnabled = True
        Me.u1_combo.Items.AddRange(New Object() {"-", "Open Grown ", "Minor Contact", "Major Contact", "Severe Restriction", "Woodland/Plantation"})
        Me.u1_combo.Location = New System.Drawing.Point(109, 3)
        Me.u1_combo.Name = "u1_combo"
        Me.u1_combo.Size = New System.Drawing.Size(139, 21)
        Me.u1_combo.TabIndex = 40
        Me.u1_combo.TabStop = False
        '
        'es_utag1_pan
        '
        Me.es_utag1_pan.BackColor = System.Drawing.SystemColors.ControlLightLight
        Me.es_utag1_pan.Controls.Add(Me.fs15)
        Me.es_utag1_pan.Controls.Add(Me.fs12)
        Me.es_utag1_pan.Controls.Add(Me.fs14)
        Me.es_utag1_pan.Controls.Add(Me.fs11)
        Me.es_utag1_pan.Controls.Add(Me.fs13)
        Me.es_utag1_pan.Controls.Add(Me.fs10)
        Me.es_utag1_pan.Controls.Add(Me.fs9)
        Me.es_utag1_pan.Controls.Add(Me.fs8)
        Me.es_utag1_pan.Controls.Add(Me.fs7)
        Me.es_utag1_pan.Controls.Add(Me.fs6)
        Me.es_utag1_pan.Controls.Add(Me.fs5)
        Me.es_utag1_pan.Controls.Add(Me.fs4)
        Me.es_utag1_pan.Controls.Add(Me.fs3)
        Me.es_utag1_pan.Controls.Add(Me.fs2)
        Me.es_utag1_pan.Controls.Add(Me.fs1)
        Me.es_utag1_pan.Controls.Add(Me.Button25)
        Me.es_utag1_pan.Location = New System.Drawing.Point(3, 643)
        Me.es_utag1_pan.Name = "es_utag1_pan"
        Me.es_utag1_pan.Size = New System.Drawing.Size(503, 89)
        Me.es_utag1_pan.TabIndex = 56
        '
        'fs15
        '
        Me.fs15.AutoSize = True
        Me.fs15.BackColor = System.Drawing.Color.Transparent
        Me.fs15.ForeColor = System.Drawing.SystemColors.ControlText
        Me.fs15.Location = New System.Drawing.Point(340, 71)
        Me.fs15.Name = "fs15"
        Me.fs15.RightToLeft = System.Windows.Forms.RightToLeft.No
        Me.fs15.Size = New System.Drawing.Size(64, 17)
        Me.fs15.TabIndex = 49
        Me.fs15.TabStop = False
        Me.fs15.Text = "Disable "
        Me.fs15.ThreeState = True
        Me.fs15.UseVisualStyleBackColor = False
        '
        'fs12
        '
        Me.fs12.AutoSize = True
        Me.fs12.BackColor = System.Drawing.Color.Transparent
        Me.fs12.ForeColor = System.Drawing.SystemColors.ControlText
        Me.fs12.Location = New System.Drawing.Point(340, 48)
        Me.fs12.Name = "fs12"
        Me.fs12.RightToLeft = System.Windows.Forms.RightToLeft.No
        Me.fs12.Size = New System.Drawing.Size(64, 17)
        Me.fs12.TabIndex = 46
        Me.fs12.TabStop = False
        Me.fs12.Text = "Disable "
        Me.fs12.ThreeState = True
        Me.fs12.UseVisualStyleBackColor = False
        '
        'fs14
        '
        Me.fs14.AutoSize = True
        Me.fs14.BackColor = System.Drawing.Color.Transparent
        Me.fs14.ForeColor = System.Drawing.SystemColors.ControlText
        Me.fs14.Location = New System.Drawing.Point(177, 71)
        Me.fs14.Name = "fs14"
        Me.fs14.RightToLeft = System.Windows.Forms.RightToLeft.No
        Me.fs14.Size = New System.Drawing.Size(64, 17)
        Me.fs14.TabIndex = 48
        Me.fs14.TabStop = False
        Me.fs14.Text = "Disable "
        Me.fs14.ThreeState = True
        Me.fs14.UseVisualStyleBackColor = False
        '
        'fs11
        '
        Me.fs11.AutoSize = True
        Me.fs11.BackColor = System.Drawing.Color.Transparent
        Me.fs11.ForeColor = System.Drawing.SystemColors.ControlText
        Me.fs11.Location = New System.Drawing.Point(340, 33)
        Me.fs11.Name = "fs11"
        Me.fs11.RightToLeft = System.Windows.Forms.RightToLeft.No
        Me.fs11.Size = New System.Drawing.Size(64, 17)
        Me.fs11.TabIndex = 45
        Me.fs11.TabStop = False
        Me.fs11.Text = "Disable "
        Me.fs11.ThreeState = True
        Me.fs11.UseVisualStyleBackColor = False
        '
        'fs13
        '
        Me.fs13.AutoSize = True
        Me.fs13.BackColor = System.Drawing.Color.Transparent
        Me.fs13.ForeColor = System.Drawing.SystemColors.ControlText
        Me.fs13.Location = New System.Drawing.Point(2, 71)
        Me.fs13.Name = "fs13"
        Me.fs13.RightToLeft = System.Windows.Forms.RightToLeft.No
        Me.fs13.Size = New System.Drawing.Size(64, 17)
        Me.fs13.TabIndex = 47
        Me.fs13.TabStop = False
        Me.fs13.Text = "Disable "
        Me.fs13.ThreeState = True
        Me.fs13.UseVisualStyleBackColor = False
        '
        'fs10
        '
        Me.fs10.AutoSize = True
        Me.fs10.BackColor = System.Drawing.Color.Transparent
        Me.fs10.ForeColor = System.Drawing.SystemColors.ControlText
        Me.fs10.Location = New System.Drawing.Point(340, 18)
        Me.fs10.Name = "fs10"
        Me.fs10.RightToLeft = System.Windows.Forms.RightToLeft.No
        Me.fs10.Size = New System.Drawing.Size(64, 17)
        Me.fs10.TabIndex = 44
        Me.fs10.TabStop = False
        Me.fs10.Text = "Disable "
        Me.fs10.ThreeState = True
        Me.fs10.UseVisualStyleBackColor = False
        '
        'fs9
        '
        Me.fs9.AutoSize = True
        Me.fs9.BackColor = System.Drawing.Color.Transparent
        Me.fs9.ForeColor = System.Drawing.SystemColors.ControlText
        Me.fs9.Location = New System.Drawing.Point(340, 3)
        Me.fs9.Name = "fs9"
        Me.fs9.RightToLeft = System.Windows.Forms.RightToLeft.No
        Me.fs9.Size = New System.Drawing.Size(64, 17)
        Me.fs9.TabIndex = 43
        Me.fs9.TabStop = False
        Me.fs9.Text = "Disable "
        Me.fs9.ThreeState = True
        Me.fs9.UseVisualStyleBackColor = False
        '
        'fs8
        '
        Me.fs8.AutoSize = True
        Me.fs8.BackColor = System.Drawing.Color.Transparent
        Me.fs8.ForeColor = System.Drawing.SystemColors.ControlText
        Me.fs8.Location = New System.Drawing.Point(177, 48)
        Me.fs8.Name = "fs8"
        Me.fs8.RightToLeft = System.Windows.Forms.RightToLeft.No
        Me.fs8.Size = New System.Drawing.Size(64, 17)
        Me.fs8.TabIndex = 42
        Me.fs8.TabStop = False
        Me.fs8.Text = "Disable "
        Me.fs8.ThreeState = True
        Me.fs8.UseVisualStyleBackColor = False
        '
        'fs7
        '
        Me.fs7.AutoSize = True
        Me.fs7.BackColor = System.Drawing.Color.Transparent
        Me.fs7.ForeColor = System.Drawing.SystemColors.ControlText
        Me.fs7.Location = New System.Drawing.Point(177, 33)
        Me.fs7.Name = "fs7"
        Me.fs7.RightToLeft = System.Windows.Forms.RightToLeft.No
        Me.fs7.Size = New System.Drawing.Size(64, 17)
        Me.fs7.TabIndex = 41
        Me.fs7.TabStop = False
        Me.fs7.Text = "Disable "
        Me.fs7.ThreeState = True
        Me.fs7.UseVisualStyleBackColor = False
        '
        'fs6
        '
        Me.fs6.AutoSize = True
        Me.fs6.BackColor = System.Drawing.Color.Transparent
        Me.fs6.ForeColor = System.Drawing.SystemColors.ControlText
        Me.fs6.Location = New System.Drawing.Point(177, 18)
        Me.fs6.Name = "fs6"
        Me.fs6.RightToLeft = System.Windows.Forms.RightToLeft.No
        Me.fs6.Size = New System.Drawing.Size(64, 17)
        Me.fs6.TabIndex = 40
        Me.fs6.TabStop = False
        Me.fs6.Text = "Disable "
        Me.fs6.ThreeState = True
        Me.fs6.UseVisualStyleBackColor = False
        '
        'fs5
        '
        Me.fs5.AutoSize = True
        Me.fs5.BackColor = System.Drawing.Color.Transparent
        Me.fs5.ForeColor = System.Drawing.SystemColors.ControlText
        Me.fs5.Location = New System.Drawing.Point(177, 3)
        Me.fs5.Name = "fs5"
        Me.fs5.RightToLeft = System.Windows.Forms.RightToLeft.No
        Me.fs5.Size = New System.Drawing.Size(64, 17)
        Me.fs5.TabIndex = 39
        Me.fs5.TabStop = False
        Me.fs5.Text = "Disable "
        Me.fs5.ThreeState = True
        Me.fs5.UseVisualStyleBackColor = False
        '
        'fs4
        '
        Me.fs4.AutoSize = True
        Me.fs4.BackColor = System.Drawing.Color.Transparent
        Me.fs4.ForeColor = System.Drawing.SystemColors.ControlText
        Me.fs4.Location = New System.Drawing.Point(2, 48)
        Me.fs4.Name = "fs4"
        Me.fs4.RightToLeft = System.Windows.Forms.RightToLeft.No
        Me.fs4.Size = New System.Drawing.Size(64, 17)
        Me.fs4.TabIndex = 38
        Me.fs4.TabStop = False
        Me.fs4.Text = "Disable "
        Me.fs4.ThreeState = True
        Me.fs4.UseVisualStyleBackColor = False
        '
        'fs3
        '
        Me.fs3.AutoSize = True
        Me.fs3.BackColor = System.Drawing.Color.Transparent
        Me.fs3.ForeColor = System.Drawing.SystemColors.ControlText
        Me.fs3.Location = New System.Drawing.Point(2, 33)
        Me.fs3.Name = "fs3"
        Me.fs3.RightToLeft = System.Windows.Forms.RightToLeft.No
        Me.fs3.Size = New System.Drawing.Size(64, 17)
        Me.fs3.TabIndex = 37
        Me.fs3.TabStop = False
        Me.fs3.Text = "Disable "
        Me.fs3.ThreeState = True
        Me.fs3.UseVisualStyleBackColor = False
        '
        'fs2
        '
        Me.fs2.AutoSize = True
        Me.fs2.BackColor = System.Drawing.Color.Transparent
        Me.fs2.ForeColor = System.Drawing.SystemColors.ControlText
        Me.fs2.Location = New System.Drawing.Point(2, 18)
        Me.fs2.Name = "fs2"
        Me.fs2.RightToLeft = System.Windows.Forms.RightToLeft.No
        Me.fs2.Size = New System.Drawing.Size(64, 17)
        Me.fs2.TabIndex = 36
        Me.fs2.TabStop = False
        Me.fs2.Text = "Disable "
        Me.fs2.ThreeState = True
        Me.fs2.UseVisualStyleBackColor = False
        '
        'fs1
        '
        Me.fs1.AutoSize = True
        Me.fs1.BackColor = System.Drawing.Color.Transparent
        Me.fs1.ForeColor = System.Drawing.SystemColors.ControlText
        Me.fs1.Location = New System.Drawing.Point(2, 3)
        Me.fs1.Name = "fs1"
        Me.fs1.RightToLeft = System.Windows.Forms.RightToLeft.No
        Me.fs1.Size = New System.Drawing.Size(64, 17)
        Me.fs1.TabIndex = 35
        Me.fs1.TabStop = False
        Me.fs1.Text = "Disable "
        Me.fs1.ThreeState = True
        Me.fs1.UseVisualStyleBackColor = False
        '
        'Button25
        '
        Me.Button25.BackColor = System.Drawing.Color.FromArgb(CType(CType(255, Byte), Integer), CType(CType(192, Byte), Integer), CType(CType(128, Byte), Integer))
        Me.Button25.Font = New System.Drawing.Font("Microsoft Sans Serif", 8.25!, System.Drawing.FontStyle.Regular, System.Drawing.GraphicsUnit.Point, CType(0, Byte))
        Me.Button25.Location = New System.Drawing.Point(482, 66)
        Me.Button25.Name = "Button25"
        Me.Button25.Size = New System.Drawing.Size(16, 20)
        Me.Button25.TabIndex = 0
        Me.Button25.TabStop = False
        Me.Button25.Text = "?"
        Me.Button25.UseVisualStyleBackColor = False
        '
        'es_butts_pan
        '
        Me.es_butts_pan.BackColor = System.Drawing.Color.FromArgb(CType(CType(192, Byte), Integer), CType(CType(255, Byte), Integer), CType(CType(192, Byte), Integer))
        Me.es_butts_pan.BorderStyle = System.Windows.Forms.BorderStyle.FixedSingle
        Me.es_butts_pan.Controls.Add(Me.Button64)
        Me.es_butts_pan.Controls.Add(Me.Button63)
        Me.es_butts_pan.Controls.Add(Me.Button61)
        Me.es_butts_pan.Controls.Add(Me.plot2_but)
        Me.es_butts_pan.Controls.Add(Me.Panel4)
        Me.es_butts_pan.Controls.Add(Me.Button51)
        Me.es_butts_pan.Controls.Add(Me.Button12)
        Me.es_butts_pan.Controls.Add(Me.ed_lab)
        Me.es_butts_pan.Location = New System.Drawing.Point(3, 555)
        Me.es_butts_pan.Name = "es_butts_pan"
        Me.es_butts_pan.Size = New System.Drawing.Size(497, 52)
        Me.es_butts_pan.TabIndex = 54
        '
        'Button64
        '
        Me.Button64.BackColor = System.Drawing.SystemColors.ControlLight
        Me.Button64.FlatStyle = System.Windows.Forms.FlatStyle.System
        Me.Button64.ForeColor = System.Drawing.SystemColors.ControlText
        Me.Button64.Location = New System.Drawing.Point(379, 5)
        Me.Button64.Name = "Button64"
        Me.Button64.Size = New System.Drawing.Size(106, 19)
        Me.Button64.TabIndex = 38
        Me.Button64.TabStop = False
        Me.Button64.Text = "Next Error Tree"
        Me.Button64.UseVisualStyleBackColor = False
        '
        'Button63
        '
        Me.Button63.BackColor = System.Drawing.SystemColors.ControlLight
        Me.Button63.FlatStyle = System.Windows.Forms.FlatStyle.System
        Me.Button63.ForeColor = System.Drawing.SystemColors.ControlText
        Me.Button63.Location = New System.Drawing.Point(379, 27)
        Me.Button63.Name = "Button63"
        Me.Button63.Size = New System.Drawing.Size(106, 19)
        Me.Button63.TabIndex = 37
        Me.Button63.TabStop = False
        Me.Button63.Text = "Previous Error Tree"
        Me.Button63.UseVisualStyleBackColor = False
        '
        'Button61
        '
        Me.Button61.BackColor = System.Drawing.SystemColors.ControlLight
        Me.Button61.Location = New System.Drawing.Point(259, 25)
        Me.Button61.Name = "Button61"
        Me.Button61.Size = New System.Drawing.Size(98, 21)
        Me.Button61.TabIndex = 53
        Me.Button61.TabStop = False
        Me.Button61.Text = "View Plot Status"
        Me.Button61.UseVisualStyleBackColor = False
        '
        'plot2_but
        '
        Me.plot2_but.BackColor = System.Drawing.SystemColors.Control
        Me.plot2_but.Location = New System.Drawing.Point(259, 3)
        Me.plot2_but.Name = "plot2_but"
        Me.plot2_but.Size = New System.Drawing.Size(98, 21)
        Me.plot2_but.TabIndex = 30
        Me.plot2_but.TabStop = False
        Me.plot2_but.Text = "Plot This Tree"
        Me.plot2_but.UseVisualStyleBackColor = False
        '
        'Panel4
        '
        Me.Panel4.BackColor = System.Drawing.SystemColors.ControlLight
        Me.Panel4.Controls.Add(Me.dis_lab)
        Me.Panel4.Controls.Add(Me.plot_lab)
        Me.Panel4.Controls.Add(Me.mark_lab)
        Me.Panel4.Location = New System.Drawing.Point(99, 1)
        Me.Panel4.Name = "Panel4"
        Me.Panel4.Size = New System.Drawing.Size(140, 26)
        Me.Panel4.TabIndex = 0
        '
        'dis_lab
        '
        Me.dis_lab.BorderStyle = System.Windows.Forms.BorderStyle.Fixed3D
        Me.dis_lab.FlatStyle = System.Windows.Forms.FlatStyle.Flat
        Me.dis_lab.Font = New System.Drawing.Font("Microsoft Sans Serif", 8.25!, System.Drawing.FontStyle.Regular, System.Drawing.GraphicsUnit.Point, CType(0, Byte))
        Me.dis_lab.Location = New System.Drawing.Point(49, 3)
        Me.dis_lab.Name = "dis_lab"
        Me.dis_lab.Size = New System.Drawing.Size(47, 20)
        Me.dis_lab.TabIndex = 0
        Me.dis_lab.Text = "Disable"
        Me.dis_lab.TextAlign = System.Drawing.ContentAlignment.MiddleCenter
        '
        'plot_lab
        '
        Me.plot_lab.BorderStyle = System.Windows.Forms.BorderStyle.Fixed3D
        Me.plot_lab.FlatStyle = System.Windows.Forms.FlatStyle.Flat
        Me.plot_lab.Font = New System.Drawing.Font("Microsoft Sans Serif", 8.25!, System.Drawing.FontStyle.Regular, System.Drawing.GraphicsUnit.Point, CType(0, Byte))
        Me.plot_lab.Location = New System.Drawing.Point(99, 3)
        Me.plot_lab.Name = "plot_lab"
        Me.plot_lab.Size = New System.Drawing.Size(37, 20)
        Me.plot_lab.TabIndex = 0
        Me.plot_lab.Text = "Plot"
        Me.plot_lab.TextAlign = System.Drawing.ContentAlignment.MiddleCenter
        '
        'mark_lab
        '
        Me.mark_lab.BorderStyle = System.Windows.Forms.BorderStyle.Fixed3D
        Me.mark_lab.FlatStyle = System.Windows.Forms.FlatStyle.Flat
    End Sub

End Class
