' Holds the state of a Windows Forms window: Boolean flags, Short-typed sizes and positions, a
' Graphics and Bitmap pair, two sets of Byte index constants, and references to the form's
' controls. The controls are declared WithEvents, so methods of the class can attach to their
' events with Handles clauses. The Imports bring the DateAndTime, Strings, Math, Convert and Array
' members into scope, so they can be called without naming their type.
#Region "Imports"
Imports Microsoft.VisualBasic.DateAndTime
Imports Microsoft.VisualBasic.Strings
Imports System.Math
Imports System.Convert
Imports System.Array
#End Region

Partial Friend Class Form1
    Inherits System.Windows.Forms.Form

#Region "Declarations - Tidy!"
	Friend zooz As Boolean

    Private error_comp As String

    Private error_comp_count As Short

    ''' <summary>
    ''' The trailing As Short applies to both names, so width and height are each Short and can hold
    ''' only -32768 to 32767; a larger value cannot be stored here.
    ''' </summary>
    Private hold_act_width, hold_act_height As Short

    ''' <summary>
    ''' This field sits apart from the control fields below but is also WithEvents, so a Handles
    ''' vt_but clause binds to whatever Button is assigned here, and reassigning the field moves
    ''' those handlers to the new Button.
    ''' </summary>
    Friend WithEvents vt_but As Button

    Private calc_meana_flag As Boolean

    Private row_height As Short

    ''' <summary>
    ''' m_gra and m_bit are Friend, so any code in the same assembly can reach them; both types hold
    ''' unmanaged resources that are released through Dispose.
    ''' </summary>
    Friend m_gra As Graphics

    Friend m_bit As Bitmap

    Private avoid_tcp As Boolean

    ''' <summary>
    ''' The seven dsp_*_poz fields are Short, so each position is limited to the range -32768 to
    ''' 32767.
    ''' </summary>
    Private dsp_e_poz As Short
    Private dsp_d_poz As Short
    Private dsp_s_poz As Short
    Private dsp_s2_poz As Short
    Private dsp_p_poz As Short
    Private dsp_x_poz As Short
    Private dsp_m_poz As Short

    Private dsp_bg_w As Short
    Private dsp_bg_h As Short

    Private yipee As Short

    ''' <summary>
    ''' These three constants form their own zero-based sequence, 0 to 2.
    ''' </summary>
    Private Const edit2_taby As Byte = 0
    Private Const error2_taby As Byte = 1
    Private Const prev2_taby As Byte = 2

    ''' <summary>
    ''' These eight constants form a second zero-based sequence, 0 to 7; its values 0 to 2 repeat
    ''' those of the set above, so a number alone does not show which set it belongs to.
    ''' </summary>
    Private Const details_taby As Byte = 0
    Private Const surv_taby As Byte = 1
    Private Const mark_taby As Byte = 2
    Private Const mod_taby As Byte = 3
    Private Const syst_taby As Byte = 4
    Private Const exp_taby As Byte = 5
    Private Const ana_taby As Byte = 6
    Private Const close_taby As Byte = 7

    Private avoid As Boolean

#End Region

    ''' <summary>
    ''' Components added to this container can be disposed together when the container is disposed.
    ''' </summary>
    Private components As System.ComponentModel.IContainer
    ''' <summary>
    ''' Each control field below is WithEvents, so assigning a new control to it rewires any Handles
    ''' clauses to the new instance.
    ''' </summary>
    Friend WithEvents pb As System.Windows.Forms.PictureBox
    Friend WithEvents sbar As System.Windows.Forms.StatusBar
    Friend WithEvents sbar1 As System.Windows.Forms.StatusBarPanel
    Friend WithEvents sbar2 As System.Windows.Forms.StatusBarPanel
    Friend WithEvents ofd As System.Windows.Forms.OpenFileDialog
    Friend WithEvents sbar3 As System.Windows.Forms.StatusBarPanel
    Friend WithEvents sfd As System.Windows.Forms.SaveFileDialog
    Friend WithEvents tag_tb As System.Windows.Forms.TextBox
    Friend WithEvents jii As System.Windows.Forms.Label
    Friend WithEvents Label9 As System.Windows.Forms.Label
    Friend WithEvents ccb As System.Windows.Forms.Label
    Friend WithEvents Label7 As System.Windows.Forms.Label
    Friend WithEvents Label6 As System.Windows.Forms.Label
    Friend WithEvents Label5 As System.Windows.Forms.Label
    Friend WithEvents Label4 As System.Windows.Forms.Label
    Friend WithEvents Label3 As System.Windows.Forms.Label
    Friend WithEvents Label2 As System.Windows.Forms.Label
    Friend WithEvents tip As System.Windows.Forms.ToolTip
    Friend WithEvents sbar4 As System.Windows.Forms.StatusBarPanel
    Friend WithEvents sbar5 As System.Windows.Forms.StatusBarPanel
    Friend WithEvents sbar6 As System.Windows.Forms.StatusBarPanel
    Friend WithEvents main_pan As System.Windows.Forms.Panel
    Friend WithEvents Label11 As System.Windows.Forms.Label
    Friend WithEvents xp_tb As System.Windows.Forms.TextBox
    Friend WithEvents yp_tb As System.Windows.Forms.TextBox
    Friend WithEvents Label18 As System.Windows.Forms.Label
    Friend WithEvents Label15 As System.Windows.Forms.Label
    Friend WithEvents sclab As System.Windows.Forms.Label
    Friend WithEvents Label17 As System.Windows.Forms.Label
    Friend WithEvents Label19 As System.Windows.Forms.Label
    Friend WithEvents tpo_tb As System.Windows.Forms.TextBox
    Friend WithEvents Label14 As System.Windows.Forms.Label
    Friend WithEvents Label21 As System.Windows.Forms.Label
    Friend WithEvents zpos_lab As System.Windows.Forms.Label
    Friend WithEvents zpos_tb As System.Windows.Forms.TextBox
    Friend WithEvents Label23 As System.Windows.Forms.Label
    Friend WithEvents comm_tb As System.Windows.Forms.TextBox
    Friend WithEvents Label24 As System.Windows.Forms.Label
    Friend WithEvents recc_tb As System.Windows.Forms.TextBox
    Friend WithEvents Label26 As System.Windows.Forms.Label
    Friend WithEvents tcc As System.Windows.Forms.TabControl
    Friend WithEvents pbar As System.Windows.Forms.VScrollBar
    Friend WithEvents hoz_bar As System.Windows.Forms.HScrollBar
    Friend WithEvents TabPage2 As System.Windows.Forms.TabPage
    Friend WithEvents TabPage4 As System.Windows.Forms.TabPage
    Friend WithEvents egp As System.Windows.Forms.Panel
    Friend WithEvents Label27 As System.Windows.Forms.Label
    Friend WithEvents Label32 As System.Windows.Forms.Label
    Friend WithEvents Label33 As System.Windows.Forms.Label
    Friend WithEvents Label34 As System.Windows.Forms.Label
    Friend WithEvents Label39 As System.Windows.Forms.Label
    Friend WithEvents pj_notes As System.Windows.Forms.TextBox
    Friend WithEvents Label38 As System.Windows.Forms.Label
    Friend WithEvents pj_surv As System.Windows.Forms.TextBox
    Friend WithEvents Label37 As System.Windows.Forms.Label
    Friend WithEvents pj_date As System.Windows.Forms.TextBox
    Friend WithEvents Label36 As System.Windows.Forms.Label
    Friend WithEvents pj_job As System.Windows.Forms.TextBox
    Friend WithEvents Label35 As System.Windows.Forms.Label
    Friend WithEvents pj_site As System.Windows.Forms.TextBox
    Friend WithEvents Label40 As System.Windows.Forms.Label
    Friend WithEvents typ_combo As System.Windows.Forms.ComboBox
    Friend WithEvents es_can_pan As System.Windows.Forms.Panel
    Friend WithEvents rpr_def_tb As System.Windows.Forms.TextBox

End Class
