Partial Class Form4
    Inherits System.Windows.Forms.Form

#Region " Windows Form Designer generated code "

    Friend WithEvents GroupBox3 As System.Windows.Forms.GroupBox
    Friend WithEvents sbut_box As System.Windows.Forms.Panel
    Friend WithEvents fsbd_fb As System.Windows.Forms.Button
    Friend WithEvents fsb_fb As System.Windows.Forms.Button
    Friend WithEvents igg_1 As System.Windows.Forms.Button
    Friend WithEvents sbut2_box As System.Windows.Forms.Panel
    Friend WithEvents uhdb As System.Windows.Forms.Button
    Friend WithEvents hgt_fb As System.Windows.Forms.Button
    Friend WithEvents uhb As System.Windows.Forms.Button
    Friend WithEvents hgt2_fb As System.Windows.Forms.Button
    Friend WithEvents ybut_box As System.Windows.Forms.Panel
    Friend WithEvents ucdb As System.Windows.Forms.Button
    Friend WithEvents zbut_box As System.Windows.Forms.Panel
    Friend WithEvents uswb As System.Windows.Forms.Button
    Friend WithEvents unwb As System.Windows.Forms.Button
    Friend WithEvents uneb As System.Windows.Forms.Button
    Friend WithEvents useb As System.Windows.Forms.Button
    Friend WithEvents unb As System.Windows.Forms.Button
    Friend WithEvents uwb As System.Windows.Forms.Button
    Friend WithEvents ueb As System.Windows.Forms.Button
    Friend WithEvents usb As System.Windows.Forms.Button
    Friend WithEvents wbut_box As System.Windows.Forms.Panel
    Friend WithEvents tz1 As System.Windows.Forms.Button
    Friend WithEvents pc_fb As System.Windows.Forms.Button
    Friend WithEvents le_fb As System.Windows.Forms.Button
    Friend WithEvents tbut_box As System.Windows.Forms.Panel
    Friend WithEvents n_fb As System.Windows.Forms.Button
    Friend WithEvents w_fb As System.Windows.Forms.Button
    Friend WithEvents e_fb As System.Windows.Forms.Button
    Friend WithEvents s_fb As System.Windows.Forms.Button
    Friend WithEvents a_fb As System.Windows.Forms.Button
    Friend WithEvents c_fb As System.Windows.Forms.Button
    Friend WithEvents tb As System.Windows.Forms.Button
    Friend WithEvents st_fb As System.Windows.Forms.Button
    Friend WithEvents dia_fb As System.Windows.Forms.Button
    Friend WithEvents name_fb As System.Windows.Forms.Button
    Friend WithEvents tag_fb As System.Windows.Forms.Button
    Friend WithEvents Panel1 As System.Windows.Forms.Panel
    Friend WithEvents pl_but As System.Windows.Forms.Button
    Friend WithEvents nl_but As System.Windows.Forms.Button
    Friend WithEvents fsbar As System.Windows.Forms.VScrollBar
    Friend WithEvents qb As System.Windows.Forms.PictureBox
    Friend WithEvents ofd2 As System.Windows.Forms.OpenFileDialog
    Friend WithEvents ToolTip1 As System.Windows.Forms.ToolTip
    Friend WithEvents mmen As System.Windows.Forms.MainMenu
    Friend WithEvents MenuItem25 As System.Windows.Forms.MenuItem
    Friend WithEvents MenuItem26 As System.Windows.Forms.MenuItem
    Friend WithEvents MenuItem29 As System.Windows.Forms.MenuItem
    Friend WithEvents MenuItem28 As System.Windows.Forms.MenuItem
    Friend WithEvents MenuItem1 As System.Windows.Forms.MenuItem
    Friend WithEvents filly_main As System.Windows.Forms.MenuItem
    Friend WithEvents filly_list As System.Windows.Forms.MenuItem
    Friend WithEvents MenuItem8 As System.Windows.Forms.MenuItem
    Friend WithEvents MenuItem23 As System.Windows.Forms.MenuItem
    Friend WithEvents MenuItem20 As System.Windows.Forms.MenuItem
    Friend WithEvents MenuItem22 As System.Windows.Forms.MenuItem
    Friend WithEvents men_name As System.Windows.Forms.MenuItem
    Friend WithEvents MenuItem11 As System.Windows.Forms.MenuItem
    Friend WithEvents MenuItem15 As System.Windows.Forms.MenuItem
    Friend WithEvents MenuItem12 As System.Windows.Forms.MenuItem
    Friend WithEvents MenuItem6 As System.Windows.Forms.MenuItem
    Friend WithEvents MenuItem13 As System.Windows.Forms.MenuItem
    Friend WithEvents MenuItem14 As System.Windows.Forms.MenuItem
    Friend WithEvents MenuItem16 As System.Windows.Forms.MenuItem
    Friend WithEvents MenuItem17 As System.Windows.Forms.MenuItem
    Friend WithEvents cdm As System.Windows.Forms.MenuItem
    Friend WithEvents chm As System.Windows.Forms.MenuItem
    Friend WithEvents MenuItem21 As System.Windows.Forms.MenuItem
    Friend WithEvents dtftf As System.Windows.Forms.MenuItem
    Friend WithEvents sbar As System.Windows.Forms.StatusBar
    Friend WithEvents name_txt As System.Windows.Forms.StatusBarPanel
    Friend WithEvents sbar_name As System.Windows.Forms.StatusBarPanel
    Friend WithEvents tf_txt As System.Windows.Forms.StatusBarPanel
    Friend WithEvents sbar_tf As System.Windows.Forms.StatusBarPanel
    Friend WithEvents sep_txt As System.Windows.Forms.StatusBarPanel
    Friend WithEvents sbar_sep As System.Windows.Forms.StatusBarPanel
    Friend WithEvents sbar_ig As System.Windows.Forms.StatusBarPanel
    Friend WithEvents sbar_start As System.Windows.Forms.StatusBarPanel
    Friend WithEvents sbar_end As System.Windows.Forms.StatusBarPanel
    Friend WithEvents sfd2 As System.Windows.Forms.SaveFileDialog
    <System.Diagnostics.DebuggerStepThrough()> Private Sub InitializeComponent()
        Me.components = New System.ComponentModel.Container()
        Dim resources As System.ComponentModel.ComponentResourceManager = New System.ComponentModel.ComponentResourceManager(GetType(Form4))
        Me.GroupBox3 = New System.Windows.Forms.GroupBox()
        Me.sbut_box = New System.Windows.Forms.Panel()
        Me.fsbd_fb = New System.Windows.Forms.Button()
        Me.fsb_fb = New System.Windows.Forms.Button()
        Me.igg_1 = New System.Windows.Forms.Button()
        Me.sbut2_box = New System.Windows.Forms.Panel()
        Me.uhdb = New System.Windows.Forms.Button()
        Me.hgt_fb = New System.Windows.Forms.Button()
        Me.uhb = New System.Windows.Forms.Button()
        Me.hgt2_fb = New System.Windows.Forms.Button()
        Me.ybut_box = New System.Windows.Forms.Panel()
        Me.ucdb = New System.Windows.Forms.Button()
        Me.z_fb = New System.Windows.Forms.Button()
        Me.x_fb = New System.Windows.Forms.Button()
        Me.y_fb = New System.Windows.Forms.Button()
        Me.zbut_box = New System.Windows.Forms.Panel()
        Me.uswb = New System.Windows.Forms.Button()
        Me.unwb = New System.Windows.Forms.Button()
        Me.uneb = New System.Windows.Forms.Button()
        Me.useb = New System.Windows.Forms.Button()
        Me.unb = New System.Windows.Forms.Button()
        Me.uwb = New System.Windows.Forms.Button()
        Me.ueb = New System.Windows.Forms.Button()
        Me.usb = New System.Windows.Forms.Button()
        Me.wbut_box = New System.Windows.Forms.Panel()
        Me.tz1 = New System.Windows.Forms.Button()
        Me.pc_fb = New System.Windows.Forms.Button()
        Me.recom_fb = New System.Windows.Forms.Button()
        Me.le_fb = New System.Windows.Forms.Button()
        Me.comm_fb = New System.Windows.Forms.Button()
        Me.tpo_fb = New System.Windows.Forms.Button()
        Me.tbut_box = New System.Windows.Forms.Panel()
        Me.sw_fb = New System.Windows.Forms.Button()
        Me.nw_fb = New System.Windows.Forms.Button()
        Me.ne_fb = New System.Windows.Forms.Button()
        Me.se_fb = New System.Windows.Forms.Button()
        Me.n_fb = New System.Windows.Forms.Button()
        Me.w_fb = New System.Windows.Forms.Button()
        Me.e_fb = New System.Windows.Forms.Button()
        Me.s_fb = New System.Windows.Forms.Button()
        Me.fbut_box = New System.Windows.Forms.Panel()
        Me.a_fb = New System.Windows.Forms.Button()
        Me.c_fb = New System.Windows.Forms.Button()
        Me.tb = New System.Windows.Forms.Button()
        Me.st_fb = New System.Windows.Forms.Button()
        Me.latin_fb = New System.Windows.Forms.Button()
        Me.dia_fb = New System.Windows.Forms.Button()
        Me.name_fb = New System.Windows.Forms.Button()
        Me.tag_fb = New System.Windows.Forms.Button()
        Me.Panel1 = New System.Windows.Forms.Panel()
        Me.pl_but = New System.Windows.Forms.Button()
        Me.nl_but = New System.Windows.Forms.Button()
        Me.elab = New System.Windows.Forms.Label()
        Me.fsbar = New System.Windows.Forms.VScrollBar()
        Me.qb = New System.Windows.Forms.PictureBox()
        Me.ofd2 = New System.Windows.Forms.OpenFileDialog()
        Me.ToolTip1 = New System.Windows.Forms.ToolTip(Me.components)
        Me.mmen = New System.Windows.Forms.MainMenu(Me.components)
        Me.menu_file = New System.Windows.Forms.MenuItem()
        Me.fm_ifs = New System.Windows.Forms.MenuItem()
        Me.MenuItem25 = New System.Windows.Forms.MenuItem()
        Me.fm_pfs = New System.Windows.Forms.MenuItem()
        Me.MenuItem26 = New System.Windows.Forms.MenuItem()
        Me.fm_aq = New System.Windows.Forms.MenuItem()
        Me.MenuItem29 = New System.Windows.Forms.MenuItem()
        Me.MenuItem28 = New System.Windows.Forms.MenuItem()
        Me.MenuItem1 = New System.Windows.Forms.MenuItem()
        Me.filly_main = New System.Windows.Forms.MenuItem()
        Me.filly_list = New System.Windows.Forms.MenuItem()
        Me.MenuItem8 = New System.Windows.Forms.MenuItem()
        Me.add_menu = New System.Windows.Forms.MenuItem()
        Me.dup_menu = New System.Windows.Forms.MenuItem()
        Me.del_menu = New System.Windows.Forms.MenuItem()
        Me.MenuItem23 = New System.Windows.Forms.MenuItem()
        Me.MenuItem20 = New System.Windows.Forms.MenuItem()
        Me.MenuItem22 = New System.Windows.Forms.MenuItem()
        Me.menu_mod = New System.Windows.Forms.MenuItem()
        Me.MenuItem7 = New System.Windows.Forms.MenuItem()
        Me.MenuItem10 = New System.Windows.Forms.MenuItem()
        Me.menu_sc = New System.Windows.Forms.MenuItem()
        Me.MenuItem9 = New System.Windows.Forms.MenuItem()
        Me.MenuItem18 = New System.Windows.Forms.MenuItem()
        Me.sett_menu = New System.Windows.Forms.MenuItem()
        Me.men_name = New System.Windows.Forms.MenuItem()
        Me.MenuItem11 = New System.Windows.Forms.MenuItem()
        Me.MenuItem15 = New System.Windows.Forms.MenuItem()
        Me.MenuItem12 = New System.Windows.Forms.MenuItem()
        Me.MenuItem6 = New System.Windows.Forms.MenuItem()
        Me.MenuItem13 = New System.Windows.Forms.MenuItem()
        Me.MenuItem14 = New System.Windows.Forms.MenuItem()
        Me.MenuItem16 = New System.Windows.Forms.MenuItem()
        Me.MenuItem17 = New System.Windows.Forms.MenuItem()
        Me.rule_menu = New System.Windows.Forms.MenuItem()
        Me.cdm = New System.Windows.Forms.MenuItem()
        Me.chm = New System.Windows.Forms.MenuItem()
        Me.csm = New System.Windows.Forms.MenuItem()
        Me.MenuItem3 = New System.Windows.Forms.MenuItem()
        Me.MenuItem4 = New System.Windows.Forms.MenuItem()
        Me.uadc = New System.Windows.Forms.MenuItem()
        Me.MenuItem2 = New System.Windows.Forms.MenuItem()
        Me.menk_n = New System.Windows.Forms.MenuItem()
        Me.menk_s = New System.Windows.Forms.MenuItem()
        Me.menk_e = New System.Windows.Forms.MenuItem()
        Me.menk_w = New System.Windows.Forms.MenuItem()
        Me.menk_ne = New System.Windows.Forms.MenuItem()
        Me.menk_nw = New System.Windows.Forms.MenuItem()
        Me.menk_se = New System.Windows.Forms.MenuItem()
        Me.menk_sw = New System.Windows.Forms.MenuItem()
        Me.MenuItem21 = New System.Windows.Forms.MenuItem()
        Me.MenuItem5 = New System.Windows.Forms.MenuItem()
        Me.use_asd = New System.Windows.Forms.MenuItem()
        Me.MenuItem19 = New System.Windows.Forms.MenuItem()
        Me.tms_m = New System.Windows.Forms.MenuItem()
        Me.tms_ms = New System.Windows.Forms.MenuItem()
        Me.dtftf = New System.Windows.Forms.MenuItem()
        Me.sbar = New System.Windows.Forms.StatusBar()
        Me.name_txt = New System.Windows.Forms.StatusBarPanel()
        Me.sbar_name = New System.Windows.Forms.StatusBarPanel()
        Me.tf_txt = New System.Windows.Forms.StatusBarPanel()
        Me.sbar_tf = New System.Windows.Forms.StatusBarPanel()
        Me.sep_txt = New System.Windows.Forms.StatusBarPanel()
        Me.sbar_sep = New System.Windows.Forms.StatusBarPanel()
        Me.ig_txt = New System.Windows.Forms.StatusBarPanel()
        Me.sbar_ig = New System.Windows.Forms.StatusBarPanel()
        Me.igs_txt = New System.Windows.Forms.StatusBarPanel()
        Me.sbar_start = New System.Windows.Forms.StatusBarPanel()
        Me.ige_txt = New System.Windows.Forms.StatusBarPanel()
        Me.sbar_end = New System.Windows.Forms.StatusBarPanel()
        Me.sfd2 = New System.Windows.Forms.SaveFileDialog()
        Me.GroupBox3.SuspendLayout()
        Me.sbut_box.SuspendLayout()
        Me.sbut2_box.SuspendLayout()
        Me.ybut_box.SuspendLayout()
        Me.zbut_box.SuspendLayout()
        Me.wbut_box.SuspendLayout()
        Me.tbut_box.SuspendLayout()
        Me.fbut_box.SuspendLayout()
        Me.Panel1.SuspendLayout()
        CType(Me.qb, System.ComponentModel.ISupportInitialize).BeginInit()
        CType(Me.name_txt, System.ComponentModel.ISupportInitialize).BeginInit()
        CType(Me.sbar_name, System.ComponentModel.ISupportInitialize).BeginInit()
        CType(Me.tf_txt, System.ComponentModel.ISupportInitialize).BeginInit()
        CType(Me.sbar_tf, System.ComponentModel.ISupportInitialize).BeginInit()
        CType(Me.sep_txt, System.ComponentModel.ISupportInitialize).BeginInit()
        CType(Me.sbar_sep, System.ComponentModel.ISupportInitialize).BeginInit()
        CType(Me.ig_txt, System.ComponentModel.ISupportInitialize).BeginInit()
        CType(Me.sbar_ig, System.ComponentModel.ISupportInitialize).BeginInit()
        CType(Me.igs_txt, System.ComponentModel.ISupportInitialize).BeginInit()
        CType(Me.sbar_start, System.ComponentModel.ISupportInitialize).BeginInit()
        CType(Me.ige_txt, System.ComponentModel.ISupportInitialize).BeginInit()
        CType(Me.sbar_end, System.ComponentModel.ISupportInitialize).BeginInit()
        Me.SuspendLayout()
        '
        'GroupBox3
        '
        Me.GroupBox3.Controls.Add(Me.sbut_box)
        Me.GroupBox3.Controls.Add(Me.sbut2_box)
        Me.GroupBox3.Controls.Add(Me.ybut_box)
        Me.GroupBox3.Controls.Add(Me.zbut_box)
        Me.GroupBox3.Controls.Add(Me.wbut_box)
        Me.GroupBox3.Controls.Add(Me.tbut_box)
        Me.GroupBox3.Controls.Add(Me.fbut_box)
        Me.GroupBox3.Controls.Add(Me.Panel1)
        Me.GroupBox3.Controls.Add(Me.elab)
        Me.GroupBox3.Dock = System.Windows.Forms.DockStyle.Top
        Me.GroupBox3.Location = New System.Drawing.Point(0, 0)
        Me.GroupBox3.Name = "GroupBox3"
        Me.GroupBox3.Size = New System.Drawing.Size(794, 86)
        Me.GroupBox3.TabIndex = 35
        Me.GroupBox3.TabStop = False
        '
        'sbut_box
        '
        Me.sbut_box.BorderStyle = System.Windows.Forms.BorderStyle.Fixed3D
        Me.sbut_box.Controls.Add(Me.fsbd_fb)
        Me.sbut_box.Controls.Add(Me.fsb_fb)
        Me.sbut_box.Controls.Add(Me.igg_1)
        Me.sbut_box.Location = New System.Drawing.Point(1, 57)
        Me.sbut_box.Name = "sbut_box"
        Me.sbut_box.Size = New System.Drawing.Size(161, 25)
        Me.sbut_box.TabIndex = 59
        '
        'fsbd_fb
        '
        Me.fsbd_fb.BackColor = System.Drawing.Color.Olive
        Me.fsbd_fb.Font = New System.Drawing.Font("Microsoft Sans Serif", 8.25!, System.Drawing.FontStyle.Regular, System.Drawing.GraphicsUnit.Point, CType(0, Byte))
        Me.fsbd_fb.ForeColor = System.Drawing.Color.White
        Me.fsbd_fb.Location = New System.Drawing.Point(103, 1)
        Me.fsbd_fb.Name = "fsbd_fb"
        Me.fsbd_fb.Size = New System.Drawing.Size(54, 20)
        Me.fsbd_fb.TabIndex = 29
        Me.fsbd_fb.Text = "FSB-D"
        Me.ToolTip1.SetToolTip(Me.fsbd_fb, "Set as first significant branch direction")
        Me.fsbd_fb.UseVisualStyleBackColor = False
        '
        'fsb_fb
        '
        Me.fsb_fb.BackColor = System.Drawing.Color.DarkKhaki
        Me.fsb_fb.Font = New System.Drawing.Font("Microsoft Sans Serif", 8.25!, System.Drawing.FontStyle.Regular, System.Drawing.GraphicsUnit.Point, CType(0, Byte))
        Me.fsb_fb.ForeColor = System.Drawing.Color.White
        Me.fsb_fb.Location = New System.Drawing.Point(49, 1)
        Me.fsb_fb.Name = "fsb_fb"
        Me.fsb_fb.Size = New System.Drawing.Size(54, 20)
        Me.fsb_fb.TabIndex = 28
        Me.fsb_fb.Text = "FSB"
        Me.ToolTip1.SetToolTip(Me.fsb_fb, "Set as First Significant Branch Height")
        Me.fsb_fb.UseVisualStyleBackColor = False
        '
        'igg_1
        '
        Me.igg_1.BackColor = System.Drawing.Color.White
        Me.igg_1.Font = New System.Drawing.Font("Microsoft Sans Serif", 8.25!, System.Drawing.FontStyle.Regular, System.Drawing.GraphicsUnit.Point, CType(0, Byte))
        Me.igg_1.ForeColor = System.Drawing.Color.Black
        Me.igg_1.Location = New System.Drawing.Point(1, 1)
        Me.igg_1.Name = "igg_1"
        Me.igg_1.Size = New System.Drawing.Size(48, 20)
        Me.igg_1.TabIndex = 27
        Me.igg_1.Text = "Ignore"
        Me.ToolTip1.SetToolTip(Me.igg_1, "Set as an Empty field ")
        Me.igg_1.UseVisualStyleBackColor = False
        '
        'sbut2_box
        '
        Me.sbut2_box.BorderStyle = System.Windows.Forms.BorderStyle.Fixed3D
        Me.sbut2_box.Controls.Add(Me.uhdb)
        Me.sbut2_box.Controls.Add(Me.hgt_fb)
        Me.sbut2_box.Controls.Add(Me.uhb)
        Me.sbut2_box.Controls.Add(Me.hgt2_fb)
        Me.sbut2_box.Location = New System.Drawing.Point(164, 57)
        Me.sbut2_box.Name = "sbut2_box"
        Me.sbut2_box.Size = New System.Drawing.Size(243, 25)
        Me.sbut2_box.TabIndex = 58
        '
        'uhdb
        '
        Me.uhdb.BackColor = System.Drawing.Color.Gold
        Me.uhdb.Font = New System.Drawing.Font("Microsoft Sans Serif", 8.25!, System.Drawing.FontStyle.Regular, System.Drawing.GraphicsUnit.Point, CType(0, Byte))
        Me.uhdb.ForeColor = System.Drawing.Color.Black
        Me.uhdb.Location = New System.Drawing.Point(183, 1)
        Me.uhdb.Name = "uhdb"
        Me.uhdb.Size = New System.Drawing.Size(54, 20)
        Me.uhdb.TabIndex = 25
        Me.uhdb.Text = "UH Dsp"
        Me.ToolTip1.SetToolTip(Me.uhdb, "Set as Ultimate Height Displacement Field")
        Me.uhdb.UseVisualStyleBackColor = False
        '
        'hgt_fb
        '
        Me.hgt_fb.BackColor = System.Drawing.Color.Magenta
        Me.hgt_fb.Font = New System.Drawing.Font("Microsoft Sans Serif", 8.25!, System.Drawing.FontStyle.Regular, System.Drawing.GraphicsUnit.Point, CType(0, Byte))
        Me.hgt_fb.ForeColor = System.Drawing.Color.White
        Me.hgt_fb.Location = New System.Drawing.Point(2, 1)
        Me.hgt_fb.Name = "hgt_fb"
        Me.hgt_fb.Size = New System.Drawing.Size(53, 20)
        Me.hgt_fb.TabIndex = 7
        Me.hgt_fb.Text = "Height"
        Me.ToolTip1.SetToolTip(Me.hgt_fb, "Set as Height Field")
        Me.hgt_fb.UseVisualStyleBackColor = False
        '
        'uhb
        '
        Me.uhb.BackColor = System.Drawing.Color.Orchid
        Me.uhb.Font = New System.Drawing.Font("Microsoft Sans Serif", 8.25!, System.Drawing.FontStyle.Regular, System.Drawing.GraphicsUnit.Point, CType(0, Byte))
        Me.uhb.ForeColor = System.Drawing.Color.Black
        Me.uhb.Location = New System.Drawing.Point(128, 1)
        Me.uhb.Name = "uhb"
        Me.uhb.Size = New System.Drawing.Size(54, 20)
        Me.uhb.TabIndex = 9
        Me.uhb.Text = "Ult-Hgt"
        Me.ToolTip1.SetToolTip(Me.uhb, "Set as Ultimate Height Field")
        Me.uhb.UseVisualStyleBackColor = False
        '
        'hgt2_fb
        '
        Me.hgt2_fb.BackColor = System.Drawing.Color.Orchid
        Me.hgt2_fb.Font = New System.Drawing.Font("Microsoft Sans Serif", 8.25!, System.Drawing.FontStyle.Regular, System.Drawing.GraphicsUnit.Point, CType(0, Byte))
        Me.hgt2_fb.ForeColor = System.Drawing.Color.Black
        Me.hgt2_fb.Location = New System.Drawing.Point(55, 1)
        Me.hgt2_fb.Name = "hgt2_fb"
        Me.hgt2_fb.Size = New System.Drawing.Size(72, 20)
        Me.hgt2_fb.TabIndex = 8
        Me.hgt2_fb.Text = "Lwr C/Hgt"
        Me.ToolTip1.SetToolTip(Me.hgt2_fb, "Set as Lower Crown Height Field")
        Me.hgt2_fb.UseVisualStyleBackColor = False
        '
        'ybut_box
        '
        Me.ybut_box.BorderStyle = System.Windows.Forms.BorderStyle.Fixed3D
        Me.ybut_box.Controls.Add(Me.ucdb)
        Me.ybut_box.Controls.Add(Me.z_fb)
        Me.ybut_box.Controls.Add(Me.x_fb)
        Me.ybut_box.Controls.Add(Me.y_fb)
        Me.ybut_box.Location = New System.Drawing.Point(410, 57)
        Me.ybut_box.Name = "ybut_box"
        Me.ybut_box.Size = New System.Drawing.Size(201, 25)
        Me.ybut_box.TabIndex = 57
        '
        'ucdb
        '
        Me.ucdb.BackColor = System.Drawing.Color.Gold
        Me.ucdb.Font = New System.Drawing.Font("Microsoft Sans Serif", 8.25!, System.Drawing.FontStyle.Regular, System.Drawing.GraphicsUnit.Point, CType(0, Byte))
        Me.ucdb.ForeColor = System.Drawing.Color.Black
        Me.ucdb.Location = New System.Drawing.Point(134, 1)
        Me.ucdb.Name = "ucdb"
        Me.ucdb.Size = New System.Drawing.Size(62, 20)
        Me.ucdb.TabIndex = 24
        Me.ucdb.Text = "UC Dsp"
        Me.ToolTip1.SetToolTip(Me.ucdb, "Set as Ultimate Canopy Displacement Field")
        Me.ucdb.UseVisualStyleBackColor = False
        '
        'z_fb
        '
        Me.z_fb.BackColor = System.Drawing.Color.Tomato
        Me.z_fb.Font = New System.Drawing.Font("Microsoft Sans Serif", 8.25!, System.Drawing.FontStyle.Regular, System.Drawing.GraphicsUnit.Point, CType(0, Byte))
        Me.z_fb.ForeColor = System.Drawing.Color.Black
        Me.z_fb.Location = New System.Drawing.Point(87, 1)
        Me.z_fb.Name = "z_fb"
        Me.z_fb.Size = New System.Drawing.Size(41, 20)
        Me.z_fb.TabIndex = 23
        Me.z_fb.Text = "Z"
        Me.ToolTip1.SetToolTip(Me.z_fb, "Set as Tree Ground Height Field")
        Me.z_fb.UseVisualStyleBackColor = False
        '
        'x_fb
        '
        Me.x_fb.BackColor = System.Drawing.Color.Salmon
        Me.x_fb.Font = New System.Drawing.Font("Microsoft Sans Serif", 8.25!, System.Drawing.FontStyle.Regular, System.Drawing.GraphicsUnit.Point, CType(0, Byte))
        Me.x_fb.ForeColor = System.Drawing.Color.Black
        Me.x_fb.Location = New System.Drawing.Point(2, 1)
        Me.x_fb.Name = "x_fb"
        Me.x_fb.Size = New System.Drawing.Size(41, 20)
        Me.x_fb.TabIndex = 21
        Me.x_fb.Text = "X"
        Me.ToolTip1.SetToolTip(Me.x_fb, "Set as X Position Field")
        Me.x_fb.UseVisualStyleBackColor = False
        '
        'y_fb
        '
        Me.y_fb.BackColor = System.Drawing.Color.DarkSalmon
        Me.y_fb.Font = New System.Drawing.Font("Microsoft Sans Serif", 8.25!, System.Drawing.FontStyle.Regular, System.Drawing.GraphicsUnit.Point, CType(0, Byte))
        Me.y_fb.ForeColor = System.Drawing.Color.Black
        Me.y_fb.Location = New System.Drawing.Point(48, 1)
        Me.y_fb.Name = "y_fb"
        Me.y_fb.Size = New System.Drawing.Size(37, 20)
        Me.y_fb.TabIndex = 22
        Me.y_fb.Text = "Y"
        Me.ToolTip1.SetToolTip(Me.y_fb, "Set as Y Position Field")
        Me.y_fb.UseVisualStyleBackColor = False
        '
        'zbut_box
        '
        Me.zbut_box.BorderStyle = System.Windows.Forms.BorderStyle.Fixed3D
        Me.zbut_box.Controls.Add(Me.uswb)
        Me.zbut_box.Controls.Add(Me.unwb)
        Me.zbut_box.Controls.Add(Me.uneb)
        Me.zbut_box.Controls.Add(Me.useb)
        Me.zbut_box.Controls.Add(Me.unb)
        Me.zbut_box.Controls.Add(Me.uwb)
        Me.zbut_box.Controls.Add(Me.ueb)
        Me.zbut_box.Controls.Add(Me.usb)
        Me.zbut_box.Location = New System.Drawing.Point(427, 10)
        Me.zbut_box.Name = "zbut_box"
        Me.zbut_box.Size = New System.Drawing.Size(184, 45)
        Me.zbut_box.TabIndex = 56
        '
        'uswb
        '
        Me.uswb.BackColor = System.Drawing.Color.LightSteelBlue
        Me.uswb.Font = New System.Drawing.Font("Microsoft Sans Serif", 8.25!, System.Drawing.FontStyle.Regular, System.Drawing.GraphicsUnit.Point, CType(0, Byte))
        Me.uswb.ForeColor = System.Drawing.Color.White
        Me.uswb.Location = New System.Drawing.Point(134, 19)
        Me.uswb.Name = "uswb"
        Me.uswb.Size = New System.Drawing.Size(45, 20)
        Me.uswb.TabIndex = 16
        Me.uswb.Text = "U-SW"
        Me.ToolTip1.SetToolTip(Me.uswb, "Set as Ultimate South West crown Spread Field")
        Me.uswb.UseVisualStyleBackColor = False
        '
        'unwb
        '
        Me.unwb.BackColor = System.Drawing.Color.CadetBlue
        Me.unwb.Font = New System.Drawing.Font("Microsoft Sans Serif", 8.25!, System.Drawing.FontStyle.Regular, System.Drawing.GraphicsUnit.Point, CType(0, Byte))
        Me.unwb.ForeColor = System.Drawing.Color.White
        Me.unwb.Location = New System.Drawing.Point(89, 19)
        Me.unwb.Name = "unwb"
        Me.unwb.Size = New System.Drawing.Size(45, 20)
        Me.unwb.TabIndex = 14
        Me.unwb.Text = "U-NW"
        Me.ToolTip1.SetToolTip(Me.unwb, "Set as Ultimate North West crown Spread Field")
        Me.unwb.UseVisualStyleBackColor = False
        '
        'uneb
        '
        Me.uneb.BackColor = System.Drawing.Color.DarkTurquoise
        Me.uneb.Font = New System.Drawing.Font("Microsoft Sans Serif", 8.25!, System.Drawing.FontStyle.Regular, System.Drawing.GraphicsUnit.Point, CType(0, Byte))
        Me.uneb.ForeColor = System.Drawing.Color.White
        Me.uneb.Location = New System.Drawing.Point(1, 19)
        Me.uneb.Name = "uneb"
        Me.uneb.Size = New System.Drawing.Size(45, 20)
        Me.uneb.TabIndex = 13
        Me.uneb.Text = "U-NE"
        Me.ToolTip1.SetToolTip(Me.uneb, "Set as Ultimate North East crown Spread Field")
        Me.uneb.UseVisualStyleBackColor = False
        '
        'useb
        '
        Me.useb.BackColor = System.Drawing.Color.PowderBlue
        Me.useb.Font = New System.Drawing.Font("Microsoft Sans Serif", 8.25!, System.Drawing.FontStyle.Regular, System.Drawing.GraphicsUnit.Point, CType(0, Byte))
        Me.useb.ForeColor = System.Drawing.Color.White
        Me.useb.Location = New System.Drawing.Point(45, 19)
        Me.useb.Name = "useb"
        Me.useb.Size = New System.Drawing.Size(45, 20)
        Me.useb.TabIndex = 15
        Me.useb.Text = "U-SE"
        Me.ToolTip1.SetToolTip(Me.useb, "Set as Ultimate South East crown Spread Field")
        Me.useb.UseVisualStyleBackColor = False
        '
        'unb
        '
        Me.unb.BackColor = System.Drawing.Color.Blue
        Me.unb.Font = New System.Drawing.Font("Microsoft Sans Serif", 8.25!, System.Drawing.FontStyle.Regular, System.Drawing.GraphicsUnit.Point, CType(0, Byte))
        Me.unb.ForeColor = System.Drawing.Color.White
        Me.unb.Location = New System.Drawing.Point(1, 0)
        Me.unb.Name = "unb"
        Me.unb.Size = New System.Drawing.Size(45, 20)
        Me.unb.TabIndex = 9
        Me.unb.Text = "U-N"
        Me.ToolTip1.SetToolTip(Me.unb, "Set as Ultimate North crown Spread Field")
        Me.unb.UseVisualStyleBackColor = False
        '
        'uwb
        '
        Me.uwb.BackColor = System.Drawing.Color.Navy
        Me.uwb.Font = New System.Drawing.Font("Microsoft Sans Serif", 8.25!, System.Drawing.FontStyle.Regular, System.Drawing.GraphicsUnit.Point, CType(0, Byte))
        Me.uwb.ForeColor = System.Drawing.Color.White
        Me.uwb.Location = New System.Drawing.Point(134, 0)
        Me.uwb.Name = "uwb"
        Me.uwb.Size = New System.Drawing.Size(45, 20)
        Me.uwb.TabIndex = 12
        Me.uwb.Text = "U-W"
        Me.ToolTip1.SetToolTip(Me.uwb, "Set as Ultimate West crown Spread Field")
        Me.uwb.UseVisualStyleBackColor = False
        '
        'ueb
        '
        Me.ueb.BackColor = System.Drawing.Color.DeepSkyBlue
        Me.ueb.Font = New System.Drawing.Font("Microsoft Sans Serif", 8.25!, System.Drawing.FontStyle.Regular, System.Drawing.GraphicsUnit.Point, CType(0, Byte))
        Me.ueb.ForeColor = System.Drawing.Color.White
        Me.ueb.Location = New System.Drawing.Point(89, 0)
        Me.ueb.Name = "ueb"
        Me.ueb.Size = New System.Drawing.Size(45, 20)
        Me.ueb.TabIndex = 11
        Me.ueb.Text = "U-E"
        Me.ToolTip1.SetToolTip(Me.ueb, "Set as Ultimate East crown Spread Field")
        Me.ueb.UseVisualStyleBackColor = False
        '
        'usb
        '
        Me.usb.BackColor = System.Drawing.Color.DodgerBlue
        Me.usb.Font = New System.Drawing.Font("Microsoft Sans Serif", 8.25!, System.Drawing.FontStyle.Regular, System.Drawing.GraphicsUnit.Point, CType(0, Byte))
        Me.usb.ForeColor = System.Drawing.Color.White
        Me.usb.Location = New System.Drawing.Point(45, 0)
        Me.usb.Name = "usb"
        Me.usb.Size = New System.Drawing.Size(45, 20)
        Me.usb.TabIndex = 10
        Me.usb.Text = "U-S"
        Me.ToolTip1.SetToolTip(Me.usb, "Set as Ultimate south crown Spread Field")
        Me.usb.UseVisualStyleBackColor = False
        '
        'wbut_box
        '
        Me.wbut_box.BorderStyle = System.Windows.Forms.BorderStyle.Fixed3D
        Me.wbut_box.Controls.Add(Me.tz1)
        Me.wbut_box.Controls.Add(Me.pc_fb)
        Me.wbut_box.Controls.Add(Me.recom_fb)
        Me.wbut_box.Controls.Add(Me.le_fb)
        Me.wbut_box.Controls.Add(Me.comm_fb)
        Me.wbut_box.Controls.Add(Me.tpo_fb)
        Me.wbut_box.Location = New System.Drawing.Point(614, 10)
        Me.wbut_box.Name = "wbut_box"
        Me.wbut_box.Size = New System.Drawing.Size(107, 70)
        Me.wbut_box.TabIndex = 54
        '
        'tz1
        '
        Me.tz1.BackColor = System.Drawing.Color.LemonChiffon
        Me.tz1.Font = New System.Drawing.Font("Microsoft Sans Serif", 8.25!, System.Drawing.FontStyle.Regular, System.Drawing.GraphicsUnit.Point, CType(0, Byte))
        Me.tz1.ForeColor = System.Drawing.Color.Black
        Me.tz1.Location = New System.Drawing.Point(50, 45)
        Me.tz1.Name = "tz1"
        Me.tz1.Size = New System.Drawing.Size(53, 20)
        Me.tz1.TabIndex = 20
        Me.tz1.Text = "RPA-R"
        Me.ToolTip1.SetToolTip(Me.tz1, "Set as protective distance Radius Field")
        Me.tz1.UseVisualStyleBackColor = False
        '
        'pc_fb
        '
        Me.pc_fb.BackColor = System.Drawing.Color.Gold
        Me.pc_fb.Font = New System.Drawing.Font("Microsoft Sans Serif", 8.25!, System.Drawing.FontStyle.Regular, System.Drawing.GraphicsUnit.Point, CType(0, Byte))
        Me.pc_fb.ForeColor = System.Drawing.Color.Black
        Me.pc_fb.Location = New System.Drawing.Point(1, 1)
        Me.pc_fb.Name = "pc_fb"
        Me.pc_fb.Size = New System.Drawing.Size(48, 20)
        Me.pc_fb.TabIndex = 17
        Me.pc_fb.Text = "PC"
        Me.ToolTip1.SetToolTip(Me.pc_fb, "Set as Phys/Condition Field")
        Me.pc_fb.UseVisualStyleBackColor = False
        '
        'recom_fb
        '
        Me.recom_fb.BackColor = System.Drawing.Color.Gray
        Me.recom_fb.Font = New System.Drawing.Font("Microsoft Sans Serif", 8.25!, System.Drawing.FontStyle.Regular, System.Drawing.GraphicsUnit.Point, CType(0, Byte))
        Me.recom_fb.ForeColor = System.Drawing.Color.White
        Me.recom_fb.Location = New System.Drawing.Point(50, 23)
        Me.recom_fb.Name = "recom_fb"
        Me.recom_fb.Size = New System.Drawing.Size(53, 20)
        Me.recom_fb.TabIndex = 25
        Me.recom_fb.Text = "Recom"
        Me.ToolTip1.SetToolTip(Me.recom_fb, "Set as Recommendations Field")
        Me.recom_fb.UseVisualStyleBackColor = False
        '
        'le_fb
        '
        Me.le_fb.BackColor = System.Drawing.Color.Khaki
        Me.le_fb.Font = New System.Drawing.Font("Microsoft Sans Serif", 8.25!, System.Drawing.FontStyle.Regular, System.Drawing.GraphicsUnit.Point, CType(0, Byte))
        Me.le_fb.ForeColor = System.Drawing.Color.Black
        Me.le_fb.Location = New System.Drawing.Point(1, 23)
        Me.le_fb.Name = "le_fb"
        Me.le_fb.Size = New System.Drawing.Size(48, 20)
        Me.le_fb.TabIndex = 18
        Me.le_fb.Text = "LE"
        Me.ToolTip1.SetToolTip(Me.le_fb, "Set as Life Expectancy Field")
        Me.le_fb.UseVisualStyleBackColor = False
        '
        'comm_fb
        '
        Me.comm_fb.BackColor = System.Drawing.Color.LightGray
        Me.comm_fb.Font = New System.Drawing.Font("Microsoft Sans Serif", 8.25!, System.Drawing.FontStyle.Regular, System.Drawing.GraphicsUnit.Point, CType(0, Byte))
        Me.comm_fb.ForeColor = System.Drawing.Color.Black
        Me.comm_fb.Location = New System.Drawing.Point(50, 1)
        Me.comm_fb.Name = "comm_fb"
        Me.comm_fb.Size = New System.Drawing.Size(53, 20)
        Me.comm_fb.TabIndex = 24
        Me.comm_fb.Text = "Comm"
        Me.ToolTip1.SetToolTip(Me.comm_fb, "Set as Comments Field")
        Me.comm_fb.UseVisualStyleBackColor = False
        '
        'tpo_fb
        '
        Me.tpo_fb.BackColor = System.Drawing.Color.DarkKhaki
        Me.tpo_fb.Font = New System.Drawing.Font("Microsoft Sans Serif", 8.25!, System.Drawing.FontStyle.Regular, System.Drawing.GraphicsUnit.Point, CType(0, Byte))
        Me.tpo_fb.ForeColor = System.Drawing.Color.Black
        Me.tpo_fb.Location = New System.Drawing.Point(1, 45)
        Me.tpo_fb.Name = "tpo_fb"
        Me.tpo_fb.Size = New System.Drawing.Size(48, 20)
        Me.tpo_fb.TabIndex = 19
        Me.tpo_fb.Text = "TPO"
        Me.ToolTip1.SetToolTip(Me.tpo_fb, "Set as TPO Number Field")
        Me.tpo_fb.UseVisualStyleBackColor = False
        '
        'tbut_box
        '
        Me.tbut_box.BorderStyle = System.Windows.Forms.BorderStyle.Fixed3D
        Me.tbut_box.Controls.Add(Me.sw_fb)
        Me.tbut_box.Controls.Add(Me.nw_fb)
        Me.tbut_box.Controls.Add(Me.ne_fb)
        Me.tbut_box.Controls.Add(Me.se_fb)
        Me.tbut_box.Controls.Add(Me.n_fb)
        Me.tbut_box.Controls.Add(Me.w_fb)
        Me.tbut_box.Controls.Add(Me.e_fb)
        Me.tbut_box.Controls.Add(Me.s_fb)
        Me.tbut_box.Location = New System.Drawing.Point(232, 10)
        Me.tbut_box.Name = "tbut_box"
        Me.tbut_box.Size = New System.Drawing.Size(195, 45)
        Me.tbut_box.TabIndex = 53
        '
        'sw_fb
        '
        Me.sw_fb.BackColor = System.Drawing.Color.LightSteelBlue
        Me.sw_fb.Font = New System.Drawing.Font("Microsoft Sans Serif", 8.25!, System.Drawing.FontStyle.Regular, System.Drawing.GraphicsUnit.Point, CType(0, Byte))
        Me.sw_fb.ForeColor = System.Drawing.Color.White
        Me.sw_fb.Location = New System.Drawing.Point(142, 19)
        Me.sw_fb.Name = "sw_fb"
        Me.sw_fb.Size = New System.Drawing.Size(48, 20)
        Me.sw_fb.TabIndex = 16
        Me.sw_fb.Text = "S-Wst"
        Me.ToolTip1.SetToolTip(Me.sw_fb, "Set as South West crown Spread Field")
        Me.sw_fb.UseVisualStyleBackColor = False
        '
        'nw_fb
        '
        Me.nw_fb.BackColor = System.Drawing.Color.CadetBlue
        Me.nw_fb.Font = New System.Drawing.Font("Microsoft Sans Serif", 8.25!, System.Drawing.FontStyle.Regular, System.Drawing.GraphicsUnit.Point, CType(0, Byte))
        Me.nw_fb.ForeColor = System.Drawing.Color.White
        Me.nw_fb.Location = New System.Drawing.Point(95, 19)
        Me.nw_fb.Name = "nw_fb"
        Me.nw_fb.Size = New System.Drawing.Size(48, 20)
        Me.nw_fb.TabIndex = 14
        Me.nw_fb.Text = "N-Wst"
        Me.ToolTip1.SetToolTip(Me.nw_fb, "Set as North West crown Spread Field")
        Me.nw_fb.UseVisualStyleBackColor = False
        '
        'ne_fb
        '
        Me.ne_fb.BackColor = System.Drawing.Color.DarkTurquoise
        Me.ne_fb.Font = New System.Drawing.Font("Microsoft Sans Serif", 8.25!, System.Drawing.FontStyle.Regular, System.Drawing.GraphicsUnit.Point, CType(0, Byte))
        Me.ne_fb.ForeColor = System.Drawing.Color.White
        Me.ne_fb.Location = New System.Drawing.Point(1, 19)
        Me.ne_fb.Name = "ne_fb"
        Me.ne_fb.Size = New System.Drawing.Size(48, 20)
        Me.ne_fb.TabIndex = 13
        Me.ne_fb.Text = "N-East"
        Me.ToolTip1.SetToolTip(Me.ne_fb, "Set as North East crown Spread Field")
        Me.ne_fb.UseVisualStyleBackColor = False
        '
        'se_fb
        '
        Me.se_fb.BackColor = System.Drawing.Color.PowderBlue
        Me.se_fb.Font = New System.Drawing.Font("Microsoft Sans Serif", 8.25!, System.Drawing.FontStyle.Regular, System.Drawing.GraphicsUnit.Point, CType(0, Byte))
        Me.se_fb.ForeColor = System.Drawing.Color.White
        Me.se_fb.Location = New System.Drawing.Point(48, 19)
        Me.se_fb.Name = "se_fb"
        Me.se_fb.Size = New System.Drawing.Size(48, 20)
        Me.se_fb.TabIndex = 15
        Me.se_fb.Text = "S-East"
        Me.ToolTip1.SetToolTip(Me.se_fb, "Set as South East crown Spread Field")
        Me.se_fb.UseVisualStyleBackColor = False
        '
        'n_fb
        '
        Me.n_fb.BackColor = System.Drawing.Color.Blue
        Me.n_fb.Font = New System.Drawing.Font("Microsoft Sans Serif", 8.25!, System.Drawing.FontStyle.Regular, System.Drawing.GraphicsUnit.Point, CType(0, Byte))
        Me.n_fb.ForeColor = System.Drawing.Color.White
        Me.n_fb.Location = New System.Drawing.Point(1, 0)
        Me.n_fb.Name = "n_fb"
        Me.n_fb.Size = New System.Drawing.Size(48, 20)
        Me.n_fb.TabIndex = 9
        Me.n_fb.Text = "North"
        Me.ToolTip1.SetToolTip(Me.n_fb, "Set as North crown Spread Field")
        Me.n_fb.UseVisualStyleBackColor = False
        '
        'w_fb
        '
        Me.w_fb.BackColor = System.Drawing.Color.Navy
        Me.w_fb.Font = New System.Drawing.Font("Microsoft Sans Serif", 8.25!, System.Drawing.FontStyle.Regular, System.Drawing.GraphicsUnit.Point, CType(0, Byte))
        Me.w_fb.ForeColor = System.Drawing.Color.White
        Me.w_fb.Location = New System.Drawing.Point(142, 0)
        Me.w_fb.Name = "w_fb"
        Me.w_fb.Size = New System.Drawing.Size(48, 20)
        Me.w_fb.TabIndex = 12
        Me.w_fb.Text = "West"
        Me.ToolTip1.SetToolTip(Me.w_fb, "Set as West crown Spread Field")
        Me.w_fb.UseVisualStyleBackColor = False
        '
        'e_fb
        '
        Me.e_fb.BackColor = System.Drawing.Color.DeepSkyBlue
        Me.e_fb.Font = New System.Drawing.Font("Microsoft Sans Serif", 8.25!, System.Drawing.FontStyle.Regular, System.Drawing.GraphicsUnit.Point, CType(0, Byte))
        Me.e_fb.ForeColor = System.Drawing.Color.White
        Me.e_fb.Location = New System.Drawing.Point(95, 0)
        Me.e_fb.Name = "e_fb"
        Me.e_fb.Size = New System.Drawing.Size(48, 20)
        Me.e_fb.TabIndex = 11
        Me.e_fb.Text = "East"
        Me.ToolTip1.SetToolTip(Me.e_fb, "Set as East crown Spread Field")
        Me.e_fb.UseVisualStyleBackColor = False
        '
        's_fb
        '
        Me.s_fb.BackColor = System.Drawing.Color.DodgerBlue
        Me.s_fb.Font = New System.Drawing.Font("Microsoft Sans Serif", 8.25!, System.Drawing.FontStyle.Regular, System.Drawing.GraphicsUnit.Point, CType(0, Byte))
        Me.s_fb.ForeColor = System.Drawing.Color.White
        Me.s_fb.Location = New System.Drawing.Point(48, 0)
        Me.s_fb.Name = "s_fb"
        Me.s_fb.Size = New System.Drawing.Size(48, 20)
        Me.s_fb.TabIndex = 10
        Me.s_fb.Text = "South"
        Me.ToolTip1.SetToolTip(Me.s_fb, "Set as south crown Spread Field")
        Me.s_fb.UseVisualStyleBackColor = False
        '
        'fbut_box
        '
        Me.fbut_box.BackColor = System.Drawing.SystemColors.ControlLight
        Me.fbut_box.BorderStyle = System.Windows.Forms.BorderStyle.Fixed3D
        Me.fbut_box.Controls.Add(Me.a_fb)
        Me.fbut_box.Controls.Add(Me.c_fb)
        Me.fbut_box.Controls.Add(Me.tb)
        Me.fbut_box.Controls.Add(Me.st_fb)
        Me.fbut_box.Controls.Add(Me.latin_fb)
        Me.fbut_box.Controls.Add(Me.dia_fb)
        Me.fbut_box.Controls.Add(Me.name_fb)
        Me.fbut_box.Controls.Add(Me.tag_fb)
        Me.fbut_box.ForeColor = System.Drawing.SystemColors.ControlText
        Me.fbut_box.Location = New System.Drawing.Point(2, 10)
        Me.fbut_box.Name = "fbut_box"
        Me.fbut_box.Size = New System.Drawing.Size(227, 45)
        Me.fbut_box.TabIndex = 23
        '
        'a_fb
        '
        Me.a_fb.BackColor = System.Drawing.Color.Brown
        Me.a_fb.Font = New System.Drawing.Font("Microsoft Sans Serif", 8.25!, System.Drawing.FontStyle.Regular, System.Drawing.GraphicsUnit.Point, CType(0, Byte))
        Me.a_fb.ForeColor = System.Drawing.Color.White
        Me.a_fb.Location = New System.Drawing.Point(169, 1)
        Me.a_fb.Name = "a_fb"
        Me.a_fb.Size = New System.Drawing.Size(54, 20)
        Me.a_fb.TabIndex = 3
        Me.a_fb.Text = "Age"
        Me.ToolTip1.SetToolTip(Me.a_fb, "Set as Age Field")
        Me.a_fb.UseVisualStyleBackColor = False
        '
        'c_fb
        '
        Me.c_fb.BackColor = System.Drawing.Color.DarkMagenta
        Me.c_fb.Font = New System.Drawing.Font("Microsoft Sans Serif", 8.25!, System.Drawing.FontStyle.Regular, System.Drawing.GraphicsUnit.Point, CType(0, Byte))
        Me.c_fb.ForeColor = System.Drawing.Color.White
        Me.c_fb.Location = New System.Drawing.Point(169, 21)
        Me.c_fb.Name = "c_fb"
        Me.c_fb.Size = New System.Drawing.Size(54, 20)
        Me.c_fb.TabIndex = 4
        Me.c_fb.Text = "Cat"
        Me.ToolTip1.SetToolTip(Me.c_fb, "Set as Category Field")
        Me.c_fb.UseVisualStyleBackColor = False
        '
        'tb
        '
        Me.tb.BackColor = System.Drawing.Color.DarkGreen
        Me.tb.Font = New System.Drawing.Font("Microsoft Sans Serif", 8.25!, System.Drawing.FontStyle.Regular, System.Drawing.GraphicsUnit.Point, CType(0, Byte))
        Me.tb.ForeColor = System.Drawing.Color.White
        Me.tb.Location = New System.Drawing.Point(0, 1)
        Me.tb.Name = "tb"
        Me.tb.Size = New System.Drawing.Size(60, 20)
        Me.tb.TabIndex = 28
        Me.tb.Text = "Type"
        Me.ToolTip1.SetToolTip(Me.tb, "Set as Type Field")
        Me.tb.UseVisualStyleBackColor = False
        '
        'st_fb
        '
        Me.st_fb.BackColor = System.Drawing.Color.LightGreen
        Me.st_fb.Font = New System.Drawing.Font("Microsoft Sans Serif", 8.25!, System.Drawing.FontStyle.Regular, System.Drawing.GraphicsUnit.Point, CType(0, Byte))
        Me.st_fb.ForeColor = System.Drawing.Color.Black
        Me.st_fb.Location = New System.Drawing.Point(110, 21)
        Me.st_fb.Name = "st_fb"
        Me.st_fb.Size = New System.Drawing.Size(60, 20)
        Me.st_fb.TabIndex = 6
        Me.st_fb.Text = "Stems"
        Me.ToolTip1.SetToolTip(Me.st_fb, "Set as Stem Count Field")
        Me.st_fb.UseVisualStyleBackColor = False
        '
        'latin_fb
        '
        Me.latin_fb.BackColor = System.Drawing.Color.Black
        Me.latin_fb.Font = New System.Drawing.Font("Microsoft Sans Serif", 8.25!, System.Drawing.FontStyle.Regular, System.Drawing.GraphicsUnit.Point, CType(0, Byte))
        Me.latin_fb.ForeColor = System.Drawing.Color.White
        Me.latin_fb.Location = New System.Drawing.Point(58, 21)
        Me.latin_fb.Name = "latin_fb"
        Me.latin_fb.Size = New System.Drawing.Size(53, 20)
        Me.latin_fb.TabIndex = 26
        Me.latin_fb.Text = "Latin"
        Me.ToolTip1.SetToolTip(Me.latin_fb, "Set as Latin Name Field")
        Me.latin_fb.UseVisualStyleBackColor = False
        '
        'dia_fb
        '
        Me.dia_fb.BackColor = System.Drawing.Color.DarkGreen
        Me.dia_fb.Font = New System.Drawing.Font("Microsoft Sans Serif", 8.25!, System.Drawing.FontStyle.Regular, System.Drawing.GraphicsUnit.Point, CType(0, Byte))
        Me.dia_fb.ForeColor = System.Drawing.Color.White
        Me.dia_fb.Location = New System.Drawing.Point(110, 1)
        Me.dia_fb.Name = "dia_fb"
        Me.dia_fb.Size = New System.Drawing.Size(60, 20)
        Me.dia_fb.TabIndex = 5
        Me.dia_fb.Text = "Diameter"
        Me.ToolTip1.SetToolTip(Me.dia_fb, "Set as Diameter Field")
        Me.dia_fb.UseVisualStyleBackColor = False
        '
        'name_fb
        '
        Me.name_fb.BackColor = System.Drawing.Color.Red
        Me.name_fb.Font = New System.Drawing.Font("Microsoft Sans Serif", 8.25!, System.Drawing.FontStyle.Regular, System.Drawing.GraphicsUnit.Point, CType(0, Byte))
        Me.name_fb.ForeColor = System.Drawing.Color.White
        Me.name_fb.Location = New System.Drawing.Point(58, 1)
        Me.name_fb.Name = "name_fb"
        Me.name_fb.Size = New System.Drawing.Size(53, 20)
        Me.name_fb.TabIndex = 2
        Me.name_fb.Text = "Name"
        Me.ToolTip1.SetToolTip(Me.name_fb, "Set as Name Field")
        Me.name_fb.UseVisualStyleBackColor = False
        '
        'tag_fb
        '
        Me.tag_fb.BackColor = System.Drawing.Color.Yellow
        Me.tag_fb.Font = New System.Drawing.Font("Microsoft Sans Serif", 8.25!, System.Drawing.FontStyle.Regular, System.Drawing.GraphicsUnit.Point, CType(0, Byte))
        Me.tag_fb.ForeColor = System.Drawing.Color.Black
        Me.tag_fb.Location = New System.Drawing.Point(-1, 21)
        Me.tag_fb.Name = "tag_fb"
        Me.tag_fb.Size = New System.Drawing.Size(60, 20)
        Me.tag_fb.TabIndex = 1
        Me.tag_fb.Text = "Tag Num"
        Me.ToolTip1.SetToolTip(Me.tag_fb, "Set as Tag Field")
        Me.tag_fb.UseVisualStyleBackColor = False
        '
        'Panel1
        '
        Me.Panel1.BackColor = System.Drawing.SystemColors.ControlLight
        Me.Panel1.BorderStyle = System.Windows.Forms.BorderStyle.Fixed3D
        Me.Panel1.Controls.Add(Me.pl_but)
        Me.Panel1.Controls.Add(Me.nl_but)
        Me.Panel1.Location = New System.Drawing.Point(724, 10)
        Me.Panel1.Name = "Panel1"
        Me.Panel1.Size = New System.Drawing.Size(64, 70)
        Me.Panel1.TabIndex = 42
        '
        'pl_but
        '
        Me.pl_but.BackColor = System.Drawing.SystemColors.Control
        Me.pl_but.ForeColor = System.Drawing.SystemColors.ControlDarkDark
        Me.pl_but.Location = New System.Drawing.Point(2, 4)
        Me.pl_but.Name = "pl_but"
        Me.pl_but.Size = New System.Drawing.Size(28, 59)
        Me.pl_but.TabIndex = 31
        Me.pl_but.TabStop = False
        Me.pl_but.Text = "<<"
        Me.ToolTip1.SetToolTip(Me.pl_but, "Go to previous tree")
        Me.pl_but.UseVisualStyleBackColor = False
        '
        'nl_but
        '
        Me.nl_but.BackColor = System.Drawing.SystemColors.Control
        Me.nl_but.ForeColor = System.Drawing.SystemColors.ControlDarkDark
        Me.nl_but.Location = New System.Drawing.Point(31, 4)
        Me.nl_but.Name = "nl_but"
        Me.nl_but.Size = New System.Drawing.Size(28, 59)
        Me.nl_but.TabIndex = 32
        Me.nl_but.TabStop = False
        Me.nl_but.Text = ">>"
        Me.ToolTip1.SetToolTip(Me.nl_but, "Go to next tree")
        Me.nl_but.UseVisualStyleBackColor = False
        '
        'elab
        '
        Me.elab.AutoSize = True
        Me.elab.ForeColor = System.Drawing.SystemColors.ControlDarkDark
        Me.elab.Location = New System.Drawing.Point(220, 0)
        Me.elab.Name = "elab"
        Me.elab.Size = New System.Drawing.Size(381, 13)
        Me.elab.TabIndex = 52
        Me.elab.Text = "Select an existing filter (or create A new filter) from the FILTER drop down menu" & _
            ""
        '
        'fsbar
        '
        Me.fsbar.Location = New System.Drawing.Point(552, 116)
        Me.fsbar.Maximum = 1000
        Me.fsbar.Minimum = 1
        Me.fsbar.Name = "fsbar"
        Me.fsbar.Size = New System.Drawing.Size(16, 388)
        Me.fsbar.TabIndex = 20
        Me.fsbar.Value = 1
        '
        'qb
        '
        Me.qb.BackColor = System.Drawing.Color.White
        Me.qb.BorderStyle = System.Windows.Forms.BorderStyle.Fixed3D
        Me.qb.Dock = System.Windows.Forms.DockStyle.Fill
        Me.qb.Location = New System.Drawing.Point(0, 86)
        Me.qb.Name = "qb"
        Me.qb.Size = New System.Drawing.Size(794, 484)
        Me.qb.TabIndex = 14
        Me.qb.TabStop = False
        '
        'ofd2
        '
        Me.ofd2.Title = "Select File for Import"
        '
        'mmen
        '
        Me.mmen.MenuItems.AddRange(New System.Windows.Forms.MenuItem() {Me.menu_file, Me.MenuItem1, Me.menu_mod, Me.sett_menu, Me.rule_menu})
        '
        'menu_file
        '
        Me.menu_file.Index = 0
        Me.menu_file.MenuItems.AddRange(New System.Windows.Forms.MenuItem() {Me.fm_ifs, Me.MenuItem25, Me.fm_pfs, Me.MenuItem26, Me.fm_aq, Me.MenuItem29, Me.MenuItem28})
        Me.menu_file.Text = "File"
        '
        'fm_ifs
        '
        Me.fm_ifs.Index = 0
        Me.fm_ifs.Text = "Import File Sample..."
        '
        'MenuItem25
        '
        Me.MenuItem25.Index = 1
        Me.MenuItem25.Text = "-"
        '
        'fm_pfs
        '
        Me.fm_pfs.Index = 2
        Me.fm_pfs.Text = "Paste File Sample"
        '
        'MenuItem26
        '
        Me.MenuItem26.Index = 3
        Me.MenuItem26.Text = "-"
        '
        'fm_aq
        '
        Me.fm_aq.Index = 4
        Me.fm_aq.Text = "Apply and Return to ArborCAD"
        '
        'MenuItem29
        '
        Me.MenuItem29.Index = 5
        Me.MenuItem29.Text = "-"
        '
        'MenuItem28
        '
        Me.MenuItem28.Index = 6
        Me.MenuItem28.Text = "Cancel"
        '
        'MenuItem1
        '
        Me.MenuItem1.Index = 1
        Me.MenuItem1.MenuItems.AddRange(New System.Windows.Forms.MenuItem() {Me.filly_main, Me.MenuItem8, Me.add_menu, Me.dup_menu, Me.del_menu, Me.MenuItem23, Me.MenuItem20, Me.MenuItem22})
        Me.MenuItem1.Text = "Filter"
        '
        'filly_main
        '
        Me.filly_main.Index = 0
        Me.filly_main.MenuItems.AddRange(New System.Windows.Forms.MenuItem() {Me.filly_list})
        Me.filly_main.Text = "Select and Edit"
        '
        'filly_list
        '
        Me.filly_list.Index = 0
        Me.filly_list.Text = "filly"
        '
        'MenuItem8
        '
        Me.MenuItem8.Index = 1
        Me.MenuItem8.Text = "-"
        '
        'add_menu
        '
        Me.add_menu.Index = 2
        Me.add_menu.Text = "Add New"
        '
        'dup_menu
        '
        Me.dup_menu.Index = 3
        Me.dup_menu.Text = "Duplicate"
        '
        'del_menu
        '
        Me.del_menu.Index = 4
        Me.del_menu.Text = "Delete"
        '
        'MenuItem23
        '
        Me.MenuItem23.Index = 5
        Me.MenuItem23.Text = "-"
        '
        'MenuItem20
        '
        Me.MenuItem20.Index = 6
        Me.MenuItem20.Text = "Import a Filter..."
        '
        'MenuItem22
        '
        Me.MenuItem22.Index = 7
        Me.MenuItem22.Text = "Export this Filter..."
        '
        'menu_mod
        '
        Me.menu_mod.Index = 2
        Me.menu_mod.MenuItems.AddRange(New System.Windows.Forms.MenuItem() {Me.MenuItem7, Me.MenuItem10, Me.menu_sc, Me.MenuItem9, Me.MenuItem18})
        Me.menu_mod.Text = "Modify"
        '
        'MenuItem7
        '
        Me.MenuItem7.Index = 0
        Me.MenuItem7.Text = "Clear All"
        '
        'MenuItem10
        '
        Me.MenuItem10.Index = 1
        Me.MenuItem10.Text = "-"
        '
        'menu_sc
        '
        Me.menu_sc.Index = 2
        Me.menu_sc.Text = "Set Separation Character"
        '
        'MenuItem9
        '
        Me.MenuItem9.Index = 3
        Me.MenuItem9.Text = "-"
        '
        'MenuItem18
        '
        Me.MenuItem18.Index = 4
        Me.MenuItem18.Text = "Set End Field"
        '
        'sett_menu
        '
        Me.sett_menu.Index = 3
        Me.sett_menu.MenuItems.AddRange(New System.Windows.Forms.MenuItem() {Me.men_name, Me.MenuItem11, Me.MenuItem15, Me.MenuItem12, Me.MenuItem6, Me.MenuItem13, Me.MenuItem14, Me.MenuItem16, Me.MenuItem17})
        Me.sett_menu.Text = "Edit"
        '
        'men_name
        '
        Me.men_name.Index = 0
        Me.men_name.Text = "Edit Filter Name..."
        '
        'MenuItem11
        '
        Me.MenuItem11.Index = 1
        Me.MenuItem11.Text = "Edit Separation Character..."
        '
        'MenuItem15
        '
        Me.MenuItem15.Index = 2
        Me.MenuItem15.Text = "-"
        '
        'MenuItem12
        '
        Me.MenuItem12.Index = 3
        Me.MenuItem12.Text = "Edit Ignore Text..."
        '
        'MenuItem6
        '
        Me.MenuItem6.Index = 4
        Me.MenuItem6.Text = "-"
        '
        'MenuItem13
        '
        Me.MenuItem13.Index = 5
        Me.MenuItem13.Text = "Edit Start Stripping text..."
        '
        'MenuItem14
        '
        Me.MenuItem14.Index = 6
        Me.MenuItem14.Text = "Edit End stripping text..."
        '
        'MenuItem16
        '
        Me.MenuItem16.Index = 7
        Me.MenuItem16.Text = "-"
        '
        'MenuItem17
        '
        Me.MenuItem17.Index = 8
        Me.MenuItem17.Text = "Edit Field Total..."
        '
        'rule_menu
        '
        Me.rule_menu.Index = 4
        Me.rule_menu.MenuItems.AddRange(New System.Windows.Forms.MenuItem() {Me.cdm, Me.chm, Me.csm, Me.MenuItem3, Me.MenuItem4, Me.MenuItem21, Me.MenuItem5, Me.dtftf})
        Me.rule_menu.Text = "Settings"
        '
        'cdm
        '
        Me.cdm.Index = 0
        Me.cdm.Text = "Convert Diameters from Meters to Millimeters"
        '
        'chm
        '
        Me.chm.Index = 1
        Me.chm.Text = "Convert Height to Meters"
        '
        'csm
        '
        Me.csm.Index = 2
        Me.csm.Text = "Convert Spread to Meters"
        '
        'MenuItem3
        '
        Me.MenuItem3.Index = 3
        Me.MenuItem3.Text = "-"
        '
        'MenuItem4
        '
        Me.MenuItem4.Index = 4
        Me.MenuItem4.MenuItems.AddRange(New System.Windows.Forms.MenuItem() {Me.uadc, Me.MenuItem2})
        Me.MenuItem4.Text = "Canopy Auto-detect"
        '
        'uadc
        '
        Me.uadc.Index = 0
        Me.uadc.Text = "Use Auto-detect for Canopy"
        '
        'MenuItem2
        '
        Me.MenuItem2.Index = 1
        Me.MenuItem2.MenuItems.AddRange(New System.Windows.Forms.MenuItem() {Me.menk_n, Me.menk_s, Me.menk_e, Me.menk_w, Me.menk_ne, Me.menk_nw, Me.menk_se, Me.menk_sw})
        Me.MenuItem2.Text = "Edit Detection Settings"
        '
        'menk_n
        '
        Me.menk_n.Index = 0
        Me.menk_n.Text = "North"
        '
        'menk_s
        '
        Me.menk_s.Index = 1
        Me.menk_s.Text = "South"
        '
        'menk_e
        '
        Me.menk_e.Index = 2
        Me.menk_e.Text = "East"
        '
        'menk_w
        '
        Me.menk_w.Index = 3
        Me.menk_w.Text = "West"
        '
        'menk_ne
        '
        Me.menk_ne.Index = 4
        Me.menk_ne.Text = "North-East"
        '
        'menk_nw
        '
        Me.menk_nw.Index = 5
        Me.menk_nw.Text = "North-West"
        '
        'menk_se
        '
        Me.menk_se.Index = 6
        Me.menk_se.Text = "South-East"
        '
        'menk_sw
        '
        Me.menk_sw.Index = 7
        Me.menk_sw.Text = "South-West"
        '
        'MenuItem21
        '
        Me.MenuItem21.Index = 5
        Me.MenuItem21.Text = "-"
        '
        'MenuItem5
        '
        Me.MenuItem5.Index = 6
        Me.MenuItem5.MenuItems.AddRange(New System.Windows.Forms.MenuItem() {Me.use_asd, Me.MenuItem19, Me.tms_m, Me.tms_ms})
        Me.MenuItem5.Text = "Detect Stems within Diameter Field"
        '
        'use_asd
        '
        Me.use_asd.Index = 0
        Me.use_asd.Text = "Use Multiple Stem Detect within Dia Field"
        '
        'MenuItem19
        '
        Me.MenuItem19.Index = 1
        Me.MenuItem19.Text = "-"
        '
        'tms_m
        '
        Me.tms_m.Index = 2
        Me.tms_m.Text = "Trigger Multiple Stems on 'M' text"
        '
        'tms_ms
        '
        Me.tms_ms.Index = 3
        Me.tms_ms.Text = "Trigger Multiple Stems on 'MS' text"
        '
        'dtftf
        '
        Me.dtftf.Index = 7
        Me.dtftf.Text = "Detect Type from Tag Field"
        '
        'sbar
        '
        Me.sbar.Location = New System.Drawing.Point(0, 570)
        Me.sbar.Name = "sbar"
        Me.sbar.Panels.AddRange(New System.Windows.Forms.StatusBarPanel() {Me.name_txt, Me.sbar_name, Me.tf_txt, Me.sbar_tf, Me.sep_txt, Me.sbar_sep, Me.ig_txt, Me.sbar_ig, Me.igs_txt, Me.sbar_start, Me.ige_txt, Me.sbar_end})
        Me.sbar.ShowPanels = True
        Me.sbar.Size = New System.Drawing.Size(794, 22)
        Me.sbar.TabIndex = 36
        Me.sbar.Text = "StatusBar1"
        '
        'name_txt
        '
        Me.name_txt.Alignment = System.Windows.Forms.HorizontalAlignment.Right
        Me.name_txt.AutoSize = System.Windows.Forms.StatusBarPanelAutoSize.Contents
        Me.name_txt.BorderStyle = System.Windows.Forms.StatusBarPanelBorderStyle.None
        Me.name_txt.Name = "name_txt"
        Me.name_txt.Text = "Name:"
        Me.name_txt.Width = 48
        '
        'sbar_name
        '
        Me.sbar_name.Alignment = System.Windows.Forms.HorizontalAlignment.Center
        Me.sbar_name.Name = "sbar_name"
        Me.sbar_name.Text = "sbar_name"
        Me.sbar_name.Width = 90
        '
        'tf_txt
        '
        Me.tf_txt.Alignment = System.Windows.Forms.HorizontalAlignment.Right
        Me.tf_txt.AutoSize = System.Windows.Forms.StatusBarPanelAutoSize.Contents
        Me.tf_txt.BorderStyle = System.Windows.Forms.StatusBarPanelBorderStyle.None
        Me.tf_txt.Name = "tf_txt"
        Me.tf_txt.Text = "Total Fields:"
        Me.tf_txt.Width = 76
        '
        'sbar_tf
        '
        Me.sbar_tf.Alignment = System.Windows.Forms.HorizontalAlignment.Center
        Me.sbar_tf.Name = "sbar_tf"
        Me.sbar_tf.Text = "sbar_tf"
        Me.sbar_tf.Width = 40
        '
        'sep_txt
        '
        Me.sep_txt.Alignment = System.Windows.Forms.HorizontalAlignment.Right
        Me.sep_txt.AutoSize = System.Windows.Forms.StatusBarPanelAutoSize.Contents
        Me.sep_txt.BorderStyle = System.Windows.Forms.StatusBarPanelBorderStyle.None
        Me.sep_txt.Name = "sep_txt"
        Me.sep_txt.Text = "Sep Char:"
        Me.sep_txt.Width = 65
        '
        'sbar_sep
        '
        Me.sbar_sep.Alignment = System.Windows.Forms.HorizontalAlignment.Center
        Me.sbar_sep.Name = "sbar_sep"
        Me.sbar_sep.Text = "sbar_sep"
        Me.sbar_sep.Width = 40
        '
        'ig_txt
        '
        Me.ig_txt.Alignment = System.Windows.Forms.HorizontalAlignment.Right
        Me.ig_txt.AutoSize = System.Windows.Forms.StatusBarPanelAutoSize.Contents
        Me.ig_txt.BorderStyle = System.Windows.Forms.StatusBarPanelBorderStyle.None
        Me.ig_txt.Name = "ig_txt"
        Me.ig_txt.Text = "I/Text:"
        Me.ig_txt.Width = 46
        '
        'sbar_ig
        '
        Me.sbar_ig.Alignment = System.Windows.Forms.HorizontalAlignment.Center
        Me.sbar_ig.Name = "sbar_ig"
        Me.sbar_ig.Text = "sbar_ig"
        Me.sbar_ig.Width = 51
        '
        'igs_txt
        '
        Me.igs_txt.Alignment = System.Windows.Forms.HorizontalAlignment.Right
        Me.igs_txt.AutoSize = System.Windows.Forms.StatusBarPanelAutoSize.Contents
        Me.igs_txt.BorderStyle = System.Windows.Forms.StatusBarPanelBorderStyle.None
        Me.igs_txt.Name = "igs_txt"
        Me.igs_txt.Text = "IT/start:"
        Me.igs_txt.Width = 53
        '
        'sbar_start
        '
        Me.sbar_start.Alignment = System.Windows.Forms.HorizontalAlignment.Center
        Me.sbar_start.Name = "sbar_start"
        Me.sbar_start.Text = "sbar_start"
        Me.sbar_start.Width = 80
        '
        'ige_txt
        '
        Me.ige_txt.Alignment = System.Windows.Forms.HorizontalAlignment.Right
        Me.ige_txt.AutoSize = System.Windows.Forms.StatusBarPanelAutoSize.Contents
        Me.ige_txt.BorderStyle = System.Windows.Forms.StatusBarPanelBorderStyle.None
        Me.ige_txt.Name = "ige_txt"
        Me.ige_txt.Text = "IT/End:"
        Me.ige_txt.Width = 51
        '
        'sbar_end
        '
        Me.sbar_end.Alignment = System.Windows.Forms.HorizontalAlignment.Center
        Me.sbar_end.Name = "sbar_end"
        Me.sbar_end.Text = "sbar_end"
        Me.sbar_end.Width = 80
        '
        'Form4
        '
        Me.AutoScaleBaseSize = New System.Drawing.Size(5, 13)
        Me.ClientSize = New System.Drawing.Size(794, 592)
        Me.Controls.Add(Me.fsbar)
        Me.Controls.Add(Me.qb)
        Me.Controls.Add(Me.GroupBox3)
        Me.Controls.Add(Me.sbar)
        Me.ForeColor = System.Drawing.SystemColors.ControlText
        Me.Icon = CType(resources.GetObject("$this.Icon"), System.Drawing.Icon)
        Me.MaximizeBox = False
        Me.Menu = Me.mmen
        Me.MinimizeBox = False
        Me.MinimumSize = New System.Drawing.Size(800, 600)
        Me.Name = "Form4"
        Me.StartPosition = System.Windows.Forms.FormStartPosition.CenterParent
        Me.Text = "ArborCAD Filter Manager"
        Me.GroupBox3.ResumeLayout(False)
        Me.GroupBox3.PerformLayout()
        Me.sbut_box.ResumeLayout(False)
        Me.sbut2_box.ResumeLayout(False)
        Me.ybut_box.ResumeLayout(False)
        Me.zbut_box.ResumeLayout(False)
        Me.wbut_box.ResumeLayout(False)
        Me.tbut_box.ResumeLayout(False)
        Me.fbut_box.ResumeLayout(False)
        Me.Panel1.ResumeLayout(False)
        CType(Me.qb, System.ComponentModel.ISupportInitialize).EndInit()
        CType(Me.name_txt, System.ComponentModel.ISupportInitialize).EndInit()
        CType(Me.sbar_name, System.ComponentModel.ISupportInitialize).EndInit()
        CType(Me.tf_txt, System.ComponentModel.ISupportInitialize).EndInit()
        CType(Me.sbar_tf, System.ComponentModel.ISupportInitialize).EndInit()
        CType(Me.sep_txt, System.ComponentModel.ISupportInitialize).EndInit()
        CType(Me.sbar_sep, System.ComponentModel.ISupportInitialize).EndInit()
        CType(Me.ig_txt, System.ComponentModel.ISupportInitialize).EndInit()
        CType(Me.sbar_ig, System.ComponentModel.ISupportInitialize).EndInit()
        CType(Me.igs_txt, System.ComponentModel.ISupportInitialize).EndInit()
        CType(Me.sbar_start, System.ComponentModel.ISupportInitialize).EndInit()
        CType(Me.ige_txt, System.ComponentModel.ISupportInitialize).EndInit()
        CType(Me.sbar_end, System.ComponentModel.ISupportInitialize).EndInit()
        Me.ResumeLayout(False)

    End Sub

#End Region
End Class
