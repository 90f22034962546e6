' A setup form that lists detected AutoCAD installations and shows the selected one's version,
' paths and interface mode. load_apref does most of the work. On the first call after each form
' load it fills the drive list with the logical drives, leaving out A:\. It then rebuilds the
' installation checklist from acad_total and acad_path_array, keeping acad_current in range. The
' scan, selection, refresh, path-edit and load handlers each end by calling load_apref. The remove
' button asks for confirmation before calling remove_installation.
Imports System.IO
Imports Microsoft.Win32
Imports System.Windows.Forms
Imports System.Drawing
Public Class asetup
    ''' <summary>
    ''' False until load_apref has filled the drive list. asetup_Load resets it, so the list is
    ''' refilled once on each load.
    ''' </summary>
    Dim silly As Boolean = False

    Dim stop_disp As Boolean
    Dim sr As StreamReader
    Dim sw As StreamWriter

    ''' <summary>
    ''' Clears stop_disp and sets the shared stopit value to 1.
    ''' </summary>
    Private Sub scbut_Click(ByVal sender As System.Object, ByVal e As System.EventArgs) Handles scbut.Click
        stop_disp = False
        stopit = 1

    End Sub


    ''' <summary>
    ''' Locks the drive and installation lists and clears the detail labels, then runs find_acad
    ''' with stop_disp set to True. load_apref then shows the results and disables scbut again.
    ''' </summary>
    Private Sub ssbut_Click(ByVal sender As System.Object, ByVal e As System.EventArgs) Handles ssbut.Click
        scbut.Enabled = True
        ssbut.Enabled = False
        drve_lb.Enabled = False
        acad_clb.Enabled = False
        ccad.Text = ""
        ccad1.Text = ""
        ccad2.Text = ""
        ccad3.Text = ""
        stop_disp = True


        find_acad()

        stop_disp = False
        load_apref()

    End Sub

    Private Sub acad_clb_SelectedIndexChanged(ByVal sender As Object, ByVal e As System.EventArgs) Handles acad_clb.SelectedIndexChanged

        If acad_clb.SelectedIndex = -1 Then
            Exit Sub
        End If

        ' The chosen row becomes acad_current. load_apref then rebuilds the list and re-checks
        ' that row.
        acad_current = acad_clb.SelectedIndex
        load_apref()

    End Sub

    Friend Sub load_apref()
        tbut.Enabled = False


        scbut.Enabled = False
        ccad.Text = ""
        ccad1.Text = ""
        ccad2.Text = ""
        ccad3.Text = ""
        If silly = False Then

            If drve_lb.Items.Count <> 0 Then
                drve_lb.Items.Clear()
            End If
            Dim path_str() As String = Directory.GetLogicalDrives
            For Each path_str_e As String In path_str
                If path_str_e <> "A:\" Then
                    drve_lb.Items.Add(path_str_e)
                End If
            Next
            ' Item 0 must exist here, so at least one drive other than A:\ is needed.
            drve_lb.SelectedItem = 0
            drve_lb.SetItemChecked(0, True)
            silly = True
        End If
        If acad_total = 0 Then

            sook.Text = "No AutoCad programs are loaded - Start a scan to load."
        Else

            sook.Text = ""
        End If

        ' Resets an index past the end of the list. For example, acad_total 2 and acad_current 2
        ' gives 3 > 2, so the index becomes 0.
        If acad_current + 1 > acad_total Then
            acad_current = 0
        End If
        If acad_clb.Items.Count <> 0 Then
            acad_clb.Items.Clear()
        End If

        If acad_total <> 0 Then

            Dim cad As Byte
            ' cad is a Byte, so this loop counts from 0 to acad_total - 1 within the Byte range.
            For cad = 0 To acad_total - 1

                add_cadder(cad)

                If acad_current = cad Then
                    acad_clb.SelectedItem = acad_current
                    acad_clb.SetItemChecked(acad_current, True)
                    ' Row 2 of the array holds the version text and row 3 holds the target path;
                    ' row 4 goes to ccad3.
                    ccad.Text = "AutoCAD " & acad_path_array(2, cad)
                    ccad1.Text = acad_path_array(3, cad)
                    ccad3.Text = acad_path_array(4, cad)
                    ' A version ending in "LT", such as "2010 LT", offers scripting only
                    ' (inter_faca 0). Any other version sets inter_faca to 1.
                    If Microsoft.VisualBasic.Right(acad_path_array(2, cad), 2) = "LT" Then
                        ccad2.Text = "SCRIPTING"
                        inter_faca = 0
                    Else
                        ccad2.Text = "SCRIPTING or AUTOMATION"
                        inter_faca = 1
                    End If

                    ' tbut is enabled only when some listed row matches acad_current.
                    tbut.Enabled = True
                End If
            Next
        End If

    End Sub

    Private Sub asetup_Load(ByVal sender As Object, ByVal e As System.EventArgs) Handles MyBase.Load

        stop_disp = False
        silly = False
        load_apref()


    End Sub


    Private Sub Button1_Click(ByVal sender As System.Object, ByVal e As System.EventArgs) Handles Button1.Click
        Me.Close()
    End Sub

    Private Sub Button12_Click(ByVal sender As System.Object, ByVal e As System.EventArgs) Handles Button12.Click
        snippet("Acad_1")


    End Sub

    ''' <summary>
    ''' Does the same reset as ssbut but skips find_acad, then unlocks the controls again.
    ''' </summary>
    Private Sub Button2_Click(ByVal sender As System.Object, ByVal e As System.EventArgs) Handles Button2.Click
        scbut.Enabled = True
        ssbut.Enabled = False
        drve_lb.Enabled = False
        acad_clb.Enabled = False
        ccad.Text = ""
        ccad1.Text = ""
        ccad2.Text = ""
        ccad3.Text = ""
        stop_disp = True

        stop_disp = False
        load_apref()
        ssbut.Enabled = True
        drve_lb.Enabled = True
        acad_clb.Enabled = True

    End Sub

    Private Sub tbut_Click_1(ByVal sender As System.Object, ByVal e As System.EventArgs) Handles tbut.Click

        If MsgBox( _
  "Removing these files from the AutoCAD folder will prevent proper use of ArborCAD with AutoCAD LT. Do you wish to continue and remove the installed source files and image files from the selected AutoCAD Program?" & nl & nl & _
  "Select Yes to continue with removal.", MsgBoxStyle.YesNo, _
  "Remove AutoCAD LT Source Files") = MsgBoxResult.No Then
            Exit Sub
        End If
        remove_installation()


    End Sub

    Private Sub ccad1_Click(ByVal sender As System.Object, ByVal e As System.EventArgs) Handles ccad1.Click

    End Sub

    Private Sub ccad1_DoubleClick(ByVal sender As System.Object, ByVal e As System.EventArgs) Handles ccad1.DoubleClick

        ' Both guards require a valid current installation before the path can be edited.
        If acad_current < 0 Then
            Exit Sub
        End If
        If acad_total < 1 Then
            Exit Sub
        End If
        If MsgBox( _
                 "Do you wish to manually setup the AutoCAD target path?" & nl & nl & _
                 "Select Yes to continue.", MsgBoxStyle.YesNo, _
                 "Setup Target Path") = MsgBoxResult.No Then
            Exit Sub

        End If


        If fbd.ShowDialog = Windows.Forms.DialogResult.OK Then
            ' The folder is stored with a trailing backslash, so C:\Acad becomes C:\Acad\.
            ' load_apref then shows it in ccad1.
            acad_path_array(3, acad_current) = fbd.SelectedPath & "\"
            load_apref()
        End If


    End Sub
End Class
