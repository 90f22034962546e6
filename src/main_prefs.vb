''' <summary>
''' The Program Settings form.
''' </summary>
Friend Class main_prefs
    Inherits System.Windows.Forms.Form

    ''' <summary>
    ''' The edit screen's panels by their edit_scr_order number.
    ''' </summary>
    Private ReadOnly es_names() As String = {"Tag, Name, Age and Category", "Diameter", "Density", "Height", "Condition, Life Expectancy and TPO", "Canopy", "Buttons", "Flags", "User Lists", "RPA", "Positions", "Canopy NE, NW, SE and SW", "Comments and Recommendations"}

    ''' <summary>
    ''' Mode 0 refreshes the program's name lists from namebase; mode 2 fills the tname dialog's
    ''' name list.
    ''' </summary>
    Friend Sub load_names(ByVal mode As Byte)
        Dim q As Integer
        ' Mode 2 only fills the tname dialog's list and returns; any other mode takes the refresh
        ' path below, which rebuilds both of this program's name lists.
        If mode = 2 Then
            aframe.cname_cb.Items.Clear()
            For q = 0 To namebase_count - 1
                aframe.cname_cb.Items.Add(make_name(namebase(0, q), namebase(1, q), namebase(2, q)))
            Next
            Exit Sub
        End If
        ' Clearing the items resets the combo's text, so the name on the main screen is kept here
        ' and put back at the end.
        Dim keep As String = Form1.nam_lb.Text
        Form1.nam_lb.Items.Clear()
        nm_lb.Items.Clear()
        For q = 0 To namebase_count - 1
            ' The main screen's list builds each name with "~#~" in place of the abbreviation,
            ' while nm_lb below shows the full name with its abbreviation.
            Form1.nam_lb.Items.Add(make_name(namebase(0, q), namebase(1, q), "~#~"))
            nm_lb.Items.Add(make_name(namebase(0, q), namebase(1, q), namebase(2, q)))
        Next
        Form1.nam_lb.Text = keep
    End Sub

    ''' <summary>
    ''' Shows the system preferences in the controls.
    ''' </summary>
    Friend Sub set_prefs_dsp()
        tag_cb.Checked = tag_is_a_numba
        smd_cb.Checked = pref_smd
        font_co.SelectedIndex = pref_scrn_font
        uhwh_cb.Checked = show_uhwh_pref
        uhcs_cb.Checked = show_uhcs_pref
        acuha_co.SelectedIndex = acuha
        acuca_co.SelectedIndex = acuca
        ' pref_psett is held as a number; the box is ticked only when it is exactly 1, and ok_but
        ' writes back 1 or 0.
        psett_cb.Checked = (pref_psett = 1)
        usn_cb.Checked = load_usn
        uf1_tb.Text = pref_user_fa1
        uf2_tb.Text = pref_user_fa2
        uf3_tb.Text = pref_user_fa3

        hgt_lo.Value = pref_hgt_echk_low : hgt_hi.Value = pref_hgt_echk_high
        lwh_lo.Value = pref_lwhgt_echk_low : lwh_hi.Value = pref_lwhgt_echk_high
        dia_lo.Value = pref_diam_echk_low : dia_hi.Value = pref_diam_echk_high
        can_lo.Value = pref_canopy_echk_low : can_hi.Value = pref_canopy_echk_high
        rpr_lo.Value = pref_rpr_echk_low : rpr_hi.Value = pref_rpr_echk_high
        age_tb.Text = pref_age_echk
        le_tb.Text = pref_le_echka
        pc_tb.Text = pref_pc_echka

        ec_val.Value = anal_ec_val
        uc_val.Value = anal_uc_val
        xyp_val.Value = anal_xyp_val
        dh_val1.Value = anal_dh_val1 : dh_val2.Value = anal_dh_val2
        dh_val3.Value = anal_dh_val3 : dh_val4.Value = anal_dh_val4
        dc_val1.Value = anal_dc_val1 : dc_val2.Value = anal_dc_val2
        dc_val3.Value = anal_dc_val3 : dc_val4.Value = anal_dc_val4
        da_val1.Value = anal_da_val1
        da_val2.Value = anal_da_val2
        ha_val1.Value = anal_ha_val1
        hc_val1.Value = anal_hc_val1 : hc_val2.Value = anal_hc_val2
        dk_val1.Value = anal_dk_val1
        d_val1.Value = anal_d_val1

        Dim q As Short
        For q = 0 To 4
            cat_tb(q, 0).Text = cat_tnamesa(q)
            cat_tb(q, 1).Text = cat_nameza(q)
            ' The symbol list is cleared before AddRange so reopening the dialog does not add
            ' catsym a second time, and pref_cat_symb then indexes into it.
            cat_co(q).Items.Clear()
            cat_co(q).Items.AddRange(catsym)
            cat_co(q).SelectedIndex = pref_cat_symb(q)
            cat_cb(q).Checked = cat_rp_flag(q)
        Next
        rb00.Value = rpa_boxes(0, 0) : rb01.Value = rpa_boxes(0, 1) : rb02.Value = rpa_boxes(0, 2)
        rb10.Value = rpa_boxes(1, 0) : rb11.Value = rpa_boxes(1, 1) : rb12.Value = rpa_boxes(1, 2)
        acpd_cb.Checked = auto_calc_pdd
        ws_val.Value = rpa_ws_val

        es_lb.Items.Clear()
        ' edit_scr_order(q) is the panel number shown at place q. For example, if
        ' edit_scr_order(0) is 3, the list starts with "Height".
        For q = 0 To 12
            es_lb.Items.Add(es_names(edit_scr_order(q)))
        Next
        load_names(0)
    End Sub

    Private Function cat_tb(ByVal q As Short, ByVal col As Byte) As TextBox
        ' Each call builds a fresh five-control array and indexes it, so q must be 0 to 4. A col
        ' of 0 gives the ct boxes (cat_tnamesa); any other value gives the cn boxes (cat_nameza).
        If col = 0 Then Return New TextBox() {ct1_tb, ct2_tb, ct3_tb, ct4_tb, ct5_tb}(q)
        Return New TextBox() {cn1_tb, cn2_tb, cn3_tb, cn4_tb, cn5_tb}(q)
    End Function

    Private Function cat_co(ByVal q As Short) As ComboBox
        Return New ComboBox() {cs1_co, cs2_co, cs3_co, cs4_co, cs5_co}(q)
    End Function

    Private Function cat_cb(ByVal q As Short) As CheckBox
        Return New CheckBox() {cr1_cb, cr2_cb, cr3_cb, cr4_cb, cr5_cb}(q)
    End Function

    ''' <summary>
    ''' Keeps what the controls show as the system preferences.
    ''' </summary>
    Private Sub ok_but_Click(ByVal sender As System.Object, ByVal e As System.EventArgs) Handles ok_but.Click
        ' The reverse of set_prefs_dsp: every control is copied back to the global it was filled
        ' from.
        tag_is_a_numba = tag_cb.Checked
        pref_smd = smd_cb.Checked
        pref_scrn_font = font_co.SelectedIndex
        show_uhwh_pref = uhwh_cb.Checked
        show_uhcs_pref = uhcs_cb.Checked
        acuha = acuha_co.SelectedIndex
        acuca = acuca_co.SelectedIndex
        If psett_cb.Checked Then pref_psett = 1 Else pref_psett = 0
        load_usn = usn_cb.Checked
        pref_user_fa1 = uf1_tb.Text
        pref_user_fa2 = uf2_tb.Text
        pref_user_fa3 = uf3_tb.Text

        pref_hgt_echk_low = hgt_lo.Value : pref_hgt_echk_high = hgt_hi.Value
        pref_lwhgt_echk_low = lwh_lo.Value : pref_lwhgt_echk_high = lwh_hi.Value
        pref_diam_echk_low = dia_lo.Value : pref_diam_echk_high = dia_hi.Value
        pref_canopy_echk_low = can_lo.Value : pref_canopy_echk_high = can_hi.Value
        pref_rpr_echk_low = rpr_lo.Value : pref_rpr_echk_high = rpr_hi.Value
        pref_age_echk = age_tb.Text
        pref_le_echka = le_tb.Text
        pref_pc_echka = pc_tb.Text

        anal_ec_val = ec_val.Value
        anal_uc_val = uc_val.Value
        anal_xyp_val = xyp_val.Value
        anal_dh_val1 = dh_val1.Value : anal_dh_val2 = dh_val2.Value
        anal_dh_val3 = dh_val3.Value : anal_dh_val4 = dh_val4.Value
        anal_dc_val1 = dc_val1.Value : anal_dc_val2 = dc_val2.Value
        anal_dc_val3 = dc_val3.Value : anal_dc_val4 = dc_val4.Value
        anal_da_val1 = da_val1.Value
        anal_da_val2 = da_val2.Value
        anal_ha_val1 = ha_val1.Value
        anal_hc_val1 = hc_val1.Value : anal_hc_val2 = hc_val2.Value
        anal_dk_val1 = dk_val1.Value
        anal_d_val1 = d_val1.Value

        Dim q As Short
        For q = 0 To 4
            cat_tnamesa(q) = cat_tb(q, 0).Text
            cat_nameza(q) = cat_tb(q, 1).Text
            pref_cat_symb(q) = cat_co(q).SelectedIndex
            cat_rp_flag(q) = cat_cb(q).Checked
        Next
        rpa_boxes(0, 0) = rb00.Value : rpa_boxes(0, 1) = rb01.Value : rpa_boxes(0, 2) = rb02.Value
        rpa_boxes(1, 0) = rb10.Value : rpa_boxes(1, 1) = rb11.Value : rpa_boxes(1, 2) = rb12.Value
        auto_calc_pdd = acpd_cb.Checked
        rpa_ws_val = ws_val.Value

        ' The order is rebuilt by finding each listed panel name in es_names. Because the thirteen
        ' names are distinct, each place maps back to a single panel number.
        For q = 0 To 12
            edit_scr_order(q) = Array.IndexOf(es_names, es_lb.Items(q))
        Next
        ' Setting DialogResult closes the modal form and makes ShowDialog return OK, which is the
        ' only case in which proset applies and saves the settings.
        DialogResult = DialogResult.OK
    End Sub

    Private Sub help_Click(ByVal sender As System.Object, ByVal e As System.EventArgs) Handles gen_h1.Click, gen_h2.Click, gen_h3.Click, gen_h4.Click, gen_h5.Click, gen_h6.Click, ec_h1.Click, ec_h2.Click, ana_h1.Click, ana_h2.Click, ana_h3.Click, cat_h1.Click, cat_h2.Click, cat_h3.Click, cat_h4.Click, es_h.Click
        ' Every help button carries its topic in Tag, so one handler serves all of them.
        snippet(CType(sender, Button).Tag)
    End Sub

    ''' <summary>
    ''' Moves the selected edit screen panel one place up or down the order.
    ''' </summary>
    Private Sub es_up_Click(ByVal sender As System.Object, ByVal e As System.EventArgs) Handles es_up.Click, es_dn.Click
        Dim q As Integer = es_lb.SelectedIndex
        ' Up moves one place towards index 0, down one place towards index 12.
        Dim d As Integer = If(sender Is es_up, q - 1, q + 1)
        ' Nothing happens when no panel is selected or the move would leave the 13 places. For
        ' example, index 0 with Up gives d = -1.
        If q < 0 Or d < 0 Or d > 12 Then Exit Sub
        Dim s As Object = es_lb.Items(q)
        ' Remove-then-insert at d works in both directions. For example, moving q = 2 down removes
        ' it, and inserting at 3 puts it after the item that was at 3.
        es_lb.Items.RemoveAt(q)
        es_lb.Items.Insert(d, s)
        ' The moved panel stays selected, so repeated clicks keep moving the same entry.
        es_lb.SelectedIndex = d
    End Sub

    ''' <summary>
    ''' Adds a name to the name database and its file; a missing abbreviation is made up by
    ''' abba_namez.
    ''' </summary>
    Private Sub nm_add_Click(ByVal sender As System.Object, ByVal e As System.EventArgs) Handles nm_add.Click
        ' A name needs at least a Latin or a common part; an abbreviation is optional and is
        ' checked only when given.
        If Trim(nm_latin.Text) = "" And Trim(nm_common.Text) = "" Then Exit Sub
        If Trim(nm_abba.Text) <> "" AndAlso chk_abba_list(Trim(nm_abba.Text)) Then
            MsgBox("Abbreviation already exists within Database!", MsgBoxStyle.Exclamation, "Error")
            Exit Sub
        End If
        ' Duplicates are compared with "~#~" in the abbreviation place. The same Latin and common
        ' names are therefore refused even under a different abbreviation.
        tp = make_name(nm_latin.Text, nm_common.Text, "~#~")
        For q As Integer = 0 To namebase_count - 1
            If make_name(namebase(0, q), namebase(1, q), "~#~") = tp Then
                MsgBox("Name already exists within Database!", MsgBoxStyle.Exclamation, "Error")
                Exit Sub
            End If
        Next
        add_array_name(make_name(nm_latin.Text, nm_common.Text, nm_abba.Text))
        ' abba_namez runs before the save so that the file holds any abbreviation it supplies.
        abba_namez()
        save_name_array(0)
        ' Reloading refreshes both this form's list and the main screen's list; the input boxes
        ' are then emptied for the next name.
        load_names(0)
        nm_latin.Text = "" : nm_common.Text = "" : nm_abba.Text = ""
    End Sub

    Private Sub nm_del_Click(ByVal sender As System.Object, ByVal e As System.EventArgs) Handles nm_del.Click
        If nm_lb.SelectedIndex < 0 Then Exit Sub
        For q As Integer = 0 To namebase_count - 1
            ' The selected text is matched against each entry built the same way load_names built
            ' nm_lb, and only the first match is removed.
            If make_name(namebase(0, q), namebase(1, q), namebase(2, q)) = nm_lb.SelectedItem Then
                ' The later entries shift down one place. For example, with a count of 5, removing
                ' entry 1 moves entries 2 to 4 into 1 to 3, and the count becomes 4.
                For r As Integer = q To namebase_count - 2
                    namebase(0, r) = namebase(0, r + 1)
                    namebase(1, r) = namebase(1, r + 1)
                    namebase(2, r) = namebase(2, r + 1)
                Next
                namebase_count -= 1
                Exit For
            End If
        Next
        ' The file is saved and the lists are reloaded even when no entry matched.
        save_name_array(0)
        load_names(0)
    End Sub

End Class
