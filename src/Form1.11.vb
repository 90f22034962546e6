' Event handlers for the main schedule form: most buttons and menu items confirm with the user,
' then hand the whole schedule to modify_all with a numeric operation code. The form is disabled
' around each bulk call and redrawn afterwards with dsp_scrn or dsp_scrn_check. The analysis panel
' turns each ticked box into one do_a_ana call, and results are reported through the send_xmess
' message list. mess_lb_SelectedIndexChanged reads a message line back to find and show the row it
' names. The edit fields re-check their input on every focus or text change, and the handlers
' share form-level state such as tp, nl, current_tree and changes.
Imports System.IO.Directory
Imports System.IO.Path
Imports System.Drawing
Imports System.Drawing.Color
Imports System.Drawing.Drawing2D
Imports System.Drawing.Drawing2D.FillMode
Imports System.Windows.Forms.DockStyle
Imports Microsoft.VisualBasic.FileIO.FileSystem

Partial Friend Class Form1
    Inherits System.Windows.Forms.Form

#Region "   Form Design Code Defines"

#End Region

    Private Sub Button50_Click(ByVal sender As System.Object, ByVal e As System.EventArgs) Handles Button50.Click
        ' With On Error Resume Next, any runtime error skips to the next statement. For example,
        ' Kill raising an error because the temp file does not exist does not stop the handler.
        On Error Resume Next

        ' The temp file is deleted first, so the chk_openable test below cannot be passed by a
        ' file left over from an earlier run.
        Kill(napp_path & "arborcad_hold_xy_array.tmp")

        ' When loagup(5, "") returns False, the whole compare branch is skipped and control falls
        ' through to the edit-and-redraw path at the end.
        If loagup(5, "") = True Then

            If chk_openable(napp_path & "arborcad_hold_xy_array.tmp") = False Then
                MsgBox("Can not Proceed. Can not build tag array. The target file may be empty?", MsgBoxStyle.Critical, "Error")
                Exit Sub
            End If

            Dim res As MsgBoxResult
            ' The prompt is built in the shared tp string. Its middle sentence depends on mall,
            ' which also chooses the operation code used below.
            tp = "The Existing Schedule within ArborCAD will now be compared against the selected external file." & nl
            tp = tp & "You have selected to Mark all Existing Rows if they "
            If mall.Checked = True Then
                tp = tp & "are ALSO found within the selected external file." & nl
            Else
                tp = tp & "are NOT found within the selected external file." & nl
            End If
            tp = tp & "Existing Marks will be cancelled." & nl & nl
            tp = tp & "Do you wish to proceed?"
            res = MsgBox(tp, MsgBoxStyle.YesNo, "Compare Tag Numbers")
            If res = MsgBoxResult.No Then Exit Sub

            ' The form stays disabled for the full modify_all pass and is re-enabled only after
            ' the mark count message. Code 7888 is used when mall is ticked and 7889 when it is
            ' not.
            disable_form(0, False)
            If mall.Checked = True Then
                modify_all(True, 7888, 0, 0, "Compare Tag Numbers", "")
            Else
                modify_all(True, 7889, 0, 0, "Compare Tag Numbers", "")
            End If
            do_mark_count_message()

            disable_form(0, True)

            dsp_scrn()

            Exit Sub
        End If

        ' act_edit is called only when main_cont is 1 and the first tab of tcc is selected. The
        ' screen is redrawn either way.
        If main_cont = 1 And tcc.SelectedIndex = 0 Then act_edit()
        dsp_scrn()
    End Sub

    Private Sub Panel30_Paint(ByVal sender As System.Object, ByVal e As System.Windows.Forms.PaintEventArgs) Handles es_hgt_pan.Paint

    End Sub

    Private Sub Button51_Click_1(ByVal sender As System.Object, ByVal e As System.EventArgs) Handles Button51.Click
        ' ret_edit is called before the tree is reloaded and again after the tag box and type are
        ' reset, then do_commander runs last.
        ret_edit()

        loadup_tree(current_tree)

        Dim xp As String
        Dim nx As Integer
        xp = get_main_poz(hold_file(0), 0)
        do_nrb()

        ' Val turns the value from get_main_poz into a number, so non-numeric text gives 0. A
        ' result of 0 leaves the tag box blank; otherwise the box shows the next number, e.g. "42"
        ' gives 43.
        nx = Val(xp)
        If nx = 0 Then
            tag_tb.Text = ""
        Else
            tag_tb.Text = CStr(nx + 1)
        End If
        typ_combo.SelectedIndex = 0

        ret_edit()
        do_commander()
    End Sub

    Private Sub Button52_Click(ByVal sender As System.Object, ByVal e As System.EventArgs) Handles Button52.Click
        Dim xp As Integer
        ' The selected type text is mapped to a number, and a negative result is clamped to 0.
        ' modify_all then runs without marking (first argument False) with code 120, and its
        ' return value plus one is offered as the next tag, e.g. 57 gives 58.
        tp = getad(1, typ_combo.SelectedIndex)
        xp = get_type_as_num(tp)
        If xp < 0 Then xp = 0
        xp = modify_all(False, 120, xp, 0, "Modify", "")
        tag_tb.Text = CStr(xp + 1)
    End Sub

    Private Sub Button53_Click(ByVal sender As System.Object, ByVal e As System.EventArgs) Handles Button53.Click
        ' The north current-spread value is copied to the south, east and west boxes. Each
        ' assignment fires that box's TextChanged and so chk_edit_err.
        css_co.Text = csn_co.Text
        cse_co.Text = csn_co.Text
        csw_co.Text = csn_co.Text
    End Sub

    ''' <summary>
    ''' Adds the su_combo offset to a spread value. When su_combo is blank the input is returned
    ''' unchanged, text included. Otherwise both parts go through Val, so "3.5" with offset "1.5"
    ''' returns 5, and non-numeric input counts as 0, so "abc" with "2" returns 2.
    ''' </summary>
    Private Function quicky(ByVal qu As String) As String
        Dim sup As Double
        If Trim$(su_combo.Text) <> "" Then
            sup = Val(qu) + Val(su_combo.Text)
            quicky = sup
            Exit Function
        End If
        quicky = qu
    End Function

    Private Sub s_dxf2b_Click(ByVal sender As System.Object, ByVal e As System.EventArgs) Handles s_dxf2b.Click
        ' With no DXF entries loaded there is nothing to compare, so the tag comparison is not
        ' started.
        If dxf_array_count = 0 Then Exit Sub
        sement(4)
        compare_tags2()
    End Sub

    Private Sub ToolStripMenuItem2_Click_2(ByVal sender As System.Object, ByVal e As System.EventArgs) Handles ToolStripMenuItem2.Click
        sement(6)
    End Sub

    Private Sub Button55_Click(ByVal sender As System.Object, ByVal e As System.EventArgs) Handles Button55.Click

        ' At least one of the sixteen analysis options must be ticked: the fourteen ana_ boxes
        ' plus the two tag checks m1q and m2q. The groups are joined with AndAlso, so the later
        ' groups are evaluated only while every earlier box is unticked.
        If (ana_ec.Checked = False And ana_uc.Checked = False And ana_xyp.Checked = False And ana_diah.Checked = False And ana_diac.Checked = False And ana_diaa.Checked = False) AndAlso (ana_diaa2.Checked = False And ana_hgta.Checked = False And ana_hgtc.Checked = False And ana_lec.Checked = False And ana_diak.Checked = False And ana_d.Checked = False) AndAlso (ana_diah2.Checked = False And ana_diac2.Checked = False) AndAlso (m1q.Checked = False And m2q.Checked = False) Then
            MsgBox("You must select an item for analysis!", MsgBoxStyle.Exclamation, "Error")
            Exit Sub
        End If


        clr_xmess()
        sement(4)
        ' All rows are unmarked once, before any analysis runs. Marks from each ticked analysis
        ' then add up in the same run and are not cleared between analyses.
        modify_all(True, 4, 0, 0, "UnMark ALL Rows", "")
        send_xmess("Starting the Analysis Process  (any matches will be marked).", 2)

        disable_form(0, False)

        ' The analyses run in this fixed order, each independently. The threshold variables are
        ' passed as the two codes that do_a_ana forwards to modify_all.
        If ana_ec.Checked = True Then do_a_ana(1250, "Analysing Existing Canopy Extents", anal_ec_val, 0, ana_ec.Text)
        If ana_uc.Checked = True Then do_a_ana(1251, "Analysing Ultimate Canopy Extents", anal_uc_val, 0, ana_uc.Text)
        ' X/Y proximity is passed only the code 777, with no thresholds or description, because
        ' do_a_ana handles 777 separately.
        If ana_xyp.Checked = True Then do_a_ana(777, "Analysing X/Y Proximity")
        If ana_diah.Checked = True Then do_a_ana(1252, "Analysing Diameter against Height", anal_dh_val1, anal_dh_val2, ana_diah.Text)
        If ana_diah2.Checked = True Then do_a_ana(1262, "Analysing Diameter against Height", anal_dh_val3, anal_dh_val4, ana_diah2.Text)
        If ana_diac.Checked = True Then do_a_ana(1253, "Analysing Diameter against Maximum Canopy Spread", anal_dc_val1, anal_dc_val2, ana_diac.Text)
        If ana_diac2.Checked = True Then do_a_ana(1263, "Analysing Diameter against Maximum Canopy Spread", anal_dc_val3, anal_dc_val4, ana_diac2.Text)
        If ana_diaa.Checked = True Then do_a_ana(1254, "Analysing Diameter against Age", anal_da_val1, 0, ana_diaa.Text)
        If ana_diaa2.Checked = True Then do_a_ana(1264, "Analysing Diameter against Age", anal_da_val2, 0, ana_diaa2.Text)
        If ana_hgta.Checked = True Then do_a_ana(1255, "Analysing Height against Age", anal_ha_val1, 0, ana_hgta.Text)
        If ana_hgtc.Checked = True Then do_a_ana(1256, "Analysing Height against Canopy Spread", anal_hc_val1, anal_hc_val2, ana_hgtc.Text)
        If ana_lec.Checked = True Then do_a_ana(1257, "Analysing Life Expectancy against Category", 0, 0, ana_lec.Text)
        If ana_diak.Checked = True Then do_a_ana(1258, "Analysing Diameter against Category", anal_dk_val1, 0, ana_diak.Text)
        If ana_d.Checked = True Then do_a_ana(1259, "Analysing Diameter", anal_d_val1, 0, ana_d.Text)
        If m2q.Checked = True Then do_a_ana(119, "Analysing Tree Tag Numbers", 0, 0, "Check for Missing Tree Tag Numbers.")
        If m1q.Checked = True Then do_a_ana(118, "Analysing Tag Numbers", 0, 0, "Compile list of Duplicated Tags")

        ' Two blank message lines close the run before the form is re-enabled and redrawn.
        send_xmess("", 0)
        send_xmess("", 0)


        disable_form(0, True)

        dsp_scrn()
    End Sub

    ''' <summary>
    ''' Runs one analysis and writes its result count to the message list. When odm is ticked, the
    ''' separator, heading and description lines are suppressed, and the completion line appears
    ''' only if the count is non-zero. When odm is unticked, "Completed with 0 results." is still
    ''' shown.
    ''' </summary>
    Private Function do_a_ana(ByVal kode As Short, ByVal tux As String, Optional ByVal kod1 As Short = 0, Optional ByVal kod2 As Short = 0, Optional ByVal nik As String = "") As Integer
        Dim dspy As Integer

        If odm.Checked = False Then send_xmess("--------------------------------", 0)
        If odm.Checked = False Then send_xmess(tux & "...", 0)
        Dim rq As Integer
        ' Code 777 first loads the X/Y positions through modify_all and then counts matches with
        ' scan_dup_array, using anal_xyp_val as the distance. This path never prints the nik
        ' description or the extra blank line.
        If kode = 777 Then
            modify_all(True, 777, 0, 0, "Loading X/Y Positions...", "")
            dspy = scan_dup_array(False, 1, anal_xyp_val)
        Else
            If odm.Checked = False Then send_xmess(nik, 0)
            ' Every other code goes straight to modify_all, with kod1 and kod2 as the thresholds.
            ' Its return value is the result count, and a blank line is added when it is non-zero.
            dspy = modify_all(True, kode, kod1, kod2, tux, nik)
            If dspy <> 0 Then send_xmess("", 0)
        End If
        If odm.Checked = False Then
            send_xmess("Completed with " & dspy & " results.", 2)
        Else ' If display was off, only print if there are results found
            If dspy <> 0 Then send_xmess("Completed with " & dspy & " results.", 2)
        End If
        Return rq
    End Function

    ''' <summary>
    ''' Every GotFocus and TextChanged handler for the tree edit fields in this file calls
    ''' chk_edit_err, so entry errors are re-checked on each keystroke and whenever a field is
    ''' entered.
    ''' </summary>
    Private Sub cat_combo_GotFocus(ByVal sender As System.Object, ByVal e As System.EventArgs) Handles cat_combo.GotFocus
        chk_edit_err()
    End Sub

    Private Sub cat_combo_TextChanged(ByVal sender As System.Object, ByVal e As System.EventArgs) Handles cat_combo.TextChanged
        chk_edit_err()
    End Sub

    Private Sub cat_combo_SelectedIndexChanged(ByVal sender As System.Object, ByVal e As System.EventArgs) Handles cat_combo.SelectedIndexChanged

    End Sub

    Private Sub uhgt_combo_GotFocus(ByVal sender As System.Object, ByVal e As System.EventArgs) Handles uhgt_combo.GotFocus
        chk_edit_err()
    End Sub

    Private Sub uhgt_combo_TextChanged(ByVal sender As System.Object, ByVal e As System.EventArgs) Handles uhgt_combo.TextChanged
        chk_edit_err()
    End Sub


    Private Sub lhgt_combo_GotFocus(ByVal sender As System.Object, ByVal e As System.EventArgs) Handles lhgt_combo.GotFocus
        chk_edit_err()
    End Sub

    Private Sub lhgt_combo_TextChanged(ByVal sender As System.Object, ByVal e As System.EventArgs) Handles lhgt_combo.TextChanged
        chk_edit_err()
    End Sub

    Private Sub hgt_combo_GotFocus(ByVal sender As System.Object, ByVal e As System.EventArgs) Handles hgt_combo.GotFocus
        chk_edit_err()
    End Sub

    Private Sub hgt_combo_TextChanged(ByVal sender As System.Object, ByVal e As System.EventArgs) Handles hgt_combo.TextChanged
        ' Only hgt_combo and uhd_co call update_pat before the error check.
        update_pat()
        chk_edit_err()
    End Sub

    Private Sub csw_co_GotFocus(ByVal sender As System.Object, ByVal e As System.EventArgs) Handles csw_co.GotFocus
        chk_edit_err()
    End Sub

    Private Sub ComboBox3_SelectedIndexChanged(ByVal sender As System.Object, ByVal e As System.EventArgs) Handles csw_co.SelectedIndexChanged

    End Sub

    Private Sub lhgt_combo_SelectedIndexChanged(ByVal sender As System.Object, ByVal e As System.EventArgs) Handles lhgt_combo.SelectedIndexChanged

    End Sub

    Private Sub cse_co_GotFocus(ByVal sender As System.Object, ByVal e As System.EventArgs) Handles cse_co.GotFocus
        chk_edit_err()
    End Sub

    Private Sub cse_co_TextChanged(ByVal sender As System.Object, ByVal e As System.EventArgs) Handles cse_co.TextChanged
        chk_edit_err()
    End Sub


    Private Sub csn_co_GotFocus(ByVal sender As System.Object, ByVal e As System.EventArgs) Handles csn_co.GotFocus
        chk_edit_err()
    End Sub


    Private Sub csn_co_TextChanged(ByVal sender As System.Object, ByVal e As System.EventArgs) Handles csn_co.TextChanged
        chk_edit_err()
    End Sub

    Private Sub css_co_GotFocus(ByVal sender As System.Object, ByVal e As System.EventArgs) Handles css_co.GotFocus
        chk_edit_err()
    End Sub

    Private Sub css_co_TextChanged(ByVal sender As System.Object, ByVal e As System.EventArgs) Handles css_co.TextChanged
        chk_edit_err()
    End Sub

    Private Sub csw_co_TextChanged(ByVal sender As System.Object, ByVal e As System.EventArgs) Handles csw_co.TextChanged
        chk_edit_err()
    End Sub

    Private Sub uw_co_GotFocus(ByVal sender As System.Object, ByVal e As System.EventArgs) Handles uw_co.GotFocus
        chk_edit_err()
    End Sub

    Private Sub ComboBox3_SelectedIndexChanged_1(ByVal sender As System.Object, ByVal e As System.EventArgs) Handles uw_co.SelectedIndexChanged

    End Sub

    Private Sub un_co_TextChanged(ByVal sender As System.Object, ByVal e As System.EventArgs) Handles un_co.TextChanged
        chk_edit_err()
    End Sub

    Private Sub ue_co_TextChanged(ByVal sender As System.Object, ByVal e As System.EventArgs) Handles ue_co.TextChanged
        chk_edit_err()
    End Sub

    Private Sub us_co_TextChanged(ByVal sender As System.Object, ByVal e As System.EventArgs) Handles us_co.TextChanged
        chk_edit_err()
    End Sub

    Private Sub uw_co_TextChanged(ByVal sender As System.Object, ByVal e As System.EventArgs) Handles uw_co.TextChanged
        chk_edit_err()
    End Sub

    Private Sub csn_co_SelectedIndexChanged(ByVal sender As System.Object, ByVal e As System.EventArgs) Handles csn_co.SelectedIndexChanged

    End Sub

    Private Sub uhd_co_GotFocus(ByVal sender As System.Object, ByVal e As System.EventArgs) Handles uhd_co.GotFocus
        chk_edit_err()
    End Sub

    Private Sub uhd_co_SelectedIndexChanged(ByVal sender As System.Object, ByVal e As System.EventArgs) Handles uhd_co.SelectedIndexChanged

    End Sub

    Private Sub uhd_co_TextChanged(ByVal sender As System.Object, ByVal e As System.EventArgs) Handles uhd_co.TextChanged
        update_pat()
        chk_edit_err()
    End Sub

    Private Sub ucd_co_TextChanged(ByVal sender As System.Object, ByVal e As System.EventArgs) Handles ucd_co.TextChanged
        chk_edit_err()
    End Sub

    Private Sub une_co_TextChanged(ByVal sender As System.Object, ByVal e As System.EventArgs) Handles une_co.TextChanged
        chk_edit_err()
    End Sub

    Private Sub unw_co_TextChanged(ByVal sender As System.Object, ByVal e As System.EventArgs) Handles unw_co.TextChanged
        chk_edit_err()
    End Sub

    Private Sub use_co_TextChanged(ByVal sender As System.Object, ByVal e As System.EventArgs) Handles use_co.TextChanged
        chk_edit_err()
    End Sub

    Private Sub usw_co_TextChanged(ByVal sender As System.Object, ByVal e As System.EventArgs) Handles usw_co.TextChanged
        chk_edit_err()
    End Sub

    Private Sub csne_co_TextChanged(ByVal sender As System.Object, ByVal e As System.EventArgs) Handles csne_co.TextChanged
        chk_edit_err()
    End Sub

    Private Sub csnw_co_TextChanged(ByVal sender As System.Object, ByVal e As System.EventArgs) Handles csnw_co.TextChanged
        chk_edit_err()
    End Sub

    Private Sub csse_co_TextChanged(ByVal sender As System.Object, ByVal e As System.EventArgs) Handles csse_co.TextChanged
        chk_edit_err()
    End Sub

    Private Sub cssw_co_TextChanged(ByVal sender As System.Object, ByVal e As System.EventArgs) Handles cssw_co.TextChanged
        chk_edit_err()
    End Sub

    Private Sub une_co_SelectedIndexChanged(ByVal sender As System.Object, ByVal e As System.EventArgs) Handles une_co.SelectedIndexChanged

    End Sub

    Private Sub unw_co_SelectedIndexChanged(ByVal sender As System.Object, ByVal e As System.EventArgs) Handles unw_co.SelectedIndexChanged

    End Sub

    Private Sub mess_lb_SelectedIndexChanged(ByVal sender As System.Object, ByVal e As System.EventArgs) Handles mess_lb.SelectedIndexChanged
        ' Changing an item's text further down can raise this event again, so a cleared selection
        ' (-1) is rejected first.
        If mess_lb.SelectedIndex < 0 Then Exit Sub

        Dim stk As String
        Dim j As Integer
        Dim res_goto As String = ""

        stk = mess_lb.Items(mess_lb.SelectedIndex)
        If stk = "" Then Exit Sub
        ' A usable line needs at least a one-character code, a space, one tag character and a tab,
        ' which is why anything shorter than four characters is ignored.
        If Len(stk) < 4 Then Exit Sub
        ' The tag runs from position 3 up to the first tab. If a space comes first, no tag is
        ' taken. For "T 123<tab>..." the tab is found at position 6, so res_goto is Mid$(stk, 3,
        ' 3) = "123".
        If Mid$(stk, 2, 1) = " " Then
            For j = 3 To Len(stk) Step 1
                '1 T    1
                If Mid$(stk, j, 1) = " " Then
                    Exit For
                End If

                If Mid$(stk, j, 1) = vbTab Then
                    res_goto = Mid$(stk, 3, j - 3)
                    Exit For
                End If
            Next j
            If res_goto = "" Then Exit Sub

            disable_form(0, False)
            ' The character code of the line's first character is passed along with the tag text.
            ' modify_all code 40 returns the matching row number, or 0 when no row matches.
            j = modify_all(True, 40, 0, Asc(Mid$(stk, 1, 1)), "Locate Tag Number", res_goto)
            disable_form(0, True)
            If j = 0 Then
                ' The clicked message is overwritten with "Not Found" so the failed lookup stays
                ' visible in the list.
                mess_lb.Items(mess_lb.SelectedIndex) = "Not Found"
                Exit Sub
            End If
            current_tree = j
            ' The found row becomes current_tree, and set_view receives the row minus three, never
            ' less than 1. Row 10 gives 7, while rows 1 to 3 all give 1.
            If j - 3 < 1 Then j = 4
            set_view(j - 3)
        End If
    End Sub

    Private Sub Button56_Click(ByVal sender As System.Object, ByVal e As System.EventArgs) Handles Button56.Click
        proset(2, False)

    End Sub

    Private Sub uhgt_combo_SelectedIndexChanged(ByVal sender As System.Object, ByVal e As System.EventArgs) Handles uhgt_combo.SelectedIndexChanged

    End Sub

    Private Sub hgt_combo_SelectedIndexChanged(ByVal sender As System.Object, ByVal e As System.EventArgs) Handles hgt_combo.SelectedIndexChanged

    End Sub

    Private Sub Button57_Click(ByVal sender As System.Object, ByVal e As System.EventArgs) Handles Button57.Click
        snippet("ANA_EC")
    End Sub

    Private Sub Button58_Click(ByVal sender As System.Object, ByVal e As System.EventArgs) Handles Button58.Click
        snippet("ANA_UC")
    End Sub

    Private Sub Button59_Click(ByVal sender As System.Object, ByVal e As System.EventArgs) Handles Button59.Click
        fred(True)
    End Sub

    ''' <summary>
    ''' Ticks or clears the fourteen ana_ analysis boxes. It does not touch the tag checks m1q and
    ''' m2q, so Select All and Clear All leave those as they were.
    ''' </summary>
    Private Sub fred(ByVal vg As Boolean)
        ana_ec.Checked = vg
        ana_uc.Checked = vg
        ana_xyp.Checked = vg
        ana_diah.Checked = vg
        ana_diac.Checked = vg
        ana_diaa.Checked = vg
        ana_diaa2.Checked = vg
        ana_hgta.Checked = vg
        ana_hgtc.Checked = vg
        ana_lec.Checked = vg
        ana_diak.Checked = vg
        ana_d.Checked = vg
        ana_diah2.Checked = vg
        ana_diac2.Checked = vg
    End Sub

    Private Sub Button60_Click(ByVal sender As System.Object, ByVal e As System.EventArgs) Handles Button60.Click
        fred(False)
    End Sub

    Private Sub su_combo_SelectedIndexChanged(ByVal sender As System.Object, ByVal e As System.EventArgs) Handles su_combo.SelectedIndexChanged

    End Sub

    Private Sub Button54_Click(ByVal sender As System.Object, ByVal e As System.EventArgs) Handles Button54.Click
        ' Each ultimate spread is set to the matching current spread plus the su_combo offset
        ' (north to north, south to south, and so on). quicky returns the value unchanged when no
        ' offset is given.
        un_co.Text = quicky(csn_co.Text)
        us_co.Text = quicky(css_co.Text)
        ue_co.Text = quicky(cse_co.Text)
        uw_co.Text = quicky(csw_co.Text)

    End Sub

    Private Sub Button61_Click(ByVal sender As System.Object, ByVal e As System.EventArgs) Handles Button61.Click
        MsgBox(get_plot_req(), MsgBoxStyle.Information, "Your Current Plot Settings")
    End Sub


    Private Sub Button62_Click(ByVal sender As System.Object, ByVal e As System.EventArgs)
        tcc2.SelectedIndex = 1
    End Sub

    ''' <summary>
    ''' The next-error button and its menu item pass the row after current_tree, while the
    ''' previous-error button and its menu item both pass -1. Each path calls ret_edit first and
    ''' redraws afterwards.
    ''' </summary>
    Private Sub Button64_Click(ByVal sender As System.Object, ByVal e As System.EventArgs) Handles Button64.Click, gne_menu.Click
        ret_edit()
        show_error(current_tree + 1, True)
        dsp_scrn()
    End Sub

    Private Sub Button63_Click(ByVal sender As System.Object, ByVal e As System.EventArgs) Handles Button63.Click
        ret_edit()
        show_error(-1, True)
        dsp_scrn()
    End Sub

    Private Sub ToolStripMenuItem4_Click_1(ByVal sender As System.Object, ByVal e As System.EventArgs) Handles gpe_menu.Click
        ret_edit()
        show_error(-1, True)
        dsp_scrn()
    End Sub

    Private Sub br_combo_GotFocus(ByVal sender As System.Object, ByVal e As System.EventArgs) Handles br_combo.GotFocus
        chk_edit_err()
    End Sub

    Private Sub br_combo_TextChanged(ByVal sender As System.Object, ByVal e As System.EventArgs) Handles br_combo.TextChanged
        chk_edit_err()
    End Sub

    Private Sub Button24_Click(ByVal sender As System.Object, ByVal e As System.EventArgs) Handles Button24.Click
        snippet("Exp_1")
    End Sub

    Private Sub plot_but_Click(ByVal sender As System.Object, ByVal e As System.EventArgs) Handles plot_am.Click

        select_runna(0)
    End Sub


    Private Sub Button20_Click_1(ByVal sender As System.Object, ByVal e As System.EventArgs) Handles Button20.Click
        snippet("ANA_LEC")
    End Sub

    Private Sub ToolStripMenuItem5_Click_1(ByVal sender As System.Object, ByVal e As System.EventArgs) Handles get_mfp.Click
        get_mnup()
    End Sub

    Private Sub get_mnup()
        ' Errors are suppressed here too, so a bad path from get_ot makes the routine end without
        ' a message.
        On Error Resume Next
        Dim pa As String
        Dim tp As String
        pa = get_ot(0, 0)
        ' Dir returns an empty string when no normal file matches the path. In that case nothing
        ' is copied and no message is shown.
        tp = Dir(pa, FileAttribute.Normal)
        If tp = "" Then Exit Sub
        ' The True argument keeps the path on the clipboard after the application exits.
        Clipboard.SetDataObject(pa, True)
        MsgBox("The Remote toolbar MNU file pathname has been saved to the clipboard. Simply paste this into the AutoCAD custom browser (see manual).", MsgBoxStyle.Information)

    End Sub

    Private Sub CreateErrorReportToolStripMenuItem1_Click(ByVal sender As System.Object, ByVal e As System.EventArgs) Handles CreateErrorReportToolStripMenuItem1.Click, CreateErrorReportToolStripMenuItem.Click
        ret_edit()
        sement(4)
        ' The error report and both summary handlers follow the same order: commit the current
        ' edit, call sement(4), write to the message box, then redraw.
        chk_all_errorz(True, True, 2, False, False, False)
        dsp_scrn()
    End Sub

    Private Sub ToolStripMenuItem5_Click_2(ByVal sender As System.Object, ByVal e As System.EventArgs) Handles ToolStripMenuItem5.Click
        ret_edit()
        sement(4)
        clear_mess_box()
        send_mult_xmess(get_summary())
        dsp_scrn()
    End Sub

    Private Sub Button68_Click(ByVal sender As System.Object, ByVal e As System.EventArgs) Handles Button68.Click
        ret_edit()
        sement(4)
        clear_mess_box()
        send_mult_xmess(get_summary())
        dsp_scrn()
    End Sub

    Private Sub mid_tn_CheckedChanged(ByVal sender As System.Object, ByVal e As System.EventArgs) Handles mid_tn.CheckedChanged
        update_menu()
    End Sub

    Private Sub Button69_Click(ByVal sender As System.Object, ByVal e As System.EventArgs) Handles Button69.Click
        ret_edit()
        sement(4)
        clear_mess_box()
        disable_form(0, False)
        ' Code 119 is the same missing-T-tag scan that the m2q analysis option runs. Here it runs
        ' on its own, without unmarking rows first.
        modify_all(True, 119, 0, 0, "Scan for Missing Tree (T) Tags", "")

        disable_form(0, True)

        dsp_scrn()
    End Sub

    Private Sub Button49_Click(ByVal sender As System.Object, ByVal e As System.EventArgs)

    End Sub

    Private Sub DfToolStripMenuItem_Click(ByVal sender As System.Object, ByVal e As System.EventArgs) Handles DfToolStripMenuItem.Click
        ' The plot window is moved to a fixed screen position, 400 pixels from the left at the top
        ' edge.
        dframe.Left = 400
        dframe.Top = 0
    End Sub

    Private Sub rpw_menu_Click(ByVal sender As System.Object, ByVal e As System.EventArgs)

    End Sub

    Private Sub ClosePlotWindowToolStripMenuItem_Click(ByVal sender As System.Object, ByVal e As System.EventArgs) Handles ClosePlotWindowToolStripMenuItem.Click
        dframe.Close()
    End Sub

    ''' <summary>
    ''' One handler serves every listed radio button, the envb value control and dm_cb, so any
    ''' change to these options rebuilds the menu through update_menu.
    ''' </summary>
    Private Sub i_rb_CheckedChanged(ByVal sender As System.Object, ByVal e As System.EventArgs) Handles i_rb.CheckedChanged, ag_rb.CheckedChanged, co_rb.CheckedChanged, d_rb.CheckedChanged, dxy_rb.CheckedChanged, e_rb.CheckedChanged, en_rb.CheckedChanged, envb.ValueChanged, lxy_rb.CheckedChanged, m_rb.CheckedChanged, nd_rb.CheckedChanged, nnf_rb.CheckedChanged, np_rb.CheckedChanged, p_rb.CheckedChanged, rd_rb.CheckedChanged, rt_rb.CheckedChanged, tg_rb.CheckedChanged, um_rb.CheckedChanged, xy_rb.CheckedChanged, dm_cb.CheckedChanged
        update_menu()
    End Sub

    Private Sub Button49_Click_1(ByVal sender As System.Object, ByVal e As System.EventArgs) Handles Button49.Click
        ret_edit()
        Dim res As MsgBoxResult

        tp = mval_xy.Text
        ' The rotation text is checked in two steps. It must first be a legal signed number, then
        ' fall within -360 to 360 inclusive, so -360 is accepted and 400 is rejected.
        If chk_negnumber_string_is_legal(tp) = False Then
            MsgBox("Entered Number is not valid for this function.", MsgBoxStyle.Critical, "Error")
            Exit Sub
        End If
        If Val(tp) < -360 Or Val(tp) > 360 Then
            MsgBox("Entered Rotation value must be in range -360 to +360.", MsgBoxStyle.Critical, "Error")
            Exit Sub
        End If

        res = MsgBox("All X/Y values, will be Rotated by " & tp & " relative to the first tree in schedule." & nl & nl & "Select Yes to continue with this function.", MsgBoxStyle.YesNo, "X/Y Modification")
        If res = MsgBoxResult.No Then Exit Sub

        disable_form(0, False)
        ' modify_all code 496 applies the rotation to every row. Setting changes to True
        ' afterwards records that the schedule has been modified.
        modify_all(True, 496, 0, 0, "Modify X/Y Values", "")

        disable_form(0, True)
        changes = True
        dsp_scrn()
    End Sub

    Private Sub Button70_Click(ByVal sender As System.Object, ByVal e As System.EventArgs) Handles Button70.Click
        tp = "Do you wish to Convert all Diameter measurements from Centimeters to Millimeters by multiplying by 10." & nl
        Dim res As MsgBoxResult
        res = MsgBox(tp, MsgBoxStyle.YesNo, "Diameter Conversion")
        If res = MsgBoxResult.No Then Exit Sub
        disable_form(0, False)
        ' Code 36 converts every diameter from centimetres to millimetres. Unlike most handlers
        ' this one redraws with dsp_scrn_check(True), after setting changes.
        modify_all(True, 36, 0, 0, "Convert Diameter", "")
        disable_form(0, True)
        changes = True
        dsp_scrn_check(True)
    End Sub

    Private Sub Button71_Click(ByVal sender As System.Object, ByVal e As System.EventArgs) Handles Button71.Click
        tp = "Do you wish to Set all schedule entries to type T?" & nl
        Dim res As MsgBoxResult
        res = MsgBox(tp, MsgBoxStyle.YesNo, "Set To T Type")
        If res = MsgBoxResult.No Then Exit Sub
        disable_form(0, False)
        ' Code 1970 sets every schedule entry to type T, using the same disable, modify,
        ' flag-changes and redraw sequence as the diameter conversion.
        modify_all(True, 1970, 0, 0, "Set to Type", "")
        disable_form(0, True)
        changes = True
        dsp_scrn_check(True)
    End Sub


End Class
