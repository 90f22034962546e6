''' <summary>
''' Drives the program's settings dialogs through their own buttons and menu items, then checks the
''' shared program state, the main form's controls and the settings files on disk. Each modal dialog
''' is worked by WhenShown, which is set up before the click that opens the dialog and acts from
''' inside the dialog's message loop. Values read inside a dialog are asserted only after the
''' opening click returns. Several tests start the program again with Start(False) to show that what
''' a dialog kept is read back at the next start.
''' </summary>
Public Class SettingsTests

    ''' <summary>
    ''' Works the first shown dialog of type T once it is open; call it on the program's thread
    ''' just before the step that opens the dialog.
    ''' </summary>
    Private Shared Sub WhenShown(Of T As Form)(ByVal act As Action(Of T))
        ' A Windows Forms timer ticks through the thread's message loop, which a modal dialog
        ' keeps pumping, so the handler runs while the opening call is still blocked; the 50 ms
        ' interval only sets how often it looks.
        Dim tm As New System.Windows.Forms.Timer()
        tm.Interval = 50
        AddHandler tm.Tick, Sub()
                                ' Takes the first visible form of type T and passes over any
                                ' instance that is open but hidden; until one appears, the tick
                                ' returns and the timer keeps polling.
                                Dim d As T = Application.OpenForms.OfType(Of T)().FirstOrDefault(Function(x) x.Visible)
                                If d Is Nothing Then Exit Sub
                                ' The timer is stopped before act runs because act may open a
                                ' further dialog. That dialog's loop would keep ticking and hand
                                ' this same, still-visible dialog to act a second time.
                                tm.Stop()
                                act(d)
                            End Sub
        tm.Start()
    End Sub

    Private Shared Function SettingsFile(ByVal name As String) As String()
        ' Backslashes in napp_path become forward slashes so the path also resolves where the
        ' separator is '/'. Because name is appended with &, napp_path must already end with a
        ' separator.
        Return File.ReadAllLines(napp_path.Replace("\", "/") & name)
    End Function

    <Fact>
    Public Sub Choosing_a_saved_filter_makes_it_current()
        Dim f As Form1 = Start()
        Run(Sub()
                ' mfilters is zero-based while cur_mfilter counts from 1, so mfilters(1) belongs
                ' to fil_menu2 and picking that item is expected to set cur_mfilter to 2.
                mfilters(0) = blank_filter
                mfilters(1) = Replace(blank_filter, "NEW_FILTER", "SECOND")
                tot_mfilters = 2
                cur_mfilter = 1
                ' fillm_menu is clicked before the pick so the filter items stand for the two
                ' filters set above; fil_menu3 staying unavailable shows that only two are
                ' offered.
                f.fillm_menu.PerformClick()
                f.fil_menu2.PerformClick()
                Assert.Equal(2, CInt(cur_mfilter))
                Assert.True(f.fil_menu2.Checked And Not f.fil_menu1.Checked)
                Assert.Equal("SECOND", f.fil_menu2.Text)
                Assert.False(f.fil_menu3.Available)
            End Sub)
        Close(f)
    End Sub

    <Fact>
    Public Sub A_filter_made_in_the_filter_manager_is_saved_and_read_at_the_next_start()
        Dim f As Form1 = Start()
        Run(Sub()
                WhenShown(Of Form4)(Sub(d)
                                        ' add_menu makes a filter with the default name
                                        ' NEW_FILTER, and fm_aq ends the dialog so that the menu
                                        ' click below returns.
                                        d.add_menu.PerformClick()
                                        d.fm_aq.PerformClick()
                                    End Sub)
                f.FilterManagerToolStripMenuItem.PerformClick()
                Assert.Equal(1, CInt(tot_mfilters))
                Assert.Equal("NEW_FILTER", f.fil_menu1.Text)
                ' The filters file is written as the dialog closes.
                Assert.Equal({filter_id, "1", "1", mfilters(0)}, SettingsFile("arborcad_filters.txt"))
            End Sub)
        Close(f)
        ' The second start must read the filter back, with fil_menu1 checked as the current
        ' filter.
        f = Start(False)
        Run(Sub()
                Assert.Equal(1, CInt(tot_mfilters))
                Assert.True(f.fil_menu1.Checked)
                Assert.Equal("NEW_FILTER", f.fil_menu1.Text)
            End Sub)
        Close(f)
    End Sub

    <Fact>
    Public Sub The_filter_manager_checks_the_edited_filter_at_each_pick_of_another()
        Dim f As Form1 = Start()
        Run(Sub()
                ' The first filter has one strip string only.
                mfilters(0) = Replace(blank_filter, "[N][][][N]", "[N][X][][N]")
                mfilters(1) = Replace(blank_filter, "NEW_FILTER", "SECOND")
                tot_mfilters = 2
                cur_mfilter = 1
                WhenShown(Of Form4)(Sub(d)
                                        ' Each click makes the dialog check the filter being
                                        ' edited, so the assertion below expects two warnings and
                                        ' would fail if the check ran only once. Close then ends
                                        ' the dialog so the menu click returns.
                                        d.filly_main.MenuItems(1).PerformClick()
                                        d.filly_main.MenuItems(1).PerformClick()
                                        d.Close()
                                    End Sub)
                f.FilterManagerToolStripMenuItem.PerformClick()
                Assert.Equal(2, Shown.Where(Function(t) t.Contains("One of the STRIP strings is empty")).Count())
            End Sub)
        Close(f)
    End Sub

    <Fact>
    Public Sub A_plot_setting_changed_in_plot_settings_is_previewed_kept_and_read_at_the_next_start()
        Dim f As Form1 = Start()
        Dim before, after As Integer
        Run(Sub()
                Dim line As Color = match_acada_colour(can_layer_col)
                WhenShown(Of Form3)(Sub(d)
                                        ' Counts are taken in the dialog and asserted after it
                                        ' closes. The preview in x_bit is redrawn as soon as the
                                        ' box is unchecked, before any button is pressed.
                                        before = count_pixels(x_bit, line)
                                        d.cano_cabox.Checked = False
                                        after = count_pixels(x_bit, line)
                                        d.asbut.PerformClick()
                                    End Sub)
                f.AdjustPlotSettingsToolStripMenuItem.PerformClick()
                ' Requiring more than 50 pixels first shows that the line was really drawn, so the
                ' later count of 0 means unchecking removed it rather than the line never being
                ' there.
                Assert.True(before > 50, "the preview draws the canopy line")
                Assert.Equal(0, after)
                Assert.False(pref_canopy)
            End Sub)
        Close(f)
        f = Start(False)
        ' pref_canopy staying False after a restart shows that asbut kept the setting.
        Run(Sub() Assert.False(pref_canopy))
        Close(f)
    End Sub

    ''' <summary>
    ''' Counts pixels whose ARGB value equals c's. ToArgb is compared instead of the Color values
    ''' because Color equality also compares names: Color.Red and Color.FromArgb(255, 0, 0) differ
    ''' by Equals but match here. Alpha is part of the value, and an empty bitmap gives 0.
    ''' </summary>
    Private Shared Function count_pixels(ByVal b As Bitmap, ByVal c As Color) As Integer
        Dim n As Integer = 0
        For x As Integer = 0 To b.Width - 1
            For y As Integer = 0 To b.Height - 1
                If b.GetPixel(x, y).ToArgb() = c.ToArgb() Then n += 1
            Next
        Next
        Return n
    End Function

    <Fact>
    Public Sub The_colour_picker_returns_the_chosen_colour_to_the_plot_settings()
        Dim f As Form1 = Start()
        Run(Sub()
                WhenShown(Of Form3)(Sub(d)
                                        ' The picker's watcher is set up inside the settings
                                        ' dialog's handler, before pbut_c1 opens the picker,
                                        ' because that click blocks until the picker closes.
                                        WhenShown(Of colourpicker)(Sub(c)
                                                                       ' Cell 34 is the third of the third row.
                                                                       Dim m As MethodInfo = GetType(colourpicker).GetMethod("cpb_MouseDown", BindingFlags.NonPublic Or BindingFlags.Instance)
                                                                       ' Both sizes are divided by 16, and the point sits 2
                                                                       ' cells plus 3 pixels in on each axis, just inside
                                                                       ' the third column and row. On a 320-pixel-wide box,
                                                                       ' x = 20 × 2 + 3 = 43. With 16 cells a row,
                                                                       ' zero-based row 2 and column 2 give 2 × 16 + 2 =
                                                                       ' 34.
                                                                       m.Invoke(c, {c.cpb, New MouseEventArgs(MouseButtons.Left, 1, (c.cpb.Width \ 16) * 2 + 3, (c.cpb.Height \ 16) * 2 + 3, 0)})
                                                                       c.OK_Button.PerformClick()
                                                                   End Sub)
                                        ' Button.PerformClick does nothing unless the button can
                                        ' be selected, and controls on an unshown tab cannot be,
                                        ' so TabPage4 is shown before pbut_c1 is clicked.
                                        d.tc1.SelectedTab = d.TabPage4
                                        d.pbut_c1.PerformClick()
                                        d.asbut.PerformClick()
                                    End Sub)
                f.AdjustPlotSettingsToolStripMenuItem.PerformClick()
                Assert.Equal(34, CInt(ac_layer_col))
                ' The preview, opened again, draws after the picker has used the shared bitmap.
                WhenShown(Of Form3)(Sub(d)
                                        d.tc1.SelectedIndex = 0
                                        d.asbut.PerformClick()
                                    End Sub)
                f.AdjustPlotSettingsToolStripMenuItem.PerformClick()
                ' The main form still being undisposed shows that the second preview did not bring
                ' the program down.
                Assert.False(f.IsDisposed)
            End Sub)
        Close(f)
    End Sub

    <Fact>
    Public Sub The_text_dialog_returns_its_text_or_the_cancel_marker()
        ' edit_box needs no main form, so this test does not start the program; each WhenShown is
        ' set up just before the edit_box call it answers.
        Run(Sub()
                WhenShown(Of Form5)(Sub(d)
                                        d.ib_tb.Text = "OAKS"
                                        d.ib_ok.PerformClick()
                                    End Sub)
                Assert.Equal("OAKS", edit_box("Enter New Name for Filter", "NEW_FILTER"))
                WhenShown(Of Form5)(Sub(d) d.ib_c.PerformClick())
                ' After ib_c, edit_box gives back ibr instead of the NEW_FILTER default.
                Assert.Equal(ibr, edit_box("Enter New Name for Filter", "NEW_FILTER"))
            End Sub)
    End Sub

    <Fact>
    Public Sub A_name_added_in_the_name_manager_reaches_the_name_lists_and_the_names_file()
        Dim f As Form1 = Start()
        Run(Sub()
                WhenShown(Of main_prefs)(Sub(d)
                                             ' nam_page is selected first so that nm_add, which
                                             ' lies on that page, can take its click.
                                             d.tc.SelectedTab = d.nam_page
                                             d.nm_latin.Text = "Testus exemplaris"
                                             d.nm_common.Text = "Test Tree"
                                             d.nm_add.PerformClick()
                                             d.nm_latin.Text = "Testus exemplaris y varius"
                                             d.nm_add.PerformClick()
                                             d.nm_latin.Text = "x Testus y exemplaris"
                                             d.nm_add.PerformClick()
                                             ' The dialog is left with can_but, yet the names are
                                             ' asserted in the file below, so each add must write
                                             ' the names file without waiting for OK.
                                             d.can_but.PerformClick()
                                         End Sub)
                f.AdjustProgramSettingsToolStripMenuItem.PerformClick()
                Assert.Contains("Testus exemplaris (Test Tree)", f.nam_lb.Items.Cast(Of String)())
                Assert.Contains("Testus exemplaris (Test Tree) [TeEx]", SettingsFile("arborcad_names.txt"))
                ' A code in use takes a third piece from the word where it is found; a one-letter
                ' first word moves the search along.
                Assert.Contains("Testus exemplaris y varius () [TeExva]", SettingsFile("arborcad_names.txt"))
                ' The name's first letter is made upper case, and an empty common name leaves
                ' empty brackets.
                Assert.Contains("X Testus y exemplaris () [TeEx]", SettingsFile("arborcad_names.txt"))
                ' load_names is called straight on the default instance of main_prefs so that
                ' aframe's name box is filled again from the names just added.
                nornelio.My.MyProject.Forms.main_prefs.load_names(2)
                Assert.Contains("Testus exemplaris (Test Tree) [TeEx]", aframe.cname_cb.Items.Cast(Of String)())
            End Sub)
        Close(f)
    End Sub

    <Fact>
    Public Sub Program_settings_keep_what_OK_accepts_and_drop_what_cancel_closes()
        Dim f As Form1 = Start()
        Run(Sub()
                Dim page As Integer = -1
                WhenShown(Of main_prefs)(Sub(d)
                                             ' The page open when the dialog appears is later
                                             ' asserted to equal the 2 passed to proset.
                                             page = d.tc.SelectedIndex
                                             d.ec_val.Value = 9
                                             d.uf1_tb.Text = "Owner"
                                             d.ok_but.PerformClick()
                                         End Sub)
                ' proset is reached through Invoke; it opens the dialog and returns once OK has
                ' closed it.
                Invoke(f, "proset", CByte(2), False)
                Assert.Equal(2, page)
                Assert.Equal(9, CInt(anal_ec_val))
                Assert.Equal("Owner", f.fs13.Text)
                Dim prefs() As String = SettingsFile("arborcad_sprefs.txt")
                ' The sprefs file keeps a key line followed by its value. LastIndexOf takes the
                ' last copy of the key, and the line after it must read 9.
                Assert.Equal("9", prefs(Array.LastIndexOf(prefs, "?anal_ec_val") + 1))
                WhenShown(Of main_prefs)(Sub(d)
                                             d.ec_val.Value = 3
                                             d.can_but.PerformClick()
                                         End Sub)
                ' Cancel must leave anal_ec_val at the 9 accepted before, not the 3 typed this
                ' time.
                Invoke(f, "proset", CByte(2), False)
                Assert.Equal(9, CInt(anal_ec_val))
            End Sub)
        Close(f)
    End Sub

    <Fact>
    Public Sub The_setup_scan_lists_an_installation_passes_over_links_and_makes_it_current()
        Dim f As Form1 = Start()
        ' A made-up installation under the test's settings root: a support folder and an empty
        ' executable file, which is what the scan looks for here.
        Dim root As String = Path.Combine(SettingsRoot, "cad")
        Directory.CreateDirectory(root & "/AutoCAD 2010/support")
        File.WriteAllText(root & "/AutoCAD 2010/acad.exe", "")
        ' A link back up the tree, which would keep the scan going for ever.
        Diagnostics.Process.Start("ln", "-s """ & root & """ """ & root & "/AutoCAD 2010/back""").WaitForExit()
        Run(Sub()
                WhenShown(Of asetup)(Sub(d)
                                         ' The drive list is replaced by the test root alone,
                                         ' ending in a backslash like a drive entry, so the scan
                                         ' covers nothing else.
                                         d.drve_lb.Items.Clear()
                                         d.drve_lb.Items.Add(root & "\")
                                         d.drve_lb.SetItemChecked(0, True)
                                         ' ssbut runs the scan and Button1 accepts the result,
                                         ' which makes the found installation current.
                                         d.ssbut.PerformClick()
                                         d.Button1.PerformClick()
                                     End Sub)
                f.AutoCADSetupToolStripMenuItem.PerformClick()
                ' A count of one, rather than a scan that never ends, shows that the back link was
                ' passed over.
                Assert.Equal(1, CInt(acad_total))
                Assert.Equal("2010", acad_path_array(2, 0))
                ' A folder found straight on the drive "/" has no earlier backslash.
                Assert.Equal("2010", get_version_nam("/AutoCAD 2010\"))
                Assert.Single(Shown, Function(s) s.StartsWith("Detected the following AutoCAD program"))
                ' Made current: its toolbar menu is written.
                Assert.True(File.Exists(get_ot(0, 0).Replace("\", "/")))
                Assert.True(f.menu_plot_auto.Enabled)
            End Sub)
        Close(f)
        ' Later scans of the whole file system should not find it.
        File.Delete(root & "/AutoCAD 2010/acad.exe")
    End Sub

    <Fact>
    Public Sub About_names_the_program_and_its_version_and_no_website_is_made_up()
        Dim f As Form1 = Start()
        Run(Sub()
                ' Both items show a message, and Shown keeps them in order with the About text
                ' first.
                f.AboutArborCADToolStripMenuItem.PerformClick()
                f.VisitWebsiteToolStripMenuItem.PerformClick()
                Assert.Contains(version, Shown(0))
                ' The About text must begin with the program name, taken from the menu label
                ' without its "About " prefix.
                Assert.StartsWith(Replace(f.AboutArborCADToolStripMenuItem.Text, "About ", ""), Shown(0))
                Assert.Equal("No website address is held by this program.", Shown(1))
            End Sub)
        Close(f)
    End Sub

End Class
