' Shows a 16-by-16 grid of 256 numbered colour cells and lets the user pick one by index. On load,
' cur_nog is copied from the shared cas1_short. Each left click changes it and redraws the whole
' grid through dspscrn. OK writes cur_nog back to cas1_short; Cancel leaves it unchanged.
Imports System.drawing
Public Class colourpicker
    ''' <summary>
    ''' cur_nog is the selected index; zc and zc2 are the cell width and height in pixels, which
    ''' dspscrn sets and the mouse handler reads.
    ''' </summary>
    Private cur_nog As Short = 0, zc As Short, zc2 As Short

    Private Sub dspscrn()
        ' Cell sizes round down and the box shrinks to an exact multiple, e.g. width 330 gives zc
        ' 20 and a width of 320.
        zc = Int(cpb.Width / 16)
        zc2 = Int(cpb.Height / 16)

        cpb.Width = zc * 16
        cpb.Height = zc2 * 16

        ' Each redraw creates a new shared bitmap and graphics, so the old ones are disposed
        ' first.
        If (Not (res_mod.x_bit) Is Nothing) Then x_bit.Dispose()
        If (Not (x_gra) Is Nothing) Then x_gra.Dispose()

        x_bit = New Bitmap(cpb.Width, cpb.Height)
        x_gra = Graphics.FromImage(x_bit)
        cpb.Image = CType(x_bit, Image)

        Dim tc As Color, a As Short, b As Short, c As Short = 0
        x_gra.Clear(Color.Gray)

        For a = 0 To 15
            For b = 0 To 15
                tc = match_acada_colour(c)

                gp_brush.Color = tc
                If (a = 0 And b = 0) Then gp_brush.Color = Color.White
                ' Drawing one pixel short leaves the gray background showing as grid lines.
                x_gra.FillRectangle(gp_brush, b * zc, a * zc2, zc - 1, zc2 - 1)

                gp_brush.Color = match_forecolor(tc)
                If (a = 0 And b = 0) Then
                Else
                    x_gra.DrawString(c, pb_txt8, gp_brush, b * zc + 2, a * zc2 + 4)
                End If

                If (cur_nog = c) Then
                    x_gra.DrawRectangle(Pens.White, b * zc + 1, a * zc2 + 1, zc - 4, zc2 - 4)
                    zaq.BackColor = tc
                    luk.Text = "Selected Colour.  ACI: " & c
                    luk.Text = luk.Text & "    RGB: " & tc.R & "," & tc.G & ", " & tc.B
                End If
                c = c + 1
            Next
        Next

        cpb.Refresh()
    End Sub

    Private Sub OK_Button_Click(ByVal sender As System.Object, ByVal e As System.EventArgs) Handles OK_Button.Click
        Me.DialogResult = Windows.Forms.DialogResult.OK
        cas1_short = cur_nog
        Me.Close()
    End Sub

    Private Sub Cancel_Button_Click(ByVal sender As System.Object, ByVal e As System.EventArgs) Handles Cancel_Button.Click
        Me.DialogResult = Windows.Forms.DialogResult.Cancel
        Me.Close()
    End Sub

    Private Sub colourpicker_Load(ByVal sender As System.Object, ByVal e As System.EventArgs) Handles MyBase.Load
        cur_nog = cas1_short
        dspscrn()
    End Sub

    Private Sub cpb_Click(ByVal sender As System.Object, ByVal e As System.EventArgs) Handles cpb.Click
    End Sub

    Private Sub cpb_MouseDown(ByVal sender As Object, ByVal e As System.Windows.Forms.MouseEventArgs) Handles cpb.MouseDown
        If (e.Button = Windows.Forms.MouseButtons.Left) Then
            ' Reverses the layout: with 20-pixel cells, X 45 and Y 30 give 1*16+2 = 18.
            Dim tw As Short = Int((e.Y / zc2)) * 16 + Int((e.X / zc))

            If (tw < 0) Then tw = 0
            If (tw > 255) Then tw = 255
            ' Clicking index 0 keeps the current selection but still redraws.
            If (tw = 0) Then
            Else
                cur_nog = tw
            End If
            dspscrn()
        End If
    End Sub

    Private Sub Button1_Click(ByVal sender As System.Object, ByVal e As System.EventArgs) Handles Button1.Click
        tp = ""
        MsgBox(tp, MsgBoxStyle.Information, "ACI Colour Picking Information")
    End Sub
End Class
