Option Strict On

Imports System
Imports System.IO
Imports System.Drawing.Graphics
Imports System.Drawing.Drawing2D
Imports System.Drawing.Printing

Partial Friend Class Form1
    Inherits System.Windows.Forms.Form

#Region " Windows Form Designer generated code "

    <System.Diagnostics.DebuggerStepThrough()> Private Sub InitializeComponentPart5()
        '
        'mess_box
        '
        Me.mess_box.Text = "Messages"
        Me.mess_box.UseVisualStyleBackColor = True
        '
        'Panel17
        '
        Me.Panel17.BackColor = System.Drawing.Color.FromArgb(CType(CType(255, Byte), Integer), CType(CType(192, Byte), Integer), CType(CType(128, Byte), Integer))
        Me.Panel17.Controls.Add(Me.mess_lb)
        Me.Panel17.Controls.Add(Me.Panel5)
        Me.Panel17.Dock = System.Windows.Forms.DockStyle.Fill
        Me.Panel17.Location = New System.Drawing.Point(0, 0)
        Me.Panel17.Name = "Panel17"
        Me.Panel17.Size = New System.Drawing.Size(534, 471)
        Me.Panel17.TabIndex = 27
        '
        'mess_lb
        '
        Me.mess_lb.Dock = System.Windows.Forms.DockStyle.Fill
        Me.mess_lb.FormattingEnabled = True
        Me.mess_lb.HorizontalScrollbar = True
        Me.mess_lb.Location = New System.Drawing.Point(0, 30)
        Me.mess_lb.Name = "mess_lb"
        Me.mess_lb.ScrollAlwaysVisible = True
        Me.mess_lb.Size = New System.Drawing.Size(534, 433)
        Me.mess_lb.TabIndex = 0
        '
        'Panel5
        '
        Me.Panel5.BackColor = System.Drawing.Color.FromArgb(CType(CType(192, Byte), Integer), CType(CType(255, Byte), Integer), CType(CType(192, Byte), Integer))
        Me.Panel5.Controls.Add(Me.Button67)
        Me.Panel5.Controls.Add(Me.cb)
        Me.Panel5.Controls.Add(Me.scb)
        Me.Panel5.Controls.Add(Me.stb)
        Me.Panel5.Cursor = System.Windows.Forms.Cursors.IBeam
        Me.Panel5.Dock = System.Windows.Forms.DockStyle.Top
        Me.Panel5.Location = New System.Drawing.Point(0, 0)
        Me.Panel5.Name = "Panel5"
        Me.Panel5.Size = New System.Drawing.Size(534, 30)
        Me.Panel5.TabIndex = 26
        '
        'Button67
        '
        Me.Button67.BackColor = System.Drawing.SystemColors.Control
        Me.Button67.Location = New System.Drawing.Point(222, 3)
        Me.Button67.Name = "Button67"
        Me.Button67.Size = New System.Drawing.Size(69, 22)
        Me.Button67.TabIndex = 3
        Me.Button67.Text = "Print ..."
        Me.Button67.UseVisualStyleBackColor = False
        Me.Button67.Visible = False
        '
        'cb
        '
        Me.cb.BackColor = System.Drawing.SystemColors.Control
        Me.cb.Location = New System.Drawing.Point(3, 3)
        Me.cb.Name = "cb"
        Me.cb.Size = New System.Drawing.Size(57, 22)
        Me.cb.TabIndex = 2
        Me.cb.Text = "Clear"
        Me.cb.UseVisualStyleBackColor = False
        '
        'scb
        '
        Me.scb.BackColor = System.Drawing.SystemColors.Control
        Me.scb.Location = New System.Drawing.Point(422, 3)
        Me.scb.Name = "scb"
        Me.scb.Size = New System.Drawing.Size(104, 22)
        Me.scb.TabIndex = 1
        Me.scb.Text = "Copy to Clipboard"
        Me.scb.UseVisualStyleBackColor = False
        '
        'stb
        '
        Me.stb.BackColor = System.Drawing.SystemColors.Control
        Me.stb.Location = New System.Drawing.Point(297, 3)
        Me.stb.Name = "stb"
        Me.stb.Size = New System.Drawing.Size(119, 22)
        Me.stb.TabIndex = 0
        Me.stb.Text = "Save Text as File ..."
        Me.stb.UseVisualStyleBackColor = False
        '
        'exp_page
        '
        Me.exp_page.AutoScroll = True
        Me.exp_page.Controls.Add(Me.Panel44)
        Me.exp_page.Controls.Add(Me.Panel20)
        Me.exp_page.Controls.Add(Me.Panel1)
        Me.exp_page.Controls.Add(Me.Panel14)
        Me.exp_page.Location = New System.Drawing.Point(4, 25)
        Me.exp_page.Name = "exp_page"
        Me.exp_page.Size = New System.Drawing.Size(534, 471)
        Me.exp_page.TabIndex = 6
        Me.exp_page.Text = "Export"
        Me.exp_page.UseVisualStyleBackColor = True
        '
        'Panel44
        '
        Me.Panel44.Controls.Add(Me.Button68)
        Me.Panel44.Controls.Add(Me.Button32)
        Me.Panel44.Controls.Add(Me.Button38)
        Me.Panel44.Controls.Add(Me.Button23)
        Me.Panel44.Location = New System.Drawing.Point(3, 770)
        Me.Panel44.Name = "Panel44"
        Me.Panel44.Size = New System.Drawing.Size(478, 28)
        Me.Panel44.TabIndex = 18
        '
        'Button68
        '
        Me.Button68.BackColor = System.Drawing.SystemColors.ControlLight
        Me.Button68.Location = New System.Drawing.Point(140, 2)
        Me.Button68.Name = "Button68"
        Me.Button68.Size = New System.Drawing.Size(95, 24)
        Me.Button68.TabIndex = 52
        Me.Button68.Text = "Make Summary"
        Me.Button68.UseVisualStyleBackColor = False
        '
        'Button32
        '
        Me.Button32.BackColor = System.Drawing.SystemColors.ControlLight
        Me.Button32.Location = New System.Drawing.Point(8, 2)
        Me.Button32.Name = "Button32"
        Me.Button32.Size = New System.Drawing.Size(120, 24)
        Me.Button32.TabIndex = 46
        Me.Button32.Text = "Export to Clipboard"
        Me.Button32.UseVisualStyleBackColor = False
        '
        'Button38
        '
        Me.Button38.BackColor = System.Drawing.SystemColors.ControlLight
        Me.Button38.Location = New System.Drawing.Point(255, 2)
        Me.Button38.Name = "Button38"
        Me.Button38.Size = New System.Drawing.Size(99, 24)
        Me.Button38.TabIndex = 51
        Me.Button38.Text = "Preview"
        Me.Button38.UseVisualStyleBackColor = False
        '
        'Button23
        '
        Me.Button23.BackColor = System.Drawing.SystemColors.ControlLight
        Me.Button23.Location = New System.Drawing.Point(370, 2)
        Me.Button23.Name = "Button23"
        Me.Button23.Size = New System.Drawing.Size(103, 24)
        Me.Button23.TabIndex = 45
        Me.Button23.Text = "Export as File ..."
        Me.Button23.UseVisualStyleBackColor = False
        '
        'Panel20
        '
        Me.Panel20.BackColor = System.Drawing.Color.FromArgb(CType(CType(255, Byte), Integer), CType(CType(224, Byte), Integer), CType(CType(192, Byte), Integer))
        Me.Panel20.BorderStyle = System.Windows.Forms.BorderStyle.FixedSingle
        Me.Panel20.Controls.Add(Me.Panel27)
        Me.Panel20.Controls.Add(Me.elb_cb)
        Me.Panel20.Location = New System.Drawing.Point(3, 424)
        Me.Panel20.Name = "Panel20"
        Me.Panel20.Size = New System.Drawing.Size(478, 342)
        Me.Panel20.TabIndex = 17
        '
        'Panel27
        '
        Me.Panel27.BackColor = System.Drawing.Color.FromArgb(CType(CType(255, Byte), Integer), CType(CType(255, Byte), Integer), CType(CType(192, Byte), Integer))
        Me.Panel27.Controls.Add(Me.Label55)
        Me.Panel27.Controls.Add(Me.Button39)
        Me.Panel27.Controls.Add(Me.fsc)
        Me.Panel27.Location = New System.Drawing.Point(56, 308)
        Me.Panel27.Name = "Panel27"
        Me.Panel27.Size = New System.Drawing.Size(387, 30)
        Me.Panel27.TabIndex = 53
        '
        'Label55
        '
        Me.Label55.Location = New System.Drawing.Point(38, 5)
        Me.Label55.Name = "Label55"
        Me.Label55.Size = New System.Drawing.Size(183, 22)
        Me.Label55.TabIndex = 3
        Me.Label55.Text = "Select Field Separation Character:"
        Me.Label55.TextAlign = System.Drawing.ContentAlignment.MiddleLeft
        '
        'Button39
        '
        Me.Button39.BackColor = System.Drawing.Color.FromArgb(CType(CType(255, Byte), Integer), CType(CType(192, Byte), Integer), CType(CType(128, Byte), Integer))
        Me.Button39.Font = New System.Drawing.Font("Microsoft Sans Serif", 8.25!, System.Drawing.FontStyle.Regular, System.Drawing.GraphicsUnit.Point, CType(0, Byte))
        Me.Button39.Location = New System.Drawing.Point(321, 6)
        Me.Button39.Name = "Button39"
        Me.Button39.Size = New System.Drawing.Size(16, 20)
        Me.Button39.TabIndex = 52
        Me.Button39.TabStop = False
        Me.Button39.Text = "?"
        Me.Button39.UseVisualStyleBackColor = False
        '
        'fsc
        '
        Me.fsc.DropDownStyle = System.Windows.Forms.ComboBoxStyle.DropDownList
        Me.fsc.Items.AddRange(New Object() {",", "*", "TAB", "_", "-", "\"})
        Me.fsc.Location = New System.Drawing.Point(238, 6)
        Me.fsc.Name = "fsc"
        Me.fsc.Size = New System.Drawing.Size(77, 21)
        Me.fsc.TabIndex = 1
        '
        'elb_cb
        '
        Me.elb_cb.CheckOnClick = True
        Me.elb_cb.FormattingEnabled = True
        Me.elb_cb.Items.AddRange(New Object() {"Insert Space before any joined item/bracket", "Include Column Header Text as a first Line of Export File", "Use Type T,G,W.. etc  Identifiers with Tag", "Place (L-Hgt) value after Height value - only select height", "Place (L-Hgt) value and [FSB] after Height value - only select height", "Merge FSB BRG with FSB - no need to select FSB bearing", "Place (Stem Count) after Diameter value- only select diameter", "Place (Diameter) value and [Stems] after Mean Diameter value - only select Mean " & _
                                "Diameter", "Convert Diameter into Meters", "Use Short NSEW Heading abbreviations with Canopy values", "Place Botanical-Name in Brackets after Common Name - only select name", "Place Botanical-Name with NO Brackets after Common Name - only select name", "Place Latin Abbreviation in Brackets after Common Name - only select name", "Place Latin Abbreviation with NO Brackets after Common Name - only select name", "Place Recommendations with Comments - only select commen" & _
                                "ts", "If Recommendations are not present then do Not include Recommendation Title ", "Merge the South, East and West canopy with North (only select north)", "Only export trees and tree groups", "Export Full Text for Density", "Export Full Text for Bat Roost Potential", "Merge full FLAG Text with Comments - no need to select Flags", "Use full Flag Text instead of abbreviation for normal Flag Export ", "Ignore unless Recommendations are present"})
        Me.elb_cb.Location = New System.Drawing.Point(5, 2)
        Me.elb_cb.Name = "elb_cb"
        Me.elb_cb.Size = New System.Drawing.Size(466, 304)
        Me.elb_cb.TabIndex = 49
        '
        'Panel1
        '
        Me.Panel1.BackColor = System.Drawing.Color.FromArgb(CType(CType(192, Byte), Integer), CType(CType(255, Byte), Integer), CType(CType(192, Byte), Integer))
        Me.Panel1.BorderStyle = System.Windows.Forms.BorderStyle.FixedSingle
        Me.Panel1.Controls.Add(Me.Button24)
        Me.Panel1.Controls.Add(Me.source_lb)
        Me.Panel1.Controls.Add(Me.dest_lb)
        Me.Panel1.Controls.Add(Me.Button26)
        Me.Panel1.Controls.Add(Me.Button27)
        Me.Panel1.Controls.Add(Me.Label58)
        Me.Panel1.Controls.Add(Me.Button28)
        Me.Panel1.Controls.Add(Me.Button29)
        Me.Panel1.Controls.Add(Me.Button30)
        Me.Panel1.Controls.Add(Me.Button31)
        Me.Panel1.Location = New System.Drawing.Point(3, 92)
        Me.Panel1.Name = "Panel1"
        Me.Panel1.Size = New System.Drawing.Size(478, 329)
        Me.Panel1.TabIndex = 15
        '
        'Button24
        '
        Me.Button24.BackColor = System.Drawing.SystemColors.Info
        Me.Button24.Font = New System.Drawing.Font("Microsoft Sans Serif", 8.25!, System.Drawing.FontStyle.Regular, System.Drawing.GraphicsUnit.Point, CType(0, Byte))
        Me.Button24.Location = New System.Drawing.Point(228, 178)
        Me.Button24.Name = "Button24"
        Me.Button24.Size = New System.Drawing.Size(16, 20)
        Me.Button24.TabIndex = 44
        Me.Button24.Text = "?"
        Me.Button24.UseVisualStyleBackColor = False
        '
        'source_lb
        '
        Me.source_lb.FormattingEnabled = True
        Me.source_lb.Location = New System.Drawing.Point(3, 30)
        Me.source_lb.Name = "source_lb"
        Me.source_lb.Size = New System.Drawing.Size(179, 290)
        Me.source_lb.TabIndex = 3
        '
        'dest_lb
        '
        Me.dest_lb.FormattingEnabled = True
        Me.dest_lb.Location = New System.Drawing.Point(293, 30)
        Me.dest_lb.Name = "dest_lb"
        Me.dest_lb.Size = New System.Drawing.Size(179, 290)
        Me.dest_lb.TabIndex = 2
        '
        'Button26
        '
        Me.Button26.BackColor = System.Drawing.SystemColors.ControlLight
        Me.Button26.Location = New System.Drawing.Point(193, 130)
        Me.Button26.Name = "Button26"
        Me.Button26.Size = New System.Drawing.Size(88, 22)
        Me.Button26.TabIndex = 4
        Me.Button26.Text = "Move Down"
        Me.Button26.UseVisualStyleBackColor = False
        '
        'Button27
        '
        Me.Button27.BackColor = System.Drawing.SystemColors.ControlLight
        Me.Button27.Location = New System.Drawing.Point(193, 102)
        Me.Button27.Name = "Button27"
        Me.Button27.Size = New System.Drawing.Size(88, 22)
        Me.Button27.TabIndex = 5
        Me.Button27.Text = "Move Up"
        Me.Button27.UseVisualStyleBackColor = False
        '
        'Label58
        '
        Me.Label58.BackColor = System.Drawing.Color.Transparent
        Me.Label58.Font = New System.Drawing.Font("Microsoft Sans Serif", 9.75!, System.Drawing.FontStyle.Regular, System.Drawing.GraphicsUnit.Point, CType(0, Byte))
        Me.Label58.ForeColor = System.Drawing.Color.Green
        Me.Label58.Location = New System.Drawing.Point(3, 0)
        Me.Label58.Name = "Label58"
        Me.Label58.Size = New System.Drawing.Size(261, 20)
        Me.Label58.TabIndex = 10
        Me.Label58.Text = "Select and Organise Fields for Export"
        Me.Label58.TextAlign = System.Drawing.ContentAlignment.MiddleLeft
        '
        'Button28
        '
        Me.Button28.BackColor = System.Drawing.SystemColors.ControlLight
        Me.Button28.Location = New System.Drawing.Point(193, 30)
        Me.Button28.Name = "Button28"
        Me.Button28.Size = New System.Drawing.Size(88, 22)
        Me.Button28.TabIndex = 6
        Me.Button28.Text = "Add   >>>"
        Me.Button28.UseVisualStyleBackColor = False
        '
        'Button29
        '
        Me.Button29.BackColor = System.Drawing.SystemColors.ControlLight
        Me.Button29.Location = New System.Drawing.Point(193, 254)
        Me.Button29.Name = "Button29"
        Me.Button29.Size = New System.Drawing.Size(88, 22)
        Me.Button29.TabIndex = 9
        Me.Button29.Text = "Add All >>>"
        Me.Button29.UseVisualStyleBackColor = False
        '
        'Button30
        '
        Me.Button30.BackColor = System.Drawing.SystemColors.ControlLight
        Me.Button30.Location = New System.Drawing.Point(193, 58)
        Me.Button30.Name = "Button30"
        Me.Button30.Size = New System.Drawing.Size(88, 22)
        Me.Button30.TabIndex = 7
        Me.Button30.Text = "<<<   Remove"
        Me.Button30.UseVisualStyleBackColor = False
        '
        'Button31
        '
        Me.Button31.BackColor = System.Drawing.SystemColors.ControlLight
        Me.Button31.Location = New System.Drawing.Point(193, 226)
        Me.Button31.Name = "Button31"
        Me.Button31.Size = New System.Drawing.Size(88, 22)
        Me.Button31.TabIndex = 8
        Me.Button31.Text = "Clear All"
        Me.Button31.UseVisualStyleBackColor = False
        '
        'Panel14
        '
        Me.Panel14.BackColor = System.Drawing.Color.FromArgb(CType(CType(255, Byte), Integer), CType(CType(255, Byte), Integer), CType(CType(192, Byte), Integer))
        Me.Panel14.BorderStyle = System.Windows.Forms.BorderStyle.FixedSingle
        Me.Panel14.Controls.Add(Me.Button37)
        Me.Panel14.Controls.Add(Me.Label61)
        Me.Panel14.Controls.Add(Me.exp_lb)
        Me.Panel14.Controls.Add(Me.Button33)
        Me.Panel14.Location = New System.Drawing.Point(3, 5)
        Me.Panel14.Name = "Panel14"
        Me.Panel14.Size = New System.Drawing.Size(478, 81)
        Me.Panel14.TabIndex = 16
        '
        'Button37
        '
        Me.Button37.BackColor = System.Drawing.Color.FromArgb(CType(CType(255, Byte), Integer), CType(CType(192, Byte), Integer), CType(CType(128, Byte), Integer))
        Me.Button37.Font = New System.Drawing.Font("Microsoft Sans Serif", 8.25!, System.Drawing.FontStyle.Regular, System.Drawing.GraphicsUnit.Point, CType(0, Byte))
        Me.Button37.Location = New System.Drawing.Point(3, 54)
        Me.Button37.Name = "Button37"
        Me.Button37.Size = New System.Drawing.Size(16, 20)
        Me.Button37.TabIndex = 51
        Me.Button37.TabStop = False
        Me.Button37.Text = "?"
        Me.Button37.UseVisualStyleBackColor = False
        '
        'Label61
        '
        Me.Label61.BackColor = System.Drawing.Color.Transparent
        Me.Label61.Font = New System.Drawing.Font("Microsoft Sans Serif", 9.75!, System.Drawing.FontStyle.Regular, System.Drawing.GraphicsUnit.Point, CType(0, Byte))
        Me.Label61.ForeColor = System.Drawing.Color.Green
        Me.Label61.Location = New System.Drawing.Point(6, 3)
        Me.Label61.Name = "Label61"
        Me.Label61.Size = New System.Drawing.Size(149, 20)
        Me.Label61.TabIndex = 50
        Me.Label61.Text = "Select Export Settings"
        Me.Label61.TextAlign = System.Drawing.ContentAlignment.MiddleLeft
        '
        'exp_lb
        '
        Me.exp_lb.FormattingEnabled = True
        Me.exp_lb.Items.AddRange(New Object() {"list 1", "2", "3", "4", "5"})
        Me.exp_lb.Location = New System.Drawing.Point(161, 5)
        Me.exp_lb.Name = "exp_lb"
        Me.exp_lb.Size = New System.Drawing.Size(303, 69)
        Me.exp_lb.TabIndex = 47
        '
        'Button33
        '
        Me.Button33.BackColor = System.Drawing.SystemColors.ControlLight
        Me.Button33.Location = New System.Drawing.Point(40, 54)
        Me.Button33.Name = "Button33"
        Me.Button33.Size = New System.Drawing.Size(102, 19)
        Me.Button33.TabIndex = 48
        Me.Button33.Text = "Edit List Name"
        Me.Button33.UseVisualStyleBackColor = False
        '
        'TabPage8
        '
        Me.TabPage8.Controls.Add(Me.Panel41)
        Me.TabPage8.Controls.Add(Me.Panel40)
        Me.TabPage8.Location = New System.Drawing.Point(4, 25)
        Me.TabPage8.Name = "TabPage8"
        Me.TabPage8.Size = New System.Drawing.Size(534, 471)
        Me.TabPage8.TabIndex = 12
        Me.TabPage8.Text = "Analysis"
        Me.TabPage8.UseVisualStyleBackColor = True
        '
        'Panel41
        '
        Me.Panel41.BackColor = System.Drawing.Color.FromArgb(CType(CType(192, Byte), Integer), CType(CType(255, Byte), Integer), CType(CType(192, Byte), Integer))
        Me.Panel41.BorderStyle = System.Windows.Forms.BorderStyle.FixedSingle
        Me.Panel41.Controls.Add(Me.m2q)
        Me.Panel41.Controls.Add(Me.m1q)
        Me.Panel41.Controls.Add(Me.odm)
        Me.Panel41.Controls.Add(Me.Button60)
        Me.Panel41.Controls.Add(Me.Button56)
        Me.Panel41.Controls.Add(Me.Button59)
        Me.Panel41.Controls.Add(Me.Button55)
        Me.Panel41.Location = New System.Drawing.Point(3, 362)
        Me.Panel41.Name = "Panel41"
        Me.Panel41.Size = New System.Drawing.Size(528, 108)
        Me.Panel41.TabIndex = 55
        '
        'm2q
        '
        Me.m2q.AutoSize = True
        Me.m2q.Checked = True
        Me.m2q.CheckState = System.Windows.Forms.CheckState.Checked
        Me.m2q.Location = New System.Drawing.Point(10, 32)
        Me.m2q.Name = "m2q"
        Me.m2q.Size = New System.Drawing.Size(198, 17)
        Me.m2q.TabIndex = 56
        Me.m2q.Text = "Scan for Gaps within Tag Sequence"
        Me.m2q.UseVisualStyleBackColor = True
        '
        'm1q
        '
        Me.m1q.AutoSize = True
        Me.m1q.Checked = True
        Me.m1q.CheckState = System.Windows.Forms.CheckState.Checked
        Me.m1q.Location = New System.Drawing.Point(10, 13)
        Me.m1q.Name = "m1q"
        Me.m1q.Size = New System.Drawing.Size(191, 17)
        Me.m1q.TabIndex = 55
        Me.m1q.Text = "Mark any Duplicated Tag Numbers"
        Me.m1q.UseVisualStyleBackColor = True
        '
        'odm
        '
        Me.odm.AutoSize = True
        Me.odm.Checked = True
        Me.odm.CheckState = System.Windows.Forms.CheckState.Checked
        Me.odm.Location = New System.Drawing.Point(10, 55)
        Me.odm.Name = "odm"
        Me.odm.Size = New System.Drawing.Size(279, 17)
        Me.odm.TabIndex = 54
        Me.odm.Text = "Only Display Actual Matches within Message Window"
        Me.odm.UseVisualStyleBackColor = True
        '
        'Button60
        '
        Me.Button60.BackColor = System.Drawing.SystemColors.Control
        Me.Button60.Location = New System.Drawing.Point(179, 78)
        Me.Button60.Name = "Button60"
        Me.Button60.Size = New System.Drawing.Size(81, 21)
        Me.Button60.TabIndex = 53
        Me.Button60.Text = "Clear All"
        Me.Button60.UseVisualStyleBackColor = False
        '
        'Button56
        '
        Me.Button56.BackColor = System.Drawing.SystemColors.Control
        Me.Button56.Location = New System.Drawing.Point(10, 78)
        Me.Button56.Name = "Button56"
        Me.Button56.Size = New System.Drawing.Size(86, 21)
        Me.Button56.TabIndex = 41
        Me.Button56.Text = "Settings"
        Me.Button56.UseVisualStyleBackColor = False
        '
        'Button59
        '
        Me.Button59.BackColor = System.Drawing.SystemColors.Control
        Me.Button59.Location = New System.Drawing.Point(102, 78)
        Me.Button59.Name = "Button59"
        Me.Button59.Size = New System.Drawing.Size(71, 21)
        Me.Button59.TabIndex = 52
        Me.Button59.Text = "Select All"
        Me.Button59.UseVisualStyleBackColor = False
        '
        'Button55
        '
        Me.Button55.BackColor = System.Drawing.SystemColors.Control
        Me.Button55.Location = New System.Drawing.Point(351, 78)
        Me.Button55.Name = "Button55"
        Me.Button55.Size = New System.Drawing.Size(161, 21)
        Me.Button55.TabIndex = 36
        Me.Button55.Text = "Start the Analysis"
        Me.Button55.UseVisualStyleBackColor = False
        '
        'Panel40
        '
        Me.Panel40.BackColor = System.Drawing.Color.LemonChiffon
        Me.Panel40.BorderStyle = System.Windows.Forms.BorderStyle.FixedSingle
        Me.Panel40.Controls.Add(Me.Button20)
        Me.Panel40.Controls.Add(Me.Button58)
        Me.Panel40.Controls.Add(Me.Label87)
        Me.Panel40.Controls.Add(Me.Button57)
        Me.Panel40.Controls.Add(Me.ana_diac2)
        Me.Panel40.Controls.Add(Me.ana_diah2)
        Me.Panel40.Controls.Add(Me.ana_d)
        Me.Panel40.Controls.Add(Me.ana_diak)
        Me.Panel40.Controls.Add(Me.ana_lec)
        Me.Panel40.Controls.Add(Me.ana_hgtc)
        Me.Panel40.Controls.Add(Me.ana_hgta)
        Me.Panel40.Controls.Add(Me.ana_diaa2)
        Me.Panel40.Controls.Add(Me.ana_diaa)
        Me.Panel40.Controls.Add(Me.ana_diac)
        Me.Panel40.Controls.Add(Me.ana_diah)
        Me.Panel40.Controls.Add(Me.ana_xyp)
        Me.Panel40.Controls.Add(Me.ana_uc)
        Me.Panel40.Controls.Add(Me.ana_ec)
        Me.Panel40.Location = New System.Drawing.Point(3, 3)
        Me.Panel40.Name = "Panel40"
        Me.Panel40.Size = New System.Drawing.Size(528, 353)
        Me.Panel40.TabIndex = 37
        '
        'Button20
        '
        Me.Button20.BackColor = System.Drawing.Color.FromArgb(CType(CType(255, Byte), Integer), CType(CType(192, Byte), Integer), CType(CType(128, Byte), Integer))
        Me.Button20.Font = New System.Drawing.Font("Microsoft Sans Serif", 8.25!, System.Drawing.FontStyle.Regular, System.Drawing.GraphicsUnit.Point, CType(0, Byte))
        Me.Button20.Location = New System.Drawing.Point(1, 278)
        Me.Button20.Name = "Button20"
        Me.Button20.Size = New System.Drawing.Size(16, 20)
        Me.Button20.TabIndex = 56
        Me.Button20.TabStop = False
        Me.Button20.Text = "?"
        Me.Button20.UseVisualStyleBackColor = False
        '
        'Button58
        '
        Me.Button58.BackColor = System.Drawing.Color.FromArgb(CType(CType(255, Byte), Integer), CType(CType(192, Byte), Integer), CType(CType(128, Byte), Integer))
        Me.Button58.Font = New System.Drawing.Font("Microsoft Sans Serif", 8.25!, System.Drawing.FontStyle.Regular, System.Drawing.GraphicsUnit.Point, CType(0, Byte))
        Me.Button58.Location = New System.Drawing.Point(1, 50)
        Me.Button58.Name = "Button58"
        Me.Button58.Size = New System.Drawing.Size(16, 20)
        Me.Button58.TabIndex = 55
        Me.Button58.TabStop = False
        Me.Button58.Text = "?"
        Me.Button58.UseVisualStyleBackColor = False
        '
        'Label87
        '
        Me.Label87.BackColor = System.Drawing.Color.Transparent
        Me.Label87.Font = New System.Drawing.Font("Microsoft Sans Serif", 9.75!, System.Drawing.FontStyle.Regular, System.Drawing.GraphicsUnit.Point, CType(0, Byte))
        Me.Label87.ForeColor = System.Drawing.Color.Green
        Me.Label87.Location = New System.Drawing.Point(170, 3)
        Me.Label87.Name = "Label87"
        Me.Label87.Size = New System.Drawing.Size(181, 20)
        Me.Label87.TabIndex = 51
        Me.Label87.Text = "Select Items for Analysis"
        Me.Label87.TextAlign = System.Drawing.ContentAlignment.MiddleLeft
        '
        'Button57
        '
        Me.Button57.BackColor = System.Drawing.Color.FromArgb(CType(CType(255, Byte), Integer), CType(CType(192, Byte), Integer), CType(CType(128, Byte), Integer))
        Me.Button57.Font = New System.Drawing.Font("Microsoft Sans Serif", 8.25!, System.Drawing.FontStyle.Regular, System.Drawing.GraphicsUnit.Point, CType(0, Byte))
        Me.Button57.Location = New System.Drawing.Point(1, 29)
        Me.Button57.Name = "Button57"
        Me.Button57.Size = New System.Drawing.Size(16, 20)
        Me.Button57.TabIndex = 54
        Me.Button57.TabStop = False
        Me.Button57.Text = "?"
        Me.Button57.UseVisualStyleBackColor = False
        '
        'ana_diac2
        '
        Me.ana_diac2.AutoSize = True
        Me.ana_diac2.Location = New System.Drawing.Point(19, 166)
        Me.ana_diac2.Name = "ana_diac2"
        Me.ana_diac2.Size = New System.Drawing.Size(109, 17)
        Me.ana_diac2.TabIndex = 53
        Me.ana_diac2.Text = "Diameter/Canopy"
        Me.ana_diac2.UseVisualStyleBackColor = True
        '
        'ana_diah2
        '
        Me.ana_diah2.AutoSize = True
        Me.ana_diah2.Location = New System.Drawing.Point(19, 121)
        Me.ana_diah2.Name = "ana_diah2"
        Me.ana_diah2.Size = New System.Drawing.Size(104, 17)
        Me.ana_diah2.TabIndex = 52
        Me.ana_diah2.Text = "Diameter/Height"
        Me.ana_diah2.UseVisualStyleBackColor = True
        '
        'ana_d
        '
        Me.ana_d.AutoSize = True
        Me.ana_d.Location = New System.Drawing.Point(19, 327)
        Me.ana_d.Name = "ana_d"
        Me.ana_d.Size = New System.Drawing.Size(68, 17)
        Me.ana_d.TabIndex = 38
        Me.ana_d.Text = "Diameter"
        Me.ana_d.UseVisualStyleBackColor = True
        '
        'ana_diak
        '
        Me.ana_diak.AutoSize = True
        Me.ana_diak.Location = New System.Drawing.Point(19, 304)
        Me.ana_diak.Name = "ana_diak"
        Me.ana_diak.Size = New System.Drawing.Size(115, 17)
        Me.ana_diak.TabIndex = 38
        Me.ana_diak.Text = "Diameter/Category"
        Me.ana_diak.UseVisualStyleBackColor = True
        '
        'ana_lec
        '
        Me.ana_lec.AutoSize = True
        Me.ana_lec.Location = New System.Drawing.Point(19, 281)
        Me.ana_lec.Name = "ana_lec"
        Me.ana_lec.Size = New System.Drawing.Size(86, 17)
        Me.ana_lec.TabIndex = 38
        Me.ana_lec.Text = "LE/Category"
        Me.ana_lec.UseVisualStyleBackColor = True
        '
        'ana_hgtc
        '
        Me.ana_hgtc.AutoSize = True
        Me.ana_hgtc.Location = New System.Drawing.Point(19, 258)
        Me.ana_hgtc.Name = "ana_hgtc"
        Me.ana_hgtc.Size = New System.Drawing.Size(98, 17)
        Me.ana_hgtc.TabIndex = 38
        Me.ana_hgtc.Text = "Height/Canopy"
        Me.ana_hgtc.UseVisualStyleBackColor = True
        '
        'ana_hgta
        '
        Me.ana_hgta.AutoSize = True
        Me.ana_hgta.Location = New System.Drawing.Point(19, 235)
        Me.ana_hgta.Name = "ana_hgta"
        Me.ana_hgta.Size = New System.Drawing.Size(81, 17)
        Me.ana_hgta.TabIndex = 38
        Me.ana_hgta.Text = "Height/Age"
        Me.ana_hgta.UseVisualStyleBackColor = True
        '
        'ana_diaa2
        '
        Me.ana_diaa2.AutoSize = True
        Me.ana_diaa2.Location = New System.Drawing.Point(19, 212)
        Me.ana_diaa2.Name = "ana_diaa2"
        Me.ana_diaa2.Size = New System.Drawing.Size(92, 17)
        Me.ana_diaa2.TabIndex = 38
        Me.ana_diaa2.Text = "Diameter/Age"
        Me.ana_diaa2.UseVisualStyleBackColor = True
        '
        'ana_diaa
        '
        Me.ana_diaa.AutoSize = True
        Me.ana_diaa.Location = New System.Drawing.Point(19, 189)
        Me.ana_diaa.Name = "ana_diaa"
        Me.ana_diaa.Size = New System.Drawing.Size(92, 17)
        Me.ana_diaa.TabIndex = 38
        Me.ana_diaa.Text = "Diameter/Age"
        Me.ana_diaa.UseVisualStyleBackColor = True
        '
        'ana_diac
        '
        Me.ana_diac.AutoSize = True
        Me.ana_diac.Location = New System.Drawing.Point(19, 144)
        Me.ana_diac.Name = "ana_diac"
        Me.ana_diac.Size = New System.Drawing.Size(109, 17)
        Me.ana_diac.TabIndex = 38
        Me.ana_diac.Text = "Diameter/Canopy"
        Me.ana_diac.UseVisualStyleBackColor = True
        '
        'ana_diah
        '
        Me.ana_diah.AutoSize = True
        Me.ana_diah.Location = New System.Drawing.Point(19, 98)
        Me.ana_diah.Name = "ana_diah"
        Me.ana_diah.Size = New System.Drawing.Size(104, 17)
        Me.ana_diah.TabIndex = 38
        Me.ana_diah.Text = "Diameter/Height"
        Me.ana_diah.UseVisualStyleBackColor = True
        '
        'ana_xyp
        '
        Me.ana_xyp.AutoSize = True
        Me.ana_xyp.Location = New System.Drawing.Point(19, 75)
        Me.ana_xyp.Name = "ana_xyp"
        Me.ana_xyp.Size = New System.Drawing.Size(89, 17)
        Me.ana_xyp.TabIndex = 38
        Me.ana_xyp.Text = "X/Y Proximity"
        Me.ana_xyp.UseVisualStyleBackColor = True
        '
        'ana_uc
        '
        Me.ana_uc.AutoSize = True
        Me.ana_uc.Location = New System.Drawing.Point(19, 52)
        Me.ana_uc.Name = "ana_uc"
        Me.ana_uc.Size = New System.Drawing.Size(141, 17)
        Me.ana_uc.TabIndex = 38
        Me.ana_uc.Text = "Ultimate Canopy Extents"
        Me.ana_uc.UseVisualStyleBackColor = True
        '
        'ana_ec
        '
        Me.ana_ec.AutoSize = True
        Me.ana_ec.Location = New System.Drawing.Point(19, 32)
        Me.ana_ec.Name = "ana_ec"
        Me.ana_ec.Size = New System.Drawing.Size(139, 17)
        Me.ana_ec.TabIndex = 37
        Me.ana_ec.Text = "Existing Canopy Extents"
        Me.ana_ec.UseVisualStyleBackColor = True
        '
        'TabPage3
        '
        Me.TabPage3.Location = New System.Drawing.Point(4, 25)
        Me.TabPage3.Name = "TabPage3"
        Me.TabPage3.Size = New System.Drawing.Size(534, 471)
        Me.TabPage3.TabIndex = 10
        Me.TabPage3.Text = "Close"
        Me.TabPage3.UseVisualStyleBackColor = True
        '
        'hoz_bar
        '
        Me.hoz_bar.Dock = System.Windows.Forms.DockStyle.Bottom
        Me.hoz_bar.LargeChange = 100
        Me.hoz_bar.Location = New System.Drawing.Point(5, 503)
        Me.hoz_bar.Margin = New System.Windows.Forms.Padding(2)
        Me.hoz_bar.Maximum = 1600
        Me.hoz_bar.Name = "hoz_bar"
        Me.hoz_bar.Size = New System.Drawing.Size(421, 20)
        Me.hoz_bar.SmallChange = 10
        Me.hoz_bar.TabIndex = 0
        '
        'pbar
        '
        Me.pbar.Dock = System.Windows.Forms.DockStyle.Right
        Me.pbar.Location = New System.Drawing.Point(426, 23)
        Me.pbar.Margin = New System.Windows.Forms.Padding(2)
        Me.pbar.Minimum = 1
        Me.pbar.Name = "pbar"
        Me.pbar.Size = New System.Drawing.Size(19, 500)
        Me.pbar.TabIndex = 0
        Me.pbar.Value = 1
        '
        'Button1
        '
        Me.Button1.Location = New System.Drawing.Point(3, 1)
        Me.Button1.Name = "Button1"
        Me.Button1.Size = New System.Drawing.Size(64, 35)
        Me.Button1.TabIndex = 0
        Me.Button1.Text = "IN"
        Me.Button1.UseVisualStyleBackColor = True
        '
        'Button2
        '
        Me.Button2.Location = New System.Drawing.Point(73, 1)
        Me.Button2.Name = "Button2"
        Me.Button2.Size = New System.Drawing.Size(64, 35)
        Me.Button2.TabIndex = 1
        Me.Button2.Text = "OUT"
        Me.Button2.UseVisualStyleBackColor = True
        '
        'Label41
        '
        Me.Label41.AutoSize = True
        Me.Label41.BackColor = System.Drawing.SystemColors.Control
        Me.Label41.Location = New System.Drawing.Point(3, 12)
        Me.Label41.Name = "Label41"
        Me.Label41.Size = New System.Drawing.Size(227, 13)
        Me.Label41.TabIndex = 6
        Me.Label41.Text = "Mark the Row if the following Flag is NOT SET"
        Me.Label41.TextAlign = System.Drawing.ContentAlignment.MiddleLeft
        '
        'Label42
        '
        Me.Label42.AutoSize = True
        Me.Label42.BackColor = System.Drawing.SystemColors.Control
        Me.Label42.Location = New System.Drawing.Point(5, 12)
        Me.Label42.Name = "Label42"
        Me.Label42.Size = New System.Drawing.Size(201, 13)
        Me.Label42.TabIndex = 6
        Me.Label42.Text = "Mark the Row if the following Flag is SET"
        Me.Label42.TextAlign = System.Drawing.ContentAlignment.MiddleLeft
        '
        'Label48
        '
        Me.Label48.AutoSize = True
        Me.Label48.Location = New System.Drawing.Point(33, 11)
        Me.Label48.Name = "Label48"
        Me.Label48.Size = New System.Drawing.Size(80, 13)
        Me.Label48.TabIndex = 2
        Me.Label48.Text = "Set Plot Control"
        '
        'Button17
        '
        Me.Button17.BackColor = System.Drawing.SystemColors.Control
        Me.Button17.Location = New System.Drawing.Point(36, 296)
        Me.Button17.Name = "Button17"
        Me.Button17.Size = New System.Drawing.Size(124, 25)
        Me.Button17.TabIndex = 1
        Me.Button17.Text = "OK"
        Me.Button17.UseVisualStyleBackColor = False
        '
        'CheckedListBox1
        '
        Me.CheckedListBox1.CheckOnClick = True
        Me.CheckedListBox1.FormattingEnabled = True
        Me.CheckedListBox1.Location = New System.Drawing.Point(3, 42)
        Me.CheckedListBox1.Name = "CheckedListBox1"
        Me.CheckedListBox1.ScrollAlwaysVisible = True
        Me.CheckedListBox1.Size = New System.Drawing.Size(186, 244)
        Me.CheckedListBox1.TabIndex = 0
        '
        'cms_1
        '
        Me.cms_1.Items.AddRange(New System.Windows.Forms.ToolStripItem() {Me.ecr, Me.tsc1, Me.inra_cm, Me.inrb_cm, Me.tsc2, Me.csr_cm, Me.csr2_cm, Me.tsc3, Me.pacr, Me.rcr2_menu, Me.pbcr, Me.tsc6, Me.dsr_cm, Me.tsc4, Me.sa_cm, Me.tsc5, Me.dis_sr, Me.ena_sr, Me.msr, Me.usr, Me.tsc7, Me.dsc, Me.esc, Me.eac_men, Me.sc_sep, Me.mcosc, Me.ecosc, Me.ccosc})
        Me.cms_1.Name = "cms_none"
        Me.cms_1.Size = New System.Drawing.Size(276, 492)
        '
        'ecr
        '
        Me.ecr.Name = "ecr"
        Me.ecr.Size = New System.Drawing.Size(275, 22)
        Me.ecr.Text = "Edit Cursor Row"
        '
        'tsc1
        '
        Me.tsc1.Name = "tsc1"
        Me.tsc1.Size = New System.Drawing.Size(272, 6)
        '
        'inra_cm
        '
        Me.inra_cm.Name = "inra_cm"
        Me.inra_cm.Size = New System.Drawing.Size(275, 22)
        Me.inra_cm.Text = "Insert New Row above"
        '
        'inrb_cm
        '
        Me.inrb_cm.Name = "inrb_cm"
        Me.inrb_cm.Size = New System.Drawing.Size(275, 22)
        Me.inrb_cm.Text = "Insert New Row Below"
        '
        'tsc2
        '
        Me.tsc2.Name = "tsc2"
        Me.tsc2.Size = New System.Drawing.Size(272, 6)
        '
        'csr_cm
        '
        Me.csr_cm.Name = "csr_cm"
        Me.csr_cm.Size = New System.Drawing.Size(275, 22)
        Me.csr_cm.Text = "Copy Selected Rows"
        '
        'csr2_cm
        '
        Me.csr2_cm.Name = "csr2_cm"
        Me.csr2_cm.Size = New System.Drawing.Size(275, 22)
        Me.csr2_cm.Text = "Cut Selected Rows"
        '
        'tsc3
        '
        Me.tsc3.Name = "tsc3"
        Me.tsc3.Size = New System.Drawing.Size(272, 6)
        '
        'pacr
        '
        Me.pacr.Name = "pacr"
        Me.pacr.Size = New System.Drawing.Size(275, 22)
        Me.pacr.Text = "Paste Above Cursor Row"
        '
        'rcr2_menu
        '
        Me.rcr2_menu.Name = "rcr2_menu"
        Me.rcr2_menu.Size = New System.Drawing.Size(275, 22)
        Me.rcr2_menu.Text = "Replace Cursor Row"
        '
        'pbcr
        '
        Me.pbcr.Name = "pbcr"
        Me.pbcr.Size = New System.Drawing.Size(275, 22)
        Me.pbcr.Text = "Paste Below Cursor Row"
        '
        'tsc6
        '
        Me.tsc6.Name = "tsc6"
        Me.tsc6.Size = New System.Drawing.Size(272, 6)
        '
        'dsr_cm
        '
        Me.dsr_cm.Name = "dsr_cm"
        Me.dsr_cm.Size = New System.Drawing.Size(275, 22)
        Me.dsr_cm.Text = "Delete Selected Rows"
        '
        'tsc4
        '
        Me.tsc4.Name = "tsc4"
        Me.tsc4.Size = New System.Drawing.Size(272, 6)
        '
        'sa_cm
        '
        Me.sa_cm.Name = "sa_cm"
        Me.sa_cm.Size = New System.Drawing.Size(275, 22)
        Me.sa_cm.Text = "Select All"
        '
        'tsc5
        '
        Me.tsc5.Name = "tsc5"
        Me.tsc5.Size = New System.Drawing.Size(272, 6)
        '
        'dis_sr
        '
        Me.dis_sr.Name = "dis_sr"
        Me.dis_sr.Size = New System.Drawing.Size(275, 22)
        Me.dis_sr.Text = "Disable Selected Rows"
        '
        'ena_sr
        '
        Me.ena_sr.Name = "ena_sr"
        Me.ena_sr.Size = New System.Drawing.Size(275, 22)
        Me.ena_sr.Text = "Enable Selected Rows"
        '
        'msr
        '
        Me.msr.Name = "msr"
        Me.msr.Size = New System.Drawing.Size(275, 22)
        Me.msr.Text = "Mark Selected Rows"
        '
        'usr
        '
        Me.usr.Name = "usr"
        Me.usr.Size = New System.Drawing.Size(275, 22)
        Me.usr.Text = "UnMark Selected Rows"
        '
        'tsc7
        '
        Me.tsc7.Name = "tsc7"
        Me.tsc7.Size = New System.Drawing.Size(272, 6)
        '
        'dsc
        '
        Me.dsc.Name = "dsc"
        Me.dsc.Size = New System.Drawing.Size(275, 22)
        Me.dsc.Text = "Disable Selected Columns"
        '
        'esc
        '
        Me.esc.Name = "esc"
        Me.esc.Size = New System.Drawing.Size(275, 22)
        Me.esc.Text = "Enable Selected Columns"
        '
        'eac_men
        '
        Me.eac_men.Name = "eac_men"
        Me.eac_men.Size = New System.Drawing.Size(275, 22)
        Me.eac_men.Text = "Enable All Columns"
        '
        'sc_sep
        '
        Me.sc_sep.Name = "sc_sep"
        Me.sc_sep.Size = New System.Drawing.Size(272, 6)
        '
        'mcosc
        '
        Me.mcosc.Name = "mcosc"
        Me.mcosc.Size = New System.Drawing.Size(275, 22)
        Me.mcosc.Text = "Modify Contents of Selected Columns"
        '
        'ecosc
        '
        Me.ecosc.Name = "ecosc"
        Me.ecosc.Size = New System.Drawing.Size(275, 22)
        Me.ecosc.Text = "Erase Contents of Selected Columns"
        '
        'ccosc
        '
        Me.ccosc.Name = "ccosc"
        Me.ccosc.Size = New System.Drawing.Size(275, 22)
        Me.ccosc.Text = "Copy Contents of Selected Column"
        '
        'MenuStrip1
        '
        Me.MenuStrip1.Items.AddRange(New System.Windows.Forms.ToolStripItem() {Me.file_dmenu, Me.row_dmenu, Me.ec_menu, Me.err_dmenu, Me.filter_dmenu, Me.tools2_dmenu, Me.tools_dmenu, Me.acad_dmenu, Me.acad_dmenu2, Me.help_dmenu})
        Me.MenuStrip1.LayoutStyle = System.Windows.Forms.ToolStripLayoutStyle.Flow
        Me.MenuStrip1.Location = New System.Drawing.Point(5, 0)
        Me.MenuStrip1.Name = "MenuStrip1"
        Me.MenuStrip1.Size = New System.Drawing.Size(982, 23)
        Me.MenuStrip1.TabIndex = 2
        Me.MenuStrip1.Text = "MenuStrip1"
        '
        'file_dmenu
        '
        Me.file_dmenu.Alignment = System.Windows.Forms.ToolStripItemAlignment.Right
        Me.file_dmenu.DropDownItems.AddRange(New System.Windows.Forms.ToolStripItem() {Me.NewToolStripMenuItem, Me.ToolStripSeparator1, Me.OpenFileToolStripMenuItem, Me.r_fmenu, Me.ToolStripSeparator27, Me.saf_menu, Me.ToolStripSeparator2, Me.ImportAndConvertSurveyFileToolStripMenuItem, Me.ImportAndConvertSurveyFromClipboardToolStripMenuItem, Me.ToolStripSeparator3, Me.ToolStripMenuItem1, Me.ToolStripSeparator23, Me.OpenDemoFileToolStripMenuItem, Me.ToolStripSeparator26, Me.ToolStripMenuItem3, Me.ToolStripSeparator4, Me.PasteKeyToolStripMenuItem, Me.ToolStripSeparator5, Me.QuitToolStripMenuItem, Me.mi_sep, Me.mi_slot1, Me.mi_slot2, Me.mi_slot3, Me.mi_slot4, Me.mi_slot5, Me.mi_slot6, Me.mi_slot7})
        Me.file_dmenu.Name = "file_dmenu"
        Me.file_dmenu.RightToLeft = System.Windows.Forms.RightToLeft.No
        Me.file_dmenu.Size = New System.Drawing.Size(37, 19)
        Me.file_dmenu.Text = "File"
        '
        'NewToolStripMenuItem
        '
        Me.NewToolStripMenuItem.Name = "NewToolStripMenuItem"
        Me.NewToolStripMenuItem.ShortcutKeys = CType((System.Windows.Forms.Keys.Control Or System.Windows.Forms.Keys.N), System.Windows.Forms.Keys)
        Me.NewToolStripMenuItem.Size = New System.Drawing.Size(300, 22)
        Me.NewToolStripMenuItem.Text = "New"
        '
        'ToolStripSeparator1
        '
        Me.ToolStripSeparator1.Name = "ToolStripSeparator1"
        Me.ToolStripSeparator1.Size = New System.Drawing.Size(297, 6)
        '
        'OpenFileToolStripMenuItem
        '
        Me.OpenFileToolStripMenuItem.Name = "OpenFileToolStripMenuItem"
        Me.OpenFileToolStripMenuItem.ShortcutKeys = CType((System.Windows.Forms.Keys.Control Or System.Windows.Forms.Keys.O), System.Windows.Forms.Keys)
        Me.OpenFileToolStripMenuItem.Size = New System.Drawing.Size(300, 22)
        Me.OpenFileToolStripMenuItem.Text = "Open File ..."
        '
        'r_fmenu
        '
        Me.r_fmenu.Name = "r_fmenu"
        Me.r_fmenu.Size = New System.Drawing.Size(300, 22)
        Me.r_fmenu.Text = "Recover File"
        '
        'ToolStripSeparator27
        '
        Me.ToolStripSeparator27.Name = "ToolStripSeparator27"
        Me.ToolStripSeparator27.Size = New System.Drawing.Size(297, 6)
        '
        'saf_menu
        '
        Me.saf_menu.Name = "saf_menu"
        Me.saf_menu.ShortcutKeys = CType((System.Windows.Forms.Keys.Control Or System.Windows.Forms.Keys.S), System.Windows.Forms.Keys)
        Me.saf_menu.Size = New System.Drawing.Size(300, 22)
        Me.saf_menu.Text = "Save File as ..."
        '
        'ToolStripSeparator2
        '
        Me.ToolStripSeparator2.Name = "ToolStripSeparator2"
        Me.ToolStripSeparator2.Size = New System.Drawing.Size(297, 6)
        '
        'ImportAndConvertSurveyFileToolStripMenuItem
        '
        Me.ImportAndConvertSurveyFileToolStripMenuItem.Name = "ImportAndConvertSurveyFileToolStripMenuItem"
        Me.ImportAndConvertSurveyFileToolStripMenuItem.Size = New System.Drawing.Size(300, 22)
        Me.ImportAndConvertSurveyFileToolStripMenuItem.Text = "Import and Convert Survey File ..."
        '
        'ImportAndConvertSurveyFromClipboardToolStripMenuItem
        '
        Me.ImportAndConvertSurveyFromClipboardToolStripMenuItem.Name = "ImportAndConvertSurveyFromClipboardToolStripMenuItem"
        Me.ImportAndConvertSurveyFromClipboardToolStripMenuItem.Size = New System.Drawing.Size(300, 22)
        Me.ImportAndConvertSurveyFromClipboardToolStripMenuItem.Text = "Import and Convert Survey from Clipboard"
        '
        'ToolStripSeparator3
        '
        Me.ToolStripSeparator3.Name = "ToolStripSeparator3"
        Me.ToolStripSeparator3.Size = New System.Drawing.Size(297, 6)
        '
        'ToolStripMenuItem1
        '
        Me.ToolStripMenuItem1.Name = "ToolStripMenuItem1"
        Me.ToolStripMenuItem1.Size = New System.Drawing.Size(300, 22)
        Me.ToolStripMenuItem1.Text = "Export as ArborTrail..."
        '
        'ToolStripSeparator23
        '
        Me.ToolStripSeparator23.Name = "ToolStripSeparator23"
        Me.ToolStripSeparator23.Size = New System.Drawing.Size(297, 6)
        '
        'OpenDemoFileToolStripMenuItem
        '
        Me.OpenDemoFileToolStripMenuItem.Name = "OpenDemoFileToolStripMenuItem"
        Me.OpenDemoFileToolStripMenuItem.Size = New System.Drawing.Size(300, 22)
        Me.OpenDemoFileToolStripMenuItem.Text = "Open Demo File"
        '
        'ToolStripSeparator26
        '
        Me.ToolStripSeparator26.Name = "ToolStripSeparator26"
        Me.ToolStripSeparator26.Size = New System.Drawing.Size(297, 6)
        '
        'ToolStripMenuItem3
        '
        Me.ToolStripMenuItem3.Name = "ToolStripMenuItem3"
        Me.ToolStripMenuItem3.Size = New System.Drawing.Size(300, 22)
        Me.ToolStripMenuItem3.Text = "Program Settings"
        '
        'ToolStripSeparator4
        '
        Me.ToolStripSeparator4.Name = "ToolStripSeparator4"
        Me.ToolStripSeparator4.Size = New System.Drawing.Size(297, 6)
        '
        'PasteKeyToolStripMenuItem
        '
        Me.PasteKeyToolStripMenuItem.Name = "PasteKeyToolStripMenuItem"
        Me.PasteKeyToolStripMenuItem.Size = New System.Drawing.Size(300, 22)
        Me.PasteKeyToolStripMenuItem.Text = "Paste Key"
        '
        'ToolStripSeparator5
        '
        Me.ToolStripSeparator5.Name = "ToolStripSeparator5"
        Me.ToolStripSeparator5.Size = New System.Drawing.Size(297, 6)
        '
        'QuitToolStripMenuItem
        '
        Me.QuitToolStripMenuItem.Name = "QuitToolStripMenuItem"
        Me.QuitToolStripMenuItem.Size = New System.Drawing.Size(300, 22)
        Me.QuitToolStripMenuItem.Text = "Quit"
        '
        'mi_sep
        '
        Me.mi_sep.Name = "mi_sep"
        Me.mi_sep.Size = New System.Drawing.Size(297, 6)
        '
        'mi_slot1
        '
        Me.mi_slot1.Name = "mi_slot1"
        Me.mi_slot1.Size = New System.Drawing.Size(300, 22)
        Me.mi_slot1.Text = "s1"
        '
        'mi_slot2
        '
        Me.mi_slot2.Name = "mi_slot2"
        Me.mi_slot2.Size = New System.Drawing.Size(300, 22)
        Me.mi_slot2.Text = "s2"
        '
        'mi_slot3
        '
        Me.mi_slot3.Name = "mi_slot3"
        Me.mi_slot3.Size = New System.Drawing.Size(300, 22)
        Me.mi_slot3.Text = "s3"
        '
        'mi_slot4
        '
        Me.mi_slot4.Name = "mi_slot4"
        Me.mi_slot4.Size = New System.Drawing.Size(300, 22)
        Me.mi_slot4.Text = "s4"
        '
        'mi_slot5
        '
        Me.mi_slot5.Name = "mi_slot5"
        Me.mi_slot5.Size = New System.Drawing.Size(300, 22)
        Me.mi_slot5.Text = "s5"
        '
        'mi_slot6
        '
        Me.mi_slot6.Name = "mi_slot6"
        Me.mi_slot6.Size = New System.Drawing.Size(300, 22)
        Me.mi_slot6.Text = "s6"
        '
        'mi_slot7
        '
        Me.mi_slot7.Name = "mi_slot7"
        Me.mi_slot7.Size = New System.Drawing.Size(300, 22)
        Me.mi_slot7.Text = "s7"
        '
        'row_dmenu
        '
        Me.row_dmenu.DropDownItems.AddRange(New System.Windows.Forms.ToolStripItem() {Me.er_menu, Me.ToolStripSeparator6, Me.inra_menu, Me.inr_menu, Me.inrb_menu, Me.ToolStripSeparator7, Me.csr_menu, Me.ccr_menu, Me.ToolStripSeparator28, Me.pr_menu, Me.pa_menu, Me.rcr_menu, Me.pb_menu, Me.ToolStripSeparator8, Me.iaf_menu, Me.ToolStripSeparator9, Me.dcr_menu, Me.ToolStripSeparator34, Me.sel_all_menu, Me.ToolStripSeparator10, Me.tp_menu, Me.td_menu, Me.esr_men, Me.dcr, Me.usr_men, Me.ToolStripSeparator11, Me.bs_menu})
        Me.row_dmenu.Name = "row_dmenu"
        Me.row_dmenu.Size = New System.Drawing.Size(42, 19)
        Me.row_dmenu.Text = "Row"
        '
        'er_menu
        '
        Me.er_menu.Name = "er_menu"
        Me.er_menu.ShortcutKeys = CType((System.Windows.Forms.Keys.Control Or System.Windows.Forms.Keys.E), System.Windows.Forms.Keys)
        Me.er_menu.Size = New System.Drawing.Size(232, 22)
        Me.er_menu.Text = "Edit Cursor Row"
        '
        'ToolStripSeparator6
        '
        Me.ToolStripSeparator6.Name = "ToolStripSeparator6"
        Me.ToolStripSeparator6.Size = New System.Drawing.Size(229, 6)
        '
        'inra_menu
        '
        Me.inra_menu.Name = "inra_menu"
        Me.inra_menu.Size = New System.Drawing.Size(232, 22)
        Me.inra_menu.Text = "Insert New Row Above"
        '
        'inr_menu
        '
        Me.inr_menu.Name = "inr_menu"
        Me.inr_menu.Size = New System.Drawing.Size(232, 22)
        Me.inr_menu.Text = "Insert New Row"
        '
        'inrb_menu
        '
        Me.inrb_menu.Name = "inrb_menu"
        Me.inrb_menu.ShortcutKeys = CType((System.Windows.Forms.Keys.Control Or System.Windows.Forms.Keys.R), System.Windows.Forms.Keys)
        Me.inrb_menu.Size = New System.Drawing.Size(232, 22)
        Me.inrb_menu.Text = "Insert New Row Below"
        '
        'ToolStripSeparator7
        '
        Me.ToolStripSeparator7.Name = "ToolStripSeparator7"
        Me.ToolStripSeparator7.Size = New System.Drawing.Size(229, 6)
        '
        'csr_menu
        '
        Me.csr_menu.Name = "csr_menu"
        Me.csr_menu.Size = New System.Drawing.Size(232, 22)
        Me.csr_menu.Text = "Cut Selected Rows"
        '
        'ccr_menu
        '
        Me.ccr_menu.Name = "ccr_menu"
        Me.ccr_menu.Size = New System.Drawing.Size(232, 22)
        Me.ccr_menu.Text = "Copy Selected Rows"
        '
        'ToolStripSeparator28
        '
        Me.ToolStripSeparator28.Name = "ToolStripSeparator28"
        Me.ToolStripSeparator28.Size = New System.Drawing.Size(229, 6)
        '
        'pr_menu
        '
        Me.pr_menu.Name = "pr_menu"
        Me.pr_menu.Size = New System.Drawing.Size(232, 22)
        Me.pr_menu.Text = "Paste Rows"
        '
        'pa_menu
        '
        Me.pa_menu.Name = "pa_menu"
        Me.pa_menu.Size = New System.Drawing.Size(232, 22)
        Me.pa_menu.Text = "Paste Above Cursor Row"
        '
        'rcr_menu
        '
        Me.rcr_menu.Name = "rcr_menu"
    End Sub

#End Region
End Class
