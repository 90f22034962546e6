' Declares shared state for res_mod: mutable fields for preferences, plot settings, layer names
' and numbers, drawing surfaces, counters and coordinates, plus compile-time constants for symbol
' sizes, text sizes, graphic switches, line widths, colour numbers and identifier strings. Nothing
' here is a method; every member is either a Const or a field. Because a VB Module's members are
' shared, each field has one copy for the whole program and holds its type's default (0, False or
' Nothing) until some code assigns it. Friend members are reachable from anywhere in the assembly,
' while Private ones are reachable only from code inside res_mod, including its other partial
' declarations. Many groups run in parallel by name, such as con_sym_* constants beside pref_sym_*
' and dnp_sym_* fields of the same types, but nothing here copies values between them.
Partial Module res_mod
#Region "Constants"
    ''' <summary>
    ''' Despite the region title, these Private members are ordinary variables, not constants; only
    ''' code inside res_mod can read or change them.
    ''' </summary>
    Private xhpref_ddm_count As Short

    Private xpref_ddm_count As Short
    ''' <summary>
    ''' Compile-time constant, so each use is replaced by 14 when the assembly is built; being
    ''' Friend, changing it needs only a rebuild of this assembly.
    ''' </summary>
    Friend Const tdoo_count As Short = 14
    Private relative As Byte
    ''' <summary>
    ''' Starts as Nothing. StreamWriter buffers text, so output reaches its stream only after Flush,
    ''' Close or Dispose, and a writer stored here stays open until code in res_mod closes it.
    ''' </summary>
    Private sw_scr As System.IO.StreamWriter

    Private ws_offset As Single


    Friend print_meth As Byte
    Friend one_plot As Boolean

    Friend acuca As Byte
    Friend acuha As Byte
    Friend plot_error_stage As String
    Friend zrataa As Short
    Friend arate As Single
    Friend automation_write_plot_all_flag As Boolean
    ''' <summary>
    ''' In a VB declaration list, As Short applies to both names, so each is a Short.
    ''' </summary>
    Friend hold_progress_x, hold_progress_y As Short
    Friend animatingv As Byte
    Friend cat_mergar As Boolean
    Friend cat_mergar_count As Short
    Friend cat_merger2 As Boolean
    Friend update_stat As String
    Friend vartake As Integer
    ''' <summary>
    ''' The count is an Integer while its companion type code is a Byte, so the type code holds only
    ''' 0 to 255.
    ''' </summary>
    Friend last_error_counta As Integer
    Friend last_error_typea As Byte


    Friend last_dupxy_error_count As Integer
    Friend Const dia_calc_limit As Integer = 25000 ' Max number of diameters allowed to be calculated.
    Friend load_usn As Boolean
    Friend auto_calc_pdd As Boolean
    Friend tag_zoom_strg As String
    Friend demo_tot As Short

    Private wob_x As Double
    Private wob_y As Double

    Private relative_t111 As Boolean

    ''' <summary>
    ''' The x partner of relative_t1y is spelled relativa_t1x, so a search for the pair needs both
    ''' spellings.
    ''' </summary>
    Private relativa_t1x As Double
    Private relative_t1y As Double

    Private last_tree_x As Double
    Private last_tree_y As Double

    Friend wing_tree As String

    Friend dxf_array_count As Integer  'used for dxf export
    Friend chk_tot_plottable As Integer 'total number of trees that can be plotted
    ''' <summary>
    ''' Two separate Integer fields declared on one line.
    ''' </summary>
    Friend meter_possa As Integer, unres_poss As Integer
    Friend edit_stata As Byte
    Friend ignore_chk_edit_error As Boolean

    Friend pref_user_fa1 As String
    Friend pref_user_fa2 As String
    Friend pref_user_fa3 As String
    Friend ralvenex_pref As Boolean   'takes out chk buttons
    Friend pref_psett As Byte
    Friend main_cont As Byte
    Friend autolayinstall_user As Boolean
    Friend autolayinstall As Boolean

    Friend pref_sym_tri_outersize As Short
    Friend pref_sym_rect_outersize As Short
    Friend pref_sym_squ_outersize As Short
    Friend pref_sym_dub_outersize As Short

    Friend pref_sym_linesize As Short
    Friend pref_sym_line_switch As Boolean

    ''' <summary>
    ''' ret_lay, ret_layc and ret_layct follow the same String, Short, Short pattern as the lay_,
    ''' layc_ and layct_ groups.
    ''' </summary>
    Private ret_lay As String
    Private ret_layc As Short
    Private ret_layct As Short

    Friend set_bl_lay As Boolean
    Friend set_cic_lay As Boolean
    Friend set_ae_lay As Boolean
    Friend set_ax_lay As Boolean
    Friend set_aec_lay As Boolean
    Friend set_txt_lay As Boolean

    Friend set_dc_lay As Boolean
    ''' <summary>
    ''' Eighteen String fields, one per drawing element. The layc_ region and the layct_ region each
    ''' hold a Short whose name matches every one of them.
    ''' </summary>
    Private lay_canopy_line As String
    Private lay_ucanopy_line As String
    Private lay_axiss_line As String
    Private lay_fsb_line As String
    Private lay_boundary_line As String

    Private lay_canopy_hatch As String

    Private lay_remove_symbol As String
    Private lay_retain_symbol As String
    Private lay_dia_circle As String
    Private lay_cat_circle As String
    Private lay_cat_donut As String
    ''' <summary>
    ''' The rpa circle entry carries an extra x in each group: layx_rpa_circle, laycx_rpa_circle and
    ''' layctx_rpa_circle.
    ''' </summary>
    Private layx_rpa_circle As String
    Private lay_rpab2_circle As String
    Private lay_rpa20_circle As String
    Private lay_rpa22_line As String

    Private lay_shadow_line As String
    Private lay_ushadow_line As String
    Private lay_line1_text As String

#End Region
#Region "Constants 2"
    ''' <summary>
    ''' All four constants hold the same string, so a comparison against any one of them also
    ''' matches the other three.
    ''' </summary>
    Friend Const con_ac_layer As String = "Tsurvey_Category_"
    Friend Const con_bc_layer As String = "Tsurvey_Category_"
    Friend Const con_cc_layer As String = "Tsurvey_Category_"
    Friend Const con_dc_layer As String = "Tsurvey_Category_"



    'The following are used by the boundary and text tag system.
    Friend Const con_key_layer_col As Byte = 7
    Friend Const con_dia_layer_col As Byte = 7
    Friend Const con_tcp_rpa_1h_layer_col As Byte = 7
    Friend Const con_group_txt_layer_col As Byte = 7
    Friend Const con_group_layer_col As Byte = 7
    Friend Const con_grouph_layer_col As Byte = 7
    Friend Const con_Stump_layer_col As Byte = 7
    Friend Const con_Missing_layer_col As Byte = 7
    Friend Const con_Reference_layer_col As Byte = 7
    Friend Const con_Shrub_layer_col As Byte = 7
    Friend Const con_Woodland_layer_col As Byte = 7
    Friend Const con_Small_Tree_layer_col As Byte = 7
    Friend Const con_Hedgerow_layer_col As Byte = 7

    ''' <summary>
    ''' Colour numbers are Byte constants, so every value must lie in 0 to 255; 101 and 82 below
    ''' still fit.
    ''' </summary>
    Friend Const con_co_layer_col As Byte = 7
    ''' <summary>
    ''' The _bs and _az sets give numbers for categories a to e and agree only for a (3) and e (7).
    ''' For example, b is 5 in _bs but 3 in _az, c is 8 versus 5, and d is 1 versus 5.
    ''' </summary>
    Friend Const con_ac_layer_col_bs As Byte = 3
    Friend Const con_bc_layer_col_bs As Byte = 5
    Friend Const con_cc_layer_col_bs As Byte = 8
    Friend Const con_dc_layer_col_bs As Byte = 1
    Friend Const con_ec_layer_col_bs As Byte = 7

    Friend Const con_ac_layer_col_az As Byte = 3
    Friend Const con_bc_layer_col_az As Byte = 3
    Friend Const con_cc_layer_col_az As Byte = 5
    Friend Const con_dc_layer_col_az As Byte = 5
    Friend Const con_ec_layer_col_az As Byte = 7

    Friend Const con_ch_layer_col As Byte = 101
    Friend Const con_cu_layer_col As Byte = 7
    Friend Const con_ss_layer_col As Byte = 7
    Friend Const con_uss_layer_col As Byte = 1
    Friend Const con_ssha_layer_col As Byte = 7
    Friend Const con_uc_tcp_layer_col As Byte = 7
    Friend Const con_ussh_layer_col As Byte = 1
    Friend Const con_cuh_layer_col As Byte = 7
    Friend Const con_ca_layer_col As Byte = 82

    Friend Const con_fsb_layer_col As Byte = 12
    Friend Const con_nsewa_layer_col As Byte = 8
    Friend Const con_t_layer_col As Byte = 7
    Friend Const con_pdx_layer_col As Byte = 8
    Friend Const con_pdb2_layer_col As Byte = 5
    Friend Const con_pd20_layer_col As Byte = 1
    Friend Const con_pd22_layer_col As Byte = 7
    Friend Const con_pdm_layer_col As Byte = 7
    Friend Const con_s1_layer_col As Byte = 7
    Friend Const con_s2_layer_col As Byte = 7
    Friend Const con_sp1_layer_col As Byte = 7
    Friend Const con_sp2_layer_col As Byte = 7
#End Region
#Region "Layer name/Colour"


#End Region
#Region "Layer name/colour - for original"
    ''' <summary>
    ''' These Shorts follow the lay_ string order, while the layct_ region below swaps rpa20 and
    ''' rpab2, so do not pair the two regions by position.
    ''' </summary>
    Private layc_canopy_line As Short
    Private layc_ucanopy_line As Short
    Private layc_axiss_line As Short
    Private layc_fsb_line As Short
    ''' <summary>
    ''' Spelled boundry here, unlike lay_boundary_line and layct_boundary_line, so a rename must
    ''' catch both forms.
    ''' </summary>
    Private layc_boundry_line As Short
    Private layc_canopy_hatch As Short
    Private layc_remove_symbol As Short
    Private layc_retain_symbol As Short
    Private layc_dia_circle As Short
    Private layc_cat_circle As Short
    Private layc_cat_donut As Short
    Private laycx_rpa_circle As Short
    Private layc_rpab2_circle As Short
    Private layc_rpa20_circle As Short
    Private layc_rpa22_line As Short
    Private layc_shadow_line As Short
    Private layc_ushadow_line As Short
    Private layc_line1_text As Short
#End Region
#Region "Layer name(temp)"
    Private layct_canopy_line As Short
    Private layct_ucanopy_line As Short
    Private layct_axiss_line As Short
    Private layct_fsb_line As Short
    Private layct_boundary_line As Short
    Private layct_canopy_hatch As Short
    Private layct_remove_symbol As Short
    Private layct_retain_symbol As Short
    Private layct_dia_circle As Short
    Private layct_cat_circle As Short
    Private layct_cat_donut As Short
    Private layctx_rpa_circle As Short
    Private layct_rpa20_circle As Short
    Private layct_rpab2_circle As Short
    Private layct_rpa22_line As Short
    Private layct_shadow_line As Short
    Private layct_ushadow_line As Short
    Private layct_line1_text As Short
#End Region

    Friend doing_mxy_boundrY As Short
    ''' <summary>
    ''' The single As Double covers both names.
    ''' </summary>
    Friend last_mx_boundary, last_my_boundary As Double
    Private multiple_xy_mode As String
    Friend mult_xyplot_motion As Boolean
    Friend mult_xyplot_type As Byte

    Friend aplot_method As Byte
    Friend plot_man_auto As Byte
    Friend load_map_stat As Boolean
    ''' <summary>
    ''' All four map bounds are Integer, because the As clause applies to the whole list.
    ''' </summary>
    Friend load_map_x1, load_map_x2, load_map_y1, load_map_y2 As Integer

    Friend view_x As Single
    Friend view_y As Single

    Friend cas1_short As Short

    Friend cas1_single As Single
    Friend cas2_single As Single

    Friend cas3_single As Single
    Friend cas4_single As Single

    ''' <summary>
    ''' px1, px2, py1 and py2 are Doubles declared in pairs; pz1 has no second partner.
    ''' </summary>
    Friend px1, px2 As Double
    Friend py1, py2 As Double
    Friend pz1 As Double

    ''' <summary>
    ''' The leading space in line_header is part of the constant's value.
    ''' </summary>
    Friend Const line_header As String = " ############################################"
    Friend Const line_fields As String = "~~~~~~~~~~~~~~~~~~~~~~~~~~~~~~~~~~~~~~~~~~~~~~~"


#Region "controls"

    ''' <summary>
    ''' Both flags are Boolean through the shared As clause.
    ''' </summary>
    Friend keep_dis_fag, clear_mark_flg As Boolean
    Friend logic_and_flag As Boolean
    Friend Const status_width As Byte = 84


    Friend master_1, master_2 As Short

    Friend curry_file As String
    Friend pcurr_file As String
    Friend ddm_path As String
    Friend ocommy_control As Boolean
    Friend picked_mm_per_pix As Single
    Friend preview_flag As Boolean
    Friend picked_bit As Boolean
    Friend soperation As Byte
    Friend bit_zoom As Single
    Friend window_x, window_y As Integer
    Friend gfx_zoom As Single
    Friend syncho As Byte
    Friend synch_pixel As Single
    Friend synch_meter As Single
    Friend prog_pixel As Single
    Friend prog_meter As Single
    Friend plan_w As Integer
    Friend plan_h As Integer
    Friend scaled As Boolean
    Friend plan_stat As Boolean
    Friend proj_date As String
    Friend proj_site As String
    Friend proj_job As String
    Friend proj_surv As String
    Friend proj_notez As String
    Friend lt_all_built As Boolean
    ''' <summary>
    ''' Graphics and Bitmap wrap GDI+ handles and implement IDisposable. Assigning a new object to
    ''' one of these shared fields without disposing the old one leaves the old handle's release to
    ''' the garbage collector's finalizer.
    ''' </summary>
    Friend dpb_gra As System.Drawing.Graphics
    Friend dpb_bit As System.Drawing.Bitmap
    Friend z_bit As System.Drawing.Bitmap
    Friend x_bit As System.Drawing.Bitmap
    Friend m_gra As System.Drawing.Graphics
    Friend s_gra As System.Drawing.Graphics
#End Region
#Region "Plot Text Attributes"

#End Region
#Region "Pre-plot variables and similar"
    Friend total_export As Short
    Friend export_convert_count As Short
    'PREPLOT VARIABLES
#End Region

#Region "xrefs and libraries and layer names"
    ''' <summary>
    ''' Const strings are substituted at each use. The identifiers in this region all differ from
    ''' one another, so a check against one never accepts another.
    ''' </summary>
    Friend Const version As String = "3.05"
    Friend Const spref_id As String = "arborcad_spfx_997_1"
    Friend Const ppref_id As String = "arborcad_pfx_647_1"
    Friend Const file_idd As String = "arborcad_pfx_22334_2"
    Friend Const tag_file_id As String = "arborcad_tpfx_7233_1"
    Friend Const filter_id As String = "arborcad_fgx_548_1"
    Friend Const aff_id As String = "arborcad_qkf_418_1"
#End Region
    Friend nneen As String
    Friend naeen As String
    Friend nceen As String
    Friend nueen As String
    Friend un_stage As Byte

#Region "Constants"

#Region "Symbols"
    ''' <summary>
    ''' Sizes are Short, so any replacement must stay within -32768 to 32767; the largest here is
    ''' 1600. Matching Short fields exist as pref_sym_* and dnp_sym_*, and the Boolean line switch
    ''' has the same pairing.
    ''' </summary>
    Friend Const con_sym_tri_outersize As Short = 1600
    Friend Const con_sym_rect_outersize As Short = 1500
    Friend Const con_sym_squ_outersize As Short = 1500
    Friend Const con_sym_dub_outersize As Short = 400
    Friend Const con_sym_linesize As Short = 50
    Friend Const con_sym_line_switch As Boolean = True
#End Region

#Region "text/points"
    ''' <summary>
    ''' Three Byte zeros followed by Short sizes. The cfla and su stems reappear as Byte fields
    ''' pref_text_cfla, pref_text_su, dnp_text_cfla and dnp_text_su.
    ''' </summary>
    Friend Const con_fidz As Byte = 0
    Friend Const con_cfla As Byte = 0
    Friend Const con_su As Byte = 0
    Friend Const con_tsiza As Short = 500
    Friend Const con_rsize As Short = 2000
    Friend Const con_csiz As Short = 900
    Friend Const con_bwsize As Short = 400

    Friend Const con_osize As Short = 400
#End Region

#Region "Graphics"
    ''' <summary>
    ''' Most switches have pref_ and dnp_ fields with the same stem, e.g. con_canopy, pref_canopy
    ''' and dnp_canopy. Some spellings drift, such as con_diama beside pref_diam and dnp_diam, and
    ''' con_rrr beside pref_rrr and dnp_rr.
    ''' </summary>
    Friend Const con_diama As Boolean = False
    Friend Const con_bl As Boolean = True
    Friend Const con_fdiam As Boolean = False
    Friend Const con_type As Boolean = True
    Friend Const con_rrr As Boolean = False
    Friend Const con_cati As Boolean = True
    Friend Const con_ring As Boolean = True
    Friend Const con_canopy As Boolean = True
    Friend Const con_hatch As Boolean = False
    Friend Const con_canopyu As Boolean = False

    Friend Const con_pd1a As Boolean = True
    Friend Const con_pref_pd20 As Boolean = False
    Friend Const con_pref_pdws As Boolean = False
    Friend Const con_pref_text As Boolean = True
    Friend Const con_tpz_ws_type As Byte = 0
    Friend Const con_pd2 As Boolean = False
    Friend Const con_nsew As Boolean = True
    Friend Const con_fsb As Boolean = True
    Friend Const con_shade As Boolean = True
    Friend Const con_ushade As Boolean = False
    'lin widths
    Friend Const con_dflw_val As Short = 100
    ''' <summary>
    ''' Every _val width is 100 and shares its stem with a Boolean below. Of those Booleans, only
    ''' con_dflw is True.
    ''' </summary>
    Friend Const con_dclw_val As Short = 100
    Friend Const con_udclw_val As Short = 100
    Friend Const con_dslw_val As Short = 100
    Friend Const con_udslw_val As Short = 100
    Friend Const con_dflw As Boolean = True
    Friend Const con_dclw As Boolean = False
    Friend Const con_udclw As Boolean = False
    Friend Const con_dslw As Boolean = False
    Friend Const con_udslw As Boolean = False
#End Region

#End Region
#Region "Logic stuff"

    Friend max_hold_dim As Short
    Friend kookie As Boolean


    'Added for plot text
    Friend pref_text As Boolean
    Friend pref_pd20 As Boolean
    Friend pref_pdws As Boolean
    ''' <summary>
    ''' rpa_ws_val and rpa_ws_type match dnp_tpz_ws_val and dnp_tpz_ws_type in type (Single and
    ''' Byte), and con_tpz_ws_type is a Byte constant 0 of the same type.
    ''' </summary>
    Friend rpa_ws_val As Single
    Friend rpa_ws_type As Byte

    Friend mele_txt As String

    Friend blank_filter As String
    Friend copy_buff_count As Integer
    Friend show_cwin As Boolean

#End Region

    Friend inter_faca As Byte
    Friend targ_face As Byte

    Friend plot_tpz222_point As Byte
    Friend plot_tpz2m_point As Byte
    Friend plot_tpz2_point As Byte
    Friend plot_tpz2_meth As Byte
    Friend plot_tpz2_typa As Byte
    Friend plot_can_method As Byte
    Friend plot_can_entity As Byte
    Friend plot_can_line As Byte

    ''' <summary>
    ''' Double, like dnp_angie, so angle values can move between them without rounding.
    ''' </summary>
    Friend plot_angler As Double
    Friend plot_write_xy As Byte
    Friend warn_rrxy As Boolean
    Friend warn_wwxy As Boolean
    Friend dsp_ult_h As Boolean
    Friend dsp_ult_cy As Boolean
    Friend overwrite_mod_flag As Byte
    Friend plot_angle_flaga As Boolean
    Friend plot_adjust_flag As Boolean
    Friend plot_adjust_sc_flag As Boolean
    Friend plot_adjust_sc_data As Byte
    Friend plot_can_points As Byte
    ''' <summary>
    ''' The four adjustment offsets are Doubles, while x2, y2, pbx and pby further down are Singles.
    ''' </summary>
    Friend plot_x_adja As Double
    Friend plot_y_adj As Double
    Friend plot_ux_adj As Double
    Friend plot_uy_adj As Double
    Friend tag_is_a_numba As Boolean
    Friend age_vig_dia_disabled2 As Boolean

    Friend tot_scrn_lines As Short
    Friend error_install_tmenu As Byte
    Friend error_find_support As Boolean
    Friend error_find_acad As Boolean
    Friend error_install_iconz As Boolean
    Friend error_install_sfolder As Boolean
    Friend error_find_object As Boolean
    Friend pref_menu As Byte
    Friend acad_current As Byte
    Friend acad_total As Byte
    Friend tot_fn As Short

    Friend move_column As Short
    Friend move_orgx As Short
    Friend move_org_lx As Short
    Friend user_psave_path As String
    ''' <summary>
    ''' These coordinates are Single, while y1_d below is Double. Assigning a Double to a Single
    ''' keeps only about seven significant digits.
    ''' </summary>
    Friend x2 As Single
    Friend y2 As Single

    Friend y1_d As Double
    Friend pbx As Single


    Friend pby As Single
    Friend erro As Byte

    Friend auto_insert_layer As Boolean
    Friend auto_insert_tstyle As Boolean
    Friend stopit As Byte

    Friend plot_return As Boolean
    ''' <summary>
    ''' Tree counts are Short, capping them at 32767, while true_plot_total and plot_counta are
    ''' Integer.
    ''' </summary>
    Friend total_trees As Short
    Friend current_tree As Short
    Friend view_start As Short
    Friend plot_unit As Short
    Friend plot_counta As Integer
    Friend auto_inc_next_tree As Boolean
    Friend plot_typ As String
    Friend plot_abbaz As String
    Friend plot_fsb As String
    Friend plot_catagori As Byte
    Friend plot_pd1 As Single


#Region "Preferences"

    Friend pref_renumber_value As Integer
    Friend pref_renumber_type As Byte
    Friend pref_renumber_igdis As Boolean
    Friend pref_renumber_igmar As Boolean
    Friend pref_text_su As Byte
    Friend pref_text_cfla As Byte
    Friend pref_text_headingz As Byte
    Friend pref_rsize As Short
    Friend pref_diam As Boolean
    Friend pref_bl As Boolean
    Friend pref_fdiam As Boolean
    Friend pref_cati As Boolean
    Friend pref_rrr As Boolean
    Friend pref_ring As Boolean
    Friend pref_canopy As Boolean
    Friend pref_canopyu As Boolean
    Friend pref_hatch As Boolean
    Friend pref_pd1a As Boolean
    Friend pref_pd2 As Boolean
    Friend pref_nsew As Boolean
    Friend pref_fsb As Boolean
    Friend pref_shad As Boolean
    Friend pref_ushade As Boolean
    Friend pref_dflw As Boolean
    Friend pref_f_width As Short
    Friend pref_c_widtt As Short
    Friend pref_uc_width As Short
    Friend pref_s_width As Short
    Friend pref_us_width As Short

    Friend pref_dslw As Boolean
    Friend pref_udslw As Boolean
    Friend pref_udclw As Boolean
    Friend pref_dclw As Boolean


    ''' <summary>
    ''' The dnp_ fields form one more parallel set beside the pref_ and con_ members, using matching
    ''' types for each stem; for example, the *_size widths are Short like pref_f_width.
    ''' </summary>
    Friend dnp_text_cfla As Byte
    Friend dnp_text_su As Byte


    Friend dnp_sym_tri_outersize As Short
    Friend dnp_sym_rect_outersize As Short
    Friend dnp_sym_squ_outersize As Short
    Friend dnp_sym_dub_outersize As Short
    Friend dnp_sym_linesize As Short
    Friend dnp_sym_line_switch As Boolean

    Friend dnp_fdiam As Boolean
    Friend dnp_rsize As Short
    Friend dnp_diam As Boolean
    Friend dnp_bl As Boolean

    Friend dnp_cati As Boolean
    Friend dnp_rr As Boolean
    Friend dnp_ring As Boolean

    Friend dnp_canopy As Boolean
    Friend dnp_canopyu As Boolean
    Friend dnp_hatch As Boolean

    Friend dnp_pref_text As Boolean
    Friend dnp_pref_pd20 As Boolean
    Friend dnp_pref_pdws As Boolean
    Friend dnp_tpz_ws_val As Single
    Friend dnp_tpz_ws_type As Byte
    Friend dnp_pd1a As Boolean
    Friend dnp_pd2 As Boolean
    Friend dnp_nseww As Boolean
    Friend dnp_fsb As Boolean
    Friend dnp_shad As Boolean
    Friend dnp_ushade As Boolean
    Friend dnp_points As Boolean
    Friend dnp_grid As Boolean
    Friend dnp_angie As Double
    Friend dnp_angie_flg As Boolean
    Friend dnp_side As Byte
    Friend dnp_rpa_type As Byte
    Friend dnp_rpa_meth As Byte
    Friend dnp_side2 As Byte
    Friend dnp_side3 As Byte
    Friend dnp_dflw As Boolean
    Friend dnp_dclw As Boolean
    Friend dnp_dslw As Boolean
    Friend dnp_udslw As Boolean
    Friend dnp_udclw As Boolean
    Friend dnp_dflw_size As Short
    Friend dnp_dclw_size As Short
    Friend dnp_dslw_size As Short
    Friend dnp_udslw_size As Short
    Friend dnp_udclw_size As Short

    Friend abase_ready As Boolean
    ''' <summary>
    ''' Held as Object, so every member reached through it is bound at run time, and a missing
    ''' member raises a run-time exception rather than a compile error.
    ''' </summary>
    Friend abaseapp As Object
#End Region
    Friend true_plot_total As Integer

    Friend acada_readi As Boolean
    ''' <summary>
    ''' Same late binding as abaseapp; acada_readi is a separate Boolean and is not tied to this
    ''' field by anything in these declarations.
    ''' </summary>
    Friend acadapp As Object

    Friend picked_z As Double

    Friend model_space As Boolean

    Friend unload_total_dia As Short
    ''' <summary>
    ''' The As Short at the end of the list covers unload_total_y and unload_total_z, so all three
    ''' are Short.
    ''' </summary>
    Friend unload_total_x As Short, unload_total_y, unload_total_z As Short
    Friend reload_total_x As Short, reload_total_z As Short, reload_total_y As Short
    Friend total_x As Short, total_y As Short, total_z As Short
#Region "Edit preferences and similar"
    ''' <summary>
    ''' These Private edit values are Single, while cnew_ and cold_ below are Double. Moving a value
    ''' from a Double into one of them rounds it to Single precision.
    ''' </summary>
    Private toffset As Single
    Private x_spot As Single, y_spot As Single
    Private tsize As Single
    Private ratio As Single
    Private dec_x As Single, dec_y As Single
    Private new_x As Single, new_y As Single
    Private old_x As Single, old_y As Single
    Private first_x As Single, first_y As Single

    Private cnew_x As Double, cnew_y As Double
    Private cold_x As Double, cold_y As Double

#End Region

    ''' <summary>
    ''' These loop and scratch values are shared module-wide. If a loop calls another routine that
    ''' also uses loop1_short or loop2_short, the loop can find its counter changed on return.
    ''' </summary>
    Friend user_other_path As String
    Friend loop1_short As Short
    Friend loop2_short As Short
    Friend cas_x_single As Single
    Friend cas_y_single As Single

    Friend cas_x1_single As Single
    Friend cas_y1_single As Single
    ''' <summary>
    ''' Integer counter, unlike the Short loop counters above, so it can exceed 32767.
    ''' </summary>
    Friend gp_text_array_count As Integer


End Module
