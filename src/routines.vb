Module routines
    ''' <summary>
    ''' Results of get_linecross. Read them right after the call, since the next call overwrites
    ''' them.
    ''' </summary>
    Friend x_intersect As Double
    Friend y_intersect As Double
    Friend user_load_path As String
    Friend user_save_path As String
    Friend sr As System.IO.StreamReader
    Friend sw As System.IO.StreamWriter

    Friend Const pi_2 As Double = 6.283185307179586
    Friend Const pi12 As Double = 0.2617993877991494
    Friend changes As Boolean
    Friend tp As String
    Friend tp2 As String
    ''' <summary>
    ''' Converts degrees to radians, pi / 180.
    ''' </summary>
    Friend Const one_degree As Double = 0.017453292519943295

    ''' <summary>
    ''' Output of get_xy, get_xy_dub and rotate_xy. Every call overwrites both, so copy them before
    ''' calling again.
    ''' </summary>
    Friend pixel_x As Double
    Friend pixel_y As Double

    Friend oapp_path As String
    Friend napp_path As String

    Private len_line1 As Double
    Private len_line2 As Double
    Private len_line1_seg1 As Double
    Private len_line1_seg2 As Double
    Private len_line2_seg1 As Double
    Private len_line2_seg2 As Double
    ''' <summary>
    ''' Working values for get_linecross only.
    ''' </summary>
    Private grad1 As Double
    Private bn1 As Double
    Private grad2 As Double
    Private bn2 As Double

    Friend Declare Function SHGetFolderPath Lib "shfolder" Alias "SHGetFolderPathA" (ByVal hwndOwner As Int32, ByVal nFolder As Int32, ByVal hToken As Int32, ByVal dwFlags As Int32, ByVal pszPath As String) As Int32

    Friend nl As String = vbCrLf
    Friend gp_brush As New SolidBrush(Color.Green)
    Friend gp_pen As New Pen(Color.Green)
    Friend pb_txt8_bold As New Font("Microsoft Sans Serif", 8, FontStyle.Bold)
    Friend pb_txt8 As New Font("Microsoft Sans Serif", 8)
    Friend pb_txt10 As New Font("Microsoft Sans Serif", 10)
    Friend pb_txt10_bold As New Font("Microsoft Sans Serif", 10, FontStyle.Bold)
    Friend pb_txt_n8 As New Font("arial narrow", 8)

    Friend Function set_regk(ByVal skey As String, ByVal rkey As String, ByVal edc As String) As Boolean
        Try
            Dim regkey As Microsoft.Win32.RegistryKey = Microsoft.Win32.Registry.CurrentUser.CreateSubKey("ACSSmkp")
            regkey.SetValue("Avina", edc)
            regkey.Close()
        Catch ex As Exception
            Return False
        End Try
        Return True
    End Function

    ''' <summary>
    ''' CreateSubKey opens the key or creates it. A missing value comes back as "", since CStr of
    ''' Nothing is "".
    ''' </summary>
    Friend Function get_regk(ByVal skey As String, ByVal rkey As String) As String
        Dim res As String = ""
        Try
            Dim regkey As Microsoft.Win32.RegistryKey = Microsoft.Win32.Registry.CurrentUser.CreateSubKey("ACSSmkp")
            res = CStr(regkey.GetValue("Avina"))
            regkey.Close()
        Catch ex As Exception
            Return ""
        End Try
        Return res
    End Function

    ''' <summary>
    ''' Returns only the leading run of digits; the first other character, including "-" or ".",
    ''' ends it. "12.5" gives "12" and "-3" gives "".
    ''' </summary>
    Friend Function get_a_simple_value(ByVal rot As String) As String
        If rot = "" Then
            Return ""
        End If

        On Error GoTo die
        'check for first digit in text, need there to be numbers in the string.
        Dim k As Int32 = Len(rot)

        For x As Int16 = 1 To k
            If Asc(Mid(rot, x, 1)) <= 47 Or Asc(Mid(rot, x, 1)) >= 58 Then
                Return Mid(rot, 1, x - 1)
            End If
        Next


        Return rot

die:
        MsgBox("Error Occurred in function get_a_simple_value. Setting to zero:  " & rot)
        Return ""

    End Function
    ''' <summary>
    ''' Turns the point about the origin by sank degrees clockwise, using equal radii in every
    ''' quadrant and three decimals. Point (0,10) turned by 90 gives pixel_x 10 and pixel_y 0.
    ''' </summary>
    Friend Sub rotate_xy(ByVal sank As Single, ByVal pkx As Double, ByVal pky As Double)
        'This subroutine works out the appropriate pixel values for the rotated position of 
        'pkx and pky.  Used to work out the location of the dial marks and labels when
        'adding or removing dial pulses.
        pixel_x = get_bearingz(0, 0, pkx, pky)
        If Double.IsNaN(pixel_x) Then pixel_x = 0

        ' pixel_y holds the radius here and is only replaced with output by get_xy. The radius
        ' passes through Single, so it keeps about seven significant digits.
        pixel_y = get_distance(0, 0, CSng(pkx), CSng(pky))
        If Double.IsNaN(pixel_y) Then pixel_y = 0

        pixel_x = pixel_x + sank
        ' Wraps only once, so sank is expected to be between 0 and 360.
        If pixel_x >= 360 Then pixel_x = pixel_x - 360

        get_xy(CSng(pixel_x), pixel_y, pixel_y, pixel_y, pixel_y, 3)

        If Double.IsNaN(pixel_x) Then pixel_x = 0
        If Double.IsNaN(pixel_y) Then pixel_y = 0


    End Sub

    Friend Function get_tri_perim(ByVal x1 As Double, ByVal y1 As Double, ByVal x2 As Double, ByVal y2 As Double, ByVal x3 As Double, ByVal y3 As Double) As Double
        'returns the perimeter of the triangle given by the three points.
        Return get_distance_double(x1, y1, x2, y2) + get_distance_double(x2, y2, x3, y3) + get_distance_double(x3, y3, x1, y1)
    End Function

    ''' <summary>
    ''' Shoelace formula; collinear points give 0. The points (0,0), (4,0) and (0,3) give 12 / 2 =
    ''' 6.
    ''' </summary>
    Friend Function get_tri_area(ByVal x1 As Double, ByVal y1 As Double, ByVal x2 As Double, ByVal y2 As Double, ByVal x3 As Double, ByVal y3 As Double) As Double
        'returns the area of the triangle given by the three points.
        Return Math.Abs(x1 * y2 + x2 * y3 + x3 * y1 - x1 * y3 - x3 * y2 - x2 * y1) / 2
    End Function

    ''' <summary>
    ''' Returns 2 when the two lines have equal slope. When jug is True it returns 1 if the crossing
    ''' lies outside either segment. Otherwise it returns 0, and the crossing point is left in
    ''' x_intersect and y_intersect. For s (0,0)-(2,2) and t (0,2)-(2,0) the slopes are 1 and -1 and
    ''' the intercepts 0 and 2, so the crossing is (1,1) and the result is 0.
    ''' </summary>
    Friend Function get_linecross(ByVal jug As Boolean, ByVal sx1 As Double, ByVal sy1 As Double, ByVal sx2 As Double, ByVal sy2 As Double, ByVal tx1 As Double, ByVal ty1 As Double, ByVal tx2 As Double, ByVal ty2 As Double) As Byte
        'will return 0, 

        If sx1 = sx2 Then
            grad2 = (ty2 - ty1) / (tx2 - tx1)
            bn2 = ty1 - grad2 * tx1
            y_intersect = grad2 * sx1 + bn2
            x_intersect = sx1
            GoTo lcfb
        End If

        ' Same substitution when only the second line is vertical.
        If tx1 = tx2 Then
            grad1 = (sy2 - sy1) / (sx2 - sx1)
            bn1 = sy1 - grad1 * sx1
            y_intersect = grad1 * tx1 + bn1
            x_intersect = tx1
            GoTo lcfb
        End If

        grad1 = (sy2 - sy1) / (sx2 - sx1)
        bn1 = sy1 - grad1 * sx1
        'points are Sx1,sy1 and Sx2,Sy2.

        grad2 = (ty2 - ty1) / (tx2 - tx1)
        ' Either end point of the second line gives the same intercept, since both lie on it.
        bn2 = ty2 - grad2 * tx2
        'points are  Tx1,ty1 and  Tx2,Ty2.

        x_intersect = grad1 - grad2
        If x_intersect = 0 Then
            Return 2
        End If
        ' Solving grad1*x + bn1 = grad2*x + bn2 gives x = (bn2 - bn1) / (grad1 - grad2).
        x_intersect = (bn2 - bn1) / x_intersect
        y_intersect = grad1 * x_intersect + bn1
lcfb:
        If jug Then
            'if these two items this far apart, must have crossed IF in jug set to TRUE
            len_line1 = get_distance_double(sx1, sy1, sx2, sy2)
            len_line2 = get_distance_double(tx1, ty1, tx2, ty2)
            len_line1_seg1 = get_distance_double(sx1, sy1, x_intersect, y_intersect)
            len_line1_seg2 = get_distance_double(sx2, sy2, x_intersect, y_intersect)
            len_line2_seg1 = get_distance_double(tx1, ty1, x_intersect, y_intersect)
            len_line2_seg2 = get_distance_double(tx2, ty2, x_intersect, y_intersect)
            ' A crossing is inside a segment only if it is nearer than the segment length to both
            ' ends. A crossing exactly on an end point sits a full length from the other end, so
            ' it returns 1.
            If len_line1_seg1 >= len_line1 Then Return 1
            If len_line1_seg2 >= len_line1 Then Return 1
            If len_line2_seg1 >= len_line2 Then Return 1
            If len_line2_seg2 >= len_line2 Then Return 1
        End If
        Return 0
    End Function
    ''' <summary>
    ''' Counts only closing "]".
    ''' </summary>
    Friend Function cnt_brackets(ByVal fg As String) As Int16

        Dim cnt As Int16 = 0
        For x As Int16 = 1 To Len(fg)
            If Mid(fg, x, 1) = "]" Then cnt = cnt + 1
        Next
        Return cnt
    End Function


    Friend Function copy_file(ByVal sor As String, ByVal des As String) As Boolean
        'copy files from one location to another.  Removes all speed restraints that may be on the files
        'if you use standard file in,  out  routines.
        On Error GoTo nfv
        ' True overwrites an existing destination.
        My.Computer.FileSystem.CopyFile(sor, des, True)
        Return True
nfv:
        MsgBox("File Copy Error. " & nl & "Files...." & sor & "  -   " & des, vbCritical, "Error")
        Return False
    End Function


    Friend Function get_dist(ByVal distx As Double, ByVal disty As Double) As Double
        distx = Math.Abs(distx)
        disty = Math.Abs(disty)
        Return (Math.Pow((distx ^ 2 + disty ^ 2), 0.5))
    End Function
    Friend Function get_distance_double(ByVal sourcex As Double, ByVal sourcey As Double, ByVal targx As Double, ByVal targy As Double) As Double
        'only use when x and y coords used as double.  Use get_distance instead.
        'all conversions in source code now make the distinction between single precision and  double precision
        'variables.  If you are not aware of this there is a major likelihood that any functions you write will 
        'fail to provide their required outputs.  Single precision and Double precision variables are not equal.
        targx = Math.Abs(targx - sourcex)
        targy = Math.Abs(targy - sourcey)
        Return (Math.Pow((targx ^ 2 + targy ^ 2), 0.5))
    End Function

    ''' <summary>
    ''' Math.Pow works in Double; the result is narrowed to Single on return.
    ''' </summary>
    Friend Function get_distance(ByVal sourcex As Single, ByVal sourcey As Single, ByVal targx As Single, ByVal targy As Single) As Single
        'all conversions in source code now make the distinction between single precision and  double precision
        'variables.  If you are not aware of this there is a major likelihood that any functions you write will 
        'fail to provide their required outputs.  Single precision and Double precision variables are not equal.

        'this is a single precision version of the same function.  
        'Use instead of Double version for storage and speed.
        targx = Math.Abs(targx - sourcex)
        targy = Math.Abs(targy - sourcey)
        Return (Math.Pow((targx ^ 2 + targy ^ 2), 0.5))
    End Function

    ''' <summary>
    ''' Sine goes to x and cosine to y, matching the clockwise-from-north bearings. sank 90 and dist
    ''' 10 give x 10 and y near 0.
    ''' </summary>
    Friend Function get_ofst_x_dub(ByVal sank As Double, ByVal dist As Double) As Double
        'returns the offset from a position of scale nt.  Used to get ofsets for labelling during
        'drawing markers alongside long and short lines
        Return Math.Sin(sank * one_degree) * dist
    End Function
    Friend Function get_ofst_y_dub(ByVal sank As Double, ByVal dist As Double) As Double
        'returns the offset from a position of scale nt.  Used to get ofsets for labelling during
        'drawing markers alongside long and short lines
        Return Math.Cos(sank * one_degree) * dist
    End Function
    Friend Function get_ofst_x(ByVal sank As Single, ByVal dist As Single) As Double
        'returns the offset from a position of scale nt.  Used to get ofsets for labelling during
        'drawing markers alongside long and short lines
        Return Math.Sin(sank * one_degree) * dist
    End Function
    Friend Function get_ofst_y(ByVal sank As Single, ByVal dist As Single) As Double
        'returns the offset from a position of scale nt.  Used to get ofsets for labelling during
        'drawing markers alongside long and short lines
        Return Math.Cos(sank * one_degree) * dist
    End Function


    ''' <summary>
    ''' sank is a bearing in degrees, clockwise from north. Each half-axis has its own radius: nt
    ''' north, et east, st south, wt west, which draws an ellipse when they differ. sank 30, nt 10
    ''' and et 20 give pixel_x 10 and pixel_y 8.66. Math.Round rounds halves to even.
    ''' </summary>
    Friend Sub get_xy(ByVal sank As Single, ByVal nt As Double, ByVal st As Double, ByVal et As Double, ByVal wt As Double, ByVal roun As Byte)
        'updated 071113
        'End R, used to sort out polar to x,y conversions.
        'Stores result into pixel_x, pixel_y.  Roun, determines precision of number.


        If sank < 91 Then
            pixel_x = Math.Round(Math.Sin(sank * one_degree) * et, roun)
            pixel_y = Math.Round(Math.Cos(sank * one_degree) * nt, roun)
            Exit Sub
        End If

        If sank < 181 Then
            pixel_x = Math.Round(Math.Sin(sank * one_degree) * et, roun)
            pixel_y = Math.Round(Math.Cos(sank * one_degree) * st, roun)
            Exit Sub
        End If

        If sank < 271 Then
            pixel_x = Math.Round(Math.Sin(sank * one_degree) * wt, roun)
            pixel_y = Math.Round(Math.Cos(sank * one_degree) * st, roun)
            Exit Sub
        End If


        pixel_x = Math.Round(Math.Sin(sank * one_degree) * wt, roun)
        pixel_y = Math.Round(Math.Cos(sank * one_degree) * nt, roun)

    End Sub

    ''' <summary>
    ''' Same banding as get_xy, without rounding.
    ''' </summary>
    Friend Sub get_xy_dub(ByVal sank As Single, ByVal nt As Double, ByVal st As Double, ByVal et As Double, ByVal wt As Double)
        'updated 071113
        'End R, used to sort out polar to x,y conversions.
        'Stores result into pixel_x, pixel_y.


        If sank < 91 Then
            pixel_x = Math.Sin(sank * one_degree) * et
            pixel_y = Math.Cos(sank * one_degree) * nt
            Exit Sub
        End If

        If sank < 181 Then
            pixel_x = Math.Sin(sank * one_degree) * et
            pixel_y = Math.Cos(sank * one_degree) * st

            Exit Sub
        End If

        If sank < 271 Then
            pixel_x = Math.Sin(sank * one_degree) * wt
            pixel_y = Math.Cos(sank * one_degree) * st

            Exit Sub
        End If


        pixel_x = Math.Sin(sank * one_degree) * wt
        pixel_y = Math.Cos(sank * one_degree) * nt

    End Sub

    ''' <summary>
    ''' Returns the text after the last "\". A name with no "\", or one ending in "\", gives "".
    ''' "C:\a\b.txt" gives "b.txt".
    ''' </summary>
    Friend Function get_filename(ByVal aq As String) As String
        'will return only the filename part of a full aq string
        Dim last_slash As Int16 = -1
        For x As Int16 = 1 To Len(aq)
            If Mid(aq, x, 1) = "\" Then last_slash = x
        Next
        If last_slash = -1 Then Return ""
        Return Right(aq, Len(aq) - last_slash)
    End Function

    ''' <summary>
    ''' The bearing is measured clockwise from the positive y axis, with x increasing eastward, and
    ''' lies from 0 to under 360. Offsets (1,1) give 45, (1,-1) 135, (-1,-1) 225 and (-1,1) 315.
    ''' </summary>
    Friend Function get_bearing(ByVal sourcex As Double, ByVal sourcey As Double, ByVal targx As Double, ByVal targy As Double) As Double
        'Returns a value bearing between given x and y coordinates. A 35-degree angle will be returned as 35.
        'combination of routines taken out that would get speed.  attempts to make formual quicker
        sourcex = targx - sourcex

        sourcey = targy - sourcey

        ' Abs keeps the angle within 0 to 90 for the quadrant tests below. With dy = 0 the
        ' division gives infinity and the angle 90, so due east gives 90 and due west 270. With
        ' both offsets 0 it gives NaN.
        targx = Math.Atan(Math.Abs(sourcex) / Math.Abs(sourcey)) / one_degree
        If sourcex > 0 And sourcey < 0 Then targx = 180 - targx
        If sourcex <= 0 And sourcey <= 0 Then targx = 180 + targx
        If sourcex < 0 And sourcey > 0 Then targx = 360 - targx
        Return targx
    End Function
    ''' <summary>
    ''' Same formula as get_bearing. Identical points give NaN, which rotate_xy sets to 0.
    ''' </summary>
    Friend Function get_bearingz(ByVal sourcex As Double, ByVal sourcey As Double, ByVal targx As Double, ByVal targy As Double) As Double
        'Returns a value bearing between given x and y coordinates. A 35-degree angle will be returned as 35.

        'It will also return Nan values which is the square root of -1.  ie not a number.
        sourcex = targx - sourcex
        sourcey = targy - sourcey
        targx = Math.Atan(Math.Abs(sourcex) / Math.Abs(sourcey)) / one_degree
        If sourcex > 0 And sourcey < 0 Then targx = 180 - targx
        If sourcex <= 0 And sourcey <= 0 Then targx = 180 + targx
        If sourcex < 0 And sourcey > 0 Then targx = 360 - targx

        Return targx
    End Function

    ''' <summary>
    ''' Drops every character before the first digit or decimal point and converts the rest with
    ''' Val, which stops at the first character it cannot read. "ab12.5cm" gives "12.5". A minus
    ''' sign before the first digit is dropped with the rest, so "-3" gives "3". The Double from Val
    ''' is returned as text.
    ''' </summary>
    Friend Function get_a_value(ByVal rot As String) As String
        'This routine returns the first numberic value encountered in the string, including any minus or plus or
        'decimal point characters that immediately precede the character.  If no leading characters are detected the routine abandons
        'the trial and returns an empty string.

        If rot = "" Then
            Return ""
        End If


        On Error GoTo die

        'check for first digit in text, need there to be numbers in the string.
        Dim found As Boolean = False
        Dim X As Int16
        For X = 1 To Len(rot)
            If Asc(Mid(rot, X, 1)) <= 47 Or Asc(Mid(rot, X, 1)) >= 58 Then

            Else
                found = True
                Exit For
            End If
            ' "." falls in the first test's range, so this second test is what lets a leading
            ' decimal point count.
            If Mid(rot, X, 1) = "." Then
                found = True
                Exit For
            End If

        Next

        'if no numbers or dec point then no numeric number to extract.
        If found Then
            'if numeric value strip any characters that come before it.
            If X > 1 Then rot = Right(rot, Len(rot) - (X - 1))

            'now convert it into numeric vbalue.
            Return Val(rot)

        Else
            Return ""
        End If

die:
        MsgBox("Error Occurred in function get_a_value. Setting to zero:  " & rot)
        Return 0
    End Function

    ''' <summary>
    ''' Returns the text before the last "\", without it: "C:\a\b.txt" gives "C:\a". With no "\" the
    ''' whole text comes back.
    ''' </summary>
    Friend Function remove_last_dir(ByVal aq As String) As String
        'will return only the directory part of a full aq string

        Dim sto As String = ""
        Dim rr As String = ""
        Dim X As Int16
        For X = 1 To Len(aq)
            If Mid(aq, X, 1) = "\" Then rr = sto
            sto = sto & Mid(aq, X, 1)
        Next
        If rr = "" Then rr = sto
        Return rr
    End Function


    ''' <summary>
    ''' Cuts at the first "." anywhere, so a dot in a folder name cuts there: "C:\my.dir\f.txt"
    ''' gives "C:\my".
    ''' </summary>
    Friend Function remove_tag(ByVal aq As String) As String
        'will return only the directory part of a full aq string
        'also removes the baling string so that you can figure out the filename

        Dim sto As String = ""

        For X As Int16 = 1 To Len(aq)
            If Mid(aq, X, 1) = "." Then Exit For
            sto = sto & Mid(aq, X, 1)
        Next

        Return sto
    End Function

    ''' <summary>
    ''' Keeps the trailing "\" or "/", so "C:\a\b.txt" gives "C:\a\". No separator gives "".
    ''' </summary>
    Friend Function remove_filename(ByVal aq As String) As String
        'will return only the directory part of a full aq string
        Dim last_slash As Int16 = -1
        For X As Int16 = 1 To Len(aq)
            If Mid(aq, X, 1) = "\" Or Mid(aq, X, 1) = "/" Then last_slash = X
        Next
        If last_slash = -1 Then Return ""
        Return Left(aq, last_slash)
    End Function


    Friend Function get_hb(ByVal aq As Int32) As String
        If aq < 0 Or aq > 15 Then Return ""
        'used by convert to hex function. Returns correct character value for the first digit of a hex number
        aq = aq + 48
        If aq > 57 Then aq = aq + 7
        Return Chr(aq)
    End Function
    ''' <summary>
    ''' Always two uppercase digits for 0 to 255: 171 gives 10 and 11, "AB". From 256 up the high
    ''' digit is beyond 15, so get_hb returns "" for it and only the low digit is kept; 256 gives
    ''' "0".
    ''' </summary>
    Friend Function conv_to_hex(ByVal aq As Int32) As String
        'support functions used to convert an integer into a hexidecimal number for put out via standard file lines (text file).

        Dim r As String
        Dim datum As Int32
        datum = Int(aq / 16)
        r = get_hb(datum)
        datum = aq - datum * 16
        r = r & get_hb(datum)
        conv_to_hex = r

    End Function
    ''' <summary>
    ''' Reads only the first two characters after trimming and upper casing, so "ab" and "AB" both
    ''' give 10*16+11 = 171. Empty text gives -1. With a single character, Mid returns "" for the
    ''' second digit and Asc of "" raises an error.
    ''' </summary>
    Friend Function conv_from_hex(ByVal aq As String) As Int32
        'support functions used to convert an hex number into a decimal integer for reading from a standard stextfile.

        'used to convert the hex result back to the digit number. (Byte)
        aq = Trim(aq.ToUpper)
        If aq = "" Then Return -1
        Dim datum As Int32
        datum = Asc(Mid(aq, 1, 1)) - 48
        ' Undoes the 7 added in get_hb for the letters A to F.
        If datum > 9 Then datum = datum - 7
        datum = datum * 16
        Dim datum2 As Int32
        datum2 = Asc(Mid(aq, 2, 1)) - 48
        If datum2 > 9 Then datum2 = datum2 - 7
        Return datum + datum2

    End Function

    ''' <summary>
    ''' com must be "delete", "changes" or "over". tp is shared, so any other value shows the text
    ''' left in tp by its last use. Only Yes returns True.
    ''' </summary>
    Friend Function do_changes_diag(ByVal com As String, ByVal dat As Int32) As Boolean
        'used to provide a message and prompt to the user to warn of a potential action they are about to do.

        If com = "delete" Then
            tp = "Do you wish to Deleted the selected item?" & nl
            tp = tp & "Select Yes to continue with delete."
        End If
        If com = "changes" Then
            tp = "You have made changes which will be lost." & nl
            tp = tp & "Select Yes to continue and lose your changes."
        End If

        If com = "over" Then
            tp = "Do you wish to Paste and Overwrite the selected entry?" & nl
            tp = tp & "Select Yes to continue with paste."
        End If
        Dim result As MsgBoxResult = MsgBox(tp, vbYesNo, "Alert")
        If result = MsgBoxResult.No Then Return False
        Return True
    End Function

    ''' <summary>
    ''' Digits only after trimming; signs, points and empty text fail.
    ''' </summary>
    Friend Function chk_numerals_only(ByVal cnum As String) As Boolean
        'check numbers are only numerals between 0 and 9, 
        cnum = Trim(cnum)
        If cnum = "" Then Return False
        For X As Int16 = 1 To Len(cnum)
            If Asc(Mid(cnum, X, 1)) < 48 Then Return False
            If Asc(Mid(cnum, X, 1)) > 57 Then Return False
        Next
        Return True
    End Function

    ''' <summary>
    ''' A missing, locked or unreadable file raises here and gives False after the message. sr is
    ''' left on the closed reader.
    ''' </summary>
    Friend Function chk_openable(ByVal nam As String) As Boolean
        'this function tests to see if the file can be read.  Used to test if new file name can be opened by the assocaited
        'application.  Returns boolean True or False.
        Try
            sr = New System.IO.StreamReader(nam)
            sr.Close()
            Return True
        Catch ex As Exception
            MsgBox("A File Error has occurred. Windows has returned the following message:" & nl & nl & ex.Message, MsgBoxStyle.Critical, "File Error")
            Return False
        End Try
    End Function


    ''' <summary>
    ''' Returns the special folder path with ifp appended and a trailing "\", or "" on failure. ifp
    ''' is appended as is, so it must start with "\".
    ''' </summary>
    Friend Function get_napp_path(ByVal ct As Byte, ByVal uk As Byte, ByVal ifp As String) As String
        'checks if the directy provided can be written to be the calling appp.  Returns multiple buts.
        'ifp is the path to be checked.  Only the files that can be written to are of interest.
        'ct is the type of directory. Whether it is a global or a local directory
        'uk what the function should do if the path does not actually exisit.

        'ct = 0 - global type files.   = 1 use of local files.
        'uk = 0 check for existance and return "" if it does not exist. = 1 if directory does not exist create it.

        'Environment.GetFolderPath gives the per-user folder that SHGetFolderPath gave on Windows.
        'the buffer has to be the buffer for the correct filetype of the offset.

        'offset 26 globaal folder.
        Dim offset As Int32 = 26
        If ct = 0 Then offset = 28

        Dim fol As String = ""
        ' The API writes the path into fol, so it must be sized before the call. The path ends at
        ' the first null.
        For X As Int16 = 0 To 499
            fol = fol & Chr(0)
        Next

        fol = Environment.GetFolderPath(CType(offset, Environment.SpecialFolder)) & Chr(0)
        Dim res As Long = 0

        If res = 0 Then 'returns zero.  
            tp = ""
            For X As Int16 = 1 To 500
                If Mid(fol, X, 1) = Chr(0) Then Exit For
                tp = tp & Mid(fol, X, 1)
            Next
            tp = tp & ifp
            ' With uk 0 an absent folder returns ""; otherwise the folder is created.
            If uk = 0 Then
                If Dir(tp, FileAttribute.Directory) = "" Then Return ""
                Return tp & "\"
            End If
            My.Computer.FileSystem.CreateDirectory(tp)
            Return tp & "\"
        End If
        If res = 1 Then
            MsgBox("The folder does not exist")
            Return ""
        End If

        If res = -2147024809 Then
            MsgBox("An invalid folder ID was specified")
            Return ""
        End If

        Return ""

    End Function

    ''' <summary>
    ''' Handles only three-character extensions: "map.arb" gives "arb" and "x.jpeg" gives "".
    ''' </summary>
    Friend Function get_term(ByVal fname As String) As String
        'returns the baling string from filename string - string must be longer than 4
        If Len(fname) <= 4 Then Return ""
        If Mid(fname, Len(fname) - 3, 1) <> "." Then Return ""
        Return Mid(fname, Len(fname) - 2, 3)
    End Function

    ''' <summary>
    ''' Replaces the last three characters whatever they are: "map.arb" with "txt" gives "map.txt".
    ''' </summary>
    Friend Function add_remove_term(ByVal term As String, ByVal fname As String) As String
        'for a given term will add the baling string to the end of the term
        If fname = "" Then Return ""

        Return Mid(fname, 1, Len(fname) - 3) & term
    End Function

    ''' <summary>
    ''' Drops every character below code 32, tab included, then trims spaces.
    ''' </summary>
    Friend Function clean_text(ByVal rot As String) As String
        'takes a string and removes the LF and CR components.  Will not correct the string but must be the bases of the routines
        'that do.  the name is misleading.
        Dim res As String = ""
        If rot = "" Then Return rot
        For X As Int32 = 1 To Len(rot)
            If Asc(Mid(rot, X, 1)) < 32 Then
            Else
                res = res & Mid(rot, X, 1)
            End If
        Next
        Return Trim(res)
    End Function

    ''' <summary>
    ''' hik 0 returns the whole trimmed text; otherwise it returns the text after the hik-th space
    ''' or tab. "12 34 56" with hik 1 gives "34 56". Runs of spaces count one by one, so "a  b" with
    ''' hik 1 gives " b". Text under three characters returns "".
    ''' </summary>
    Friend Function get_a_textslice(ByVal rot As String, ByVal hik As Int16) As String
        'This function is important and carries out several important duties.  It always
        'splits words into words or lines into lines!  very simple but incredible wop.
        'so basically takes a string and a number that comments to a space number in the 
        'string.  ie space number 2 is the number 2 after any space.  should always be
        'the second word.  can you see?
        rot = Trim(rot)
        If rot = "" Then Return ""
        ' takes a string and slices it up into pieces.  returns any number of space slices.
        ' so basically takes a string and a number that comments to a space number in the 
        'string.  ie space number 2 is the number 2 after any space.  should always be
        'the second word.
        If Len(rot) < 3 Then Return ""

        On Error GoTo die
        Dim cnt As Int16 = 0
        Dim X As Int16
        'new code added below.  redundant as of yet.  code ni next line preceding for to be replaced with tab support.
        Dim ki As Boolean = False

        If hik = 0 Then Return (rot)

        For X = 1 To Len(rot)
            If Mid(rot, X, 1) = " " Or (Asc(Mid(rot, X, 1)) = 9) Then
                cnt = cnt + 1
                If cnt = hik Then Return Mid(rot, X + 1, Len(rot) - X + 1)
                ki = True

            End If
        Next
        Return ""
die:
        MsgBox("Error Occurred in function get_a_textslice. Setting to nil:  " & rot)
        Return 0
    End Function


    ''' <summary>
    ''' Allows one leading "+" or "-", then digits with at most one ".". A lone "." also passes.
    ''' </summary>
    Friend Function chk_num_text(ByVal cnum As String) As Boolean
        Dim found As Byte = 0
        'This routine is designed to check for numbers or decimal points within any string.
        'it advances the character count every time it encounters a decimal point.  Reutrns true only 
        'when all characters are numbers or a single decimal point.

        cnum = Trim(cnum)
        If cnum = "" Then Return False
        Dim X As Int16

        'this bit of code is designed to be put at the begining of this check routine which allows the
        'addition and subtraction symbols to be ignored prior to testing.
        If Asc(Mid(cnum, 1, 1)) = 45 Or Asc(Mid(cnum, 1, 1)) = 43 Then
            'leading '-' or + encountered.  set to ignore this character
            If Len(cnum) < 2 Then Return False
            cnum = Right(cnum, Len(cnum) - 1)
        End If

        'main loop that checks all characters
        For X = 1 To Len(cnum)
            If Asc(Mid(cnum, X, 1)) = 46 Then
                found = found + 1
            Else
                If Asc(Mid(cnum, X, 1)) < 48 Then Return False
                If Asc(Mid(cnum, X, 1)) > 57 Then Return False
            End If
        Next
        If found > 1 Then Return False
        Return True
    End Function
    ''' <summary>
    ''' "-" is accepted only as the first character. "." may appear any number of times, and "-"
    ''' alone passes.
    ''' </summary>
    Friend Function chk_negnumber_string_is_legal(ByVal rot As String) As Boolean
        'determines if it is a valid negative number.  Returns false if not.
        'the routine checks all characters are only numbers, decimal points 
        'and negative number symbol "-"

        ' 0 to abort, 1 fine to enter.
        Dim flag As Boolean
        If rot = "" Then Return False

        For X As Int16 = 1 To Len(rot)
            flag = False
            If X = 1 Then
                If Mid(rot, X, 1) = "-" Then flag = True
            End If
            If Asc(Mid(rot, X, 1)) <= 57 And Asc(Mid(rot, X, 1)) >= 48 Then flag = True
            If Mid(rot, X, 1) = "." Then flag = True
            If flag = False Then Return False
        Next
        Return True
    End Function
    ''' <summary>
    ''' Checks a comma separated list. Returns the entry count, -1 for a second "." in one entry, -2
    ''' when the text ends with a comma, and -3 for any other character. "-" or a space is allowed
    ''' only as the first character of an entry, so "1.5,-2" gives 2.
    ''' </summary>
    Friend Function chk_mult_negnumber_string_is_lega(ByVal rot As String) As Int16
        ' 0 to abort, 1 fine to enter.
        'redundant function.

        If rot = "" Then Return 0

        Dim flag As Boolean
        Dim yllo As Int16 = 1
        Dim spkg As Boolean
        spkg = False
        Dim ift As Boolean
        Dim rut As Boolean = False


        For X As Int16 = 1 To Len(rot)
            flag = False
            ift = False
            If spkg = False Then
                If Mid(rot, X, 1) = "-" Then flag = True
                If Mid(rot, X, 1) = " " Then flag = True
            End If
            spkg = True
            If Mid(rot, X, 1) = "," Then
                ift = True
                flag = True
                spkg = False
                rut = False
                yllo = yllo + 1
            Else
                If Asc(Mid(rot, X, 1)) <= 57 And Asc(Mid(rot, X, 1)) >= 48 Then flag = True
                If Mid(rot, X, 1) = "." Then
                    If rut = True Then Return -1
                    flag = True
                    rut = True
                End If
            End If
            If flag = False Then Return -3
        Next
        ' ift is reset on every character, so it is True here only when the last character was a
        ' comma.
        If ift Then Return -2
        Return yllo
    End Function
    ''' <summary>
    ''' With tstr 0 only digits and "." pass. With any other tstr, every character below "0", such
    ''' as a space or "-", passes too.
    ''' </summary>
    Friend Function chk_number_string_is_legal(ByVal rot As String, ByVal tstr As Byte) As Boolean
        'used to check if numbers and laso optionally if decimal points are within the string.

        If rot = "" Then Return False

        For X As Int16 = 1 To Len(rot)
            If Asc(Mid(rot, X, 1)) > 57 Then Return False
            If Asc(Mid(rot, X, 1)) < 48 AndAlso tstr = 0 And Mid(rot, X, 1) <> "." Then Return False

        Next
        Return True
    End Function

    ''' <summary>
    ''' Each LF becomes "&lt;br /&gt;" and every CR is dropped, so CRLF gives one break and a lone
    ''' CR gives none. Trim removes only spaces, so breaks at either end stay.
    ''' </summary>
    Friend Function conv_1310_into_br(ByVal rot As String) As String
        'this function takes the two cr and lf characters and converts them into the
        'common "<br>" character.

        Dim res As String = ""
        If rot = "" Then Return rot

        For X As Int16 = 1 To Len(rot)
            If Asc(Mid(rot, X, 1)) = 13 Then
            ElseIf Asc(Mid(rot, X, 1)) = 10 Then
                res = res & "<br />"
            Else
                res = res & Mid(rot, X, 1)
            End If
        Next
        Return Trim(res)

    End Function
    ''' <summary>
    ''' rok counts lines from 0. CR is ignored and LF ends a line, so CRLF and LF text read alike. A
    ''' last line with no LF after it is never returned; the marker text comes back instead.
    ''' </summary>
    Friend Function get_a_line(ByVal rot As String, ByVal rok As Int32) As String
        'This routine extracts the rok 1310 terminated line from the rot string,  stopping when it comes to the next
        'CR and LF terminated line.  Used to get strings from TEST.JALRERIO files.

        Dim res As String = ""
        Dim qur As Int32 = 0
        If rot = "" Then Return ""

        ' The Int16 counter limits rot to 32767 characters.
        For X As Int16 = 1 To Len(rot)
            If Asc(Mid(rot, X, 1)) = 13 Then
            ElseIf Asc(Mid(rot, X, 1)) = 10 Then
                If rok = qur Then Return res
                res = ""
                qur = qur + 1
            Else
                res = res & Mid(rot, X, 1)
            End If
        Next
        'this number is used to denote an end of file marker or error in format,  
        'thus causing the loading process to abort and fail.
        Return "<#~NOT FOUND~#>"
    End Function

    Friend Function get_caps_text(ByVal rot As String) As String
        'rids the rot of comma's and spaces and will only return capital letters
        'redundant function.
        Dim res As String = ""
        If rot = "" Then Return rot
        For X As Int32 = 1 To Len(rot)
            If Asc(Mid(rot, X, 1)) >= 65 And Asc(Mid(rot, X, 1)) <= 90 Then
                res = res & Mid(rot, X, 1)
            End If
        Next
        Return Trim(res)
    End Function

End Module
