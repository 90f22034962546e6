Partial Friend Class Form1
    Inherits System.Windows.Forms.Form

    ''' <summary>
    ''' The row the edit controls were filled from (0 = none), and that row as the controls gave it
    ''' back then: ret_edit writes only when the controls give something else.
    ''' </summary>
    Private edit_row As Short
    Private edit_org As String

    ''' <summary>
    ''' The edit boxes that hold a row field as typed, and their field numbers.
    ''' </summary>
    Private Function edit_boxes() As Control()
        Return New Control() {tag_tb, age_combo, st_combo, hgt_combo, lhgt_combo, cat_combo, csn_co, css_co, cse_co, csw_co, csne_co, csnw_co, csse_co, cssw_co, tpo_tb, le_combo, pc_combo, xp_tb, yp_tb, zpos_tb, uhgt_combo, un_co, us_co, ue_co, uw_co, une_co, unw_co, use_co, usw_co, rpr_def_tb, uhd_co, ucd_co, fsb_combo}
    End Function
    Private Shared ReadOnly edit_box_field() As Short = {0, 2, 4, 5, 6, 7, 8, 9, 10, 11, 12, 13, 14, 15, 19, 20, 21, 22, 23, 24, 28, 29, 30, 31, 32, 33, 34, 35, 36, 37, 38, 39, 45}

    ''' <summary>
    ''' The fixed lists (user drop-downs, FSB bearing) and their field numbers. A value that is not
    ''' in the list leaves the field as it was.
    ''' </summary>
    Private Function edit_lists() As ComboBox()
        Return New ComboBox() {u1_combo, u2_combo, u3_combo, u4_combo, u5_combo, fsbd_combo}
    End Function
    Private Shared ReadOnly edit_list_field() As Short = {40, 41, 42, 43, 44, 46}

    Private Function edit_flags() As CheckBox()
        Return New CheckBox() {fs1, fs2, fs3, fs4, fs5, fs6, fs7, fs8, fs9, fs10, fs11, fs12, fs13, fs14, fs15}
    End Function

    ''' <summary>
    ''' The row base with the values of the edit controls put in. Header codes: 3 type, 4 RPR
    ''' override, 5-19 flags ("S", "s" = third state), 23 multiple X/Y as T or B, 24 bat roost and
    ''' 43 density (list index as a digit, "#" = none, as get_main_co reads them), 30 diameter type
    ''' M/U/S/O, 40 plot as tree, 41/42 ultimate height/crown displacement disabled.
    ''' </summary>
    Private Function edit_to_row(ByVal base As String) As String
        Dim h As String = Mid(base, 1, line_header_len)
        Dim f(line_field_len - 1) As String
        Dim q As Integer
        For q = 0 To line_field_len - 1
            f(q) = get_main_poz(base, q)
        Next
        Dim bx() As Control = edit_boxes()
        For q = 0 To bx.Length - 1
            f(edit_box_field(q)) = bx(q).Text
        Next
        Dim ls() As ComboBox = edit_lists()
        For q = 0 To ls.Length - 1
            If ls(q).SelectedIndex >= 0 Then f(edit_list_field(q)) = ls(q).Text
        Next
        ' Row fields are single lines, so line breaks are kept as "^" as the project notes are.
        f(25) = jimmy(comm_tb.Text)
        f(26) = jimmy(recc_tb.Text)

        ' Names are "latin (common)"; several names are comma lists in fields 27 and 1.
        If mname_cb.Checked Then
            f(27) = ""
            f(1) = ""
            For q = 0 To mname_lb.Items.Count - 1
                If q > 0 Then f(27) &= "," : f(1) &= ","
                f(27) &= get_latin(mname_lb.Items(q))
                f(1) &= get_common(mname_lb.Items(q))
            Next
        Else
            f(27) = get_latin(nam_lb.Text)
            f(1) = get_common(nam_lb.Text)
        End If

        Dim dt As String = Mid(h, 30, 1)
        If multdia_cb.Checked Then
            f(3) = ""
            For q = 0 To mdia_lb.Items.Count - 1
                If q > 0 Then f(3) &= ","
                f(3) &= mdia_lb.Items(q)
            Next
            f(4) = ""
            If mdia_lb.Items.Count > 0 Then f(4) = CStr(mdia_lb.Items.Count)
            dt = "M"
        Else
            f(3) = sdia_combo.Text
            ' A type the user has not changed is kept; "#" is left for ana_tree to work out.
            If ignoresc_cb.Checked Then
                dt = "O"
            ElseIf unres_cb.Checked Then
                dt = "U"
            ElseIf dt = "M" Or dt = "O" Or dt = "U" Then
                dt = "S"
            End If
        End If
        Mid(h, 30, 1) = dt

        If typ_combo.SelectedIndex >= 0 Then Mid(h, 3, 1) = getad(1, typ_combo.SelectedIndex)
        Mid(h, 4, 1) = If(rpr_cb.Checked, "S", "#")
        Dim fs() As CheckBox = edit_flags()
        For q = 0 To 14
            Mid(h, 5 + q, 1) = If(fs(q).CheckState = CheckState.Checked, "S", If(fs(q).CheckState = CheckState.Indeterminate, "s", "#"))
        Next
        Mid(h, 23, 1) = If(pmxy_b.Checked, "B", "T")
        Mid(h, 24, 1) = code_char(br_combo, Mid(h, 24, 1))
        Mid(h, 40, 1) = If(pat_cb.Checked, "S", "#")
        Mid(h, 41, 1) = If(uh_db.Checked, "S", "#")
        Mid(h, 42, 1) = If(uc_db.Checked, "S", "#")
        Mid(h, 43, 1) = code_char(den_tb, Mid(h, 43, 1))
        Return h & String.Join("~", f) & "~"
    End Function

    Private Function code_char(ByVal cb As ComboBox, ByVal old As String) As String
        If Trim(cb.Text) = "" Then Return "#"
        Dim k As Integer = cb.FindStringExact(cb.Text)
        If k > 0 Then Return CStr(k)
        Return old
    End Function

    Private Function code_idx(ByVal p As String, ByVal pos As Byte, ByVal cb As ComboBox) As Integer
        Dim k As Short = get_main_co(p, pos)
        If k = 99 Then Return 0
        If k < 0 Or k >= cb.Items.Count Then Return -1
        Return k
    End Function

    ' ****************************************************************************************
    '                  Tool window tabs
    ' ****************************************************************************************

    ''' <summary>
    ''' Opens the tool window on main tab tabidx and activates it.
    ''' </summary>
    Private Sub sement(ByVal tabidx As Byte)
        main_cont = 1
        sel_tab(tabidx)
        tcc_SelectedIndexChanged(tcc, EventArgs.Empty)
    End Sub

    ''' <summary>
    ''' The tab dispatcher: the edits go back to the list first, then the chosen tab is activated.
    ''' "Close" closes the tool window.
    ''' </summary>
    Private Sub tcc_SelectedIndexChanged(ByVal sender As Object, ByVal e As System.EventArgs) Handles tcc.SelectedIndexChanged
        If avoid Then Exit Sub
        ret_edit()
        master_1 = 0
        Select Case tcc.SelectedIndex
            Case details_taby
                act_details()
                act_edit()
                If master_2 = 812 Then act_preview()
                If master_2 = 777 Then act_error()
            Case surv_taby
                act_surv()
            Case mark_taby
                act_mark()
            Case mod_taby
                act_mod()
            Case syst_taby
                act_sys()
            Case exp_taby
                act_exp()
            Case ana_taby
                act_ana()
            Case close_taby
                sel_tab(details_taby)
                main_cont = 0
        End Select
        dsp_scrn()
    End Sub

    Private Sub act_details()
        main_cont = 1
        master_1 = 1
        sel_tab(details_taby)
        If master_2 <> 777 And master_2 <> 812 Then
            avoid_tcp = True
            tcc2.SelectedIndex = edit2_taby
            avoid_tcp = False
        End If
    End Sub

    ''' <summary>
    ''' Fills the edit controls from the cursor row, after handing back the edits of the row they
    ''' held.
    ''' </summary>
    Private Sub act_edit()
        ret_edit()
        If current_tree < 1 Or current_tree > total_trees Then
            edit_row = 0
            clr_details_vars(False)
            er_tb.Text = ""
            Exit Sub
        End If
        edit_row = current_tree
        Dim p As String = get_single_tree(edit_row)
        Dim q As Integer
        ignore_chk_edit_error = True
        typ_combo.SelectedIndex = get_type_as_num(Mid(p, 3, 1))
        Dim bx() As Control = edit_boxes()
        For q = 0 To bx.Length - 1
            bx(q).Text = get_main_poz(p, edit_box_field(q))
        Next
        Dim ls() As ComboBox = edit_lists()
        For q = 0 To ls.Length - 1
            ls(q).SelectedIndex = ls(q).FindStringExact(get_main_poz(p, edit_list_field(q)))
        Next
        comm_tb.Text = jimmybak(get_main_poz(p, 25))
        recc_tb.Text = jimmybak(get_main_poz(p, 26))
        den_tb.SelectedIndex = code_idx(p, 43, den_tb)
        br_combo.SelectedIndex = code_idx(p, 24, br_combo)

        loadup_names(1, get_main_poz(p, 27), get_main_poz(p, 1))
        mname_lb.Items.Clear()
        nam_lb.Text = ""
        mname_cb.Checked = (gp_text_array_count > 1)
        If gp_text_array_count > 1 Then
            For q = 0 To gp_text_array_count - 1
                mname_lb.Items.Add(gp_text_array(q))
            Next
        ElseIf gp_text_array_count = 1 Then
            nam_lb.Text = gp_text_array(0)
        End If

        Dim dt As String = Mid(p, 30, 1)
        mdia_lb.Items.Clear()
        multdia_cb.Checked = (dt = "M")
        If dt = "M" Then
            unload_diam(get_main_poz(p, 3))
            For q = 0 To unload_total_dia - 1
                mdia_lb.Items.Add(get_a_string(get_main_poz(p, 3), q))
            Next
            sdia_combo.Text = ""
        Else
            sdia_combo.Text = get_main_poz(p, 3)
        End If
        ignoresc_cb.Checked = (dt = "O")
        unres_cb.Checked = (dt = "U")

        Dim fs() As CheckBox = edit_flags()
        For q = 0 To 14
            Select Case Mid(p, 5 + q, 1)
                Case "S" : fs(q).CheckState = CheckState.Checked
                Case "s" : fs(q).CheckState = CheckState.Indeterminate
                Case Else : fs(q).CheckState = CheckState.Unchecked
            End Select
        Next
        rpr_cb.Checked = (Mid(p, 4, 1) = "S")
        pat_cb.Checked = (Mid(p, 40, 1) = "S")
        uh_db.Checked = (Mid(p, 41, 1) = "S")
        uc_db.Checked = (Mid(p, 42, 1) = "S")
        pmxy_b.Checked = (Mid(p, 23, 1) = "B")
        pmxy_t.Checked = Not pmxy_b.Checked
        set_layouta()
        update_pat()
        ignore_chk_edit_error = False
        edit_org = edit_to_row(p)
        dsp_flag_labs()
        chk_edit_err()
    End Sub

    Private Sub act_error()
        master_2 = 777
        avoid_tcp = True
        tcc2.SelectedIndex = error2_taby
        avoid_tcp = False
        chk_edit_err()
    End Sub

    ''' <summary>
    ''' Draws the edited row into xrb: it goes to prefz, the row get_single_tree(0) gives the plot
    ''' code, as the plot settings preview does with its sample row.
    ''' </summary>
    Private Sub act_preview()
        master_2 = 812
        avoid_tcp = True
        tcc2.SelectedIndex = prev2_taby
        avoid_tcp = False
        If edit_row < 1 Then Exit Sub
        hold_file(0) = edit_to_row(edit_org)
        ana_tree(0, 0, 0, 0, 0, False, False)
        prefz = hold_file(0)
        true_plot_array(0) = 0
        true_plot_total = 1
        Dim bm As New Bitmap(Math.Max(1, xrb.Width), Math.Max(1, xrb.Height))
        z_gra = Graphics.FromImage(bm)
        z_gra.Clear(Color.White)
        do_new_plopp(1, 1, bm.Width, bm.Height, 4, plot_can_method, plot_can_entity, plot_can_line, plot_can_points)
        xrb.Image = bm
    End Sub

    ' ****************************************************************************************
    '                  Checking the edited row and handing it back
    ' ****************************************************************************************

    ''' <summary>
    ''' Checks the edited row with the rules of ana_tree: each faulty field turns red, ed_lab and the
    ''' error list (er_tb) show the errors, nf_lab a name not in the name list.
    ''' </summary>
    Private Sub chk_edit_err()
        If ignore_chk_edit_error Or edit_row < 1 Then Exit Sub
        hold_file(0) = edit_to_row(edit_org)
        ana_tree(0, 0, 0, 0, 0, False, False)
        reset_tc_white(-1)
        Dim tx As String = ""
        For q As Short = 0 To 99
            Dim c As Short = error_stak(q)
            If c = -1 Then Exit For
            reset_tc_white(c)
            ' A problem text with "@" takes the step text in its place, the others end with it.
            Dim t2 As String = line_error_text2(line_error_lu(1, c - 1))
            Dim t3 As String = line_error_text3(line_error_lu(2, c - 1))
            If InStr(t2, "@") > 0 Then t2 = Replace(t2, "@", t3) Else t2 = t2 & t3
            tx = tx & "Error " & c & ": " & line_error_text(line_error_lu(0, c - 1)) & " " & t2 & nl
        Next
        If tx = "" Then tx = "No errors found."
        er_tb.Text = tx
        ed_lab.Visible = (error_stak(0) <> -1)
        nf_lab.Visible = name_unknown()
        update_rpa()
    End Sub

    ''' <summary>
    ''' True when a name of the edited row is not in the name list (as modify_all 281 decides).
    ''' </summary>
    Private Function name_unknown() As Boolean
        If nam_lb.Items.Count = 0 Then Return False
        Dim names As New List(Of String)
        If mname_cb.Checked Then
            For Each n As String In mname_lb.Items
                names.Add(n)
            Next
        ElseIf Trim(nam_lb.Text) <> "" Then
            names.Add(nam_lb.Text)
        End If
        For Each n As String In names
            If nam_lb.Items.IndexOf(make_name(get_latin(n), get_common(n), "~#~")) < 0 Then Return True
        Next
        Return False
    End Function

    ''' <summary>
    ''' Shows the mean diameter and the root protection radius, area and side of the row
    ''' chk_edit_err has just checked (hold_file(0)): ana_tree works them out for a row without
    ''' errors, a row with errors keeps those it has.
    ''' </summary>
    Private Sub update_rpa()
        rpr_def_tb.Enabled = rpr_cb.Checked
        If ignore_chk_edit_error Or edit_row < 1 Then Exit Sub
        Dim p As String = hold_file(0)
        r_rp.Text = get_main_poz(p, 16)
        a_rp.Text = get_main_poz(p, 17)
        s_rp.Text = get_main_poz(p, 18)
        mean_lab.Text = CStr(Math.Round(calc_meana2(get_main_poz(p, 3), get_main_poz(p, 4), Mid(p, 30, 1))))
    End Sub

    ''' <summary>
    ''' Plot as a tree only applies to types other than tree and group. With the ultimate height
    ''' worked out from the height and its displacement (acuha 1 offset, 2 percent, as ana_tree
    ''' does), the ultimate height box shows that value unless this tree has it disabled.
    ''' </summary>
    Private Sub update_pat()
        pat_cb.Enabled = (typ_combo.SelectedIndex > 1)
        uhgt_combo.Enabled = (acuha = 0 Or uh_db.Checked)
        If uhgt_combo.Enabled Then Exit Sub
        If chk_number_string_is_legal(hgt_combo.Text, 0) And chk_number_string_is_legal(uhd_co.Text, 0) Then
            Dim h As Double = Val(hgt_combo.Text)
            If acuha = 1 Then
                uhgt_combo.Text = CStr(h + Val(uhd_co.Text))
            Else
                uhgt_combo.Text = CStr(h + h / 100 * Val(uhd_co.Text))
            End If
        End If
    End Sub

    ''' <summary>
    ''' Writes the edited row back into the list when the controls changed it, checked and flagged
    ''' in column 1 as chk_all_errorz does each row. Marks, disabled and plot flags set meanwhile
    ''' are kept.
    ''' </summary>
    Private Sub ret_edit()
        If edit_row < 1 Or edit_row > total_trees Then Exit Sub
        Dim now As String = edit_to_row(edit_org)
        If now = edit_org Then Exit Sub
        edit_org = now
        hold_file(0) = edit_to_row(get_single_tree(edit_row))
        Mid(hold_file(0), 1, 1) = " "
        If Mid(hold_file(0), 20, 1) <> "D" Then
            If ana_tree(0, 0, 0, 0, 0, False, False) <> 0 Then
                Mid(hold_file(0), 1, 1) = "E"
            ElseIf unload_total_x < 2 Then
                Mid(hold_file(0), 23, 1) = "T"
            End If
        End If
        send_a_tree(edit_row, 0, 0, "", 1)
        changes = True
    End Sub

    ''' <summary>
    ''' The diameter used for the root protection area, in mm: S and O take the first diameter as
    ''' it is (O: "use as MEAN diameter", the stem count ignored). Several stems (M, or a list
    ''' with no type) combine as BS 5837 does: up to five stems the square root of the sum of the
    ''' squares, more than five the mean diameter times the square root of the stem count. A
    ''' single diameter of U or no type stands for that many equal stems. 0 without a diameter.
    ''' stems is the stem text ("3", "S", "M") or ana_tree's count (1 single, -1 multiple).
    ''' </summary>
    Friend Function calc_meana2(ByVal dia As String, ByVal stems As String, ByVal dtype As String) As Single
        unload_diam(dia)
        If unload_total_dia = 0 Then Return 0
        Dim d1 As Double = unload_dia_array(0)
        If dtype = "S" Or dtype = "O" Then Return d1
        Dim q As Short
        If unload_total_dia = 1 Then
            If dtype = "M" Then Return d1
            Return d1 * Math.Sqrt(Math.Max(1, Val(stems)))
        End If
        Dim s As Double = 0
        If unload_total_dia <= 5 Then
            For q = 0 To unload_total_dia - 1
                s += unload_dia_array(q) ^ 2
            Next
            Return Math.Sqrt(s)
        End If
        For q = 0 To unload_total_dia - 1
            s += unload_dia_array(q)
        Next
        Return s / unload_total_dia * Math.Sqrt(unload_total_dia)
    End Function

    ''' <summary>
    ''' typ_text_list(row, idx): row 1 the type letter, row 0 its name; "" for no type.
    ''' </summary>
    Private Function getad(ByVal row As Byte, ByVal idx As Integer) As String
        If idx < 0 Or idx > 8 Then Return ""
        Return typ_text_list(row, idx)
    End Function

    ''' <summary>
    ''' Inserts a blank row below the cursor row and makes it the edited row.
    ''' </summary>
    Private Sub do_nrb()
        ins_row(current_tree, 2)
    End Sub

    ''' <summary>
    ''' After Update/Add: the new row is brought into view and the tag box is ready for typing.
    ''' </summary>
    Private Sub do_commander()
        If current_tree >= view_start + tot_scrn_lines Then
            set_view(current_tree - tot_scrn_lines + 1)
        Else
            dsp_scrn()
        End If
        tag_tb.Focus()
        tag_tb.SelectAll()
    End Sub

    ''' <summary>
    ''' Moves the cursor to the next row with an error from start_row on, or with -1 to the one
    ''' before the cursor row; notify says so when there is none.
    ''' </summary>
    Private Sub show_error(ByVal start_row As Integer, ByVal notify As Boolean)
        Dim found As Integer = 0
        Dim n As Integer
        If total_trees > 0 Then
            Dim rows() As String = IO.File.ReadAllLines(napp_path & "arborcad_file_temp.tmp")
            If start_row >= 1 Then
                For n = start_row To Math.Min(total_trees, rows.Length)
                    If Mid(rows(n - 1), 1, 1) <> " " Then found = n : Exit For
                Next
            Else
                For n = Math.Min(current_tree - 1, rows.Length) To 1 Step -1
                    If Mid(rows(n - 1), 1, 1) <> " " Then found = n : Exit For
                Next
            End If
        End If
        If found = 0 Then
            If notify Then MsgBox(If(start_row = 1, "No rows with errors were found.", "No further rows with errors were found."), MsgBoxStyle.Information, "Errors")
            Exit Sub
        End If
        current_tree = found
        set_view(Math.Max(1, found - 3))
    End Sub

    ''' <summary>
    ''' Shows the mark, disabled and plot flags of the edited row on their labels.
    ''' </summary>
    Private Sub dsp_flag_labs()
        Dim p As String = get_single_tree(edit_row)
        mark_lab.BackColor = If(Mid(p, 2, 1) = "M", Color.Gold, SystemColors.Control)
        dis_lab.BackColor = If(Mid(p, 20, 1) = "D", Color.Gold, SystemColors.Control)
        plot_lab.BackColor = If(Mid(p, 21, 1) = "P", Color.Gold, SystemColors.Control)
    End Sub

    Private Sub flip_flag(ByVal ch As String, ByVal pos As Byte)
        If edit_row < 1 Then Exit Sub
        toggle_x(edit_row, ch, pos, Mid(get_single_tree(edit_row), pos, 1) <> ch)
        changes = True
        dsp_flag_labs()
        dsp_scrn()
    End Sub

    ' ****************************************************************************************
    '                  Edit tab handlers
    ' ****************************************************************************************

    Private Sub edit_field_changed(ByVal sender As Object, ByVal e As System.EventArgs) Handles age_combo.GotFocus, age_combo.TextChanged, age_combo.SelectedIndexChanged, sdia_combo.GotFocus, sdia_combo.TextChanged, sdia_combo.SelectedIndexChanged, st_combo.GotFocus, st_combo.TextChanged, st_combo.SelectedIndexChanged, fsb_combo.GotFocus, fsb_combo.TextChanged, fsb_combo.SelectedIndexChanged, fsbd_combo.GotFocus, fsbd_combo.SelectedIndexChanged, den_tb.GotFocus, den_tb.SelectedIndexChanged, br_combo.SelectedIndexChanged, pc_combo.GotFocus, pc_combo.SelectedIndexChanged, le_combo.GotFocus, cse_co.SelectedIndexChanged, csne_co.GotFocus, csne_co.SelectedIndexChanged, csnw_co.GotFocus, csse_co.GotFocus, cssw_co.GotFocus, une_co.GotFocus, unw_co.GotFocus, use_co.GotFocus, usw_co.GotFocus, nam_lb.SelectedIndexChanged, ignoresc_cb.CheckedChanged, unres_cb.CheckedChanged, unres_cb.GotFocus, uc_db.CheckedChanged, pat_cb.CheckedChanged, xp_tb.TextChanged
        chk_edit_err()
    End Sub

    Private Sub uh_db_CheckedChanged(ByVal sender As Object, ByVal e As System.EventArgs) Handles uh_db.CheckedChanged
        update_pat()
        chk_edit_err()
    End Sub

    ''' <summary>
    ''' Switching to several diameters takes the typed diameters into the list, switching back
    ''' takes the list into the box.
    ''' </summary>
    Private Sub multdia_cb_CheckedChanged(ByVal sender As Object, ByVal e As System.EventArgs) Handles multdia_cb.CheckedChanged
        If Not ignore_chk_edit_error Then
            If multdia_cb.Checked And mdia_lb.Items.Count = 0 Then
                unload_diam(sdia_combo.Text)
                For q As Short = 0 To unload_total_dia - 1
                    mdia_lb.Items.Add(get_a_string(sdia_combo.Text, q))
                Next
                sdia_combo.Text = ""
                st_combo.Text = CStr(mdia_lb.Items.Count)
            ElseIf Not multdia_cb.Checked And Trim(sdia_combo.Text) = "" Then
                For q As Short = 0 To mdia_lb.Items.Count - 1
                    sdia_combo.Text &= If(q > 0, ",", "") & mdia_lb.Items(q)
                Next
            End If
        End If
        set_layouta()
        chk_edit_err()
    End Sub

    Private Sub mname_cb_CheckedChanged(ByVal sender As Object, ByVal e As System.EventArgs) Handles mname_cb.CheckedChanged
        If Not ignore_chk_edit_error Then
            If mname_cb.Checked And mname_lb.Items.Count = 0 And Trim(nam_lb.Text) <> "" Then
                mname_lb.Items.Add(nam_lb.Text)
                nam_lb.Text = ""
            ElseIf Not mname_cb.Checked And Trim(nam_lb.Text) = "" And mname_lb.Items.Count > 0 Then
                nam_lb.Text = mname_lb.Items(0)
            End If
        End If
        set_layouta()
        chk_edit_err()
    End Sub

    Private Sub mname_lb_SelectedIndexChanged(ByVal sender As Object, ByVal e As System.EventArgs) Handles mname_lb.SelectedIndexChanged
        If mname_lb.SelectedIndex >= 0 Then nam_lb.Text = mname_lb.SelectedItem
    End Sub

    ''' <summary>
    ''' Add (either button), Delete and Clear of the name list.
    ''' </summary>
    Private Sub Button65_Click(ByVal sender As Object, ByVal e As System.EventArgs) Handles Button65.Click, Button18.Click
        If Trim(nam_lb.Text) = "" Or mname_lb.Items.IndexOf(nam_lb.Text) >= 0 Then Exit Sub
        mname_lb.Items.Add(nam_lb.Text)
        chk_edit_err()
    End Sub

    Private Sub Button62_Click_1(ByVal sender As Object, ByVal e As System.EventArgs) Handles Button62.Click
        If mname_lb.SelectedIndex < 0 Then Exit Sub
        mname_lb.Items.RemoveAt(mname_lb.SelectedIndex)
        chk_edit_err()
    End Sub

    Private Sub Button48_Click(ByVal sender As Object, ByVal e As System.EventArgs) Handles Button48.Click
        mname_lb.Items.Clear()
        chk_edit_err()
    End Sub

    ''' <summary>
    ''' Add, Delete and Clear of the diameter list; the stem count follows the list.
    ''' </summary>
    Private Sub Button72_Click(ByVal sender As Object, ByVal e As System.EventArgs) Handles Button72.Click
        If Trim(sdia_combo.Text) = "" Then Exit Sub
        mdia_lb.Items.Add(Trim(sdia_combo.Text))
        sdia_combo.Text = ""
        st_combo.Text = CStr(mdia_lb.Items.Count)
    End Sub

    Private Sub mdiadelb_Click(ByVal sender As Object, ByVal e As System.EventArgs) Handles mdiadelb.Click
        If mdia_lb.SelectedIndex < 0 Then Exit Sub
        mdia_lb.Items.RemoveAt(mdia_lb.SelectedIndex)
        st_combo.Text = CStr(mdia_lb.Items.Count)
    End Sub

    Private Sub Button74_Click(ByVal sender As Object, ByVal e As System.EventArgs) Handles Button74.Click
        mdia_lb.Items.Clear()
        st_combo.Text = ""
    End Sub

    ''' <summary>
    ''' Name manager.
    ''' </summary>
    Private Sub Button14_Click(ByVal sender As Object, ByVal e As System.EventArgs) Handles Button14.Click
        proset(5, False)
        My.Forms.main_prefs.load_names(0)
        chk_edit_err()
    End Sub

    ''' <summary>
    ''' Resolves the names of the edited row that are not in the name list with the tname dialog,
    ''' as modify_all 280 does for every row.
    ''' </summary>
    Private Sub Button9_Click(ByVal sender As Object, ByVal e As System.EventArgs) Handles Button9.Click
        If nam_lb.Items.Count = 0 Then Exit Sub
        Dim names As New List(Of String)
        If mname_cb.Checked Then
            For Each n As String In mname_lb.Items
                names.Add(n)
            Next
        ElseIf Trim(nam_lb.Text) <> "" Then
            names.Add(nam_lb.Text)
        End If
        For q As Integer = 0 To names.Count - 1
            Dim n As String = make_name(get_latin(names(q)), get_common(names(q)), "~#~")
            If nam_lb.Items.IndexOf(n) < 0 Then
                aframe.tname_common.Text = get_common(n)
                aframe.tname_latin.Text = get_latin(n)
                aframe.tname_abba.Text = ""
                aframe.tname_lab.Text = n
                aframe.ShowDialog()
                If gp_text_array_count = -1 Then Exit Sub
                If gp_text_array_count >= 0 Then
                    For i As Integer = 0 To gp_text_array_count - 1
                        add_array_name(gp_text_array(i))
                    Next
                    names(q) = make_name(get_latin(aframe.cname_cb.Text), get_common(aframe.cname_cb.Text), "~#~")
                End If
            End If
        Next
        save_name_array(0)
        My.Forms.main_prefs.load_names(0)
        If mname_cb.Checked Then
            mname_lb.Items.Clear()
            mname_lb.Items.AddRange(names.ToArray())
        ElseIf names.Count = 1 Then
            nam_lb.Text = names(0)
        End If
        chk_edit_err()
    End Sub

    ''' <summary>
    ''' Update List.
    ''' </summary>
    Private Sub Button12_Click(ByVal sender As Object, ByVal e As System.EventArgs) Handles Button12.Click
        ret_edit()
        dsp_scrn()
    End Sub

    Private Sub mark_lab_MouseDown(ByVal sender As Object, ByVal e As System.Windows.Forms.MouseEventArgs) Handles mark_lab.MouseDown
        flip_flag("M", 2)
    End Sub

    Private Sub dis_lab_Click(ByVal sender As Object, ByVal e As System.EventArgs) Handles dis_lab.Click
        flip_flag("D", 20)
    End Sub

    Private Sub plot_lab_Click(ByVal sender As Object, ByVal e As System.EventArgs) Handles plot_lab.Click
        flip_flag("P", 21)
    End Sub

    ' The help buttons.
    Private Sub Button25_Click_1(ByVal sender As Object, ByVal e As System.EventArgs) Handles Button25.Click
        snippet("edit_flag_box")
    End Sub

    Private Sub Button35_Click(ByVal sender As Object, ByVal e As System.EventArgs) Handles Button35.Click
        snippet("rpr_over_ride")
    End Sub

    Private Sub Button5_Click(ByVal sender As Object, ByVal e As System.EventArgs) Handles Button5.Click
        snippet("uhgt_dsp")
    End Sub

    Private Sub Button6_Click(ByVal sender As Object, ByVal e As System.EventArgs) Handles Button6.Click
        snippet("ucanopy_dsp")
    End Sub

    Private Sub Button7_Click(ByVal sender As Object, ByVal e As System.EventArgs) Handles Button7.Click
        snippet("density")
    End Sub

    Private Sub Button8_Click(ByVal sender As Object, ByVal e As System.EventArgs) Handles Button8.Click
        snippet("mxy")
    End Sub

    Private Sub pata_cb_Click(ByVal sender As Object, ByVal e As System.EventArgs) Handles pata_cb.Click
        snippet("plot_as_tree")
    End Sub

    Private Sub nf_lab_Click(ByVal sender As Object, ByVal e As System.EventArgs) Handles nf_lab.Click
        snippet("nf_name")
    End Sub

    Private Sub Button36_Click(ByVal sender As Object, ByVal e As System.EventArgs) Handles Button36.Click
        snippet("field_order")
    End Sub

    ' ****************************************************************************************
    '                  Errors menu
    ' ****************************************************************************************

    Private Sub gfe_menu_Click(ByVal sender As Object, ByVal e As System.EventArgs) Handles gfe_menu.Click
        ret_edit()
        show_error(1, True)
        dsp_scrn()
    End Sub

    ''' <summary>
    ''' Mark All Rows if Error: the rows flagged in column 1.
    ''' </summary>
    Private Sub dar_Click(ByVal sender As Object, ByVal e As System.EventArgs) Handles dar.Click
        ret_edit()
        disable_form(0, False)
        modify_all(True, 3, 0, 0, "Mark Error Rows", "")
        disable_form(0, True)
        do_mark_count_message()
        If edit_row > 0 Then dsp_flag_labs()
        dsp_scrn()
    End Sub

    ''' <summary>
    ''' The X/Y error checks are file settings; the duplicated X/Y check needs the X/Y check (a
    ''' load clears it without). The rows are checked again under the new rule.
    ''' </summary>
    Private Sub echk_xy_menu_Click(ByVal sender As Object, ByVal e As System.EventArgs) Handles echk_xy_menu.Click, echk_dxy_menu.Click
        If sender Is echk_dxy_menu Then
            warn_wwxy = echk_dxy_menu.Checked
            If warn_wwxy Then xy_echk = 1
        Else
            xy_echk = If(echk_xy_menu.Checked, 1, 0)
            If xy_echk = 0 Then warn_wwxy = False
        End If
        changes = True
        update_menu()
        ret_edit()
        dsp_scrn_check(True)
        chk_edit_err()
    End Sub

End Class
