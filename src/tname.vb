''' <summary>
''' Maps the tree name shown in tname_lab to a name from cname_cb and records the pair in the shared
''' scana table. It also lets the user build new names from the latin, common and abbreviation
''' fields. On load, if scana already pairs the label with a name present in the list, that name is
''' selected and the form closes. Names added in a session go into the list and into gp_text_array.
''' Abort sets gp_text_array_count to -1 and Button6 sets it to -2.
''' </summary>
Public Class tname

    Private Sub tname_Load(ByVal sender As System.Object, ByVal e As System.EventArgs) Handles MyBase.Load

        Dim x As Short
        Dim y As Short

        main_prefs.load_names(2)

        ' The array starts with six slots and the count restarts at zero, so only names added in
        ' this session are collected.
        gp_text_array = New String(5) {}
        gp_text_array_count = 0

        If scana_count = 0 Then Exit Sub
        For x = 0 To scana_count - 1

            ' Row 0 of scana holds the tree name and row 1 holds the chosen name, the same layout
            ' Button1 writes.
            If scana(0, x) = tname_lab.Text Then
                If cname_cb.Items.Count <> 0 Then

                    For y = 0 To cname_cb.Items.Count - 1
                        If cname_cb.Items(y) = scana(1, x) Then
                            cname_cb.Text = scana(1, x)
                            Me.Close()
                        End If
                    Next

                End If
            End If

        Next

    End Sub

    Private Sub Button1_Click(ByVal sender As System.Object, ByVal e As System.EventArgs) Handles Button1.Click

        If cname_cb.Text = "" Then Exit Sub

        ' ReDim Preserve can only resize the last dimension, which is why pairs run along the
        ' second index.
        If scana.GetUpperBound(1) >= scana_count Then ReDim Preserve scana(1, scana_count + 5)

        scana(0, scana_count) = tname_lab.Text
        scana(1, scana_count) = cname_cb.Text

        scana_count = scana_count + 1

        Me.Close()

    End Sub

    Private Function chk_alist(ByVal rik As String) As Boolean
        'look to see if a tree name is already in the main data base

        Dim x As Short

        If cname_cb.Items.Count = 0 Then Return True

        For x = 0 To cname_cb.Items.Count - 1
            ' Returns False on an exact match, so True means the name is new or the list is empty.
            If cname_cb.Items(x) = rik Then Return False
        Next

        Return True

    End Function

    Private Sub Button2_Click(ByVal sender As System.Object, ByVal e As System.EventArgs) Handles Button2.Click

        If Trim(tname_abba.Text) = "" Then
            MsgBox("Abbreviation not defined!", MsgBoxStyle.Exclamation, "Error")
            Exit Sub
        End If


        If chk_abba_list(tname_abba.Text) = True Then
            MsgBox("Abbreviation already exists within Database!", MsgBoxStyle.Exclamation, "Error")
            Exit Sub
        End If

        tp = make_name(tname_latin.Text, tname_common.Text, tname_abba.Text)

        ' The abbreviation has already been checked, so a name is refused only when the assembled
        ' name itself is a duplicate.
        If chk_alist(tp) = False Then
            MsgBox("Name already exists within Database!", MsgBoxStyle.Exclamation, "Error")
            Exit Sub
        End If

        cname_cb.Items.Add(tp)
        cname_cb.Text = tp

        If gp_text_array.GetUpperBound(0) >= gp_text_array_count Then ReDim Preserve gp_text_array(gp_text_array_count + 5)
        gp_text_array(gp_text_array_count) = tp
        gp_text_array_count = gp_text_array_count + 1

    End Sub

    Private Sub Button3_Click(ByVal sender As System.Object, ByVal e As System.EventArgs) Handles Button3.Click

        If do_changes_diaga("abort", 0) = False Then Exit Sub

        gp_text_array_count = -1

        Me.Close()

    End Sub

    Private Sub Button4_Click(ByVal sender As System.Object, ByVal e As System.EventArgs) Handles Button4.Click

        tname_abba.Text = get_an_abba(tname_latin.Text)

    End Sub

    Private Sub Button6_Click(ByVal sender As System.Object, ByVal e As System.EventArgs) Handles Button6.Click

        gp_text_array_count = -2

        Me.Close()

    End Sub

    Private Sub Button5_Click(ByVal sender As System.Object, ByVal e As System.EventArgs) Handles Button5.Click
        snippet("nf_name")
    End Sub

End Class
