' Writes program settings to the shared writer sw as line-based text, one tag line followed by one
' value line per setting. The Byte selector picks one group: 0 writes the "#"-tagged drawing,
' layer, colour and symbol settings, 1 writes the "?"-tagged user, check-limit, column and path
' settings, and 3 writes the "$"-tagged project details. Before that choice the sub always copies
' fourteen Form1 check boxes into the anal_ fields. The Boolean flag can put a "VAR_STACK" header
' line first. The caller must have sw open and is left to flush and close it.
Partial Module res_mod

    ''' <summary>
    ''' wogg is tested against 0, 1 and 3 in three separate If blocks, and at most one can match, so
    ''' each call writes at most one group. To write more than one group, call the sub again on the
    ''' same open writer with another selector value.
    ''' </summary>
    Friend Sub save_varks(ByVal wogg As Byte, ByVal wimp As Boolean)

        ' These copies run on every call, whatever the selector, so even a call that writes only
        ' project details refreshes the anal_ fields from Form1. Only the selector-1 group writes
        ' them out. Form1 is used through its default instance, so that form's check boxes must
        ' exist when this runs.
        anal_ec = Form1.ana_ec.Checked
        anal_uc = Form1.ana_uc.Checked
        anal_xyp = Form1.ana_xyp.Checked
        anal_diah = Form1.ana_diah.Checked
        anal_diah2 = Form1.ana_diah2.Checked
        anal_diac = Form1.ana_diac.Checked
        anal_diac2 = Form1.ana_diac2.Checked
        anal_diaa = Form1.ana_diaa.Checked
        anal_diaa2 = Form1.ana_diaa2.Checked
        anal_hgta = Form1.ana_hgta.Checked
        anal_hgtc = Form1.ana_hgtc.Checked
        anal_lec = Form1.ana_lec.Checked
        anal_diak = Form1.ana_diak.Checked
        anal_d = Form1.ana_d.Checked
        ' The header is written before any tag, so when wimp is True it is the first line this
        ' call adds. It carries no "#", "?" or "$" sign, unlike every tag below.
        If wimp = True Then
            sw.WriteLine("VAR_STACK")
        End If


        ' botty is the one Short counter shared by every loop below. In the selector-1 group it is
        ' also the value written for ?pref_keyf, so its value after the last loop matters there.
        Dim botty As Short
        If wogg = 0 Then

            ' Each setting is exactly two lines, the tag and then its value. A value must stay on
            ' one line, or every later tag/value pair in the file shifts by one line. The title
            ' tags are numbered 1 to 5 while the array is indexed 0 to 4, so #pref_ddmt_1 carries
            ' pref_ddm_tit(0).
            sw.WriteLine("#pref_ddmt_1")
            sw.WriteLine(pref_ddm_tit(0))
            sw.WriteLine("#pref_ddmt_2")
            sw.WriteLine(pref_ddm_tit(1))
            sw.WriteLine("#pref_ddmt_3")
            sw.WriteLine(pref_ddm_tit(2))
            sw.WriteLine("#pref_ddmt_4")
            sw.WriteLine(pref_ddm_tit(3))
            sw.WriteLine("#pref_ddmt_5")
            sw.WriteLine(pref_ddm_tit(4))

            ' Each of the five lists writes its tag once per entry, with no index in the tag. A
            ' count of 3 gives three #pref_ddm_1 lines, each followed by one entry, in index order
            ' 0, 1, 2, so the entries can only be told apart by their order. A count of 0 writes
            ' nothing for that list. The first list reads pref_ddm_1a, while the others read
            ' pref_ddm_2 to pref_ddm_5.
            If pref_ddm1_count <> 0 Then
                For botty = 0 To pref_ddm1_count - 1
                    sw.WriteLine("#pref_ddm_1")
                    sw.WriteLine(pref_ddm_1a(botty))
                Next
            End If

            If pref_ddm2_count <> 0 Then
                For botty = 0 To pref_ddm2_count - 1
                    sw.WriteLine("#pref_ddm_2")
                    sw.WriteLine(pref_ddm_2(botty))
                Next
            End If

            If pref_ddm3_count <> 0 Then
                For botty = 0 To pref_ddm3_count - 1
                    sw.WriteLine("#pref_ddm_3")
                    sw.WriteLine(pref_ddm_3(botty))
                Next
            End If

            If pref_ddm4_count <> 0 Then
                For botty = 0 To pref_ddm4_count - 1
                    sw.WriteLine("#pref_ddm_4")
                    sw.WriteLine(pref_ddm_4(botty))
                Next
            End If

            If pref_ddm5_count <> 0 Then
                For botty = 0 To pref_ddm5_count - 1
                    sw.WriteLine("#pref_ddm_5")
                    sw.WriteLine(pref_ddm_5(botty))
                Next
            End If

            ' Only column 0 of rows 0 to 9 of text_plat_order is written. Any other column of that
            ' array is not saved by this sub.
            sw.WriteLine("#text_plat_order[0]")
            sw.WriteLine(text_plat_order(0, 0))
            sw.WriteLine("#text_plat_order[1]")
            sw.WriteLine(text_plat_order(1, 0))
            sw.WriteLine("#text_plat_order[2]")
            sw.WriteLine(text_plat_order(2, 0))
            sw.WriteLine("#text_plat_order[3]")
            sw.WriteLine(text_plat_order(3, 0))
            sw.WriteLine("#text_plat_order[4]")
            sw.WriteLine(text_plat_order(4, 0))
            sw.WriteLine("#text_plat_order[5]")
            sw.WriteLine(text_plat_order(5, 0))
            sw.WriteLine("#text_plat_order[6]")
            sw.WriteLine(text_plat_order(6, 0))
            sw.WriteLine("#text_plat_order[7]")
            sw.WriteLine(text_plat_order(7, 0))
            sw.WriteLine("#text_plat_order[8]")
            sw.WriteLine(text_plat_order(8, 0))
            sw.WriteLine("#text_plat_order[9]")
            sw.WriteLine(text_plat_order(9, 0))

            sw.WriteLine("#show_nsew")
            sw.WriteLine(pref_nsew)
            sw.WriteLine("#show_fsb")
            sw.WriteLine(pref_fsb)

            ' Tag text and variable name often differ, as with #pref_text_headings holding
            ' pref_text_headingz or #pref_cat holding pref_cati. The tag string is the key in the
            ' file, so renaming a variable leaves the file format alone, while editing a tag
            ' string changes it.
            sw.WriteLine("#pref_text_headings")
            sw.WriteLine(pref_text_headingz)
            sw.WriteLine("#pref_text_cfl")
            sw.WriteLine(pref_text_cfla)
            sw.WriteLine("#pref_text_su")
            sw.WriteLine(pref_text_su)


            sw.WriteLine("#pref_shade")
            sw.WriteLine(pref_shad)
            sw.WriteLine("#pref_ushade")
            sw.WriteLine(pref_ushade)

            sw.WriteLine("#pref_pd1")
            sw.WriteLine(pref_pd1a)
            sw.WriteLine("#pref_pd20")
            sw.WriteLine(pref_pd20)

            sw.WriteLine("#pref_pdws")
            sw.WriteLine(pref_pdws)
            sw.WriteLine("#pref_texta")
            sw.WriteLine(pref_text)

            sw.WriteLine("#rpa_ws_type")
            sw.WriteLine(rpa_ws_type)

            sw.WriteLine("#pref_pd2")
            sw.WriteLine(pref_pd2)


            sw.WriteLine("#pref_canopy")
            sw.WriteLine(pref_canopy)
            sw.WriteLine("#pref_canopyu")
            sw.WriteLine(pref_canopyu)

            sw.WriteLine("#pref_ring")
            sw.WriteLine(pref_ring)
            sw.WriteLine("#pref_cat")
            sw.WriteLine(pref_cati)

            sw.WriteLine("#plot_angle_flag")
            sw.WriteLine(plot_angle_flaga)


            sw.WriteLine("#overwrite_mod_flag")
            sw.WriteLine(overwrite_mod_flag)

            sw.WriteLine("#plot_adjust_flag")
            sw.WriteLine(plot_adjust_flag)

            sw.WriteLine("#pref_hatch")
            sw.WriteLine(pref_hatch)
            sw.WriteLine("#pref_dia")
            sw.WriteLine(pref_diam)

            sw.WriteLine("#pref_bl")
            sw.WriteLine(pref_bl)
            sw.WriteLine("#pref_fdia")
            sw.WriteLine(pref_fdiam)

            ' These three values are slot 0 of arrays that the loop at the end of this group
            ' writes again under indexed tags. Slot 0 of each therefore appears twice in the file,
            ' under different tags, with the same value.
            sw.WriteLine("#pref_tsize")
            sw.WriteLine(pref_stxt_height(0))
            sw.WriteLine("#pref_osize")
            sw.WriteLine(pref_txt_offset(0))
            sw.WriteLine("#pref_csize")
            sw.WriteLine(pref_sym_outersize(0))

            sw.WriteLine("#pref_tri_size")
            sw.WriteLine(pref_sym_tri_outersize)
            sw.WriteLine("#pref_rect_size")
            sw.WriteLine(pref_sym_rect_outersize)
            sw.WriteLine("#pref_squ_size")
            sw.WriteLine(pref_sym_squ_outersize)
            sw.WriteLine("#pref_dub_size")
            sw.WriteLine(pref_sym_dub_outersize)

            sw.WriteLine("#pref_slw_size")
            sw.WriteLine(pref_sym_linesize)
            sw.WriteLine("#pref_sym_switch")
            sw.WriteLine(pref_sym_line_switch)

            sw.WriteLine("#show_grid")
            sw.WriteLine(show_grid)

            sw.WriteLine("#plot_unit")
            sw.WriteLine(plot_unit)

            sw.WriteLine("#auto_match_dxf")
            sw.WriteLine(match_mopp)
            sw.WriteLine("#auto_zoom_dxf")
            sw.WriteLine(tag_zoom_flag)


            sw.WriteLine("#xy_echk")
            sw.WriteLine(xy_echk)
            sw.WriteLine("#auto_inc_next_tree")
            sw.WriteLine(auto_inc_next_tree)

            sw.WriteLine("#auto_insert_layer")
            sw.WriteLine(auto_insert_layer)
            sw.WriteLine("#auto_insert_tstyle")
            sw.WriteLine(auto_insert_tstyle)

            sw.WriteLine("#plot_to_tstyle")
            sw.WriteLine(plot_to_tstyle)
            sw.WriteLine("#text_style_name")
            sw.WriteLine(text_style_name)

            sw.WriteLine("#plot_can_method")
            sw.WriteLine(plot_can_method)
            sw.WriteLine("#plot_angler")
            sw.WriteLine(plot_angler)

            sw.WriteLine("#plot_read_xy")
            sw.WriteLine(plot_read_xy)
            sw.WriteLine("#plot_write_xy")
            sw.WriteLine(plot_write_xy)

            sw.WriteLine("#plot_tpz2_type")
            sw.WriteLine(plot_tpz2_typa)
            sw.WriteLine("#plot_tpz22_point")
            sw.WriteLine(plot_tpz222_point)
            sw.WriteLine("#plot_tpz22m_point")
            sw.WriteLine(plot_tpz2m_point)

            sw.WriteLine("#pref_add_mult_cls")
            sw.WriteLine(pref_add_mult_cls)
            sw.WriteLine("#pref_add_mult_clz_num")
            sw.WriteLine(pref_add_mult_clz_num)

            sw.WriteLine("#autolayinstall")
            sw.WriteLine(autolayinstall)
            sw.WriteLine("#autolayinstall_user")
            sw.WriteLine(autolayinstall_user)

            sw.WriteLine("#plot_tpz2_method")
            sw.WriteLine(plot_tpz2_meth)

            sw.WriteLine("#zoom_rate")
            sw.WriteLine(zrataa)
            sw.WriteLine("#anim_rate")
            sw.WriteLine(arate)

            sw.WriteLine("#plot_tpz2_points")
            sw.WriteLine(plot_tpz2_point)
            sw.WriteLine("#plot_can_points")
            sw.WriteLine(plot_can_points)


            sw.WriteLine("#plot_x_adj")
            sw.WriteLine(plot_x_adja)
            sw.WriteLine("#plot_y_adj")
            sw.WriteLine(plot_y_adj)

            sw.WriteLine("#plot_can_entity")
            sw.WriteLine(plot_can_entity)
            sw.WriteLine("#plot_can_line")
            sw.WriteLine(plot_can_line)

            sw.WriteLine("#warn_wwxy")
            sw.WriteLine(warn_wwxy)
            sw.WriteLine("#warn_rrxy")
            sw.WriteLine(warn_rrxy)

            sw.WriteLine("#dsp_ult_h")
            sw.WriteLine(dsp_ult_h)

            ' This block writes layer names; the colour block further down writes the matching
            ' colours. Here #co_layer holds cou_layer, #nsew_layer holds nsewa_layer and
            ' #pd2_layer holds pd22_layer. Match this writer to file contents by the tag strings,
            ' not the variable names.
            sw.WriteLine("#co_layer")
            sw.WriteLine(cou_layer)
            sw.WriteLine("#ac_layer")
            sw.WriteLine(ac_layer)
            sw.WriteLine("#bc_layer")
            sw.WriteLine(bc_layer)
            sw.WriteLine("#cc_layer")
            sw.WriteLine(cc_layer)
            sw.WriteLine("#dc_layer")
            sw.WriteLine(dc_layer)
            sw.WriteLine("#ec_layer")
            sw.WriteLine(ec_layer)
            sw.WriteLine("#can_layer")
            sw.WriteLine(can_layer)
            sw.WriteLine("#cah_layer")
            sw.WriteLine(cah_layer)
            sw.WriteLine("#cau_layer")
            sw.WriteLine(cau_layer)
            sw.WriteLine("#nsew_layer")
            sw.WriteLine(nsewa_layer)
            sw.WriteLine("#fsb_layer")
            sw.WriteLine(fsb_layer)
            sw.WriteLine("#t_layer")
            sw.WriteLine(t_layer)
            sw.WriteLine("#pd1_layer")
            sw.WriteLine(pd1x_layer)
            sw.WriteLine("#pd20_layer")
            sw.WriteLine(pd20_layer)
            sw.WriteLine("#pdb2_layer")
            sw.WriteLine(pdb2_layer)
            sw.WriteLine("#pd2_layer")
            sw.WriteLine(pd22_layer)
            sw.WriteLine("#pdm_layer")
            sw.WriteLine(pdm_layer)
            sw.WriteLine("#group_layer")
            sw.WriteLine(group_layer)
            sw.WriteLine("#key_layer")
            sw.WriteLine(key_layer)
            sw.WriteLine("#sss_layer")
            sw.WriteLine(sss_layer)
            sw.WriteLine("#uss_layer")
            sw.WriteLine(uss_layer)
            sw.WriteLine("#ssh_layer")
            sw.WriteLine(ssha_layer)
            sw.WriteLine("#uc_tcp_layer")
            sw.WriteLine(uc_tcp_layer)
            sw.WriteLine("#ussh_layer")
            sw.WriteLine(ussh_layer)
            sw.WriteLine("#cauh_layer")
            sw.WriteLine(cauh_layer)
            sw.WriteLine("#grouph_layer")
            sw.WriteLine(grouph_layer)
            ' #s1_layer and #s2_layer are written here and again after the width settings, from
            ' the same variables. The file holds each of these tags twice with matching values.
            sw.WriteLine("#s1_layer")
            sw.WriteLine(s1_layer)
            sw.WriteLine("#s2_layer")
            sw.WriteLine(s2_layer)
            sw.WriteLine("#dia_layer")
            sw.WriteLine(dia_layer)
            sw.WriteLine("#tcp_rpa_1h_layer")
            sw.WriteLine(tcp_rpa_1h_layer)
            sw.WriteLine("#group_text_layer")
            sw.WriteLine(group_text_layer)

            sw.WriteLine("#sp1_layer")
            sw.WriteLine(sp1_layer)
            sw.WriteLine("#sp22_layer")
            sw.WriteLine(sp22_layer)

            sw.WriteLine("#Stump_layer")
            sw.WriteLine(Stump_layer)

            sw.WriteLine("#Missing_layer")
            sw.WriteLine(Missing_layer)

            sw.WriteLine("#Reference_layer")
            sw.WriteLine(Reference_layer)

            sw.WriteLine("#Shrub_layer")
            sw.WriteLine(Shrub_layer)
            sw.WriteLine("#Woodland_layer")
            sw.WriteLine(Woodland_layer)
            sw.WriteLine("#Small_Tree_layer")
            sw.WriteLine(Small_Tree_layer)
            sw.WriteLine("#Hedgerow_layer")
            sw.WriteLine(Hedgerow_layer)

            ' The colour tags are not always the layer tags plus "_col". There is #ss_layer_col
            ' beside #sss_layer, #sp2_layer_col beside #sp22_layer, and #canh_layer_col beside
            ' #cah_layer. The two blocks also list their entries in different orders,
            ' #key_layer_col coming first here.
            sw.WriteLine("#key_layer_col")
            sw.WriteLine(key_layer_col)
            sw.WriteLine("#co_layer_col")
            sw.WriteLine(co_layer_col)
            sw.WriteLine("#ac_layer_col")
            sw.WriteLine(ac_layer_col)
            sw.WriteLine("#bc_layer_col")
            sw.WriteLine(bc_layer_col)
            sw.WriteLine("#cc_layer_col")
            sw.WriteLine(cc_layer_col)
            sw.WriteLine("#dc_layer_col")
            sw.WriteLine(dc_layer_col)
            sw.WriteLine("#ec_layer_col")
            sw.WriteLine(ec_layer_col)
            sw.WriteLine("#can_layer_col")
            sw.WriteLine(can_layer_col)

            sw.WriteLine("#canh_layer_col")
            sw.WriteLine(canh_layer_col)
            sw.WriteLine("#canu_layer_col")
            sw.WriteLine(canux_layer_col)

            sw.WriteLine("#nsew_layer_col")
            sw.WriteLine(nsewa_layer_col)
            sw.WriteLine("#fsb_layer_col")
            sw.WriteLine(fsb_layer_col)

            sw.WriteLine("#t_layer_col")
            sw.WriteLine(t_layer_col)
            sw.WriteLine("#pd1_layer_col")
            sw.WriteLine(pd1x_layer_col)
            sw.WriteLine("#pd20_layer_col")
            sw.WriteLine(pd20_layer_col)
            sw.WriteLine("#pdb2_layer_col")
            sw.WriteLine(pdb2_layer_col)

            sw.WriteLine("#pd2_layer_col")
            sw.WriteLine(pd22_layer_col)
            sw.WriteLine("#pdm_layer_col")
            sw.WriteLine(pdm_layer_col)

            sw.WriteLine("#canuxh_layer_col")
            sw.WriteLine(canuxh_layer_col)
            sw.WriteLine("#ss_layer_col")
            sw.WriteLine(ss_layer_col)

            sw.WriteLine("#uss_layer_col")
            sw.WriteLine(uss_layer_col)
            sw.WriteLine("#ussh_layer_col")
            sw.WriteLine(ussh_layer_col)
            sw.WriteLine("#ssh_layer_col")
            sw.WriteLine(ssha_layer_col)

            sw.WriteLine("#uc_tcp_layer_col")
            sw.WriteLine(uc_tcp_layer_col)
            ' s11_layer_col is written here under #s11_layer_col and again after the width
            ' settings under #s1_layer_col. The same value is stored under two different tags.
            sw.WriteLine("#s11_layer_col")
            sw.WriteLine(s11_layer_col)

            sw.WriteLine("#s2_layer_col")
            sw.WriteLine(s2_layer_col)
            sw.WriteLine("#dia_layer_col")
            sw.WriteLine(dia_layer_col)

            sw.WriteLine("#tcp_rpa_1h_layer_col")
            sw.WriteLine(tcp_rpa_1h_layer_col)
            sw.WriteLine("#grouph_layer_col")
            sw.WriteLine(grouph_layer_col)
            sw.WriteLine("#group_text_layer_col")
            sw.WriteLine(group_text_layer_col)
            sw.WriteLine("#group_layer_col")
            sw.WriteLine(group_layer_col)

            sw.WriteLine("#sp1_layer_col")
            sw.WriteLine(sp1_layer_col)
            sw.WriteLine("#sp2_layer_col")
            sw.WriteLine(sp2_layer_col)

            sw.WriteLine("#Stump_layer_col")
            sw.WriteLine(Stump_layer_col)

            sw.WriteLine("#Missing_layer_col")
            sw.WriteLine(Missing_layer_col)

            sw.WriteLine("#Reference_layer_col")
            sw.WriteLine(Reference_layer_col)


            sw.WriteLine("#Shrub_layer_col")
            sw.WriteLine(Shrub_layer_col)
            sw.WriteLine("#Woodland_layer_col")
            sw.WriteLine(Woodland_layer_col)
            sw.WriteLine("#Small_Tree_layer_col")
            sw.WriteLine(Small_Tree_layer_col)
            sw.WriteLine("#Hedgerow_layer_col")
            sw.WriteLine(Hedgerow_layer_col)

            sw.WriteLine("#set_bl_lay")
            sw.WriteLine(set_bl_lay)
            sw.WriteLine("#set_cic_lay")
            sw.WriteLine(set_cic_lay)
            sw.WriteLine("#set_ae_lay")
            sw.WriteLine(set_ae_lay)
            sw.WriteLine("#set_ax_lay")
            sw.WriteLine(set_ax_lay)
            sw.WriteLine("#set_aec_lay")
            sw.WriteLine(set_aec_lay)
            sw.WriteLine("#set_txt_lay")
            sw.WriteLine(set_txt_lay)
            sw.WriteLine("#set_dc_lay")
            sw.WriteLine(set_dc_lay)

            ' The fourteen #cpta tags run in numeric order. #cpta_9 is the only one read from a
            ' differently named variable, cpta_9a.
            sw.WriteLine("#cpta_1")
            sw.WriteLine(cpta_1)
            sw.WriteLine("#cpta_2")
            sw.WriteLine(cpta_2)
            sw.WriteLine("#cpta_3")
            sw.WriteLine(cpta_3)
            sw.WriteLine("#cpta_4")
            sw.WriteLine(cpta_4)
            sw.WriteLine("#cpta_5")
            sw.WriteLine(cpta_5)
            sw.WriteLine("#cpta_6")
            sw.WriteLine(cpta_6)
            sw.WriteLine("#cpta_7")
            sw.WriteLine(cpta_7)
            sw.WriteLine("#cpta_8")
            sw.WriteLine(cpta_8)
            sw.WriteLine("#cpta_9")
            sw.WriteLine(cpta_9a)
            sw.WriteLine("#cpta_10")
            sw.WriteLine(cpta_10)
            sw.WriteLine("#cpta_11")
            sw.WriteLine(cpta_11)
            sw.WriteLine("#cpta_12")
            sw.WriteLine(cpta_12)
            sw.WriteLine("#cpta_13")
            sw.WriteLine(cpta_13)
            sw.WriteLine("#cpta_14")
            sw.WriteLine(cpta_14)

            ' Five-slot arrays are written slot by slot, 0 to 4, with the 0-based index in
            ' brackets in the tag. For example, #cat_ss_flag[2] carries cat_ss_flag(2). The three
            ' arrays follow one another, each complete before the next starts.
            sw.WriteLine("#cat_ss_flag[0]")
            sw.WriteLine(cat_ss_flag(0))
            sw.WriteLine("#cat_ss_flag[1]")
            sw.WriteLine(cat_ss_flag(1))
            sw.WriteLine("#cat_ss_flag[2]")
            sw.WriteLine(cat_ss_flag(2))
            sw.WriteLine("#cat_ss_flag[3]")
            sw.WriteLine(cat_ss_flag(3))
            sw.WriteLine("#cat_ss_flag[4]")
            sw.WriteLine(cat_ss_flag(4))
            sw.WriteLine("#cat_uc_flag[0]")
            sw.WriteLine(cat_uc_flag(0))
            sw.WriteLine("#cat_uc_flag[1]")
            sw.WriteLine(cat_uc_flag(1))
            sw.WriteLine("#cat_uc_flag[2]")
            sw.WriteLine(cat_uc_flag(2))
            sw.WriteLine("#cat_uc_flag[3]")
            sw.WriteLine(cat_uc_flag(3))
            sw.WriteLine("#cat_uc_flag[4]")
            sw.WriteLine(cat_uc_flag(4))
            sw.WriteLine("#cat_merge[0]")
            sw.WriteLine(cat_merge(0))
            sw.WriteLine("#cat_merge[1]")
            sw.WriteLine(cat_merge(1))
            sw.WriteLine("#cat_merge[2]")
            sw.WriteLine(cat_merge(2))
            sw.WriteLine("#cat_merge[3]")
            sw.WriteLine(cat_merge(3))
            sw.WriteLine("#cat_merge[4]")
            sw.WriteLine(cat_merge(4))
            sw.WriteLine("#cat_merger")
            sw.WriteLine(cat_mergar)
            sw.WriteLine("#cat_merger2")
            sw.WriteLine(cat_merger2)

            ' The line-width values are written as five tags in a row. The five width tags after
            ' them mostly follow the same order, except that #pref_c_width holds pref_c_widtt.
            sw.WriteLine("#pref_dflw")
            sw.WriteLine(pref_dflw)
            sw.WriteLine("#pref_dclw")
            sw.WriteLine(pref_dclw)
            sw.WriteLine("#pref_dslw")
            sw.WriteLine(pref_dslw)
            sw.WriteLine("#pref_udslw")
            sw.WriteLine(pref_udslw)
            sw.WriteLine("#pref_udclw")
            sw.WriteLine(pref_udclw)

            sw.WriteLine("#pref_f_width")
            sw.WriteLine(pref_f_width)
            sw.WriteLine("#pref_c_width")
            sw.WriteLine(pref_c_widtt)
            sw.WriteLine("#pref_s_width")
            sw.WriteLine(pref_s_width)
            sw.WriteLine("#pref_us_width")
            sw.WriteLine(pref_us_width)
            sw.WriteLine("#pref_uc_width")
            sw.WriteLine(pref_uc_width)

            sw.WriteLine("#s1_layer")
            sw.WriteLine(s1_layer)
            sw.WriteLine("#s2_layer")
            sw.WriteLine(s2_layer)
            sw.WriteLine("#s1_layer_col")
            sw.WriteLine(s11_layer_col)
            sw.WriteLine("#s2_layer_col")
            sw.WriteLine(s2_layer_col)

            sw.WriteLine("#pref_rrr")
            sw.WriteLine(pref_rrr)
            sw.WriteLine("#cat_rr_flag[0]")
            sw.WriteLine(cat_rr_flag(0))
            sw.WriteLine("#cat_rr_flag[1]")
            sw.WriteLine(cat_rr_flag(1))
            sw.WriteLine("#cat_rr_flag[2]")
            sw.WriteLine(cat_rr_flag(2))
            sw.WriteLine("#cat_rr_flag[3]")
            sw.WriteLine(cat_rr_flag(3))
            sw.WriteLine("#cat_rr_flag[4]")
            sw.WriteLine(cat_rr_flag(4))

            sw.WriteLine("#pref_rsize")
            sw.WriteLine(pref_rsize)
            sw.WriteLine("#plot_rr_method")
            sw.WriteLine(plot_rr_method)

            sw.WriteLine("#pref_xy_scale")
            sw.WriteLine(plot_adjust_sc_flag)
            sw.WriteLine("#pref_xy_scale_d")
            sw.WriteLine(plot_adjust_sc_data)


            ' #pref_type carries slot 0 of pref_dsptextwithtaga. The loop below writes that slot
            ' again as #pref_dsptextwithtag[0].
            sw.WriteLine("#pref_type")
            sw.WriteLine(pref_dsptextwithtaga(0))

            ' Slots 0 to 9 of ten parallel arrays are written interleaved by slot: all ten tags
            ' for slot 0, then all ten for slot 1, 100 pairs in all. The index is joined into the
            ' tag, so botty = 3 gives #pref_stxt_height[3] followed by pref_stxt_height(3). Each
            ' array needs at least ten slots, or the loop throws partway through, after the
            ' earlier pairs have already gone to sw.
            For botty = 0 To 9

                sw.WriteLine("#pref_stxt_height[" & botty & "]")
                sw.WriteLine(pref_stxt_height(botty))
                sw.WriteLine("#pref_mtxt_height[" & botty & "]")
                sw.WriteLine(pref_mtxt_height(botty))
                sw.WriteLine("#pref_txt_offset[" & botty & "]")
                sw.WriteLine(pref_txt_offset(botty))
                ' The tag text ends in outersiz, one letter shorter than the variable name. The
                ' file uses this exact spelling.
                sw.WriteLine("#pref_sym_outersiz[" & botty & "]")
                sw.WriteLine(pref_sym_outersize(botty))
                sw.WriteLine("#pref_boundry_wid[" & botty & "]")
                sw.WriteLine(pref_boundry_wid(botty))

                sw.WriteLine("#pref_dsptextwithtag[" & botty & "]")
                sw.WriteLine(pref_dsptextwithtaga(botty))
                sw.WriteLine("#pref_sym_type[" & botty & "]")
                sw.WriteLine(pref_sym_typa(botty))
                sw.WriteLine("#pref_text_type[" & botty & "]")
                sw.WriteLine(pref_text_type(botty))
                sw.WriteLine("#pref_btext_type[" & botty & "]")
                sw.WriteLine(pref_btext_type(botty))
                sw.WriteLine("#pref_use_gpoly[" & botty & "]")
                sw.WriteLine(pref_use_gpoly(botty))

            Next botty

        End If

        ' Selector 1 writes the per-user group, with every tag starting with "?". The anal_ flags
        ' written below are the values just copied from Form1 at the top of the sub, not earlier
        ' values.
        If wogg = 1 Then

            sw.WriteLine("?acuha_pref")
            sw.WriteLine(acuha)

            ' Slots 0 to 6 of file_loga go out under tags numbered 1 to 7, so ?file_log_1 carries
            ' file_loga(0).
            sw.WriteLine("?file_log_1")
            sw.WriteLine(file_loga(0))
            sw.WriteLine("?file_log_2")
            sw.WriteLine(file_loga(1))
            sw.WriteLine("?file_log_3")
            sw.WriteLine(file_loga(2))
            sw.WriteLine("?file_log_4")
            sw.WriteLine(file_loga(3))
            sw.WriteLine("?file_log_5")
            sw.WriteLine(file_loga(4))
            sw.WriteLine("?file_log_6")
            sw.WriteLine(file_loga(5))
            sw.WriteLine("?file_log_7")
            sw.WriteLine(file_loga(6))

            sw.WriteLine("?donage_pref")
            sw.WriteLine(ralvenex_pref)

            sw.WriteLine("?main_scrn_font")
            sw.WriteLine(pref_scrn_font)

            sw.WriteLine("?pref_smd")
            sw.WriteLine(pref_smd)

            sw.WriteLine("?show_uhwh_pref")
            sw.WriteLine(show_uhwh_pref)
            sw.WriteLine("?show_uhcs_pref")
            sw.WriteLine(show_uhcs_pref)

            sw.WriteLine("?acuc_pref")
            sw.WriteLine(acuca)

            sw.WriteLine("?tag_is_a_number")
            sw.WriteLine(tag_is_a_numba)

            sw.WriteLine("?pref_psett")
            sw.WriteLine(pref_psett)

            ' Each check range is written as two adjacent pairs, low first and then high, for five
            ' ranges. The three single-value checks follow.
            sw.WriteLine("?pref_hgt_echk_low")
            sw.WriteLine(pref_hgt_echk_low)
            sw.WriteLine("?pref_hgt_echk_high")
            sw.WriteLine(pref_hgt_echk_high)
            sw.WriteLine("?pref_lwhgt_echk_low")
            sw.WriteLine(pref_lwhgt_echk_low)
            sw.WriteLine("?pref_lwhgt_echk_high")
            sw.WriteLine(pref_lwhgt_echk_high)
            sw.WriteLine("?pref_diam_echk_low")
            sw.WriteLine(pref_diam_echk_low)
            sw.WriteLine("?pref_diam_echk_high")
            sw.WriteLine(pref_diam_echk_high)
            sw.WriteLine("?pref_canopy_echk_low")
            sw.WriteLine(pref_canopy_echk_low)
            sw.WriteLine("?pref_canopy_echk_high")
            sw.WriteLine(pref_canopy_echk_high)
            sw.WriteLine("?pref_rpr_echk_low")
            sw.WriteLine(pref_rpr_echk_low)
            sw.WriteLine("?pref_rpr_echk_high")
            sw.WriteLine(pref_rpr_echk_high)

            sw.WriteLine("?pref_age_echk")
            sw.WriteLine(pref_age_echk)
            sw.WriteLine("?pref_le_echka")
            sw.WriteLine(pref_le_echka)
            sw.WriteLine("?pref_pc_echk")
            sw.WriteLine(pref_pc_echka)

            ' These tag numbers run 1 to 5 while the array index runs 0 to 4. The bracketed
            ' cat_tnames and cat_names tags that follow use the 0-based index instead, so
            ' ?pref_cat_sym1 and ?cat_tnames[0] both refer to slot 0.
            sw.WriteLine("?pref_cat_sym1")
            sw.WriteLine(pref_cat_symb(0))
            sw.WriteLine("?pref_cat_sym2")
            sw.WriteLine(pref_cat_symb(1))
            sw.WriteLine("?pref_cat_sym3")
            sw.WriteLine(pref_cat_symb(2))
            sw.WriteLine("?pref_cat_sym4")
            sw.WriteLine(pref_cat_symb(3))
            sw.WriteLine("?pref_cat_sym5")
            sw.WriteLine(pref_cat_symb(4))

            sw.WriteLine("?cat_tnames[0]")
            sw.WriteLine(cat_tnamesa(0))
            sw.WriteLine("?cat_tnames[1]")
            sw.WriteLine(cat_tnamesa(1))
            sw.WriteLine("?cat_tnames[2]")
            sw.WriteLine(cat_tnamesa(2))
            sw.WriteLine("?cat_tnames[3]")
            sw.WriteLine(cat_tnamesa(3))
            sw.WriteLine("?cat_tnames[4]")
            sw.WriteLine(cat_tnamesa(4))

            sw.WriteLine("?cat_names[0]")
            sw.WriteLine(cat_nameza(0))
            sw.WriteLine("?cat_names[1]")
            sw.WriteLine(cat_nameza(1))
            sw.WriteLine("?cat_names[2]")
            sw.WriteLine(cat_nameza(2))
            sw.WriteLine("?cat_names[3]")
            sw.WriteLine(cat_nameza(3))
            sw.WriteLine("?cat_names[4]")
            sw.WriteLine(cat_nameza(4))

            sw.WriteLine("?anal_ec")
            sw.WriteLine(anal_ec)
            sw.WriteLine("?anal_xyp")
            sw.WriteLine(anal_xyp)
            ' ?anal_uc_val is written here and again among the _val entries below, from the same
            ' variable, so both copies agree.
            sw.WriteLine("?anal_uc_val")
            sw.WriteLine(anal_uc_val)

            sw.WriteLine("?anal_uc")
            sw.WriteLine(anal_uc)
            sw.WriteLine("?anal_diah")
            sw.WriteLine(anal_diah)
            sw.WriteLine("?anal_diah2")
            sw.WriteLine(anal_diah2)
            sw.WriteLine("?anal_diac")
            sw.WriteLine(anal_diac)
            sw.WriteLine("?anal_diac2")
            sw.WriteLine(anal_diac2)
            sw.WriteLine("?anal_diaa")
            sw.WriteLine(anal_diaa)
            sw.WriteLine("?anal_diaa2")
            sw.WriteLine(anal_diaa2)
            sw.WriteLine("?anal_hgta")
            sw.WriteLine(anal_hgta)
            sw.WriteLine("?anal_hgtc")
            sw.WriteLine(anal_hgtc)
            sw.WriteLine("?anal_lec")
            sw.WriteLine(anal_lec)
            sw.WriteLine("?anal_diak")
            sw.WriteLine(anal_diak)
            sw.WriteLine("?anal_d")
            sw.WriteLine(anal_d)

            ' Thirteen slots, 0 to 12, of edit_scr_order are written under tags spelled
            ' edit_scrn_order.
            sw.WriteLine("?edit_scrn_order[0]")
            sw.WriteLine(edit_scr_order(0))
            sw.WriteLine("?edit_scrn_order[1]")
            sw.WriteLine(edit_scr_order(1))
            sw.WriteLine("?edit_scrn_order[2]")
            sw.WriteLine(edit_scr_order(2))
            sw.WriteLine("?edit_scrn_order[3]")
            sw.WriteLine(edit_scr_order(3))
            sw.WriteLine("?edit_scrn_order[4]")
            sw.WriteLine(edit_scr_order(4))
            sw.WriteLine("?edit_scrn_order[5]")
            sw.WriteLine(edit_scr_order(5))
            sw.WriteLine("?edit_scrn_order[6]")
            sw.WriteLine(edit_scr_order(6))
            sw.WriteLine("?edit_scrn_order[7]")
            sw.WriteLine(edit_scr_order(7))
            sw.WriteLine("?edit_scrn_order[8]")
            sw.WriteLine(edit_scr_order(8))
            sw.WriteLine("?edit_scrn_order[9]")
            sw.WriteLine(edit_scr_order(9))
            sw.WriteLine("?edit_scrn_order[10]")
            sw.WriteLine(edit_scr_order(10))
            sw.WriteLine("?edit_scrn_order[11]")
            sw.WriteLine(edit_scr_order(11))
            sw.WriteLine("?edit_scrn_order[12]")
            sw.WriteLine(edit_scr_order(12))

            sw.WriteLine("?anal_ec_val")
            sw.WriteLine(anal_ec_val)
            sw.WriteLine("?anal_xyp_val")
            sw.WriteLine(anal_xyp_val)
            sw.WriteLine("?anal_uc_val")
            sw.WriteLine(anal_uc_val)
            sw.WriteLine("?anal_dh_val1")
            sw.WriteLine(anal_dh_val1)
            sw.WriteLine("?anal_dh_val2")
            sw.WriteLine(anal_dh_val2)
            sw.WriteLine("?anal_dh_val3")
            sw.WriteLine(anal_dh_val3)
            sw.WriteLine("?anal_dh_val4")
            sw.WriteLine(anal_dh_val4)
            sw.WriteLine("?anal_dc_val1")
            sw.WriteLine(anal_dc_val1)
            sw.WriteLine("?anal_dc_val2")
            sw.WriteLine(anal_dc_val2)
            sw.WriteLine("?anal_dc_val3")
            sw.WriteLine(anal_dc_val3)
            sw.WriteLine("?anal_dc_val4")
            sw.WriteLine(anal_dc_val4)
            sw.WriteLine("?anal_da_val1")
            sw.WriteLine(anal_da_val1)
            sw.WriteLine("?anal_da_val2")
            sw.WriteLine(anal_da_val2)
            sw.WriteLine("?anal_ha_val1")
            sw.WriteLine(anal_ha_val1)
            sw.WriteLine("?anal_hc_val1")
            sw.WriteLine(anal_hc_val1)
            sw.WriteLine("?anal_hc_val2")
            sw.WriteLine(anal_hc_val2)
            sw.WriteLine("?anal_dk_val1")
            sw.WriteLine(anal_dk_val1)
            sw.WriteLine("?anal_d_val1")
            sw.WriteLine(anal_d_val1)

            ' ?update_stat is the last fixed-position tag before the variable-length part. The
            ' size of that part depends on total_export and column_total, so tags after it do not
            ' sit at fixed line numbers.
            sw.WriteLine("?update_stat")
            sw.WriteLine(update_stat)

            ' Each of five rows is written in full before the next starts. A row gives its
            ' save_fieldz entries, then its 23 elb_eek entries (0 to 22), then one fsc_it value
            ' and one pref_elb value, which is total_export + 25 pairs. With total_export = 10
            ' that is 35 pairs per row and 175 in all. With total_export = 0 the save_fields part
            ' is skipped and each row still writes 25 pairs.
            Dim count3 As Short

            For count3 = 0 To 4

                For botty = 0 To total_export - 1

                    ' The tag carries both indices, row first. For example, count3 = 2 and botty =
                    ' 5 give ?save_fields[2,5] followed by save_fieldz(2, 5).
                    sw.WriteLine("?save_fields[" & count3 & "," & botty & "]")
                    sw.WriteLine(save_fieldz(count3, botty))

                Next botty

                For botty = 0 To 22

                    ' The tag word is elb_ic while the array is elb_eek. The bracketed indices are
                    ' the array indices.
                    sw.WriteLine("?elb_ic[" & count3 & "," & botty & "]")
                    sw.WriteLine(elb_eek(count3, botty))

                Next botty

                sw.WriteLine("?fsc_it[" & count3 & "]")
                sw.WriteLine(fsc_it(count3))

                sw.WriteLine("?pref_elb[" & count3 & "]")
                sw.WriteLine(pref_elb(count3))

            Next count3

            ' All forty sizes, 0 to 39, are written regardless of column_total. The loop after
            ' this one writes exactly column_total prefs, and none when column_total is 0.
            For botty = 0 To 39

                sw.WriteLine("?ds_columns_sizes_pref[" & botty & "]")
                sw.WriteLine(ds_columns_sizes_pref(botty))

            Next botty

            ' When this loop ends, botty holds column_total, because a VB For counter finishes one
            ' step past its limit. With column_total = 0 the counter is set to 0 and the body
            ' never runs, which again leaves column_total. The ?pref_keyf value below depends on
            ' this.
            For botty = 0 To column_total - 1

                sw.WriteLine("?ds_columnz_prefs[" & botty & "]")
                sw.WriteLine(ds_columnz_prefs(botty))

            Next botty

            sw.WriteLine("?targ_face")
            sw.WriteLine(targ_face)

            sw.WriteLine("?inter_face")
            sw.WriteLine(inter_faca)

            sw.WriteLine("?user_load_path")
            sw.WriteLine(user_load_path)
            sw.WriteLine("?user_save_path")
            sw.WriteLine(user_save_path)

            sw.WriteLine("?pbx")
            sw.WriteLine(pbx)
            sw.WriteLine("?pby")
            sw.WriteLine(pby)

            ' The 5 by 10 grid is written row by row, all ten columns of row 0 first, giving 50
            ' pairs. Each tag names the row and then the column, so ?acad_path_array[3,7] carries
            ' acad_path_array(3, 7).
            sw.WriteLine("?acad_path_array[0,0]")
            sw.WriteLine(acad_path_array(0, 0))
            sw.WriteLine("?acad_path_array[0,1]")
            sw.WriteLine(acad_path_array(0, 1))
            sw.WriteLine("?acad_path_array[0,2]")
            sw.WriteLine(acad_path_array(0, 2))
            sw.WriteLine("?acad_path_array[0,3]")
            sw.WriteLine(acad_path_array(0, 3))
            sw.WriteLine("?acad_path_array[0,4]")
            sw.WriteLine(acad_path_array(0, 4))
            sw.WriteLine("?acad_path_array[0,5]")
            sw.WriteLine(acad_path_array(0, 5))
            sw.WriteLine("?acad_path_array[0,6]")
            sw.WriteLine(acad_path_array(0, 6))
            sw.WriteLine("?acad_path_array[0,7]")
            sw.WriteLine(acad_path_array(0, 7))
            sw.WriteLine("?acad_path_array[0,8]")
            sw.WriteLine(acad_path_array(0, 8))
            sw.WriteLine("?acad_path_array[0,9]")
            sw.WriteLine(acad_path_array(0, 9))
            sw.WriteLine("?acad_path_array[1,0]")
            sw.WriteLine(acad_path_array(1, 0))
            sw.WriteLine("?acad_path_array[1,1]")
            sw.WriteLine(acad_path_array(1, 1))
            sw.WriteLine("?acad_path_array[1,2]")
            sw.WriteLine(acad_path_array(1, 2))
            sw.WriteLine("?acad_path_array[1,3]")
            sw.WriteLine(acad_path_array(1, 3))
            sw.WriteLine("?acad_path_array[1,4]")
            sw.WriteLine(acad_path_array(1, 4))
            sw.WriteLine("?acad_path_array[1,5]")
            sw.WriteLine(acad_path_array(1, 5))
            sw.WriteLine("?acad_path_array[1,6]")
            sw.WriteLine(acad_path_array(1, 6))
            sw.WriteLine("?acad_path_array[1,7]")
            sw.WriteLine(acad_path_array(1, 7))
            sw.WriteLine("?acad_path_array[1,8]")
            sw.WriteLine(acad_path_array(1, 8))
            sw.WriteLine("?acad_path_array[1,9]")
            sw.WriteLine(acad_path_array(1, 9))
            sw.WriteLine("?acad_path_array[2,0]")
            sw.WriteLine(acad_path_array(2, 0))
            sw.WriteLine("?acad_path_array[2,1]")
            sw.WriteLine(acad_path_array(2, 1))
            sw.WriteLine("?acad_path_array[2,2]")
            sw.WriteLine(acad_path_array(2, 2))
            sw.WriteLine("?acad_path_array[2,3]")
            sw.WriteLine(acad_path_array(2, 3))
            sw.WriteLine("?acad_path_array[2,4]")
            sw.WriteLine(acad_path_array(2, 4))
            sw.WriteLine("?acad_path_array[2,5]")
            sw.WriteLine(acad_path_array(2, 5))
            sw.WriteLine("?acad_path_array[2,6]")
            sw.WriteLine(acad_path_array(2, 6))
            sw.WriteLine("?acad_path_array[2,7]")
            sw.WriteLine(acad_path_array(2, 7))
            sw.WriteLine("?acad_path_array[2,8]")
            sw.WriteLine(acad_path_array(2, 8))
            sw.WriteLine("?acad_path_array[2,9]")
            sw.WriteLine(acad_path_array(2, 9))
            sw.WriteLine("?acad_path_array[3,0]")
            sw.WriteLine(acad_path_array(3, 0))
            sw.WriteLine("?acad_path_array[3,1]")
            sw.WriteLine(acad_path_array(3, 1))
            sw.WriteLine("?acad_path_array[3,2]")
            sw.WriteLine(acad_path_array(3, 2))
            sw.WriteLine("?acad_path_array[3,3]")
            sw.WriteLine(acad_path_array(3, 3))
            sw.WriteLine("?acad_path_array[3,4]")
            sw.WriteLine(acad_path_array(3, 4))
            sw.WriteLine("?acad_path_array[3,5]")
            sw.WriteLine(acad_path_array(3, 5))
            sw.WriteLine("?acad_path_array[3,6]")
            sw.WriteLine(acad_path_array(3, 6))
            sw.WriteLine("?acad_path_array[3,7]")
            sw.WriteLine(acad_path_array(3, 7))
            sw.WriteLine("?acad_path_array[3,8]")
            sw.WriteLine(acad_path_array(3, 8))
            sw.WriteLine("?acad_path_array[3,9]")
            sw.WriteLine(acad_path_array(3, 9))
            sw.WriteLine("?acad_path_array[4,0]")
            sw.WriteLine(acad_path_array(4, 0))
            sw.WriteLine("?acad_path_array[4,1]")
            sw.WriteLine(acad_path_array(4, 1))
            sw.WriteLine("?acad_path_array[4,2]")
            sw.WriteLine(acad_path_array(4, 2))
            sw.WriteLine("?acad_path_array[4,3]")
            sw.WriteLine(acad_path_array(4, 3))
            sw.WriteLine("?acad_path_array[4,4]")
            sw.WriteLine(acad_path_array(4, 4))
            sw.WriteLine("?acad_path_array[4,5]")
            sw.WriteLine(acad_path_array(4, 5))
            sw.WriteLine("?acad_path_array[4,6]")
            sw.WriteLine(acad_path_array(4, 6))
            sw.WriteLine("?acad_path_array[4,7]")
            sw.WriteLine(acad_path_array(4, 7))
            sw.WriteLine("?acad_path_array[4,8]")
            sw.WriteLine(acad_path_array(4, 8))
            sw.WriteLine("?acad_path_array[4,9]")
            sw.WriteLine(acad_path_array(4, 9))

            sw.WriteLine("?acad_current")
            sw.WriteLine(acad_current)
            sw.WriteLine("?acad_total")
            sw.WriteLine(acad_total)

            sw.WriteLine("?pref_user_fa1")
            sw.WriteLine(pref_user_fa1)
            sw.WriteLine("?pref_user_fa2")
            sw.WriteLine(pref_user_fa2)
            sw.WriteLine("?pref_user_fa3")
            sw.WriteLine(pref_user_fa3)

            ' These tests are separate Ifs, not an ElseIf chain, so when several boxes are checked
            ' the last one tested wins. With kf_cl and kf_al both checked, 3 is written. When none
            ' is checked, nothing here sets botty, and ?pref_keyf receives column_total, the value
            ' left by the column loop above.
            If Form1.kf_alc.CheckState = CheckState.Checked Then botty = 0
            If Form1.kf_cl.CheckState = CheckState.Checked Then botty = 1
            If Form1.kf_lc.CheckState = CheckState.Checked Then botty = 2
            If Form1.kf_al.CheckState = CheckState.Checked Then botty = 3

            ' ?pref_keyf is 0 to 3 when one of the four boxes is checked, taken in the order
            ' kf_alc, kf_cl, kf_lc, kf_al.
            sw.WriteLine("?pref_keyf")
            sw.WriteLine(botty)
            sw.WriteLine("?load_un")
            sw.WriteLine(load_usn)
            sw.WriteLine("?auto_calc_pd")
            sw.WriteLine(auto_calc_pdd)

            sw.WriteLine("?rpa_ws_val")
            sw.WriteLine(rpa_ws_val)

            ' The tag digits are the two array indices in order, so ?rpa_boxes_10 carries
            ' rpa_boxes(1, 0). The pairs go out as (0,0), (1,0), (0,1), (1,1), (0,2), (1,2), with
            ' the first index changing fastest.
            sw.WriteLine("?rpa_boxes_00")
            sw.WriteLine(rpa_boxes(0, 0))
            sw.WriteLine("?rpa_boxes_10")
            sw.WriteLine(rpa_boxes(1, 0))
            sw.WriteLine("?rpa_boxes_01")
            sw.WriteLine(rpa_boxes(0, 1))
            sw.WriteLine("?rpa_boxes_11")
            sw.WriteLine(rpa_boxes(1, 1))
            sw.WriteLine("?rpa_boxes_02")
            sw.WriteLine(rpa_boxes(0, 2))
            sw.WriteLine("?rpa_boxes_12")
            sw.WriteLine(rpa_boxes(1, 2))


            ' These five flags use the same 0-based bracketed tag layout as the cat_ arrays in the
            ' selector-0 group, but with the "?" prefix.
            sw.WriteLine("?cat_rp_flag[0]")
            sw.WriteLine(cat_rp_flag(0))
            sw.WriteLine("?cat_rp_flag[1]")
            sw.WriteLine(cat_rp_flag(1))
            sw.WriteLine("?cat_rp_flag[2]")
            sw.WriteLine(cat_rp_flag(2))
            sw.WriteLine("?cat_rp_flag[3]")
            sw.WriteLine(cat_rp_flag(3))
            sw.WriteLine("?cat_rp_flag[4]")
            sw.WriteLine(cat_rp_flag(4))

        End If

        ' Selector 3 writes the project group, with tags starting with "$". There is no branch for
        ' 2 or for values above 3. Such a call still copies the Form1 check boxes and may write
        ' the header, but it writes no group.
        If wogg = 3 Then

            ' Date, site, job and surveyor values are written as stored. Each must be a single
            ' line to keep the tag/value pairing.
            sw.WriteLine("$proj_date")
            sw.WriteLine(proj_date)
            sw.WriteLine("$proj_site")
            sw.WriteLine(proj_site)
            sw.WriteLine("$proj_job")
            sw.WriteLine(proj_job)
            sw.WriteLine("$proj_surv")
            sw.WriteLine(proj_surv)
            sw.WriteLine("$proj_notes")
            ' The notes are written as returned by jimmy(proj_notez), not as stored. Whatever
            ' jimmy returns must also fit on one line, or the pairing of any later reader of this
            ' file shifts.
            sw.WriteLine(jimmy(proj_notez))

        End If

    End Sub

End Module
