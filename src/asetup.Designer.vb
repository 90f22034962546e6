<Global.Microsoft.VisualBasic.CompilerServices.DesignerGenerated()> _
Partial Class asetup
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

    'NOTE: The following procedure is required by the Windows Form Designer
    'It can be modified using the Windows Form Designer.  
    'Do not modify it using the code editor.
    <System.Diagnostics.DebuggerStepThrough()> _
    Private Sub InitializeComponent()
        Dim resources As System.ComponentModel.ComponentResourceManager = New System.ComponentModel.ComponentResourceManager(GetType(asetup))
        Me.GroupBox6 = New System.Windows.Forms.GroupBox
        Me.ccad3 = New System.Windows.Forms.Label
        Me.Label2 = New System.Windows.Forms.Label
        Me.Button2 = New System.Windows.Forms.Button
        Me.Label46 = New System.Windows.Forms.Label
        Me.drve_lb = New System.Windows.Forms.CheckedListBox
        Me.ccad2 = New System.Windows.Forms.Label
        Me.Label37 = New System.Windows.Forms.Label
        Me.ccad1 = New System.Windows.Forms.Label
        Me.Label35 = New System.Windows.Forms.Label
        Me.Label34 = New System.Windows.Forms.Label
        Me.acad_clb = New System.Windows.Forms.CheckedListBox
        Me.ccad = New System.Windows.Forms.Label
        Me.ssbut = New System.Windows.Forms.Button
        Me.scbut = New System.Windows.Forms.Button
        Me.sook = New System.Windows.Forms.Label
        Me.Button1 = New System.Windows.Forms.Button
        Me.Button12 = New System.Windows.Forms.Button
        Me.tbut = New System.Windows.Forms.Button
        Me.fbd = New System.Windows.Forms.FolderBrowserDialog
        Me.GroupBox6.SuspendLayout()
        Me.SuspendLayout()
        '
        'GroupBox6
        '
        Me.GroupBox6.Controls.Add(Me.ccad3)
        Me.GroupBox6.Controls.Add(Me.Label2)
        Me.GroupBox6.Controls.Add(Me.Button2)
        Me.GroupBox6.Controls.Add(Me.Label46)
        Me.GroupBox6.Controls.Add(Me.drve_lb)
        Me.GroupBox6.Controls.Add(Me.ccad2)
        Me.GroupBox6.Controls.Add(Me.Label37)
        Me.GroupBox6.Controls.Add(Me.ccad1)
        Me.GroupBox6.Controls.Add(Me.Label35)
        Me.GroupBox6.Controls.Add(Me.Label34)
        Me.GroupBox6.Controls.Add(Me.acad_clb)
        Me.GroupBox6.Controls.Add(Me.ccad)
        Me.GroupBox6.Controls.Add(Me.ssbut)
        Me.GroupBox6.Controls.Add(Me.scbut)
        Me.GroupBox6.Location = New System.Drawing.Point(8, 12)
        Me.GroupBox6.Name = "GroupBox6"
        Me.GroupBox6.Size = New System.Drawing.Size(508, 369)
        Me.GroupBox6.TabIndex = 10
        Me.GroupBox6.TabStop = False
        Me.GroupBox6.Text = "Select AutoCAD Program"
        '
        'ccad3
        '
        Me.ccad3.BackColor = System.Drawing.Color.White
        Me.ccad3.BorderStyle = System.Windows.Forms.BorderStyle.Fixed3D
        Me.ccad3.ForeColor = System.Drawing.Color.FromArgb(CType(CType(255, Byte), Integer), CType(CType(128, Byte), Integer), CType(CType(0, Byte), Integer))
        Me.ccad3.Location = New System.Drawing.Point(104, 268)
        Me.ccad3.Name = "ccad3"
        Me.ccad3.Size = New System.Drawing.Size(396, 48)
        Me.ccad3.TabIndex = 17
        Me.ccad3.Text = "Label5"
        Me.ccad3.TextAlign = System.Drawing.ContentAlignment.MiddleLeft
        '
        'Label2
        '
        Me.Label2.Location = New System.Drawing.Point(8, 276)
        Me.Label2.Name = "Label2"
        Me.Label2.Size = New System.Drawing.Size(91, 30)
        Me.Label2.TabIndex = 16
        Me.Label2.Text = "User Settings Path:"
        '
        'Button2
        '
        Me.Button2.BackColor = System.Drawing.Color.Red
        Me.Button2.Location = New System.Drawing.Point(464, 160)
        Me.Button2.Name = "Button2"
        Me.Button2.Size = New System.Drawing.Size(32, 20)
        Me.Button2.TabIndex = 15
        Me.Button2.Text = "Set C: Drive"
        Me.Button2.UseVisualStyleBackColor = False
        Me.Button2.Visible = False
        '
        'Label46
        '
        Me.Label46.AutoSize = True
        Me.Label46.ForeColor = System.Drawing.SystemColors.ControlText
        Me.Label46.Location = New System.Drawing.Point(360, 164)
        Me.Label46.Name = "Label46"
        Me.Label46.Size = New System.Drawing.Size(95, 13)
        Me.Label46.TabIndex = 14
        Me.Label46.Text = "Overide to C: drive"
        Me.Label46.TextAlign = System.Drawing.ContentAlignment.MiddleCenter
        Me.Label46.Visible = False
        '
        'drve_lb
        '
        Me.drve_lb.CheckOnClick = True
        Me.drve_lb.Location = New System.Drawing.Point(396, 96)
        Me.drve_lb.Name = "drve_lb"
        Me.drve_lb.Size = New System.Drawing.Size(104, 64)
        Me.drve_lb.TabIndex = 12
        Me.drve_lb.TabStop = False
        '
        'ccad2
        '
        Me.ccad2.BackColor = System.Drawing.Color.White
        Me.ccad2.BorderStyle = System.Windows.Forms.BorderStyle.Fixed3D
        Me.ccad2.ForeColor = System.Drawing.Color.FromArgb(CType(CType(255, Byte), Integer), CType(CType(128, Byte), Integer), CType(CType(0, Byte), Integer))
        Me.ccad2.Location = New System.Drawing.Point(104, 326)
        Me.ccad2.Name = "ccad2"
        Me.ccad2.Size = New System.Drawing.Size(396, 20)
        Me.ccad2.TabIndex = 11
        Me.ccad2.Text = "Label5"
        Me.ccad2.TextAlign = System.Drawing.ContentAlignment.MiddleLeft
        '
        'Label37
        '
        Me.Label37.AutoSize = True
        Me.Label37.Location = New System.Drawing.Point(4, 329)
        Me.Label37.Name = "Label37"
        Me.Label37.Size = New System.Drawing.Size(94, 13)
        Me.Label37.TabIndex = 10
        Me.Label37.Text = "Transfer Interface:"
        '
        'ccad1
        '
        Me.ccad1.BackColor = System.Drawing.Color.White
        Me.ccad1.BorderStyle = System.Windows.Forms.BorderStyle.Fixed3D
        Me.ccad1.ForeColor = System.Drawing.Color.FromArgb(CType(CType(255, Byte), Integer), CType(CType(128, Byte), Integer), CType(CType(0, Byte), Integer))
        Me.ccad1.Location = New System.Drawing.Point(104, 212)
        Me.ccad1.Name = "ccad1"
        Me.ccad1.Size = New System.Drawing.Size(396, 48)
        Me.ccad1.TabIndex = 9
        Me.ccad1.Text = "Label5"
        Me.ccad1.TextAlign = System.Drawing.ContentAlignment.MiddleLeft
        '
        'Label35
        '
        Me.Label35.Location = New System.Drawing.Point(6, 222)
        Me.Label35.Name = "Label35"
        Me.Label35.Size = New System.Drawing.Size(93, 30)
        Me.Label35.TabIndex = 8
        Me.Label35.Text = "Target Settings Path:"
        '
        'Label34
        '
        Me.Label34.AutoSize = True
        Me.Label34.Location = New System.Drawing.Point(7, 187)
        Me.Label34.Name = "Label34"
        Me.Label34.Size = New System.Drawing.Size(86, 13)
        Me.Label34.TabIndex = 7
        Me.Label34.Text = "Selected Target:"
        '
        'acad_clb
        '
        Me.acad_clb.CheckOnClick = True
        Me.acad_clb.Location = New System.Drawing.Point(8, 20)
        Me.acad_clb.Name = "acad_clb"
        Me.acad_clb.Size = New System.Drawing.Size(384, 139)
        Me.acad_clb.TabIndex = 0
        Me.acad_clb.TabStop = False
        '
        'ccad
        '
        Me.ccad.BackColor = System.Drawing.Color.White
        Me.ccad.BorderStyle = System.Windows.Forms.BorderStyle.Fixed3D
        Me.ccad.ForeColor = System.Drawing.Color.FromArgb(CType(CType(255, Byte), Integer), CType(CType(128, Byte), Integer), CType(CType(0, Byte), Integer))
        Me.ccad.Location = New System.Drawing.Point(104, 184)
        Me.ccad.Name = "ccad"
        Me.ccad.Size = New System.Drawing.Size(396, 20)
        Me.ccad.TabIndex = 6
        Me.ccad.Text = "Label5"
        Me.ccad.TextAlign = System.Drawing.ContentAlignment.MiddleLeft
        '
        'ssbut
        '
        Me.ssbut.Location = New System.Drawing.Point(396, 20)
        Me.ssbut.Name = "ssbut"
        Me.ssbut.Size = New System.Drawing.Size(104, 34)
        Me.ssbut.TabIndex = 1
        Me.ssbut.Text = "Scan for AutoCad Programs"
        '
        'scbut
        '
        Me.scbut.Location = New System.Drawing.Point(396, 60)
        Me.scbut.Name = "scbut"
        Me.scbut.Size = New System.Drawing.Size(104, 28)
        Me.scbut.TabIndex = 2
        Me.scbut.Text = "Stop Scanning"
        '
        'sook
        '
        Me.sook.BorderStyle = System.Windows.Forms.BorderStyle.Fixed3D
        Me.sook.Location = New System.Drawing.Point(7, 384)
        Me.sook.Name = "sook"
        Me.sook.Size = New System.Drawing.Size(508, 50)
        Me.sook.TabIndex = 11
        Me.sook.Text = "Label34"
        '
        'Button1
        '
        Me.Button1.Location = New System.Drawing.Point(410, 442)
        Me.Button1.Name = "Button1"
        Me.Button1.Size = New System.Drawing.Size(104, 24)
        Me.Button1.TabIndex = 14
        Me.Button1.Text = "OK"
        '
        'Button12
        '
        Me.Button12.BackColor = System.Drawing.SystemColors.Info
        Me.Button12.Font = New System.Drawing.Font("Microsoft Sans Serif", 8.25!, System.Drawing.FontStyle.Regular, System.Drawing.GraphicsUnit.Point, CType(0, Byte))
        Me.Button12.Location = New System.Drawing.Point(6, 442)
        Me.Button12.Name = "Button12"
        Me.Button12.Size = New System.Drawing.Size(16, 20)
        Me.Button12.TabIndex = 45
        Me.Button12.Text = "?"
        Me.Button12.UseVisualStyleBackColor = False
        '
        'tbut
        '
        Me.tbut.Location = New System.Drawing.Point(30, 442)
        Me.tbut.Name = "tbut"
        Me.tbut.Size = New System.Drawing.Size(208, 24)
        Me.tbut.TabIndex = 46
        Me.tbut.Text = "Remove Custom Menu Files"
        '
        'fbd
        '
        Me.fbd.ShowNewFolderButton = False
        '
        'asetup
        '
        Me.AutoScaleBaseSize = New System.Drawing.Size(5, 13)
        Me.ClientSize = New System.Drawing.Size(520, 469)
        Me.Controls.Add(Me.tbut)
        Me.Controls.Add(Me.Button12)
        Me.Controls.Add(Me.Button1)
        Me.Controls.Add(Me.sook)
        Me.Controls.Add(Me.GroupBox6)
        Me.FormBorderStyle = System.Windows.Forms.FormBorderStyle.FixedSingle
        Me.Icon = CType(resources.GetObject("$this.Icon"), System.Drawing.Icon)
        Me.MaximizeBox = False
        Me.MinimizeBox = False
        Me.Name = "asetup"
        Me.StartPosition = System.Windows.Forms.FormStartPosition.CenterScreen
        Me.Text = "AutoCAD Setup"
        Me.GroupBox6.ResumeLayout(False)
        Me.GroupBox6.PerformLayout()
        Me.ResumeLayout(False)

    End Sub
    Friend WithEvents ccad3 As System.Windows.Forms.Label
    Friend WithEvents Label2 As System.Windows.Forms.Label
    Friend WithEvents fbd As System.Windows.Forms.FolderBrowserDialog
    Friend WithEvents GroupBox6 As System.Windows.Forms.GroupBox
    Friend WithEvents Label46 As System.Windows.Forms.Label
    Friend WithEvents drve_lb As System.Windows.Forms.CheckedListBox
    Friend WithEvents ccad2 As System.Windows.Forms.Label
    Friend WithEvents Label37 As System.Windows.Forms.Label
    Friend WithEvents ccad1 As System.Windows.Forms.Label
    Friend WithEvents Label35 As System.Windows.Forms.Label
    Friend WithEvents Label34 As System.Windows.Forms.Label
    Friend WithEvents acad_clb As System.Windows.Forms.CheckedListBox
    Friend WithEvents ccad As System.Windows.Forms.Label
    Friend WithEvents ssbut As System.Windows.Forms.Button
    Friend WithEvents scbut As System.Windows.Forms.Button
    Friend WithEvents sook As System.Windows.Forms.Label
    Friend WithEvents Button1 As System.Windows.Forms.Button
    Friend WithEvents Button12 As System.Windows.Forms.Button
    Friend WithEvents Button2 As System.Windows.Forms.Button
    Friend WithEvents tbut As System.Windows.Forms.Button
End Class
