Partial Class Form3
    Inherits System.Windows.Forms.Form

    'NOTE: The following procedure is required by the Windows Form Designer
    'It can be modified using the Windows Form Designer.  
    'Do not modify it using the code editor.
    <System.Diagnostics.DebuggerStepThrough()> _
    Private Sub InitializeComponentPart5()
        '
        'Label97
        '
        Me.Label97.Text = "Boundary Line"
        '
        'Label44
        '
        Me.Label44.AutoSize = True
        Me.Label44.Font = New System.Drawing.Font("Microsoft Sans Serif", 8.25!, System.Drawing.FontStyle.Regular, System.Drawing.GraphicsUnit.Point, CType(0, Byte))
        Me.Label44.Location = New System.Drawing.Point(1, 39)
        Me.Label44.Name = "Label44"
        Me.Label44.Size = New System.Drawing.Size(78, 13)
        Me.Label44.TabIndex = 24
        Me.Label44.Text = "Boundary Line:"
        '
        'Panel23
        '
        Me.Panel23.BackColor = System.Drawing.Color.FromArgb(CType(CType(255, Byte), Integer), CType(CType(255, Byte), Integer), CType(CType(128, Byte), Integer))
        Me.Panel23.BorderStyle = System.Windows.Forms.BorderStyle.Fixed3D
        Me.Panel23.Controls.Add(Me.pbut_c5)
        Me.Panel23.Controls.Add(Me.pbut_c4)
        Me.Panel23.Controls.Add(Me.pbut_c3)
        Me.Panel23.Controls.Add(Me.pbut_c2)
        Me.Panel23.Controls.Add(Me.pbut_c1)
        Me.Panel23.Controls.Add(Me.Label96)
        Me.Panel23.Controls.Add(Me.cl1_lab)
        Me.Panel23.Controls.Add(Me.cl5_lab)
        Me.Panel23.Controls.Add(Me.cb_len)
        Me.Panel23.Controls.Add(Me.ce_len)
        Me.Panel23.Controls.Add(Me.ca_len)
        Me.Panel23.Controls.Add(Me.cl2_lab)
        Me.Panel23.Controls.Add(Me.cc_len)
        Me.Panel23.Controls.Add(Me.cl3_lab)
        Me.Panel23.Controls.Add(Me.cd_len)
        Me.Panel23.Controls.Add(Me.cl4_lab)
        Me.Panel23.Location = New System.Drawing.Point(6, 3)
        Me.Panel23.Name = "Panel23"
        Me.Panel23.Size = New System.Drawing.Size(400, 149)
        Me.Panel23.TabIndex = 198
        '
        'pbut_c5
        '
        Me.pbut_c5.Location = New System.Drawing.Point(343, 119)
        Me.pbut_c5.Name = "pbut_c5"
        Me.pbut_c5.Size = New System.Drawing.Size(42, 22)
        Me.pbut_c5.TabIndex = 207
        Me.pbut_c5.Text = "Pick"
        Me.pbut_c5.UseVisualStyleBackColor = True
        '
        'pbut_c4
        '
        Me.pbut_c4.Location = New System.Drawing.Point(343, 97)
        Me.pbut_c4.Name = "pbut_c4"
        Me.pbut_c4.Size = New System.Drawing.Size(42, 22)
        Me.pbut_c4.TabIndex = 206
        Me.pbut_c4.Text = "Pick"
        Me.pbut_c4.UseVisualStyleBackColor = True
        '
        'pbut_c3
        '
        Me.pbut_c3.Location = New System.Drawing.Point(343, 75)
        Me.pbut_c3.Name = "pbut_c3"
        Me.pbut_c3.Size = New System.Drawing.Size(42, 22)
        Me.pbut_c3.TabIndex = 196
        Me.pbut_c3.Text = "Pick"
        Me.pbut_c3.UseVisualStyleBackColor = True
        '
        'pbut_c2
        '
        Me.pbut_c2.Location = New System.Drawing.Point(343, 53)
        Me.pbut_c2.Name = "pbut_c2"
        Me.pbut_c2.Size = New System.Drawing.Size(42, 22)
        Me.pbut_c2.TabIndex = 195
        Me.pbut_c2.Text = "Pick"
        Me.pbut_c2.UseVisualStyleBackColor = True
        '
        'pbut_c1
        '
        Me.pbut_c1.Location = New System.Drawing.Point(343, 31)
        Me.pbut_c1.Name = "pbut_c1"
        Me.pbut_c1.Size = New System.Drawing.Size(42, 22)
        Me.pbut_c1.TabIndex = 194
        Me.pbut_c1.Text = "Pick"
        Me.pbut_c1.UseVisualStyleBackColor = True
        '
        'Label96
        '
        Me.Label96.AutoSize = True
        Me.Label96.BackColor = System.Drawing.Color.Gray
        Me.Label96.BorderStyle = System.Windows.Forms.BorderStyle.FixedSingle
        Me.Label96.Font = New System.Drawing.Font("Microsoft Sans Serif", 8.25!, System.Drawing.FontStyle.Regular, System.Drawing.GraphicsUnit.Point, CType(0, Byte))
        Me.Label96.ForeColor = System.Drawing.Color.White
        Me.Label96.Location = New System.Drawing.Point(3, 2)
        Me.Label96.Name = "Label96"
        Me.Label96.Size = New System.Drawing.Size(51, 15)
        Me.Label96.TabIndex = 193
        Me.Label96.Text = "Category"
        Me.Label96.TextAlign = System.Drawing.ContentAlignment.MiddleCenter
        '
        'cl1_lab
        '
        Me.cl1_lab.AutoSize = True
        Me.cl1_lab.Font = New System.Drawing.Font("Microsoft Sans Serif", 8.25!, System.Drawing.FontStyle.Regular, System.Drawing.GraphicsUnit.Point, CType(0, Byte))
        Me.cl1_lab.Location = New System.Drawing.Point(7, 35)
        Me.cl1_lab.Name = "cl1_lab"
        Me.cl1_lab.Size = New System.Drawing.Size(61, 13)
        Me.cl1_lab.TabIndex = 0
        Me.cl1_lab.Text = "Category 1:"
        '
        'cl5_lab
        '
        Me.cl5_lab.AutoSize = True
        Me.cl5_lab.Font = New System.Drawing.Font("Microsoft Sans Serif", 8.25!, System.Drawing.FontStyle.Regular, System.Drawing.GraphicsUnit.Point, CType(0, Byte))
        Me.cl5_lab.Location = New System.Drawing.Point(7, 123)
        Me.cl5_lab.Name = "cl5_lab"
        Me.cl5_lab.Size = New System.Drawing.Size(61, 13)
        Me.cl5_lab.TabIndex = 26
        Me.cl5_lab.Text = "Category 5:"
        '
        'cb_len
        '
        Me.cb_len.Location = New System.Drawing.Point(104, 54)
        Me.cb_len.Name = "cb_len"
        Me.cb_len.Size = New System.Drawing.Size(233, 20)
        Me.cb_len.TabIndex = 122
        Me.cb_len.Text = "TextBox1"
        '
        'ce_len
        '
        Me.ce_len.Location = New System.Drawing.Point(104, 120)
        Me.ce_len.Name = "ce_len"
        Me.ce_len.Size = New System.Drawing.Size(233, 20)
        Me.ce_len.TabIndex = 128
        Me.ce_len.Text = "TextBox1"
        '
        'ca_len
        '
        Me.ca_len.Location = New System.Drawing.Point(104, 32)
        Me.ca_len.Name = "ca_len"
        Me.ca_len.Size = New System.Drawing.Size(233, 20)
        Me.ca_len.TabIndex = 120
        Me.ca_len.Text = "TextBox1"
        '
        'cl2_lab
        '
        Me.cl2_lab.AutoSize = True
        Me.cl2_lab.Font = New System.Drawing.Font("Microsoft Sans Serif", 8.25!, System.Drawing.FontStyle.Regular, System.Drawing.GraphicsUnit.Point, CType(0, Byte))
        Me.cl2_lab.Location = New System.Drawing.Point(7, 57)
        Me.cl2_lab.Name = "cl2_lab"
        Me.cl2_lab.Size = New System.Drawing.Size(61, 13)
        Me.cl2_lab.TabIndex = 0
        Me.cl2_lab.Text = "Category 2:"
        '
        'cc_len
        '
        Me.cc_len.Location = New System.Drawing.Point(104, 76)
        Me.cc_len.Name = "cc_len"
        Me.cc_len.Size = New System.Drawing.Size(233, 20)
        Me.cc_len.TabIndex = 124
        Me.cc_len.Text = "TextBox1"
        '
        'cl3_lab
        '
        Me.cl3_lab.AutoSize = True
        Me.cl3_lab.Font = New System.Drawing.Font("Microsoft Sans Serif", 8.25!, System.Drawing.FontStyle.Regular, System.Drawing.GraphicsUnit.Point, CType(0, Byte))
        Me.cl3_lab.Location = New System.Drawing.Point(7, 79)
        Me.cl3_lab.Name = "cl3_lab"
        Me.cl3_lab.Size = New System.Drawing.Size(61, 13)
        Me.cl3_lab.TabIndex = 0
        Me.cl3_lab.Text = "Category 3:"
        '
        'cd_len
        '
        Me.cd_len.Location = New System.Drawing.Point(104, 98)
        Me.cd_len.Name = "cd_len"
        Me.cd_len.Size = New System.Drawing.Size(233, 20)
        Me.cd_len.TabIndex = 126
        Me.cd_len.Text = "TextBox1"
        '
        'cl4_lab
        '
        Me.cl4_lab.AutoSize = True
        Me.cl4_lab.Font = New System.Drawing.Font("Microsoft Sans Serif", 8.25!, System.Drawing.FontStyle.Regular, System.Drawing.GraphicsUnit.Point, CType(0, Byte))
        Me.cl4_lab.Location = New System.Drawing.Point(7, 101)
        Me.cl4_lab.Name = "cl4_lab"
        Me.cl4_lab.Size = New System.Drawing.Size(61, 13)
        Me.cl4_lab.TabIndex = 0
        Me.cl4_lab.Text = "Category 4:"
        '
        'Panel22
        '
        Me.Panel22.BackColor = System.Drawing.Color.FromArgb(CType(CType(224, Byte), Integer), CType(CType(224, Byte), Integer), CType(CType(224, Byte), Integer))
        Me.Panel22.BorderStyle = System.Windows.Forms.BorderStyle.Fixed3D
        Me.Panel22.Controls.Add(Me.spare_2_pb)
        Me.Panel22.Controls.Add(Me.spare_1_pb)
        Me.Panel22.Controls.Add(Me.key_pb)
        Me.Panel22.Controls.Add(Me.Label110)
        Me.Panel22.Controls.Add(Me.Label45)
        Me.Panel22.Controls.Add(Me.key_len)
        Me.Panel22.Controls.Add(Me.Label95)
        Me.Panel22.Controls.Add(Me.spare_2_len)
        Me.Panel22.Controls.Add(Me.spare_1_len)
        Me.Panel22.Controls.Add(Me.Label65)
        Me.Panel22.Controls.Add(Me.Label64)
        Me.Panel22.Location = New System.Drawing.Point(6, 1466)
        Me.Panel22.Name = "Panel22"
        Me.Panel22.Size = New System.Drawing.Size(400, 130)
        Me.Panel22.TabIndex = 197
        '
        'spare_2_pb
        '
        Me.spare_2_pb.Location = New System.Drawing.Point(343, 95)
        Me.spare_2_pb.Name = "spare_2_pb"
        Me.spare_2_pb.Size = New System.Drawing.Size(42, 22)
        Me.spare_2_pb.TabIndex = 220
        Me.spare_2_pb.Text = "Pick"
        Me.spare_2_pb.UseVisualStyleBackColor = True
        '
        'spare_1_pb
        '
        Me.spare_1_pb.Location = New System.Drawing.Point(343, 71)
        Me.spare_1_pb.Name = "spare_1_pb"
        Me.spare_1_pb.Size = New System.Drawing.Size(42, 22)
        Me.spare_1_pb.TabIndex = 219
        Me.spare_1_pb.Text = "Pick"
        Me.spare_1_pb.UseVisualStyleBackColor = True
        '
        'key_pb
        '
        Me.key_pb.Location = New System.Drawing.Point(343, 37)
        Me.key_pb.Name = "key_pb"
        Me.key_pb.Size = New System.Drawing.Size(42, 22)
        Me.key_pb.TabIndex = 218
        Me.key_pb.Text = "Pick"
        Me.key_pb.UseVisualStyleBackColor = True
        '
        'Label110
        '
        Me.Label110.BackColor = System.Drawing.Color.Gold
        Me.Label110.BorderStyle = System.Windows.Forms.BorderStyle.FixedSingle
        Me.Label110.Font = New System.Drawing.Font("Microsoft Sans Serif", 8.25!, System.Drawing.FontStyle.Regular, System.Drawing.GraphicsUnit.Point, CType(0, Byte))
        Me.Label110.ForeColor = System.Drawing.Color.Black
        Me.Label110.Location = New System.Drawing.Point(284, 2)
        Me.Label110.Name = "Label110"
        Me.Label110.Size = New System.Drawing.Size(98, 15)
        Me.Label110.TabIndex = 208
        Me.Label110.Text = "No Entity Plot"
        Me.Label110.TextAlign = System.Drawing.ContentAlignment.MiddleCenter
        '
        'Label45
        '
        Me.Label45.AutoSize = True
        Me.Label45.Font = New System.Drawing.Font("Microsoft Sans Serif", 8.25!, System.Drawing.FontStyle.Regular, System.Drawing.GraphicsUnit.Point, CType(0, Byte))
        Me.Label45.Location = New System.Drawing.Point(12, 42)
        Me.Label45.Name = "Label45"
        Me.Label45.Size = New System.Drawing.Size(53, 13)
        Me.Label45.TabIndex = 25
        Me.Label45.Text = "Key/Title:"
        '
        'key_len
        '
        Me.key_len.Location = New System.Drawing.Point(91, 39)
        Me.key_len.Name = "key_len"
        Me.key_len.Size = New System.Drawing.Size(245, 20)
        Me.key_len.TabIndex = 137
        Me.key_len.Text = "TextBox1"
        '
        'Label95
        '
        Me.Label95.AutoSize = True
        Me.Label95.BackColor = System.Drawing.Color.Gray
        Me.Label95.BorderStyle = System.Windows.Forms.BorderStyle.FixedSingle
        Me.Label95.Font = New System.Drawing.Font("Microsoft Sans Serif", 8.25!, System.Drawing.FontStyle.Regular, System.Drawing.GraphicsUnit.Point, CType(0, Byte))
        Me.Label95.ForeColor = System.Drawing.Color.White
        Me.Label95.Location = New System.Drawing.Point(3, 2)
        Me.Label95.Name = "Label95"
        Me.Label95.Size = New System.Drawing.Size(31, 15)
        Me.Label95.TabIndex = 193
        Me.Label95.Text = "Misc"
        Me.Label95.TextAlign = System.Drawing.ContentAlignment.MiddleCenter
        '
        'spare_2_len
        '
        Me.spare_2_len.Location = New System.Drawing.Point(91, 94)
        Me.spare_2_len.Name = "spare_2_len"
        Me.spare_2_len.Size = New System.Drawing.Size(245, 20)
        Me.spare_2_len.TabIndex = 174
        Me.spare_2_len.Text = "TextBox1"
        '
        'spare_1_len
        '
        Me.spare_1_len.Location = New System.Drawing.Point(91, 71)
        Me.spare_1_len.Name = "spare_1_len"
        Me.spare_1_len.Size = New System.Drawing.Size(245, 20)
        Me.spare_1_len.TabIndex = 176
        Me.spare_1_len.Text = "TextBox1"
        '
        'Label65
        '
        Me.Label65.AutoSize = True
        Me.Label65.Font = New System.Drawing.Font("Microsoft Sans Serif", 8.25!, System.Drawing.FontStyle.Regular, System.Drawing.GraphicsUnit.Point, CType(0, Byte))
        Me.Label65.Location = New System.Drawing.Point(12, 77)
        Me.Label65.Name = "Label65"
        Me.Label65.Size = New System.Drawing.Size(41, 13)
        Me.Label65.TabIndex = 175
        Me.Label65.Text = "Spare1"
        '
        'Label64
        '
        Me.Label64.AutoSize = True
        Me.Label64.Font = New System.Drawing.Font("Microsoft Sans Serif", 8.25!, System.Drawing.FontStyle.Regular, System.Drawing.GraphicsUnit.Point, CType(0, Byte))
        Me.Label64.Location = New System.Drawing.Point(12, 99)
        Me.Label64.Name = "Label64"
        Me.Label64.Size = New System.Drawing.Size(41, 13)
        Me.Label64.TabIndex = 173
        Me.Label64.Text = "Spare2"
        '
        'Panel1
        '
        Me.Panel1.BackColor = System.Drawing.Color.FromArgb(CType(CType(255, Byte), Integer), CType(CType(255, Byte), Integer), CType(CType(128, Byte), Integer))
        Me.Panel1.BorderStyle = System.Windows.Forms.BorderStyle.Fixed3D
        Me.Panel1.Controls.Add(Me.pd_merge_pb)
        Me.Panel1.Controls.Add(Me.tcp_rpa_1h_pb)
        Me.Panel1.Controls.Add(Me.pd2_pb)
        Me.Panel1.Controls.Add(Me.pdb2_pb)
        Me.Panel1.Controls.Add(Me.pd20_pb)
        Me.Panel1.Controls.Add(Me.pd1_pb)
        Me.Panel1.Controls.Add(Me.pdb2_len)
        Me.Panel1.Controls.Add(Me.Label149)
        Me.Panel1.Controls.Add(Me.pd20_len)
        Me.Panel1.Controls.Add(Me.Label148)
        Me.Panel1.Controls.Add(Me.pd_merge_len)
        Me.Panel1.Controls.Add(Me.tcp_rpa_1h_len)
        Me.Panel1.Controls.Add(Me.pd2_len)
        Me.Panel1.Controls.Add(Me.pd1_len)
        Me.Panel1.Controls.Add(Me.Label137)
        Me.Panel1.Controls.Add(Me.Label94)
        Me.Panel1.Controls.Add(Me.Label6)
        Me.Panel1.Controls.Add(Me.Label89)
        Me.Panel1.Controls.Add(Me.Label10)
        Me.Panel1.Location = New System.Drawing.Point(6, 675)
        Me.Panel1.Name = "Panel1"
        Me.Panel1.Size = New System.Drawing.Size(400, 216)
        Me.Panel1.TabIndex = 196
        '
        'pd_merge_pb
        '
        Me.pd_merge_pb.Location = New System.Drawing.Point(343, 184)
        Me.pd_merge_pb.Name = "pd_merge_pb"
        Me.pd_merge_pb.Size = New System.Drawing.Size(42, 22)
        Me.pd_merge_pb.TabIndex = 223
        Me.pd_merge_pb.Text = "Pick"
        Me.pd_merge_pb.UseVisualStyleBackColor = True
        '
        'tcp_rpa_1h_pb
        '
        Me.tcp_rpa_1h_pb.Location = New System.Drawing.Point(343, 158)
        Me.tcp_rpa_1h_pb.Name = "tcp_rpa_1h_pb"
        Me.tcp_rpa_1h_pb.Size = New System.Drawing.Size(42, 22)
        Me.tcp_rpa_1h_pb.TabIndex = 222
        Me.tcp_rpa_1h_pb.Text = "Pick"
        Me.tcp_rpa_1h_pb.UseVisualStyleBackColor = True
        '
        'pd2_pb
        '
        Me.pd2_pb.Location = New System.Drawing.Point(343, 130)
        Me.pd2_pb.Name = "pd2_pb"
        Me.pd2_pb.Size = New System.Drawing.Size(42, 22)
        Me.pd2_pb.TabIndex = 221
        Me.pd2_pb.Text = "Pick"
        Me.pd2_pb.UseVisualStyleBackColor = True
        '
        'pdb2_pb
        '
        Me.pdb2_pb.Location = New System.Drawing.Point(343, 89)
        Me.pdb2_pb.Name = "pdb2_pb"
        Me.pdb2_pb.Size = New System.Drawing.Size(42, 22)
        Me.pdb2_pb.TabIndex = 220
        Me.pdb2_pb.Text = "Pick"
        Me.pdb2_pb.UseVisualStyleBackColor = True
        '
        'pd20_pb
        '
        Me.pd20_pb.Location = New System.Drawing.Point(343, 61)
        Me.pd20_pb.Name = "pd20_pb"
        Me.pd20_pb.Size = New System.Drawing.Size(42, 22)
        Me.pd20_pb.TabIndex = 219
        Me.pd20_pb.Text = "Pick"
        Me.pd20_pb.UseVisualStyleBackColor = True
        '
        'pd1_pb
        '
        Me.pd1_pb.Location = New System.Drawing.Point(343, 34)
        Me.pd1_pb.Name = "pd1_pb"
        Me.pd1_pb.Size = New System.Drawing.Size(42, 22)
        Me.pd1_pb.TabIndex = 218
        Me.pd1_pb.Text = "Pick"
        Me.pd1_pb.UseVisualStyleBackColor = True
        '
        'pdb2_len
        '
        Me.pdb2_len.Location = New System.Drawing.Point(103, 89)
        Me.pdb2_len.Name = "pdb2_len"
        Me.pdb2_len.Size = New System.Drawing.Size(233, 20)
        Me.pdb2_len.TabIndex = 211
        Me.pdb2_len.Text = "TextBox1"
        '
        'Label149
        '
        Me.Label149.AutoSize = True
        Me.Label149.Font = New System.Drawing.Font("Microsoft Sans Serif", 8.25!, System.Drawing.FontStyle.Regular, System.Drawing.GraphicsUnit.Point, CType(0, Byte))
        Me.Label149.Location = New System.Drawing.Point(2, 92)
        Me.Label149.Name = "Label149"
        Me.Label149.Size = New System.Drawing.Size(94, 13)
        Me.Label149.TabIndex = 210
        Me.Label149.Text = "RPA Base Circle 2"
        '
        'pd20_len
        '
        Me.pd20_len.Location = New System.Drawing.Point(103, 61)
        Me.pd20_len.Name = "pd20_len"
        Me.pd20_len.Size = New System.Drawing.Size(233, 20)
        Me.pd20_len.TabIndex = 208
        Me.pd20_len.Text = "TextBox1"
        '
        'Label148
        '
        Me.Label148.AutoSize = True
        Me.Label148.Font = New System.Drawing.Font("Microsoft Sans Serif", 8.25!, System.Drawing.FontStyle.Regular, System.Drawing.GraphicsUnit.Point, CType(0, Byte))
        Me.Label148.Location = New System.Drawing.Point(2, 64)
        Me.Label148.Name = "Label148"
        Me.Label148.Size = New System.Drawing.Size(81, 13)
        Me.Label148.TabIndex = 207
        Me.Label148.Text = "RPA 20% Circle"
        '
        'pd_merge_len
        '
        Me.pd_merge_len.Location = New System.Drawing.Point(103, 184)
        Me.pd_merge_len.Name = "pd_merge_len"
        Me.pd_merge_len.Size = New System.Drawing.Size(233, 20)
        Me.pd_merge_len.TabIndex = 205
        Me.pd_merge_len.Text = "TextBox1"
        '
        'tcp_rpa_1h_len
        '
        Me.tcp_rpa_1h_len.Location = New System.Drawing.Point(103, 158)
        Me.tcp_rpa_1h_len.Name = "tcp_rpa_1h_len"
        Me.tcp_rpa_1h_len.Size = New System.Drawing.Size(233, 20)
        Me.tcp_rpa_1h_len.TabIndex = 182
        Me.tcp_rpa_1h_len.Text = "TextBox1"
        '
        'pd2_len
        '
        Me.pd2_len.Location = New System.Drawing.Point(103, 131)
        Me.pd2_len.Name = "pd2_len"
        Me.pd2_len.Size = New System.Drawing.Size(233, 20)
        Me.pd2_len.TabIndex = 148
        Me.pd2_len.Text = "TextBox1"
        '
        'pd1_len
        '
        Me.pd1_len.Location = New System.Drawing.Point(103, 34)
        Me.pd1_len.Name = "pd1_len"
        Me.pd1_len.Size = New System.Drawing.Size(233, 20)
        Me.pd1_len.TabIndex = 146
        Me.pd1_len.Text = "TextBox1"
        '
        'Label137
        '
        Me.Label137.AutoSize = True
        Me.Label137.Font = New System.Drawing.Font("Microsoft Sans Serif", 8.25!, System.Drawing.FontStyle.Regular, System.Drawing.GraphicsUnit.Point, CType(0, Byte))
        Me.Label137.Location = New System.Drawing.Point(4, 188)
        Me.Label137.Name = "Label137"
        Me.Label137.Size = New System.Drawing.Size(85, 13)
        Me.Label137.TabIndex = 204
        Me.Label137.Text = "RPA Merge Line"
        '
        'Label94
        '
        Me.Label94.AutoSize = True
        Me.Label94.BackColor = System.Drawing.Color.Gray
        Me.Label94.BorderStyle = System.Windows.Forms.BorderStyle.FixedSingle
        Me.Label94.Font = New System.Drawing.Font("Microsoft Sans Serif", 8.25!, System.Drawing.FontStyle.Regular, System.Drawing.GraphicsUnit.Point, CType(0, Byte))
        Me.Label94.ForeColor = System.Drawing.Color.White
        Me.Label94.Location = New System.Drawing.Point(3, 2)
        Me.Label94.Name = "Label94"
        Me.Label94.Size = New System.Drawing.Size(108, 15)
        Me.Label94.TabIndex = 193
        Me.Label94.Text = "Root Protection Area"
        Me.Label94.TextAlign = System.Drawing.ContentAlignment.MiddleCenter
        '
        'Label6
        '
        Me.Label6.AutoSize = True
        Me.Label6.Font = New System.Drawing.Font("Microsoft Sans Serif", 8.25!, System.Drawing.FontStyle.Regular, System.Drawing.GraphicsUnit.Point, CType(0, Byte))
        Me.Label6.Location = New System.Drawing.Point(4, 134)
        Me.Label6.Name = "Label6"
        Me.Label6.Size = New System.Drawing.Size(68, 13)
        Me.Label6.TabIndex = 38
        Me.Label6.Text = "RPA Polyline"
        '
        'Label89
        '
        Me.Label89.AutoSize = True
        Me.Label89.Font = New System.Drawing.Font("Microsoft Sans Serif", 8.25!, System.Drawing.FontStyle.Regular, System.Drawing.GraphicsUnit.Point, CType(0, Byte))
        Me.Label89.Location = New System.Drawing.Point(4, 161)
        Me.Label89.Name = "Label89"
        Me.Label89.Size = New System.Drawing.Size(61, 13)
        Me.Label89.TabIndex = 181
        Me.Label89.Text = "RPA Hatch"
        '
        'Label10
        '
        Me.Label10.AutoSize = True
        Me.Label10.Font = New System.Drawing.Font("Microsoft Sans Serif", 8.25!, System.Drawing.FontStyle.Regular, System.Drawing.GraphicsUnit.Point, CType(0, Byte))
        Me.Label10.Location = New System.Drawing.Point(2, 37)
        Me.Label10.Name = "Label10"
        Me.Label10.Size = New System.Drawing.Size(85, 13)
        Me.Label10.TabIndex = 0
        Me.Label10.Text = "RPA Base Circle"
        '
        'Button6
        '
        Me.Button6.Location = New System.Drawing.Point(593, 379)
        Me.Button6.Name = "Button6"
        Me.Button6.Size = New System.Drawing.Size(120, 24)
        Me.Button6.TabIndex = 163
        Me.Button6.Text = "Set Default Names"
        Me.ToolTip1.SetToolTip(Me.Button6, "Set the Start-up Layer Names")
        '
        'Button2
        '
        Me.Button2.Location = New System.Drawing.Point(434, 379)
        Me.Button2.Name = "Button2"
        Me.Button2.Size = New System.Drawing.Size(70, 24)
        Me.Button2.TabIndex = 162
        Me.Button2.Text = "Reset"
        Me.ToolTip1.SetToolTip(Me.Button2, "Undo any Changes Made ")
        '
        'TabPage9
        '
        Me.TabPage9.AutoScroll = True
        Me.TabPage9.Controls.Add(Me.Panel36)
        Me.TabPage9.Controls.Add(Me.agb)
        Me.TabPage9.Controls.Add(Me.Panel35)
        Me.TabPage9.Location = New System.Drawing.Point(4, 22)
        Me.TabPage9.Name = "TabPage9"
        Me.TabPage9.Size = New System.Drawing.Size(719, 449)
        Me.TabPage9.TabIndex = 8
        Me.TabPage9.Text = "XY Plotting"
        Me.TabPage9.UseVisualStyleBackColor = True
        '
        'Panel36
        '
        Me.Panel36.BackColor = System.Drawing.Color.FromArgb(CType(CType(192, Byte), Integer), CType(CType(255, Byte), Integer), CType(CType(192, Byte), Integer))
        Me.Panel36.BorderStyle = System.Windows.Forms.BorderStyle.FixedSingle
        Me.Panel36.Controls.Add(Me.Button18)
        Me.Panel36.Controls.Add(Me.Label107)
        Me.Panel36.Controls.Add(Me.Panel34)
        Me.Panel36.Controls.Add(Me.astp)
        Me.Panel36.Location = New System.Drawing.Point(44, 36)
        Me.Panel36.Name = "Panel36"
        Me.Panel36.Size = New System.Drawing.Size(625, 128)
        Me.Panel36.TabIndex = 28
        '
        'Button18
        '
        Me.Button18.BackColor = System.Drawing.SystemColors.Info
        Me.Button18.Font = New System.Drawing.Font("Microsoft Sans Serif", 8.25!, System.Drawing.FontStyle.Regular, System.Drawing.GraphicsUnit.Point, CType(0, Byte))
        Me.Button18.Location = New System.Drawing.Point(564, 104)
        Me.Button18.Name = "Button18"
        Me.Button18.Size = New System.Drawing.Size(16, 20)
        Me.Button18.TabIndex = 107
        Me.Button18.TabStop = False
        Me.Button18.Text = "?"
        Me.Button18.UseVisualStyleBackColor = False
        '
        'Label107
        '
        Me.Label107.AutoSize = True
        Me.Label107.ForeColor = System.Drawing.Color.Green
        Me.Label107.Location = New System.Drawing.Point(4, 2)
        Me.Label107.Name = "Label107"
        Me.Label107.Size = New System.Drawing.Size(66, 13)
        Me.Label107.TabIndex = 110
        Me.Label107.Text = "Plot Settings"
        '
        'Panel34
        '
        Me.Panel34.BackColor = System.Drawing.Color.FromArgb(CType(CType(255, Byte), Integer), CType(CType(255, Byte), Integer), CType(CType(128, Byte), Integer))
        Me.Panel34.BorderStyle = System.Windows.Forms.BorderStyle.FixedSingle
        Me.Panel34.Controls.Add(Me.rb_10)
        Me.Panel34.Controls.Add(Me.rb_100)
        Me.Panel34.Controls.Add(Me.Button19)
        Me.Panel34.Controls.Add(Me.Label5)
        Me.Panel34.Controls.Add(Me.rb_1)
        Me.Panel34.Controls.Add(Me.rb_1000)
        Me.Panel34.Location = New System.Drawing.Point(3, 18)
        Me.Panel34.Name = "Panel34"
        Me.Panel34.Size = New System.Drawing.Size(617, 80)
        Me.Panel34.TabIndex = 107
        '
        'rb_10
        '
        Me.rb_10.Location = New System.Drawing.Point(165, 43)
        Me.rb_10.Name = "rb_10"
        Me.rb_10.Size = New System.Drawing.Size(135, 20)
        Me.rb_10.TabIndex = 110
        Me.rb_10.TabStop = True
        Me.rb_10.Text = "1 Unit = 1 centimeter"
        '
        'rb_100
        '
        Me.rb_100.Location = New System.Drawing.Point(337, 43)
        Me.rb_100.Name = "rb_100"
        Me.rb_100.Size = New System.Drawing.Size(135, 20)
        Me.rb_100.TabIndex = 109
        Me.rb_100.TabStop = True
        Me.rb_100.Text = "1 Unit = 1 decimeter"
        '
        'Button19
        '
        Me.Button19.BackColor = System.Drawing.SystemColors.Info
        Me.Button19.Font = New System.Drawing.Font("Microsoft Sans Serif", 8.25!, System.Drawing.FontStyle.Regular, System.Drawing.GraphicsUnit.Point, CType(0, Byte))
        Me.Button19.Location = New System.Drawing.Point(596, 3)
        Me.Button19.Name = "Button19"
        Me.Button19.Size = New System.Drawing.Size(16, 20)
        Me.Button19.TabIndex = 108
        Me.Button19.TabStop = False
        Me.Button19.Text = "?"
        Me.Button19.UseVisualStyleBackColor = False
        '
        'Label5
        '
        Me.Label5.AutoSize = True
        Me.Label5.Location = New System.Drawing.Point(3, 10)
        Me.Label5.Name = "Label5"
        Me.Label5.Size = New System.Drawing.Size(142, 13)
        Me.Label5.TabIndex = 104
        Me.Label5.Text = "Set AutoCAD Drawing Units:"
        '
        'rb_1
        '
        Me.rb_1.Location = New System.Drawing.Point(8, 43)
        Me.rb_1.Name = "rb_1"
        Me.rb_1.Size = New System.Drawing.Size(135, 20)
        Me.rb_1.TabIndex = 105
        Me.rb_1.TabStop = True
        Me.rb_1.Text = "1 Unit = 1 millimeter"
        '
        'rb_1000
        '
        Me.rb_1000.Location = New System.Drawing.Point(503, 43)
        Me.rb_1000.Name = "rb_1000"
        Me.rb_1000.Size = New System.Drawing.Size(109, 20)
        Me.rb_1000.TabIndex = 106
        Me.rb_1000.TabStop = True
        Me.rb_1000.Text = "1 Unit = 1 meter"
        '
        'astp
        '
        Me.astp.Location = New System.Drawing.Point(86, 107)
        Me.astp.Name = "astp"
        Me.astp.Size = New System.Drawing.Size(468, 16)
        Me.astp.TabIndex = 102
        Me.astp.Text = "Automatically Read and Store X/Y Position Data into Schedule After Each Manual Pl" & _
            "ot"
        '
        'agb
        '
        Me.agb.BackColor = System.Drawing.Color.FromArgb(CType(CType(255, Byte), Integer), CType(CType(255, Byte), Integer), CType(CType(192, Byte), Integer))
        Me.agb.BorderStyle = System.Windows.Forms.BorderStyle.FixedSingle
        Me.agb.Controls.Add(Me.Label106)
        Me.agb.Controls.Add(Me.Label4)
        Me.agb.Controls.Add(Me.Button20)
        Me.agb.Controls.Add(Me.rb_mo)
        Me.agb.Controls.Add(Me.rb_pa)
        Me.agb.Location = New System.Drawing.Point(44, 189)
        Me.agb.Name = "agb"
        Me.agb.Size = New System.Drawing.Size(625, 49)
        Me.agb.TabIndex = 27
        '
        'Label106
        '
        Me.Label106.AutoSize = True
        Me.Label106.ForeColor = System.Drawing.Color.Green
        Me.Label106.Location = New System.Drawing.Point(5, 5)
        Me.Label106.Name = "Label106"
        Me.Label106.Size = New System.Drawing.Size(148, 13)
        Me.Label106.TabIndex = 108
        Me.Label106.Text = "AutoCAD Automation Settings"
        '
        'Label4
        '
        Me.Label4.AutoSize = True
        Me.Label4.Location = New System.Drawing.Point(187, 18)
        Me.Label4.Name = "Label4"
        Me.Label4.Size = New System.Drawing.Size(62, 13)
        Me.Label4.TabIndex = 3
        Me.Label4.Text = "Target Plot:"
        '
        'Button20
        '
        Me.Button20.BackColor = System.Drawing.SystemColors.Info
        Me.Button20.Font = New System.Drawing.Font("Microsoft Sans Serif", 8.25!, System.Drawing.FontStyle.Regular, System.Drawing.GraphicsUnit.Point, CType(0, Byte))
        Me.Button20.Location = New System.Drawing.Point(586, 15)
        Me.Button20.Name = "Button20"
        Me.Button20.Size = New System.Drawing.Size(16, 20)
        Me.Button20.TabIndex = 47
        Me.Button20.TabStop = False
        Me.Button20.Text = "?"
        Me.Button20.UseVisualStyleBackColor = False
        '
        'rb_mo
        '
        Me.rb_mo.Location = New System.Drawing.Point(259, 15)
        Me.rb_mo.Name = "rb_mo"
        Me.rb_mo.Size = New System.Drawing.Size(92, 20)
        Me.rb_mo.TabIndex = 43
        Me.rb_mo.TabStop = True
        Me.rb_mo.Text = "Model Space"
        Me.ToolTip1.SetToolTip(Me.rb_mo, "Most drawings are created in model space")
        '
        'rb_pa
        '
        Me.rb_pa.Location = New System.Drawing.Point(363, 15)
        Me.rb_pa.Name = "rb_pa"
        Me.rb_pa.Size = New System.Drawing.Size(92, 20)
        Me.rb_pa.TabIndex = 44
        Me.rb_pa.TabStop = True
        Me.rb_pa.Text = "Paper Space"
        Me.ToolTip1.SetToolTip(Me.rb_pa, "This will be used only occasionally")
        '
        'Panel35
        '
        Me.Panel35.BackColor = System.Drawing.Color.FromArgb(CType(CType(255, Byte), Integer), CType(CType(224, Byte), Integer), CType(CType(192, Byte), Integer))
        Me.Panel35.BorderStyle = System.Windows.Forms.BorderStyle.FixedSingle
        Me.Panel35.Controls.Add(Me.Label105)
        Me.Panel35.Controls.Add(Me.pxys_lb)
        Me.Panel35.Controls.Add(Me.pxya_but)
        Me.Panel35.Controls.Add(Me.Button16)
        Me.Panel35.Controls.Add(Me.pxys_but)
        Me.Panel35.Controls.Add(Me.pay_tb)
        Me.Panel35.Controls.Add(Me.Label61)
        Me.Panel35.Controls.Add(Me.pax_tb)
        Me.Panel35.Controls.Add(Me.Label60)
        Me.Panel35.Location = New System.Drawing.Point(44, 259)
        Me.Panel35.Name = "Panel35"
        Me.Panel35.Size = New System.Drawing.Size(625, 163)
        Me.Panel35.TabIndex = 26
        '
        'Label105
        '
        Me.Label105.AutoSize = True
        Me.Label105.ForeColor = System.Drawing.Color.Green
        Me.Label105.Location = New System.Drawing.Point(3, 4)
        Me.Label105.Name = "Label105"
        Me.Label105.Size = New System.Drawing.Size(327, 13)
        Me.Label105.TabIndex = 107
        Me.Label105.Text = "Auto-Plot X/Y Adjustment Values (only used with Absolute Auto-plot)"
        '
        'pxys_lb
        '
        Me.pxys_lb.FormattingEnabled = True
        Me.pxys_lb.Items.AddRange(New Object() {"None", "X 1000", "/1000"})
        Me.pxys_lb.Location = New System.Drawing.Point(292, 103)
        Me.pxys_lb.Margin = New System.Windows.Forms.Padding(6)
        Me.pxys_lb.Name = "pxys_lb"
        Me.pxys_lb.Size = New System.Drawing.Size(90, 43)
        Me.pxys_lb.TabIndex = 105
        '
        'pxya_but
        '
        Me.pxya_but.Location = New System.Drawing.Point(20, 49)
        Me.pxya_but.Name = "pxya_but"
        Me.pxya_but.Size = New System.Drawing.Size(351, 19)
        Me.pxya_but.TabIndex = 104
        Me.pxya_but.Text = "Use the X/Y Adjustment Values (negative numbers acceptable)"
        '
        'Button16
        '
        Me.Button16.BackColor = System.Drawing.SystemColors.Info
        Me.Button16.Font = New System.Drawing.Font("Microsoft Sans Serif", 8.25!, System.Drawing.FontStyle.Regular, System.Drawing.GraphicsUnit.Point, CType(0, Byte))
        Me.Button16.Location = New System.Drawing.Point(586, 32)
        Me.Button16.Name = "Button16"
        Me.Button16.Size = New System.Drawing.Size(16, 20)
        Me.Button16.TabIndex = 45
        Me.Button16.TabStop = False
        Me.Button16.Text = "?"
        Me.Button16.UseVisualStyleBackColor = False
        '
        'pxys_but
        '
        Me.pxys_but.Location = New System.Drawing.Point(20, 109)
        Me.pxys_but.Name = "pxys_but"
        Me.pxys_but.Size = New System.Drawing.Size(264, 24)
        Me.pxys_but.TabIndex = 104
        Me.pxys_but.Text = "Use the selected X/Y Adjustment Scale Value"
        '
        'pay_tb
        '
        Me.pay_tb.Location = New System.Drawing.Point(460, 57)
        Me.pay_tb.Name = "pay_tb"
        Me.pay_tb.Size = New System.Drawing.Size(120, 20)
        Me.pay_tb.TabIndex = 106
        Me.pay_tb.Text = "TextBox2"
        '
        'Label61
        '
        Me.Label61.AutoSize = True
        Me.Label61.Location = New System.Drawing.Point(380, 61)
        Me.Label61.Name = "Label61"
        Me.Label61.Size = New System.Drawing.Size(70, 13)
        Me.Label61.TabIndex = 26
        Me.Label61.Text = "Adjust Y Plot:"
        '
        'pax_tb
        '
        Me.pax_tb.Location = New System.Drawing.Point(460, 32)
        Me.pax_tb.Name = "pax_tb"
        Me.pax_tb.Size = New System.Drawing.Size(120, 20)
        Me.pax_tb.TabIndex = 105
        Me.pax_tb.Text = "TextBox1"
        '
        'Label60
        '
        Me.Label60.AutoSize = True
        Me.Label60.Location = New System.Drawing.Point(380, 36)
        Me.Label60.Name = "Label60"
        Me.Label60.Size = New System.Drawing.Size(70, 13)
        Me.Label60.TabIndex = 25
        Me.Label60.Text = "Adjust X Plot:"
        '
        'TabPage2
        '
        Me.TabPage2.Controls.Add(Me.GroupBox17)
        Me.TabPage2.Location = New System.Drawing.Point(4, 22)
        Me.TabPage2.Name = "TabPage2"
        Me.TabPage2.Size = New System.Drawing.Size(719, 449)
        Me.TabPage2.TabIndex = 10
        Me.TabPage2.Text = "R/R Symbol"
        Me.TabPage2.UseVisualStyleBackColor = True
        '
        'GroupBox17
        '
        Me.GroupBox17.BackColor = System.Drawing.Color.FromArgb(CType(CType(255, Byte), Integer), CType(CType(255, Byte), Integer), CType(CType(192, Byte), Integer))
        Me.GroupBox17.Controls.Add(Me.rr_pan)
        Me.GroupBox17.Controls.Add(Me.Panel7)
        Me.GroupBox17.Controls.Add(Me.Button28)
        Me.GroupBox17.Location = New System.Drawing.Point(144, 41)
        Me.GroupBox17.Name = "GroupBox17"
        Me.GroupBox17.Size = New System.Drawing.Size(408, 328)
        Me.GroupBox17.TabIndex = 49
        Me.GroupBox17.TabStop = False
        Me.GroupBox17.Text = "Remove/Retain Symbol Control"
        '
        'rr_pan
        '
        Me.rr_pan.BackColor = System.Drawing.Color.FromArgb(CType(CType(192, Byte), Integer), CType(CType(255, Byte), Integer), CType(CType(192, Byte), Integer))
        Me.rr_pan.Controls.Add(Me.Panel12)
        Me.rr_pan.Controls.Add(Me.Panel11)
        Me.rr_pan.Controls.Add(Me.Panel8)
        Me.rr_pan.Controls.Add(Me.Panel9)
        Me.rr_pan.Controls.Add(Me.Panel10)
        Me.rr_pan.Location = New System.Drawing.Point(72, 157)
        Me.rr_pan.Name = "rr_pan"
        Me.rr_pan.Size = New System.Drawing.Size(264, 152)
        Me.rr_pan.TabIndex = 183
        '
        'Panel12
        '
        Me.Panel12.Controls.Add(Me.Label34)
        Me.Panel12.Controls.Add(Me.c5rr_d)
        Me.Panel12.Controls.Add(Me.c5rr_s)
        Me.Panel12.Location = New System.Drawing.Point(4, 118)
        Me.Panel12.Name = "Panel12"
        Me.Panel12.Size = New System.Drawing.Size(252, 28)
        Me.Panel12.TabIndex = 182
        '
        'Label34
        '
        Me.Label34.AutoSize = True
        Me.Label34.Location = New System.Drawing.Point(12, 8)
        Me.Label34.Name = "Label34"
        Me.Label34.Size = New System.Drawing.Size(91, 13)
        Me.Label34.TabIndex = 26
        Me.Label34.Text = "Category 5 Trees:"
        '
        'c5rr_d
        '
        Me.c5rr_d.Location = New System.Drawing.Point(176, 8)
        Me.c5rr_d.Name = "c5rr_d"
        Me.c5rr_d.Size = New System.Drawing.Size(64, 16)
        Me.c5rr_d.TabIndex = 3
        Me.c5rr_d.Text = "Dashed"
        '
        'c5rr_s
        '
        Me.c5rr_s.Location = New System.Drawing.Point(112, 8)
        Me.c5rr_s.Name = "c5rr_s"
        Me.c5rr_s.Size = New System.Drawing.Size(52, 16)
        Me.c5rr_s.TabIndex = 2
        Me.c5rr_s.Text = "Solid"
        '
        'Panel11
        '
        Me.Panel11.Controls.Add(Me.Label33)
        Me.Panel11.Controls.Add(Me.c4rr_d)
        Me.Panel11.Controls.Add(Me.c4rr_s)
        Me.Panel11.Location = New System.Drawing.Point(4, 88)
        Me.Panel11.Name = "Panel11"
        Me.Panel11.Size = New System.Drawing.Size(252, 28)
        Me.Panel11.TabIndex = 181
        '
        'Label33
        '
        Me.Label33.AutoSize = True
        Me.Label33.Location = New System.Drawing.Point(12, 8)
        Me.Label33.Name = "Label33"
        Me.Label33.Size = New System.Drawing.Size(91, 13)
        Me.Label33.TabIndex = 26
        Me.Label33.Text = "Category 4 Trees:"
        '
        'c4rr_d
        '
        Me.c4rr_d.Location = New System.Drawing.Point(176, 8)
        Me.c4rr_d.Name = "c4rr_d"
        Me.c4rr_d.Size = New System.Drawing.Size(64, 16)
        Me.c4rr_d.TabIndex = 3
        Me.c4rr_d.Text = "Dashed"
        '
        'c4rr_s
        '
        Me.c4rr_s.Location = New System.Drawing.Point(112, 8)
        Me.c4rr_s.Name = "c4rr_s"
        Me.c4rr_s.Size = New System.Drawing.Size(52, 16)
        Me.c4rr_s.TabIndex = 2
        Me.c4rr_s.Text = "Solid"
        '
        'Panel8
        '
        Me.Panel8.Controls.Add(Me.Label28)
        Me.Panel8.Controls.Add(Me.c1rr_d)
        Me.Panel8.Controls.Add(Me.c1rr_s)
        Me.Panel8.Location = New System.Drawing.Point(4, 2)
        Me.Panel8.Name = "Panel8"
        Me.Panel8.Size = New System.Drawing.Size(252, 28)
        Me.Panel8.TabIndex = 178
        '
        'Label28
        '
        Me.Label28.AutoSize = True
        Me.Label28.Location = New System.Drawing.Point(12, 8)
        Me.Label28.Name = "Label28"
        Me.Label28.Size = New System.Drawing.Size(91, 13)
        Me.Label28.TabIndex = 26
        Me.Label28.Text = "Category 1 Trees:"
        '
        'c1rr_d
        '
        Me.c1rr_d.Location = New System.Drawing.Point(176, 8)
        Me.c1rr_d.Name = "c1rr_d"
        Me.c1rr_d.Size = New System.Drawing.Size(64, 16)
        Me.c1rr_d.TabIndex = 3
        Me.c1rr_d.Text = "Dashed"
        '
        'c1rr_s
        '
        Me.c1rr_s.Location = New System.Drawing.Point(112, 8)
        Me.c1rr_s.Name = "c1rr_s"
        Me.c1rr_s.Size = New System.Drawing.Size(52, 16)
        Me.c1rr_s.TabIndex = 2
        Me.c1rr_s.Text = "Solid"
        '
        'Panel9
        '
        Me.Panel9.Controls.Add(Me.Label30)
        Me.Panel9.Controls.Add(Me.c2rr_d)
        Me.Panel9.Controls.Add(Me.c2rr_s)
        Me.Panel9.Location = New System.Drawing.Point(4, 32)
        Me.Panel9.Name = "Panel9"
        Me.Panel9.Size = New System.Drawing.Size(252, 24)
        Me.Panel9.TabIndex = 179
        '
        'Label30
        '
        Me.Label30.AutoSize = True
        Me.Label30.Location = New System.Drawing.Point(12, 8)
        Me.Label30.Name = "Label30"
        Me.Label30.Size = New System.Drawing.Size(91, 13)
        Me.Label30.TabIndex = 26
        Me.Label30.Text = "Category 2 Trees:"
        '
        'c2rr_d
        '
        Me.c2rr_d.Location = New System.Drawing.Point(176, 7)
        Me.c2rr_d.Name = "c2rr_d"
        Me.c2rr_d.Size = New System.Drawing.Size(64, 16)
        Me.c2rr_d.TabIndex = 3
        Me.c2rr_d.Text = "Dashed"
        '
        'c2rr_s
        '
        Me.c2rr_s.Location = New System.Drawing.Point(112, 7)
        Me.c2rr_s.Name = "c2rr_s"
        Me.c2rr_s.Size = New System.Drawing.Size(52, 16)
        Me.c2rr_s.TabIndex = 2
        Me.c2rr_s.Text = "Solid"
        '
        'Panel10
        '
        Me.Panel10.Controls.Add(Me.Label31)
        Me.Panel10.Controls.Add(Me.c3rr_d)
        Me.Panel10.Controls.Add(Me.c3rr_s)
        Me.Panel10.Location = New System.Drawing.Point(4, 58)
        Me.Panel10.Name = "Panel10"
        Me.Panel10.Size = New System.Drawing.Size(252, 28)
        Me.Panel10.TabIndex = 180
        '
        'Label31
        '
        Me.Label31.AutoSize = True
        Me.Label31.Location = New System.Drawing.Point(12, 8)
        Me.Label31.Name = "Label31"
        Me.Label31.Size = New System.Drawing.Size(91, 13)
        Me.Label31.TabIndex = 26
        Me.Label31.Text = "Category 3 Trees:"
        '
        'c3rr_d
        '
        Me.c3rr_d.Location = New System.Drawing.Point(176, 8)
        Me.c3rr_d.Name = "c3rr_d"
        Me.c3rr_d.Size = New System.Drawing.Size(64, 16)
        Me.c3rr_d.TabIndex = 3
        Me.c3rr_d.Text = "Dashed"
        '
        'c3rr_s
        '
        Me.c3rr_s.Location = New System.Drawing.Point(112, 8)
        Me.c3rr_s.Name = "c3rr_s"
        Me.c3rr_s.Size = New System.Drawing.Size(52, 16)
        Me.c3rr_s.TabIndex = 2
        Me.c3rr_s.Text = "Solid"
        '
        'Panel7
        '
        Me.Panel7.BackColor = System.Drawing.Color.FromArgb(CType(CType(192, Byte), Integer), CType(CType(255, Byte), Integer), CType(CType(192, Byte), Integer))
        Me.Panel7.Controls.Add(Me.rr_3)
        Me.Panel7.Controls.Add(Me.rr_2)
        Me.Panel7.Controls.Add(Me.rr_1)
        Me.Panel7.Location = New System.Drawing.Point(64, 41)
        Me.Panel7.Name = "Panel7"
        Me.Panel7.Size = New System.Drawing.Size(280, 88)
        Me.Panel7.TabIndex = 50
        '
        'rr_3
        '
        Me.rr_3.Location = New System.Drawing.Point(16, 60)
        Me.rr_3.Name = "rr_3"
        Me.rr_3.Size = New System.Drawing.Size(232, 21)
        Me.rr_3.TabIndex = 3
        Me.rr_3.Text = "Plot trees using Category Control (below)"
        '
        'rr_2
        '
        Me.rr_2.Location = New System.Drawing.Point(16, 36)
        Me.rr_2.Name = "rr_2"
        Me.rr_2.Size = New System.Drawing.Size(244, 21)
        Me.rr_2.TabIndex = 2
        Me.rr_2.Text = "Plot ALL trees as Remove (Dashed Ring)"
        '
        'rr_1
        '
        Me.rr_1.Location = New System.Drawing.Point(16, 12)
        Me.rr_1.Name = "rr_1"
        Me.rr_1.Size = New System.Drawing.Size(216, 21)
        Me.rr_1.TabIndex = 1
        Me.rr_1.Text = "Plot ALL trees as Retain (Solid Ring)"
        '
        'Button28
        '
        Me.Button28.BackColor = System.Drawing.SystemColors.Info
        Me.Button28.Font = New System.Drawing.Font("Microsoft Sans Serif", 8.25!, System.Drawing.FontStyle.Regular, System.Drawing.GraphicsUnit.Point, CType(0, Byte))
        Me.Button28.Location = New System.Drawing.Point(376, 29)
        Me.Button28.Name = "Button28"
        Me.Button28.Size = New System.Drawing.Size(16, 20)
        Me.Button28.TabIndex = 44
        Me.Button28.TabStop = False
        Me.Button28.Text = "?"
        Me.Button28.UseVisualStyleBackColor = False
        '
        'TabPage3
        '
        Me.TabPage3.Controls.Add(Me.Panel61)
        Me.TabPage3.Location = New System.Drawing.Point(4, 22)
        Me.TabPage3.Name = "TabPage3"
        Me.TabPage3.Size = New System.Drawing.Size(719, 449)
        Me.TabPage3.TabIndex = 11
        Me.TabPage3.Text = "Shadow"
        Me.TabPage3.UseVisualStyleBackColor = True
        '
        'Panel61
        '
        Me.Panel61.BackColor = System.Drawing.Color.FromArgb(CType(CType(255, Byte), Integer), CType(CType(255, Byte), Integer), CType(CType(192, Byte), Integer))
        Me.Panel61.BorderStyle = System.Windows.Forms.BorderStyle.FixedSingle
        Me.Panel61.Controls.Add(Me.Label150)
        Me.Panel61.Controls.Add(Me.ss_cat_a)
        Me.Panel61.Controls.Add(Me.ss_cat_b)
        Me.Panel61.Controls.Add(Me.ss_cat_c)
        Me.Panel61.Controls.Add(Me.ss_cat_e)
        Me.Panel61.Controls.Add(Me.ss_cat_d)
        Me.Panel61.Location = New System.Drawing.Point(207, 90)
        Me.Panel61.Name = "Panel61"
        Me.Panel61.Size = New System.Drawing.Size(354, 206)
        Me.Panel61.TabIndex = 33
        '
        'Label150
        '
        Me.Label150.AutoSize = True
        Me.Label150.BackColor = System.Drawing.Color.Transparent
        Me.Label150.Font = New System.Drawing.Font("Microsoft Sans Serif", 9.75!, System.Drawing.FontStyle.Regular, System.Drawing.GraphicsUnit.Point, CType(0, Byte))
        Me.Label150.ForeColor = System.Drawing.Color.Green
        Me.Label150.Location = New System.Drawing.Point(47, 13)
        Me.Label150.Name = "Label150"
        Me.Label150.Size = New System.Drawing.Size(219, 16)
        Me.Label150.TabIndex = 183
        Me.Label150.Text = "Shadow Segment Category Plotting"
        '
        'ss_cat_a
        '
        Me.ss_cat_a.Location = New System.Drawing.Point(74, 68)
        Me.ss_cat_a.Name = "ss_cat_a"
        Me.ss_cat_a.Size = New System.Drawing.Size(224, 24)
        Me.ss_cat_a.TabIndex = 176
        Me.ss_cat_a.Text = "Plot Shadow Segment for Category 1"
        '
        'ss_cat_b
        '
        Me.ss_cat_b.Location = New System.Drawing.Point(74, 88)
        Me.ss_cat_b.Name = "ss_cat_b"
        Me.ss_cat_b.Size = New System.Drawing.Size(224, 24)
        Me.ss_cat_b.TabIndex = 177
        Me.ss_cat_b.Text = "Plot Shadow Segment for Category 2"
        '
        'ss_cat_c
        '
        Me.ss_cat_c.Location = New System.Drawing.Point(74, 107)
        Me.ss_cat_c.Name = "ss_cat_c"
        Me.ss_cat_c.Size = New System.Drawing.Size(211, 24)
        Me.ss_cat_c.TabIndex = 178
        Me.ss_cat_c.Text = "Plot Shadow Segment for Category 3"
        '
        'ss_cat_e
        '
        Me.ss_cat_e.Location = New System.Drawing.Point(74, 149)
        Me.ss_cat_e.Name = "ss_cat_e"
        Me.ss_cat_e.Size = New System.Drawing.Size(224, 24)
        Me.ss_cat_e.TabIndex = 180
        Me.ss_cat_e.Text = "Plot Shadow Segment for Category 5"
        '
        'ss_cat_d
        '
        Me.ss_cat_d.Location = New System.Drawing.Point(74, 128)
        Me.ss_cat_d.Name = "ss_cat_d"
        Me.ss_cat_d.Size = New System.Drawing.Size(224, 24)
        Me.ss_cat_d.TabIndex = 179
        Me.ss_cat_d.Text = "Plot Shadow Segment for Category 4"
        '
        'TabPage12
        '
        Me.TabPage12.Controls.Add(Me.Panel52)
        Me.TabPage12.Controls.Add(Me.Panel3)
        Me.TabPage12.Location = New System.Drawing.Point(4, 22)
        Me.TabPage12.Name = "TabPage12"
        Me.TabPage12.Size = New System.Drawing.Size(719, 449)
        Me.TabPage12.TabIndex = 12
        Me.TabPage12.Text = "Misc"
        Me.TabPage12.UseVisualStyleBackColor = True
        '
        'Panel52
        '
        Me.Panel52.BackColor = System.Drawing.Color.FromArgb(CType(CType(255, Byte), Integer), CType(CType(255, Byte), Integer), CType(CType(192, Byte), Integer))
        Me.Panel52.BorderStyle = System.Windows.Forms.BorderStyle.FixedSingle
        Me.Panel52.Controls.Add(Me.aas)
        Me.Panel52.Controls.Add(Me.azl)
        Me.Panel52.Controls.Add(Me.Button45)
        Me.Panel52.Controls.Add(Me.Label140)
        Me.Panel52.Controls.Add(Me.abar)
        Me.Panel52.Controls.Add(Me.Label139)
        Me.Panel52.Controls.Add(Me.zbar)
        Me.Panel52.Controls.Add(Me.Label138)
        Me.Panel52.Location = New System.Drawing.Point(8, 132)
        Me.Panel52.Name = "Panel52"
        Me.Panel52.Size = New System.Drawing.Size(699, 146)
        Me.Panel52.TabIndex = 3
        '
        'aas
        '
        Me.aas.AutoSize = True
        Me.aas.BackColor = System.Drawing.Color.Transparent
        Me.aas.Font = New System.Drawing.Font("Microsoft Sans Serif", 9.75!, System.Drawing.FontStyle.Regular, System.Drawing.GraphicsUnit.Point, CType(0, Byte))
        Me.aas.ForeColor = System.Drawing.Color.Green
        Me.aas.Location = New System.Drawing.Point(613, 93)
        Me.aas.Name = "aas"
        Me.aas.Size = New System.Drawing.Size(22, 16)
        Me.aas.TabIndex = 189
        Me.aas.Text = "34"
        '
        'azl
        '
        Me.azl.AutoSize = True
        Me.azl.BackColor = System.Drawing.Color.Transparent
        Me.azl.Font = New System.Drawing.Font("Microsoft Sans Serif", 9.75!, System.Drawing.FontStyle.Regular, System.Drawing.GraphicsUnit.Point, CType(0, Byte))
        Me.azl.ForeColor = System.Drawing.Color.Green
        Me.azl.Location = New System.Drawing.Point(613, 40)
        Me.azl.Name = "azl"
        Me.azl.Size = New System.Drawing.Size(22, 16)
        Me.azl.TabIndex = 188
        Me.azl.Text = "34"
        '
        'Button45
        '
        Me.Button45.BackColor = System.Drawing.SystemColors.Info
    End Sub
End Class
