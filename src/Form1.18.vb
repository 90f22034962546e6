' Handles the marking and modify tabs and the DXF tag and point-file tools, nearly all of which
' end in a modify_all call chosen by a numeric code. Most bulk changes follow one order: ret_edit,
' read the chosen control into a code, disable the form, call modify_all with True, re-enable the
' form, set changes and redraw. Calling modify_all with False and code 55 is used to read back how
' many rows are marked, both for the status message and to refuse actions that need marks. The DXF
' scan fills dxf_array_txt, dxf_array_xyz and dxf_array_count, which the sdxf handlers share;
' fill_zz reuses the same xyz array for points and resets the count afterwards.
Partial Friend Class Form1
    Inherits System.Windows.Forms.Form

    ' ****************************************************************************************
    '                  Marking tab (tcc page 2) and Modify tab (page 3)
    ' ****************************************************************************************

    Private Sub act_mark()
        sel_tab(mark_taby)
    End Sub

    Private Sub act_mod()
        sel_tab(mod_taby)
    End Sub

    Private Sub do_mark_count_message()
        ' Code 55 with False as the first argument is read back as the number of marked rows, the
        ' same call no_marks tests against zero.
        send_xmess(modify_all(False, 55, 0, 0, "", "") & " Rows are Marked.", 1)
    End Sub

    ''' <summary>
    ''' The heading of a scan's results, written before its first hit only.
    ''' </summary>
    Private Sub nuk(ByVal title As String, ByVal desc As String)
        ' Nothing is written unless odm is checked, and the description line is skipped when desc
        ' is empty.
        If odm.Checked = False Then Exit Sub
        send_xmess("--------------------------------", 0)
        send_xmess(title & "...", 0)
        If desc <> "" Then send_xmess(desc, 0)
    End Sub

    ''' <summary>
    ''' Tells the user when no row is marked; True then.
    ''' </summary>
    Private Function no_marks() As Boolean
        ' Any count above zero lets the caller go on; otherwise the warning is shown and True
        ' tells the caller to exit.
        If modify_all(False, 55, 0, 0, "", "") > 0 Then Return False
        MsgBox("There are no Marked Rows.", MsgBoxStyle.Exclamation, "Marking")
        Return True
    End Function

    Private Sub MarkingToolStripMenuItem_Click(ByVal sender As System.Object, ByVal e As System.EventArgs) Handles MarkingToolStripMenuItem.Click
        sement(mark_taby)
    End Sub

    Private Sub ModifyToolStripMenuItem_Click(ByVal sender As System.Object, ByVal e As System.EventArgs) Handles ModifyToolStripMenuItem.Click
        sement(mod_taby)
    End Sub

    Private Sub mod_it_Click(ByVal sender As System.Object, ByVal e As System.EventArgs) Handles mod_it.Click, Label86.Click
        ' The tab page and its caption only show; the tab dispatcher acts on the page change.
    End Sub

    Private Sub Button11_Click(ByVal sender As System.Object, ByVal e As System.EventArgs) Handles Button11.Click
        snippet("dup_xy")
    End Sub

    Private Sub Button15_Click(ByVal sender As System.Object, ByVal e As System.EventArgs) Handles Button15.Click
        snippet("err_en")
    End Sub

    Private Sub Button40_Click(ByVal sender As System.Object, ByVal e As System.EventArgs) Handles Button40.Click
        snippet("dxf")
    End Sub

    ''' <summary>
    ''' Marks the rows that meet the condition chosen in Panel23; the others are unmarked.
    ''' </summary>
    Private Sub azs_Click(ByVal sender As System.Object, ByVal e As System.EventArgs) Handles azs.Click
        ret_edit()
        ' With no radio button checked, code stays 0 and the handler exits before the form is
        ' touched; if several were checked, the last matching If would win.
        Dim code As Short = 0
        If rd_rb.Checked Then code = 129
        If rnd_rb.Checked Then code = 1129
        If xy_rb.Checked Then code = 130
        If lxy_rb.Checked Then code = 131
        If nnf_rb.Checked Then code = 281
        If tg_rb.Checked Then code = 621
        If rt_rb.Checked Then code = 115
        If e_rb.Checked Then code = 3
        If en_rb.Checked Then code = 15
        If dxy_rb.Checked Then code = 777
        If code = 0 Then Exit Sub

        ' Rows are changed only between this disable and the matching enable below, the bracket
        ' used by most row-changing modify_all calls here.
        disable_form(0, False)
        ' Codes 3 and 15 read the error marks, so they are brought up to date first.
        If code = 3 Or code = 15 Then chk_all_errorz(True, True, 0, False, False, False)
        ' Codes 3 and 777 first clear every mark with code 4, the same code the Unmark choice in
        ' xz uses, so only the new marks remain.
        If code = 3 Or code = 777 Then modify_all(True, 4, 0, 0, "UnMark ALL Rows", "")
        ' Only code 15 reads mod_data: the error number.
        modify_all(True, code, envb.Value, 0, "Mark Rows", "")
        ' The duplicate scan for 777 runs only after the unmark and mark passes above have
        ' finished.
        If code = 777 Then scan_dup_array(False, 1, 0)
        disable_form(0, True)
        changes = True
        do_mark_count_message()
        dsp_scrn()
    End Sub

    ''' <summary>
    ''' Sets every marked row as chosen in Panel24.
    ''' </summary>
    Private Sub sug_Click(ByVal sender As System.Object, ByVal e As System.EventArgs) Handles sug.Click
        ret_edit()
        Dim code As Short = 0
        If p_rb.Checked Then code = 10
        If np_rb.Checked Then code = 11
        If d_rb.Checked Then code = 12
        If nd_rb.Checked Then code = 13
        If ag_rb.Checked Then code = 132
        If code = 0 Then Exit Sub
        ' The choice is checked before the marks, so with nothing chosen no warning box appears.
        If no_marks() Then Exit Sub

        disable_form(0, False)
        modify_all(True, code, 0, 0, "Set Marked Rows", "")
        disable_form(0, True)
        changes = True
        dsp_scrn_check(True)
    End Sub

    ''' <summary>
    ''' Carries out the action chosen in Panel25.
    ''' </summary>
    Private Sub xz_Click(ByVal sender As System.Object, ByVal e As System.EventArgs) Handles xz.Click
        ret_edit()
        ' Only the listing and the delete need marked rows; the code-based actions further down
        ' run without this check.
        If co_rb.Checked Or dm_cb.Checked Then
            If no_marks() Then Exit Sub
        End If
        ' The listing goes to the cleared message box on the system tab and returns without
        ' disabling the form or setting changes.
        If co_rb.Checked Then
            sement(syst_taby)
            clear_mess_box()
            modify_all(True, 138, 0, 0, "Marked Row Listing", "")
            dsp_scrn()
            Exit Sub
        End If
        If dm_cb.Checked Then
            ' do_changes_diaga with "delete_mtree" must return True, or nothing is deleted.
            If do_changes_diaga("delete_mtree", 0) = False Then Exit Sub
            disable_form(0, False)
            ' From the end, so the rows still to be looked at keep their numbers.
            For n As Integer = total_trees To 1 Step -1
                ' A row counts as marked when the second character of its text is "M"; e.g. with 5
                ' rows and rows 2 and 4 marked, the loop visits 5, 4, 3, 2, 1, and dropping row 4
                ' leaves row 2 still at number 2.
                If Mid(get_single_tree(n), 2, 1) = "M" Then
                    send_a_tree(n, 3, 0, "", 0)
                    total_trees -= 1S
                End If
            Next
            disable_form(0, True)
            ' ReDim without Preserve sizes text_sel to the new row count and clears its contents,
            ' and the buffer size is kept in step.
            ReDim text_sel(total_trees)
            text_sel_buff_size = total_trees
            ' current_tree is pulled back into range, e.g. 10 rows with current row 9 and 3
            ' deleted gives 7 rows and current row 7; with every row deleted, Math.Max keeps it at
            ' 1 rather than 0.
            If current_tree > total_trees Then current_tree = Math.Max(1, total_trees)
            changes = True
            dsp_scrn_check(True)
            Exit Sub
        End If

        Dim code As Short = 0
        Dim cap As String = ""
        ' The caption passed to modify_all is the radio button's own text.
        If m_rb.Checked Then code = 5 : cap = m_rb.Text
        If um_rb.Checked Then code = 4 : cap = um_rb.Text
        If i_rb.Checked Then code = 37 : cap = i_rb.Text
        If mid_tn.Checked Then code = 118 : cap = mid_tn.Text
        If code = 0 Then Exit Sub
        ' 118 lists the duplicated tags it marks.
        If code = 118 Then
            sement(syst_taby)
            clear_mess_box()
        End If
        disable_form(0, False)
        modify_all(True, code, 0, 0, cap, "")
        disable_form(0, True)
        changes = True
        do_mark_count_message()
        dsp_scrn()
    End Sub

    ''' <summary>
    ''' Marks rows by the flags that must be set and those that must not be set.
    ''' </summary>
    Private Sub Button10_Click(ByVal sender As System.Object, ByVal e As System.EventArgs) Handles Button10.Click
        ret_edit()
        ' Row 0 of mark_flg_prefs takes the must-be-set choices and row 1 the must-not-be-set
        ' ones; indexes 0 to 11 come from the first pair of lists and 12 to 14 from the second
        ' pair.
        For x As Short = 0 To 11
            mark_flg_prefs(0, x) = mfg_cb.GetItemChecked(x)
            mark_flg_prefs(1, x) = nfg_cb.GetItemChecked(x)
        Next
        For x As Short = 0 To 2
            mark_flg_prefs(0, 12 + x) = mfg_cb2.GetItemChecked(x)
            mark_flg_prefs(1, 12 + x) = nfg_cb2.GetItemChecked(x)
        Next
        ' All the preferences are copied into shared fields before code 300 runs, since modify_all
        ' is given no other arguments for them.
        clear_mark_flg = k1.Checked
        keep_dis_fag = k2.Checked
        logic_and_flag = k3.Checked
        disable_form(0, False)
        modify_all(True, 300, 0, 0, "Mark on Condition", "")
        disable_form(0, True)
        changes = True
        do_mark_count_message()
        dsp_scrn()
    End Sub

    Private Sub Button3_Click(ByVal sender As System.Object, ByVal e As System.EventArgs) Handles Button3.Click
        Call do_unres_moda(0)
    End Sub

    Private Sub Button75_Click(ByVal sender As System.Object, ByVal e As System.EventArgs) Handles Button75.Click
        ' Code 38 divides every diameter by pi, so a girth of 314 becomes 99.95.
        tp = "Do you wish to Convert all Circumference values to true Diameters by dividing by Pi." & nl
        If MsgBox(tp, MsgBoxStyle.YesNo, "Diameter Conversion") = MsgBoxResult.No Then Exit Sub
        disable_form(0, False)
        modify_all(True, 38, 0, 0, "Convert Diameter", "")
        disable_form(0, True)
        changes = True
        dsp_scrn_check(True)
    End Sub

    Private Sub Button73_Click(ByVal sender As System.Object, ByVal e As System.EventArgs) Handles Button73.Click
        ret_edit()
        disable_form(0, False)
        ' 280 asks for each unknown name in the tname dialog and sets changes itself.
        modify_all(True, 280, 0, 0, "Resolve Names", "")
        disable_form(0, True)
        ' changes is not set here; code 280 sets it itself, as noted above.
        dsp_scrn_check(True)
    End Sub

    Private Sub Button19_Click(ByVal sender As System.Object, ByVal e As System.EventArgs) Handles Button19.Click
        ret_edit()
        Dim q As Short
        ' The loop stops at the first column whose sel_column value has bit 1 set; if none has, q
        ' ends equal to column_total, and with column_total 0 the loop doesn't run and q is 0, so
        ' the warning still shows.
        For q = 0 To column_total - 1
            If sel_column(q) And 1 Then Exit For
        Next
        If q = column_total Then
            MsgBox("Select the Columns to write into first.", MsgBoxStyle.Exclamation, "Modify Column Data")
            Exit Sub
        End If
        tp = """" & mod_tb.Text & """ will be written into every row of the selected Columns." & nl & nl & "Select Yes to continue."
        If MsgBox(tp, MsgBoxStyle.YesNo, "Modify Column Data") = MsgBoxResult.No Then Exit Sub
        disable_form(0, False)
        modify_all(True, 1, 0, 0, "Modify Column Data", "")
        disable_form(0, True)
        changes = True
        dsp_scrn_check(True)
    End Sub

    ''' <summary>
    ''' Find Next, Replace, Replace All and Mark ALL Matches: codes 50 to 53 on the column chosen
    ''' in ft_lb.
    ''' </summary>
    Private Sub Button41_Click(ByVal sender As System.Object, ByVal e As System.EventArgs) Handles Button41.Click, Button42.Click, Button43.Click, Button44.Click
        ret_edit()
        ' An empty search box ends the handler before any code is chosen.
        If fbox.Text = "" Then Exit Sub
        ' Button41 keeps code 50 (Find Next); each of the other three buttons replaces it.
        Dim code As Short = 50
        If sender Is Button42 Then code = 51
        If sender Is Button43 Then code = 52
        If sender Is Button44 Then code = 53
        If code = 52 Then
            tp = "Every """ & fbox.Text & """ within " & ft_lb.Text & " will be replaced by """ & rbox.Text & """." & nl & nl & "Select Yes to continue."
            If MsgBox(tp, MsgBoxStyle.YesNo, "Replace All") = MsgBoxResult.No Then Exit Sub
        End If
        disable_form(0, False)
        ' n is the count modify_all returns; for 51 and 52 it is the number reported as changed
        ' fields below.
        Dim n As Integer = modify_all(True, code, 0, 0, "Find and Replace", "")
        disable_form(0, True)
        ' Marking all matches sets changes and reports the mark count even when nothing matched,
        ' before the not-found box appears.
        If code = 53 Then
            changes = True
            do_mark_count_message()
        End If
        If n = 0 Then
            MsgBox("""" & fbox.Text & """ was not found.", MsgBoxStyle.Information, "Find")
            dsp_scrn()
            Exit Sub
        End If
        If code = 50 Then
            ' Find Next scrolls the view to start three rows above the current row, e.g.
            ' current_tree 20 gives set_view(17).
            set_view(current_tree - 3)
        ElseIf code = 53 Then
            dsp_scrn()
        Else
            changes = True
            dsp_scrn_check(True)
            send_xmess(n & " Fields were changed.", 1)
        End If
    End Sub

    ''' <summary>
    ''' Divides (Button46) or multiplies (Button47) every X/Y value by mval_xy.
    ''' </summary>
    Private Sub Button46_Click(ByVal sender As System.Object, ByVal e As System.EventArgs) Handles Button46.Click, Button47.Click
        ret_edit()
        tp = mval_xy.Text
        ' Zero is refused along with text that fails the check, for multiplying as well as
        ' dividing.
        If chk_number_string_is_legal(tp, 0) = False OrElse Val(tp) = 0 Then
            MsgBox("Entered Number is not valid for this function.", MsgBoxStyle.Critical, "Error")
            Exit Sub
        End If
        Dim code As Short = 494
        ' Button46 keeps 494 (divide) and Button47 switches to 495 (multiply); the confirmation
        ' wording follows the code.
        If sender Is Button47 Then code = 495
        If MsgBox("All X/Y values will be " & If(code = 494, "Divided", "Multiplied") & " by " & tp & "." & nl & nl & "Select Yes to continue with this function.", MsgBoxStyle.YesNo, "X/Y Modification") = MsgBoxResult.No Then Exit Sub
        disable_form(0, False)
        modify_all(True, code, 0, 0, "Modify X/Y Values", "")
        disable_form(0, True)
        changes = True
        dsp_scrn()
    End Sub

    ' ****************************************************************************************
    '                  DXF tags and point files
    ' ****************************************************************************************

    Private Sub Button45_Click(ByVal sender As System.Object, ByVal e As System.EventArgs) Handles Button45.Click
        ret_edit()
        ofd.Title = "Open and Scan DXF File"
        ofd.Filter = "DXF files (*.dxf)|*.dxf|All files (*.*)|*.*"
        ofd.FileName = ""
        ofd.InitialDirectory = user_load_path
        ' Cancel leaves user_load_path unchanged; otherwise the chosen file's folder becomes the
        ' start folder for the next open dialog here and in Button13.
        If ofd.ShowDialog = Windows.Forms.DialogResult.Cancel Then Exit Sub
        user_load_path = remove_filename(ofd.FileName)
        load_dxff(ofd.FileName)
    End Sub

    ''' <summary>
    ''' Scans a DXF file for its tag texts (listed in the Messages list) and lists them in dxf_lb.
    ''' </summary>
    Private Sub load_dxff(ByVal fname As String)
        sement(syst_taby)
        dxf_lb.Items.Clear()
        ' chk_openable has told the user when the file cannot be read.
        If scan_dxff(fname) = 1 Then Exit Sub
        ' A file with no tags still reaches dsp_scrn, leaving dxf_lb empty.
        If dxf_array_count = 0 Then send_xmess("No Tag Numbers found in the DXF File.", 1)
        For q As Integer = 0 To dxf_array_count - 1
            ' Each entry is the tag text, a TAB, and its X,Y in brackets; the Z held at index 2 is
            ' not shown.
            dxf_lb.Items.Add(dxf_array_txt(q) & vbTab & " (" & dxf_array_xyz(0, q) & "," & dxf_array_xyz(1, q) & ")")
        Next
        dsp_scrn()
    End Sub

    Private Sub sdxf_1_Click(ByVal sender As System.Object, ByVal e As System.EventArgs) Handles sdxf_1.Click, sdxf_2.Click, sdxf_4.Click
        ' These checks do nothing until a DXF scan or point file has set dxf_array_count above
        ' zero.
        If dxf_array_count = 0 Then Exit Sub
        sement(syst_taby)
        If sender Is sdxf_1 Then chk_dup_tagz(0)
        If sender Is sdxf_2 Then compare_tags()
        If sender Is sdxf_4 Then chk_dxff_proximity()
    End Sub

    Private Sub sdxf_3_Click(ByVal sender As System.Object, ByVal e As System.EventArgs) Handles sdxf_3.Click
        If dxf_array_count = 0 Then Exit Sub
        ret_edit()
        tp = "Every Row whose Tag matches a DXF Tag will take the X/Y Position of that Tag." & nl & nl & "Select Yes to continue."
        If MsgBox(tp, MsgBoxStyle.YesNo, "Set all Matches with XY") = MsgBoxResult.No Then Exit Sub
        sement(syst_taby)
        clear_mess_box()
        disable_form(0, False)
        ' The message box is cleared first so that only the output of code 135 is left on the
        ' system tab.
        modify_all(True, 135, 0, 0, "Set all Matches with XY", "")
        disable_form(0, True)
        changes = True
        dsp_scrn()
    End Sub

    Private Sub sdxf_5_Click(ByVal sender As System.Object, ByVal e As System.EventArgs) Handles sdxf_5.Click
        ' Only the count and the list are reset; the arrays keep their old contents, which every
        ' count check here then ignores.
        dxf_array_count = 0
        dxf_lb.Items.Clear()
    End Sub

    Private Sub Button13_Click(ByVal sender As System.Object, ByVal e As System.EventArgs) Handles Button13.Click
        ret_edit()
        ofd.Title = "Select a Point File (x, y, z)"
        ofd.Filter = "Point files (*.txt;*.csv;*.xyz)|*.txt;*.csv;*.xyz|All files (*.*)|*.*"
        ofd.FileName = ""
        ofd.InitialDirectory = user_load_path
        If ofd.ShowDialog = Windows.Forms.DialogResult.Cancel Then Exit Sub
        user_load_path = remove_filename(ofd.FileName)
        fill_zz(ofd.FileName)
    End Sub

    ''' <summary>
    ''' Reads the points of a file of x, y, z lines (comma, space or TAB between the numbers;
    ''' scaled by the *1000 and /1000 boxes) into the DXF point array and gives each row without
    ''' a Z the Z of its nearest point (code 22). The DXF tag list is used up by this.
    ''' </summary>
    Private Sub fill_zz(ByVal fname As String)
        ' Nothing is cleared when the file can't be opened, so an earlier DXF tag list survives.
        If chk_openable(fname) = False Then Exit Sub
        Dim f As Double = 1
        ' With both boxes ticked the factors cancel to 1; with only the first ticked, 1.25 becomes
        ' 1250.
        If CheckBox1.Checked Then f = f * 1000
        If CheckBox2.Checked Then f = f / 1000
        dxf_array_count = 0
        dxf_lb.Items.Clear()
        sr = New StreamReader(fname)
        Do While sr.Peek >= 0
            ' Runs of separators are dropped, so "1, 2, 3" and "1 2  3" both give three fields;
            ' any fields past the third are ignored.
            Dim v() As String = sr.ReadLine.Split(New Char() {","c, " "c, Chr(9)}, StringSplitOptions.RemoveEmptyEntries)
            ' Lines with fewer than three fields, or with any of the first three not numeric, are
            ' skipped without notice, so header lines are passed over.
            If v.Length < 3 OrElse Not (chk_negnumber_string_is_legal(v(0)) And chk_negnumber_string_is_legal(v(1)) And chk_negnumber_string_is_legal(v(2))) Then Continue Do
            ' When the next slot is past the end, the last dimension grows to 500 beyond the count
            ' and Preserve keeps the points read so far; the first dimension stays 0 to 2 for x,
            ' y, z.
            If dxf_array_xyz.GetUpperBound(1) < dxf_array_count Then ReDim Preserve dxf_array_xyz(2, dxf_array_count + 500)
            For q As Short = 0 To 2
                dxf_array_xyz(q, dxf_array_count) = Val(v(q)) * f
            Next
            dxf_array_count += 1
        Loop
        sr.Close()
        If dxf_array_count = 0 Then
            MsgBox("No x, y, z Points found in the File.", MsgBoxStyle.Exclamation, "Update Z Values")
            Exit Sub
        End If
        disable_form(0, False)
        modify_all(True, 22, 0, 0, "Update Z Values", "")
        disable_form(0, True)
        ' The count is reset after use, so the sdxf buttons ignore the point data until a new DXF
        ' scan fills the array.
        dxf_array_count = 0
        changes = True
        dsp_scrn_check(True)
    End Sub

End Class
