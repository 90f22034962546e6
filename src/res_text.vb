Module res_text
    Friend Function get_snip(ByVal qa As String) As String
        Dim temp As String = ""

        qa = qa.ToLower

        If qa = "nf_name" Then
            temp &= "The edit name is not found within the database. " & nl
            temp &= "Either correct the spelling/format or select one from the list. Use MgR to add your edit name to the database." & nl & nl
            temp &= "Ensure the common name is within brackets after the latin name and just 1 space lies between words." & nl
        End If

        If qa = "can_hat" Then
            temp &= "Due to technical issues with the Full AutoCAD versions, the canopy hatch does NOT work when plotting with Automation." & nl
        End If

        If qa = "can_lw" Then
            temp &= "These settings control the width of the Canopy polylines. They do not affect the width of Splines!" & nl
            temp &= "If you wish to have a thick canopy line then you need to use Polylines in conjunction with these settings."
        End If

        If qa = "escrn_prefs" Then
            temp &= "This listbox defines the order in which the Edit Screen data will appear." & nl
        End If

        If qa = "auto_insl" Then
            temp &= "Click the top Setting to enable layers to be installed automatically as the plotting progresses (so only the actual layers needed will appear in the layer list on the drawing)." & nl
            temp &= "The lower Setting forces a few layers to always be installed. These apply to the Misc layers, the KEY layer and a canopy layer which you may find useful."
        End If

        If qa = "echk_pc" Then
            temp &= "This value is used by Proximity analysis where X/Y values are compared between trees to see if they are the same, or perhaps very very close to each other which may indicate a possible error with your plotting." & nl
            temp &= "This value determines how close the two trees should be before a match is called.   "
        End If

        If qa = "echk_ec" Then
            temp &= "This value is used by the Existing canopy analysis where a single rogue canopy dimension is looked for." & nl
            temp &= "For example, if you have set the displacement value as 5m and a canopy has North=3m, South=4m, East=2m and West=11m then this option will return a 'Match' because the difference between West (11m) and the next highest extent (of 4m) is 7m which is higher than your specified 5m. "
        End If

        If qa = "echk_uc" Then
            temp &= "This value is used by the Ultimate canopy analysis where a single rogue canopy dimension is looked for." & nl
            temp &= "(See the help info for the Existing)."
        End If

        If qa = "num_ot" Then
            temp &= "Define the error checking text strings. Enter each string which will be used for the particular field type and separate each text string with a commer. " & nl
            temp &= "These are used simply to error check your schedule data and is not critical. "
        End If

        If qa = "num_ec" Then
            temp &= "Define the upper and lower error checking limits for the dimension values. "
        End If

        If qa = "field_order" Then
            temp &= "These settings decide which field columns are visible and the order in which they appear. Pick the fields from the left-hand column and use the right-hand column to make your ordered selection."
        End If

        If qa = "type_xtra" Then
            temp &= "This setting controls how the Type field will be displayed. It will display either as an abbreviation or full word. Example  T or Tree,  H or Hedgerow, etc."
        End If

        If qa = "dsp_xtra" Then
            temp &= "These settings will display the ultimate value with the existing value field but within brackets. For example,the following line shows the existing height of 7m with the ultimate height of 15m." & nl
            temp &= nl
            temp &= "7 (15)"
        End If

        If qa = "uf_sett" Then
            temp &= "These settings change the title names of the three user definable check boxes found within each tree's edit screen."
        End If

        If qa = "dxf_sett" Then
            temp &= "These settings apply to any loaded DXF tag values and are used with the remote plotting window." & nl
            temp &= "The first switch enables the Dxf Tag list to remain synchronised to the Tree Selectors." & nl
            temp &= "The second switch commands the program to zoom into the next Dxf Tag automatically after each plot. This is a time saving function."
        End If

        If qa = "anim_sett" Then
            temp &= "These settings apply to the animation function which is only currently available on the Full AutoCAD versions. It is intended to allow easy visual checking of your plotted trees whereby each tree is automatically placed into view for a given time." & nl
            temp &= "These settings determine the Zoom level and speed of each tree display."
        End If

        If qa = "base_2" Then
            temp &= "This setting controls the size of the second RPA base circle (if required)." & nl
            temp &= "The entered value is added to the existing RPA radius and used to draw the additional circle. This can be useful if for example, you wish to add a 1-2m work space value to all your RPA's."
        End If

        If qa = "ult_hgt_dsp" Then
            temp &= "This function enables automatic calculation of the Ultimate Height value using the Existing Height value and a displacement value. Decide here if you wish to use this function and how you wish the displacement value to be used (as an offset or as a percentage)."
        End If

        If qa = "ult_can_dsp" Then
            temp &= "This function enables automatic calculation of the Ultimate Canopy values using the Existing Canopy values and a displacement value. Decide here if you wish to use this function and how you wish the displacement value to be used (as an offset or as a percentage)."
        End If

        If qa = "merge_pl" Then
            temp &= "The Merge Polyline function allows you to join up any overlapping RPA's. These settings control how this process occurs. You can have all categories merging or separate them." & nl
            temp &= "You can also include the multiple group trees. " & nl
            temp &= nl
            temp &= "The Node Frequency control decides the distance (calculated using degrees from each RPA centre) between the Polyline points. A smaller value will return more points, give more accuracy but may make adjustment of the line more time consuming."
        End If

        If qa = "obj_sett" Then
            temp &= "These settings only relate to all non-trees and groups. "
        End If

        If qa = "ana_ec" Then
            temp &= "This option scans all Existing canopy extents for a single extent which is larger than the rest. You can decide the displacement value which is used." & nl
            temp &= "For example, if you have set the displacement value as 5m and a canopy has North=3m, South=4m, East=2m and West=11m then this option will return a 'Match' because the difference between West (11m) and the next highest extent (of 4m) is 7m which is higher than your specified 5m. "
        End If

        If qa = "ana_uc" Then
            temp &= "This option scans all Ultimate canopy extents for a single extent which is larger than the rest  (see the info button for the Existing-Canopy for more info). "
        End If

        If qa = "ana_lec" Then
            temp &= "This option compares Life Expectancy Ranges against Categories. It carries out 3 scans." & nl
            temp &= nl
            temp &= "1: It looks for any Category A, B, C Trees which have a life expectancy of <10 years." & nl
            temp &= "2: It looks for any Category U Trees which have a life expectancy of 10 years or more." & nl
            temp &= "3: It looks for any Category A Trees which have a life expectancy of 10+ years."
        End If

        If qa = "edit_flag_box" Then
            temp &= "These selectors are included to maintain compatability with the ArborTrail Software which outputs flags for these items. They have no bearing on the plot output but can be used as part of the schedule if required and the Modify function enables them to be used in searches."
        End If

        If qa = "plot_as_tree" Then
            temp &= "The Plot as a Tree function forces a non-tree or group to plot the same attributes as a normal tree plot carrys out. " & nl
            temp &= "For example, you may wish to plot a Shrub or Small Tree with a canopy, etc rather than just with a Symbol."
        End If

        If qa = "dxf" Then
            temp &= "These functions enable a list of tree tag numbers to be compiled and used in various ways. They only have any use to you if your CAD drawing has had the tree tag numbers already plotted by the land surveyors." & nl
            temp &= "It requires a DXF file for scanning purposes and can be complicated for novices. However, it does offer some powerful functions such as comparism, X/Y allocation and Zoom to tag function (during plotting which can save much time during manual plotting)." & nl
            temp &= "The manual describes the functions in depth."
        End If

        If qa = "err_en" Then
            temp &= "All errors have their own error number which can be viewed from the Error listing for the current Edit Tree. " & nl
            temp &= "This option searches the whole list for any trees which contain the stated error number and Marks them. Existing Marks are cleared."
        End If

        If qa = "exp_sett" Then
            temp &= "You can determine up to 5 sets of Export Settings which are automatically stored with your settings. " & nl
            temp &= "I personally use 1 set to create a RPR table (using tag, name, RPR, RPR, RPS) and another set to create a report using most of the fields." & nl
            temp &= "You can name your Settings as a reminder of their use."
        End If

        If qa = "fsc" Then
            temp &= "This selector determines the character you wish to use to separate the fields within your export file. TAB is commonly used although MS Word can automatically works out your selection when turning Text into a Table."
        End If

        If qa = "dup_xy" Then
            temp &= "This option searches for any 2 or more rows which share the same X/Y Position and Marks them. Existing Marks are cleared."
        End If

        If qa = "no_user" Then
            temp &= "This function prevents any User Menus from being loaded. Use with care as any titles, fields and its data will be ignored from loaded files. "
        End If

        If qa = "mean" Then
            temp &= "Use this to show the Mean Diameter value in the main screen columns rather than the actual measured values. "
        End If

        If qa = "mxy" Then
            temp &= "These settings determine how any plotted multiple X/Y positions will be plotted (Note: It is easier to make this choice during manual plotting from the remote plot control form)." & nl
            temp &= "A selection of Boundary Line means that a single Polyline will be plotted between all X/Y points." & nl
            temp &= "A selection of Objects means that the normal plot items associated for the edit Tree or Shrub, etc will be duplicated for every X/Y point. "
        End If

        If qa = "density" Then
            temp &= "This function enables you to record the surrounding tree density applicable to this tree. Surrounding tree density can influence tree growth and its dimensions. "
        End If

        If qa = "uhgt_dsp" Then
            temp &= "This function enables you to individually define a displacement value to calculate the Ultimate Height Field from the Existing Height Field. " & nl
            temp &= nl
            temp &= "The displacement can be treated as a global percentage or as an offset (adjust the global usage from the Plot Preferences). Once the function is activated from the Plot Preferences it can be individually disabled for individual trees by using the tick box. " & nl
            temp &= nl
            temp &= "For example, if this field is set to 5 and the global setting is set to offset, then the Ultimate Height Field will be calculated as the Existing Height + 5m. "
        End If

        If qa = "ucanopy_dsp" Then
            temp &= "This function enables you to individually define a global displacement value to calculate the Ultimate Canopy NSEW Fields from the Existing NSEW Canopy Fields. " & nl
            temp &= nl
            temp &= "The displacement can be treated as a global percentage or as an offset (adjust the global usage from the Plot Preferences). Once the function is activated from the Plot Preferences it can be individually disabled for individual trees by using the tick box. " & nl
            temp &= nl
            temp &= "For example, if this field is set to 30 and the global setting is set to a percentage then the Ultimate Canopy North Field will be calculated as the Existing North + 30% (of the existing north), the ultimate south will equal the existing south +30%, etc. "
        End If

        If qa = "rpr_over_ride" Then
            temp &= "This function enables you to individually define a root protection area radius for this tree. Select the tick box and enter a value to over-ride the Root Protection Radius value calculated using the diameter. "
        End If

        If qa = "dsp_type" Then
            temp &= "Select this setting if you wish the Type identifier to be included with your tag number. For example, a tree would display T456 instead of just 456. "
        End If

        If qa = "dsp_suff" Then
            temp &= "Select this setting if you wish the Category to be placed after the tag number (e.g T56-B2). "
        End If

        If qa = "rr" Then
            temp &= "These settings decide the rules which apply to the plotting of the Remove/Retain symbols." & nl
            temp &= "You can force all trees to be of one particular type or plot them in relation to a category setting (and define which symbol relates to each category)."
        End If

        If qa = "plot_prefs" Then
            temp &= "The size adjustment boxes work in millimeters so a setting of 500 would represent 0.5m when plotted onto your plans."
        End If

        If qa = "show_tpz" Then
            temp &= "These 2 check boxes only show items on the review window and are not true plottable items."
        End If

        If qa = "line_width" Then
            temp &= "These settings work in conjunction with the canopy and RPA fence lines. One limitation is that it will only work with the canopy Polyline setting (not splines).  " & nl
            temp &= nl
            temp &= "By default lines are drawn with 0 thickness so they always show as the same thickness whatever zoom you use with AutoCAD. If you define the thickness it will be drawn as a representation of millimeters (so a setting of 500 equals 0.5m on your plan).  "
        End If

        If qa = "text_dsp" Then
            temp &= "These selectors determine which items you wish to show as text. Simply select the item from each list and they will appear in that order. "
        End If

        If qa = "text_dsp2" Then
            temp &= "If you wish to use small headings with each line (such as Cat: A2) then select the small check box. The headings which are defined on the TEXT options page will now be displayed infront of each line. "
        End If

        If qa = "text_cfl" Then
            temp &= "Select this setting if you wish the first text line to be centred on the tree centre. The other lines are placed at the text offset as usual."
        End If

        If qa = "acad_1" Then
            temp &= "ArborCAD needs to know the location of your AutoCAD program and its type so use these controls to scan for your program(s)." & nl
            temp &= nl
            temp &= "If you ever change the folder name of your AutoCAD application you must carry out a rescan. "
        End If

        If qa = "exp_1" Then
            temp &= "Use these settings to decide which fields you wish to build a text file with." & nl
            temp &= nl
            temp &= "A typical example would be to use   Tag   Name   RPA-R   RPA-A   RPA-S with say the * seperator." & nl
            temp &= nl
            temp &= "This could then be incorporated into a MS Word file and converted into a table (using the * character) for Tree Protection data. "
        End If

        If qa = "pref_16" Then
            temp &= "Decide here which category you wish to plot RPA circles/squares for. " & nl
            temp &= nl
            temp &= "Normally RPA plotting for lower category trees or categories for removal would not be required."
        End If

        If qa = "pref_15" Then
            temp &= "If you want ArborCAD to calculate the RPA distances/areas using the specified calculations (above) then enable this setting." & nl
            temp &= nl
            temp &= "This function requires a valid Diameter and Stem value."
        End If

        If qa = "pref_14" Then
            temp &= "These settings control how the square and circle RPA is drawn. It can be set to fit Around the boundary of the calculated Base circle or be based upon the Area of the base circle." & nl
            temp &= nl
            temp &= "The square and Circle is drawn using a closed polyline with a variable number of points per side. This enables its shape to be modified directly by mouse on the AutoCAD screen but still retain the closed Polyline entity which can be interrogated for its area." & nl
            temp &= "Select the number of points you think you may need for your situation.  "
        End If

        If qa = "pref_13" Then
            temp &= "These settings determine how the RPR radius will be calculated. There is a setting for multiple stems and single stems with each using 3 variables." & nl
            temp &= "Enter the stem diameter multipler in the first box and then the limiter values in the 2nd and 3rd boxes.  " & nl
            temp &= nl
            temp &= "These calculations are dependant upon the Diameter and Stem fields containing valid data."
        End If

        If qa = "pref_12" Then
            temp &= "They are for full AutoCAD users only. Most plots will require the use of Model Space."
        End If

        If qa = "pref_11" Then
            temp &= "If you want the plotting counter to increment automatically after each manual tree plot then use this setting. Its an LT option only as full version users have their own choice of buttons to determine this."
        End If

        If qa = "pref_9" Then
            temp &= "Enter the Category names which you wish to use. These are also used for error checking." & nl
            temp &= "Multiple names can be used with each name separated by a commer." & nl
            temp &= nl
            temp &= "Example for Category 1:           A,A1,A2,A3" & nl
            temp &= nl
            temp &= "In the above example any category entry using A or A1 or A2 or A3 will be acceptable and appointed the category 1 colour setting and layer name."
        End If

        If qa = "pref_10" Then
            temp &= "Select the units applicable to your target drawing." & nl
            temp &= nl
            temp &= "You need to find out whether 1 AutoCAD unit represents 1mm or 1m (or rarely 1cm/1dm). One way to find out is to measure something (such as a road width) using the AutoCAD measure distance function. If the result is 4000 instead of an expected 4 then you can assume 1 unit=1mm. If its 40ish then 1 unit=1dm. If its 400 then 1 unit=1cm" & nl
            temp &= nl
            temp &= "If your tree plot appears tiny as a dot or huge then you have your unit setting incorrect."
        End If

        If qa = "pref_8" Then
            temp &= "The Plot Adjustment function only works in conjunction with the Automatic Plot function." & nl
            temp &= "It enables you to adjust the X/Y values by the specified values (negative values are acceptable). " & nl
            temp &= "The Adjustment values are added onto the schedule X/Y values just prior to plotting." & nl
            temp &= "The schedule values are not altered once plotting is complete." & nl
            temp &= "This function is intended as a means of fine-tuning external positional data such as GPS data to a drawing coordinate system."
        End If

        If qa = "pref_7" Then
            temp &= "You can use the Store function to read the 'Picked' positions back into the listing. " & nl
            temp &= "Once all positions are stored you can save the file to disk and do a complete replot automatically at a later time."
        End If

        If qa = "pref_5" Then
            temp &= "AutoCAD allows you to define a Group Name for text plotting. Think of it as a text layer where any changes made to the defined text style changes all text within that style. This means after a plot you can make global changes to the font etc." & nl
            temp &= "Use the edit box to set a name of the style you wish to create." & nl
            temp &= "If you experience problems during plotting then disable the plot to style button and set up your own style within AutoCAD prior to plotting."
        End If

        If qa = "pref_6" Then
            temp &= "You can ask ArborCAD to error check your tag fields for proper numbers." & nl
            temp &= "If your tag fields use a letter such as 'T27' or you wish to use '27A' etc  then disable this selector."
        End If

        If qa = "pref_0" Then
            temp &= "Insert a decimal value for the angle between 0-360 (negative numbers acceptable)." & nl
            temp &= nl
            temp &= "Example:  -45.78 will rotate the canopy left from due north by 45.78 degrees." & nl
            temp &= "You will rarely use this option as most CAD drawings have their North set to the vertical (0 degrees)."
        End If

        If qa = "pref_2" Then
            temp &= "A Spline is a special curve while the plotted Polyline is always straight." & nl
            temp &= "Generally Splines give better results but the 'Broken Canopy Edge' option can only use a Polyline."
        End If

        If qa = "pref_17" Then
            temp &= "Decide here whether you just want the canopy represented as a plain line or as line with Insets or as a broken line with insets." & nl
            temp &= nl
            temp &= "The use of Insets require the 360 point setting and the broken line setting is for polyline entities only (due to the inability of the spline to negotiate tight corners)." & nl
            temp &= nl
            temp &= "This function is intended for use with annotated plots rather than plots for analysis."
        End If

        If qa = "pref_3" Then
            temp &= "Select the number of points (or sides) to the Canopy. The more points the more accurate the plot but at a cost of more entities being plotted onto your drawing. " & nl
            temp &= "Some modes are fixed to a certain number of points." & nl
            temp &= "Insets must use 360 points."
        End If

        If qa = "pref_4" Then
            temp &= "Select the canopy input method (your choice also determines how the data will be error checked)." & nl
            temp &= "If you are using North, South, East and West data in all your trees then select 'Force Plot using 4 (NSEW)'." & nl
            temp &= "If you are using 8 points and want this to be error checked then select 'Force Plot using 8...'." & nl
            temp &= "If you are using a mixture of settings (some of your trees may have between 3-8 bearings) then select 'Plot Using Any...'" & nl
            temp &= "Note: Some options such as the 360 point plot and Inset plot can only use 'Force NSEW' or 'Use Single Value'."
        End If

        If qa = "pref_abby" Then
            temp &= "If you are using the abbreviation option for your text plotting then you can edit the title names here. " & nl
            temp &= nl
            temp &= "If you do not want some particular fields to have a title then leave the field blank."
        End If

        Return temp
    End Function

    Friend Function get_dax() As String
        Dim temp As String = ""

        temp &= "//" & nl
        temp &= "//      ArborCAD-  TREE SURVEY  - MENU & TOOLBAR" & nl
        temp &= "//      LT Version - Last change - Nov 2009" & nl
        temp &= "//" & nl
        temp &= "//      Copyright (C) 2005/2006/2007/2009/2012 by Alex Fenwick." & nl
        temp &= "//" & nl
        temp &= "//      This menu script is copyright and must be used in conjunction" & nl
        temp &= "//      with the ArborCAD program only." & nl
        temp &= "//" & nl
        temp &= "//      WARNING : DO NOT EDIT THIS FILE - MAKE A COPY FIRST" & nl
        temp &= "" & nl
        temp &= "" & nl
        temp &= "//  Notes: Keep toolbar and menu text exactly the same so 2006 auto detect icon transfer works" & nl
        temp &= "" & nl
        temp &= "" & nl
        temp &= "***MENUGROUP=ARBORCAD" & nl
        temp &= "***POP1" & nl
        temp &= "P1-1[ArborCAD]" & nl
        temp &= "P1-2[Plot Tree]^C^C^C+" & nl
        temp &= "logfilepath;##P;+" & nl
        temp &= "logfilemode;1;id \+" & nl
        temp &= "-osnap;none;+" & nl
        temp &= "filedia;0;+" & nl
        temp &= "script;##T;+" & nl
        temp &= "filedia;1;+" & nl
        temp &= "logfilemode;0;" & nl
        temp &= "[--]" & nl
        temp &= "P1-3[Plot Tree and snap to centre]^C^C^C+" & nl
        temp &= "-osnap;none;+" & nl
        temp &= "-osnap;cen;+" & nl
        temp &= "logfilepath;##P;+" & nl
        temp &= "logfilemode;1;id \+" & nl
        temp &= "-osnap;none;+" & nl
        temp &= "filedia;0;+" & nl
        temp &= "script;##T;+" & nl
        temp &= "filedia;1;+" & nl
        temp &= "logfilemode;0;" & nl
        temp &= "P1-4[Plot Tree and snap to node]^C^C^C+" & nl
        temp &= "-osnap;none;+" & nl
        temp &= "-osnap;node;+" & nl
        temp &= "logfilepath;##P;+" & nl
        temp &= "logfilemode;1;id \+" & nl
        temp &= "-osnap;none;+" & nl
        temp &= "filedia;0;+" & nl
        temp &= "script;##T;+" & nl
        temp &= "filedia;1;+" & nl
        temp &= "logfilemode;0;" & nl
        temp &= "[--]" & nl
        temp &= "P1-5[Install Layers]^C^C^C+" & nl
        temp &= "logfilemode;0;+" & nl
        temp &= "logfilepath;##P;+" & nl
        temp &= "filedia;0;+" & nl
        temp &= "script;##L;;+" & nl
        temp &= "filedia;1;" & nl
        temp &= "P1-6[Restore System]^C^C^Cfiledia;1;logfilepath;##P;logfilemode;0;" & nl
        temp &= "" & nl
        temp &= "" & nl
        temp &= "" & nl
        temp &= "***TOOLBARS" & nl
        temp &= "**ARBORCAD" & nl
        temp &= "**TB_ARBORCAD" & nl
        temp &= "ID_tsb_0 [_Toolbar(@ArborCAD@, _Floating, _Show, 270, 112, 1)]" & nl
        temp &= "ID_tsb_1[_Button(@Plot Tree@, @arborcad_plot_tree_ae.bmp@, @arborcad_plot_tree_32_ae.bmp@)]^C^C^Clogfilepath;##P;logfilemode;1;id \-osnap;none;filedia;0;script;##T;filedia;1;logfilemode;0;" & nl
        temp &= "             [--]" & nl
        temp &= "ID_tsb_2[_Button(@Plot Tree with Snap to Centre@, @arborcad_plot_tree_cen_ae.bmp@, @arborcad_plot_tree_cen_32_ae.bmp@)]^C^C^C-osnap;none;-osnap;cen;logfilepath;##P;logfilemode;1;id \-osnap;none;filedia;0;script;##T;filedia;1;logfilemode;0;" & nl
        temp &= "ID_tsb_3[_Button(@Plot Tree with Snap to Node@, @arborcad_plot_tree_node_ae.bmp@, @arborcad_plot_tree_node_32_ae.bmp@)]^C^C^C-osnap;none;-osnap;node;logfilepath;##P;logfilemode;1;id \-osnap;none;filedia;0;script;##T;filedia;1;logfilemode;0;" & nl
        temp &= "            [--]" & nl
        temp &= "ID_tsb_4[_Button(@Zoom Tree@, @arborcad_zoom_tree_ae.bmp@, @arborcad_zoom_tree_32_ae.bmp@)]^C^C^Cfiledia;0;script;##Z;filedia;1;" & nl
        temp &= "ID_tsb_5[_Button(@Zoom Tag@, @arborcad_zoom_tag_ae.bmp@, @arborcad_zoom_tag_32_ae.bmp@)]^C^C^Cfiledia;0;script;##X;filedia;1;" & nl
        temp &= "       [--]" & nl
        temp &= "ID_tsb_6[_Button(@Undo@, @arborcad_undo_tree_ae.bmp@, @arborcad_undo_tree_32_ae.bmp@)]^C^C^C_u;" & nl
        temp &= "ID_tsb_7[_Button(@Install Tree Layers@, @arborcad_set_layer_ae.bmp@, @arborcad_set_layer_32_ae.bmp@)]^C^C^Clogfilemode;0;logfilepath;##P;filedia;0;script;##L;filedia;1;" & nl
        temp &= "ID_tsb_8[_Button(@Restore system variables@, @arborcad_first_aid_ae.bmp@, @arborcad_first_aid_32_ae.bmp@)]^C^C^Cfiledia;1;logfilemode;0;logfilepath;##P;" & nl
        temp &= "" & nl
        temp &= "***HELPSTRINGS" & nl
        temp &= "ID_tsb_1 [Plot the current tree data with no snap setting]" & nl
        temp &= "ID_tsb_2 [Plot the current tree data with centre snap setting]" & nl
        temp &= "ID_tsb_3 [Plot the current tree data with node snap setting]" & nl
        temp &= "ID_tsb_4 [Zoom the Selected Tree]" & nl
        temp &= "ID_tsb_5 [Zoom the Selected Tag]" & nl
        temp &= "ID_tsb_6 [Undo last action]" & nl
        temp &= "ID_tsb_7 [Install Tree Survey Layers]" & nl
        temp &= "ID_tsb_8 [Restore filedia variable to 1 (show) and logfilemode variables to 0 (disable) ]" & nl

        Return temp
    End Function

    Friend Function get_def_names() As String
        tp = ""

        tp &= "()" & nl
        tp &= "Unknown (Unknown)" & nl
        tp &= "Abies alba (Common Silver Fir)" & nl
        tp &= "Abies grandis (Grand Fir)" & nl
        tp &= "Abies nordmanniana (Caucasian Fir)" & nl
        tp &= "Abies procera (Noble Fir)" & nl
        tp &= "Acer campestre (Field Maple)" & nl
        tp &= "Acer cappadocicum (Cappadocian Maple)" & nl
        tp &= "Acer negundo (Box Elder)" & nl
        tp &= "Acer palmatum (Japanese Maple)" & nl
        tp &= "Acer platanoides (Norway Maple)" & nl
        tp &= "Acer pseudoplatanus (Sycamore)" & nl
        tp &= "Acer rubrum (Red Maple)" & nl
        tp &= "Acer saccharinum (Silver Maple)" & nl
        tp &= "Aesculus carnea (Red Horse Chestnut)" & nl
        tp &= "Aesculus indica (Indian Horse Chestnut)" & nl
        tp &= "Aesculus hippocastanum (Horse Chestnut)" & nl
        tp &= "Ailanthus altissima (Tree of Heaven)" & nl
        tp &= "Alnus cordata (Italian Alder)" & nl
        tp &= "Alnus glutinosa (Common Alder)" & nl
        tp &= "Alnus incana (Grey Alder)" & nl
        tp &= "Amelanchier lamarckii (Snowy Mespil)" & nl
        tp &= "Araucaria araucana (Monkey Puzzle)" & nl
        tp &= "Arbutus unedo (Strawberry Tree)" & nl
        tp &= "Betula nigra ()" & nl
        tp &= "Betula pendula (Silver Birch)" & nl
        tp &= "Betula pendula Youngii (Silver Birch)" & nl
        tp &= "Betula pubescens (Downy Birch)" & nl
        tp &= "Buxus sempervirens (Box)" & nl
        tp &= "Calocedrus decurrens (Incense Cedar)" & nl
        tp &= "Carpinus betulus (Hornbeam)" & nl
        tp &= "Castanea sativa (Sweet Chestnut)" & nl
        tp &= "Catalpa bignonioides (Indian Bean Tree)" & nl
        tp &= "Cedrus deodora (Deodar)" & nl
        tp &= "Cedrus libani (Cedar of Lebanon)" & nl
        tp &= "Cedrus libani atlantica (Atlantic Cedar)" & nl
        tp &= "Cedrus libani atlantica 'Glauca' (Atlantic Cedar)" & nl
        tp &= "Cercis siliquastrum (Judas Tree)" & nl
        tp &= "Cercidiphyllum japonicum (Katsura tree)" & nl
        tp &= "Chamaecyparis lawsoniana (Lawson Cypress)" & nl
        tp &= "Chamaecyparis nootkatensis (Nootka Cypress)" & nl
        tp &= "Chamaecyparis pisifera (Sawara Cypress)" & nl
        tp &= "Cornus mas (Cornelian Cherry)" & nl
        tp &= "Cornus sanguinea (Dogwood)" & nl
        tp &= "Corylus avellana (Hazel)" & nl
        tp &= "Corylus colurna (Turkish Hazel)" & nl
        tp &= "Cotoneaster frigidus (Cotoneaster)" & nl
        tp &= "Crataegus monogyna (Hawthorn)" & nl
        tp &= "Cryptomeria japonica (Japanese Red Cedar)" & nl
        tp &= "Cupressus glabra (Smooth Arizona Cypress)" & nl
        tp &= "Cupressus macrocarpa (Monterey Cypress)" & nl
        tp &= "Davidia involucrata (Handkerchief tree)" & nl
        tp &= "Eucalyptus gunnii (Cider Gum)" & nl
        tp &= "Euonymus europaeus (Spindle)" & nl
        tp &= "Fagus sylvatica (Beech)" & nl
        tp &= "Fagus sylvatica 'Purpurea' (Copper Beech)" & nl
        tp &= "Ficus carica (Fig)" & nl
        tp &= "Frangula alnus (Alder buckthorn)" & nl
        tp &= "Fraxinus angustifolia Raywood ()" & nl
        tp &= "Fraxinus excelsior (Ash)" & nl
        tp &= "Fraxinus ornus (Manna Ash)" & nl
        tp &= "Ginkgo biloba (Maidenhair Tree)" & nl
        tp &= "Gleditsia triacanthos (Honey Locust)" & nl
        tp &= "Ilex aquifolium (Holly)" & nl
        tp &= "Juglans nigra (Black Walnut)" & nl
        tp &= "Juglans regia (Walnut)" & nl
        tp &= "Juniperus communis (Common Juniper)" & nl
        tp &= "Juniperus chinensis (Chinese Juniper)" & nl
        tp &= "Juniperus virginiana (Pencil Cedar)" & nl
        tp &= "Laburnum anagyroides (Laburnum)" & nl
        tp &= "Larix decidua (European Larch)" & nl
        tp &= "Larix kaempferi (Japanese Larch)" & nl
        tp &= "Larix X eurolepis (Hybrid Larch)" & nl
        tp &= "Laurus nobilis (Bay)" & nl
        tp &= "Liquidambar styraciflua (Sweet Gum)" & nl
        tp &= "Liriodendron tulipifera (Tulip Tree)" & nl
        tp &= "Magnolia (Magnolia)" & nl
        tp &= "Malus (Apple)" & nl
        tp &= "Malus sylvestris (Crab Apple)" & nl
        tp &= "Mespilus germanica (Medlar)" & nl
        tp &= "Metasequoia glyptostroboides (Dawn Redwood)" & nl
        tp &= "Morus alba (White Mulberry)" & nl
        tp &= "Morus nigra (Black Mulberry)" & nl
        tp &= "Nothofagus obliqua (Roble Beech)" & nl
        tp &= "Nothofagus procera (Raoul)" & nl
        tp &= "Parrotia persica (Persion Ironwood)" & nl
        tp &= "Paulownia tomentosa (Foxglove tree)" & nl
        tp &= "Phillyrea latifolia (Phillyrea)" & nl
        tp &= "Picea abies (Norway Spruce)" & nl
        tp &= "Picea sitchensis (Sitka Spruce)" & nl
        tp &= "Picea omorika (Serbian Spruce)" & nl
        tp &= "Pinus contorta (Shore Pine)" & nl
        tp &= "Pinus mugo (Mountain Pine)" & nl
        tp &= "Pinus nigra (Austrian Pine)" & nl
        tp &= "Pinus nigra 'maritima' (Corsican Pine)" & nl
        tp &= "Pinus pinaster (Maritime Pine)" & nl
        tp &= "Pinus pinea (Stone Pine)" & nl
        tp &= "Pinus radiata (Monterey Pine)" & nl
        tp &= "Pinus sylvestris (Scots Pine)" & nl
        tp &= "Pinus wallichiana (Bhutan Pine)" & nl
        tp &= "Platanus acerifolia ()" & nl
        tp &= "Platanus X hispanica (London Plane)" & nl
        tp &= "Populus alba (White Poplar)" & nl
        tp &= "Populus canescens (Grey Poplar)" & nl
        tp &= "Populus nigra 'Italica' (Lombardy Poplar)" & nl
        tp &= "Populus tremula (Aspen)" & nl
        tp &= "Populus trichocarpa (Western Balsam Poplar)" & nl
        tp &= "Prunus avium (Wild Cherry)" & nl
        tp &= "Prunus cerasifera (Cherry Plum)" & nl
        tp &= "Prunus domestica (Damson)" & nl
        tp &= "Prunus dulcis (Almond)" & nl
        tp &= "Prunus laurocerasus (Cherry Laurel)" & nl
        tp &= "Prunus lusitanica (Portugal Laurel)" & nl
        tp &= "Prunus padus (Bird Cherry)" & nl
        tp &= "Prunus spinosa (Blackthorn)" & nl
        tp &= "Pseudotsuga menziesii (Douglas Fir)" & nl
        tp &= "Pyrus (Pear)" & nl
        tp &= "Pyrus communis (Common Pear)" & nl
        tp &= "Quercus cerris (Turkey Oak)" & nl
        tp &= "Quercus coccinea (Scarlet Oak)" & nl
        tp &= "Quercus frainetto (Hungarian Oak)" & nl
        tp &= "Quercus ilex (Holm Oak)" & nl
        tp &= "Quercus palustris (Pin Oak)" & nl
        tp &= "Quercus petraea (Sessile Oak)" & nl
        tp &= "Quercus robur (Common Oak)" & nl
        tp &= "Quercus rubra (Red Oak)" & nl
        tp &= "Quercus suber (Cork Oak)" & nl
        tp &= "Rhamnus catharticus (Purging buckthorn)" & nl
        tp &= "Rhus typhina (Stags Horn Sumach)" & nl
        tp &= "Robinia pseudoacacia (Locust Tree)" & nl
        tp &= "Salix alba (White Willow)" & nl
        tp &= "Salix caprea (Goat Willow)" & nl
        tp &= "Salix fragilis (Crack Willow)" & nl
        tp &= "Salix X chrysocoma (Weeping Willow)" & nl
        tp &= "Sambucus nigra (Elder)" & nl
        tp &= "Sequoia sempervirens (Coast Redwood)" & nl
        tp &= "Sequoiadendron giganteum (Wellingtonia)" & nl
        tp &= "Sophora japonica ()" & nl
        tp &= "Sorbus aria (Whitebeam)" & nl
        tp &= "Sorbus aucuparia (Rowan)" & nl
        tp &= "Sorbus intermedia (Swedish Whitebeam)" & nl
        tp &= "Sorbus torminalis (Wild Service Tree)" & nl
        tp &= "Taxodium distichum (Swamp Cypress)" & nl
        tp &= "Taxus baccata (Yew)" & nl
        tp &= "Taxus baccata Fastigiata (Yew)" & nl
        tp &= "Thuja plicata (Western Red Cedar)" & nl
        tp &= "Tilia americana ()" & nl
        tp &= "Tilia cordata (Small-leaved Lime)" & nl
        tp &= "Tilia petiolaris (Silver Pendent Lime)" & nl
        tp &= "Tilia platyphyllos (Large-leaved Lime)" & nl
        tp &= "Tilia tomentosa (Silver Lime)" & nl
        tp &= "Tilia X europaea (Common Lime)" & nl
        tp &= "Tsuga canadensis (Eastern Hemlock)" & nl
        tp &= "Tsuga heterophylla (Western Hemlock)" & nl
        tp &= "Tsuga mertensiana (Mountain Hemlock)" & nl
        tp &= "Ulmus carpinifolia (Smooth-leaved Elm)" & nl
        tp &= "Ulmus glabra (Wych Elm)" & nl
        tp &= "Ulmus X hollandica (Dutch Elm)" & nl
        tp &= "Ulmus procera (English Elm)" & nl
        tp &= "X Cupressocyparis leylandii (Leyland Cypress)" & nl
        tp &= "X Cupressocyparis leylandii Castlewellan Gold (Leyland Cypress)" & nl
        tp &= "Zelcova carpinifolia (Caucasian Elm)" & nl
        tp &= "Zelkova serrata (Keaki)" & nl

        Return tp
    End Function

    Friend Function get_demoo() As String
        tp = ""

        tp &= "@S1*Beech*Fagus sylvatica*A2*M*635*1*16*1*24*8*8*9*7*10*10*11*9*40+*G***S*3.5*NW*#"
        tp &= "@M2*Hornbeam*Carpinus betulus*B1*SM*210,220,220,190*4*9*1*17*2*6*4.5*7*4*8*6.5*9*40+*F*Major deadwood in crown.*Remove major deadwood.*M*1*SW*#"
        tp &= "@S3*Common Lime*Tilia X europaea*B1*Y*200*1*7*0*22*1.5*2.5*2*2*4.5*5.5*5*5*40+*G***S*6*NE*#"
        tp &= "@S4*Common Lime*Tilia X europaea*B1*Y*240*1*8*1*22*5*3*5*3*7*5*7*5*40+*G***S*#"
        tp &= "@S5*Common Lime*Tilia X europaea*B1*Y*230*3*7*0*22*3.5*3.5*3.5*3.5*6.5*6.5*6.5*6.5*40+*G***S*#"
        tp &= "@S6*Common Lime*Tilia X europaea*U*Y*450*3*9*2*22*4*4*3*4*7*7*6*7*20+*F*Multiple stems at ground level. Included bark present in fork. Possible future hazard. Could remove as part of a thinning operation.*Remove tree and root.*S*#"
        tp &= "@S7*Whitebeam*Sorbus aria*B1*EM*430*1*10*2*20*6*4*5*5*8*6*7*7*40+*F*Major deadwood in crown.*Remove major deadwood.*S*#"
        tp &= "@S8*Horse Chestnut*Aesculus hippocastanum*B2*SM*665*3*15*2*22*7*5*6*6*9*7*8*8*40+*G*Multiple stems at ground level. Included bark present in fork.**O*#"
        tp &= "@O9*Ash*Fraxinus excelsior*B2*OM*980*2*13*2*20*7.5*9*7.5*7.5*8.5*10*8.5*8.5*40+*F*Multiple stems at ground level. Major deadwood in crown.*Remove major deadwood.*S*#"
        tp &= "@S10*Walnut*Juglans regia*C1*Y*90,90,66,122*4*5*1*17*2.5*2.5*2.5*2.5*6.5*6.5*6.5*6.5*40+*G***M*#"
        tp &= "@S11*Laburnum*Laburnum anagyroides*C1*Y*70*1*3.5*1*9*1*1*1*1*2*2*2*2*20+*F***S*3*W*#"
        tp &= "@S12*Sycamore*Acer pseudoplatanus*B2*SM*350*1*14*3*20*2*5*5*5.5*5*8*8*8.5*40+*G***S*#"
        tp &= "@S13*Whitebeam*Sorbus aria*B2*M*470*3*12*2*15*7*6*6*6*8*7*7*7*40+*G***S*#"
        tp &= "@S14*Silver Birch*Betula pendula*C2*M*300*2*14*2*15*4*4*4*4*5*5*5*5*10+*F*Stem divides at ground level.**S*#"
        tp &= "@M15*Silver Birch*Betula pendula*C2*SM*160,145,165*3*10*2*11*2*2*2*2*3*3*3*3*10+*F***S*2.5*N*#"
        tp &= "@S16*Silver Birch*Betula pendula*C2*SM*180,125*2*10*2*10*2*2*2*2*2*2*2*2*<10*P*Low vitality.**M*2*NW*#"
        tp &= "@S17*Silver Birch*Betula pendula*C2*EM*400*2*10*2*11*3*3*3*3*4*4*4*4*10+*F*Stem divides at ground level.**S*#"
        tp &= "@S18*Ash*Fraxinus excelsior*C1*SM*300*1*11*1*22*4*4*4*4*7*7*7*7*40+*F*Decay present on stem. Canker in crown.**S*3*#"
        tp &= "@S19*White Poplar*Populus alba*B1*SM*350*1*14*2*22*6*7*6*5*9*10*9*8*40+*G***S*#"
        tp &= "@S20*White Poplar*Populus alba*U*EM*380*1*14*2*22*6*6*6*6*9*9*9*9*40+*G***S*5*SE*#"

        Return tp
    End Function

End Module
