Partial Class Form3
Inherits System.Windows.Forms.Form

    'NOTE: The following procedure is required by the Windows Form Designer
    'It can be modified using the Windows Form Designer.  
    'Do not modify it using the code editor.
    <System.Diagnostics.DebuggerStepThrough()> _
    Private Sub InitializeComponent()
        Me.components = New System.ComponentModel.Container
        Me.asbut = New System.Windows.Forms.Button
        Me.tc1 = New System.Windows.Forms.TabControl
        Me.TabPage1 = New System.Windows.Forms.TabPage
        Me.Label167 = New System.Windows.Forms.Label
        Me.ds1 = New System.Windows.Forms.ComboBox
        Me.Button32 = New System.Windows.Forms.Button
        Me.gridd = New System.Windows.Forms.CheckBox
        Me.pitt = New System.Windows.Forms.CheckBox
        Me.sb = New System.Windows.Forms.PictureBox
        Me.tabby = New System.Windows.Forms.TabControl
        Me.TabPage11 = New System.Windows.Forms.TabPage
        Me.waggy = New System.Windows.Forms.TabControl
        Me.main_tb = New System.Windows.Forms.TabPage
        Me.Panel16 = New System.Windows.Forms.Panel
        Me.fsb_cbox = New System.Windows.Forms.CheckBox
        Me.bl_cbox = New System.Windows.Forms.CheckBox
        Me.Button8 = New System.Windows.Forms.Button
        Me.dia_fcbox = New System.Windows.Forms.CheckBox
        Me.tpws_cbox = New System.Windows.Forms.CheckBox
        Me.t_cbox = New System.Windows.Forms.CheckBox
        Me.tp20_cbox = New System.Windows.Forms.CheckBox
        Me.rpa_type_lab = New System.Windows.Forms.Label
        Me.cat_cbox = New System.Windows.Forms.CheckBox
        Me.rr_ushade = New System.Windows.Forms.CheckBox
        Me.nsew_cbox = New System.Windows.Forms.CheckBox
        Me.rr_shade = New System.Windows.Forms.CheckBox
        Me.cano_cabox = New System.Windows.Forms.CheckBox
        Me.rr_cbox = New System.Windows.Forms.CheckBox
        Me.ocirc_cbox = New System.Windows.Forms.CheckBox
        Me.canou_cabox = New System.Windows.Forms.CheckBox
        Me.dia_cbox = New System.Windows.Forms.CheckBox
        Me.hatch_cbox = New System.Windows.Forms.CheckBox
        Me.tp_cbox = New System.Windows.Forms.CheckBox
        Me.tp2_cbox = New System.Windows.Forms.CheckBox
        Me.mult_tb = New System.Windows.Forms.TabPage
        Me.Panel13 = New System.Windows.Forms.Panel
        Me.tb_fp = New System.Windows.Forms.CheckBox
        Me.tgt_pos = New System.Windows.Forms.ListBox
        Me.Label88 = New System.Windows.Forms.Label
        Me.gsizer_txt = New System.Windows.Forms.NumericUpDown
        Me.tree_blw = New System.Windows.Forms.NumericUpDown
        Me.tree_sblw = New System.Windows.Forms.CheckBox
        Me.size_tab = New System.Windows.Forms.TabPage
        Me.Panel63 = New System.Windows.Forms.Panel
        Me.Label24 = New System.Windows.Forms.Label
        Me.sizer_rr = New System.Windows.Forms.NumericUpDown
        Me.Panel54 = New System.Windows.Forms.Panel
        Me.sym_line_sw = New System.Windows.Forms.CheckBox
        Me.sizer_slw = New System.Windows.Forms.NumericUpDown
        Me.sizer_dub = New System.Windows.Forms.NumericUpDown
        Me.Label161 = New System.Windows.Forms.Label
        Me.sizer_squ = New System.Windows.Forms.NumericUpDown
        Me.Label160 = New System.Windows.Forms.Label
        Me.sizer_rect = New System.Windows.Forms.NumericUpDown
        Me.Label159 = New System.Windows.Forms.Label
        Me.sizer_tri = New System.Windows.Forms.NumericUpDown
        Me.Label158 = New System.Windows.Forms.Label
        Me.sizer_cat = New System.Windows.Forms.NumericUpDown
        Me.Label2 = New System.Windows.Forms.Label
        Me.txt_tb = New System.Windows.Forms.TabPage
        Me.Panel55 = New System.Windows.Forms.Panel
        Me.Button3 = New System.Windows.Forms.Button
        Me.text_su = New System.Windows.Forms.CheckBox
        Me.Button53 = New System.Windows.Forms.Button
        Me.Button34 = New System.Windows.Forms.Button
        Me.text_hb = New System.Windows.Forms.CheckBox
        Me.sizer_text = New System.Windows.Forms.NumericUpDown
        Me.Label1 = New System.Windows.Forms.Label
        Me.text_ty = New System.Windows.Forms.CheckBox
        Me.Button31 = New System.Windows.Forms.Button
        Me.Label3 = New System.Windows.Forms.Label
        Me.Button36 = New System.Windows.Forms.Button
        Me.sizer_offset = New System.Windows.Forms.NumericUpDown
        Me.text_cfl = New System.Windows.Forms.CheckBox
        Me.Panel49 = New System.Windows.Forms.Panel
        Me.tdo_l1 = New System.Windows.Forms.ComboBox
        Me.tdo_l2 = New System.Windows.Forms.ComboBox
        Me.tdo_l5 = New System.Windows.Forms.ComboBox
        Me.tdo_l3 = New System.Windows.Forms.ComboBox
        Me.tdo_l4 = New System.Windows.Forms.ComboBox
        Me.tdo_l10 = New System.Windows.Forms.ComboBox
        Me.tdo_l9 = New System.Windows.Forms.ComboBox
        Me.tdo_l8 = New System.Windows.Forms.ComboBox
        Me.tdo_l7 = New System.Windows.Forms.ComboBox
        Me.tdo_l6 = New System.Windows.Forms.ComboBox
        Me.Button33 = New System.Windows.Forms.Button
        Me.Label133 = New System.Windows.Forms.Label
        Me.Label82 = New System.Windows.Forms.Label
        Me.Label81 = New System.Windows.Forms.Label
        Me.Label59 = New System.Windows.Forms.Label
        Me.Label37 = New System.Windows.Forms.Label
        Me.Label58 = New System.Windows.Forms.Label
        Me.Label48 = New System.Windows.Forms.Label
        Me.Label40 = New System.Windows.Forms.Label
        Me.Label46 = New System.Windows.Forms.Label
        Me.Label43 = New System.Windows.Forms.Label
        Me.Label41 = New System.Windows.Forms.Label
        Me.can_tb = New System.Windows.Forms.TabPage
        Me.Panel18 = New System.Windows.Forms.Panel
        Me.Button35 = New System.Windows.Forms.Button
        Me.dclw = New System.Windows.Forms.CheckBox
        Me.dclw_val = New System.Windows.Forms.NumericUpDown
        Me.udclw_val = New System.Windows.Forms.NumericUpDown
        Me.udclw = New System.Windows.Forms.CheckBox
        Me.Panel17 = New System.Windows.Forms.Panel
        Me.Button22 = New System.Windows.Forms.Button
        Me.Label49 = New System.Windows.Forms.Label
        Me.pca_but = New System.Windows.Forms.CheckBox
        Me.help_cpa = New System.Windows.Forms.Button
        Me.angie_tb = New System.Windows.Forms.TextBox
        Me.Panel2 = New System.Windows.Forms.Panel
        Me.Button25 = New System.Windows.Forms.Button
        Me.nli_rb = New System.Windows.Forms.RadioButton
        Me.bl_rb = New System.Windows.Forms.RadioButton
        Me.cl_rb = New System.Windows.Forms.RadioButton
        Me.Panel6 = New System.Windows.Forms.Panel
        Me.Button12 = New System.Windows.Forms.Button
        Me.pm4_rb = New System.Windows.Forms.RadioButton
        Me.pm3_rb = New System.Windows.Forms.RadioButton
        Me.pm2_rb = New System.Windows.Forms.RadioButton
        Me.pm1_rb = New System.Windows.Forms.RadioButton
        Me.pm0_rb = New System.Windows.Forms.RadioButton
        Me.Panel5 = New System.Windows.Forms.Panel
        Me.pl_rb = New System.Windows.Forms.RadioButton
        Me.sp_rb = New System.Windows.Forms.RadioButton
        Me.Button10 = New System.Windows.Forms.Button
        Me.Label62 = New System.Windows.Forms.Label
        Me.canopy_pts_combo = New System.Windows.Forms.ComboBox
        Me.Button11 = New System.Windows.Forms.Button
        Me.rpa_tb = New System.Windows.Forms.TabPage
        Me.Label151 = New System.Windows.Forms.Label
        Me.Panel56 = New System.Windows.Forms.Panel
        Me.Label145 = New System.Windows.Forms.Label
        Me.norm_wsrb = New System.Windows.Forms.RadioButton
        Me.ws_wsrb = New System.Windows.Forms.RadioButton
        Me.dflw = New System.Windows.Forms.CheckBox
        Me.dflw_val = New System.Windows.Forms.NumericUpDown
        Me.Panel53 = New System.Windows.Forms.Panel
        Me.Button50 = New System.Windows.Forms.Button
        Me.Panel15 = New System.Windows.Forms.Panel
        Me.rpa_cir = New System.Windows.Forms.RadioButton
        Me.nperim_box = New System.Windows.Forms.NumericUpDown
        Me.Label38 = New System.Windows.Forms.Label
        Me.Label51 = New System.Windows.Forms.Label
        Me.Panel14 = New System.Windows.Forms.Panel
        Me.rpa_squ = New System.Windows.Forms.RadioButton
        Me.nsides_box = New System.Windows.Forms.NumericUpDown
        Me.Label50 = New System.Windows.Forms.Label
        Me.tpz_meth_combo = New System.Windows.Forms.ComboBox
        Me.Panel43 = New System.Windows.Forms.Panel
        Me.Button40 = New System.Windows.Forms.Button
        Me.merge_mult_sb2 = New System.Windows.Forms.CheckBox
        Me.Panel51 = New System.Windows.Forms.Panel
        Me.cat_rpa5 = New System.Windows.Forms.CheckBox
        Me.cat_rpa4 = New System.Windows.Forms.CheckBox
        Me.cat_rpa3 = New System.Windows.Forms.CheckBox
        Me.cat_rpa2 = New System.Windows.Forms.CheckBox
        Me.cat_rpa1 = New System.Windows.Forms.CheckBox
        Me.merge_mult_sb = New System.Windows.Forms.CheckBox
        Me.Label136 = New System.Windows.Forms.Label
        Me.rpa_merge = New System.Windows.Forms.RadioButton
        Me.freq_box = New System.Windows.Forms.NumericUpDown
        Me.Label127 = New System.Windows.Forms.Label
        Me.shad_tb = New System.Windows.Forms.TabPage
        Me.Panel44 = New System.Windows.Forms.Panel
        Me.udslw = New System.Windows.Forms.CheckBox
        Me.udslw_val = New System.Windows.Forms.NumericUpDown
        Me.dslw = New System.Windows.Forms.CheckBox
        Me.dslw_val = New System.Windows.Forms.NumericUpDown
        Me.type_tab = New System.Windows.Forms.TabPage
        Me.Panel48 = New System.Windows.Forms.Panel
        Me.Panel45 = New System.Windows.Forms.Panel
        Me.sgt_pos = New System.Windows.Forms.ListBox
        Me.stump_gth = New System.Windows.Forms.NumericUpDown
        Me.Label84 = New System.Windows.Forms.Label
        Me.Label128 = New System.Windows.Forms.Label
        Me.Label131 = New System.Windows.Forms.Label
        Me.Label86 = New System.Windows.Forms.Label
        Me.stump_to = New System.Windows.Forms.NumericUpDown
        Me.stump_dtc = New System.Windows.Forms.CheckBox
        Me.stump_th = New System.Windows.Forms.NumericUpDown
        Me.stump_tx = New System.Windows.Forms.ListBox
        Me.Label87 = New System.Windows.Forms.Label
        Me.Panel47 = New System.Windows.Forms.Panel
        Me.stump_osz = New System.Windows.Forms.NumericUpDown
        Me.Label130 = New System.Windows.Forms.Label
        Me.Label85 = New System.Windows.Forms.Label
        Me.stump_st = New System.Windows.Forms.ListBox
        Me.Panel46 = New System.Windows.Forms.Panel
        Me.Label129 = New System.Windows.Forms.Label
        Me.stump_sblw = New System.Windows.Forms.CheckBox
        Me.stump_blw = New System.Windows.Forms.NumericUpDown
        Me.Panel37 = New System.Windows.Forms.Panel
        Me.Button15 = New System.Windows.Forms.Button
        Me.so_box = New System.Windows.Forms.ComboBox
        Me.Label111 = New System.Windows.Forms.Label
        Me.TabPage6 = New System.Windows.Forms.TabPage
        Me.Panel39 = New System.Windows.Forms.Panel
        Me.Label122 = New System.Windows.Forms.Label
        Me.uc_cat_a = New System.Windows.Forms.CheckBox
        Me.uc_cat_b = New System.Windows.Forms.CheckBox
        Me.uc_cat_c = New System.Windows.Forms.CheckBox
        Me.uc_cat_e = New System.Windows.Forms.CheckBox
        Me.uc_cat_d = New System.Windows.Forms.CheckBox
        Me.TabPage8 = New System.Windows.Forms.TabPage
        Me.GroupBox14 = New System.Windows.Forms.GroupBox
        Me.Panel50 = New System.Windows.Forms.Panel
        Me.Label134 = New System.Windows.Forms.Label
        Me.ts_cb = New System.Windows.Forms.CheckBox
        Me.Button14 = New System.Windows.Forms.Button
        Me.Label47 = New System.Windows.Forms.Label
        Me.tsn_box = New System.Windows.Forms.Label
        Me.Button4 = New System.Windows.Forms.Button
        Me.pt_cb = New System.Windows.Forms.CheckBox
        Me.GroupBox16 = New System.Windows.Forms.GroupBox
        Me.dpt_13 = New System.Windows.Forms.TextBox
        Me.Label14 = New System.Windows.Forms.Label
        Me.dpt_14 = New System.Windows.Forms.TextBox
        Me.Label17 = New System.Windows.Forms.Label
        Me.Button27 = New System.Windows.Forms.Button
        Me.dpt_4 = New System.Windows.Forms.TextBox
        Me.dpt_40 = New System.Windows.Forms.Label
        Me.dpt_12 = New System.Windows.Forms.TextBox
        Me.Label25 = New System.Windows.Forms.Label
        Me.dpt_11 = New System.Windows.Forms.TextBox
        Me.Label26 = New System.Windows.Forms.Label
        Me.dpt_10 = New System.Windows.Forms.TextBox
        Me.Label27 = New System.Windows.Forms.Label
        Me.dpt_9 = New System.Windows.Forms.TextBox
        Me.Label21 = New System.Windows.Forms.Label
        Me.dpt_8 = New System.Windows.Forms.TextBox
        Me.Label19 = New System.Windows.Forms.Label
        Me.dpt_7 = New System.Windows.Forms.TextBox
        Me.Label18 = New System.Windows.Forms.Label
        Me.dpt_6 = New System.Windows.Forms.TextBox
        Me.Label16 = New System.Windows.Forms.Label
        Me.dpt_5 = New System.Windows.Forms.TextBox
        Me.Label15 = New System.Windows.Forms.Label
        Me.dpt_3 = New System.Windows.Forms.TextBox
        Me.Label13 = New System.Windows.Forms.Label
        Me.dpt_2 = New System.Windows.Forms.TextBox
        Me.Label12 = New System.Windows.Forms.Label
        Me.Button26 = New System.Windows.Forms.Button
        Me.dpt_1 = New System.Windows.Forms.TextBox
        Me.Label22 = New System.Windows.Forms.Label
        Me.TabPage4 = New System.Windows.Forms.TabPage
        Me.Button54 = New System.Windows.Forms.Button
        Me.Button39 = New System.Windows.Forms.Button
        Me.Panel38 = New System.Windows.Forms.Panel
        Me.gen_add_cats_num = New System.Windows.Forms.CheckBox
        Me.gen_add_cats = New System.Windows.Forms.CheckBox
        Me.Panel31 = New System.Windows.Forms.Panel
        Me.Button48 = New System.Windows.Forms.Button
        Me.aiul = New System.Windows.Forms.CheckBox
        Me.aildp = New System.Windows.Forms.CheckBox
        Me.Panel30 = New System.Windows.Forms.Panel
        Me.Label99 = New System.Windows.Forms.Label
        Me.ill_cb = New System.Windows.Forms.CheckBox
        Me.Panel21 = New System.Windows.Forms.Panel
        Me.RadioButton1 = New System.Windows.Forms.RadioButton
        Me.satz = New System.Windows.Forms.RadioButton
        Me.satecl = New System.Windows.Forms.RadioButton
        Me.Panel20 = New System.Windows.Forms.Panel
        Me.sdccc = New System.Windows.Forms.CheckBox
        Me.sblcc = New System.Windows.Forms.CheckBox
        Me.stx = New System.Windows.Forms.CheckBox
        Me.salcc = New System.Windows.Forms.CheckBox
        Me.scccc = New System.Windows.Forms.CheckBox
        Me.Button1 = New System.Windows.Forms.Button
        Me.Button7 = New System.Windows.Forms.Button
        Me.Panel19 = New System.Windows.Forms.Panel
        Me.Panel29 = New System.Windows.Forms.Panel
        Me.rem_pb = New System.Windows.Forms.Button
        Me.ret_pb = New System.Windows.Forms.Button
        Me.Label90 = New System.Windows.Forms.Label
        Me.Label35 = New System.Windows.Forms.Label
        Me.ret_len = New System.Windows.Forms.TextBox
        Me.rem_len = New System.Windows.Forms.TextBox
        Me.Label36 = New System.Windows.Forms.Label
        Me.Panel25 = New System.Windows.Forms.Panel
        Me.t_pb = New System.Windows.Forms.Button
        Me.dc_pb = New System.Windows.Forms.Button
        Me.cdr_pb = New System.Windows.Forms.Button
        Me.Label83 = New System.Windows.Forms.Label
        Me.dia_circ_len = New System.Windows.Forms.TextBox
        Me.Label63 = New System.Windows.Forms.Label
        Me.Label23 = New System.Windows.Forms.Label
        Me.t_len = New System.Windows.Forms.TextBox
        Me.Label32 = New System.Windows.Forms.Label
        Me.cat_dia_ring_len = New System.Windows.Forms.TextBox
        Me.Panel28 = New System.Windows.Forms.Panel
        Me.he_ob_pb = New System.Windows.Forms.Button
        Me.sm_ob_pb = New System.Windows.Forms.Button
        Me.wo_ob_pb = New System.Windows.Forms.Button
        Me.sh_ob_pb = New System.Windows.Forms.Button
        Me.re_ob_pb = New System.Windows.Forms.Button
        Me.mi_ob_pb = New System.Windows.Forms.Button
        Me.st_ob_pb = New System.Windows.Forms.Button
        Me.Label121 = New System.Windows.Forms.Label
        Me.he_ob_len = New System.Windows.Forms.TextBox
        Me.Label120 = New System.Windows.Forms.Label
        Me.sm_ob_len = New System.Windows.Forms.TextBox
        Me.Label119 = New System.Windows.Forms.Label
        Me.wo_ob_len = New System.Windows.Forms.TextBox
        Me.Label117 = New System.Windows.Forms.Label
        Me.sh_ob_len = New System.Windows.Forms.TextBox
        Me.Label116 = New System.Windows.Forms.Label
        Me.re_ob_len = New System.Windows.Forms.TextBox
        Me.Label113 = New System.Windows.Forms.Label
        Me.mi_ob_len = New System.Windows.Forms.TextBox
        Me.Label114 = New System.Windows.Forms.Label
        Me.Label115 = New System.Windows.Forms.Label
        Me.st_ob_len = New System.Windows.Forms.TextBox
        Me.Panel27 = New System.Windows.Forms.Panel
        Me.fsb_pb = New System.Windows.Forms.Button
        Me.fsb_len = New System.Windows.Forms.TextBox
        Me.Label11 = New System.Windows.Forms.Label
        Me.uc_tcp_pb = New System.Windows.Forms.Button
        Me.uch_pb = New System.Windows.Forms.Button
        Me.cu_pb = New System.Windows.Forms.Button
        Me.nsew_pb = New System.Windows.Forms.Button
        Me.chh_pb = New System.Windows.Forms.Button
        Me.cca_pb = New System.Windows.Forms.Button
        Me.uc_tcp_len = New System.Windows.Forms.TextBox
        Me.uch_len = New System.Windows.Forms.TextBox
        Me.chu_len = New System.Windows.Forms.TextBox
        Me.nsew_len = New System.Windows.Forms.TextBox
        Me.caa_len = New System.Windows.Forms.TextBox
        Me.chh_len = New System.Windows.Forms.TextBox
        Me.Label112 = New System.Windows.Forms.Label
        Me.Label91 = New System.Windows.Forms.Label
        Me.Label118 = New System.Windows.Forms.Label
        Me.Label9 = New System.Windows.Forms.Label
        Me.Label7 = New System.Windows.Forms.Label
        Me.Label29 = New System.Windows.Forms.Label
        Me.Label8 = New System.Windows.Forms.Label
        Me.Panel26 = New System.Windows.Forms.Panel
        Me.ush_pb = New System.Windows.Forms.Button
        Me.ushad_1_pb = New System.Windows.Forms.Button
        Me.esh_pb = New System.Windows.Forms.Button
        Me.cshad_1_pb = New System.Windows.Forms.Button
        Me.ush_len = New System.Windows.Forms.TextBox
        Me.esh_len = New System.Windows.Forms.TextBox
        Me.ushad_1_len = New System.Windows.Forms.TextBox
        Me.cshad_1_len = New System.Windows.Forms.TextBox
        Me.Label93 = New System.Windows.Forms.Label
        Me.Label92 = New System.Windows.Forms.Label
        Me.Label108 = New System.Windows.Forms.Label
        Me.Label101 = New System.Windows.Forms.Label
        Me.Label103 = New System.Windows.Forms.Label
        Me.Panel24 = New System.Windows.Forms.Panel
        Me.group_text_pb = New System.Windows.Forms.Button
        Me.blh_pb = New System.Windows.Forms.Button
        Me.group_pb = New System.Windows.Forms.Button
        Me.blh_len = New System.Windows.Forms.TextBox
        Me.group_text_len = New System.Windows.Forms.TextBox
        Me.group_len = New System.Windows.Forms.TextBox
        Me.Label98 = New System.Windows.Forms.Label
        Me.Label109 = New System.Windows.Forms.Label
        Me.Label97 = New System.Windows.Forms.Label
        Me.Label44 = New System.Windows.Forms.Label
        Me.Panel23 = New System.Windows.Forms.Panel
        Me.pbut_c5 = New System.Windows.Forms.Button
        Me.pbut_c4 = New System.Windows.Forms.Button
        Me.pbut_c3 = New System.Windows.Forms.Button
        Me.pbut_c2 = New System.Windows.Forms.Button
        Me.pbut_c1 = New System.Windows.Forms.Button
        Me.Label96 = New System.Windows.Forms.Label
        Me.cl1_lab = New System.Windows.Forms.Label
        Me.cl5_lab = New System.Windows.Forms.Label
        Me.cb_len = New System.Windows.Forms.TextBox
        Me.ce_len = New System.Windows.Forms.TextBox
        Me.ca_len = New System.Windows.Forms.TextBox
        Me.cl2_lab = New System.Windows.Forms.Label
        Me.cc_len = New System.Windows.Forms.TextBox
        Me.cl3_lab = New System.Windows.Forms.Label
        Me.cd_len = New System.Windows.Forms.TextBox
        Me.cl4_lab = New System.Windows.Forms.Label
        Me.Panel22 = New System.Windows.Forms.Panel
        Me.spare_2_pb = New System.Windows.Forms.Button
        Me.spare_1_pb = New System.Windows.Forms.Button
        Me.key_pb = New System.Windows.Forms.Button
        Me.Label110 = New System.Windows.Forms.Label
        Me.Label45 = New System.Windows.Forms.Label
        Me.key_len = New System.Windows.Forms.TextBox
        Me.Label95 = New System.Windows.Forms.Label
        Me.spare_2_len = New System.Windows.Forms.TextBox
        Me.spare_1_len = New System.Windows.Forms.TextBox
        Me.Label65 = New System.Windows.Forms.Label
        Me.Label64 = New System.Windows.Forms.Label
        Me.Panel1 = New System.Windows.Forms.Panel
        Me.pd_merge_pb = New System.Windows.Forms.Button
        Me.tcp_rpa_1h_pb = New System.Windows.Forms.Button
        Me.pd2_pb = New System.Windows.Forms.Button
        Me.pdb2_pb = New System.Windows.Forms.Button
        Me.pd20_pb = New System.Windows.Forms.Button
        Me.pd1_pb = New System.Windows.Forms.Button
        Me.pdb2_len = New System.Windows.Forms.TextBox
        Me.Label149 = New System.Windows.Forms.Label
        Me.pd20_len = New System.Windows.Forms.TextBox
        Me.Label148 = New System.Windows.Forms.Label
        Me.pd_merge_len = New System.Windows.Forms.TextBox
        Me.tcp_rpa_1h_len = New System.Windows.Forms.TextBox
        Me.pd2_len = New System.Windows.Forms.TextBox
        Me.pd1_len = New System.Windows.Forms.TextBox
        Me.Label137 = New System.Windows.Forms.Label
        Me.Label94 = New System.Windows.Forms.Label
        Me.Label6 = New System.Windows.Forms.Label
        Me.Label89 = New System.Windows.Forms.Label
        Me.Label10 = New System.Windows.Forms.Label
        Me.Button6 = New System.Windows.Forms.Button
        Me.Button2 = New System.Windows.Forms.Button
        Me.TabPage9 = New System.Windows.Forms.TabPage
        Me.Panel36 = New System.Windows.Forms.Panel
        Me.Button18 = New System.Windows.Forms.Button
        Me.Label107 = New System.Windows.Forms.Label
        Me.Panel34 = New System.Windows.Forms.Panel
        Me.rb_10 = New System.Windows.Forms.RadioButton
        Me.rb_100 = New System.Windows.Forms.RadioButton
        Me.Button19 = New System.Windows.Forms.Button
        Me.Label5 = New System.Windows.Forms.Label
        Me.rb_1 = New System.Windows.Forms.RadioButton
        Me.rb_1000 = New System.Windows.Forms.RadioButton
        Me.astp = New System.Windows.Forms.CheckBox
        Me.agb = New System.Windows.Forms.Panel
        Me.Label106 = New System.Windows.Forms.Label
        Me.Label4 = New System.Windows.Forms.Label
        Me.Button20 = New System.Windows.Forms.Button
        Me.rb_mo = New System.Windows.Forms.RadioButton
        Me.rb_pa = New System.Windows.Forms.RadioButton
        Me.Panel35 = New System.Windows.Forms.Panel
        Me.Label105 = New System.Windows.Forms.Label
        Me.pxys_lb = New System.Windows.Forms.ListBox
        Me.pxya_but = New System.Windows.Forms.CheckBox
        Me.Button16 = New System.Windows.Forms.Button
        Me.pxys_but = New System.Windows.Forms.CheckBox
        Me.pay_tb = New System.Windows.Forms.TextBox
        Me.Label61 = New System.Windows.Forms.Label
        Me.pax_tb = New System.Windows.Forms.TextBox
        Me.Label60 = New System.Windows.Forms.Label
        Me.TabPage2 = New System.Windows.Forms.TabPage
        Me.GroupBox17 = New System.Windows.Forms.GroupBox
        Me.rr_pan = New System.Windows.Forms.Panel
        Me.Panel12 = New System.Windows.Forms.Panel
        Me.Label34 = New System.Windows.Forms.Label
        Me.c5rr_d = New System.Windows.Forms.RadioButton
        Me.c5rr_s = New System.Windows.Forms.RadioButton
        Me.Panel11 = New System.Windows.Forms.Panel
        Me.Label33 = New System.Windows.Forms.Label
        Me.c4rr_d = New System.Windows.Forms.RadioButton
        Me.c4rr_s = New System.Windows.Forms.RadioButton
        Me.Panel8 = New System.Windows.Forms.Panel
        Me.Label28 = New System.Windows.Forms.Label
        Me.c1rr_d = New System.Windows.Forms.RadioButton
        Me.c1rr_s = New System.Windows.Forms.RadioButton
        Me.Panel9 = New System.Windows.Forms.Panel
        Me.Label30 = New System.Windows.Forms.Label
        Me.c2rr_d = New System.Windows.Forms.RadioButton
        Me.c2rr_s = New System.Windows.Forms.RadioButton
        Me.Panel10 = New System.Windows.Forms.Panel
        Me.Label31 = New System.Windows.Forms.Label
        Me.c3rr_d = New System.Windows.Forms.RadioButton
        Me.c3rr_s = New System.Windows.Forms.RadioButton
        Me.Panel7 = New System.Windows.Forms.Panel
        Me.rr_3 = New System.Windows.Forms.RadioButton
        Me.rr_2 = New System.Windows.Forms.RadioButton
        Me.rr_1 = New System.Windows.Forms.RadioButton
        Me.Button28 = New System.Windows.Forms.Button
        Me.TabPage3 = New System.Windows.Forms.TabPage
        Me.Panel61 = New System.Windows.Forms.Panel
        Me.Label150 = New System.Windows.Forms.Label
        Me.ss_cat_a = New System.Windows.Forms.CheckBox
        Me.ss_cat_b = New System.Windows.Forms.CheckBox
        Me.ss_cat_c = New System.Windows.Forms.CheckBox
        Me.ss_cat_e = New System.Windows.Forms.CheckBox
        Me.ss_cat_d = New System.Windows.Forms.CheckBox
        Me.TabPage12 = New System.Windows.Forms.TabPage
        Me.Panel52 = New System.Windows.Forms.Panel
        Me.aas = New System.Windows.Forms.Label
        Me.azl = New System.Windows.Forms.Label
        Me.Button45 = New System.Windows.Forms.Button
        Me.Label140 = New System.Windows.Forms.Label
        Me.abar = New System.Windows.Forms.TrackBar
        Me.Label139 = New System.Windows.Forms.Label
        Me.zbar = New System.Windows.Forms.TrackBar
        Me.Label138 = New System.Windows.Forms.Label
        Me.Panel3 = New System.Windows.Forms.Panel
        Me.Button46 = New System.Windows.Forms.Button
        Me.mt_dxf = New System.Windows.Forms.CheckBox
        Me.zt_dxf = New System.Windows.Forms.CheckBox
        Me.Label135 = New System.Windows.Forms.Label
        Me.ToolTip1 = New System.Windows.Forms.ToolTip(Me.components)
        Me.Button5 = New System.Windows.Forms.Button
        Me.Button30 = New System.Windows.Forms.Button
        Me.Label80 = New System.Windows.Forms.Label
        Me.Label79 = New System.Windows.Forms.Label
        Me.Label56 = New System.Windows.Forms.Label
        Me.Label55 = New System.Windows.Forms.Label
        Me.Label54 = New System.Windows.Forms.Label
        Me.Label53 = New System.Windows.Forms.Label
        Me.Label52 = New System.Windows.Forms.Label
        Me.Label66 = New System.Windows.Forms.Label
        Me.Label67 = New System.Windows.Forms.Label
        Me.Label68 = New System.Windows.Forms.Label
        Me.Button29 = New System.Windows.Forms.Button
        Me.Button37 = New System.Windows.Forms.Button
        Me.Button38 = New System.Windows.Forms.Button
        Me.ofd2 = New System.Windows.Forms.OpenFileDialog
        Me.sfd2 = New System.Windows.Forms.SaveFileDialog
        Me.Label124 = New System.Windows.Forms.Label
        Me.Button9 = New System.Windows.Forms.Button
        Me.tc1.SuspendLayout()
        Me.TabPage1.SuspendLayout()
        CType(Me.sb, System.ComponentModel.ISupportInitialize).BeginInit()
        Me.tabby.SuspendLayout()
        Me.TabPage11.SuspendLayout()
        Me.waggy.SuspendLayout()
        Me.main_tb.SuspendLayout()
        Me.Panel16.SuspendLayout()
        Me.mult_tb.SuspendLayout()
        Me.Panel13.SuspendLayout()
        CType(Me.gsizer_txt, System.ComponentModel.ISupportInitialize).BeginInit()
        CType(Me.tree_blw, System.ComponentModel.ISupportInitialize).BeginInit()
        Me.size_tab.SuspendLayout()
        Me.Panel63.SuspendLayout()
        CType(Me.sizer_rr, System.ComponentModel.ISupportInitialize).BeginInit()
        Me.Panel54.SuspendLayout()
        CType(Me.sizer_slw, System.ComponentModel.ISupportInitialize).BeginInit()
        CType(Me.sizer_dub, System.ComponentModel.ISupportInitialize).BeginInit()
        CType(Me.sizer_squ, System.ComponentModel.ISupportInitialize).BeginInit()
        CType(Me.sizer_rect, System.ComponentModel.ISupportInitialize).BeginInit()
        CType(Me.sizer_tri, System.ComponentModel.ISupportInitialize).BeginInit()
        CType(Me.sizer_cat, System.ComponentModel.ISupportInitialize).BeginInit()
        Me.txt_tb.SuspendLayout()
        Me.Panel55.SuspendLayout()
        CType(Me.sizer_text, System.ComponentModel.ISupportInitialize).BeginInit()
        CType(Me.sizer_offset, System.ComponentModel.ISupportInitialize).BeginInit()
        Me.Panel49.SuspendLayout()
        Me.can_tb.SuspendLayout()
        Me.Panel18.SuspendLayout()
        CType(Me.dclw_val, System.ComponentModel.ISupportInitialize).BeginInit()
        CType(Me.udclw_val, System.ComponentModel.ISupportInitialize).BeginInit()
        Me.Panel17.SuspendLayout()
        Me.Panel2.SuspendLayout()
        Me.Panel6.SuspendLayout()
        Me.Panel5.SuspendLayout()
        Me.rpa_tb.SuspendLayout()
        Me.Panel56.SuspendLayout()
        CType(Me.dflw_val, System.ComponentModel.ISupportInitialize).BeginInit()
        Me.Panel53.SuspendLayout()
        Me.Panel15.SuspendLayout()
        CType(Me.nperim_box, System.ComponentModel.ISupportInitialize).BeginInit()
        Me.Panel14.SuspendLayout()
        CType(Me.nsides_box, System.ComponentModel.ISupportInitialize).BeginInit()
        Me.Panel43.SuspendLayout()
        Me.Panel51.SuspendLayout()
        CType(Me.freq_box, System.ComponentModel.ISupportInitialize).BeginInit()
        Me.shad_tb.SuspendLayout()
        Me.Panel44.SuspendLayout()
        CType(Me.udslw_val, System.ComponentModel.ISupportInitialize).BeginInit()
        CType(Me.dslw_val, System.ComponentModel.ISupportInitialize).BeginInit()
        Me.type_tab.SuspendLayout()
        Me.Panel48.SuspendLayout()
        Me.Panel45.SuspendLayout()
        CType(Me.stump_gth, System.ComponentModel.ISupportInitialize).BeginInit()
        CType(Me.stump_to, System.ComponentModel.ISupportInitialize).BeginInit()
        CType(Me.stump_th, System.ComponentModel.ISupportInitialize).BeginInit()
        Me.Panel47.SuspendLayout()
        CType(Me.stump_osz, System.ComponentModel.ISupportInitialize).BeginInit()
        Me.Panel46.SuspendLayout()
        CType(Me.stump_blw, System.ComponentModel.ISupportInitialize).BeginInit()
        Me.Panel37.SuspendLayout()
        Me.TabPage6.SuspendLayout()
        Me.Panel39.SuspendLayout()
        Me.TabPage8.SuspendLayout()
        Me.GroupBox14.SuspendLayout()
        Me.Panel50.SuspendLayout()
        Me.GroupBox16.SuspendLayout()
        Me.TabPage4.SuspendLayout()
        Me.Panel38.SuspendLayout()
        Me.Panel31.SuspendLayout()
        Me.Panel30.SuspendLayout()
        Me.Panel21.SuspendLayout()
        Me.Panel20.SuspendLayout()
        Me.Panel19.SuspendLayout()
        Me.Panel29.SuspendLayout()
        Me.Panel25.SuspendLayout()
        Me.Panel28.SuspendLayout()
        Me.Panel27.SuspendLayout()
        Me.Panel26.SuspendLayout()
        Me.Panel24.SuspendLayout()
        Me.Panel23.SuspendLayout()
        Me.Panel22.SuspendLayout()
        Me.Panel1.SuspendLayout()
        Me.TabPage9.SuspendLayout()
        Me.Panel36.SuspendLayout()
        Me.Panel34.SuspendLayout()
        Me.agb.SuspendLayout()
        Me.Panel35.SuspendLayout()
        Me.TabPage2.SuspendLayout()
        Me.GroupBox17.SuspendLayout()
        Me.rr_pan.SuspendLayout()
        Me.Panel12.SuspendLayout()
        Me.Panel11.SuspendLayout()
        Me.Panel8.SuspendLayout()
        Me.Panel9.SuspendLayout()
        Me.Panel10.SuspendLayout()
        Me.Panel7.SuspendLayout()
        Me.TabPage3.SuspendLayout()
        Me.Panel61.SuspendLayout()
        Me.TabPage12.SuspendLayout()
        Me.Panel52.SuspendLayout()
        CType(Me.abar, System.ComponentModel.ISupportInitialize).BeginInit()
        CType(Me.zbar, System.ComponentModel.ISupportInitialize).BeginInit()
        Me.Panel3.SuspendLayout()
        Me.SuspendLayout()
        '
        'asbut
        '
        Me.asbut.Location = New System.Drawing.Point(568, 485)
        Me.asbut.Name = "asbut"
        Me.asbut.Size = New System.Drawing.Size(152, 28)
        Me.asbut.TabIndex = 9
        Me.asbut.TabStop = False
        Me.asbut.Text = "Apply and Close"
        '
        'tc1
        '
        Me.tc1.Controls.Add(Me.TabPage1)
        Me.tc1.Controls.Add(Me.TabPage6)
        Me.tc1.Controls.Add(Me.TabPage8)
        Me.tc1.Controls.Add(Me.TabPage4)
        Me.tc1.Controls.Add(Me.TabPage9)
        Me.tc1.Controls.Add(Me.TabPage2)
        Me.tc1.Controls.Add(Me.TabPage3)
        Me.tc1.Controls.Add(Me.TabPage12)
        Me.tc1.Location = New System.Drawing.Point(0, 4)
        Me.tc1.Name = "tc1"
        Me.tc1.SelectedIndex = 0
        Me.tc1.Size = New System.Drawing.Size(727, 475)
        Me.tc1.TabIndex = 8
        '
        'TabPage1
        '
        Me.TabPage1.Controls.Add(Me.Label167)
        Me.TabPage1.Controls.Add(Me.ds1)
        Me.TabPage1.Controls.Add(Me.Button32)
        Me.TabPage1.Controls.Add(Me.gridd)
        Me.TabPage1.Controls.Add(Me.pitt)
        Me.TabPage1.Controls.Add(Me.sb)
        Me.TabPage1.Controls.Add(Me.tabby)
        Me.TabPage1.Location = New System.Drawing.Point(4, 22)
        Me.TabPage1.Name = "TabPage1"
        Me.TabPage1.Size = New System.Drawing.Size(719, 449)
        Me.TabPage1.TabIndex = 0
        Me.TabPage1.Text = "Graphics"
        Me.TabPage1.UseVisualStyleBackColor = True
        '
        'Label167
        '
        Me.Label167.AutoSize = True
        Me.Label167.BackColor = System.Drawing.Color.White
        Me.Label167.Location = New System.Drawing.Point(202, 410)
        Me.Label167.Name = "Label167"
        Me.Label167.Size = New System.Drawing.Size(97, 13)
        Me.Label167.TabIndex = 198
        Me.Label167.Text = "View Symbol Type:"
        '
        'ds1
        '
        Me.ds1.DropDownStyle = System.Windows.Forms.ComboBoxStyle.DropDownList
        Me.ds1.FormattingEnabled = True
        Me.ds1.Items.AddRange(New Object() {"Circle", "Filled Circle (BS5837)", "", "Triangle", "Filled Triangle", "", "Square", "Filled Square", "", "Rectangle", "Filled Rectangle", "", "Double Square", "Double Filled Square", "", "Double Rectangle", "Double Filled Rectangle"})
        Me.ds1.Location = New System.Drawing.Point(205, 424)
        Me.ds1.Name = "ds1"
        Me.ds1.Size = New System.Drawing.Size(154, 21)
        Me.ds1.TabIndex = 197
        '
        'Button32
        '
        Me.Button32.BackColor = System.Drawing.SystemColors.Info
        Me.Button32.Font = New System.Drawing.Font("Microsoft Sans Serif", 8.25!, System.Drawing.FontStyle.Regular, System.Drawing.GraphicsUnit.Point, CType(0, Byte))
        Me.Button32.Location = New System.Drawing.Point(149, 423)
        Me.Button32.Name = "Button32"
        Me.Button32.Size = New System.Drawing.Size(16, 20)
        Me.Button32.TabIndex = 48
        Me.Button32.TabStop = False
        Me.Button32.Text = "?"
        Me.Button32.UseVisualStyleBackColor = False
        '
        'gridd
        '
        Me.gridd.BackColor = System.Drawing.Color.White
        Me.gridd.Location = New System.Drawing.Point(8, 413)
        Me.gridd.Name = "gridd"
        Me.gridd.Size = New System.Drawing.Size(96, 16)
        Me.gridd.TabIndex = 36
        Me.gridd.Text = "Show 1m Grid"
        Me.gridd.UseVisualStyleBackColor = False
        '
        'pitt
        '
        Me.pitt.BackColor = System.Drawing.Color.White
        Me.pitt.Location = New System.Drawing.Point(8, 428)
        Me.pitt.Name = "pitt"
        Me.pitt.Size = New System.Drawing.Size(112, 16)
        Me.pitt.TabIndex = 35
        Me.pitt.Text = "Show RPA Points"
        Me.pitt.UseVisualStyleBackColor = False
        '
        'sb
        '
        Me.sb.BackColor = System.Drawing.Color.White
        Me.sb.BorderStyle = System.Windows.Forms.BorderStyle.Fixed3D
        Me.sb.Location = New System.Drawing.Point(3, 5)
        Me.sb.Name = "sb"
        Me.sb.Size = New System.Drawing.Size(353, 441)
        Me.sb.TabIndex = 1
        Me.sb.TabStop = False
        '
        'tabby
        '
        Me.tabby.Controls.Add(Me.TabPage11)
        Me.tabby.Controls.Add(Me.type_tab)
        Me.tabby.Dock = System.Windows.Forms.DockStyle.Right
        Me.tabby.Font = New System.Drawing.Font("Microsoft Sans Serif", 8.25!, System.Drawing.FontStyle.Regular, System.Drawing.GraphicsUnit.Point, CType(0, Byte))
        Me.tabby.Location = New System.Drawing.Point(358, 0)
        Me.tabby.Multiline = True
        Me.tabby.Name = "tabby"
        Me.tabby.SelectedIndex = 0
        Me.tabby.Size = New System.Drawing.Size(361, 449)
        Me.tabby.TabIndex = 50
        '
        'TabPage11
        '
        Me.TabPage11.Controls.Add(Me.waggy)
        Me.TabPage11.Location = New System.Drawing.Point(4, 22)
        Me.TabPage11.Name = "TabPage11"
        Me.TabPage11.Padding = New System.Windows.Forms.Padding(3)
        Me.TabPage11.Size = New System.Drawing.Size(353, 423)
        Me.TabPage11.TabIndex = 0
        Me.TabPage11.Text = "Tree/Group Settings"
        Me.TabPage11.UseVisualStyleBackColor = True
        '
        'waggy
        '
        Me.waggy.Appearance = System.Windows.Forms.TabAppearance.Buttons
        Me.waggy.Controls.Add(Me.main_tb)
        Me.waggy.Controls.Add(Me.mult_tb)
        Me.waggy.Controls.Add(Me.size_tab)
        Me.waggy.Controls.Add(Me.txt_tb)
        Me.waggy.Controls.Add(Me.can_tb)
        Me.waggy.Controls.Add(Me.rpa_tb)
        Me.waggy.Controls.Add(Me.shad_tb)
        Me.waggy.Cursor = System.Windows.Forms.Cursors.Hand
        Me.waggy.Dock = System.Windows.Forms.DockStyle.Fill
        Me.waggy.Font = New System.Drawing.Font("Microsoft Sans Serif", 8.25!, System.Drawing.FontStyle.Regular, System.Drawing.GraphicsUnit.Point, CType(0, Byte))
        Me.waggy.Location = New System.Drawing.Point(3, 3)
        Me.waggy.Multiline = True
        Me.waggy.Name = "waggy"
        Me.waggy.SelectedIndex = 0
        Me.waggy.Size = New System.Drawing.Size(347, 417)
        Me.waggy.TabIndex = 49
        '
        'main_tb
        '
        Me.main_tb.Controls.Add(Me.Panel16)
        Me.main_tb.Location = New System.Drawing.Point(4, 25)
        Me.main_tb.Name = "main_tb"
        Me.main_tb.Padding = New System.Windows.Forms.Padding(3)
        Me.main_tb.Size = New System.Drawing.Size(339, 388)
        Me.main_tb.TabIndex = 0
        Me.main_tb.Text = "Main"
        Me.main_tb.UseVisualStyleBackColor = True
        '
        'Panel16
        '
        Me.Panel16.BackColor = System.Drawing.Color.FromArgb(CType(CType(192, Byte), Integer), CType(CType(255, Byte), Integer), CType(CType(192, Byte), Integer))
        Me.Panel16.BorderStyle = System.Windows.Forms.BorderStyle.FixedSingle
        Me.Panel16.Controls.Add(Me.Button9)
        Me.Panel16.Controls.Add(Me.fsb_cbox)
        Me.Panel16.Controls.Add(Me.bl_cbox)
        Me.Panel16.Controls.Add(Me.Button8)
        Me.Panel16.Controls.Add(Me.dia_fcbox)
        Me.Panel16.Controls.Add(Me.tpws_cbox)
        Me.Panel16.Controls.Add(Me.t_cbox)
        Me.Panel16.Controls.Add(Me.tp20_cbox)
        Me.Panel16.Controls.Add(Me.rpa_type_lab)
        Me.Panel16.Controls.Add(Me.cat_cbox)
        Me.Panel16.Controls.Add(Me.rr_ushade)
        Me.Panel16.Controls.Add(Me.nsew_cbox)
        Me.Panel16.Controls.Add(Me.rr_shade)
        Me.Panel16.Controls.Add(Me.cano_cabox)
        Me.Panel16.Controls.Add(Me.rr_cbox)
        Me.Panel16.Controls.Add(Me.ocirc_cbox)
        Me.Panel16.Controls.Add(Me.canou_cabox)
        Me.Panel16.Controls.Add(Me.dia_cbox)
        Me.Panel16.Controls.Add(Me.hatch_cbox)
        Me.Panel16.Controls.Add(Me.tp_cbox)
        Me.Panel16.Controls.Add(Me.tp2_cbox)
        Me.Panel16.Location = New System.Drawing.Point(19, 3)
        Me.Panel16.Name = "Panel16"
        Me.Panel16.Size = New System.Drawing.Size(306, 385)
        Me.Panel16.TabIndex = 50
        '
        'fsb_cbox
        '
        Me.fsb_cbox.AutoSize = True
        Me.fsb_cbox.Location = New System.Drawing.Point(39, 215)
        Me.fsb_cbox.Name = "fsb_cbox"
        Me.fsb_cbox.Size = New System.Drawing.Size(158, 17)
        Me.fsb_cbox.TabIndex = 56
        Me.fsb_cbox.Text = "Plot First Significant Branch "
        Me.ToolTip1.SetToolTip(Me.fsb_cbox, "Show Fill Hatching for Canopy")
        '
        'bl_cbox
        '
        Me.bl_cbox.AutoSize = True
        Me.bl_cbox.Location = New System.Drawing.Point(39, 41)
        Me.bl_cbox.Name = "bl_cbox"
        Me.bl_cbox.Size = New System.Drawing.Size(160, 17)
        Me.bl_cbox.TabIndex = 55
        Me.bl_cbox.Text = "Plot Boundary Lines (if used)"
        Me.ToolTip1.SetToolTip(Me.bl_cbox, "Show a ring around the Category filled coloured circle")
        '
        'Button8
        '
        Me.Button8.BackColor = System.Drawing.SystemColors.Control
        Me.Button8.Location = New System.Drawing.Point(225, 359)
        Me.Button8.Name = "Button8"
        Me.Button8.Size = New System.Drawing.Size(76, 20)
        Me.Button8.TabIndex = 34
        Me.Button8.Text = "Set Defaults"
        Me.ToolTip1.SetToolTip(Me.Button8, "Set system startup values")
        Me.Button8.UseVisualStyleBackColor = False
        '
        'dia_fcbox
        '
        Me.dia_fcbox.AutoSize = True
        Me.dia_fcbox.Location = New System.Drawing.Point(39, 80)
        Me.dia_fcbox.Name = "dia_fcbox"
        Me.dia_fcbox.Size = New System.Drawing.Size(151, 17)
        Me.dia_fcbox.TabIndex = 54
        Me.dia_fcbox.Text = "Plot Diameter Circle (Filled)"
        Me.ToolTip1.SetToolTip(Me.dia_fcbox, "Shhow a ring to represent the diameter of the tree")
        '
        'tpws_cbox
        '
        Me.tpws_cbox.AutoSize = True
        Me.tpws_cbox.Location = New System.Drawing.Point(39, 260)
        Me.tpws_cbox.Name = "tpws_cbox"
        Me.tpws_cbox.Size = New System.Drawing.Size(134, 17)
        Me.tpws_cbox.TabIndex = 53
        Me.tpws_cbox.Text = "Plot RPA Base Circle 2"
        Me.ToolTip1.SetToolTip(Me.tpws_cbox, "Show the RPA radius as a circle")
        '
        't_cbox
        '
        Me.t_cbox.AutoSize = True
        Me.t_cbox.Location = New System.Drawing.Point(39, 126)
        Me.t_cbox.Name = "t_cbox"
        Me.t_cbox.Size = New System.Drawing.Size(68, 17)
        Me.t_cbox.TabIndex = 52
        Me.t_cbox.Text = "Plot Text"
        Me.ToolTip1.SetToolTip(Me.t_cbox, "Show Remove/Retain symbol")
        '
        'tp20_cbox
        '
        Me.tp20_cbox.AutoSize = True
        Me.tp20_cbox.Location = New System.Drawing.Point(39, 276)
        Me.tp20_cbox.Name = "tp20_cbox"
        Me.tp20_cbox.Size = New System.Drawing.Size(148, 17)
        Me.tp20_cbox.TabIndex = 51
        Me.tp20_cbox.Text = "Plot RPA 20% Base Circle"
        Me.ToolTip1.SetToolTip(Me.tp20_cbox, "Show the RPA radius as a circle")
        '
        'rpa_type_lab
        '
        Me.rpa_type_lab.AutoSize = True
        Me.rpa_type_lab.BackColor = System.Drawing.Color.FromArgb(CType(CType(192, Byte), Integer), CType(CType(255, Byte), Integer), CType(CType(192, Byte), Integer))
        Me.rpa_type_lab.ForeColor = System.Drawing.Color.Green
        Me.rpa_type_lab.Location = New System.Drawing.Point(143, 295)
        Me.rpa_type_lab.Name = "rpa_type_lab"
        Me.rpa_type_lab.Size = New System.Drawing.Size(51, 13)
        Me.rpa_type_lab.TabIndex = 50
        Me.rpa_type_lab.Text = "Label136"
        '
        'cat_cbox
        '
        Me.cat_cbox.AutoSize = True
        Me.cat_cbox.Location = New System.Drawing.Point(39, 9)
        Me.cat_cbox.Name = "cat_cbox"
        Me.cat_cbox.Size = New System.Drawing.Size(126, 17)
        Me.cat_cbox.TabIndex = 14
        Me.cat_cbox.Text = "Plot Category Symbol"
        Me.ToolTip1.SetToolTip(Me.cat_cbox, "Show a filled coloured category circle")
        '
        'rr_ushade
        '
        Me.rr_ushade.AutoSize = True
        Me.rr_ushade.Location = New System.Drawing.Point(39, 342)
        Me.rr_ushade.Name = "rr_ushade"
        Me.rr_ushade.Size = New System.Drawing.Size(164, 17)
        Me.rr_ushade.TabIndex = 49
        Me.rr_ushade.Text = "Plot Ultimate Shade Segment"
        Me.ToolTip1.SetToolTip(Me.rr_ushade, "Show Remove/Retain symbol")
        '
        'nsew_cbox
        '
        Me.nsew_cbox.AutoSize = True
        Me.nsew_cbox.Location = New System.Drawing.Point(39, 183)
        Me.nsew_cbox.Name = "nsew_cbox"
        Me.nsew_cbox.Size = New System.Drawing.Size(165, 17)
        Me.nsew_cbox.TabIndex = 12
        Me.nsew_cbox.Text = "Plot NSEW Canopy Axis lines"
        Me.ToolTip1.SetToolTip(Me.nsew_cbox, "Show NSEW canopy extent axis lines")
        '
        'rr_shade
        '
        Me.rr_shade.AutoSize = True
        Me.rr_shade.Location = New System.Drawing.Point(39, 325)
        Me.rr_shade.Name = "rr_shade"
        Me.rr_shade.Size = New System.Drawing.Size(162, 17)
        Me.rr_shade.TabIndex = 48
        Me.rr_shade.Text = "Plot Existing Shade Segment"
        Me.ToolTip1.SetToolTip(Me.rr_shade, "Show Remove/Retain symbol")
        '
        'cano_cabox
        '
        Me.cano_cabox.AutoSize = True
        Me.cano_cabox.Location = New System.Drawing.Point(39, 151)
        Me.cano_cabox.Name = "cano_cabox"
        Me.cano_cabox.Size = New System.Drawing.Size(145, 17)
        Me.cano_cabox.TabIndex = 10
        Me.cano_cabox.Text = "Plot Existing Canopy Line"
        Me.ToolTip1.SetToolTip(Me.cano_cabox, "Show Canopy Extent")
        '
        'rr_cbox
        '
        Me.rr_cbox.AutoSize = True
        Me.rr_cbox.Location = New System.Drawing.Point(39, 103)
        Me.rr_cbox.Name = "rr_cbox"
        Me.rr_cbox.Size = New System.Drawing.Size(105, 17)
        Me.rr_cbox.TabIndex = 35
        Me.rr_cbox.Text = "Plot R/R Symbol"
        Me.ToolTip1.SetToolTip(Me.rr_cbox, "Show Remove/Retain symbol")
        '
        'ocirc_cbox
        '
        Me.ocirc_cbox.AutoSize = True
        Me.ocirc_cbox.Location = New System.Drawing.Point(39, 25)
        Me.ocirc_cbox.Name = "ocirc_cbox"
        Me.ocirc_cbox.Size = New System.Drawing.Size(157, 17)
        Me.ocirc_cbox.TabIndex = 18
        Me.ocirc_cbox.Text = "Plot Symbol Outline (if used)"
        Me.ToolTip1.SetToolTip(Me.ocirc_cbox, "Show a ring around the Category filled coloured circle")
        '
        'canou_cabox
        '
        Me.canou_cabox.AutoSize = True
        Me.canou_cabox.Location = New System.Drawing.Point(39, 199)
        Me.canou_cabox.Name = "canou_cabox"
        Me.canou_cabox.Size = New System.Drawing.Size(147, 17)
        Me.canou_cabox.TabIndex = 13
        Me.canou_cabox.Text = "Plot Ultimate Canopy Line"
        Me.ToolTip1.SetToolTip(Me.canou_cabox, "Show Fill Hatching for Canopy")
        '
        'dia_cbox
        '
        Me.dia_cbox.AutoSize = True
        Me.dia_cbox.Location = New System.Drawing.Point(39, 64)
        Me.dia_cbox.Name = "dia_cbox"
        Me.dia_cbox.Size = New System.Drawing.Size(118, 17)
        Me.dia_cbox.TabIndex = 15
        Me.dia_cbox.Text = "Plot Diameter Circle"
        Me.ToolTip1.SetToolTip(Me.dia_cbox, "Shhow a ring to represent the diameter of the tree")
        '
        'hatch_cbox
        '
        Me.hatch_cbox.AutoSize = True
        Me.hatch_cbox.Location = New System.Drawing.Point(39, 167)
        Me.hatch_cbox.Name = "hatch_cbox"
        Me.hatch_cbox.Size = New System.Drawing.Size(154, 17)
        Me.hatch_cbox.TabIndex = 11
        Me.hatch_cbox.Text = "Plot Existing Canopy Hatch"
        Me.ToolTip1.SetToolTip(Me.hatch_cbox, "Show Fill Hatching for Canopy")
        '
        'tp_cbox
        '
        Me.tp_cbox.AutoSize = True
        Me.tp_cbox.Location = New System.Drawing.Point(39, 244)
        Me.tp_cbox.Name = "tp_cbox"
        Me.tp_cbox.Size = New System.Drawing.Size(134, 17)
        Me.tp_cbox.TabIndex = 16
        Me.tp_cbox.Text = "Plot RPA Base Circle 1"
        Me.ToolTip1.SetToolTip(Me.tp_cbox, "Show the RPA radius as a circle")
        '
        'tp2_cbox
        '
        Me.tp2_cbox.AutoSize = True
        Me.tp2_cbox.Location = New System.Drawing.Point(39, 293)
        Me.tp2_cbox.Name = "tp2_cbox"
        Me.tp2_cbox.Size = New System.Drawing.Size(108, 17)
        Me.tp2_cbox.TabIndex = 17
        Me.tp2_cbox.Text = "Plot RPA Polyline"
        Me.ToolTip1.SetToolTip(Me.tp2_cbox, "Show a square TPZ")
        '
        'mult_tb
        '
        Me.mult_tb.Controls.Add(Me.Panel13)
        Me.mult_tb.Location = New System.Drawing.Point(4, 25)
        Me.mult_tb.Name = "mult_tb"
        Me.mult_tb.Padding = New System.Windows.Forms.Padding(3)
        Me.mult_tb.Size = New System.Drawing.Size(339, 388)
        Me.mult_tb.TabIndex = 1
        Me.mult_tb.Text = "Boundary"
        Me.mult_tb.UseVisualStyleBackColor = True
        '
        'Panel13
        '
        Me.Panel13.BackColor = System.Drawing.Color.FromArgb(CType(CType(192, Byte), Integer), CType(CType(255, Byte), Integer), CType(CType(192, Byte), Integer))
        Me.Panel13.BorderStyle = System.Windows.Forms.BorderStyle.Fixed3D
        Me.Panel13.Controls.Add(Me.tb_fp)
        Me.Panel13.Controls.Add(Me.tgt_pos)
        Me.Panel13.Controls.Add(Me.Label88)
        Me.Panel13.Controls.Add(Me.gsizer_txt)
        Me.Panel13.Controls.Add(Me.tree_blw)
        Me.Panel13.Controls.Add(Me.tree_sblw)
        Me.Panel13.Location = New System.Drawing.Point(8, 46)
        Me.Panel13.Name = "Panel13"
        Me.Panel13.Size = New System.Drawing.Size(331, 227)
        Me.Panel13.TabIndex = 41
        '
        'tb_fp
        '
        Me.tb_fp.AutoSize = True
        Me.tb_fp.Location = New System.Drawing.Point(17, 25)
        Me.tb_fp.Name = "tb_fp"
        Me.tb_fp.Size = New System.Drawing.Size(227, 17)
        Me.tb_fp.TabIndex = 71
        Me.tb_fp.Text = "Plot Coloured Category Donut at First Point"
        Me.ToolTip1.SetToolTip(Me.tb_fp, "Show a square TPZ")
        '
        'tgt_pos
        '
        Me.tgt_pos.BackColor = System.Drawing.Color.FromArgb(CType(CType(255, Byte), Integer), CType(CType(255, Byte), Integer), CType(CType(192, Byte), Integer))
        Me.tgt_pos.FormattingEnabled = True
        Me.tgt_pos.Items.AddRange(New Object() {"Do Not Plot Boundary Line Text", "Plot at first X/Y Node", "Attempt to Centralise Text Within Boundary Line"})
        Me.tgt_pos.Location = New System.Drawing.Point(3, 159)
        Me.tgt_pos.Name = "tgt_pos"
        Me.tgt_pos.Size = New System.Drawing.Size(316, 43)
        Me.tgt_pos.TabIndex = 70
        '
        'Label88
        '
        Me.Label88.AutoSize = True
        Me.Label88.Location = New System.Drawing.Point(119, 92)
        Me.Label88.Name = "Label88"
        Me.Label88.Size = New System.Drawing.Size(136, 13)
        Me.Label88.TabIndex = 57
        Me.Label88.Text = "Boundary Line Text Height:"
        '
        'gsizer_txt
        '
        Me.gsizer_txt.Font = New System.Drawing.Font("Microsoft Sans Serif", 9.75!, System.Drawing.FontStyle.Regular, System.Drawing.GraphicsUnit.Point, CType(0, Byte))
        Me.gsizer_txt.Increment = New Decimal(New Integer() {100, 0, 0, 0})
        Me.gsizer_txt.Location = New System.Drawing.Point(262, 86)
        Me.gsizer_txt.Maximum = New Decimal(New Integer() {10000, 0, 0, 0})
        Me.gsizer_txt.Minimum = New Decimal(New Integer() {100, 0, 0, 0})
        Me.gsizer_txt.Name = "gsizer_txt"
        Me.gsizer_txt.Size = New System.Drawing.Size(52, 22)
        Me.gsizer_txt.TabIndex = 58
        Me.ToolTip1.SetToolTip(Me.gsizer_txt, "Adjusts the height of the text in mm")
        Me.gsizer_txt.Value = New Decimal(New Integer() {100, 0, 0, 0})
        '
        'tree_blw
        '
        Me.tree_blw.Font = New System.Drawing.Font("Microsoft Sans Serif", 9.75!, System.Drawing.FontStyle.Regular, System.Drawing.GraphicsUnit.Point, CType(0, Byte))
        Me.tree_blw.Increment = New Decimal(New Integer() {100, 0, 0, 0})
        Me.tree_blw.Location = New System.Drawing.Point(262, 59)
        Me.tree_blw.Maximum = New Decimal(New Integer() {900, 0, 0, 0})
        Me.tree_blw.Name = "tree_blw"
        Me.tree_blw.Size = New System.Drawing.Size(52, 22)
        Me.tree_blw.TabIndex = 56
        Me.ToolTip1.SetToolTip(Me.tree_blw, "Adjusts the size of the Fence outline")
        Me.tree_blw.Value = New Decimal(New Integer() {100, 0, 0, 0})
        '
        'tree_sblw
        '
        Me.tree_sblw.AutoSize = True
        Me.tree_sblw.Location = New System.Drawing.Point(17, 64)
        Me.tree_sblw.Name = "tree_sblw"
        Me.tree_sblw.Size = New System.Drawing.Size(225, 17)
        Me.tree_sblw.TabIndex = 55
        Me.tree_sblw.Text = "Use Group Boundary Polyline Width Value"
        Me.ToolTip1.SetToolTip(Me.tree_sblw, "Show a square TPZ")
        '
        'size_tab
        '
        Me.size_tab.Controls.Add(Me.Panel63)
        Me.size_tab.Controls.Add(Me.Panel54)
        Me.size_tab.Location = New System.Drawing.Point(4, 25)
        Me.size_tab.Name = "size_tab"
        Me.size_tab.Size = New System.Drawing.Size(339, 388)
        Me.size_tab.TabIndex = 2
        Me.size_tab.Text = "Size"
        Me.size_tab.UseVisualStyleBackColor = True
        '
        'Panel63
        '
        Me.Panel63.BackColor = System.Drawing.Color.FromArgb(CType(CType(255, Byte), Integer), CType(CType(255, Byte), Integer), CType(CType(192, Byte), Integer))
        Me.Panel63.BorderStyle = System.Windows.Forms.BorderStyle.FixedSingle
        Me.Panel63.Controls.Add(Me.Label24)
        Me.Panel63.Controls.Add(Me.sizer_rr)
        Me.Panel63.Location = New System.Drawing.Point(9, 269)
        Me.Panel63.Name = "Panel63"
        Me.Panel63.Size = New System.Drawing.Size(323, 40)
        Me.Panel63.TabIndex = 61
        '
        'Label24
        '
        Me.Label24.AutoSize = True
        Me.Label24.Location = New System.Drawing.Point(10, 12)
        Me.Label24.Name = "Label24"
        Me.Label24.Size = New System.Drawing.Size(146, 13)
        Me.Label24.TabIndex = 53
        Me.Label24.Text = "Remove/Retain Symbol Size:"
        InitializeComponentPart2()
        InitializeComponentPart3()
        InitializeComponentPart4()
        InitializeComponentPart5()
        InitializeComponentPart6()
    End Sub

End Class
