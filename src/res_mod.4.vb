' Draws entities through late-bound calls on mospace: closed and open lightweight polylines,
' rectangles, triangles, single bulged segments and closed splines. It also rotates and notches
' point rows in preview_plot_array, prompts for a centre point, and splits filter strings on
' underscores. Each drawing routine stores its name in plot_error_item and moves plot_error_type
' through numbered stages. Its On Error handler just exits, so a non-zero plot_error_type
' afterwards names the stage that failed, and 0 means success. update_array can mark rows with
' -1,-1, and draw_spline_array skips any row marked that way.
Option Strict Off
Option Explicit On

Imports VB = Microsoft.VisualBasic
Imports System.Reflection
Partial Module res_mod

#Region "Var Declarations"

    ''' <summary>
    ''' Both are Double; send_prompt sets them to the last picked point, separately from picked_x
    ''' and picked_y.
    ''' </summary>
    Friend org_prompt_x, org_prompt_y As Double

    Friend plot_tag As String
    Friend plot_name As String
    ''' <summary>
    ''' Highest index of filter_text that get_code searches, inclusive.
    ''' </summary>
    Friend filter_text_fc As Byte

    ''' <summary>
    ''' Number of points scatterr reads from plxy_array.
    ''' </summary>
    Friend plxy_count As Integer
    ''' <summary>
    ''' Cleared at the start of each send_prompt call and set True only after a point is read, so a
    ''' failed or cancelled pick never leaves a stale True.
    ''' </summary>
    Friend prompt_return As Boolean

    ''' <summary>
    ''' Late-bound; GetPoint is resolved at run time, which Option Strict Off allows.
    ''' </summary>
    Friend acadUtil As Object


#End Region

    ''' <summary>
    ''' Flattens the first plxy_count points of plxy_array (x in row 0, y in row 1) into x,y pairs
    ''' and adds them as one closed polyline; a non-zero wiggy gives every segment that constant
    ''' width.
    ''' </summary>
    Friend Sub scatterr(ByVal wiggy As Single)

        plot_error_item = "Draw Automation Merged RPA Line"
        plot_error_type = 1

        ' Upper bound 2*count leaves one spare slot, e.g. 3 points give 7 elements, trimmed to 6
        ' by the ReDim Preserve below.
        Dim plxy(plxy_count * 2) As Double
        Dim plcount As Short


        On Error GoTo scoot_now


        plcount = 0
        For dec = 0 To plxy_count - 1
            plxy(plcount) = plxy_array(0, dec)
            plxy(plcount + 1) = plxy_array(1, dec)
            plcount = plcount + 2
        Next dec

        ' Trimming drops the spare slot so no trailing zero is read as a stray coordinate.
        ReDim Preserve plxy(plcount - 1)


        plot_error_type = 2


        anObj = mospace.Addlightweightpolyline(plxy)
        anObj.closed = True

        plot_error_type = 7

        If wiggy <> 0 Then

            ' plcount/2 is the vertex count, e.g. 6 values give vertices 0 to 2; a closed polyline
            ' has one segment per vertex, so each gets the width.
            For dec = 0 To ((plcount / 2) - 1)
                anObj.setwidth(dec, wiggy, wiggy)
            Next dec

            plot_error_type = 9
            anObj.update()

        End If



        plot_error_type = 3

        anObj.linetype = "bylayer"

        plot_error_type = 0

        Exit Sub

scoot_now:

    End Sub

    ''' <summary>
    ''' Same flattening as scatterr, but from the first wollop rows of preview_plot_array (x in
    ''' column 0, y in column 1), and the polyline is left open.
    ''' </summary>
    Friend Sub draw_poly_array_22(ByVal wollop As Short, ByVal wiggy As Single)

        plot_error_item = "Draw Automation Poly Line Array 22"
        plot_error_type = 1

        Dim plxy(wollop * 2) As Double
        Dim plcount As Short


        On Error GoTo scoot_now


        plcount = 0
        For dec = 0 To wollop - 1
            plxy(plcount) = preview_plot_array(dec, 0)
            plxy(plcount + 1) = preview_plot_array(dec, 1)
            plcount = plcount + 2
        Next dec

        ReDim Preserve plxy(plcount - 1)


        plot_error_type = 2


        anObj = mospace.Addlightweightpolyline(plxy)


        plot_error_type = 7

        If wiggy <> 0 Then

            For dec = 0 To ((plcount / 2) - 1)
                anObj.setwidth(dec, wiggy, wiggy)
            Next dec

            plot_error_type = 9
            anObj.update()

        End If



        plot_error_type = 3

        anObj.linetype = "bylayer"

        plot_error_type = 0

        Exit Sub

scoot_now:

    End Sub

    ''' <summary>
    ''' Returns a fixed label for each cx and bv in 0..1 with gt in 0..3; with bv 1 the result
    ''' ignores cx, and with bv 0, cx 0 gives comma-joined triples where cx 1 gives single letters.
    ''' Anything outside those ranges falls through to the empty return.
    ''' </summary>
    Friend Function geta(ByVal cx As Byte, ByVal bv As Byte, ByVal gt As Byte) As String
        If cx = 0 Then
            If bv = 0 Then
                If gt = 0 Then Return "A1,A2,A3"
                If gt = 1 Then Return "B1,B2,B3"
                If gt = 2 Then Return "C1,C2,C3"
                If gt = 3 Then Return "U"
            End If
            If bv = 1 Then
                If gt = 0 Then Return "AA"
                If gt = 1 Then Return "A"
                If gt = 2 Then Return "Z"
                If gt = 3 Then Return "ZZ"
            End If



        End If
        If cx = 1 Then
            If bv = 0 Then
                If gt = 0 Then Return "A"
                If gt = 1 Then Return "B"
                If gt = 2 Then Return "C"
                If gt = 3 Then Return "U"
            End If
            If bv = 1 Then
                If gt = 0 Then Return "AA"
                If gt = 1 Then Return "A"
                If gt = 2 Then Return "Z"
                If gt = 3 Then Return "ZZ"
            End If

        End If
        Return ""
    End Function

    ''' <summary>
    ''' sl_x2 and sl_y2 are width and height offsets from the corner (sl_x, sl_y), not a second
    ''' corner; e.g. (1,1,4,2) gives (1,1),(5,1),(5,3),(1,3). Width wibby is set on all four
    ''' segments even when zero.
    ''' </summary>
    Friend Sub draw_recta(ByVal sl_x As Double, ByVal sl_y As Double, ByVal sl_x2 As Double, ByVal sl_y2 As Double, ByVal wibby As Double)

        plot_error_item = "Draw Automation Poly Line"
        plot_error_type = 1

        Dim plxy(7) As Double


        On Error GoTo scoot_now


        plxy(0) = sl_x : plxy(1) = sl_y
        plxy(2) = sl_x + sl_x2 : plxy(3) = sl_y
        plxy(4) = sl_x + sl_x2 : plxy(5) = sl_y + sl_y2
        plxy(6) = sl_x : plxy(7) = sl_y + sl_y2


        plot_error_type = 2


        anObj = mospace.Addlightweightpolyline(plxy)
        plot_error_type = 7
        anObj.closed = True

        For dec = 0 To 3
            anObj.setwidth(dec, wibby, wibby)
        Next dec

        plot_error_type = 9
        anObj.update()

        plot_error_type = 3
        anObj.linetype = "bylayer"
        plot_error_type = 0
        Exit Sub

scoot_now:


    End Sub

    ''' <summary>
    ''' The base runs from (sl_x, sl_y) along x for sl_x2 and the apex sits above its midpoint at
    ''' height sl_y2, e.g. (0,0,4,3) gives (0,0),(4,0),(2,3).
    ''' </summary>
    Friend Sub draw_tri(ByVal sl_x As Double, ByVal sl_y As Double, ByVal sl_x2 As Double, ByVal sl_y2 As Double, ByVal wibby As Double)
        plot_error_item = "Draw Automation Poly Line"
        plot_error_type = 1

        Dim plxy(5) As Double


        On Error GoTo scoot_now


        plxy(0) = sl_x : plxy(1) = sl_y
        plxy(2) = sl_x + sl_x2 : plxy(3) = sl_y
        plxy(4) = sl_x + (sl_x2 / 2) : plxy(5) = sl_y + sl_y2


        plot_error_type = 2


        anObj = mospace.Addlightweightpolyline(plxy)
        plot_error_type = 7
        anObj.closed = True

        For dec = 0 To 2
            anObj.setwidth(dec, wibby, wibby)
        Next dec

        plot_error_type = 9
        anObj.update()

        plot_error_type = 3
        anObj.linetype = "bylayer"
        plot_error_type = 0
        Exit Sub

scoot_now:
    End Sub

    ''' <summary>
    ''' Unlike draw_recta, sl_x2 and sl_y2 here are the absolute end point; the one segment tapers
    ''' from wibby to wibby2 and is curved by bulgo, where 0 keeps it straight.
    ''' </summary>
    Friend Sub draw_polyline(ByVal sl_x As Double, ByVal sl_y As Double, ByVal sl_x2 As Double, ByVal sl_y2 As Double, ByVal wibby As Double, ByVal wibby2 As Double, ByVal bulgo As Single)

        plot_error_item = "Draw Automation Poly Line"
        plot_error_type = 1

        Dim plxy(3) As Double


        On Error GoTo scoot_now


        plxy(0) = sl_x : plxy(1) = sl_y
        plxy(2) = sl_x2 : plxy(3) = sl_y2

        plot_error_type = 2
        anObj = mospace.Addlightweightpolyline(plxy)

        plot_error_type = 7
        anObj.setwidth(0, wibby, wibby2)

        plot_error_type = 8
        anObj.setbulge(0, bulgo)

        plot_error_type = 9
        anObj.update()

        plot_error_type = 3
        anObj.linetype = "bylayer"

        plot_error_type = 0

        Exit Sub

scoot_now:

    End Sub

    ''' <summary>
    ''' Builds a closed spline through the unmarked rows offset..offset+359 of preview_plot_array,
    ''' reading columns zof and zof+1 and shifting each point by (sl_x, sl_y).
    ''' </summary>
    Friend Sub draw_spline_array(ByVal sl_x As Double, ByVal sl_y As Double, ByVal akle As Single, ByVal offset As Short, ByVal zof As Short)

        plot_error_item = "Draw Automation Spline Array"
        plot_error_type = 1


        Dim plcount As Short

        On Error GoTo scoot_now

        ' 1110 slots hold 370 xyz points, more than the 360 rows plus the closing repeat need (at
        ' most 1083 values).
        Dim plxy(1109) As Double
        Dim plx, ply As Double

        ' A single subtraction wraps values below 720 into 0..359; e.g. akle 0 becomes 270, and
        ' the negated sin and cos then give xxy = 1 and yyx about 0.
        akle = akle + 270
        If akle >= 360 Then akle = akle - 360

        Dim xxy, yyx As Single
        ' The constant converts degrees to radians.
        xxy = Math.Sin(akle * 0.017453292519943295) * -1
        yyx = Math.Cos(akle * 0.017453292519943295) * -1

        ' The same vector serves as start and end tangent, so the curve leaves and returns in one
        ' direction.
        startPoint(0) = xxy
        startPoint(1) = yyx
        startPoint(2) = 0
        endPoint(0) = xxy
        endPoint(1) = yyx
        endPoint(2) = 0


        For dec = offset To offset + 359

            ' A row with both coordinates -1 is a gap marker and is left out.
            If preview_plot_array(dec, 0 + zof) = -1 And preview_plot_array(dec, 1 + zof) = -1 Then

            Else
                plx = sl_x + preview_plot_array(dec, 0 + zof)
                ply = sl_y + preview_plot_array(dec, 1 + zof)

                plxy(plcount) = plx
                plxy(plcount + 1) = ply
                plxy(plcount + 2) = 0
                plcount = plcount + 3

            End If

        Next dec


        'close spline
        plxy(plcount) = plxy(0)
        plxy(plcount + 1) = plxy(1)
        plxy(plcount + 2) = plxy(2)
        plcount = plcount + 3


        'Shrink array
        ReDim Preserve plxy(plcount - 1)
        plot_error_type = 2


        anObj = mospace.AddSpline(plxy, startPoint, endPoint)
        plot_error_type = 3
        anObj.linetype = "bylayer"
        plot_error_type = 0
        Exit Sub

scoot_now:

    End Sub

    ''' <summary>
    ''' Rotates each unmarked row of the 360-row window at offset by akle degrees about the origin:
    ''' each point becomes bearing and distance, akle is added, and get_xy turns it back, leaving
    ''' the result in pixel_x and pixel_y. indexx picks the column pair. With frill non-zero a
    ''' counter ex cycles 0..30 over the rows and picks rows to notch or record.
    ''' </summary>
    Friend Sub update_array(ByVal akle As Double, ByVal offset As Short, ByVal frill As Byte, ByVal indexx As Byte)

        Dim ins As Byte

        ' With frill 0 the 36 inset slots are kept and ex stays 0, so none of the ex branches
        ' below can fire.
        If frill <> 0 Then
            For ins = 0 To 35
                inset_plot(ins, 0) = 0
                inset_plot(ins, 1) = 0
            Next ins
        End If

        ins = 0
        Dim ex As Byte

        Dim ak As Double
        Dim di As Double

        ex = 0

        For dec = offset To offset + 359
            If preview_plot_array(dec, 0 + indexx) = -1 And preview_plot_array(dec, 1 + indexx) = -1 Then

            Else
                ak = get_bearingz(0, 0, preview_plot_array(dec, 0 + indexx), preview_plot_array(dec, 1 + indexx))
                ' Rounding to three places and replacing NaN with 0 keeps NaN out of the array.
                ak = Math.Round(ak, 3)
                If Double.IsNaN(ak) Then
                    ak = 0
                End If

                di = get_distance(0, 0, preview_plot_array(dec, 0 + indexx), preview_plot_array(dec, 1 + indexx))
                di = Math.Round(di, 3)
                If Double.IsNaN(di) Then
                    di = 0
                End If

                ak = ak + akle
                ' One wrap only, so ak + akle must stay below 720 to land in 0..359.
                If ak >= 360 Then ak = ak - 360

                get_xy(ak, di, di, di, di, 3) 'pixel x2,y2

                If Double.IsNaN(pixel_x) Then
                    pixel_x = 0
                End If
                If Double.IsNaN(pixel_y) Then
                    pixel_y = 0
                End If
                preview_plot_array(dec, 0 + indexx) = pixel_x
                preview_plot_array(dec, 1 + indexx) = pixel_y


                'IF OUTSET OR BOXES THEN KEEP FRAME CLOSEST TO PLAN
                If ex = 15 Then
                    ' pixel_x briefly holds a fifth of the distance, pulling the point in to 80%
                    ' of its radius, e.g. 10 becomes 8; get_xy then overwrites pixel_x and
                    ' pixel_y.
                    pixel_x = di / 5
                    di = di - pixel_x
                    If di < 0 Then
                        di = 0.01
                    End If
                    get_xy(ak, di, di, di, di, 3)
                    ' frill 1 replaces the row with the pulled-in point; frill 2 keeps the rotated
                    ' row and records the pulled-in point instead.
                    If frill = 1 Then
                        preview_plot_array(dec, 0 + indexx) = pixel_x
                        preview_plot_array(dec, 1 + indexx) = pixel_y
                    End If
                    If frill = 2 Then
                        inset_plot(ins, 0) = pixel_x
                        inset_plot(ins, 1) = pixel_y
                        ins = ins + 1
                    End If
                End If

                ' With frill 2 each 31-row cycle records up to three points (ex 12, 15, 18); 360
                ' rows hold 12 such cycles, the last ending on row 359, filling exactly the 36
                ' slots cleared above.
                If ex = 12 Or ex = 18 Then
                    If frill = 2 Then
                        inset_plot(ins, 0) = preview_plot_array(dec, 0 + indexx)
                        inset_plot(ins, 1) = preview_plot_array(dec, 1 + indexx)
                        ins = ins + 1
                    End If
                End If

                ' With frill 1, rows 13, 14, 16 and 17 of each cycle become gap markers; with row
                ' 15 pulled in, the spline drawn later dips inward between rows 12 and 18.
                If ex = 13 Or ex = 17 Then
                    If frill = 1 Then
                        preview_plot_array(dec, 0 + indexx) = -1
                        preview_plot_array(dec, 1 + indexx) = -1
                    End If
                End If

                If ex = 14 Or ex = 16 Then
                    If frill = 1 Then
                        preview_plot_array(dec, 0 + indexx) = -1
                        preview_plot_array(dec, 1 + indexx) = -1
                    End If
                End If


            End If
            ' The counter advances even on skipped rows, so the cycle stays tied to row position.
            If frill <> 0 Then
                ex = ex + 1
                If ex > 30 Then
                    ex = 0
                End If
            End If
        Next dec


    End Sub

    ''' <summary>
    ''' messa 0, 1 or 2 picks the prompt text, with plot_tag and plot_name shown for 0.
    ''' </summary>
    Private Sub send_prompt(ByVal messa As Short)

        prompt_return = False

        Dim angle As String = ""

        On Error GoTo scoot

        If messa = 0 Then
            angle = nl & nl & "Pick Centre for Object: " & plot_tag & "  " & plot_name & "   [press Esc to cancel]..."
        End If
        If messa = 1 Then
            angle = nl & nl & "Pick New Centre Position for First Object.   [press Esc to cancel]..."
        End If
        If messa = 2 Then
            angle = nl & nl & "Pick Centre Position for Next Multiple Object.   [press Esc to cancel]..."
        End If

        plot_error_type = 2

        Dim Var As Object
        ' Any error raised here, such as by a cancelled pick, jumps to scoot and leaves
        ' prompt_return False.
        Var = acadUtil.GetPoint(, angle)

        ' Only x (index 0) and y (index 1) of the returned point are kept.
        picked_x = Var(0)
        picked_y = Var(1)

        org_prompt_x = Var(0)
        org_prompt_y = Var(1)

        prompt_return = True
        plot_error_type = 0

        Exit Sub

scoot:

        prompt_return = False

    End Sub

    ''' <summary>
    ''' Zeros ds_columnz_pref_hold and loads default column codes into slots 0..29 in the marked
    ''' groups; column_total must be at least 30, since there is no error handler. Codes 11 and 26
    ''' are not placed, and 4 goes last.
    ''' </summary>
    Friend Sub set_def_fc()

        Dim lfc As Short
        For lfc = 0 To column_total - 1
            ds_columnz_pref_hold(lfc) = 0
        Next lfc

        'ASSET
        ds_columnz_pref_hold(0) = 1
        ds_columnz_pref_hold(1) = 2
        ds_columnz_pref_hold(2) = 3

        ds_columnz_pref_hold(3) = 5
        ds_columnz_pref_hold(4) = 6
        ds_columnz_pref_hold(5) = 7
        ds_columnz_pref_hold(6) = 8
        ds_columnz_pref_hold(7) = 9
        ds_columnz_pref_hold(8) = 10
        ds_columnz_pref_hold(9) = 50

        'LIFE
        ds_columnz_pref_hold(10) = 12
        ds_columnz_pref_hold(11) = 13
        ds_columnz_pref_hold(12) = 14
        ds_columnz_pref_hold(13) = 15
        ds_columnz_pref_hold(14) = 16
        ds_columnz_pref_hold(15) = 17
        ds_columnz_pref_hold(16) = 18
        ds_columnz_pref_hold(17) = 19
        ds_columnz_pref_hold(18) = 20
        ds_columnz_pref_hold(19) = 21
        ds_columnz_pref_hold(20) = 22
        ds_columnz_pref_hold(21) = 23
        ds_columnz_pref_hold(22) = 24
        ds_columnz_pref_hold(23) = 25
        ds_columnz_pref_hold(24) = 27
        ds_columnz_pref_hold(25) = 28
        ds_columnz_pref_hold(26) = 29
        ds_columnz_pref_hold(27) = 30
        ds_columnz_pref_hold(28) = 31

        'NONE
        ds_columnz_pref_hold(29) = 4

    End Sub

    ''' <summary>
    ''' Passes the whole string to get_filly_text with selector 1 and returns its result.
    ''' </summary>
    Friend Function get_nammy(ByVal fg As String) As String
        'BREAKS DOWN ALL FILTER INFORMATION
        get_nammy = get_filly_text(1, fg)
    End Function

    ''' <summary>
    ''' Linear search for an exact match in filter_text(0..filter_text_fc), returning the index as a
    ''' Byte. With no match the message shows the loop counter, then filter_text_fc + 1, and 0 comes
    ''' back, so 0 means the first entry or not found.
    ''' </summary>
    Friend Function get_code(ByVal fg As String) As Byte
        Dim lfc As Short
        For lfc = 0 To filter_text_fc
            If fg = filter_text(lfc) Then Return lfc
        Next lfc
        MsgBox("Internal error in get_code   /" & fg & "/   " & lfc)
        Return 0
    End Function

    ''' <summary>
    ''' Splits the text from get_true_filter on underscores and returns field fil, counting from the
    ''' text before the first underscore. For _ES&amp;_W&amp;|, fil 0 gives an empty string, 1 gives
    ''' ES&amp;, and 2 or more gives W&amp;|, as the loop ends without an early return.
    ''' </summary>
    Friend Function get_entry(ByVal fg As String, ByVal fil As Short) As String
        '_ES&_W&|
        fg = get_true_filter(fg)
        Dim lfc As Short
        Dim byt As String = ""
        For lfc = 1 To Len(fg)
            If Mid(fg, lfc, 1) = "_" Then
                fil = fil - 1
                If fil < 0 Then Return byt
                byt = ""
            Else
                byt = byt & Mid(fg, lfc, 1)
            End If
        Next lfc
        Return byt
    End Function

    ''' <summary>
    ''' Returns True at the first of fields 0..cnt_fi(fg)-1 whose code is non-zero; fields equal to
    ''' filter_text(0) or unknown count as not live, and unknown ones also raise get_code's message.
    ''' </summary>
    Friend Function chk_live_fields(ByVal fg As String) As Boolean
        Dim lfc As Short
        For lfc = 0 To cnt_fi(fg) - 1
            If get_code(get_entry(fg, lfc)) <> 0 Then Return True
        Next lfc
        Return False
    End Function


End Module
