Partial Module res_mod

    ' The plot run: draws the rows of the plot list (true_plot_array, acta_xy) into the CAD host,
    ' as the tree script its custom menu runs (target_mode 0) or through its objects (target_mode 1).

    Private plot_u As Double
    Private cur_lay As String
    Private cur_layc, cur_layct As Short

    ''' <summary>
    ''' Starts a run: the layer script and the tree script, or the host's drawing with the text
    ''' style and layers the settings install at plot start. False when the host can not be
    ''' reached, which has been reported.
    ''' </summary>
    Friend Function plot_start() As Boolean
        plot_error_type = 0
        plot_u = 1000 / plot_unit
        dflw_siza = 0
        If pref_dflw Then dflw_siza = pref_f_width / plot_unit
        If target_mode = 0 Then
            set_layer()
            sw_scr = New IO.StreamWriter(IO.File.Open(napp_path & "arborcad_ae_scripts\arborcad_102_tree_ae.scr", IO.FileMode.Create))
            Return True
        End If
        find_acad_object()
        If error_find_object Then
            MsgBox("AutoCAD is not running. Start AutoCAD with a drawing open, then plot again.", MsgBoxStyle.Critical, "Error")
            Return False
        End If
        On Error GoTo comm_err
        acaddoc = acadapp.ActiveDocument
        If model_space Then mospace = acaddoc.ModelSpace Else mospace = acaddoc.PaperSpace
        acadUtil = acaddoc.Utility
        On Error GoTo 0
        If auto_insert_tstyle And plot_to_tstyle Then install_textstyle()
        If auto_insert_layer Then get_layer_string(0, 1)
        Return True
comm_err:
        do_comm_mess()
        Return False
    End Function

    ''' <summary>
    ''' Ends a run: closes the tree script and reports a failed host call.
    ''' </summary>
    Friend Sub plot_end()
        If target_mode = 0 Then sw_scr.Close()
        relative = 0
        If plot_error_type <> 0 And plot_error_type <> 999 Then
            Form1.send_xmess("Plot stopped: " & plot_error_item & " failed (step " & plot_error_type & ").", 0)
            do_comm_mess()
        End If
    End Sub

    ''' <summary>
    ''' Draws every row of the plot list at its X/Y positions (plot adjustments applied), then the
    ''' merged RPA outlines, and zooms to the first. Returns the number of rows with no X/Y.
    ''' </summary>
    Friend Function plot_trees() As Integer
        Dim k, i, no_xy As Integer
        Dim row As String
        Dim zx, zy As Double
        relative = 0
        Form1.set_progress(True, true_plot_total, "Plotting", 0)
        For k = 1 To true_plot_total
            row = get_single_tree(true_plot_array(k - 1))
            slurp(0, row, k)
            If total_x = 0 Or total_y = 0 Then no_xy += 1
            If Mid(row, 23, 1) = "B" And total_x > 1 Then
                plot_boundary(row)
            Else
                ' With the category donut at the first point (pref_sym_typa 1) the others go without it.
                For i = 0 To Math.Min(total_x, total_y) - 1
                    plot_tree(row, xyz_array(0, i), xyz_array(1, i), i = 0 Or pref_sym_typa(0) = 0)
                Next
            End If
            If zx = 0 And zy = 0 And total_x > 0 And total_y > 0 Then
                zx = xyz_array(0, 0)
                zy = xyz_array(1, 0)
            End If
            If plot_error_type <> 0 Then Exit For
            Form1.progressit(k)
        Next
        Form1.set_progress(False, 0, " ", 0)
        If plot_error_type = 0 And pref_pd2 And plot_tpz2_typa = 2 Then plot_merge()
        If plot_error_type = 0 Then zop(0, zx, zy)
        Return no_xy
    End Function

    ''' <summary>
    ''' Plots row k of the plot list where the user picks. By automation the host's GetPoint picks
    ''' and the pick is stored as the row's X/Y (when plot_read_xy is 1). By scripts the tree script
    ''' is drawn from the point the host's Plot Tree menu picks; the plot window reads that point
    ''' back from the host's log. False when nothing was plotted.
    ''' </summary>
    Friend Function plot_picked(ByVal k As Integer) As Boolean
        Dim row As String = get_single_tree(true_plot_array(k - 1))
        plot_man_auto = 0
        plot_error_type = 0
        plot_u = 1000 / plot_unit
        If target_mode = 0 Then
            kill_logs()
            sw_scr = New IO.StreamWriter(IO.File.Open(napp_path & "arborcad_ae_scripts\arborcad_102_tree_ae.scr", IO.FileMode.Create))
            relative = 2
            wob_x = 0
            wob_y = 0
            plot_tree(row, 0, 0)
            plot_end()
            Return True
        End If
        plot_tag = get_main_poz(row, 0)
        plot_name = get_main_poz(row, 1)
        send_prompt(0)
        If Not prompt_return Then Return False
        plot_tree(row, picked_x, picked_y)
        plot_end()
        If plot_error_type <> 0 Then Return False
        return_x = picked_x
        return_y = picked_y
        return_stat = 3
        do_store_xy(0, true_plot_array(k - 1))
        Return True
    End Function

    ''' <summary>
    ''' Draws one row's items centred on cx, cy as the plot settings ask: for trees and groups the
    ''' shade segments, diameter circle, canopy line and hatch, NSEW axis lines, FSB bearing line,
    ''' ultimate canopy line, the RPA circles and polyline, the category symbol and its outline and
    ''' the remove/retain symbol, each for the categories chosen for it (the category symbol only
    ''' when sym), with the canopy lines turned by the plot angle; then their text lines. The
    ''' other object types get the symbol and text of their type's settings.
    ''' </summary>
    Private Sub plot_tree(ByVal row As String, ByVal cx As Double, ByVal cy As Double, Optional ByVal sym As Boolean = True)
        Dim typ As Short = get_type_as_num(Mid(row, 3, 1))
        Dim catt As Short = get_catty(get_main_poz(row, 7))
        Dim cat_ok As Boolean = catt > 0 And catt < 6
        Dim lw As Double = If(pref_sym_line_switch, pref_sym_linesize / plot_unit, 0)
        Dim sp() As Double
        Dim i As Integer
        Dim r, rr As Double
        If typ >= 2 Then load_layer_deff(98 + typ) Else load_layer_deff(catt)
        If typ = 0 Or typ = 1 Then
            If cat_ok AndAlso cat_ss_flag(catt - 1) Then
                r = Val(get_main_poz(row, 5)) * plot_u
                If pref_shad And r > 0 AndAlso p_lay(lay_shadow_line, layc_shadow_line, layct_shadow_line) Then p_shade(cx, cy, r, If(pref_dslw, pref_s_width / plot_unit, 0))
                r = Val(get_main_poz(row, 28)) * plot_u
                If pref_ushade And r > 0 AndAlso p_lay(lay_ushadow_line, layc_ushadow_line, layct_ushadow_line) Then p_shade(cx, cy, r, If(pref_udslw, pref_us_width / plot_unit, 0))
            End If
            If pref_diam Then
                r = Form1.calc_meana2(get_main_poz(row, 3), get_main_poz(row, 4), Mid(row, 30, 1)) / 2 / plot_unit
                If r > 0 AndAlso p_lay(lay_dia_circle, layc_dia_circle, layct_dia_circle) Then
                    If pref_fdiam Then p_donut(cx, cy, r, 0) Else p_circle(cx, cy, r)
                End If
            End If
            sp = spreads(row, 8)
            If pref_canopy And canopy_m(sp) >= 0 AndAlso p_lay(lay_canopy_line, layc_canopy_line, layct_canopy_line) Then
                p_canopy(cx, cy, sp, If(pref_dclw, pref_c_widtt / plot_unit, 0))
            End If
            If pref_hatch And canopy_m(sp) >= 0 AndAlso p_lay(lay_canopy_hatch, layc_canopy_hatch, layct_canopy_hatch) Then p_hatch(cx, cy, sp)
            If pref_nsew And sp(0) + sp(2) + sp(4) + sp(6) > 0 AndAlso p_lay(lay_axiss_line, layc_axiss_line, layct_axiss_line) Then
                For i = 0 To 3
                    get_xy(i * 90 + p_angle(), sp(i * 2), sp(i * 2), sp(i * 2), sp(i * 2), 3)
                    p_line(cx, cy, cx + pixel_x, cy + pixel_y)
                Next
            End If
            ' The FSB bearing line runs from the stem to the canopy line in the bearing's direction.
            i = Array.IndexOf({"N", "NE", "E", "SE", "S", "SW", "W", "NW"}, UCase(Trim(get_main_poz(row, 46)))) * 45
            If pref_fsb And i >= 0 AndAlso canopy_m(sp) >= 0 Then
                fill_canopy(360, sp)
                r = Math.Sqrt(preview_plot_array(i, 0) ^ 2 + preview_plot_array(i, 1) ^ 2)
                If r > 0 AndAlso p_lay(lay_fsb_line, layc_fsb_line, layct_fsb_line) Then p_wline(cx, cy, cx + Math.Sin((i + p_angle()) * one_degree) * r, cy + Math.Cos((i + p_angle()) * one_degree) * r, 0)
            End If
            sp = spreads(row, 29)
            If pref_canopyu And cat_ok AndAlso cat_uc_flag(catt - 1) And canopy_m(sp) >= 0 AndAlso p_lay(lay_ucanopy_line, layc_ucanopy_line, layct_ucanopy_line) Then
                p_canopy(cx, cy, sp, If(pref_udclw, pref_uc_width / plot_unit, 0))
            End If
            r = Val(get_main_poz(row, 16)) * plot_u
            If cat_ok AndAlso cat_merge(catt - 1) And r > 0 Then
                If pref_pd1a AndAlso p_lay(layx_rpa_circle, laycx_rpa_circle, layctx_rpa_circle) Then p_circle(cx, cy, r)
                If pref_pd20 AndAlso p_lay(lay_rpa20_circle, layc_rpa20_circle, layct_rpa20_circle) Then p_circle(cx, cy, r * 0.2)
                If pref_pdws AndAlso p_lay(lay_rpab2_circle, layc_rpab2_circle, layct_rpab2_circle) Then p_circle(cx, cy, r + rpa_ws_val / plot_unit)
                If rpa_ws_type = 1 Then r = r + rpa_ws_val / plot_unit
                If pref_pd2 And plot_tpz2_typa < 2 AndAlso p_lay(lay_rpa22_line, layc_rpa22_line, layct_rpa22_line) Then
                    If plot_tpz2_typa = 0 Then
                        rr = r
                        If plot_tpz2_meth = 1 Then rr = get_area_radius(plot_tpz222_point, r * r * Math.PI)
                        fill_outline(plot_tpz222_point, rr, rr, rr, rr)
                    Else
                        rr = r
                        If plot_tpz2_meth = 1 Then rr = r * Math.Sqrt(Math.PI) / 2
                        fill_outline(0, 0, 0, 0, 0)
                        preview_plot_array(0, 0) = -rr : preview_plot_array(0, 1) = -rr
                        preview_plot_array(1, 0) = rr : preview_plot_array(1, 1) = -rr
                        preview_plot_array(2, 0) = rr : preview_plot_array(2, 1) = rr
                        preview_plot_array(3, 0) = -rr : preview_plot_array(3, 1) = rr
                    End If
                    p_outline(cx, cy, False, dflw_siza)
                End If
            End If
            If sym Then p_symbol(get_sym_type(catt), typ, cx, cy, lw)
            If pref_rrr AndAlso (cat_ok Or plot_rr_method < 2) Then
                r = pref_rsize / plot_unit / 2
                If get_rr(catt - 1) = 1 Then
                    If p_lay(lay_remove_symbol, layc_remove_symbol, layct_remove_symbol) Then
                        p_wline(cx - r, cy - r, cx + r, cy + r, lw)
                        p_wline(cx - r, cy + r, cx + r, cy - r, lw)
                    End If
                ElseIf p_lay(lay_retain_symbol, layc_retain_symbol, layct_retain_symbol) Then
                    p_ring(cx, cy, r, lw)
                End If
            End If
        ElseIf typ >= 2 Then
            p_object(pref_sym_typa(typ), cx, cy, pref_sym_outersize(typ) / plot_unit, lw)
            p_obj_text(row, typ, cx + pref_txt_offset(typ) / plot_unit, cy + pref_txt_offset(typ) / plot_unit, pref_stxt_height(typ) / plot_unit, False)
        End If
        If pref_text And typ < 2 Then p_text_lines(row, cx, cy, Math.Max(typ, 0S))
    End Sub

    ''' <summary>
    ''' A row of boundary style with several X/Y points: one closed polyline through them (of the
    ''' type's boundary width when its settings use it), a tree's or group's category symbol at the
    ''' first point when pref_sym_typa asks for it, and the text lines (an object type's text)
    ''' in the boundary text height at the first point or about the middle of the points.
    ''' </summary>
    Private Sub plot_boundary(ByVal row As String)
        Dim i As Short
        Dim n As Short = Math.Min(Math.Min(total_x, total_y), 360S)
        Dim typ As Short = Math.Max(get_type_as_num(Mid(row, 3, 1)), 0S)
        Dim catt As Short = get_catty(get_main_poz(row, 7))
        Dim mx As Double = xyz_array(0, 0)
        Dim my As Double = xyz_array(1, 0)
        load_layer_deff(If(typ >= 2, 98 + typ, catt))
        If pref_bl AndAlso p_lay(lay_boundary_line, layc_boundry_line, layct_boundary_line) Then
            fill_outline(0, 0, 0, 0, 0)
            For i = 0 To n - 1
                preview_plot_array(i, 0) = xyz_array(0, i) - xyz_array(0, 0)
                preview_plot_array(i, 1) = xyz_array(1, i) - xyz_array(1, 0)
            Next
            p_outline(xyz_array(0, 0), xyz_array(1, 0), False, If(pref_use_gpoly(typ), pref_boundry_wid(typ) / plot_unit, 0))
        End If
        If typ < 2 And pref_sym_typa(typ) = 1 Then p_symbol(get_sym_type(catt), typ, xyz_array(0, 0), xyz_array(1, 0), If(pref_sym_line_switch, pref_sym_linesize / plot_unit, 0))
        ' The text place as tgt_pos lists it (0 none, 1 first node, 2 centred); sgt_pos, for the
        ' other types, lists it from 1.
        Dim bt As Short = pref_btext_type(typ) + If(typ < 2, 0S, 1S)
        If bt = 2 Then
            mx = (Enumerable.Range(0, n).Min(Function(j) xyz_array(0, j)) + Enumerable.Range(0, n).Max(Function(j) xyz_array(0, j))) / 2
            my = (Enumerable.Range(0, n).Min(Function(j) xyz_array(1, j)) + Enumerable.Range(0, n).Max(Function(j) xyz_array(1, j))) / 2
        End If
        If typ >= 2 Then
            p_obj_text(row, typ, mx, my, pref_mtxt_height(typ) / plot_unit, bt = 2)
        ElseIf pref_text And bt > 0 Then
            p_text_lines(row, mx, my, typ, pref_mtxt_height(typ) / plot_unit)
        End If
    End Sub

    ''' <summary>
    ''' The merged RPA outlines of the run (sort_scatt), for all categories together or one
    ''' category at a time, with the RPA settings the preview copies into the dnp_ fields.
    ''' </summary>
    Private Sub plot_merge()
        Dim c As Short
        automation_write_plot_all_flag = True
        dnp_tpz_ws_type = rpa_ws_type
        ws_offset = rpa_ws_val
        dnp_rpa_meth = plot_tpz2_meth
        dnp_side2 = 360 / plot_tpz2m_point
        If cat_mergar Then
            load_layer_deff(0)
            sort_scatt(plot_tpz2m_point)
        Else
            For c = 1 To 5
                cat_mergar_count = c
                load_layer_deff(c)
                If plot_error_type = 0 Then sort_scatt(plot_tpz2m_point)
            Next
        End If
        automation_write_plot_all_flag = False
    End Sub

    ''' <summary>
    ''' Text lines of the row in the order of text_plat_order (codes as tdoo lists them), from the
    ''' offset point up and to the right of cx, cy downwards, in the sizes of style st (or height h).
    ''' </summary>
    Private Sub p_text_lines(ByVal row As String, ByVal cx As Double, ByVal cy As Double, ByVal st As Short, Optional ByVal h As Double = 0)
        Dim fld() As Short = {-1, 0, 1, 7, 3, 5, 2, 16, 17, 6, 19, 28, 18, 27, 45}
        If h = 0 Then h = pref_stxt_height(st) / plot_unit
        Dim off As Double = pref_txt_offset(st) / plot_unit
        Dim i, c As Short
        Dim t As String
        cy = cy + off
        For i = 0 To 9
            c = text_plat_order(i, 0)
            If c < 1 Or c > 14 Then Continue For
            t = get_main_poz(row, fld(c))
            If c = 13 Then t = get_fabba(t)
            If c = 14 Then t = Trim(t & " " & get_main_poz(row, 46))
            If t = "" OrElse Not p_lay(lay_line1_text, layc_line1_text, layct_line1_text) Then Continue For
            p_text(cx + off, cy, h, t)
            cy = cy - h * 1.5
        Next
    End Sub

    ''' <summary>
    ''' An object type's text as pref_text_type asks (1 the tag, 2 the type's name, 3 both) from
    ''' x, y downwards in height h; with cen each line is centred on x, y as far as a width of one
    ''' height a character allows.
    ''' </summary>
    Private Sub p_obj_text(ByVal row As String, ByVal typ As Short, ByVal x As Double, ByVal y As Double, ByVal h As Double, ByVal cen As Boolean)
        Dim t() As String = {If(pref_dsptextwithtaga(typ), Mid(row, 3, 1), "") & get_main_poz(row, 0), typ_text_list(0, typ)}
        Dim i As Short
        For i = 0 To 1
            If (pref_text_type(typ) And (i + 1)) = 0 Or t(i) = "" OrElse Not p_lay(lay_line1_text, layc_line1_text, layct_line1_text) Then Continue For
            p_text(x - If(cen, Len(t(i)) * h / 2, 0), y - If(cen, h / 2, 0), h, t(i))
            y = y - h * 1.5
        Next
    End Sub

    ''' <summary>
    ''' A text line t of height h from x, y, in the text style when plot_to_tstyle asks for it.
    ''' </summary>
    Private Sub p_text(ByVal x As Double, ByVal y As Double, ByVal h As Double, ByVal t As String)
        Dim sty As String = ""
        If plot_to_tstyle Then sty = text_style_name
        If target_mode = 0 Then
            sw_scr.Write("text" & nl)
            If sty <> "" Then sw_scr.Write("s" & nl & sty & nl)
            sw_scr.Write(scr_pt(x, y) & h & nl & "0" & nl & t & nl)
        Else
            dsp_text_line(x, y, h, t, sty)
            p_done()
        End If
    End Sub

    ''' <summary>
    ''' Puts the first cnt rows of preview_plot_array on the outline of the spreads n, s, e, w at
    ''' even bearings from north; the rest of the 360 rows become gaps (-1, -1).
    ''' </summary>
    Private Sub fill_outline(ByVal cnt As Short, ByVal n As Double, ByVal s As Double, ByVal e As Double, ByVal w As Double)
        Dim i As Short
        For i = 0 To 359
            preview_plot_array(i, 0) = -1
            preview_plot_array(i, 1) = -1
            If i < cnt Then
                get_xy_dub(i * 360 / cnt, n, s, e, w)
                preview_plot_array(i, 0) = pixel_x
                preview_plot_array(i, 1) = pixel_y
            End If
        Next
    End Sub

    ''' <summary>
    ''' A script point; with relative 2 it is the step from the last point written, whose negation
    ''' wob_x, wob_y keep, as scatty writes it.
    ''' </summary>
    Private Function scr_pt(ByVal x As Double, ByVal y As Double) As String
        If relative <> 2 Then Return x & "," & y & nl
        scr_pt = "@" & (wob_x + x) & "," & (wob_y + y) & nl
        wob_x = -x
        wob_y = -y
    End Function

    ''' <summary>
    ''' Puts the next item on a layer: the layer commands in the script, or the layer made in the
    ''' host (hooray_FULL) and given to the item once drawn (p_done). False after a failure.
    ''' </summary>
    Private Function p_lay(ByVal lay As String, ByVal layc As Short, ByVal layct As Short) As Boolean
        If plot_error_type <> 0 Then Return False
        cur_lay = lay
        cur_layc = layc
        cur_layct = layct
        If target_mode = 0 Then
            sw_scr.Write(hooray(lay, layc, layct))
            Return True
        End If
        hooray_FULL(lay, layc, layct)
        Return plot_error_type = 0
    End Function

    Private Sub p_done()
        If target_mode = 1 And plot_error_type = 0 Then set_obj_layer(cur_lay, cur_layc, cur_layct)
    End Sub

    Private Sub p_circle(ByVal x As Double, ByVal y As Double, ByVal r As Double)
        If target_mode = 0 Then
            sw_scr.Write("circle" & nl & scr_pt(x, y) & r & nl)
        Else
            draw_circle(x, y, r)
            p_done()
        End If
    End Sub

    ''' <summary>
    ''' A donut of outer radius r and inner radius ir (0: a filled circle).
    ''' </summary>
    Private Sub p_donut(ByVal x As Double, ByVal y As Double, ByVal r As Double, ByVal ir As Double)
        If target_mode = 0 Then
            sw_scr.Write("donut" & nl & ir * 2 & nl & r * 2 & nl & scr_pt(x, y) & nl)
        Else
            draw_donat(x, y, r, ir)
            p_done()
        End If
    End Sub

    Private Sub p_line(ByVal x1 As Double, ByVal y1 As Double, ByVal x2 As Double, ByVal y2 As Double)
        If target_mode = 0 Then
            sw_scr.Write("line" & nl & scr_pt(x1, y1) & scr_pt(x2, y2) & nl)
        Else
            draw_line(x1, y1, x2, y2)
            p_done()
        End If
    End Sub

    ''' <summary>
    ''' A closed outline through the points of preview_plot_array rows 0 to 359, offsets from x, y:
    ''' a spline when spl (a canopy line, whose end tangents turn with the plot angle), else a
    ''' polyline of width wid.
    ''' </summary>
    Private Sub p_outline(ByVal x As Double, ByVal y As Double, ByVal spl As Boolean, ByVal wid As Double)
        Dim i As Short
        Dim first As Boolean = True
        If target_mode = 1 Then
            If spl Then draw_spline_array(x, y, p_angle(), 0, 0) Else draw_poly_array(x, y, 0, wid, 0)
            p_done()
            Exit Sub
        End If
        sw_scr.Write(If(spl, "spline", "pline") & nl)
        For i = 0 To 359
            If preview_plot_array(i, 0) = -1 And preview_plot_array(i, 1) = -1 Then Continue For
            sw_scr.Write(scr_pt(x + preview_plot_array(i, 0), y + preview_plot_array(i, 1)))
            If first And Not spl And wid <> 0 Then sw_scr.Write("W" & nl & wid & nl & wid & nl)
            first = False
        Next
        ' A closed spline asks for its tangent, which an empty line answers.
        sw_scr.Write("c" & nl & If(spl, nl, ""))
    End Sub

    ''' <summary>
    ''' The eight spreads of the row from field f on (N, S, E, W, then NE, NW, SE, SW) in plot
    ''' units, in compass order N, NE, E, SE, S, SW, W, NW.
    ''' </summary>
    Private Function spreads(ByVal row As String, ByVal f As Short) As Double()
        Dim o() As Short = {0, 4, 2, 6, 1, 7, 3, 5}
        Return Array.ConvertAll(o, Function(i) Val(get_main_poz(row, f + i)) * plot_u)
    End Function

    ''' <summary>
    ''' The canopy method (plot_can_method) that the spreads sp allow, -1 when they give no line:
    ''' 3 (any available) becomes 2 with both the N, S, E, W and the NE, NW, SE, SW spreads, else
    ''' 1 or 0 for the set given.
    ''' </summary>
    Private Function canopy_m(ByVal sp() As Double) As Short
        Dim card As Boolean = sp(0) + sp(2) + sp(4) + sp(6) > 0
        Dim diag As Boolean = sp(1) + sp(3) + sp(5) + sp(7) > 0
        If plot_can_method = 1 Then Return If(diag, 1S, -1S)
        If plot_can_method = 2 Then Return If(card Or diag, 2S, -1S)
        If plot_can_method = 3 And diag Then Return If(card, 2S, 1S)
        If plot_can_method = 4 Then Return If(sp(0) > 0, 4S, -1S)
        Return If(card, 0S, -1S)
    End Function

    ''' <summary>
    ''' Puts cnt points of the canopy outline of the spreads sp (compass order) into
    ''' preview_plot_array as fill_outline does, by the canopy method: 0 through N, S, E, W as
    ''' get_xy_dub draws it, 1 the same through NE, SE, SW, NW turned by 45 degrees, 2 the two
    ''' blended so that it passes through all eight, 4 a circle of the north spread.
    ''' </summary>
    Private Sub fill_canopy(ByVal cnt As Short, ByVal sp() As Double)
        Dim m As Short = canopy_m(sp)
        Dim i As Short
        Dim k, x As Double
        ' Without force a spread not given is the mean of its neighbours.
        For i = 0 To 7
            If plot_can_method = 3 And m = 2 And sp(i) = 0 Then sp(i) = (sp((i + 7) Mod 8) + sp((i + 1) Mod 8)) / 2
        Next
        If m = 4 Then fill_outline(cnt, sp(0), sp(0), sp(0), sp(0)) Else fill_outline(cnt, sp(0), sp(4), sp(2), sp(6))
        If m <> 1 And m <> 2 Then Exit Sub
        For i = 0 To cnt - 1
            get_xy_dub((i * 360 / cnt + 315) Mod 360, sp(1), sp(5), sp(3), sp(7))
            x = (pixel_x + pixel_y) * Math.Sqrt(0.5)
            pixel_y = (pixel_y - pixel_x) * Math.Sqrt(0.5)
            k = If(m = 1, 1, Math.Sin(i * 720 / cnt * one_degree) ^ 2)
            preview_plot_array(i, 0) = preview_plot_array(i, 0) * (1 - k) + x * k
            preview_plot_array(i, 1) = preview_plot_array(i, 1) * (1 - k) + pixel_y * k
        Next
    End Sub

    ''' <summary>
    ''' A canopy line of the spreads sp at cx, cy as the canopy settings ask: a spline or a
    ''' polyline of width wid, plain, broken with insets (update_array 1) or with inset marks
    ''' (update_array 2), which take a point every degree.
    ''' </summary>
    Private Sub p_canopy(ByVal cx As Double, ByVal cy As Double, ByVal sp() As Double, ByVal wid As Double)
        Dim i As Short
        fill_canopy(If(plot_can_line = 0, 360 \ plot_can_points, 360S), sp)
        If plot_can_line <> 0 Or p_angle() <> 0 Then update_array(p_angle(), 0, plot_can_line, 0)
        p_outline(cx, cy, plot_can_entity = 0, wid)
        If plot_can_line <> 2 Or plot_error_type <> 0 Then Exit Sub
        If target_mode = 1 Then
            draw_automation_insets(cx, cy, cur_lay, cur_layc, cur_layct)
            Exit Sub
        End If
        For i = 0 To 33 Step 3
            If inset_plot(i + 1, 0) = 0 And inset_plot(i + 1, 1) = 0 Then Continue For
            p_line(cx + inset_plot(i + 1, 0), cy + inset_plot(i + 1, 1), cx + inset_plot(i, 0), cy + inset_plot(i, 1))
            p_line(cx + inset_plot(i + 1, 0), cy + inset_plot(i + 1, 1), cx + inset_plot(i + 2, 0), cy + inset_plot(i + 2, 1))
        Next
    End Sub

    ''' <summary>
    ''' The plot angle (0 to 360 degrees clockwise) the canopy lines are turned by; 0 when not set.
    ''' </summary>
    Private Function p_angle() As Double
        Return If(plot_angle_flaga, (plot_angler + 360) Mod 360, 0)
    End Function

    ''' <summary>
    ''' The canopy hatch: a closed polyline through the canopy outline of sp, hatched.
    ''' </summary>
    Private Sub p_hatch(ByVal cx As Double, ByVal cy As Double, ByVal sp() As Double)
        fill_canopy(360 \ plot_can_points, sp)
        If p_angle() <> 0 Then update_array(p_angle(), 0, 0, 0)
        If target_mode = 1 Then
            draw_poly_hatch_array(cx, cy, 0)
            p_done()
            Exit Sub
        End If
        p_outline(cx, cy, False, 0)
        sw_scr.Write("-hatch" & nl & "p" & nl & "ANSI31" & nl & "1" & nl & "0" & nl & "s" & nl & "l" & nl & nl & nl)
    End Sub

    ''' <summary>
    ''' A shade segment of radius h from the stem at x, y, from east round by north to north-west
    ''' (an arc of 135 degrees), as a closed polyline of width wid.
    ''' </summary>
    Private Sub p_shade(ByVal x As Double, ByVal y As Double, ByVal h As Double, ByVal wid As Double)
        Dim d As Double = h * Math.Sqrt(0.5)
        If target_mode = 1 Then
            draw_shadoww(x, y, x + h, y, x - d, y + d, wid, 0)
            p_done()
            Exit Sub
        End If
        sw_scr.Write("pline" & nl & scr_pt(x, y) & "W" & nl & wid & nl & wid & nl & scr_pt(x + h, y) & "a" & nl & "s" & nl & scr_pt(x, y + h) & scr_pt(x - d, y + d) & "l" & nl & "c" & nl)
    End Sub

    ''' <summary>
    ''' Category symbol sym (an index of catsym: circle, double circle, filled circle, then
    ''' triangle, double triangle, square, double square, rectangle and double rectangle, each
    ''' plain, on white or filled) of the sizes the settings give, centred on cx, cy, when
    ''' pref_cati asks for it, and its plain outline on the category circle layer when pref_ring
    ''' asks for it; lw is the outline width.
    ''' </summary>
    Private Sub p_symbol(ByVal sym As Short, ByVal st As Short, ByVal cx As Double, ByVal cy As Double, ByVal lw As Double)
        Dim k As Short = sym \ 4
        Dim v As Short = sym Mod 4
        Dim s As Double
        If sym < 0 Or sym > 26 Or v = 3 Then Exit Sub
        s = {pref_sym_outersize(st), pref_sym_tri_outersize, pref_sym_tri_outersize, pref_sym_squ_outersize, pref_sym_squ_outersize, pref_sym_rect_outersize, pref_sym_rect_outersize}(k) / plot_unit
        If pref_cati Then
            If v = 1 And k > 0 AndAlso p_lay(lay_cat_donut, 7, layct_cat_donut) Then p_shape(k, cx, cy, s, 0, True)
            If p_lay(lay_cat_donut, layc_cat_donut, layct_cat_donut) Then
                p_shape(k, cx, cy, s, lw, v = 2)
                If k Mod 2 = 0 And (k > 0 Or v = 1) Then p_shape(k, cx, cy, s + 2 * pref_sym_dub_outersize / plot_unit, lw, False)
            End If
        End If
        If pref_ring AndAlso p_lay(lay_cat_circle, layc_cat_circle, layct_cat_circle) Then p_shape(k, cx, cy, s, lw, False)
    End Sub

    ''' <summary>
    ''' A circle (k 0, s the diameter), equilateral triangle (k 1, 2; s the side), square (k 3, 4)
    ''' or rectangle twice as wide as high (k 5, 6; s the width) centred on cx, cy: an outline of
    ''' width wid, or filled by a polyline as wide as half the shape.
    ''' </summary>
    Private Sub p_shape(ByVal k As Short, ByVal cx As Double, ByVal cy As Double, ByVal s As Double, ByVal wid As Double, ByVal fill As Boolean)
        Dim h As Double = If(k < 3, s * Math.Sqrt(3) / 2, If(k < 5, s, s / 2))
        If k = 0 Then
            If fill Then p_donut(cx, cy, s / 2, 0) Else p_ring(cx, cy, s / 2, wid)
        ElseIf k < 3 Then
            If fill Then p_poly(True, cx - s / 4, cy - h / 6, s / 2, h / 2, h / 3) Else p_poly(True, cx - s / 2, cy - h / 3, s, h, wid)
        Else
            If fill Then p_poly(False, cx - s / 2 + h / 4, cy - h / 4, s - h / 2, h / 2, h / 2) Else p_poly(False, cx - s / 2, cy - h / 2, s, h, wid)
        End If
    End Sub

    ''' <summary>
    ''' A closed polyline of width wid: the triangle of draw_tri or the rectangle of draw_recta with
    ''' corner x, y, width w and height h.
    ''' </summary>
    Private Sub p_poly(ByVal tri As Boolean, ByVal x As Double, ByVal y As Double, ByVal w As Double, ByVal h As Double, ByVal wid As Double)
        Dim px() As Double = If(tri, {0, w, w / 2}, {0, w, w, 0})
        Dim py() As Double = If(tri, {0, 0, h}, {0, 0, h, h})
        Dim i As Short
        If target_mode = 1 Then
            If tri Then draw_tri(x, y, w, h, wid) Else draw_recta(x, y, w, h, wid)
            p_done()
            Exit Sub
        End If
        fill_outline(0, 0, 0, 0, 0)
        For i = 0 To px.Length - 1
            preview_plot_array(i, 0) = px(i)
            preview_plot_array(i, 1) = py(i)
        Next
        p_outline(x, y, False, wid)
    End Sub

    ''' <summary>
    ''' An object type's symbol sym of diameter s, as stump_st lists it: 1 a circle entity, 2 a
    ''' donut a quarter of s wide, 3 a broken circle (eight polyline arcs of 30 degrees), 4 a
    ''' circle polyline; lw is the polylines' width.
    ''' </summary>
    Private Sub p_object(ByVal sym As Short, ByVal cx As Double, ByVal cy As Double, ByVal s As Double, ByVal lw As Double)
        Dim i As Short
        If sym < 1 Or sym > 4 Or s <= 0 OrElse Not p_lay(lay_cat_donut, layc_cat_donut, layct_cat_donut) Then Exit Sub
        If sym = 1 Then p_circle(cx, cy, s / 2)
        If sym = 2 Then p_donut(cx, cy, s / 2, s / 4)
        For i = 0 To If(sym = 3, 7, -1)
            p_arc(cx, cy, s / 2, i * 45, i * 45 + 30, lw)
        Next
        If sym = 4 And target_mode = 0 Then p_donut(cx, cy, (s + lw) / 2, (s - lw) / 2)
        If sym = 4 And target_mode = 1 Then
            draw_donat_circla(cx, cy, (s + lw) / 2, lw)
            p_done()
        End If
    End Sub

    ''' <summary>
    ''' An arc of radius r about x, y from a1 to a2 degrees (anticlockwise from east) as a polyline
    ''' of width wid.
    ''' </summary>
    Private Sub p_arc(ByVal x As Double, ByVal y As Double, ByVal r As Double, ByVal a1 As Double, ByVal a2 As Double, ByVal wid As Double)
        Dim px() As Double = Array.ConvertAll({a1, (a1 + a2) / 2, a2}, Function(a) x + r * Math.Cos(a * one_degree))
        Dim py() As Double = Array.ConvertAll({a1, (a1 + a2) / 2, a2}, Function(a) y + r * Math.Sin(a * one_degree))
        If target_mode = 0 Then
            sw_scr.Write("pline" & nl & scr_pt(px(0), py(0)) & "W" & nl & wid & nl & wid & nl & "a" & nl & "s" & nl & scr_pt(px(1), py(1)) & scr_pt(px(2), py(2)) & nl)
        Else
            draw_polyline(px(0), py(0), px(2), py(2), wid, wid, Math.Tan((a2 - a1) * one_degree / 4))
            p_done()
        End If
    End Sub

    ''' <summary>
    ''' A circle of radius r, as a ring of width wid when wid is not 0.
    ''' </summary>
    Private Sub p_ring(ByVal x As Double, ByVal y As Double, ByVal r As Double, ByVal wid As Double)
        If wid > 0 Then p_donut(x, y, r + wid / 2, r - wid / 2) Else p_circle(x, y, r)
    End Sub

    ''' <summary>
    ''' A one-segment polyline of width wid.
    ''' </summary>
    Private Sub p_wline(ByVal x1 As Double, ByVal y1 As Double, ByVal x2 As Double, ByVal y2 As Double, ByVal wid As Double)
        If target_mode = 0 Then
            sw_scr.Write("pline" & nl & scr_pt(x1, y1) & "W" & nl & wid & nl & wid & nl & scr_pt(x2, y2) & nl)
        Else
            draw_polyline(x1, y1, x2, y2, wid, wid, 0)
            p_done()
        End If
    End Sub

End Module
