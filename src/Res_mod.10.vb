' Extracts numeric text labels and their x/y positions from a DXF drawing into the shared
' dxf_array_txt, dxf_array_xyz and dxf_array_count, then checks them against the tree schedule in
' the temporary file under napp_path. It also holds a zoom helper and the plot preference
' defaults. scan_dxff must run first: it fills and sorts the shared arrays, which chk_dup_tagz,
' chk_dxff_proximity, compare_tags and compare_tags2 only read. Each checker reads the first
' total_trees lines of the temporary file and matches tags by numeric value with Val. Every
' routine reports through Form1's message box and drives Form1's progress bar, clearing the bar
' when it is done. zop frames a window around a point, either by script or directly through
' acadapp, depending on target_mode.
Partial Module res_mod
    'OTHER STUFF/VARIABLES


    Function scan_dxff(ByVal aja As String) As Integer
        '1 = could not open
        Dim length_of_text As Integer
        Dim read_line As String = ""
        Dim read_xline As String = ""
        ' Returns 1 before anything else when the file can't be opened; every other path,
        ' including a file with no usable labels, ends with 0.
        If chk_openable(aja) = False Then Return 1
        ' Progress is counted in characters: the bar's range is the file length, and each line
        ' read adds its length plus 2 for the line break.
        Form1.set_progress(1, FileLen(aja), "Scan DXF File", 0)
        sr = New System.IO.StreamReader(aja)
        ' isp is set once an AcDbText marker is seen. While it is set, each pass reads a second
        ' line, so read_line holds a DXF group code and read_xline its value. x_set, y_set and
        ' text_set make only the first 10, 20 and 1 codes after the marker count.
        Dim isp As Boolean = False
        Dim isps As Double
        Dim itemp As String
        Dim x_set As Boolean = False
        Dim y_set As Boolean = False
        Dim text_set As Boolean = False
        Dim xx As Double
        Dim yy As Double
        Dim inblock As Boolean
        dxf_array_count = 0
        inblock = False

        Do While sr.Peek >= 0
            read_line = Trim(sr.ReadLine)
            length_of_text = length_of_text + Len(read_line) + 2
            read_xline = ""
            ' Lines between BLOCK and ENDBLK are skipped, so text inside block definitions is
            ' never collected.
            If read_line.ToUpper = "BLOCK" Then inblock = True
            If read_line.ToUpper = "ENDBLK" Then inblock = False
            If inblock = True Then
                'we have to go through until endblk to find a dfx text object or a dxf block. 
            Else
                If isp = True Then
                    If sr.Peek >= 0 Then
                        read_xline = Trim(sr.ReadLine)
                        length_of_text = length_of_text + Len(read_xline) + 2
                    End If
                End If
                ' The marker can arrive as a lone line before pairing starts, or as the value of a
                ' pair once pairing is on. Both cases restart collection with fresh x, y and text
                ' flags.
                If read_line.ToUpper = "AcDbText".ToUpper Then
                    x_set = False
                    y_set = False
                    text_set = False
                    isp = True
                End If
                If read_xline.ToUpper = "AcDbText".ToUpper Then
                    x_set = False
                    y_set = False
                    text_set = False
                    isp = True
                End If
                If read_line.ToUpper = "BLOCK" Then inblock = True
                If read_line.ToUpper = "ENDBLK" Then inblock = False

                ' Example: after a marker, the pairs 10/1234.5, 20/678.9 and 1/42 give x 1234.5, y
                ' 678.9 and label 42.
                If isp = True And x_set = False Then
                    If read_line = "10" Then
                        x_set = True
                        xx = Val(read_xline)
                    End If
                End If
                If isp = True And y_set = False Then
                    If read_line = "20" Then
                        y_set = True
                        yy = Val(read_xline)
                    End If
                End If
                If isp = True And text_set = False Then
                    If read_line = "1" Then
                        text_set = True
                        itemp = read_xline
                        ' Only non-empty labels that pass chk_numerals_only are stored. Any other
                        ' label still ends this text entity, because the flags are reset below.
                        If itemp = "" = False Then
                            If chk_numerals_only(itemp) = True Then
                                dxf_array_xyz(0, dxf_array_count) = xx
                                dxf_array_xyz(1, dxf_array_count) = yy
                                dxf_array_txt(dxf_array_count) = itemp
                                ' The arrays grow before the count is incremented, which leaves
                                ' free slots beyond the next write. ReDim Preserve may only change
                                ' the last dimension, so the entry index is the second subscript
                                ' of dxf_array_xyz.
                                If dxf_array_txt.GetUpperBound(0) <= (dxf_array_count + 2) Then
                                    ReDim Preserve dxf_array_xyz(2, dxf_array_count + 500)
                                    ReDim Preserve dxf_array_txt(dxf_array_count + 500)
                                End If
                                dxf_array_count = dxf_array_count + 1
                            End If
                        End If
                        ' Clearing isp returns the loop to reading one line per pass until the
                        ' next marker.
                        isp = False
                        x_set = False
                        y_set = False
                        text_set = False
                    End If
                End If
            End If
            Form1.progressit(length_of_text)
        Loop
        Form1.set_progress(0, 0, " ", 0)
        sr.Close()
        If dxf_array_count = 0 Then
            Exit Function
        End If
        
        ' Entries are reordered by the integer part of their label. Each outer pass takes the
        ' value o_tally and copies every unplaced entry with that value, in original order, then
        ' moves on to the next value. Equal labels therefore end up adjacent, which chk_dup_tagz
        ' relies on. Example: labels 3, 1, 3 need passes 0 to 3 and come out as 1, 3, 3.
        Dim m_tally As Integer = 0
        Dim o_tally As Integer = 0
        Dim o_done() As Boolean
        ReDim o_done(dxf_array_count)
        Dim temp_array(1, dxf_array_count) As Double
        Dim temp_txt(dxf_array_count) As String
        Dim keep_going As Boolean

        For isps = 0 To dxf_array_count - 1
            o_done(isps) = False
        Next
        o_tally = 0
        m_tally = 0
        Form1.set_progress(1, dxf_array_count, "Sorting Results", 0)
        Do While m_tally < dxf_array_count
            keep_going = False
            For isps = 0 To dxf_array_count - 1

                ' keep_going stays False only when a whole pass finds every entry already placed,
                ' so it acts as a second stop alongside m_tally reaching the count.
                If o_done(isps) = False Then keep_going = True
                If Int(Val(dxf_array_txt(isps))) = o_tally Then
                    If o_done(isps) = False Then
                        temp_txt(m_tally) = dxf_array_txt(isps)
                        temp_array(0, m_tally) = dxf_array_xyz(0, isps)
                        temp_array(1, m_tally) = dxf_array_xyz(1, isps)
                        o_done(isps) = True
                        m_tally += 1
                        keep_going = True
                        Form1.progressit(m_tally)
                    End If
                End If
            Next
            o_tally += 1
            If keep_going = False Then Exit Do
        Loop
        Form1.set_progress(0, 0, " ", 0)
        Form1.set_progress(1, dxf_array_count, "Saving Results", 0)
        Form1.clear_mess_box()
        Form1.send_xmess("DXF Scan Results", 1)
        ' The sorted copy replaces the shared arrays in place, and each entry is listed as label,
        ' tab, then (x,y).
        For isps = 0 To dxf_array_count - 1
            dxf_array_txt(isps) = temp_txt(isps)
            dxf_array_xyz(0, isps) = temp_array(0, isps)
            dxf_array_xyz(1, isps) = temp_array(1, isps)
            Form1.send_xmess(dxf_array_txt(isps) & Chr(9) & " (" & dxf_array_xyz(0, isps) & "," & dxf_array_xyz(1, isps) & ")", 0)
            Form1.progressit(isps)
        Next
        Form1.set_progress(0, 0, " ", 0)
        Form1.send_xmess("End of Results", 1)
        Return 0
    End Function

    ''' <summary>
    ''' Reports runs of equal labels in the sorted DXF arrays. With kp 0 the runs are listed in the
    ''' message box; with kp 1 each entry of a run is marked with plot_dup_ax, and a line is drawn
    ''' from the run's first entry to each repeat. to_earth_end holds the current run's value,
    ''' num_de_dup the index of its first entry, and x_tag the position within the run. Entry 0
    ''' seeds the first run, and the function returns 0.
    ''' </summary>
    Function chk_dup_tagz(ByVal kp As Byte) As Byte
        'kp=0 print kp=1 pt plan
        Dim num_de_dup As Integer
        Dim to_earth_end As Integer
        Dim x_tag As Integer
        Dim xxx As Integer
        Dim tt_array() As Integer
        num_de_dup = 0
        x_tag = 1

        to_earth_end = Val(dxf_array_txt(0))

        ReDim tt_array(total_trees)
        Form1.set_progress(1, dxf_array_count, "Check for Duplicated Tags in DXF", 0)
        If kp = 0 Then
            Form1.clear_mess_box()
            Form1.send_xmess("Tag Numbers Which are Duplicated within Plan. Value in brackets denotes x/y position.", 1)
            tp = Val(dxf_array_txt(0)) & "  ( " & dxf_array_xyz(0, 0) & "," & dxf_array_xyz(1, 0) & " )"
        End If
        For xxx = 1 To dxf_array_count - 1
            ' Labels whose numeric value is 0 are skipped entirely, so they neither report nor
            ' break a run.
            If Val(dxf_array_txt(xxx)) <> 0 Then
                If Val(dxf_array_txt(xxx)) = to_earth_end Then
                    ' A run's first entry is output only when its first repeat is found, so single
                    ' labels produce nothing. Example: for sorted labels 5, 7, 7, 7, reaching
                    ' index 2 outputs the 7 at index 1 and then index 2; index 3 is output alone.
                    If x_tag = 1 Then
                        If kp = 0 Then Form1.send_xmess(tp, 0)
                        If kp = 1 Then plot_dup_ax(dxf_array_xyz(0, num_de_dup), dxf_array_xyz(1, num_de_dup))
                    End If
                    If kp = 0 Then Form1.send_xmess(Val(dxf_array_txt(xxx)) & "  (" & dxf_array_xyz(0, xxx) & "," & dxf_array_xyz(1, xxx) & ")", 0)
                    If kp = 1 Then

                        plot_dup_ax(dxf_array_xyz(0, xxx), dxf_array_xyz(1, xxx))

                        draw_line(dxf_array_xyz(0, num_de_dup), dxf_array_xyz(1, num_de_dup), dxf_array_xyz(0, xxx), dxf_array_xyz(1, xxx))


                    End If
                    x_tag = x_tag + 1
                Else
                    x_tag = 1
                    If kp = 0 Then tp = Val(dxf_array_txt(xxx)) & "  ( " & dxf_array_xyz(0, xxx) & "," & dxf_array_xyz(1, xxx) & " )"
                    to_earth_end = Val(dxf_array_txt(xxx))
                    num_de_dup = xxx
                End If
            End If
            Form1.progressit(xxx)
        Next xxx
        If kp = 0 Then Form1.send_xmess("End of Results", 0)
        Form1.set_progress(0, 0, " ", 0)
        Return 0
    End Function

    Function chk_dxff_proximity() As Byte

        ' Returns 1 when the schedule file can't be opened; otherwise returns 0.
        If chk_openable(napp_path & "arborcad_file_temp.tmp") = False Then Return 1

        Dim xxx As Integer
        Dim proxx As Single
        Dim read_in_line As String
        Dim i_d(total_trees) As Integer
        Dim p_d(total_trees) As Single
        Form1.set_progress(1, dxf_array_count, "Compare List and Chk Proximity.", 0)
        sr = New System.IO.StreamReader(napp_path & "arborcad_file_temp.tmp")
        ' Each of the first total_trees lines supplies a tag from its field 0. A D at column 20
        ' sets the tag to -2, which excludes the tree from matching and from output. p_d starts at
        ' -3, meaning no distance has been recorded.
        For xxx = 1 To total_trees
            p_d(xxx) = -3
            read_in_line = sr.ReadLine
            mele_txt = get_main_poz(read_in_line, 0)
            i_d(xxx) = Val(mele_txt)
            If Mid(read_in_line, 20, 1) = "D" Then i_d(xxx) = -2
        Next xxx
        sr.Close()
        Dim xcc As Integer
        For xcc = 0 To dxf_array_count - 1
            For xxx = 1 To total_trees

                If i_d(xxx) <> -2 Then
                    If Val(dxf_array_txt(xcc)) = i_d(xxx) Then
                        ' The tree's positions are parsed from fields 22 and 23 of its record, and
                        ' only the first parsed point is used for the distance.
                        unloadx(get_main_poz(get_single_tree(xxx), 22))
                        unloady(get_main_poz(get_single_tree(xxx), 23))

                        If unload_total_x > 0 Then
                            proxx = get_distance(unload_xyz_array(0, 0), unload_xyz_array(1, 0), _
                            dxf_array_xyz(0, xcc), dxf_array_xyz(1, xcc))
                            ' A distance of 5 or less sets the tag to -2, and so does a tree with
                            ' no parsed position. After that the tree is not reported, even if
                            ' another DXF entry with the same tag lies farther away. Farther
                            ' matches keep overwriting p_d, so the last of them is the distance
                            ' listed.
                            If proxx > 5 Then
                                p_d(xxx) = proxx
                            Else
                                i_d(xxx) = -2

                            End If

                        Else
                            i_d(xxx) = -2
                        End If

                    End If
                End If
            Next
            Form1.progressit(xcc)
        Next
        Form1.set_progress(0, 0, " ", 0)
        Form1.set_progress(1, total_trees, "Save Results.", 0)
        Form1.clear_mess_box()
        Form1.send_xmess("DXF Proximity Comparism Results", 1)
        Form1.send_xmess("Proximity Distances", 1)
        ' Lists tag and distance only for trees that kept their tag and got a recorded distance,
        ' meaning every match they had lay more than 5 away.
        For xcc = 1 To total_trees
            If i_d(xcc) <> -2 Then
                If p_d(xcc) <> -3 Then Form1.send_xmess(i_d(xcc) & "   " & p_d(xcc), 0)
            End If
            Form1.progressit(xcc)
        Next
        Form1.send_xmess("End of Results", 0)
        Form1.set_progress(0, 0, " ", 0)
        Return 0
    End Function

    ''' <summary>
    ''' Lists schedule tags that have no DXF entry of equal numeric value. Each match sets the
    ''' tree's slot to -2, the same value used for D-flagged lines, so any slot still holding a real
    ''' tag afterwards is missing from the plan. Returns 0.
    ''' </summary>
    Function compare_tags() As Byte
        Dim i_d(total_trees) As Integer
        Dim xxx As Integer
        Dim read_in_line As String
        Form1.set_progress(1, dxf_array_count, "Compare List.", 0)
        sr = New System.IO.StreamReader(napp_path & "arborcad_file_temp.tmp")
        For xxx = 1 To total_trees
            read_in_line = sr.ReadLine

            mele_txt = get_main_poz(read_in_line, 0)
            i_d(xxx) = Val(mele_txt)
            If Mid(read_in_line, 20, 1) = "D" Then i_d(xxx) = -2
        Next xxx
        sr.Close()
        Dim xcc As Integer
        For xcc = 0 To dxf_array_count - 1
            For xxx = 1 To total_trees
                If i_d(xxx) <> -2 Then
                    If Val(dxf_array_txt(xcc)) = i_d(xxx) Then i_d(xxx) = -2

                End If
            Next
            Form1.progressit(xcc)
        Next
        Form1.set_progress(0, 0, " ", 0)
        Form1.set_progress(1, total_trees, "Save Results.", 0)
        Form1.clear_mess_box()

        Form1.send_xmess("DXF Comparism Results", 1)
        Form1.send_xmess("Tag Numbers Which Exist Within Schedule but are Missing from Plan", 1)
        For xcc = 1 To total_trees
            If i_d(xcc) <> -2 Then Form1.send_xmess(i_d(xcc), 0)
            Form1.progressit(xcc)
        Next
        Form1.send_xmess("End of Results", 1)
        Form1.set_progress(0, 0, " ", 0)
        Return 0
    End Function

    ''' <summary>
    ''' Works in the opposite direction from compare_tags. i_d flags each DXF entry that equals some
    ''' schedule tag, and the unflagged entries are listed as plan tags absent from the schedule.
    ''' Unlike compare_tags and chk_dxff_proximity, lines with D at column 20 still count as matches
    ''' here.
    ''' </summary>
    Function compare_tags2() As Byte
        Dim i_d(dxf_array_count) As Boolean
        Dim xcc, xxx As Integer
        Dim read_in_line As String
        For xcc = 0 To dxf_array_count - 1
            i_d(xcc) = False
        Next

        Form1.set_progress(1, total_trees, "Compare List.", 0)
        sr = New System.IO.StreamReader(napp_path & "arborcad_file_temp.tmp")
        For xxx = 1 To total_trees
            read_in_line = sr.ReadLine
            mele_txt = get_main_poz(read_in_line, 0)
            For xcc = 0 To dxf_array_count - 1
                If Val(dxf_array_txt(xcc)) = Val(mele_txt) Then i_d(xcc) = True
            Next
            Form1.progressit(xxx)
        Next
        Form1.set_progress(0, 0, " ", 0)
        sr.Close()

        Form1.set_progress(1, dxf_array_count, "Save Results.", 0)

        Form1.clear_mess_box()
        Form1.send_xmess("DXF Comparism Results", 0)
        Form1.send_xmess("Tag Numbers Which Exist on the Plan but are Missing from the ArborCAD Schedule", 1)
        For xcc = 0 To dxf_array_count - 1
            If i_d(xcc) = False Then Form1.send_xmess(Val(dxf_array_txt(xcc)), 0)
            Form1.progressit(xcc)
        Next

        Form1.send_xmess("End of Results", 0)
        Form1.set_progress(0, 0, " ", 0)
        Return 0
    End Function


    ''' <summary>
    ''' Zooms to a window centred on (gx, gy), with half-width zra and half-height three quarters of
    ''' zra, which gives a 4:3 window. Example: zra 1000 at (5000, 2000) gives corners (4000, 1250)
    ''' and (6000, 2750). The point (0, 0) means no position: it returns True without zooming, and
    ''' in target_mode 0 it sends an empty script.
    ''' </summary>
    Function zop(ByVal targ As Byte, ByVal gx As Double, ByVal gy As Double) As Boolean
        Dim arrrrr(2) As Double
        Dim arrrr(2) As Double
        If gx = 0 And gy = 0 Then
            If target_mode = 0 Then send_empty_script(0, targ)
            Return True
        End If

        Dim zra As Short
        zra = get_zra()
        'SET ZOOM COMMAND
        If target_mode = 0 Then send_view_script(targ, gx - zra, gy - (zra / 4 * 3), gx + zra, gy + (zra / 4 * 3))
        ' In target_mode 1, ZoomWindow is called directly with three-element points at z 0. The
        ' error handler is installed only for this path. Any error here shows do_comm_mess and
        ' makes zop return False, while the Return True above the label keeps the handler from
        ' running on success.
        If target_mode = 1 Then
            'below is for use of error trap
            On Error GoTo Err_handler
            arrrrr(0) = gx - zra : arrrrr(1) = gy - (zra / 4 * 3) : arrrrr(2) = 0
            arrrr(0) = gx + zra : arrrr(1) = gy + (zra / 4 * 3) : arrrr(2) = 0
            acadapp.ZoomWindow(arrrrr, arrrr)
        End If

        Return True

Err_handler:
        do_comm_mess()
        Return False
    End Function
    ''' <summary>
    ''' Shown only from zop's error handler; it informs the user and changes no state.
    ''' </summary>
    Sub do_comm_mess()
        MsgBox("A communication Error with the AutoCAD drawing may have occurred. This can happen if you have changed/closed/opened the " & _
            "drawing while the ArborCAD Plot window is active. It can also occur if you have an AutoCAD command active. Try closing the Plot window and restarting the plot.", _
        MsgBoxStyle.Critical, "Error")
    End Sub
    ''' <summary>
    ''' Scales zrataa by 1000 / plot_unit. Example: zrataa 5 gives 5000 with plot_unit 1 and 5 with
    ''' plot_unit 1000. Assigning to a Short rounds the result, and a value above 32767 raises an
    ''' OverflowException.
    ''' </summary>
    Function get_zra() As Short
        get_zra = zrataa * (1000 / plot_unit)

    End Function


    ''' <summary>
    ''' Resets the plot preferences listed here to fixed values. Indices 0 to 8 of the per-entry
    ''' size, text and symbol arrays all get the same values, and category symbols are copied from
    ''' con_cat_sym entries 0 to 4. Column 0 of text_plat_order becomes 1, 2, 3 followed by seven
    ''' zeros.
    ''' </summary>
    Sub set_plot_defaults()
        Dim xxx As Short
        For xxx = 0 To 8
            pref_stxt_height(xxx) = 500
            pref_mtxt_height(xxx) = 500
            pref_txt_offset(xxx) = 400
            pref_sym_outersize(xxx) = 900
            pref_boundry_wid(xxx) = 400
            pref_dsptextwithtaga(xxx) = True
            pref_use_gpoly(xxx) = False
            pref_sym_typa(xxx) = 1
            pref_text_type(xxx) = 1
            pref_btext_type(xxx) = 1


        Next xxx
        pref_sym_tri_outersize = 1600
        pref_sym_rect_outersize = 1500
        pref_sym_squ_outersize = 1500
        pref_sym_dub_outersize = 400


        pref_sym_linesize = 50
        pref_sym_line_switch = True
        pref_add_mult_clz_num = True
        pref_add_mult_cls = True
        autolayinstall = True
        autolayinstall_user = True

        pref_text_headingz = 0
        pref_text_cfla = 0
        pref_text_su = 0
        pref_rsize = 2000
        pref_diam = False
        pref_bl = True
        pref_rrr = False
        pref_fdiam = False
        pref_f_width = 100
        pref_c_widtt = 100
        pref_uc_width = 100

        pref_s_width = 100
        pref_us_width = 100
        pref_dflw = True
        pref_dclw = False
        pref_udclw = False
        pref_udslw = False
        pref_dslw = False
        pref_pd20 = False
        pref_pdws = False
        pref_text = True
        rpa_ws_val = 1000
        rpa_ws_type = 0
        For xxx = 0 To 4
            pref_cat_symb(xxx) = con_cat_sym(xxx)
        Next
        pref_cati = True
        pref_ring = True
        pref_canopy = True
        pref_canopyu = False
        pref_hatch = False
        pref_pd1a = True
        pref_pd2 = False
        pref_nsew = True
        pref_fsb = True
        pref_shad = True
        pref_ushade = False
        text_plat_order(0, 0) = 1
        text_plat_order(1, 0) = 2
        text_plat_order(2, 0) = 3
        text_plat_order(3, 0) = 0
        text_plat_order(4, 0) = 0
        text_plat_order(5, 0) = 0
        text_plat_order(6, 0) = 0
        text_plat_order(7, 0) = 0
        text_plat_order(8, 0) = 0
        text_plat_order(9, 0) = 0


    End Sub

    ''' <summary>
    ''' Searches the first tot_fn entries of file_names in order and returns the index of the first
    ''' equal name as a Single, or -1 if none matches.
    ''' </summary>
    Function get_tree_name(ByVal puss As String) As Single

        Dim tree_names As Short
        For tree_names = 0 To tot_fn - 1
            If puss = file_names(tree_names) Then Return tree_names
        Next
        Return -1
    End Function

    ''' <summary>
    ''' Builds an empty record by copying line_header and overwriting the single characters at
    ''' positions 1, 3, 21 and 23 with E, T, P and T, then appending line_fields. The Mid statement
    ''' replaces characters in place without changing the string's length.
    ''' </summary>
    Function get_blank_tree() As String
        get_blank_tree = line_header
        Mid(get_blank_tree, 1, 1) = "E"
        Mid(get_blank_tree, 23, 1) = "T"
        Mid(get_blank_tree, 3, 1) = "T"
        Mid(get_blank_tree, 21, 1) = "P"
        get_blank_tree = get_blank_tree & line_fields
    End Function

End Module
