' Edits a filter held in edit_filter, which change_field rebuilds as a header of bracketed
' attributes followed by field entries joined with underscores. set_field_box loads the form's
' controls from that string, and make_atts writes the controls back into it. import_file copies
' sample data into a source temp file, and pro_import turns the stripped temp file into a fields
' temp file with one field per line. dsp_selly redraws the picture box from edit_filter and that
' fields file, grouping lines into records of cnt_fi(edit_filter) fields. The methods share
' form-level state such as edit_filter, tp, total_fields, cur_liner and the feedback flag.
Imports System.IO
Partial Friend Class Form4
	Inherits System.Windows.Forms.Form
    
    ''' <summary>
    ''' Returns the number that starts right after the second "[" in fg; Val reads only the leading
    ''' digits. For "[a][12]x" the second bracket is at position 4 and Val("12]x") gives 12. With
    ''' fewer than two brackets, or no digits after the bracket, it returns 0.
    ''' </summary>
    Private Function get_missy(ByVal fg As String) As Short
        Dim i As Short
        Dim bc As Byte 'bracket count
        bc = 0
        For i = 1 To Len(fg)
            If Mid(fg, i, 1) = "[" Then
                bc = bc + 1
                If bc = 2 Then Return Val(Mid(fg, i + 1))
            End If
        Next i
        Return 0
    End Function
    ''' <summary>
    ''' Shrinks or grows the field list until cnt_fi(edit_filter) equals the number in sbar_tf.
    ''' Shrinking cuts at the last underscore once for each extra field, so a_b_c with a target of 1
    ''' becomes a_b and then a. Growing appends one _ignore entry for each missing field.
    ''' </summary>
    Private Sub adj_numf() 'make number of fields in edit_filter = sbar_tf
        Dim i As Short
        Dim wc As Short
        Dim dex_sets As Short
        wc = cnt_fi(edit_filter)
        If wc = Val(sbar_tf.Text) Then Exit Sub
        If wc > Val(sbar_tf.Text) Then
            ' The For bound is evaluated once, before wc is reused as the counter, so the loop
            ' still runs (old count minus target) times.
            For wc = 0 To (wc - Val(sbar_tf.Text) - 1)
                ' After this scan, dex_sets is the position of the last underscore, where the
                ' final entry begins.
                For i = 1 To Len(edit_filter)
                    If Mid(edit_filter, i, 1) = "_" Then dex_sets = i
                Next i
                edit_filter = Strings.Left(edit_filter, dex_sets - 1)
            Next wc
        Else
            For wc = 0 To (Val(sbar_tf.Text) - wc - 1)
                edit_filter = edit_filter & "_ignore"
            Next wc
        End If
        ' The controls are refreshed from the resized filter before the redraw, because dsp_selly
        ' reads controls such as sbar_name and dtftf.
        set_field_box()
        dsp_selly()
    End Sub
    ''' <summary>
    ''' Rewrites the stripped sample data as one field per line in arborcad_fields_temp.tmp and sets
    ''' total_fields to the number of lines written. It does nothing when total_fields is already 0.
    ''' </summary>
    Friend Sub pro_import() 'this imports and formats the source import file so that it can be used properly
        If total_fields = 0 Then Exit Sub
        Dim yee As Byte
        Dim dm As Byte
        Dim filly As Long
        Dim dexy As Short
        Dim third_br As Integer
        Dim a As Long
        ' stripper gets the source temp file and the filter. The stripped temp file measured and
        ' read below must exist after this call.
        third_br = stripper(napp_path & "arborcad_source_temp.tmp", edit_filter)
        ' dexy is the code of the separator's first character. When there is no separator it is
        ' 999, which no byte can equal, so only line feeds and the last byte end a field.
        tp = conv_iggy(get_seppy(edit_filter))
        If tp <> "" Then
            dexy = Asc(tp)
        Else
            dexy = 999
        End If
        feedback = False
        filly = FileLen(napp_path & "arborcad_stripped_temp.tmp")
        ' This writer and the reader below stay open for the whole loop and are closed together
        ' after it.
        sw = New System.IO.StreamWriter(System.IO.File.Open(napp_path & "arborcad_fields_temp.tmp", FileMode.Create))
        Dim bw As System.IO.BinaryReader = New System.IO.BinaryReader(System.IO.File.Open(napp_path & "arborcad_stripped_temp.tmp", FileMode.Open))
        total_fields = 0
        tp = "" 'temp string
        ' filly is the file length, so each byte is read exactly once.
        For a = 1 To filly
            dm = 0
            yee = bw.ReadByte 'current byte from binary file
            Select Case yee
                ' CR and LF become marker characters 134 and 135. dsp_selly draws these markers as
                ' C and N cells and ends a field's value at them.
                Case 13
                    tp = tp & Chr(134) 'carriage return character
                    dm = 1
                Case 10
                    tp = tp & Chr(135) 'line return character
                    dm = 1
            End Select
            ' Byte ranges 0–8, 11–30, 127–129, 141–144 and 157–158 become character 165. Tab (9)
            ' and 31 pass through unchanged, and dsp_selly draws a tab as a small T and B.
            If dm = 0 And yee < 9 Then
                tp = tp & Chr(165)
                dm = 1
            End If
            If dm = 0 And yee > 9 And yee < 31 Then
                tp = tp & Chr(165)
                dm = 1
            End If
            If dm = 0 And yee > 126 And yee < 130 Then
                tp = tp & Chr(165)
                dm = 1
            End If
            If dm = 0 And yee > 140 And yee < 145 Then
                tp = tp & Chr(165)
                dm = 1
            End If
            If dm = 0 And yee > 156 And yee < 159 Then
                tp = tp & Chr(165)
                dm = 1
            End If
            If dm = 0 Then tp = tp & Chr(yee)
            ' A line is written after a line feed, after the separator byte, or at the last byte,
            ' and the separator stays at the end of its line. With a comma separator, the bytes
            ' 12,5 CR LF give "12," and then "5" followed by both markers, so total_fields becomes
            ' 2.
            If (yee = 10) Or (yee = dexy) Or (a = filly) Then
                sw.WriteLine(tp)
                tp = ""
                total_fields = total_fields + 1
            End If
        Next a
        bw.Close()
        sw.Close()
        ' The scroll bar counts fields: dsp_selly starts drawing at field fsbar.Value, and
        ' rst_cursor puts the cursor on the first visible row.
        fsbar.Value = 1
        fsbar.Maximum = total_fields
        rst_cursor()
        feedback = True
    End Sub
    ''' <summary>
    ''' Builds a field list of numf ignore entries; for numf = 3 it returns ignore_ignore_ignore.
    ''' </summary>
    Private Function clr_filter(ByVal numf As Short) As String
        Dim total_f As String
        Dim a As Short
        total_f = ""
        For a = 0 To numf - 1
            total_f = total_f & "ignore_"
        Next a
        ' The trailing underscore is always removed, so numf must be at least 1.
        total_f = Strings.Left(total_f, Len(total_f) - 1)
        Return total_f
    End Function
    ''' <summary>
    ''' Each of the four dsp_ helpers draws tex at (ex, wy) on t_gra in its own font with userBrush,
    ''' so callers set userBrush.Color first.
    ''' </summary>
    Private Sub dsp_text8(ByVal ex As Single, ByVal wy As Single, ByVal tex As String)
        t_gra.DrawString(tex, pb_txt8, userBrush, ex, wy)
    End Sub
    Private Sub dsp_btext(ByVal ex As Single, ByVal wy As Single, ByVal tex As String)
        t_gra.DrawString(tex, pb_txt8_bold, userBrush, ex, wy)
    End Sub
    Private Sub dsp_btext_10(ByVal ex As Single, ByVal wy As Single, ByVal tex As String)
        t_gra.DrawString(tex, pb_txt10_bold, userBrush, ex, wy)
    End Sub
    Private Sub dsp_text(ByVal ex As Single, ByVal wy As Single, ByVal tex As String)
        t_gra.DrawString(tex, pb_txt10, userBrush, ex, wy)
    End Sub
    ''' <summary>
    ''' Appends a filter: a copy of the selected one when wow is 1, wik when wow is 2, blank_filter
    ''' when wow is 0. It then selects the new filter and opens it for editing.
    ''' </summary>
    Private Sub adda_f(ByVal wow As Byte, ByVal wik As String)
        feedback = False 'make loading filters slightly faster by disabling feedback
        Dim wx As String
        If wow = 1 Then wx = ffilters(selected_f - 1)
        If wow = 2 Then wx = wik
        If wow = 0 Then wx = blank_filter
        ' At most 9 filters are kept, the same limit at which dsp_selly disables the add and
        ' duplicate menus. feedback is restored before leaving.
        If tot_ffilters >= 9 Then feedback = True : Exit Sub
        ffilters(tot_ffilters) = wx
        tot_ffilters = tot_ffilters + 1
        ' selected_f is 1-based, so it now points at the entry just stored at index tot_ffilters -
        ' 1.
        selected_f = tot_ffilters
        update_filter_list()
        edit_filter = ffilters(selected_f - 1)
        ' hold_filter starts as an identical copy of the filter being edited.
        hold_filter = edit_filter
        edit_mode = True
        feedback = True
    End Sub
    ''' <summary>
    ''' Returns True as soon as any entry of edit_filter has the field code fnum, otherwise False.
    ''' </summary>
    Private Function look_for_field(ByVal fnum As Short) As Boolean
        Dim i As Byte
        For i = 0 To (cnt_fi(edit_filter) - 1)
            If fnum = get_code(get_entry(edit_filter, i)) Then Return True
        Next i
        Return False
    End Function
    ''' <summary>
    ''' Returns True when two entries of edit_filter share a nonzero field code.
    ''' </summary>
    Private Function check_field_dup() As Boolean 'checks to make sure there are no duplicate fields
        ' Each slot stands for one field code, 0 to 100, and is cleared before the scan.
        Dim chk_ar(100) As Boolean
        Dim bob As Byte 'used as field number
        For bob = 0 To 99
            chk_ar(bob) = False
        Next bob
        For bob = 0 To cnt_fi(edit_filter) - 1
            Dim ite As Byte
            ite = get_code(get_entry(edit_filter, bob))
            ' Code 0 marks an ignored field and may repeat any number of times.
            If ite <> 0 Then
                ' With the filter's uadc option on, codes 9 to 16 may repeat. Codes 3,0,0,3 report
                ' a duplicate at the fourth entry, while 9,9 passes when the option is on.
                If get_uacsd(edit_filter) And ite > 8 And ite < 17 Then
                    'check for duplicate AC or SD fields and we don't mind if they exist
                Else
                    If chk_ar(ite) = True Then Return True
                    chk_ar(ite) = True
                End If
            End If
        Next bob
        Return False
    End Function
    ''' <summary>
    ''' Loads the checkboxes, text boxes and the n_dt…wama values from edit_filter, or resets them
    ''' to defaults when no filter is selected.
    ''' </summary>
    Private Sub set_field_box()
        If (tot_ffilters = 0) Or (selected_f = 0) Then
            sbar_name.Text = ""
            sbar_tf.Text = 1
            sbar_sep.Text = ""
            sbar_ig.Text = ""
            sbar_start.Text = ""
            sbar_end.Text = ""
            dtftf.Checked = False
            cdm.Checked = False
            chm.Checked = False
            csm.Checked = False
            uadc.Checked = False
        Else
            dtftf.Checked = get_dtf(edit_filter)
            cdm.Checked = get_dia_m(edit_filter)
            chm.Checked = get_hgt_m(edit_filter)
            csm.Checked = get_sprd_m(edit_filter)
            uadc.Checked = get_uacsd(edit_filter)
            sbar_name.Text = get_nammy(edit_filter)
            sbar_sep.Text = get_seppy(edit_filter)
            sbar_ig.Text = get_iggy(edit_filter)
            sbar_start.Text = get_start_ig(edit_filter)
            sbar_end.Text = get_end_ig(edit_filter)
            ' Indices 12 to 20 match the 1-based positions of the n_dt to wama groups in the
            ' header that make_atts writes.
            n_dt = get_filly_text(12, edit_filter)
            s_dt = get_filly_text(13, edit_filter)
            e_dt = get_filly_text(14, edit_filter)
            w_dt = get_filly_text(15, edit_filter)
            ne_dt = get_filly_text(16, edit_filter)
            nw_dt = get_filly_text(17, edit_filter)
            se_dt = get_filly_text(18, edit_filter)
            sw_dt = get_filly_text(19, edit_filter)
            wama = get_filly_text(20, edit_filter)
            Dim z As Short
            z = cnt_fi(edit_filter)
            sbar_tf.Text = z
        End If
    End Sub
    ''' <summary>
    ''' Redraws the whole editor: control states, the info panel, the grid, one row per visible
    ''' field with its characters as cells, and the cursor box.
    ''' </summary>
    Private Sub dsp_selly()
        Dim bol As Boolean
        Const trox As Byte = 3
        Dim goo As Short 'used in adding/deleting fields into grid
        Dim yp As Short
        Dim dum As Short
        Dim a As Integer
        Dim total_fja_fields As String
        Dim clam As Short
        update_menu()
        quit_type = False
        ' Outside edit mode only elab is shown; in edit mode the grid, scroll bar, button boxes
        ' and Panel1 are shown instead.
        If edit_mode = False Then
            qb.Visible = False
            fsbar.Visible = False
            sbar.Visible = False
            fbut_box.Visible = False
            sbut_box.Visible = False
            sbut2_box.Visible = False
            tbut_box.Visible = False
            zbut_box.Visible = False
            ybut_box.Visible = False
            wbut_box.Visible = False
            Panel1.Visible = False
            elab.Top = 30
            elab.Visible = True
        Else
            fsbar.Visible = True
            sbar.Visible = True
            qb.Visible = True
            fbut_box.Visible = True
            sbut_box.Visible = True
            sbut2_box.Visible = True
            tbut_box.Visible = True
            zbut_box.Visible = True
            ybut_box.Visible = True
            wbut_box.Visible = True
            Panel1.Visible = True
            elab.Visible = False
        End If
        rule_menu.Enabled = edit_mode
        menu_sc.Enabled = edit_mode
        menu_mod.Enabled = edit_mode
        fbut_box.Enabled = edit_mode
        tbut_box.Enabled = edit_mode
        sbut_box.Enabled = edit_mode
        sbut2_box.Enabled = edit_mode
        zbut_box.Enabled = edit_mode
        ybut_box.Enabled = edit_mode
        wbut_box.Enabled = edit_mode
        sett_menu.Enabled = edit_mode
        Panel1.Enabled = edit_mode
        fsbar.Enabled = edit_mode
        pl_but.Enabled = edit_mode
        nl_but.Enabled = edit_mode
        fm_ifs.Enabled = edit_mode
        fm_pfs.Enabled = edit_mode
        fm_aq.Enabled = edit_mode
        dup_menu.Enabled = edit_mode
        del_menu.Enabled = edit_mode
        add_menu.Enabled = True
        ' Adding or duplicating is disabled once 9 filters exist, the same limit adda_f enforces.
        If tot_ffilters >= 9 Then
            add_menu.Enabled = False
            dup_menu.Enabled = False
        End If
        ' With no filter selected, blank_filter stands in, so cnt_fi and get_entry below still
        ' have a filter to read.
        If (tot_ffilters = 0) Or (selected_f = 0) Then
            edit_filter = ""
            hold_filter = ""
            edit_filter = blank_filter
        End If
        ' A grid_mouse of 134 or 135 overrides the edit_mode settings above and disables menu_sc
        ' and every button box.
        If (grid_mouse = 135) Or (grid_mouse = 134) Then
            menu_sc.Enabled = False
        End If
        If (grid_mouse = 134) Or (grid_mouse = 135) Then
            fbut_box.Enabled = False
            tbut_box.Enabled = False
            sbut_box.Enabled = False
            sbut2_box.Enabled = False
            zbut_box.Enabled = False
            ybut_box.Enabled = False
            wbut_box.Enabled = False
        End If
        Me.Text = "ArborCAD Filter Manager" & Space(5) & "["
        If selected_f <> 0 Then
            Me.Text = Me.Text & sbar_name.Text & "]"
        Else
            Me.Text = Me.Text & " No Filter Selected ]"
        End If
        ' verg is the x position where the grid ends and the 150-pixel info panel begins; the
        ' scroll bar sits at that edge.
        fsbar.Top = qb.Top + 5
        verg = qb.Width - 150
        fsbar.Left = verg + qb.Left
        fsbar.Height = qb.Height - 10
        grid_square = 16 'as a trial for the way with colours
        ' Columns fit between xoffset + 5 and verg in 16-pixel cells. For example, if verg were
        ' 650 and xoffset 95, then 550 / 16 = 34.375 gives 34 columns.
        grid_width = Int((verg - (xoffset + 5)) / grid_square)
        grid_height = Int((qb.Height - 5) / grid_square)
        ' A new bitmap matching the current size of qb is made on each redraw, and the previous
        ' bitmap and graphics object are disposed first.
        If t_bit IsNot Nothing Then t_bit.Dispose()
        If t_gra IsNot Nothing Then t_gra.Dispose()
        t_bit = New Bitmap(qb.Width, qb.Height)
        t_gra = Graphics.FromImage(t_bit)
        qb.Image = t_bit
        ' The record count is total fields divided by fields per record: 12 lines with a 3-field
        ' filter show "/ 4".
        tp = "Tree No: " & cur_liner & " / " & Int(total_fields / cnt_fi(edit_filter))
        t_gra.DrawString(tp, pb_txt10, Brushes.Black, verg + 20, 3)
        clam = 0
        tp = filter_texti(40) & ":"
        t_gra.DrawString(tp, pb_txt8, Brushes.Gray, verg + 15, 30 + clam * 11)
        clam = clam + 1
        ' Labels are drawn 11 pixels apart, starting one row below the filter_texti(40) heading.
        ' Text entries 18, 19, 38, 39 and 40 are skipped, so entries from 20 upward sit two rows
        ' higher than their number.
        For a = 0 To filter_text_fc - 1
            Select Case a
                Case 17, 18, 37, 38, 39
                    'do nothing
                Case Else
                    tp = filter_texti(a + 1)
                    If Len(tp) > 8 Then tp = Mid(tp, 1, 8)
                    tp = tp & ":"
                    t_gra.DrawString(tp, pb_txt8, Brushes.Gray, verg + 15, 30 + clam * 11)
                    clam = clam + 1
            End Select
        Next a
        For a = 0 To grid_width
            t_gra.DrawLine(Pens.LightGray, (a * grid_square) + xoffset, 5, (a * grid_square) + xoffset, (grid_height * grid_square) + 5)
        Next a
        For a = 0 To grid_height
            t_gra.DrawLine(Pens.LightGray, xoffset, 5 + (a * grid_square), (grid_width * grid_square) + xoffset, (a * (grid_square)) + 5)
        Next a
        ' Outside edit mode only the frame, labels and grid lines are drawn.
        If edit_mode = False Then
            qb.Refresh()
            Exit Sub
        End If
        file_open = False
        ' Dir returns an empty string when the fields file is missing. Field names are then still
        ' listed, but with no sample data and with Panel1 disabled.
        tp = Dir(napp_path & "arborcad_fields_temp.tmp")
        If tp <> "" Then
            sr = New StreamReader(napp_path & "arborcad_fields_temp.tmp")
            file_open = True
        Else
            Panel1.Enabled = False
        End If
        ' yp is the number of fields per record. goo holds the separator code as in pro_import,
        ' with 999 meaning no separator.
        yp = cnt_fi(edit_filter)
        total_fja_fields = conv_iggy(get_seppy(edit_filter))
        If total_fja_fields = "" Then
            goo = 999
        Else
            goo = Asc(total_fja_fields)
        End If
        Dim deltaX As Short
        Dim deltaY As Integer
        Dim cur_line As Short
        Dim filterfg As Short
        deltaX = xoffset
        deltaY = 5
        dum = 0
        filterfg = 0
        cur_line = 1
        Dim local_fields As Short
        Dim actual_fields As Integer
        Dim cur_dummy As Integer
        actual_fields = total_fields
        If file_open = False Then actual_fields = yp
        ' Each pass handles one field line: local_fields runs from 0 to yp - 1 within a record,
        ' and cur_line is the 1-based record number.
        For a = 1 To actual_fields
            If file_open = True Then
                total_fja_fields = sr.ReadLine
            Else
                total_fja_fields = ""
            End If
            ' For the record numbered cur_liner, each coded field's value is copied into the info
            ' panel next to its label.
            If cur_liner = cur_line Then
                cur_dummy = get_code(get_entry(edit_filter, local_fields))
                If cur_dummy > 0 Then
                    Dim outpt As String
                    outpt = ""
                    Dim d As Short
                    For d = 1 To Len(total_fja_fields)
                        tp = Mid(total_fja_fields, d, 1)
                        ' The value ends at the separator or at a CR or LF marker.
                        If (Asc(tp) = goo) Or (Asc(tp) = 135) Or (Asc(tp) = 134) Then Exit For
                        outpt = outpt & tp
                    Next d
                    ' Code 40 is drawn on the heading row. With dtftf checked, a code 1 value also
                    ' puts its uppercase first letter on the heading row when get_type_as_num
                    ' accepts it.
                    If cur_dummy = 40 Then cur_dummy = 0
                    If cur_dummy = 1 Then 'opt for top and bottom part
                        If dtftf.Checked = True Then
                            If outpt <> "" Then
                                tp = Mid(outpt, 1, 1).ToUpper
                                If get_type_as_num(tp) >= 0 Then
                                    t_gra.DrawString(tp, pb_txt8_bold, Brushes.Black, verg + 55 + 10, 30)
                                End If
                            End If
                        End If
                    End If
                    ' This applies the same two-row shift as the labels: code 22 is drawn on row
                    ' 20, at y = 30 + 20 × 11 = 250.
                    If cur_dummy > 17 Then cur_dummy = cur_dummy - 2
                    t_gra.DrawString(outpt, pb_txt8_bold, Brushes.Black, verg + 55 + 10, 30 + cur_dummy * 11)
                End If
            End If
            ' Rows are drawn from field fsbar.Value onward, and only until grid_height rows are
            ' filled.
            If (fsbar.Value <= a) And (filterfg < grid_height) Then
                If cur_liner = cur_line Then
                    userBrush.Color = Color.FromName("black")
                    dsp_btext(1, deltaY + 2, (local_fields + 1))
                Else
                    userBrush.Color = Color.FromName("darkgray")
                    dsp_text8(1, deltaY + 1, (local_fields + 1))
                End If
                Dim delx As Short
                delx = 63
                tp = get_entry(edit_filter, local_fields)
                cur_dummy = get_code(tp)
                If cur_dummy = 0 Then
                    tp = "ignore"
                Else
                    tp = filter_texti(cur_dummy)
                End If
                ' Column 0 of f_cols, indexed by field code, fills the name box and cells; column
                ' 1 is the text colour.
                userpen.Color = Color.FromName(f_cols(get_code(get_entry(edit_filter, local_fields)), 0))
                userBrush.Color = Color.FromName(f_cols(get_code(get_entry(edit_filter, local_fields)), 0))
                t_gra.FillRectangle(userBrush, 28, deltaY + 1, delx, grid_square - 1)
                userpen.Color = Color.FromName("black")
                t_gra.DrawRectangle(userpen, 28, deltaY + 1, delx, grid_square - 2)
                If cur_liner = cur_line Then
                    ' A ">" marks field box_sel, but only within the current record.
                    If box_sel = local_fields Then
                        userBrush.Color = Color.FromName("black")
                        dsp_btext(18, deltaY + 2, ">")
                    End If
                    userBrush.Color = Color.FromName(f_cols(get_code(get_entry(edit_filter, local_fields)), 1))
                    dsp_btext(28, deltaY + 2, tp)
                Else
                    userBrush.Color = Color.FromName(f_cols(get_code(get_entry(edit_filter, local_fields)), 1))
                    dsp_text8(28, deltaY + 2, tp)
                End If
                ' Each character gets its own cell. The separator and the LF and CR markers are
                ' shaded Lavender with black text, and the markers are shown as N and C.
                For d As Integer = 1 To Len(total_fja_fields)
                    tp = Mid(total_fja_fields, d, 1)
                    bol = False
                    userBrush.Color = Color.FromName(f_cols(get_code(get_entry(edit_filter, local_fields)), 0))
                    If Asc(tp) = goo Then
                        userBrush.Color = Color.FromName("Lavender")
                        bol = True
                    End If
                    If Asc(tp) = 135 Then
                        tp = "N"
                        bol = True
                        userBrush.Color = Color.FromName("Lavender")
                    End If
                    If Asc(tp) = 134 Then
                        bol = True
                        tp = "C"
                        userBrush.Color = Color.FromName("Lavender")
                    End If
                    t_gra.FillRectangle(userBrush, deltaX + 1, deltaY + 1, grid_square - 1, grid_square - 1)
                    If bol = False Then
                        userBrush.Color = Color.FromName(f_cols(get_code(get_entry(edit_filter, local_fields)), 1))
                    Else
                        userBrush.Color = Color.FromName("black")
                    End If
                    ' A tab is drawn as a small T over B instead of being printed.
                    If Asc(tp) = 9 Then
                        If cur_liner = cur_line Then
                            dsp_btext(deltaX - 0, deltaY + 1, "T")
                            dsp_btext(deltaX + 5, deltaY + 3, "B")
                        Else
                            dsp_text8(deltaX - 0, deltaY + 1, "T")
                            dsp_text8(deltaX + 5, deltaY + 3, "B")
                        End If
                    Else
                        If cur_liner = cur_line Then
                            dsp_btext_10(deltaX, deltaY, tp)
                        Else
                            dsp_text(deltaX, deltaY, tp)
                        End If
                    End If
                    deltaX = deltaX + grid_square
                    dum = dum + 1
                    ' Characters beyond grid_width columns are not drawn; a row never wraps.
                    If dum = grid_width Then Exit For
                Next d
                deltaX = xoffset
                deltaY = deltaY + grid_square
                dum = 0
                filterfg = filterfg + 1
            End If
            local_fields = local_fields + 1
            ' After the last field of a record, a black line is drawn under it if it is visible,
            ' and counting restarts for the next record.
            If local_fields = yp Then
                If (fsbar.Value <= a) And (filterfg < grid_height) Then
                    t_gra.DrawLine(Pens.Black, 0, deltaY - 1, verg, deltaY - 1)
                End If
                local_fields = 0
                cur_line = cur_line + 1
            End If
        Next a
        If file_open = True Then sr.Close()
        ' The cursor box is drawn at column grid_mousex and screen row grid_mousey - fsbar.Value -
        ' 1. After rst_cursor that is 2 - 1 - 1 = 0, the top row at y = 6.
        If (file_open = True) And (edit_mode = True) Then
            deltaX = xoffset + (grid_mousex * grid_square)
            deltaY = grid_mousey - fsbar.Value - 1
            If deltaY >= 0 And deltaY <= grid_height - 1 Then
                deltaY = deltaY * grid_square + 6
                t_gra.FillRectangle(Brushes.Coral, deltaX, deltaY, 2, grid_square - 1)
                t_gra.FillRectangle(Brushes.Coral, deltaX + grid_square - 3, deltaY, 2, grid_square - 1)
                t_gra.FillRectangle(Brushes.Coral, deltaX, deltaY, grid_square - 1, 2)
                t_gra.FillRectangle(Brushes.Coral, deltaX, deltaY + grid_square - 3, grid_square - 1, 2)
            End If
        End If
        qb.Refresh()
    End Sub
    ''' <summary>
    ''' Replaces the entry at 0-based index cnum with ctxt. With fields a_b_c, cnum 1 and ctxt x,
    ''' the result is a_x_c.
    ''' </summary>
    Private Sub change_field(ByVal cnum As Byte, ByVal ctxt As String)
        Dim cntf As Short
        cntf = cnt_fi(edit_filter)
        Dim final_filt As String
        final_filt = ""
        Dim a As Short
        If cnum > 0 Then
            For a = 0 To cnum - 1
                final_filt = final_filt & get_entry(edit_filter, a) & "_"
            Next a
        End If
        final_filt = final_filt & ctxt
        ' Only when cnum is not the last entry are the remaining entries appended and the extra
        ' trailing underscore trimmed.
        If cnum <> cntf - 1 Then
            final_filt = final_filt & "_"
            For a = cnum + 1 To cntf - 1
                final_filt = final_filt & get_entry(edit_filter, a) & "_"
            Next a
            final_filt = Strings.Left(final_filt, Len(final_filt) - 1)
        End If
        ' The header is rebuilt from the current controls, so unsaved attribute edits become part
        ' of edit_filter here.
        edit_filter = make_atts() & final_filt
    End Sub
    ''' <summary>
    ''' Writes sample data to arborcad_source_temp.tmp, from a chosen file when frog is 0 or from
    ''' clipboard text otherwise. Returns True only when the temp file was written.
    ''' </summary>
    Private Function import_file(ByVal frog As Byte) As Boolean
        'frog = 0 = file, 1 = clip
        If frog = 0 Then
            Dim res As Long
            ofd2.Title = "Import Sample File"
            ofd2.FileName = ""
            ofd2.InitialDirectory = user_load_path
            ofd2.Filter = "Text files (*.txt)|*.txt|All files (*.*)|*.*"
            If ofd2.ShowDialog() = Windows.Forms.DialogResult.Cancel Then Return False
            res = FileLen(ofd2.FileName)
            ' Files over 50000 bytes are refused, and user_load_path is kept only after a file is
            ' accepted.
            If res > 50000 Then
                MsgBox("The sample file size must be less that 50KB in size otherwise the formatting and display update will be too slow to be usable. Please edit your file to create a smaller sample size and try again.", MsgBoxStyle.Critical, "Load Sample File")
                Return False
            Else
                user_load_path = remove_filename(ofd2.FileName)
                copy_file(ofd2.FileName, napp_path & "arborcad_source_temp.tmp")
                Return True
            End If
        Else
            Dim zit As System.Windows.Forms.IDataObject
            zit = Clipboard.GetDataObject
            If zit.GetDataPresent(DataFormats.Text) = False Then
                MsgBox("The clipboard is either empty or contains incompatible data (such as graphics)", MsgBoxStyle.Critical, "Error on Load From clipboard")
                Return False
            Else
                ' This local writer shadows the shared sw that pro_import uses. FileMode.Create
                ' replaces any earlier temp file.
                Dim sw As StreamWriter
                sw = New System.IO.StreamWriter(System.IO.File.Open(napp_path & "arborcad_source_temp.tmp", FileMode.Create))
                sw.Write(CStr(zit.GetData(DataFormats.Text)))
                sw.Close()
                Return True
            End If
        End If
    End Function
    ''' <summary>
    ''' Builds the 21-group attribute header in a fixed order: name, uadc, separator, ignore text,
    ''' three measure flags, two N groups, start, end, the eight direction texts, wama, dtftf.
    ''' set_field_box relies on this order when it reads the header back.
    ''' </summary>
    Private Function make_atts() As String
        tp = "[" & sbar_name.Text & "]"
        If uadc.Checked = True Then
            tp = tp & "[Y]"
        Else
            tp = tp & "[N]"
        End If
        tp = tp & "[" & sbar_sep.Text & "]" & "[" & sbar_ig.Text & "]"
        If cdm.Checked = True Then
            tp = tp & "[Y]"
        Else
            tp = tp & "[N]"
        End If
        If chm.Checked = True Then
            tp = tp & "[Y]"
        Else
            tp = tp & "[N]"
        End If
        If csm.Checked = True Then
            tp = tp & "[Y]"
        Else
            tp = tp & "[N]"
        End If
        ' These fixed groups keep the later attributes at their positions, 10 to 21.
        tp = tp & "[N]" 'the need for the place holder disappeared
        tp = tp & "[N]" 'the need for the place holder disappeared
        tp = tp & "[" & sbar_start.Text & "]" & "[" & sbar_end.Text & "]"
        tp = tp & "[" & n_dt & "]"
        tp = tp & "[" & s_dt & "]"
        tp = tp & "[" & e_dt & "]"
        tp = tp & "[" & w_dt & "]"
        tp = tp & "[" & ne_dt & "]"
        tp = tp & "[" & nw_dt & "]"
        tp = tp & "[" & se_dt & "]"
        tp = tp & "[" & sw_dt & "]"
        tp = tp & "[" & wama & "]"
        If dtftf.Checked = True Then
            tp = tp & "[Y]"
        Else
            tp = tp & "[N]"
        End If
        Return tp
    End Function
    ''' <summary>
    ''' Keeps the part of fg that get_true_filter returns and puts a header built from the current
    ''' controls in front of it.
    ''' </summary>
    Private Function make_filter(ByVal fg As String) As String
        Dim outpu As String
        outpu = get_true_filter(fg)
        outpu = make_atts() & outpu
        Return outpu
    End Function
    ''' <summary>
    ''' Puts the grid cursor at column 0 and grid_mousey 2; with fsbar.Value at 1, dsp_selly draws
    ''' it on the top visible row.
    ''' </summary>
    Private Sub rst_cursor()
        grid_mousex = 0
        grid_mousey = 2
        grid_mouse = 0
    End Sub
End Class
