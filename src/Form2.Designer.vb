<Global.Microsoft.VisualBasic.CompilerServices.DesignerGenerated()> _
Partial Class Form2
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

    Friend WithEvents tree_lb As System.Windows.Forms.ListBox
    Friend WithEvents plot_but As System.Windows.Forms.Button
    Friend WithEvents zoom_but As System.Windows.Forms.Button
    Friend WithEvents anim_but As System.Windows.Forms.Button
    Friend WithEvents log_timer As System.Windows.Forms.Timer

    <System.Diagnostics.DebuggerStepThrough()> _
    Private Sub InitializeComponent()
        Me.components = New System.ComponentModel.Container
        Me.tree_lb = New System.Windows.Forms.ListBox
        Me.plot_but = New System.Windows.Forms.Button
        Me.zoom_but = New System.Windows.Forms.Button
        Me.anim_but = New System.Windows.Forms.Button
        Me.log_timer = New System.Windows.Forms.Timer(Me.components)
        Me.SuspendLayout()
        '
        'tree_lb
        '
        Me.tree_lb.Location = New System.Drawing.Point(4, 4)
        Me.tree_lb.Name = "tree_lb"
        Me.tree_lb.Size = New System.Drawing.Size(232, 108)
        Me.tree_lb.TabIndex = 0
        '
        'plot_but
        '
        Me.plot_but.Location = New System.Drawing.Point(4, 116)
        Me.plot_but.Name = "plot_but"
        Me.plot_but.Size = New System.Drawing.Size(76, 23)
        Me.plot_but.TabIndex = 1
        Me.plot_but.Text = "Plot Tree"
        '
        'zoom_but
        '
        Me.zoom_but.Location = New System.Drawing.Point(82, 116)
        Me.zoom_but.Name = "zoom_but"
        Me.zoom_but.Size = New System.Drawing.Size(76, 23)
        Me.zoom_but.TabIndex = 2
        Me.zoom_but.Text = "Zoom Tree"
        '
        'anim_but
        '
        Me.anim_but.Location = New System.Drawing.Point(160, 116)
        Me.anim_but.Name = "anim_but"
        Me.anim_but.Size = New System.Drawing.Size(76, 23)
        Me.anim_but.TabIndex = 3
        Me.anim_but.Text = "Animate"
        '
        'log_timer
        '
        Me.log_timer.Interval = 1000
        '
        'Form2
        '
        Me.ClientSize = New System.Drawing.Size(240, 144)
        Me.Controls.Add(Me.tree_lb)
        Me.Controls.Add(Me.plot_but)
        Me.Controls.Add(Me.zoom_but)
        Me.Controls.Add(Me.anim_but)
        Me.FormBorderStyle = System.Windows.Forms.FormBorderStyle.FixedToolWindow
        Me.Location = New System.Drawing.Point(400, 0)
        Me.Name = "Form2"
        Me.ShowInTaskbar = False
        Me.StartPosition = System.Windows.Forms.FormStartPosition.Manual
        Me.Text = "Plot Window"
        Me.TopMost = True
        Me.ResumeLayout(False)

    End Sub
End Class
