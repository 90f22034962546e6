' Builds the validation message catalogue for tree records. It fills one 161-row lookup,
' line_error_lu, with three integer codes per row, plus three string tables: field names, problem
' messages and context phrases. Column 0 of every row stays within 0–35, the indexes filled in
' line_error_text; column 1 stays within 0–23 for line_error_text2; column 2 stays within 0–22 for
' line_error_text3. So each row pairs one field, one message and one context phrase. Everything is
' set by plain assignment inside set_all_ez, so these values are present only once that sub has
' run. Option Strict Off permits implicit narrowing conversions and late binding throughout the
' file.
Option Strict Off
Imports Microsoft.Win32
Imports System
Imports System.Drawing.Printing
Imports Microsoft.VisualBasic
Imports System.Drawing
Imports System.ComponentModel
Imports System.Windows.Forms

Partial Friend Class Form1
    Inherits System.Windows.Forms.Form

    ''' <summary>
    ''' Takes no input and has no branches, so every call writes the same values. line_error_lu is
    ''' indexed (column, row): the first index 0–2 picks the field, message or context column, and
    ''' the second is the error number 0–160. The arrays must therefore allow index 2 by 160, and
    ''' the text tables 35, 23 and 22. Otherwise an IndexOutOfRangeException stops the sub partway
    ''' and every later assignment is skipped.
    ''' </summary>
    Private Sub set_all_ez()
        'ez error construction
        line_error_lu(0, 0) = 0
        ' Row 0 is (0, 11, 0): the Tag field with message 11, the number-format complaint that
        ' suggests disabling pure number checking when tags contain letters.
        line_error_lu(1, 0) = 11
        line_error_lu(2, 0) = 0
        ' Across rows 0–31 the field code equals the row number, except row 15, which points at
        ' field 13. Most of these rows pair message 12 with a context phrase naming the plotting
        ' that needs the field.
        line_error_lu(0, 1) = 1
        line_error_lu(1, 1) = 12
        line_error_lu(2, 1) = 13
        ' Row 2 is (2, 2, 0): Diameter with message 2, whose text ends in "range of ", paired with
        ' context entry 0.
        line_error_lu(0, 2) = 2
        line_error_lu(1, 2) = 2
        line_error_lu(2, 2) = 0
        ' Row 3 is (3, 12, 1): Height, message 12, context 1, the 'Text Line' plotting.
        line_error_lu(0, 3) = 3
        line_error_lu(1, 3) = 12
        line_error_lu(2, 3) = 1
        line_error_lu(0, 4) = 4
        line_error_lu(1, 4) = 12
        line_error_lu(2, 4) = 13
        line_error_lu(0, 5) = 5
        line_error_lu(1, 5) = 12
        line_error_lu(2, 5) = 13
        line_error_lu(0, 6) = 6
        line_error_lu(1, 6) = 12
        line_error_lu(2, 6) = 13
        line_error_lu(0, 7) = 7
        line_error_lu(1, 7) = 12
        line_error_lu(2, 7) = 13
        line_error_lu(0, 8) = 8
        line_error_lu(1, 8) = 12
        line_error_lu(2, 8) = 13
        line_error_lu(0, 9) = 9
        line_error_lu(1, 9) = 12
        line_error_lu(2, 9) = 7
        line_error_lu(0, 10) = 10
        line_error_lu(1, 10) = 12
        line_error_lu(2, 10) = 17
        line_error_lu(0, 11) = 11
        line_error_lu(1, 11) = 12
        line_error_lu(2, 11) = 13
        line_error_lu(0, 12) = 12
        line_error_lu(1, 12) = 12
        line_error_lu(2, 12) = 13
        line_error_lu(0, 13) = 13
        line_error_lu(1, 13) = 12
        line_error_lu(2, 13) = 1
        ' Row 14 pairs the RPR override field with message 5, the generic illegal-characters text,
        ' and context 0.
        line_error_lu(0, 14) = 14
        line_error_lu(1, 14) = 5
        line_error_lu(2, 14) = 0
        ' Row 15 repeats field 13 (Lower Canopy Height) with message 13 rather than the message 12
        ' used by row 13.
        line_error_lu(0, 15) = 13
        line_error_lu(1, 15) = 13
        line_error_lu(2, 15) = 1
        ' Rows 16 and 17 cover the X and Y position fields, both with context 15, automatic
        ' plotting of X/Y positions.
        line_error_lu(0, 16) = 16
        line_error_lu(1, 16) = 12
        line_error_lu(2, 16) = 15
        line_error_lu(0, 17) = 17
        line_error_lu(1, 17) = 12
        line_error_lu(2, 17) = 15
        ' Row 18 is the Canopy field with message 3, the warning that fewer than 3 valid canopy
        ' extents were found.
        line_error_lu(0, 18) = 18
        line_error_lu(1, 18) = 3
        line_error_lu(2, 18) = 0
        line_error_lu(0, 19) = 19
        line_error_lu(1, 19) = 12
        line_error_lu(2, 19) = 3
        line_error_lu(0, 20) = 20
        line_error_lu(1, 20) = 12
        line_error_lu(2, 20) = 1
        line_error_lu(0, 21) = 21
        line_error_lu(1, 21) = 13
        line_error_lu(2, 21) = 1
        ' Row 22 pairs the TPO field with message 7, which states only that plot settings require
        ' the definition, so its context is 0.
        line_error_lu(0, 22) = 22
        line_error_lu(1, 22) = 7
        line_error_lu(2, 22) = 0
        line_error_lu(0, 23) = 23
        line_error_lu(1, 23) = 12
        line_error_lu(2, 23) = 1
        ' Rows 24–31 give the eight ultimate crown spread fields (24–31) message 12 with context
        ' 16, the ultimate canopy line plotting.
        line_error_lu(0, 24) = 24
        line_error_lu(1, 24) = 12
        line_error_lu(2, 24) = 16
        line_error_lu(0, 25) = 25
        line_error_lu(1, 25) = 12
        line_error_lu(2, 25) = 16
        line_error_lu(0, 26) = 26
        line_error_lu(1, 26) = 12
        line_error_lu(2, 26) = 16
        line_error_lu(0, 27) = 27
        line_error_lu(1, 27) = 12
        line_error_lu(2, 27) = 16
        line_error_lu(0, 28) = 28
        line_error_lu(1, 28) = 12
        line_error_lu(2, 28) = 16
        line_error_lu(0, 29) = 29
        line_error_lu(1, 29) = 12
        line_error_lu(2, 29) = 16
        line_error_lu(0, 30) = 30
        line_error_lu(1, 30) = 12
        line_error_lu(2, 30) = 16
        line_error_lu(0, 31) = 31
        line_error_lu(1, 31) = 12
        line_error_lu(2, 31) = 16
        ' Rows 32–34 reuse fields 0 (Tag) and 21 (Name) with messages 12 or 13 and context 1, so
        ' one field can own several error numbers.
        line_error_lu(0, 32) = 0
        line_error_lu(1, 32) = 12
        line_error_lu(2, 32) = 1
        line_error_lu(0, 33) = 21
        line_error_lu(1, 33) = 12
        line_error_lu(2, 33) = 1
        line_error_lu(0, 34) = 0
        line_error_lu(1, 34) = 13
        line_error_lu(2, 34) = 1
        ' Rows 35–40 are Height and Diameter variants: missing data for shadow graphics (context
        ' 2) or text lines (context 1), illegal characters (message 5), and a range failure
        ' (message 2 with context 5).
        line_error_lu(0, 35) = 3
        line_error_lu(1, 35) = 12
        line_error_lu(2, 35) = 2
        line_error_lu(0, 36) = 3
        line_error_lu(1, 36) = 13
        line_error_lu(2, 36) = 2
        line_error_lu(0, 37) = 3
        line_error_lu(1, 37) = 13
        line_error_lu(2, 37) = 1
        line_error_lu(0, 38) = 3
        line_error_lu(1, 38) = 5
        line_error_lu(2, 38) = 0
        line_error_lu(0, 39) = 2
        line_error_lu(1, 39) = 5
        line_error_lu(2, 39) = 0
        line_error_lu(0, 40) = 3
        line_error_lu(1, 40) = 2
        line_error_lu(2, 40) = 5
        ' Rows 41–48 are Diameter checks. Message 12 or 13 is paired with contexts 1, 3 or 7, and
        ' row 48 uses the range message 2 with context 4.
        line_error_lu(0, 41) = 2
        line_error_lu(1, 41) = 12
        line_error_lu(2, 41) = 1
        line_error_lu(0, 42) = 2
        line_error_lu(1, 42) = 12
        line_error_lu(2, 42) = 1
        line_error_lu(0, 43) = 2
        line_error_lu(1, 43) = 12
        line_error_lu(2, 43) = 3
        line_error_lu(0, 44) = 2
        line_error_lu(1, 44) = 12
        line_error_lu(2, 44) = 7
        line_error_lu(0, 45) = 2
        line_error_lu(1, 45) = 13
        line_error_lu(2, 45) = 1
        line_error_lu(0, 46) = 2
        line_error_lu(1, 46) = 13
        line_error_lu(2, 46) = 3
        line_error_lu(0, 47) = 2
        line_error_lu(1, 47) = 13
        line_error_lu(2, 47) = 7
        ' Row 48 is (2, 2, 4): the Diameter range message.
        line_error_lu(0, 48) = 2
        line_error_lu(1, 48) = 2
        line_error_lu(2, 48) = 4
        ' Rows 49–51 cover Stem Count. Row 49 ties missing data to the RPR graphics calculation
        ' (context 3). Row 50 adds context 8, the S/SS/M/MS hint, to the illegal-characters
        ' message. Row 51 is the worked example: field 19 "Stem Count.", message 2 ending "within
        ' the range of ", and context 9 "[1 - 99]."
        line_error_lu(0, 49) = 19
        line_error_lu(1, 49) = 13
        line_error_lu(2, 49) = 3
        line_error_lu(0, 50) = 19
        line_error_lu(1, 50) = 5
        line_error_lu(2, 50) = 8
        line_error_lu(0, 51) = 19
        line_error_lu(1, 51) = 2
        line_error_lu(2, 51) = 9
        ' Rows 52–55 cover Category. Message 12 or 13 is paired with context 1 or 7. Row 55 uses
        ' message 1, "Definition is not legal.", with context 10, which points at the category
        ' definition table.
        line_error_lu(0, 52) = 9
        line_error_lu(1, 52) = 12
        line_error_lu(2, 52) = 1
        line_error_lu(0, 53) = 9
        line_error_lu(1, 53) = 13
        line_error_lu(2, 53) = 7
        line_error_lu(0, 54) = 9
        line_error_lu(1, 54) = 13
        line_error_lu(2, 54) = 1
        line_error_lu(0, 55) = 9
        line_error_lu(1, 55) = 1
        line_error_lu(2, 55) = 10
        ' Rows 56–57 give Lower Canopy Height an illegal-characters error and a range error
        ' (message 2, context 11).
        line_error_lu(0, 56) = 13
        line_error_lu(1, 56) = 5
        line_error_lu(2, 56) = 0
        line_error_lu(0, 57) = 13
        line_error_lu(1, 57) = 2
        line_error_lu(2, 57) = 11
        ' Rows 58–59 cover Age. Row 59 uses message 14, which ends "require the use of :", with
        ' context 12.
        line_error_lu(0, 58) = 20
        line_error_lu(1, 58) = 13
        line_error_lu(2, 58) = 1
        line_error_lu(0, 59) = 20
        line_error_lu(1, 59) = 14
        line_error_lu(2, 59) = 12
        ' Rows 60–64 cover Ultimate Height (field 23) with the same missing/illegal/range spread
        ' used for Height.
        line_error_lu(0, 60) = 23
        line_error_lu(1, 60) = 12
        line_error_lu(2, 60) = 2
        line_error_lu(0, 61) = 23
        line_error_lu(1, 61) = 13
        line_error_lu(2, 61) = 1
        line_error_lu(0, 62) = 23
        line_error_lu(1, 62) = 13
        line_error_lu(2, 62) = 2
        line_error_lu(0, 63) = 23
        line_error_lu(1, 63) = 5
        line_error_lu(2, 63) = 0
        line_error_lu(0, 64) = 23
        line_error_lu(1, 64) = 2
        line_error_lu(2, 64) = 5
        ' Rows 65–84 are four blocks of five rows, one block per field 4, 5, 6 and 7. Each block
        ' is (12, 14), (13, 13), (13, 14), (5, 0), (2, 6) in message/context order, so row 65 +
        ' 5·k + j is block k, position j.
        line_error_lu(0, 65) = 4
        line_error_lu(1, 65) = 12
        line_error_lu(2, 65) = 14
        line_error_lu(0, 66) = 4
        line_error_lu(1, 66) = 13
        line_error_lu(2, 66) = 13
        line_error_lu(0, 67) = 4
        line_error_lu(1, 67) = 13
        line_error_lu(2, 67) = 14
        line_error_lu(0, 68) = 4
        line_error_lu(1, 68) = 5
        line_error_lu(2, 68) = 0
        line_error_lu(0, 69) = 4
        line_error_lu(1, 69) = 2
        line_error_lu(2, 69) = 6
        line_error_lu(0, 70) = 5
        line_error_lu(1, 70) = 12
        line_error_lu(2, 70) = 14
        line_error_lu(0, 71) = 5
        line_error_lu(1, 71) = 13
        line_error_lu(2, 71) = 13
        line_error_lu(0, 72) = 5
        line_error_lu(1, 72) = 13
        line_error_lu(2, 72) = 14
        line_error_lu(0, 73) = 5
        line_error_lu(1, 73) = 5
        line_error_lu(2, 73) = 0
        line_error_lu(0, 74) = 5
        line_error_lu(1, 74) = 2
        line_error_lu(2, 74) = 6
        line_error_lu(0, 75) = 6
        line_error_lu(1, 75) = 12
        line_error_lu(2, 75) = 14
        line_error_lu(0, 76) = 6
        line_error_lu(1, 76) = 13
        line_error_lu(2, 76) = 13
        line_error_lu(0, 77) = 6
        line_error_lu(1, 77) = 13
        line_error_lu(2, 77) = 14
        line_error_lu(0, 78) = 6
        line_error_lu(1, 78) = 5
        line_error_lu(2, 78) = 0
        line_error_lu(0, 79) = 6
        line_error_lu(1, 79) = 2
        line_error_lu(2, 79) = 6
        line_error_lu(0, 80) = 7
        line_error_lu(1, 80) = 12
        line_error_lu(2, 80) = 14
        line_error_lu(0, 81) = 7
        line_error_lu(1, 81) = 13
        line_error_lu(2, 81) = 13
        line_error_lu(0, 82) = 7
        line_error_lu(1, 82) = 13
        line_error_lu(2, 82) = 14
        line_error_lu(0, 83) = 7
        line_error_lu(1, 83) = 5
        line_error_lu(2, 83) = 0
        line_error_lu(0, 84) = 7
        line_error_lu(1, 84) = 2
        line_error_lu(2, 84) = 6
        ' Rows 85–96 are four blocks of three rows for fields 1, 8, 11 and 12, each block (13,
        ' 13), (5, 0), (2, 6). That is the same pattern as the ultimate spreads further on.
        line_error_lu(0, 85) = 1
        line_error_lu(1, 85) = 13
        line_error_lu(2, 85) = 13
        line_error_lu(0, 86) = 1
        line_error_lu(1, 86) = 5
        line_error_lu(2, 86) = 0
        line_error_lu(0, 87) = 1
        line_error_lu(1, 87) = 2
        line_error_lu(2, 87) = 6
        line_error_lu(0, 88) = 8
        line_error_lu(1, 88) = 13
        line_error_lu(2, 88) = 13
        line_error_lu(0, 89) = 8
        line_error_lu(1, 89) = 5
        line_error_lu(2, 89) = 0
        line_error_lu(0, 90) = 8
        line_error_lu(1, 90) = 2
        line_error_lu(2, 90) = 6
        line_error_lu(0, 91) = 11
        line_error_lu(1, 91) = 13
        line_error_lu(2, 91) = 13
        line_error_lu(0, 92) = 11
        line_error_lu(1, 92) = 5
        line_error_lu(2, 92) = 0
        line_error_lu(0, 93) = 11
        line_error_lu(1, 93) = 2
        line_error_lu(2, 93) = 6
        line_error_lu(0, 94) = 12
        line_error_lu(1, 94) = 13
        line_error_lu(2, 94) = 13
        line_error_lu(0, 95) = 12
        line_error_lu(1, 95) = 5
        line_error_lu(2, 95) = 0
        line_error_lu(0, 96) = 12
        line_error_lu(1, 96) = 2
        line_error_lu(2, 96) = 6
        ' Rows 97–100 cover fields 16 and 17: message 13 with context 15, then message 5, two rows
        ' per field.
        line_error_lu(0, 97) = 16
        line_error_lu(1, 97) = 13
        line_error_lu(2, 97) = 15
        line_error_lu(0, 98) = 16
        line_error_lu(1, 98) = 5
        line_error_lu(2, 98) = 0
        line_error_lu(0, 99) = 17
        line_error_lu(1, 99) = 13
        line_error_lu(2, 99) = 15
        line_error_lu(0, 100) = 17
        line_error_lu(1, 100) = 5
        line_error_lu(2, 100) = 0
        ' Rows 101–124 are eight three-row blocks, one per ultimate spread field 24–31. Row 101 +
        ' 3·k + j is field 24 + k, position j of the (13, 13), (5, 0), (2, 6) pattern; for
        ' example, row 110 is field 27, position 0.
        line_error_lu(0, 101) = 24
        line_error_lu(1, 101) = 13
        line_error_lu(2, 101) = 13
        line_error_lu(0, 102) = 24
        line_error_lu(1, 102) = 5
        line_error_lu(2, 102) = 0
        line_error_lu(0, 103) = 24
        line_error_lu(1, 103) = 2
        line_error_lu(2, 103) = 6
        line_error_lu(0, 104) = 25
        line_error_lu(1, 104) = 13
        line_error_lu(2, 104) = 13
        line_error_lu(0, 105) = 25
        line_error_lu(1, 105) = 5
        line_error_lu(2, 105) = 0
        line_error_lu(0, 106) = 25
        line_error_lu(1, 106) = 2
        line_error_lu(2, 106) = 6
        line_error_lu(0, 107) = 26
        line_error_lu(1, 107) = 13
        line_error_lu(2, 107) = 13
        line_error_lu(0, 108) = 26
        line_error_lu(1, 108) = 5
        line_error_lu(2, 108) = 0
        line_error_lu(0, 109) = 26
        line_error_lu(1, 109) = 2
        line_error_lu(2, 109) = 6
        line_error_lu(0, 110) = 27
        line_error_lu(1, 110) = 13
        line_error_lu(2, 110) = 13
        line_error_lu(0, 111) = 27
        line_error_lu(1, 111) = 5
        line_error_lu(2, 111) = 0
        line_error_lu(0, 112) = 27
        line_error_lu(1, 112) = 2
        line_error_lu(2, 112) = 6
        line_error_lu(0, 113) = 28
        line_error_lu(1, 113) = 13
        line_error_lu(2, 113) = 13
        line_error_lu(0, 114) = 28
        line_error_lu(1, 114) = 5
        line_error_lu(2, 114) = 0
        line_error_lu(0, 115) = 28
        line_error_lu(1, 115) = 2
        line_error_lu(2, 115) = 6
        line_error_lu(0, 116) = 29
        line_error_lu(1, 116) = 13
        line_error_lu(2, 116) = 13
        line_error_lu(0, 117) = 29
        line_error_lu(1, 117) = 5
        line_error_lu(2, 117) = 0
        line_error_lu(0, 118) = 29
        line_error_lu(1, 118) = 2
        line_error_lu(2, 118) = 6
        line_error_lu(0, 119) = 30
        line_error_lu(1, 119) = 13
        line_error_lu(2, 119) = 13
        line_error_lu(0, 120) = 30
        line_error_lu(1, 120) = 5
        line_error_lu(2, 120) = 0
        line_error_lu(0, 121) = 30
        line_error_lu(1, 121) = 2
        line_error_lu(2, 121) = 6
        line_error_lu(0, 122) = 31
        line_error_lu(1, 122) = 13
        line_error_lu(2, 122) = 13
        line_error_lu(0, 123) = 31
        line_error_lu(1, 123) = 5
        line_error_lu(2, 123) = 0
        line_error_lu(0, 124) = 31
        line_error_lu(1, 124) = 2
        line_error_lu(2, 124) = 6
        ' Rows 125–135 cover RPR (field 10). Message 12 or message 15, the auto-calculate hint, is
        ' paired with contexts 17, 18, 20, 21 and 22, plus an illegal-characters row and a range
        ' row (context 19).
        line_error_lu(0, 125) = 10
        line_error_lu(1, 125) = 12
        line_error_lu(2, 125) = 18
        line_error_lu(0, 126) = 10
        line_error_lu(1, 126) = 12
        line_error_lu(2, 126) = 20
        line_error_lu(0, 127) = 10
        line_error_lu(1, 127) = 15
        line_error_lu(2, 127) = 17
        line_error_lu(0, 128) = 10
        line_error_lu(1, 128) = 15
        line_error_lu(2, 128) = 18
        line_error_lu(0, 129) = 10
        line_error_lu(1, 129) = 15
        line_error_lu(2, 129) = 20
        line_error_lu(0, 130) = 10
        line_error_lu(1, 130) = 5
        line_error_lu(2, 130) = 0
        line_error_lu(0, 131) = 10
        line_error_lu(1, 131) = 2
        line_error_lu(2, 131) = 19
        line_error_lu(0, 132) = 10
        line_error_lu(1, 132) = 12
        line_error_lu(2, 132) = 21
        line_error_lu(0, 133) = 10
        line_error_lu(1, 133) = 12
        line_error_lu(2, 133) = 22
        line_error_lu(0, 134) = 10
        line_error_lu(1, 134) = 15
        line_error_lu(2, 134) = 21
        line_error_lu(0, 135) = 10
        line_error_lu(1, 135) = 15
        line_error_lu(2, 135) = 22
        ' Rows 136–142 give the RPR override field (14) message 16 with the same five RPR
        ' contexts, then the illegal-characters and range rows.
        line_error_lu(0, 136) = 14
        line_error_lu(1, 136) = 16
        line_error_lu(2, 136) = 17
        line_error_lu(0, 137) = 14
        line_error_lu(1, 137) = 16
        line_error_lu(2, 137) = 18
        line_error_lu(0, 138) = 14
        line_error_lu(1, 138) = 16
        line_error_lu(2, 138) = 20
        line_error_lu(0, 139) = 14
        line_error_lu(1, 139) = 16
        line_error_lu(2, 139) = 21
        line_error_lu(0, 140) = 14
        line_error_lu(1, 140) = 16
        line_error_lu(2, 140) = 22
        line_error_lu(0, 141) = 14
        line_error_lu(1, 141) = 5
        line_error_lu(2, 141) = 0
        line_error_lu(0, 142) = 14
        line_error_lu(1, 142) = 2
        line_error_lu(2, 142) = 19
        ' Row 143 is the only row that uses field 15, the combined X-or-Y label, and it pairs that
        ' label with message 9 about mismatched value counts.
        line_error_lu(0, 143) = 15
        line_error_lu(1, 143) = 9
        line_error_lu(2, 143) = 0
        ' Rows 144–145 flag X and Y position number-format errors with message 4.
        line_error_lu(0, 144) = 16
        line_error_lu(1, 144) = 4
        line_error_lu(2, 144) = 0
        line_error_lu(0, 145) = 17
        line_error_lu(1, 145) = 4
        line_error_lu(2, 145) = 0
        ' Row 146 pairs Diameter with message 17, the millimetre-versus-metre warning.
        line_error_lu(0, 146) = 2
        line_error_lu(1, 146) = 17
        line_error_lu(2, 146) = 0
        ' Rows 147–150 cover the two displacement value fields (32, 33): message 13 with context
        ' 1, then message 14 with context 12.
        line_error_lu(0, 147) = 32
        line_error_lu(1, 147) = 13
        line_error_lu(2, 147) = 1
        line_error_lu(0, 148) = 32
        line_error_lu(1, 148) = 14
        line_error_lu(2, 148) = 12
        line_error_lu(0, 149) = 33
        line_error_lu(1, 149) = 13
        line_error_lu(2, 149) = 1
        line_error_lu(0, 150) = 33
        line_error_lu(1, 150) = 14
        line_error_lu(2, 150) = 12
        ' Rows 151–152 flag Lower Canopy Height when it reaches Height (message 18) or Ultimate
        ' Height (message 19).
        line_error_lu(0, 151) = 13
        line_error_lu(1, 151) = 18
        line_error_lu(2, 151) = 0
        line_error_lu(0, 152) = 13
        line_error_lu(1, 152) = 19
        line_error_lu(2, 152) = 0
        ' Row 153 flags Height when it exceeds Ultimate Height (message 20).
        line_error_lu(0, 153) = 3
        line_error_lu(1, 153) = 20
        line_error_lu(2, 153) = 0
        ' Rows 154–155 attach the two stem-count combination messages, 21 and 22, to the Diameter
        ' field.
        line_error_lu(0, 154) = 2
        line_error_lu(1, 154) = 21
        line_error_lu(2, 154) = 0
        line_error_lu(0, 155) = 2
        line_error_lu(1, 155) = 22
        line_error_lu(2, 155) = 0
        ' Row 156 is the only row that uses field 34, the remove/retain symbol, with message 23,
        ' which asks for a category definition.
        line_error_lu(0, 156) = 34
        line_error_lu(1, 156) = 23
        line_error_lu(2, 156) = 0
        ' Rows 157–160 cover FSB Height (field 35): illegal characters, a range row with context
        ' 11, and the two comparisons against Height and Ultimate Height.
        line_error_lu(0, 157) = 35
        line_error_lu(1, 157) = 5
        line_error_lu(2, 157) = 0
        line_error_lu(0, 158) = 35
        line_error_lu(1, 158) = 2
        line_error_lu(2, 158) = 11
        line_error_lu(0, 159) = 35
        line_error_lu(1, 159) = 18
        line_error_lu(2, 159) = 0
        line_error_lu(0, 160) = 35
        line_error_lu(1, 160) = 19
        line_error_lu(2, 160) = 0
        ' *
        line_error_text(0) = "Tag."
        ' Field labels are indexed by column 0 of line_error_lu; each ends with a full stop.
        line_error_text(1) = "Crown Spread North-East."
        line_error_text(2) = "Diameter."
        line_error_text(3) = "Height."
        line_error_text(4) = "Crown Spread North."
        line_error_text(5) = "Crown Spread South."
        line_error_text(6) = "Crown Spread East."
        line_error_text(7) = "Crown Spread West."
        line_error_text(8) = "Crown Spread North-West."
        line_error_text(9) = "Category."
        line_error_text(10) = "RPR."
        line_error_text(11) = "Crown Spread South-East."
        line_error_text(12) = "Crown Spread South-West."
        line_error_text(13) = "Lower Canopy Height."
        line_error_text(14) = "RPR Overide Value."
        ' Index 15 names X and Y together, while single-coordinate rows use 16 or 17.
        line_error_text(15) = "X or Y POSITION DATA."
        line_error_text(16) = "X Position."
        line_error_text(17) = "Y Position."
        line_error_text(18) = "Canopy."
        line_error_text(19) = "Stem Count."
        line_error_text(20) = "Age."
        line_error_text(21) = "Name."
        line_error_text(22) = "TPO."
        line_error_text(23) = "Ultimate Height."
        line_error_text(24) = "Crown Spread Ultimate-North."
        line_error_text(25) = "Crown Spread Ultimate-South."
        line_error_text(26) = "Crown Spread Ultimate-East."
        line_error_text(27) = "Crown Spread Ultimate-West."
        line_error_text(28) = "Crown Spread Ultimate-NorthEast."
        line_error_text(29) = "Crown Spread Ultimate-NorthWest."
        line_error_text(30) = "Crown Spread Ultimate-SouthEast."
        line_error_text(31) = "Crown Spread Ultimate-SouthWest."
        line_error_text(32) = "Ultimate Crown Displacement Value."
        line_error_text(33) = "Ultimate Height Displacement Value."
        line_error_text(34) = "Remove/Retain Symbol."
        ' Index 35 is the highest field code any row of line_error_lu selects.
        line_error_text(35) = "FSB Height."
        ' *
        line_error_text2(0) = " "
        ' Messages are indexed by column 1 of line_error_lu, 0 through 23.
        line_error_text2(1) = "Definition is not legal."
        ' This message ends mid-phrase; row 51 pairs it with context 9 to give the 1–99 range.
        line_error_text2(2) = "Value is illegal. Ensure it is within the range of "
        line_error_text2(3) = "Will not be able to draw canopy (less than 3 valid canopy extents found)."
        line_error_text2(4) = "Number Format is illegal. Check no illegal characters are in use and only a single decimal point is used per value. If specifying multiple values ensure a lone comma is not placed at end of string."
        line_error_text2(5) = "Value is illegal. Check no illegal characters are in use."
        line_error_text2(6) = "Will not be able to draw canopy (less than 3 co-ordinates found)."
        line_error_text2(7) = "Your plot settings require this definition to be defined."
        line_error_text2(8) = "Value illegal [0m - 99m]. Check no illegal characters are in use."
        line_error_text2(9) = "Number of entered Values must match. EG If you have multiple values such as 23,56,99 in the X field you must also have 3 values within the Y field."
        line_error_text2(10) = "Check no illegal characters are in use."
        line_error_text2(11) = "Number format illegal. If your tag text contains letters such as 'T23' adjust the detect setting in Preferences so that pure number checking is disabled."
        ' Messages 12, 13, 15 and 16 contain an '@' marker, and every row that selects one of them
        ' also selects a non-zero context entry.
        line_error_text2(12) = "Your plot settings require this definition for the @ but its column is Disabled."
        line_error_text2(13) = "Your plot settings require this definition for the @ but NO data exists. Either enter data or disable the plot setting checkboxes etc."
        line_error_text2(14) = "Defintion is Illegal. Your preference settings require the use of :"
        line_error_text2(15) = "Your plot settings require this definition for the @ but NO data exists. Select RPA Auto-Calculate from the Plot Settings if you wish ArborCAD to calculate them for you."
        line_error_text2(16) = "Your plot settings require this definition for the @ but NO data exists. De-select the RPR Overide within the tree Edit Screen if you wish ArborCAD to calculate the RPR for you."
        line_error_text2(17) = "Diameter value is out of range and may be a meter measurement. ArborCAD requires the diameter to be in mm. Use the Modify function to convert meters in millimeters."
        line_error_text2(18) = "Value is Equal to, or Higher, than the Height Value."
        line_error_text2(19) = "Value is Equal to, or Higher, than the Ultimate Height Value."
        line_error_text2(20) = "Value is Higher than the Ultimate Height Value."
        line_error_text2(21) = "Stem count (>1) with single diameter combination unresolved. "
        line_error_text2(22) = "Stem count needs to be defined or ignored (MS use illegal). "
        line_error_text2(23) = "This symbol calculation requires a category definition. "
        ' *
        line_error_text3(0) = ""
        ' Context phrases are indexed by column 2 of line_error_lu. Entries 1–3, 7 and 13–22 name
        ' a plotting feature that depends on the field, while 8–10 give guidance or a range.
        line_error_text3(1) = "plotting of a 'Text Line'"
        line_error_text3(2) = "plotting of 'Shadow Graphics'"
        line_error_text3(3) = "Calculation of the 'RPR Graphics'"
        line_error_text3(4) = ""
        line_error_text3(5) = ""
        line_error_text3(6) = ""
        line_error_text3(7) = "plotting of its Graphics"
        ' Only row 50 selects entry 8.
        line_error_text3(8) = " Use a number or: S SS M MS  to represent single/multiple stems (non-capitals acceptable)."
        line_error_text3(9) = "[1 - 99]."
        ' Only row 55 selects entry 10.
        line_error_text3(10) = " Check that you are using legal definitions as defined within the category definition table (see Plot Settings)."
        line_error_text3(11) = ""
        line_error_text3(12) = ""
        line_error_text3(13) = "plotting of the 'Canopy Line Graphics'"
        line_error_text3(14) = "plotting of the 'NSEW Axis Line Graphics'"
        ' Entry 15 is selected by rows 16, 17, 97 and 99, all X/Y position rows.
        line_error_text3(15) = "Automatic Plotting of X/Y positions"
        line_error_text3(16) = "plotting of the 'Ultimate Canopy Line Graphics'"
        ' Entries 17–22 are selected only by rows whose field is 10 or 14, the two RPR fields.
        line_error_text3(17) = "Plotting of the 'RPR Base Circle Graphic'"
        line_error_text3(18) = "Plotting of the 'RPR polyline Graphic'"
        line_error_text3(19) = ""
        line_error_text3(20) = "plotting of the 'RPR Text Line'"
        line_error_text3(21) = "plotting of the 'RPR Area Text Line'"
        line_error_text3(22) = "plotting of the 'RPR Side Text Line'"
    End Sub

End Class
