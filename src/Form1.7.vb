' Stacks the edit-screen panels vertically inside the scrolling panel egp, in the slot order held
' in res_mod.edit_scr_order, and numbers the tab order of their input controls in the same order.
' set_layouta walks slots 0 to 12, places whichever panel is mapped to each slot at the running
' offset, and grows that offset by the panel height plus a gap. The name and diameter panels first
' change their own height from their check boxes, so the offset reflects the current content.
Imports nornelio.res_mod
Imports nornelio.db_mod
Imports nornelio.Util
Imports nornelio.drw_mod
Imports nornelio.menu_mod
Imports nornelio.Selection
Imports nornelio.filter_mod
Imports nornelio.init_mod
Imports nornelio.Geometry
Imports nornelio.Math_Util
Imports nornelio.extreme_menu_mod
Imports System.Math
Imports System.Drawing.Printing
Imports nornelio.axBlockEditor
Partial Friend Class Form1
    Inherits System.Windows.Forms.Form



#Region " Windows Form Designer generated code "

#End Region

    ''' <summary>
    ''' Constants: a = 20 is trimmed from egp width for each panel, b = 5 is both the gap between
    ''' panels and the padding under a panel's last control, c is the running Top, f the next tab
    ''' index and g the common Left.
    ''' </summary>
    Private Sub set_layouta()
        Dim a, b As Short
        Dim c As Integer
        Dim d As Short = 0
        b = 5
        Dim e As Point
        Dim f As Short
        Dim g As Short = 0
        a = 20
        e = New Point(0, 0)
        ' Child positions in an auto-scroll panel are relative to the current scroll offset, so
        ' scrolling back to the origin first makes the Top values below absolute.
        egp.AutoScrollPosition = e
        c = 0
        f = 0
        ' Slot d holds a panel number from 0 to 12. A panel whose number is in no slot is not
        ' moved and keeps its earlier position. Example: if slot 0 holds 2 and es_den_pan is 40
        ' high, that panel gets Top 0 and the next panel gets Top 45.
        For d = 0 To 12
            If res_mod.edit_scr_order(d) = 0 Then
                es_tt_pan.Top = c
                es_tt_pan.Left = g
                es_tt_pan.Width = egp.Width - a
                ' The panel's height ends 5 pixels below either the optional mname_lb or the
                ' always-shown nam_lb, depending on the check box.
                If mname_cb.Checked Then
                    mname_lb.Visible = True
                    es_tt_pan.Height = mname_lb.Top + mname_lb.Height + b
                Else
                    mname_lb.Visible = False
                    es_tt_pan.Height = nam_lb.Top + nam_lb.Height + b
                End If
                c = c + es_tt_pan.Height + b
                ' Tab indexes follow panel order, so tabbing moves through the panels as they
                ' appear on screen.
                typ_combo.TabIndex = f
                f += 1S
                tag_tb.TabIndex = f
                f += 1S
                age_combo.TabIndex = f
                f += 1S
                cat_combo.TabIndex = f
                f += 1S
                nam_lb.TabIndex = f
                f += 1S
            End If
            If res_mod.edit_scr_order(d) = 1 Then
                es_dia_pan.Top = c
                es_dia_pan.Left = g
                es_dia_pan.Width = egp.Width - a
                ' In multiple-diameter mode, the mean, status, scale and rpr controls move up to
                ' the mdiadelb row, st_combo is disabled and the two check boxes are hidden.
                ' Otherwise they line up with sdia_combo.
                If multdia_cb.Checked Then
                    mean_lab.Top = mdiadelb.Top
                    st_combo.Top = mdiadelb.Top
                    sclab.Top = mdiadelb.Top
                    rprlab.Top = mdiadelb.Top
                    st_combo.Enabled = False
                    ignoresc_cb.Visible = False
                    unres_cb.Visible = False
                    ' The panel's height runs to the bottom of mdia_lb in multiple mode and to the
                    ' bottom of multdia_cb in single mode, plus the gap.
                    es_dia_pan.Height = mdia_lb.Top + mdia_lb.Height + b
                Else
                    mean_lab.Top = sdia_combo.Top
                    st_combo.Top = sdia_combo.Top
                    sclab.Top = sdia_combo.Top
                    rprlab.Top = sdia_combo.Top
                    es_dia_pan.Height = multdia_cb.Top + multdia_cb.Height + b
                    st_combo.Enabled = True
                    ignoresc_cb.Visible = True
                    unres_cb.Visible = True
                End If
                c = c + es_dia_pan.Height + b
                sdia_combo.TabIndex = f
                f += 1S
                estcb.TabIndex = f
                f += 1S
                st_combo.TabIndex = f
                f += 1S
            End If
            If res_mod.edit_scr_order(d) = 2 Then
                es_den_pan.Top = c
                es_den_pan.Left = g
                es_den_pan.Width = egp.Width - a
                c = c + es_den_pan.Height + b
                den_tb.TabIndex = f
                f += 1S
                br_combo.TabIndex = f
                f += 1S
            End If
            If res_mod.edit_scr_order(d) = 3 Then
                es_hgt_pan.Top = c
                es_hgt_pan.Left = g
                es_hgt_pan.Width = egp.Width - a
                c = c + es_hgt_pan.Height + b
                hgt_combo.TabIndex = f
                f += 1S
                uhgt_combo.TabIndex = f
                f += 1S
                lhgt_combo.TabIndex = f
                f += 1S
                fsb_combo.TabIndex = f
                f += 1S
                fsbd_combo.TabIndex = f
                f += 1S
            End If
            If res_mod.edit_scr_order(d) = 4 Then
                es_pc_pan.Top = c
                es_pc_pan.Left = g
                es_pc_pan.Width = egp.Width - a
                c = c + es_pc_pan.Height + b
                pc_combo.TabIndex = f
                f += 1S
                le_combo.TabIndex = f
                f += 1S
                tpo_tb.TabIndex = f
                f += 1S
            End If
            If res_mod.edit_scr_order(d) = 5 Then
                es_can_pan.Top = c
                es_can_pan.Left = g
                es_can_pan.Width = egp.Width - a
                c = c + es_can_pan.Height + b
                csn_co.TabIndex = f
                f += 1S
                css_co.TabIndex = f
                f += 1S
                cse_co.TabIndex = f
                f += 1S
                csw_co.TabIndex = f
                f += 1S
            End If
            ' Panels 6 to 11 are only positioned. None of their controls get tab indexes here.
            If res_mod.edit_scr_order(d) = 6 Then
                es_butts_pan.Top = c
                es_butts_pan.Left = g
                es_butts_pan.Width = egp.Width - a
                c = c + es_butts_pan.Height + b
            End If
            If res_mod.edit_scr_order(d) = 7 Then
                es_utag1_pan.Top = c
                es_utag1_pan.Left = g
                es_utag1_pan.Width = egp.Width - a
                c = c + es_utag1_pan.Height + b
            End If
            If res_mod.edit_scr_order(d) = 8 Then
                es_user_pan.Top = c
                es_user_pan.Left = g
                es_user_pan.Width = egp.Width - a
                c = c + es_user_pan.Height + b
            End If
            If res_mod.edit_scr_order(d) = 9 Then
                es_rpr_pan.Top = c
                es_rpr_pan.Left = g
                es_rpr_pan.Width = egp.Width - a
                c = c + es_rpr_pan.Height + b
            End If
            If res_mod.edit_scr_order(d) = 10 Then
                es_xy_pan.Top = c
                es_xy_pan.Left = g
                es_xy_pan.Width = egp.Width - a
                c = c + es_xy_pan.Height + b
            End If
            If res_mod.edit_scr_order(d) = 11 Then
                es_ne_pan.Top = c
                es_ne_pan.Left = g
                es_ne_pan.Width = egp.Width - a
                c = c + es_ne_pan.Height + b
            End If
            ' Slot processing ends with this panel. After the loop, c is the total stacked height,
            ' including a trailing 5-pixel gap.
            If res_mod.edit_scr_order(d) = 12 Then
                es_cr_pan.Top = c
                es_cr_pan.Left = g
                es_cr_pan.Width = egp.Width - a
                c = c + es_cr_pan.Height + b
                comm_tb.TabIndex = f
                f += 1S
                recc_tb.TabIndex = f
                f += 1S
            End If
        Next
    End Sub

End Class
