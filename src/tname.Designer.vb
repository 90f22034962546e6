<Global.Microsoft.VisualBasic.CompilerServices.DesignerGenerated()> _
Partial Class tname
    Inherits System.Windows.Forms.Form

    'Form overrides dispose to clean up the component list.
    <System.Diagnostics.DebuggerNonUserCode()> _
    Protected Overrides Sub Dispose(ByVal disposing As Boolean)
        Try
            If disposing AndAlso components IsNot Nothing Then
                components.Dispose()
            End If
        Finally
            MyBase.Dispose(disposing)
        End Try
    End Sub

    'Required by the Windows Form Designer
    Private components As System.ComponentModel.IContainer

    'NOTE: The following procedure is required by the Windows Form Designer
    'It can be modified using the Windows Form Designer.  
    'Do not modify it using the code editor.
    <System.Diagnostics.DebuggerStepThrough()> _
    Private Sub InitializeComponent()
        Me.cname_cb = New System.Windows.Forms.ComboBox
        Me.Button1 = New System.Windows.Forms.Button
        Me.Label25 = New System.Windows.Forms.Label
        Me.Label1 = New System.Windows.Forms.Label
        Me.Label2 = New System.Windows.Forms.Label
        Me.tname_latin = New System.Windows.Forms.TextBox
        Me.tname_common = New System.Windows.Forms.TextBox
        Me.Button2 = New System.Windows.Forms.Button
        Me.Label3 = New System.Windows.Forms.Label
        Me.Label4 = New System.Windows.Forms.Label
        Me.Button5 = New System.Windows.Forms.Button
        Me.Label5 = New System.Windows.Forms.Label
        Me.tname_lab = New System.Windows.Forms.Label
        Me.Panel1 = New System.Windows.Forms.Panel
        Me.Button4 = New System.Windows.Forms.Button
        Me.tname_abba = New System.Windows.Forms.TextBox
        Me.Label6 = New System.Windows.Forms.Label
        Me.Button3 = New System.Windows.Forms.Button
        Me.Button6 = New System.Windows.Forms.Button
        Me.Panel1.SuspendLayout()
        Me.SuspendLayout()
        '
        'cname_cb
        '
        Me.cname_cb.DropDownStyle = System.Windows.Forms.ComboBoxStyle.DropDownList
        Me.cname_cb.FlatStyle = System.Windows.Forms.FlatStyle.Flat
        Me.cname_cb.FormattingEnabled = True
        Me.cname_cb.Location = New System.Drawing.Point(22, 84)
        Me.cname_cb.Name = "cname_cb"
        Me.cname_cb.Size = New System.Drawing.Size(391, 21)
        Me.cname_cb.Sorted = True
        Me.cname_cb.TabIndex = 1
        '
        'Button1
        '
        Me.Button1.Font = New System.Drawing.Font("Microsoft Sans Serif", 8.25!, System.Drawing.FontStyle.Bold, System.Drawing.GraphicsUnit.Point, CType(0, Byte))
        Me.Button1.Location = New System.Drawing.Point(434, 66)
        Me.Button1.Name = "Button1"
        Me.Button1.Size = New System.Drawing.Size(106, 44)
        Me.Button1.TabIndex = 2
        Me.Button1.Text = "Apply and Return"
        Me.Button1.UseVisualStyleBackColor = True
        '
        'Label25
        '
        Me.Label25.Font = New System.Drawing.Font("Microsoft Sans Serif", 9.75!, System.Drawing.FontStyle.Regular, System.Drawing.GraphicsUnit.Point, CType(0, Byte))
        Me.Label25.ForeColor = System.Drawing.Color.Maroon
        Me.Label25.Location = New System.Drawing.Point(36, 6)
        Me.Label25.Name = "Label25"
        Me.Label25.Size = New System.Drawing.Size(473, 18)
        Me.Label25.TabIndex = 10
        Me.Label25.Text = "The following tree name is not found in the database and can not be accepted."
        '
        'Label1
        '
        Me.Label1.Font = New System.Drawing.Font("Microsoft Sans Serif", 9.0!, System.Drawing.FontStyle.Regular, System.Drawing.GraphicsUnit.Point, CType(0, Byte))
        Me.Label1.ForeColor = System.Drawing.Color.Black
        Me.Label1.Location = New System.Drawing.Point(19, 63)
        Me.Label1.Name = "Label1"
        Me.Label1.Size = New System.Drawing.Size(398, 23)
        Me.Label1.TabIndex = 11
        Me.Label1.Text = "Select its replacement from the drop down list below and select Apply."
        '
        'Label2
        '
        Me.Label2.Font = New System.Drawing.Font("Microsoft Sans Serif", 9.0!, System.Drawing.FontStyle.Regular, System.Drawing.GraphicsUnit.Point, CType(0, Byte))
        Me.Label2.ForeColor = System.Drawing.Color.Black
        Me.Label2.Location = New System.Drawing.Point(29, 9)
        Me.Label2.Name = "Label2"
        Me.Label2.Size = New System.Drawing.Size(491, 35)
        Me.Label2.TabIndex = 12
        Me.Label2.Text = "If the correct name is not found in the database you can edit the text below and " & _
            "select ADD to enter the tree to the database but ensure it is spelt and formatted" & _
            " correctly etc."
        Me.Label2.TextAlign = System.Drawing.ContentAlignment.MiddleCenter
        '
        'tname_latin
        '
        Me.tname_latin.Location = New System.Drawing.Point(113, 58)
        Me.tname_latin.Name = "tname_latin"
        Me.tname_latin.Size = New System.Drawing.Size(303, 20)
        Me.tname_latin.TabIndex = 13
        '
        'tname_common
        '
        Me.tname_common.Location = New System.Drawing.Point(113, 84)
        Me.tname_common.Name = "tname_common"
        Me.tname_common.Size = New System.Drawing.Size(303, 20)
        Me.tname_common.TabIndex = 14
        '
        'Button2
        '
        Me.Button2.Location = New System.Drawing.Point(422, 59)
        Me.Button2.Name = "Button2"
        Me.Button2.Size = New System.Drawing.Size(106, 43)
        Me.Button2.TabIndex = 15
        Me.Button2.Text = "ADD to Database"
        Me.Button2.UseVisualStyleBackColor = True
        '
        'Label3
        '
        Me.Label3.AutoSize = True
        Me.Label3.Font = New System.Drawing.Font("Microsoft Sans Serif", 9.0!, System.Drawing.FontStyle.Bold, System.Drawing.GraphicsUnit.Point, CType(0, Byte))
        Me.Label3.ForeColor = System.Drawing.Color.Black
        Me.Label3.Location = New System.Drawing.Point(18, 59)
        Me.Label3.Name = "Label3"
        Me.Label3.Size = New System.Drawing.Size(85, 15)
        Me.Label3.TabIndex = 16
        Me.Label3.Text = "Latin Name:"
        '
        'Label4
        '
        Me.Label4.AutoSize = True
        Me.Label4.Font = New System.Drawing.Font("Microsoft Sans Serif", 9.0!, System.Drawing.FontStyle.Regular, System.Drawing.GraphicsUnit.Point, CType(0, Byte))
        Me.Label4.ForeColor = System.Drawing.Color.Black
        Me.Label4.Location = New System.Drawing.Point(5, 86)
        Me.Label4.Name = "Label4"
        Me.Label4.Size = New System.Drawing.Size(98, 15)
        Me.Label4.TabIndex = 17
        Me.Label4.Text = "Common Name:"
        '
        'Button5
        '
        Me.Button5.BackColor = System.Drawing.Color.FromArgb(CType(CType(255, Byte), Integer), CType(CType(192, Byte), Integer), CType(CType(128, Byte), Integer))
        Me.Button5.Font = New System.Drawing.Font("Microsoft Sans Serif", 8.25!, System.Drawing.FontStyle.Regular, System.Drawing.GraphicsUnit.Point, CType(0, Byte))
        Me.Button5.Location = New System.Drawing.Point(535, 6)
        Me.Button5.Name = "Button5"
        Me.Button5.Size = New System.Drawing.Size(16, 20)
        Me.Button5.TabIndex = 43
        Me.Button5.TabStop = False
        Me.Button5.Text = "?"
        Me.Button5.UseVisualStyleBackColor = False
        '
        'Label5
        '
        Me.Label5.Font = New System.Drawing.Font("Microsoft Sans Serif", 9.0!, System.Drawing.FontStyle.Regular, System.Drawing.GraphicsUnit.Point, CType(0, Byte))
        Me.Label5.ForeColor = System.Drawing.Color.DimGray
        Me.Label5.Location = New System.Drawing.Point(19, 119)
        Me.Label5.Name = "Label5"
        Me.Label5.Size = New System.Drawing.Size(516, 34)
        Me.Label5.TabIndex = 44
        Me.Label5.Text = "All remaining trees with the same name will also automatically be matched to the a" & _
            "bove choice."
        '
        'tname_lab
        '
        Me.tname_lab.BackColor = System.Drawing.Color.White
        Me.tname_lab.BorderStyle = System.Windows.Forms.BorderStyle.FixedSingle
        Me.tname_lab.Font = New System.Drawing.Font("Microsoft Sans Serif", 11.25!, System.Drawing.FontStyle.Regular, System.Drawing.GraphicsUnit.Point, CType(0, Byte))
        Me.tname_lab.ForeColor = System.Drawing.Color.DarkGreen
        Me.tname_lab.Location = New System.Drawing.Point(36, 26)
        Me.tname_lab.Name = "tname_lab"
        Me.tname_lab.Size = New System.Drawing.Size(473, 24)
        Me.tname_lab.TabIndex = 45
        Me.tname_lab.Text = "xx"
        Me.tname_lab.TextAlign = System.Drawing.ContentAlignment.MiddleCenter
        '
        'Panel1
        '
        Me.Panel1.BackColor = System.Drawing.Color.Ivory
        Me.Panel1.Controls.Add(Me.Button4)
        Me.Panel1.Controls.Add(Me.tname_abba)
        Me.Panel1.Controls.Add(Me.Label6)
        Me.Panel1.Controls.Add(Me.Label2)
        Me.Panel1.Controls.Add(Me.tname_latin)
        Me.Panel1.Controls.Add(Me.tname_common)
        Me.Panel1.Controls.Add(Me.Button2)
        Me.Panel1.Controls.Add(Me.Label4)
        Me.Panel1.Controls.Add(Me.Label3)
        Me.Panel1.Location = New System.Drawing.Point(7, 164)
        Me.Panel1.Name = "Panel1"
        Me.Panel1.Size = New System.Drawing.Size(535, 139)
        Me.Panel1.TabIndex = 46
        '
        'Button4
        '
        Me.Button4.Location = New System.Drawing.Point(270, 110)
        Me.Button4.Name = "Button4"
        Me.Button4.Size = New System.Drawing.Size(85, 22)
        Me.Button4.TabIndex = 48
        Me.Button4.Text = "<< Generate"
        Me.Button4.UseVisualStyleBackColor = True
        '
        'tname_abba
        '
        Me.tname_abba.Location = New System.Drawing.Point(113, 110)
        Me.tname_abba.Name = "tname_abba"
        Me.tname_abba.Size = New System.Drawing.Size(151, 20)
        Me.tname_abba.TabIndex = 18
        '
        'Label6
        '
        Me.Label6.AutoSize = True
        Me.Label6.Font = New System.Drawing.Font("Microsoft Sans Serif", 9.0!, System.Drawing.FontStyle.Regular, System.Drawing.GraphicsUnit.Point, CType(0, Byte))
        Me.Label6.ForeColor = System.Drawing.Color.Black
        Me.Label6.Location = New System.Drawing.Point(5, 112)
        Me.Label6.Name = "Label6"
        Me.Label6.Size = New System.Drawing.Size(104, 15)
        Me.Label6.TabIndex = 19
        Me.Label6.Text = "Latin Abbreviation"
        '
        'Button3
        '
        Me.Button3.Location = New System.Drawing.Point(7, 309)
        Me.Button3.Name = "Button3"
        Me.Button3.Size = New System.Drawing.Size(81, 22)
        Me.Button3.TabIndex = 47
        Me.Button3.Text = "Abort All"
        Me.Button3.UseVisualStyleBackColor = True
        '
        'Button6
        '
        Me.Button6.Location = New System.Drawing.Point(481, 309)
        Me.Button6.Name = "Button6"
        Me.Button6.Size = New System.Drawing.Size(61, 22)
        Me.Button6.TabIndex = 48
        Me.Button6.Text = "Ignore"
        Me.Button6.UseVisualStyleBackColor = True
        '
        'tname
        '
        Me.AutoScaleDimensions = New System.Drawing.SizeF(6.0!, 13.0!)
        Me.AutoScaleMode = System.Windows.Forms.AutoScaleMode.Font
        Me.ClientSize = New System.Drawing.Size(554, 333)
        Me.ControlBox = False
        Me.Controls.Add(Me.Button6)
        Me.Controls.Add(Me.Button3)
        Me.Controls.Add(Me.Panel1)
        Me.Controls.Add(Me.tname_lab)
        Me.Controls.Add(Me.Label5)
        Me.Controls.Add(Me.Button5)
        Me.Controls.Add(Me.Label1)
        Me.Controls.Add(Me.Label25)
        Me.Controls.Add(Me.Button1)
        Me.Controls.Add(Me.cname_cb)
        Me.FormBorderStyle = System.Windows.Forms.FormBorderStyle.FixedToolWindow
        Me.Name = "tname"
        Me.Text = "Tree Name Control"
        Me.Panel1.ResumeLayout(False)
        Me.Panel1.PerformLayout()
        Me.ResumeLayout(False)

    End Sub
    Friend WithEvents cname_cb As System.Windows.Forms.ComboBox
    Friend WithEvents Button1 As System.Windows.Forms.Button
    Friend WithEvents Label25 As System.Windows.Forms.Label
    Friend WithEvents Label1 As System.Windows.Forms.Label
    Friend WithEvents Label2 As System.Windows.Forms.Label
    Friend WithEvents tname_latin As System.Windows.Forms.TextBox
    Friend WithEvents tname_common As System.Windows.Forms.TextBox
    Friend WithEvents Button2 As System.Windows.Forms.Button
    Friend WithEvents Label3 As System.Windows.Forms.Label
    Friend WithEvents Label4 As System.Windows.Forms.Label
    Friend WithEvents Button5 As System.Windows.Forms.Button
    Friend WithEvents Label5 As System.Windows.Forms.Label
    Friend WithEvents tname_lab As System.Windows.Forms.Label
    Friend WithEvents Panel1 As System.Windows.Forms.Panel
    Friend WithEvents Button3 As System.Windows.Forms.Button
    Friend WithEvents tname_abba As System.Windows.Forms.TextBox
    Friend WithEvents Label6 As System.Windows.Forms.Label
    Friend WithEvents Button4 As System.Windows.Forms.Button
    Friend WithEvents Button6 As System.Windows.Forms.Button
End Class
