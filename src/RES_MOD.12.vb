' Reads tree records from a one-line-per-tree temporary file, splits and rebuilds their
' comma-separated coordinate and name fields, writes the script files that the drawing application
' runs, and draws preview shapes onto one of three Graphics surfaces. A record is fetched with
' get_single_tree, usually into hold_file(0), changed, and handed back through send_a_tree.
' Coordinate text is split into the unload arrays by unloadx, unloady and unloadzz, and joined
' again by loadx, loady and loadz. The drawing routines share module-level scratch values (dec,
' new_x, new_y, first_y) and map points through x_spot, y_spot and ratio, so those values are left
' over from the last call.
Option Strict Off
Option Explicit On

Imports VB = Microsoft.VisualBasic
Imports System.Drawing
Imports System.Drawing.Drawing2D
Imports Microsoft.Win32
Imports System.IO

Partial Module res_mod

    'legacy ??..just that.. that is what it was..legacy !
    Public column_total As Short

    Public prefz As String

    ''' <summary>
    ''' Returned by get_single_tree for any negative line number.
    ''' </summary>
    Public eprefz_tree As String
 

    ''' <summary>
    ''' The point and status read by do_store_xy; it only records a point when return_stat is 3, and
    ''' it resets return_stat to 0 on every kontrol = 0 call.
    ''' </summary>
    Public return_x As Double
    Public return_y As Double
    Public return_stat As Byte
    ''' <summary>
    ''' set_target_focus only acts when this is 0 or 1.
    ''' </summary>
    Public target_mode As Byte
    ''' <summary>
    ''' When 1, do_store_xy writes the returned point into the tree record.
    ''' </summary>
    Public plot_read_xy As Byte

    ''' <summary>
    ''' Set by set_target_focus: True when window activation raised an error, False when it
    ''' succeeded.
    ''' </summary>
    Public error_find_acadwin As Boolean


    ''' <summary>
    ''' Searches div_convert(0) to div_convert(column_total - 1) in order and returns the first
    ''' index holding san, or -1 when none does.
    ''' </summary>
    Public Function reverse_mark(ByVal san As Short) As Short
        Dim kat As Byte

        For kat = 0 To column_total - 1
            If div_convert(kat) = san Then
                Return kat
            End If
        Next kat
        Return -1

    End Function

    ''' <summary>
    ''' Returns the 1-based line of the temp file; each call reopens the file and reads from the
    ''' start, so the cost grows with line_num. Returns "" when the file cannot be opened or has
    ''' fewer lines than line_num.
    ''' </summary>
    Friend Function get_single_tree(ByVal line_num As Short) As String
        'Thing is this is 1 based...vs 0 base.... ultimately that can be blamed wholly on autocad scripting inability to be
        ' anything but an indeterminite-based number.... so for an index better be 1 based...
        If line_num = 0 Then '0 -Reserved for current tree
            Return prefz
        ElseIf line_num < 0 Then '-1 -Reserved for expunged
            Return eprefz_tree
        End If

        If chk_openable(napp_path & "arborcad_file_temp.tmp") = False Then
            Return ""
        End If

        ' sr and tp are module-level, so another routine that uses them can see this reader and
        ' text.
        sr = New IO.StreamReader(napp_path & "arborcad_file_temp.tmp")
        Dim kat As Integer = 1

        While kat <= 99999999 'a bomb-out counter not really needed since we know the end is coming no matter what !
            ' Peek returns -1 at end of file, so asking past the last line closes the reader and
            ' returns "".
            If sr.Peek = -1 Then
                sr.Close()
                Return ""
            End If
 
            If kat = line_num Then
                tp = sr.ReadLine
                sr.Close()
                Return tp
            Else
                sr.ReadLine()
                kat += 1
            End If
        End While
 
        sr.Close()
        Return ""

    End Function

    ''' <summary>
    ''' When tarp is 0 the message appears but loading still goes ahead, and get_single_tree(0) then
    ''' gives prefz.
    ''' </summary>
    Friend Sub loadup_tree(ByVal tarp As Integer)
        'receives from autocad -- .... puts into  string xxxxx = [load_tree] string
        'needs 1 based index from autocad
        If tarp = False Then
            MsgBox("Error: loadup_tree")
        End If
        hold_file(0) = get_single_tree(tarp)

    End Sub

    ''' <summary>
    ''' With tip 0, writes a placeholder script that sets filedia to 1 and carries a no-data line
    ''' into the script file chosen by marg (0 zoom, 1 ztag, 2 layer, 3 tree, 4 anim). With tip 1
    ''' and marg 3 it writes only the filedia lines. Any other combination writes nothing.
    ''' </summary>
    Friend Sub send_empty_script(ByVal tip As Byte, ByVal marg As Byte)
        'tip =0 zoom
        'args 0=zoom
        ',1=ztag,
        '2=layer
        ',3=tree
        ',4=animate
        Dim todo As String = "filedia" & nl & "1" & nl & "No-Script-Data-Loaded."

        If tip = False Then
            If marg = False Then
 
                send_script(todo, napp_path & "arborcad_ae_scripts\arborcad_102_zoom_ae.scr")
            End If
            If marg = 1 Then
                send_script(todo, napp_path & "arborcad_ae_scripts\arborcad_102_ztag_ae.scr")
            End If
            If marg = 2 Then

                send_script(todo, napp_path & "arborcad_ae_scripts\arborcad_102_layer_ae.scr")
            End If
            If marg = 3 Then

                send_script(todo, napp_path & "arborcad_ae_scripts\arborcad_102_tree_ae.scr")
            End If
            If marg = 4 Then
                send_script(todo, napp_path & "arborcad_ae_scripts\arborcad_102_anim_ae.scr")
            End If
 
        End If
        If tip = 1 Then
            'just show the line must select' whatever stuff...this is really for 
            If marg = 3 Then

                send_script("filedia" & nl & "1" & nl, napp_path & "arborcad_ae_scripts\arborcad_102_tree_ae.scr")
            End If
        End If
    End Sub

    ''' <summary>
    ''' Writes the same filedia lines as send_empty_script, followed by a no-position line, into the
    ''' zoom script.
    ''' </summary>
    Friend Sub send_empty_xy_script()
        send_script("filedia" & nl & "1" & nl & "No-X/Y-Position-found-for-selected-Tree.", napp_path & "arborcad_ae_scripts\arborcad_102_zoom_ae.scr")
    End Sub

    ''' <summary>
    ''' Rebuilds the anim script, which is opened with FileMode.Create so the old one is replaced.
    ''' For each plotted tree it writes a window zoom, a redraw and a 500 delay. Trees with no X
    ''' value in field 22 add nothing.
    ''' </summary>
    Friend Sub build_animate_script()
        Dim sam As Integer
        Dim text As String

        Dim box As String = ""
        ' Example: zz = 40 and a first point of (100, 200) give a window from 60,170 to 140,230,
        ' which is 2*zz wide and 1.5*zz high.
        Dim zz As Short = get_zra()
        If true_plot_total > 50 Then
            ' The progress bar only appears for more than 50 trees, but it is switched off after
            ' the loop in every case.
            Form1.set_progress(True, true_plot_total, "Building Animate Script", 0)
        End If


        sw = New IO.StreamWriter(File.Open(napp_path & "arborcad_ae_scripts\arborcad_102_anim_ae.scr", IO.FileMode.Create))
       
        For sam = 1 To true_plot_total
            ' true_plot_array holds 1-based line numbers in slots from 0 up, hence sam - 1.
            text = get_single_tree(true_plot_array(sam - 1))
            unloadx(get_main_poz(text, 22))
            unloady(get_main_poz(text, 23))

            ' Only the first X and first Y of each tree are used for the window centre.
            If unload_total_x > 0 Then
                box = ""
                'Zoom!!!
                box = box & "zoom" & nl & "w" & nl & (unload_xyz_array(0, 0) - zz) & "," & (unload_xyz_array(1, 0) - (zz / 4) * 3) & nl & (unload_xyz_array(0, 0) + zz) & "," & (unload_xyz_array(1, 0) + (zz / 4) * 3) & nl
                'must slow 'er down or youyr just not gonna see nuttin' bit!!
                box = box & "redraw" & nl
                box = box & "delay" & nl & "500"
                sw.writeline(box)
            End If
            If true_plot_total > 50 Then
                Form1.progressit(sam)
            End If

        Next sam
 
        sw.Close()
        Form1.set_progress(False, 0, " ", 0)

    End Sub

    ''' <summary>
    ''' warg 0 writes a window zoom into the zoom script. warg 1 writes the same text into the ztag
    ''' script and also keeps it in tag_zoom_strg. Other values write nothing.
    ''' </summary>
    Friend Sub send_view_script(ByVal warg As Byte, ByVal dx As Double, ByVal dy As Double, ByVal dx2 As Double, ByVal dy2 As Double)
        'args 0=zoom
        ',1=ztag

        If warg = 0 Then
 
            send_script("zoom" & nl & "w" & nl & dx & "," & dy & nl & dx2 & "," & dy2, napp_path & "arborcad_ae_scripts\arborcad_102_zoom_ae.scr")
        End If

        If warg = 1 Then

            tag_zoom_strg = "zoom" & nl & "w" & nl & dx & "," & dy & nl & dx2 & "," & dy2

            send_script(tag_zoom_strg, napp_path & "arborcad_ae_scripts\arborcad_102_ztag_ae.scr")
        End If

    End Sub

    ''' <summary>
    ''' FileMode.Create empties any existing file, so the Seek to the end lands at 0 and scrippy
    ''' becomes the whole content. On Error Resume Next means a failed open or write is passed over
    ''' with no report.
    ''' </summary>
    Friend Sub send_script(ByVal scrippy As String, ByVal fname As String)
 
        On Error Resume Next
        sw = New IO.StreamWriter(File.Open(fname, IO.FileMode.Create))
        sw.BaseStream.Seek(0, SeekOrigin.End)
        sw.WriteLine(scrippy)

        sw.Flush()
        sw.Close()

    End Sub

    ''' <summary>
    ''' Both target modes do the same activation. error_find_acadwin is cleared first and set in
    ''' ender only when AppActivate raises an error. For any other target_mode the flag is left
    ''' unchanged.
    ''' </summary>
    Friend Sub set_target_focus()
        If target_mode = 0 Then

            error_find_acadwin = False
            On Error GoTo ender
            AppActivate("AutoCAD")

        End If
        If target_mode = 1 Then
            error_find_acadwin = False
            On Error GoTo ender
            AppActivate("AutoCAD")

        End If
        Exit Sub
ender:
        error_find_acadwin = True

    End Sub

    ''' <summary>
    ''' Reads up to 360 x,y pairs from preview_plot_array, taking rows aram to aram+359 and columns
    ''' woop and woop+1. Pairs where both values are -1 are skipped. The points are then drawn on
    ''' the surface picked by kog (1 x_gra, 4 z_gra, 0 s_gra): as a closed curve when meth is 0,
    ''' otherwise as a polygon. fig picks fill or outline, and sp adds dot markers.
    ''' </summary>
    Private Sub plot_review_array(ByVal woop As Byte, ByVal aram As Short, ByVal cox As Color, ByVal meth As Byte, ByVal sp As Boolean, ByVal fig As Boolean, ByVal kog As Byte, ByVal wiggy As Single)
        'woop ..dont seem to ever see anything but zero ...soooo whats the point !!
        'aram ...array..which specific array starts at 0,??,0
        'meth..0=rect..1=ctr=radius..we look across the array..
        If wiggy < 1 Then

            wiggy = 1
        End If

        Dim dwg As System.Drawing.Pen = New System.Drawing.Pen(cox, wiggy)
        gp_brush.Color = cox

        ' 363 slots leave room for all 360 points plus the closing copy of the first point.
        Dim patt(362) As PointF


        first_y = False
        dec = 0
        Do


            dec_x = preview_plot_array(aram + dec, woop)
            dec_y = preview_plot_array(aram + dec, woop + 1)
            If dec_x = -1 And dec_y = -1 Then
            Else


                ' Scales by ratio and flips Y because screen Y grows downward; e.g. x_spot 100,
                ' dec_x 50, ratio 2 gives 125.
                new_x = x_spot + dec_x / ratio
                new_y = y_spot + (dec_y * -1) / ratio
                patt(first_y).X = new_x

                patt(first_y).Y = new_y
                first_y = first_y + 1
            End If
            dec = dec + 1
        Loop Until dec > 359

        ' first_y now holds the count of points kept; when none were kept, nothing is drawn.
        If first_y Then
            If meth = False Then '
                If fig = True Then
                    ' The closing copy is cut off again by the ReDim, so the curve gets only the
                    ' real points; e.g. 4 points stay at indices 0 to 3.
                    patt(first_y) = patt(0)
                    ReDim Preserve patt(first_y - 1)


                    If kog = 1 Then
                        x_gra.FillClosedCurve(gp_brush, patt)
                    End If
                    If kog = 4 Then
                        z_gra.FillClosedCurve(gp_brush, patt)
                    End If
                    If kog = 0 Then

                        s_gra.FillClosedCurve(gp_brush, patt)
                    End If
                Else


                    patt(first_y) = patt(0)

                    ReDim Preserve patt(first_y - 1)

                    If kog = 1 Then
                        x_gra.DrawClosedCurve(dwg, patt)
                    End If
                    If kog = 4 Then
                        z_gra.DrawClosedCurve(dwg, patt)
                    End If
                    If kog = 0 Then

                        s_gra.DrawClosedCurve(dwg, patt)
                    End If
                End If
 

            Else
                ' For polygons the count is raised first, so the closing copy survives; e.g. 4
                ' points become 5 entries, 0 to 4.
                patt(first_y) = patt(0)
                first_y = first_y + 1
                ReDim Preserve patt(first_y - 1)
                If fig = True Then
                    If kog = 1 Then
                        x_gra.FillPolygon(gp_brush, patt)
                    End If
                    If kog = 4 Then
                        z_gra.FillPolygon(gp_brush, patt)
                    End If
                    If kog = 0 Then

                        s_gra.FillPolygon(gp_brush, patt)
                    End If
                Else
   
                    If kog = 1 Then
                        x_gra.DrawPolygon(dwg, patt)
                    End If
                    If kog = 4 Then
                        z_gra.DrawPolygon(dwg, patt)
                    End If
                    If kog = 0 Then

                        s_gra.DrawPolygon(dwg, patt)
                    End If
                End If

            End If
        End If
        ' The markers are only drawn on x_gra and z_gra; when kog is 0, nothing is drawn in this
        ' pass.
        If sp = True Then
 
            dec = 0
            Do


                dec_x = preview_plot_array(aram + dec, woop)
                dec_y = preview_plot_array(aram + dec, woop + 1)
                If dec_x = -1 And dec_y = -1 Then
                Else
           
                    new_x = x_spot + dec_x / ratio
                    new_y = y_spot + (dec_y * -1) / ratio
 
                    If kog = 1 Then
                        x_gra.FillEllipse(Brushes.DarkViolet, new_x - 2, new_y - 2, 6, 6)
                    End If
                    If kog = 4 Then
                        z_gra.FillEllipse(Brushes.DarkViolet, new_x - 2, new_y - 2, 6, 6)
                    End If


                End If
                dec = dec + 1
            Loop Until dec > 359
        End If
 
        dwg.Dispose()
    End Sub

    ''' <summary>
    ''' The Mid statement replaces only the first character with its upper-case form and leaves the
    ''' rest as given; e.g. "quercus alba" becomes "Quercus alba".
    ''' </summary>
    Friend Function latin_format(ByVal rik As String) As String
        If rik = "" Then
            Return rik
        Else
    
            Mid(rik, 1, 1) = Mid(rik, 1, 1).ToUpper
            Return rik
        End If
    End Function

    ''' <summary>
    ''' Builds "Latin (common) [abbrev]", or leaves out the bracket part when abba is "~#~"; e.g.
    ''' "quercus alba", "white oak", "QA" gives "Quercus alba (white oak) [QA]". An empty Latin name
    ''' starts the result at "(". get_latin, get_common and get_abba read this format back.
    ''' </summary>
    Friend Function make_name(ByVal latn As String, ByVal comn As String, ByVal abba As String) As String
        Dim prime As String = latin_format(Trim(latn))
        If prime <> "" Then
            prime = prime & " "
        End If

        If abba = "~#~" Then
            Return prime & "(" & Trim(comn) & ")"
        Else
 
            Return prime & "(" & Trim(comn) & ") " & "[" & Trim(abba) & "]"
        End If
    End Function

    ''' <summary>
    ''' Draws a triangle around (x_spot, y_spot) with its base a quarter of the height below the
    ''' centre and its apex half the height above it. Example: wide 20, hight 40, ratio 1 at
    ''' (100,100) gives base points (90,110) and (110,110) and apex (100,80). Outlines use the
    ''' shared gp_pen, not a local pen.
    ''' </summary>
    Private Sub plot_triangle(ByVal wide As Single, ByVal hight As Single, ByVal fig As Boolean, ByVal kog As Byte)

        Dim patt(3) As PointF
        new_x = x_spot - wide / 2 / ratio
        new_y = y_spot + hight / 2 / 2 / ratio
        patt(0).X = new_x

        patt(0).Y = new_y

        new_x = x_spot + wide / 2 / ratio
        new_y = y_spot + hight / 2 / 2 / ratio
        patt(1).X = new_x
        patt(1).Y = new_y


        new_x = x_spot
        new_y = y_spot - hight / 2 / ratio
        patt(2).X = new_x
        patt(2).Y = new_y
        ' The fourth point repeats the first to close the outline.
        patt(3) = patt(0)
        If fig = True Then
 
            If kog = 1 Then
                x_gra.FillPolygon(gp_brush, patt)
            End If
            If kog = 4 Then
                z_gra.FillPolygon(gp_brush, patt)
            End If
            If kog = 0 Then

                s_gra.FillPolygon(gp_brush, patt)
            End If
 
        Else
            If kog = 1 Then
                x_gra.DrawPolygon(gp_pen, patt)
            End If
            If kog = 4 Then
                z_gra.DrawPolygon(gp_pen, patt)
            End If
            If kog = 0 Then

                s_gra.DrawPolygon(gp_pen, patt)
            End If
 
        End If
    End Sub

    ''' <summary>
    ''' Walks inset_plot rows 0 to 35 in groups of three, 12 groups in all. For each group it draws
    ''' two lines from the middle point, one to the first point and one to the third. A group whose
    ''' six values are all 0 is skipped.
    ''' </summary>
    Private Sub plot_review_insets(ByVal cox As Color, ByVal kog As Byte, ByVal wiggy As Single)
        'This routine simply drops a single VReview onto the current graphic
        If wiggy < 1 Then
 
            wiggy = 1
        End If

        Dim dwg As System.Drawing.Pen = New System.Drawing.Pen(cox, wiggy)


        dec = 0
        Do '  drop every shortcurve...
            old_x = inset_plot(dec, 0)
            old_y = inset_plot(dec, 1)
            new_x = inset_plot(dec + 1, 0)
            new_y = inset_plot(dec + 1, 1)

            first_x = inset_plot(dec + 2, 0)
            first_y = inset_plot(dec + 2, 1)
            If old_x = 0 And old_y = 0 And new_x = 0 And new_y = 0 And first_x = 0 And first_y = 0 Then
            Else
                new_x = (x_spot + new_x / ratio)
                new_y = (y_spot + new_y * -1 / ratio)
  
                old_x = x_spot + old_x / ratio
                old_y = y_spot + old_y * -1 / ratio
                first_x = x_spot + first_x / ratio
                first_y = y_spot + first_y * -1 / ratio
  

                'twice cause 2 are drawn...

                If kog = 1 Then


                    x_gra.DrawLine(dwg, old_x, old_y, new_x, new_y)

                    x_gra.DrawLine(dwg, first_x, first_y, new_x, new_y)
                End If
                If kog = 4 Then
                    z_gra.DrawLine(dwg, old_x, old_y, new_x, new_y)

                    z_gra.DrawLine(dwg, first_x, first_y, new_x, new_y)
                End If
                If kog = 0 Then
                    s_gra.DrawLine(dwg, old_x, old_y, new_x, new_y)

                    s_gra.DrawLine(dwg, first_x, first_y, new_x, new_y)
                End If
 
            End If
            dec = dec + 3
        Loop Until dec > 35
        dwg.Dispose()

    End Sub

    ''' <summary>
    ''' Returns True when tob appears in any of rows 0 to 9 of column tib of text_plat_order. It
    ''' uses the module-level dec as its counter, so dec is changed by the call.
    ''' </summary>
    Private Function look_for_text(ByVal tob As Byte, ByVal tib As Byte) As Boolean


        For dec = 0 To 9
            If tob = text_plat_order(dec, tib) Then
 
                Return True
            End If
        Next
        Return False
    End Function

    ''' <summary>
    ''' Checks whether tak, trimmed, equals any comma-separated item of tuj, also trimmed. The match
    ''' is case-sensitive. Example: "ELM" in "OAK, ELM ,ASH" is True. The last item has no trailing
    ''' comma, so it is checked after the loop.
    ''' </summary>
    Friend Function get_abitt(ByVal tak As String, ByVal tuj As String) As Boolean
        Dim seek As String = ""
        Dim tate As Short

        For tate = 1 To Len(tuj)

            If Mid(tuj, tate, 1) = "," Then

                If Trim(tak) = Trim(seek) Then
 
                    Return True
                Else

 
                    seek = ""
                End If
            Else
                seek = seek & Mid(tuj, tate, 1)
            End If
        Next


        If seek <> "" Then


            If Trim(tak) = Trim(seek) Then
 
                Return True
            End If
        End If
 
        Return False

    End Function

    ''' <summary>
    ''' Upper-cases both sides and returns 1 to 5 for the first of the five cat_nameza lists that
    ''' contains tuft. Earlier lists win when a name is in more than one. Returns 0 when none match.
    ''' </summary>
    Friend Function get_catty(ByVal tuft As String) As Byte
        If get_abitt(tuft.ToUpper, cat_nameza(0).ToUpper) = True Then
            Return 1
        End If
        If get_abitt(tuft.ToUpper, cat_nameza(1).ToUpper) = True Then
            Return 2
        End If
        If get_abitt(tuft.ToUpper, cat_nameza(2).ToUpper) = True Then
            Return 3
        End If
        If get_abitt(tuft.ToUpper, cat_nameza(3).ToUpper) = True Then
            Return 4
        End If
        If get_abitt(tuft.ToUpper, cat_nameza(4).ToUpper) = True Then
            Return 5
        End If

        Return False
    End Function

    ''' <summary>
    ''' kontrol 1 reloads tree tpok, clears the view, writes the record back, flags changes and
    ''' returns False. kontrol 0 returns True only after storing a returned point. Any other kontrol
    ''' value falls through to the default False.
    ''' </summary>
    Friend Function do_store_xy(ByVal kontrol As Short, ByVal tpok As Integer) As Boolean
 

        If kontrol = 1 Then
            'build..just a single tree. .or force it to be forced....does not write into temp-..jsut delete and re-write...
            '.......but does not wait ..we can be here 10000 times and ultimately write that one...
            hold_file(0) = get_single_tree(tpok)
            ana_tree(10, 0, 0, 0, 0, False, False) 'cheesy plug in to clear the view...
            send_a_tree(tpok, 0, 0, "", 1)
            changes = True

            Return False
        End If
        ' plot dependent ...
        If kontrol = 0 Then
            'return..only if we're doing 4 readings ....
            If return_stat = 3 Then
                'dont add to list...just to list viewed so your guy doesnt get lost in the shuffle...
                'as yu know..not a bad thing ....every weapon is a potential instrument !!

  
                If plot_man_auto = 0 Then

                    ' Every accepted reading in manual mode records the boundary point and counts
                    ' it, even when plot_read_xy is not 1.
                    last_mx_boundary = return_x
                    last_my_boundary = return_y

                    doing_mxy_boundrY = doing_mxy_boundrY + 1

                    If plot_read_xy = 1 Then
                        hold_file(0) = get_single_tree(tpok)

                        ' mult_xyplot_type only changes the fifth argument that ana_tree gets, -1
                        ' or 0.
                        If mult_xyplot_type Then
                            ana_tree(1, 0, return_x, return_y, -1, False, False)

                        Else
                            ana_tree(1, 0, return_x, return_y, 0, False, False)
 
                        End If

                        send_a_tree(tpok, 0, 0, "", 1)

                        changes = True
                        return_stat = 0
 
                        Return True
                    End If
                End If
            End If


     
            ' Reached whenever no point was stored, so a reading that was not used is still
            ' cleared.
            return_stat = 0
        
            Return False

         
        End If
    End Function

    ''' <summary>
    ''' Replaces one 1-based character of the tree record and writes it back; e.g. "ABCDE", pozo 3,
    ''' kaz "x" gives "ABxDE". Always returns False.
    ''' </summary>
    Friend Function do_gen_store(ByVal tpok As Integer, ByVal pozo As Short, ByVal kaz As String) As Boolean
        'caz..a string ....we need to start at 1 ( need a 1-based when working with string functions ....lack strings to
        'work with the object_ids ding-dang it !!!


        hold_file(0) = get_single_tree(tpok)
        Mid(hold_file(0), pozo, 1) = kaz

        send_a_tree(tpok, 0, 0, "", 1)

        Return False

    End Function


    ''' <summary>
    ''' Returns the trimmed text before the first "(", or the whole trimmed string when there is
    ''' none; e.g. "Quercus alba (white oak)" gives "Quercus alba".
    ''' </summary>
    Friend Function get_latin(ByVal fc As String) As String
        '(gets the seed name (the latin)
        Dim sd As Short
        Dim temper As String = ""
        For sd = 1 To Len(fc)
            If Mid(fc, sd, 1) = "(" Then

                Return Trim(temper)
            Else
                temper = temper & Mid(fc, sd, 1)
            End If
        Next sd
        Return Trim(temper)
    End Function

    ''' <summary>
    ''' Collection restarts at each "[" and stops at the first "]", so "Quercus alba (white oak)
    ''' [QA]" gives "QA". Without a "]" it returns "". A "]" with no "[" before it returns
    ''' everything read so far.
    ''' </summary>
    Friend Function get_abba(ByVal fc As String) As String
        '( loop ...the variation (the abbrev

        'bizarre...lookit the order or start-search and stop-search ...fantastic !!!
 
        Dim sd As Short
        Dim temper As String = ""
        For sd = 1 To Len(fc)
            If Mid(fc, sd, 1) = "]" Then
                Return Trim(temper)
            ElseIf Mid(fc, sd, 1) = "[" Then
                'obviosly found it ...or about to
                temper = ""
            Else
                temper = temper & Mid(fc, sd, 1)
            End If
        Next sd
        Return ""

    End Function

    ''' <summary>
    ''' Works like get_abba with "(" and ")", so "Quercus alba (white oak) [QA]" gives "white oak".
    ''' </summary>
    Friend Function get_common(ByVal fc As String) As String
        '(gets the common name "("replaling-it-in-the sum"

        Dim sd As Short
        Dim temper As String = ""
        For sd = 1 To Len(fc)
            If Mid(fc, sd, 1) = ")" Then
                Return Trim(temper)
            ElseIf Mid(fc, sd, 1) = "(" Then
                'obviosly found it ...or about to
                temper = ""
            Else
                temper = temper & Mid(fc, sd, 1)
            End If
        Next sd
        Return ""
 

    End Function

    ''' <summary>
    ''' Returns the trimmed field at 0-based index tuxc of a comma-separated list; e.g. "1.5, 2, 3"
    ''' with index 1 gives "2". Returns "" when there are fewer fields, and also for an empty field,
    ''' which the unload routines treat as the end.
    ''' </summary>
    Friend Function get_a_string(ByVal tux As String, ByVal tuxc As Short) As String
     
        Dim reader As String
        Dim riper As String
        Dim term As Short = 0
        Dim sam As Short
        riper = ""
        For sam = 1 To Len(tux)
            reader = Mid(tux, sam, 1)
            If reader = "," Then
                If term = tuxc Then
                    Return Trim(riper)
                Else
                    term = term + 1
                    riper = ""
                End If
            Else
                riper = riper & reader

            End If
        Next

        If term = tuxc Then
            Return Trim(riper)
        End If
        Return ""
    End Function

    ''' <summary>
    ''' Joins Y values with commas and no spaces: from unload_xyz_array when fg is True, otherwise
    ''' from reload_xyz_arra. "If kid" is true for every index after 0, so a comma goes before each
    ''' value but the first.
    ''' </summary>
    Friend Function loady(ByVal fg As Boolean) As String
 
        Dim get_out As String = ""
        Dim kid As Short
        If fg = True Then
 
            For kid = 0 To unload_total_y - 1

                If kid Then
                    get_out = get_out & ","
                End If
                get_out = get_out & unload_xyz_array(1, kid)
            Next
        Else
            For kid = 0 To reload_total_y - 1
                If kid Then
                    get_out = get_out & ","
                End If
                get_out = get_out & reload_xyz_arra(1, kid)
            Next
        End If

        Return get_out
    End Function

    ''' <summary>
    ''' Each of these size checks grows the last dimension to sz + 10 when its upper bound is below
    ''' sz, and keeps the data; e.g. upper bound 9 and sz 10 gives 20. Callers pass the new count,
    ''' so the next slot to write always exists.
    ''' </summary>
    Private Sub chk_reload_array_size(ByVal sz As Short)
        If reload_xyz_arra.GetUpperBound(1) < sz Then
            ReDim Preserve reload_xyz_arra(2, sz + 10)
        End If

    End Sub
    Private Sub chk_unload_array_size(ByVal sz As Short)
        If unload_xyz_array.GetUpperBound(1) < sz Then
            ReDim Preserve unload_xyz_array(2, sz + 10)
        End If

    End Sub

    Private Sub chk_unload_dia_array_size(ByVal sz As Short)
        If unload_dia_array.GetUpperBound(0) < sz Then
            ReDim Preserve unload_dia_array(sz + 10)
        End If

    End Sub

    Private Sub chk_xy_array_size(ByVal sz As Short)
        If xyz_array.GetUpperBound(1) < sz Then
            ReDim Preserve xyz_array(2, sz + 10)
        End If

    End Sub

    ''' <summary>
    ''' Same as loady for the Z row (index 2).
    ''' </summary>
    Friend Function loadz(ByVal fg As Boolean) As String
   
        Dim get_out As String = ""
        Dim kid As Short
        If fg = True Then

            For kid = 0 To unload_total_z - 1
                If kid Then
                    get_out = get_out & ","
                End If
                get_out = get_out & unload_xyz_array(2, kid)
            Next
        Else
            For kid = 0 To reload_total_z - 1
                If kid Then
                    get_out = get_out & ","
                End If
                get_out = get_out & reload_xyz_arra(2, kid)
            Next
        End If

        Return get_out
    End Function

    ''' <summary>
    ''' Same as loady for the X row (index 0).
    ''' </summary>
    Friend Function loadx(ByVal fg As Boolean) As String
  
        Dim get_out As String = ""
        Dim kid As Short
        If fg = True Then

            For kid = 0 To unload_total_x - 1
                If kid Then
                    get_out = get_out & ","
                End If
                get_out = get_out & unload_xyz_array(0, kid)
            Next
        Else
            For kid = 0 To reload_total_x - 1
                If kid Then
                    get_out = get_out & ","
                End If
                get_out = get_out & reload_xyz_arra(0, kid)
            Next
        End If

        Return get_out
    End Function

    ''' <summary>
    ''' Val keeps the leading numeric part of each field, and text with no number gives 0.
    ''' </summary>
    Friend Sub unload_diam(ByVal stag As String)
        Dim tup As String = ""

        unload_total_dia = 0
        Do
            ' Parsing stops at the first empty field, so "4,,6" loads only 4.
            tup = get_a_string(stag, unload_total_dia)
            If tup = "" Then
                Exit Do
            Else
                unload_dia_array(unload_total_dia) = Val(tup)

                unload_total_dia = unload_total_dia + 1
                chk_unload_dia_array_size(unload_total_dia)
            End If

        Loop
  
    End Sub

    ''' <summary>
    ''' Each call restarts the X row from 0; e.g. "10, 20.5" gives unload_total_x = 2. The Y and Z
    ''' versions below share unload_xyz_array and its size check.
    ''' </summary>
    Friend Sub unloadx(ByVal stag As String)
        'unloads ,comma-delimited coordinate values ...dies on -999999 artifact ...historical
        unload_total_x = 0
        Do
 
            mele_txt = get_a_string(stag, unload_total_x)
            If mele_txt = "" Then

                Exit Do
            Else
                unload_xyz_array(0, unload_total_x) = Val(mele_txt)

                unload_total_x = unload_total_x + 1
                chk_unload_array_size(unload_total_x)
            End If
        Loop


    End Sub
    Friend Sub unloady(ByVal stag As String)
        'unloads ,comma-delimited coordinate values ...dies on -999999 artifact ...historical
        unload_total_y = 0
        Do
            mele_txt = get_a_string(stag, unload_total_y)
            If mele_txt = "" Then

                Exit Do
            Else
                unload_xyz_array(1, unload_total_y) = Val(mele_txt)
 
                unload_total_y = unload_total_y + 1
                chk_unload_array_size(unload_total_y)
            End If
        Loop

    End Sub
    Friend Sub unloadzz(ByVal stag As String)
        'unloads ,comma-delimited coordinate values ...dies on -999999 artifact ...historical
        unload_total_z = 0
        Do

            mele_txt = get_a_string(stag, unload_total_z)
            If mele_txt = "" Then

                Exit Do
            Else
                unload_xyz_array(2, unload_total_z) = Val(mele_txt)
 
                unload_total_z = unload_total_z + 1
                chk_unload_array_size(unload_total_z)
            End If
        Loop
    End Sub

    ''' <summary>
    ''' Maps the first character of the trimmed string, case-sensitive, to a type number from 0 to
    ''' 8. An empty string or an unlisted letter gives -1.
    ''' </summary>
    Friend Function get_type_as_num(ByVal scip As String) As Short
        scip = Trim(scip)
 
        If scip = "" Then
            Return -1
        End If
        If Mid(scip, 1, 1) = "T" Then
 
            Return 0
        End If
        If Mid(scip, 1, 1) = "G" Then
 
            Return 1
        End If
        If Mid(scip, 1, 1) = "S" Then
 
            Return 2
        End If
        If Mid(scip, 1, 1) = "M" Then
    
            Return 3
        End If
        If Mid(scip, 1, 1) = "R" Then
            'shrubbery...added circa '06'
            Return 4
        End If
        If Mid(scip, 1, 1) = "B" Then
            'bed..added circa '06'
            Return 5
        End If
        If Mid(scip, 1, 1) = "W" Then
            'water..added circa '06'
            Return 6
        End If
        If Mid(scip, 1, 1) = "K" Then
            'walkway..added circa '06'
            Return 7
        End If

        If Mid(scip, 1, 1) = "H" Then
            'structure..added circa '06'
            Return 8
        End If
        Return -1 'blank tree

    End Function

End Module
