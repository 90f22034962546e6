' Shared state for the tree-survey drawing code: a species name table with its abbreviations,
' drawing layer names and colour numbers, field label prefixes, and many preference and work
' arrays. The name table is filled from arborcad_names.txt under napp_path by load_name_array,
' which sends each non-blank line to add_array_name. abba_namez fills blank abbreviations through
' get_an_abba, and save_name_array writes the table back. The public layer, colour and label
' variables stay empty or zero until set_def_layer_names, set_def_layer_colours and set_abbrevs
' copy defaults into them, so those calls must run before the variables are read. dsp_tlines draws
' one field heading or value line onto one of two Graphics surfaces and moves the shared y1 cursor
' down.
Option Strict Off
Option Explicit On
Imports System.IO



Partial Module res_mod
	
	'pft in - text_unload

	'USED TO BE PROGRESS - NAMES ETC
	
	Public namebase_count As Integer
	''' <summary>
	''' Name table: row 0 holds the Latin name, row 1 the common name and row 2 the abbreviation,
	''' one column per entry. Only columns 0 to namebase_count - 1 are valid. Entries sit in columns
	''' because ReDim Preserve can only resize the last dimension.
	''' </summary>
	Public namebase(2, 20) As String
	''' <summary>
	''' scana is sized separately from its counter; scana_count starts at 0.
	''' </summary>
	Public scana(1, 10) As String
	Public scana_count As Integer = 0
	
	Public a3dd As Boolean = True
	
	'namering vars
	Public aframe As New tname
	Public from_edit_name As Boolean = False
	
	Private do_atts As Boolean = False
	Private random_counter_att As Short = 0
	Private random_counter_attst As String = ""
	
	'ddm data stat
	Public ddm_stata(4) As Byte
	
	Private xhpref_ddm(1) As String
	Private xpref_ddm(1) As String
	
	Public tdoo(14) As String 'temp_doo
	
	Public main_tab As Short = 0
	
	Public catsym(1) As String
	
	Public ignore_form_2 As Boolean = True
	
	''' <summary>
	''' Fixed default layer names. set_def_layer_names copies them into the matching public
	''' variables below, and those variables can then be changed at run time without touching these
	''' constants.
	''' </summary>
	Public Const con_co_layer As String = "Tsurvey_Cat_Outline"
	
	Public Const con_ec_layer As String = "Tsurvey_Category_S"
	
	Public Const con_ch_layer As String = "Tsurvey_Canopy_Existing_Hatch"
	Public Const con_ca_layer As String = "Tsurvey_Canopy_Existing"
	Public Const con_cux_layer As String = "Tsurvey_Canopy_Ultimate"
	Public Const con_uc_tcp_layer As String = "Tsurvey_Canopy_TCP"
	
	Public Const con_ssha_layer As String = "Tsurvey_Shadow_Existing_Hatch"
	Public Const con_ussh_layer As String = "Tsurvey_Shadow_Ultimate_Hatch"
	Public Const con_cuxh_layer As String = "Tsurvey_Canopy_Ultimate_Hatch"
	Public Const con_grouph_layer As String = "Tsurvey_Boundary_Line_Hatch"
	Public Const con_ss_layer As String = "Tsurvey_Shadow_Existing"
	Public Const con_uss_layer As String = "Tsurvey_Shadow_Ultimate"
	Public Const con_nsewa_layer As String = "Tsurvey_NSEW_AxisLines"
	Public Const con_fsb_layer As String = "Tsurvey_FSB_Bearing"
	Public Const con_t_layer As String = "Tsurvey_Text"
	Public Const con_pdx_layer As String = "Tsurvey_RPA_Base"
	Public Const con_pdb2_layer As String = "Tsurvey_RPA_Base_2"
	Public Const con_pd20_layer As String = "Tsurvey_RPA_20_Base"
	Public Const con_pd22_layer As String = "Tsurvey_RPA_TCP"
	Public Const con_pdm_layer As String = "Tsurvey_RPA_MERGE"
	Public Const con_group_layer As String = "Tsurvey_Boundary_Line"
	Public Const con_keya_layer As String = "Tsurvey_Key_Title"
	
	Public Const con_s1_layer As String = "Tsurvey_Retain_Symbol"
	Public Const con_s2_layer As String = "Tsurvey_Remove_Symbol"
	Public Const con_diam_layer As String = "Tsurvey_Diameter_Circle"
	
	Public Const con_tcp_rpa_1h_layer As String = "Tsurvey_RPA_Hatch"
	Public Const con_group_text_layer As String = "Tsurvey_Boundary_Tag_Text"
	
	Public Const con_sp1_layer As String = "Tsurvey_Misc_1"
	Public Const con_sp2_layer As String = "Tsurvey_Misc_2"
	
	Public Const con_Stump_layer As String = "Tsurvey_Object_Stumps"
	Public Const con_Missing_layer As String = "Tsurvey_Object_Missing_Trees"
	Public Const con_Reference_layer As String = "Tsurvey_Object_Reference"
	Public Const con_Shrub_layer As String = "Tsurvey_Object_Shrubs"
	Public Const con_Woodland_layer As String = "Tsurvey_Object_Woodlands"
	Public Const con_Small_Tree_layer As String = "Tsurvey_Object_Small_Trees"
	Public Const con_Hedgerow_layer As String = "Tsurvey_Object_Hedgerows"
	
	''' <summary>
	''' Layer names in use at run time. Each one is empty until set_def_layer_names runs.
	''' </summary>
	Public cou_layer As String
	
	Public ac_layer As String
	Public bc_layer As String
	Public cc_layer As String
	Public dc_layer As String
	Public ec_layer As String
	
	Public can_layer As String
	Public cah_layer As String
	Public cau_layer As String
	
	Public sss_layer As String 'shadow
	Public uss_layer As String 'shadow
	Public ssha_layer As String 'shadow
	Public ussh_layer As String 'shadow
	Public uc_tcp_layer As String
	
	Public cauh_layer As String
	Public grouph_layer As String 'group t hatch
	Public nsewa_layer As String
	 
	Public fsb_layer As String
	 
	Public t_layer As String
	
	Public pd1x_layer As String
	Public pd20_layer As String
	Public pdb2_layer As String
	Public pd22_layer As String
	Public pdm_layer As String
	
	Public group_layer As String
	Public key_layer As String
	Public s1_layer As String
	Public s2_layer As String
	Public dia_layer As String
	
	Public tcp_rpa_1h_layer As String
	Public group_text_layer As String
	Public sp1_layer As String
	Public sp22_layer As String
	
	Public Stump_layer As String
	Public Missing_layer As String
	Public Reference_layer As String
	Public Shrub_layer As String
	Public Woodland_layer As String
	Public Small_Tree_layer As String
	Public Hedgerow_layer As String
	
	''' <summary>
	''' Colour numbers for each layer. Each one is zero until set_def_layer_colours assigns it.
	''' </summary>
	Public co_layer_col As Short
	Public ac_layer_col As Short
	Public bc_layer_col As Short
	Public cc_layer_col As Short
	Public dc_layer_col As Short
	Public ec_layer_col As Short
	
	Public can_layer_col As Short
	Public canux_layer_col As Short
	Public canuxh_layer_col As Short
	Public ss_layer_col As Short
	Public uss_layer_col As Short
	Public ssha_layer_col As Short
	Public uc_tcp_layer_col As Short
	Public ussh_layer_col As Short
	Public canh_layer_col As Short
	Public nsewa_layer_col As Short
	 
	Public fsb_layer_col As Short
	 
	Public t_layer_col As Short
	Public key_layer_col As Short
	
	Public pd1x_layer_col As Short
	Public pd20_layer_col As Short
	Public pdb2_layer_col As Short
	Public pd22_layer_col As Short
	Public pdm_layer_col As Short
	
	Public s11_layer_col As Short
	Public s2_layer_col As Short
	Public dia_layer_col As Short
	
	Public tcp_rpa_1h_layer_col As Short
	Public grouph_layer_col As Short
	Public group_text_layer_col As Short
	Public group_layer_col As Short
	Public sp1_layer_col As Short
	Public sp2_layer_col As Short
	
	Public Stump_layer_col As Short
	Public Missing_layer_col As Short
	Public Reference_layer_col As Short
	Public Shrub_layer_col As Short
	Public Woodland_layer_col As Short
	Public Small_Tree_layer_col As Short
	Public Hedgerow_layer_col As Short
	
	Public z_gra As System.Drawing.Graphics
	Public x_gra As System.Drawing.Graphics
	
	''' <summary>
	''' Default prefixes for the labelled text fields. set_abbrevs copies them into the cpta_
	''' variables, which are the ones that can be edited.
	''' </summary>
	Public Const pta_1 As String = "Tag: "
	Public Const pta_2 As String = "Name: "
	Public Const pta_3 As String = "Cat: "
	Public Const pta_4 As String = "Dia: "
	Public Const pta_5 As String = "Hgt: "
	Public Const pta_6 As String = "Age: "
	Public Const pta_7 As String = "RPA(r): "
	Public Const pta_8 As String = "RPA(a): "
	Public Const pta_9a As String = "L/Hgt: "
	Public Const pta_10 As String = "TPO: "
	Public Const pta_11 As String = "U/Hgt: "
	Public Const pta_12 As String = "RPA(s): "
	Public Const pta_13 As String = "Latn: "
	Public Const pta_14 As String = "FSB: "
	
	Public cpta_1 As String
	Public cpta_2 As String
	Public cpta_3 As String
	Public cpta_4 As String
	Public cpta_5 As String
	Public cpta_6 As String
	Public cpta_7 As String
	Public cpta_8 As String
	Public cpta_9a As String
	Public cpta_10 As String
	Public cpta_11 As String
	Public cpta_12 As String
	Public cpta_13 As String
	Public cpta_14 As String
	
	''' <summary>
	''' Drawing cursor for dsp_tlines. x1 goes back to the left margin x1_d before each line, and y1
	''' moves down by tsizem after each line drawn.
	''' </summary>
	Public x1 As Single
	Public y1 As Single
	Public x1_d As Double
	
	''' <summary>
	''' In dsp_tlines this is both the font pixel size and the vertical step between lines.
	''' </summary>
	Private tsizem As Single
	
	Public dnp_text_headingz As Byte
	
	'currently stored info/prefs in dxf_drawings that may change
	
	Public dframe As New Form2
	
	Public f_cols(31, 1) As String
	
	'consts for all form2 parts
	
	Public line_header_len As Byte = Len(" ############################################")
	''' <summary>
	''' These lengths are measured from literal strings when the module initialises, so changing a
	''' literal changes the field width. Each result must fit in a Byte.
	''' </summary>
	Public line_field_len As Byte = Len("~~~~~~~~~~~~~~~~~~~~~~~~~~~~~~~~~~~~~~~~~~~~~~~")
	
	Public dx As String = "arborcad_key.txt"
	
	Public new_plop_flag As Boolean = False
	
	Public mark_flg_prefs(3, 15) As Boolean
	Public no_dsp As Boolean = True
	
	Public force_cat_sym_type As Short = -1

	''' <summary>
	''' Sized to 721 rows by 5 columns.
	''' </summary>
	Public preview_plot_array(720, 4) As Double
	Public rpa_boxes(2, 3) As Single
	
	'PREFS
	Public show_grid As Boolean = True
	Public show_points As Boolean = True
	
	Public export_convert(0) As Short
	
	Public flager_text(2, 15) As String
	Public con_cat_sym(4) As Short
	
	Public ibr As String = "CANCELAPLHA!£$%^&*("
	'MATCH
	
	Public hold_file(1) As String
	Public filter_text(1) As String
	Public filter_texti(1) As String
	Public line_error_text(37) As String
	Public line_error_text2(27) As String
	Public line_error_text3(27) As String
	Public line_error_lu(3, 160) As Byte
	
	Public mfilters(10) As String
	
	Public error_chk_xy As Boolean = False
	
	Public copy_buff(1) As String
	
	Public avoid_elb As Boolean = False
	
	Public text_plat_order(10, 2) As Byte
	
	Public edit_scr_order(12) As Byte
	
	Public cat_tnamesa(4) As String
	Public cat_nameza(4) As String
	Public cat_rp_flag(4) As Boolean
	Public cat_uc_flag(4) As Boolean
	Public cat_ss_flag(4) As Boolean
	Public cat_rr_flag(4) As Byte
	
	Public cat_merge(5) As Boolean
	
	''' <summary>
	''' The value 10 matches the upper bound of text_sel, which has indices 0 to 10.
	''' </summary>
	Public text_sel_buff_size As Integer = 10
	Public text_sel(10) As Boolean
	''' <summary>
	''' bg = 1 overwrites the names file with the text from get_def_names. bg = 0 writes one
	''' make_name line per table entry. Any other value writes nothing. FileMode.Create truncates an
	''' existing file before writing.
	''' </summary>
	Public Sub save_name_array(ByVal bg As Byte)
		If bg = 1 Then
			sw = New StreamWriter(File.Open(napp_path & "arborcad_names.txt", FileMode.Create))
			sw.Write(get_def_names)
			sw.Close()
			Exit Sub
		ElseIf bg = 0 Then
			' An empty table returns here, before the file is opened, so it never truncates the
			' names file to nothing.
			If namebase_count = 0 Then Exit Sub
			
			sw = New StreamWriter(File.Open(napp_path & "arborcad_names.txt", FileMode.Create))
			
			' Only the filled columns are written, in table order, so a later load_name_array
			' reads them back in the same order.
			For c1 As Short = 0 To namebase_count - 1
				tp = make_name(namebase(0, c1), namebase(1, c1), namebase(2, c1))
				sw.WriteLine(tp)
			Next c1
			sw.Close()
		End If
	End Sub
	
	''' <summary>
	''' Fills only blank abbreviations and keeps existing ones. Entries are handled in index order.
	''' An abbreviation assigned earlier in this loop is already in the table when chk_abba_list
	''' runs for a later entry, so earlier entries decide whether a later one gets the longer form.
	''' </summary>
	Public Sub abba_namez()
		
		If namebase_count = 0 Then Exit Sub
		For c1 As Short = 0 To namebase_count - 1
			If namebase(2, c1) = "" Then
				namebase(2, c1) = get_an_abba(namebase(0, c1))
			End If
		Next c1
		
	End Sub
	
	''' <summary>
	''' Builds an abbreviation from the first two characters of up to three of the six trimmed
	''' slices of ik. A slice counts only if it is at least two characters long and its second
	''' character is not a space. cx tracks the slice in use, and each pair may skip at most one
	''' slice, so cx stays within 0 to 5.
	''' </summary>
	Public Function get_an_abba(ByVal ik As String) As String
		Dim abba1 As String
		Dim c1 As Short
		Dim abba2, abba3 As String
		Dim cx As Short
		Dim slices(5) As String
		
		For c1 = 0 To 5
			slices(c1) = Trim(get_a_textslice(ik, c1))
		Next c1
		
		abba1 = ""
		abba2 = ""
		abba3 = ""
		cx = 0
		
		' The first pair comes from slice 0, or from slice 1 if slice 0 does not count. If neither
		' counts, abba1 stays empty and cx stays 0.
		If Len(slices(0)) > 1 And Not Mid(slices(0), 2, 1) = " " Then
			abba1 = Mid(slices(0), 1, 2)
		ElseIf Len(slices(1)) > 1 And Not Mid(slices(1), 2, 1) = " " Then
			abba1 = Mid(slices(1), 1, 2)
			cx = 1
		End If
		
		' The second pair comes from the slice after the first pair's slice, or the one after
		' that. For example, with abba1 taken from slice 1, this tries slice 2 and then slice 3.
		cx = cx + 1
		If Len(slices(cx)) > 1 And Not Mid(slices(cx), 2, 1) = " " Then
			abba2 = Mid(slices(cx), 1, 2)
		Else
			cx = cx + 1
			If Len(slices(cx)) > 1 And Not Mid(slices(cx), 2, 1) = " " Then
				abba2 = Mid(slices(cx), 1, 2)
			End If
		End If
		
		cx = cx + 1
		If Len(slices(cx)) > 1 And Not Mid(slices(cx), 2, 1) = " " Then
			abba3 = Mid(slices(cx), 1, 2)
		Else
			cx = cx + 1
			If Len(slices(cx)) > 1 And Not Mid(slices(cx), 2, 1) = " " Then
				abba3 = Mid(slices(cx), 1, 2)
			End If
		End If
		
		tp = abba1
		If abba2 <> "" Then
			tp = tp & abba2
		End If
		' The third pair is added only when the two-pair form already exists in the table,
		' ignoring case. This is what makes a longer abbreviation for a clashing name.
		If tp <> "" AndAlso chk_abba_list(tp) AndAlso abba3 <> "" Then
			tp = tp & abba3
		End If
		
		' Example: slices "Quercus" and "robur" give "Qu" plus "ro", which becomes "quro" and then
		' "QuRo". If "QuRo" was already taken and a third slice "sub" exists, the result is
		' "qurosu", which becomes "QuRosu".
		tp = tp.ToLower
		' A one-character result stays lowercase. Only the 1st and 3rd characters are ever
		' capitalised.
		If Len(tp) > 1 Then
			Mid(tp, 1, 1) = Mid(tp, 1, 1).ToUpper
		End If
		If Len(tp) > 2 Then
			Mid(tp, 3, 1) = Mid(tp, 3, 1).ToUpper
		End If
		Return tp
	End Function
	
	''' <summary>
	''' Compares gib with every filled abbreviation, ignoring case. With an empty table the loop
	''' does not run and the result is False.
	''' </summary>
	Public Function chk_abba_list(ByVal gib As String) As Boolean
		For c1 As Short = 0 To namebase_count - 1
			If namebase(2, c1).ToLower = gib.ToLower Then Return True
		Next c1
		Return False
	End Function
	
	Public prog_form As New progress
	Public acta_xy(1, 3) As String
	
	Public acad_path_array(4, 9) As String
	
	''' <summary>
	''' Looks up the abbreviation by Latin name, ignoring case, and returns the first match. It
	''' returns "" both when no entry matches and when the matching entry has a blank abbreviation.
	''' </summary>
	Public Function get_fabba(ByVal suz As String) As String
		If namebase_count = 0 Then Return ""
		For c1 As Short = 0 To namebase_count - 1
			If namebase(0, c1).ToLower = suz.ToLower Then
				Return namebase(2, c1)
			End If
		Next c1
		Return ""
	End Function
	
	
	Public file_names(1) As String
	Public cfile_names(1) As Short
	
	'DDM
	
	Public div_namez(51) As Short
	
	Public v_names(1, 52) As String
	
	Public great As Integer = 0
	
	''' <summary>
	''' Clears the table first, shrinking it to three columns, so a reload replaces the entries
	''' instead of adding to them. If the file is missing, it shows a message and leaves the table
	''' empty.
	''' </summary>
	Public Sub load_name_array()
		 
		namebase_count = 0
		ReDim namebase(2, 2)
		
		' Dir returns "" when the file does not exist.
		tp = Dir(napp_path & "arborcad_names.txt")
		If tp = "" Then
			MsgBox("Name file not found")
			Exit Sub
		End If
		
		sr = New StreamReader(napp_path & "arborcad_names.txt")
		Do While sr.Peek >= 0
			' Lines that are blank after Trim are skipped, so they never make empty entries.
			tp = Trim(sr.ReadLine)
			If tp <> "" Then
				Call add_array_name(tp)
			End If
		Loop
		
		sr.Close()
	End Sub
	
	Public Sub add_array_name(ByVal kp As String)
		' The table grows by ten columns when the count reaches the upper bound. After a reload
		' the upper bound is 2. When the third entry arrives (count 2), the table grows to upper
		' bound 12, and it grows again at count 12 to upper bound 22.
		If namebase.GetUpperBound(1) = namebase_count Then
			ReDim Preserve namebase(2, namebase_count + 10)
		End If
		' Each field is split out of the same raw line by its own helper, and the count is raised
		' only after all three are stored.
		namebase(0, namebase_count) = get_latin(kp)
		namebase(1, namebase_count) = get_common(kp)
		namebase(2, namebase_count) = get_abba(kp)
		namebase_count = namebase_count + 1
	End Sub
	
	Public Sub set_def_layer_names()
		
		cou_layer = con_co_layer
		
		' Category layers a to d are named with the prefix "Tsurvey_Category_" plus the category
		' text from cat_tnamesa, so cat_tnamesa must be filled before this runs.
		ac_layer = "Tsurvey_Category_" & cat_tnamesa(0)
		bc_layer = "Tsurvey_Category_" & cat_tnamesa(1)
		cc_layer = "Tsurvey_Category_" & cat_tnamesa(2)
		dc_layer = "Tsurvey_Category_" & cat_tnamesa(3)
		' This one appends to con_ec_layer, which already ends in "S", so its name pattern differs
		' from the four lines above.
		ec_layer = con_ec_layer & cat_tnamesa(4)
		
		can_layer = con_ca_layer
		cah_layer = con_ch_layer
		cau_layer = con_cux_layer
		cauh_layer = con_cuxh_layer
		sss_layer = con_ss_layer
		uss_layer = con_uss_layer
		uc_tcp_layer = con_uc_tcp_layer
		
		ssha_layer = con_ssha_layer
		ussh_layer = con_ussh_layer
		nsewa_layer = con_nsewa_layer
		 
		fsb_layer = con_fsb_layer
		
		t_layer = con_t_layer
		
		pd1x_layer = con_pdx_layer
		pd20_layer = con_pd20_layer
		pdb2_layer = con_pdb2_layer
		pd22_layer = con_pd22_layer
		pdm_layer = con_pdm_layer
		
		group_layer = con_group_layer
		key_layer = con_keya_layer
		
		grouph_layer = con_grouph_layer
		
		s1_layer = con_s1_layer
		s2_layer = con_s2_layer
		sp1_layer = con_sp1_layer
		sp22_layer = con_sp2_layer
		
		Stump_layer = con_Stump_layer
		Missing_layer = con_Missing_layer
		Reference_layer = con_Reference_layer
		Shrub_layer = con_Shrub_layer
		Woodland_layer = con_Woodland_layer
		Small_Tree_layer = con_Small_Tree_layer
		Hedgerow_layer = con_Hedgerow_layer
		
		
		dia_layer = con_diam_layer
		tcp_rpa_1h_layer = con_tcp_rpa_1h_layer
		group_text_layer = con_group_text_layer
		
	End Sub
	
	''' <summary>
	''' With gc = 0 the category layers a to d get four different colour numbers. With any other
	''' value a and b share 3 and c and d share 5. Layer e is 7 in both cases, and every other layer
	''' gets the same fixed value either way.
	''' </summary>
	Public Sub set_def_layer_colours(ByVal gc As Byte)
		If gc = 0 Then
			ac_layer_col = 3
			bc_layer_col = 5
			cc_layer_col = 8
			dc_layer_col = 1
			ec_layer_col = 7
		Else
			ac_layer_col = 3
			bc_layer_col = 3
			cc_layer_col = 5
			dc_layer_col = 5
			ec_layer_col = 7
		End If
		
		co_layer_col = 7
		can_layer_col = 82
		canh_layer_col = 101
		canux_layer_col = 7
		canuxh_layer_col = 7
		key_layer_col = 7
		
		ss_layer_col = 7
		uss_layer_col = 1
		fsb_layer_col = 12
		nsewa_layer_col = 8
		t_layer_col = 7
		
		pd1x_layer_col = 8
		pd20_layer_col = 1
		pdb2_layer_col = 5
		pd22_layer_col = 7
		pdm_layer_col = 7
		
		s11_layer_col = 7
		s2_layer_col = 7
		sp1_layer_col = 7
		sp2_layer_col = 7
		ssha_layer_col = 7
		uc_tcp_layer_col = 7
		ussh_layer_col = 1
		dia_layer_col = 7
		tcp_rpa_1h_layer_col = 7
		group_text_layer_col = 7
		group_layer_col = 7
		grouph_layer_col = 7
		
		Stump_layer_col = 7
		Missing_layer_col = 7
		Reference_layer_col = 7
		Shrub_layer_col = 7
		Woodland_layer_col = 7
		Small_Tree_layer_col = 7
		Hedgerow_layer_col = 7
	End Sub
	
	''' <summary>
	''' Restores every editable label prefix to its constant default. Any earlier edits to the cpta_
	''' values are lost.
	''' </summary>
	Public Sub set_abbrevs()
		cpta_1 = pta_1
		cpta_2 = pta_2
		cpta_3 = pta_3
		cpta_4 = pta_4
		cpta_5 = pta_5
		cpta_6 = pta_6
		cpta_7 = pta_7
		cpta_8 = pta_8
		cpta_9a = pta_9a
		cpta_10 = pta_10
		cpta_11 = pta_11
		cpta_12 = pta_12
		cpta_13 = pta_13
		cpta_14 = pta_14
	End Sub
	
	''' <summary>
	''' sab picks the field: 0 draws nothing, 1 to 14 each have a heading label, and values above 14
	''' draw nothing and do not move y1. bemby picks the mode: 9 draws txt_array(mj) on x_gra for
	''' any sab except 0, 1 draws the heading on x_gra, and 4 draws txt_array(mj) on z_gra. Any
	''' other bemby with sab 1 to 14 draws nothing but still moves y1 down. mj must be 0 to 9.
	''' </summary>
	Private Sub dsp_tlines(ByVal sab As Short, ByVal bemby As Byte, ByVal won As Short, ByVal mj As Short)
		Dim ped As String
		
		' The font is created on each call. Using disposes it on every exit, including the Exit
		' Sub lines inside the block.
		Using aw As New System.Drawing.Font("Microsoft Sans Serif", tsizem, System.Drawing.FontStyle.Regular, System.Drawing.GraphicsUnit.Pixel)
		
		ped = ""
		
		If sab = 0 Then Exit Sub
		
		' Each line starts at the left margin, converted from Double to Single.
		x1 = x1_d
		
		' Mode 9 draws the raw value without a prefix, even for sab values above 14, and returns
		' before the per-field blocks.
		If bemby = 9 Then
			
			x_gra.DrawString(txt_array(mj), aw, System.Drawing.Brushes.Black, x1, y1)
			y1 = y1 + tsizem
			x1 = x1_d
			Exit Sub
		ElseIf bemby = 1 Then
			' The ">" marker is added only to headings (mode 1), and only when dnp_text_headingz
			' is nonzero.
			If dnp_text_headingz <> 0 Then
				ped = ">"
			End If
		End If
		If sab = 1 Then
			If bemby = 4 Then
				z_gra.DrawString(ped & txt_array(mj), aw, System.Drawing.Brushes.Black, x1, y1)
			End If
			
			If bemby = 1 Then
				x_gra.DrawString(ped & "Tag", aw, System.Drawing.Brushes.Black, x1, y1)
			End If
			y1 = y1 + tsizem
		End If
		If sab = 2 Then
			If bemby = 4 Then
				z_gra.DrawString(ped & txt_array(mj), aw, System.Drawing.Brushes.Black, x1, y1)
			End If
			
			If bemby = 1 Then
				x_gra.DrawString(ped & "Name", aw, System.Drawing.Brushes.Black, x1, y1)
			End If
			y1 = y1 + tsizem
		End If
		If sab = 3 Then
			If bemby = 4 Then
				z_gra.DrawString(ped & txt_array(mj), aw, System.Drawing.Brushes.Black, x1, y1)
			End If
			
			If bemby = 1 Then
				x_gra.DrawString(ped & "Category", aw, System.Drawing.Brushes.Black, x1, y1)
			End If
			y1 = y1 + tsizem
		End If
		If sab = 4 Then
			If bemby = 4 Then
				z_gra.DrawString(ped & txt_array(mj), aw, System.Drawing.Brushes.Black, x1, y1)
			End If
			
			If bemby = 1 Then
				x_gra.DrawString(ped & "Diameter", aw, System.Drawing.Brushes.Black, x1, y1)
			End If
			y1 = y1 + tsizem
		End If
		If sab = 5 Then
			If bemby = 4 Then
				z_gra.DrawString(ped & txt_array(mj), aw, System.Drawing.Brushes.Black, x1, y1)
			End If
			
			If bemby = 1 Then
				x_gra.DrawString(ped & "Height", aw, System.Drawing.Brushes.Black, x1, y1)
			End If
			y1 = y1 + tsizem
		End If
		If sab = 6 Then
			If bemby = 1 Then
				x_gra.DrawString(ped & "Age", aw, System.Drawing.Brushes.Black, x1, y1)
			End If
			
			If bemby = 4 Then
				z_gra.DrawString(ped & txt_array(mj), aw, System.Drawing.Brushes.Black, x1, y1)
			End If
			y1 = y1 + tsizem
		End If
		If sab = 7 Then
			If bemby = 1 Then
				x_gra.DrawString(ped & "RPA", aw, System.Drawing.Brushes.Black, x1, y1)
			End If
			
			If bemby = 4 Then
				z_gra.DrawString(ped & txt_array(mj), aw, System.Drawing.Brushes.Black, x1, y1)
			End If
			y1 = y1 + tsizem
		End If
		If sab = 8 Then
			If bemby = 1 Then
				x_gra.DrawString(ped & "RPA-A", aw, System.Drawing.Brushes.Black, x1, y1)
			End If
			
			If bemby = 4 Then
				z_gra.DrawString(ped & txt_array(mj), aw, System.Drawing.Brushes.Black, x1, y1)
			End If
			y1 = y1 + tsizem
		End If
		If sab = 9 Then
			If bemby = 1 Then
				x_gra.DrawString(ped & "C-Height", aw, System.Drawing.Brushes.Black, x1, y1)
			End If
			
			If bemby = 4 Then
				z_gra.DrawString(ped & txt_array(mj), aw, System.Drawing.Brushes.Black, x1, y1)
			End If
			y1 = y1 + tsizem
		End If
		If sab = 10 Then
			If bemby = 1 Then
				x_gra.DrawString(ped & "TPO", aw, System.Drawing.Brushes.Black, x1, y1)
			End If
			
			If bemby = 4 Then
				z_gra.DrawString(ped & txt_array(mj), aw, System.Drawing.Brushes.Black, x1, y1)
			End If
			y1 = y1 + tsizem
		End If
		If sab = 11 Then
			If bemby = 1 Then
				x_gra.DrawString(ped & "U-Height", aw, System.Drawing.Brushes.Black, x1, y1)
			End If
			
			If bemby = 4 Then
				z_gra.DrawString(ped & txt_array(mj), aw, System.Drawing.Brushes.Black, x1, y1)
			End If
			y1 = y1 + tsizem
		End If
		If sab = 12 Then
			If bemby = 1 Then
				x_gra.DrawString(ped & "RPA-S", aw, System.Drawing.Brushes.Black, x1, y1)
			End If
			
			If bemby = 4 Then
				z_gra.DrawString(ped & txt_array(mj), aw, System.Drawing.Brushes.Black, x1, y1)
			End If
			y1 = y1 + tsizem
		End If
		If sab = 13 Then
			If bemby = 1 Then
				x_gra.DrawString(ped & "Latn", aw, System.Drawing.Brushes.Black, x1, y1)
			End If
			
			If bemby = 4 Then
				z_gra.DrawString(ped & txt_array(mj), aw, System.Drawing.Brushes.Black, x1, y1)
			End If
			y1 = y1 + tsizem
		End If
		If sab = 14 Then
			If bemby = 1 Then
				x_gra.DrawString(ped & "FSB", aw, System.Drawing.Brushes.Black, x1, y1)
			End If
			
			If bemby = 4 Then
				z_gra.DrawString(ped & txt_array(mj), aw, System.Drawing.Brushes.Black, x1, y1)
			End If
			y1 = y1 + tsizem
		End If
		End Using
	End Sub
	 
	''' <summary>
	''' FromArgb takes alpha first, so this fill is a semi-transparent light green (alpha 110 of
	''' 255). The brush is created once and shared.
	''' </summary>
	Public row_red_col As Color = Color.FromArgb(110, 170, 245, 170)
	Public row_red As New SolidBrush(row_red_col)
	
	''' <summary>
	''' Semi-transparent blue fills at alpha 140. rowm_esel is the darker of the two.
	''' </summary>
	Public row_esel_col As Color = Color.FromArgb(140, 120, 120, 220)
	Public row_esel As New SolidBrush(row_esel_col)
	
	Public rowm_esel_col As Color = Color.FromArgb(140, 50, 50, 220)
	Public rowm_esel As New SolidBrush(rowm_esel_col)
	
	Public save_fieldz(5, 1) As Byte
	
	Public brum(8) As Color
	
	Public typ_text_list(1, 9) As String
	
	Public tag_zoom_flag As Boolean = True
	Public xy_echk As Byte = 0
	Private dougal As Boolean = False
	
	''' <summary>
	''' The value 9 matches the upper bound of the second dimension of circs_xy.
	''' </summary>
	Public circs_total As Short = 9
	
	Public circs_xy(2, 9) As Double
	
	''' <summary>
	''' Holds up to 1001 x/y pairs, one per column.
	''' </summary>
	Public plxy_array(1, 1000) As Double
	Public true_plot_array(1) As Integer
	
	Public dxf_array_xyz(2, 5) As Double
	Public dxf_array_txt(5) As String
	
	Public elb_eek(5, 22) As Boolean
	Public fsc_it(5) As Byte
	
	Public collection(1) As Object
	
	Public match_mopp As Boolean = True
	
	''' <summary>
	''' Holds up to 101 Short entries.
	''' </summary>
	Public error_stak(100) As Short
	
	Public unload_dia_array(5) As Single
	Public unload_xyz_array(2, 5) As Double
	Public reload_xyz_arra(2, 5) As Double
	''' <summary>
	''' Each of these has three rows by six columns, matching the six-slot dxf_array_xyz and
	''' dxf_array_txt.
	''' </summary>
	Public xyz_array(2, 5) As Double
	
	Public fitPoints(14) As Double
	Public sixPoints(5) As Double
	Public startPoint(2) As Double
	Public endPoint(2) As Double
	Public inset_plot(36, 2) As Double
	Public rountar_array(2, 1) As Double
	Public gp_text_array(1) As String
	
	Public pref_ddm_tit(4) As String
	Public pref_ddm_1a(1) As String
	Public pref_ddm_2(1) As String
	Public pref_ddm_3(1) As String
	Public pref_ddm_4(1) As String
	Public pref_ddm_5(1) As String
	
	Public hpref_ddm_tit(4) As String
	Public hpref_ddm_1(1) As String
	Public hpref_ddm_2(1) As String
	Public hpref_ddm_3(1) As String
	Public hpref_ddm_4(1) As String
	Public hpref_ddm_5(1) As String
	
	Public file_loga(7) As String
	
	Public pref_btext_type(9) As Byte
	Public pref_sym_typa(9) As Byte
	Public pref_sym_outersize(9) As Short
	Public pref_boundry_wid(9) As Short
	Public pref_stxt_height(9) As Short
	Public pref_mtxt_height(9) As Short
	Public pref_txt_offset(9) As Short
	Public pref_text_type(9) As Byte
	Public pref_dsptextwithtaga(9) As Boolean
	Public pref_use_gpoly(9) As Boolean
	Public pref_elb(5) As String
	
	Public pref_cat_symb(4) As Short
	
	'DNPrefs
	
	Public dnp_dtwta(9) As Boolean
	 
	Public dnp_ttype(9) As Byte
	 
	Public dnp_gt_type(9) As Byte
	 
	Public dnp_stype(9) As Byte
	 
	Public dnp_stsize(9) As Short
	 
	Public dnp_gtsize(9) As Short
	 
	Public dnp_blw(9) As Boolean
	 
	Public dnp_bwsize(9) As Short
	 
	Public dnp_csiza(9) As Short
	 
	Public dnp_osize(9) As Short
	 
	Public dnp_cat_sym(4) As Short
	
	Public ds_columnz_prefs(50) As Byte
	
	Public ds_columnz_pref_hold(50) As Byte
	
	''' <summary>
	''' Sized 0 to 51, one slot larger than the 0 to 50 column preference arrays beside it.
	''' </summary>
	Public div_convert(51) As Short
	
	Public ds_columns_sizes_default(50) As Byte
	Public ds_columns_sizes_pref(50) As Short
	
	Public sel_column(50) As Byte
	
	''' <summary>
	''' Value lines drawn by dsp_tlines in modes 4 and 9. The mj index must stay within 0 to 9.
	''' </summary>
	Private txt_array(9) As String

End Module
