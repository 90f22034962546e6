Partial Friend Class Form1
    Inherits System.Windows.Forms.Form

    ' ****************************************************************************************
    '                  The grid under the mouse
    ' ****************************************************************************************

    ''' <summary>
    ''' The display position of the column drawn at x, or -1 over the gutter or past the last
    ''' column.
    ''' </summary>
    Private Function col_at(ByVal x As Integer) As Short
        If x < dsp_bg_w Then Return -1
        Dim cx As Integer = dsp_bg_w - hoz_bar.Value
        For dc As Short = 0 To column_total - 1
            If ds_columnz_prefs(dc) = 0 Then Continue For
            cx += ds_columns_sizes_pref(ds_columnz_prefs(dc) - 1)
            If x < cx Then Return dc
        Next
        Return -1
    End Function

    ''' <summary>
    ''' A left click on a row moves the cursor row there and selects it alone; with Ctrl it
    ''' toggles the row, with Shift it selects the rows from the cursor row to it. A left press on
    ''' a header starts a column click or drag, which pb_Click ends. The right button opens the
    ''' column menu over the header and the row menu over the rows.
    ''' </summary>
    Private Sub pb_MouseDown(ByVal sender As Object, ByVal e As System.Windows.Forms.MouseEventArgs) Handles pb.MouseDown
        Dim dc As Short = col_at(e.X)
        move_column = -1
        If e.Y < dsp_bg_h Then
            If e.Button = MouseButtons.Right Then
                cms_columns.Show(pb, e.Location)
            ElseIf e.Button = MouseButtons.Left And dc <> -1 Then
                move_column = dc
                move_orgx = e.X
                move_org_lx = e.X
            End If
            Exit Sub
        End If
        If e.Button = MouseButtons.Right Then
            If dc <> -1 AndAlso (sel_column(ds_columnz_prefs(dc) - 1) And 1) Then sort_context_menu(2) Else sort_context_menu(1)
            cms_1.Show(pb, e.Location)
            Exit Sub
        End If
        If e.Button <> MouseButtons.Left Then Exit Sub
        Dim n As Integer = view_start + (e.Y - dsp_bg_h) \ row_height
        If n > total_trees Then Exit Sub
        ret_edit()
        If (Control.ModifierKeys And Keys.Control) = Keys.Control Then
            text_sel(n - 1) = Not text_sel(n - 1)
        ElseIf (Control.ModifierKeys And Keys.Shift) = Keys.Shift Then
            For q As Integer = Math.Min(n, current_tree) To Math.Max(n, current_tree)
                text_sel(q - 1) = True
            Next
        Else
            Array.Clear(text_sel, 0, text_sel.Length)
            text_sel(n - 1) = True
        End If
        current_tree = n
        If main_cont = 1 And tcc.SelectedIndex = details_taby Then act_edit()
        dsp_scrn()
    End Sub

    Private Sub pb_MouseMove(ByVal sender As Object, ByVal e As System.Windows.Forms.MouseEventArgs) Handles pb.MouseMove
        If move_column = -1 Or e.Button <> MouseButtons.Left Then Exit Sub
        move_org_lx = e.X
        If Math.Abs(move_org_lx - move_orgx) > 4 Then Cursor.Current = Cursors.VSplit
    End Sub

    ''' <summary>
    ''' Ends a press on a header: without a drag the column's selection flips; after one the
    ''' column moves to the display position it was dropped on.
    ''' </summary>
    Private Sub pb_Click(ByVal sender As System.Object, ByVal e As System.EventArgs) Handles pb.Click
        If move_column = -1 Then Exit Sub
        Dim src As Short = move_column
        move_column = -1
        If Math.Abs(move_org_lx - move_orgx) <= 4 Then
            sel_column(ds_columnz_prefs(src) - 1) = sel_column(ds_columnz_prefs(src) - 1) Xor 1
        Else
            Dim dst As Short = col_at(move_org_lx)
            If dst = -1 Then Exit Sub
            Dim v As Byte = ds_columnz_prefs(src)
            For q As Short = src To dst - 1
                ds_columnz_prefs(q) = ds_columnz_prefs(q + 1)
            Next
            For q As Short = src To dst + 1 Step -1
                ds_columnz_prefs(q) = ds_columnz_prefs(q - 1)
            Next
            ds_columnz_prefs(dst) = v
        End If
        dsp_scrn()
    End Sub

    ' ****************************************************************************************
    '                  Row menu and the row items of the context menus
    ' ****************************************************************************************

    Private Sub row_dmenu_Click(ByVal sender As System.Object, ByVal e As System.EventArgs) Handles row_dmenu.Click
        ' The top item only opens its drop-down.
    End Sub

    Private Function sel_count() As Integer
        Dim k As Integer = 0
        For q As Integer = 0 To total_trees - 1
            If text_sel(q) Then k += 1
        Next
        Return k
    End Function

    ''' <summary>
    ''' After rows were added or removed the selection is the cursor row alone, brought into
    ''' view; then the list is checked and redrawn.
    ''' </summary>
    Private Sub rows_moved()
        If current_tree > total_trees Then current_tree = total_trees
        If current_tree < 1 Then current_tree = 1
        ReDim text_sel(total_trees)
        text_sel_buff_size = total_trees
        If total_trees > 0 Then text_sel(current_tree - 1) = True
        If current_tree < view_start Or current_tree >= view_start + tot_scrn_lines Then view_start = Math.Max(1, current_tree - 3)
        changes = True
        If main_cont = 1 And tcc.SelectedIndex = details_taby Then act_edit()
        dsp_scrn_check(True)
    End Sub

    Private Sub er_menu_Click(ByVal sender As System.Object, ByVal e As System.EventArgs) Handles er_menu.Click, ecr.Click, ToolStripMenuItem8.Click
        sement(details_taby)
    End Sub

    ''' <summary>
    ''' Puts a blank row before (mode 1) or after (mode 2) row at; an empty list gets it as its
    ''' only row (send_a_tree mode 5 writes hold_file(0) alone). The new row becomes the cursor row.
    ''' </summary>
    Private Sub ins_row(ByVal at As Integer, ByVal mode As Byte)
        ret_edit()
        hold_file(0) = get_blank_tree()
        If total_trees = 0 Then
            send_a_tree(1, 5, 0, "", 1)
            current_tree = 1
        Else
            send_a_tree(at, mode, 0, "", 1)
            current_tree = at + mode - 1
        End If
        total_trees += 1S
        rows_moved()
    End Sub

    Private Sub inra_menu_Click(ByVal sender As System.Object, ByVal e As System.EventArgs) Handles inra_menu.Click, inra_cm.Click, ToolStripMenuItem10.Click
        ins_row(current_tree, 1)
    End Sub

    Private Sub inr_menu_Click(ByVal sender As System.Object, ByVal e As System.EventArgs) Handles inr_menu.Click
        ins_row(total_trees, 2)
    End Sub

    Private Sub inrb_menu_Click(ByVal sender As System.Object, ByVal e As System.EventArgs) Handles inrb_menu.Click, inrb_cm.Click, ToolStripMenuItem11.Click
        ins_row(current_tree, 2)
    End Sub

    ''' <summary>
    ''' Copies the selected rows and the cursor row, in list order (modify_all 79).
    ''' </summary>
    Private Sub ccr_menu_Click(ByVal sender As System.Object, ByVal e As System.EventArgs) Handles ccr_menu.Click, csr_cm.Click, ToolStripMenuItem12.Click
        modify_all(False, 79, 0, 0, "Copy Rows", "")
    End Sub

    ''' <summary>
    ''' Deletes the rows that copy takes, the selected rows and the cursor row, one at a time from
    ''' the bottom up (send_a_tree mode 3 reads total_trees rows).
    ''' </summary>
    Private Sub del_rows()
        Dim first As Integer = current_tree
        For n As Integer = total_trees To 1 Step -1
            If text_sel(n - 1) Or n = current_tree Then
                send_a_tree(n, 3, 0, "", 1)
                total_trees -= 1S
                first = n
            End If
        Next
        current_tree = first
        rows_moved()
    End Sub

    Private Sub csr_menu_Click(ByVal sender As System.Object, ByVal e As System.EventArgs) Handles csr_menu.Click, csr2_cm.Click, ToolStripMenuItem13.Click
        If total_trees = 0 Then Exit Sub
        ret_edit()
        modify_all(False, 79, 0, 0, "Cut Rows", "")
        del_rows()
    End Sub

    Private Sub dcr_menu_Click(ByVal sender As System.Object, ByVal e As System.EventArgs) Handles dcr_menu.Click, dsr_cm.Click, ToolStripMenuItem14.Click
        If total_trees = 0 Then Exit Sub
        Dim k As Integer = sel_count()
        If Not text_sel(current_tree - 1) Then k += 1
        If k = 1 Then
            If do_changes_diaga("delete_tree", 0) = False Then Exit Sub
        Else
            If do_changes_diaga("delete_mtrees", k) = False Then Exit Sub
        End If
        ret_edit()
        del_rows()
    End Sub

    ''' <summary>
    ''' Inserts the copied rows before row at (modify_all 78, which appends them past the last
    ''' row); an empty list takes them as its rows (178). The first of them becomes the cursor row.
    ''' </summary>
    Private Sub paste_rows(ByVal at As Integer)
        If copy_buff_count = 0 Then
            MsgBox("There are no copied rows to paste!", MsgBoxStyle.Exclamation, "Error")
            Exit Sub
        End If
        ret_edit()
        If total_trees = 0 Then
            modify_all(True, 178, 0, copy_buff_count, "Paste Rows", "")
            at = 1
        Else
            modify_all(True, 78, at, copy_buff_count, "Paste Rows", "")
        End If
        current_tree = at
        rows_moved()
    End Sub

    Private Sub pr_menu_Click(ByVal sender As System.Object, ByVal e As System.EventArgs) Handles pr_menu.Click
        paste_rows(total_trees + 1)
    End Sub

    Private Sub pa_menu_Click(ByVal sender As System.Object, ByVal e As System.EventArgs) Handles pa_menu.Click, pacr.Click, ToolStripMenuItem20.Click
        paste_rows(current_tree)
    End Sub

    Private Sub pb_menu_Click(ByVal sender As System.Object, ByVal e As System.EventArgs) Handles pb_menu.Click, pbcr.Click, ToolStripMenuItem21.Click
        paste_rows(current_tree + 1)
    End Sub

    ''' <summary>
    ''' Overwrites the cursor row with the first copied row.
    ''' </summary>
    Private Sub rcr_menu_Click(ByVal sender As System.Object, ByVal e As System.EventArgs) Handles rcr_menu.Click, rcr2_menu.Click
        If total_trees = 0 Then Exit Sub
        If copy_buff_count = 0 Then
            MsgBox("There are no copied rows to paste!", MsgBoxStyle.Exclamation, "Error")
            Exit Sub
        End If
        If do_changes_diag("over", 0) = False Then Exit Sub
        ret_edit()
        hold_file(0) = copy_buff(0)
        send_a_tree(current_tree, 0, 0, "", 1)
        changes = True
        If main_cont = 1 And tcc.SelectedIndex = details_taby Then act_edit()
        dsp_scrn_check(True)
    End Sub

    Private Sub sel_all_menu_Click(ByVal sender As System.Object, ByVal e As System.EventArgs) Handles sel_all_menu.Click, sa_cm.Click, ToolStripMenuItem15.Click
        ReDim text_sel(total_trees)
        text_sel_buff_size = total_trees
        For q As Integer = 0 To total_trees - 1
            text_sel(q) = True
        Next
        dsp_scrn()
    End Sub

    ''' <summary>
    ''' Runs one of the selected-row flag codes of modify_all.
    ''' </summary>
    Private Sub sel_rows_cmd(ByVal code As Short, ByVal aja As String)
        If sel_count() = 0 Then
            MsgBox("You must select one or more rows!", MsgBoxStyle.Exclamation, "Error")
            Exit Sub
        End If
        modify_all(True, code, 0, 0, aja, "")
        changes = True
        dsp_scrn_check(True)
    End Sub

    ''' <summary>
    ''' Unplots the selection when all of it is plotted (modify_all 311 gives 1), else plots it.
    ''' </summary>
    Private Sub tp_menu_Click(ByVal sender As System.Object, ByVal e As System.EventArgs) Handles tp_menu.Click
        If modify_all(False, 311, 0, 0, "", "") = 1 Then
            sel_rows_cmd(310, "Toggle Plot")
        Else
            sel_rows_cmd(309, "Toggle Plot")
        End If
    End Sub

    Private Sub td_menu_Click(ByVal sender As System.Object, ByVal e As System.EventArgs) Handles td_menu.Click, dis_sr.Click, ToolStripMenuItem16.Click
        sel_rows_cmd(109, "Disable Rows")
    End Sub

    Private Sub esr_men_Click(ByVal sender As System.Object, ByVal e As System.EventArgs) Handles esr_men.Click, ena_sr.Click, ToolStripMenuItem17.Click
        sel_rows_cmd(111, "Enable Rows")
    End Sub

    Private Sub dcr_Click(ByVal sender As System.Object, ByVal e As System.EventArgs) Handles dcr.Click, msr.Click, ToolStripMenuItem18.Click
        sel_rows_cmd(110, "Mark Rows")
    End Sub

    Private Sub usr_men_Click(ByVal sender As System.Object, ByVal e As System.EventArgs) Handles usr_men.Click, usr.Click, ToolStripMenuItem19.Click
        sel_rows_cmd(112, "UnMark Rows")
    End Sub

    Private Sub set_all_rows(ByVal code As Short)
        modify_all(True, code, 0, 0, "Set All Rows", "")
        changes = True
        dsp_scrn_check(True)
    End Sub

    Private Sub ForPlottingToolStripMenuItem_Click(ByVal sender As System.Object, ByVal e As System.EventArgs) Handles ForPlottingToolStripMenuItem.Click
        set_all_rows(6)
    End Sub

    Private Sub ForNoPlottingToolStripMenuItem_Click(ByVal sender As System.Object, ByVal e As System.EventArgs) Handles ForNoPlottingToolStripMenuItem.Click
        set_all_rows(7)
    End Sub

    Private Sub AsDisabledToolStripMenuItem_Click(ByVal sender As System.Object, ByVal e As System.EventArgs) Handles AsDisabledToolStripMenuItem.Click
        set_all_rows(8)
    End Sub

    Private Sub AsNormalToolStripMenuItem_Click(ByVal sender As System.Object, ByVal e As System.EventArgs) Handles AsNormalToolStripMenuItem.Click
        set_all_rows(9)
    End Sub

    ''' <summary>
    ''' Sorts the rows by tag number, then by type in the order of typ_text_list, keeping the
    ''' order of equal rows. The rows go out through modify_all 77 and back through 178, and the
    ''' copied rows are kept.
    ''' </summary>
    Private Sub sort_list()
        If total_trees < 2 Then Exit Sub
        Dim hold() As String = copy_buff
        Dim hold_count As Integer = copy_buff_count
        Dim n As Integer = total_trees
        modify_all(False, 77, 1, n, "", "")
        Dim rows() As String = copy_buff.Take(n).OrderBy(Function(r) Val(get_main_poz(r, 0))).ThenBy(Function(r) type_rank(r)).ToArray()
        copy_buff = rows
        total_trees = 0
        modify_all(True, 178, 0, n, "Sort", "")
        copy_buff = hold
        copy_buff_count = hold_count
        ReDim text_sel(total_trees)
        text_sel_buff_size = total_trees
    End Sub

    Private Function type_rank(ByVal row As String) As Short
        For q As Short = 0 To typ_text_list.GetUpperBound(1)
            If typ_text_list(1, q) = Mid(row, 3, 1) Then Return q
        Next
        Return typ_text_list.GetUpperBound(1) + 1S
    End Function

    ' ****************************************************************************************
    '                  Column menu and the column items of the context menus
    ' ****************************************************************************************

    Private Function cols_chosen() As Boolean
        If chk_all_columns2() > 0 Then Return True
        MsgBox("You must select a column! Click its heading to select it.", MsgBoxStyle.Exclamation, "Error")
        Return False
    End Function

    Private Sub c_dh_Click(ByVal sender As System.Object, ByVal e As System.EventArgs) Handles c_dh.Click, dsc.Click, ToolStripMenuItem22.Click
        If Not cols_chosen() Then Exit Sub
        disable_columns()
        dsp_scrn_check(True)
    End Sub

    Private Sub c_eh_Click(ByVal sender As System.Object, ByVal e As System.EventArgs) Handles c_eh.Click, esc.Click, ToolStripMenuItem23.Click
        If Not cols_chosen() Then Exit Sub
        enable_hl_columns()
        dsp_scrn_check(True)
    End Sub

    Private Sub c_ea_Click(ByVal sender As System.Object, ByVal e As System.EventArgs) Handles c_ea.Click, eac_men.Click
        clr_highlitez(True)
        dsp_scrn_check(True)
    End Sub

    ''' <summary>
    ''' The column order and widths that startup sets.
    ''' </summary>
    Private Sub SetDefaultColumnsToolStripMenuItem_Click(ByVal sender As System.Object, ByVal e As System.EventArgs) Handles SetDefaultColumnsToolStripMenuItem.Click
        If do_changes_diaga("reset", 0) = False Then Exit Sub
        set_def_fc()
        For cp As Short = 0 To column_total - 1
            ds_columnz_prefs(cp) = ds_columnz_pref_hold(cp)
        Next
        set_divi()
        clr_highlitez(True)
        dsp_scrn_check(True)
    End Sub

    ''' <summary>
    ''' Runs one of the selected-column codes of modify_all over every row.
    ''' </summary>
    Private Sub col_cmd(ByVal code As Short, ByVal aja As String)
        disable_form(0, False)
        modify_all(True, code, 0, 0, aja, "")
        disable_form(0, True)
        changes = True
        dsp_scrn_check(True)
    End Sub

    Private Sub EraseColumnContentsToolStripMenuItem_Click(ByVal sender As System.Object, ByVal e As System.EventArgs) Handles EraseColumnContentsToolStripMenuItem.Click, ecosc.Click, ToolStripMenuItem25.Click
        If Not cols_chosen() Then Exit Sub
        col_cmd(61, "Erase Column Contents")
    End Sub

    ''' <summary>
    ''' Puts the selected cells on the clipboard, one a line (modify_all 1965 returns them in tp).
    ''' </summary>
    Private Sub c_cc_Click(ByVal sender As System.Object, ByVal e As System.EventArgs) Handles c_cc.Click, ccosc.Click
        If Not cols_chosen() Then Exit Sub
        modify_all(False, 1965, 0, 0, "Copy Column", "")
        Clipboard.SetDataObject(tp, True)
    End Sub

    ''' <summary>
    ''' Fills the selected cells, row by row, with the clipboard's lines: they are written to the
    ''' paste file that modify_all 1958 reads.
    ''' </summary>
    Private Sub PasteToolStripMenuItem_Click(ByVal sender As System.Object, ByVal e As System.EventArgs) Handles PasteToolStripMenuItem.Click
        If Not cols_chosen() Then Exit Sub
        Dim zit As System.Windows.Forms.IDataObject = Clipboard.GetDataObject
        If zit Is Nothing OrElse zit.GetDataPresent(DataFormats.Text) = False Then
            MsgBox("The clipboard is either empty or contains incompatible data (such as graphics)", MsgBoxStyle.Critical, "Error on Paste From clipboard")
            Exit Sub
        End If
        sw = New System.IO.StreamWriter(System.IO.File.Open(napp_path & "arborcad_file_paste.tmp", System.IO.FileMode.Create))
        sw.Write(CStr(zit.GetData(DataFormats.Text)))
        sw.Close()
        col_cmd(1958, "Paste Column")
    End Sub

    ''' <summary>
    ''' Writes one text into every selected cell (modify_all 1 reads it from mod_tb).
    ''' </summary>
    Private Sub mcosc_Click(ByVal sender As System.Object, ByVal e As System.EventArgs) Handles mcosc.Click, ToolStripMenuItem24.Click
        If Not cols_chosen() Then Exit Sub
        tp = edit_box("Modify Contents of Selected Columns", mod_tb.Text)
        If tp = ibr Then Exit Sub
        mod_tb.Text = tp
        col_cmd(1, "Modify Column Data")
    End Sub

End Class
