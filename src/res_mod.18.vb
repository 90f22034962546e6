Partial Module res_mod

    ''' <summary>
    ''' Draws row plot_idx of the plot list (1-based into true_plot_array; list entry 0 is prefz,
    ''' the sample row) as the plot settings preview, w by h pixels, into x_gra (kog 1), z_gra
    ''' (kog 4) or s_gra (kog 0). The row's style letter (character 23) picks a tree symbol ("T")
    ''' or a boundary ("B"); the dnp_ switches pick the parts drawn. Sizes set in millimetres are
    ''' drawn at the plot scale, spreads and heights in metres. mode is not used.
    ''' </summary>
    Friend Sub do_new_plopp(ByVal mode As Byte, ByVal plot_idx As Short, ByVal w As Integer, ByVal h As Integer, ByVal kog As Byte, ByVal can_method As Byte, ByVal can_entity As Byte, ByVal can_line As Byte, ByVal can_points As Byte)
        Dim row As String = get_single_tree(true_plot_array(plot_idx - 1))
        Dim g As Graphics = x_gra
        If kog = 4 Then g = z_gra
        If kog = 0 Then g = s_gra
        Dim slot As Short = get_type_as_num(Mid(row, 3, 1))
        If slot < 0 Then slot = 0
        Dim cat As Byte = get_catty(get_main_poz(row, 7))
        ' The layer and colour of each part, as the plot would use them.
        If slot > 1 Then load_layer_deff(98 + slot) Else load_layer_deff(cat)
        Dim akle As Double = 0
        If dnp_angie_flg Then akle = dnp_angie
        Dim q As Short, r As Single, e As Single = 1
        x_spot = w / 2
        y_spot = h / 2

        If Mid(row, 23, 1) = "B" Then
            ' The X/Y lists are the boundary's nodes; it is drawn round the middle of their box.
            total_x = 0
            Do While get_a_string(get_main_poz(row, 22), total_x) <> "" And total_x < 360
                preview_plot_array(total_x, 0) = Val(get_a_string(get_main_poz(row, 22), total_x))
                preview_plot_array(total_x, 1) = Val(get_a_string(get_main_poz(row, 23), total_x))
                total_x += 1
            Loop
            If total_x = 0 Then Exit Sub
            calc_centa22()
            For q = 0 To 359
                If q < total_x Then
                    preview_plot_array(q, 0) -= x1_d
                    preview_plot_array(q, 1) -= y1_d
                    e = Math.Max(e, Math.Max(Math.Abs(preview_plot_array(q, 0)), Math.Abs(preview_plot_array(q, 1))))
                Else
                    preview_plot_array(q, 0) = -1
                    preview_plot_array(q, 1) = -1
                End If
            Next
            ratio = e * 2.5 / Math.Min(w, h)
            If dnp_grid Then plop_grid(g, w, h)
            If dnp_bl Then plot_review_array(0, 0, plop_c(layc_boundry_line, layct_boundary_line), 1, dnp_points, False, kog, If(dnp_blw(slot), plop_mm(dnp_bwsize(slot)), 1))
            Dim fx As Single = preview_plot_array(0, 0) / ratio, fy As Single = -preview_plot_array(0, 1) / ratio
            If slot > 1 Then
                plop_object(g, dnp_stype(slot), slot)
            ElseIf dnp_cati And dnp_stype(slot) = 1 Then
                plop_symbol(g, cat, slot, fx, fy, kog)
            ElseIf dnp_cati Then
                plop_symbol(g, cat, slot, 0, 0, kog)
            End If
            If dnp_gt_type(slot) = 0 Then Exit Sub
            tsizem = Math.Max(plop_mm(dnp_gtsize(slot)), 1)
            x1_d = x_spot
            y1 = y_spot
            If dnp_gt_type(slot) = 1 Then x1_d += fx : y1 += fy
            txt_array(0) = plop_tag(row, slot)
            plop_text(kog, 0)
            Exit Sub
        End If

        ' The extent is the largest spread, shadow or RPA, so the whole symbol fits the picture.
        For q = 8 To 16
            e = Math.Max(e, Val(get_main_poz(row, q)))
        Next
        For q = 29 To 36
            e = Math.Max(e, Val(get_main_poz(row, q)))
        Next
        r = Val(get_main_poz(row, 16))
        If dnp_shad Then e = Math.Max(e, Val(get_main_poz(row, 5)))
        If dnp_ushade Then e = Math.Max(e, Val(get_main_poz(row, 28)))
        If dnp_pref_pdws Then e = Math.Max(e, r + dnp_tpz_ws_val / 1000)
        ratio = e * 2.3 / Math.Min(w, h)
        If dnp_grid Then plop_grid(g, w, h)

        If slot <= 1 Then
            If dnp_shad Then plop_shade(g, Val(get_main_poz(row, 5)), plop_c(layc_shadow_line, layct_shadow_line), If(dnp_dslw, plop_mm(dnp_dslw_size), 1))
            If dnp_ushade Then plop_shade(g, Val(get_main_poz(row, 28)), plop_c(layc_ushadow_line, layct_ushadow_line), If(dnp_udslw, plop_mm(dnp_udslw_size), 1))
            If dnp_canopy Or dnp_hatch Then
                plop_outline(row, 8, 0, can_method, can_points)
                update_array(akle, 0, can_line, 0)
                If dnp_hatch Then plot_review_array(0, 0, Color.FromArgb(90, plop_c(layc_canopy_hatch, layct_canopy_hatch)), can_entity, False, True, kog, 1)
                If dnp_canopy Then
                    plot_review_array(0, 0, plop_c(layc_canopy_line, layct_canopy_line), can_entity, dnp_points, False, kog, If(dnp_dclw, plop_mm(dnp_dclw_size), 1))
                    If can_line = 2 Then plot_review_insets(plop_c(layc_canopy_line, layct_canopy_line), kog, If(dnp_dclw, plop_mm(dnp_dclw_size), 1))
                End If
            End If
            If dnp_canopyu Then
                plop_outline(row, 29, 360, can_method, can_points)
                update_array(akle, 360, 0, 0)
                plot_review_array(0, 360, plop_c(layc_ucanopy_line, layct_ucanopy_line), can_entity, dnp_points, False, kog, If(dnp_udclw, plop_mm(dnp_udclw_size), 1))
            End If
            If dnp_nseww Then
                Dim nsew() As Short = {8, 10, 9, 11}
                For q = 0 To 3
                    plop_line(g, plop_c(layc_axiss_line, layct_axiss_line), q * 90 + akle, Val(get_main_poz(row, nsew(q))))
                Next
            End If
            If dnp_fsb Then
                ' The line runs towards the branch's bearing as far as the spread on that side.
                Dim brg As Short = Array.IndexOf(New String() {"N", "NE", "E", "SE", "S", "SW", "W", "NW"}, Trim(get_main_poz(row, 46)).ToUpper)
                If brg >= 0 Then plop_line(g, plop_c(layc_fsb_line, layct_fsb_line), brg * 45 + akle, Val(get_main_poz(row, New Short() {8, 12, 10, 14, 9, 15, 11, 13}(brg))))
            End If
            Dim rw As Single = If(dnp_dflw, plop_mm(dnp_dflw_size), 1)
            If dnp_pd1a Then plop_rpa(g, r, plop_c(laycx_rpa_circle, layctx_rpa_circle), rw)
            Dim p As Single = r * 0.2F / ratio
            If dnp_pref_pd20 Then g.DrawEllipse(plop_pen(plop_c(layc_rpa20_circle, layct_rpa20_circle)), x_spot - p, y_spot - p, p * 2, p * 2)
            If dnp_pref_pdws Then plop_rpa(g, r + dnp_tpz_ws_val / 1000, plop_c(layc_rpab2_circle, layct_rpab2_circle), rw)
            If dnp_pd2 And dnp_side > 2 Then
                ' The RPA polyline is a polygon of dnp_side sides round base circle 1 or 2.
                If dnp_tpz_ws_type = 1 Then r += dnp_tpz_ws_val / 1000
                Dim pts(dnp_side - 1) As PointF
                For q = 0 To dnp_side - 1
                    pts(q) = New PointF(x_spot + get_ofst_x(q * 360 / dnp_side + akle, r) / ratio, y_spot - get_ofst_y(q * 360 / dnp_side + akle, r) / ratio)
                Next
                g.DrawPolygon(plop_pen(plop_c(layc_rpa22_line, layct_rpa22_line), rw), pts)
            End If
            Dim d As Single = Val(get_main_poz(row, 3)) / 1000 / ratio
            Dim dc As Color = plop_c(layc_dia_circle, layct_dia_circle)
            If dnp_fdiam Then gp_brush.Color = dc : g.FillEllipse(gp_brush, x_spot - d / 2, y_spot - d / 2, d, d)
            If dnp_diam Then g.DrawEllipse(plop_pen(dc), x_spot - d / 2, y_spot - d / 2, d, d)
            If dnp_cati Then plop_symbol(g, cat, slot, 0, 0, kog)
            ' The remove/retain symbol as the plot draws it: a cross to remove, a ring to retain.
            If dnp_rr AndAlso (cat > 0 And cat < 6 Or plot_rr_method < 2) Then
                p = plop_mm(dnp_rsize) / 2
                Dim rp As Pen = plop_pen(plop_c(layc_retain_symbol, layct_retain_symbol), If(dnp_sym_line_switch, plop_mm(dnp_sym_linesize), 1))
                If get_rr(cat - 1) = 1 Then
                    rp.Color = plop_c(layc_remove_symbol, layct_remove_symbol)
                    g.DrawLine(rp, x_spot - p, y_spot - p, x_spot + p, y_spot + p)
                    g.DrawLine(rp, x_spot - p, y_spot + p, x_spot + p, y_spot - p)
                Else
                    g.DrawEllipse(rp, x_spot - p, y_spot - p, p * 2, p * 2)
                End If
            End If
        Else
            plop_object(g, dnp_stype(slot), slot)
        End If

        ' Text: the lines the text order names for trees, tag and descriptor for objects.
        tsizem = Math.Max(plop_mm(dnp_stsize(slot)), 1)
        x1_d = x_spot + plop_mm(dnp_osize(slot))
        y1 = y_spot
        Dim n As Short = 0
        For q = 0 To 9
            Dim sab As Byte = 0
            If slot <= 1 And dnp_pref_text Then sab = text_plat_order(q, If(kog = 1, 1, 0))
            If slot > 1 And q = 0 And (dnp_ttype(slot) = 1 Or dnp_ttype(slot) = 3) Then sab = 1
            If slot > 1 And q = 1 And dnp_ttype(slot) >= 2 Then sab = 99
            If sab = 0 Then Continue For
            txt_array(n) = plop_field(row, sab, slot)
            If n = 0 And dnp_text_cfla = 1 Then
                ' The first line sits centred on the tree centre, the rest below the offset.
                Using fnt As New Font("Microsoft Sans Serif", tsizem, FontStyle.Regular, GraphicsUnit.Pixel)
                    x1_d = x_spot - g.MeasureString(txt_array(0), fnt).Width / 2
                End Using
                y1 = y_spot - tsizem / 2
                plop_text(kog, 0)
                x1_d = x_spot + plop_mm(dnp_osize(slot))
            Else
                plop_text(kog, n)
            End If
            n += 1
        Next
    End Sub

    ''' <summary>
    ''' Millimetres at the plot scale in pixels.
    ''' </summary>
    Private Function plop_mm(ByVal mm As Single) As Single
        Return mm / 1000 / ratio
    End Function

    Private Sub plop_grid(ByVal g As Graphics, ByVal w As Integer, ByVal h As Integer)
        ' One metre a square, or ten, a hundred... when the squares would be too small to see.
        Dim st As Single = 1 / ratio
        Do While st < 4
            st *= 10
        Loop
        Dim v As Single = x_spot Mod st
        Do While v < w
            g.DrawLine(Pens.Gainsboro, v, 0, v, h)
            v += st
        Loop
        v = y_spot Mod st
        Do While v < h
            g.DrawLine(Pens.Gainsboro, 0, v, w, v)
            v += st
        Loop
    End Sub

    ''' <summary>
    ''' Fills block offset of preview_plot_array with the canopy outline from the eight spreads
    ''' that start at field f (N, S, E, W, then NE, NW, SE, SW in the next row of fields): one point
    ''' every step degrees, (-1,-1) between. Between two given spreads the outline runs as a
    ''' quarter ellipse, as get_xy draws it between the four main points.
    ''' </summary>
    Private Sub plop_outline(ByVal row As String, ByVal f As Short, ByVal offset As Short, ByVal method As Byte, ByVal stp As Byte)
        Dim brg() As Short = {0, 45, 90, 135, 180, 225, 270, 315}
        Dim fld() As Short = {0, 4, 2, 6, 1, 7, 3, 5}
        Dim use(7) As Boolean, rad(7) As Single, q As Short
        For q = 0 To 7
            ' Fields 8-11 and 29-32 hold N, S, E, W; 12-15 and 33-36 hold NE, NW, SE, SW.
            Dim txt As String = get_main_poz(row, f + fld(q))
            rad(q) = Val(txt)
            If method = 0 Then use(q) = (q Mod 2 = 0)
            If method = 1 Then use(q) = (q Mod 2 = 1)
            If method = 2 Then use(q) = True
            If method = 3 Then use(q) = (Trim(txt) <> "")
            If method = 4 Then use(q) = (q = 0)
        Next
        If stp = 0 Then stp = 1
        For q = 0 To 359
            preview_plot_array(offset + q, 0) = -1
            preview_plot_array(offset + q, 1) = -1
            If q Mod stp <> 0 Then Continue For
            ' The given spreads before and after this bearing.
            Dim a As Short = -1, b As Short = -1, k As Short
            For k = 0 To 7
                If use((q \ 45 - k + 8) Mod 8) And a = -1 Then a = (q \ 45 - k + 8) Mod 8
                If use((q \ 45 + 1 + k) Mod 8) And b = -1 Then b = (q \ 45 + 1 + k) Mod 8
            Next
            If a = -1 Then Continue For
            Dim span As Single = (brg(b) - brg(a) + 360) Mod 360
            If span = 0 Then span = 360
            Dim ph As Double = ((q - brg(a) + 360) Mod 360) / span * 90 * one_degree
            If a = b Then
                preview_plot_array(offset + q, 0) = get_ofst_x(q, rad(a))
                preview_plot_array(offset + q, 1) = get_ofst_y(q, rad(a))
            Else
                preview_plot_array(offset + q, 0) = rad(a) * Math.Cos(ph) * Math.Sin(brg(a) * one_degree) + rad(b) * Math.Sin(ph) * Math.Sin(brg(b) * one_degree)
                preview_plot_array(offset + q, 1) = rad(a) * Math.Cos(ph) * Math.Cos(brg(a) * one_degree) + rad(b) * Math.Sin(ph) * Math.Cos(brg(b) * one_degree)
            End If
        Next
    End Sub

    ''' <summary>
    ''' The height shadow: the segment from north-west round to east, as draw_shadoww plots it.
    ''' </summary>
    Private Sub plop_shade(ByVal g As Graphics, ByVal hgt As Single, ByVal c As Color, ByVal wid As Single)
        If hgt <= 0 Then Exit Sub
        Dim s As Single = hgt / ratio
        gp_brush.Color = Color.FromArgb(50, c)
        g.FillPie(gp_brush, x_spot - s, y_spot - s, s * 2, s * 2, 225, 135)
        g.DrawPie(plop_pen(c, wid), x_spot - s, y_spot - s, s * 2, s * 2, 225, 135)
    End Sub

    Private Sub plop_line(ByVal g As Graphics, ByVal c As Color, ByVal brg As Double, ByVal dist As Single)
        g.DrawLine(plop_pen(c), x_spot, y_spot, CSng(x_spot + get_ofst_x(brg, dist) / ratio), CSng(y_spot - get_ofst_y(brg, dist) / ratio))
    End Sub

    ''' <summary>
    ''' An RPA of radius rr as a circle, or as the square of the same area.
    ''' </summary>
    Private Sub plop_rpa(ByVal g As Graphics, ByVal rr As Single, ByVal c As Color, ByVal wid As Single)
        If rr <= 0 Then Exit Sub
        Dim s As Single = rr / ratio
        If dnp_rpa_type = 1 Then s = s * Math.Sqrt(Math.PI) / 2
        If dnp_rpa_type = 1 Then
            g.DrawRectangle(plop_pen(c, wid), x_spot - s, y_spot - s, s * 2, s * 2)
        Else
            g.DrawEllipse(plop_pen(c, wid), x_spot - s, y_spot - s, s * 2, s * 2)
        End If
    End Sub

    ''' <summary>
    ''' The pen colour hooray_bit gives a part drawn with entity colour layc on a layer of colour
    ''' layct.
    ''' </summary>
    Private Function plop_c(ByVal layc As Short, ByVal layct As Short) As Color
        hooray_bit("", layc, layct)
        Return gp_pen.Color
    End Function

    Private ReadOnly plop_p As New Pen(Color.Black)

    ''' <summary>
    ''' plop_p, the one pen the preview draws with, set to colour c and width w, so no redraw
    ''' leaves pens behind.
    ''' </summary>
    Private Function plop_pen(ByVal c As Color, Optional ByVal w As Single = 1) As Pen
        plop_p.Color = c : plop_p.Width = w : plop_p.DashStyle = Drawing2D.DashStyle.Solid
        Return plop_p
    End Function

    ''' <summary>
    ''' The category symbol, a catsym number: circle, triangle, square or rectangle, single or
    ''' double, plain, on white or filled, at dx, dy pixels from the centre.
    ''' </summary>
    Private Sub plop_symbol(ByVal g As Graphics, ByVal cat As Byte, ByVal slot As Short, ByVal dx As Single, ByVal dy As Single, ByVal kog As Byte)
        Dim sym As Short = get_sym_type(cat)
        If force_cat_sym_type >= 0 Then sym = force_cat_sym_type
        If sym < 0 Or cat = 0 Or sym Mod 4 = 3 Then Exit Sub
        Dim shape As Short = sym \ 4, look As Short = sym Mod 4
        Dim sz As Single = dnp_csiza(slot)
        If shape = 1 Then sz = dnp_sym_tri_outersize
        If shape = 3 Then sz = dnp_sym_squ_outersize
        If shape = 5 Then sz = dnp_sym_rect_outersize
        If shape = 2 Or shape = 4 Or shape = 6 Then sz = dnp_sym_dub_outersize
        Dim c As Color = plop_c(layc_cat_donut, layct_cat_donut)
        Dim ring As Color = plop_c(layc_cat_circle, layct_cat_circle)
        Dim lw As Single = If(dnp_sym_line_switch, plop_mm(dnp_sym_linesize), 1)
        Dim hx As Single = x_spot, hy As Single = y_spot
        x_spot += dx : y_spot += dy
        ' A double shape is a second, smaller one inside the first; catsym 1 is the double circle.
        For k As Short = 0 To If((shape Mod 2 = 0 And shape > 0) Or sym = 1, 1, 0)
            Dim s As Single = sz / 1000 * (1 - k * 0.4F)
            If look = 1 And sym <> 1 Then plop_shape(g, shape, s, True, Color.White, lw, kog)
            plop_shape(g, shape, s, look = 2, c, lw, kog)
            If dnp_ring And look = 2 Then plop_shape(g, shape, s, False, ring, lw, kog)
        Next
        x_spot = hx : y_spot = hy
    End Sub

    Private Sub plop_shape(ByVal g As Graphics, ByVal shape As Short, ByVal s As Single, ByVal fill As Boolean, ByVal c As Color, ByVal lw As Single, ByVal kog As Byte)
        Dim p As Single = s / ratio, ht As Single = s / ratio
        If shape = 5 Or shape = 6 Then ht = p / 2
        gp_pen.Color = c
        gp_brush.Color = c
        If shape = 1 Or shape = 2 Then
            plot_triangle(s, s, fill, kog)
        ElseIf shape = 0 Then
            If fill Then g.FillEllipse(gp_brush, x_spot - p / 2, y_spot - p / 2, p, p) Else g.DrawEllipse(plop_pen(c, lw), x_spot - p / 2, y_spot - p / 2, p, p)
        Else
            If fill Then g.FillRectangle(gp_brush, x_spot - p / 2, y_spot - ht / 2, p, ht) Else g.DrawRectangle(plop_pen(c, lw), x_spot - p / 2, y_spot - ht / 2, p, ht)
        End If
    End Sub

    ''' <summary>
    ''' An object's symbol (stump_st): 1 and 4 a circle, 2 a donut, 3 a broken circle; 0 none.
    ''' </summary>
    Private Sub plop_object(ByVal g As Graphics, ByVal sym As Byte, ByVal slot As Short)
        If sym = 0 Then Exit Sub
        Dim p As Single = plop_mm(dnp_csiza(slot))
        Dim pen As Pen = plop_pen(plop_c(layc_cat_donut, layct_cat_donut), If(sym = 2, Math.Max(p / 4, 1), 1))
        If sym = 3 Then pen.DashStyle = Drawing2D.DashStyle.Dash
        g.DrawEllipse(pen, x_spot - p / 2, y_spot - p / 2, p, p)
    End Sub

    ''' <summary>
    ''' The tag as the plot shows it: with the type letter and the category suffix when set.
    ''' </summary>
    Private Function plop_tag(ByVal row As String, ByVal slot As Short) As String
        Dim t As String = get_main_poz(row, 0)
        If dnp_dtwta(slot) Then t = Mid(row, 3, 1) & t
        If dnp_text_su = 1 Then t = t & "-" & get_main_poz(row, 7)
        Return t
    End Function

    ''' <summary>
    ''' The text of one line: sab is the tdoo number (1 tag ... 14 FSB), 99 the object's type name.
    ''' </summary>
    Private Function plop_field(ByVal row As String, ByVal sab As Byte, ByVal slot As Short) As String
        If sab = 99 Then Return typ_text_list(0, slot)
        Dim heads() As String = {"", cpta_1, cpta_2, cpta_3, cpta_4, cpta_5, cpta_6, cpta_7, cpta_8, cpta_9a, cpta_10, cpta_11, cpta_12, cpta_13, cpta_14}
        Dim flds() As Short = {0, 0, 1, 7, 3, 5, 2, 16, 17, 6, 19, 28, 18, 27, 45}
        If sab > 14 Then Return ""
        Dim t As String = get_main_poz(row, flds(sab))
        If sab = 1 Then t = plop_tag(row, slot)
        If sab = 4 And get_main_poz(row, 47) <> "" Then t = get_main_poz(row, 47)
        If sab = 13 And get_fabba(t) <> "" Then t = get_fabba(t)
        If sab = 14 Then t = t & " " & get_main_poz(row, 46)
        If dnp_text_headingz <> 0 Then t = heads(sab) & t
        Return t
    End Function

    Private Sub plop_text(ByVal kog As Byte, ByVal mj As Short)
        If kog = 4 Then dsp_tlines(1, 4, 0, mj) Else dsp_tlines(1, 9, 0, mj)
    End Sub

End Module
