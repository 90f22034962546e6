Partial Friend Class Form1
    Inherits System.Windows.Forms.Form

    ''' <summary>
    ''' Canopy Swop. Used with the MODIFY ALL SUB.
    ''' </summary>
    ''' <param name="sender">Sender</param>
    ''' <param name="e">Event Handler</param>
    Private Sub Button21_Click(ByVal sender As System.Object, ByVal e As System.EventArgs) Handles Button21.Click

        'Check that a source canopy has been selected.
        Dim sou_error As Boolean
        sou_error = False
        ' Each bank must have one direction checked. One bank gives the source of the swap and the
        ' other the target.
        If bank_a_1.Checked = False And bank_a_2.Checked = False And bank_a_3.Checked = False And bank_a_4.Checked = False Then sou_error = True
        If bank_b_1.Checked = False And bank_b_2.Checked = False And bank_b_3.Checked = False And bank_b_4.Checked = False Then sou_error = True
        If sou_error = True Then
            MsgBox("You must select a canopy direction from each bank of selectors!", MsgBoxStyle.Exclamation, "Data Error")
            Exit Sub
        End If
        sou_error = False
        ' Picking the same direction in both banks would swap a field with itself, so it is
        ' refused.
        If bank_a_1.Checked = True And bank_b_1.Checked = True Then sou_error = True
        If bank_a_2.Checked = True And bank_b_2.Checked = True Then sou_error = True
        If bank_a_3.Checked = True And bank_b_3.Checked = True Then sou_error = True
        If bank_a_4.Checked = True And bank_b_4.Checked = True Then sou_error = True
        If sou_error = True Then
            MsgBox("You can not exchange data with the same canopy direction!", MsgBoxStyle.Exclamation, "Data Error")
            Exit Sub
        End If

        Dim string1 As String = ""
        Dim string2 As String = ""
        Dim strinC As String = ""
        Dim tc1, tc2 As Short
        strinC = "CURRENT"
        ' tc1 and tc2 are the field numbers passed to modify_all. Current spreads use 8 to 11 for
        ' North, South, East and West, and ultimate spreads use 29 to 32 in the same order. With
        ' South in bank A and West in bank B on the current canopy, tc1 = 9 and tc2 = 11.
        If norm_canb.Checked = True Then
            If bank_a_1.Checked = True Then tc1 = 8 : string1 = "North"
            If bank_b_1.Checked = True Then tc2 = 8 : string2 = "North"
            If bank_a_2.Checked = True Then tc1 = 9 : string1 = "South"
            If bank_b_2.Checked = True Then tc2 = 9 : string2 = "South"
            If bank_a_3.Checked = True Then tc1 = 10 : string1 = "East"
            If bank_b_3.Checked = True Then tc2 = 10 : string2 = "East"
            If bank_a_4.Checked = True Then tc1 = 11 : string1 = "West"
            If bank_b_4.Checked = True Then tc2 = 11 : string2 = "West"

        End If
        ' Unchecking norm_canb switches both the field numbers and the wording to the ultimate
        ' canopy.
        If norm_canb.Checked = False Then
            strinC = "ULTIMATE"
            If bank_a_1.Checked = True Then tc1 = 29 : string1 = "U-North"
            If bank_b_1.Checked = True Then tc2 = 29 : string2 = "U-North"
            If bank_a_2.Checked = True Then tc1 = 30 : string1 = "U-South"
            If bank_b_2.Checked = True Then tc2 = 30 : string2 = "U-South"
            If bank_a_3.Checked = True Then tc1 = 31 : string1 = "U-East"
            If bank_b_3.Checked = True Then tc2 = 31 : string2 = "U-East"
            If bank_a_4.Checked = True Then tc1 = 32 : string1 = "U-West"
            If bank_b_4.Checked = True Then tc2 = 32 : string2 = "U-West"

        End If

        ' The pieces are joined into the confirmation text, with nl giving the blank lines.
        Dim p1() As String
        ReDim p1(11)
        p1(0) = "Target Canopy = "
        p1(1) = strinC
        p1(2) = nl
        p1(3) = nl
        p1(4) = "All ["
        p1(5) = string1
        p1(6) = "] canopy values will be swopped with ["
        p1(7) = string2
        p1(8) = "] canopy values."
        p1(9) = nl
        p1(10) = nl
        p1(11) = "Select Yes to continue."

        ' Only Yes falls through to the swap.
        Select Case MsgBox(String.Concat(p1), MsgBoxStyle.YesNo, "Swop Canopy Data")
            Case MsgBoxResult.Yes
            Case MsgBoxResult.No
                Exit Sub
        End Select

        ' The form is disabled while modify_all runs action 250 on the two fields, and it is
        ' re-enabled before the screen is refreshed.
        disable_form(0, False)
        modify_all(True, 250, tc1, tc2, "Swop Canopy", "")
        disable_form(0, True)
        dsp_scrn_check(True)


    End Sub
    ''' <summary>
    ''' Check the renumb_tb textbox for errors
    ''' </summary>
    ''' <returns> True if there IS an error</returns>
    Private Function chk_renumber_error() As Boolean

        ' Copies the renumber settings from the form into the pref_renumber fields, which the
        ' renumber and sort handlers read after this call.
        If Not chk_number_string_is_legal(renumb_tb.Text, 0) OrElse InStr(renumb_tb.Text, ".") > 0 OrElse Val(renumb_tb.Text) < 1 Or Val(renumb_tb.Text) > 99999 Then
            MsgBox("Start Value must be a whole number 1-99999.", MsgBoxStyle.Critical, "Error")
            Return True
        End If
        pref_renumber_value = CInt(renumb_tb.Text)
        pref_renumber_type = CByte(renum_cbl.SelectedIndex)
        pref_renumber_igdis = igdr_cb.Checked
        pref_renumber_igmar = igmr_cb.Checked
        Return False
    End Function

    ''' <summary>
    ''' Renumber routine. Used with the MODIFY ALL SUB.
    ''' </summary>
    ''' <param name="sender">Sender</param>
    ''' <param name="e">Event Handler</param>
    Private Sub renumb_but_Click(ByVal sender As System.Object, ByVal e As System.EventArgs) Handles renumb_but.Click

        If chk_renumber_error() Then Exit Sub


        tp = ""

        ' Type 0 means all rows. Any other type reads typ_text_list one index lower, so type 3,
        ' for example, names typ_text_list(0, 2).
        Select Case pref_renumber_type
            Case 0
                'all rows
                tp = tp & "Renumbering type: ALL Rows." & nl
            Case Else
                tp = tp & "Renumbering type: " & typ_text_list(0, pref_renumber_type - 1) & nl
                tp = tp & "Target Rows: ALL Rows of Above Type" & nl
        End Select
        If pref_renumber_igdis = True Then tp = tp & "Do Not Renumber Ignored Rows." & nl
        If pref_renumber_igmar = True Then tp = tp & "Do Not Renumber Marked Rows." & nl


        tp = tp & "Starting with number: " & CType(pref_renumber_value, String) & nl
        tp = tp & nl
        tp = tp & "Trees are renumbered sequentially as placed within the listing." & nl
        tp = tp & "Do you want to continue and renumber these rows?"

        Select Case MsgBox(tp, MsgBoxStyle.YesNo, "Row Renumber")
            Case MsgBoxResult.Yes
            Case MsgBoxResult.No
                Exit Sub
        End Select

        ' Action 200 carries out the renumber confirmed above, using the pref_renumber settings
        ' stored by chk_renumber_error.
        modify_all(True, 200, 0, 0, "Renumber", "")
        dsp_scrn_check(True)

    End Sub

    ''' <summary>
    ''' Sort routine.
    ''' </summary>
    ''' <param name="sender">Sender</param>
    ''' <param name="e">Event Handler</param>
    Private Sub Button22_Click(ByVal sender As System.Object, ByVal e As System.EventArgs) Handles Button22.Click

        ' Called for the settings it stores; the sort prompt itself reads none of them.
        If chk_renumber_error() Then Exit Sub

        tp = ""
        tp = tp & "Sort Trees by Tag Number." & nl

        tp = tp & nl
        tp = tp & "Do you want to continue and sort the listing?"

        Select Case MsgBox(tp, MsgBoxStyle.YesNo, "Sort")
            Case MsgBoxResult.Yes
            Case MsgBoxResult.No
                Exit Sub
        End Select
        sort_list()

        ' The sort alters the listing, so changes is set before the screen is refreshed.
        changes = True
        dsp_scrn_check(True)

    End Sub

    ''' <summary>
    ''' Action Continue Button
    ''' </summary>
    ''' <param name="sender">Sender</param>
    ''' <param name="e">Event Handler</param>
    Private Sub Button25_Click(ByVal sender As System.Object, ByVal e As System.EventArgs)

        clr_highlitez(False)
        ' main_cont toggles between 0 and 1 on each press. With 0, the panes for the selected tab
        ' are activated; with 1, the handler returns from them.
        If main_cont = 0 Then
            main_cont = 1
            If tcc.SelectedIndex = 0 Then 'E TREE TAB PRESSED
                act_details()
                act_edit()
                ' master_2 = 812 marks the preview pane and 777 the error pane, so the matching
                ' sub-pane is activated as well.
                If master_2 = 812 Then act_preview()
                If master_2 = 777 Then act_error()

            End If
            If tcc.SelectedIndex = 6 Then
                act_ana()
            End If
            If tcc.SelectedIndex = 3 Then 'Mark Traits Tab pressed
                act_mod()
            End If
            If tcc.SelectedIndex = 2 Then 'External Tab pressed
                act_mark()
            End If
            If tcc.SelectedIndex = 4 Then 'Preferences Tab pressed
                act_sys()
            End If
            If tcc.SelectedIndex = 5 Then 'Export Tab pressed
                act_exp()
            End If
            If tcc.SelectedIndex = 1 Then 'Surveying Tab pressed
                act_surv()
            End If

            ' The Options tab has no pane of its own here, so the view jumps to tab 0 and
            ' activates it as above. avoid_tcp stays True meanwhile, so tcc2_SelectedIndexChanged
            ' returns at once.
            If tcc.SelectedIndex = 7 Then 'Options Tab pressed
                avoid_tcp = True
                tcc.SelectedIndex = 0
                act_details()
                act_edit()
                If master_2 = 812 Then act_preview()
                If master_2 = 777 Then act_error()
                avoid_tcp = False

            End If
            dsp_scrn()

        ElseIf main_cont = 1 Then
            ' With master_1 = 1, the edit is handed back through ret_edit before the state is
            ' cleared; otherwise only main_cont is reset.
            If master_1 = 1 Then
                ret_edit()
                main_cont = 0
                dsp_scrn()
            Else 'master_1 = 0
                main_cont = 0
                dsp_scrn()
            End If
        End If
    End Sub


    ''' <summary>
    ''' Uses Export_convert() to add elements to save_fieldz() in preferences EXPORT list. This
    ''' takes the source list that comes from the core elements listing of each standard, ADR or ADW
    ''' list to equal the destination list that states what elements are stated in the pref file.
    ''' </summary>
    ''' <param name="sender">Sender</param>
    ''' <param name="e">Event Handler</param>
    Private Sub Button28_Click(ByVal sender As System.Object, ByVal e As System.EventArgs) Handles Button28.Click

        If source_lb.SelectedIndex < 0 Then Exit Sub
        Dim dc As Short = 0
        Dim r1 As Short
        ' A zero entry marks a free slot. If no slot from 0 to total_export - 1 is zero, the list
        ' is full and nothing is added.
        For r1 = 0 To total_export - 1
            If save_fieldz(exp_lb.SelectedIndex, r1) = 0 Then dc = 1 : Exit For
        Next

        If dc = 0 Then Exit Sub
        'Grab the address of the source element
        Dim new_element As Short
        new_element = export_convert(source_lb.SelectedIndex)
        ' export_convert returns -1 for a source entry that has no export element.
        If new_element = -1 Then Exit Sub
        'Does this already exist?
        dc = 1
        For r1 = 0 To total_export - 1
            ' An element may appear only once in a list, so a duplicate ends the add.
            If save_fieldz(exp_lb.SelectedIndex, r1) = new_element Then Exit Sub
        Next

        'We can add it OK. Find a zero and replace with the new element.
        For r1 = 0 To total_export - 1
            If save_fieldz(exp_lb.SelectedIndex, r1) = 0 Then
                ' The value is stored as a Byte, so element numbers run from 1 to 255, with 0 kept
                ' for an empty slot.
                save_fieldz(exp_lb.SelectedIndex, r1) = CByte(export_convert(source_lb.SelectedIndex))
                Exit For
            End If
        Next
        reload_dest()
        ' After Exit For, r1 still holds the slot just filled, so the new element is selected as
        ' long as the listing shows the slots in order.
        dest_lb.SelectedIndex = r1


    End Sub
    ''' <summary>
    ''' Removes an element from the dest_lb list and pref list (save_fieldz())
    ''' </summary>
    ''' <param name="sender">Sender</param>
    ''' <param name="e">Event Handler</param>
    Private Sub Button30_Click(ByVal sender As System.Object, ByVal e As System.EventArgs) Handles Button30.Click

        If dest_lb.SelectedIndex < 0 Then Exit Sub
        Dim r1 As Short = CShort(dest_lb.SelectedIndex)

        'OK. Go down the saved list or destination list and move every element
        'up one step thus losing the target element.


        For r1 = r1 To total_export - 1
            ' Each slot from the removed one onwards takes the value of the slot after it. This
            ' reads index r1 + 1 up to total_export, so save_fieldz needs a spare slot at index
            ' total_export, which is cleared afterwards. For example, slots 4, 7, 9, 0 with index
            ' 1 removed become 4, 9, 0, 0. Zero marks an empty slot, and this shift keeps the
            ' non-zero entries packed at the front.
            save_fieldz(exp_lb.SelectedIndex, r1) = save_fieldz(exp_lb.SelectedIndex, r1 + 1)
        Next

        'The last element constains what was the last element and not 0. Replace. 
        save_fieldz(exp_lb.SelectedIndex, total_export) = 0
        reload_dest()
    End Sub
    ''' <summary>
    ''' Move a element selected in the dest_lb up one step.
    ''' </summary>
    ''' <param name="sender">Sender</param>
    ''' <param name="e">Event Handler</param>
    Private Sub Button27_Click(ByVal sender As System.Object, ByVal e As System.EventArgs) Handles Button27.Click

        ' The top entry cannot move up.
        If dest_lb.SelectedIndex <= 0 Then Exit Sub
        Dim new_po As Short = CShort(dest_lb.SelectedIndex)
        ' r1 holds the selected element while the pair is swapped. new_po keeps the old position
        ' so the moved element can be selected again one step up after reload_dest.
        Dim r1 As Short = save_fieldz(exp_lb.SelectedIndex, dest_lb.SelectedIndex)
        save_fieldz(exp_lb.SelectedIndex, dest_lb.SelectedIndex) = save_fieldz(exp_lb.SelectedIndex, dest_lb.SelectedIndex - 1)
        save_fieldz(exp_lb.SelectedIndex, dest_lb.SelectedIndex - 1) = CByte(r1)
        reload_dest()
        dest_lb.SelectedIndex = new_po - 1
    End Sub
    ''' <summary>
    ''' Move a element selected in the dest_lb down one step.
    ''' </summary>
    ''' <param name="sender">Sender</param>
    ''' <param name="e">Event Handler</param>
    Private Sub Button26_Click(ByVal sender As System.Object, ByVal e As System.EventArgs) Handles Button26.Click

        If dest_lb.Items.Count = 0 Then Exit Sub
        ' The last entry cannot move down; an empty list has already been rejected.
        If dest_lb.SelectedIndex < 0 Or dest_lb.SelectedIndex >= dest_lb.Items.Count - 1 Then Exit Sub
        Dim new_po As Short = CShort(dest_lb.SelectedIndex)
        Dim r1 As Short = save_fieldz(exp_lb.SelectedIndex, dest_lb.SelectedIndex)
        save_fieldz(exp_lb.SelectedIndex, dest_lb.SelectedIndex) = save_fieldz(exp_lb.SelectedIndex, dest_lb.SelectedIndex + 1)
        save_fieldz(exp_lb.SelectedIndex, dest_lb.SelectedIndex + 1) = CByte(r1)
        reload_dest()
        dest_lb.SelectedIndex = new_po + 1
    End Sub
    ''' <summary>
    ''' Removes all elements from the dest_lb list and pref list (save_fieldz()).
    ''' </summary>
    ''' <param name="sender">Sender</param>
    ''' <param name="e">Event Handler</param>
    Private Sub Button31_Click(ByVal sender As System.Object, ByVal e As System.EventArgs) Handles Button31.Click

        Dim r1 As Byte
        ' r1 is a Byte, so this loop expects total_export to be no more than 256.
        For r1 = 0 To total_export - 1
            save_fieldz(exp_lb.SelectedIndex, r1) = 0
        Next
        reload_dest()

    End Sub
    ''' <summary>
    ''' Sets the dest_lb list and pref list (save_fieldz()) to the ELEMENT ordering listing.
    ''' </summary>
    ''' <param name="sender">Sender</param>
    ''' <param name="e">Event Handler</param>
    Private Sub Button29_Click(ByVal sender As System.Object, ByVal e As System.EventArgs) Handles Button29.Click
        Dim r2 As Short = 0
        Dim r1 As Byte
        ' Only source entries that map to an element above zero are copied. They are packed from
        ' slot 0 in source order.
        For r1 = 0 To export_convert_count - 1
            If export_convert(r1) > 0 Then
                save_fieldz(exp_lb.SelectedIndex, r2) = CByte(export_convert(r1))
                r2 = r2 + 1
            End If
        Next
        reload_dest()
    End Sub
    ''' <summary>
    ''' Change the elist list
    ''' </summary>
    ''' <param name="sender">Sender</param>
    ''' <param name="e">Event Handler</param>
    Private Sub exp_lb_SelectedIndexChanged(ByVal sender As System.Object, ByVal e As System.EventArgs) Handles exp_lb.SelectedIndexChanged
        ' Skipped while reload_elb is rebuilding this list.
        If avoid_elb = True Then Exit Sub

        reload_dest()


    End Sub


    ''' <summary>
    ''' Edit Preference Export List Name.
    ''' </summary>
    ''' <param name="sender">Sender</param>
    ''' <param name="e">Event Handler</param>
    Private Sub Button33_Click(ByVal sender As System.Object, ByVal e As System.EventArgs) Handles Button33.Click

        ' A result equal to ibr, or a blank name, leaves the list name unchanged.
        tp = edit_box("Enter New List Name", pref_elb(exp_lb.SelectedIndex))
        If tp = ibr Then Exit Sub
        If Trim(tp) = "" Then Exit Sub
        pref_elb(exp_lb.SelectedIndex) = tp
        ' avoid_elb stops exp_lb_SelectedIndexChanged from reloading the destination list while
        ' reload_elb rebuilds the names.
        avoid_elb = True
        reload_elb()
        avoid_elb = False
    End Sub


    ''' <summary>
    ''' Save All
    ''' </summary>
    ''' <param name="sender">Sender</param>
    ''' <param name="e">Event Handler</param>
    Private Sub Button23_Click(ByVal sender As System.Object, ByVal e As System.EventArgs) Handles Button23.Click, ToolStripMenuItem1.Click

        save_arbf(0)

    End Sub

    ''' <summary>
    ''' Quick Save
    ''' </summary>
    ''' <param name="sender">Sender</param>
    ''' <param name="e">Event Handler</param>
    Private Sub Button32_Click(ByVal sender As System.Object, ByVal e As System.EventArgs) Handles Button32.Click

        save_arbf(1)

    End Sub


    ''' <summary>
    ''' Unresolved Mean Diameters. Used with the Book_st_unresolved_errors() function in ARBAPROC.
    ''' </summary>
    ''' <param name="wup">Warning-Up</param>
    Private Sub do_unres_moda(ByVal wup As Byte)


        ' A nonzero wup adds a sentence saying the prompt comes from the loaded file; 0 shows only
        ' the question.
        If wup = 0 Then
            tp = ""
        Else
            tp = "It appears that the loaded file has a number of unresolved diameter values." & nl & nl

        End If
        tp = tp & "Do you wish to overide all unresolved Diameters so that the single diameter value (with more than 1 stem) is designated as its total Mean value?" & nl & nl
        tp = tp & "If you select No the unresolved diameters will be marked as an error so you can resolve each one individually." & nl

        Select Case MsgBox(tp, MsgBoxStyle.YesNo, "Convert To mean Diameter")
            Case MsgBoxResult.Yes
            Case MsgBoxResult.No
                Exit Sub
        End Select

        disable_form(0, False)

        ' Action 1999 is the mean-diameter pass described in the prompt. Choosing No leaves the
        ' diameters untouched.
        modify_all(True, 1999, 0, 0, "Convert To mean Diameter", "")

        disable_form(0, True)
        changes = True
        dsp_scrn_check(True)

    End Sub
    ''' <summary>
    ''' Diameter multiplying factor of plus 1000. This is applied when the file is being loaded directly. The MODIFY ALL 
    ''' variant is a user-beliable error trapping routine.
    ''' </summary>
    ''' <param name="wup">Warning-Up</param>
    Private Sub do_dia_conv(ByVal wup As Byte)

        ' A nonzero wup adds the explanation for a file just loaded; 0 shows only the question.
        If wup = 0 Then
            tp = ""
        Else
            tp = "It appears that the loaded file has diameter values stated in Meters. This version of ArborCAD now uses millimeters." & nl & nl
        End If
        tp = tp & "Do you wish to Convert all Diameter measurements to Millimeters by multiplying by 1000." & nl

        Select Case MsgBox(tp, MsgBoxStyle.YesNo, "Automatic Diameter Conversion")
            Case MsgBoxResult.Yes
            Case MsgBoxResult.No
                Exit Sub
        End Select

        disable_form(0, False)
        ' Action 35 is the conversion described in the prompt; multiplying by 1000 turns 0.45 m
        ' into 450 mm.
        modify_all(True, 35, 0, 0, "Convert Diameter", "")
        disable_form(0, True)

        changes = True
        dsp_scrn_check(True)

    End Sub
    ''' <summary>
    ''' Auto-Diameter between meter and millimetre Meter
    ''' </summary>
    ''' <param name="sender">Sender</param>
    ''' <param name="e">Event Handler</param>
    Private Sub Button34_Click(ByVal sender As System.Object, ByVal e As System.EventArgs) Handles Button34.Click
        ' Passing 0 leaves out the load-time explanation, since the user chose the conversion from
        ' the button.
        Call do_dia_conv(0)
    End Sub

    ''' <summary>
    ''' Error cursor change
    ''' </summary>
    ''' <param name="sender">Sender</param>
    ''' <param name="e">Event Handler</param>
    Private Sub tcc2_CursorChanged(ByVal sender As System.Object, ByVal e As System.EventArgs) Handles tcc2.CursorChanged


    End Sub


    ''' <summary>
    ''' Detail Change Tab Control2
    ''' </summary>
    ''' <param name="sender">Sender</param>
    ''' <param name="e">Event Handler</param>
    Private Sub tcc2_SelectedIndexChanged(ByVal sender As Object, ByVal e As System.EventArgs) Handles tcc2.SelectedIndexChanged
        ' Skipped while another handler is switching tabs itself.
        If avoid_tcp = True Then Exit Sub
        Dim last_tab As Short = -1

        ' master_2 records which detail tab is active: 812 for preview on tab 2, 777 for errors on
        ' tab 1, and 98 or 1 for the base tab 0. Selecting the tab that is already active, or
        ' having an unrecognised master_2, does nothing.
        If master_2 = 812 Then 'preview was previously selected
            If tcc2.SelectedIndex = 2 Then Exit Sub
            last_tab = 2
        End If
        If master_2 = 777 Then 'Error was previously selected
            If tcc2.SelectedIndex = 1 Then Exit Sub
            last_tab = 1
        End If
        If master_2 = 98 Then 'BASE was previously selected
            If tcc2.SelectedIndex = 0 Then Exit Sub
            last_tab = 0
        End If
        If master_2 = 1 Then 'BASE was previously selected
            If tcc2.SelectedIndex = 0 Then Exit Sub
            last_tab = 0
        End If

        If last_tab = -1 Then Exit Sub

        If last_tab <> 1 Then
            'check if pwri is going to error
            If tcc2.SelectedIndex = 1 Then
                act_error()
                Exit Sub
            End If
        End If

        If last_tab <> 2 Then
            'check if pwri is going to preview
            If tcc2.SelectedIndex = 2 Then
                act_preview()
                Exit Sub
            End If
        End If


        If last_tab <> 0 Then
            'check if pwri is going to base
            If tcc2.SelectedIndex = 0 Then
                ' Only the move to the base tab sets master_2 here, to 1.
                master_2 = 1
                Exit Sub
            End If
        End If

    End Sub


    ''' <summary>
    ''' Detail Name
    ''' </summary>
    ''' <param name="sender">Sender</param>
    ''' <param name="e">Event Handler</param>
    Private Sub name_tb_TextChanged(ByVal sender As Object, ByVal e As System.EventArgs) Handles nam_lb.TextChanged
        ' Each detail edit runs chk_edit_err again, so errors are re-checked on every change.
        Call chk_edit_err()
    End Sub
    ''' <summary>
    ''' Details Error
    ''' </summary>
    ''' <param name="sender">Sender</param>
    ''' <param name="e">Event Handler</param>
    Private Sub ed_lab_Click(ByVal sender As Object, ByVal e As System.EventArgs) Handles ed_lab.Click
        ' If act_error leaves master_2 at 777, the tab change on the next line finds the error tab
        ' already active and returns without calling act_error again.
        act_error()
        tcc2.SelectedIndex = 1
    End Sub

    ''' <summary>
    ''' Detail Type
    ''' </summary>
    ''' <param name="sender">Sender</param>
    ''' <param name="e">Event Handler</param>
    Private Sub typ_combo_GotFocus(ByVal sender As System.Object, ByVal e As System.EventArgs) Handles typ_combo.GotFocus
        Call chk_edit_err()
    End Sub


    ''' <summary>
    ''' Detail Type
    ''' </summary>
    ''' <param name="sender">Sender</param>
    ''' <param name="e">Event Handler</param>
    Private Sub typ_combo_SelectedIndexChanged(ByVal sender As Object, ByVal e As System.EventArgs) Handles typ_combo.SelectedIndexChanged
        ' The pattern is updated for the new type before the detail fields are checked.
        Call update_pat()
        Call chk_edit_err()
    End Sub
    ''' <summary>
    ''' Detail Tag
    ''' </summary>
    ''' <param name="sender">Sender</param>
    ''' <param name="e">Event Handler</param>
    Private Sub tag_tb_GotFocus(ByVal sender As System.Object, ByVal e As System.EventArgs) Handles tag_tb.GotFocus
        Call chk_edit_err()
    End Sub
    ''' <summary>
    ''' Detail Tag
    ''' </summary>
    ''' <param name="sender">Sender</param>
    ''' <param name="e">Event Handler</param>
    Private Sub tag_tb_TextChanged(ByVal sender As System.Object, ByVal e As System.EventArgs) Handles tag_tb.TextChanged
        Call chk_edit_err()
    End Sub
    ''' <summary>
    ''' Detail Canopy South North
    ''' </summary>
    ''' <param name="sender">Sender</param>
    ''' <param name="e">Event Handler</param>
    Private Sub csn_tb_TextChanged(ByVal sender As Object, ByVal e As System.EventArgs)
        Call chk_edit_err()
    End Sub
    ''' <summary>
    ''' Detail Canopy Spread South
    ''' </summary>
    ''' <param name="sender">Sender</param>
    ''' <param name="e">Event Handler</param>
    Private Sub css_tb_TextChanged(ByVal sender As Object, ByVal e As System.EventArgs)
        Call chk_edit_err()
    End Sub
    ''' <summary>
    ''' Detail Canopy Spread East
    ''' </summary>
    ''' <param name="sender">Sender</param>
    ''' <param name="e">Event Handler</param>
    Private Sub cse_tb_TextChanged(ByVal sender As Object, ByVal e As System.EventArgs)
        Call chk_edit_err()
    End Sub
    ''' <summary>
    ''' Detail Canopy Spread West
    ''' </summary>
    ''' <param name="sender">Sender</param>
    ''' <param name="e">Event Handler</param>
    Private Sub csw_tb_TextChanged(ByVal sender As Object, ByVal e As System.EventArgs)
        Call chk_edit_err()
    End Sub
    ''' <summary>
    ''' Detail Canopy Spread North East
    ''' </summary>
    ''' <param name="sender">Sender</param>
    ''' <param name="e">Event Handler</param>
    Private Sub csne_tb_TextChanged(ByVal sender As Object, ByVal e As System.EventArgs)
        Call chk_edit_err()
    End Sub
    ''' <summary>
    ''' Detail Canopy Spread North West
    ''' </summary>
    ''' <param name="sender">Sender</param>
    ''' <param name="e">Event Handler</param>
    Private Sub csnw_tb_TextChanged(ByVal sender As Object, ByVal e As System.EventArgs)
        Call chk_edit_err()
    End Sub
    ''' <summary>
    ''' Detail Canopy Spread South East
    ''' </summary>
    ''' <param name="sender">Sender</param>
    ''' <param name="e">Event Handler</param>
    Private Sub csse_tb_TextChanged(ByVal sender As Object, ByVal e As System.EventArgs)
        Call chk_edit_err()
    End Sub
    ''' <summary>
    ''' Detail Canopy Spread South West
    ''' </summary>
    ''' <param name="sender">Sender</param>
    ''' <param name="e">Event Handler</param>
    Private Sub cssw_tb_TextChanged(ByVal sender As Object, ByVal e As System.EventArgs)
        Call chk_edit_err()
    End Sub
    ''' <summary>
    ''' Detail Under Canopy North
    ''' </summary>
    ''' <param name="sender">Sender</param>
    ''' <param name="e">Event Handler</param>
    Private Sub un_tb_TextChanged(ByVal sender As Object, ByVal e As System.EventArgs)
        Call chk_edit_err()
    End Sub
    ''' <summary>
    ''' Detail Under Canopy South
    ''' </summary>
    ''' <param name="sender">Sender</param>
    ''' <param name="e">Event Handler</param>
    Private Sub us_tb_TextChanged(ByVal sender As Object, ByVal e As System.EventArgs)
        Call chk_edit_err()
    End Sub
    ''' <summary>
    ''' Detail Under Canopy East
    ''' </summary>
    ''' <param name="sender">Sender</param>
    ''' <param name="e">Event Handler</param>
    Private Sub ue_tb_TextChanged(ByVal sender As Object, ByVal e As System.EventArgs)
        Call chk_edit_err()
    End Sub
    ''' <summary>
    ''' Detail Under Canopy West
    ''' </summary>
    ''' <param name="sender">Sender</param>
    ''' <param name="e">Event Handler</param>
    Private Sub uw_tb_TextChanged(ByVal sender As Object, ByVal e As System.EventArgs)
        Call chk_edit_err()
    End Sub
    ''' <summary>
    ''' Detail Under Canopy North East
    ''' </summary>
    ''' <param name="sender">Sender</param>
    ''' <param name="e">Event Handler</param>
    Private Sub une_tb_TextChanged(ByVal sender As Object, ByVal e As System.EventArgs)
        Call chk_edit_err()
    End Sub
    ''' <summary>
    ''' Detail Under Canopy North West
    ''' </summary>
    ''' <param name="sender">Sender</param>
    ''' <param name="e">Event Handler</param>
    Private Sub unw_tb_TextChanged(ByVal sender As Object, ByVal e As System.EventArgs)
        Call chk_edit_err()
    End Sub
    ''' <summary>
    ''' Detail Under Canopy South East
    ''' </summary>
    ''' <param name="sender">Sender</param>
    ''' <param name="e">Event Handler</param>
    Private Sub use_tb_TextChanged(ByVal sender As Object, ByVal e As System.EventArgs)
        Call chk_edit_err()
    End Sub
    ''' <summary>
    ''' Detail Under Canopy South West
    ''' </summary>
    ''' <param name="sender">Sender</param>
    ''' <param name="e">Event Handler</param>
    Private Sub usw_tb_TextChanged(ByVal sender As Object, ByVal e As System.EventArgs)
        Call chk_edit_err()
    End Sub
    ''' <summary>
    ''' Detail Measured Tree Height
    ''' </summary>
    ''' <param name="sender">Sender</param>
    ''' <param name="e">Event Handler</param>
    Private Sub height_tb_TextChanged(ByVal sender As Object, ByVal e As System.EventArgs)
        Call chk_edit_err()
    End Sub
    ''' <summary>
    ''' Detail Lower CAnopy Height Change
    ''' </summary>
    ''' <param name="sender">Sender</param>
    ''' <param name="e">Event Handler</param>
    Private Sub lheight_tb_TextChanged(ByVal sender As Object, ByVal e As System.EventArgs)
        Call chk_edit_err()
    End Sub
    ''' <summary>
    ''' Detail Upper CAnopy Height Change
    ''' </summary>
    ''' <param name="sender">Sender</param>
    ''' <param name="e">Event Handler</param>
    Private Sub uheight_tb_TextChanged(ByVal sender As Object, ByVal e As System.EventArgs)
        Call chk_edit_err()
    End Sub


    ''' <summary>
    ''' Resets all editor variables to show no errors. To be used prior to updating. Returns True if the
    ''' focus has been destroyed.
    ''' </summary>
    Private Function reset_tc_white(ByVal cvh As Short) As Boolean

        Dim fb As Color = Color.White
        Dim ft As Color = Color.Black
        ' The reset colours stay only for -1; every other code takes the error colours.
        If cvh <> -1 Then fb = Color.Red : ft = Color.White

        ' Passing -1 resets every control to black on white. Any other value paints only the first
        ' control whose code list contains cvh, in white on red, and returns whether that control
        ' had focus, so the order of these blocks matters. A code listed for two controls (152,
        ' 153, 154 or 157) only ever colours the earlier one; 157 reaches fsb_combo and returns
        ' before cat_combo is tested.
        If cvh = -1 Or cvh = 34 Or cvh = 22 Then
            nam_lb.BackColor = fb
            nam_lb.ForeColor = ft
            If cvh >= 0 Then Return nam_lb.Focused
        End If
        If cvh < 0 Or cvh = 20 Or cvh = 50 Or cvh = 51 Or cvh = 52 Or cvh = 156 Then
            st_combo.BackColor = fb
            st_combo.ForeColor = ft
            If cvh >= 0 Then Return st_combo.Focused
        End If
        If cvh < 0 Or cvh = 155 Then
            unres_cb.BackColor = fb
            unres_cb.ForeColor = ft
            If cvh >= 0 Then Return unres_cb.Focused
        End If
        If cvh < 0 Or cvh = 1 Or cvh = 33 Or cvh = 35 Then
            tag_tb.BackColor = fb
            tag_tb.ForeColor = ft
            If cvh >= 0 Then Return tag_tb.Focused
        End If
        If cvh < 0 Or cvh = 21 Or cvh = 59 Or cvh = 60 Then
            age_combo.BackColor = fb
            age_combo.ForeColor = ft
            If cvh >= 0 Then Return age_combo.Focused
        End If
        If cvh < 0 Or cvh = 42 Or cvh = 40 Or cvh = 44 Or cvh = 45 Or cvh = 46 Or cvh = 47 Or cvh = 48 Or cvh = 49 Or cvh = 147 Then
            sdia_combo.BackColor = fb
            sdia_combo.ForeColor = ft
            If cvh >= 0 Then Return sdia_combo.Focused
        End If
        If cvh < 0 Or cvh = 24 Or cvh = 61 Or cvh = 62 Or cvh = 63 Or cvh = 64 Or cvh = 65 Or cvh = 154 Or cvh = 153 Then
            uhgt_combo.BackColor = fb
            uhgt_combo.ForeColor = ft
            If cvh >= 0 Then Return uhgt_combo.Focused
        End If
        If cvh < 0 Or cvh = 157 Or cvh = 158 Or cvh = 159 Or cvh = 160 Then
            fsb_combo.BackColor = fb
            fsb_combo.ForeColor = ft
            If cvh >= 0 Then Return fsb_combo.Focused
        End If
        If cvh < 0 Or cvh = 14 Or cvh = 16 Or cvh = 57 Or cvh = 58 Or cvh = 152 Or cvh = 153 Then
            lhgt_combo.BackColor = fb
            lhgt_combo.ForeColor = ft
            If cvh >= 0 Then Return lhgt_combo.Focused
        End If
        If cvh < 0 Or cvh = 4 Or cvh = 36 Or cvh = 37 Or cvh = 38 Or cvh = 39 Or cvh = 41 Or cvh = 152 Or cvh = 154 Then
            hgt_combo.BackColor = fb
            hgt_combo.ForeColor = ft
            If cvh >= 0 Then Return hgt_combo.Focused
        End If
        If cvh < 0 Or cvh = 157 Or cvh = 10 Or cvh = 53 Or cvh = 54 Or cvh = 55 Or cvh = 56 Then
            cat_combo.BackColor = fb
            cat_combo.ForeColor = ft
            If cvh >= 0 Then Return cat_combo.Focused
        End If
        ' The position boxes take their membership test from skx and sky rather than from a
        ' literal list of codes.
        If skx(cvh) = True Then
            xp_tb.BackColor = fb
            xp_tb.ForeColor = ft
            If cvh >= 0 Then Return xp_tb.Focused
        End If
        If sky(cvh) = True Then
            yp_tb.BackColor = fb
            yp_tb.ForeColor = ft
            If cvh >= 0 Then Return yp_tb.Focused
        End If
        If cvh < 0 Or cvh = 137 Or cvh = 138 Or cvh = 139 Or cvh = 140 Or cvh = 141 Or cvh = 142 Or cvh = 143 Then
            rpr_def_tb.BackColor = fb
            rpr_def_tb.ForeColor = ft
            If cvh >= 0 Then Return rpr_def_tb.Focused
        End If
        If cvh < 0 Or cvh = 5 Or cvh = 66 Or cvh = 67 Or cvh = 68 Or cvh = 69 Or cvh = 70 Then
            csn_co.BackColor = fb
            csn_co.ForeColor = ft
            If cvh >= 0 Then Return csn_co.Focused
        End If
        If cvh < 0 Or cvh = 6 Or cvh = 71 Or cvh = 72 Or cvh = 73 Or cvh = 74 Or cvh = 75 Then
            css_co.BackColor = fb
            css_co.ForeColor = ft
            If cvh >= 0 Then Return css_co.Focused
        End If
        If cvh < 0 Or cvh = 7 Or cvh = 76 Or cvh = 77 Or cvh = 78 Or cvh = 79 Or cvh = 80 Then
            cse_co.BackColor = fb
            cse_co.ForeColor = ft
            If cvh >= 0 Then Return cse_co.Focused
        End If
        If cvh < 0 Or cvh = 8 Or cvh = 81 Or cvh = 82 Or cvh = 83 Or cvh = 84 Or cvh = 85 Then
            csw_co.BackColor = fb
            csw_co.ForeColor = ft
            If cvh >= 0 Then Return csw_co.Focused
        End If
        If cvh < 0 Or cvh = 2 Or cvh = 86 Or cvh = 87 Or cvh = 88 Then
            csne_co.BackColor = fb
            csne_co.ForeColor = ft
            If cvh >= 0 Then Return csne_co.Focused
        End If
        If cvh < 0 Or cvh = 9 Or cvh = 89 Or cvh = 90 Or cvh = 91 Then
            csnw_co.BackColor = fb
            csnw_co.ForeColor = ft
            If cvh >= 0 Then Return csnw_co.Focused
        End If
        If cvh < 0 Or cvh = 12 Or cvh = 92 Or cvh = 93 Or cvh = 94 Then
            csse_co.BackColor = fb
            csse_co.ForeColor = ft
            If cvh >= 0 Then Return csse_co.Focused
        End If
        If cvh < 0 Or cvh = 13 Or cvh = 95 Or cvh = 96 Or cvh = 97 Then
            cssw_co.BackColor = fb
            cssw_co.ForeColor = ft
            If cvh >= 0 Then Return cssw_co.Focused
        End If
        If cvh < 0 Or cvh = 25 Or cvh = 102 Or cvh = 103 Or cvh = 104 Then
            un_co.BackColor = fb
            un_co.ForeColor = ft
            If cvh >= 0 Then Return un_co.Focused
        End If
        If cvh < 0 Or cvh = 26 Or cvh = 105 Or cvh = 106 Or cvh = 107 Then
            us_co.BackColor = fb
            us_co.ForeColor = ft
            If cvh >= 0 Then Return us_co.Focused
        End If
        If cvh < 0 Or cvh = 27 Or cvh = 108 Or cvh = 109 Or cvh = 110 Then
            ue_co.BackColor = fb
            ue_co.ForeColor = ft
            If cvh >= 0 Then Return ue_co.Focused
        End If
        If cvh < 0 Or cvh = 28 Or cvh = 111 Or cvh = 112 Or cvh = 113 Then
            uw_co.BackColor = fb
            uw_co.ForeColor = ft
            If cvh >= 0 Then Return uw_co.Focused
        End If
        If cvh < 0 Or cvh = 29 Or cvh = 114 Or cvh = 115 Or cvh = 116 Then
            une_co.BackColor = fb
            une_co.ForeColor = ft
            If cvh >= 0 Then Return une_co.Focused
        End If
        If cvh < 0 Or cvh = 30 Or cvh = 117 Or cvh = 118 Or cvh = 119 Then
            unw_co.BackColor = fb
            unw_co.ForeColor = ft
            If cvh >= 0 Then Return unw_co.Focused
        End If
        If cvh < 0 Or cvh = 31 Or cvh = 120 Or cvh = 121 Or cvh = 122 Then
            use_co.BackColor = fb
            use_co.ForeColor = ft
            If cvh >= 0 Then Return use_co.Focused
        End If
        If cvh < 0 Or cvh = 32 Or cvh = 123 Or cvh = 124 Or cvh = 125 Then
            usw_co.BackColor = fb
            usw_co.ForeColor = ft
            If cvh >= 0 Then Return usw_co.Focused
        End If

        If cvh < 0 Or cvh = 148 Or cvh = 149 Then
            ucd_co.BackColor = fb
            ucd_co.ForeColor = ft
            If cvh >= 0 Then Return ucd_co.Focused
        End If
        If cvh < 0 Or cvh = 150 Or cvh = 151 Then
            uhd_co.BackColor = fb
            uhd_co.ForeColor = ft
            If cvh >= 0 Then Return uhd_co.Focused
        End If

        ' These controls have no error codes in this function, so only a reset ever touches them.
        If cvh < 0 Then
            typ_combo.BackColor = fb
            typ_combo.ForeColor = ft
            tpo_tb.BackColor = fb
            tpo_tb.ForeColor = ft
            zpos_tb.BackColor = fb
            zpos_tb.ForeColor = ft
            recc_tb.BackColor = fb
            recc_tb.ForeColor = ft
            comm_tb.BackColor = fb
            comm_tb.ForeColor = ft
            tpo_tb.BackColor = fb
            tpo_tb.ForeColor = ft
            le_combo.BackColor = fb
            le_combo.ForeColor = ft
            pc_combo.BackColor = fb
            pc_combo.ForeColor = ft
        End If
        ' Reached on a reset, or when cvh matches no control; in both cases no focused control was
        ' coloured.
        Return False
    End Function

    ''' <summary>
    ''' Detail Canopy Project
    ''' </summary>
    ''' <param name="sender">Sender</param>
    ''' <param name="e">Event Handler</param>
    Private Sub cat_tb_TextChanged(ByVal sender As Object, ByVal e As System.EventArgs)
        Call chk_edit_err()
    End Sub
    ''' <summary>
    ''' Detail Percentage Live Crown
    ''' </summary>
    ''' <param name="sender">Sender</param>
    ''' <param name="e">Event Handler</param>
    Private Sub pc_tb_TextChanged(ByVal sender As Object, ByVal e As System.EventArgs) Handles pc_combo.TextChanged
        Call chk_edit_err()
    End Sub
    ''' <summary>
    ''' Detail Live CAnopy Height
    ''' </summary>
    ''' <param name="sender">Sender</param>
    ''' <param name="e">Event Handler</param>
    Private Sub le_tb_TextChanged(ByVal sender As Object, ByVal e As System.EventArgs) Handles le_combo.TextChanged
        Call chk_edit_err()
    End Sub
    ''' <summary>
    ''' detail 
    ''' </summary>
    ''' <param name="sender">Sender</param>
    ''' <param name="e">Event Handler</param>
    Private Sub tpo_tb_TextChanged(ByVal sender As System.Object, ByVal e As System.EventArgs) Handles tpo_tb.TextChanged
        Call chk_edit_err()
    End Sub
    ''' <summary>
    ''' Detail Botanical Name
    ''' </summary>
    ''' <param name="sender">Sender</param>
    ''' <param name="e">Event Handler</param>
    Private Sub bname_tb_TextChanged(ByVal sender As Object, ByVal e As System.EventArgs)
        Call chk_edit_err()
    End Sub
    ''' <summary>
    ''' Detail Comments
    ''' </summary>
    ''' <param name="sender">Sender</param>
    ''' <param name="e">Event Handler</param>
    Private Sub comm_tb_TextChanged(ByVal sender As System.Object, ByVal e As System.EventArgs) Handles comm_tb.TextChanged
        Call chk_edit_err()
    End Sub

    ''' <summary>
    ''' Detail Recomendations
    ''' </summary>
    ''' <param name="sender">Sender</param>
    ''' <param name="e">Event Handler</param>
    Private Sub recc_tb_TextChanged(ByVal sender As System.Object, ByVal e As System.EventArgs) Handles recc_tb.TextChanged
        Call chk_edit_err()
    End Sub
    ''' <summary>
    ''' detail
    ''' </summary>
    ''' <param name="sender">Sender</param>
    ''' <param name="e">Event Handler</param>
    Private Sub yp_tb_TextChanged(ByVal sender As System.Object, ByVal e As System.EventArgs) Handles yp_tb.TextChanged
        Call chk_edit_err()
    End Sub


    ''' <summary>
    ''' zcord
    ''' </summary>
    ''' <param name="sender">Sender</param>
    ''' <param name="e">Event Handler</param>
    Private Sub zp_tb_TextChanged(ByVal sender As System.Object, ByVal e As System.EventArgs) Handles zpos_tb.TextChanged
        Call chk_edit_err()
    End Sub
    'detail
    Private Sub rpr_cb_CheckedChanged(ByVal sender As System.Object, ByVal e As System.EventArgs) Handles rpr_cb.CheckedChanged
        ' The error check runs before update_rpa refreshes the dependent values.
        Call chk_edit_err()
        Call update_rpa()
    End Sub

    Private Sub pd1_tb_TextChanged(ByVal sender As System.Object, ByVal e As System.EventArgs)
        Call chk_edit_err()
    End Sub

    Private Sub rpr_def_tb_GotFocus(ByVal sender As System.Object, ByVal e As System.EventArgs) Handles rpr_def_tb.GotFocus
        Call chk_edit_err()
    End Sub

    Private Sub rpr_def_tb_TextChanged(ByVal sender As System.Object, ByVal e As System.EventArgs) Handles rpr_def_tb.TextChanged
        Call chk_edit_err()
    End Sub
    Private Sub flag_box_SelectedIndexChanged(ByVal sender As System.Object, ByVal e As System.EventArgs)
        Call chk_edit_err()
    End Sub


    Private Sub user_box_SelectedIndexChanged(ByVal sender As System.Object, ByVal e As System.EventArgs)
        Call chk_edit_err()
    End Sub


    Private Sub plot_scc_SelectedIndexChanged(ByVal sender As System.Object, ByVal e As System.EventArgs)
        Call chk_edit_err()
    End Sub

    Private Sub pmxy_b_CheckedChanged(ByVal sender As System.Object, ByVal e As System.EventArgs) Handles pmxy_b.CheckedChanged
        Call chk_edit_err()
    End Sub
End Class
