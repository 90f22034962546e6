' Shows a number in each of a group of buttons on Form3 as both text and colour. A click passes
' the button's current text to don and writes the result back to Text. That assignment raises
' TextChanged. The TextChanged handler parses the text with Val and narrows it with CShort. It
' gets the background colour for that number from autocad.match_acada_colour, then derives the
' text colour from that background with match_forecolor. The Click and TextChanged handlers share
' nothing but the Text property, while the last few handlers pass a check-box change to dsp_sscrn
' or a fixed key to snippet.
Imports System.Environment
Imports System.Drawing.Drawing2D


Partial Class Form3
    Inherits System.Windows.Forms.Form

#Region "pd_svs"

    ''' <summary>
    ''' Only TextChanged is handled for cca_pb, so its colours follow whatever code assigns its
    ''' Text. Any assignment fires this handler, whether it comes from the designer, a click
    ''' elsewhere or a load routine.
    ''' </summary>
    Private Sub cca_pb_TextChanged(ByVal sender As System.Object, ByVal e As System.EventArgs) Handles cca_pb.TextChanged


        ' Val reads the leading number and skips spaces, so "12 3" gives 123, "7abc" gives 7, and
        ' "" or "abc" give 0. CShort then rounds halves to even, so "2.5" becomes 2 and "3.5"
        ' becomes 4. A value above 32767 or below -32768 throws OverflowException before
        ' match_acada_colour is reached.
        cca_pb.BackColor = autocad.match_acada_colour(CShort(Val(cca_pb.Text)))
        ' ForeColor is worked out from the BackColor set on the line above, so the two lines must
        ' stay in this order. Swapped, the text colour would be based on the previous background.
        cca_pb.ForeColor = match_forecolor(cca_pb.BackColor)
    End Sub

    ''' <summary>
    ''' chh_pb, uch_pb, uc_tcp_pb, cu_pb and nsew_pb repeat the cca_pb handler line for line. A
    ''' change to the colour rule has to be copied into each of them and into the pd and ob handlers
    ''' further down.
    ''' </summary>
    Private Sub chh_pb_TextChanged(ByVal sender As System.Object, ByVal e As System.EventArgs) Handles chh_pb.TextChanged


        chh_pb.BackColor = autocad.match_acada_colour(CShort(Val(chh_pb.Text)))
        chh_pb.ForeColor = match_forecolor(chh_pb.BackColor)
    End Sub



    Private Sub uch_pb_TextChanged(ByVal sender As System.Object, ByVal e As System.EventArgs) Handles uch_pb.TextChanged


        uch_pb.BackColor = autocad.match_acada_colour(CShort(Val(uch_pb.Text)))
        uch_pb.ForeColor = match_forecolor(uch_pb.BackColor)
    End Sub

    Private Sub uc_tcp_pb_TextChanged(ByVal sender As System.Object, ByVal e As System.EventArgs) Handles uc_tcp_pb.TextChanged


        uc_tcp_pb.BackColor = autocad.match_acada_colour(CShort(Val(uc_tcp_pb.Text)))
        uc_tcp_pb.ForeColor = match_forecolor(uc_tcp_pb.BackColor)
    End Sub

    Private Sub cu_pb_TextChanged(ByVal sender As System.Object, ByVal e As System.EventArgs) Handles cu_pb.TextChanged


        cu_pb.BackColor = autocad.match_acada_colour(CShort(Val(cu_pb.Text)))
        cu_pb.ForeColor = match_forecolor(cu_pb.BackColor)
    End Sub

    Private Sub nsew_pb_TextChanged(ByVal sender As System.Object, ByVal e As System.EventArgs) Handles nsew_pb.TextChanged


        nsew_pb.BackColor = autocad.match_acada_colour(CShort(Val(nsew_pb.Text)))
        nsew_pb.ForeColor = match_forecolor(nsew_pb.BackColor)
    End Sub

    ''' <summary>
    ''' A click does not recolour the button directly. The result of don is written to Text, and
    ''' WinForms raises TextChanged only when the new text differs from the old. So the pd1_pb
    ''' colours are refreshed only if don returns a different string.
    ''' </summary>
    Private Sub pd1_pb_Click(ByVal sender As System.Object, ByVal e As System.EventArgs) Handles pd1_pb.Click
        pd1_pb.Text = don(pd1_pb.Text)

    End Sub

    ''' <summary>
    ''' Each Click handler here reads and writes only its own button. Clicking pd20_pb never alters
    ''' pd1_pb or any other button in the group.
    ''' </summary>
    Private Sub pd20_pb_Click(ByVal sender As System.Object, ByVal e As System.EventArgs) Handles pd20_pb.Click
        pd20_pb.Text = don(pd20_pb.Text)
    End Sub

    Private Sub pdb2_pb_Click(ByVal sender As System.Object, ByVal e As System.EventArgs) Handles pdb2_pb.Click
        pdb2_pb.Text = don(pdb2_pb.Text)
    End Sub

    Private Sub pd2_pb_Click(ByVal sender As System.Object, ByVal e As System.EventArgs) Handles pd2_pb.Click
        pd2_pb.Text = don(pd2_pb.Text)
    End Sub

    Private Sub tcp_rpa_1h_pb_Click(ByVal sender As System.Object, ByVal e As System.EventArgs) Handles tcp_rpa_1h_pb.Click
        tcp_rpa_1h_pb.Text = don(tcp_rpa_1h_pb.Text)
    End Sub

    Private Sub pd_merge_pb_Click(ByVal sender As System.Object, ByVal e As System.EventArgs) Handles pd_merge_pb.Click
        pd_merge_pb.Text = don(pd_merge_pb.Text)
    End Sub

    Private Sub ushad_1_pb_Click(ByVal sender As System.Object, ByVal e As System.EventArgs) Handles ushad_1_pb.Click
        ushad_1_pb.Text = don(ushad_1_pb.Text)
    End Sub

    Private Sub ush_pb_Click(ByVal sender As System.Object, ByVal e As System.EventArgs) Handles ush_pb.Click
        ush_pb.Text = don(ush_pb.Text)
    End Sub

    ''' <summary>
    ''' Despite its name, this method runs on esh_pb.Click. The Handles clause, not the method name,
    ''' decides which event calls it, and it updates esh_pb.
    ''' </summary>
    Private Sub esh_tb_Click(ByVal sender As System.Object, ByVal e As System.EventArgs) Handles esh_pb.Click
        esh_pb.Text = don(esh_pb.Text)
    End Sub

    Private Sub blh_pb_Click(ByVal sender As System.Object, ByVal e As System.EventArgs) Handles blh_pb.Click
        blh_pb.Text = don(blh_pb.Text)
    End Sub

    Private Sub group_pb_Click(ByVal sender As System.Object, ByVal e As System.EventArgs) Handles group_pb.Click
        group_pb.Text = don(group_pb.Text)
    End Sub

    Private Sub group_text_pb_Click(ByVal sender As System.Object, ByVal e As System.EventArgs) Handles group_text_pb.Click
        group_text_pb.Text = don(group_text_pb.Text)
    End Sub

    Private Sub st_ob_pb_Click(ByVal sender As System.Object, ByVal e As System.EventArgs) Handles st_ob_pb.Click
        st_ob_pb.Text = don(st_ob_pb.Text)
    End Sub

    Private Sub mi_ob_pb_Click(ByVal sender As System.Object, ByVal e As System.EventArgs) Handles mi_ob_pb.Click
        mi_ob_pb.Text = don(mi_ob_pb.Text)
    End Sub

    ''' <summary>
    ''' Button70_Click is bound by its Handles clause to re_ob_pb.Click. It feeds re_ob_pb's text
    ''' through don like the other ob buttons.
    ''' </summary>
    Private Sub Button70_Click(ByVal sender As System.Object, ByVal e As System.EventArgs) Handles re_ob_pb.Click
        re_ob_pb.Text = don(re_ob_pb.Text)
    End Sub

    Private Sub wo_ob_pb_Click(ByVal sender As System.Object, ByVal e As System.EventArgs) Handles wo_ob_pb.Click
        wo_ob_pb.Text = don(wo_ob_pb.Text)
    End Sub

    Private Sub sm_ob_pb_Click(ByVal sender As System.Object, ByVal e As System.EventArgs) Handles sm_ob_pb.Click
        sm_ob_pb.Text = don(sm_ob_pb.Text)
    End Sub

    Private Sub sh_ob_pb_Click(ByVal sender As System.Object, ByVal e As System.EventArgs) Handles sh_ob_pb.Click
        sh_ob_pb.Text = don(sh_ob_pb.Text)
    End Sub

    Private Sub spare_1_pb_Click(ByVal sender As System.Object, ByVal e As System.EventArgs) Handles spare_1_pb.Click
        spare_1_pb.Text = don(spare_1_pb.Text)
    End Sub

    Private Sub spare_2_pb_Click(ByVal sender As System.Object, ByVal e As System.EventArgs) Handles spare_2_pb.Click
        spare_2_pb.Text = don(spare_2_pb.Text)
    End Sub

    ''' <summary>
    ''' key_pb follows the same round trip as the pd buttons. Its TextChanged handler below does the
    ''' recolouring.
    ''' </summary>
    Private Sub key_pb_Click(ByVal sender As System.Object, ByVal e As System.EventArgs) Handles key_pb.Click
        key_pb.Text = don(key_pb.Text)
    End Sub



    ''' <summary>
    ''' Text that did not come from don is handled the same way. If a non-numeric string reaches
    ''' pd1_pb.Text, Val yields 0 and the button takes whatever colour match_acada_colour returns
    ''' for 0.
    ''' </summary>
    Private Sub pd1_pb_TextChanged(ByVal sender As System.Object, ByVal e As System.EventArgs) Handles pd1_pb.TextChanged


        pd1_pb.BackColor = autocad.match_acada_colour(CShort(Val(pd1_pb.Text)))
        pd1_pb.ForeColor = match_forecolor(pd1_pb.BackColor)

    End Sub

    ''' <summary>
    ''' For a key_pb text of "5", Val gives 5.0, CShort gives 5, and match_acada_colour(5) supplies
    ''' the background. The foreground is then derived from that background.
    ''' </summary>
    Private Sub key_pb_TextChanged(ByVal sender As System.Object, ByVal e As System.EventArgs) Handles key_pb.TextChanged

        key_pb.BackColor = autocad.match_acada_colour(CShort(Val(key_pb.Text)))
        key_pb.ForeColor = match_forecolor(key_pb.BackColor)
    End Sub

    Private Sub spare_2_pb_TextChanged(ByVal sender As System.Object, ByVal e As System.EventArgs) Handles spare_2_pb.TextChanged

        spare_2_pb.BackColor = autocad.match_acada_colour(CShort(Val(spare_2_pb.Text)))
        spare_2_pb.ForeColor = match_forecolor(spare_2_pb.BackColor)
    End Sub

    Private Sub spare_1_pb_TextChanged(ByVal sender As System.Object, ByVal e As System.EventArgs) Handles spare_1_pb.TextChanged

        spare_1_pb.BackColor = autocad.match_acada_colour(CShort(Val(spare_1_pb.Text)))
        spare_1_pb.ForeColor = match_forecolor(spare_1_pb.BackColor)
    End Sub

    Private Sub sh_ob_pb_TextChanged(ByVal sender As System.Object, ByVal e As System.EventArgs) Handles sh_ob_pb.TextChanged

        sh_ob_pb.BackColor = autocad.match_acada_colour(CShort(Val(sh_ob_pb.Text)))
        sh_ob_pb.ForeColor = match_forecolor(sh_ob_pb.BackColor)
    End Sub

    Private Sub sm_ob_pb_TextChanged(ByVal sender As System.Object, ByVal e As System.EventArgs) Handles sm_ob_pb.TextChanged

        sm_ob_pb.BackColor = autocad.match_acada_colour(CShort(Val(sm_ob_pb.Text)))
        sm_ob_pb.ForeColor = match_forecolor(sm_ob_pb.BackColor)
    End Sub

    Private Sub wo_ob_pb_TextChanged(ByVal sender As System.Object, ByVal e As System.EventArgs) Handles wo_ob_pb.TextChanged

        wo_ob_pb.BackColor = autocad.match_acada_colour(CShort(Val(wo_ob_pb.Text)))
        wo_ob_pb.ForeColor = match_forecolor(wo_ob_pb.BackColor)
    End Sub

    Private Sub re_ob_pb_TextChanged(ByVal sender As System.Object, ByVal e As System.EventArgs) Handles re_ob_pb.TextChanged

        re_ob_pb.BackColor = autocad.match_acada_colour(CShort(Val(re_ob_pb.Text)))
        re_ob_pb.ForeColor = match_forecolor(re_ob_pb.BackColor)
    End Sub

    Private Sub mi_ob_pb_TextChanged(ByVal sender As System.Object, ByVal e As System.EventArgs) Handles mi_ob_pb.TextChanged

        mi_ob_pb.BackColor = autocad.match_acada_colour(CShort(Val(mi_ob_pb.Text)))
        mi_ob_pb.ForeColor = match_forecolor(mi_ob_pb.BackColor)
    End Sub

    ''' <summary>
    ''' The ob handlers from sh_ob_pb down to st_ob_pb each pair with a Click handler above. A
    ''' button shows a new colour after a click only when both of its handlers exist.
    ''' </summary>
    Private Sub st_ob_pb_TextChanged(ByVal sender As System.Object, ByVal e As System.EventArgs) Handles st_ob_pb.TextChanged


        st_ob_pb.BackColor = autocad.match_acada_colour(CShort(Val(st_ob_pb.Text)))
        st_ob_pb.ForeColor = match_forecolor(st_ob_pb.BackColor)
    End Sub

    Private Sub group_text_pb_TextChanged(ByVal sender As System.Object, ByVal e As System.EventArgs) Handles group_text_pb.TextChanged

        group_text_pb.BackColor = autocad.match_acada_colour(CShort(Val(group_text_pb.Text)))
        group_text_pb.ForeColor = match_forecolor(group_text_pb.BackColor)
    End Sub

    Private Sub group_pb_TextChanged(ByVal sender As System.Object, ByVal e As System.EventArgs) Handles group_pb.TextChanged

        group_pb.BackColor = autocad.match_acada_colour(CShort(Val(group_pb.Text)))
        group_pb.ForeColor = match_forecolor(group_pb.BackColor)
    End Sub

    Private Sub blh_pb_TextChanged(ByVal sender As System.Object, ByVal e As System.EventArgs) Handles blh_pb.TextChanged

        blh_pb.BackColor = autocad.match_acada_colour(CShort(Val(blh_pb.Text)))
        blh_pb.ForeColor = match_forecolor(blh_pb.BackColor)
    End Sub

    Private Sub esh_pb_TextChanged(ByVal sender As System.Object, ByVal e As System.EventArgs) Handles esh_pb.TextChanged

        esh_pb.BackColor = autocad.match_acada_colour(CShort(Val(esh_pb.Text)))
        esh_pb.ForeColor = match_forecolor(esh_pb.BackColor)
    End Sub

    ''' <summary>
    ''' Assigning BackColor and ForeColor does not touch Text. The handler therefore does not raise
    ''' TextChanged again and cannot recurse into itself.
    ''' </summary>
    Private Sub ush_pb_TextChanged(ByVal sender As System.Object, ByVal e As System.EventArgs) Handles ush_pb.TextChanged


        ush_pb.BackColor = autocad.match_acada_colour(CShort(Val(ush_pb.Text)))
        ush_pb.ForeColor = match_forecolor(ush_pb.BackColor)

    End Sub

    Private Sub ushad_1_pb_TextChanged(ByVal sender As System.Object, ByVal e As System.EventArgs) Handles ushad_1_pb.TextChanged


        ushad_1_pb.BackColor = autocad.match_acada_colour(CShort(Val(ushad_1_pb.Text)))
        ushad_1_pb.ForeColor = match_forecolor(ushad_1_pb.BackColor)


    End Sub

    ''' <summary>
    ''' Like every recolour handler here, this reads pd_merge_pb.Text fresh each time. The colour
    ''' always reflects the latest text, not the value before the click.
    ''' </summary>
    Private Sub pd_merge_pb_TextChanged(ByVal sender As System.Object, ByVal e As System.EventArgs) Handles pd_merge_pb.TextChanged
        pd_merge_pb.BackColor = autocad.match_acada_colour(CShort(Val(pd_merge_pb.Text)))
        pd_merge_pb.ForeColor = match_forecolor(pd_merge_pb.BackColor)


    End Sub

    Private Sub tcp_rpa_1h_pb_TextChanged(ByVal sender As System.Object, ByVal e As System.EventArgs) Handles tcp_rpa_1h_pb.TextChanged


        tcp_rpa_1h_pb.BackColor = autocad.match_acada_colour(CShort(Val(tcp_rpa_1h_pb.Text)))
        tcp_rpa_1h_pb.ForeColor = match_forecolor(tcp_rpa_1h_pb.BackColor)
    End Sub

    ''' <summary>
    ''' he_ob_pb keeps its Click and TextChanged handlers next to each other. It follows the same
    ''' protocol: don supplies the new text, and the text change sets both colours.
    ''' </summary>
    Private Sub he_ob_pb_Click(ByVal sender As System.Object, ByVal e As System.EventArgs) Handles he_ob_pb.Click
        he_ob_pb.Text = don(he_ob_pb.Text)
    End Sub

    Private Sub he_ob_pb_TextChanged(ByVal sender As System.Object, ByVal e As System.EventArgs) Handles he_ob_pb.TextChanged

        he_ob_pb.BackColor = autocad.match_acada_colour(CShort(Val(he_ob_pb.Text)))
        he_ob_pb.ForeColor = match_forecolor(he_ob_pb.BackColor)
    End Sub

    ''' <summary>
    ''' cshad_1_pb is paired the same way as ushad_1_pb. A click sends its text through don, and the
    ''' handler below recolours it from the result.
    ''' </summary>
    Private Sub cshad_1_pb_Click(ByVal sender As System.Object, ByVal e As System.EventArgs) Handles cshad_1_pb.Click
        cshad_1_pb.Text = don(cshad_1_pb.Text)
    End Sub

    Private Sub cshad_1_pb_TextChanged(ByVal sender As System.Object, ByVal e As System.EventArgs) Handles cshad_1_pb.TextChanged

        cshad_1_pb.BackColor = autocad.match_acada_colour(CShort(Val(cshad_1_pb.Text)))
        cshad_1_pb.ForeColor = match_forecolor(cshad_1_pb.BackColor)
    End Sub


    ''' <summary>
    ''' These last three TextChanged handlers complete the pd20_pb, pdb2_pb and pd2_pb pairs whose
    ''' Click handlers sit near the top of the region. Without them, a click on those buttons would
    ''' change only the text.
    ''' </summary>
    Private Sub pd20_pb_TextChanged(ByVal sender As System.Object, ByVal e As System.EventArgs) Handles pd20_pb.TextChanged
        pd20_pb.BackColor = autocad.match_acada_colour(CShort(Val(pd20_pb.Text)))
        pd20_pb.ForeColor = match_forecolor(pd20_pb.BackColor)
    End Sub

    Private Sub pdb2_pb_TextChanged(ByVal sender As System.Object, ByVal e As System.EventArgs) Handles pdb2_pb.TextChanged
        pdb2_pb.BackColor = autocad.match_acada_colour(CShort(Val(pdb2_pb.Text)))
        pdb2_pb.ForeColor = match_forecolor(pdb2_pb.BackColor)
    End Sub

    Private Sub pd2_pb_TextChanged(ByVal sender As System.Object, ByVal e As System.EventArgs) Handles pd2_pb.TextChanged
        pd2_pb.BackColor = autocad.match_acada_colour(CShort(Val(pd2_pb.Text)))
        pd2_pb.ForeColor = match_forecolor(pd2_pb.BackColor)
    End Sub
#End Region

    Private Sub rb_1_CheckedChanged(ByVal sender As System.Object, ByVal e As System.EventArgs) Handles rb_1.CheckedChanged

    End Sub

    ''' <summary>
    ''' Runs dsp_sscrn both when the box is checked and when it is unchecked. No state is passed, so
    ''' the new value can only be read from fsb_cbox.Checked.
    ''' </summary>
    Private Sub fsb_cbox_CheckedChanged(ByVal sender As System.Object, ByVal e As System.EventArgs) Handles fsb_cbox.CheckedChanged

        dsp_sscrn()


    End Sub

    ''' <summary>
    ''' fsb_pb gets the same don round trip as the region's buttons. Its text change is not followed
    ''' by a recolour here, so a click updates only the text it shows.
    ''' </summary>
    Private Sub fsb_pb_Click(ByVal sender As System.Object, ByVal e As System.EventArgs) Handles fsb_pb.Click

        fsb_pb.Text = don(fsb_pb.Text)


    End Sub

    Private Sub nsew_len_TextChanged(ByVal sender As System.Object, ByVal e As System.EventArgs) Handles nsew_len.TextChanged

    End Sub

    Private Sub Panel49_Paint(ByVal sender As System.Object, ByVal e As System.Windows.Forms.PaintEventArgs) Handles Panel49.Paint

    End Sub

    Private Sub Label17_Click(ByVal sender As System.Object, ByVal e As System.EventArgs) Handles Label17.Click

    End Sub

    Private Sub CheckBox1_CheckedChanged_1(ByVal sender As System.Object, ByVal e As System.EventArgs) Handles text_su.CheckedChanged

    End Sub

    ''' <summary>
    ''' The key passed to snippet is a string literal, so the compiler cannot check it. A misspelt
    ''' key would only show up at run time, when the button is clicked.
    ''' </summary>
    Private Sub Button3_Click(ByVal sender As System.Object, ByVal e As System.EventArgs) Handles Button3.Click
        snippet("dsp_suff")

    End Sub

    ''' <summary>
    ''' Makes the same literal-key call as Button3. The two buttons differ only in the string handed
    ''' to snippet.
    ''' </summary>
    Private Sub Button9_Click_1(ByVal sender As System.Object, ByVal e As System.EventArgs) Handles Button9.Click
        snippet("can_hat")
    End Sub


End Class
