' Moves settings between the shared res_mod module and this form's controls, and draws a preview
' from them. load_lay, reset_genm and reset_plot_settings copy stored layer names and colours,
' plot adjustment and category flags, and text-order choices from res_mod into the controls.
' dsp_sscrn works the other way: it copies the current control values into res_mod's dnp_ and
' pref_ fields, rebuilds the shared bitmap res_mod.x_bit and its graphics res_mod.x_gra at sb's
' size, and calls res_mod.do_new_plopp to draw into them. dsp_div and dsp_dot draw on that same
' x_gra, so they need it to exist first.
Imports System.Math
Partial Friend Class Form3
    Inherits System.Windows.Forms.Form
    ''' <summary>
    ''' Each layer has a name box (_len) and a colour box (_pb), and this method fills them from
    ''' res_mod. The pairing comes only from these assignments, and several field names differ from
    ''' their control names (cat_dia_ring_len reads cou_layer, cshad_1_pb reads ss_layer_col). A new
    ''' layer therefore needs both of its lines added here.
    ''' </summary>
    Private Sub load_lay()
        cca_pb.Text = res_mod.can_layer_col
        caa_len.Text = res_mod.can_layer
        chh_pb.Text = res_mod.canh_layer_col
        chh_len.Text = res_mod.cah_layer
        cu_pb.Text = res_mod.canux_layer_col
        chu_len.Text = res_mod.cau_layer
        pbut_c1.Text = res_mod.ac_layer_col
        ca_len.Text = res_mod.ac_layer
        pbut_c2.Text = res_mod.bc_layer_col
        cb_len.Text = res_mod.bc_layer
        pbut_c3.Text = res_mod.cc_layer_col
        cc_len.Text = res_mod.cc_layer
        pbut_c4.Text = res_mod.dc_layer_col
        cd_len.Text = res_mod.dc_layer
        pbut_c5.Text = res_mod.ec_layer_col
        ce_len.Text = res_mod.ec_layer
        nsew_pb.Text = res_mod.nsewa_layer_col
        nsew_len.Text = res_mod.nsewa_layer
        fsb_pb.Text = res_mod.fsb_layer_col
        fsb_len.Text = res_mod.fsb_layer
        t_pb.Text = res_mod.t_layer_col
        t_len.Text = res_mod.t_layer
        pd1_pb.Text = res_mod.pd1x_layer_col
        pd1_len.Text = res_mod.pd1x_layer
        pd20_pb.Text = res_mod.pd20_layer_col
        pd20_len.Text = res_mod.pd20_layer
        pdb2_pb.Text = res_mod.pdb2_layer_col
        pdb2_len.Text = res_mod.pdb2_layer
        pd2_pb.Text = res_mod.pd22_layer_col
        pd2_len.Text = res_mod.pd22_layer
        pd_merge_pb.Text = res_mod.pdm_layer_col
        pd_merge_len.Text = res_mod.pdm_layer
        cdr_pb.Text = res_mod.co_layer_col
        cat_dia_ring_len.Text = res_mod.cou_layer
        ret_pb.Text = res_mod.s11_layer_col
        ret_len.Text = res_mod.s1_layer
        rem_pb.Text = res_mod.s2_layer_col
        rem_len.Text = res_mod.s2_layer
        key_pb.Text = res_mod.key_layer_col
        key_len.Text = res_mod.key_layer
        spare_1_len.Text = res_mod.sp1_layer
        spare_2_len.Text = res_mod.sp22_layer
        spare_1_pb.Text = res_mod.sp1_layer_col
        spare_2_pb.Text = res_mod.sp2_layer_col
        group_len.Text = res_mod.group_layer
        group_pb.Text = res_mod.group_layer_col
        dia_circ_len.Text = res_mod.dia_layer
        cshad_1_len.Text = res_mod.sss_layer
        ushad_1_len.Text = res_mod.uss_layer
        tcp_rpa_1h_len.Text = res_mod.tcp_rpa_1h_layer
        group_text_len.Text = res_mod.group_text_layer
        dc_pb.Text = res_mod.dia_layer_col
        cshad_1_pb.Text = res_mod.ss_layer_col
        ushad_1_pb.Text = res_mod.uss_layer_col
        tcp_rpa_1h_pb.Text = res_mod.tcp_rpa_1h_layer_col
        group_text_pb.Text = res_mod.group_text_layer_col
        uch_pb.Text = res_mod.canuxh_layer_col
        uch_len.Text = res_mod.cauh_layer
        esh_pb.Text = res_mod.ssha_layer_col
        esh_len.Text = res_mod.ssha_layer
        ush_pb.Text = res_mod.ussh_layer_col
        ush_len.Text = res_mod.ussh_layer
        blh_len.Text = res_mod.grouph_layer
        blh_pb.Text = res_mod.grouph_layer_col
        uc_tcp_pb.Text = res_mod.uc_tcp_layer_col
        uc_tcp_len.Text = res_mod.uc_tcp_layer
        st_ob_len.Text = res_mod.Stump_layer
        mi_ob_len.Text = res_mod.Missing_layer
        re_ob_len.Text = res_mod.Reference_layer
        sh_ob_len.Text = res_mod.Shrub_layer
        wo_ob_len.Text = res_mod.Woodland_layer
        sm_ob_len.Text = res_mod.Small_Tree_layer
        he_ob_len.Text = res_mod.Hedgerow_layer
        st_ob_pb.Text = res_mod.Stump_layer_col
        mi_ob_pb.Text = res_mod.Missing_layer_col
        re_ob_pb.Text = res_mod.Reference_layer_col
        sh_ob_pb.Text = res_mod.Shrub_layer_col
        wo_ob_pb.Text = res_mod.Woodland_layer_col
        sm_ob_pb.Text = res_mod.Small_Tree_layer_col
        he_ob_pb.Text = res_mod.Hedgerow_layer_col
    End Sub
    ''' <summary>
    ''' The five-element arrays cat_merge, cat_uc_flag and cat_ss_flag map indexes 0 to 4 onto the
    ''' boxes numbered 1 to 5 or lettered a to e. pxys_lb.SelectedIndex must receive -1 or a valid
    ''' item index, or the ListBox throws ArgumentOutOfRangeException.
    ''' </summary>
    Private Sub reset_genm()
        pax_tb.Text = res_mod.plot_x_adja
        pay_tb.Text = res_mod.plot_y_adj
        pxys_but.Checked = res_mod.plot_adjust_sc_flag
        pxys_lb.SelectedIndex = res_mod.plot_adjust_sc_data
        pxya_but.Checked = res_mod.plot_adjust_flag
        pca_but.Checked = res_mod.plot_angle_flaga
        cat_rpa1.Checked = res_mod.cat_merge(0)
        cat_rpa2.Checked = res_mod.cat_merge(1)
        cat_rpa3.Checked = res_mod.cat_merge(2)
        cat_rpa4.Checked = res_mod.cat_merge(3)
        cat_rpa5.Checked = res_mod.cat_merge(4)
        merge_mult_sb.Checked = res_mod.cat_mergar
        merge_mult_sb2.Checked = res_mod.cat_merger2
        uc_cat_a.Checked = res_mod.cat_uc_flag(0)
        uc_cat_b.Checked = res_mod.cat_uc_flag(1)
        uc_cat_c.Checked = res_mod.cat_uc_flag(2)
        uc_cat_d.Checked = res_mod.cat_uc_flag(3)
        uc_cat_e.Checked = res_mod.cat_uc_flag(4)
        ss_cat_a.Checked = res_mod.cat_ss_flag(0)
        ss_cat_b.Checked = res_mod.cat_ss_flag(1)
        ss_cat_c.Checked = res_mod.cat_ss_flag(2)
        ss_cat_d.Checked = res_mod.cat_ss_flag(3)
        ss_cat_e.Checked = res_mod.cat_ss_flag(4)
    End Sub
    Private Sub ressy_layer()
    End Sub
    ''' <summary>
    ''' Restores the ten text-order lists from column 0 of text_plat_order, rows 0 to 9, and then
    ''' calls rezik once the controls are set. dsp_sscrn writes only column 1, so previewing never
    ''' overwrites these stored values.
    ''' </summary>
    Private Sub reset_plot_settings()
        gridd.Checked = res_mod.show_grid
        pitt.Checked = res_mod.show_points
        tdo_l1.SelectedIndex = res_mod.text_plat_order(0, 0)
        tdo_l2.SelectedIndex = res_mod.text_plat_order(1, 0)
        tdo_l3.SelectedIndex = res_mod.text_plat_order(2, 0)
        tdo_l4.SelectedIndex = res_mod.text_plat_order(3, 0)
        tdo_l5.SelectedIndex = res_mod.text_plat_order(4, 0)
        tdo_l6.SelectedIndex = res_mod.text_plat_order(5, 0)
        tdo_l7.SelectedIndex = res_mod.text_plat_order(6, 0)
        tdo_l8.SelectedIndex = res_mod.text_plat_order(7, 0)
        tdo_l9.SelectedIndex = res_mod.text_plat_order(8, 0)
        tdo_l10.SelectedIndex = res_mod.text_plat_order(9, 0)
        rezik()
    End Sub
    ''' <summary>
    ''' Draws two short vertical strokes at x1 + 4/10 of wsize, from 1/10 to 2/10 and from 6/10 to
    ''' 7/10 below y1. With wsize 50 and x1, y1 at 0, both are at x 20, spanning y 5 to 10 and y 30
    ''' to 35.
    ''' </summary>
    Private Sub dsp_div(ByVal wsize As Single)
        res_mod.x_gra.DrawLine(Pens.Black, res_mod.x1 + wsize / 10 * 4, res_mod.y1 + wsize / 10 * 1, res_mod.x1 + wsize / 10 * 4, res_mod.y1 + wsize / 10 * 2)
        res_mod.x_gra.DrawLine(Pens.Black, res_mod.x1 + wsize / 10 * 4, res_mod.y1 + wsize / 10 * 6, res_mod.x1 + wsize / 10 * 4, res_mod.y1 + wsize / 10 * 7)
    End Sub
    ''' <summary>
    ''' Draws one vertical stroke at x1 + 2/10 of wsize, from 7/10 to 8/10 below y1. With wsize 50
    ''' it is at x 10, from y 35 to 40.
    ''' </summary>
    Private Sub dsp_dot(ByVal wsize As Single)
        res_mod.x_gra.DrawLine(Pens.Black, res_mod.x1 + wsize / 10 * 2, res_mod.y1 + wsize / 10 * 7, res_mod.x1 + wsize / 10 * 2, res_mod.y1 + wsize / 10 * 8)
    End Sub
    Private Sub dsp_sscrn()
        ' Redraws only while the first tab of tc1 is showing; on other tabs nothing, not even
        ' p_changes, is touched.
        If tc1.SelectedIndex = 0 Then
            ' Returning here, before p_changes is set, means a suppressed call also leaves the
            ' changed flag alone.
            If do_not_dsp Then
                Exit Sub
            End If
            p_changes = True
            ' The old bitmap and graphics are disposed before replacements are made at sb's
            ' current size, so a resized sb gets a matching bitmap. A zero width or height makes
            ' the Bitmap constructor throw ArgumentException.
            If Not (res_mod.x_bit Is Nothing) Then res_mod.x_bit.Dispose()
            If Not (res_mod.x_gra Is Nothing) Then res_mod.x_gra.Dispose()
            res_mod.x_bit = New Bitmap(sb.Width, sb.Height)
            res_mod.x_gra = Graphics.FromImage(res_mod.x_bit)
            sb.Image = res_mod.x_bit
            ' The three checks are independent; if more than one were checked, the last matching
            ' block would set the label.
            If rpa_cir.Checked Then
                rpa_type_lab.Text = "[Circle]"
                rpa_type_lab.ForeColor = Color.DarkGreen
            End If
            If rpa_squ.Checked Then
                rpa_type_lab.Text = "[Square]"
                rpa_type_lab.ForeColor = Color.DarkGreen
            End If
            If rpa_merge.Checked Then
                rpa_type_lab.Text = "[Merge Circles]"
                rpa_type_lab.ForeColor = Color.Red
            End If
            ' tdo_l10 alone gates the copy of all ten selections into column 1, the working column
            ' used for drawing.
            If tdo_l10.SelectedIndex <> -1 Then
                res_mod.text_plat_order(0, 1) = tdo_l1.SelectedIndex
                res_mod.text_plat_order(1, 1) = tdo_l2.SelectedIndex
                res_mod.text_plat_order(2, 1) = tdo_l3.SelectedIndex
                res_mod.text_plat_order(3, 1) = tdo_l4.SelectedIndex
                res_mod.text_plat_order(4, 1) = tdo_l5.SelectedIndex
                res_mod.text_plat_order(5, 1) = tdo_l6.SelectedIndex
                res_mod.text_plat_order(6, 1) = tdo_l7.SelectedIndex
                res_mod.text_plat_order(7, 1) = tdo_l8.SelectedIndex
                res_mod.text_plat_order(8, 1) = tdo_l9.SelectedIndex
                res_mod.text_plat_order(9, 1) = tdo_l10.SelectedIndex
            End If
            ' dnp_angie starts at 0 on every call. It takes the typed angle only when pca_but is
            ' checked and routines.chk_negnumber_string_is_legal accepts the text.
            res_mod.dnp_angie = 0
            If pca_but.Checked Then
                If routines.chk_negnumber_string_is_legal(angie_tb.Text) = True Then
                    res_mod.dnp_angie = angie_tb.Text
                End If
            End If
            res_mod.dnp_angie_flg = pca_but.Checked
            rr_pan.Enabled = rr_3.Checked
            ' Slots 0 and 1 of the per-type arrays always get the same tree/group value; slots
            ' from 2 up are filled per object type further down.
            res_mod.dnp_dtwta(0) = text_ty.Checked
            res_mod.dnp_dtwta(1) = text_ty.Checked
            res_mod.dnp_side = nsides_box.Value
            res_mod.dnp_side2 = nperim_box.Value
            res_mod.dnp_side3 = freq_box.Value
            ' In merge mode the perimeter count is replaced by 360 divided by the frequency; for
            ' example, freq_box 8 gives 45.
            If rpa_merge.Checked Then
                res_mod.dnp_side2 = 360 / res_mod.dnp_side3
            End If
            res_mod.dnp_points = pitt.Checked
            res_mod.dnp_grid = gridd.Checked
            res_mod.dnp_pd2 = tp2_cbox.Checked
            res_mod.dnp_pd1a = tp_cbox.Checked
            res_mod.dnp_pref_pd20 = tp20_cbox.Checked
            res_mod.dnp_pref_pdws = tpws_cbox.Checked
            res_mod.dnp_pref_text = t_cbox.Checked
            res_mod.dnp_tpz_ws_val = 1000
            If norm_wsrb.Checked = True Then
                res_mod.dnp_tpz_ws_type = 0
            Else
                res_mod.dnp_tpz_ws_type = 1
            End If
            res_mod.dnp_fsb = fsb_cbox.Checked
            res_mod.dnp_nseww = nsew_cbox.Checked
            res_mod.dnp_canopy = cano_cabox.Checked
            res_mod.dnp_canopyu = canou_cabox.Checked
            res_mod.dnp_hatch = hatch_cbox.Checked
            res_mod.dnp_ring = ocirc_cbox.Checked
            res_mod.dnp_cati = cat_cbox.Checked
            res_mod.dnp_rr = rr_cbox.Checked
            res_mod.dnp_diam = dia_cbox.Checked
            res_mod.dnp_fdiam = dia_fcbox.Checked
            res_mod.dnp_bl = bl_cbox.Checked
            ' The symbol type defaults to 0 and becomes 1 only when tb_fp is checked.
            res_mod.dnp_stype(0) = 0
            res_mod.dnp_stype(1) = 0
            If tb_fp.Checked Then
                res_mod.dnp_stype(0) = 1
                res_mod.dnp_stype(1) = 1
            End If
            res_mod.dnp_stsize(0) = sizer_text.Value
            res_mod.dnp_stsize(1) = sizer_text.Value
            res_mod.dnp_gt_type(0) = tgt_pos.SelectedIndex
            res_mod.dnp_gt_type(1) = tgt_pos.SelectedIndex
            res_mod.dnp_gtsize(0) = gsizer_txt.Value
            res_mod.dnp_gtsize(1) = gsizer_txt.Value
            res_mod.dnp_bwsize(0) = tree_blw.Value
            res_mod.dnp_bwsize(1) = tree_blw.Value
            res_mod.dnp_osize(0) = sizer_offset.Value
            res_mod.dnp_osize(1) = sizer_offset.Value
            res_mod.dnp_csiza(0) = sizer_cat.Value
            res_mod.dnp_csiza(1) = sizer_cat.Value
            ' The pref_sym_ and dnp_sym_ fields get the same control values, so the saved
            ' preferences and the drawing settings stay equal.
            res_mod.pref_sym_tri_outersize = sizer_tri.Value
            res_mod.pref_sym_rect_outersize = sizer_rect.Value
            res_mod.pref_sym_squ_outersize = sizer_squ.Value
            res_mod.pref_sym_dub_outersize = sizer_dub.Value
            res_mod.pref_sym_linesize = sizer_slw.Value
            res_mod.pref_sym_line_switch = sym_line_sw.Checked
            res_mod.dnp_sym_tri_outersize = sizer_tri.Value
            res_mod.dnp_sym_rect_outersize = sizer_rect.Value
            res_mod.dnp_sym_squ_outersize = sizer_squ.Value
            res_mod.dnp_sym_dub_outersize = sizer_dub.Value
            res_mod.dnp_sym_linesize = sizer_slw.Value
            res_mod.dnp_sym_line_switch = sym_line_sw.Checked
            res_mod.dnp_rsize = sizer_rr.Value
            res_mod.dnp_shad = rr_shade.Checked
            res_mod.dnp_ushade = rr_ushade.Checked
            res_mod.dnp_blw(0) = tree_sblw.Checked
            res_mod.dnp_blw(1) = tree_sblw.Checked
            ' If none of the three is checked, dnp_rpa_type keeps whatever value it had from
            ' earlier.
            If rpa_cir.Checked Then res_mod.dnp_rpa_type = 0
            If rpa_squ.Checked Then res_mod.dnp_rpa_type = 1
            If rpa_merge.Checked Then res_mod.dnp_rpa_type = 2

            ' Only indexes 0 and 1 are handled; any other selection leaves dnp_rpa_meth unchanged.
            If tpz_meth_combo.SelectedIndex = 0 Then res_mod.dnp_rpa_meth = 0
            If tpz_meth_combo.SelectedIndex = 1 Then res_mod.dnp_rpa_meth = 1

            res_mod.dnp_dflw = dflw.Checked
            res_mod.dnp_dclw = dclw.Checked
            res_mod.dnp_dslw = dslw.Checked
            res_mod.dnp_udslw = udslw.Checked
            res_mod.dnp_udclw = udclw.Checked
            res_mod.dnp_dflw_size = dflw_val.Value
            res_mod.dnp_dclw_size = dclw_val.Value
            res_mod.dnp_dslw_size = dslw_val.Value
            res_mod.dnp_udslw_size = udslw_val.Value
            res_mod.dnp_udclw_size = udclw_val.Value
            ' These three check boxes are stored as the integers 1 and 0, not as Booleans.
            If text_hb.Checked Then
                res_mod.dnp_text_headingz = 1
            Else
                res_mod.dnp_text_headingz = 0
            End If
            If text_su.Checked Then
                res_mod.dnp_text_su = 1
            Else
                res_mod.dnp_text_su = 0
            End If
            If text_cfl.Checked Then
                res_mod.dnp_text_cfla = 1
            Else
                res_mod.dnp_text_cfla = 0
            End If
            ' Object types use array slots offset by 2 from so_box's index, past the two
            ' tree/group slots; index 0 writes slot 2. With no selection (-1), these writes land
            ' in slot 1.
            res_mod.dnp_stsize(so_box.SelectedIndex + 2) = stump_th.Value
            res_mod.dnp_gtsize(so_box.SelectedIndex + 2) = stump_gth.Value
            res_mod.dnp_osize(so_box.SelectedIndex + 2) = stump_to.Value
            res_mod.dnp_csiza(so_box.SelectedIndex + 2) = stump_osz.Value
            res_mod.dnp_bwsize(so_box.SelectedIndex + 2) = stump_blw.Value
            res_mod.dnp_dtwta(so_box.SelectedIndex + 2) = stump_dtc.Checked
            res_mod.dnp_stype(so_box.SelectedIndex + 2) = stump_st.SelectedIndex
            res_mod.dnp_ttype(so_box.SelectedIndex + 2) = stump_tx.SelectedIndex
            res_mod.dnp_gt_type(so_box.SelectedIndex + 2) = sgt_pos.SelectedIndex
            res_mod.dnp_blw(so_box.SelectedIndex + 2) = stump_sblw.Checked
            ' The preview plots a single entry: index 0, with a total of 1.
            res_mod.true_plot_array(0) = 0
            res_mod.true_plot_total = 1

            ' The Mid statement overwrites the first two characters of prefs_treee_b in place,
            ' without changing its length.
            Mid(res_mod.prefs_treee_b, 1, 2) = "A1"
            ' A negative last_ds1 leaves force_cat_sym_type as it was.
            If last_ds1 >= 0 Then res_mod.force_cat_sym_type = last_ds1
            ' The branches match the exact tab captions, so renaming a tab silently stops its
            ' preview from drawing.
            If tabby.SelectedTab.Text = "Tree/Group Settings" Then
                If waggy.SelectedTab.Text = "Boundary" Then
                    ' prefz is a copy of a stored preference string with character 3 set to a type
                    ' letter and character 23 to "T" or "B". do_new_plopp then draws it into the
                    ' region starting at (1,1) with sb's size.
                    res_mod.prefz = res_mod.prefs_grup2
                    Mid(res_mod.prefz, 3, 1) = "G"
                    Mid(res_mod.prefz, 23, 1) = "B"
                    res_mod.do_new_plopp(1, 1, sb.Width, sb.Height, 1, get_pcm, get_pce, get_pcl, get_pcp)
                Else
                    res_mod.prefz = res_mod.prefs_treee_a & res_mod.prefs_treee_b
                    Mid(res_mod.prefz, 3, 1) = "T"
                    Mid(res_mod.prefz, 23, 1) = "T"
                    res_mod.do_new_plopp(1, 1, sb.Width, sb.Height, 1, get_pcm, get_pce, get_pcl, get_pcp)
                End If
            End If
            ' The object preview draws twice on the same bitmap: first the tree string tagged "T",
            ' then prefs_grup tagged "B". Both take their type letter from typ_text_list at the
            ' same +2 offset used for the arrays above.
            If tabby.SelectedTab.Text = "Object Settings" Then
                res_mod.prefz = res_mod.prefs_treee_a & res_mod.prefs_treee_b
                Mid(res_mod.prefz, 3, 1) = res_mod.typ_text_list(1, so_box.SelectedIndex + 2)
                Mid(res_mod.prefz, 23, 1) = "T"
                res_mod.do_new_plopp(1, 1, sb.Width, sb.Height, 1, get_pcm, get_pce, get_pcl, get_pcp)
                res_mod.prefz = res_mod.prefs_grup
                Mid(res_mod.prefz, 3, 1) = res_mod.typ_text_list(1, so_box.SelectedIndex + 2)
                Mid(res_mod.prefz, 23, 1) = "B"
                res_mod.do_new_plopp(1, 1, sb.Width, sb.Height, 1, get_pcm, get_pce, get_pcl, get_pcp)
            End If
            ' Repaints sb so the bitmap drawn above appears on screen.
            sb.Refresh()
        End If
    End Sub
    ''' <summary>
    ''' Disposes the designer components container when disposing is true, then hands off to the
    ''' base Form.
    ''' </summary>
    Protected Overrides Sub Dispose(ByVal disposing As Boolean)
        If disposing AndAlso components IsNot Nothing Then
            components.Dispose()
        End If
        MyBase.Dispose(disposing)
    End Sub
End Class
