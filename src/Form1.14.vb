Partial Friend Class Form1
    Inherits System.Windows.Forms.Form

    ''' <summary>
    ''' Nesting count of disable_form(…, False) calls still waiting for their matching True.
    ''' </summary>
    Private disable_count As Short

    ' ****************************************************************************************
    '                  Form events: start, size, close, scroll
    ' ****************************************************************************************

    Private Sub Form1_Load(ByVal sender As System.Object, ByVal e As System.EventArgs) Handles MyBase.Load
        startup()
        set_layouta()
        Form1_Resize(sender, e)
    End Sub

    Private Sub Form1_Resize(ByVal sender As System.Object, ByVal e As System.EventArgs) Handles MyBase.Resize
        If main_pan Is Nothing OrElse main_pan.ClientSize.Height < 30 Then Exit Sub
        ' The grid sits below the "?" and View buttons and fills the rest of its panel.
        pb.SetBounds(0, vt_but.Bottom + 2, main_pan.ClientSize.Width, main_pan.ClientSize.Height - vt_but.Bottom - 2)
        dsp_scrn()
    End Sub

    Private Sub Form1_Activated(ByVal sender As System.Object, ByVal e As System.EventArgs) Handles MyBase.Activated
        ' Dialogs may have changed the settings or the rows the grid shows.
        dsp_scrn()
    End Sub

    Private Sub Form1_FormClosing(ByVal sender As System.Object, ByVal e As System.Windows.Forms.FormClosingEventArgs) Handles MyBase.FormClosing
        ret_edit()
        If changes Then
            If do_changes_diaga("file_changes", 0) = False Then
                e.Cancel = True
                Exit Sub
            End If
        End If
        Call save_prefs()
        ' A normal close leaves no working list behind, so the next start offers no recovery.
        On Error Resume Next
        Kill(napp_path & "arborcad_file_temp.tmp")
        Kill(napp_path & "arborcad_recover.txt")
    End Sub

    Private Sub pbar_Scroll(ByVal sender As System.Object, ByVal e As System.Windows.Forms.ScrollEventArgs) Handles pbar.Scroll
        If e.NewValue = view_start Then Exit Sub
        view_start = e.NewValue
        dsp_scrn()
    End Sub

    Private Sub pbar_ValueChanged(ByVal sender As System.Object, ByVal e As System.EventArgs) Handles pbar.ValueChanged
        If pbar.Value = view_start Then Exit Sub
        view_start = pbar.Value
        dsp_scrn()
    End Sub

    Private Sub hoz_bar_Scroll(ByVal sender As System.Object, ByVal e As System.Windows.Forms.ScrollEventArgs) Handles hoz_bar.Scroll
        hoz_bar.Value = e.NewValue
        dsp_scrn()
    End Sub

    Private Sub egp_Paint(ByVal sender As System.Object, ByVal e As System.Windows.Forms.PaintEventArgs) Handles egp.Paint
        ' The edit panels take their widths from egp, so they are laid out again when it changes size.
        If egp.Width <> hold_act_width Or egp.Height <> hold_act_height Then
            hold_act_width = egp.Width
            hold_act_height = egp.Height
            set_layouta()
        End If
    End Sub

    Private Sub vt_but_Click(ByVal sender As System.Object, ByVal e As System.EventArgs) Handles vt_but.Click
        Button25_Click(sender, e)
    End Sub

    ' ****************************************************************************************
    '                  Messages, progress and busy state
    ' ****************************************************************************************

    Friend Sub send_xmess(ByVal txt As String, ByVal blank_after As Byte)
        mess_lb.Items.Add(txt)
        For q As Short = 1 To blank_after
            mess_lb.Items.Add("")
        Next
        mess_lb.TopIndex = mess_lb.Items.Count - 1
        mess_lb.Update()
    End Sub

    ''' <summary>
    ''' The line starts with the type letter, a space, the tag and a TAB, which is the shape that
    ''' mess_lb_SelectedIndexChanged turns back into a row.
    ''' </summary>
    Friend Sub send_a_tmess(ByVal row As Integer, ByVal rowtxt As String, ByVal extra As String, ByVal blank_after As Byte)
        send_xmess(Mid(rowtxt, 3, 1) & " " & get_main_poz(rowtxt, 0) & vbTab & get_main_poz(rowtxt, 1) & extra, blank_after)
    End Sub

    Private Sub send_mult_xmess(ByVal txt As String)
        Dim lines() As String = Replace(txt, vbCrLf, vbLf).Split(vbLf)
        Dim last As Integer = lines.Length - 1
        If last >= 0 AndAlso lines(last) = "" Then last -= 1
        For q As Integer = 0 To last
            send_xmess(lines(q), 0)
        Next
    End Sub

    Friend Sub clear_mess_box() Handles cb.Click
        mess_lb.Items.Clear()
    End Sub

    Private Sub clr_xmess()
        clear_mess_box()
    End Sub

    Friend Sub set_progress(ByVal show As Boolean, ByVal maxval As Long, ByVal caption As String, ByVal startval As Long)
        If show = False Then
            prog_form.Hide()
            Exit Sub
        End If
        If maxval < 1 Then maxval = 1
        If maxval > Integer.MaxValue Then maxval = Integer.MaxValue
        prog_form.prog_bar.Minimum = 0
        prog_form.prog_bar.Maximum = CInt(maxval)
        prog_form.prog_bar.Value = CInt(Math.Min(Math.Max(startval, 0), maxval))
        prog_form.prog_lab.Text = caption
        prog_form.Text = caption
        prog_form.Left = hold_progress_x
        prog_form.Top = hold_progress_y
        If Not prog_form.Visible Then prog_form.Show()
        prog_form.Refresh()
    End Sub

    Friend Sub progressit(ByVal v As Long)
        If Not prog_form.Visible Then Exit Sub
        Dim bar As ProgressBar = prog_form.prog_bar
        If v < bar.Minimum Then v = bar.Minimum
        If v > bar.Maximum Then v = bar.Maximum
        ' Only a change of a whole percent is painted.
        If (v - bar.Value) * 100 \ (bar.Maximum - bar.Minimum + 1) = 0 And v <> bar.Maximum Then Exit Sub
        bar.Value = CInt(v)
        bar.Refresh()
    End Sub

    Friend Sub disable_form(ByVal which As Byte, ByVal enable As Boolean)
        If enable Then
            If disable_count > 0 Then disable_count -= 1S
            If disable_count > 0 Then Exit Sub
            MenuStrip1.Enabled = True
            tcc.Enabled = True
            main_pan.Enabled = True
            Me.Cursor = Cursors.Default
        Else
            disable_count += 1S
            MenuStrip1.Enabled = False
            tcc.Enabled = False
            main_pan.Enabled = False
            Me.Cursor = Cursors.WaitCursor
        End If
        Application.DoEvents()
    End Sub

    ' ****************************************************************************************
    '                  The working list: new, recover, load
    ' ****************************************************************************************

    Private Sub reset_tfile()
        sw = New StreamWriter(File.Open(napp_path & "arborcad_file_temp.tmp", FileMode.Create))
        sw.Close()
        total_trees = 0
        current_tree = 1
        view_start = 1
        changes = False
        curry_file = ""
        ReDim text_sel(0)
        text_sel_buff_size = 0
        Call clr_highlitez(True)
        clr_proj()
    End Sub

    ''' <summary>
    ''' The job details belong to the tree file: an emptied list, or a file being opened, starts
    ''' without them.
    ''' </summary>
    Private Sub clr_proj()
        proj_site = "" : proj_job = "" : proj_date = "" : proj_surv = "" : proj_notez = ""
        If tcc.SelectedIndex = surv_taby Then act_surv()
    End Sub

    ''' <summary>
    ''' A working list left by a run that did not close normally is kept as the recovery file
    ''' before reset_tfile empties it.
    ''' </summary>
    Private Sub look_for_filetemp()
        If Dir(napp_path & "arborcad_file_temp.tmp", FileAttribute.Normal) = "" Then Exit Sub
        If FileLen(napp_path & "arborcad_file_temp.tmp") = 0 Then Exit Sub
        copy_file(napp_path & "arborcad_file_temp.tmp", napp_path & "arborcad_recover.txt")
    End Sub

    Private Sub get_recoverya()
        If Dir(napp_path & "arborcad_recover.txt", FileAttribute.Normal) = "" Then Exit Sub
        copy_file(napp_path & "arborcad_recover.txt", napp_path & "arborcad_file_temp.tmp")
        Dim n As Short = 0
        sr = New StreamReader(napp_path & "arborcad_file_temp.tmp")
        Do While sr.Peek >= 0
            sr.ReadLine()
            n += 1S
        Loop
        sr.Close()
        total_trees = n
        view_start = 1
        current_tree = 1
        ReDim text_sel(total_trees)
        text_sel_buff_size = total_trees
        If main_cont = 1 And tcc.SelectedIndex = details_taby Then act_edit()
    End Sub

    ''' <summary>
    ''' Mode 0 loads a tree file in place of the list: fname, or one chosen in ofd when it is "".
    ''' Mode 5 picks a file and only writes its tags to the hold tag file for a comparison. Returns
    ''' False when nothing was loaded.
    ''' </summary>
    Private Function loagup(ByVal mode As Byte, ByVal fname As String) As Boolean
        ofd.Filter = "ArborCAD files (*.axt)|*.axt|All files (*.*)|*.*"
        ofd.InitialDirectory = user_load_path
        If mode = 5 Then
            ofd.Title = "Select a File to Compare"
            If ofd.ShowDialog = Windows.Forms.DialogResult.Cancel Then Return False
            send_a_tree(0, 9, 0, ofd.FileName, 0)
            Return True
        End If

        ret_edit()
        If changes Then
            If do_changes_diaga("file_changes", 0) = False Then Return False
        End If
        If fname = "" Then
            ofd.Title = "Load File"
            ofd.FileName = ""
            If ofd.ShowDialog = Windows.Forms.DialogResult.Cancel Then Return False
            fname = ofd.FileName
        End If
        If Dir(fname, FileAttribute.Normal) = "" Then
            MsgBox("File not found." & nl & fname, MsgBoxStyle.Critical, "Load File")
            Return False
        End If
        Dim first As String = ""
        sr = New StreamReader(fname)
        If sr.Peek >= 0 Then first = sr.ReadLine
        sr.Close()
        Dim tree_file As Boolean = Len(first) = Len(file_idd) AndAlso Mid(first, 1, Len(first) - 1) = Mid(file_idd, 1, Len(file_idd) - 1)
        If tree_file Then clr_proj()
        Dim r As Short = send_a_tree(0, 8, 0, fname, 1)
        ' send_a_tree reports a file of the wrong format itself and leaves the list as it was.
        If Not tree_file Then Return False

        ReDim text_sel(total_trees)
        text_sel_buff_size = total_trees
        ' Return 2 or 3: no row named its type; 1 or 3: no row named its plot status.
        If modify_all(False, 1014, 0, 0, "", "") = 1 Then modify_all(True, 16, 0, 0, "Set Tree Type", "")
        If r = 1 Or r = 3 Then modify_all(True, 6, 0, 0, "Set for Plotting", "")
        tidy_loaded()

        curry_file = fname
        user_load_path = remove_filename(fname)
        push_file_log(fname)
        changes = False
        set_ddm_vnamez()
        dsp_dd(0, True)
        If main_cont = 1 And tcc.SelectedIndex = details_taby Then act_edit()
        If tcc.SelectedIndex = surv_taby Then act_surv()
        dsp_scrn()
        Return True
    End Function

    ''' <summary>
    ''' Brings rows just read in line: stem counts, old codes and diameter types, then checks them
    ''' and asks the two load-time questions.
    ''' </summary>
    Private Sub tidy_loaded()
        If modify_all(False, 1015, 0, 0, "", "") = 1 Then
            If do_changes_diaga("stemz", 0) Then modify_all(True, 17, 0, 0, "Set Stem Count", "")
        End If
        modify_all(True, 1000, 0, 0, "Convert Codes", "")
        modify_all(True, 1998, 0, 0, "Resolve Diameters", "")
        chk_all_errorz(True, True, 0, False, False, False)
        If meter_possa > 0 Then do_dia_conv(1)
        If unres_poss > 0 Then do_unres_moda(1)
    End Sub

    ''' <summary>
    ''' Puts fname at the top of the recent file list, dropping an older entry for the same file.
    ''' </summary>
    Private Sub push_file_log(ByVal fname As String)
        Dim q As Short
        Dim at As Short = 6
        For q = 0 To 6
            If file_loga(q).ToUpper = fname.ToUpper Then at = q : Exit For
        Next
        For q = at To 1 Step -1
            file_loga(q) = file_loga(q - 1)
        Next
        file_loga(0) = fname
        load_the_file_log()
    End Sub

    Private Sub load_the_file_log()
        Dim slots() As ToolStripMenuItem = {mi_slot1, mi_slot2, mi_slot3, mi_slot4, mi_slot5, mi_slot6, mi_slot7}
        Dim used As Boolean = False
        For q As Short = 0 To 6
            slots(q).Text = file_loga(q)
            slots(q).Visible = (file_loga(q) <> "")
            If file_loga(q) <> "" Then used = True
        Next
        mi_sep.Visible = used
    End Sub

    ' ****************************************************************************************
    '                  Preferences
    ' ****************************************************************************************

    ''' <summary>
    ''' Reads the system preferences and the saved import filters, the two files save_prefs writes.
    ''' </summary>
    Private Sub load_prefs()
        Try
            load_a_pref_file(napp_path & "arborcad_sprefs.txt", spref_id)
        Catch ex As Exception
            MsgBox("The settings file could not be read, defaults are used." & nl & ex.Message, MsgBoxStyle.Exclamation, "Settings")
        Finally
            If sr IsNot Nothing Then sr.Close()
        End Try
        copy_exist_ddm()
        set_user_flagz()
        set_ddm_vnamez()

        tot_mfilters = 0
        cur_mfilter = 0
        If Dir(napp_path & "arborcad_filters.txt", FileAttribute.Normal) = "" Then Exit Sub
        sr = New StreamReader(napp_path & "arborcad_filters.txt")
        If sr.ReadLine = filter_id Then
            Dim n As Byte = Val(sr.ReadLine)
            cur_mfilter = Val(sr.ReadLine)
            Do While sr.Peek >= 0 And tot_mfilters < n And tot_mfilters < 10
                mfilters(tot_mfilters) = sr.ReadLine
                tot_mfilters += 1
            Loop
        End If
        sr.Close()
    End Sub

    ''' <summary>
    ''' Writes the system preferences (the user and the default plot settings) and the import
    ''' filters in the layouts load_prefs reads.
    ''' </summary>
    Private Sub save_prefs()
        sw = New StreamWriter(File.Open(napp_path & "arborcad_sprefs.txt", FileMode.Create))
        sw.WriteLine(spref_id)
        sw.WriteLine("ArborCAD System Preference File.")
        sw.WriteLine("Warning: Do not edit this file.")
        sw.WriteLine(" ")
        sw.WriteLine(" ")
        save_varks(1, True)
        save_varks(0, False)
        sw.Close()

        sw = New StreamWriter(File.Open(napp_path & "arborcad_filters.txt", FileMode.Create))
        sw.WriteLine(filter_id)
        sw.WriteLine(tot_mfilters)
        sw.WriteLine(cur_mfilter)
        For q As Short = 0 To tot_mfilters - 1
            sw.WriteLine(mfilters(q))
        Next
        sw.Close()
    End Sub

    Private Sub load_gear()
        If acad_total = 0 Then
            inter_faca = 0
        Else
            If acad_current >= acad_total Then acad_current = 0
            ' LT versions take scripts only, as asetup decides when an installation is chosen.
            If Strings.Right(Trim(acad_path_array(2, acad_current)), 2).ToUpper = "LT" Then inter_faca = 0 Else inter_faca = 1
        End If
        target_mode = targ_face
        If inter_faca = 0 Then target_mode = 0
    End Sub

    Private Sub set_ana_cb()
        ana_ec.Checked = anal_ec
        ana_uc.Checked = anal_uc
        ana_xyp.Checked = anal_xyp
        ana_diah.Checked = anal_diah
        ana_diah2.Checked = anal_diah2
        ana_diac.Checked = anal_diac
        ana_diac2.Checked = anal_diac2
        ana_diaa.Checked = anal_diaa
        ana_diaa2.Checked = anal_diaa2
        ana_hgta.Checked = anal_hgta
        ana_hgtc.Checked = anal_hgtc
        ana_lec.Checked = anal_lec
        ana_diak.Checked = anal_diak
        ana_d.Checked = anal_d
    End Sub

    Private Sub set_user_flagz()
        fs13.Text = pref_user_fa1
        fs14.Text = pref_user_fa2
        fs15.Text = pref_user_fa3
        If mfg_cb2.Items.Count = 3 Then
            For q As Short = 0 To 2
                mfg_cb2.Items(q) = get_user_flag_name(q)
                nfg_cb2.Items(q) = get_user_flag_name(q)
            Next
        End If
    End Sub

    Private Function get_user_flag_name(ByVal q As Short) As String
        If q = 0 Then Return pref_user_fa1
        If q = 1 Then Return pref_user_fa2
        Return pref_user_fa3
    End Function

    Private Sub set_ddm_vnamez()
        For q As Short = 0 To 4
            v_names(0, 44 + q) = pref_ddm_tit(q)
            v_names(1, 44 + q) = pref_ddm_tit(q)
        Next
    End Sub

    ''' <summary>
    ''' Fills the edit screen's user drop-down lists from the preferences, and their titles when
    ''' titles is True.
    ''' </summary>
    Private Sub dsp_dd(ByVal which As Byte, ByVal titles As Boolean)
        fill_dd(u1_combo, pref_ddm_1a, pref_ddm1_count)
        fill_dd(u2_combo, pref_ddm_2, pref_ddm2_count)
        fill_dd(u3_combo, pref_ddm_3, pref_ddm3_count)
        fill_dd(u4_combo, pref_ddm_4, pref_ddm4_count)
        fill_dd(u5_combo, pref_ddm_5, pref_ddm5_count)
        If titles Then
            u1_tit.Text = pref_ddm_tit(0)
            u2_tit.Text = pref_ddm_tit(1)
            u3_tit.Text = pref_ddm_tit(2)
            u4_tit.Text = pref_ddm_tit(3)
            u5_tit.Text = pref_ddm_tit(4)
            set_ddm_vnamez()
        End If
    End Sub

    Private Sub fill_dd(ByVal cb As ComboBox, ByVal items() As String, ByVal count As Short)
        Dim keep As String = cb.Text
        cb.Items.Clear()
        For q As Short = 0 To count - 1
            cb.Items.Add(items(q))
        Next
        cb.Text = keep
    End Sub

    Private Sub reset_escrn2(ByVal relayout As Boolean)
        For d As Short = 0 To 12
            edit_scr_order(d) = d
        Next
        If relayout Then set_layouta()
    End Sub

    Private Sub reset_marking()
        mfg_cb.Items.Clear()
        nfg_cb.Items.Clear()
        For q As Short = 0 To 11
            mfg_cb.Items.Add(flager_text(0, q) & " (" & flager_text(1, q) & ")")
            nfg_cb.Items.Add(flager_text(0, q) & " (" & flager_text(1, q) & ")")
        Next
        mfg_cb2.Items.Clear()
        nfg_cb2.Items.Clear()
        For q As Short = 0 To 2
            mfg_cb2.Items.Add(get_user_flag_name(q))
            nfg_cb2.Items.Add(get_user_flag_name(q))
        Next
        For q As Short = 0 To 14
            mark_flg_prefs(0, q) = False
            mark_flg_prefs(1, q) = False
            mark_flg_prefs(2, q) = False
        Next
        k1.Checked = clear_mark_flg
        k2.Checked = keep_dis_fag
        k3.Checked = logic_and_flag
    End Sub

    Private Sub clr_details_vars(ByVal flag As Boolean)
        ignore_chk_edit_error = True
        For Each c As Control In New Control() {tag_tb, nam_lb, age_combo, cat_combo, sdia_combo, st_combo, den_tb, br_combo, hgt_combo, uhgt_combo, lhgt_combo, fsb_combo, fsbd_combo, uhd_co, ucd_co, pc_combo, le_combo, tpo_tb, csn_co, css_co, cse_co, csw_co, csne_co, csnw_co, csse_co, cssw_co, un_co, us_co, ue_co, uw_co, une_co, unw_co, use_co, usw_co, rpr_def_tb, xp_tb, yp_tb, zpos_tb, comm_tb, recc_tb, u1_combo, u2_combo, u3_combo, u4_combo, u5_combo}
            c.Text = ""
        Next
        For Each c As CheckBox In New CheckBox() {fs1, fs2, fs3, fs4, fs5, fs6, fs7, fs8, fs9, fs10, fs11, fs12, fs13, fs14, fs15, rpr_cb, pat_cb, uh_db, uc_db, multdia_cb, mname_cb, unres_cb, ignoresc_cb}
            c.Checked = False
        Next
        mdia_lb.Items.Clear()
        mname_lb.Items.Clear()
        If typ_combo.Items.Count > 0 Then typ_combo.SelectedIndex = 0
        a_rp.Text = ""
        r_rp.Text = ""
        s_rp.Text = ""
        mean_lab.Text = ""
        nf_lab.Visible = False
        ed_lab.Visible = False
        reset_tc_white(-1)
        edit_stata = 0
        ignore_chk_edit_error = False
    End Sub

    ' ****************************************************************************************
    '                  Export lists
    ' ****************************************************************************************

    ''' <summary>
    ''' Names the export sources, index for index with export_convert; -1 entries are separators.
    ''' The element numbers (1 to 53, 2 unused) are those save_fieldz holds.
    ''' </summary>
    Private Sub load_exportx()
        Dim src() As String = {"Tag", "Name", "Botanical Name", "Latin Abbreviation", "Age", "-----",
            "Diameter", "Mean Diameter", "Stem Count", "-----",
            "Height", "Lower Crown Height", "FSB Height", "FSB Bearing", "Ultimate Height", "-----",
            "North", "South", "East", "West", "-----",
            "North East", "North West", "South East", "South West", "-----",
            "Category", "Condition", "Life Expectancy", "-----",
            "X Position", "Y Position", "Z Position", "-----",
            "Comments", "Recommendations", "-----",
            "RPA Radius", "RPA Area", "RPA Side", "RPA Override", "-----",
            "Ult North", "Ult South", "Ult East", "Ult West", "-----",
            "Ult North East", "Ult North West", "Ult South East", "Ult South West", "-----",
            "Density", "Bat Roost", "-----",
            "TPO", "Flags", "-----",
            "User Field 1", "User Field 2", "User Field 3", "User Field 4", "User Field 5", "-----",
            "Type", "Ult Hgt/Crown Displacement"}
        total_export = 53
        source_lb.Items.Clear()
        For q As Short = 0 To export_convert_count - 1
            source_lb.Items.Add(src(q))
        Next
    End Sub

    Private Sub reload_elb()
        Dim keep As Integer = exp_lb.SelectedIndex
        exp_lb.Items.Clear()
        For q As Short = 0 To 4
            exp_lb.Items.Add(pref_elb(q))
        Next
        If keep < 0 Then keep = 0
        exp_lb.SelectedIndex = keep
    End Sub

    Private Sub reload_dest()
        dest_lb.Items.Clear()
        Dim l As Integer = exp_lb.SelectedIndex
        If l < 0 Then Exit Sub
        For slot As Short = 0 To total_export - 1
            If save_fieldz(l, slot) = 0 Then Exit For
            For q As Short = 0 To export_convert_count - 1
                If export_convert(q) = save_fieldz(l, slot) Then dest_lb.Items.Add(source_lb.Items(q)) : Exit For
            Next
        Next
        ' The list's own options are shown, without storing them back.
        Dim keep As Boolean = avoid_elb
        avoid_elb = True
        For q As Short = 0 To 22
            elb_cb.SetItemChecked(q, elb_eek(l, q))
        Next
        fsc.SelectedIndex = fsc_it(l)
        avoid_elb = keep
    End Sub

    ' ****************************************************************************************
    '                  Menus and lists that follow the settings
    ' ****************************************************************************************

    Private Sub load_ftlbaf()
        ft_lb.Items.Clear()
        For q As Short = 0 To column_total - 1
            ft_lb.Items.Add(v_names(1, q))
        Next
    End Sub

    ''' <summary>
    ''' Mode 1 is the row menu alone; mode 2 adds the column commands, for a click on a selected
    ''' column.
    ''' </summary>
    Private Sub sort_context_menu(ByVal mode As Byte)
        Dim cols As Boolean = (mode = 2)
        For Each it As ToolStripItem In New ToolStripItem() {tsc7, dsc, esc, eac_men, sc_sep, mcosc, ecosc, ccosc}
            it.Visible = cols
        Next
    End Sub

    Private Sub update_menu()
        Dim fm() As ToolStripMenuItem = {fil_menu1, fil_menu2, fil_menu3, fil_menu4, fil_menu5, fil_menu6, fil_menu7, fil_menu8, fil_menu9, fil_menu10}
        For q As Short = 0 To 9
            fm(q).Visible = (q < tot_mfilters)
            If q < tot_mfilters Then fm(q).Text = get_nammy(mfilters(q))
            fm(q).Checked = (q = cur_mfilter - 1)
        Next
        fillm_menu.Enabled = (tot_mfilters > 0)
        menu_plot_script.Checked = (target_mode = 0)
        menu_plot_auto.Checked = (target_mode = 1)
        menu_plot_auto.Enabled = (inter_faca = 1)
        echk_xy_menu.Checked = (xy_echk = 1)
        echk_dxy_menu.Checked = warn_wwxy
    End Sub

    Private Sub loadup_names(ByVal mode As Byte, ByVal latin As String, ByVal common As String)
        Dim nl_ As Short = cnt_commas(latin)
        Dim nc As Short = cnt_commas(common)
        If nc > nl_ Then nl_ = nc
        ReDim gp_text_array(nl_)
        gp_text_array_count = 0
        For q As Short = 0 To nl_ - 1
            Dim lt As String = get_a_string(latin, q)
            Dim cm As String = get_a_string(common, q)
            If mode = 1 And (lt <> "" Or cm <> "") Then
                gp_text_array(gp_text_array_count) = make_name(lt, cm, "~#~")
                gp_text_array_count += 1
            End If
            If mode = 2 And lt <> "" Then
                gp_text_array(gp_text_array_count) = lt
                gp_text_array_count += 1
            End If
        Next
    End Sub

    ''' <summary>
    ''' The number of items in a comma list: "" has none, "a,b" two.
    ''' </summary>
    Private Function cnt_commas(ByVal s As String) As Short
        If Trim(s) = "" Then Return 0
        Return Len(s) - Len(Replace(s, ",", "")) + 1
    End Function

    ' ****************************************************************************************
    '                  The tree grid
    ' ****************************************************************************************

    ''' <summary>
    ''' Default column widths from the header texts; the preferences may replace them.
    ''' </summary>
    Private Sub set_divi()
        Using bm As New Bitmap(1, 1), g As Graphics = Graphics.FromImage(bm)
            For q As Short = 0 To column_total - 1
                Dim w As Integer = CInt(g.MeasureString(v_names(0, q), pb_txt8_bold).Width) + 8
                If w < 30 Then w = 30
                If w > 255 Then w = 255
                ds_columns_sizes_default(q) = CByte(w)
                ds_columns_sizes_pref(q) = w
            Next
        End Using
    End Sub

    Private Function grid_font() As Font
        If pref_scrn_font = 0 Then Return pb_txt8
        Return pb_txt10
    End Function

    ''' <summary>
    ''' The text of one grid cell: the field of column col, or for the pseudo columns the type
    ''' letter, the flags set, density or bat roost; with the settings asking for it, the ultimate
    ''' height or spread in brackets after the height or spread.
    ''' </summary>
    Private Function cell_text(ByVal row As String, ByVal col As Short) As String
        Dim f As Short = div_convert(col)
        Select Case f
            Case -1
                Return Replace(Mid(row, 3, 1), "#", "")
            Case -2
                Dim s As String = ""
                For q As Short = 0 To 14
                    Dim c As String = Mid(row, 5 + q, 1)
                    If c = "S" Or c = "s" Then
                        If s <> "" Then s = s & ","
                        If q < 12 Then s = s & flager_text(1, q) Else s = s & "U" & (q - 11)
                    End If
                Next
                Return s
            Case -22
                Return Replace(Mid(row, 43, 1), "#", "")
            Case -23
                Return Replace(Mid(row, 24, 1), "#", "")
        End Select
        If f < 0 Then Return ""
        If f = 3 And pref_smd Then
            Dim m As String = get_main_poz(row, 47)
            If m <> "" Then Return m
        End If
        ' The ultimate height (field 28) and ultimate spreads (fields 29-36) beside their values.
        If (f = 5 And show_uhwh_pref) Or (f >= 8 And f <= 15 And show_uhcs_pref) Then
            Dim u As String = get_main_poz(row, If(f = 5, 28, f + 21))
            If u <> "" Then Return Trim(get_main_poz(row, f) & " (" & u & ")")
        End If
        Return get_main_poz(row, f)
    End Function

    ''' <summary>
    ''' Draws the rows of the working list into pb from view_start, with a header of the columns
    ''' in display order, then sets the scroll bars and the status bar.
    ''' </summary>
    Friend Sub dsp_scrn()
        If no_dsp Then Exit Sub
        tcc.Visible = (main_cont = 1)
        If pb.Width < 10 Or pb.Height < 10 Then Exit Sub

        Dim fnt As Font = grid_font()
        row_height = fnt.Height + 3
        dsp_bg_h = row_height + 2
        ' The gutter: row number, then error, mark, disabled, RPA override, plot as tree, plot and
        ' multiple X/Y letters.
        Dim chw As Short = CShort(fnt.Size * 1.1) + 2
        dsp_e_poz = 40
        dsp_m_poz = dsp_e_poz + chw
        dsp_d_poz = dsp_m_poz + chw
        dsp_s_poz = dsp_d_poz + chw
        dsp_s2_poz = dsp_s_poz + chw
        dsp_p_poz = dsp_s2_poz + chw
        dsp_x_poz = dsp_p_poz + chw
        dsp_bg_w = dsp_x_poz + chw + 2

        tot_scrn_lines = (pb.Height - dsp_bg_h) \ row_height
        If tot_scrn_lines < 1 Then tot_scrn_lines = 1
        If view_start < 1 Then view_start = 1
        If view_start > total_trees Then view_start = Math.Max(1, total_trees)

        If m_gra IsNot Nothing Then m_gra.Dispose()
        If m_bit IsNot Nothing Then m_bit.Dispose()
        m_bit = New Bitmap(pb.Width, pb.Height)
        m_gra = Graphics.FromImage(m_bit)
        m_gra.Clear(Color.White)

        ' Columns in display order: x position and width of each.
        Dim total_w As Integer = 0
        Dim x0 As Integer = dsp_bg_w - hoz_bar.Value
        Dim dc As Short
        Dim col As Short
        For dc = 0 To column_total - 1
            If ds_columnz_prefs(dc) = 0 Then Continue For
            col = ds_columnz_prefs(dc) - 1
            total_w += ds_columns_sizes_pref(col)
        Next

        m_gra.FillRectangle(Brushes.Gainsboro, 0, 0, pb.Width, dsp_bg_h)
        Dim x As Integer = x0
        For dc = 0 To column_total - 1
            If ds_columnz_prefs(dc) = 0 Then Continue For
            col = ds_columnz_prefs(dc) - 1
            Dim w As Short = ds_columns_sizes_pref(col)
            If x + w > dsp_bg_w And x < pb.Width Then
                If sel_column(col) And 1 Then m_gra.FillRectangle(row_esel, x, 0, w, pb.Height)
                If sel_column(col) And 2 Then m_gra.FillRectangle(Brushes.LightGray, x, dsp_bg_h, w, pb.Height)
                m_gra.DrawString(v_names(0, col), pb_txt8_bold, If(sel_column(col) And 2, Brushes.Gray, Brushes.Black), New RectangleF(x + 2, 2, w - 3, row_height))
                m_gra.DrawLine(Pens.Silver, x + w - 1, 0, x + w - 1, pb.Height)
            End If
            x += w
        Next

        ' The rows in view.
        If total_trees > 0 Then
            sr = New StreamReader(napp_path & "arborcad_file_temp.tmp")
            Dim n As Integer
            For n = 1 To view_start - 1
                sr.ReadLine()
            Next
            Dim line As Short = 0
            Dim p As String
            Do While line < tot_scrn_lines And view_start + line <= total_trees And sr.Peek >= 0
                p = sr.ReadLine
                n = view_start + line
                Dim y As Integer = dsp_bg_h + line * row_height
                Dim selected As Boolean = (n - 1 <= text_sel.GetUpperBound(0)) AndAlso text_sel(n - 1)
                If n = current_tree And selected Then
                    m_gra.FillRectangle(rowm_esel, 0, y, pb.Width, row_height)
                ElseIf n = current_tree Then
                    m_gra.FillRectangle(row_esel, 0, y, pb.Width, row_height)
                ElseIf selected Then
                    m_gra.FillRectangle(row_red, 0, y, pb.Width, row_height)
                End If
                Dim tb As Brush = Brushes.Black
                If Mid(p, 20, 1) = "D" Then tb = New SolidBrush(brum(5))
                x = x0
                For dc = 0 To column_total - 1
                    If ds_columnz_prefs(dc) = 0 Then Continue For
                    col = ds_columnz_prefs(dc) - 1
                    Dim w As Short = ds_columns_sizes_pref(col)
                    If x + w > dsp_bg_w And x < pb.Width Then
                        m_gra.DrawString(cell_text(p, col), fnt, tb, New RectangleF(x + 2, y + 1, w - 3, row_height))
                    End If
                    x += w
                Next
                ' The gutter is drawn last so scrolled columns pass under it.
                m_gra.FillRectangle(Brushes.WhiteSmoke, 0, y, dsp_bg_w, row_height)
                m_gra.DrawString(CStr(n), fnt, Brushes.DimGray, 2, y + 1)
                If Mid(p, 1, 1) = "E" Then m_gra.DrawString("E", fnt, New SolidBrush(brum(2)), dsp_e_poz, y + 1)
                If Mid(p, 2, 1) = "M" Then m_gra.DrawString("M", fnt, New SolidBrush(brum(1)), dsp_m_poz, y + 1)
                If Mid(p, 20, 1) = "D" Then m_gra.DrawString("D", fnt, New SolidBrush(brum(4)), dsp_d_poz, y + 1)
                If Mid(p, 4, 1) = "S" Then m_gra.DrawString("R", fnt, New SolidBrush(brum(8)), dsp_s_poz, y + 1)
                If Mid(p, 40, 1) = "S" Then m_gra.DrawString("T", fnt, New SolidBrush(brum(7)), dsp_s2_poz, y + 1)
                If Mid(p, 21, 1) = "P" Then m_gra.DrawString("P", fnt, New SolidBrush(brum(3)), dsp_p_poz, y + 1)
                If Mid(p, 23, 1) = "T" Or Mid(p, 23, 1) = "B" Then m_gra.DrawString(Mid(p, 23, 1), fnt, New SolidBrush(brum(6)), dsp_x_poz, y + 1)
                m_gra.DrawLine(Pens.Gainsboro, 0, y + row_height - 1, pb.Width, y + row_height - 1)
                line += 1S
            Loop
            sr.Close()
        End If
        m_gra.FillRectangle(Brushes.Gainsboro, 0, 0, dsp_bg_w, dsp_bg_h)
        m_gra.DrawLine(Pens.Gray, dsp_bg_w - 1, 0, dsp_bg_w - 1, pb.Height)
        m_gra.DrawLine(Pens.Gray, 0, dsp_bg_h - 1, pb.Width, dsp_bg_h - 1)
        pb.Image = m_bit

        ' Scroll bars: pbar runs over the rows, hoz_bar over the width of all columns.
        pbar.Minimum = 1
        pbar.LargeChange = tot_scrn_lines
        pbar.Maximum = Math.Max(1, total_trees) + tot_scrn_lines - 1
        pbar.Value = view_start
        Dim vis_w As Integer = Math.Max(1, pb.Width - dsp_bg_w)
        hoz_bar.LargeChange = vis_w
        hoz_bar.Maximum = Math.Max(total_w, vis_w) - 1
        If hoz_bar.Value > Math.Max(0, total_w - vis_w) Then hoz_bar.Value = Math.Max(0, total_w - vis_w)

        ' Status bar.
        sbar1.Text = "Rows: " & total_trees & "  Row: " & If(total_trees > 0, current_tree, 0)
        If cur_mfilter > 0 And cur_mfilter <= tot_mfilters Then sbar3.Text = get_nammy(mfilters(cur_mfilter - 1)) Else sbar3.Text = "No Filter"
        If auto_calc_pdd Then sbar4.Text = "Auto RPA: On" Else sbar4.Text = "Auto RPA: Off"
        sbar5.Text = ""
        If changes Then sbar2.Text = "Changed" Else sbar2.Text = "Saved"
        If curry_file = "" Then sbar6.Text = "No File" Else sbar6.Text = curry_file
    End Sub

    ''' <summary>
    ''' Checks every row for errors (and works out its protection distances) before redrawing.
    ''' </summary>
    Friend Sub dsp_scrn_check(ByVal flag As Boolean)
        chk_all_errorz(flag, True, 0, False, False, False)
        dsp_scrn()
    End Sub

    Private Sub set_view(ByVal top_row As Integer)
        Dim last As Integer = Math.Max(1, total_trees - tot_scrn_lines + 1)
        If top_row > last Then top_row = last
        If top_row < 1 Then top_row = 1
        view_start = top_row
        If main_cont = 1 And tcc.SelectedIndex = details_taby Then act_edit()
        dsp_scrn()
    End Sub

End Class
