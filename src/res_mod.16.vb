' Scans the working tree list file for data errors and duplicated X/Y positions, and builds
' related message and settings text. chk_all_errorz reads the working temp file line by line, runs
' ana_tree on each line whose column 20 is not "D", sets column 1 to "E" or a blank, and writes
' every line to a hold file, then passes the hold and working paths to copy_file. Error codes for
' the current line travel through the shared error_stak array, where -1 ends the list. After the
' line scan it can call scan_dup_array, which compares rountar_array positions pairwise and can
' mark both trees of a pair through toggle_mark_x.
Imports System.IO
Partial Module res_mod

    ''' <summary>
    ''' cont = 2 gives a report header plus a one-line error summary per errored line; any other
    ''' value gives only the scan start messages. disab wraps the scan in disable_form calls, no_xy
    ''' and no_unres are passed to ana_tree, no_xy also suppresses the duplicate scan, and oooh is
    ''' passed to scan_dup_array.
    ''' </summary>
    Friend Sub chk_all_errorz(ByVal oooh As Boolean, ByVal disab As Boolean, ByVal cont As Byte, ByVal errchk As Boolean, ByVal no_xy As Boolean, ByVal no_unres As Boolean)
        Form1.set_progress(True, total_trees, "Error Checking.", 0)
        If disab = True Then Form1.disable_form(0, False)
        ' Counts lines with "P" in column 21, but only among lines not marked "D" in column 20.
        chk_tot_plottable = 0
        Form1.clear_mess_box()
        If cont <> 2 Then
            If auto_calc_pdd Then
                Form1.send_xmess("Scanning Tree List for Errors and calculating protective distances...", 0)
            Else
                Form1.send_xmess("Scanning Tree List for Errors...", 0)
            End If
            Form1.send_xmess("Starting Scan....", 0)
        Else
            Form1.send_xmess("ArborCAD Error Report.", 1)
            Form1.send_xmess("Errors are based on invalid data and also upon the current plot settings,", 0)
            Form1.send_xmess("so if certain data is missing but is required for a plot entity it will generate an error.", 1)
            Form1.send_xmess("Scanning " & total_trees & " Lines.", 0)
            Form1.send_xmess("Error List Start....", 1)
        End If
        ' Counters and the error type are reset here, so after the call they describe this scan
        ' alone.
        meter_possa = 0
        unres_poss = 0
        last_error_counta = 0
        last_error_typea = 0                'clear errors
        last_dupxy_error_count = 0
        sw = New StreamWriter(File.Open(napp_path & "arborcad_hold_temp.tmp", FileMode.Create))
        sr = New StreamReader(napp_path & "arborcad_file_temp.tmp")

        Dim hooka As Boolean
        Dim hooka2 As Boolean
        Dim hooka3 As Boolean
        Dim hooka4 As Boolean

        Dim tem_l_pos As Short          ' keep track of position

        Dim sourcee As String           'for text check

        ' Line positions are one-based and are the numbers shown by send_a_tmess and used for
        ' progressit.
        For tem_l_pos = 1 To total_trees            ' scan each line of treelist
            ' Flags are reset per line, so the canopy/diameter merge below reflects only the
            ' current line's codes.
            hooka = False   'nesw
            hooka2 = False  'diams
            hooka3 = False  'heights
            hooka4 = False  'LWHGT
            sourcee = sr.ReadLine
            ' Column 1 is blanked before analysis, so a line errored in an earlier scan loses its
            ' "E" unless it errors again.
            Mid$(sourcee, 1, 1) = " "
            ' hold_file(0) is the shared buffer ana_tree works on and the text later shown in the
            ' error summary.
            hold_file(0) = sourcee                    'get line from file
            ' Lines with "D" in column 20 skip analysis and are written back with only column 1
            ' blanked.
            If Mid$(sourcee, 20, 1) <> "D" Then
                If Mid$(sourcee, 21, 1) = "P" Then chk_tot_plottable += 1 'find p
                error_chk_xy = errchk                   'set error check xy
                ana_tree(0, 0, 0, 0, 0, no_xy, no_unres)              'check error
                ' error_stak(0) still -1 means no code was added for this line, since add_to_estak
                ' fills the first -1 slot.
                If error_stak(0) = -1 Then 'litter free
                    ' Clean lines are written from hold_file(0), so changes made to that buffer
                    ' during analysis are kept; errored lines are written from sourcee, the copy
                    ' taken before analysis.
                    sourcee = hold_file(0)
                    If unload_total_x < 2 Then Mid$(sourcee, 23, 1) = "T"
                Else
                    Dim ft As Short
                    ' Once last_error_typea becomes 1 it stays 1 for the rest of the scan; it is 2
                    ' only while every code seen has skx or sky set. Example: a code with skx set
                    ' gives 2, a later code with neither gives 1, and a further skx code leaves it
                    ' at 1.
                    For ft = 0 To 99            'check error stak for warnings
                        If error_stak(ft) = -1 Then Exit For            'litter
                        If error_stak(ft) = 147 Then meter_possa += 1      'meter possibles
                        If error_stak(ft) = 155 Then unres_poss += 1      'unres possibles
                        If last_error_typea = 0 Or last_error_typea = 2 Then
                            If skx(error_stak(ft)) Or sky(error_stak(ft)) Then
                                last_error_typea = 2
                            Else
                                last_error_typea = 1
                            End If
                        End If
                    Next ft
                    Mid$(sourcee, 1, 1) = "E"               'mark as errored
                    last_error_counta += 1                          'kount errors

                    ' Codes are looked up through line_error_lu(0, code - 1) to get a text index;
                    ' text indices 4 to 7 set flags instead of being listed directly.
                    If cont = 2 Then       'send errors to log

                        tp = ""
                        Dim chee As Boolean

                        Dim sb As Short
                        Dim last_er As String
                        last_er = ""                       'init last erro

                        ' Each listed text loses its final character and gets ", " appended, e.g.
                        ' "Invalid height." becomes "Invalid height, ".
                        For sb = 0 To 99                    'get error summary
                            If error_stak(sb) = -1 Then Exit For
                            If last_er <> line_error_text(line_error_lu(0, error_stak(sb) - 1)).ToLower Then
                                chee = True     ' output error text to file if not last.
                                If line_error_lu(0, error_stak(sb) - 1) = 4 Then
                                    hooka = True        ' need to merge diams
                                    chee = False
                                End If

                                If line_error_lu(0, error_stak(sb) - 1) = 5 Then
                                    hooka2 = True        ' need to merge diams
                                    chee = False
                                End If

                                If line_error_lu(0, error_stak(sb) - 1) = 6 Then
                                    hooka3 = True        ' need to merge diams
                                    chee = False
                                End If

                                If line_error_lu(0, error_stak(sb) - 1) = 7 Then
                                    hooka4 = True        ' need to merge diams
                                    chee = False
                                End If

                                If chee = True Then tp = tp & Left$(line_error_text(line_error_lu(0, error_stak(sb) - 1)), Len(line_error_text(line_error_lu(0, error_stak(sb) - 1))) - 1) & ", "

                            End If
                            ' last_er is updated on every entry, so only adjacent repeats of the
                            ' same lowercase text are collapsed; a repeat after a different text
                            ' is listed again.
                            last_er = line_error_text(line_error_lu(0, error_stak(sb) - 1)).ToLower
                        Next sb

                        ' When all four flags are set they collapse into one "NSEW canopy values"
                        ' phrase; otherwise each flagged text is added separately in the order 4,
                        ' 5, 6, 7.
                        If hooka = True And hooka2 = True And hooka4 = True And hooka3 = True Then
                            tp = tp & "NSEW canopy values, "
                        Else
                            If hooka = True Then tp = tp & Left$(line_error_text(4), Len(line_error_text(4)) - 1) & ", "
                            If hooka2 = True Then tp = tp & Left$(line_error_text(5), Len(line_error_text(5)) - 1) & ", "
                            If hooka3 = True Then tp = tp & Left$(line_error_text(6), Len(line_error_text(6)) - 1) & ", "
                            If hooka4 = True Then tp = tp & Left$(line_error_text(7), Len(line_error_text(7)) - 1) & ", "
                        End If

                        'generate error summary for file output
                        tp = Left$(tp, Len(tp) - 2)
                        ' The trailing ", " was removed just above, so the summary ends with a
                        ' single period.
                        tp = tp & "."
                        Form1.send_a_tmess(tem_l_pos, hold_file(0), " " & tp, 0)
                    End If

                End If

            End If

            ' Every line read is written, analysed or not, so the hold file keeps the same line
            ' order as the working file.
            sw.WriteLine(sourcee)                       ' write line to file
            Form1.progressit(tem_l_pos)
        Next tem_l_pos

        ' Both streams are closed before copy_file so neither temp file is still held open by this
        ' method.
        sr.Close()
        sw.Close()
        copy_file(napp_path & "arborcad_hold_temp.tmp", napp_path & "arborcad_file_temp.tmp")
        Form1.set_progress(False, 0, " ", 0)

        If last_error_counta = 0 Then
            Form1.send_xmess("Scan Completed  - No Errors", 2)
        Else
            Form1.send_xmess("", 0)
            Form1.send_xmess("Scan Completed with " & last_error_counta & " lines containing error(s).", 2)
        End If


        ' check for duplicated x/y poz.
        If warn_wwxy And no_xy = False Then
            ' The duplicate scan runs in report-only mode (fos 0) with zero tolerance, and its
            ' pair count is stored in last_dupxy_error_count.
            Form1.modify_all(True, 777, 0, 0, "Loading X/Y Positions...", "")
            last_dupxy_error_count = scan_dup_array(oooh, 0, 0)
        End If

        If disab = True Then Form1.disable_form(0, True)
    End Sub
    ''' <summary>
    ''' Reads tree tee into hold_file(0), sets the character at position rq to tq when wal is True
    ''' or to "#" otherwise, then passes it to send_a_tree; any text a caller still needed in
    ''' hold_file(0) is overwritten.
    ''' </summary>
    Friend Sub toggle_x(ByVal tee As Integer, ByVal tq As String, ByVal rq As Byte, ByVal wal As Boolean)
        hold_file(0) = get_single_tree(tee)
        If wal Then
            Mid$(hold_file(0), rq, 1) = tq
        Else
            Mid$(hold_file(0), rq, 1) = "#"
        End If
        send_a_tree(tee, 0, 0, "", 1)
    End Sub
    Friend Sub toggle_mark_x(ByVal teem As Integer, ByVal saj As Boolean)
        ' Sets column 2 to "M" when saj is True and to "#" when it is False.
        toggle_x(teem, "M", 2, saj)
    End Sub
    ''' <summary>
    ''' Returns the number of matching pairs; j1 starts at k1 + 1, so each unordered pair is checked
    ''' once and a tree matching three others adds three. Only entries whose rountar_array(2, n)
    ''' equals 2 are compared. fos 0 reports, fos 1 reports and marks both trees.
    ''' </summary>
    Friend Function scan_dup_array(ByVal sop As Boolean, ByVal fos As Byte, ByVal tolly As Single) As Integer
        scan_dup_array = 0
        Dim i As Boolean
        Dim j1 As Integer
        If fos = 0 Then
            Form1.set_progress(True, total_trees, "Duplicated XY Checking.", 0)
        End If
        If fos = 1 Then
            Form1.set_progress(True, total_trees, "Duplicated XY Checking and Marking.", 0)
        End If

        Form1.send_xmess("Scanning Tree List for Duplicated XY Positions...", 0)
        Form1.send_xmess("(Disabled trees are ignored).", 0)    'error checking in progress.
        i = False
        For k1 As Integer = 1 To total_trees
            For j1 = k1 + 1 To total_trees
                If k1 <> j1 Then        'not same entry
                    If rountar_array(2, k1) = 2 And rountar_array(2, j1) = 2 Then
                        i = False
                        ' With tolly 0 X and Y must be exactly equal; otherwise both must lie
                        ' within ±tolly inclusive. Example tolly 0.5: X 10.0 vs 10.4 and Y 5.0 vs
                        ' 5.5 match, Y 5.6 would not.
                        If tolly = 0 Then       'no tolerance
                            If rountar_array(0, k1) = rountar_array(0, j1) And rountar_array(1, k1) = rountar_array(1, j1) Then
                                i = True
                            End If
                        Else            'tolerance
                            If rountar_array(0, k1) >= (rountar_array(0, j1) - tolly) And rountar_array(0, k1) <= (rountar_array(0, j1) + tolly) Then
                                If rountar_array(1, k1) >= (rountar_array(1, j1) - tolly) And rountar_array(1, k1) <= (rountar_array(1, j1) + tolly) Then
                                    i = True
                                End If
                            End If
                        End If

                        If i Then
                            ' The header is printed only before the first pair found.
                            If scan_dup_array = 0 Then Form1.send_xmess("Duplicated Positions Found...", 1)
                            Dim htoe As String = get_single_tree(k1)
                            Dim htoe2 As String = get_single_tree(j1)
                            ' The message shows the second tree's column 3 character and
                            ' get_main_poz text, plus offsets as first minus second, e.g. X 10.4
                            ' and 10.0 give 0.4.
                            Form1.send_a_tmess(k1, htoe, "  [" & Mid$(htoe2, 3, 1) & " " & get_main_poz(htoe2, 0) & "]  Offsets X: " & rountar_array(0, k1) - rountar_array(0, j1) & "   Y: " & rountar_array(1, k1) - rountar_array(1, j1), 1)
                            scan_dup_array += 1
                            If fos = 1 Then
                                toggle_mark_x(k1, True)
                                toggle_mark_x(j1, True)
                            End If
                        End If
                    End If
                End If
            Next j1
            Form1.progressit(k1)
        Next k1
        Form1.set_progress(False, 0, " ", 0)
        If scan_dup_array = 0 Then
            Form1.send_xmess("No X/Y Duplications Found.", 0)
        Else
            Form1.send_xmess(" ", 0)
        End If
        Form1.send_xmess("End of Duplication Scan.", 1)
    End Function


    ''' <summary>
    ''' Puts eroc in the first -1 slot; if all 100 slots are filled the code is dropped. Readers
    ''' stop at the first -1.
    ''' </summary>
    Private Sub add_to_estak(ByVal eroc As Short)
        For p As Short = 0 To 99            ' find an empty space in the error array and enter.
            If error_stak(p) = -1 Then
                error_stak(p) = eroc
                Exit Sub
            End If
        Next p
    End Sub

    ''' <summary>
    ''' With g True every nonzero column state is reset to 0; with g False state 1 becomes 0 and
    ''' state 3 becomes 2, other states are left alone. Returns True if any column changed.
    ''' </summary>
    Friend Function clr_highlitez(ByVal g As Boolean) As Boolean        ' removes selection highlights from treelist
        clr_highlitez = False
        For u As Short = 0 To column_total - 1              ' deselect all columns
            If g Then
                If sel_column(u) <> 0 Then
                    sel_column(u) = 0
                    clr_highlitez = True
                End If
            Else
                If sel_column(u) = 1 Then
                    sel_column(u) = 0
                    clr_highlitez = True
                End If
                If sel_column(u) = 3 Then
                    sel_column(u) = 2
                    clr_highlitez = True
                End If
            End If
        Next u
    End Function
    ''' <summary>
    ''' Finds the column g1 whose div_convert equals tit, then the display slot g2 whose
    ''' ds_columnz_prefs holds g1 + 1, and returns g2; e.g. div_convert(3) = tit and
    ''' ds_columnz_prefs(7) = 4 give 7. Returns -1 when nothing matches.
    ''' </summary>
    Friend Function get_colly(ByVal tit As Short) As Short
        For g1 As Byte = 0 To column_total - 1      ' match div# with transposed column order (returns transposed)
            If div_convert(g1) = tit Then
                For g2 As Byte = 0 To column_total - 1
                    If ds_columnz_prefs(g2) = g1 + 1 Then Return g2
                Next g2
            End If
        Next g1
        Return -1
    End Function

    ''' <summary>
    ''' Writes the current check limits into the range text slots: metres for most, millimetres for
    ''' diameter, and slot 12 takes pref_age_echk as it stands.
    ''' </summary>
    Private Sub set_echk_lims()
        line_error_text3(19) = "[" & pref_rpr_echk_low & " - " & pref_rpr_echk_high & "m]."
        line_error_text3(6) = "[" & pref_canopy_echk_low & " - " & pref_canopy_echk_high & "m]."
        line_error_text3(11) = "[" & pref_lwhgt_echk_low & " - " & pref_lwhgt_echk_high & "m]."
        line_error_text3(4) = "[" & pref_diam_echk_low & " - " & pref_diam_echk_high & "mm]."
        line_error_text3(5) = "[" & pref_hgt_echk_low & " - " & pref_hgt_echk_high & "m]."
        line_error_text3(12) = pref_age_echk
    End Sub

    ''' <summary>
    ''' Pads the label with tabs so requirements line up: under 10 characters gets three tabs, 10 to
    ''' 19 two, 20 to 29 one, then one more before the requirement. "Text. " (6 characters) gets
    ''' four tabs in all. An empty bu gives the label and a newline only.
    ''' </summary>
    Private Function gurka(ByVal ik As String, ByVal bu As String) As String
        If bu <> "" Then
            If Len(ik) < 30 Then ik = ik & vbTab
            If Len(ik) < 20 Then ik = ik & vbTab
            If Len(ik) < 10 Then ik = ik & vbTab
            Return ik & vbTab & "Requires a valid " & bu & "." & nl
        End If
        Return ik & nl
    End Function



    ''' <summary>
    ''' Builds the settings text in the shared tp, so any earlier content of tp is replaced; each
    ''' active plot setting adds one line naming the data it needs.
    ''' </summary>
    Friend Function get_plot_req() As String
        tp = "Errors can occur if data is present but invalid for that particular item." & nl & nl
        tp = tp & "The following Plot Settings are active. Errors will also occur if your schedule does not contain the necessary valid data to support these settings." & nl & nl
        If pref_text Then
            ' Up to ten text slots are listed; a slot adds a line only when its order value is
            ' nonzero, naming its tdoo entry as the requirement.
            For dec = 0 To 9
                If text_plat_order(dec, 0) <> 0 Then tp = tp & gurka("Text. ", tdoo(text_plat_order(dec, 0)))
            Next dec
        End If
        If pref_pd20 Then tp = tp & gurka("RPA Base 20% Circle. ", "Diameter and Stem Count")
        If pref_pdws Then tp = tp & gurka("RPA Modified Base Circle. ", "Diameter and Stem Count")
        If pref_pd1a Then tp = tp & gurka("RPA Base Circle. ", "Diameter and Stem Count")
        If pref_pd2 Then tp = tp & gurka("RPA Polyline. ", "Diameter and Stem Count")
        If pref_nsew Then tp = tp & gurka("N,S,E,W Axis Lines. ", "Existing Canopy(NSEW or N)")
        If pref_fsb Then tp = tp & gurka("FSB Bearing Line. ", "FSB bearing")
        If pref_shad Then tp = tp & gurka("Existing Height Shadow. ", "Existing Height value")
        If pref_ushade Then tp = tp & gurka("Ultimate Height Shadow. ", "Ultimate Height value")
        If pref_canopy Then tp = tp & gurka("Existing Canopy. ", "Existing Canopy(NSEW or N)")
        If pref_canopyu Then tp = tp & gurka("Ultimate Canopy. ", "Ultimate Canopy(NSEW or N)")
        If pref_hatch Then tp = tp & gurka("Existing Canopy Hatch. ", "Existing Canopy(NSEW or N)")
        If pref_ring Then tp = tp & gurka("Category Circle (no error checking required). ", "")
        If pref_cati Then tp = tp & gurka("Category coloured Disc. ", "Category rating")
        If pref_diam Then tp = tp & gurka("Diameter Circle. ", "Stem Diameter value")
        If pref_fdiam Then tp = tp & gurka("Diameter Circle (filled). ", "Stem Diameter value")
        If pref_rrr Then tp = tp & gurka("Remove/Retain Symbol. ", "")
        ' The X/Y note is appended only when the X/Y error check menu item is checked.
        If Form1.echk_xy_menu.Checked Then tp = tp & nl & "You also require valid X/Y positions." & nl
        Return tp
    End Function


End Module
