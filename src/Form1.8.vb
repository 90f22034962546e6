' Sets up the main form once at launch: it finds or creates the per-user settings folder, moving
' three settings files out of an older folder when the new one does not exist yet. It then fills
' the shared lookup tables that list and file code indexes into: symbol names, tree types, marking
' flags, field names with their column codes, display headings, filter keys and export mappings.
' It also sets default preferences and fills the combo boxes from those tables. Only after all
' defaults are in place does it load stored preferences, check saved filters, offer any recovery
' file and open a file named on the command line, so stored values override the defaults.
Imports Microsoft.Win32
Imports System.Math
Imports System.Environment
Partial Friend Class Form1
    Inherits System.Windows.Forms.Form

    ''' <summary>
    ''' Runs in a fixed order: table fills come before the calls and control bindings that read
    ''' them, and load_prefs comes after every default it may overwrite.
    ''' </summary>
    Private Sub startup()
        ' The same a3dd flag sets the visibility of the 3D panel and of the Z position label and
        ' text box together, so the three always show or hide as a group.
        a3d_pana.Visible = a3dd
        zpos_lab.Visible = a3dd
        zpos_tb.Visible = a3dd

        ' Receives the process arguments near the end; element 0 is the program path, so the first
        ' real argument is element 1.
        Dim commands() As String
        Dim tp_upgrade As Boolean = False

        ' oapp_path becomes the folder of the running assembly once remove_filename strips the
        ' file part.
        oapp_path = Reflection.Assembly.GetExecutingAssembly.Location
        oapp_path = remove_filename(oapp_path)
        ' An empty result means the settings folder was not found, which starts the first-run or
        ' upgrade branch below.
        napp_path = get_napp_path(1, 0, "\Arborcad")
        Dim cp As Int16
        Dim dp As Int16

        ' Reaching this branch always sets tp_upgrade, even when no old folder exists, so the
        ' target settings are cleared at the end of startup.
        If napp_path = "" Then
            Dim oldapp_path As String
            ' Second lookup with the second argument set to 1; if this also returns empty, startup
            ' reports the failure and stops before any folder or table setup.
            napp_path = get_napp_path(1, 1, "\Arborcad")
            If napp_path = "" Then
                MsgBox("Can not create Settings Folder", MsgBoxStyle.Critical)
                ' Close does not leave this method, so Exit Sub ends startup here.
                Me.Close()
                Exit Sub
            End If
            ' Looks for a settings folder from the older layout (first argument 0); an empty
            ' string means there is nothing to migrate.
            oldapp_path = get_napp_path(0, 0, "\Arborcad")
            If oldapp_path <> "" Then
                'move the three settings files over
                If Dir(oldapp_path & "arborcad_sprefs.txt", FileAttribute.Normal) <> "" Then FileCopy(oldapp_path & "arborcad_sprefs.txt", napp_path & "arborcad_sprefs.txt")
                ' Each file is copied only when Dir finds it, so a partial old folder migrates
                ' whatever it holds. The paths are joined without a separator, which relies on
                ' both folder strings ending in one.
                If Dir(oldapp_path & "arborcad_filters.txt", FileAttribute.Normal) <> "" Then FileCopy(oldapp_path & "arborcad_filters.txt", napp_path & "arborcad_filters.txt")
                If Dir(oldapp_path & "arborcad_key.txt", FileAttribute.Normal) <> "" Then FileCopy(oldapp_path & "arborcad_key.txt", napp_path & "arborcad_key.txt")


                ' Mid drops the last character, the trailing separator, before deleting; for
                ' example "C:\old\" becomes "C:\old". The delete is permanent, not to the recycle
                ' bin, and only error dialogs are shown.
                My.Computer.FileSystem.DeleteDirectory(Mid(oldapp_path, 1, Len(oldapp_path) - 1), Microsoft.VisualBasic.FileIO.UIOption.OnlyErrorDialogs, Microsoft.VisualBasic.FileIO.RecycleOption.DeletePermanently)
                MsgBox("The settings base folder for this version have been changed, some files have been transferred but you must rescan for AutoCAD programs and reinstall LT Script Toolbars if required.", MsgBoxStyle.Information, "Important")

            End If
            ' Records that this run created the settings folder, which the final block uses to
            ' reset the target fields.
            tp_upgrade = True
        End If

        ' CreateDirectory does nothing when the folder already exists, so these four calls are
        ' repeated on every launch to make sure the script, log, autocad and demo subfolders
        ' exist.
        My.Computer.FileSystem.CreateDirectory(napp_path & "\arborcad_ae_scripts")
        My.Computer.FileSystem.CreateDirectory(napp_path & "\arborcad_ae_log")
        My.Computer.FileSystem.CreateDirectory(napp_path & "\arborcad_ae_autocad")
        My.Computer.FileSystem.CreateDirectory(napp_path & "\arborcad_demo")

        'sort out category symbols
        ReDim catsym(26)
        ' The 27 symbol names sit in blocks of four, one per shape, with every fourth slot (3, 7,
        ' ..., 23) left empty. For example, index 13 is "Square on White", the second entry of the
        ' square block that starts at 12.
        catsym(0) = "Circle"
        catsym(1) = "Double Circle"
        catsym(2) = "Filled Circle"
        catsym(3) = ""
        catsym(4) = "Triangle"
        catsym(5) = "Triangle on White"
        catsym(6) = "Filled Triangle"
        catsym(7) = ""
        catsym(8) = "Double Triangle"
        catsym(9) = "Double Triangle on White"
        catsym(10) = "Double Filled Triangle"
        catsym(11) = ""
        catsym(12) = "Square"
        catsym(13) = "Square on White"
        catsym(14) = "Filled Square"
        catsym(15) = ""
        catsym(16) = "Double Square"
        catsym(17) = "Double Square on White"
        catsym(18) = "Double Filled Square"
        catsym(19) = ""
        catsym(20) = "Rectangle"
        catsym(21) = "Rectangle on White"
        catsym(22) = "Filled Rectangle"
        catsym(23) = ""
        catsym(24) = "Double Rectangle"
        catsym(25) = "Double Rectangle on White"
        catsym(26) = "Double Filled Rectangle"

        Call reset_ddm_tits()
        Call reset_ddma_array()

        ' Clears the file log before load_the_file_log refills it near the end of startup.
        Call clr_file_log()

        demo_tot = 20

        vartake = 23960 + 14486

        ' The progress form is hidden first; its position is saved further down in hold_progress_x
        ' and hold_progress_y.
        prog_form.Visible = False

        ' Category settings here and below use five slots; the first three share one default and
        ' the last two (indexes 3 and 4) the other.
        cat_merge(0) = True
        cat_merge(1) = True
        cat_merge(2) = True
        cat_merge(3) = False
        cat_merge(4) = False
        cat_mergar = False
        cat_merger2 = False

        Call reset_escrn2(False)

        'fill autodirection list
        fsbd_combo.Items.Clear()
        ' Index 0 is a blank entry meaning no direction, followed by the four cardinal and four
        ' diagonal compass points.
        fsbd_combo.Items.Add("")
        fsbd_combo.Items.Add("N")
        fsbd_combo.Items.Add("E")
        fsbd_combo.Items.Add("S")
        fsbd_combo.Items.Add("W")
        fsbd_combo.Items.Add("NE")
        fsbd_combo.Items.Add("SE")
        fsbd_combo.Items.Add("NW")
        fsbd_combo.Items.Add("SW")

        'settings and preferences
        con_cat_sym(0) = 2
        ' All five categories start with symbol setting 2.
        con_cat_sym(1) = 2
        con_cat_sym(2) = 2
        con_cat_sym(3) = 2
        con_cat_sym(4) = 2
        zrataa = 20
        arate = 5
        edit_stata = 0
        ralvenex_pref = False
        acuca = 0
        acuha = 0
        pref_psett = 0
        main_cont = 0
        master_1 = 1
        master_2 = 1
        ' Nine default colours in slots 0 to 8.
        brum(0) = System.Drawing.Color.Black
        brum(1) = System.Drawing.Color.Blue
        brum(2) = System.Drawing.Color.Red
        brum(3) = System.Drawing.Color.LightSeaGreen
        brum(4) = System.Drawing.Color.DarkGray
        brum(5) = System.Drawing.Color.Gray
        brum(6) = System.Drawing.Color.LightPink
        brum(7) = System.Drawing.Color.DarkTurquoise
        brum(8) = System.Drawing.Color.DarkGoldenrod
        Call reset_plonk()

        Call sort_context_menu(1)

        ' Saves where the hidden progress form currently sits.
        hold_progress_x = prog_form.Left
        hold_progress_y = prog_form.Top

        su_combo.SelectedIndex = 0

        'plotting layers
        set_dc_lay = False
        ' Of the seven plotting layer switches, only the one for set_bl_lay starts on.
        set_bl_lay = True
        set_cic_lay = False
        set_ae_lay = False
        set_ax_lay = False
        set_aec_lay = False
        set_txt_lay = False

        'set preferences
        pref_renumber_value = 1
        ' Renumbering type 0 is later used as the selected index of renum_cbl, which is its "Whole
        ' List" entry.
        pref_renumber_type = 0
        pref_renumber_igdis = False
        pref_renumber_igmar = False

        ' Row 0 holds the full names of the nine tree types and row 1 their one-letter codes at
        ' the same index. Combo boxes below show them as "Tree (T)" and so on, so a type's index
        ' and its combo position match.
        typ_text_list(0, 0) = "Tree"
        typ_text_list(0, 1) = "Group"
        typ_text_list(0, 2) = "Stump"
        typ_text_list(0, 3) = "Missing"
        typ_text_list(0, 4) = "Reference"
        typ_text_list(0, 5) = "Shrub"
        typ_text_list(0, 6) = "Woodland"
        typ_text_list(0, 7) = "Small Tree"
        typ_text_list(0, 8) = "Hedgerow"

        typ_text_list(1, 0) = "T"
        typ_text_list(1, 1) = "G"
        typ_text_list(1, 2) = "S"
        typ_text_list(1, 3) = "M"
        typ_text_list(1, 4) = "R"
        typ_text_list(1, 5) = "B"
        typ_text_list(1, 6) = "W"
        typ_text_list(1, 7) = "K"
        typ_text_list(1, 8) = "H"

        Call clr_details_vars(False)

        'marking function
        flager_text(0, 0) = "Not found on plan"
        ' Row 0 holds each marking flag's description and row 1 its short code. The twelve pairs
        ' become the captions of fs1 to fs12.
        flager_text(1, 0) = "NF"

        flager_text(0, 1) = "Plotted by eye on plan"
        flager_text(1, 1) = "PE"

        flager_text(0, 2) = "Tree considered dangerous"
        flager_text(1, 2) = "D"

        flager_text(0, 3) = "Works urgent"
        flager_text(1, 3) = "U"

        flager_text(0, 4) = "Diameter estimated"
        flager_text(1, 4) = "DE"

        flager_text(0, 5) = "Canopy estimated"
        flager_text(1, 5) = "CE"

        flager_text(0, 6) = "In neighbouring property"
        flager_text(1, 6) = "NP"

        flager_text(0, 7) = "Requires further inspection"
        flager_text(1, 7) = "FI"

        flager_text(0, 8) = "Requires aerial inspection"
        flager_text(1, 8) = "AI"

        flager_text(0, 9) = "Potential bat roost"
        flager_text(1, 9) = "BR"

        flager_text(0, 10) = "Tree not tagged"
        flager_text(1, 10) = "NT"

        flager_text(0, 11) = "Tree name unknown"
        flager_text(1, 11) = "NK"

        ' Clears all three preference rows for each of the 12 marking flags.
        For cp = 0 To 11
            mark_flg_prefs(0, cp) = False
            mark_flg_prefs(1, cp) = False
            mark_flg_prefs(2, cp) = False
        Next

        ' Each caption is "description (code)"; for example, fs4 reads "Works urgent (U)".
        fs1.Text = flager_text(0, 0) & " (" & flager_text(1, 0) & ")"
        fs2.Text = flager_text(0, 1) & " (" & flager_text(1, 1) & ")"
        fs3.Text = flager_text(0, 2) & " (" & flager_text(1, 2) & ")"
        fs4.Text = flager_text(0, 3) & " (" & flager_text(1, 3) & ")"
        fs5.Text = flager_text(0, 4) & " (" & flager_text(1, 4) & ")"
        fs6.Text = flager_text(0, 5) & " (" & flager_text(1, 5) & ")"
        fs7.Text = flager_text(0, 6) & " (" & flager_text(1, 6) & ")"
        fs8.Text = flager_text(0, 7) & " (" & flager_text(1, 7) & ")"
        fs9.Text = flager_text(0, 8) & " (" & flager_text(1, 8) & ")"
        fs10.Text = flager_text(0, 9) & " (" & flager_text(1, 9) & ")"
        fs11.Text = flager_text(0, 10) & " (" & flager_text(1, 10) & ")"
        fs12.Text = flager_text(0, 11) & " (" & flager_text(1, 11) & ")"

        pref_user_fa1 = "User 1"
        pref_user_fa2 = "User 2"
        pref_user_fa3 = "User 3"

        Call set_user_flagz()

        keep_dis_fag = False
        clear_mark_flg = False
        logic_and_flag = False

        pcurr_file = ""
        curry_file = ""

        ' set_stuff is called after the flag captions and user flag names are in place.
        set_stuff()
        plan_stat = False

        'renumbering order combo box
        If renum_cbl.Items.Count <> 0 Then
            renum_cbl.Items.Clear()
        End If
        ' "Whole List" takes index 0, so combo index k for k of 1 to 9 is tree type k-1; for
        ' example, index 3 is "Stump (S)".
        renum_cbl.Items.Add("Whole List")
        For cp = 0 To 8
            renum_cbl.Items.Add(typ_text_list(0, cp) & " (" & typ_text_list(1, cp) & ")")
        Next

        'renumbering field options
        tdoo(0) = "<blank>"
        ' Field choices for renumbering; slot 0 is the blank option.
        tdoo(1) = "Tag"
        tdoo(2) = "Name"
        tdoo(3) = "Category"
        tdoo(4) = "Mean Diameter"
        tdoo(5) = "Height"
        tdoo(6) = "Age"
        tdoo(7) = "RPR (radius)"
        tdoo(8) = "RPA (area)"
        tdoo(9) = "Lwr Hgt"
        tdoo(10) = "TPO No"
        tdoo(11) = "Ult Hgt"
        tdoo(12) = "RPA (side)"
        tdoo(13) = "Latin abrev"
        tdoo(14) = "FSB Hgt+Dir"

        ' The integer preference is converted implicitly to the text "1".
        renumb_tb.Text = pref_renumber_value
        ' This must come after the combo is filled, because a SelectedIndex beyond the item count
        ' throws.
        renum_cbl.SelectedIndex = pref_renumber_type
        igdr_cb.Checked = pref_renumber_igdis
        igmr_cb.Checked = pref_renumber_igmar

        cat_uc_flag(0) = True
        cat_uc_flag(1) = True
        cat_uc_flag(2) = True
        cat_uc_flag(3) = False
        cat_uc_flag(4) = False

        cat_ss_flag(0) = True
        cat_ss_flag(1) = True
        cat_ss_flag(2) = True
        cat_ss_flag(3) = False
        cat_ss_flag(4) = False

        pbx = 400
        pby = 0

        set_abbrevs()

        ' Three pairs of box sizes, with rows 0 and 1 equal in each: 12, 15 and 15.
        rpa_boxes(0, 0) = 12
        rpa_boxes(1, 0) = 12

        rpa_boxes(0, 1) = 15
        rpa_boxes(1, 1) = 15

        rpa_boxes(0, 2) = 15
        rpa_boxes(1, 2) = 15

        user_load_path = ""
        user_save_path = ""
        user_psave_path = ""
        pref_menu = 0
        model_space = True

        show_cwin = True
        auto_calc_pdd = True
        load_usn = False
        match_mopp = False
        tag_zoom_flag = False

        xy_echk = 0

        ' Plotting defaults; load_prefs can replace any of these later in startup.
        plot_can_line = 0
        plot_can_entity = 0
        plot_can_method = 0
        plot_read_xy = 1
        plot_write_xy = 0
        plot_tpz2_typa = 0
        plot_tpz2_meth = 1
        plot_tpz2_point = 4

        plot_tpz222_point = 24

        plot_tpz2m_point = 12

        plot_can_points = 15
        plot_x_adja = 0
        plot_y_adj = 0

        dsp_ult_h = True

        warn_wwxy = False
        warn_rrxy = True

        plot_angle_flaga = False
        plot_adjust_flag = False
        overwrite_mod_flag = 0

        plot_adjust_sc_flag = False
        plot_adjust_sc_data = 0

        ' Sets default limits before the target fields and layer names that follow.
        Call set_def_ec_limis()
        Call set_def_an_lims()

        plot_rr_method = 2
        targ_face = 0
        inter_faca = 0
        target_mode = 0

        auto_insert_layer = False
        auto_insert_tstyle = True
        tag_is_a_numba = True
        auto_inc_next_tree = True
        plot_to_tstyle = True
        text_style_name = "ArborCAD_Trees"
        error_install_tmenu = 0
        error_find_support = False
        error_find_acad = False
        acada_readi = False
        abase_ready = False

        ' Category names for the five categories come from geta with a first argument of 0; the
        ' next block uses 1 for the second name set.
        cat_nameza(0) = geta(0, 0, 0)
        cat_nameza(1) = geta(0, 0, 1)
        cat_nameza(2) = geta(0, 0, 2)
        cat_nameza(3) = geta(0, 0, 3)
        cat_nameza(4) = geta(0, 0, 4)

        cat_tnamesa(0) = geta(1, 0, 0)
        cat_tnamesa(1) = geta(1, 0, 1)
        cat_tnamesa(2) = geta(1, 0, 2)
        cat_tnamesa(3) = geta(1, 0, 3)
        cat_tnamesa(4) = geta(1, 0, 4)

        ' Default layer names are set before their colours; set_def_layer_colours gets 0.
        Call set_def_layer_names()
        Call set_def_layer_colours(0)

        Call reset_marking()
        preview_flag = False

        move_column = -1
        Call set_all_ez()

        ' tot_fn sets the upper bound of both file_names and cfile_names, so adding a stored field
        ' means raising it and adding an entry to each array at the same index.
        tot_fn = 76 'don't forget to change this
        ' With upper bound 76 the array has slots 0 to 76; names are assigned to 0 to 75.
        ReDim file_names(tot_fn)
        file_names(0) = "tag"
        file_names(1) = "name"
        file_names(2) = "age"
        file_names(3) = "diameter"
        file_names(4) = "stems"
        file_names(5) = "height"
        file_names(6) = "height_2"
        file_names(7) = "category"
        file_names(8) = "north"
        file_names(9) = "south"
        file_names(10) = "east"
        file_names(11) = "west"
        file_names(12) = "north_east"
        file_names(13) = "north_west"
        file_names(14) = "south_east"
        file_names(15) = "south_west"
        file_names(16) = "tpz_r"
        file_names(17) = "tpz_a"
        file_names(18) = "tpz_s"
        file_names(19) = "tpo"
        file_names(20) = "exp"
        file_names(21) = "condition"
        file_names(22) = "x_position"
        file_names(23) = "y_position"
        file_names(24) = "z_position"
        file_names(25) = "comments"
        file_names(26) = "recommendations"
        file_names(27) = "b_name"
        file_names(28) = "ult_height"
        file_names(29) = "ult_north"
        file_names(30) = "ult_south"
        file_names(31) = "ult_east"
        file_names(32) = "ult_west"
        file_names(33) = "ult_north_east"
        file_names(34) = "ult_north_west"
        file_names(35) = "ult_south_east"
        file_names(36) = "ult_south_west"
        file_names(37) = "marked"
        file_names(38) = "type"
        file_names(39) = "grp_method"
        file_names(40) = "flag_def_0"
        file_names(41) = "flag_def_1"
        file_names(42) = "flag_def_2"
        file_names(43) = "flag_def_3"
        file_names(44) = "flag_def_4"
        file_names(45) = "flag_def_5"
        file_names(46) = "flag_def_6"
        file_names(47) = "flag_def_7"
        file_names(48) = "flag_def_8"
        file_names(49) = "flag_def_9"
        file_names(50) = "flag_def_10"
        file_names(51) = "flag_def_11"
        file_names(52) = "flag_user_0"
        file_names(53) = "flag_user_1"
        file_names(54) = "flag_user_2"
        file_names(55) = "rpr_overide"
        file_names(56) = "plot_status"
        file_names(57) = "dis_status"
        file_names(58) = "rpr_overide_value"
        file_names(59) = "multiple_xy_type"
        file_names(60) = "plot_as_tree"
        file_names(61) = "ult_hgt_dsp"
        file_names(62) = "ult_crown_dsp"
        file_names(63) = "ult_hgt_dsp_disable"
        file_names(64) = "ult_crown_dsp_disable"
        file_names(65) = "density"
        file_names(66) = "bat"
        file_names(67) = "sp1"
        file_names(68) = "sp2"
        file_names(69) = "sp3"
        file_names(70) = "sp4"
        file_names(71) = "sp5"
        file_names(72) = "dia_type"
        file_names(73) = "fsb_hgt"
        file_names(74) = "fsb_brg"
        file_names(75) = "mean_dia"

        ' Parallel to file_names: the entry at each index gives the code for the field named at
        ' that index.
        ReDim cfile_names(tot_fn)
        ' Indexes 0 to 36 map to themselves. Later fields take the codes 37 to 47 in order
        ' (rpr_overide_value 37, ult_hgt_dsp 38, ult_crown_dsp 39, sp1 to sp5 40 to 44, fsb_hgt
        ' 45, fsb_brg 46, mean_dia 47), so the non-negative codes run from 0 to 47 with no gaps.
        cfile_names(0) = 0
        cfile_names(1) = 1
        cfile_names(2) = 2
        cfile_names(3) = 3
        cfile_names(4) = 4
        cfile_names(5) = 5
        cfile_names(6) = 6
        cfile_names(7) = 7
        cfile_names(8) = 8
        cfile_names(9) = 9
        cfile_names(10) = 10
        cfile_names(11) = 11
        cfile_names(12) = 12
        cfile_names(13) = 13
        cfile_names(14) = 14
        cfile_names(15) = 15
        cfile_names(16) = 16
        cfile_names(17) = 17
        cfile_names(18) = 18
        cfile_names(19) = 19
        cfile_names(20) = 20
        cfile_names(21) = 21
        cfile_names(22) = 22
        cfile_names(23) = 23
        cfile_names(24) = 24
        cfile_names(25) = 25
        cfile_names(26) = 26
        cfile_names(27) = 27
        cfile_names(28) = 28
        cfile_names(29) = 29
        cfile_names(30) = 30
        cfile_names(31) = 31
        cfile_names(32) = 32
        cfile_names(33) = 33
        cfile_names(34) = 34
        cfile_names(35) = 35
        cfile_names(36) = 36
        'flag
        cfile_names(37) = -1
        'type
        cfile_names(38) = -2
        'grp_type
        cfile_names(39) = -3
        'flags
        cfile_names(40) = -5
        ' All 12 default flags and the 3 user flags share the code -5, so the code alone cannot
        ' tell them apart; only their position in file_names does.
        cfile_names(41) = -5
        cfile_names(42) = -5
        cfile_names(43) = -5
        cfile_names(44) = -5
        cfile_names(45) = -5
        cfile_names(46) = -5
        cfile_names(47) = -5
        cfile_names(48) = -5
        cfile_names(49) = -5
        cfile_names(50) = -5
        cfile_names(51) = -5

        'user flags
        cfile_names(52) = -5
        cfile_names(53) = -5
        cfile_names(54) = -5

        'rpr overide flag
        cfile_names(55) = -7
        'plot status
        cfile_names(56) = -8
        'display status
        cfile_names(57) = -9
        'rpr overide
        cfile_names(58) = 37
        'multiple x/y type
        cfile_names(59) = -10
        'plot as tree
        cfile_names(60) = -11
        'ult_hgt_dsp
        cfile_names(61) = 38
        'ult_crown_dsp
        cfile_names(62) = 39

        'ult_hgt_dsp_disable
        cfile_names(63) = -20
        'ult_crown_dsp_disable
        cfile_names(64) = -21

        'density
        cfile_names(65) = -22
        'bat
        cfile_names(66) = -23
        ' sp1 to sp5 continue the non-negative sequence at 40 to 44.
        cfile_names(67) = 40
        cfile_names(68) = 41
        cfile_names(69) = 42
        cfile_names(70) = 43
        cfile_names(71) = 44
        cfile_names(72) = -24
        cfile_names(73) = 45
        cfile_names(74) = 46
        cfile_names(75) = 47

        'set def rpr
        cat_rp_flag(0) = True
        ' The first three categories get the default flag on and rr setting 0; categories 3 and 4
        ' get it off and rr setting 1.
        cat_rp_flag(1) = True
        cat_rp_flag(2) = True
        cat_rp_flag(3) = False
        cat_rp_flag(4) = False
        cat_rr_flag(0) = 0
        cat_rr_flag(1) = 0
        cat_rr_flag(2) = 0
        cat_rr_flag(3) = 1
        cat_rr_flag(4) = 1

        ' The lists are cleared only when they hold items, then filled in the same type order, so
        ' each index matches typ_text_list.
        If typ_combo.Items.Count <> 0 Then
            typ_combo.Items.Clear()
        End If
        If rtrb.Items.Count <> 0 Then
            rtrb.Items.Clear()
        End If
        For cp = 0 To 8
            typ_combo.Items.Add(typ_text_list(0, cp) & " (" & typ_text_list(1, cp) & ")")
            rtrb.Items.Add(typ_text_list(0, cp) & " (" & typ_text_list(1, cp) & ")")
        Next
        ' Index 0 selects "Tree (T)".
        rtrb.SelectedIndex = 0

        ' Row 0 is the short column heading and row 1 the long description for the same column
        ' index.
        v_names(0, 0) = "Tag"
        v_names(1, 0) = "Tree Tag"
        v_names(0, 1) = "Type"
        v_names(1, 1) = "Type"
        v_names(0, 2) = "Flags"
        v_names(1, 2) = "Flags"
        v_names(0, 3) = "Name"
        v_names(1, 3) = "Common Name"
        v_names(0, 4) = "B/Name"
        v_names(1, 4) = "Botanical Name"
        v_names(0, 5) = "Age"
        v_names(1, 5) = "Age Group"
        v_names(0, 6) = "Dia (mm)"
        v_names(1, 6) = "Diameter"
        v_names(0, 7) = "Stems"
        v_names(1, 7) = "Stem Count"
        v_names(0, 8) = "Height (m)"
        v_names(1, 8) = "Tree Height"
        v_names(0, 9) = "L/Hgt (m)"
        v_names(1, 9) = "Lowest Canopy Height"
        v_names(0, 10) = "Ult Hgt (m)"
        v_names(1, 10) = "Ultimate Tree Height"
        v_names(0, 11) = "Cat"
        v_names(1, 11) = "Category"
        v_names(0, 12) = "North (m)"
        v_names(1, 12) = "North Canopy"
        v_names(0, 13) = "South (m)"
        v_names(1, 13) = "South Canopy"
        v_names(0, 14) = "East (m)"
        v_names(1, 14) = "East Canopy"
        v_names(0, 15) = "West (m)"
        v_names(1, 15) = "West Canopy"
        v_names(0, 16) = "U-North (m)"
        v_names(1, 16) = "Ultimate-North Canopy"
        v_names(0, 17) = "U-South (m)"
        v_names(1, 17) = "Ultimate-South Canopy"
        v_names(0, 18) = "U-East (m)"
        v_names(1, 18) = "Ultimate-East Canopy"
        v_names(0, 19) = "U-West (m)"
        v_names(1, 19) = "Ultimate-West Canopy"
        v_names(0, 20) = "TPO"
        v_names(1, 20) = "Tree Preservation Order"
        v_names(0, 21) = "Exp"
        v_names(1, 21) = "Life Expectancy"
        v_names(0, 22) = "Cond"
        v_names(1, 22) = "Condition"
        v_names(0, 23) = "X-Pos"
        v_names(1, 23) = "X Plan Position"
        v_names(0, 24) = "Y-Pos"
        v_names(1, 24) = "Y Plan Position"
        v_names(0, 25) = "Z-Pos"
        v_names(1, 25) = "Z Plan Position"
        v_names(0, 26) = "Comm"
        v_names(1, 26) = "Comments"
        v_names(0, 27) = "Recom"
        v_names(1, 27) = "Recommendations"
        v_names(0, 28) = "RPA-R (m)"
        v_names(1, 28) = "Root P/Area Radius"
        v_names(0, 29) = "RPA-A (m2)"
        v_names(1, 29) = "Root P/Area Area"
        v_names(0, 30) = "RPA-S (m)"
        v_names(1, 30) = "Root P/Area Square"
        v_names(0, 31) = "N/East (m)"
        v_names(1, 31) = "North-East Canopy"
        v_names(0, 32) = "N/West (m)"
        v_names(1, 32) = "North-West Canopy"
        v_names(0, 33) = "S/East (m)"
        v_names(1, 33) = "South-East Canopy"
        v_names(0, 34) = "S/West (m)"
        v_names(1, 34) = "South-West Canopy"
        v_names(0, 35) = "U-N/East (m)"
        v_names(1, 35) = "Ultimate-N/East Canopy"
        v_names(0, 36) = "U-N/West (m)"
        v_names(1, 36) = "Ultimate-N/West Canopy"
        v_names(0, 37) = "U-S/East (m)"
        v_names(1, 37) = "Ultimate-S/East Canopy"
        v_names(0, 38) = "U-S/West (m)"
        v_names(1, 38) = "Ultimate-S/West Canopy"
        v_names(0, 39) = "RPA O/R (m)"
        v_names(1, 39) = "RPA Radius Overide"
        v_names(0, 40) = "UH-Dsp (m)"
        v_names(1, 40) = "Ultimate Height Displacement"
        v_names(0, 41) = "UC-Dsp (m)"
        v_names(1, 41) = "Ultimate Canopy Displacement"
        v_names(0, 42) = "Density"
        v_names(1, 42) = "Tree Density"
        v_names(0, 43) = "Bat"
        v_names(1, 43) = "Bat Roost Potential"

        ' set_ddm_vnamez is called after headings 0 to 43 are set and before 49 to 52; this method
        ' assigns no entries between 44 and 48.
        Call set_ddm_vnamez()

        ' Entries 49 to 52 are set after set_ddm_vnamez, so they take effect whatever that call
        ' does with those indexes.
        v_names(0, 49) = "FSB (m)"
        v_names(1, 49) = "First Significant Branch"
        v_names(0, 50) = "FSB-Brg"
        v_names(1, 50) = "First Significant Branch Bearing"

        v_names(0, 51) = "Mean Dia"
        v_names(1, 51) = "Mean Diameter"

        v_names(0, 52) = "Latin Abbrev"
        v_names(1, 52) = "Latin Abbreviation"

        ' div_namez starts as the identity order 0 to 51, while column_total limits the preference
        ' copy below to 50 entries.
        For cp = 0 To 51
            div_namez(cp) = cp
        Next
        column_total = 50

        ' Maps each display column to a field code. For example, column 4, "B/Name", maps to 27,
        ' the index of "b_name" in file_names, and column 42, density, maps to -22, the same code
        ' cfile_names gives density.
        div_convert(0) = 0 ' tag
        div_convert(1) = -1 ' type
        div_convert(2) = -2 ' flags

        div_convert(3) = 1 ' name
        div_convert(4) = 27 ' b_name
        div_convert(5) = 2 ' age
        div_convert(6) = 3 ' diameter

        div_convert(7) = 4 ' stems

        div_convert(8) = 5 ' height
        div_convert(9) = 6 ' height 2
        div_convert(10) = 28 ' ult hgt

        div_convert(11) = 7 ' cat

        div_convert(12) = 8 ' north
        div_convert(13) = 9 ' south
        div_convert(14) = 10 ' east
        div_convert(15) = 11 ' west

        div_convert(16) = 29 ' u-north
        div_convert(17) = 30 ' u-south
        div_convert(18) = 31 ' u-east
        div_convert(19) = 32 ' u-west

        div_convert(20) = 19 ' tpo
        div_convert(21) = 20 ' life exp
        div_convert(22) = 21 ' cond
        div_convert(23) = 22 ' x
        div_convert(24) = 23 ' y
        div_convert(25) = 24 ' z
        div_convert(26) = 25 ' comm
        div_convert(27) = 26 ' recom

        div_convert(28) = 16 ' rpa_r
        div_convert(29) = 17 ' rpa_a
        div_convert(30) = 18 ' rpa_s

        div_convert(31) = 12 ' ne
        div_convert(32) = 13 ' nw
        div_convert(33) = 14 ' se
        div_convert(34) = 15 ' sw

        div_convert(35) = 33 ' une
        div_convert(36) = 34 ' unw
        div_convert(37) = 35 ' use
        div_convert(38) = 36 ' usw

        div_convert(39) = 37 ' rpr_o
        div_convert(40) = 38 ' ult hgt dsp
        div_convert(41) = 39 ' ult crown dsp
        ' Density and bat roost use negative codes -22 and -23, matching their entries in
        ' cfile_names.
        div_convert(42) = -22 ' density
        div_convert(43) = -23 ' bat roost

        div_convert(44) = 40
        div_convert(45) = 41
        div_convert(46) = 42
        div_convert(47) = 43
        div_convert(48) = 44
        div_convert(49) = 45
        div_convert(50) = 46
        div_convert(51) = 47

        ' Runs before ft_lb.SelectedIndex is set, so the list has items by then.
        Call load_ftlbaf()

        ft_lb.SelectedIndex = 1

        ' The copy loop runs after set_def_fc, so it takes whatever ds_columnz_pref_hold holds
        ' after that call.
        Call set_def_fc()

        For cp = 0 To column_total - 1
            ds_columnz_prefs(cp) = ds_columnz_pref_hold(cp)
        Next

        Call set_divi()

        Call clr_highlitez(True)

        ' An upper bound of 44 gives 45 slots in filter_text and filter_texti (0 to 44); f_cols
        ' gets 45 rows with two columns each.
        filter_text_fc = 44
        ReDim filter_text(filter_text_fc)
        ReDim filter_texti(filter_text_fc)

        ReDim f_cols(filter_text_fc, 1)

        'sm filter names
        filter_text(0) = "ignore"
        ' filter_text holds the keys used in filter strings, and filter_texti the display labels
        ' at the same index; for example, index 7 is key "CHEIGHT" and label "Lwr C/Hgt".
        filter_text(1) = "TAG"
        filter_text(2) = "NAME"
        filter_text(3) = "AGE"
        filter_text(4) = "DIAMETER"
        filter_text(5) = "STEMS"
        filter_text(6) = "HEIGHT"
        filter_text(7) = "CHEIGHT"
        filter_text(8) = "CATEGORY"
        filter_text(9) = "NORTH"
        filter_text(10) = "SOUTH"
        filter_text(11) = "EAST"
        filter_text(12) = "WEST"
        filter_text(13) = "NORTHEAST"
        filter_text(14) = "NORTHWEST"
        filter_text(15) = "SOUTHEAST"
        filter_text(16) = "SOUTHWEST"
        filter_text(17) = "TPZR"
        filter_text(18) = "TPZA"
        filter_text(19) = "TPZS"
        filter_text(20) = "TPO"
        filter_text(21) = "LE"
        filter_text(22) = "CONDITION"
        filter_text(23) = "X"
        filter_text(24) = "Y"
        filter_text(25) = "Z"
        filter_text(26) = "Comm"
        filter_text(27) = "Recom"
        filter_text(28) = "BName"
        filter_text(29) = "UHEIGHT"
        filter_text(30) = "UNORTH"
        filter_text(31) = "USOUTH"
        filter_text(32) = "UEAST"
        filter_text(33) = "UWEST"
        filter_text(34) = "UNORTHEAST"
        filter_text(35) = "UNORTHWEST"
        filter_text(36) = "USOUTHEAST"
        filter_text(37) = "USOUTHWEST"
        filter_text(38) = "RPRO"
        filter_text(39) = "FLAGS"
        filter_text(40) = "TYPE"
        filter_text(41) = "UHDSP"
        filter_text(42) = "UCDSP"
        filter_text(43) = "FSB"
        filter_text(44) = "FSBD"

        filter_texti(0) = "Ignored"
        filter_texti(1) = "Tag"
        filter_texti(2) = "Name"
        filter_texti(3) = "Age"
        filter_texti(4) = "Diameter"
        filter_texti(5) = "Stem Cnt"
        filter_texti(6) = "Height"
        filter_texti(7) = "Lwr C/Hgt"
        filter_texti(8) = "Category"
        filter_texti(9) = "North"
        filter_texti(10) = "South"
        filter_texti(11) = "East"
        filter_texti(12) = "West"
        filter_texti(13) = "N-East"
        filter_texti(14) = "N-West"
        filter_texti(15) = "S-East"
        filter_texti(16) = "S-West"
        filter_texti(17) = "RPA-Rad"
        filter_texti(18) = "TPZA"
        filter_texti(19) = "TPZS"
        filter_texti(20) = "TPO"
        filter_texti(21) = "Life Exp"
        filter_texti(22) = "Condition"
        filter_texti(23) = "X Position"
        filter_texti(24) = "Y Position"
        filter_texti(25) = "Z Position"
        filter_texti(26) = "Comments"
        filter_texti(27) = "Rec's"
        filter_texti(28) = "Latin Name"
        filter_texti(29) = "Ult Height"
        filter_texti(30) = "Ult North"
        filter_texti(31) = "Ult South"
        filter_texti(32) = "Ult East"
        filter_texti(33) = "Ult West"
        filter_texti(34) = "Ult N-East"
        filter_texti(35) = "Ult N-West"
        filter_texti(36) = "Ult S-East"
        filter_texti(37) = "Ult S-West"
        filter_texti(38) = "RPR O-ride"
        filter_texti(39) = "FLAGS"
        filter_texti(40) = "Type"
        filter_texti(41) = "Ult Hgt Dsp"
        filter_texti(42) = "Ult Can Dsp"
        filter_texti(43) = "FS Branch"
        filter_texti(44) = "FSB Dir"

        ' The blank filter has 21 bracketed fields, from "[NEW_FILTER]" to the final "[]",
        ' followed by thirteen "ignore" entries joined by underscores. That count of 21 is what
        ' the filter check after load_prefs requires.
        blank_filter = "[NEW_FILTER][N][,][][N][N][N][N][N][][][N][S][E][W][NE][NW][SE][SW][][]ignore_ignore_ignore_ignore_ignore_ignore_ignore_ignore_ignore_ignore_ignore_ignore_ignore"
        ' The filter count is reset here, so after load_prefs it reflects only stored filters.
        tot_mfilters = 0
        cur_mfilter = 0

        export_convert_count = 66
        ' ReDim takes the upper bound, so count-1 gives exactly 66 slots (0 to 65). Fourteen of
        ' them hold -1, and the rest hold values from 1 to 53.
        ReDim export_convert(export_convert_count - 1)
        export_convert(0) = 1
        export_convert(1) = 4
        export_convert(2) = 5
        export_convert(3) = 12
        export_convert(4) = 6
        export_convert(5) = -1
        export_convert(6) = 7
        export_convert(7) = 52
        export_convert(8) = 8
        export_convert(9) = -1
        export_convert(10) = 9
        export_convert(11) = 10
        export_convert(12) = 50
        export_convert(13) = 51
        export_convert(14) = 11
        export_convert(15) = -1
        export_convert(16) = 13
        export_convert(17) = 14
        export_convert(18) = 15
        export_convert(19) = 16
        export_convert(20) = -1
        export_convert(21) = 17
        export_convert(22) = 18
        export_convert(23) = 19
        export_convert(24) = 20
        export_convert(25) = -1
        export_convert(26) = 21
        export_convert(27) = 22
        export_convert(28) = 23
        export_convert(29) = -1
        export_convert(30) = 24
        export_convert(31) = 25
        export_convert(32) = 26
        export_convert(33) = -1
        export_convert(34) = 27
        export_convert(35) = 28
        export_convert(36) = -1
        export_convert(37) = 29
        export_convert(38) = 30
        export_convert(39) = 31
        export_convert(40) = 40
        export_convert(41) = -1
        export_convert(42) = 32
        export_convert(43) = 33
        export_convert(44) = 34
        export_convert(45) = 35
        export_convert(46) = -1
        export_convert(47) = 36
        export_convert(48) = 37
        export_convert(49) = 38
        export_convert(50) = 39
        export_convert(51) = -1
        export_convert(52) = 42
        export_convert(53) = 41
        export_convert(54) = -1
        export_convert(55) = 43
        export_convert(56) = 44
        export_convert(57) = -1
        export_convert(58) = 45
        export_convert(59) = 46
        export_convert(60) = 47
        export_convert(61) = 48
        export_convert(62) = 49
        export_convert(63) = -1
        export_convert(64) = 3
        export_convert(65) = 53

        Call load_exportx()

        ' Sized after load_exportx, since total_export is used as the column bound: 6 rows (0 to
        ' 5) by total_export+1 columns.
        ReDim save_fieldz(5, total_export)

        copy_buff_count = 0
        stopit = 1

        ' Only rows 0 to 4 and columns below total_export are zeroed. The writes that follow need
        ' total_export of at least 5 for row 0 to fit.
        For dp = 0 To 4
            For cp = 0 To total_export - 1
                save_fieldz(dp, cp) = 0
            Next
        Next

        ' Row 0 starts with five preset values and row 1 with two; the other rows stay zero.
        save_fieldz(0, 0) = 1
        save_fieldz(0, 1) = 4
        save_fieldz(0, 2) = 29
        save_fieldz(0, 3) = 30
        save_fieldz(0, 4) = 31

        save_fieldz(1, 0) = 1
        save_fieldz(1, 1) = 4

        pref_elb(0) = "List 1"
        pref_elb(1) = "List 2"
        pref_elb(2) = "List 3"
        pref_elb(3) = "List 4"
        pref_elb(4) = "List 5"

        ' avoid_elb is raised only for this first reload_elb call and lowered right after. The
        ' second reload_elb, after load_prefs, runs with it off.
        avoid_elb = True
        Call reload_elb()
        avoid_elb = False

        exp_lb.SelectedIndex = 0

        ' Checks items 12 and 13, so elb_cb must hold at least 14 items by this point.
        elb_cb.SetItemChecked(12, True)
        elb_cb.SetItemChecked(13, True)

        fsc.SelectedIndex = 2

        Call reload_dest()

        Call set_plot_defaults()

        plot_angler = 0
        ' Plot unit and the picked X and Y positions all start at 1000.
        plot_unit = 1000
        picked_x = 1000
        picked_y = 1000

        Call look_for_filetemp()

        Call reset_tfile()

        ' When the names file is missing, save_name_array(1) writes one first, so the load below
        ' always has a file to read.
        If Dir(napp_path & "arborcad_names.txt", FileAttribute.Normal) = "" Then
            Call save_name_array(1)
        End If

        ' The names are loaded, processed by abba_namez and saved back with argument 0, then
        ' handed to the main_prefs form.
        Call load_name_array()
        Call abba_namez()
        Call save_name_array(0)
        main_prefs.load_names(0)

        ' The demo file is written only when it is not already present in the demo subfolder
        ' created above.
        If Dir(napp_path & "\arborcad_demo\arborcad_zdemo.axt", FileAttribute.Normal) = "" Then
            Call send_a_tree(0, 50, 0, napp_path & "\arborcad_demo\arborcad_zdemo.axt", 1)
        End If

        ' Stored preferences load here, after every default above, so saved values replace the
        ' defaults. The controls already filled from defaults are refreshed by the reload calls
        ' that follow.
        Call load_prefs()

        'check filters for incompatible (pre 1.5.2) filter formats
        'if filter format does not quality delete them all and start again
        If tot_mfilters > 0 Then
            ' Filters are checked in order, and the first one without 21 bracketed fields drops
            ' every filter by setting the count and current index to 0. Exit For then stops the
            ' scan.
            For cp = 0 To tot_mfilters - 1
                ' For example, a filter string built like blank_filter gives 21 and passes, while
                ' any other count fails.
                If cnt_brackets(mfilters(cp)) <> 21 Then
                    MsgBox("An incorrect filter format exists within your filter settings. This is likely to be caused by the presence of an earlier ArborCAD version filter format." & nl & nl & "ArborCAD must now delete your filters to prevent a program exception from occurring.", MsgBoxStyle.Critical, "Scanning Filter Settings")
                    tot_mfilters = 0
                    cur_mfilter = 0
                    Exit For
                End If
            Next
        End If

        Call set_ana_cb()

        ' reload_elb and reload_dest run again because load_prefs may have changed the data they
        ' show; the earlier calls worked from defaults.
        Call reload_elb()
        Call reload_dest()

        Call check_cur_filter()

        Call chk_folders()
        Call load_gear()
        Call update_menu()

        no_dsp = False
        Call load_the_file_log()

        Call dsp_scrn()

        ' Dir returns an empty string when the recovery file is absent.
        Dim tst As String = Dir(napp_path & "arborcad_recover.txt", FileAttribute.Normal)
        r_fmenu.Enabled = False
        ' The recovery menu item is enabled whenever the file exists, even if the user declines
        ' now, so it can be loaded later.
        If tst <> "" Then
            r_fmenu.Enabled = True

            Dim repx As MsgBoxResult = MsgBox("A recovery file has been located, this may have occurred due to a program or system crash or failure to close down correctly." & nl & nl & "Do you wish to load this file now? (you can load it later from the file drop down menu)", MsgBoxStyle.YesNo, "Recovery")
            ' A loaded recovery is marked as changed before the screen check runs.
            If repx = MsgBoxResult.Yes Then
                Call get_recoverya()
                changes = True
                Call dsp_scrn_check(False)
            End If

        End If
        'run from command line
        On Error Resume Next

        ' On Error Resume Next stays in effect to the end of the method, so an error from here on,
        ' including when the arguments array has no element 1, does not stop startup.
        commands = System.Environment.GetCommandLineArgs()

        ' Only the first argument is used, passed to loagup as the file to open.
        If commands(1) <> "" Then
            Call loagup(0, commands(1))
        End If

        ' dsp_dd runs after any command-line file and before the upgrade reset.
        Call dsp_dd(0, True)

        'now, if tp_upgrade = true, then reset all the targets so that they will be blank
        'when entering target mode

        If tp_upgrade Then
            ' After a first run or migration, the stored count and the target settings are cleared
            ' to zero, so target mode starts blank.
            acad_total = 0
            targ_face = 0
            inter_faca = 0
            target_mode = 0
        End If


    End Sub


End Class
