' Builds merged outlines from plotted tree records and sets up the layer and colour values used to
' draw them. sort_dratt and sort_scatt read selected lines of the shared temp file and turn each
' accepted record's points into entries. Each entry carries a state: 1 waiting, 2 queued, 3 in the
' current group, 0 done. Each finished group is copied into the module-wide circs_xy array, and
' scatty is called on it. scatty walks the boundary of the group's circles into plxy_array, then
' either writes a pline to the sw_scr script or calls do_scatt. load_layer_deff fills the
' module-wide lay_/layc_/layct_ triples through dude, and hooray turns one triple into layer and
' colour script commands.
Option Strict Off
Option Explicit On
Imports VB = Microsoft.VisualBasic
Partial Module res_mod
	
	Friend Sub kill_tag_zoom_str()
		tag_zoom_strg = ""
	End Sub
	
	''' <summary>
	''' Maps a category number from 1 to 5 onto the zero-based pref_cat_symb array, so nu = 3 reads
	''' pref_cat_symb(2); any other number returns -1.
	''' </summary>
	Private Function get_sym_type(ByVal nu As Short) As Short
		If nu < 1 Or nu > 5 Then Return -1
		
		Return pref_cat_symb(nu - 1)
	End Function
	
	''' <summary>
	''' Collects the points of every accepted record together with that record's fields 8 to 11,
	''' then emits them group by group through circs_xy and scatty; frek is passed to scatty as its
	''' point-thinning step.
	''' </summary>
	Private Sub sort_dratt(ByVal frek As Short)
		
		Dim ax, ay As Single
		Dim check_it As Boolean
		' temp3 row 0 holds the entry state and rows 1 to 4 hold fields 8 to 11; temp4 holds the
		' entry's x and y.
		Dim temp3(4, true_plot_total) As Single
		Dim num As Integer
		Dim temp4(1, true_plot_total) As Double
		' Entries are stored from index 1, so index 0 of temp3 and temp4 stays unused, and after
		' reading, num is one past the last stored entry.
		num = 1
		' sr is the module-level reader; the Finally block closes it even if reading fails.
		sr = New System.IO.StreamReader(napp_path & "arborcad_file_temp.tmp")
		Dim index As Integer
		Dim spot, i As Short
		Dim waz_ret As Boolean
		Dim laym As String
		Dim ax_btn As Integer
		Dim gyt As Integer
		Dim line_num As Integer = 0
		Dim looper3 As Integer
        Try
        For looper3 = 1 To true_plot_total
LOOPER3_NEXT:            laym = sr.ReadLine
            line_num = line_num + 1
            If true_plot_array(looper3 - 1) <> line_num Then GoTo LOOPER3_NEXT
            check_it = False
            ' Only records with T or G in column 3 can be accepted; every later test can only
            ' clear check_it.
            If VB.Mid(laym, 3, 1) = "T" Or VB.Mid(laym, 3, 1) = "G" Then
                check_it = True
            End If
            mele_txt = get_main_poz(laym, 7)
            dec = get_catty(mele_txt)
            ' The category must be 1 to 5 and must be enabled in cat_merge.
            If dec = 0 Or dec > 5 Then check_it = False
            If dec >= 1 AndAlso dec <= 5 AndAlso cat_merge(dec - 1) = False Then check_it = False
            ' These calls must run before unload_total_x and unload_xyz_array are read below,
            ' because the code relies on them to hold this record's points.
            unloadx(acta_xy(0, looper3))
            unloady(acta_xy(1, looper3))
            If unload_total_x = 0 Then check_it = False
            ' Records with more than one point are dropped when column 23 is B, and also when it
            ' is T unless cat_merger2 is set; records with a single point skip both tests.
            If unload_total_x > 1 And VB.Mid(laym, 23, 1) = "B" Then check_it = False
            If unload_total_x > 1 And VB.Mid(laym, 23, 1) = "T" And cat_merger2 = False Then check_it = False
            If check_it = True Then
                ' Adds one entry per point; each entry carries the same field values from its
                ' record.
                For spot = 0 To unload_total_x - 1
                    ' Both arrays grow by 100 slots once fewer than three spare slots remain,
                    ' which keeps num and the later 1 To num loops within bounds.
                    If temp3.GetUpperBound(1) <= num + 2 Then
                        ReDim Preserve temp3(4, num + 100)
                        ReDim Preserve temp4(1, num + 100)
                    End If
                    temp4(0, num) = unload_xyz_array(0, spot)
                    temp4(1, num) = unload_xyz_array(1, spot)
                    ' State 1 means the entry has not yet been assigned to any group.
                    temp3(0, num) = 1
                    ax = Val(get_main_poz(laym, 8))
                    temp3(1, num) = ax
                    ax = Val(get_main_poz(laym, 9))
                    temp3(2, num) = ax
                    ax = Val(get_main_poz(laym, 10))
                    temp3(3, num) = ax
                    ax = Val(get_main_poz(laym, 11))
                    temp3(4, num) = ax
                    num = num + 1
                Next spot
            End If
        Next looper3 'outer loop3 next
        Finally
        sr.Close()
        End Try
		ax_btn = 0
		i = 0
		gyt = 0
		' The progress maximum is num, and gyt counts entries as they are emitted.
		Form1.set_progress(True, num, "Merging RPA's", 0)
		' Each pass either takes the first queued entry (state 2) and marks it 3, or, when nothing
		' is queued, flushes every state-3 entry as one group and queues the next waiting entry.
		' The first pass finds nothing queued, so it only seeds the first entry.
		Do 
			index = -1
			Dim looper4 As Integer
            For looper4 = 1 To num
                If temp3(0, looper4) = 2 Then
                    temp3(0, looper4) = 3
                    ax_btn = looper4
                    index = looper4
                    Exit For
                End If
            Next looper4
            If index = -1 Then
                i = 0
                circs_total = 0
                Dim looper6 As Integer
                For looper6 = 1 To num
                    If temp3(0, looper6) = 3 Then circs_total = circs_total + 1
                Next looper6
                ' circs_xy is sized to the group; even with no group it gets one empty column, but
                ' scatty is then skipped.
                ReDim circs_xy(5, circs_total)
                circs_total = 0
                Dim looper5 As Integer
                For looper5 = 1 To num
                    If temp3(0, looper5) = 3 Then
                        i = i + 1
                        ' State 0 removes the entry from every later search.
                        temp3(0, looper5) = 0
                        circs_xy(0, circs_total) = temp4(0, looper5)
                        circs_xy(1, circs_total) = temp4(1, looper5)
                        ' Row 2 becomes the circle radius that scatty reads; rows 3 to 5 carry
                        ' fields 9 to 11.
                        circs_xy(2, circs_total) = temp3(1, looper5)
                        circs_xy(3, circs_total) = temp3(2, looper5)
                        circs_xy(4, circs_total) = temp3(3, looper5)
                        circs_xy(5, circs_total) = temp3(4, looper5)
                        circs_total = circs_total + 1
                        gyt = gyt + 1
                        Form1.progressit(gyt)
                    End If
                Next looper5
                If circs_total > 0 Then scatty(frek)
                waz_ret = False
                Dim looper7 As Integer
                ' Queues the lowest-numbered waiting entry to start the next group; when no
                ' waiting entry is left, the outer loop ends.
                For looper7 = 1 To num
                    If temp3(0, looper7) = 1 Then
                        temp3(0, looper7) = 2
                        waz_ret = True
                        Exit For
                    End If
                Next looper7
                If waz_ret = True Then GoTo next_search
                Exit Do
            Else
                Dim looper8 As Integer
                For looper8 = 1 To num
                    If temp3(0, looper8) = 1 Then
                    End If
                Next looper8
            End If
next_search: 
            ' In target_mode 1 the UI is kept responsive, and the loop stops after this pass
            ' unless automation_write_plot_all_flag is set.
            If target_mode = 1 Then Application.DoEvents()
            If target_mode = 1 And automation_write_plot_all_flag = False Then Exit Do
        Loop 
		Form1.set_progress(False, 0, " ", 0)
	End Sub
	
	''' <summary>
	''' Uses the same read-and-group scheme as sort_dratt, but each entry carries a single radius,
	''' and a queued entry pulls in every waiting entry whose circle overlaps it, so chains of
	''' touching circles become one group.
	''' </summary>
	Private Sub sort_scatt(ByVal frek As Short)
		Dim ax As Single
		Dim i As Short
		Dim check_it As Boolean
		Dim unit_scale As Short
		Dim lng As String
		Dim spot As Short
		' Row 0 holds the state and row 1 holds the radius.
		Dim temp3(1, true_plot_total) As Single
		Dim num As Integer
		Dim temp4(1, true_plot_total) As Double
		unit_scale = plot_unit
		num = 1
		sr = New System.IO.StreamReader(napp_path & "arborcad_file_temp.tmp")
		Dim index As Integer
		Dim waz_ret As Boolean
		Dim laym As String
		Dim ax_btn As Integer
		Dim dis1 As Single
		Dim gyt As Integer
		Dim line_num As Integer = 0
		Dim looper3 As Integer
        Try
        For looper3 = 1 To true_plot_total
LOOPER3_NEXT:            laym = sr.ReadLine
            line_num = line_num + 1
            If true_plot_array(looper3 - 1) <> line_num Then GoTo LOOPER3_NEXT
            If VB.Mid(laym, 3, 1) = "T" Or VB.Mid(laym, 3, 1) = "G" Then
                check_it = True
                mele_txt = get_main_poz(laym, 7)
                dec = get_catty(mele_txt)
                If dec = 0 Or dec > 5 Then check_it = False
                ' With cat_mergar off, only the category equal to cat_mergar_count passes, and
                ' only when cat_merge allows that category.
                If cat_mergar = True Then
                    If dec >= 1 AndAlso dec <= 5 AndAlso cat_merge(dec - 1) = False Then check_it = False
                Else
                    If dec = cat_mergar_count Then
                        If cat_merge(dec - 1) = False Then check_it = False
                    Else
                        check_it = False
                    End If
                End If
                ' Field 16 supplies the radius, so a blank or zero value drops the record.
                mele_txt = get_main_poz(laym, 16)
                If mele_txt = "" Then check_it = False
                If Val(mele_txt) = 0 Then check_it = False
                unloadx(acta_xy(0, looper3))
                unloady(acta_xy(1, looper3))
                If unload_total_x = 0 Then check_it = False
                If unload_total_x > 1 And VB.Mid(laym, 23, 1) = "B" Then check_it = False
                If unload_total_x > 1 And VB.Mid(laym, 23, 1) = "T" And cat_merger2 = False Then check_it = False
                If check_it = True Then
                    For spot = 0 To unload_total_x - 1
                        If temp3.GetUpperBound(1) <= num + 2 Then
                            ReDim Preserve temp3(1, num + 100)
                            ReDim Preserve temp4(1, num + 100)
                        End If
                        
                        temp4(0, num) = unload_xyz_array(0, spot)
                        temp4(1, num) = unload_xyz_array(1, spot)
                        
                        ' For script output in relative mode 2, points are stored as offsets from
                        ' last_tree_x and last_tree_y.
                        If target_mode = 0 And relative = 2 Then
                            temp4(0, num) = temp4(0, num) - last_tree_x
                            temp4(1, num) = temp4(1, num) - last_tree_y
                        End If
                        ' The radius is field 16 times 1000, plus ws_offset when dnp_tpz_ws_type
                        ' is 1, divided by plot_unit; for example 2.5 with no offset and plot_unit
                        ' 1000 gives 2.5.
                        ax = Val(get_main_poz(laym, 16))
                        ax = ax * 1000
                        If dnp_tpz_ws_type = 1 Then ax = ax + ws_offset
                        ax = ax / unit_scale
                        ' With dnp_rpa_meth set to 1, the circle's area pi*r*r is converted into
                        ' the circumradius of a regular polygon with dnp_side2 sides and equal
                        ' area; r = 1 with 4 sides gives about 1.2533.
                        If dnp_rpa_meth = 1 Then ax = get_area_radius(dnp_side2, ax * ax * Math.PI)
                        temp3(1, num) = ax
                        
                        temp3(0, num) = 1
                        num = num + 1
                    Next 
                End If
            End If
        Next looper3 'outer loop3 next
        Finally
        sr.Close()
        End Try
		Dim looper4 As Integer
        ax_btn = 0
		i = 0
		gyt = 0
		Form1.set_progress(True, num, "Merging RPA's", 0)
		Do 
			index = -1
            For looper4 = 1 To num
                If temp3(0, looper4) = 2 Then
                    temp3(0, looper4) = 3
                    ax_btn = looper4
                    index = looper4
                    Exit For
                End If
            Next looper4
			If index = -1 Then
				i = 0
				circs_total = 0
				
				Dim looper6 As Integer
                For looper6 = 1 To num
                    If temp3(0, looper6) = 3 Then circs_total = circs_total + 1
                Next looper6
				' Only rows 0 to 2 are filled below, so rows 3 to 5 stay zero.
				ReDim circs_xy(5, circs_total)
				circs_total = 0
				Dim looper5 As Integer
                For looper5 = 1 To num
                    If temp3(0, looper5) = 3 Then
                        i = i + 1
                        temp3(0, looper5) = 0
                        circs_xy(0, circs_total) = temp4(0, looper5)
                        circs_xy(1, circs_total) = temp4(1, looper5)
                        circs_xy(2, circs_total) = temp3(1, looper5)
                        circs_total = circs_total + 1
                        gyt = gyt + 1
                        Form1.progressit(gyt)
                    End If
                Next looper5
                If circs_total > 0 Then scatty(frek)
                waz_ret = False
                Dim looper7 As Integer
                For looper7 = 1 To num
                    If temp3(0, looper7) = 1 Then
                        temp3(0, looper7) = 2
                        waz_ret = True
                        Exit For
                    End If
                Next looper7
                If waz_ret = True Then GoTo next_search
                Exit Do
            Else
                Dim looper8 As Integer
                For looper8 = 1 To num
                    If temp3(0, looper8) = 1 Then
                        ' Two circles overlap when the distance between their centres is at most
                        ' the sum of their radii, so radii 3 and 2 join at 5 or less. Each newly
                        ' queued entry later pulls in its own neighbours, so a group is every
                        ' circle reachable through overlaps.
                        dis1 = get_distance(temp4(0, index), temp4(1, index), temp4(0, looper8), temp4(1, looper8))
                        If dis1 <= temp3(1, looper8) + temp3(1, index) Then
                            temp3(0, looper8) = 2
                        End If
                    End If
                Next looper8
			End If
next_search: 
			If target_mode = 1 Then Application.DoEvents()
			If target_mode = 1 And automation_write_plot_all_flag = False Then Exit Do
		Loop 
		
		Form1.set_progress(False, 0, " ", 0)
	End Sub
	
	''' <summary>
	''' Traces the outer boundary of the circles in circs_xy by stepping one degree at a time around
	''' the current circle. Whenever another circle covers the stepped point, the walk hops onto
	''' that circle. Every freq-th uncovered point is stored in plxy_array, and plxy_count counts
	''' them.
	''' </summary>
	Private Sub scatty(ByVal freq As Short)
		plxy_count = 0
		Dim nex_dis As Single
		Dim sx As Single
		Dim sy As Single
		Dim hold As Single
		Dim direction_ad As Double
		Dim temp_co_out As Double
		Dim looping As Short
		Dim temp_rad As Single
		Dim c_count As Short
		Dim go_ahead As Boolean
		Dim iter_this As Integer = 0
		temp_rad = 0.0#
		' The walk starts at bearing 270. On each circle, the point is the centre x plus
		' get_ofst_x and the centre y minus get_ofst_y at the current bearing.
		direction_ad = 270
		Dim current_one As Short = 0
		looping = -1
		plxy_count = 0
		c_count = 0
		Dim out_o As Short = 0
		' The starting circle is the one whose point at bearing 270 has the smallest x; with only
		' one circle it is circle 0.
		If circs_total > 1 Then
			temp_co_out = circs_xy(0, 0) + get_ofst_x(270, circs_xy(2, 0))
			
			Dim looper2 As Short
            For looper2 = 1 To circs_total - 1
                sx = circs_xy(0, looper2) + get_ofst_x(270, circs_xy(2, looper2))
                If sx < temp_co_out Then
                    temp_co_out = sx
                    out_o = looper2
                End If
            Next looper2
			
		End If
		
		current_one = out_o
		Do 
			sx = circs_xy(0, current_one) + get_ofst_x(CSng(direction_ad), circs_xy(2, current_one))
			sy = circs_xy(1, current_one) - get_ofst_y(CSng(direction_ad), circs_xy(2, current_one))
			go_ahead = False
			If circs_total > 1 Then
				Dim looper As Short
                For looper = 0 To circs_total - 1
                    If current_one <> looper Then
                        ' looping holds the circle the walk has just left, which is skipped once
                        ' so the walk does not hop straight back to it; the skip then clears.
                        If looping = looper Then
                            looping = -1
                        Else
                            nex_dis = get_distance(sx, sy, circs_xy(0, looper), circs_xy(1, looper))
                            ' On entering a covering circle, the bearing becomes that circle's
                            ' bearing to the point plus one, with the y values negated for
                            ' get_bearingz, so the walk continues past the crossing point.
                            If nex_dis < circs_xy(2, looper) Then
                                direction_ad = get_bearingz(circs_xy(0, looper), circs_xy(1, looper) * -1, sx, sy * -1)
                                go_ahead = True
                                direction_ad = direction_ad + 1
                                looping = current_one
                                current_one = looper
                                Exit For
                            End If
                        End If
                    End If
                Next looper
			End If
			' Covered points are never stored. c_count keeps only every freq-th free point, so
			' freq 1 or less keeps all of them, and freq 3 keeps the 3rd, 6th and so on.
			If go_ahead = False Then
				c_count = c_count + 1
				If c_count >= freq Then
					c_count = 0
					' plxy_array grows by 500 columns once fewer than three spare columns remain.
					If plxy_array.GetUpperBound(1) <= plxy_count + 2 Then
						ReDim Preserve plxy_array(1, plxy_count + 500)
					End If
					plxy_array(0, plxy_count) = sx
					plxy_array(1, plxy_count) = sy
					plxy_count = plxy_count + 1
				End If
			End If
			iter_this = iter_this + 1
			
			
			' The walk ends when it is back on the starting circle with a bearing of 264 to 269,
			' just short of its starting 270. The window spans several degrees because after a hop
			' the bearing can be fractional or advance by two. The 90000-step limit ends a walk
			' that never returns.
			If current_one = out_o AndAlso (direction_ad >= 264 And direction_ad <= 269) Then
				'exit loop
				Exit Do
			Else
				direction_ad = direction_ad + 1
				' Int keeps a value such as 359.5 from wrapping early; 360.5 becomes 0.5.
				If Int(direction_ad) > 359 Then direction_ad = direction_ad - 360
				If current_one = out_o AndAlso (direction_ad >= 264 And direction_ad <= 269) Then
					Exit Do
				End If
				If iter_this = 90000 Then
					Exit Do
				End If
			End If
		Loop 
		Dim laym As String
		Dim lop As Short
		Dim oret_len As Boolean
		' Script output selects the layer, then writes a pline whose first vertex is followed by W
		' and dflw_siza twice, and closes it with c. Only relative modes 0 and 2 write anything.
		If target_mode = 0 Then
			laym = hooray(lay_rpa22_line, layc_rpa22_line, layct_rpa22_line)
			If laym <> "" Then sw_scr.Write(laym)
			oret_len = False
			If relative = 0 Then
				sw_scr.Write("pline" & nl)
                For dec = 0 To plxy_count - 1
                    sw_scr.Write(plxy_array(0, dec) & "," & plxy_array(1, dec) & nl)
                    If oret_len = False Then
                        sw_scr.Write("W" & nl)
                        sw_scr.Write(dflw_siza & nl)
                        sw_scr.Write(dflw_siza & nl)
                    End If
                    oret_len = True
                Next dec
				sw_scr.Write("c")
				sw_scr.Write(nl)
			End If
			If relative = 2 Then
				sw_scr.Write("pline" & nl)
                For dec = 0 To plxy_count - 1
                    ' Each vertex is written as a delta from the previous point: after (10,5),
                    ' wob_x is -10 and wob_y is -5, so (12,8) is written as @2,3. The first vertex
                    ' uses whatever wob_x and wob_y hold on entry.
                    wob_x = wob_x + plxy_array(0, dec)
                    wob_y = wob_y + plxy_array(1, dec)
                    sw_scr.Write("@" & wob_x & "," & wob_y & nl)
                    wob_x = plxy_array(0, dec) * -1
                    wob_y = plxy_array(1, dec) * -1
                    If oret_len = False Then
                        sw_scr.Write("W" & nl)
                        sw_scr.Write(dflw_siza & nl)
                        sw_scr.Write(dflw_siza & nl)
                    End If
                    oret_len = True
                Next dec
				sw_scr.Write("c")
				sw_scr.Write(nl)
			End If
		End If
		' In target_mode 1 the points stay in plxy_array and plxy_count, and do_scatt is called
		' instead of writing script text.
		If target_mode = 1 Then do_scatt()
	End Sub
	
	''' <summary>
	''' When autolayinstall is set, adds layer LAY to the open drawing through acaddoc and gives it
	''' colour layct. plot_error_type records the step reached (1, 2 or 3) and is reset to 0 only on
	''' success, because an error jumps to check_err and returns with that step value left in place.
	''' </summary>
	Friend Sub hooray_FULL(ByVal LAY As String, ByVal layc As Short, ByVal layct As Short)
		Dim dod1 As Object
		Dim dod2 As Object
		plot_error_item = "Install Automation Layers"
		plot_error_type = 1
		On Error GoTo check_err
		If autolayinstall = True Then
			plot_error_type = 2
            dod1 = acaddoc.Layers.Add(LAY)
			anObj = dod1
			plot_error_type = 3
			anObj.Color = layct
		End If
		plot_error_type = 0
		Exit Sub
check_err: 
	End Sub
	
	''' <summary>
	''' A layc of -1 means the colour comes from the layer, so layct is used instead; the pen and
	''' brush always end up with the same colour.
	''' </summary>
	Friend Sub hooray_bit(ByVal LAY As String, ByVal layc As Short, ByVal layct As Short)
        If layc = -1 Then
            gp_pen.Color = match_acada_colour(layct)
            gp_brush.Color = gp_pen.Color
        Else
            gp_pen.Color = match_acada_colour(layc)
            gp_brush.Color = gp_pen.Color
        End If
	End Sub
	
	''' <summary>
	''' A regular polygon splits into num_points triangles, each with area
	''' 0.5*r*r*sin(360/num_points). Solving for r gives the circumradius; for example 4 points and
	''' area 2 give r = 1. num_points must be at least 3 for a meaningful result.
	''' </summary>
	Friend Function get_area_radius(ByVal num_points As Short, ByVal areea As Single) As Single
		
		Dim b1 As Single
        b1 = areea / num_points
		Dim ang As Single
		ang = 360 / num_points
		Dim aa As Single
		aa = System.Math.Sqrt((b1 / (System.Math.Sin(ang * 0.017453292519943295) * 0.5)))
		Return aa
	End Function
	
	''' <summary>
	''' Builds script text that, when autolayinstall is set, first creates LAY with colour layct,
	''' then makes LAY current and sets the object colour to layc, or to bylayer when layc is -1.
	''' Each command is followed by nl.
	''' </summary>
	Friend Function hooray(ByVal LAY As String, ByVal layc As Short, ByVal layct As Short) As String
		Dim lank As String
		lank = ""
		If autolayinstall = True Then
			lank = lank & "-layer" & nl
			lank = lank & "new" & nl
			lank = lank & LAY & nl
			lank = lank & "color" & nl
            lank = lank & CStr(layct) & nl
            lank = lank & LAY & nl
			lank = lank & nl
		End If
		lank = lank & "-layer" & nl
		lank = lank & "set" & nl
		lank = lank & LAY & nl
		lank = lank & nl
        If layc <> -1 Then
            lank = lank & "-color" & nl
            lank = lank & layc & nl
        Else
            lank = lank & "-color" & nl
            lank = lank & "bylayer" & nl
		End If
        Return lank
	End Function
	
	''' <summary>
	''' Sets ret_lay, ret_layc and ret_layct for one element type. By default the layer is slay, the
	''' object colour is bylayer (-1), and the layer colour is scol. sl and sc are the category
	''' layer and colour, which the set_ae_lay and set_aec_lay flags switch to.
	''' </summary>
	Friend Sub dude(ByVal kat As Short, ByVal sl As String, ByVal sc As Short, ByVal slay As String, ByVal scol As Short)
		ret_lay = slay
		ret_layc = -1
		ret_layct = scol
		If pref_add_mult_cls = True And kat <> 0 Then
			If pref_add_mult_clz_num = False Then
                ' Appends the category as a digit, so kat 2 gives slay_2.
                ret_lay = ret_lay & "_" & Chr(49 + kat - 1)
            Else
				' In name mode, categories 1 to 4 append their cat_tnamesa entry and any other
				' nonzero kat appends _S.
				If kat > 0 And kat < 5 Then
					If kat = 1 Then ret_lay = ret_lay & "_" & cat_tnamesa(0)
					If kat = 2 Then ret_lay = ret_lay & "_" & cat_tnamesa(1)
					If kat = 3 Then ret_lay = ret_lay & "_" & cat_tnamesa(2)
					If kat = 4 Then ret_lay = ret_lay & "_" & cat_tnamesa(3)
                Else
                    ret_lay = ret_lay & "_S"
				End If
			End If
		End If
		
		If set_ae_lay = True Then
			ret_lay = sl
			ret_layc = scol
			ret_layct = sc
		End If
		
		' set_aec_lay is tested after set_ae_lay, so when both are on its values win.
		If set_aec_lay = True Then
			ret_lay = sl
			ret_layc = sc
			ret_layct = sc
		End If
	End Sub
	
	Private Function get_broom_name(ByVal ratt As Short) As String
		' Categories 0 and 5 share ec_layer; any value outside 0 to 5 returns an empty name, just
		' as get_broom_col returns -1.
		If ratt = 0 Then Return ec_layer
		If ratt = 1 Then Return ac_layer
		If ratt = 2 Then Return bc_layer
		If ratt = 3 Then Return cc_layer
		If ratt = 4 Then Return dc_layer
		If ratt = 5 Then Return ec_layer
		Return ""
	End Function
	
	Private Function get_broom_col(ByVal ratt As Short) As Short
        If ratt = 0 Then Return ec_layer_col
        If ratt = 1 Then Return ac_layer_col
        If ratt = 2 Then Return bc_layer_col
        If ratt = 3 Then Return cc_layer_col
        If ratt = 4 Then Return dc_layer_col
        If ratt = 5 Then Return ec_layer_col
        Return -1
    End Function
	
	''' <summary>
	''' Chooses the category's layer and colour, then fills one layer/colour/layer-colour triple for
	''' each element type drawn for that category. Other drawing code reads these module-level
	''' values, so this must run before drawing a category.
	''' </summary>
	Friend Sub load_layer_deff(ByVal catt As Short)
		Dim t_lab As String
		Dim t_layc As Short
		
		t_lab = get_broom_name(catt)
		t_layc = get_broom_col(catt)
		' Codes 100 to 106 replace the category layer with a fixed special layer.
		If catt = 100 Then t_lab = Stump_layer : t_layc = Stump_layer_col
		If catt = 101 Then t_lab = Missing_layer : t_layc = Missing_layer_col
		If catt = 102 Then t_lab = Reference_layer : t_layc = Reference_layer_col
		If catt = 103 Then t_lab = Shrub_layer : t_layc = Shrub_layer_col
		If catt = 104 Then t_lab = Woodland_layer : t_layc = Woodland_layer_col
		If catt = 105 Then t_lab = Small_Tree_layer : t_layc = Small_Tree_layer_col
		If catt = 106 Then t_lab = Hedgerow_layer : t_layc = Hedgerow_layer_col
		
		' For codes 100 and above, the donut always uses bylayer colour; for ordinary categories,
		' set_ae_lay or set_aec_lay switches it to the category colour.
		If catt >= 100 Then
			lay_cat_donut = t_lab
			layc_cat_donut = -1
			layct_cat_donut = t_layc
		Else
			lay_cat_donut = t_lab
			layc_cat_donut = -1
			layct_cat_donut = t_layc
			If set_ae_lay = True Then
				lay_cat_donut = t_lab
				layc_cat_donut = t_layc
				layct_cat_donut = t_layc
			End If
			If set_aec_lay = True Then
				lay_cat_donut = t_lab
				layc_cat_donut = t_layc
				layct_cat_donut = t_layc
			End If
		End If
		
		' For codes 100 and above, the first text line stays on t_layer unchanged; otherwise dude
		' applies the category rules.
		If catt >= 100 Then
			lay_line1_text = t_layer
			layc_line1_text = -1
			layct_line1_text = t_layer_col
		Else
			dude(catt, t_lab, t_layc, t_layer, t_layer_col)
			lay_line1_text = ret_lay
			layc_line1_text = ret_layc
			layct_line1_text = ret_layct
			If set_txt_lay = True Then layc_line1_text = t_layc
		End If
		' Each element type below gets its layer through dude from its own base layer and colour.
		' Some set_* flags then force its explicit colour to the category colour t_layc. dude also
		' receives codes of 100 and above, so its suffix rules apply to them as well.
		dude(catt, t_lab, t_layc, can_layer, can_layer_col)
		lay_canopy_line = ret_lay
		layc_canopy_line = ret_layc
		layct_canopy_line = ret_layct
		If set_cic_lay = True Then layc_canopy_line = t_layc
		
		dude(catt, t_lab, t_layc, cau_layer, canux_layer_col)
		lay_ucanopy_line = ret_lay
		layc_ucanopy_line = ret_layc
		layct_ucanopy_line = ret_layct
		
		dude(catt, t_lab, t_layc, nsewa_layer, nsewa_layer_col)
		lay_axiss_line = ret_lay
		layc_axiss_line = ret_layc
		layct_axiss_line = ret_layct
		If set_ax_lay = True Then layc_axiss_line = t_layc
		
		
		dude(catt, t_lab, t_layc, fsb_layer, fsb_layer_col)
		lay_fsb_line = ret_lay
		layc_fsb_line = ret_layc
		layct_fsb_line = ret_layct
		' set_ax_lay controls both the axis lines and the fsb lines.
		If set_ax_lay = True Then layc_fsb_line = t_layc
		
		dude(catt, t_lab, t_layc, cah_layer, canh_layer_col)
		lay_canopy_hatch = ret_lay
		layc_canopy_hatch = ret_layc
		layct_canopy_hatch = ret_layct
		
		dude(catt, t_lab, t_layc, s2_layer, s2_layer_col)
		lay_remove_symbol = ret_lay
		layc_remove_symbol = ret_layc
		layct_remove_symbol = ret_layct
		
		dude(catt, t_lab, t_layc, s1_layer, s11_layer_col)
		lay_retain_symbol = ret_lay
		layc_retain_symbol = ret_layc
		layct_retain_symbol = ret_layct
		
		dude(catt, t_lab, t_layc, dia_layer, dia_layer_col)
		lay_dia_circle = ret_lay
		layc_dia_circle = ret_layc
		layct_dia_circle = ret_layct
		If set_dc_lay = True Then layc_dia_circle = t_layc
		
		dude(catt, t_lab, t_layc, cou_layer, co_layer_col)
		lay_cat_circle = ret_lay
		layc_cat_circle = ret_layc
		layct_cat_circle = ret_layct
		
		dude(catt, t_lab, t_layc, pd1x_layer, pd1x_layer_col)
		layx_rpa_circle = ret_lay
		laycx_rpa_circle = ret_layc
		layctx_rpa_circle = ret_layct
		
		dude(catt, t_lab, t_layc, pd20_layer, pd20_layer_col)
		lay_rpa20_circle = ret_lay
		layc_rpa20_circle = ret_layc
		layct_rpa20_circle = ret_layct
		
		dude(catt, t_lab, t_layc, pdb2_layer, pdb2_layer_col)
		lay_rpab2_circle = ret_lay
		layc_rpab2_circle = ret_layc
		layct_rpab2_circle = ret_layct
		
		dude(catt, t_lab, t_layc, pd22_layer, pd22_layer_col)
		lay_rpa22_line = ret_lay
		layc_rpa22_line = ret_layc
		layct_rpa22_line = ret_layct
		
		dude(catt, t_lab, t_layc, pdm_layer, pdm_layer_col)
		lay_mer_line = ret_lay
		layc_mer_line = ret_layc
		layct_mer_line = ret_layct
		
		dude(catt, t_lab, t_layc, sss_layer, ss_layer_col)
		lay_shadow_line = ret_lay
		layc_shadow_line = ret_layc
		layct_shadow_line = ret_layct
		
		dude(catt, t_lab, t_layc, uss_layer, uss_layer_col)
		lay_ushadow_line = ret_lay
		layc_ushadow_line = ret_layc
		layct_ushadow_line = ret_layct
		
		dude(catt, t_lab, t_layc, group_layer, group_layer_col)
		lay_boundary_line = ret_lay
		layc_boundry_line = ret_layc
		layct_boundary_line = ret_layct
		If set_bl_lay = True Then layc_boundry_line = t_layc
		
	End Sub
	
	''' <summary>
	''' Returns True for any negative code and for 17, 98, 99, 144 and 145.
	''' </summary>
	Friend Function skx(ByVal fcvh As Short) As Boolean
		skx = False
		If fcvh < 0 Or fcvh = 17 Or fcvh = 98 Or fcvh = 99 Or fcvh = 145 Or fcvh = 144 Then skx = True
	End Function
	
	''' <summary>
	''' Same pattern as skx with 18, 100, 101, 144 and 146, so 144 and every negative code satisfy
	''' both tests.
	''' </summary>
	Friend Function sky(ByVal fcvh As Short) As Boolean
		sky = False
		If fcvh < 0 Or fcvh = 18 Or fcvh = 100 Or fcvh = 101 Or fcvh = 146 Or fcvh = 144 Then sky = True
	End Function
End Module
