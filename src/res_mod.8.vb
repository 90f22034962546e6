' Converts text to a single-line form in which each line feed becomes a caret, converts it back,
' and blanks the file_loga log slots.
Partial Module res_mod
    Friend Sub clr_file_log()
        Dim q As Short
        ' Blanks slots 0 through 6, so file_loga needs at least seven slots.
        For q = 0 To 6
            file_loga(q) = ""
        Next
    End Sub
    Friend Function jimmybak(ByVal jim As String) As String
        Dim jj As Short
        jimmybak = ""
        For jj = 1 To Len(jim)
            ' This undoes jimmy: "a^b" becomes a, nl, b.
            If Mid(jim, jj, 1) = "^" Then
                jimmybak = jimmybak & nl
            Else
                jimmybak = jimmybak & Mid(jim, jj, 1)
            End If
        Next jj
    End Function
    Friend Function jimmy(ByVal jim As String) As String
        Dim jj, kk As Short
        jimmy = ""
        For jj = 1 To Len(jim)
            kk = Asc(Mid(jim, jj, 1))
            ' Carets in the input become spaces first, so any caret in the output stands for a
            ' line feed.
            If Chr(kk) = "^" Then
                kk = 32
            End If
            If kk < 32 Then
                ' A carriage return is dropped, so CR LF yields one caret.
                If kk = 10 Then
                    jimmy = jimmy & "^"
                ElseIf kk = 13 Then
                Else
                    jimmy = jimmy & " "
                End If
            Else
                ' A caret, kept for line breaks, is written as a space.
                jimmy = jimmy & If(kk = 32, " ", Mid(jim, jj, 1))
            End If
        Next jj
    End Function
End Module
