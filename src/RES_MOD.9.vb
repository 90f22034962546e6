' Applies one stored setting to shared program state. set_vark takes a key string and the
' setting's value as text, finds the branch whose literal key matches exactly, converts the text
' to the target's type and assigns it, then returns 0. Indexed keys that are not listed one by one
' are tried afterwards by loops that build strings such as "?save_fields[1,4]" and compare them in
' turn. Five list keys append to growable arrays that have their own counters. The two Boolean
' parameters decide whether those list keys are handled at all and whether every other key is
' accepted without being applied. A return of -1 means no key matched and nothing changed.
Imports System.Math
Imports Microsoft.VisualBasic.FileIO.FileSystem
Imports System.Threading.Thread
Imports System.Drawing.Printing
Imports System.Reflection
Imports nornelio.cc_mod
Imports nornelio.datamanage_mod
Partial Module res_mod
    ''' <summary>
    ''' cod must match a key character for character, with the same prefix symbol and bracket text.
    ''' The comparison uses VB's string "=", so case handling follows the project's Option Compare
    ''' setting. cot is converted only inside the matching branch. CBool accepts "True", "False" or
    ''' numeric text, where zero gives False. CByte, CShort, CSng and CDbl parse under the current
    ''' culture, and the integer ones round halves to even, so CShort("2.5") gives 2. Nothing is
    ''' caught here: CByte("300") or CShort("abc") raises an exception to the caller, and the target
    ''' keeps its old value.
    ''' </summary>
    Friend Function set_vark(ByVal cod As String, ByVal cot As String, ByVal oride As Boolean, ByVal no_ddm As Boolean) As Short

        ' When no_ddm is True this whole block is bypassed. The ten list keys then match nothing
        ' later on and the call returns -1. oride is also ignored in that case, so every other key
        ' is applied normally.
        If no_ddm = False Then

            ' The five title keys overwrite slots 0–4 of pref_ddm_tit, with the key's suffix
            ' shifted down by one. A repeated key replaces the earlier title rather than adding
            ' one, so pref_ddm_tit needs at least five elements.
            If cod = "#pref_ddmt_1" Then
                pref_ddm_tit(0) = cot : Return 0
            ElseIf cod = "#pref_ddmt_2" Then
                pref_ddm_tit(1) = cot : Return 0
            ElseIf cod = "#pref_ddmt_3" Then
                pref_ddm_tit(2) = cot : Return 0
            ElseIf cod = "#pref_ddmt_4" Then
                pref_ddm_tit(3) = cot : Return 0
            ElseIf cod = "#pref_ddmt_5" Then
                pref_ddm_tit(4) = cot : Return 0

            ElseIf cod = "#pref_ddm_1" Then
                ' The array grows by ReDim Preserve before the write, so index pref_ddm1_count is
                ' always in range. Example: with an upper bound of 5 and a count of 5, the array
                ' becomes 0–10, "cot" goes to index 5 and the count becomes 6. The next four
                ' appends fit without growing, and the array grows again when the count reaches
                ' 10. The array must already exist, because GetUpperBound is called on it.
                If pref_ddm_1a.GetUpperBound(0) <= pref_ddm1_count Then ReDim Preserve pref_ddm_1a(pref_ddm1_count + 5)
                pref_ddm_1a(pref_ddm1_count) = cot
                ' Each "#pref_ddm_1" call adds one entry. This function does not reset
                ' pref_ddm1_count, so loading the same keys twice appends a second copy after the
                ' first.
                pref_ddm1_count = pref_ddm1_count + 1S : Return 0
            ElseIf cod = "#pref_ddm_2" Then
                ' Lists 2–5 follow the same grow-then-append pattern as list 1, each with its own
                ' array and its own Short counter. Changing one list's counter does not affect the
                ' others.
                If pref_ddm_2.GetUpperBound(0) <= pref_ddm2_count Then ReDim Preserve pref_ddm_2(pref_ddm2_count + 5)
                pref_ddm_2(pref_ddm2_count) = cot
                pref_ddm2_count = pref_ddm2_count + 1S : Return 0
            ElseIf cod = "#pref_ddm_3" Then
                If pref_ddm_3.GetUpperBound(0) <= pref_ddm3_count Then ReDim Preserve pref_ddm_3(pref_ddm3_count + 5)
                pref_ddm_3(pref_ddm3_count) = cot
                pref_ddm3_count = pref_ddm3_count + 1S : Return 0
            ElseIf cod = "#pref_ddm_4" Then
                If pref_ddm_4.GetUpperBound(0) <= pref_ddm4_count Then ReDim Preserve pref_ddm_4(pref_ddm4_count + 5)
                pref_ddm_4(pref_ddm4_count) = cot
                pref_ddm4_count = pref_ddm4_count + 1S : Return 0
            ElseIf cod = "#pref_ddm_5" Then
                If pref_ddm_5.GetUpperBound(0) <= pref_ddm5_count Then ReDim Preserve pref_ddm_5(pref_ddm5_count + 5)
                pref_ddm_5(pref_ddm5_count) = cot
                pref_ddm5_count = pref_ddm5_count + 1S : Return 0

            ElseIf oride = True Then
                Return 0
            End If
        End If

        ' Both "#map_unit" and "#plot_unit" write plot_unit, and whichever key arrives later wins.
        If cod = "#map_unit" Then
            ' Only 1, 10, 100 and 1000 are accepted. "100" or "100.0" sets plot_unit to 100, while
            ' "50" leaves plot_unit unchanged yet still returns 0. Non-numeric text throws inside
            ' CDbl before any comparison.
            If CDbl(cot) = 1 Or CDbl(cot) = 10 Or CDbl(cot) = 100 Or CDbl(cot) = 1000 Then plot_unit = CShort(cot)
            Return 0

        ElseIf cod = "?file_log_1" Then
            ' Keys "?file_log_1" to "?file_log_7" fill file_loga slots 0–6, one below the key's
            ' suffix. The text is stored as given, with no conversion.
            file_loga(0) = cot : Return 0
        ElseIf cod = "?file_log_2" Then
            file_loga(1) = cot : Return 0
        ElseIf cod = "?file_log_3" Then
            file_loga(2) = cot : Return 0
        ElseIf cod = "?file_log_4" Then
            file_loga(3) = cot : Return 0
        ElseIf cod = "?file_log_5" Then
            file_loga(4) = cot : Return 0
        ElseIf cod = "?file_log_6" Then
            file_loga(5) = cot : Return 0
        ElseIf cod = "?file_log_7" Then
            file_loga(6) = cot : Return 0
        ElseIf cod = "?pref_smd" Then
            ' CBool turns "1", "-1" or "True" into True. Text that is neither numeric nor a
            ' Boolean word throws, and the flag keeps its old value.
            pref_smd = CBool(cot) : Return 0
        ElseIf cod = "?main_scrn_font" Then
            ' The CByte targets here and in the rest of the function accept 0–255. Fractional text
            ' is rounded first, so "2.5" gives 2 and "3.5" gives 4.
            pref_scrn_font = CByte(cot) : Return 0
        ElseIf cod = "?show_uhwh_pref" Then
            show_uhwh_pref = CBool(cot) : Return 0
        ElseIf cod = "?show_uhcs_pref" Then
            show_uhcs_pref = CBool(cot) : Return 0
        ElseIf cod = "?pref_psett" Then
            pref_psett = CByte(cot) : Return 0

        ElseIf cod = "#pref_add_mult_cls" Then
            ' A plain on/off switch, converted by CBool like the other flag keys below.
            pref_add_mult_cls = CBool(cot) : Return 0
        ElseIf cod = "#pref_add_mult_clz_num" Then
            pref_add_mult_clz_num = CBool(cot) : Return 0
        ElseIf cod = "#autolayinstall" Then
            autolayinstall = CBool(cot) : Return 0
        ElseIf cod = "#autolayinstall_user" Then
            autolayinstall_user = CBool(cot) : Return 0
        ElseIf cod = "?pref_user_fa1" Then
            ' The three user strings are stored verbatim. An empty value is assigned as an empty
            ' string, not skipped.
            pref_user_fa1 = cot : Return 0
        ElseIf cod = "?pref_user_fa2" Then
            pref_user_fa2 = cot : Return 0
        ElseIf cod = "?pref_user_fa3" Then
            pref_user_fa3 = cot : Return 0
        ElseIf cod = "?donage_pref" Then
            ' The key text and the variable name differ. Stored settings must use the key
            ' "?donage_pref"; the variable name is not used for lookup.
            ralvenex_pref = CBool(cot) : Return 0
        ElseIf cod = "#pref_shade" Then
            pref_shad = CBool(cot) : Return 0
        ElseIf cod = "#pref_ushade" Then
            pref_ushade = CBool(cot) : Return 0
        ElseIf cod = "#show_fsb" Then
            pref_fsb = CBool(cot) : Return 0
        ElseIf cod = "#show_nsew" Then
            pref_nsew = CBool(cot) : Return 0
        ElseIf cod = "#pref_text_headings" Then
            ' pref_text_headingz, pref_text_cfla and pref_text_su take byte codes rather than
            ' flags, so text such as "True" fails CByte.
            pref_text_headingz = CByte(cot) : Return 0
        ElseIf cod = "#pref_pd1" Then
            pref_pd1a = CBool(cot) : Return 0
        ElseIf cod = "#pref_text_cfl" Then
            pref_text_cfla = CByte(cot) : Return 0
        ElseIf cod = "#pref_text_su" Then
            pref_text_su = CByte(cot) : Return 0
        ElseIf cod = "#pref_pd20" Then
            pref_pd20 = CBool(cot) : Return 0
        ElseIf cod = "#pref_pdws" Then
            pref_pdws = CBool(cot) : Return 0
        ElseIf cod = "#pref_texta" Then
            pref_text = CBool(cot) : Return 0
        ElseIf cod = "?rpa_ws_val" Then
            ' CSng keeps roughly seven significant digits, so a long decimal value is rounded when
            ' it is stored.
            rpa_ws_val = CSng(cot) : Return 0
        ElseIf cod = "#rpa_ws_type" Then
            rpa_ws_type = CByte(cot) : Return 0
        ElseIf cod = "#pref_pd2" Then
            pref_pd2 = CBool(cot) : Return 0
        ElseIf cod = "#pref_canopy" Then
            pref_canopy = CBool(cot) : Return 0
        ElseIf cod = "#pref_canopyu" Then
            pref_canopyu = CBool(cot) : Return 0
        ElseIf cod = "#pref_ring" Then
            pref_ring = CBool(cot) : Return 0
        ElseIf cod = "#pref_cat" Then
            pref_cati = CBool(cot) : Return 0

        ElseIf cod = "?pref_cat_sym1" Then
            ' Keys "?pref_cat_sym1" to "?pref_cat_sym5" fill indices 0–4 of pref_cat_symb as
            ' Shorts, which accept -32768 to 32767.
            pref_cat_symb(0) = CShort(cot) : Return 0
        ElseIf cod = "?pref_cat_sym2" Then
            pref_cat_symb(1) = CShort(cot) : Return 0
        ElseIf cod = "?pref_cat_sym3" Then
            pref_cat_symb(2) = CShort(cot) : Return 0
        ElseIf cod = "?pref_cat_sym4" Then
            pref_cat_symb(3) = CShort(cot) : Return 0
        ElseIf cod = "?pref_cat_sym5" Then
            pref_cat_symb(4) = CShort(cot) : Return 0

        ElseIf cod = "#plot_angle_flag" Then
            plot_angle_flaga = CBool(cot) : Return 0
        ElseIf cod = "#overwrite_mod_flag" Then
            ' overwrite_mod_flag takes a byte code, while its neighbours take CBool flags.
            overwrite_mod_flag = CByte(cot) : Return 0
        ElseIf cod = "#plot_adjust_flag" Then
            plot_adjust_flag = CBool(cot) : Return 0
        ElseIf cod = "#pref_hatch" Then
            pref_hatch = CBool(cot) : Return 0
        ElseIf cod = "#pref_dia" Then
            pref_diam = CBool(cot) : Return 0
        ElseIf cod = "#pref_bl" Then
            pref_bl = CBool(cot) : Return 0
        ElseIf cod = "#pref_fdia" Then
            pref_fdiam = CBool(cot) : Return 0
        ElseIf cod = "#pref_tsize" Then
            ' "#pref_tsize" writes element 0 of pref_stxt_height, the same element that
            ' "#pref_stxt_height[0]" reaches in the loop below. The later of the two keys decides
            ' the value.
            pref_stxt_height(0) = CShort(cot) : Return 0
        ElseIf cod = "#pref_osize" Then
            ' "#pref_osize" is the fixed-key route to pref_txt_offset(0). "#pref_csize" on the
            ' next branch is the fixed-key route to pref_sym_outersize(0).
            pref_txt_offset(0) = CShort(cot) : Return 0
        ElseIf cod = "#pref_csize" Then
            pref_sym_outersize(0) = CShort(cot) : Return 0

        ElseIf cod = "#show_grid" Then
            show_grid = CBool(cot) : Return 0
        ElseIf cod = "#plot_unit" Then
            ' Unlike "#map_unit", this key stores any value that fits in a Short, without checking
            ' it against the four unit sizes.
            plot_unit = CShort(cot) : Return 0
        ElseIf cod = "?auto_calc_pd" Then
            auto_calc_pdd = CBool(cot) : Return 0
        ElseIf cod = "?pref_keyf" Then
            ' This is the only branch that acts on the user interface. Form1.clr_allfk runs first,
            ' then at most one of four Form1 items is checked. Because the form is touched
            ' directly, a call that reaches this key needs Form1 to be usable at that moment.
            Form1.clr_allfk()
            ' cot is compared as a Double, so "2" and "2.0" both check kf_lc. Value 0 maps to
            ' kf_alc, 1 to kf_cl, 2 to kf_lc and 3 to kf_al. Any other number checks none of the
            ' four, and the key still returns 0.
            If CDbl(cot) = 0 Then
                Form1.kf_alc.CheckState = System.Windows.Forms.CheckState.Checked
            End If
            If CDbl(cot) = 1 Then
                Form1.kf_cl.CheckState = System.Windows.Forms.CheckState.Checked
            End If
            If CDbl(cot) = 2 Then
                Form1.kf_lc.CheckState = System.Windows.Forms.CheckState.Checked
            End If
            If CDbl(cot) = 3 Then
                Form1.kf_al.CheckState = System.Windows.Forms.CheckState.Checked
            End If
            Return 0

        ElseIf cod = "?load_un" Then
            load_usn = CBool(cot) : Return 0

        ElseIf cod = "#pref_tri_size" Then
            ' The symbol size keys store Shorts. "#pref_slw_size" feeds pref_sym_linesize, and
            ' "#pref_sym_switch" is the matching Boolean.
            pref_sym_tri_outersize = CShort(cot) : Return 0
        ElseIf cod = "#pref_rect_size" Then
            pref_sym_rect_outersize = CShort(cot) : Return 0
        ElseIf cod = "#pref_squ_size" Then
            pref_sym_squ_outersize = CShort(cot) : Return 0
        ElseIf cod = "#pref_dub_size" Then
            pref_sym_dub_outersize = CShort(cot) : Return 0
        ElseIf cod = "#pref_slw_size" Then
            pref_sym_linesize = CShort(cot) : Return 0
        ElseIf cod = "#pref_sym_switch" Then
            pref_sym_line_switch = CBool(cot) : Return 0

        ElseIf cod = "#auto_match_dxf" Then
            ' The variables match_mopp and tag_zoom_flag are reached through the "#auto_match_dxf"
            ' and "#auto_zoom_dxf" keys, which do not share their names.
            match_mopp = CBool(cot) : Return 0
        ElseIf cod = "#auto_zoom_dxf" Then
            tag_zoom_flag = CBool(cot) : Return 0
        ElseIf cod = "#xy_echk" Then
            xy_echk = CByte(cot) : Return 0
        ElseIf cod = "?acuc_pref" Then
            ' acuca and acuha are byte codes, so values above 255 throw OverflowException.
            acuca = CByte(cot) : Return 0
        ElseIf cod = "?acuha_pref" Then
            acuha = CByte(cot) : Return 0
        ElseIf cod = "?tag_is_a_number" Then
            tag_is_a_numba = CBool(cot) : Return 0

        ElseIf cod = "#auto_inc_next_tree" Then
            ' These automatic behaviours are independent flags with no interaction between them in
            ' this function.
            auto_inc_next_tree = CBool(cot) : Return 0
        ElseIf cod = "#auto_insert_layer" Then
            auto_insert_layer = CBool(cot) : Return 0
        ElseIf cod = "#auto_insert_tstyle" Then
            auto_insert_tstyle = CBool(cot) : Return 0

        ElseIf cod = "#plot_to_tstyle" Then
            plot_to_tstyle = CBool(cot) : Return 0
        ElseIf cod = "#text_style_name" Then
            ' The style name is kept as raw text. Nothing here checks it against plot_to_tstyle or
            ' auto_insert_tstyle.
            text_style_name = cot : Return 0

        ElseIf cod = "#plot_can_method" Then
            ' The plot method and point settings are byte codes, limited to 0–255 after rounding.
            plot_can_method = CByte(cot) : Return 0
        ElseIf cod = "#plot_angler" Then
            ' plot_angler and the two adjustments at "#plot_x_adj" and "#plot_y_adj" keep full
            ' Double precision, unlike the Single-typed settings elsewhere in this function.
            plot_angler = CDbl(cot) : Return 0
        ElseIf cod = "#plot_read_xy" Then
            plot_read_xy = CByte(cot) : Return 0
        ElseIf cod = "#plot_write_xy" Then
            plot_write_xy = CByte(cot) : Return 0
        ElseIf cod = "#plot_tpz2_method" Then
            plot_tpz2_meth = CByte(cot) : Return 0
        ElseIf cod = "#plot_tpz2_points" Then
            plot_tpz2_point = CByte(cot) : Return 0
        ElseIf cod = "#plot_can_points" Then
            plot_can_points = CByte(cot) : Return 0
        ElseIf cod = "#plot_x_adj" Then
            plot_x_adja = CDbl(cot) : Return 0
        ElseIf cod = "#plot_y_adj" Then
            plot_y_adj = CDbl(cot) : Return 0
        ElseIf cod = "#plot_can_entity" Then
            plot_can_entity = CByte(cot) : Return 0
        ElseIf cod = "#plot_can_line" Then
            plot_can_line = CByte(cot) : Return 0
        ElseIf cod = "#plot_tpz22_point" Then
            ' The key suffixes and variable names do not line up here. "#plot_tpz22_point" writes
            ' plot_tpz222_point and "#plot_tpz22m_point" writes plot_tpz2m_point, so only the key
            ' strings decide which variable changes.
            plot_tpz222_point = CByte(cot) : Return 0

        ElseIf cod = "#plot_tpz2_type" Then
            plot_tpz2_typa = CByte(cot) : Return 0
        ElseIf cod = "#plot_tpz22m_point" Then
            plot_tpz2m_point = CByte(cot) : Return 0
        ElseIf cod = "#set_bl_lay" Then
            ' The set_*_lay keys are independent Boolean flags, one per variable.
            set_bl_lay = CBool(cot) : Return 0
        ElseIf cod = "#set_cic_lay" Then
            set_cic_lay = CBool(cot) : Return 0
        ElseIf cod = "#set_ae_lay" Then
            set_ae_lay = CBool(cot) : Return 0
        ElseIf cod = "#set_ax_lay" Then
            set_ax_lay = CBool(cot) : Return 0
        ElseIf cod = "#set_aec_lay" Then
            set_aec_lay = CBool(cot) : Return 0
        ElseIf cod = "#set_txt_lay" Then
            set_txt_lay = CBool(cot) : Return 0
        ElseIf cod = "#set_dc_lay" Then
            set_dc_lay = CBool(cot) : Return 0
        ElseIf cod = "?update_stat" Then
            ' update_stat is stored as text, with no conversion.
            update_stat = cot : Return 0

        ElseIf cod = "?rpa_boxes_00" Then
            ' The two digits after "rpa_boxes_" are the first and second array indices in that
            ' order. "?rpa_boxes_12" writes rpa_boxes(1, 2), which covers a 2 × 3 block of
            ' Singles.
            rpa_boxes(0, 0) = CSng(cot) : Return 0
        ElseIf cod = "?rpa_boxes_10" Then
            rpa_boxes(1, 0) = CSng(cot) : Return 0
        ElseIf cod = "?rpa_boxes_01" Then
            rpa_boxes(0, 1) = CSng(cot) : Return 0
        ElseIf cod = "?rpa_boxes_11" Then
            rpa_boxes(1, 1) = CSng(cot) : Return 0
        ElseIf cod = "?rpa_boxes_02" Then
            rpa_boxes(0, 2) = CSng(cot) : Return 0
        ElseIf cod = "?rpa_boxes_12" Then
            rpa_boxes(1, 2) = CSng(cot) : Return 0

        ElseIf cod = "#warn_wwxy" Then
            ' The two warning switches are independent Boolean flags.
            warn_wwxy = CBool(cot) : Return 0
        ElseIf cod = "#warn_rrxy" Then
            warn_rrxy = CBool(cot) : Return 0

        ElseIf cod = "#dsp_ult_h" Then
            dsp_ult_h = CBool(cot) : Return 0

        ElseIf cod = "#zoom_rate" Then
            ' The zoom rate must be a whole number within Short range after rounding. The
            ' animation rate is a Single and may carry a fraction.
            zrataa = CShort(cot) : Return 0
        ElseIf cod = "#anim_rate" Then
            arate = CSng(cot) : Return 0

        ElseIf cod = "#co_layer" Then
            ' The layer-name keys store text unchanged. Several keys differ from their variables,
            ' for example "#co_layer" fills cou_layer and "#pd2_layer" fills pd22_layer, so only
            ' the key strings identify the targets.
            cou_layer = cot : Return 0
        ElseIf cod = "#ac_layer" Then
            ac_layer = cot : Return 0
        ElseIf cod = "#bc_layer" Then
            bc_layer = cot : Return 0
        ElseIf cod = "#cc_layer" Then
            cc_layer = cot : Return 0
        ElseIf cod = "#dc_layer" Then
            dc_layer = cot : Return 0
        ElseIf cod = "#ec_layer" Then
            ec_layer = cot : Return 0

        ElseIf cod = "#can_layer" Then
            ' "#cau_layer" and "#cauh_layer" further down write separate variables, even though
            ' their keys differ by one letter.
            can_layer = cot : Return 0
        ElseIf cod = "#cah_layer" Then
            cah_layer = cot : Return 0
        ElseIf cod = "#cau_layer" Then
            cau_layer = cot : Return 0
        ElseIf cod = "#nsew_layer" Then
            nsewa_layer = cot : Return 0
        ElseIf cod = "#fsb_layer" Then
            fsb_layer = cot : Return 0
        ElseIf cod = "#t_layer" Then
            t_layer = cot : Return 0
        ElseIf cod = "#pd1_layer" Then
            pd1x_layer = cot : Return 0
        ElseIf cod = "#pd20_layer" Then
            pd20_layer = cot : Return 0
        ElseIf cod = "#pdb2_layer" Then
            pdb2_layer = cot : Return 0
        ElseIf cod = "#pd2_layer" Then
            pd22_layer = cot : Return 0
        ElseIf cod = "#pdm_layer" Then
            pdm_layer = cot : Return 0
        ElseIf cod = "#group_layer" Then
            group_layer = cot : Return 0
        ElseIf cod = "#key_layer" Then
            key_layer = cot : Return 0
        ElseIf cod = "#dia_layer" Then
            dia_layer = cot : Return 0
        ElseIf cod = "#cauh_layer" Then
            cauh_layer = cot : Return 0
        ElseIf cod = "#sss_layer" Then
            sss_layer = cot : Return 0
        ElseIf cod = "#uss_layer" Then
            uss_layer = cot : Return 0
        ElseIf cod = "#ssh_layer" Then
            ssha_layer = cot : Return 0
        ElseIf cod = "#uc_tcp_layer" Then
            uc_tcp_layer = cot : Return 0
        ElseIf cod = "#ussh_layer" Then
            ussh_layer = cot : Return 0
        ElseIf cod = "#grouph_layer" Then
            grouph_layer = cot : Return 0


        ElseIf cod = "#s1_layer" Then
            ' The s1 and s2 layer names are set by these branches. "#tcp_rpa_1h_layer" and
            ' "#group_text_layer" below follow the same pattern.
            s1_layer = cot : Return 0
        ElseIf cod = "#s2_layer" Then
            s2_layer = cot : Return 0

        ElseIf cod = "#tcp_rpa_1h_layer" Then
            tcp_rpa_1h_layer = cot : Return 0

        ElseIf cod = "#group_text_layer" Then
            group_text_layer = cot : Return 0

        ElseIf cod = "#sp1_layer" Then
            ' The named layer keys from "#sp1_layer" to "#Hedgerow_layer" keep their
            ' capitalisation. A lowercase form such as "#stump_layer" matches only if Option
            ' Compare is Text.
            sp1_layer = cot : Return 0
        ElseIf cod = "#sp22_layer" Then
            sp22_layer = cot : Return 0
        ElseIf cod = "#Stump_layer" Then
            Stump_layer = cot : Return 0
        ElseIf cod = "#Missing_layer" Then
            Missing_layer = cot : Return 0
        ElseIf cod = "#Reference_layer" Then
            Reference_layer = cot : Return 0
        ElseIf cod = "#Shrub_layer" Then
            Shrub_layer = cot : Return 0
        ElseIf cod = "#Woodland_layer" Then
            Woodland_layer = cot : Return 0
        ElseIf cod = "#Small_Tree_layer" Then
            Small_Tree_layer = cot : Return 0
        ElseIf cod = "#Hedgerow_layer" Then
            Hedgerow_layer = cot : Return 0

        ElseIf cod = "#key_layer_col" Then
            ' Layer colours are stored as Shorts, so a colour number must be a whole value from
            ' -32768 to 32767. Decimal text is rounded rather than rejected.
            key_layer_col = CShort(cot) : Return 0
        ElseIf cod = "#co_layer_col" Then
            co_layer_col = CShort(cot) : Return 0
        ElseIf cod = "#ac_layer_col" Then
            ac_layer_col = CShort(cot) : Return 0
        ElseIf cod = "#bc_layer_col" Then
            bc_layer_col = CShort(cot) : Return 0
        ElseIf cod = "#cc_layer_col" Then
            cc_layer_col = CShort(cot) : Return 0
        ElseIf cod = "#dc_layer_col" Then
            dc_layer_col = CShort(cot) : Return 0
        ElseIf cod = "#ec_layer_col" Then
            ec_layer_col = CShort(cot) : Return 0

        ElseIf cod = "#can_layer_col" Then
            can_layer_col = CShort(cot) : Return 0
        ElseIf cod = "#canh_layer_col" Then
            ' The colour keys do not mirror the layer-name keys. "#canh_layer_col" writes
            ' canh_layer_col, "#canu_layer_col" writes canux_layer_col and "#ss_layer_col" writes
            ' ss_layer_col.
            canh_layer_col = CShort(cot) : Return 0
        ElseIf cod = "#canu_layer_col" Then
            canux_layer_col = CShort(cot) : Return 0
        ElseIf cod = "#nsew_layer_col" Then
            nsewa_layer_col = CShort(cot) : Return 0
        ElseIf cod = "#fsb_layer_col" Then
            fsb_layer_col = CShort(cot) : Return 0
        ElseIf cod = "#t_layer_col" Then
            t_layer_col = CShort(cot) : Return 0
        ElseIf cod = "#pd1_layer_col" Then
            pd1x_layer_col = CShort(cot) : Return 0
        ElseIf cod = "#pd20_layer_col" Then
            pd20_layer_col = CShort(cot) : Return 0
        ElseIf cod = "#pdb2_layer_col" Then
            pdb2_layer_col = CShort(cot) : Return 0
        ElseIf cod = "#pd2_layer_col" Then
            pd22_layer_col = CShort(cot) : Return 0
        ElseIf cod = "#pdm_layer_col" Then
            pdm_layer_col = CShort(cot) : Return 0
        ElseIf cod = "#dia_layer_col" Then
            dia_layer_col = CShort(cot) : Return 0
        ElseIf cod = "#canuxh_layer_col" Then
            canuxh_layer_col = CShort(cot) : Return 0
        ElseIf cod = "#ss_layer_col" Then
            ss_layer_col = CShort(cot) : Return 0
        ElseIf cod = "#uss_layer_col" Then
            uss_layer_col = CShort(cot) : Return 0
        ElseIf cod = "#ssh_layer_col" Then
            ssha_layer_col = CShort(cot) : Return 0
        ElseIf cod = "#uc_tcp_layer_col" Then
            uc_tcp_layer_col = CShort(cot) : Return 0
        ElseIf cod = "#ussh_layer_col" Then
            ussh_layer_col = CShort(cot) : Return 0

        ElseIf cod = "#s11_layer_col" Then
            ' s11_layer_col is reached both by "#s11_layer_col" here and by "#s1_layer_col"
            ' further down, so either key sets the same colour.
            s11_layer_col = CShort(cot) : Return 0
        ElseIf cod = "#s2_layer_col" Then
            s2_layer_col = CShort(cot) : Return 0


        ElseIf cod = "#tcp_rpa_1h_layer_col" Then
            tcp_rpa_1h_layer_col = CShort(cot) : Return 0
        ElseIf cod = "#grouph_layer_col" Then
            grouph_layer_col = CShort(cot) : Return 0

        ElseIf cod = "#group_text_layer_col" Then
            group_text_layer_col = CShort(cot) : Return 0
        ElseIf cod = "#group_layer_col" Then
            group_layer_col = CShort(cot) : Return 0
        ElseIf cod = "#sp1_layer_col" Then
            sp1_layer_col = CShort(cot) : Return 0
        ElseIf cod = "#sp2_layer_col" Then
            sp2_layer_col = CShort(cot) : Return 0
        ElseIf cod = "#Stump_layer_col" Then
            Stump_layer_col = CShort(cot) : Return 0
        ElseIf cod = "#Missing_layer_col" Then
            Missing_layer_col = CShort(cot) : Return 0
        ElseIf cod = "#Reference_layer_col" Then
            Reference_layer_col = CShort(cot) : Return 0
        ElseIf cod = "#Shrub_layer_col" Then
            Shrub_layer_col = CShort(cot) : Return 0
        ElseIf cod = "#Woodland_layer_col" Then
            Woodland_layer_col = CShort(cot) : Return 0
        ElseIf cod = "#Small_Tree_layer_col" Then
            Small_Tree_layer_col = CShort(cot) : Return 0
        ElseIf cod = "#Hedgerow_layer_col" Then
            Hedgerow_layer_col = CShort(cot) : Return 0

        ElseIf cod = "#cpta_1" Then
            ' The fourteen cpta strings are stored verbatim. "#cpta_9" is the one key whose
            ' variable adds a suffix: cpta_9a.
            cpta_1 = cot : Return 0
        ElseIf cod = "#cpta_2" Then
            cpta_2 = cot : Return 0
        ElseIf cod = "#cpta_3" Then
            cpta_3 = cot : Return 0
        ElseIf cod = "#cpta_4" Then
            cpta_4 = cot : Return 0
        ElseIf cod = "#cpta_5" Then
            cpta_5 = cot : Return 0
        ElseIf cod = "#cpta_6" Then
            cpta_6 = cot : Return 0
        ElseIf cod = "#cpta_7" Then
            cpta_7 = cot : Return 0
        ElseIf cod = "#cpta_8" Then
            cpta_8 = cot : Return 0
        ElseIf cod = "#cpta_9" Then
            cpta_9a = cot : Return 0
        ElseIf cod = "#cpta_10" Then
            cpta_10 = cot : Return 0
        ElseIf cod = "#cpta_11" Then
            cpta_11 = cot : Return 0
        ElseIf cod = "#cpta_12" Then
            cpta_12 = cot : Return 0
        ElseIf cod = "#cpta_13" Then
            cpta_13 = cot : Return 0
        ElseIf cod = "#cpta_14" Then
            cpta_14 = cot : Return 0

        ElseIf cod = "#cat_merge[0]" Then
            ' The brackets are part of the literal key, not parsed. "#cat_merge[2]" works only
            ' because this exact string is listed, and an index above 4 returns -1.
            cat_merge(0) = CBool(cot) : Return 0
        ElseIf cod = "#cat_merge[1]" Then
            cat_merge(1) = CBool(cot) : Return 0
        ElseIf cod = "#cat_merge[2]" Then
            cat_merge(2) = CBool(cot) : Return 0
        ElseIf cod = "#cat_merge[3]" Then
            cat_merge(3) = CBool(cot) : Return 0
        ElseIf cod = "#cat_merge[4]" Then
            cat_merge(4) = CBool(cot) : Return 0
        ElseIf cod = "#cat_merger" Then
            ' "#cat_merger" fills cat_mergar, while "#cat_merger2" fills cat_merger2. Both are
            ' Booleans separate from the five cat_merge entries.
            cat_mergar = CBool(cot) : Return 0
        ElseIf cod = "#cat_merger2" Then
            cat_merger2 = CBool(cot) : Return 0

        ElseIf cod = "#cat_ss_flag[0]" Then
            ' Both this block and the next hold five Boolean entries, indices 0–4, matching the
            ' bracket number in the key.
            cat_ss_flag(0) = CBool(cot) : Return 0
        ElseIf cod = "#cat_ss_flag[1]" Then
            cat_ss_flag(1) = CBool(cot) : Return 0
        ElseIf cod = "#cat_ss_flag[2]" Then
            cat_ss_flag(2) = CBool(cot) : Return 0
        ElseIf cod = "#cat_ss_flag[3]" Then
            cat_ss_flag(3) = CBool(cot) : Return 0
        ElseIf cod = "#cat_ss_flag[4]" Then
            cat_ss_flag(4) = CBool(cot) : Return 0

        ElseIf cod = "#cat_uc_flag[0]" Then
            cat_uc_flag(0) = CBool(cot) : Return 0
        ElseIf cod = "#cat_uc_flag[1]" Then
            cat_uc_flag(1) = CBool(cot) : Return 0
        ElseIf cod = "#cat_uc_flag[2]" Then
            cat_uc_flag(2) = CBool(cot) : Return 0
        ElseIf cod = "#cat_uc_flag[3]" Then
            cat_uc_flag(3) = CBool(cot) : Return 0
        ElseIf cod = "#cat_uc_flag[4]" Then
            cat_uc_flag(4) = CBool(cot) : Return 0

        ElseIf cod = "?cat_tnames[0]" Then
            ' Both name arrays take text for indices 0–4. "?cat_tnames[n]" fills cat_tnamesa and
            ' "?cat_names[n]" fills cat_nameza.
            cat_tnamesa(0) = cot : Return 0
        ElseIf cod = "?cat_tnames[1]" Then
            cat_tnamesa(1) = cot : Return 0
        ElseIf cod = "?cat_tnames[2]" Then
            cat_tnamesa(2) = cot : Return 0
        ElseIf cod = "?cat_tnames[3]" Then
            cat_tnamesa(3) = cot : Return 0
        ElseIf cod = "?cat_tnames[4]" Then
            cat_tnamesa(4) = cot : Return 0
        ElseIf cod = "?cat_names[0]" Then
            cat_nameza(0) = cot : Return 0
        ElseIf cod = "?cat_names[1]" Then
            cat_nameza(1) = cot : Return 0
        ElseIf cod = "?cat_names[2]" Then
            cat_nameza(2) = cot : Return 0
        ElseIf cod = "?cat_names[3]" Then
            cat_nameza(3) = cot : Return 0
        ElseIf cod = "?cat_names[4]" Then
            cat_nameza(4) = cot : Return 0

        ElseIf cod = "?cat_rp_flag[0]" Then
            ' Per-category Booleans at indices 0–4. Unlike the "#"-prefixed category flags, these
            ' keys start with "?".
            cat_rp_flag(0) = CBool(cot) : Return 0
        ElseIf cod = "?cat_rp_flag[1]" Then
            cat_rp_flag(1) = CBool(cot) : Return 0
        ElseIf cod = "?cat_rp_flag[2]" Then
            cat_rp_flag(2) = CBool(cot) : Return 0
        ElseIf cod = "?cat_rp_flag[3]" Then
            cat_rp_flag(3) = CBool(cot) : Return 0
        ElseIf cod = "?cat_rp_flag[4]" Then
            cat_rp_flag(4) = CBool(cot) : Return 0

        ElseIf cod = "#text_plat_order[0]" Then
            ' Only column 0 of text_plat_order is written. The key's bracket number selects the
            ' row, 0–9, and each value is a byte.
            text_plat_order(0, 0) = CByte(cot) : Return 0
        ElseIf cod = "#text_plat_order[1]" Then
            text_plat_order(1, 0) = CByte(cot) : Return 0
        ElseIf cod = "#text_plat_order[2]" Then
            text_plat_order(2, 0) = CByte(cot) : Return 0
        ElseIf cod = "#text_plat_order[3]" Then
            text_plat_order(3, 0) = CByte(cot) : Return 0
        ElseIf cod = "#text_plat_order[4]" Then
            text_plat_order(4, 0) = CByte(cot) : Return 0
        ElseIf cod = "#text_plat_order[5]" Then
            text_plat_order(5, 0) = CByte(cot) : Return 0
        ElseIf cod = "#text_plat_order[6]" Then
            text_plat_order(6, 0) = CByte(cot) : Return 0
        ElseIf cod = "#text_plat_order[7]" Then
            text_plat_order(7, 0) = CByte(cot) : Return 0
        ElseIf cod = "#text_plat_order[8]" Then
            text_plat_order(8, 0) = CByte(cot) : Return 0
        ElseIf cod = "#text_plat_order[9]" Then
            text_plat_order(9, 0) = CByte(cot) : Return 0

        ElseIf cod = "?edit_scrn_order[0]" Then
            ' edit_scr_order takes thirteen byte entries, 0–12. The key spells "edit_scrn_order"
            ' while the array is edit_scr_order.
            edit_scr_order(0) = CByte(cot) : Return 0
        ElseIf cod = "?edit_scrn_order[1]" Then
            edit_scr_order(1) = CByte(cot) : Return 0
        ElseIf cod = "?edit_scrn_order[2]" Then
            edit_scr_order(2) = CByte(cot) : Return 0
        ElseIf cod = "?edit_scrn_order[3]" Then
            edit_scr_order(3) = CByte(cot) : Return 0
        ElseIf cod = "?edit_scrn_order[4]" Then
            edit_scr_order(4) = CByte(cot) : Return 0
        ElseIf cod = "?edit_scrn_order[5]" Then
            edit_scr_order(5) = CByte(cot) : Return 0
        ElseIf cod = "?edit_scrn_order[6]" Then
            edit_scr_order(6) = CByte(cot) : Return 0
        ElseIf cod = "?edit_scrn_order[7]" Then
            edit_scr_order(7) = CByte(cot) : Return 0
        ElseIf cod = "?edit_scrn_order[8]" Then
            edit_scr_order(8) = CByte(cot) : Return 0
        ElseIf cod = "?edit_scrn_order[9]" Then
            edit_scr_order(9) = CByte(cot) : Return 0
        ElseIf cod = "?edit_scrn_order[10]" Then
            edit_scr_order(10) = CByte(cot) : Return 0
        ElseIf cod = "?edit_scrn_order[11]" Then
            edit_scr_order(11) = CByte(cot) : Return 0
        ElseIf cod = "?edit_scrn_order[12]" Then
            edit_scr_order(12) = CByte(cot) : Return 0

        ElseIf cod = "?user_load_path" Then
            ' The two path settings are assigned through routines rather than a bare name, and
            ' they are stored as text without any path check.
            routines.user_load_path = cot : Return 0
        ElseIf cod = "?user_save_path" Then
            routines.user_save_path = cot : Return 0

        ElseIf cod = "?pbx" Then
            ' pbx and pby are Singles. "?inter_face" and "?targ_face" below are byte codes, and
            ' "?inter_face" writes inter_faca.
            pbx = CSng(cot) : Return 0
        ElseIf cod = "?pby" Then
            pby = CSng(cot) : Return 0
        ElseIf cod = "?inter_face" Then
            inter_faca = CByte(cot) : Return 0
        ElseIf cod = "?targ_face" Then
            targ_face = CByte(cot) : Return 0

        ElseIf cod = "?pref_hgt_echk_low" Then
            ' Each low/high pair is stored separately as Shorts. Nothing here requires low to be
            ' below high, so an inverted pair is accepted as given.
            pref_hgt_echk_low = CShort(cot) : Return 0
        ElseIf cod = "?pref_hgt_echk_high" Then
            pref_hgt_echk_high = CShort(cot) : Return 0

        ElseIf cod = "?pref_lwhgt_echk_low" Then
            pref_lwhgt_echk_low = CShort(cot) : Return 0
        ElseIf cod = "?pref_lwhgt_echk_high" Then
            pref_lwhgt_echk_high = CShort(cot) : Return 0
        ElseIf cod = "?pref_diam_echk_low" Then
            pref_diam_echk_low = CShort(cot) : Return 0
        ElseIf cod = "?pref_diam_echk_high" Then
            pref_diam_echk_high = CShort(cot) : Return 0
        ElseIf cod = "?pref_canopy_echk_low" Then
            pref_canopy_echk_low = CShort(cot) : Return 0
        ElseIf cod = "?pref_canopy_echk_high" Then
            pref_canopy_echk_high = CShort(cot) : Return 0
        ElseIf cod = "?pref_rpr_echk_low" Then
            pref_rpr_echk_low = CShort(cot) : Return 0
        ElseIf cod = "?pref_rpr_echk_high" Then
            pref_rpr_echk_high = CShort(cot) : Return 0

        ElseIf cod = "?pref_age_echk" Then
            ' These three limits are kept as text, unlike the numeric low/high pairs above.
            ' "?pref_pc_echk" writes pref_pc_echka.
            pref_age_echk = cot : Return 0
        ElseIf cod = "?pref_le_echka" Then
            pref_le_echka = cot : Return 0
        ElseIf cod = "?pref_pc_echk" Then
            pref_pc_echka = cot : Return 0

        ElseIf cod = "?anal_xyp_val" Then
            ' anal_xyp_val is a Single while the other anal_*_val settings are Shorts. The plain
            ' anal_* keys are Boolean switches.
            anal_xyp_val = CSng(cot) : Return 0
        ElseIf cod = "?anal_ec_val" Then
            anal_ec_val = CShort(cot) : Return 0
        ElseIf cod = "?anal_ec" Then
            anal_ec = CBool(cot) : Return 0
        ElseIf cod = "?anal_xyp" Then
            anal_xyp = CBool(cot) : Return 0
        ElseIf cod = "?anal_uc_val" Then
            anal_uc_val = CShort(cot) : Return 0
        ElseIf cod = "?anal_uc" Then
            anal_uc = CBool(cot) : Return 0
        ElseIf cod = "?anal_diah" Then
            anal_diah = CBool(cot) : Return 0
        ElseIf cod = "?anal_diah2" Then
            anal_diah2 = CBool(cot) : Return 0
        ElseIf cod = "?anal_diac" Then
            anal_diac = CBool(cot) : Return 0
        ElseIf cod = "?anal_diac2" Then
            anal_diac2 = CBool(cot) : Return 0
        ElseIf cod = "?anal_diaa" Then
            anal_diaa = CBool(cot) : Return 0
        ElseIf cod = "?anal_diaa2" Then
            anal_diaa2 = CBool(cot) : Return 0
        ElseIf cod = "?anal_hgta" Then
            anal_hgta = CBool(cot) : Return 0
        ElseIf cod = "?anal_hgtc" Then
            anal_hgtc = CBool(cot) : Return 0
        ElseIf cod = "?anal_lec" Then
            anal_lec = CBool(cot) : Return 0
        ElseIf cod = "?anal_diak" Then
            anal_diak = CBool(cot) : Return 0
        ElseIf cod = "?anal_d" Then
            anal_d = CBool(cot) : Return 0

        ElseIf cod = "?anal_dh_val1" Then
            ' The numbered dh, dc, da, ha, hc, dk and d values are whole-number Shorts. Each key
            ' fills exactly one variable, with no range check between related values.
            anal_dh_val1 = CShort(cot) : Return 0
        ElseIf cod = "?anal_dh_val2" Then
            anal_dh_val2 = CShort(cot) : Return 0
        ElseIf cod = "?anal_dh_val3" Then
            anal_dh_val3 = CShort(cot) : Return 0
        ElseIf cod = "?anal_dh_val4" Then
            anal_dh_val4 = CShort(cot) : Return 0

        ElseIf cod = "?anal_dc_val1" Then
            anal_dc_val1 = CShort(cot) : Return 0
        ElseIf cod = "?anal_dc_val2" Then
            anal_dc_val2 = CShort(cot) : Return 0
        ElseIf cod = "?anal_dc_val3" Then
            anal_dc_val3 = CShort(cot) : Return 0
        ElseIf cod = "?anal_dc_val4" Then
            anal_dc_val4 = CShort(cot) : Return 0
        ElseIf cod = "?anal_da_val1" Then
            anal_da_val1 = CShort(cot) : Return 0
        ElseIf cod = "?anal_da_val2" Then
            anal_da_val2 = CShort(cot) : Return 0
        ElseIf cod = "?anal_ha_val1" Then
            anal_ha_val1 = CShort(cot) : Return 0
        ElseIf cod = "?anal_hc_val1" Then
            anal_hc_val1 = CShort(cot) : Return 0
        ElseIf cod = "?anal_hc_val2" Then
            anal_hc_val2 = CShort(cot) : Return 0
        ElseIf cod = "?anal_dk_val1" Then
            anal_dk_val1 = CShort(cot) : Return 0
        ElseIf cod = "?anal_d_val1" Then
            anal_d_val1 = CShort(cot) : Return 0

        ElseIf cod = "?acad_path_array[0,0]" Then
            ' The rows 0–4 × columns 0–9 of acad_path_array are each listed as their own literal
            ' key. For example, "?acad_path_array[3,7]" writes element (3, 7). The key must have
            ' no space after the comma.
            acad_path_array(0, 0) = cot : Return 0
        ElseIf cod = "?acad_path_array[0,1]" Then
            acad_path_array(0, 1) = cot : Return 0
        ElseIf cod = "?acad_path_array[0,2]" Then
            acad_path_array(0, 2) = cot : Return 0
        ElseIf cod = "?acad_path_array[0,3]" Then
            acad_path_array(0, 3) = cot : Return 0
        ElseIf cod = "?acad_path_array[0,4]" Then
            acad_path_array(0, 4) = cot : Return 0
        ElseIf cod = "?acad_path_array[0,5]" Then
            acad_path_array(0, 5) = cot : Return 0
        ElseIf cod = "?acad_path_array[0,6]" Then
            acad_path_array(0, 6) = cot : Return 0
        ElseIf cod = "?acad_path_array[0,7]" Then
            acad_path_array(0, 7) = cot : Return 0
        ElseIf cod = "?acad_path_array[0,8]" Then
            acad_path_array(0, 8) = cot : Return 0
        ElseIf cod = "?acad_path_array[0,9]" Then
            acad_path_array(0, 9) = cot : Return 0

        ElseIf cod = "?acad_path_array[1,0]" Then
            acad_path_array(1, 0) = cot : Return 0
        ElseIf cod = "?acad_path_array[1,1]" Then
            acad_path_array(1, 1) = cot : Return 0
        ElseIf cod = "?acad_path_array[1,2]" Then
            acad_path_array(1, 2) = cot : Return 0
        ElseIf cod = "?acad_path_array[1,3]" Then
            acad_path_array(1, 3) = cot : Return 0
        ElseIf cod = "?acad_path_array[1,4]" Then
            acad_path_array(1, 4) = cot : Return 0
        ElseIf cod = "?acad_path_array[1,5]" Then
            acad_path_array(1, 5) = cot : Return 0
        ElseIf cod = "?acad_path_array[1,6]" Then
            acad_path_array(1, 6) = cot : Return 0
        ElseIf cod = "?acad_path_array[1,7]" Then
            acad_path_array(1, 7) = cot : Return 0
        ElseIf cod = "?acad_path_array[1,8]" Then
            acad_path_array(1, 8) = cot : Return 0
        ElseIf cod = "?acad_path_array[1,9]" Then
            acad_path_array(1, 9) = cot : Return 0

        ElseIf cod = "?acad_path_array[2,0]" Then
            acad_path_array(2, 0) = cot : Return 0
        ElseIf cod = "?acad_path_array[2,1]" Then
            acad_path_array(2, 1) = cot : Return 0
        ElseIf cod = "?acad_path_array[2,2]" Then
            acad_path_array(2, 2) = cot : Return 0
        ElseIf cod = "?acad_path_array[2,3]" Then
            acad_path_array(2, 3) = cot : Return 0
        ElseIf cod = "?acad_path_array[2,4]" Then
            acad_path_array(2, 4) = cot : Return 0
        ElseIf cod = "?acad_path_array[2,5]" Then
            acad_path_array(2, 5) = cot : Return 0
        ElseIf cod = "?acad_path_array[2,6]" Then
            acad_path_array(2, 6) = cot : Return 0
        ElseIf cod = "?acad_path_array[2,7]" Then
            acad_path_array(2, 7) = cot : Return 0
        ElseIf cod = "?acad_path_array[2,8]" Then
            acad_path_array(2, 8) = cot : Return 0
        ElseIf cod = "?acad_path_array[2,9]" Then
            acad_path_array(2, 9) = cot : Return 0

        ElseIf cod = "?acad_path_array[3,0]" Then
            acad_path_array(3, 0) = cot : Return 0
        ElseIf cod = "?acad_path_array[3,1]" Then
            acad_path_array(3, 1) = cot : Return 0
        ElseIf cod = "?acad_path_array[3,2]" Then
            acad_path_array(3, 2) = cot : Return 0
        ElseIf cod = "?acad_path_array[3,3]" Then
            acad_path_array(3, 3) = cot : Return 0
        ElseIf cod = "?acad_path_array[3,4]" Then
            acad_path_array(3, 4) = cot : Return 0
        ElseIf cod = "?acad_path_array[3,5]" Then
            acad_path_array(3, 5) = cot : Return 0
        ElseIf cod = "?acad_path_array[3,6]" Then
            acad_path_array(3, 6) = cot : Return 0
        ElseIf cod = "?acad_path_array[3,7]" Then
            acad_path_array(3, 7) = cot : Return 0
        ElseIf cod = "?acad_path_array[3,8]" Then
            acad_path_array(3, 8) = cot : Return 0
        ElseIf cod = "?acad_path_array[3,9]" Then
            acad_path_array(3, 9) = cot : Return 0

        ElseIf cod = "?acad_path_array[4,0]" Then
            acad_path_array(4, 0) = cot : Return 0
        ElseIf cod = "?acad_path_array[4,1]" Then
            acad_path_array(4, 1) = cot : Return 0
        ElseIf cod = "?acad_path_array[4,2]" Then
            acad_path_array(4, 2) = cot : Return 0
        ElseIf cod = "?acad_path_array[4,3]" Then
            acad_path_array(4, 3) = cot : Return 0
        ElseIf cod = "?acad_path_array[4,4]" Then
            acad_path_array(4, 4) = cot : Return 0
        ElseIf cod = "?acad_path_array[4,5]" Then
            acad_path_array(4, 5) = cot : Return 0
        ElseIf cod = "?acad_path_array[4,6]" Then
            acad_path_array(4, 6) = cot : Return 0
        ElseIf cod = "?acad_path_array[4,7]" Then
            acad_path_array(4, 7) = cot : Return 0
        ElseIf cod = "?acad_path_array[4,8]" Then
            acad_path_array(4, 8) = cot : Return 0
        ElseIf cod = "?acad_path_array[4,9]" Then
            acad_path_array(4, 9) = cot : Return 0
        ElseIf cod = "?acad_current" Then
            ' acad_current and acad_total are bytes. This function does not require acad_current
            ' to be below acad_total.
            acad_current = CByte(cot) : Return 0
        ElseIf cod = "?acad_total" Then
            acad_total = CByte(cot) : Return 0

        ElseIf cod = "#pref_dflw" Then
            ' The line-width switches are independent Booleans. Their widths follow as Shorts.
            pref_dflw = CBool(cot) : Return 0
        ElseIf cod = "#pref_dclw" Then
            pref_dclw = CBool(cot) : Return 0
        ElseIf cod = "#pref_dslw" Then
            pref_dslw = CBool(cot) : Return 0
        ElseIf cod = "#pref_udslw" Then
            pref_udslw = CBool(cot) : Return 0
        ElseIf cod = "#pref_udclw" Then
            pref_udclw = CBool(cot) : Return 0

        ElseIf cod = "#pref_f_width" Then
            pref_f_width = CShort(cot) : Return 0
        ElseIf cod = "#pref_c_width" Then
            ' "#pref_c_width" fills pref_c_widtt. The other width keys match their variable names.
            pref_c_widtt = CShort(cot) : Return 0
        ElseIf cod = "#pref_s_width" Then
            pref_s_width = CShort(cot) : Return 0
        ElseIf cod = "#pref_us_width" Then
            pref_us_width = CShort(cot) : Return 0
        ElseIf cod = "#pref_uc_width" Then
            pref_uc_width = CShort(cot) : Return 0
        ElseIf cod = "#s1_layer" Then
            s1_layer = cot : Return 0
        ElseIf cod = "#s2_layer" Then
            s2_layer = cot : Return 0

        ElseIf cod = "#s1_layer_col" Then
            ' "#s1_layer_col" writes s11_layer_col, the same variable as "#s11_layer_col". The
            ' last of the two keys to arrive wins.
            s11_layer_col = CShort(cot) : Return 0
        ElseIf cod = "#s2_layer_col" Then
            s2_layer_col = CShort(cot) : Return 0
        ElseIf cod = "#pref_rrr" Then
            pref_rrr = CBool(cot) : Return 0

        ElseIf cod = "#cat_rr_flag[0]" Then
            ' cat_rr_flag is converted with CByte, not CBool, so a value of "True" throws here
            ' even though the sibling category flags accept it.
            cat_rr_flag(0) = CByte(cot) : Return 0
        ElseIf cod = "#cat_rr_flag[1]" Then
            cat_rr_flag(1) = CByte(cot) : Return 0
        ElseIf cod = "#cat_rr_flag[2]" Then
            cat_rr_flag(2) = CByte(cot) : Return 0
        ElseIf cod = "#cat_rr_flag[3]" Then
            cat_rr_flag(3) = CByte(cot) : Return 0
        ElseIf cod = "#cat_rr_flag[4]" Then
            cat_rr_flag(4) = CByte(cot) : Return 0

        ElseIf cod = "#pref_rsize" Then
            ' pref_rsize is a Short size and plot_rr_method is a byte code.
            pref_rsize = CShort(cot) : Return 0
        ElseIf cod = "#plot_rr_method" Then
            plot_rr_method = CByte(cot) : Return 0

        ElseIf cod = "#pref_xy_scale" Then
            ' The "#pref_xy_scale" keys feed plot_adjust_sc_flag and plot_adjust_sc_data, which
            ' are a Boolean and a byte respectively.
            plot_adjust_sc_flag = CBool(cot) : Return 0
        ElseIf cod = "#pref_xy_scale_d" Then
            plot_adjust_sc_data = CByte(cot) : Return 0

        ElseIf cod = "#pref_type" Then
            ' "#pref_type" sets element 0 of pref_dsptextwithtaga, the same element as
            ' "#pref_dsptextwithtag[0]" in the loop below.
            pref_dsptextwithtaga(0) = CBool(cot) : Return 0

        ElseIf cod = "$proj_date" Then
            ' Project details are kept as text. "$proj_date" is not parsed as a date, so any
            ' format passes through.
            proj_date = cot : Return 0
        ElseIf cod = "$proj_site" Then
            proj_site = cot : Return 0
        ElseIf cod = "$proj_job" Then
            proj_job = cot : Return 0
        ElseIf cod = "$proj_surv" Then
            proj_surv = cot : Return 0
        ElseIf cod = "$proj_notes" Then
            ' The notes text passes through jimmybak before it is stored, so proj_notez holds
            ' jimmybak's result rather than the raw value.
            proj_notez = jimmybak(cot) : Return 0

        End If

        ' These loops are reached only when no literal key matched. Each candidate string is
        ' rebuilt and compared in turn, so an unmatched key costs up to 5 × (total_export + 25)
        ' comparisons before the later loops run.
        For [rem] As Short = 0S To 4S
            ' If total_export is 0 the range is 0 To -1 and no save_fields key is tried. The upper
            ' bound is read each time the loop starts, so it must not exceed the second dimension
            ' of save_fieldz.
            For rem2 As Short = 0S To total_export - 1S
                ' Short values concatenate as plain digits. With [rem] = 2 and rem2 = 3 the
                ' candidate is "?save_fields[2,3]", so stored keys must use that exact spacing.
                If cod = "?save_fields[" & [rem] & "," & rem2 & "]" Then
                    save_fieldz([rem], rem2) = CByte(cot) : Return 0
                End If
            Next

            For rem2 As Short = 0S To 22S
                ' "?elb_ic[r,c]" fills elb_eek for rows 0–4 and columns 0–22, with the same
                ' bracket format as save_fields.
                If cod = "?elb_ic[" & [rem] & "," & rem2 & "]" Then
                    elb_eek([rem], rem2) = CBool(cot) : Return 0
                End If
            Next

            ' "?fsc_it[n]" and "?pref_elb[n]" cover indices 0–4. pref_elb keeps the raw text,
            ' while fsc_it converts it to a byte.
            If cod = "?fsc_it[" & [rem] & "]" Then
                fsc_it([rem]) = CByte(cot) : Return 0

            ElseIf cod = "?pref_elb[" & [rem] & "]" Then
                pref_elb([rem]) = cot
                Return 0
            End If

        Next


        ' Ten indexed families share indices 0–9. For example, "#pref_stxt_height[4]" writes
        ' pref_stxt_height(4). The key "#pref_sym_outersiz[n]" is spelled without a final "e" and
        ' still fills pref_sym_outersize.
        For rem2 As Short = 0S To 9S

            If cod = "#pref_stxt_height[" & rem2 & "]" Then
                pref_stxt_height(rem2) = CShort(cot) : Return 0
            ElseIf cod = "#pref_mtxt_height[" & rem2 & "]" Then
                pref_mtxt_height(rem2) = CShort(cot) : Return 0
            ElseIf cod = "#pref_txt_offset[" & rem2 & "]" Then
                pref_txt_offset(rem2) = CShort(cot) : Return 0
            ElseIf cod = "#pref_sym_outersiz[" & rem2 & "]" Then
                pref_sym_outersize(rem2) = CShort(cot) : Return 0
            ElseIf cod = "#pref_boundry_wid[" & rem2 & "]" Then
                pref_boundry_wid(rem2) = CShort(cot) : Return 0
            ElseIf cod = "#pref_dsptextwithtag[" & rem2 & "]" Then
                pref_dsptextwithtaga(rem2) = CBool(cot) : Return 0
            ElseIf cod = "#pref_sym_type[" & rem2 & "]" Then
                pref_sym_typa(rem2) = CByte(cot) : Return 0
            ElseIf cod = "#pref_text_type[" & rem2 & "]" Then
                pref_text_type(rem2) = CByte(cot) : Return 0
            ElseIf cod = "#pref_btext_type[" & rem2 & "]" Then
                pref_btext_type(rem2) = CByte(cot) : Return 0
            ElseIf cod = "#pref_use_gpoly[" & rem2 & "]" Then
                pref_use_gpoly(rem2) = CBool(cot) : Return 0
            End If

        Next

        ' The number of keys tried follows column_total at call time. If it is 0, no
        ' "?ds_columnz_prefs" key can match.
        For rem2 As Short = 0S To column_total - 1S

            If cod = "?ds_columnz_prefs[" & rem2 & "]" Then
                ds_columnz_prefs(rem2) = CByte(cot) : Return 0

            End If

        Next

        ' Column sizes cover a fixed forty entries, 0–39, stored as Shorts.
        For rem2 As Short = 0S To 39S

            If cod = "?ds_columns_sizes_pref[" & rem2 & "]" Then
                ds_columns_sizes_pref(rem2) = CShort(cot) : Return 0

            End If

        Next

        ' Reached only when no literal key and no generated key matched. Nothing has been
        ' assigned, so a caller can treat -1 as an unrecognised setting.
        Return -1

    End Function

End Module
