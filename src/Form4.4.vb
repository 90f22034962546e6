' Edits filters in a working copy (ffilters) of the master filter slots (mfilters). On close it
' either discards the copy or writes it back. starti sets colours, state and the filter menu. A
' click on the qb grid becomes a line number and a slot within that line. Each field button then
' passes that slot and its own field code to set_field, and dsp_selly redraws. Handlers share
' edit_filter, selected_f, cur_liner, grid_mousey, total_fields and feedback. feedback must stay
' False until starti finishes, so that setting fsbar does not redraw before the field box is set.
Imports System.IO
Partial Class Form4
    Inherits System.Windows.Forms.Form

    ''' <summary>
    ''' Starts the editor: resets the selection and edit state, colours the field buttons, copies
    ''' the master filters into the working copy and, if a master filter is active, opens it for
    ''' editing. feedback is cleared first and set only at the end, so the fsbar.Value assignment
    ''' below cannot trigger dsp_selly through fsbar_ValueChanged before set_field_box has run.
    ''' </summary>
    Private Sub starti()
        ' Pixel width of the label column at the left of the qb grid; qb_MouseDown subtracts it
        ' from e.X to find the cell column.
        xoffset = 95
        feedback = False
        box_sel = 0
        edit_mode = False
        rst_cursor()

        ' Column 0 of each f_cols row is the back colour name and column 1 is the fore colour
        ' name; Color.FromName turns them into colours below.
        f_cols(0, 0) = "linen" : f_cols(0, 1) = "black"
        f_cols(1, 0) = "yellow" : f_cols(1, 1) = "black"
        f_cols(2, 0) = "red" : f_cols(2, 1) = "white"
        f_cols(3, 0) = "brown" : f_cols(3, 1) = "white"
        f_cols(4, 0) = "darkgreen" : f_cols(4, 1) = "white"
        f_cols(5, 0) = "lightgreen" : f_cols(5, 1) = "black"
        f_cols(6, 0) = "magenta" : f_cols(6, 1) = "white"
        f_cols(7, 0) = "orchid" : f_cols(7, 1) = "white"
        f_cols(8, 0) = "darkmagenta" : f_cols(8, 1) = "white"
        f_cols(9, 0) = "blue" : f_cols(9, 1) = "white"
        f_cols(10, 0) = "deepskyblue" : f_cols(10, 1) = "black"
        f_cols(11, 0) = "dodgerblue" : f_cols(11, 1) = "white"
        f_cols(12, 0) = "navy" : f_cols(12, 1) = "white"
        f_cols(13, 0) = "DarkTurquoise" : f_cols(13, 1) = "black"
        f_cols(14, 0) = "CadetBlue" : f_cols(14, 1) = "white"
        f_cols(15, 0) = "PowderBlue" : f_cols(15, 1) = "black"
        f_cols(16, 0) = "LightSteelBlue" : f_cols(16, 1) = "black"
        f_cols(17, 0) = "LemonChiffon" : f_cols(17, 1) = "black"
        f_cols(20, 0) = "DarkKhaki" : f_cols(20, 1) = "black"
        f_cols(21, 0) = "Khaki" : f_cols(21, 1) = "black"
        f_cols(22, 0) = "gold" : f_cols(22, 1) = "black"
        f_cols(23, 0) = "Salmon" : f_cols(23, 1) = "black"
        f_cols(24, 0) = "DarkSalmon" : f_cols(24, 1) = "black"
        f_cols(25, 0) = "Tomato" : f_cols(25, 1) = "black"
        f_cols(26, 0) = "LightGray" : f_cols(26, 1) = "black"
        f_cols(27, 0) = "Gray" : f_cols(27, 1) = "white"
        f_cols(28, 0) = "black" : f_cols(28, 1) = "white"
        f_cols(29, 0) = "darkorange" : f_cols(29, 1) = "white"
        f_cols(30, 0) = "deepskyblue" : f_cols(30, 1) = "black"
        f_cols(31, 0) = "skyblue" : f_cols(31, 1) = "black"
        f_cols(32, 0) = "lightskyblue" : f_cols(32, 1) = "black"
        f_cols(33, 0) = "dodgerblue" : f_cols(33, 1) = "white"
        f_cols(34, 0) = "royalblue" : f_cols(34, 1) = "white"
        f_cols(35, 0) = "powderblue" : f_cols(35, 1) = "black"
        f_cols(36, 0) = "PaleTurquoise" : f_cols(36, 1) = "black"
        f_cols(37, 0) = "MediumTurquoise" : f_cols(37, 1) = "black"
        f_cols(38, 0) = "black" : f_cols(38, 1) = "white"
        f_cols(39, 0) = "black" : f_cols(39, 1) = "white"
        f_cols(40, 0) = "lime" : f_cols(40, 1) = "black"
        f_cols(41, 0) = "lime" : f_cols(41, 1) = "black"
        f_cols(42, 0) = "lime" : f_cols(42, 1) = "black"
        f_cols(43, 0) = "DarkKhaki" : f_cols(43, 1) = "white"
        f_cols(44, 0) = "Olive" : f_cols(44, 1) = "white"

        ' Each button takes the colour pair whose row index matches its entry in the table above,
        ' so a button and its field share colours.
        tz1.BackColor = Color.FromName(f_cols(0, 0)) : tz1.ForeColor = Color.FromName(f_cols(0, 1))
        tag_fb.BackColor = Color.FromName(f_cols(1, 0)) : tag_fb.ForeColor = Color.FromName(f_cols(1, 1))
        name_fb.BackColor = Color.FromName(f_cols(2, 0)) : name_fb.ForeColor = Color.FromName(f_cols(2, 1))
        a_fb.BackColor = Color.FromName(f_cols(3, 0)) : a_fb.ForeColor = Color.FromName(f_cols(3, 1))
        dia_fb.BackColor = Color.FromName(f_cols(4, 0)) : dia_fb.ForeColor = Color.FromName(f_cols(4, 1))
        st_fb.BackColor = Color.FromName(f_cols(5, 0)) : st_fb.ForeColor = Color.FromName(f_cols(5, 1))
        hgt_fb.BackColor = Color.FromName(f_cols(6, 0)) : hgt_fb.ForeColor = Color.FromName(f_cols(6, 1))
        hgt2_fb.BackColor = Color.FromName(f_cols(7, 0)) : hgt2_fb.ForeColor = Color.FromName(f_cols(7, 1))
        c_fb.BackColor = Color.FromName(f_cols(8, 0)) : c_fb.ForeColor = Color.FromName(f_cols(8, 1))
        n_fb.BackColor = Color.FromName(f_cols(9, 0)) : n_fb.ForeColor = Color.FromName(f_cols(9, 1))
        s_fb.BackColor = Color.FromName(f_cols(10, 0)) : s_fb.ForeColor = Color.FromName(f_cols(10, 1))
        e_fb.BackColor = Color.FromName(f_cols(11, 0)) : e_fb.ForeColor = Color.FromName(f_cols(11, 1))
        w_fb.BackColor = Color.FromName(f_cols(12, 0)) : w_fb.ForeColor = Color.FromName(f_cols(12, 1))
        ne_fb.BackColor = Color.FromName(f_cols(13, 0)) : ne_fb.ForeColor = Color.FromName(f_cols(13, 1))
        nw_fb.BackColor = Color.FromName(f_cols(14, 0)) : nw_fb.ForeColor = Color.FromName(f_cols(14, 1))
        se_fb.BackColor = Color.FromName(f_cols(15, 0)) : se_fb.ForeColor = Color.FromName(f_cols(15, 1))
        sw_fb.BackColor = Color.FromName(f_cols(16, 0)) : sw_fb.ForeColor = Color.FromName(f_cols(16, 1))
        tz1.BackColor = Color.FromName(f_cols(17, 0)) : tz1.ForeColor = Color.FromName(f_cols(17, 1))
        tpo_fb.BackColor = Color.FromName(f_cols(20, 0)) : tpo_fb.ForeColor = Color.FromName(f_cols(20, 1))
        le_fb.BackColor = Color.FromName(f_cols(21, 0)) : le_fb.ForeColor = Color.FromName(f_cols(21, 1))
        pc_fb.BackColor = Color.FromName(f_cols(22, 0)) : pc_fb.ForeColor = Color.FromName(f_cols(22, 1))
        x_fb.BackColor = Color.FromName(f_cols(23, 0)) : x_fb.ForeColor = Color.FromName(f_cols(23, 1))
        y_fb.BackColor = Color.FromName(f_cols(24, 0)) : y_fb.ForeColor = Color.FromName(f_cols(24, 1))
        z_fb.BackColor = Color.FromName(f_cols(25, 0)) : z_fb.ForeColor = Color.FromName(f_cols(25, 1))
        comm_fb.BackColor = Color.FromName(f_cols(26, 0)) : comm_fb.ForeColor = Color.FromName(f_cols(26, 1))
        recom_fb.BackColor = Color.FromName(f_cols(27, 0)) : recom_fb.ForeColor = Color.FromName(f_cols(27, 1))
        latin_fb.BackColor = Color.FromName(f_cols(28, 0)) : latin_fb.ForeColor = Color.FromName(f_cols(28, 1))
        uhb.BackColor = Color.FromName(f_cols(29, 0)) : uhb.ForeColor = Color.FromName(f_cols(29, 1))
        unb.BackColor = Color.FromName(f_cols(30, 0)) : unb.ForeColor = Color.FromName(f_cols(30, 1))
        usb.BackColor = Color.FromName(f_cols(31, 0)) : usb.ForeColor = Color.FromName(f_cols(31, 1))
        ueb.BackColor = Color.FromName(f_cols(32, 0)) : ueb.ForeColor = Color.FromName(f_cols(32, 1))
        uwb.BackColor = Color.FromName(f_cols(33, 0)) : uwb.ForeColor = Color.FromName(f_cols(33, 1))
        uneb.BackColor = Color.FromName(f_cols(34, 0)) : uneb.ForeColor = Color.FromName(f_cols(34, 1))
        unwb.BackColor = Color.FromName(f_cols(35, 0)) : unwb.ForeColor = Color.FromName(f_cols(35, 1))
        useb.BackColor = Color.FromName(f_cols(36, 0)) : useb.ForeColor = Color.FromName(f_cols(36, 1))
        uswb.BackColor = Color.FromName(f_cols(37, 0)) : uswb.ForeColor = Color.FromName(f_cols(37, 1))
        tb.BackColor = Color.FromName(f_cols(40, 0)) : tb.ForeColor = Color.FromName(f_cols(40, 1))
        uhdb.BackColor = Color.FromName(f_cols(41, 0)) : uhdb.ForeColor = Color.FromName(f_cols(41, 1))
        ucdb.BackColor = Color.FromName(f_cols(42, 0)) : ucdb.ForeColor = Color.FromName(f_cols(42, 1))
        fsb_fb.BackColor = Color.FromName(f_cols(43, 0)) : fsb_fb.ForeColor = Color.FromName(f_cols(43, 1))
        fsbd_fb.BackColor = Color.FromName(f_cols(44, 0)) : fsbd_fb.ForeColor = Color.FromName(f_cols(44, 1))

        ' Line numbers (cur_liner) and filter numbers (selected_f) are 1-based; selected_f = 0
        ' means no filter is selected.
        total_fields = 0 : cur_liner = 1 : selected_f = 0
        fsbar.Value = 1

        ' Copies the master slots into the working copy, so edits can be discarded on close
        ' without touching mfilters.
        tot_ffilters = tot_mfilters
        For ki As Byte = 0 To 9
            ffilters(ki) = mfilters(ki)
        Next
        ' Rebuilds the filter submenu so it has one item per working filter before update_menu
        ' labels them.
        update_filter_list()

        ' cur_mfilter is 1-based, so filter n lives in slot n - 1; hold_filter keeps the saved
        ' text alongside the one being edited.
        If tot_ffilters <> 0 And cur_mfilter <> 0 Then
            selected_f = cur_mfilter
            edit_mode = True
            edit_filter = ffilters(selected_f - 1)
            hold_filter = edit_filter
        End If

        set_field_box()

        dsp_selly()
        feedback = True

    End Sub
    ''' <summary>
    ''' Refreshes the menu: direction labels, the check marks for the wama mode, and one labelled
    ''' entry per working filter, with a tick on the selected one.
    ''' </summary>
    Private Sub update_menu()
        Dim tpmi As MenuItem
        menk_n.Text = "North: " & n_dt
        menk_s.Text = "South: " & s_dt
        menk_e.Text = "East: " & e_dt
        menk_w.Text = "West: " & w_dt
        menk_ne.Text = "North-East: " & ne_dt
        menk_nw.Text = "North-West: " & nw_dt
        menk_se.Text = "South-East: " & se_dt
        menk_sw.Text = "South-West: " & sw_dt
        use_asd.Checked = False : tms_m.Checked = False : tms_ms.Checked = False
        ' An empty wama unticks use_asd and disables both sub-options; "M" or "MS" enables both
        ' and ticks the matching one.
        If wama <> "" Then
            use_asd.Checked = True
            tms_m.Enabled = True : tms_ms.Enabled = True
        Else
            tms_m.Enabled = False : tms_ms.Enabled = False
        End If
        If wama = "M" Then tms_m.Checked = True
        If wama = "MS" Then tms_ms.Checked = True
        ' With no filters the single remaining item is relabelled "Empty" and the whole submenu is
        ' disabled. This relies on update_filter_list always leaving at least one item.
        If tot_ffilters = 0 Then
            tpmi = filly_main.MenuItems.Item(0)
            tpmi.Text = "Empty" : tpmi.Checked = False
            filly_main.Enabled = False
        Else
            filly_main.Enabled = True
            For ki As Byte = 0 To tot_ffilters - 1
                tpmi = filly_main.MenuItems.Item(ki)
                tpmi.Text = get_nammy(ffilters(ki)) : tpmi.Checked = False
                If selected_f <> 0 Then
                    ' selected_f is 1-based while ki is a 0-based menu index, hence the - 1.
                    If selected_f - 1 = ki Then tpmi.Checked = True
                End If
            Next
        End If
    End Sub
    ''' <summary>
    ''' Sizes the filter submenu to match tot_ffilters. It first strips every item except the first,
    ''' then adds tot_ffilters - 1 clones of filly_list. For example, 3 filters with 5 existing
    ''' items: 4 items are removed at index 1 and 2 clones are added, giving 3 items. With 0
    ''' filters, one item is left.
    ''' </summary>
    Private Sub update_filter_list()
        Dim tpmi As MenuItem
        Dim ki As Short
        If filly_main.MenuItems.Count > 1 Then
            For ki = 0 To filly_main.MenuItems.Count - 2
                ' Always removes at index 1, because the later items shift down after each
                ' removal; the loop runs Count - 1 times.
                filly_main.MenuItems.RemoveAt(1)
            Next
        End If
        If tot_ffilters > 1 Then
            For ki = 0 To tot_ffilters - 2
                tpmi = filly_list.CloneMenu
                filly_main.MenuItems.Add(tpmi)
            Next
        End If
    End Sub
    Private Sub Form4_Load(ByVal sender As System.Object, ByVal e As System.EventArgs) Handles MyBase.Load
        feedback = False
        starti()
        feedback = True
    End Sub
    ''' <summary>
    ''' Checks the filter being edited before it is saved, and shows an error box for the first rule
    ''' it breaks. It returns True at once when there are no filters or none is selected.
    ''' </summary>
    Private Function check_it() As Boolean
        If (tot_ffilters = 0) Or (selected_f = 0) Then Return True

        ' Non-empty text at position 20 marks the multi-stem detect option. That option rules out
        ' a stems field (code 5, the st_fb button) and needs a diameter field (code 4, the dia_fb
        ' button).
        If get_filly_text(20, edit_filter) <> "" Then
            If look_for_field(5) Then
                MsgBox("ERROR:  You have Selected the 'Multiple-Stem Detect Within Dia Field' AND have a stems Field selected." & nl & nl & "You can not use both functions!", MsgBoxStyle.Critical + MsgBoxStyle.OkOnly, "Save Changes")
                Return False
            End If
            If look_for_field(4) = False Then
                MsgBox("ERROR:  You have Selected the 'Multiple-Stem Detect Within Dia Field' BUT have not defined a Diameter Field!", MsgBoxStyle.Critical + MsgBoxStyle.OkOnly, "Save Changes")
                Return False
            End If
        End If

        If check_field_dup() = True Then
            MsgBox("ERROR:  One or more Fields (except ignore) are duplicated within the field listing.", MsgBoxStyle.Critical + MsgBoxStyle.OkOnly, "Save Changes")
            Return False
        End If

        ' The two strip strings must be both empty or both set; the nested test rejects the case
        ' where only one is empty.
        If get_start_ig(edit_filter) = "" Or get_end_ig(edit_filter) = "" Then
            If get_start_ig(edit_filter) = "" And get_end_ig(edit_filter) = "" Then
            Else
                MsgBox("ERROR:  One of the STRIP strings is empty. Both of these need to be defined or both must be empty.", MsgBoxStyle.Critical + MsgBoxStyle.OkOnly, "Save Changes")
                Return False
            End If
        End If

        Return True
    End Function
    ''' <summary>
    ''' Puts the filter text for field code fi into slot ki of the current filter.
    ''' </summary>
    Private Sub set_field(ByVal ki As Byte, ByVal fi As Byte)
        change_field(ki, filter_text(fi))
    End Sub
    ''' <summary>
    ''' Turns the clicked grid row (grid_mousey) into a slot within a line of cnt_fi fields, using
    ''' (grid_mousey - 2) mod tot with Int as floor. Example: tot = 5, grid_mousey = 13 gives mi1 =
    ''' 11 and suby = 2, so 11 - 10 = slot 1.
    ''' </summary>
    Private Function get_strop() As Byte
        Dim tot As Short, mi1 As Integer, suby As Integer

        tot = cnt_fi(edit_filter)
        mi1 = grid_mousey - 2
        suby = Int(mi1 / tot)

        mi1 -= (suby * tot)
        Return mi1
    End Function
    ''' <summary>
    ''' Each field button below passes the slot under the last grid click and its own field code to
    ''' set_field, then redraws.
    ''' </summary>
    Private Sub name_fb_Click(ByVal sender As System.Object, ByVal e As System.EventArgs) Handles name_fb.Click
        set_field(get_strop, 2)
        dsp_selly()
    End Sub
    Private Sub a_fb_Click(ByVal sender As System.Object, ByVal e As System.EventArgs) Handles a_fb.Click
        set_field(get_strop, 3)
        dsp_selly()
    End Sub
    Private Sub dia_fb_Click(ByVal sender As System.Object, ByVal e As System.EventArgs) Handles dia_fb.Click
        set_field(get_strop, 4)
        dsp_selly()
    End Sub
    Private Sub hgt_fb_Click(ByVal sender As System.Object, ByVal e As System.EventArgs) Handles hgt_fb.Click
        set_field(get_strop, 6)
        dsp_selly()
    End Sub
    Private Sub n_fb_Click(ByVal sender As System.Object, ByVal e As System.EventArgs) Handles n_fb.Click
        set_field(get_strop, 9)
        dsp_selly()
    End Sub
    Private Sub s_fb_Click(ByVal sender As System.Object, ByVal e As System.EventArgs) Handles s_fb.Click
        set_field(get_strop, 10)
        dsp_selly()
    End Sub
    Private Sub e_fb_Click(ByVal sender As System.Object, ByVal e As System.EventArgs) Handles e_fb.Click
        set_field(get_strop, 11)
        dsp_selly()
    End Sub
    Private Sub w_fb_Click(ByVal sender As System.Object, ByVal e As System.EventArgs) Handles w_fb.Click
        set_field(get_strop, 12)
        dsp_selly()
    End Sub
    Private Sub v_fb_Click(ByVal sender As System.Object, ByVal e As System.EventArgs) Handles tpo_fb.Click
        set_field(get_strop, 20)
        dsp_selly()
    End Sub
    Private Sub c_fb_Click(ByVal sender As System.Object, ByVal e As System.EventArgs) Handles c_fb.Click
        set_field(get_strop, 8)
        dsp_selly()
    End Sub
    ''' <summary>
    ''' Sets code 0 for the slot under the last grid click.
    ''' </summary>
    Private Sub Button7_Click(ByVal sender As System.Object, ByVal e As System.EventArgs)
        set_field(get_strop, 0)
        dsp_selly()
    End Sub
    ''' <summary>
    ''' Maps a left or middle click on the grid to a row and column. It updates grid_mousey,
    ''' cur_liner and box_sel and, in edit mode with a file open, reads the character under the
    ''' cursor.
    ''' </summary>
    Private Sub qb_MouseDown(ByVal sender As Object, ByVal e As System.Windows.Forms.MouseEventArgs) Handles qb.MouseDown

        Dim mip, kk As Integer

        ' Right clicks are ignored, leaving the current selection unchanged.
        If e.Button = MouseButtons.Right Then Exit Sub

        ' Row kk counts from the top scroll value. Example: grid_square = 20, e.Y = 45,
        ' fsbar.Value = 1 gives Int(40 / 20) + 1 = 3.
        kk = Int((e.Y - 5) / grid_square) + fsbar.Value
        If kk < 0 Then
        Else
            grid_mousey = kk + 1

            ' Continuing the example with cnt_fi = 3: grid_mousey = 4, cur_liner = Int(2 / 3) = 0
            ' and box_sel = 3 - 0 - 1 = 2. cur_liner then becomes 1-based on the next step.
            cur_liner = Int((grid_mousey - 2) / cnt_fi(edit_filter))
            box_sel = kk - (cur_liner * cnt_fi(edit_filter)) - 1

            cur_liner = cur_liner + 1
            ' A click in the label area to the left of the grid sets column 1.
            If e.X < xoffset Then grid_mousex = 1
            If kk <= total_fields Then
                ' Column within the row, measured from the grid's left edge at xoffset; it is kept
                ' only when 0 <= mip < grid_width.
                mip = Int((e.X - xoffset) / grid_square)
                If mip >= 0 And mip < grid_width Then
                    If edit_mode And file_open Then
                        ' The temp fields file is reopened and read line by line up to row kk, so
                        ' tp ends up holding that row's text; sr and tp are shared fields.
                        sr = New StreamReader(napp_path & "arborcad_fields_temp.tmp")
                        For ki As Integer = 1 To kk
                            tp = sr.ReadLine
                        Next
                        sr.Close()
                        ' Only a column inside that line's text is taken: grid_mouse gets the
                        ' character code at 1-based position mip + 1.
                        If mip < Len(tp) Then
                            grid_mousex = mip
                            grid_mouse = Asc(Mid(tp, mip + 1, 1))
                            dsp_selly()
                            Exit Sub
                        End If
                    End If
                End If
            End If
            dsp_selly()
        End If

    End Sub
    ''' <summary>
    ''' Passes 0 and an empty string to adda_f, resets the field box and reruns pro_import before
    ''' redrawing.
    ''' </summary>
    Private Sub afbut_Click(ByVal sender As System.Object, ByVal e As System.EventArgs)
        adda_f(0, "")
        set_field_box()
        pro_import()
        dsp_selly()
    End Sub
    ''' <summary>
    ''' Runs for both quit paths. With quit_type False (plain close) it offers to abandon changes.
    ''' With quit_type True (set by fm_aq) it confirms and then copies the working filters into the
    ''' master slots. Either way it may pick an active filter and then deletes the temp files.
    ''' </summary>
    Private Sub Form4_Closing(ByVal sender As System.Object, ByVal e As System.ComponentModel.CancelEventArgs) Handles Me.Closing
        Dim hit As Boolean

        If quit_type = False Then
            hit = False
            For ki As Byte = 0 To 9
                ' A change is any slot that differs or a different filter count; all 10 slots are
                ' compared.
                If mfilters(ki) <> ffilters(ki) Or tot_mfilters <> tot_ffilters Then hit = True : Exit For
            Next
            If hit Then
                tp = "You have made changes to the filters which will be lost." & nl & nl & "Do you wish to continue and LOSE your Filter changes?"
                If MsgBox(tp, MsgBoxStyle.YesNo, "Quit Filter Manager") = MsgBoxResult.No Then
                    ' Cancelling exits before the temp files are deleted, so the still-open editor
                    ' can keep using them.
                    e.Cancel = True : Exit Sub
                End If
            End If
        End If

        If quit_type = True Then
            ' Reset at once, so a cancelled accept falls back to the plain-close behaviour on the
            ' next close attempt.
            quit_type = False
            hit = False
            For ki As Byte = 0 To 9
                If mfilters(ki) <> ffilters(ki) Or tot_mfilters <> tot_ffilters Then hit = True : Exit For
            Next
            If hit Then
                tp = "You have made changes to the filters which will overwrite those stored within the ArborCAD program." & nl & nl & "Do you wish to continue and use these new settings?"
                If MsgBox(tp, MsgBoxStyle.YesNo, "Quit Filter Manager") = MsgBoxResult.No Then e.Cancel = True : Exit Sub
            End If
            ' All 10 master slots are blanked before the copy, so slots beyond the new count do
            ' not keep old filters.
            For ki As Byte = 0 To 9
                mfilters(ki) = ""
            Next
            tot_mfilters = tot_ffilters
            If tot_ffilters > 0 Then
                For ki As Byte = 0 To tot_ffilters - 1
                    mfilters(ki) = ffilters(ki)
                Next
            End If
        End If

        ' If no filter is active after closing, check_cur_filter may choose one. The user is told
        ' which one, by name, from the 1-based cur_mfilter.
        If cur_mfilter = 0 Then
            check_cur_filter()
            If cur_mfilter <> 0 Then
                MsgBox("The following filter has been made Active...." & nl & get_nammy(mfilters(cur_mfilter - 1)), MsgBoxStyle.Information, "Setting Active Filter")
            End If
        End If

        ' Errors are ignored so that a missing temp file does not stop the rest of the deletions
        ' or the close.
        On Error Resume Next
        Kill(napp_path & "arborcad_strip1_temp.tmp")
        Kill(napp_path & "arborcad_strip2_temp.tmp")
        Kill(napp_path & "arborcad_fields_temp.tmp")
        Kill(napp_path & "arborcad_source_temp.tmp")
        Kill(napp_path & "arborcad_holdsource_temp.tmp")

    End Sub
    Private Sub tag_fb_Click_1(ByVal sender As System.Object, ByVal e As System.EventArgs) Handles tag_fb.Click
        set_field(get_strop, 1)
        dsp_selly()
    End Sub

    ''' <summary>
    ''' Moves up one line and scrolls to its first row, (cur_liner - 1) * cnt_fi + 1. Example:
    ''' cnt_fi = 4, cur_liner 4 to 3 gives row 9. Setting fsbar.Value triggers the redraw through
    ''' fsbar_ValueChanged.
    ''' </summary>
    Private Sub pl_but_Click(ByVal sender As System.Object, ByVal e As System.EventArgs) Handles pl_but.Click

        Dim tyy As Int16

        cur_liner -= 1
        If cur_liner < 1 Then cur_liner = 1
        tyy = ((cur_liner - 1) * cnt_fi(edit_filter)) + 1
        If tyy < 1 Then tyy = 1
        fsbar.Value = tyy

    End Sub
    Private Sub nl_but_Click(ByVal sender As System.Object, ByVal e As System.EventArgs) Handles nl_but.Click

        Dim tyy As Int16, tff As Int16

        ' Last line that is full, by integer division. Example: total_fields = 10, cnt_fi = 4
        ' gives 2, so cur_liner is capped at 2.
        tyy = Int(total_fields / cnt_fi(edit_filter))

        cur_liner += 1
        If cur_liner > tyy Then cur_liner = tyy

        tff = ((cur_liner - 1) * cnt_fi(edit_filter)) + 1
        ' If no full line exists, tyy and cur_liner are 0, giving a negative row; the clamp keeps
        ' the scroll at row 1.
        If tff < 1 Then tff = 1

        fsbar.Value = tff

    End Sub
    Private Sub fsbar_Scroll(ByVal sender As System.Object, ByVal e As System.Windows.Forms.ScrollEventArgs) Handles fsbar.Scroll
    End Sub
    Private Sub fsbar_ValueChanged(ByVal sender As System.Object, ByVal e As System.EventArgs) Handles fsbar.ValueChanged
        ' Redraws on scroll only after starti has finished and set feedback to True.
        If feedback = False Then Exit Sub
        dsp_selly()
    End Sub
    ''' <summary>
    ''' Sets code 17 for the slot under the last grid click.
    ''' </summary>
    Private Sub Button3_Click(ByVal sender As System.Object, ByVal e As System.EventArgs)
        set_field(get_strop, 17)
        dsp_selly()
    End Sub
    Private Sub qb_MouseMove(ByVal sender As Object, ByVal e As System.Windows.Forms.MouseEventArgs) Handles qb.MouseMove
        ' The cursor shows whether clicks on the grid can edit: an arrow in edit mode, otherwise
        ' the No symbol.
        If edit_mode Then Cursor.Current = Cursors.Arrow Else Cursor.Current = Cursors.No
    End Sub
    Private Sub Button10_Click(ByVal sender As System.Object, ByVal e As System.EventArgs) Handles st_fb.Click
        set_field(get_strop, 5)
        dsp_selly()
    End Sub
    Private Sub Button4_Click_4(ByVal sender As System.Object, ByVal e As System.EventArgs) Handles hgt2_fb.Click
        set_field(get_strop, 7)
        dsp_selly()
    End Sub
    Private Sub Button5_Click_1(ByVal sender As System.Object, ByVal e As System.EventArgs) Handles le_fb.Click
        set_field(get_strop, 21)
        dsp_selly()
    End Sub
    Private Sub Button6_Click_1(ByVal sender As System.Object, ByVal e As System.EventArgs) Handles pc_fb.Click
        set_field(get_strop, 22)
        dsp_selly()
    End Sub
    Private Sub MenuItem23_Click(ByVal sender As System.Object, ByVal e As System.EventArgs) Handles fm_ifs.Click
        ' Import mode 0 here and mode 1 in the next handler. On success the status bar shows the
        ' selected filter's separator, or nothing if none is selected. The data is then
        ' reprocessed with total_fields reset to 1.
        If import_file(0) = True Then
            If selected_f = 0 Then
                sbar_sep.Text = ""
            Else
                sbar_sep.Text = get_seppy(edit_filter)
            End If
            total_fields = 1 : pro_import()
        End If
        dsp_selly()
    End Sub
    Private Sub MenuItem24_Click(ByVal sender As System.Object, ByVal e As System.EventArgs) Handles fm_pfs.Click
        If import_file(1) = True Then
            If selected_f = 0 Then
                sbar_sep.Text = ""
            Else
                sbar_sep.Text = get_seppy(edit_filter)
            End If
            total_fields = 1 : pro_import()
        End If
        dsp_selly()
    End Sub

#Region "Menu"
    Private Sub MenuItem28_Click(ByVal sender As System.Object, ByVal e As System.EventArgs) Handles MenuItem28.Click
        Close()
    End Sub
    ''' <summary>
    ''' Writes the edited text back to its working slot and marks it as the saved version. It needs
    ''' selected_f &gt;= 1.
    ''' </summary>
    Private Sub savea_filter()
        ffilters(selected_f - 1) = edit_filter
        hold_filter = edit_filter
        edit_mode = False
    End Sub
    ''' <summary>
    ''' Accept and quit: saves and checks the open edit first, and a failed check stops the close.
    ''' It then makes the selected filter active and sets quit_type, so Form4_Closing writes the
    ''' working filters to the master slots.
    ''' </summary>
    Private Sub MenuItem27_Click(ByVal sender As System.Object, ByVal e As System.EventArgs) Handles fm_aq.Click

        If edit_mode = True Then
            If check_it() = False Then Exit Sub
            savea_filter()
            update_filter_list()
            set_field_box()
            dsp_selly()
        End If

        If selected_f <> 0 Then
            cur_mfilter = selected_f
        End If

        quit_type = True
        Close()

    End Sub
    Private Sub MenuItem10_Click(ByVal sender As System.Object, ByVal e As System.EventArgs) Handles men_name.Click
        ' Names are stored in upper case. If the entry equals ibr, the rename is dropped;
        ' chk_filter_name can also reject the name, leaving the filter unchanged.
        tp = edit_box("Enter New Name for Filter", get_nammy(edit_filter)).ToUpper
        If tp = ibr Then Exit Sub
        If chk_filter_name(tp) = False Then Exit Sub
        sbar_name.Text = tp
        ' edit_filter is rebuilt by make_filter after the status bar shows the new name, and the
        ' view is then redrawn.
        edit_filter = make_filter(edit_filter)
        dsp_selly()
    End Sub
#End Region

End Class
