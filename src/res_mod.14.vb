' Reads the X, Y and Z coordinate lists held in plot tree strings, then optionally rescales or
' offsets them. The results are copied into both xyz_array and reload_xyz_arra, together with
' their counts. update_lt_xy_all_and_rela runs slurp on every entry of true_plot_array. With how
' 0, it first works out offsets that move the first plot's first point to (sx, sy). Under certain
' flags, modes 1 and 2 also send the adjusted tree back.
Option Strict Off
Option Explicit On

Partial Module res_mod

    ''' <summary>
    ''' whopp chooses the adjustment. With 0 or 2, values are scaled (data 1 multiplies by 1000,
    ''' data 2 divides by 1000) and then the plot_adjust offset is added. With 1, only plot_ux_adj
    ''' or plot_uy_adj is added. wan is the 1-based position in true_plot_array.
    ''' </summary>
    Friend Sub slurp(ByVal whopp As Byte, ByVal stg As String, ByVal wan As Integer)

        unloadx(get_main_poz(stg, 22))
        total_x = unload_total_x
        ' Both arrays are sized from the X count only, and the Y and Z loops write into those same
        ' arrays.
        chk_reload_array_size(total_x)
        chk_xy_array_size(total_x)

        For dec = 0 To unload_total_x - 1
            xyz_array(0, dec) = unload_xyz_array(0, dec)
            If whopp = 0 Or whopp = 2 Then
                If plot_adjust_sc_flag And plot_adjust_sc_data > 0 Then
                    ' For example, when plot_adjust_sc_data is 1, a stored 2.5 becomes 2500 before
                    ' any offset is added.
                    If plot_adjust_sc_data = 1 Then xyz_array(0, dec) = xyz_array(0, dec) * 1000
                    If plot_adjust_sc_data = 2 Then xyz_array(0, dec) = xyz_array(0, dec) / 1000
                End If
                If plot_adjust_flag = True Then xyz_array(0, dec) = xyz_array(0, dec) + plot_x_adja
            End If
            If whopp = 1 Then xyz_array(0, dec) = xyz_array(0, dec) + plot_ux_adj
            reload_xyz_arra(0, dec) = xyz_array(0, dec)
        Next dec
        reload_total_x = unload_total_x

        unloady(get_main_poz(stg, 23))
        total_y = unload_total_y
        For dec = 0 To unload_total_y - 1
            xyz_array(1, dec) = unload_xyz_array(1, dec)
            If whopp = 0 Or whopp = 2 Then
                If plot_adjust_sc_flag And plot_adjust_sc_data > 0 Then
                    If plot_adjust_sc_data = 1 Then xyz_array(1, dec) = xyz_array(1, dec) * 1000
                    If plot_adjust_sc_data = 2 Then xyz_array(1, dec) = xyz_array(1, dec) / 1000
                End If
                If plot_adjust_flag = True Then xyz_array(1, dec) = xyz_array(1, dec) + plot_y_adj
            End If
            If whopp = 1 Then xyz_array(1, dec) = xyz_array(1, dec) + plot_uy_adj
            reload_xyz_arra(1, dec) = xyz_array(1, dec)
        Next dec
        reload_total_y = unload_total_y

        unloadzz(get_main_poz(stg, 24))
        total_z = unload_total_z
        ' Z values are only rescaled: no mode adds an offset to them.
        For dec = 0 To unload_total_z - 1
            xyz_array(2, dec) = unload_xyz_array(2, dec)
            If whopp = 0 Or whopp = 2 Then
                If plot_adjust_sc_flag And plot_adjust_sc_data > 0 Then
                    If plot_adjust_sc_data = 1 Then xyz_array(2, dec) = xyz_array(2, dec) * 1000
                    If plot_adjust_sc_data = 2 Then xyz_array(2, dec) = xyz_array(2, dec) / 1000
                End If
            End If
            If whopp = 1 Then
            End If
            reload_xyz_arra(2, dec) = xyz_array(2, dec)
        Next dec
        reload_total_z = unload_total_z
        ' The tree for entry wan is sent back and changes is set only when all of these hold:
        ' plot_write_xy is 1, plot_man_auto is 1, target_mode is 0 and overwrite_mod_flag is
        ' nonzero.
        If (whopp = 1 Or whopp = 2) Then
            If plot_write_xy = 1 And plot_man_auto = 1 Then
                If target_mode = 0 Then
                    If overwrite_mod_flag <> 0 Then
                        hold_file(0) = stg
                        ana_tree(7, 0, 0, 0, -1, False, False)
                        send_a_tree(true_plot_array(wan - 1), 0, 0, "", 1)
                        changes = True
                    End If
                End If
            End If
        End If

    End Sub

    Friend Sub update_lt_xy_all_and_rela(ByVal how As Byte, ByVal sx As Double, ByVal sy As Double)
        If how = 0 Then
            Dim hold As String
            hold = get_single_tree(true_plot_array(0))
            unloadx(get_main_poz(hold, 22))
            unloady(get_main_poz(hold, 23))
            ' For example, if sx is 10 and the first stored X is 4, plot_ux_adj is 6, so every X
            ' in every plot shifts by 6.
            plot_ux_adj = sx - unload_xyz_array(0, 0)
            plot_uy_adj = sy - unload_xyz_array(1, 0)
        End If

        ' The progress bar appears only when there are more than 30 plots.
        If true_plot_total > 30 Then My.Forms.Form1.set_progress(True, true_plot_total, "Updating X/Y Positions (LT)", 0)
        For grouper As Integer = 1 To true_plot_total
            ' how + 1 turns 0 into offset mode 1 and 1 into scale-and-offset mode 2. grouper is
            ' passed in as wan.
            slurp(how + 1, get_single_tree(true_plot_array(grouper - 1)), grouper)
            If true_plot_total > 30 Then My.Forms.Form1.progressit(grouper)
        Next grouper
        If true_plot_total > 30 Then My.Forms.Form1.set_progress(False, 0, " ", 0)
    End Sub

End Module
