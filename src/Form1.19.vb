Partial Friend Class Form1
    Inherits System.Windows.Forms.Form

    ' ****************************************************************************************
    '                  Job Details, Messages, Export and Analysis tabs
    ' ****************************************************************************************

    ''' <summary>
    ''' Shows a tool tab without running the tab dispatcher.
    ''' </summary>
    Private Sub sel_tab(ByVal taby As Byte)
        Dim keep As Boolean = avoid
        avoid = True
        tcc.SelectedIndex = taby
        avoid = keep
    End Sub

    Private Sub act_exp()
        sel_tab(exp_taby)
    End Sub

    Private Sub act_sys()
        sel_tab(syst_taby)
        If mess_lb.Items.Count > 0 Then mess_lb.TopIndex = mess_lb.Items.Count - 1
    End Sub

    Private Sub act_ana()
        sel_tab(ana_taby)
    End Sub

    Private Sub act_surv()
        sel_tab(surv_taby)
        pj_site.Text = proj_site
        pj_job.Text = proj_job
        pj_date.Text = proj_date
        pj_surv.Text = proj_surv
        pj_notes.Text = proj_notez
    End Sub

    ''' <summary>
    ''' The job details are kept in the proj_* values the tree file saves; an edit marks the file
    ''' changed.
    ''' </summary>
    Private Sub pj_site_TextChanged(ByVal sender As System.Object, ByVal e As System.EventArgs) Handles pj_site.TextChanged, pj_job.TextChanged, pj_date.TextChanged, pj_surv.TextChanged, pj_notes.TextChanged
        Dim was As String = proj_site & nl & proj_job & nl & proj_date & nl & proj_surv & nl & proj_notez
        If sender Is pj_site Then proj_site = pj_site.Text
        If sender Is pj_job Then proj_job = pj_job.Text
        If sender Is pj_date Then proj_date = pj_date.Text
        If sender Is pj_surv Then proj_surv = pj_surv.Text
        If sender Is pj_notes Then proj_notez = pj_notes.Text
        If was <> proj_site & nl & proj_job & nl & proj_date & nl & proj_surv & nl & proj_notez Then changes = True
    End Sub

    Private Function get_summary() As String
        ' modify_all leaves tp as it was when there are no rows.
        tp = ""
        modify_all(True, 5000, 0, 0, "Survey Summary", "")
        Return tp
    End Function

    ''' <summary>
    ''' Shows a text in the Messages tab, as the summary does.
    ''' </summary>
    Private Sub show_mess_text(ByVal txt As String)
        ret_edit()
        sement(syst_taby)
        clear_mess_box()
        send_mult_xmess(txt)
        dsp_scrn()
    End Sub

    Private Sub ExportToolStripMenuItem_Click(ByVal sender As System.Object, ByVal e As System.EventArgs) Handles ExportToolStripMenuItem.Click
        sement(exp_taby)
    End Sub

    Private Sub ViewSystemMessagesToolStripMenuItem_Click(ByVal sender As System.Object, ByVal e As System.EventArgs) Handles ViewSystemMessagesToolStripMenuItem.Click
        sement(syst_taby)
    End Sub

    Private Sub EditJobDetToolStripMenuItem_Click(ByVal sender As System.Object, ByVal e As System.EventArgs) Handles EditJobDetToolStripMenuItem.Click
        sement(surv_taby)
    End Sub

    Private Sub scb_Click(ByVal sender As System.Object, ByVal e As System.EventArgs) Handles scb.Click
        If mess_lb.Items.Count = 0 Then Exit Sub
        Clipboard.SetDataObject(String.Join(nl, mess_lb.Items.Cast(Of Object).Select(Function(o) CStr(o))), True)
    End Sub

    Private Sub stb_Click(ByVal sender As System.Object, ByVal e As System.EventArgs) Handles stb.Click
        sfd.Title = "Save Messages as a Text File"
        sfd.FileName = ""
        sfd.InitialDirectory = user_save_path
        sfd.Filter = "Text files (*.txt)|*.txt|All files (*.*)|*.*"
        If sfd.ShowDialog = Windows.Forms.DialogResult.Cancel Then Exit Sub
        user_save_path = remove_filename(sfd.FileName)
        Dim w As New IO.StreamWriter(IO.File.Open(sfd.FileName, IO.FileMode.Create))
        For Each o As Object In mess_lb.Items
            w.WriteLine(CStr(o))
        Next
        w.Close()
    End Sub

    ' ****************************************************************************************
    '                  Export
    ' ****************************************************************************************

    ''' <summary>
    ''' Stores the options shown (elb_cb checks and the separator) for the list selected in exp_lb.
    ''' </summary>
    Private Sub elb_cb_SelectedIndexChanged(ByVal sender As System.Object, ByVal e As System.EventArgs) Handles elb_cb.SelectedIndexChanged, fsc.SelectedIndexChanged, source_lb.SelectedIndexChanged
        If avoid_elb Or exp_lb.SelectedIndex < 0 Or fsc.SelectedIndex < 0 Then Exit Sub
        For q As Short = 0 To 22
            elb_eek(exp_lb.SelectedIndex, q) = elb_cb.GetItemChecked(q)
        Next
        fsc_it(exp_lb.SelectedIndex) = CByte(fsc.SelectedIndex)
    End Sub

    ''' <summary>
    ''' A tick changed by mouse or keyboard is stored at once; the list shows it only after this.
    ''' </summary>
    Private Sub elb_cb_ItemCheck(ByVal sender As System.Object, ByVal e As ItemCheckEventArgs) Handles elb_cb.ItemCheck
        If avoid_elb Or exp_lb.SelectedIndex < 0 Then Exit Sub
        elb_eek(exp_lb.SelectedIndex, e.Index) = (e.NewValue = CheckState.Checked)
    End Sub

    Private Sub Button37_Click(ByVal sender As System.Object, ByVal e As System.EventArgs) Handles Button37.Click
        snippet("exp_sett")
    End Sub

    Private Sub Button39_Click(ByVal sender As System.Object, ByVal e As System.EventArgs) Handles Button39.Click
        snippet("fsc")
    End Sub

    Private Sub Button38_Click(ByVal sender As System.Object, ByVal e As System.EventArgs) Handles Button38.Click
        save_arbf(2)
    End Sub

    ''' <summary>
    ''' The row field of each export element number (index); negative values are the header items
    ''' and the joined elements: -1 type, -2 flags, -12 latin abbreviation, -22 density, -23 bat
    ''' roost, -53 both ultimate displacements.
    ''' </summary>
    Private ReadOnly exp_field() As Short = {-99, 0, -99, -1, 1, 27, 2, 3, 4, 5, 6, 28, -12, 8, 9, 10, 11, 12, 13, 14, 15, 7, 21, 20, 22, 23, 24, 25, 26, 16, 17, 18, 29, 30, 31, 32, 33, 34, 35, 36, 37, -23, -22, 19, -2, 40, 41, 42, 43, 44, 45, 46, 47, -53}

    ''' <summary>
    ''' Exports the rows through the list selected in exp_lb: its fields in slot order, joined by its
    ''' separator, with its elb_cb options. Mode 0 writes a file chosen in sfd, 1 puts the text on
    ''' the clipboard, 2 shows it in the Messages tab.
    ''' </summary>
    Private Sub save_arbf(ByVal mode As Byte)
        ret_edit()
        Dim l As Integer = exp_lb.SelectedIndex
        If l < 0 Then l = 0
        If save_fieldz(l, 0) = 0 Then
            MsgBox("The export list """ & pref_elb(l) & """ holds no fields, so nothing was exported." & nl & "Add fields to the list first.", MsgBoxStyle.Exclamation, "Export")
            Exit Sub
        End If
        Dim o(22) As Boolean
        For q As Short = 0 To 22
            o(q) = elb_eek(l, q)
        Next
        Dim sep As String = Replace(fsc.Items(fsc_it(l)), "TAB", vbTab)
        Dim txt As String = ""
        Dim line As String
        Dim slot As Short
        If o(1) Then
            line = ""
            For slot = 0 To total_export - 1
                If save_fieldz(l, slot) = 0 Then Exit For
                If slot > 0 Then line = line & sep
                For q As Short = 0 To export_convert_count - 1
                    If export_convert(q) = save_fieldz(l, slot) Then line = line & source_lb.Items(q) : Exit For
                Next
            Next
            txt = line & nl
        End If
        Dim rows As Integer = 0
        Dim rd As New IO.StreamReader(napp_path & "arborcad_file_temp.tmp")
        Do While rd.Peek >= 0
            Dim p As String = rd.ReadLine
            If o(17) And Mid(p, 3, 1) <> "T" And Mid(p, 3, 1) <> "G" Then Continue Do
            If o(22) And get_main_poz(p, 26) = "" Then Continue Do
            line = ""
            For slot = 0 To total_export - 1
                If save_fieldz(l, slot) = 0 Then Exit For
                If slot > 0 Then line = line & sep
                line = line & exp_text(p, save_fieldz(l, slot), o)
            Next
            txt = txt & line & nl
            rows += 1
        Loop
        rd.Close()

        If mode = 2 Then
            show_mess_text(txt)
        ElseIf mode = 1 Then
            Clipboard.SetDataObject(txt, True)
        Else
            sfd.Title = "Export as File"
            sfd.FileName = ""
            sfd.InitialDirectory = user_save_path
            sfd.Filter = "Text files (*.txt)|*.txt|All files (*.*)|*.*"
            If sfd.ShowDialog = Windows.Forms.DialogResult.Cancel Then
                MsgBox("No file was chosen, so nothing was exported.", MsgBoxStyle.Information, "Export")
                Exit Sub
            End If
            user_save_path = remove_filename(sfd.FileName)
            Dim w As New IO.StreamWriter(IO.File.Open(sfd.FileName, IO.FileMode.Create))
            w.Write(txt)
            w.Close()
        End If
    End Sub

    ''' <summary>
    ''' The text of export element el for row p under the options o (the elb_cb items).
    ''' </summary>
    Private Function exp_text(ByVal p As String, ByVal el As Short, ByVal o() As Boolean) As String
        Dim sp As String = If(o(0), " ", "")
        Dim f As Short = exp_field(el)
        Dim t As String = ""
        If f >= 0 Then t = get_main_poz(p, f)
        Select Case el
            Case 1
                If o(2) Then t = cell_text(p, 1) & t
            Case 3
                t = cell_text(p, 1)
            Case 4
                If o(10) Then
                    t = exp_join(t, sp, "(", get_main_poz(p, 27), ")")
                ElseIf o(11) Then
                    t = exp_join(t, sp, "", get_main_poz(p, 27), "")
                End If
                If o(12) Then
                    t = exp_join(t, sp, "(", exp_text(p, 12, o), ")")
                ElseIf o(13) Then
                    t = exp_join(t, sp, "", exp_text(p, 12, o), "")
                End If
            Case 12
                If get_main_poz(p, 27) = "" Then Return ""
                Dim ab() As String = Split(get_main_poz(p, 27), ",")
                For q As Short = 0 To ab.Length - 1
                    ab(q) = get_fabba(Trim(ab(q)))
                Next
                t = Join(ab, ",")
            Case 7
                t = exp_metres(t, o(8))
                If o(6) Then t = exp_join(t, sp, "(", get_main_poz(p, 4), ")")
            Case 52
                t = exp_metres(t, o(8))
                If o(7) Then t = exp_join(exp_join(t, sp, "(", exp_metres(get_main_poz(p, 3), o(8)), ")"), sp, "[", get_main_poz(p, 4), "]")
            Case 9
                If o(3) Or o(4) Then t = exp_join(t, sp, "(", get_main_poz(p, 6), ")")
                If o(4) Then t = exp_join(t, sp, "[", get_main_poz(p, 45), "]")
            Case 50
                If o(5) Then t = exp_join(t, sp, "", get_main_poz(p, 46), "")
            Case 13 To 20, 32 To 39
                Dim hd() As String = {"N", "S", "E", "W", "NE", "NW", "SE", "SW"}
                If o(9) And t <> "" Then t = hd((el - 13) Mod 19) & sp & t
                If el = 13 And o(16) Then
                    Dim o2() As Boolean = CType(o.Clone, Boolean())
                    o2(16) = False
                    t = exp_text(p, 13, o2) & "/" & exp_text(p, 14, o2) & "/" & exp_text(p, 15, o2) & "/" & exp_text(p, 16, o2)
                End If
            Case 27
                If o(20) Then
                    Dim o2() As Boolean = CType(o.Clone, Boolean())
                    o2(21) = True
                    t = exp_join(t, sp, "", exp_text(p, 44, o2), "")
                End If
                If o(14) And (get_main_poz(p, 26) <> "" Or Not o(15)) Then t = exp_join(t, sp, "", "Recommendations: " & get_main_poz(p, 26), "")
            Case 41
                t = cell_text(p, 43)
                If o(19) Then t = exp_full(br_combo, t)
            Case 42
                t = cell_text(p, 42)
                If o(18) Then t = exp_full(den_tb, t)
            Case 44
                t = cell_text(p, 2)
                If o(21) Then
                    t = ""
                    For q As Short = 0 To 14
                        If Mid(p, 5 + q, 1) = "S" Or Mid(p, 5 + q, 1) = "s" Then
                            If t <> "" Then t = t & ","
                            If q < 12 Then t = t & flager_text(0, q) Else t = t & get_user_flag_name(q - 12)
                        End If
                    Next
                End If
            Case 53
                t = get_main_poz(p, 38) & "/" & get_main_poz(p, 39)
        End Select
        Return t
    End Function

    ''' <summary>
    ''' a with b joined after it between l and r; a alone when b is empty.
    ''' </summary>
    Private Function exp_join(ByVal a As String, ByVal sp As String, ByVal l As String, ByVal b As String, ByVal r As String) As String
        If b = "" Then Return a
        Return a & sp & l & b & r
    End Function

    ''' <summary>
    ''' A comma list of diameters in mm, in metres when m is True.
    ''' </summary>
    Private Function exp_metres(ByVal d As String, ByVal m As Boolean) As String
        If Not m Or d = "" Then Return d
        Dim ds() As String = Split(d, ",")
        For q As Short = 0 To ds.Length - 1
            If IsNumeric(ds(q)) Then ds(q) = (Val(ds(q)) / 1000).ToString(Globalization.CultureInfo.InvariantCulture)
        Next
        Return Join(ds, ",")
    End Function

    ''' <summary>
    ''' The full text of a density or bat roost code: the item of the edit screen's list that the
    ''' digit indexes.
    ''' </summary>
    Private Function exp_full(ByVal cb As ComboBox, ByVal c As String) As String
        If IsNumeric(c) AndAlso Val(c) > 0 AndAlso Val(c) < cb.Items.Count Then Return Trim(cb.Items(CInt(Val(c))))
        Return c
    End Function

    ' ****************************************************************************************
    '                  Name key, layer descriptions, names database
    ' ****************************************************************************************

    Private Sub CreateLayerDescriptionTextToolStripMenuItem_Click(ByVal sender As System.Object, ByVal e As System.EventArgs) Handles CreateLayerDescriptionTextToolStripMenuItem.Click
        show_mess_text(get_layer_desc())
    End Sub

    Private Sub ToolStripMenuItem6_Click(ByVal sender As System.Object, ByVal e As System.EventArgs) Handles ToolStripMenuItem6.Click
        ' Only opens its submenu.
    End Sub

    Private Sub ForThisTreeFileToolStripMenuItem_Click(ByVal sender As System.Object, ByVal e As System.EventArgs) Handles ForThisTreeFileToolStripMenuItem.Click
        ret_edit()
        modify_all(False, 283, 0, 0, "", "")
        show_mess_text(tp)
    End Sub

    Private Sub ForTheWholeDatabasdeToolStripMenuItem_Click(ByVal sender As System.Object, ByVal e As System.EventArgs) Handles ForTheWholeDatabasdeToolStripMenuItem.Click
        show_mess_text(get_key_desc(0))
    End Sub

    ''' <summary>
    ''' The key formats are one choice; the preferences keep the checked one.
    ''' </summary>
    Private Sub kf_al_Click(ByVal sender As System.Object, ByVal e As System.EventArgs) Handles kf_al.Click, kf_alc.Click, kf_cl.Click, kf_lc.Click
        clr_allfk()
        CType(sender, ToolStripMenuItem).CheckState = CheckState.Checked
    End Sub

    Friend Sub clr_allfk()
        kf_alc.CheckState = CheckState.Unchecked
        kf_cl.CheckState = CheckState.Unchecked
        kf_lc.CheckState = CheckState.Unchecked
        kf_al.CheckState = CheckState.Unchecked
    End Sub

    Private Sub Label80_Click(ByVal sender As System.Object, ByVal e As System.EventArgs) Handles Label80.Click
        ' The caption of Button4, which does the job.
    End Sub

    ''' <summary>
    ''' Adds the names of the list that the names database lacks, one name dialog each.
    ''' </summary>
    Private Sub Button4_Click(ByVal sender As System.Object, ByVal e As System.EventArgs) Handles Button4.Click
        ret_edit()
        modify_all(False, 280, 0, 0, "", "")
        dsp_scrn()
    End Sub

End Class
