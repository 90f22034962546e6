' Form3 gathers plot and drawing preferences. chk_retn_layers reads every layer-name text box and
' colour text box through get_acad_txt and get_acad_col, and can write the results into shared
' fields. On load, do_startup fills the list boxes, runs the reset and load routines while
' do_not_dsp is raised, and then refreshes with dsp_sscrn. The checkbox handlers keep dependent
' boxes consistent and call dsp_sscrn; do_not_doo stops a nested refresh while one handler changes
' another box. Three buttons refill layer names, colour numbers or display options after
' do_changes_diaga confirms. The p_changes flag decides whether closing asks before discarding
' edits.
Partial Friend Class Form3
	Inherits System.Windows.Forms.Form
	' Data entry form for specifics of plot you are working on
#Region "Main proc events"

	''' <summary>
	''' With wopp False this only validates. With wopp True each accepted value is also copied into
	''' its shared field as it is read. Checking stops at the first rejected entry and returns
	''' False, so with wopp True the fields handled before that entry already hold the new values
	''' and the rest keep their old ones. All names are checked first, then all colours.
	''' </summary>
	Private Function chk_retn_layers(ByVal wopp As Boolean) As Boolean
		Dim sl As String
		Dim cc As Short
		' The extra parentheses make VB pass the Text value as an expression, so get_acad_txt gets
		' a copy and cannot write back into the box. An empty result is treated as a rejected
		' name.
		sl = get_acad_txt((caa_len.Text))
		If sl = "" Then
			chk_retn_layers = False
			Exit Function
		End If
		If wopp Then can_layer = sl

		sl = get_acad_txt((chh_len.Text))
		If sl = "" Then
			chk_retn_layers = False
			Exit Function
		End If
		If wopp Then cah_layer = sl

		sl = get_acad_txt((chu_len.Text))
		If sl = "" Then
			chk_retn_layers = False
			Exit Function
		End If
		If wopp Then cau_layer = sl


		sl = get_acad_txt((ca_len.Text))
		If sl = "" Then
			chk_retn_layers = False
			Exit Function
		End If
		If wopp Then ac_layer = sl
		sl = get_acad_txt((cb_len.Text))
		If sl = "" Then
			chk_retn_layers = False
			Exit Function
		End If
		If wopp Then bc_layer = sl
		sl = get_acad_txt((cc_len.Text))
		If sl = "" Then
			chk_retn_layers = False
			Exit Function
		End If
		If wopp Then cc_layer = sl
		sl = get_acad_txt((cd_len.Text))
		If sl = "" Then
			chk_retn_layers = False
			Exit Function
		End If
		If wopp Then dc_layer = sl
		sl = get_acad_txt((ce_len.Text))
		If sl = "" Then
			chk_retn_layers = False
			Exit Function
		End If
		If wopp Then ec_layer = sl

		sl = get_acad_txt((nsew_len.Text))
		If sl = "" Then
			chk_retn_layers = False
			Exit Function
		End If
		If wopp Then nsewa_layer = sl


		sl = get_acad_txt((fsb_len.Text))
		If sl = "" Then
			chk_retn_layers = False
			Exit Function
		End If
		If wopp Then fsb_layer = sl

		sl = get_acad_txt((t_len.Text))
		If sl = "" Then
			chk_retn_layers = False
			Exit Function
		End If
		If wopp Then t_layer = sl

		sl = get_acad_txt((pd1_len.Text))
		If sl = "" Then
			chk_retn_layers = False
			Exit Function
		End If
		If wopp Then pd1x_layer = sl

		sl = get_acad_txt((pd20_len.Text))
		If sl = "" Then
			chk_retn_layers = False
			Exit Function
		End If
		If wopp Then pd20_layer = sl

		sl = get_acad_txt((pdb2_len.Text))
		If sl = "" Then
			chk_retn_layers = False
			Exit Function
		End If
		If wopp Then pdb2_layer = sl

		sl = get_acad_txt((pd2_len.Text))
		If sl = "" Then
			chk_retn_layers = False
			Exit Function
		End If
		If wopp Then pd22_layer = sl

		sl = get_acad_txt((pd_merge_len.Text))
		If sl = "" Then
			chk_retn_layers = False
			Exit Function
		End If
		If wopp Then pdm_layer = sl

		sl = get_acad_txt((cat_dia_ring_len.Text))
		If sl = "" Then
			chk_retn_layers = False
			Exit Function
		End If
		If wopp Then cou_layer = sl

		sl = get_acad_txt((ret_len.Text))
		If sl = "" Then
			chk_retn_layers = False
			Exit Function
		End If
		If wopp Then s1_layer = sl

		sl = get_acad_txt((rem_len.Text))
		If sl = "" Then
			chk_retn_layers = False
			Exit Function
		End If
		If wopp Then s2_layer = sl

		sl = get_acad_txt((group_len.Text))
		If sl = "" Then
			chk_retn_layers = False
			Exit Function
		End If
		If wopp Then group_layer = sl


		sl = get_acad_txt((key_len.Text))
		If sl = "" Then
			chk_retn_layers = False
			Exit Function
		End If
		If wopp Then key_layer = sl

		sl = get_acad_txt((cshad_1_len.Text))
		If sl = "" Then
			chk_retn_layers = False
			Exit Function
		End If
		If wopp Then sss_layer = sl

		sl = get_acad_txt((ushad_1_len.Text))
		If sl = "" Then
			chk_retn_layers = False
			Exit Function
		End If
		If wopp Then uss_layer = sl
		sl = get_acad_txt((dia_circ_len.Text))
		If sl = "" Then
			chk_retn_layers = False
			Exit Function
		End If
		If wopp Then dia_layer = sl

		' blh_len is read and stored into grouph_layer in this block and again in the next one
		' with the same outcome, so it is validated twice.
		sl = get_acad_txt((blh_len.Text))
		If sl = "" Then
			chk_retn_layers = False
			Exit Function
		End If
		If wopp Then grouph_layer = sl

		sl = get_acad_txt((blh_len.Text))
		If sl = "" Then
			chk_retn_layers = False
			Exit Function
		End If
		If wopp Then grouph_layer = sl

		sl = get_acad_txt((esh_len.Text))
		If sl = "" Then
			chk_retn_layers = False
			Exit Function
		End If
		If wopp Then ssha_layer = sl

		sl = get_acad_txt((uc_tcp_len.Text))
		If sl = "" Then
			chk_retn_layers = False
			Exit Function
		End If
		If wopp Then uc_tcp_layer = sl

		sl = get_acad_txt((ush_len.Text))
		If sl = "" Then
			chk_retn_layers = False
			Exit Function
		End If
		If wopp Then ussh_layer = sl

		sl = get_acad_txt((uch_len.Text))
		If sl = "" Then
			chk_retn_layers = False
			Exit Function
		End If
		If wopp Then cauh_layer = sl

		sl = get_acad_txt((tcp_rpa_1h_len.Text))
		If sl = "" Then
			chk_retn_layers = False
			Exit Function
		End If
		If wopp Then tcp_rpa_1h_layer = sl

		sl = get_acad_txt((group_text_len.Text))
		If sl = "" Then
			chk_retn_layers = False
			Exit Function
		End If
		If wopp Then group_text_layer = sl

		sl = get_acad_txt((spare_1_len.Text))
		If sl = "" Then
			chk_retn_layers = False
			Exit Function
		End If
		If wopp Then sp1_layer = sl

		sl = get_acad_txt((spare_2_len.Text))
		If sl = "" Then
			chk_retn_layers = False
			Exit Function
		End If
		If wopp Then sp22_layer = sl

		sl = get_acad_txt((st_ob_len.Text))
		If sl = "" Then
			chk_retn_layers = False
			Exit Function
		End If
		If wopp Then Stump_layer = sl

		sl = get_acad_txt((mi_ob_len.Text))
		If sl = "" Then
			chk_retn_layers = False
			Exit Function
		End If
		If wopp Then Missing_layer = sl

		sl = get_acad_txt((re_ob_len.Text))
		If sl = "" Then
			chk_retn_layers = False
			Exit Function
		End If
		If wopp Then Reference_layer = sl

		sl = get_acad_txt((sh_ob_len.Text))
		If sl = "" Then
			chk_retn_layers = False
			Exit Function
		End If
		If wopp Then Shrub_layer = sl

		sl = get_acad_txt((wo_ob_len.Text))
		If sl = "" Then
			chk_retn_layers = False
			Exit Function
		End If
		If wopp Then Woodland_layer = sl

		sl = get_acad_txt((sm_ob_len.Text))
		If sl = "" Then
			chk_retn_layers = False
			Exit Function
		End If
		If wopp Then Small_Tree_layer = sl

		sl = get_acad_txt((he_ob_len.Text))
		If sl = "" Then
			chk_retn_layers = False
			Exit Function
		End If
		If wopp Then Hedgerow_layer = sl

		' From here the colour boxes are checked. get_acad_col signals a rejected entry by
		' returning -1, so -1 can never be stored as a layer colour.
		cc = get_acad_col(cca_pb.Text)
		If cc = -1 Then
			chk_retn_layers = False
			Exit Function
		End If
		If wopp Then can_layer_col = cc

		cc = get_acad_col(chh_pb.Text)
		If cc = -1 Then
			chk_retn_layers = False
			Exit Function
		End If
		If wopp Then canh_layer_col = cc

		cc = get_acad_col(key_pb.Text)
		If cc = -1 Then
			chk_retn_layers = False
			Exit Function
		End If
		If wopp Then key_layer_col = cc

		cc = get_acad_col(cu_pb.Text)
		If cc = -1 Then
			chk_retn_layers = False
			Exit Function
		End If
		If wopp Then canux_layer_col = cc

		cc = get_acad_col(pbut_c1.Text)
		If cc = -1 Then
			chk_retn_layers = False
			Exit Function
		End If
		If wopp Then ac_layer_col = cc

		cc = get_acad_col(pbut_c2.Text)
		If cc = -1 Then
			chk_retn_layers = False
			Exit Function
		End If
		If wopp Then bc_layer_col = cc

		cc = get_acad_col(pbut_c3.Text)
		If cc = -1 Then
			chk_retn_layers = False
			Exit Function
		End If
		If wopp Then cc_layer_col = cc

		cc = get_acad_col(pbut_c4.Text)
		If cc = -1 Then
			chk_retn_layers = False
			Exit Function
		End If
		If wopp Then dc_layer_col = cc

		cc = get_acad_col(pbut_c5.Text)
		If cc = -1 Then
			chk_retn_layers = False
			Exit Function
		End If
		If wopp Then ec_layer_col = cc

		cc = get_acad_col(nsew_pb.Text)
		If cc = -1 Then
			chk_retn_layers = False
			Exit Function
		End If
		If wopp Then nsewa_layer_col = cc

		cc = get_acad_col(fsb_pb.Text)
		If cc = -1 Then
			chk_retn_layers = False
			Exit Function
		End If
		If wopp Then fsb_layer_col = cc

		cc = get_acad_col(t_pb.Text)
		If cc = -1 Then
			chk_retn_layers = False
			Exit Function
		End If
		If wopp Then t_layer_col = cc

		cc = get_acad_col(pd1_pb.Text)
		If cc = -1 Then
			chk_retn_layers = False
			Exit Function
		End If
		If wopp Then pd1x_layer_col = cc

		cc = get_acad_col(pd20_pb.Text)
		If cc = -1 Then
			chk_retn_layers = False
			Exit Function
		End If
		If wopp Then pd20_layer_col = cc

		cc = get_acad_col(pdb2_pb.Text)
		If cc = -1 Then
			chk_retn_layers = False
			Exit Function
		End If
		If wopp Then pdb2_layer_col = cc

		cc = get_acad_col(pd2_pb.Text)
		If cc = -1 Then
			chk_retn_layers = False
			Exit Function
		End If
		If wopp Then pd22_layer_col = cc

		cc = get_acad_col(pd_merge_pb.Text)
		If cc = -1 Then
			chk_retn_layers = False
			Exit Function
		End If
		If wopp Then pdm_layer_col = cc

		cc = get_acad_col(cdr_pb.Text)
		If cc = -1 Then
			chk_retn_layers = False
			Exit Function
		End If
		If wopp Then co_layer_col = cc

		cc = get_acad_col(ret_pb.Text)
		If cc = -1 Then
			chk_retn_layers = False
			Exit Function
		End If
		If wopp Then s11_layer_col = cc

		cc = get_acad_col(rem_pb.Text)
		If cc = -1 Then
			chk_retn_layers = False
			Exit Function
		End If
		If wopp Then s2_layer_col = cc


		cc = get_acad_col(esh_pb.Text)
		If cc = -1 Then
			chk_retn_layers = False
			Exit Function
		End If
		If wopp Then ssha_layer_col = cc


		cc = get_acad_col(uc_tcp_pb.Text)
		If cc = -1 Then
			chk_retn_layers = False
			Exit Function
		End If
		If wopp Then uc_tcp_layer_col = cc


		cc = get_acad_col(ush_pb.Text)
		If cc = -1 Then
			chk_retn_layers = False
			Exit Function
		End If
		If wopp Then ussh_layer_col = cc


		cc = get_acad_col(spare_1_pb.Text)
		If cc = -1 Then
			chk_retn_layers = False
			Exit Function
		End If
		If wopp Then sp1_layer_col = cc

		cc = get_acad_col(spare_2_pb.Text)
		If cc = -1 Then
			chk_retn_layers = False
			Exit Function
		End If
		If wopp Then sp2_layer_col = cc

		cc = get_acad_col(dc_pb.Text)
		If cc = -1 Then
			chk_retn_layers = False
			Exit Function
		End If
		If wopp Then dia_layer_col = cc

		cc = get_acad_col(group_pb.Text)
		If cc = -1 Then
			chk_retn_layers = False
			Exit Function
		End If
		If wopp Then group_layer_col = cc

		cc = get_acad_col(group_text_pb.Text)
		If cc = -1 Then
			chk_retn_layers = False
			Exit Function
		End If
		If wopp Then group_text_layer_col = cc

		cc = get_acad_col(blh_pb.Text)
		If cc = -1 Then
			chk_retn_layers = False
			Exit Function
		End If
		If wopp Then grouph_layer_col = cc

		cc = get_acad_col(tcp_rpa_1h_pb.Text)
		If cc = -1 Then
			chk_retn_layers = False
			Exit Function
		End If
		If wopp Then tcp_rpa_1h_layer_col = cc

		' This text goes into ss_layer_col, while the matching name above went into sss_layer;
		' each field is updated independently.
		cc = get_acad_col(cshad_1_pb.Text)
		If cc = -1 Then
			chk_retn_layers = False
			Exit Function
		End If
		If wopp Then ss_layer_col = cc

		cc = get_acad_col(ushad_1_pb.Text)
		If cc = -1 Then
			chk_retn_layers = False
			Exit Function
		End If
		If wopp Then uss_layer_col = cc

		cc = get_acad_col(uch_pb.Text)
		If cc = -1 Then
			chk_retn_layers = False
			Exit Function
		End If
		If wopp Then canuxh_layer_col = cc

		cc = get_acad_col(st_ob_pb.Text)
		If cc = -1 Then
			chk_retn_layers = False
			Exit Function
		End If
		If wopp Then Stump_layer_col = cc

		cc = get_acad_col(mi_ob_pb.Text)
		If cc = -1 Then
			chk_retn_layers = False
			Exit Function
		End If
		If wopp Then Missing_layer_col = cc

		cc = get_acad_col(re_ob_pb.Text)
		If cc = -1 Then
			chk_retn_layers = False
			Exit Function
		End If
		If wopp Then Reference_layer_col = cc

		cc = get_acad_col(sh_ob_pb.Text)
		If cc = -1 Then
			chk_retn_layers = False
			Exit Function
		End If
		If wopp Then Shrub_layer_col = cc

		cc = get_acad_col(wo_ob_pb.Text)
		If cc = -1 Then
			chk_retn_layers = False
			Exit Function
		End If
		If wopp Then Woodland_layer_col = cc

		cc = get_acad_col(sm_ob_pb.Text)
		If cc = -1 Then
			chk_retn_layers = False
			Exit Function
		End If
		If wopp Then Small_Tree_layer_col = cc

		cc = get_acad_col(he_ob_pb.Text)
		If cc = -1 Then
			chk_retn_layers = False
			Exit Function
		End If
		If wopp Then Hedgerow_layer_col = cc

		' Reached only when every name and colour above has passed, so True means each field was
		' accepted, and with wopp True each was written.
		chk_retn_layers = True
	End Function

	''' <summary>
	''' unload_plot_prefz must succeed before the form shuts. p_changes is cleared first so that
	''' FormClosing, which fires on Me.Close, does not ask about the same edits a second time.
	''' </summary>
	Private Sub Button1_Click(ByVal sender As Object, ByVal e As System.EventArgs) Handles asbut.Click
		If unload_plot_prefz() = False Then Exit Sub
		p_changes = False
		Me.Close()
	End Sub


	''' <summary>
	''' Maps the combo index to a count: 0→1, 1→3, 2→5, 3→10, 4→15, 5→30, 6→45, 7→90. For example,
	''' picking the fourth entry (index 3) returns 10. Any other index, such as -1 with nothing
	''' selected, matches no branch and returns the Byte default of 0.
	''' </summary>
	Private Function get_pcp() As Byte
		If canopy_pts_combo.SelectedIndex = 0 Then
			get_pcp = 1
		ElseIf canopy_pts_combo.SelectedIndex = 1 Then
			get_pcp = 3
		ElseIf canopy_pts_combo.SelectedIndex = 2 Then
			get_pcp = 5
		ElseIf canopy_pts_combo.SelectedIndex = 3 Then
			get_pcp = 10
		ElseIf canopy_pts_combo.SelectedIndex = 4 Then
			get_pcp = 15
		ElseIf canopy_pts_combo.SelectedIndex = 5 Then
			get_pcp = 30
		ElseIf canopy_pts_combo.SelectedIndex = 6 Then
			get_pcp = 45
		ElseIf canopy_pts_combo.SelectedIndex = 7 Then
			get_pcp = 90
		End If
	End Function


	''' <summary>
	''' Returns the number of whichever pm radio button is checked, 0 to 4. If none is checked the
	''' result is the Byte default 0, the same as pm0_rb.
	''' </summary>
	Private Function get_pcm() As Byte
		If pm0_rb.Checked = True Then
			get_pcm = 0
		ElseIf pm1_rb.Checked = True Then
			get_pcm = 1
		ElseIf pm2_rb.Checked = True Then
			get_pcm = 2
		ElseIf pm3_rb.Checked = True Then
			get_pcm = 3
		ElseIf pm4_rb.Checked = True Then
			get_pcm = 4
		End If
	End Function

	''' <summary>
	''' sp_rb gives 0 and pl_rb gives 1. With neither checked the default 0 is returned, which
	''' cannot be told apart from sp_rb.
	''' </summary>
	Private Function get_pce() As Byte
		If sp_rb.Checked = True Then
			get_pce = 0
		ElseIf pl_rb.Checked = True Then
			get_pce = 1
		End If
	End Function

	''' <summary>
	''' cl_rb→0, bl_rb→1, nli_rb→2. With none checked the result is 0, the same as cl_rb.
	''' </summary>
	Private Function get_pcl() As Byte
		If cl_rb.Checked = True Then
			get_pcl = 0
		ElseIf bl_rb.Checked = True Then
			get_pcl = 1
		ElseIf nli_rb.Checked = True Then
			get_pcl = 2
		End If
	End Function

	Private Sub Form3_BackgroundImageChanged(ByVal sender As Object, ByVal e As System.EventArgs) Handles _
	Me.BackgroundImageChanged
	End Sub

	Private Sub Form3_FormClosing(ByVal sender As Object, ByVal e As System.Windows.Forms.FormClosingEventArgs) _
	Handles Me.FormClosing
		' Only unsaved edits trigger the prompt. Setting e.Cancel keeps the form open when
		' do_changes_diaga returns False.
		If p_changes = True Then
			If do_changes_diaga("pchanges", 0) = False Then
				e.Cancel = True
				Exit Sub
			End If
			' When chkop fails, do_not_dsp is raised before cat_cbox is ticked. That tick fires
			' cat_cbox's CheckedChanged handler while the flag is set, the same flag do_startup
			' holds during loading.
			If chkop() = False Then
				do_not_dsp = True
				cat_cbox.Checked = True
			End If
		End If
	End Sub

	Private Sub Form3_Load(ByVal sender As System.Object, ByVal e As System.EventArgs) Handles MyBase.Load
		do_startup()
	End Sub

	''' <summary>
	''' Order matters here. do_not_dsp stays True while the lists are filled and
	''' reset_plot_settings, reset_genm, ressy_layer, set_upp, load_lay and set_canbox run. It is
	''' lowered before dribble, do_sana and dsp_sscrn. p_changes is cleared last so that nothing set
	''' during loading counts as a pending edit when the form closes.
	''' </summary>
	Private Sub do_startup()
		Dim ct As Byte

		do_not_dsp = True

		' so_box and ds1 are cleared and refilled on every load, so repeated loads do not
		' duplicate their entries.
		If so_box.Items.Count <> 0 Then so_box.Items.Clear()


		' Columns 2 to 8 of typ_text_list give seven entries, each shown as row 0 followed by row
		' 1 in brackets. Index 0 of so_box therefore corresponds to column 2.
		For ct = 2 To 8
			so_box.Items.Add(typ_text_list(0, ct) & " (" & typ_text_list(1, ct) & ")")
		Next
		so_box.SelectedIndex = 0
		tc1.SelectedIndex = pref_menu


		' Unlike the other lists, this one is filled only when tdo_l1 is empty. The fifteen tdoo
		' entries, 0 to 14, are added through add_line_item once and are not added again on later
		' loads.
		If tdo_l1.Items.Count = 0 Then
			add_line_item(tdoo(0))
			add_line_item(tdoo(1))
			add_line_item(tdoo(2))
			add_line_item(tdoo(3))
			add_line_item(tdoo(4))
			add_line_item(tdoo(5))
			add_line_item(tdoo(6))
			add_line_item(tdoo(7))
			add_line_item(tdoo(8))
			add_line_item(tdoo(9))
			add_line_item(tdoo(10))
			add_line_item(tdoo(11))
			add_line_item(tdoo(12))
			add_line_item(tdoo(13))
			add_line_item(tdoo(14))
		End If


		If ds1.Items.Count <> 0 Then ds1.Items.Clear()
		' Loads catsym(0) to catsym(26), 27 entries, then selects the third one, catsym(2), as the
		' starting choice.
		For ct = 0 To 26
			ds1.Items.Add(catsym(ct))
		Next
		ds1.SelectedIndex = 2

		reset_plot_settings()
		reset_genm()
		ressy_layer()
		set_upp()
		load_lay()
		set_canbox()

		do_not_dsp = False

		dribble()
		do_sana()
		dsp_sscrn()


		p_changes = False
	End Sub

	''' <summary>
	''' do_not_doo is True only while another handler is changing this box in code. The refresh is
	''' skipped then, because that handler refreshes once when it finishes.
	''' </summary>
	Private Sub nsew_cbox_CheckedChanged_1(ByVal sender As Object, ByVal e As System.EventArgs) Handles _
	nsew_cbox.CheckedChanged
		If do_not_doo Then Exit Sub
		dsp_sscrn()
	End Sub

	Private Sub cano_cbox_CheckedChanged_1(ByVal sender As Object, ByVal e As System.EventArgs) Handles _
	cano_cabox.CheckedChanged
		' While cano_cabox is unticked, nsew_cbox and hatch_cbox are disabled and cleared.
		' Re-ticking only enables them and leaves them unticked. do_not_doo brackets the changes
		' so nsew_cbox's handler does not refresh part way through.
		do_not_doo = True
		If cano_cabox.Checked = False Then
			nsew_cbox.Enabled = False
			hatch_cbox.Enabled = False
			nsew_cbox.Checked = False
			hatch_cbox.Checked = False
		End If
		If cano_cabox.Checked = True Then
			nsew_cbox.Enabled = True
			hatch_cbox.Enabled = True
		End If
		do_not_doo = False
		dsp_sscrn()
	End Sub

	Private Sub ocirc_cbox_CheckedChanged_1(ByVal sender As Object, ByVal e As System.EventArgs) Handles _
	ocirc_cbox.CheckedChanged
		dsp_sscrn()
	End Sub

	Private Sub cat_cbox_CheckedChanged_1(ByVal sender As Object, ByVal e As System.EventArgs) Handles _
	cat_cbox.CheckedChanged
		dsp_sscrn()
	End Sub

	Private Sub dia_cbox_CheckedChanged_1(ByVal sender As Object, ByVal e As System.EventArgs) Handles _
	dia_cbox.CheckedChanged
		do_not_doo = True
		' dia_cbox and dia_fcbox are made mutually exclusive from this side: ticking dia_cbox
		' clears dia_fcbox, while unticking dia_cbox changes nothing else.
		If dia_cbox.Checked = True Then dia_fcbox.Checked = False
		do_not_doo = False
		dsp_sscrn()
	End Sub

	Private Sub tp1_cbox_CheckedChanged_1(ByVal sender As Object, ByVal e As System.EventArgs) Handles _
	tp_cbox.CheckedChanged
		dsp_sscrn()
	End Sub

	''' <summary>
	''' After confirmation, ressy_layer and load_lay run in the same order as in do_startup,
	''' reloading the layer boxes, and then the display is refreshed.
	''' </summary>
	Private Sub Button2_Click_1(ByVal sender As Object, ByVal e As System.EventArgs) Handles Button2.Click
		If do_changes_diaga("ec_lims", 0) = False Then Exit Sub
		ressy_layer()
		load_lay()
		dsp_sscrn()
	End Sub

	''' <summary>
	''' Writes default names into 31 layer boxes. ca_len to cd_len are not touched, so
	''' chk_retn_layers still validates whatever they hold.
	''' </summary>
	Private Sub Button6_Click_1(ByVal sender As Object, ByVal e As System.EventArgs) Handles Button6.Click
		If do_changes_diaga("ec_lims", 0) = False Then Exit Sub
		caa_len.Text = "Tsurvey_Canopy_Existing"
		chh_len.Text = "Tsurvey_Canopy_Existing_Hatch"
		chu_len.Text = "Tsurvey_Canopy_Ultimate"
		ce_len.Text = "Tsurvey_Category_S"
		nsew_len.Text = "Tsurvey_NSEW_AxisLines"
		fsb_len.Text = "Tsurvey_FSB_Bearing"
		t_len.Text = "Tsurvey_Text"
		pd1_len.Text = "Tsurvey_RPA_Base"
		pd20_len.Text = "Tsurvey_RPA_20_Base"
		pdb2_len.Text = "Tsurvey_RPA_Base_2"
		pd2_len.Text = "Tsurvey_RPA_TCP"
		pd_merge_len.Text = "Tsurvey_RPA_MERGE"
		cat_dia_ring_len.Text = "Tsurvey_Cat_Outline"
		ret_len.Text = "Tsurvey_Retain_Symbol"
		rem_len.Text = "Tsurvey_Remove_Symbol"
		key_len.Text = "Tsurvey_Key_Title"
		group_len.Text = "Tsurvey_Boundary_Line"
		dia_circ_len.Text = "Tsurvey_Diameter_Circle"
		cshad_1_len.Text = "Tsurvey_Shadow_Existing"
		ushad_1_len.Text = "Tsurvey_Shadow_Ultimate"
		tcp_rpa_1h_len.Text = "Tsurvey_RPA_Hatch"
		group_text_len.Text = "Tsurvey_Boundary_Tag_Text"
		spare_1_len.Text = "Tsurvey_Misc_1"
		spare_2_len.Text = "Tsurvey_Misc_2"
		st_ob_len.Text = "Tsurvey_Object_Stumps"
		mi_ob_len.Text = "Tsurvey_Object_Missing_Trees"
		re_ob_len.Text = "Tsurvey_Object_Reference"
		sh_ob_len.Text = "Tsurvey_Object_Shrubs"
		wo_ob_len.Text = "Tsurvey_Object_Woodlands"
		sm_ob_len.Text = "Tsurvey_Object_Small_Trees"
		he_ob_len.Text = "Tsurvey_Object_Hedgerows"
		dsp_sscrn()
	End Sub

	Private Sub Button7_Click(ByVal sender As System.Object, ByVal e As System.EventArgs) Handles Button7.Click
		If do_changes_diaga("ec_lims", 0) = False Then Exit Sub
		doem(1)
	End Sub

	''' <summary>
	''' Refills every colour box with fixed numbers that chk_retn_layers later reads through
	''' get_acad_col. Only pbut_c1 to pbut_c5 depend on db: 0 gives 3,5,8,1,7 and any other value
	''' gives 3,3,5,5,7. Button7 passes 1, so it sets the second series.
	''' </summary>
	Private Sub doem(ByVal db As Byte)
		If db = 0 Then
			pbut_c1.Text = CStr(3)
			pbut_c2.Text = CStr(5)
			pbut_c3.Text = CStr(8)
			pbut_c4.Text = CStr(1)
			pbut_c5.Text = CStr(7)
		Else
			pbut_c1.Text = CStr(3)
			pbut_c2.Text = CStr(3)
			pbut_c3.Text = CStr(5)
			pbut_c4.Text = CStr(5)
			pbut_c5.Text = CStr(7)
		End If
		fsb_pb.Text = CStr(12)
		nsew_pb.Text = CStr(8)
		t_pb.Text = CStr(7)
		pd1_pb.Text = CStr(8)
		pd20_pb.Text = CStr(1)
		pdb2_pb.Text = CStr(5)
		pd2_pb.Text = CStr(7)
		pd_merge_pb.Text = CStr(7)
		cdr_pb.Text = CStr(7)
		ret_pb.Text = CStr(7)
		rem_pb.Text = CStr(7)
		chh_pb.Text = CStr(101)
		cu_pb.Text = CStr(7)
		cca_pb.Text = CStr(82)
		spare_1_pb.Text = CStr(7)
		spare_2_pb.Text = CStr(7)
		key_pb.Text = CStr(7)
		dc_pb.Text = CStr(7)
		cshad_1_pb.Text = CStr(7)
		ushad_1_pb.Text = CStr(1)
		tcp_rpa_1h_pb.Text = CStr(7)
		group_text_pb.Text = CStr(7)
		group_pb.Text = CStr(7)
		st_ob_pb.Text = CStr(7)
		mi_ob_pb.Text = CStr(7)
		re_ob_pb.Text = CStr(7)
		sh_ob_pb.Text = CStr(7)
		wo_ob_pb.Text = CStr(7)
		sm_ob_pb.Text = CStr(7)
		he_ob_pb.Text = CStr(7)


		dsp_sscrn()
	End Sub

	''' <summary>
	''' Resets display options and sizes after confirmation. tdo_l1 to tdo_l3 take indexes 1, 2 and
	''' 3, and tdo_l4 to tdo_l10 take index 0. Each checkbox change can fire its own handler and
	''' refresh, and a single dsp_sscrn runs at the end.
	''' </summary>
	Private Sub Button8_Click(ByVal sender As System.Object, ByVal e As System.EventArgs) Handles Button8.Click
		If do_changes_diaga("ec_lims", 0) = False Then Exit Sub
		tdo_l1.SelectedIndex = 1
		tdo_l2.SelectedIndex = 2
		tdo_l3.SelectedIndex = 3
		tdo_l4.SelectedIndex = 0
		tdo_l5.SelectedIndex = 0
		tdo_l6.SelectedIndex = 0
		tdo_l7.SelectedIndex = 0
		tdo_l8.SelectedIndex = 0
		tdo_l9.SelectedIndex = 0
		tdo_l10.SelectedIndex = 0

		' norm_wsrb is selected and ws_wsrb cleared explicitly, so both end in a known state
		' whatever they held before.
		norm_wsrb.Checked = True
		ws_wsrb.Checked = False

		tpws_cbox.Checked = False
		tp20_cbox.Checked = False
		t_cbox.Checked = True
		tp2_cbox.Checked = False
		tp_cbox.Checked = True
		nsew_cbox.Checked = True
		fsb_cbox.Checked = True
		' Ticking cano_cabox makes its handler re-enable nsew_cbox and hatch_cbox. nsew_cbox,
		' ticked just above, stays ticked because the handler clears boxes only when cano_cabox is
		' unticked.
		cano_cabox.Checked = True
		canou_cabox.Checked = False
		hatch_cbox.Checked = False
		ocirc_cbox.Checked = True
		cat_cbox.Checked = True


		' The sizer values are passed as Decimal through CDec, matching the type of their Value
		' property.
		sizer_tri.Value = CDec(1600)
		sizer_rect.Value = CDec(1500)
		sizer_squ.Value = CDec(1500)
		sizer_dub.Value = CDec(400)
		sizer_slw.Value = CDec(50)
		sym_line_sw.Checked = True

		' dia_fcbox is cleared before dia_cbox. Unticking dia_cbox does nothing in its handler, so
		' both end unticked.
		dia_fcbox.Checked = False
		dia_cbox.Checked = False

		bl_cbox.Checked = True

		sizer_text.Value = CDec(500)
		sizer_offset.Value = CDec(400)
		sizer_cat.Value = CDec(900)
		tree_blw.Value = CDec(400)
		sizer_rr.Value = CDec(2000)

		text_hb.Checked = False
		rr_shade.Checked = True
		rr_ushade.Checked = False
		rr_cbox.Checked = False

		dflw_val.Value = CDec(100)
		dclw_val.Value = CDec(100)

		dflw.Checked = True
		dclw.Checked = False
		dsp_sscrn()
	End Sub
#End Region
End Class
