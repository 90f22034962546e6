' Parses filter strings made of bracketed header fields ([..]) followed, after the 21st ']', by an
' underscore-separated list; get_filly_text reads the nth field and the get_ wrappers turn fixed
' field positions into flags, separators and caret-escaped marker text. stripper uses those fields
' to copy a source file into two temp files under routines.napp_path, cut the bytes between start
' and end markers, then remove each '|'-separated token, leaving the result in both temp files.
' Other members clear and parse a log folder for picked X/Y points, validate input with message
' boxes, clamp values and write the five user drop-down lists to a text file. Several members use
' routines.tp as scratch text, so calling one can overwrite what another left there.
Partial Module res_mod

    ''' <summary>
    ''' Number of entries in each hpref_ddm_N list; export_ddma writes entries 0 to count-1, and a
    ''' count of zero or less writes none.
    ''' </summary>
    Friend hpref_ddm1_count As Short
    Friend hpref_ddm2_count As Short
    Friend hpref_ddm3_count As Short
    Friend hpref_ddm4_count As Short
    Friend hpref_ddm5_count As Short

    ''' <summary>
    ''' reset_plonk sets this to True and clears the three display preferences below it.
    ''' </summary>
    Friend pref_smd As Boolean

    Friend pref_scrn_font As Byte

    Friend show_uhcs_pref As Boolean
    Friend show_uhwh_pref As Boolean

    ''' <summary>
    ''' Values 0 and 1 fix the result of get_rr; any other value makes get_rr look up cat_rr_flag
    ''' per category.
    ''' </summary>
    Friend plot_rr_method As Byte

    ''' <summary>
    ''' Counts the underscore-separated parts after the bracketed header: the underscore count plus
    ''' one, so "a_b_c" gives 3, and an empty remainder still gives 1.
    ''' </summary>
    Friend Function cnt_fi(ByVal fg As String) As Short
        fg = get_true_filter(fg)
        Dim a As Short
        Dim b As Short = 1
        For a = 1 To Len(fg)
            If Mid(fg, a, 1) = "_" Then
                b += 1
            End If
        Next
        Return b
    End Function

    ''' <summary>
    ''' Pads a filter with "_ignore" parts until cnt_fi reaches goop; with 2 parts and goop 4 it
    ''' appends "_ignore_ignore". A filter that already has more parts than goop is returned
    ''' unchanged, because the loop runs zero times.
    ''' </summary>
    Friend Function adjust_fill(ByVal figg As String, ByVal goop As Short) As String
        Dim a As Short = cnt_fi(figg)
        If a = goop Then
            Return figg
        End If
        Dim b As Short
        For b = 0 To goop - a - 1
            figg &= "_ignore"
        Next
        Return figg
    End Function

    ''' <summary>
    ''' Returns the text after the 21st ']', i.e. the part that follows the bracketed header fields.
    ''' </summary>
    Friend Function get_true_filter(ByVal fg As String) As String
        Dim a As Short
        Dim b As Short = 0
        For a = 1 To Len(fg)
            If Mid(fg, a, 1) = "]" Then
                b += 1
                If b = 21 Then
                    Exit For
                End If
            End If
        Next
        ' With fewer than 21 ']' the loop ends at Len+1, so Mid starts past the end and returns
        ' "".
        Return Mid(fg, a + 1)
    End Function

    ''' <summary>
    ''' Checks that every '^' is followed by S, T, N or C, the escapes conv_iggy understands.
    ''' Lowercase letters are upper-cased in the returned copy. A trailing '^' or any other
    ''' following character gives "error in iggy".
    ''' </summary>
    Friend Function chk_iggy_legal(ByVal mext As String) As String
        Dim a As Short
        Dim b As String
        For a = 1 To Len(mext)
            If Mid(mext, a, 1) = "^" Then
                If a = Len(mext) Then
                    Return "error in iggy"
                End If
                b = Mid(mext, a + 1, 1)
                If b = "s" Then b = "S"
                If b = "t" Then b = "T"
                If b = "n" Then b = "N"
                If b = "c" Then b = "C"
                ' The Mid statement writes into the local copy, so the caller's string is not
                ' changed; the loop then reaches this upper-cased letter, which is not '^' and is
                ' passed over.
                Mid(mext, a + 1, 1) = b
                If Not (b = "S" Or b = "T" Or b = "N" Or b = "C") Then
                    Return "error in iggy"
                End If
            End If
        Next
        Return mext
    End Function

    ''' <summary>
    ''' Returns True when any character lies outside 0-9, A-Z, '_', '$' and '-'. Lowercase letters
    ''' therefore count as special, and an empty string returns False.
    ''' </summary>
    Friend Function chk_schar(ByVal boop As String) As Boolean
        Dim a, b As Short
        Dim c As Boolean
        For b = 1 To Len(boop)
            a = Asc(Mid(boop, b, 1))
            c = True
            If a > 47 And a < 58 Then c = False
            If a > 64 And a < 91 Then c = False
            If a = 95 Then c = False
            If a = 36 Then c = False
            If a = 45 Then c = False
            If c Then
                Return True
            End If
        Next
        Return False
    End Function

    ''' <summary>
    ''' Returns True for control characters, codes above 125 ('~' included), and '[' or ']', the
    ''' characters get_filly_text and get_true_filter treat as field delimiters.
    ''' </summary>
    Friend Function chk_ichar(ByVal boop As String) As Boolean
        Dim a As Short
        For a = 1 To Len(boop)
            If Asc(Mid(boop, a, 1)) < 32 Then Return True
            If Asc(Mid(boop, a, 1)) > 125 Then Return True
            If Asc(Mid(boop, a, 1)) = 91 Then Return True
            If Asc(Mid(boop, a, 1)) = 93 Then Return True
        Next
        Return False
    End Function

    ''' <summary>
    ''' Looks up help text by key and shows it, or shows an error box when the lookup returns "".
    ''' The text passes through routines.tp.
    ''' </summary>
    Friend Sub snippet(ByVal gor As String)
        routines.tp = res_text.get_snip(gor)
        If routines.tp = "" Then
            MsgBox("The requested Help topic was not found!", MsgBoxStyle.Critical, "Help Error")
        Else
            MsgBox(routines.tp, MsgBoxStyle.Information, "Arby's Handy Help!")
        End If
    End Sub

    ''' <summary>
    ''' Expands the caret escapes ^C, ^N, ^T and ^S into CR, LF, tab and space, so "A^SB" becomes "A
    ''' B". A '^' followed by any other character drops both characters, and a trailing '^' is
    ''' dropped.
    ''' </summary>
    Friend Function conv_iggy(ByVal fg3 As String) As String
        Dim a As Short
        Dim b As Boolean
        Dim c As String = ""
        b = False
        For a = 1 To Len(fg3)
            If b Then
                If Mid(fg3, a, 1) = "C" Then c &= vbCr
                If Mid(fg3, a, 1) = "N" Then c &= vbLf
                If Mid(fg3, a, 1) = "T" Then c &= vbTab
                If Mid(fg3, a, 1) = "S" Then c &= " "
                b = False
            ElseIf Mid(fg3, a, 1) = "^" Then
                b = True
            Else
                c &= Mid(fg3, a, 1)
            End If
        Next
        Return c
    End Function

    ''' <summary>
    ''' True only when field 2 starts with "Y"; a missing or empty field gives "" and so False. The
    ''' flag readers below follow the same rule with their own field numbers.
    ''' </summary>
    Friend Function get_uacsd(ByVal fg As String) As Boolean
        Dim a As String = get_filly_text(2, fg)
        If Mid(a, 1, 1) = "Y" Then
            Return True
        End If
        Return False
    End Function

    ''' <summary>
    ''' Field 21 is the last header field before the part get_true_filter returns.
    ''' </summary>
    Friend Function get_dtf(ByVal fg As String) As Boolean
        Dim a As String = get_filly_text(21, fg)
        If Mid(a, 1, 1) = "Y" Then
            Return True
        End If
        Return False
    End Function

    Friend Function get_dia_m(ByVal fg As String) As Boolean
        Dim a As String = get_filly_text(5, fg)
        If Mid(a, 1, 1) = "Y" Then
            Return True
        End If
        Return False
    End Function

    Friend Function get_hgt_m(ByVal fg As String) As Boolean
        Dim a As String = get_filly_text(6, fg)
        If Mid(a, 1, 1) = "Y" Then
            Return True
        End If
        Return False
    End Function

    Friend Function get_sprd_m(ByVal fg As String) As Boolean
        Dim a As String = get_filly_text(7, fg)
        If Mid(a, 1, 1) = "Y" Then
            Return True
        End If
        Return False
    End Function

    ''' <summary>
    ''' Deletes every file Dir lists in the log folder and reports whether at least one was deleted.
    ''' </summary>
    Friend Function kill_logs() As Boolean
        Dim a As Short = 0
        Dim c As String
        On Error GoTo L0
        c = Dir(routines.napp_path & "arborcad_ae_log\*.*", FileAttribute.Normal)
        Do While c <> ""
            Kill(routines.napp_path & "arborcad_ae_log\" & c)
            a += 1
            c = Dir()
        Loop
        If a <> 0 Then
            Return True
        End If
        Return False
' After an error, still returns True if any file was deleted before it.
L0:
        If a <> 0 Then
            Return True
        End If
        Return False
    End Function

    ''' <summary>
    ''' Scans the first log file for a line of at least 30 characters containing "Specify point:",
    ''' "X =" and "Y =", and stores the numbers in return_x and return_y with bits 1 and 2 set in
    ''' return_stat. Returns 2 when such a line is found and the logs are deleted, 1 when no such
    ''' line is found and the logs are deleted, and 0 otherwise, including on any error.
    ''' </summary>
    Friend Function get_closed_log() As Byte
        Dim a As Boolean
        Dim c As String
        Dim d As System.IO.StreamReader
        Dim e As String
        On Error GoTo L0
        return_stat = 0
        c = Dir(routines.napp_path & "arborcad_ae_log\*.*", FileAttribute.Normal)
        If c <> "" Then
            d = New System.IO.StreamReader(routines.napp_path & "arborcad_ae_log\" & c)
            Do While d.Peek() >= 0
                e = d.ReadLine()
                a = True
                ' From here each test runs only if the one before it passed, so all of them must
                ' hold on the same line.
                If Len(e) < 30 Then a = False
                If a Then
                    a = False
                    If e.IndexOf("Specify point:") <> -1 Then a = True
                End If
                If a Then
                    a = False
                    dec = e.IndexOf("X =")
                    If dec <> -1 Then
                        return_stat = return_stat Or 1
                        ' IndexOf is zero-based, so the part after dec+3 characters is the text
                        ' after "X ="; Val reads " 12.5 Y = 3" as 12.5 and stops at the letter.
                        return_x = Val(Right(e, Len(e) - (dec + 3)))
                        a = True
                    End If
                End If
                If a Then
                    a = False
                    dec = e.IndexOf("Y =")
                    If dec <> -1 Then
                        return_stat = return_stat Or 2
                        return_y = Val(Right(e, Len(e) - (dec + 3)))
                        a = True
                    End If
                End If
                ' A line with "X =" but no "Y =" fails this test and the scan goes on, yet bit 1
                ' and return_x stay set.
                If a Then
                    ' The reader is closed before kill_logs so that the open log file can be
                    ' deleted.
                    d.Close()
                    If kill_logs() Then
                        Return 2
                    End If
                    return_stat = 0
                    Return 0
                End If
            Loop
            d.Close()
            If kill_logs() Then
                Return 1
            End If
            Return 0
        End If
        Return 0
L0:
        Return 0
    End Function

    Friend Function get_tag(ByVal fg As String) As Boolean
        Dim a As String = get_filly_text(8, fg)
        If Mid(a, 1, 1) = "Y" Then
            Return True
        End If
        Return False
    End Function

    Friend Function get_north(ByVal fg As String) As Boolean
        Dim a As String = get_filly_text(9, fg)
        If Mid(a, 1, 1) = "Y" Then
            Return True
        End If
        Return False
    End Function

    ''' <summary>
    ''' Fields 10 and 11 hold the start and end markers stripper uses. Field 4 holds the
    ''' '|'-separated tokens it removes.
    ''' </summary>
    Friend Function get_start_ig(ByVal fg As String) As String
        Return get_filly_text(10, fg)
    End Function

    Friend Function get_end_ig(ByVal fg As String) As String
        Return get_filly_text(11, fg)
    End Function

    Friend Function get_iggy(ByVal fg As String) As String
        Return get_filly_text(4, fg)
    End Function

    ''' <summary>
    ''' True when Dir finds an existing file at the path from get_ot(0, 0); chk_cmenua does the same
    ''' with get_ot(1, 0).
    ''' </summary>
    Friend Function chk_tmenua() As Boolean
        Dim a As String = Dir(autocad.get_ot(0, 0), FileAttribute.Normal)
        If a = "" Then
            Return False
        End If
        Return True
    End Function

    Friend Function chk_cmenua() As Boolean
        Dim a As String = Dir(autocad.get_ot(1, 0), FileAttribute.Normal)
        If a = "" Then
            Return False
        End If
        Return True
    End Function

    ''' <summary>
    ''' Finds the soap-th '[' and returns the characters up to the next ']'. For "[A][BC]" and soap
    ''' 2 it returns "BC". It returns "" when there are fewer '[' or no closing ']'.
    ''' </summary>
    Friend Function get_filly_text(ByVal soap As Byte, ByVal fg As String) As String
        Dim a As Short
        Dim b As Byte = 0
        Dim c As String
        For a = 1 To Len(fg)
            If Mid(fg, a, 1) = "[" Then
                b += 1
                If b = soap Then
                    Exit For
                End If
            End If
        Next
        c = ""
        ' Starts just after the matched '['; when none was found, a is already past the end, so
        ' this loop does not run.
        For a = a + 1 To Len(fg)
            If Mid(fg, a, 1) = "]" Then
                Return c
            End If
            c &= Mid(fg, a, 1)
        Next
        Return ""
    End Function

    Friend Function get_seppy(ByVal fg As String) As String
        Return get_filly_text(3, fg)
    End Function

    ''' <summary>
    ''' Both wrappers show the message chosen by eror through do_numb_err and return False when the
    ''' routines check rejects the text.
    ''' </summary>
    Friend Function error_chk_neg_number_string_is_legal(ByVal rott As String, ByVal eror As Byte) As Boolean
        If Not routines.chk_negnumber_string_is_legal(rott) Then
            do_numb_err(eror)
            Return False
        End If
        Return True
    End Function

    Friend Function error_chk_number_string_is_legal(ByVal rott As String, ByVal eror As Byte) As Boolean
        If Not routines.chk_number_string_is_legal(rott, 0) Then
            do_numb_err(eror)
            Return False
        End If
        Return True
    End Function

    ''' <summary>
    ''' Codes 0 to 4 select a specific message, and any other code keeps the generic one.
    ''' </summary>
    Private Sub do_numb_err(ByVal york As Byte)
        routines.tp = "Value Illegal."
        If york = 0 Then routines.tp = "Canopy Rotate Value is Illegal."
        If york = 1 Then routines.tp = "Error in X or Y Offset Plotting Value."
        If york = 2 Then routines.tp = "A RPA calculation Value is Illegal."
        If york = 3 Then routines.tp = "The Proximity Offset Value is Illegal."
        If york = 4 Then routines.tp = "The WS RPA Value is Illegal."
        MsgBox(routines.tp & " Ensure no illegal characters are entered.", MsgBoxStyle.Critical, "Number Format Error")
    End Sub

    ''' <summary>
    ''' Spins until DateAndTime.Timer, in seconds with a fractional part, has moved seccy past its
    ''' starting value; the loop does no other work meanwhile.
    ''' </summary>
    Friend Sub wait(ByVal seccy As Single)
        Dim a As Double = DateAndTime.Timer
        Do
        Loop While DateAndTime.Timer < a + seccy
    End Sub

    ''' <summary>
    ''' Restores the screen-font and display preferences; the ddm counts and plot_rr_method are left
    ''' as they are.
    ''' </summary>
    Friend Sub reset_plonk()
        pref_scrn_font = 0
        show_uhcs_pref = False
        show_uhwh_pref = False
        pref_smd = True
    End Sub

    ''' <summary>
    ''' A fixed method returns 0 or 1 at once. Otherwise cack is rounded by CInt (2.4 gives 2) and
    ''' selects a cat_rr_flag entry. An out-of-range cack or a flag other than 0 or 1 shows an error
    ''' box and returns 0.
    ''' </summary>
    Friend Function get_rr(ByVal cack As Single) As Byte
        If plot_rr_method = 0 Then
            Return 0
        End If
        If plot_rr_method = 1 Then
            Return 1
        End If
        If cack >= 0 And cack < 5 Then
            If cat_rr_flag(CInt(cack)) = 0 Then
                Return 0
            End If
            If cat_rr_flag(CInt(cack)) = 1 Then
                Return 1
            End If
        End If
        MsgBox("error: get_rr", MsgBoxStyle.OkOnly)
        Return 0
    End Function

    ''' <summary>
    ''' Produces a stripped copy of source_file in the holdsource and stripped temp files and
    ''' returns how many token occurrences phase 2 removed. Phase 1 edits are not counted.
    ''' </summary>
    Friend Function stripper(ByVal source_file As String, ByVal filter As String) As Integer
        Dim a, b As Byte
        Dim c, d, e As Short
        Dim f As String
        Dim g As Boolean
        Dim h As Short
        Dim i As Long
        Dim j As Boolean
        Dim k As Integer = 0
        Dim l As String
        Dim m As System.IO.BinaryReader
        Dim n, o As String
        Dim q As System.IO.BinaryWriter
        Dim r As Short

        ' Both temp files start as copies of the source, so an empty filter leaves an unchanged
        ' copy and returns 0.
        routines.copy_file(source_file, routines.napp_path & "arborcad_holdsource_temp.tmp")
        routines.copy_file(source_file, routines.napp_path & "arborcad_stripped_temp.tmp")
        If filter = "" Then
            Return k
        End If

        ' Phase 1 runs only when both markers are present after escapes are expanded.
        n = conv_iggy(get_start_ig(filter))
        o = conv_iggy(get_end_ig(filter))
        If Not (n = "") And Not (o = "") Then
            On Error GoTo L0
            m = New System.IO.BinaryReader(System.IO.File.Open(routines.napp_path & "arborcad_holdsource_temp.tmp", System.IO.FileMode.Open))
            q = New System.IO.BinaryWriter(System.IO.File.Open(routines.napp_path & "arborcad_stripped_temp.tmp", System.IO.FileMode.Create))
            i = FileLen(routines.napp_path & "arborcad_holdsource_temp.tmp")
            c = 1
            f = ""
            j = False
            ' j is True between a matched start marker and the matching end marker. Bytes outside
            ' are written at once, while bytes inside go into f, which only ever holds the current
            ' partial end-marker match.
            Do While i > 0
                a = m.ReadByte()
                i -= 1
                If Not j Then
                    q.Write(a)
                Else
                    f &= Chr(a)
                End If
                If Not j Then
                    l = n
                Else
                    l = o
                End If
                g = False
                ' c is the position in the active pattern. "(..)" matches any one listed byte, '#'
                ' matches a digit and every other character must match exactly, so "(AB)#" matches
                ' "A7" or "B3".
                routines.tp = Mid(l, c, 1)
                If routines.tp = "(" Then
                    For h = c + 1 To Len(l)
                        routines.tp = Mid(l, h, 1)
                        If routines.tp = ")" Then
                            Exit For
                        End If
                        If Asc(routines.tp) = a Then
                            g = True
                            Exit For
                        End If
                    Next
                    If g Then
                        For e = h To Len(l)
                            routines.tp = Mid(l, e, 1)
                            If routines.tp = ")" Then
                                ' On a group match, c jumps to the group's ')' so the next byte is
                                ' tested against what follows the group.
                                c = e
                                Exit For
                            End If
                        Next
                    End If
                Else
                    If routines.tp = "#" AndAlso (a > 47 And a < 58) Then g = True
                    If Asc(routines.tp) = a Then g = True
                End If
                ' A byte that completes the pattern toggles j. A completed end marker writes its
                ' own buffered bytes, so both markers stay in the output and only the bytes
                ' between them are dropped.
                If g Then
                    If c = Len(l) Then
                        If j Then
                            j = False
                            For h = 1 To Len(f)
                                a = Asc(Mid(f, h, 1))
                                q.Write(a)
                            Next
                        Else
                            j = True
                        End If
                        c = 0
                        f = ""
                    End If
                    c += 1
                Else
                    ' On a mismatch the match restarts at the first pattern position, and f is
                    ' cleared so those in-block bytes are discarded.
                    c = 1
                    f = ""
                End If
            Loop
            m.Close()
            q.Close()
            ' The phase 1 result becomes the input of the token passes that follow.
            routines.copy_file(routines.napp_path & "arborcad_stripped_temp.tmp", routines.napp_path & "arborcad_holdsource_temp.tmp")
        End If

        ' Phase 2 makes one full pass over the file per '|'-separated token; "ab|cd" gives d = 2
        ' passes.
        n = conv_iggy(get_iggy(filter))
        If n = "" Then
            Return k
        End If
        d = 1
        For e = 1 To Len(n)
            If Mid(n, e, 1) = "|" Then
                d += 1
            End If
        Next
        For r = 1 To d
            ' Takes the text up to the next '|' as this pass's token and leaves the rest in n; the
            ' last token has no '|' and takes all that remains.
            l = ""
            For e = 1 To Len(n)
                If Mid(n, e, 1) = "|" Then
                    n = Right(n, Len(n) - e)
                    Exit For
                End If
                l &= Mid(n, e, 1)
            Next
            On Error GoTo L0
            m = New System.IO.BinaryReader(System.IO.File.Open(routines.napp_path & "arborcad_holdsource_temp.tmp", System.IO.FileMode.Open))
            q = New System.IO.BinaryWriter(System.IO.File.Open(routines.napp_path & "arborcad_stripped_temp.tmp", System.IO.FileMode.Create))
            i = FileLen(routines.napp_path & "arborcad_holdsource_temp.tmp")
            Do While i > 0
                a = m.ReadByte()
                i -= 1
                ' A byte equal to the token's first character starts buffering in routines.tp.
                ' Further bytes are read while they keep matching. On a mismatch or end of file
                ' the buffer, mismatched byte included, is written back unchanged.
                If Asc(Mid(l, 1, 1)) = a Then
                    routines.tp = Chr(a)
                    For e = 2 To Len(l)
                        If i > 0 Then
                            b = m.ReadByte()
                            i -= 1
                            routines.tp &= Chr(b)
                            If Asc(Mid(l, e, 1)) = b Then
                                Continue For
                            End If
                            For h = 1 To Len(routines.tp)
                                a = Asc(Mid(routines.tp, h, 1))
                                q.Write(a)
                            Next
                            Exit For
                        End If
                        For h = 1 To Len(routines.tp)
                            a = Asc(Mid(routines.tp, h, 1))
                            q.Write(a)
                        Next
                        Exit For
                    Next
                    ' e passes Len(l) only when every token byte matched, in which case nothing
                    ' was written. For token "ab" in "xaby" the output is "xy" and k rises by 1; a
                    ' one-byte token is dropped and counted at once.
                    If e > Len(l) Then
                        k += 1
                    End If
                Else
                    q.Write(a)
                End If
            Loop
            m.Close()
            q.Close()
            ' Each pass reads the previous pass's output, so later tokens see text with earlier
            ' tokens already removed.
            routines.copy_file(routines.napp_path & "arborcad_stripped_temp.tmp", routines.napp_path & "arborcad_holdsource_temp.tmp")
        Next
        Return k
' Any error closes whichever streams are open, reports the failure and returns the count reached
' so far.
L0:
        If m IsNot Nothing Then m.Close()
        If q IsNot Nothing Then q.Close()
        MsgBox("Error in strip routine", MsgBoxStyle.OkOnly)
        Return k
    End Function

    ''' <summary>
    ''' Clamps numb to the limits: 7.5 with limits 0 and 5 gives 5, and a value inside them is
    ''' returned unchanged.
    ''' </summary>
    Friend Function sort_numb(ByVal numb As Single, ByVal low_limit As Integer, ByVal upp_limit As Integer) As Single
        If numb < low_limit Then
            Return low_limit
        End If
        If numb > upp_limit Then
            Return upp_limit
        End If
        Return numb
    End Function

    Friend Function flip_slash(ByVal pog As String) As String
        Dim a As Short
        Dim b As String = ""
        For a = 1 To Len(pog)
            If Mid(pog, a, 1) = "\" Then
                b &= "/"
            Else
                b &= Mid(pog, a, 1)
            End If
        Next
        Return b
    End Function

    ''' <summary>
    ''' Overwrites sc with two blank lines, then five "field_userNt" lines each followed by its
    ''' title from hpref_ddm_tit, then one "field_userN" line and one value line for each entry of
    ''' each list. It uses the shared writer routines.sw.
    ''' </summary>
    Friend Sub export_ddma(ByVal sc As String)
        routines.sw = New System.IO.StreamWriter(System.IO.File.Open(sc, System.IO.FileMode.Create))
        routines.sw.WriteLine("")
        routines.sw.WriteLine("")
        routines.sw.WriteLine("field_user1t")
        routines.sw.WriteLine(hpref_ddm_tit(0))
        routines.sw.WriteLine("field_user2t")
        routines.sw.WriteLine(hpref_ddm_tit(1))
        routines.sw.WriteLine("field_user3t")
        routines.sw.WriteLine(hpref_ddm_tit(2))
        routines.sw.WriteLine("field_user4t")
        routines.sw.WriteLine(hpref_ddm_tit(3))
        routines.sw.WriteLine("field_user5t")
        routines.sw.WriteLine(hpref_ddm_tit(4))
        Dim a As Short
        ' The count guard also skips a zero count, for which the For loop would not run anyway.
        If hpref_ddm1_count <> 0 Then
            For a = 0 To hpref_ddm1_count - 1
                routines.sw.WriteLine("field_user1")
                routines.sw.WriteLine(hpref_ddm_1(a))
            Next
        End If
        If hpref_ddm2_count <> 0 Then
            For a = 0 To hpref_ddm2_count - 1
                routines.sw.WriteLine("field_user2")
                routines.sw.WriteLine(hpref_ddm_2(a))
            Next
        End If
        If hpref_ddm3_count <> 0 Then
            For a = 0 To hpref_ddm3_count - 1
                routines.sw.WriteLine("field_user3")
                routines.sw.WriteLine(hpref_ddm_3(a))
            Next
        End If
        If hpref_ddm4_count <> 0 Then
            For a = 0 To hpref_ddm4_count - 1
                routines.sw.WriteLine("field_user4")
                routines.sw.WriteLine(hpref_ddm_4(a))
            Next
        End If
        If hpref_ddm5_count <> 0 Then
            For a = 0 To hpref_ddm5_count - 1
                routines.sw.WriteLine("field_user5")
                routines.sw.WriteLine(hpref_ddm_5(a))
            Next
        End If
        routines.sw.Close()
    End Sub

    ''' <summary>
    ''' Builds tag text from tree record tum: the record's third character, then get_main_poz items
    ''' 0, 1 and 7 separated by two spaces. With "T", "12", "Oak" and "5" this gives "T12  Oak  5",
    ''' with no gap after the first character.
    ''' </summary>
    Friend Function get_tagger_txt(ByVal tum As Short) As String
        Dim a As String = ""
        routines.tp = get_single_tree(tum)
        a &= Mid(routines.tp, 3, 1)
        a = a & get_main_poz(routines.tp, 0) & "  "
        a = a & get_main_poz(routines.tp, 1) & "  "
        a &= get_main_poz(routines.tp, 7)
        Return a
    End Function

End Module
