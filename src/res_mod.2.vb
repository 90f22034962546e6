' Holds shared state and helpers for a tree-listing program: Yes/No confirmation prompts, name
' checks, a preference-file loader, bit-flag edits on the shared column state, and late-bound
' drawing calls that add text, circles and ring shapes to a drawing's model space. The drawing
' routines keep two shared statuses. anObj holds the entity just created, and set_obj_layer must
' run after a draw call because it restyles that object. plot_error_type is raised to a step code
' before each risky call and reset to 0 only when the routine finishes, so callers test it for
' nonzero to stop a sequence.
Partial Module res_mod

    ''' <summary>
    ''' Label and step code of the last drawing routine; a type of 0 means it ran to the end, and an
    ''' error leaves the code of the step that failed.
    ''' </summary>
    Friend plot_error_item As String
    Friend plot_error_type As Short

    ''' <summary>
    ''' Entry counts for the five user drop-down menus; reset_ddma_array zeroes all of them
    ''' together.
    ''' </summary>
    Friend pref_ddm1_count As Short
    Friend pref_ddm2_count As Short
    Friend pref_ddm3_count As Short
    Friend pref_ddm4_count As Short
    Friend pref_ddm5_count As Short


    ''' <summary>
    ''' Default titles that reset_ddm_tits writes back into slots 0 to 4 of pref_ddm_tit.
    ''' </summary>
    Friend Const ddm1 = "User 1"
    Friend Const ddm2 = "User 2"
    Friend Const ddm3 = "User 3"
    Friend Const ddm4 = "User 4"
    Friend Const ddm5 = "User 5"
    Friend prefs_treee_a As String

    Friend prefs_treee_b As String


    Friend prefs_grup As String

    Friend prefs_grup2 As String


    ''' <summary>
    ''' Number of filters and the selected one, which is one-based; check_cur_filter keeps the
    ''' selection in range.
    ''' </summary>
    Friend tot_mfilters, cur_mfilter As Byte

    Friend text_style_name As String
    ''' <summary>
    ''' Late-bound automation objects: anObj is the last entity or style created, acaddoc the
    ''' document that receives text styles, and mospace the space that receives drawn entities.
    ''' </summary>
    Friend anObj, acaddoc, mospace As Object


    ''' <summary>
    ''' Picks the message for the command key com, then asks Yes/No. Keys are tested separately and
    ''' are all distinct, so at most one matches. An unknown key leaves the shared tp unchanged, and
    ''' the prompt shows whatever it held before. dat is only used by "delete_mtrees", for the row
    ''' count.
    ''' </summary>
    Friend Function do_changes_diaga(ByVal com As String, ByVal dat As Integer) As Boolean

        If com = "abort" Then
            tp = "Do you wish to Abort the operation. All changes made will be cancelled." & nl & nl
            tp = tp & "Select Yes to continue with Abort."
        End If
        If com = "delete_one" Then
            tp = "Do you wish to delete the selected entry?"
        End If
        If com = "rst2_one" Then
            tp = "Do you wish to Overwrite the list with the default settings?" & nl & nl & "Warning: The current list entries will be lost."
        End If
        If com = "rst_one" Then
            tp = "Do you wish to reset the list? All data will be lost and unrecoverable."
        End If
        If com = "rst_all" Then
            tp = "Do you wish to reset ALL lists?"
        End If
        If com = "clr_one" Then
            tp = "Do you wish to clear the list?"
        End If
        If com = "clr_all" Then
            tp = "Do you wish to clear ALL lists?"
        End If
        If com = "quit_plot" Then
            tp = "Do you wish to quit the plot menu?"
        End If

        If com = "delete_mtrees" Then
            tp = "The " & dat & " Selected Rows will be Deleted." & nl
            tp = tp & "Select Yes to continue with the Delete."
        End If

        If com = "delete_mtree" Then
            tp = "All Marked Rows will be Deleted." & nl
            tp = tp & "Select Yes to continue with the Delete."
        End If

        If com = "delete_tree" Then
            tp = "The Cursor Row will be Deleted." & nl
            tp = tp & "Select Yes to continue with Delete."
        End If

        If com = "stemz" Then
            Dim cox(4) As String
            cox(0) = "Some/All lines are missing information for the Stem Count."
            cox(1) = nl
            cox(2) = nl
            cox(3) = "All lines with missing Stem data will now be set to 1 (single stem). "
            cox(4) = nl
            tp = String.Concat(cox)
            tp = tp & "Select Yes to continue or No to adjust each tree manually."
        End If

        If com = "ec_lims2" Then
            tp = "Your original settings will be applied." & nl
            tp = tp & "Select Yes to continue and overwrite the current settings."
        End If

        If com = "ddm_changes" Then
            tp = "You have made changes to the User Drop Down menus." & nl
            tp = tp & "Select Yes to continue and use your new settings."
        End If

        If com = "ec_over" Then
            tp = "The Import file will replace the current listing." & nl
            tp = tp & "Select Yes to continue and overwrite the current list."
        End If
        If com = "ec_over2" Then
            tp = "The Import file will be Merged with the current listing." & nl
            tp = tp & "Select Yes to continue and Merge with the current list."
        End If

        If com = "ec_lims" Then
            tp = "The default startup values will be applied." & nl
            tp = tp & "Select Yes to continue and overwrite the current settings."
        End If

        If com = "reset" Then
            tp = "The Column positions will be reset to the default settings." & nl
            tp = tp & "Select Yes to continue and overwrite the current settings."
        End If

        If com = "file_changes" Then
            tp = "You have made changes to the tree list which will be lost." & nl
            tp = tp & "Select Yes to continue and overwrite your changes."
        End If

        If com = "bchanges" Then
            tp = "You have added graphics to the Bitmap which will be lost." & nl
            tp = tp & "Select Yes to continue and lose your changes."
        End If

        If com = "changes" Then
            tp = "You have made changes which will be lost." & nl
            tp = tp & "Select Yes to continue and lose your changes."
        End If

        If com = "uh_mod" Then
            tp = "You have selected the Ultimate Height Auto Calculate option. All existing Ultimate Height values will be lost and over written! If you wish to retain the existing values you need to save your schedule first." & nl
            tp = tp & "Select Yes to continue and use these Plot Settings."
        End If

        If com = "uc_mod" Then
            tp = "You have selected the Ultimate Canopy Auto Calculate option. All existing Ultimate Canopy values will be lost and over written! If you wish to retain the existing values you need to save your schedule first." & nl
            tp = tp & "Select Yes to continue and use these Plot Settings."
        End If
        If com = "pchanges" Then
            tp = "You may have made changes to the settings which will now be lost." & nl
            tp = tp & "Select Yes to continue and lose any changes."
        End If

        ' With YesNo only Yes or No can come back, so every answer except No returns True.
        Select Case MsgBox(tp, MsgBoxStyle.YesNo, "ArborCAD Alert")
            Case MsgBoxResult.No
                Return False
        End Select
        Return True
    End Function

    ''' <summary>
    ''' Shows Form5 modally, with witty as the window caption and titty as the starting box text.
    ''' After the dialog closes, it returns whatever the box holds and disposes the form.
    ''' </summary>
    Friend Function edit_box(ByVal witty As String, ByVal titty As String) As String
        Dim edifer As New Form5
        edifer.ib_tb.Text = titty
        edifer.Text = witty
        edifer.ShowDialog()
        edit_box = edifer.ib_tb.Text
        edifer.Dispose()
    End Function

    ''' <summary>
    ''' A style name passes only if it is non-empty and chk_schar reports no illegal characters.
    ''' Each failure shows its own error first.
    ''' </summary>
    Friend Function chk_style_name(ByVal gip As String) As Boolean
        If Len(gip) = 0 Then
            MsgBox("Error:  Empty String!", MsgBoxStyle.Critical, "Edit Style Name")
            Return False
        End If

        If chk_schar(gip) = True Then
            MsgBox("Error:  Illegal characters used within name.", MsgBoxStyle.Critical, "Edit Style Name")
            Return False
        End If

        Return True
    End Function

    ''' <summary>
    ''' Zeroes every drop-down entry count without touching the titles.
    ''' </summary>
    Friend Sub reset_ddma_array()
        pref_ddm1_count = 0
        pref_ddm2_count = 0
        pref_ddm3_count = 0
        pref_ddm4_count = 0
        pref_ddm5_count = 0
    End Sub

    Friend Sub reset_ddm_tits()
        pref_ddm_tit(0) = ddm1
        pref_ddm_tit(1) = ddm2
        pref_ddm_tit(2) = ddm3
        pref_ddm_tit(3) = ddm4
        pref_ddm_tit(4) = ddm5
    End Sub

    ''' <summary>
    ''' Returns 0 after reading the file and 1 if Dir finds no such file or the first line differs
    ''' from idea. Lines before a "VAR_STACK" line are skipped; after it, lines are taken in pairs
    ''' as name and value and passed to set_vark. For example, header, X, VAR_STACK, A, 1, B, 2
    ''' gives set_vark("A","1") and set_vark("B","2").
    ''' </summary>
    Friend Function load_a_pref_file(ByVal stug As String, ByVal idea As String) As Byte

        Dim cod As String
        Dim cod2 As String
        Dim batch As String
        Dim first As String
        Dim hey As Integer = 0

        first = Dir(stug, FileAttribute.Normal)

        If first <> "" Then
            sr = New System.IO.StreamReader(stug)

            batch = sr.ReadLine
            If batch = idea Then

                Do While sr.Peek() >= 0
                    cod = Trim(sr.ReadLine)

                    ' The marker sets hey to 1, and the increment below lifts it to 2 in the same
                    ' pass. The marker line itself is therefore never treated as a name, and a
                    ' second marker restarts the pairing.
                    If cod = "VAR_STACK" Then
                        hey = 1
                    End If
                    If hey > 1 Then
                        ' A name on the last line has no value line, so both are blanked and
                        ' set_vark gets two empty strings.
                        If sr.Peek() >= 0 Then
                            cod2 = Trim(sr.ReadLine)
                        Else
                            cod = ""
                            cod2 = ""
                        End If
                        set_vark(cod, cod2, False, False)
                    End If
                    ' hey is Integer, so any nonzero value counts as True and the counter keeps
                    ' rising once the marker is seen.
                    If hey Then
                        hey = hey + 1
                    End If
                Loop
            Else
                sr.Close()
                Return 1
            End If
            sr.Close()
        Else
            Return 1
        End If
        Return 0
    End Function

    Friend Function chk_filter_name(ByVal gip As String) As Boolean
        If Len(gip) = 0 Then
            MsgBox("Error:  Empty String!", MsgBoxStyle.Critical, "Edit Filter Name")
            Return False
        End If

        If chk_ichar(gip) = True Then
            MsgBox("Error:  Illegal characters used within name.", MsgBoxStyle.Critical, "Edit Filter Name")
            Return False
        End If

        Return True
    End Function

    ''' <summary>
    ''' Clears sel_column entries valued 1 or 3 to 0 and leaves 0 and 2 alone. After the first test
    ''' a value is 0 or 2, so the second test never acts on a value the first just changed.
    ''' </summary>
    Friend Sub enable_hl_columns()
        Dim p As Byte
        For p = 0 To column_total - 1
            If sel_column(p) = 1 Then sel_column(p) = 0
            If sel_column(p) = 3 Then sel_column(p) = 0
        Next
    End Sub

    ''' <summary>
    ''' Clears bit 1 of each sel_column entry and keeps bit 2: 1 becomes 0, 3 becomes 2.
    ''' </summary>
    Friend Sub remove_highlight_columns()
        Dim p As Byte
        For p = 0 To column_total - 1
            If sel_column(p) = 1 Then sel_column(p) = 0
            If sel_column(p) = 3 Then sel_column(p) = 2
        Next
    End Sub

    ''' <summary>
    ''' Turns every entry with bit 1 set into 2, so 1 and 3 both become 2; 0 and 2 stay.
    ''' </summary>
    Friend Sub disable_columns()
        Dim p As Byte
        For p = 0 To column_total - 1
            If sel_column(p) = 1 Then sel_column(p) = 2
            If sel_column(p) = 3 Then sel_column(p) = 2
        Next
    End Sub
    ''' <summary>
    ''' Counts entries with bit 1 set; for values 1, 3, 2, 0 the result is 2.
    ''' </summary>
    Friend Function chk_all_columns2() As Byte
        Dim p As Byte
        Dim k As Byte = 0
        For p = 0 To column_total - 1
            If sel_column(p) And 1 Then k = k + 1
        Next
        Return k
    End Function

    ''' <summary>
    ''' True only when every entry has bit 2 set (value 2 or 3), and True when there are no columns.
    ''' </summary>
    Friend Function chk_all_columns() As Boolean
        Dim p As Byte
        For p = 0 To column_total - 1
            If (sel_column(p) And 2) = 0 Then Return False
        Next
        Return True
    End Function

    ''' <summary>
    ''' Keeps cur_mfilter within 1 to tot_mfilters, wrapping to 1 when it is too large or 0. With no
    ''' filters it is forced to 0. For example, tot 3 and cur 5 give 1.
    ''' </summary>
    Friend Sub check_cur_filter()

        If tot_mfilters = 0 Then
            cur_mfilter = 0
            Exit Sub
        End If

        If cur_mfilter > tot_mfilters Then cur_mfilter = 1
        If cur_mfilter = 0 Then cur_mfilter = 1

    End Sub

    ''' <summary>
    ''' Adds a text style named text_style_name to acaddoc and keeps the result in anObj. Any
    ''' failure, including acaddoc being unset, ends in the message below.
    ''' </summary>
    Friend Sub install_textstyle()
        On Error GoTo errorHandler

        anObj = acaddoc.TextStyles.Add(text_style_name)

        Exit Sub
errorHandler:
        MsgBox("Error occurred during TextStyle installation. Check a drawing is active and/or the AutoCAD program is open. Check the TextStyle Name is legal.", MsgBoxStyle.Critical, "Error Creating TextStyle")

    End Sub

    Friend Sub do_cally()
        MsgBox("This demonstration version of the program will only continue with the selected function when using an UNCHANGED DEMO file." & nl & "Select Load Demo from the file menu.", MsgBoxStyle.Critical, "Restricted Function - DEMO VERSION ONLY")
    End Sub

    ''' <summary>
    ''' Returns the text from character 6 up to just before the first "~~" found at or after it.
    ''' "ABCDEhello~~x" gives "hello". With no "~~", g ends at Len(lineo), so the last character is
    ''' dropped: "ABCDEhello" gives "hell". A non-empty line of six characters or fewer gives "".
    ''' </summary>
    Friend Function get_dchk_left(ByVal lineo As String) As String


        Dim g As Byte
        For g = 6 To Len(lineo) - 1
            If Mid(lineo, g, 2) = "~~" Then
                Exit For
            End If
        Next
        get_dchk_left = Mid(lineo, 6, g - 6)
        Exit Function

    End Function
    ''' <summary>
    ''' Rebuilds four fixed tilde-delimited record strings on each call. prefs_grup and prefs_grup2
    ''' differ only in the second comma-separated list.
    ''' </summary>
    Friend Sub set_stuff()
        prefs_treee_a = " #T#################P########################1~" & "Pref Oak" & "~M~550~" & "1" & "~" & "6.5" & "~" & "2" & "~"
        prefs_treee_b = "A1" & "~" & "4" & "~" & "5.5" & "~" & "5" & "~" & "4.5" & "~" & "7" & "~" & "6.5" & "~" & "4.5" & "~" & "5" & "~" & "4" & "~" & "0~0~T23~25~G~99~88~0~" & "hello" & "~" & "goodbye" & "~" & "Acer pseudoplatanus" & "~" & "7.5" & "~" & "5" & "~" & "6.5" & "~" & "6" & "~" & "5.5" & "~" & "5" & "~" & "6" & "~" & "7" & "~" & "8" & "~" & "6.6" & "~" & "4" & "~" & "5" & "~1~2~3~4~5~4~SW~"
        prefs_grup = " #T#################P########################1~" & "Pref Oak" & "~M~550~" & "1" & "~" & "6.5" & "~" & "2" & "~" & "B" & "~" & "4" & "~" & "5.5" & "~" & "5" & "~" & "4.5" & "~" & "7" & "~" & "6.5" & "~" & "4.5" & "~" & "5" & "~" & "3" & "~0~0~T23~25~G~50,90,200,320,330,160,50~370,340,320,360,390,400,370~0~" & "hello" & "~" & "goodbye" & "~" & "Acer pseudoplatanus" & "~" & "7.5" & "~" & "5" & "~" & "6.5" & "~" & "6" & "~" & "5.5" & "~" & "5" & "~" & "6" & "~" & "7" & "~" & "8" & "~" & "6.6" & "~" & "4" & "~" & "5" & "~1~2~3~4~5~4~SW~"
        prefs_grup2 = " #T#################P########################1~" & "Pref Oak" & "~M~550~" & "1" & "~" & "6.5" & "~" & "2" & "~" & "B" & "~" & "4" & "~" & "5.5" & "~" & "5" & "~" & "4.5" & "~" & "7" & "~" & "6.5" & "~" & "4.5" & "~" & "5" & "~" & "3" & "~0~0~T23~25~G~50,90,200,320,330,160,50~70,40,20,360,390,400,370~0~" & "hello" & "~" & "goodbye" & "~" & "Acer pseudoplatanus" & "~" & "7.5" & "~" & "5" & "~" & "6.5" & "~" & "6" & "~" & "5.5" & "~" & "5" & "~" & "6" & "~" & "7" & "~" & "8" & "~" & "6.6" & "~" & "4" & "~" & "5" & "~1~2~3~4~5~4~SW~"
    End Sub

    ''' <summary>
    ''' Adds tstr at (sl_x, sl_y, 0) with height thgt through the shared startPoint array. The style
    ''' is applied only when sty is non-empty. On success the routine ends with plot_error_type at
    ''' 0, and any error jumps to the empty handler, leaving the failing step code.
    ''' </summary>
    Friend Sub dsp_text_line(ByVal sl_x As Double, ByVal sl_y As Double, ByVal thgt As Double, ByVal tstr As String, ByVal sty As String)

        plot_error_item = "Draw Automation Text"
        plot_error_type = 1

        On Error GoTo errorHandler

        startPoint(0) = sl_x
        startPoint(1) = sl_y
        startPoint(2) = 0

        plot_error_type = 2
        anObj = mospace.addtext(tstr, startPoint, thgt)
        plot_error_type = 1

        plot_error_type = 6
        If sty <> "" Then anObj.stylename = sty
        plot_error_type = 4
        anObj.color = 256

        plot_error_type = 0

errorHandler:

    End Sub

    ''' <summary>
    ''' A radius of 0 or less returns with plot_error_type still at 1, so callers that test it treat
    ''' the skip as a failure.
    ''' </summary>
    Friend Sub draw_circle(ByVal sl_x As Double, ByVal sl_y As Double, ByVal rado As Double)
        plot_error_item = "Draw Automation Circle"
        plot_error_type = 1

        On Error GoTo errorHandler

        If rado <= 0 Then
            Exit Sub
        End If

        startPoint(0) = sl_x
        startPoint(1) = sl_y
        startPoint(2) = 0

        plot_error_type = 2
        anObj = mospace.Addcircle(startPoint, rado)
        plot_error_type = 5
        anObj.linetype = "bylayer"
        plot_error_type = 0

errorHandler:

    End Sub
    ''' <summary>
    ''' Draws a circle of radius 3 with a cross through its centre, stopping after the first part
    ''' that leaves plot_error_type nonzero.
    ''' </summary>
    Private Sub plot_dup_ax(ByVal sd_x As Double, ByVal sd_y As Double)

        draw_circle(sd_x, sd_y, 3)
        If plot_error_type <> 0 Then Exit Sub
        draw_line(sd_x - 3, sd_y, sd_x + 3, sd_y)
        If plot_error_type <> 0 Then Exit Sub
        draw_line(sd_x, sd_y - 3, sd_x, sd_y + 3)
        If plot_error_type <> 0 Then Exit Sub

    End Sub

    ''' <summary>
    ''' Draws a filled ring of outer radius rado and width giggy, with the width capped at rado so
    ''' the ring at most becomes a solid disc. For example, rado 10 and giggy 4 give srad 4 and
    ''' tot_len 8: a path at radius 8 drawn 4 wide covers 6 to 10. With giggy 15, srad is 10 and
    ''' tot_len 5, filling radius 0 to 10.
    ''' </summary>
    Friend Sub draw_donat_circla(ByVal sl_x As Double, ByVal sl_y As Double, ByVal rado As Double, ByVal giggy As Double)

        Dim tot_len As Double
        Dim srad As Double
        plot_error_item = "Draw Automation Donut"
        plot_error_type = 1

        On Error GoTo errorHandler

        If rado <= 0 Then Exit Sub
        srad = giggy
        If srad > rado Then srad = rado
        tot_len = (rado - srad / 2)

        ' Three vertices, left, right, then left again, so the two segments meet back at the
        ' start.
        sixPoints(0) = sl_x - tot_len
        sixPoints(1) = sl_y
        sixPoints(2) = sl_x + tot_len
        sixPoints(3) = sl_y
        sixPoints(4) = sl_x - tot_len
        sixPoints(5) = sl_y

        plot_error_type = 2
        anObj = mospace.AddLightWeightPolyline(sixPoints)
        plot_error_type = 7
        anObj.SetWidth(0, srad, srad)
        anObj.SetWidth(1, srad, srad)
        plot_error_type = 8
        ' A bulge of magnitude 1 turns each straight segment into a half circle, and the two
        ' halves make the full ring.
        anObj.Setbulge(0, -1)
        anObj.Setbulge(1, -1)

        plot_error_type = 0

errorHandler:
    End Sub
    ''' <summary>
    ''' Same ring construction as draw_donat_circla, but the width comes from the inner radius. rado
    ''' 10 and irado 6 give srad 4 and tot_len 8, covering 6 to 10. An inner radius at or above the
    ''' outer radius draws nothing and leaves plot_error_type at 1.
    ''' </summary>
    Friend Sub draw_donat(ByVal sl_x As Double, ByVal sl_y As Double, ByVal rado As Double, ByVal irado As Double)
        Dim tot_len As Double
        Dim srad As Double
        plot_error_item = "Draw Automation Donut"
        plot_error_type = 1

        On Error GoTo errorHandler

        If rado <= 0 Then Exit Sub
        If irado >= rado Then Exit Sub
        srad = rado - irado
        tot_len = (rado - srad / 2)

        sixPoints(0) = sl_x - tot_len
        sixPoints(1) = sl_y
        sixPoints(2) = sl_x + tot_len
        sixPoints(3) = sl_y
        sixPoints(4) = sl_x - tot_len
        sixPoints(5) = sl_y

        plot_error_type = 2
        anObj = mospace.AddLightWeightPolyline(sixPoints)
        plot_error_type = 7
        anObj.SetWidth(0, srad, srad)
        anObj.SetWidth(1, srad, srad)
        plot_error_type = 8
        anObj.Setbulge(0, -1)
        anObj.Setbulge(1, -1)

        plot_error_type = 0

errorHandler:
    End Sub

    ''' <summary>
    ''' Restyles the anObj left by the last draw call: it sets layer LAY, then colour layc, or 256
    ''' when layc is -1.
    ''' </summary>
    Friend Sub set_obj_layer(ByVal LAY As String, ByVal layc As Short, ByVal layct As Short)
        plot_error_item = "Set Automation Layer"
        plot_error_type = 1

        On Error GoTo errorHandler

        'annotation mods
        plot_error_type = 3
        anObj.layer = LAY
        If layc <> -1 Then
            plot_error_type = 4
            anObj.color = layc
        Else
            plot_error_type = 4
            anObj.color = 256
        End If
        plot_error_type = 0

        'annotation mods
        Exit Sub

errorHandler:
        ' Only a layer failure gets a message and the code 999. A colour failure leaves code 4
        ' with no message.
        If plot_error_type = 3 Then
            MsgBox("Can not assign the plotted entity to a Layer. Layer may be missing. Try installing layers manually or select the Automatic installation flag from the Plot settings window.", MsgBoxStyle.Critical, "Error - Can Not Proceed")
            plot_error_type = 999
        End If

    End Sub

End Module
