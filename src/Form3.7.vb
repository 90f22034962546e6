' Reads the plotting-preference controls on this form, checks them, and copies their state into
' preference variables held outside this file. get_acad_txt and get_acad_col check a layer name
' and a colour number. They show a message box and return "" or -1 when the input is invalid.
' unload_plot_prefz first needs chkop to find at least one plot item ticked, then validates the
' angle and offset texts and the layers. Only after all those checks pass does it write the
' fields. Slots 0 and 1 of the per-type arrays both take the same control value, while slots 2-8
' are copied from the matching ref_ arrays.
Imports System.Math
Partial Friend Class Form3
    Inherits System.Windows.Forms.Form

    ''' <summary>
    ''' Returns the trimmed name if it has 1-255 characters, each being $, _, -, space, a digit or
    ''' an ASCII letter; otherwise it shows an error and returns "". For example, "Trees 1" passes,
    ''' while "Tree#1" fails at '#'. Spaces are only kept inside the name because the ends are
    ''' trimmed first.
    ''' </summary>
    Private Function get_acad_txt(ByVal acap As String) As String
        acap = Trim(acap)
        Dim kk As Short
        Dim ccode As Boolean = False
        ' Empty or over-long input jumps straight to the error block with ccode still False.
        If acap = "" Then GoTo abt_country
        If Len(acap) > 255 Then GoTo abt_country
        'check if all chars are legal
        For kk = 1 To Len(acap) Step 1
            ' ccode is reset for each character, and each test below only runs if no earlier test
            ' matched.
            ccode = False
            If ccode = False And Mid(acap, kk, 1) = "$" Then ccode = True
            If ccode = False And Mid(acap, kk, 1) = "_" Then ccode = True
            If ccode = False And Mid(acap, kk, 1) = "-" Then ccode = True
            If ccode = False And Mid(acap, kk, 1) = " " Then ccode = True
            If ccode = False Then
                ' Asc ranges 48-57, 65-90 and 97-122 are the digits, upper-case letters and
                ' lower-case letters.
                If Asc(Mid(acap, kk, 1)) > 47 And Asc(Mid(acap, kk, 1)) < 58 Then ccode = True
            End If
            If ccode = False Then
                If Asc(Mid(acap, kk, 1)) > 64 And Asc(Mid(acap, kk, 1)) < 91 Then ccode = True
            End If
            If ccode = False Then
                If Asc(Mid(acap, kk, 1)) > 96 And Asc(Mid(acap, kk, 1)) < 123 Then ccode = True
            End If
            ' The first illegal character leaves the loop with ccode False, so the remaining
            ' characters are not examined.
            If ccode = False Then GoTo abt_country
        Next kk
' Reached either by finishing the loop, where ccode is True from the last character, or by one of
' the GoTo jumps.
abt_country:
        If ccode = False Then
            tp = "Error in Layer Name definition... " & nl & nl
            tp = tp & acap & nl & nl
            tp = tp & "Names must be less than 256 characters in length. " & nl
            tp = tp & "They must have at least 1 character." & nl
            tp = tp & "They can only consist of the following chracters." & nl & nl
            tp = tp & "$ - _    0-9   A-Z   a-z" & nl
            MsgBox(tp, MsgBoxStyle.Critical, "Set Preferences")
            ' Callers must treat the empty string as failure.
            Return ""
        End If
        Return acap
    End Function
    ''' <summary>
    ''' Accepts only a string of digits whose value is 0-255 and returns that value; any other input
    ''' shows an error and returns -1. For example, "007" gives 7, while "300", "-5" and "" all give
    ''' -1.
    ''' </summary>
    Private Function get_acad_col(ByVal acap As String) As Short
        acap = Trim(acap)
        Dim kk As Short
        Dim ccode As Boolean = False
        If acap = "" Then GoTo abt_country
        'check if all chars are legal
        For kk = 1 To Len(acap) Step 1
            ccode = False
            If Asc(Mid(acap, kk, 1)) > 47 And Asc(Mid(acap, kk, 1)) < 58 Then
                ccode = True
            Else
                ccode = False
                GoTo abt_country
            End If
            If ccode = False Then GoTo abt_country
        Next kk
abt_country:
        Dim col As Short
        col = 256
        ' Checking Val before assigning means a long digit string such as "99999" is never put
        ' into the Short col, where it would overflow.
        If ccode = True And Val(acap) <= 255 Then
            col = Val(acap)
        End If
        ' Catches the 256 sentinel, which covers illegal characters, empty input and values above
        ' 255.
        If col < 0 Or col > 255 Then ccode = False
        If ccode = False Then
            tp = "Error in Layer Colour definition... " & nl & nl
            tp = tp & "Colour values must be between 0-255. " & nl
            tp = tp & "They must have at least 1 character." & nl
            tp = tp & "They can only consist of the following chracters." & nl & nl
            tp = tp & "0-9" & nl
            MsgBox(tp, MsgBoxStyle.Critical, "Set Preferences")
            Return -1
        End If
        Return col
    End Function
    ''' <summary>
    ''' Returns True as soon as any one of these sixteen boxes is ticked; other boxes such as
    ''' fsb_cbox and bl_cbox don't count as a plot item.
    ''' </summary>
    Private Function chkop() As Boolean
        If cat_cbox.Checked = True Then Return True
        If ocirc_cbox.Checked = True Then Return True
        If dia_cbox.Checked = True Then Return True
        If dia_fcbox.Checked = True Then Return True
        If rr_cbox.Checked = True Then Return True
        If t_cbox.Checked = True Then Return True
        If cano_cabox.Checked = True Then Return True
        If hatch_cbox.Checked = True Then Return True
        If nsew_cbox.Checked = True Then Return True
        If canou_cabox.Checked = True Then Return True
        If tp_cbox.Checked = True Then Return True
        If tpws_cbox.Checked = True Then Return True
        If tp20_cbox.Checked = True Then Return True
        If tp2_cbox.Checked = True Then Return True
        If rr_shade.Checked = True Then Return True
        If rr_ushade.Checked = True Then Return True
        Return False
    End Function
    ''' <summary>
    ''' Returns False with a message, and without setting any of the fields below, if nothing is
    ''' selected or a check fails; otherwise it stores every control's state and returns True.
    ''' </summary>
    Private Function unload_plot_prefz() As Boolean
        Dim kkk As Short
        If chkop() = False Then
            MsgBox("You must select at least 1 item for plotting!", MsgBoxStyle.Exclamation, "Error")
            Return False
        End If
        If error_chk_neg_number_string_is_legal(angie_tb.Text, 0) = False Then Return False
        If error_chk_neg_number_string_is_legal(pax_tb.Text, 1) = False Then Return False
        If error_chk_neg_number_string_is_legal(pay_tb.Text, 1) = False Then Return False
        ' This layer check runs before any field is written; the call with True at the end runs
        ' after all of them.
        If chk_retn_layers(False) = False Then Return False

        unload_wippeg(last_ipp)

        ' CDbl depends on the three text checks above having accepted these strings; unchecked
        ' text here could throw.
        plot_x_adja = CDbl(pax_tb.Text)
        plot_y_adj = CDbl(pay_tb.Text)
        plot_angler = CDbl(angie_tb.Text)

        zrataa = zbar.Value
        arate = abar.Value

        ' Stored as a number: 0 when norm_wsrb is checked, otherwise 1.
        If norm_wsrb.Checked = True Then rpa_ws_type = 0 Else rpa_ws_type = 1
        pref_text = t_cbox.Checked
        pref_pd20 = tp20_cbox.Checked
        pref_pdws = tpws_cbox.Checked
        pref_pd2 = tp2_cbox.Checked
        pref_pd1a = tp_cbox.Checked
        pref_nsew = nsew_cbox.Checked
        pref_fsb = fsb_cbox.Checked
        pref_shad = rr_shade.Checked
        pref_ushade = rr_ushade.Checked
        pref_canopy = cano_cabox.Checked
        pref_canopyu = canou_cabox.Checked
        pref_hatch = hatch_cbox.Checked
        pref_ring = ocirc_cbox.Checked
        pref_cati = cat_cbox.Checked

        pref_fdiam = dia_fcbox.Checked
        pref_diam = dia_cbox.Checked
        pref_bl = bl_cbox.Checked
        ' Slots 0 and 1 take the same control in each pair below; the form has no separate control
        ' for each slot.
        pref_dsptextwithtaga(0) = text_ty.Checked
        pref_dsptextwithtaga(1) = text_ty.Checked

        pref_rrr = rr_cbox.Checked
        pref_add_mult_cls = gen_add_cats.Checked
        pref_add_mult_clz_num = gen_add_cats_num.Checked
        autolayinstall = aildp.Checked
        autolayinstall_user = aiul.Checked
        pref_dflw = dflw.Checked
        pref_dclw = dclw.Checked
        pref_udclw = udclw.Checked
        pref_dslw = dslw.Checked
        pref_udslw = udslw.Checked
        pref_f_width = dflw_val.Value
        pref_c_widtt = dclw_val.Value
        pref_uc_width = udclw_val.Value
        pref_s_width = dslw_val.Value
        pref_us_width = udslw_val.Value

        pref_stxt_height(0) = sizer_text.Value
        pref_stxt_height(1) = sizer_text.Value
        pref_mtxt_height(0) = gsizer_txt.Value
        pref_mtxt_height(1) = gsizer_txt.Value
        pref_txt_offset(0) = sizer_offset.Value
        pref_txt_offset(1) = sizer_offset.Value
        pref_rsize = sizer_rr.Value
        pref_sym_tri_outersize = sizer_tri.Value
        pref_sym_rect_outersize = sizer_rect.Value
        pref_sym_squ_outersize = sizer_squ.Value
        pref_sym_dub_outersize = sizer_dub.Value
        pref_sym_linesize = sizer_slw.Value
        pref_sym_line_switch = sym_line_sw.Checked
        pref_sym_outersize(0) = sizer_cat.Value
        pref_sym_outersize(1) = sizer_cat.Value
        If text_cfl.Checked = True Then pref_text_cfla = 1 Else pref_text_cfla = 0
        If text_su.Checked = True Then pref_text_su = 1 Else pref_text_su = 0

        If text_hb.Checked = True Then pref_text_headingz = 1 Else pref_text_headingz = 0
        pref_btext_type(0) = tgt_pos.SelectedIndex
        pref_btext_type(1) = tgt_pos.SelectedIndex
        pref_boundry_wid(0) = tree_blw.Value
        pref_boundry_wid(1) = tree_blw.Value
        pref_use_gpoly(0) = tree_sblw.Checked
        pref_use_gpoly(1) = tree_sblw.Checked

        ' Slots 2-8 are not edited on this form and are copied unchanged from the ref_ arrays, so
        ' every array here needs at least index 8.
        For kkk = 2 To 8 Step 1
            pref_stxt_height(kkk) = ref_stxt_height(kkk)
            pref_mtxt_height(kkk) = ref_mtxt_height(kkk)
            pref_txt_offset(kkk) = ref_txt_offset(kkk)
            pref_sym_outersize(kkk) = ref_sym_outersiz(kkk)
            pref_boundry_wid(kkk) = ref_boundry_wid(kkk)
            pref_dsptextwithtaga(kkk) = ref_dsptextwithtag(kkk)
            pref_sym_typa(kkk) = ref_sym_type(kkk)
            pref_text_type(kkk) = ref_text_type(kkk)
            pref_btext_type(kkk) = ref_btext_type(kkk)
            pref_use_gpoly(kkk) = ref_use_gpoly(kkk)
        Next kkk
        ' A ticked tb_fp sets symbol type 1 for slots 0 and 1; otherwise both get 0.
        If tb_fp.Checked = True Then
            pref_sym_typa(1) = 1
            pref_sym_typa(0) = 1
        Else
            pref_sym_typa(1) = 0
            pref_sym_typa(0) = 0
        End If

        ' Defaults to 2 when neither rr_1 nor rr_2 is checked; if both were checked, rr_2 would
        ' win because it is tested last.
        plot_rr_method = 2
        If rr_1.Checked = True Then plot_rr_method = 0
        If rr_2.Checked = True Then plot_rr_method = 1

        show_points = pitt.Checked
        show_grid = gridd.Checked
        cat_merge(0) = cat_rpa1.Checked
        cat_merge(1) = cat_rpa2.Checked
        cat_merge(2) = cat_rpa3.Checked
        cat_merge(3) = cat_rpa4.Checked
        cat_merge(4) = cat_rpa5.Checked
        cat_mergar = merge_mult_sb.Checked

        cat_merger2 = merge_mult_sb2.Checked
        text_style_name = tsn_box.Text

        plot_can_entity = get_pce()
        plot_can_line = get_pcl()
        plot_can_method = get_pcm()
        pref_menu = tc1.SelectedIndex

        cpta_1 = dpt_1.Text
        cpta_2 = dpt_2.Text
        cpta_3 = dpt_3.Text
        cpta_4 = dpt_4.Text
        cpta_5 = dpt_5.Text
        cpta_6 = dpt_6.Text
        cpta_7 = dpt_7.Text
        cpta_8 = dpt_8.Text
        cpta_9a = dpt_9.Text
        cpta_10 = dpt_10.Text
        cpta_11 = dpt_11.Text
        cpta_12 = dpt_12.Text
        cpta_13 = dpt_13.Text
        cpta_14 = dpt_14.Text

        set_dc_lay = sdccc.Checked
        set_bl_lay = sblcc.Checked
        set_ax_lay = salcc.Checked
        set_cic_lay = scccc.Checked
        set_ae_lay = satecl.Checked
        set_aec_lay = satz.Checked
        set_txt_lay = stx.Checked
        ' Reset to 0 first so that an unchecked astp always gives 0.
        plot_read_xy = 0
        If astp.Checked = True Then plot_read_xy = 1

        plot_tpz2m_point = freq_box.Value
        plot_tpz222_point = nperim_box.Value
        plot_tpz2_point = nsides_box.Value

        cat_uc_flag(0) = uc_cat_a.Checked
        cat_uc_flag(1) = uc_cat_b.Checked
        cat_uc_flag(2) = uc_cat_c.Checked
        cat_uc_flag(3) = uc_cat_d.Checked
        cat_uc_flag(4) = uc_cat_e.Checked

        cat_ss_flag(0) = ss_cat_a.Checked
        cat_ss_flag(1) = ss_cat_b.Checked
        cat_ss_flag(2) = ss_cat_c.Checked
        cat_ss_flag(3) = ss_cat_d.Checked
        cat_ss_flag(4) = ss_cat_e.Checked
        plot_to_tstyle = pt_cb.Checked
        auto_insert_tstyle = ts_cb.Checked
        auto_insert_layer = ill_cb.Checked
        plot_can_points = get_pcp()
        ' Unlike plot_rr_method, these have no default, so if no button is checked or the combo
        ' index is neither 0 nor 1 (such as -1), the earlier value is kept.
        If rpa_cir.Checked = True Then plot_tpz2_typa = 0
        If rpa_squ.Checked = True Then plot_tpz2_typa = 1
        If rpa_merge.Checked = True Then plot_tpz2_typa = 2
        If tpz_meth_combo.SelectedIndex = 0 Then plot_tpz2_meth = 0
        If tpz_meth_combo.SelectedIndex = 1 Then plot_tpz2_meth = 1
        plot_adjust_sc_flag = pxys_but.Checked
        plot_adjust_flag = pxya_but.Checked
        plot_angle_flaga = pca_but.Checked

        plot_adjust_sc_data = pxys_lb.SelectedIndex

        ' These flags are stored as 1 or 0 rather than as Booleans, and each one is cleared before
        ' its box is tested.
        cat_rr_flag(0) = 0 : If c1rr_d.Checked = True Then cat_rr_flag(0) = 1
        cat_rr_flag(1) = 0 : If c2rr_d.Checked = True Then cat_rr_flag(1) = 1
        cat_rr_flag(2) = 0 : If c3rr_d.Checked = True Then cat_rr_flag(2) = 1
        cat_rr_flag(3) = 0 : If c4rr_d.Checked = True Then cat_rr_flag(3) = 1
        cat_rr_flag(4) = 0 : If c5rr_d.Checked = True Then cat_rr_flag(4) = 1

        ' Only column 0 of text_plat_order is filled, with rows 0-9 taking the ten combo
        ' selections.
        text_plat_order(0, 0) = tdo_l1.SelectedIndex
        text_plat_order(1, 0) = tdo_l2.SelectedIndex
        text_plat_order(2, 0) = tdo_l3.SelectedIndex
        text_plat_order(3, 0) = tdo_l4.SelectedIndex
        text_plat_order(4, 0) = tdo_l5.SelectedIndex
        text_plat_order(5, 0) = tdo_l6.SelectedIndex
        text_plat_order(6, 0) = tdo_l7.SelectedIndex
        text_plat_order(7, 0) = tdo_l8.SelectedIndex
        text_plat_order(8, 0) = tdo_l9.SelectedIndex
        text_plat_order(9, 0) = tdo_l10.SelectedIndex

        model_space = rb_mo.Checked
        ' As with plot_tpz2_typa, plot_unit keeps its previous value if none of the four buttons
        ' is checked.
        If rb_1.Checked = True Then plot_unit = 1
        If rb_10.Checked = True Then plot_unit = 10
        If rb_100.Checked = True Then plot_unit = 100
        If rb_1000.Checked = True Then plot_unit = 1000

        match_mopp = mt_dxf.Checked
        tag_zoom_flag = zt_dxf.Checked
        ' The second layer check runs after every field is written, so a failure here only shows a
        ' message and the function still returns True.
        If chk_retn_layers(True) = False Then MsgBox("Error - 445222")
        Return True
    End Function
End Class
