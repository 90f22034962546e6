Partial Class Form3
    Inherits System.Windows.Forms.Form

    'NOTE: The following procedure is required by the Windows Form Designer
    'It can be modified using the Windows Form Designer.  
    'Do not modify it using the code editor.
    <System.Diagnostics.DebuggerStepThrough()> _
    Private Sub InitializeComponentPart2()
        Me.sizer_rr.Font = New System.Drawing.Font("Microsoft Sans Serif", 9.75!, System.Drawing.FontStyle.Regular, System.Drawing.GraphicsUnit.Point, CType(0, Byte))
        Me.sizer_rr.Increment = New Decimal(New Integer() {100, 0, 0, 0})
        Me.sizer_rr.Location = New System.Drawing.Point(252, 8)
        Me.sizer_rr.Maximum = New Decimal(New Integer() {20000, 0, 0, 0})
        Me.sizer_rr.Minimum = New Decimal(New Integer() {100, 0, 0, 0})
        Me.sizer_rr.Name = "sizer_rr"
        Me.sizer_rr.Size = New System.Drawing.Size(52, 22)
        Me.sizer_rr.TabIndex = 54
        Me.ToolTip1.SetToolTip(Me.sizer_rr, "Adjusts the size of the category coloured disk in mm")
        Me.sizer_rr.Value = New Decimal(New Integer() {100, 0, 0, 0})
        '
        'Panel54
        '
        Me.Panel54.BackColor = System.Drawing.Color.FromArgb(CType(CType(192, Byte), Integer), CType(CType(255, Byte), Integer), CType(CType(192, Byte), Integer))
        Me.Panel54.BorderStyle = System.Windows.Forms.BorderStyle.FixedSingle
        Me.Panel54.Controls.Add(Me.sym_line_sw)
        Me.Panel54.Controls.Add(Me.sizer_slw)
        Me.Panel54.Controls.Add(Me.sizer_dub)
        Me.Panel54.Controls.Add(Me.Label161)
        Me.Panel54.Controls.Add(Me.sizer_squ)
        Me.Panel54.Controls.Add(Me.Label160)
        Me.Panel54.Controls.Add(Me.sizer_rect)
        Me.Panel54.Controls.Add(Me.Label159)
        Me.Panel54.Controls.Add(Me.sizer_tri)
        Me.Panel54.Controls.Add(Me.Label158)
        Me.Panel54.Controls.Add(Me.sizer_cat)
        Me.Panel54.Controls.Add(Me.Label2)
        Me.Panel54.Location = New System.Drawing.Point(9, 39)
        Me.Panel54.Name = "Panel54"
        Me.Panel54.Size = New System.Drawing.Size(323, 205)
        Me.Panel54.TabIndex = 55
        '
        'sym_line_sw
        '
        Me.sym_line_sw.AutoSize = True
        Me.sym_line_sw.Location = New System.Drawing.Point(13, 177)
        Me.sym_line_sw.Name = "sym_line_sw"
        Me.sym_line_sw.Size = New System.Drawing.Size(203, 17)
        Me.sym_line_sw.TabIndex = 55
        Me.sym_line_sw.Text = "Use Polyline Width for Symbol Outline"
        Me.ToolTip1.SetToolTip(Me.sym_line_sw, "Show a square TPZ")
        '
        'sizer_slw
        '
        Me.sizer_slw.Font = New System.Drawing.Font("Microsoft Sans Serif", 9.75!, System.Drawing.FontStyle.Regular, System.Drawing.GraphicsUnit.Point, CType(0, Byte))
        Me.sizer_slw.Increment = New Decimal(New Integer() {10, 0, 0, 0})
        Me.sizer_slw.Location = New System.Drawing.Point(252, 174)
        Me.sizer_slw.Maximum = New Decimal(New Integer() {900, 0, 0, 0})
        Me.sizer_slw.Name = "sizer_slw"
        Me.sizer_slw.Size = New System.Drawing.Size(52, 22)
        Me.sizer_slw.TabIndex = 56
        Me.ToolTip1.SetToolTip(Me.sizer_slw, "Adjusts the size of the Fence outline")
        Me.sizer_slw.Value = New Decimal(New Integer() {100, 0, 0, 0})
        '
        'sizer_dub
        '
        Me.sizer_dub.Font = New System.Drawing.Font("Microsoft Sans Serif", 9.75!, System.Drawing.FontStyle.Regular, System.Drawing.GraphicsUnit.Point, CType(0, Byte))
        Me.sizer_dub.Increment = New Decimal(New Integer() {100, 0, 0, 0})
        Me.sizer_dub.Location = New System.Drawing.Point(252, 126)
        Me.sizer_dub.Maximum = New Decimal(New Integer() {20000, 0, 0, 0})
        Me.sizer_dub.Name = "sizer_dub"
        Me.sizer_dub.Size = New System.Drawing.Size(52, 22)
        Me.sizer_dub.TabIndex = 62
        Me.ToolTip1.SetToolTip(Me.sizer_dub, "Adjusts the size of the category coloured disk in mm")
        Me.sizer_dub.Value = New Decimal(New Integer() {100, 0, 0, 0})
        '
        'Label161
        '
        Me.Label161.AutoSize = True
        Me.Label161.Location = New System.Drawing.Point(10, 130)
        Me.Label161.Name = "Label161"
        Me.Label161.Size = New System.Drawing.Size(204, 13)
        Me.Label161.TabIndex = 61
        Me.Label161.Text = "Outer (double) Symbol Displacement Size:"
        '
        'sizer_squ
        '
        Me.sizer_squ.Font = New System.Drawing.Font("Microsoft Sans Serif", 9.75!, System.Drawing.FontStyle.Regular, System.Drawing.GraphicsUnit.Point, CType(0, Byte))
        Me.sizer_squ.Increment = New Decimal(New Integer() {100, 0, 0, 0})
        Me.sizer_squ.Location = New System.Drawing.Point(252, 98)
        Me.sizer_squ.Maximum = New Decimal(New Integer() {20000, 0, 0, 0})
        Me.sizer_squ.Minimum = New Decimal(New Integer() {100, 0, 0, 0})
        Me.sizer_squ.Name = "sizer_squ"
        Me.sizer_squ.Size = New System.Drawing.Size(52, 22)
        Me.sizer_squ.TabIndex = 60
        Me.ToolTip1.SetToolTip(Me.sizer_squ, "Adjusts the size of the category coloured disk in mm")
        Me.sizer_squ.Value = New Decimal(New Integer() {100, 0, 0, 0})
        '
        'Label160
        '
        Me.Label160.AutoSize = True
        Me.Label160.Location = New System.Drawing.Point(10, 102)
        Me.Label160.Name = "Label160"
        Me.Label160.Size = New System.Drawing.Size(149, 13)
        Me.Label160.TabIndex = 59
        Me.Label160.Text = "Square Category Symbol Size:"
        '
        'sizer_rect
        '
        Me.sizer_rect.Font = New System.Drawing.Font("Microsoft Sans Serif", 9.75!, System.Drawing.FontStyle.Regular, System.Drawing.GraphicsUnit.Point, CType(0, Byte))
        Me.sizer_rect.Increment = New Decimal(New Integer() {100, 0, 0, 0})
        Me.sizer_rect.Location = New System.Drawing.Point(252, 70)
        Me.sizer_rect.Maximum = New Decimal(New Integer() {20000, 0, 0, 0})
        Me.sizer_rect.Minimum = New Decimal(New Integer() {100, 0, 0, 0})
        Me.sizer_rect.Name = "sizer_rect"
        Me.sizer_rect.Size = New System.Drawing.Size(52, 22)
        Me.sizer_rect.TabIndex = 58
        Me.ToolTip1.SetToolTip(Me.sizer_rect, "Adjusts the size of the category coloured disk in mm")
        Me.sizer_rect.Value = New Decimal(New Integer() {100, 0, 0, 0})
        '
        'Label159
        '
        Me.Label159.AutoSize = True
        Me.Label159.Location = New System.Drawing.Point(10, 74)
        Me.Label159.Name = "Label159"
        Me.Label159.Size = New System.Drawing.Size(164, 13)
        Me.Label159.TabIndex = 57
        Me.Label159.Text = "Rectangle Category Symbol Size:"
        '
        'sizer_tri
        '
        Me.sizer_tri.Font = New System.Drawing.Font("Microsoft Sans Serif", 9.75!, System.Drawing.FontStyle.Regular, System.Drawing.GraphicsUnit.Point, CType(0, Byte))
        Me.sizer_tri.Increment = New Decimal(New Integer() {100, 0, 0, 0})
        Me.sizer_tri.Location = New System.Drawing.Point(252, 42)
        Me.sizer_tri.Maximum = New Decimal(New Integer() {20000, 0, 0, 0})
        Me.sizer_tri.Minimum = New Decimal(New Integer() {100, 0, 0, 0})
        Me.sizer_tri.Name = "sizer_tri"
        Me.sizer_tri.Size = New System.Drawing.Size(52, 22)
        Me.sizer_tri.TabIndex = 56
        Me.ToolTip1.SetToolTip(Me.sizer_tri, "Adjusts the size of the category coloured disk in mm")
        Me.sizer_tri.Value = New Decimal(New Integer() {100, 0, 0, 0})
        '
        'Label158
        '
        Me.Label158.AutoSize = True
        Me.Label158.Location = New System.Drawing.Point(10, 46)
        Me.Label158.Name = "Label158"
        Me.Label158.Size = New System.Drawing.Size(153, 13)
        Me.Label158.TabIndex = 55
        Me.Label158.Text = "Triangle Category Symbol Size:"
        '
        'sizer_cat
        '
        Me.sizer_cat.Font = New System.Drawing.Font("Microsoft Sans Serif", 9.75!, System.Drawing.FontStyle.Regular, System.Drawing.GraphicsUnit.Point, CType(0, Byte))
        Me.sizer_cat.Increment = New Decimal(New Integer() {100, 0, 0, 0})
        Me.sizer_cat.Location = New System.Drawing.Point(252, 14)
        Me.sizer_cat.Maximum = New Decimal(New Integer() {20000, 0, 0, 0})
        Me.sizer_cat.Minimum = New Decimal(New Integer() {100, 0, 0, 0})
        Me.sizer_cat.Name = "sizer_cat"
        Me.sizer_cat.Size = New System.Drawing.Size(52, 22)
        Me.sizer_cat.TabIndex = 52
        Me.ToolTip1.SetToolTip(Me.sizer_cat, "Adjusts the size of the category coloured disk in mm")
        Me.sizer_cat.Value = New Decimal(New Integer() {100, 0, 0, 0})
        '
        'Label2
        '
        Me.Label2.AutoSize = True
        Me.Label2.Location = New System.Drawing.Point(10, 18)
        Me.Label2.Name = "Label2"
        Me.Label2.Size = New System.Drawing.Size(144, 13)
        Me.Label2.TabIndex = 51
        Me.Label2.Text = "Donut Category Symbol Size:"
        '
        'txt_tb
        '
        Me.txt_tb.Controls.Add(Me.Panel55)
        Me.txt_tb.Controls.Add(Me.Panel49)
        Me.txt_tb.Location = New System.Drawing.Point(4, 25)
        Me.txt_tb.Name = "txt_tb"
        Me.txt_tb.Size = New System.Drawing.Size(339, 388)
        Me.txt_tb.TabIndex = 3
        Me.txt_tb.Text = "Text"
        Me.txt_tb.UseVisualStyleBackColor = True
        '
        'Panel55
        '
        Me.Panel55.BackColor = System.Drawing.Color.FromArgb(CType(CType(255, Byte), Integer), CType(CType(255, Byte), Integer), CType(CType(192, Byte), Integer))
        Me.Panel55.BorderStyle = System.Windows.Forms.BorderStyle.FixedSingle
        Me.Panel55.Controls.Add(Me.Button3)
        Me.Panel55.Controls.Add(Me.text_su)
        Me.Panel55.Controls.Add(Me.Button53)
        Me.Panel55.Controls.Add(Me.Button34)
        Me.Panel55.Controls.Add(Me.text_hb)
        Me.Panel55.Controls.Add(Me.sizer_text)
        Me.Panel55.Controls.Add(Me.Label1)
        Me.Panel55.Controls.Add(Me.text_ty)
        Me.Panel55.Controls.Add(Me.Button31)
        Me.Panel55.Controls.Add(Me.Label3)
        Me.Panel55.Controls.Add(Me.Button36)
        Me.Panel55.Controls.Add(Me.sizer_offset)
        Me.Panel55.Controls.Add(Me.text_cfl)
        Me.Panel55.Location = New System.Drawing.Point(23, 210)
        Me.Panel55.Name = "Panel55"
        Me.Panel55.Size = New System.Drawing.Size(296, 173)
        Me.Panel55.TabIndex = 59
        '
        'Button3
        '
        Me.Button3.BackColor = System.Drawing.SystemColors.Info
        Me.Button3.Font = New System.Drawing.Font("Microsoft Sans Serif", 8.25!, System.Drawing.FontStyle.Regular, System.Drawing.GraphicsUnit.Point, CType(0, Byte))
        Me.Button3.Location = New System.Drawing.Point(252, 65)
        Me.Button3.Name = "Button3"
        Me.Button3.Size = New System.Drawing.Size(16, 20)
        Me.Button3.TabIndex = 61
        Me.Button3.TabStop = False
        Me.Button3.Text = "?"
        Me.Button3.UseVisualStyleBackColor = False
        '
        'text_su
        '
        Me.text_su.Location = New System.Drawing.Point(25, 66)
        Me.text_su.Name = "text_su"
        Me.text_su.Size = New System.Drawing.Size(252, 22)
        Me.text_su.TabIndex = 62
        Me.text_su.Text = "Display Category as Tag Number Suffix"
        '
        'Button53
        '
        Me.Button53.BackColor = System.Drawing.SystemColors.Info
        Me.Button53.Font = New System.Drawing.Font("Microsoft Sans Serif", 8.25!, System.Drawing.FontStyle.Regular, System.Drawing.GraphicsUnit.Point, CType(0, Byte))
        Me.Button53.Location = New System.Drawing.Point(252, 44)
        Me.Button53.Name = "Button53"
        Me.Button53.Size = New System.Drawing.Size(16, 20)
        Me.Button53.TabIndex = 59
        Me.Button53.TabStop = False
        Me.Button53.Text = "?"
        Me.Button53.UseVisualStyleBackColor = False
        '
        'Button34
        '
        Me.Button34.BackColor = System.Drawing.SystemColors.Info
        Me.Button34.Font = New System.Drawing.Font("Microsoft Sans Serif", 8.25!, System.Drawing.FontStyle.Regular, System.Drawing.GraphicsUnit.Point, CType(0, Byte))
        Me.Button34.Location = New System.Drawing.Point(252, 24)
        Me.Button34.Name = "Button34"
        Me.Button34.Size = New System.Drawing.Size(16, 20)
        Me.Button34.TabIndex = 58
        Me.Button34.TabStop = False
        Me.Button34.Text = "?"
        Me.Button34.UseVisualStyleBackColor = False
        '
        'text_hb
        '
        Me.text_hb.Location = New System.Drawing.Point(25, 3)
        Me.text_hb.Name = "text_hb"
        Me.text_hb.Size = New System.Drawing.Size(147, 22)
        Me.text_hb.TabIndex = 49
        Me.text_hb.Text = "Display Text Headings"
        Me.ToolTip1.SetToolTip(Me.text_hb, "Abbreviate the Text with short headings")
        '
        'sizer_text
        '
        Me.sizer_text.Font = New System.Drawing.Font("Microsoft Sans Serif", 9.75!, System.Drawing.FontStyle.Regular, System.Drawing.GraphicsUnit.Point, CType(0, Byte))
        Me.sizer_text.Increment = New Decimal(New Integer() {100, 0, 0, 0})
        Me.sizer_text.Location = New System.Drawing.Point(150, 117)
        Me.sizer_text.Maximum = New Decimal(New Integer() {10000, 0, 0, 0})
        Me.sizer_text.Minimum = New Decimal(New Integer() {100, 0, 0, 0})
        Me.sizer_text.Name = "sizer_text"
        Me.sizer_text.Size = New System.Drawing.Size(52, 22)
        Me.sizer_text.TabIndex = 54
        Me.ToolTip1.SetToolTip(Me.sizer_text, "Adjusts the height of the text in mm")
        Me.sizer_text.Value = New Decimal(New Integer() {100, 0, 0, 0})
        '
        'Label1
        '
        Me.Label1.AutoSize = True
        Me.Label1.Location = New System.Drawing.Point(49, 121)
        Me.Label1.Name = "Label1"
        Me.Label1.Size = New System.Drawing.Size(90, 13)
        Me.Label1.TabIndex = 53
        Me.Label1.Text = "Tree Text Height:"
        '
        'text_ty
        '
        Me.text_ty.Location = New System.Drawing.Point(25, 24)
        Me.text_ty.Name = "text_ty"
        Me.text_ty.Size = New System.Drawing.Size(232, 22)
        Me.text_ty.TabIndex = 48
        Me.text_ty.Text = "Display Type Character with Tag Number"
        Me.ToolTip1.SetToolTip(Me.text_ty, "Abbreviate the Text with short headings")
        '
        'Button31
        '
        Me.Button31.BackColor = System.Drawing.SystemColors.Info
        Me.Button31.Font = New System.Drawing.Font("Microsoft Sans Serif", 8.25!, System.Drawing.FontStyle.Regular, System.Drawing.GraphicsUnit.Point, CType(0, Byte))
        Me.Button31.Location = New System.Drawing.Point(218, 117)
        Me.Button31.Name = "Button31"
        Me.Button31.Size = New System.Drawing.Size(16, 20)
        Me.Button31.TabIndex = 55
        Me.Button31.TabStop = False
        Me.Button31.Text = "?"
        Me.Button31.UseVisualStyleBackColor = False
        '
        'Label3
        '
        Me.Label3.AutoSize = True
        Me.Label3.Location = New System.Drawing.Point(49, 146)
        Me.Label3.Name = "Label3"
        Me.Label3.Size = New System.Drawing.Size(87, 13)
        Me.Label3.TabIndex = 56
        Me.Label3.Text = "Tree Text Offset:"
        '
        'Button36
        '
        Me.Button36.BackColor = System.Drawing.SystemColors.Info
        Me.Button36.Font = New System.Drawing.Font("Microsoft Sans Serif", 8.25!, System.Drawing.FontStyle.Regular, System.Drawing.GraphicsUnit.Point, CType(0, Byte))
        Me.Button36.Location = New System.Drawing.Point(252, 3)
        Me.Button36.Name = "Button36"
        Me.Button36.Size = New System.Drawing.Size(16, 20)
        Me.Button36.TabIndex = 47
        Me.Button36.TabStop = False
        Me.Button36.Text = "?"
        Me.Button36.UseVisualStyleBackColor = False
        '
        'sizer_offset
        '
        Me.sizer_offset.Font = New System.Drawing.Font("Microsoft Sans Serif", 9.75!, System.Drawing.FontStyle.Regular, System.Drawing.GraphicsUnit.Point, CType(0, Byte))
        Me.sizer_offset.Increment = New Decimal(New Integer() {100, 0, 0, 0})
        Me.sizer_offset.Location = New System.Drawing.Point(150, 146)
        Me.sizer_offset.Maximum = New Decimal(New Integer() {10000, 0, 0, 0})
        Me.sizer_offset.Minimum = New Decimal(New Integer() {100, 0, 0, 0})
        Me.sizer_offset.Name = "sizer_offset"
        Me.sizer_offset.Size = New System.Drawing.Size(52, 22)
        Me.sizer_offset.TabIndex = 57
        Me.ToolTip1.SetToolTip(Me.sizer_offset, "Adjusts the position of the text from tree centre in mm")
        Me.sizer_offset.Value = New Decimal(New Integer() {100, 0, 0, 0})
        '
        'text_cfl
        '
        Me.text_cfl.Location = New System.Drawing.Point(25, 45)
        Me.text_cfl.Name = "text_cfl"
        Me.text_cfl.Size = New System.Drawing.Size(252, 22)
        Me.text_cfl.TabIndex = 60
        Me.text_cfl.Text = "Centralise First Text Line at Tree Centre"
        '
        'Panel49
        '
        Me.Panel49.BackColor = System.Drawing.Color.FromArgb(CType(CType(192, Byte), Integer), CType(CType(255, Byte), Integer), CType(CType(192, Byte), Integer))
        Me.Panel49.BorderStyle = System.Windows.Forms.BorderStyle.FixedSingle
        Me.Panel49.Controls.Add(Me.tdo_l1)
        Me.Panel49.Controls.Add(Me.tdo_l2)
        Me.Panel49.Controls.Add(Me.tdo_l5)
        Me.Panel49.Controls.Add(Me.tdo_l3)
        Me.Panel49.Controls.Add(Me.tdo_l4)
        Me.Panel49.Controls.Add(Me.tdo_l10)
        Me.Panel49.Controls.Add(Me.tdo_l9)
        Me.Panel49.Controls.Add(Me.tdo_l8)
        Me.Panel49.Controls.Add(Me.tdo_l7)
        Me.Panel49.Controls.Add(Me.tdo_l6)
        Me.Panel49.Controls.Add(Me.Button33)
        Me.Panel49.Controls.Add(Me.Label133)
        Me.Panel49.Controls.Add(Me.Label82)
        Me.Panel49.Controls.Add(Me.Label81)
        Me.Panel49.Controls.Add(Me.Label59)
        Me.Panel49.Controls.Add(Me.Label37)
        Me.Panel49.Controls.Add(Me.Label58)
        Me.Panel49.Controls.Add(Me.Label48)
        Me.Panel49.Controls.Add(Me.Label40)
        Me.Panel49.Controls.Add(Me.Label46)
        Me.Panel49.Controls.Add(Me.Label43)
        Me.Panel49.Controls.Add(Me.Label41)
        Me.Panel49.Location = New System.Drawing.Point(4, 12)
        Me.Panel49.Name = "Panel49"
        Me.Panel49.Size = New System.Drawing.Size(332, 182)
        Me.Panel49.TabIndex = 58
        '
        'tdo_l1
        '
        Me.tdo_l1.Location = New System.Drawing.Point(42, 46)
        Me.tdo_l1.Name = "tdo_l1"
        Me.tdo_l1.Size = New System.Drawing.Size(118, 21)
        Me.tdo_l1.TabIndex = 23
        Me.tdo_l1.Text = "ComboBox1"
        '
        'tdo_l2
        '
        Me.tdo_l2.Location = New System.Drawing.Point(42, 70)
        Me.tdo_l2.Name = "tdo_l2"
        Me.tdo_l2.Size = New System.Drawing.Size(118, 21)
        Me.tdo_l2.TabIndex = 24
        Me.tdo_l2.Text = "ComboBox1"
        '
        'tdo_l5
        '
        Me.tdo_l5.Location = New System.Drawing.Point(42, 142)
        Me.tdo_l5.Name = "tdo_l5"
        Me.tdo_l5.Size = New System.Drawing.Size(118, 21)
        Me.tdo_l5.TabIndex = 27
        Me.tdo_l5.Text = "ComboBox1"
        '
        'tdo_l3
        '
        Me.tdo_l3.Location = New System.Drawing.Point(42, 94)
        Me.tdo_l3.Name = "tdo_l3"
        Me.tdo_l3.Size = New System.Drawing.Size(118, 21)
        Me.tdo_l3.TabIndex = 25
        Me.tdo_l3.Text = "ComboBox1"
        '
        'tdo_l4
        '
        Me.tdo_l4.Location = New System.Drawing.Point(42, 118)
        Me.tdo_l4.Name = "tdo_l4"
        Me.tdo_l4.Size = New System.Drawing.Size(118, 21)
        Me.tdo_l4.TabIndex = 26
        Me.tdo_l4.Text = "ComboBox1"
        '
        'tdo_l10
        '
        Me.tdo_l10.Location = New System.Drawing.Point(209, 142)
        Me.tdo_l10.Name = "tdo_l10"
        Me.tdo_l10.Size = New System.Drawing.Size(117, 21)
        Me.tdo_l10.TabIndex = 32
        Me.tdo_l10.Text = "ComboBox2"
        '
        'tdo_l9
        '
        Me.tdo_l9.Location = New System.Drawing.Point(209, 118)
        Me.tdo_l9.Name = "tdo_l9"
        Me.tdo_l9.Size = New System.Drawing.Size(117, 21)
        Me.tdo_l9.TabIndex = 31
        Me.tdo_l9.Text = "ComboBox1"
        '
        'tdo_l8
        '
        Me.tdo_l8.Location = New System.Drawing.Point(209, 94)
        Me.tdo_l8.Name = "tdo_l8"
        Me.tdo_l8.Size = New System.Drawing.Size(117, 21)
        Me.tdo_l8.TabIndex = 30
        Me.tdo_l8.Text = "ComboBox1"
        '
        'tdo_l7
        '
        Me.tdo_l7.Location = New System.Drawing.Point(209, 70)
        Me.tdo_l7.Name = "tdo_l7"
        Me.tdo_l7.Size = New System.Drawing.Size(117, 21)
        Me.tdo_l7.TabIndex = 29
        Me.tdo_l7.Text = "ComboBox1"
        '
        'tdo_l6
        '
        Me.tdo_l6.Location = New System.Drawing.Point(209, 46)
        Me.tdo_l6.Name = "tdo_l6"
        Me.tdo_l6.Size = New System.Drawing.Size(117, 21)
        Me.tdo_l6.TabIndex = 28
        Me.tdo_l6.Text = "ComboBox1"
        '
        'Button33
        '
        Me.Button33.BackColor = System.Drawing.SystemColors.Info
        Me.Button33.Font = New System.Drawing.Font("Microsoft Sans Serif", 8.25!, System.Drawing.FontStyle.Regular, System.Drawing.GraphicsUnit.Point, CType(0, Byte))
        Me.Button33.Location = New System.Drawing.Point(310, 3)
        Me.Button33.Name = "Button33"
        Me.Button33.Size = New System.Drawing.Size(16, 20)
        Me.Button33.TabIndex = 55
        Me.Button33.TabStop = False
        Me.Button33.Text = "?"
        Me.Button33.UseVisualStyleBackColor = False
        '
        'Label133
        '
        Me.Label133.AutoSize = True
        Me.Label133.BackColor = System.Drawing.Color.LightYellow
        Me.Label133.BorderStyle = System.Windows.Forms.BorderStyle.FixedSingle
        Me.Label133.Location = New System.Drawing.Point(8, 11)
        Me.Label133.Name = "Label133"
        Me.Label133.Size = New System.Drawing.Size(84, 15)
        Me.Label133.TabIndex = 54
        Me.Label133.Text = "Tree Text Order"
        '
        'Label82
        '
        Me.Label82.AutoSize = True
        Me.Label82.Location = New System.Drawing.Point(166, 50)
        Me.Label82.Name = "Label82"
        Me.Label82.Size = New System.Drawing.Size(39, 13)
        Me.Label82.TabIndex = 27
        Me.Label82.Text = "Line 6:"
        '
        'Label81
        '
        Me.Label81.AutoSize = True
        Me.Label81.Location = New System.Drawing.Point(166, 74)
        Me.Label81.Name = "Label81"
        Me.Label81.Size = New System.Drawing.Size(39, 13)
        Me.Label81.TabIndex = 29
        Me.Label81.Text = "Line 7:"
        '
        'Label59
        '
        Me.Label59.AutoSize = True
        Me.Label59.Location = New System.Drawing.Point(166, 98)
        Me.Label59.Name = "Label59"
        Me.Label59.Size = New System.Drawing.Size(39, 13)
        Me.Label59.TabIndex = 36
        Me.Label59.Text = "Line 8:"
        '
        'Label37
        '
        Me.Label37.AutoSize = True
        Me.Label37.Location = New System.Drawing.Point(166, 146)
        Me.Label37.Name = "Label37"
        Me.Label37.Size = New System.Drawing.Size(45, 13)
        Me.Label37.TabIndex = 40
        Me.Label37.Text = "Line 10:"
        '
        'Label58
        '
        Me.Label58.AutoSize = True
        Me.Label58.Location = New System.Drawing.Point(3, 52)
        Me.Label58.Name = "Label58"
        Me.Label58.Size = New System.Drawing.Size(39, 13)
        Me.Label58.TabIndex = 17
        Me.Label58.Text = "Line 1:"
        '
        'Label48
        '
        Me.Label48.AutoSize = True
        Me.Label48.Location = New System.Drawing.Point(3, 76)
        Me.Label48.Name = "Label48"
        Me.Label48.Size = New System.Drawing.Size(39, 13)
        Me.Label48.TabIndex = 19
        Me.Label48.Text = "Line 2:"
        '
        'Label40
        '
        Me.Label40.AutoSize = True
        Me.Label40.Location = New System.Drawing.Point(166, 122)
        Me.Label40.Name = "Label40"
        Me.Label40.Size = New System.Drawing.Size(39, 13)
        Me.Label40.TabIndex = 38
        Me.Label40.Text = "Line 9:"
        '
        'Label46
        '
        Me.Label46.AutoSize = True
        Me.Label46.Location = New System.Drawing.Point(3, 100)
        Me.Label46.Name = "Label46"
        Me.Label46.Size = New System.Drawing.Size(39, 13)
        Me.Label46.TabIndex = 21
        Me.Label46.Text = "Line 3:"
        '
        'Label43
        '
        Me.Label43.AutoSize = True
        Me.Label43.Location = New System.Drawing.Point(3, 124)
        Me.Label43.Name = "Label43"
        Me.Label43.Size = New System.Drawing.Size(39, 13)
        Me.Label43.TabIndex = 23
        Me.Label43.Text = "Line 4:"
        '
        'Label41
        '
        Me.Label41.AutoSize = True
        Me.Label41.Location = New System.Drawing.Point(3, 148)
        Me.Label41.Name = "Label41"
        Me.Label41.Size = New System.Drawing.Size(39, 13)
        Me.Label41.TabIndex = 25
        Me.Label41.Text = "Line 5:"
        '
        'can_tb
        '
        Me.can_tb.Controls.Add(Me.Panel18)
        Me.can_tb.Controls.Add(Me.Panel17)
        Me.can_tb.Controls.Add(Me.Panel2)
        Me.can_tb.Controls.Add(Me.Panel6)
        Me.can_tb.Controls.Add(Me.Panel5)
        Me.can_tb.Location = New System.Drawing.Point(4, 25)
        Me.can_tb.Name = "can_tb"
        Me.can_tb.Size = New System.Drawing.Size(339, 388)
        Me.can_tb.TabIndex = 4
        Me.can_tb.Text = "Canopy"
        Me.can_tb.UseVisualStyleBackColor = True
        '
        'Panel18
        '
        Me.Panel18.BackColor = System.Drawing.Color.FromArgb(CType(CType(255, Byte), Integer), CType(CType(224, Byte), Integer), CType(CType(192, Byte), Integer))
        Me.Panel18.BorderStyle = System.Windows.Forms.BorderStyle.FixedSingle
        Me.Panel18.Controls.Add(Me.Button35)
        Me.Panel18.Controls.Add(Me.dclw)
        Me.Panel18.Controls.Add(Me.dclw_val)
        Me.Panel18.Controls.Add(Me.udclw_val)
        Me.Panel18.Controls.Add(Me.udclw)
        Me.Panel18.Location = New System.Drawing.Point(4, 306)
        Me.Panel18.Name = "Panel18"
        Me.Panel18.Size = New System.Drawing.Size(332, 53)
        Me.Panel18.TabIndex = 104
        '
        'Button35
        '
        Me.Button35.BackColor = System.Drawing.SystemColors.Info
        Me.Button35.Font = New System.Drawing.Font("Microsoft Sans Serif", 8.25!, System.Drawing.FontStyle.Regular, System.Drawing.GraphicsUnit.Point, CType(0, Byte))
        Me.Button35.Location = New System.Drawing.Point(311, 4)
        Me.Button35.Name = "Button35"
        Me.Button35.Size = New System.Drawing.Size(16, 20)
        Me.Button35.TabIndex = 101
        Me.Button35.TabStop = False
        Me.Button35.Text = "?"
        Me.Button35.UseVisualStyleBackColor = False
        '
        'dclw
        '
        Me.dclw.AutoSize = True
        Me.dclw.Location = New System.Drawing.Point(16, 7)
        Me.dclw.Name = "dclw"
        Me.dclw.Size = New System.Drawing.Size(155, 17)
        Me.dclw.TabIndex = 96
        Me.dclw.Text = "Set Canopy PolyLine Width"
        Me.ToolTip1.SetToolTip(Me.dclw, "Show a square TPZ")
        '
        'dclw_val
        '
        Me.dclw_val.Font = New System.Drawing.Font("Microsoft Sans Serif", 9.75!, System.Drawing.FontStyle.Regular, System.Drawing.GraphicsUnit.Point, CType(0, Byte))
        Me.dclw_val.Increment = New Decimal(New Integer() {100, 0, 0, 0})
        Me.dclw_val.Location = New System.Drawing.Point(249, 2)
        Me.dclw_val.Maximum = New Decimal(New Integer() {900, 0, 0, 0})
        Me.dclw_val.Name = "dclw_val"
        Me.dclw_val.Size = New System.Drawing.Size(52, 22)
        Me.dclw_val.TabIndex = 95
        Me.ToolTip1.SetToolTip(Me.dclw_val, "Adjusts the size of the canopy outline")
        Me.dclw_val.Value = New Decimal(New Integer() {100, 0, 0, 0})
        '
        'udclw_val
        '
        Me.udclw_val.Font = New System.Drawing.Font("Microsoft Sans Serif", 9.75!, System.Drawing.FontStyle.Regular, System.Drawing.GraphicsUnit.Point, CType(0, Byte))
        Me.udclw_val.Increment = New Decimal(New Integer() {100, 0, 0, 0})
        Me.udclw_val.Location = New System.Drawing.Point(249, 27)
        Me.udclw_val.Maximum = New Decimal(New Integer() {900, 0, 0, 0})
        Me.udclw_val.Name = "udclw_val"
        Me.udclw_val.Size = New System.Drawing.Size(52, 22)
        Me.udclw_val.TabIndex = 98
        Me.ToolTip1.SetToolTip(Me.udclw_val, "Adjusts the size of the Fence outline")
        Me.udclw_val.Value = New Decimal(New Integer() {100, 0, 0, 0})
        '
        'udclw
        '
        Me.udclw.AutoSize = True
        Me.udclw.Location = New System.Drawing.Point(16, 30)
        Me.udclw.Name = "udclw"
        Me.udclw.Size = New System.Drawing.Size(192, 17)
        Me.udclw.TabIndex = 97
        Me.udclw.Text = "Set Ultimate Canopy Polyline Width"
        Me.ToolTip1.SetToolTip(Me.udclw, "Show a square TPZ")
        '
        'Panel17
        '
        Me.Panel17.BackColor = System.Drawing.Color.FromArgb(CType(CType(255, Byte), Integer), CType(CType(255, Byte), Integer), CType(CType(192, Byte), Integer))
        Me.Panel17.BorderStyle = System.Windows.Forms.BorderStyle.FixedSingle
        Me.Panel17.Controls.Add(Me.Button22)
        Me.Panel17.Controls.Add(Me.Label49)
        Me.Panel17.Controls.Add(Me.pca_but)
        Me.Panel17.Controls.Add(Me.help_cpa)
        Me.Panel17.Controls.Add(Me.angie_tb)
        Me.Panel17.Location = New System.Drawing.Point(4, 235)
        Me.Panel17.Name = "Panel17"
        Me.Panel17.Size = New System.Drawing.Size(332, 53)
        Me.Panel17.TabIndex = 103
        '
        'Button22
        '
        Me.Button22.BackColor = System.Drawing.SystemColors.ControlLight
        Me.Button22.Location = New System.Drawing.Point(215, 3)
        Me.Button22.Name = "Button22"
        Me.Button22.Size = New System.Drawing.Size(64, 22)
        Me.Button22.TabIndex = 104
        Me.Button22.Text = "Refresh"
        Me.Button22.UseVisualStyleBackColor = False
        '
        'Label49
        '
        Me.Label49.AutoSize = True
        Me.Label49.Location = New System.Drawing.Point(4, 32)
        Me.Label49.Name = "Label49"
        Me.Label49.Size = New System.Drawing.Size(232, 13)
        Me.Label49.TabIndex = 103
        Me.Label49.Text = "Enter Angle as Decimal Degrees  (-360 to +360)"
        '
        'pca_but
        '
        Me.pca_but.Location = New System.Drawing.Point(5, 7)
        Me.pca_but.Name = "pca_but"
        Me.pca_but.Size = New System.Drawing.Size(170, 22)
        Me.pca_but.TabIndex = 101
        Me.pca_but.Text = "Plot Canopy with Plot Angle "
        '
        'help_cpa
        '
        Me.help_cpa.BackColor = System.Drawing.SystemColors.Info
        Me.help_cpa.Font = New System.Drawing.Font("Microsoft Sans Serif", 8.25!, System.Drawing.FontStyle.Regular, System.Drawing.GraphicsUnit.Point, CType(0, Byte))
        Me.help_cpa.Location = New System.Drawing.Point(303, 3)
        Me.help_cpa.Name = "help_cpa"
        Me.help_cpa.Size = New System.Drawing.Size(16, 20)
        Me.help_cpa.TabIndex = 100
        Me.help_cpa.TabStop = False
        Me.help_cpa.Text = "?"
        Me.help_cpa.UseVisualStyleBackColor = False
        '
        'angie_tb
        '
        Me.angie_tb.Location = New System.Drawing.Point(255, 29)
        Me.angie_tb.Name = "angie_tb"
        Me.angie_tb.Size = New System.Drawing.Size(64, 20)
        Me.angie_tb.TabIndex = 102
        Me.angie_tb.Text = "TextBox1"
        '
        'Panel2
        '
        Me.Panel2.BackColor = System.Drawing.Color.FromArgb(CType(CType(192, Byte), Integer), CType(CType(255, Byte), Integer), CType(CType(192, Byte), Integer))
        Me.Panel2.BorderStyle = System.Windows.Forms.BorderStyle.FixedSingle
        Me.Panel2.Controls.Add(Me.Button25)
        Me.Panel2.Controls.Add(Me.nli_rb)
        Me.Panel2.Controls.Add(Me.bl_rb)
        Me.Panel2.Controls.Add(Me.cl_rb)
        Me.Panel2.Location = New System.Drawing.Point(179, 139)
        Me.Panel2.Name = "Panel2"
        Me.Panel2.Size = New System.Drawing.Size(157, 72)
        Me.Panel2.TabIndex = 94
        '
        'Button25
        '
        Me.Button25.BackColor = System.Drawing.SystemColors.Info
        Me.Button25.Font = New System.Drawing.Font("Microsoft Sans Serif", 8.25!, System.Drawing.FontStyle.Regular, System.Drawing.GraphicsUnit.Point, CType(0, Byte))
        Me.Button25.Location = New System.Drawing.Point(136, 4)
        Me.Button25.Name = "Button25"
        Me.Button25.Size = New System.Drawing.Size(16, 20)
        Me.Button25.TabIndex = 45
        Me.Button25.TabStop = False
        Me.Button25.Text = "?"
        Me.Button25.UseVisualStyleBackColor = False
        '
        'nli_rb
        '
        Me.nli_rb.Location = New System.Drawing.Point(4, 48)
        Me.nli_rb.Name = "nli_rb"
        Me.nli_rb.Size = New System.Drawing.Size(144, 17)
        Me.nli_rb.TabIndex = 89
        Me.nli_rb.Text = "Normal Line with Insets"
        '
        'bl_rb
        '
        Me.bl_rb.Location = New System.Drawing.Point(4, 28)
        Me.bl_rb.Name = "bl_rb"
        Me.bl_rb.Size = New System.Drawing.Size(140, 17)
        Me.bl_rb.TabIndex = 88
        Me.bl_rb.Text = "Broken Line with Insets"
        '
        'cl_rb
        '
        Me.cl_rb.Location = New System.Drawing.Point(4, 8)
        Me.cl_rb.Name = "cl_rb"
        Me.cl_rb.Size = New System.Drawing.Size(100, 17)
        Me.cl_rb.TabIndex = 87
        Me.cl_rb.Text = "Normal Line"
        '
        'Panel6
        '
        Me.Panel6.BackColor = System.Drawing.Color.FromArgb(CType(CType(192, Byte), Integer), CType(CType(255, Byte), Integer), CType(CType(192, Byte), Integer))
        Me.Panel6.BorderStyle = System.Windows.Forms.BorderStyle.FixedSingle
        Me.Panel6.Controls.Add(Me.Button12)
        Me.Panel6.Controls.Add(Me.pm4_rb)
        Me.Panel6.Controls.Add(Me.pm3_rb)
        Me.Panel6.Controls.Add(Me.pm2_rb)
        Me.Panel6.Controls.Add(Me.pm1_rb)
        Me.Panel6.Controls.Add(Me.pm0_rb)
        Me.Panel6.Location = New System.Drawing.Point(4, 15)
        Me.Panel6.Name = "Panel6"
        Me.Panel6.Size = New System.Drawing.Size(332, 118)
        Me.Panel6.TabIndex = 87
        '
        'Button12
        '
        Me.Button12.BackColor = System.Drawing.SystemColors.Info
        Me.Button12.Font = New System.Drawing.Font("Microsoft Sans Serif", 8.25!, System.Drawing.FontStyle.Regular, System.Drawing.GraphicsUnit.Point, CType(0, Byte))
        Me.Button12.Location = New System.Drawing.Point(304, 4)
        Me.Button12.Name = "Button12"
        Me.Button12.Size = New System.Drawing.Size(16, 20)
        Me.Button12.TabIndex = 43
        Me.Button12.TabStop = False
        Me.Button12.Text = "?"
        Me.Button12.UseVisualStyleBackColor = False
        '
        'pm4_rb
        '
        Me.pm4_rb.Location = New System.Drawing.Point(4, 88)
        Me.pm4_rb.Name = "pm4_rb"
        Me.pm4_rb.Size = New System.Drawing.Size(244, 17)
        Me.pm4_rb.TabIndex = 84
        Me.pm4_rb.Text = "Use Single Value (North) "
        '
        'pm3_rb
        '
        Me.pm3_rb.Location = New System.Drawing.Point(4, 67)
        Me.pm3_rb.Name = "pm3_rb"
        Me.pm3_rb.Size = New System.Drawing.Size(244, 17)
        Me.pm3_rb.TabIndex = 83
        Me.pm3_rb.Text = "Plot Using any Available Points (no force)"
        '
        'pm2_rb
        '
        Me.pm2_rb.Location = New System.Drawing.Point(4, 47)
        Me.pm2_rb.Name = "pm2_rb"
        Me.pm2_rb.Size = New System.Drawing.Size(320, 17)
        Me.pm2_rb.TabIndex = 82
        Me.pm2_rb.Text = "Force Plot Using 8 Points (N,S,E,W)  and  (NE,NW,SE,SW)"
        '
        'pm1_rb
        '
        Me.pm1_rb.Location = New System.Drawing.Point(4, 26)
        Me.pm1_rb.Name = "pm1_rb"
        Me.pm1_rb.Size = New System.Drawing.Size(272, 17)
        Me.pm1_rb.TabIndex = 81
        Me.pm1_rb.Text = "Force Plot Using 4 Points (NE, NW, SE, SW)"
        '
        'pm0_rb
        '
        Me.pm0_rb.Location = New System.Drawing.Point(4, 6)
        Me.pm0_rb.Name = "pm0_rb"
        Me.pm0_rb.Size = New System.Drawing.Size(244, 17)
        Me.pm0_rb.TabIndex = 80
        Me.pm0_rb.Text = "Force Plot Using 4 points (N, S, E W)"
        '
        'Panel5
        '
        Me.Panel5.BackColor = System.Drawing.Color.FromArgb(CType(CType(192, Byte), Integer), CType(CType(255, Byte), Integer), CType(CType(192, Byte), Integer))
        Me.Panel5.BorderStyle = System.Windows.Forms.BorderStyle.FixedSingle
        Me.Panel5.Controls.Add(Me.pl_rb)
        Me.Panel5.Controls.Add(Me.sp_rb)
        Me.Panel5.Controls.Add(Me.Button10)
        Me.Panel5.Controls.Add(Me.Label62)
        Me.Panel5.Controls.Add(Me.canopy_pts_combo)
        Me.Panel5.Controls.Add(Me.Button11)
        Me.Panel5.Location = New System.Drawing.Point(4, 139)
        Me.Panel5.Name = "Panel5"
        Me.Panel5.Size = New System.Drawing.Size(172, 72)
        Me.Panel5.TabIndex = 86
        '
        'pl_rb
        '
        Me.pl_rb.Location = New System.Drawing.Point(4, 28)
        Me.pl_rb.Name = "pl_rb"
        Me.pl_rb.Size = New System.Drawing.Size(112, 17)
        Me.pl_rb.TabIndex = 86
        Me.pl_rb.Text = "Polyline"
        '
        'sp_rb
        '
        Me.sp_rb.Location = New System.Drawing.Point(4, 6)
        Me.sp_rb.Name = "sp_rb"
        Me.sp_rb.Size = New System.Drawing.Size(61, 17)
        Me.sp_rb.TabIndex = 0
        Me.sp_rb.Text = "Spline"
        '
        'Button10
        '
        Me.Button10.BackColor = System.Drawing.SystemColors.Info
        Me.Button10.Font = New System.Drawing.Font("Microsoft Sans Serif", 8.25!, System.Drawing.FontStyle.Regular, System.Drawing.GraphicsUnit.Point, CType(0, Byte))
        Me.Button10.Location = New System.Drawing.Point(149, 4)
        Me.Button10.Name = "Button10"
        Me.Button10.Size = New System.Drawing.Size(16, 20)
        Me.Button10.TabIndex = 44
        Me.Button10.TabStop = False
        Me.Button10.Text = "?"
        Me.Button10.UseVisualStyleBackColor = False
        '
        'Label62
        '
        Me.Label62.AutoSize = True
        Me.Label62.Location = New System.Drawing.Point(-2, 51)
        Me.Label62.Name = "Label62"
        Me.Label62.Size = New System.Drawing.Size(91, 13)
        Me.Label62.TabIndex = 91
        Me.Label62.Text = "Number of Points:"
        '
        'canopy_pts_combo
        '
        Me.canopy_pts_combo.Items.AddRange(New Object() {"360", "120", "72", "36", "24", "12", "8", "4"})
        Me.canopy_pts_combo.Location = New System.Drawing.Point(93, 45)
        Me.canopy_pts_combo.Name = "canopy_pts_combo"
        Me.canopy_pts_combo.Size = New System.Drawing.Size(50, 21)
        Me.canopy_pts_combo.TabIndex = 93
        Me.canopy_pts_combo.Text = "ComboBox1"
        '
        'Button11
        '
        Me.Button11.BackColor = System.Drawing.SystemColors.Info
        Me.Button11.Font = New System.Drawing.Font("Microsoft Sans Serif", 8.25!, System.Drawing.FontStyle.Regular, System.Drawing.GraphicsUnit.Point, CType(0, Byte))
        Me.Button11.Location = New System.Drawing.Point(149, 46)
        Me.Button11.Name = "Button11"
        Me.Button11.Size = New System.Drawing.Size(16, 20)
        Me.Button11.TabIndex = 92
        Me.Button11.TabStop = False
        Me.Button11.Text = "?"
        Me.Button11.UseVisualStyleBackColor = False
        '
        'rpa_tb
        '
        Me.rpa_tb.Controls.Add(Me.Label151)
        Me.rpa_tb.Controls.Add(Me.Panel56)
        Me.rpa_tb.Controls.Add(Me.Panel53)
        Me.rpa_tb.Controls.Add(Me.Panel43)
        Me.rpa_tb.Location = New System.Drawing.Point(4, 25)
        Me.rpa_tb.Name = "rpa_tb"
        Me.rpa_tb.Size = New System.Drawing.Size(339, 388)
        Me.rpa_tb.TabIndex = 5
        Me.rpa_tb.Text = "RPA"
        Me.rpa_tb.UseVisualStyleBackColor = True
        '
        'Label151
        '
        Me.Label151.BackColor = System.Drawing.Color.FromArgb(CType(CType(255, Byte), Integer), CType(CType(192, Byte), Integer), CType(CType(192, Byte), Integer))
        Me.Label151.Font = New System.Drawing.Font("Microsoft Sans Serif", 9.0!, System.Drawing.FontStyle.Bold, System.Drawing.GraphicsUnit.Point, CType(0, Byte))
        Me.Label151.Location = New System.Drawing.Point(3, 2)
        Me.Label151.Name = "Label151"
        Me.Label151.Size = New System.Drawing.Size(333, 18)
        Me.Label151.TabIndex = 194
        Me.Label151.Text = "RPA Polyline Settings"
        Me.Label151.TextAlign = System.Drawing.ContentAlignment.MiddleLeft
        '
        'Panel56
        '
        Me.Panel56.BackColor = System.Drawing.Color.FromArgb(CType(CType(224, Byte), Integer), CType(CType(224, Byte), Integer), CType(CType(224, Byte), Integer))
        Me.Panel56.BorderStyle = System.Windows.Forms.BorderStyle.FixedSingle
        Me.Panel56.Controls.Add(Me.Label145)
        Me.Panel56.Controls.Add(Me.norm_wsrb)
        Me.Panel56.Controls.Add(Me.ws_wsrb)
        Me.Panel56.Controls.Add(Me.dflw)
        Me.Panel56.Controls.Add(Me.dflw_val)
        Me.Panel56.Location = New System.Drawing.Point(3, 336)
        Me.Panel56.Name = "Panel56"
        Me.Panel56.Size = New System.Drawing.Size(333, 50)
        Me.Panel56.TabIndex = 193
        '
        'Label145
        '
        Me.Label145.AutoSize = True
        Me.Label145.Location = New System.Drawing.Point(5, 5)
        Me.Label145.Name = "Label145"
        Me.Label145.Size = New System.Drawing.Size(75, 13)
        Me.Label145.TabIndex = 193
        Me.Label145.Text = "Fit Polyline to :"
        '
        'norm_wsrb
        '
        Me.norm_wsrb.AutoSize = True
        Me.norm_wsrb.Font = New System.Drawing.Font("Microsoft Sans Serif", 8.25!, System.Drawing.FontStyle.Regular, System.Drawing.GraphicsUnit.Point, CType(0, Byte))
        Me.norm_wsrb.Location = New System.Drawing.Point(88, 3)
        Me.norm_wsrb.Name = "norm_wsrb"
        Me.norm_wsrb.Size = New System.Drawing.Size(112, 17)
        Me.norm_wsrb.TabIndex = 192
        Me.norm_wsrb.TabStop = True
        Me.norm_wsrb.Text = "RPA Base Circle 1"
        Me.norm_wsrb.UseVisualStyleBackColor = True
        '
        'ws_wsrb
        '
        Me.ws_wsrb.AutoSize = True
        Me.ws_wsrb.Font = New System.Drawing.Font("Microsoft Sans Serif", 8.25!, System.Drawing.FontStyle.Regular, System.Drawing.GraphicsUnit.Point, CType(0, Byte))
        Me.ws_wsrb.Location = New System.Drawing.Point(215, 3)
        Me.ws_wsrb.Name = "ws_wsrb"
        Me.ws_wsrb.Size = New System.Drawing.Size(112, 17)
        Me.ws_wsrb.TabIndex = 191
        Me.ws_wsrb.TabStop = True
        Me.ws_wsrb.Text = "RPA Base Circle 2"
        Me.ws_wsrb.UseVisualStyleBackColor = True
        '
        'dflw
        '
        Me.dflw.AutoSize = True
        Me.dflw.Location = New System.Drawing.Point(58, 27)
        Me.dflw.Name = "dflw"
        Me.dflw.Size = New System.Drawing.Size(137, 17)
        Me.dflw.TabIndex = 189
        Me.dflw.Text = "Set RPA Polyline Width"
        Me.ToolTip1.SetToolTip(Me.dflw, "Show a square TPZ")
        '
        'dflw_val
        '
        Me.dflw_val.Font = New System.Drawing.Font("Microsoft Sans Serif", 9.75!, System.Drawing.FontStyle.Regular, System.Drawing.GraphicsUnit.Point, CType(0, Byte))
        Me.dflw_val.Increment = New Decimal(New Integer() {10, 0, 0, 0})
        Me.dflw_val.Location = New System.Drawing.Point(201, 24)
        Me.dflw_val.Maximum = New Decimal(New Integer() {900, 0, 0, 0})
        Me.dflw_val.Name = "dflw_val"
        Me.dflw_val.Size = New System.Drawing.Size(52, 22)
        Me.dflw_val.TabIndex = 190
        Me.ToolTip1.SetToolTip(Me.dflw_val, "Adjusts the size of the Fence outline")
        Me.dflw_val.Value = New Decimal(New Integer() {100, 0, 0, 0})
        '
        'Panel53
        '
        Me.Panel53.BackColor = System.Drawing.Color.AntiqueWhite
        Me.Panel53.BorderStyle = System.Windows.Forms.BorderStyle.FixedSingle
        Me.Panel53.Controls.Add(Me.Button50)
        Me.Panel53.Controls.Add(Me.Panel15)
        Me.Panel53.Controls.Add(Me.Label51)
        Me.Panel53.Controls.Add(Me.Panel14)
        Me.Panel53.Controls.Add(Me.tpz_meth_combo)
        Me.Panel53.Location = New System.Drawing.Point(3, 26)
        Me.Panel53.Name = "Panel53"
        Me.Panel53.Size = New System.Drawing.Size(333, 105)
        Me.Panel53.TabIndex = 192
        '
        'Button50
        '
        Me.Button50.BackColor = System.Drawing.SystemColors.Info
        Me.Button50.Font = New System.Drawing.Font("Microsoft Sans Serif", 8.25!, System.Drawing.FontStyle.Regular, System.Drawing.GraphicsUnit.Point, CType(0, Byte))
        Me.Button50.Location = New System.Drawing.Point(311, 78)
        Me.Button50.Name = "Button50"
        Me.Button50.Size = New System.Drawing.Size(16, 20)
        Me.Button50.TabIndex = 194
        Me.Button50.TabStop = False
        Me.Button50.Text = "?"
        Me.Button50.UseVisualStyleBackColor = False
        '
        'Panel15
        '
        Me.Panel15.BackColor = System.Drawing.Color.FromArgb(CType(CType(255, Byte), Integer), CType(CType(255, Byte), Integer), CType(CType(192, Byte), Integer))
        Me.Panel15.Controls.Add(Me.rpa_cir)
        Me.Panel15.Controls.Add(Me.nperim_box)
        Me.Panel15.Controls.Add(Me.Label38)
        Me.Panel15.Location = New System.Drawing.Point(5, 3)
        Me.Panel15.Name = "Panel15"
        Me.Panel15.Size = New System.Drawing.Size(320, 30)
        Me.Panel15.TabIndex = 188
        '
        'rpa_cir
        '
        Me.rpa_cir.AutoSize = True
        Me.rpa_cir.Font = New System.Drawing.Font("Microsoft Sans Serif", 8.25!, System.Drawing.FontStyle.Bold, System.Drawing.GraphicsUnit.Point, CType(0, Byte))
        Me.rpa_cir.Location = New System.Drawing.Point(5, 7)
        Me.rpa_cir.Name = "rpa_cir"
    End Sub


End Class
