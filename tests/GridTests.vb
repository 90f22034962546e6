''' <summary>
''' Tests the grid's editing commands on the 20 demo rows. Each test starts from Demo, then sets the
''' selection and the 1-based cursor row directly with Pick. It then clicks menu items, or calls the
''' private mouse handlers with coordinates worked out from the form's own layout fields read
''' through Field. Results are checked in the working file through Rows and in the globals
''' total_trees, current_tree, text_sel, sel_column, ds_columnz_prefs and the copy buffer.
''' Confirmation boxes take their answers from the Answers queue, which defaults to Yes.
''' </summary>
Public Class GridTests
    Private Function Demo() As Form1
        Dim f As Form1 = Start()
        Run(Sub() Invoke(f, "loagup", CByte(0), DemoFile()))
        Return f
    End Function

    Private Function Tags() As String()
        Return Rows().Select(Function(r) get_main_poz(r, 0)).ToArray()
    End Function

    ''' <summary>
    ''' ReDim gives a new all-False text_sel with total_trees + 1 entries, which clears any earlier
    ''' selection. Row n sets entry n - 1, so Pick(2, 2, 4) puts the cursor on row 2 and selects
    ''' rows 2 and 4, while Pick(10) selects nothing.
    ''' </summary>
    Private Sub Pick(ByVal cursor As Integer, ParamArray rows() As Integer)
        ReDim text_sel(total_trees)
        For Each n As Integer In rows
            text_sel(n - 1) = True
        Next
        current_tree = cursor
    End Sub

    ''' <summary>
    ''' A name that doesn't match a private instance field of Form1 fails here, because GetField
    ''' then returns Nothing.
    ''' </summary>
    Private Function Field(ByVal f As Form1, ByVal name As String) As Integer
        Return CInt(GetType(Form1).GetField(name, Reflection.BindingFlags.NonPublic Or Reflection.BindingFlags.Instance).GetValue(f))
    End Function

    Private Function Mouse(ByVal b As MouseButtons, ByVal x As Integer, ByVal y As Integer) As MouseEventArgs
        Return New MouseEventArgs(b, 1, x, y, 0)
    End Function

    <Fact>
    Public Sub Clicks_move_the_cursor_row_select_a_column_and_a_header_drag_moves_it()
        Dim f As Form1 = Demo()
        Run(Sub()
                ' These are the header height, the row height and the left margin, so the clicks
                ' below land on cells whatever the form's sizes are.
                Dim dsp_bg_h As Integer = Field(f, "dsp_bg_h"), row_height As Integer = Field(f, "row_height"), dsp_bg_w As Integer = Field(f, "dsp_bg_w")
                ' The y value is the header plus four rows plus 2, which falls inside the fifth
                ' row. That row becomes the cursor row and the only selected one, at index 4.
                Invoke(f, "pb_MouseDown", f.pb, Mouse(MouseButtons.Left, 300, dsp_bg_h + row_height * 4 + 2))
                Assert.Equal(5, CInt(current_tree))
                Assert.Equal({4}, Enumerable.Range(0, 20).Where(Function(q) text_sel(q)).ToArray())
                ' Below the last row nothing moves.
                Invoke(f, "pb_MouseDown", f.pb, Mouse(MouseButtons.Left, 300, dsp_bg_h + row_height * 30))
                Assert.Equal(5, CInt(current_tree))

                ' Two pixels past the margin is inside the first displayed column, and y = 3 lies
                ' in the header.
                Dim first As Integer = dsp_bg_w + 2
                ' ds_columnz_prefs lists 1-based column numbers in display order, and sel_column
                ' is indexed by column number minus 1.
                Dim col0 As Byte = ds_columnz_prefs(0)
                Invoke(f, "pb_MouseDown", f.pb, Mouse(MouseButtons.Left, first, 3))
                Invoke(f, "pb_Click", f.pb, EventArgs.Empty)
                ' A press and click on the header without a move selects that column, and its
                ' sel_column entry becomes 1.
                Assert.Equal(1, CInt(sel_column(col0 - 1)))

                ' Drop the first column on the third.
                Dim x3 As Integer = dsp_bg_w + ds_columns_sizes_pref(ds_columnz_prefs(0) - 1) + ds_columns_sizes_pref(ds_columnz_prefs(1) - 1) + 3
                Dim col1 As Byte = ds_columnz_prefs(1), col2 As Byte = ds_columnz_prefs(2)
                Invoke(f, "pb_MouseDown", f.pb, Mouse(MouseButtons.Left, first, 3))
                Invoke(f, "pb_MouseMove", f.pb, Mouse(MouseButtons.Left, x3, 3))
                Invoke(f, "pb_Click", f.pb, EventArgs.Empty)
                ' Moving the first column onto the third shifts the other two left, and
                ' move_column is reset to -1 afterwards.
                Assert.Equal({col1, col2, col0}, ds_columnz_prefs.Take(3).ToArray())
                Assert.Equal(-1, CInt(move_column))

                f.SetDefaultColumnsToolStripMenuItem.PerformClick()
                Assert.Equal(col0, ds_columnz_prefs(0))
                ' The defaults restore the column order and clear the column selection.
                Assert.Equal(0, CInt(sel_column(col0 - 1)))
            End Sub)
        Close(f)
    End Sub

    <Fact>
    Public Sub Blank_rows_go_above_below_and_at_the_end_and_into_an_empty_list()
        Dim f As Form1 = Demo()
        Run(Sub()
                Pick(5)
                f.inra_menu.PerformClick()
                Assert.Equal(21, CInt(total_trees))
                Assert.Equal({"4", "", "5"}, Tags().Skip(3).Take(3).ToArray())
                ' The blank row is inserted above row 5, so the cursor stays on 5, which is now
                ' the blank row.
                Assert.Equal(5, CInt(current_tree))
                f.inrb_menu.PerformClick()
                Assert.Equal({"", "", "5"}, Tags().Skip(4).Take(3).ToArray())
                ' Inserting below puts a blank at row 6 and moves the cursor onto it.
                Assert.Equal(6, CInt(current_tree))
                f.inr_menu.PerformClick()
                Assert.Equal(23, Rows().Length)
                Assert.Equal("", Tags()(22))
                ' Appending at the end adds row 23 and moves the cursor there.
                Assert.Equal(23, CInt(current_tree))
                Assert.True(changes)

                Invoke(f, "reset_tfile")
                f.inrb_menu.PerformClick()
                Assert.Equal(1, CInt(total_trees))
                Assert.Equal(1, Rows().Length)
                ' Only the 20 characters from position 3 of the new row are compared with a blank
                ' row.
                Assert.Equal(get_blank_tree().Substring(2, 20), Rows()(0).Substring(2, 20))
            End Sub)
        Close(f)
    End Sub

    <Fact>
    Public Sub Copied_rows_paste_above_below_past_the_end_and_into_an_empty_list()
        Dim f As Form1 = Demo()
        Run(Sub()
                f.pa_menu.PerformClick()
                Assert.Contains("There are no copied rows to paste!", Shown)
                Assert.Equal(20, Rows().Length)

                Pick(2, 3)
                ' Copying takes the two selected rows, not the cursor row.
                f.ccr_menu.PerformClick()
                Assert.Equal(2, copy_buff_count)
                Pick(10)
                f.pa_menu.PerformClick()
                ' Pasting above row 10 puts 2 and 3 at rows 10 and 11 and leaves the cursor on 10,
                ' so rows 9 to 12 are 9, 2, 3, 10.
                Assert.Equal({"9", "2", "3", "10"}, Tags().Skip(8).Take(4).ToArray())
                Assert.Equal(10, CInt(current_tree))
                Pick(22)
                f.pb_menu.PerformClick()
                ' After that paste the list has 22 rows and row 22 is tag "20", so pasting below
                ' it adds rows 23 and 24.
                Assert.Equal({"20", "2", "3"}, Tags().Skip(21).ToArray())
                f.pr_menu.PerformClick()
                Assert.Equal(26, CInt(total_trees))
                Assert.Equal(26, Rows().Length)

                Invoke(f, "reset_tfile")
                f.pr_menu.PerformClick()
                Assert.Equal({"2", "3"}, Tags())
                Assert.Equal(2, CInt(total_trees))
            End Sub)
        Close(f)
    End Sub

    <Fact>
    Public Sub Cut_and_delete_take_the_selected_rows_and_the_cursor_row_after_asking()
        Dim f As Form1 = Demo()
        Run(Sub()
                Pick(2, 3)
                f.csr_menu.PerformClick()
                Assert.Equal(2, copy_buff_count)
                Assert.Equal(18, CInt(total_trees))
                ' Cutting rows 2 and 3 fills the copy buffer and closes the gap, which leaves 18
                ' rows.
                Assert.Equal({"1", "4"}, Tags().Take(2).ToArray())

                Pick(1, 5)
                Answers.Enqueue(DialogResult.No)
                ' The cursor row 1 and the selected row 5 (tag "7") count as the two rows. The No
                ' leaves all 18 rows in place.
                f.dcr_menu.PerformClick()
                Assert.Contains(Shown, Function(s) s.StartsWith("The 2 Selected Rows will be Deleted."))
                Assert.Equal(18, Rows().Length)
                f.dcr_menu.PerformClick()
                ' The default Yes deletes tag "1" and tag "7", which leaves 4, 5, 6, 8 at the top.
                Assert.Equal({"4", "5", "6", "8"}, Tags().Take(4).ToArray())
                Assert.Equal(16, CInt(total_trees))

                Pick(16)
                f.dsr_cm.PerformClick()
                Assert.Contains(Shown, Function(s) s.StartsWith("The Cursor Row will be Deleted."))
                Assert.Equal(15, Rows().Length)
                ' Deleting the last row moves the cursor back to the new last row, and text_sel is
                ' resized to match.
                Assert.Equal(15, CInt(current_tree))
                Assert.Equal(15, text_sel.GetUpperBound(0))
            End Sub)
        Close(f)
    End Sub

    <Fact>
    Public Sub Replace_overwrites_the_cursor_row_with_the_first_copied_row_after_asking()
        Dim f As Form1 = Demo()
        Run(Sub()
                Pick(1)
                f.ccr_menu.PerformClick()
                Pick(20)
                Answers.Enqueue(DialogResult.No)
                f.rcr_menu.PerformClick()
                Assert.Equal("20", Tags()(19))
                f.rcr_menu.PerformClick()
                ' After the Yes, row 20 holds the whole text of the copied row 1, and the row
                ' count does not change.
                Assert.Equal(Rows()(0), Rows()(19))
                Assert.Equal(20, Rows().Length)
            End Sub)
        Close(f)
    End Sub

    <Fact>
    Public Sub Flag_commands_change_the_selected_rows_or_all_rows_and_need_a_selection()
        Dim f As Form1 = Demo()
        ' at(p) joins the character at 1-based position p of every row, so at(20) gives one flag
        ' per row in list order.
        Dim at As Func(Of Integer, String) = Function(p) String.Concat(Rows().Select(Function(r) r.Substring(p - 1, 1)))
        Run(Sub()
                Pick(1)
                ReDim text_sel(total_trees)
                f.td_menu.PerformClick()
                Assert.Contains("You must select one or more rows!", Shown)
                Assert.DoesNotContain("D", at(20))

                Pick(2, 2, 4)
                f.td_menu.PerformClick()
                ' Only rows 2 and 4 are selected, so only they get "D" at position 20.
                Assert.Equal("#D#D", at(20).Substring(0, 4))
                f.dcr.PerformClick()
                Assert.Equal("#M#M", at(2).Substring(0, 4))
                f.tp_menu.PerformClick()
                ' tp flips position 21 on the selected rows, from "P" to "#" the first time and
                ' back to "P" the second.
                Assert.Equal("P#P#", at(21).Substring(0, 4))
                f.tp_menu.PerformClick()
                Assert.Equal("PPPP", at(21).Substring(0, 4))

                f.sel_all_menu.PerformClick()
                Assert.True(text_sel.Take(20).All(Function(s) s))
                f.esr_men.PerformClick()
                f.usr_men.PerformClick()
                ' After every row is selected, these two commands leave "#" at both positions 20
                ' and 2 in all 20 rows.
                Assert.Equal(New String("#"c, 20), at(20))
                Assert.Equal(New String("#"c, 20), at(2))

                f.ForNoPlottingToolStripMenuItem.PerformClick()
                ' These items set the same flag positions on every selected row instead of
                ' toggling them.
                Assert.Equal(New String("#"c, 20), at(21))
                f.ForPlottingToolStripMenuItem.PerformClick()
                Assert.Equal(New String("P"c, 20), at(21))
                f.AsDisabledToolStripMenuItem.PerformClick()
                Assert.Equal(New String("D"c, 20), at(20))
                f.AsNormalToolStripMenuItem.PerformClick()
                Assert.Equal(New String("#"c, 20), at(20))
            End Sub)
        Close(f)
    End Sub

    <Fact>
    Public Sub Column_commands_erase_copy_paste_and_write_the_selected_column()
        Dim f As Form1 = Demo()
        ' age reads field 2 of every row.
        Dim age As Func(Of String()) = Function() Rows().Select(Function(r) get_main_poz(r, 2)).ToArray()
        Run(Sub()
                f.EraseColumnContentsToolStripMenuItem.PerformClick()
                Assert.Contains("You must select a column! Click its heading to select it.", Shown)

                ' Column 5 shows field 2, the age.
                sel_column(5) = 1
                Dim ages() As String = age()
                f.c_cc.PerformClick()
                ' Every value is followed by nl, including the last one, so 20 rows give 20 line
                ' breaks.
                Assert.Equal(String.Join(nl, ages) & nl, Clipboard.GetText())

                f.EraseColumnContentsToolStripMenuItem.PerformClick()
                Assert.True(age().All(Function(a) a = ""))

                Clipboard.SetText("Y" & vbCrLf & "M")
                f.PasteToolStripMenuItem.PerformClick()
                ' The two pasted lines fill the first two rows and row 3 stays empty.
                Assert.Equal({"Y", "M", ""}, age().Take(3).ToArray())

                f.mod_tb.Text = "OM"
                ' With "OM" in mod_tb, this call writes "OM" into field 2 of every row.
                f.modify_all(True, 1, 0, 0, "Modify Column Data", "")
                Assert.True(age().All(Function(a) a = "OM"))

                f.c_dh.PerformClick()
                Assert.Equal(2, CInt(sel_column(5)))
                f.c_eh.PerformClick()
                Assert.Equal(2, CInt(sel_column(5)))
                f.c_ea.PerformClick()
                ' c_dh and c_eh leave the value at 2, and c_ea clears the selection back to 0.
                Assert.Equal(0, CInt(sel_column(5)))
            End Sub)
        Close(f)
    End Sub

    <Fact>
    Public Sub Height_and_spread_cells_show_the_ultimate_values_when_the_settings_ask()
        Dim f As Form1 = Demo()
        Run(Sub()
                ' The row gets "16" in slot 5, "24" in slot 28, "3" in slot 8 and "5" in slot 29.
                ' Cell 8 then adds the slot 28 value in brackets, and cell 12 adds the slot 29
                ' value, each only when its setting is on.
                Dim r As String = write_text(write_text(write_text(write_text(Rows()(0), "16", 5), "24", 28), "3", 8), "5", 29)
                show_uhwh_pref = True
                Assert.Equal("16 (24)", Invoke(f, "cell_text", r, 8S))
                Assert.Equal("3", Invoke(f, "cell_text", r, 12S))
                show_uhcs_pref = True
                Assert.Equal("3 (5)", Invoke(f, "cell_text", r, 12S))
            End Sub)
        Close(f)
    End Sub

    <Fact>
    Public Sub Sort_orders_the_rows_by_tag_and_keeps_the_copied_rows()
        Dim f As Form1 = Demo()
        Run(Sub()
                Pick(1, 2, 3)
                f.csr_menu.PerformClick()
                f.pr_menu.PerformClick()
                ' The cut rows 1 to 3 were pasted at the end, so tag "4" now comes first.
                Assert.Equal("4", Tags()(0))
                Invoke(f, "sort_list")
                Assert.Equal(Enumerable.Range(1, 20).Select(Function(q) CStr(q)).ToArray(), Tags())
                Assert.Equal(20, CInt(total_trees))
                Assert.Equal(3, copy_buff_count)
                ' Sorting reorders only the list. The copy buffer still holds its three rows,
                ' starting with tag "1".
                Assert.Equal("1", get_main_poz(copy_buff(0), 0))
            End Sub)
        Close(f)
    End Sub
End Class
