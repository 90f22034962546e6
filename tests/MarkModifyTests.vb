''' <summary>
''' The Marking and Modify tabs on five demo rows: 1 and 5 at X/Y 10,20; 2 disabled at 10,20;
''' 3 a stump with a bad diameter (error 40) and no X/Y; 4 with two X/Y positions; 5 named "Zzz"
''' with a bad height (error 39).
''' </summary>
Public Class MarkModifyTests
    ''' <summary>
    ''' Loads the demo file, rewrites its first five rows into the working temporary file to build
    ''' the state in the class summary, and sets the globals to match. page picks the tab: these
    ''' tests use 2 for Marking and 3 for Modify.
    ''' </summary>
    Private Function Fixture(ByVal page As Integer) As Form1
        Dim f As Form1 = Start()
        Run(Sub()
                Invoke(f, "loagup", CByte(0), DemoFile())
                ' Indices 0 to 4 are rows 1 to 5. write_text puts a value into a numbered field,
                ' here 22 for X and 23 for Y.
                Dim r() As String = Rows().Take(5).ToArray()
                r(0) = write_text(write_text(r(0), "10", 22), "20", 23)
                r(1) = write_text(write_text(r(1), "10", 22), "20", 23)
                ' Header character 20 is the disabled flag. Character 3, set on the next line,
                ' holds the row type, S for a stump.
                Mid(r(1), 20, 1) = "D"
                Mid(r(2), 3, 1) = "S"
                ' A non-numeric field 3 gives row 3 its diameter error 40. Its X/Y stay empty.
                r(2) = write_text(r(2), "abc", 3)
                ' Row 4 gets two positions as comma lists, X 30,31 and Y 40,41. A later test sees
                ' them doubled to 60,62.
                r(3) = write_text(write_text(r(3), "30,31", 22), "40,41", 23)
                ' Row 5 gets X/Y 10,20, the name Zzz in field 1 and an empty field 27. The next
                ' line puts text into field 5 for the height error 39.
                r(4) = write_text(write_text(write_text(write_text(r(4), "10", 22), "20", 23), "Zzz", 1), "", 27)
                r(4) = write_text(r(4), "abc", 5)
                ' The form reads rows from this temporary file, so the globals below are set to
                ' agree with the five rows now in it.
                File.WriteAllLines(napp_path.Replace("\", "/") & "arborcad_file_temp.tmp", r)
                total_trees = 5
                ReDim text_sel(5)
                current_tree = 1
                main_cont = 1
                f.tcc.SelectedIndex = page
                f.dsp_scrn()
                ' Cleared last so that each test's checks of changes see only that test's own
                ' actions.
                changes = False
            End Sub)
        Return f
    End Function

    ''' <summary>
    ''' The numbers of the marked rows, e.g. "1,5".
    ''' </summary>
    Private Function Marked() As String
        ' Header character 2 is M on a marked row. Rows are numbered from 1, and an empty string
        ' means no row is marked.
        Return String.Join(",", Rows().Select(Function(p, i) If(Mid(p, 2, 1) = "M", CStr(i + 1), "")).Where(Function(s) s <> ""))
    End Function

    Private Function Messages(ByVal f As Form1) As String
        Return String.Join(vbLf, f.mess_lb.Items.Cast(Of Object)())
    End Function

    <Fact>
    Public Sub Each_condition_marks_exactly_the_rows_it_names()
        Dim f As Form1 = Fixture(2)
        Run(Sub()
                ' Each radio button is paired with the rows its condition should mark. Every click
                ' replaces the earlier marking: xy_rb gives 3 right after rnd_rb gave 1,3,4,5.
                Dim cases As New List(Of Tuple(Of RadioButton, String)) From {
                    Tuple.Create(f.rd_rb, "2"), Tuple.Create(f.rnd_rb, "1,3,4,5"), Tuple.Create(f.xy_rb, "3"),
                    Tuple.Create(f.lxy_rb, "4"), Tuple.Create(f.tg_rb, "3"), Tuple.Create(f.rt_rb, "3"),
                    Tuple.Create(f.nnf_rb, "5"), Tuple.Create(f.dxy_rb, "1,5"), Tuple.Create(f.e_rb, "3,5"),
                    Tuple.Create(f.en_rb, "3")}
                ' Error number 40, set before the loop, is row 3's diameter error. So en_rb marks
                ' only 3, while e_rb marks both rows that have errors.
                f.rtrb.SelectedIndex = 2
                f.envb.Value = 40
                For Each c In cases
                    c.Item1.Checked = True
                    f.azs.PerformClick()
                    Assert.Equal(c.Item2, Marked())
                Next
                ' Error 39 is row 5's height error, so only row 5 is marked and the message counts
                ' one row.
                f.envb.Value = 39
                f.azs.PerformClick()
                Assert.Equal("5", Marked())
                Assert.Contains("1 Rows are Marked.", Messages(f))
                Assert.True(changes)
                ' Saving and reloading keeps the mark, because it lives in the row header that is
                ' written out.
                Dim saved As String = Path.Combine(SettingsRoot, "saved.axt")
                send_a_tree(0, 7, 0, saved, 1)
                Invoke(f, "loagup", CByte(0), saved)
                Assert.Equal("5", Marked())
            End Sub)
        Close(f)
    End Sub

    <Fact>
    Public Sub Flags_mark_rows_by_flags_set_and_not_set()
        Dim f As Form1 = Fixture(2)
        Run(Sub()
                ' Header characters 5 and 6 hold flags: row 1 gets the first flag, row 2 gets
                ' both.
                Dim r() As String = Rows()
                Mid(r(0), 5, 1) = "S"
                Mid(r(1), 5, 2) = "SS"
                File.WriteAllLines(napp_path.Replace("\", "/") & "arborcad_file_temp.tmp", r)
                ' Requiring the first flag marks both rows. Also excluding rows with the second
                ' flag (nfg_cb item 1) then leaves only row 1.
                f.mfg_cb.SetItemChecked(0, True)
                f.Button10.PerformClick()
                Assert.Equal("1,2", Marked())
                f.nfg_cb.SetItemChecked(1, True)
                f.k3.Checked = True
                f.Button10.PerformClick()
                Assert.Equal("1", Marked())
            End Sub)
        Close(f)
    End Sub

    <Fact>
    Public Sub Set_all_marked_rows_changes_only_the_marked_rows()
        Dim f As Form1 = Fixture(2)
        Run(Sub()
                ' With nothing marked, setting all marked rows only warns and leaves changes
                ' False.
                f.np_rb.Checked = True
                f.sug.PerformClick()
                Assert.Contains("There are no Marked Rows.", Shown)
                Assert.False(changes)
                ' tg_rb marks row 3 alone, so both settings below change only row 3: header
                ' character 21 becomes # and character 3 becomes G. The other rows keep P and T.
                f.tg_rb.Checked = True
                f.azs.PerformClick()
                f.sug.PerformClick()
                f.ag_rb.Checked = True
                f.sug.PerformClick()
                Assert.Equal({"P", "P", "#", "P", "P"}, Rows().Select(Function(p) Mid(p, 21, 1)).ToArray())
                Assert.Equal({"T", "T", "G", "T", "T"}, Rows().Select(Function(p) Mid(p, 3, 1)).ToArray())
            End Sub)
        Close(f)
    End Sub

    <Fact>
    Public Sub Actions_list_invert_mark_duplicates_and_delete_marked_rows()
        Dim f As Form1 = Fixture(2)
        Run(Sub()
                f.tg_rb.Checked = True
                f.azs.PerformClick()
                ' The listing shows each marked row as type letter and tag (S 3 for the stump
                ' row), then a tab and the row's name.
                f.co_rb.Checked = True
                f.xz.PerformClick()
                Assert.Contains("Marked Row Listing.", Messages(f))
                Assert.Contains("S 3" & vbTab & "Common Lime", Messages(f))
                ' The listing opened the Messages tab; the user goes back to Marking.
                f.tcc.SelectedIndex = 2
                ' Inverting turns the single mark on row 3 into marks on the other four rows.
                f.i_rb.Checked = True
                f.xz.PerformClick()
                Assert.Equal("1,2,4,5", Marked())
                ' The queued No answers the delete prompt, so the first click keeps all five rows.
                ' The second click, with nothing queued, deletes the four marked rows and leaves
                ' row 3.
                Answers.Enqueue(DialogResult.No)
                f.dm_cb.Checked = True
                f.xz.PerformClick()
                Assert.Equal(5, Rows().Length)
                f.xz.PerformClick()
                Assert.Equal(1, CInt(total_trees))
                Assert.Equal("3", get_main_poz(Rows().Single(), 0))
            End Sub)
        Close(f)
        f = Fixture(2)
        Run(Sub()
                ' Row 5 is given tag 1, which is row 1's tag. Only the later row of the pair gets
                ' marked.
                File.WriteAllLines(napp_path.Replace("\", "/") & "arborcad_file_temp.tmp", Rows().Select(Function(p, i) If(i = 4, write_text(p, "1", 0), p)))
                f.mid_tn.Checked = True
                f.xz.PerformClick()
                Assert.Equal("5", Marked())
                Assert.Contains("Mark if Duplicated Tag Numbers...", Messages(f))
            End Sub)
        Close(f)
    End Sub

    <Fact>
    Public Sub Find_and_replace_change_the_expected_cells()
        Dim f As Form1 = Fixture(3)
        Run(Sub()
                ' Search ignores case: lime finds Common Lime, and Find moves the cursor to row 3,
                ' the first match.
                f.ft_lb.SelectedIndex = 3
                f.fbox.Text = "lime"
                f.rbox.Text = "Linden"
                f.Button41.PerformClick()
                Assert.Equal(3, CInt(current_tree))
                ' Replace changes only the row under the cursor. Replace All then changes the one
                ' field still holding lime, in row 4, and reports that count.
                f.Button42.PerformClick()
                Assert.Equal("Common Linden", get_main_poz(Rows()(2), 1))
                Assert.Equal("Common Lime", get_main_poz(Rows()(3), 1))
                f.Button43.PerformClick()
                Assert.Equal("Common Linden", get_main_poz(Rows()(3), 1))
                Assert.Contains("1 Fields were changed.", Messages(f))
                f.fbox.Text = "linden"
                ' Marking by text matches both rows that now read Common Linden.
                f.Button44.PerformClick()
                Assert.Equal("3,4", Marked())
                ' A failed search reports the text it looked for and leaves the cursor where it
                ' was.
                f.fbox.Text = "Oak"
                f.Button41.PerformClick()
                Assert.Contains("""Oak"" was not found.", Shown)
                Assert.Equal(3, CInt(current_tree))
            End Sub)
        Close(f)
    End Sub

    <Fact>
    Public Sub Write_conversions_and_names_change_the_rows()
        Dim f As Form1 = Fixture(3)
        Run(Sub()
                f.mod_tb.Text = "done"
                ' Writing needs a selected column. With sel_column(26) set, the text lands in
                ' field 25 of every row, and the selection is cleared again before the next steps.
                f.Button19.PerformClick()
                Assert.Contains("Select the Columns to write into first.", Shown)
                sel_column(26) = 1
                f.Button19.PerformClick()
                sel_column(26) = 0
                Assert.True(Rows().All(Function(p) get_main_poz(p, 25) = "done"))
                f.Button75.PerformClick()
                Assert.Equal("202.13", get_main_poz(Rows()(0), 3))
                ' A factor of 0 is refused. With 2, every X value is multiplied, so 10 becomes 20
                ' and row 4's 30,31 becomes 60,62.
                f.mval_xy.Text = "0"
                f.Button46.PerformClick()
                Assert.Contains("Entered Number is not valid for this function.", Shown)
                f.mval_xy.Text = "2"
                f.Button47.PerformClick()
                Assert.Equal("20", get_main_poz(Rows()(0), 22))
                Assert.Equal("60,62", get_main_poz(Rows()(3), 22))
                ' A one-entry name table: the row named Zzz matches the bracketed form and gets
                ' the common name in field 1 and the botanical name in field 27.
                scana(0, 0) = "(Zzz)"
                scana(1, 0) = make_name("Abies alba", "Common Silver Fir", "AbAl")
                scana_count = 1
                f.Button73.PerformClick()
                Assert.Equal("Common Silver Fir", get_main_poz(Rows()(4), 1))
                Assert.Equal("Abies alba", get_main_poz(Rows()(4), 27))
            End Sub)
        Close(f)
    End Sub

    <Fact>
    Public Sub Dxf_tags_are_scanned_compared_and_their_positions_reach_the_rows()
        ' The DXF holds only an ENTITIES section with four TEXT entities, each with X in group 10,
        ' Y in group 20 and the tag as text in group 1. Tag 2 appears twice, at 8,9 and 8.5,9.
        Dim dxf As String = Path.GetTempFileName()
        Dim tags As String = ""
        For Each t In {"9,1,1", "1,5,7", "2,8,9", "2,8.5,9"}
            Dim v() As String = t.Split(","c)
            tags &= "0" & vbLf & "TEXT" & vbLf & "100" & vbLf & "AcDbText" & vbLf & "10" & vbLf & v(1) & vbLf & "20" & vbLf & v(2) & vbLf & "1" & vbLf & v(0) & vbLf
        Next
        File.WriteAllText(dxf, "0" & vbLf & "SECTION" & vbLf & "2" & vbLf & "ENTITIES" & vbLf & tags & "0" & vbLf & "ENDSEC" & vbLf & "0" & vbLf & "EOF" & vbLf)
        Dim f As Form1 = Fixture(3)
        Run(Sub()
                ' A path that does not exist gives the file error message. The real file then
                ' loads with its tags sorted.
                Invoke(f, "load_dxff", dxf & ".none")
                Assert.Contains(Shown, Function(s) s.StartsWith("A File Error has occurred."))
                Invoke(f, "load_dxff", dxf)
                Assert.Equal({"1", "2", "2", "9"}, f.dxf_lb.Items.Cast(Of String).Select(Function(s) s.Split(vbTab)(0)).ToArray())
                ' Each button's output opens another tab, so the Modify tab is selected again
                ' before every click.
                f.tcc.SelectedIndex = 3
                f.sdxf_1.PerformClick()
                Assert.Contains("2  (8.5,9)", Messages(f))
                f.tcc.SelectedIndex = 3
                f.sdxf_2.PerformClick()
                Assert.Equal({"3", "4", "5"}, f.mess_lb.Items.Cast(Of Object).Skip(4).Take(3).Select(Function(o) CStr(o)).ToArray())
                f.tcc.SelectedIndex = 3
                f.sdxf_4.PerformClick()
                ' The distance from tag 1 at 5,7 to row 1 at 10,20 is sqrt(25 + 169) = 13.92839.
                Assert.Contains("1   13.92839", Messages(f))
                f.tcc.SelectedIndex = 3
                f.sdxf_3.PerformClick()
                ' Moving rows to their tag positions puts row 1 at 5,7. Row 2 keeps X 10, because
                ' its tag is the duplicated one.
                Assert.Equal({"5", "7"}, {get_main_poz(Rows()(0), 22), get_main_poz(Rows()(0), 23)})
                Assert.Equal("10", get_main_poz(Rows()(1), 22))
                Assert.True(changes)
                f.tcc.SelectedIndex = 3
                f.sdxf_5.PerformClick()
                Assert.Equal(0, f.dxf_lb.Items.Count)
            End Sub)
        Close(f)
        File.Delete(dxf)
    End Sub

    <Fact>
    Public Sub Renumber_and_sort_take_a_start_value_of_1_to_99999_only()
        Dim f As Form1 = Fixture(3)
        Run(Sub()
                Dim before() As String = Rows()
                ' Each bad value is tried on both renumber and sort, giving 3 × 2 = 6 messages and
                ' no change to the rows.
                For Each v As String In {"abc", "1.5", "100000"}
                    f.renumb_tb.Text = v
                    f.renumb_but.PerformClick()
                    f.Button22.PerformClick()
                Next
                Assert.Equal(6, Shown.Where(Function(t) t = "Start Value must be a whole number 1-99999.").Count())
                Assert.Equal(before, Rows())
                f.renumb_tb.Text = "7"
                f.renumb_but.PerformClick()
                ' A valid start of 7 renumbers from 7, so row 1 gets tag 7.
                Assert.Equal("7", get_main_poz(Rows()(0), 0))
            End Sub)
        Close(f)
    End Sub

    <Fact>
    Public Sub Missing_z_values_are_filled_from_a_point_file()
        Dim pts As String = Path.GetTempFileName()
        Dim f As Form1 = Fixture(3)
        Run(Sub()
                ' GetTempFileName leaves the file empty, so no points are found at first.
                Invoke(f, "fill_zz", pts)
                Assert.Contains("No x, y, z Points found in the File.", Shown)
                ' Row 3 at 1,1 is nearer 0,0 than any point: a header line is no point there.
                Dim r() As String = Rows()
                r(2) = write_text(write_text(r(2), "1", 22), "1", 23)
                File.WriteAllLines(napp_path.Replace("\", "/") & "arborcad_file_temp.tmp", r)
                ' The points file has two header lines and two points, with values split by
                ' commas, spaces or a tab. The asserted 250 and 500 match the z values 0.25 and
                ' 0.5 times 1000, and row 4 gets one value for each position.
                File.WriteAllText(pts, "x,y" & vbLf & "x,y,z" & vbLf & "0.01, 0.02, 0.25" & vbLf & "0.03" & vbTab & "0.04 0.5" & vbLf)
                f.CheckBox1.Checked = True
                Invoke(f, "fill_zz", pts)
                Assert.Equal({"250", "250", "250", "500,500", "250"}, Rows().Select(Function(p) get_main_poz(p, 24)).ToArray())
                Assert.True(changes)
            End Sub)
        Close(f)
        File.Delete(pts)
    End Sub
End Class
