''' <summary>
''' The Program Settings form.
''' </summary>
Friend Class main_prefs
    Inherits System.Windows.Forms.Form

    ''' <summary>
    ''' Mode 0 refreshes the program's name lists from namebase; mode 2 fills the tname dialog's
    ''' name list.
    ''' </summary>
    Friend Sub load_names(ByVal mode As Byte)
        Dim q As Integer
        If mode = 2 Then
            aframe.cname_cb.Items.Clear()
            For q = 0 To namebase_count - 1
                aframe.cname_cb.Items.Add(make_name(namebase(0, q), namebase(1, q), namebase(2, q)))
            Next
            Exit Sub
        End If
        Dim keep As String = Form1.nam_lb.Text
        Form1.nam_lb.Items.Clear()
        For q = 0 To namebase_count - 1
            Form1.nam_lb.Items.Add(make_name(namebase(0, q), namebase(1, q), "~#~"))
        Next
        Form1.nam_lb.Text = keep
    End Sub

End Class
