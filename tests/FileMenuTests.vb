''' <summary>
''' Drives the main window's file commands and checks the results in the shared globals and in the
''' working list file that Rows reads. Each test starts a form with its own settings folder and
''' calls private routines such as loagup, save_afile, insert_afile and import_survey by reflection,
''' all inside Run on the form's thread. Message boxes take answers from the Answers queue, or Yes
''' or OK when it is empty, and their texts are collected in Shown for the asserts. A test that
''' leaves unsaved changes queues a Yes before Close, because closing then asks first.
''' </summary>
Public Class FileMenuTests
    Private Shared Function Tags() As String()
        ' Field 0 of each row is read as the row's tag, in list order.
        Return Rows().Select(Function(r) get_main_poz(r, 0)).ToArray()
    End Function

    ''' <summary>
    ''' A tree file of its own holding rows with the given tags.
    ''' </summary>
    Private Shared Function TreeFile(ParamArray tags() As String) As String
        ' GetTempFileName creates an empty file with a new unique name, so each call writes to a
        ' separate file.
        Dim p As String = Path.GetTempFileName()
        ' The file starts with file_idd and the "**Tree Data**" line, and each tag adds three
        ' lines: "Tree_Entry", the field name "tag", and the value. TreeFile("A1", "A2") therefore
        ' writes eight lines.
        Dim lines As New List(Of String) From {file_idd, "**Tree Data**"}
        For Each t As String In tags
            lines.AddRange({"Tree_Entry", "tag", t})
        Next
        File.WriteAllLines(p, lines)
        Return p
    End Function

    ''' <summary>
    ''' The tail names the record fields in order: tag, name, one ignored field, diameter and type.
    ''' The import test maps "T1","Oak",x,0.45,Group through it, and the tests change the filter
    ''' with Replace instead of building a new one.
    ''' </summary>
    Private Const filt As String = "[CSV][N][,][""][Y][N][N][N][N][][][N][S][E][W][NE][NW][SE][SW][][Y]TAG_NAME_ignore_DIAMETER_TYPE"

    <Fact>
    Public Sub New_asks_about_changes_and_empties_the_list()
        Dim f As Form1 = Start()
        Run(Sub()
                ' Mode 0 replaces the list with the demo file's 20 rows, as the later insert test
                ' shows.
                Invoke(f, "loagup", CByte(0), DemoFile())
                changes = True
                ' The No makes the first New keep the 20 rows. The second New gets the default Yes
                ' and clears the list, the file name and the changes flag.
                Answers.Enqueue(DialogResult.No)
                f.NewToolStripMenuItem.PerformClick()
                Assert.Equal(20, CInt(total_trees))
                f.NewToolStripMenuItem.PerformClick()
                Assert.Equal(0, CInt(total_trees))
                Assert.Empty(Rows())
                Assert.Equal("", curry_file)
                Assert.False(changes)
            End Sub)
        Close(f)
    End Sub

    <Fact>
    Public Sub Saved_file_reopens_with_the_same_rows_and_recent_slots_follow_opens_and_saves()
        Dim f As Form1 = Start()
        Run(Sub()
                Invoke(f, "loagup", CByte(0), DemoFile())
                Dim before() As String = Rows()
                ' Appending ".axt" to the created temp name gives a different path with the
                ' program's extension, which does not exist until save_afile writes it.
                Dim saved As String = Path.GetTempFileName() & ".axt"
                Invoke(f, "save_afile", saved)
                Assert.Equal(saved, curry_file)
                Assert.Equal(saved, f.mi_slot1.Text)
                ' The recent slots hold the newest file first, so the demo opened before the save
                ' moves down to slot 2.
                Assert.Equal(DemoFile(), f.mi_slot2.Text)
                f.NewToolStripMenuItem.PerformClick()
                f.mi_slot1.PerformClick()
                Assert.Equal(before, Rows())
                ' Opening from slot 2 moves that file to slot 1 and pushes the other one down, so
                ' the two slots swap.
                f.mi_slot2.PerformClick()
                Assert.Equal(DemoFile(), f.mi_slot1.Text)
                Assert.Equal(saved, f.mi_slot2.Text)
                ' A recent file that is gone is reported and the list stays.
                File.Delete(saved)
                f.mi_slot2.PerformClick()
                Assert.Contains(Shown, Function(s) s.StartsWith("File not found."))
                ' The failed open leaves the demo rows loaded from slot 2 in place.
                Assert.Equal(20, CInt(total_trees))
            End Sub)
        Close(f)
    End Sub

    <Fact>
    Public Sub Demo_item_writes_a_missing_demo_file_and_opens_it()
        Dim f As Form1 = Start()
        Run(Sub()
                File.Delete(DemoFile())
                f.OpenDemoFileToolStripMenuItem.PerformClick()
                Assert.True(File.Exists(DemoFile()))
                Assert.Equal(20, CInt(total_trees))
                Assert.Equal("1", Tags()(0))
            End Sub)
        Close(f)
    End Sub

    <Fact>
    Public Sub Recover_loads_the_recovery_file_as_unsaved()
        Dim f As Form1 = Start()
        Run(Sub() Invoke(f, "loagup", CByte(0), DemoFile()))
        ' Starting again without closing leaves a recovery file; it is declined at the start.
        Answers.Enqueue(DialogResult.No)
        ' Start(False) reuses the settings folder of the first start, so the recovery file left
        ' there is found and the queued No answers the prompt about it.
        f = Start(False)
        Run(Sub()
                Assert.Equal(0, CInt(total_trees))
                f.r_fmenu.PerformClick()
                Assert.Equal(20, CInt(total_trees))
                Assert.Equal(20, Rows().Length)
                ' The recovered rows were never saved to a file, so the list counts as changed.
                Assert.True(changes)
            End Sub)
        Answers.Enqueue(DialogResult.Yes)
        Close(f)
    End Sub

    <Fact>
    Public Sub Insert_puts_a_files_rows_above_or_below_the_cursor_row()
        Dim f As Form1 = Start()
        Run(Sub()
                Dim two As String = TreeFile("A1", "A2")
                ' With an empty list, mode 19 simply makes the file's rows the whole list.
                Invoke(f, "insert_afile", CByte(19), two)
                Assert.Equal({"A1", "A2"}, Tags())
                Invoke(f, "loagup", CByte(0), DemoFile())
                ' current_tree is 1-based. Mode 18 puts the rows above row 3, which gives 1, 2,
                ' A1, A2, 3.
                current_tree = 3
                Invoke(f, "insert_afile", CByte(18), two)
                Assert.Equal({"1", "2", "A1", "A2", "3"}, Tags().Take(5).ToArray())
                ' The list now has 22 rows and row 22 holds tag "20". Mode 19 adds below it, so
                ' rows 22 to 24 are 20, A1, A2.
                current_tree = 22
                Invoke(f, "insert_afile", CByte(19), two)
                Assert.Equal({"20", "A1", "A2"}, Tags().Skip(21).ToArray())
                Assert.Equal(24, CInt(total_trees))
                Assert.True(changes)
            End Sub)
        Answers.Enqueue(DialogResult.Yes)
        Close(f)
    End Sub

    <Fact>
    Public Sub Import_turns_each_record_into_a_row_through_the_filter()
        Dim f As Form1 = Start()
        Run(Sub()
                ' The region from a start marker with two groups to ">" is stripped, its comma with it.
                mfilters(0) = filt.Replace("[N][][][N]", "[N][<(ab)(cd)][>][N]")
                tot_mfilters = 1
                cur_mfilter = 1
                ' The record text goes straight into the source temp file that import_survey
                ' reads. The quotes around Oak are dropped, and the diameter 0.45 reads back as
                ' "450" in field 3.
                File.WriteAllText(napp_path.Replace("\", "/") & "arborcad_source_temp.tmp", "T1,""Oak"",x<ac note, more>,0.45,Group" & vbCrLf & "S2,Ash,x,0.3," & vbCrLf)
                Invoke(f, "import_survey")
                Assert.Equal(2, CInt(total_trees))
                Dim r() As String = Rows()
                Assert.Equal({"T1", "Oak", "450"}, {get_main_poz(r(0), 0), get_main_poz(r(0), 1), get_main_poz(r(0), 3)})
                ' The type "Group" becomes "G" at character 3 of the row.
                Assert.Equal("G", Mid(r(0), 3, 1))
                ' With no type field the type comes from the tag's first letter.
                Assert.Equal("S", Mid(r(1), 3, 1))
                Assert.Equal("1", get_main_poz(r(1), 4))
                Assert.True(changes)
                ' A source that can't be read is reported, not thrown.
                File.Delete(napp_path.Replace("\", "/") & "arborcad_holdsource_temp.tmp")
                stripper(napp_path & "missing.tmp", mfilters(0))
                Assert.Equal("Error in strip routine", Shown.Last())
            End Sub)
        Answers.Enqueue(DialogResult.Yes)
        Close(f)
    End Sub

    <Fact>
    Public Sub Clipboard_import_replaces_or_merges_as_asked_and_reports_what_stops_it()
        Dim f As Form1 = Start()
        Run(Sub()
                f.ImportAndConvertSurveyFromClipboardToolStripMenuItem.PerformClick()
                ' With no filter chosen, the import stops before it looks at the clipboard.
                Assert.StartsWith("No import filter", Shown.Last())
                mfilters(0) = filt.Replace("_DIAMETER_TYPE", "")
                tot_mfilters = 1
                cur_mfilter = 1
                Clipboard.Clear()
                f.ImportAndConvertSurveyFromClipboardToolStripMenuItem.PerformClick()
                Assert.StartsWith("The clipboard is either empty", Shown.Last())
                Clipboard.SetText("7,Elm,x")
                Invoke(f, "loagup", CByte(0), DemoFile())
                ' No to replacing, Yes to merging.
                Answers.Enqueue(DialogResult.No)
                f.ImportAndConvertSurveyFromClipboardToolStripMenuItem.PerformClick()
                Assert.Equal(21, CInt(total_trees))
                Assert.Equal("7", Tags().Last())
                ' With the queue empty, the default Yes replaces the list with the single
                ' clipboard record and clears the current file name.
                f.ImportAndConvertSurveyFromClipboardToolStripMenuItem.PerformClick()
                Assert.Equal({"7"}, Tags())
                Assert.Equal("", curry_file)
            End Sub)
        Answers.Enqueue(DialogResult.Yes)
        Close(f)
    End Sub

    <Fact>
    Public Sub Quit_with_unsaved_changes_asks_first()
        Dim f As Form1 = Start()
        Run(Sub()
                Invoke(f, "loagup", CByte(0), DemoFile())
                changes = True
                ' The No at the quit prompt cancels the quit, so the window stays open.
                Answers.Enqueue(DialogResult.No)
                f.QuitToolStripMenuItem.PerformClick()
                Assert.StartsWith("You have made changes to the tree list", Shown.Last())
                Assert.True(f.Visible)
            End Sub)
        Answers.Enqueue(DialogResult.Yes)
        Close(f)
    End Sub

    <Fact>
    Public Sub Paste_key_stores_the_clipboard_text_in_the_key_file()
        Dim f As Form1 = Start()
        Run(Sub()
                Clipboard.SetText(" ABC-123 ")
                f.PasteKeyToolStripMenuItem.PerformClick()
                ' The surrounding spaces of the clipboard text are trimmed before the key is
                ' written.
                Assert.Equal("ABC-123", File.ReadAllText(napp_path.Replace("\", "/") & dx))
                Assert.StartsWith("The pasted key has been stored", Shown.Last())
            End Sub)
        Close(f)
    End Sub
End Class
