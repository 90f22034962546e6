''' <summary>
''' The plot window (dframe): the rows of the last plot run, to plot one by one where the user
''' picks in the host, to zoom the host to and to animate.
''' </summary>
Friend Class Form2
    Inherits System.Windows.Forms.Form

    ''' <summary>
    ''' Lists the rows of the plot list and selects row plot_counta.
    ''' </summary>
    Friend Sub load_list()
        tree_lb.Items.Clear()
        For k As Integer = 1 To true_plot_total
            Dim row As String = get_single_tree(true_plot_array(k - 1))
            tree_lb.Items.Add(get_main_poz(row, 0) & "  " & get_main_poz(row, 1))
        Next
        tree_lb.SelectedIndex = plot_counta - 1
    End Sub

    Private Sub tree_lb_SelectedIndexChanged(ByVal sender As System.Object, ByVal e As System.EventArgs) Handles tree_lb.SelectedIndexChanged
        plot_counta = tree_lb.SelectedIndex + 1
    End Sub

    ''' <summary>
    ''' By scripts the host's Plot Tree menu then plots the tree where the user picks; the timer
    ''' waits for the pick in the host's log.
    ''' </summary>
    Private Sub plot_but_Click(ByVal sender As System.Object, ByVal e As System.EventArgs) Handles plot_but.Click
        If plot_counta < 1 Then Exit Sub
        log_timer.Enabled = False
        If Not plot_picked(plot_counta) Then Exit Sub
        If target_mode = 0 Then
            log_timer.Enabled = True
            set_target_focus()
        Else
            Form1.dsp_scrn()
        End If
    End Sub

    ''' <summary>
    ''' Stores the point picked for the script-plotted tree and, with auto_inc_next_tree, makes
    ''' the next tree of the list the one the host plots.
    ''' </summary>
    Private Sub log_timer_Tick(ByVal sender As System.Object, ByVal e As System.EventArgs) Handles log_timer.Tick
        If get_closed_log() <> 2 Then Exit Sub
        log_timer.Enabled = False
        If do_store_xy(0, true_plot_array(plot_counta - 1)) Then Form1.dsp_scrn()
        If auto_inc_next_tree And plot_counta < true_plot_total Then
            tree_lb.SelectedIndex = plot_counta
            plot_but.PerformClick()
        End If
    End Sub

    Private Sub zoom_but_Click(ByVal sender As System.Object, ByVal e As System.EventArgs) Handles zoom_but.Click
        If plot_counta < 1 Then Exit Sub
        slurp(0, get_single_tree(true_plot_array(plot_counta - 1)), plot_counta)
        If total_x > 0 And total_y > 0 Then
            zop(0, xyz_array(0, 0), xyz_array(1, 0))
        ElseIf target_mode = 0 Then
            send_empty_xy_script()
        End If
    End Sub

    ''' <summary>
    ''' Shows each plotted tree in turn: by the animate script, or by zooming the host to each for
    ''' arate tenths of a second.
    ''' </summary>
    Private Sub anim_but_Click(ByVal sender As System.Object, ByVal e As System.EventArgs) Handles anim_but.Click
        If target_mode = 0 Then
            build_animate_script()
            Exit Sub
        End If
        For k As Integer = 1 To true_plot_total
            slurp(0, get_single_tree(true_plot_array(k - 1)), k)
            If total_x > 0 And total_y > 0 Then
                If Not zop(0, xyz_array(0, 0), xyz_array(1, 0)) Then Exit For
                wait(arate / 10)
            End If
        Next
    End Sub

    Private Sub Form2_Move(ByVal sender As System.Object, ByVal e As System.EventArgs) Handles Me.Move
        If ignore_form_2 Then Exit Sub
        pbx = Left
        pby = Top
    End Sub

    ''' <summary>
    ''' The host's Plot Tree menu plots nothing more once the window is closed.
    ''' </summary>
    Private Sub Form2_FormClosed(ByVal sender As System.Object, ByVal e As System.Windows.Forms.FormClosedEventArgs) Handles Me.FormClosed
        log_timer.Enabled = False
        If target_mode = 0 Then send_empty_script(0, 3)
        Form1.acad_dmenu.Visible = True
        Form1.acad_dmenu2.Visible = False
    End Sub

End Class
