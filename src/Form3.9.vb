Imports System.IO
Partial Class Form3
    Inherits System.Windows.Forms.Form


    Private Sub set_canbox()
        If avoid_cana = True Then
            Return
        End If
        bl_rb.Enabled = True
        nli_rb.Enabled = True
        canopy_pts_combo.Enabled = True
        If pm1_rb.Checked = True Then
            canopy_pts_combo.SelectedIndex = 7
            canopy_pts_combo.Enabled = False
        End If
        If pm2_rb.Checked = True Then
            canopy_pts_combo.SelectedIndex = 6
            canopy_pts_combo.Enabled = False
        End If
        If pm3_rb.Checked = True Then
            canopy_pts_combo.SelectedIndex = 6
            canopy_pts_combo.Enabled = False
        End If
        If sp_rb.Checked = True Then
            bl_rb.Enabled = False
            If bl_rb.Checked = True Then
                cl_rb.Checked = True
            End If
        End If
        If canopy_pts_combo.Text <> "360" Then
            bl_rb.Enabled = False
            nli_rb.Enabled = False
            cl_rb.Checked = True
        End If
    End Sub

    Private Sub tp2_cbox_CheckedChanged(ByVal sender As System.Object, ByVal e As System.EventArgs) Handles tp2_cbox.CheckedChanged
        dsp_sscrn()
    End Sub

    Private Sub Button4_Click(ByVal sender As System.Object, ByVal e As System.EventArgs) Handles Button4.Click
        tp = edit_box("Enter Text Style Name", tsn_box.Text).ToUpper
        If tp = ibr Then
            Return
        End If
        If chk_style_name(tp) = False Then
            Return
        End If
        tsn_box.Text = tp
    End Sub

    Private Sub Form3_MouseLeave(ByVal sender As Object, ByVal e As System.EventArgs) Handles Me.MouseLeave

    End Sub

    Private Sub hatch_cbox_CheckedChanged(ByVal sender As System.Object, ByVal e As System.EventArgs) Handles hatch_cbox.CheckedChanged
        If do_not_doo = True Then
            Return
        End If
        dsp_sscrn()
    End Sub


    Private Sub Button1_Click_1(ByVal sender As System.Object, ByVal e As System.EventArgs) Handles Button1.Click
        tp = "Each colour is identified by an AutoCAD Colour Index (ACI) number, an integer from 1 through 255. The base colours are assigned as follows: " & nl
        tp = tp & nl & nl
        tp = tp & "1 - Red" & nl
        tp = tp & "2 - Yellow" & nl
        tp = tp & "3 - Green" & nl
        tp = tp & "4 - Cyan" & nl
        tp = tp & "5 - Blue" & nl
        tp = tp & "6 - Magenta" & nl
        tp = tp & "7 - White/Black" & nl
        MsgBox(tp, MsgBoxStyle.Information, "AutoCAD Colour Information")
    End Sub

    Private Sub Button5_Click(ByVal sender As System.Object, ByVal e As System.EventArgs) Handles Button5.Click
        Me.Close()
    End Sub

    Private Sub tc1_SelectedIndexChanged(ByVal sender As System.Object, ByVal e As System.EventArgs) Handles tc1.SelectedIndexChanged
        dsp_sscrn()
    End Sub


    Private Sub sp_rb_CheckedChanged(ByVal sender As System.Object, ByVal e As System.EventArgs)
        set_canbox()
    End Sub

    Private Sub pl_rb_CheckedChanged(ByVal sender As System.Object, ByVal e As System.EventArgs)
        set_canbox()
    End Sub

    Private Sub pm0_rb_CheckedChanged(ByVal sender As System.Object, ByVal e As System.EventArgs)
        set_canbox()
    End Sub

    Private Sub pm1_rb_CheckedChanged(ByVal sender As System.Object, ByVal e As System.EventArgs)
        set_canbox()
    End Sub

    Private Sub pm2_rb_CheckedChanged(ByVal sender As System.Object, ByVal e As System.EventArgs)
        set_canbox()
    End Sub

    Private Sub pm3_rb_CheckedChanged(ByVal sender As System.Object, ByVal e As System.EventArgs)
        set_canbox()
    End Sub

    Private Sub pm4_rb_CheckedChanged(ByVal sender As System.Object, ByVal e As System.EventArgs)
        set_canbox()
    End Sub

    Private Sub gridd_CheckedChanged(ByVal sender As System.Object, ByVal e As System.EventArgs) Handles gridd.CheckedChanged
        dsp_sscrn()
    End Sub

    Private Sub pitt_CheckedChanged(ByVal sender As System.Object, ByVal e As System.EventArgs) Handles pitt.CheckedChanged
        dsp_sscrn()
    End Sub

    Private Sub help_cpa_Click(ByVal sender As System.Object, ByVal e As System.EventArgs)
        snippet("Pref_0")
    End Sub

    Private Sub Button9_Click(ByVal sender As System.Object, ByVal e As System.EventArgs)
        snippet("Pref_1")
    End Sub

    Private Sub Button14_Click(ByVal sender As System.Object, ByVal e As System.EventArgs) Handles Button14.Click
        snippet("Pref_5")
    End Sub

    Private Sub Button13_Click(ByVal sender As System.Object, ByVal e As System.EventArgs)
        snippet("Pref_6")
    End Sub

    Private Sub Button16_Click(ByVal sender As System.Object, ByVal e As System.EventArgs) Handles Button16.Click
        snippet("Pref_8")
    End Sub

    Private Sub Button27_Click(ByVal sender As System.Object, ByVal e As System.EventArgs) Handles Button27.Click
        If do_changes_diaga("reset", 0) = False Then
            Return
        End If
        dpt_1.Text = "Tag: "
        dpt_2.Text = "Name: "
        dpt_3.Text = "Cat: "
        dpt_4.Text = "Dia: "
        dpt_5.Text = "Hgt: "
        dpt_6.Text = "Age: "
        dpt_7.Text = "RPA(r): "
        dpt_8.Text = "RPA(a): "
        dpt_9.Text = "L/Hgt: "
        dpt_10.Text = "TPO: "
        dpt_11.Text = "U/Hgt: "
        dpt_12.Text = "RPA(s): "
        dpt_13.Text = "Latn: "
        dpt_14.Text = "FSB: "
    End Sub

    Private Sub Button26_Click(ByVal sender As System.Object, ByVal e As System.EventArgs) Handles Button26.Click
        snippet("Pref_abby")
    End Sub

    Private Sub rr_cbox_CheckedChanged(ByVal sender As System.Object, ByVal e As System.EventArgs) Handles rr_cbox.CheckedChanged
        dsp_sscrn()
    End Sub

    Private Sub rr_3_CheckedChanged(ByVal sender As System.Object, ByVal e As System.EventArgs) Handles rr_3.CheckedChanged
        dsp_sscrn()
    End Sub

    Private Sub rr_2_CheckedChanged(ByVal sender As System.Object, ByVal e As System.EventArgs) Handles rr_2.CheckedChanged
        dsp_sscrn()
    End Sub

    Private Sub rr_1_CheckedChanged(ByVal sender As System.Object, ByVal e As System.EventArgs) Handles rr_1.CheckedChanged
        dsp_sscrn()
    End Sub

    Private Sub Button32_Click(ByVal sender As System.Object, ByVal e As System.EventArgs) Handles Button32.Click
        snippet("show_tpz")
    End Sub

    Private Sub Button28_Click(ByVal sender As System.Object, ByVal e As System.EventArgs) Handles Button28.Click
        snippet("rr")
    End Sub

    Private Sub canou_cabox_CheckedChanged(ByVal sender As System.Object, ByVal e As System.EventArgs) Handles canou_cabox.CheckedChanged
        dsp_sscrn()
    End Sub

    Private Sub rr_shade_CheckedChanged(ByVal sender As System.Object, ByVal e As System.EventArgs) Handles rr_shade.CheckedChanged
        dsp_sscrn()
    End Sub

    Private Sub rr_ushade_CheckedChanged(ByVal sender As System.Object, ByVal e As System.EventArgs) Handles rr_ushade.CheckedChanged
        dsp_sscrn()
    End Sub

    Private Sub ComboBox1_SelectedIndexChanged_1(ByVal sender As System.Object, ByVal e As System.EventArgs) Handles tdo_l10.SelectedIndexChanged
        dsp_sscrn()
    End Sub

    Private Sub sizer_text_ValueChanged(ByVal sender As System.Object, ByVal e As System.EventArgs) Handles sizer_text.ValueChanged
        dsp_sscrn()
    End Sub

    Private Sub sizer_offset_ValueChanged_1(ByVal sender As System.Object, ByVal e As System.EventArgs) Handles sizer_offset.ValueChanged
        dsp_sscrn()
    End Sub

    Private Sub CheckBox4_CheckedChanged(ByVal sender As System.Object, ByVal e As System.EventArgs) Handles text_hb.CheckedChanged
        dsp_sscrn()
    End Sub

    Private Sub CheckBox3_CheckedChanged(ByVal sender As System.Object, ByVal e As System.EventArgs) Handles text_ty.CheckedChanged
        dsp_sscrn()
    End Sub

    Private Sub ComboBox10_SelectedIndexChanged(ByVal sender As System.Object, ByVal e As System.EventArgs) Handles tdo_l1.SelectedIndexChanged
        dsp_sscrn()
    End Sub

    Private Sub tdo_2_SelectedIndexChanged(ByVal sender As System.Object, ByVal e As System.EventArgs) Handles tdo_l2.SelectedIndexChanged
        dsp_sscrn()
    End Sub

    Private Sub tdo_l3_SelectedIndexChanged_1(ByVal sender As System.Object, ByVal e As System.EventArgs) Handles tdo_l3.SelectedIndexChanged
        dsp_sscrn()
    End Sub

    Private Sub tdo_l4_SelectedIndexChanged_1(ByVal sender As System.Object, ByVal e As System.EventArgs) Handles tdo_l4.SelectedIndexChanged
        dsp_sscrn()
    End Sub

    Private Sub tdo_l5_SelectedIndexChanged_1(ByVal sender As System.Object, ByVal e As System.EventArgs) Handles tdo_l5.SelectedIndexChanged
        dsp_sscrn()
    End Sub

    Private Sub tdo_l6_SelectedIndexChanged_1(ByVal sender As System.Object, ByVal e As System.EventArgs) Handles tdo_l6.SelectedIndexChanged
        dsp_sscrn()
    End Sub

    Private Sub tdo_l7_SelectedIndexChanged_1(ByVal sender As System.Object, ByVal e As System.EventArgs) Handles tdo_l7.SelectedIndexChanged
        dsp_sscrn()
    End Sub

    Private Sub tdo_l8_SelectedIndexChanged_1(ByVal sender As System.Object, ByVal e As System.EventArgs) Handles tdo_l8.SelectedIndexChanged
        dsp_sscrn()
    End Sub

    Private Sub tdo_l9_SelectedIndexChanged_1(ByVal sender As System.Object, ByVal e As System.EventArgs) Handles tdo_l9.SelectedIndexChanged
        dsp_sscrn()
    End Sub

    Private Sub sizer_cat_ValueChanged(ByVal sender As System.Object, ByVal e As System.EventArgs) Handles sizer_cat.ValueChanged
        dsp_sscrn()
    End Sub

    Private Sub sizer_rr_ValueChanged(ByVal sender As System.Object, ByVal e As System.EventArgs) Handles sizer_rr.ValueChanged
        dsp_sscrn()
    End Sub

    Private Sub dflw_val_ValueChanged(ByVal sender As System.Object, ByVal e As System.EventArgs)
        dsp_sscrn()
    End Sub

    Private Sub dflw_CheckedChanged(ByVal sender As System.Object, ByVal e As System.EventArgs)
        dsp_sscrn()
    End Sub

    Private Sub dclw_CheckedChanged(ByVal sender As System.Object, ByVal e As System.EventArgs)
        dsp_sscrn()
    End Sub

    Private Sub dclw_val_ValueChanged(ByVal sender As System.Object, ByVal e As System.EventArgs)
        dsp_sscrn()
    End Sub

    Private Sub pm0_rb_CheckedChanged_1(ByVal sender As System.Object, ByVal e As System.EventArgs) Handles pm0_rb.CheckedChanged
        set_canbox()
        dsp_sscrn()
    End Sub

    Private Sub sp_rb_CheckedChanged_1(ByVal sender As System.Object, ByVal e As System.EventArgs) Handles sp_rb.CheckedChanged
        set_canbox()
        dsp_sscrn()
    End Sub

    Private Sub pl_rb_CheckedChanged_1(ByVal sender As System.Object, ByVal e As System.EventArgs) Handles pl_rb.CheckedChanged
        set_canbox()
        dsp_sscrn()
    End Sub

    Private Sub pm1_rb_CheckedChanged_1(ByVal sender As System.Object, ByVal e As System.EventArgs) Handles pm1_rb.CheckedChanged
        set_canbox()
        dsp_sscrn()
    End Sub

    Private Sub pm2_rb_CheckedChanged_1(ByVal sender As System.Object, ByVal e As System.EventArgs) Handles pm2_rb.CheckedChanged
        set_canbox()
        dsp_sscrn()
    End Sub

    Private Sub pm3_rb_CheckedChanged_1(ByVal sender As System.Object, ByVal e As System.EventArgs) Handles pm3_rb.CheckedChanged
        set_canbox()
        dsp_sscrn()
    End Sub

    Private Sub pm4_rb_CheckedChanged_1(ByVal sender As System.Object, ByVal e As System.EventArgs) Handles pm4_rb.CheckedChanged
        set_canbox()
        dsp_sscrn()
    End Sub

    Private Sub cl_rb_CheckedChanged(ByVal sender As System.Object, ByVal e As System.EventArgs) Handles cl_rb.CheckedChanged
        set_canbox()
        dsp_sscrn()
    End Sub

    Private Sub bl_rb_CheckedChanged(ByVal sender As System.Object, ByVal e As System.EventArgs) Handles bl_rb.CheckedChanged
        set_canbox()
        dsp_sscrn()
    End Sub

    Private Sub nli_rb_CheckedChanged(ByVal sender As System.Object, ByVal e As System.EventArgs) Handles nli_rb.CheckedChanged
        set_canbox()
        dsp_sscrn()
    End Sub

    Private Sub canopy_pts_combo_SelectedIndexChanged(ByVal sender As System.Object, ByVal e As System.EventArgs) Handles canopy_pts_combo.SelectedIndexChanged
        If avoid_cana = True Then
            Return
        End If
        set_canbox()
        dsp_sscrn()
    End Sub

    Private Sub dclw_val_Click(ByVal sender As System.Object, ByVal e As System.EventArgs) Handles dclw_val.Click

    End Sub

    Private Sub dclw_val_ValueChanged_1(ByVal sender As System.Object, ByVal e As System.EventArgs) Handles dclw_val.ValueChanged
        set_canbox()
        dsp_sscrn()
    End Sub

    Private Sub dclw_CheckedChanged_1(ByVal sender As System.Object, ByVal e As System.EventArgs) Handles dclw.CheckedChanged
        set_canbox()
        dsp_sscrn()
    End Sub

    Private Sub pca_but_CheckedChanged(ByVal sender As System.Object, ByVal e As System.EventArgs) Handles pca_but.CheckedChanged
        set_canbox()
        dsp_sscrn()
    End Sub

    Private Sub inc_by50_CheckedChanged(ByVal sender As System.Object, ByVal e As System.EventArgs)

    End Sub

    Private Sub rpa_squ_CheckedChanged_1(ByVal sender As System.Object, ByVal e As System.EventArgs) Handles rpa_squ.CheckedChanged
        If rpa_squ.Checked = True Then
            rpa_cir.Checked = False
            rpa_merge.Checked = False
        End If
        dsp_sscrn()
    End Sub

    Private Sub rpa_cir_CheckedChanged_1(ByVal sender As System.Object, ByVal e As System.EventArgs) Handles rpa_cir.CheckedChanged
        If rpa_cir.Checked = True Then
            rpa_squ.Checked = False
            rpa_merge.Checked = False
        End If
        dsp_sscrn()
    End Sub

    Private Sub nperim_box_ValueChanged(ByVal sender As System.Object, ByVal e As System.EventArgs) Handles nperim_box.ValueChanged
        dsp_sscrn()
    End Sub

    Private Sub tpz_meth_combo_SelectedIndexChanged(ByVal sender As System.Object, ByVal e As System.EventArgs) Handles tpz_meth_combo.SelectedIndexChanged
        dsp_sscrn()
    End Sub

    Private Sub nsides_box_ValueChanged_1(ByVal sender As System.Object, ByVal e As System.EventArgs) Handles nsides_box.ValueChanged
        dsp_sscrn()
    End Sub

    Private Sub dflw_val_ValueChanged_1(ByVal sender As System.Object, ByVal e As System.EventArgs) Handles dflw_val.ValueChanged
        dsp_sscrn()
    End Sub

    Private Sub dflw_CheckedChanged_1(ByVal sender As System.Object, ByVal e As System.EventArgs) Handles dflw.CheckedChanged
        dsp_sscrn()
    End Sub

    Private Sub TabPage11_Click(ByVal sender As System.Object, ByVal e As System.EventArgs) Handles TabPage11.Click

    End Sub

    Private Sub tabby_SelectedIndexChanged(ByVal sender As System.Object, ByVal e As System.EventArgs) Handles tabby.SelectedIndexChanged
        dsp_sscrn()
    End Sub

    Private Sub tabby_TabIndexChanged(ByVal sender As System.Object, ByVal e As System.EventArgs) Handles tabby.TabIndexChanged

    End Sub

    Private Sub stump_pd_CheckedChanged(ByVal sender As System.Object, ByVal e As System.EventArgs)
        dsp_sscrn()
    End Sub

    Private Sub stump_st_SelectedIndexChanged(ByVal sender As System.Object, ByVal e As System.EventArgs) Handles stump_st.SelectedIndexChanged
        dsp_sscrn()
    End Sub

    Private Sub stump_tx_SelectedIndexChanged(ByVal sender As System.Object, ByVal e As System.EventArgs) Handles stump_tx.SelectedIndexChanged
        dsp_sscrn()
    End Sub

    Private Sub stump_isz_ValueChanged(ByVal sender As System.Object, ByVal e As System.EventArgs)
        dsp_sscrn()
    End Sub

    Private Sub stump_osz_ValueChanged(ByVal sender As System.Object, ByVal e As System.EventArgs) Handles stump_osz.ValueChanged
        dsp_sscrn()
    End Sub

    Private Sub stump_dtc_CheckedChanged(ByVal sender As System.Object, ByVal e As System.EventArgs) Handles stump_dtc.CheckedChanged
        dsp_sscrn()
    End Sub

    Private Sub stump_th_ValueChanged(ByVal sender As System.Object, ByVal e As System.EventArgs) Handles stump_th.ValueChanged
        dsp_sscrn()
    End Sub

    Private Sub stump_to_ValueChanged(ByVal sender As System.Object, ByVal e As System.EventArgs) Handles stump_to.ValueChanged
        dsp_sscrn()
    End Sub

    Private Sub stump_blw_ValueChanged(ByVal sender As System.Object, ByVal e As System.EventArgs) Handles stump_blw.ValueChanged
        dsp_sscrn()
    End Sub

    Private Sub stump_sblw_CheckedChanged(ByVal sender As System.Object, ByVal e As System.EventArgs) Handles stump_sblw.CheckedChanged
        dsp_sscrn()
    End Sub

    Private Sub tree_blw_ValueChanged(ByVal sender As System.Object, ByVal e As System.EventArgs) Handles tree_blw.ValueChanged
        dsp_sscrn()
    End Sub

    Private Sub tree_sblw_CheckedChanged(ByVal sender As System.Object, ByVal e As System.EventArgs) Handles tree_sblw.CheckedChanged
        dsp_sscrn()
    End Sub

    Private Sub waggy_SelectedIndexChanged(ByVal sender As System.Object, ByVal e As System.EventArgs) Handles waggy.SelectedIndexChanged
        dsp_sscrn()
    End Sub

    Private Sub gsizer_txt_ValueChanged(ByVal sender As System.Object, ByVal e As System.EventArgs) Handles gsizer_txt.ValueChanged
        dsp_sscrn()
    End Sub

    Private Sub stump_gth_ValueChanged(ByVal sender As System.Object, ByVal e As System.EventArgs) Handles stump_gth.ValueChanged
        dsp_sscrn()
    End Sub

    Private Sub tgt_pos_SelectedIndexChanged(ByVal sender As System.Object, ByVal e As System.EventArgs) Handles tgt_pos.SelectedIndexChanged
        dsp_sscrn()
    End Sub

    Private Sub sgt_pos_SelectedIndexChanged(ByVal sender As System.Object, ByVal e As System.EventArgs) Handles sgt_pos.SelectedIndexChanged
        dsp_sscrn()
    End Sub

    Private Sub gen_add_cats_CheckedChanged(ByVal sender As System.Object, ByVal e As System.EventArgs) Handles gen_add_cats.CheckedChanged
        dribble()
        dsp_sscrn()
    End Sub

    Private Sub Panel30_Paint(ByVal sender As System.Object, ByVal e As System.Windows.Forms.PaintEventArgs) Handles Panel30.Paint

    End Sub

    Private Sub Button38_Click(ByVal sender As System.Object, ByVal e As System.EventArgs) Handles Button38.Click
        If unload_plot_prefz() = False Then
            Return
        End If
        sfd2.Title = "Save Plotting Preferences"
        sfd2.FileName = pcurr_file
        sfd2.InitialDirectory = user_psave_path
        sfd2.Filter = "ArborCad Plot Settings files (*.aps)|*.aps"
        If sfd2.ShowDialog = Windows.Forms.DialogResult.Cancel Then
            Return
        End If
        user_psave_path = remove_filename(sfd2.FileName)
        pcurr_file = sfd2.FileName
        sw = New IO.StreamWriter(IO.File.Open(pcurr_file, IO.FileMode.Create))
        sw.WriteLine("arborcad_pfx_647_1")
        sw.WriteLine("ArborCAD Plot/File Preference File.")
        sw.WriteLine("Warning: Do not edit this file.")
        sw.WriteLine(" ")
        sw.WriteLine(" ")
        save_varks(0, True)
        sw.Close()
    End Sub

    Private Sub Button37_Click(ByVal sender As System.Object, ByVal e As System.EventArgs) Handles Button37.Click
        ofd2.FileName = pcurr_file
        ofd2.Title = "Load ArborCAD Plot Settings File"
        ofd2.InitialDirectory = user_psave_path
        ofd2.Filter = "ArborCad Plot Settings files (*.aps)|*.aps"
        If ofd2.ShowDialog = Windows.Forms.DialogResult.Cancel Then
            Return
        End If
        If MsgBox("Your current plot settings will be overwritten and lost. This can not be undone." & nl & nl & "Do you wish to proceed with the load process?", MsgBoxStyle.YesNo, "Loading Plot settings File") = MsgBoxResult.No Then
            Return
        End If
        user_psave_path = remove_filename(ofd2.FileName)
        pcurr_file = ofd2.FileName
        If load_a_pref_file(pcurr_file, "arborcad_pfx_647_1") = 0 Then
            do_startup()
        End If
    End Sub

    Private Sub so_box_SelectedIndexChanged(ByVal sender As System.Object, ByVal e As System.EventArgs) Handles so_box.SelectedIndexChanged
        If do_not_dsp = True Then
            Return
        End If
        unload_wippeg(last_ipp)
        load_wippet()
    End Sub

    Private Sub dribble()
        If aildp.Checked = True Then
            aiul.Enabled = True
        Else : aiul.Enabled = False : aiul.Checked = False
        End If
        If gen_add_cats.Checked = True Then
            gen_add_cats_num.Enabled = True
        Else : gen_add_cats_num.Enabled = False : gen_add_cats_num.Checked = False
        End If
    End Sub

    Private Sub aildp_CheckedChanged(ByVal sender As System.Object, ByVal e As System.EventArgs) Handles aildp.CheckedChanged
        dribble()
    End Sub

    Private Sub Button39_Click(ByVal sender As System.Object, ByVal e As System.EventArgs) Handles Button39.Click
        Clipboard.SetDataObject(get_layer_desc, True)
    End Sub

    Private Sub rpa_merge_CheckedChanged(ByVal sender As System.Object, ByVal e As System.EventArgs) Handles rpa_merge.CheckedChanged
        If rpa_merge.Checked = True Then
            rpa_cir.Checked = False
            rpa_squ.Checked = False
        End If
        dsp_sscrn()
    End Sub

    Private Sub freq_box_ValueChanged(ByVal sender As System.Object, ByVal e As System.EventArgs) Handles freq_box.ValueChanged
        dsp_sscrn()
    End Sub

    Private Sub Button22_Click_1(ByVal sender As System.Object, ByVal e As System.EventArgs) Handles Button22.Click
        set_canbox()
        dsp_sscrn()
    End Sub

    Private Sub udclw_val_ValueChanged(ByVal sender As System.Object, ByVal e As System.EventArgs) Handles udclw_val.ValueChanged
        set_canbox()
        dsp_sscrn()
    End Sub

    Private Sub udclw_CheckedChanged(ByVal sender As System.Object, ByVal e As System.EventArgs) Handles udclw.CheckedChanged
        set_canbox()
        dsp_sscrn()
    End Sub

    Private Sub dslw_val_ValueChanged(ByVal sender As System.Object, ByVal e As System.EventArgs) Handles dslw_val.ValueChanged
        dsp_sscrn()
    End Sub

    Private Sub udslw_val_ValueChanged(ByVal sender As System.Object, ByVal e As System.EventArgs) Handles udslw_val.ValueChanged
        dsp_sscrn()
    End Sub

    Private Sub dslw_CheckedChanged(ByVal sender As System.Object, ByVal e As System.EventArgs) Handles dslw.CheckedChanged
        dsp_sscrn()
    End Sub

    Private Sub udslw_CheckedChanged(ByVal sender As System.Object, ByVal e As System.EventArgs) Handles udslw.CheckedChanged
        dsp_sscrn()
    End Sub

    Private Sub CheckBox1_CheckedChanged(ByVal sender As System.Object, ByVal e As System.EventArgs)
        dsp_sscrn()
    End Sub

    Private Sub CheckBox2_CheckedChanged(ByVal sender As System.Object, ByVal e As System.EventArgs)
        dsp_sscrn()
    End Sub


    Private Sub rr_s_Click(ByVal sender As System.Object, ByVal e As System.EventArgs)
    End Sub

    Private Sub mt_dxf_CheckedChanged(ByVal sender As System.Object, ByVal e As System.EventArgs) Handles mt_dxf.CheckedChanged
        do_sana()
    End Sub

    Private Sub do_sana()
        If mt_dxf.Checked = True Then
            zt_dxf.Enabled = True
        Else : zt_dxf.Enabled = False : zt_dxf.Checked = False
        End If
    End Sub

    Private Sub tp20_cbox_CheckedChanged(ByVal sender As System.Object, ByVal e As System.EventArgs) Handles tp20_cbox.CheckedChanged
        dsp_sscrn()
    End Sub

    Private Sub tpws_cbox_CheckedChanged(ByVal sender As System.Object, ByVal e As System.EventArgs) Handles tpws_cbox.CheckedChanged
        dsp_sscrn()
    End Sub

    Private Sub t_cbox_CheckedChanged(ByVal sender As System.Object, ByVal e As System.EventArgs) Handles t_cbox.CheckedChanged
        dsp_sscrn()
    End Sub

    Private Sub norm_wsrb_CheckedChanged(ByVal sender As System.Object, ByVal e As System.EventArgs) Handles norm_wsrb.CheckedChanged
        dsp_sscrn()
    End Sub

    Private Sub Label98_Click(ByVal sender As System.Object, ByVal e As System.EventArgs) Handles Label98.Click

    End Sub

    Private Sub Button15_Click(ByVal sender As System.Object, ByVal e As System.EventArgs) Handles Button15.Click
        snippet("obj_sett")
    End Sub

    Private Sub Button40_Click(ByVal sender As System.Object, ByVal e As System.EventArgs) Handles Button40.Click
        snippet("merge_pl")
    End Sub

    Private Sub Button41_Click(ByVal sender As System.Object, ByVal e As System.EventArgs)
        snippet("ult_can_dsp")
    End Sub

    Private Sub Button43_Click(ByVal sender As System.Object, ByVal e As System.EventArgs)
        snippet("Pref_13")
    End Sub

    Private Sub Button45_Click(ByVal sender As System.Object, ByVal e As System.EventArgs) Handles Button45.Click
        snippet("anim_sett")
    End Sub

    Private Sub Button46_Click(ByVal sender As System.Object, ByVal e As System.EventArgs) Handles Button46.Click
        snippet("dxf_sett")
    End Sub

    Private Sub Button48_Click(ByVal sender As System.Object, ByVal e As System.EventArgs) Handles Button48.Click
        snippet("auto_insl")
    End Sub

    Private Sub Button49_Click(ByVal sender As System.Object, ByVal e As System.EventArgs)
        snippet("laya_2type")
    End Sub

    Private Sub zbar_Scroll(ByVal sender As System.Object, ByVal e As System.EventArgs) Handles zbar.Scroll

    End Sub

    Private Sub zbar_ValueChanged(ByVal sender As System.Object, ByVal e As System.EventArgs) Handles zbar.ValueChanged
        azl.Text = zbar.Value
    End Sub

    Private Sub abar_Scroll(ByVal sender As System.Object, ByVal e As System.EventArgs) Handles abar.Scroll

    End Sub

    Private Sub abar_ValueChanged(ByVal sender As System.Object, ByVal e As System.EventArgs) Handles abar.ValueChanged
        aas.Text = abar.Value
    End Sub

    Private Sub Button12_Click(ByVal sender As System.Object, ByVal e As System.EventArgs) Handles Button12.Click
        snippet("Pref_4")
    End Sub

    Private Sub Button10_Click(ByVal sender As System.Object, ByVal e As System.EventArgs) Handles Button10.Click
        snippet("Pref_2")
    End Sub

    Private Sub Button25_Click(ByVal sender As System.Object, ByVal e As System.EventArgs) Handles Button25.Click
        snippet("Pref_17")
    End Sub

    Private Sub Button11_Click(ByVal sender As System.Object, ByVal e As System.EventArgs) Handles Button11.Click
        snippet("Pref_3")
    End Sub

    Private Sub help_cpa_Click_1(ByVal sender As System.Object, ByVal e As System.EventArgs) Handles help_cpa.Click
        snippet("Pref_0")
    End Sub

    Private Sub Button18_Click(ByVal sender As System.Object, ByVal e As System.EventArgs) Handles Button18.Click
        snippet("Pref_7")
    End Sub

    Private Sub Button19_Click_1(ByVal sender As System.Object, ByVal e As System.EventArgs) Handles Button19.Click
        snippet("Pref_10")
    End Sub

    Private Sub Button20_Click(ByVal sender As System.Object, ByVal e As System.EventArgs) Handles Button20.Click
        snippet("Pref_12")
    End Sub

    Private Sub Button36_Click(ByVal sender As System.Object, ByVal e As System.EventArgs) Handles Button36.Click
        snippet("text_dsp2")
    End Sub

    Private Sub Button33_Click(ByVal sender As System.Object, ByVal e As System.EventArgs) Handles Button33.Click
        snippet("text_dsp")
    End Sub

    Private Sub Button31_Click(ByVal sender As System.Object, ByVal e As System.EventArgs) Handles Button31.Click
        snippet("plot_prefs")
    End Sub

    Private Sub Button34_Click_1(ByVal sender As System.Object, ByVal e As System.EventArgs) Handles Button34.Click
        snippet("dsp_type")
    End Sub

    Private Sub Button53_Click(ByVal sender As System.Object, ByVal e As System.EventArgs) Handles Button53.Click
        snippet("text_cfl")
    End Sub

    Private Sub Button50_Click(ByVal sender As System.Object, ByVal e As System.EventArgs) Handles Button50.Click
        snippet("Pref_14")
    End Sub

    Private Sub Button35_Click_1(ByVal sender As System.Object, ByVal e As System.EventArgs) Handles Button35.Click
        snippet("can_lw")
    End Sub

    Private Sub tb_fp_CheckedChanged(ByVal sender As System.Object, ByVal e As System.EventArgs) Handles tb_fp.CheckedChanged
        dsp_sscrn()
    End Sub

    Private Sub NumericUpDown3_ValueChanged(ByVal sender As System.Object, ByVal e As System.EventArgs) Handles sizer_rect.ValueChanged
        dsp_sscrn()
    End Sub

    Private Sub NumericUpDown4_ValueChanged(ByVal sender As System.Object, ByVal e As System.EventArgs) Handles sizer_squ.ValueChanged
        dsp_sscrn()
    End Sub

    Private Sub NumericUpDown5_ValueChanged(ByVal sender As System.Object, ByVal e As System.EventArgs) Handles sizer_dub.ValueChanged
        dsp_sscrn()
    End Sub

    Private Sub dia_fcbox_CheckedChanged(ByVal sender As System.Object, ByVal e As System.EventArgs) Handles dia_fcbox.CheckedChanged
        do_not_doo = True
        If dia_fcbox.Checked = True Then
            dia_cbox.Checked = False
        End If
        do_not_doo = False
        dsp_sscrn()
    End Sub

    Private Sub cn1_tb_TextChanged(ByVal sender As System.Object, ByVal e As System.EventArgs)

    End Sub

    Private Sub text_cfl_CheckedChanged(ByVal sender As System.Object, ByVal e As System.EventArgs) Handles text_cfl.CheckedChanged
        dsp_sscrn()
    End Sub

    Private Sub ds1_SelectedIndexChanged(ByVal sender As System.Object, ByVal e As System.EventArgs) Handles ds1.SelectedIndexChanged
        If ds1.Text <> "" Then
            last_ds1 = ds1.SelectedIndex
        End If
        dsp_sscrn()
    End Sub

    Private Sub sizer_slw_ValueChanged(ByVal sender As System.Object, ByVal e As System.EventArgs) Handles sizer_slw.ValueChanged
        dsp_sscrn()
    End Sub

    Private Sub Label2_Click(ByVal sender As System.Object, ByVal e As System.EventArgs) Handles Label2.Click

    End Sub

    Private Sub sizer_tri_ValueChanged(ByVal sender As System.Object, ByVal e As System.EventArgs) Handles sizer_tri.ValueChanged
        dsp_sscrn()
    End Sub

    Private Sub sym_line_sw_CheckedChanged(ByVal sender As System.Object, ByVal e As System.EventArgs) Handles sym_line_sw.CheckedChanged
        dsp_sscrn()
    End Sub

    Private Sub Button54_Click(ByVal sender As System.Object, ByVal e As System.EventArgs) Handles Button54.Click
        If do_changes_diaga("ec_lims", 0) = False Then
            Return
        End If
        doem(0)
    End Sub

    Private Function don(ByVal vx As String) As String
        cas1_short = Val(vx)
        Dim x As New colourpicker
        Dim r As DialogResult = x.ShowDialog()
        x.Dispose()
        ' The picker disposed the shared bitmap the preview shows; the next redraw makes a new one.
        sb.Image = Nothing
        If r = Windows.Forms.DialogResult.OK Then
            Return CInt(cas1_short)
        Else
            Return vx
        End If
    End Function

    Private Sub Button55_Click(ByVal sender As System.Object, ByVal e As System.EventArgs) Handles pbut_c1.Click
        pbut_c1.Text = don(pbut_c1.Text)
    End Sub

    Private Sub pbut_c1_TextChanged(ByVal sender As System.Object, ByVal e As System.EventArgs) Handles pbut_c1.TextChanged
        pbut_c1.BackColor = match_acada_colour(Val(pbut_c1.Text))
        pbut_c1.ForeColor = match_forecolor(pbut_c1.BackColor)
    End Sub

    Private Sub pbut_c2_TextChanged(ByVal sender As System.Object, ByVal e As System.EventArgs) Handles pbut_c2.TextChanged
        pbut_c2.BackColor = match_acada_colour(Val(pbut_c2.Text))
        pbut_c2.ForeColor = match_forecolor(pbut_c2.BackColor)
    End Sub

    Private Sub pbut_c3_Click(ByVal sender As System.Object, ByVal e As System.EventArgs) Handles pbut_c3.Click
        pbut_c3.Text = don(pbut_c3.Text)
    End Sub

    Private Sub pbut_c3_TextChanged(ByVal sender As System.Object, ByVal e As System.EventArgs) Handles pbut_c3.TextChanged
        pbut_c3.BackColor = match_acada_colour(Val(pbut_c3.Text))
        pbut_c3.ForeColor = match_forecolor(pbut_c3.BackColor)
    End Sub

    Private Sub pbut_c4_Click(ByVal sender As System.Object, ByVal e As System.EventArgs) Handles pbut_c4.Click
        pbut_c4.Text = don(pbut_c4.Text)
    End Sub

    Private Sub pbut_c4_TextChanged(ByVal sender As System.Object, ByVal e As System.EventArgs) Handles pbut_c4.TextChanged
        pbut_c4.BackColor = match_acada_colour(Val(pbut_c4.Text))
        pbut_c4.ForeColor = match_forecolor(pbut_c4.BackColor)
    End Sub

    Private Sub pbut_c5_Click(ByVal sender As System.Object, ByVal e As System.EventArgs) Handles pbut_c5.Click
        pbut_c5.Text = don(pbut_c5.Text)
    End Sub

    Private Sub pbut_c5_TextChanged(ByVal sender As System.Object, ByVal e As System.EventArgs) Handles pbut_c5.TextChanged
        pbut_c5.BackColor = match_acada_colour(Val(pbut_c5.Text))
        pbut_c5.ForeColor = match_forecolor(pbut_c5.BackColor)
    End Sub

    Private Sub pbut_c2_Click(ByVal sender As System.Object, ByVal e As System.EventArgs) Handles pbut_c2.Click
        pbut_c2.Text = don(pbut_c2.Text)
    End Sub

    Private Sub cdr_pb_Click(ByVal sender As System.Object, ByVal e As System.EventArgs) Handles cdr_pb.Click
        cdr_pb.Text = don(cdr_pb.Text)
    End Sub

    Private Sub dc_rb_Click(ByVal sender As System.Object, ByVal e As System.EventArgs) Handles dc_pb.Click
        dc_pb.Text = don(dc_pb.Text)
    End Sub

    Private Sub cdr_pb_TextChanged(ByVal sender As System.Object, ByVal e As System.EventArgs) Handles cdr_pb.TextChanged
        cdr_pb.BackColor = match_acada_colour(Val(cdr_pb.Text))
        cdr_pb.ForeColor = match_forecolor(cdr_pb.BackColor)
    End Sub

    Private Sub dc_pb_TextChanged(ByVal sender As System.Object, ByVal e As System.EventArgs) Handles dc_pb.TextChanged
        dc_pb.BackColor = match_acada_colour(Val(dc_pb.Text))
        dc_pb.ForeColor = match_forecolor(dc_pb.BackColor)
    End Sub

    Private Sub t_pb_TextChanged(ByVal sender As System.Object, ByVal e As System.EventArgs) Handles t_pb.TextChanged
        t_pb.BackColor = match_acada_colour(Val(t_pb.Text))
        t_pb.ForeColor = match_forecolor(t_pb.BackColor)
    End Sub

    Private Sub t_pb_Click(ByVal sender As System.Object, ByVal e As System.EventArgs) Handles t_pb.Click
        t_pb.Text = don(t_pb.Text)
    End Sub

    Private Sub ret_pb_Click(ByVal sender As System.Object, ByVal e As System.EventArgs) Handles ret_pb.Click
        ret_pb.Text = don(ret_pb.Text)
    End Sub

    Private Sub rem_pb_Click(ByVal sender As System.Object, ByVal e As System.EventArgs) Handles rem_pb.Click
        rem_pb.Text = don(rem_pb.Text)
    End Sub

    Private Sub cca_pb_Click(ByVal sender As System.Object, ByVal e As System.EventArgs) Handles cca_pb.Click
        cca_pb.Text = don(cca_pb.Text)
    End Sub

    Private Sub chh_pb_Click(ByVal sender As System.Object, ByVal e As System.EventArgs) Handles chh_pb.Click
        chh_pb.Text = don(chh_pb.Text)
    End Sub

    Private Sub uch_pb_Click(ByVal sender As System.Object, ByVal e As System.EventArgs) Handles uch_pb.Click
        uch_pb.Text = don(uch_pb.Text)
    End Sub

    Private Sub uc_tcp_pb_Click(ByVal sender As System.Object, ByVal e As System.EventArgs) Handles uc_tcp_pb.Click
        uc_tcp_pb.Text = don(uc_tcp_pb.Text)
    End Sub

    Private Sub cu_pb_Click(ByVal sender As System.Object, ByVal e As System.EventArgs) Handles cu_pb.Click
        cu_pb.Text = don(cu_pb.Text)
    End Sub

    Private Sub nsew_pb_Click(ByVal sender As System.Object, ByVal e As System.EventArgs) Handles nsew_pb.Click
        nsew_pb.Text = don(nsew_pb.Text)
    End Sub

    Private Sub ret_pb_TextChanged(ByVal sender As System.Object, ByVal e As System.EventArgs) Handles ret_pb.TextChanged
        ret_pb.BackColor = match_acada_colour(Val(ret_pb.Text))
        ret_pb.ForeColor = match_forecolor(ret_pb.BackColor)
    End Sub

    Private Sub rem_pb_TextChanged(ByVal sender As System.Object, ByVal e As System.EventArgs) Handles rem_pb.TextChanged
        rem_pb.BackColor = match_acada_colour(Val(rem_pb.Text))
        rem_pb.ForeColor = match_forecolor(rem_pb.BackColor)
    End Sub

End Class
