<Global.Microsoft.VisualBasic.CompilerServices.DesignerGenerated()> _
Partial Class main_prefs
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
    <System.Diagnostics.DebuggerStepThrough()> _
    Private Sub InitializeComponent()
        Me.tc = New System.Windows.Forms.TabControl
        Me.gen_page = New System.Windows.Forms.TabPage
        Me.ec_page = New System.Windows.Forms.TabPage
        Me.ana_page = New System.Windows.Forms.TabPage
        Me.cat_page = New System.Windows.Forms.TabPage
        Me.es_page = New System.Windows.Forms.TabPage
        Me.nam_page = New System.Windows.Forms.TabPage
        Me.ok_but = New System.Windows.Forms.Button
        Me.can_but = New System.Windows.Forms.Button
        Me.tag_cb = New System.Windows.Forms.CheckBox
        Me.smd_cb = New System.Windows.Forms.CheckBox
        Me.gen_h1 = New System.Windows.Forms.Button
        Me.font_lab = New System.Windows.Forms.Label
        Me.font_co = New System.Windows.Forms.ComboBox
        Me.uhwh_cb = New System.Windows.Forms.CheckBox
        Me.uhcs_cb = New System.Windows.Forms.CheckBox
        Me.gen_h2 = New System.Windows.Forms.Button
        Me.acuha_lab = New System.Windows.Forms.Label
        Me.acuha_co = New System.Windows.Forms.ComboBox
        Me.gen_h3 = New System.Windows.Forms.Button
        Me.acuca_lab = New System.Windows.Forms.Label
        Me.acuca_co = New System.Windows.Forms.ComboBox
        Me.gen_h4 = New System.Windows.Forms.Button
        Me.psett_cb = New System.Windows.Forms.CheckBox
        Me.usn_cb = New System.Windows.Forms.CheckBox
        Me.gen_h5 = New System.Windows.Forms.Button
        Me.uf_lab = New System.Windows.Forms.Label
        Me.gen_h6 = New System.Windows.Forms.Button
        Me.uf1_tb = New System.Windows.Forms.TextBox
        Me.uf2_tb = New System.Windows.Forms.TextBox
        Me.uf3_tb = New System.Windows.Forms.TextBox
        Me.ec_lab1 = New System.Windows.Forms.Label
        Me.ec_lab2 = New System.Windows.Forms.Label
        Me.ec_h1 = New System.Windows.Forms.Button
        Me.hgt_lab = New System.Windows.Forms.Label
        Me.hgt_lo = New System.Windows.Forms.NumericUpDown
        Me.hgt_hi = New System.Windows.Forms.NumericUpDown
        Me.lwh_lab = New System.Windows.Forms.Label
        Me.lwh_lo = New System.Windows.Forms.NumericUpDown
        Me.lwh_hi = New System.Windows.Forms.NumericUpDown
        Me.dia_lab = New System.Windows.Forms.Label
        Me.dia_lo = New System.Windows.Forms.NumericUpDown
        Me.dia_hi = New System.Windows.Forms.NumericUpDown
        Me.can_lab = New System.Windows.Forms.Label
        Me.can_lo = New System.Windows.Forms.NumericUpDown
        Me.can_hi = New System.Windows.Forms.NumericUpDown
        Me.rpr_lab = New System.Windows.Forms.Label
        Me.rpr_lo = New System.Windows.Forms.NumericUpDown
        Me.rpr_hi = New System.Windows.Forms.NumericUpDown
        Me.ec_h2 = New System.Windows.Forms.Button
        Me.age_lab = New System.Windows.Forms.Label
        Me.age_tb = New System.Windows.Forms.TextBox
        Me.le_lab = New System.Windows.Forms.Label
        Me.le_tb = New System.Windows.Forms.TextBox
        Me.pc_lab = New System.Windows.Forms.Label
        Me.pc_tb = New System.Windows.Forms.TextBox
        Me.aec_lab = New System.Windows.Forms.Label
        Me.ec_val = New System.Windows.Forms.NumericUpDown
        Me.ana_h1 = New System.Windows.Forms.Button
        Me.auc_lab = New System.Windows.Forms.Label
        Me.uc_val = New System.Windows.Forms.NumericUpDown
        Me.ana_h2 = New System.Windows.Forms.Button
        Me.axyp_lab = New System.Windows.Forms.Label
        Me.xyp_val = New System.Windows.Forms.NumericUpDown
        Me.ana_h3 = New System.Windows.Forms.Button
        Me.adh1_lab = New System.Windows.Forms.Label
        Me.dh_val1 = New System.Windows.Forms.NumericUpDown
        Me.dh_val2 = New System.Windows.Forms.NumericUpDown
        Me.adh2_lab = New System.Windows.Forms.Label
        Me.dh_val3 = New System.Windows.Forms.NumericUpDown
        Me.dh_val4 = New System.Windows.Forms.NumericUpDown
        Me.adc1_lab = New System.Windows.Forms.Label
        Me.dc_val1 = New System.Windows.Forms.NumericUpDown
        Me.dc_val2 = New System.Windows.Forms.NumericUpDown
        Me.adc2_lab = New System.Windows.Forms.Label
        Me.dc_val3 = New System.Windows.Forms.NumericUpDown
        Me.dc_val4 = New System.Windows.Forms.NumericUpDown
        Me.ada1_lab = New System.Windows.Forms.Label
        Me.da_val1 = New System.Windows.Forms.NumericUpDown
        Me.ada2_lab = New System.Windows.Forms.Label
        Me.da_val2 = New System.Windows.Forms.NumericUpDown
        Me.aha_lab = New System.Windows.Forms.Label
        Me.ha_val1 = New System.Windows.Forms.NumericUpDown
        Me.ahc_lab = New System.Windows.Forms.Label
        Me.hc_val1 = New System.Windows.Forms.NumericUpDown
        Me.hc_val2 = New System.Windows.Forms.NumericUpDown
        Me.adk_lab = New System.Windows.Forms.Label
        Me.dk_val1 = New System.Windows.Forms.NumericUpDown
        Me.ad_lab = New System.Windows.Forms.Label
        Me.d_val1 = New System.Windows.Forms.NumericUpDown
        Me.cat_lab1 = New System.Windows.Forms.Label
        Me.cat_lab2 = New System.Windows.Forms.Label
        Me.cat_lab3 = New System.Windows.Forms.Label
        Me.cat_lab4 = New System.Windows.Forms.Label
        Me.cat_h1 = New System.Windows.Forms.Button
        Me.cat_h2 = New System.Windows.Forms.Button
        Me.cat1_lab = New System.Windows.Forms.Label
        Me.ct1_tb = New System.Windows.Forms.TextBox
        Me.cn1_tb = New System.Windows.Forms.TextBox
        Me.cs1_co = New System.Windows.Forms.ComboBox
        Me.cr1_cb = New System.Windows.Forms.CheckBox
        Me.cat2_lab = New System.Windows.Forms.Label
        Me.ct2_tb = New System.Windows.Forms.TextBox
        Me.cn2_tb = New System.Windows.Forms.TextBox
        Me.cs2_co = New System.Windows.Forms.ComboBox
        Me.cr2_cb = New System.Windows.Forms.CheckBox
        Me.cat3_lab = New System.Windows.Forms.Label
        Me.ct3_tb = New System.Windows.Forms.TextBox
        Me.cn3_tb = New System.Windows.Forms.TextBox
        Me.cs3_co = New System.Windows.Forms.ComboBox
        Me.cr3_cb = New System.Windows.Forms.CheckBox
        Me.cat4_lab = New System.Windows.Forms.Label
        Me.ct4_tb = New System.Windows.Forms.TextBox
        Me.cn4_tb = New System.Windows.Forms.TextBox
        Me.cs4_co = New System.Windows.Forms.ComboBox
        Me.cr4_cb = New System.Windows.Forms.CheckBox
        Me.cat5_lab = New System.Windows.Forms.Label
        Me.ct5_tb = New System.Windows.Forms.TextBox
        Me.cn5_tb = New System.Windows.Forms.TextBox
        Me.cs5_co = New System.Windows.Forms.ComboBox
        Me.cr5_cb = New System.Windows.Forms.CheckBox
        Me.rb_lab1 = New System.Windows.Forms.Label
        Me.rb_lab2 = New System.Windows.Forms.Label
        Me.rb_lab3 = New System.Windows.Forms.Label
        Me.rb_lab4 = New System.Windows.Forms.Label
        Me.rb00 = New System.Windows.Forms.NumericUpDown
        Me.rb01 = New System.Windows.Forms.NumericUpDown
        Me.rb02 = New System.Windows.Forms.NumericUpDown
        Me.rb10 = New System.Windows.Forms.NumericUpDown
        Me.rb11 = New System.Windows.Forms.NumericUpDown
        Me.rb12 = New System.Windows.Forms.NumericUpDown
        Me.rb_lab5 = New System.Windows.Forms.Label
        Me.acpd_cb = New System.Windows.Forms.CheckBox
        Me.cat_h3 = New System.Windows.Forms.Button
        Me.ws_lab = New System.Windows.Forms.Label
        Me.ws_val = New System.Windows.Forms.NumericUpDown
        Me.cat_h4 = New System.Windows.Forms.Button
        Me.es_lb = New System.Windows.Forms.ListBox
        Me.es_up = New System.Windows.Forms.Button
        Me.es_dn = New System.Windows.Forms.Button
        Me.es_h = New System.Windows.Forms.Button
        Me.nm_lb = New System.Windows.Forms.ListBox
        Me.nm_lab1 = New System.Windows.Forms.Label
        Me.nm_latin = New System.Windows.Forms.TextBox
        Me.nm_lab2 = New System.Windows.Forms.Label
        Me.nm_common = New System.Windows.Forms.TextBox
        Me.nm_lab3 = New System.Windows.Forms.Label
        Me.nm_abba = New System.Windows.Forms.TextBox
        Me.nm_add = New System.Windows.Forms.Button
        Me.nm_del = New System.Windows.Forms.Button
        Me.tc.SuspendLayout()
        Me.gen_page.SuspendLayout()
        Me.ec_page.SuspendLayout()
        Me.ana_page.SuspendLayout()
        Me.cat_page.SuspendLayout()
        Me.es_page.SuspendLayout()
        Me.nam_page.SuspendLayout()
        CType(Me.hgt_lo, System.ComponentModel.ISupportInitialize).BeginInit()
        CType(Me.hgt_hi, System.ComponentModel.ISupportInitialize).BeginInit()
        CType(Me.lwh_lo, System.ComponentModel.ISupportInitialize).BeginInit()
        CType(Me.lwh_hi, System.ComponentModel.ISupportInitialize).BeginInit()
        CType(Me.dia_lo, System.ComponentModel.ISupportInitialize).BeginInit()
        CType(Me.dia_hi, System.ComponentModel.ISupportInitialize).BeginInit()
        CType(Me.can_lo, System.ComponentModel.ISupportInitialize).BeginInit()
        CType(Me.can_hi, System.ComponentModel.ISupportInitialize).BeginInit()
        CType(Me.rpr_lo, System.ComponentModel.ISupportInitialize).BeginInit()
        CType(Me.rpr_hi, System.ComponentModel.ISupportInitialize).BeginInit()
        CType(Me.ec_val, System.ComponentModel.ISupportInitialize).BeginInit()
        CType(Me.uc_val, System.ComponentModel.ISupportInitialize).BeginInit()
        CType(Me.xyp_val, System.ComponentModel.ISupportInitialize).BeginInit()
        CType(Me.dh_val1, System.ComponentModel.ISupportInitialize).BeginInit()
        CType(Me.dh_val2, System.ComponentModel.ISupportInitialize).BeginInit()
        CType(Me.dh_val3, System.ComponentModel.ISupportInitialize).BeginInit()
        CType(Me.dh_val4, System.ComponentModel.ISupportInitialize).BeginInit()
        CType(Me.dc_val1, System.ComponentModel.ISupportInitialize).BeginInit()
        CType(Me.dc_val2, System.ComponentModel.ISupportInitialize).BeginInit()
        CType(Me.dc_val3, System.ComponentModel.ISupportInitialize).BeginInit()
        CType(Me.dc_val4, System.ComponentModel.ISupportInitialize).BeginInit()
        CType(Me.da_val1, System.ComponentModel.ISupportInitialize).BeginInit()
        CType(Me.da_val2, System.ComponentModel.ISupportInitialize).BeginInit()
        CType(Me.ha_val1, System.ComponentModel.ISupportInitialize).BeginInit()
        CType(Me.hc_val1, System.ComponentModel.ISupportInitialize).BeginInit()
        CType(Me.hc_val2, System.ComponentModel.ISupportInitialize).BeginInit()
        CType(Me.dk_val1, System.ComponentModel.ISupportInitialize).BeginInit()
        CType(Me.d_val1, System.ComponentModel.ISupportInitialize).BeginInit()
        CType(Me.rb00, System.ComponentModel.ISupportInitialize).BeginInit()
        CType(Me.rb01, System.ComponentModel.ISupportInitialize).BeginInit()
        CType(Me.rb02, System.ComponentModel.ISupportInitialize).BeginInit()
        CType(Me.rb10, System.ComponentModel.ISupportInitialize).BeginInit()
        CType(Me.rb11, System.ComponentModel.ISupportInitialize).BeginInit()
        CType(Me.rb12, System.ComponentModel.ISupportInitialize).BeginInit()
        CType(Me.ws_val, System.ComponentModel.ISupportInitialize).BeginInit()
        Me.SuspendLayout()
        '
        'tc
        '
        Me.tc.Controls.Add(Me.gen_page)
        Me.tc.Controls.Add(Me.ec_page)
        Me.tc.Controls.Add(Me.ana_page)
        Me.tc.Controls.Add(Me.cat_page)
        Me.tc.Controls.Add(Me.es_page)
        Me.tc.Controls.Add(Me.nam_page)
        Me.tc.Location = New System.Drawing.Point(4, 4)
        Me.tc.Name = "tc"
        Me.tc.Size = New System.Drawing.Size(520, 400)
        '
        'gen_page
        '
        Me.gen_page.Controls.Add(Me.uf3_tb)
        Me.gen_page.Controls.Add(Me.uf2_tb)
        Me.gen_page.Controls.Add(Me.uf1_tb)
        Me.gen_page.Controls.Add(Me.gen_h6)
        Me.gen_page.Controls.Add(Me.uf_lab)
        Me.gen_page.Controls.Add(Me.gen_h5)
        Me.gen_page.Controls.Add(Me.usn_cb)
        Me.gen_page.Controls.Add(Me.psett_cb)
        Me.gen_page.Controls.Add(Me.gen_h4)
        Me.gen_page.Controls.Add(Me.acuca_co)
        Me.gen_page.Controls.Add(Me.acuca_lab)
        Me.gen_page.Controls.Add(Me.gen_h3)
        Me.gen_page.Controls.Add(Me.acuha_co)
        Me.gen_page.Controls.Add(Me.acuha_lab)
        Me.gen_page.Controls.Add(Me.gen_h2)
        Me.gen_page.Controls.Add(Me.uhcs_cb)
        Me.gen_page.Controls.Add(Me.uhwh_cb)
        Me.gen_page.Controls.Add(Me.font_co)
        Me.gen_page.Controls.Add(Me.font_lab)
        Me.gen_page.Controls.Add(Me.gen_h1)
        Me.gen_page.Controls.Add(Me.smd_cb)
        Me.gen_page.Controls.Add(Me.tag_cb)
        Me.gen_page.UseVisualStyleBackColor = True
        Me.gen_page.Location = New System.Drawing.Point(4, 22)
        Me.gen_page.Name = "gen_page"
        Me.gen_page.Size = New System.Drawing.Size(512, 374)
        Me.gen_page.Text = "General"
        '
        'ec_page
        '
        Me.ec_page.Controls.Add(Me.pc_tb)
        Me.ec_page.Controls.Add(Me.pc_lab)
        Me.ec_page.Controls.Add(Me.le_tb)
        Me.ec_page.Controls.Add(Me.le_lab)
        Me.ec_page.Controls.Add(Me.age_tb)
        Me.ec_page.Controls.Add(Me.age_lab)
        Me.ec_page.Controls.Add(Me.ec_h2)
        Me.ec_page.Controls.Add(Me.rpr_hi)
        Me.ec_page.Controls.Add(Me.rpr_lo)
        Me.ec_page.Controls.Add(Me.rpr_lab)
        Me.ec_page.Controls.Add(Me.can_hi)
        Me.ec_page.Controls.Add(Me.can_lo)
        Me.ec_page.Controls.Add(Me.can_lab)
        Me.ec_page.Controls.Add(Me.dia_hi)
        Me.ec_page.Controls.Add(Me.dia_lo)
        Me.ec_page.Controls.Add(Me.dia_lab)
        Me.ec_page.Controls.Add(Me.lwh_hi)
        Me.ec_page.Controls.Add(Me.lwh_lo)
        Me.ec_page.Controls.Add(Me.lwh_lab)
        Me.ec_page.Controls.Add(Me.hgt_hi)
        Me.ec_page.Controls.Add(Me.hgt_lo)
        Me.ec_page.Controls.Add(Me.hgt_lab)
        Me.ec_page.Controls.Add(Me.ec_h1)
        Me.ec_page.Controls.Add(Me.ec_lab2)
        Me.ec_page.Controls.Add(Me.ec_lab1)
        Me.ec_page.UseVisualStyleBackColor = True
        Me.ec_page.Location = New System.Drawing.Point(4, 22)
        Me.ec_page.Name = "ec_page"
        Me.ec_page.Size = New System.Drawing.Size(512, 374)
        Me.ec_page.Text = "Error Checking"
        '
        'ana_page
        '
        Me.ana_page.Controls.Add(Me.d_val1)
        Me.ana_page.Controls.Add(Me.ad_lab)
        Me.ana_page.Controls.Add(Me.dk_val1)
        Me.ana_page.Controls.Add(Me.adk_lab)
        Me.ana_page.Controls.Add(Me.hc_val2)
        Me.ana_page.Controls.Add(Me.hc_val1)
        Me.ana_page.Controls.Add(Me.ahc_lab)
        Me.ana_page.Controls.Add(Me.ha_val1)
        Me.ana_page.Controls.Add(Me.aha_lab)
        Me.ana_page.Controls.Add(Me.da_val2)
        Me.ana_page.Controls.Add(Me.ada2_lab)
        Me.ana_page.Controls.Add(Me.da_val1)
        Me.ana_page.Controls.Add(Me.ada1_lab)
        Me.ana_page.Controls.Add(Me.dc_val4)
        Me.ana_page.Controls.Add(Me.dc_val3)
        Me.ana_page.Controls.Add(Me.adc2_lab)
        Me.ana_page.Controls.Add(Me.dc_val2)
        Me.ana_page.Controls.Add(Me.dc_val1)
        Me.ana_page.Controls.Add(Me.adc1_lab)
        Me.ana_page.Controls.Add(Me.dh_val4)
        Me.ana_page.Controls.Add(Me.dh_val3)
        Me.ana_page.Controls.Add(Me.adh2_lab)
        Me.ana_page.Controls.Add(Me.dh_val2)
        Me.ana_page.Controls.Add(Me.dh_val1)
        Me.ana_page.Controls.Add(Me.adh1_lab)
        Me.ana_page.Controls.Add(Me.ana_h3)
        Me.ana_page.Controls.Add(Me.xyp_val)
        Me.ana_page.Controls.Add(Me.axyp_lab)
        Me.ana_page.Controls.Add(Me.ana_h2)
        Me.ana_page.Controls.Add(Me.uc_val)
        Me.ana_page.Controls.Add(Me.auc_lab)
        Me.ana_page.Controls.Add(Me.ana_h1)
        Me.ana_page.Controls.Add(Me.ec_val)
        Me.ana_page.Controls.Add(Me.aec_lab)
        Me.ana_page.UseVisualStyleBackColor = True
        Me.ana_page.Location = New System.Drawing.Point(4, 22)
        Me.ana_page.Name = "ana_page"
        Me.ana_page.Size = New System.Drawing.Size(512, 374)
        Me.ana_page.Text = "Analysis"
        '
        'cat_page
        '
        Me.cat_page.Controls.Add(Me.cat_h4)
        Me.cat_page.Controls.Add(Me.ws_val)
        Me.cat_page.Controls.Add(Me.ws_lab)
        Me.cat_page.Controls.Add(Me.cat_h3)
        Me.cat_page.Controls.Add(Me.acpd_cb)
        Me.cat_page.Controls.Add(Me.rb_lab5)
        Me.cat_page.Controls.Add(Me.rb12)
        Me.cat_page.Controls.Add(Me.rb11)
        Me.cat_page.Controls.Add(Me.rb10)
        Me.cat_page.Controls.Add(Me.rb02)
        Me.cat_page.Controls.Add(Me.rb01)
        Me.cat_page.Controls.Add(Me.rb00)
        Me.cat_page.Controls.Add(Me.rb_lab4)
        Me.cat_page.Controls.Add(Me.rb_lab3)
        Me.cat_page.Controls.Add(Me.rb_lab2)
        Me.cat_page.Controls.Add(Me.rb_lab1)
        Me.cat_page.Controls.Add(Me.cr5_cb)
        Me.cat_page.Controls.Add(Me.cs5_co)
        Me.cat_page.Controls.Add(Me.cn5_tb)
        Me.cat_page.Controls.Add(Me.ct5_tb)
        Me.cat_page.Controls.Add(Me.cat5_lab)
        Me.cat_page.Controls.Add(Me.cr4_cb)
        Me.cat_page.Controls.Add(Me.cs4_co)
        Me.cat_page.Controls.Add(Me.cn4_tb)
        Me.cat_page.Controls.Add(Me.ct4_tb)
        Me.cat_page.Controls.Add(Me.cat4_lab)
        Me.cat_page.Controls.Add(Me.cr3_cb)
        Me.cat_page.Controls.Add(Me.cs3_co)
        Me.cat_page.Controls.Add(Me.cn3_tb)
        Me.cat_page.Controls.Add(Me.ct3_tb)
        Me.cat_page.Controls.Add(Me.cat3_lab)
        Me.cat_page.Controls.Add(Me.cr2_cb)
        Me.cat_page.Controls.Add(Me.cs2_co)
        Me.cat_page.Controls.Add(Me.cn2_tb)
        Me.cat_page.Controls.Add(Me.ct2_tb)
        Me.cat_page.Controls.Add(Me.cat2_lab)
        Me.cat_page.Controls.Add(Me.cr1_cb)
        Me.cat_page.Controls.Add(Me.cs1_co)
        Me.cat_page.Controls.Add(Me.cn1_tb)
        Me.cat_page.Controls.Add(Me.ct1_tb)
        Me.cat_page.Controls.Add(Me.cat1_lab)
        Me.cat_page.Controls.Add(Me.cat_h2)
        Me.cat_page.Controls.Add(Me.cat_h1)
        Me.cat_page.Controls.Add(Me.cat_lab4)
        Me.cat_page.Controls.Add(Me.cat_lab3)
        Me.cat_page.Controls.Add(Me.cat_lab2)
        Me.cat_page.Controls.Add(Me.cat_lab1)
        Me.cat_page.UseVisualStyleBackColor = True
        Me.cat_page.Location = New System.Drawing.Point(4, 22)
        Me.cat_page.Name = "cat_page"
        Me.cat_page.Size = New System.Drawing.Size(512, 374)
        Me.cat_page.Text = "Categories"
        '
        'es_page
        '
        Me.es_page.Controls.Add(Me.es_h)
        Me.es_page.Controls.Add(Me.es_dn)
        Me.es_page.Controls.Add(Me.es_up)
        Me.es_page.Controls.Add(Me.es_lb)
        Me.es_page.UseVisualStyleBackColor = True
        Me.es_page.Location = New System.Drawing.Point(4, 22)
        Me.es_page.Name = "es_page"
        Me.es_page.Size = New System.Drawing.Size(512, 374)
        Me.es_page.Text = "Edit Screen"
        '
        'nam_page
        '
        Me.nam_page.Controls.Add(Me.nm_del)
        Me.nam_page.Controls.Add(Me.nm_add)
        Me.nam_page.Controls.Add(Me.nm_abba)
        Me.nam_page.Controls.Add(Me.nm_lab3)
        Me.nam_page.Controls.Add(Me.nm_common)
        Me.nam_page.Controls.Add(Me.nm_lab2)
        Me.nam_page.Controls.Add(Me.nm_latin)
        Me.nam_page.Controls.Add(Me.nm_lab1)
        Me.nam_page.Controls.Add(Me.nm_lb)
        Me.nam_page.UseVisualStyleBackColor = True
        Me.nam_page.Location = New System.Drawing.Point(4, 22)
        Me.nam_page.Name = "nam_page"
        Me.nam_page.Size = New System.Drawing.Size(512, 374)
        Me.nam_page.Text = "Names"
        '
        'ok_but
        '
        Me.ok_but.UseVisualStyleBackColor = True
        Me.ok_but.Location = New System.Drawing.Point(364, 410)
        Me.ok_but.Name = "ok_but"
        Me.ok_but.Size = New System.Drawing.Size(75, 24)
        Me.ok_but.Text = "OK"
        '
        'can_but
        '
        Me.can_but.DialogResult = System.Windows.Forms.DialogResult.Cancel
        Me.can_but.UseVisualStyleBackColor = True
        Me.can_but.Location = New System.Drawing.Point(447, 410)
        Me.can_but.Name = "can_but"
        Me.can_but.Size = New System.Drawing.Size(75, 24)
        Me.can_but.Text = "Cancel"
        '
        'tag_cb
        '
        Me.tag_cb.Location = New System.Drawing.Point(12, 12)
        Me.tag_cb.Name = "tag_cb"
        Me.tag_cb.Size = New System.Drawing.Size(400, 20)
        Me.tag_cb.Text = "Tag Numbers are Numbers Only"
        '
        'smd_cb
        '
        Me.smd_cb.Location = New System.Drawing.Point(12, 36)
        Me.smd_cb.Name = "smd_cb"
        Me.smd_cb.Size = New System.Drawing.Size(400, 20)
        Me.smd_cb.Text = "Show the Mean Diameter in the Diameter Column"
        '
        'gen_h1
        '
        Me.gen_h1.BackColor = System.Drawing.SystemColors.Info
        Me.gen_h1.Font = New System.Drawing.Font("Microsoft Sans Serif", 8.25!, System.Drawing.FontStyle.Regular, System.Drawing.GraphicsUnit.Point, CType(0, Byte))
        Me.gen_h1.TabStop = False
        Me.gen_h1.Tag = "mean"
        Me.gen_h1.UseVisualStyleBackColor = False
        Me.gen_h1.Location = New System.Drawing.Point(470, 36)
        Me.gen_h1.Name = "gen_h1"
        Me.gen_h1.Size = New System.Drawing.Size(16, 20)
        Me.gen_h1.Text = "?"
        '
        'font_lab
        '
        Me.font_lab.Location = New System.Drawing.Point(12, 67)
        Me.font_lab.Name = "font_lab"
        Me.font_lab.Size = New System.Drawing.Size(200, 17)
        Me.font_lab.Text = "Screen Font:"
        '
        'font_co
        '
        Me.font_co.DropDownStyle = System.Windows.Forms.ComboBoxStyle.DropDownList
        Me.font_co.FormattingEnabled = True
        Me.font_co.Items.AddRange(New Object() {"Small", "Large"})
        Me.font_co.Location = New System.Drawing.Point(250, 64)
        Me.font_co.Name = "font_co"
        Me.font_co.Size = New System.Drawing.Size(200, 21)
        '
        'uhwh_cb
        '
        Me.uhwh_cb.Location = New System.Drawing.Point(12, 96)
        Me.uhwh_cb.Name = "uhwh_cb"
        Me.uhwh_cb.Size = New System.Drawing.Size(400, 20)
        Me.uhwh_cb.Text = "Show the Ultimate Height with the Height"
        '
        'uhcs_cb
        '
        Me.uhcs_cb.Location = New System.Drawing.Point(12, 120)
        Me.uhcs_cb.Name = "uhcs_cb"
        Me.uhcs_cb.Size = New System.Drawing.Size(400, 20)
        Me.uhcs_cb.Text = "Show the Ultimate Canopy with the Canopy"
        '
        'gen_h2
        '
        Me.gen_h2.BackColor = System.Drawing.SystemColors.Info
        Me.gen_h2.Font = New System.Drawing.Font("Microsoft Sans Serif", 8.25!, System.Drawing.FontStyle.Regular, System.Drawing.GraphicsUnit.Point, CType(0, Byte))
        Me.gen_h2.TabStop = False
        Me.gen_h2.Tag = "dsp_xtra"
        Me.gen_h2.UseVisualStyleBackColor = False
        Me.gen_h2.Location = New System.Drawing.Point(470, 96)
        Me.gen_h2.Name = "gen_h2"
        Me.gen_h2.Size = New System.Drawing.Size(16, 20)
        Me.gen_h2.Text = "?"
        '
        'acuha_lab
        '
        Me.acuha_lab.Location = New System.Drawing.Point(12, 155)
        Me.acuha_lab.Name = "acuha_lab"
        Me.acuha_lab.Size = New System.Drawing.Size(230, 17)
        Me.acuha_lab.Text = "Ultimate Height from Displacement:"
        '
        'acuha_co
        '
        Me.acuha_co.DropDownStyle = System.Windows.Forms.ComboBoxStyle.DropDownList
        Me.acuha_co.FormattingEnabled = True
        Me.acuha_co.Items.AddRange(New Object() {"Off", "Add as an Offset", "Add as a Percentage"})
        Me.acuha_co.Location = New System.Drawing.Point(250, 152)
        Me.acuha_co.Name = "acuha_co"
        Me.acuha_co.Size = New System.Drawing.Size(200, 21)
        '
        'gen_h3
        '
        Me.gen_h3.BackColor = System.Drawing.SystemColors.Info
        Me.gen_h3.Font = New System.Drawing.Font("Microsoft Sans Serif", 8.25!, System.Drawing.FontStyle.Regular, System.Drawing.GraphicsUnit.Point, CType(0, Byte))
        Me.gen_h3.TabStop = False
        Me.gen_h3.Tag = "ult_hgt_dsp"
        Me.gen_h3.UseVisualStyleBackColor = False
        Me.gen_h3.Location = New System.Drawing.Point(470, 152)
        Me.gen_h3.Name = "gen_h3"
        Me.gen_h3.Size = New System.Drawing.Size(16, 20)
        Me.gen_h3.Text = "?"
        '
        'acuca_lab
        '
        Me.acuca_lab.Location = New System.Drawing.Point(12, 183)
        Me.acuca_lab.Name = "acuca_lab"
        Me.acuca_lab.Size = New System.Drawing.Size(230, 17)
        Me.acuca_lab.Text = "Ultimate Canopy from Displacement:"
        '
        'acuca_co
        '
        Me.acuca_co.DropDownStyle = System.Windows.Forms.ComboBoxStyle.DropDownList
        Me.acuca_co.FormattingEnabled = True
        Me.acuca_co.Items.AddRange(New Object() {"Off", "Add as an Offset", "Add as a Percentage"})
        Me.acuca_co.Location = New System.Drawing.Point(250, 180)
        Me.acuca_co.Name = "acuca_co"
        Me.acuca_co.Size = New System.Drawing.Size(200, 21)
        '
        'gen_h4
        '
        Me.gen_h4.BackColor = System.Drawing.SystemColors.Info
        Me.gen_h4.Font = New System.Drawing.Font("Microsoft Sans Serif", 8.25!, System.Drawing.FontStyle.Regular, System.Drawing.GraphicsUnit.Point, CType(0, Byte))
        Me.gen_h4.TabStop = False
        Me.gen_h4.Tag = "ult_can_dsp"
        Me.gen_h4.UseVisualStyleBackColor = False
        Me.gen_h4.Location = New System.Drawing.Point(470, 180)
        Me.gen_h4.Name = "gen_h4"
        Me.gen_h4.Size = New System.Drawing.Size(16, 20)
        Me.gen_h4.Text = "?"
        '
        'psett_cb
        '
        Me.psett_cb.Location = New System.Drawing.Point(12, 212)
        Me.psett_cb.Name = "psett_cb"
        Me.psett_cb.Size = New System.Drawing.Size(400, 20)
        Me.psett_cb.Text = "Do Not Load the Plot Settings held in Files"
        '
        'usn_cb
        '
        Me.usn_cb.Location = New System.Drawing.Point(12, 236)
        Me.usn_cb.Name = "usn_cb"
        Me.usn_cb.Size = New System.Drawing.Size(400, 20)
        Me.usn_cb.Text = "Do Not Load User Menus from Files"
        '
        'gen_h5
        '
        Me.gen_h5.BackColor = System.Drawing.SystemColors.Info
        Me.gen_h5.Font = New System.Drawing.Font("Microsoft Sans Serif", 8.25!, System.Drawing.FontStyle.Regular, System.Drawing.GraphicsUnit.Point, CType(0, Byte))
        Me.gen_h5.TabStop = False
        Me.gen_h5.Tag = "no_user"
        Me.gen_h5.UseVisualStyleBackColor = False
        Me.gen_h5.Location = New System.Drawing.Point(470, 236)
        Me.gen_h5.Name = "gen_h5"
        Me.gen_h5.Size = New System.Drawing.Size(16, 20)
        Me.gen_h5.Text = "?"
        '
        'uf_lab
        '
        Me.uf_lab.Location = New System.Drawing.Point(12, 271)
        Me.uf_lab.Name = "uf_lab"
        Me.uf_lab.Size = New System.Drawing.Size(200, 17)
        Me.uf_lab.Text = "User Flag Names:"
        '
        'gen_h6
        '
        Me.gen_h6.BackColor = System.Drawing.SystemColors.Info
        Me.gen_h6.Font = New System.Drawing.Font("Microsoft Sans Serif", 8.25!, System.Drawing.FontStyle.Regular, System.Drawing.GraphicsUnit.Point, CType(0, Byte))
        Me.gen_h6.TabStop = False
        Me.gen_h6.Tag = "uf_sett"
        Me.gen_h6.UseVisualStyleBackColor = False
        Me.gen_h6.Location = New System.Drawing.Point(470, 268)
        Me.gen_h6.Name = "gen_h6"
        Me.gen_h6.Size = New System.Drawing.Size(16, 20)
        Me.gen_h6.Text = "?"
        '
        'uf1_tb
        '
        Me.uf1_tb.Location = New System.Drawing.Point(12, 292)
        Me.uf1_tb.Name = "uf1_tb"
        Me.uf1_tb.Size = New System.Drawing.Size(150, 20)
        '
        'uf2_tb
        '
        Me.uf2_tb.Location = New System.Drawing.Point(170, 292)
        Me.uf2_tb.Name = "uf2_tb"
        Me.uf2_tb.Size = New System.Drawing.Size(150, 20)
        '
        'uf3_tb
        '
        Me.uf3_tb.Location = New System.Drawing.Point(328, 292)
        Me.uf3_tb.Name = "uf3_tb"
        Me.uf3_tb.Size = New System.Drawing.Size(150, 20)
        '
        'ec_lab1
        '
        Me.ec_lab1.Location = New System.Drawing.Point(250, 11)
        Me.ec_lab1.Name = "ec_lab1"
        Me.ec_lab1.Size = New System.Drawing.Size(64, 17)
        Me.ec_lab1.Text = "Low"
        '
        'ec_lab2
        '
        Me.ec_lab2.Location = New System.Drawing.Point(330, 11)
        Me.ec_lab2.Name = "ec_lab2"
        Me.ec_lab2.Size = New System.Drawing.Size(64, 17)
        Me.ec_lab2.Text = "High"
        '
        'ec_h1
        '
        Me.ec_h1.BackColor = System.Drawing.SystemColors.Info
        Me.ec_h1.Font = New System.Drawing.Font("Microsoft Sans Serif", 8.25!, System.Drawing.FontStyle.Regular, System.Drawing.GraphicsUnit.Point, CType(0, Byte))
        Me.ec_h1.TabStop = False
        Me.ec_h1.Tag = "num_ec"
        Me.ec_h1.UseVisualStyleBackColor = False
        Me.ec_h1.Location = New System.Drawing.Point(470, 32)
        Me.ec_h1.Name = "ec_h1"
        Me.ec_h1.Size = New System.Drawing.Size(16, 20)
        Me.ec_h1.Text = "?"
        '
        'hgt_lab
        '
        Me.hgt_lab.Location = New System.Drawing.Point(12, 35)
        Me.hgt_lab.Name = "hgt_lab"
        Me.hgt_lab.Size = New System.Drawing.Size(230, 17)
        Me.hgt_lab.Text = "Height (m):"
        '
        'hgt_lo
        '
        Me.hgt_lo.Maximum = New Decimal(New Integer() {32767, 0, 0, 0})
        Me.hgt_lo.Location = New System.Drawing.Point(250, 32)
        Me.hgt_lo.Name = "hgt_lo"
        Me.hgt_lo.Size = New System.Drawing.Size(64, 20)
        '
        'hgt_hi
        '
        Me.hgt_hi.Maximum = New Decimal(New Integer() {32767, 0, 0, 0})
        Me.hgt_hi.Location = New System.Drawing.Point(330, 32)
        Me.hgt_hi.Name = "hgt_hi"
        Me.hgt_hi.Size = New System.Drawing.Size(64, 20)
        '
        'lwh_lab
        '
        Me.lwh_lab.Location = New System.Drawing.Point(12, 63)
        Me.lwh_lab.Name = "lwh_lab"
        Me.lwh_lab.Size = New System.Drawing.Size(230, 17)
        Me.lwh_lab.Text = "Lower Crown Height (m):"
        '
        'lwh_lo
        '
        Me.lwh_lo.Maximum = New Decimal(New Integer() {32767, 0, 0, 0})
        Me.lwh_lo.Location = New System.Drawing.Point(250, 60)
        Me.lwh_lo.Name = "lwh_lo"
        Me.lwh_lo.Size = New System.Drawing.Size(64, 20)
        '
        'lwh_hi
        '
        Me.lwh_hi.Maximum = New Decimal(New Integer() {32767, 0, 0, 0})
        Me.lwh_hi.Location = New System.Drawing.Point(330, 60)
        Me.lwh_hi.Name = "lwh_hi"
        Me.lwh_hi.Size = New System.Drawing.Size(64, 20)
        '
        'dia_lab
        '
        Me.dia_lab.Location = New System.Drawing.Point(12, 91)
        Me.dia_lab.Name = "dia_lab"
        Me.dia_lab.Size = New System.Drawing.Size(230, 17)
        Me.dia_lab.Text = "Diameter (mm):"
        '
        'dia_lo
        '
        Me.dia_lo.Maximum = New Decimal(New Integer() {32767, 0, 0, 0})
        Me.dia_lo.Location = New System.Drawing.Point(250, 88)
        Me.dia_lo.Name = "dia_lo"
        Me.dia_lo.Size = New System.Drawing.Size(64, 20)
        '
        'dia_hi
        '
        Me.dia_hi.Maximum = New Decimal(New Integer() {32767, 0, 0, 0})
        Me.dia_hi.Location = New System.Drawing.Point(330, 88)
        Me.dia_hi.Name = "dia_hi"
        Me.dia_hi.Size = New System.Drawing.Size(64, 20)
        '
        'can_lab
        '
        Me.can_lab.Location = New System.Drawing.Point(12, 119)
        Me.can_lab.Name = "can_lab"
        Me.can_lab.Size = New System.Drawing.Size(230, 17)
        Me.can_lab.Text = "Canopy Spread (m):"
        '
        'can_lo
        '
        Me.can_lo.Maximum = New Decimal(New Integer() {32767, 0, 0, 0})
        Me.can_lo.Location = New System.Drawing.Point(250, 116)
        Me.can_lo.Name = "can_lo"
        Me.can_lo.Size = New System.Drawing.Size(64, 20)
        '
        'can_hi
        '
        Me.can_hi.Maximum = New Decimal(New Integer() {32767, 0, 0, 0})
        Me.can_hi.Location = New System.Drawing.Point(330, 116)
        Me.can_hi.Name = "can_hi"
        Me.can_hi.Size = New System.Drawing.Size(64, 20)
        '
        'rpr_lab
        '
        Me.rpr_lab.Location = New System.Drawing.Point(12, 147)
        Me.rpr_lab.Name = "rpr_lab"
        Me.rpr_lab.Size = New System.Drawing.Size(230, 17)
        Me.rpr_lab.Text = "RPA Radius (m):"
        '
        'rpr_lo
        '
        Me.rpr_lo.Maximum = New Decimal(New Integer() {32767, 0, 0, 0})
        Me.rpr_lo.Location = New System.Drawing.Point(250, 144)
        Me.rpr_lo.Name = "rpr_lo"
        Me.rpr_lo.Size = New System.Drawing.Size(64, 20)
        '
        'rpr_hi
        '
        Me.rpr_hi.Maximum = New Decimal(New Integer() {32767, 0, 0, 0})
        Me.rpr_hi.Location = New System.Drawing.Point(330, 144)
        Me.rpr_hi.Name = "rpr_hi"
        Me.rpr_hi.Size = New System.Drawing.Size(64, 20)
        '
        'ec_h2
        '
        Me.ec_h2.BackColor = System.Drawing.SystemColors.Info
        Me.ec_h2.Font = New System.Drawing.Font("Microsoft Sans Serif", 8.25!, System.Drawing.FontStyle.Regular, System.Drawing.GraphicsUnit.Point, CType(0, Byte))
        Me.ec_h2.TabStop = False
        Me.ec_h2.Tag = "num_ot"
        Me.ec_h2.UseVisualStyleBackColor = False
        Me.ec_h2.Location = New System.Drawing.Point(470, 188)
        Me.ec_h2.Name = "ec_h2"
        Me.ec_h2.Size = New System.Drawing.Size(16, 20)
        Me.ec_h2.Text = "?"
        '
        'age_lab
        '
        Me.age_lab.Location = New System.Drawing.Point(12, 191)
        Me.age_lab.Name = "age_lab"
        Me.age_lab.Size = New System.Drawing.Size(120, 17)
        Me.age_lab.Text = "Age:"
        '
        'age_tb
        '
        Me.age_tb.Location = New System.Drawing.Point(140, 188)
        Me.age_tb.Name = "age_tb"
        Me.age_tb.Size = New System.Drawing.Size(320, 20)
        '
        'le_lab
        '
        Me.le_lab.Location = New System.Drawing.Point(12, 219)
        Me.le_lab.Name = "le_lab"
        Me.le_lab.Size = New System.Drawing.Size(120, 17)
        Me.le_lab.Text = "Life Expectancy:"
        '
        'le_tb
        '
        Me.le_tb.Location = New System.Drawing.Point(140, 216)
        Me.le_tb.Name = "le_tb"
        Me.le_tb.Size = New System.Drawing.Size(320, 20)
        '
        'pc_lab
        '
        Me.pc_lab.Location = New System.Drawing.Point(12, 247)
        Me.pc_lab.Name = "pc_lab"
        Me.pc_lab.Size = New System.Drawing.Size(120, 17)
        Me.pc_lab.Text = "Condition:"
        '
        'pc_tb
        '
        Me.pc_tb.Location = New System.Drawing.Point(140, 244)
        Me.pc_tb.Name = "pc_tb"
        Me.pc_tb.Size = New System.Drawing.Size(320, 20)
        '
        'aec_lab
        '
        Me.aec_lab.Location = New System.Drawing.Point(8, 13)
        Me.aec_lab.Name = "aec_lab"
        Me.aec_lab.Size = New System.Drawing.Size(318, 17)
        Me.aec_lab.Text = "Existing Canopy: largest spread exceeds the next by (m)"
        '
        'ec_val
        '
        Me.ec_val.Maximum = New Decimal(New Integer() {32767, 0, 0, 0})
        Me.ec_val.Location = New System.Drawing.Point(330, 10)
        Me.ec_val.Name = "ec_val"
        Me.ec_val.Size = New System.Drawing.Size(64, 20)
        '
        'ana_h1
        '
        Me.ana_h1.BackColor = System.Drawing.SystemColors.Info
        Me.ana_h1.Font = New System.Drawing.Font("Microsoft Sans Serif", 8.25!, System.Drawing.FontStyle.Regular, System.Drawing.GraphicsUnit.Point, CType(0, Byte))
        Me.ana_h1.TabStop = False
        Me.ana_h1.Tag = "echk_ec"
        Me.ana_h1.UseVisualStyleBackColor = False
        Me.ana_h1.Location = New System.Drawing.Point(470, 10)
        Me.ana_h1.Name = "ana_h1"
        Me.ana_h1.Size = New System.Drawing.Size(16, 20)
        Me.ana_h1.Text = "?"
        '
        'auc_lab
        '
        Me.auc_lab.Location = New System.Drawing.Point(8, 40)
        Me.auc_lab.Name = "auc_lab"
        Me.auc_lab.Size = New System.Drawing.Size(318, 17)
        Me.auc_lab.Text = "Ultimate Canopy: largest spread exceeds the next by (m)"
        '
        'uc_val
        '
        Me.uc_val.Maximum = New Decimal(New Integer() {32767, 0, 0, 0})
        Me.uc_val.Location = New System.Drawing.Point(330, 37)
        Me.uc_val.Name = "uc_val"
        Me.uc_val.Size = New System.Drawing.Size(64, 20)
        '
        'ana_h2
        '
        Me.ana_h2.BackColor = System.Drawing.SystemColors.Info
        Me.ana_h2.Font = New System.Drawing.Font("Microsoft Sans Serif", 8.25!, System.Drawing.FontStyle.Regular, System.Drawing.GraphicsUnit.Point, CType(0, Byte))
        Me.ana_h2.TabStop = False
        Me.ana_h2.Tag = "echk_uc"
        Me.ana_h2.UseVisualStyleBackColor = False
        Me.ana_h2.Location = New System.Drawing.Point(470, 37)
        Me.ana_h2.Name = "ana_h2"
        Me.ana_h2.Size = New System.Drawing.Size(16, 20)
        Me.ana_h2.Text = "?"
        '
        'axyp_lab
        '
        Me.axyp_lab.Location = New System.Drawing.Point(8, 67)
        Me.axyp_lab.Name = "axyp_lab"
        Me.axyp_lab.Size = New System.Drawing.Size(318, 17)
        Me.axyp_lab.Text = "X/Y Proximity: trees closer than (m)"
        '
        'xyp_val
        '
        Me.xyp_val.Maximum = New Decimal(New Integer() {32767, 0, 0, 0})
        Me.xyp_val.DecimalPlaces = 2
        Me.xyp_val.Location = New System.Drawing.Point(330, 64)
        Me.xyp_val.Name = "xyp_val"
        Me.xyp_val.Size = New System.Drawing.Size(64, 20)
        '
        'ana_h3
        '
        Me.ana_h3.BackColor = System.Drawing.SystemColors.Info
        Me.ana_h3.Font = New System.Drawing.Font("Microsoft Sans Serif", 8.25!, System.Drawing.FontStyle.Regular, System.Drawing.GraphicsUnit.Point, CType(0, Byte))
        Me.ana_h3.TabStop = False
        Me.ana_h3.Tag = "echk_pc"
        Me.ana_h3.UseVisualStyleBackColor = False
        Me.ana_h3.Location = New System.Drawing.Point(470, 64)
        Me.ana_h3.Name = "ana_h3"
        Me.ana_h3.Size = New System.Drawing.Size(16, 20)
        Me.ana_h3.Text = "?"
        '
        'adh1_lab
        '
        Me.adh1_lab.Location = New System.Drawing.Point(8, 94)
        Me.adh1_lab.Name = "adh1_lab"
        Me.adh1_lab.Size = New System.Drawing.Size(318, 17)
        Me.adh1_lab.Text = "Diameter/Height: diameter up to (mm), height above (m)"
        '
        'dh_val1
        '
        Me.dh_val1.Maximum = New Decimal(New Integer() {32767, 0, 0, 0})
        Me.dh_val1.Location = New System.Drawing.Point(330, 91)
        Me.dh_val1.Name = "dh_val1"
        Me.dh_val1.Size = New System.Drawing.Size(64, 20)
        '
        'dh_val2
        '
        Me.dh_val2.Maximum = New Decimal(New Integer() {32767, 0, 0, 0})
        Me.dh_val2.Location = New System.Drawing.Point(398, 91)
        Me.dh_val2.Name = "dh_val2"
        Me.dh_val2.Size = New System.Drawing.Size(64, 20)
        '
        'adh2_lab
        '
        Me.adh2_lab.Location = New System.Drawing.Point(8, 121)
        Me.adh2_lab.Name = "adh2_lab"
        Me.adh2_lab.Size = New System.Drawing.Size(318, 17)
        Me.adh2_lab.Text = "Diameter/Height: diameter above (mm), height below (m)"
        '
        'dh_val3
        '
        Me.dh_val3.Maximum = New Decimal(New Integer() {32767, 0, 0, 0})
        Me.dh_val3.Location = New System.Drawing.Point(330, 118)
        Me.dh_val3.Name = "dh_val3"
        Me.dh_val3.Size = New System.Drawing.Size(64, 20)
        '
        'dh_val4
        '
        Me.dh_val4.Maximum = New Decimal(New Integer() {32767, 0, 0, 0})
        Me.dh_val4.Location = New System.Drawing.Point(398, 118)
        Me.dh_val4.Name = "dh_val4"
        Me.dh_val4.Size = New System.Drawing.Size(64, 20)
        '
        'adc1_lab
        '
        Me.adc1_lab.Location = New System.Drawing.Point(8, 148)
        Me.adc1_lab.Name = "adc1_lab"
        Me.adc1_lab.Size = New System.Drawing.Size(318, 17)
        Me.adc1_lab.Text = "Diameter/Canopy: diameter up to (mm), spread above (m)"
        '
        'dc_val1
        '
        Me.dc_val1.Maximum = New Decimal(New Integer() {32767, 0, 0, 0})
        Me.dc_val1.Location = New System.Drawing.Point(330, 145)
        Me.dc_val1.Name = "dc_val1"
        Me.dc_val1.Size = New System.Drawing.Size(64, 20)
        '
        'dc_val2
        '
        Me.dc_val2.Maximum = New Decimal(New Integer() {32767, 0, 0, 0})
        Me.dc_val2.Location = New System.Drawing.Point(398, 145)
        Me.dc_val2.Name = "dc_val2"
        Me.dc_val2.Size = New System.Drawing.Size(64, 20)
        '
        'adc2_lab
        '
        Me.adc2_lab.Location = New System.Drawing.Point(8, 175)
        Me.adc2_lab.Name = "adc2_lab"
        Me.adc2_lab.Size = New System.Drawing.Size(318, 17)
        Me.adc2_lab.Text = "Diameter/Canopy: diameter above (mm), spread below (m)"
        '
        'dc_val3
        '
        Me.dc_val3.Maximum = New Decimal(New Integer() {32767, 0, 0, 0})
        Me.dc_val3.Location = New System.Drawing.Point(330, 172)
        Me.dc_val3.Name = "dc_val3"
        Me.dc_val3.Size = New System.Drawing.Size(64, 20)
        '
        'dc_val4
        '
        Me.dc_val4.Maximum = New Decimal(New Integer() {32767, 0, 0, 0})
        Me.dc_val4.Location = New System.Drawing.Point(398, 172)
        Me.dc_val4.Name = "dc_val4"
        Me.dc_val4.Size = New System.Drawing.Size(64, 20)
        '
        'ada1_lab
        '
        Me.ada1_lab.Location = New System.Drawing.Point(8, 202)
        Me.ada1_lab.Name = "ada1_lab"
        Me.ada1_lab.Size = New System.Drawing.Size(318, 17)
        Me.ada1_lab.Text = "Diameter/Age: not young, diameter up to (mm)"
        '
        'da_val1
        '
        Me.da_val1.Maximum = New Decimal(New Integer() {32767, 0, 0, 0})
        Me.da_val1.Location = New System.Drawing.Point(330, 199)
        Me.da_val1.Name = "da_val1"
        Me.da_val1.Size = New System.Drawing.Size(64, 20)
        '
        'ada2_lab
        '
        Me.ada2_lab.Location = New System.Drawing.Point(8, 229)
        Me.ada2_lab.Name = "ada2_lab"
        Me.ada2_lab.Size = New System.Drawing.Size(318, 17)
        Me.ada2_lab.Text = "Diameter/Age: young, diameter above (mm)"
        '
        'da_val2
        '
        Me.da_val2.Maximum = New Decimal(New Integer() {32767, 0, 0, 0})
        Me.da_val2.Location = New System.Drawing.Point(330, 226)
        Me.da_val2.Name = "da_val2"
        Me.da_val2.Size = New System.Drawing.Size(64, 20)
        '
        'aha_lab
        '
        Me.aha_lab.Location = New System.Drawing.Point(8, 256)
        Me.aha_lab.Name = "aha_lab"
        Me.aha_lab.Size = New System.Drawing.Size(318, 17)
        Me.aha_lab.Text = "Height/Age: young, height above (m)"
        '
        'ha_val1
        '
        Me.ha_val1.Maximum = New Decimal(New Integer() {32767, 0, 0, 0})
        Me.ha_val1.Location = New System.Drawing.Point(330, 253)
        Me.ha_val1.Name = "ha_val1"
        Me.ha_val1.Size = New System.Drawing.Size(64, 20)
        '
        'ahc_lab
        '
        Me.ahc_lab.Location = New System.Drawing.Point(8, 283)
        Me.ahc_lab.Name = "ahc_lab"
        Me.ahc_lab.Size = New System.Drawing.Size(318, 17)
        Me.ahc_lab.Text = "Height/Canopy: height up to (m), spread above (m)"
        '
        'hc_val1
        '
        Me.hc_val1.Maximum = New Decimal(New Integer() {32767, 0, 0, 0})
        Me.hc_val1.Location = New System.Drawing.Point(330, 280)
        Me.hc_val1.Name = "hc_val1"
        Me.hc_val1.Size = New System.Drawing.Size(64, 20)
        '
        'hc_val2
        '
        Me.hc_val2.Maximum = New Decimal(New Integer() {32767, 0, 0, 0})
        Me.hc_val2.Location = New System.Drawing.Point(398, 280)
        Me.hc_val2.Name = "hc_val2"
        Me.hc_val2.Size = New System.Drawing.Size(64, 20)
        '
        'adk_lab
        '
        Me.adk_lab.Location = New System.Drawing.Point(8, 310)
        Me.adk_lab.Name = "adk_lab"
        Me.adk_lab.Size = New System.Drawing.Size(318, 17)
        Me.adk_lab.Text = "Diameter/Category: A or B, diameter below (mm)"
        '
        'dk_val1
        '
        Me.dk_val1.Maximum = New Decimal(New Integer() {32767, 0, 0, 0})
        Me.dk_val1.Location = New System.Drawing.Point(330, 307)
        Me.dk_val1.Name = "dk_val1"
        Me.dk_val1.Size = New System.Drawing.Size(64, 20)
        '
        'ad_lab
        '
        Me.ad_lab.Location = New System.Drawing.Point(8, 337)
        Me.ad_lab.Name = "ad_lab"
        Me.ad_lab.Size = New System.Drawing.Size(318, 17)
        Me.ad_lab.Text = "Diameter: diameter below (mm)"
        '
        'd_val1
        '
        Me.d_val1.Maximum = New Decimal(New Integer() {32767, 0, 0, 0})
        Me.d_val1.Location = New System.Drawing.Point(330, 334)
        Me.d_val1.Name = "d_val1"
        Me.d_val1.Size = New System.Drawing.Size(64, 20)
        '
        'cat_lab1
        '
        Me.cat_lab1.Location = New System.Drawing.Point(60, 9)
        Me.cat_lab1.Name = "cat_lab1"
        Me.cat_lab1.Size = New System.Drawing.Size(80, 17)
        Me.cat_lab1.Text = "Short Name"
        '
        'cat_lab2
        '
        Me.cat_lab2.Location = New System.Drawing.Point(150, 9)
        Me.cat_lab2.Name = "cat_lab2"
        Me.cat_lab2.Size = New System.Drawing.Size(150, 17)
        Me.cat_lab2.Text = "Names"
        '
        'cat_lab3
        '
        Me.cat_lab3.Location = New System.Drawing.Point(310, 9)
        Me.cat_lab3.Name = "cat_lab3"
        Me.cat_lab3.Size = New System.Drawing.Size(140, 17)
        Me.cat_lab3.Text = "Symbol"
        '
        'cat_lab4
        '
        Me.cat_lab4.Location = New System.Drawing.Point(450, 9)
        Me.cat_lab4.Name = "cat_lab4"
        Me.cat_lab4.Size = New System.Drawing.Size(40, 17)
        Me.cat_lab4.Text = "RPA"
        '
        'cat_h1
        '
        Me.cat_h1.BackColor = System.Drawing.SystemColors.Info
        Me.cat_h1.Font = New System.Drawing.Font("Microsoft Sans Serif", 8.25!, System.Drawing.FontStyle.Regular, System.Drawing.GraphicsUnit.Point, CType(0, Byte))
        Me.cat_h1.TabStop = False
        Me.cat_h1.Tag = "pref_9"
        Me.cat_h1.UseVisualStyleBackColor = False
        Me.cat_h1.Location = New System.Drawing.Point(120, 6)
        Me.cat_h1.Name = "cat_h1"
        Me.cat_h1.Size = New System.Drawing.Size(16, 20)
        Me.cat_h1.Text = "?"
        '
        'cat_h2
        '
        Me.cat_h2.BackColor = System.Drawing.SystemColors.Info
        Me.cat_h2.Font = New System.Drawing.Font("Microsoft Sans Serif", 8.25!, System.Drawing.FontStyle.Regular, System.Drawing.GraphicsUnit.Point, CType(0, Byte))
        Me.cat_h2.TabStop = False
        Me.cat_h2.Tag = "pref_16"
        Me.cat_h2.UseVisualStyleBackColor = False
        Me.cat_h2.Location = New System.Drawing.Point(486, 6)
        Me.cat_h2.Name = "cat_h2"
        Me.cat_h2.Size = New System.Drawing.Size(16, 20)
        Me.cat_h2.Text = "?"
        '
        'cat1_lab
        '
        Me.cat1_lab.Location = New System.Drawing.Point(8, 33)
        Me.cat1_lab.Name = "cat1_lab"
        Me.cat1_lab.Size = New System.Drawing.Size(50, 17)
        Me.cat1_lab.Text = "1:"
        '
        'ct1_tb
        '
        Me.ct1_tb.Location = New System.Drawing.Point(60, 30)
        Me.ct1_tb.Name = "ct1_tb"
        Me.ct1_tb.Size = New System.Drawing.Size(80, 20)
        '
        'cn1_tb
        '
        Me.cn1_tb.Location = New System.Drawing.Point(150, 30)
        Me.cn1_tb.Name = "cn1_tb"
        Me.cn1_tb.Size = New System.Drawing.Size(150, 20)
        '
        'cs1_co
        '
        Me.cs1_co.DropDownStyle = System.Windows.Forms.ComboBoxStyle.DropDownList
        Me.cs1_co.FormattingEnabled = True
        Me.cs1_co.Location = New System.Drawing.Point(310, 30)
        Me.cs1_co.Name = "cs1_co"
        Me.cs1_co.Size = New System.Drawing.Size(130, 21)
        '
        'cr1_cb
        '
        Me.cr1_cb.Location = New System.Drawing.Point(456, 30)
        Me.cr1_cb.Name = "cr1_cb"
        Me.cr1_cb.Size = New System.Drawing.Size(20, 20)
        '
        'cat2_lab
        '
        Me.cat2_lab.Location = New System.Drawing.Point(8, 59)
        Me.cat2_lab.Name = "cat2_lab"
        Me.cat2_lab.Size = New System.Drawing.Size(50, 17)
        Me.cat2_lab.Text = "2:"
        '
        'ct2_tb
        '
        Me.ct2_tb.Location = New System.Drawing.Point(60, 56)
        Me.ct2_tb.Name = "ct2_tb"
        Me.ct2_tb.Size = New System.Drawing.Size(80, 20)
        '
        'cn2_tb
        '
        Me.cn2_tb.Location = New System.Drawing.Point(150, 56)
        Me.cn2_tb.Name = "cn2_tb"
        Me.cn2_tb.Size = New System.Drawing.Size(150, 20)
        '
        'cs2_co
        '
        Me.cs2_co.DropDownStyle = System.Windows.Forms.ComboBoxStyle.DropDownList
        Me.cs2_co.FormattingEnabled = True
        Me.cs2_co.Location = New System.Drawing.Point(310, 56)
        Me.cs2_co.Name = "cs2_co"
        Me.cs2_co.Size = New System.Drawing.Size(130, 21)
        '
        'cr2_cb
        '
        Me.cr2_cb.Location = New System.Drawing.Point(456, 56)
        Me.cr2_cb.Name = "cr2_cb"
        Me.cr2_cb.Size = New System.Drawing.Size(20, 20)
        '
        'cat3_lab
        '
        Me.cat3_lab.Location = New System.Drawing.Point(8, 85)
        Me.cat3_lab.Name = "cat3_lab"
        Me.cat3_lab.Size = New System.Drawing.Size(50, 17)
        Me.cat3_lab.Text = "3:"
        '
        'ct3_tb
        '
        Me.ct3_tb.Location = New System.Drawing.Point(60, 82)
        Me.ct3_tb.Name = "ct3_tb"
        Me.ct3_tb.Size = New System.Drawing.Size(80, 20)
        '
        'cn3_tb
        '
        Me.cn3_tb.Location = New System.Drawing.Point(150, 82)
        Me.cn3_tb.Name = "cn3_tb"
        Me.cn3_tb.Size = New System.Drawing.Size(150, 20)
        '
        'cs3_co
        '
        Me.cs3_co.DropDownStyle = System.Windows.Forms.ComboBoxStyle.DropDownList
        Me.cs3_co.FormattingEnabled = True
        Me.cs3_co.Location = New System.Drawing.Point(310, 82)
        Me.cs3_co.Name = "cs3_co"
        Me.cs3_co.Size = New System.Drawing.Size(130, 21)
        '
        'cr3_cb
        '
        Me.cr3_cb.Location = New System.Drawing.Point(456, 82)
        Me.cr3_cb.Name = "cr3_cb"
        Me.cr3_cb.Size = New System.Drawing.Size(20, 20)
        '
        'cat4_lab
        '
        Me.cat4_lab.Location = New System.Drawing.Point(8, 111)
        Me.cat4_lab.Name = "cat4_lab"
        Me.cat4_lab.Size = New System.Drawing.Size(50, 17)
        Me.cat4_lab.Text = "4:"
        '
        'ct4_tb
        '
        Me.ct4_tb.Location = New System.Drawing.Point(60, 108)
        Me.ct4_tb.Name = "ct4_tb"
        Me.ct4_tb.Size = New System.Drawing.Size(80, 20)
        '
        'cn4_tb
        '
        Me.cn4_tb.Location = New System.Drawing.Point(150, 108)
        Me.cn4_tb.Name = "cn4_tb"
        Me.cn4_tb.Size = New System.Drawing.Size(150, 20)
        '
        'cs4_co
        '
        Me.cs4_co.DropDownStyle = System.Windows.Forms.ComboBoxStyle.DropDownList
        Me.cs4_co.FormattingEnabled = True
        Me.cs4_co.Location = New System.Drawing.Point(310, 108)
        Me.cs4_co.Name = "cs4_co"
        Me.cs4_co.Size = New System.Drawing.Size(130, 21)
        '
        'cr4_cb
        '
        Me.cr4_cb.Location = New System.Drawing.Point(456, 108)
        Me.cr4_cb.Name = "cr4_cb"
        Me.cr4_cb.Size = New System.Drawing.Size(20, 20)
        '
        'cat5_lab
        '
        Me.cat5_lab.Location = New System.Drawing.Point(8, 137)
        Me.cat5_lab.Name = "cat5_lab"
        Me.cat5_lab.Size = New System.Drawing.Size(50, 17)
        Me.cat5_lab.Text = "5:"
        '
        'ct5_tb
        '
        Me.ct5_tb.Location = New System.Drawing.Point(60, 134)
        Me.ct5_tb.Name = "ct5_tb"
        Me.ct5_tb.Size = New System.Drawing.Size(80, 20)
        '
        'cn5_tb
        '
        Me.cn5_tb.Location = New System.Drawing.Point(150, 134)
        Me.cn5_tb.Name = "cn5_tb"
        Me.cn5_tb.Size = New System.Drawing.Size(150, 20)
        '
        'cs5_co
        '
        Me.cs5_co.DropDownStyle = System.Windows.Forms.ComboBoxStyle.DropDownList
        Me.cs5_co.FormattingEnabled = True
        Me.cs5_co.Location = New System.Drawing.Point(310, 134)
        Me.cs5_co.Name = "cs5_co"
        Me.cs5_co.Size = New System.Drawing.Size(130, 21)
        '
        'cr5_cb
        '
        Me.cr5_cb.Location = New System.Drawing.Point(456, 134)
        Me.cr5_cb.Name = "cr5_cb"
        Me.cr5_cb.Size = New System.Drawing.Size(20, 20)
        '
        'rb_lab1
        '
        Me.rb_lab1.Location = New System.Drawing.Point(8, 175)
        Me.rb_lab1.Name = "rb_lab1"
        Me.rb_lab1.Size = New System.Drawing.Size(200, 17)
        Me.rb_lab1.Text = "RPA Radius = Diameter x"
        '
        'rb_lab2
        '
        Me.rb_lab2.Location = New System.Drawing.Point(300, 175)
        Me.rb_lab2.Name = "rb_lab2"
        Me.rb_lab2.Size = New System.Drawing.Size(90, 17)
        Me.rb_lab2.Text = "limited at (m)"
        '
        'rb_lab3
        '
        Me.rb_lab3.Location = New System.Drawing.Point(8, 199)
        Me.rb_lab3.Name = "rb_lab3"
        Me.rb_lab3.Size = New System.Drawing.Size(120, 17)
        Me.rb_lab3.Text = "Single Stem:"
        '
        'rb_lab4
        '
        Me.rb_lab4.Location = New System.Drawing.Point(8, 223)
        Me.rb_lab4.Name = "rb_lab4"
        Me.rb_lab4.Size = New System.Drawing.Size(120, 17)
        Me.rb_lab4.Text = "Multiple Stems:"
        '
        'rb00
        '
        Me.rb00.Maximum = New Decimal(New Integer() {1000, 0, 0, 0})
        Me.rb00.DecimalPlaces = 2
        Me.rb00.Location = New System.Drawing.Point(150, 196)
        Me.rb00.Name = "rb00"
        Me.rb00.Size = New System.Drawing.Size(64, 20)
        '
        'rb01
        '
        Me.rb01.Maximum = New Decimal(New Integer() {1000, 0, 0, 0})
        Me.rb01.DecimalPlaces = 2
        Me.rb01.Location = New System.Drawing.Point(300, 196)
        Me.rb01.Name = "rb01"
        Me.rb01.Size = New System.Drawing.Size(64, 20)
        '
        'rb02
        '
        Me.rb02.Maximum = New Decimal(New Integer() {1000, 0, 0, 0})
        Me.rb02.DecimalPlaces = 2
        Me.rb02.Location = New System.Drawing.Point(380, 196)
        Me.rb02.Name = "rb02"
        Me.rb02.Size = New System.Drawing.Size(64, 20)
        '
        'rb10
        '
        Me.rb10.Maximum = New Decimal(New Integer() {1000, 0, 0, 0})
        Me.rb10.DecimalPlaces = 2
        Me.rb10.Location = New System.Drawing.Point(150, 220)
        Me.rb10.Name = "rb10"
        Me.rb10.Size = New System.Drawing.Size(64, 20)
        '
        'rb11
        '
        Me.rb11.Maximum = New Decimal(New Integer() {1000, 0, 0, 0})
        Me.rb11.DecimalPlaces = 2
        Me.rb11.Location = New System.Drawing.Point(300, 220)
        Me.rb11.Name = "rb11"
        Me.rb11.Size = New System.Drawing.Size(64, 20)
        '
        'rb12
        '
        Me.rb12.Maximum = New Decimal(New Integer() {1000, 0, 0, 0})
        Me.rb12.DecimalPlaces = 2
        Me.rb12.Location = New System.Drawing.Point(380, 220)
        Me.rb12.Name = "rb12"
        Me.rb12.Size = New System.Drawing.Size(64, 20)
        '
        'rb_lab5
        '
        Me.rb_lab5.Location = New System.Drawing.Point(380, 175)
        Me.rb_lab5.Name = "rb_lab5"
        Me.rb_lab5.Size = New System.Drawing.Size(90, 17)
        Me.rb_lab5.Text = "becomes (m)"
        '
        'acpd_cb
        '
        Me.acpd_cb.Location = New System.Drawing.Point(12, 252)
        Me.acpd_cb.Name = "acpd_cb"
        Me.acpd_cb.Size = New System.Drawing.Size(400, 20)
        Me.acpd_cb.Text = "Calculate the RPA Automatically"
        '
        'cat_h3
        '
        Me.cat_h3.BackColor = System.Drawing.SystemColors.Info
        Me.cat_h3.Font = New System.Drawing.Font("Microsoft Sans Serif", 8.25!, System.Drawing.FontStyle.Regular, System.Drawing.GraphicsUnit.Point, CType(0, Byte))
        Me.cat_h3.TabStop = False
        Me.cat_h3.Tag = "pref_15"
        Me.cat_h3.UseVisualStyleBackColor = False
        Me.cat_h3.Location = New System.Drawing.Point(470, 252)
        Me.cat_h3.Name = "cat_h3"
        Me.cat_h3.Size = New System.Drawing.Size(16, 20)
        Me.cat_h3.Text = "?"
        '
        'ws_lab
        '
        Me.ws_lab.Location = New System.Drawing.Point(12, 287)
        Me.ws_lab.Name = "ws_lab"
        Me.ws_lab.Size = New System.Drawing.Size(230, 17)
        Me.ws_lab.Text = "RPA Base Circle 2 Offset (mm):"
        '
        'ws_val
        '
        Me.ws_val.Maximum = New Decimal(New Integer() {100000, 0, 0, 0})
        Me.ws_val.Location = New System.Drawing.Point(250, 284)
        Me.ws_val.Name = "ws_val"
        Me.ws_val.Size = New System.Drawing.Size(80, 20)
        '
        'cat_h4
        '
        Me.cat_h4.BackColor = System.Drawing.SystemColors.Info
        Me.cat_h4.Font = New System.Drawing.Font("Microsoft Sans Serif", 8.25!, System.Drawing.FontStyle.Regular, System.Drawing.GraphicsUnit.Point, CType(0, Byte))
        Me.cat_h4.TabStop = False
        Me.cat_h4.Tag = "base_2"
        Me.cat_h4.UseVisualStyleBackColor = False
        Me.cat_h4.Location = New System.Drawing.Point(470, 284)
        Me.cat_h4.Name = "cat_h4"
        Me.cat_h4.Size = New System.Drawing.Size(16, 20)
        Me.cat_h4.Text = "?"
        '
        'es_lb
        '
        Me.es_lb.FormattingEnabled = True
        Me.es_lb.Location = New System.Drawing.Point(12, 12)
        Me.es_lb.Name = "es_lb"
        Me.es_lb.Size = New System.Drawing.Size(300, 240)
        '
        'es_up
        '
        Me.es_up.UseVisualStyleBackColor = True
        Me.es_up.Location = New System.Drawing.Point(324, 12)
        Me.es_up.Name = "es_up"
        Me.es_up.Size = New System.Drawing.Size(75, 24)
        Me.es_up.Text = "Up"
        '
        'es_dn
        '
        Me.es_dn.UseVisualStyleBackColor = True
        Me.es_dn.Location = New System.Drawing.Point(324, 42)
        Me.es_dn.Name = "es_dn"
        Me.es_dn.Size = New System.Drawing.Size(75, 24)
        Me.es_dn.Text = "Down"
        '
        'es_h
        '
        Me.es_h.BackColor = System.Drawing.SystemColors.Info
        Me.es_h.Font = New System.Drawing.Font("Microsoft Sans Serif", 8.25!, System.Drawing.FontStyle.Regular, System.Drawing.GraphicsUnit.Point, CType(0, Byte))
        Me.es_h.TabStop = False
        Me.es_h.Tag = "escrn_prefs"
        Me.es_h.UseVisualStyleBackColor = False
        Me.es_h.Location = New System.Drawing.Point(470, 12)
        Me.es_h.Name = "es_h"
        Me.es_h.Size = New System.Drawing.Size(16, 20)
        Me.es_h.Text = "?"
        '
        'nm_lb
        '
        Me.nm_lb.FormattingEnabled = True
        Me.nm_lb.Sorted = True
        Me.nm_lb.Location = New System.Drawing.Point(12, 12)
        Me.nm_lb.Name = "nm_lb"
        Me.nm_lb.Size = New System.Drawing.Size(486, 238)
        '
        'nm_lab1
        '
        Me.nm_lab1.Location = New System.Drawing.Point(12, 265)
        Me.nm_lab1.Name = "nm_lab1"
        Me.nm_lab1.Size = New System.Drawing.Size(100, 17)
        Me.nm_lab1.Text = "Latin Name:"
        '
        'nm_latin
        '
        Me.nm_latin.Location = New System.Drawing.Point(120, 262)
        Me.nm_latin.Name = "nm_latin"
        Me.nm_latin.Size = New System.Drawing.Size(280, 20)
        '
        'nm_lab2
        '
        Me.nm_lab2.Location = New System.Drawing.Point(12, 291)
        Me.nm_lab2.Name = "nm_lab2"
        Me.nm_lab2.Size = New System.Drawing.Size(100, 17)
        Me.nm_lab2.Text = "Common Name:"
        '
        'nm_common
        '
        Me.nm_common.Location = New System.Drawing.Point(120, 288)
        Me.nm_common.Name = "nm_common"
        Me.nm_common.Size = New System.Drawing.Size(280, 20)
        '
        'nm_lab3
        '
        Me.nm_lab3.Location = New System.Drawing.Point(12, 317)
        Me.nm_lab3.Name = "nm_lab3"
        Me.nm_lab3.Size = New System.Drawing.Size(100, 17)
        Me.nm_lab3.Text = "Abbreviation:"
        '
        'nm_abba
        '
        Me.nm_abba.Location = New System.Drawing.Point(120, 314)
        Me.nm_abba.Name = "nm_abba"
        Me.nm_abba.Size = New System.Drawing.Size(100, 20)
        '
        'nm_add
        '
        Me.nm_add.UseVisualStyleBackColor = True
        Me.nm_add.Location = New System.Drawing.Point(420, 262)
        Me.nm_add.Name = "nm_add"
        Me.nm_add.Size = New System.Drawing.Size(75, 24)
        Me.nm_add.Text = "Add"
        '
        'nm_del
        '
        Me.nm_del.UseVisualStyleBackColor = True
        Me.nm_del.Location = New System.Drawing.Point(420, 292)
        Me.nm_del.Name = "nm_del"
        Me.nm_del.Size = New System.Drawing.Size(75, 24)
        Me.nm_del.Text = "Delete"
        '
        'main_prefs
        '
        Me.AcceptButton = Me.ok_but
        Me.AutoScaleDimensions = New System.Drawing.SizeF(6.0!, 13.0!)
        Me.AutoScaleMode = System.Windows.Forms.AutoScaleMode.Font
        Me.CancelButton = Me.can_but
        Me.ClientSize = New System.Drawing.Size(528, 442)
        Me.Controls.Add(Me.can_but)
        Me.Controls.Add(Me.ok_but)
        Me.Controls.Add(Me.tc)
        Me.FormBorderStyle = System.Windows.Forms.FormBorderStyle.FixedDialog
        Me.MaximizeBox = False
        Me.MinimizeBox = False
        Me.Name = "main_prefs"
        Me.ShowInTaskbar = False
        Me.StartPosition = System.Windows.Forms.FormStartPosition.CenterParent
        Me.Text = "Program Settings"
        CType(Me.hgt_lo, System.ComponentModel.ISupportInitialize).EndInit()
        CType(Me.hgt_hi, System.ComponentModel.ISupportInitialize).EndInit()
        CType(Me.lwh_lo, System.ComponentModel.ISupportInitialize).EndInit()
        CType(Me.lwh_hi, System.ComponentModel.ISupportInitialize).EndInit()
        CType(Me.dia_lo, System.ComponentModel.ISupportInitialize).EndInit()
        CType(Me.dia_hi, System.ComponentModel.ISupportInitialize).EndInit()
        CType(Me.can_lo, System.ComponentModel.ISupportInitialize).EndInit()
        CType(Me.can_hi, System.ComponentModel.ISupportInitialize).EndInit()
        CType(Me.rpr_lo, System.ComponentModel.ISupportInitialize).EndInit()
        CType(Me.rpr_hi, System.ComponentModel.ISupportInitialize).EndInit()
        CType(Me.ec_val, System.ComponentModel.ISupportInitialize).EndInit()
        CType(Me.uc_val, System.ComponentModel.ISupportInitialize).EndInit()
        CType(Me.xyp_val, System.ComponentModel.ISupportInitialize).EndInit()
        CType(Me.dh_val1, System.ComponentModel.ISupportInitialize).EndInit()
        CType(Me.dh_val2, System.ComponentModel.ISupportInitialize).EndInit()
        CType(Me.dh_val3, System.ComponentModel.ISupportInitialize).EndInit()
        CType(Me.dh_val4, System.ComponentModel.ISupportInitialize).EndInit()
        CType(Me.dc_val1, System.ComponentModel.ISupportInitialize).EndInit()
        CType(Me.dc_val2, System.ComponentModel.ISupportInitialize).EndInit()
        CType(Me.dc_val3, System.ComponentModel.ISupportInitialize).EndInit()
        CType(Me.dc_val4, System.ComponentModel.ISupportInitialize).EndInit()
        CType(Me.da_val1, System.ComponentModel.ISupportInitialize).EndInit()
        CType(Me.da_val2, System.ComponentModel.ISupportInitialize).EndInit()
        CType(Me.ha_val1, System.ComponentModel.ISupportInitialize).EndInit()
        CType(Me.hc_val1, System.ComponentModel.ISupportInitialize).EndInit()
        CType(Me.hc_val2, System.ComponentModel.ISupportInitialize).EndInit()
        CType(Me.dk_val1, System.ComponentModel.ISupportInitialize).EndInit()
        CType(Me.d_val1, System.ComponentModel.ISupportInitialize).EndInit()
        CType(Me.rb00, System.ComponentModel.ISupportInitialize).EndInit()
        CType(Me.rb01, System.ComponentModel.ISupportInitialize).EndInit()
        CType(Me.rb02, System.ComponentModel.ISupportInitialize).EndInit()
        CType(Me.rb10, System.ComponentModel.ISupportInitialize).EndInit()
        CType(Me.rb11, System.ComponentModel.ISupportInitialize).EndInit()
        CType(Me.rb12, System.ComponentModel.ISupportInitialize).EndInit()
        CType(Me.ws_val, System.ComponentModel.ISupportInitialize).EndInit()
        Me.tc.ResumeLayout(False)
        Me.gen_page.ResumeLayout(False)
        Me.gen_page.PerformLayout()
        Me.ec_page.ResumeLayout(False)
        Me.ec_page.PerformLayout()
        Me.ana_page.ResumeLayout(False)
        Me.ana_page.PerformLayout()
        Me.cat_page.ResumeLayout(False)
        Me.cat_page.PerformLayout()
        Me.es_page.ResumeLayout(False)
        Me.es_page.PerformLayout()
        Me.nam_page.ResumeLayout(False)
        Me.nam_page.PerformLayout()
        Me.ResumeLayout(False)

    End Sub
    Friend WithEvents tc As System.Windows.Forms.TabControl
    Friend WithEvents gen_page As System.Windows.Forms.TabPage
    Friend WithEvents ec_page As System.Windows.Forms.TabPage
    Friend WithEvents ana_page As System.Windows.Forms.TabPage
    Friend WithEvents cat_page As System.Windows.Forms.TabPage
    Friend WithEvents es_page As System.Windows.Forms.TabPage
    Friend WithEvents nam_page As System.Windows.Forms.TabPage
    Friend WithEvents ok_but As System.Windows.Forms.Button
    Friend WithEvents can_but As System.Windows.Forms.Button
    Friend WithEvents tag_cb As System.Windows.Forms.CheckBox
    Friend WithEvents smd_cb As System.Windows.Forms.CheckBox
    Friend WithEvents gen_h1 As System.Windows.Forms.Button
    Friend WithEvents font_lab As System.Windows.Forms.Label
    Friend WithEvents font_co As System.Windows.Forms.ComboBox
    Friend WithEvents uhwh_cb As System.Windows.Forms.CheckBox
    Friend WithEvents uhcs_cb As System.Windows.Forms.CheckBox
    Friend WithEvents gen_h2 As System.Windows.Forms.Button
    Friend WithEvents acuha_lab As System.Windows.Forms.Label
    Friend WithEvents acuha_co As System.Windows.Forms.ComboBox
    Friend WithEvents gen_h3 As System.Windows.Forms.Button
    Friend WithEvents acuca_lab As System.Windows.Forms.Label
    Friend WithEvents acuca_co As System.Windows.Forms.ComboBox
    Friend WithEvents gen_h4 As System.Windows.Forms.Button
    Friend WithEvents psett_cb As System.Windows.Forms.CheckBox
    Friend WithEvents usn_cb As System.Windows.Forms.CheckBox
    Friend WithEvents gen_h5 As System.Windows.Forms.Button
    Friend WithEvents uf_lab As System.Windows.Forms.Label
    Friend WithEvents gen_h6 As System.Windows.Forms.Button
    Friend WithEvents uf1_tb As System.Windows.Forms.TextBox
    Friend WithEvents uf2_tb As System.Windows.Forms.TextBox
    Friend WithEvents uf3_tb As System.Windows.Forms.TextBox
    Friend WithEvents ec_lab1 As System.Windows.Forms.Label
    Friend WithEvents ec_lab2 As System.Windows.Forms.Label
    Friend WithEvents ec_h1 As System.Windows.Forms.Button
    Friend WithEvents hgt_lab As System.Windows.Forms.Label
    Friend WithEvents hgt_lo As System.Windows.Forms.NumericUpDown
    Friend WithEvents hgt_hi As System.Windows.Forms.NumericUpDown
    Friend WithEvents lwh_lab As System.Windows.Forms.Label
    Friend WithEvents lwh_lo As System.Windows.Forms.NumericUpDown
    Friend WithEvents lwh_hi As System.Windows.Forms.NumericUpDown
    Friend WithEvents dia_lab As System.Windows.Forms.Label
    Friend WithEvents dia_lo As System.Windows.Forms.NumericUpDown
    Friend WithEvents dia_hi As System.Windows.Forms.NumericUpDown
    Friend WithEvents can_lab As System.Windows.Forms.Label
    Friend WithEvents can_lo As System.Windows.Forms.NumericUpDown
    Friend WithEvents can_hi As System.Windows.Forms.NumericUpDown
    Friend WithEvents rpr_lab As System.Windows.Forms.Label
    Friend WithEvents rpr_lo As System.Windows.Forms.NumericUpDown
    Friend WithEvents rpr_hi As System.Windows.Forms.NumericUpDown
    Friend WithEvents ec_h2 As System.Windows.Forms.Button
    Friend WithEvents age_lab As System.Windows.Forms.Label
    Friend WithEvents age_tb As System.Windows.Forms.TextBox
    Friend WithEvents le_lab As System.Windows.Forms.Label
    Friend WithEvents le_tb As System.Windows.Forms.TextBox
    Friend WithEvents pc_lab As System.Windows.Forms.Label
    Friend WithEvents pc_tb As System.Windows.Forms.TextBox
    Friend WithEvents aec_lab As System.Windows.Forms.Label
    Friend WithEvents ec_val As System.Windows.Forms.NumericUpDown
    Friend WithEvents ana_h1 As System.Windows.Forms.Button
    Friend WithEvents auc_lab As System.Windows.Forms.Label
    Friend WithEvents uc_val As System.Windows.Forms.NumericUpDown
    Friend WithEvents ana_h2 As System.Windows.Forms.Button
    Friend WithEvents axyp_lab As System.Windows.Forms.Label
    Friend WithEvents xyp_val As System.Windows.Forms.NumericUpDown
    Friend WithEvents ana_h3 As System.Windows.Forms.Button
    Friend WithEvents adh1_lab As System.Windows.Forms.Label
    Friend WithEvents dh_val1 As System.Windows.Forms.NumericUpDown
    Friend WithEvents dh_val2 As System.Windows.Forms.NumericUpDown
    Friend WithEvents adh2_lab As System.Windows.Forms.Label
    Friend WithEvents dh_val3 As System.Windows.Forms.NumericUpDown
    Friend WithEvents dh_val4 As System.Windows.Forms.NumericUpDown
    Friend WithEvents adc1_lab As System.Windows.Forms.Label
    Friend WithEvents dc_val1 As System.Windows.Forms.NumericUpDown
    Friend WithEvents dc_val2 As System.Windows.Forms.NumericUpDown
    Friend WithEvents adc2_lab As System.Windows.Forms.Label
    Friend WithEvents dc_val3 As System.Windows.Forms.NumericUpDown
    Friend WithEvents dc_val4 As System.Windows.Forms.NumericUpDown
    Friend WithEvents ada1_lab As System.Windows.Forms.Label
    Friend WithEvents da_val1 As System.Windows.Forms.NumericUpDown
    Friend WithEvents ada2_lab As System.Windows.Forms.Label
    Friend WithEvents da_val2 As System.Windows.Forms.NumericUpDown
    Friend WithEvents aha_lab As System.Windows.Forms.Label
    Friend WithEvents ha_val1 As System.Windows.Forms.NumericUpDown
    Friend WithEvents ahc_lab As System.Windows.Forms.Label
    Friend WithEvents hc_val1 As System.Windows.Forms.NumericUpDown
    Friend WithEvents hc_val2 As System.Windows.Forms.NumericUpDown
    Friend WithEvents adk_lab As System.Windows.Forms.Label
    Friend WithEvents dk_val1 As System.Windows.Forms.NumericUpDown
    Friend WithEvents ad_lab As System.Windows.Forms.Label
    Friend WithEvents d_val1 As System.Windows.Forms.NumericUpDown
    Friend WithEvents cat_lab1 As System.Windows.Forms.Label
    Friend WithEvents cat_lab2 As System.Windows.Forms.Label
    Friend WithEvents cat_lab3 As System.Windows.Forms.Label
    Friend WithEvents cat_lab4 As System.Windows.Forms.Label
    Friend WithEvents cat_h1 As System.Windows.Forms.Button
    Friend WithEvents cat_h2 As System.Windows.Forms.Button
    Friend WithEvents cat1_lab As System.Windows.Forms.Label
    Friend WithEvents ct1_tb As System.Windows.Forms.TextBox
    Friend WithEvents cn1_tb As System.Windows.Forms.TextBox
    Friend WithEvents cs1_co As System.Windows.Forms.ComboBox
    Friend WithEvents cr1_cb As System.Windows.Forms.CheckBox
    Friend WithEvents cat2_lab As System.Windows.Forms.Label
    Friend WithEvents ct2_tb As System.Windows.Forms.TextBox
    Friend WithEvents cn2_tb As System.Windows.Forms.TextBox
    Friend WithEvents cs2_co As System.Windows.Forms.ComboBox
    Friend WithEvents cr2_cb As System.Windows.Forms.CheckBox
    Friend WithEvents cat3_lab As System.Windows.Forms.Label
    Friend WithEvents ct3_tb As System.Windows.Forms.TextBox
    Friend WithEvents cn3_tb As System.Windows.Forms.TextBox
    Friend WithEvents cs3_co As System.Windows.Forms.ComboBox
    Friend WithEvents cr3_cb As System.Windows.Forms.CheckBox
    Friend WithEvents cat4_lab As System.Windows.Forms.Label
    Friend WithEvents ct4_tb As System.Windows.Forms.TextBox
    Friend WithEvents cn4_tb As System.Windows.Forms.TextBox
    Friend WithEvents cs4_co As System.Windows.Forms.ComboBox
    Friend WithEvents cr4_cb As System.Windows.Forms.CheckBox
    Friend WithEvents cat5_lab As System.Windows.Forms.Label
    Friend WithEvents ct5_tb As System.Windows.Forms.TextBox
    Friend WithEvents cn5_tb As System.Windows.Forms.TextBox
    Friend WithEvents cs5_co As System.Windows.Forms.ComboBox
    Friend WithEvents cr5_cb As System.Windows.Forms.CheckBox
    Friend WithEvents rb_lab1 As System.Windows.Forms.Label
    Friend WithEvents rb_lab2 As System.Windows.Forms.Label
    Friend WithEvents rb_lab3 As System.Windows.Forms.Label
    Friend WithEvents rb_lab4 As System.Windows.Forms.Label
    Friend WithEvents rb00 As System.Windows.Forms.NumericUpDown
    Friend WithEvents rb01 As System.Windows.Forms.NumericUpDown
    Friend WithEvents rb02 As System.Windows.Forms.NumericUpDown
    Friend WithEvents rb10 As System.Windows.Forms.NumericUpDown
    Friend WithEvents rb11 As System.Windows.Forms.NumericUpDown
    Friend WithEvents rb12 As System.Windows.Forms.NumericUpDown
    Friend WithEvents rb_lab5 As System.Windows.Forms.Label
    Friend WithEvents acpd_cb As System.Windows.Forms.CheckBox
    Friend WithEvents cat_h3 As System.Windows.Forms.Button
    Friend WithEvents ws_lab As System.Windows.Forms.Label
    Friend WithEvents ws_val As System.Windows.Forms.NumericUpDown
    Friend WithEvents cat_h4 As System.Windows.Forms.Button
    Friend WithEvents es_lb As System.Windows.Forms.ListBox
    Friend WithEvents es_up As System.Windows.Forms.Button
    Friend WithEvents es_dn As System.Windows.Forms.Button
    Friend WithEvents es_h As System.Windows.Forms.Button
    Friend WithEvents nm_lb As System.Windows.Forms.ListBox
    Friend WithEvents nm_lab1 As System.Windows.Forms.Label
    Friend WithEvents nm_latin As System.Windows.Forms.TextBox
    Friend WithEvents nm_lab2 As System.Windows.Forms.Label
    Friend WithEvents nm_common As System.Windows.Forms.TextBox
    Friend WithEvents nm_lab3 As System.Windows.Forms.Label
    Friend WithEvents nm_abba As System.Windows.Forms.TextBox
    Friend WithEvents nm_add As System.Windows.Forms.Button
    Friend WithEvents nm_del As System.Windows.Forms.Button
End Class
