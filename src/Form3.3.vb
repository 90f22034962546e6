' Settings dialog that copies global plot, layer, unit, text and symbol preferences into its
' controls. set_upp fills the general options and ends by calling rezik, which fills the
' preference controls and copies each per-category preference array into the form's own ref_
' working arrays. load_wippet shows one category slot from those arrays in the stump_ controls,
' and unload_wippeg writes edited values back into the same slot. avoid_cana is True while set_upp
' is filling controls and is cleared only at its end. last_ipp records which slot the stump
' controls currently show.
Partial Friend Class Form3
    Inherits System.Windows.Forms.Form

    Public do_not_doo As Boolean = True
    Public do_not_dsp As Boolean = True

    ''' <summary>
    ''' Holds -1 until load_wippet first runs, then the slot number that load_wippet last showed.
    ''' </summary>
    Dim last_ipp As Short = -1
    Public Sub New()
        InitializeComponent()
    End Sub
    ''' <summary>
    ''' Adds the same entry to all ten tdo lists so they keep identical item lists; set_upp relies
    ''' on this when it selects text_plat_order(n, 0) by index in each list.
    ''' </summary>
    Private Sub add_line_item(ByVal asd As String)
        tdo_l1.Items.Add(asd)
        tdo_l2.Items.Add(asd)
        tdo_l3.Items.Add(asd)
        tdo_l4.Items.Add(asd)
        tdo_l5.Items.Add(asd)
        tdo_l6.Items.Add(asd)
        tdo_l7.Items.Add(asd)
        tdo_l8.Items.Add(asd)
        tdo_l9.Items.Add(asd)
        tdo_l10.Items.Add(asd)


    End Sub
    ''' <summary>
    ''' Starts True and is set True again at the top of set_upp; it stays True while controls are
    ''' filled and is cleared only as the last step.
    ''' </summary>
    Dim avoid_cana As Boolean = True
    ''' <summary>
    ''' Each option group is cleared or defaulted first and then the matching radio is checked. A
    ''' stored value outside the handled cases leaves its group unchanged or unchecked.
    ''' </summary>
    Friend Sub set_upp()
        avoid_cana = True
        If model_space = True Then
            rb_mo.Checked = True
            rb_pa.Checked = False
        Else
            rb_mo.Checked = False
            rb_pa.Checked = True
        End If
        astp.Checked = False

        If plot_read_xy = 1 Then astp.Checked = True

        sblcc.Checked = set_bl_lay
        salcc.Checked = set_ax_lay
        sdccc.Checked = set_dc_lay
        scccc.Checked = set_cic_lay
        satecl.Checked = set_ae_lay
        satz.Checked = set_aec_lay
        stx.Checked = set_txt_lay
        angie_tb.Text = plot_angler

        ' Out-of-range values are reset to 0 in the global itself, not only in the display. For
        ' example, a stored 7 becomes 0 and pm0_rb is checked.
        If plot_can_method > 4 Then plot_can_method = 0
        If plot_can_method = 0 Then pm0_rb.Checked = True
        If plot_can_method = 1 Then pm1_rb.Checked = True
        If plot_can_method = 2 Then pm2_rb.Checked = True
        If plot_can_method = 3 Then pm3_rb.Checked = True
        If plot_can_method = 4 Then pm4_rb.Checked = True
        ' Both radios are unchecked first, so a flag other than 0 or 1 leaves neither option
        ' selected for that category.
        c1rr_s.Checked = False : c1rr_d.Checked = False
        If cat_rr_flag(0) = 0 Then c1rr_s.Checked = True
        If cat_rr_flag(0) = 1 Then c1rr_d.Checked = True
        c2rr_s.Checked = False : c2rr_d.Checked = False
        If cat_rr_flag(1) = 0 Then c2rr_s.Checked = True
        If cat_rr_flag(1) = 1 Then c2rr_d.Checked = True
        c3rr_s.Checked = False : c3rr_d.Checked = False
        If cat_rr_flag(2) = 0 Then c3rr_s.Checked = True
        If cat_rr_flag(2) = 1 Then c3rr_d.Checked = True
        c4rr_s.Checked = False : c4rr_d.Checked = False
        If cat_rr_flag(3) = 0 Then c4rr_s.Checked = True
        If cat_rr_flag(3) = 1 Then c4rr_d.Checked = True
        c5rr_s.Checked = False : c5rr_d.Checked = False
        If cat_rr_flag(4) = 0 Then c5rr_s.Checked = True
        If cat_rr_flag(4) = 1 Then c5rr_d.Checked = True
        ' plot_can_entity above 1 and plot_can_line above 2 are written back as 0 before the
        ' radios are set.
        If plot_can_entity > 1 Then plot_can_entity = 0
        If plot_can_entity = 0 Then sp_rb.Checked = True
        If plot_can_entity = 1 Then pl_rb.Checked = True
        If plot_can_line > 2 Then plot_can_line = 0
        If plot_can_line = 0 Then cl_rb.Checked = True
        If plot_can_line = 1 Then bl_rb.Checked = True
        If plot_can_line = 2 Then nli_rb.Checked = True

        tsn_box.Text = text_style_name
        pt_cb.Checked = plot_to_tstyle
        ts_cb.Checked = auto_insert_tstyle
        ill_cb.Checked = auto_insert_layer
        mt_dxf.Checked = match_mopp
        zt_dxf.Checked = tag_zoom_flag


        'setup bit here to setup the units thing and stuff...
        do_sana()
        If plot_unit = 1 Then
            rb_1.Checked = True
            rb_1000.Checked = False
            rb_10.Checked = False
            rb_100.Checked = False
        End If
        If plot_unit = 10 Then
            rb_10.Checked = True
            rb_1000.Checked = False
            rb_1.Checked = False
            rb_100.Checked = False
        End If
        If plot_unit = 100 Then
            rb_100.Checked = True
            rb_1000.Checked = False
            rb_1.Checked = False
            rb_10.Checked = False
        End If
        If plot_unit = 1000 Then
            rb_1000.Checked = True
            rb_1.Checked = False
            rb_10.Checked = False
            rb_100.Checked = False
        End If
        rr_1.Checked = False
        rr_2.Checked = False
        rr_3.Checked = False
        If plot_rr_method = 0 Then rr_1.Checked = True
        If plot_rr_method = 1 Then rr_2.Checked = True
        If plot_rr_method = 2 Then rr_3.Checked = True

        dpt_1.Text = cpta_1 'after.
        dpt_2.Text = cpta_2 'after.
        dpt_3.Text = cpta_3 'after.
        dpt_4.Text = cpta_4 'after.
        dpt_5.Text = cpta_5 'after.
        dpt_6.Text = cpta_6 'after.
        dpt_7.Text = cpta_7 'after.
        dpt_8.Text = cpta_8 'after.
        dpt_9.Text = cpta_9a 'after.
        dpt_10.Text = cpta_10 'after.
        dpt_11.Text = cpta_11 'after.
        dpt_12.Text = cpta_12 'after.
        dpt_13.Text = cpta_13 'after.
        dpt_14.Text = cpta_14 'after.

        ' These indices point into the item lists built by add_line_item, so those lists must
        ' already be filled before set_upp runs.
        tdo_l1.SelectedIndex = text_plat_order(0, 0) 'after.
        tdo_l2.SelectedIndex = text_plat_order(1, 0) 'after.
        tdo_l3.SelectedIndex = text_plat_order(2, 0) 'after.
        tdo_l4.SelectedIndex = text_plat_order(3, 0) 'after.
        tdo_l5.SelectedIndex = text_plat_order(4, 0) 'after.
        tdo_l6.SelectedIndex = text_plat_order(5, 0) 'after.
        tdo_l7.SelectedIndex = text_plat_order(6, 0) 'after.
        tdo_l8.SelectedIndex = text_plat_order(7, 0) 'after.
        tdo_l9.SelectedIndex = text_plat_order(8, 0) 'after.
        tdo_l10.SelectedIndex = text_plat_order(9, 0) 'after.
        nsides_box.Value = plot_tpz2_point 'after.
        nperim_box.Value = plot_tpz222_point 'after.
        freq_box.Value = plot_tpz2m_point 'after.
        gridd.Checked = show_grid 'after.
        pitt.Checked = show_points 'after.


        ' The combo starts at index 0, so a method other than 0 or 1 shows as the first entry.
        tpz_meth_combo.SelectedIndex = 0
        If plot_tpz2_meth = 0 Then tpz_meth_combo.SelectedIndex = 0
        If plot_tpz2_meth = 1 Then tpz_meth_combo.SelectedIndex = 1
        If plot_tpz2_typa = 0 Then
            rpa_cir.Checked = True
            rpa_squ.Checked = False
            rpa_merge.Checked = False
        End If
        If plot_tpz2_typa = 1 Then
            rpa_cir.Checked = False
            rpa_squ.Checked = True
            rpa_merge.Checked = False
        End If
        If plot_tpz2_typa = 2 Then
            rpa_merge.Checked = True
            rpa_squ.Checked = False
            rpa_cir.Checked = False
        End If
        ' Maps a point count to its combo position: 1, 3, 5, 10, 15, 30, 45 and 90 give indices 0
        ' through 7. For example, 30 selects index 5, and an unlisted count such as 20 keeps index
        ' 0.
        canopy_pts_combo.SelectedIndex = 0
        If plot_can_points = 1 Then canopy_pts_combo.SelectedIndex = 0
        If plot_can_points = 3 Then canopy_pts_combo.SelectedIndex = 1
        If plot_can_points = 5 Then canopy_pts_combo.SelectedIndex = 2
        If plot_can_points = 10 Then canopy_pts_combo.SelectedIndex = 3
        If plot_can_points = 15 Then canopy_pts_combo.SelectedIndex = 4
        If plot_can_points = 30 Then canopy_pts_combo.SelectedIndex = 5
        If plot_can_points = 45 Then canopy_pts_combo.SelectedIndex = 6
        If plot_can_points = 90 Then canopy_pts_combo.SelectedIndex = 7
        ' rezik runs while avoid_cana is still True, so the preference controls are also filled
        ' under the guard.
        rezik()
        avoid_cana = False
    End Sub
    ''' <summary>
    ''' The first controls show slot 0 of the per-category preference arrays. The loop then copies
    ''' slots 0 to 8 into the ref_ working arrays, and load_wippet shows the selected slot from that
    ''' copy. The working copy must be filled before load_wippet reads it.
    ''' </summary>
    Private Sub rezik()

        gen_add_cats_num.Checked = pref_add_mult_clz_num
        gen_add_cats.Checked = pref_add_mult_cls 'after.
        aildp.Checked = autolayinstall 'after.
        aiul.Checked = autolayinstall_user 'after.

        tp2_cbox.Checked = pref_pd2 'after.
        tp_cbox.Checked = pref_pd1a 'after.
        tp20_cbox.Checked = pref_pd20 'after.
        tpws_cbox.Checked = pref_pdws 'after.
        t_cbox.Checked = pref_text 'after.
        ' Any rpa_ws_type other than 0 selects ws_wsrb.
        If rpa_ws_type = 0 Then
            norm_wsrb.Checked = True
            ws_wsrb.Checked = False
        Else
            ws_wsrb.Checked = True
            norm_wsrb.Checked = False
        End If
        rr_shade.Checked = pref_shad 'after.
        rr_ushade.Checked = pref_ushade 'after.
        zbar.Value = zrataa 'after.

        abar.Value = arate 'after.
        hatch_cbox.Checked = pref_hatch 'after.

        nsew_cbox.Checked = pref_nsew
        fsb_cbox.Checked = pref_fsb
        cano_cabox.Checked = pref_canopy
        canou_cabox.Checked = pref_canopyu
        ocirc_cbox.Checked = pref_ring

        dia_fcbox.Checked = pref_fdiam 'after.
        cat_cbox.Checked = pref_cati 'after.
        dia_cbox.Checked = pref_diam 'after.
        bl_cbox.Checked = pref_bl 'after.
        text_ty.Checked = pref_dsptextwithtaga(0)
        rr_cbox.Checked = pref_rrr 'after.
        dflw.Checked = pref_dflw 'after.
        dclw.Checked = pref_dclw 'after.
        dslw.Checked = pref_dslw 'after.
        udslw.Checked = pref_udslw 'after.
        udclw.Checked = pref_udclw 'after.

        dflw_val.Value = pref_f_width 'after.
        dclw_val.Value = pref_c_widtt 'after.
        dslw_val.Value = pref_s_width 'after.
        udslw_val.Value = pref_us_width 'after.
        udclw_val.Value = pref_uc_width 'after.
        sizer_tri.Value = pref_sym_tri_outersize
        sizer_rect.Value = pref_sym_rect_outersize
        sizer_squ.Value = pref_sym_squ_outersize
        sizer_dub.Value = pref_sym_dub_outersize
        sizer_slw.Value = pref_sym_linesize
        sym_line_sw.Checked = pref_sym_line_switch
        tree_sblw.Checked = pref_use_gpoly(0)
        gsizer_txt.Value = pref_mtxt_height(0)
        sizer_text.Value = pref_stxt_height(0) 'after.
        sizer_offset.Value = pref_txt_offset(0) 'after.
        sizer_cat.Value = pref_sym_outersize(0) 'after.
        tree_blw.Value = pref_boundry_wid(0) 'after.
        tgt_pos.SelectedIndex = pref_btext_type(0)
        Dim ipp As Short
        ' Fills slots 0 through 8. Each ref_ array is declared with upper bound 9, so slot 9 is
        ' never filled by this loop.
        For ipp = 0 To 8
            ref_stxt_height(ipp) = pref_stxt_height(ipp) 'after.
            ref_mtxt_height(ipp) = pref_mtxt_height(ipp) 'after.
            ref_txt_offset(ipp) = pref_txt_offset(ipp) 'after.
            ref_sym_outersiz(ipp) = pref_sym_outersize(ipp) 'after.
            ref_boundry_wid(ipp) = pref_boundry_wid(ipp) 'after.
            ref_dsptextwithtag(ipp) = pref_dsptextwithtaga(ipp) 'after.
            ref_sym_type(ipp) = pref_sym_typa(ipp) 'after.
            ref_text_type(ipp) = pref_text_type(ipp) 'after.
            ref_btext_type(ipp) = pref_btext_type(ipp) 'after.
            ref_use_gpoly(ipp) = pref_use_gpoly(ipp)
        Next
        load_wippet()
        ' tb_fp is checked only when the symbol type in slot 1 is exactly 1.
        If ref_sym_type(1) = 1 Then
            tb_fp.Checked = True
        Else
            tb_fp.Checked = False
        End If
        sizer_rr.Value = pref_rsize
        ' These three text flags are numeric; any nonzero value checks the box.
        If pref_text_headingz <> 0 Then
            text_hb.Checked = True
        Else
            text_hb.Checked = False
        End If
        If pref_text_cfla <> 0 Then
            text_cfl.Checked = True
        Else
            text_cfl.Checked = False
        End If
        If pref_text_su <> 0 Then
            text_su.Checked = True
        Else
            text_su.Checked = False
        End If
    End Sub
    ''' <summary>
    ''' Working copies of the per-category preferences, indexed by slot (0 to 9). rezik fills them
    ''' from the pref_ arrays, and the stump_ controls edit them one slot at a time.
    ''' </summary>
    Dim ref_btext_type(9) As Byte
    Dim ref_sym_type(9) As Byte
    Dim ref_sym_outersiz(9) As Short
    Dim ref_boundry_wid(9) As Short
    Dim ref_stxt_height(9) As Short
    Dim ref_mtxt_height(9) As Short
    Dim ref_txt_offset(9) As Short
    Dim ref_text_type(9) As Byte
    Dim ref_dsptextwithtag(9) As Boolean
    Dim ref_use_gpoly(9) As Boolean
    ''' <summary>
    ''' Only slots 2 through 8 are written back. Slots 0, 1 and 9 are ignored, so values edited for
    ''' them in the stump controls are not kept. Numeric box values are converted to Short with
    ''' CShort.
    ''' </summary>
    Private Sub unload_wippeg(ByVal ippet As Short)
        If ippet > 1 And ippet < 9 Then
            ref_stxt_height(ippet) = CShort(stump_th.Value) '_text
            ref_mtxt_height(ippet) = CShort(stump_gth.Value) '_text
            ref_txt_offset(ippet) = CShort(stump_to.Value)
            ref_sym_outersiz(ippet) = CShort(stump_osz.Value)
            ref_boundry_wid(ippet) = CShort(stump_blw.Value)
            ref_dsptextwithtag(ippet) = stump_dtc.Checked
            ref_sym_type(ippet) = stump_st.SelectedIndex
            ref_text_type(ippet) = stump_tx.SelectedIndex
            ref_btext_type(ippet) = sgt_pos.SelectedIndex
            ref_use_gpoly(ippet) = stump_sblw.Checked
        End If
    End Sub
    ''' <summary>
    ''' The slot is the so_box position plus 2, so the first entry (index 0) shows slot 2 and index
    ''' 6 shows slot 8. The slot is saved in last_ipp before the controls are filled.
    ''' </summary>
    Private Sub load_wippet()
        Dim ippet As Short
        ippet = CShort(so_box.SelectedIndex + 2)
        last_ipp = ippet
        stump_th.Value = ref_stxt_height(ippet) '_text
        stump_gth.Value = ref_mtxt_height(ippet) '_text
        stump_to.Value = ref_txt_offset(ippet)
        stump_osz.Value = ref_sym_outersiz(ippet)
        stump_blw.Value = ref_boundry_wid(ippet)
        stump_dtc.Checked = ref_dsptextwithtag(ippet)
        stump_st.SelectedIndex = ref_sym_type(ippet)
        stump_tx.SelectedIndex = ref_text_type(ippet)

        ' A stored value above 1 is clamped to 1 in the working array itself before it is
        ' selected. For example, 3 becomes 1, and unload_wippeg would later store that 1.
        If ref_btext_type(ippet) > 1 Then ref_btext_type(ippet) = 1
        sgt_pos.SelectedIndex = ref_btext_type(ippet)
        stump_sblw.Checked = ref_use_gpoly(ippet)
    End Sub
End Class
