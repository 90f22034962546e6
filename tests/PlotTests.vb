''' <summary>
''' Tests tree plotting in two ways: by writing script files and by automating a running CAD host.
''' tree_row builds a row string made of a header and fields. start_on writes such rows to the
''' recovery file, loads them through get_recoverya, sets up a single full host installation and can
''' switch plotting to automation. Each test then sets plot globals inside Run and clicks a plot
''' command. It checks either the script files under arborcad_ae_scripts, compared as text joined
''' with nl, or the line() descriptions of the entities recorded by the cad_host object that
''' CreateObject returns.
''' </summary>
Public Class PlotTests
    ''' <summary>
    ''' A tree row: category A1, height 10, spreads N 2, S 3, E 4, W 5, RPA radius 6; flags "P"
    ''' plot, "D" disabled, "B" plotted as a boundary; more sets other fields ("7=U 46=E": field 7
    ''' U, field 46 E).
    ''' </summary>
    Private Function tree_row(ByVal tag As String, ByVal flags As String, ByVal x As String, ByVal y As String, Optional ByVal more As String = "") As String
        ' The header starts with a space, # in the mark position and T as the type, padded with #.
        ' Mid is 1-based, so 20, 21 and 23 are the disabled, plot and tree-or-boundary characters.
        Dim h As String = " #T" & New String("#"c, line_header_len - 3)
        ' Fields left unset stay Nothing, which String.Join writes as empty, so every row has
        ' line_field_len fields and ends with ~.
        Dim f(line_field_len - 1) As String
        If flags.Contains("D") Then Mid(h, 20, 1) = "D"
        If flags.Contains("P") Then Mid(h, 21, 1) = "P"
        Mid(h, 23, 1) = If(flags.Contains("B"), "B", "T")
        f(0) = tag : f(1) = "Oak" : f(7) = "A1"
        f(5) = "10" : f(8) = "2" : f(9) = "3" : f(10) = "4" : f(11) = "5" : f(16) = "6"
        f(22) = x : f(23) = y
        ' Each word of more is index=value and overwrites a default, so 12=3 sets field 12 to 3.
        For Each kv As String In more.Split({" "c}, StringSplitOptions.RemoveEmptyEntries)
            f(CInt(kv.Split("="c)(0))) = kv.Split("="c)(1)
        Next
        Return h & String.Join("~", f) & "~"
    End Function

    ''' <summary>
    ''' Starts the program on the given rows (through its recovery of a working list), with the
    ''' RPA radius taken as entered and, for automation, a full host installation chosen.
    ''' </summary>
    Private Function start_on(ByVal auto As Boolean, ParamArray rows() As String) As Form1
        Dim f As Form1 = Start()
        Run(Sub()
                ' Rows enter through the recovery file, so no document file is needed.
                File.WriteAllLines(settings("arborcad_recover.txt"), rows)
                Invoke(f, "get_recoverya")
                ' With automatic calculation off, field 16 is taken as the RPA radius, which is 6
                ' in tree_row.
                auto_calc_pdd = False
                ' Sets one host installation whose version text has no LT. load_gear and
                ' update_menu then run so the plot method items reflect it before automation is
                ' chosen.
                acad_total = 1
                acad_path_array(2, 0) = "2010"
                Invoke(f, "load_gear")
                Invoke(f, "update_menu")
                If auto Then f.menu_plot_auto.PerformClick()
            End Sub)
        Return f
    End Function

    Private Function settings(ByVal name As String) As String
        Return napp_path.Replace("\", "/") & name
    End Function

    Private Function drawn(ByVal host As cad_host) As String()
        ' Each recorded entity becomes its line() description, so tests can match entities by
        ' text.
        Return host.ents.Select(Function(e) e.line()).ToArray()
    End Function

    <Fact>
    Public Sub Plot_by_scripts_writes_the_layer_script_and_each_plotted_row_into_the_tree_script()
        ' Row 3 lacks the P flag and row 4 is disabled, so only row 1 reaches the tree script, as
        ' the checks for 300, and 500, show.
        Dim f As Form1 = start_on(False, tree_row("1", "P", "100", "200"), tree_row("3", "", "300", "400"), tree_row("4", "PD", "500", "600"))
        Run(Sub()
                f.plot_am.PerformClick()
                Dim scr As String = File.ReadAllText(settings("arborcad_ae_scripts/arborcad_102_tree_ae.scr"))
                ' From the centre 100,200: the canopy spline starts at the north spread of 2, a
                ' line runs to the east spread of 4, and the circle has the RPA radius of 6. The
                ' tag text sits 0.4 up and right, at height 0.5.
                Assert.Contains("spline" & nl & "100,202" & nl, scr)
                Assert.Contains("line" & nl & "100,200" & nl & "104,200" & nl, scr)
                Assert.Contains("circle" & nl & "100,200" & nl & "6" & nl, scr)
                Assert.Contains("text" & nl & "s" & nl & text_style_name & nl & "100.4,200.4" & nl & "0.5" & nl & "0" & nl & "1" & nl, scr)
                Assert.DoesNotContain("300,", scr)
                Assert.DoesNotContain("500,", scr)
                Assert.Contains("-layer", File.ReadAllText(settings("arborcad_ae_scripts/arborcad_102_layer_ae.scr")))
                Assert.Contains("zoom" & nl & "w", File.ReadAllText(settings("arborcad_ae_scripts/arborcad_102_zoom_ae.scr")))
                ' After plotting, the plot window opens with one entry and the second host menu
                ' becomes visible.
                Assert.True(dframe.Visible)
                Assert.Equal(1, dframe.tree_lb.Items.Count)
                Assert.True(f.acad_dmenu2.Visible)
            End Sub)
        Close(f)
    End Sub

    <Fact>
    Public Sub Plot_by_automation_draws_the_rows_on_layers_into_the_running_host()
        Dim f As Form1 = start_on(True, tree_row("1", "P", "100", "200"), tree_row("2", "P", "150", "250"))
        Run(Sub()
                ' The host object is fetched before plotting so its recorded entities can be read
                ' afterwards.
                Dim host As cad_host = CType(CreateObject("AutoCAD.Application"), cad_host)
                f.plot_am.PerformClick()
                Dim d() As String = drawn(host)
                ' Two rows give one canopy spline each and four spread lines each, 8 lines in all.
                ' Colour 256 is ByLayer, and every entity's layer must exist in the host.
                Assert.Equal(2, d.Count(Function(l) l.StartsWith("spline model")))
                Assert.Equal(8, d.Count(Function(l) l.StartsWith("line model")))
                Assert.Single(d, Function(l) l.StartsWith("circle") And l.Contains("centre 100,200,0 radius 6 "))
                Assert.Single(d, Function(l) l.Contains("at 150.4,250.4,0 height 0.5 text 2 "))
                Assert.All(host.ents, Sub(e) Assert.Contains(host.layers, Function(l) l.name = e.Layer))
                Assert.All(host.ents, Sub(e) Assert.Equal(256, e.Color))
                Assert.Contains(host.styles, Function(s) s.name = text_style_name)
                ' The first drawn entity must also appear in the drawing file the host writes.
                Assert.Contains(d(0), File.ReadAllLines(settings("cad_host_drawing.txt")))
            End Sub)
        Close(f)
    End Sub

    <Fact>
    Public Sub Plot_this_tree_draws_the_cursor_row_alone()
        Dim f As Form1 = start_on(True, tree_row("1", "P", "100", "200"), tree_row("2", "P", "150", "250"))
        Run(Sub()
                Dim host As cad_host = CType(CreateObject("AutoCAD.Application"), cad_host)
                ' Only the cursor row, row 2, is drawn: one circle, and all text at x 150.4.
                current_tree = 2
                Invoke(f, "plot2_but_Click", f, EventArgs.Empty)
                Dim d() As String = drawn(host)
                Assert.Single(d, Function(l) l.StartsWith("circle"))
                Assert.All(d.Where(Function(l) l.StartsWith("text")), Sub(l) Assert.Contains("at 150.4,", l))
                Assert.Equal(1, dframe.tree_lb.Items.Count)
            End Sub)
        Close(f)
    End Sub

    <Fact>
    Public Sub Plot_method_items_choose_automation_only_for_a_full_installation_and_the_choice_is_kept()
        Dim f As Form1 = start_on(False)
        Run(Sub()
                ' An LT version disables the automation item, and clicking it anyway keeps
                ' target_mode 0, scripts.
                acad_path_array(2, 0) = "2010 LT"
                Invoke(f, "load_gear")
                Invoke(f, "update_menu")
                Assert.False(f.menu_plot_auto.Enabled)
                f.menu_plot_auto.PerformClick()
                Assert.Equal(0, CInt(target_mode))
                acad_path_array(2, 0) = "2010"
                Invoke(f, "load_gear")
                Invoke(f, "update_menu")
                ' With a full version, automation can be chosen, and only one of the two items is
                ' checked at a time.
                f.menu_plot_auto.PerformClick()
                Assert.True(f.menu_plot_auto.Checked And Not f.menu_plot_script.Checked)
            End Sub)
        Close(f)
        ' A fresh start shows target_mode 1, kept from the earlier choice. Choosing scripts sets
        ' it back to 0.
        f = Start(False)
        Run(Sub()
                Assert.Equal(1, CInt(target_mode))
                f.menu_plot_script.PerformClick()
                Assert.Equal(0, CInt(target_mode))
                Assert.True(f.menu_plot_script.Checked And Not f.menu_plot_auto.Checked)
            End Sub)
        Close(f)
    End Sub

    <Fact>
    Public Sub Plot_reports_no_rows_to_plot_and_a_host_that_is_not_running()
        Dim f As Form1 = start_on(True, tree_row("1", "", "100", "200"), tree_row("2", "PD", "150", "250"), tree_row("3", "P", "10", "20"))
        Run(Sub()
                ' Clearing running makes the host absent. Row 1, the cursor row, has no P flag, so
                ' plotting this tree reports no rows, while plotting all reports that the host is
                ' not running.
                cad_host.running = Nothing
                current_tree = 1
                Invoke(f, "plot2_but_Click", f, EventArgs.Empty)
                Assert.StartsWith("There are no rows to plot", Assert.Single(Shown))
                f.plot_am.PerformClick()
                Assert.StartsWith("AutoCAD is not running", Shown.Last())
            End Sub)
        Close(f)
    End Sub

    <Fact>
    Public Sub Plot_window_plots_a_row_by_script_from_the_pick_and_stores_the_picked_point()
        Dim f As Form1 = start_on(False, tree_row("1", "P", "", ""))
        Run(Sub()
                ' The row without X/Y is reported, and the layer script is still written.
                f.plot_am.PerformClick()
                Assert.Contains("1 row(s) have no X/Y", String.Join(nl, f.mess_lb.Items.Cast(Of Object)()))
                Assert.Contains("-layer", File.ReadAllText(settings("arborcad_ae_scripts/arborcad_102_layer_ae.scr")))
                ' The plot window writes a pline relative to @0,0, so the host places it at the
                ' picked point.
                dframe.plot_but.PerformClick()
                Dim scr As String = File.ReadAllText(settings("arborcad_ae_scripts/arborcad_102_tree_ae.scr"))
                Assert.Contains("pline" & nl & "@0,0" & nl & "W" & nl & "0" & nl & "0" & nl & "@10,0" & nl, scr)
                ' Writing the id command's point output into the host log is how the point reaches
                ' the form. It is read without a click, so the loop pumps messages for up to 5
                ' seconds until field 22 is filled.
                File.WriteAllText(settings("arborcad_ae_log/acad.log"), "Command: id Specify point:  X = 30.0000     Y = 40.0000     Z = 0.0000" & nl)
                Dim t As Date = Now.AddSeconds(5)
                Do While get_main_poz(Rows()(0), 22) = "" And Now < t
                    Application.DoEvents()
                    Threading.Thread.Sleep(50)
                Loop
                Assert.Equal("30", get_main_poz(Rows()(0), 22))
                Assert.Equal("40", get_main_poz(Rows()(0), 23))
            End Sub)
        Close(f)
    End Sub

    <Fact>
    Public Sub Plot_window_plots_a_row_by_automation_where_the_host_picks()
        Dim f As Form1 = start_on(True, tree_row("1", "P", "", ""))
        Run(Sub()
                Dim host As cad_host = CType(CreateObject("AutoCAD.Application"), cad_host)
                f.plot_am.PerformClick()
                ' Without X/Y nothing is drawn at first. The host then returns 30,40,0 as the
                ' pick, where the row is drawn and its X is stored.
                Assert.Empty(host.ents)
                host.pick = {30, 40, 0}
                dframe.plot_but.PerformClick()
                Assert.Single(drawn(host), Function(l) l.Contains("centre 30,40,0 radius 6 "))
                Assert.Equal("30", get_main_poz(Rows()(0), 22))
            End Sub)
        Close(f)
    End Sub

    <Fact>
    Public Sub Plot_by_scripts_draws_symbols_fsb_line_shade_20_percent_circle_and_hatch_as_the_settings_ask()
        Dim f As Form1 = start_on(False, tree_row("1", "P", "100", "200", "46=E"))
        Run(Sub()
                ' Field 46 is E on this row. The donut of 0 to 0.9 is the category symbol and the
                ' ring of 1.95 to 2.05 is on s1_layer. The fsb line runs to the east spread at
                ' 104,200, and the arc pline starts 10 east, matching the height of 10. The circle
                ' of 1.2 is 20 percent of the RPA radius 6.
                pref_rrr = True : pref_pd20 = True : pref_hatch = True
                f.plot_am.PerformClick()
                Dim scr As String = File.ReadAllText(settings("arborcad_ae_scripts/arborcad_102_tree_ae.scr"))
                Assert.Contains("donut" & nl & "0" & nl & "0.9" & nl & "100,200" & nl, scr)
                Assert.Contains(s1_layer & "_A" & nl & nl & "-color" & nl & "bylayer" & nl & "donut" & nl & "1.95" & nl & "2.05" & nl & "100,200" & nl, scr)
                Assert.Contains(fsb_layer & "_A" & nl & nl & "-color" & nl & "bylayer" & nl & "pline" & nl & "100,200" & nl & "W" & nl & "0" & nl & "0" & nl & "104,200" & nl, scr)
                Assert.Contains("pline" & nl & "100,200" & nl & "W" & nl & "0" & nl & "0" & nl & "110,200" & nl & "a" & nl & "s" & nl & "100,210" & nl, scr)
                Assert.Contains("circle" & nl & "100,200" & nl & "1.2" & nl, scr)
                Assert.Contains("c" & nl & "-hatch" & nl & "p" & nl & "ANSI31", scr)
            End Sub)
        Close(f)
    End Sub

    <Fact>
    Public Sub Plot_by_automation_draws_symbols_fsb_line_shade_and_hatch_on_their_layers()
        Dim f As Form1 = start_on(True, tree_row("1", "P", "100", "200", "46=E"), tree_row("2", "P", "150", "250", "7=U"))
        Run(Sub()
                Dim host As cad_host = CType(CreateObject("AutoCAD.Application"), cad_host)
                ' Layer names take the category's first letter as suffix: _A for A1, _U for U.
                ' Bulges of -1 make each donut two half-circle arcs, and cah_layer holds the hatch
                ' and two lwpolylines.
                pref_rrr = True : pref_hatch = True
                pref_cat_symb(0) = 10
                f.plot_am.PerformClick()
                Dim d() As String = drawn(host)
                Assert.Equal(2, d.Count(Function(l) l.StartsWith("lwpolyline model layer " & ac_layer & " ") And l.Contains(" closed widths 0:")))
                Assert.Single(d, Function(l) l.StartsWith("lwpolyline model layer " & s1_layer & "_A ") And l.Contains("bulges 0:-1 1:-1"))
                Assert.Equal(2, d.Count(Function(l) l.StartsWith("lwpolyline model layer " & s2_layer & "_U ")))
                Assert.Single(d, Function(l) l.StartsWith("lwpolyline model layer " & fsb_layer & "_A ") And l.Contains("points 100,200,104,200 "))
                Assert.Single(d, Function(l) l.StartsWith("lwpolyline model layer " & sss_layer & "_A ") And l.Contains("points 100,200,110,200,") And l.Contains("bulges 1:0.668"))
                Assert.Single(d, Function(l) l.StartsWith("hatch model layer " & cah_layer & "_A ") And l.EndsWith("pattern ANSI31 loop lwpolyline evaluated"))
                Assert.Equal(2, d.Count(Function(l) l.StartsWith("lwpolyline model layer " & cah_layer)))
                ' A run without problems leaves plot_error_type 0 and shows no messages.
                Assert.Equal(0, CInt(plot_error_type))
                Assert.Empty(Shown)
            End Sub)
        Close(f)
    End Sub

    <Fact>
    Public Sub Plot_canopy_methods_take_the_eight_spreads_and_insets_add_their_marks()
        Dim f As Form1 = start_on(True, tree_row("1", "P", "100", "200", "12=3"), tree_row("2", "P", "150", "250"))
        Run(Sub()
                Dim host As cad_host = CType(CreateObject("AutoCAD.Application"), cad_host)
                ' Field 12 holds a diagonal spread of 3. Method 2 uses all eight spreads, so the
                ' spline passes 3·√0.5 ≈ 2.121 north-east of the centre, near 102.121,202.121.
                plot_can_method = 2 : plot_can_line = 2
                f.plot_am.PerformClick()
                Dim d() As String = drawn(host)
                Dim p() As Double = Array.ConvertAll(d.First(Function(l) l.StartsWith("spline")).Split(" "c)(7).Split(","c), Function(v) Double.Parse(v, Globalization.CultureInfo.InvariantCulture))
                Assert.Contains(Enumerable.Range(0, p.Length \ 3), Function(i) Math.Abs(p(3 * i) - 100 - 3 * Math.Sqrt(0.5)) < 0.001 And Math.Abs(p(3 * i + 1) - 200 - 3 * Math.Sqrt(0.5)) < 0.001)
                Assert.Equal(48, d.Count(Function(l) l.StartsWith("line model layer " & can_layer)))
                ' Entities are cleared so the second plot is checked alone. Under method 1 exactly
                ' one spline is drawn, and it contains 101.5,201.5.
                host.ents.Clear()
                plot_can_method = 1 : plot_can_line = 0
                f.plot_am.PerformClick()
                Assert.Contains(" points 101.5,201.5,0,", Assert.Single(drawn(host), Function(l) l.StartsWith("spline")))
            End Sub)
        Close(f)
    End Sub

    <Fact>
    Public Sub Plot_draws_object_types_with_the_symbol_text_and_boundary_of_their_type()
        ' Row 1 is a stump (header S), row 2 is of type B, and row 3 is a tree flagged as a
        ' boundary. Both boundary rows outline the rectangle from 0,0 to 40,20.
        Dim f As Form1 = start_on(False, " #S" & tree_row("1", "P", "10", "20").Substring(3), " #B" & tree_row("2", "PB", "0,40,40,0", "0,0,20,20").Substring(3), tree_row("3", "PB", "0,40,40,0", "0,0,20,20"))
        Run(Sub()
                pref_sym_typa(2) = 2 : pref_text_type(2) = 3 : pref_use_gpoly(5) = True : pref_btext_type(0) = 2
                f.plot_am.PerformClick()
                Dim scr As String = File.ReadAllText(settings("arborcad_ae_scripts/arborcad_102_tree_ae.scr"))
                ' The stump donut runs from 0.45 to 0.9, and its type text Stump sits at 19.65,
                ' 0.75 below the tag text at 20.4. The boundary pline has width 0.4.
                Assert.Contains(Stump_layer & nl & nl & "-color" & nl & "bylayer" & nl & "donut" & nl & "0.45" & nl & "0.9" & nl & "10,20" & nl, scr)
                Assert.Contains("10.4,20.4" & nl & "0.5" & nl & "0" & nl & "S1" & nl, scr)
                Assert.Contains("10.4,19.65" & nl & "0.5" & nl & "0" & nl & "Stump" & nl, scr)
                Assert.Contains("pline" & nl & "0,0" & nl & "W" & nl & "0.4" & nl & "0.4" & nl & "40,0" & nl, scr)
                Assert.Contains("19.5,9.75" & nl & "0.5" & nl & "0" & nl & "B2" & nl, scr)
                ' Row 3's tag 3 is placed 0.4 up and right of the rectangle's centre, 20,10.
                Assert.Contains("20.4,10.4" & nl & "0.5" & nl & "0" & nl & "3" & nl, scr)
            End Sub)
        Close(f)
    End Sub

    <Fact>
    Public Sub Plot_draws_the_category_donut_of_several_points_or_a_boundary_at_the_first_alone_when_set()
        Dim f As Form1 = start_on(False, tree_row("1", "P", "10,30,50", "20,20,20"), tree_row("2", "PB", "60,80,80", "0,0,20"))
        ' Reads the centre of every category donut from the script. The pattern expects CRLF
        ' between script lines.
        Dim donuts = Function() Text.RegularExpressions.Regex.Matches(File.ReadAllText(settings("arborcad_ae_scripts/arborcad_102_tree_ae.scr")), "donut\r\n0\r\n0.9\r\n(.*)\r\n").Cast(Of Text.RegularExpressions.Match)().Select(Function(m) m.Groups(1).Value).ToArray()
        Run(Sub()
                ' Set to 1, each row gets a donut only at its first position, including the
                ' boundary row at 60,0. Set to 0, row 1 gets one donut per position and the
                ' boundary row none.
                pref_sym_typa(0) = 1 : pref_sym_typa(1) = 1
                f.plot_am.PerformClick()
                Assert.Equal({"10,20", "60,0"}, donuts())
                pref_sym_typa(0) = 0 : pref_sym_typa(1) = 0
                f.plot_am.PerformClick()
                Assert.Equal({"10,20", "30,20", "50,20"}, donuts())
            End Sub)
        Close(f)
    End Sub

    <Fact>
    Public Sub Plot_merges_the_RPAs_of_the_rows_with_a_category_and_passes_over_a_row_without_one()
        ' Rows 1 and 2 are only 4 apart, less than twice the RPA radius of 6, so their circles
        ' overlap.
        Dim f As Form1 = start_on(False, tree_row("1", "P", "100", "200"), tree_row("2", "P", "104", "200"), tree_row("3", "P", "300", "200", "7=Z9"))
        Run(Sub()
                pref_pd2 = True : plot_tpz2_typa = 2 : cat_mergar = True
                f.plot_am.PerformClick()
                Dim scr As String = File.ReadAllText(settings("arborcad_ae_scripts/arborcad_102_tree_ae.scr"))
                ' One outline round rows 1 and 2 (x 94 to 110); row 3 has no category and is left out.
                Dim merged As String = scr.Substring(scr.LastIndexOf("Tsurvey_RPA_TCP"))
                ' Numbers that start a line and end at a comma are the X coordinates after the
                ' last Tsurvey_RPA_TCP layer. More than 10 of them shows a traced outline, and the
                ' range 93 to 111 allows a unit of slack.
                Dim xs = Text.RegularExpressions.Regex.Matches(merged, "\n([0-9.]+),").Cast(Of Text.RegularExpressions.Match)().Select(Function(m) Val(m.Groups(1).Value)).ToArray()
                Assert.True(xs.Length > 10 AndAlso xs.All(Function(x) x > 93 And x < 111), String.Join(" ", xs))
            End Sub)
        Close(f)
    End Sub

    <Fact>
    Public Sub Plot_turns_the_canopy_lines_by_the_plot_angle()
        Dim f As Form1 = start_on(False, tree_row("1", "P", "100", "200"))
        Run(Sub()
                ' A 30 degree plot angle turns the north spread of 2 towards the east: 100 + 2·sin
                ' 30 = 101 and 200 + 2·cos 30 ≈ 201.732.
                plot_angle_flaga = True : plot_angler = 30
                f.plot_am.PerformClick()
                Dim scr As String = File.ReadAllText(settings("arborcad_ae_scripts/arborcad_102_tree_ae.scr"))
                Assert.Contains("spline" & nl & "101,201.732" & nl, scr)
                Assert.Contains("line" & nl & "100,200" & nl & "101,201.732" & nl, scr)
            End Sub)
        Close(f)
    End Sub

    <Fact>
    Public Sub Plot_settings_preview_draws_the_RPA_20_percent_circle_and_the_remove_retain_symbol_when_ticked()
        Dim f As Form1 = Start()
        Dim c20 As Color = match_acada_colour(pd20_layer_col), crr As Color = match_acada_colour(s11_layer_col)
        ' Counts the pixels of the preview bitmap that have one colour, matched from the layer
        ' colour.
        Dim count = Function(c As Color) Enumerable.Range(0, x_bit.Width * x_bit.Height).Count(Function(i) x_bit.GetPixel(i Mod x_bit.Width, i \ x_bit.Width).ToArgb() = c.ToArgb())
        Dim n(3) As Integer
        Run(Sub()
                ' The timer does the work while the settings dialog is open. It stops once a Form3
                ' is visible, counts pixels before and after ticking the two boxes, then clicks
                ' asbut. Both counts must grow.
                Dim tm As New System.Windows.Forms.Timer With {.Interval = 50}
                AddHandler tm.Tick, Sub()
                                        Dim d As Form3 = Application.OpenForms.OfType(Of Form3)().FirstOrDefault(Function(x) x.Visible)
                                        If d Is Nothing Then Exit Sub
                                        tm.Stop()
                                        n(0) = count(c20) : n(1) = count(crr)
                                        d.tp20_cbox.Checked = True
                                        d.rr_cbox.Checked = True
                                        n(2) = count(c20) : n(3) = count(crr)
                                        d.asbut.PerformClick()
                                    End Sub
                tm.Start()
                f.AdjustPlotSettingsToolStripMenuItem.PerformClick()
                Assert.True(n(2) > n(0) And n(3) > n(1), String.Join(",", n))
            End Sub)
        Close(f)
    End Sub
End Class
