Partial Class Form1
    Inherits System.Windows.Forms.Form

    'NOTE: The following procedure is required by the Windows Form Designer
    'It can be modified using the Windows Form Designer.  
    'Do not modify it using the code editor.
    <System.Diagnostics.DebuggerStepThrough()> _
    Private Sub InitializeComponentPart4()
        '
        'dxy_rb
        '
        Me.dxy_rb.Location = New System.Drawing.Point(95, 95)
        Me.dxy_rb.Name = "dxy_rb"
        Me.dxy_rb.Size = New System.Drawing.Size(196, 17)
        Me.dxy_rb.TabIndex = 45
        Me.dxy_rb.TabStop = True
        Me.dxy_rb.Text = "...the Row has Duplicated X/Y Data"
        Me.dxy_rb.UseVisualStyleBackColor = True
        '
        'envb
        '
        Me.envb.Location = New System.Drawing.Point(260, 199)
        Me.envb.Maximum = New Decimal(New Integer() {50, 0, 0, 0})
        Me.envb.Name = "envb"
        Me.envb.Size = New System.Drawing.Size(64, 20)
        Me.envb.TabIndex = 28
        '
        'en_rb
        '
        Me.en_rb.AutoSize = True
        Me.en_rb.Location = New System.Drawing.Point(95, 199)
        Me.en_rb.Name = "en_rb"
        Me.en_rb.Size = New System.Drawing.Size(162, 17)
        Me.en_rb.TabIndex = 44
        Me.en_rb.TabStop = True
        Me.en_rb.Text = "...the Row has Error Number:"
        Me.en_rb.UseVisualStyleBackColor = True
        '
        'e_rb
        '
        Me.e_rb.AutoSize = True
        Me.e_rb.Location = New System.Drawing.Point(95, 175)
        Me.e_rb.Name = "e_rb"
        Me.e_rb.Size = New System.Drawing.Size(134, 17)
        Me.e_rb.TabIndex = 43
        Me.e_rb.TabStop = True
        Me.e_rb.Text = "...the Row has an Error"
        Me.e_rb.UseVisualStyleBackColor = True
        '
        'azs
        '
        Me.azs.BackColor = System.Drawing.SystemColors.Control
        Me.azs.Location = New System.Drawing.Point(396, 246)
        Me.azs.Name = "azs"
        Me.azs.Size = New System.Drawing.Size(75, 21)
        Me.azs.TabIndex = 42
        Me.azs.Text = "OK"
        Me.azs.UseVisualStyleBackColor = False
        '
        'tg_rb
        '
        Me.tg_rb.AutoSize = True
        Me.tg_rb.Location = New System.Drawing.Point(95, 155)
        Me.tg_rb.Name = "tg_rb"
        Me.tg_rb.Size = New System.Drawing.Size(188, 17)
        Me.tg_rb.TabIndex = 41
        Me.tg_rb.TabStop = True
        Me.tg_rb.Text = "...the Row is NOT a Tree or Group"
        Me.tg_rb.UseVisualStyleBackColor = True
        '
        'xy_rb
        '
        Me.xy_rb.AutoSize = True
        Me.xy_rb.Location = New System.Drawing.Point(95, 75)
        Me.xy_rb.Name = "xy_rb"
        Me.xy_rb.Size = New System.Drawing.Size(161, 17)
        Me.xy_rb.TabIndex = 40
        Me.xy_rb.TabStop = True
        Me.xy_rb.Text = "...the Row has NO X/Y Data"
        Me.xy_rb.UseVisualStyleBackColor = True
        '
        'rd_rb
        '
        Me.rd_rb.AutoSize = True
        Me.rd_rb.Location = New System.Drawing.Point(95, 35)
        Me.rd_rb.Name = "rd_rb"
        Me.rd_rb.Size = New System.Drawing.Size(128, 17)
        Me.rd_rb.TabIndex = 39
        Me.rd_rb.TabStop = True
        Me.rd_rb.Text = "...the Row is Disabled"
        Me.rd_rb.UseVisualStyleBackColor = True
        '
        'Label73
        '
        Me.Label73.AutoSize = True
        Me.Label73.BackColor = System.Drawing.Color.Transparent
        Me.Label73.BorderStyle = System.Windows.Forms.BorderStyle.FixedSingle
        Me.Label73.Location = New System.Drawing.Point(4, 8)
        Me.Label73.Name = "Label73"
        Me.Label73.Size = New System.Drawing.Size(214, 15)
        Me.Label73.TabIndex = 38
        Me.Label73.Text = "Check All Rows and Only Mark a Row IF...."
        Me.Label73.TextAlign = System.Drawing.ContentAlignment.MiddleLeft
        '
        'Panel6
        '
        Me.Panel6.BackColor = System.Drawing.Color.FromArgb(CType(CType(255, Byte), Integer), CType(CType(255, Byte), Integer), CType(CType(192, Byte), Integer))
        Me.Panel6.BorderStyle = System.Windows.Forms.BorderStyle.FixedSingle
        Me.Panel6.Controls.Add(Me.Label65)
        Me.Panel6.Controls.Add(Me.mfg_cb)
        Me.Panel6.Controls.Add(Me.Label43)
        Me.Panel6.Controls.Add(Me.mfg_cb2)
        Me.Panel6.Controls.Add(Me.k1)
        Me.Panel6.Controls.Add(Me.k2)
        Me.Panel6.Controls.Add(Me.k3)
        Me.Panel6.Controls.Add(Me.nfg_cb)
        Me.Panel6.Controls.Add(Me.Button10)
        Me.Panel6.Controls.Add(Me.Label44)
        Me.Panel6.Controls.Add(Me.nfg_cb2)
        Me.Panel6.Location = New System.Drawing.Point(7, 643)
        Me.Panel6.Name = "Panel6"
        Me.Panel6.Size = New System.Drawing.Size(488, 375)
        Me.Panel6.TabIndex = 28
        '
        'Label65
        '
        Me.Label65.AutoSize = True
        Me.Label65.BackColor = System.Drawing.Color.LightYellow
        Me.Label65.BorderStyle = System.Windows.Forms.BorderStyle.FixedSingle
        Me.Label65.Font = New System.Drawing.Font("Microsoft Sans Serif", 8.25!, System.Drawing.FontStyle.Regular, System.Drawing.GraphicsUnit.Point, CType(0, Byte))
        Me.Label65.ForeColor = System.Drawing.Color.Green
        Me.Label65.Location = New System.Drawing.Point(12, 10)
        Me.Label65.Name = "Label65"
        Me.Label65.Size = New System.Drawing.Size(95, 15)
        Me.Label65.TabIndex = 22
        Me.Label65.Text = "Mark on Condition"
        '
        'mfg_cb
        '
        Me.mfg_cb.CheckOnClick = True
        Me.mfg_cb.FormattingEnabled = True
        Me.mfg_cb.Location = New System.Drawing.Point(15, 61)
        Me.mfg_cb.Name = "mfg_cb"
        Me.mfg_cb.Size = New System.Drawing.Size(217, 184)
        Me.mfg_cb.TabIndex = 21
        '
        'Label43
        '
        Me.Label43.AutoSize = True
        Me.Label43.BackColor = System.Drawing.Color.Transparent
        Me.Label43.ForeColor = System.Drawing.Color.Green
        Me.Label43.Location = New System.Drawing.Point(12, 45)
        Me.Label43.Name = "Label43"
        Me.Label43.Size = New System.Drawing.Size(201, 13)
        Me.Label43.TabIndex = 11
        Me.Label43.Text = "Mark the Row if the following Flag is SET"
        Me.Label43.TextAlign = System.Drawing.ContentAlignment.MiddleLeft
        '
        'mfg_cb2
        '
        Me.mfg_cb2.CheckOnClick = True
        Me.mfg_cb2.FormattingEnabled = True
        Me.mfg_cb2.Location = New System.Drawing.Point(15, 250)
        Me.mfg_cb2.Name = "mfg_cb2"
        Me.mfg_cb2.Size = New System.Drawing.Size(217, 49)
        Me.mfg_cb2.TabIndex = 13
        '
        'k1
        '
        Me.k1.AutoSize = True
        Me.k1.Location = New System.Drawing.Point(20, 304)
        Me.k1.Name = "k1"
        Me.k1.Size = New System.Drawing.Size(292, 17)
        Me.k1.TabIndex = 18
        Me.k1.Text = "Keep Any Existing Marked Rows (otherwise clear all first)"
        Me.k1.UseVisualStyleBackColor = True
        '
        'k2
        '
        Me.k2.AutoSize = True
        Me.k2.Location = New System.Drawing.Point(20, 327)
        Me.k2.Name = "k2"
        Me.k2.Size = New System.Drawing.Size(151, 17)
        Me.k2.TabIndex = 17
        Me.k2.Text = "Ignore Any Disabled Rows"
        Me.k2.UseVisualStyleBackColor = True
        '
        'k3
        '
        Me.k3.AutoSize = True
        Me.k3.Location = New System.Drawing.Point(20, 350)
        Me.k3.Name = "k3"
        Me.k3.Size = New System.Drawing.Size(222, 17)
        Me.k3.TabIndex = 19
        Me.k3.Text = "Only Mark if ALL Flags Match (logic AND)"
        Me.k3.UseVisualStyleBackColor = True
        '
        'nfg_cb
        '
        Me.nfg_cb.CheckOnClick = True
        Me.nfg_cb.FormattingEnabled = True
        Me.nfg_cb.Location = New System.Drawing.Point(254, 61)
        Me.nfg_cb.Name = "nfg_cb"
        Me.nfg_cb.Size = New System.Drawing.Size(217, 184)
        Me.nfg_cb.TabIndex = 15
        '
        'Button10
        '
        Me.Button10.BackColor = System.Drawing.SystemColors.ControlLight
        Me.Button10.Location = New System.Drawing.Point(337, 339)
        Me.Button10.Name = "Button10"
        Me.Button10.Size = New System.Drawing.Size(124, 26)
        Me.Button10.TabIndex = 20
        Me.Button10.Text = "Mark Rows"
        Me.Button10.UseVisualStyleBackColor = False
        '
        'Label44
        '
        Me.Label44.AutoSize = True
        Me.Label44.BackColor = System.Drawing.Color.Transparent
        Me.Label44.ForeColor = System.Drawing.Color.Green
        Me.Label44.Location = New System.Drawing.Point(251, 45)
        Me.Label44.Name = "Label44"
        Me.Label44.Size = New System.Drawing.Size(227, 13)
        Me.Label44.TabIndex = 14
        Me.Label44.Text = "Mark the Row if the following Flag is NOT SET"
        Me.Label44.TextAlign = System.Drawing.ContentAlignment.MiddleLeft
        '
        'nfg_cb2
        '
        Me.nfg_cb2.CheckOnClick = True
        Me.nfg_cb2.FormattingEnabled = True
        Me.nfg_cb2.Location = New System.Drawing.Point(254, 250)
        Me.nfg_cb2.Name = "nfg_cb2"
        Me.nfg_cb2.Size = New System.Drawing.Size(217, 49)
        Me.nfg_cb2.TabIndex = 16
        '
        'mod_it
        '
        Me.mod_it.AutoScroll = True
        Me.mod_it.Controls.Add(Me.a3d_pana)
        Me.mod_it.Controls.Add(Me.Panel2)
        Me.mod_it.Controls.Add(Me.Panel45)
        Me.mod_it.Controls.Add(Me.Panel28)
        Me.mod_it.Controls.Add(Me.Panel22)
        Me.mod_it.Controls.Add(Me.Panel21)
        Me.mod_it.Controls.Add(Me.Panel16)
        Me.mod_it.Controls.Add(Me.Panel19)
        Me.mod_it.Controls.Add(Me.Panel13)
        Me.mod_it.Controls.Add(Me.Panel11)
        Me.mod_it.Controls.Add(Me.Panel9)
        Me.mod_it.Location = New System.Drawing.Point(4, 25)
        Me.mod_it.Name = "mod_it"
        Me.mod_it.Size = New System.Drawing.Size(534, 471)
        Me.mod_it.TabIndex = 5
        Me.mod_it.Text = "Modify"
        Me.mod_it.UseVisualStyleBackColor = True
        '
        'a3d_pana
        '
        Me.a3d_pana.BackColor = System.Drawing.Color.FromArgb(CType(CType(255, Byte), Integer), CType(CType(224, Byte), Integer), CType(CType(192, Byte), Integer))
        Me.a3d_pana.BorderStyle = System.Windows.Forms.BorderStyle.FixedSingle
        Me.a3d_pana.Controls.Add(Me.CheckBox2)
        Me.a3d_pana.Controls.Add(Me.CheckBox1)
        Me.a3d_pana.Controls.Add(Me.a3d_cb)
        Me.a3d_pana.Controls.Add(Me.Label85)
        Me.a3d_pana.Controls.Add(Me.Button13)
        Me.a3d_pana.Location = New System.Drawing.Point(13, 1076)
        Me.a3d_pana.Name = "a3d_pana"
        Me.a3d_pana.Size = New System.Drawing.Size(489, 109)
        Me.a3d_pana.TabIndex = 45
        '
        'CheckBox2
        '
        Me.CheckBox2.AutoSize = True
        Me.CheckBox2.Location = New System.Drawing.Point(326, 31)
        Me.CheckBox2.Name = "CheckBox2"
        Me.CheckBox2.Size = New System.Drawing.Size(55, 17)
        Me.CheckBox2.TabIndex = 41
        Me.CheckBox2.Text = "/1000"
        Me.CheckBox2.UseVisualStyleBackColor = True
        '
        'CheckBox1
        '
        Me.CheckBox1.AutoSize = True
        Me.CheckBox1.Location = New System.Drawing.Point(266, 30)
        Me.CheckBox1.Name = "CheckBox1"
        Me.CheckBox1.Size = New System.Drawing.Size(54, 17)
        Me.CheckBox1.TabIndex = 40
        Me.CheckBox1.Text = "*1000"
        Me.CheckBox1.UseVisualStyleBackColor = True
        '
        'a3d_cb
        '
        Me.a3d_cb.AutoSize = True
        Me.a3d_cb.Location = New System.Drawing.Point(6, 3)
        Me.a3d_cb.Name = "a3d_cb"
        Me.a3d_cb.Size = New System.Drawing.Size(132, 17)
        Me.a3d_cb.TabIndex = 39
        Me.a3d_cb.Text = "Enable 3D Gfx plotting"
        Me.a3d_cb.UseVisualStyleBackColor = True
        '
        'Label85
        '
        Me.Label85.BackColor = System.Drawing.Color.Transparent
        Me.Label85.Font = New System.Drawing.Font("Arial Narrow", 12.0!, System.Drawing.FontStyle.Regular, System.Drawing.GraphicsUnit.Point, CType(0, Byte))
        Me.Label85.ForeColor = System.Drawing.Color.Green
        Me.Label85.Location = New System.Drawing.Point(10, 23)
        Me.Label85.Name = "Label85"
        Me.Label85.Size = New System.Drawing.Size(379, 27)
        Me.Label85.TabIndex = 36
        Me.Label85.Text = "Update missing Z values with point file"
        Me.Label85.TextAlign = System.Drawing.ContentAlignment.MiddleLeft
        '
        'Button13
        '
        Me.Button13.BackColor = System.Drawing.SystemColors.Control
        Me.Button13.Location = New System.Drawing.Point(415, 27)
        Me.Button13.Name = "Button13"
        Me.Button13.Size = New System.Drawing.Size(65, 21)
        Me.Button13.TabIndex = 35
        Me.Button13.Text = "Go"
        Me.Button13.UseVisualStyleBackColor = False
        '
        'Panel2
        '
        Me.Panel2.BackColor = System.Drawing.Color.FromArgb(CType(CType(255, Byte), Integer), CType(CType(224, Byte), Integer), CType(CType(192, Byte), Integer))
        Me.Panel2.BorderStyle = System.Windows.Forms.BorderStyle.FixedSingle
        Me.Panel2.Controls.Add(Me.Label1)
        Me.Panel2.Controls.Add(Me.Button73)
        Me.Panel2.Location = New System.Drawing.Point(14, 333)
        Me.Panel2.Name = "Panel2"
        Me.Panel2.Size = New System.Drawing.Size(489, 34)
        Me.Panel2.TabIndex = 44
        '
        'Label1
        '
        Me.Label1.BackColor = System.Drawing.Color.Transparent
        Me.Label1.Font = New System.Drawing.Font("Arial Narrow", 12.0!, System.Drawing.FontStyle.Regular, System.Drawing.GraphicsUnit.Point, CType(0, Byte))
        Me.Label1.ForeColor = System.Drawing.Color.Green
        Me.Label1.Location = New System.Drawing.Point(3, 2)
        Me.Label1.Name = "Label1"
        Me.Label1.Size = New System.Drawing.Size(379, 27)
        Me.Label1.TabIndex = 36
        Me.Label1.Text = "Resolve tree names missing from database."
        Me.Label1.TextAlign = System.Drawing.ContentAlignment.MiddleLeft
        '
        'Button73
        '
        Me.Button73.BackColor = System.Drawing.SystemColors.Control
        Me.Button73.Location = New System.Drawing.Point(407, 3)
        Me.Button73.Name = "Button73"
        Me.Button73.Size = New System.Drawing.Size(65, 21)
        Me.Button73.TabIndex = 35
        Me.Button73.Text = "Apply"
        Me.Button73.UseVisualStyleBackColor = False
        '
        'Panel45
        '
        Me.Panel45.BackColor = System.Drawing.Color.FromArgb(CType(CType(255, Byte), Integer), CType(CType(224, Byte), Integer), CType(CType(192, Byte), Integer))
        Me.Panel45.BorderStyle = System.Windows.Forms.BorderStyle.FixedSingle
        Me.Panel45.Controls.Add(Me.Label84)
        Me.Panel45.Controls.Add(Me.Button71)
        Me.Panel45.Controls.Add(Me.Label92)
        Me.Panel45.Controls.Add(Me.Button69)
        Me.Panel45.Location = New System.Drawing.Point(13, 568)
        Me.Panel45.Name = "Panel45"
        Me.Panel45.Size = New System.Drawing.Size(489, 55)
        Me.Panel45.TabIndex = 43
        '
        'Label84
        '
        Me.Label84.BackColor = System.Drawing.Color.Transparent
        Me.Label84.Font = New System.Drawing.Font("Arial Narrow", 12.0!, System.Drawing.FontStyle.Regular, System.Drawing.GraphicsUnit.Point, CType(0, Byte))
        Me.Label84.ForeColor = System.Drawing.Color.Green
        Me.Label84.Location = New System.Drawing.Point(3, 25)
        Me.Label84.Name = "Label84"
        Me.Label84.Size = New System.Drawing.Size(292, 27)
        Me.Label84.TabIndex = 38
        Me.Label84.Text = "Set all entries to (T) Type"
        Me.Label84.TextAlign = System.Drawing.ContentAlignment.MiddleLeft
        '
        'Button71
        '
        Me.Button71.BackColor = System.Drawing.SystemColors.Control
        Me.Button71.Location = New System.Drawing.Point(408, 29)
        Me.Button71.Name = "Button71"
        Me.Button71.Size = New System.Drawing.Size(65, 21)
        Me.Button71.TabIndex = 37
        Me.Button71.Text = "Apply"
        Me.Button71.UseVisualStyleBackColor = False
        '
        'Label92
        '
        Me.Label92.BackColor = System.Drawing.Color.Transparent
        Me.Label92.Font = New System.Drawing.Font("Arial Narrow", 12.0!, System.Drawing.FontStyle.Regular, System.Drawing.GraphicsUnit.Point, CType(0, Byte))
        Me.Label92.ForeColor = System.Drawing.Color.Green
        Me.Label92.Location = New System.Drawing.Point(3, -2)
        Me.Label92.Name = "Label92"
        Me.Label92.Size = New System.Drawing.Size(292, 27)
        Me.Label92.TabIndex = 36
        Me.Label92.Text = "Scan List for Missing Tree (T) Tags"
        Me.Label92.TextAlign = System.Drawing.ContentAlignment.MiddleLeft
        '
        'Button69
        '
        Me.Button69.BackColor = System.Drawing.SystemColors.Control
        Me.Button69.Location = New System.Drawing.Point(408, 2)
        Me.Button69.Name = "Button69"
        Me.Button69.Size = New System.Drawing.Size(65, 21)
        Me.Button69.TabIndex = 35
        Me.Button69.Text = "Apply"
        Me.Button69.UseVisualStyleBackColor = False
        '
        'Panel28
        '
        Me.Panel28.BackColor = System.Drawing.Color.FromArgb(CType(CType(255, Byte), Integer), CType(CType(224, Byte), Integer), CType(CType(192, Byte), Integer))
        Me.Panel28.BorderStyle = System.Windows.Forms.BorderStyle.FixedSingle
        Me.Panel28.Controls.Add(Me.Label8)
        Me.Panel28.Controls.Add(Me.mval_xy)
        Me.Panel28.Controls.Add(Me.Button49)
        Me.Panel28.Controls.Add(Me.Button47)
        Me.Panel28.Controls.Add(Me.Button46)
        Me.Panel28.Controls.Add(Me.Label81)
        Me.Panel28.Location = New System.Drawing.Point(13, 627)
        Me.Panel28.Name = "Panel28"
        Me.Panel28.Size = New System.Drawing.Size(489, 116)
        Me.Panel28.TabIndex = 42
        '
        'Label8
        '
        Me.Label8.AutoSize = True
        Me.Label8.ForeColor = System.Drawing.SystemColors.ControlDarkDark
        Me.Label8.Location = New System.Drawing.Point(25, 48)
        Me.Label8.Name = "Label8"
        Me.Label8.Size = New System.Drawing.Size(124, 13)
        Me.Label8.TabIndex = 41
        Me.Label8.Text = "Enter modification Value:"
        '
        'mval_xy
        '
        Me.mval_xy.Location = New System.Drawing.Point(22, 67)
        Me.mval_xy.MaxLength = 100
        Me.mval_xy.Name = "mval_xy"
        Me.mval_xy.Size = New System.Drawing.Size(233, 20)
        Me.mval_xy.TabIndex = 40
        Me.mval_xy.TextAlign = System.Windows.Forms.HorizontalAlignment.Right
        '
        'Button49
        '
        Me.Button49.BackColor = System.Drawing.SystemColors.Control
        Me.Button49.Location = New System.Drawing.Point(305, 67)
        Me.Button49.Name = "Button49"
        Me.Button49.Size = New System.Drawing.Size(177, 44)
        Me.Button49.TabIndex = 39
        Me.Button49.Text = "Rotate all XY numbers by Value Relative to First Tree"
        Me.Button49.UseVisualStyleBackColor = False
        '
        'Button47
        '
        Me.Button47.BackColor = System.Drawing.SystemColors.Control
        Me.Button47.Location = New System.Drawing.Point(305, 40)
        Me.Button47.Name = "Button47"
        Me.Button47.Size = New System.Drawing.Size(178, 21)
        Me.Button47.TabIndex = 37
        Me.Button47.Text = "Multiply all X/Y numbers by Value"
        Me.Button47.UseVisualStyleBackColor = False
        '
        'Button46
        '
        Me.Button46.BackColor = System.Drawing.SystemColors.Control
        Me.Button46.Location = New System.Drawing.Point(305, 13)
        Me.Button46.Name = "Button46"
        Me.Button46.Size = New System.Drawing.Size(177, 21)
        Me.Button46.TabIndex = 35
        Me.Button46.Text = "Divide all X/Y numbers by Value"
        Me.Button46.UseVisualStyleBackColor = False
        '
        'Label81
        '
        Me.Label81.BackColor = System.Drawing.Color.Transparent
        Me.Label81.Font = New System.Drawing.Font("Arial Narrow", 12.0!, System.Drawing.FontStyle.Regular, System.Drawing.GraphicsUnit.Point, CType(0, Byte))
        Me.Label81.ForeColor = System.Drawing.Color.Green
        Me.Label81.Location = New System.Drawing.Point(0, -3)
        Me.Label81.Name = "Label81"
        Me.Label81.Size = New System.Drawing.Size(149, 27)
        Me.Label81.TabIndex = 36
        Me.Label81.Text = "Modify X/Y Columns"
        Me.Label81.TextAlign = System.Drawing.ContentAlignment.MiddleLeft
        '
        'Panel22
        '
        Me.Panel22.BackColor = System.Drawing.Color.FromArgb(CType(CType(255, Byte), Integer), CType(CType(224, Byte), Integer), CType(CType(192, Byte), Integer))
        Me.Panel22.BorderStyle = System.Windows.Forms.BorderStyle.FixedSingle
        Me.Panel22.Controls.Add(Me.s_dxf2b)
        Me.Panel22.Controls.Add(Me.Button40)
        Me.Panel22.Controls.Add(Me.sdxf_5)
        Me.Panel22.Controls.Add(Me.dxf_lb)
        Me.Panel22.Controls.Add(Me.sdxf_4)
        Me.Panel22.Controls.Add(Me.sdxf_3)
        Me.Panel22.Controls.Add(Me.sdxf_1)
        Me.Panel22.Controls.Add(Me.sdxf_2)
        Me.Panel22.Controls.Add(Me.Label66)
        Me.Panel22.Controls.Add(Me.Button45)
        Me.Panel22.Location = New System.Drawing.Point(13, 860)
        Me.Panel22.Name = "Panel22"
        Me.Panel22.Size = New System.Drawing.Size(489, 210)
        Me.Panel22.TabIndex = 41
        '
        's_dxf2b
        '
        Me.s_dxf2b.BackColor = System.Drawing.SystemColors.Control
        Me.s_dxf2b.Location = New System.Drawing.Point(4, 104)
        Me.s_dxf2b.Name = "s_dxf2b"
        Me.s_dxf2b.Size = New System.Drawing.Size(181, 21)
        Me.s_dxf2b.TabIndex = 48
        Me.s_dxf2b.Text = "Find Missing in ArborCAD"
        Me.s_dxf2b.UseVisualStyleBackColor = False
        '
        'Button40
        '
        Me.Button40.BackColor = System.Drawing.Color.FromArgb(CType(CType(255, Byte), Integer), CType(CType(192, Byte), Integer), CType(CType(128, Byte), Integer))
        Me.Button40.Font = New System.Drawing.Font("Microsoft Sans Serif", 8.25!, System.Drawing.FontStyle.Regular, System.Drawing.GraphicsUnit.Point, CType(0, Byte))
        Me.Button40.Location = New System.Drawing.Point(168, 5)
        Me.Button40.Name = "Button40"
        Me.Button40.Size = New System.Drawing.Size(16, 20)
        Me.Button40.TabIndex = 47
        Me.Button40.TabStop = False
        Me.Button40.Text = "?"
        Me.Button40.UseVisualStyleBackColor = False
        '
        'sdxf_5
        '
        Me.sdxf_5.BackColor = System.Drawing.SystemColors.Control
        Me.sdxf_5.Location = New System.Drawing.Point(4, 179)
        Me.sdxf_5.Name = "sdxf_5"
        Me.sdxf_5.Size = New System.Drawing.Size(181, 21)
        Me.sdxf_5.TabIndex = 42
        Me.sdxf_5.Text = "Clear Tag List"
        Me.sdxf_5.UseVisualStyleBackColor = False
        '
        'dxf_lb
        '
        Me.dxf_lb.FormattingEnabled = True
        Me.dxf_lb.Location = New System.Drawing.Point(190, 5)
        Me.dxf_lb.Name = "dxf_lb"
        Me.dxf_lb.ScrollAlwaysVisible = True
        Me.dxf_lb.Size = New System.Drawing.Size(294, 199)
        Me.dxf_lb.TabIndex = 41
        '
        'sdxf_4
        '
        Me.sdxf_4.BackColor = System.Drawing.SystemColors.Control
        Me.sdxf_4.Location = New System.Drawing.Point(4, 154)
        Me.sdxf_4.Name = "sdxf_4"
        Me.sdxf_4.Size = New System.Drawing.Size(180, 21)
        Me.sdxf_4.TabIndex = 40
        Me.sdxf_4.Text = "Carry Out Proximity Check"
        Me.sdxf_4.UseVisualStyleBackColor = False
        '
        'sdxf_3
        '
        Me.sdxf_3.BackColor = System.Drawing.SystemColors.Control
        Me.sdxf_3.Location = New System.Drawing.Point(4, 129)
        Me.sdxf_3.Name = "sdxf_3"
        Me.sdxf_3.Size = New System.Drawing.Size(181, 21)
        Me.sdxf_3.TabIndex = 39
        Me.sdxf_3.Text = "Set all Matches with XY"
        Me.sdxf_3.UseVisualStyleBackColor = False
        '
        'sdxf_1
        '
        Me.sdxf_1.BackColor = System.Drawing.SystemColors.Control
        Me.sdxf_1.Location = New System.Drawing.Point(4, 57)
        Me.sdxf_1.Name = "sdxf_1"
        Me.sdxf_1.Size = New System.Drawing.Size(181, 21)
        Me.sdxf_1.TabIndex = 38
        Me.sdxf_1.Text = "Scan for Duplicated DXF Tags"
        Me.sdxf_1.UseVisualStyleBackColor = False
        '
        'sdxf_2
        '
        Me.sdxf_2.BackColor = System.Drawing.SystemColors.Control
        Me.sdxf_2.Location = New System.Drawing.Point(4, 81)
        Me.sdxf_2.Name = "sdxf_2"
        Me.sdxf_2.Size = New System.Drawing.Size(181, 21)
        Me.sdxf_2.TabIndex = 37
        Me.sdxf_2.Text = "Find Missing on DXF"
        Me.sdxf_2.UseVisualStyleBackColor = False
        '
        'Label66
        '
        Me.Label66.BackColor = System.Drawing.Color.Transparent
        Me.Label66.Font = New System.Drawing.Font("Arial Narrow", 12.0!, System.Drawing.FontStyle.Regular, System.Drawing.GraphicsUnit.Point, CType(0, Byte))
        Me.Label66.ForeColor = System.Drawing.Color.Green
        Me.Label66.Location = New System.Drawing.Point(3, 3)
        Me.Label66.Name = "Label66"
        Me.Label66.Size = New System.Drawing.Size(110, 27)
        Me.Label66.TabIndex = 36
        Me.Label66.Text = "Scan DXF File"
        Me.Label66.TextAlign = System.Drawing.ContentAlignment.MiddleLeft
        '
        'Button45
        '
        Me.Button45.BackColor = System.Drawing.SystemColors.Control
        Me.Button45.Location = New System.Drawing.Point(4, 33)
        Me.Button45.Name = "Button45"
        Me.Button45.Size = New System.Drawing.Size(181, 21)
        Me.Button45.TabIndex = 35
        Me.Button45.Text = "Open and Scan DXF File..."
        Me.Button45.UseVisualStyleBackColor = False
        '
        'Panel21
        '
        Me.Panel21.BackColor = System.Drawing.Color.FromArgb(CType(CType(255, Byte), Integer), CType(CType(255, Byte), Integer), CType(CType(192, Byte), Integer))
        Me.Panel21.BorderStyle = System.Windows.Forms.BorderStyle.FixedSingle
        Me.Panel21.Controls.Add(Me.ft_lb)
        Me.Panel21.Controls.Add(Me.Label71)
        Me.Panel21.Controls.Add(Me.Button44)
        Me.Panel21.Controls.Add(Me.Button43)
        Me.Panel21.Controls.Add(Me.Button42)
        Me.Panel21.Controls.Add(Me.Label69)
        Me.Panel21.Controls.Add(Me.rbox)
        Me.Panel21.Controls.Add(Me.Button41)
        Me.Panel21.Controls.Add(Me.Label68)
        Me.Panel21.Controls.Add(Me.fbox)
        Me.Panel21.Controls.Add(Me.Label67)
        Me.Panel21.Location = New System.Drawing.Point(13, 3)
        Me.Panel21.Name = "Panel21"
        Me.Panel21.Size = New System.Drawing.Size(489, 118)
        Me.Panel21.TabIndex = 40
        '
        'ft_lb
        '
        Me.ft_lb.DropDownStyle = System.Windows.Forms.ComboBoxStyle.DropDownList
        Me.ft_lb.FormattingEnabled = True
        Me.ft_lb.Location = New System.Drawing.Point(224, 58)
        Me.ft_lb.Name = "ft_lb"
        Me.ft_lb.Size = New System.Drawing.Size(218, 21)
        Me.ft_lb.TabIndex = 15
        '
        'Label71
        '
        Me.Label71.AutoSize = True
        Me.Label71.ForeColor = System.Drawing.SystemColors.ControlDarkDark
        Me.Label71.Location = New System.Drawing.Point(88, 61)
        Me.Label71.Name = "Label71"
        Me.Label71.Size = New System.Drawing.Size(130, 13)
        Me.Label71.TabIndex = 14
        Me.Label71.Text = "SET Target Search Area: "
        '
        'Button44
        '
        Me.Button44.BackColor = System.Drawing.SystemColors.Control
        Me.Button44.Location = New System.Drawing.Point(91, 90)
        Me.Button44.Name = "Button44"
        Me.Button44.Size = New System.Drawing.Size(115, 23)
        Me.Button44.TabIndex = 12
        Me.Button44.Text = "Mark ALL Matches"
        Me.Button44.UseVisualStyleBackColor = False
        '
        'Button43
        '
        Me.Button43.BackColor = System.Drawing.SystemColors.Control
        Me.Button43.Location = New System.Drawing.Point(388, 90)
        Me.Button43.Name = "Button43"
        Me.Button43.Size = New System.Drawing.Size(94, 23)
        Me.Button43.TabIndex = 11
        Me.Button43.Text = "Replace All"
        Me.Button43.UseVisualStyleBackColor = False
        '
        'Button42
        '
        Me.Button42.BackColor = System.Drawing.SystemColors.Control
        Me.Button42.Location = New System.Drawing.Point(312, 90)
        Me.Button42.Name = "Button42"
        Me.Button42.Size = New System.Drawing.Size(70, 23)
        Me.Button42.TabIndex = 10
        Me.Button42.Text = "Replace"
        Me.Button42.UseVisualStyleBackColor = False
        '
        'Label69
        '
        Me.Label69.AutoSize = True
        Me.Label69.ForeColor = System.Drawing.SystemColors.ControlDarkDark
        Me.Label69.Location = New System.Drawing.Point(86, 35)
        Me.Label69.Name = "Label69"
        Me.Label69.Size = New System.Drawing.Size(50, 13)
        Me.Label69.TabIndex = 8
        Me.Label69.Text = "Replace:"
        '
        'rbox
        '
        Me.rbox.Location = New System.Drawing.Point(149, 32)
        Me.rbox.Name = "rbox"
        Me.rbox.Size = New System.Drawing.Size(293, 20)
        Me.rbox.TabIndex = 7
        '
        'Button41
        '
        Me.Button41.BackColor = System.Drawing.SystemColors.Control
        Me.Button41.Location = New System.Drawing.Point(4, 90)
        Me.Button41.Name = "Button41"
        Me.Button41.Size = New System.Drawing.Size(81, 23)
        Me.Button41.TabIndex = 3
        Me.Button41.Text = "Find Next"
        Me.Button41.UseVisualStyleBackColor = False
        '
        'Label68
        '
        Me.Label68.AutoSize = True
        Me.Label68.ForeColor = System.Drawing.SystemColors.ControlDarkDark
        Me.Label68.Location = New System.Drawing.Point(87, 11)
        Me.Label68.Name = "Label68"
        Me.Label68.Size = New System.Drawing.Size(49, 13)
        Me.Label68.TabIndex = 1
        Me.Label68.Text = "Look for:"
        '
        'fbox
        '
        Me.fbox.Location = New System.Drawing.Point(149, 8)
        Me.fbox.Name = "fbox"
        Me.fbox.Size = New System.Drawing.Size(293, 20)
        Me.fbox.TabIndex = 0
        '
        'Label67
        '
        Me.Label67.AutoSize = True
        Me.Label67.BackColor = System.Drawing.Color.Transparent
        Me.Label67.BorderStyle = System.Windows.Forms.BorderStyle.FixedSingle
        Me.Label67.Font = New System.Drawing.Font("Microsoft Sans Serif", 9.75!, System.Drawing.FontStyle.Regular, System.Drawing.GraphicsUnit.Point, CType(0, Byte))
        Me.Label67.ForeColor = System.Drawing.Color.Green
        Me.Label67.Location = New System.Drawing.Point(4, 3)
        Me.Label67.Name = "Label67"
        Me.Label67.Size = New System.Drawing.Size(65, 18)
        Me.Label67.TabIndex = 6
        Me.Label67.Text = "Find Text"
        Me.Label67.TextAlign = System.Drawing.ContentAlignment.MiddleLeft
        '
        'Panel16
        '
        Me.Panel16.BackColor = System.Drawing.Color.FromArgb(CType(CType(255, Byte), Integer), CType(CType(224, Byte), Integer), CType(CType(192, Byte), Integer))
        Me.Panel16.BorderStyle = System.Windows.Forms.BorderStyle.FixedSingle
        Me.Panel16.Controls.Add(Me.Label16)
        Me.Panel16.Controls.Add(Me.Button3)
        Me.Panel16.Controls.Add(Me.Label86)
        Me.Panel16.Controls.Add(Me.Button75)
        Me.Panel16.Controls.Add(Me.Label62)
        Me.Panel16.Controls.Add(Me.Button70)
        Me.Panel16.Controls.Add(Me.Label56)
        Me.Panel16.Controls.Add(Me.Button34)
        Me.Panel16.Location = New System.Drawing.Point(13, 371)
        Me.Panel16.Name = "Panel16"
        Me.Panel16.Size = New System.Drawing.Size(489, 132)
        Me.Panel16.TabIndex = 37
        '
        'Label16
        '
        Me.Label16.BackColor = System.Drawing.Color.Transparent
        Me.Label16.Font = New System.Drawing.Font("Arial Narrow", 12.0!, System.Drawing.FontStyle.Regular, System.Drawing.GraphicsUnit.Point, CType(0, Byte))
        Me.Label16.ForeColor = System.Drawing.Color.Green
        Me.Label16.Location = New System.Drawing.Point(2, 84)
        Me.Label16.Name = "Label16"
        Me.Label16.Size = New System.Drawing.Size(396, 46)
        Me.Label16.TabIndex = 42
        Me.Label16.Text = "Set all unresolved single Diameter measurements that have more than 1 stem as its " & _
            "Mean value."
        Me.Label16.TextAlign = System.Drawing.ContentAlignment.MiddleLeft
        '
        'Button3
        '
        Me.Button3.BackColor = System.Drawing.SystemColors.Control
        Me.Button3.Location = New System.Drawing.Point(408, 100)
        Me.Button3.Name = "Button3"
        Me.Button3.Size = New System.Drawing.Size(65, 21)
        Me.Button3.TabIndex = 41
        Me.Button3.Text = "Apply"
        Me.Button3.UseVisualStyleBackColor = False
        '
        'Label86
        '
        Me.Label86.BackColor = System.Drawing.Color.Transparent
        Me.Label86.Font = New System.Drawing.Font("Arial Narrow", 12.0!, System.Drawing.FontStyle.Regular, System.Drawing.GraphicsUnit.Point, CType(0, Byte))
        Me.Label86.ForeColor = System.Drawing.Color.Green
        Me.Label86.Location = New System.Drawing.Point(2, 57)
        Me.Label86.Name = "Label86"
        Me.Label86.Size = New System.Drawing.Size(358, 27)
        Me.Label86.TabIndex = 40
        Me.Label86.Text = "Convert All Circumference values to true Diameters  ( / Pi )"
        Me.Label86.TextAlign = System.Drawing.ContentAlignment.MiddleLeft
        '
        'Button75
        '
        Me.Button75.BackColor = System.Drawing.SystemColors.Control
        Me.Button75.Location = New System.Drawing.Point(408, 63)
        Me.Button75.Name = "Button75"
        Me.Button75.Size = New System.Drawing.Size(65, 21)
        Me.Button75.TabIndex = 39
        Me.Button75.Text = "Apply"
        Me.Button75.UseVisualStyleBackColor = False
        '
        'Label62
        '
        Me.Label62.BackColor = System.Drawing.Color.Transparent
        Me.Label62.Font = New System.Drawing.Font("Arial Narrow", 12.0!, System.Drawing.FontStyle.Regular, System.Drawing.GraphicsUnit.Point, CType(0, Byte))
        Me.Label62.ForeColor = System.Drawing.Color.Green
        Me.Label62.Location = New System.Drawing.Point(0, 33)
        Me.Label62.Name = "Label62"
        Me.Label62.Size = New System.Drawing.Size(389, 27)
        Me.Label62.TabIndex = 38
        Me.Label62.Text = "Convert All Diameters from Centimeters to to Millimeters  (x 10)"
        Me.Label62.TextAlign = System.Drawing.ContentAlignment.MiddleLeft
        '
        'Button70
        '
        Me.Button70.BackColor = System.Drawing.SystemColors.Control
        Me.Button70.Location = New System.Drawing.Point(408, 37)
        Me.Button70.Name = "Button70"
        Me.Button70.Size = New System.Drawing.Size(65, 21)
        Me.Button70.TabIndex = 37
        Me.Button70.Text = "Apply"
        Me.Button70.UseVisualStyleBackColor = False
        '
        'Label56
        '
        Me.Label56.BackColor = System.Drawing.Color.Transparent
        Me.Label56.Font = New System.Drawing.Font("Arial Narrow", 12.0!, System.Drawing.FontStyle.Regular, System.Drawing.GraphicsUnit.Point, CType(0, Byte))
        Me.Label56.ForeColor = System.Drawing.Color.Green
        Me.Label56.Location = New System.Drawing.Point(-1, 10)
        Me.Label56.Name = "Label56"
        Me.Label56.Size = New System.Drawing.Size(390, 27)
        Me.Label56.TabIndex = 36
        Me.Label56.Text = "Convert All Diameters from Meters to to Millimeters  (x 1000)"
        Me.Label56.TextAlign = System.Drawing.ContentAlignment.MiddleLeft
        '
        'Button34
        '
        Me.Button34.BackColor = System.Drawing.SystemColors.Control
        Me.Button34.Location = New System.Drawing.Point(408, 14)
        Me.Button34.Name = "Button34"
        Me.Button34.Size = New System.Drawing.Size(65, 21)
        Me.Button34.TabIndex = 35
        Me.Button34.Text = "Apply"
        Me.Button34.UseVisualStyleBackColor = False
        '
        'Panel19
        '
        Me.Panel19.BackColor = System.Drawing.Color.FromArgb(CType(CType(255, Byte), Integer), CType(CType(224, Byte), Integer), CType(CType(192, Byte), Integer))
        Me.Panel19.BorderStyle = System.Windows.Forms.BorderStyle.FixedSingle
        Me.Panel19.Controls.Add(Me.Label46)
        Me.Panel19.Controls.Add(Me.mod_tb)
        Me.Panel19.Controls.Add(Me.Label59)
        Me.Panel19.Controls.Add(Me.Button19)
        Me.Panel19.Location = New System.Drawing.Point(13, 507)
        Me.Panel19.Name = "Panel19"
        Me.Panel19.Size = New System.Drawing.Size(489, 58)
        Me.Panel19.TabIndex = 39
        '
        'Label46
        '
        Me.Label46.AutoSize = True
        Me.Label46.ForeColor = System.Drawing.SystemColors.ControlDarkDark
        Me.Label46.Location = New System.Drawing.Point(30, 28)
        Me.Label46.Name = "Label46"
        Me.Label46.Size = New System.Drawing.Size(59, 13)
        Me.Label46.TabIndex = 38
        Me.Label46.Text = "Write Text:"
        '
        'mod_tb
        '
        Me.mod_tb.Location = New System.Drawing.Point(95, 25)
        Me.mod_tb.Name = "mod_tb"
        Me.mod_tb.Size = New System.Drawing.Size(303, 20)
        Me.mod_tb.TabIndex = 37
        '
        'Label59
        '
        Me.Label59.BackColor = System.Drawing.Color.Transparent
        Me.Label59.Font = New System.Drawing.Font("Arial Narrow", 12.0!, System.Drawing.FontStyle.Regular, System.Drawing.GraphicsUnit.Point, CType(0, Byte))
        Me.Label59.ForeColor = System.Drawing.Color.Green
        Me.Label59.Location = New System.Drawing.Point(0, -5)
        Me.Label59.Name = "Label59"
        Me.Label59.Size = New System.Drawing.Size(228, 27)
        Me.Label59.TabIndex = 36
        Me.Label59.Text = "Modify Selected Column Data"
        Me.Label59.TextAlign = System.Drawing.ContentAlignment.MiddleLeft
        '
        'Button19
        '
        Me.Button19.BackColor = System.Drawing.SystemColors.Control
        Me.Button19.Location = New System.Drawing.Point(406, 25)
        Me.Button19.Name = "Button19"
        Me.Button19.Size = New System.Drawing.Size(65, 21)
        Me.Button19.TabIndex = 35
        Me.Button19.Text = "Write"
        Me.Button19.UseVisualStyleBackColor = False
        '
        'Panel13
        '
        Me.Panel13.BackColor = System.Drawing.Color.FromArgb(CType(CType(255, Byte), Integer), CType(CType(224, Byte), Integer), CType(CType(192, Byte), Integer))
        Me.Panel13.BorderStyle = System.Windows.Forms.BorderStyle.FixedSingle
        Me.Panel13.Controls.Add(Me.Label50)
        Me.Panel13.Controls.Add(Me.Button22)
        Me.Panel13.Location = New System.Drawing.Point(13, 295)
        Me.Panel13.Name = "Panel13"
        Me.Panel13.Size = New System.Drawing.Size(489, 34)
        Me.Panel13.TabIndex = 36
        '
        'Label50
        '
        Me.Label50.BackColor = System.Drawing.Color.Transparent
        Me.Label50.Font = New System.Drawing.Font("Arial Narrow", 12.0!, System.Drawing.FontStyle.Regular, System.Drawing.GraphicsUnit.Point, CType(0, Byte))
        Me.Label50.ForeColor = System.Drawing.Color.Green
        Me.Label50.Location = New System.Drawing.Point(3, 2)
        Me.Label50.Name = "Label50"
        Me.Label50.Size = New System.Drawing.Size(379, 27)
        Me.Label50.TabIndex = 36
        Me.Label50.Text = "Sort List in Numerical Order using Tag Numbers and Type "
        Me.Label50.TextAlign = System.Drawing.ContentAlignment.MiddleLeft
        '
        'Button22
        '
        Me.Button22.BackColor = System.Drawing.SystemColors.Control
        Me.Button22.Location = New System.Drawing.Point(408, 6)
        Me.Button22.Name = "Button22"
        Me.Button22.Size = New System.Drawing.Size(65, 21)
        Me.Button22.TabIndex = 35
        Me.Button22.Text = "Apply"
        Me.Button22.UseVisualStyleBackColor = False
        '
        'Panel11
        '
        Me.Panel11.BackColor = System.Drawing.Color.FromArgb(CType(CType(192, Byte), Integer), CType(CType(255, Byte), Integer), CType(CType(192, Byte), Integer))
        Me.Panel11.BorderStyle = System.Windows.Forms.BorderStyle.FixedSingle
        Me.Panel11.Controls.Add(Me.igmr_cb)
        Me.Panel11.Controls.Add(Me.igdr_cb)
        Me.Panel11.Controls.Add(Me.Label53)
        Me.Panel11.Controls.Add(Me.renum_cbl)
        Me.Panel11.Controls.Add(Me.renumb_but)
        Me.Panel11.Controls.Add(Me.Label54)
        Me.Panel11.Controls.Add(Me.renumb_tb)
        Me.Panel11.Location = New System.Drawing.Point(13, 127)
        Me.Panel11.Name = "Panel11"
        Me.Panel11.Size = New System.Drawing.Size(489, 162)
        Me.Panel11.TabIndex = 35
        '
        'igmr_cb
        '
        Me.igmr_cb.AutoSize = True
        Me.igmr_cb.Location = New System.Drawing.Point(328, 77)
        Me.igmr_cb.Name = "igmr_cb"
        Me.igmr_cb.Size = New System.Drawing.Size(125, 17)
        Me.igmr_cb.TabIndex = 8
        Me.igmr_cb.Text = "Ignore Marked Rows"
        Me.igmr_cb.UseVisualStyleBackColor = True
        '
        'igdr_cb
        '
        Me.igdr_cb.AutoSize = True
        Me.igdr_cb.Location = New System.Drawing.Point(328, 54)
        Me.igdr_cb.Name = "igdr_cb"
        Me.igdr_cb.Size = New System.Drawing.Size(130, 17)
        Me.igdr_cb.TabIndex = 7
        Me.igdr_cb.Text = "Ignore Disabled Rows"
        Me.igdr_cb.UseVisualStyleBackColor = True
        '
        'Label53
        '
        Me.Label53.AutoSize = True
        Me.Label53.BackColor = System.Drawing.Color.Transparent
        Me.Label53.BorderStyle = System.Windows.Forms.BorderStyle.FixedSingle
        Me.Label53.Font = New System.Drawing.Font("Microsoft Sans Serif", 9.75!, System.Drawing.FontStyle.Regular, System.Drawing.GraphicsUnit.Point, CType(0, Byte))
        Me.Label53.ForeColor = System.Drawing.Color.Green
        Me.Label53.Location = New System.Drawing.Point(3, 4)
        Me.Label53.Name = "Label53"
        Me.Label53.Size = New System.Drawing.Size(96, 18)
        Me.Label53.TabIndex = 6
        Me.Label53.Text = "Renumber List"
        Me.Label53.TextAlign = System.Drawing.ContentAlignment.MiddleLeft
        '
        'renum_cbl
        '
        Me.renum_cbl.FormattingEnabled = True
        Me.renum_cbl.Location = New System.Drawing.Point(129, 3)
        Me.renum_cbl.Name = "renum_cbl"
        Me.renum_cbl.Size = New System.Drawing.Size(150, 147)
        Me.renum_cbl.TabIndex = 4
        '
        'renumb_but
        '
        Me.renumb_but.BackColor = System.Drawing.SystemColors.Control
        Me.renumb_but.Location = New System.Drawing.Point(347, 127)
        Me.renumb_but.Name = "renumb_but"
        Me.renumb_but.Size = New System.Drawing.Size(124, 23)
        Me.renumb_but.TabIndex = 3
        Me.renumb_but.Text = "Renumber"
        Me.renumb_but.UseVisualStyleBackColor = False
        '
        'Label54
        '
        Me.Label54.AutoSize = True
        Me.Label54.Location = New System.Drawing.Point(285, 12)
        Me.Label54.Name = "Label54"
        Me.Label54.Size = New System.Drawing.Size(104, 13)
        Me.Label54.TabIndex = 1
        Me.Label54.Text = "Start Value 1-99999:"
        '
        'renumb_tb
        '
        Me.renumb_tb.Location = New System.Drawing.Point(395, 9)
        Me.renumb_tb.Name = "renumb_tb"
        Me.renumb_tb.Size = New System.Drawing.Size(75, 20)
        Me.renumb_tb.TabIndex = 0
        '
        'Panel9
        '
        Me.Panel9.BackColor = System.Drawing.Color.LightYellow
        Me.Panel9.BorderStyle = System.Windows.Forms.BorderStyle.FixedSingle
        Me.Panel9.Controls.Add(Me.Label45)
        Me.Panel9.Controls.Add(Me.Panel10)
        Me.Panel9.Controls.Add(Me.Label51)
        Me.Panel9.Controls.Add(Me.Button21)
        Me.Panel9.Controls.Add(Me.Panel8)
        Me.Panel9.Controls.Add(Me.Panel7)
        Me.Panel9.Location = New System.Drawing.Point(13, 746)
        Me.Panel9.Name = "Panel9"
        Me.Panel9.Size = New System.Drawing.Size(489, 108)
        Me.Panel9.TabIndex = 34
        '
        'Label45
        '
        Me.Label45.BackColor = System.Drawing.Color.Transparent
        Me.Label45.Font = New System.Drawing.Font("Arial Narrow", 12.0!, System.Drawing.FontStyle.Regular, System.Drawing.GraphicsUnit.Point, CType(0, Byte))
        Me.Label45.ForeColor = System.Drawing.Color.Green
        Me.Label45.Location = New System.Drawing.Point(3, -5)
        Me.Label45.Name = "Label45"
        Me.Label45.Size = New System.Drawing.Size(228, 27)
        Me.Label45.TabIndex = 38
        Me.Label45.Text = "Exchange Canopy Dimensions"
        Me.Label45.TextAlign = System.Drawing.ContentAlignment.MiddleLeft
        '
        'Panel10
        '
        Me.Panel10.BackColor = System.Drawing.Color.FromArgb(CType(CType(192, Byte), Integer), CType(CType(255, Byte), Integer), CType(CType(192, Byte), Integer))
        Me.Panel10.Controls.Add(Me.Label52)
        Me.Panel10.Controls.Add(Me.ult_canb)
        Me.Panel10.Controls.Add(Me.norm_canb)
        Me.Panel10.Location = New System.Drawing.Point(16, 43)
        Me.Panel10.Name = "Panel10"
        Me.Panel10.Size = New System.Drawing.Size(263, 26)
        Me.Panel10.TabIndex = 37
        '
        'Label52
        '
        Me.Label52.AutoSize = True
        Me.Label52.Location = New System.Drawing.Point(3, 7)
        Me.Label52.Name = "Label52"
        Me.Label52.Size = New System.Drawing.Size(51, 13)
        Me.Label52.TabIndex = 38
        Me.Label52.Text = "Apply to.."
        '
        'ult_canb
        '
        Me.ult_canb.AutoSize = True
        Me.ult_canb.Location = New System.Drawing.Point(158, 5)
        Me.ult_canb.Name = "ult_canb"
        Me.ult_canb.Size = New System.Drawing.Size(102, 17)
        Me.ult_canb.TabIndex = 1
        Me.ult_canb.Text = "Ultimate Canopy"
        Me.ult_canb.UseVisualStyleBackColor = True
        '
        'norm_canb
        '
        Me.norm_canb.AutoSize = True
        Me.norm_canb.Checked = True
        Me.norm_canb.Location = New System.Drawing.Point(57, 5)
        Me.norm_canb.Name = "norm_canb"
        Me.norm_canb.Size = New System.Drawing.Size(98, 17)
        Me.norm_canb.TabIndex = 0
        Me.norm_canb.TabStop = True
        Me.norm_canb.Text = "Current Canopy"
        Me.norm_canb.UseVisualStyleBackColor = True
        '
        'Label51
        '
        Me.Label51.AutoSize = True
        Me.Label51.Font = New System.Drawing.Font("Microsoft Sans Serif", 15.75!, System.Drawing.FontStyle.Regular, System.Drawing.GraphicsUnit.Point, CType(0, Byte))
        Me.Label51.Location = New System.Drawing.Point(362, 38)
        Me.Label51.Name = "Label51"
        Me.Label51.Size = New System.Drawing.Size(36, 25)
        Me.Label51.TabIndex = 36
        Me.Label51.Text = "<>"
        '
        'Button21
        '
        Me.Button21.BackColor = System.Drawing.SystemColors.Control
        Me.Button21.Location = New System.Drawing.Point(106, 81)
        Me.Button21.Name = "Button21"
        Me.Button21.Size = New System.Drawing.Size(100, 21)
        Me.Button21.TabIndex = 35
        Me.Button21.Text = "Apply"
        Me.Button21.UseVisualStyleBackColor = False
        '
        'Panel8
        '
        Me.Panel8.BackColor = System.Drawing.Color.FromArgb(CType(CType(255, Byte), Integer), CType(CType(255, Byte), Integer), CType(CType(192, Byte), Integer))
        Me.Panel8.BorderStyle = System.Windows.Forms.BorderStyle.Fixed3D
        Me.Panel8.Controls.Add(Me.bank_b_4)
        Me.Panel8.Controls.Add(Me.bank_b_3)
        Me.Panel8.Controls.Add(Me.bank_b_2)
        Me.Panel8.Controls.Add(Me.bank_b_1)
        Me.Panel8.Location = New System.Drawing.Point(400, 3)
        Me.Panel8.Name = "Panel8"
        Me.Panel8.Size = New System.Drawing.Size(73, 95)
        Me.Panel8.TabIndex = 33
        '
        'bank_b_4
        '
        Me.bank_b_4.AutoSize = True
        Me.bank_b_4.Location = New System.Drawing.Point(3, 72)
        Me.bank_b_4.Name = "bank_b_4"
        Me.bank_b_4.Size = New System.Drawing.Size(50, 17)
        Me.bank_b_4.TabIndex = 3
        Me.bank_b_4.TabStop = True
        Me.bank_b_4.Text = "West"
        Me.bank_b_4.UseVisualStyleBackColor = True
        '
        'bank_b_3
        '
        Me.bank_b_3.AutoSize = True
        Me.bank_b_3.Location = New System.Drawing.Point(3, 49)
        Me.bank_b_3.Name = "bank_b_3"
        Me.bank_b_3.Size = New System.Drawing.Size(46, 17)
        Me.bank_b_3.TabIndex = 2
        Me.bank_b_3.TabStop = True
        Me.bank_b_3.Text = "East"
        Me.bank_b_3.UseVisualStyleBackColor = True
        '
        'bank_b_2
        '
        Me.bank_b_2.AutoSize = True
        Me.bank_b_2.Location = New System.Drawing.Point(3, 26)
        Me.bank_b_2.Name = "bank_b_2"
        Me.bank_b_2.Size = New System.Drawing.Size(53, 17)
        Me.bank_b_2.TabIndex = 1
        Me.bank_b_2.TabStop = True
        Me.bank_b_2.Text = "South"
        Me.bank_b_2.UseVisualStyleBackColor = True
        '
        'bank_b_1
        '
        Me.bank_b_1.AutoSize = True
        Me.bank_b_1.Location = New System.Drawing.Point(2, 3)
        Me.bank_b_1.Name = "bank_b_1"
        Me.bank_b_1.Size = New System.Drawing.Size(51, 17)
        Me.bank_b_1.TabIndex = 0
        Me.bank_b_1.TabStop = True
        Me.bank_b_1.Text = "North"
        Me.bank_b_1.UseVisualStyleBackColor = True
        '
        'Panel7
        '
        Me.Panel7.BackColor = System.Drawing.Color.FromArgb(CType(CType(255, Byte), Integer), CType(CType(255, Byte), Integer), CType(CType(192, Byte), Integer))
        Me.Panel7.BorderStyle = System.Windows.Forms.BorderStyle.Fixed3D
        Me.Panel7.Controls.Add(Me.bank_a_4)
        Me.Panel7.Controls.Add(Me.bank_a_3)
        Me.Panel7.Controls.Add(Me.bank_a_2)
        Me.Panel7.Controls.Add(Me.bank_a_1)
        Me.Panel7.Location = New System.Drawing.Point(288, 3)
        Me.Panel7.Name = "Panel7"
        Me.Panel7.Size = New System.Drawing.Size(73, 95)
        Me.Panel7.TabIndex = 32
        '
        'bank_a_4
        '
        Me.bank_a_4.AutoSize = True
        Me.bank_a_4.Location = New System.Drawing.Point(3, 72)
        Me.bank_a_4.Name = "bank_a_4"
        Me.bank_a_4.Size = New System.Drawing.Size(50, 17)
        Me.bank_a_4.TabIndex = 3
        Me.bank_a_4.TabStop = True
        Me.bank_a_4.Text = "West"
        Me.bank_a_4.UseVisualStyleBackColor = True
        '
        'bank_a_3
        '
        Me.bank_a_3.AutoSize = True
        Me.bank_a_3.Location = New System.Drawing.Point(3, 49)
        Me.bank_a_3.Name = "bank_a_3"
        Me.bank_a_3.Size = New System.Drawing.Size(46, 17)
        Me.bank_a_3.TabIndex = 2
        Me.bank_a_3.TabStop = True
        Me.bank_a_3.Text = "East"
        Me.bank_a_3.UseVisualStyleBackColor = True
        '
        'bank_a_2
        '
        Me.bank_a_2.AutoSize = True
        Me.bank_a_2.Location = New System.Drawing.Point(3, 26)
        Me.bank_a_2.Name = "bank_a_2"
        Me.bank_a_2.Size = New System.Drawing.Size(53, 17)
        Me.bank_a_2.TabIndex = 1
        Me.bank_a_2.TabStop = True
        Me.bank_a_2.Text = "South"
        Me.bank_a_2.UseVisualStyleBackColor = True
        '
        'bank_a_1
        '
        Me.bank_a_1.AutoSize = True
        Me.bank_a_1.Location = New System.Drawing.Point(3, 3)
        Me.bank_a_1.Name = "bank_a_1"
        Me.bank_a_1.Size = New System.Drawing.Size(51, 17)
        Me.bank_a_1.TabIndex = 0
        Me.bank_a_1.TabStop = True
        Me.bank_a_1.Text = "North"
        Me.bank_a_1.UseVisualStyleBackColor = True
        '
        'mess_box
        '
        Me.mess_box.Controls.Add(Me.Panel17)
        Me.mess_box.Location = New System.Drawing.Point(4, 25)
        Me.mess_box.Name = "mess_box"
        Me.mess_box.Size = New System.Drawing.Size(534, 471)
        Me.mess_box.TabIndex = 7
    End Sub

End Class
