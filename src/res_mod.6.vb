' Builds layer-setup and text-style command text for the drawing, or creates the layers directly
' in the open drawing document. It also holds the module-wide check and analysis preferences, with
' routines that give them defaults. set_layer joins do_bitsa, do_font_bitsa and get_layer_string
' into one script and hands it to send_script. get_layer_string calls gls once per layer name and
' color pair, and gls expands each pair into one or six layers, with suffixes chosen by the
' preference flags. The remaining helpers read and rewrite rows held in hold_file, where the first
' line_header_len characters form a header (character 1 an error code, character 2 a mark flag)
' and the rest are fields, each ended by "~".
Imports System.Math
Partial Module res_mod


    'new new SITE CATIGORIES 06/06/13
    '-----------------------------------
    Dim gmp As String
    ''' <summary>
    ''' gmp and this counter are scratch state used only by get_main_poz; being module-level, they
    ''' are overwritten by each call.
    ''' </summary>
    Dim gmpv As Short


    ''' <summary>
    ''' When set, get_layer_string passes 0 as the class group to gls for most layers, so each of
    ''' those expands into a base layer plus five suffixed copies; when clear, each gets one
    ''' unsuffixed layer.
    ''' </summary>
    Friend pref_add_mult_cls As Boolean
    ''' <summary>
    ''' Passed to gls as coq: True gives suffixes taken from cat_tnamesa, with _S for the fifth
    ''' copy, while False gives numeric suffixes _1 to _5.
    ''' </summary>
    Friend pref_add_mult_clz_num As Boolean
    ''' <summary>
    ''' When set, do_font_bitsa adds a text style command to the script; when clear it contributes
    ''' an empty string.
    ''' </summary>
    Friend plot_to_tstyle As Boolean

    ''' <summary>
    ''' Analysis switches and their thresholds below get their default values from set_def_an_lims.
    ''' </summary>
    Friend anal_ec_val As Short
    Friend anal_ec As Boolean
    Friend anal_xyp As Boolean
    Friend anal_uc As Boolean

    Friend anal_diah As Boolean
    Friend anal_diah2 As Boolean
    Friend anal_diac As Boolean
    Friend anal_diac2 As Boolean

    Friend anal_diaa As Boolean
    Friend anal_diaa2 As Boolean

    Friend anal_hgta As Boolean
    Friend anal_hgtc As Boolean
    Friend anal_lec As Boolean
    Friend anal_diak As Boolean
    Friend anal_d As Boolean


    Friend anal_uc_val As Short
    Friend anal_xyp_val As Single
    Friend anal_dh_val1 As Short
    Friend anal_dh_val2 As Short
    Friend anal_dh_val3 As Short
    Friend anal_dh_val4 As Short

    Friend anal_dc_val1 As Short
    Friend anal_dc_val2 As Short
    Friend anal_dc_val3 As Short
    Friend anal_dc_val4 As Short
    Friend anal_da_val1 As Short
    Friend anal_da_val2 As Short

    Friend anal_ha_val1 As Short
    Friend anal_hc_val1 As Short
    Friend anal_hc_val2 As Short

    Friend anal_dk_val1 As Short
    Friend anal_d_val1 As Short
    ''' <summary>
    ''' Comma-separated lists of accepted codes, filled by set_def_ec_limis.
    ''' </summary>
    Friend pref_pc_echka As String
    Friend pref_le_echka As String
    Friend pref_age_echk As String
    'user check settings user form
    Friend pref_hgt_echk_low As Short
    ''' <summary>
    ''' Each _low/_high pair bounds one numeric entry check; set_def_ec_limis gives the defaults.
    ''' </summary>
    Friend pref_hgt_echk_high As Short
    Friend pref_lwhgt_echk_low As Short
    Friend pref_lwhgt_echk_high As Short
    Friend pref_diam_echk_low As Short
    Friend pref_diam_echk_high As Short
    Friend pref_canopy_echk_low As Short
    Friend pref_canopy_echk_high As Short
    Friend pref_rpr_echk_low As Short
    Friend pref_rpr_echk_high As Short

    ''' <summary>
    ''' nug 0 adds the full site layer list before the four layers that are always included; any
    ''' other value gives only those four. HUB is handed to gls unchanged: 0 returns command text,
    ''' and 1 creates the layers in acaddoc, so the result is a run of "oky" markers. If any single
    ''' gls call returns an empty string, the function exits at once with an empty result, so one
    ''' failing layer discards everything built so far.
    ''' </summary>
    Friend Function get_layer_string(ByVal nug As Byte, ByVal HUB As Byte) As String
        Dim ly, ly2 As String
        Dim co As Short
        get_layer_string = ""
        ly = ""
        co = -1
        ' co is -1 (no suffix) by default, and 0 makes gls add the suffixed copies. Layers called
        ' below with a literal -1 never get copies, whatever this preference says.
        If pref_add_mult_cls Then co = 0
        If nug = 0 Then
            ly2 = gls(cou_layer, co_layer_col, co, pref_add_mult_clz_num, HUB)
            If ly2 = "" Then Exit Function Else ly = ly & ly2
            ly2 = gls(ac_layer, ac_layer_col, -1, pref_add_mult_clz_num, HUB)
            If ly2 = "" Then Exit Function Else ly = ly & ly2
            ly2 = gls(bc_layer, bc_layer_col, -1, pref_add_mult_clz_num, HUB)
            If ly2 = "" Then Exit Function Else ly = ly & ly2
            ly2 = gls(cc_layer, cc_layer_col, -1, pref_add_mult_clz_num, HUB)
            If ly2 = "" Then Exit Function Else ly = ly & ly2
            ly2 = gls(dc_layer, dc_layer_col, -1, pref_add_mult_clz_num, HUB)
            If ly2 = "" Then Exit Function Else ly = ly & ly2
            ly2 = gls(ec_layer, ec_layer_col, -1, pref_add_mult_clz_num, HUB)
            If ly2 = "" Then Exit Function Else ly = ly & ly2
            ly2 = gls(can_layer, can_layer_col, co, pref_add_mult_clz_num, HUB)
            If ly2 = "" Then Exit Function Else ly = ly & ly2
            ly2 = gls(cau_layer, canux_layer_col, co, pref_add_mult_clz_num, HUB)
            If ly2 = "" Then Exit Function Else ly = ly & ly2
            ly2 = gls(cah_layer, canh_layer_col, co, pref_add_mult_clz_num, HUB)
            If ly2 = "" Then Exit Function Else ly = ly & ly2
            ly2 = gls(sss_layer, ss_layer_col, co, pref_add_mult_clz_num, HUB)
            If ly2 = "" Then Exit Function Else ly = ly & ly2
            ly2 = gls(uss_layer, uss_layer_col, co, pref_add_mult_clz_num, HUB)
            If ly2 = "" Then Exit Function Else ly = ly & ly2
            ly2 = gls(nsewa_layer, nsewa_layer_col, co, pref_add_mult_clz_num, HUB)
            If ly2 = "" Then Exit Function Else ly = ly & ly2

            ly2 = gls(fsb_layer, fsb_layer_col, co, pref_add_mult_clz_num, HUB)
            If ly2 = "" Then Exit Function Else ly = ly & ly2
            ly2 = gls(t_layer, t_layer_col, co, pref_add_mult_clz_num, HUB)
            If ly2 = "" Then Exit Function Else ly = ly & ly2
            ly2 = gls(group_layer, group_layer_col, co, pref_add_mult_clz_num, HUB)
            If ly2 = "" Then Exit Function Else ly = ly & ly2

            'NEW SITE CATS
            ly2 = gls(pd1x_layer, pd1x_layer_col, co, pref_add_mult_clz_num, HUB)
            If ly2 = "" Then Exit Function Else ly = ly & ly2
            ly2 = gls(pd20_layer, pd20_layer_col, co, pref_add_mult_clz_num, HUB)
            If ly2 = "" Then Exit Function Else ly = ly & ly2
            ly2 = gls(pdb2_layer, pdb2_layer_col, co, pref_add_mult_clz_num, HUB)
            If ly2 = "" Then Exit Function Else ly = ly & ly2
            ly2 = gls(pd22_layer, pd22_layer_col, co, pref_add_mult_clz_num, HUB)
            If ly2 = "" Then Exit Function Else ly = ly & ly2
            ly2 = gls(pdm_layer, pdm_layer_col, co, pref_add_mult_clz_num, HUB)
            If ly2 = "" Then Exit Function Else ly = ly & ly2
            ly2 = gls(s1_layer, s11_layer_col, co, pref_add_mult_clz_num, HUB)
            If ly2 = "" Then Exit Function Else ly = ly & ly2
            ly2 = gls(s2_layer, s2_layer_col, co, pref_add_mult_clz_num, HUB)
            If ly2 = "" Then Exit Function Else ly = ly & ly2


            'END NEW SITE CATS

            ly2 = gls(ssha_layer, ssha_layer_col, co, pref_add_mult_clz_num, HUB)
            If ly2 = "" Then Exit Function Else ly = ly & ly2
            ly2 = gls(ussh_layer, ussh_layer_col, co, pref_add_mult_clz_num, HUB)
            If ly2 = "" Then Exit Function Else ly = ly & ly2
            ly2 = gls(grouph_layer, grouph_layer_col, co, pref_add_mult_clz_num, HUB)
            If ly2 = "" Then Exit Function Else ly = ly & ly2
            ly2 = gls(cauh_layer, canuxh_layer_col, co, pref_add_mult_clz_num, HUB)
            If ly2 = "" Then Exit Function Else ly = ly & ly2

            ly2 = gls(dia_layer, dia_layer_col, co, pref_add_mult_clz_num, HUB)
            If ly2 = "" Then Exit Function Else ly = ly & ly2

            ly2 = gls(tcp_rpa_1h_layer, tcp_rpa_1h_layer_col, co, pref_add_mult_clz_num, HUB)
            If ly2 = "" Then Exit Function Else ly = ly & ly2

            ly2 = gls(group_text_layer, group_text_layer_col, co, pref_add_mult_clz_num, HUB)
            If ly2 = "" Then Exit Function Else ly = ly & ly2

            ly2 = gls(Stump_layer, Stump_layer_col, -1, pref_add_mult_clz_num, HUB)
            If ly2 = "" Then Exit Function Else ly = ly & ly2
            ly2 = gls(Missing_layer, Missing_layer_col, -1, pref_add_mult_clz_num, HUB)
            If ly2 = "" Then Exit Function Else ly = ly & ly2
            ly2 = gls(Reference_layer, Reference_layer_col, -1, pref_add_mult_clz_num, HUB)
            If ly2 = "" Then Exit Function Else ly = ly & ly2
            ly2 = gls(Shrub_layer, Shrub_layer_col, -1, pref_add_mult_clz_num, HUB)
            If ly2 = "" Then Exit Function Else ly = ly & ly2
            ly2 = gls(Woodland_layer, Woodland_layer_col, -1, pref_add_mult_clz_num, HUB)
            If ly2 = "" Then Exit Function Else ly = ly & ly2
            ly2 = gls(Small_Tree_layer, Small_Tree_layer_col, -1, pref_add_mult_clz_num, HUB)
            If ly2 = "" Then Exit Function Else ly = ly & ly2
            ly2 = gls(Hedgerow_layer, Hedgerow_layer_col, -1, pref_add_mult_clz_num, HUB)
            If ly2 = "" Then Exit Function Else ly = ly & ly2
        End If

        ' These four layers are added whatever nug is.
        ly2 = gls(key_layer, key_layer_col, -1, pref_add_mult_clz_num, HUB)
        If ly2 = "" Then Exit Function Else ly = ly & ly2
        ly2 = gls(sp1_layer, sp1_layer_col, -1, pref_add_mult_clz_num, HUB)
        If ly2 = "" Then Exit Function Else ly = ly & ly2
        ly2 = gls(sp22_layer, sp2_layer_col, -1, pref_add_mult_clz_num, HUB)
        If ly2 = "" Then Exit Function Else ly = ly & ly2
        ly2 = gls(uc_tcp_layer, uc_tcp_layer_col, -1, pref_add_mult_clz_num, HUB)
        If ly2 = "" Then Exit Function Else ly = ly & ly2
        Return ly

    End Function

    ''' <summary>
    ''' cg -1 gives only lname; cg 1 to 4 gives one layer with that suffix; cg 0 loops t_num from 0
    ''' to 5, giving lname itself plus five suffixed copies. Example: lname "T", cg 0 and coq False
    ''' yield T, T_1, T_2, T_3, T_4 and T_5. With coq True, the four middle suffixes come from
    ''' cat_tnamesa(0) to (3) and the last is _S.
    ''' </summary>
    Friend Function gls(ByVal lname As String, ByVal lcol As Short, _
                         ByVal cg As Short, ByVal coq As Boolean, _
                         ByVal kippa As Byte) As String
        Dim t_num As Short
        Dim qty As String
        Dim wycinek_class_adj As Short = 0
        ' Errors raised inside the loop, such as from the Layers.Add or Color calls, do not stop
        ' it; execution goes on with the next statement.
        On Error Resume Next
        If cg = 0 Then wycinek_class_adj = 5
        gls = ""
        For t_num = 0 To wycinek_class_adj
            qty = ""
            If t_num <> 0 And cg = 0 Then
                ' _S stays only for t_num 5, because the following lines replace it for 1 to 4.
                If coq Then qty = "_S"
                If coq And t_num = 1 Then qty = "_" & cat_tnamesa(0)
                If coq And t_num = 2 Then qty = "_" & cat_tnamesa(1)
                If coq And t_num = 3 Then qty = "_" & cat_tnamesa(2)
                If coq And t_num = 4 Then qty = "_" & cat_tnamesa(3)

                ' The suffix digit comes from the character code: t_num 3 gives Chr(Asc("1") + 2),
                ' that is "_3".
                If Not coq Then qty = "_" & Chr(Asc("1") + (t_num - 1))

            End If
            If t_num = 0 And cg > 0 Then
                If coq Then qty = "_S"
                If coq And cg = 1 Then qty = "_" & cat_tnamesa(0)
                If coq And cg = 2 Then qty = "_" & cat_tnamesa(1)
                If coq And cg = 3 Then qty = "_" & cat_tnamesa(2)
                If coq And cg = 4 Then qty = "_" & cat_tnamesa(3)
                If Not coq Then qty = "_" & Chr(Asc("1") + (cg - 1))

            End If
            ' kippa 0 appends one -layer command: new, the layer name, color, the color number and
            ' the name again, then an extra empty line.
            If kippa = 0 Then
                gls = gls & "-layer" & nl & "new" + nl
                gls = gls & lname & qty & nl & "color" & nl & _
                                            lcol & nl & lname & qty + nl & nl
            End If
            ' kippa 1 creates the layer through the document's Layers collection and sets its
            ' color. The result is only the marker "oky", which keeps it apart from the empty
            ' failure value. Any kippa other than 0 or 1 leaves the result empty.
            If kippa = 1 Then
                anObj = acaddoc.Layers.Add(lname & qty)
                anObj.Color = lcol
                gls = "oky"
            End If
        Next

    End Function

    ''' <summary>
    ''' Emits a -style command naming text_style_name with the font arial, followed by five empty
    ''' answers. When plot_to_tstyle is off it returns an empty string, which set_layer simply
    ''' concatenates.
    ''' </summary>
    Friend Function do_font_bitsa() As String
        Dim fnt As String
        fnt = ""
        If plot_to_tstyle Then
            fnt = fnt & "-style" & nl
            fnt = fnt & text_style_name & nl
            fnt = fnt & "arial" & nl
            fnt = fnt & nl
            fnt = fnt & nl
            fnt = fnt & nl
            fnt = fnt & nl
            fnt = fnt & nl
        End If
        Return fnt
    End Function

    ''' <summary>
    ''' Order matters: the do_bitsa text comes first, then the style command, then all layers as
    ''' command text (nug 0, HUB 0). The trailing line break is stripped before the text and the
    ''' script path under napp_path go to send_script.
    ''' </summary>
    Friend Sub set_layer()

        Dim jun As String
        jun = ""
        jun = jun + do_bitsa()
        jun = jun + do_font_bitsa()
        jun = jun + get_layer_string(0, 0)
        jun = rem_last_nl(jun)
        send_script(jun, napp_path & "arborcad_ae_scripts\arborcad_102_layer_ae.scr")

    End Sub
    ''' <summary>
    ''' Removes a final LF and then a final CR, so a trailing CR LF pair is dropped, and a lone
    ''' trailing CR is removed too. The string must not be empty at either check: an empty input, or
    ''' one that was only a line feed, makes Mid$ raise an error.
    ''' </summary>
    Friend Function rem_last_nl(ByVal jun As String) As String
        If Asc(Mid$(jun, Len(jun), 1)) = 10 Then
            jun = Mid$(jun, 1, Len(jun) - 1)
        End If
        If Asc(Mid$(jun, Len(jun), 1)) = 13 Then
            jun = Mid$(jun, 1, Len(jun) - 1)
        End If
        Return jun
    End Function

    ''' <summary>
    ''' Character 2 of a hold_file row is the mark flag: M means marked, and clr_line_mark writes #
    ''' in its place.
    ''' </summary>
    Friend Function get_line_mark(ByVal row As Short) As Boolean
        If Mid(hold_file(row), 2, 1) = "M" Then
            Return True
        Else
            Return False
        End If
    End Function
    Friend Sub set_line_mark(ByVal row As Short)
        Mid(hold_file(row), 2, 1) = "M"
    End Sub
    Friend Sub clr_line_mark(ByVal row As Short)
        Mid(hold_file(row), 2, 1) = "#"
    End Sub
    ''' <summary>
    ''' Writing a space resets the stored error code to 0, as read back by get_line_error.
    ''' </summary>
    Friend Sub clr_line_error(ByVal row As Short)
        Mid(hold_file(row), 1, 1) = " "
    End Sub

    ''' <summary>
    ''' The code is stored as an offset from the space character: a space reads as 0 and "!" reads
    ''' as 1.
    ''' </summary>
    Friend Function get_line_error(ByVal row As Short) As Byte
        Return Asc(Mid(hold_file(row), 1, 1)) - 32
    End Function

    ''' <summary>
    ''' Returns the trimmed field number ele, counted from 0, after the header. Each ~ decrements
    ''' ele, and when ele drops below 0 the collected text is returned. Example with a 2-character
    ''' header: for the row " #oak~ 12 ~" and ele 1, oak is skipped and "12" is returned. A last
    ''' field without a closing ~, or an ele past the last field, gives an empty string.
    ''' </summary>
    Friend Function get_main_poz(ByVal rowtxt As String, ByVal ele As Short) As String

        gmp = ""
        For gmpv = line_header_len + 1 To Len(rowtxt)
            If Mid$(rowtxt, gmpv, 1) = "~" Then
                ele -= 1
                If (ele < 0) Then Return Trim$(gmp)
                gmp = ""
            Else
                gmp = gmp & Mid$(rowtxt, gmpv, 1)
            End If
        Next
        Return ""
    End Function

    ''' <summary>
    ''' The three strings hold accepted comma-separated codes, and each low/high pair sets a numeric
    ''' range.
    ''' </summary>
    Friend Sub set_def_ec_limis()

        pref_age_echk = "Y,SM,EM,M,OM,V"
        pref_le_echka = "<10,10+,20+,40+"

        pref_pc_echka = "Dead,Poor,Fair,Good,D,P,F,G"
        pref_hgt_echk_low = 3
        pref_hgt_echk_high = 50
        pref_lwhgt_echk_low = 0
        pref_lwhgt_echk_high = 30
        pref_diam_echk_low = 50
        pref_diam_echk_high = 3000
        pref_canopy_echk_low = 0
        pref_canopy_echk_high = 20
        pref_rpr_echk_low = 0
        pref_rpr_echk_high = 25

    End Sub

    ''' <summary>
    ''' Turns every analysis switch on except anal_xyp, and sets each threshold value.
    ''' </summary>
    Friend Sub set_def_an_lims()
        anal_ec = True
        anal_uc = True
        anal_xyp = False

        anal_diah = True
        anal_diah2 = True
        anal_diac = True
        anal_diac2 = True
        anal_diaa = True
        anal_diaa2 = True
        anal_hgta = True
        anal_hgtc = True
        anal_lec = True
        anal_diak = True
        anal_d = True


        anal_ec_val = 6
        anal_uc_val = 6
        anal_xyp_val = 1

        anal_dh_val1 = 100
        anal_dh_val2 = 15
        anal_dh_val3 = 600
        anal_dh_val4 = 8
        anal_dc_val1 = 100
        anal_dc_val2 = 3
        anal_dc_val3 = 600
        anal_dc_val4 = 3
        anal_da_val1 = 100
        anal_da_val2 = 500
        anal_ha_val1 = 20
        anal_hc_val1 = 10
        anal_hc_val2 = 8

        anal_dk_val1 = 150
        anal_d_val1 = 75

    End Sub
    ''' <summary>
    ''' # yields the sentinel 99, and a digit yields its value: "7" gives 55 - 48 = 7. Other
    ''' characters give their code minus 48, with no range check.
    ''' </summary>
    Friend Function get_main_co(ByVal rowtxt As String, ByVal ele As Byte) As Short
        If get_main_char(rowtxt, ele) = "#" Then
            Return 99
        Else
            Return Asc(get_main_char(rowtxt, ele)) - 48
        End If
    End Function

    ''' <summary>
    ''' ele is 1-based: a position past the end yields an empty string, while 0 makes Mid$ raise an
    ''' error.
    ''' </summary>
    Friend Function get_main_char(ByVal rowtxt As String, ByVal ele As Byte) As String

        Return Mid$(rowtxt, ele, 1)

    End Function

    ''' <summary>
    ''' Replaces field elep, counted from 0, and rebuilds the row. Fields are split on ~ after the
    ''' header; then the header is copied and exactly line_field_len fields are written, each
    ''' followed by ~. Missing fields come out empty, while text after the last ~ and fields beyond
    ''' that count are dropped. Example with header length 2 and line_field_len 3: " #a~b~" with
    ''' elep 2 and addtxt "x" becomes " #a~b~x~".
    ''' </summary>
    Friend Function write_text(ByVal linetxt As String, ByVal addtxt As String, ByVal elep As Short) As String
        Dim fld As String
        Dim fld_num As Byte
        Dim flds(line_field_len + 1) As String
        Dim pos As Short
        For pos = 0 To line_field_len - 1
            flds(pos) = ""
        Next
        fld = ""
        fld_num = 0
        For pos = line_header_len + 1 To Len(linetxt)
            If Mid$(linetxt, pos, 1) = "~" Then
                flds(fld_num) = fld
                fld_num += 1
                fld = ""
            Else
                fld = fld & Mid$(linetxt, pos, 1)
            End If
        Next
        ' elep is used without a check, so it must lie within the array bounds; a value at or past
        ' line_field_len is stored but not copied into the result.
        flds(elep) = addtxt
        fld = Mid$(linetxt, 1, line_header_len)
        For pos = 0 To line_field_len - 1
            fld = fld & flds(pos) & "~"
        Next
        Return fld
    End Function

End Module
