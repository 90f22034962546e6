''' <summary>
''' Drives the main form through its Edit tab and its row menus, and checks the rows they write.
''' Each test starts the form, does all its work inside Run and closes the form at the end. Open
''' loads the demo file, sets current_tree to a row counted from 1 and clicks vt_but, so the edit
''' controls then hold that row. Rows() is indexed from 0, so cursor row r is Rows()(r - 1). As the
''' tests use them, get_main_poz(p, k) reads field k of a row and Mid reads one-letter flag columns,
''' such as the error letter in column 1.
''' </summary>
Public Class EditTests
    ''' <summary>
    ''' The demo file loaded, row r the cursor row and the tool window opened on the Edit tab.
    ''' </summary>
    Private Function Open(ByVal r As Short) As Form1
        Dim f As Form1 = Start()
        Run(Sub()
                Invoke(f, "loagup", CByte(0), DemoFile())
                ' Set before the click, so vt_but opens the Edit tab on this row.
                current_tree = r
                f.vt_but.PerformClick()
            End Sub)
        Return f
    End Function

    <Fact>
    Public Sub A_row_goes_into_the_controls_and_back_unchanged_and_moving_on_writes_the_edits()
        Dim f As Form1 = Open(2)
        Run(Sub()
                Dim before() As String = Rows()
                Assert.Equal("2", f.tag_tb.Text)
                Assert.Equal("Carpinus betulus (Hornbeam)", f.nam_lb.Text)
                Assert.True(f.multdia_cb.Checked)
                Assert.Equal(4, f.mdia_lb.Items.Count)
                ' With nothing touched, ret_edit must give back every row unchanged and leave
                ' changes False, so loading a row and writing it back is a round trip.
                Invoke(f, "ret_edit")
                Assert.Equal(before, Rows())
                Assert.False(changes)

                ' A new cursor row takes the edits of the old one back first.
                f.hgt_combo.Text = "12"
                current_tree = 3
                ' A new current_tree makes act_edit write the old row first: the height typed for
                ' row 2 lands in field 5 of Rows()(1), and only then does row 3 fill the controls.
                Invoke(f, "act_edit")
                Assert.Equal("12", get_main_poz(Rows()(1), 5))
                Assert.Equal("3", f.tag_tb.Text)
                Assert.True(changes)

                ' So does leaving the tab.
                f.hgt_combo.Text = "9.5"
                ' Switching tcc to page 4 writes back without ret_edit, so 9.5 reaches row 3,
                ' which is Rows()(2).
                f.tcc.SelectedIndex = 4
                Assert.Equal("9.5", get_main_poz(Rows()(2), 5))
            End Sub)
        Close(f)
    End Sub

    <Fact>
    Public Sub A_new_diameter_changes_the_row_and_its_root_protection_area()
        Dim f As Form1 = Open(1)
        Run(Sub()
                ' Row 1 has a 635 mm diameter, and the radius shown is 12 times the diameter in
                ' metres: 12 × 0.635 = 7.62.
                Assert.Equal("7.62", f.r_rp.Text)
                f.sdia_combo.Text = "500"
                ' 500 mm gives 12 × 0.5 = 6 m, and the area is π × 6² = 113.097, shown rounded to
                ' 113.1.
                Assert.Equal("6", f.r_rp.Text)
                Assert.Equal("113.1", f.a_rp.Text)
                Assert.Equal("500", f.mean_lab.Text)
                Invoke(f, "ret_edit")
                Dim p As String = Rows()(0)
                Assert.Equal("500", get_main_poz(p, 3))
                Assert.Equal("6", get_main_poz(p, 16))
                Assert.Equal("10.6", get_main_poz(p, 18))
                ' A blank column 1 means the written row carries no error flag.
                Assert.Equal(" ", Mid(p, 1, 1))
            End Sub)
        Close(f)
    End Sub

    <Fact>
    Public Sub Wrong_values_turn_their_field_red_are_listed_and_are_kept_as_typed()
        Dim f As Form1 = Open(1)
        Run(Sub()
                ' Each value is checked as it is typed, before any write-back.
                f.sdia_combo.Text = "12x"
                Assert.Equal(Color.Red, f.sdia_combo.BackColor)
                Assert.True(f.ed_lab.Visible)
                Assert.Contains("Error 40: Diameter. Value is illegal. Check no illegal characters are in use.", f.er_tb.Text)
                ' A problem text with "@" takes the step text in its place.
                f.cat_combo.Text = ""
                Assert.Equal(Color.Red, f.cat_combo.BackColor)
                Assert.Contains("Error 54: Category. Your plot settings require this definition for the plotting of its Graphics but NO data", f.er_tb.Text)
                ' A value past its limit ends with the range.
                f.hgt_combo.Text = "60"
                Assert.Contains("Error 41: Height. Value is illegal. Ensure it is within the range of [3 - 50m].", f.er_tb.Text)
                ' Clicking the error label moves tcc2 to page 1.
                Invoke(f, "ed_lab_Click", f.ed_lab, EventArgs.Empty)
                Assert.Equal(1, f.tcc2.SelectedIndex)

                Invoke(f, "ret_edit")
                Dim p As String = Rows()(0)
                ' A row with errors is still written: it gets E in column 1 and keeps the bad text
                ' as typed.
                Assert.Equal("E", Mid(p, 1, 1))
                Assert.Equal("12x", get_main_poz(p, 3))

                ' Once every field is legal again, the colours, the label and the error list all
                ' reset.
                f.sdia_combo.Text = "635"
                f.cat_combo.Text = "A2"
                f.hgt_combo.Text = "16"
                Assert.Equal(Color.White, f.sdia_combo.BackColor)
                Assert.False(f.ed_lab.Visible)
                Assert.Equal("No errors found.", f.er_tb.Text)
            End Sub)
        Close(f)
    End Sub

    <Fact>
    Public Sub Error_menu_goes_to_the_first_next_and_previous_error_row_and_marks_them()
        Dim f As Form1 = Start()
        Run(Sub()
                Invoke(f, "loagup", CByte(0), DemoFile())
                Dim lines() As String = Rows()
                ' Indexes 2 and 6 are rows 3 and 7. The flagged lines are written to the working
                ' temp file before the menus run.
                Mid(lines(2), 1, 1) = "E"
                Mid(lines(6), 1, 1) = "E"
                File.WriteAllLines(napp_path.Replace("\", "/") & "arborcad_file_temp.tmp", lines)
                current_tree = 10
                ' Go-to-first ignores the cursor: it lands on row 3 even from row 10.
                f.gfe_menu.PerformClick()
                Assert.Equal(3S, current_tree)
                f.gne_menu.PerformClick()
                Assert.Equal(7S, current_tree)
                Shown.Clear()
                ' No error row comes after row 7, so the cursor stays put and exactly one message
                ' is shown.
                f.gne_menu.PerformClick()
                Assert.Equal(7S, current_tree)
                Assert.Equal("No further rows with errors were found.", Shown.Single())
                f.gpe_menu.PerformClick()
                Assert.Equal(3S, current_tree)

                ' dar sets M in column 2 of each error row and of no other row. The range 1 to 20
                ' covers the demo rows.
                f.dar.PerformClick()
                Assert.Equal({3, 7}, Enumerable.Range(1, 20).Where(Function(n) Mid(Rows()(n - 1), 2, 1) = "M").ToArray())
            End Sub)
        Close(f)
    End Sub

    <Fact>
    Public Sub Mark_disable_and_plot_labels_toggle_the_row_flags()
        Dim f As Form1 = Open(4)
        Run(Sub()
                ' Each label toggles one column of the cursor row: column 2 for the mark, 20 for
                ' disabled and 21 for plotting. A second mark click turns column 2 from M to #.
                Invoke(f, "mark_lab_MouseDown", f.mark_lab, New MouseEventArgs(MouseButtons.Left, 1, 0, 0, 0))
                Assert.Equal("M", Mid(Rows()(3), 2, 1))
                Invoke(f, "dis_lab_Click", f.dis_lab, EventArgs.Empty)
                Assert.Equal("D", Mid(Rows()(3), 20, 1))
                Invoke(f, "plot_lab_Click", f.plot_lab, EventArgs.Empty)
                Assert.Equal("#", Mid(Rows()(3), 21, 1))
                Invoke(f, "mark_lab_MouseDown", f.mark_lab, New MouseEventArgs(MouseButtons.Left, 1, 0, 0, 0))
                Assert.Equal("#", Mid(Rows()(3), 2, 1))
                ' An edit afterwards keeps the flags.
                f.hgt_combo.Text = "10"
                Invoke(f, "ret_edit")
                Assert.Equal("D", Mid(Rows()(3), 20, 1))
            End Sub)
        Close(f)
    End Sub

    <Fact>
    Public Sub Several_names_and_diameters_are_kept_as_comma_lists()
        Dim f As Form1 = Open(1)
        Run(Sub()
                ' Button65 adds the second name and Button72 the second diameter, which raises the
                ' stem count to 2.
                f.mname_cb.Checked = True
                f.nam_lb.Text = "Carpinus betulus (Hornbeam)"
                f.Button65.PerformClick()
                f.multdia_cb.Checked = True
                f.sdia_combo.Text = "300"
                f.Button72.PerformClick()
                Assert.Equal("2", f.st_combo.Text)
                Invoke(f, "ret_edit")
                Dim p As String = Rows()(0)
                Assert.Equal("Fagus sylvatica,Carpinus betulus", get_main_poz(p, 27))
                Assert.Equal("Beech,Hornbeam", get_main_poz(p, 1))
                ' Each list is kept comma-joined in the same order: botanical names in field 27,
                ' common names in field 1 and diameters in field 3. Column 30 holds M for a
                ' multi-stem row.
                Assert.Equal("635,300", get_main_poz(p, 3))
                Assert.Equal("2", get_main_poz(p, 4))
                Assert.Equal("M", Mid(p, 30, 1))
                ' The radius uses the combined diameter: √(635² + 300²) = √493225 ≈ 702.3 mm, and
                ' 12 × 0.7023 ≈ 8.43 m.
                Assert.Equal("8.43", get_main_poz(p, 16))
            End Sub)
        Close(f)
    End Sub

    <Fact>
    Public Sub Mean_diameter_follows_the_diameter_type()
        Dim f As Form1 = Start()
        Run(Sub()
                ' The arguments are the diameter text, the stem count and the diameter type. S
                ' gives the value itself, and O ignores the count, so 300 with 3 stems stays 300.
                Assert.Equal(635.0F, f.calc_meana2("635", "1", "S"))
                Assert.Equal(300.0F, f.calc_meana2("300", "3", "O"))
                ' U scales one diameter by the root of the count: 300 × √4 = 600. A value ending
                ' in ~ with no type gives the same result.
                Assert.Equal(600.0F, f.calc_meana2("300", "4", "U"))
                Assert.Equal(600.0F, f.calc_meana2("300~", "4", ""))
                Assert.Equal(300.0F, f.calc_meana2("300", "-1", "M"))
                ' M and # combine a list as the root of the sum of squares: √(300² + 400²) = 500,
                ' and six stems of 100 give 100√6. An empty text gives 0.
                Assert.Equal(500.0F, f.calc_meana2("300,400", "-1", "M"))
                Assert.Equal(500.0F, f.calc_meana2("300,400", "", "#"))
                Assert.Equal(CSng(100 * Math.Sqrt(6)), f.calc_meana2("100,100,100,100,100,100", "6", "M"))
                Assert.Equal(0.0F, f.calc_meana2("", "1", "S"))
            End Sub)
        Close(f)
    End Sub

    <Fact>
    Public Sub Update_Add_puts_the_next_tag_below_and_starts_an_empty_list()
        Dim f As Form1 = Open(20)
        Run(Sub()
                ' From row 20, Add appends after the last row: total_trees and current_tree both
                ' become 21, and the new row's tag in field 0 is 21.
                f.Button51.PerformClick()
                Assert.Equal(21S, total_trees)
                Assert.Equal(21S, current_tree)
                Assert.Equal("21", get_main_poz(Rows()(20), 0))
                Assert.Equal("21", f.tag_tb.Text)
                ' Button52 moves the tag box on to 22.
                f.Button52.PerformClick()
                Assert.Equal("22", f.tag_tb.Text)

                ' After reset_tfile the list is empty, and one Add makes exactly one row.
                Invoke(f, "reset_tfile")
                Invoke(f, "act_edit")
                f.Button51.PerformClick()
                Assert.Equal(1, Rows().Length)
                Assert.Equal(1S, total_trees)
            End Sub)
        Close(f)
    End Sub

    <Fact>
    Public Sub Tabs_open_their_pane_the_preview_draws_and_Close_closes_the_tool_window()
        Dim f As Form1 = Open(1)
        Run(Sub()
                ' Page 2 of tcc2 sets master_2 to 812 and draws the preview into xrb.
                f.tcc2.SelectedIndex = 2
                Assert.Equal(812S, master_2)
                Assert.NotNull(f.xrb.Image)
                Invoke(f, "sement", CByte(4))
                Assert.Equal(4, f.tcc.SelectedIndex)
                Assert.True(f.tcc.Visible)
                ' Page 7 closes the tool window: main_cont goes back to 0, and tcc returns to page
                ' 0 and is hidden.
                f.tcc.SelectedIndex = 7
                Assert.Equal(0, main_cont)
                Assert.Equal(0, f.tcc.SelectedIndex)
                Assert.False(f.tcc.Visible)
            End Sub)
        Close(f)
    End Sub

    <Fact>
    Public Sub The_help_buttons_show_their_texts()
        Dim f As Form1 = Open(1)
        Run(Sub()
                ' Each control is paired with the key of the text it must show. pata_cb is a
                ' checkbox but is clicked the same way.
                Dim keys As New Dictionary(Of Button, String) From {{f.Button25, "edit_flag_box"}, {f.Button35, "rpr_over_ride"}, {f.Button5, "uhgt_dsp"}, {f.Button6, "ucanopy_dsp"}, {f.Button7, "density"}, {f.Button8, "mxy"}, {f.pata_cb, "plot_as_tree"}, {f.Button36, "field_order"}}
                For Each k In keys
                    Shown.Clear()
                    k.Key.PerformClick()
                    Assert.Equal(res_text.get_snip(k.Value), Shown.Single())
                Next
                Shown.Clear()
                ' nf_lab is a label, so its handler is invoked directly.
                Invoke(f, "nf_lab_Click", f.nf_lab, EventArgs.Empty)
                Assert.Equal(res_text.get_snip("nf_name"), Shown.Single())
            End Sub)
        Close(f)
    End Sub

    <Fact>
    Public Sub The_XY_check_option_flags_rows_without_positions()
        Dim f As Form1 = Start()
        Run(Sub()
                Invoke(f, "loagup", CByte(0), DemoFile())
                ' With the XY check on, every demo row gets E in column 1, so no demo row carries
                ' a position.
                f.echk_dxy_menu.PerformClick()
                Assert.Equal(1, xy_echk)
                Assert.True(f.echk_xy_menu.Checked)
                Assert.True(Rows().All(Function(p) Mid(p, 1, 1) = "E"))
                ' Unchecking turns the option off, clears warn_wwxy and removes E from every row.
                f.echk_xy_menu.PerformClick()
                Assert.Equal(0, xy_echk)
                Assert.False(warn_wwxy)
                Assert.True(Rows().All(Function(p) Mid(p, 1, 1) = " "))
            End Sub)
        Close(f)
    End Sub
End Class
