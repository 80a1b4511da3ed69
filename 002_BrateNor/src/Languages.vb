Option Explicit On

Imports System.IO

''' <summary>
''' Holds every interface text as a public field with English defaults. OpenLanguages overwrites
''' these fields in place and ShowLanguages copies them to frmMain, so readers always get the last
''' loaded language or the defaults.
''' </summary>
Module Languages

    ''' <summary>
    ''' The path ends with a backslash because callers append a bare file name such as
    ''' "English.txt". It is fixed when the module is first used and depends on the folder the
    ''' program starts from.
    ''' </summary>
    Public XI_LanguagesPath As String = Application.StartupPath & "\Languages\"
    ''' <summary>
    ''' AutoLanguages only loads a file while this holds the same text as AutoShowString. Any other
    ''' value, including "English" set by OpenLanguages, makes AutoLanguages do nothing.
    ''' </summary>
    Public XI_LanguagesCurrent As String = "Automatic"

    '==========================================
    'Languages Text Variables
    '==========================================
    Public LM_01TS2 As String = "English translation by: Only your Name."
    ''' <summary>
    ''' Both this and LM_01TS2 above have their own Case in OpenLanguages, so a language file can
    ''' replace them. ShowLanguages assigns neither one to a control, so the language routines never
    ''' push a new value onto frmMain.
    ''' </summary>
    Public LM_55UG0 As String = "Templates Design by:"
    '==========================================
    Public XV_61BC1 As String = "Type: Development License Type."
    ''' <summary>
    ''' A language file line must read exactly "XV_99XI0=text" for this field to change. A key
    ''' written with a space before "=" is missed unless CleanLanguagesString has already run over
    ''' the file.
    ''' </summary>
    Public XV_99XI0 As String = "DrareLor References Version"
    ''' <summary>
    ''' CleanLanguagesString only joins " / ", "+ / -" and "*. ", so this spaced dash keeps its
    ''' spaces. "UserControl/Component" has no spaces around its slash and is left as it is.
    ''' </summary>
    Public XV_69XI0 As String = "Visual Studio - UserControl/Component Type."
    '==========================================
    Public LV_00XI1 As String = "type is for Professional version and is not compatible with this version"
    ''' <summary>
    ''' Like LV_00XI1 above, this text has no closing full stop. A translation loaded by
    ''' OpenLanguages replaces the whole value, so any punctuation the screen needs must be written
    ''' in the file line.
    ''' </summary>
    Public LV_00XI2 As String = "Please upgrade to Professional version. Your version is"
    Public LV_00XI3 As String = "Please select another option"
    '==========================================
    Public LV_01XI1 As String = "Cancel"
    ''' <summary>
    ''' The five LV_01 button words are separate keys. A file that translates "Yes" but leaves out
    ''' "No" therefore shows one English word beside a translated one.
    ''' </summary>
    Public LV_01XI2 As String = "Yes"
    Public LV_01XI3 As String = "No"
    Public LV_01XI4 As String = "Ok"
    Public LV_01XI5 As String = "Close"
    '==========================================
    Public LV_03XI1 As String = "Building design from Source. Please wait"
    ''' <summary>
    ''' The default question has no "?". If a translator writes "project ?", CleanLanguagesString
    ''' rewrites it to "project?", because it drops the space before every question mark in a line.
    ''' </summary>
    Public LV_04XI1 As String = "Do you want to save changes to the current project"
    ''' <summary>
    ''' This text ends in a colon. OpenLanguages keeps everything after the first "=", trailing
    ''' spaces included, so "LV_05XI1=Not found: " keeps its final space until a clean run removes
    ''' one trailing space.
    ''' </summary>
    Public LV_05XI1 As String = "The following text was not found:"
    Public LV_06XI1 As String = "Please select one first"
    Public LV_07XI1 As String = "Please Restart the BrateNor to get the new settings."
    ''' <summary>
    ''' A file line written as "...available !" becomes "...available!" after cleaning. The " !"
    ''' replacement works on the text as well as the key.
    ''' </summary>
    Public LV_08XI1 As String = "A new version of DrareLor is available!"
    Public LV_08XI2 As String = "Your current Version:"
    Public LV_08XI3 As String = "New version available for download:"
    Public LV_08XI4 As String = "Do you want to visit BeldaNix download page!"
    ''' <summary>
    ''' LV_09XI1 and LV_09XI2 are separate keys on separate file lines. OpenLanguages reads one key
    ''' per line, so one text cannot run across two lines.
    ''' </summary>
    Public LV_09XI1 As String = "Welcome to BrateNor..."
    Public LV_09XI2 As String = "To begin please select new or open a file!"
    ''' <summary>
    ''' This text holds a colon and an exclamation mark. Only "=" has a special meaning to the
    ''' loader, so both marks pass through as typed.
    ''' </summary>
    Public LV_10XI1 As String = "Can't connect to BeldaNix: Your Computer is not online for Internet!"
    '==========================================
    Public LM_01ME2 As String = "New"
    Public LM_02ME2 As String = "Open"
    Public LM_03ME2 As String = "Save"
    ''' <summary>
    ''' This text goes to LDM in the header and to SaveAsToolStripMenuItem1 in the tool strip.
    ''' </summary>
    Public LM_04ME2 As String = "Save as"
    ''' <summary>
    ''' This text goes to LEM in the header and to OpenProjectToolStripMenuItem1 in the tool strip.
    ''' </summary>
    Public LM_05ME2 As String = "Open Project"
    ''' <summary>
    ''' This text goes to LFM in the header and to PropertiesToolStripMenuItem in the tool strip.
    ''' </summary>
    Public LM_06ME2 As String = "Properties"
    ''' <summary>
    ''' Help and About (LM_07ME2 and LM_08ME2) reach only the header items LGM and LHM. The tool
    ''' strip list in ShowLanguages has no item for either of them.
    ''' </summary>
    Public LM_07ME2 As String = "Help"
    Public LM_08ME2 As String = "About"
    ''' <summary>
    ''' This text is used only on ExitToolStripMenuItem1. The last header item, LIM, takes LM_10ME2
    ''' instead.
    ''' </summary>
    Public LM_09ME2 As String = "Exit"
    Public LM_10ME2 As String = "Undo"
    '==========================================
    Public LL_01LB1 As String = "Select a Theme"
    Public LL_02LB1 As String = "Build Preview"
    Public LL_03LB1 As String = "Custom Fonts"
    Public LL_04LB1 As String = "Custom Colors"
    Public LL_05LB1 As String = "Display Effect"
    Public LL_06LB1 As String = "Build Options"
    Public LL_07LB1 As String = "Recent Files"
    Public LL_08LB1 As String = "Head Options"
    Public LL_09LB1 As String = "XI Templates"
    Public LL_10LB1 As String = "Select a Style"
    Public LL_11LB1 As String = "Build Search"
    Public LL_12LB1 As String = "Variable Text"
    Public LL_13LB1 As String = "XI Communicate"
    '===========================================
    Public LL_01LC1 As String = "Arena blok view."
    Public LL_02LC1 As String = "Arena blok index."
    Public LL_03LC1 As String = "Color row burst."
    Public LL_04LC1 As String = "Color calibration."
    Public LL_05LC1 As String = "Row display height."
    Public LL_06LC1 As String = "Row display per (p)"
    Public LL_07LC1 As String = "Number of Heads."
    Public LL_08LC1 As String = "Heads floating (+/-)"
    Public LL_09LC1 As String = "Sort head index."
    ''' <summary>
    ''' The default has no spaces around its slashes. A file line holding "N / A / D" is shortened
    ''' to "N/A/D", because the two spaced slashes are separated by "A", do not overlap, and are
    ''' both joined in one Replace pass.
    ''' </summary>
    Public LL_10LC1 As String = "Sort Order (N/A/D)"
    Public LL_11LC1 As String = "Icon on head index."
    Public LL_12LC1 As String = "Icon on row index."
    Public LL_13LC1 As String = "Variable text index."
    Public LL_14LC1 As String = "Row image index."
    '==========================================
    Public LS_01BV0 As String = "Search:"
    Public LS_01BV1 As String = "Search for a Theme:"
    Public LS_01BV2 As String = "Search for a Build code:"
    Public LS_01BV3 As String = "Search for a Style:"
    Public LS_01BV4 As String = "Search for a Font:"
    '==========================================
    Public LM_01MN0 As String = "Copy build code to clipboard..."
    '==========================================
    Public LX_11AS8 As String = "Project: Save your registration code to the project."
    Public LX_56AS8 As String = "Project: The color theme index."
    Public LX_57AS8 As String = "Project: The DrareLor style."
    '==========================================
    Public LX_20DS1 As String = "Ground: Set a new form ground backcolor."
    Public LX_21DS1 As String = "Row: Highlight the selected row forecolor."
    Public LX_22DS1 As String = "Column: Use a small color spreading for column."
    Public LX_23DS1 As String = "Column: Use the smooth color motion for column."
    Public LX_24DS1 As String = "Quality: Smoothly edges instead of standard edges."
    Public LX_25DS1 As String = "Column: The selected column is highlighted."
    Public LX_26DS1 As String = "Row: Make the selected index go highlight."
    Public LX_27DS1 As String = "Parent: Set the parentform backcolor as ground color."
    Public LX_28DS1 As String = "Parent: Set the parent backcolor as ground color."
    '==========================================
    Public LX_19DS2 As String = "Resize: If checked then resize in dockStyle fill."
    ''' <summary>
    ''' The default text names the neighbouring option by its code, 19DS2. OpenLanguages copies the
    ''' value as written, so the code stays in a translation only if the file line keeps it.
    ''' </summary>
    Public LX_19DS3 As String = "Resize: If 19DS2 false then resize in manuel style."
    '==========================================
    Public LX_41BN5 As String = "Heads: Set the column head(s) in a smooth effect."
    Public LX_42BN5 As String = "Row: Set the selected row(s) in a smooth effect."
    Public LX_43BN5 As String = "Control: Set the page and info controls in a smooth effect."
    '==========================================
    Public LX_71CS2 As String = "Grid: Enable the grid in list."
    Public LX_72CS2 As String = "Grid: Make the grid bright."
    Public LX_73CS2 As String = "Grid: Use the grid spread."
    Public LX_74CS2 As String = "Grid: Use the custom grid color."
    '==========================================
    Public LX_97GX7 As String = "Heads: Disable all the heads."
    Public LX_98GX7 As String = "Heads: Make the heads clickable."
    '==========================================
    Public LX_41ER0 As String = "Control: Disable all the row and page controls."
    Public LX_42ER0 As String = "Control: Do not show row and page information."
    Public LX_43ER0 As String = "Control: The listview is scrollable."
    Public LX_44ER0 As String = "Row: The XIlistview can multiselect row(s)"
    Public LX_45ER0 As String = "Row: Track selected row when resizing."
    Public LX_46ER0 As String = "Control: Enable the XI Right click popup menu."
    ''' <summary>
    ''' LX_22MG1 sits in the ER0 block here and after the ER0 Cases in OpenLanguages. Its place in
    ''' either list has no effect, because matching is by key text alone.
    ''' </summary>
    Public LX_22MG1 As String = "Heads: Dynamic heads resizing when resizing."
    '==========================================
    Public LX_87YO9 As String = "Page: If checked then sort all pages. Not only selected page."
    Public LX_88YO9 As String = "Page: Disable the onboard control page system."
    '==========================================
    Public LX_11AP1 As String = "Drop: Allow row drop from another XI list."
    Public LX_12AP1 As String = "Drop: Allow file drop from file directory."
    '==========================================
    Public LX_52ET3 As String = "Check: Add checkbox to the project in column one."
    Public LX_53ET3 As String = "Check: Make the checkbox smooth and round."
    '==========================================
    Public LX_74BK8 As String = "Icon: Set all the rows for icon spacing."
    '==========================================
    Public LX_87KH9 As String = "Rating: Add a rating system to the project."
    Public LX_88KH9 As String = "Rating: Show all rating bloks."
    Public LX_89KH9 As String = "Rating: Use auto Spring for the bloks."
    Public LX_90KH9 As String = "Rating: Use color effect for the bloks."
    Public LX_91KH9 As String = "Rating: Use custom color for the blocks."
    '==========================================
    Public LX_36XN8 As String = "Override: Max 9 heads per board. Not recommended!"
    Public LX_37XN8 As String = "Override: Max 99 rows per page. Not recommended!"
    '==========================================
    Public LX_14UC0 As String = "Cyklus: The page can go from first to last page."
    Public LX_15UC0 As String = "Cyklus: The rows can go from first to last page."
    '==========================================
    Public LX_31AD5 As String = "Image: Background image from file. Use the custom colors!"
    Public LX_32AD5 As String = "Theme: Aston color in heads. Use the custom colors!"
    Public LX_33AD5 As String = "Theme: Crazy row color jumps. Use the custom colors!"
    ''' <summary>
    ''' LX_34AD5 and LX_34AD6 further down differ only in their last character. Each has its own
    ''' Case, so a language file must give both lines to translate both texts.
    ''' </summary>
    Public LX_34AD5 As String = "Row: Set selected row in motion for attention."
    Public LX_35AD5 As String = "Row: Set selected row in puls motion."
    '==========================================
    Public LX_57FT3 As String = "Text: Center the text in head(s) Calibration!"
    Public LX_58FT3 As String = "Text: Center the text in row(s) Calibration!"
    '==========================================
    Public LX_25PO1 As String = "Row: Set Row index in UpLight Color."
    '==========================================
    Public LX_69RM0 As String = "Row: Put air margin between the rows."
    '==========================================
    Public LL_01CA1 As String = "Custom: Change the ground color."
    Public LL_02CA1 As String = "Custom: Change head font color."
    Public LL_03CA1 As String = "Custom: Change row font color."
    Public LL_04CA1 As String = "Custom: Selected row highLight."
    Public LL_05CA1 As String = "Custom: Variable column color."
    Public LL_06CA1 As String = "Custom: Change form backcolor."
    Public LL_07CA1 As String = "Custom: Change row text highLight."
    Public LL_08CA1 As String = "Custom: Rating custom block color."
    Public LL_09CA1 As String = "Custom: Make a new grid color."
    ''' <summary>
    ''' These Aston texts and the "Theme Aston" menu text, LL_02CM2, are separate keys. Renaming the
    ''' theme in a translation therefore needs changes in both places.
    ''' </summary>
    Public LL_10CA1 As String = "Aston: New head backcolor."
    Public LL_11CA1 As String = "Aston: New head font color."
    Public LL_12CA1 As String = "Aston: Selected row highLight."
    Public LL_13CA1 As String = "Crazy: Row color A to B."
    Public LL_14CA1 As String = "Crazy: Row color C to D."
    Public LL_15CA1 As String = "Crazy: Row color E to F."
    Public LL_16CA1 As String = "Crazy: Selected row highLight."
    Public LL_17CA1 As String = "Image: Change list backcolor."
    Public LL_18CA1 As String = "Image: Make a new grid color."
    Public LL_19CA1 As String = "Image: Selected row highLight."
    Public LL_20CA1 As String = "Custom: Row index UpLight."
    ''' <summary>
    ''' LL_21CA1 is the only CA1 text for the Miranda theme, which is named on the menu by LL_02CM5.
    ''' The two are loaded independently.
    ''' </summary>
    Public LL_21CA1 As String = "Miranda: Mark row index from/to."
    '==========================================
    Public LL_00CM1 As String = "Copy Color"
    Public LL_01CM1 As String = "Paste Color..."
    Public LL_02CM1 As String = "Activate Theme"
    Public LL_02CM2 As String = "Theme Aston"
    Public LL_02CM3 As String = "Theme Crazy"
    Public LL_02CM4 As String = "Theme Image"
    Public LL_02CM5 As String = "Theme Miranda"
    Public LL_03CM1 As String = "Modify Color..."
    ''' <summary>
    ''' This text goes on ApplicationBackColorToolStripMenuItem, even though the matching CA1
    ''' wording, LL_06CA1, speaks of form backcolor.
    ''' </summary>
    Public LL_03CM2 As String = "Application BackColor"
    Public LL_03CM3 As String = "Row Text Highlight"
    Public LL_03CM4 As String = "Custom Rating Color"
    Public LL_03CM5 As String = "Custom Grid Color"
    ''' <summary>
    ''' This menu text goes on SetRowIndexUpLightToolStripMenuItem. LL_20CA1 holds similar wording
    ''' under its own key, so the two can differ after a partial load.
    ''' </summary>
    Public LL_04CM1 As String = "Custom Index UpLight..."
    Public LL_05CM1 As String = "Variable Column"
    Public LL_05CM2 As String = "Small colour differences"
    Public LL_05CM3 As String = "Large Variable color..."
    '==========================================
    Public LH_40CA0 As String = "Head Text:"        ' << 40CA0
    Public LH_41CA0 As String = "Width:"            ' << 41CA0
    Public LH_42CA0 As String = "Float:"            ' << 42CA0
    Public LH_43CA0 As String = "Alignment:"        ' << 43CA0
    Public LH_44CA0 As String = "Margin:"           ' << 44CA0
    Public LH_45CA0 As String = "Font Size:"        ' << 45CA0
    Public LH_46CA0 As String = "Font Style:"       ' << 46CA0
    Public LH_10CA0 As String = "Virtual Row Text:" ' << 10CA0 
    Public LH_11CA0 As String = "Head:"             ' << 11CA0
    Public LH_12CA0 As String = "Row:"              ' << 12CA0
    Public LH_13CA0 As String = "Grid Width:"       ' << 13CA0
    '==========================================
    Public LA_00CA0 As String = "About:"        ' << 00CA0
    Public LA_00CA1 As String = "Please Read:"  ' << 00CA1
    Public LA_00CA2 As String = "Information:"  ' << 00CA2
    Public LA_00CA3 As String = "License Key:"  ' << 00CA3
    Public LA_00CA4 As String = "Home:"         ' << 00CA4
    Public LA_00CA5 As String = "E-mail:"       ' << 00CA5
    ''' <summary>
    ''' Each long LA_01 text must stay on a single line in a language file. OpenLanguages reads one
    ''' line per key, so a line break would cut off the value.
    ''' </summary>
    Public LA_01CA0 As String = "Try the XIListView and make your software even more attraktiv, feel the waves and the passion with XIListView onbord your software. There is more then 150 Build-in color themes in XIListView, from bright to dark colors. You decide..!"
    Public LA_01CA1 As String = "If this is the develop machine, then please type the key here. The XI license key will be known by other XIListViews. You don't have to type the key code for each XIListView controls in your application."
    Public LA_01CA2 As String = "If not develop machine, then for client safety please type the key code for each XIListView controls in your application or where you put a XIListView. This will avoiding key code errors and expire errors when you selling your software with XIListViews onboard."
    Public LA_01CA3 As String = "If you don't have a key, then after the evaluation period, all the XIListView will expires in your applications..."
    Public LA_01CA4 As String = "Please type your Development License Key:"
    ''' <summary>
    ''' These three short button words are separate keys, like the LV_01 group, and each keeps its
    ''' default until its own line is found.
    ''' </summary>
    Public LA_02CA0 As String = "Purchase"
    Public LA_02CA1 As String = "Paste"
    Public LA_02CA2 As String = "Register"
    Public LA_03CA0 As String = "Registration Code:"
    Public LA_03CA1 As String = "We hope you will enjoy this release from BeldaNix."
    Public LA_03CA2 As String = "Please buy this product for future use..."
    Public LA_03CA3 As String = "Type:"
    Public LA_03CA4 As String = "The License Key you entered is incorrect. Are you using the correct license key?"
    Public LA_03CA5 As String = "Please try again..."
    Public LA_03CA6 As String = "Thank you for buying this product. We hope you will enjoy this release from BeldaNix."
    Public LA_03CA7 As String = "Please Restart Application..."
    '==========================================
    Public LT_02TB9 As String = "Tip: Click on a color to change it."
    '==========================================
    'Line Errors
    '===========
    Public ER_01EE1 As String = "The font name is not supported by your system"
    Public ER_01EE2 As String = "The new default font is"
    Public ER_01CO1 As String = "You haven't selected a Visual Studio (*.vbproj) Project file"
    Public ER_01CO2 As String = "You haven't selected a Visual Studio (*.vb) Control file"
    Public ER_45EE1 As String = "File does not have correct content type..."
    Public ER_45EE2 As String = "File does not have correct content type. This is the designer file..."
    Public ER_45EE3 As String = "There is more then one project file. Can't make file integration..."
    Public ER_45EE4 As String = "File Format: You can't save settings to this file. The file is a"
    Public ER_45EE5 As String = "The current settings is for a"
    ''' <summary>
    ''' The default sentence runs from ER_46EE1 into ER_46EE2, and each half has its own key. A
    ''' translated file replaces the two halves independently.
    ''' </summary>
    Public ER_46EE1 As String = "In order to use BrateNor, the display resolution on"
    Public ER_46EE2 As String = "your computer screen needs to be set to at least 1024x768 pixels..."
    '==========================================
    'Control Information OverText
    '============================
    Public LX_60OP0 As String = "Open Project when saving a new file."
    Public LX_60OP1 As String = "Open Project and build after saving a new file."
    Public LX_60OP2 As String = "Auto update Project when Open Project."
    Public LX_60OP3 As String = "Auto Build program file when Open Project."
    Public LX_61OP0 As String = "Always copy ActiveX to the project."
    Public LX_61OP1 As String = "Integrated ActiveX file in new project."
    Public LX_61OP2 As String = "Integrated Control files in new project."
    Public LX_62OP0 As String = "Always copy test icons to the project."
    Public LX_62OP1 As String = "Always copy test image to the project."
    Public LX_63OP0 As String = "Set the XI Statements in project as Public."
    Public LX_31OP0 As String = "Project"
    Public LX_31OP1 As String = "Languages"
    Public LX_31OP2 As String = "Integrated"
    Public LX_31OP3 As String = "Options"
    ''' <summary>
    ''' This holds the same word as AutoShowString. AutoLanguages compares only AutoShowString, so
    ''' translating this text has no effect on automatic language selection.
    ''' </summary>
    Public LX_01OP0 As String = "Automatic"
    Public LX_10OU0 As String = "Check automatic for online updates."
    '==========================================
    Public LX_01IC0 As String = "Icon file."
    '==========================================
    Public LX_01IM0 As String = "Image file."
    Public LX_01IM1 As String = "Image shows in Head index."
    Public LX_87KH8 As String = "Rating: shows in Head index."
    Public LX_87KH7 As String = "Rating: The block Width."
    Public LX_34AD6 As String = "Row: The motion speed for selected row attention."
    '==========================================
    Public LX_14FO1 As String = "Head and rows fontname."
    '==========================================
    Public LX_30FO1 As String = "Row Variable Text command."
    Public LX_30FO2 As String = "Row Variable Text Heads/Column index."
    '==========================================
    Public LX_57FT1 As String = "Head: Text Calibration in +/- value."
    Public LX_57FT2 As String = "Row: Text Calibration in +/- value."
    '==========================================
    Public LX_33EV8 As String = "Build Preview Elevation. Not Active Here."
    '==========================================
    Public LX_80HA3 As String = "Numbers of Heads/Column."
    Public LX_81HA3 As String = "1. Head/Column Width."
    Public LX_82HA3 As String = "2. Head/Column Width."
    Public LX_83HA3 As String = "3. Head/Column Width."
    Public LX_84HA3 As String = "4. Head/Column Width."
    Public LX_85HA3 As String = "5. Head/Column Width."
    Public LX_86HA3 As String = "6. Head/Column Width."
    Public LX_87HA3 As String = "7. Head/Column Width - Only in Override mode."
    Public LX_88HA3 As String = "8. Head/Column Width - Only in Override mode."
    Public LX_89HA3 As String = "9. Head/Column Width - Only in Override mode."
    '==========================================
    Public LX_81HA4 As String = "1. Head/Column Float."
    Public LX_82HA4 As String = "2. Head/Column Float."
    Public LX_83HA4 As String = "3. Head/Column Float."
    Public LX_84HA4 As String = "4. Head/Column Float."
    Public LX_85HA4 As String = "5. Head/Column Float."
    Public LX_86HA4 As String = "6. Head/Column Float."
    Public LX_87HA4 As String = "7. Head/Column Float - Only in Override mode."
    Public LX_88HA4 As String = "8. Head/Column Float - Only in Override mode."
    Public LX_89HA4 As String = "9. Head/Column Float - Only in Override mode."
    '==========================================
    Public LX_81HA5 As String = "1. Head/Column Text."
    Public LX_82HA5 As String = "2. Head/Column Text."
    Public LX_83HA5 As String = "3. Head/Column Text."
    Public LX_84HA5 As String = "4. Head/Column Text."
    Public LX_85HA5 As String = "5. Head/Column Text."
    Public LX_86HA5 As String = "6. Head/Column Text."
    Public LX_87HA5 As String = "7. Head/Column Text - Only in Override mode."
    Public LX_88HA5 As String = "8. Head/Column Text - Only in Override mode."
    Public LX_89HA5 As String = "9. Head/Column Text - Only in Override mode."
    '==========================================
    Public LX_80HA1 As String = "1. Head/Column FontSize."
    Public LX_81HA1 As String = "2. Head/Column FontSize."
    Public LX_82HA1 As String = "3. Head/Column FontSize."
    Public LX_83HA1 As String = "4. Head/Column FontSize."
    Public LX_84HA1 As String = "5. Head/Column FontSize."
    Public LX_85HA1 As String = "6. Head/Column FontSize."
    ''' <summary>
    ''' Entries 7 to 9 of every numbered group carry the override note. Each of them has its own
    ''' Case in OpenLanguages, so they translate like the other entries.
    ''' </summary>
    Public LX_86HA1 As String = "7. Head/Column FontSize - Only in Override mode."
    Public LX_87HA1 As String = "8. Head/Column FontSize - Only in Override mode."
    Public LX_88HA1 As String = "9. Head/Column FontSize - Only in Override mode."
    '==========================================
    Public LX_80HA2 As String = "1. Row FontSize."
    Public LX_81HA2 As String = "2. Row FontSize."
    Public LX_82HA2 As String = "3. Row FontSize."
    Public LX_83HA2 As String = "4. Row FontSize."
    Public LX_84HA2 As String = "5. Row FontSize."
    Public LX_85HA2 As String = "6. Row FontSize."
    Public LX_86HA2 As String = "7. Row FontSize - Only in Override mode."
    Public LX_87HA2 As String = "8. Row FontSize - Only in Override mode."
    Public LX_88HA2 As String = "9. Row FontSize - Only in Override mode."
    '==========================================
    Public LX_80HA7 As String = "1. Head/Column Text Alignment."
    Public LX_81HA7 As String = "2. Head/Column Text Alignment."
    Public LX_82HA7 As String = "3. Head/Column Text Alignment."
    Public LX_83HA7 As String = "4. Head/Column Text Alignment."
    Public LX_84HA7 As String = "5. Head/Column Text Alignment."
    Public LX_85HA7 As String = "6. Head/Column Text Alignment."
    Public LX_86HA7 As String = "7. Head/Column Text Alignment - Only in Override mode."
    Public LX_87HA7 As String = "8. Head/Column Text Alignment - Only in Override mode."
    Public LX_88HA7 As String = "9. Head/Column Text Alignment - Only in Override mode."
    '==========================================
    Public LX_80HA8 As String = "1. Row Text Alignment."
    Public LX_81HA8 As String = "2. Row Text Alignment."
    Public LX_82HA8 As String = "3. Row Text Alignment."
    Public LX_83HA8 As String = "4. Row Text Alignment."
    Public LX_84HA8 As String = "5. Row Text Alignment."
    Public LX_85HA8 As String = "6. Row Text Alignment."
    Public LX_86HA8 As String = "7. Row Text Alignment - Only in Override mode."
    Public LX_87HA8 As String = "8. Row Text Alignment - Only in Override mode."
    Public LX_88HA8 As String = "9. Row Text Alignment - Only in Override mode."
    '==========================================
    Public LX_80HA9 As String = "1. Row Margin."
    Public LX_81HA9 As String = "2. Row Margin."
    Public LX_82HA9 As String = "3. Row Margin."
    Public LX_83HA9 As String = "4. Row Margin."
    Public LX_84HA9 As String = "5. Row Margin."
    Public LX_85HA9 As String = "6. Row Margin."
    Public LX_86HA9 As String = "7. Row Margin - Only in Override mode."
    Public LX_87HA9 As String = "8. Row Margin - Only in Override mode."
    Public LX_88HA9 As String = "9. Row Margin - Only in Override mode."
    '==========================================
    Public LX_80HS1 As String = "1. Head/Column FontStyle."
    Public LX_81HS1 As String = "2. Head/Column FontStyle."
    Public LX_82HS1 As String = "3. Head/Column FontStyle."
    Public LX_83HS1 As String = "4. Head/Column FontStyle."
    Public LX_84HS1 As String = "5. Head/Column FontStyle."
    Public LX_85HS1 As String = "6. Head/Column FontStyle."
    Public LX_86HS1 As String = "7. Head/Column FontStyle - Only in Override mode."
    Public LX_87HS1 As String = "8. Head/Column FontStyle - Only in Override mode."
    Public LX_88HS1 As String = "9. Head/Column FontStyle - Only in Override mode."
    '==========================================
    Public LX_80HC0 As String = "1. Row FontStyle."
    '==========================================
    Public LX_80HC1 As String = "1. Row Text Alignment."
    '==========================================
    Public LX_81HA6 As String = "1. Head/Column Text."

    ''' <summary>
    ''' AutoLanguages compares XI_LanguagesCurrent with this value, so the two must stay spelled the
    ''' same or automatic selection stops working.
    ''' </summary>
    Public AutoShowString As String = "Automatic"
    '============================================================================================================================
    Sub AutoLanguages()
        ' Errors are skipped, so a failure in any load or display step leaves the current texts in
        ' place rather than stopping startup.
        On Error Resume Next
        ' Only the automatic setting does anything here. An explicit language name falls through
        ' this Select with no file loaded.
        Select Case XI_LanguagesCurrent
            ' When XI_LanguagesCurrent matches, the nested Select picks a file. For any other
            ' value the procedure ends without calling ShowLanguages, so the form is not refreshed
            ' either.
            Case AutoShowString
                ' LCID is an Integer and each Case compares it with a string literal, which Visual
                ' Basic converts before comparing. Only these four identifiers pick a file; every
                ' other culture falls to English.txt.
                Select Case Application.CurrentCulture.LCID
                    ' Each LCID maps to a fixed file name under the Languages folder; German is
                    ' read from "Deutsch.txt", not "German.txt".
                    Case Is = "1030" 'Danish
                        ' An LCID of 1030 leads here. The path is XI_LanguagesPath plus the bare
                        ' file name, so the file is read from the Languages folder under the
                        ' startup folder.
                        OpenLanguages(XI_LanguagesPath & "Danish.txt")
                        ' OpenLanguages already ends with ShowLanguages when the file exists, so
                        ' on success the form is filled twice. This call is what applies the
                        ' built-in texts when the file is missing and OpenLanguages returns early.
                        ShowLanguages()
                    ' Only LCID 1031 leads here. Any other German culture identifier falls to Case
                    ' Else and reads English.txt.
                    Case Is = "1031" 'German
                        OpenLanguages(XI_LanguagesPath & "Deutsch.txt")
                        ShowLanguages()
                    ' Two identifiers share one file: 1044 and 2068 are listed as two Is clauses
                    ' in one Case, and both load Norwegian.txt.
                    Case Is = "1044", Is = "2068" 'Norwegian
                        OpenLanguages(XI_LanguagesPath & "Norwegian.txt")
                        ShowLanguages()
                    Case Else
                        ' English.txt is still read even though the defaults are English, so text
                        ' edited in that file replaces the built-in strings. If it is absent, the
                        ' defaults stay.
                        OpenLanguages(XI_LanguagesPath & "English.txt")
                        ShowLanguages()
                End Select
        End Select

    End Sub

    ''' <summary>
    ''' Normalises spacing and checks keys in every language file, rewriting each one. Errors are
    ''' skipped, so a missing Languages folder results in no file being changed.
    ''' </summary>
    Sub CleanLanguagesFiles()
        On Error Resume Next
        Dim myFiles() As String
        Dim myFile As String
        ' Only the top folder is searched. A three-letter extension pattern in Directory.GetFiles
        ' also matches longer extensions that start with "txt", so such files are rewritten too.
        myFiles = Directory.GetFiles(XI_LanguagesPath, "*.txt")
        ' Files are processed one after another in the order GetFiles returns them, which is not
        ' guaranteed to be alphabetical. Each call takes and releases its own file numbers.
        For Each myFile In myFiles
            ' Every file is rewritten in place, English.txt included. A file that does not exist
            ' is left alone by CleanLanguagesString.
            Call CleanLanguagesString(myFile)
        Next
    End Sub

    ''' <summary>
    ''' Reads the whole file into ColL with its spacing tidied, then writes it back over the same
    ''' file. Line count and order are kept, and only spacing inside lines changes.
    ''' </summary>
    Sub CleanLanguagesString(ByVal FileName As String)
        ' Unlike the other procedures here, this one jumps to CleanFail on an error. The handler
        ' closes the last file number taken and restores the cursor. There is no Resume, so the
        ' procedure ends there.
        On Error GoTo CleanFail
        ' ColL keeps every processed line in read order until the whole input has been read. The
        ' file is not opened for writing before that point.
        Dim ColL As Microsoft.VisualBasic.Collection = New Collection
        ColL.Clear()
        ' Counts lines from 1 for the error message below.
        Dim I As Integer = 0
        ' A missing file is left untouched and no message is shown.
        Select Case File.Exists(FileName)
            Case False
                Exit Sub
        End Select
        ' The wait cursor is restored at the end, or by the handler at CleanFail after a read or
        ' write error.
        Cursor.Current = Cursors.WaitCursor
        ' FreeFile returns an unused file number, which is kept as text and converted back with
        ' CInt at each use.
        Dim FF As String = CStr(FreeFile())
        ' The file is opened for Input, so a locked or unreadable file raises an error here and
        ' goes to CleanFail before anything is written.
        FileOpen(CInt(FF), FileName, OpenMode.Input)

        ' The With target is the file number string. No statement inside the block starts with a
        ' dot, so the block only groups the loop.
        With FF
            ' EOF is tested before each read. An empty file gives no lines and is then rewritten
            ' as an empty file by the output pass.
            Do While Not EOF(CInt(FF))
                ' Keeps the window painting during long files. The file stays open while other
                ' events run.
                Application.DoEvents()
                ' LineInput returns the line without its line break, so S holds only the text of
                ' the line.
                Dim S As String = LineInput(CInt(FF))
                I += 1

                ' OpenLanguages matches the text before "=" exactly, so "LM_01TS2 = text" would be
                ' ignored until it reads "LM_01TS2=text". Only a single space on both sides is
                ' removed here. "KEY  =  x" becomes "KEY = x" in this pass, and the double-space
                ' step below cannot shorten it further, so a second clean run is needed.
                S = Replace(S, " = ", "=")
                ' Spaces before an ellipsis are removed, so "Please wait ..." becomes "Please
                ' wait...".
                S = Replace(S, " ...", "...")
                ' Turns "(+ / -)" into "(+/-)" as used in the head floating and calibration
                ' labels.
                S = Replace(S, "+ / -", "+/-")
                ' This joins any spaced slash, not only the "+/-" case, so "Head / Column" becomes
                ' "Head/Column". The "+ / -" step above has already joined its own slash, so this
                ' step finds nothing left there.
                S = Replace(S, " / ", "/")
                ' Closes the gap in file patterns, so "(*. vbproj)" becomes "(*.vbproj)".
                S = Replace(S, "*. ", "*.")
                ' These two lines drop a space before "?" and "!" everywhere in the line, inside
                ' texts as well as keys.
                S = Replace(S, " ?", "?")
                S = Replace(S, " !", "!")
                ' Replace makes one pass and does not rescan its own output, so each run of spaces
                ' only halves. Four spaces become two and three become two, so a badly spaced file
                ' needs several clean runs before single spacing is reached.
                S = Replace(S, "  ", " ")

                ' Only one trailing space is removed, so a line ending in two spaces that survived
                ' the collapse keeps one. For an empty line Right returns "", which falls to Case
                ' Else, so blank lines are kept.
                Select Case Microsoft.VisualBasic.Right(S, 1)
                    Case Is = " "
                        ' Left with Len(S) - 1 drops exactly the last character, so "Ok " becomes
                        ' "Ok".
                        ColL.Add(Microsoft.VisualBasic.Left(S, Microsoft.VisualBasic.Len(S) - 1))
                    Case Else
                        ColL.Add(S)
                End Select

                ' Any line holding an underscore anywhere, including inside the text, must have
                ' "_" as its third character, as in "LM_01TS2". The check runs on S after the
                ' replacements but before the trailing space is trimmed.
                Select Case S.Contains("_")
                    Case True
                        ' Mid counts from 1, so position three is the character right after a
                        ' two-letter prefix. "LV_01XI4" passes this check, and so would any other
                        ' two-letter prefix followed by "_".
                        Select Case Mid(S, 3, 1)
                            Case Is = "_"
                            Case Else
                                ' The message names the 1-based line number and the character
                                ' found in position three, such as "M" for "XLM_01=...". It blocks
                                ' once per bad line, but the loop goes on and the line is still
                                ' written back unchanged by this check.
                                MsgBox("Languages file Error: On line " & I & ". " & Mid(S, 3, 1) & vbCrLf & "File: " & FileName)
                        End Select
                End Select

            Loop
        End With

        ' The input file must be closed before it is reopened for output below.
        FileClose(CInt(FF))

        ' A fresh file number is taken, since the previous one was released by FileClose.
        FF = CStr(FreeFile())
        ' OpenMode.Output empties the file before writing, so the whole file must already be held
        ' in ColL. The input handle is closed first, so the same file can be reopened here.
        FileOpen(CInt(FF), FileName, OpenMode.Output)

        ' Items come out of the Collection in the order they were added, so line order is kept.
        ' Each item is stored as Object and is converted to String by the typed loop variable.
        For Each X As String In ColL
            ' Print writes exactly the string given, so vbCrLf is added by hand. Every line, the
            ' last one included, ends with a line break.
            Print(CInt(FF), X & vbCrLf)
        Next

        ' The cursor is reset only after this close, so the wait cursor stays up for the whole
        ' rewrite.
        FileClose(CInt(FF))

        Cursor.Current = Cursors.Default
        ' This exit keeps the normal path from running on into the CleanFail handler below.
        Exit Sub
CleanFail:
        ' FF is Nothing only if the error came before FreeFile was first called. Otherwise the
        ' last number taken is closed, which may be the input file or the output file, depending
        ' on when the error happened.
        If FF IsNot Nothing Then FileClose(CInt(FF))
        Cursor.Current = Cursors.Default
    End Sub

    ''' <summary>
    ''' Loads key=text lines from FileName into the matching fields, then shows them. Keys not
    ''' present in the file keep their current values, so a partial file mixes languages with the
    ''' defaults.
    ''' </summary>
    Sub OpenLanguages(ByVal FileName As String)
        ' Every error is skipped, so a bad line, a missing part after the split or a failed read
        ' never stops the load. Err is checked only right after LineInput.
        On Error Resume Next
        Select Case File.Exists(FileName)
            Case False
                ' After a missing file the setting is no longer "Automatic", so a later
                ' AutoLanguages call loads nothing. This early exit also skips ShowLanguages, so
                ' the texts already in memory stay on screen.
                XI_LanguagesCurrent = "English"
                Exit Sub
        End Select
        ' The wait cursor is set only once the file is known to exist, so the early exit above
        ' leaves the cursor as it was.
        Cursor.Current = Cursors.WaitCursor
        Dim FF As String = CStr(FreeFile())
        ' The file is read line by line with the legacy VB file functions, which strip the line
        ' break from each line.
        FileOpen(CInt(FF), FileName, OpenMode.Input)

        With FF
            ' The loop ends at end of file or, through the check after LineInput, at the first
            ' read error.
            While Not EOF(CInt(FF))
                ' Keeps the window responsive while a large file is read.
                Application.DoEvents()
                ' This clear is needed. A previous line whose key matched but had no "=" raised an
                ' index error that Resume Next skipped. Without this Clear, that stale Err.Number
                ' would end the loop on the next line.
                Err.Clear()
                Dim TestLine As String = LineInput(CInt(FF))
                ' Leaving the loop on a failed read keeps the texts loaded so far. The file is
                ' still closed and ShowLanguages still runs afterwards.
                If Err.Number <> 0 Then Exit While
                ' Only TestArray(1) is kept, so a translated text must not contain "=". For
                ' example, "LV_01XI2=A=B" loads as "A". A matching key with no "=" leaves
                ' TestArray with one element, and On Error Resume Next skips the failing
                ' assignment, so the built-in text stays.
                Dim TestArray() As String = Split(TestLine, "=", -1)
                ' Empty lines are skipped before key matching. A line of only spaces is not empty,
                ' reaches the Select below and matches no key.
                Select Case TestLine
                    Case Is = ""
                    Case Else
                        ' The key must match a Case exactly, with no leading or trailing spaces. A
                        ' line whose key has no Case is skipped, so a new text field in this
                        ' module can only be translated once a matching Case is added here. Select
                        ' Case takes the first matching Case only.
                        Select Case TestArray(0)
                            ' Lines are handled one at a time in file order. If a key appears
                            ' twice, the later line wins, and the order of the keys in the file
                            ' does not matter.
                            Case Is = "LM_01TS2"
                                LM_01TS2 = TestArray(1)
                            Case Is = "LM_55UG0"
                                LM_55UG0 = TestArray(1)

                            Case Is = "XV_61BC1"
                                XV_61BC1 = TestArray(1)
                            Case Is = "XV_99XI0"
                                XV_99XI0 = TestArray(1)
                            Case Is = "XV_69XI0"
                                XV_69XI0 = TestArray(1)

                            Case Is = "LV_00XI1"
                                LV_00XI1 = TestArray(1)
                            Case Is = "LV_00XI2"
                                LV_00XI2 = TestArray(1)
                            Case Is = "LV_00XI3"
                                LV_00XI3 = TestArray(1)

                            Case Is = "LV_01XI1"
                                LV_01XI1 = TestArray(1)
                            Case Is = "LV_01XI2"
                                LV_01XI2 = TestArray(1)
                            Case Is = "LV_01XI3"
                                LV_01XI3 = TestArray(1)
                            Case Is = "LV_01XI4"
                                LV_01XI4 = TestArray(1)
                            Case Is = "LV_01XI5"
                                LV_01XI5 = TestArray(1)

                            Case Is = "LV_03XI1"
                                LV_03XI1 = TestArray(1)
                            Case Is = "LV_04XI1"
                                LV_04XI1 = TestArray(1)
                            Case Is = "LV_05XI1"
                                LV_05XI1 = TestArray(1)
                            Case Is = "LV_06XI1"
                                LV_06XI1 = TestArray(1)
                            Case Is = "LV_07XI1"
                                LV_07XI1 = TestArray(1)
                            Case Is = "LV_08XI1"
                                LV_08XI1 = TestArray(1)
                            Case Is = "LV_08XI2"
                                LV_08XI2 = TestArray(1)
                            Case Is = "LV_08XI3"
                                LV_08XI3 = TestArray(1)
                            Case Is = "LV_08XI4"
                                LV_08XI4 = TestArray(1)
                            Case Is = "LV_09XI1"
                                LV_09XI1 = TestArray(1)
                            Case Is = "LV_09XI2"
                                LV_09XI2 = TestArray(1)

                            Case Is = "LV_10XI1"
                                LV_10XI1 = TestArray(1)
                            Case Is = "LM_01ME2"
                                LM_01ME2 = TestArray(1)
                            Case Is = "LM_02ME2"
                                LM_02ME2 = TestArray(1)
                            Case Is = "LM_03ME2"
                                LM_03ME2 = TestArray(1)
                            Case Is = "LM_04ME2"
                                LM_04ME2 = TestArray(1)
                            Case Is = "LM_05ME2"
                                LM_05ME2 = TestArray(1)
                            Case Is = "LM_06ME2"
                                LM_06ME2 = TestArray(1)
                            Case Is = "LM_07ME2"
                                LM_07ME2 = TestArray(1)
                            Case Is = "LM_08ME2"
                                LM_08ME2 = TestArray(1)
                            Case Is = "LM_09ME2"
                                LM_09ME2 = TestArray(1)
                            Case Is = "LM_10ME2"
                                LM_10ME2 = TestArray(1)

                            Case Is = "LL_01LB1"
                                LL_01LB1 = TestArray(1)
                            Case Is = "LL_02LB1"
                                LL_02LB1 = TestArray(1)
                            Case Is = "LL_03LB1"
                                LL_03LB1 = TestArray(1)
                            Case Is = "LL_04LB1"
                                LL_04LB1 = TestArray(1)
                            Case Is = "LL_05LB1"
                                LL_05LB1 = TestArray(1)
                            Case Is = "LL_06LB1"
                                LL_06LB1 = TestArray(1)
                            Case Is = "LL_07LB1"
                                LL_07LB1 = TestArray(1)
                            Case Is = "LL_08LB1"
                                LL_08LB1 = TestArray(1)
                            Case Is = "LL_09LB1"
                                LL_09LB1 = TestArray(1)
                            Case Is = "LL_10LB1"
                                LL_10LB1 = TestArray(1)
                            Case Is = "LL_11LB1"
                                LL_11LB1 = TestArray(1)
                            Case Is = "LL_12LB1"
                                LL_12LB1 = TestArray(1)
                            Case Is = "LL_13LB1"
                                LL_13LB1 = TestArray(1)

                            Case Is = "LL_01LC1"
                                LL_01LC1 = TestArray(1)
                            Case Is = "LL_02LC1"
                                LL_02LC1 = TestArray(1)
                            Case Is = "LL_03LC1"
                                LL_03LC1 = TestArray(1)
                            Case Is = "LL_04LC1"
                                LL_04LC1 = TestArray(1)
                            Case Is = "LL_05LC1"
                                LL_05LC1 = TestArray(1)
                            Case Is = "LL_06LC1"
                                LL_06LC1 = TestArray(1)
                            Case Is = "LL_07LC1"
                                LL_07LC1 = TestArray(1)
                            Case Is = "LL_08LC1"
                                LL_08LC1 = TestArray(1)
                            Case Is = "LL_09LC1"
                                LL_09LC1 = TestArray(1)
                            Case Is = "LL_10LC1"
                                LL_10LC1 = TestArray(1)
                            Case Is = "LL_11LC1"
                                LL_11LC1 = TestArray(1)
                            Case Is = "LL_12LC1"
                                LL_12LC1 = TestArray(1)
                            Case Is = "LL_13LC1"
                                LL_13LC1 = TestArray(1)
                            Case Is = "LL_14LC1"
                                LL_14LC1 = TestArray(1)

                            Case Is = "LS_01BV0"
                                LS_01BV0 = TestArray(1)
                            Case Is = "LS_01BV1"
                                LS_01BV1 = TestArray(1)
                            Case Is = "LS_01BV2"
                                LS_01BV2 = TestArray(1)
                            Case Is = "LS_01BV3"
                                LS_01BV3 = TestArray(1)
                            Case Is = "LS_01BV4"
                                LS_01BV4 = TestArray(1)

                            Case Is = "LM_01MN0"
                                LM_01MN0 = TestArray(1)

                            Case Is = "LX_11AS8"
                                LX_11AS8 = TestArray(1)

                            Case Is = "LX_56AS8"
                                LX_56AS8 = TestArray(1)
                            Case Is = "LX_57AS8"
                                LX_57AS8 = TestArray(1)

                            Case Is = "LX_20DS1"
                                LX_20DS1 = TestArray(1)
                            Case Is = "LX_21DS1"
                                LX_21DS1 = TestArray(1)
                            Case Is = "LX_22DS1"
                                LX_22DS1 = TestArray(1)
                            Case Is = "LX_23DS1"
                                LX_23DS1 = TestArray(1)
                            Case Is = "LX_24DS1"
                                LX_24DS1 = TestArray(1)
                            Case Is = "LX_25DS1"
                                LX_25DS1 = TestArray(1)
                            Case Is = "LX_26DS1"
                                LX_26DS1 = TestArray(1)
                            Case Is = "LX_27DS1"
                                LX_27DS1 = TestArray(1)
                            Case Is = "LX_28DS1"
                                LX_28DS1 = TestArray(1)

                            Case Is = "LX_19DS2"
                                LX_19DS2 = TestArray(1)
                            Case Is = "LX_19DS3"
                                LX_19DS3 = TestArray(1)

                            Case Is = "LX_41BN5"
                                LX_41BN5 = TestArray(1)
                            Case Is = "LX_42BN5"
                                LX_42BN5 = TestArray(1)
                            Case Is = "LX_43BN5"
                                LX_43BN5 = TestArray(1)

                            Case Is = "LX_71CS2"
                                LX_71CS2 = TestArray(1)
                            Case Is = "LX_72CS2"
                                LX_72CS2 = TestArray(1)
                            Case Is = "LX_73CS2"
                                LX_73CS2 = TestArray(1)
                            Case Is = "LX_74CS2"
                                LX_74CS2 = TestArray(1)

                            Case Is = "LX_97GX7"
                                LX_97GX7 = TestArray(1)
                            Case Is = "LX_98GX7"
                                LX_98GX7 = TestArray(1)

                            Case Is = "LX_41ER0"
                                LX_41ER0 = TestArray(1)
                            Case Is = "LX_42ER0"
                                LX_42ER0 = TestArray(1)
                            Case Is = "LX_43ER0"
                                LX_43ER0 = TestArray(1)
                            Case Is = "LX_44ER0"
                                LX_44ER0 = TestArray(1)
                            Case Is = "LX_45ER0"
                                LX_45ER0 = TestArray(1)
                            Case Is = "LX_46ER0"
                                LX_46ER0 = TestArray(1)

                            Case Is = "LX_22MG1"
                                LX_22MG1 = TestArray(1)

                            Case Is = "LX_87YO9"
                                LX_87YO9 = TestArray(1)
                            Case Is = "LX_88YO9"
                                LX_88YO9 = TestArray(1)

                            Case Is = "LX_11AP1"
                                LX_11AP1 = TestArray(1)
                            Case Is = "LX_12AP1"
                                LX_12AP1 = TestArray(1)

                            Case Is = "LX_52ET3"
                                LX_52ET3 = TestArray(1)
                            Case Is = "LX_53ET3"
                                LX_53ET3 = TestArray(1)

                            Case Is = "LX_74BK8"
                                LX_74BK8 = TestArray(1)

                            Case Is = "LX_87KH9"
                                LX_87KH9 = TestArray(1)
                            Case Is = "LX_88KH9"
                                LX_88KH9 = TestArray(1)
                            Case Is = "LX_89KH9"
                                LX_89KH9 = TestArray(1)
                            Case Is = "LX_90KH9"
                                LX_90KH9 = TestArray(1)
                            Case Is = "LX_91KH9"
                                LX_91KH9 = TestArray(1)

                            Case Is = "LX_36XN8"
                                LX_36XN8 = TestArray(1)
                            Case Is = "LX_37XN8"
                                LX_37XN8 = TestArray(1)

                            Case Is = "LX_14UC0"
                                LX_14UC0 = TestArray(1)
                            Case Is = "LX_15UC0"
                                LX_15UC0 = TestArray(1)

                            Case Is = "LX_31AD5"
                                LX_31AD5 = TestArray(1)
                            Case Is = "LX_32AD5"
                                LX_32AD5 = TestArray(1)
                            Case Is = "LX_33AD5"
                                LX_33AD5 = TestArray(1)
                            Case Is = "LX_34AD5"
                                LX_34AD5 = TestArray(1)
                            Case Is = "LX_35AD5"
                                LX_35AD5 = TestArray(1)

                            Case Is = "LX_57FT3"
                                LX_57FT3 = TestArray(1)
                            Case Is = "LX_58FT3"
                                LX_58FT3 = TestArray(1)

                            Case Is = "LX_25PO1"
                                LX_25PO1 = TestArray(1)

                            Case Is = "LX_69RM0"
                                LX_69RM0 = TestArray(1)

                            Case Is = "LL_01CA1"
                                LL_01CA1 = TestArray(1)
                            Case Is = "LL_02CA1"
                                LL_02CA1 = TestArray(1)
                            Case Is = "LL_03CA1"
                                LL_03CA1 = TestArray(1)
                            Case Is = "LL_04CA1"
                                LL_04CA1 = TestArray(1)
                            Case Is = "LL_05CA1"
                                LL_05CA1 = TestArray(1)
                            Case Is = "LL_06CA1"
                                LL_06CA1 = TestArray(1)
                            Case Is = "LL_07CA1"
                                LL_07CA1 = TestArray(1)
                            Case Is = "LL_08CA1"
                                LL_08CA1 = TestArray(1)
                            Case Is = "LL_09CA1"
                                LL_09CA1 = TestArray(1)

                            Case Is = "LL_10CA1"
                                LL_10CA1 = TestArray(1)
                            Case Is = "LL_11CA1"
                                LL_11CA1 = TestArray(1)
                            Case Is = "LL_12CA1"
                                LL_12CA1 = TestArray(1)

                            Case Is = "LL_13CA1"
                                LL_13CA1 = TestArray(1)
                            Case Is = "LL_14CA1"
                                LL_14CA1 = TestArray(1)
                            Case Is = "LL_15CA1"
                                LL_15CA1 = TestArray(1)
                            Case Is = "LL_16CA1"
                                LL_16CA1 = TestArray(1)

                            Case Is = "LL_17CA1"
                                LL_17CA1 = TestArray(1)
                            Case Is = "LL_18CA1"
                                LL_18CA1 = TestArray(1)
                            Case Is = "LL_19CA1"
                                LL_19CA1 = TestArray(1)

                            Case Is = "LL_20CA1"
                                LL_20CA1 = TestArray(1)
                            Case Is = "LL_21CA1"
                                LL_21CA1 = TestArray(1)

                            ' The tip text set here is the one ShowLanguages places on LCTT.
                            Case Is = "LT_02TB9"
                                LT_02TB9 = TestArray(1)

                            Case Is = "LL_00CM1"
                                LL_00CM1 = TestArray(1)
                            Case Is = "LL_01CM1"
                                LL_01CM1 = TestArray(1)
                            Case Is = "LL_02CM1"
                                LL_02CM1 = TestArray(1)
                            Case Is = "LL_02CM2"
                                LL_02CM2 = TestArray(1)
                            Case Is = "LL_02CM3"
                                LL_02CM3 = TestArray(1)
                            Case Is = "LL_02CM4"
                                LL_02CM4 = TestArray(1)
                            Case Is = "LL_02CM5"
                                LL_02CM5 = TestArray(1)
                            Case Is = "LL_03CM1"
                                LL_03CM1 = TestArray(1)
                            Case Is = "LL_03CM2"
                                LL_03CM2 = TestArray(1)
                            Case Is = "LL_03CM3"
                                LL_03CM3 = TestArray(1)
                            Case Is = "LL_03CM4"
                                LL_03CM4 = TestArray(1)
                            Case Is = "LL_03CM5"
                                LL_03CM5 = TestArray(1)
                            Case Is = "LL_04CM1"
                                LL_04CM1 = TestArray(1)
                            Case Is = "LL_05CM1"
                                LL_05CM1 = TestArray(1)
                            Case Is = "LL_05CM2"
                                LL_05CM2 = TestArray(1)
                            Case Is = "LL_05CM3"
                                LL_05CM3 = TestArray(1)

                            Case Is = "LT_02TB9"
                                LT_02TB9 = TestArray(1)
                            ' A line with key LT_31TB1 is matched and dropped. This Case has no
                            ' body and the module has no field of that name, so the text is read
                            ' but not stored.
                            Case Is = "LT_31TB1"
                            Case Is = "ER_01EE1"
                                ER_01EE1 = TestArray(1)
                            Case Is = "ER_01EE2"
                                ER_01EE2 = TestArray(1)

                            Case Is = "ER_45EE1"
                                ER_45EE1 = TestArray(1)
                            Case Is = "ER_45EE2"
                                ER_45EE2 = TestArray(1)
                            Case Is = "ER_45EE3"
                                ER_45EE3 = TestArray(1)
                            Case Is = "ER_45EE4"
                                ER_45EE4 = TestArray(1)
                            Case Is = "ER_45EE5"
                                ER_45EE5 = TestArray(1)

                            Case Is = "ER_46EE1"
                                ER_46EE1 = TestArray(1)
                            Case Is = "ER_46EE2"
                                ER_46EE2 = TestArray(1)

                            Case Is = "ER_01CO1"
                                ER_01CO1 = TestArray(1)
                            Case Is = "ER_01CO2"
                                ER_01CO2 = TestArray(1)

                            Case Is = "LX_01IC0"
                                LX_01IC0 = TestArray(1)

                            Case Is = "LX_01IM0"
                                LX_01IM0 = TestArray(1)
                            Case Is = "LX_01IM1"
                                LX_01IM1 = TestArray(1)

                            Case Is = "LX_87KH8"
                                LX_87KH8 = TestArray(1)
                            Case Is = "LX_87KH7"
                                LX_87KH7 = TestArray(1)

                            Case Is = "LX_34AD6"
                                LX_34AD6 = TestArray(1)

                            Case Is = "LX_14FO1"
                                LX_14FO1 = TestArray(1)

                            Case Is = "LX_30FO1"
                                LX_30FO1 = TestArray(1)
                            Case Is = "LX_30FO2"
                                LX_30FO2 = TestArray(1)

                            Case Is = "LX_57FT1"
                                LX_57FT1 = TestArray(1)
                            Case Is = "LX_57FT2"
                                LX_57FT2 = TestArray(1)

                            Case Is = "LX_33EV8"
                                LX_33EV8 = TestArray(1)

                            ' LX_80HA3 is the count text, not a column. From LX_81HA3 onward, the
                            ' number is the column plus 80.
                            Case Is = "LX_80HA3"
                                LX_80HA3 = TestArray(1)
                            Case Is = "LX_81HA3"
                                LX_81HA3 = TestArray(1)
                            Case Is = "LX_82HA3"
                                LX_82HA3 = TestArray(1)
                            Case Is = "LX_83HA3"
                                LX_83HA3 = TestArray(1)
                            Case Is = "LX_84HA3"
                                LX_84HA3 = TestArray(1)
                            Case Is = "LX_85HA3"
                                LX_85HA3 = TestArray(1)
                            Case Is = "LX_86HA3"
                                LX_86HA3 = TestArray(1)
                            Case Is = "LX_87HA3"
                                LX_87HA3 = TestArray(1)
                            Case Is = "LX_88HA3"
                                LX_88HA3 = TestArray(1)
                            Case Is = "LX_89HA3"
                                LX_89HA3 = TestArray(1)

                            Case Is = "LX_81HA4"
                                LX_81HA4 = TestArray(1)
                            Case Is = "LX_82HA4"
                                LX_82HA4 = TestArray(1)
                            Case Is = "LX_83HA4"
                                LX_83HA4 = TestArray(1)
                            Case Is = "LX_84HA4"
                                LX_84HA4 = TestArray(1)
                            Case Is = "LX_85HA4"
                                LX_85HA4 = TestArray(1)
                            Case Is = "LX_86HA4"
                                LX_86HA4 = TestArray(1)
                            Case Is = "LX_87HA4"
                                LX_87HA4 = TestArray(1)
                            Case Is = "LX_88HA4"
                                LX_88HA4 = TestArray(1)
                            Case Is = "LX_89HA4"
                                LX_89HA4 = TestArray(1)

                            Case Is = "LX_81HA5"
                                LX_81HA5 = TestArray(1)
                            Case Is = "LX_82HA5"
                                LX_82HA5 = TestArray(1)
                            Case Is = "LX_83HA5"
                                LX_83HA5 = TestArray(1)
                            Case Is = "LX_84HA5"
                                LX_84HA5 = TestArray(1)
                            Case Is = "LX_85HA5"
                                LX_85HA5 = TestArray(1)
                            Case Is = "LX_86HA5"
                                LX_86HA5 = TestArray(1)
                            Case Is = "LX_87HA5"
                                LX_87HA5 = TestArray(1)
                            Case Is = "LX_88HA5"
                                LX_88HA5 = TestArray(1)
                            Case Is = "LX_89HA5"
                                LX_89HA5 = TestArray(1)

                            Case Is = "LX_80HA1"
                                LX_80HA1 = TestArray(1)
                            Case Is = "LX_81HA1"
                                LX_81HA1 = TestArray(1)
                            Case Is = "LX_82HA1"
                                LX_82HA1 = TestArray(1)
                            Case Is = "LX_83HA1"
                                LX_83HA1 = TestArray(1)
                            Case Is = "LX_84HA1"
                                LX_84HA1 = TestArray(1)
                            Case Is = "LX_85HA1"
                                LX_85HA1 = TestArray(1)
                            Case Is = "LX_86HA1"
                                LX_86HA1 = TestArray(1)
                            Case Is = "LX_87HA1"
                                LX_87HA1 = TestArray(1)
                            Case Is = "LX_88HA1"
                                LX_88HA1 = TestArray(1)

                            Case Is = "LX_80HA2"
                                LX_80HA2 = TestArray(1)
                            Case Is = "LX_81HA2"
                                LX_81HA2 = TestArray(1)
                            Case Is = "LX_82HA2"
                                LX_82HA2 = TestArray(1)
                            Case Is = "LX_83HA2"
                                LX_83HA2 = TestArray(1)
                            Case Is = "LX_84HA2"
                                LX_84HA2 = TestArray(1)
                            Case Is = "LX_85HA2"
                                LX_85HA2 = TestArray(1)
                            Case Is = "LX_86HA2"
                                LX_86HA2 = TestArray(1)
                            Case Is = "LX_87HA2"
                                LX_87HA2 = TestArray(1)
                            Case Is = "LX_88HA2"
                                LX_88HA2 = TestArray(1)

                            Case Is = "LX_80HA7"
                                LX_80HA7 = TestArray(1)
                            Case Is = "LX_81HA7"
                                LX_81HA7 = TestArray(1)
                            Case Is = "LX_82HA7"
                                LX_82HA7 = TestArray(1)
                            Case Is = "LX_83HA7"
                                LX_83HA7 = TestArray(1)
                            Case Is = "LX_84HA7"
                                LX_84HA7 = TestArray(1)
                            Case Is = "LX_85HA7"
                                LX_85HA7 = TestArray(1)
                            Case Is = "LX_86HA7"
                                LX_86HA7 = TestArray(1)
                            Case Is = "LX_87HA7"
                                LX_87HA7 = TestArray(1)
                            Case Is = "LX_88HA7"
                                LX_88HA7 = TestArray(1)

                            Case Is = "LX_80HA8"
                                LX_80HA8 = TestArray(1)
                            Case Is = "LX_81HA8"
                                LX_81HA8 = TestArray(1)
                            Case Is = "LX_82HA8"
                                LX_82HA8 = TestArray(1)
                            Case Is = "LX_83HA8"
                                LX_83HA8 = TestArray(1)
                            Case Is = "LX_84HA8"
                                LX_84HA8 = TestArray(1)
                            Case Is = "LX_85HA8"
                                LX_85HA8 = TestArray(1)
                            Case Is = "LX_86HA8"
                                LX_86HA8 = TestArray(1)
                            Case Is = "LX_87HA8"
                                LX_87HA8 = TestArray(1)
                            Case Is = "LX_88HA8"
                                LX_88HA8 = TestArray(1)

                            Case Is = "LX_80HA9"
                                LX_80HA9 = TestArray(1)
                            Case Is = "LX_81HA9"
                                LX_81HA9 = TestArray(1)
                            Case Is = "LX_82HA9"
                                LX_82HA9 = TestArray(1)
                            Case Is = "LX_83HA9"
                                LX_83HA9 = TestArray(1)
                            Case Is = "LX_84HA9"
                                LX_84HA9 = TestArray(1)
                            Case Is = "LX_85HA9"
                                LX_85HA9 = TestArray(1)
                            Case Is = "LX_86HA9"
                                LX_86HA9 = TestArray(1)
                            Case Is = "LX_87HA9"
                                LX_87HA9 = TestArray(1)
                            Case Is = "LX_88HA9"
                                LX_88HA9 = TestArray(1)

                            Case Is = "LX_80HS1"
                                LX_80HS1 = TestArray(1)
                            Case Is = "LX_81HS1"
                                LX_81HS1 = TestArray(1)
                            Case Is = "LX_82HS1"
                                LX_82HS1 = TestArray(1)
                            Case Is = "LX_83HS1"
                                LX_83HS1 = TestArray(1)
                            Case Is = "LX_84HS1"
                                LX_84HS1 = TestArray(1)
                            Case Is = "LX_85HS1"
                                LX_85HS1 = TestArray(1)
                            Case Is = "LX_86HS1"
                                LX_86HS1 = TestArray(1)
                            Case Is = "LX_87HS1"
                                LX_87HS1 = TestArray(1)
                            Case Is = "LX_88HS1"
                                LX_88HS1 = TestArray(1)

                            Case Is = "LX_80HC0"
                                LX_80HC0 = TestArray(1)
                            Case Is = "LX_80HC1"
                                LX_80HC1 = TestArray(1)
                            Case Is = "LX_81HA6"
                                LX_81HA6 = TestArray(1)

                            Case Is = "LX_60OP0"
                                LX_60OP0 = TestArray(1)
                            Case Is = "LX_60OP1"
                                LX_60OP1 = TestArray(1)
                            Case Is = "LX_60OP2"
                                LX_60OP2 = TestArray(1)
                            Case Is = "LX_60OP3"
                                LX_60OP3 = TestArray(1)

                            Case Is = "LX_61OP0"
                                LX_61OP0 = TestArray(1)
                            Case Is = "LX_61OP1"
                                LX_61OP1 = TestArray(1)
                            Case Is = "LX_61OP2"
                                LX_61OP2 = TestArray(1)

                            Case Is = "LX_62OP0"
                                LX_62OP0 = TestArray(1)
                            Case Is = "LX_62OP1"
                                LX_62OP1 = TestArray(1)

                            Case Is = "LX_63OP0"
                                LX_63OP0 = TestArray(1)

                            Case Is = "LX_31OP0"
                                LX_31OP0 = TestArray(1)
                            Case Is = "LX_31OP1"
                                LX_31OP1 = TestArray(1)
                            Case Is = "LX_31OP2"
                                LX_31OP2 = TestArray(1)
                            Case Is = "LX_31OP3"
                                LX_31OP3 = TestArray(1)

                            Case Is = "LX_01OP0"
                                LX_01OP0 = TestArray(1)

                            Case Is = "LX_10OU0"
                                LX_10OU0 = TestArray(1)

                            ' These Cases match the full key, prefix included, even though the
                            ' trailing comments at the field declarations show only the code after
                            ' "LH_".
                            Case Is = "LH_40CA0"
                                LH_40CA0 = TestArray(1)
                            Case Is = "LH_41CA0"
                                LH_41CA0 = TestArray(1)
                            Case Is = "LH_42CA0"
                                LH_42CA0 = TestArray(1)
                            Case Is = "LH_43CA0"
                                LH_43CA0 = TestArray(1)
                            Case Is = "LH_44CA0"
                                LH_44CA0 = TestArray(1)
                            Case Is = "LH_45CA0"
                                LH_45CA0 = TestArray(1)
                            Case Is = "LH_46CA0"
                                LH_46CA0 = TestArray(1)

                            Case Is = "LH_10CA0"
                                LH_10CA0 = TestArray(1)
                            Case Is = "LH_11CA0"
                                LH_11CA0 = TestArray(1)
                            Case Is = "LH_12CA0"
                                LH_12CA0 = TestArray(1)
                            Case Is = "LH_13CA0"
                                LH_13CA0 = TestArray(1)

                            Case Is = "LA_00CA0"
                                LA_00CA0 = TestArray(1)
                            Case Is = "LA_00CA1"
                                LA_00CA1 = TestArray(1)
                            Case Is = "LA_00CA2"
                                LA_00CA2 = TestArray(1)
                            Case Is = "LA_00CA3"
                                LA_00CA3 = TestArray(1)
                            Case Is = "LA_00CA4"
                                LA_00CA4 = TestArray(1)
                            Case Is = "LA_00CA5"
                                LA_00CA5 = TestArray(1)

                            Case Is = "LA_01CA0"
                                LA_01CA0 = TestArray(1)
                            Case Is = "LA_01CA1"
                                LA_01CA1 = TestArray(1)
                            Case Is = "LA_01CA2"
                                LA_01CA2 = TestArray(1)
                            Case Is = "LA_01CA3"
                                LA_01CA3 = TestArray(1)
                            Case Is = "LA_01CA4"
                                LA_01CA4 = TestArray(1)

                            Case Is = "LA_02CA0"
                                LA_02CA0 = TestArray(1)
                            Case Is = "LA_02CA1"
                                LA_02CA1 = TestArray(1)
                            Case Is = "LA_02CA2"
                                LA_02CA2 = TestArray(1)

                            Case Is = "LA_03CA0"
                                LA_03CA0 = TestArray(1)
                            Case Is = "LA_03CA1"
                                LA_03CA1 = TestArray(1)
                            Case Is = "LA_03CA2"
                                LA_03CA2 = TestArray(1)
                            Case Is = "LA_03CA3"
                                LA_03CA3 = TestArray(1)
                            Case Is = "LA_03CA4"
                                LA_03CA4 = TestArray(1)
                            Case Is = "LA_03CA5"
                                LA_03CA5 = TestArray(1)
                            Case Is = "LA_03CA6"
                                LA_03CA6 = TestArray(1)
                            Case Is = "LA_03CA7"
                                LA_03CA7 = TestArray(1)

                        End Select
                End Select

            End While
        End With

        ' The file is closed before the texts are applied, so it is not held open while the form
        ' repaints.
        FileClose(CInt(FF))
        ' Loaded texts reach the screen only through this call. Changing a field alone does not
        ' update any control.
        ShowLanguages()
        ' ShowLanguages already restores the default cursor at its own end, so the cursor is at
        ' its default after this line either way.
        Cursor.Current = Cursors.Default
    End Sub

    ''' <summary>
    ''' Copies the current text fields onto frmMain's menus, labels and options, then rebuilds the
    ''' rows and menu and redraws the preview. It can be called again at any time to reapply the
    ''' current texts.
    ''' </summary>
    Sub ShowLanguages()
        ' A failing assignment is skipped, so one missing or renamed control does not stop the
        ' remaining texts from being set.
        On Error Resume Next
        ' Each call sets and then restores the wait cursor, including the calls made from
        ' OpenLanguages and AutoLanguages.
        Cursor.Current = Cursors.WaitCursor

        'Main Menu / PopUp Text:' 00MP2:
        frmMain.CopyCustomColorToolStripMenuItem.Text = LL_00CM1
        frmMain.PasteColorToolStripMenuItem.Text = LL_01CM1
        ' LL_02CM1 goes on ActivateColorTheme. LL_02CM2 to LL_02CM5 go on the four Theme items in
        ' the order Aston, Crazy, Image, Miranda, matching their default texts.
        frmMain.ActivateColorThemeToolStripMenuItem.Text = LL_02CM1
        frmMain.ThemeAstonToolStripMenuItem.Text = LL_02CM2
        frmMain.ThemeCrazyToolStripMenuItem.Text = LL_02CM3
        frmMain.ThemeImageToolStripMenuItem.Text = LL_02CM4
        frmMain.ThemeMirandaToolStripMenuItem.Text = LL_02CM5
        frmMain.ModifyColorToolStripMenuItem.Text = LL_03CM1
        frmMain.ApplicationBackColorToolStripMenuItem.Text = LL_03CM2
        ' NewRowHighlight takes LL_03CM3, "Row Text Highlight". The next two items take the rating
        ' and grid colour texts, LL_03CM4 and LL_03CM5.
        frmMain.NewRowHighlightToolStripMenuItem.Text = LL_03CM3
        frmMain.NewRatingColorToolStripMenuItem.Text = LL_03CM4
        frmMain.NewGridColorToolStripMenuItem.Text = LL_03CM5
        frmMain.SetRowIndexUpLightToolStripMenuItem.Text = LL_04CM1
        ' These three items pair with the texts by number, not by name: SmoothColumn gets
        ' LL_05CM1, SmallColorSpread gets LL_05CM2 and SmoothColorMotion gets LL_05CM3.
        frmMain.SmoothColumnToolStripMenuItem.Text = LL_05CM1
        frmMain.SmallColorSpreadToolStripMenuItem.Text = LL_05CM2
        frmMain.SmoothColorMotionToolStripMenuItem.Text = LL_05CM3

        'Header Menu Text:' 00MH2:
        frmMain.LAM.Text = " " & LM_01ME2
        ' Every header item, LAM above included, gets a space before its text. The tool strip
        ' items below get the same fields with no space, so "Open" shows as " Open" here and as
        ' "Open" there.
        frmMain.LBM.Text = " " & LM_02ME2
        frmMain.LCM.Text = " " & LM_03ME2
        frmMain.LDM.Text = " " & LM_04ME2
        frmMain.LEM.Text = " " & LM_05ME2
        frmMain.LFM.Text = " " & LM_06ME2
        frmMain.LGM.Text = " " & LM_07ME2
        frmMain.LHM.Text = " " & LM_08ME2
        ' LIM takes LM_10ME2. LM_09ME2 is not used in the header at all.
        frmMain.LIM.Text = " " & LM_10ME2

        'ToolStrip Menu Text:' 00MP2:
        frmMain.NewToolStripMenuItem2.Text = LM_01ME2
        ' The tool strip list has no Help, About or Undo item, so LM_07ME2, LM_08ME2 and LM_10ME2
        ' reach only the header items above.
        frmMain.OpenToolStripMenuItem1.Text = LM_02ME2
        frmMain.SaveToolStripMenuItem1.Text = LM_03ME2
        frmMain.SaveAsToolStripMenuItem1.Text = LM_04ME2
        frmMain.OpenProjectToolStripMenuItem1.Text = LM_05ME2
        frmMain.PropertiesToolStripMenuItem.Text = LM_06ME2
        frmMain.ExitToolStripMenuItem1.Text = LM_09ME2

        'Header Visual Text:
        frmMain.LAV.Text = LL_01LB1
        ' From here the label letters and the text numbers diverge. LIV and LJV take LL_03LB1 and
        ' LL_04LB1, LCV takes LL_10LB1, and LEV, LDV, LGV and LFV take 05, 06, 07 and 08 in that
        ' crossed order.
        frmMain.LBV.Text = LL_02LB1
        frmMain.LIV.Text = LL_03LB1
        frmMain.LJV.Text = LL_04LB1
        frmMain.LCV.Text = LL_10LB1
        frmMain.LEV.Text = LL_05LB1
        frmMain.LDV.Text = LL_06LB1
        frmMain.LGV.Text = LL_07LB1
        frmMain.LFV.Text = LL_08LB1
        frmMain.LHV.Text = LL_09LB1
        frmMain.LKV.Text = LL_11LB1
        frmMain.LLV.Text = LL_12LB1
        frmMain.LMV.Text = LL_13LB1

        'Header Style Text:' 00BH2: 01LC1:
        frmMain.LAS.Text = LL_01LC1
        ' The LC1 texts map straight through: LAS to LNS take LL_01LC1 to LL_14LC1, one letter
        ' step per number.
        frmMain.LBS.Text = LL_02LC1
        frmMain.LCS.Text = LL_03LC1
        frmMain.LDS.Text = LL_04LC1
        frmMain.LES.Text = LL_05LC1
        frmMain.LFS.Text = LL_06LC1
        frmMain.LGS.Text = LL_07LC1
        frmMain.LHS.Text = LL_08LC1
        frmMain.LIS.Text = LL_09LC1
        frmMain.LJS.Text = LL_10LC1
        frmMain.LKS.Text = LL_11LC1
        frmMain.LLS.Text = LL_12LC1
        frmMain.LMS.Text = LL_13LC1
        frmMain.LNS.Text = LL_14LC1

        ' LT_02TB9 is the only text declared after the LA_ group that ShowLanguages places on a
        ' control.
        frmMain.LCTT.Text = LT_02TB9 'Tip.

        ' lblSearch gets LS_01BV0, and the four radio buttons after it get LS_01BV1 to LS_01BV4 in
        ' order.
        frmMain.lblSearch.Text = LS_01BV0
        frmMain.rbTheme.Text = LS_01BV1
        frmMain.rbCode.Text = LS_01BV2
        frmMain.rbStyle.Text = LS_01BV3
        frmMain.rbFont.Text = LS_01BV4

        ' Lets the relabelled controls paint before the rows and menu are rebuilt.
        Application.DoEvents()

        ' These rebuilds run after every text field has been assigned, so anything they take from
        ' this module is already in the loaded language.
        frmMain.XIRowsCreate()
        ' XIMenuCreate runs after XIRowsCreate. Both run on every ShowLanguages call, so each
        ' language load rebuilds them even when no text has changed.
        frmMain.XIMenuCreate()

        ' Queues a repaint so the preview is drawn again with the new texts.
        frmMain.pbPreview.Invalidate()

        ' This restores the default cursor. When OpenLanguages made the call, it sets the default
        ' cursor again after this returns.
        Cursor.Current = Cursors.Default
    End Sub

End Module
