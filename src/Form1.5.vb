Option Strict Off
Option Explicit On

Partial Friend Class Form1
    Inherits System.Windows.Forms.Form

#Region " Windows Form Designer generated code "

    <System.Diagnostics.DebuggerStepThrough()> Private Sub InitializeComponentPart6()
        Dim resources As System.ComponentModel.ComponentResourceManager = New System.ComponentModel.ComponentResourceManager(GetType(Form1))
        Me.rcr_menu.Size = New System.Drawing.Size(232, 22)
        Me.rcr_menu.Text = "Replace Cursor Row"
        Me.pb_menu.Name = "pb_menu"
        Me.pb_menu.Size = New System.Drawing.Size(232, 22)
        Me.pb_menu.Text = "Paste Below Cursor Row"
        Me.ToolStripSeparator8.Name = "ToolStripSeparator8"
        Me.ToolStripSeparator8.Size = New System.Drawing.Size(229, 6)
        Me.iaf_menu.DropDownItems.AddRange(New System.Windows.Forms.ToolStripItem() {Me.AboveSelectedRowToolStripMenuItem, Me.BelowSelectedRowToolStripMenuItem})
        Me.iaf_menu.Name = "iaf_menu"
        Me.iaf_menu.Size = New System.Drawing.Size(232, 22)
        Me.iaf_menu.Text = "Insert ArborCAD File"
        Me.AboveSelectedRowToolStripMenuItem.Name = "AboveSelectedRowToolStripMenuItem"
        Me.AboveSelectedRowToolStripMenuItem.Size = New System.Drawing.Size(204, 22)
        Me.AboveSelectedRowToolStripMenuItem.Text = "Above  the Cursor Row..."
        Me.BelowSelectedRowToolStripMenuItem.Name = "BelowSelectedRowToolStripMenuItem"
        Me.BelowSelectedRowToolStripMenuItem.Size = New System.Drawing.Size(204, 22)
        Me.BelowSelectedRowToolStripMenuItem.Text = "Below the Cursor Row..."
        Me.ToolStripSeparator9.Name = "ToolStripSeparator9"
        Me.ToolStripSeparator9.Size = New System.Drawing.Size(229, 6)
        Me.dcr_menu.Name = "dcr_menu"
        Me.dcr_menu.Size = New System.Drawing.Size(232, 22)
        Me.dcr_menu.Text = "Delete Selected Rows"
        Me.ToolStripSeparator34.Name = "ToolStripSeparator34"
        Me.ToolStripSeparator34.Size = New System.Drawing.Size(229, 6)
        Me.sel_all_menu.Name = "sel_all_menu"
        Me.sel_all_menu.Size = New System.Drawing.Size(232, 22)
        Me.sel_all_menu.Text = "Select All"
        Me.ToolStripSeparator10.Name = "ToolStripSeparator10"
        Me.ToolStripSeparator10.Size = New System.Drawing.Size(229, 6)
        Me.tp_menu.Name = "tp_menu"
        Me.tp_menu.Size = New System.Drawing.Size(232, 22)
        Me.tp_menu.Text = "Toggle Plot on Selected Rows"
        Me.td_menu.Name = "td_menu"
        Me.td_menu.Size = New System.Drawing.Size(232, 22)
        Me.td_menu.Text = "Disable Selected Rows"
        Me.esr_men.Name = "esr_men"
        Me.esr_men.Size = New System.Drawing.Size(232, 22)
        Me.esr_men.Text = "Enable Selected Rows"
        Me.dcr.Name = "dcr"
        Me.dcr.Size = New System.Drawing.Size(232, 22)
        Me.dcr.Text = "Mark Selected Rows"
        Me.usr_men.Name = "usr_men"
        Me.usr_men.Size = New System.Drawing.Size(232, 22)
        Me.usr_men.Text = "UnMark Selected Rows"
        Me.ToolStripSeparator11.Name = "ToolStripSeparator11"
        Me.ToolStripSeparator11.Size = New System.Drawing.Size(229, 6)
        Me.bs_menu.DropDownItems.AddRange(New System.Windows.Forms.ToolStripItem() {Me.ForPlottingToolStripMenuItem, Me.ForNoPlottingToolStripMenuItem, Me.ToolStripSeparator12, Me.AsDisabledToolStripMenuItem, Me.AsNormalToolStripMenuItem})
        Me.bs_menu.Name = "bs_menu"
        Me.bs_menu.Size = New System.Drawing.Size(232, 22)
        Me.bs_menu.Text = "Set All Rows"
        Me.ForPlottingToolStripMenuItem.Name = "ForPlottingToolStripMenuItem"
        Me.ForPlottingToolStripMenuItem.Size = New System.Drawing.Size(155, 22)
        Me.ForPlottingToolStripMenuItem.Text = "For Plotting"
        Me.ForNoPlottingToolStripMenuItem.Name = "ForNoPlottingToolStripMenuItem"
        Me.ForNoPlottingToolStripMenuItem.Size = New System.Drawing.Size(155, 22)
        Me.ForNoPlottingToolStripMenuItem.Text = "For No Plotting"
        Me.ToolStripSeparator12.Name = "ToolStripSeparator12"
        Me.ToolStripSeparator12.Size = New System.Drawing.Size(152, 6)
        Me.AsDisabledToolStripMenuItem.Name = "AsDisabledToolStripMenuItem"
        Me.AsDisabledToolStripMenuItem.Size = New System.Drawing.Size(155, 22)
        Me.AsDisabledToolStripMenuItem.Text = "As Disabled"
        Me.AsNormalToolStripMenuItem.Name = "AsNormalToolStripMenuItem"
        Me.AsNormalToolStripMenuItem.Size = New System.Drawing.Size(155, 22)
        Me.AsNormalToolStripMenuItem.Text = "As Normal"
        Me.ec_menu.DropDownItems.AddRange(New System.Windows.Forms.ToolStripItem() {Me.c_dh, Me.c_eh, Me.ToolStripSeparator13, Me.c_ea, Me.ToolStripSeparator14, Me.SetDefaultColumnsToolStripMenuItem, Me.ToolStripSeparator17, Me.EraseColumnContentsToolStripMenuItem, Me.ToolStripSeparator24, Me.c_cc, Me.c_pd})
        Me.ec_menu.Name = "ec_menu"
        Me.ec_menu.Size = New System.Drawing.Size(62, 19)
        Me.ec_menu.Text = "Column"
        Me.c_dh.Name = "c_dh"
        Me.c_dh.Size = New System.Drawing.Size(210, 22)
        Me.c_dh.Text = "Disable Selected Columns"
        Me.c_eh.Name = "c_eh"
        Me.c_eh.Size = New System.Drawing.Size(210, 22)
        Me.c_eh.Text = "Enable Selected Columns"
        Me.ToolStripSeparator13.Name = "ToolStripSeparator13"
        Me.ToolStripSeparator13.Size = New System.Drawing.Size(207, 6)
        Me.c_ea.Name = "c_ea"
        Me.c_ea.Size = New System.Drawing.Size(210, 22)
        Me.c_ea.Text = "Enable All Columns"
        Me.ToolStripSeparator14.Name = "ToolStripSeparator14"
        Me.ToolStripSeparator14.Size = New System.Drawing.Size(207, 6)
        Me.SetDefaultColumnsToolStripMenuItem.Name = "SetDefaultColumnsToolStripMenuItem"
        Me.SetDefaultColumnsToolStripMenuItem.Size = New System.Drawing.Size(210, 22)
        Me.SetDefaultColumnsToolStripMenuItem.Text = "Set Default Columns"
        Me.ToolStripSeparator17.Name = "ToolStripSeparator17"
        Me.ToolStripSeparator17.Size = New System.Drawing.Size(207, 6)
        Me.EraseColumnContentsToolStripMenuItem.Name = "EraseColumnContentsToolStripMenuItem"
        Me.EraseColumnContentsToolStripMenuItem.Size = New System.Drawing.Size(210, 22)
        Me.EraseColumnContentsToolStripMenuItem.Text = "Erase Column Contents"
        Me.ToolStripSeparator24.Name = "ToolStripSeparator24"
        Me.ToolStripSeparator24.Size = New System.Drawing.Size(207, 6)
        Me.c_cc.Name = "c_cc"
        Me.c_cc.Size = New System.Drawing.Size(210, 22)
        Me.c_cc.Text = "Copy Column Contents"
        Me.c_pd.DropDownItems.AddRange(New System.Windows.Forms.ToolStripItem() {Me.PasteToolStripMenuItem, Me.ToolStripMenuItem4, Me.ToolStripSeparator31, Me.InfoToolStripMenuItem})
        Me.c_pd.Name = "c_pd"
        Me.c_pd.Size = New System.Drawing.Size(210, 22)
        Me.c_pd.Text = "Paste Data into Column"
        Me.PasteToolStripMenuItem.Name = "PasteToolStripMenuItem"
        Me.PasteToolStripMenuItem.Size = New System.Drawing.Size(208, 22)
        Me.PasteToolStripMenuItem.Text = "Normal Paste"
        Me.ToolStripMenuItem4.Name = "ToolStripMenuItem4"
        Me.ToolStripMenuItem4.Size = New System.Drawing.Size(208, 22)
        Me.ToolStripMenuItem4.Text = "Paste with Tag Allocation"
        Me.ToolStripSeparator31.Name = "ToolStripSeparator31"
        Me.ToolStripSeparator31.Size = New System.Drawing.Size(205, 6)
        Me.InfoToolStripMenuItem.Name = "InfoToolStripMenuItem"
        Me.InfoToolStripMenuItem.Size = New System.Drawing.Size(208, 22)
        Me.InfoToolStripMenuItem.Text = "More Info"
        Me.err_dmenu.DropDownItems.AddRange(New System.Windows.Forms.ToolStripItem() {Me.gfe_menu, Me.gne_menu, Me.ToolStripSeparator16, Me.gpe_menu, Me.ToolStripSeparator15, Me.dar, Me.ToolStripSeparator30, Me.CreateErrorReportToolStripMenuItem1})
        Me.err_dmenu.Name = "err_dmenu"
        Me.err_dmenu.Size = New System.Drawing.Size(49, 19)
        Me.err_dmenu.Text = "Errors"
        Me.gfe_menu.Name = "gfe_menu"
        Me.gfe_menu.ShortcutKeys = CType((System.Windows.Forms.Keys.Control Or System.Windows.Forms.Keys.F), System.Windows.Forms.Keys)
        Me.gfe_menu.Size = New System.Drawing.Size(201, 22)
        Me.gfe_menu.Text = "Go to First Error"
        Me.gne_menu.Name = "gne_menu"
        Me.gne_menu.ShortcutKeys = CType((System.Windows.Forms.Keys.Control Or System.Windows.Forms.Keys.N), System.Windows.Forms.Keys)
        Me.gne_menu.Size = New System.Drawing.Size(201, 22)
        Me.gne_menu.Text = "Go to Next Error"
        Me.ToolStripSeparator16.Name = "ToolStripSeparator16"
        Me.ToolStripSeparator16.Size = New System.Drawing.Size(198, 6)
        Me.gpe_menu.Name = "gpe_menu"
        Me.gpe_menu.Size = New System.Drawing.Size(201, 22)
        Me.gpe_menu.Text = "Go to Previous Error"
        Me.ToolStripSeparator15.Name = "ToolStripSeparator15"
        Me.ToolStripSeparator15.Size = New System.Drawing.Size(198, 6)
        Me.dar.Name = "dar"
        Me.dar.Size = New System.Drawing.Size(201, 22)
        Me.dar.Text = "Mark All Rows if Error"
        Me.ToolStripSeparator30.Name = "ToolStripSeparator30"
        Me.ToolStripSeparator30.Size = New System.Drawing.Size(198, 6)
        Me.CreateErrorReportToolStripMenuItem1.Name = "CreateErrorReportToolStripMenuItem1"
        Me.CreateErrorReportToolStripMenuItem1.Size = New System.Drawing.Size(201, 22)
        Me.CreateErrorReportToolStripMenuItem1.Text = "Create Error Report"
        Me.filter_dmenu.DropDownItems.AddRange(New System.Windows.Forms.ToolStripItem() {Me.fillm_menu, Me.ToolStripSeparator22, Me.FilterManagerToolStripMenuItem})
        Me.filter_dmenu.Name = "filter_dmenu"
        Me.filter_dmenu.Size = New System.Drawing.Size(45, 19)
        Me.filter_dmenu.Text = "Filter"
        Me.fillm_menu.DropDownItems.AddRange(New System.Windows.Forms.ToolStripItem() {Me.fil_menu1, Me.fil_menu2, Me.fil_menu3, Me.fil_menu4, Me.fil_menu5, Me.fil_menu6, Me.fil_menu7, Me.fil_menu8, Me.fil_menu9, Me.fil_menu10})
        Me.fillm_menu.Name = "fillm_menu"
        Me.fillm_menu.Size = New System.Drawing.Size(159, 22)
        Me.fillm_menu.Text = "Select Filter"
        Me.fil_menu1.Name = "fil_menu1"
        Me.fil_menu1.Size = New System.Drawing.Size(84, 22)
        Me.fil_menu1.Text = "rt"
        Me.fil_menu2.Name = "fil_menu2"
        Me.fil_menu2.Size = New System.Drawing.Size(84, 22)
        Me.fil_menu2.Text = "rt"
        Me.fil_menu3.Name = "fil_menu3"
        Me.fil_menu3.Size = New System.Drawing.Size(84, 22)
        Me.fil_menu3.Text = "rt"
        Me.fil_menu4.Name = "fil_menu4"
        Me.fil_menu4.Size = New System.Drawing.Size(84, 22)
        Me.fil_menu4.Text = "rt"
        Me.fil_menu5.Name = "fil_menu5"
        Me.fil_menu5.Size = New System.Drawing.Size(84, 22)
        Me.fil_menu5.Text = "tr"
        Me.fil_menu6.Name = "fil_menu6"
        Me.fil_menu6.Size = New System.Drawing.Size(84, 22)
        Me.fil_menu6.Text = "rt"
        Me.fil_menu7.Name = "fil_menu7"
        Me.fil_menu7.Size = New System.Drawing.Size(84, 22)
        Me.fil_menu7.Text = "er"
        Me.fil_menu8.Name = "fil_menu8"
        Me.fil_menu8.Size = New System.Drawing.Size(84, 22)
        Me.fil_menu8.Text = "er"
        Me.fil_menu9.Name = "fil_menu9"
        Me.fil_menu9.Size = New System.Drawing.Size(84, 22)
        Me.fil_menu9.Text = "er"
        Me.fil_menu10.Name = "fil_menu10"
        Me.fil_menu10.Size = New System.Drawing.Size(84, 22)
        Me.fil_menu10.Text = "er"
        Me.ToolStripSeparator22.Name = "ToolStripSeparator22"
        Me.ToolStripSeparator22.Size = New System.Drawing.Size(156, 6)
        Me.FilterManagerToolStripMenuItem.Name = "FilterManagerToolStripMenuItem"
        Me.FilterManagerToolStripMenuItem.Size = New System.Drawing.Size(159, 22)
        Me.FilterManagerToolStripMenuItem.Text = "Filter Manager..."
        Me.tools2_dmenu.DropDownItems.AddRange(New System.Windows.Forms.ToolStripItem() {Me.MarkingToolStripMenuItem, Me.ModifyToolStripMenuItem, Me.ExportToolStripMenuItem, Me.ToolStripMenuItem2, Me.ToolStripSeparator18, Me.ViewSystemMessagesToolStripMenuItem, Me.ToolStripMenuItem5, Me.CreateErrorReportToolStripMenuItem, Me.CreateLayerDescriptionTextToolStripMenuItem, Me.ToolStripMenuItem6})
        Me.tools2_dmenu.Name = "tools2_dmenu"
        Me.tools2_dmenu.Size = New System.Drawing.Size(48, 19)
        Me.tools2_dmenu.Text = "Tools"
        Me.MarkingToolStripMenuItem.Name = "MarkingToolStripMenuItem"
        Me.MarkingToolStripMenuItem.Size = New System.Drawing.Size(227, 22)
        Me.MarkingToolStripMenuItem.Text = "Marking"
        Me.ModifyToolStripMenuItem.Name = "ModifyToolStripMenuItem"
        Me.ModifyToolStripMenuItem.Size = New System.Drawing.Size(227, 22)
        Me.ModifyToolStripMenuItem.Text = "Modify"
        Me.ExportToolStripMenuItem.Name = "ExportToolStripMenuItem"
        Me.ExportToolStripMenuItem.Size = New System.Drawing.Size(227, 22)
        Me.ExportToolStripMenuItem.Text = "Export"
        Me.ToolStripMenuItem2.Name = "ToolStripMenuItem2"
        Me.ToolStripMenuItem2.Size = New System.Drawing.Size(227, 22)
        Me.ToolStripMenuItem2.Text = "Analysis"
        Me.ToolStripSeparator18.Name = "ToolStripSeparator18"
        Me.ToolStripSeparator18.Size = New System.Drawing.Size(224, 6)
        Me.ViewSystemMessagesToolStripMenuItem.Name = "ViewSystemMessagesToolStripMenuItem"
        Me.ViewSystemMessagesToolStripMenuItem.Size = New System.Drawing.Size(227, 22)
        Me.ViewSystemMessagesToolStripMenuItem.Text = "View System Messages"
        Me.ToolStripMenuItem5.Name = "ToolStripMenuItem5"
        Me.ToolStripMenuItem5.Size = New System.Drawing.Size(227, 22)
        Me.ToolStripMenuItem5.Text = "View Survey Summary"
        Me.CreateErrorReportToolStripMenuItem.Name = "CreateErrorReportToolStripMenuItem"
        Me.CreateErrorReportToolStripMenuItem.Size = New System.Drawing.Size(227, 22)
        Me.CreateErrorReportToolStripMenuItem.Text = "Create Error Report"
        Me.CreateLayerDescriptionTextToolStripMenuItem.Name = "CreateLayerDescriptionTextToolStripMenuItem"
        Me.CreateLayerDescriptionTextToolStripMenuItem.Size = New System.Drawing.Size(227, 22)
        Me.CreateLayerDescriptionTextToolStripMenuItem.Text = "Create Layer Description Text"
        Me.ToolStripMenuItem6.DropDownItems.AddRange(New System.Windows.Forms.ToolStripItem() {Me.ToolStripMenuItem26, Me.ToolStripSeparator32, Me.ForThisTreeFileToolStripMenuItem, Me.ForTheWholeDatabasdeToolStripMenuItem})
        Me.ToolStripMenuItem6.Name = "ToolStripMenuItem6"
        Me.ToolStripMenuItem6.Size = New System.Drawing.Size(227, 22)
        Me.ToolStripMenuItem6.Text = "Create Name Key"
        Me.ToolStripMenuItem26.DropDownItems.AddRange(New System.Windows.Forms.ToolStripItem() {Me.kf_al, Me.kf_alc, Me.kf_cl, Me.kf_lc})
        Me.ToolStripMenuItem26.Name = "ToolStripMenuItem26"
        Me.ToolStripMenuItem26.Size = New System.Drawing.Size(232, 22)
        Me.ToolStripMenuItem26.Text = "Select Format"
        Me.kf_al.CheckOnClick = True
        Me.kf_al.Name = "kf_al"
        Me.kf_al.Size = New System.Drawing.Size(252, 22)
        Me.kf_al.Text = "Abbrev + Latin Name"
        Me.kf_alc.CheckOnClick = True
        Me.kf_alc.Name = "kf_alc"
        Me.kf_alc.Size = New System.Drawing.Size(252, 22)
        Me.kf_alc.Text = "Abbrev + Latin Name + Common"
        Me.kf_cl.Checked = True
        Me.kf_cl.CheckOnClick = True
        Me.kf_cl.CheckState = System.Windows.Forms.CheckState.Checked
        Me.kf_cl.Name = "kf_cl"
        Me.kf_cl.Size = New System.Drawing.Size(252, 22)
        Me.kf_cl.Text = "Common + Latin Name"
        Me.kf_lc.CheckOnClick = True
        Me.kf_lc.Name = "kf_lc"
        Me.kf_lc.Size = New System.Drawing.Size(252, 22)
        Me.kf_lc.Text = "Latin name + Common"
        Me.ToolStripSeparator32.Name = "ToolStripSeparator32"
        Me.ToolStripSeparator32.Size = New System.Drawing.Size(229, 6)
        Me.ForThisTreeFileToolStripMenuItem.Name = "ForThisTreeFileToolStripMenuItem"
        Me.ForThisTreeFileToolStripMenuItem.Size = New System.Drawing.Size(232, 22)
        Me.ForThisTreeFileToolStripMenuItem.Text = "Create Just For this File"
        Me.ForTheWholeDatabasdeToolStripMenuItem.Name = "ForTheWholeDatabasdeToolStripMenuItem"
        Me.ForTheWholeDatabasdeToolStripMenuItem.Size = New System.Drawing.Size(232, 22)
        Me.ForTheWholeDatabasdeToolStripMenuItem.Text = "Create for the whole Database"
        Me.tools_dmenu.DropDownItems.AddRange(New System.Windows.Forms.ToolStripItem() {Me.AutoCADSetupToolStripMenuItem, Me.get_mfp, Me.ToolStripSeparator19, Me.AdjustPlotSettingsToolStripMenuItem, Me.ToolStripSeparator20, Me.AdjustProgramSettingsToolStripMenuItem, Me.ToolStripSeparator21, Me.EditJobDetToolStripMenuItem, Me.ToolStripSeparator37, Me.echk_xy_menu, Me.echk_dxy_menu})
        Me.tools_dmenu.Name = "tools_dmenu"
        Me.tools_dmenu.Size = New System.Drawing.Size(61, 19)
        Me.tools_dmenu.Text = "Settings"
        Me.AutoCADSetupToolStripMenuItem.Name = "AutoCADSetupToolStripMenuItem"
        Me.AutoCADSetupToolStripMenuItem.Size = New System.Drawing.Size(263, 22)
        Me.AutoCADSetupToolStripMenuItem.Text = "AutoCAD setup"
        Me.get_mfp.Name = "get_mfp"
        Me.get_mfp.Size = New System.Drawing.Size(263, 22)
        Me.get_mfp.Text = "Get MNU Filepath"
        Me.ToolStripSeparator19.Name = "ToolStripSeparator19"
        Me.ToolStripSeparator19.Size = New System.Drawing.Size(260, 6)
        Me.AdjustPlotSettingsToolStripMenuItem.Name = "AdjustPlotSettingsToolStripMenuItem"
        Me.AdjustPlotSettingsToolStripMenuItem.ShortcutKeys = CType((System.Windows.Forms.Keys.Control Or System.Windows.Forms.Keys.A), System.Windows.Forms.Keys)
        Me.AdjustPlotSettingsToolStripMenuItem.Size = New System.Drawing.Size(263, 22)
        Me.AdjustPlotSettingsToolStripMenuItem.Text = "Adjust Plot and File Settings"
        Me.ToolStripSeparator20.Name = "ToolStripSeparator20"
        Me.ToolStripSeparator20.Size = New System.Drawing.Size(260, 6)
        Me.AdjustProgramSettingsToolStripMenuItem.Name = "AdjustProgramSettingsToolStripMenuItem"
        Me.AdjustProgramSettingsToolStripMenuItem.Size = New System.Drawing.Size(263, 22)
        Me.AdjustProgramSettingsToolStripMenuItem.Text = "Program Settings"
        Me.ToolStripSeparator21.Name = "ToolStripSeparator21"
        Me.ToolStripSeparator21.Size = New System.Drawing.Size(260, 6)
        Me.EditJobDetToolStripMenuItem.Name = "EditJobDetToolStripMenuItem"
        Me.EditJobDetToolStripMenuItem.Size = New System.Drawing.Size(263, 22)
        Me.EditJobDetToolStripMenuItem.Text = "Edit Job Details"
        Me.ToolStripSeparator37.Name = "ToolStripSeparator37"
        Me.ToolStripSeparator37.Size = New System.Drawing.Size(260, 6)
        Me.echk_xy_menu.CheckOnClick = True
        Me.echk_xy_menu.Name = "echk_xy_menu"
        Me.echk_xy_menu.Size = New System.Drawing.Size(263, 22)
        Me.echk_xy_menu.Text = "Error Check for Valid X/Y Data"
        Me.echk_dxy_menu.CheckOnClick = True
        Me.echk_dxy_menu.Name = "echk_dxy_menu"
        Me.echk_dxy_menu.Size = New System.Drawing.Size(263, 22)
        Me.echk_dxy_menu.Text = "Error Check for Duplicated X/Y Data"
        Me.acad_dmenu.DropDownItems.AddRange(New System.Windows.Forms.ToolStripItem() {Me.plot_am, Me.ToolStripSeparator29, Me.menu_plot_script, Me.menu_plot_auto})
        Me.acad_dmenu.Name = "acad_dmenu"
        Me.acad_dmenu.Size = New System.Drawing.Size(40, 19)
        Me.acad_dmenu.Text = "Plot"
        Me.plot_am.Name = "plot_am"
        Me.plot_am.Size = New System.Drawing.Size(281, 22)
        Me.plot_am.Text = "Plot to AutoCAD ..."
        Me.ToolStripSeparator29.Name = "ToolStripSeparator29"
        Me.ToolStripSeparator29.Size = New System.Drawing.Size(278, 6)
        Me.menu_plot_script.CheckOnClick = True
        Me.menu_plot_script.Name = "menu_plot_script"
        Me.menu_plot_script.Size = New System.Drawing.Size(281, 22)
        Me.menu_plot_script.Text = "Plot with Scripts and the Custom Menu"
        Me.menu_plot_auto.CheckOnClick = True
        Me.menu_plot_auto.Name = "menu_plot_auto"
        Me.menu_plot_auto.Size = New System.Drawing.Size(281, 22)
        Me.menu_plot_auto.Text = "Plot with Automation"
        Me.acad_dmenu2.DropDownItems.AddRange(New System.Windows.Forms.ToolStripItem() {Me.DfToolStripMenuItem, Me.ClosePlotWindowToolStripMenuItem})
        Me.acad_dmenu2.Name = "acad_dmenu2"
        Me.acad_dmenu2.Size = New System.Drawing.Size(40, 19)
        Me.acad_dmenu2.Text = "Plot"
        Me.acad_dmenu2.Visible = False
        Me.DfToolStripMenuItem.Name = "DfToolStripMenuItem"
        Me.DfToolStripMenuItem.Size = New System.Drawing.Size(219, 22)
        Me.DfToolStripMenuItem.Text = "Reset Plot Window Position"
        Me.ClosePlotWindowToolStripMenuItem.Name = "ClosePlotWindowToolStripMenuItem"
        Me.ClosePlotWindowToolStripMenuItem.Size = New System.Drawing.Size(219, 22)
        Me.ClosePlotWindowToolStripMenuItem.Text = "Close Plot Window"
        Me.help_dmenu.DropDownItems.AddRange(New System.Windows.Forms.ToolStripItem() {Me.AboutArborCADToolStripMenuItem, Me.ToolStripSeparator25, Me.VisitWebsiteToolStripMenuItem})
        Me.help_dmenu.Name = "help_dmenu"
        Me.help_dmenu.Size = New System.Drawing.Size(44, 19)
        Me.help_dmenu.Text = "Help"
        Me.AboutArborCADToolStripMenuItem.Name = "AboutArborCADToolStripMenuItem"
        Me.AboutArborCADToolStripMenuItem.Size = New System.Drawing.Size(164, 22)
        Me.AboutArborCADToolStripMenuItem.Text = "About ArborCAD"
        Me.ToolStripSeparator25.Name = "ToolStripSeparator25"
        Me.ToolStripSeparator25.Size = New System.Drawing.Size(161, 6)
        Me.VisitWebsiteToolStripMenuItem.Name = "VisitWebsiteToolStripMenuItem"
        Me.VisitWebsiteToolStripMenuItem.Size = New System.Drawing.Size(164, 22)
        Me.VisitWebsiteToolStripMenuItem.Text = "Visit Website..."
        Me.cms_columns.Items.AddRange(New System.Windows.Forms.ToolStripItem() {Me.ToolStripMenuItem8, Me.ToolStripSeparator38, Me.ToolStripMenuItem10, Me.ToolStripMenuItem11, Me.ToolStripSeparator39, Me.ToolStripMenuItem12, Me.ToolStripMenuItem13, Me.ToolStripSeparator40, Me.ToolStripMenuItem14, Me.ToolStripSeparator41, Me.ToolStripMenuItem15, Me.ToolStripSeparator42, Me.ToolStripMenuItem16, Me.ToolStripMenuItem17, Me.ToolStripMenuItem18, Me.ToolStripMenuItem19, Me.ToolStripSeparator43, Me.ToolStripMenuItem20, Me.ToolStripMenuItem21, Me.ToolStripSeparator44, Me.ToolStripMenuItem22, Me.ToolStripMenuItem23, Me.ToolStripSeparator45, Me.ToolStripMenuItem24, Me.ToolStripMenuItem25})
        Me.cms_columns.Name = "cms_none"
        Me.cms_columns.Size = New System.Drawing.Size(276, 426)
        Me.ToolStripMenuItem8.Name = "ToolStripMenuItem8"
        Me.ToolStripMenuItem8.Size = New System.Drawing.Size(275, 22)
        Me.ToolStripMenuItem8.Text = "Edit Cursor Row"
        Me.ToolStripSeparator38.Name = "ToolStripSeparator38"
        Me.ToolStripSeparator38.Size = New System.Drawing.Size(272, 6)
        Me.ToolStripMenuItem10.Name = "ToolStripMenuItem10"
        Me.ToolStripMenuItem10.Size = New System.Drawing.Size(275, 22)
        Me.ToolStripMenuItem10.Text = "Insert New Row above"
        Me.ToolStripMenuItem11.Name = "ToolStripMenuItem11"
        Me.ToolStripMenuItem11.Size = New System.Drawing.Size(275, 22)
        Me.ToolStripMenuItem11.Text = "Insert New Row Below"
        Me.ToolStripSeparator39.Name = "ToolStripSeparator39"
        Me.ToolStripSeparator39.Size = New System.Drawing.Size(272, 6)
        Me.ToolStripMenuItem12.Name = "ToolStripMenuItem12"
        Me.ToolStripMenuItem12.Size = New System.Drawing.Size(275, 22)
        Me.ToolStripMenuItem12.Text = "Copy Selected Rows"
        Me.ToolStripMenuItem13.Name = "ToolStripMenuItem13"
        Me.ToolStripMenuItem13.Size = New System.Drawing.Size(275, 22)
        Me.ToolStripMenuItem13.Text = "Cut Selected Rows"
        Me.ToolStripSeparator40.Name = "ToolStripSeparator40"
        Me.ToolStripSeparator40.Size = New System.Drawing.Size(272, 6)
        Me.ToolStripMenuItem14.Name = "ToolStripMenuItem14"
        Me.ToolStripMenuItem14.Size = New System.Drawing.Size(275, 22)
        Me.ToolStripMenuItem14.Text = "Delete Selected Rows"
        Me.ToolStripSeparator41.Name = "ToolStripSeparator41"
        Me.ToolStripSeparator41.Size = New System.Drawing.Size(272, 6)
        Me.ToolStripMenuItem15.Name = "ToolStripMenuItem15"
        Me.ToolStripMenuItem15.Size = New System.Drawing.Size(275, 22)
        Me.ToolStripMenuItem15.Text = "Select All"
        Me.ToolStripSeparator42.Name = "ToolStripSeparator42"
        Me.ToolStripSeparator42.Size = New System.Drawing.Size(272, 6)
        Me.ToolStripMenuItem16.Name = "ToolStripMenuItem16"
        Me.ToolStripMenuItem16.Size = New System.Drawing.Size(275, 22)
        Me.ToolStripMenuItem16.Text = "Disable Selected Rows"
        Me.ToolStripMenuItem17.Name = "ToolStripMenuItem17"
        Me.ToolStripMenuItem17.Size = New System.Drawing.Size(275, 22)
        Me.ToolStripMenuItem17.Text = "Enable Selected Rows"
        Me.ToolStripMenuItem18.Name = "ToolStripMenuItem18"
        Me.ToolStripMenuItem18.Size = New System.Drawing.Size(275, 22)
        Me.ToolStripMenuItem18.Text = "Mark Selected Rows"
        Me.ToolStripMenuItem19.Name = "ToolStripMenuItem19"
        Me.ToolStripMenuItem19.Size = New System.Drawing.Size(275, 22)
        Me.ToolStripMenuItem19.Text = "UnMark Selected Rows"
        Me.ToolStripSeparator43.Name = "ToolStripSeparator43"
        Me.ToolStripSeparator43.Size = New System.Drawing.Size(272, 6)
        Me.ToolStripMenuItem20.Name = "ToolStripMenuItem20"
        Me.ToolStripMenuItem20.Size = New System.Drawing.Size(275, 22)
        Me.ToolStripMenuItem20.Text = "Paste Above Cursor Row"
        Me.ToolStripMenuItem21.Name = "ToolStripMenuItem21"
        Me.ToolStripMenuItem21.Size = New System.Drawing.Size(275, 22)
        Me.ToolStripMenuItem21.Text = "Paste Below Cursor Row"
        Me.ToolStripSeparator44.Name = "ToolStripSeparator44"
        Me.ToolStripSeparator44.Size = New System.Drawing.Size(272, 6)
        Me.ToolStripMenuItem22.Name = "ToolStripMenuItem22"
        Me.ToolStripMenuItem22.Size = New System.Drawing.Size(275, 22)
        Me.ToolStripMenuItem22.Text = "Disable Selected Columns"
        Me.ToolStripMenuItem23.Name = "ToolStripMenuItem23"
        Me.ToolStripMenuItem23.Size = New System.Drawing.Size(275, 22)
        Me.ToolStripMenuItem23.Text = "Enable Selected Columns"
        Me.ToolStripSeparator45.Name = "ToolStripSeparator45"
        Me.ToolStripSeparator45.Size = New System.Drawing.Size(272, 6)
        Me.ToolStripMenuItem24.Name = "ToolStripMenuItem24"
        Me.ToolStripMenuItem24.Size = New System.Drawing.Size(275, 22)
        Me.ToolStripMenuItem24.Text = "Modify Contents of Selected Columns"
        Me.ToolStripMenuItem25.Name = "ToolStripMenuItem25"
        Me.ToolStripMenuItem25.Size = New System.Drawing.Size(275, 22)
        Me.ToolStripMenuItem25.Text = "Erase Contents of Selected Columns"
        Me.Label47.AutoSize = True
        Me.Label47.BackColor = System.Drawing.Color.Transparent
        Me.Label47.Font = New System.Drawing.Font("Microsoft Sans Serif", 8.25!, System.Drawing.FontStyle.Bold, System.Drawing.GraphicsUnit.Point, CType(0, Byte))
        Me.Label47.Location = New System.Drawing.Point(12, 12)
        Me.Label47.Name = "Label47"
        Me.Label47.Size = New System.Drawing.Size(105, 13)
        Me.Label47.TabIndex = 102
        Me.Panel26.BackColor = System.Drawing.Color.FromArgb(CType(CType(192, Byte), Integer), CType(CType(255, Byte), Integer), CType(CType(192, Byte), Integer))
        Me.Panel26.Location = New System.Drawing.Point(85, 37)
        Me.Panel26.Name = "Panel26"
        Me.Panel26.Size = New System.Drawing.Size(310, 62)
        Me.Panel26.TabIndex = 104
        Me.TextBox1.Location = New System.Drawing.Point(107, 9)
        Me.TextBox1.MaxLength = 25
        Me.TextBox1.Name = "TextBox1"
        Me.TextBox1.Size = New System.Drawing.Size(187, 20)
        Me.TextBox1.TabIndex = 103
        Me.Label76.AutoSize = True
        Me.Label76.Font = New System.Drawing.Font("Microsoft Sans Serif", 8.25!, System.Drawing.FontStyle.Regular, System.Drawing.GraphicsUnit.Point, CType(0, Byte))
        Me.Label76.Location = New System.Drawing.Point(12, 12)
        Me.Label76.Name = "Label76"
        Me.Label76.Size = New System.Drawing.Size(78, 13)
        Me.Label76.TabIndex = 105
        Me.Label80.AutoSize = True
        Me.Label80.Font = New System.Drawing.Font("Microsoft Sans Serif", 8.25!, System.Drawing.FontStyle.Regular, System.Drawing.GraphicsUnit.Point, CType(0, Byte))
        Me.Label80.Location = New System.Drawing.Point(82, 32)
        Me.Label80.Name = "Label80"
        Me.Label80.Size = New System.Drawing.Size(89, 13)
        Me.Label80.TabIndex = 106
        Me.Button4.BackColor = System.Drawing.SystemColors.Control
        Me.Button4.Location = New System.Drawing.Point(276, 343)
        Me.Button4.Name = "Button4"
        Me.Button4.Size = New System.Drawing.Size(195, 25)
        Me.Button4.TabIndex = 105
        Me.Button4.Text = "Add Schedule to DataBase"
        Me.Button4.UseVisualStyleBackColor = False
        Me.Label78.AutoSize = True
        Me.Label78.Location = New System.Drawing.Point(12, 126)
        Me.Label78.Name = "Label78"
        Me.Label78.Size = New System.Drawing.Size(77, 13)
        Me.Label78.TabIndex = 106
        Me.Label79.AutoSize = True
        Me.Label79.Location = New System.Drawing.Point(260, 126)
        Me.Label79.Name = "Label79"
        Me.Label79.Size = New System.Drawing.Size(69, 13)
        Me.Label79.TabIndex = 107
        Me.iml_16.ImageStream = CType(resources.GetObject("iml_16.ImageStream"), System.Windows.Forms.ImageListStreamer)
        Me.iml_16.TransparentColor = System.Drawing.Color.Transparent
        Me.iml_16.Images.SetKeyName(0, "arborcad_plot_tree_ae.bmp")
        Me.iml_16.Images.SetKeyName(1, "arborcad_plot_tree_cen_ae.bmp")
        Me.iml_16.Images.SetKeyName(2, "arborcad_plot_tree_node_ae.bmp")
        Me.iml_16.Images.SetKeyName(3, "arborcad_zoom_tree_ae.bmp")
        Me.iml_16.Images.SetKeyName(4, "arborcad_zoom_tag_ae.bmp")
        Me.iml_16.Images.SetKeyName(5, "arborcad_undo_tree_ae.bmp")
        Me.iml_16.Images.SetKeyName(6, "arborcad_set_layer_ae.bmp")
        Me.iml_16.Images.SetKeyName(7, "arborcad_first_aid_ae.bmp")
        Me.iml_32.ImageStream = CType(resources.GetObject("iml_32.ImageStream"), System.Windows.Forms.ImageListStreamer)
        Me.iml_32.TransparentColor = System.Drawing.Color.Transparent
        Me.iml_32.Images.SetKeyName(0, "arborcad_plot_tree_32_ae.bmp")
        Me.iml_32.Images.SetKeyName(1, "arborcad_plot_tree_cen_32_ae.bmp")
        Me.iml_32.Images.SetKeyName(2, "arborcad_plot_tree_node_32_ae.bmp")
        Me.iml_32.Images.SetKeyName(3, "arborcad_zoom_tree_32_ae.bmp")
        Me.iml_32.Images.SetKeyName(4, "arborcad_zoom_tag_32_ae.bmp")
        Me.iml_32.Images.SetKeyName(5, "arborcad_undo_tree_32_ae.bmp")
        Me.iml_32.Images.SetKeyName(6, "arborcad_set_layer_32_ae.bmp")
        Me.iml_32.Images.SetKeyName(7, "arborcad_first_aid_32_ae.bmp")
        Me.AutoScaleBaseSize = New System.Drawing.Size(5, 13)
        Me.ClientSize = New System.Drawing.Size(992, 545)
        Me.Controls.Add(Me.fnama)
        Me.Controls.Add(Me.main_pan)
        Me.Controls.Add(Me.hoz_bar)
        Me.Controls.Add(Me.pbar)
        Me.Controls.Add(Me.tcc)
        Me.Controls.Add(Me.sbar)
        Me.Controls.Add(Me.MenuStrip1)
        Me.Icon = CType(resources.GetObject("$this.Icon"), System.Drawing.Icon)
        Me.MinimumSize = New System.Drawing.Size(400, 300)
        Me.Name = "Form1"
        Me.Padding = New System.Windows.Forms.Padding(5, 0, 5, 0)
        Me.StartPosition = System.Windows.Forms.FormStartPosition.CenterScreen
        CType(Me.pb, System.ComponentModel.ISupportInitialize).EndInit()
        CType(Me.sbar1, System.ComponentModel.ISupportInitialize).EndInit()
        CType(Me.sbar3, System.ComponentModel.ISupportInitialize).EndInit()
        CType(Me.sbar4, System.ComponentModel.ISupportInitialize).EndInit()
        CType(Me.sbar5, System.ComponentModel.ISupportInitialize).EndInit()
        CType(Me.sbar2, System.ComponentModel.ISupportInitialize).EndInit()
        CType(Me.sbar6, System.ComponentModel.ISupportInitialize).EndInit()
        Me.main_pan.ResumeLayout(False)
        Me.tcc.ResumeLayout(False)
        Me.TabPage2.ResumeLayout(False)
        Me.tcc2.ResumeLayout(False)
        Me.TabPage5.ResumeLayout(False)
        Me.egp.ResumeLayout(False)
        Me.es_ne_pan.ResumeLayout(False)
        Me.es_ne_pan.PerformLayout()
        Me.es_dia_pan.ResumeLayout(False)
        Me.es_dia_pan.PerformLayout()
        Me.es_cr_pan.ResumeLayout(False)
        Me.es_cr_pan.PerformLayout()
        Me.es_den_pan.ResumeLayout(False)
        Me.es_den_pan.PerformLayout()
        Me.es_user_pan.ResumeLayout(False)
        Me.es_utag1_pan.ResumeLayout(False)
        Me.es_utag1_pan.PerformLayout()
        Me.es_butts_pan.ResumeLayout(False)
        Me.Panel4.ResumeLayout(False)
        Me.es_rpr_pan.ResumeLayout(False)
        Me.es_rpr_pan.PerformLayout()
        Me.es_tt_pan.ResumeLayout(False)
        Me.es_tt_pan.PerformLayout()
        Me.es_pc_pan.ResumeLayout(False)
        Me.es_pc_pan.PerformLayout()
        Me.es_hgt_pan.ResumeLayout(False)
        Me.es_hgt_pan.PerformLayout()
        Me.es_can_pan.ResumeLayout(False)
        Me.es_can_pan.PerformLayout()
        Me.Panel39.ResumeLayout(False)
        Me.Panel39.PerformLayout()
        Me.Panel36.ResumeLayout(False)
        Me.Panel36.PerformLayout()
        Me.es_xy_pan.ResumeLayout(False)
        Me.es_xy_pan.PerformLayout()
        Me.TabPage6.ResumeLayout(False)
        Me.TabPage6.PerformLayout()
        Me.TabPage7.ResumeLayout(False)
        CType(Me.xrb, System.ComponentModel.ISupportInitialize).EndInit()
        Me.TabPage4.ResumeLayout(False)
        Me.TabPage4.PerformLayout()
        Me.marking_tab.ResumeLayout(False)
        Me.Panel29.ResumeLayout(False)
        Me.Panel29.PerformLayout()
        Me.Panel25.ResumeLayout(False)
        Me.Panel25.PerformLayout()
        Me.Panel24.ResumeLayout(False)
        Me.Panel24.PerformLayout()
        Me.Panel23.ResumeLayout(False)
        Me.Panel23.PerformLayout()
        CType(Me.envb, System.ComponentModel.ISupportInitialize).EndInit()
        Me.Panel6.ResumeLayout(False)
        Me.Panel6.PerformLayout()
        Me.mod_it.ResumeLayout(False)
        Me.a3d_pana.ResumeLayout(False)
        Me.a3d_pana.PerformLayout()
        Me.Panel2.ResumeLayout(False)
        Me.Panel45.ResumeLayout(False)
        Me.Panel28.ResumeLayout(False)
        Me.Panel28.PerformLayout()
        Me.Panel22.ResumeLayout(False)
        Me.Panel21.ResumeLayout(False)
        Me.Panel21.PerformLayout()
        Me.Panel16.ResumeLayout(False)
        Me.Panel19.ResumeLayout(False)
        Me.Panel19.PerformLayout()
        Me.Panel13.ResumeLayout(False)
        Me.Panel11.ResumeLayout(False)
        Me.Panel11.PerformLayout()
        Me.Panel9.ResumeLayout(False)
        Me.Panel9.PerformLayout()
        Me.Panel10.ResumeLayout(False)
        Me.Panel10.PerformLayout()
        Me.Panel8.ResumeLayout(False)
        Me.Panel8.PerformLayout()
        Me.Panel7.ResumeLayout(False)
        Me.Panel7.PerformLayout()
        Me.mess_box.ResumeLayout(False)
        Me.Panel17.ResumeLayout(False)
        Me.Panel5.ResumeLayout(False)
        Me.exp_page.ResumeLayout(False)
        Me.Panel44.ResumeLayout(False)
        Me.Panel20.ResumeLayout(False)
        Me.Panel27.ResumeLayout(False)
        Me.Panel1.ResumeLayout(False)
        Me.Panel14.ResumeLayout(False)
        Me.TabPage8.ResumeLayout(False)
        Me.Panel41.ResumeLayout(False)
        Me.Panel41.PerformLayout()
        Me.Panel40.ResumeLayout(False)
        Me.Panel40.PerformLayout()
        Me.cms_1.ResumeLayout(False)
        Me.MenuStrip1.ResumeLayout(False)
        Me.MenuStrip1.PerformLayout()
        Me.cms_columns.ResumeLayout(False)
        Me.ResumeLayout(False)
        Me.PerformLayout()

    End Sub

#End Region

End Class
