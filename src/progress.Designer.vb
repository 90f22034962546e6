<Global.Microsoft.VisualBasic.CompilerServices.DesignerGenerated()> _
Partial Class progress
    Inherits System.Windows.Forms.Form

    'Form overrides dispose to clean up the component list.
    <System.Diagnostics.DebuggerNonUserCode()> _
    Protected Overrides Sub Dispose(ByVal disposing As Boolean)
        If disposing AndAlso components IsNot Nothing Then
            components.Dispose()
        End If
        MyBase.Dispose(disposing)
    End Sub

    'Required by the Windows Form Designer
    Private components As System.ComponentModel.IContainer

    Friend WithEvents prog_bar As System.Windows.Forms.ProgressBar
    Friend WithEvents prog_lab As System.Windows.Forms.Label

    <System.Diagnostics.DebuggerStepThrough()> _
    Private Sub InitializeComponent()
        Me.prog_bar = New System.Windows.Forms.ProgressBar
        Me.prog_lab = New System.Windows.Forms.Label
        Me.SuspendLayout()
        '
        'prog_lab
        '
        Me.prog_lab.Location = New System.Drawing.Point(8, 6)
        Me.prog_lab.Name = "prog_lab"
        Me.prog_lab.Size = New System.Drawing.Size(304, 16)
        Me.prog_lab.TabIndex = 0
        '
        'prog_bar
        '
        Me.prog_bar.Location = New System.Drawing.Point(8, 26)
        Me.prog_bar.Name = "prog_bar"
        Me.prog_bar.Size = New System.Drawing.Size(304, 18)
        Me.prog_bar.TabIndex = 1
        '
        'progress
        '
        Me.ClientSize = New System.Drawing.Size(320, 52)
        Me.Controls.Add(Me.prog_lab)
        Me.Controls.Add(Me.prog_bar)
        Me.FormBorderStyle = System.Windows.Forms.FormBorderStyle.FixedToolWindow
        Me.Location = New System.Drawing.Point(300, 300)
        Me.Name = "progress"
        Me.ShowInTaskbar = False
        Me.StartPosition = System.Windows.Forms.FormStartPosition.Manual
        Me.Text = "Progress"
        Me.TopMost = True
        Me.ResumeLayout(False)

    End Sub
End Class
