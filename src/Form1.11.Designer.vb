Partial Class Form1
    Inherits System.Windows.Forms.Form

    'NOTE: The following procedure is required by the Windows Form Designer
    'It can be modified using the Windows Form Designer.  
    'Do not modify it using the code editor.
<System.Diagnostics.DebuggerStepThrough()> _
    Private Sub InitializeComponent()
        Me.components = New System.ComponentModel.Container
        Me.pb = New System.Windows.Forms.PictureBox
        Me.sbar = New System.Windows.Forms.StatusBar
        Me.sbar1 = New System.Windows.Forms.StatusBarPanel
        Me.sbar3 = New System.Windows.Forms.StatusBarPanel
        Me.sbar4 = New System.Windows.Forms.StatusBarPanel
        Me.sbar5 = New System.Windows.Forms.StatusBarPanel
        Me.sbar2 = New System.Windows.Forms.StatusBarPanel
        Me.sbar6 = New System.Windows.Forms.StatusBarPanel
        Me.ofd = New System.Windows.Forms.OpenFileDialog
        Me.sfd = New System.Windows.Forms.SaveFileDialog
        Me.tag_tb = New System.Windows.Forms.TextBox
        Me.jii = New System.Windows.Forms.Label
        Me.Label9 = New System.Windows.Forms.Label
        Me.ccb = New System.Windows.Forms.Label
        Me.Label7 = New System.Windows.Forms.Label
        Me.Label6 = New System.Windows.Forms.Label
        Me.Label5 = New System.Windows.Forms.Label
        Me.Label4 = New System.Windows.Forms.Label
        Me.Label3 = New System.Windows.Forms.Label
        Me.Label2 = New System.Windows.Forms.Label
        Me.Label26 = New System.Windows.Forms.Label
        Me.Label24 = New System.Windows.Forms.Label
        Me.recc_tb = New System.Windows.Forms.TextBox
        Me.Label23 = New System.Windows.Forms.Label
        Me.comm_tb = New System.Windows.Forms.TextBox
        Me.zpos_lab = New System.Windows.Forms.Label
        Me.zpos_tb = New System.Windows.Forms.TextBox
        Me.Label21 = New System.Windows.Forms.Label
        Me.Label14 = New System.Windows.Forms.Label
        Me.tpo_tb = New System.Windows.Forms.TextBox
        Me.Label19 = New System.Windows.Forms.Label
        Me.Label17 = New System.Windows.Forms.Label
        Me.sclab = New System.Windows.Forms.Label
        Me.Label15 = New System.Windows.Forms.Label
        Me.Label18 = New System.Windows.Forms.Label
        Me.yp_tb = New System.Windows.Forms.TextBox
        Me.xp_tb = New System.Windows.Forms.TextBox
        Me.Label11 = New System.Windows.Forms.Label
        Me.tip = New System.Windows.Forms.ToolTip(Me.components)
        Me.rpr_def_tb = New System.Windows.Forms.TextBox
        Me.typ_combo = New System.Windows.Forms.ComboBox
        Me.Button52 = New System.Windows.Forms.Button
        Me.Button54 = New System.Windows.Forms.Button
        Me.Button53 = New System.Windows.Forms.Button
        Me.vt_but = New System.Windows.Forms.Button
        Me.Button72 = New System.Windows.Forms.Button
        Me.mdiadelb = New System.Windows.Forms.Button
        Me.mean_lab = New System.Windows.Forms.Label
        Me.Button74 = New System.Windows.Forms.Button
        Me.Label25 = New System.Windows.Forms.Label
        Me.fnama = New System.Windows.Forms.Label
        Me.Button18 = New System.Windows.Forms.Button
        Me.Button48 = New System.Windows.Forms.Button
        Me.Button62 = New System.Windows.Forms.Button
        Me.Button65 = New System.Windows.Forms.Button
        Me.stm_lab = New System.Windows.Forms.Label
        Me.Button14 = New System.Windows.Forms.Button
        Me.nf_lab = New System.Windows.Forms.Label
        Me.estcb = New System.Windows.Forms.CheckBox
        Me.Button9 = New System.Windows.Forms.Button
        Me.main_pan = New System.Windows.Forms.Panel
        Me.Button36 = New System.Windows.Forms.Button
        Me.tcc = New System.Windows.Forms.TabControl
        Me.TabPage2 = New System.Windows.Forms.TabPage
        Me.tcc2 = New System.Windows.Forms.TabControl
        Me.TabPage5 = New System.Windows.Forms.TabPage
        Me.egp = New System.Windows.Forms.Panel
        Me.es_ne_pan = New System.Windows.Forms.Panel
        Me.usw_co = New System.Windows.Forms.ComboBox
        Me.use_co = New System.Windows.Forms.ComboBox
        Me.Label30 = New System.Windows.Forms.Label
        Me.csne_co = New System.Windows.Forms.ComboBox
        Me.Label28 = New System.Windows.Forms.Label
        Me.unw_co = New System.Windows.Forms.ComboBox
        Me.Label20 = New System.Windows.Forms.Label
        Me.une_co = New System.Windows.Forms.ComboBox
        Me.Label31 = New System.Windows.Forms.Label
        Me.Label13 = New System.Windows.Forms.Label
        Me.cssw_co = New System.Windows.Forms.ComboBox
        Me.csnw_co = New System.Windows.Forms.ComboBox
        Me.Label29 = New System.Windows.Forms.Label
        Me.csse_co = New System.Windows.Forms.ComboBox
        Me.Label10 = New System.Windows.Forms.Label
        Me.Label12 = New System.Windows.Forms.Label
        Me.es_dia_pan = New System.Windows.Forms.Panel
        Me.unres_cb = New System.Windows.Forms.CheckBox
        Me.rprlab = New System.Windows.Forms.Label
        Me.ignoresc_cb = New System.Windows.Forms.CheckBox
        Me.multdia_cb = New System.Windows.Forms.CheckBox
        Me.mdia_lb = New System.Windows.Forms.ListBox
        Me.st_combo = New System.Windows.Forms.ComboBox
        Me.sdia_combo = New System.Windows.Forms.ComboBox
        Me.es_cr_pan = New System.Windows.Forms.Panel
        Me.es_den_pan = New System.Windows.Forms.Panel
        Me.br_combo = New System.Windows.Forms.ComboBox
        Me.Label91 = New System.Windows.Forms.Label
        Me.Label77 = New System.Windows.Forms.Label
        Me.Button7 = New System.Windows.Forms.Button
        Me.den_tb = New System.Windows.Forms.ComboBox
        Me.es_user_pan = New System.Windows.Forms.Panel
        Me.u5_tit = New System.Windows.Forms.Label
        Me.u5_combo = New System.Windows.Forms.ComboBox
        Me.u4_tit = New System.Windows.Forms.Label
        Me.u4_combo = New System.Windows.Forms.ComboBox
        Me.u3_tit = New System.Windows.Forms.Label
        Me.u3_combo = New System.Windows.Forms.ComboBox
        Me.u2_tit = New System.Windows.Forms.Label
        Me.u2_combo = New System.Windows.Forms.ComboBox
        Me.u1_tit = New System.Windows.Forms.Label
        Me.u1_combo = New System.Windows.Forms.ComboBox
        Me.es_utag1_pan = New System.Windows.Forms.Panel
        Me.fs15 = New System.Windows.Forms.CheckBox
        Me.fs12 = New System.Windows.Forms.CheckBox
        Me.fs14 = New System.Windows.Forms.CheckBox
        Me.fs11 = New System.Windows.Forms.CheckBox
        Me.fs13 = New System.Windows.Forms.CheckBox
        Me.fs10 = New System.Windows.Forms.CheckBox
        Me.fs9 = New System.Windows.Forms.CheckBox
        Me.fs8 = New System.Windows.Forms.CheckBox
        Me.fs7 = New System.Windows.Forms.CheckBox
        Me.fs6 = New System.Windows.Forms.CheckBox
        Me.fs5 = New System.Windows.Forms.CheckBox
        Me.fs4 = New System.Windows.Forms.CheckBox
        Me.fs3 = New System.Windows.Forms.CheckBox
        Me.fs2 = New System.Windows.Forms.CheckBox
        Me.fs1 = New System.Windows.Forms.CheckBox
        Me.Button25 = New System.Windows.Forms.Button
        Me.es_butts_pan = New System.Windows.Forms.Panel
        Me.Button64 = New System.Windows.Forms.Button
        Me.Button63 = New System.Windows.Forms.Button
        Me.Button61 = New System.Windows.Forms.Button
        Me.plot2_but = New System.Windows.Forms.Button
        Me.Panel4 = New System.Windows.Forms.Panel
        Me.dis_lab = New System.Windows.Forms.Label
        Me.plot_lab = New System.Windows.Forms.Label
        Me.mark_lab = New System.Windows.Forms.Label
        Me.Button51 = New System.Windows.Forms.Button
        Me.Button12 = New System.Windows.Forms.Button
        Me.ed_lab = New System.Windows.Forms.Label
        Me.es_rpr_pan = New System.Windows.Forms.Panel
        Me.r_rp = New System.Windows.Forms.Label
        Me.s_rp = New System.Windows.Forms.Label
        Me.a_rp = New System.Windows.Forms.Label
        Me.Label63 = New System.Windows.Forms.Label
        Me.Label64 = New System.Windows.Forms.Label
        Me.rpr_cb = New System.Windows.Forms.CheckBox
        Me.Button35 = New System.Windows.Forms.Button
        Me.es_tt_pan = New System.Windows.Forms.Panel
        Me.nam_lb = New System.Windows.Forms.ComboBox
        Me.mname_lb = New System.Windows.Forms.ListBox
        Me.mname_cb = New System.Windows.Forms.CheckBox
        Me.cat_combo = New System.Windows.Forms.ComboBox
        Me.age_combo = New System.Windows.Forms.ComboBox
        Me.Label40 = New System.Windows.Forms.Label
        Me.es_pc_pan = New System.Windows.Forms.Panel
        Me.le_combo = New System.Windows.Forms.ComboBox
        Me.pc_combo = New System.Windows.Forms.ComboBox
        Me.es_hgt_pan = New System.Windows.Forms.Panel
        Me.fsbd_combo = New System.Windows.Forms.ComboBox
        Me.Label57 = New System.Windows.Forms.Label
        Me.fsb_combo = New System.Windows.Forms.ComboBox
        Me.Label49 = New System.Windows.Forms.Label
        Me.uhd_co = New System.Windows.Forms.ComboBox
        Me.uhgt_combo = New System.Windows.Forms.ComboBox
        Me.lhgt_combo = New System.Windows.Forms.ComboBox
        Me.hgt_combo = New System.Windows.Forms.ComboBox
        Me.Button5 = New System.Windows.Forms.Button
        Me.uh_db = New System.Windows.Forms.CheckBox
        Me.Label70 = New System.Windows.Forms.Label
        Me.es_can_pan = New System.Windows.Forms.Panel
        Me.uw_co = New System.Windows.Forms.ComboBox
        Me.ue_co = New System.Windows.Forms.ComboBox
        Me.us_co = New System.Windows.Forms.ComboBox
        Me.un_co = New System.Windows.Forms.ComboBox
        Me.csw_co = New System.Windows.Forms.ComboBox
        Me.cse_co = New System.Windows.Forms.ComboBox
        Me.css_co = New System.Windows.Forms.ComboBox
        Me.csn_co = New System.Windows.Forms.ComboBox
        Me.Panel39 = New System.Windows.Forms.Panel
        Me.su_combo = New System.Windows.Forms.ComboBox
        Me.Label83 = New System.Windows.Forms.Label
        Me.Panel36 = New System.Windows.Forms.Panel
        Me.ucd_co = New System.Windows.Forms.ComboBox
        Me.Label72 = New System.Windows.Forms.Label
        Me.uc_db = New System.Windows.Forms.CheckBox
        Me.Button6 = New System.Windows.Forms.Button
        Me.Label32 = New System.Windows.Forms.Label
        Me.Label27 = New System.Windows.Forms.Label
        Me.Label33 = New System.Windows.Forms.Label
        Me.Label34 = New System.Windows.Forms.Label
        Me.es_xy_pan = New System.Windows.Forms.Panel
        Me.pat_cb = New System.Windows.Forms.CheckBox
        Me.pata_cb = New System.Windows.Forms.Button
        Me.Button8 = New System.Windows.Forms.Button
        Me.pmxy_t = New System.Windows.Forms.RadioButton
        Me.pmxy_b = New System.Windows.Forms.RadioButton
        Me.TabPage6 = New System.Windows.Forms.TabPage
        Me.er_tb = New System.Windows.Forms.TextBox
        Me.TabPage7 = New System.Windows.Forms.TabPage
        Me.xrb = New System.Windows.Forms.PictureBox
        Me.TabPage4 = New System.Windows.Forms.TabPage
        Me.Label60 = New System.Windows.Forms.Label
        Me.Label39 = New System.Windows.Forms.Label
        Me.pj_notes = New System.Windows.Forms.TextBox
        Me.Label38 = New System.Windows.Forms.Label
        Me.pj_surv = New System.Windows.Forms.TextBox
        Me.Label37 = New System.Windows.Forms.Label
        Me.pj_date = New System.Windows.Forms.TextBox
        Me.Label36 = New System.Windows.Forms.Label
        Me.pj_job = New System.Windows.Forms.TextBox
        Me.Label35 = New System.Windows.Forms.Label
        Me.pj_site = New System.Windows.Forms.TextBox
        Me.marking_tab = New System.Windows.Forms.TabPage
        Me.Panel29 = New System.Windows.Forms.Panel
        Me.mnot = New System.Windows.Forms.RadioButton
        Me.mall = New System.Windows.Forms.RadioButton
        Me.Label82 = New System.Windows.Forms.Label
        Me.Button50 = New System.Windows.Forms.Button
        Me.Panel25 = New System.Windows.Forms.Panel
        Me.i_rb = New System.Windows.Forms.RadioButton
        Me.mid_tn = New System.Windows.Forms.RadioButton
        Me.dm_cb = New System.Windows.Forms.RadioButton
        Me.xz = New System.Windows.Forms.Button
        Me.co_rb = New System.Windows.Forms.RadioButton
        Me.um_rb = New System.Windows.Forms.RadioButton
        Me.m_rb = New System.Windows.Forms.RadioButton
        Me.Label75 = New System.Windows.Forms.Label
        Me.Panel24 = New System.Windows.Forms.Panel
        Me.ag_rb = New System.Windows.Forms.RadioButton
        Me.sug = New System.Windows.Forms.Button
        Me.nd_rb = New System.Windows.Forms.RadioButton
        Me.d_rb = New System.Windows.Forms.RadioButton
        Me.np_rb = New System.Windows.Forms.RadioButton
        Me.p_rb = New System.Windows.Forms.RadioButton
        Me.Label74 = New System.Windows.Forms.Label
        Me.Panel23 = New System.Windows.Forms.Panel
        Me.nnf_rb = New System.Windows.Forms.RadioButton
        Me.lxy_rb = New System.Windows.Forms.RadioButton
        Me.rnd_rb = New System.Windows.Forms.RadioButton
        Me.rtrb = New System.Windows.Forms.ComboBox
        Me.rt_rb = New System.Windows.Forms.RadioButton
        Me.Button15 = New System.Windows.Forms.Button
        Me.Button11 = New System.Windows.Forms.Button
        Me.dxy_rb = New System.Windows.Forms.RadioButton
        Me.envb = New System.Windows.Forms.NumericUpDown
        Me.en_rb = New System.Windows.Forms.RadioButton
        Me.e_rb = New System.Windows.Forms.RadioButton
        Me.azs = New System.Windows.Forms.Button
        Me.tg_rb = New System.Windows.Forms.RadioButton
        Me.xy_rb = New System.Windows.Forms.RadioButton
        Me.rd_rb = New System.Windows.Forms.RadioButton
        Me.Label73 = New System.Windows.Forms.Label
        Me.Panel6 = New System.Windows.Forms.Panel
        Me.Label65 = New System.Windows.Forms.Label
        Me.mfg_cb = New System.Windows.Forms.CheckedListBox
        Me.Label43 = New System.Windows.Forms.Label
        Me.mfg_cb2 = New System.Windows.Forms.CheckedListBox
        Me.k1 = New System.Windows.Forms.CheckBox
        Me.k2 = New System.Windows.Forms.CheckBox
        Me.k3 = New System.Windows.Forms.CheckBox
        Me.nfg_cb = New System.Windows.Forms.CheckedListBox
        Me.Button10 = New System.Windows.Forms.Button
        Me.Label44 = New System.Windows.Forms.Label
        Me.nfg_cb2 = New System.Windows.Forms.CheckedListBox
        Me.mod_it = New System.Windows.Forms.TabPage
        Me.a3d_pana = New System.Windows.Forms.Panel
        Me.CheckBox2 = New System.Windows.Forms.CheckBox
        Me.CheckBox1 = New System.Windows.Forms.CheckBox
        Me.a3d_cb = New System.Windows.Forms.CheckBox
        Me.Label85 = New System.Windows.Forms.Label
        Me.Button13 = New System.Windows.Forms.Button
        Me.Panel2 = New System.Windows.Forms.Panel
        Me.Label1 = New System.Windows.Forms.Label
        Me.Button73 = New System.Windows.Forms.Button
        Me.Panel45 = New System.Windows.Forms.Panel
        Me.Label84 = New System.Windows.Forms.Label
        Me.Button71 = New System.Windows.Forms.Button
        Me.Label92 = New System.Windows.Forms.Label
        Me.Button69 = New System.Windows.Forms.Button
        Me.Panel28 = New System.Windows.Forms.Panel
        Me.Label8 = New System.Windows.Forms.Label
        Me.mval_xy = New System.Windows.Forms.TextBox
        Me.Button49 = New System.Windows.Forms.Button
        Me.Button47 = New System.Windows.Forms.Button
        Me.Button46 = New System.Windows.Forms.Button
        Me.Label81 = New System.Windows.Forms.Label
        Me.Panel22 = New System.Windows.Forms.Panel
        Me.s_dxf2b = New System.Windows.Forms.Button
        Me.Button40 = New System.Windows.Forms.Button
        Me.sdxf_5 = New System.Windows.Forms.Button
        Me.dxf_lb = New System.Windows.Forms.ListBox
        Me.sdxf_4 = New System.Windows.Forms.Button
        Me.sdxf_3 = New System.Windows.Forms.Button
        Me.sdxf_1 = New System.Windows.Forms.Button
        Me.sdxf_2 = New System.Windows.Forms.Button
        Me.Label66 = New System.Windows.Forms.Label
        Me.Button45 = New System.Windows.Forms.Button
        Me.Panel21 = New System.Windows.Forms.Panel
        Me.ft_lb = New System.Windows.Forms.ComboBox
        Me.Label71 = New System.Windows.Forms.Label
        Me.Button44 = New System.Windows.Forms.Button
        Me.Button43 = New System.Windows.Forms.Button
        Me.Button42 = New System.Windows.Forms.Button
        Me.Label69 = New System.Windows.Forms.Label
        Me.rbox = New System.Windows.Forms.TextBox
        Me.Button41 = New System.Windows.Forms.Button
        Me.Label68 = New System.Windows.Forms.Label
        Me.fbox = New System.Windows.Forms.TextBox
        Me.Label67 = New System.Windows.Forms.Label
        Me.Panel16 = New System.Windows.Forms.Panel
        Me.Label16 = New System.Windows.Forms.Label
        Me.Button3 = New System.Windows.Forms.Button
        Me.Label86 = New System.Windows.Forms.Label
        Me.Button75 = New System.Windows.Forms.Button
        Me.Label62 = New System.Windows.Forms.Label
        Me.Button70 = New System.Windows.Forms.Button
        Me.Label56 = New System.Windows.Forms.Label
        Me.Button34 = New System.Windows.Forms.Button
        Me.Panel19 = New System.Windows.Forms.Panel
        Me.Label46 = New System.Windows.Forms.Label
        Me.mod_tb = New System.Windows.Forms.TextBox
        Me.Label59 = New System.Windows.Forms.Label
        Me.Button19 = New System.Windows.Forms.Button
        Me.Panel13 = New System.Windows.Forms.Panel
        Me.Label50 = New System.Windows.Forms.Label
        Me.Button22 = New System.Windows.Forms.Button
        Me.Panel11 = New System.Windows.Forms.Panel
        Me.igmr_cb = New System.Windows.Forms.CheckBox
        Me.igdr_cb = New System.Windows.Forms.CheckBox
        Me.Label53 = New System.Windows.Forms.Label
        Me.renum_cbl = New System.Windows.Forms.ListBox
        Me.renumb_but = New System.Windows.Forms.Button
        Me.Label54 = New System.Windows.Forms.Label
        Me.renumb_tb = New System.Windows.Forms.TextBox
        Me.Panel9 = New System.Windows.Forms.Panel
        Me.Label45 = New System.Windows.Forms.Label
        Me.Panel10 = New System.Windows.Forms.Panel
        Me.Label52 = New System.Windows.Forms.Label
        Me.ult_canb = New System.Windows.Forms.RadioButton
        Me.norm_canb = New System.Windows.Forms.RadioButton
        Me.Label51 = New System.Windows.Forms.Label
        Me.Button21 = New System.Windows.Forms.Button
        Me.Panel8 = New System.Windows.Forms.Panel
        Me.bank_b_4 = New System.Windows.Forms.RadioButton
        Me.bank_b_3 = New System.Windows.Forms.RadioButton
        Me.bank_b_2 = New System.Windows.Forms.RadioButton
        Me.bank_b_1 = New System.Windows.Forms.RadioButton
        Me.Panel7 = New System.Windows.Forms.Panel
        Me.bank_a_4 = New System.Windows.Forms.RadioButton
        Me.bank_a_3 = New System.Windows.Forms.RadioButton
        Me.bank_a_2 = New System.Windows.Forms.RadioButton
        Me.bank_a_1 = New System.Windows.Forms.RadioButton
        Me.mess_box = New System.Windows.Forms.TabPage
        Me.Panel17 = New System.Windows.Forms.Panel
        Me.mess_lb = New System.Windows.Forms.ListBox
        Me.Panel5 = New System.Windows.Forms.Panel
        Me.Button67 = New System.Windows.Forms.Button
        Me.cb = New System.Windows.Forms.Button
        Me.scb = New System.Windows.Forms.Button
        Me.stb = New System.Windows.Forms.Button
        Me.exp_page = New System.Windows.Forms.TabPage
        Me.Panel44 = New System.Windows.Forms.Panel
        Me.Button68 = New System.Windows.Forms.Button
        Me.Button32 = New System.Windows.Forms.Button
        Me.Button38 = New System.Windows.Forms.Button
        Me.Button23 = New System.Windows.Forms.Button
        Me.Panel20 = New System.Windows.Forms.Panel
        Me.Panel27 = New System.Windows.Forms.Panel
        Me.Label55 = New System.Windows.Forms.Label
        Me.Button39 = New System.Windows.Forms.Button
        Me.fsc = New System.Windows.Forms.ComboBox
        Me.elb_cb = New System.Windows.Forms.CheckedListBox
        Me.Panel1 = New System.Windows.Forms.Panel
        Me.Button24 = New System.Windows.Forms.Button
        Me.source_lb = New System.Windows.Forms.ListBox
        Me.dest_lb = New System.Windows.Forms.ListBox
        Me.Button26 = New System.Windows.Forms.Button
        Me.Button27 = New System.Windows.Forms.Button
        Me.Label58 = New System.Windows.Forms.Label
        Me.Button28 = New System.Windows.Forms.Button
        Me.Button29 = New System.Windows.Forms.Button
        Me.Button30 = New System.Windows.Forms.Button
        Me.Button31 = New System.Windows.Forms.Button
        Me.Panel14 = New System.Windows.Forms.Panel
        Me.Button37 = New System.Windows.Forms.Button
        Me.Label61 = New System.Windows.Forms.Label
        Me.exp_lb = New System.Windows.Forms.ListBox
        Me.Button33 = New System.Windows.Forms.Button
        Me.TabPage8 = New System.Windows.Forms.TabPage
        Me.Panel41 = New System.Windows.Forms.Panel
        Me.m2q = New System.Windows.Forms.CheckBox
        Me.m1q = New System.Windows.Forms.CheckBox
        Me.odm = New System.Windows.Forms.CheckBox
        Me.Button60 = New System.Windows.Forms.Button
        Me.Button56 = New System.Windows.Forms.Button
        Me.Button59 = New System.Windows.Forms.Button
        Me.Button55 = New System.Windows.Forms.Button
        Me.Panel40 = New System.Windows.Forms.Panel
        Me.Button20 = New System.Windows.Forms.Button
        Me.Button58 = New System.Windows.Forms.Button
        Me.Label87 = New System.Windows.Forms.Label
        Me.Button57 = New System.Windows.Forms.Button
        Me.ana_diac2 = New System.Windows.Forms.CheckBox
        Me.ana_diah2 = New System.Windows.Forms.CheckBox
        Me.ana_d = New System.Windows.Forms.CheckBox
        Me.ana_diak = New System.Windows.Forms.CheckBox
        Me.ana_lec = New System.Windows.Forms.CheckBox
        Me.ana_hgtc = New System.Windows.Forms.CheckBox
        Me.ana_hgta = New System.Windows.Forms.CheckBox
        Me.ana_diaa2 = New System.Windows.Forms.CheckBox
        Me.ana_diaa = New System.Windows.Forms.CheckBox
        Me.ana_diac = New System.Windows.Forms.CheckBox
        Me.ana_diah = New System.Windows.Forms.CheckBox
        Me.ana_xyp = New System.Windows.Forms.CheckBox
        Me.ana_uc = New System.Windows.Forms.CheckBox
        Me.ana_ec = New System.Windows.Forms.CheckBox
        Me.TabPage3 = New System.Windows.Forms.TabPage
        Me.hoz_bar = New System.Windows.Forms.HScrollBar
        Me.pbar = New System.Windows.Forms.VScrollBar
        Me.Button1 = New System.Windows.Forms.Button
        Me.Button2 = New System.Windows.Forms.Button
        Me.Label41 = New System.Windows.Forms.Label
        Me.Label42 = New System.Windows.Forms.Label
        Me.Label48 = New System.Windows.Forms.Label
        Me.Button17 = New System.Windows.Forms.Button
        Me.CheckedListBox1 = New System.Windows.Forms.CheckedListBox
        Me.cms_1 = New System.Windows.Forms.ContextMenuStrip(Me.components)
        Me.ecr = New System.Windows.Forms.ToolStripMenuItem
        Me.tsc1 = New System.Windows.Forms.ToolStripSeparator
        Me.inra_cm = New System.Windows.Forms.ToolStripMenuItem
        Me.inrb_cm = New System.Windows.Forms.ToolStripMenuItem
        Me.tsc2 = New System.Windows.Forms.ToolStripSeparator
        Me.csr_cm = New System.Windows.Forms.ToolStripMenuItem
        Me.csr2_cm = New System.Windows.Forms.ToolStripMenuItem
        Me.tsc3 = New System.Windows.Forms.ToolStripSeparator
        Me.pacr = New System.Windows.Forms.ToolStripMenuItem
        Me.rcr2_menu = New System.Windows.Forms.ToolStripMenuItem
        Me.pbcr = New System.Windows.Forms.ToolStripMenuItem
        Me.tsc6 = New System.Windows.Forms.ToolStripSeparator
        Me.dsr_cm = New System.Windows.Forms.ToolStripMenuItem
        Me.tsc4 = New System.Windows.Forms.ToolStripSeparator
        Me.sa_cm = New System.Windows.Forms.ToolStripMenuItem
        Me.tsc5 = New System.Windows.Forms.ToolStripSeparator
        Me.dis_sr = New System.Windows.Forms.ToolStripMenuItem
        Me.ena_sr = New System.Windows.Forms.ToolStripMenuItem
        Me.msr = New System.Windows.Forms.ToolStripMenuItem
        Me.usr = New System.Windows.Forms.ToolStripMenuItem
        Me.tsc7 = New System.Windows.Forms.ToolStripSeparator
        Me.dsc = New System.Windows.Forms.ToolStripMenuItem
        Me.esc = New System.Windows.Forms.ToolStripMenuItem
        Me.eac_men = New System.Windows.Forms.ToolStripMenuItem
        Me.sc_sep = New System.Windows.Forms.ToolStripSeparator
        Me.mcosc = New System.Windows.Forms.ToolStripMenuItem
        Me.ecosc = New System.Windows.Forms.ToolStripMenuItem
        Me.ccosc = New System.Windows.Forms.ToolStripMenuItem
        Me.MenuStrip1 = New System.Windows.Forms.MenuStrip
        Me.file_dmenu = New System.Windows.Forms.ToolStripMenuItem
        Me.NewToolStripMenuItem = New System.Windows.Forms.ToolStripMenuItem
        Me.ToolStripSeparator1 = New System.Windows.Forms.ToolStripSeparator
        Me.OpenFileToolStripMenuItem = New System.Windows.Forms.ToolStripMenuItem
        Me.r_fmenu = New System.Windows.Forms.ToolStripMenuItem
        Me.ToolStripSeparator27 = New System.Windows.Forms.ToolStripSeparator
        Me.saf_menu = New System.Windows.Forms.ToolStripMenuItem
        Me.ToolStripSeparator2 = New System.Windows.Forms.ToolStripSeparator
        Me.ImportAndConvertSurveyFileToolStripMenuItem = New System.Windows.Forms.ToolStripMenuItem
        Me.ImportAndConvertSurveyFromClipboardToolStripMenuItem = New System.Windows.Forms.ToolStripMenuItem
        Me.ToolStripSeparator3 = New System.Windows.Forms.ToolStripSeparator
        Me.ToolStripMenuItem1 = New System.Windows.Forms.ToolStripMenuItem
        Me.ToolStripSeparator23 = New System.Windows.Forms.ToolStripSeparator
        Me.OpenDemoFileToolStripMenuItem = New System.Windows.Forms.ToolStripMenuItem
        Me.ToolStripSeparator26 = New System.Windows.Forms.ToolStripSeparator
        Me.ToolStripMenuItem3 = New System.Windows.Forms.ToolStripMenuItem
        Me.ToolStripSeparator4 = New System.Windows.Forms.ToolStripSeparator
        Me.PasteKeyToolStripMenuItem = New System.Windows.Forms.ToolStripMenuItem
        Me.ToolStripSeparator5 = New System.Windows.Forms.ToolStripSeparator
        Me.QuitToolStripMenuItem = New System.Windows.Forms.ToolStripMenuItem
        Me.mi_sep = New System.Windows.Forms.ToolStripSeparator
        Me.mi_slot1 = New System.Windows.Forms.ToolStripMenuItem
        Me.mi_slot2 = New System.Windows.Forms.ToolStripMenuItem
        Me.mi_slot3 = New System.Windows.Forms.ToolStripMenuItem
        Me.mi_slot4 = New System.Windows.Forms.ToolStripMenuItem
        Me.mi_slot5 = New System.Windows.Forms.ToolStripMenuItem
        Me.mi_slot6 = New System.Windows.Forms.ToolStripMenuItem
        Me.mi_slot7 = New System.Windows.Forms.ToolStripMenuItem
        Me.row_dmenu = New System.Windows.Forms.ToolStripMenuItem
        Me.er_menu = New System.Windows.Forms.ToolStripMenuItem
        Me.ToolStripSeparator6 = New System.Windows.Forms.ToolStripSeparator
        Me.inra_menu = New System.Windows.Forms.ToolStripMenuItem
        Me.inr_menu = New System.Windows.Forms.ToolStripMenuItem
        Me.inrb_menu = New System.Windows.Forms.ToolStripMenuItem
        Me.ToolStripSeparator7 = New System.Windows.Forms.ToolStripSeparator
        Me.csr_menu = New System.Windows.Forms.ToolStripMenuItem
        Me.ccr_menu = New System.Windows.Forms.ToolStripMenuItem
        Me.ToolStripSeparator28 = New System.Windows.Forms.ToolStripSeparator
        Me.pr_menu = New System.Windows.Forms.ToolStripMenuItem
        Me.pa_menu = New System.Windows.Forms.ToolStripMenuItem
        Me.rcr_menu = New System.Windows.Forms.ToolStripMenuItem
        Me.pb_menu = New System.Windows.Forms.ToolStripMenuItem
        Me.ToolStripSeparator8 = New System.Windows.Forms.ToolStripSeparator
        Me.iaf_menu = New System.Windows.Forms.ToolStripMenuItem
        Me.AboveSelectedRowToolStripMenuItem = New System.Windows.Forms.ToolStripMenuItem
        Me.BelowSelectedRowToolStripMenuItem = New System.Windows.Forms.ToolStripMenuItem
        Me.ToolStripSeparator9 = New System.Windows.Forms.ToolStripSeparator
        Me.dcr_menu = New System.Windows.Forms.ToolStripMenuItem
        Me.ToolStripSeparator34 = New System.Windows.Forms.ToolStripSeparator
        Me.sel_all_menu = New System.Windows.Forms.ToolStripMenuItem
        Me.ToolStripSeparator10 = New System.Windows.Forms.ToolStripSeparator
        Me.tp_menu = New System.Windows.Forms.ToolStripMenuItem
        Me.td_menu = New System.Windows.Forms.ToolStripMenuItem
        Me.esr_men = New System.Windows.Forms.ToolStripMenuItem
        Me.dcr = New System.Windows.Forms.ToolStripMenuItem
        Me.usr_men = New System.Windows.Forms.ToolStripMenuItem
        Me.ToolStripSeparator11 = New System.Windows.Forms.ToolStripSeparator
        Me.bs_menu = New System.Windows.Forms.ToolStripMenuItem
        Me.ForPlottingToolStripMenuItem = New System.Windows.Forms.ToolStripMenuItem
        Me.ForNoPlottingToolStripMenuItem = New System.Windows.Forms.ToolStripMenuItem
        Me.ToolStripSeparator12 = New System.Windows.Forms.ToolStripSeparator
        Me.AsDisabledToolStripMenuItem = New System.Windows.Forms.ToolStripMenuItem
        Me.AsNormalToolStripMenuItem = New System.Windows.Forms.ToolStripMenuItem
        Me.ec_menu = New System.Windows.Forms.ToolStripMenuItem
        Me.c_dh = New System.Windows.Forms.ToolStripMenuItem
        Me.c_eh = New System.Windows.Forms.ToolStripMenuItem
        Me.ToolStripSeparator13 = New System.Windows.Forms.ToolStripSeparator
        Me.c_ea = New System.Windows.Forms.ToolStripMenuItem
        Me.ToolStripSeparator14 = New System.Windows.Forms.ToolStripSeparator
        Me.SetDefaultColumnsToolStripMenuItem = New System.Windows.Forms.ToolStripMenuItem
        Me.ToolStripSeparator17 = New System.Windows.Forms.ToolStripSeparator
        Me.EraseColumnContentsToolStripMenuItem = New System.Windows.Forms.ToolStripMenuItem
        Me.ToolStripSeparator24 = New System.Windows.Forms.ToolStripSeparator
        Me.c_cc = New System.Windows.Forms.ToolStripMenuItem
        Me.c_pd = New System.Windows.Forms.ToolStripMenuItem
        Me.PasteToolStripMenuItem = New System.Windows.Forms.ToolStripMenuItem
        Me.ToolStripMenuItem4 = New System.Windows.Forms.ToolStripMenuItem
        Me.ToolStripSeparator31 = New System.Windows.Forms.ToolStripSeparator
        Me.InfoToolStripMenuItem = New System.Windows.Forms.ToolStripMenuItem
        Me.err_dmenu = New System.Windows.Forms.ToolStripMenuItem
        Me.gfe_menu = New System.Windows.Forms.ToolStripMenuItem
        Me.gne_menu = New System.Windows.Forms.ToolStripMenuItem
        Me.ToolStripSeparator16 = New System.Windows.Forms.ToolStripSeparator
        Me.gpe_menu = New System.Windows.Forms.ToolStripMenuItem
        Me.ToolStripSeparator15 = New System.Windows.Forms.ToolStripSeparator
        Me.dar = New System.Windows.Forms.ToolStripMenuItem
        Me.ToolStripSeparator30 = New System.Windows.Forms.ToolStripSeparator
        Me.CreateErrorReportToolStripMenuItem1 = New System.Windows.Forms.ToolStripMenuItem
        Me.filter_dmenu = New System.Windows.Forms.ToolStripMenuItem
        Me.fillm_menu = New System.Windows.Forms.ToolStripMenuItem
        Me.fil_menu1 = New System.Windows.Forms.ToolStripMenuItem
        Me.fil_menu2 = New System.Windows.Forms.ToolStripMenuItem
        Me.fil_menu3 = New System.Windows.Forms.ToolStripMenuItem
        Me.fil_menu4 = New System.Windows.Forms.ToolStripMenuItem
        Me.fil_menu5 = New System.Windows.Forms.ToolStripMenuItem
        Me.fil_menu6 = New System.Windows.Forms.ToolStripMenuItem
        Me.fil_menu7 = New System.Windows.Forms.ToolStripMenuItem
        Me.fil_menu8 = New System.Windows.Forms.ToolStripMenuItem
        Me.fil_menu9 = New System.Windows.Forms.ToolStripMenuItem
        Me.fil_menu10 = New System.Windows.Forms.ToolStripMenuItem
        Me.ToolStripSeparator22 = New System.Windows.Forms.ToolStripSeparator
        Me.FilterManagerToolStripMenuItem = New System.Windows.Forms.ToolStripMenuItem
        Me.tools2_dmenu = New System.Windows.Forms.ToolStripMenuItem
        Me.MarkingToolStripMenuItem = New System.Windows.Forms.ToolStripMenuItem
        Me.ModifyToolStripMenuItem = New System.Windows.Forms.ToolStripMenuItem
        Me.ExportToolStripMenuItem = New System.Windows.Forms.ToolStripMenuItem
        Me.ToolStripMenuItem2 = New System.Windows.Forms.ToolStripMenuItem
        Me.ToolStripSeparator18 = New System.Windows.Forms.ToolStripSeparator
        Me.ViewSystemMessagesToolStripMenuItem = New System.Windows.Forms.ToolStripMenuItem
        Me.ToolStripMenuItem5 = New System.Windows.Forms.ToolStripMenuItem
        Me.CreateErrorReportToolStripMenuItem = New System.Windows.Forms.ToolStripMenuItem
        Me.CreateLayerDescriptionTextToolStripMenuItem = New System.Windows.Forms.ToolStripMenuItem
        Me.ToolStripMenuItem6 = New System.Windows.Forms.ToolStripMenuItem
        Me.ToolStripMenuItem26 = New System.Windows.Forms.ToolStripMenuItem
        Me.kf_al = New System.Windows.Forms.ToolStripMenuItem
        Me.kf_alc = New System.Windows.Forms.ToolStripMenuItem
        Me.kf_cl = New System.Windows.Forms.ToolStripMenuItem
        Me.kf_lc = New System.Windows.Forms.ToolStripMenuItem
        Me.ToolStripSeparator32 = New System.Windows.Forms.ToolStripSeparator
        Me.ForThisTreeFileToolStripMenuItem = New System.Windows.Forms.ToolStripMenuItem
        Me.ForTheWholeDatabasdeToolStripMenuItem = New System.Windows.Forms.ToolStripMenuItem
        Me.tools_dmenu = New System.Windows.Forms.ToolStripMenuItem
        Me.AutoCADSetupToolStripMenuItem = New System.Windows.Forms.ToolStripMenuItem
        Me.get_mfp = New System.Windows.Forms.ToolStripMenuItem
        Me.ToolStripSeparator19 = New System.Windows.Forms.ToolStripSeparator
        Me.AdjustPlotSettingsToolStripMenuItem = New System.Windows.Forms.ToolStripMenuItem
        Me.ToolStripSeparator20 = New System.Windows.Forms.ToolStripSeparator
        Me.AdjustProgramSettingsToolStripMenuItem = New System.Windows.Forms.ToolStripMenuItem
        Me.ToolStripSeparator21 = New System.Windows.Forms.ToolStripSeparator
        Me.EditJobDetToolStripMenuItem = New System.Windows.Forms.ToolStripMenuItem
        Me.ToolStripSeparator37 = New System.Windows.Forms.ToolStripSeparator
        Me.echk_xy_menu = New System.Windows.Forms.ToolStripMenuItem
        Me.echk_dxy_menu = New System.Windows.Forms.ToolStripMenuItem
        Me.acad_dmenu = New System.Windows.Forms.ToolStripMenuItem
        Me.plot_am = New System.Windows.Forms.ToolStripMenuItem
        Me.ToolStripSeparator29 = New System.Windows.Forms.ToolStripSeparator
        Me.menu_plot_script = New System.Windows.Forms.ToolStripMenuItem
        Me.menu_plot_auto = New System.Windows.Forms.ToolStripMenuItem
        Me.acad_dmenu2 = New System.Windows.Forms.ToolStripMenuItem
        Me.DfToolStripMenuItem = New System.Windows.Forms.ToolStripMenuItem
        Me.ClosePlotWindowToolStripMenuItem = New System.Windows.Forms.ToolStripMenuItem
        Me.help_dmenu = New System.Windows.Forms.ToolStripMenuItem
        Me.AboutArborCADToolStripMenuItem = New System.Windows.Forms.ToolStripMenuItem
        Me.ToolStripSeparator25 = New System.Windows.Forms.ToolStripSeparator
        Me.VisitWebsiteToolStripMenuItem = New System.Windows.Forms.ToolStripMenuItem
        Me.cms_columns = New System.Windows.Forms.ContextMenuStrip(Me.components)
        Me.ToolStripMenuItem8 = New System.Windows.Forms.ToolStripMenuItem
        Me.ToolStripSeparator38 = New System.Windows.Forms.ToolStripSeparator
        Me.ToolStripMenuItem10 = New System.Windows.Forms.ToolStripMenuItem
        Me.ToolStripMenuItem11 = New System.Windows.Forms.ToolStripMenuItem
        Me.ToolStripSeparator39 = New System.Windows.Forms.ToolStripSeparator
        Me.ToolStripMenuItem12 = New System.Windows.Forms.ToolStripMenuItem
        Me.ToolStripMenuItem13 = New System.Windows.Forms.ToolStripMenuItem
        Me.ToolStripSeparator40 = New System.Windows.Forms.ToolStripSeparator
        Me.ToolStripMenuItem14 = New System.Windows.Forms.ToolStripMenuItem
        Me.ToolStripSeparator41 = New System.Windows.Forms.ToolStripSeparator
        Me.ToolStripMenuItem15 = New System.Windows.Forms.ToolStripMenuItem
        Me.ToolStripSeparator42 = New System.Windows.Forms.ToolStripSeparator
        Me.ToolStripMenuItem16 = New System.Windows.Forms.ToolStripMenuItem
        Me.ToolStripMenuItem17 = New System.Windows.Forms.ToolStripMenuItem
        Me.ToolStripMenuItem18 = New System.Windows.Forms.ToolStripMenuItem
        Me.ToolStripMenuItem19 = New System.Windows.Forms.ToolStripMenuItem
        Me.ToolStripSeparator43 = New System.Windows.Forms.ToolStripSeparator
        Me.ToolStripMenuItem20 = New System.Windows.Forms.ToolStripMenuItem
        Me.ToolStripMenuItem21 = New System.Windows.Forms.ToolStripMenuItem
        Me.ToolStripSeparator44 = New System.Windows.Forms.ToolStripSeparator
        Me.ToolStripMenuItem22 = New System.Windows.Forms.ToolStripMenuItem
        Me.ToolStripMenuItem23 = New System.Windows.Forms.ToolStripMenuItem
        Me.ToolStripSeparator45 = New System.Windows.Forms.ToolStripSeparator
        Me.ToolStripMenuItem24 = New System.Windows.Forms.ToolStripMenuItem
        Me.ToolStripMenuItem25 = New System.Windows.Forms.ToolStripMenuItem
        Me.Label47 = New System.Windows.Forms.Label
        Me.Panel26 = New System.Windows.Forms.Panel
        Me.TextBox1 = New System.Windows.Forms.TextBox
        Me.Label76 = New System.Windows.Forms.Label
        Me.Label80 = New System.Windows.Forms.Label
        Me.Button4 = New System.Windows.Forms.Button
        Me.Label78 = New System.Windows.Forms.Label
        Me.Label79 = New System.Windows.Forms.Label
        Me.iml_16 = New System.Windows.Forms.ImageList(Me.components)
        Me.iml_32 = New System.Windows.Forms.ImageList(Me.components)
        CType(Me.pb, System.ComponentModel.ISupportInitialize).BeginInit()
        CType(Me.sbar1, System.ComponentModel.ISupportInitialize).BeginInit()
        CType(Me.sbar3, System.ComponentModel.ISupportInitialize).BeginInit()
        CType(Me.sbar4, System.ComponentModel.ISupportInitialize).BeginInit()
        CType(Me.sbar5, System.ComponentModel.ISupportInitialize).BeginInit()
        CType(Me.sbar2, System.ComponentModel.ISupportInitialize).BeginInit()
        CType(Me.sbar6, System.ComponentModel.ISupportInitialize).BeginInit()
        Me.main_pan.SuspendLayout()
        Me.tcc.SuspendLayout()
        Me.TabPage2.SuspendLayout()
        Me.tcc2.SuspendLayout()
        Me.TabPage5.SuspendLayout()
        Me.egp.SuspendLayout()
        Me.es_ne_pan.SuspendLayout()
        Me.es_dia_pan.SuspendLayout()
        Me.es_cr_pan.SuspendLayout()
        Me.es_den_pan.SuspendLayout()
        Me.es_user_pan.SuspendLayout()
        Me.es_utag1_pan.SuspendLayout()
        Me.es_butts_pan.SuspendLayout()
        Me.Panel4.SuspendLayout()
        Me.es_rpr_pan.SuspendLayout()
        Me.es_tt_pan.SuspendLayout()
        Me.es_pc_pan.SuspendLayout()
        Me.es_hgt_pan.SuspendLayout()
        Me.es_can_pan.SuspendLayout()
        Me.Panel39.SuspendLayout()
        Me.Panel36.SuspendLayout()
        Me.es_xy_pan.SuspendLayout()
        Me.TabPage6.SuspendLayout()
        Me.TabPage7.SuspendLayout()
        CType(Me.xrb, System.ComponentModel.ISupportInitialize).BeginInit()
        Me.TabPage4.SuspendLayout()
        Me.marking_tab.SuspendLayout()
        Me.Panel29.SuspendLayout()
        Me.Panel25.SuspendLayout()
        Me.Panel24.SuspendLayout()
        Me.Panel23.SuspendLayout()
        CType(Me.envb, System.ComponentModel.ISupportInitialize).BeginInit()
        Me.Panel6.SuspendLayout()
        Me.mod_it.SuspendLayout()
        Me.a3d_pana.SuspendLayout()
        Me.Panel2.SuspendLayout()
        Me.Panel45.SuspendLayout()
        Me.Panel28.SuspendLayout()
        Me.Panel22.SuspendLayout()
        Me.Panel21.SuspendLayout()
        Me.Panel16.SuspendLayout()
        Me.Panel19.SuspendLayout()
        Me.Panel13.SuspendLayout()
        Me.Panel11.SuspendLayout()
        Me.Panel9.SuspendLayout()
        Me.Panel10.SuspendLayout()
        Me.Panel8.SuspendLayout()
        Me.Panel7.SuspendLayout()
        Me.mess_box.SuspendLayout()
        Me.Panel17.SuspendLayout()
        Me.Panel5.SuspendLayout()
        Me.exp_page.SuspendLayout()
        Me.Panel44.SuspendLayout()
        Me.Panel20.SuspendLayout()
        Me.Panel27.SuspendLayout()
        Me.Panel1.SuspendLayout()
        Me.Panel14.SuspendLayout()
        Me.TabPage8.SuspendLayout()
        Me.Panel41.SuspendLayout()
        Me.Panel40.SuspendLayout()
        Me.cms_1.SuspendLayout()
        Me.MenuStrip1.SuspendLayout()
        Me.cms_columns.SuspendLayout()
        Me.SuspendLayout()
        '
        'pb
        '
        Me.pb.BackColor = System.Drawing.Color.White
        Me.pb.Location = New System.Drawing.Point(43, 45)
        Me.pb.Name = "pb"
        Me.pb.Size = New System.Drawing.Size(332, 255)
        Me.pb.TabIndex = 18
        Me.pb.TabStop = False
        '
        'sbar
        '
        Me.sbar.Location = New System.Drawing.Point(5, 523)
        Me.sbar.Name = "sbar"
        Me.sbar.Panels.AddRange(New System.Windows.Forms.StatusBarPanel() {Me.sbar1, Me.sbar3, Me.sbar4, Me.sbar5, Me.sbar2, Me.sbar6})
        Me.sbar.ShowPanels = True
        Me.sbar.Size = New System.Drawing.Size(982, 22)
        Me.sbar.SizingGrip = False
        Me.sbar.TabIndex = 0
        '
        'sbar1
        '
        Me.sbar1.Alignment = System.Windows.Forms.HorizontalAlignment.Center
        Me.sbar1.AutoSize = System.Windows.Forms.StatusBarPanelAutoSize.Contents
        Me.sbar1.Name = "sbar1"
        Me.sbar1.Text = "hi"
        Me.sbar1.Width = 23
        '
        'sbar3
        '
        Me.sbar3.Alignment = System.Windows.Forms.HorizontalAlignment.Center
        Me.sbar3.AutoSize = System.Windows.Forms.StatusBarPanelAutoSize.Contents
        Me.sbar3.Name = "sbar3"
        Me.sbar3.Text = "sbar3"
        Me.sbar3.ToolTipText = "Current Filter In Use"
        Me.sbar3.Width = 43
        '
        'sbar4
        '
        Me.sbar4.Alignment = System.Windows.Forms.HorizontalAlignment.Center
        Me.sbar4.AutoSize = System.Windows.Forms.StatusBarPanelAutoSize.Contents
        Me.sbar4.Name = "sbar4"
        Me.sbar4.Text = "StatusBarPanel1"
        Me.sbar4.ToolTipText = "Auto Calculate Protection zone variable status"
        Me.sbar4.Width = 99
        '
        'sbar5
        '
        Me.sbar5.Alignment = System.Windows.Forms.HorizontalAlignment.Center
        Me.sbar5.AutoSize = System.Windows.Forms.StatusBarPanelAutoSize.Contents
        Me.sbar5.Name = "sbar5"
        Me.sbar5.Text = "StatusBarPanel1"
        Me.sbar5.ToolTipText = "Single Canopy variable Status"
        Me.sbar5.Width = 99
        '
        'sbar2
        '
        Me.sbar2.Alignment = System.Windows.Forms.HorizontalAlignment.Center
        Me.sbar2.AutoSize = System.Windows.Forms.StatusBarPanelAutoSize.Contents
        Me.sbar2.Name = "sbar2"
        Me.sbar2.Text = "oooohhhah"
        Me.sbar2.Width = 71
        '
        'sbar6
        '
        Me.sbar6.Alignment = System.Windows.Forms.HorizontalAlignment.Center
        Me.sbar6.AutoSize = System.Windows.Forms.StatusBarPanelAutoSize.Contents
        Me.sbar6.Name = "sbar6"
        Me.sbar6.Text = "StatusBarPanel1"
        Me.sbar6.ToolTipText = "Last loaded file name"
        Me.sbar6.Width = 99
        '
        'tag_tb
        '
        Me.tag_tb.BackColor = System.Drawing.SystemColors.Window
        Me.tag_tb.Location = New System.Drawing.Point(173, 4)
        Me.tag_tb.MaxLength = 50
        Me.tag_tb.Name = "tag_tb"
        Me.tag_tb.RightToLeft = System.Windows.Forms.RightToLeft.No
        Me.tag_tb.Size = New System.Drawing.Size(74, 20)
        Me.tag_tb.TabIndex = 1
        Me.tag_tb.Text = "TextBox1"
        Me.tip.SetToolTip(Me.tag_tb, "Tree tag number")
        Me.tag_tb.WordWrap = False
        '
        'jii
        '
        Me.jii.AutoSize = True
        Me.jii.ForeColor = System.Drawing.SystemColors.ControlDarkDark
        Me.jii.Location = New System.Drawing.Point(143, 7)
        Me.jii.Name = "jii"
        Me.jii.Size = New System.Drawing.Size(29, 13)
        Me.jii.TabIndex = 0
        Me.jii.Text = "Tag:"
        '
        'Label9
        '
        Me.Label9.AutoSize = True
        Me.Label9.BackColor = System.Drawing.Color.Transparent
        Me.Label9.ForeColor = System.Drawing.SystemColors.ControlDarkDark
        Me.Label9.Location = New System.Drawing.Point(9, 7)
        Me.Label9.Name = "Label9"
        Me.Label9.Size = New System.Drawing.Size(69, 13)
        Me.Label9.TabIndex = 0
        Me.Label9.Text = "RPR Radius:"
        '
        'ccb
        '
        Me.ccb.AutoSize = True
        Me.ccb.ForeColor = System.Drawing.SystemColors.ControlDarkDark
        Me.ccb.Location = New System.Drawing.Point(377, 7)
        Me.ccb.Name = "ccb"
        Me.ccb.Size = New System.Drawing.Size(52, 13)
        Me.ccb.TabIndex = 0
        Me.ccb.Text = "Category:"
        '
        'Label7
        '
        Me.Label7.AutoSize = True
        Me.Label7.ForeColor = System.Drawing.SystemColors.ControlDarkDark
        Me.Label7.Location = New System.Drawing.Point(23, 7)
        Me.Label7.Name = "Label7"
        Me.Label7.Size = New System.Drawing.Size(41, 13)
        Me.Label7.TabIndex = 0
        Me.Label7.Text = "Height:"
        '
        'Label6
        '
        Me.Label6.AutoSize = True
        Me.Label6.ForeColor = System.Drawing.SystemColors.ControlDarkDark
        Me.Label6.Location = New System.Drawing.Point(2, 71)
        Me.Label6.Name = "Label6"
        Me.Label6.Size = New System.Drawing.Size(74, 13)
        Me.Label6.TabIndex = 0
        Me.Label6.Text = "Canopy West:"
        '
        'Label5
        '
        Me.Label5.AutoSize = True
        Me.Label5.ForeColor = System.Drawing.SystemColors.ControlDarkDark
        Me.Label5.Location = New System.Drawing.Point(7, 29)
        Me.Label5.Name = "Label5"
        Me.Label5.Size = New System.Drawing.Size(70, 13)
        Me.Label5.TabIndex = 0
        Me.Label5.Text = "Canopy East:"
        '
        'Label4
        '
        Me.Label4.AutoSize = True
        Me.Label4.ForeColor = System.Drawing.SystemColors.ControlDarkDark
        Me.Label4.Location = New System.Drawing.Point(0, 51)
        Me.Label4.Name = "Label4"
        Me.Label4.Size = New System.Drawing.Size(77, 13)
        Me.Label4.TabIndex = 0
        Me.Label4.Text = "Canopy South:"
        '
        'Label3
        '
        Me.Label3.AutoSize = True
        Me.Label3.ForeColor = System.Drawing.SystemColors.ControlDarkDark
        Me.Label3.Location = New System.Drawing.Point(2, 8)
        Me.Label3.Name = "Label3"
        Me.Label3.Size = New System.Drawing.Size(75, 13)
        Me.Label3.TabIndex = 0
        Me.Label3.Text = "Canopy North:"
        '
        'Label2
        '
        Me.Label2.AutoSize = True
        Me.Label2.ForeColor = System.Drawing.SystemColors.ControlDarkDark
        Me.Label2.Location = New System.Drawing.Point(5, 8)
        Me.Label2.Name = "Label2"
        Me.Label2.Size = New System.Drawing.Size(69, 13)
        Me.Label2.TabIndex = 0
        Me.Label2.Text = "Diameter (m):"
        '
        'Label26
        '
        Me.Label26.AutoSize = True
        Me.Label26.ForeColor = System.Drawing.SystemColors.ControlDarkDark
        Me.Label26.Location = New System.Drawing.Point(153, 7)
        Me.Label26.Name = "Label26"
        Me.Label26.Size = New System.Drawing.Size(43, 13)
        Me.Label26.TabIndex = 0
        Me.Label26.Text = "Ult Hgt:"
        Me.Label26.TextAlign = System.Drawing.ContentAlignment.MiddleRight
        '
        'Label24
        '
        Me.Label24.AutoSize = True
        Me.Label24.ForeColor = System.Drawing.SystemColors.ControlDarkDark
        Me.Label24.Location = New System.Drawing.Point(3, 118)
        Me.Label24.Name = "Label24"
        Me.Label24.Size = New System.Drawing.Size(98, 13)
        Me.Label24.TabIndex = 0
        Me.Label24.Text = "Recommendations:"
        '
        'recc_tb
        '
        Me.recc_tb.BackColor = System.Drawing.SystemColors.ControlLightLight
        Me.recc_tb.Location = New System.Drawing.Point(0, 134)
        Me.recc_tb.MaxLength = 25000
        Me.recc_tb.Multiline = True
        Me.recc_tb.Name = "recc_tb"
        Me.recc_tb.ScrollBars = System.Windows.Forms.ScrollBars.Vertical
        Me.recc_tb.Size = New System.Drawing.Size(496, 80)
        Me.recc_tb.TabIndex = 47
        Me.recc_tb.Text = "TextBox3"
        Me.tip.SetToolTip(Me.recc_tb, "Enter recommendations text")
        '
        'Label23
        '
        Me.Label23.AutoSize = True
        Me.Label23.ForeColor = System.Drawing.SystemColors.ControlDarkDark
        Me.Label23.Location = New System.Drawing.Point(3, 3)
        Me.Label23.Name = "Label23"
        Me.Label23.Size = New System.Drawing.Size(59, 13)
        Me.Label23.TabIndex = 0
        Me.Label23.Text = "Comments:"
        '
        'comm_tb
        '
        Me.comm_tb.BackColor = System.Drawing.SystemColors.ControlLightLight
        Me.comm_tb.Location = New System.Drawing.Point(0, 19)
        Me.comm_tb.MaxLength = 25000
        Me.comm_tb.Multiline = True
        Me.comm_tb.Name = "comm_tb"
        Me.comm_tb.ScrollBars = System.Windows.Forms.ScrollBars.Vertical
        Me.comm_tb.Size = New System.Drawing.Size(496, 96)
        Me.comm_tb.TabIndex = 46
        Me.comm_tb.Text = "TextBox2"
        Me.tip.SetToolTip(Me.comm_tb, "Enter comment text")
        '
        'zpos_lab
        '
        Me.zpos_lab.AutoSize = True
        Me.zpos_lab.ForeColor = System.Drawing.SystemColors.ControlDarkDark
        Me.zpos_lab.Location = New System.Drawing.Point(247, 59)
        Me.zpos_lab.Name = "zpos_lab"
        Me.zpos_lab.Size = New System.Drawing.Size(57, 13)
        Me.zpos_lab.TabIndex = 0
        Me.zpos_lab.Text = "Z Position:"
        Me.zpos_lab.Visible = False
        '
        'zpos_tb
        '
        Me.zpos_tb.Location = New System.Drawing.Point(310, 56)
        Me.zpos_tb.MaxLength = 5000
        Me.zpos_tb.Name = "zpos_tb"
        Me.zpos_tb.Size = New System.Drawing.Size(176, 20)
        Me.zpos_tb.TabIndex = 37
        Me.zpos_tb.TabStop = False
        Me.zpos_tb.Text = "TextBox1"
        Me.tip.SetToolTip(Me.zpos_tb, "Enter tree base height ")
        Me.zpos_tb.Visible = False
        Me.zpos_tb.WordWrap = False
        '
        'Label21
        '
        Me.Label21.AutoSize = True
        Me.Label21.ForeColor = System.Drawing.SystemColors.ControlDarkDark
        Me.Label21.Location = New System.Drawing.Point(2, 7)
        Me.Label21.Name = "Label21"
        Me.Label21.Size = New System.Drawing.Size(29, 13)
        Me.Label21.TabIndex = 0
        Me.Label21.Text = "P/C:"
        '
        'Label14
        '
        Me.Label14.AutoSize = True
        Me.Label14.ForeColor = System.Drawing.SystemColors.ControlDarkDark
        Me.Label14.Location = New System.Drawing.Point(169, 7)
        Me.Label14.Name = "Label14"
        Me.Label14.Size = New System.Drawing.Size(39, 13)
        Me.Label14.TabIndex = 0
        Me.Label14.Text = "L/Exp:"
        '
        'tpo_tb
        '
        Me.tpo_tb.Location = New System.Drawing.Point(363, 4)
        Me.tpo_tb.MaxLength = 50
        Me.tpo_tb.Name = "tpo_tb"
        Me.tpo_tb.Size = New System.Drawing.Size(125, 20)
        Me.tpo_tb.TabIndex = 17
        Me.tpo_tb.TabStop = False
        Me.tpo_tb.Text = "TextBox1"
        Me.tip.SetToolTip(Me.tpo_tb, "Entre TPO reference number")
        Me.tpo_tb.WordWrap = False
        '
        'Label19
        '
        Me.Label19.AutoSize = True
        Me.Label19.ForeColor = System.Drawing.SystemColors.ControlDarkDark
        Me.Label19.Location = New System.Drawing.Point(327, 7)
        Me.Label19.Name = "Label19"
        Me.Label19.Size = New System.Drawing.Size(32, 13)
        Me.Label19.TabIndex = 0
        Me.Label19.Text = "TPO:"
        '
        'Label17
        '
        Me.Label17.AutoSize = True
        Me.Label17.ForeColor = System.Drawing.SystemColors.ControlDarkDark
        Me.Label17.Location = New System.Drawing.Point(273, 7)
        Me.Label17.Name = "Label17"
        Me.Label17.Size = New System.Drawing.Size(29, 13)
        Me.Label17.TabIndex = 0
        Me.Label17.Text = "Age:"
        '
        'sclab
        '
        Me.sclab.AutoSize = True
        Me.sclab.ForeColor = System.Drawing.SystemColors.ControlDarkDark
        Me.sclab.Location = New System.Drawing.Point(200, 8)
        Me.sclab.Name = "sclab"
        Me.sclab.Size = New System.Drawing.Size(65, 13)
        Me.sclab.TabIndex = 0
        Me.sclab.Text = "Stem Count:"
        '
        'Label15
        '
        Me.Label15.AutoSize = True
        Me.Label15.ForeColor = System.Drawing.SystemColors.ControlDarkDark
        Me.Label15.Location = New System.Drawing.Point(4, 8)
        Me.Label15.Name = "Label15"
        Me.Label15.Size = New System.Drawing.Size(92, 13)
        Me.Label15.TabIndex = 0
        Me.Label15.Text = "Map Positions.  X:"
        '
        'Label18
        '
        Me.Label18.AutoSize = True
        Me.Label18.ForeColor = System.Drawing.SystemColors.ControlDarkDark
        Me.Label18.Location = New System.Drawing.Point(285, 8)
        Me.Label18.Name = "Label18"
        Me.Label18.Size = New System.Drawing.Size(17, 13)
        Me.Label18.TabIndex = 0
        Me.Label18.Text = "Y:"
        '
        'yp_tb
        '
        Me.yp_tb.Location = New System.Drawing.Point(305, 5)
        Me.yp_tb.MaxLength = 5000
        Me.yp_tb.Name = "yp_tb"
        Me.yp_tb.Size = New System.Drawing.Size(185, 20)
        Me.yp_tb.TabIndex = 36
        Me.yp_tb.TabStop = False
        Me.yp_tb.Text = "TextBox1"
        Me.tip.SetToolTip(Me.yp_tb, "Enter tree Y position")
        Me.yp_tb.WordWrap = False
        '
        'xp_tb
        '
        Me.xp_tb.Location = New System.Drawing.Point(96, 5)
        Me.xp_tb.MaxLength = 5000
        Me.xp_tb.Name = "xp_tb"
        Me.xp_tb.Size = New System.Drawing.Size(185, 20)
        Me.xp_tb.TabIndex = 35
        Me.xp_tb.TabStop = False
        Me.xp_tb.Text = "TextBox1"
        Me.tip.SetToolTip(Me.xp_tb, "Enter tree X position")
        Me.xp_tb.WordWrap = False
        '
        'Label11
        '
        Me.Label11.AutoSize = True
        Me.Label11.ForeColor = System.Drawing.SystemColors.ControlDarkDark
        Me.Label11.Location = New System.Drawing.Point(13, 32)
        Me.Label11.Name = "Label11"
        Me.Label11.Size = New System.Drawing.Size(48, 13)
        Me.Label11.TabIndex = 0
        Me.Label11.Text = "L/C Hgt:"
        Me.Label11.TextAlign = System.Drawing.ContentAlignment.MiddleRight
        '
        'rpr_def_tb
        '
        Me.rpr_def_tb.Location = New System.Drawing.Point(312, 4)
        Me.rpr_def_tb.MaxLength = 12
        Me.rpr_def_tb.Name = "rpr_def_tb"
        Me.rpr_def_tb.Size = New System.Drawing.Size(115, 20)
        Me.rpr_def_tb.TabIndex = 34
        Me.rpr_def_tb.TabStop = False
        Me.rpr_def_tb.Text = "TextBox1"
        Me.tip.SetToolTip(Me.rpr_def_tb, "Enter Category type")
        Me.rpr_def_tb.WordWrap = False
        '
        'typ_combo
        '
        Me.typ_combo.DropDownStyle = System.Windows.Forms.ComboBoxStyle.DropDownList
        Me.typ_combo.FormattingEnabled = True
        Me.typ_combo.Location = New System.Drawing.Point(41, 4)
        Me.typ_combo.Name = "typ_combo"
        Me.typ_combo.Size = New System.Drawing.Size(91, 21)
        Me.typ_combo.TabIndex = 3
        Me.tip.SetToolTip(Me.typ_combo, "Select the Object Type")
        '
        'Button52
        '
        Me.Button52.BackColor = System.Drawing.SystemColors.ControlLight
        Me.Button52.FlatStyle = System.Windows.Forms.FlatStyle.System
        Me.Button52.ForeColor = System.Drawing.SystemColors.ControlText
        Me.Button52.Location = New System.Drawing.Point(249, 3)
        Me.Button52.Name = "Button52"
        Me.Button52.Size = New System.Drawing.Size(16, 21)
        Me.Button52.TabIndex = 2
        Me.Button52.TabStop = False
        Me.Button52.Text = ">"
        Me.tip.SetToolTip(Me.Button52, "Get Next Tag Number")
        Me.Button52.UseVisualStyleBackColor = False
        '
        'Button54
        '
        Me.Button54.BackColor = System.Drawing.SystemColors.ControlLight
        Me.Button54.FlatStyle = System.Windows.Forms.FlatStyle.System
        Me.Button54.ForeColor = System.Drawing.SystemColors.ControlText
        Me.Button54.Location = New System.Drawing.Point(51, 19)
        Me.Button54.Name = "Button54"
        Me.Button54.Size = New System.Drawing.Size(16, 21)
        Me.Button54.TabIndex = 28
        Me.Button54.TabStop = False
        Me.Button54.Text = ">"
        Me.tip.SetToolTip(Me.Button54, "Calculate Ultimates from existing+displacement")
        Me.Button54.UseVisualStyleBackColor = False
        '
        'Button53
        '
        Me.Button53.BackColor = System.Drawing.SystemColors.ControlLight
        Me.Button53.FlatStyle = System.Windows.Forms.FlatStyle.System
        Me.Button53.ForeColor = System.Drawing.SystemColors.ControlText
        Me.Button53.Location = New System.Drawing.Point(126, 1)
        Me.Button53.Name = "Button53"
        Me.Button53.Size = New System.Drawing.Size(16, 21)
        Me.Button53.TabIndex = 19
        Me.Button53.TabStop = False
        Me.Button53.Text = ">"
        Me.tip.SetToolTip(Me.Button53, "Copy to S,E,W")
        Me.Button53.UseVisualStyleBackColor = False
        '
        'vt_but
        '
        Me.vt_but.BackColor = System.Drawing.Color.FromArgb(CType(CType(192, Byte), Integer), CType(CType(192, Byte), Integer), CType(CType(255, Byte), Integer))
        Me.vt_but.FlatAppearance.BorderColor = System.Drawing.Color.FromArgb(CType(CType(255, Byte), Integer), CType(CType(128, Byte), Integer), CType(CType(128, Byte), Integer))
        Me.vt_but.FlatAppearance.BorderSize = 0
        Me.vt_but.FlatAppearance.MouseDownBackColor = System.Drawing.Color.FromArgb(CType(CType(255, Byte), Integer), CType(CType(192, Byte), Integer), CType(CType(128, Byte), Integer))
        Me.vt_but.FlatAppearance.MouseOverBackColor = System.Drawing.Color.FromArgb(CType(CType(255, Byte), Integer), CType(CType(255, Byte), Integer), CType(CType(192, Byte), Integer))
        Me.vt_but.FlatStyle = System.Windows.Forms.FlatStyle.System
        Me.vt_but.Location = New System.Drawing.Point(21, 2)
        Me.vt_but.Name = "vt_but"
        Me.InitializeComponentPart2()
        Me.InitializeComponentPart3()
        Me.InitializeComponentPart4()
        Me.InitializeComponentPart5()
        Me.InitializeComponentPart6()
    End Sub

End Class
