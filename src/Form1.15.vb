Partial Friend Class Form1
    Inherits System.Windows.Forms.Form

    ' ****************************************************************************************
    '                  File menu
    ' ****************************************************************************************

    Private Sub NewToolStripMenuItem_Click(ByVal sender As System.Object, ByVal e As System.EventArgs) Handles NewToolStripMenuItem.Click
        ' The list is left as it is when the file_changes prompt returns False; otherwise the list
        ' is reset, the detail fields are cleared and the grid is redrawn.
        ret_edit()
        If changes Then
            ' A False answer cancels the command, so nothing below runs and the current list and
            ' its changes stay.
            If do_changes_diaga("file_changes", 0) = False Then Exit Sub
        End If
        reset_tfile()
        clr_details_vars(False)
        dsp_scrn()
    End Sub

    Private Sub OpenFileToolStripMenuItem_Click(ByVal sender As System.Object, ByVal e As System.EventArgs) Handles OpenFileToolStripMenuItem.Click
        ' An empty name is passed here, while the recent-file slots and the demo item pass a full
        ' path to the same loader.
        loagup(0, "")
    End Sub

    Private Sub r_fmenu_Click(ByVal sender As System.Object, ByVal e As System.EventArgs) Handles r_fmenu.Click
        ret_edit()
        If changes Then
            If do_changes_diaga("file_changes", 0) = False Then Exit Sub
        End If
        get_recoverya()
        ' Recovered data is marked as changed so it is treated as unsaved, and it is no saved file.
        changes = True
        curry_file = ""
        dsp_scrn_check(False)
    End Sub

    Private Sub saf_menu_Click(ByVal sender As System.Object, ByVal e As System.EventArgs) Handles saf_menu.Click
        ret_edit()
        sfd.Title = "Save File as"
        sfd.Filter = "Tree files (*.axt)|*.axt|All files (*.*)|*.*"
        sfd.InitialDirectory = user_save_path
        ' The current file name is offered as the default, so saving over the open file needs only
        ' OK; it is empty for a new, recovered or imported list.
        sfd.FileName = curry_file
        ' Cancel leaves the list and paths untouched; any other result goes to save_afile with the
        ' chosen path.
        If sfd.ShowDialog = Windows.Forms.DialogResult.Cancel Then Exit Sub
        save_afile(sfd.FileName)
    End Sub

    ''' <summary>
    ''' Writes the list to fname (send_a_tree clears changes) and makes it the current file.
    ''' </summary>
    Private Sub save_afile(ByVal fname As String)
        ' Mode 7 with a last argument of 1 saves; the demo writer uses mode 50, and file insert
        ' uses modes 18 and 19 with 0.
        send_a_tree(0, 7, 0, fname, 1)
        curry_file = fname
        ' Later Save As dialogs open in the folder of this file.
        user_save_path = remove_filename(fname)
        push_file_log(fname)
        dsp_scrn()
    End Sub

    ''' <summary>
    ''' Mid from position 8 skips the seven letters of "mi_slot" and keeps the digit, so mi_slot3
    ''' gives 3.
    ''' </summary>
    Private Sub mi_slot1_Click(ByVal sender As System.Object, ByVal e As System.EventArgs) Handles mi_slot1.Click, mi_slot2.Click, mi_slot3.Click, mi_slot4.Click, mi_slot5.Click, mi_slot6.Click, mi_slot7.Click
        ' mi_slotN shows file_loga(N - 1).
        loagup(0, file_loga(CInt(Mid(CType(sender, ToolStripMenuItem).Name, 8)) - 1))
    End Sub

    Private Sub OpenDemoFileToolStripMenuItem_Click(ByVal sender As System.Object, ByVal e As System.EventArgs) Handles OpenDemoFileToolStripMenuItem.Click
        Dim demo As String = napp_path & "\arborcad_demo\arborcad_zdemo.axt"
        ' The demo is written only when Dir finds no normal file at that path; once it exists,
        ' later clicks just open it.
        If Dir(demo, FileAttribute.Normal) = "" Then
            ' Writing the demo clears changes, so the list is asked about first.
            ret_edit()
            If changes Then
                If do_changes_diaga("file_changes", 0) = False Then Exit Sub
            End If
            send_a_tree(0, 50, 0, demo, 1)
        End If
        ' Whether it was just written or already there, the demo opens through the same loader as
        ' a recent file.
        loagup(0, demo)
    End Sub

    Private Sub QuitToolStripMenuItem_Click(ByVal sender As System.Object, ByVal e As System.EventArgs) Handles QuitToolStripMenuItem.Click
        ' Form1_FormClosing asks about changes and may refuse the close.
        Me.Close()
    End Sub

    Private Sub AboveSelectedRowToolStripMenuItem_Click(ByVal sender As System.Object, ByVal e As System.EventArgs) Handles AboveSelectedRowToolStripMenuItem.Click, BelowSelectedRowToolStripMenuItem.Click
        ret_edit()
        ofd.Title = "Insert File"
        ofd.Filter = "Tree files (*.axt)|*.axt|All files (*.*)|*.*"
        ofd.InitialDirectory = user_load_path
        ofd.FileName = ""
        If ofd.ShowDialog = Windows.Forms.DialogResult.Cancel Then Exit Sub
        ' One handler serves both items, and the sender picks mode 18 or 19.
        If sender Is AboveSelectedRowToolStripMenuItem Then insert_afile(18, ofd.FileName) Else insert_afile(19, ofd.FileName)
    End Sub

    ''' <summary>
    ''' Mode 18 puts the rows of fname above the cursor row, mode 19 below it.
    ''' </summary>
    Private Sub insert_afile(ByVal moge As Byte, ByVal fname As String)
        ' Unlike save, the last argument is 0, and changes is not set in this method.
        send_a_tree(0, moge, 0, fname, 0)
        ' ReDim without Preserve drops every selection and gives text_sel total_trees + 1
        ' elements.
        ReDim text_sel(total_trees)
        text_sel_buff_size = total_trees
        dsp_scrn_check(False)
    End Sub

    Private Sub ImportAndConvertSurveyFileToolStripMenuItem_Click(ByVal sender As System.Object, ByVal e As System.EventArgs) Handles ImportAndConvertSurveyFileToolStripMenuItem.Click
        ' The filter is checked before the dialog, so no file is picked when it cannot be
        ' imported.
        If no_filter() Then Exit Sub
        ofd.Title = "Import Survey File"
        ofd.Filter = "Text files (*.txt;*.csv)|*.txt;*.csv|All files (*.*)|*.*"
        ofd.InitialDirectory = user_load_path
        ofd.FileName = ""
        If ofd.ShowDialog = Windows.Forms.DialogResult.Cancel Then Exit Sub
        ' Only a file import updates user_load_path; the insert dialog starts there too.
        user_load_path = remove_filename(ofd.FileName)
        ' Both import paths leave the raw text in the same source temp file, which import_survey
        ' passes to stripper.
        copy_file(ofd.FileName, napp_path & "arborcad_source_temp.tmp")
        import_survey()
    End Sub

    Private Sub ImportAndConvertSurveyFromClipboardToolStripMenuItem_Click(ByVal sender As System.Object, ByVal e As System.EventArgs) Handles ImportAndConvertSurveyFromClipboardToolStripMenuItem.Click
        If no_filter() Then Exit Sub
        Dim zit As IDataObject = Clipboard.GetDataObject
        If zit Is Nothing OrElse zit.GetDataPresent(DataFormats.Text) = False Then
            MsgBox("The clipboard is either empty or contains incompatible data (such as graphics)", MsgBoxStyle.Critical, "Error on Load From clipboard")
            Exit Sub
        End If
        ' WriteAllText replaces any earlier content of the source temp file.
        IO.File.WriteAllText(napp_path & "arborcad_source_temp.tmp", CStr(zit.GetData(DataFormats.Text)))
        import_survey()
    End Sub

    Private Function no_filter() As Boolean
        ' cur_mfilter counts from 1, and import_survey reads mfilters(cur_mfilter - 1), so 0 means
        ' no filter is chosen.
        If cur_mfilter > 0 And cur_mfilter <= tot_mfilters Then Return False
        MsgBox("No import filter is selected. Make one in the Filter Manager and select it from the Filter menu.", MsgBoxStyle.Critical, "Import Survey")
        Return True
    End Function

    ''' <summary>
    ''' Reads the source temp file through the current filter, split as the Filter Manager's
    ''' preview splits it: a piece ends at a line feed or the separator, its value ends at the
    ''' separator or a line end, and each run of cnt_fi pieces is one record. Each record becomes a
    ''' row in place of the list or after it, as the ec_over prompts ask.
    ''' </summary>
    Private Sub import_survey()
        Dim filt As String = mfilters(cur_mfilter - 1)
        Dim merge As Boolean = False
        ret_edit()
        ' With rows loaded, yes to ec_over replaces them, and no then yes to ec_over2 appends
        ' them; two noes cancel. An empty list is always replaced.
        If total_trees > 0 Then
            If do_changes_diaga("ec_over", 0) = False Then
                If do_changes_diaga("ec_over2", 0) = False Then Exit Sub
                merge = True
            End If
        End If
        ' Only a replace can lose unsaved rows, so file_changes is asked only then.
        If Not merge And changes Then
            If do_changes_diaga("file_changes", 0) = False Then Exit Sub
        End If

        ' stripper gets the source temp file and the filter before the stripped temp file is read
        ' below.
        stripper(napp_path & "arborcad_source_temp.tmp", filt)
        ' Only the first character of sep is compared; an empty separator leaves line feeds as the
        ' only break.
        Dim sep As String = conv_iggy(get_seppy(filt))
        Dim vals As New List(Of String)
        Dim v As String = ""
        Dim ended As Boolean = False
        Dim open As Boolean = False
        For Each ch As Char In IO.File.ReadAllText(napp_path & "arborcad_stripped_temp.tmp")
            ' With sep "," the text "a,b" CR LF "c" gives the pieces "a", "b" and "c"; the CR
            ' before the line feed is not kept.
            If ch = vbLf Or (sep <> "" AndAlso ch = sep(0)) Then
                vals.Add(v)
                v = ""
                ended = False
                open = False
            Else
                open = True
                ' After a CR the rest of the piece is dropped until the next break clears ended.
                If ch = vbCr Then ended = True
                If Not ended Then v &= ch
            End If
        Next
        ' A last piece with no break after it is kept, but text that ends in a break adds no empty
        ' piece.
        If open Then vals.Add(v)

        Dim nf As Short = cnt_fi(filt)
        Dim rows As New List(Of String)
        Dim code As Byte
        Dim fld As Short
        ' Integer division drops a partial record: 7 pieces with nf 3 give records 0 and 1, and
        ' the seventh piece is ignored.
        For r As Integer = 0 To vals.Count \ nf - 1
            ' Each record starts from a blank row, so fields that the filter does not name keep
            ' their blank values.
            Dim row As String = get_blank_tree()
            For q As Short = 0 To nf - 1
                code = get_code(get_entry(filt, q))
                v = Trim(vals(r * nf + q))
                ' Filter codes 1 to 38 follow the row's fields, as file_names does; the rest are
                ' placed by hand. Flags (39) are left alone.
                fld = -1
                Select Case code
                    ' Code 5 writes field 4, codes 41 and 42 write fields 38 and 39, and codes 43
                    ' and 44 write fields 45 and 46.
                    Case 1 To 38 : fld = code - 1
                    Case 41, 42 : fld = code - 3
                    Case 43, 44 : fld = code + 2
                    ' The value sets the type letter at position 3 when it matches a name in row 0
                    ' of typ_text_list, ignoring case, or, in upper case, a letter in row 1.
                    Case 40
                        For t As Short = 0 To 8
                            If v.ToUpper = typ_text_list(0, t).ToUpper Or v.ToUpper = typ_text_list(1, t) Then Mid(row, 3, 1) = typ_text_list(1, t)
                        Next
                End Select
                ' When get_dia_m is set, a code 4 value is multiplied by 1000 and rounded to one
                ' decimal, so "0.35" becomes "350".
                If code = 4 And get_dia_m(filt) And v <> "" Then v = CStr(Math.Round(Val(v) * 1000, 1))
                ' A non-empty code 38 value also puts S at position 4, besides being written to
                ' field 37.
                If code = 38 And v <> "" Then Mid(row, 4, 1) = "S"
                ' When get_dtf is set, the first letter of the code 1 value also sets the type, if
                ' get_type_as_num accepts it.
                If code = 1 And get_dtf(filt) Then
                    If get_type_as_num(Mid(v, 1, 1).ToUpper) >= 0 Then Mid(row, 3, 1) = Mid(v, 1, 1).ToUpper
                End If
                If fld >= 0 Then row = write_text(row, v, fld)
            Next
            rows.Add(row)
        Next
        ' No rows means there were fewer pieces than one record, and the temp list is left
        ' untouched.
        If rows.Count = 0 Then
            MsgBox("No records were found with the filter " & get_nammy(filt) & ".", MsgBoxStyle.Critical, "Import Survey")
            Exit Sub
        End If

        If merge Then
            ' A merge appends and keeps the cursor, the view and the file name; a replace rewrites
            ' the temp list, starts at row 1 and has no file name.
            IO.File.AppendAllLines(napp_path & "arborcad_file_temp.tmp", rows)
            total_trees += rows.Count
        Else
            IO.File.WriteAllLines(napp_path & "arborcad_file_temp.tmp", rows)
            total_trees = rows.Count
            view_start = 1
            current_tree = 1
            curry_file = ""
            clr_proj()
        End If
        ' Either way the imported list counts as unsaved.
        changes = True
        ReDim text_sel(total_trees)
        text_sel_buff_size = total_trees
        tidy_loaded()
        ' act_edit runs only when main_cont is 1 and the details tab is selected.
        If main_cont = 1 And tcc.SelectedIndex = details_taby Then act_edit()
        dsp_scrn()
    End Sub

    ''' <summary>
    ''' Keeps the clipboard's text as the key, in the key file and the registry value the code
    ''' reserves for it. Nothing checks it and it changes nothing the program allows.
    ''' </summary>
    Private Sub PasteKeyToolStripMenuItem_Click(ByVal sender As System.Object, ByVal e As System.EventArgs) Handles PasteKeyToolStripMenuItem.Click
        Dim zit As IDataObject = Clipboard.GetDataObject
        If zit Is Nothing OrElse zit.GetDataPresent(DataFormats.Text) = False Then
            MsgBox("The clipboard is either empty or contains incompatible data (such as graphics)", MsgBoxStyle.Critical, "Paste Key")
            Exit Sub
        End If
        ' Trim removes the spaces around the pasted text before it is stored in both places.
        Dim key As String = Trim(CStr(zit.GetData(DataFormats.Text)))
        IO.File.WriteAllText(napp_path & dx, key)
        set_regk("", "", key)
        MsgBox("The pasted key has been stored in " & napp_path & dx & ".", MsgBoxStyle.Information, "Paste Key")
    End Sub

End Class
