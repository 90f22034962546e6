Partial Class Form3
    Inherits System.Windows.Forms.Form

    'NOTE: The following procedure is required by the Windows Form Designer
    'It can be modified using the Windows Form Designer.  
    'Do not modify it using the code editor.
    <System.Diagnostics.DebuggerStepThrough()> _
    Private Sub InitializeComponentPart3()
        Me.rpa_cir.Size = New System.Drawing.Size(114, 17)
        Me.rpa_cir.TabIndex = 183
        Me.rpa_cir.TabStop = True
        Me.rpa_cir.Text = "Polygon (Circle)"
        Me.rpa_cir.UseVisualStyleBackColor = True
        Me.nperim_box.BackColor = System.Drawing.Color.White
        Me.nperim_box.Location = New System.Drawing.Point(266, 5)
        Me.nperim_box.Maximum = New Decimal(New Integer() {80, 0, 0, 0})
        Me.nperim_box.Minimum = New Decimal(New Integer() {8, 0, 0, 0})
        Me.nperim_box.Name = "nperim_box"
        Me.nperim_box.ReadOnly = True
        Me.nperim_box.Size = New System.Drawing.Size(48, 20)
        Me.nperim_box.TabIndex = 182
        Me.nperim_box.Value = New Decimal(New Integer() {8, 0, 0, 0})
        Me.Label38.AutoSize = True
        Me.Label38.Location = New System.Drawing.Point(137, 8)
        Me.Label38.Name = "Label38"
        Me.Label38.Size = New System.Drawing.Size(123, 13)
        Me.Label38.TabIndex = 23
        Me.Label38.Text = "Points Around Perimeter:"
        Me.Label51.AutoSize = True
        Me.Label51.Location = New System.Drawing.Point(16, 81)
        Me.Label51.Name = "Label51"
        Me.Label51.Size = New System.Drawing.Size(88, 13)
        Me.Label51.TabIndex = 24
        Me.Label51.Text = "Fit the Shape to :"
        Me.Panel14.BackColor = System.Drawing.Color.FromArgb(CType(CType(192, Byte), Integer), CType(CType(255, Byte), Integer), CType(CType(192, Byte), Integer))
        Me.Panel14.Controls.Add(Me.rpa_squ)
        Me.Panel14.Controls.Add(Me.nsides_box)
        Me.Panel14.Controls.Add(Me.Label50)
        Me.Panel14.Location = New System.Drawing.Point(5, 37)
        Me.Panel14.Name = "Panel14"
        Me.Panel14.Size = New System.Drawing.Size(320, 30)
        Me.Panel14.TabIndex = 187
        Me.rpa_squ.AutoSize = True
        Me.rpa_squ.Font = New System.Drawing.Font("Microsoft Sans Serif", 8.25!, System.Drawing.FontStyle.Bold, System.Drawing.GraphicsUnit.Point, CType(0, Byte))
        Me.rpa_squ.Location = New System.Drawing.Point(5, 5)
        Me.rpa_squ.Name = "rpa_squ"
        Me.rpa_squ.Size = New System.Drawing.Size(65, 17)
        Me.rpa_squ.TabIndex = 183
        Me.rpa_squ.TabStop = True
        Me.rpa_squ.Text = "Square"
        Me.rpa_squ.UseVisualStyleBackColor = True
        Me.nsides_box.BackColor = System.Drawing.Color.White
        Me.nsides_box.Location = New System.Drawing.Point(266, 5)
        Me.nsides_box.Maximum = New Decimal(New Integer() {10, 0, 0, 0})
        Me.nsides_box.Minimum = New Decimal(New Integer() {2, 0, 0, 0})
        Me.nsides_box.Name = "nsides_box"
        Me.nsides_box.ReadOnly = True
        Me.nsides_box.Size = New System.Drawing.Size(48, 20)
        Me.nsides_box.TabIndex = 182
        Me.nsides_box.Value = New Decimal(New Integer() {3, 0, 0, 0})
        Me.Label50.AutoSize = True
        Me.Label50.Location = New System.Drawing.Point(183, 8)
        Me.Label50.Name = "Label50"
        Me.Label50.Size = New System.Drawing.Size(82, 13)
        Me.Label50.TabIndex = 23
        Me.Label50.Text = "Points Per Side:"
        Me.tpz_meth_combo.Items.AddRange(New Object() {"RPA Base Circle Extents", "RPA Base Circle Area"})
        Me.tpz_meth_combo.Location = New System.Drawing.Point(112, 77)
        Me.tpz_meth_combo.Name = "tpz_meth_combo"
        Me.tpz_meth_combo.Size = New System.Drawing.Size(170, 21)
        Me.tpz_meth_combo.TabIndex = 181
        Me.tpz_meth_combo.Text = "ComboBox1"
        Me.Panel43.BackColor = System.Drawing.Color.AntiqueWhite
        Me.Panel43.BorderStyle = System.Windows.Forms.BorderStyle.FixedSingle
        Me.Panel43.Controls.Add(Me.Button40)
        Me.Panel43.Controls.Add(Me.merge_mult_sb2)
        Me.Panel43.Controls.Add(Me.Panel51)
        Me.Panel43.Controls.Add(Me.merge_mult_sb)
        Me.Panel43.Controls.Add(Me.Label136)
        Me.Panel43.Controls.Add(Me.rpa_merge)
        Me.Panel43.Controls.Add(Me.freq_box)
        Me.Panel43.Controls.Add(Me.Label127)
        Me.Panel43.Location = New System.Drawing.Point(3, 134)
        Me.Panel43.Name = "Panel43"
        Me.Panel43.Size = New System.Drawing.Size(333, 198)
        Me.Panel43.TabIndex = 191
        Me.Button40.BackColor = System.Drawing.SystemColors.Info
        Me.Button40.Font = New System.Drawing.Font("Microsoft Sans Serif", 8.25!, System.Drawing.FontStyle.Regular, System.Drawing.GraphicsUnit.Point, CType(0, Byte))
        Me.Button40.Location = New System.Drawing.Point(309, 172)
        Me.Button40.Name = "Button40"
        Me.Button40.Size = New System.Drawing.Size(16, 20)
        Me.Button40.TabIndex = 193
        Me.Button40.TabStop = False
        Me.Button40.Text = "?"
        Me.Button40.UseVisualStyleBackColor = False
        Me.merge_mult_sb2.AutoSize = True
        Me.merge_mult_sb2.Location = New System.Drawing.Point(48, 175)
        Me.merge_mult_sb2.Name = "merge_mult_sb2"
        Me.merge_mult_sb2.Size = New System.Drawing.Size(220, 17)
        Me.merge_mult_sb2.TabIndex = 192
        Me.merge_mult_sb2.Text = "Include Multiple X/Y Object Tree/Groups"
        Me.ToolTip1.SetToolTip(Me.merge_mult_sb2, "Show a square TPZ")
        Me.Panel51.BackColor = System.Drawing.Color.FromArgb(CType(CType(255, Byte), Integer), CType(CType(255, Byte), Integer), CType(CType(192, Byte), Integer))
        Me.Panel51.Controls.Add(Me.cat_rpa5)
        Me.Panel51.Controls.Add(Me.cat_rpa4)
        Me.Panel51.Controls.Add(Me.cat_rpa3)
        Me.Panel51.Controls.Add(Me.cat_rpa2)
        Me.Panel51.Controls.Add(Me.cat_rpa1)
        Me.Panel51.Location = New System.Drawing.Point(88, 62)
        Me.Panel51.Name = "Panel51"
        Me.Panel51.Size = New System.Drawing.Size(187, 82)
        Me.Panel51.TabIndex = 191
        Me.cat_rpa5.AutoSize = True
        Me.cat_rpa5.Location = New System.Drawing.Point(14, 63)
        Me.cat_rpa5.Name = "cat_rpa5"
        Me.cat_rpa5.Size = New System.Drawing.Size(77, 17)
        Me.cat_rpa5.TabIndex = 194
        Me.cat_rpa5.Text = "Category 5"
        Me.ToolTip1.SetToolTip(Me.cat_rpa5, "Show a square TPZ")
        Me.cat_rpa4.AutoSize = True
        Me.cat_rpa4.Location = New System.Drawing.Point(14, 48)
        Me.cat_rpa4.Name = "cat_rpa4"
        Me.cat_rpa4.Size = New System.Drawing.Size(77, 17)
        Me.cat_rpa4.TabIndex = 193
        Me.cat_rpa4.Text = "Category 4"
        Me.ToolTip1.SetToolTip(Me.cat_rpa4, "Show a square TPZ")
        Me.cat_rpa3.AutoSize = True
        Me.cat_rpa3.Location = New System.Drawing.Point(14, 33)
        Me.cat_rpa3.Name = "cat_rpa3"
        Me.cat_rpa3.Size = New System.Drawing.Size(77, 17)
        Me.cat_rpa3.TabIndex = 192
        Me.cat_rpa3.Text = "Category 3"
        Me.ToolTip1.SetToolTip(Me.cat_rpa3, "Show a square TPZ")
        Me.cat_rpa2.AutoSize = True
        Me.cat_rpa2.Location = New System.Drawing.Point(14, 18)
        Me.cat_rpa2.Name = "cat_rpa2"
        Me.cat_rpa2.Size = New System.Drawing.Size(77, 17)
        Me.cat_rpa2.TabIndex = 191
        Me.cat_rpa2.Text = "Category 2"
        Me.ToolTip1.SetToolTip(Me.cat_rpa2, "Show a square TPZ")
        Me.cat_rpa1.AutoSize = True
        Me.cat_rpa1.Location = New System.Drawing.Point(14, 3)
        Me.cat_rpa1.Name = "cat_rpa1"
        Me.cat_rpa1.Size = New System.Drawing.Size(77, 17)
        Me.cat_rpa1.TabIndex = 190
        Me.cat_rpa1.Text = "Category 1"
        Me.ToolTip1.SetToolTip(Me.cat_rpa1, "Show a square TPZ")
        Me.merge_mult_sb.AutoSize = True
        Me.merge_mult_sb.Location = New System.Drawing.Point(48, 156)
        Me.merge_mult_sb.Name = "merge_mult_sb"
        Me.merge_mult_sb.Size = New System.Drawing.Size(169, 17)
        Me.merge_mult_sb.TabIndex = 190
        Me.merge_mult_sb.Text = "Merge All Categories Together"
        Me.ToolTip1.SetToolTip(Me.merge_mult_sb, "Show a square TPZ")
        Me.Label136.AutoSize = True
        Me.Label136.Location = New System.Drawing.Point(16, 39)
        Me.Label136.Name = "Label136"
        Me.Label136.Size = New System.Drawing.Size(162, 13)
        Me.Label136.TabIndex = 185
        Me.Label136.Text = "Select Category Types to Merge:"
        Me.rpa_merge.AutoSize = True
        Me.rpa_merge.Font = New System.Drawing.Font("Microsoft Sans Serif", 8.25!, System.Drawing.FontStyle.Bold, System.Drawing.GraphicsUnit.Point, CType(0, Byte))
        Me.rpa_merge.Location = New System.Drawing.Point(10, 2)
        Me.rpa_merge.Name = "rpa_merge"
        Me.rpa_merge.Size = New System.Drawing.Size(96, 17)
        Me.rpa_merge.TabIndex = 183
        Me.rpa_merge.TabStop = True
        Me.rpa_merge.Text = "Merge Circle"
        Me.rpa_merge.UseVisualStyleBackColor = True
        Me.freq_box.BackColor = System.Drawing.Color.White
        Me.freq_box.Location = New System.Drawing.Point(260, 11)
        Me.freq_box.Maximum = New Decimal(New Integer() {20, 0, 0, 0})
        Me.freq_box.Minimum = New Decimal(New Integer() {5, 0, 0, 0})
        Me.freq_box.Name = "freq_box"
        Me.freq_box.ReadOnly = True
        Me.freq_box.Size = New System.Drawing.Size(48, 20)
        Me.freq_box.TabIndex = 182
        Me.freq_box.Value = New Decimal(New Integer() {10, 0, 0, 0})
        Me.Label127.AutoSize = True
        Me.Label127.Location = New System.Drawing.Point(166, 13)
        Me.Label127.Name = "Label127"
        Me.Label127.Size = New System.Drawing.Size(89, 13)
        Me.Label127.TabIndex = 23
        Me.Label127.Text = "Node Frequency:"
        Me.shad_tb.Controls.Add(Me.Panel44)
        Me.shad_tb.Location = New System.Drawing.Point(4, 25)
        Me.shad_tb.Name = "shad_tb"
        Me.shad_tb.Size = New System.Drawing.Size(339, 388)
        Me.shad_tb.TabIndex = 6
        Me.shad_tb.Text = "Shadow"
        Me.shad_tb.UseVisualStyleBackColor = True
        Me.Panel44.BackColor = System.Drawing.Color.FromArgb(CType(CType(255, Byte), Integer), CType(CType(255, Byte), Integer), CType(CType(192, Byte), Integer))
        Me.Panel44.BorderStyle = System.Windows.Forms.BorderStyle.FixedSingle
        Me.Panel44.Controls.Add(Me.udslw)
        Me.Panel44.Controls.Add(Me.udslw_val)
        Me.Panel44.Controls.Add(Me.dslw)
        Me.Panel44.Controls.Add(Me.dslw_val)
        Me.Panel44.Location = New System.Drawing.Point(12, 60)
        Me.Panel44.Name = "Panel44"
        Me.Panel44.Size = New System.Drawing.Size(323, 71)
        Me.Panel44.TabIndex = 60
        Me.udslw.AutoSize = True
        Me.udslw.Location = New System.Drawing.Point(17, 42)
        Me.udslw.Name = "udslw"
        Me.udslw.Size = New System.Drawing.Size(213, 17)
        Me.udslw.TabIndex = 57
        Me.udslw.Text = "Use Polyline Width for Ultimate Shadow"
        Me.ToolTip1.SetToolTip(Me.udslw, "Show a square TPZ")
        Me.udslw_val.Font = New System.Drawing.Font("Microsoft Sans Serif", 9.75!, System.Drawing.FontStyle.Regular, System.Drawing.GraphicsUnit.Point, CType(0, Byte))
        Me.udslw_val.Increment = New Decimal(New Integer() {10, 0, 0, 0})
        Me.udslw_val.Location = New System.Drawing.Point(262, 39)
        Me.udslw_val.Maximum = New Decimal(New Integer() {900, 0, 0, 0})
        Me.udslw_val.Name = "udslw_val"
        Me.udslw_val.Size = New System.Drawing.Size(52, 22)
        Me.udslw_val.TabIndex = 58
        Me.ToolTip1.SetToolTip(Me.udslw_val, "Adjusts the size of the Fence outline")
        Me.udslw_val.Value = New Decimal(New Integer() {100, 0, 0, 0})
        Me.dslw.AutoSize = True
        Me.dslw.Location = New System.Drawing.Point(17, 15)
        Me.dslw.Name = "dslw"
        Me.dslw.Size = New System.Drawing.Size(211, 17)
        Me.dslw.TabIndex = 55
        Me.dslw.Text = "Use Polyline Width for Existing Shadow"
        Me.ToolTip1.SetToolTip(Me.dslw, "Show a square TPZ")
        Me.dslw_val.Font = New System.Drawing.Font("Microsoft Sans Serif", 9.75!, System.Drawing.FontStyle.Regular, System.Drawing.GraphicsUnit.Point, CType(0, Byte))
        Me.dslw_val.Increment = New Decimal(New Integer() {10, 0, 0, 0})
        Me.dslw_val.Location = New System.Drawing.Point(262, 12)
        Me.dslw_val.Maximum = New Decimal(New Integer() {900, 0, 0, 0})
        Me.dslw_val.Name = "dslw_val"
        Me.dslw_val.Size = New System.Drawing.Size(52, 22)
        Me.dslw_val.TabIndex = 56
        Me.ToolTip1.SetToolTip(Me.dslw_val, "Adjusts the size of the Fence outline")
        Me.dslw_val.Value = New Decimal(New Integer() {100, 0, 0, 0})
        Me.type_tab.BackColor = System.Drawing.Color.WhiteSmoke
        Me.type_tab.Controls.Add(Me.Panel48)
        Me.type_tab.Controls.Add(Me.Panel47)
        Me.type_tab.Controls.Add(Me.Panel46)
        Me.type_tab.Controls.Add(Me.Panel37)
        Me.type_tab.Location = New System.Drawing.Point(4, 22)
        Me.type_tab.Name = "type_tab"
        Me.type_tab.Padding = New System.Windows.Forms.Padding(3)
        Me.type_tab.Size = New System.Drawing.Size(353, 423)
        Me.type_tab.TabIndex = 1
        Me.type_tab.Text = "Object Settings"
        Me.type_tab.UseVisualStyleBackColor = True
        Me.Panel48.BackColor = System.Drawing.Color.FromArgb(CType(CType(192, Byte), Integer), CType(CType(255, Byte), Integer), CType(CType(192, Byte), Integer))
        Me.Panel48.BorderStyle = System.Windows.Forms.BorderStyle.FixedSingle
        Me.Panel48.Controls.Add(Me.Panel45)
        Me.Panel48.Controls.Add(Me.Label131)
        Me.Panel48.Controls.Add(Me.Label86)
        Me.Panel48.Controls.Add(Me.stump_to)
        Me.Panel48.Controls.Add(Me.stump_dtc)
        Me.Panel48.Controls.Add(Me.stump_th)
        Me.Panel48.Controls.Add(Me.stump_tx)
        Me.Panel48.Controls.Add(Me.Label87)
        Me.Panel48.Location = New System.Drawing.Point(8, 218)
        Me.Panel48.Name = "Panel48"
        Me.Panel48.Size = New System.Drawing.Size(339, 202)
        Me.Panel48.TabIndex = 73
        Me.Panel45.BackColor = System.Drawing.Color.FromArgb(CType(CType(255, Byte), Integer), CType(CType(224, Byte), Integer), CType(CType(192, Byte), Integer))
        Me.Panel45.Controls.Add(Me.sgt_pos)
        Me.Panel45.Controls.Add(Me.stump_gth)
        Me.Panel45.Controls.Add(Me.Label84)
        Me.Panel45.Controls.Add(Me.Label128)
        Me.Panel45.Location = New System.Drawing.Point(3, 124)
        Me.Panel45.Name = "Panel45"
        Me.Panel45.Size = New System.Drawing.Size(331, 74)
        Me.Panel45.TabIndex = 71
        Me.sgt_pos.BackColor = System.Drawing.Color.White
        Me.sgt_pos.FormattingEnabled = True
        Me.sgt_pos.Items.AddRange(New Object() {"Plot Text at first X/Y Node", "Attempt to Centralise Text Within Boundary Line"})
        Me.sgt_pos.Location = New System.Drawing.Point(6, 37)
        Me.sgt_pos.Name = "sgt_pos"
        Me.sgt_pos.Size = New System.Drawing.Size(261, 30)
        Me.sgt_pos.TabIndex = 69
        Me.stump_gth.Font = New System.Drawing.Font("Microsoft Sans Serif", 9.75!, System.Drawing.FontStyle.Regular, System.Drawing.GraphicsUnit.Point, CType(0, Byte))
        Me.stump_gth.Increment = New Decimal(New Integer() {100, 0, 0, 0})
        Me.stump_gth.Location = New System.Drawing.Point(273, 7)
        Me.stump_gth.Maximum = New Decimal(New Integer() {10000, 0, 0, 0})
        Me.stump_gth.Minimum = New Decimal(New Integer() {100, 0, 0, 0})
        Me.stump_gth.Name = "stump_gth"
        Me.stump_gth.Size = New System.Drawing.Size(52, 22)
        Me.stump_gth.TabIndex = 68
        Me.ToolTip1.SetToolTip(Me.stump_gth, "Adjusts the height of the text in mm")
        Me.stump_gth.Value = New Decimal(New Integer() {100, 0, 0, 0})
        Me.Label84.AutoSize = True
        Me.Label84.Location = New System.Drawing.Point(154, 11)
        Me.Label84.Name = "Label84"
        Me.Label84.Size = New System.Drawing.Size(113, 13)
        Me.Label84.TabIndex = 67
        Me.Label84.Text = "Boundary Text Height:"
        Me.Label128.AutoSize = True
        Me.Label128.ForeColor = System.Drawing.Color.Black
        Me.Label128.Location = New System.Drawing.Point(5, 7)
        Me.Label128.Name = "Label128"
        Me.Label128.Size = New System.Drawing.Size(121, 13)
        Me.Label128.TabIndex = 70
        Me.Label128.Text = "Set Boundary Line Text."
        Me.Label131.AutoSize = True
        Me.Label131.BackColor = System.Drawing.Color.FromArgb(CType(CType(255, Byte), Integer), CType(CType(255, Byte), Integer), CType(CType(192, Byte), Integer))
        Me.Label131.Location = New System.Drawing.Point(5, 4)
        Me.Label131.Name = "Label131"
        Me.Label131.Size = New System.Drawing.Size(28, 13)
        Me.Label131.TabIndex = 67
        Me.Label131.Text = "Text"
        Me.Label86.AutoSize = True
        Me.Label86.Location = New System.Drawing.Point(175, 51)
        Me.Label86.Name = "Label86"
        Me.Label86.Size = New System.Drawing.Size(99, 13)
        Me.Label86.TabIndex = 62
        Me.Label86.Text = "Symbol Text Offset:"
        Me.stump_to.Font = New System.Drawing.Font("Microsoft Sans Serif", 9.75!, System.Drawing.FontStyle.Regular, System.Drawing.GraphicsUnit.Point, CType(0, Byte))
        Me.stump_to.Increment = New Decimal(New Integer() {100, 0, 0, 0})
        Me.stump_to.Location = New System.Drawing.Point(279, 47)
        Me.stump_to.Maximum = New Decimal(New Integer() {10000, 0, 0, 0})
        Me.stump_to.Minimum = New Decimal(New Integer() {100, 0, 0, 0})
        Me.stump_to.Name = "stump_to"
        Me.stump_to.Size = New System.Drawing.Size(52, 22)
        Me.stump_to.TabIndex = 63
        Me.ToolTip1.SetToolTip(Me.stump_to, "Adjusts the position of the text from tree centre in mm")
        Me.stump_to.Value = New Decimal(New Integer() {100, 0, 0, 0})
        Me.stump_dtc.Location = New System.Drawing.Point(51, 91)
        Me.stump_dtc.Name = "stump_dtc"
        Me.stump_dtc.Size = New System.Drawing.Size(258, 22)
        Me.stump_dtc.TabIndex = 65
        Me.stump_dtc.Text = "Display Type Character with Tag Number"
        Me.stump_th.Font = New System.Drawing.Font("Microsoft Sans Serif", 9.75!, System.Drawing.FontStyle.Regular, System.Drawing.GraphicsUnit.Point, CType(0, Byte))
        Me.stump_th.Increment = New Decimal(New Integer() {100, 0, 0, 0})
        Me.stump_th.Location = New System.Drawing.Point(279, 22)
        Me.stump_th.Maximum = New Decimal(New Integer() {10000, 0, 0, 0})
        Me.stump_th.Minimum = New Decimal(New Integer() {100, 0, 0, 0})
        Me.stump_th.Name = "stump_th"
        Me.stump_th.Size = New System.Drawing.Size(52, 22)
        Me.stump_th.TabIndex = 60
        Me.ToolTip1.SetToolTip(Me.stump_th, "Adjusts the height of the text in mm")
        Me.stump_th.Value = New Decimal(New Integer() {100, 0, 0, 0})
        Me.stump_tx.BackColor = System.Drawing.Color.White
        Me.stump_tx.FormattingEnabled = True
        Me.stump_tx.Items.AddRange(New Object() {"Do Not Plot  Text", "Plot as Tag Number", "Plot as Descriptor Only", "Plot Tag Number and Descriptor"})
        Me.stump_tx.Location = New System.Drawing.Point(3, 24)
        Me.stump_tx.Name = "stump_tx"
        Me.stump_tx.Size = New System.Drawing.Size(166, 56)
        Me.stump_tx.TabIndex = 67
        Me.Label87.AutoSize = True
        Me.Label87.Location = New System.Drawing.Point(172, 26)
        Me.Label87.Name = "Label87"
        Me.Label87.Size = New System.Drawing.Size(102, 13)
        Me.Label87.TabIndex = 59
        Me.Label87.Text = "Symbol Text Height:"
        Me.Panel47.BackColor = System.Drawing.Color.FromArgb(CType(CType(255, Byte), Integer), CType(CType(255, Byte), Integer), CType(CType(192, Byte), Integer))
        Me.Panel47.BorderStyle = System.Windows.Forms.BorderStyle.FixedSingle
        Me.Panel47.Controls.Add(Me.stump_osz)
        Me.Panel47.Controls.Add(Me.Label130)
        Me.Panel47.Controls.Add(Me.Label85)
        Me.Panel47.Controls.Add(Me.stump_st)
        Me.Panel47.Location = New System.Drawing.Point(8, 41)
        Me.Panel47.Name = "Panel47"
        Me.Panel47.Size = New System.Drawing.Size(339, 106)
        Me.Panel47.TabIndex = 72
        Me.stump_osz.Font = New System.Drawing.Font("Microsoft Sans Serif", 9.75!, System.Drawing.FontStyle.Regular, System.Drawing.GraphicsUnit.Point, CType(0, Byte))
        Me.stump_osz.Increment = New Decimal(New Integer() {100, 0, 0, 0})
        Me.stump_osz.Location = New System.Drawing.Point(273, 42)
        Me.stump_osz.Maximum = New Decimal(New Integer() {20000, 0, 0, 0})
        Me.stump_osz.Minimum = New Decimal(New Integer() {100, 0, 0, 0})
        Me.stump_osz.Name = "stump_osz"
        Me.stump_osz.Size = New System.Drawing.Size(52, 22)
        Me.stump_osz.TabIndex = 56
        Me.ToolTip1.SetToolTip(Me.stump_osz, "Adjusts the size of the category coloured disk in mm")
        Me.stump_osz.Value = New Decimal(New Integer() {100, 0, 0, 0})
        Me.Label130.AutoSize = True
        Me.Label130.BackColor = System.Drawing.Color.FromArgb(CType(CType(255, Byte), Integer), CType(CType(255, Byte), Integer), CType(CType(128, Byte), Integer))
        Me.Label130.Location = New System.Drawing.Point(5, 4)
        Me.Label130.Name = "Label130"
        Me.Label130.Size = New System.Drawing.Size(146, 13)
        Me.Label130.TabIndex = 67
        Me.Label130.Text = "Define Symbol Type and Size"
        Me.Label85.AutoSize = True
        Me.Label85.Location = New System.Drawing.Point(201, 46)
        Me.Label85.Name = "Label85"
        Me.Label85.Size = New System.Drawing.Size(67, 13)
        Me.Label85.TabIndex = 55
        Me.Label85.Text = "Symbol Size:"
        Me.stump_st.BackColor = System.Drawing.Color.White
        Me.stump_st.FormattingEnabled = True
        Me.stump_st.Items.AddRange(New Object() {"Do Not Plot a Symbol", "Circle" & Global.Microsoft.VisualBasic.ChrW(9) & Global.Microsoft.VisualBasic.ChrW(9) & "(Circle Entity)", "Donut" & Global.Microsoft.VisualBasic.ChrW(9) & Global.Microsoft.VisualBasic.ChrW(9) & "(Modified Polyline)", "Broken Circle" & Global.Microsoft.VisualBasic.ChrW(9) & "(Polyline)", "Circle" & Global.Microsoft.VisualBasic.ChrW(9) & Global.Microsoft.VisualBasic.ChrW(9) & "(Polyline)"})
        Me.stump_st.Location = New System.Drawing.Point(3, 30)
        Me.stump_st.Name = "stump_st"
        Me.stump_st.Size = New System.Drawing.Size(195, 69)
        Me.stump_st.TabIndex = 61
        Me.Panel46.BackColor = System.Drawing.Color.FromArgb(CType(CType(192, Byte), Integer), CType(CType(255, Byte), Integer), CType(CType(192, Byte), Integer))
        Me.Panel46.BorderStyle = System.Windows.Forms.BorderStyle.FixedSingle
        Me.Panel46.Controls.Add(Me.Label129)
        Me.Panel46.Controls.Add(Me.stump_sblw)
        Me.Panel46.Controls.Add(Me.stump_blw)
        Me.Panel46.Location = New System.Drawing.Point(8, 153)
        Me.Panel46.Name = "Panel46"
        Me.Panel46.Size = New System.Drawing.Size(339, 59)
        Me.Panel46.TabIndex = 71
        Me.Label129.AutoSize = True
        Me.Label129.BackColor = System.Drawing.Color.FromArgb(CType(CType(255, Byte), Integer), CType(CType(255, Byte), Integer), CType(CType(192, Byte), Integer))
        Me.Label129.Location = New System.Drawing.Point(5, 4)
        Me.Label129.Name = "Label129"
        Me.Label129.Size = New System.Drawing.Size(75, 13)
        Me.Label129.TabIndex = 67
        Me.Label129.Text = "Boundary Line"
        Me.stump_sblw.Location = New System.Drawing.Point(32, 30)
        Me.stump_sblw.Name = "stump_sblw"
        Me.stump_sblw.Size = New System.Drawing.Size(219, 22)
        Me.stump_sblw.TabIndex = 66
        Me.stump_sblw.Text = "Use Boundary PolyLine Width Value"
        Me.stump_blw.Font = New System.Drawing.Font("Microsoft Sans Serif", 9.75!, System.Drawing.FontStyle.Regular, System.Drawing.GraphicsUnit.Point, CType(0, Byte))
        Me.stump_blw.Increment = New Decimal(New Integer() {100, 0, 0, 0})
        Me.stump_blw.Location = New System.Drawing.Point(257, 30)
        Me.stump_blw.Maximum = New Decimal(New Integer() {10000, 0, 0, 0})
        Me.stump_blw.Minimum = New Decimal(New Integer() {100, 0, 0, 0})
        Me.stump_blw.Name = "stump_blw"
        Me.stump_blw.Size = New System.Drawing.Size(52, 22)
        Me.stump_blw.TabIndex = 60
        Me.ToolTip1.SetToolTip(Me.stump_blw, "Adjusts the height of the text in mm")
        Me.stump_blw.Value = New Decimal(New Integer() {100, 0, 0, 0})
        Me.Panel37.BackColor = System.Drawing.Color.FromArgb(CType(CType(255, Byte), Integer), CType(CType(192, Byte), Integer), CType(CType(128, Byte), Integer))
        Me.Panel37.BorderStyle = System.Windows.Forms.BorderStyle.FixedSingle
        Me.Panel37.Controls.Add(Me.Button15)
        Me.Panel37.Controls.Add(Me.so_box)
        Me.Panel37.Controls.Add(Me.Label111)
        Me.Panel37.Location = New System.Drawing.Point(8, 4)
        Me.Panel37.Name = "Panel37"
        Me.Panel37.Size = New System.Drawing.Size(339, 31)
        Me.Panel37.TabIndex = 70
        Me.Button15.BackColor = System.Drawing.Color.FromArgb(CType(CType(255, Byte), Integer), CType(CType(192, Byte), Integer), CType(CType(128, Byte), Integer))
        Me.Button15.Font = New System.Drawing.Font("Microsoft Sans Serif", 8.25!, System.Drawing.FontStyle.Regular, System.Drawing.GraphicsUnit.Point, CType(0, Byte))
        Me.Button15.ForeColor = System.Drawing.SystemColors.ControlText
        Me.Button15.Location = New System.Drawing.Point(315, 5)
        Me.Button15.Name = "Button15"
        Me.Button15.Size = New System.Drawing.Size(16, 20)
        Me.Button15.TabIndex = 62
        Me.Button15.TabStop = False
        Me.Button15.Text = "?"
        Me.Button15.UseVisualStyleBackColor = False
        Me.so_box.DropDownStyle = System.Windows.Forms.ComboBoxStyle.DropDownList
        Me.so_box.FormattingEnabled = True
        Me.so_box.Location = New System.Drawing.Point(107, 4)
        Me.so_box.Name = "so_box"
        Me.so_box.Size = New System.Drawing.Size(202, 21)
        Me.so_box.TabIndex = 61
        Me.Label111.AutoSize = True
        Me.Label111.Location = New System.Drawing.Point(7, 7)
        Me.Label111.Name = "Label111"
        Me.Label111.Size = New System.Drawing.Size(74, 13)
        Me.Label111.TabIndex = 60
        Me.Label111.Text = "Select Object:"
        Me.TabPage6.Controls.Add(Me.Panel39)
        Me.TabPage6.Location = New System.Drawing.Point(4, 22)
        Me.TabPage6.Name = "TabPage6"
        Me.TabPage6.Size = New System.Drawing.Size(719, 449)
        Me.TabPage6.TabIndex = 5
        Me.TabPage6.Text = "Canopy"
        Me.TabPage6.UseVisualStyleBackColor = True
        Me.Panel39.BackColor = System.Drawing.Color.FromArgb(CType(CType(255, Byte), Integer), CType(CType(255, Byte), Integer), CType(CType(192, Byte), Integer))
        Me.Panel39.BorderStyle = System.Windows.Forms.BorderStyle.FixedSingle
        Me.Panel39.Controls.Add(Me.Label122)
        Me.Panel39.Controls.Add(Me.uc_cat_a)
        Me.Panel39.Controls.Add(Me.uc_cat_b)
        Me.Panel39.Controls.Add(Me.uc_cat_c)
        Me.Panel39.Controls.Add(Me.uc_cat_e)
        Me.Panel39.Controls.Add(Me.uc_cat_d)
        Me.Panel39.Location = New System.Drawing.Point(6, 28)
        Me.Panel39.Name = "Panel39"
        Me.Panel39.Size = New System.Drawing.Size(705, 359)
        Me.Panel39.TabIndex = 32
        Me.Label122.AutoSize = True
        Me.Label122.BackColor = System.Drawing.Color.Transparent
        Me.Label122.Font = New System.Drawing.Font("Microsoft Sans Serif", 9.75!, System.Drawing.FontStyle.Regular, System.Drawing.GraphicsUnit.Point, CType(0, Byte))
        Me.Label122.ForeColor = System.Drawing.Color.Green
        Me.Label122.Location = New System.Drawing.Point(11, 13)
        Me.Label122.Name = "Label122"
        Me.Label122.Size = New System.Drawing.Size(107, 16)
        Me.Label122.TabIndex = 181
        Me.Label122.Text = "Ultimate Canopy"
        Me.uc_cat_a.Location = New System.Drawing.Point(240, 55)
        Me.uc_cat_a.Name = "uc_cat_a"
        Me.uc_cat_a.Size = New System.Drawing.Size(210, 24)
        Me.uc_cat_a.TabIndex = 176
        Me.uc_cat_a.Text = "Plot Ultimate Canopy for Category 1"
        Me.uc_cat_b.Location = New System.Drawing.Point(240, 75)
        Me.uc_cat_b.Name = "uc_cat_b"
        Me.uc_cat_b.Size = New System.Drawing.Size(212, 24)
        Me.uc_cat_b.TabIndex = 177
        Me.uc_cat_b.Text = "Plot Ultimate Canopy for Category 2"
        Me.uc_cat_c.Location = New System.Drawing.Point(240, 94)
        Me.uc_cat_c.Name = "uc_cat_c"
        Me.uc_cat_c.Size = New System.Drawing.Size(210, 24)
        Me.uc_cat_c.TabIndex = 178
        Me.uc_cat_c.Text = "Plot Ultimate Canopy for Category 3"
        Me.uc_cat_e.Location = New System.Drawing.Point(240, 136)
        Me.uc_cat_e.Name = "uc_cat_e"
        Me.uc_cat_e.Size = New System.Drawing.Size(210, 24)
        Me.uc_cat_e.TabIndex = 180
        Me.uc_cat_e.Text = "Plot Ultimate Canopy for Category 5"
        Me.uc_cat_d.Location = New System.Drawing.Point(240, 115)
        Me.uc_cat_d.Name = "uc_cat_d"
        Me.uc_cat_d.Size = New System.Drawing.Size(210, 24)
        Me.uc_cat_d.TabIndex = 179
        Me.uc_cat_d.Text = "Plot Ultimate Canopy for Category 4"
        Me.TabPage8.Controls.Add(Me.GroupBox14)
        Me.TabPage8.Controls.Add(Me.GroupBox16)
        Me.TabPage8.Location = New System.Drawing.Point(4, 22)
        Me.TabPage8.Name = "TabPage8"
        Me.TabPage8.Size = New System.Drawing.Size(719, 449)
        Me.TabPage8.TabIndex = 7
        Me.TabPage8.Text = "Text"
        Me.TabPage8.UseVisualStyleBackColor = True
        Me.GroupBox14.Controls.Add(Me.Panel50)
        Me.GroupBox14.Controls.Add(Me.Button14)
        Me.GroupBox14.Controls.Add(Me.Label47)
        Me.GroupBox14.Controls.Add(Me.tsn_box)
        Me.GroupBox14.Controls.Add(Me.Button4)
        Me.GroupBox14.Controls.Add(Me.pt_cb)
        Me.GroupBox14.Location = New System.Drawing.Point(37, 36)
        Me.GroupBox14.Name = "GroupBox14"
        Me.GroupBox14.Size = New System.Drawing.Size(644, 143)
        Me.GroupBox14.TabIndex = 18
        Me.GroupBox14.TabStop = False
        Me.GroupBox14.Text = "Text Style"
        Me.Panel50.BackColor = System.Drawing.Color.FromArgb(CType(CType(255, Byte), Integer), CType(CType(255, Byte), Integer), CType(CType(192, Byte), Integer))
        Me.Panel50.Controls.Add(Me.Label134)
        Me.Panel50.Controls.Add(Me.ts_cb)
        Me.Panel50.Location = New System.Drawing.Point(52, 89)
        Me.Panel50.Name = "Panel50"
        Me.Panel50.Size = New System.Drawing.Size(558, 33)
        Me.Panel50.TabIndex = 55
        Me.Label134.AutoSize = True
        Me.Label134.Location = New System.Drawing.Point(70, 10)
        Me.Label134.Name = "Label134"
        Me.Label134.Size = New System.Drawing.Size(132, 13)
        Me.Label134.TabIndex = 54
        Me.Label134.Text = "AutoCAD Full Version Only"
        Me.ts_cb.Location = New System.Drawing.Point(232, 9)
        Me.ts_cb.Name = "ts_cb"
        Me.ts_cb.Size = New System.Drawing.Size(260, 16)
        Me.ts_cb.TabIndex = 53
        Me.ts_cb.Text = "  Install Text Style Automatically at plot start"
        Me.Button14.BackColor = System.Drawing.SystemColors.Info
        Me.Button14.Font = New System.Drawing.Font("Microsoft Sans Serif", 8.25!, System.Drawing.FontStyle.Regular, System.Drawing.GraphicsUnit.Point, CType(0, Byte))
        Me.Button14.Location = New System.Drawing.Point(612, 41)
        Me.Button14.Name = "Button14"
        Me.Button14.Size = New System.Drawing.Size(16, 20)
        Me.Button14.TabIndex = 45
        Me.Button14.TabStop = False
        Me.Button14.Text = "?"
        Me.Button14.UseVisualStyleBackColor = False
        Me.Label47.AutoSize = True
        Me.Label47.Location = New System.Drawing.Point(32, 40)
        Me.Label47.Name = "Label47"
        Me.Label47.Size = New System.Drawing.Size(107, 13)
        Me.Label47.TabIndex = 6
        Me.Label47.Text = "Set Text Style Name:"
        Me.tsn_box.BackColor = System.Drawing.Color.FromArgb(CType(CType(224, Byte), Integer), CType(CType(224, Byte), Integer), CType(CType(224, Byte), Integer))
        Me.tsn_box.BorderStyle = System.Windows.Forms.BorderStyle.Fixed3D
        Me.tsn_box.Location = New System.Drawing.Point(144, 40)
        Me.tsn_box.Name = "tsn_box"
        Me.tsn_box.Size = New System.Drawing.Size(140, 20)
        Me.tsn_box.TabIndex = 50
        Me.tsn_box.TextAlign = System.Drawing.ContentAlignment.MiddleLeft
        Me.Button4.Location = New System.Drawing.Point(296, 40)
        Me.Button4.Name = "Button4"
        Me.Button4.Size = New System.Drawing.Size(76, 20)
        Me.Button4.TabIndex = 51
        Me.Button4.Text = "Edit Name"
        Me.pt_cb.Location = New System.Drawing.Point(403, 44)
        Me.pt_cb.Name = "pt_cb"
        Me.pt_cb.Size = New System.Drawing.Size(216, 16)
        Me.pt_cb.TabIndex = 52
        Me.pt_cb.Text = "Plot text to the defined Text Style "
        Me.GroupBox16.Controls.Add(Me.dpt_13)
        Me.GroupBox16.Controls.Add(Me.Label14)
        Me.GroupBox16.Controls.Add(Me.dpt_14)
        Me.GroupBox16.Controls.Add(Me.Label17)
        Me.GroupBox16.Controls.Add(Me.Button27)
        Me.GroupBox16.Controls.Add(Me.dpt_4)
        Me.GroupBox16.Controls.Add(Me.dpt_40)
        Me.GroupBox16.Controls.Add(Me.dpt_12)
        Me.GroupBox16.Controls.Add(Me.Label25)
        Me.GroupBox16.Controls.Add(Me.dpt_11)
        Me.GroupBox16.Controls.Add(Me.Label26)
        Me.GroupBox16.Controls.Add(Me.dpt_10)
        Me.GroupBox16.Controls.Add(Me.Label27)
        Me.GroupBox16.Controls.Add(Me.dpt_9)
        Me.GroupBox16.Controls.Add(Me.Label21)
        Me.GroupBox16.Controls.Add(Me.dpt_8)
        Me.GroupBox16.Controls.Add(Me.Label19)
        Me.GroupBox16.Controls.Add(Me.dpt_7)
        Me.GroupBox16.Controls.Add(Me.Label18)
        Me.GroupBox16.Controls.Add(Me.dpt_6)
        Me.GroupBox16.Controls.Add(Me.Label16)
        Me.GroupBox16.Controls.Add(Me.dpt_5)
        Me.GroupBox16.Controls.Add(Me.Label15)
        Me.GroupBox16.Controls.Add(Me.dpt_3)
        Me.GroupBox16.Controls.Add(Me.Label13)
        Me.GroupBox16.Controls.Add(Me.dpt_2)
        Me.GroupBox16.Controls.Add(Me.Label12)
        Me.GroupBox16.Controls.Add(Me.Button26)
        Me.GroupBox16.Controls.Add(Me.dpt_1)
        Me.GroupBox16.Controls.Add(Me.Label22)
        Me.GroupBox16.Location = New System.Drawing.Point(148, 219)
        Me.GroupBox16.Name = "GroupBox16"
        Me.GroupBox16.Size = New System.Drawing.Size(432, 177)
        Me.GroupBox16.TabIndex = 46
        Me.GroupBox16.TabStop = False
        Me.GroupBox16.Text = "Define Plot Text Abbreviations"
        Me.dpt_13.Location = New System.Drawing.Point(68, 124)
        Me.dpt_13.Name = "dpt_13"
        Me.dpt_13.Size = New System.Drawing.Size(52, 20)
        Me.dpt_13.TabIndex = 69
        Me.dpt_13.Text = "TextBox2"
        Me.Label14.AutoSize = True
        Me.Label14.Location = New System.Drawing.Point(0, 126)
        Me.Label14.Name = "Label14"
        Me.Label14.Size = New System.Drawing.Size(70, 13)
        Me.Label14.TabIndex = 72
        Me.Label14.Text = "Latin Abbrev:"
        Me.dpt_14.Location = New System.Drawing.Point(204, 124)
        Me.dpt_14.Name = "dpt_14"
        Me.dpt_14.Size = New System.Drawing.Size(52, 20)
        Me.dpt_14.TabIndex = 70
        Me.dpt_14.Text = "TextBox10"
        Me.Label17.AutoSize = True
        Me.Label17.Location = New System.Drawing.Point(167, 126)
        Me.Label17.Name = "Label17"
        Me.Label17.Size = New System.Drawing.Size(30, 13)
        Me.Label17.TabIndex = 71
        Me.Label17.Text = "FSB:"
        Me.Button27.Location = New System.Drawing.Point(320, 150)
        Me.Button27.Name = "Button27"
        Me.Button27.Size = New System.Drawing.Size(108, 20)
        Me.Button27.TabIndex = 66
        Me.Button27.Text = "Set Default Names"
        Me.dpt_4.Location = New System.Drawing.Point(68, 100)
        Me.dpt_4.Name = "dpt_4"
        Me.dpt_4.Size = New System.Drawing.Size(52, 20)
        Me.dpt_4.TabIndex = 57
        Me.dpt_4.Text = "TextBox2"
        Me.dpt_40.AutoSize = True
        Me.dpt_40.Location = New System.Drawing.Point(8, 104)
        Me.dpt_40.Name = "dpt_40"
        Me.dpt_40.Size = New System.Drawing.Size(52, 13)
        Me.dpt_40.TabIndex = 68
        Me.dpt_40.Text = "Diameter:"
        Me.dpt_12.Location = New System.Drawing.Point(204, 100)
        Me.dpt_12.Name = "dpt_12"
        Me.dpt_12.Size = New System.Drawing.Size(52, 20)
        Me.dpt_12.TabIndex = 61
        Me.dpt_12.Text = "TextBox10"
        Me.Label25.AutoSize = True
        Me.Label25.Location = New System.Drawing.Point(140, 104)
        Me.Label25.Name = "Label25"
        Me.Label25.Size = New System.Drawing.Size(60, 13)
        Me.Label25.TabIndex = 66
        Me.Label25.Text = "RPA (side):"
        Me.dpt_11.Location = New System.Drawing.Point(344, 76)
        Me.dpt_11.Name = "dpt_11"
        Me.dpt_11.Size = New System.Drawing.Size(52, 20)
        Me.dpt_11.TabIndex = 64
        Me.dpt_11.Text = "TextBox11"
        Me.Label26.AutoSize = True
        Me.Label26.Location = New System.Drawing.Point(280, 80)
        Me.Label26.Name = "Label26"
        Me.Label26.Size = New System.Drawing.Size(68, 13)
        Me.Label26.TabIndex = 64
        Me.Label26.Text = "Ultimate Hgt:"
        Me.dpt_10.Location = New System.Drawing.Point(344, 52)
        Me.dpt_10.Name = "dpt_10"
        Me.dpt_10.Size = New System.Drawing.Size(52, 20)
        Me.dpt_10.TabIndex = 63
        Me.dpt_10.Text = "TextBox12"
        Me.Label27.AutoSize = True
        Me.Label27.Location = New System.Drawing.Point(280, 56)
        Me.Label27.Name = "Label27"
        Me.Label27.Size = New System.Drawing.Size(49, 13)
        Me.Label27.TabIndex = 62
        Me.Label27.Text = "TPO No:"
        Me.dpt_9.Location = New System.Drawing.Point(344, 28)
        Me.dpt_9.Name = "dpt_9"
        Me.dpt_9.Size = New System.Drawing.Size(52, 20)
        Me.dpt_9.TabIndex = 62
        Me.dpt_9.Text = "TextBox8"
        Me.Label21.AutoSize = True
        Me.Label21.Location = New System.Drawing.Point(280, 32)
        Me.Label21.Name = "Label21"
        Me.Label21.Size = New System.Drawing.Size(59, 13)
        Me.Label21.TabIndex = 60
        Me.Label21.Text = "Lower Hgt:"
        Me.dpt_8.Location = New System.Drawing.Point(204, 76)
        Me.dpt_8.Name = "dpt_8"
        Me.dpt_8.Size = New System.Drawing.Size(52, 20)
        Me.dpt_8.TabIndex = 60
        Me.dpt_8.Text = "TextBox7"
        Me.Label19.AutoSize = True
        Me.Label19.Location = New System.Drawing.Point(140, 80)
        Me.Label19.Name = "Label19"
        Me.Label19.Size = New System.Drawing.Size(62, 13)
        Me.Label19.TabIndex = 58
        Me.Label19.Text = "RPA (area):"
        Me.dpt_7.Location = New System.Drawing.Point(204, 52)
        Me.dpt_7.Name = "dpt_7"
        Me.dpt_7.Size = New System.Drawing.Size(52, 20)
        Me.dpt_7.TabIndex = 59
        Me.dpt_7.Text = "TextBox6"
        Me.Label18.AutoSize = True
        Me.Label18.Location = New System.Drawing.Point(140, 56)
        Me.Label18.Name = "Label18"
        Me.Label18.Size = New System.Drawing.Size(56, 13)
        Me.Label18.TabIndex = 56
        Me.Label18.Text = "RPA (rad):"
        Me.dpt_6.Location = New System.Drawing.Point(204, 28)
        Me.dpt_6.Name = "dpt_6"
        Me.dpt_6.Size = New System.Drawing.Size(52, 20)
        Me.dpt_6.TabIndex = 58
        Me.dpt_6.Text = "TextBox5"
        Me.Label16.AutoSize = True
        Me.Label16.Location = New System.Drawing.Point(140, 32)
        Me.Label16.Name = "Label16"
        Me.Label16.Size = New System.Drawing.Size(29, 13)
        Me.Label16.TabIndex = 54
        Me.Label16.Text = "Age:"
        Me.dpt_5.Location = New System.Drawing.Point(344, 100)
        Me.dpt_5.Name = "dpt_5"
        Me.dpt_5.Size = New System.Drawing.Size(52, 20)
        Me.dpt_5.TabIndex = 65
        Me.dpt_5.Text = "TextBox3"
        Me.Label15.AutoSize = True
        Me.Label15.Location = New System.Drawing.Point(284, 104)
        Me.Label15.Name = "Label15"
        Me.Label15.Size = New System.Drawing.Size(41, 13)
        Me.Label15.TabIndex = 52
        Me.Label15.Text = "Height:"
        Me.dpt_3.Location = New System.Drawing.Point(68, 76)
        Me.dpt_3.Name = "dpt_3"
        Me.dpt_3.Size = New System.Drawing.Size(52, 20)
        Me.dpt_3.TabIndex = 56
        Me.dpt_3.Text = "TextBox2"
        Me.Label13.AutoSize = True
        Me.Label13.Location = New System.Drawing.Point(8, 80)
        Me.Label13.Name = "Label13"
        Me.Label13.Size = New System.Drawing.Size(52, 13)
        Me.Label13.TabIndex = 50
        Me.Label13.Text = "Category:"
        Me.dpt_2.Location = New System.Drawing.Point(68, 52)
        Me.dpt_2.Name = "dpt_2"
        Me.dpt_2.Size = New System.Drawing.Size(52, 20)
        Me.dpt_2.TabIndex = 55
        Me.dpt_2.Text = "TextBox1"
        Me.Label12.AutoSize = True
        Me.Label12.Location = New System.Drawing.Point(8, 56)
        Me.Label12.Name = "Label12"
        Me.Label12.Size = New System.Drawing.Size(38, 13)
        Me.Label12.TabIndex = 48
        Me.Label12.Text = "Name:"
        Me.Button26.BackColor = System.Drawing.SystemColors.Info
        Me.Button26.Font = New System.Drawing.Font("Microsoft Sans Serif", 8.25!, System.Drawing.FontStyle.Regular, System.Drawing.GraphicsUnit.Point, CType(0, Byte))
        Me.Button26.Location = New System.Drawing.Point(408, 24)
        Me.Button26.Name = "Button26"
        Me.Button26.Size = New System.Drawing.Size(16, 20)
        Me.Button26.TabIndex = 46
        Me.Button26.TabStop = False
        Me.Button26.Text = "?"
        Me.Button26.UseVisualStyleBackColor = False
        Me.dpt_1.Location = New System.Drawing.Point(68, 28)
        Me.dpt_1.Name = "dpt_1"
        Me.dpt_1.Size = New System.Drawing.Size(52, 20)
        Me.dpt_1.TabIndex = 54
        Me.dpt_1.Text = "TextBox1"
        Me.Label22.AutoSize = True
        Me.Label22.Location = New System.Drawing.Point(8, 32)
        Me.Label22.Name = "Label22"
        Me.Label22.Size = New System.Drawing.Size(29, 13)
        Me.Label22.TabIndex = 36
        Me.Label22.Text = "Tag:"
        Me.TabPage4.Controls.Add(Me.Button54)
        Me.TabPage4.Controls.Add(Me.Button39)
        Me.TabPage4.Controls.Add(Me.Panel38)
        Me.TabPage4.Controls.Add(Me.Panel31)

    End Sub

End Class
