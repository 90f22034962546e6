Partial Friend Class Form1
    Inherits System.Windows.Forms.Form

    ' ****************************************************************************************
    '                  Plotting to the CAD host
    ' ****************************************************************************************

    ''' <summary>
    ''' The plot run: checks the rows (which fills their RPA fields), takes the rows flagged for
    ''' plotting (only the cursor row after Plot This Tree, one_plot), draws those with X/Y
    ''' positions into the host by the chosen method and opens the plot window on the list.
    ''' </summary>
    Private Sub select_runna(ByVal mode As Byte)
        Dim k As Integer
        ret_edit()
        chk_all_errorz(False, True, 0, echk_xy_menu.Checked, False, False)
        ReDim true_plot_array(total_trees)
        true_plot_total = 0
        true_plot_total = modify_all(False, 260, 0, 0, "", "")
        If one_plot Then
            k = Array.IndexOf(true_plot_array, CInt(current_tree), 0, true_plot_total) + 1
            true_plot_total = 0
            If k > 0 Then
                true_plot_array(0) = current_tree
                acta_xy(0, 1) = acta_xy(0, k)
                acta_xy(1, 1) = acta_xy(1, k)
                true_plot_total = 1
            End If
            one_plot = False
        End If
        dsp_scrn()
        If true_plot_total = 0 Then
            MsgBox("There are no rows to plot. Only rows set for plotting and not disabled are plotted.", MsgBoxStyle.Exclamation, "Plot")
            Exit Sub
        End If
        If last_error_counta > 0 Then
            If MsgBox(last_error_counta & " row(s) contain errors (see the messages). Plot anyway?", MsgBoxStyle.YesNo Or MsgBoxStyle.Question, "Plot") = MsgBoxResult.No Then Exit Sub
        End If
        If Not plot_start() Then Exit Sub
        plot_man_auto = 1
        k = plot_trees()
        plot_end()
        If k > 0 Then send_xmess(k & " row(s) have no X/Y position: plot them from the Plot Window.", 0)
        plot_counta = 1
        If dframe.IsDisposed Then dframe = New Form2
        ignore_form_2 = True
        dframe.Location = New Point(pbx, pby)
        dframe.load_list()
        dframe.Show(Me)
        ignore_form_2 = False
        acad_dmenu.Visible = False
        acad_dmenu2.Visible = True
        set_target_focus()
    End Sub

    ''' <summary>
    ''' Keeps the position of the k-th row of the plot list (modify_all 260) for the RPA merge.
    ''' </summary>
    Private Sub twanki(ByVal rowtxt As String, ByVal row As Integer)
        true_plot_total += 1
        If acta_xy.GetUpperBound(1) < true_plot_total Then ReDim Preserve acta_xy(1, true_plot_total + 100)
        acta_xy(0, true_plot_total) = get_main_poz(rowtxt, 22)
        acta_xy(1, true_plot_total) = get_main_poz(rowtxt, 23)
    End Sub

    Private Sub menu_plot_script_Click(ByVal sender As System.Object, ByVal e As System.EventArgs) Handles menu_plot_script.Click
        targ_face = 0
        target_mode = 0
        update_menu()
    End Sub

    Private Sub menu_plot_auto_Click(ByVal sender As System.Object, ByVal e As System.EventArgs) Handles menu_plot_auto.Click
        If inter_faca = 1 Then
            targ_face = 1
            target_mode = 1
        End If
        update_menu()
    End Sub

    Private Sub plot2_but_Click(ByVal sender As System.Object, ByVal e As System.EventArgs) Handles plot2_but.Click
        one_plot = True
        select_runna(0)
    End Sub

End Class
