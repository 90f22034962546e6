<Global.Microsoft.VisualBasic.CompilerServices.DesignerGenerated()> _
Partial Class Form5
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

    Friend WithEvents ib_ok As System.Windows.Forms.Button
    Friend WithEvents ib_tb As System.Windows.Forms.TextBox
    Friend WithEvents ib_c As System.Windows.Forms.Button

    'NOTE: The following procedure is required by the Windows Form Designer
    'It can be modified using the Windows Form Designer.
    'Do not modify it using the code editor.
    <System.Diagnostics.DebuggerStepThrough()> _
    Private Sub InitializeComponent()
        Dim resources As System.Resources.ResourceManager = New System.Resources.ResourceManager(GetType(Form5))
        Me.ib_ok = New System.Windows.Forms.Button
        Me.ib_tb = New System.Windows.Forms.TextBox
        Me.ib_c = New System.Windows.Forms.Button
        Me.SuspendLayout()
        '
        'ib_ok
        '
        Me.ib_ok.Location = New System.Drawing.Point(260, 44)
        Me.ib_ok.Name = "ib_ok"
        Me.ib_ok.Size = New System.Drawing.Size(76, 24)
        Me.ib_ok.TabIndex = 0
        Me.ib_ok.Text = "OK"
        '
        'ib_tb
        '
        Me.ib_tb.Location = New System.Drawing.Point(8, 12)
        Me.ib_tb.Name = "ib_tb"
        Me.ib_tb.Size = New System.Drawing.Size(328, 20)
        Me.ib_tb.TabIndex = 1
        Me.ib_tb.Text = "TextBox1"
        '
        'ib_c
        '
        Me.ib_c.Location = New System.Drawing.Point(8, 44)
        Me.ib_c.Name = "ib_c"
        Me.ib_c.Size = New System.Drawing.Size(72, 24)
        Me.ib_c.TabIndex = 3
        Me.ib_c.Text = "Cancel"
        '
        'Form5
        '
        Me.AutoScaleBaseSize = New System.Drawing.Size(5, 13)
        Me.ClientSize = New System.Drawing.Size(344, 75)
        Me.ControlBox = False
        Me.Controls.Add(Me.ib_c)
        Me.Controls.Add(Me.ib_tb)
        Me.Controls.Add(Me.ib_ok)
        Me.FormBorderStyle = System.Windows.Forms.FormBorderStyle.FixedDialog
        Me.Icon = CType(resources.GetObject("$this.Icon"), System.Drawing.Icon)
        Me.MaximizeBox = False
        Me.MinimizeBox = False
        Me.Name = "Form5"
        Me.ShowInTaskbar = False
        Me.StartPosition = System.Windows.Forms.FormStartPosition.CenterScreen
        Me.Text = "Edit Text"
        Me.TopMost = True
        Me.ResumeLayout(False)

    End Sub
End Class
