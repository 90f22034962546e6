' Draws arcs, lines, closed polylines and hatches into the drawing through the late-bound mospace
' object, and builds plain-text key and layer reports. Each drawing routine first sets
' plot_error_item, then sets plot_error_type to a phase code before each step. On any error it
' jumps to its end label, and only on success does it reset the code to 0, so callers check
' plot_error_type after every call and stop at the first failure. The entity just made is left in
' the shared anObj, and the shared startPoint and endPoint arrays carry coordinates into mospace.
' The module field dec is the loop counter for several routines, and tp is the shared buffer that
' the text routines build into.
Partial Module res_mod

    ''' <summary>
    ''' These three values are always passed together, in this order, as the layer arguments to
    ''' hooray_FULL and set_obj_layer in do_scatt.
    ''' </summary>
    Dim layc_mer_line As Short
    Dim layct_mer_line As Short
    Dim lay_mer_line As String

    ''' <summary>
    ''' Size value handed to scatterr by do_scatt.
    ''' </summary>
    Private dflw_siza As Single
    Friend picked_x As Double
    Friend picked_y As Double

    ''' <summary>
    ''' Loop counter shared by draw_automation_insets, draw_poly_array and draw_shadoww, so each
    ''' call overwrites whatever value another left in it; its value must not be relied on across
    ''' calls.
    ''' </summary>
    Private dec As Short

    ''' <summary>
    ''' Adds an arc centred at (sl_x, sl_y) with radius rag. sta and ena arrive in degrees and are
    ''' converted to radians here, so 90 becomes 90 × 3.141592 / 180 ≈ 1.570796.
    ''' </summary>
    Friend Sub draw_arc(ByVal sl_x As Double, ByVal sl_y As Double, ByVal sta As Double, ByVal ena As Double, ByVal rag As Double)
        plot_error_item = "Draw Automation Arc"
        plot_error_type = 1 ' instance creation.
        ' On error, control jumps to L0 with plot_error_type still holding the phase that failed:
        ' 1 while the centre is set up, 2 during Addarc, 3 while the linetype is set.
        On Error GoTo L0

        ' The centre goes into the shared startPoint array with z = 0, so the arc lies flat in the
        ' XY plane.
        startPoint(0) = sl_x
        startPoint(1) = sl_y
        startPoint(2) = 0

        sta = (sta * 3.141592) / 180
        ena = (ena * 3.141592) / 180

        plot_error_type = 2 ' action.

        anObj = mospace.Addarc(startPoint, rag, sta, ena)

        plot_error_type = 3 ' property.

        ' With linetype bylayer the arc takes its linetype from the layer it ends up on.
        anObj.linetype = "bylayer"

        plot_error_type = 0
        Exit Sub
L0:
    End Sub

    ''' <summary>
    ''' Adds a straight line from (sl_x, sl_y) to (dl_x, dl_y) at z = 0 through the shared
    ''' startPoint and endPoint arrays. Its error phases match draw_arc, and on success the line is
    ''' left in anObj.
    ''' </summary>
    Friend Sub draw_line(ByVal sl_x As Double, ByVal sl_y As Double, ByVal dl_x As Double, ByVal dl_y As Double)
        plot_error_item = "Draw Automation Line"
        plot_error_type = 1 ' instance creation.
        On Error GoTo L0

        startPoint(0) = sl_x
        startPoint(1) = sl_y
        startPoint(2) = 0
        endPoint(0) = dl_x
        endPoint(1) = dl_y
        endPoint(2) = 0

        plot_error_type = 2 ' action.

        anObj = mospace.Addline(startPoint, endPoint)

        plot_error_type = 3 ' property.

        anObj.linetype = "bylayer"

        plot_error_type = 0
        Exit Sub
L0:
    End Sub

    ''' <summary>
    ''' The inset lines are measured from sl_x and sl_y.
    ''' </summary>
    Friend Sub draw_automation_insets(ByVal sl_x As Double, ByVal sl_y As Double, ByVal v_lay As String, ByVal v_layc As Short, ByVal v_layct As Short)

        ' Rows of inset_plot are read in triples (0–2, 3–5, … 33–35), giving 12 groups. A group
        ' whose six coordinates are all zero is treated as empty and skipped.
        For dec = 0 To 35 Step 3

            If inset_plot(dec, 0) <> 0 Or _
                inset_plot(dec, 1) <> 0 Or _
                inset_plot(dec + 1, 0) <> 0 Or _
                inset_plot(dec + 1, 1) <> 0 Or _
                inset_plot(dec + 2, 0) <> 0 Or _
                inset_plot(dec + 2, 1) <> 0 _
                Then


                ' Each group becomes two lines that share the middle row as a common end: middle
                ' to first, then middle to third, each followed by set_obj_layer. For example,
                ' rows (0,5), (0,0), (5,0) with origin (100,200) give the lines
                ' (100,200)–(100,205) and (100,200)–(105,200).
                draw_line(sl_x + inset_plot(dec + 1, 0), sl_y + inset_plot(dec + 1, 1), sl_x + inset_plot(dec, 0), sl_y + inset_plot(dec, 1))

                ' A failure in any draw or layer call jumps to label 1 and ends the whole routine,
                ' so later groups are not drawn and plot_error_type stays nonzero for the caller.
                If plot_error_type <> 0 Then
                    GoTo 1
                End If

                set_obj_layer(v_lay, v_layc, v_layct)

                If plot_error_type <> 0 Then
                    GoTo 1
                End If

                draw_line(sl_x + inset_plot(dec + 1, 0), sl_y + inset_plot(dec + 1, 1), sl_x + inset_plot(dec + 2, 0), sl_y + inset_plot(dec + 2, 1))

                If plot_error_type <> 0 Then
                    GoTo 1
                End If
                set_obj_layer(v_lay, v_layc, v_layct)

                If plot_error_type <> 0 Then
                    GoTo 1
                End If
            End If
        Next
1:
    End Sub

    ''' <summary>
    ''' Draws a closed boundary polyline and then a hatch filling it. The Byte result is 0 on every
    ''' path, success included, so status must be read from plot_error_type.
    ''' </summary>
    Friend Function draw_poly_hatch_array(ByVal sl_x As Double, _
                                                ByVal sl_y As Double, _
                                                ByVal offset As Short) As Byte

        Dim ourHatch As Object
        Dim ourPLine As Object
        Dim patternName As String = "ANSI31"
        Dim associativity As Long = 0
        Dim patternType As Boolean = True

        ' The boundary is the closed polyline through preview_plot_array from row offset, put on
        ' the plot's current layer; anObj is then the hatch.
        draw_poly_array(sl_x, sl_y, offset, 0, 0)
        p_done()
        ' If the boundary could not be made, stop before any hatch is created; plot_error_type
        ' keeps the boundary's failure phase.
        If plot_error_type <> 0 Then Return 0
        ' The polyline is kept here because anObj is reassigned to the hatch later and the hatch
        ' needs the polyline as its loop.
        ourPLine = anObj
        plot_error_item = "Draw Automation Hatch"
        plot_error_type = 2 ' action.
        ' From here a failure leaves plot_error_type at 2 and anObj still pointing at the
        ' polyline, because anObj switches to the hatch only after Evaluate succeeds.
        On Error GoTo L0

        ourHatch = mospace.AddHatch(associativity, patternName, patternType)

        Dim objArray1(0) As Object

        objArray1(0) = ourPLine

        ' AppendOuterLoop takes an array of objects. Here the one closed polyline forms the whole
        ' outer boundary, and Evaluate then computes the fill inside it.
        ourHatch.AppendOuterLoop(objArray1)

        ourHatch.Evaluate()

        anObj = ourHatch
        plot_error_type = 0
L0:
    End Function

    ''' <summary>
    ''' Builds a closed lightweight polyline from 360 consecutive rows of preview_plot_array
    ''' starting at row offset. It reads each x/y pair from columns zof and zof + 1 and shifts it by
    ''' (sl_x, sl_y). A nonzero wiggy becomes a constant width on every segment.
    ''' </summary>
    Friend Sub draw_poly_array(ByVal sl_x As Double, _
                               ByVal sl_y As Double, _
                               ByVal offset As Short, _
                                ByVal wiggy As Single, _
                                ByVal zof As Short)

        ' The 740 slots hold up to 370 x/y pairs; the loop below fills at most 720 of them (360
        ' rows).
        Dim polyp(739) As Double
        Dim nowx As Double
        Dim nowy As Double

        plot_error_item = "Draw Automation Polyline Array"
        plot_error_type = 1 ' instance creation.
        On Error GoTo L0

        ' create a  polyline with a coord array out of this array

        Dim pair As Short = 0

        For dec = offset To offset + 359

            ' A row whose pair is (-1, -1) marks an unused point and is left out, so the polyline
            ' joins the kept points on either side of it.
            If preview_plot_array(dec, 0 + zof) = -1 And preview_plot_array(dec, 1 + zof) = -1 Then
                Continue For
            End If

            nowx = sl_x + preview_plot_array(dec, 0 + zof)
            nowy = sl_y + preview_plot_array(dec, 1 + zof)
            polyp(pair) = nowx
            polyp(pair + 1) = nowy
            ' pair counts the doubles written, which is twice the vertex count; for example, 357
            ' kept rows give pair = 714.
            pair = pair + 2
        Next

        ' Trimming to the filled length keeps the unfilled trailing zeros out of the coordinate
        ' array, so they do not become extra vertices at (0,0).
        ReDim Preserve polyp(pair - 1)

        plot_error_type = 2 ' action.


        anObj = mospace.Addlightweightpolyline(polyp)

        ' Closing adds the segment from the last vertex back to the first. This step still runs
        ' under phase 2.
        anObj.closed = True
        plot_error_type = 7 ' property.

        If wiggy <> 0 Then
            ' Widths are set per segment index from 0 to vertex count minus 1, which in a closed
            ' polyline includes the closing segment; with pair = 714 that is segments 0 to 356.
            For dec = 0 To pair / 2 - 1
                anObj.setwidth(dec, wiggy, wiggy)
            Next dec

            plot_error_type = 9 ' method.

            ' Update refreshes the polyline after the width changes.
            anObj.update()

        End If

        plot_error_type = 3 ' property.
        anObj.linetype = "bylayer"
        plot_error_type = 0
        Exit Sub
L0:
    End Sub

    ''' <summary>
    ''' Draws a closed three-point polyline through (sl_x, sl_y), (sl_ex, sl_ey) and (sl_nwx,
    ''' sl_nwy), with one edge bowed into an arc, and optionally gives every edge the width wiggy.
    ''' </summary>
    Friend Sub draw_shadoww(ByVal sl_x As Double, _
                                ByVal sl_y As Double, _
                                ByVal sl_ex As Double, _
                                ByVal sl_ey As Double, _
                                ByVal sl_nwx As Double, _
                                ByVal sl_nwy As Double, _
                                ByVal wiggy As Single, _
                                ByVal zof As Short)

        plot_error_item = "Draw Automation Shadow Polyline"
        plot_error_type = 1 ' instance creation.
        Dim pair As Short = 0
        On Error GoTo L0

        Dim polyp(5) As Double

        polyp(0) = sl_x
        polyp(1) = sl_y
        polyp(2) = sl_ex
        polyp(3) = sl_ey
        polyp(4) = sl_nwx
        polyp(5) = sl_nwy

        plot_error_type = 2 ' action.

        anObj = mospace.Addlightweightpolyline(polyp)
        anObj.closed = True
        ' A bulge on vertex index 1 curves the segment that starts at the second point, which is
        ' the edge from (sl_ex, sl_ey) to (sl_nwx, sl_nwy); the other two edges stay straight.
        anObj.SetBulge(1, 0.6681786379192989)


        anObj.Update()

        plot_error_type = 7 ' property.

        If wiggy <> 0 Then
            ' A closed three-point polyline has three segments, so indices 0 to 2 cover every
            ' edge, the closing one included.
            For dec = 0 To 2
                anObj.setwidth(dec, wiggy, wiggy)
            Next dec

            plot_error_type = 9 ' method.

            anObj.update()

        End If

        plot_error_type = 3 ' property.
        anObj.linetype = "bylayer"
        plot_error_type = 0
        Exit Sub
L0:
    End Sub

    ''' <summary>
    ''' Runs three steps in order: layer set-up with hooray_FULL, then scatterr with dflw_siza, then
    ''' set_obj_layer with the same layer values. It returns at the first step that leaves
    ''' plot_error_type nonzero.
    ''' </summary>
    Friend Sub do_scatt()

        ' set up the layer. paper space in case.

        hooray_FULL(lay_mer_line, layc_mer_line, layct_mer_line)

        If plot_error_type <> 0 Then
            Exit Sub
        End If
        scatterr(dflw_siza)

        If plot_error_type <> 0 Then
            Exit Sub
        End If


        set_obj_layer(lay_mer_line, layc_mer_line, layct_mer_line)


        If plot_error_type <> 0 Then
            Exit Sub
        End If

    End Sub

    ''' <summary>
    ''' Builds the key text from namebase entries 1 to namebase_count - 1. Entry 0 is never listed,
    ''' so fewer than 2 entries gives an empty string. Only juba = 0 produces text; any other value
    ''' returns an empty string.
    ''' </summary>
    Friend Function get_key_desc(ByVal juba As Byte) As String

        If namebase_count < 2 Then
            Return ""
        End If

        If juba = 0 Then

            tp = ""

            ' For each entry, every ticked Form1 checkbox adds its own tab-separated line in this
            ' fixed order: kf_alc gives columns 2,0,1; kf_cl gives 1,0; kf_lc gives 0,1; kf_al
            ' gives 2,0. With namebase_count = 3 and kf_cl and kf_lc ticked, the result has four
            ' lines grouped by entry.
            For tree As Short = 1 To namebase_count - 1
                If Form1.kf_alc.CheckState = CheckState.Checked Then
                    tp = tp & namebase(2, tree) & vbTab & namebase(0, tree) & vbTab & namebase(1, tree) & nl

                End If

                If Form1.kf_cl.CheckState = CheckState.Checked Then
                    tp = tp & namebase(1, tree) & vbTab & namebase(0, tree) & nl
                End If

                If Form1.kf_lc.CheckState = CheckState.Checked Then
                    tp = tp & namebase(0, tree) & vbTab & namebase(1, tree) & nl
                End If

                If Form1.kf_al.CheckState = CheckState.Checked Then
                    tp = tp & namebase(2, tree) & vbTab & namebase(0, tree) & nl
                End If
            Next
            Return tp

        ElseIf juba = 1 Then

        End If
        Return ""
    End Function

    ''' <summary>
    ''' Returns a fixed text report: a heading and notes, then each layer name in upper case
    ''' followed by its description. Every layer name variable must hold a string when this runs,
    ''' because ToUpper on Nothing throws and there is no error handler here.
    ''' </summary>
    Friend Function get_layer_desc() As String

        tp = "LAYER NAME DESCRIPTIONS." & nl & nl & nl

        tp = tp & "------------------------------" & nl

        tp = tp & "Notes:" & nl & nl

        ' Chr(39) is the apostrophe, used to quote the suffixes '_1', '_2' and '_3'.
        tp = tp & "Layer Names may be sub-divided with the addition of " & Chr(39) & "_1" & Chr(39) & _
                    "  " & Chr(39) & "_2" & Chr(39) & "  " & Chr(39) & "_3" & Chr(39) & " etc onto the name " & nl

        tp = tp & "(these correspond to Categories where " & Chr(39) & "_1" & Chr(39) & " =category A   " & _
                    Chr(39) & "_2" & Chr(39) & " =category B  etc)." & nl

        tp = tp & nl

        tp = tp & "Some Layers may not be used." & nl

        tp = tp & nl

        tp = tp & "Layer Names are shown in upper case." & nl
        tp = tp & nl
        tp = tp & "------------------------------" & nl
        tp = tp & nl
        ' Every entry from here on has the same shape: the name, a newline, the description, then
        ' three newlines, so two blank lines separate each entry from the next.
        tp = tp & can_layer.ToUpper & nl
        tp = tp & "The existing Canopy Extents."
        tp = tp & nl & nl
        tp = tp & nl
        tp = tp & cah_layer.ToUpper & nl
        tp = tp & "The existing canopy Hatch."
        tp = tp & nl & nl
        tp = tp & nl

        tp = tp & cau_layer.ToUpper & nl
        tp = tp & "The Ultimate Canopy Extents."
        tp = tp & nl & nl
        tp = tp & nl

        tp = tp & ac_layer.ToUpper & nl
        tp = tp & "The coloured filled Donut for the Category."
        tp = tp & nl & nl
        tp = tp & nl

        tp = tp & nsewa_layer.ToUpper & nl
        tp = tp & "The existing canopy axis lines (north, south, east, west)."
        tp = tp & nl & nl
        tp = tp & nl

        tp = tp & fsb_layer.ToUpper & nl
        tp = tp & "The First Significant branch height & bearing."
        tp = tp & nl & nl
        tp = tp & nl

        tp = tp & t_layer.ToUpper & nl
        tp = tp & "The Tag text (and all other text if plotted using AutoCAD LT)."
        tp = tp & nl & nl
        tp = tp & nl

        tp = tp & pd1x_layer.ToUpper & nl
        tp = tp & "The RPA base circle (calculated using RPR radius)."
        tp = tp & nl & nl
        tp = tp & nl

        tp = tp & pd20_layer.ToUpper & nl
        tp = tp & "The RPA 20% base circle (calculated using 20% of the RPR radius)."
        tp = tp & nl & nl
        tp = tp & nl

        tp = tp & pdb2_layer.ToUpper & nl
        tp = tp & "The 2nd RPA base circle (calculated using RPR radius and a displacement)."
        tp = tp & nl & nl
        tp = tp & nl

        tp = tp & pd22_layer.ToUpper & nl
        tp = tp & "The adjustable Polyline (initally based upon the RPA base circle)."
        tp = tp & nl & nl
        tp = tp & nl

        tp = tp & pdm_layer.ToUpper & nl
        tp = tp & "The adjustable Polyline based upon the merged RPA circles."
        tp = tp & nl & nl
        tp = tp & nl

        tp = tp & cou_layer.ToUpper & nl
        tp = tp & "The circle which surrounds the coloured category Donut (normally black)."
        tp = tp & nl & nl
        tp = tp & nl

        tp = tp & s1_layer.ToUpper & nl
        tp = tp & "The Retain Symbol."
        tp = tp & nl & nl
        tp = tp & nl

        tp = tp & s2_layer.ToUpper & nl
        tp = tp & "The Remove Symbol."
        tp = tp & nl & nl
        tp = tp & nl

        tp = tp & group_layer.ToUpper & nl
        tp = tp & "Group Boundary Lines (colour may signify category)."
        tp = tp & nl & nl
        tp = tp & nl

        tp = tp & key_layer.ToUpper & nl
        tp = tp & "The legend or key."
        tp = tp & nl & nl
        tp = tp & nl

        tp = tp & sss_layer.ToUpper & nl
        tp = tp & "Shadow Extents based upon the existing Height value."
        tp = tp & nl & nl
        tp = tp & nl

        tp = tp & uss_layer.ToUpper & nl
        tp = tp & "Shadow Extents based upon an ultimate Height value."
        tp = tp & nl & nl
        tp = tp & nl

        tp = tp & dia_layer.ToUpper & nl
        tp = tp & "The circle which represents the stem Diameter."
        tp = tp & nl & nl
        tp = tp & nl

        tp = tp & grouph_layer.ToUpper & nl
        tp = tp & "Group Boundary Line Hatch."
        tp = tp & nl & nl
        tp = tp & nl

        tp = tp & ssha_layer.ToUpper & nl
        tp = tp & "Existing Shadow Extents Hatch."
        tp = tp & nl & nl
        tp = tp & nl

        tp = tp & uc_tcp_layer.ToUpper & nl
        tp = tp & "Final TCP layout for Existing Canopy Extents."
        tp = tp & nl & nl
        tp = tp & nl

        tp = tp & ussh_layer.ToUpper & nl
        tp = tp & "Ultimate Shadow Extents Hatch."
        tp = tp & nl & nl
        tp = tp & nl

        tp = tp & cauh_layer.ToUpper & nl
        tp = tp & "Final TCP layout for Ultimate Canopy Extents."
        tp = tp & nl & nl
        tp = tp & nl

        tp = tp & tcp_rpa_1h_layer.ToUpper & nl
        tp = tp & "Root Protection Area Hatch."
        tp = tp & nl & nl
        tp = tp & nl


        tp = tp & group_text_layer.ToUpper & nl
        tp = tp & "Group Boundary Line Text."
        tp = tp & nl & nl
        tp = tp & nl

        tp = tp & sp1_layer.ToUpper & nl
        tp = tp & "Spare Layer."
        tp = tp & nl & nl
        tp = tp & nl

        tp = tp & sp22_layer.ToUpper & nl
        tp = tp & "Spare Layer."
        tp = tp & nl & nl
        tp = tp & nl

        tp = tp & Stump_layer.ToUpper & nl
        tp = tp & "Stump object Layer."
        tp = tp & nl & nl
        tp = tp & nl

        tp = tp & Missing_layer.ToUpper & nl
        tp = tp & "Missing Trees object Layer."
        tp = tp & nl & nl
        tp = tp & nl

        tp = tp & Reference_layer.ToUpper & nl
        tp = tp & "User definable Reference object Layer."
        tp = tp & nl & nl
        tp = tp & nl

        tp = tp & Shrub_layer.ToUpper & nl
        tp = tp & "Shrub object Layer."
        tp = tp & nl & nl
        tp = tp & nl

        tp = tp & Woodland_layer.ToUpper & nl
        tp = tp & "Woodland object Layer."
        tp = tp & nl & nl
        tp = tp & nl

        tp = tp & Small_Tree_layer.ToUpper & nl
        tp = tp & "Small Trees object Layer."
        tp = tp & nl & nl
        tp = tp & nl

        tp = tp & Hedgerow_layer.ToUpper & nl
        tp = tp & "Hedgerow object Layer."
        tp = tp & nl & nl
        tp = tp & nl

        Return (tp)
    End Function


End Module
