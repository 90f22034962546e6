Option Strict Off
Option Explicit On
Partial Friend Class Form4
	Inherits System.Windows.Forms.Form
	
	' ****************************************************************************************************************
	' ****************************************************************************************************************
	' ****************************************************************************************************************
	'                  Quick Field Builder menu bar + statusbar commands
	' ****************************************************************************************************************
	' ****************************************************************************************************************
	' ****************************************************************************************************************
	
	
    Private Sub MenuItem11_Click(ByVal sender As System.Object, ByVal e As System.EventArgs) Handles MenuItem11.Click
        tp = edit_box("Enter Separation Character (enter ^T to represent a TAB)", get_seppy(edit_filter))
        If tp = ibr Then
            Exit Sub
        End If
        tp = chk_iggy_legal(tp)
        If tp = "error in iggy" Then
            MsgBox("Error:  Format incorrect.", MsgBoxStyle.Critical, "Edit Separator Character")
            Exit Sub
        End If
        If tp = " " Then
            tp = "^S"
        End If
        If Len(tp) > 2 Then
            MsgBox("Error:  Too many characters defined.", MsgBoxStyle.Critical, "Edit Separator Character")
            Exit Sub
        End If
        If Len(tp) = 2 Then
            If Mid(tp, 1, 1) <> "^" Then
                MsgBox("Error:  Format incorrect.", MsgBoxStyle.Critical, "Edit Separator Character")
                Exit Sub
            End If
        End If
        If chk_ichar(tp) Then
            MsgBox("Error:  Illegal characters used.", MsgBoxStyle.Critical, "Edit Separator Character")
            Exit Sub
        End If
        sbar_sep.Text = tp
        edit_filter = make_filter(edit_filter)
        pro_import()
        dsp_selly()
    End Sub

    Private Sub MenuItem3_Click(ByVal sender As System.Object, ByVal e As System.EventArgs) Handles add_menu.Click
        If edit_mode Then
            If Not check_it() Then
                Exit Sub
            End If
            savea_filter()
        End If
        adda_f(0, "")
        set_field_box()
        pro_import()
        dsp_selly()
    End Sub

    Private Sub MenuItem4_Click(ByVal sender As System.Object, ByVal e As System.EventArgs) Handles dup_menu.Click
        If edit_mode Then
            If Not check_it() Then
                Exit Sub
            End If
            savea_filter()
        End If
        adda_f(1, "")
        set_field_box()
        pro_import()
        dsp_selly()
    End Sub

    Private Sub MenuItem5_Click(ByVal sender As System.Object, ByVal e As System.EventArgs) Handles del_menu.Click
        If MsgBox("Select YES to delete the selected filter.", _
                                       MsgBoxStyle.YesNo, "Filter Manager") = MsgBoxResult.No Then
            Exit Sub
        End If
        If tot_ffilters = 0 Then
            Exit Sub
        End If
        feedback = False
        If selected_f < tot_ffilters Then
            For a As Byte = selected_f - 1 To 9
                ffilters(a) = ffilters(a + 1)
            Next
        End If
        tot_ffilters = tot_ffilters - 1
        If selected_f > tot_ffilters Then
            selected_f = tot_ffilters
        End If
        If selected_f <> 0 Then
            edit_filter = ffilters(selected_f - 1)
            hold_filter = edit_filter
        Else
            edit_mode = False
        End If
        update_filter_list()
        pro_import()
        set_field_box()
        dsp_selly()
        feedback = True
    End Sub
	
    Private Sub Button3_Click_4(ByVal sender As System.Object, ByVal e As System.EventArgs) Handles ne_fb.Click
        set_field(get_strop, 13)
        dsp_selly()
    End Sub

    Private Sub Button4_Click_5(ByVal sender As System.Object, ByVal e As System.EventArgs) Handles nw_fb.Click
        set_field(get_strop, 14)
        dsp_selly()
    End Sub

    Private Sub Button5_Click_2(ByVal sender As System.Object, ByVal e As System.EventArgs) Handles se_fb.Click
        set_field(get_strop, 15)
        dsp_selly()
    End Sub

    Private Sub Button6_Click_2(ByVal sender As System.Object, ByVal e As System.EventArgs) Handles sw_fb.Click
        set_field(get_strop, 16)
        dsp_selly()
    End Sub


    Private Sub Button10_Click_1(ByVal sender As System.Object, ByVal e As System.EventArgs) Handles x_fb.Click
        set_field(get_strop, 23)
        dsp_selly()
    End Sub

    Private Sub Button11_Click(ByVal sender As System.Object, ByVal e As System.EventArgs) Handles y_fb.Click
        set_field(get_strop, 24)
        dsp_selly()
    End Sub

    Private Sub filly_list_Click(ByVal sender As System.Object, ByVal e As System.EventArgs) Handles filly_list.Click
        Dim ty As System.Windows.Forms.MenuItem = CType(sender, System.Windows.Forms.MenuItem)
        If feedback <> True Then Exit Sub
        feedback = False
        If edit_mode Then
            If Not check_it() Then
                feedback = True
                Exit Sub
            End If
            savea_filter()
        End If
        selected_f = ty.Index + 1
        edit_filter = ffilters(selected_f - 1)
        hold_filter = edit_filter
        edit_mode = True
        pro_import()
        set_field_box()
        dsp_selly()
        feedback = True
    End Sub

    Private Sub MenuItem12_Click(ByVal sender As System.Object, ByVal e As System.EventArgs) Handles MenuItem12.Click
        tp = edit_box("Enter New Ignore Characters", get_iggy(edit_filter))
        If tp = ibr Then
            Exit Sub
        End If
        If tp <> "" Then
            tp = chk_iggy_legal(tp)
            If tp = "error in iggy" Then
                MsgBox("Error:  Illegal characters used.", MsgBoxStyle.Critical, "Edit Ignore String")
                Exit Sub
            End If
            If chk_ichar(tp) Then
                MsgBox("Error:  Illegal characters used.", MsgBoxStyle.Critical, "Edit Ignore String")
                Exit Sub
            End If
            Dim start_delim As Boolean
            Dim a As Short
            Dim show_error As Byte = 0
            If show_error = 0 And Mid(tp, 1, 1) = "|" Then show_error = 1
            If show_error = 0 And Mid(tp, Len(tp), 1) = "|" Then show_error = 1
            start_delim = False
            For a = 1 To Len(tp)
                If start_delim Then
                    If Mid(tp, a, 1) = "|" Then
                        show_error = 1
                        Exit For
                    Else
                        start_delim = False
                    End If
                Else
                    If Mid(tp, a, 1) = "|" Then
                        start_delim = True
                    End If
                End If
            Next
            If show_error = 1 Then
                MsgBox("Error:  String Format incorrect.", MsgBoxStyle.Critical, "Edit Ignore String")
                Exit Sub
            End If
        End If
        sbar_ig.Text = tp
        edit_filter = make_filter(edit_filter)
        pro_import()
        dsp_selly()
    End Sub

    Private Sub MenuItem13_Click(ByVal sender As System.Object, ByVal e As System.EventArgs) Handles MenuItem13.Click
        tp = edit_box("Enter New Start Ignore String", get_start_ig(edit_filter))
        If tp = ibr Then
            Exit Sub
        End If
        If tp <> "" Then
            tp = chk_iggy_legal(tp)
            If tp = "error in iggy" Then
                MsgBox("Error:  Illegal characters used.", MsgBoxStyle.Critical, "Edit Ignore String")
                Exit Sub
            End If
            If chk_ichar(tp) Then
                MsgBox("Error:  Illegal characters used.", MsgBoxStyle.Critical, "Edit Ignore String")
                Exit Sub
            End If
        End If
        sbar_start.Text = tp
        edit_filter = make_filter(edit_filter)
        pro_import()
        dsp_selly()
    End Sub

    Private Sub MenuItem14_Click(ByVal sender As System.Object, ByVal e As System.EventArgs) Handles MenuItem14.Click
        tp = edit_box("Enter New End Ignore String", get_end_ig(edit_filter))
        If tp = ibr Then
            Exit Sub
        End If
        If tp <> "" Then
            tp = chk_iggy_legal(tp)
            If tp = "error in iggy" Then
                MsgBox("Error:  Illegal characters used.", MsgBoxStyle.Critical, "Edit Ignore String")
                Exit Sub
            End If
            If chk_ichar(tp) Then
                MsgBox("Error:  Illegal characters used.", MsgBoxStyle.Critical, "Edit Ignore String")
                Exit Sub
            End If
        End If
        sbar_end.Text = tp
        edit_filter = make_filter(edit_filter)
        pro_import()
        dsp_selly()
    End Sub

    Private Sub cdm_Click(ByVal sender As System.Object, ByVal e As System.EventArgs) Handles cdm.Click
        If cdm.Checked Then
            cdm.Checked = False
        Else
            cdm.Checked = True
        End If
        edit_filter = make_filter(edit_filter)
    End Sub

    Private Sub chm_Click(ByVal sender As System.Object, ByVal e As System.EventArgs) Handles chm.Click
        If chm.Checked Then
            chm.Checked = False
        Else
            chm.Checked = True
        End If
        edit_filter = make_filter(edit_filter)
    End Sub

    Private Sub csm_Click(ByVal sender As System.Object, ByVal e As System.EventArgs) Handles csm.Click
        If csm.Checked Then
            csm.Checked = False
        Else
            csm.Checked = True
        End If
        edit_filter = make_filter(edit_filter)
    End Sub

    Private Sub MenuItem7_Click(ByVal sender As System.Object, ByVal e As System.EventArgs) Handles MenuItem7.Click
        If MsgBox("Do you wish to continue and remove all field settings?", MsgBoxStyle.YesNo, "Filter Manager") = MsgBoxResult.Yes Then
            edit_filter = make_atts() & clr_filter(cnt_fi(edit_filter))
            dsp_selly()
        End If
    End Sub

    Private Sub MenuItem9_Click(ByVal sender As System.Object, ByVal e As System.EventArgs) Handles menu_sc.Click
        Dim bert As Byte
        bert = grid_mouse
        sbar_sep.Text = ""
        If bert = 9 Then
            sbar_sep.Text = "^T"
        End If
        If bert = 32 Then
            sbar_sep.Text = "^S"
        End If
        If sbar_sep.Text = "" Then
            sbar_sep.Text = Chr(bert)
        End If
        edit_filter = make_filter(edit_filter)
        pro_import()
        dsp_selly()
    End Sub

    Private Sub MenuItem18_Click(ByVal sender As System.Object, ByVal e As System.EventArgs) Handles MenuItem18.Click
        sbar_tf.Text = grid_mousey - 1
        adj_numf()
    End Sub

    Private Sub MenuItem17_Click(ByVal sender As System.Object, ByVal e As System.EventArgs) Handles MenuItem17.Click

        tp = edit_box("Enter Total Field Count (1-? numeric only)", sbar_tf.Text)
        If tp = ibr Then
            Exit Sub
        End If
        If Not chk_number_string_is_legal(tp, 0) Then
            MsgBox("Error:  Must insert value 1-?.", MsgBoxStyle.Critical, "Field Length Value")
            Exit Sub
        End If
        Dim value As Short
        value = Int(Val(tp))
        If value < 1 Or value > 999 Then
            MsgBox("Error:  Value must be between 1 and 999.", MsgBoxStyle.Critical, "Field Length Value")
            Exit Sub
        End If
        sbar_tf.Text = value
        adj_numf()
    End Sub

    Private Sub uadc_Click(ByVal sender As System.Object, ByVal e As System.EventArgs) Handles uadc.Click
        If uadc.Checked Then
            uadc.Checked = False
        Else
            uadc.Checked = True
        End If
        edit_filter = make_filter(edit_filter)
    End Sub

    Private Sub z_fb_Click(ByVal sender As System.Object, ByVal e As System.EventArgs) Handles z_fb.Click
        set_field(get_strop, 25)
        dsp_selly()
    End Sub

    Private Sub comm_fb_Click(ByVal sender As System.Object, ByVal e As System.EventArgs) Handles comm_fb.Click
        set_field(get_strop, 26)
        dsp_selly()
    End Sub

    Private Sub recom_fb_Click(ByVal sender As System.Object, ByVal e As System.EventArgs) Handles recom_fb.Click
        set_field(get_strop, 27)
        dsp_selly()
    End Sub

    Private Sub latin_fb_Click(ByVal sender As System.Object, ByVal e As System.EventArgs) Handles latin_fb.Click
        set_field(get_strop, 28)
        dsp_selly()
    End Sub

    Private Sub MenuItem20_Click(ByVal sender As System.Object, ByVal e As System.EventArgs) Handles menk_e.Click
        tp = edit_box("Enter Detection Text for EAST field.", get_filly_text(14, edit_filter).ToUpper)
        If tp = ibr Then
            Exit Sub
        End If
        If tp = "" Then
            Exit Sub
        End If
        e_dt = tp
        edit_filter = make_filter(edit_filter)
        dsp_selly()
    End Sub

    Private Sub menk_n_Click(ByVal sender As System.Object, ByVal e As System.EventArgs) Handles menk_n.Click
        tp = edit_box("Enter Detection Text for NORTH field.", get_filly_text(12, edit_filter).ToUpper)
        If tp = ibr Then
            Exit Sub
        End If
        If tp = "" Then
            Exit Sub
        End If
        n_dt = tp
        edit_filter = make_filter(edit_filter)
        dsp_selly()
    End Sub

    Private Sub menk_s_Click(ByVal sender As System.Object, ByVal e As System.EventArgs) Handles menk_s.Click
        tp = edit_box("Enter Detection Text for SOUTH field.", get_filly_text(13, edit_filter).ToUpper)
        If tp = ibr Then
            Exit Sub
        End If
        If tp = "" Then
            Exit Sub
        End If
        s_dt = tp
        edit_filter = make_filter(edit_filter)
        dsp_selly()
    End Sub

    Private Sub menk_w_Click(ByVal sender As System.Object, ByVal e As System.EventArgs) Handles menk_w.Click
        tp = edit_box("Enter Detection Text for WEST field.", get_filly_text(15, edit_filter).ToUpper)
        If tp = ibr Then
            Exit Sub
        End If
        If tp = "" Then
            Exit Sub
        End If
        w_dt = tp
        edit_filter = make_filter(edit_filter)
        dsp_selly()
    End Sub

    Private Sub menk_ne_Click(ByVal sender As System.Object, ByVal e As System.EventArgs) Handles menk_ne.Click
        tp = edit_box("Enter Detection Text for NORTH-EAST field.", get_filly_text(16, edit_filter).ToUpper)
        If tp = ibr Then
            Exit Sub
        End If
        If tp = "" Then
            Exit Sub
        End If
        ne_dt = tp
        edit_filter = make_filter(edit_filter)
        dsp_selly()
    End Sub

    Private Sub menk_nw_Click(ByVal sender As System.Object, ByVal e As System.EventArgs) Handles menk_nw.Click
        tp = edit_box("Enter Detection Text for NORTH-WEST field.", get_filly_text(17, edit_filter).ToUpper)
        If tp = ibr Then
            Exit Sub
        End If
        If tp = "" Then
            Exit Sub
        End If
        nw_dt = tp
        edit_filter = make_filter(edit_filter)
        dsp_selly()
    End Sub

    Private Sub menk_se_Click(ByVal sender As System.Object, ByVal e As System.EventArgs) Handles menk_se.Click
        tp = edit_box("Enter Detection Text for SOUTH_EAST field.", get_filly_text(18, edit_filter).ToUpper)
        If tp = ibr Then
            Exit Sub
        End If
        If tp = "" Then
            Exit Sub
        End If
        se_dt = tp
        edit_filter = make_filter(edit_filter)
        dsp_selly()
    End Sub

    Private Sub menk_sw_Click(ByVal sender As System.Object, ByVal e As System.EventArgs) Handles menk_sw.Click
        tp = edit_box("Enter Detection Text for SOUTH_WEST field.", get_filly_text(19, edit_filter).ToUpper)
        If tp = ibr Then
            Exit Sub
        End If
        If tp = "" Then
            Exit Sub
        End If
        sw_dt = tp
        edit_filter = make_filter(edit_filter)
        dsp_selly()
    End Sub
	
	Private Sub tms_m_Click(ByVal sender As System.Object, ByVal e As System.EventArgs) Handles tms_m.Click
        wama = "M"
        edit_filter = make_filter(edit_filter)
        dsp_selly()
    End Sub
	
    Private Sub tms_ms_Click(ByVal sender As System.Object, ByVal e As System.EventArgs) Handles tms_ms.Click
		wama = "MS"
        edit_filter = make_filter(edit_filter)
        dsp_selly()
	End Sub
	
    Private Sub use_asd_Click(ByVal sender As System.Object, ByVal e As System.EventArgs) Handles use_asd.Click
		If wama = "" Then
            wama = "M"
        Else
            wama = ""
        End If
        edit_filter = make_filter(edit_filter)
        dsp_selly()
	End Sub
	
    Private Sub Form4_Resize(ByVal sender As System.Object, ByVal e As System.EventArgs) Handles MyBase.Resize
        dsp_selly()
    End Sub
	
	Private Sub Button12_Click(ByVal sender As System.Object, ByVal e As System.EventArgs) Handles tb.Click
        set_field(get_strop, 40)
        dsp_selly()
    End Sub
	
    Private Sub Button1_Click(ByVal sender As System.Object, ByVal e As System.EventArgs) Handles uhb.Click
        set_field(get_strop, 29)
        dsp_selly()
    End Sub
	
    Private Sub Button6_Click(ByVal sender As System.Object, ByVal e As System.EventArgs) Handles unb.Click
        set_field(get_strop, 30)
        dsp_selly()
    End Sub
	
    Private Sub Button9_Click(ByVal sender As System.Object, ByVal e As System.EventArgs) Handles usb.Click
        set_field(get_strop, 31)
        dsp_selly()
    End Sub
	
    Private Sub Button8_Click(ByVal sender As System.Object, ByVal e As System.EventArgs) Handles ueb.Click
        set_field(get_strop, 32)
        dsp_selly()
    End Sub
	
    Private Sub Button7_Click_1(ByVal sender As System.Object, ByVal e As System.EventArgs) Handles uwb.Click
        set_field(get_strop, 33)
        dsp_selly()
    End Sub
	
    Private Sub Button4_Click(ByVal sender As System.Object, ByVal e As System.EventArgs) Handles uneb.Click
        set_field(get_strop, 34)
        dsp_selly()
    End Sub
	
    Private Sub Button5_Click(ByVal sender As System.Object, ByVal e As System.EventArgs) Handles useb.Click
        set_field(get_strop, 36)
        dsp_selly()
    End Sub
	
    Private Sub Button3_Click_1(ByVal sender As System.Object, ByVal e As System.EventArgs) Handles unwb.Click
        set_field(get_strop, 35)
        dsp_selly()
    End Sub
	
    Private Sub Button2_Click(ByVal sender As System.Object, ByVal e As System.EventArgs) Handles uswb.Click
        set_field(get_strop, 37)
        dsp_selly()
    End Sub

    Private Sub Button13_Click(ByVal sender As System.Object, ByVal e As System.EventArgs)
        set_field(get_strop, 38)
        dsp_selly()
    End Sub

    Private Sub Button14_Click(ByVal sender As System.Object, ByVal e As System.EventArgs)
        set_field(get_strop, 39)
        dsp_selly()
    End Sub

    Private Sub Button11_Click_1(ByVal sender As System.Object, ByVal e As System.EventArgs) Handles igg_1.Click
        set_field(get_strop, 0)
        dsp_selly()
    End Sub
	
    Private Sub tz1_Click(ByVal sender As System.Object, ByVal e As System.EventArgs) Handles tz1.Click
        set_field(get_strop, 17)
        dsp_selly()
    End Sub

    Private Sub qb_Click(ByVal sender As System.Object, ByVal e As System.EventArgs) Handles qb.Click

    End Sub

    Private Sub dtftf_Click(ByVal sender As System.Object, ByVal e As System.EventArgs) Handles dtftf.Click
        If dtftf.Checked Then
            dtftf.Checked = False
        Else
            dtftf.Checked = True
        End If
        edit_filter = make_filter(edit_filter)
    End Sub

    Private Sub uhdb_Click(ByVal sender As System.Object, ByVal e As System.EventArgs) Handles uhdb.Click
        set_field(get_strop, 41)
        dsp_selly()
    End Sub

    Private Sub ucdb_Click(ByVal sender As System.Object, ByVal e As System.EventArgs) Handles ucdb.Click
        set_field(get_strop, 42)
        dsp_selly()
    End Sub

    Private Sub MenuItem22_Click(ByVal sender As System.Object, ByVal e As System.EventArgs) Handles MenuItem22.Click
        sfd2.Title = "Save Filter As File"
        sfd2.FileName = ""
        sfd2.InitialDirectory = user_save_path
        sfd2.Filter = "ArborCAD Filter files (*.aff)|*.aff"
        If sfd2.ShowDialog = Windows.Forms.DialogResult.Cancel Then
            Exit Sub
        End If
        user_save_path = remove_filename(sfd2.FileName)
        sw = New System.IO.StreamWriter(System.IO.File.Open(sfd2.FileName, IO.FileMode.Create))
        sw.WriteLine("arborcad_qkf_418_1")
        sw.WriteLine("ArborCAD Filter - DO NOT EDIT - Altered text may cause a program crash!")
        sw.WriteLine(edit_filter)
        sw.Close()
    End Sub

    Private Sub MenuItem20_Click_1(ByVal sender As System.Object, ByVal e As System.EventArgs) Handles MenuItem20.Click
        If edit_mode Then
            If Not check_it() Then
                Exit Sub
            End If
            savea_filter()
        End If
        ofd2.Title = "Import a Filter As a File"
        ofd2.FileName = ""
        ofd2.InitialDirectory = user_save_path
        ofd2.Filter = "ArborCAD Filter files (*.aff)|*.aff"
        If ofd2.ShowDialog = Windows.Forms.DialogResult.Cancel Then
            Exit Sub
        End If
        user_load_path = remove_filename(ofd2.FileName)
        Dim line As String
        tp = ""
        Dim test_path As String = Dir$(ofd2.FileName)
        If test_path <> "" Then
            ' open file
            sr = New System.IO.StreamReader(ofd2.FileName)
            line = sr.ReadLine()
            If line = "arborcad_qkf_418_1" Then
                line = sr.ReadLine()
                tp = sr.ReadLine()
            End If
            sr.Close()
        End If
        If tp <> "" Then
            adda_f(2, tp)
            set_field_box()
            pro_import()
            dsp_selly()
        End If
    End Sub

    Private Sub fsb_fb_Click(ByVal sender As System.Object, ByVal e As System.EventArgs) Handles fsb_fb.Click
        set_field(get_strop, 43)
        dsp_selly()
    End Sub

    Private Sub fsbd_fb_Click(ByVal sender As System.Object, ByVal e As System.EventArgs) Handles fsbd_fb.Click
        set_field(get_strop, 44)
        dsp_selly()
    End Sub
End Class
