' Declares the controls and a few private state fields of a Windows Forms form, grouped as a
' partial class so they merge with any other Partial Class Form3 declarations into one type. Most
' fields are declared WithEvents, which lets methods attach to their events through Handles
' clauses. The three private value fields and pref_key_layer hold form state of their own and
' start at their type defaults.
Partial Class Form3
    Inherits System.Windows.Forms.Form

    ''' <summary>
    ''' Byte holds 0 to 255 and starts at 0, so any value assigned here outside that range raises an
    ''' overflow rather than wrapping.
    ''' </summary>
    Private last_tc As Byte
    ''' <summary>
    ''' Starts as False until some code assigns it.
    ''' </summary>
    Private p_changes As Boolean
    ''' <summary>
    ''' Short holds -32768 to 32767 and starts at 0; assigning a larger Integer overflows.
    ''' </summary>
    Private last_ds1 As Short

    ''' <summary>
    ''' Because this field is WithEvents, assigning a different Panel to it moves any Handles-based
    ''' handlers from the old object to the new one.
    ''' </summary>
    Friend WithEvents Panel25 As System.Windows.Forms.Panel
    Friend WithEvents Label83 As System.Windows.Forms.Label
    Friend WithEvents Panel29 As System.Windows.Forms.Panel
    Friend WithEvents Label90 As System.Windows.Forms.Label
    Friend WithEvents Label91 As System.Windows.Forms.Label
    ''' <summary>
    ''' TextBox.Text is always a String, so any numeric use of these length fields needs a
    ''' conversion that can fail on empty or non-numeric text.
    ''' </summary>
    Friend WithEvents uch_len As System.Windows.Forms.TextBox
    Friend WithEvents Label93 As System.Windows.Forms.Label
    Friend WithEvents ush_len As System.Windows.Forms.TextBox
    Friend WithEvents Label92 As System.Windows.Forms.Label
    Friend WithEvents esh_len As System.Windows.Forms.TextBox
    Friend WithEvents Label98 As System.Windows.Forms.Label
    Friend WithEvents blh_len As System.Windows.Forms.TextBox
    Friend WithEvents Panel30 As System.Windows.Forms.Panel
    Friend WithEvents Label99 As System.Windows.Forms.Label
    Friend WithEvents ill_cb As System.Windows.Forms.CheckBox
    Friend WithEvents Panel31 As System.Windows.Forms.Panel
    Friend WithEvents aildp As System.Windows.Forms.CheckBox
    Friend WithEvents Button37 As System.Windows.Forms.Button
    Friend WithEvents Button38 As System.Windows.Forms.Button
    ''' <summary>
    ''' After ShowDialog, FileName is meaningful only when the dialog returns DialogResult.OK; a
    ''' cancel leaves whatever FileName held before.
    ''' </summary>
    Friend WithEvents ofd2 As System.Windows.Forms.OpenFileDialog
    Friend WithEvents sfd2 As System.Windows.Forms.SaveFileDialog
    Friend WithEvents TabPage12 As System.Windows.Forms.TabPage
    Friend WithEvents gen_add_cats_num As System.Windows.Forms.CheckBox
    Friend WithEvents sblcc As System.Windows.Forms.CheckBox
    Friend WithEvents Panel34 As System.Windows.Forms.Panel
    Friend WithEvents Button18 As System.Windows.Forms.Button
    Friend WithEvents Label5 As System.Windows.Forms.Label
    ''' <summary>
    ''' RadioButtons with AutoCheck on are mutually exclusive only among siblings in the same parent
    ''' container, so rb_1, rb_1000, rb_pa, rb_mo, rb_100 and rb_10 exclude one another only where
    ''' they share a parent.
    ''' </summary>
    Friend WithEvents rb_1 As System.Windows.Forms.RadioButton
    Friend WithEvents rb_1000 As System.Windows.Forms.RadioButton
    Friend WithEvents Button20 As System.Windows.Forms.Button
    Friend WithEvents rb_pa As System.Windows.Forms.RadioButton
    Friend WithEvents Label4 As System.Windows.Forms.Label
    Friend WithEvents rb_mo As System.Windows.Forms.RadioButton
    Friend WithEvents Panel35 As System.Windows.Forms.Panel
    Friend WithEvents Label105 As System.Windows.Forms.Label
    Friend WithEvents Panel36 As System.Windows.Forms.Panel
    Friend WithEvents Label107 As System.Windows.Forms.Label
    Friend WithEvents agb As System.Windows.Forms.Panel
    Friend WithEvents Label106 As System.Windows.Forms.Label
    Friend WithEvents Panel37 As System.Windows.Forms.Panel
    Friend WithEvents Label111 As System.Windows.Forms.Label
    ''' <summary>
    ''' SelectedIndex is -1 and SelectedItem is Nothing while no entry is chosen, which code reading
    ''' this box must allow for.
    ''' </summary>
    Friend WithEvents so_box As System.Windows.Forms.ComboBox
    Friend WithEvents Panel38 As System.Windows.Forms.Panel
    Friend WithEvents Label112 As System.Windows.Forms.Label
    Friend WithEvents uc_tcp_len As System.Windows.Forms.TextBox
    Friend WithEvents aiul As System.Windows.Forms.CheckBox
    Friend WithEvents Panel39 As System.Windows.Forms.Panel
    Friend WithEvents Label122 As System.Windows.Forms.Label
    Friend WithEvents Button39 As System.Windows.Forms.Button
    Friend WithEvents Panel43 As System.Windows.Forms.Panel
    Friend WithEvents rpa_merge As System.Windows.Forms.RadioButton
    ''' <summary>
    ''' NumericUpDown.Value is a Decimal kept between Minimum and Maximum; setting it outside that
    ''' range throws ArgumentOutOfRangeException.
    ''' </summary>
    Friend WithEvents freq_box As System.Windows.Forms.NumericUpDown
    Friend WithEvents Label127 As System.Windows.Forms.Label
    Friend WithEvents Panel44 As System.Windows.Forms.Panel
    Friend WithEvents Label128 As System.Windows.Forms.Label
    Friend WithEvents Panel45 As System.Windows.Forms.Panel
    Friend WithEvents Panel48 As System.Windows.Forms.Panel
    Friend WithEvents Label131 As System.Windows.Forms.Label
    Friend WithEvents Panel47 As System.Windows.Forms.Panel
    Friend WithEvents Label130 As System.Windows.Forms.Label
    Friend WithEvents Panel46 As System.Windows.Forms.Panel
    Friend WithEvents Label129 As System.Windows.Forms.Label
    Friend WithEvents Label124 As System.Windows.Forms.Label
    Friend WithEvents Panel49 As System.Windows.Forms.Panel
    Friend WithEvents Label133 As System.Windows.Forms.Label
    Friend WithEvents Panel50 As System.Windows.Forms.Panel
    Friend WithEvents Label134 As System.Windows.Forms.Label
    ''' <summary>
    ''' CheckBox.Checked is a Boolean; with ThreeState on, CheckState can also be Indeterminate,
    ''' which Checked reports as True.
    ''' </summary>
    Friend WithEvents ts_cb As System.Windows.Forms.CheckBox
    Friend WithEvents tb_fp As System.Windows.Forms.CheckBox
    Friend WithEvents Panel3 As System.Windows.Forms.Panel
    Friend WithEvents mt_dxf As System.Windows.Forms.CheckBox
    Friend WithEvents spare_1_pb As System.Windows.Forms.Button
    Friend WithEvents key_pb As System.Windows.Forms.Button
    Friend WithEvents Label167 As System.Windows.Forms.Label
    Friend WithEvents rb_100 As System.Windows.Forms.RadioButton
    Friend WithEvents rb_10 As System.Windows.Forms.RadioButton
    Friend WithEvents bl_cbox As System.Windows.Forms.CheckBox
    Friend WithEvents fsb_cbox As System.Windows.Forms.CheckBox
    Friend WithEvents fsb_pb As System.Windows.Forms.Button
    Friend WithEvents fsb_len As System.Windows.Forms.TextBox
    Friend WithEvents Label11 As System.Windows.Forms.Label
    Friend WithEvents dpt_13 As System.Windows.Forms.TextBox
    Friend WithEvents Label14 As System.Windows.Forms.Label
    Friend WithEvents dpt_14 As System.Windows.Forms.TextBox
    Friend WithEvents Label17 As System.Windows.Forms.Label
    Friend WithEvents Button3 As System.Windows.Forms.Button
    Friend WithEvents text_su As System.Windows.Forms.CheckBox
    Friend WithEvents Button9 As System.Windows.Forms.Button
    ''' <summary>
    ''' Starts as Nothing rather than an empty string, so string operations on it before assignment
    ''' need a null check.
    ''' </summary>
    Private pref_key_layer As String

    'Required by the Windows Form Designer
    Private components As System.ComponentModel.IContainer
    Friend WithEvents TabPage1 As System.Windows.Forms.TabPage
    ''' <summary>
    ''' PictureBox holds an Image reference; replacing Image does not dispose the previous image.
    ''' </summary>
    Friend WithEvents sb As System.Windows.Forms.PictureBox
    Friend WithEvents dia_cbox As System.Windows.Forms.CheckBox
    Friend WithEvents cat_cbox As System.Windows.Forms.CheckBox
    Friend WithEvents ocirc_cbox As System.Windows.Forms.CheckBox
    Friend WithEvents nsew_cbox As System.Windows.Forms.CheckBox
    Friend WithEvents TabPage4 As System.Windows.Forms.TabPage
    ''' <summary>
    ''' These TextBoxes, like the other length fields, return their contents as text, so comparisons
    ''' must parse first; "10" sorts before "9" as a string.
    ''' </summary>
    Friend WithEvents ca_len As System.Windows.Forms.TextBox
    Friend WithEvents cb_len As System.Windows.Forms.TextBox
    Friend WithEvents cc_len As System.Windows.Forms.TextBox
    Friend WithEvents cd_len As System.Windows.Forms.TextBox
    Friend WithEvents t_len As System.Windows.Forms.TextBox
    Friend WithEvents Label23 As System.Windows.Forms.Label
    Friend WithEvents Label10 As System.Windows.Forms.Label
    Friend WithEvents Label6 As System.Windows.Forms.Label
    Friend WithEvents Label9 As System.Windows.Forms.Label
    Friend WithEvents Label8 As System.Windows.Forms.Label

End Class
