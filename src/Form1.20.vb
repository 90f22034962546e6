Partial Friend Class Form1
    Inherits System.Windows.Forms.Form

    ' ****************************************************************************************
    '                  Filter menu and the settings dialogs; Help menu
    ' ****************************************************************************************

    Private Sub fillm_menu_Click(ByVal sender As System.Object, ByVal e As System.EventArgs) Handles fillm_menu.Click
        update_menu()
    End Sub

    ''' <summary>
    ''' Makes the chosen saved filter the current one; the items are in filter order.
    ''' </summary>
    Private Sub fil_menu_Click(ByVal sender As System.Object, ByVal e As System.EventArgs) Handles fil_menu1.Click, fil_menu2.Click, fil_menu3.Click, fil_menu4.Click, fil_menu5.Click, fil_menu6.Click, fil_menu7.Click, fil_menu8.Click, fil_menu9.Click, fil_menu10.Click
        cur_mfilter = fillm_menu.DropDownItems.IndexOf(CType(sender, ToolStripItem)) + 1
        update_menu()
        dsp_scrn()
    End Sub

    Private Sub FilterManagerToolStripMenuItem_Click(ByVal sender As System.Object, ByVal e As System.EventArgs) Handles FilterManagerToolStripMenuItem.Click
        Form4.ShowDialog()
        update_menu()
        save_prefs()
        dsp_scrn()
    End Sub

    ''' <summary>
    ''' A newly chosen or newly found installation is made current (its menu and icons installed)
    ''' when the dialog closes; one left as it was keeps what the dialog did to it (a removal).
    ''' </summary>
    Private Sub AutoCADSetupToolStripMenuItem_Click(ByVal sender As System.Object, ByVal e As System.EventArgs) Handles AutoCADSetupToolStripMenuItem.Click
        tp = acad_total & acad_path_array(0, acad_current)
        azet.ShowDialog()
        If acad_total > 0 And tp <> acad_total & acad_path_array(0, acad_current) Then set_current_acad()
        load_gear()
        update_menu()
        save_prefs()
    End Sub

    Private Sub AdjustPlotSettingsToolStripMenuItem_Click(ByVal sender As System.Object, ByVal e As System.EventArgs) Handles AdjustPlotSettingsToolStripMenuItem.Click
        Form3.ShowDialog()
        save_prefs()
        dsp_scrn()
    End Sub

    Private Sub AdjustProgramSettingsToolStripMenuItem_Click(ByVal sender As System.Object, ByVal e As System.EventArgs) Handles AdjustProgramSettingsToolStripMenuItem.Click, ToolStripMenuItem3.Click
        proset(0, False)
    End Sub

    ''' <summary>
    ''' Opens the Program Settings on a page (2 = the analysis values, 5 = the names) and, when
    ''' they are accepted, brings the screen and the settings file up to date. flag is not used.
    ''' </summary>
    Private Sub proset(ByVal page As Byte, ByVal flag As Boolean)
        main_prefs.set_prefs_dsp()
        main_prefs.tc.SelectedIndex = page
        If main_prefs.ShowDialog() <> DialogResult.OK Then Exit Sub
        set_user_flagz()
        set_layouta()
        update_menu()
        save_prefs()
        dsp_scrn()
    End Sub

    Private Sub AboutArborCADToolStripMenuItem_Click(ByVal sender As System.Object, ByVal e As System.EventArgs) Handles AboutArborCADToolStripMenuItem.Click
        tp = Replace(AboutArborCADToolStripMenuItem.Text, "About ", "")
        MsgBox(tp & nl & "Version " & version, MsgBoxStyle.Information, AboutArborCADToolStripMenuItem.Text)
    End Sub

    Private Sub VisitWebsiteToolStripMenuItem_Click(ByVal sender As System.Object, ByVal e As System.EventArgs) Handles VisitWebsiteToolStripMenuItem.Click
        MsgBox("No website address is held by this program.", MsgBoxStyle.Information, "Visit Website")
    End Sub

End Class
