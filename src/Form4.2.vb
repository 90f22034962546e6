Option Explicit On 

Imports Microsoft.Win32.Registry
Imports System.Drawing.Drawing2D
Partial Friend Class Form4
    Inherits System.Windows.Forms.Form

    ''' <summary>
    ''' Starting as an empty string rather than Nothing lets comparisons and concatenation on these
    ''' eight fields work before any value is assigned.
    ''' </summary>
    Dim n_dt As String = ""
    Dim s_dt As String = ""
    Dim e_dt As String = ""
    Dim w_dt As String = ""
    Dim ne_dt As String = ""
    Dim nw_dt As String = ""
    Dim se_dt As String = ""
    Dim sw_dt As String = ""
    Dim wama As String = ""
    ''' <summary>
    ''' A VB array bound of 10 gives 11 slots, indices 0 through 10.
    ''' </summary>
    Dim ffilters(10) As String

    ''' <summary>
    ''' Color.Empty has alpha 0, so anything drawn with this pen or brush stays invisible until a
    ''' real color is assigned.
    ''' </summary>
    Dim userpen As New Pen(Color.Empty) 'These code create objects to be 
    Dim userBrush As New SolidBrush(Color.Empty) 'used for drawing.

    ''' <summary>
    ''' VB runs the field initializers above right after MyBase.New, so the strings, pen and brush
    ''' already exist when InitializeComponent runs.
    ''' </summary>
    Public Sub New()
        MyBase.New()

        'This call is required by the Windows Form Designer.
        InitializeComponent()

    End Sub

    'Form overrides dispose to clean up the component list.
    Protected Overloads Overrides Sub Dispose(ByVal disposing As Boolean)
        ' Contained components are released only on an explicit Dispose, not on the finalizer
        ' path, where they may already have been collected.
        If disposing Then
            If components Is Nothing = False Then
                components.Dispose()
            End If
        End If
        ' The base cleanup always runs, and only after the components are released.
        MyBase.Dispose(disposing)
    End Sub

    'Required by the Windows Form Designer

End Class
