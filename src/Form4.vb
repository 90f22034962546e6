' Declares the private state shared by every member of this partial Windows Forms class; the
' Imports let GDI+ drawing types and Directory members be used unqualified.
Imports System.Drawing.Drawing2D
Imports System.Drawing
Imports System.IO.Directory
Partial Friend Class Form4
    Inherits System.Windows.Forms.Form

    'Required by the Windows Form Designer
    Private components As System.ComponentModel.IContainer

    Dim feedback As Boolean
    ''' <summary>
    ''' Being a Byte, this count is limited to 0 through 255; Visual Basic's default overflow
    ''' checking throws on larger assignments.
    ''' </summary>
    Dim tot_ffilters As Byte
    Dim xoffset As Short
    Dim quit_type As Boolean
    Dim total_fields As Integer
    Dim file_open As Boolean
    Dim grid_width As Short
    Dim grid_height As Short

    Dim grid_square As Byte
    Dim grid_mouse As Byte
    Dim grid_mousex As Integer
    Dim grid_mousey As Integer
    Dim edit_mode As Boolean
    Dim box_sel As Integer

    Dim hold_filter As String
    Dim edit_filter As String
    Dim verg As Short
    Dim cur_liner As Integer
    Dim selected_f As Byte

    Dim t_gra As Graphics
    Dim t_bit As Bitmap
End Class
