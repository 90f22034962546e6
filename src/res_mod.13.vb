' Keeps five levels of string lists in two parallel sets, live arrays (pref_ddm_…) and backup
' arrays (hpref_ddm_…), each with its own count, and copies, merges, compares and de-duplicates
' them. Level code 0 to 4 picks one of the five list/count pairs. preset_ddm loads one level of
' both sets into the scratch arrays xhpref_ddm and xpref_ddm. merge_ddm and comp_ddm work on that
' scratch copy, and postset_ddm writes it back. The same module also builds command-script text,
' picks a contrasting fore colour, and finds the centre of a point set's bounding box.
Option Strict Off
Option Explicit On
Imports VB = Microsoft.VisualBasic

Partial Module res_mod

#Region "variables and arrays"

#Region "counters"
#End Region

#Region "doubles"
#End Region

#Region "integers"
#End Region

#Region "strings"
#End Region

#Region "byte arrays"
#End Region

#Region "string arrays"
#End Region

#Region "2d arrays"
#End Region

#End Region

#Region "routines"

    ''' <summary>
    ''' Copies backup lists into the live lists for one level (bv 0 to 4) or for all five (bv 99);
    ''' any other code changes nothing. ReDim to the count gives count+1 slots, so the live array
    ''' always has one slot past its last entry. With a zero count the array is reset to one empty
    ''' slot and nothing is copied.
    ''' </summary>
    Friend Sub write_bak_ddma(ByVal bv As Byte)
        Dim zv As Short
        'bv = code of data level to write
        If bv = 0 Or bv = 99 Then
            pref_ddm_tit(0) = hpref_ddm_tit(0)
            pref_ddm1_count = hpref_ddm1_count
            ReDim pref_ddm_1a(pref_ddm1_count)
            If pref_ddm1_count <> 0 Then
                For zv = 0 To pref_ddm1_count - 1
                    pref_ddm_1a(zv) = hpref_ddm_1(zv)
                Next
            End If
        End If
        If bv = 1 Or bv = 99 Then
            pref_ddm_tit(1) = hpref_ddm_tit(1)
            pref_ddm2_count = hpref_ddm2_count
            ReDim pref_ddm_2(pref_ddm2_count)
            If pref_ddm2_count <> 0 Then
                For zv = 0 To pref_ddm2_count - 1
                    pref_ddm_2(zv) = hpref_ddm_2(zv)
                Next
            End If
        End If
        If bv = 2 Or bv = 99 Then
            pref_ddm_tit(2) = hpref_ddm_tit(2)
            pref_ddm3_count = hpref_ddm3_count
            ReDim pref_ddm_3(pref_ddm3_count)
            If pref_ddm3_count <> 0 Then
                For zv = 0 To pref_ddm3_count - 1
                    pref_ddm_3(zv) = hpref_ddm_3(zv)
                Next
            End If
        End If
        If bv = 3 Or bv = 99 Then
            pref_ddm_tit(3) = hpref_ddm_tit(3)
            pref_ddm4_count = hpref_ddm4_count
            ReDim pref_ddm_4(pref_ddm4_count)
            If pref_ddm4_count <> 0 Then
                For zv = 0 To pref_ddm4_count - 1
                    pref_ddm_4(zv) = hpref_ddm_4(zv)
                Next
            End If
        End If
        If bv = 4 Or bv = 99 Then
            pref_ddm_tit(4) = hpref_ddm_tit(4)
            pref_ddm5_count = hpref_ddm5_count
            ReDim pref_ddm_5(pref_ddm5_count)
            If pref_ddm5_count <> 0 Then
                For zv = 0 To pref_ddm5_count - 1
                    pref_ddm_5(zv) = hpref_ddm_5(zv)
                Next
            End If
        End If
    End Sub

    ''' <summary>
    ''' Does the opposite of write_bak_ddma for all five levels at once, so the backup becomes an
    ''' exact snapshot of the live titles, counts and entries. Calling this and then
    ''' write_bak_ddma(99) leaves the live data unchanged.
    ''' </summary>
    Friend Sub copy_exist_ddm()
        'copy exist level to backup ddm
        Dim zv As Short
        hpref_ddm_tit(0) = pref_ddm_tit(0)
        hpref_ddm_tit(1) = pref_ddm_tit(1)
        hpref_ddm_tit(2) = pref_ddm_tit(2)
        hpref_ddm_tit(3) = pref_ddm_tit(3)
        hpref_ddm_tit(4) = pref_ddm_tit(4)
        hpref_ddm1_count = pref_ddm1_count
        hpref_ddm2_count = pref_ddm2_count
        hpref_ddm3_count = pref_ddm3_count
        hpref_ddm4_count = pref_ddm4_count
        hpref_ddm5_count = pref_ddm5_count
        ' Each backup array is rebuilt before its count is tested, so a level with zero entries
        ' still ends with a fresh one-slot array and none of its old backup entries.
        ReDim hpref_ddm_1(pref_ddm1_count)
        ReDim hpref_ddm_2(pref_ddm2_count)
        ReDim hpref_ddm_3(pref_ddm3_count)
        ReDim hpref_ddm_4(pref_ddm4_count)
        ReDim hpref_ddm_5(pref_ddm5_count)
        If hpref_ddm1_count <> 0 Then
            For zv = 0 To hpref_ddm1_count - 1
                hpref_ddm_1(zv) = pref_ddm_1a(zv)
            Next
        End If
        If hpref_ddm2_count <> 0 Then
            For zv = 0 To hpref_ddm2_count - 1
                hpref_ddm_2(zv) = pref_ddm_2(zv)
            Next
        End If
        If hpref_ddm3_count <> 0 Then
            For zv = 0 To hpref_ddm3_count - 1
                hpref_ddm_3(zv) = pref_ddm_3(zv)
            Next
        End If
        If hpref_ddm4_count <> 0 Then
            For zv = 0 To hpref_ddm4_count - 1
                hpref_ddm_4(zv) = pref_ddm_4(zv)
            Next
        End If
        If hpref_ddm5_count <> 0 Then
            For zv = 0 To hpref_ddm5_count - 1
                hpref_ddm_5(zv) = pref_ddm_5(zv)
            Next
        End If
    End Sub

    ''' <summary>
    ''' Adds to the live list of level slug every backup entry not already in it, comparing without
    ''' regard to case. It needs preset_ddm to fill the scratch arrays first and postset_ddm to
    ''' store them after, and it calls both itself.
    ''' </summary>
    Friend Sub merge_ddm(ByVal slug As Byte)

        Dim pz As Short
        Dim sz As Short
        preset_ddm(slug)
        For pz = 0 To xhpref_ddm_count - 1
            For sz = 0 To xpref_ddm_count - 1
                ' A backup entry that matches any live entry is blanked in the scratch copy, and
                ' postset_ddm writes that scratch copy back into the backup. After a merge, the
                ' backup list for this level therefore holds "" wherever a match was found.
                If xhpref_ddm(pz).ToUpper = xpref_ddm(sz).ToUpper Then xhpref_ddm(pz) = ""
            Next
        Next
        For pz = 0 To xhpref_ddm_count - 1
            If xhpref_ddm(pz) <> "" Then
                ' Keeps a spare slot before each append. For example, with count 3 and upper bound
                ' 3, the test 3 <= 3 grows the array to upper bound 8 before index 3 is written,
                ' so later appends need no resize until the count reaches 8.
                If xpref_ddm.GetUpperBound(0) <= xpref_ddm_count Then ReDim Preserve xpref_ddm(xpref_ddm_count + 5)
                xpref_ddm(xpref_ddm_count) = xhpref_ddm(pz)
                xpref_ddm_count = xpref_ddm_count + 1
            End If
        Next
        postset_ddm(slug)
    End Sub

    ''' <summary>
    ''' Loads level sug's backup entries into xhpref_ddm and its live entries into xpref_ddm, with
    ''' their counts. When a count is zero that scratch array is not redimensioned and keeps
    ''' whatever an earlier call left in it. The zero count stops any loop from reading those stale
    ''' entries, but merge_ddm still reads the array's upper bound. A level code outside 0 to 4
    ''' leaves all scratch values as they were.
    ''' </summary>
    Friend Sub preset_ddm(ByVal sug As Byte)
        'reset ddm presets
        Dim zv As Short
        If sug = 0 Then
            xhpref_ddm_count = hpref_ddm1_count
            xpref_ddm_count = pref_ddm1_count
            If xhpref_ddm_count <> 0 Then
                ReDim xhpref_ddm(xhpref_ddm_count)
                For zv = 0 To xhpref_ddm_count - 1
                    xhpref_ddm(zv) = hpref_ddm_1(zv)
                Next
            End If
            If xpref_ddm_count <> 0 Then
                ReDim xpref_ddm(xpref_ddm_count)
                For zv = 0 To xpref_ddm_count - 1
                    xpref_ddm(zv) = pref_ddm_1a(zv)
                Next
            End If
        End If
        If sug = 1 Then
            xhpref_ddm_count = hpref_ddm2_count
            xpref_ddm_count = pref_ddm2_count
            If xhpref_ddm_count <> 0 Then
                ReDim xhpref_ddm(xhpref_ddm_count)
                For zv = 0 To xhpref_ddm_count - 1
                    xhpref_ddm(zv) = hpref_ddm_2(zv)
                Next
            End If
            If xpref_ddm_count <> 0 Then
                ReDim xpref_ddm(xpref_ddm_count)
                For zv = 0 To xpref_ddm_count - 1
                    xpref_ddm(zv) = pref_ddm_2(zv)
                Next
            End If
        End If
        If sug = 2 Then
            xhpref_ddm_count = hpref_ddm3_count
            xpref_ddm_count = pref_ddm3_count
            If xhpref_ddm_count <> 0 Then
                ReDim xhpref_ddm(xhpref_ddm_count)
                For zv = 0 To xhpref_ddm_count - 1
                    xhpref_ddm(zv) = hpref_ddm_3(zv)
                Next
            End If
            If xpref_ddm_count <> 0 Then
                ReDim xpref_ddm(xpref_ddm_count)
                For zv = 0 To xpref_ddm_count - 1
                    xpref_ddm(zv) = pref_ddm_3(zv)
                Next
            End If
        End If
        If sug = 3 Then
            xhpref_ddm_count = hpref_ddm4_count
            xpref_ddm_count = pref_ddm4_count
            If xhpref_ddm_count <> 0 Then
                ReDim xhpref_ddm(xhpref_ddm_count)
                For zv = 0 To xhpref_ddm_count - 1
                    xhpref_ddm(zv) = hpref_ddm_4(zv)
                Next
            End If
            If xpref_ddm_count <> 0 Then
                ReDim xpref_ddm(xpref_ddm_count)
                For zv = 0 To xpref_ddm_count - 1
                    xpref_ddm(zv) = pref_ddm_4(zv)
                Next
            End If
        End If
        If sug = 4 Then
            xhpref_ddm_count = hpref_ddm5_count
            xpref_ddm_count = pref_ddm5_count
            If xhpref_ddm_count <> 0 Then
                ReDim xhpref_ddm(xhpref_ddm_count)
                For zv = 0 To xhpref_ddm_count - 1
                    xhpref_ddm(zv) = hpref_ddm_5(zv)
                Next
            End If
            If xpref_ddm_count <> 0 Then
                ReDim xpref_ddm(xpref_ddm_count)
                For zv = 0 To xpref_ddm_count - 1
                    xpref_ddm(zv) = pref_ddm_5(zv)
                Next
            End If
        End If
    End Sub

    ''' <summary>
    ''' Writes the scratch arrays and counts back into level sug's backup and live storage, so it
    ''' must follow a preset_ddm for the same level. When a scratch count is zero, only the count is
    ''' stored and the stored array keeps its old contents beyond that count.
    ''' </summary>
    Friend Sub postset_ddm(ByVal sug As Byte)
        'reset back to defaults
        Dim zv As Short
        If sug = 0 Then
            hpref_ddm1_count = xhpref_ddm_count
            pref_ddm1_count = xpref_ddm_count
            If xhpref_ddm_count <> 0 Then
                ReDim hpref_ddm_1(xhpref_ddm_count)
                For zv = 0 To xhpref_ddm_count - 1
                    hpref_ddm_1(zv) = xhpref_ddm(zv)
                Next
            End If
            If xpref_ddm_count <> 0 Then
                ReDim pref_ddm_1a(xpref_ddm_count)
                For zv = 0 To xpref_ddm_count - 1
                    pref_ddm_1a(zv) = xpref_ddm(zv)
                Next
            End If
        End If
        If sug = 1 Then
            hpref_ddm2_count = xhpref_ddm_count
            pref_ddm2_count = xpref_ddm_count
            If xhpref_ddm_count <> 0 Then
                ReDim hpref_ddm_2(xhpref_ddm_count)
                For zv = 0 To xhpref_ddm_count - 1
                    hpref_ddm_2(zv) = xhpref_ddm(zv)
                Next
            End If
            If xpref_ddm_count <> 0 Then
                ReDim pref_ddm_2(xpref_ddm_count)
                For zv = 0 To xpref_ddm_count - 1
                    pref_ddm_2(zv) = xpref_ddm(zv)
                Next
            End If
        End If
        If sug = 2 Then
            hpref_ddm3_count = xhpref_ddm_count
            pref_ddm3_count = xpref_ddm_count
            If xhpref_ddm_count <> 0 Then
                ReDim hpref_ddm_3(xhpref_ddm_count)
                For zv = 0 To xhpref_ddm_count - 1
                    hpref_ddm_3(zv) = xhpref_ddm(zv)
                Next
            End If
            If xpref_ddm_count <> 0 Then
                ReDim pref_ddm_3(xpref_ddm_count)
                For zv = 0 To xpref_ddm_count - 1
                    pref_ddm_3(zv) = xpref_ddm(zv)
                Next
            End If
        End If
        If sug = 3 Then
            hpref_ddm4_count = xhpref_ddm_count
            pref_ddm4_count = xpref_ddm_count
            If xhpref_ddm_count <> 0 Then
                ReDim hpref_ddm_4(xhpref_ddm_count)
                For zv = 0 To xhpref_ddm_count - 1
                    hpref_ddm_4(zv) = xhpref_ddm(zv)
                Next
            End If
            If xpref_ddm_count <> 0 Then
                ReDim pref_ddm_4(xpref_ddm_count)
                For zv = 0 To xpref_ddm_count - 1
                    pref_ddm_4(zv) = xpref_ddm(zv)
                Next
            End If
        End If
        If sug = 4 Then
            hpref_ddm5_count = xhpref_ddm_count
            pref_ddm5_count = xpref_ddm_count
            If xhpref_ddm_count <> 0 Then
                ReDim hpref_ddm_5(xhpref_ddm_count)
                For zv = 0 To xhpref_ddm_count - 1
                    hpref_ddm_5(zv) = xhpref_ddm(zv)
                Next
            End If
            If xpref_ddm_count <> 0 Then
                ReDim pref_ddm_5(xpref_ddm_count)
                For zv = 0 To xpref_ddm_count - 1
                    pref_ddm_5(zv) = xpref_ddm(zv)
                Next
            End If
        End If
    End Sub

    ''' <summary>
    ''' Sets ddm_stata(hug) to 0, 1, 2 or 3. 0 means no difference: the backup is empty, or the
    ''' counts are equal and every entry matched. 3 means the backup has entries but the live list
    ''' is empty. 2 means one list contains all of the other and only adds entries. 1 means at least
    ''' one entry differs. All comparisons ignore case.
    ''' </summary>
    Friend Sub comp_ddm(ByVal hug As Byte)
        'hug = level of ddm
        'ddm_stata() = array of results
        'compare backup to table
        preset_ddm(hug)
        ' 99 is a placeholder status. One of the three count comparisons below always applies, so
        ' it is always replaced before the final check.
        ddm_stata(hug) = 99
        If xhpref_ddm_count = 0 Then ddm_stata(hug) = 0 : Exit Sub
        If xpref_ddm_count = 0 Then ddm_stata(hug) = 3 : Exit Sub
        Dim d1 As Short
        Dim d2 As Short
        Dim zold As Short
        If xhpref_ddm_count = xpref_ddm_count Then
            zold = 0
            For d1 = 0 To xhpref_ddm_count - 1
                For d2 = 0 To xpref_ddm_count - 1
                    ' Every matching pair adds one to zold, so a repeated entry can match more
                    ' than once. For example, backup [A,B] against live [b,a] gives zold 2, equal
                    ' to the count, so the status is 0.
                    If xhpref_ddm(d1).ToUpper = xpref_ddm(d2).ToUpper Then zold = zold + 1
                Next
            Next
            If zold = xpref_ddm_count Then
                ddm_stata(hug) = 0
            Else
                ddm_stata(hug) = 1
            End If
        End If
        'check for some changes - backup has levels removed
        If xhpref_ddm_count < xpref_ddm_count Then
            zold = 0
            For d1 = 0 To xhpref_ddm_count - 1
                For d2 = 0 To xpref_ddm_count - 1
                    If xhpref_ddm(d1).ToUpper = xpref_ddm(d2).ToUpper Then zold = zold + 1
                Next
            Next
            ' Example: backup [A,B] against live [a,b,c] finds 2 matches, equal to the backup
            ' count, so the status is 2. Backup [A,D] against the same live list finds 1 match, so
            ' the status is 1.
            If zold = xhpref_ddm_count Then
                ddm_stata(hug) = 2
            Else
                ddm_stata(hug) = 1
            End If
        End If
        'check for some changes - backup has levels added
        If xhpref_ddm_count > xpref_ddm_count Then
            zold = 0
            For d1 = 0 To xpref_ddm_count - 1
                For d2 = 0 To xhpref_ddm_count - 1
                    If xhpref_ddm(d2).ToUpper = xpref_ddm(d1).ToUpper Then zold = zold + 1
                Next
            Next
            If zold = xpref_ddm_count Then
                ddm_stata(hug) = 2
            Else
                ddm_stata(hug) = 1
            End If
        End If
        If ddm_stata(hug) = 99 Then MsgBox("err 99")
    End Sub

    ''' <summary>
    ''' Removes case-insensitive duplicates and empty entries from level hug's live list, packs the
    ''' survivors to the front and updates the count. It returns the number of blanking hits. Lists
    ''' with fewer than two entries, or a level code outside 0 to 4, are left alone and the function
    ''' returns 0. Every entry within the count must be a string, because ToUpper is called on each
    ''' one.
    ''' </summary>
    Friend Function ddm_cleana(ByVal hug As Byte) As Short
        'removes any double/null levels
        ddm_cleana = 0
        Dim zv As Short
        Dim zz As Short
        Dim d1 As Short
        Dim ta1() As String
        Dim crap_count As Short
        Dim clean_count As Short
        crap_count = 0
        ReDim ta1(0)
        ' Array assignment copies the reference, not the elements, so ta1 edits the live array in
        ' place. Writing it back later only matters for the count and for levels whose array
        ' variable is reassigned.
        If hug = 0 Then ta1 = pref_ddm_1a : crap_count = pref_ddm1_count
        If hug = 1 Then ta1 = pref_ddm_2 : crap_count = pref_ddm2_count
        If hug = 2 Then ta1 = pref_ddm_3 : crap_count = pref_ddm3_count
        If hug = 3 Then ta1 = pref_ddm_4 : crap_count = pref_ddm4_count
        If hug = 4 Then ta1 = pref_ddm_5 : crap_count = pref_ddm5_count
        Dim temp_ta() As String
        If crap_count > 1 Then
            d1 = 0
            For zv = 0 To crap_count - 1
                For zz = 0 To crap_count - 1
                    If zv <> zz Then
                        ' Each entry blanks every other entry equal to it, including earlier ones.
                        ' For example, [A,a,B] blanks index 1 when zv is 0. When zv is 1, its ""
                        ' then matches no other entry, so the function returns 1 and leaves [A,B]
                        ' with count 2. Pre-existing empty entries also match each other, and
                        ' those matches add to the returned number.
                        If ta1(zv).ToUpper = ta1(zz).ToUpper Then
                            ta1(zz) = ""
                            d1 = d1 + 1
                        End If
                    End If
                Next
            Next
            ReDim temp_ta(crap_count)
            clean_count = 0
            For zv = 0 To crap_count - 1
                If ta1(zv) <> "" Then
                    temp_ta(clean_count) = ta1(zv)
                    clean_count = clean_count + 1
                End If
            Next
            ' Only the first clean_count slots are overwritten. Slots past the new count keep
            ' their old values, so readers must go by the count, not the array length.
            crap_count = 0
            If clean_count <> 0 Then
                For zv = 0 To clean_count - 1
                    ta1(zv) = temp_ta(zv)
                Next
                crap_count = clean_count
            End If
            If hug = 0 Then
                pref_ddm_1a = ta1
                pref_ddm1_count = crap_count
            End If
            If hug = 1 Then
                pref_ddm_2 = ta1
                pref_ddm2_count = crap_count
            End If
            If hug = 2 Then
                pref_ddm_3 = ta1
                pref_ddm3_count = crap_count
            End If
            If hug = 3 Then
                pref_ddm_4 = ta1
                pref_ddm4_count = crap_count
            End If
            If hug = 4 Then
                pref_ddm_5 = ta1
                pref_ddm5_count = crap_count
            End If
        End If
        ddm_cleana = d1
    End Function

    ''' <summary>
    ''' Builds one command-script string, one input per line. The script defines five attribute
    ''' definitions named Tag, name, dia, hgt and cat, gathers them into a group, makes a block from
    ''' the group at 0,0, and then ungroups it. Each call uses a new group and block name taken from
    ''' the running counter.
    ''' </summary>
    Private Function do_att_bitsaa(ByVal tsi As String) As String
        ' The counter is read and then advanced, so successive calls produce different group and
        ' block names. Changing the counter elsewhere can reuse a name that already exists.
        random_counter_attst = "Tsurvey_Attribute_" & random_counter_att.ToString
        random_counter_att = random_counter_att + 1
        do_att_bitsaa = ""
        do_att_bitsaa = do_att_bitsaa & "-attdef" & nl
        do_att_bitsaa = do_att_bitsaa & nl
        do_att_bitsaa = do_att_bitsaa & "Tag" & nl
        do_att_bitsaa = do_att_bitsaa & "Tag" & nl
        do_att_bitsaa = do_att_bitsaa & "Tag" & nl
        do_att_bitsaa = do_att_bitsaa & "0,0" & nl
        ' tsi is written only into the first definition's inputs, right after its 0,0 point. The
        ' four later definitions give an empty line in that part of their sequence instead.
        do_att_bitsaa = do_att_bitsaa & tsi & nl
        do_att_bitsaa = do_att_bitsaa & "0" & nl
        do_att_bitsaa = do_att_bitsaa & "-PKFSTGROUP" & nl
        ' The first definition creates the group and each later one is added to it by picking
        ' last. Each add must therefore come straight after its own definition, before any other
        ' object is made.
        do_att_bitsaa = do_att_bitsaa & "create" & nl
        do_att_bitsaa = do_att_bitsaa & random_counter_attst & nl
        do_att_bitsaa = do_att_bitsaa & "attgrp" & nl
        do_att_bitsaa = do_att_bitsaa & "last" & nl
        do_att_bitsaa = do_att_bitsaa & nl
        do_att_bitsaa = do_att_bitsaa & "-attdef" & nl
        do_att_bitsaa = do_att_bitsaa & nl
        do_att_bitsaa = do_att_bitsaa & "name" & nl
        do_att_bitsaa = do_att_bitsaa & "name" & nl
        do_att_bitsaa = do_att_bitsaa & "name" & nl
        do_att_bitsaa = do_att_bitsaa & nl
        do_att_bitsaa = do_att_bitsaa & "-PKFSTGROUP" & nl
        do_att_bitsaa = do_att_bitsaa & "add" & nl
        do_att_bitsaa = do_att_bitsaa & random_counter_attst & nl
        do_att_bitsaa = do_att_bitsaa & "last" & nl
        do_att_bitsaa = do_att_bitsaa & nl
        do_att_bitsaa = do_att_bitsaa & "-attdef" & nl
        do_att_bitsaa = do_att_bitsaa & nl
        do_att_bitsaa = do_att_bitsaa & "dia" & nl
        do_att_bitsaa = do_att_bitsaa & "dia" & nl
        do_att_bitsaa = do_att_bitsaa & "dia" & nl
        do_att_bitsaa = do_att_bitsaa & nl
        do_att_bitsaa = do_att_bitsaa & "-PKFSTGROUP" & nl
        do_att_bitsaa = do_att_bitsaa & "add" & nl
        do_att_bitsaa = do_att_bitsaa & random_counter_attst & nl
        do_att_bitsaa = do_att_bitsaa & "last" & nl
        do_att_bitsaa = do_att_bitsaa & nl
        do_att_bitsaa = do_att_bitsaa & "-attdef" & nl
        do_att_bitsaa = do_att_bitsaa & nl
        do_att_bitsaa = do_att_bitsaa & "hgt" & nl
        do_att_bitsaa = do_att_bitsaa & "hgt" & nl
        do_att_bitsaa = do_att_bitsaa & "hgt" & nl
        do_att_bitsaa = do_att_bitsaa & nl
        do_att_bitsaa = do_att_bitsaa & "-PKFSTGROUP" & nl
        do_att_bitsaa = do_att_bitsaa & "add" & nl
        do_att_bitsaa = do_att_bitsaa & random_counter_attst & nl
        do_att_bitsaa = do_att_bitsaa & "last" & nl
        do_att_bitsaa = do_att_bitsaa & nl
        do_att_bitsaa = do_att_bitsaa & "-attdef" & nl
        do_att_bitsaa = do_att_bitsaa & nl
        do_att_bitsaa = do_att_bitsaa & "cat" & nl
        do_att_bitsaa = do_att_bitsaa & "cat" & nl
        do_att_bitsaa = do_att_bitsaa & "cat" & nl
        do_att_bitsaa = do_att_bitsaa & nl
        do_att_bitsaa = do_att_bitsaa & "-PKFSTGROUP" & nl
        do_att_bitsaa = do_att_bitsaa & "add" & nl
        do_att_bitsaa = do_att_bitsaa & random_counter_attst & nl
        do_att_bitsaa = do_att_bitsaa & "last" & nl
        do_att_bitsaa = do_att_bitsaa & nl
        ' The block and the group share the name in random_counter_attst, so the block is built
        ' from exactly the definitions collected above.
        do_att_bitsaa = do_att_bitsaa & "-block" & nl
        do_att_bitsaa = do_att_bitsaa & random_counter_attst & nl
        do_att_bitsaa = do_att_bitsaa & "0,0" & nl
        do_att_bitsaa = do_att_bitsaa & "group" & nl
        do_att_bitsaa = do_att_bitsaa & random_counter_attst & nl
        do_att_bitsaa = do_att_bitsaa & nl
        do_att_bitsaa = do_att_bitsaa & "-PKFSTGROUP" & nl
        do_att_bitsaa = do_att_bitsaa & "ungroup" & nl
        do_att_bitsaa = do_att_bitsaa & random_counter_attst & nl
    End Function

    ''' <summary>
    ''' Returns a fixed script prefix that leaves file dialogs on, sets colour, lineweight and
    ''' linetype to bylayer, and turns object snap, ortho and snap off. Each value sits on its own
    ''' line after its command, and the bare nl ends the linetype command.
    ''' </summary>
    Private Function do_bitsa() As String
        do_bitsa = ""
        do_bitsa = do_bitsa & "filedia" & nl
        do_bitsa = do_bitsa & "1" & nl
        do_bitsa = do_bitsa & "-color" & nl
        do_bitsa = do_bitsa & "bylayer" & nl
        do_bitsa = do_bitsa & "-lweight" & nl
        do_bitsa = do_bitsa & "bylayer" & nl
        do_bitsa = do_bitsa & "-linetype" & nl
        do_bitsa = do_bitsa & "s" & nl
        do_bitsa = do_bitsa & "bylayer" & nl
        do_bitsa = do_bitsa & nl
        do_bitsa = do_bitsa & "-osnap" & nl
        do_bitsa = do_bitsa & "off" & nl
        do_bitsa = do_bitsa & "ortho" & nl
        do_bitsa = do_bitsa & "off" & nl
        do_bitsa = do_bitsa & "snap" & nl
        do_bitsa = do_bitsa & "off" & nl
    End Function

    ''' <summary>
    ''' Returns Black when the red or green channel is above 169, and LightGray otherwise. The blue
    ''' test sends both branches to Black, so blue alone never decides the result. For example,
    ''' (200,40,40) gives Black, while (100,100,255) gives LightGray.
    ''' </summary>
    Friend Function match_forecolor(ByVal fd As System.Drawing.Color) As System.Drawing.Color
        If fd.R > 169 Or fd.G > 169 Then
            If fd.B > 169 Then
                match_forecolor = System.Drawing.Color.Black
            Else
                match_forecolor = System.Drawing.Color.Black
            End If
        Else
            match_forecolor = System.Drawing.Color.LightGray
        End If
    End Function

    ''' <summary>
    ''' Puts the centre of the bounding box of the first total_x points of xyz_array, where row 0
    ''' holds x and row 1 holds y, into x1_d and y1_d. A single point, or a total_x of 1 or less,
    ''' returns point 0 itself. Afterwards cold_x and cold_y hold the box width and height, not
    ''' maxima.
    ''' </summary>
    Private Sub calc_centa()
        ' Records which step is running in plot_error_item before any array access.
        plot_error_item = "Calc Cent"
        cnew_x = xyz_array(0, 0)
        cnew_y = xyz_array(1, 0)
        cold_x = xyz_array(0, 0)
        cold_y = xyz_array(1, 0)
        If total_x > 1 Then
            ' dec is not declared in this routine, so the loop uses and changes a variable shared
            ' with other code.
            For dec = 1 To total_x - 1
                If xyz_array(0, dec) < cnew_x Then cnew_x = xyz_array(0, dec)
                If xyz_array(1, dec) < cnew_y Then cnew_y = xyz_array(1, dec)
                If xyz_array(0, dec) > cold_x Then cold_x = xyz_array(0, dec)
                If xyz_array(1, dec) > cold_y Then cold_y = xyz_array(1, dec)
            Next
            ' Turns the max into a span and then adds half of it to the min. For example, x values
            ' 2, 10 and 6 give min 2 and max 10, so the span is 8 and the centre is 2+4=6.
            cold_x = cold_x - cnew_x
            cnew_x = cnew_x + (cold_x / 2)
            cold_y = cold_y - cnew_y
            cnew_y = cnew_y + (cold_y / 2)
        End If
        x1_d = cnew_x
        y1_d = cnew_y
    End Sub

    ''' <summary>
    ''' Same bounding-box centre as calc_centa, but it reads preview_plot_array, which is indexed by
    ''' point first and then by axis (0 for x, 1 for y). It still takes the point count from
    ''' total_x, so that value must match the number of points in this array.
    ''' </summary>
    Private Sub calc_centa22()
        plot_error_item = "Calc Cent 2"
        cnew_x = preview_plot_array(0, 0)
        cnew_y = preview_plot_array(0, 1)
        cold_x = preview_plot_array(0, 0)
        cold_y = preview_plot_array(0, 1)
        If total_x > 1 Then
            For dec = 1 To total_x - 1
                If preview_plot_array(dec, 0) < cnew_x Then cnew_x = preview_plot_array(dec, 0)
                If preview_plot_array(dec, 1) < cnew_y Then cnew_y = preview_plot_array(dec, 1)
                If preview_plot_array(dec, 0) > cold_x Then cold_x = preview_plot_array(dec, 0)
                If preview_plot_array(dec, 1) > cold_y Then cold_y = preview_plot_array(dec, 1)
            Next
            ' Example: y values 5, 1 and 3 give min 1 and max 5, so the span is 4 and the centre
            ' is 1+2=3, which is stored in y1_d.
            cold_x = cold_x - cnew_x
            cnew_x = cnew_x + (cold_x / 2)
            cold_y = cold_y - cnew_y
            cnew_y = cnew_y + (cold_y / 2)
        End If
        x1_d = cnew_x
        y1_d = cnew_y
    End Sub

#End Region

End Module
