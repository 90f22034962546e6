' Applies one bulk operation, chosen by the numeric command in mod_columns, to every record of the
' working file arborcad_file_temp.tmp. Each line is read, possibly changed by the matching branch,
' and written to arborcad_hold_temp.tmp, which is copied back over the working file after the last
' row. A record is a fixed header of one-character flags (mark at position 2, type at 3, others at
' 20, 21 and 30) followed by fields each ended by "~". Commands share form-level state such as
' selections, copy_buff, the name base, DXF points and tp, and px returns each command's result.
Imports System.IO.StreamReader
Imports System.IO.StreamWriter
Imports System.IO.Directory
Imports Microsoft.Win32
Imports System.IO
Imports System.math
Partial Friend Class Form1
    Inherits System.Windows.Forms.Form
    ''' <summary>
    ''' mod_columns picks the operation. mod_data and moda_data are numeric arguments whose role
    ''' changes per command: a row position and count, two field indexes, thresholds, a type number
    ''' or a character code. moda_str is a search text or a caption handed to nuk with aja, and aja
    ''' is also the progress caption. git only asks for a progress bar. The returned px means
    ''' something different for each command, so callers must read it according to the code they
    ''' passed.
    ''' </summary>
    Friend Function modify_all(ByVal git As Boolean, ByVal mod_columns As Short, ByVal mod_data As Integer, ByVal moda_data As Integer, ByVal aja As String, ByVal moda_str As String) As Integer
        Dim px As Integer
        Dim x, y, z As Integer
        Dim origin_x, origin_y As Double
        Dim ytr As System.IO.StreamReader
        Dim poz As Integer
        Dim p As String
        Dim px_abba As String
        Dim renumber_value As Integer
        Dim imtot As Integer
        Dim copy_buff_txt As String
        Dim rail_flag As Boolean
        Dim var As Boolean
        Dim qty_site As Boolean
        Dim name_total As Integer
        ' Renumbering (command 200) counts up from the preference value by one per eligible row,
        ' so the first renumbered row gets exactly pref_renumber_value.
        renumber_value = pref_renumber_value
        px = 0
        imtot = 0
        copy_buff_txt = ""
        ' With fewer than 50 rows git is forced off before set_progress is ever called, so the
        ' closing set_progress(False...) is skipped as well.
        If total_trees < 50 Then git = False
        ' For commands 1250/1251, slots 0-7 hold one row's canopy spread values, slot 8 the index
        ' of the current largest value and slot 9 the largest value itself; commands 1253 onward
        ' reuse slot 0 as a running maximum.
        Dim meana1(9) As Single
        Dim prog_bar As Integer
        Dim im1tot3 As Integer
        ' timei and timecatz tally the field 7 values of "G" rows for command 5000, with im1tot3
        ' as the used count; both start with ten slots.
        Dim timei(9) As Integer
        Dim timecatz(9) As String
        im1tot3 = 0
        Dim im1tot2b As Integer
        ' tmes1b and timec1b are the same pair of tallies for "T" rows, counted by im1tot2b.
        Dim tmes1b(9) As Integer
        Dim timec1b(9) As String
        im1tot2b = 0
        ' tmes1 counts rows per type index 0-8 from typ_text_list, while timec1 and timect1 are
        ' parallel count/name arrays for tree names, with imtot_ar as their used length.
        Dim tmes1(8) As Integer
        Dim timec1(8) As Short
        Dim timect1(8) As String
        Dim imtot_ar As Integer
        imtot_ar = 0
        ' Both tag arrays start with a single slot and are resized only for the commands that use
        ' them (118, 119 and 283).
        Dim ntag_array(0) As Integer
        Dim ntag_type_array(0) As String
        Dim For_text_array() As String
        'clear the balance special search marker
        If mod_columns = 5000 Then
            ' tmes1 is declared inside this call, so it already holds zeros here; the loop only
            ' restates that the type totals start empty.
            For x = 0 To 8
                tmes1(x) = 0
            Next
        End If
        Dim qr, pq As String
        Dim xy_val As Double
        Dim dist, near_dist, bearing As Double
        Dim near_idx As Integer
        Dim selstring As String
        Dim buff As String
        If mod_columns = 118 Or mod_columns = 119 Then
            ' ReDim to total_trees gives total_trees+1 slots, so rows can be stored at their
            ' 1-based row number; slot 0 is never written by the row loop and stays 0, which the
            ' gap check for 119 depends on.
            ReDim ntag_array(total_trees)
            ReDim ntag_type_array(total_trees)
            For x = 0 To total_trees - 1
                ntag_array(x) = 0
                ntag_type_array(x) = ""
            Next
        End If
        If mod_columns = 283 Then
            ' Command 283 needs one flag per name base entry, set to 1 when any record uses that
            ' name.
            ReDim ntag_array(namebase_count)
            For x = 0 To namebase_count - 1
                ntag_array(x) = 0
            Next
        End If
        If mod_columns = 777 Then
            ' The second dimension is indexed by the 1-based row number, so total_trees as upper
            ' bound is exactly large enough.
            ReDim rountar_array(2, total_trees)
        End If
        If mod_columns = 77 Or mod_columns = 79 Then
            ' Command 77 copies a known number of rows, so the buffer is sized up front from
            ' moda_data; command 79 collects an unknown number of selected rows, so it starts
            ' small and grows in the loop.
            copy_buff_count = 0
            If mod_columns = 77 Then ReDim copy_buff(moda_data)
            If mod_columns = 79 Then ReDim copy_buff(5)
        End If
        'some mod fn cannot functional run off the actual datafile
        If mod_columns = 280 Or mod_columns = 281 Or mod_columns = 282 Or mod_columns = 283 Then git = False
        ' progressit is fed the row number after each write, so the bar range is total_trees.
        If git Then set_progress(True, total_trees, aja, 0)
        Dim yrt As System.IO.StreamReader
        'handle the paste option
        If mod_columns = 1958 Then
            ' The paste file is opened once and read sequentially, so pasted lines are consumed in
            ' row order and, within a row, in field order; it is closed after the loop.
            yrt = New System.IO.StreamReader(napp_path & "arborcad_file_paste.tmp")
        End If
        ' Every row goes to the hold file whatever the command, and the hold file replaces the
        ' working file only after the loop, so an early return leaves the working file as it was.
        ' sw and sr are form-level, so no other code may use them during this call.
        sw = New System.IO.StreamWriter(File.Open(napp_path & "arborcad_hold_temp.tmp", FileMode.Create))
        sr = New System.IO.StreamReader(napp_path & "arborcad_file_temp.tmp")
        ' Command 311 uses px as a state value rather than a count; -1 means no selected row with
        ' "P" or "#" at position 21 has been seen yet.
        If mod_columns = 311 Then px = -1
        ' With no rows the row loop and the post-processing for 5000 and 78 are skipped, but the
        ' hold file is still created and copied back.
        If total_trees <> 0 Then
            For poz = 1 To total_trees
                ' Exactly total_trees lines are read. poz is 1-based, so the selection array
                ' text_sel is read at poz - 1. The For limit is evaluated once, so raising
                ' total_trees inside the loop (command 78) does not change how many rows are read.
                p = sr.ReadLine
                If mod_columns = 1000 Then
                    ' Command 1000 normalises coded values: field 2 "MA" becomes "SM", field 7 "R"
                    ' becomes "U", and the three field 20 ranges become "10+", "20+" and "40+".
                    ' Matching ignores case but the replacement is upper case, and px counts each
                    ' field changed, so one row can add up to three.
                    px_abba = Mid(p, 1, line_header_len)
                    ' loadup abba
                    For x = 0 To line_field_len - 1
                        mele_txt = get_main_poz(p, x)
                        If x = 2 Then
                            If mele_txt.ToUpper = "MA" Then
                                mele_txt = "SM"
                                px = px + 1
                            End If
                        End If
                        If x = 7 Then
                            If mele_txt.ToUpper = "R" Then
                                mele_txt = "U"
                                px = px + 1
                            End If
                        End If
                        If x = 20 Then
                            If mele_txt.ToUpper = "10-20" Then
                                mele_txt = "10+"
                                px = px + 1
                            End If
                            If mele_txt.ToUpper = "20-40" Then
                                mele_txt = "20+"
                                px = px + 1
                            End If
                            If mele_txt.ToUpper = ">40" Then
                                mele_txt = "40+"
                                px = px + 1
                            End If
                        End If
                        ' The rebuilt line always holds the unchanged header and then exactly
                        ' line_field_len fields, each followed by "~"; any fields beyond that
                        ' count in the source line are not carried over.
                        px_abba = px_abba & mele_txt & "~"
                    Next
                    p = px_abba
                End If
                ' Commands 109 and 309 set a header flag on selected rows only: "D" at position 20
                ' and "P" at position 21 respectively.
                If mod_columns = 109 Then
                    If text_sel(poz - 1) Then
                        Mid(p, 20, 1) = "D"
                    End If
                End If
                If mod_columns = 309 Then
                    If text_sel(poz - 1) Then
                        Mid(p, 21, 1) = "P"
                    End If
                End If
                ' Commands 280-283 check every name listed on a row against the name base. 281
                ' first clears the mark so only rows with an unknown name end up marked; 280 asks
                ' the user to resolve each unknown name; 283 records which name base entries are
                ' in use; 282 counts unknown names without marking or asking.
                If mod_columns = 280 Or mod_columns = 281 Or mod_columns = 282 Or mod_columns = 283 Then
                    If mod_columns = 281 Then
                        Mid(p, 2, 1) = "#"
                    End If
                    If namebase_count <> 0 Then
                        ' loadup_names fills the form-level gp_text_array and gp_text_array_count
                        ' from fields 27 and 1; the copy into For_text_array is needed because the
                        ' dialog path below reads gp_text_array again after ShowDialog.
                        loadup_names(1, get_main_poz(p, 27), get_main_poz(p, 1))
                        name_total = gp_text_array_count
                        'store the unique names encountered
                        If name_total <> 0 Then
                            ReDim For_text_array(name_total)
                            For x = 0 To name_total - 1
                                For_text_array(x) = gp_text_array(x)
                            Next
                        End If
                        'loop through the text array for common or latin names
                        'we need to check each one
                        If name_total <> 0 Then
                            For x = 0 To name_total - 1
                                z = 0
                                'search through the known names
                                For y = 0 To namebase_count - 1
                                    ' A name is known when it equals the name base entry's two
                                    ' parts joined by make_name with the "~#~" separator; the
                                    ' search stops at the first match.
                                    If For_text_array(x) = make_name(namebase(0, y), namebase(1, y), "~#~") Then
                                        z = 1
                                        ' For 283 the matching name base slot is flagged so the
                                        ' report after the loop lists it.
                                        If mod_columns = 283 Then
                                            ntag_array(y) = 1
                                            Exit For
                                        End If
                                        Exit For
                                    End If
                                Next
                                'flag a missing name from the known list
                                If z = 0 Then
                                    ' px counts unknown names, not rows, so a row with two unknown
                                    ' names adds two.
                                    px = px + 1
                                    If mod_columns = 281 Then
                                        Mid(p, 2, 1) = "M"
                                    End If
                                    If mod_columns = 280 Then
                                        ' The dialog is prefilled with the common and Latin parts
                                        ' of the unknown name; after it closes,
                                        ' gp_text_array_count carries the outcome, -1 stopping the
                                        ' whole command and any other value giving the number of
                                        ' names returned in gp_text_array.
                                        aframe.tname_common.Text = get_common(For_text_array(x))
                                        aframe.tname_latin.Text = get_latin(For_text_array(x))
                                        aframe.tname_abba.Text = ""
                                        aframe.tname_lab.Text = For_text_array(x)
                                        Call aframe.ShowDialog()
                                        ' Stopping here closes both streams and reloads the names,
                                        ' but the half-written hold file is not copied back, so
                                        ' the working file keeps every row unchanged, including
                                        ' rows already resolved in this run.
                                        If gp_text_array_count = -1 Then
                                            sr.Close()
                                            sw.Close()
                                            My.Forms.main_prefs.load_names(0)
                                            Return -1
                                        End If
                                        If gp_text_array_count >= 0 Then
                                            For i As Integer = 0 To gp_text_array_count - 1
                                                add_array_name(gp_text_array(i))
                                            Next
                                            ' The unknown name is replaced on this row by the
                                            ' choice left in the dialog's cname_cb box, which then
                                            ' feeds the rebuilt fields below.
                                            For_text_array(x) = aframe.cname_cb.Text
                                        End If
                                    End If
                                End If
                            Next
                            'allocate the common, latin name strings
                            If name_total = 1 Then
                                ' A single name is stored as its own Latin and common parts;
                                ' several names are joined with commas in the same order, e.g. two
                                ' names give field 27 "latinA,latinB" and field 1
                                ' "commonA,commonB".
                                pq = get_latin(For_text_array(0))
                                qr = get_common(For_text_array(0))
                            Else
                                pq = ""
                                qr = ""
                                For x = 0 To name_total - 1
                                    ' In a single-line If the colon-separated statement also
                                    ' belongs to the Then part, so both lists get a comma before
                                    ' every name but the first.
                                    If x <> 0 Then pq = pq & "," : qr = qr & ","
                                    pq = pq & get_latin(For_text_array(x))
                                    qr = qr & get_common(For_text_array(x))
                                Next
                            End If
                            'substitute the latin, abba names
                            px_abba = Mid(p, 1, line_header_len)
                            ' This rewrite runs for all four name commands whenever the row has
                            ' names, putting the joined common names into field 1 and the Latin
                            ' names into field 27, and it raises the form-level changes flag.
                            For x = 0 To line_field_len - 1
                                mele_txt = get_main_poz(p, x)
                                If x = 1 Then mele_txt = qr
                                If x = 27 Then mele_txt = pq
                                px_abba = px_abba & mele_txt & "~"
                            Next
                            p = px_abba
                            changes = True
                        End If
                    End If
                End If
                ' Command 311 reduces the selected rows to a summary in px: 1 while every selected
                ' row seen has "P" at position 21, 2 while every one has "#", and 0 once both
                ' kinds have appeared; 0 never changes back. Example: selected rows P, P, # give
                ' 1, 1, then 0. Selected rows with any other value leave the state as it is.
                If mod_columns = 311 Then
                    If text_sel(poz - 1) Then
                        'flip flop only used for statistics counter
                        If px = 2 Then
                            If Mid(p, 21, 1) = "P" Then px = 0
                        End If
                        If px = 1 Then
                            If Mid(p, 21, 1) = "#" Then px = 0
                        End If
                        If px < 0 Then
                            If Mid(p, 21, 1) = "P" Then px = 1
                            If Mid(p, 21, 1) = "#" Then px = 2
                        End If
                    End If
                End If
                ' Commands 310, 110, 111 and 112 each set one header flag on selected rows only:
                ' 310 clears position 21 to "#", 110 marks, 111 clears position 20 and 112
                ' unmarks.
                If mod_columns = 310 Then
                    If text_sel(poz - 1) Then
                        Mid(p, 21, 1) = "#"
                    End If
                End If
                If mod_columns = 110 Then
                    If text_sel(poz - 1) Then
                        Mid(p, 2, 1) = "M"
                    End If
                End If
                ' Counts rows that are already marked; nothing is changed.
                If mod_columns = 55 Then
                    If Mid(p, 2, 1) = "M" Then
                        px = px + 1
                    End If
                End If
                If mod_columns = 111 Then
                    If text_sel(poz - 1) Then
                        Mid(p, 20, 1) = "#"
                    End If
                End If
                If mod_columns = 112 Then
                    If text_sel(poz - 1) Then
                        Mid(p, 2, 1) = "#"
                    End If
                End If
                ' Command 79 copies the selected rows plus the current row into copy_buff in file
                ' order; a row that is both selected and current is stored once. The buffer grows
                ' by 20 slots whenever the count reaches its upper bound, so from the initial six
                ' slots the sixth stored row triggers growth to 26.
                If mod_columns = 79 Then
                    If text_sel(poz - 1) Or poz = current_tree Then
                        If copy_buff.GetUpperBound(0) = copy_buff_count Then ReDim Preserve copy_buff(copy_buff_count + 20)
                        copy_buff(copy_buff_count) = p
                        copy_buff_count = copy_buff_count + 1
                    End If
                End If
                ' Command 78 pastes moda_data buffered rows in front of row mod_data, because they
                ' are written before the current row's own WriteLine at the end of the loop.
                ' Example: mod_data 3 with two buffered rows puts them at positions 3 and 4, and
                ' the old row 3 becomes row 5.
                If mod_columns = 78 Then
                    If poz = mod_data Then
                        For x = 0 To moda_data - 1
                            sw.WriteLine(copy_buff(x))
                        Next
                        ' Raising total_trees here also makes the append test after the loop
                        ' (mod_data > total_trees) false, so the buffer is not written twice.
                        total_trees = total_trees + moda_data
                    End If
                End If
                ' Command 77 copies the moda_data rows starting at row mod_data into copy_buff
                ' from slot 0; rows past the end of the file are not copied, leaving
                ' copy_buff_count below moda_data.
                If mod_columns = 77 Then
                    If poz >= mod_data And poz < mod_data + moda_data Then
                        copy_buff(poz - mod_data) = p
                        copy_buff_count = copy_buff_count + 1
                    End If
                End If
                ' Command 260 lists the rows with "P" at position 21 that are not "D" at position
                ' 20: true_plot_array(0..px-1) gets their row numbers in file order and each row
                ' is passed to twanki. Command 888 later pairs this list with acta_xy.
                If mod_columns = 260 Then
                    If Mid(p, 21, 1) = "P" And Not Mid(p, 20, 1) = "D" Then
                        true_plot_array(px) = poz
                        twanki(p, poz)
                        px = px + 1
                    End If
                End If
                ' Command 137 gathers field 0 of every marked row, one per line, into
                ' copy_buff_txt for the clipboard after the loop; 138 reports the same rows
                ' through send_a_tmess, with a heading before the first and a closing message
                ' after the loop.
                If mod_columns = 137 Then
                    If Mid(p, 2, 1) = "M" Then
                        mele_txt = get_main_poz(p, 0)
                        copy_buff_txt = copy_buff_txt & mele_txt & nl
                    End If
                End If
                If mod_columns = 138 Then
                    If Mid(p, 2, 1) = "M" Then
                        mele_txt = get_main_poz(p, 0)
                        If px = 0 Then send_xmess("Marked Row Listing.", 1)
                        send_a_tmess(poz, p, "", 0)
                        px = px + 1
                    End If
                End If
                ' Command 5000 tallies three things per row for the summary built after the loop:
                ' tree names from field 27, the type character at position 3, and field 7 values
                ' of "T" and "G" rows.
                If mod_columns = 5000 Then
                    loadup_names(2, get_main_poz(p, 27), "")
                    If gp_text_array_count <> 0 Then
                        For y = 0 To gp_text_array_count - 1
                            ' tp is form-level; here it only holds the current name while tallying
                            ' and is overwritten by the report at the end.
                            tp = gp_text_array(y)
                            z = 0
                            ' Names are tallied by an exact, case-sensitive linear search; a new
                            ' name is appended with count 1.
                            If imtot_ar <> 0 Then
                                For x = 0 To imtot_ar - 1
                                    If tp = timect1(x) Then
                                        timec1(x) = timec1(x) + 1
                                        z = 1
                                        Exit For
                                    End If
                                Next
                            End If
                            If z = 0 Then
                                ' Both arrays are extended to imtot_ar + 5 before a new name is
                                ' stored, so slot imtot_ar always exists.
                                If timect1.GetUpperBound(0) >= imtot_ar Then
                                    ReDim Preserve timect1(imtot_ar + 5)
                                    ReDim Preserve timec1(imtot_ar + 5)
                                End If
                                timect1(imtot_ar) = tp
                                timec1(imtot_ar) = 1
                                imtot_ar = imtot_ar + 1
                            End If
                        Next
                    End If
                    ' The type character is compared with the codes in row 1 of typ_text_list; a
                    ' row matching none of the nine adds to no type total.
                    For x = 0 To 8
                        If Mid(p, 3, 1) = typ_text_list(1, x) Then
                            tmes1(x) = tmes1(x) + 1
                            Exit For
                        End If
                    Next
                    ' Field 7 values are tallied ignoring case: comparisons upper-case both sides,
                    ' new values are stored upper-case, and the very first value is stored as
                    ' read. Empty values are skipped. The arrays grow by nine slots once the used
                    ' count reaches the upper bound.
                    If Mid(p, 3, 1) = "T" Then
                        mele_txt = get_main_poz(p, 7)   'status code
                        If Len(mele_txt) > 0 Then
                            If im1tot2b <> 0 Then
                                px_abba = ""
                                For x = 0 To im1tot2b - 1
                                    If mele_txt.ToUpper = timec1b(x).ToUpper Then
                                        tmes1b(x) = tmes1b(x) + 1
                                        px_abba = "2km"
                                        Exit For
                                    End If
                                Next
                                If px_abba = "" Then
                                    If timec1b.GetUpperBound(0) <= im1tot2b Then
                                        ReDim Preserve tmes1b(im1tot2b + 9)
                                        ReDim Preserve timec1b(im1tot2b + 9)
                                    End If
                                    tmes1b(im1tot2b) = 1
                                    timec1b(im1tot2b) = mele_txt.ToUpper
                                    im1tot2b = im1tot2b + 1
                                End If
                            Else
                                im1tot2b = 1
                                tmes1b(0) = 1
                                timec1b(0) = mele_txt
                            End If
                        End If

                    End If
                    ' The same tally is kept for "G" rows in timecatz and timei.
                    If Mid(p, 3, 1) = "G" Then
                        mele_txt = get_main_poz(p, 7)   'status code
                        If Len(mele_txt) > 0 Then
                            If im1tot3 <> 0 Then
                                px_abba = ""
                                For x = 0 To im1tot3 - 1
                                    If mele_txt.ToUpper = timecatz(x).ToUpper Then
                                        timei(x) = timei(x) + 1
                                        px_abba = "2km"
                                        Exit For
                                    End If
                                Next
                                If px_abba = "" Then
                                    If timecatz.GetUpperBound(0) <= im1tot3 Then
                                        ReDim Preserve timei(im1tot3 + 9)
                                        ReDim Preserve timecatz(im1tot3 + 9)
                                    End If
                                    timei(im1tot3) = 1
                                    timecatz(im1tot3) = mele_txt.ToUpper
                                    im1tot3 = im1tot3 + 1
                                End If
                            Else
                                im1tot3 = 1
                                timei(0) = 1
                                timecatz(0) = mele_txt
                            End If
                        End If

                    End If
                End If
                ' Command 250 swaps fields mod_data and moda_data on every row; both values are
                ' read before the rebuild so neither overwrites the other. Equal indexes leave the
                ' row unchanged.
                If mod_columns = 250 Then
                    px_abba = Mid(p, 1, line_header_len)
                    ' loadup abba
                    pq = get_main_poz(p, mod_data)
                    qr = get_main_poz(p, moda_data)
                    For x = 0 To line_field_len - 1
                        mele_txt = get_main_poz(p, x)
                        'if this is the field to change
                        If x = mod_data Then mele_txt = qr
                        If x = moda_data Then mele_txt = pq
                        px_abba = px_abba & mele_txt & "~"
                    Next
                    p = px_abba
                End If
                If mod_columns = 40 Then
                    'if we are just moving trough the dataset
                    'search for the tree table tag
                    If px = 0 Then
                        ' Command 40 finds the first row whose type character equals
                        ' Chr(moda_data) and whose field 0 equals moda_str, ignoring case and
                        ' outer spaces; px becomes that row number and, being non-zero, stops
                        ' further matching. 0 means not found, and rows are copied unchanged.
                        If Mid(p, 3, 1) = Chr(moda_data) Then
                            mele_txt = get_main_poz(p, 0)
                            If Trim(mele_txt.ToUpper) = Trim(moda_str.ToUpper) Then
                                px = poz
                            End If
                        End If
                    End If
                End If
                ' Command 1970 sets every row's type to "T"; 621 marks every row whose type is
                ' neither "T" nor "G" and unmarks the rest.
                If mod_columns = 1970 Then
                    Mid(p, 3, 1) = "T"
                End If
                If mod_columns = 621 Then
                    Mid(p, 2, 1) = "#"
                    If Not Mid(p, 3, 1) = "T" And Not Mid(p, 3, 1) = "G" Then
                        Mid(p, 2, 1) = "M"
                    End If
                End If
                'mark tagged
                If mod_columns = 1015 Then
                    ' Commands 1015 and 1014 only test: px becomes 1 if any row has an empty field
                    ' 4 or, for 1014, a "#" type.
                    If get_main_poz(p, 4) = "" Then px = 1
                End If
                ' Command 17 puts "1" into every empty field 4, leaving non-empty values as they
                ' were.
                If mod_columns = 17 Then
                    px_abba = Mid(p, 1, line_header_len)
                    ' loadup abba
                    For x = 0 To line_field_len - 1
                        mele_txt = get_main_poz(p, x)
                        If x = 4 Then
                            If mele_txt = "" Then mele_txt = "1"
                        End If
                        px_abba = px_abba & mele_txt & "~"
                    Next
                    p = px_abba
                End If
                If mod_columns = 1014 Then
                    If Mid(p, 3, 1) = "#" Then px = 1
                End If
                ' Command 16 converts only "#" types to "T", whereas 14 converts every type.
                If mod_columns = 16 Then
                    If Mid(p, 3, 1) = "#" Then Mid(p, 3, 1) = "T"
                End If
                If mod_columns = 14 Then
                    'changetotree
                    Mid(p, 3, 1) = "T"
                End If
                ' Commands 13 and 12 act only on marked rows, writing "#" or "D" at position 20.
                If mod_columns = 13 Then
                    'marktodead
                    If Mid(p, 2, 1) = "M" Then Mid(p, 20, 1) = "#"
                End If
                If mod_columns = 12 Then
                    'marktodig
                    If Mid(p, 2, 1) = "M" Then Mid(p, 20, 1) = "D"
                End If
                ' Commands 129 and 1129 replace the mark on every row: 129 marks exactly the rows
                ' with "D" at position 20, 1129 exactly those without.
                If mod_columns = 129 Then
                    'tagtosurvey
                    Mid(p, 2, 1) = "#"
                    If Mid(p, 20, 1) = "D" Then Mid(p, 2, 1) = "M"
                End If
                If mod_columns = 1129 Then
                    'marktosurvey
                    Mid(p, 2, 1) = "#"
                    If Not Mid(p, 20, 1) = "D" Then Mid(p, 2, 1) = "M"
                End If
                ' Command 131 unmarks every row, then marks those whose field 22 yields more than
                ' one x value through unloadx; 130 does the same for rows where field 22 or field
                ' 23 is empty.
                If mod_columns = 131 Then
                    'markbladeending
                    Mid(p, 2, 1) = "#"
                    unloadx(get_main_poz(p, 22))
                    If unload_total_x > 1 Then
                        Mid(p, 2, 1) = "M"
                    End If
                End If

                If mod_columns = 130 Then
                    'markbladenonending
                    Mid(p, 2, 1) = "#"
                    mele_txt = get_main_poz(p, 22)
                    If mele_txt = "" Then
                        Mid(p, 2, 1) = "M"
                    End If
                    mele_txt = get_main_poz(p, 23)
                    If mele_txt = "" Then
                        Mid(p, 2, 1) = "M"
                    End If
                End If
                '===================================================
                'if the command is 1250 = M pref only that meets meana and meanb is NOT met
                'if the command is 1251 = M pref only that meets meana and meanb and meana2 is met
                'NOTE offset is x,y from target tree
                If mod_columns = 1250 Or mod_columns = 1251 Then
                    ' Commands 1250 and 1251 read eight spread values from fields 8-15 or 29-36.
                    ' Empty fields are stored as -1 and ignored, so a value that really is -1 is
                    ' ignored too. The largest value is moved to slot 9 and its slot cleared, and
                    ' a second scan then finds the runner-up.
                    x = 8
                    If mod_columns = 1251 Then x = 29
                    'empty array position 0-7
                    For y = 0 To 7
                        meana1(y) = -1
                    Next
                    'record canopy spread into position 0-7
                    For y = 0 To 7
                        mele_txt = get_main_poz(p, x + y)
                        If Not mele_txt = "" Then
                            meana1(y) = Val(mele_txt)
                        End If
                    Next
                    meana1(8) = -1
                    'declare the biggest
                    For y = 0 To 7
                        ' Ties keep the earliest index, because only a strictly larger value
                        ' replaces the current choice.
                        If Not meana1(y) = -1 Then
                            If meana1(8) = -1 Then
                                meana1(8) = y
                            Else
                                If meana1(y) > meana1(meana1(8)) Then
                                    meana1(8) = y
                                End If
                            End If
                        End If
                    Next
                    'declare the second biggest
                    If Not meana1(8) = -1 Then
                        ' If the row has no values this is skipped and slot 9 may still hold an
                        ' earlier row's value, but the second scan then also finds nothing and the
                        ' test below is not reached.
                        meana1(9) = meana1(meana1(8))
                        meana1(meana1(8)) = -1
                    End If
                    meana1(8) = -1
                    'declare the biggest
                    For y = 0 To 7
                        If Not meana1(y) = -1 Then
                            If meana1(8) = -1 Then
                                meana1(8) = y
                            Else
                                If meana1(y) > meana1(meana1(8)) Then
                                    meana1(8) = y
                                End If
                            End If
                        End If
                    Next
                    ' The row is marked when the largest spread exceeds the second by at least
                    ' mod_data. Example: spreads 6 and 3 with mod_data 2 give 3 + 2 <= 6, so the
                    ' row is marked with "Offset= 3m"; with mod_data 4 it is not. Rows with fewer
                    ' than two values are never marked.
                    If meana1(8) <> -1 Then
                        If Not meana1(9) = -1 Then
                            'only proceed if we have the largest and second largest canopy spread recorded
                            If meana1(meana1(8)) + mod_data <= meana1(9) Then
                                ' nuk is called only at the first hit (px = 1), so its heading
                                ' appears once per run ahead of the per-row messages; the other
                                ' marking commands use the same pattern.
                                px = px + 1
                                If px = 1 Then nuk(aja, moda_str)
                                send_a_tmess(poz, p, " Offset= " & meana1(9) - meana1(meana1(8)) & "m", 0)
                                Mid(p, 2, 1) = "M"
                            End If
                        End If
                    End If
                    'invoke this predication, marks UP ON TOP of the true point plotted ON a plan
                End If
                ' Command 888 writes new coordinates into the rows listed in true_plot_array by
                ' command 260: list entry x (1-based) puts acta_xy(0, x) into field 22 and
                ' acta_xy(1, x) into field 23. px is the field index in this branch, so after any
                ' match it holds line_field_len.
                If mod_columns = 888 Then
                    For x = 1 To true_plot_total
                        If true_plot_array(x - 1) = poz Then
                            px_abba = Mid(p, 1, line_header_len)
                            For px = 0 To line_field_len - 1
                                mele_txt = get_main_poz(p, px)
                                If px = 22 Then mele_txt = acta_xy(0, x)
                                If px = 23 Then mele_txt = acta_xy(1, x)
                                px_abba = px_abba & mele_txt & "~"
                            Next
                            p = px_abba
                            Exit For
                        End If
                    Next
                End If

                ' Command 777 records the first x/y pair of each row in rountar_array: slot 2
                ' becomes 2 when the row is not "D" at position 20 and has both x and y values,
                ' otherwise 0, and then slots 0 and 1 keep whatever they held.
                If mod_columns = 777 Then
                    unloadx(get_main_poz(p, 22))
                    unloady(get_main_poz(p, 23))
                    rountar_array(2, poz) = 0
                    If Not Mid(p, 20, 1) = "D" Then
                        If unload_total_x > 0 And unload_total_y > 0 Then
                            rountar_array(2, poz) = 2
                            rountar_array(0, poz) = unload_xyz_array(0, 0)
                            rountar_array(1, poz) = unload_xyz_array(1, 0)
                        End If
                    End If
                End If

                ' Command 22 fills missing heights: only rows whose field 24 yields no z values
                ' change. Each x/y point from fields 22/23 takes the z of the nearest DXF point by
                ' get_distance and field 24 is rewritten from loadz; with no DXF points the z
                ' values stay 0 and are still written.
                If mod_columns = 22 Then
                    dist = 0
                    near_dist = 0
                    'xyz height tree name array
                    'first do we have a z value
                    near_idx = -1
                    unloadzz(get_main_poz(p, 24))
                    If unload_total_z = 0 Then
                        unloadx(get_main_poz(p, 22))
                        unloady(get_main_poz(p, 23))
                        If unload_total_x > 0 Then
                            ' unload_total_z takes the number of x values before the z slots are
                            ' filled; y values are indexed by the x count too. mod_data is reused
                            ' as the point index, so its passed value is replaced; command 22 does
                            ' not otherwise use it.
                            unload_total_z = unload_total_x
                            For mod_data = 0 To unload_total_x - 1
                                unload_xyz_array(2, mod_data) = 0
                                near_idx = -1
                                ' Linear nearest-point search: the first DXF point seeds near_dist
                                ' and ties keep the earlier point.
                                For y = 0 To dxf_array_count - 1
                                    dist = get_distance(unload_xyz_array(0, mod_data), unload_xyz_array(1, mod_data), dxf_array_xyz(0, y), dxf_array_xyz(1, y))
                                    If near_idx = -1 Then
                                        near_dist = dist
                                        near_idx = y
                                    Else
                                        If dist < near_dist Then near_dist = dist : near_idx = y
                                    End If
                                Next
                                If near_idx >= 0 Then unload_xyz_array(2, mod_data) = dxf_array_xyz(2, near_idx)

                            Next

                            'load z if required
                            px_abba = Mid(p, 1, line_header_len)
                            ' loadup abba
                            For x = 0 To line_field_len - 1
                                mele_txt = get_main_poz(p, x)
                                'if this is the field to change
                                If x = 24 Then mele_txt = loadz(True)
                                px_abba = px_abba & mele_txt & "~"
                            Next
                            p = px_abba
                        End If
                    End If
                End If  'cmd=22

                ' Commands 492-495 rescale every x and y value of a row: 492 divides by 1000, 493
                ' multiplies by 1000, 494 divides by the value in mval_xy and 495 multiplies by
                ' it. Example: x 512345 under 492 becomes 512.345. Fields 22 and 23 are rewritten
                ' through loadx and loady only when the row has x values.
                If mod_columns = 492 Or mod_columns = 493 Or mod_columns = 494 Or mod_columns = 495 Then
                    xy_val = Val(mval_xy.Text)
                    px_abba = Mid(p, 1, line_header_len)
                    'first do we have a x value
                    unloadx(get_main_poz(p, 22))
                    unloady(get_main_poz(p, 23))
                    'field loop all the fields that we have 0-53
                    For x = 0 To line_field_len - 1
                        mele_txt = get_main_poz(p, x)
                        'if this is the field to load
                        If unload_total_x > 0 Then
                            If x = 22 Then
                                For mod_data = 0 To unload_total_x - 1
                                    ' Both coordinate loops run over the x count, with x values
                                    ' scaled when field 22 is reached and y values when field 23
                                    ' is reached.
                                    If mod_columns = 492 Then unload_xyz_array(0, mod_data) = unload_xyz_array(0, mod_data) / 1000
                                    If mod_columns = 493 Then unload_xyz_array(0, mod_data) = unload_xyz_array(0, mod_data) * 1000
                                    If mod_columns = 494 Then unload_xyz_array(0, mod_data) = unload_xyz_array(0, mod_data) / xy_val
                                    If mod_columns = 495 Then unload_xyz_array(0, mod_data) = unload_xyz_array(0, mod_data) * xy_val
                                Next
                                mele_txt = loadx(True)
                            End If
                            If x = 23 Then
                                For mod_data = 0 To unload_total_x - 1
                                    If mod_columns = 492 Then unload_xyz_array(1, mod_data) = unload_xyz_array(1, mod_data) / 1000
                                    If mod_columns = 493 Then unload_xyz_array(1, mod_data) = unload_xyz_array(1, mod_data) * 1000
                                    If mod_columns = 494 Then unload_xyz_array(1, mod_data) = unload_xyz_array(1, mod_data) / xy_val
                                    If mod_columns = 495 Then unload_xyz_array(1, mod_data) = unload_xyz_array(1, mod_data) * xy_val
                                Next
                                mele_txt = loady(True)
                            End If
                        End If
                        'add the trailing ~
                        px_abba = px_abba & mele_txt & "~"
                    Next
                    p = px_abba
                End If
                'rotate the x/y first point around 0,0 only
                If mod_columns = 496 Then
                    ' Command 496 rotates points by the mval_xy angle around the first point of
                    ' row 1, which itself stays put. The origin variables start at 0, so if row 1
                    ' has no x value the rotation is around 0,0. Every other point keeps its
                    ' distance from the origin and gets a shifted bearing.
                    xy_val = Val(mval_xy.Text)
                    px_abba = Mid(p, 1, line_header_len)
                    'first do we have a x value
                    unloadx(get_main_poz(p, 22))
                    unloady(get_main_poz(p, 23))
                    'we have an x value
                    If unload_total_x > 0 Then
                        'field loop all the fields that we have 0-53
                        For mod_data = 0 To unload_total_x - 1
                            'if this has to be x/y 0,0 for first entry only
                            If poz = 1 And mod_data = 0 Then
                                'get the 0 position
                                origin_x = unload_xyz_array(0, mod_data)
                                origin_y = unload_xyz_array(1, mod_data)
                            Else
                                ' Bearing and distance are rounded to three decimals, and a NaN
                                ' result is treated as 0.
                                bearing = get_bearingz(origin_x, origin_y, unload_xyz_array(0, mod_data), unload_xyz_array(1, mod_data))
                                bearing = Math.Round(bearing, 3)
                                If Double.IsNaN(bearing) Then bearing = 0
                                dist = get_distance_double(origin_x, origin_y, unload_xyz_array(0, mod_data), unload_xyz_array(1, mod_data))
                                dist = Math.Round(dist, 3)
                                If Double.IsNaN(dist) Then dist = 0
                                'subract or add off the rotation
                                bearing = bearing + xy_val
                                ' The wrap adds or subtracts 360 once: 350 + 20 = 370 becomes 10,
                                ' and 10 - 20 = -10 becomes 350.
                                If bearing >= 360 Then bearing = bearing - 360
                                If bearing < 0 Then bearing = bearing + 360
                                'rotate 0 and y around 0,0
                                get_xy(bearing, dist, dist, dist, dist, 0)
                                ' get_xy leaves its result in the form-level pixel_x and pixel_y,
                                ' which are added to the origin as the rotated offset.
                                If Double.IsNaN(pixel_x) Then pixel_x = 0
                                If Double.IsNaN(pixel_y) Then pixel_y = 0
                                'setup new x/y
                                unload_xyz_array(0, mod_data) = origin_x + pixel_x
                                unload_xyz_array(1, mod_data) = origin_y + pixel_y
                            End If
                        Next
                        'field loop all the fields that we have 0-53
                        For x = 0 To line_field_len - 1
                            mele_txt = get_main_poz(p, x)
                            'if this is the field to load
                            If x = 22 Then mele_txt = loadx(True)
                            If x = 23 Then mele_txt = loady(True)
                            'add the trailing ~
                            px_abba = px_abba & mele_txt & "~"
                        Next
                        p = px_abba
                    End If
                End If

                'move/replace tree text and x y with text in text.tmp file
                If mod_columns = 7888 Or mod_columns = 7889 Then
                    ' Commands 7888 and 7889 mark rows by list: field 0 is compared by number with
                    ' every line of arborcad_hold_xy_array.tmp. 7888 marks listed rows and unmarks
                    ' the rest; 7889 does the reverse. The file is reopened and read in full for
                    ' every row.
                    If mod_columns = 7888 Then
                        Mid(p, 2, 1) = "#"
                    End If
                    If mod_columns = 7889 Then
                        Mid(p, 2, 1) = "M"
                    End If
                    mele_txt = get_main_poz(p, 0)
                    ytr = New System.IO.StreamReader(napp_path & "arborcad_hold_xy_array.tmp")
                    While ytr.Peek >= 0
                        If Val(ytr.ReadLine) = Val(mele_txt) Then
                            If mod_columns = 7888 Then
                                Mid(p, 2, 1) = "M"
                            End If
                            If mod_columns = 7889 Then
                                Mid(p, 2, 1) = "#"
                            End If
                        End If
                    End While
                    ytr.Close()
                End If

                '==================================================
                'looks for missing tags, loadup existing tree tags
                If mod_columns = 119 Then
                    ' Command 119 stores the tag number of each "T" row at its row number; other
                    ' rows leave 0 for the gap check after the loop.
                    If Mid(p, 3, 1) = "T" Then
                        mele_txt = get_main_poz(p, 0)
                        ntag_array(poz) = Val(mele_txt)
                        ntag_type_array(poz) = Mid(p, 3, 1)
                    End If
                End If
                'loadup text missing tree tags
                If mod_columns = 120 Then
                    ' Command 120 returns the highest numeric field 0 among rows whose type number
                    ' from get_type_as_num equals mod_data; rows with type -1 are skipped, and px
                    ' stays 0 when no such tag is positive.
                    mele_txt = get_main_poz(p, 0)
                    x = get_type_as_num(Mid(p, 3, 1))
                    If Not x = -1 Then
                        If mod_data = x Then
                            If px < Val(mele_txt) Then px = Val(mele_txt)
                        End If
                    End If
                End If
                'look for duplicate Tree Tags (T)
                If mod_columns = 118 Then
                    ' Command 118 marks a row when an earlier row has the same type character and
                    ' the same numeric tag, so only later copies are marked and the first keeps
                    ' its mark state. Example: "T" tags 5, 7, 5 mark only row 3. Every row is then
                    ' stored at its row number for the rows that follow.
                    mele_txt = get_main_poz(p, 0)
                    If poz > 0 Then
                        y = 0
                        ' Slot 0 is never written by the loop and holds tag 0 with an empty type.
                        For x = 0 To poz - 1
                            If ntag_type_array(x) = Mid(p, 3, 1) Then
                                If ntag_array(x) = Val(mele_txt) Then
                                    px = px + 1
                                    If px = 1 Then nuk(aja, moda_str)
                                    send_a_tmess(poz, p, " ", 0)
                                    Mid(p, 2, 1) = "M"
                                    Exit For
                                End If
                            End If
                        Next
                    End If
                    ntag_array(poz) = Val(mele_txt)
                    ntag_type_array(poz) = Mid(p, 3, 1)
                End If

                'looks for a X/Y difference, copies the existing X/Y from the matching DXF Text
                If mod_columns = 135 Then
                    ' Command 135 copies coordinates from the DXF text list: for a row not "D" at
                    ' position 20, a DXF text whose numeric value equals field 0 supplies fields
                    ' 22 and 23 from its x/y, and a message reports the transfer.
                    If Not Mid(p, 20, 1) = "D" Then

                        mele_txt = get_main_poz(p, 0)

                        For y = 0 To dxf_array_count - 1
                            If Val(dxf_array_txt(y)) = Val(mele_txt) Then
                                'perform the x/y switch here
                                px_abba = Mid(p, 1, line_header_len)
                                For x = 0 To line_field_len - 1
                                    mele_txt = get_main_poz(p, x)
                                    If x = 22 Then mele_txt = dxf_array_xyz(0, y)
                                    If x = 23 Then mele_txt = dxf_array_xyz(1, y)
                                    px_abba = px_abba & mele_txt & "~"
                                Next
                                p = px_abba
                                send_a_tmess(poz, p, "        Match Found and X/Y Transferred.", 0)
                            End If
                        Next
                    End If
                End If

                ' Commands 11 and 10 act only on marked rows, setting position 21 to "#" or "P".
                If mod_columns = 11 Then


                    If Mid(p, 2, 1) = "M" Then Mid(p, 21, 1) = "#"
                End If
                If mod_columns = 10 Then
                    If Mid(p, 2, 1) = "M" Then Mid(p, 21, 1) = "P"
                End If


                ' Commands 4, 37, 5, 6, 7, 8 and 9 apply one flag to every row: 4 unmarks, 5
                ' marks, 37 toggles the mark, 6/7 set position 21 to "P"/"#" and 8/9 set position
                ' 20 to "D"/"#".
                If mod_columns = 4 Then Mid(p, 2, 1) = "#"
                If mod_columns = 37 Then
                    If Mid(p, 2, 1) = "M" Then
                        Mid(p, 2, 1) = "#"
                    Else
                        Mid(p, 2, 1) = "M"
                    End If
                End If

                If mod_columns = 5 Then Mid(p, 2, 1) = "M"
                If mod_columns = 6 Then Mid(p, 21, 1) = "P"
                If mod_columns = 7 Then Mid(p, 21, 1) = "#"
                If mod_columns = 8 Then Mid(p, 20, 1) = "D"
                If mod_columns = 9 Then Mid(p, 20, 1) = "#"

                ' Command 3 marks every row whose first header character is not a space; other
                ' rows keep their current mark.
                If mod_columns = 3 Then
                    If Not Mid(p, 1, 1) = " " Then
                        Mid(p, 2, 1) = "M"
                    End If
                End If

                ' Command 115 marks exactly the rows whose type code matches the entry chosen in
                ' rtrb and unmarks all others.
                If mod_columns = 115 Then
                    Mid(p, 2, 1) = "#"
                    If Mid(p, 3, 1) = typ_text_list(1, rtrb.SelectedIndex) Then
                        Mid(p, 2, 1) = "M"
                    End If
                End If


                ' Command 132 turns the type of every marked row into "G".
                If mod_columns = 132 Then
                    'markgpsok
                    If Mid(p, 2, 1) = "M" Then Mid(p, 3, 1) = "G"
                End If

                If mod_columns = 15 Then
                    Mid(p, 2, 1) = "#"
                    If Not Mid(p, 1, 1) = " " Then
                        ' Position 1 only tells that the row has errors ("E"), so the row is
                        ' checked again and marked when error number mod_data is among its
                        ' errors. A space leaves the row unmarked, and every row is cleared first.
                        hold_file(0) = p
                        ' ana_tree is given the row through hold_file(0), and its error numbers
                        ' are read back from error_stak up to the -1 terminator, at most 100 of
                        ' them.
                        ana_tree(0, 0, 0, 0, 0, False, False)
                        For x = 0 To 99
                            If error_stak(x) = -1 Then Exit For
                            If error_stak(x) = mod_data Then Mid(p, 2, 1) = "M"
                        Next
                    End If
                End If

                'find a tree with a certain attrib 'ffind3',
                'if you are using logic add the 'Y', 'N', 'M' 'U' field designators, ONLY add the designators you want to 'Y' on otherwise leave blanc == no.
                'the LAST line sets the designator, so make sure that the last is the required marker.
                'YES is handled in the not_no/not_maybe sections of the MARKING pref
                If mod_columns = 300 Then
                    ' Command 300 marks rows by the fifteen header flags at positions 5-19 (flag x
                    ' at position x + 5). Unless clear_mark_flg is set the row is unmarked first,
                    ' so the command replaces marks; with it set, marks are only added.
                    If clear_mark_flg = False Then Mid(p, 2, 1) = "#"
                    'should this be executed for desiganted no
                    If keep_dis_fag Then
                        ' With keep_dis_fag set, a "D" row jumps past every test, staying unmarked
                        ' if it was cleared above.
                        If Mid(p, 20, 1) = "D" Then
                            GoTo confirm_trees_mark
                        End If
                    End If
                    'set all to false
                    For x = 0 To 14
                        ' Row 2 of mark_flg_prefs is scratch space recomputed for every row,
                        ' holding whether flag x satisfies its rule on this row.
                        mark_flg_prefs(2, x) = False
                    Next
                    'select the ones that have 1=True and 0=False, if empty take any value
                    For x = 0 To 14
                        ' A rule in row 0 requires the flag to be "S" or "s"; otherwise a rule in
                        ' row 1 requires it not to be; flags with neither rule stay False.
                        ' Example: rule 0 on flag 0 and rule 1 on flag 3, with "S" at position 5
                        ' and "#" at position 8, make both True.
                        If mark_flg_prefs(0, x) Then
                            If Mid(p, x + 5, 1) = "S" Or Mid(p, x + 5, 1) = "s" Then
                                mark_flg_prefs(2, x) = True
                            End If
                        Else
                            'No Check Needed
                            If mark_flg_prefs(1, x) Then
                                'if the default has to be 0/NOT selected
                                'if the user is adding to the selection
                                If Mid(p, x + 5, 1) = "S" Or Mid(p, x + 5, 1) = "s" Then GoTo end_of_flag
                                ' The GoTo jumps over this assignment, so a selected flag fails
                                ' its "not selected" rule.
                                mark_flg_prefs(2, x) = True
                            End If
                        End If
end_of_flag:
                    Next

                    'Make the final selection with logic in place && || FNN
                    If logic_and_flag Then
                        ' With AND logic a row is marked only when at least one flag has a rule
                        ' and every flag with a rule is satisfied; with no rules at all nothing is
                        ' marked.
                        qty_site = False
                        For x = 0 To 14
                            If mark_flg_prefs(0, x) Or mark_flg_prefs(1, x) Then
                                'modes that have to be confirm
                                If mark_flg_prefs(2, x) = True Then
                                    qty_site = True
                                Else
                                    qty_site = False
                                    Exit For
                                End If
                            Else
                                'top line not selected, all other modes empty.
                                If mark_flg_prefs(2, x) = True Then
                                    qty_site = False
                                    Exit For
                                End If
                            End If
                        Next
                        If qty_site Then
                            Mid(p, 2, 1) = "M"
                        End If
                    Else
                        'modes that have to be confirm
                        For x = 0 To 14
                            ' With OR logic one satisfied rule is enough.
                            If mark_flg_prefs(2, x) = True Then
                                Mid(p, 2, 1) = "M"
                                Exit For
                            End If
                        Next
                    End If
                End If
                'should this be executed for desiganted no
confirm_trees_mark:
                ' Commands 61, 1, 1965, 1958 and 1959 act on selected display columns: get_colly
                ' maps a field to a column index (-1 for none), ds_columnz_prefs maps that to a
                ' 1-based display column (0 for none), and bit 0 of sel_column for it says whether
                ' it is selected. 61 blanks those fields.
                If mod_columns = 61 Then
                    px_abba = Mid(p, 1, line_header_len)
                    For x = 0 To line_field_len - 1
                        mele_txt = get_main_poz(p, x)
                        prog_bar = get_colly(x)
                        If Not prog_bar = -1 Then
                            If Not ds_columnz_prefs(prog_bar) = 0 Then
                                ' "And 1" tests only the lowest bit, so other bits stored in
                                ' sel_column do not count.
                                If sel_column(ds_columnz_prefs(prog_bar) - 1) And 1 Then
                                    mele_txt = ""
                                End If
                            End If
                        End If
                        px_abba = px_abba & mele_txt & "~"
                    Next
                    p = px_abba
                End If
                ' Command 1 writes the text of mod_tb into every selected field of every row.
                If mod_columns = 1 Then
                    px_abba = Mid(p, 1, line_header_len)
                    For x = 0 To line_field_len - 1
                        mele_txt = get_main_poz(p, x)
                        prog_bar = get_colly(x)
                        If Not prog_bar = -1 Then
                            If Not ds_columnz_prefs(prog_bar) = 0 Then
                                If sel_column(ds_columnz_prefs(prog_bar) - 1) And 1 Then
                                    mele_txt = mod_tb.Text
                                End If
                            End If
                        End If
                        px_abba = px_abba & mele_txt & "~"
                    Next
                    p = px_abba
                End If

                ' Command 1965 only copies: each selected field's value is added to copy_buff_txt
                ' on its own line, row by row, and the text is handed to tp after the loop.
                If mod_columns = 1965 Then
                    px_abba = Mid(p, 1, line_header_len)
                    For x = 0 To line_field_len - 1
                        mele_txt = get_main_poz(p, x)
                        prog_bar = get_colly(x)
                        'load the text into the box
                        If Not prog_bar = -1 Then
                            If Not ds_columnz_prefs(prog_bar) = 0 Then
                                If sel_column(ds_columnz_prefs(prog_bar) - 1) And 1 Then
                                    copy_buff_txt = copy_buff_txt & mele_txt & nl
                                End If
                            End If
                        End If
                        px_abba = px_abba & mele_txt & "~"
                    Next
                    p = px_abba
                End If


                ' Command 1958 fills selected fields from the paste file, one line per field; once
                ' the file runs out, remaining selected fields are blanked rather than kept.
                If mod_columns = 1958 Then
                    px_abba = Mid(p, 1, line_header_len)
                    For x = 0 To line_field_len - 1
                        mele_txt = get_main_poz(p, x)
                        prog_bar = get_colly(x)
                        'load the text into the box
                        If Not prog_bar = -1 Then
                            If Not ds_columnz_prefs(prog_bar) = 0 Then
                                If sel_column(ds_columnz_prefs(prog_bar) - 1) And 1 Then
                                    mele_txt = ""
                                    If yrt.Peek >= 0 Then
                                        mele_txt = yrt.ReadLine()
                                    End If
                                End If
                            End If
                        End If
                        px_abba = px_abba & mele_txt & "~"
                    Next
                    p = px_abba
                End If


                ' Command 1959 looks each row up in the paste file by number: the first line whose
                ' simple value equals field 0 numerically supplies text slice 1, which goes into
                ' every selected field. Rows without a match are kept, and the file is reopened
                ' for every row.
                If mod_columns = 1959 Then
                    px_abba = Mid(p, 1, line_header_len)
                    rail_flag = False
                    selstring = ""
                    mele_txt = get_main_poz(p, 0)
                    yrt = New System.IO.StreamReader(napp_path & "arborcad_file_paste.tmp")
                    While yrt.Peek >= 0
                        tp = Trim(yrt.ReadLine())
                        qr = get_a_simple_value(tp)
                        If Val(qr) = Val(mele_txt) Then
                            rail_flag = True
                            selstring = get_a_textslice(tp, 1)
                            Exit While
                        End If
                    End While
                    yrt.Close()
                    For x = 0 To line_field_len - 1
                        mele_txt = get_main_poz(p, x)
                        prog_bar = get_colly(x)
                        'load the text into the box
                        If Not prog_bar = -1 Then
                            If Not ds_columnz_prefs(prog_bar) = 0 Then
                                If sel_column(ds_columnz_prefs(prog_bar) - 1) And 1 Then
                                    If rail_flag Then
                                        mele_txt = selstring
                                    End If
                                End If
                            End If
                        End If
                        px_abba = px_abba & mele_txt & "~"
                    Next
                    p = px_abba
                End If

                ' Command 222 returns a sum of character codes over fields 0-11 of the first
                ' demo_tot rows; e.g. a field "AB" adds 65 + 66 = 131. No row is changed.
                If mod_columns = 222 Then
                    If poz <= demo_tot Then
                        For x = 0 To 11
                            mele_txt = get_main_poz(p, x)
                            If Not mele_txt = "" Then
                                For y = 1 To Len(mele_txt)
                                    px = px + Asc(Mid(mele_txt, y, 1))
                                Next
                            End If
                        Next
                    End If
                End If

                ' Commands 550-552 check fields 40-44 against the lists hpref_ddm_1 to
                ' hpref_ddm_5, ignoring case. A non-empty value missing from its list, or any
                ' non-empty value when the list is empty, adds 1 to px and is blanked in the
                ' rebuilt line. Only 551 keeps that line; 550 just counts, and 552 also adds the
                ' value to its list.
                If mod_columns = 550 Or mod_columns = 551 Or mod_columns = 552 Then
                    px_abba = Mid(p, 1, line_header_len)
                    ' Fields 0-39 and 45 onward are copied unchanged; the five checks below append
                    ' fields 40-44 in order between them.
                    For x = 0 To 39
                        mele_txt = get_main_poz(p, x)
                        px_abba = px_abba & mele_txt & "~"
                    Next
                    rail_flag = False
                    'get the d.d for range information
                    mele_txt = get_main_poz(p, 40)
                    If Not mele_txt = "" Then
                        If hpref_ddm1_count <> 0 Then
                            x = 0
                            For y = 0 To hpref_ddm1_count - 1
                                If hpref_ddm_1(y).ToUpper = mele_txt.ToUpper Then x = 1
                            Next
                            If x = 0 Then
                                px = px + 1
                                rail_flag = True
                            End If
                        Else
                            'if the size is zero, increment the counter
                            px = px + 1
                            rail_flag = True
                        End If
                    End If
                    If rail_flag Then
                        If mod_columns = 552 Then
                            ' Example for 552: with the list holding "A", field 40 "b" counts and
                            ' is appended as "b"; a later "B" then matches and is not counted.
                            If hpref_ddm_1.GetUpperBound(0) >= hpref_ddm1_count Then ReDim Preserve hpref_ddm_1(hpref_ddm1_count + 5)
                            hpref_ddm_1(hpref_ddm1_count) = mele_txt
                            hpref_ddm1_count = hpref_ddm1_count + 1
                        End If
                        ' A rejected value is written as an empty field.
                        mele_txt = ""   'set it to zero
                    End If
                    px_abba = px_abba & mele_txt & "~"
                    rail_flag = False
                    'get the d.d for range information
                    mele_txt = get_main_poz(p, 41)
                    If Not mele_txt = "" Then
                        If hpref_ddm2_count <> 0 Then
                            x = 0
                            For y = 0 To hpref_ddm2_count - 1
                                If hpref_ddm_2(y).ToUpper = mele_txt.ToUpper Then x = 1
                            Next
                            If x = 0 Then
                                px = px + 1
                                rail_flag = True
                            End If
                        Else
                            'if the size is zero, increment the counter
                            px = px + 1
                            rail_flag = True
                        End If
                    End If
                    If rail_flag Then
                        If mod_columns = 552 Then
                            If hpref_ddm_2.GetUpperBound(0) >= hpref_ddm2_count Then ReDim Preserve hpref_ddm_2(hpref_ddm2_count + 5)
                            hpref_ddm_2(hpref_ddm2_count) = mele_txt
                            hpref_ddm2_count = hpref_ddm2_count + 1
                        End If
                        mele_txt = ""   'set it to zero
                    End If
                    px_abba = px_abba & mele_txt & "~"
                    rail_flag = False
                    'get the d.d for range information
                    mele_txt = get_main_poz(p, 42)
                    If Not mele_txt = "" Then
                        If hpref_ddm3_count <> 0 Then
                            x = 0
                            For y = 0 To hpref_ddm3_count - 1
                                If hpref_ddm_3(y).ToUpper = mele_txt.ToUpper Then x = 1
                            Next
                            If x = 0 Then
                                px = px + 1
                                rail_flag = True
                            End If
                        Else
                            'if the size is zero, increment the counter
                            px = px + 1
                            rail_flag = True
                        End If
                    End If
                    If rail_flag Then
                        If mod_columns = 552 Then
                            If hpref_ddm_3.GetUpperBound(0) >= hpref_ddm3_count Then ReDim Preserve hpref_ddm_3(hpref_ddm3_count + 5)
                            hpref_ddm_3(hpref_ddm3_count) = mele_txt
                            hpref_ddm3_count = hpref_ddm3_count + 1
                        End If
                        mele_txt = ""   'set it to zero
                    End If
                    px_abba = px_abba & mele_txt & "~"
                    rail_flag = False
                    'get the d.d for range information
                    mele_txt = get_main_poz(p, 43)
                    If Not mele_txt = "" Then
                        If hpref_ddm4_count <> 0 Then
                            x = 0
                            For y = 0 To hpref_ddm4_count - 1
                                If hpref_ddm_4(y).ToUpper = mele_txt.ToUpper Then x = 1
                            Next
                            If x = 0 Then
                                px = px + 1
                                rail_flag = True
                            End If
                        Else
                            'if the size is zero, increment the counter
                            px = px + 1
                            rail_flag = True
                        End If
                    End If
                    If rail_flag Then
                        If mod_columns = 552 Then
                            If hpref_ddm_4.GetUpperBound(0) >= hpref_ddm4_count Then ReDim Preserve hpref_ddm_4(hpref_ddm4_count + 5)
                            hpref_ddm_4(hpref_ddm4_count) = mele_txt
                            hpref_ddm4_count = hpref_ddm4_count + 1
                        End If
                        mele_txt = ""   'set it to zero
                    End If
                    px_abba = px_abba & mele_txt & "~"
                    rail_flag = False
                    'get the d.d for range information
                    mele_txt = get_main_poz(p, 44)
                    If Not mele_txt = "" Then
                        If hpref_ddm5_count <> 0 Then
                            x = 0
                            For y = 0 To hpref_ddm5_count - 1
                                If hpref_ddm_5(y).ToUpper = mele_txt.ToUpper Then x = 1
                            Next
                            If x = 0 Then
                                px = px + 1
                                rail_flag = True
                            End If
                        Else
                            'if the size is zero, increment the counter
                            px = px + 1
                            rail_flag = True
                        End If
                    End If
                    If rail_flag Then
                        If mod_columns = 552 Then
                            If hpref_ddm_5.GetUpperBound(0) >= hpref_ddm5_count Then ReDim Preserve hpref_ddm_5(hpref_ddm5_count + 5)
                            hpref_ddm_5(hpref_ddm5_count) = mele_txt
                            hpref_ddm5_count = hpref_ddm5_count + 1
                        End If
                        mele_txt = ""   'set it to zero
                    End If
                    px_abba = px_abba & mele_txt & "~"
                    For x = 45 To line_field_len - 1
                        mele_txt = get_main_poz(p, x)
                        px_abba = px_abba & mele_txt & "~"
                    Next
                    If mod_columns = 551 Then p = px_abba
                End If
                '================================================================
                If mod_columns >= 50 And mod_columns < 61 Then
                    ' Commands 50-60 share a find/replace on the field chosen in ft_lb (mapped by
                    ' div_convert), matching the fbox text ignoring case. imtot becomes 1 after
                    ' the first hit of 50, 51 or 56, which switches the block off for all later
                    ' rows. Other codes in the range leave var False and do nothing here.
                    If imtot = 0 Then
                        var = False
                        'logic used on all commands
                        If mod_columns = 52 Or mod_columns = 57 Then var = True
                        ' 52, 53 and 57 process every row.
                        If mod_columns = 53 Then var = True
                        'only change the mark trees forward from the current position, because we want to do them all
                        If mod_columns = 51 Or mod_columns = 56 Then
                            ' 51 and 56 work only on the current row.
                            If current_tree = poz Then var = True
                        End If
                        If mod_columns = 50 Then
                            ' 50 searches forward from the row after current_tree, and its first
                            ' hit returns px = 1.
                            If poz > current_tree Then var = True
                        End If
                        If var = True Then
                            px_abba = Mid(p, 1, line_header_len)
                            If mod_columns = 53 Then
                                ' Command 53 clears the mark in the header copy first, so rows
                                ' whose field lacks the text end unmarked and matching rows get
                                ' "M".
                                Mid(px_abba, 2, 1) = "#"
                            End If
                            ' loadup abba
                            For x = 0 To line_field_len - 1
                                mele_txt = get_main_poz(p, x)
                                If div_convert(ft_lb.SelectedIndex) = x Then
                                    'if the word has the name in it
                                    If mele_txt.ToUpper.Contains(fbox.Text.ToUpper) = True Then
                                        'increment the altered counter only once
                                        If mod_columns = 50 Then
                                            px = px + 1
                                            imtot = 1
                                        End If
                                        'rename the field, ign case
                                        If mod_columns = 51 Or mod_columns = 56 Then
                                            ' Scans for the first position where the search text
                                            ' occurs, ignoring case; mod_data is reused as that
                                            ' position, its passed value being unused by these
                                            ' commands.
                                            For mod_data = 1 To Len(mele_txt)
                                                If Mid(mele_txt, mod_data, Len(fbox.Text)).ToUpper = fbox.Text.ToUpper Then
                                                    'replace the text
                                                    If mod_columns = 51 Then
                                                        ' Replaces only the first occurrence. Example: "Oak
                                                        ' tree" with search "TREE" and replacement "x"
                                                        ' matches at 5, giving Left 4 = "Oak " + "x" + Right
                                                        ' of 8 - (5 + 4 - 1) = 0 characters, so "Oak x".
                                                        ' Command 56 instead replaces the whole field.
                                                        mele_txt = Strings.Left(mele_txt, mod_data - 1) & rbox.Text & Strings.Right(mele_txt, Len(mele_txt) - (mod_data + Len(fbox.Text) - 1))
                                                    End If
                                                    If mod_columns = 56 Then
                                                        mele_txt = rbox.Text
                                                    End If
                                                    Exit For
                                                End If
                                            Next
                                            ' This runs only inside the Contains test, so px
                                            ' becomes 1 only when the current row held the text.
                                            imtot = 1
                                            px = px + 1
                                        End If
                                        'add the marked char
                                        If mod_columns = 53 Then
                                            Mid(px_abba, 2, 1) = "M"
                                            px = px + 1
                                        End If
                                        'if the word has the name in it
                                        If mod_columns = 52 Or mod_columns = 57 Then
                                            ' 52 and 57 count each changed row in px.
                                            For mod_data = 1 To Len(mele_txt)
                                                If Mid(mele_txt, mod_data, Len(fbox.Text)).ToUpper = fbox.Text.ToUpper Then
                                                    'replace the text
                                                    If mod_columns = 52 Then
                                                        mele_txt = Strings.Left(mele_txt, mod_data - 1) & rbox.Text & Strings.Right(mele_txt, Len(mele_txt) - (mod_data + Len(fbox.Text) - 1))
                                                    End If
                                                    If mod_columns = 57 Then
                                                        mele_txt = rbox.Text
                                                    End If
                                                    Exit For
                                                End If
                                            Next
                                            'increment the altered counter
                                            px = px + 1
                                        End If
                                    End If
                                End If
                                'add the trailing ~
                                px_abba = px_abba & mele_txt & "~"
                            Next
                            ' For 50 this moves current_tree to the found row; for 51 and 56 it
                            ' already is the current row.
                            If imtot = 1 Then
                                current_tree = poz
                            End If
                            p = px_abba
                        End If
                    End If

                End If
                'meana only using x or y dimension
                If mod_columns = 1252 Then
                    '2 is field 30, 8 is the chk button for the statistics row
                    x = calc_meana2(get_main_poz(p, 3), get_main_poz(p, 4), Mid(p, 30, 1))
                    'x contains the meana measurement
                    If x <= mod_data Then
                        ' Commands 1252 and 1262 take the diameter from calc_meana2 (fields 3 and
                        ' 4 and position 30) and the height from field 5: 1252 marks rows with
                        ' diameter up to mod_data and height above moda_data, 1262 rows with
                        ' diameter above mod_data and height below moda_data.
                        px_abba = get_main_poz(p, 5)
                        'test the chk button, the equ box defines a number
                        If Val(px_abba) > moda_data Then
                            Mid(p, 2, 1) = "M"
                            px = px + 1
                            ' Each hit is marked, counted and reported with the values that
                            ' triggered it.
                            If px = 1 Then nuk(aja, moda_str)
                            send_a_tmess(poz, p, " Dia: " & x & "mm    Hgt: " & Val(px_abba) & "m", 0)
                        End If
                    End If
                End If


                'meana only using x or y dimension
                If mod_columns = 1262 Then
                    '2 is field 30, 8 is the chk button for the statistics row
                    x = calc_meana2(get_main_poz(p, 3), get_main_poz(p, 4), Mid(p, 30, 1))
                    'x contains the meana measurement
                    If x > mod_data Then
                        px_abba = get_main_poz(p, 5)
                        'test the chk button, the equ box defines a number
                        If Val(px_abba) < moda_data Then
                            Mid(p, 2, 1) = "M"
                            px = px + 1
                            If px = 1 Then nuk(aja, moda_str)
                            send_a_tmess(poz, p, " Dia: " & x & "mm    Hgt: " & Val(px_abba) & "m", 0)
                        End If
                    End If
                End If

                'mark if the meana, MEANB diameter, tree canopy condition is MET , fast nothing middle steps
                'x = measurent , field 4 = direction (B=Act A=Est), 8 is the chk button for the statistics row
                If mod_columns = 1253 Then
                    ' Commands 1253 and 1263 use the same diameter split with the largest canopy
                    ' spread from fields 8-15, starting at 0 so empty or negative values never
                    ' count; e.g. spreads 4, 7, 5 give 7. 1253 marks small diameters with canopy
                    ' above moda_data, 1263 large diameters with canopy below it.
                    x = calc_meana2(get_main_poz(p, 3), get_main_poz(p, 4), Mid(p, 30, 1))
                    'x contains the meana measurement
                    If x <= mod_data Then
                        'record the largest canopy spread in array 0
                        meana1(0) = 0
                        For y = 0 To 7
                            mele_txt = get_main_poz(p, 8 + y)
                            If Val(mele_txt) > meana1(0) Then
                                meana1(0) = Val(mele_txt)
                            End If
                        Next
                        'test the chk button, the equ box defines a number
                        If meana1(0) > moda_data Then
                            Mid(p, 2, 1) = "M"
                            px = px + 1
                            If px = 1 Then nuk(aja, moda_str)
                            send_a_tmess(poz, p, " Dia: " & x & "mm    Canopy: " & meana1(0) & "m", 0)
                        End If
                    End If
                End If

                'x = measurent , field 4 = direction (B=Act A=Est), 8 is the chk button for the statistics row
                If mod_columns = 1263 Then
                    x = calc_meana2(get_main_poz(p, 3), get_main_poz(p, 4), Mid(p, 30, 1))
                    'x contains the meana measurement
                    If x > mod_data Then
                        'record the largest canopy spread in array 0
                        meana1(0) = 0
                        For y = 0 To 7
                            mele_txt = get_main_poz(p, 8 + y)
                            If Val(mele_txt) > meana1(0) Then
                                meana1(0) = Val(mele_txt)
                            End If
                        Next
                        'test the chk button, the equ box defines a number
                        If meana1(0) < moda_data Then
                            Mid(p, 2, 1) = "M"
                            px = px + 1
                            If px = 1 Then nuk(aja, moda_str)
                            send_a_tmess(poz, p, " Dia: " & x & "mm    Canopy: " & meana1(0) & "m", 0)
                        End If
                    End If
                End If
                'age qty
                If mod_columns = 1254 Then
                    'meana diameter
                    x = calc_meana2(get_main_poz(p, 3), get_main_poz(p, 4), Mid(p, 30, 1))
                    ' Commands 1254 and 1264 need a non-empty field 2 and test its first letter in
                    ' either case: 1254 marks diameters up to mod_data whose field 2 does not
                    ' start with "Y", 1264 diameters above mod_data whose field 2 does.
                    px_abba = get_main_poz(p, 2)
                    If Len(px_abba) > 0 Then
                        If x <= mod_data Then
                            If Not Mid(px_abba.ToUpper, 1, 1) = "Y" Then
                                Mid(p, 2, 1) = "M"
                                px = px + 1
                                If px = 1 Then nuk(aja, moda_str)
                                send_a_tmess(poz, p, " Dia: " & x & "mm    Age: " & px_abba, 0)
                            End If
                        End If
                    End If
                End If
                'age qty
                If mod_columns = 1264 Then
                    'meana diameter
                    x = calc_meana2(get_main_poz(p, 3), get_main_poz(p, 4), Mid(p, 30, 1))
                    px_abba = get_main_poz(p, 2)
                    If Len(px_abba) > 0 Then
                        If x > mod_data Then
                            If Mid(px_abba.ToUpper, 1, 1) = "Y" Then
                                Mid(p, 2, 1) = "M"
                                px = px + 1
                                If px = 1 Then nuk(aja, moda_str)
                                send_a_tmess(poz, p, " Dia: " & x & "mm    Age: " & px_abba, 0)
                            End If
                        End If
                    End If
                End If
                ' Command 1255 marks rows whose field 2 starts with "Y" and whose height in field
                ' 5 exceeds mod_data.
                If mod_columns = 1255 Then
                    mele_txt = get_main_poz(p, 2)
                    px_abba = get_main_poz(p, 5)
                    If Len(mele_txt) > 0 Then
                        If Val(px_abba) > mod_data Then
                            If Mid(mele_txt.ToUpper, 1, 1) = "Y" Then
                                Mid(p, 2, 1) = "M"
                                px = px + 1
                                If px = 1 Then nuk(aja, moda_str)
                                send_a_tmess(poz, p, " Hgt: " & Val(px_abba) & "m    Age: " & mele_txt, 0)
                            End If
                        End If
                    End If
                End If
                'trplot drilling down 1 to 2 kz
                If mod_columns = 1256 Then
                    ' Command 1256 marks rows with height at most mod_data and a largest spread
                    ' above moda_data.
                    px_abba = get_main_poz(p, 5)
                    If Val(px_abba) <= mod_data Then
                        meana1(0) = 0
                        For y = 0 To 7
                            mele_txt = get_main_poz(p, 8 + y)
                            If Val(mele_txt) > meana1(0) Then
                                meana1(0) = Val(mele_txt)
                            End If
                        Next
                        'test the chk button, the equ box defines a number
                        If meana1(0) > moda_data Then
                            Mid(p, 2, 1) = "M"
                            px = px + 1
                            If px = 1 Then nuk(aja, moda_str)
                            send_a_tmess(poz, p, " Hgt: " & Val(px_abba) & "m    Canopy: " & meana1(0) & "m", 0)
                        End If
                    End If
                End If

                'new marking ften16
                If mod_columns = 1257 Then
                    ' Command 1257 compares the category letter in field 7 with the range in field
                    ' 20, which must be longer than two characters, so values such as "<10" and
                    ' "10+" are tested and shorter ones skipped. A, B or C with "<10" is marked, A
                    ' with "10+" is marked, and U or Z with anything but "<10" is marked.
                    mele_txt = get_main_poz(p, 7)
                    px_abba = get_main_poz(p, 20)
                    If Len(px_abba) > 2 Then
                        If Len(mele_txt) > 0 Then
                            ' Mid(..., 1) returns the whole upper-cased string, so these tests
                            ' compare the full field; the three cases exclude each other, so a row
                            ' counts at most once.
                            If Mid(mele_txt.ToUpper, 1, 1) = "A" Or Mid(mele_txt.ToUpper, 1, 1) = "B" Or Mid(mele_txt.ToUpper, 1, 1) = "C" Then
                                If Mid(px_abba.ToUpper, 1) = "<10" Then
                                    Mid(p, 2, 1) = "M"
                                    px = px + 1
                                    If px = 1 Then nuk(aja, moda_str)
                                    send_a_tmess(poz, p, " L/Exp: " & px_abba & "    Category: " & mele_txt, 0)
                                End If
                            End If
                            If Mid(mele_txt.ToUpper, 1, 1) = "A" Then
                                If Mid(px_abba.ToUpper, 1) = "10+" Then
                                    Mid(p, 2, 1) = "M"
                                    px = px + 1
                                    If px = 1 Then nuk(aja, moda_str)
                                    send_a_tmess(poz, p, " L/Exp: " & px_abba & "    Category: " & mele_txt, 0)
                                End If
                            End If
                            If Mid(mele_txt.ToUpper, 1, 1) = "U" Or Mid(mele_txt.ToUpper, 1, 1) = "Z" Then
                                If Not Mid(px_abba.ToUpper, 1) = "<10" Then
                                    Mid(p, 2, 1) = "M"
                                    px = px + 1
                                    If px = 1 Then nuk(aja, moda_str)
                                    send_a_tmess(poz, p, " L/Exp: " & px_abba & "    Category: " & mele_txt, 0)
                                End If
                            End If
                        End If
                    End If
                End If
                'drilling diameter of tree code A,B
                If mod_columns = 1258 Then
                    ' Command 1258 marks category A or B rows with diameter strictly below
                    ' mod_data; 1259 marks any row with diameter strictly below mod_data.
                    mele_txt = get_main_poz(p, 7)
                    x = calc_meana2(get_main_poz(p, 3), get_main_poz(p, 4), Mid(p, 30, 1))
                    If Len(mele_txt) > 0 Then
                        If Mid(mele_txt.ToUpper, 1, 1) = "A" Or Mid(mele_txt.ToUpper, 1, 1) = "B" Then
                            If x < mod_data Then
                                Mid(p, 2, 1) = "M"
                                px = px + 1
                                If px = 1 Then nuk(aja, moda_str)
                                send_a_tmess(poz, p, " Diameter: " & x & "mm    Category: " & mele_txt, 0)
                            End If
                        End If
                    End If
                End If

                'diameter less than...
                If mod_columns = 1259 Then
                    x = calc_meana2(get_main_poz(p, 3), get_main_poz(p, 4), Mid(p, 30, 1))
                    If x < mod_data Then
                        Mid(p, 2, 1) = "M"
                        px = px + 1
                        If px = 1 Then nuk(aja, moda_str)
                        send_a_tmess(poz, p, " Diameter: " & x & "mm", 0)
                    End If
                End If
                'velocity measurement is converted from U to O for Anti field
                If mod_columns = 1999 Then
                    'set the base point trees to mtype O
                    If Mid(p, 30, 1).ToUpper = "U" Then Mid(p, 30, 1) = "O"
                End If
                ' Commands 1998 and 1997 rebuild the diameter list in field 3 and the measurement
                ' type at position 30. A type already M, U, S or O is kept; otherwise one value
                ' gives "S" when field 4 is empty, 1 or starts with "S", else "U" ("S" under
                ' 1997), and several values give "M" with their count written to field 4.
                If mod_columns = 1998 Or mod_columns = 1997 Then
                    Dim tp_q1, tp_q2, tp_q3 As String
                    tp_q1 = ""
                    tp_q2 = ""
                    tp_q3 = ""
                    'reload the diameters
                    tp_q1 = get_main_poz(p, 4)
                    px_abba = Mid(p, 1, line_header_len)
                    ' loadup abba
                    For x = 0 To line_field_len - 1
                        mele_txt = get_main_poz(p, x)
                        ' Field 3 is handled before field 4 in this loop, so a count put into
                        ' tp_q1 while handling field 3 is what field 4 receives.
                        If x = 4 Then
                            mele_txt = tp_q1
                        End If
                        If x = 3 Then
                            If Not mele_txt = "" Then
                                ' The header copy carries the same position 30 as the row.
                                tp_q2 = Mid(px_abba, 30, 1)
                                If tp_q2 = "M" Or tp_q2 = "U" Or tp_q2 = "S" Or tp_q2 = "O" Then

                                Else
                                    tp_q2 = ""
                                End If
                                tp_q3 = ""
                                Call unload_diam(mele_txt)
                                If unload_total_dia Then
                                    For y = 0 To unload_total_dia - 1
                                        ' A nonzero y adds the comma. When the kept type is U, S
                                        ' or O only the first diameter survives; e.g. "300,250"
                                        ' with "S" at position 30 becomes "300".
                                        If y Then tp_q3 = tp_q3 & ","
                                        tp_q3 = tp_q3 & unload_dia_array(y)
                                        'flaged as metres or unknown, one entry = single, mutliple tempory
                                        If Not tp_q2 = "" And Not tp_q2 = "M" Then Exit For
                                    Next
                                    If tp_q2 = "" Then
                                        If unload_total_dia = 1 Then
                                            If tp_q1 = "" Then
                                                tp_q2 = "S"
                                            Else
                                                If Val(tp_q1) = 1 Or Mid(tp_q1, 1, 1).ToUpper = "S" Then
                                                    tp_q2 = "S"
                                                Else
                                                    tp_q2 = "U"
                                                    If mod_columns = 1997 Then tp_q2 = "S"
                                                End If
                                            End If
                                        Else
                                            ' Example: "300,250" with a blank type stays "300,250"
                                            ' and gets type "M" and field 4 "2".
                                            tp_q1 = unload_total_dia
                                            tp_q2 = "M"
                                        End If
                                    End If
                                    mele_txt = tp_q3
                                    ' The type goes into the header copy, so the rebuilt row
                                    ' carries it.
                                    Mid(px_abba, 30, 1) = tp_q2
                                End If
                            End If
                        End If
                        'add the trailing ~
                        px_abba = px_abba & mele_txt & "~"
                    Next
                    p = px_abba
                End If
                ' Commands 35, 36 and 38 convert each diameter in field 3: 35 multiplies by 1000
                ' and rounds to a whole number, 36 multiplies by 10 and rounds, 38 divides by pi
                ' to two decimals. Values rejected by chk_number_string_is_legal pass on
                ' unconverted.
                If mod_columns = 35 Or mod_columns = 36 Or mod_columns = 38 Then
                    px_abba = Mid(p, 1, line_header_len)
                    ' loadup abba
                    'load back the data, only format everything except itself
                    For x = 0 To line_field_len - 1
                        mele_txt = get_main_poz(p, x)
                        If x = 3 Then
                            If Not mele_txt = "" Then
                                Call unload_diam(mele_txt)
                                If unload_total_dia Then
                                    mele_txt = ""
                                    For w As Short = 0 To unload_total_dia - 1
                                        If w Then mele_txt = mele_txt & ","

                                        'returns a string rather than a number
                                        buff = unload_dia_array(w)
                                        If chk_number_string_is_legal(buff, 0) Then
                                            If mod_columns = 35 Then
                                                buff = Math.Round(Val(buff) * 1000)
                                            ElseIf mod_columns = 36 Then
                                                buff = Math.Round(Val(buff) * 10)
                                            ElseIf mod_columns = 38 Then
                                                buff = Math.Round(Val(buff) / Math.PI, 2)
                                            End If
                                        End If
                                        'this value generally is in the 10,000's when converted to mmm
                                        If Val(buff) <= 25000 Then
                                            ' Any result above 25000 abandons the row: field 3 is
                                            ' restored from the original and the remaining values
                                            ' are skipped. Example: 35 turns 0.45 into 450 but 30
                                            ' into 30000, so a field "0.45,30" is left unchanged.
                                            mele_txt = mele_txt & Math.Round(Val(buff), 3).ToString
                                        Else
                                            mele_txt = get_main_poz(p, x)
                                            Exit For
                                        End If
                                    Next
                                End If
                            End If
                        End If
                        'add the trailing ~
                        px_abba = px_abba & mele_txt & "~"
                    Next
                    p = px_abba
                End If
                ' Command 200 renumbers field 0 of eligible rows in file order. pref_renumber_type
                ' 0 allows every type, otherwise only the type code at index pref_renumber_type -
                ' 1; the two flags can also exclude "D" rows and marked rows. Example: start 100,
                ' filter "T", rows T, G, T get 100, unchanged, 101.
                If mod_columns = 200 Then
                    'test if the current setting is valid
                    var = False
                    If pref_renumber_type = 0 Then var = True
                    If Not var Then
                        If typ_text_list(1, pref_renumber_type - 1) = Mid(p, 3, 1) Then var = True
                    End If
                    If pref_renumber_igdis Then
                        'should this be executed for designated no
                        If Mid(p, 20, 1) = "D" Then var = False
                    End If
                    If pref_renumber_igmar Then
                        'should this be executed for designated no
                        If Mid(p, 2, 1) = "M" Then var = False
                    End If
                    px_abba = Mid(p, 1, line_header_len)
                    If var Then
                        ' Str puts a leading space before positive numbers, which Trim removes; z
                        ' = 1 then skips the old field 0 in the copy loop below.
                        px_abba = px_abba & Trim(Str(renumber_value)) & "~"
                        z = 1
                        renumber_value = renumber_value + 1
                    Else
                        z = 0
                    End If
                    ' loadup abba
                    For x = z To line_field_len - 1
                        mele_txt = get_main_poz(p, x)
                        px_abba = px_abba & mele_txt & "~"
                    Next
                    p = px_abba

                End If

                ' Unless the 280 dialog stops the run, every row, changed or not, is written here
                ' once, so a branch's change reaches the output only through p.
                sw.WriteLine(p)
                If git Then progressit(poz)
            Next
            'here post processing
            If mod_columns = 5000 Then
                'tp is aconfusing multipurpose variable
                tp = "Survey Summary." & vbTab & vbTab & nl
                ' Command 5000 builds a tab-separated report in the form-level tp, with sections
                ' for types, "T" categories, "G" categories and tree names, each line holding a
                ' label, a total and a percentage rounded to one decimal.
                tp = tp & "Results are tabbed to enable cut/paste into Word/Excel etc." & vbTab & vbTab & nl
                tp = tp & vbTab & vbTab & nl
                tp = tp & "Type Usage" & vbTab & vbTab & nl
                tp = tp & "Type" & vbTab & "Total" & vbTab & "% of Total" & nl
                '=============================================================
                'build the type summery
                x2 = 0
                ' The form-level x2 totals all counted types; the first two types are listed even
                ' at 0, later types only when used.
                For y = 0 To 8
                    x2 = x2 + tmes1(y)
                Next
                For y = 0 To 8
                    px_abba = ""
                    'preload the no records zone
                    If y < 2 Then px_abba = "3bv"
                    'load anything that is not = 0
                    If y > 1 And Not tmes1(y) = 0 Then px_abba = "3bv"
                    If Not px_abba = "" Then
                        'record contains data
                        x1 = Math.Round((tmes1(y) / x2) * 100, 1)
                        tp = tp & typ_text_list(0, y) & vbTab & tmes1(y) & vbTab & x1 & nl
                    End If
                Next
                '=============================================================
                'record category usage
                If im1tot2b <> 0 Then
                    tp = tp & vbTab & vbTab & nl
                    tp = tp & "Tree Category Usage" & vbTab & vbTab & nl
                    tp = tp & "Category" & vbTab & "Total" & vbTab & "% of Total" & nl
                    ' Selection sort: each pass finds the alphabetically first remaining entry
                    ' ignoring case, prints it and overwrites its name with a marker so later
                    ' passes skip it; the loop ends when no entry is left.
                    While True
                        'sort by name
                        poz = -1
                        mele_txt = ""
                        For x = 0 To im1tot2b - 1
                            If Not timec1b(x) = "##@z" Then
                                If poz = -1 Then
                                    poz = x
                                Else
                                    If String.Compare(timec1b(x), timec1b(poz), True) < 0 Then
                                        poz = x
                                    End If
                                End If
                            End If
                        Next
                        If poz = -1 Then Exit While
                        'number of downleaf types 9/total of 25%
                        x1 = Math.Round(((tmes1b(poz) / tmes1(0)) * 100), 1)
                        ' Category percentages are taken against tmes1(0), the tally of the first
                        ' type, not against the total of categories.
                        tp = tp & timec1b(poz) & vbTab & tmes1b(poz) & vbTab & x1 & nl
                        timec1b(poz) = "##@z"
                    End While
                End If
                If im1tot3 <> 0 Then
                    tp = tp & vbTab & vbTab & nl
                    tp = tp & "Group Category Usage" & vbTab & vbTab & nl
                    tp = tp & "Category" & vbTab & "Total" & vbTab & "% of Total" & nl
                    While True
                        'sort by name
                        poz = -1
                        mele_txt = ""
                        For x = 0 To im1tot3 - 1
                            If Not timecatz(x) = "##@z" Then
                                If poz = -1 Then
                                    poz = x
                                Else
                                    If String.Compare(timecatz(x), timecatz(poz), True) < 0 Then
                                        poz = x
                                    End If
                                End If
                            End If
                        Next
                        If poz = -1 Then Exit While
                        'number of downleaf types 9/total of 25%
                        x1 = Math.Round(((timei(poz) / tmes1(1)) * 100), 1)
                        ' Group percentages use tmes1(1), the tally of the second type.
                        tp = tp & timecatz(poz) & vbTab & timei(poz) & vbTab & x1 & nl
                        timecatz(poz) = "##@z"
                    End While
                End If

                'record tree name usage
                If imtot_ar <> 0 Then
                    ' Trimming to the used length keeps the spare slots out of the sort.
                    ReDim Preserve timec1(imtot_ar - 1)
                    ReDim Preserve timect1(imtot_ar - 1)
                    ' Array.Sort orders the counts ascending and moves each name with its count;
                    ' the report walks backwards so the most used name comes first, e.g. counts 3,
                    ' 9, 1 print as 9, 3, 1.
                    Array.Sort(timec1, timect1)
                    x2 = 0
                    For x = 0 To imtot_ar - 1
                        ' x2 is reused as the total of name uses, so name percentages add up to
                        ' about 100.
                        x2 = x2 + timec1(imtot_ar - 1 - x)
                    Next
                    tp = tp & vbTab & vbTab & nl
                    tp = tp & "Tree name Usage" & vbTab & vbTab & nl
                    tp = tp & "Name" & vbTab & "Total" & vbTab & "% of Total" & nl
                    For x = 0 To imtot_ar - 1
                        x1 = Math.Round(((timec1(imtot_ar - 1 - x) / x2) * 100), 1)
                        tp = tp & timect1(imtot_ar - 1 - x) & vbTab & timec1(imtot_ar - 1 - x) & vbTab & x1 & nl
                    Next
                End If
            End If
            '  added the aditional tree records if the master count is higher than the file records. 
            '  This only applies to the actual record count.
            If mod_columns = 78 Then
                ' When mod_data is past the last row no insertion happened in the loop, so the
                ' buffered rows are appended at the end instead.
                If mod_data > total_trees Then
                    For x = 0 To moda_data - 1
                        sw.WriteLine(copy_buff(x))
                    Next
                    total_trees = total_trees + moda_data
                End If
            End If
        End If
        'copy the string as the first 30 trees to the string
        If mod_columns = 178 Then
            ' Command 178 appends moda_data buffered rows after whatever rows were copied and sets
            ' total_trees to that count; with an empty file the result is just the buffer.
            For x = 0 To moda_data - 1
                sw.WriteLine(copy_buff(x))
            Next
            total_trees = moda_data
        End If
        If mod_columns = 1958 Then
            ' Closes the paste file opened before the loop for 1958.
            yrt.Close()
        End If
        sr.Close()
        sw.Close()
        'indications with string to clipboard
        If mod_columns = 137 Then
            ' The second argument keeps the text on the clipboard after the application exits.
            Clipboard.SetDataObject(copy_buff_txt, True)
        End If
        If mod_columns = 138 Then send_xmess("End of Marked Row Listing.", 1)
        If mod_columns = 119 Then
            ' After sorting, slot 0 and the zeros of non-"T" rows come first, so y starts at 0. A
            ' gap is reported wherever one tag exceeds the previous by more than one, and equal
            ' tags are not gaps. Example: tags 1, 2, 5 report "2 - 5"; tags 3, 4 report "0 - 3".
            Array.Sort(ntag_array)
            y = ntag_array(0)
            ' After the row loop poz is total_trees + 1, so this walks slots 1 to total_trees.
            For x = 1 To poz - 1
                If ntag_array(x) > y + 1 Then
                    px = px + 1
                    If px = 1 Then nuk(aja, moda_str)
                    send_xmess("Tree Tags Missing between " & y & " - " & ntag_array(x), 0)
                End If
                y = ntag_array(x)
            Next
            If px = 0 Then send_xmess("No Missing Tree (T) Tags found.", 0)
        End If
        ' The hold file replaces the working file here, the only place this function updates it.
        copy_file(napp_path & "arborcad_hold_temp.tmp", napp_path & "arborcad_file_temp.tmp")
        If git Then set_progress(False, 0, " ", 0)
        If mod_columns = 1965 Then
            ' Command 1965 hands its collected text to callers through tp.
            tp = copy_buff_txt
        End If
        If mod_columns = 280 Then
            MsgBox("Trees Name Modification complete.", MsgBoxStyle.Information + MsgBoxStyle.OkOnly, "Resolve Names")
            ' Names added during 280 are saved and then reloaded into the preferences form.
            save_name_array(0)
            My.Forms.main_prefs.load_names(0)
        End If
        ' Command 283 lists into tp every name base entry used by a record, tab-separated; each
        ' ticked layout checkbox adds its own line, so ticking several repeats the entry once per
        ' layout.
        If mod_columns = 283 Then
            tp = ""
            For x = 0 To namebase_count - 1
                If Not ntag_array(x) = 0 Then
                    If kf_alc.CheckState = CheckState.Checked Then
                        tp = tp & namebase(2, x) & vbTab & namebase(0, x) & vbTab & namebase(1, x) & nl
                    End If
                    If kf_cl.CheckState = CheckState.Checked Then
                        tp = tp & namebase(1, x) & vbTab & namebase(0, x) & nl
                    End If
                    If kf_lc.CheckState = CheckState.Checked Then
                        tp = tp & namebase(0, x) & vbTab & namebase(1, x) & nl
                    End If
                    If kf_al.CheckState = CheckState.Checked Then
                        tp = tp & namebase(2, x) & vbTab & namebase(0, x) & nl
                    End If

                End If
            Next
        End If
        Return px
    End Function
End Class
