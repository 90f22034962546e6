''' <summary>
''' Drives the Export, System, Analysis and Job Details panes of the tool window, and checks what
''' reaches a file, the clipboard or the message list. Most tests begin with StartWithTwoRows, which
''' loads a copy of the demo file cut to its first two tree entries and opens one pane. MakeList
''' then fills export list 3 from source names. AnswerFile answers the save dialog that a button
''' opens, and it must be armed before the click because that click does not return until the dialog
''' closes.
''' </summary>
Public Class ExportTests
    ''' <summary>
    ''' Answers the next showing of file dialog d: the file name path, or Cancel when path is "".
    ''' Call it inside Run, before the dialog opens.
    ''' </summary>
    Private Shared Sub AnswerFile(ByVal d As FileDialog, ByVal path As String)
        Dim fl As BindingFlags = BindingFlags.NonPublic Or BindingFlags.Instance
        ' A Windows Forms timer ticks on the UI thread, and it keeps ticking while the modal
        ' dialog's message loop runs. That lets it answer a dialog that is still blocking the
        ' click that opened it.
        Dim t As New System.Windows.Forms.Timer With {.Interval = 50}
        AddHandler t.Tick, Sub()
                               ' The dialog's form is read from a non-public field. Until that
                               ' form exists and is visible, the tick does nothing and the timer
                               ' polls again after 50 ms.
                               Dim frm As Form = CType(GetType(CommonDialog).GetField("form", fl).GetValue(d), Form)
                               If frm Is Nothing OrElse Not frm.Visible Then Exit Sub
                               ' The timer is stopped before answering, so the dialog is answered
                               ' only once.
                               t.Stop()
                               If path = "" Then
                                   CType(GetType(FileDialog).GetField("cancelButton", fl).GetValue(d), Button).PerformClick()
                               Else
                                   ' The name is typed into the file name box and confirmed, as a
                                   ' user would do it.
                                   CType(GetType(FileDialog).GetField("fileNameComboBox", fl).GetValue(d), ComboBox).Text = path
                                   CType(GetType(FileDialog).GetField("openSaveButton", fl).GetValue(d), Button).PerformClick()
                               End If
                           End Sub
        t.Start()
    End Sub

    ''' <summary>
    ''' Starts the program with the first two rows of the demo file loaded and the tool window on
    ''' tab page.
    ''' </summary>
    Private Shared Function StartWithTwoRows(ByVal page As String) As Form1
        Dim f As Form1 = Start()
        Run(Sub()
                Dim lines As List(Of String) = File.ReadAllLines(DemoFile()).ToList()
                Dim n As Integer = 0, cut As Integer = 0
                For i As Integer = 0 To lines.Count - 1
                    If lines(i) = "Tree_Entry" Then n += 1
                    If n = 3 Then cut = i : Exit For
                Next
                Dim small As String = Path.Combine(SettingsRoot, "small.axt")
                File.WriteAllLines(small, lines.Take(cut).ToArray())
                ' The test fails here if the cut file does not load.
                Assert.True(CBool(Invoke(f, "loagup", CByte(0), small)))
                ' main_cont is set to 1 before the page method is called by name; closing the tool
                ' window sets it back to 0.
                main_cont = 1
                Invoke(f, page)
                f.dsp_scrn()
                Application.DoEvents()
                ' Messages left over from the load are cleared, so each test sees only its own.
                Shown.Clear()
            End Sub)
        Return f
    End Function

    ''' <summary>
    ''' Makes list 3 (empty at the start) hold the sources named through the Export tab's buttons.
    ''' </summary>
    Private Shared Sub MakeList(ByVal f As Form1, ParamArray srcs() As String)
        ' A new process starts with no options; this one may keep those of an earlier test.
        For i As Integer = 0 To 22
            elb_eek(2, i) = False
        Next
        ' fsc_it holds each list's separator choice. Index 0 gives the comma-joined output of the
        ' first test.
        fsc_it(2) = 0
        ' Index 2 is list 3. Each Button28 click adds the selected source to dest_lb, and the
        ' assertion checks that the order follows srcs.
        f.exp_lb.SelectedIndex = 2
        For Each src As String In srcs
            f.source_lb.SelectedIndex = f.source_lb.Items.IndexOf(src)
            f.Button28.PerformClick()
        Next
        Assert.Equal(srcs, f.dest_lb.Items.Cast(Of String)().ToArray())
    End Sub

    <Fact>
    Public Sub Export_as_file_writes_the_chosen_fields_of_each_row()
        Dim f As Form1 = StartWithTwoRows("act_exp")
        Dim out As String = Path.Combine(SettingsRoot, "export.txt")
        Run(Sub()
                MakeList(f, "Tag", "Name", "Height")
                AnswerFile(f.sfd, out)
                f.Button23.PerformClick()
                ' With no options set, each row becomes one comma-joined line ending in CRLF, with
                ' no header.
                Assert.Equal("1,Beech,16" & vbCrLf & "2,Hornbeam,9" & vbCrLf, File.ReadAllText(out))
                Assert.Empty(Shown)
            End Sub)
        Close(f)
    End Sub

    <Fact>
    Public Sub Preview_shows_the_export_with_the_lists_options_and_each_list_keeps_its_own()
        Dim f As Form1 = StartWithTwoRows("act_exp")
        Run(Sub()
                MakeList(f, "Tag", "Name", "Height")
                ' Header line, type letter with the tag, space before joins, botanical name in brackets.
                For Each i As Integer In {0, 1, 2, 10}
                    f.elb_cb.SetItemChecked(i, True)
                Next
                f.elb_cb.SetItemChecked(12, False)
                f.elb_cb.SetItemChecked(13, False)
                ' Separator index 2 joins the fields with tabs.
                f.fsc.SelectedIndex = 2
                ' Another list shows its own options, and list 3 gets its own back.
                f.exp_lb.SelectedIndex = 0
                Assert.False(f.elb_cb.GetItemChecked(10))
                f.exp_lb.SelectedIndex = 2
                Assert.True(f.elb_cb.GetItemChecked(10))
                Assert.Equal(2, f.fsc.SelectedIndex)
                ' Button38 writes the preview into mess_lb.
                f.Button38.PerformClick()
                Assert.Equal({"Tag" & vbTab & "Name" & vbTab & "Height",
                              "T1" & vbTab & "Beech (Fagus sylvatica)" & vbTab & "16",
                              "T2" & vbTab & "Hornbeam (Carpinus betulus)" & vbTab & "9"},
                             f.mess_lb.Items.Cast(Of String)().ToArray())
            End Sub)
        Close(f)
    End Sub

    <Fact>
    Public Sub Export_to_clipboard_keeps_only_rows_with_recommendations_and_joins_diameters_and_canopy()
        Dim f As Form1 = StartWithTwoRows("act_exp")
        Run(Sub()
                MakeList(f, "Tag", "Diameter", "North")
                ' Space before joins, stems after diameter, metres, canopy headings, merged canopy,
                ' only rows with recommendations.
                For Each i As Integer In {0, 6, 8, 9, 16, 22}
                    f.elb_cb.SetItemChecked(i, True)
                Next
                f.fsc.SelectedIndex = 2
                f.Button32.PerformClick()
                ' Only row 2 is kept. Its four stem diameters appear in metres with the stem count
                ' in brackets, and its four canopy spreads are merged into one field with their
                ' headings.
                Assert.Equal("2" & vbTab & "0.21,0.22,0.22,0.19 (4)" & vbTab & "N 2/S 6/E 4.5/W 7" & vbCrLf, Clipboard.GetText())
            End Sub)
        Close(f)
    End Sub

    <Fact>
    Public Sub An_empty_list_or_a_cancelled_save_is_reported_and_nothing_is_written()
        Dim f As Form1 = StartWithTwoRows("act_exp")
        Run(Sub()
                f.exp_lb.SelectedIndex = 2
                ' List 3 has not been filled here, so the export stops with a message.
                f.Button23.PerformClick()
                Assert.Contains("holds no fields", Shown.Single())
                MakeList(f, "Tag", "Name", "Height")
                Shown.Clear()
                ' Every file under the settings root is listed first, because a cancelled save
                ' must leave that list unchanged.
                Dim before As String() = Directory.GetFiles(SettingsRoot, "*", SearchOption.AllDirectories)
                AnswerFile(f.sfd, "")
                f.Button23.PerformClick()
                Assert.Contains("No file was chosen", Shown.Single())
                Assert.Equal(before, Directory.GetFiles(SettingsRoot, "*", SearchOption.AllDirectories))
            End Sub)
        Close(f)
    End Sub

    <Fact>
    Public Sub Messages_clear_copy_and_save()
        Dim f As Form1 = StartWithTwoRows("act_sys")
        Dim out As String = Path.Combine(SettingsRoot, "messages.txt")
        Run(Sub()
                f.cb.PerformClick()
                Assert.Equal(0, f.mess_lb.Items.Count)
                ' The tab inside the message survives both the copy and the save.
                f.send_xmess("one" & vbTab & "two", 1)
                f.scb.PerformClick()
                Assert.Equal("one" & vbTab & "two" & vbCrLf, Clipboard.GetText())
                AnswerFile(f.sfd, out)
                f.stb.PerformClick()
                ' The saved file holds an empty line after the message.
                Assert.Equal({"one" & vbTab & "two", ""}, File.ReadAllLines(out))
            End Sub)
        Close(f)
    End Sub

    <Fact>
    Public Sub Summary_name_keys_and_layer_text_show_in_the_messages()
        Dim f As Form1 = StartWithTwoRows("act_ana")
        Run(Sub()
                Dim lines = Function() f.mess_lb.Items.Cast(Of String)().ToList()
                ' The summary gives one tab-separated line per botanical name.
                f.ToolStripMenuItem5.PerformClick()
                Assert.Contains("Fagus sylvatica" & vbTab & "1" & vbTab & "50", lines())
                f.kf_lc.PerformClick()
                f.ForThisTreeFileToolStripMenuItem.PerformClick()
                ' With kf_lc chosen, this file's key has one line per name pair, botanical name
                ' first. The order of the lines is not checked.
                Assert.Equal({"Fagus sylvatica" & vbTab & "Beech", "Carpinus betulus" & vbTab & "Hornbeam"}.OrderBy(Function(s) s), lines().OrderBy(Function(s) s))
                f.ForTheWholeDatabasdeToolStripMenuItem.PerformClick()
                ' The database key lists more than this file's two names.
                Assert.True(lines().Count > 2 And lines().Contains("Fagus sylvatica" & vbTab & "Beech"))
                f.CreateLayerDescriptionTextToolStripMenuItem.PerformClick()
                Assert.Equal("LAYER NAME DESCRIPTIONS.", lines()(0))
            End Sub)
        Close(f)
    End Sub

    <Fact>
    Public Sub Job_details_show_the_project_fields_and_keep_an_edit()
        Dim f As Form1 = Start()
        Run(Sub()
                proj_site = "Park"
                main_cont = 1
                ' act_surv fills the job fields from the proj_ globals without setting changes.
                Invoke(f, "act_surv")
                Assert.Equal("Park", f.pj_site.Text)
                Assert.False(changes)
                ' An edit in the box goes straight back to proj_site and sets changes.
                f.pj_site.Text = "Old Park"
                Assert.Equal("Old Park", proj_site)
                Assert.True(changes)
                ' The notes are stored on one line: breaks as carets, a tab or a caret as a space.
                Assert.Equal("a b c" & vbCrLf & "d", jimmybak(jimmy("a" & vbTab & "b^c" & vbCrLf & "d")))
            End Sub)
        Close(f)
    End Sub

    <Fact>
    Public Sub Job_details_are_the_files_own_New_and_a_file_without_them_show_none()
        Dim f As Form1 = Start()
        Run(Sub()
                proj_site = "Park"
                main_cont = 1
                Invoke(f, "act_surv")
                ' New clears both the stored job details and the box that shows them.
                f.NewToolStripMenuItem.PerformClick()
                Assert.Equal("", proj_site)
                Assert.Equal("", f.pj_site.Text)
                proj_job = "J1"
                ' Loading a file with no job details clears the old ones and leaves changes False.
                Invoke(f, "loagup", CByte(0), DemoFile())
                Assert.Equal("", proj_job)
                Assert.False(changes)
            End Sub)
        Close(f)
    End Sub

    <Fact>
    Public Sub Key_format_is_one_choice_kept_across_a_restart()
        Dim f As Form1 = Start()
        Run(Sub()
                ' The four kf_ items act as a single choice: clicking kf_lc after kf_al leaves
                ' only kf_lc checked.
                f.kf_al.PerformClick()
                f.kf_lc.PerformClick()
            End Sub)
        Close(f)
        ' After closing and starting again, the choice made before the close is still the one
        ' checked.
        f = Start(False)
        Run(Sub() Assert.Equal({False, False, True, False}, {f.kf_al.Checked, f.kf_alc.Checked, f.kf_lc.Checked, f.kf_cl.Checked}))
        Close(f)
    End Sub
End Class
