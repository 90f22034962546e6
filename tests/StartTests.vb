''' <summary>
''' Exercises start-up and the main tree list: what a first start writes, loading the demo file into
''' the grid, and what a close saves and the next start reads. It also covers recovery of a list
''' left by a run that did not close, refused loads and grid scrolling. Main-form methods such as
''' loagup and set_view are reached through Invoke, and Start(False) begins a further run, which in
''' the recovery test follows no Close.
''' </summary>
Public Class StartTests
    <Fact>
    Public Sub Start_writes_names_and_demo_and_loading_the_demo_fills_the_grid()
        Dim f As Form1 = Start()
        Run(Sub()
                Assert.True(File.Exists(napp_path.Replace("\", "/") & "arborcad_names.txt"))
                Assert.True(File.Exists(DemoFile()))
                ' loagup returns whether the load worked. The demo holds 20 trees, each taking one
                ' grid row, mi_slot1 takes the file's path, and no message is shown.
                Assert.True(CBool(Invoke(f, "loagup", CByte(0), DemoFile())))
                Assert.Equal(20, CInt(total_trees))
                Assert.Equal(20, Rows().Length)
                Assert.Equal("1", get_main_poz(Rows()(0), 0))
                Assert.Equal(DemoFile(), f.mi_slot1.Text)
                Assert.Empty(Shown)
            End Sub)
        Close(f)
    End Sub

    <Fact>
    Public Sub Preferences_and_filters_written_on_close_are_read_at_the_next_start()
        Dim f As Form1 = Start()
        Run(Sub()
                Invoke(f, "loagup", CByte(0), DemoFile())
                mfilters(0) = blank_filter
                tot_mfilters = 1
                cur_mfilter = 1
                pref_user_fa1 = "Owner"
            End Sub)
        Close(f)
        Run(Sub()
                ' Closing must remove the working temp file.
                Assert.False(File.Exists(napp_path.Replace("\", "/") & "arborcad_file_temp.tmp"))
                ' tot_mfilters is cleared before the restart so that the count of 1 afterwards can
                ' only come from what the close saved.
                tot_mfilters = 0
            End Sub)
        f = Start(False)
        Run(Sub()
                Assert.Equal(DemoFile(), f.mi_slot1.Text)
                Assert.Equal(1, CInt(tot_mfilters))
                Assert.True(f.fil_menu1.Available And f.fil_menu1.Checked)
                Assert.Equal("Owner", f.fs13.Text)
                ' The file name comes back in mi_slot1 but the list itself does not: total_trees
                ' is 0 until a file is loaded.
                Assert.Equal(0, CInt(total_trees))
            End Sub)
        Close(f)
    End Sub

    <Fact>
    Public Sub A_list_left_by_a_run_that_did_not_close_is_offered_and_recovered()
        Dim f As Form1 = Start()
        Run(Sub() Invoke(f, "loagup", CByte(0), DemoFile()))
        ' Starting again without closing leaves the working list behind, as a crash does.
        Answers.Enqueue(DialogResult.Yes)
        f = Start(False)
        Run(Sub()
                Assert.Contains(Shown, Function(s) s.StartsWith("A recovery file has been located"))
                Assert.Equal(20, CInt(total_trees))
                Assert.True(changes)
                Assert.True(f.r_fmenu.Enabled)
            End Sub)
        ' A second Yes is queued for the question Close asks about the recovered list, which
        ' counts as changed.
        Answers.Enqueue(DialogResult.Yes)
        Close(f)
    End Sub

    <Fact>
    Public Sub Loading_a_missing_file_or_one_of_another_format_keeps_the_list()
        Dim f As Form1 = Start()
        Run(Sub()
                Invoke(f, "loagup", CByte(0), DemoFile())
                Dim other As String = Path.GetTempFileName()
                File.WriteAllText(other, "not a tree file" & vbCrLf)
                ' A file of another format and a path that does not exist both make loagup return
                ' False, each with one message, and the 20 loaded trees stay in place.
                Assert.False(CBool(Invoke(f, "loagup", CByte(0), other)))
                Assert.False(CBool(Invoke(f, "loagup", CByte(0), other & ".none")))
                Assert.Equal(2, Shown.Count)
                ' The progress form must be hidden again after a refused load.
                Assert.False(prog_form.Visible)
                Assert.Equal(20, CInt(total_trees))
                Assert.Equal(20, Rows().Length)
            End Sub)
        Close(f)
    End Sub

    <Fact>
    Public Sub The_grid_scrolls_and_fits_its_rows_to_the_window()
        Dim f As Form1 = Start()
        Run(Sub()
                Invoke(f, "loagup", CByte(0), DemoFile())
                f.Height = 300
                ' DoEvents lets the resize be handled so that tot_scrn_lines is worked out again
                ' for the new height.
                Application.DoEvents()
                Dim lines As Integer = tot_scrn_lines
                Assert.InRange(lines, 1, 19)
                f.pbar.Value = 5
                Assert.Equal(5, CInt(view_start))
                ' The view never starts past the last row.
                f.pbar.Value = f.pbar.Maximum
                Assert.InRange(CInt(view_start), 1, 20)
                Invoke(f, "set_view", 1000)
                ' set_view clamps its start so the last row sits on the last screen line. With 12
                ' lines, 1000 becomes 20 − 12 + 1 = 9, showing rows 9 to 20.
                Assert.Equal(20 - lines + 1, CInt(view_start))
                f.Height = 700
                Application.DoEvents()
                Assert.True(tot_scrn_lines > lines)
            End Sub)
        Close(f)
    End Sub
End Class
