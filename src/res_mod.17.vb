' Checks one stored tree record and writes it back in normalized form. ana_tree reads the record
' at hold_file(cub) and saves the flag letters held at fixed header positions. It pulls each data
' field through get_main_poz, tests it against the column preferences and the pref_* limits, and
' pushes numbered codes onto the shared error_stak through add_to_estak. Some fields are derived
' from others: field 16 from the result of Form1.calc_meana2 or from field 37, fields 17 and 18
' from field 16, and fields 28 to 32 from offset fields 38 and 39. If any code was stacked, the
' record is left alone and 1 is returned; otherwise a fresh header gets the saved flags, the
' tilde-ended fields are appended, and the result replaces hold_file(cub).
Partial Module res_mod

    ''' <summary>
    ''' cant picks how the x and y fields (22 and 23) are handled: 0 validates them, 1 inserts ix
    ''' and iy at ins_poz (-1 appends), 7 rebuilds them through loadx and loady with False, and 10
    ''' blanks them. Any other value keeps the raw text. no_gana turns off the x/y missing-field
    ''' errors and no_hog turns off code 155. Returns 1 when any error was stacked and 0 when the
    ''' record was rewritten. Shared values such as x1, y1, dec, mele_txt and the unload_* arrays
    ''' are overwritten along the way.
    ''' </summary>
    Friend Function ana_tree(ByVal cant As Byte, ByVal cub As Integer, ByVal ix As Double, ByVal iy As Double, ByVal ins_poz As Short, ByVal no_gana As Boolean, ByVal no_hog As Boolean) As Short
        ' error_chk_xy is shared state that is raised here and cleared just before both returns,
        ' so it only gates the x and y missing-field codes (17, 98, 18, 100) of this call.
        If xy_echk = 1 Then
            error_chk_xy = True
        End If
        ' This test comes after the xy_echk test, so no_gana wins: with no_gana set, missing x and
        ' y values are never reported, whatever xy_echk holds.
        If no_gana = True Then error_chk_xy = False 'flag for the stat calculator , we don't want to do xy link checks

        set_echk_lims() 'set low and high error lims

        ' Each slot holds one field followed by its tilde terminator, and the slot index is the
        ' same field number passed to get_main_poz. The rebuilt record joins the slots in index
        ' order, so a slot's position is its field's position in the stored line.
        Dim line(line_field_len) As String 'placeholder for loading fields before line emerges
        Dim line_string_temp As String

        Dim fieldnum, sps_canopyu, method As Byte 'backups
        Dim tAlive As Single
        Dim spaction As String = ""
        Dim stemp As String = ""
        Dim fh As Single
        Dim tfi As Double
        Dim tvegspec, ttreeonly, tspact_col As String

        Dim capped_yes_no, mens_yes_no, status_mosnt_yes_no, dualager_yes_no, shade_yes_no, nshade_yes_no, shadehadt_yes_no As Boolean
        Dim tabs, tholdspact As String
        Dim dia_prfg As Boolean
        Dim canyes_fields_none As Boolean
        Dim nabs As Integer
        Dim sheep As Double
        Dim live_tree_shade As Single = -1
        Dim mixed_du_dia_array() As Boolean

        Dim tsi As Integer
        Dim tshort As Short
        Dim qj As Short
        Dim tcy As Double
        ' Every slot starts as a lone tilde. A field that is skipped below, such as 28 when the
        ' shade block does not run or 16 under some flag mixes, still adds an empty terminated
        ' field, so the later fields keep their positions.
        For tcy = 0 To line_field_len - 1 'column clear out to clean up last, get getpoz to search correctly
            line(tcy) = Chr(126)
        Next tcy

        ' The final return test reads error_stak(0) as the sign that something was stacked. All
        ' 100 slots must therefore be -1 before the first add_to_estak call, or a record from an
        ' earlier call could block a clean one.
        For tcy = 0 To 99
            error_stak(tcy) = -1
        Next tcy 'clear out error stak

        ' Both arrays hold the 15 header tags so they can be stamped onto the new header at the
        ' end: tcanseq for positions 5 to 19 (0 none, 1 "S", 2 "s") and mixed_du_dia_array for
        ' positions 25 to 39.
        Dim tcanseq(15) As Byte
        mixed_du_dia_array = New Boolean(15) {}

        For tcy = 0 To 14 'seed tags
            tcanseq(tcy) = 0
        Next tcy
        For tcy = 0 To 14 'X tags
            mixed_du_dia_array(tcy) = False
        Next tcy
        ' method is a local copy of plot_can_method. The canopy and upper-crown blocks use it to
        ' decide which of fields 8 to 15 and 29 to 36 are required.
        method = plot_can_method 'save this as interest appears to change if wrong entry is detected
        fieldnum = plot_can_entity
        sps_canopyu = plot_can_line
        mens_yes_no = False
        ' The header is replaced by line_header at the end, so each flag letter is captured here
        ' and written back at the same position. Each is written only when it was set, so a
        ' position without its letter keeps whatever the template holds.
        If Mid(hold_file(cub), 2, 1) = "M" Then mens_yes_no = True 'plot mensuration flag
        capped_yes_no = False
        If Mid(hold_file(cub), 20, 1) = "D" Then capped_yes_no = True
        status_mosnt_yes_no = False 'montana colum status code
        If Mid(hold_file(cub), 21, 1) = "P" Then status_mosnt_yes_no = True
        ' The letter at position 23 is kept as is for now. At the rebuild step anything other than
        ' "T" or "B" becomes "T".
        tholdspact = Mid(hold_file(cub), 23, 1) 'save the spaction flag
        shade_yes_no = False 'shade on text flag
        If Mid(hold_file(cub), 41, 1) = "S" Then shade_yes_no = True
        nshade_yes_no = False 'tart shade on text flag
        If Mid(hold_file(cub), 42, 1) = "S" Then nshade_yes_no = True
        ' Position 43 is copied through unchanged, so a blank or any other character there
        ' survives the rebuild.
        tabs = Mid(hold_file(cub), 43, 1) ' get shade flag
        If Mid(hold_file(cub), 4, 1) = "S" Then
            shadehadt_yes_no = True
        Else
            shadehadt_yes_no = False
        End If
        If Mid(hold_file(cub), 40, 1) = "S" Then
            dualager_yes_no = True
        Else
            dualager_yes_no = False
        End If

        ' Both letters are written back verbatim at positions 3 and 30. ttreeonly also seeds
        ' spaction for the diameter check below.
        tvegspec = Mid$(hold_file(cub), 3, 1) 'used for veg specification, I.e. Sp Code, Total veg ,  group or Trees only
        ttreeonly = Mid$(hold_file(cub), 30, 1) 'dummy varaible to check tree only
        ' Example: an "S" at header position 7 sets tcanseq(2) = 1, and a lowercase "s" there sets
        ' it to 2. Any other character leaves 0, and the rebuilt header then keeps the template
        ' character at that spot.
        For tcy = 0 To 14 'SEED TAGS 
            If Mid(hold_file(cub), tcy + 5, 1) = "S" Then tcanseq(tcy) = 1  'S then delly - later check that it follows it in the column else report error
            If Mid(hold_file(cub), tcy + 5, 1) = "s" Then tcanseq(tcy) = 2  's then delly
        Next tcy
        ' Only an uppercase "X" at positions 25 to 39 is recorded; any other letter there is
        ' dropped at the rebuild.
        For tcy = 0 To 14 'X tags 
            If Mid(hold_file(cub), tcy + 25, 1) = "X" Then mixed_du_dia_array(tcy) = True 'X then dead or live 
        Next tcy

        tspact_col = Mid(hold_file(cub), 24, 1)

        ' dia_prfg is reused for every field and means the field is to be parsed. Each field
        ' clears it when its column is switched off by preference or its text is blank, and
        ' missing-field codes are stacked only in those two cases.
        dia_prfg = True
        ' Every checked field below follows the same steps: take the raw text plus a tilde as the
        ' default, look up the field's column with get_colly, treat the field as not entered if
        ' that column's setting has bit value 2 or the text is blank, and only then parse and
        ' range-check it.
        mele_txt = get_main_poz(hold_file(cub), 0) '-------- start processing screen line in

        line_string_temp = mele_txt & Chr(126)
        tshort = get_colly(0)
        ' get_colly gives -1 when the field has no column, and then only the blank test can mark
        ' the field as not entered. The number kept in ds_columnz_prefs is one above the
        ' sel_column index, hence the -1.
        If tshort <> -1 Then 'object in column yes
            ' A column whose setting has bit value 2 is handled as if the field were empty. The
            ' tag column then stacks code 33 only when dnp_pref_text is on and look_for_text(1, 0)
            ' answers True.
            If sel_column((ds_columnz_prefs(tshort) - 1)) And 2 Then
                dia_prfg = False
                If dnp_pref_text = True Then
                    If look_for_text(1, 0) = True Then add_to_estak(33) 'mismatch column warning
                End If
            End If 	'-------- end column preference check
        End If
        ' A blank tag is judged the same way as a hidden one but stacks 35. Unlike most later
        ' fields, the tag's missing-field codes do not depend on canyes_fields_none.
        If Trim(mele_txt) = "" Then
            dia_prfg = False
            If dnp_pref_text = True Then
                If look_for_text(1, 0) = True Then add_to_estak(35) 'mismatch column warning
            End If
        End If
        If dia_prfg = True Then 'we got some tree data
            ' With tag_is_a_numba set, the tag must pass chk_number_string_is_legal in mode 1 and
            ' is stored as its integer part: "12.7" becomes Int(12.7) = 12, stored as "12~". Code
            ' 1 is stacked on bad text, but the converted value is still written.
            If tag_is_a_numba = False Then
                line_string_temp = mele_txt & Chr(126)
            Else
                If chk_number_string_is_legal(mele_txt, 1) = False Then add_to_estak(1)
                tfi = Int(Val(mele_txt))
                line_string_temp = CStr(tfi) & Chr(126)
            End If
        End If 
        ' Whether or not the tag was parsed, slot 0 gets either the raw text or the converted
        ' number, each with its tilde.
        line(0) = line_string_temp
        
        ' canyes_fields_none is False only for veg spec "T" or "G" or when the dual-age flag is
        ' set. While it is True, every missing-field code below is suppressed, but format and
        ' range codes on entered values are still stacked.
        If tvegspec = "T" Or tvegspec = "G" Then 'shade column
            canyes_fields_none = False
        Else
            If dualager_yes_no Then 'check spacial condition that dual age flag is specified
                canyes_fields_none = False
            Else
                canyes_fields_none = True
            End If
        End If

        '--------- tree reg number 
        dia_prfg = True
        ' The registration number is carried as text only; it gets missing-field codes (34, 22)
        ' but no format check.
        mele_txt = get_main_poz(hold_file(cub), 1)
        line_string_temp = mele_txt & Chr(126)
        tshort = get_colly(1)
        If tshort <> -1 Then 'object in column yes
            If sel_column((ds_columnz_prefs(tshort) - 1)) And 2 Then 'column preference check
                dia_prfg = False
                If canyes_fields_none = False Then
                    If dnp_pref_text = True Then
                        If look_for_text(2, 0) = True Then add_to_estak(34) 'mismatch column warning
                    End If
                End If
            End If 	'-------- end column preference check
        End If
        If Trim(mele_txt) = "" Then
            dia_prfg = False
            If canyes_fields_none = False Then
                If dnp_pref_text = True Then
                    If look_for_text(2, 0) = True Then add_to_estak(22) 'mismatch column warning
                End If
            End If
        End If
        ' When the field is hidden or blank, slot 1 keeps the raw text with its tilde, the same
        ' default each later field uses.
        If dia_prfg = True Then line_string_temp = mele_txt & Chr(126)

        line(1) = line_string_temp

        ' tAlive stays -1 unless a numeric height is read. -1 is the "not entered" marker tested
        ' by the cross-checks near the end.
        tAlive = -1
        '--------- height 
        dia_prfg = True
        ' Field 5, when hidden or blank, also stacks 36 or 37 if pref_shad is on, alongside the
        ' look_for_text warnings.
        mele_txt = get_main_poz(hold_file(cub), 5) 
        line_string_temp = mele_txt & Chr(126)
        tshort = get_colly(5)
        If tshort <> -1 Then 'object in column yes
            If sel_column((ds_columnz_prefs(tshort) - 1)) And 2 Then 'column preference check
                dia_prfg = False
                If canyes_fields_none = False Then 'modified here march 31 2013, there are exceptions to the rule when shade 
                    If dnp_pref_text = True Then
                        If look_for_text(5, 0) = True Then add_to_estak(4) 'mismatch column warning
                    End If
                    If pref_shad = True Then add_to_estak(36)
                End If
            End If 	'-------- end column preference check
        End If
        If Trim(mele_txt) = "" Then
            dia_prfg = False
            If canyes_fields_none = False Then
                If dnp_pref_text = True Then
                    If look_for_text(5, 0) = True Then add_to_estak(38) 'mismatch column warning
                End If
                If pref_shad = True Then add_to_estak(37)
            End If
        End If

        ' Example: "045.50" passes, Val gives 45.5, slot 5 becomes "45.5~" and tAlive becomes
        ' 45.5. A value outside pref_hgt_echk_low..high stacks 41 but is still stored. Non-numeric
        ' text stacks 39 and stays raw, and tAlive stays -1.
        If dia_prfg = True Then
            If chk_number_string_is_legal(mele_txt, 0) = False Then
                add_to_estak(39) 'height not numeric
            Else
                sheep = Val(mele_txt)
                If sheep < pref_hgt_echk_low Or sheep > pref_hgt_echk_high Then add_to_estak(41) 'error check on height
                line_string_temp = CStr(sheep) & Chr(126)
                tAlive = CSng(sheep)
            End If
        End If
        line(5) = line_string_temp
        '--------- age 
        dia_prfg = True

        ' nabs and sheep start at 0, so an age that is hidden or blank gives nabs 0. That leads to
        ' 0 in the computed field 16 and to code 156 in the diameter step when spaction is S or M.
        nabs = 0
        sheep = 0
        ' Unlike most fields, the default stored for the age is trimmed. The hidden and blank
        ' cases only stack codes (20, 50) when auto_calc_pdd is on.
        mele_txt = get_main_poz(hold_file(cub), 4)
        line_string_temp = Trim(mele_txt) & Chr(126)
        tshort = get_colly(4)
        If tshort <> -1 Then 'object in column yes
            If sel_column((ds_columnz_prefs(tshort) - 1)) And 2 Then 'column preference check
                dia_prfg = False
                If canyes_fields_none = False Then
                    If auto_calc_pdd = True Then add_to_estak(20)
                End If
            End If 	'-------- end column preference check
        End If
        If Trim(mele_txt) = "" Then
            dia_prfg = False
            If canyes_fields_none = False Then
                If auto_calc_pdd = True Then add_to_estak(50)
            End If
        End If
        ' Non-numeric ages are read as letter codes: the trimmed, uppercased text is looked at in
        ' its first character, then in its second if the first gave nothing. "S" gives 1 and "M"
        ' gives -1. Example: " m" gives -1, and "2S" gives 1 from the second character. Anything
        ' else stacks 51. Slot 4 keeps the original trimmed text, such as "m~", because the
        ' default was set before uppercasing.
        If dia_prfg = True Then 'we've got an age fields, now we load it in with some forethought
            If chk_number_string_is_legal(mele_txt, 0) = False Then
                mele_txt = Trim(mele_txt.ToUpper) 'need to kill any spaces most likely with one digit ages
                If Mid(mele_txt, 1, 1) = "S" Then sheep = 1
                If Mid(mele_txt, 1, 1) = "M" Then sheep = -1
                If Len(mele_txt) > 1 And sheep = 0 Then
                    If Mid(mele_txt, 2, 1) = "S" Then sheep = 1
                    If Mid(mele_txt, 2, 1) = "M" Then sheep = -1
                End If
                If sheep = 0 Then add_to_estak(51) 'tag age not numeric
            Else
                ' Numeric ages are normalized through Val and must fall in 1 to 99. "0" or "120"
                ' stacks 52, but the value is still stored and still flows into nabs.
                sheep = Val(mele_txt)
                line_string_temp = CStr(sheep) & Chr(126)
                If sheep >= 1 And sheep <= 99 Then
                    'age in range
                Else
                    add_to_estak(52) '---error
                End If
            End If
        End If
        ' CInt rounds, so an age of 12.6 gives nabs 13. The letter codes give 1 for "S" and -1 for
        ' "M". nabs chooses the rpa_boxes row for field 16 and feeds the spaction checks below.
        nabs = CInt(sheep)
        line(4) = line_string_temp
        '--------- dia
        dia_prfg = True
        ' Field 3 holds one or more diameters. It is the only field here parsed with the
        ' multi-value checker and split by unload_diam.
        mele_txt = get_main_poz(hold_file(cub), 3)
        line_string_temp = mele_txt & Chr(126)
        tshort = get_colly(3)
        ' stemp starts as the raw diameter text. It is replaced by the tilde-ended string only
        ' once diameters were unloaded, and is then passed to calc_meana2.
        stemp = mele_txt 'save this for the unloaded checks
        ' spaction starts from the letter at header position 30. Only M, U, S and O are kept;
        ' anything else is cleared so that it can be derived from the diameter count further down.
        spaction = ttreeonly 'copy th evar pass, variable useage reuisme
        If (spaction = "M") Or (spaction = "U") Or (spaction = "S") Or (spaction = "O") Then
            'no problem, if it is one of these
        Else
            spaction = "" 'otherwise void out varabile, this is due to error in vval override
        End If
        ' A hidden diameter column can stack several codes at once: 42 for the text check, 44 when
        ' auto_calc_pdd is on, and 45 once for each of pref_diam and pref_fdiam that is on.
        If tshort <> -1 Then 'object in column yes
            If sel_column((ds_columnz_prefs(tshort) - 1)) And 2 Then 'column preference check
                dia_prfg = False
                If canyes_fields_none = False Then
                    If dnp_pref_text = True Then
                        If look_for_text(4, 0) = True Then add_to_estak(42) 'mismatch column warning
                    End If
                    If auto_calc_pdd = True Then add_to_estak(44) 'empty pdd
                    If pref_diam = True Then add_to_estak(45) 'diam low error check on
                    If pref_fdiam = True Then add_to_estak(45) 'diam high error check on
                End If
            End If 	'-------- end column preference check
        End If
        If Trim(mele_txt) = "" Then
            dia_prfg = False
            If canyes_fields_none = False Then
                If dnp_pref_text = True Then
                    If look_for_text(4, 0) = True Then add_to_estak(46) 'mismatch column warning
                End If
                If auto_calc_pdd = True Then add_to_estak(47) 'empty pdd
                If pref_diam = True Then add_to_estak(48) 'diam low error check on
                If pref_fdiam = True Then add_to_estak(48) 'diam high error check on
            End If
        End If

        ' Only an entered, visible diameter reaches the parser. x1 is a shared value that is
        ' overwritten again in the x field step, so its use here ends within this block.
        If dia_prfg = True Then
            ' Each negative result (-1, -2 or -3) stacks code 40 and x1 is set back to 0. Slot 3
            ' then keeps the raw text.
            x1 = chk_mult_negnumber_string_is_lega(mele_txt) '------ make sure integer or decimal only
            If x1 < 0 Then '------ error checking returns
                If x1 = -1 Then add_to_estak(40) 'Alpha in field - error
                If x1 = -2 Then add_to_estak(40) 'number then letters - data error
                If x1 = -3 Then add_to_estak(40) 'Alpha in field - error
                x1 = 0
            Else
                ' unload_diam fills unload_dia_array and unload_total_dia. When no value comes
                ' out, no range test, spaction derivation or age test runs.
                unload_diam(mele_txt) 'load the dia
                If unload_total_dia <> 0 Then
                    'error check here
                    For qj = 0 To unload_total_dia - 1
                        sheep = unload_dia_array(qj)
                        ' Example with limits 10 to 60: a value of 4 is out of range and between 0
                        ' and 10, so it stacks 147; 75 or 0 stacks 49.
                        If sheep < pref_diam_echk_low Or sheep > pref_diam_echk_high Then
                            If sheep > 0 And sheep < 10 Then 'need to throw an error here for sub inch trees
                                add_to_estak(147)
                            Else
                                add_to_estak(49) 'dia error check on
                            End If
                        End If
                        ' For spaction S, U or O only the first diameter is range-checked. Every
                        ' value is checked only when spaction is blank or "M".
                        If spaction <> "" AndAlso spaction <> "M" Then Exit For 'only multiple stems get every dia checked
                    Next qj

                    ' When no valid letter came from the header, one is derived. One diameter with
                    ' nabs 1 gives "S", one diameter with any other nabs gives "U", and two or
                    ' more give "M". The derived letter only goes to calc_meana2; header position
                    ' 30 still gets the original ttreeonly.
                    If spaction = "" Then 'over ride error correct wasn't accepted or canned
                        If unload_total_dia = 1 Then
                            If nabs = 1 Then
                                spaction = "S"
                            Else
                                spaction = "U"
                            End If
                        Else
                            spaction = "M"
                        End If
                    End If
                    ' From here calc_meana2 receives the tilde-ended diameter string rather than
                    ' the raw text.
                    stemp = line_string_temp
                    ' Example: one diameter and age "M" (nabs -1) gives spaction "U", so 156 is
                    ' not stacked, but 155 is unless no_hog is set. One diameter and age 1 gives
                    ' "S", so neither code is stacked.
                    If nabs < 1 AndAlso spaction <> "O" AndAlso spaction <> "U" Then add_to_estak(156)
                    If spaction = "U" And no_hog = False Then add_to_estak(155)
                End If

            End If
        End If
        line(3) = line_string_temp

        ' The shade-height field 28 is read from the record only when acuha is 0 or the header has
        ' "S" at position 41. Otherwise it can only be set from the offset in field 38 later on.
        Dim was_tree_gana_ag_by_shade As Boolean
        was_tree_gana_ag_by_shade = False
        If acuha = 0 Then was_tree_gana_ag_by_shade = True
        If shade_yes_no = True Then was_tree_gana_ag_by_shade = True
        If was_tree_gana_ag_by_shade Then 'tree shade is massged by prefernece and shade yes
            live_tree_shade = -1
            dia_prfg = True
            mele_txt = get_main_poz(hold_file(cub), 28) '-------- start processing screen line in
            line_string_temp = mele_txt & Chr(126)
            tshort = get_colly(28)
            If tshort <> -1 Then 'object in column yes
                If sel_column((ds_columnz_prefs(tshort) - 1)) And 2 Then 'column preference check
                    dia_prfg = False
                    If canyes_fields_none = False Then
                        If dnp_pref_text = True Then
                            If look_for_text(11, 0) = True Then add_to_estak(24)
                        End If
                        If pref_ushade = True Then add_to_estak(61) 'mismatch column warning
                    End If
                End If
            End If
            If Trim(mele_txt) = "" Then
                dia_prfg = False
                If canyes_fields_none = False Then
                    If dnp_pref_text = True Then
                        If look_for_text(11, 0) = True Then add_to_estak(62)
                    End If
                    If pref_ushade = True Then add_to_estak(63) 'mismatch column warning
                End If
            End If
            If dia_prfg = True Then
                If chk_number_string_is_legal(mele_txt, 0) = False Then
                    add_to_estak(64) 'shade height not numeric
                Else
                    sheep = Val(mele_txt)
                    ' Shade height shares the main height limits (pref_hgt_echk_low..high) and
                    ' stacks 65 when outside them, but the value is kept.
                    If sheep < pref_hgt_echk_low Or sheep > pref_hgt_echk_high Then add_to_estak(65)
                    line_string_temp = CStr(sheep) & Chr(126)
                    ' live_tree_shade may be replaced again by the offset step for field 38, and
                    ' the cross-checks near the end compare against that final value.
                    live_tree_shade = CSng(sheep)
                End If
            End If
            line(28) = line_string_temp
        End If


        '--------- live height 
        Dim live_tree_ht As Single = -1
        ' Live height (field 6) uses its own limits, pref_lwhgt_echk_low..high. live_tree_ht stays
        ' -1 unless a numeric value is read.
        dia_prfg = True
        mele_txt = get_main_poz(hold_file(cub), 6)
        line_string_temp = mele_txt & Chr(126)
        tshort = get_colly(6)
        If tshort <> -1 Then
            If sel_column((ds_columnz_prefs(tshort) - 1)) And 2 Then
                dia_prfg = False
                If canyes_fields_none = False Then
                    If dnp_pref_text = True Then
                        If look_for_text(9, 0) = True Then add_to_estak(14)
                    End If
                End If
            End If
        End If
        If Trim(mele_txt) = "" Then
            dia_prfg = False
            If canyes_fields_none = False Then
                If dnp_pref_text = True Then
                    If look_for_text(9, 0) = True Then add_to_estak(16)
                End If
            End If
        End If
        If dia_prfg = True Then
            If chk_number_string_is_legal(mele_txt, 0) = False Then
                add_to_estak(57) 'lwheight not numeric
            Else
                sheep = Val(mele_txt)
                If sheep < pref_lwhgt_echk_low Or sheep > pref_lwhgt_echk_high Then add_to_estak(58)
                line_string_temp = CStr(sheep) & Chr(126)
                live_tree_ht = CSng(sheep)
            End If
        End If
        line(6) = line_string_temp

        '--------- snag height 
        Dim snag_ht As Single = -1
        ' Snag height (field 45) stacks no missing-field codes at all. It only gets the format
        ' code 158 and the range code 159, checked against the live-height limits.
        dia_prfg = True
        mele_txt = get_main_poz(hold_file(cub), 45)
        line_string_temp = mele_txt & Chr(126)
        tshort = get_colly(45)
        If tshort <> -1 Then
            If sel_column((ds_columnz_prefs(tshort) - 1)) And 2 Then
                dia_prfg = False
            End If
        End If
        If Trim(mele_txt) = "" Then
            dia_prfg = False
        End If
        If dia_prfg = True Then
            If chk_number_string_is_legal(mele_txt, 0) = False Then
                add_to_estak(158) 'snag height not numeric
            Else
                sheep = Val(mele_txt)
                If sheep < pref_lwhgt_echk_low Or sheep > pref_lwhgt_echk_high Then add_to_estak(159)
                line_string_temp = CStr(sheep) & Chr(126)
                snag_ht = CSng(sheep)
            End If
        End If
        line(45) = line_string_temp

        '--------- snag residual height 
        dia_prfg = True
        mele_txt = get_main_poz(hold_file(cub), 46)
        line_string_temp = mele_txt & Chr(126)
        ' This visibility test uses get_colly(6), so the residual field follows the column mapped
        ' for field 6. Its text is stored as entered, with no numeric check.
        tshort = get_colly(6)
        If tshort <> -1 Then
            If sel_column((ds_columnz_prefs(tshort) - 1)) And 2 Then
                dia_prfg = False
            End If
        End If
        If Trim(mele_txt) = "" Then
            dia_prfg = False
        End If
        If dia_prfg = True Then
            line_string_temp = mele_txt & Chr(126)
        End If
        line(46) = line_string_temp

        '--------- bark Type
        mele_txt = get_main_poz(hold_file(cub), 19)
        ' Fields 19 to 21, 24 to 27 and 40 to 44 are copied through verbatim with their tilde,
        ' with no visibility or format checks.
        line_string_temp = mele_txt & Chr(126)
        line(19) = line_string_temp
        '--------- fire Type
        mele_txt = get_main_poz(hold_file(cub), 20)
        line_string_temp = mele_txt & Chr(126)
        line(20) = line_string_temp
        '--------- insect cond
        mele_txt = get_main_poz(hold_file(cub), 21)
        line_string_temp = mele_txt & Chr(126)
        line(21) = line_string_temp
        '--------- plot info
        mele_txt = get_main_poz(hold_file(cub), 24)
        line_string_temp = mele_txt & Chr(126)
        line(24) = line_string_temp
        '--------- age info
        mele_txt = get_main_poz(hold_file(cub), 25)
        line_string_temp = mele_txt & Chr(126)
        line(25) = line_string_temp
        '--------- crown info
        mele_txt = get_main_poz(hold_file(cub), 26)
        line_string_temp = mele_txt & Chr(126)
        line(26) = line_string_temp
        '--------- insect cond
        mele_txt = get_main_poz(hold_file(cub), 27)
        line_string_temp = mele_txt & Chr(126)
        line(27) = line_string_temp

        '--------- canopy info L
        mele_txt = get_main_poz(hold_file(cub), 40)
        line_string_temp = mele_txt & Chr(126)
        line(40) = line_string_temp
        '--------- canopy info T
        mele_txt = get_main_poz(hold_file(cub), 41)
        line_string_temp = mele_txt & Chr(126)
        line(41) = line_string_temp
        '--------- canopy info R
        mele_txt = get_main_poz(hold_file(cub), 42)
        line_string_temp = mele_txt & Chr(126)
        line(42) = line_string_temp
        '--------- canopy info B
        mele_txt = get_main_poz(hold_file(cub), 43)
        line_string_temp = mele_txt & Chr(126)
        line(43) = line_string_temp
        '--------- shade type
        mele_txt = get_main_poz(hold_file(cub), 44)
        line_string_temp = mele_txt & Chr(126)
        line(44) = line_string_temp

        '--------- year
        dia_prfg = True
        ' Field 2 is kept as entered, in its original case, when it passes. The match test itself
        ' compares the uppercased text with the uppercased pref_age_echk.
        mele_txt = get_main_poz(hold_file(cub), 2)
        line_string_temp = mele_txt & Chr(126)
        tshort = get_colly(2)
        If tshort <> -1 Then
            If sel_column((ds_columnz_prefs(tshort) - 1)) And 2 Then 'column preference check
                dia_prfg = False
                If canyes_fields_none = False Then
                    If dnp_pref_text = True Then
                        If look_for_text(6, 0) = True Then add_to_estak(21)
                    End If
                End If
            End If
        End If
        If Trim(mele_txt) = "" Then
            dia_prfg = False
            If canyes_fields_none = False Then
                If dnp_pref_text = True Then
                    If look_for_text(6, 0) = True Then add_to_estak(59)
                End If
            End If
        End If
        If dia_prfg = True Then
            ' When get_abitt rejects the text, 60 is stacked and slot 2 keeps the raw default.
            If get_abitt(mele_txt.ToUpper, pref_age_echk.ToUpper) = False Then
                add_to_estak(60)
            Else
                line_string_temp = mele_txt & Chr(126)
            End If
        End If
        line(2) = line_string_temp 'force line load

        '--------- cat num
        dia_prfg = True
        mele_txt = get_main_poz(hold_file(cub), 7)
        ' The category number is stored trimmed, without any numeric normalization.
        line_string_temp = Trim(mele_txt) & Chr(126)
        tshort = get_colly(7)
        If tshort <> -1 Then
            If sel_column((ds_columnz_prefs(tshort) - 1)) And 2 Then 'column preference check
                dia_prfg = False
                If canyes_fields_none = False Then
                    If pref_cati = True Then add_to_estak(10) 'cat empty
                    ' Code 157 is stacked in both the hidden and the blank case, whenever pref_rrr
                    ' is on and plot_rr_method is 2.
                    If pref_rrr And plot_rr_method = 2 Then
                        add_to_estak(157)
                    End If
                    If dnp_pref_text = True Then
                        ' The text warning fires either when look_for_text(3, 0) answers True or
                        ' when pref_text_su is 1.
                        If look_for_text(3, 0) = True Or pref_text_su = 1 Then add_to_estak(53) 'last entered
                    End If
                End If
            End If
        End If
        If Trim(mele_txt) = "" Then
            dia_prfg = False
            If canyes_fields_none = False Then
                If pref_cati = True Then add_to_estak(54) 'cat empty
                If dnp_pref_text = True Then
                    If look_for_text(3, 0) = True Or pref_text_su = 1 Then add_to_estak(55) 'last entered
                End If
                If pref_rrr And plot_rr_method = 2 Then
                    add_to_estak(157)
                End If
            End If
        End If
        If dia_prfg = True Then
            ' dec is shared and only used here as the get_catty result; a result of 0 stacks 56.
            ' The next block reuses dec for a different purpose.
            dec = get_catty(mele_txt)
            If dec = 0 Then add_to_estak(56)
        End If
        line(7) = line_string_temp

        ' tcan_shad_att counts canopy values that passed the numeric test.
        Dim tcan_shad_att As Integer
        '- ------- T N N
        tcan_shad_att = 0
        dia_prfg = True
        mele_txt = get_main_poz(hold_file(cub), 8)
        line_string_temp = mele_txt & Chr(126)
        tshort = get_colly(8)
        ' For each canopy field, dec is set to 1 when the current method requires that field.
        ' Field 8 is required for methods 0, 2 and 4, fields 9 to 11 for methods 0 and 2, and
        ' fields 12 to 15 for methods 1 and 2. Missing-field codes fire only when dec is 1 and the
        ' matching pref flag is on.
        If method = 4 Or method = 0 Or method = 2 Then
            dec = 1
        Else
            dec = 0
        End If
        If tshort <> -1 Then
            If sel_column((ds_columnz_prefs(tshort) - 1)) And 2 Then 'column preference check
                dia_prfg = False
                If canyes_fields_none = False Then
                    ' pref_nsew and pref_canopy each add their own code, so a hidden field 8 under
                    ' method 0 with both prefs on stacks both 66 and 5.
                    If pref_nsew And dec = 1 Then add_to_estak(66)
                    If pref_canopy And dec = 1 Then add_to_estak(5) 'canopy empty
                End If
            End If
        End If
        If Trim(mele_txt) = "" Then
            dia_prfg = False
            If canyes_fields_none = False Then
                If pref_nsew And dec = 1 Then add_to_estak(68)
                If pref_canopy And dec = 1 Then add_to_estak(67) 'canopy empty
            End If
        End If
        ' All eight canopy fields share pref_canopy_echk_low..high. An out-of-range value is
        ' stacked but still stored in its normalized form.
        If dia_prfg = True Then
            If chk_number_string_is_legal(mele_txt, 0) = False Then
                add_to_estak(69) 'canopy not numeric
            Else
                sheep = Val(mele_txt)
                If sheep < pref_canopy_echk_low Or sheep > pref_canopy_echk_high Then add_to_estak(70)
                line_string_temp = CStr(sheep) & Chr(126)
                ' Example: under method 3 with canyes_fields_none False, a tree with only two
                ' valid canopy values has a count of 2, and the later method 3 test stacks code 19
                ' because the count is under 3.
                tcan_shad_att = tcan_shad_att + 1
            End If
        End If
        line(8) = line_string_temp

        '- ------- T N E
        dia_prfg = True
        mele_txt = get_main_poz(hold_file(cub), 9) 'N code
        line_string_temp = mele_txt & Chr(126)
        tshort = get_colly(9)
        ' Fields 9 to 11 drop method 4 from the required set that field 8 uses.
        If method = 0 Or method = 2 Then
            dec = 1
        Else
            dec = 0
        End If
        If tshort <> -1 Then
            If sel_column((ds_columnz_prefs(tshort) - 1)) And 2 Then 'column preference check
                dia_prfg = False
                If canyes_fields_none = False Then
                    If pref_nsew And dec = 1 Then add_to_estak(71)
                    If pref_canopy And dec = 1 Then add_to_estak(6) 'canopy empty
                End If
            End If
        End If
        If Trim(mele_txt) = "" Then
            dia_prfg = False
            If canyes_fields_none = False Then
                If pref_nsew And dec = 1 Then add_to_estak(73)
                If pref_canopy And dec = 1 Then add_to_estak(72) 'canopy empty
            End If
        End If
        If dia_prfg = True Then
            If chk_number_string_is_legal(mele_txt, 0) = False Then
                add_to_estak(74) 'canopy not numeric
            Else
                sheep = Val(mele_txt)
                If sheep < pref_canopy_echk_low Or sheep > pref_canopy_echk_high Then add_to_estak(75)
                line_string_temp = CStr(sheep) & Chr(126)
                tcan_shad_att = tcan_shad_att + 1
            End If
        End If
        line(9) = line_string_temp

        '-- ------ T N S
        dia_prfg = True
        mele_txt = get_main_poz(hold_file(cub), 10) 'S code
        line_string_temp = mele_txt & Chr(126)
        tshort = get_colly(10)
        If method = 0 Or method = 2 Then
            dec = 1
        Else
            dec = 0
        End If
        If tshort <> -1 Then
            If sel_column((ds_columnz_prefs(tshort) - 1)) And 2 Then 'column preference check
                dia_prfg = False
                If canyes_fields_none = False Then
                    If pref_nsew And dec = 1 Then add_to_estak(76)
                    If pref_canopy And dec = 1 Then add_to_estak(7) 'canopy empty
                End If
            End If
        End If
        If Trim(mele_txt) = "" Then
            dia_prfg = False
            If canyes_fields_none = False Then
                If pref_nsew And dec = 1 Then add_to_estak(78)
                If pref_canopy And dec = 1 Then add_to_estak(77) 'canopy empty
            End If
        End If
        If dia_prfg = True Then
            If chk_number_string_is_legal(mele_txt, 0) = False Then
                add_to_estak(79) 'canopy not numeric
            Else
                sheep = Val(mele_txt)
                If sheep < pref_canopy_echk_low Or sheep > pref_canopy_echk_high Then add_to_estak(80)
                line_string_temp = CStr(sheep) & Chr(126)
                tcan_shad_att = tcan_shad_att + 1
            End If
        End If
        line(10) = line_string_temp

        '-- ------T N W
        dia_prfg = True
        mele_txt = get_main_poz(hold_file(cub), 11) 'W code
        line_string_temp = mele_txt & Chr(126)
        tshort = get_colly(11)
        If method = 0 Or method = 2 Then
            dec = 1
        Else
            dec = 0
        End If
        If tshort <> -1 Then
            If sel_column((ds_columnz_prefs(tshort) - 1)) And 2 Then 'column preference check
                dia_prfg = False
                If canyes_fields_none = False Then
                    If pref_nsew And dec = 1 Then add_to_estak(81)
                    If pref_canopy And dec = 1 Then add_to_estak(8) 'canopy empty
                End If
            End If
        End If
        If Trim(mele_txt) = "" Then
            dia_prfg = False
            If canyes_fields_none = False Then
                If pref_nsew And dec = 1 Then add_to_estak(83)
                If pref_canopy And dec = 1 Then add_to_estak(82) 'canopy empty
            End If
        End If
        If dia_prfg = True Then
            If chk_number_string_is_legal(mele_txt, 0) = False Then
                add_to_estak(84) 'canopy not numeric
            Else
                sheep = Val(mele_txt)
                If sheep < pref_canopy_echk_low Or sheep > pref_canopy_echk_high Then add_to_estak(85)
                line_string_temp = CStr(sheep) & Chr(126)
                tcan_shad_att = tcan_shad_att + 1
            End If
        End If
        line(11) = line_string_temp
        '-- --------L  L E
        dia_prfg = True
        mele_txt = get_main_poz(hold_file(cub), 12)
        line_string_temp = mele_txt & Chr(126)
        tshort = get_colly(12)
        ' Fields 12 to 15 are required only for methods 1 and 2, and have no pref_nsew codes.
        If method = 1 Or method = 2 Then
            dec = 1
        Else
            dec = 0
        End If
        If tshort <> -1 Then
            If sel_column((ds_columnz_prefs(tshort) - 1)) And 2 Then 'column preference check
                dia_prfg = False
                If canyes_fields_none = False Then
                    If pref_canopy And dec = 1 Then add_to_estak(2) 'canopy empty
                End If
            End If
        End If
        If Trim(mele_txt) = "" Then
            dia_prfg = False
            If canyes_fields_none = False Then
                If pref_canopy And dec = 1 Then add_to_estak(86) 'canopy empty
            End If
        End If
        If dia_prfg = True Then
            If chk_number_string_is_legal(mele_txt, 0) = False Then
                add_to_estak(87) 'canopy not numeric
            Else
                sheep = Val(mele_txt)
                If sheep < pref_canopy_echk_low Or sheep > pref_canopy_echk_high Then add_to_estak(88)
                line_string_temp = CStr(sheep) & Chr(126)
                tcan_shad_att = tcan_shad_att + 1
            End If
        End If
        line(12) = line_string_temp
        '-- --------L  L S
        dia_prfg = True
        mele_txt = get_main_poz(hold_file(cub), 13)
        line_string_temp = mele_txt & Chr(126)
        tshort = get_colly(13)
        If method = 1 Or method = 2 Then
            dec = 1
        Else
            dec = 0
        End If
        If tshort <> -1 Then
            If sel_column((ds_columnz_prefs(tshort) - 1)) And 2 Then 'column preference check
                dia_prfg = False
                If canyes_fields_none = False Then
                    If pref_canopy And dec = 1 Then add_to_estak(9) 'canopy empty
                End If
            End If
        End If
        If Trim(mele_txt) = "" Then
            dia_prfg = False
            If canyes_fields_none = False Then
                If pref_canopy And dec = 1 Then add_to_estak(89) 'canopy empty
            End If
        End If
        If dia_prfg = True Then
            If chk_number_string_is_legal(mele_txt, 0) = False Then
                add_to_estak(90) 'canopy not numeric
            Else
                sheep = Val(mele_txt)
                If sheep < pref_canopy_echk_low Or sheep > pref_canopy_echk_high Then add_to_estak(91)
                line_string_temp = CStr(sheep) & Chr(126)
                tcan_shad_att = tcan_shad_att + 1
            End If
        End If
        line(13) = line_string_temp

        dia_prfg = True
        mele_txt = get_main_poz(hold_file(cub), 14)
        line_string_temp = mele_txt & Chr(126)
        tshort = get_colly(14)
        If method = 1 Or method = 2 Then
            dec = 1
        Else
            dec = 0
        End If
        If tshort <> -1 Then
            If sel_column((ds_columnz_prefs(tshort) - 1)) And 2 Then 'column preference check
                dia_prfg = False
                If canyes_fields_none = False Then
                    If pref_canopy And dec = 1 Then add_to_estak(12) 'canopy empty
                End If
            End If
        End If
        If Trim(mele_txt) = "" Then
            dia_prfg = False
            If canyes_fields_none = False Then
                If pref_canopy And dec = 1 Then add_to_estak(92) 'canopy empty
            End If
        End If
        If dia_prfg = True Then
            If chk_number_string_is_legal(mele_txt, 0) = False Then
                add_to_estak(93) 'canopy not numeric
            Else
                sheep = Val(mele_txt)
                If sheep < pref_canopy_echk_low Or sheep > pref_canopy_echk_high Then add_to_estak(94)
                line_string_temp = CStr(sheep) & Chr(126)
                tcan_shad_att = tcan_shad_att + 1
            End If
        End If
        line(14) = line_string_temp

        dia_prfg = True
        mele_txt = get_main_poz(hold_file(cub), 15)
        line_string_temp = mele_txt & Chr(126)
        tshort = get_colly(15)
        If method = 1 Or method = 2 Then
            dec = 1
        Else
            dec = 0
        End If
        If tshort <> -1 Then
            If sel_column((ds_columnz_prefs(tshort) - 1)) And 2 Then 'column preference check
                dia_prfg = False
                If canyes_fields_none = False Then
                    If pref_canopy And dec = 1 Then add_to_estak(13) 'canopy empty
                End If
            End If
        End If
        If Trim(mele_txt) = "" Then
            dia_prfg = False
            If canyes_fields_none = False Then
                If pref_canopy And dec = 1 Then add_to_estak(95) 'canopy empty
            End If
        End If
        If dia_prfg = True Then
            If chk_number_string_is_legal(mele_txt, 0) = False Then
                add_to_estak(96) 'canopy not numeric
            Else
                sheep = Val(mele_txt)
                If sheep < pref_canopy_echk_low Or sheep > pref_canopy_echk_high Then add_to_estak(97)
                line_string_temp = CStr(sheep) & Chr(126)
                tcan_shad_att = tcan_shad_att + 1
            End If
        End If
        line(15) = line_string_temp

        If method = 4 Then
            tcan_shad_att = 0
            If (sel_column(8) And 2) = 0 Then
                line_string_temp = line(8)
                If method = 0 Or method = 2 Or method = 3 Then
                    line(9) = line_string_temp
                    line(10) = line_string_temp
                    line(11) = line_string_temp
                    tcan_shad_att = tcan_shad_att + 4
                End If
                If method = 1 Or method = 2 Or method = 3 Then
                    line(12) = line_string_temp
                    line(13) = line_string_temp
                    line(14) = line_string_temp
                    line(15) = line_string_temp
                    tcan_shad_att = tcan_shad_att + 4
                End If
            Else
                line_string_temp = Chr(126)
                If method = 0 Or method = 2 Or method = 3 Then
                    line(9) = line_string_temp
                    line(10) = line_string_temp
                    line(11) = line_string_temp
                End If
                If method = 1 Or method = 2 Or method = 3 Then
                    line(12) = line_string_temp
                    line(13) = line_string_temp
                    line(14) = line_string_temp
                    line(15) = line_string_temp
                End If
            End If
        End If
        '-------Canopy shade challenge
        If method = 3 AndAlso canyes_fields_none = False AndAlso tcan_shad_att < 3 Then add_to_estak(19)

        ' The x count is reset before each call so that mode 1 can tell whether unloadx found any
        ' values in this record.
        unload_total_x = 0
        '-------height x   x3    EITHER -- DEPENDS -- ON CALL
        mele_txt = get_main_poz(hold_file(cub), 22)
        ' The default for field 22 is the raw text. Modes 7, 10 and 1 overwrite it, and mode 0
        ' keeps it.
        line_string_temp = mele_txt & Chr(126)
        ' x1 and y1 start at 0 and are only changed in mode 0. In every other mode the later
        ' comparison of x1 and y1 therefore sees 0 against 0 and stacks nothing.
        x1 = 0
        If cant = 0 Then '0 = tree 1--- reset after height protection
            dia_prfg = True
            tshort = get_colly(22)
            If tshort <> -1 Then
                If sel_column((ds_columnz_prefs(tshort) - 1)) And 2 Then 'column preference check
                    dia_prfg = False
                    If canyes_fields_none = False Then
                        If error_chk_xy = True Then add_to_estak(17)
                    End If
                End If
            End If
            If Trim(mele_txt) = "" Then
                dia_prfg = False
                If canyes_fields_none = False Then
                    If error_chk_xy = True Then add_to_estak(98)
                End If
            End If
            If dia_prfg = True Then
                ' Negative checker results stack 145 for -1 and -2 and 99 for -3, and x1 is set
                ' back to 0 so the x/y comparison treats the field as giving nothing.
                x1 = chk_mult_negnumber_string_is_lega(mele_txt)
                If x1 < 0 Then
                    If x1 = -1 Then add_to_estak(145)
                    If x1 = -2 Then add_to_estak(145)
                    If x1 = -3 Then add_to_estak(99) 'load= x error
                    x1 = 0
                End If
            End If
        End If
        ' Mode 7 rebuilds the field from loadx(False), and mode 10 stores an empty field.
        If cant = 7 Then line_string_temp = loadx(False) & Chr(126)
        If cant = 10 Then line_string_temp = Chr(126)
        ' In mode 1 the stored x values are unloaded first, then ix goes into row 0 of
        ' unload_xyz_array. With no values it becomes the only entry (count 1). Otherwise ins_poz
        ' of 0 or more overwrites that entry, and -1 appends and grows the count. Any other
        ' negative ins_poz changes nothing.
        If cant = 1 Then
            unloadx(mele_txt) 'fixed outside x this poinbt
            If unload_total_x = 0 Then
                unload_xyz_array(0, 0) = Val(ix)
                unload_total_x = 1
            Else
                If ins_poz >= 0 Then unload_xyz_array(0, ins_poz) = Val(ix)
                If ins_poz = -1 Then
                    unload_xyz_array(0, unload_total_x) = Val(ix)
                    unload_total_x = unload_total_x + 1
                    ' chk_unload_array_size is called with the new count right after an append.
                    chk_unload_array_size(unload_total_x)
                End If
            End If
            ' The field is rebuilt from the updated array with loadx(True).
            line_string_temp = loadx(True) & Chr(126)
        End If
        ' Mode 0 unloads the text after validation; it leaves the raw text in slot 22.
        If cant = 0 Then
            unloadx(mele_txt)
        End If
        line(22) = line_string_temp

        ' Field 23 repeats the field 22 steps on row 1 of unload_xyz_array, using iy, unloady and
        ' loady, with its own codes (18, 100, 146, 99).
        unload_total_y = 0
        '-------height y   y3 EITHER -- DEPENDS -- ON CALL
        mele_txt = get_main_poz(hold_file(cub), 23)
        line_string_temp = mele_txt & Chr(126)
        ' After both fields are read, code 144 is stacked when x1 and y1 differ and
        ' canyes_fields_none is False. Example: in mode 0, an x field that failed (x1 set back to
        ' 0) beside a y field with a positive result differs and stacks 144.
        y1 = 0
        If cant = 0 Then '0 = tree 1--- reset after height protection
            dia_prfg = True
            tshort = get_colly(23)
            If tshort <> -1 Then
                If sel_column((ds_columnz_prefs(tshort) - 1)) And 2 Then 'column preference check
                    dia_prfg = False
                    If canyes_fields_none = False Then
                        If error_chk_xy = True Then add_to_estak(18)
                    End If
                End If
            End If
            If Trim(mele_txt) = "" Then
                dia_prfg = False
                If canyes_fields_none = False Then
                    If error_chk_xy = True Then add_to_estak(100)
                End If
            End If
            If dia_prfg = True Then
                y1 = chk_mult_negnumber_string_is_lega(mele_txt)
                If y1 < 0 Then
                    If y1 = -1 Then add_to_estak(146)
                    If y1 = -2 Then add_to_estak(146)
                    If y1 = -3 Then add_to_estak(99)
                    y1 = 0 'set to no data 7/9/12-changed from prev version of y being used to overrdie x data
                End If
            End If
        End If
        If cant = 10 Then line_string_temp = Chr(126)
        If cant = 7 Then line_string_temp = loady(False) & Chr(126)
        If cant = 1 Then
            unloady(mele_txt) 'fixed this as well saved as 'Y' to 'y' Aug2-2013
            If unload_total_y = 0 Then
                unload_xyz_array(1, 0) = Val(iy)
                unload_total_y = 1
            Else
                If ins_poz >= 0 Then unload_xyz_array(1, ins_poz) = Val(iy)
                If ins_poz = -1 Then
                    unload_xyz_array(1, unload_total_y) = Val(iy)
                    unload_total_y = unload_total_y + 1
                    chk_unload_array_size(unload_total_y)
                End If
            End If
            line_string_temp = loady(True) & Chr(126)
        End If
        If cant = 0 Then
            unloady(mele_txt)
        End If
        line(23) = line_string_temp
        '-------chk x-y
        If x1 <> y1 AndAlso canyes_fields_none = False Then add_to_estak(144)

        Dim was_tree_live_upperht_by_shade As Boolean
        was_tree_live_upperht_by_shade = False
        ' The upper crown fields 29 to 36 are read only when acuca is 0 or the header has "S" at
        ' position 42. Otherwise they can still be filled from the offset in field 39 below.
        If acuca = 0 Then was_tree_live_upperht_by_shade = True
        If nshade_yes_no = True Then was_tree_live_upperht_by_shade = True
        If was_tree_live_upperht_by_shade = True Then
            'get the top crown height boundary
            mele_txt = get_main_poz(hold_file(cub), 29)
            line_string_temp = mele_txt & Chr(126)
            dia_prfg = True
            tshort = get_colly(29)
            ' Fields 29 to 32 are required for methods 0, 2 and 4, and fields 33 to 36 for methods
            ' 1 and 2. Their missing-field codes also need pref_canopyu, and their values use the
            ' canopy limits.
            If method = 4 Or method = 0 Or method = 2 Then
                dec = 1
            Else
                dec = 0
            End If
            If tshort <> -1 Then
                If sel_column((ds_columnz_prefs(tshort) - 1)) And 2 Then 'column preference check
                    dia_prfg = False
                    If canyes_fields_none = False Then
                        If pref_canopyu And dec = 1 Then add_to_estak(25) 'canopy empty
                    End If
                End If
            End If
            If Trim(mele_txt) = "" Then
                dia_prfg = False
                If canyes_fields_none = False Then
                    If pref_canopyu And dec = 1 Then add_to_estak(102) 'canopy empty
                End If
            End If
            If dia_prfg = True Then
                If chk_number_string_is_legal(mele_txt, 0) = False Then
                    add_to_estak(103) 'height not numeric
                Else
                    sheep = Val(mele_txt)
                    If sheep < pref_canopy_echk_low Or sheep > pref_canopy_echk_high Then add_to_estak(104)
                    line_string_temp = CStr(sheep) & Chr(126)
                    tcan_shad_att = tcan_shad_att + 1
                End If
            End If

            line(29) = line_string_temp

            mele_txt = get_main_poz(hold_file(cub), 30)
            line_string_temp = mele_txt & Chr(126)
            dia_prfg = True
            tshort = get_colly(30)
            If method = 4 Or method = 0 Or method = 2 Then
                dec = 1
            Else
                dec = 0
            End If
            If tshort <> -1 Then
                If sel_column((ds_columnz_prefs(tshort) - 1)) And 2 Then 'column preference check
                    dia_prfg = False
                    If canyes_fields_none = False Then
                        If pref_canopyu And dec = 1 Then add_to_estak(26) 'canopy empty
                    End If
                End If
            End If
            If Trim(mele_txt) = "" Then
                dia_prfg = False
                If canyes_fields_none = False Then
                    If pref_canopyu And dec = 1 Then add_to_estak(105) 'canopy empty
                End If
            End If
            If dia_prfg = True Then
                If chk_number_string_is_legal(mele_txt, 0) = False Then
                    add_to_estak(106) 'height not numeric
                Else
                    sheep = Val(mele_txt)
                    If sheep < pref_canopy_echk_low Or sheep > pref_canopy_echk_high Then add_to_estak(107)
                    line_string_temp = CStr(sheep) & Chr(126)
                    tcan_shad_att = tcan_shad_att + 1
                End If
            End If
            line(30) = line_string_temp

            mele_txt = get_main_poz(hold_file(cub), 31)
            line_string_temp = mele_txt & Chr(126)
            dia_prfg = True
            tshort = get_colly(31)
            If method = 4 Or method = 0 Or method = 2 Then
                dec = 1
            Else
                dec = 0
            End If
            If tshort <> -1 Then
                If sel_column((ds_columnz_prefs(tshort) - 1)) And 2 Then 'column preference check
                    dia_prfg = False
                    If canyes_fields_none = False Then
                        If pref_canopyu And dec = 1 Then add_to_estak(27) 'canopy empty
                    End If
                End If
            End If
            If Trim(mele_txt) = "" Then
                dia_prfg = False
                If canyes_fields_none = False Then
                    If pref_canopyu And dec = 1 Then add_to_estak(108) 'canopy empty
                End If
            End If
            If dia_prfg = True Then
                If chk_number_string_is_legal(mele_txt, 0) = False Then
                    add_to_estak(109) 'height not numeric
                Else
                    sheep = Val(mele_txt)
                    If sheep < pref_canopy_echk_low Or sheep > pref_canopy_echk_high Then add_to_estak(110)
                    line_string_temp = CStr(sheep) & Chr(126)
                    tcan_shad_att = tcan_shad_att + 1
                End If
            End If

            line(31) = line_string_temp

            mele_txt = get_main_poz(hold_file(cub), 32)
            line_string_temp = mele_txt & Chr(126)
            dia_prfg = True
            tshort = get_colly(32)
            If method = 4 Or method = 0 Or method = 2 Then
                dec = 1
            Else
                dec = 0
            End If
            If tshort <> -1 Then
                If sel_column((ds_columnz_prefs(tshort) - 1)) And 2 Then 'column preference check
                    dia_prfg = False
                    If canyes_fields_none = False Then
                        If pref_canopyu And dec = 1 Then add_to_estak(28) 'canopy empty
                    End If
                End If
            End If
            If Trim(mele_txt) = "" Then
                dia_prfg = False
                If canyes_fields_none = False Then
                    If pref_canopyu And dec = 1 Then add_to_estak(111) 'canopy empty
                End If
            End If
            If dia_prfg = True Then
                If chk_number_string_is_legal(mele_txt, 0) = False Then
                    add_to_estak(112) 'height not numeric
                Else
                    sheep = Val(mele_txt)
                    If sheep < pref_canopy_echk_low Or sheep > pref_canopy_echk_high Then add_to_estak(113)
                    line_string_temp = CStr(sheep) & Chr(126)
                    tcan_shad_att = tcan_shad_att + 1
                End If
            End If

            line(32) = line_string_temp

            mele_txt = get_main_poz(hold_file(cub), 33)
            line_string_temp = mele_txt & Chr(126)
            dia_prfg = True
            tshort = get_colly(33)
            ' Fields 33 to 36 follow the same pattern under methods 1 and 2 only.
            If method = 1 Or method = 2 Then
                dec = 1
            Else
                dec = 0
            End If
            If tshort <> -1 Then
                If sel_column((ds_columnz_prefs(tshort) - 1)) And 2 Then 'column preference check
                    dia_prfg = False
                    If canyes_fields_none = False Then
                        If pref_canopyu And dec = 1 Then add_to_estak(29) 'canopy empty
                    End If
                End If
            End If
            If Trim(mele_txt) = "" Then
                dia_prfg = False
                If canyes_fields_none = False Then
                    If pref_canopyu And dec = 1 Then add_to_estak(114) 'canopy empty
                End If
            End If
            If dia_prfg = True Then
                If chk_number_string_is_legal(mele_txt, 0) = False Then
                    add_to_estak(115) 'height not numeric
                Else
                    sheep = Val(mele_txt)
                    If sheep < pref_canopy_echk_low Or sheep > pref_canopy_echk_high Then add_to_estak(116)
                    line_string_temp = CStr(sheep) & Chr(126)
                    tcan_shad_att = tcan_shad_att + 1
                End If
            End If
            line(33) = line_string_temp

            mele_txt = get_main_poz(hold_file(cub), 34)
            line_string_temp = mele_txt & Chr(126)
            dia_prfg = True
            tshort = get_colly(34)
            If method = 1 Or method = 2 Then
                dec = 1
            Else
                dec = 0
            End If
            If tshort <> -1 Then
                If sel_column((ds_columnz_prefs(tshort) - 1)) And 2 Then 'column preference check
                    dia_prfg = False
                    If canyes_fields_none = False Then
                        If pref_canopyu And dec = 1 Then add_to_estak(30) 'canopy empty
                    End If
                End If
            End If
            If Trim(mele_txt) = "" Then
                dia_prfg = False
                If canyes_fields_none = False Then
                    If pref_canopyu And dec = 1 Then add_to_estak(117) 'canopy empty
                End If
            End If
            If dia_prfg = True Then
                If chk_number_string_is_legal(mele_txt, 0) = False Then
                    add_to_estak(118) 'height not numeric
                Else
                    sheep = Val(mele_txt)
                    If sheep < pref_canopy_echk_low Or sheep > pref_canopy_echk_high Then add_to_estak(119)
                    line_string_temp = CStr(sheep) & Chr(126)
                    tcan_shad_att = tcan_shad_att + 1
                End If
            End If
            line(34) = line_string_temp

            mele_txt = get_main_poz(hold_file(cub), 35)
            line_string_temp = mele_txt & Chr(126)
            dia_prfg = True
            tshort = get_colly(35)
            If method = 1 Or method = 2 Then
                dec = 1
            Else
                dec = 0
            End If
            If tshort <> -1 Then
                If sel_column((ds_columnz_prefs(tshort) - 1)) And 2 Then 'column preference check
                    dia_prfg = False
                    If canyes_fields_none = False Then
                        If pref_canopyu And dec = 1 Then add_to_estak(31) 'canopy empty
                    End If
                End If
            End If
            If Trim(mele_txt) = "" Then
                dia_prfg = False
                If canyes_fields_none = False Then
                    If pref_canopyu And dec = 1 Then add_to_estak(120) 'canopy empty
                End If
            End If
            If dia_prfg = True Then
                If chk_number_string_is_legal(mele_txt, 0) = False Then
                    add_to_estak(121) 'height not numeric
                Else
                    sheep = Val(mele_txt)
                    If sheep < pref_canopy_echk_low Or sheep > pref_canopy_echk_high Then add_to_estak(122)
                    line_string_temp = CStr(sheep) & Chr(126)
                    tcan_shad_att = tcan_shad_att + 1
                End If
            End If
            line(35) = line_string_temp

            mele_txt = get_main_poz(hold_file(cub), 36)
            line_string_temp = mele_txt & Chr(126)
            dia_prfg = True
            tshort = get_colly(36)
            If method = 1 Or method = 2 Then
                dec = 1
            Else
                dec = 0
            End If
            If tshort <> -1 Then
                If sel_column((ds_columnz_prefs(tshort) - 1)) And 2 Then 'column preference check
                    dia_prfg = False
                    If canyes_fields_none = False Then
                        If pref_canopyu And dec = 1 Then add_to_estak(32) 'canopy empty
                    End If
                End If
            End If
            If Trim(mele_txt) = "" Then
                dia_prfg = False
                If canyes_fields_none = False Then
                    If pref_canopyu And dec = 1 Then add_to_estak(123) 'canopy empty
                End If
            End If
            If dia_prfg = True Then
                If chk_number_string_is_legal(mele_txt, 0) = False Then
                    add_to_estak(124) 'height not numeric
                Else
                    sheep = Val(mele_txt)
                    If sheep < pref_canopy_echk_low Or sheep > pref_canopy_echk_high Then add_to_estak(125)
                    line_string_temp = CStr(sheep) & Chr(126)
                    tcan_shad_att = tcan_shad_att + 1
                End If
            End If
            line(36) = line_string_temp

        End If


        ' fh comes from calc_meana2 on the form, with the diameter text, nabs as a string, and the
        ' given or derived spaction. It is used only by the automatic calculation of field 16 just
        ' below.
        fh = My.Forms.Form1.calc_meana2(stemp, CStr(nabs), spaction)
        '-------------------------------------------------------------start pdd ---------------------------------------

        sheep = 0
        ' Example with rpa_boxes(0,0) = 150, (0,1) = 2 and (0,2) = 2.5: fh 20 with nabs 1 gives
        ' 3000. That is over 2 * 1000, so it becomes 2500, stored as "2.5~". Note that the
        ' threshold and the replacement come from different columns.
        If auto_calc_pdd = True And shadehadt_yes_no = False Then
            If nabs = 0 Then sheep = 0
            ' An age letter "M" (nabs -1) and numeric ages above 1 use row 1, nabs 1 uses row 0,
            ' and every other nabs (0 or below -1) leaves 0, which is stored as "0~".
            If nabs > 1 Or nabs = -1 Then 'seed tree
                sheep = fh * rpa_boxes(1, 0)
                If sheep > rpa_boxes(1, 1) * 1000 Then sheep = rpa_boxes(1, 2) * 1000
            End If
            If nabs = 1 Then
                sheep = fh * rpa_boxes(0, 0)
                If sheep > rpa_boxes(0, 1) * 1000 Then sheep = rpa_boxes(0, 2) * 1000
            End If
            ' The value is kept in thousandths and stored with two decimals: 2537 gives
            ' Math.Round(2.537, 2) = 2.54, stored as "2.54~".
            line_string_temp = CStr(Math.Round(sheep / 1000, 2)) & Chr(126)
        End If


        '-------------------------------------------------------------start pdd  ---------------------------------------
        If auto_calc_pdd = False And shadehadt_yes_no = False Then
            ' With automatic calculation off, field 16 is read like the others. A hidden or blank
            ' column stacks 11 or 128 once per pd pref that is on, plus 126 or 129 for pref_pd2
            ' and three text codes.
            mele_txt = get_main_poz(hold_file(cub), 16)
            line_string_temp = mele_txt & Chr(126)
            dia_prfg = True
            tshort = get_colly(16)
            If tshort <> -1 Then 'canopy pdd
                If sel_column((ds_columnz_prefs(tshort) - 1)) And 2 Then 'column preference check
                    dia_prfg = False
                    If canyes_fields_none = False Then
                        If pref_pd1a = True Then add_to_estak(11)
                        If pref_pd20 = True Then add_to_estak(11)
                        If pref_pdws = True Then add_to_estak(11)
                        If pref_pd2 = True Then add_to_estak(126)
                        If dnp_pref_text = True Then
                            If look_for_text(7, 0) = True Then add_to_estak(127) 'pdd viz text
                            If look_for_text(8, 0) = True Then add_to_estak(133) 'pdd viz text
                            If look_for_text(12, 0) = True Then add_to_estak(134) 'pdd viz text
                        End If
                    End If
                End If
            End If
            If Trim(mele_txt) = "" Then
                dia_prfg = False
                If canyes_fields_none = False Then
                    If pref_pd1a = True Then add_to_estak(128)
                    If pref_pd20 = True Then add_to_estak(128)
                    If pref_pdws = True Then add_to_estak(128)
                    If pref_pd2 = True Then add_to_estak(129)
                    If dnp_pref_text = True Then
                        If look_for_text(7, 0) = True Then add_to_estak(130) 'pdd viz text
                        If look_for_text(8, 0) = True Then add_to_estak(135) 'pdd viz text
                        If look_for_text(12, 0) = True Then add_to_estak(136) 'pdd viz text
                    End If
                End If
            End If
            If dia_prfg = True Then
                If chk_number_string_is_legal(mele_txt, 0) = False Then
                    add_to_estak(131) 'pdd not numeric
                Else
                    sheep = Val(mele_txt)
                    If sheep < pref_rpr_echk_low Or sheep > pref_rpr_echk_high Then add_to_estak(132) 'pdd hi/lo error
                    line_string_temp = CStr(sheep) & Chr(126)
                End If
            End If
        End If
        ' Slot 16 only takes the manual or automatic value when canyes_fields_none is False and
        ' the position-4 flag is off. With that flag set, slot 16 can only come from field 37
        ' below.
        If canyes_fields_none = False And shadehadt_yes_no = False Then line(16) = line_string_temp
        ' Field 37 is always read. When the position-4 flag is set it is also the source of slot
        ' 16.
        mele_txt = get_main_poz(hold_file(cub), 37) '------------80 col
        line_string_temp = mele_txt & Chr(126)


        dia_prfg = True
        ' A blank field 37 stacks codes only when the position-4 flag is set and
        ' canyes_fields_none is False.
        If Trim(mele_txt) = "" Then
            dia_prfg = False
            If canyes_fields_none = False Then
                If shadehadt_yes_no = True Then
                    If pref_pd1a = True Then add_to_estak(137)
                    If pref_pd20 = True Then add_to_estak(137)
                    If pref_pdws = True Then add_to_estak(137)
                    If pref_pd2 = True Then add_to_estak(138)
                    If dnp_pref_text = True Then
                        If look_for_text(7, 0) = True Then add_to_estak(139) 'pdd viz text
                        If look_for_text(8, 0) = True Then add_to_estak(140) 'pdd viz text
                        If look_for_text(12, 0) = True Then add_to_estak(141) 'pdd viz text
                    End If
                End If
            End If
        End If
        ' Non-numeric text in field 37 stacks 142 whatever the flags are, but the range check and
        ' the copy into slot 16 need the position-4 flag.
        If dia_prfg = True Then
            If chk_number_string_is_legal(mele_txt, 0) = False Then
                add_to_estak(142) 'pdd not numeric
            Else
                If shadehadt_yes_no = True Then
                    sheep = Val(mele_txt)
                    If sheep < pref_rpr_echk_low Or sheep > pref_rpr_echk_high Then add_to_estak(143) 'pdd hi/lo error
                    line_string_temp = CStr(sheep) & Chr(126)
                    line(16) = line_string_temp
                End If
            End If
        End If
        ' Slot 37 gets the normalized number when it was copied into slot 16; otherwise it gets
        ' the raw text.
        line(37) = line_string_temp '------------80 col
        '-------------------------------------
        If canyes_fields_none = False Then
            ' Val stops at the tilde, so "2.54~" reads as 2.54, and an empty "~" reads as 0.
            ' Assigning to the Integer tsi rounds to whole thousandths.
            sheep = Val(line(16)) * 1000
            tsi = sheep
            ' Slot 17 is pi times the square of the slot 16 value, to one decimal. Example: 2.54
            ' gives 2.54 * 2.54 * 3.14159 = 20.27, stored as 20.3.
            sheep = Math.Round(tsi / 1000 * (tsi / 1000) * Math.PI, 1)
            line_string_temp = CStr(sheep) & Chr(126)
            line(17) = line_string_temp
            ' Slot 18 is the square root of the already rounded slot 17 value: sqrt(20.3) = 4.506,
            ' stored as 4.5.
            sheep = Math.Round(Math.Sqrt(sheep), 1)
            line_string_temp = CStr(sheep) & Chr(126)
            line(18) = line_string_temp
        End If

        '--------------------------------------------------------------------------------------------------------------------
        'this section checks the AG TR SH and accounts for upperht above crownbase height
        '-----------------------------------------------------------------------------------------------------------------------------------------------------------

        'get the shaddy ht protection flag. 

        mele_txt = get_main_poz(hold_file(cub), 38) '------------80 col
        line_string_temp = mele_txt & Chr(126)
        ' The field 38 offset is stored as entered, before it is checked.
        line(38) = line_string_temp
        dia_prfg = True

        ' A missing offset stacks 150 only when the shade flag at position 41 is off,
        ' canyes_fields_none is False and acuha is not 0.
        If Trim(mele_txt) = "" Then
            dia_prfg = False
            If shade_yes_no = False Then
                If canyes_fields_none = False Then
                    If acuha <> 0 Then add_to_estak(150)
                End If
            End If
        End If

        ' The offset replaces slot 28 only when the position-41 flag is off. Non-numeric text
        ' stacks 151 whatever that flag is.
        If dia_prfg = True Then
            If chk_number_string_is_legal(mele_txt, 0) = False Then
                add_to_estak(151)
            Else
                If shade_yes_no = False Then
                    If acuha = 1 Then
                        ' With acuha 1 the offset is added to the height: height 40 and offset 10
                        ' give "50~". With acuha 2 it is taken as a percent of the height: 40 +
                        ' 40/100 * 10 = 44. live_tree_shade follows the new value.
                        line(28) = CStr(Val(line(5)) + Val(line(38))) & Chr(126)
                        live_tree_shade = CSng(Val(line(28)))
                    End If
                    If acuha = 2 Then
                        line(28) = CStr((Val(line(5)) + ((Val(line(5)) / 100) * Val(line(38))))) & Chr(126)
                        live_tree_shade = CSng(Val(line(28)))
                    End If
                End If
            End If
        End If
        ' The cross-checks use -1 as "not entered". A snag height at or above the height stacks
        ' 160, and at or above the shade height stacks 161.
        If Not snag_ht = -1 Then
            If Not tAlive = -1 Then
                If snag_ht >= tAlive Then add_to_estak(160)
            End If
            If Not live_tree_shade = -1 Then
                If snag_ht >= live_tree_shade Then add_to_estak(161)
            End If
        End If
        ' A live height at or above the height stacks 152, and at or above the shade height stacks
        ' 153.
        If Not live_tree_ht = -1 Then
            If Not tAlive = -1 Then
                If live_tree_ht >= tAlive Then add_to_estak(152)
            End If
            If Not live_tree_shade = -1 Then
                If live_tree_ht >= live_tree_shade Then add_to_estak(153)
            End If
        End If
        ' A height above the shade height stacks 154; equal values pass.
        If Not tAlive = -1 Then
            If Not live_tree_shade = -1 Then
                If tAlive > live_tree_shade Then add_to_estak(154)
            End If
        End If

        '--------start uh calc
        mele_txt = get_main_poz(hold_file(cub), 39) '------------80 col
        ' The field 39 offset is stored as entered, before it is checked.
        line_string_temp = mele_txt & Chr(126)
        line(39) = line_string_temp
        dia_prfg = True

        ' A missing offset stacks 148 only when the position-42 flag is off, canyes_fields_none is
        ' False and acuca is not 0.
        If Trim(mele_txt) = "" Then
            dia_prfg = False
            If nshade_yes_no = False Then
                If canyes_fields_none = False Then
                    If acuca <> 0 Then add_to_estak(148)
                End If
            End If
        End If

        ' With the position-42 flag set, field 39 is neither format-checked nor applied.
        If dia_prfg = True AndAlso nshade_yes_no = False Then
            If chk_number_string_is_legal(mele_txt, 0) = False Then
                add_to_estak(149)
            Else
                If acuca = 1 Then
                    ' With acuca 1, slots 29 to 32 become canopy slots 8 to 11 plus the offset.
                    ' Example: "20~" with offset 5 gives "25~", and an empty "~" canopy slot gives
                    ' just "5~".
                    line(29) = CStr(Val(line(8)) + Val(line(39))) & Chr(126)
                    line(30) = CStr(Val(line(9)) + Val(line(39))) & Chr(126)
                    line(31) = CStr(Val(line(10)) + Val(line(39))) & Chr(126)
                    line(32) = CStr(Val(line(11)) + Val(line(39))) & Chr(126)
                End If
                If acuca = 2 Then
                    ' With acuca 2 the offset is a percent of each canopy value: 20 + 20/100 * 5 =
                    ' 21.
                    line(29) = CStr(Val(line(8)) + (Val(line(8)) / 100) * Val(line(39))) & Chr(126)
                    line(30) = CStr(Val(line(9)) + (Val(line(9)) / 100) * Val(line(39))) & Chr(126)
                    line(31) = CStr(Val(line(10)) + (Val(line(10)) / 100) * Val(line(39))) & Chr(126)
                    line(32) = CStr(Val(line(11)) + (Val(line(11)) / 100) * Val(line(39))) & Chr(126)
                End If
            End If
        End If


        'gather up line and feed it into master storables
        '-  - ------------------ time to process the error stak

        If error_stak(0) <> -1 Then
            ' On any stacked error hold_file(cub) is left as it was, so the caller can read
            ' error_stak and keep the original text.
            error_chk_xy = False
            Return 1
        End If
        'error stak is clear, proceed to merge

        line_string_temp = line_header
        ' The new header starts from the line_header template, and each Mid assignment overwrites
        ' one existing character. The template therefore has to be at least 43 characters long for
        ' the position-40 to 43 writes.
        If shadehadt_yes_no Then Mid(line_string_temp, 4, 1) = "S"
        If dualager_yes_no Then Mid(line_string_temp, 40, 1) = "S"
        Mid(line_string_temp, 3, 1) = tvegspec
        Mid(line_string_temp, 30, 1) = ttreeonly
        If mens_yes_no = True Then Mid(line_string_temp, 2, 1) = "M"
        If capped_yes_no = True Then Mid(line_string_temp, 20, 1) = "D"
        If status_mosnt_yes_no = True Then Mid(line_string_temp, 21, 1) = "P"
        ' Position 23 is normalized: "T" and "B" are kept, and anything else, blank included,
        ' becomes "T".
        If tholdspact = "T" Or tholdspact = "B" Then
            'no problem, if it is one of these
        Else
            tholdspact = "T" 'otherwise void out varabile, this is due to error in val ROUTINE over ride error correct wasn't accepted or canned'7/28/14
        End If
        Mid(line_string_temp, 23, 1) = tholdspact
        If shade_yes_no = True Then Mid(line_string_temp, 41, 1) = "S"
        If nshade_yes_no = True Then Mid(line_string_temp, 42, 1) = "S"
        ' Positions 24 and 43 are copied back verbatim, even when they are blank.
        Mid(line_string_temp, 24, 1) = Mid(tspact_col, 1, 1)
        Mid(line_string_temp, 43, 1) = tabs
        ' The saved seed and X tags are stamped back at positions 5 to 19 and 25 to 39. Slots
        ' holding 0 or False leave the template characters in place.
        For tcy = 0 To 14 'seed tags
            If tcanseq(tcy) = 1 Then Mid(line_string_temp, tcy + 5, 1) = "S"  'S then delly added variable seed tag array
            If tcanseq(tcy) = 2 Then Mid(line_string_temp, tcy + 5, 1) = "s"  's then delly
        Next tcy
        For tcy = 0 To 14 'X tags
            If mixed_du_dia_array(tcy) Then Mid(line_string_temp, tcy + 25, 1) = "X"
        Next tcy
        ' Fields 0 to line_field_len - 1 are appended in index order, each already ending with its
        ' tilde. The field layout of the stored line therefore follows the slot indices.
        For tcy = 0 To line_field_len - 1
            line_string_temp = line_string_temp & line(tcy)
        Next
        ' The rewritten record replaces the original, and error_chk_xy is cleared so that the next
        ' call starts from xy_echk again.
        hold_file(cub) = line_string_temp
        error_chk_xy = False
        Return 0
    End Function

End Module
